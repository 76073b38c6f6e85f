' Volume control, mute handling and fullscreen status upkeep for the player form, plus a selection
' handler that picks a language routine after an online check. Fixed menu levels, the step buttons
' and unmute all write settings.volume and then read it back into Label1, and PictureBox8 is shown
' when mute is on or the level reaches 0. volumemute holds the level captured at mute time and is
' the value unmute restores. volumep is only a scratch copy for the step buttons. Timer1, Timer2
' and Timer3 each work only while the player is fullscreen, stop themselves once it is not, and
' share ProgressBar1, which Timer1 uses as a tick counter.
Imports WMPLib
Imports System.IO


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handlers from 44 to 100 share one pattern: assign a fixed level, show it in Label1 and
    ''' hide PictureBox8. None of them touches settings.mute, so if mute was on it stays on; in
    ''' fullscreen, affichervolume then forces the level back to 0 on its next tick. Only
    ''' PictureBox8_Click clears mute.
    ''' </summary>
    Private Sub ToolStripMenuItem44_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem44.Click
        AxWindowsMediaPlayer1.settings.volume = 44
        ' The label text is read back from the player rather than built from the constant, so it
        ' shows whatever the control actually holds after the assignment.
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem45_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem45.Click
        AxWindowsMediaPlayer1.settings.volume = 45
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem46_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem46.Click
        AxWindowsMediaPlayer1.settings.volume = 46
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem47_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem47.Click
        AxWindowsMediaPlayer1.settings.volume = 47
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem48_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem48.Click
        AxWindowsMediaPlayer1.settings.volume = 48
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem49_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem49.Click
        AxWindowsMediaPlayer1.settings.volume = 49
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    ''' <summary>
    ''' Choosing 50 here while muted in fullscreen shows "volume: 50%" at once, but Timer3 then
    ''' turns it into "volume: 0%" because mute is still True.
    ''' </summary>
    Private Sub ToolStripMenuItem50_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem50.Click
        AxWindowsMediaPlayer1.settings.volume = 50
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem51_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem51.Click
        AxWindowsMediaPlayer1.settings.volume = 51
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem52_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem52.Click
        AxWindowsMediaPlayer1.settings.volume = 52
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem53_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem53.Click
        AxWindowsMediaPlayer1.settings.volume = 53
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem54_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem54.Click
        AxWindowsMediaPlayer1.settings.volume = 54
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem55_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem55.Click
        AxWindowsMediaPlayer1.settings.volume = 55
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem56_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem56.Click
        AxWindowsMediaPlayer1.settings.volume = 56
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem57_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem57.Click
        AxWindowsMediaPlayer1.settings.volume = 57
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem58_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem58.Click
        AxWindowsMediaPlayer1.settings.volume = 58
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem59_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem59.Click
        AxWindowsMediaPlayer1.settings.volume = 59
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem60_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem60.Click
        AxWindowsMediaPlayer1.settings.volume = 60
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem61_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem61.Click
        AxWindowsMediaPlayer1.settings.volume = 61
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem62_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem62.Click
        AxWindowsMediaPlayer1.settings.volume = 62
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem63_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem63.Click
        AxWindowsMediaPlayer1.settings.volume = 63
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem64_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem64.Click
        AxWindowsMediaPlayer1.settings.volume = 64
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem65_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem65.Click
        AxWindowsMediaPlayer1.settings.volume = 65
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem66_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem66.Click
        AxWindowsMediaPlayer1.settings.volume = 66
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem67_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem67.Click
        AxWindowsMediaPlayer1.settings.volume = 67
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem68_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem68.Click
        AxWindowsMediaPlayer1.settings.volume = 68
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem69_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem69.Click
        AxWindowsMediaPlayer1.settings.volume = 69
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem70_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem70.Click
        AxWindowsMediaPlayer1.settings.volume = 70
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem71_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem71.Click
        AxWindowsMediaPlayer1.settings.volume = 71
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem72_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem72.Click
        AxWindowsMediaPlayer1.settings.volume = 72
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem73_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem73.Click
        AxWindowsMediaPlayer1.settings.volume = 73
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem74_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem74.Click
        AxWindowsMediaPlayer1.settings.volume = 74
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem75_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem75.Click
        AxWindowsMediaPlayer1.settings.volume = 75
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem76_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem76.Click
        AxWindowsMediaPlayer1.settings.volume = 76
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem77_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem77.Click
        AxWindowsMediaPlayer1.settings.volume = 77
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem78_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem78.Click
        AxWindowsMediaPlayer1.settings.volume = 78
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem79_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem79.Click
        AxWindowsMediaPlayer1.settings.volume = 79
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem80_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem80.Click
        AxWindowsMediaPlayer1.settings.volume = 80
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem81_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem81.Click
        AxWindowsMediaPlayer1.settings.volume = 81
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem82_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem82.Click
        AxWindowsMediaPlayer1.settings.volume = 82
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem83_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem83.Click
        AxWindowsMediaPlayer1.settings.volume = 83
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem84_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem84.Click
        AxWindowsMediaPlayer1.settings.volume = 84
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem85_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem85.Click
        AxWindowsMediaPlayer1.settings.volume = 85
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem86_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem86.Click
        AxWindowsMediaPlayer1.settings.volume = 86
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem87_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem87.Click
        AxWindowsMediaPlayer1.settings.volume = 87
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem88_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem88.Click
        AxWindowsMediaPlayer1.settings.volume = 88
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem89_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem89.Click
        AxWindowsMediaPlayer1.settings.volume = 89
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem90_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem90.Click
        AxWindowsMediaPlayer1.settings.volume = 90
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem91_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem91.Click
        AxWindowsMediaPlayer1.settings.volume = 91
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem92_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem92.Click
        AxWindowsMediaPlayer1.settings.volume = 92
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem93_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem93.Click
        AxWindowsMediaPlayer1.settings.volume = 93
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem94_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem94.Click
        AxWindowsMediaPlayer1.settings.volume = 94
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem95_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem95.Click
        AxWindowsMediaPlayer1.settings.volume = 95
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem96_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem96.Click
        AxWindowsMediaPlayer1.settings.volume = 96
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem97_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem97.Click
        AxWindowsMediaPlayer1.settings.volume = 97
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem98_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem98.Click
        AxWindowsMediaPlayer1.settings.volume = 98
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem99_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem99.Click
        AxWindowsMediaPlayer1.settings.volume = 99
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    ''' <summary>
    ''' This is the highest fixed level offered. Button2 can still step up from whatever the player
    ''' reports.
    ''' </summary>
    Private Sub ToolStripMenuItem100_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem100.Click
        AxWindowsMediaPlayer1.settings.volume = 100
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub VolumeMuteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VolumeMuteToolStripMenuItem.Click, Label1.Click
        ' The level is saved before muting because affichervolume forces the volume to 0 on every tick while
        ' mute is on in fullscreen. volumemute is then the only record of the level to restore.
        If Not AxWindowsMediaPlayer1.settings.mute Then volumemute = AxWindowsMediaPlayer1.settings.volume
        ' The guard makes a second mute harmless. For example, at volume 60 the first mute stores
        ' 60 in volumemute. Fullscreen ticks may then zero the volume, and a second mute sees mute
        ' already True, skips the assignment and keeps 60 rather than 0.
        AxWindowsMediaPlayer1.settings.mute = True
        ' Clicking Label1 while it reads "mute" calls this handler again, so the label stays a
        ' mute trigger and never unmutes. Unmuting goes only through PictureBox8.
        Label1.Text = "mute"
        PictureBox8.Show()
    End Sub

    Private Sub OuvrirLeLecteurCDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OuvrirLeLecteurCDToolStripMenuItem.Click
        ' The door command text and three "0" strings go straight to CtrlCdrom. This handler sends
        ' nothing else and reads no result.
        CtrlCdrom("set cdaudio door open", "0", "0", "0")
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        ' PictureBox6 and the Plein menu item both call plaine, so a change there affects both
        ' entry points.
        plaine()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The step starts from the player's current level, not from the last volumep, so menu
        ' choices and unmute made in between are taken into account. For example, after choosing
        ' 57 from the menu, one click gives 58 and the label "volume: 58%".
        volumep = AxWindowsMediaPlayer1.settings.volume
        volumep += 1
        AxWindowsMediaPlayer1.settings.volume = volumep
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        ' PictureBox8 is hidden, but mute is left as it is, as in the fixed-level handlers.
        PictureBox8.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The step down uses the same read-modify-write as Button2. For example, from 1 it goes to
        ' 0, the read-back equals 0 and PictureBox8 is shown.
        volumep = AxWindowsMediaPlayer1.settings.volume
        volumep -= 1
        AxWindowsMediaPlayer1.settings.volume = volumep
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        ' The test uses the value read back from the player after the assignment. Any level above
        ' 0 leaves PictureBox8 in whatever state it already had; this handler never hides it.
        If (AxWindowsMediaPlayer1.settings.volume = 0) Then
            PictureBox8.Show()
        End If
    End Sub

    Private Sub PleinToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PleinToolStripMenuItem.Click
        plaine()
    End Sub

    ''' <summary>
    ''' Clearing mute comes first; otherwise affichervolume could zero the restored volume again on its next
    ''' tick. If nothing has been muted since the form was created, volumemute is still 0, so this
    ''' restores 0%.
    ''' </summary>
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        AxWindowsMediaPlayer1.settings.mute = False
        AxWindowsMediaPlayer1.settings.volume = volumemute
        ' The label is updated only after both mute and volume are set, so it shows the restored
        ' level, such as "volume: 60%" after a mute taken at 60.
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub AgrandireToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' This handler and the next two set WindowState directly, with no other side effects. None
        ' of them has a Handles clause.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub NormalToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub MinimiserToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Timer1 only counts while the player is fullscreen. On the first tick outside fullscreen
        ' it stops itself and clears ProgressBar1, so the next fullscreen session counts from 0.
        If AxWindowsMediaPlayer1.fullScreen = True Then
            compteurvolume()
        Else
            Timer1.Stop()
            ' Timer2 and Timer3 also set ProgressBar1 to 0 when they stop, so any of the three
            ' leaving fullscreen resets Timer1's count.
            ProgressBar1.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' ProgressBar1 serves as a tick counter: each fullscreen tick adds 1, and when it reaches 100
    ''' Label1 is refreshed with the current volume. Starting from 0, that is one refresh every 100
    ''' ticks.
    ''' </summary>
    Sub compteurvolume() 'son tout le temps
        ProgressBar1.Increment(1)
        If ProgressBar1.Value = 100 Then
            Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
            ' The Stop, reset and Start sequence empties the counter and restarts the timer's
            ' interval, so the next cycle again takes a full 100 ticks.
            Timer1.Stop()
            ProgressBar1.Value = 0
            Timer1.Start()
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If AxWindowsMediaPlayer1.fullScreen = True Then

            etatlecture()

        Else
            Timer2.Stop()
            ProgressBar1.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' Play state drives the controls: PictureBox7 and the Play item for a paused or stopped
    ''' player, PictureBox4 and the Pause item while playing. Paused and stopped give identical
    ''' results. Any other play state matches no branch, so the controls keep whatever the last
    ''' matching tick set.
    ''' </summary>
    Sub etatlecture() 'pause tout le temps
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            PictureBox7.Show()
            PlayToolStripMenuItem1.Enabled = True
            PauseToolStripMenuItem.Enabled = False
            PictureBox4.Hide()

        ElseIf AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            PictureBox7.Hide()
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox4.Show()
        ElseIf AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsStopped Then
            PictureBox7.Show()
            PlayToolStripMenuItem1.Enabled = True
            PauseToolStripMenuItem.Enabled = False
            PictureBox4.Hide()

        End If
    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' Timer3 follows the same fullscreen rule as Timer1 and Timer2. Outside fullscreen it
        ' stops itself and clears the shared ProgressBar1.
        If AxWindowsMediaPlayer1.fullScreen = True Then

            affichervolume()

        Else
            Timer3.Stop()
            ProgressBar1.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' While mute is on, each tick forces the player's volume to 0 and shows PictureBox8, so the
    ''' label reads "volume: 0%". That is why the mute handler stores the level in volumemute first,
    ''' and why PictureBox8_Click clears mute before restoring.
    ''' </summary>
    Sub affichervolume()
        If AxWindowsMediaPlayer1.settings.mute = True Then
            AxWindowsMediaPlayer1.settings.volume = 0
            PictureBox8.Show()
            Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        ElseIf AxWindowsMediaPlayer1.settings.mute = False Then
            Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

        End If
    End Sub

    Private Sub LaçerLeMiniLecteurToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Playback is stopped before the other form is shown, so this form's player does not keep
        ' sounding in the background. Me.Hide only hides this form, so its state, including
        ' volumemute, is kept.
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Form8.Show()
        Me.Hide()
    End Sub

    Private Sub LaçerLaPlaylistToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' This follows the same stop, show and hide order as the mini-player handler, switching to
        ' Form12 instead.
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Form12.Show()
        Me.Hide()
    End Sub


    ''' <summary>
    ''' Any exception in this block ends in a message: the offline message when the Ping or the
    ''' download fails, otherwise the exception's own text, as for an unreadable or empty
    ''' notification file or a first line that is not numeric. A Ping that simply returns False
    ''' skips everything silently, with no message.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        ' connecte marks whether the download finished. The first Catch applies only while it is
        ' False, so a Ping that throws or a failed download gives the offline message, and any
        ' later failure falls through to the second Catch.
        Dim connecte As Boolean = False
        Try
            ' The downloaded text in data is not read after this point. The download only serves
            ' as a second connectivity check, after which connecte becomes True.
            If My.Computer.Network.Ping("www.google.com") Then
                Dim WC As New Net.WebClient
                Dim data As String = WC.DownloadString("http://downloads.example/app/server%20temps.txt")
                connecte = True

                ' This is a local file read and runs only after both network checks passed. An
                ' empty file has no lignes(0), so the index exception lands in the general Catch.
                Dim lignes() As String = IO.File.ReadAllLines(variable.notification)
                ' val1 is inferred as String. Comparing it with 1 or 0 below converts the text to
                ' a number, so "1" and "1.0" both select langfr2, "0" selects langfr4, and "2"
                ' selects neither and does nothing.
                Dim val1 = lignes(0)

                ' Non-numeric text such as "oui" cannot be converted, and the resulting exception
                ' reaches the general Catch, which shows the exception's own message.
                If val1 = 1 Then
                    langfr2()
                ElseIf val1 = 0 Then
                    langfr4()


                End If
            End If
        Catch ex As Exception When Not connecte

            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Erreur")

        End Try
    End Sub

    ''' <summary>
    ''' The current playlist is cleared and Timer7 stopped before langfr3 runs, so langfr3 starts
    ''' with an empty playlist, no Timer7 ticks pending and GunaMetroTrackBar1 at 1.
    ''' </summary>
    Sub langfr2()
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        Timer7.Stop()
        GunaMetroTrackBar1.Value = 1
        langfr3()

    End Sub

End Class
