Imports System.IO

''' <summary>
''' About window (Form1 and Form136): the player's name and its version vr.
''' </summary>
Public Class Form6
    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Me.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        End If
        Label1.Text = lecteurnom
        Label2.Text = "version: " & vr
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
