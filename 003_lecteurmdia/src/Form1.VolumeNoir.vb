' Handles the media player form's keyboard shortcuts, keeps the seek bar in step with playback,
' paints a dark theme on a block of menu items, and opens other forms from menu clicks. Several
' openers first test the network, either by pinging a public host or by downloading a status text
' file. The Drive opener also reads that file's content as a server flag. Volume changes go
' through the shared volumep field and the player's settings.volume. Timer7 and the seek bar's
' Scroll handler both size the bar as the media duration plus one.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO.File
Imports System.Security.Permissions
Imports System.Environment
Imports System.Net
Imports QRCoder
Imports Guna.UI.WinForms
Imports GoogleCast
Imports System.IO.Compression
Imports WMPLib
Imports AxWMPLib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Branches are tested top to bottom and the first match wins. KeyData carries modifier bits,
    ''' so each branch matches one exact combination: plain F3 and Shift+F3 go to different
    ''' branches, and Ctrl+F3 matches none. Keys with no branch, and Space in any play state other
    ''' than paused or playing, do nothing.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F2 opens Form2, but only after the status download gets through.
        If e.KeyData = Keys.F2 Then
            Try
                Dim client As WebClient = New WebClient
                ' The downloaded text is never used. The request only proves the status file can
                ' be reached before Form2 opens. A network failure shows the "not connected" message,
                ' and any other error, such as an HTTP error from the server, shows its own message.
                Dim reponse As String = client.DownloadString("http://status.player-host.example/app/server%20temps.txt")
                ' Form2 is shown modally and only when DownloadString returned without throwing,
                ' so any failure skips the dialog and goes to one of the message boxes below.
                Form2.ShowDialog()

            Catch ex As WebException When ex.Status <> WebExceptionStatus.ProtocolError
                MsgBox("vous n'est pas connecter a internet", vbInformation)
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical)
            End Try

        ElseIf e.KeyData = Keys.F11 Then
            ' F11 delegates entirely to plaine; nothing else in this handler depends on it.
            plaine()

        ElseIf e.KeyData = Keys.F1 Then
            ' F1 uses the same reachability test and the same two-level error handling as F2. Only
            ' a non-HTTP network failure gives the "not connected" text.
            Try
                Dim client As WebClient = New WebClient
                Dim reponse As String = client.DownloadString("http://status.player-host.example/app/server%20temps.txt")
                ' Passing a URL to Process.Start lets the shell open it in the default browser.
                ' This runs only if the status download above succeeded.
                Process.Start("https://player-host.example/")
            Catch ex As WebException When ex.Status <> WebExceptionStatus.ProtocolError
                MsgBox("vous n'est pas connecter a internet", vbInformation)
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical)

            End Try

        ElseIf e.KeyData = Keys.F3 Then
            ' The current volume is read back from the player first, so the one-step change starts
            ' from the real level and not from an older value left in volumep. For example, 37
            ' becomes 36 and the label shows "volume: 36%".
            volumep = AxWindowsMediaPlayer1.settings.volume
            volumep -= 1
            AxWindowsMediaPlayer1.settings.volume = volumep
            ' The label is rebuilt from the player's own setting after the write, so it shows the
            ' level the player actually holds.
            Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
            ' The mute picture appears only when this decrease lands exactly on 0. Any other
            ' result leaves its visibility unchanged.
            If AxWindowsMediaPlayer1.settings.volume = 0 Then
                PictureBox8.Show()
            Else

            End If
        ElseIf e.KeyData = Keys.F4 Then
            ' F4 is the mirror of F3: one step up from the player's current level.
            volumep = AxWindowsMediaPlayer1.settings.volume
            volumep += 1
            AxWindowsMediaPlayer1.settings.volume = volumep
            Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
            ' Any increase hides the mute picture, because the level can no longer be 0 after it.
            PictureBox8.Hide()

        ElseIf e.KeyData = (Keys.Shift Or Keys.F3) Then
            ' Shift+F3 is a second volume-up key. Because KeyData includes the Shift bit, it never
            ' reaches the plain F3 branch.
            volumep = AxWindowsMediaPlayer1.settings.volume
            volumep += 1
            AxWindowsMediaPlayer1.settings.volume = volumep
            Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
            PictureBox8.Hide()

        ElseIf e.KeyData = Keys.Space And AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            ' Resuming play disables the Play menu item and enables Pause, and it swaps the two
            ' pictures, so only the action that applies next is offered.
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox7.Hide()
            PictureBox4.Show()

        ElseIf e.KeyData = Keys.Space And AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            ' Pausing reverses the resume branch: Play is enabled, Pause is disabled, and the
            ' pictures swap back.
            AxWindowsMediaPlayer1.Ctlcontrols.pause()
            PlayToolStripMenuItem1.Enabled = True
            PauseToolStripMenuItem.Enabled = False
            PictureBox7.Show()
            PictureBox4.Hide()

        ElseIf e.KeyData = Keys.Escape Then
            ' Escape only leaves full screen. Playback state and volume are not touched.
            AxWindowsMediaPlayer1.fullScreen = False

        ElseIf e.KeyData = Keys.F12 Then
            ' F12 shows the same shortcut form as the Raccourci menu item, modally.
            raccourci.ShowDialog()
        Else

        End If
    End Sub
    ''' <summary>
    ''' Gives a dark grey background and white text to the ten A10 to A100 items and to
    ''' ToolStripMenuItem2 through ToolStripMenuItem101. The items are set one by one rather than in
    ''' a loop, so an item added to this group must be added to both the background list and the
    ''' text list below.
    ''' </summary>
    Public Sub volumenoir()
        A10ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        A20ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        A30ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        A40ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        A50ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        A60ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        A70ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        A80ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        A90ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        A100ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem2.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem3.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem4.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem5.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem6.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem7.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem8.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem9.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem10.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem11.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem12.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem13.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem14.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem15.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem16.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem17.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem18.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem19.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem20.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem21.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem22.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem23.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem24.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem25.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem26.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem27.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem28.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem29.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem30.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem31.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem32.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem33.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem34.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem35.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem36.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem37.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem38.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem39.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem40.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem41.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem42.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem43.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem44.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem45.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem46.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem47.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem48.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem49.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem50.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem51.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem52.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem53.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem54.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem55.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem56.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem57.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem58.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem59.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem60.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem61.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem62.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem63.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem64.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem65.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem66.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem67.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem68.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem69.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem70.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem71.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem72.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem73.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem74.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem75.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem76.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem77.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem78.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem79.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem80.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem81.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem82.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem83.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem84.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem85.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem86.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem87.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem88.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem89.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem90.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem91.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem92.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem93.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem94.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem95.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem96.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem97.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem98.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem99.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem100.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripMenuItem101.BackColor = Color.FromArgb(64, 64, 64)


        ' Second pass over the same items: white text, so labels stay readable on the 64,64,64
        ' background set above.
        A10ToolStripMenuItem.ForeColor = Color.White
        A20ToolStripMenuItem.ForeColor = Color.White
        A30ToolStripMenuItem.ForeColor = Color.White
        A40ToolStripMenuItem.ForeColor = Color.White
        A50ToolStripMenuItem.ForeColor = Color.White
        A60ToolStripMenuItem.ForeColor = Color.White
        A70ToolStripMenuItem.ForeColor = Color.White
        A80ToolStripMenuItem.ForeColor = Color.White
        A90ToolStripMenuItem.ForeColor = Color.White
        A100ToolStripMenuItem.ForeColor = Color.White
        ToolStripMenuItem2.ForeColor = Color.White
        ToolStripMenuItem3.ForeColor = Color.White
        ToolStripMenuItem4.ForeColor = Color.White
        ToolStripMenuItem5.ForeColor = Color.White
        ToolStripMenuItem6.ForeColor = Color.White
        ToolStripMenuItem7.ForeColor = Color.White
        ToolStripMenuItem8.ForeColor = Color.White
        ToolStripMenuItem9.ForeColor = Color.White
        ToolStripMenuItem10.ForeColor = Color.White
        ToolStripMenuItem11.ForeColor = Color.White
        ToolStripMenuItem12.ForeColor = Color.White
        ToolStripMenuItem13.ForeColor = Color.White
        ToolStripMenuItem14.ForeColor = Color.White
        ToolStripMenuItem15.ForeColor = Color.White
        ToolStripMenuItem16.ForeColor = Color.White
        ToolStripMenuItem17.ForeColor = Color.White
        ToolStripMenuItem18.ForeColor = Color.White
        ToolStripMenuItem19.ForeColor = Color.White
        ToolStripMenuItem20.ForeColor = Color.White
        ToolStripMenuItem21.ForeColor = Color.White
        ToolStripMenuItem22.ForeColor = Color.White
        ToolStripMenuItem23.ForeColor = Color.White
        ToolStripMenuItem24.ForeColor = Color.White
        ToolStripMenuItem25.ForeColor = Color.White
        ToolStripMenuItem26.ForeColor = Color.White
        ToolStripMenuItem27.ForeColor = Color.White
        ToolStripMenuItem28.ForeColor = Color.White
        ToolStripMenuItem29.ForeColor = Color.White
        ToolStripMenuItem30.ForeColor = Color.White
        ToolStripMenuItem31.ForeColor = Color.White
        ToolStripMenuItem32.ForeColor = Color.White
        ToolStripMenuItem33.ForeColor = Color.White
        ToolStripMenuItem34.ForeColor = Color.White
        ToolStripMenuItem35.ForeColor = Color.White
        ToolStripMenuItem36.ForeColor = Color.White
        ToolStripMenuItem37.ForeColor = Color.White
        ToolStripMenuItem38.ForeColor = Color.White
        ToolStripMenuItem39.ForeColor = Color.White
        ToolStripMenuItem40.ForeColor = Color.White
        ToolStripMenuItem41.ForeColor = Color.White
        ToolStripMenuItem42.ForeColor = Color.White
        ToolStripMenuItem43.ForeColor = Color.White
        ToolStripMenuItem44.ForeColor = Color.White
        ToolStripMenuItem45.ForeColor = Color.White
        ToolStripMenuItem46.ForeColor = Color.White
        ToolStripMenuItem47.ForeColor = Color.White
        ToolStripMenuItem48.ForeColor = Color.White
        ToolStripMenuItem49.ForeColor = Color.White
        ToolStripMenuItem50.ForeColor = Color.White
        ToolStripMenuItem51.ForeColor = Color.White
        ToolStripMenuItem52.ForeColor = Color.White
        ToolStripMenuItem53.ForeColor = Color.White
        ToolStripMenuItem54.ForeColor = Color.White
        ToolStripMenuItem55.ForeColor = Color.White
        ToolStripMenuItem56.ForeColor = Color.White
        ToolStripMenuItem57.ForeColor = Color.White
        ToolStripMenuItem58.ForeColor = Color.White
        ToolStripMenuItem59.ForeColor = Color.White
        ToolStripMenuItem60.ForeColor = Color.White
        ToolStripMenuItem61.ForeColor = Color.White
        ToolStripMenuItem62.ForeColor = Color.White
        ToolStripMenuItem63.ForeColor = Color.White
        ToolStripMenuItem64.ForeColor = Color.White
        ToolStripMenuItem65.ForeColor = Color.White
        ToolStripMenuItem66.ForeColor = Color.White
        ToolStripMenuItem67.ForeColor = Color.White
        ToolStripMenuItem68.ForeColor = Color.White
        ToolStripMenuItem69.ForeColor = Color.White
        ToolStripMenuItem70.ForeColor = Color.White
        ToolStripMenuItem71.ForeColor = Color.White
        ToolStripMenuItem72.ForeColor = Color.White
        ToolStripMenuItem73.ForeColor = Color.White
        ToolStripMenuItem74.ForeColor = Color.White
        ToolStripMenuItem75.ForeColor = Color.White
        ToolStripMenuItem76.ForeColor = Color.White
        ToolStripMenuItem77.ForeColor = Color.White
        ToolStripMenuItem78.ForeColor = Color.White
        ToolStripMenuItem79.ForeColor = Color.White
        ToolStripMenuItem80.ForeColor = Color.White
        ToolStripMenuItem81.ForeColor = Color.White
        ToolStripMenuItem82.ForeColor = Color.White
        ToolStripMenuItem83.ForeColor = Color.White
        ToolStripMenuItem84.ForeColor = Color.White
        ToolStripMenuItem85.ForeColor = Color.White
        ToolStripMenuItem86.ForeColor = Color.White
        ToolStripMenuItem87.ForeColor = Color.White
        ToolStripMenuItem88.ForeColor = Color.White
        ToolStripMenuItem89.ForeColor = Color.White
        ToolStripMenuItem90.ForeColor = Color.White
        ToolStripMenuItem91.ForeColor = Color.White
        ToolStripMenuItem92.ForeColor = Color.White
        ToolStripMenuItem93.ForeColor = Color.White
        ToolStripMenuItem94.ForeColor = Color.White
        ToolStripMenuItem95.ForeColor = Color.White
        ToolStripMenuItem96.ForeColor = Color.White
        ToolStripMenuItem97.ForeColor = Color.White
        ToolStripMenuItem98.ForeColor = Color.White
        ToolStripMenuItem99.ForeColor = Color.White
        ToolStripMenuItem100.ForeColor = Color.White
        ToolStripMenuItem101.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Form93 opens modally, so this form waits until it closes.
    ''' </summary>
    Private Sub AjoutéUnMarqueurToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AjoutéUnMarqueurToolStripMenuItem.Click
        Form93.ShowDialog()
    End Sub

    ''' <summary>
    ''' Polls the player on each tick. It keeps the seek bar's range and thumb on the current media
    ''' while something is playing or paused, and parks the thumb at 0 in every other state.
    ''' </summary>
    Private Sub Timer7_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Or AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            ' Maximum is set before Value, so a newly loaded longer file never gets a position
            ' above the previous file's range. duration is a Double that VB rounds to an Integer
            ' here. Adding 1 keeps the rounded end position inside the range: a 90.4 s file gives
            ' Maximum 91, and a position of 90.3 s gives Value 90.
            GunaMetroTrackBar1.Maximum = AxWindowsMediaPlayer1.currentMedia.duration + 1
            ' currentPosition is also a Double in seconds and is rounded to a whole number, so the
            ' thumb moves in one-second steps.
            GunaMetroTrackBar1.Value = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
            ' volume1 runs on every tick while media is loaded, at the same rate as the seek bar
            ' refresh.
            volume1()
        Else
            ' Stopped, ended, buffering and other states reset the thumb to the start. The range
            ' keeps whatever Maximum it last had.
            GunaMetroTrackBar1.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Seeks the player to the thumb's position while media is playing or paused. Otherwise it
    ''' snaps the thumb back to 0, so the bar cannot be used with nothing loaded.
    ''' </summary>
    Private Sub GunaMetroTrackBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles GunaMetroTrackBar1.Scroll
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Or AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            ' The integer slider value is used as seconds, so user seeks land on whole seconds.
            ' For example, a thumb at 45 jumps to 45.0 s.
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = GunaMetroTrackBar1.Value
            ' The range is refreshed after the seek with the same duration plus one rule as
            ' Timer7, so a drag made before the first tick still gets the right range.
            GunaMetroTrackBar1.Maximum = AxWindowsMediaPlayer1.currentMedia.duration + 1
        Else
            GunaMetroTrackBar1.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Same modal shortcut form as the F12 key.
    ''' </summary>
    Private Sub RaccourciToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RaccourciToolStripMenuItem.Click
        raccourci.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the e-book window only when a ping to the public host succeeds.
    ''' </summary>
    Private Sub LançerEbookToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LançerEbookToolStripMenuItem.Click
        Try
            ' A ping that returns False shows nothing at all. Only an exception from the ping
            ' reaches the "not connected" message.
            If My.Computer.Network.Ping("www.google.com") Then
                ' e_books is shown modelessly and this form is hidden rather than closed. The
                ' player form and its state stay alive, and another form must show it again.
                e_books.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox("vous n'est pas connecter a internet", vbInformation)
        End Try
    End Sub

    ''' <summary>
    ''' The test form opens modally.
    ''' </summary>
    Private Sub TestToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles TestToolStripMenuItem.Click
        test.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the Drive dialog only when three things hold: a ping succeeds, the status file
    ''' downloads, and its content is not the value 1.
    ''' </summary>
    Private Sub DriveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DriveToolStripMenuItem.Click

        Try
            If My.Computer.Network.Ping("google.com") Then
                Dim client As WebClient = New WebClient
                ' Unlike F1 and F2, here the downloaded text is used: it is the server flag tested
                ' next.
                Dim reponse As String = client.DownloadString("http://status.player-host.example/app/server%20temps.txt")
                ' Comparing the String with the Integer 1 makes VB convert the text to a number.
                ' Text such as "1" or "1.0" counts as unavailable, and "0" opens the dialog. Text
                ' that cannot be converted raises an exception, which lands in the Catch below.
                If reponse = 1 Then
                    MsgBox("le serveur de lecteur média est indisponnible !!!", vbCritical, "serveur")
                Else
                    ' Drive opens modally, only on a reachable network with a flag other than 1.
                    Drive.ShowDialog()
                End If
            Else
                ' The ping returned False with no exception, so no download is attempted.
                MsgBox("vous êtê actuellement pas connecter a internet", vbInformation)
            End If

        Catch ex As Exception
            ' Every exception here gets the same message, whether from the ping, the download, or
            ' the numeric conversion of the flag.
            MsgBox("vous êtê actuellement pas connecter a internet", vbInformation)
        End Try
    End Sub

    ''' <summary>
    ''' The chat form is shown modelessly, so the player form stays usable. No network check is done
    ''' before it opens.
    ''' </summary>
    Private Sub TchatEnLigneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TchatEnLigneToolStripMenuItem.Click
        tchat.Show()
    End Sub

End Class
