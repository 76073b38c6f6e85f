Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.Runtime
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Diagnostics.CodeAnalysis
Imports System.Drawing.Drawing2D
Imports Guna.UI.WinForms
Imports System.Net.Mail

''' <summary>
''' Lets a user report a store playlist to the staff by e-mail and, on the account path, sends that
''' user a confirmation at their own stored address. On load the form takes the playlist name and
''' category from whichever playliststore list variable.payliststorelit points to. The send button
''' checks connectivity, then mal1 picks either the anonymous path (mail) or the account path
''' (mail2, then mail3 to fetch the user's stored address, then mail4 to decrypt it and send the
''' confirmation). When a step fails it starts its own timer, whose tick retries that same step once
''' and shows the error if the retry also fails. On success the playlist fields and the shared flag
''' are reset and the form closes.
''' </summary>
Public Class signalezplaylist

    ''' <summary>
    ''' Playlist name taken in Load and put into every message; cleared after a successful send.
    ''' </summary>
    Dim nom As String = ""
    ''' <summary>
    ''' Category label chosen in Load from the list number.
    ''' </summary>
    Dim catégorie As String = ""
    ''' <summary>
    ''' Holds the decrypted recipient address of the confirmation mail.
    ''' </summary>
    Dim maillecteur As String = ""

    ''' <summary>
    ''' Applies the dark theme if it is selected, then binds the report to the playlist selected on
    ''' the store form.
    ''' </summary>
    Private Sub signalezplaylist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignestheme() As String = IO.File.ReadAllLines(variable.théme)
        ' VB compares the line with 2 as a number, so "2" gives dark grey (64,64,64) with white
        ' text, any other number keeps the designer colours, and text that is not a number throws.
        If lignestheme(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            ' Base, hover, pressed and line colours all get the same grey, so the button shows no
            ' highlight when hovered or pressed.
            GunaAdvenceButton1.BackColor = Color.FromArgb(64, 64, 64)
            GunaAdvenceButton1.OnHoverBaseColor = Color.FromArgb(64, 64, 64)
            GunaAdvenceButton1.OnHoverBorderColor = Color.FromArgb(64, 64, 64)
            GunaAdvenceButton1.OnHoverLineColor = Color.FromArgb(64, 64, 64)
            GunaAdvenceButton1.OnPressedColor = Color.FromArgb(64, 64, 64)
            GunaAdvenceButton1.LineColor = Color.FromArgb(64, 64, 64)
            GunaAdvenceButton1.BaseColor = Color.FromArgb(64, 64, 64)
            GunaAdvenceButton1.ForeColor = Color.White
            GunaAdvenceButton1.OnHoverForeColor = Color.White
            Label1.ForeColor = Color.White
            TextBox1.ForeColor = Color.White
        Else

        End If

        ' Each opening starts with an empty explanation box.
        TextBox1.Clear()
        ' variable.payliststorelit names the open store list: 1 autre, 2 classique, 3 jazz, 4 rap,
        ' 5 youtube, 6 libre de droit. For example, 4 reads ListBox4's selection and sets the
        ' category to "rap". Any other value leaves the title and both fields unchanged.
        If variable.payliststorelit = 1 Then
            Me.Text = "signalez: " & playliststore.ListBox1.SelectedItem
            GunaAdvenceButton1.Text = "signalez: " & playliststore.ListBox1.SelectedItem
            nom = playliststore.ListBox1.SelectedItem
            catégorie = "autre"
        ElseIf variable.payliststorelit = 2 Then
            Me.Text = "signalez: " & playliststore.ListBox2.SelectedItem
            GunaAdvenceButton1.Text = "signalez: " & playliststore.ListBox2.SelectedItem
            nom = playliststore.ListBox2.SelectedItem
            catégorie = "classique"
        ElseIf variable.payliststorelit = 3 Then
            Me.Text = "signalez: " & playliststore.ListBox3.SelectedItem
            GunaAdvenceButton1.Text = "signalez: " & playliststore.ListBox3.SelectedItem
            nom = playliststore.ListBox3.SelectedItem
            catégorie = "jazz"
        ElseIf variable.payliststorelit = 4 Then
            Me.Text = "signalez: " & playliststore.ListBox4.SelectedItem
            GunaAdvenceButton1.Text = "signalez: " & playliststore.ListBox4.SelectedItem
            nom = playliststore.ListBox4.SelectedItem
            catégorie = "rap"
        ElseIf variable.payliststorelit = 5 Then
            Me.Text = "signalez: " & playliststore.ListBox5.SelectedItem
            GunaAdvenceButton1.Text = "signalez: " & playliststore.ListBox5.SelectedItem
            nom = playliststore.ListBox5.SelectedItem
            catégorie = "youtube"
        ElseIf variable.payliststorelit = 6 Then
            Me.Text = "signalez: " & playliststore.ListBox6.SelectedItem
            GunaAdvenceButton1.Text = "signalez: " & playliststore.ListBox6.SelectedItem
            nom = playliststore.ListBox6.SelectedItem
            catégorie = "libre de droit"
        Else

        End If
    End Sub

    ''' <summary>
    ''' Refuses an empty explanation, then sends only if a ping to a public host succeeds. A ping
    ''' that throws, for example when the name lookup fails, gives the same message as a failed
    ''' ping.
    ''' </summary>
    Private Sub GunaAdvenceButton1_Click(sender As Object, e As EventArgs) Handles GunaAdvenceButton1.Click
        If TextBox1.Text = "" Then
            MsgBox("merci d'expliquez le signalement", MsgBoxStyle.Exclamation)
        Else
            Try
                If My.Computer.Network.Ping("www.google.com") Then
                    mal1()
                Else
                    MsgBox("vous n'être pas connecter a internet", MsgBoxStyle.Critical)
                End If
            Catch ex As Exception
                MsgBox("vous n'être pas connecter a internet", MsgBoxStyle.Critical)
            End Try
        End If

    End Sub

    ' The mail account's password, read from the server before each send.
    Private Function lirepassmail() As String
        ' Using disposes the WebClient after the download. The whole response body, including any
        ' trailing newline, becomes the password.
        Using client As New WebClient
            Return client.DownloadString("http://files.example/app/passmail.txt")
        End Using
    End Function

    ''' <summary>
    ''' Anonymous path: sends the staff report with no account name. On success it clears the
    ''' playlist fields and resets variable.payliststorelit to 0, so the next opening starts
    ''' unbound. On any failure it hands one retry to Timer1.
    ''' </summary>
    Sub mail()
        Try
            Dim passmail As String = lirepassmail()
            Dim to5 = "contact@player.example"
            ' Body layout: playlist line, category line, a fixed "reported by a user" line, a
            ' blank line, the heading, another blank line, then the text typed in TextBox1.
            Dim msg = "La playlist: " + nom + vbNewLine + "catégorie: " + catégorie + vbNewLine + "signaler par un utilisateur" + vbNewLine + vbNewLine + "explication du signalement: " + vbNewLine + vbNewLine + TextBox1.Text
            Using j As New MailMessage, Smtp_Server As New SmtpClient("mail48.lwspanel.com")
                j.From = New MailAddress("noreply@player.example")
                j.To.Add(to5)
                j.Subject = "playlist signalé"
                j.Body = msg
                ' The string "587" converts implicitly to the Integer port. With EnableSsl set,
                ' SmtpClient upgrades the connection with STARTTLS before it sends the
                ' credentials.
                Smtp_Server.Port = "587"
                Smtp_Server.Credentials = New Net.NetworkCredential("noreply@player.example", passmail)
                Smtp_Server.EnableSsl = True
                ' Send is synchronous, so the form stays frozen until the server answers or the
                ' client times out.
                Smtp_Server.Send(j)
            End Using
            nom = ""
            catégorie = ""
            variable.payliststorelit = 0
            MsgBox("Le signalement a êtê transmis au staff", MsgBoxStyle.Information)
            Me.Close()
        Catch ex As Exception
            ' The form stays open, so the retry uses the same typed explanation.
            Timer1.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Single retry of mail. The timer is stopped first, so a second failure cannot schedule
    ''' another attempt; that failure is shown to the user instead.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Try
            Dim passmail As String = lirepassmail()
            Dim to5 = "contact@player.example"
            Dim msg = "La playlist: " + nom + vbNewLine + "catégorie: " + catégorie + vbNewLine + "signaler par un utilisateur" + vbNewLine + vbNewLine + "explication du signalement: " + vbNewLine + vbNewLine + TextBox1.Text
            Using j As New MailMessage, Smtp_Server As New SmtpClient("mail48.lwspanel.com")
                j.From = New MailAddress("noreply@player.example")
                j.To.Add(to5)
                j.Subject = "playlist signalé"
                j.Body = msg
                Smtp_Server.Port = "587"
                Smtp_Server.Credentials = New Net.NetworkCredential("noreply@player.example", passmail)
                Smtp_Server.EnableSsl = True
                Smtp_Server.Send(j)
            End Using
            nom = ""
            catégorie = ""
            variable.payliststorelit = 0
            MsgBox("Le signalement a êtê transmis au staff", MsgBoxStyle.Information)
            Me.Close()
        Catch ex As Exception
            MsgBox("le signalement n'a pas pu être envoyé : " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The first line of the connection file chooses the path: 0 sends the report anonymously, and
    ''' any other value sends it in the account's name followed by a confirmation mail. The file
    ''' needs at least one line.
    ''' </summary>
    Sub mal1()
        Dim lignesconnecte() As String = IO.File.ReadAllLines(variable.comtpeco2)
        If lignesconnecte(0) = 0 Then
            mail()
        Else
            mail2()
        End If

    End Sub

    ''' <summary>
    ''' Account path, first step: the report carries the account name from the first line of
    ''' variable.compteco. On success it moves on to mail3 without clearing state, because the
    ''' confirmation still needs nom and catégorie. On failure it schedules one retry through
    ''' Timer2.
    ''' </summary>
    Sub mail2()
        Try
            Dim lignescompte() As String = IO.File.ReadAllLines(variable.compteco)
            Dim passmail As String = lirepassmail()
            Dim to5 = "contact@player.example"
            Dim msg = "La playlist: " + nom + vbNewLine + "catégorie: " + catégorie + vbNewLine + "signaler par: " + lignescompte(0) + vbNewLine + vbNewLine + "explication du signalement: " + vbNewLine + vbNewLine + TextBox1.Text
            Using j As New MailMessage, Smtp_Server As New SmtpClient("mail48.lwspanel.com")
                j.From = New MailAddress("noreply@player.example")
                j.To.Add(to5)
                j.Subject = "playlist signalé"
                j.Body = msg
                Smtp_Server.Port = "587"
                Smtp_Server.Credentials = New Net.NetworkCredential("noreply@player.example", passmail)
                Smtp_Server.EnableSsl = True
                Smtp_Server.Send(j)
            End Using
            ' Reached only after Send returns, so no confirmation goes out for a report that
            ' failed to send.
            mail3()
        Catch ex As Exception
            Timer2.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Single retry of mail2; on success it continues into mail3 just as mail2 does.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Try
            Dim lignescompte() As String = IO.File.ReadAllLines(variable.compteco)
            Dim passmail As String = lirepassmail()
            Dim to5 = "contact@player.example"
            Dim msg = "La playlist: " + nom + vbNewLine + "catégorie: " + catégorie + vbNewLine + "signaler par: " + lignescompte(0) + vbNewLine + vbNewLine + "explication du signalement: " + vbNewLine + vbNewLine + TextBox1.Text
            Using j As New MailMessage, Smtp_Server As New SmtpClient("mail48.lwspanel.com")
                j.From = New MailAddress("noreply@player.example")
                j.To.Add(to5)
                j.Subject = "playlist signalé"
                j.Body = msg
                Smtp_Server.Port = "587"
                Smtp_Server.Credentials = New Net.NetworkCredential("noreply@player.example", passmail)
                Smtp_Server.EnableSsl = True
                Smtp_Server.Send(j)
            End Using
            mail3()
        Catch ex As Exception
            MsgBox("le signalement n'a pas pu être envoyé : " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Downloads the user's mail.txt from the site folder named after the account into the cozip
    ''' folder. For example, account "bob" gives ipsite + "utilisateur/bob/mail.txt".
    ''' </summary>
    Sub mail3()
        Try
            Dim lignescompte() As String = IO.File.ReadAllLines(variable.compteco)
            My.Computer.Network.DownloadFile(variable.ipsite & "utilisateur/" & lignescompte(0) & "/mail.txt", variable.cozip + "mail.txt")
            ' mail4 runs inside this Try, so a Base64 or decryption error raised there also lands
            ' here, and Timer3 then downloads the file again.
            mail4()
        Catch ex As Exception
            Timer3.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Retries the download and mail4 once; a second failure in either shows as an address
    ''' retrieval error. The staff report has already been sent by this point.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        Try
            Dim lignescompte() As String = IO.File.ReadAllLines(variable.compteco)
            My.Computer.Network.DownloadFile(variable.ipsite & "utilisateur/" & lignescompte(0) & "/mail.txt", variable.cozip + "mail.txt")
            mail4()
        Catch ex As Exception
            MsgBox("impossible de récupérer l'adresse mail : " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' Decrypts the user's address and sends a confirmation to it. The decryption sits outside the
    ''' Try, so its errors go back to the caller instead of to Timer4.
    ''' </summary>
    Sub mail4()

        Dim lignesmail() As String = IO.File.ReadAllLines(variable.cozip + "/mail.txt")
        Dim str As String = lignesmail(0)
        ' The first line of the file is Base64 text; decoding it gives the raw DES ciphertext
        ' blocks.
        Dim byt As Byte() = Convert.FromBase64String(str)
        ' The same UTF-8 bytes serve as both key and IV. DES needs exactly 8 bytes, so a key of
        ' any other length makes the Key assignment throw.
        Dim keyBytes() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider
        des.Key = keyBytes
        des.IV = keyBytes
        Dim decryptor As System.Security.Cryptography.ICryptoTransform = des.CreateDecryptor
        ' TransformFinalBlock also strips the PKCS7 padding (the provider's default), so the
        ' result decodes straight to the address text.
        Dim decrypted As Byte() = decryptor.TransformFinalBlock(byt, 0, byt.Length)
        Dim sa As String = System.Text.Encoding.UTF8.GetString(decrypted)
        maillecteur = sa
        Try

            Dim passmail As String = lirepassmail()
            ' The confirmation goes to the decrypted address. If MailAddress cannot parse it,
            ' To.Add throws and the flow moves to Timer4.
            Dim to5 = sa
            Dim msg = "votre signalement sur La playlist: " + nom + vbNewLine + "catégorie: " + catégorie + vbNewLine + vbNewLine + "a bien êtê transmis au staff" + vbNewLine + vbNewLine + vbNewLine + "merci de ne pas repondre ceci est un message automatique 👍👍👍"
            Using j As New MailMessage, Smtp_Server As New SmtpClient("mail48.lwspanel.com")
                j.From = New MailAddress("noreply@player.example")
                j.To.Add(to5)
                j.Subject = "playlist signalé"
                j.Body = msg
                Smtp_Server.Port = "587"
                Smtp_Server.Credentials = New Net.NetworkCredential("noreply@player.example", passmail)
                Smtp_Server.EnableSsl = True
                Smtp_Server.Send(j)
            End Using
            nom = ""
            catégorie = ""
            variable.payliststorelit = 0
            Try
                ' Deletes every file in the cozip folder, the downloaded mail.txt among them.
                Dim filePaths As String() = IO.Directory.GetFiles(variable.cozip)

                For Each filePath As String In filePaths
                    Dim fileInfo As New System.IO.FileInfo(filePath)
                    IO.File.Delete(variable.cozip + fileInfo.Name)
                Next
            Catch
                ' The mail has already gone; a leftover temporary file must not send it again.
            End Try
            MsgBox("Le signalement a êtê transmis au staff", MsgBoxStyle.Information)
            Me.Close()
        Catch ex As Exception
            ' A failed confirmation send is retried once by Timer4; the staff report is not sent
            ' again.
            Timer4.Start()
        End Try


    End Sub

    ''' <summary>
    ''' Single retry of mail4. It reads and decrypts the downloaded file again, which is still on
    ''' disk because files are deleted only after a successful send.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Timer4.Stop()

        Dim lignesmail() As String = IO.File.ReadAllLines(variable.cozip + "/mail.txt")
        Dim str As String = lignesmail(0)
        Dim byt As Byte() = Convert.FromBase64String(str)
        Dim keyBytes() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider
        des.Key = keyBytes
        des.IV = keyBytes
        Dim decryptor As System.Security.Cryptography.ICryptoTransform = des.CreateDecryptor
        Dim decrypted As Byte() = decryptor.TransformFinalBlock(byt, 0, byt.Length)
        Dim sa As String = System.Text.Encoding.UTF8.GetString(decrypted)
        maillecteur = sa
        Try
            Dim passmail As String = lirepassmail()
            Dim to5 = sa
            Dim msg = "votre signalement sur La playlist: " + nom + vbNewLine + "catégorie: " + catégorie + vbNewLine + vbNewLine + "a bien êtê transmis au staff" + vbNewLine + vbNewLine + vbNewLine + "merci de ne pas repondre ceci est un message automatique 👍👍👍"
            Using j As New MailMessage, Smtp_Server As New SmtpClient("mail48.lwspanel.com")
                j.From = New MailAddress("noreply@player.example")
                j.To.Add(to5)
                j.Subject = "playlist signalé"
                j.Body = msg
                Smtp_Server.Port = "587"
                Smtp_Server.Credentials = New Net.NetworkCredential("noreply@player.example", passmail)
                Smtp_Server.EnableSsl = True
                Smtp_Server.Send(j)
            End Using
            nom = ""
            catégorie = ""
            variable.payliststorelit = 0
            Try
                Dim filePaths As String() = IO.Directory.GetFiles(variable.cozip)

                For Each filePath As String In filePaths
                    Dim fileInfo As New System.IO.FileInfo(filePath)
                    IO.File.Delete(variable.cozip + fileInfo.Name)
                Next
            Catch
                ' The mail has already gone; a leftover temporary file must not send it again.
            End Try
            MsgBox("Le signalement a êtê transmis au staff", MsgBoxStyle.Information)
            Me.Close()
        Catch ex As Exception
            ' This failure leaves the form open with its fields unchanged, and no further retry is
            ' scheduled.
            MsgBox("le signalement n'a pas pu être envoyé : " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
End Class
