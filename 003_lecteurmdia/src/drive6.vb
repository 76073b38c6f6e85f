' Uploads the file picked in Drive's OpenFileDialog1 to the server as soon as the window loads,
' shows its progress, and refuses to close while the upload is pending. Load builds the target URL
' from ipserver, Drive.tcon and, when filled, Drive.TextBox1.Text, then starts an asynchronous
' WebClient upload. If starting it throws, Timer1 retries on its next tick. Progress events update
' the labels, the bar and the title and raise tray balloons at 10% and 30%. The completed handler
' clears fermer, reports the result, refreshes Drive's list and closes the window.
Imports System.IO
Public Class drive6
    ''' <summary>
    ''' Holds 1 while an upload is pending and 0 once it completes; the Closing handler reads it.
    ''' </summary>
    Dim fermer As Integer = 0
    ''' <summary>
    ''' Alternates so the balloons take turns: up10 only acts at 0 and sets 1, and up30 only acts at
    ''' 1 and resets 0. Repeated events at the same percentage therefore show each balloon once.
    ''' </summary>
    Dim up As Integer = 0
    ''' <summary>
    ''' Latest percentage, copied into the balloon text by up10 and up30.
    ''' </summary>
    Dim poucent As Integer = 0
    Private Sub drive6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lir As String() = File.ReadAllLines(théme)
        ' The first line of the theme file is compared with 2, and 2 selects the dark colours.
        If lir(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label9.ForeColor = Color.White
            Label9.BackColor = Color.FromArgb(64, 64, 64)
        Else

        End If
        Me.Text = Drive.OpenFileDialog1.SafeFileName
        ' Set before the upload starts, so the window cannot be closed while the upload runs. The
        ' completed handler clears it.
        fermer = 1
        ' An empty TextBox1 uploads into the Dirve root. Otherwise its text is appended right
        ' after "Dirve" with no separator, so "/photos" gives .../Dirve/photos/name.
        If Drive.TextBox1.Text = "" Then
            Try
                téléchargerfr = New Net.WebClient()
                ' The returned task is not awaited, so the outcome arrives through
                ' UploadFileCompleted. Only an exception thrown while starting reaches the Catch,
                ' which schedules a retry.
                téléchargerfr.UploadFileTaskAsync(ipserver & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & "/" & Drive.OpenFileDialog1.SafeFileName, Drive.OpenFileDialog1.FileName)
            Catch ex As Exception
                Timer1.Start()

            End Try
        Else
            Try
                téléchargerfr = New Net.WebClient()
                téléchargerfr.UploadFileTaskAsync(ipserver & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & Drive.TextBox1.Text & "/" & Drive.OpenFileDialog1.SafeFileName, Drive.OpenFileDialog1.FileName)
            Catch ex As Exception
                Timer1.Start()

            End Try
        End If
    End Sub
    Private WithEvents téléchargerfr As Net.WebClient
    Private Sub téléchargerfr_UploadFileCompleted(sender As Object, e As Net.UploadFileCompletedEventArgs) Handles téléchargerfr.UploadFileCompleted
        fermer = 0
        GunaProgressBar1.Value = 0
        Label1.Text = "0"
        ' fermer is already 0 here, so the Closing handler lets the window close after an error.
        If e.Error IsNot Nothing Then
            MsgBox("l'importation de " + Drive.OpenFileDialog1.SafeFileName + " a échoué: " + e.Error.Message, vbExclamation)
            Me.Close()
            Exit Sub
        End If
        Form1.NotifyIcon1.BalloonTipTitle = "importation terminer"
        Form1.NotifyIcon1.BalloonTipText = "l'importation de " + Drive.OpenFileDialog1.SafeFileName + " est terminer"
        Form1.NotifyIcon1.ShowBalloonTip(0)
        MsgBox("le ficher: " + Drive.OpenFileDialog1.SafeFileName + " a bien êtê envoyer", vbInformation)
        Drive.ListBox1.Items.Clear()
        ' Repopulates Drive's list so the uploaded file appears.
        Drive.ftp()

        Drive.OpenFileDialog1.FileName = ""
        Me.Close()

    End Sub

    Private Sub téléchargerfr_UploadProgressChanged(sender As Object, e As Net.UploadProgressChangedEventArgs) Handles téléchargerfr.UploadProgressChanged
        ' Bytes become megabytes by dividing by 1024 twice: 5,242,880 bytes shows as 5.00.
        Dim convert1 As Decimal = (CDec(e.BytesSent) / 1024L) / 1024L
        Dim convert2 As Decimal = (CDec(e.TotalBytesToSend) / 1024L) / 1024L
        Label9.Text = String.Format("{0} MB / {1} MB", convert1.ToString("0.00"), convert2.ToString("0.00"))
        GunaProgressBar1.Value = e.ProgressPercentage

        poucent = e.ProgressPercentage

        Me.Text = Drive.OpenFileDialog1.SafeFileName + ":  " & e.ProgressPercentage & "% " + String.Format("{0} MB / {1} MB", convert1.ToString("0.00"), convert2.ToString("0.00"))


        Label1.Text = e.ProgressPercentage & "%"
        ' Only exact values trigger a balloon, so a percentage that skips 10 or 30 shows nothing.
        If e.ProgressPercentage = 10 Then
            up10()

        ElseIf e.ProgressPercentage = 30 Then
            up30()

        Else


        End If
    End Sub
    Private Sub drive6_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' While a retry is pending (Timer1 enabled), closing is allowed and Stop cancels that
        ' retry.
        If fermer = 1 AndAlso Not Timer1.Enabled Then
            MsgBox("l'importation de " + Drive.OpenFileDialog1.SafeFileName + " est en cours merci de patienter", vbInformation)
            e.Cancel = True

        Else
            Timer1.Stop()


        End If
    End Sub

    Public Sub up10()
        If up = 0 Then
            Form1.NotifyIcon1.BalloonTipTitle = "importation"
            Form1.NotifyIcon1.BalloonTipText = "l'importation de " + Drive.OpenFileDialog1.SafeFileName + " " & poucent & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            up = 1
        Else
        End If

    End Sub
    Public Sub up30()
        If up = 1 Then
            Form1.NotifyIcon1.BalloonTipTitle = "importation"
            Form1.NotifyIcon1.BalloonTipText = "l'importation de " + Drive.OpenFileDialog1.SafeFileName + " " & poucent & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            up = 0
        Else
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer stops first so each failed start gets a single retry per tick. A new failure
        ' restarts it, so retries continue until the upload starts or the window closes.
        Timer1.Stop()
        If Drive.TextBox1.Text = "" Then
            Try
                If téléchargerfr IsNot Nothing Then téléchargerfr.Dispose()
                téléchargerfr = New Net.WebClient()
                téléchargerfr.UploadFileTaskAsync(ipserver & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & "/" & Drive.OpenFileDialog1.SafeFileName, Drive.OpenFileDialog1.FileName)
            Catch ex As Exception
                Timer1.Start()

            End Try
        Else
            Try
                If téléchargerfr IsNot Nothing Then téléchargerfr.Dispose()
                téléchargerfr = New Net.WebClient()
                téléchargerfr.UploadFileTaskAsync(ipserver & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & Drive.TextBox1.Text & "/" & Drive.OpenFileDialog1.SafeFileName, Drive.OpenFileDialog1.FileName)
            Catch ex As Exception
                Timer1.Start()

            End Try
        End If
    End Sub
End Class
