''' <summary>
''' Gates access to Form197 behind the password stored for the current profile. Each attempt comes
''' from the button or from Enter in the text box. The typed text is encrypted with DES, using one
''' fixed string as both key and IV, then Base64-encoded and compared with the first line of
''' passe.txt under dosprofils and nomprofils. A match shows Form197, hides this form and starts
''' Form197.Timer1. A miss clears the box and adds one to ess.
''' </summary>
Public Class Form200
    ''' <summary>
    ''' While closea is 1, Form200_Closing cancels every close request, so this form can only be
    ''' hidden.
    ''' </summary>
    Dim closea As Integer = 1
    ''' <summary>
    ''' Counts failed attempts; once it reaches 3, the next attempt calls End and quits the whole
    ''' application without checking.
    ''' </summary>
    Dim ess As Integer = 0
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ess = 3 Then
            End
        Else
            Dim en As Byte() = System.Text.Encoding.UTF8.GetBytes(TextBox1.Text)
            Dim key As Byte() = System.Text.Encoding.UTF8.GetBytes("Jj@msms7")
            Dim cryptoProvider As System.Security.Cryptography.DESCryptoServiceProvider
            cryptoProvider = New System.Security.Cryptography.DESCryptoServiceProvider
            cryptoProvider.Key = key
            cryptoProvider.IV = key
            Dim crypteur As System.Security.Cryptography.ICryptoTransform
            crypteur = cryptoProvider.CreateEncryptor
            Dim resultatEncry As Byte()
            ' TransformFinalBlock pads to the 8-byte DES block, so a 5-byte password gives 8
            ' bytes, which is 12 Base64 characters.
            resultatEncry = crypteur.TransformFinalBlock(en, 0, en.Length)
            Dim resultatB64 As String
            resultatB64 = Convert.ToBase64String(resultatEncry)
            Dim lignespasse() As String
            ' Only the first line is compared, and an empty file makes lignespasse(0) throw
            ' IndexOutOfRangeException.
            lignespasse = IO.File.ReadAllLines(dosprofils & "/" & nomprofils & "\passe.txt")
            If resultatB64 = lignespasse(0) Then
                Form197.Visible = True
                ' Form200_Closing cancels this Close while closea is 1, so Visible = False on the
                ' next line is what hides the form.
                Close()
                Visible = False
                Form197.Timer1.Start()
            Else
                Me.TextBox1.Clear()
                ess += 1
                MsgBox("mots de passe incorect", vbExclamation)
            End If
        End If

    End Sub

    Private Sub Form200_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If closea = 1 Then
            e.Cancel = True
        Else

        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyData = Keys.Enter Then
            If ess = 3 Then
                End
            Else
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
                Dim lignespasse() As String
                ' This repeats the check in Button1_Click for the Enter key, so changes to the
                ' encryption or the path must be made in both places.
                lignespasse = IO.File.ReadAllLines(dosprofils & "/" & nomprofils & "\passe.txt")
                If resultatB64 = lignespasse(0) Then
                    Form197.Visible = True
                    Close()
                    Visible = False
                    Form197.Timer1.Start()
                Else
                    Me.TextBox1.Clear()
                    ess += 1
                    MsgBox("mots de passe incorect", vbExclamation)
                End If
            End If
        End If
    End Sub

    Private Sub Form200_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mod1() As String = IO.File.ReadAllLines(théme)
        ' The first theme line is converted to a number to compare with 2, and a non-numeric line
        ' throws InvalidCastException.
        If mod1(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
            Button1.ForeColor = Color.White
        End If
    End Sub
End Class
