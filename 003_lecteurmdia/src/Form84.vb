''' <summary>
''' Affiché par Form4 quand le démarrage échoue (Form4 reste caché) : ouvrir les utilitaires
''' (réparation, restauration d'une backup) comme la touche F8 de Form4, ou quitter.
''' </summary>
Public Class Form84
    Private Sub Form84_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Form4 (TopMost) opens this window in its Load and is shown only after it, above this one:
        ' it is hidden as soon as it is shown, so that this window can be clicked.
        AddHandler Form4.Shown, Sub() Form4.Hide()
        Try
            Dim theme() As String = IO.File.ReadAllLines(théme)
            If theme(0) = 2 Then
                Me.BackColor = Color.FromArgb(64, 64, 64)
                Label1.ForeColor = Color.White
                Button1.BackColor = Color.FromArgb(64, 64, 64)
                Button1.ForeColor = Color.White
                Button2.BackColor = Color.FromArgb(64, 64, 64)
                Button2.ForeColor = Color.White
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Process.Start(Application.StartupPath & "\utilitaires.exe")
        Catch ex As Exception
            MsgBox("impossible de trouvez les utilitaires", vbExclamation)
        End Try
        End
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        End
    End Sub

    ''' <summary>
    ''' Form4 est caché, le programme ne s'arrête donc pas tout seul.
    ''' </summary>
    Private Sub Form84_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        End
    End Sub
End Class
