''' <summary>
''' Dialog for choosing the start page: loading applies the dark theme when the theme file's first
''' line is 2. The button stores 14 or 0 in the startpage file, depending on the checkbox, then
''' closes and opens Form134.
''' </summary>
Public Class Form77

    Dim start As Integer = 0

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then
            start = 14
        Else
            start = 0
        End If

        Dim sortie As System.IO.StreamWriter
        ' A new StreamWriter overwrites the file, so it holds only the latest value.
        sortie = New System.IO.StreamWriter(variable.startpage)
        sortie.WriteLine(start)
        sortie.Close()
        Me.Close()
        Form134.Show()

    End Sub

    Private Sub Form77_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim them() As String = System.IO.File.ReadAllLines(variable.théme)
        If them(0) = 2 Then
            PictureBox1.Image = My.Resources.théme_noir
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Label1.ForeColor = Color.White
            CheckBox1.ForeColor = Color.White


        Else

        End If
    End Sub
End Class
