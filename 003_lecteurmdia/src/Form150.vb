Imports File = System.IO.File
Imports System.Net
Imports System.IO
Public Class Form150
    ''' <summary>
    ''' Read when the form instance is constructed, not on each Load. The first line of this account
    ''' file is the account name; the fields below keep it for the whole life of the instance.
    ''' </summary>
    Public lines1() As String = IO.File.ReadAllLines(variable.compteco)
    ''' <summary>
    ''' nomid is captured once, at construction. Timer6, Timer7 and closecompte build server paths
    ''' from it, while the other methods re-read the account file each time they run.
    ''' </summary>
    Public nomid As Object = lines1(0)
    ''' <summary>
    ''' Set to 1 while a download started from ListBox1 is running and back to 0 in its completion
    ''' handler. The Closing handler refuses to close while it is 1.
    ''' </summary>
    Public dl As Integer = 0
    ''' <summary>
    ''' Set to 1 while an upload from Button1 is running. It is reset in the upload completion
    ''' handler on both success and failure, and it blocks closing like dl.
    ''' </summary>
    Public up As Integer = 0
    ''FONCTION FORM LOAD

    Private Sub Form150_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The player control is never shown. Playback is driven through PictureBox2/3/4, the track
        ' bar and the two time labels.
        AxWindowsMediaPlayer1.Hide()
        'modif theme
        Dim objReader2() As String = IO.File.ReadAllLines(variable.théme)
        ' The first line of the theme file selects the dark palette when it equals 2; any other
        ' value keeps the designer colors. The file must contain at least one line, or the index
        ' raises an exception.
        If objReader2(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.ForeColor = Color.White
            ListBox2.BackColor = Color.FromArgb(64, 64, 64)
            ListBox2.ForeColor = Color.White
            ListBox3.BackColor = Color.FromArgb(64, 64, 64)
            ListBox3.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            ContextMenuStrip1.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip1.ForeColor = Color.White
            ContextMenuStrip2.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip2.ForeColor = Color.White
            ContextMenuStrip3.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip3.ForeColor = Color.White
        End If
        'si compte :
        Dim objReader3() As String = IO.File.ReadAllLines(variable.comtpeco2)
        ' A first line of 1 means a media-reader account is signed in. comptelect then fills all
        ' three lists and ends in load2; without an account only the local list and the server
        ' listing are filled.
        If objReader3(0) = 1 Then
            comptelect()
            Form21.TopMost = False
        Else
            ' Without an account the third tab is removed, and the playback and progress controls
            ' start hidden until a dictation is played or transferred.
            TabControl1.TabPages.Remove(TabPage3)
            Form21.TopMost = False
            Label3.Hide()
            ProgressBar1.Hide()
            PictureBox4.Hide()
            PictureBox3.Hide()
            PictureBox2.Hide()
            GunaMetroTrackBar1.Hide()
            Label1.Hide()
            Label2.Hide()
            ' Only bare file names go into ListBox2. The play and delete handlers rebuild the full
            ' path by joining variable.discté with the selected name.
            Dim filesPath() = IO.Directory.GetFiles(variable.discté)
            For Each filePath In filesPath
                Dim fi As IO.FileInfo = New IO.FileInfo(filePath)
                ListBox2.Items.Add(fi.Name)
            Next
            ' If the server listing fails, ftp starts Timer3, which keeps retrying until ListBox1
            ' is filled.
            ftp()
        End If

    End Sub

    Private Sub Form150_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Closing is cancelled while a transfer flag is set, so the transfer is not cut off
        ' mid-way. The flags are cleared only by the completion handlers.
        If dl = 1 Then
            e.Cancel = True
            MsgBox("merci de pantienter le téléchargement de :" & ListBox1.SelectedItem & " est en cours", MsgBoxStyle.Critical)
        ElseIf up = 1 Then
            e.Cancel = True
            MsgBox("merci de pantienter la mis en ligne de :" & OpenFileDialog1.SafeFileName & " est en cours", MsgBoxStyle.Critical)
        Else
            Dim objReader3() As String = IO.File.ReadAllLines(variable.comtpeco2)
            ' With an account, closelectvompte also synchronises the user's records with the
            ' server. Otherwise it only stops playback and empties the lists.
            If objReader3(0) = 1 Then
                closelectvompte()
            Else
                PictureBox3.Hide()
                PictureBox2.Hide()
                GunaMetroTrackBar1.Hide()
                Label1.Hide()
                Label2.Hide()
                AxWindowsMediaPlayer1.Ctlcontrols.stop()
                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lists the server dictation folder with an FTP ListDirectory request and adds each returned
    ''' line as a name to ListBox1. The list is cleared first, so repeated calls from Timer8, the
    ''' refresh menu or the upload handler do not add duplicates. Any exception is swallowed and
    ''' Timer3 takes over the retry.
    ''' </summary>
    Sub ftp()
        Try
            ListBox1.Items.Clear()
            Dim request As FtpWebRequest = DirectCast(WebRequest.Create(variable.ipserver & "/Dicté/"), FtpWebRequest)

            request.Credentials = New NetworkCredential("ftpuser", variable.passftp)
            request.Method = WebRequestMethods.Ftp.ListDirectory
            ' GetResponse blocks the UI thread until the server answers or the request fails.
            Dim reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())

            Dim filename As String = reader.ReadLine()


            Do While filename IsNot Nothing

                ListBox1.Items.Add(filename)

                filename = reader.ReadLine()
            Loop
            reader.Close()
        Catch ex As Exception
            Timer3.Start()
        End Try
    End Sub

    Private Sub TéléchargeLaDictéToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TéléchargeLaDictéToolStripMenuItem.Click
        ' With nothing selected, SelectedItem is Nothing, and VB treats Nothing as equal to "" in
        ' this comparison. So the test catches both no selection and an empty entry.
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectioné une dicté", MsgBoxStyle.Exclamation)
        Else
            ' The periodic refresh is paused because ftp clears ListBox1. That would drop the
            ' selection the completion handler still reads for its messages.
            Timer8.Stop()
            dl = 1

            AxWindowsMediaPlayer1.Ctlcontrols.stop()
            ' Each download gets a new WebClient. Because the field is declared WithEvents,
            ' assigning it attaches the Handles clauses for progress and completion to this
            ' instance.
            téléchargerfr = New WebClient()
            ' The returned task is not awaited, so the download continues in the background and
            ' reports back only through the WebClient events. The file is fetched from the
            ' variable.ipsite base and saved under the same name in the local dictation folder.
            téléchargerfr.DownloadFileTaskAsync(New Uri(variable.ipsite & "/" & "Dicté/" & ListBox1.SelectedItem), variable.discté & "/" & ListBox1.SelectedItem)
            ProgressBar1.Show()
            Label3.Show()

        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the local lists in two passes. The first removes every local file name from
    ''' ListBox2 and Form21's combo, and the second adds them all back, so existing names are not
    ''' doubled and the new file appears. Example: folder holds a.mp3 and b.mp3 and ListBox2 holds
    ''' a.mp3; pass one removes a.mp3, and pass two adds a.mp3 and b.mp3.
    ''' </summary>
    Private Sub téléchargerfr_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles téléchargerfr.DownloadFileCompleted
        For Each filePath In IO.Directory.GetFiles(variable.discté)
            Dim fi As IO.FileInfo = New IO.FileInfo(filePath)
            Form21.ComboBox1.Items.Remove(fi.Name)
            ListBox2.Items.Remove(fi.Name)
        Next
        For Each filePat In IO.Directory.GetFiles(variable.discté)
            Dim fi As IO.FileInfo = New IO.FileInfo(filePat)
            Form21.ComboBox1.Items.Add(fi.Name)
            ListBox2.Items.Add(fi.Name)
        Next
        ' dl is cleared before the message box, so the form can be closed again while the message
        ' is still showing.
        dl = 0
        Timer8.Start()
        ' The lists are rebuilt before this check, so whatever file the download left on disk is
        ' listed whether it succeeded or not.
        If e.Error Is Nothing Then
            MsgBox("la Dicté: " & ListBox1.SelectedItem & " a bien êtê télécharger", MsgBoxStyle.Information)
        Else
            MsgBox("le téléchargement de la Dicté: " & ListBox1.SelectedItem & " a échoué", MsgBoxStyle.Critical)
        End If
        ProgressBar1.Hide()
        ProgressBar1.Value = 0
        Label3.Hide()
        Label3.Text = ""
    End Sub
    'on rajoute une dicté
    Dim WithEvents téléchargerfr As WebClient
    ''' <summary>
    ''' Upload client; like téléchargerfr, it is replaced for each upload and its events are bound
    ''' through Handles.
    ''' </summary>
    Dim WithEvents téléchargerfr2 As WebClient
    ''' <summary>
    ''' Uploads are allowed only when the account flag is 1. Everyone else gets an information
    ''' message instead.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim objReader3() As String = IO.File.ReadAllLines(variable.comtpeco2)
        If objReader3(0) = 1 Then
            Form21.TopMost = False
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                ' The current server names are written to a temporary file and loaded into
                ' TextBox1. The temporary file is then deleted in both branches below.
                Dim sw As New StreamWriter(variable.dictétemp)

                For Each item As Object In ListBox1.Items
                    sw.WriteLine(item)
                Next

                sw.Close()
                TextBox1.Text = System.IO.File.ReadAllText(variable.dictétemp)

                ' The check compares only the chosen file's name with the server listing.
                ' Items.Contains uses string equality, so a name differing only in letter case
                ' does not count as a duplicate.
                If ListBox1.Items.Contains(OpenFileDialog1.SafeFileName) Then
                    File.Delete(variable.dictétemp)
                    MsgBox("la dicté: " & OpenFileDialog1.SafeFileName & " est déja en ligne, merci de renomer vôtre fichier", MsgBoxStyle.Exclamation)
                Else
                    File.Delete(variable.dictétemp)
                    ProgressBar1.Show()
                    Label3.Show()

                    ' ListBox1 is emptied here; ftp refills it in the completion handler.
                    ListBox1.Items.Clear()
                    Try
                        Timer8.Stop()
                        up = 1
                        téléchargerfr2 = New WebClient()
                        ' Only exceptions raised while starting the upload reach this Catch, and
                        ' they hand the same dialog file to Timer5 for a retry. Errors during the
                        ' transfer arrive in UploadFileCompleted instead.
                        téléchargerfr2.UploadFileTaskAsync(variable.ipserver & "/Dicté/" & OpenFileDialog1.SafeFileName, OpenFileDialog1.FileName)

                    Catch ex As Exception
                        Timer5.Start()
                    End Try
                End If

            End If
        Else
            MsgBox("vous devez être connecter avec un compte lecteur média", MsgBoxStyle.Information)
        End If


    End Sub
    ''' <summary>
    ''' The progress controls are reset first because both outcomes need them hidden. On error the
    ''' handler resumes refreshing, reloads the listing and exits without writing a record.
    ''' </summary>
    Private Sub téléchargerfr2_UploadFileCompleted(sender As Object, e As UploadFileCompletedEventArgs) Handles téléchargerfr2.UploadFileCompleted
        Label3.Hide()
        ProgressBar1.Hide()
        Label3.Text = ""
        ProgressBar1.Value = 0
        If e.Error IsNot Nothing Then
            up = 0
            Timer8.Start()
            MsgBox("la mise en ligne de la dicté: " & OpenFileDialog1.SafeFileName & " a échoué", MsgBoxStyle.Critical)
            ftp()
            Exit Sub
        End If


        ' On success a record named after the file plus ".txt" is written to the local
        ' online-records folder. Its first line holds the full server URL. Example: uploading
        ' x.mp3 creates x.mp3.txt containing the server base, then "/Dicté/x.mp3".
        ' SupprimerLaDictéDuStore reads this line to know what to delete, and closecompte copies
        ' these records to the user's server folder.
        Dim sw As New StreamWriter(variable.dictéenligne & "/" & OpenFileDialog1.SafeFileName & ".txt")


        sw.WriteLine(variable.ipserver & "/Dicté/" & OpenFileDialog1.SafeFileName)

        sw.Close()
        ' ListBox3 shows record file names, so its entries end in ".txt" rather than the dictation
        ' name itself.
        ListBox3.Items.Clear()
        For Each filecomptelect In IO.Directory.GetFiles(variable.dictéenligne)
            Dim fi As IO.FileInfo = New IO.FileInfo(filecomptelect)
            ListBox3.Items.Add(fi.Name)
        Next
        ' up is cleared only after the record is written, so closing stays blocked until the
        ' bookkeeping is done.
        up = 0
        Timer8.Start()
        MsgBox("la dicté: " & OpenFileDialog1.SafeFileName & " a bien êtê mis en ligne", MsgBoxStyle.Information)
        ftp()

    End Sub
    ''' <summary>
    ''' Plays a server dictation by handing its URL straight to the player, without downloading it
    ''' first.
    ''' </summary>
    Private Sub LireLaDisctéSelectionéToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LireLaDisctéSelectionéToolStripMenuItem.Click
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectioné une dicté", MsgBoxStyle.Exclamation)
        Else
            PictureBox4.Show()
            PictureBox3.Show()
            ' The pause button is shown because assigning URL starts playback under the player's
            ' default autoStart setting.
            PictureBox2.Hide()
            GunaMetroTrackBar1.Show()
            Label1.Show()
            Label2.Show()

            AxWindowsMediaPlayer1.URL = variable.ipserver & "/dicté/" & ListBox1.SelectedItem
            Timer1.Start()
        End If
    End Sub

    ''' <summary>
    ''' Play and pause swap visibility, so only the button for the opposite action is ever visible.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        PictureBox3.Show()
        PictureBox2.Hide()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        PictureBox3.Hide()
        PictureBox2.Show()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Timer1 is not stopped anywhere in this class, so after the first playback it keeps
        ' polling the player.
        Label2.Text = AxWindowsMediaPlayer1.currentMedia.durationString
        Label1.Text = AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString

        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Or AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            ' The maximum is the duration plus one second, converted to Integer. The +1 keeps the
            ' rounded position within range. Example: duration 83.6 s gives a maximum of 85, and a
            ' position of 83.9 s becomes 84.
            GunaMetroTrackBar1.Maximum = AxWindowsMediaPlayer1.currentMedia.duration + 1

            GunaMetroTrackBar1.Value = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
        Else

            ' Any other state, such as stopped, buffering or ended, parks the track bar at 0.
            GunaMetroTrackBar1.Value = 0

        End If
    End Sub

    Private Sub AxWindowsMediaPlayer1_PlayStateChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWindowsMediaPlayer1.PlayStateChange
        ' Both "ended" and "stopped" hide every playback control. The stop button relies on this
        ' event instead of hiding the controls itself.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsMediaEnded Or AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsStopped Then
            PictureBox4.Hide()
            PictureBox3.Hide()
            PictureBox2.Hide()
            GunaMetroTrackBar1.Hide()
            Label1.Hide()
            Label2.Hide()
        End If
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' Stopping the player raises PlayStateChange, which hides the controls.
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
    End Sub

    ''' <summary>
    ''' ProgressPercentage runs from 0 to 100, which matches the progress bar's range.
    ''' </summary>
    Private Sub téléchargerfr_DownloadProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs) Handles téléchargerfr.DownloadProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
        Label3.Text = e.ProgressPercentage & "%"
    End Sub

    ''' <summary>
    ''' Local playback builds the path by appending the name directly to variable.discté, so that
    ''' value has to end with a path separator.
    ''' </summary>
    Private Sub LireLaDictéSelectionéToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LireLaDictéSelectionéToolStripMenuItem.Click
        If ListBox2.SelectedItem = "" Then
            MsgBox("merci de selectioné une dicté", MsgBoxStyle.Exclamation)
        Else
            PictureBox4.Show()
            PictureBox3.Show()
            PictureBox2.Hide()
            GunaMetroTrackBar1.Show()
            Label1.Show()
            Label2.Show()

            AxWindowsMediaPlayer1.URL = variable.discté & ListBox2.SelectedItem
            Timer1.Start()
        End If
    End Sub

    ''' <summary>
    ''' The order matters here. The message and Form21's combo both read ListBox2.SelectedItem, and
    ''' removing the item from ListBox2 clears that selection, so that removal comes last.
    ''' </summary>
    Private Sub SupprimerLaDictéSelectionéToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerLaDictéSelectionéToolStripMenuItem.Click
        If ListBox2.SelectedItem = "" Then
            MsgBox("merci selectioné une dicté", MsgBoxStyle.Exclamation)
        Else
            File.Delete(variable.discté & ListBox2.SelectedItem)

            MsgBox("la dicté: " & ListBox2.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)
            Form21.ComboBox1.Items.Remove(ListBox2.SelectedItem)

            ListBox2.Items.Remove(ListBox2.SelectedItem)


        End If
    End Sub

    ''' <summary>
    ''' Reads the server URL stored in the selected record and sends an FTP DeleteFile for it.
    ''' Exceptions from the request are not caught here. In that case the record file is kept,
    ''' because it is deleted only after the server answers.
    ''' </summary>
    Private Sub SupprimerLaDictéDuStoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerLaDictéDuStoreToolStripMenuItem.Click
        If ListBox3.SelectedItem = "" Then
            MsgBox("merci de selectioné une dicté", MsgBoxStyle.Exclamation)
        Else
            Dim strArr() As String = File.ReadAllLines(variable.dictéenligne & "/" & ListBox3.SelectedItem)
            Dim request As FtpWebRequest = DirectCast(FtpWebRequest.Create(strArr(0)), FtpWebRequest)
            request.Method = WebRequestMethods.Ftp.DeleteFile
            request.Credentials = New NetworkCredential("ftpuser", variable.passftp)

            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            response.Close()
            File.Delete(variable.dictéenligne & "/" & ListBox3.SelectedItem)
            ftp()
            ' The selection is read for the message before ListBox3 is cleared and rebuilt below.
            MsgBox("la Dicté: " & ListBox3.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)

            ListBox3.Items.Clear()
            For Each filecomptelect In IO.Directory.GetFiles(variable.dictéenligne)
                Dim fi As IO.FileInfo = New IO.FileInfo(filecomptelect)
                ListBox3.Items.Add(fi.Name)
            Next

        End If
    End Sub
    ''' <summary>
    ''' Sets the title from the account name and downloads the user's photo.png from the server. A
    ''' zero-length download counts as missing: it is deleted and Timer2 retries. Any exception also
    ''' starts Timer2. The server list is loaded only once a photo is shown.
    ''' </summary>
    Sub load2()
        Dim lines() As String = IO.File.ReadAllLines(variable.compteco)
        Dim nom As String = lines(0)
        Me.Text = "Dicté store" & " - " & nom
        'pseudo
        Try

            My.Computer.Network.DownloadFile(variable.ipserver & "/utilisateur/" & nom & "/photo.png", variable.compte & "photo.png")
            Dim info As New IO.FileInfo(variable.compte & "photo.png")
            ' CInt on the length means a file larger than Integer.MaxValue bytes would throw, and
            ' that too falls into the retry.
            Dim longueur = CInt(info.Length)
            If longueur = 0 Then
                File.Delete(variable.compte & "photo.png")
                Timer2.Start()
            Else
                PictureBox1.Image = Image.FromFile(variable.compte & "\photo.png")
                PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                ftp()
            End If
        Catch ex As Exception
            Timer2.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Repeats load2's photo download. The timer stops itself first so only one attempt runs per
    ''' tick, then restarts on an empty file or an exception. It therefore keeps trying at its
    ''' interval until a photo arrives.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Dim lines() As String = IO.File.ReadAllLines(variable.compteco)
        Dim nom As String = lines(0)
        Timer2.Stop()
        Try

            My.Computer.Network.DownloadFile(variable.ipserver & "/utilisateur/" & nom & "/photo.png", variable.compte & "photo.png")
            Dim info As New IO.FileInfo(variable.compte & "photo.png")
            Dim longueur = CInt(info.Length)
            If longueur = 0 Then
                File.Delete(variable.compte & "photo.png")
                Timer2.Start()
            Else
                PictureBox1.Image = Image.FromFile(variable.compte & "photo.png")
                ftp()
            End If
        Catch ex As Exception
            Timer2.Start()
        End Try

    End Sub

    ''' <summary>
    ''' Repeats the listing from ftp. Because its Catch restarts Timer3, failures are retried at the
    ''' timer's interval until the listing succeeds.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        Try
            ListBox1.Items.Clear()
            Dim request As FtpWebRequest = DirectCast(WebRequest.Create(variable.ipserver & "/Dicté/"), FtpWebRequest)

            request.Credentials = New NetworkCredential("ftpuser", variable.passftp)
            request.Method = WebRequestMethods.Ftp.ListDirectory
            Dim reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())

            Dim filename As String = reader.ReadLine()


            Do While filename IsNot Nothing

                ListBox1.Items.Add(filename)

                filename = reader.ReadLine()
            Loop
            reader.Close()
        Catch ex As Exception
            Timer3.Start()
        End Try

    End Sub
    ''' <summary>
    ''' Upload progress drives the same bar and label that downloads use.
    ''' </summary>
    Private Sub téléchargerfr2_UploadProgressChanged(sender As Object, e As UploadProgressChangedEventArgs) Handles téléchargerfr2.UploadProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
        Label3.Text = e.ProgressPercentage & "%"
    End Sub
    ''' <summary>
    ''' Retry for closecompte's uploads. It takes the account name from the file instead of nomid.
    ''' An exception restarts the timer, and the next tick uploads every record again from the first
    ''' one.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Dim lines() As String = IO.File.ReadAllLines(variable.compteco)
        Dim nom As String = lines(0)
        Timer4.Stop()
        Try


            For Each filecomptelect In IO.Directory.GetFiles(variable.dictéenligne)
                Dim fi As IO.FileInfo = New IO.FileInfo(filecomptelect)

                My.Computer.Network.UploadFile(fi.FullName, variable.ipserver & "/utilisateur/" & nom & "/Dictée/" & fi.Name)


            Next

            closescomtpefini()
        Catch ex As Exception
            Timer4.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Retries starting the upload with the file still held by OpenFileDialog1. It restarts itself
    ''' until the start succeeds.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Timer5.Stop()
        Try

            téléchargerfr2 = New WebClient()
            téléchargerfr2.UploadFileTaskAsync(variable.ipserver & "/Dicté/" & OpenFileDialog1.SafeFileName, OpenFileDialog1.FileName)

        Catch ex As Exception
            Timer5.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the report form modally, and only when a server dictation is selected.
    ''' </summary>
    Private Sub SignalerLaDictéSelectionéToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles SignalerLaDictéSelectionéToolStripMenuItem.Click
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectione un dicté", MsgBoxStyle.Exclamation)
        Else
            Form151.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Makes sure the local records folder exists, then downloads every file listed in the user's
    ''' server Dictée folder into it so ListBox3 mirrors the server. There is no Try here, so a
    ''' network failure propagates to the Load handler before the local list or load2 is reached.
    ''' </summary>
    Sub comptelect()
        Dim lines() As String = IO.File.ReadAllLines(variable.compteco)
        Dim nom As String = lines(0)

        If IO.Directory.Exists(variable.dictéenligne) Then
        Else
            IO.Directory.CreateDirectory(variable.dictéenligne)

        End If

        ListBox3.Items.Clear()
        Dim request As FtpWebRequest = DirectCast(WebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/" & nom & "/" & "Dictée" & "/"), FtpWebRequest)

        request.Credentials = New NetworkCredential("ftpuser", variable.passftp)
        request.Method = WebRequestMethods.Ftp.ListDirectory
        Dim reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())

        Dim filename As String = reader.ReadLine()


        Do While filename IsNot Nothing
            ' Records are fetched from the variable.ipsite base, while the listing above went
            ' through variable.ipserver.
            My.Computer.Network.DownloadFile(variable.ipsite & "/utilisateur/" & nom & "/Dictée/" & filename, variable.dictéenligne & "/" & filename)

            filename = reader.ReadLine()
        Loop
        reader.Close()
        For Each filecomptelect In IO.Directory.GetFiles(variable.dictéenligne)
            Dim fi As IO.FileInfo = New IO.FileInfo(filecomptelect)
            ListBox3.Items.Add(fi.Name)
        Next

        Label3.Hide()
        ProgressBar1.Hide()
        PictureBox4.Hide()
        PictureBox3.Hide()
        PictureBox2.Hide()
        GunaMetroTrackBar1.Hide()
        Label1.Hide()
        Label2.Hide()

        Dim filesPath() = IO.Directory.GetFiles(variable.discté)
        For Each filePath In filesPath
            Dim fi As IO.FileInfo = New IO.FileInfo(filePath)
            ListBox2.Items.Add(fi.Name)
        Next
        Form21.TopMost = False
        ' load2 runs last; it loads the photo and then fills ListBox1 through ftp.
        load2()
    End Sub
    ''' <summary>
    ''' Stops playback and clears the lists. It then releases and deletes the cached photo and
    ''' synchronises the user's server Dictée folder with the local records. The path is chosen by
    ''' whether ListBox3 holds any records.
    ''' </summary>
    Sub closelectvompte()
        Dim lines() As String = IO.File.ReadAllLines(variable.compteco)
        Dim nom As String = lines(0)
        PictureBox3.Hide()
        PictureBox2.Hide()
        GunaMetroTrackBar1.Hide()
        Label1.Hide()
        Label2.Hide()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ' Image.FromFile keeps photo.png locked until the image is disposed, so disposing it must
        ' come before File.Delete below.
        If PictureBox1.Image IsNot Nothing Then
            PictureBox1.Image.Dispose()
            PictureBox1.Image = Nothing
        End If

        Form21.TopMost = True
        File.Delete(variable.compte & "photo.png")
        ' Example: with three records in ListBox3 the Else branch runs. Every server file is
        ' deleted, then closecompte uploads the three local records back. With zero records, the
        ' server folder and local folder are only emptied.
        If ListBox3.Items.Count = 0 Then
            Try
                Dim request As FtpWebRequest = DirectCast(FtpWebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/" & nom & "/" & "Dictée" & "/"), FtpWebRequest)

                request.Credentials = New NetworkCredential("ftpuser", variable.passftp)
                request.Method = WebRequestMethods.Ftp.ListDirectory
                Dim reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())

                Dim filename As String = reader.ReadLine()
                Do While filename IsNot Nothing
                    ' Each name from the listing is deleted with its own FTP request while the
                    ' listing stream is still being read.
                    Dim request1 As FtpWebRequest = DirectCast(FtpWebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/" & nom & "/" & "Dictée" & "/" & filename), FtpWebRequest)
                    request1.Method = WebRequestMethods.Ftp.DeleteFile
                    request1.Credentials = New NetworkCredential("ftpuser", variable.passftp)
                    Dim response As FtpWebResponse = DirectCast(request1.GetResponse(), FtpWebResponse)
                    response.Close()
                    filename = reader.ReadLine()
                Loop
                reader.Close()
                For Each filecomptelect In IO.Directory.GetFiles(variable.dictéenligne)
                    Dim fi As IO.FileInfo = New IO.FileInfo(filecomptelect)
                    File.Delete(variable.dictéenligne & fi.Name)
                Next
            Catch ex As Exception
                ' Any failure in the empty case restarts the whole cleanup from Timer6.
                Timer6.Start()
            End Try
        Else
            Try
                Dim requestdel As FtpWebRequest = DirectCast(FtpWebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/" & nom & "/" & "Dictée" & "/"), FtpWebRequest)

                requestdel.Credentials = New NetworkCredential("ftpuser", variable.passftp)
                requestdel.Method = WebRequestMethods.Ftp.ListDirectory
                Dim readerdel As StreamReader = New StreamReader(requestdel.GetResponse().GetResponseStream())

                Dim filenamedel As String = readerdel.ReadLine()
                Do While filenamedel IsNot Nothing
                    Dim request1 As FtpWebRequest = DirectCast(FtpWebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/" & nom & "/" & "Dictée" & "/" & filenamedel), FtpWebRequest)
                    request1.Method = WebRequestMethods.Ftp.DeleteFile
                    request1.Credentials = New NetworkCredential("ftpuser", variable.passftp)
                    Dim response As FtpWebResponse = DirectCast(request1.GetResponse(), FtpWebResponse)
                    response.Close()
                    filenamedel = readerdel.ReadLine()
                Loop
                readerdel.Close()
                closecompte()
            Catch ex As Exception
                Timer7.Start()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Retries the empty-case cleanup using nomid. Each attempt lists the folder again, so files
    ''' already deleted are simply no longer listed.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        Timer6.Stop()
        Try

            'tout suprimmer
            Dim request As FtpWebRequest = DirectCast(FtpWebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/" & nomid & "/" & "Dictée" & "/"), FtpWebRequest)

            request.Credentials = New NetworkCredential("ftpuser", variable.passftp)
            request.Method = WebRequestMethods.Ftp.ListDirectory
            Dim reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())

            Dim filename As String = reader.ReadLine()
            Do While filename IsNot Nothing

                Dim request1 As FtpWebRequest = DirectCast(FtpWebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/" & nomid & "/" & "Dictée" & "/" & filename), FtpWebRequest)
                request1.Method = WebRequestMethods.Ftp.DeleteFile
                request1.Credentials = New NetworkCredential("ftpuser", variable.passftp)

                Dim response As FtpWebResponse = DirectCast(request1.GetResponse(), FtpWebResponse)
                response.Close()
                filename = reader.ReadLine()

            Loop
            reader.Close()
            For Each filecomptelect In IO.Directory.GetFiles(variable.dictéenligne)
                Dim fi As IO.FileInfo = New IO.FileInfo(filecomptelect)

                File.Delete(variable.dictéenligne & fi.Name)


            Next

        Catch ex As Exception
            Timer6.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Retries the non-empty case: empties the server folder again, then re-uploads through
    ''' closecompte.
    ''' </summary>
    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        Timer7.Stop()
        Try

            'tout suprimmer
            Dim request As FtpWebRequest = DirectCast(FtpWebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/" & nomid & "/" & "Dictée" & "/"), FtpWebRequest)

            request.Credentials = New NetworkCredential("ftpuser", variable.passftp)
            request.Method = WebRequestMethods.Ftp.ListDirectory
            Dim reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())

            Dim filename As String = reader.ReadLine()
            Do While filename IsNot Nothing

                Dim request1 As FtpWebRequest = DirectCast(FtpWebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/" & nomid & "/" & "Dictée" & "/" & filename), FtpWebRequest)
                request1.Method = WebRequestMethods.Ftp.DeleteFile
                request1.Credentials = New NetworkCredential("ftpuser", variable.passftp)

                Dim response As FtpWebResponse = DirectCast(request1.GetResponse(), FtpWebResponse)
                response.Close()
                filename = reader.ReadLine()
            Loop
            reader.Close()
            closecompte()

        Catch ex As Exception
            Timer7.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Uploads every local record to the user's server Dictée folder under its own name. Only after
    ''' all uploads succeed does closescomtpefini remove the local copies. Any failure hands the
    ''' whole upload to Timer4.
    ''' </summary>
    Sub closecompte()


        Try


            For Each filecomptelect In IO.Directory.GetFiles(variable.dictéenligne)
                Dim fi As IO.FileInfo = New IO.FileInfo(filecomptelect)

                My.Computer.Network.UploadFile(fi.FullName, variable.ipserver & "/utilisateur/" & nomid & "/Dictée/" & fi.Name)


            Next
            closescomtpefini()
        Catch ex As Exception
            Timer4.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every local record, rebuilding each path from the folder value and the file name.
    ''' </summary>
    Sub closescomtpefini()
        For Each filecomptelect In IO.Directory.GetFiles(variable.dictéenligne)
            Dim fi As IO.FileInfo = New IO.FileInfo(filecomptelect)

            File.Delete(variable.dictéenligne & fi.Name)


        Next
    End Sub
    ''' <summary>
    ''' Manual refresh of the server list.
    ''' </summary>
    Private Sub AcctualiserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AcctualiserToolStripMenuItem.Click
        ftp()
    End Sub

    ''' <summary>
    ''' Periodic refresh of ListBox1. It is stopped while a transfer runs and restarted by the
    ''' completion handlers.
    ''' </summary>
    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        ftp()
    End Sub
End Class
