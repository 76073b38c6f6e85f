' Handles the open-music menu command by enabling the track bar and favourites item, then picking
' one of two open routines from the first line of the notification file.
Imports System.IO
Imports System.IO.Compression
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    Private Sub OuvrirUneMusiqueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OuvrirUneMusiqueToolStripMenuItem.Click
        Dim notificationLignes() As String = File.ReadAllLines(variable.notification)

        GunaMetroTrackBar1.Enabled = True
        AjoutterAuFavorisToolStripMenuItem.Enabled = True

        ' The first line is compared as a number; a value other than 1 or 0 opens nothing, yet
        ' both controls stay enabled.
        If notificationLignes(0) = 1 Then
            ouvrirfr()
        ElseIf notificationLignes(0) = 0 Then
            ouvrirn()
        End If
    End Sub

End Class
