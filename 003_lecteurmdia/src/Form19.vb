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
    ''' currentPosition est en secondes: 1 h 2 min 3 s donne 3723. Le texte des cases est lu: sous
    ''' Mono leur Value ne prend ce qui est tapé qu'une fois validé.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form8.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = Val(NumericUpDown1.Text) * 3600 + Val(NumericUpDown2.Text) * 60 + Val(NumericUpDown3.Text)
        Close()
    End Sub
End Class
