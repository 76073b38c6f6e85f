' Downloads a video from a pasted link with the VideoLibrary YouTube client. It either saves the
' video to a chosen folder or, in drive mode, writes it locally, uploads it to a server and
' deletes the local copy. Load applies the theme and picks the mode, storing it in the drive
' field. Button1 reads that field to choose a save method, and the Closing handler resets it.
' After a save, either method can load the video into Form1's player, enable its playback controls
' and rewrite the history file from Form1's list.
Imports System.ComponentModel
Imports System.IO
Imports VideoLibrary
Imports System.Net

Public Class YouTube_Downloader
    Private Sub YouTube_Downloader_Load(sender As Object, e As EventArgs) Handles MyBase.Load
       
#Region "theme"
        Dim lire As String() = IO.File.ReadAllLines(théme)


        If lire(0) = 2 Then

            Me.BackColor = Color.FromArgb(64, 64, 64)
            Me.Button1.BackColor = Color.FromArgb(64, 64, 64)
            Me.Button1.ForeColor = Color.White
            Me.Label1.ForeColor = Color.White
            Me.TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            Me.TextBox1.ForeColor = Color.White

        Else

        End If
#End Region

        Dim lire3 As String() = IO.File.ReadAllLines(comtpeco2)
        ' The server check and the drive prompt run only when the first line of comtpeco2 equals
        ' 1; otherwise the folder dialog opens directly.
        If lire3(0) = 1 Then

            Dim one As New WebClient
            Dim Dl As String = one.DownloadString("https://files.example/server%20temps.txt")

            ' The downloaded text goes through the same numeric conversion: "1" keeps folder-only
            ' mode, and any other number leads to the drive prompt.
            If Dl = 1 Then

                If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                    folder = FolderBrowserDialog1.SelectedPath
                    Me.Label1.Text += " " + folder
                    ' The box is prefilled from the clipboard so that a copied link can be used at
                    ' once.
                    Me.TextBox1.Text = Clipboard.GetText
                Else
                    ' Cancelling the folder dialog closes the form, so no download can start
                    ' without a destination.
                    Me.Close()
                End If
            Else
                Dim vous = MsgBox("voulez vous enregisteur cette vidéo sur votre dirve", MsgBoxStyle.YesNo)

                If vous = MsgBoxResult.Yes Then
                    ' Choosing drive replaces the label text instead of appending to it, and
                    ' leaves the box empty until the user clicks it to paste.
                    Me.Label1.Text = "sur votre dirve"
                    drive = 1
                Else


                    If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                        folder = FolderBrowserDialog1.SelectedPath
                        Me.Label1.Text += " " + folder
                        Me.TextBox1.Text = Clipboard.GetText
                    Else
                        Me.Close()
                    End If
                End If

            End If

        Else

            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                folder = FolderBrowserDialog1.SelectedPath
                Me.Label1.Text += " " + folder
                Me.TextBox1.Text = Clipboard.GetText
            Else
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' An empty box only warns; otherwise drive, set during Load, decides whether the video
        ' goes to the folder or to the remote drive.
        If Me.TextBox1.Text = "" Then
            MsgBox("merci entrer une url", MsgBoxStyle.Information)
        Else

            If drive = 1 Then
                SaveVideoToDisk2(Me.TextBox1.Text)
            Else
                SaveVideoToDisk(Me.TextBox1.Text)

            End If
        End If
    End Sub

    Dim folder As String
    ''' <summary>
    ''' A value of 1 routes Button1 to SaveVideoToDisk2; any other value uses the folder path.
    ''' </summary>
    Dim drive As Integer = 0

    ''' <summary>
    ''' GetVideo resolves the link, and GetBytes loads the whole video into memory before
    ''' WriteAllBytes writes it as SelectedPath\FullName. An existing file of that name is never
    ''' overwritten: a warning appears and the form stays open for another link. Any exception,
    ''' including an unrecognised link, shows one generic message and closes the form.
    ''' </summary>
    Sub SaveVideoToDisk(link As String)
        Try
            Dim ytService As YouTube = YouTube.Default
            Dim vid As YouTubeVideo = ytService.GetVideo(link)

            If File.Exists(FolderBrowserDialog1.SelectedPath + "\" + vid.FullName) Then
                MsgBox("le ficher: " + FolderBrowserDialog1.SelectedPath + "\" + vid.FullName + "exsite deja", MsgBoxStyle.Exclamation)
            Else
                Me.Text = "téléchargement de: " + vid.FullName
                File.WriteAllBytes(FolderBrowserDialog1.SelectedPath + "\" + vid.FullName, vid.GetBytes())
                MsgBox("la vidéo: " + vid.FullName + " a bien était télécharger", MsgBoxStyle.Information)
                Me.TextBox1.Clear()
                Dim yes = MsgBox("voulez-vous ouvrir la vidéo sur le lecteur média", MsgBoxStyle.YesNo)

                If yes = MsgBoxResult.Yes Then
                    Form1.TextBox1.Clear()
                    Form1.TextBox1.Text = "youtube"

                    ' Creating the writer truncates the history file. The loop below writes every
                    ' list entry back, so after the new entry is added the file mirrors
                    ' Form1.ListBox1.
                    Dim His As New StreamWriter(historique)
                    Form1.AxWindowsMediaPlayer1.URL = FolderBrowserDialog1.SelectedPath + "\" + vid.FullName
                    Form1.PictureBox1.Hide()
                    ' currentMedia is read right after URL is set, so the title and the balloon
                    ' text use the name the player reports for the new file.
                    Form1.Text = "lecteur média: " + Form1.AxWindowsMediaPlayer1.currentMedia.name
                    Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
                    Form1.NotifyIcon1.BalloonTipText = "vous regarder: " + Form1.AxWindowsMediaPlayer1.currentMedia.name
                    Form1.NotifyIcon1.ShowBalloonTip(1)
                    Form1.PictureBox2.Hide()
                    Form1.PictureBox7.Hide()
                    Form1.PictureBox1.Hide()
                    Form1.PictureBox4.Show()
                    Form1.VitesseToolStripMenuItem.Enabled = True
                    Form1.AllaiAToolStripMenuItem.Enabled = True
                    Form1.PictureBox5.Enabled = True
                    Form1.PictureBox6.Enabled = True
                    Form1.PictureBox7.Enabled = True
                    Form1.PictureBox4.Enabled = True
                    Form1.PauseToolStripMenuItem.Enabled = True
                    Form1.StopToolStripMenuItem.Enabled = True
                    Form1.PleinToolStripMenuItem.Enabled = True
                    Me.Button1.Enabled = True
                    ' Each entry takes the form "name : date : time", using today's date and the
                    ' current time of day.
                    Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
                    For Each itm In Form1.ListBox1.Items
                        His.WriteLine(itm)
                    Next
                    His.Close()
                    Me.Close()
                Else

                End If
                ' After a successful save the form closes, whichever answer was given.
                Me.Close()

            End If

        Catch ex As Exception
            MsgBox("une erreur est survenue merci de resseyer plus tard", MsgBoxStyle.Exclamation)
            Me.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Resets the label, box, title and drive choice set during a download.
    ''' </summary>
    Private Sub YouTube_Downloader_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        drive = 0
        Me.TextBox1.Clear()
        Me.Label1.Text = ""
        Me.Text = "YouTube Downloader"
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
    End Sub

    Private Sub TextBox1_Click(sender As Object, e As EventArgs) Handles TextBox1.Click

        ' Clicking the box or the form replaces the box text with the clipboard, discarding
        ' anything typed.
        Me.TextBox1.Text = Clipboard.GetText
    End Sub

    Private Sub YouTube_Downloader_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.TextBox1.Text = Clipboard.GetText
    End Sub

    ''' <summary>
    ''' compteco is read before the Try, so a missing or empty file raises an error outside the
    ''' generic handler. Its first line is the account segment of both the upload address and the
    ''' playback address. For example, with "abc" and a video named clip.mp4, the upload goes to
    ''' ipserver followed by /utilisateur/abc/Dirve/clip.mp4.
    ''' </summary>
    Sub SaveVideoToDisk2(link As String) 'pour le drive

        Dim read As String() = IO.File.ReadAllLines(compteco)

        Try
            Dim ytService As YouTube = YouTube.Default
            Dim vid As YouTubeVideo = ytService.GetVideo(link)

            If File.Exists(compte + "\" + vid.FullName) Then
                MsgBox("le ficher: " + compte + "\" + vid.FullName + "exsite deja", MsgBoxStyle.Exclamation)
            Else
                Me.Text = "téléchargement de: " + vid.FullName
                File.WriteAllBytes(compte + "\" + vid.FullName, vid.GetBytes())
                Me.Text = "importation de: " + vid.FullName
                My.Computer.Network.UploadFile(compte + vid.FullName, ipserver & "/utilisateur/" & read(0) & "/Dirve/" & vid.FullName)
                ' The local copy is removed right after the upload, so the video remains only on
                ' the server.
                File.Delete(compte + vid.FullName)

                MsgBox("la vidéo: " + vid.FullName + " a bien êtê importer sur vôtre drive", MsgBoxStyle.Information)


                Dim yes = MsgBox("voulez-vous ouvrir la vidéo sur le lecteur média", MsgBoxStyle.YesNo)

                If yes = MsgBoxResult.Yes Then
                    Form1.TextBox1.Clear()
                    Form1.TextBox1.Text = "youtube"

                    Dim His As New StreamWriter(historique)
                    ' Playback uses ipsite with the same path, so the player streams the uploaded
                    ' copy rather than a local file.
                    Form1.AxWindowsMediaPlayer1.URL = ipsite & "/utilisateur/" & read(0) & "/Dirve/" & vid.FullName
                    Form1.PictureBox1.Hide()
                    Form1.Text = "lecteur média: " + Form1.AxWindowsMediaPlayer1.currentMedia.name
                    Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
                    Form1.NotifyIcon1.BalloonTipText = "vous regarder: " + Form1.AxWindowsMediaPlayer1.currentMedia.name
                    Form1.NotifyIcon1.ShowBalloonTip(1)
                    Form1.PictureBox2.Hide()
                    Form1.PictureBox7.Hide()
                    Form1.PictureBox1.Hide()
                    Form1.PictureBox4.Show()
                    Form1.VitesseToolStripMenuItem.Enabled = True
                    Form1.AllaiAToolStripMenuItem.Enabled = True
                    Form1.PictureBox5.Enabled = True
                    Form1.PictureBox6.Enabled = True
                    Form1.PictureBox7.Enabled = True
                    Form1.PictureBox4.Enabled = True
                    Form1.PauseToolStripMenuItem.Enabled = True
                    Form1.StopToolStripMenuItem.Enabled = True
                    Form1.PleinToolStripMenuItem.Enabled = True
                    Me.Button1.Enabled = True
                    Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
                    For Each itm In Form1.ListBox1.Items
                        His.WriteLine(itm)
                    Next
                    His.Close()
                    Me.Close()
                Else

                End If



                Me.Close()


            End If

        Catch ex As Exception
            ' Any failure in the download, upload or delete ends with the same message and closes
            ' the form, which also runs the Closing reset of drive.
            MsgBox("une erreur est survenue merci de resseyer plus tard", MsgBoxStyle.Exclamation)
            Me.Close()
        End Try

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork

    End Sub
End Class
