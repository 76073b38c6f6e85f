' Controls playback in the form's main media player: menu items and picture-box buttons open a
' file, start, pause and stop media, and set fixed volume levels. Opening a file loads it muted
' and paused into a second player control and reads its media name. That name decides whether
' Form94 is shown or ouvrir runs, and ouvrir reads a settings file to choose between ouvrirfr2 and
' ouvrirfr. play picks its branch from the ending of TextBox1's text, so that text must be set
' before play is called. PictureBox4 and PictureBox7 act as a pause and resume pair whose
' visibility play, pause and the stop paths swap, and every stop path clears the playlist and
' TextBox1 together.
Imports System.IO
Imports System.Media
Imports Guna.UI.WinForms
Imports WMPLib
Imports QRCoder
Imports GoogleCast
Imports GoogleCast.Channels
Imports GoogleCast.Models.Media
Imports System.Drawing.Printing
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stops Timer19 and shows Form3 modally. ShowDialog blocks until Form3 closes, and this
    ''' handler does not restart the timer afterwards. Any exception from choosing the tab or
    ''' showing the dialog is caught here and reported in a message box, so the click never lets an
    ''' error escape.
    ''' </summary>
    Private Sub OuvrirLesOptionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OuvrirLesOptionToolStripMenuItem.Click
        Try
            Timer19.Stop()
            ' Form3 is used through its default instance, so the chosen tab is set on the same
            ' form that ShowDialog then shows, and the dialog opens on TabPage6.
            Form3.ChromeTabcontrol1.SelectedTab = Form3.TabPage6
            Form3.ShowDialog()
        Catch ex As Exception
            ' The message text ends with the value of vr, concatenated as a string.
            MsgBox("une erreur est survenue, merci de réesayer ou de redémarrer lecteur média " & vr, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a media file chosen by the user. The file is first loaded into the second player to
    ''' get its name. That name decides between showing Form94 and calling ouvrir. The marker menu
    ''' item is enabled on both paths.
    ''' </summary>
    Private Sub OuvrirUnFicherToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OuvrirUnFicherToolStripMenuItem.Click
        ' If the user cancels the dialog, nothing below runs and the current playback keeps going.
        If OpenFileDialog2.ShowDialog = System.Windows.Forms.DialogResult.OK Then


            ' The main player is stopped, its playlist emptied and TextBox1 cleared before the new
            ' file is examined, so the previous media does not keep playing while the dialog or
            ' the new load is handled.
            AxWindowsMediaPlayer1.Ctlcontrols.stop()
            AxWindowsMediaPlayer1.currentPlaylist.clear()
            TextBox1.Clear()
            ' With mute on and autoStart off, setting URL on the second player produces no sound.
            ' The explicit pause keeps it from starting, and currentMedia can be read from it.
            AxWindowsMediaPlayer2.settings.mute = True
            AxWindowsMediaPlayer2.settings.autoStart = False
            AxWindowsMediaPlayer2.URL = OpenFileDialog2.FileName
            AxWindowsMediaPlayer2.Ctlcontrols.pause()
            ' sk is the name the control reports for the loaded media. The marker path is built by
            ' plain concatenation, with no separator added: for a name of "song", file1 is
            ' variable.marqueur followed by "song.txt".
            Dim sk As String = AxWindowsMediaPlayer2.currentMedia.name
            Dim file1 = variable.marqueur & sk & ".txt"
            ' If a marker file exists for this media, Form94 is shown modally and ouvrir is not
            ' called here. Otherwise the main player is reset again and ouvrir runs. The marker
            ' menu item is enabled only after either call returns.
            If IO.File.Exists(file1) Then
                Form94.ShowDialog()
                AjoutéUnMarqueurToolStripMenuItem.Enabled = True
            Else
                AxWindowsMediaPlayer1.Ctlcontrols.stop()
                AxWindowsMediaPlayer1.currentPlaylist.clear()
                TextBox1.Clear()

                ' ouvrir chooses the opening routine from the notification setting file.
                ouvrir()
                AjoutéUnMarqueurToolStripMenuItem.Enabled = True
            End If


        End If
    End Sub
    ''' <summary>
    ''' Reads the notification setting and dispatches on its first line: a value of 0 calls
    ''' ouvrirfr2, a value of 1 calls ouvrirfr, and any other value does nothing.
    ''' </summary>
    Public Sub ouvrir()
        ' ReadAllLines throws if the file does not exist. An empty file gives an empty array, and
        ' then nbrnot(0) throws. Nothing here catches either case, so the exception reaches the
        ' caller.
        Dim nbrnot() As String = IO.File.ReadAllLines(variable.notification)
        ' The first line is a String compared against Integer case labels, so Visual Basic
        ' converts it to a number. A line reading "1" matches Case 1, and text that cannot be
        ' converted raises a conversion error.
        Select Case nbrnot(0)
            Case 0
                ouvrirfr2()

            Case 1
                ouvrirfr()


        End Select

    End Sub
    ''' <summary>
    ''' Runs on every status change of the main player. It resets the interface to idle only when
    ''' the state is stopped or ready: both Guna buttons hidden, PictureBox1 and the resume button
    ''' PictureBox7 shown, PictureBox2 and the pause button PictureBox4 hidden, Play enabled, Pause
    ''' and markers disabled, and the title set back to lecteurnom.
    ''' </summary>
    Private Sub AxWindowsMediaPlayer1_StatusChange(sender As Object, e As EventArgs) Handles AxWindowsMediaPlayer1.StatusChange
        ' Or evaluates both comparisons. Either state triggers the reset, and states such as
        ' playing, paused or buffering leave the interface unchanged.
        If AxWindowsMediaPlayer1.playState.Equals(WMPLib.WMPPlayState.wmppsStopped) Or AxWindowsMediaPlayer1.playState.Equals(WMPLib.WMPPlayState.wmppsReady) Then
            GunaAdvenceButton1.Hide()
            GunaAdvenceButton2.Hide()
            ' Clearing TextBox1 here means a later call to play falls through to its final Else
            ' branch until the text is set again.
            AxWindowsMediaPlayer1.currentPlaylist.clear()
            TextBox1.Clear()
            ' Timer7 is started on every return to idle. Each named-station branch of play stops
            ' it, while the .mp3 branch and the final Else branch leave it running.
            Timer7.Start()
            PictureBox1.Show()
            PictureBox2.Hide()
            PictureBox7.Show()
            PictureBox4.Hide()
            PauseToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = True
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False
            Me.Text = lecteurnom
        End If
    End Sub

    ''' <summary>
    ''' Hides the tray icon first so it does not stay in the notification area after the form
    ''' closes. It then records 0 in the file at lançer before closing the form.
    ''' </summary>
    Private Sub QuitterLeLecteurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterLeLecteurToolStripMenuItem.Click
        NotifyIcon1.Visible = False
        Dim a As New StreamWriter(lançer)

        a.WriteLine(0)
        a.Close()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Starts the main player and sets the title, menus and picture boxes according to how
    ''' TextBox1.Text ends. EndsWith is checked in a fixed order, so the first suffix that matches
    ''' wins. The comparison is case-sensitive under the current culture: text ending in "RADIO"
    ''' does not reach the "radio" branch. Station branches disable speed, seek and fullscreen items
    ''' and show PictureBox2. The final branch enables those items and hides PictureBox2.
    ''' </summary>
    Public Sub play()
        ' Audio-file branch: the imgmusique settings file decides whether PictureBox2 gets a
        ' custom cover image.
        If TextBox1.Text.EndsWith(".mp3") Then
            Dim img() As String = IO.File.ReadAllLines(imgmusique)
            ' The first line is compared numerically with 1. When it matches, img(2) is read as an
            ' image path, so the file must then have at least three lines, or indexing throws.
            If img(0) = 1 Then
                ' The old image is disposed only after the new one is assigned, so PictureBox2
                ' never holds a disposed image. Image.FromFile keeps the source file open until
                ' the new image is itself disposed.
                Dim oldImg As Image = PictureBox2.Image
                PictureBox2.Image = Image.FromFile(img(2))
                If oldImg IsNot Nothing Then oldImg.Dispose()
            Else

            End If
            ' This branch does not stop Timer7, does not touch GunaMetroTrackBar1 and does not
            ' enable the marker item, unlike the station branches and the final Else branch.
            Me.Text = lecteurnom & ": " & AxWindowsMediaPlayer1.currentMedia.name
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False
        ElseIf TextBox1.Text.EndsWith("RFM") Then
            PictureBox2.Image = My.Resources.RFM
            Me.Text = lecteurnom & ": RFM"
            Timer7.Stop()
            ' The track bar is set to 1 on each station branch, whatever value it held before.
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False
        ElseIf TextBox1.Text.EndsWith("Virgin Radio") Then

            ' This branch sets no logo, so PictureBox2 keeps whatever image it last showed when it
            ' is made visible below.
            Me.Text = lecteurnom & ": Virgin Radio"
            Timer7.Stop()
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False
        ElseIf TextBox1.Text.EndsWith("RMC") Then
            PictureBox2.Image = My.Resources.rrr
            Me.Text = lecteurnom & ": RMC"
            Timer7.Stop()
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False
        ElseIf TextBox1.Text.EndsWith("Chérie") Then
            PictureBox2.Image = My.Resources.Chérie
            Me.Text = lecteurnom & ": Chérie"
            Timer7.Stop()
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False
        ElseIf TextBox1.Text.EndsWith("Nostalgie France") Then
            PictureBox2.Image = My.Resources.Nostalgie_France
            Me.Text = lecteurnom & ": Nostalgie France"
            Timer7.Stop()
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False
        ElseIf TextBox1.Text.EndsWith("NRJ France") Then
            PictureBox2.Image = My.Resources.NRJ_France
            Me.Text = lecteurnom & ": NRJ France"
            Timer7.Stop()
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False
        ElseIf TextBox1.Text.EndsWith("Rire & Chansons") Then
            PictureBox2.Image = My.Resources.Rire___Chansons
            Me.Text = lecteurnom & ": Rire & Chansons"
            Timer7.Stop()
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False
        ElseIf TextBox1.Text.EndsWith("France Info") Then
            PictureBox2.Image = My.Resources.Logo_France_Info_1_0
            Me.Text = lecteurnom & ": France Info"
            Timer7.Stop()
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False
        ElseIf TextBox1.Text.EndsWith("Fun Radio France") Then
            PictureBox2.Image = My.Resources.Fun_Radio_France
            Me.Text = lecteurnom & ": Fun Radio France"
            Timer7.Stop()
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False

        ElseIf TextBox1.Text.EndsWith("RTL") Then
            PictureBox2.Image = My.Resources.RTL
            Me.Text = lecteurnom & ": RTL"
            Timer7.Stop()
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True

            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False
        ElseIf TextBox1.Text.EndsWith("Ouï FM") Then
            PictureBox2.Image = My.Resources.Ouï_FM
            Me.Text = lecteurnom & ": Ouï FM"
            Timer7.Stop()
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True

            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False
        ElseIf TextBox1.Text.EndsWith("radio") Then

            ' The title appends ComboBox1.SelectedItem as text. With nothing selected,
            ' concatenating Nothing gives an empty string, so the title becomes lecteurnom
            ' followed by ": ".
            Me.Text = lecteurnom & ": " & ComboBox1.SelectedItem
            Timer7.Stop()
            GunaMetroTrackBar1.Value = 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            PleinToolStripMenuItem.Enabled = False

        Else
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            Me.Text = lecteurnom & ": " & AxWindowsMediaPlayer1.currentMedia.name
            AjoutéUnMarqueurToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            ' PictureBox1, PictureBox2 and the resume button are hidden, and only the pause button
            ' PictureBox4 is shown.
            PictureBox7.Hide()
            PictureBox1.Hide()
            PictureBox2.Hide()
            PictureBox4.Show()
        End If

    End Sub

    ''' <summary>
    ''' Resuming goes through play, so the whole interface is rebuilt from TextBox1's current
    ''' ending, not just the pause and resume buttons swapped.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        ' This button only resumes a paused player. Clicking it while stopped or playing does nothing.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            play()
        Else

        End If
    End Sub

    ''' <summary>
    ''' The pause button and PictureBox2, the cover or logo shown during audio and station playback,
    ''' both route here, so clicking the cover also pauses.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click, PictureBox2.Click
        pause()
    End Sub
    ''' <summary>
    ''' Acts only while the player is playing; in any other state the call changes nothing, so
    ''' repeated pause clicks have no effect.
    ''' </summary>
    Public Sub pause()

        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            AjoutéUnMarqueurToolStripMenuItem.Enabled = True
            AxWindowsMediaPlayer1.Ctlcontrols.pause()
            ' Speed and seek items are enabled on pause even after a station branch of play
            ' disabled them. PleinToolStripMenuItem, PictureBox1 and PictureBox2 are left as they
            ' were.
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PlayToolStripMenuItem1.Enabled = True
            PauseToolStripMenuItem.Enabled = False
            ' Swapping the pair leaves the resume button PictureBox7 visible, and its click
            ' handler only resumes from this paused state.
            PictureBox4.Hide()
            PictureBox7.Show()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Stop button: stops and empties the main player, clears TextBox1 and puts the default note
    ''' image back into PictureBox2. It then shows the resume button and restores the Play/Pause
    ''' items and the title. The StatusChange handler applies the rest of the idle state when the
    ''' player reports stopped.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        GunaAdvenceButton1.Hide()
        GunaAdvenceButton2.Hide()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        TextBox1.Clear()
        PictureBox2.Image = My.Resources.cropped_note_radomisol_musique
        PictureBox7.Show()
        PauseToolStripMenuItem.Enabled = False
        PlayToolStripMenuItem1.Enabled = True
        Me.Text = lecteurnom
    End Sub

    ''' <summary>
    ''' Same steps as the stop button, except that PictureBox2 keeps its current image.
    ''' </summary>
    Private Sub StopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopToolStripMenuItem.Click
        GunaAdvenceButton1.Hide()
        GunaAdvenceButton2.Hide()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        TextBox1.Clear()
        PauseToolStripMenuItem.Enabled = False
        PlayToolStripMenuItem1.Enabled = True
        PictureBox7.Show()
        Me.Text = lecteurnom
    End Sub

    ''' <summary>
    ''' The menu path to pause, with the same playing-state check as the buttons.
    ''' </summary>
    Private Sub PauseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PauseToolStripMenuItem.Click
        pause()
    End Sub

    ''' <summary>
    ''' PlayToolStripMenuItem is a different item from PlayToolStripMenuItem1, which the other
    ''' handlers enable and disable. It calls play directly, without the paused-state check that the
    ''' resume button makes.
    ''' </summary>
    Private Sub PlayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlayToolStripMenuItem.Click
        play()
    End Sub

    ''' <summary>
    ''' Fixed volume presets. ToolStripMenuItem2 to ToolStripMenuItem34 set volume N−1,
    ''' ToolStripMenuItem101 sets 34, and from ToolStripMenuItem35 on each item sets volume N.
    ''' The control's volume scale runs from 0 to 100.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' The label is rebuilt from the volume read back from the control rather than from the
        ' literal, so it shows what the control holds; for this item it reads "volume: 1%". Every
        ' preset also hides PictureBox8.
        AxWindowsMediaPlayer1.settings.volume = 1
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        AxWindowsMediaPlayer1.settings.volume = 2
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        AxWindowsMediaPlayer1.settings.volume = 3
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        AxWindowsMediaPlayer1.settings.volume = 4
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        AxWindowsMediaPlayer1.settings.volume = 5
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        AxWindowsMediaPlayer1.settings.volume = 6
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        AxWindowsMediaPlayer1.settings.volume = 7
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        AxWindowsMediaPlayer1.settings.volume = 8
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        AxWindowsMediaPlayer1.settings.volume = 9
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        ' A typical preset: after the assignment the control reports 10, and the label reads
        ' "volume: 10%".
        AxWindowsMediaPlayer1.settings.volume = 10
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        AxWindowsMediaPlayer1.settings.volume = 11
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        AxWindowsMediaPlayer1.settings.volume = 12
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        AxWindowsMediaPlayer1.settings.volume = 13
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        AxWindowsMediaPlayer1.settings.volume = 14
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        AxWindowsMediaPlayer1.settings.volume = 15
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        AxWindowsMediaPlayer1.settings.volume = 16
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem18.Click
        AxWindowsMediaPlayer1.settings.volume = 17
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem19_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem19.Click
        AxWindowsMediaPlayer1.settings.volume = 18
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        AxWindowsMediaPlayer1.settings.volume = 19
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem21_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem21.Click
        AxWindowsMediaPlayer1.settings.volume = 20
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem22_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem22.Click
        AxWindowsMediaPlayer1.settings.volume = 21
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem23_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem23.Click
        AxWindowsMediaPlayer1.settings.volume = 22
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem24_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem24.Click
        AxWindowsMediaPlayer1.settings.volume = 23
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem25_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem25.Click
        AxWindowsMediaPlayer1.settings.volume = 24
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem26_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem26.Click
        AxWindowsMediaPlayer1.settings.volume = 25
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem27.Click
        AxWindowsMediaPlayer1.settings.volume = 26
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem28_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem28.Click
        AxWindowsMediaPlayer1.settings.volume = 27
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem29_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem29.Click
        AxWindowsMediaPlayer1.settings.volume = 28
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem30_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem30.Click
        AxWindowsMediaPlayer1.settings.volume = 29
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem31_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem31.Click
        AxWindowsMediaPlayer1.settings.volume = 30
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem32_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem32.Click
        AxWindowsMediaPlayer1.settings.volume = 31
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem33_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem33.Click
        AxWindowsMediaPlayer1.settings.volume = 32
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem34_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem34.Click
        AxWindowsMediaPlayer1.settings.volume = 33
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    ''' <summary>
    ''' This item sits between the 33 and 35 presets and sets 34; its number follows neither the
    ''' N−1 pattern of items 2 to 34 nor the N pattern of items 35 on.
    ''' </summary>
    Private Sub ToolStripMenuItem101_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem101.Click
        AxWindowsMediaPlayer1.settings.volume = 34
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem35_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem35.Click
        AxWindowsMediaPlayer1.settings.volume = 35
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem36_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem36.Click
        AxWindowsMediaPlayer1.settings.volume = 36
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem37_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem37.Click
        AxWindowsMediaPlayer1.settings.volume = 37
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem38_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem38.Click
        AxWindowsMediaPlayer1.settings.volume = 38
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem39_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem39.Click
        AxWindowsMediaPlayer1.settings.volume = 39
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem40_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem40.Click
        ' The label reads "volume: 40%" after this preset, built the same way as every other
        ' preset.
        AxWindowsMediaPlayer1.settings.volume = 40
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem41_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem41.Click
        AxWindowsMediaPlayer1.settings.volume = 41
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    Private Sub ToolStripMenuItem42_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem42.Click
        AxWindowsMediaPlayer1.settings.volume = 42
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    ''' <summary>
    ''' 43 is the highest preset in this file. The label and PictureBox8 update exactly as in the
    ''' lower presets.
    ''' </summary>
    Private Sub ToolStripMenuItem43_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem43.Click
        AxWindowsMediaPlayer1.settings.volume = 43
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub


End Class
