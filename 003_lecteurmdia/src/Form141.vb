Imports System.IO
Imports System.IO.Compression
Imports System.Data.OleDb
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text
Imports System.Security.Cryptography
Imports System.Math
Imports System.Net
Imports System.Net.Mail

''' <summary>
''' Email verification form: on load it shows a random "LM-" code and mails it to the user's
''' address. Button1 accepts the user only when the typed text matches that code.
''' </summary>
Public Class Form141
    Private Sub Form141_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim theme() As String = File.ReadAllLines(variable.théme)

        If theme(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
        Else

        End If
        ' The code is generated after theming so Label1 already holds it when the mail is sent.
        Gencode()
    End Sub
    Sub mail()
        Try

            ' The encrypted address file is fetched from a per-user folder named after
            ' Form3.TextBox7. A failed download, or a read or decrypt error in mail2 outside its
            ' own Try, starts Timer2 for one retry.
            My.Computer.Network.DownloadFile(variable.ipsite & "utilisateur/" & Form3.TextBox7.Text & "/mail.txt", variable.cozip + "mail.txt")
            mail2()
        Catch ex As Exception
            Timer2.Start()
        End Try

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The match is exact and case-sensitive, so the "LM-" prefix must be typed too.
        If TextBox1.Text = Label1.Text Then
            Form3.co7()
            Me.Close()
        Else
            MsgBox("le code de vérification est incorect", vbExclamation)
        End If

    End Sub
    Function Gencode() As Integer
        Dim rd As Integer
        Dim code As New RNGCryptoServiceProvider
        Try
            Dim randomBytes(3) As Byte
            code.GetBytes(randomBytes)
            ' Four random bytes give a UInt32 from 0 to 4294967295. Mod 999998 gives 0–999997, and
            ' +1 gives 1–999998, which always fits CInt; for example 1000000 mod 999998 = 2,
            ' giving 3.
            rd = CInt((BitConverter.ToUInt32(randomBytes, 0) Mod 999998UI) + 1UI)
            ' Right keeps at most six digits and adds no padding, so rd = 3 yields "LM-3" and rd =
            ' 999998 yields "LM-999998".
            Label1.Text = "LM-" + Strings.Right(rd.ToString, 6)
            mail()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This is a self-retrying variant of mail2. It is stopped first to avoid re-entry, and only
    ''' send-stage failures restart it; read and decrypt errors escape the handler.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()

        Dim file4 As String = variable.cozip + "/mail.txt"
        Dim lines4() As String = System.IO.File.ReadAllLines(file4)
        ' The file's first line is Base64 DES ciphertext. The same UTF-8 key bytes serve as both
        ' Key and IV, and DES needs exactly 8 bytes.
        Dim toDecode_byte1 As Byte() = Convert.FromBase64String(lines4(0))
        Dim keys1 As Byte() = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
        Dim objdesprovider1 As DESCryptoServiceProvider = New DESCryptoServiceProvider()
        objdesprovider1.Key = keys1
        objdesprovider1.IV = keys1
        Dim objtransform1 As ICryptoTransform = objdesprovider1.CreateDecryptor()
        ' With the default CBC mode and PKCS7 padding, TransformFinalBlock decrypts the whole
        ' buffer in one call and strips the padding.
        Dim decode_byte1 As Byte() = objtransform1.TransformFinalBlock(toDecode_byte1, 0, toDecode_byte1.Length)
        ' The decrypted text becomes the recipient address below.
        Dim result1 As System.String = System.Text.Encoding.UTF8.GetString(decode_byte1)

        Try
            Dim webClient3 As New System.Net.WebClient()
            ' The SMTP password is the whole body of a remote text file, fetched again on every
            ' attempt.
            Dim result3 As String = webClient3.DownloadString("http://files.app-mail.example/app/passmail.txt")

            Dim body As String = "le code de vérification est le: " + Label1.Text

            Dim smtpAddress As String = "mail48.lwspanel.com"
            Dim portNumber As Integer = 587
            Dim emailFrom As String = "noreply@app-mail.example"
            Dim emailTo As String = result1
            Dim subject As String = "vérification de connection"
            Dim Password As String = result3

            Dim mail As New MailMessage()
            Dim smtp As New SmtpClient(smtpAddress)

            mail.From = New MailAddress(emailFrom)
            mail.To.Add(emailTo)
            mail.Subject = subject
            mail.Body = body

            smtp.Port = portNumber
            smtp.Credentials = New Net.NetworkCredential(emailFrom, Password)
            smtp.EnableSsl = True
            smtp.Send(mail)
            ' The local copy is deleted only after a successful send, so it remains for the next
            ' retry.
            IO.File.Delete(variable.cozip + "mail.txt")
            MsgBox("le code de vérification a été envoyé a l'addresse mail", vbInformation)
        Catch ex1 As Exception
            Timer1.Start()
        End Try


    End Sub
    ''' <summary>
    ''' The same send as Timer1_Tick, except that it disposes its objects and reports failure once
    ''' instead of retrying. Its read and decrypt steps sit outside the Try, so their errors reach
    ''' the caller's Catch.
    ''' </summary>
    Sub mail2()
        Dim file4 As String = variable.cozip + "/mail.txt"
        Dim lines4() As String = System.IO.File.ReadAllLines(file4)
        Dim toDecode_byte1 As Byte() = Convert.FromBase64String(lines4(0))
        Dim keys1 As Byte() = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
        Dim objdesprovider1 As DESCryptoServiceProvider = New DESCryptoServiceProvider()
        objdesprovider1.Key = keys1
        objdesprovider1.IV = keys1
        Dim objtransform1 As ICryptoTransform = objdesprovider1.CreateDecryptor()
        Dim decode_byte1 As Byte() = objtransform1.TransformFinalBlock(toDecode_byte1, 0, toDecode_byte1.Length)
        objtransform1.Dispose()
        objdesprovider1.Dispose()
        Dim result1 As System.String = System.Text.Encoding.UTF8.GetString(decode_byte1)

        Try
            Dim webClient3 As New System.Net.WebClient()
            Dim result3 As String = webClient3.DownloadString("http://files.app-mail.example/app/passmail.txt")
            webClient3.Dispose()

            Dim body As String = "le code de vérification est le: " + Label1.Text

            Dim smtpAddress As String = "mail48.lwspanel.com"
            Dim portNumber As Integer = 587
            Dim emailFrom As String = "noreply@app-mail.example"
            Dim emailTo As String = result1
            Dim subject As String = "vérification de connection"
            Dim Password As String = result3

            ' Using disposes the message and the client even when Send throws.
            Using mail As New MailMessage(), smtp As New SmtpClient(smtpAddress)

                mail.From = New MailAddress(emailFrom)
                mail.To.Add(emailTo)
                mail.Subject = subject
                mail.Body = body

                smtp.Port = portNumber
                smtp.Credentials = New Net.NetworkCredential(emailFrom, Password)
                smtp.EnableSsl = True
                smtp.Send(mail)
            End Using
            IO.File.Delete(variable.cozip + "mail.txt")
            MsgBox("le code de vérification a été envoyé a l'addresse mail", vbInformation)
        Catch ex1 As Exception
            ' There is no retry here; the code in Label1 stays valid for Button1 to check.
            MsgBox("l'envoi du code de vérification a échoué", vbExclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Timer2 gives one retry of the download: it stops itself and is never restarted, so a second
    ''' failure ends with a message.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Try
            My.Computer.Network.DownloadFile(variable.ipsite & "utilisateur/" & Form3.TextBox7.Text & "/mail.txt", variable.cozip + "mail.txt")
            mail2()
        Catch ex As Exception
            MsgBox("impossible de récupérer l'adresse mail", vbExclamation)
        End Try
    End Sub
End Class
