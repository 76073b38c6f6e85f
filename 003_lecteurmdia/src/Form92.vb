Imports System.IO

Public Class Form92
    'arrêter l'ordinateur après un téléchargement (Filmform, Form190)
    ''' <summary>
    ''' Secondes avant l'arrêt, baissées une fois par tic comme dans Form78.
    ''' </summary>
    Dim min As Integer = 60

    Private Sub Form92_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim them() As String = File.ReadAllLines(théme)
        If them(0) = 2 Then
            BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
        Else
        End If
        min = 60
        Label2.Text = min
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If min = 0 Then
            arrêt()
        Else
            min = min - 1
            Label2.Text = min
        End If
    End Sub

    'arrêter maintenant
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        arrêt()
    End Sub

    'annuler l'arrêt
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Timer1.Stop()
        Close()
    End Sub

    Private Sub Form92_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' Lance la commande d'arrêt de Windows (shutdown.exe /s /t 0). Ailleurs que sous Windows ce
    ''' programme n'existe pas: Process.Start lève alors une exception et rien ne s'arrête.
    ''' </summary>
    Sub arrêt()
        Timer1.Stop()
        Try
            Process.Start("shutdown.exe", "/s /t 0")
        Catch ex As Exception
            MsgBox("impossible d'arrêter l'ordinateur", MsgBoxStyle.Exclamation)
        End Try
        Close()
    End Sub
End Class
