' Fetches and shows the info text of the playlist selected in playliststore.ListBox8, retrying
' after errors. Load applies the theme, sets the title and downloads the text. On failure, the
' error message is shown and Timer1 retries the same download.
Imports System.Net

Public Class Form194

    Private Sub Form194_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lines As String() = IO.File.ReadAllLines(théme)
        ' The form turns dark only when the theme file's first line is 2.
        If lines(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
        Else
            'normal
        End If


        Try
            Me.Text = ("information de: ") & playliststore.ListBox8.SelectedItem
            Dim compte As String() = IO.File.ReadAllLines(compteco)
            Dim webClient As Object = New WebClient
            ' The address comes from ipsite, the account file's first line and the selected
            ' playlist name.
            Label1.Text = webClient.DownloadString(ipsite & "/utilisateur/" & compte(0) & "/playlist/" & playliststore.ListBox8.SelectedItem & "/info2.txt")
        Catch ex As Exception
            Label1.Text = ex.Message
            ' With no account file, no retry is scheduled.
            If Not IO.File.Exists(compteco) Then
                Exit Sub
            End If
            Timer1.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first means each failure restarts the timer, so retries continue until a
        ' download succeeds or the account file is gone.
        Timer1.Stop()
        Try
            Dim compte As String() = IO.File.ReadAllLines(compteco)
            Dim webClient As Object = New WebClient
            Label1.Text = webClient.DownloadString(ipsite & "/utilisateur/" & compte(0) & "/playlist/" & playliststore.ListBox8.SelectedItem & "/info2.txt")
        Catch ex As Exception
            Label1.Text = ex.Message
            If Not IO.File.Exists(compteco) Then
                Exit Sub
            End If
            Timer1.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        MsgBox(Label1.Text, MsgBoxStyle.Information, "information de: " & playliststore.ListBox8.SelectedItem)
    End Sub
End Class
