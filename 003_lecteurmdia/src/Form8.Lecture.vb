' Drives a small media player window in which picture boxes and menu items both route to shared
' play, pause and stop routines. These routines drive the embedded Windows Media Player control
' and keep the play and pause pictures in step with the Play, Pause and Stop menu items. Choosing
' an entry in ComboBox1 goes through fr1, which checks connectivity before radiofr picks radiofr2
' or radiofr3 from the first line of the file at variable.notification. en1 and radioen follow the
' same path with English messages. When playback stops, the player's StatusChange event undoes the
' station setup by re-enabling favourites and restarting Timer2.
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Either branch leaves the player unmuted at volume 1 and hides PictureBox5, so a click gives
    ''' the same result from a muted or unmuted state, and Label1 then reads "volume: 1%".
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        If AxWindowsMediaPlayer1.settings.mute = True Then
            AxWindowsMediaPlayer1.settings.mute = False
            AxWindowsMediaPlayer1.settings.volume = 1
            Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
            PictureBox5.Hide()
        Else
            AxWindowsMediaPlayer1.settings.mute = False
            AxWindowsMediaPlayer1.settings.volume = 1
            Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
            PictureBox5.Hide()
        End If
    End Sub
    ''' <summary>
    ''' Only a paused or stopped player reacts, and any other state changes nothing. A paused player
    ''' resumes at once, while a stopped one needs either a station name in TextBox1 or a non-empty
    ''' playlist.
    ''' </summary>
    Public Sub play()
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            PauseToolStripMenuItem.Enabled = True
            PlayToolStripMenuItem.Enabled = False
            StopToolStripMenuItem.Enabled = True
            PictureBox2.Show()
            PictureBox3.Hide()
        ElseIf AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsStopped Then
            ' The text must match one of these fixed names or "radio" exactly, including case and
            ' accents. stop1 clears TextBox1, so after a stop this branch is skipped until the box
            ' is filled again.
            If TextBox1.Text = "RFM" Or TextBox1.Text = "RMC" Or TextBox1.Text = "Chérie" Or TextBox1.Text = "Nostalgie France" Or TextBox1.Text = "NRJ France" Or TextBox1.Text = "Rire & Chansons" Or TextBox1.Text = "France Info" Or TextBox1.Text = "Fun Radio France" Or TextBox1.Text = "RTL" Or TextBox1.Text = "Ouï FM" Or TextBox1.Text = "radio" Then
                AjoutterAuFavorisToolStripMenuItem.Enabled = False
                AxWindowsMediaPlayer1.Ctlcontrols.play()
                ' For a station, Timer2 is halted and the track bar is pinned to 1, and
                ' StatusChange restarts Timer2 once the player reaches the stopped state.
                Timer2.Stop()
                GunaMetroTrackBar1.Value = 1
                PauseToolStripMenuItem.Enabled = True
                PlayToolStripMenuItem.Enabled = False
                StopToolStripMenuItem.Enabled = True
                PictureBox2.Show()
                PictureBox3.Hide()
            End If

            ' This check runs independently of the station check, so a station with a non-empty
            ' playlist passes both blocks.
            If AxWindowsMediaPlayer1.currentPlaylist.count > 0 Then
                AxWindowsMediaPlayer1.Ctlcontrols.play()
                PauseToolStripMenuItem.Enabled = True
                PlayToolStripMenuItem.Enabled = False
                StopToolStripMenuItem.Enabled = True
                PictureBox2.Show()
                PictureBox3.Hide()
            End If
        End If
    End Sub
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        play()
    End Sub
    Private Sub PlayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlayToolStripMenuItem.Click
        play()
    End Sub
    ''' <summary>
    ''' Pausing happens only from the playing state, and afterwards PictureBox3 is the visible
    ''' control, so the next click goes to play().
    ''' </summary>
    Public Sub pause()
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            AxWindowsMediaPlayer1.Ctlcontrols.pause()
            PictureBox2.Hide()
            PictureBox3.Show()
            PauseToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
        End If
    End Sub
    Private Sub PauseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PauseToolStripMenuItem.Click
        pause()
    End Sub
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        pause()
    End Sub
    ''' <summary>
    ''' The stopped state is handled in StatusChange, which restores the play picture, favourites
    ''' and Timer2. Clearing the playlist and TextBox1 leaves play() nothing to start until a
    ''' station or media is loaded again.
    ''' </summary>
    Public Sub stop1()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        TextBox1.Clear()
    End Sub
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        stop1()
    End Sub
    Private Sub StopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopToolStripMenuItem.Click
        stop1()
    End Sub
    Private Sub QuitteLeMiniLecteurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitteLeMiniLecteurToolStripMenuItem.Click
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        ' The form is hidden rather than closed, so its player and controls keep their state if it
        ' is shown again.
        Form1.Show()
        Me.Hide()
    End Sub
    Private Sub ToutQuiterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToutQuiterToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub MinimizerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinimizerToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub NormalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NormalToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub OurirLeOptionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OurirLeOptionToolStripMenuItem.Click
        ' ShowDialog blocks this form until Form9 is closed.
        Form9.ShowDialog()
    End Sub
    ''' <summary>
    ''' Every change of selection, not only a user click, starts fr1 and therefore a fresh
    ''' connectivity check and station load.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        fr1()
    End Sub
    Public Sub fr1()

        Try
            ' A ping that returns False does nothing and shows no message. A ping or download that
            ' throws shows the offline box instead; a failure inside radiofr shows its own message.
            If My.Computer.Network.Ping("www.Google.com") Then
                Dim wb As New System.Net.WebClient
                ' The downloaded text is not read here. The call matters because a WebException
                ' from it skips radiofr and shows the offline box.
                Dim webdata As String = wb.DownloadString("http://server.example/player/server%20temps.txt")
                AjoutterAuFavorisToolStripMenuItem.Enabled = False
                radiofr()
                ' This runs after radiofr, so if radiofr throws, Timer2 keeps running and the
                ' track bar is left untouched.
                Timer2.Stop()
                GunaMetroTrackBar1.Value = 1
            End If

        Catch ex As Exception When TypeOf ex Is System.Net.NetworkInformation.PingException OrElse TypeOf ex Is System.Net.WebException OrElse TypeOf ex Is InvalidOperationException
            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Hors connexion")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erreur")
        End Try

    End Sub
    Public Sub en1()

        Try
            If My.Computer.Network.Ping("www.Google.com") Then
                AjoutterAuFavorisToolStripMenuItem.Enabled = False
                radioen()
                Timer2.Stop()
                GunaMetroTrackBar1.Value = 1
            End If

        Catch ex As Exception
            ' Any exception ends here with the offline message, including one from radioen or its
            ' file read, while a ping that returns False shows nothing.
            MsgBox("You are currently not connected to the Internet", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Offline")
        End Try

    End Sub
    Public Sub radiofr()
        Dim lines() As String = IO.File.ReadAllLines(variable.notification)
        If lines(0) = 1 Then
            radiofr2()
        ElseIf lines(0) = 0 Then
            radiofr3()
        End If
    End Sub
    Public Sub radioen()
        ' This follows the same rule as radiofr, with radioen2 and radioen3, and any error here
        ' reaches en1's catch.
        Dim lines() As String = IO.File.ReadAllLines(variable.notification)
        If lines(0) = 1 Then
            radioen2()
        ElseIf lines(0) = 0 Then
            radioen3()
        End If
    End Sub
    Private Sub AxWindowsMediaPlayer1_StatusChange(sender As Object, e As EventArgs) Handles AxWindowsMediaPlayer1.StatusChange

        ' Only the stopped state is handled. It reverses what play() and fr1 set for a station by
        ' re-enabling favourites, restarting Timer2, swapping back to the play picture and
        ' resetting the window title.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsStopped Then
            AjoutterAuFavorisToolStripMenuItem.Enabled = True
            Timer2.Start()
            PictureBox3.Show()
            PictureBox2.Hide()
            Text = "mini lecteur"
        End If

    End Sub
End Class
