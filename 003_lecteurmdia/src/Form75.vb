Public Class Form75
    'karaoké d'une musique de Form25, ouvert avec Form88 (Form25 se désactive avant)
    Private Sub Form75_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Form25.Enabled = True
        Form88.Close()
    End Sub
End Class
