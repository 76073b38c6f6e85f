' Plays radio streams and local files in an embedded Windows Media Player control and logs each
' start in a history held in Form1.ListBox1 and mirrored to the file at historique. Each start
' path (radioen3, ouvrirfr, ouvriren, ouvrirn) follows one order: set the player URL, append "name
' : date : time" to the list box, rewrite the whole history file from the list box and close it,
' then update the title, TextBox1, picture boxes and menu items. The file is opened with a plain
' StreamWriter, which truncates it, so the list box is the only source of the file's content and
' must already hold the earlier entries. The other handlers seek, change speed, open other forms,
' and relabel the menus through en and fr, with Timer1 reapplying the French labels.
Imports System.IO

Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts the station named by ComboBox1.SelectedItem. Named stations are matched by exact text
    ''' and get a hard-coded stream URL; any other value falls to the last branch, which reads its
    ''' URL from a file. The history writer is opened before the If, so every branch, including the
    ''' failing path of the last one, has to close it.
    ''' </summary>
    Public Sub radioen3()
        ' New StreamWriter(path) overwrites historique here, before any branch runs; the file
        ' holds nothing until a branch writes the list box back and closes the writer.
        Dim sw As New StreamWriter(historique)
        ' SelectedItem is an Object, so this is a late-bound comparison against the string; the
        ' combo box item must match it exactly, spelling and accents included.
        If ComboBox1.SelectedItem = "RFM" Then
            AxWindowsMediaPlayer1.URL = "https://ais-live.cloud-services.paris:8443/rfm.mp3"
            ' Today() carries a midnight time and TimeOfDay carries the date 1/1/0001, so when
            ' converted to strings the first shows only the date and the second only the time,
            ' giving an entry like "RFM : <short date> : 14:05:33" in the current culture's
            ' formats.
            Form1.ListBox1.Items.Add("RFM" & " : " & Today() & _
                                    " : " & TimeOfDay)
            ' The whole list is written, not just the new entry, because the writer truncated the
            ' file; the file ends as one line per list item, in list order.
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            ' Closing flushes the buffered lines to disk and releases the file, which the next
            ' start opens again.
            sw.Close()
            Text = "lecteur média: RFM"
            TextBox1.Text = "RFM"
            ' PictureBox3 is hidden and PictureBox2 shown once something is playing; every start
            ' path in this file makes the same swap.
            PictureBox3.Hide()
            PictureBox2.Show()
            ' Play is disabled because the stream has already been started; Pause, Stop and the
            ' speed and seek menus become usable.
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Virgin Radio" Then
            AxWindowsMediaPlayer1.URL = "http://vr-live-mp3-128.scdn.arkena.com/virginradio.mp3"
            Form1.ListBox1.Items.Add("Virgin Radio" & " : " & Today() & _
                                " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "lecteur média: Virgin Radio"
            TextBox1.Text = "Virgin Radio"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "RMC" Then
            AxWindowsMediaPlayer1.URL = "http://chai5she.cdn.dvmr.fr/rmcinfo"
            Form1.ListBox1.Items.Add("RMC" & " : " & Today() & _
                                " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "lecteur média: RMC"
            TextBox1.Text = "RMC"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Chérie" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30201/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("Chérie" & " : " & Today() & _
                                " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "lecteur média: Chérie"
            TextBox1.Text = "Chérie"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Nostalgie France" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30601/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("Nostalgie France" & " : " & Today() & _
                               " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "lecteur média: Nostalgie France"
            TextBox1.Text = "Nostalgie France"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "NRJ France" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30001/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("NRJ France" & " : " & Today() & _
                               " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "lecteur média: NRJ France"
            TextBox1.Text = "NRJ France"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Rire & Chansons" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30401/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("Rire & Chansons" & " : " & Today() & _
                               " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "lecteur média: Rire & Chansons"
            TextBox1.Text = "Rire & Chansons"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "France Info" Then
            AxWindowsMediaPlayer1.URL = "http://direct.franceinfo.fr/live/franceinfo-midfi.mp3"
            Form1.ListBox1.Items.Add("France Info" & " : " & Today() & _
                               " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "lecteur média: France Info"
            TextBox1.Text = "France Info"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Fun Radio France" Then
            AxWindowsMediaPlayer1.URL = "http://streaming.radio.funradio.fr/fun-1-48-192"
            Form1.ListBox1.Items.Add("Fun Radio France" & " : " & Today() & _
                              " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "lecteur média: Fun Radio France"
            TextBox1.Text = "Fun Radio France"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "RTL" Then
            AxWindowsMediaPlayer1.URL = "http://streaming.radio.rtl.fr/rtl-1-48-192"
            Form1.ListBox1.Items.Add("RTL" & " : " & Today() & _
                             " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "lecteur média: RTL"
            TextBox1.Text = "RTL"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Ouï FM" Then
            AxWindowsMediaPlayer1.URL = "http://stream.ouifm.fr/ouifm-high.mp3"
            Form1.ListBox1.Items.Add("Ouï FM" & " : " & Today() & _
                            " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "lecteur média: Ouï FM"
            TextBox1.Text = "Ouï FM"
            PictureBox3.Hide()
            PictureBox2.Show()
            ' This branch enables only Pause and Stop; the speed and seek menus keep whatever
            ' state they had before.
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
        Else
            Dim lignes() As String
            ' A station not listed above is a folder name under radio, joined with no separator
            ' added, so radio has to end in a backslash. Only the first line of flux.txt is used
            ' as the URL, and an empty file makes lignes(0) throw; the history file is then written
            ' back unchanged and closed.
            Try
                lignes = File.ReadAllLines(radio & ComboBox1.SelectedItem & "\flux.txt")
                AxWindowsMediaPlayer1.URL = lignes(0)
            Catch
                For Each item In Form1.ListBox1.Items
                    sw.WriteLine(item)
                Next
                sw.Close()
                ' Throw with no operand rethrows the original exception, so the caller sees the
                ' read or index error, and the list box gets no entry for the station that failed.
                Throw
            End Try
            ' Concatenating SelectedItem converts the Object to its string form, the same text
            ' that chose the folder above.
            Form1.ListBox1.Items.Add(ComboBox1.SelectedItem & " : " & Today() & _
                                " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "lecteur média: " & ComboBox1.SelectedItem
            ' Unlike the named stations, TextBox1 shows the fixed word radio here, while the title
            ' carries the folder name.
            TextBox1.Text = "radio"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        End If
    End Sub
    Private Sub AvanceRapiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AvanceRapiteToolStripMenuItem.Click
        ' Fast forward lasts until the normal-speed item below calls play.
        AxWindowsMediaPlayer1.Ctlcontrols.fastForward()
    End Sub
    Private Sub AvanceNormalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AvanceNormalToolStripMenuItem.Click
        ' Calling play returns the player from fast forward to normal-rate playback of the current
        ' item.
        AxWindowsMediaPlayer1.Ctlcontrols.play()
    End Sub
    Private Sub MinutesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinutesToolStripMenuItem.Click
        ' currentPosition is in seconds, so 10 * 60 = 600 jumps to the 10-minute mark; the items
        ' below use 20, 30, 40 and 50 minutes in the same way.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 10 * 60
    End Sub
    Private Sub MinutesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MinutesToolStripMenuItem1.Click
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 20 * 60
    End Sub
    Private Sub MinutesToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles MinutesToolStripMenuItem2.Click
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 30 * 60
    End Sub
    Private Sub MinutesToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles MinutesToolStripMenuItem3.Click
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 40 * 60
    End Sub
    Private Sub MinutesToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles MinutesToolStripMenuItem4.Click
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 50 * 60
    End Sub
    Private Sub HeuresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HeuresToolStripMenuItem.Click
        ' 60 * 60 = 3600 seconds, the one-hour mark.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 60 * 60
    End Sub
    Private Sub AllerÀToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllerÀToolStripMenuItem.Click
        ' Form19 is shown modally, so this form waits until it closes.
        Form19.ShowDialog()
    End Sub
    ''' <summary>
    ''' Plays a local file picked in OpenFileDialog1 and shows a French balloon tip from Form1's
    ''' tray icon. When the dialog is cancelled nothing changes and the history file is left intact,
    ''' because the writer is opened only after OK.
    ''' </summary>
    Sub ouvrirfr()
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim sw As New StreamWriter(historique)
            AxWindowsMediaPlayer1.URL = OpenFileDialog1.FileName
            TextBox1.Text = OpenFileDialog1.FileName
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PictureBox3.Hide()
            PictureBox2.Show()
            ' All three picture boxes are enabled here, which radioen3 does not do, so a file
            ' start also unlocks controls that a radio start leaves as they were.
            PictureBox2.Enabled = True
            PictureBox3.Enabled = True
            PictureBox4.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
            ' currentMedia.name is read only after URL is assigned, so the title and history entry
            ' use the newly opened file's name; this method sets the title before logging,
            ' ouvriren after, with the same result.
            Text = "mini lecteur: " & AxWindowsMediaPlayer1.currentMedia.name
            Form1.ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today() & _
                                " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: " + AxWindowsMediaPlayer1.currentMedia.name
            ' The argument is a timeout in milliseconds; Windows applies its own minimum display
            ' time, so the tip stays visible longer than that.
            Form1.NotifyIcon1.ShowBalloonTip(1)
        End If
    End Sub
    ''' <summary>
    ''' Same steps as ouvrirfr, with the balloon text in English and the title set after the history
    ''' file is written.
    ''' </summary>
    Sub ouvriren()
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim sw As New StreamWriter(historique)
            AxWindowsMediaPlayer1.URL = OpenFileDialog1.FileName
            TextBox1.Text = OpenFileDialog1.FileName
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PictureBox3.Hide()
            PictureBox2.Show()
            PictureBox2.Enabled = True
            PictureBox3.Enabled = True
            PictureBox4.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
            Form1.ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today() & _
                                " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "mini lecteur: " & AxWindowsMediaPlayer1.currentMedia.name
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: " + AxWindowsMediaPlayer1.currentMedia.name
            Form1.NotifyIcon1.ShowBalloonTip(1)
        End If
    End Sub
    ''' <summary>
    ''' Same steps again, but without any balloon tip, so a file starts with no tray notification.
    ''' </summary>
    Sub ouvrirn()
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim sw As New StreamWriter(historique)
            AxWindowsMediaPlayer1.URL = OpenFileDialog1.FileName
            TextBox1.Text = OpenFileDialog1.FileName
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PictureBox3.Hide()
            PictureBox2.Show()
            PictureBox2.Enabled = True
            PictureBox3.Enabled = True
            PictureBox4.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
            Form1.ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today() & _
                                " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                ' Writes the value of each list item to the file.
                sw.WriteLine(item)
            Next
            sw.Close()
            Text = "mini lecteur: " & AxWindowsMediaPlayer1.currentMedia.name
        End If
    End Sub
    Private Sub BloquerToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Relabels the menus in English; the minute items under the seek menu are not relabelled by
    ''' either en or fr.
    ''' </summary>
    Sub en()
        FichierToolStripMenuItem.Text = "file"
        OuvrirUneMusiqueToolStripMenuItem.Text = "open a music"
        OurirLeOptionToolStripMenuItem.Text = "open the options"
        FenêtreToolStripMenuItem.Text = "window"
        QuitterToolStripMenuItem.Text = "to leave"
        MédiaToolStripMenuItem.Text = "media"
        ToutQuiterToolStripMenuItem.Text = "quit everything"
        QuitteLeMiniLecteurToolStripMenuItem.Text = "leave the mini player"
        VitesseToolStripMenuItem.Text = "speed"
        AvanceRapiteToolStripMenuItem.Text = "fast forward"
        AvanceNormalToolStripMenuItem.Text = "normal advance"
        AllerToolStripMenuItem.Text = "to go"
        AllerÀToolStripMenuItem.Text = "go to"
        HeuresToolStripMenuItem.Text = "1 hours"
        InformationDuMédiaToolStripMenuItem.Text = "media information"
    End Sub
    ''' <summary>
    ''' Counterpart of en that puts back the French labels.
    ''' </summary>
    Sub fr()
        FichierToolStripMenuItem.Text = "fichier"
        OuvrirUneMusiqueToolStripMenuItem.Text = "ouvrir une musique"
        OurirLeOptionToolStripMenuItem.Text = "ouvrir les option"
        FenêtreToolStripMenuItem.Text = "fenêtre"
        QuitterToolStripMenuItem.Text = "quitter"
        MédiaToolStripMenuItem.Text = "média"
        ToutQuiterToolStripMenuItem.Text = "tout quiter"
        QuitteLeMiniLecteurToolStripMenuItem.Text = "quitte le mini lecteur"
        VitesseToolStripMenuItem.Text = "vitesse"
        AvanceRapiteToolStripMenuItem.Text = "avance rapite"
        AvanceNormalToolStripMenuItem.Text = "avance normal"
        AllerToolStripMenuItem.Text = "aller"
        AllerÀToolStripMenuItem.Text = "aller à:"
        HeuresToolStripMenuItem.Text = "1 heures"
        InformationDuMédiaToolStripMenuItem.Text = "information du média"
    End Sub
    ''' <summary>
    ''' fr runs on every tick, so while Timer1 is enabled any English labels set by en are replaced
    ''' at the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        fr()
    End Sub
    Private Sub InformationDuMédiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformationDuMédiaToolStripMenuItem.Click
        ' Form68 is shown modally.
        Form68.ShowDialog()
    End Sub
    Private Sub AjoutterAuFavorisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AjoutterAuFavorisToolStripMenuItem.Click
        ' Favourites can be added only while the player is playing or paused; any other state,
        ' such as stopped or nothing loaded, shows an information box instead of Form90. Or
        ' evaluates both comparisons, so playState is read twice.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Or AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            Form90.ShowDialog()
        Else
            MsgBox("vous n'avez rien l'ançer sur le lecteur", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub AfficherLesFavorisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AfficherLesFavorisToolStripMenuItem.Click
        ' Form91 is shown modally, whatever the player's state.
        Form91.ShowDialog()
    End Sub
End Class
