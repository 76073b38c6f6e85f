Imports System.IO

Public Class Form19
    'aller à un temps dans le mini lecteur
    Private Sub Form19_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim them() As String = File.ReadAllLines(théme)
        If them(0) = 2 Then
            BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        Else
        End If
    End Sub

    ''' <summary>
    ''' currentPosition est en secondes: 1 h 2 min 3 s donne 3723.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form8.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = NumericUpDown1.Value * 3600 + NumericUpDown2.Value * 60 + NumericUpDown3.Value
        Close()
    End Sub
End Class
