' Exports the configuration folder as a .CLM zip archive on a background worker, so the form stays
' responsive. Load applies the theme and starts the worker, and DoWork writes the archive. The
' completion handler clears dl, reports the outcome and closes the form. Until dl is cleared, the
' Closing handler refuses any close.
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Compression

Public Class Form175
    Dim dl As Integer = 1
    Private Sub Form175_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim rettheme() As String
        rettheme = File.ReadAllLines(théme)
        If rettheme(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
        Else
        End If
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The archive name joins vr, the machine name, day-month-year and hour-minute without zero
        ' padding, so 9:05 gives "a 9h5". A second export in the same minute targets the same
        ' path, and CreateFromDirectory throws because that file already exists.
        ZipFile.CreateFromDirectory(repertoireavis, exporterconfig & "\configuration lecteur média " & vr & " " & My.Computer.Name & " Le " & Today.Day & "-" & Today.Month & "-" & Today.Year & " a " & TimeOfDay.Hour & "h" & TimeOfDay.Minute & ".CLM")
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
        Me.Text = "exportation: " & e.ProgressPercentage & "%"
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' dl is cleared before Me.Close below, so the Closing handler lets this close go through.
        dl = 0
        ProgressBar1.Style = ProgressBarStyle.Blocks
        ProgressBar1.Value = 100
        If e.Error IsNot Nothing Then
            MsgBox("échec de l'exportation: " & e.Error.Message, MsgBoxStyle.Critical)
        Else
            MsgBox("exportation terminé", MsgBoxStyle.Information)
        End If
        Me.Close()
    End Sub

    Private Sub Form175_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If dl = 1 Then
            e.Cancel = True
            MsgBox("l'exportation est en cours, merci de passientez", MsgBoxStyle.Exclamation)
        Else
            Exit Sub
        End If

    End Sub

End Class
