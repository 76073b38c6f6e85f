' Uploads the file picked in Drive's OpenFileDialog1 to a per-user "Dirve" path under
' variable.ipserver, and shows progress on this form and through Form1's tray icon. Load starts
' the upload, the progress handler updates the labels, bar and title, and the completed handler
' reports the result, calls Drive.ftp and closes the form. Load, Timer1 and both handlers share
' the fermer flag, which lets Closing refuse to close while an upload runs.
Imports System.ComponentModel
Imports System.IO
Imports System.Net

Public Class Drive4
    Dim fermer As Integer = 0
    Dim up As Integer = 0
    Dim poucent As Integer = 0
    Private Sub Drive4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim theme As String() = System.IO.File.ReadAllLines(variable.théme)
        ' A first line of 2 in the theme file selects the dark colours; any other value keeps the
        ' designer colours.
        If theme(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label9.ForeColor = Color.White
        Else
        End If
        Me.Text = Drive.OpenFileDialog1.SafeFileName
        ' Closing stays blocked while the upload runs, until the completed handler resets this to 0.
        fermer = 1
        Try

            téléchargerfr = New WebClient
            If Drive.TextBox1.Text = "" Then
                ' The returned task is not awaited, so completion and errors arrive only through
                ' UploadFileCompleted. With TextBox1 empty, the file goes directly under "Dirve/".
                téléchargerfr.UploadFileTaskAsync(variable.ipserver & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & "/" & Drive.OpenFileDialog1.SafeFileName, Drive.OpenFileDialog1.FileName)
            Else
                ' TextBox1's text is appended right after "Dirve" with no separator, so it must
                ' carry its own leading slash: "/photos" with a.jpg gives .../Dirve/photos/a.jpg.
                téléchargerfr.UploadFileTaskAsync(variable.ipserver & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & Drive.TextBox1.Text & "/" & Drive.OpenFileDialog1.SafeFileName, Drive.OpenFileDialog1.FileName)
            End If

        Catch ex As Exception
            ' Only a synchronous failure while starting the upload lands here. Timer1 (1 ms) then
            ' retries the same upload once.
            Timer1.Start()
        End Try

    End Sub
    Private Sub téléchargerfr_UploadFileCompleted(sender As System.Object, e As System.Net.UploadFileCompletedEventArgs) Handles téléchargerfr.UploadFileCompleted
        ' Cleared before any Me.Close, so Closing does not cancel that close.
        fermer = 0
        GunaProgressBar1.Value = 0
        Label1.Text = 0
        téléchargerfr.Dispose()
        ' An error and a cancellation are both reported as a failure, and both leave without
        ' calling Drive.ftp.
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            MsgBox("l'importation de " & Drive.OpenFileDialog1.SafeFileName & " a échoué", MsgBoxStyle.Critical)
            Me.Close()
            Exit Sub
        End If
        Form1.NotifyIcon1.BalloonTipTitle = "importation terminer"
        Form1.NotifyIcon1.BalloonTipText = "l'importation de " & Drive.OpenFileDialog1.SafeFileName & " est terminer"
        Form1.NotifyIcon1.ShowBalloonTip(0)
        MsgBox("le ficher: " & Drive.OpenFileDialog1.SafeFileName & " a bien êtê envoyer", MsgBoxStyle.Information)
        Drive.ListBox1.Items.Clear()

        Drive.ftp()
        Me.Close()
    End Sub

    Private Sub téléchargerfr_UploadProgressChanged(sender As Object, e As System.Net.UploadProgressChangedEventArgs) Handles téléchargerfr.UploadProgressChanged
        ' Bytes become megabytes through two divisions by 1024, so 5242880 bytes show as 5.00 MB.
        Label9.Text = String.Format("{0} MB / {1} MB",
               (((CDec(e.BytesSent) / 1024) / 1024).ToString("0.00")),
         (((CDec(e.TotalBytesToSend) / 1024) / 1024).ToString("0.00")))
        Me.GunaProgressBar1.Value = e.ProgressPercentage
        poucent = e.ProgressPercentage
        Me.Text = Drive.OpenFileDialog1.SafeFileName & ":  " & e.ProgressPercentage & "% " & String.Format("{0} MB / {1} MB",
               (((CDec(e.BytesSent) / 1024) / 1024).ToString("0.00")),
         (((CDec(e.TotalBytesToSend) / 1024) / 1024).ToString("0.00")))
        Label1.Text = e.ProgressPercentage & "%"
        'Affiche et mets à jour l'icon pour le suivie
        If e.ProgressPercentage = 10 Then
            up10()
        ElseIf e.ProgressPercentage = 30 Then
            up30()
        Else

        End If

    End Sub

    Private Sub Drive4_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' While Timer1 waits to retry, the form may close, and the Else branch stops the timer so
        ' the retry never runs.
        If fermer = 1 AndAlso Not Timer1.Enabled Then
            MsgBox("l'importation de " & Drive.OpenFileDialog1.SafeFileName & " est en cours merci de patienter", MsgBoxStyle.Information)
            e.Cancel = True
        Else
            Timer1.Stop()
        End If
    End Sub
    Private WithEvents téléchargerfr As WebClient
    ''' <summary>
    ''' The up flag alternates between up10 and up30, so repeated events at 10% show one balloon
    ''' until 30% has been reached, and the reverse.
    ''' </summary>
    Public Sub up10()
        If up = 0 Then
            Form1.NotifyIcon1.BalloonTipTitle = "importation"
            Form1.NotifyIcon1.BalloonTipText = "l'importation de " & Drive.OpenFileDialog1.SafeFileName & " " & poucent & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            up = 1
        Else
        End If
    End Sub
    Public Sub up30()
        If up = 1 Then
            Form1.NotifyIcon1.BalloonTipTitle = "importation"
            Form1.NotifyIcon1.BalloonTipText = "l'importation de " & Drive.OpenFileDialog1.SafeFileName & " " & poucent & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            up = 0
        Else
        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Stop first so the timer does not fire again during this attempt. This is the one retry:
        ' if it throws too, the upload is reported as failed, as the completed handler does.
        Timer1.Stop
        Try

            ' Disposes the client from the failed attempt; assigning the WithEvents field attaches
            ' the handlers to the new client.
            If téléchargerfr IsNot Nothing Then téléchargerfr.Dispose()
            téléchargerfr = New WebClient
            If Drive.TextBox1.Text = "" Then
                téléchargerfr.UploadFileTaskAsync(variable.ipserver & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & "/" & Drive.OpenFileDialog1.SafeFileName, Drive.OpenFileDialog1.FileName)
            Else
                téléchargerfr.UploadFileTaskAsync(variable.ipserver & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & Drive.TextBox1.Text & "/" & Drive.OpenFileDialog1.SafeFileName, Drive.OpenFileDialog1.FileName)
            End If
        Catch ex As Exception
            ' Needed because Timer1 is already stopped, so with fermer still 1, Closing would
            ' cancel the Me.Close below.
            fermer = 0
            MsgBox("l'importation de " & Drive.OpenFileDialog1.SafeFileName & " a échoué", MsgBoxStyle.Critical)
            Me.Close()
        End Try
    End Sub
End Class
