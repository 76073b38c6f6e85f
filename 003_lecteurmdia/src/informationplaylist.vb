Imports System.Net

''' <summary>
''' Information on a store playlist. payliststorelit (0 to 5) tells which list of playliststore
''' the selection comes from: 0 autre, 1 classique, 2 jazz, 3 rap, 4 youtube, 5 libre de droit.
''' Label1 shows the entry's info.txt and ListBox1 its musique.txt; a failed download retries
''' through Timer1, as Form194 does.
''' </summary>
Public Class informationplaylist

    Dim nom As String = ""
    Dim catégorie As String = ""

    Private Sub informationplaylist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lines As String() = IO.File.ReadAllLines(théme)
        If lines(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            ListBox1.ForeColor = Color.White
        End If

        If payliststorelit = 0 Then
            nom = playliststore.ListBox1.SelectedItem
            catégorie = "autre"
        ElseIf payliststorelit = 1 Then
            nom = playliststore.ListBox2.SelectedItem
            catégorie = "classique"
        ElseIf payliststorelit = 2 Then
            nom = playliststore.ListBox3.SelectedItem
            catégorie = "jazz"
        ElseIf payliststorelit = 3 Then
            nom = playliststore.ListBox4.SelectedItem
            catégorie = "rap"
        ElseIf payliststorelit = 4 Then
            nom = playliststore.ListBox5.SelectedItem
            catégorie = "youtube"
        ElseIf payliststorelit = 5 Then
            nom = playliststore.ListBox6.SelectedItem
            catégorie = "libre de droit"
        End If
        Me.Text = "information de: " & nom
        Label1.Text = ""
        ListBox1.Items.Clear()
        info()
    End Sub

    Sub info()
        Try
            Dim client As New WebClient
            client.Encoding = System.Text.Encoding.UTF8
            Label1.Text = client.DownloadString(ipsite & "/playlist/" & catégorie & "/" & nom & "/info.txt")
            Dim musiques As String = client.DownloadString(ipsite & "/playlist/" & catégorie & "/" & nom & "/musique.txt")
            ListBox1.Items.Clear()
            For Each musique As String In musiques.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                ListBox1.Items.Add(musique)
            Next
        Catch ex As Exception
            Timer1.Start()
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopped first; only a new failure in info() starts it again.
        Timer1.Stop()
        info()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        MsgBox(Label1.Text, MsgBoxStyle.Information, "information de: " & nom)
    End Sub

    Private Sub informationplaylist_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Stop()
    End Sub
End Class
