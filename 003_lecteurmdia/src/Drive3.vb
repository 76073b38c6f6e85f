' Downloads one file from the server into a chosen local folder, showing its progress and tray
' balloon notifications. Load takes the file name, target folder, subfolder text and Drive.tcon
' from the Drive form. It checks that the target stays inside the folder and does not already
' exist, then starts an asynchronous WebClient download. If starting throws, Timer1 retries with a
' fresh client. Progress events update the labels, bar and title, and the completion event deletes
' a failed partial file, refreshes Drive's list and closes the form, with fermer and Timer1
' deciding whether a close is allowed.
Imports System.ComponentModel
Imports System.IO
Public Class Drive3
    ''' <summary>
    ''' While this is 1 and no retry is pending, Drive3_Closing cancels every close. Set it to 0
    ''' before calling Close.
    ''' </summary>
    Dim fermer As Integer = 1
    ''' <summary>
    ''' Notification stage: 0 before the 10% balloon, 1 after it, 2 after the 50% balloon; the 90%
    ''' balloon sets it back to 0.
    ''' </summary>
    Dim dl As Integer = 0
    ''' <summary>
    ''' Last reported percentage, shown in the balloon text by dl10, dl50 and dl90.
    ''' </summary>
    Dim pourcent As Integer = 0
    Private Sub Drive3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim variableArraya() As String
        ' The first line of the theme file picks the colors, and the value 2 selects the dark
        ' background with white labels; an empty file makes the index fail.
        variableArraya = File.ReadAllLines(variable.théme)
        If variableArraya(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label9.ForeColor = Color.White
        Else

        End If
        ' fermer is cleared before each Close here because no download has started, and
        ' Drive3_Closing would otherwise cancel the close.
        If Not destinationvalide() Then
            MsgBox("le nom du fichier que vous voulez télécharger n'est pas valide", vbInformation)
            fermer = 0
            Me.Close()
        ElseIf File.Exists(Drive.FolderBrowserDialog1.SelectedPath + "/" & Drive.ListBox1.SelectedItem) Then
            MsgBox("le fichier que vous voulez télécharger existe têjâ", vbInformation)
            fermer = 0
            Me.Close()
        Else
            If Drive.TextBox1.Text = "" Then
                Me.Text = Drive.ListBox1.SelectedItem
                Try
                    téléchargerfr = New System.Net.WebClient

                    ' The remote path is ipsite/Utilisateur/tcon/Dirve/name. The returned task is
                    ' not awaited, so only exceptions raised while building the URI or starting
                    ' the call reach the Catch, which schedules a retry through Timer1.
                    téléchargerfr.DownloadFileTaskAsync(New Uri(variable.ipsite & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & "/" & Drive.ListBox1.SelectedItem), Drive.FolderBrowserDialog1.SelectedPath + "/" & Drive.ListBox1.SelectedItem)
                Catch ex As Exception
                    Timer1.Start()
                End Try

            Else
                Me.Text = Drive.ListBox1.SelectedItem
                Try
                    téléchargerfr = New System.Net.WebClient

                    ' TextBox1 text is appended directly after Dirve with no separator inserted,
                    ' and /name follows it.
                    téléchargerfr.DownloadFileTaskAsync(New Uri(variable.ipsite & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & Drive.TextBox1.Text & "/" & Drive.ListBox1.SelectedItem), Drive.FolderBrowserDialog1.SelectedPath + "/" & Drive.ListBox1.SelectedItem)

                Catch ex As Exception
                    Timer1.Start()
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only if the combined path resolves strictly inside the selected folder. With
    ''' folder C:\dl, item a.txt gives C:\dl\a.txt, so the result is True. Item ..\x gives C:\x,
    ''' which lacks the prefix C:\dl\, so the result is False. An empty item resolves to the folder
    ''' itself and fails the length test. Any exception from GetFullPath yields False.
    ''' </summary>
    Private Function destinationvalide() As Boolean
        Try
            Dim dossier As String = Path.GetFullPath(Drive.FolderBrowserDialog1.SelectedPath + "/")
            Dim chemin As String = Path.GetFullPath(Drive.FolderBrowserDialog1.SelectedPath + "/" & Drive.ListBox1.SelectedItem)
            ' The trailing separator keeps a sibling such as C:\dl2 from matching the prefix
            ' C:\dl.
            If Not dossier.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                dossier &= Path.DirectorySeparatorChar
            End If
            Return chemin.Length > dossier.Length AndAlso chemin.StartsWith(dossier, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private WithEvents téléchargerfr As System.Net.WebClient
    Private Sub téléchargerfr_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles téléchargerfr.DownloadProgressChanged
        ' Sizes are bytes divided by 1024 twice, shown with two decimals; 5,242,880 bytes shows as
        ' 5.00 MB.
        Label9.Text = String.Format("{0} MB / {1} MB", (CDec(e.BytesReceived) / 1024 / 1024).ToString("0.00"), (CDec(e.TotalBytesToReceive) / 1024 / 1024).ToString("0.00"))
        Me.Text = Drive.ListBox1.SelectedItem & ": " & " " & e.ProgressPercentage & "%" & " " & String.Format("{0} MB / {1} MB", (CDec(e.BytesReceived) / 1024 / 1024).ToString("0.00"), (CDec(e.TotalBytesToReceive) / 1024 / 1024).ToString("0.00"))
        GunaProgressBar1.Value = e.ProgressPercentage
        Label1.Text = e.ProgressPercentage & "%"
        pourcent = e.ProgressPercentage
        ' Balloons fire only when a report hits exactly 10, 50 or 90, and each needs the previous
        ' stage, so a skipped 10 also suppresses the 50 and 90 balloons.
        If e.ProgressPercentage = 10 Then
            dl10()
        ElseIf e.ProgressPercentage = 50 Then
            dl50()
        ElseIf e.ProgressPercentage = 90 Then
            dl90()
        End If

    End Sub
    Private Sub téléchargerfr_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles téléchargerfr.DownloadFileCompleted
        ' Clearing fermer first lets the final Close go through.
        fermer = 0
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            ' A failed or cancelled download may leave a partial file, so it is removed.
            If File.Exists(Drive.FolderBrowserDialog1.SelectedPath + "/" & Drive.ListBox1.SelectedItem) Then File.Delete(Drive.FolderBrowserDialog1.SelectedPath + "/" & Drive.ListBox1.SelectedItem)
            MsgBox("le téléchargement de " & Drive.ListBox1.SelectedItem & " a échoué", vbExclamation)
        Else
            Form1.NotifyIcon1.BalloonTipTitle = "téléchargement fini"
            Form1.NotifyIcon1.BalloonTipText = "le téléchargement de " & Drive.ListBox1.SelectedItem & " est terminer"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            MsgBox("le ficher: " & Drive.ListBox1.SelectedItem & " a bien êtê télécharger", vbInformation)
        End If
        Drive.ListBox1.Items.Clear()
        Drive.ftp()
        GunaProgressBar1.Value = 0
        Label1.Text = ""
        Me.Close()
    End Sub

    Private Sub Drive3_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' A close is allowed once fermer is 0, or while Timer1 waits to retry; stopping the timer
        ' then prevents a retry after the form has closed.
        If fermer = 1 AndAlso Not Timer1.Enabled Then
            MsgBox("le téléchargement de " & Drive.ListBox1.SelectedItem & " est en cours de téléchargement merci de patienter", vbInformation)
            e.Cancel = True
        Else
            Timer1.Stop()
        End If
    End Sub
    Public Sub dl10()
        If dl = 0 Then
            Form1.NotifyIcon1.BalloonTipTitle = "téléchargement"
            Form1.NotifyIcon1.BalloonTipText = "le téléchargement de " & Drive.ListBox1.SelectedItem & " " & pourcent & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            dl = 1
        Else
        End If
    End Sub
    Public Sub dl50()
        If dl = 1 Then
            Form1.NotifyIcon1.BalloonTipTitle = "téléchargement"
            Form1.NotifyIcon1.BalloonTipText = "le téléchargement de " & Drive.ListBox1.SelectedItem & " " & pourcent & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            dl = 2
        Else
        End If
    End Sub
    Public Sub dl90()
        If dl = 2 Then
            Form1.NotifyIcon1.BalloonTipTitle = "téléchargement"
            Form1.NotifyIcon1.BalloonTipText = "le téléchargement de " & Drive.ListBox1.SelectedItem & " " & pourcent & "%"
            Form1.NotifyIcon1.ShowBalloonTip(0)
            dl = 0
        Else
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer stops first so it cannot tick during this attempt; a failing start restarts it
        ' in the Catch, repeating once per interval until a start succeeds or the form closes.
        Timer1.Stop()
        ' The destination is checked again before each retry, and an invalid one closes the form.
        If Not destinationvalide() Then
            fermer = 0
            Me.Close()
            Exit Sub
        End If
        If Drive.TextBox1.Text = "" Then
            Me.Text = Drive.ListBox1.SelectedItem
            Try
                ' The previous client is disposed before a new one replaces it; the WithEvents
                ' field moves its handlers to the new instance.
                If téléchargerfr IsNot Nothing Then téléchargerfr.Dispose()
                téléchargerfr = New System.Net.WebClient

                téléchargerfr.DownloadFileTaskAsync(New Uri(variable.ipsite & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & "/" & Drive.ListBox1.SelectedItem), Drive.FolderBrowserDialog1.SelectedPath + "/" & Drive.ListBox1.SelectedItem)
            Catch ex As Exception
                Timer1.Start()
            End Try

        Else
            Me.Text = Drive.ListBox1.SelectedItem
            Try
                If téléchargerfr IsNot Nothing Then téléchargerfr.Dispose()
                téléchargerfr = New System.Net.WebClient

                téléchargerfr.DownloadFileTaskAsync(New Uri(variable.ipsite & "/" & "Utilisateur" & "/" & Drive.tcon & "/" & "Dirve" & Drive.TextBox1.Text & "/" & Drive.ListBox1.SelectedItem), Drive.FolderBrowserDialog1.SelectedPath + "/" & Drive.ListBox1.SelectedItem)

            Catch ex As Exception
                Timer1.Start()
            End Try
        End If
    End Sub

End Class
