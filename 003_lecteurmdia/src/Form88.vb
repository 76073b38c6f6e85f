Imports System.IO

Public Class Form88
    'compagnon du karaoké (Form75): pause / lecture et fin du karaoké
    Private Sub Form88_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the first line of the theme file matters, and a value equal to 2 switches to the
        ' dark palette.
        Dim them() As String = File.ReadAllLines(théme)
        If them(0) = 2 Then
            BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
        Else
        End If
        ' The title is copied from Form75 once, at load, and is not refreshed afterwards.
        Label1.Text = Form75.Text
        Button1.Text = "pause"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Any state other than playing, such as paused or stopped, leads to play(); the button
        ' text always names what the next click will do.
        If Form75.AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Form75.AxWindowsMediaPlayer1.Ctlcontrols.pause()
            Button1.Text = "lecture"
        Else
            Form75.AxWindowsMediaPlayer1.Ctlcontrols.play()
            Button1.Text = "pause"
        End If
    End Sub

    'quitter le karaoké: Form75 réactive Form25 et ferme cette fenêtre
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form75.Close()
    End Sub
End Class
