Imports System.IO
Imports WMPLib

''' <summary>
''' The playlist player. ouvrirplaylist fills it: TextBox1 = the playlist folder (relative to the
''' application data folder, "lecteur média\playlist\name"), mp3s = the playlist's .mp3 files,
''' ListBox1 = their names in the same order, index = the song being played (TextBox2 = its path),
''' and starts Timer1, which goes on to the next song when one ends. PictureBox4 plays,
''' PictureBox3 pauses, PictureBox7 and PictureBox8 go to the previous and next song.
''' </summary>
Public Class Form12

    Public mp3s As String()
    Public index As Integer = 0

    Private Sub Form12_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox4.Image = icone("▶")
        PictureBox3.Image = icone("❚❚")
        PictureBox7.Image = icone("◀◀")
        PictureBox8.Image = icone("▶▶")
        Dim ligne() As String = File.ReadAllLines(théme)
        If ligne(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            MenuStrip1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox2.BackColor = Color.FromArgb(64, 64, 64)
            MenuStrip1.ForeColor = Color.White
            ListBox1.ForeColor = Color.White
            TextBox1.ForeColor = Color.White
            TextBox2.ForeColor = Color.White
        End If
        ' Line 5 of the parental control file is the store flag Form22 writes (1 = hidden).
        Try
            Dim controle() As String = File.ReadAllLines(optioncontrleparantal)
            PlaylistStoreToolStripMenuItem.Visible = Not (controle(4) = 1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The play/pause/previous/next pictures carry a drawn sign, as no image resource is shipped
    ''' for this form.
    ''' </summary>
    Private Function icone(signe As String) As Bitmap
        Dim image As New Bitmap(40, 40)
        Using g As Graphics = Graphics.FromImage(image)
            TextRenderer.DrawText(g, signe, New Font("Arial", 14, FontStyle.Bold), New Rectangle(0, 0, 40, 40), Color.Gray, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Using
        Return image
    End Function

    ''' <summary>
    ''' Plays mp3s(index) and keeps the title, TextBox2 and the selection of ListBox1 on it.
    ''' </summary>
    Sub jouer()
        AxWindowsMediaPlayer1.URL = mp3s(index)
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        TextBox2.Text = mp3s(index)
        Me.Text = "playlist: " & AxWindowsMediaPlayer1.currentMedia.name
        ListBox1.SelectedIndex = index
        lecture()
        Timer1.Start()
    End Sub

    Sub lecture()
        PictureBox4.Hide()
        PictureBox3.Show()
        PictureBox7.Show()
        PictureBox8.Show()
        PauseToolStripMenuItem.Enabled = True
        PlayToolStripMenuItem.Enabled = False
        AllerToolStripMenuItem.Enabled = True
        VitesseToolStripMenuItem.Enabled = True
        StopToolStripMenuItem.Enabled = True
    End Sub

    Sub play()
        If mp3s Is Nothing OrElse mp3s.Length = 0 Then
            MsgBox("merci d'ouvrir une playlist", MsgBoxStyle.Exclamation)
        ElseIf AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPaused Then
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            lecture()
            Timer1.Start()
        Else
            jouer()
        End If
    End Sub

    Sub pause()
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Or AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsScanForward Then
            ' Timer1 stops while paused; play() starts it again.
            Timer1.Stop()
            AxWindowsMediaPlayer1.Ctlcontrols.pause()
            PictureBox3.Hide()
            PictureBox4.Show()
            PauseToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem.Enabled = True
        End If
    End Sub

    Sub arrêt()
        Timer1.Stop()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        PictureBox3.Hide()
        PictureBox4.Show()
        PauseToolStripMenuItem.Enabled = False
        PlayToolStripMenuItem.Enabled = True
        StopToolStripMenuItem.Enabled = False
        AllerToolStripMenuItem.Enabled = False
        VitesseToolStripMenuItem.Enabled = False
        Me.Text = "playlist"
    End Sub

    ''' <summary>
    ''' After the last song the playlist stops and starts again from the first one on play.
    ''' </summary>
    Sub suivant()
        If mp3s Is Nothing Then Exit Sub
        If index < mp3s.Length - 1 Then
            index = index + 1
            jouer()
        Else
            arrêt()
            index = 0
        End If
    End Sub

    Sub précédent()
        If mp3s Is Nothing Then Exit Sub
        If index > 0 Then
            index = index - 1
        End If
        jouer()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The player reports MediaEnded, then Stopped, when a song is over.
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsMediaEnded Or AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsStopped Then
            suivant()
        End If
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        If mp3s IsNot Nothing AndAlso ListBox1.SelectedIndex >= 0 Then
            index = ListBox1.SelectedIndex
            jouer()
        End If
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        play()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        pause()
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        précédent()
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        suivant()
    End Sub

    Private Sub PlayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlayToolStripMenuItem.Click
        play()
    End Sub

    Private Sub PauseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PauseToolStripMenuItem.Click
        pause()
    End Sub

    Private Sub StopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopToolStripMenuItem.Click
        arrêt()
    End Sub

    Private Sub AvanceRapideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AvanceRapideToolStripMenuItem.Click
        AxWindowsMediaPlayer1.Ctlcontrols.fastForward()
    End Sub

    Private Sub AvanceNormalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AvanceNormalToolStripMenuItem.Click
        ' play() after fastForward goes back to normal speed from the current position.
        AxWindowsMediaPlayer1.Ctlcontrols.play()
    End Sub

    ''' <summary>
    ''' Each "aller" item carries its position in minutes in Tag (10 to 60); currentPosition is in
    ''' seconds.
    ''' </summary>
    Private Sub Aller_Click(sender As Object, e As EventArgs) Handles MinutesToolStripMenuItem.Click, MinutesToolStripMenuItem1.Click, MinutesToolStripMenuItem2.Click, MinutesToolStripMenuItem3.Click, MinutesToolStripMenuItem4.Click, HeuresToolStripMenuItem.Click
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = CInt(sender.Tag) * 60
    End Sub

    Private Sub OuvrirUnePlaylistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OuvrirUnePlaylistToolStripMenuItem.Click
        ouvrirplaylist.ShowDialog()
    End Sub

    Private Sub CréerUnePlaylistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CréerUnePlaylistToolStripMenuItem.Click
        addplaylist.renomezplaylist = 0
        addplaylist.ShowDialog()
    End Sub

    Private Sub ModifierUnePlaylistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModifierUnePlaylistToolStripMenuItem.Click
        Form183.ShowDialog()
    End Sub

    Private Sub AjouterLaMusiqueSelectionnezAUnePlaylistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AjouterLaMusiqueSelectionnezAUnePlaylistToolStripMenuItem.Click
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectionnez une musique", MsgBoxStyle.Exclamation)
        Else
            ' Form184 copies from TextBox1 & "\" & the selected song, and TextBox1 ("lecteur
            ' média\playlist\...") is relative to the folder holding the data folder (beside the exe
            ' when portable), so that folder is the current one while it is open.
            Dim dossier As String = Directory.GetCurrentDirectory()
            Directory.SetCurrentDirectory(Path.GetDirectoryName(repertoire.TrimEnd("\"c, "/"c)))
            Form184.ShowDialog()
            Directory.SetCurrentDirectory(dossier)
        End If
    End Sub

    Private Sub ExporterUnePlaylistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExporterUnePlaylistToolStripMenuItem.Click
        exportplaylist.ShowDialog()
    End Sub

    Private Sub SupprimerUnePlaylistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerUnePlaylistToolStripMenuItem.Click
        supprimerplaylist.ShowDialog()
    End Sub

    Private Sub PlaylistStoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlaylistStoreToolStripMenuItem.Click
        playliststore.ShowDialog()
    End Sub

    Private Sub QuitterLaPlaylistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterLaPlaylistToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Form1 and Form136 hide themselves when they open this window, so closing it stops the
    ''' playlist and shows the main window again (Form136 when interface.txt line 1 is 0, as
    ''' Form11 chooses).
    ''' </summary>
    Private Sub Form12_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Stop()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        If e.CloseReason = CloseReason.UserClosing Then
            Dim pilines() As String = File.ReadAllLines(interface1)
            If pilines(0) = 0 Then
                Form136.Show()
            Else
                Form1.Show()
            End If
        End If
    End Sub
End Class
