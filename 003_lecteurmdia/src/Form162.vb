Imports System.IO
Imports System.ComponentModel
Imports System.Net

''' <summary>
''' Update download without asking (testdev2 = 1), as Form72 does it: form162misdev = 1 takes the
''' dev channel zip, else the portable or the normal zip. The zip and the updater go to misajours;
''' misdlno = 1 meanwhile blocks the main windows' closing. Then the main window's NotifyIcon3
''' offers the install (its click starts "lecteur média update.exe").
''' </summary>
Public Class Form162
    ''' <summary>
    ''' Set to 1 in Load and back to 0 on both ends of the download; while it is 1, Form162_Closing
    ''' cancels every close, including the Me.Close calls in the completed handler, so it must be
    ''' cleared before them.
    ''' </summary>
    Dim misa As Integer = 0
    Public form162misdev As Integer = 0
    Private WithEvents téléchargerfr As WebClient

    Private Sub Form162_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignescouleurs As String() = File.ReadAllLines(théme)
        If lignescouleurs(0) = 2 Then
            BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
        End If
        misa = 1
        misdlno = 1
        téléchargerfr = New WebClient
        If form162misdev = 1 Then
            ' The Task returned here is not awaited. Progress and completion reach this form only
            ' through the WithEvents handlers below, which the WebClient raises for the task-based
            ' download as well.
            téléchargerfr.DownloadFileTaskAsync(New Uri("http://downloads.example/app/mis a jours dev.zip"), misajours & "mis a jours.zip")
        ElseIf vrportable = 1 Then
            téléchargerfr.DownloadFileTaskAsync(New Uri("http://downloads.example/app/version portable.zip"), misajours & "mis a jours.zip")
        Else
            Dim myWebClient As New WebClient()
            ' The text file holds the download URL for the normal build. This call is synchronous,
            ' so the window waits for it before the zip download starts, and a failure here is not
            ' caught.
            Dim lié As String = myWebClient.DownloadString("http://downloads.example/app/telechargement%20v2.txt")
            téléchargerfr.DownloadFileTaskAsync(New Uri(lié), misajours & "mis a jours.zip")
        End If
    End Sub

    Private Sub téléchargerfr_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles téléchargerfr.DownloadProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
        Label2.Text = e.ProgressPercentage & " %"
    End Sub

    Private Sub téléchargerfr_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles téléchargerfr.DownloadFileCompleted
        ' On failure or cancellation both flags are reset first; otherwise the Close below would
        ' be cancelled by Form162_Closing and the main windows would stay blocked.
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            misa = 0
            misdlno = 0
            MsgBox("le téléchargement a échoué", vbExclamation)
            Me.Close()
            Exit Sub
        End If
        Dim mismaj As StreamWriter = New StreamWriter(dosparamètres & "\widgets\mis a jours.txt")
        mismaj.WriteLine(0)
        mismaj.Close()
        ' Network.DownloadFile refuses to overwrite an existing file by default, so the previous
        ' updater is deleted first. File.Delete does nothing if the file is absent.
        File.Delete(misajours & "lecteur média update.exe")
        My.Computer.Network.DownloadFile("http://downloads.example/app/update.exe", misajours & "lecteur média update.exe")
        ' The flags are cleared only after the updater download finishes, so the window cannot
        ' close between the zip and the updater.
        misa = 0
        misdlno = 0
        Dim icone As NotifyIcon
        ' The balloon goes to whichever main window is open: Form136 if it is among the open
        ' forms, otherwise Form1.
        If Application.OpenForms("Form136") IsNot Nothing Then
            icone = Form136.NotifyIcon3
        Else
            icone = Form1.NotifyIcon3
        End If
        icone.Visible = True
        icone.BalloonTipTitle = "mis a jour"
        icone.BalloonTipText = "la mis a jour est télécharger, cliquez sur l'icône pour l'installer"
        icone.ShowBalloonTip(0)
        Me.Close()
    End Sub

    Private Sub Form162_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        If misa = 1 Then
            e.Cancel = True
            MsgBox("merci de patianter un téléchargement et en cours", vbExclamation)
        End If
    End Sub
End Class
