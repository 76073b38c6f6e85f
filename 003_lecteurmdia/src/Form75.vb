Public Class Form75
    Inherits Form27
    'karaoké d'une musique de Form25, ouvert avec Form88 : la fenêtre du clip (Form27), qui ferme aussi Form88
    Public Sub New()
        Name = "Form75"
        Text = "karaoké"
    End Sub

    Private Sub Form75_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Form88.Close()
    End Sub
End Class
