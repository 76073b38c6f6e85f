Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Public Class passe
    ''' <summary>
    ''' Only an empty box is refused; a password made of spaces is accepted.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox2.Text = "" Then
            MsgBox("merci entrer le nouveaux mots de passe", MsgBoxStyle.Critical)
            Exit Sub
        End If

        pass1()


    End Sub


    ''' <summary>
    ''' The box is cleared on closing, so a typed password does not reappear when the form is opened
    ''' again.
    ''' </summary>
    Private Sub passe_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        TextBox2.Clear()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        TextBox2.UseSystemPasswordChar = False
        PictureBox4.Show()
        PictureBox2.Hide()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        TextBox2.UseSystemPasswordChar = True
        PictureBox2.Show()
        PictureBox4.Hide()
    End Sub

    ''' <summary>
    ''' Encrypts the new password with DES and writes it as Base64 to pass.txt under cozip. It then
    ''' replaces passtemps.txt under compte with a copy and hands over to pass2 for the upload. The
    ''' key and the IV are the same bytes, so a given password always gives the same text.
    ''' </summary>
    Sub pass1()
        ' nouveau mots de passe


        Dim bytesToBeEncrypted As Byte() = Encoding.UTF8.GetBytes(TextBox2.Text)
        Dim passwordBytes As Byte() = Encoding.UTF8.GetBytes("CHANGEME")
        Dim myRM As New DESCryptoServiceProvider
        myRM.Key = passwordBytes
        myRM.IV = passwordBytes


        Dim myICT As ICryptoTransform = myRM.CreateEncryptor()
        ' The default PKCS7 padding rounds up to whole 8-byte blocks. For example, a 5-byte
        ' password becomes 8 bytes, or 12 Base64 characters, while an 8-byte password becomes 16
        ' bytes, or 24 characters.
        Dim bytesEncrypted As Byte() = myICT.TransformFinalBlock(bytesToBeEncrypted, 0, bytesToBeEncrypted.Length)

        Dim encPassword As String = Convert.ToBase64String(bytesEncrypted)




        Dim encon As New StreamWriter(cozip & "pass.txt")


        encon.WriteLine(encPassword)

        encon.Close()
        'remplace le mdp bas
        System.IO.File.Delete(compte & "passtemps.txt")
        FileCopy(cozip & "pass.txt", compte & "passtemps.txt")
        pass2()

    End Sub
    ''' <summary>
    ''' Uploads pass.txt to the user's folder on ipserver, named by Form3.Label21. On success it
    ''' deletes the local copy and closes the form. On any failure, Timer1 gives exactly one later
    ''' retry.
    ''' </summary>
    Sub pass2()
        Try
            My.Computer.Network.UploadFile(cozip & "pass.txt", ipserver & "utilisateur/" & Form3.Label21.Text & "/pass.txt")
            File.Delete(cozip & "pass.txt")

            MsgBox("vôtre mots de passe a bien êtê changer", MsgBoxStyle.Information)

            Me.Close()


        Catch ex As Exception

            Timer1.Start()
        End Try

    End Sub
    Private Sub passe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ligne() As String = IO.File.ReadAllLines(Variable.théme)
        If ligne(0) = 2 Then

            Me.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)

            Button1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            TextBox2.BackColor = Color.FromArgb(64, 64, 64)
            TextBox2.ForeColor = Color.White

        End If
    End Sub

    ''' <summary>
    ''' The timer is stopped first, so the retry runs only once. If it fails too, the message box
    ''' shows the error and the local pass.txt stays on disk.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Try
            My.Computer.Network.UploadFile(cozip & "pass.txt", ipserver & "utilisateur/" & Form3.Label21.Text & "/pass.txt")
            File.Delete(cozip & "pass.txt")

            MsgBox("vôtre mots de passe a bien êtê changer", MsgBoxStyle.Information)

            Me.Close()


        Catch ex As Exception

            MsgBox("le mots de passe n'a pas pu être envoyé au serveur : " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
