Imports System.IO

Public Class Form68
    'information du média du mini lecteur
    Private Sub Form68_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim them() As String = File.ReadAllLines(théme)
        ' The form's ForeColor is not set here. Each of the seven labels is made white one by one,
        ' and the text box and button get both colors.
        If them(0) = 2 Then
            BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        Else
        End If
        ' Aucun média tant que rien n'a été lancé sur le mini lecteur.
        If Form8.AxWindowsMediaPlayer1.currentMedia Is Nothing Then
            ' Only the value labels and the text box are cleared. Label1, Label3, Label5 and
            ' Label7 keep their designer text.
            Label2.Text = ""
            Label4.Text = ""
            Label6.Text = ""
            TextBox1.Text = ""
        Else
            Label2.Text = Form8.AxWindowsMediaPlayer1.currentMedia.name
            Label4.Text = Form8.AxWindowsMediaPlayer1.currentMedia.durationString
            ' All values are read once at load. The position is a snapshot of Form8's player and
            ' does not advance while this window is open.
            Label6.Text = Form8.AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString
            TextBox1.Text = Form8.AxWindowsMediaPlayer1.URL
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub
End Class
