Imports System.ComponentModel
Imports System.IO

Public Class Form186
    Private Sub Form186_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim couleur As String() = File.ReadAllLines(théme)
        ' The first line of the theme file selects the palette; when it is 2, every visible
        ' control is given the dark background and white text.
        If couleur(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            Label2.BackColor = Color.FromArgb(64, 64, 64)
            Label3.BackColor = Color.FromArgb(64, 64, 64)
            Label4.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox2.BackColor = Color.FromArgb(64, 64, 64)
            TextBox2.BackColor = Color.FromArgb(64, 64, 64)
            TextBox3.BackColor = Color.FromArgb(64, 64, 64)
            TextBox4.BackColor = Color.FromArgb(64, 64, 64)

            Label1.ForeColor = Color.White

            TextBox1.ForeColor = Color.White

            ComboBox1.ForeColor = Color.White

            Label2.ForeColor = Color.White

            Label3.ForeColor = Color.White

            Label4.ForeColor = Color.White

            TextBox2.ForeColor = Color.White

            TextBox3.ForeColor = Color.White

            TextBox4.ForeColor = Color.White
            ComboBox2.ForeColor = Color.White

            PictureBox1.BackColor = Color.FromArgb(64, 64, 64)
            PictureBox2.BackColor = Color.FromArgb(64, 64, 64)
            PictureBox3.BackColor = Color.FromArgb(64, 64, 64)
            PictureBox4.BackColor = Color.FromArgb(64, 64, 64)

            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        End If
        ' PictureBox2 reveals and PictureBox3 masks, so hiding them at load leaves only the
        ' buttons for the opposite action, which must match the initial mask state of TextBox1 and
        ' TextBox2.
        PictureBox2.Hide()
        PictureBox3.Hide()
        Me.Text = "modification du compte: " & Form3.TextBox7.Text
        ComboBox1.SelectedItem = "@gmail.com"
        ComboBox2.SelectedItem = "@gmail.com"
    End Sub

    Private Sub Form186_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' The typed password and email fields are cleared on every close, whether the save
        ' succeeded or was cancelled.
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        Form185.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The confirmation names the code chosen in Form185, because a successful save deletes
        ' that code's file from the server.
        Dim x As MsgBoxResult = MsgBox("être vous sur de vouloir enregistrer ? attention une fois validé le code: " & Form185.ComboBox1.SelectedItem & " sera supprimer ", MsgBoxStyle.YesNo)
        If x = vbYes Then
            vérifi()
        Else
            MsgBox("acction annulez", MsgBoxStyle.Information)
            Me.Close()
            Form185.Close()
        End If
    End Sub
    Sub vérifi()
        ' Checks run in order and stop at the first failure: both passwords present, both email
        ' parts present, no "@" typed, then the pairs must match.
        If TextBox1.Text = "" Then
            MsgBox("merci d'entrer un mots de passe", MsgBoxStyle.Critical)
        ElseIf TextBox2.Text = "" Then
            MsgBox("merci confirmer mots de passe", MsgBoxStyle.Critical)
        ElseIf TextBox3.Text = "" Then
            MsgBox("merci d'entrer une address mail", MsgBoxStyle.Critical)
        ElseIf TextBox4.Text = "" Then
            MsgBox("merci confirmer l'address mail", MsgBoxStyle.Critical)
        ElseIf TextBox3.Text.Contains("@") Or TextBox4.Text.Contains("@") Then
            MsgBox("merci d'entre le début de l'address mail", MsgBoxStyle.Critical)
        Else
            If TextBox1.Text = TextBox2.Text Then
                If TextBox3.Text & ComboBox1.SelectedItem = TextBox4.Text & ComboBox2.SelectedItem Then
                    dlcozip()
                Else
                    MsgBox("les address mail ne correspondent pas", MsgBoxStyle.Critical)
                End If
            Else
                MsgBox("les mots de passe ne correspondent pas", MsgBoxStyle.Critical)
            End If
        End If
    End Sub
    Sub dlcozip()

        Dim mdp As String = TextBox1.Text
        Dim mdp1 As Byte() = System.Text.Encoding.UTF8.GetBytes(mdp)
        ' DES needs an 8-byte key and IV, so this text must encode to exactly 8 UTF-8 bytes or the
        ' assignment throws.
        Dim Key As Byte() = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
        Dim algo As New System.Security.Cryptography.DESCryptoServiceProvider()
        algo.Key = Key
        algo.IV = Key
        Dim chiffreur As System.Security.Cryptography.ICryptoTransform = algo.CreateEncryptor()
        ' The whole password is encrypted in one call with padding, then stored as Base64 so it
        ' can be written as a single text line.
        Dim mdp2 As Byte() = chiffreur.TransformFinalBlock(mdp1, 0, mdp1.Length)
        Dim mdpchif As String = Convert.ToBase64String(mdp2)
        ' The stored address is the typed part joined with the domain text from ComboBox1.
        Dim mail As String = TextBox3.Text & ComboBox1.Text

        Dim mail1 As Byte() = System.Text.Encoding.UTF8.GetBytes(mail)
        Dim key1 As Byte() = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
        Dim algo1 As New System.Security.Cryptography.DESCryptoServiceProvider()
        algo.Key = Key
        algo.IV = Key
        ' The email is encrypted by the same provider instance, key and IV as the password.
        Dim chiffreur1 As System.Security.Cryptography.ICryptoTransform = algo.CreateEncryptor()
        Dim mail2 As Byte() = chiffreur1.TransformFinalBlock(mail1, 0, mail1.Length)
        Dim mailchif1 As String = Convert.ToBase64String(mail2)
        ' svg et envoyer sur le serveur
        Dim cheminf As String = cozip & "pass.txt"
        ' Both encrypted values are first written to local files in the cozip folder because the
        ' upload sends files, not strings.
        Dim writer As New IO.StreamWriter(cheminf)
        writer.WriteLine(mdpchif)
        writer.Close()
        Dim chemin As String = cozip & "mail.txt"
        Dim writer1 As New IO.StreamWriter(chemin)
        writer1.WriteLine(mailchif1)
        writer1.Close()
        Try
            My.Computer.Network.UploadFile(cozip & "pass.txt", ipserver & "utilisateur/" & Form3.TextBox7.Text & "/pass.txt")
            My.Computer.Network.UploadFile(cozip & "mail.txt", ipserver & "utilisateur/" & Form3.TextBox7.Text & "/mail.txt")
            ' Local copies are deleted, and the code removed, only after both uploads succeed; on
            ' failure the files stay for the retry in Timer1.
            File.Delete(cozip & "pass.txt")
            File.Delete(cozip & "mail.txt")
            ' The code file is deleted only once the new credentials are on the server.
            supprecode()
        Catch ex As Exception
            Timer1.Start()
        End Try
    End Sub
    Sub supprecode()

        Try
            Dim requete As Net.FtpWebRequest
            ' The FTP path is the account folder plus the code file name selected in Form185.
            requete = CType(Net.WebRequest.Create(ipserver & "/Utilisateur/" & Form3.TextBox7.Text & "/" & Form185.ComboBox1.SelectedItem), Net.FtpWebRequest)
            requete.Method = "DELE"
            requete.Credentials = New Net.NetworkCredential("brirono", passftp)
            Dim reponse As Net.FtpWebResponse
            reponse = CType(requete.GetResponse, Net.FtpWebResponse)
            reponse.Close()
            ' Both forms close only after the server confirms the delete.
            MsgBox("le modification on êtê enregisterer, vous pouvez maintant vous connecter", MsgBoxStyle.Information)
            Me.Close()
            Form185.Close()
        Catch ex As Exception
            ' A failed delete is retried once after the timer interval.
            Timer3.Start()
        End Try
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' Stopping the timer first makes this a single retry; a second failure is only reported.
        Timer3.Stop()
        Try
            Dim requete As Net.FtpWebRequest
            requete = CType(Net.WebRequest.Create(ipserver & "/Utilisateur/" & Form3.TextBox7.Text & "/" & Form185.ComboBox1.SelectedItem), Net.FtpWebRequest)
            requete.Method = "DELE"
            requete.Credentials = New Net.NetworkCredential("brirono", passftp)
            Dim reponse As Net.FtpWebResponse
            reponse = CType(requete.GetResponse, Net.FtpWebResponse)
            reponse.Close()
            MsgBox("le modification on êtê enregisterer, vous pouvez maintant vous connecter", MsgBoxStyle.Information)
            Me.Close()
            Form185.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        PictureBox2.Show()
        PictureBox1.Hide()
        ' Clicking the closed-eye image reveals the password and swaps in PictureBox2 to mask it
        ' again.
        TextBox1.UseSystemPasswordChar = False
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        PictureBox2.Hide()
        PictureBox1.Show()
        TextBox1.UseSystemPasswordChar = True
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        ' PictureBox3 and PictureBox4 toggle masking of the confirmation field TextBox2, mirroring
        ' PictureBox1 and PictureBox2.
        PictureBox3.Hide()
        PictureBox4.Show()
        TextBox2.UseSystemPasswordChar = True
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        PictureBox3.Show()
        PictureBox4.Hide()
        TextBox2.UseSystemPasswordChar = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Retries both uploads once; if this fails, the local files remain and the error text is
        ' shown.
        Timer1.Stop()
        Try
            My.Computer.Network.UploadFile(cozip & "pass.txt", ipserver & "utilisateur/" & Form3.TextBox7.Text & "/pass.txt")
            My.Computer.Network.UploadFile(cozip & "mail.txt", ipserver & "utilisateur/" & Form3.TextBox7.Text & "/mail.txt")
            File.Delete(cozip & "pass.txt")
            File.Delete(cozip & "mail.txt")
            ' A successful retry continues to the code deletion, which has its own retry through
            ' Timer3.
            supprecode()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
