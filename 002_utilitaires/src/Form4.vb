' Restores a backup archive into the working folder as soon as the form opens, with no user input.
' Load applies the theme, checks that the archive at selectecback opens as a zip, empties
' repertoire, then hands the extraction to BackgroundWorker1. The completion handler reports the
' result, writes two zero lines to utilitairestemp, launches rememarage.exe and ends the
' application. The dl flag starts at 1 and keeps the form from closing until the restore finishes
' or the archive check fails.
Imports System.IO
Imports System.IO.Compression
Imports System.ComponentModel

Public Class Form4
    Dim dl = 1

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'theme
        Dim lecture() As String = System.IO.File.ReadAllLines(théme)

        If lecture(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
        Else

        End If

        'supression de l'ancienne restauration
        Try
            ' Opening and then disposing the archive only tests that it is a readable zip, so
            ' nothing is deleted when it is not.
            ZipFile.OpenRead(selectecback).Dispose()
        Catch ex As Exception
            dl = 0
            MsgBox("restoration impossible : " & ex.Message, MsgBoxStyle.Critical)
            Return
        End Try

        ' ExtractToDirectory throws when a target file already exists, so the folder is emptied
        ' first.
        For Each repernomes As String In Directory.GetFiles(repertoire)
            Dim fi As FileInfo = New FileInfo(repernomes)
            File.Delete(repernomes)
        Next

        For Each repernomes As String In Directory.GetDirectories(repertoire)
            Dim fi As FileInfo = New FileInfo(repernomes)
            Directory.Delete(repernomes, True)
        Next

        'restauration
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ZipFile.ExtractToDirectory(selectecback, repertoire)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' Cleared before the error check so the form can also close after a failed extraction.
        dl = 0

        If e.Error IsNot Nothing Then
            MsgBox("restoration impossible : " & e.Error.Message, MsgBoxStyle.Critical)
            Return
        End If

        MsgBox("restoration terminer", MsgBoxStyle.Information)

        Dim writers As New IO.StreamWriter(utilitairestemp)

        writers.WriteLine(0)

        writers.WriteLine(0)

        writers.Close()

        Try
            Process.Start(Application.StartupPath & "\rememarage.exe") 'trouver le chemin du lecteur média
            End
        Catch ex As Exception
            MsgBox("impossible de trouvez le lecteur", MsgBoxStyle.Exclamation)
            End
        End Try
    End Sub

    Private Sub Form4_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

        If dl = 1 Then

            e.Cancel = True
            MsgBox("restoration en cours, merci de patianter", MsgBoxStyle.Exclamation)

        Else

        End If

    End Sub
End Class
