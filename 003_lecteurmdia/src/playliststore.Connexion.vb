' Installs downloaded playlists, connects the user's store account and deletes playlists from that
' account, with Timer ticks repeating any network step that throws. After téléchargerfr finishes a
' download, BackgroundWorker1 extracts the zip off the UI thread, and its completion handler
' restores the controls and relists the local playlist folders. co loads the user name and photo,
' co2 checks the user's remote folder for a playlist directory, addplaylistcompte creates it when
' absent, and ftpcompte fills ListBox8 and calls ftp. Deletion runs delplaylist, delplaylist3
' (file URL from info3.txt), delplaylist5 (file URL from info4.txt), then delplaylist6. The
' handlers share utilisateurnom, listselected and dl.
Imports System.IO
Imports System.Net
Imports GoogleCast
Imports System.IO.Compression
Imports System.ComponentModel

Partial Public Class playliststore
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ListBox7 As ListBox
    Friend WithEvents Timer7 As Timer
    Friend WithEvents Timer8 As Timer
    Friend WithEvents ListBox8 As ListBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Timer9 As Timer

    ''' <summary>
    ''' User name taken from the first line of the compteco file by co; it builds the FTP paths in
    ''' co2, ftpcompte and addplaylistcompte and the window title.
    ''' </summary>
    Dim utilisateurnom As String
    ''' <summary>
    ''' Filled by delplaylist and Timer12_Tick with the text of the playlist's cheminplaylist.txt.
    ''' </summary>
    Dim delplaylistnom As String

    ''' <summary>
    ''' The download is finished here, but extraction reports no progress, so the bar switches to
    ''' Marquee until RunWorkerCompleted resets it. RunWorkerAsync throws if the worker is still
    ''' busy from an earlier install.
    ''' </summary>
    Private Sub téléchargerfr_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles téléchargerfr.DownloadFileCompleted
        Me.Text = "playliste store - installation de " + listselected
        ProgressBar1.Value = 0
        ProgressBar1.Style = ProgressBarStyle.Marquee
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Extracts dosplaylist\<listselected>.zip into a folder named after the playlist.
        ' ExtractToDirectory throws when a target file already exists, and that exception reaches
        ' RunWorkerCompleted as e.Error instead of crashing the worker.
        ZipFile.ExtractToDirectory(dosplaylist & "\" & listselected + ".zip", dosplaylist + "\" + listselected)

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim infos() As String
        ' The first line of comtpeco2 is compared numerically with 0, so "0" gives the plain title
        ' and any other number adds the user name. A non-numeric line throws on the conversion.
        infos = File.ReadAllLines(comtpeco2)
        If (infos(0)) = 0 Then
            Me.Text = "playliste store"
        Else

            Me.Text = "playliste store - " + utilisateurnom
        End If


        ' Clearing dl lets playliststore_Closing allow the form to close again.
        dl = 0
        ProgressBar1.Style = ProgressBarStyle.Blocks
        ProgressBar1.Value = 100
        ' The archive is removed only after a successful extraction, so after a failure the zip is
        ' kept.
        If e.Error Is Nothing Then File.Delete(dosplaylist + listselected + ".zip")
        Button1.Enabled = True
        ListBox1.Enabled = True
        ListBox2.Enabled = True
        ListBox3.Enabled = True
        ListBox4.Enabled = True
        ListBox5.Enabled = True
        ListBox6.Enabled = True
        ' The list is cleared first and rebuilt from the subfolder names of dosplaylist, so it
        ' shows the newly extracted playlist without duplicating older entries.
        ListBox7.Items.Clear()

        For Each foldername As String In Directory.GetDirectories(dosplaylist)
            Dim folder As New DirectoryInfo(foldername)
            ListBox7.Items.Add(folder.Name)

        Next
        ' The message reads e.Error, so a failed extraction is reported with the exception text
        ' from the worker thread.
        If e.Error IsNot Nothing Then
            MsgBox("le téléchargement de la playlist: " & listselected & " a échoué" & vbNewLine & e.Error.Message, MsgBoxStyle.Critical)
        Else
            MsgBox("la playlist: " & listselected & " a bien êtê télécharger", MsgBoxStyle.Information)
        End If
        ' Cleared only after both messages, which still need the playlist name.
        listselected = ""
        ProgressBar1.Value = 0
        ProgressBar1.Hide()

    End Sub

    ''' <summary>
    ''' While dl is 1 the close is cancelled. Otherwise every timer is stopped so no retry tick
    ''' fires against a closing form, and the lists are emptied.
    ''' </summary>
    Private Sub playliststore_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If (dl = 1) Then
            e.Cancel = True
            MsgBox("le téléchargement de la playliste: " & listselected & " est en cours", MsgBoxStyle.Exclamation)
        Else
            Dim infos() As String
            infos = File.ReadAllLines(comtpeco2)
            If (infos(0)) = 0 Then

                Timer1.Stop()
                Timer2.Stop()
                Timer3.Stop()
                Timer4.Stop()
                Timer5.Stop()
                Timer6.Stop()
                Timer7.Stop()
                Timer8.Stop()
                Timer9.Stop()
                Timer10.Stop()
                Timer11.Stop()
                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
                ListBox3.Items.Clear()
                ListBox4.Items.Clear()
                ListBox5.Items.Clear()
                ListBox6.Items.Clear()

                ListBox7.Items.Clear()
                ListBox8.Items.Clear()
            Else
                Try

                    ' Image.FromFile keeps photo.png locked until the image is disposed, so
                    ' Dispose must come before the delete. If no photo was loaded, Dispose on
                    ' Nothing throws and the Catch still attempts the delete.
                    PictureBox1.Image.Dispose()
                    File.Delete(compte + "\photo.png")
                Catch ex As Exception

                    File.Delete(compte + "\photo.png")
                End Try

                Timer1.Stop()
                Timer2.Stop()
                Timer3.Stop()
                Timer4.Stop()
                Timer5.Stop()
                Timer6.Stop()
                Timer7.Stop()
                Timer8.Stop()
                Timer9.Stop()
                Timer10.Stop()
                Timer11.Stop()
                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
                ListBox3.Items.Clear()
                ListBox4.Items.Clear()
                ListBox5.Items.Clear()
                ListBox6.Items.Clear()

                ListBox7.Items.Clear()
                ListBox8.Items.Clear()
            End If
        End If
    End Sub
    'connexion
    Sub co()
        ' Reads the account name from the first line of compteco; a missing file or empty file
        ' throws here, outside the Try.
        Dim infos() As String
        infos = File.ReadAllLines(compteco)
        utilisateurnom = infos(0)
        Me.Text = "playliste store - " + utilisateurnom
        Try
            ' If the photo download, the image load or anything in co2 throws, Timer8 takes over
            ' and repeats this same sequence.
            My.Computer.Network.DownloadFile(ipsite & "/utilisateur/" & infos(0) & "/photo.png", compte + "\photo.png")
            PictureBox1.Image = Image.FromFile(compte + "\photo.png")
            co2()
        Catch ex As Exception
            Timer8.Start()

        End Try
    End Sub

    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        ' The timer is stopped before the blocking download so it cannot tick again mid-attempt.
        ' It is restarted only on failure, which gives one retry per interval until it succeeds.
        Timer8.Stop()
        Dim infos() As String
        infos = File.ReadAllLines(compteco)
        Try
            My.Computer.Network.DownloadFile(ipsite & "/utilisateur/" & infos(0) & "/photo.png", compte + "\photo.png")
            PictureBox1.Image = Image.FromFile(compte + "\photo.png")
            co2()
        Catch ex As Exception
            Timer8.Start()
        End Try
    End Sub

    Private Sub SupprimerLaPlaylisteSelectionnezDuStoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerLaPlaylisteSelectionnezDuStoreToolStripMenuItem.Click
        ' The comparison treats an empty selection (Nothing) as equal to "", so having no selected
        ' playlist shows this warning too.
        If (ListBox8.SelectedItem = "") Then
            MsgBox("merci de selectionnez une playliste", MsgBoxStyle.Exclamation)
        Else
            Dim reponse As MsgBoxResult
            reponse = MsgBox("voulez vous vraiment supprimer: " & ListBox8.SelectedItem, MsgBoxStyle.YesNo)
            If (reponse = MsgBoxResult.Yes) Then
                ' The form stays disabled during the deletion chain; the error branches of
                ' Timer14_Tick and Timer15_Tick set Enabled back to True.
                Me.Enabled = False
                delplaylist()
            Else
                MsgBox("action annuler", MsgBoxStyle.Information)
            End If
        End If
    End Sub


    Sub co2()
        Try
            ' ListDirectory returns one entry name per line. Each name becomes a local folder
            ' under cozip, so a single Directory.Exists call can test whether the remote
            ' "playlist" folder is among them.
            Dim ftp As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/")
            ftp.Credentials = New NetworkCredential("brirono", passftp)
            ftp.Method = WebRequestMethods.Ftp.ListDirectory
            Using rd As New StreamReader(ftp.GetResponse.GetResponseStream)
                Dim str As String = rd.ReadLine
                Do Until str Is Nothing
                    Directory.CreateDirectory(cozip + str)
                    str = rd.ReadLine
                Loop
            End Using

            ' The existence test must run before the loops below, which delete the temporary
            ' folders again.
            If Directory.Exists(cozip & "\playlist\") Then
                For Each foldername As String In Directory.GetDirectories(cozip)
                    Dim folder As New DirectoryInfo(foldername)
                    ' Directory.Delete without the recursive flag throws on a non-empty folder,
                    ' and that throw sends control to the Timer9 retry.
                    Directory.Delete(cozip & folder.Name)
                Next
                ftpcompte()
            Else
                For Each foldername As String In Directory.GetDirectories(cozip)
                    Dim folder As New DirectoryInfo(foldername)
                    Directory.Delete(cozip & folder.Name)
                Next
                addplaylistcompte()
            End If
        Catch ex As Exception
            Timer9.Start()
        End Try

    End Sub

    Sub addplaylistcompte()
        Try
            ' MakeDirectory creates the remote playlist folder that co2 did not find. Any FTP
            ' error, including a folder that already exists, moves the retry to Timer10.
            Dim ftp As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/playlist/")
            Dim outStream As Stream = Nothing
            ftp.Credentials = New NetworkCredential("brirono", passftp)
            ftp.Method = WebRequestMethods.Ftp.MakeDirectory
            ' GetResponse is what sends the command; the response stream carries no data and is
            ' closed straight away with the response.
            Dim outFtpResponse As FtpWebResponse = ftp.GetResponse()
            outStream = outFtpResponse.GetResponseStream()
            outStream.Close()
            outFtpResponse.Close()
            ftpcompte()
        Catch ex As Exception
            Timer10.Start()
        End Try
    End Sub

    'fin de connexion

    Private Sub Timer10_Tick(sender As Object, e As EventArgs) Handles Timer10.Tick
        ' Repeats addplaylistcompte and restarts itself on failure, so folder creation is retried
        ' until it succeeds.
        Timer10.Stop()
        Try
            Dim ftp As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/playlist/")
            Dim outStream As Stream = Nothing
            ftp.Credentials = New NetworkCredential("brirono", passftp)
            ftp.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim outFtpResponse As FtpWebResponse = ftp.GetResponse()
            outStream = outFtpResponse.GetResponseStream()
            outStream.Close()
            outFtpResponse.Close()
            ftpcompte()
        Catch ex As Exception
            Timer10.Start()
        End Try
    End Sub

    Sub ftpcompte()
        Try
            ' Clearing before listing keeps the retries from Timer11 from adding the same names
            ' twice.
            ListBox8.Items.Clear()

            Dim requete As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/")
            requete.Credentials = New NetworkCredential("brirono", passftp)
            requete.Method = WebRequestMethods.Ftp.ListDirectory
            Using rd As New StreamReader(requete.GetResponse.GetResponseStream)
            Dim str As String = rd.ReadLine
            Do Until str Is Nothing
                ListBox8.Items.Add(str)
                str = rd.ReadLine
            Loop
            rd.Close()
            End Using
            ' Label7 is shown only when the account has no playlists.
            If (ListBox8.Items.Count = 0) Then
                Label7.Show()
            Else
                Label7.Hide()
            End If
            ' ftp runs inside the Try, so an exception from it also restarts the listing through
            ' Timer11.
            ftp()
        Catch ex As Exception
            Timer11.Start()
        End Try

    End Sub

    ''' <summary>
    ''' Repeats co2, and also empties ListBox1 first; a failure restarts Timer9 for another attempt.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        Timer9.Stop()
        Try
            ListBox1.Items.Clear()
            Dim ftp As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/")
            ftp.Credentials = New NetworkCredential("brirono", passftp)
            ftp.Method = WebRequestMethods.Ftp.ListDirectory
            Using rd As New StreamReader(ftp.GetResponse.GetResponseStream)
                Dim str As String = rd.ReadLine
                Do Until str Is Nothing
                    Directory.CreateDirectory(cozip + str)
                    str = rd.ReadLine
                Loop
            End Using
            If Directory.Exists(cozip & "\playlist\") Then
                For Each foldername As String In Directory.GetDirectories(cozip)
                    Dim folder As New DirectoryInfo(foldername)
                    Directory.Delete(cozip & folder.Name)
                Next
                ftpcompte()
            Else
                For Each foldername As String In Directory.GetDirectories(cozip)
                    Dim folder As New DirectoryInfo(foldername)
                    Directory.Delete(cozip & folder.Name)
                Next
                addplaylistcompte()
            End If
        Catch ex As Exception
            Timer9.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Repeats ftpcompte, including the call to ftp, until no exception is thrown.
    ''' </summary>
    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        Timer11.Stop()
        Try
            ListBox8.Items.Clear()

            Dim requete As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/")
            requete.Credentials = New NetworkCredential("brirono", passftp)
            requete.Method = WebRequestMethods.Ftp.ListDirectory
            Using rd As New StreamReader(requete.GetResponse.GetResponseStream)
            Dim str As String = rd.ReadLine
            Do Until str Is Nothing
                ListBox8.Items.Add(str)
                str = rd.ReadLine
            Loop
            rd.Close()
            End Using
            If (ListBox8.Items.Count = 0) Then
                Label7.Show()
            Else
                Label7.Hide()
            End If
            ftp()
        Catch ex As Exception
            Timer11.Start()
        End Try
    End Sub

    Private Sub ImformationDeLaPlaylistSelectionnezToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImformationDeLaPlaylistSelectionnezToolStripMenuItem.Click
        ' Form194 opens modally only when a playlist is selected in ListBox8.
        If (ListBox8.SelectedItem = "") Then
            MsgBox("merci de selectionnez une playliste", MsgBoxStyle.Exclamation)
        Else
            Form194.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The name is read again from compteco instead of from utilisateurnom. A failed HTTP download
    ''' of cheminplaylist.txt hands the step to Timer12, which repeats it.
    ''' </summary>
    Sub delplaylist()
        Try
            Dim infos() As String
            infos = File.ReadAllLines(compteco)
            Dim client As New WebClient()
            delplaylistnom = client.DownloadString(ipsite & "/utilisateur/" & infos(0) & "/playlist/" & ListBox8.SelectedItem & "/cheminplaylist.txt")
            delplaylist3()
        Catch ex As Exception
            Timer12.Start()
        End Try


    End Sub

    ''' <summary>
    ''' An exception from delplaylist3 also lands in this Catch, so a failed info3.txt download
    ''' restarts Timer12 and refetches both files.
    ''' </summary>
    Private Sub Timer12_Tick(sender As Object, e As EventArgs) Handles Timer12.Tick
        Timer12.Stop()
        Try
            Dim infos() As String
            infos = File.ReadAllLines(compteco)
            Dim client As New WebClient()
            delplaylistnom = client.DownloadString(ipsite & "/utilisateur/" & infos(0) & "/playlist/" & ListBox8.SelectedItem & "/cheminplaylist.txt")
            delplaylist3()
        Catch ex As Exception
            Timer12.Start()
        End Try

    End Sub

    Sub delplaylist3()
        Dim infos() As String
        infos = File.ReadAllLines(compteco)
        Dim client As New WebClient()
        ' This download is outside any Try, so its exception goes to the caller's Catch
        ' (delplaylist or Timer12_Tick), which starts Timer12.
        Dim content As String = client.DownloadString(ipsite & "/utilisateur/" & infos(0) & "/playlist/" & ListBox8.SelectedItem & "/info3.txt")
        ' An empty info3.txt means there is no URL yet, so Timer14 polls the file again.
        If (content = "") Then
            Timer14.Start()
        Else
            Try
                Dim deleteRequest As FtpWebRequest
                Dim deleteResponse As FtpWebResponse
                deleteRequest = FtpWebRequest.Create(content)
                deleteRequest.Method = WebRequestMethods.Ftp.DeleteFile
                deleteRequest.Credentials = New NetworkCredential("brirono", passftp)
                deleteResponse = deleteRequest.GetResponse()
                deleteResponse.Close()
                delplaylist5()
            Catch ex As Exception
                ' The full exception is shown, and Timer14 then downloads info3.txt again and
                ' retries the delete.
                MsgBox(ex.ToString)
                Timer14.Start()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Unlike delplaylist3, a download or delete failure here ends the chain with a message and
    ''' re-enables the form. Only an empty info3.txt keeps polling.
    ''' </summary>
    Private Sub Timer14_Tick(sender As Object, e As EventArgs) Handles Timer14.Tick
        Timer14.Stop()
        Dim infos() As String
        infos = File.ReadAllLines(compteco)
        Dim client As New WebClient()
        Dim content As String = ""
        Try
            content = client.DownloadString(ipsite & "/utilisateur/" & infos(0) & "/playlist/" & ListBox8.SelectedItem & "/info3.txt")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.Enabled = True
            Return
        End Try
        If (content = "") Then
            Timer14.Start()
        Else
            Try
                Dim deleteRequest As FtpWebRequest
                Dim deleteResponse As FtpWebResponse
                deleteRequest = FtpWebRequest.Create(content)
                deleteRequest.Method = WebRequestMethods.Ftp.DeleteFile
                deleteRequest.Credentials = New NetworkCredential("brirono", passftp)
                deleteResponse = deleteRequest.GetResponse()
                deleteResponse.Close()
                delplaylist5()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                Me.Enabled = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Second delete stage, for the URL in info4.txt. A download failure ends the chain and
    ''' re-enables the form, while an empty file or a failed delete restarts the timer.
    ''' </summary>
    Private Sub Timer15_Tick(sender As Object, e As EventArgs) Handles Timer15.Tick
        Timer15.Stop()
        Dim infos() As String
        infos = File.ReadAllLines(compteco)
        Dim client As New WebClient()
        Dim content As String = ""
        Try
            content = client.DownloadString(ipsite & "/utilisateur/" & infos(0) & "/playlist/" & ListBox8.SelectedItem & "/info4.txt")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.Enabled = True
            Return
        End Try
        If (content = "") Then
            Timer15.Start()
        Else
            Try
                Dim deleteRequest As FtpWebRequest
                Dim deleteResponse As FtpWebResponse
                deleteRequest = FtpWebRequest.Create(content)
                deleteRequest.Method = WebRequestMethods.Ftp.DeleteFile
                deleteRequest.Credentials = New NetworkCredential("brirono", passftp)
                deleteResponse = deleteRequest.GetResponse()
                deleteResponse.Close()
                delplaylist6()
            Catch ex As Exception
                MsgBox(ex.ToString)
                Timer15.Start()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Download errors are swallowed, leaving content as "", so Timer15 takes over; if Timer15's
    ''' own download then fails, the chain stops with a message. Example: an unreachable info4.txt
    ''' here leads to Timer15, then a critical message and a re-enabled form.
    ''' </summary>
    Sub delplaylist5()
        Dim infos() As String
        infos = File.ReadAllLines(compteco)
        Dim client As New WebClient()
        Dim content As String = ""
        Try
            content = client.DownloadString(ipsite & "/utilisateur/" & infos(0) & "/playlist/" & ListBox8.SelectedItem & "/info4.txt")
        Catch ex As Exception
        End Try
        If (content = "") Then
            Timer15.Start()
        Else
            Try
                Dim deleteRequest As FtpWebRequest
                Dim deleteResponse As FtpWebResponse
                ' Same rule as info3.txt: the file text must be a complete FTP file URL. Only
                ' after this delete succeeds does delplaylist6 run.
                deleteRequest = FtpWebRequest.Create(content)
                deleteRequest.Method = WebRequestMethods.Ftp.DeleteFile
                deleteRequest.Credentials = New NetworkCredential("brirono", passftp)
                deleteResponse = deleteRequest.GetResponse()
                deleteResponse.Close()
                delplaylist6()
            Catch ex As Exception
                MsgBox(ex.ToString)
                Timer15.Start()
            End Try
        End If
    End Sub

End Class
