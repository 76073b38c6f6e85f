Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports System.Security.Cryptography

''' <summary>
''' Sends a bug-report or change-request email built from the form's fields, in one of two layouts
''' chosen by the first line of the file at variable.comtpeco2: an account layout when that line is
''' 1, an anonymous one otherwise. Button1 pings first, then langfr2 validates, fetches the SMTP
''' password over HTTP, sends, clears the fields and closes the form. A failed send starts Timer2 in
''' the account layout or Timer1 in the anonymous one, and that handler retries once and then
''' reports the error. On load, a theme file may switch to dark colors, and in the account layout
''' the name is locked and the mail address is downloaded and decrypted through dlcozip, with one
''' retry through Timer3.
''' </summary>
Public Class Form18
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        langfr1()
    End Sub
    Sub langfr1()
        ' Tells the two Catch clauses apart: an exception thrown before the ping succeeded is
        ' treated as being offline, while one thrown later from langfr2 (a missing or non-numeric
        ' status file, for example) shows its own message and leaves the form open.
        Dim connecte As Boolean = False
        Try
            ' Ping throws rather than returning False when the host name can't be resolved, which
            ' is why the first Catch also closes the form.
            If My.Computer.Network.Ping("www.Google.com") Then
                connecte = True
                langfr2()
            Else
                MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
                Me.Close()
            End If
        Catch ex As Exception When Not connecte
            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    Sub langfr2()
        Dim infoconnecte = File.ReadAllLines(variable.comtpeco2)
        ' The line is read as text and converted to a number, so "1" matches; any other number
        ' selects the anonymous branch, non-numeric text throws, and an empty file throws an index
        ' error, both caught in langfr1.
        If infoconnecte(0) = 1 Then
            ' Only three fields are checked here because the name and mail boxes are filled and
            ' locked at load in this layout.
            If cbb.Text = "" Or cbq.Text = "" Or tbexplication.Text = "" Then
                MsgBox("vous devait remplir tous les casses", MsgBoxStyle.Critical)

                Exit Sub
            End If
            Try
                Dim vr1 As String = ""
                ' variable.beta picks the version line; for example beta = 0 with vr "2.1" gives
                ' "version: officiel 2.1", and any other value uses vr2 with the "Béta" label.
                If variable.beta = 0 Then
                    vr1 = "version: officiel " + variable.vr
                Else
                    vr1 = "version: Béta " + variable.vr2
                End If
                Dim passmail As String
                Using webclient As New WebClient
                    ' The password is downloaded again on every send; a download failure lands in
                    ' the Catch below and triggers the Timer2 retry like a failed send.
                    passmail = webclient.DownloadString("http://files.player.example/app/passmail.txt")
                End Using
                Dim nom = tbnom.Text
                Dim mail1 = tbmail.Text
                Dim quelletype = cbq.Text
                Dim bugcm = cbb.Text
                Dim explication = tbexplication.Text
                ' The body is one "label: value" line per field joined with CRLF, ending with the
                ' version line and the OS name; the prénom box is left out because it is hidden in
                ' this layout.
                Dim message = "compte lecteur média de: " + nom + vbCrLf + "mail: " + mail1 + vbCrLf + "bug ou modifycation: " + bugcm + vbCrLf + "quelle type: " + quelletype + vbCrLf + "explication: " + explication + vbCrLf + vr1 + vbCrLf + "OS: " + My.Computer.Info.OSFullName
                ' Both the message and the client are disposed when the block ends, whether Send
                ' succeeds or throws.
                Using email As New MailMessage, smtp As New SmtpClient("mail48.lwspanel.com")
                    email.From = New MailAddress("noreply@player.example")
                    email.To.Add("contact@player.example")
                    email.Subject = "bug ou modifycation"
                    email.Body = message
                    ' Port is an Integer, so the string "587" relies on implicit conversion; with
                    ' EnableSsl the client upgrades the connection through STARTTLS on this port.
                    smtp.Port = "587"
                    smtp.Credentials = New NetworkCredential("noreply@player.example", passmail)
                    smtp.EnableSsl = True
                    smtp.Send(email)
                End Using
                MsgBox("le message a été envoyé", MsgBoxStyle.Information)
                ' The fields are cleared only after Send returns, so a failed attempt keeps the
                ' user's text for the timer retry to reuse.
                tbnom.Text = ""
                tbprenom.Text = ""
                tbmail.Text = ""
                cbb.SelectedItem() = ""
                cbq.SelectedItem() = ""
                tbexplication.Text = ""
                Me.Close()
            Catch ex As Exception
                ' The account-layout retry runs on Timer2's next Tick and reads the same fields
                ' again.
                Timer2.Start()
            End Try
        Else
            ' The anonymous layout requires all six inputs, prénom included.
            If tbnom.Text = "" Or tbprenom.Text = "" Or tbmail.Text = "" Or cbb.Text = "" Or cbq.Text = "" Or tbexplication.Text = "" Then
                MsgBox("vous devait remplir tous les casses", MsgBoxStyle.Critical)

                Exit Sub
            End If
            Try
                Dim vr1 As String = ""
                If variable.beta = 0 Then
                    vr1 = "version: officiel " + variable.vr
                Else
                    vr1 = "version: Béta " + variable.vr2
                End If
                Dim passmail As String
                Using webclient As New WebClient
                    passmail = webclient.DownloadString("http://files.player.example/app/passmail.txt")
                End Using
                Dim nom = tbnom.Text
                Dim prenom = tbprenom.Text
                Dim mail1 = tbmail.Text
                Dim quelletype = cbq.Text
                Dim bugcm = cbb.Text
                Dim explication = tbexplication.Text
                Dim message = "nom: " + nom + vbCrLf + "prénom: " + prenom + vbCrLf + "mail: " + mail1 + vbCrLf + "bug ou modifycation: " + bugcm + vbCrLf + "quelle type: " + quelletype + vbCrLf + "explication: " + explication + vbCrLf + vr1 + vbCrLf + "OS: " + My.Computer.Info.OSFullName
                Using email As New MailMessage, smtp As New SmtpClient("mail48.lwspanel.com")
                    email.From = New MailAddress("noreply@player.example")
                    email.To.Add("contact@player.example")
                    email.Subject = "bug ou modifycation"
                    email.Body = message
                    smtp.Port = "587"
                    smtp.Credentials = New NetworkCredential("noreply@player.example", passmail)
                    smtp.EnableSsl = True
                    smtp.Send(email)
                End Using
                MsgBox("le message a été envoyé", MsgBoxStyle.Information)
                tbnom.Text = ""
                tbprenom.Text = ""
                tbmail.Text = ""
                cbb.SelectedItem() = ""
                cbq.SelectedItem() = ""
                tbexplication.Text = ""
                Me.Close()
            Catch ex As Exception
                ' Anonymous-layout retry; see Timer1_Tick.
                Timer1.Start()
            End Try
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first makes this a single retry: a second failure only shows a message and no
        ' timer is restarted.
        Timer1.Stop()
        Try
            ' Re-checked because the user may have emptied a field while the timer was pending.
            If tbnom.Text = "" Or tbprenom.Text = "" Or tbmail.Text = "" Or cbb.Text = "" Or cbq.Text = "" Or tbexplication.Text = "" Then
                MsgBox("vous devait remplir tous les casses", MsgBoxStyle.Critical)

                Exit Sub
            End If
            Dim passmail As String
            Using webclient As New WebClient
                passmail = webclient.DownloadString("http://files.player.example/app/passmail.txt")
            End Using
            Dim nom = tbnom.Text
            Dim prenom = tbprenom.Text
            Dim mail1 = tbmail.Text
            Dim quelletype = cbq.Text
            Dim bugcm = cbb.Text
            Dim explication = tbexplication.Text
            ' Unlike langfr2, this retry body leaves out the version and OS lines.
            Dim message = "nom: " + nom + vbCrLf + "prénom: " + prenom + vbCrLf + "mail: " + mail1 + vbCrLf + "bug ou modifycation: " + bugcm + vbCrLf + "quelle type: " + quelletype + vbCrLf + "explication: " + explication
            Using email As New MailMessage, smtp As New SmtpClient("mail48.lwspanel.com")
                email.From = New MailAddress("noreply@player.example")
                email.To.Add("contact@player.example")
                email.Subject = "bug ou modifycation"
                email.Body = message
                smtp.Port = "587"
                smtp.Credentials = New NetworkCredential("noreply@player.example", passmail)
                smtp.EnableSsl = True
                smtp.Send(email)
            End Using
            MsgBox("le message a été envoyé", MsgBoxStyle.Information)
            tbnom.Text = ""
            tbprenom.Text = ""
            tbmail.Text = ""
            cbb.SelectedItem() = ""
            cbq.SelectedItem() = ""
            tbexplication.Text = ""
            Me.Close()
        Catch ex As Exception
            MsgBox("le message n'a pas pu être envoyé" + vbCrLf + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Form18_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Defaults both combo boxes so that the account branch's check on cbb and cbq passes
        ' unless the user clears them.
        cbb.SelectedItem() = "bug"
        cbq.SelectedItem() = "le lecteur"
        Dim theme = File.ReadAllLines(variable.théme)
        ' The first line of the theme file is compared as a number, so only a value equal to 2
        ' applies the dark palette; anything else keeps the designer colors.
        If theme(0) = 2.0 Then
            Me.BackColor() = Color.FromArgb(64, 64, 64)
            Label1.ForeColor() = Color.White
            Label2.ForeColor() = Color.White
            Label3.ForeColor() = Color.White
            Label4.ForeColor() = Color.White
            Label5.ForeColor() = Color.White
            Label6.ForeColor() = Color.White
            Label7.ForeColor() = Color.White
            Button1.BackColor() = Color.FromArgb(64, 64, 64)
            Button1.ForeColor() = Color.White
            tbnom.ForeColor() = Color.White
            tbprenom.ForeColor() = Color.White
            tbmail.ForeColor() = Color.White
            tbnom.BackColor() = Color.FromArgb(64, 64, 64)
            tbprenom.BackColor() = Color.FromArgb(64, 64, 64)
            tbmail.BackColor() = Color.FromArgb(64, 64, 64)
            cbb.BackColor() = Color.FromArgb(64, 64, 64)
            cbb.ForeColor() = Color.White
            cbq.BackColor() = Color.FromArgb(64, 64, 64)
            cbq.ForeColor() = Color.White
            tbexplication.BackColor() = Color.FromArgb(64, 64, 64)
            tbexplication.ForeColor() = Color.White
        Else

        End If
        Dim infoconnecte = File.ReadAllLines(variable.comtpeco2)
        ' Its first line holds the account name shown in tbnom and used to build the mail download
        ' path.
        Dim infocompte = File.ReadAllLines(variable.compteco)
        If infoconnecte(0) = 1 Then
            Try
                Dim webclient As New WebClient
                Dim etatserveur = webclient.DownloadString("http://files.player.example/app/server%20temps.txt")
                ' The status text is compared as a number; when it equals 1 the fields stay
                ' editable, although langfr2 still takes the account branch because that depends
                ' only on the comtpeco2 file.
                If etatserveur = 1 Then

                Else
                    ' Locks name and mail, hides prénom, then fills the mail box from the server;
                    ' every exception in this block is swallowed by the empty Catch, so load
                    ' carries on regardless.
                    Label4.Text = "comtpe de : "
                    tbnom.ReadOnly = True
                    tbmail.ReadOnly = True
                    tbnom.Text = infocompte(0)
                    Label5.Hide()
                    tbprenom.Hide()
                    Call dlcozip()
                End If
            Catch ex As Exception
            End Try
        Else

        End If
    End Sub
    ''' <summary>
    ''' Downloads the account's mail.txt, for example name "alice" gives variable.ipsite &amp;
    ''' "utilisateur/alice/mail.txt", into the variable.cozip folder. An exception from dlcozip2
    ''' also reaches this Catch, so a decryption failure triggers the Timer3 retry too.
    ''' </summary>
    Sub dlcozip()
        Try
            My.Computer.Network.DownloadFile(variable.ipsite & "utilisateur/" & tbnom.Text & "/mail.txt", variable.cozip & "mail.txt")
            dlcozip2()
        Catch ex As Exception
            Timer3.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Depends on dlcozip or Timer3_Tick having just saved mail.txt in variable.cozip.
    ''' </summary>
    Sub dlcozip2()
        Dim myfils = File.ReadAllLines(variable.cozip & "mail.txt")

        Dim VX = myfils(0)

        ' The first line must be valid Base64; otherwise FromBase64String throws and the caller's
        ' Catch handles it.
        Dim KeyBytes() As Byte = System.Convert.FromBase64String(VX)
        ' DES needs an 8-byte key and IV, and the same bytes serve as both, so the UTF-8 length of
        ' this literal must stay exactly 8.
        Dim key() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
        Dim sin As New DESCryptoServiceProvider()
        sin.Key = key
        sin.IV = key
        Dim quelemo As ICryptoTransform = sin.CreateDecryptor
        ' With the provider's default CBC mode and PKCS7 padding, TransformFinalBlock decrypts the
        ' whole buffer and strips the padding, leaving the plain address bytes.
        Dim sekkit2() As Byte = quelemo.TransformFinalBlock(KeyBytes, 0, KeyBytes.Length)
        Dim srtx As String = System.Text.Encoding.UTF8.GetString(sekkit2)
        tbmail.Text = srtx
        ' Deletes every file in the variable.cozip folder, not only mail.txt, so nothing else
        ' should be kept there.
        Dim aryFi2 As String() = Directory.GetFiles(variable.cozip)
        For Each nzz As String In aryFi2
            Dim fichier As New FileInfo(nzz)
            File.Delete(nzz)
        Next
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' One retry of the mail download; on a second failure tbmail stays empty and a warning is
        ' shown.
        Timer3.Stop()
        Try
            My.Computer.Network.DownloadFile(variable.ipsite & "utilisateur/" & tbnom.Text & "/mail.txt", variable.cozip & "mail.txt")
            dlcozip2()
        Catch ex As Exception
            MsgBox("impossible de récupérer l'adresse mail du compte" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Single retry for the account layout; it runs no field validation of its own and rebuilds
        ' the same body as langfr2's account branch, version and OS lines included.
        Timer2.Stop()
        Try
            Dim vr1 As String = ""
            If variable.beta = 0 Then
                vr1 = "version: officiel " + variable.vr
            Else
                vr1 = "version: Béta " + variable.vr2
            End If
            Dim passmail As String
            Using webclient As New WebClient
                passmail = webclient.DownloadString("http://files.player.example/app/passmail.txt")
            End Using
            Dim nom = tbnom.Text
            Dim mail1 = tbmail.Text
            Dim quelletype = cbq.Text
            Dim bugcm = cbb.Text
            Dim explication = tbexplication.Text
            Dim message = "compte lecteur média de: " + nom + vbCrLf + "mail: " + mail1 + vbCrLf + "bug ou modifycation: " + bugcm + vbCrLf + "quelle type: " + quelletype + vbCrLf + "explication: " + explication + vbCrLf + vr1 + vbCrLf + "OS: " + My.Computer.Info.OSFullName
            Using email As New MailMessage, smtp As New SmtpClient("mail48.lwspanel.com")
                email.From = New MailAddress("noreply@player.example")
                email.To.Add("contact@player.example")
                email.Subject = "bug ou modifycation"
                email.Body = message
                smtp.Port = "587"
                smtp.Credentials = New NetworkCredential("noreply@player.example", passmail)
                smtp.EnableSsl = True
                smtp.Send(email)
            End Using
            MsgBox("le message a été envoyé", MsgBoxStyle.Information)
            tbnom.Text = ""
            tbprenom.Text = ""
            tbmail.Text = ""
            cbb.SelectedItem() = ""
            cbq.SelectedItem() = ""
            tbexplication.Text = ""
            Me.Close()
        Catch ex As Exception
            MsgBox("le message n'a pas pu être envoyé" + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub
End Class
