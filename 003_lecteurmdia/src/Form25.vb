Imports GoogleCast
Imports System.Runtime
Imports System.ComponentModel
Imports System
Imports System.IO
Imports System.Net

''' <summary>
''' Streaming window for a server-hosted music catalog. The player's URL is the state the handlers
''' share: a list selection sets it, and the download, clip, info and karaoke buttons recover the
''' category from it by looking for a "/Musique/&lt;category&gt;/" segment. They then read the entry
''' name from that category's list box: ListBox1 Autre, ListBox2 Rap, ListBox3 Classique, ListBox4
''' Pop, ListBox5 Youtube, ListBox6 Jazz, ListBox7 Libre de droit.
''' </summary>
Public Class Form25
    ''' <summary>
    ''' Account name taken from the first line of the compteco file during Load. It forms every
    ''' "/utilisateur/&lt;name&gt;/" path built by vérifico, ftpa, creartdosmusique and the delete
    ''' command. In no-account mode it keeps its empty initial value.
    ''' </summary>
    Public nomutilisateur As String = ""
    Private Sub Form25_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ListBox9 is only a scratch list that the delete command fills with a remote folder
        ' listing, so it is kept out of sight.
        ListBox9.Hide()
        ' The first line of the theme file is compared with 2 through late binding, so the text
        ' "2" switches the controls below to the dark palette (background 64, 64, 64, white text).
        ' Any other number keeps the designer colours. An empty file fails on ID(0), and
        ' non-numeric text fails in the conversion, in both cases before the rest of Load runs.
        Dim ID As String() = System.IO.File.ReadAllLines(théme)
        If ID(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip1.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip2.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip1.ForeColor = Color.White
            ContextMenuStrip2.ForeColor = Color.White
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox2.BackColor = Color.FromArgb(64, 64, 64)
            ListBox3.BackColor = Color.FromArgb(64, 64, 64)
            ListBox4.BackColor = Color.FromArgb(64, 64, 64)
            ListBox5.BackColor = Color.FromArgb(64, 64, 64)
            ListBox6.BackColor = Color.FromArgb(64, 64, 64)
            ListBox7.BackColor = Color.FromArgb(64, 64, 64)
            ListBox8.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.ForeColor = Color.White
            ListBox2.ForeColor = Color.White
            ListBox3.ForeColor = Color.White
            ListBox4.ForeColor = Color.White
            ListBox5.ForeColor = Color.White
            ListBox6.ForeColor = Color.White
            ListBox7.ForeColor = Color.White
            ListBox8.ForeColor = Color.White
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

            ' The menu strip and each of its items get their colours individually; the
            ' online-publishing item is coloured further down even though Load may hide it.
            MenuStrip1.BackColor = Color.FromArgb(64, 64, 64)
            OuvrirLesOptionToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            QuitterToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            QuitterMusiqueStreamingToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            ToutQuitterToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            FenêtreToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            MinimiserToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)

            ' All seven catalog tab pages share the dark background, so the category lists and
            ' their empty-folder labels sit on the same colour.
            TabPage1.BackColor = Color.FromArgb(64, 64, 64)
            TabPage2.BackColor = Color.FromArgb(64, 64, 64)
            TabPage3.BackColor = Color.FromArgb(64, 64, 64)
            TabPage4.BackColor = Color.FromArgb(64, 64, 64)
            TabPage5.BackColor = Color.FromArgb(64, 64, 64)
            TabPage6.BackColor = Color.FromArgb(64, 64, 64)
            TabPage7.BackColor = Color.FromArgb(64, 64, 64)

            MenuStrip1.ForeColor = Color.White
            OuvrirLesOptionToolStripMenuItem.ForeColor = Color.White
            QuitterToolStripMenuItem.ForeColor = Color.White
            QuitterMusiqueStreamingToolStripMenuItem.ForeColor = Color.White
            ToutQuitterToolStripMenuItem.ForeColor = Color.White
            MinimiserToolStripMenuItem.ForeColor = Color.White
            MisEnLigneToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            MisEnLigneToolStripMenuItem.ForeColor = Color.White

            ' Labels 4 to 11 are the empty-folder notices that the listing routines show or hide.
            ' They get the dark background as well, while Labels 1 to 3 only receive white text.
            Label4.BackColor = Color.FromArgb(64, 64, 64)
            Label5.BackColor = Color.FromArgb(64, 64, 64)
            Label6.BackColor = Color.FromArgb(64, 64, 64)
            Label7.BackColor = Color.FromArgb(64, 64, 64)
            Label8.BackColor = Color.FromArgb(64, 64, 64)
            Label9.BackColor = Color.FromArgb(64, 64, 64)
            Label10.BackColor = Color.FromArgb(64, 64, 64)
            Label11.BackColor = Color.FromArgb(64, 64, 64)
        End If

        ' When the first line of the musiquepar file equals 1, the karaoke button PictureBox5 is
        ' shown; any other number hides it. PictureBox5_Click can therefore only be reached when
        ' this option is on.
        Dim clip As String() = System.IO.File.ReadAllLines(musiquepar)
        If clip(0) = 1 Then
            PictureBox5.Show()
        Else
            PictureBox5.Hide()
        End If
        ' Shows the current volume right away; Timer1_Tick keeps Label3 updated afterwards.
        Label3.Text = AxWindowsMediaPlayer1.settings.volume & "%"
        ' The first line of comtpeco2 selects the mode. A value of 0 means no account: the
        ' publishing menu and TabPage9 are dropped and only the shared catalog is listed through
        ' ftp(). Any other number loads the account name and goes through vérifico, which normally
        ' also ends in ftp(). Both branches make synchronous FTP calls, so the window appears only
        ' after the listings return.
        Dim miseco As String() = System.IO.File.ReadAllLines(comtpeco2)
        If miseco(0) = 0 Then
            MisEnLigneToolStripMenuItem.Visible = False
            TabControl2.TabPages.Remove(TabPage9)
            ftp()
        Else
            MisEnLigneToolStripMenuItem.Visible = True
            ' The account name has to be stored before vérifico runs, because each remote path
            ' that vérifico and its successors build contains it.
            Dim nom As String() = System.IO.File.ReadAllLines(compteco)
            nomutilisateur = nom(0)
            vérifico()
        End If
    End Sub
    ''' <summary>
    ''' Second link of the listing chain started by ftp(): it lists the Rap folder into ListBox2 and
    ''' then hands over to ftp3. It appends without clearing, so it relies on ftp() having emptied
    ''' ListBox2 first; calling it on its own would add every name a second time.
    ''' </summary>
    Sub ftp2()
        Dim requestDir As FtpWebRequest
        requestDir = FtpWebRequest.Create(ipserver & "/Musique/Rap/")



        requestDir.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
        ' ListDirectory returns bare entry names, one per line. That is the form the list boxes
        ' need, because each name is used both as the track's folder and as its file stem when the
        ' playback URL is built.
        requestDir.Method = WebRequestMethods.Ftp.ListDirectory

        ' GetResponse runs the request synchronously. A refused login or a missing folder raises a
        ' WebException at this point, which leaves the method and stops every later link of the
        ' chain.
        Dim sReponse As New StreamReader(requestDir.GetResponse.GetResponseStream)

        'Cette ligne de code permet de récupérer la liste des dossier puis on utilise send reponse pour sortir la vraie reponse sous forme de string

        Dim ligne As String = sReponse.ReadLine
        Do While Not ligne Is Nothing
            ListBox2.Items.Add(ligne)
            ligne = sReponse.ReadLine
        Loop

        sReponse.Close()
        ' Label5 is the Rap notice, shown only when the server folder returned no entries.
        If ListBox2.Items.Count = 0 Then
            Label5.Show()
        Else
            Label5.Hide()
        End If
        ' Chaining the calls from here keeps a fixed order: Autre, Rap, Classique, Pop, Youtube,
        ' Jazz, Libre de droit. Each listing starts only after the previous response has been read
        ' and closed.
        ftp3()
    End Sub
    ''' <summary>
    ''' Third link: lists Classique into ListBox3, toggles Label6 and continues with ftp4. Like
    ''' ftp2, it only appends and depends on ftp() having cleared the list.
    ''' </summary>
    Sub ftp3()
        Dim requestDir As FtpWebRequest
        requestDir = FtpWebRequest.Create(ipserver & "/Musique/Classique/")



        requestDir.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
        requestDir.Method = WebRequestMethods.Ftp.ListDirectory

        Dim sReponse As New StreamReader(requestDir.GetResponse.GetResponseStream)

        'Cette ligne de code permet de récupérer la liste des dossier puis on utilise send reponse pour sortir la vraie reponse sous forme de string

        Dim ligne As String = sReponse.ReadLine
        ' Reading stops at the first Nothing from ReadLine, which marks the end of the listing
        ' stream; an empty folder leaves ListBox3 untouched.
        Do While Not ligne Is Nothing
            ListBox3.Items.Add(ligne)
            ligne = sReponse.ReadLine
        Loop

        sReponse.Close()
        If ListBox3.Items.Count = 0 Then
            Label6.Show()
        Else
            Label6.Hide()
        End If
        ftp4()
    End Sub
    ''' <summary>
    ''' Fourth link: lists Pop into ListBox4, toggles Label7 and continues with ftp5. It only
    ''' appends.
    ''' </summary>
    Sub ftp4()
        Dim requestDir As FtpWebRequest
        requestDir = FtpWebRequest.Create(ipserver & "/Musique/Pop/")



        requestDir.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
        requestDir.Method = WebRequestMethods.Ftp.ListDirectory

        Dim sReponse As New StreamReader(requestDir.GetResponse.GetResponseStream)

        'Cette ligne de code permet de récupérer la liste des dossier puis on utilise send reponse pour sortir la vraie reponse sous forme de string

        Dim ligne As String = sReponse.ReadLine
        Do While Not ligne Is Nothing
            ListBox4.Items.Add(ligne)
            ligne = sReponse.ReadLine
        Loop

        sReponse.Close()
        If ListBox4.Items.Count = 0 Then
            Label7.Show()
        Else
            Label7.Hide()
        End If
        ftp5()
    End Sub
    ''' <summary>
    ''' Fifth link: lists Youtube into ListBox5, toggles Label8 and continues with ftp6. It only
    ''' appends.
    ''' </summary>
    Sub ftp5()
        Dim requestDir As FtpWebRequest
        requestDir = FtpWebRequest.Create(ipserver & "/Musique/Youtube/")



        requestDir.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
        requestDir.Method = WebRequestMethods.Ftp.ListDirectory

        Dim sReponse As New StreamReader(requestDir.GetResponse.GetResponseStream)

        'Cette ligne de code permet de récupérer la liste des dossier puis on utilise send reponse pour sortir la vraie reponse sous forme de string

        Dim ligne As String = sReponse.ReadLine
        Do While Not ligne Is Nothing
            ListBox5.Items.Add(ligne)
            ligne = sReponse.ReadLine
        Loop

        sReponse.Close()
        If ListBox5.Items.Count = 0 Then
            Label8.Show()
        Else
            Label8.Hide()
        End If
        ftp6()
    End Sub
    ''' <summary>
    ''' Sixth link: lists Jazz into ListBox6, toggles Label9 and continues with ftp7. It only
    ''' appends.
    ''' </summary>
    Sub ftp6()
        Dim requestDir As FtpWebRequest
        requestDir = FtpWebRequest.Create(ipserver & "/Musique/Jazz/")



        requestDir.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
        requestDir.Method = WebRequestMethods.Ftp.ListDirectory

        Dim sReponse As New StreamReader(requestDir.GetResponse.GetResponseStream)

        'Cette ligne de code permet de récupérer la liste des dossier puis on utilise send reponse pour sortir la vraie reponse sous forme de string

        Dim ligne As String = sReponse.ReadLine
        Do While Not ligne Is Nothing
            ListBox6.Items.Add(ligne)
            ligne = sReponse.ReadLine
        Loop

        sReponse.Close()
        If ListBox6.Items.Count = 0 Then
            Label9.Show()
        Else
            Label9.Hide()
        End If
        ftp7()
    End Sub
    ''' <summary>
    ''' Last link: lists "Libre de droit" into ListBox7 and toggles Label10. It calls nothing
    ''' further, so control returns through ftp6 to ftp() and then to whoever started the refresh.
    ''' </summary>
    Sub ftp7()
        Dim requestDir As FtpWebRequest
        requestDir = FtpWebRequest.Create(ipserver & "/Musique/Libre de droit/")



        requestDir.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
        requestDir.Method = WebRequestMethods.Ftp.ListDirectory

        Dim sReponse As New StreamReader(requestDir.GetResponse.GetResponseStream)

        'Cette ligne de code permet de récupérer la liste des dossier puis on utilise send reponse pour sortir la vraie reponse sous forme de string

        Dim ligne As String = sReponse.ReadLine
        Do While Not ligne Is Nothing
            ListBox7.Items.Add(ligne)
            ligne = sReponse.ReadLine
        Loop

        sReponse.Close()
        If ListBox7.Items.Count = 0 Then
            Label10.Show()
        Else
            Label10.Hide()
        End If
    End Sub
    ''' <summary>
    ''' Guards closing in a fixed order: first a pending update download (misdlno = 1), then an open
    ''' chat window, then the confirm-on-exit option. Each blocking case sets e.Cancel, which keeps
    ''' the form open.
    ''' </summary>
    Private Sub Form25_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' settings1 is read before any check, so the file must exist even when closing is about to
        ' be refused. Its fifth line (index 4) holds the confirm-on-exit flag, so the file needs
        ' at least five lines once the first two checks pass.
        Dim fermeturese As String() = System.IO.File.ReadAllLines(settings1)
        If misdlno = 1 Then
            e.Cancel = True
            MsgBox("une mis a jour est en cours de téléchargement" & vbNewLine & "merci de patienter", MsgBoxStyle.Exclamation)
        Else
            If tchat.Visible = True Then
                e.Cancel = True
                MsgBox("merci de fermer le tchat", MsgBoxStyle.Exclamation)
                ' Restoring the chat window and switching TopMost on and then off brings it to the
                ' front without leaving it pinned above other windows.
                tchat.WindowState = FormWindowState.Normal
                tchat.TopMost = True
                tchat.TopMost = False
            Else

                If fermeturese(4) = 1 Then
                    ' Only a Yes answer lets the close go ahead; No sets e.Cancel and the window
                    ' stays.
                    Dim réponse As MsgBoxResult = MsgBox("voulez vous vraiment quitter ?", MsgBoxStyle.YesNo)
                    If réponse = MsgBoxResult.Yes Then
                        Dim enregistreur3 As StreamWriter
                        enregistreur3 = New StreamWriter(lançer)
                        enregistreur3.WriteLine(0)
                        enregistreur3.Close()
                        Form1.NotifyIcon1.Visible = False
                        Form1.NotifyIcon2.Visible = False
                        fermature.Show()
                    Else
                        e.Cancel = True
                    End If
                Else
                    ' Same shutdown steps without a question, used when the confirm flag is
                    ' anything other than 1.
                    Dim enregistreur3 As StreamWriter
                    enregistreur3 = New StreamWriter(lançer)
                    enregistreur3.WriteLine(0)
                    enregistreur3.Close()
                    Form1.NotifyIcon1.Visible = False
                    fermature.Show()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Leaves streaming mode. Clearing the URL, stopping and emptying the playlist leaves nothing
    ''' loaded in the hidden form before Form1 comes back. The form is only hidden, so its lists and
    ''' settings survive, and Load does not run again the next time it is shown.
    ''' </summary>
    Private Sub QuitterMusiqueStreamingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterMusiqueStreamingToolStripMenuItem.Click
        AxWindowsMediaPlayer1.URL = ""
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        PictureBox1.Show()
        PictureBox2.Hide()
        Form1.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Runs on Timer1's interval and mirrors the player into the volume label, the time labels, the
    ''' seek bar, PictureBox4 and the title bar.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Label3.Text = AxWindowsMediaPlayer1.settings.volume & "%"


        ' Only a playing or paused track has a currentMedia worth reading. In every other state
        ' the labels, the seek bar and the title are reset.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Or AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            ' duration is a Double in seconds and is rounded into the trackbar's Integer range;
            ' adding 1 keeps the rounded position inside that range. Example: a duration of 185.6
            ' gives Maximum 187 (186.6 rounded), and a position of 185.6 rounds to 186, still
            ' within it. Maximum is set before Value so that a longer new track gets room first.
            GunaTrackBar1.Maximum = AxWindowsMediaPlayer1.currentMedia.duration + 1
            GunaTrackBar1.Value = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
            Label1.Text = AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString
            Label2.Text = AxWindowsMediaPlayer1.currentMedia.durationString
            PictureBox4.Show()
            Text = "Musique streaming: " & AxWindowsMediaPlayer1.currentMedia.name
        Else
            Label1.Text = "00:00"
            Label2.Text = "00:00"
            PictureBox4.Hide()
            GunaTrackBar1.Value = 0
            Text = "Musique streaming"
        End If
    End Sub

    ''' <summary>
    ''' Double-click assigns the URL of the selected Autre entry again. With no selection,
    ''' SelectedItem is Nothing, which compares equal to "" in Visual Basic, so nothing happens.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick

        If ListBox1.SelectedItem = "" Then
        Else
            ' Each catalog entry is a folder holding an mp3 of the same name. Selecting "Song"
            ' streams ipsite & "/Musique/Autre/Song/Song.mp3". The clip, karaoke and info buttons
            ' look for their text files in that same folder.
            AxWindowsMediaPlayer1.URL = ipsite & "/Musique/Autre/" & ListBox1.SelectedItem & "/" & ListBox1.SelectedItem & ".mp3"

            ' PictureBox2 is the pause button and PictureBox1 the play button. The handlers swap
            ' the pair on play, pause, stop and end of media, so one of the two is visible at a
            ' time.
            PictureBox2.Show()
            PictureBox1.Hide()


        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        ' An empty URL means no track has been chosen yet, so Play does nothing until a list
        ' selection sets one.
        If AxWindowsMediaPlayer1.URL = "" Then
        Else
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            PictureBox2.Show()
            PictureBox1.Hide()

        End If
    End Sub

    ''' <summary>
    ''' Stop keeps the URL, so Play can start the same track again later.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        PictureBox1.Show()
        PictureBox2.Hide()
    End Sub

    ''' <summary>
    ''' Pause keeps the current position, and PictureBox1_Click resumes from it through
    ''' Ctlcontrols.play.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        PictureBox1.Show()
        PictureBox2.Hide()

    End Sub

    ''' <summary>
    ''' Saves the streamed track to a folder the user picks. The category comes from the URL, and
    ''' the file is named after that category's selected entry. Example: folder C:\Music and entry
    ''' "Song" give C:\Music/Song.mp3, which Windows accepts despite the mixed separators.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        If AxWindowsMediaPlayer1.URL = "" Then
        Else
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The ElseIf tests run in a fixed category order. A URL with no known category
                ' segment falls through without downloading anything.
                If AxWindowsMediaPlayer1.URL.Contains("/Musique/Autre/") Then
                    Try
                        ' Reassigning the WithEvents field moves the Handles bindings to the new
                        ' client, so the progress bar and the final message follow only the most
                        ' recent download. DownloadFileTaskAsync returns at once and reports later
                        ' failures through DownloadFileCompleted's e.Error. This Try therefore
                        ' only catches errors raised while starting the download, such as a URL
                        ' that does not parse.
                        téléchargerfr = New WebClient()
                        téléchargerfr.DownloadFileTaskAsync(New Uri(AxWindowsMediaPlayer1.URL), FolderBrowserDialog1.SelectedPath & "/" & ListBox1.SelectedItem & ".mp3")
                    Catch ex As Exception

                    End Try
                ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Rap/") Then
                    Try
                        téléchargerfr = New WebClient()
                        téléchargerfr.DownloadFileTaskAsync(New Uri(AxWindowsMediaPlayer1.URL), FolderBrowserDialog1.SelectedPath & "/" & ListBox2.SelectedItem & ".mp3")
                    Catch ex As Exception

                    End Try

                ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Classique/") Then
                    Try
                        téléchargerfr = New WebClient()
                        téléchargerfr.DownloadFileTaskAsync(New Uri(AxWindowsMediaPlayer1.URL), FolderBrowserDialog1.SelectedPath & "/" & ListBox3.SelectedItem & ".mp3")
                    Catch ex As Exception

                    End Try

                ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Pop/") Then
                    Try
                        téléchargerfr = New WebClient()
                        téléchargerfr.DownloadFileTaskAsync(New Uri(AxWindowsMediaPlayer1.URL), FolderBrowserDialog1.SelectedPath & "/" & ListBox4.SelectedItem & ".mp3")
                    Catch ex As Exception

                    End Try
                ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Youtube/") Then
                    Try
                        téléchargerfr = New WebClient()
                        téléchargerfr.DownloadFileTaskAsync(New Uri(AxWindowsMediaPlayer1.URL), FolderBrowserDialog1.SelectedPath & "/" & ListBox5.SelectedItem & ".mp3")
                    Catch ex As Exception

                    End Try
                ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Jazz/") Then
                    Try
                        téléchargerfr = New WebClient()
                        téléchargerfr.DownloadFileTaskAsync(New Uri(AxWindowsMediaPlayer1.URL), FolderBrowserDialog1.SelectedPath & "/" & ListBox6.SelectedItem & ".mp3")
                    Catch ex As Exception

                    End Try
                ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Libre de droit/") Then
                    Try
                        téléchargerfr = New WebClient()
                        téléchargerfr.DownloadFileTaskAsync(New Uri(AxWindowsMediaPlayer1.URL), FolderBrowserDialog1.SelectedPath & "/" & ListBox7.SelectedItem & ".mp3")
                    Catch ex As Exception

                    End Try
                End If
            Else

            End If
        End If
    End Sub
    ''' <summary>
    ''' Client for track downloads, declared WithEvents so that the two handlers below receive its
    ''' progress and completion events.
    ''' </summary>
    WithEvents téléchargerfr As WebClient
    ''' <summary>
    ''' The bar appears on the first progress report. ProgressPercentage runs from 0 to 100 and is
    ''' copied straight into it.
    ''' </summary>
    Private Sub téléchargerfr_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles téléchargerfr.DownloadProgressChanged
        ProgressBar1.Show()
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Resets and hides the bar for the next download, then reports the outcome: an error or a
    ''' cancellation counts as failure, and only a clean completion is reported as success.
    ''' </summary>
    Private Sub téléchargerfr_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles téléchargerfr.DownloadFileCompleted
        ProgressBar1.Value = 0
        ProgressBar1.Hide()
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            MsgBox("Le téléchargement de la musique a échoué", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Le musique a bien êtê télécharger", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' The trackbar value goes straight into the player's volume setting, which uses a 0 to 100
    ''' scale; Timer1_Tick then shows the new value in Label3. The icon is set back to the normal
    ''' speaker image.
    ''' </summary>
    Private Sub GunaMetroTrackBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles GunaMetroTrackBar1.Scroll

        AxWindowsMediaPlayer1.settings.volume = GunaMetroTrackBar1.Value
        PictureBox9.Image = My.Resources.sound_157173_1280
    End Sub

    ''' <summary>
    ''' Toggles mute and swaps the speaker icon to match. The volume level itself is untouched, so
    ''' unmuting brings back the previous level.
    ''' </summary>
    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        If AxWindowsMediaPlayer1.settings.mute Then
            PictureBox9.Image = My.Resources.sound_157173_1280
            AxWindowsMediaPlayer1.settings.mute = False
        Else
            AxWindowsMediaPlayer1.settings.mute = True
            PictureBox9.Image = My.Resources.sound_157173_1280___Copie
        End If
    End Sub

    ''' <summary>
    ''' Clip button. The track folder's video.txt holds a code: 0 means no clip; 1 means the clip is
    ''' on a web page whose address is in site.txt; 2 means the clip is stored as video.mp4 next to
    ''' the track. Any other number does nothing. Every category branch runs the same steps; the
    ''' list box only supplies the window title.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click

        If AxWindowsMediaPlayer1.URL = "" Then
        Else
            If AxWindowsMediaPlayer1.URL.Contains("/Musique/Autre/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox1.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                ' nom1 is the track folder, i.e. everything before the last "/". For ipsite &
                ' "/Musique/Rap/Song/Song.mp3" it is ipsite & "/Musique/Rap/Song".
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                ' System.Uri turns the backslash into "/" when it parses an http address, so the
                ' request reaches the file inside the track folder. The downloaded text is then
                ' compared numerically with 0, 1 and 2, and text that is not a number makes the
                ' comparison throw.
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\video.txt")
                If reponse = 0 Then
                    MsgBox("aucun clip trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    ' My.Computer.Network.DownloadFile does not overwrite an existing file by
                    ' default. That is why the temporary site.txt is deleted right after it is
                    ' read: a leftover copy would make the next lookup throw.
                    My.Computer.Network.DownloadFile(nom1 & "\site.txt", repertoire & "site.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site.txt")


                    ' Only the first line of site.txt is used, and ouvrirsite opens it only if it
                    ' is an absolute http or https address.
                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site.txt")

                    ' The track is paused and the button pair reset so it does not keep playing
                    ' while the clip's page is open.
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    ' Form27's player receives the clip before the form is shown. This form is
                    ' disabled while the clip window is in front, which keeps its own player
                    ' controls out of reach.
                    Form27.AxWindowsMediaPlayer1.URL = nom1 & "/video.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form27.Text = "Clip de: " & ListBox1.SelectedItem
                    Form27.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Rap/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox2.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\video.txt")
                If reponse = 0 Then
                    MsgBox("aucun clip trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site.txt", repertoire & "site.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form27.AxWindowsMediaPlayer1.URL = nom1 & "/video.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form27.Text = "Clip de: " & ListBox2.SelectedItem
                    Form27.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Classique/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox3.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\video.txt")
                If reponse = 0 Then
                    MsgBox("aucun clip trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site.txt", repertoire & "site.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form27.AxWindowsMediaPlayer1.URL = nom1 & "/video.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form27.Text = "Clip de: " & ListBox3.SelectedItem
                    Form27.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Pop/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox4.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\video.txt")
                If reponse = 0 Then
                    MsgBox("aucun clip trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site.txt", repertoire & "site.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form27.AxWindowsMediaPlayer1.URL = nom1 & "/video.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form27.Text = "Clip de: " & ListBox4.SelectedItem
                    Form27.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Youtube/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox5.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\video.txt")
                If reponse = 0 Then
                    MsgBox("aucun clip trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site.txt", repertoire & "site.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form27.AxWindowsMediaPlayer1.URL = nom1 & "/video.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form27.Text = "Clip de: " & ListBox5.SelectedItem
                    Form27.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Jazz/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox6.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\video.txt")
                If reponse = 0 Then
                    MsgBox("aucun clip trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site.txt", repertoire & "site.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form27.AxWindowsMediaPlayer1.URL = nom1 & "/video.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form27.Text = "Clip de: " & ListBox6.SelectedItem
                    Form27.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Libre de droit/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox7.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\video.txt")
                If reponse = 0 Then
                    MsgBox("aucun clip trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site.txt", repertoire & "site.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form27.AxWindowsMediaPlayer1.URL = nom1 & "/video.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form27.Text = "Clip de: " & ListBox7.SelectedItem
                    Form27.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens an address only if it parses as an absolute URI with the http or https scheme.
    ''' Relative text, an address without a scheme, file paths and other schemes are ignored without
    ''' any message. The normalised AbsoluteUri is what gets passed to Process.Start.
    ''' </summary>
    Private Sub ouvrirsite(adresse As String)
        Dim lien As Uri = Nothing
        If Uri.TryCreate(adresse, UriKind.Absolute, lien) AndAlso (lien.Scheme = Uri.UriSchemeHttp OrElse lien.Scheme = Uri.UriSchemeHttps) Then
            Process.Start(lien.AbsoluteUri)
        End If
    End Sub

    ''' <summary>
    ''' Info button. It downloads the track folder's publier.txt into repertoire, takes its first
    ''' line as the publisher and shows that with the media name and duration. Unlike the clip and
    ''' karaoke buttons there is no code file, so a missing publier.txt ends in an exception from
    ''' DownloadFile.
    ''' </summary>
    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        If AxWindowsMediaPlayer1.URL = "" Then
        Else
            If AxWindowsMediaPlayer1.URL.Contains("/Musique/Autre/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox1.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient

                My.Computer.Network.DownloadFile(nom1 & "\publier.txt", repertoire & "publier.txt")

                Dim lines() As String
                lines = IO.File.ReadAllLines(repertoire & "publier.txt")

                ' The temporary copy is deleted before the message appears, so a later click can
                ' download it again; DownloadFile would not overwrite it.
                File.Delete(repertoire & "publier.txt")

                ' lines(0) requires publier.txt to contain at least one line; an empty file throws
                ' here.
                MsgBox("Nom: " & AxWindowsMediaPlayer1.currentMedia.name & vbNewLine & vbNewLine & "Durée: " & AxWindowsMediaPlayer1.currentMedia.durationString & vbNewLine & vbNewLine & "publier par: " & lines(0), MsgBoxStyle.Information)

            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Rap/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox2.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient

                My.Computer.Network.DownloadFile(nom1 & "\publier.txt", repertoire & "publier.txt")

                Dim lines() As String
                lines = IO.File.ReadAllLines(repertoire & "publier.txt")

                File.Delete(repertoire & "publier.txt")

                ' Rap branch: identical to Autre; the publisher always comes from the folder in
                ' the URL, not from the list box.
                MsgBox("Nom: " & AxWindowsMediaPlayer1.currentMedia.name & vbNewLine & vbNewLine & "Durée: " & AxWindowsMediaPlayer1.currentMedia.durationString & vbNewLine & vbNewLine & "publier par: " & lines(0), MsgBoxStyle.Information)

            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Classique/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox3.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient

                My.Computer.Network.DownloadFile(nom1 & "\publier.txt", repertoire & "publier.txt")

                Dim lines() As String
                lines = IO.File.ReadAllLines(repertoire & "publier.txt")

                File.Delete(repertoire & "publier.txt")

                ' Classique branch: the same download, read, delete and message sequence.
                MsgBox("Nom: " & AxWindowsMediaPlayer1.currentMedia.name & vbNewLine & vbNewLine & "Durée: " & AxWindowsMediaPlayer1.currentMedia.durationString & vbNewLine & vbNewLine & "publier par: " & lines(0), MsgBoxStyle.Information)
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Pop/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox4.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient

                My.Computer.Network.DownloadFile(nom1 & "\publier.txt", repertoire & "publier.txt")

                Dim lines() As String
                lines = IO.File.ReadAllLines(repertoire & "publier.txt")

                File.Delete(repertoire & "publier.txt")

                ' Pop branch: the same sequence.
                MsgBox("Nom: " & AxWindowsMediaPlayer1.currentMedia.name & vbNewLine & vbNewLine & "Durée: " & AxWindowsMediaPlayer1.currentMedia.durationString & vbNewLine & vbNewLine & "publier par: " & lines(0), MsgBoxStyle.Information)
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Youtube/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox5.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient

                My.Computer.Network.DownloadFile(nom1 & "\publier.txt", repertoire & "publier.txt")

                Dim lines() As String
                lines = IO.File.ReadAllLines(repertoire & "publier.txt")

                File.Delete(repertoire & "publier.txt")

                ' Youtube branch: the same sequence.
                MsgBox("Nom: " & AxWindowsMediaPlayer1.currentMedia.name & vbNewLine & vbNewLine & "Durée: " & AxWindowsMediaPlayer1.currentMedia.durationString & vbNewLine & vbNewLine & "publier par: " & lines(0), MsgBoxStyle.Information)
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Jazz/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox6.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient

                My.Computer.Network.DownloadFile(nom1 & "\publier.txt", repertoire & "publier.txt")

                Dim lines() As String
                lines = IO.File.ReadAllLines(repertoire & "publier.txt")

                File.Delete(repertoire & "publier.txt")

                ' Jazz branch: the same sequence.
                MsgBox("Nom: " & AxWindowsMediaPlayer1.currentMedia.name & vbNewLine & vbNewLine & "Durée: " & AxWindowsMediaPlayer1.currentMedia.durationString & vbNewLine & vbNewLine & "publier par: " & lines(0), MsgBoxStyle.Information)
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Libre de droit/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox7.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient

                My.Computer.Network.DownloadFile(nom1 & "\publier.txt", repertoire & "publier.txt")

                Dim lines() As String
                lines = IO.File.ReadAllLines(repertoire & "publier.txt")

                File.Delete(repertoire & "publier.txt")

                ' "Libre de droit" branch: the same sequence.
                MsgBox("Nom: " & AxWindowsMediaPlayer1.currentMedia.name & vbNewLine & vbNewLine & "Durée: " & AxWindowsMediaPlayer1.currentMedia.durationString & vbNewLine & vbNewLine & "publier par: " & lines(0), MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        If AxWindowsMediaPlayer1.URL = "" Then
        Else
            ' Form26 opens modally, and only while a track is loaded.
            Form26.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Karaoke button, built like the clip button but reading cara.txt. A code of 0 means none; 1
    ''' opens the web page named in site2.txt; 2 plays karaoke.mp4 from the track folder in Form75,
    ''' with Form88 shown next to it. Its temporary file is site2.txt, so it never shares a file
    ''' with the clip button's site.txt in repertoire.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        If AxWindowsMediaPlayer1.URL = "" Then
        Else
            If AxWindowsMediaPlayer1.URL.Contains("/Musique/Autre/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox1.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\cara.txt")
                If reponse = 0 Then
                    MsgBox("aucun karaoké trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    ' As with site.txt, the local site2.txt must be gone before the next download,
                    ' because DownloadFile does not overwrite it.
                    My.Computer.Network.DownloadFile(nom1 & "\site2.txt", repertoire & "site2.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site2.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site2.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    ' Form75 gets the karaoke video before it is shown. Form88 opens alongside it,
                    ' and this form is disabled while they are open.
                    Form75.AxWindowsMediaPlayer1.URL = nom1 & "/karaoke.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form75.Text = "karaoké de: " & ListBox1.SelectedItem
                    Form75.Show()
                    Form88.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Rap/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox2.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\cara.txt")
                If reponse = 0 Then
                    MsgBox("aucun karaoké trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site2.txt", repertoire & "site2.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site2.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site2.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form75.AxWindowsMediaPlayer1.URL = nom1 & "/karaoke.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form75.Text = "karaoké de: " & ListBox2.SelectedItem
                    Form75.Show()
                    Form88.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Classique/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox3.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\cara.txt")
                If reponse = 0 Then
                    MsgBox("aucun karaoké trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site2.txt", repertoire & "site2.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site2.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site2.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form75.AxWindowsMediaPlayer1.URL = nom1 & "/karaoke.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form75.Text = "karaoké de: " & ListBox3.SelectedItem
                    Form75.Show()
                    Form88.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Pop/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox4.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\cara.txt")
                If reponse = 0 Then
                    MsgBox("aucun karaoké trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site2.txt", repertoire & "site2.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site2.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site2.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form75.AxWindowsMediaPlayer1.URL = nom1 & "/karaoke.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form75.Text = "karaoké de: " & ListBox4.SelectedItem
                    Form75.Show()
                    Form88.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Youtube/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox5.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\cara.txt")
                If reponse = 0 Then
                    MsgBox("aucun karaoké trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site2.txt", repertoire & "site2.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site2.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site2.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form75.AxWindowsMediaPlayer1.URL = nom1 & "/karaoke.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form75.Text = "karaoké de: " & ListBox5.SelectedItem
                    Form75.Show()
                    Form88.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Jazz/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox6.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\cara.txt")
                If reponse = 0 Then
                    MsgBox("aucun karaoké trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site2.txt", repertoire & "site2.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site2.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site2.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form75.AxWindowsMediaPlayer1.URL = nom1 & "/karaoke.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form75.Text = "karaoké de: " & ListBox6.SelectedItem
                    Form75.Show()
                    Form88.Show()
                End If
            ElseIf AxWindowsMediaPlayer1.URL.Contains("/Musique/Libre de droit/") Then
                Dim ochemin As String = AxWindowsMediaPlayer1.URL.Replace(ListBox7.SelectedItem, "")
                Dim nom As String = ochemin.ToString.Replace(".mp3", "")
                Dim nom1 As String = AxWindowsMediaPlayer1.URL.Substring(0, AxWindowsMediaPlayer1.URL.LastIndexOf("/"))
                Dim téléchargerfr As New System.Net.WebClient
                Dim reponse = téléchargerfr.DownloadString(nom1 & "\cara.txt")
                If reponse = 0 Then
                    MsgBox("aucun karaoké trouvez", MsgBoxStyle.Information)
                ElseIf reponse = 1 Then
                    My.Computer.Network.DownloadFile(nom1 & "\site2.txt", repertoire & "site2.txt")

                    Dim lines() As String
                    lines = IO.File.ReadAllLines(repertoire & "site2.txt")


                    ouvrirsite(lines(0))
                    File.Delete(repertoire & "site2.txt")

                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                ElseIf reponse = 2 Then
                    Form75.AxWindowsMediaPlayer1.URL = nom1 & "/karaoke.mp4"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                    PictureBox1.Show()
                    PictureBox2.Hide()
                    Me.Enabled = False
                    Form75.Text = "karaoké de: " & ListBox7.SelectedItem
                    Form75.Show()
                    Form88.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting an Autre entry starts streaming it at once. If the selection is lost, for instance
    ''' when ftp() clears the list, SelectedItem is Nothing, which compares equal to "" and is
    ''' skipped.
    ''' </summary>
    Private Sub ListBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedValueChanged
        If ListBox1.SelectedItem = "" Then

        Else
            AxWindowsMediaPlayer1.URL = ipsite & "/Musique/Autre/" & ListBox1.SelectedItem & "/" & ListBox1.SelectedItem & ".mp3"
            PictureBox2.Show()
            PictureBox1.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Seeking writes the trackbar value into the player position. Stopping and restarting Timer1
    ''' restarts its interval, so the next refresh of the bar comes a full interval after the seek.
    ''' With nothing playing or paused, the thumb snaps back to 0.
    ''' </summary>
    Private Sub GunaTrackBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles GunaTrackBar1.Scroll
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Or AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            Timer1.Stop()
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = GunaTrackBar1.Value
            GunaTrackBar1.Maximum = AxWindowsMediaPlayer1.currentMedia.duration + 1
            Timer1.Start()
        Else
            GunaTrackBar1.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' When a track ends, the button pair returns to Play. The URL is kept, so PictureBox1_Click
    ''' can start the same track again.
    ''' </summary>
    Private Sub AxWindowsMediaPlayer1_PlayStateChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWindowsMediaPlayer1.PlayStateChange
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsMediaEnded Then
            PictureBox1.Show()
            PictureBox2.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Rap selection, built the same way: "Song" streams ipsite &amp; "/Musique/Rap/Song/Song.mp3".
    ''' </summary>
    Private Sub ListBox2_SelectedValueChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedValueChanged
        If ListBox2.SelectedItem = "" Then

        Else
            AxWindowsMediaPlayer1.URL = ipsite & "/Musique/Rap/" & ListBox2.SelectedItem & "/" & ListBox2.SelectedItem & ".mp3"
            PictureBox2.Show()
            PictureBox1.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Classique selection, built on the "/Musique/Classique/" folder.
    ''' </summary>
    Private Sub ListBox3_SelectedValueChanged(sender As Object, e As EventArgs) Handles ListBox3.SelectedValueChanged
        If ListBox3.SelectedItem = "" Then

        Else
            AxWindowsMediaPlayer1.URL = ipsite & "/Musique/Classique/" & ListBox3.SelectedItem & "/" & ListBox3.SelectedItem & ".mp3"
            PictureBox2.Show()
            PictureBox1.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Pop selection, built on the "/Musique/Pop/" folder.
    ''' </summary>
    Private Sub ListBox4_SelectedValueChanged(sender As Object, e As EventArgs) Handles ListBox4.SelectedValueChanged
        If ListBox4.SelectedItem = "" Then

        Else
            AxWindowsMediaPlayer1.URL = ipsite & "/Musique/Pop/" & ListBox4.SelectedItem & "/" & ListBox4.SelectedItem & ".mp3"
            PictureBox2.Show()
            PictureBox1.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Youtube selection, built on the "/Musique/Youtube/" folder.
    ''' </summary>
    Private Sub ListBox5_SelectedValueChanged(sender As Object, e As EventArgs) Handles ListBox5.SelectedValueChanged
        If ListBox5.SelectedItem = "" Then

        Else
            AxWindowsMediaPlayer1.URL = ipsite & "/Musique/Youtube/" & ListBox5.SelectedItem & "/" & ListBox5.SelectedItem & ".mp3"
            PictureBox2.Show()
            PictureBox1.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Jazz selection, built on the "/Musique/Jazz/" folder.
    ''' </summary>
    Private Sub ListBox6_SelectedValueChanged(sender As Object, e As EventArgs) Handles ListBox6.SelectedValueChanged
        If ListBox6.SelectedItem = "" Then

        Else
            AxWindowsMediaPlayer1.URL = ipsite & "/Musique/Jazz/" & ListBox6.SelectedItem & "/" & ListBox6.SelectedItem & ".mp3"
            PictureBox2.Show()
            PictureBox1.Hide()
        End If
    End Sub

    ''' <summary>
    ''' "Libre de droit" selection. The folder name keeps its spaces, e.g. ipsite &amp;
    ''' "/Musique/Libre de droit/Song/Song.mp3".
    ''' </summary>
    Private Sub ListBox7_SelectedValueChanged(sender As Object, e As EventArgs) Handles ListBox7.SelectedValueChanged
        If ListBox7.SelectedItem = "" Then

        Else
            AxWindowsMediaPlayer1.URL = ipsite & "/Musique/Libre de droit/" & ListBox7.SelectedItem & "/" & ListBox7.SelectedItem & ".mp3"
            PictureBox2.Show()
            PictureBox1.Hide()
        End If
    End Sub

    Private Sub OuvrirLesOptionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OuvrirLesOptionToolStripMenuItem.Click
        ' The options dialog is modal, so this form waits until it closes.
        Form76.ShowDialog()
    End Sub

    Private Sub ToutQuitterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToutQuitterToolStripMenuItem.Click
        ' Going through Me.Close runs Form25_Closing, so the update, chat and confirmation checks
        ' also apply to this menu item.
        Me.Close()
    End Sub

    Private Sub MinimiserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinimiserToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub MisEnLigneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MisEnLigneToolStripMenuItem.Click
        ' The publishing dialog opens modally. Its menu item is hidden in no-account mode, so it
        ' is only reachable with an account.
        Form30.ShowDialog()
    End Sub
    ''' <summary>
    ''' Public entry point of the catalog refresh. It empties all seven category lists, lists Autre
    ''' into ListBox1, and lets ftp2 to ftp7 fill the rest in turn. It is called from Load in
    ''' no-account mode, from ftpa and from ToolStripMenuItem1.
    ''' </summary>
    Public Sub ftp()
        ' Clearing all seven lists here, rather than in each link, is what lets ftp2 to ftp7
        ' simply append their names.
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        ListBox6.Items.Clear()
        ListBox7.Items.Clear()
        Dim requestDir As FtpWebRequest
        requestDir = FtpWebRequest.Create(ipserver & "/Musique/Autre/")



        requestDir.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
        requestDir.Method = WebRequestMethods.Ftp.ListDirectory

        Dim sReponse As New StreamReader(requestDir.GetResponse.GetResponseStream)

        'Cette ligne de code permet de récupérer la liste des dossier puis on utilise send reponse pour sortir la vraie reponse sous forme de string

        Dim ligne As String = sReponse.ReadLine
        Do While Not ligne Is Nothing
            ListBox1.Items.Add(ligne)
            ligne = sReponse.ReadLine
        Loop

        sReponse.Close()
        ' Label4 is the Autre notice, shown only when that folder lists no entries.
        If ListBox1.Items.Count = 0 Then
            Label4.Show()
        Else
            Label4.Hide()
        End If
        ftp2()
    End Sub
    ''' <summary>
    ''' Finds out whether the account has a remote "musique" folder, using the local musique
    ''' directory as a probe. Every entry in the account's remote folder becomes an empty local
    ''' folder, and the test is whether one named musique appeared. Afterwards ftpa lists the
    ''' folder, or creartdosmusique creates it first.
    ''' </summary>
    Sub vérifico()

        Dim requestDir As FtpWebRequest
        requestDir = FtpWebRequest.Create(ipserver & "/utilisateur/" & nomutilisateur & "/")
        requestDir.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
        requestDir.Method = WebRequestMethods.Ftp.ListDirectory

        Dim sReponse As New StreamReader(requestDir.GetResponse.GetResponseStream)

        'Cette ligne de code permet de récupérer la liste des dossier puis on utilise send reponse pour sortir la vraie reponse sous forme de string

        Dim NewFile As String = sReponse.ReadLine
        Do While Not NewFile Is Nothing
            ' musique must end with a path separator, because names are appended directly.
            ' Example: a listing of "musique" and "photos" creates musique & "musique" and musique
            ' & "photos".
            System.IO.Directory.CreateDirectory(musique & NewFile)
            NewFile = sReponse.ReadLine
        Loop

        sReponse.Close()
        ' Both branches then delete every subfolder of musique, not only those just created, using
        ' the non-recursive Directory.Delete. That call throws on a folder that is not empty, so
        ' musique must hold only empty folders here.
        If System.IO.Directory.Exists(musique & "/musique/") Then
            For Each d As String In System.IO.Directory.GetDirectories(musique)
                ' FileInfo is used only to take the last path segment of the full path that
                ' GetDirectories returns.
                Dim dossier As New System.IO.FileInfo(d)
                System.IO.Directory.Delete(musique & dossier.Name)
            Next
            ' The remote folder exists, so its contents are listed straight away.
            ftpa()
        Else
            For Each d As String In System.IO.Directory.GetDirectories(musique)
                Dim dossier As New System.IO.FileInfo(d)
                System.IO.Directory.Delete(musique & dossier.Name)
            Next
            ' The folder is missing remotely; creartdosmusique creates it and then continues with
            ' ftpa.
            creartdosmusique()

        End If

    End Sub
    ''' <summary>
    ''' Lists the account's uploads into ListBox8 (showing Label11 when there are none), then
    ''' refreshes the shared catalog through ftp(). As a result, Load, the refresh menu and the
    ''' delete command each update both areas.
    ''' </summary>
    Sub ftpa()
        ' ListBox8 is cleared here because ftp() clears only the seven category lists.
        ListBox8.Items.Clear()

        Dim requestDir1 As FtpWebRequest
        requestDir1 = FtpWebRequest.Create(ipserver & "/utilisateur/" & nomutilisateur & "/musique/")



        requestDir1.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
        requestDir1.Method = WebRequestMethods.Ftp.ListDirectory

        Dim sReponse1 As New StreamReader(requestDir1.GetResponse.GetResponseStream)

        'Cette ligne de code permet de récupérer la liste des dossier puis on utilise send reponse pour sortir la vraie reponse sous forme de string

        Dim ligne As String = sReponse1.ReadLine
        Do While Not ligne Is Nothing
            ListBox8.Items.Add(ligne)
            ligne = sReponse1.ReadLine
        Loop

        sReponse1.Close()
        If ListBox8.Items.Count = 0 Then
            Label11.Show()
        Else
            Label11.Hide()
        End If
        ftp()
    End Sub
    ''' <summary>
    ''' Creates the account's remote musique folder with MakeDirectory. The response stream and the
    ''' response are both closed before ftpa lists the new folder. Because ftpa and the whole ftp
    ''' chain run inside this Try, a failure anywhere in those listings also ends in the message
    ''' box, and the listing stops at that point.
    ''' </summary>
    Sub creartdosmusique()
        Try
            Dim requestDir As FtpWebRequest
            requestDir = FtpWebRequest.Create(ipserver & "/utilisateur/" & nomutilisateur & "/musique/")
            Dim Stream As Stream = Nothing
            requestDir.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
            requestDir.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim FTPResponse As FtpWebResponse = requestDir.GetResponse
            Stream = FTPResponse.GetResponseStream

            Stream.Close()
            FTPResponse.Close()

            ftpa()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ftp()
    End Sub

    Private Sub ActualiserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActualiserToolStripMenuItem.Click
        ftpa()
    End Sub
    ''' <summary>
    ''' Index counter for the delete loop. It starts at the number of files to remove, drops by one
    ''' after each deletion and is reset to 0 at the end.
    ''' </summary>
    Dim listb2ab As Integer = 0
    ''' <summary>
    ''' Deletes one of the user's uploads in order: the published files, their folder, the url.txt
    ''' pointer and finally the entry folder, then relists everything. There is no Try, so an FTP or
    ''' download error leaves the handler at that step with the earlier deletions already done.
    ''' </summary>
    Private Sub SupprimerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerToolStripMenuItem.Click
        ' Nothing selected means SelectedItem is Nothing, which equals "" here and triggers the
        ' warning.
        If ListBox8.SelectedItem = "" Then
            MsgBox("merci de selectionnez une musique", MsgBoxStyle.Exclamation)
        Else
            Dim réponse As MsgBoxResult = MsgBox("voulez vous vraiment supprimer: " & ListBox8.SelectedItem & "?", MsgBoxStyle.YesNo)
            If réponse = MsgBoxResult.Yes Then
                ' DownloadFile does not overwrite an existing file, so any leftover local url.txt
                ' is removed first.
                If System.IO.File.Exists(musique & "url.txt") Then System.IO.File.Delete(musique & "url.txt")
                ' The upload's url.txt, fetched over ipsite, holds on its first line the FTP
                ' address of the folder that stores the published files. That address must end
                ' with "/" because file names are appended to it directly.
                My.Computer.Network.DownloadFile(ipsite & "/utilisateur/" & nomutilisateur & "/musique/" & ListBox8.SelectedItem & "/url.txt", musique & "url.txt")
                Dim lines() As String
                lines = IO.File.ReadAllLines(musique & "url.txt")
                Dim chemin As String = lines(0)
                ' ListBox9 serves as a hidden buffer for the names in that folder.
                ListBox9.Items.Clear()
                Dim requestDir3 As FtpWebRequest = FtpWebRequest.Create(chemin)

                'lier le requestDirà la requête de liste sur le serveur personnalisé
                requestDir3.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
                requestDir3.Method = WebRequestMethods.Ftp.ListDirectory

                Dim sReponse3 As New StreamReader(requestDir3.GetResponse.GetResponseStream)

                'Cette ligne de code permet de récupérer la liste des dossier puis on utilise send reponse pour sortir la vraie reponse sous forme de string

                Dim ligne As String = sReponse3.ReadLine

                Do While Not ligne Is Nothing

                    ListBox9.Items.Add(ligne)

                    ligne = sReponse3.ReadLine

                Loop

                sReponse3.Close()
                listb2ab = ListBox9.Items.Count
                ' Trace with files a, b and c. The counter starts at 3 and index 0 (a) is
                ' selected. After a is deleted the counter is 2 and c is selected; after c it is 1
                ' and b is selected; after b it is 0 and index 0 is selected without another
                ' deletion. Every name is deleted exactly once, in the order a, c, b.
                If ListBox9.Items.Count > 0 Then ListBox9.SetSelected(0, True)
                For i As Integer = 1 To ListBox9.Items.Count

                    Dim requeteFtp As FtpWebRequest
                    ' Each pass deletes the currently selected name from chemin; the loop runs
                    ' once per listed entry.
                    requeteFtp = FtpWebRequest.Create(chemin & ListBox9.SelectedItem)
                    requeteFtp.Method = Net.WebRequestMethods.Ftp.DeleteFile
                    requeteFtp.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
                    Dim response As FtpWebResponse = requeteFtp.GetResponse
                    response.Close()

                    listb2ab -= 1
                    ListBox9.SetSelected(listb2ab, True)
                Next
                ' The folder is removed only after its files, because FTP RemoveDirectory expects
                ' an empty folder. For the same reason, url.txt is deleted before the entry folder
                ' that contains it.
                Dim request As FtpWebRequest

                request = FtpWebRequest.Create(chemin)
                request.Method = WebRequestMethods.Ftp.RemoveDirectory
                request.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
                Dim reponse As FtpWebResponse = request.GetResponse()
                reponse.Close()

                ' url.txt is removed over ipserver, although it was read over ipsite.
                Dim requestFile As FtpWebRequest = CType(FtpWebRequest.Create(ipserver & "/utilisateur/" & nomutilisateur & "/musique/" & ListBox8.SelectedItem & "/url.txt"), FtpWebRequest)
                requestFile.Method = WebRequestMethods.Ftp.DeleteFile
                requestFile.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
                Dim responseFile As FtpWebResponse = requestFile.GetResponse()
                responseFile.Close()

                Dim request1 As FtpWebRequest = CType(FtpWebRequest.Create(ipserver & "/utilisateur/" & nomutilisateur & "/musique/" & ListBox8.SelectedItem & "/"), FtpWebRequest)

                request1.Method = WebRequestMethods.Ftp.RemoveDirectory
                request1.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
                Dim reponse1 As FtpWebResponse = request1.GetResponse()
                reponse1.Close()
                ' Local cleanup: the temporary url.txt, the scratch list and the counter are reset
                ' so the next deletion starts fresh.
                System.IO.File.Delete(musique & "url.txt")
                ListBox9.Items.Clear()
                listb2ab = 0
                ' ListBox8.SelectedItem still holds the deleted name, because the list is only
                ' refreshed by the ftpa call that follows.
                MsgBox("La musique: " & ListBox8.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)
                ' ftpa relists the uploads and the catalog, so the deleted entry disappears from
                ' both.
                ftpa()
            Else
                ' Answering No deletes nothing and only reports that the action was cancelled.
                MsgBox("acction annulez", MsgBoxStyle.Information)

            End If
        End If
    End Sub
End Class
