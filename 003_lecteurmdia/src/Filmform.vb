' Shows one film's detail page and lets the user download its .mkv file, stream it in Form1's
' player, delete a downloaded copy, and like or unlike it on a server. Per-film state lives in the
' folder film\nom\, where film.txt (1 once downloaded) and like.txt (1 once liked) are read by
' Film_Load to pick which icons show and rewritten by each action. A download runs on the
' téléchargerfr WebClient. Its progress handler updates the ring, label and title, and its
' completion handler either rolls back or records the film in filmhc and in Form16's list. The
' public fields are read when the form loads, and the téléchargement flag blocks closing while a
' download is in flight.
Imports System.IO
Imports WinFormAnimation
Imports System.Net
Imports System.ComponentModel
Imports System.Media

Public Class Filmform
    ''' <summary>
    ''' Public so they can be set before the form loads. nom also names the folder, the .mkv file,
    ''' the local like copy and the window title, while time, auteur and filmdate only go into
    ''' labels.
    ''' </summary>
    Public nom As String = ""
    Public time As String = ""
    Public auteur As String = ""
    Public filmdate As String = ""
    ''' <summary>
    ''' Base address of the film files: "/" &amp; nom &amp; ".mkv" is appended for both downloading
    ''' and streaming, and "/like.txt" for the count polled by Timer1.
    ''' </summary>
    Public urlfilm As String = ""
    ''' <summary>
    ''' Base address of the like counter. "like.txt" is appended with no separator, unlike urlfilm,
    ''' which gets "/" added.
    ''' </summary>
    Public urllike As String = ""
    ''' <summary>
    ''' Stage of the progress balloons, from 0 to 4. pourcent10 through pourcent70 advance it and
    ''' pourcent90 resets it to 0, so each balloon shows once even though the progress event repeats
    ''' the same percentage many times.
    ''' </summary>
    Dim dl As Integer = 0
    ''' <summary>
    ''' Latest percentage, stored before any pourcent call so their balloon text shows the current
    ''' value.
    ''' </summary>
    Dim pource As Integer = 0
    ''' <summary>
    ''' 1 while a download runs and 0 otherwise; Filmform_Closing refuses to close while it is 1.
    ''' </summary>
    Dim téléchargement As Integer = 0
    ''' <summary>
    ''' WithEvents ties this client to the progress and completion handlers below; each download
    ''' creates a new client.
    ''' </summary>
    Private WithEvents téléchargerfr As WebClient
    Private WithEvents téléchargeren As WebClient
    ''' <summary>
    ''' The theme, film.txt and like.txt files are read by their first line, so an empty file makes
    ''' the (0) index throw. That is why the two per-film files are seeded with 0 here before they
    ''' are read.
    ''' </summary>
    Private Sub Film_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = nom
        Label2.Text = nom
        Label4.Text = time
        Label6.Text = auteur
        Label8.Text = filmdate
        Dim linesth() As String
        linesth = File.ReadAllLines(théme)
        ' The line is a string compared with a number, so VB converts it first. A first line of 2
        ' switches to the dark scheme, and any other value keeps the designer colours.
        If linesth(0) = 2 Then
            CircularProgressBar1.ForeColor = Color.White
            BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White
            Label8.ForeColor = Color.White
            Label9.ForeColor = Color.White
            Label10.ForeColor = Color.White
            Label11.ForeColor = Color.White
            CheckBox1.ForeColor = Color.White
        Else
        End If
        ' The folder must exist before the StreamWriters below create files inside it.
        If Directory.Exists(film & "\" & nom & "\") Then
        Else
            Directory.CreateDirectory(film & "\" & nom & "\")
        End If
        ' Seeding with 0 means a film opened for the first time counts as neither downloaded nor
        ' liked.
        If File.Exists(film & "\" & nom & "\film.txt") Then
        Else
            Dim swtest3 As New StreamWriter(film & "\" & nom & "\film.txt")
            swtest3.WriteLine(0)
            swtest3.Close()
        End If
        If File.Exists(film & "\" & nom & "\like.txt") Then
        Else
            Dim swtest3 As New StreamWriter(film & "\" & nom & "\like.txt")
            swtest3.WriteLine(0)
            swtest3.Close()
        End If
        Dim linele() As String
        linele = File.ReadAllLines(film & "\" & nom & "\like.txt")
        ' PictureBox4 is the liked state and unlikes through test2; PictureBox5 is the unliked
        ' state and likes through test.
        If linele(0) = 1 Then
            PictureBox4.Show()
            PictureBox5.Hide()
        Else
            PictureBox4.Hide()
            PictureBox5.Show()
        End If
        ' These download-only controls stay hidden until downloadfr1 or downloadfr2 shows them.
        CheckBox1.Hide()
        CircularProgressBar1.Hide()
        CircularProgressBar1.Value = 0
        Dim linesfilmen() As String
        linesfilmen = File.ReadAllLines(film & "\" & nom & "\film.txt")
        ' A value of 1 means a copy is on disk, so PictureBox3, which deletes it, is shown;
        ' otherwise PictureBox2, which starts a download, is shown.
        If linesfilmen(0) = 1 Then
            PictureBox2.Hide()
            PictureBox3.Show()
        Else
            PictureBox2.Show()
            PictureBox3.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Cancelling keeps the form, and with it the téléchargerfr handlers, alive until the download
    ''' ends. Otherwise the poster image is disposed as the form closes.
    ''' </summary>
    Private Sub Filmform_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If téléchargement = 1 Then
            MsgBox("Le téléchargemenent du film: " & nom & " est en cours merci de patienter !!!", MsgBoxStyle.Exclamation)
            e.Cancel = True
        Else
            PictureBox1.Image.Dispose()
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        lang()
    End Sub

    ''' <summary>
    ''' Opening the writer on filmhc truncates it at once, and the loop refills it from Form16's
    ''' list after nom is removed, so the file matches the list. film.txt then goes back to 0 and
    ''' the .mkv is deleted, reversing what the completion path records.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Dim swtest As New StreamWriter(filmhc)
        Dim swtest3 As New StreamWriter(film & "\" & nom & "\film.txt")
        swtest3.WriteLine(0)
        swtest3.Close()
        PictureBox2.Show()
        PictureBox3.Hide()
        Form16.ListBox1.Items.Remove(nom)
        For Each item In Form16.ListBox1.Items
            swtest.WriteLine(item)
        Next
        swtest.Close()
        File.Delete(film & "\" & nom & "\" & nom & ".mkv")
    End Sub
    ''' <summary>
    ''' lang only forwards, so a download starts through lang, internetfr and downloadfr, and only
    ''' after the network check in internetfr.
    ''' </summary>
    Sub lang()
        internetfr()
    End Sub
    Sub internetfr()
        Try
            ' Ping throws when there is no network, which leads to the offline message. A ping
            ' that returns False shows the same message.
            If My.Computer.Network.Ping("www.Google.com") Then
                downloadfr()
            Else
                MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
            End If
        Catch ex As Exception
            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
        End Try
    End Sub
    ''' <summary>
    ''' The first line of setting picks the mode. 0 runs downloadfr1 and leaves every window
    ''' visible, while 1 runs downloadfr2, which also hides Form1, Form16 and this form; any other
    ''' value starts nothing.
    ''' </summary>
    Sub downloadfr()
        Dim linessetting() As String
        linessetting = File.ReadAllLines(setting)
        If linessetting(0) = 0 Then
            downloadfr1()
        ElseIf linessetting(0) = 1 Then
            downloadfr2()
        End If
    End Sub
    ''' <summary>
    ''' Form1.Timer6 is stopped for the length of the download and restarted by the completion
    ''' handler. The last call only starts the transfer: progress and the result arrive through the
    ''' téléchargerfr events, and from here on téléchargement = 1 blocks closing.
    ''' </summary>
    Sub downloadfr1()
        Form1.NotifyIcon1.BalloonTipTitle = "téléchargement:"
        Form1.NotifyIcon1.BalloonTipText = "début du téléchargement de: " & nom
        Form1.NotifyIcon1.ShowBalloonTip(0)
        Form1.Timer6.Stop()
        CheckBox1.Show()
        téléchargement = 1
        Button1.Enabled = False
        CircularProgressBar1.Show()
        téléchargerfr = New WebClient
        ' The file is saved as nom.mkv inside the film's folder, the same path that
        ' PictureBox3_Click and the failure path delete.
        téléchargerfr.DownloadFileTaskAsync(New Uri(urlfilm & "/" & nom & ".mkv"), film & "\" & nom & "\" & nom & ".mkv")
    End Sub
    Sub downloadfr2()
        Form1.NotifyIcon1.BalloonTipTitle = "téléchargement:"
        Form1.NotifyIcon1.BalloonTipText = "début du téléchargement de: " & nom
        Form1.NotifyIcon1.ShowBalloonTip(0)
        Form1.Timer6.Stop()
        CheckBox1.Show()
        téléchargement = 1
        Button1.Enabled = False
        CircularProgressBar1.Show()
        ' These windows are shown again by the completion handler, whichever way the download
        ' ends.
        Form1.Hide()
        Form16.Hide()
        Hide()
        téléchargerfr = New WebClient
        téléchargerfr.DownloadFileTaskAsync(New Uri(urlfilm & "/" & nom & ".mkv"), film & "\" & nom & "\" & nom & ".mkv")
    End Sub

    ''' <summary>
    ''' Each branch marks a milestone, and the lines after End If then set the ring, Label9 and the
    ''' title for every event. Sizes are bytes divided twice by 1024 and shown to two decimals, so
    ''' 52428800 received of 104857600 gives "50.00 MB / 100.00 MB".
    ''' </summary>
    Private Sub téléchargerfr_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles téléchargerfr.DownloadProgressChanged
        pource = e.ProgressPercentage
        ' ProgressPercentage is an Integer compared with a string literal, which VB converts to a
        ' number first. At 50 the ring turns DodgerBlue, at 100 green and at 0 red, and each
        ' colour stays until another of these branches changes it.
        If e.ProgressPercentage = "50" Then
            CircularProgressBar1.ProgressColor = System.Drawing.Color.DodgerBlue
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            pourcent50()
        ElseIf e.ProgressPercentage = "10" Then
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            Label9.Text = String.Format("{0} MB / {1} MB",
(Decimal.Divide(Decimal.Divide(e.BytesReceived, 1024), 1024)).ToString("0.00"),
(Decimal.Divide(Decimal.Divide(e.TotalBytesToReceive, 1024), 1024)).ToString("0.00"))
            Text = nom & ": " & e.ProgressPercentage & "%: " & String.Format("{0} MB / {1} MB",
(Decimal.Divide(Decimal.Divide(e.BytesReceived, 1024), 1024)).ToString("0.00"),
(Decimal.Divide(Decimal.Divide(e.TotalBytesToReceive, 1024), 1024)).ToString("0.00"))
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            ' Each pourcent call acts only at its own stage of dl, so the balloons appear in the
            ' order 10, 30, 50, 70, 90. A milestone whose event never arrives holds back the
            ' balloons after it.
            pourcent10()
        ElseIf e.ProgressPercentage = "30" Then
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            Label9.Text = String.Format("{0} MB / {1} MB",
(Decimal.Divide(Decimal.Divide(e.BytesReceived, 1024), 1024)).ToString("0.00"),
(Decimal.Divide(Decimal.Divide(e.TotalBytesToReceive, 1024), 1024)).ToString("0.00"))
            Text = nom & ": " & e.ProgressPercentage & "%: " & String.Format("{0} MB / {1} MB",
(Decimal.Divide(Decimal.Divide(e.BytesReceived, 1024), 1024)).ToString("0.00"),
(Decimal.Divide(Decimal.Divide(e.TotalBytesToReceive, 1024), 1024)).ToString("0.00"))
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            pourcent30()
        ElseIf e.ProgressPercentage = "70" Then
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            Label9.Text = String.Format("{0} MB / {1} MB",
(Decimal.Divide(Decimal.Divide(e.BytesReceived, 1024), 1024)).ToString("0.00"),
(Decimal.Divide(Decimal.Divide(e.TotalBytesToReceive, 1024), 1024)).ToString("0.00"))
            Text = nom & ": " & e.ProgressPercentage & "%: " & String.Format("{0} MB / {1} MB",
(Decimal.Divide(Decimal.Divide(e.BytesReceived, 1024), 1024)).ToString("0.00"),
(Decimal.Divide(Decimal.Divide(e.TotalBytesToReceive, 1024), 1024)).ToString("0.00"))
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            pourcent70()
        ElseIf e.ProgressPercentage = " 90" Then
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            Label9.Text = String.Format("{0} MB / {1} MB",
(Decimal.Divide(Decimal.Divide(e.BytesReceived, 1024), 1024)).ToString("0.00"),
(Decimal.Divide(Decimal.Divide(e.TotalBytesToReceive, 1024), 1024)).ToString("0.00"))
            Text = nom & ": " & e.ProgressPercentage & "%: " & String.Format("{0} MB / {1} MB",
(Decimal.Divide(Decimal.Divide(e.BytesReceived, 1024), 1024)).ToString("0.00"),
(Decimal.Divide(Decimal.Divide(e.TotalBytesToReceive, 1024), 1024)).ToString("0.00"))
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            pourcent90()
        ElseIf e.ProgressPercentage = "100" Then
            CircularProgressBar1.ProgressColor = System.Drawing.Color.Green
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
        ElseIf e.ProgressPercentage = "0" Then
            CircularProgressBar1.ProgressColor = System.Drawing.Color.Red
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
        End If
        ' This runs after every branch, so a percentage with no branch of its own, such as 37,
        ' still updates the display.
        CircularProgressBar1.Value = e.ProgressPercentage
        CircularProgressBar1.Text = e.ProgressPercentage & "%"
        Label9.Text = String.Format("{0} MB / {1} MB",
(Decimal.Divide(Decimal.Divide(e.BytesReceived, 1024), 1024)).ToString("0.00"),
(Decimal.Divide(Decimal.Divide(e.TotalBytesToReceive, 1024), 1024)).ToString("0.00"))
        Text = nom & ": " & e.ProgressPercentage & "%: " & String.Format("{0} MB / {1} MB",
(Decimal.Divide(Decimal.Divide(e.BytesReceived, 1024), 1024)).ToString("0.00"),
(Decimal.Divide(Decimal.Divide(e.TotalBytesToReceive, 1024), 1024)).ToString("0.00"))
        CircularProgressBar1.Value = e.ProgressPercentage
        CircularProgressBar1.Text = e.ProgressPercentage & "%"
    End Sub
    ''' <summary>
    ''' Failure or cancellation undoes the visible download state and deletes the partial .mkv.
    ''' film.txt is never set to 1 on this path, so the film still shows as not downloaded.
    ''' </summary>
    Private Sub téléchargerfr_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles téléchargerfr.DownloadFileCompleted
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            ' Both outcomes set Form1.min to 10800 and restart Form1.Timer6, the timer that
            ' downloadfr1 and downloadfr2 stopped.
            Form1.min = 10800
            Form1.Timer6.Start()
            téléchargement = 0
            CheckBox1.Hide()
            Form1.Show()
            Form16.Show()
            Show()
            Me.Cursor = Cursors.Default
            Text = nom
            Label9.Text = ""
            CircularProgressBar1.Hide()
            Button1.Enabled = True
            File.Delete(film & "\" & nom & "\" & nom & ".mkv")
            MsgBox("le téléchargement de: " & nom & " a échoué.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Form1.NotifyIcon1.BalloonTipTitle = "téléchargement terminer"
        Form1.NotifyIcon1.BalloonTipText = "le téléchargement de: " & nom & " est terminer."
        Form1.NotifyIcon1.ShowBalloonTip(0)
        Form1.min = 10800
        Form1.Timer6.Start()
        téléchargement = 0
        ' When CheckBox1 is checked, the download finishes here without the settings4 choice and
        ' then opens Form92; when unchecked, it goes through terfr. Both record the film the same
        ' way: nom is added to Form16's list, filmhc is rewritten from that list, and film.txt
        ' becomes 1.
        If CheckBox1.Checked = True Then
            CheckBox1.Hide()
            téléchargement = 0
            Form1.Show()
            Form16.Show()
            Show()
            Me.Cursor = Cursors.Default
            Text = nom
            Label9.Text = ""
            CircularProgressBar1.Hide()
            Button1.Enabled = True
            PictureBox2.Hide()
            PictureBox3.Show()
            ' This truncates filmhc, and the loop then writes every list item, so the file mirrors
            ' the list including the name just added.
            Dim swtest As New StreamWriter(filmhc)
            Form16.ListBox1.Items.Add(nom)
            For Each item In Form16.ListBox1.Items
                swtest.WriteLine(item)
            Next
            swtest.Close()
            Dim swtest3 As New StreamWriter(film & "\" & nom & "\film.txt")
            swtest3.WriteLine(1)
            swtest3.Close()
            Form92.ShowDialog()
        Else
            terfr()
        End If
    End Sub
    ''' <summary>
    ''' The first line of settings4 picks the ending. 0 shows a message box, 1 plays the
    ''' fin_de_téléchargement sound and then shows the same message, and 2 opens Form74 instead; any
    ''' other value leaves the windows as the download left them.
    ''' </summary>
    Sub terfr()
        Dim linessetting() As String
        linessetting = File.ReadAllLines(settings4)
        If linessetting(0) = 0 Then
            terfr2()
        ElseIf linessetting(0) = 1 Then
            Dim sp As SoundPlayer
            sp = New SoundPlayer(My.Resources.fin_de_téléchargement)
            ' SoundPlayer.Play returns at once, so the sound plays while the message box is up.
            sp.Play()
            terfr2()
        ElseIf linessetting(0) = 2 Then
            terfr3()
        End If
    End Sub
    ''' <summary>
    ''' The windows hidden by downloadfr2 are restored before the film is recorded, so the final
    ''' message appears over a visible form.
    ''' </summary>
    Sub terfr2()
        téléchargement = 0
        CheckBox1.Hide()
        Form1.Show()
        Form16.Show()
        Show()
        Me.Cursor = Cursors.Default
        Text = nom
        Label9.Text = ""
        CircularProgressBar1.Hide()
        Button1.Enabled = True
        PictureBox2.Hide()
        PictureBox3.Show()
        Dim swtest As New StreamWriter(filmhc)
        Form16.ListBox1.Items.Add(nom)
        For Each item In Form16.ListBox1.Items
            swtest.WriteLine(item)
        Next
        swtest.Close()
        Dim swtest2 As New StreamWriter(film & "\" & nom & "\film.txt")
        swtest2.WriteLine(1)
        swtest2.Close()
        MsgBox("le film à êtê téléchargé!!!", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Same record-keeping as terfr2, but it ends with the Form74 dialog and relies on the
    ''' completion handler having already set téléchargement to 0.
    ''' </summary>
    Sub terfr3()
        CheckBox1.Hide()
        Form1.Show()
        Form16.Show()
        Show()
        Me.Cursor = Cursors.Default
        Text = nom
        Label9.Text = ""
        CircularProgressBar1.Hide()
        Button1.Enabled = True
        PictureBox2.Hide()
        PictureBox3.Show()
        Dim swtest As New StreamWriter(filmhc)
        Form16.ListBox1.Items.Add(nom)
        For Each item In Form16.ListBox1.Items
            swtest.WriteLine(item)
        Next
        swtest.Close()
        Dim swtest2 As New StreamWriter(film & "\" & nom & "\film.txt")
        swtest2.WriteLine(1)
        swtest2.Close()
        Form74.ShowDialog()
    End Sub

    ''' <summary>
    ''' If a bookmark file named marqueur &amp; nom &amp; ".txt" exists, formmarqueur is opened;
    ''' otherwise the film is streamed. Button1 stays disabled during the attempt, and the paths
    ''' through langfr enable it again when they finish.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim cheminfichier As String = marqueur & nom & ".txt"
        If File.Exists(cheminfichier) Then
            formmarqueur.ShowDialog()
        Else
            Form1.AjoutéUnMarqueurToolStripMenuItem.Enabled = True
            Form1.AjoutéAuFavorisToolStripMenuItem.Enabled = False
            Button1.Enabled = False
            langfr()
        End If
    End Sub
    Sub langfr()
        ' connecte becomes True only after a successful ping. The Catch uses it to tell a failed
        ' ping, which shows the offline message and closes the form, from an exception raised
        ' later inside langfr2, which shows its own message and keeps the form open.
        Dim connecte As Boolean = False
        Try
            If My.Computer.Network.Ping("www.Google.com") Then
                connecte = True
                langfr2()
            Else
                MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
                Button1.Enabled = True
            End If
        Catch ex As Exception
            If connecte Then
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, lecteurnom)
                Button1.Enabled = True
                Return
            End If
            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
            Button1.Enabled = True
            Close()
        End Try
    End Sub
    ''' <summary>
    ''' Form1's player is stopped and its playlist cleared before the new URL is loaded. The first
    ''' line of notification then picks langfr3, which shows a balloon, for 1 or langfr4, which does
    ''' not, for 0.
    ''' </summary>
    Sub langfr2()
        Dim lines2() As String
        lines2 = File.ReadAllLines(notification)
        Form1.AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Form1.AxWindowsMediaPlayer1.currentPlaylist.clear()
        If lines2(0) = 1 Then
            langfr3()
        ElseIf lines2(0) = 0 Then
            langfr4()
        End If
    End Sub
    Sub langfr3()
        ' Opening historique truncates it. After the new "name : date : time" entry is added to
        ' Form1.ListBox1, the whole list is written back, so the file keeps the full history.
        Dim swhistorique As New StreamWriter(historique)
        ' The player gets the remote address built from urlfilm, not the path of a downloaded
        ' copy.
        Form1.AxWindowsMediaPlayer1.URL = urlfilm & "/" & nom & ".mkv"
        Form1.PictureBox1.Hide()
        ' currentMedia.name is read right after URL is set and feeds the title, the balloon, the
        ' text box and the history entry.
        Form1.Text = "lecteur média: " & Form1.AxWindowsMediaPlayer1.currentMedia.name
        Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
        Form1.NotifyIcon1.BalloonTipText = "vous regarder: " & Form1.AxWindowsMediaPlayer1.currentMedia.name
        Form1.NotifyIcon1.ShowBalloonTip(1)
        Form1.TextBox1.Text = (Form1.AxWindowsMediaPlayer1.currentMedia.name) & " film"
        Form1.PictureBox2.Hide()
        Form1.PictureBox7.Hide()
        Form1.PictureBox1.Hide()
        Form1.PictureBox4.Show()
        Form1.VitesseToolStripMenuItem.Enabled = True
        Form1.AllaiAToolStripMenuItem.Enabled = True
        Form1.PictureBox5.Enabled = True
        Form1.PictureBox6.Enabled = True
        Form1.PictureBox7.Enabled = True
        Form1.PauseToolStripMenuItem.Enabled = True
        Form1.StopToolStripMenuItem.Enabled = True
        Form1.PleinToolStripMenuItem.Enabled = True
        Button1.Enabled = True
        Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today() & " : " & TimeOfDay)
        For Each item In Form1.ListBox1.Items
            swhistorique.WriteLine(item)
        Next
        swhistorique.Close()
        ' The poster is released, then Form16 and this form close, leaving Form1 playing the film.
        PictureBox1.Image.Dispose()
        ' Under Mono a window disabled by this modal one does not close.
        Form16.Enabled = True
        Form16.Close()
        Close()
    End Sub
    ''' <summary>
    ''' Same steps as langfr3 without the balloon tip.
    ''' </summary>
    Sub langfr4()
        Dim swhistorique As New StreamWriter(historique)
        Form1.AxWindowsMediaPlayer1.URL = urlfilm & "/" & nom & ".mkv"
        Form1.PictureBox1.Hide()
        Form1.Text = "lecteur média: " & Form1.AxWindowsMediaPlayer1.currentMedia.name
        Form1.TextBox1.Text = (Form1.AxWindowsMediaPlayer1.currentMedia.name) & " film"
        Form1.PictureBox2.Hide()
        Form1.PictureBox7.Hide()
        Form1.PictureBox1.Hide()
        Form1.PictureBox4.Show()
        Form1.VitesseToolStripMenuItem.Enabled = True
        Form1.AllaiAToolStripMenuItem.Enabled = True
        Form1.PictureBox5.Enabled = True
        Form1.PictureBox6.Enabled = True
        Form1.PictureBox7.Enabled = True
        Form1.PauseToolStripMenuItem.Enabled = True
        Form1.StopToolStripMenuItem.Enabled = True
        Form1.PleinToolStripMenuItem.Enabled = True
        Button1.Enabled = True
        Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today() & " : " & TimeOfDay)
        For Each item In Form1.ListBox1.Items
            swhistorique.WriteLine(item)
        Next
        swhistorique.Close()
        PictureBox1.Image.Dispose()
        ' Under Mono a window disabled by this modal one does not close.
        Form16.Enabled = True
        Form16.Close()
        Close()
    End Sub

    Private Async Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick downloads the count without blocking the UI thread, and a failed request leaves
        ' the label as it is until a later tick. This address is built from urlfilm, not urllike.
        Timer1.Stop()
        ' Stopping the timer before the await keeps ticks from overlapping while a request is
        ' pending, and the IsDisposed check stops a tick that finishes after the form closed from
        ' restarting it.
        Dim client As New WebClient()
        Try
            Label10.Text = Await client.DownloadStringTaskAsync(urlfilm & "/like.txt")
        Catch ex As Exception
        End Try
        client.Dispose()
        If Not IsDisposed Then Timer1.Start()
    End Sub

    ''' <summary>
    ''' Downloads the shared counter into like2\nom.txt, raises it by one and uploads it back. Only
    ''' after a successful upload is like.txt set to 1 and PictureBox4 shown. A failed download
    ''' stops with a message and changes nothing.
    ''' </summary>
    Sub test()
        Dim client As New WebClient
        Dim webClient22 As New WebClient
        Try : client.DownloadFile(urllike & "like.txt", like2 & "\" & nom & ".txt")
        Catch ex As Exception
            MsgBox("imposible de se connecter au serveur", MsgBoxStyle.Information, "serveur")
            Exit Sub
        End Try
        Dim fichier As String
        fichier = like2 & "\" & nom & ".txt"
        Dim srh As StreamReader
        srh = New StreamReader(fichier)
        ' The loop keeps only the last line of the file in Label11.
        While srh.Peek >= 0
            Me.Label11.Text = srh.ReadLine
        End While
        srh.Close()
        ' + between a string and an Integer makes VB convert the text to a number, so a count of
        ' "41" becomes 42.
        Label11.Text = Label11.Text + 1
        Dim swh As New StreamWriter(fichier)
        swh.WriteLine(Label11.Text)
        swh.Close()
        ' If the upload fails, the edited local file stays and Timer2 retries until an upload
        ' succeeds.
        Try : My.Computer.Network.UploadFile(fichier, urllike & "like.txt")
        Catch ex As Exception
            Timer2.Start()
            Exit Sub
        End Try
        File.Delete(fichier)
        Dim swtest As New StreamWriter(film & "\" & nom & "\like.txt")
        swtest.WriteLine(1)
        swtest.Close()
        PictureBox4.Show()
        PictureBox5.Hide()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        test()
    End Sub

    ''' <summary>
    ''' Mirror of test for unliking: it subtracts one, retries through Timer3, and on success writes
    ''' 0 to like.txt and shows PictureBox5.
    ''' </summary>
    Sub test2()
        Dim client As New WebClient
        Dim webClient22 As New WebClient
        Try : client.DownloadFile(urllike & "like.txt", like2 & "\" & nom & ".txt")
        Catch ex As Exception
            MsgBox("imposible de se connecter au serveur", MsgBoxStyle.Information, "serveur")
            Exit Sub
        End Try
        Dim fichier As String
        fichier = like2 & "\" & nom & ".txt"
        Dim srh As StreamReader
        srh = New StreamReader(fichier)
        While srh.Peek >= 0
            Me.Label11.Text = srh.ReadLine
        End While
        srh.Close()
        Label11.Text = Label11.Text - 1
        Dim swh As New StreamWriter(fichier)
        swh.WriteLine(Label11.Text)
        swh.Close()
        Try : My.Computer.Network.UploadFile(fichier, urllike & "like.txt")
        Catch ex As Exception
            Timer3.Start()
            Exit Sub
        End Try
        File.Delete(fichier)
        Dim swtest As New StreamWriter(film & "\" & nom & "\like.txt")
        swtest.WriteLine(0)
        swtest.Close()
        PictureBox4.Hide()
        PictureBox5.Show()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        test2()
    End Sub
    ''' <summary>
    ''' Shows the 10% balloon only at stage 0 and moves dl to 1. pourcent30 through pourcent70
    ''' repeat this pattern, each one stage later.
    ''' </summary>
    Sub pourcent10()
        If dl = 0 Then
            Form1.NotifyIcon1.BalloonTipTitle = "téléchargement:"
            Form1.NotifyIcon1.BalloonTipText = nom & ": " & pource & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            dl = 1
        Else
        End If
    End Sub
    Sub pourcent30()
        If dl = 1 Then
            Form1.NotifyIcon1.BalloonTipTitle = "téléchargement:"
            Form1.NotifyIcon1.BalloonTipText = nom & ": " & pource & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            dl = 2
        Else
        End If
    End Sub
    Sub pourcent50()
        If dl = 2 Then
            Form1.NotifyIcon1.BalloonTipTitle = "téléchargement:"
            Form1.NotifyIcon1.BalloonTipText = nom & ": " & pource & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            dl = 3
        Else
        End If
    End Sub
    Sub pourcent70()
        If dl = 3 Then
            Form1.NotifyIcon1.BalloonTipTitle = "téléchargement:"
            Form1.NotifyIcon1.BalloonTipText = nom & ": " & pource & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            dl = 4
        Else
        End If
    End Sub
    ''' <summary>
    ''' Last stage: after its balloon, dl returns to 0, ready for the next download's 10% balloon.
    ''' </summary>
    Sub pourcent90()
        If dl = 4 Then
            Form1.NotifyIcon1.BalloonTipTitle = "téléchargement:"
            Form1.NotifyIcon1.BalloonTipText = nom & ": " & pource & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            dl = 0
        Else
        End If
    End Sub
    ''' <summary>
    ''' Retry loop for the upload in test. The timer is stopped during the synchronous upload and
    ''' restarted only on failure, so it keeps trying at its interval. The file check ends the loop
    ''' once the local copy has been deleted.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Dim fichier As String
        fichier = like2 & "\" & nom & ".txt"
        If Not File.Exists(fichier) Then Exit Sub
        Try : My.Computer.Network.UploadFile(fichier, urllike & "like.txt")
        Catch ex As Exception
            Timer2.Start()
            Exit Sub
        End Try
        File.Delete(fichier)
        Dim swtest As New StreamWriter(film & "\" & nom & "\like.txt")
        swtest.WriteLine(1)
        swtest.Close()
        PictureBox4.Show()
        PictureBox5.Hide()
    End Sub

    ''' <summary>
    ''' Same retry loop for test2, ending in the unliked state with like.txt at 0.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        Dim fichier As String
        fichier = like2 & "\" & nom & ".txt"
        If Not File.Exists(fichier) Then Exit Sub
        Try : My.Computer.Network.UploadFile(fichier, urllike & "like.txt")
        Catch ex As Exception
            Timer3.Start()
            Exit Sub
        End Try
        File.Delete(fichier)
        Dim swtest As New StreamWriter(film & "\" & nom & "\like.txt")
        swtest.WriteLine(0)
        swtest.Close()
        PictureBox4.Hide()
        PictureBox5.Show()
    End Sub

End Class
