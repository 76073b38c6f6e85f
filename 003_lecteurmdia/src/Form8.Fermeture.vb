' Guards closing of the player form, keeps a track bar in step with the media player, and toggles
' play and pause with the space key. Closing is refused while misdlno is 1 or while tchat is
' visible. Otherwise the fifth settings line decides whether the user is asked to confirm. On
' exit, 0 is written to the lançer file, Form1's tray icon is hidden and fermature is shown.
' Timer2 copies the player position into the bar, and scrolling the bar writes it back, but only
' while a media is playing or paused.
Imports WMPLib
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    Private Sub Form8_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' settings(4) is the fifth line, so the file needs at least five lines; comparing it with
        ' 1 makes VB convert the text to a number.
        Dim settings = IO.File.ReadAllLines(settings1)
        If misdlno = 1 Then
            e.Cancel = True
            MsgBox("une mis a jour est en cours de téléchargement" + vbNewLine + "merci de patienter", MsgBoxStyle.Exclamation)
        Else
            If tchat.Visible = True Then
                e.Cancel = True
                MsgBox("merci de fermer le tchat", MsgBoxStyle.Exclamation)
                tchat.WindowState = FormWindowState.Normal
                ' Turning TopMost on and then off brings the chat window to the front without
                ' keeping it pinned above other windows.
                tchat.TopMost = True
                tchat.TopMost = False
            Else
                ' Only a value of 1 asks for confirmation; any other numeric value goes straight
                ' to the exit steps below.
                If settings(4) = 1 Then

                    Dim result As MsgBoxResult = MsgBox("voulez vous vraiment quitter ?", MsgBoxStyle.YesNo)
                    If result = MsgBoxResult.Yes Then
                        Dim test As New IO.StreamWriter(lançer)
                        test.WriteLine(0)
                        test.Close()
                        Form1.NotifyIcon1.Visible = False
                        fermature.Show()
                    Else
                        e.Cancel = True
                    End If
                Else
                    Dim test As New IO.StreamWriter(lançer)
                    test.WriteLine(0)
                    test.Close()
                    Form1.NotifyIcon1.Visible = False
                    fermature.Show()
                End If
            End If
        End If
    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Or AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPaused Then

            ' The position is in seconds and is converted to a whole number; Maximum is the
            ' duration plus one, so a 180.4 s track gives CInt(181.4) = 181.
            GunaMetroTrackBar1.Value = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
            GunaMetroTrackBar1.Maximum = CInt(AxWindowsMediaPlayer1.currentMedia.duration + 1)

        Else
            GunaMetroTrackBar1.Value = 0
        End If
    End Sub

    Private Sub GunaMetroTrackBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles GunaMetroTrackBar1.Scroll
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Or AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPaused Then

            ' Moving the bar seeks the player to the chosen second.
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = GunaMetroTrackBar1.Value
            GunaMetroTrackBar1.Maximum = CInt(AxWindowsMediaPlayer1.currentMedia.duration + 1)

        Else
            GunaMetroTrackBar1.Value = 0
        End If
    End Sub

    Private Sub Form8_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' KeyData includes modifier keys, so only a bare Space toggles; PictureBox2 is shown while
        ' playing and PictureBox3 while paused.
        If e.KeyData = Keys.Space And AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPaused Then
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox3.Hide()
            PictureBox2.Show()
        ElseIf e.KeyData = Keys.Space And AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Then
            AxWindowsMediaPlayer1.Ctlcontrols.pause()
            PlayToolStripMenuItem.Enabled = True
            PauseToolStripMenuItem.Enabled = False
            PictureBox3.Show()
            PictureBox2.Hide()
        Else
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged


    End Sub
End Class
