Imports System.IO
Imports System.ComponentModel


Public Class Form180
    Private Sub Form180_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first line of the file at théme selects the look: a value of 2 turns the form dark
        ' gray, and any other value keeps the designer colors.
        Dim reader As String() = File.ReadAllLines(théme)
        If reader(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)

        Else
        End If
    End Sub

    Private Sub Form180_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' The close is cancelled for as long as lisb5 holds 1, so this window cannot be dismissed
        ' during that time.
        If lisb5 = 1 Then
            e.Cancel = True
            MsgBox("merci de pantienter une exportation est en cours", MsgBoxStyle.Exclamation)

        Else
        End If
    End Sub
End Class
