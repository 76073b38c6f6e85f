' Restores an earlier program version from a zip archive into the install folder named by the
' first line of appli.txt. Timer1_Tick clears that folder's top-level files and starts
' BackgroundWorker1. The worker's DoWork extracts the archive, and its completion handler deletes
' the archive, resets the temp file and launches rememarage.exe before ending the process. The dl
' flag keeps the form open until the worker finishes.
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Compression
Public Class Form6
    ''' <summary>
    ''' Stays 1 while a restore may run, so Form6_Closing refuses to close; only the completion
    ''' handler sets it to 0, on success or failure.
    ''' </summary>
    Dim dl = 1
    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strFile As String(), strline As String, iLine As Integer = 0
        strFile = File.ReadAllLines(théme)

        ' Only the first line of the theme file counts: a value of 2 gives a dark grey background,
        ' and anything else keeps the default.
        strline = strFile(0)
        Select Case strline
            Case 2
                Me.BackColor = Color.FromArgb((64), (64), (64))
            Case Else
        End Select

    End Sub


    '2--------------rétoration version présédante--------------

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim strFile As String(), strline As String, iLine As Integer = 0
        strFile = File.ReadAllLines(misajours + "appli.txt")
        strline = strFile(0)
        ' ExtractToDirectory throws if a target file already exists, so Timer1_Tick deletes the
        ' folder's top-level files first and the archive's files in subfolders are deleted here.
        Using zip As ZipArchive = ZipFile.OpenRead(dosentère + "\version présédante.zip")
            For Each entrée As ZipArchiveEntry In zip.Entries
                If File.Exists(Path.Combine(strline, entrée.FullName)) Then File.Delete(Path.Combine(strline, entrée.FullName))
            Next
        End Using
        ZipFile.ExtractToDirectory(dosentère + "\version présédante.zip", strline)

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim strFile As String(), strline As String, iLine As Integer = 0
        strFile = File.ReadAllLines(misajours + "appli.txt")
        strline = strFile(0)
        ' Cleared before the error check so the form can be closed even after a failed restore.
        dl = 0
        If e.Error IsNot Nothing Then
            MsgBox("restoration impossible : " & e.Error.Message, vbExclamation)
            Return
        End If
        If File.Exists(dosentère + "\version présédante.zip") Then
            File.Delete(dosentère + "\version présédante.zip")
        Else
        End If
        MsgBox("restoration terminer", vbInformation)
        ' Overwrites the utility's temp file with two lines holding 0.
        Dim sw As StreamWriter = New StreamWriter(utilitairestemp)
        sw.WriteLine((0))
        sw.WriteLine((0))
        sw.Close()
        Try
            ' Started from the restored folder; End stops this process whether or not the launch
            ' succeeds.
            Process.Start(strline & "\rememarage.exe")
            End

        Catch ex As Exception
            MsgBox("impossible de trouvez le lecteur", vbExclamation)
            End

        End Try
        End
    End Sub
    Private Sub Form6_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If dl = 1 Then
            e.Cancel = True
            MsgBox("restoration en cours, merci de patianter", vbExclamation)

        Else
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopped first so the restore runs only once per timer start.
        Timer1.Stop()
        Dim strFile As String(), strline As String, iLine As Integer = 0
        strFile = IO.File.ReadAllLines(misajours + "appli.txt")
        strline = strFile(0)
        For Each deleteFile In IO.Directory.GetFiles(strline)
            Dim fi As New IO.FileInfo(deleteFile)
            System.IO.File.Delete(deleteFile)
        Next

        BackgroundWorker1.RunWorkerAsync()
    End Sub
End Class
