' Applies the dark gray background on load when the theme file's first line is 2.
Imports System.IO.Compression

Public Class Form3

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'theme
        Dim lecture() As String = System.IO.File.ReadAllLines(théme)

        If lecture(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
        Else

        End If
    End Sub



End Class
