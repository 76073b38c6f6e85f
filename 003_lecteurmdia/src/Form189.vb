Imports System.IO
Imports System.Net
''' <summary>
''' Collects a request to add a series and e-mails it to a fixed contact address over authenticated
''' SMTP, after a ping confirms the network is reachable. The first line of the file at comtpeco2
''' picks the mode. When it reads 1, Load fills the name from compteco and downloads and decrypts
''' the e-mail address, so only the series box is required. Otherwise all four text boxes must be
''' filled. The SMTP password is downloaded over HTTP right before each send. Failures start Timer1,
''' Timer2 or Timer3, whose handlers retry once and then ask the user whether to try again.
''' </summary>
Public Class Form189
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        langfr1()

    End Sub
    ''' <summary>
    ''' Treats a ping that throws, for example when no network is available, the same as a failed
    ''' ping: it warns and closes the form instead of attempting the send.
    ''' </summary>
    Sub langfr1()
        Try
            If My.Computer.Network.Ping("www.Google.com") Then
                langfr2()
            Else
                MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
            Me.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Does the whole send in the foreground. Any exception outside the inner Try, such as
    ''' comtpeco2 being missing or empty so pas(0) is out of range, falls to the outer Catch and
    ''' starts the Timer1 retry.
    ''' </summary>
    Sub langfr2()
        Try
            Dim pas() As String = IO.File.ReadAllLines(comtpeco2)
            ' pas(0) is a string compared to the number 1, so VB converts it numerically. A first
            ' line of "1" or "1.0" selects account mode, and a non-numeric line throws and ends up
            ' in Timer1.
            If pas(0) = 1 Then
                ' In account mode the name and mail boxes were filled and locked by Load and the
                ' first-name box is hidden, so only the series is checked.
                If tbfilm.Text = "" Then
                    MsgBox("vous devait remplir tous les casses", MsgBoxStyle.Critical)
                    Return
                End If
                Dim vr As String = ""
                ' Any nonzero beta labels the build as beta. The version line lets the recipient
                ' see which build sent the request.
                If beta = 0 Then
                    vr = "version: officiel " & variable.vr
                Else
                    vr = "version: Béta " & variable.vr
                End If

                Try
                    Dim objclientwebb As New System.Net.WebClient
                    Dim passs As String
                    Try
                        ' The SMTP password is not stored locally; it is fetched fresh for each
                        ' attempt, so a download failure aborts the send like an SMTP failure
                        ' would.
                        passs = objclientwebb.DownloadString("http://app.videohub.example/app/passmail.txt")
                    Finally
                        objclientwebb.Dispose()
                    End Try
                    Dim nom As String = tbnom.Text
                    Dim mail As String = tbmail.Text
                    Dim film As String = tbfilm.Text
                    ' For example, with name Dupont, series X and beta 0, the body reads "compte
                    ' lecteur média de: Dupont", "mail: …", "Série: X", "version: officiel "
                    ' followed by variable.vr, one per line.
                    Dim texts As String = "compte lecteur média de: " & nom & vbNewLine & "mail: " & mail & vbNewLine & "Série: " & film & vbNewLine & vr
                    Dim objMailMsg As New System.Net.Mail.MailMessage
                    Dim objSmtp As New System.Net.Mail.SmtpClient("mail48.lwspanel.com")
                    Try
                        objMailMsg.From = New System.Net.Mail.MailAddress("noreply@videohub.example")
                        objMailMsg.To.Add("contact@videohub.example")
                        objMailMsg.Subject = "Série à ajouter"
                        objMailMsg.Body = texts
                        ' The string is implicitly converted to the Integer port. 587 with
                        ' EnableSsl uses STARTTLS submission.
                        objSmtp.Port = "587"
                        objSmtp.Credentials = New System.Net.NetworkCredential("noreply@videohub.example", passs)
                        objSmtp.EnableSsl = True

                        objSmtp.Send(objMailMsg)
                    Finally
                        objMailMsg.Dispose()
                        objSmtp.Dispose()
                    End Try
                    MsgBox("le message a été envoyé", MsgBoxStyle.Information)
                    tbfilm.Text = ""
                    tbnom.Text = ""
                    tbprenom.Text = ""
                    tbmail.Text = ""
                    ' Return keeps account mode from falling through into the four-field path
                    ' below.
                    Me.Close()
                    Return
                Catch ex As Exception
                    ' Account-mode failures go to Timer2, which resends the same account-style
                    ' body rather than the four-field one.
                    Timer2.Start()
                    Return
                End Try

            End If
            ' Outside account mode every field is required, including the first name, which is
            ' visible only in this mode.
            If tbnom.Text = "" Or tbprenom.Text = "" Or tbmail.Text = "" Or tbfilm.Text = "" Then
                MsgBox("vous devait remplir tous les casses", MsgBoxStyle.Critical)
                Return
            End If


            Dim vr2 As String = ""
            If beta = 0 Then
                vr2 = "version: officiel " & variable.vr
            Else
                vr2 = "version: Béta " & variable.vr
            End If

            Dim objclientweb As New System.Net.WebClient
            Dim pass As String
            Try
                pass = objclientweb.DownloadString("http://app.videohub.example/app/passmail.txt")
            Finally
                objclientweb.Dispose()
            End Try
            Dim nomm As String = tbnom.Text
            Dim prenomm As String = tbprenom.Text
            Dim mailm As String = tbmail.Text
            Dim filmm As String = tbfilm.Text
            Dim text As String = "nom: " & nomm & vbNewLine & "prénom: " & prenomm & vbNewLine & "mail: " & mailm & vbNewLine & "Série: " & filmm & vbNewLine & vr2
            Dim objMailMessage As New System.Net.Mail.MailMessage
            Dim objSmtpClient As New System.Net.Mail.SmtpClient("mail48.lwspanel.com")
            Try
                objMailMessage.From = New System.Net.Mail.MailAddress("noreply@videohub.example")
                objMailMessage.To.Add("contact@videohub.example")
                objMailMessage.Subject = "Série à ajouter"
                objMailMessage.Body = text
                objSmtpClient.Port = "587"
                objSmtpClient.Credentials = New System.Net.NetworkCredential("noreply@videohub.example", pass)
                objSmtpClient.EnableSsl = True
                objSmtpClient.Send(objMailMessage)
            Finally
                objMailMessage.Dispose()
                objSmtpClient.Dispose()
            End Try
            MsgBox("le message a été envoyé", MsgBoxStyle.Information)
            tbfilm.Text = ""
            tbnom.Text = ""
            tbprenom.Text = ""
            tbmail.Text = ""
            Me.Close()
        Catch ex As Exception
            ' Retrying from a timer tick returns control to the form first, so the user sees the
            ' form before the retry prompt.
            Timer1.Start()
        End Try
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first makes each tick a single attempt; the timer only runs again if the user
        ' answers Yes.
        Timer1.Stop()
        Try
            If tbnom.Text = "" Or tbprenom.Text = "" Or tbmail.Text = "" Or tbfilm.Text = "" Then
                MsgBox("vous devait remplir tous les casses", MsgBoxStyle.Critical)
                Return
            End If
            Dim objclientweb As New System.Net.WebClient
            Dim pass As String
            Try
                pass = objclientweb.DownloadString("http://app.videohub.example/app/passmail.txt")
            Finally
                objclientweb.Dispose()
            End Try
            Dim nomm As String = tbnom.Text
            Dim prenomm As String = tbprenom.Text
            Dim mailm As String = tbmail.Text
            Dim filmm As String = tbfilm.Text
            ' Unlike langfr2, this retry body has no version line.
            Dim text As String = "nom: " & nomm & vbNewLine & "prénom: " & prenomm & vbNewLine & "mail: " & mailm & vbNewLine & "Série: " & filmm
            Dim objMailMessage As New System.Net.Mail.MailMessage
            Dim objSmtpClient As New System.Net.Mail.SmtpClient("mail48.lwspanel.com")
            Try
                objMailMessage.From = New System.Net.Mail.MailAddress("noreply@videohub.example")
                objMailMessage.To.Add("contact@videohub.example")
                objMailMessage.Subject = "Série à ajouter"
                objMailMessage.Body = text
                objSmtpClient.Port = "587"
                objSmtpClient.Credentials = New System.Net.NetworkCredential("noreply@videohub.example", pass)
                objSmtpClient.EnableSsl = True
                objSmtpClient.Send(objMailMessage)
            Finally
                objMailMessage.Dispose()
                objSmtpClient.Dispose()
            End Try
            MsgBox("le message a été envoyé", MsgBoxStyle.Information)
            tbfilm.Text = ""
            tbnom.Text = ""
            tbprenom.Text = ""
            tbmail.Text = ""
            Me.Close()
        Catch ex As Exception
            ' Declining leaves the form open with its fields intact, so the user can press Button1
            ' again.
            If MsgBox("Le message n'a pas pu être envoyé. Réessayer ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then
                Timer1.Start()
            End If
        End Try
    End Sub

    Private Sub Form189_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A first line of 2 selects the dark palette. The value is compared numerically, and any
        ' other value keeps the designer colours.
        Dim what() As String = IO.File.ReadAllLines(théme)
        If what(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White

            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White

            tbnom.BackColor = Color.FromArgb(64, 64, 64)
            tbnom.ForeColor = Color.White
            tbprenom.BackColor = Color.FromArgb(64, 64, 64)
            tbprenom.ForeColor = Color.White
            tbmail.BackColor = Color.FromArgb(64, 64, 64)
            tbmail.ForeColor = Color.White
            tbfilm.BackColor = Color.FromArgb(64, 64, 64)
            tbfilm.ForeColor = Color.White
        Else

        End If

        ' Both files are read outside any Try, so a missing file makes Load throw before the form
        ' is shown.
        Dim pasm() As String = IO.File.ReadAllLines(comtpeco2)
        Dim pasm2() As String = IO.File.ReadAllLines(compteco)

        If pasm(0) = 1 Then
            Try
                ' Account setup only happens with a successful ping. Offline or on ping failure,
                ' the form stays in the four-field layout.
                If My.Computer.Network.Ping("www.google.com") Then
                    Label1.Text = "comtpe de : "
                    tbnom.ReadOnly = True
                    tbmail.ReadOnly = True
                    ' The account name doubles as the folder name in the download URL used by
                    ' dlcozip.
                    tbnom.Text = pasm2(0)
                    Label2.Hide()
                    tbprenom.Hide()
                    dlcozip()
                Else


                End If

            Catch ex As Exception


            End Try
        Else

        End If
        Return

    End Sub
    ''' <summary>
    ''' Errors in the download or in dlcozip2's decoding both land here and hand off to Timer3.
    ''' </summary>
    Sub dlcozip()
        Try
            ' Downloads into the cozip folder. cozip must already end with a path separator,
            ' because the file name is appended directly.
            My.Computer.Network.DownloadFile(ipsite & "utilisateur/" & tbnom.Text & "/mail.txt", cozip & "mail.txt")
            dlcozip2()
        Catch ex As Exception
            Timer3.Start()
        End Try
    End Sub
    Sub dlcozip2()
        Dim myvalue() As String = IO.File.ReadAllLines(cozip & "mail.txt")
        ' The first line of the downloaded file is expected to be Base64 ciphertext; bad Base64
        ' throws FormatException to the caller's retry.
        Dim bytedata() As Byte = Convert.FromBase64String(myvalue(0))
        Dim byKey() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")

        ' Uses single DES in the provider's default CBC mode with PKCS7 padding, which
        ' TransformFinalBlock strips on decryption.
        Dim myTripleDES As New System.Security.Cryptography.DESCryptoServiceProvider

        ' DES requires an 8-byte key and IV, so the literal's UTF-8 encoding must be exactly 8
        ' bytes or these assignments throw. The same bytes serve as both key and IV.
        myTripleDES.Key = byKey
        myTripleDES.IV = byKey

        Dim myDecryptor As System.Security.Cryptography.ICryptoTransform = myTripleDES.CreateDecryptor()
        Dim ab() As Byte = myDecryptor.TransformFinalBlock(bytedata, 0, bytedata.Length)
        Dim sret As String = System.Text.Encoding.UTF8.GetString(ab)
        ' The decrypted address goes straight into the read-only mail box and is later copied into
        ' the mail body.
        tbmail.Text = sret


        ' Empties the entire cozip folder, not only mail.txt, so the plaintext source is removed
        ' and every retry downloads again.
        Dim files() As String = Directory.GetFiles(cozip)
        For Each filePath In files
            Dim finfo As New FileInfo(filePath)
            File.Delete(filePath)
        Next
    End Sub
    ''' <summary>
    ''' Retries the account-mode send that langfr2 started. It skips the series check because that
    ''' check already passed before the first attempt.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Try
            Dim vr As String = ""
            If beta = 0 Then
                vr = "version: officiel " & variable.vr
            Else
                vr = "version: Béta " & variable.vr
            End If
            Dim objclientwebb As New System.Net.WebClient
            Dim passs As String
            Try
                passs = objclientwebb.DownloadString("http://app.videohub.example/app/passmail.txt")
            Finally
                objclientwebb.Dispose()
            End Try
            Dim nom As String = tbnom.Text
            Dim mail As String = tbmail.Text
            Dim film As String = tbfilm.Text
            Dim texts As String = "compte lecteur média de: " & nom & vbNewLine & "mail: " & mail & vbNewLine & "Série: " & film & vbNewLine & vr
            Dim objMailMsg As New System.Net.Mail.MailMessage
            Dim objSmtp As New System.Net.Mail.SmtpClient("mail48.lwspanel.com")
            Try
                objMailMsg.From = New System.Net.Mail.MailAddress("noreply@videohub.example")
                objMailMsg.To.Add("contact@videohub.example")
                objMailMsg.Subject = "Série à ajouter"
                objMailMsg.Body = texts
                objSmtp.Port = "587"
                objSmtp.Credentials = New System.Net.NetworkCredential("noreply@videohub.example", passs)
                objSmtp.EnableSsl = True

                objSmtp.Send(objMailMsg)
            Finally
                objMailMsg.Dispose()
                objSmtp.Dispose()
            End Try
            MsgBox("le message a été envoyé", MsgBoxStyle.Information)
            tbfilm.Text = ""
            tbnom.Text = ""
            ' tbprenom is not cleared here because it is hidden and unused in account mode.
            tbmail.Text = ""
            Me.Close()
            Return
        Catch ex As Exception
            ' Answering Yes re-arms Timer2, so the next tick runs this same handler and downloads
            ' the password again.
            If MsgBox("Le message n'a pas pu être envoyé. Réessayer ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then
                Timer2.Start()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Repeats dlcozip's download and decryption once per tick until it succeeds or the user
    ''' declines.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        Try
            My.Computer.Network.DownloadFile(ipsite & "utilisateur/" & tbnom.Text & "/mail.txt", cozip & "mail.txt")
            dlcozip2()
        Catch ex As Exception
            ' Declining leaves tbmail empty. The account-mode send then goes out with a blank mail
            ' line, since only the series is validated.
            If MsgBox("L'adresse mail n'a pas pu être récupérée. Réessayer ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then
                Timer3.Start()
            End If
        End Try
    End Sub
End Class
