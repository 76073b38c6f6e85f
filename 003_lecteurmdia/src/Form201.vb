''' <summary>
''' Sets a new profile password once it has been typed twice. The text goes through the same DES and
''' Base64 steps Form200 uses to check it. The result is stored in Form3.profpasstemps, and nothing
''' is written to disk here. The message asks the user to close the settings so the value gets
''' saved.
''' </summary>
Public Class Form201
    ''' <summary>
    ''' When nonzero, this relabels Button1 on load, so it must be set before the form is shown.
    ''' </summary>
    Public start As Integer = 0
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MsgBox("merci d'entrer un mots de passe", vbExclamation)
        Else
            ' Only TextBox1 is tested for empty, but equality means TextBox2 is also non-empty.
            If TextBox1.Text = TextBox2.Text Then
                Dim en As Byte() = System.Text.Encoding.UTF8.GetBytes(TextBox1.Text)
                Dim key As Byte() = System.Text.Encoding.UTF8.GetBytes("Jj@msms7")
                Dim cryptoProvider As System.Security.Cryptography.DESCryptoServiceProvider
                cryptoProvider = New System.Security.Cryptography.DESCryptoServiceProvider
                cryptoProvider.Key = key
                cryptoProvider.IV = key
                Dim crypteur As System.Security.Cryptography.ICryptoTransform
                crypteur = cryptoProvider.CreateEncryptor
                Dim resultatEncry As Byte()
                resultatEncry = crypteur.TransformFinalBlock(en, 0, en.Length)
                Dim resultatB64 As String
                resultatB64 = Convert.ToBase64String(resultatEncry)
                ' This must match Form200's encryption byte for byte, since Form200 compares the
                ' Base64 string directly with passe.txt.
                Form3.profpasstemps = resultatB64
                ' These updates to CheckBox27 and Button38 change the controls of the Form3
                ' default instance, which keeps them after this form closes.
                Form3.CheckBox27.Enabled = False
                MsgBox("merci de fermer les paramètre pour enregister", vbInformation)
                Form3.Button38.Text = "modifier votre mots de passe"
                Me.Close()
            Else
                MsgBox("les mots de passe ne corsponds pas", vbExclamation)
            End If
        End If
    End Sub

    Private Sub Form201_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mod1() As String = IO.File.ReadAllLines(théme)
        ' This is the same theme test as Form200, and a non-numeric first line throws
        ' InvalidCastException.
        If mod1(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Label2.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox2.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            TextBox1.ForeColor = Color.White
            TextBox2.ForeColor = Color.White
            Button1.ForeColor = Color.White
        End If
        If start = 0 Then
        Else
            Button1.Text = "modifier mon mots de passe"
        End If

    End Sub
End Class
