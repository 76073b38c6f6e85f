' Packs the playlist folder into a zip on a background worker, then sends it and its text files to
' the server one step at a time, keeping the window open until a server listing shows the archive.
' The text files go first, in a fixed chain: info.txt and musique.txt under the playlist's
' category folder, then info2.txt, cheminplaylist.txt, info3.txt, info4.txt and info5.txt under
' the account's folder, and the zip last. Each step deletes its local file on success and calls
' the next step. On failure a step starts its own timer, whose tick retries that same step, so
' each step repeats until it succeeds. The zip goes up asynchronously, its completion event starts
' the listing check, and a confirmed archive ends in fini, which lets the window close.
Imports System.Net
Imports System.IO
Imports System.ComponentModel

Public Class Form193

    ''' <summary>
    ''' Set to 0 only when compression fails or fini runs; while it stays 1 the Closing handler
    ''' refuses to close the window.
    ''' </summary>
    Dim up As Integer = 1

    Private Sub Form193_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The first line of the theme file picks the colours: the value 2 gives the dark grey
        ' background, anything else keeps the designer colours.
        Dim LINE() As String = IO.File.ReadAllLines(théme)
        If LINE(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ProgressBar1.BackColor = Color.FromArgb(64, 64, 64)

        Else

        End If

        ' Marquee shows activity without a percentage while the zip is built and the text files go
        ' up; the zip upload later switches to Blocks so real progress can be shown.
        ProgressBar1.Style = ProgressBarStyle.Marquee


        ' Compression runs off the UI thread; everything after it is driven from
        ' RunWorkerCompleted, which runs back on the UI thread.
        BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' An old archive is removed first because CreateFromDirectory throws when the destination
        ' file already exists.
        If IO.File.Exists(dosplaylist & "/" & playlistnom & ".zip") Then IO.File.Delete(dosplaylist & "/" & playlistnom & ".zip")
        IO.Compression.ZipFile.CreateFromDirectory(dosplaylist & playlistnom, dosplaylist & "/" & playlistnom & ".zip")
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' A failed compression clears up so the window can close, and nothing is uploaded.
        If e.Error IsNot Nothing Then
            up = 0
            MsgBox(e.Error.Message, MsgBoxStyle.Critical)
            Return
        End If

        Try
            ' First step of the chain. UploadFile is synchronous, so the window does not repaint
            ' until it returns.
            My.Computer.Network.UploadFile(dosplaylist & "\info.txt", ipserver & "/playlist/" & Form191.ComboBox1.SelectedItem & "/" & playlistnom & "/info.txt")

            ' The local file is deleted only after the upload returned, so a retry still finds it;
            ' if the delete itself throws, the retry uploads the file again.
            System.IO.File.Delete(dosplaylist & "\info.txt")

            upplaylist()


        Catch ex As Exception

            ' The retry is deferred to Timer1 rather than looped here, so the UI thread is free
            ' between attempts.
            Timer1.Start()


        End Try

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each retry tick stops its own timer first so one start gives one attempt; the catch
        ' restarts it, giving endless retries at the timer's interval.
        Timer1.Stop()

        Try
            My.Computer.Network.UploadFile(dosplaylist & "\info.txt", ipserver & "/playlist/" & Form191.ComboBox1.SelectedItem & "/" & playlistnom & "/info.txt")

            System.IO.File.Delete(dosplaylist & "\info.txt")

            upplaylist()


        Catch ex As Exception

            Timer1.Start()


        End Try
    End Sub

    ''' <summary>
    ''' musique.txt is reached from both RunWorkerCompleted and Timer1_Tick; its failures go to
    ''' Timer2, so info.txt is not sent again.
    ''' </summary>
    Public Sub upplaylist()

        Try
            My.Computer.Network.UploadFile(dosplaylist & "\musique.txt", ipserver & "/playlist/" & Form191.ComboBox1.SelectedItem & "/" & playlistnom & "/musique.txt")

            System.IO.File.Delete(dosplaylist & "\musique.txt")
            upplaylist3()


        Catch ex As Exception

            Timer2.Start()


        End Try


    End Sub

    ''' <summary>
    ''' Only the zip upload is asynchronous: the call returns at once and the outcome arrives in
    ''' téléchargerfr_UploadFileCompleted, so the catch sees only errors raised before the transfer
    ''' starts.
    ''' </summary>
    Public Sub upplaylist2()

        Try

            ProgressBar1.Style = ProgressBarStyle.Blocks
            ' A fresh WebClient for each attempt; assigning the WithEvents field moves the
            ' progress and completion handlers to the new instance.
            téléchargerfr = New Net.WebClient

            ' The archive lands inside the folder named after the playlist, the same folder
            ' vérfifi lists afterwards.
            téléchargerfr.UploadFileTaskAsync(New Uri(ipserver & "/playlist/" & Form191.ComboBox1.SelectedItem & "/" & playlistnom & "/" & playlistnom & ".zip"), dosplaylist & playlistnom & ".zip")

        Catch ex As Exception

            Timer3.Start()

        End Try

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()

        Try


            My.Computer.Network.UploadFile(dosplaylist & "\musique.txt", ipserver & "/playlist/" & Form191.ComboBox1.SelectedItem & "/" & playlistnom & "/musique.txt")

            System.IO.File.Delete(dosplaylist & "\musique.txt")
            upplaylist3()

        Catch ex As Exception
            Timer2.Start()
        End Try

    End Sub

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below follow whichever instance was assigned
    ''' last.
    ''' </summary>
    Private WithEvents téléchargerfr As Net.WebClient

    Private Sub téléchargerfr_UploadProgressChanged(sender As Object, e As System.Net.UploadProgressChangedEventArgs) Handles téléchargerfr.UploadProgressChanged

        ProgressBar1.Value = e.ProgressPercentage
        ' The percentage is mirrored in the title bar, e.g. "playlist store - mis en ligne: 42%".
        Me.Text = "playlist store - mis en ligne: " & e.ProgressPercentage & "%"

    End Sub


    Private Sub téléchargerfr_UploadFileCompleted(sender As Object, e As System.Net.UploadFileCompletedEventArgs) Handles téléchargerfr.UploadFileCompleted

        ' A failed or cancelled transfer sends the zip again through Timer3 without checking the
        ' server.
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            Timer3.Start()
            Return
        End If

        Call vérfifi()

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()

        Try


            ProgressBar1.Style = ProgressBarStyle.Blocks
            téléchargerfr = New Net.WebClient

            téléchargerfr.UploadFileTaskAsync(New Uri(ipserver & "/playlist/" & Form191.ComboBox1.SelectedItem & "/" & playlistnom & "/" & playlistnom & ".zip"), dosplaylist & playlistnom & ".zip")

        Catch ex As Exception

            Timer3.Start()

        End Try
    End Sub

    Private Sub Form193_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

        If up = 1 Then
            ' The close is cancelled while any step or retry is still pending, since they all read
            ' this form's state.
            e.Cancel = True
            MsgBox("merci de patienter la playlist: " & playlistnom & " est en cours d'envoie", MsgBoxStyle.Critical)
        Else

        End If

    End Sub

    Public Sub upplaylist3()

        Try

            ' compteco is reread on every attempt; its first line names the account folder, and an
            ' empty file makes LINE(0) throw, which sends the step to its retry timer.
            Dim LINE() As String = IO.File.ReadAllLines(compteco)




            ' The remote folder joins the playlist name and the category chosen in Form191, e.g.
            ' "rock - catégorie - pop".
            My.Computer.Network.UploadFile(dosplaylist & "\info2.txt", ipserver & "/utilisateur/" & LINE(0) & "/playlist/" & playlistnom & " - catégorie - " & Form191.ComboBox1.SelectedItem & "/info2.txt")

            System.IO.File.Delete(dosplaylist & "\info2.txt")
            upplaylist4()


        Catch ex As Exception

            Timer4.Start()


        End Try

    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Timer4.Stop()

        Try

            Dim LINE() As String = IO.File.ReadAllLines(compteco)




            My.Computer.Network.UploadFile(dosplaylist & "\info2.txt", ipserver & "/utilisateur/" & LINE(0) & "/playlist/" & playlistnom & " - catégorie - " & Form191.ComboBox1.SelectedItem & "/info2.txt")

            System.IO.File.Delete(dosplaylist & "\info2.txt")
            upplaylist4()


        Catch ex As Exception

            Timer4.Start()


        End Try
    End Sub

    Public Sub upplaylist4()

        Try

            Dim LINE() As String = IO.File.ReadAllLines(compteco)


            ' cheminplaylist.txt goes to the same account folder as info2.txt.
            My.Computer.Network.UploadFile(dosplaylist & "\cheminplaylist.txt", ipserver & "/utilisateur/" & LINE(0) & "/playlist/" & playlistnom & " - catégorie - " & Form191.ComboBox1.SelectedItem & "/cheminplaylist.txt")

            System.IO.File.Delete(dosplaylist & "\cheminplaylist.txt")
            upplaylist5()


        Catch ex As Exception

            Timer5.Start()

        End Try

    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Timer5.Stop()

        Try

            Dim LINE() As String = IO.File.ReadAllLines(compteco)


            My.Computer.Network.UploadFile(dosplaylist & "\cheminplaylist.txt", ipserver & "/utilisateur/" & LINE(0) & "/playlist/" & playlistnom & " - catégorie - " & Form191.ComboBox1.SelectedItem & "/cheminplaylist.txt")

            System.IO.File.Delete(dosplaylist & "\cheminplaylist.txt")
            upplaylist5()


        Catch ex As Exception

            Timer5.Start()

        End Try
    End Sub

    Public Sub upplaylist5()

        ' Any pending Timer6 retry is stopped before this attempt, so a stale tick cannot run the
        ' same step again.
        Timer6.Stop()


        Try


            Dim LINE() As String = IO.File.ReadAllLines(compteco)


            My.Computer.Network.UploadFile(dosplaylist & "\info3.txt", ipserver & "/utilisateur/" & LINE(0) & "/playlist/" & playlistnom & " - catégorie - " & Form191.ComboBox1.SelectedItem & "/info3.txt")

            System.IO.File.Delete(dosplaylist & "\info3.txt")
            upplaylist6()


        Catch ex As Exception

            Timer6.Start()


        End Try

    End Sub

    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        Timer6.Stop()

        Try

            Dim LINE() As String = IO.File.ReadAllLines(compteco)


            My.Computer.Network.UploadFile(dosplaylist & "\info3.txt", ipserver & "/utilisateur/" & LINE(0) & "/playlist/" & playlistnom & " - catégorie - " & Form191.ComboBox1.SelectedItem & "/info3.txt")

            System.IO.File.Delete(dosplaylist & "\info3.txt")
            upplaylist6()


        Catch ex As Exception

            Timer6.Start()


        End Try
    End Sub

    Public Sub upplaylist6()
        Try

            Dim LINE() As String = IO.File.ReadAllLines(compteco)


            My.Computer.Network.UploadFile(dosplaylist & "\info4.txt", ipserver & "/utilisateur/" & LINE(0) & "/playlist/" & playlistnom & " - catégorie - " & Form191.ComboBox1.SelectedItem & "/info4.txt")

            System.IO.File.Delete(dosplaylist & "\info4.txt")
            upplaylist7()


        Catch ex As Exception

            Timer7.Start()


        End Try

    End Sub

    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        Timer7.Stop()

        Try

            Dim LINE() As String = IO.File.ReadAllLines(compteco)


            My.Computer.Network.UploadFile(dosplaylist & "\info4.txt", ipserver & "/utilisateur/" & LINE(0) & "/playlist/" & playlistnom & " - catégorie - " & Form191.ComboBox1.SelectedItem & "/info4.txt")

            System.IO.File.Delete(dosplaylist & "\info4.txt")
            upplaylist7()


        Catch ex As Exception

            Timer7.Start()


        End Try

    End Sub

    Public Sub upplaylist7()

        Try


            Dim LINE() As String = IO.File.ReadAllLines(compteco)


            My.Computer.Network.UploadFile(dosplaylist & "\info5.txt", ipserver & "/utilisateur/" & LINE(0) & "/playlist/" & playlistnom & " - catégorie - " & Form191.ComboBox1.SelectedItem & "/info5.txt")

            System.IO.File.Delete(dosplaylist & "\info5.txt")
            ' info5.txt is the last text file; success moves on to the asynchronous zip upload.
            upplaylist2()


        Catch ex As Exception

            Timer8.Start()


        End Try

    End Sub

    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        Timer8.Stop()

        Try

            Dim LINE() As String = IO.File.ReadAllLines(compteco)


            My.Computer.Network.UploadFile(dosplaylist & "\info5.txt", ipserver & "/utilisateur/" & LINE(0) & "/playlist/" & playlistnom & " - catégorie - " & Form191.ComboBox1.SelectedItem & "/info5.txt")

            System.IO.File.Delete(dosplaylist & "\info5.txt")
            upplaylist2()


        Catch ex As Exception

            Timer8.Start()


        End Try
    End Sub

    Private Function dansCozip(nom As String) As Boolean
        ' The base gets exactly one trailing separator, so a sibling folder like "C:\t\zz" does
        ' not pass as being inside "C:\t\z". An empty cozip measures against the current
        ' directory.
        Dim base As String = Path.GetFullPath(If(String.IsNullOrEmpty(cozip), ".", cozip)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim cible As String = If(String.IsNullOrEmpty(cozip), Path.GetFullPath(nom), Path.GetFullPath(cozip & nom))
        ' Tells whether cozip joined with a listed name resolves strictly inside cozip, ignoring
        ' case. With cozip "C:\t\z\": "a.zip" gives "C:\t\z\a.zip", longer and prefixed, so True;
        ' "..\a" gives "C:\t\a", False; "" gives "C:\t\z\" itself, same length, False.
        Return cible.Length > base.Length AndAlso cible.StartsWith(base, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' This runs from the completion event once the transfer reports no error, and success is
    ''' judged by the server listing. Each listed name becomes an empty folder under cozip, and the
    ''' archive counts as arrived when a folder of its name exists there. Names are joined as cozip
    ''' &amp; Ligne, so cozip must end with a separator.
    ''' </summary>
    Public Sub vérfifi()

        Try
            ' Lists the remote playlist folder by FTP; each response line is one entry name.
            Dim Demande As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/" & Form191.ComboBox1.SelectedItem & "/" & playlistnom & "/")
            Demande.Credentials = New NetworkCredential("ftputilisateur", passftp)
            Demande.Method = WebRequestMethods.Ftp.ListDirectory
            Using LeSR As New StreamReader(Demande.GetResponse.GetResponseStream)
                Dim Ligne As String = LeSR.ReadLine
                While Not Ligne Is Nothing
                    ' Names that resolve outside cozip are skipped instead of becoming folders.
                    If dansCozip(Ligne) Then
                        IO.Directory.CreateDirectory(cozip & Ligne)
                    End If
                    Ligne = LeSR.ReadLine()
                End While
            End Using

            ' Found means the archive is on the server and fini ends the chain; otherwise the zip
            ' is sent again through Timer9.
            If IO.Directory.Exists(cozip & playlistnom & ".zip") Then

                ' Every subfolder of cozip is removed, not only the ones just made, so the next
                ' check starts from an empty folder; FileInfo.Name gives the last path segment,
                ' which is joined back to cozip.
                For Each foldername In IO.Directory.GetDirectories(cozip)

                    Dim infoDirectory As New IO.FileInfo(foldername)
                    IO.Directory.Delete(cozip & infoDirectory.Name)
                Next

                Call fini()

            Else

                For Each foldername In IO.Directory.GetDirectories(cozip)

                    Dim infoDirectory As New IO.FileInfo(foldername)
                    IO.Directory.Delete(cozip & infoDirectory.Name)
                Next
                Timer9.Start()
            End If

        Catch ex As Exception
            ' A failed listing also clears the folders, then Timer10 repeats the listing without
            ' sending the zip again.
            For Each foldername In IO.Directory.GetDirectories(cozip)

                Dim infoDirectory As New IO.FileInfo(foldername)
                IO.Directory.Delete(cozip & infoDirectory.Name)
            Next
            Timer10.Start()

        End Try
    End Sub

    Public Sub fini()


        ' Clearing up first lets the Me.Close at the end get past the Closing handler.
        up = 0
        ' The local archive is removed only after the server listing showed it.
        IO.File.Delete(dosplaylist & playlistnom & ".zip")
        Me.Text = "playlist store"

        MsgBox("la playlist: " & playlistnom & " a bien êtê mis en ligne", MsgBoxStyle.Information)

        ' Under Mono a window disabled by this modal one does not close.
        Form191.Enabled = True
        Form191.Close()

        Form192.Enabled = True
        Form192.Close()

        ' playlistnom is read by every step above, so it is cleared only after the uploads and the
        ' check are done.
        playlistnom = ""
        playliststore.ftpcompte()

        Me.Close()

    End Sub

    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        Timer9.Stop()

        Try


            ProgressBar1.Style = ProgressBarStyle.Blocks
            téléchargerfr = New Net.WebClient

            téléchargerfr.UploadFileTaskAsync(New Uri(ipserver & "/playlist/" & Form191.ComboBox1.SelectedItem & "/" & playlistnom & "/" & playlistnom & ".zip"), dosplaylist & playlistnom & ".zip")

        Catch ex As Exception

            ' Failures here go to Timer3, whose tick does the same upload and restarts itself.
            Timer3.Start()

        End Try
    End Sub

    Private Sub Timer10_Tick(sender As Object, e As EventArgs) Handles Timer10.Tick
        Timer10.Stop()

        Try
            ' Repeats vérfifi's check after a failed listing: found leads to fini, absent to
            ' Timer9, and another failure restarts Timer10.
            Dim Demande As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/" & Form191.ComboBox1.SelectedItem & "/" & playlistnom & "/")
            Demande.Credentials = New NetworkCredential("ftputilisateur", passftp)
            Demande.Method = WebRequestMethods.Ftp.ListDirectory
            Using LeSR As New StreamReader(Demande.GetResponse.GetResponseStream)
                Dim Ligne As String = LeSR.ReadLine
                While Not Ligne Is Nothing
                    If dansCozip(Ligne) Then
                        IO.Directory.CreateDirectory(cozip & Ligne)
                    End If
                    Ligne = LeSR.ReadLine()
                End While
            End Using

            If IO.Directory.Exists(cozip & playlistnom & ".zip") Then

                For Each foldername In IO.Directory.GetDirectories(cozip)

                    Dim infoDirectory As New IO.FileInfo(foldername)
                    IO.Directory.Delete(cozip & infoDirectory.Name)
                Next

                Call fini()

            Else

                For Each foldername In IO.Directory.GetDirectories(cozip)

                    Dim infoDirectory As New IO.FileInfo(foldername)
                    IO.Directory.Delete(cozip & infoDirectory.Name)
                Next
                Timer9.Start()
            End If

        Catch ex As Exception
            For Each foldername In IO.Directory.GetDirectories(cozip)

                Dim infoDirectory As New IO.FileInfo(foldername)
                IO.Directory.Delete(cozip & infoDirectory.Name)
            Next
            Timer10.Start()

        End Try
    End Sub
End Class
