Imports System.IO
Imports System.Net
Imports WMPLib

''' <summary>
''' Form136's player controls, as Form1 has them: pause, stop, full screen and play pictures, the
''' web radio, the keyboard, the idle countdown and the close.
''' </summary>
Partial Public Class Form136
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pausing only acts while a media plays; the pause picture gives way to PictureBox7, whose
    ''' click resumes only from the paused state.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Then
            AxWindowsMediaPlayer1.Ctlcontrols.pause()
            PictureBox4.Hide()
            PictureBox7.Show()
        End If
    End Sub

    ''' <summary>
    ''' Stopping also empties the player's current playlist and TextBox1, hides both Guna buttons
    ''' and puts the title back to lecteurnom alone.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        GunaAdvenceButton1.Hide()
        GunaAdvenceButton2.Hide()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        TextBox1.Clear()
        PictureBox4.Hide()
        PictureBox7.Show()
        Me.Text = lecteurnom
    End Sub

    ''' <summary>
    ''' Full screen is only entered while a media plays, and Timer1, Timer2 and Timer3 are started
    ''' together with it.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Then
            AxWindowsMediaPlayer1.fullScreen = True
            Timer1.Start()
            Timer2.Start()
            Timer3.Start()
        End If
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPaused Then
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            PictureBox7.Hide()
            PictureBox4.Show()
        End If
    End Sub

    ''' <summary>
    ''' A station of GunaComboBox1 (a folder of radio holding flux.txt, its stream on line 1) plays
    ''' and goes into the history, as Form1's langfr5 does for such stations.
    ''' </summary>
    Private Sub GunaComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles GunaComboBox1.SelectedValueChanged
        ' SelectedItem is Nothing when the selection is cleared, and leaving here keeps the path
        ' below from being built without a station name.
        If GunaComboBox1.SelectedItem Is Nothing Then Exit Sub
        ' The path is radio, the station name, then "\flux.txt", so radio must end with a
        ' separator; for a station "X" the file read is radio & "X\flux.txt", and its first line
        ' is given to the player as the stream URL.
        Dim lires() As String = File.ReadAllLines(radio & GunaComboBox1.SelectedItem & "\flux.txt")
        AxWindowsMediaPlayer1.URL = lires(0)
        ' The StreamWriter replaces the history file, and every ListBox1 entry, the new one
        ' included, is written back, so the file always holds the same lines as the list.
        Dim fichier As New StreamWriter(historique)
        ListBox1.Items.Add(GunaComboBox1.SelectedItem & " : " & Today & " : " & TimeOfDay)
        For Each element In ListBox1.Items
            fichier.WriteLine(element)
        Next
        fichier.Close()
        Me.Text = lecteurnom & ": " & GunaComboBox1.SelectedItem
        ' TextBox1 holds "radio" while a station plays; the play and stop pictures are enabled and
        ' the pause picture is shown.
        TextBox1.Text = "radio"
        PictureBox1.Hide()
        PictureBox2.Show()
        PictureBox7.Hide()
        PictureBox4.Show()
        PictureBox5.Enabled = True
        PictureBox7.Enabled = True
    End Sub

    Private Sub GunaButton1_Click(sender As Object, e As EventArgs) Handles GunaButton1.Click
        Try
            ' The downloaded text is never used: the request only checks that the network answers
            ' before Form83 opens.
            Dim wc As New WebClient
            Dim chek As String = wc.DownloadString("http://status.example/player/server%20temps.txt")
            Form83.ShowDialog()
        Catch ex As WebException When ex.Status <> WebExceptionStatus.ProtocolError
            MsgBox("vous n'est pas connecter a internet", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>As Form1's Timer4: while a media plays the idle countdown starts over.</summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Then
            ' Each tick while playing sets min back to 10800 and shows it in Label2, so the
            ' countdown never runs down during playback.
            min = 10800
            Label2.Text = min
        End If
    End Sub

    ''' <summary>The keys of Form1_KeyDown.</summary>
    Private Sub Form136_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyData includes the modifier keys, so only the bare keys match: Shift+F11 does nothing.
        ' Space resumes from pause or pauses while playing, as the playState tests choose.
        If e.KeyData = Keys.F11 Then
            PictureBox6_Click(sender, e)
        ElseIf e.KeyData = Keys.Escape Then
            AxWindowsMediaPlayer1.fullScreen = False
        ElseIf e.KeyData = Keys.Space And AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPaused Then
            PictureBox7_Click(sender, e)
        ElseIf e.KeyData = Keys.Space And AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Then
            PictureBox4_Click(sender, e)
        ElseIf e.KeyData = Keys.F3 Then
            Button1_Click(sender, e)
        ElseIf e.KeyData = Keys.F4 Then
            Button2_Click(sender, e)
        ElseIf e.KeyData = Keys.F12 Then
            raccourci.ShowDialog()
        End If
    End Sub

    ''' <summary>As Form1_Closing: an update download or the open chat keeps the player open, then
    ''' settings1 line 5 = 1 asks first; the exit screen fermature ends the program.</summary>
    Private Sub Form136_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim settings() As String = File.ReadAllLines(settings1)
        ' The checks run in order: an update download, then an open chat, then the confirmation,
        ' and any of them cancels the close.
        If misdlno = 1 Then
            e.Cancel = True
            MsgBox("une mis a jour est en cours de téléchargement" & vbCrLf & "merci de patienter", vbExclamation)
        ElseIf tchat.Visible Then
            e.Cancel = True
            MsgBox("merci de fermer le tchat", vbExclamation)
        ElseIf settings(4) = 1 AndAlso MsgBox("voulez vous vraiment quitter ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            e.Cancel = True
        Else
            ' Only when the close goes ahead is 0 written to the lançer file, both tray icons
            ' hidden and the fermature screen shown.
            Dim oufile2 As New StreamWriter(lançer)
            oufile2.WriteLine(0)
            oufile2.Close()
            NotifyIcon1.Visible = False
            NotifyIcon2.Visible = False
            fermature.Show()
        End If
    End Sub
End Class
