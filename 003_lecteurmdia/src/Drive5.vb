Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports AxWMPLib
Imports Microsoft.VisualBasic.FileIO
Imports WMPLib
Imports System.IO.Compression
Imports libvideo
Imports System.Text
Imports System.Security.Cryptography
''' <summary>
''' Shares one file from the current user's drive with another user. It downloads the file from the
''' site into the local folder compte, renames it with the owner's name in parentheses and uploads
''' it into the recipient's drive folder on the server. It then fetches the recipient's co.zip,
''' extracts it into cozip, decrypts the recipient's address from mail.txt and sends a notification
''' mail. Each step starts from the completion handler of the step before it, and an exception
''' raised while starting a step restarts a one-shot timer that retries it (Timer1 download, Timer2
''' upload, Timer3 archive, Timer4 mail). The selections on Drive (ListBox1, TextBox1, tcon) and
''' Drive2 (ComboBox1) are read again at every step, so they must not change while this form is
''' open.
''' </summary>
Public Class Drive5
    ''' <summary>
    ''' Set to 1 once a download has been started, and back to 0 by échec, fini or a failed Timer4
    ''' retry; Drive5_Closing reads it to refuse closing mid-transfer.
    ''' </summary>
    Dim téléchargement As Integer = 0
    Private WithEvents téléchargerfr As Net.WebClient
    Private Sub Drive5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lines As String()
        lines = System.IO.File.ReadAllLines(théme)
        ' The first line of the theme file selects the colours: 2 gives the dark scheme, any other
        ' value keeps the designer colours.
        If lines(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)

            Label1.ForeColor = Color.White
            Label9.ForeColor = Color.White

        Else

        End If
        ' An empty TextBox1 means the file sits at the top of the owner's drive folder, otherwise
        ' its text is the subfolder. For example tcon "a", TextBox1 "films" and item "x.mp4" give
        ' ipsite/Utilisateur/a/Dirve/films/x.mp4, saved as compte & "x.mp4".
        If Drive.TextBox1.Text = "" Then
            Try
                téléchargerfr = New System.Net.WebClient
                ' The returned task is not awaited; the result arrives through
                ' DownloadFileCompleted, so only exceptions thrown while starting the request
                ' reach the Catch.
                téléchargerfr.DownloadFileTaskAsync(New System.Uri(ipsite & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & "/" & Drive.ListBox1.SelectedItem), compte & Drive.ListBox1.SelectedItem)
                téléchargement = 1
            Catch ex As Exception
                Timer1.Start()
            End Try

        Else

            Try
                téléchargerfr = New System.Net.WebClient
                téléchargerfr.DownloadFileTaskAsync(New System.Uri(ipsite & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & "/" & Drive.TextBox1.Text & "/" & Drive.ListBox1.SelectedItem), compte & Drive.ListBox1.SelectedItem)
                téléchargement = 1
            Catch ex As Exception
                Timer1.Start()
            End Try

        End If

    End Sub
    Private WithEvents téléchargerfr2 As Net.WebClient
    ''' <summary>
    ''' A transfer error, a missing file or a zero-length file all end in échec, and any partial
    ''' file is deleted first. Otherwise the file is renamed and uploaded to the recipient chosen in
    ''' Drive2.ComboBox1.
    ''' </summary>
    Private Sub téléchargerfr_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles téléchargerfr.DownloadFileCompleted
        If e.Error IsNot Nothing OrElse Not IO.File.Exists(compte & Drive.ListBox1.SelectedItem) Then
            If IO.File.Exists(compte & Drive.ListBox1.SelectedItem) Then IO.File.Delete(compte & Drive.ListBox1.SelectedItem)
            échec()
            Exit Sub
        End If
        Dim lenght As New IO.FileInfo(compte & Drive.ListBox1.SelectedItem)
        Select Case lenght.Length
            Case 0
                IO.File.Delete(compte & Drive.ListBox1.SelectedItem)
                échec()
            Case Else
                ' The upload reports progress through the same bar and label, so both restart from
                ' zero.
                ProgressBar1.Value = 0
                Label1.Text = "0%"
                ' RenameFile takes only the new name, so the file stays in compte: tcon "a" and
                ' item "x.mp4" give compte & "(a) x.mp4". The same name is used on the server and
                ' by the later deletes.
                My.Computer.FileSystem.RenameFile(compte & Drive.ListBox1.SelectedItem, "(" & Drive.tcon & ")" & " " & Drive.ListBox1.SelectedItem)
                Try

                    téléchargerfr2 = New Net.WebClient
                    téléchargerfr2.UploadFileTaskAsync(ipserver & "/" & "Utilisateur" & "/" & Drive2.ComboBox1.SelectedItem & "/" & "Dirve" & "/" & "(" & Drive.tcon & ")" & " " & Drive.ListBox1.SelectedItem, compte + "(" & Drive.tcon & ")" & " " & Drive.ListBox1.SelectedItem)

                Catch ex As Exception
                    Timer2.Start()
                End Try

        End Select

    End Sub
    ''' <summary>
    ''' Sizes are shown in MB with two decimals, so 5,242,880 bytes shows "5.00". The title is built
    ''' before Label1 is updated, so it shows the previous percentage.
    ''' </summary>
    Private Sub téléchargerfr_DownloadProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs) Handles téléchargerfr.DownloadProgressChanged

        Label9.Text = String.Format("{0} MB / {1} MB",
(CDec(e.BytesReceived) / 1024 / 1024).ToString("0.00"),
(CDec(e.TotalBytesToReceive) / 1024 / 1024).ToString("0.00"))
        Me.Text = "téléchargement: " & Drive.ListBox1.SelectedItem & " " & Label1.Text & " " & String.Format("{0} MB / {1} MB",
(CDec(e.BytesReceived) / 1024 / 1024).ToString("0.00"),
(CDec(e.TotalBytesToReceive) / 1024 / 1024).ToString("0.00"))
        ProgressBar1.Value = e.ProgressPercentage
        Label1.Text = e.ProgressPercentage & "%"

    End Sub

    ''' <summary>
    ''' Same display as the download handler, fed by the upload counters.
    ''' </summary>
    Private Sub téléchargerfr2_UploadProgressChanged(sender As Object, e As System.Net.UploadProgressChangedEventArgs) Handles téléchargerfr2.UploadProgressChanged

        Label9.Text = String.Format("{0} MB / {1} MB",
(CDec(e.BytesSent) / 1024 / 1024).ToString("0.00"),
(CDec(e.TotalBytesToSend) / 1024 / 1024).ToString("0.00"))
        Me.Text = "tranférer a: " & Drive2.ComboBox1.SelectedItem & " " & Label1.Text & " " & String.Format("{0} MB / {1} MB",
(CDec(e.BytesSent) / 1024 / 1024).ToString("0.00"),
(CDec(e.TotalBytesToSend) / 1024 / 1024).ToString("0.00"))
        ProgressBar1.Value = e.ProgressPercentage
        Label1.Text = e.ProgressPercentage & "%"

    End Sub
    ''' <summary>
    ''' After a successful upload the local renamed copy is removed before the recipient's co.zip is
    ''' fetched. The fetch is synchronous, so the form waits on it. An empty archive is deleted and
    ''' refetched through Timer3.
    ''' </summary>
    Private Sub téléchargerfr2_UploadFileCompleted(sender As Object, e As UploadFileCompletedEventArgs) Handles téléchargerfr2.UploadFileCompleted
        If e.Error IsNot Nothing Then
            échec()
            Exit Sub
        End If
        IO.File.Delete(compte + "(" & Drive.tcon & ")" & " " & Drive.ListBox1.SelectedItem)
        Try

            My.Computer.Network.DownloadFile(ipserver & "/Utilisateur/" & "/" & Drive2.ComboBox1.SelectedItem & "/" & "co.zip", compte + "co.zip")
            Dim lenght As New IO.FileInfo(compte + "co.zip")
            Select Case CInt(lenght.Length)
                Case 0
                    IO.File.Delete(compte + "co.zip")
                    Timer3.Start()
                Case Else
                    co()
            End Select

        Catch ex As Exception
            Timer3.Start()
        End Try

    End Sub

    ' A failed share is told and the form closes; Drive5_Closing then stops the timers and deletes
    ' the renamed copy.
    Sub échec()
        ' Resetting the flag before Close lets Drive5_Closing accept the close instead of
        ' cancelling it.
        téléchargement = 0
        MsgBox("le partage du fichier: " & Drive.ListBox1.SelectedItem & " a échoué", MsgBoxStyle.Exclamation)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs only after the mail was sent. It empties cozip, so mail.txt is not left behind, then
    ''' reports success in the tray and a message box and closes both Drive2 and this form.
    ''' </summary>
    Public Sub fini()
        téléchargement = 0
        For Each foundFile As String In IO.Directory.GetFiles(cozip)
            Dim myFile As New IO.FileInfo(foundFile)
            IO.File.Delete(foundFile)

        Next

        Form1.NotifyIcon1.BalloonTipTitle = "partage"
        Form1.NotifyIcon1.BalloonTipText = "le fichier " & Drive.ListBox1.SelectedItem & " a bien êtê transférer a: " & Drive2.ComboBox1.SelectedItem
        Form1.NotifyIcon1.ShowBalloonTip(0)
        MsgBox("le fichier " & Drive.ListBox1.SelectedItem & " a bien êtê transférer a: " & Drive2.ComboBox1.SelectedItem, MsgBoxStyle.Information)
        ' Returns Drive2 to its starting state before it is closed.
        Drive2.ComboBox1.Items.Clear()
        Drive2.Button1.Text = "tranférer a: "
        ' Under Mono a window disabled by this modal one does not close.
        Drive2.Enabled = True
        Drive2.Close()
        Me.Close()

    End Sub

    ''' <summary>
    ''' The first line of cozip mail.txt is Base64 text. It is DES-decrypted with one byte array
    ''' used as both key and IV, which gives the recipient's address. DES needs an 8-byte key, so
    ''' the key string must encode to exactly 8 UTF-8 bytes. The decryption sits outside the Try, so
    ''' its exceptions go to the caller.
    ''' </summary>
    Public Sub mail()


        Dim fichier As String = cozip + "mail.txt"
        Dim lines As String()
        lines = System.IO.File.ReadAllLines(fichier)
        Dim cipherText As Byte() = Convert.FromBase64String(lines(0))
        Dim clef As Byte()

        'DONNEZ LA MEME CLEF ET VECTEUR D'INITIALISATION QU'EN CRYPTAGE
        clef = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider


        des.Key = clef
        des.IV = clef
        Dim ct As System.Security.Cryptography.ICryptoTransform = des.CreateDecryptor()
        'DECRYPTEMENT
        Dim decrypted As Byte() = ct.TransformFinalBlock(cipherText, 0, cipherText.Length)
        Dim texteclaire As String = Encoding.UTF8.GetString(decrypted)
        Try
            Using message As New MailMessage
            Using SMTP As New SmtpClient("mail48.lwspanel.com")
            Dim mails As String = texteclaire
            Dim txt As String = "l'utilisateur: " & Drive.tcon & " vous a partager le fichier: " & Drive.ListBox1.SelectedItem
            message.From = New MailAddress("noreply@partage.example")

            ' The decrypted text is passed as-is; a comma-separated string adds several
            ' recipients.
            message.To.Add(mails)

            message.Subject = "partager Ficher lecteur média de: " & Drive.tcon
            message.Body = txt
            ' The string is converted to Integer. With EnableSsl on port 587, SmtpClient upgrades
            ' the connection with STARTTLS.
            SMTP.Port = "587"
            SMTP.Credentials = New Net.NetworkCredential("noreply@partage.example", "YOUR_SMTP_PASSWORD")


            SMTP.EnableSsl = True
            'NOUS allons envoyer le message
            SMTP.Send(message)
            End Using
            End Using
            ' Reached only if Send returned, so a failed send skips fini and leaves one retry to
            ' Timer4.
            fini()

        Catch ex As Exception
            Timer4.Start()
        End Try


    End Sub

    ''' <summary>
    ''' Stopping first makes each failure cause exactly one retry. The old client is disposed before
    ''' a new one is assigned, which also moves the WithEvents handlers to the new client.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        If Drive.TextBox1.Text = "" Then
            Try
                If téléchargerfr IsNot Nothing Then téléchargerfr.Dispose()
                téléchargerfr = New System.Net.WebClient
                téléchargerfr.DownloadFileTaskAsync(New System.Uri(ipsite & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & "/" & Drive.ListBox1.SelectedItem), compte & Drive.ListBox1.SelectedItem)
                téléchargement = 1
            Catch ex As Exception
                Timer1.Start()
            End Try

        Else

            Try
                If téléchargerfr IsNot Nothing Then téléchargerfr.Dispose()
                téléchargerfr = New System.Net.WebClient
                téléchargerfr.DownloadFileTaskAsync(New System.Uri(ipsite & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & "/" & Drive.TextBox1.Text & "/" & Drive.ListBox1.SelectedItem), compte & Drive.ListBox1.SelectedItem)
                téléchargement = 1
            Catch ex As Exception
                Timer1.Start()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Retries the upload of the renamed file, which is still in compte because only a completed
    ''' upload deletes it.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Try

            If téléchargerfr2 IsNot Nothing Then téléchargerfr2.Dispose()
            téléchargerfr2 = New Net.WebClient
            téléchargerfr2.UploadFileTaskAsync(ipserver & "/" & "Utilisateur" & "/" & Drive2.ComboBox1.SelectedItem & "/" & "Dirve" & "/" & "(" & Drive.tcon & ")" & " " & Drive.ListBox1.SelectedItem, compte + "(" & Drive.tcon & ")" & " " & Drive.ListBox1.SelectedItem)

        Catch ex As Exception
            Timer2.Start()
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the first fetch, an exception here ends with échec. An empty archive keeps being
    ''' refetched.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        Try

            My.Computer.Network.DownloadFile(ipserver & "/Utilisateur/" & "/" & Drive2.ComboBox1.SelectedItem & "/" & "co.zip", compte + "co.zip")
            Dim lenght As New IO.FileInfo(compte + "co.zip")
            Select Case CInt(lenght.Length)
                Case 0
                    IO.File.Delete(compte + "co.zip")
                    Timer3.Start()
                Case Else
                    co()
            End Select

        Catch ex As Exception
            échec()
        End Try

    End Sub

    ''' <summary>
    ''' Closing is refused only while a transfer is flagged and no retry timer is waiting. For
    ''' example, a close during the upload shows the message and is cancelled. Once a timer is
    ''' pending or the flag is 0, every timer is stopped and the renamed copy is removed.
    ''' </summary>
    Private Sub Drive5_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If téléchargement = 1 AndAlso Not (Timer1.Enabled OrElse Timer2.Enabled OrElse Timer3.Enabled OrElse Timer4.Enabled) Then
            MsgBox("le partage du fichier: " & Drive.ListBox1.SelectedItem & "est en cours merci de patienter", MsgBoxStyle.Exclamation)
            e.Cancel = True
        Else
            Timer1.Stop()
            Timer2.Stop()
            Timer3.Stop()
            Timer4.Stop()
            If IO.File.Exists(compte + "(" & Drive.tcon & ")" & " " & Drive.ListBox1.SelectedItem) Then IO.File.Delete(compte + "(" & Drive.tcon & ")" & " " & Drive.ListBox1.SelectedItem)
        End If

    End Sub
    ''' <summary>
    ''' The files already in cozip are deleted first because ExtractToDirectory throws when a file
    ''' it would write already exists. cozip is joined to file names without a separator, so it must
    ''' end with one.
    ''' </summary>
    Public Sub co()
        If IO.Directory.Exists(cozip) Then
            For Each foundFile As String In IO.Directory.GetFiles(cozip)
                IO.File.Delete(foundFile)
            Next
        End If
        ZipFile.ExtractToDirectory(compte + "co.zip", cozip)
        IO.File.Delete(compte + "co.zip")
        mail()

    End Sub

    ''' <summary>
    ''' Repeats mail() once. Here the file is read outside the Try, and a failure only resets the
    ''' flag and reports the error, leaving the form open so it can be closed.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Timer4.Stop()
        Dim fichier As String = cozip + "mail.txt"
        Dim lines As String()
        lines = System.IO.File.ReadAllLines(fichier)
        Try
            Dim cipherText As Byte() = Convert.FromBase64String(lines(0))
            Dim clef As Byte()
            clef = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider
            des.Key = clef
            des.IV = clef
            Dim ct As System.Security.Cryptography.ICryptoTransform = des.CreateDecryptor()
            Dim decrypted As Byte() = ct.TransformFinalBlock(cipherText, 0, cipherText.Length)
            Dim texteclaire As String = Encoding.UTF8.GetString(decrypted)
            Using message As New MailMessage
            Using SMTP As New SmtpClient("mail48.lwspanel.com")
            Dim mails As String = texteclaire
            Dim txt As String = "l'utilisateur: " & Drive.tcon & " vous a partager le fichier: " & Drive.ListBox1.SelectedItem
            message.From = New MailAddress("noreply@partage.example")

            message.To.Add(mails)

            message.Subject = "partager Ficher lecteur média de: " & Drive.tcon
            message.Body = txt
            SMTP.Port = "587"
            SMTP.Credentials = New Net.NetworkCredential("noreply@partage.example", "YOUR_SMTP_PASSWORD")


            SMTP.EnableSsl = True
            'NOUS allons envoyer le message
            SMTP.Send(message)
            End Using
            End Using
            fini()
        Catch ex As Exception
            téléchargement = 0
            MsgBox("le mail de partage n'a pas pu être envoyé : " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
