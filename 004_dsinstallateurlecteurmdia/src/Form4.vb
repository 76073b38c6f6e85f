Public Class Form4
    ' Shown modally by Form2 while a worker deletes; the worker ends the program when done.
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim lignes() As String = IO.File.ReadAllLines(théme)
            If lignes(0) = 2 Then
                Me.BackColor = Color.FromArgb(64, 64, 64)
                Label1.ForeColor = Color.White
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form4_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If dl = 1 Then
            e.Cancel = True
            MsgBox("désinstallation en cours, merci de patienter", MsgBoxStyle.Exclamation)
        End If
    End Sub
End Class
