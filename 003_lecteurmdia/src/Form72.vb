Imports System.IO
Imports System.ComponentModel
Imports System.Net

Public Class Form72
    ''' <summary>
    ''' Set to 1 while a download runs, which makes Form72_Closing refuse to close the form; it goes
    ''' back to 0 when the download fails or finishes.
    ''' </summary>
    Dim misa As Integer = 0
    ''' <summary>
    ''' Together with vrportable, picks which archive Button1 downloads: when both are 0 the archive
    ''' URL is read from a text file, when vrportable is 1 the portable archive is used, otherwise
    ''' the dev archive.
    ''' </summary>
    Public form72misdev As Integer = 0
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each branch locks both buttons, shows the progress UI and saves to the same local file,
    ''' misajours &amp; "mis a jours.zip". The download runs asynchronously and finishes in
    ''' téléchargerfr_DownloadFileCompleted.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If form72misdev = 0 And vrportable = 0 Then
            misa = 1
            Button1.Enabled = False
            Button2.Enabled = False
            ProgressBar1.Show()
            Label3.Show()
            Dim myWebClient As New WebClient()
            Dim lié As String
            ' This fetch is synchronous, so the form blocks until the text arrives, and its whole
            ' content must be a valid absolute URL for New Uri.
            lié = myWebClient.DownloadString("http://downloads.example/app/telechargement%20v2.txt")
            ' A fresh client is assigned to the WithEvents field so the progress and completion
            ' handlers below are attached to it.
            téléchargerfr = New WebClient
            téléchargerfr.DownloadFileTaskAsync(New Uri(lié), misajours & "mis a jours.zip")
        ElseIf vrportable = 1 Then
            misa = 1
            Button1.Enabled = False
            Button2.Enabled = False
            ProgressBar1.Show()
            Label3.Show()
            téléchargerfr = New WebClient
            téléchargerfr.DownloadFileTaskAsync(New Uri("http://downloads.example/app/version portable.zip"), misajours & "mis a jours.zip")
        Else
            misa = 1
            Button1.Enabled = False
            Button2.Enabled = False
            ProgressBar1.Show()
            Label3.Show()
            téléchargerfr = New WebClient
            téléchargerfr.DownloadFileTaskAsync(New Uri("http://downloads.example/app/mis a jours dev.zip"), misajours & "mis a jours.zip")
        End If
    End Sub

    Private Sub Form72_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the first line of the theme file is checked: 2 applies the dark grey scheme, and
        ' any other value keeps the designer colours.
        Dim lignescouleurs As String() = File.ReadAllLines(théme)
        If lignescouleurs(0) = 2 Then
            BackColor = (Color.FromArgb(64, 64, 64))
            Button1.BackColor = (Color.FromArgb(64, 64, 64))
            Button1.ForeColor = Color.White
            Button2.BackColor = (Color.FromArgb(64, 64, 64))
            Button2.ForeColor = Color.White
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
        Else

        End If
        ' The progress label and bar stay hidden until Button1 starts a download.
        Label3.Hide()
        ProgressBar1.Hide()
        Form4.Hide()
    End Sub

    Private Sub téléchargerfr_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles téléchargerfr.DownloadProgressChanged
        ' ProgressPercentage runs from 0 to 100, matching the bar's range.
        ProgressBar1.Value = e.ProgressPercentage
        Label3.Text = e.ProgressPercentage & " %"
    End Sub

    Private Sub téléchargerfr_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles téléchargerfr.DownloadFileCompleted
        ' On error or cancel, nothing is written: the buttons come back and misa is cleared so the
        ' form can close again.
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            misa = 0
            Button1.Enabled = True
            Button2.Enabled = True
            MsgBox("le téléchargement a échoué", vbExclamation)
            Exit Sub
        End If
        ' On success, flag files are reset to 0 and appli.txt records the install folder before
        ' the updater is fetched.
        Dim mismaj As StreamWriter = New StreamWriter(dosparamètres & "\widgets\mis a jours.txt")
        mismaj.WriteLine(0)
        mismaj.Close()
        misa = 0
        Dim misapps As StreamWriter = New StreamWriter(misajours & "appli.txt")
        misapps.WriteLine(My.Application.Info.DirectoryPath)
        misapps.Close()
        Dim lançerlecteur As StreamWriter = New StreamWriter(lançer)
        lançerlecteur.WriteLine(0)
        lançerlecteur.Close()
        Form1.NotifyIcon1.Visible = False
        File.Delete(misajours & "lecteur média update.exe")
        ' The old updater is deleted first, then downloaded again synchronously to the same path.
        My.Computer.Network.DownloadFile("http://downloads.example/app/update.exe", misajours & "lecteur média update.exe")
        Dim lignes As String() = File.ReadAllLines(dosparamètres & "\widgets\lançer.txt")
        ' widgets.exe is killed only when its launch flag is 1, and the flag is then written as 0.
        If lignes(0) = 1 Then
            killProcess("widgets.exe")
        Else

        End If
        Dim lançerwidget As StreamWriter = New StreamWriter(dosparamètres & "\widgets\lançer.txt")
        lançerwidget.WriteLine(0)
        lançerwidget.Close()
        ' End stops the whole application right after the updater starts; if Process.Start throws,
        ' Timer1 makes one more attempt.
        Try
            Process.Start(misajours & "lecteur média update.exe")
            End
        Catch ex As Exception
            Timer1.Start()
        End Try
    End Sub

    Private Sub Form72_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If misa = 1 Then
            e.Cancel = True
            MsgBox("merci de patianter un téléchargement et en cours", vbExclamation)
        Else

        End If
    End Sub
    Private WithEvents téléchargerfr As WebClient

    ''' <summary>
    ''' Ends every process whose name matches exactly, using late-bound WMI; backslashes and quotes
    ''' are escaped for the WQL string literal.
    ''' </summary>
    Sub killProcess(ByVal ProcessName As String)
        Dim MyWmi As Object, selectedProc As Object, colQueryString As String
        MyWmi = GetObject("winmgmts:root\cimv2")
        colQueryString = "select * from win32_process where name='" & ProcessName.Replace("\", "\\").Replace("'", "\'") & "'"
        For Each selectedProc In MyWmi.execquery(colQueryString)
            selectedProc.Terminate()
        Next
        MyWmi = Nothing
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is stopped first so the retry happens only once; on a second failure a message
        ' is shown and the app keeps running.
        Timer1.Stop()
        Try
            Process.Start(misajours & "lecteur média update.exe")
            End
        Catch ex As Exception
            MsgBox("le lancement de la mise à jour a échoué: " & ex.Message, vbExclamation)
        End Try
    End Sub
End Class
