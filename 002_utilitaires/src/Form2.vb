''' <summary>
''' Paints the form background dark gray when the first line of the theme file reads 2.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'theme
        Dim lecture() As String = System.IO.File.ReadAllLines(théme)

        If lecture(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
        Else

        End If

    End Sub
End Class
