' Applies a dark gray (64,64,64) and white colour scheme to the player window, and handles window
' sizing, tray notifications, startup from a command-line file, and closing. The startup path
' sends the first command-line argument to one of two branches by file extension. Audio plays
' directly and is logged to the history file. For video, a hidden second player reads the media
' name, which is used to look for a marker file. Both startup and close write a flag to the file
' at lançer: startdb writes 1 and an accepted close writes 0. Notification balloons appear only
' when the first line of the notification file reads 1.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets each menu item, button, label, picture box and track bar to the dark background with
    ''' white text, then calls volumenoir last. Some controls are assigned more than once, and the
    ''' later value is the one that stays. The stop picture box also gets the orange stop image from
    ''' the project resources.
    ''' </summary>
    Public Sub noir()
        ChangerDeProfilsToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        ChangerDeProfilsToolStripMenuItem.ForeColor = Color.White

        TchatEnLigneToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        TchatEnLigneToolStripMenuItem.ForeColor = Color.White

        GunaAdvenceButton1.OnHoverBaseColor = Color.FromArgb(64, 64, 64)
        GunaAdvenceButton1.OnHoverBorderColor = Color.FromArgb(64, 64, 64)
        GunaAdvenceButton1.OnHoverLineColor = Color.FromArgb(64, 64, 64)
        GunaAdvenceButton1.OnPressedColor = Color.FromArgb(64, 64, 64)

        GunaAdvenceButton2.OnHoverBaseColor = Color.FromArgb(64, 64, 64)
        GunaAdvenceButton2.OnHoverBorderColor = Color.FromArgb(64, 64, 64)
        GunaAdvenceButton2.OnHoverLineColor = Color.FromArgb(64, 64, 64)
        GunaAdvenceButton2.OnPressedColor = Color.FromArgb(64, 64, 64)
        GunaAdvenceButton2.BaseColor = Color.FromArgb(64, 64, 64)
        GunaAdvenceButton1.BaseColor = Color.FromArgb(64, 64, 64)
        SériesStreamingToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        SériesStreamingToolStripMenuItem.ForeColor = Color.White
        Label5.BackColor = Color.FromArgb(64, 64, 64)
        Label5.ForeColor = Color.White
        InformationDuMédiaToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        InformationDuMédiaToolStripMenuItem.ForeColor = Color.White
        PictureBox8.BackColor = Color.FromArgb(64, 64, 64)
        PictureBox9.BackColor = Color.FromArgb(64, 64, 64)
        AjoutéAuFavorisToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        AjoutéAuFavorisToolStripMenuItem.ForeColor = Color.White
        YoutubeToolStripMenuItem.ForeColor = Color.White
        YoutubeToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        LançerLaWidgetsToolStripMenuItem.ForeColor = Color.White
        LançerLaWidgetsToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        PictureBox6.BackColor = Color.FromArgb(64, 64, 64)
        PictureBox5.Image = My.Resources.stop_orange
        PictureBox5.BackColor = Color.FromArgb(64, 64, 64)
        PictureBox4.BackColor = Color.FromArgb(64, 64, 64)
        DriveToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        DriveToolStripMenuItem.ForeColor = Color.White
        AjoutéUnMarqueurToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        AjoutéUnMarqueurToolStripMenuItem.ForeColor = Color.White
        RaccourciToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        RaccourciToolStripMenuItem.ForeColor = Color.White
        Label4.BackColor = Color.FromArgb(64, 64, 64)
        Label4.ForeColor = Color.White
        GunaMetroTrackBar1.BackColor = Color.FromArgb(64, 64, 64)
        GunaMetroTrackBar1.TrackColor = Color.White
        GunaMetroTrackBar1.TrackHoverColor = Color.White
        GunaMetroTrackBar1.TrackPressedColor = Color.White
        Button3.BackColor = Color.FromArgb(64, 64, 64)
        Button3.ForeColor = Color.White
        OuvrirLesOptionToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        LançerToolStripMenuItem.ForeColor = Color.White
        StreamingToolStripMenuItem.ForeColor = Color.White
        LançerDictéeToolStripMenuItem1.ForeColor = Color.White
        AfficherLesFavorisToolStripMenuItem.ForeColor = Color.White
        HistoriqueToolStripMenuItem.ForeColor = Color.White
        MusiqueStreamingToolStripMenuItem1.ForeColor = Color.White
        HistoriqueToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        LançerDictéeToolStripMenuItem1.BackColor = Color.FromArgb(64, 64, 64)
        MusiqueStreamingToolStripMenuItem1.BackColor = Color.FromArgb(64, 64, 64)
        AfficherLesFavorisToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        LançerToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        StreamingToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        ToolStripSeparator1.BackColor = Color.FromArgb(64, 64, 64)
        MenuStrip1.BackColor = color.FromArgb(64, 64, 64)
        MainMenuStrip.BackColor = color.FromArgb(64, 64, 64)
        AideToolStripMenuItem.BackColor = color.FromArgb(64, 64, 64)
        Label1.BackColor = color.FromArgb(64, 64, 64)
        Label1.ForeColor = color.White
        Button1.BackColor = color.FromArgb(64, 64, 64)
        Button1.ForeColor = color.White
        Button2.BackColor = color.FromArgb(64, 64, 64)
        Button2.ForeColor = color.White
        Button3.BackColor = color.FromArgb(64, 64, 64)
        PictureBox7.BackColor = color.FromArgb(64, 64, 64)
        PictureBox3.BackColor = color.FromArgb(64, 64, 64)
        AideToolStripMenuItem.ForeColor = Color.White
        FichierToolStripMenuItem.ForeColor = Color.White
        FichierToolStripMenuItem.BackColor = color.FromArgb(64, 64, 64)

        MainMenuStrip.BackColor = color.FromArgb(64, 64, 64)

        ' Me.BackColor sets the form's own background, which child controls that do not set their
        ' own BackColor inherit.
        BackColor = color.FromArgb(64, 64, 64)

        OuvrirLeLecteurCDToolStripMenuItem.ForeColor = Color.White
        OuvrirLesOptionToolStripMenuItem.ForeColor = Color.White
        PlayToolStripMenuItem1.ForeColor = Color.White
        PauseToolStripMenuItem.ForeColor = Color.White
        OptionToolStripMenuItem.ForeColor = Color.White
        StopToolStripMenuItem.ForeColor = Color.White
        VitesseToolStripMenuItem.ForeColor = Color.White
        LançerPlaylistToolStripMenuItem.ForeColor = Color.White
        LançerLeMiniLecteurToolStripMenuItem.ForeColor = Color.White
        AllaiAToolStripMenuItem.ForeColor = Color.White
        FenêtreToolStripMenuItem.ForeColor = Color.White
        MinimiserToolStripMenuItem.ForeColor = Color.White
        AgrandirToolStripMenuItem.ForeColor = Color.White
        NormalToolStripMenuItem.ForeColor = Color.White
        AllezÀToolStripMenuItem.ForeColor = Color.White
        AvanceNormalToolStripMenuItem.ForeColor = Color.White
        AvanceRapiteToolStripMenuItem.ForeColor = Color.White
        FilmStreamingToolStripMenuItem.ForeColor = Color.White
        BugEtModifycationToolStripMenuItem1.ForeColor = Color.White
        MisAJoursToolStripMenuItem.ForeColor = Color.White
        AProposDuLecteurToolStripMenuItem1.ForeColor = Color.White
        QuitterLeLecteurToolStripMenuItem.ForeColor = Color.White
        VolumeToolStripMenuItem.ForeColor = Color.White
        VolumeToolStripMenuItem1.ForeColor = Color.White
        VolumeMuteToolStripMenuItem.ForeColor = Color.White
        MiToolStripMenuItem.ForeColor = Color.White
        MiToolStripMenuItem1.ForeColor = Color.White
        MiToolStripMenuItem2.ForeColor = Color.White
        MiToolStripMenuItem4.ForeColor = Color.White
        MiToolStripMenuItem5.ForeColor = Color.White
        HToolStripMenuItem.ForeColor = Color.White
        MédiaToolStripMenuItem.ForeColor = Color.White
        PleinToolStripMenuItem.ForeColor = Color.White

        OuvrirLeLecteurCDToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        LançerPlaylistToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        LançerLeMiniLecteurToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        FenêtreToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        MinimiserToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        AgrandirToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        NormalToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        FilmStreamingToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        OptionToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        AProposDuLecteurToolStripMenuItem1.BackColor = Color.FromArgb(64, 64, 64)
        BugEtModifycationToolStripMenuItem1.BackColor = Color.FromArgb(64, 64, 64)
        MisAJoursToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        MainMenuStrip.BackColor = color.FromArgb(64, 64, 64)
        ComboBox1.BackColor = color.FromArgb(64, 64, 64)
        MainMenuStrip.ForeColor = color.FromArgb(64, 64, 64)
        ComboBox1.ForeColor = color.White
        QuitterLeLecteurToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        OuvrirUnFicherToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        OuvrirUnFicherToolStripMenuItem.ForeColor = Color.White
        ' The form's ForeColor is also inherited by child controls that leave ForeColor unset.
        ForeColor = Color.White
        BackColor = color.FromArgb(64, 64, 64)
        PlayToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        AllezÀToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        PauseToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        StopToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        VolumeMuteToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        VitesseToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        PlayToolStripMenuItem1.BackColor = Color.FromArgb(64, 64, 64)
        InformationDuMédiaToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        PleinToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        AllaiAToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        AjoutéAuFavorisToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        VolumeToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        AvanceNormalToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        AvanceNormalToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        MiToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        MiToolStripMenuItem1.BackColor = Color.FromArgb(64, 64, 64)
        MiToolStripMenuItem2.BackColor = Color.FromArgb(64, 64, 64)
        MiToolStripMenuItem4.BackColor = Color.FromArgb(64, 64, 64)
        MiToolStripMenuItem5.BackColor = Color.FromArgb(64, 64, 64)
        HToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        AvanceRapiteToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
        VolumeToolStripMenuItem1.BackColor = Color.FromArgb(64, 64, 64)
        ' volumenoir runs after every colour above has been applied, so anything it sets on the
        ' same controls takes precedence.
        volumenoir()
    End Sub

    ''' <summary>
    ''' Each window-size menu item just sets WindowState, and the form reacts to the change itself.
    ''' </summary>
    Private Sub AgrandirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgrandirToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub NormalToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles NormalToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub MinimiserToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles MinimiserToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Hide is used instead of Close, so Form1_Closing does not run and the lançer flag is not
    ''' reset to 0 when switching to Form21. Playback is stopped first so the audio does not keep
    ''' running behind the hidden form.
    ''' </summary>
    Private Sub LançerDictéeToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Form21.Show()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' start only forwards to startfr, and start2 does the same for start2fr. The pairs differ only
    ''' in the balloon wording: "écouter" for audio, "regarder" for video.
    ''' </summary>
    Public Sub start()
        startfr()
    End Sub
    Public Sub startfr()
        Dim settings1() As String = System.IO.File.ReadAllLines(notification)
        ' Only the value 1 shows a balloon. The 0 branch and any other number do nothing.
        If settings1(0) = 1 Then
            startfr1()
        ElseIf settings1(0) = 0 Then
        End If

    End Sub

    Public Sub startfr1()
        ' The balloon title is the player name and the text is the name of the media currently
        ' loaded in the main player.
        NotifyIcon1.BalloonTipTitle = lecteurnom
        NotifyIcon1.BalloonTipText = "vous écouter: " & AxWindowsMediaPlayer1.currentMedia.name
        ' The 1 passed here is the requested display time in milliseconds. The system applies its
        ' own duration for balloon tips.
        NotifyIcon1.ShowBalloonTip(1)

    End Sub

    Public Sub start2()
        start2fr()
    End Sub
    Public Sub start2fr()
        ' Same gate as startfr: a first line of 1 in the notification file enables the balloon.
        Dim settings1() As String = System.IO.File.ReadAllLines(notification)
        If settings1(0) = 1 Then
            start2fr1()
        ElseIf settings1(0) = 0 Then
        End If

    End Sub

    Public Sub start2fr1()
        NotifyIcon1.BalloonTipTitle = lecteurnom
        NotifyIcon1.BalloonTipText = "vous regarder: " & AxWindowsMediaPlayer1.currentMedia.name
        NotifyIcon1.ShowBalloonTip(1)
    End Sub

    ''' <summary>
    ''' Handles a file passed on the command line. If there is no argument or the file does not
    ''' exist, nothing is opened, but the lançer flag is still written to 1 at the end.
    ''' </summary>
    Sub startdb()
        AjoutéAuFavorisToolStripMenuItem.Enabled = True
        Dim recupfichier As String = TextBox3.Text
        If My.Application.CommandLineArgs.Count <> 0 Then
            ' Only the first argument is used. Any further arguments are ignored.
            Dim score As New FileInfo(My.Application.CommandLineArgs(0))
            If score.Exists Then
                ' Storing the full path means later checks and player URLs do not depend on the
                ' working directory.
                TextBox3.Text = Path.GetFullPath(score.ToString)
                ' The extension checks ignore case, so ".MP3" matches here just like ".mp3", and
                ' video extensions are accepted in any case.
                If TextBox3.Text.EndsWith(".mp3", StringComparison.OrdinalIgnoreCase) Then
                    ' Setting URL loads the audio into the main player. The reads of
                    ' currentMedia.name below rely on that media being set.
                    AxWindowsMediaPlayer1.URL = TextBox3.Text
                    PictureBox2.Show()
                    PictureBox1.Hide()
                    PictureBox7.Hide()

                    PictureBox4.Show()
                    PictureBox5.Enabled = True
                    PictureBox7.Enabled = True
                    PictureBox4.Enabled = True
                    VitesseToolStripMenuItem.Enabled = True
                    AllaiAToolStripMenuItem.Enabled = True
                    ' Play is disabled and Pause and Stop enabled because the file is already
                    ' playing.
                    PlayToolStripMenuItem1.Enabled = False
                    PauseToolStripMenuItem.Enabled = True
                    StopToolStripMenuItem.Enabled = True
                    AjoutéUnMarqueurToolStripMenuItem.Enabled = True
                    TextBox1.Text = AxWindowsMediaPlayer1.URL
                    ' Opening the StreamWriter with only a path truncates the history file. The
                    ' file is then rewritten from the ListBox, so it always mirrors the list,
                    ' including the new entry.
                    Dim oufile5 As New StreamWriter(historique)
                    ' Each history entry is the media name, today's date and the time of day,
                    ' separated by " : ".
                    ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
                    For Each line As Object In ListBox1.Items
                        oufile5.WriteLine(line)
                    Next
                    oufile5.Close()
                    Text = lecteurnom & ": " & AxWindowsMediaPlayer1.currentMedia.name
                    ' Shows the "vous écouter" balloon, subject to the notification file setting.
                    start()

                ElseIf TextBox3.Text.EndsWith(".mp4", StringComparison.OrdinalIgnoreCase) Or TextBox3.Text.EndsWith(".mkv", StringComparison.OrdinalIgnoreCase) Or TextBox3.Text.EndsWith(".avi", StringComparison.OrdinalIgnoreCase) Or TextBox3.Text.EndsWith(".mov", StringComparison.OrdinalIgnoreCase) Or TextBox3.Text.EndsWith(".wmv", StringComparison.OrdinalIgnoreCase) Or TextBox3.Text.EndsWith(".ts", StringComparison.OrdinalIgnoreCase) Or TextBox3.Text.EndsWith(".m4v", StringComparison.OrdinalIgnoreCase) Or TextBox3.Text.EndsWith(".AVI", StringComparison.OrdinalIgnoreCase) Or TextBox3.Text.EndsWith(".MP4", StringComparison.OrdinalIgnoreCase) Then
                    ' Video branch. The anchor on PictureBox3 is removed before the video layout
                    ' is used.
                    PictureBox3.Anchor = AnchorStyles.None
                    OpenFileDialog2.FileName = TextBox3.Text
                    AxWindowsMediaPlayer1.Ctlcontrols.stop()
                    AxWindowsMediaPlayer1.currentPlaylist.clear()
                    TextBox1.Clear()
                    ' The second player is muted and set not to auto-start. It loads the file only
                    ' so its media name can be read without sound or visible playback.
                    AxWindowsMediaPlayer2.settings.mute = True
                    AxWindowsMediaPlayer2.settings.autoStart = False
                    AxWindowsMediaPlayer2.URL = OpenFileDialog2.FileName
                    AxWindowsMediaPlayer2.Ctlcontrols.pause()
                    Dim namefile As String = AxWindowsMediaPlayer2.currentMedia.name
                    ' The marker file path is the marqueur prefix plus the media name plus ".txt".
                    ' For example, a video named "film" is looked up as marqueur & "film.txt".
                    Dim marqueurfull23 As String = marqueur & namefile & ".txt"
                    If File.Exists(marqueurfull23) Then
                        ' ShowDialog blocks until Form94 is closed, so the menu item below is
                        ' enabled only afterwards.
                        Form94.ShowDialog()
                        AjoutéUnMarqueurToolStripMenuItem.Enabled = True
                    Else
                        ' Without a marker file, the main player is reset and ouvrir takes over
                        ' opening the video.
                        AxWindowsMediaPlayer1.Ctlcontrols.stop()
                        AxWindowsMediaPlayer1.currentPlaylist.clear()
                        TextBox1.Clear()
                        ouvrir()
                        AjoutéUnMarqueurToolStripMenuItem.Enabled = True
                    End If
                Else
                    ' Any other extension produces a tray balloon telling the user the file is
                    ' incompatible, and no player state is changed.
                    NotifyIcon1.BalloonTipTitle = "incopatible"
                    NotifyIcon1.BalloonTipText = "le fichier: " & TextBox3.Text & "est incompatible avec " & lecteurnom
                    NotifyIcon1.ShowBalloonTip(0)
                End If

            End If
        End If
        ' This write happens on every call, whatever the arguments were. It leaves 1 in the lançer
        ' file until an accepted close writes 0.
        Dim oufile2 As New StreamWriter(lançer)
        oufile2.WriteLine(1)
        oufile2.Close()
    End Sub

    ''' <summary>
    ''' Decides whether the window may close. The checks run in order: a download in progress
    ''' (misdlno = 1), an open chat window, then the confirmation setting. The first check that
    ''' applies either cancels the close or finishes it.
    ''' </summary>
    Private Sub Form1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim ab As String
        ' The Length check avoids an index error when lignescompte is empty, using an empty string
        ' instead.
        ab = If(lignescompte.Length > 0, lignescompte(0), "")

        ' Both files are read before any decision is made, so an error from either read escapes
        ' the handler before the close can be cancelled or completed.
        Dim settings() As String = System.IO.File.ReadAllLines(settings1)
        Dim compte() As String = System.IO.File.ReadAllLines(compteco)
        If misdlno = 1 Then
            e.Cancel = True 'ANNULE l'opération de FERMETure
            MsgBox("une mis a jour est en cours de téléchargement" & vbCrLf & "merci de patienter", vbExclamation)
        Else
            ' While the chat window is visible, the close is refused and the chat is restored and
            ' brought forward.
            If tchat.Visible Then
                e.Cancel = True 'ANNULE l'opération de FERMETure
                MsgBox("merci de fermer le tchat", vbExclamation)
                tchat.WindowState = FormWindowState.Normal
                ' Setting TopMost to True and then False brings the chat to the front once without
                ' keeping it above other windows.
                tchat.TopMost = True
                tchat.TopMost = False

            Else

                ' The fifth line of the settings file (index 4) decides whether to ask for
                ' confirmation. The value 1 asks, and any other number closes directly. A file
                ' with fewer than five lines raises an index error.
                If settings(4) = 1 Then


                    Dim result As MsgBoxResult = MsgBox("voulez vous vraiment quitter ?", MsgBoxStyle.YesNo)
                    If result = MsgBoxResult.Yes Then
                        ' On confirmation, the lançer flag is reset to 0 to match the 1 written by
                        ' startdb.
                        Dim oufile2 As New StreamWriter(lançer)
                        oufile2.WriteLine(0)
                        oufile2.Close()
                        ' Hiding both tray icons before the form goes away prevents them from
                        ' staying in the notification area until the mouse passes over them.
                        NotifyIcon1.Visible = False
                        NotifyIcon2.Visible = False
                        ' fermature is shown as the last step of an accepted close.
                        fermature.Show()
                    Else
                        ' Answering No cancels the close, and the flag and tray icons are left
                        ' unchanged.
                        e.Cancel = True 'ANNULE l'opération de FERMETure

                    End If
                Else
                    ' Without confirmation, the same steps as a confirmed close run directly:
                    ' write 0, hide the tray icons and show fermature.
                    Dim oufile2 As New StreamWriter(lançer)
                    oufile2.WriteLine(0)
                    oufile2.Close()
                    NotifyIcon1.Visible = False
                    NotifyIcon2.Visible = False
                    fermature.Show()
                End If


            End If
        End If
    End Sub
End Class
