Imports System.IO

''' <summary>
''' Go to a typed time (hours, minutes, seconds) in Form1's player (menu "allez à").
''' </summary>
Public Class Form15
    Private Sub Form15_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Me.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' currentPosition is in seconds, as the 10 min .. 1 h items of Form1 set it. The boxes' Text
        ' is read: under Mono their Value does not take what was typed until it is validated.
        Form1.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = Val(NumericUpDown1.Text) * 3600 + Val(NumericUpDown2.Text) * 60 + Val(NumericUpDown3.Text)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
