' Imports a .CLM archive by replacing the contents of the configuration folder with it, on a
' background worker. Load applies the theme and starts the worker. The worker checks the archive,
' empties the folder and extracts into it. Whatever the outcome, the completion handler shows a
' message, starts rememarage.exe and ends the application, and dl blocks closing until then.
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Compression

Public Class Form176
    Dim dl As Integer = 1
    Private Sub Form176_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim rettheme() As String
        rettheme = File.ReadAllLines(théme)
        If rettheme(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
        Else
        End If
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' A missing or unreadable archive throws here, before anything is deleted.
        ZipFile.OpenRead(importconfig).Dispose()
        Dim fichiers() As String = System.IO.Directory.GetFiles(repertoireavis)
        For Each filename As String In fichiers
            Dim fi As New FileInfo(filename)
            File.Delete(filename)
        Next
        Dim direct() As String = System.IO.Directory.GetDirectories(repertoireavis)
        For Each filename As String In direct
            Dim fi As New FileInfo(filename)
            Directory.Delete(filename, True)
        Next
        ' Extraction goes into the emptied folder because this overload throws if a target file
        ' already exists.
        ZipFile.ExtractToDirectory(importconfig, repertoireavis)
        dl = 0
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MsgBox("l'importation a échoué : " & e.Error.Message, MsgBoxStyle.Critical)
        Else
            MsgBox("importation téminer, un redémarage est nécesaire", MsgBoxStyle.Information)
        End If
        ' This also runs after a failure, when dl is still 1. End stops the process without
        ' raising the Closing check.
        Process.Start("rememarage.exe")
        End
    End Sub

    Private Sub Form176_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If dl = 1 Then
            e.Cancel = True
            MsgBox("l'improtation est en cours merci de pantientez", MsgBoxStyle.Exclamation)
        Else
            Exit Sub
        End If
    End Sub

End Class
