' Shows one series: on load it lists the seasons, then the episodes of the chosen season, from an
' FTP folder under urllike, and checks whether that season already has a local folder under
' dossérie. Playing loads one episode, or every episode counted in the season's ep.txt, into
' Form1's media player, then closes this form and séries. A season can be downloaded as a zip
' through the WithEvents WebClient, whose handlers drive the circular bar, or its local folder can
' be deleted. The like icons change a shared counter by one, retry the upload through Timer2 or
' Timer3, and store the user's choice as 1 or 0 in the series' local like.txt.
Imports System.ComponentModel
Imports System.Net
Imports System.IO
Public Class formséries
    ''' <summary>
    ''' Series name, read by Load, so the caller must set it before showing the form. It titles the
    ''' form and names the local folder and every media file path built below.
    ''' </summary>
    Public nom As String = ""
    ''' <summary>
    ''' Base address for the FTP season and episode listings and for uploading the like counter.
    ''' </summary>
    Public urllike As String = ""
    ''' <summary>
    ''' Base address for media files, the ep.txt counts, the season zip and the like counter that is
    ''' downloaded.
    ''' </summary>
    Public url As String = ""
    ''' <summary>
    ''' Holds the latest media item built by the playlist loop in Button1_Click.
    ''' </summary>
    Dim ad As WMPLib.IWMPMedia
    Private Sub formséries_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The theme file must have at least one line. Its first line is converted to a number and
        ' compared with 2; any other value keeps the designer colours.
        Dim thémez() As String = IO.File.ReadAllLines(théme)
        If thémez(0) = 2 Then
            CheckBox1.ForeColor = Color.White
            Me.BackColor = Color.FromArgb(64, 64, 64)


            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox2.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)

            ComboBox1.ForeColor = Color.White
            ComboBox2.ForeColor = Color.White

            Label10.ForeColor = Color.White
            Label9.ForeColor = Color.White
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Button1.ForeColor = Color.White

            CircularProgressBar1.ForeColor = Color.White
        Else

        End If
        Me.Text = nom
        Label2.Text = nom

        ' Creates the per-series folder up front so the like.txt written below and later zip
        ' downloads always have a target directory.
        If Directory.Exists(dossérie & "/" & nom & "/") Then

        Else
            Directory.CreateDirectory(dossérie & "/" & nom & "/")
        End If

        ' Each line of the FTP ListDirectory reply under urllike/saison/ is one season name, added
        ' as it is read until ReadLine returns Nothing.
        ComboBox1.Items.Clear()
        ' Création de la requete
        Dim requete As FtpWebRequest = DirectCast(WebRequest.Create(urllike & "/saison/"), FtpWebRequest)
        ' Préparation de la requete

        requete.Credentials = New NetworkCredential("utilisateurftp", passftp)
        requete.Method = WebRequestMethods.Ftp.ListDirectory

        ' Execution de la requete
        Dim ftpAPI As StreamReader = New StreamReader(requete.GetResponse().GetResponseStream())
        Dim ligne As String = ftpAPI.ReadLine()

        Do While ligne IsNot Nothing
            ComboBox1.Items.Add(ligne)

            ligne = ftpAPI.ReadLine()
        Loop
        ftpAPI.Close()


        ' Selects this season only if the listing contains it. Otherwise SelectedItem stays
        ' Nothing and the episode request below is built with an empty season name.
        ComboBox1.SelectedItem = "Saison 1"


        ComboBox2.Items.Clear()


        ' Lists the entries of the selected season folder in the same way as the seasons above, so
        ' the episode list matches whatever the server holds.
        Dim requete2 As FtpWebRequest = WebRequest.Create(urllike & "/saison/" & ComboBox1.SelectedItem & "/")


        requete2.Credentials = New NetworkCredential("utilisateurftp", passftp)
        requete2.Method = WebRequestMethods.Ftp.ListDirectory


        Dim ftpAPI2 As StreamReader = New StreamReader(requete2.GetResponse().GetResponseStream())
        Dim ligne2 As String = ftpAPI2.ReadLine()

        ' The "Tout les épisodes" entry goes first so that it is the default. Button1_Click and
        ' PictureBox2_Click treat it as "whole season".
        ComboBox2.Items.Add("Tout les épisodes")
        Do While ligne2 IsNot Nothing

            ComboBox2.Items.Add(ligne2)
            ligne2 = ftpAPI2.ReadLine()
        Loop
        ftpAPI2.Close()
        ' The season folder also holds the episode count file and the season archive, for example
        ' "Saison 1.zip". Both are removed so only playable entries remain.
        ComboBox2.Items.Remove("ep.txt")
        ComboBox2.Items.Remove(ComboBox1.SelectedItem & ".zip")

        ComboBox2.SelectedItem = "Tout les épisodes"

        ' A local folder named after the season means it was already downloaded. PictureBox3
        ' (delete) is shown in that case, otherwise PictureBox2 (download). The progress bar stays
        ' hidden until a download starts.
        If Directory.Exists(dossérie & "/" & nom & "/" & ComboBox1.SelectedItem) Then
            PictureBox2.Hide()
            PictureBox3.Show()

            CircularProgressBar1.Hide()
        Else
            PictureBox2.Show()
            PictureBox3.Hide()

            CircularProgressBar1.Hide()
        End If
        ' The local like.txt records this user's choice: 1 for liked, 0 for not. It starts at 0
        ' the first time the series is opened.
        If File.Exists(dossérie & "/" & nom & "/" & "like.txt") Then
        Else
            Dim fich As New StreamWriter(dossérie & "/" & nom & "/" & "like.txt")
            fich.WriteLine(0)
            fich.Close()
        End If

        Dim likeserie() As String = IO.File.ReadAllLines(dossérie & "/" & nom & "/" & "like.txt")
        ' Choice 1 shows PictureBox4, whose click removes the like. Any other value shows
        ' PictureBox5, whose click adds it.
        If likeserie(0) = 1 Then

            PictureBox4.Show()
            PictureBox5.Hide()

        Else
            PictureBox4.Hide()
            PictureBox5.Show()

        End If

    End Sub



    ''' <summary>
    ''' Timer1 is enabled in the designer with a 1 ms interval. Each tick stops it, fetches the
    ''' shared counter without blocking the UI thread and starts it again, and a failed request
    ''' leaves the label as it is until a later tick.
    ''' </summary>
    Private Async Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Dim wc As New WebClient
        Try
            Label10.Text = Await wc.DownloadStringTaskAsync(url & "/like.txt")
        Catch ex As Exception
        End Try
        wc.Dispose()
        If Not IsDisposed Then Timer1.Start()
    End Sub

    ''' <summary>
    ''' Rebuilds the episode list for the newly chosen season, repeating the request and filtering
    ''' done in Load, then refreshes the download/delete icons and the play caption.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        ComboBox2.Items.Clear()

        ' Création de la requete n °2
        Dim requete2 As FtpWebRequest = WebRequest.Create(urllike & "/saison/" & ComboBox1.SelectedItem & "/")

        ' Préparation de la requete n°2

        requete2.Credentials = New NetworkCredential("utilisateurftp", passftp)
        requete2.Method = WebRequestMethods.Ftp.ListDirectory

        ' Execution de la requete n°2
        Dim ftpAPI2 As StreamReader = New StreamReader(requete2.GetResponse().GetResponseStream())
        Dim ligne2 As String = ftpAPI2.ReadLine()

        ComboBox2.Items.Add("Tout les épisodes")
        Do While ligne2 IsNot Nothing

            ComboBox2.Items.Add(ligne2)
            ligne2 = ftpAPI2.ReadLine()
        Loop
        ftpAPI2.Close()
        ComboBox2.Items.Remove("ep.txt")
        ComboBox2.Items.Remove(ComboBox1.SelectedItem & ".zip")

        ComboBox2.SelectedItem = "Tout les épisodes"


        If Directory.Exists(dossérie & "/" & nom & "/" & ComboBox1.SelectedItem) Then
            PictureBox2.Hide()
            PictureBox3.Show()

            CircularProgressBar1.Hide()
        Else
            PictureBox2.Show()
            PictureBox3.Hide()

            CircularProgressBar1.Hide()
        End If

        ' For example, nom "X", season "Saison 2" and episode "Épisode 3" give "Lire X Saison 2
        ' Épisode 3".
        Button1.Text = "Lire " & nom & " " & ComboBox1.SelectedItem & " " & ComboBox2.SelectedItem

    End Sub

    Private Sub ComboBox2_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedValueChanged
        Button1.Text = "Lire " & nom & " " & ComboBox1.SelectedItem & " " & ComboBox2.SelectedItem

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The notification file's first line, compared as a number with 1, decides whether the
        ' balloon tip is shown. The else branch sets the balloon text but never calls
        ' ShowBalloonTip.
        Dim notificationss() As String = IO.File.ReadAllLines(notification)

        ' Clears the old playlist so the new season or episode does not play after whatever was
        ' queued before.
        Form1.AxWindowsMediaPlayer1.currentPlaylist.clear()
        Form1.PictureBox1.Hide()
        If notificationss(0) = 1 Then

            If ComboBox2.SelectedItem = "Tout les épisodes" Then
                Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
                Form1.NotifyIcon1.BalloonTipText = "vous regarder: " & nom & " " & ComboBox1.SelectedItem
                ' Afficher la tooltip notify
                Form1.NotifyIcon1.ShowBalloonTip(1)

                Form1.GunaAdvenceButton1.Show()

                Form1.GunaAdvenceButton2.Show()

                ' Episode paths follow url/saison/<season>/Épisode N/<nom> <season> Épisode N.m4v.
                ' Setting URL starts playback with episode 1.
                Form1.AxWindowsMediaPlayer1.URL = url & "/saison/" & ComboBox1.SelectedItem & "/" & "Épisode 1" & "/" & nom & " " & ComboBox1.SelectedItem & " " & "Épisode 1.m4v"
                Dim wc As New WebClient
                ' ep.txt holds the season's episode count. Subtracting 1 leaves the episodes after
                ' the first. For example, "5" becomes 4 and the loop appends episodes 2, 3, 4 and
                ' 5; a count of 1 appends nothing.
                Dim monstring As String = wc.DownloadString(url & "/saison/" & ComboBox1.SelectedItem & "/ep.txt")
                monstring -= 1
                Dim numbers1 As Integer = monstring
                Dim number As Integer = 2
                For i As Integer = 1 To numbers1

                    ad = Form1.AxWindowsMediaPlayer1.newMedia(url & "/saison/" & ComboBox1.SelectedItem & "/" & "Épisode " & number & "/" & nom & " " & ComboBox1.SelectedItem & " " & "Épisode " & number & ".m4v")
                    ' Items are appended after URL is set, so they follow episode 1 in
                    ' currentPlaylist.
                    Form1.AxWindowsMediaPlayer1.currentPlaylist.appendItem(ad)
                    number += 1
                Next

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
                Form1.PictureBox1.Hide()

                Form1.TextBox1.Text = nom & " série"
                ' Closes this form and séries once Form1 is set up, leaving the player in front.
                Me.Close()
                séries.Close()

            Else

                Form1.TextBox1.Text = nom & " série"

                Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
                Form1.NotifyIcon1.BalloonTipText = "vous regarder: " & nom & " " & ComboBox1.SelectedItem & " " & ComboBox2.SelectedItem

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
                ' A single episode uses the folder name taken from the FTP listing:
                ' url/saison/<season>/<episode>/<nom> <season> <episode>.m4v.
                Form1.AxWindowsMediaPlayer1.URL = url & "/saison/" & ComboBox1.SelectedItem & "/" & ComboBox2.SelectedItem & "/" & nom & " " & ComboBox1.SelectedItem & " " & ComboBox2.SelectedItem & ".m4v"
                Form1.NotifyIcon1.ShowBalloonTip(1)
                Me.Close()
                séries.Close()

            End If
        Else
            If ComboBox2.SelectedItem = "Tout les épisodes" Then
                Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
                Form1.NotifyIcon1.BalloonTipText = "vous regarder: " & nom & " " & ComboBox1.SelectedItem

                Form1.GunaAdvenceButton1.Show()

                Form1.GunaAdvenceButton2.Show()

                Form1.AxWindowsMediaPlayer1.URL = url & "/saison/" & ComboBox1.SelectedItem & "/" & "Épisode 1" & "/" & nom & " " & ComboBox1.SelectedItem & " " & "Épisode 1.m4v"
                Dim wc As New WebClient
                ' Same count logic as the notifying branch: the first line's number minus one
                ' gives how many further episodes to append.
                Dim monstring As String = wc.DownloadString(url & "/saison/" & ComboBox1.SelectedItem & "/ep.txt")


                monstring -= 1
                Dim numbers1 As Integer = monstring
                Dim number As Integer = 2
                For i As Integer = 1 To numbers1

                    ad = Form1.AxWindowsMediaPlayer1.newMedia(url & "/saison/" & ComboBox1.SelectedItem & "/" & "Épisode " & number & "/" & nom & " " & ComboBox1.SelectedItem & " " & "Épisode " & number & ".m4v")
                    Form1.AxWindowsMediaPlayer1.currentPlaylist.appendItem(ad)
                    number += 1
                Next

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
                Form1.PictureBox1.Hide()

                Form1.TextBox1.Text = nom & " série"

                Me.Close()
                séries.Close()

            Else

                Form1.TextBox1.Text = nom & " série"

                Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
                Form1.NotifyIcon1.BalloonTipText = "vous regarder: " & nom & " " & ComboBox1.SelectedItem & " " & ComboBox2.SelectedItem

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
                Form1.AxWindowsMediaPlayer1.URL = url & "/saison/" & ComboBox1.SelectedItem & "/" & ComboBox2.SelectedItem & "/" & nom & " " & ComboBox1.SelectedItem & " " & ComboBox2.SelectedItem & ".m4v"
                Me.Close()
                séries.Close()

            End If

        End If

    End Sub

    Private Sub formséries_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Frees the image held by PictureBox1 when the form closes. The picture box must have an
        ' image at that point.
        PictureBox1.Image.Dispose()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' Only whole seasons can be downloaded, because the server offers one zip per season.
        If ComboBox2.SelectedItem = "Tout les épisodes" Then
            Dim vid As MsgBoxResult = MsgBox("voulez vous vraiment télécharger: " & nom & " " & ComboBox1.SelectedItem & " ?", MsgBoxStyle.YesNo)
            If vid = MsgBoxResult.Yes Then
                CheckBox1.Show()
                ' Form1.Timer6 is stopped for the length of the download. The completion handler
                ' restarts it on failure.
                Form1.Timer6.Stop()

                ComboBox1.Enabled = False
                ComboBox2.Enabled = False
                Button1.Enabled = False
                ' Rejects a season name that would resolve outside the series folder before
                ' anything is written to disk.
                If Not DansDossierSérie(ComboBox1.SelectedItem & ".zip") Then
                    Exit Sub
                End If
                téléchargerfr = New WebClient()
                ' The returned task is not awaited. Progress and the end of the transfer arrive
                ' through the téléchargerfr event handlers below. The zip is saved as <season>.zip
                ' in the series folder.
                téléchargerfr.DownloadFileTaskAsync(New Uri(url & "/saison/" & ComboBox1.SelectedItem & "/" & ComboBox1.SelectedItem & ".zip"), dossérie & "/" & nom & "/" & ComboBox1.SelectedItem & ".zip")
                CircularProgressBar1.Show()
            End If
        Else

            MsgBox("merci de selectionné """ & "Tout les épisodes" & """", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub téléchargerfr_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles téléchargerfr.DownloadProgressChanged
        ' The blocks for single percentages are overwritten by the unconditional lines at the end,
        ' which set value, text, Label9 and the title on every event. Only the colour changes
        ' persist: red at 0, DodgerBlue at 50, green at 100. Each colour lasts until another of
        ' these percentages arrives.
        If e.ProgressPercentage = "50" Then

            CircularProgressBar1.ProgressColor = Color.DodgerBlue
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
        End If

        If e.ProgressPercentage = "10" Then

            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            Label9.Text = String.Format("{0} MB / {1} MB",
             (e.BytesReceived / 1024D / 1024D).ToString("0.00"),
             (e.TotalBytesToReceive / 1024D / 1024D).ToString("0.00"))


            Me.Text = nom & ": " & ComboBox1.SelectedItem & " " & e.ProgressPercentage & "%: " & String.Format("{0} MB / {1} MB", (e.BytesReceived / 1024D / 1024D).ToString("0.00"), (e.TotalBytesToReceive / 1024D / 1024D).ToString("0.00"))
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
        End If
        If e.ProgressPercentage = "30" Then

            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            Label9.Text = String.Format("{0} MB / {1} MB",
         (e.BytesReceived / 1024D / 1024D).ToString("0.00"),
         (e.TotalBytesToReceive / 1024D / 1024D).ToString("0.00"))
            Me.Text = nom & ": " & ComboBox1.SelectedItem & " " & e.ProgressPercentage & "%: " & String.Format("{0} MB / {1} MB", (e.BytesReceived / 1024D / 1024D).ToString("0.00"), (e.TotalBytesToReceive / 1024D / 1024D).ToString("0.00"))
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
        End If
        If e.ProgressPercentage = "70" Then

            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            Label9.Text = String.Format("{0} MB / {1} MB",
            (e.BytesReceived / 1024D / 1024D).ToString("0.00"),
            (e.TotalBytesToReceive / 1024D / 1024D).ToString("0.00"))
            Me.Text = nom & ": " & ComboBox1.SelectedItem & " " & e.ProgressPercentage & "%: " & String.Format("{0} MB / {1} MB", (e.BytesReceived / 1024D / 1024D).ToString("0.00"), (e.TotalBytesToReceive / 1024D / 1024D).ToString("0.00"))
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
        End If

        If e.ProgressPercentage = " 90" Then

            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
            Label9.Text = String.Format("{0} MB / {1} MB",
             (e.BytesReceived / 1024D / 1024D).ToString("0.00"),
             (e.TotalBytesToReceive / 1024D / 1024D).ToString("0.00"))
            Me.Text = nom & ": " & ComboBox1.SelectedItem & " " & e.ProgressPercentage & "%: " & String.Format("{0} MB / {1} MB", (e.BytesReceived / 1024D / 1024D).ToString("0.00"), (e.TotalBytesToReceive / 1024D / 1024D).ToString("0.00"))
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
        End If
        If e.ProgressPercentage = "100" Then
            CircularProgressBar1.ProgressColor = Color.Green
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
        End If

        If e.ProgressPercentage = "0" Then
            CircularProgressBar1.ProgressColor = Color.Red
            CircularProgressBar1.Value = e.ProgressPercentage
            CircularProgressBar1.Text = e.ProgressPercentage & "%"
        End If
        CircularProgressBar1.Value = e.ProgressPercentage
        CircularProgressBar1.Text = e.ProgressPercentage & "%"
        ' Bytes are shown in MB with two decimals; for example 5,242,880 bytes / 1024 / 1024 gives
        ' "5.00".
        Label9.Text = String.Format("{0} MB / {1} MB",
             (e.BytesReceived / 1024D / 1024D).ToString("0.00"),
             (e.TotalBytesToReceive / 1024D / 1024D).ToString("0.00"))


        Me.Text = nom & ": " & ComboBox1.SelectedItem & " " & e.ProgressPercentage & "%: " & String.Format("{0} MB / {1} MB", (e.BytesReceived / 1024D / 1024D).ToString("0.00"), (e.TotalBytesToReceive / 1024D / 1024D).ToString("0.00"))
        CircularProgressBar1.Value = e.ProgressPercentage
        CircularProgressBar1.Text = e.ProgressPercentage & "%"
    End Sub

    Private Sub téléchargerfr_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles téléchargerfr.DownloadFileCompleted
        ' A failed or cancelled download restores the controls and deletes the partial archive, and
        ' only a finished one opens Form190.
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            Form1.Timer6.Start()
            CheckBox1.Hide()
            Me.Text = nom
            Label9.Text = ""
            CircularProgressBar1.Hide()
            ComboBox1.Enabled = True
            ComboBox2.Enabled = True
            Button1.Enabled = True
            File.Delete(dossérie & "/" & nom & "/" & ComboBox1.SelectedItem & ".zip")
            MsgBox("le téléchargement de: " & nom & " a échoué.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Opened modally, so this handler returns only after Form190 is closed.
        Form190.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each download assigns a new WebClient here. WithEvents moves the Handles clauses to the new
    ''' instance, so the handlers follow the current download.
    ''' </summary>
    Private WithEvents téléchargerfr As WebClient

    ''' <summary>
    ''' Returns True only when élément resolves strictly inside the series folder. For "Saison
    ''' 1.zip" the target is &lt;folder&gt;\Saison 1.zip, which gives True. A name containing "..\"
    ''' that climbs out, or an empty name that resolves to the folder itself, gives False.
    ''' </summary>
    Private Function DansDossierSérie(élément As String) As Boolean
        ' The trailing separator is kept in the full path, so a sibling folder whose name merely
        ' begins with the series name does not pass the prefix test. The comparison ignores case,
        ' as Windows paths do.
        Dim dossierBase As String = Path.GetFullPath(dossérie & "/" & nom & "/")
        Dim cible As String = Path.GetFullPath(Path.Combine(dossierBase, If(élément, "")))
        Return cible.StartsWith(dossierBase, StringComparison.OrdinalIgnoreCase) AndAlso cible.Length > dossierBase.Length
    End Function

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        If Not DansDossierSérie(ComboBox1.SelectedItem & "") Then
            Exit Sub
        End If
        ' Deletes every file in the downloaded season folder first, because Directory.Delete
        ' without the recursive flag only removes an empty directory. Any subfolder inside it
        ' would make that call throw.
        Dim fileEntries As String() = Directory.GetFiles(dossérie & "/" & nom & "/" & "\" & ComboBox1.SelectedItem)
        For Each fileName In fileEntries
            Dim wahada As New FileInfo(fileName)
            File.Delete(dossérie & "/" & nom & "/" & "\" & ComboBox1.SelectedItem & "\" & wahada.Name)

        Next
        Directory.Delete(dossérie & "/" & nom & "/" & "\" & ComboBox1.SelectedItem)
        ' Swaps back to the download icon, matching the folder check done in Load.
        PictureBox3.Hide()
        PictureBox2.Show()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Dim likevideo As New WebClient
        Dim browse As New WebClient
        Try
            ' Fetches the shared counter from url into a temporary file under like2. A failure
            ' here leaves everything unchanged.
            likevideo.DownloadFile(url & "/like.txt", like2 & "like.txt")
        Catch ex As Exception
            MsgBox("imposible de se connecter au serveur", MsgBoxStyle.Information, "serveur")
            Exit Sub
        End Try


        Dim FileName As String = like2 & "\" & "like.txt"
        Dim FileReader As StreamReader = New StreamReader(FileName)
        Do While FileReader.Peek >= 0
            ' Keeps only the last line of the file as the counter.
            Label11.Text = FileReader.ReadLine
        Loop
        FileReader.Close()


        ' VB converts the label text to a number for "+", so "41" becomes 42.
        Label11.Text = Label11.Text + 1


        Dim sw As New StreamWriter(FileName)
        sw.WriteLine(Label11.Text)

        sw.Close()
        Try
            ' If the upload fails, the temporary file is kept and Timer2 retries. The local choice
            ' and the icons change only once an upload succeeds.
            My.Computer.Network.UploadFile(FileName, urllike & "/like.txt")
        Catch ex As Exception
            Timer2.Start()

            Exit Sub
        End Try

        File.Delete(FileName)

        Dim fich As New StreamWriter(dossérie & "/" & nom & "/" & "like.txt")
        fich.WriteLine(1)
        fich.Close()

        PictureBox4.Show()
        PictureBox5.Hide()
    End Sub


    ''' <summary>
    ''' Retries the like upload on each tick until it succeeds. If the temporary file has already
    ''' gone, it stops without retrying.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Dim FileName As String = like2 & "\" & "like.txt"
        If Not File.Exists(FileName) Then Exit Sub
        Try
            My.Computer.Network.UploadFile(FileName, urllike & "/like.txt")
        Catch ex As Exception
            Timer2.Start()

            Exit Sub
        End Try

        File.Delete(FileName)

        ' Same success path as PictureBox5_Click: record 1 locally and show the "liked" icon.
        Dim fich As New StreamWriter(dossérie & "/" & nom & "/" & "like.txt")
        fich.WriteLine(1)
        fich.Close()

        PictureBox4.Show()
        PictureBox5.Hide()
    End Sub

    ''' <summary>
    ''' Mirror of PictureBox5_Click: decrements the shared counter, records 0 locally and shows
    ''' PictureBox5 again. Timer3 retries a failed upload.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Dim likevideo As New WebClient
        Dim browse As New WebClient
        Try
            likevideo.DownloadFile(url & "/like.txt", like2 & "like.txt")
        Catch ex As Exception
            MsgBox("imposible de se connecter au serveur", MsgBoxStyle.Information, "serveur")
            Exit Sub
        End Try


        Dim FileName As String = like2 & "\" & "like.txt"
        Dim FileReader As StreamReader = New StreamReader(FileName)
        Do While FileReader.Peek >= 0
            Label11.Text = FileReader.ReadLine
        Loop
        FileReader.Close()
        ' Numeric subtraction on the label text; for example "42" becomes 41.
        Label11.Text = Label11.Text - 1
        Dim sw As New StreamWriter(FileName)
        sw.WriteLine(Label11.Text)

        sw.Close()
        Try
            My.Computer.Network.UploadFile(FileName, urllike & "/like.txt")
        Catch ex As Exception
            Timer3.Start()

            Exit Sub
        End Try


        File.Delete(FileName)

        Dim fich As New StreamWriter(dossérie & "/" & nom & "/" & "like.txt")
        fich.WriteLine(0)
        fich.Close()

        PictureBox4.Hide()
        PictureBox5.Show()
    End Sub

    ''' <summary>
    ''' Retries the unlike upload like Timer2_Tick, but on success writes 0 and restores the "not
    ''' liked" icon.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        Dim FileName As String = like2 & "\" & "like.txt"
        If Not File.Exists(FileName) Then Exit Sub
        Try
            My.Computer.Network.UploadFile(FileName, urllike & "/like.txt")
        Catch ex As Exception
            Timer3.Start()

            Exit Sub
        End Try


        File.Delete(FileName)

        Dim fich As New StreamWriter(dossérie & "/" & nom & "/" & "like.txt")
        fich.WriteLine(0)
        fich.Close()

        PictureBox4.Hide()
        PictureBox5.Show()
    End Sub
End Class
