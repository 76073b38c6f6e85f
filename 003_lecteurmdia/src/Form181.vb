Imports System.ComponentModel
Imports System.IO
Imports WMPLib


Public Class Form181
    ''' <summary>
    ''' ad is a scratch handle to the media object built for each appended episode and is
    ''' overwritten on every pass of the playlist loop.
    ''' </summary>
    Dim ad As IWMPMedia
    Private Sub Form181_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ListBox1 is never shown; it only collects the sorted episode file names that
        ' Button1_Click turns into a playlist.
        ListBox1.Hide()
        Dim reader As String() = File.ReadAllLines(théme)
        If reader(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox2.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            ComboBox1.ForeColor = Color.White
            ComboBox2.ForeColor = Color.White
            Button1.ForeColor = Color.White
        Else
        End If
        ' Each subfolder name of dossérie becomes a series choice, and a folder named temp is then
        ' dropped so it never appears; if nothing is left, the form closes at once.
        For Each subFolder1 As String In Directory.GetDirectories(dossérie)
            Dim dinf As DirectoryInfo = New DirectoryInfo(subFolder1)
            ComboBox1.Items.Add(dinf.Name)
        Next
        ComboBox1.Items.Remove("temp")
        ' The season list and play button stay hidden until a series and then a season are picked,
        ' which enforces the order series, season, play.
        ComboBox2.Hide()
        Button1.Hide()
        If ComboBox1.Items.Count = 0 Then
            MsgBox("aucune série trouvez", MsgBoxStyle.Critical)
            Me.Close()
        Else
        End If
    End Sub

    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        ' Clearing the seasons and hiding the button on each new series keeps a previous series'
        ' seasons or play target from lingering.
        ComboBox2.Items.Clear()
        Button1.Hide()
        For Each subFolder2 As String In Directory.GetDirectories(dossérie & "\" & ComboBox1.SelectedItem & "\")
            Dim dinf As DirectoryInfo = New DirectoryInfo(subFolder2)
            ComboBox2.Items.Add(dinf.Name)
        Next
        ' A series with no season folders closes the whole picker, not just the season list.
        If ComboBox2.Items.Count = 0 Then
            MsgBox("vous avez téléchargé aucune Saison", MsgBoxStyle.Critical)
            Me.Close()
        Else
            ComboBox2.Show()
        End If
    End Sub

    Private Sub ComboBox2_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedValueChanged
        Button1.Show()
        ' For example, series X with season S1 gives the text "Lire: X S1".
        Button1.Text = "Lire: " & ComboBox1.SelectedItem & " " & ComboBox2.SelectedItem
    End Sub

    Private Sub Form181_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ListBox1.Items.Clear()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The sort is ordinal and case-insensitive on the full path, so "ep10" comes before "ep2"
        ' while "Ep09" still precedes "ep10".
        For Each Files As String In Directory.GetFiles(dossérie & "/" & ComboBox1.SelectedItem & "/" & ComboBox2.SelectedItem & "/").OrderBy(Function(f) f, StringComparer.OrdinalIgnoreCase)

            Dim map1 As New IO.FileInfo(Files)
            ListBox1.Items.Add(map1.Name)
        Next
        ' Leaving here keeps the picker open so another season can be chosen.
        If ListBox1.Items.Count = 0 Then
            MsgBox("vous avez téléchargé aucun épisode", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A first line of 1 in the notification file turns on the tray balloon announcing what is
        ' playing.
        Dim reader As String() = File.ReadAllLines(notification)
        Form1.AxWindowsMediaPlayer1.currentPlaylist.clear()
        Form1.GunaAdvenceButton1.Show()
        Form1.GunaAdvenceButton2.Show()
        Form1.PictureBox1.Hide()
        If reader(0) = 1 Then
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous regarder: " & ComboBox1.SelectedItem & " " & ComboBox2.SelectedItem
            Form1.NotifyIcon1.ShowBalloonTip(1)
        Else
        End If
        Form1.TextBox1.Text = ComboBox1.SelectedItem & " série"
        Form1.PictureBox2.Hide()
        Form1.PictureBox7.Hide()
        Form1.PictureBox1.Hide()
        Form1.PictureBox4.Show()
        Form1.VitesseToolStripMenuItem.Enabled = True
        Form1.AllaiAToolStripMenuItem.Enabled = True
        Form1.PictureBox5.Enabled = True
        Form1.PictureBox6.Enabled = True
        Form1.PictureBox7.Enabled = True
        Form1.PauseToolStripMenuItem.Enabled = True
        Form1.StopToolStripMenuItem.Enabled = True
        Form1.PleinToolStripMenuItem.Enabled = True
        Button1.Enabled = True
        Form1.AxWindowsMediaPlayer1.currentPlaylist.clear()
        Form1.PictureBox1.Hide()
        ' Item 0 is loaded through URL, which replaces the playlist and starts it; items 1 onward
        ' are appended in the same sorted order, and selecting each index is only how SelectedItem
        ' gets each file name.
        ListBox1.SelectedIndex = 0
        Form1.AxWindowsMediaPlayer1.URL = dossérie & "/" & ComboBox1.SelectedItem & "/" & ComboBox2.SelectedItem & "/" & ListBox1.SelectedItem
        For i = 1 To ListBox1.Items.Count - 1
            ListBox1.SelectedIndex = i
            ad = Form1.AxWindowsMediaPlayer1.newMedia(dossérie & "/" & ComboBox1.SelectedItem & "/" & ComboBox2.SelectedItem & "/" & ListBox1.SelectedItem)
            Form1.AxWindowsMediaPlayer1.currentPlaylist.appendItem(ad)
        Next

        ' Once Form1 holds the playlist, both this picker and the séries form close.
        Me.Close()
        séries.Close()

    End Sub
End Class
