Imports System.ComponentModel
Imports System.IO.Compression

Public Class test
    Private Sub test_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Packs the film folder every time this window opens.
        BackgroundWorker1.RunWorkerAsync()
    End Sub
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs off the UI thread. The archive is written to repertoire, the parent of film, so it
        ' is not inside the folder being packed. The archive of an earlier run is replaced.
        If System.IO.File.Exists(repertoire + "test.LM") Then System.IO.File.Delete(repertoire + "test.LM")
        ZipFile.CreateFromDirectory(film, repertoire + "test.LM")
    End Sub
    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then MsgBox(e.Error.Message, MsgBoxStyle.Critical) Else MsgBox("ok")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ZipFile.ExtractToDirectory(OpenFileDialog1.FileName, My.Computer.FileSystem.SpecialDirectories.Desktop)
            Catch ex As System.IO.IOException
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub
End Class
