Imports System.IO
Imports System.Net
Imports System.Net.Mail

Public Class Form151
    ' La dictée du store sélectionnée dans Form150 (ListBox1), lue à l'ouverture.
    Dim nom As String = ""

    ''' <summary>
    ''' When the first line of the theme file is 2, the window is repainted dark; VB converts the
    ''' text to a number for this comparison. The report target is then read from Form150's current
    ''' selection, so with nothing selected nom becomes Nothing and both titles end after "signalez:
    ''' ".
    ''' </summary>
    Private Sub Form151_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ligne() As String = File.ReadAllLines(variable.théme)
        If ligne(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        End If
        TextBox1.Clear()
        nom = Form150.ListBox1.SelectedItem
        Me.Text = "signalez: " & nom
        Button1.Text = "signalez: " & nom
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty explanation stops here with a warning, and nothing is sent.
        If TextBox1.Text = "" Then
            MsgBox("merci d'expliquez le signalement", MsgBoxStyle.Exclamation)
        Else
            Try
                ' The ping only checks the connection. A ping that throws, for example with no
                ' network or an unresolved host, is handled by the Catch below just like a ping
                ' that fails.
                If My.Computer.Network.Ping("www.google.com") Then
                    signaler()
                Else
                    MsgBox("vous n'être pas connecter a internet", MsgBoxStyle.Critical)
                End If
            Catch ex As Exception
                MsgBox("vous n'être pas connecter a internet", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ' Le signalement au staff ; connecté à un compte, il porte son nom et le compte reçoit une confirmation.
    Sub signaler(Optional relance As Boolean = False)
        ' A first failure schedules one retry through Timer1. On that retry relance is True, so
        ' the error is shown instead of the timer starting again, which allows at most two
        ' attempts.
        Try
            Dim connecte() As String = File.ReadAllLines(variable.comtpeco2)
            Dim par As String = "signaler par un utilisateur"
            ' A first line of 1 in comtpeco2 marks a logged-in account, and the first line of
            ' compteco holds its name.
            If connecte(0) = 1 Then
                par = "signaler par: " & File.ReadAllLines(variable.compteco)(0)
            End If
            envoyer("contact@player.example", "La dictée: " + nom + vbNewLine + par + vbNewLine + vbNewLine + "explication du signalement: " + vbNewLine + vbNewLine + TextBox1.Text)
            ' Only logged-in users get a confirmation mail. confirmer calls fini itself on
            ' success, so the window closes after the confirmation is sent.
            If connecte(0) = 1 Then
                confirmer()
            Else
                fini()
            End If
        Catch ex As Exception
            If relance Then
                MsgBox("le signalement n'a pas pu être envoyé : " & ex.Message, MsgBoxStyle.Critical)
            Else
                Timer1.Start()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The downloaded mail.txt holds the account's address as Base64 DES ciphertext, and the same
    ''' bytes serve as both key and IV. This method retries through Timer2, so a failure here never
    ''' sends the report a second time.
    ''' </summary>
    Sub confirmer(Optional relance As Boolean = False)
        Try
            Dim compte() As String = File.ReadAllLines(variable.compteco)
            ' The call passes no credentials, shows no progress, waits up to 100000 ms and has
            ' overwrite set to False, so it throws if mail.txt already exists in cozip.
            My.Computer.Network.DownloadFile(variable.ipsite & "utilisateur/" & compte(0) & "/mail.txt", variable.cozip + "mail.txt", "", "", False, 100000, True)
            Dim ligne() As String = File.ReadAllLines(variable.cozip + "mail.txt")
            Dim byt As Byte() = Convert.FromBase64String(ligne(0))
            Dim keyBytes() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider
            des.Key = keyBytes
            des.IV = keyBytes
            Dim decrypted As Byte() = des.CreateDecryptor.TransformFinalBlock(byt, 0, byt.Length)
            Dim maillecteur As String = System.Text.Encoding.UTF8.GetString(decrypted)
            envoyer(maillecteur, "votre signalement sur La dictée: " + nom + vbNewLine + vbNewLine + "a bien êtê transmis au staff" + vbNewLine + vbNewLine + vbNewLine + "merci de ne pas repondre ceci est un message automatique 👍👍👍")
            File.Delete(variable.cozip + "mail.txt")
            fini()
        Catch ex As Exception
            If relance Then
                MsgBox("la confirmation du signalement n'a pas pu être envoyée : " & ex.Message, MsgBoxStyle.Critical)
            Else
                Timer2.Start()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The SMTP password is downloaded again on every call. Using disposes the message and the
    ''' client even when Send throws, and that exception reaches the caller's retry logic.
    ''' </summary>
    Sub envoyer(destinataire As String, texte As String)
        Dim client As New WebClient
        Dim passmail As String = client.DownloadString("http://files.example/app/passmail.txt")
        Using j As New MailMessage, Smtp_Server As New SmtpClient("mail48.lwspanel.com")
            j.From = New MailAddress("noreply@player.example")
            j.To.Add(destinataire)
            j.Subject = "dictée signalé"
            j.Body = texte
            ' VB converts this string to the integer 587. With EnableSsl set, the connection is
            ' upgraded through STARTTLS.
            Smtp_Server.Port = "587"
            Smtp_Server.Credentials = New Net.NetworkCredential("noreply@player.example", passmail)
            Smtp_Server.EnableSsl = True
            Smtp_Server.Send(j)
        End Using
    End Sub

    ''' <summary>
    ''' Clearing nom is harmless, because Load reads it again from Form150 the next time the window
    ''' opens.
    ''' </summary>
    Sub fini()
        nom = ""
        MsgBox("Le signalement a êtê transmis au staff", MsgBoxStyle.Information)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The timer is stopped first so that it fires only once for each failure.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        signaler(True)
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        confirmer(True)
    End Sub
End Class
