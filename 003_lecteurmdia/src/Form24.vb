Imports System.IO

''' <summary>
''' Mots de passe du contrôle parental demandé avant une fonction bloquée. opt dit ce qui s'ouvre
''' ensuite : 2 = l'historique (Form29), quand la ligne 4 de option.txt vaut 1.
''' </summary>
Public Class Form24
    ''' <summary>
    ''' Set by the caller before showing this window. The value 2 opens the history (Form29) after a
    ''' correct password; any other value only closes the prompt.
    ''' </summary>
    Public opt As Integer = 0

    Private Sub Form24_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mod1() As String = File.ReadAllLines(théme)
        If mod1(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim pass() As String = File.ReadAllLines(passcontroleparantal)
        ' A stored "0" means no parental password has been created yet, so any entry, even an
        ' empty one, is accepted. Otherwise the typed text must give the stored line after
        ' Form23.chiffre.
        If pass(0) = "0" Or Form23.chiffre(TextBox1.Text) = pass(0) Then
            ' The prompt is closed before Form29 is opened modally.
            Me.Close()
            If opt = 2 Then
                Form29.ShowDialog()
            End If
        Else
            TextBox1.Clear()
            MsgBox("mots de passe incorect", vbExclamation)
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyData = Keys.Enter Then Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' The box is emptied so the reused instance opens without the previous entry.
    ''' </summary>
    Private Sub Form24_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        TextBox1.Clear()
    End Sub
End Class
