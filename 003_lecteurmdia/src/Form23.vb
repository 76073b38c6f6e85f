Imports System.IO

''' <summary>
''' Mots de passe du contrôle parental, demandé avant Form22 (ouvert depuis Form3). La première fois
''' (pass.txt = 0) le mots de passe est créé. Form22 referme cette fenêtre en se fermant.
''' </summary>
Public Class Form23
    ''' <summary>
    ''' True while no password exists, meaning the first line of the password file is "0". Button1
    ''' then creates the password instead of checking it.
    ''' </summary>
    Dim premier As Boolean = False

    ''' <summary>
    ''' The text is turned into UTF-8 bytes and encrypted with DES, using the same 8-byte key as
    ''' both key and IV, then returned as Base64. The same input always gives the same output, so a
    ''' typed password is checked by comparing its result with the stored line.
    ''' </summary>
    Public Shared Function chiffre(texte As String) As String
        Dim en As Byte() = System.Text.Encoding.UTF8.GetBytes(texte)
        Dim key As Byte() = System.Text.Encoding.UTF8.GetBytes("Jj@msms7")
        Dim cryptoProvider As New System.Security.Cryptography.DESCryptoServiceProvider
        cryptoProvider.Key = key
        cryptoProvider.IV = key
        Dim resultatEncry As Byte() = cryptoProvider.CreateEncryptor.TransformFinalBlock(en, 0, en.Length)
        Return Convert.ToBase64String(resultatEncry)
    End Function

    ''' <summary>
    ''' VisibleChanged runs on every show, unlike Load, so the reused default instance works out
    ''' again each time whether to create or to ask for the password.
    ''' </summary>
    Private Sub Form23_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Dim mod1() As String = File.ReadAllLines(théme)
        If mod1(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox2.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
            TextBox2.ForeColor = Color.White
            Button1.ForeColor = Color.White
        End If
        premier = (File.ReadAllLines(passcontroleparantal)(0) = "0")
        If premier Then
            Label1.Text = "créer le mots de passe du contrôle parental:"
        Else
            Label1.Text = "mots de passe du contrôle parental:"
        End If
        ' The confirmation box is shown only while the password is being created.
        Label2.Visible = premier
        TextBox2.Visible = premier
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MsgBox("merci d'entrer un mots de passe", vbExclamation)
        ElseIf premier Then
            ' Both entries must match before the encrypted password replaces the "0" line.
            If TextBox1.Text = TextBox2.Text Then
                Dim sw As New StreamWriter(passcontroleparantal)
                sw.WriteLine(chiffre(TextBox1.Text))
                sw.Close()
                ' Cleared before Form22 opens, so a later click on this same window checks against
                ' the stored password instead of creating it again.
                premier = False
                Form22.ShowDialog()
            Else
                MsgBox("les mots de passe ne corsponds pas", vbExclamation)
            End If
        ElseIf chiffre(TextBox1.Text) = File.ReadAllLines(passcontroleparantal)(0) Then
            Form22.ShowDialog()
        Else
            TextBox1.Clear()
            MsgBox("mots de passe incorect", vbExclamation)
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyData = Keys.Enter Then Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Both boxes are emptied, so the password is not still filled in when the window is shown
    ''' again.
    ''' </summary>
    Private Sub Form23_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        TextBox1.Clear()
        TextBox2.Clear()
    End Sub
End Class
