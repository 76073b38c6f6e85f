Public Class Form27
    'clip d'une musique de Form25 (Form25 se désactive avant d'ouvrir le clip)
    Private Sub Form27_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Form25.Enabled = True
    End Sub
End Class
