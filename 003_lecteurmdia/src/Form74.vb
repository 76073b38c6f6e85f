Imports System.IO

Public Class Form74
    'fin de téléchargement d'un film (setting 2.txt = 2)
    Private Sub Form74_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim them() As String = File.ReadAllLines(théme)
        If them(0) = 2 Then
            BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        Else
        End If
        ' Filmform.nom is read only when this window loads. It has to hold the film's name before
        ' Form74 is shown, and later changes to it do not reach this label.
        Label2.Text = "le film: " & Filmform.nom & " à êtê téléchargé!!!"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub
End Class
