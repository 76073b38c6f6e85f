' 003: the mini player (Form8), music streaming (Form25) and the text reader (Form28), each
' reached from the player's main window as a user reaches it.
Public Class MiniPlayerMusicTests

    ' Each part must be in the log (shown whole when one is missing).
    Private Shared Sub Has(log As String, ParamArray parts As String())
        ' Each part is checked on its own, so the failure names the first missing part and prints
        ' the whole log. With no parts the check passes.
        For Each part In parts
            Assert.True(log.Contains(part), "missing """ & part & """ in:" & vbLf & log)
        Next
    End Sub

    Private Shared Function Home(name As String) As String
        ' Resolves a name against the HOME environment variable. The favourite test expects a path
        ' chosen here to equal Path.Combine(m.Home, name), so inside a run HOME is expected to
        ' point at m.Home.
        Return Path.Combine(Environment.GetEnvironmentVariable("HOME"), name)
    End Function

    ' Opens a window from a menu item of the main window and waits for it.
    Private Shared Function OpenFromMain(item As String, window As String) As Form
        Dim main = Player.MainWindow()
        ' The click runs on the main window's own thread through OnUi. The window it opens is then
        ' found by name with WaitForm, not taken from the click.
        OnUi(main, Sub() Ctl(main, item).PerformClick())
        Return WaitForm(window)
    End Function

    Private Shared Sub See(f As Form, what As String, ParamArray members As String())
        ' Every text is read in one OnUi call and joined with " | ". An empty member name stands
        ' for the form's own caption rather than a control, so See(f, "reader", "", "Label1",
        ' "Label2") logs "reader: lire un texte | 50 | 0".
        Log(what & ": " & OnUi(Of String)(f, Function() String.Join(" | ", members.Select(Function(n) CStr(If(n = "", f.Text, Ctl(f, n).Text))))))
    End Sub

    <Fact>
    Public Sub Mini_player_plays_a_file_seeks_shows_its_information_and_returns_to_the_main_window()
        Using m = NewPlayer()
            m.Put("essai.mp3", "son")
            File.WriteAllText(Path.Combine(m.PlayerData, "notification.txt"), "0" & vbCrLf)
            ' The second argument names the Shared Sub below that drives the player. The lines it
            ' logs come back as one string and are checked with Has.
            Dim log = m.Run("lecteur média.exe", "MiniPlayerMusicTests.MiniFile")
            Has(log, "opened: mini lecteur: essai")
            ' playState follows the Windows Media Player numbering used through these tests: 1 is
            ' stopped, 2 paused and 3 playing. So "2 | True" means paused with the play item
            ' enabled again.
            Has(log, "paused: 2 | True")
            Has(log, "stopped: 1")
            ' This traces the three readings taken in MiniFile. The volume is 50 after
            ' ToolStripMenuItem52, 51 after Button2, and back to 50 after Button1, and Label1
            ' shows the final value as "volume: 50%".
            Has(log, "volume: 50 | 51 | 50 | volume: 50%")
            ' 3723 seconds is the position built from the 1, 2 and 3 typed into Form19: 1×3600 +
            ' 2×60 + 3.
            Has(log, "went to: 3723")
            Has(log, "info: essai")
            Has(log, "back: True | False")
            ' Playing the file must append a history line that starts with its title and " : ".
            Assert.StartsWith("essai : ", File.ReadAllLines(Path.Combine(m.PlayerData, "historique.txt")).Last())
        End Using
    End Sub

    Public Shared Sub MiniFile()
        Dim f = OpenFromMain("LançerLeMiniLecteurToolStripMenuItem", "Form8")
        ' Held as Object so playState, settings.volume and Ctlcontrols are bound late, at run
        ' time.
        Dim wmp As Object = Ctl(f, "AxWindowsMediaPlayer1")
        Click(f, "OuvrirUneMusiqueToolStripMenuItem")
        Choose(CType(Ctl(f, "OpenFileDialog1"), CommonDialog), Home("essai.mp3"))
        Log("opened: " & OnUi(Of String)(f, Function() f.Text))
        OnUi(f, Sub() Ctl(f, "PauseToolStripMenuItem").PerformClick())
        ' The pause and the read are separate OnUi calls, so the read sees the state after the
        ' click's handlers have run.
        Log("paused: " & OnUi(Of String)(f, Function() CInt(wmp.playState) & " | " & Ctl(f, "PlayToolStripMenuItem").Enabled))
        OnUi(f, Sub() Ctl(f, "PlayToolStripMenuItem").PerformClick())
        Log("played: " & OnUi(Of Integer)(f, Function() CInt(wmp.playState)))
        ' All three clicks and volume reads run in one OnUi call, so each reading falls between
        ' two clicks on the same thread.
        OnUi(f, Sub()
                    Ctl(f, "ToolStripMenuItem52").PerformClick()
                    Dim a = wmp.settings.volume
                    Ctl(f, "Button2").PerformClick()
                    Dim b = wmp.settings.volume
                    Ctl(f, "Button1").PerformClick()
                    Log("volume: " & a & " | " & b & " | " & wmp.settings.volume & " | " & Ctl(f, "Label1").Text)
                End Sub)
        ' Windows that this item opens are not waited on by the click. The test looks them up by
        ' form name right after.
        Click(f, "AllerÀToolStripMenuItem")
        Dim dlg = WaitForm("Form19")
        OnUi(dlg, Sub()
                       ' The three boxes receive 1, 2 and 3, which the check on "went to" expects
                       ' to become a position of 3723 seconds.
                       Type(Ctl(dlg, "NumericUpDown1"), "1")
                       Type(Ctl(dlg, "NumericUpDown2"), "2")
                       Type(Ctl(dlg, "NumericUpDown3"), "3")
                       Ctl(dlg, "Button1").PerformClick()
                   End Sub)
        ' currentPosition is in seconds, which is why it matches the 1, 2, 3 typed above.
        Log("went to: " & OnUi(Of Double)(f, Function() wmp.Ctlcontrols.currentPosition))
        Click(f, "InformationDuMédiaToolStripMenuItem")
        Dim info = WaitForm("Form68")
        ' The Fact expects "info: essai", so Label2 must carry the title.
        See(info, "info", "Label2", "TextBox1")
        OnUi(info, Sub() info.Close())
        OnUi(f, Sub() Ctl(f, "StopToolStripMenuItem").PerformClick())
        Log("stopped: " & OnUi(Of Integer)(f, Function() CInt(wmp.playState)))
        OnUi(f, Sub() Ctl(f, "QuitteLeMiniLecteurToolStripMenuItem").PerformClick())
        ' "True | False" means the main window is showing again and the mini player is hidden.
        Log("back: " & OnUi(Of String)(f, Function() Form1Visible() & " | " & f.Visible))
    End Sub

    Private Shared Function Form1Visible() As Boolean
        ' Forms are matched by Name, not by type. A main window that is open but hidden counts as
        ' not visible.
        Return Application.OpenForms.Cast(Of Form).Any(Function(x) x.Name = "Form1" AndAlso x.Visible)
    End Function

    ' Clicks a picture box (no PerformClick) without waiting for what it opens.
    Private Shared Sub ClickBox(f As Form, name As String)
        Dim box = CType(Ctl(f, name), Control)
        ' PictureBox has no PerformClick, so reflection reaches the protected Control.OnClick,
        ' which raises the Click event.
        Dim onClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' BeginInvoke posts the call to the form's thread and returns at once. A message box or
        ' modal window opened by the click therefore does not block the test, which handles it
        ' afterwards with Answer, WaitForm or Choose.
        f.BeginInvoke(New Action(Sub() onClick.Invoke(box, {EventArgs.Empty})))
    End Sub

    Private Shared Sub Pick(f As Form, list As String, item As String)
        ' ListControl itself has no SelectedItem, so the property is found on the runtime type,
        ' ListBox or ComboBox. Setting it is what fires the selection handlers these tests rely
        ' on, such as starting a song.
        OnUi(f, Sub() CType(Ctl(f, list), ListControl).GetType().GetProperty("SelectedItem").SetValue(Ctl(f, list), item))
    End Sub

    <Fact>
    Public Sub Mini_player_plays_a_station_of_the_radio_folder_and_keeps_its_options()
        Using m = NewPlayer()
            ' Adds one station folder whose flux.txt holds the stream URL. The expected list shows
            ' it after the ten built-in stations.
            m.Put("programme/lecteur média/radio/Radio essai/flux.txt", "http://radio.example/flux.mp3")
            File.WriteAllText(Path.Combine(m.PlayerData, "notification.txt"), "0" & vbCrLf)
            Dim log = m.Run("lecteur média.exe", "MiniPlayerMusicTests.MiniRadio")
            Has(log, "stations: RFM,RMC,Chérie,Nostalgie France,NRJ France,Rire & Chansons,France Info,Fun Radio France,RTL,Ouï FM,Radio essai",
                "radio: lecteur média: Radio essai | radio | http://radio.example/flux.mp3 | False",
                "options: 30 | True | False | volume: 30%")
            Assert.StartsWith("Radio essai : ", File.ReadAllLines(Path.Combine(m.PlayerData, "historique.txt")).Last())
            ' The saved options are one per line: the volume 30, CheckBox1 checked as "1" and
            ' CheckBox2 cleared as "0", matching what MiniRadio sets in Form9.
            Assert.Equal({"30", "1", "0"}, File.ReadAllLines(Path.Combine(m.PlayerData, "settings2.txt")))
        End Using
    End Sub

    Public Shared Sub MiniRadio()
        Dim f = OpenFromMain("LançerLeMiniLecteurToolStripMenuItem", "Form8")
        Log("stations: " & OnUi(Of String)(f, Function() String.Join(",", CType(Ctl(f, "ComboBox1"), ComboBox).Items.Cast(Of Object)())))
        ' Assigning SelectedItem directly starts the station. Caption, TextBox1 and URL are read
        ' right after.
        OnUi(f, Sub() CType(Ctl(f, "ComboBox1"), ComboBox).SelectedItem = "Radio essai")
        ' The last field checks that adding a favourite is disabled while a radio station plays.
        Log("radio: " & OnUi(Of String)(f, Function() f.Text & " | " & Ctl(f, "TextBox1").Text & " | " & Ctl(f, "AxWindowsMediaPlayer1").URL & " | " & Ctl(f, "AjoutterAuFavorisToolStripMenuItem").Enabled))
        Click(f, "OurirLeOptionToolStripMenuItem")
        Dim o = WaitForm("Form9")
        OnUi(o, Sub()
                    Ctl(o, "NumericUpDown1").Value = 30
                    Ctl(o, "CheckBox1").Checked = True
                    Ctl(o, "CheckBox2").Checked = False
                End Sub)
        Click(o, "Button1")
        ' Saving the options shows a message that must be dismissed before the mini player is read
        ' again.
        Answer()
        Log("options: " & OnUi(Of String)(f, Function() Ctl(f, "AxWindowsMediaPlayer1").settings.volume & " | " & f.TopMost & " | " & Ctl(f, "ComboBox1").Visible & " | " & Ctl(f, "Label1").Text))
    End Sub

    <Fact>
    Public Sub Mini_player_adds_the_playing_file_to_the_favourites_and_plays_it_from_there()
        Using m = NewPlayer()
            m.Put("essai.mp3", "son")
            File.WriteAllText(Path.Combine(m.PlayerData, "notification.txt"), "0" & vbCrLf)
            Dim log = m.Run("lecteur média.exe", "MiniPlayerMusicTests.MiniFavourite")
            Has(log, "msgbox: le Favoris: essai a bien êtê ajouter", "favourites: essai", "replayed: lecteur média: essai | 3")
            ' A favourite is a folder under Favoris whose flux.txt first line holds the full path
            ' of the file, the same layout as the radio stations.
            Assert.Equal(Path.Combine(m.Home, "essai.mp3"), File.ReadAllLines(Path.Combine(m.PlayerData, "Favoris", "essai", "flux.txt"))(0))
        End Using
    End Sub

    Public Shared Sub MiniFavourite()
        Dim f = OpenFromMain("LançerLeMiniLecteurToolStripMenuItem", "Form8")
        Click(f, "OuvrirUneMusiqueToolStripMenuItem")
        Choose(CType(Ctl(f, "OpenFileDialog1"), CommonDialog), Home("essai.mp3"))
        Click(f, "AjoutterAuFavorisToolStripMenuItem")
        Dim add = WaitForm("Form90")
        ' The name box is left as it opens. The expected message "le Favoris: essai" shows it
        ' already holds the playing title.
        Click(add, "Button1")
        Answer()
        ' Stopping first means the state 3 read after replaying comes from the favourite, not from
        ' the file still playing.
        OnUi(f, Sub() Ctl(f, "StopToolStripMenuItem").PerformClick())
        Click(f, "AfficherLesFavorisToolStripMenuItem")
        Dim favs = WaitForm("Form91")
        Log("favourites: " & OnUi(Of String)(favs, Function() String.Join(",", CType(Ctl(favs, "ListBox1"), ListBox).Items.Cast(Of Object)())))
        Pick(favs, "ListBox1", "essai")
        OnUi(favs, Sub() Ctl(favs, "Button1").PerformClick())
        Log("replayed: " & OnUi(Of String)(f, Function() f.Text & " | " & CInt(Ctl(f, "AxWindowsMediaPlayer1").playState)))
    End Sub

    <Fact>
    Public Sub Music_streaming_plays_downloads_and_adds_a_song_to_a_playlist_then_returns()
        Using m = NewPlayer()
            ' "Ma liste" must exist so that Form26 can offer it. The dl folder is the download
            ' target chosen below.
            Directory.CreateDirectory(Path.Combine(m.PlayerData, "playlist", "Ma liste"))
            Directory.CreateDirectory(Path.Combine(m.Home, "dl"))
            Dim log = m.Run("lecteur média.exe", "MiniPlayerMusicTests.MusicPlay")
            ' Each of the seven list boxes holds one song here. Boxes are separated by " | ", and
            ' items within a box by ",".
            Has(log, "genres: Chanson d'essai | Rythme urbain | Sonate d'automne | Été en ville | Clip du jour | Nuit bleue | Mélodie libre",
                "playing: Musique streaming: Rythme urbain | 3",
                "msgbox: Le musique a bien êtê télécharger",
                "msgbox: La musique est bien êtê ajjoutter a la playliste: Ma liste",
                "back: True")
            ' Both the downloaded copy and the playlist copy must match the server file byte for
            ' byte, which places "Rythme urbain" under Rap, in ListBox2.
            Dim song = File.ReadAllBytes("/tmp/stubserver/data/Musique/Rap/Rythme urbain/Rythme urbain.mp3")
            Assert.Equal(song, File.ReadAllBytes(Path.Combine(m.Home, "dl", "Rythme urbain.mp3")))
            Assert.Equal(song, File.ReadAllBytes(Path.Combine(m.PlayerData, "playlist", "Ma liste", "Rythme urbain.mp3")))
        End Using
    End Sub

    Public Shared Sub MusicPlay()
        Dim f = OpenFromMain("MusiqueStreamingToolStripMenuItem1", "Form25")
        Log("genres: " & OnUi(Of String)(f, Function() String.Join(" | ", Enumerable.Range(1, 7).Select(Function(i) String.Join(",", CType(Ctl(f, "ListBox" & i), ListBox).Items.Cast(Of Object)())))))
        Pick(f, "ListBox2", "Rythme urbain")
        ' A fixed pause gives the selected song time to reach state 3 before it is read.
        Threading.Thread.Sleep(300)
        Log("playing: " & OnUi(Of String)(f, Function() f.Text & " | " & CInt(Ctl(f, "AxWindowsMediaPlayer1").playState)))
        ' The folder is set before the dialog opens, so Choose is given no path below and the
        ' preset one is used.
        OnUi(f, Sub() Ctl(f, "FolderBrowserDialog1").SelectedPath = Home("dl"))
        ClickBox(f, "PictureBox7")
        Choose(CType(Ctl(f, "FolderBrowserDialog1"), CommonDialog))
        Answer()
        ' PictureBox8 opens Form26. Choosing a playlist in its combo box adds the song and raises
        ' a confirmation message.
        ClickBox(f, "PictureBox8")
        Dim pl = WaitForm("Form26")
        OnUi(pl, Sub() CType(Ctl(pl, "ComboBox1"), ComboBox).SelectedItem = "Ma liste")
        Answer()
        OnUi(f, Sub() Ctl(f, "QuitterMusiqueStreamingToolStripMenuItem").PerformClick())
        ' True needs both the main window visible and the streaming window hidden.
        Log("back: " & OnUi(Of Boolean)(f, Function() Form1Visible() AndAlso Not f.Visible))
    End Sub

    <Fact>
    Public Sub Music_streaming_opens_the_clip_and_the_karaoke_the_song_has_and_keeps_the_karaoke_option()
        Using m = NewPlayer()
            Dim log = m.Run("lecteur média.exe", "MiniPlayerMusicTests.MusicClips")
            ' URLs are compared from their 26th character on, leaving out the prefix before the
            ' path. f.Enabled is False while the clip or karaoke window is open and True again
            ' once it closes.
            Has(log, "msgbox: aucun clip trouvez",
                "clip: Clip de: Clip du jour | /Musique/Youtube/Clip du jour/video.mp4 | False",
                "clip closed: True",
                "karaoke: karaoké de: Mélodie libre | /Musique/Libre de droit/Mélodie libre/karaoke.mp4 | karaoké de: Mélodie libre | False",
                "karaoke paused: 2 | lecture",
                "karaoke closed: True | False",
                "msgbox: les paramétre ont bien êtê enregisterer",
                "option: False")
            ' Turning the karaoke switch off must be saved as "0" on the first line of this file.
            Assert.Equal("0", File.ReadAllLines(Path.Combine(m.PlayerData, "musique", "paraméttre.txt"))(0))
        End Using
    End Sub

    Public Shared Sub MusicClips()
        Dim f = OpenFromMain("MusiqueStreamingToolStripMenuItem1", "Form25")
        ' "Chanson d'essai" has no clip, so this click only raises the "aucun clip trouvez"
        ' message answered next.
        Pick(f, "ListBox1", "Chanson d'essai")
        ClickBox(f, "PictureBox6")
        Answer()
        Pick(f, "ListBox5", "Clip du jour")
        ClickBox(f, "PictureBox6")
        Dim clip = WaitForm("Form27")
        Log("clip: " & OnUi(Of String)(clip, Function() clip.Text & " | " & CStr(Ctl(clip, "AxWindowsMediaPlayer1").URL).Substring(25) & " | " & f.Enabled))
        OnUi(clip, Sub() clip.Close())
        Log("clip closed: " & OnUi(Of Boolean)(f, Function() f.Enabled))
        Pick(f, "ListBox7", "Mélodie libre")
        ClickBox(f, "PictureBox5")
        Dim kara = WaitForm("Form75")
        ' Karaoke opens two windows: the video in Form75 and a remote in Form88, whose Label1
        ' repeats the caption.
        Dim remote = WaitForm("Form88")
        Log("karaoke: " & OnUi(Of String)(kara, Function() kara.Text & " | " & CStr(Ctl(kara, "AxWindowsMediaPlayer1").URL).Substring(25) & " | " & Ctl(remote, "Label1").Text & " | " & f.Enabled))
        ' Playback is started so that the remote's Button1 has something to pause. After the pause
        ' the state is 2 and the button reads "lecture".
        Ctl(kara, "AxWindowsMediaPlayer1").Ctlcontrols.play()
        OnUi(remote, Sub() Ctl(remote, "Button1").PerformClick())
        Log("karaoke paused: " & OnUi(Of String)(remote, Function() CInt(Ctl(kara, "AxWindowsMediaPlayer1").playState) & " | " & Ctl(remote, "Button1").Text))
        ' Button2 of the remote ends the karaoke, re-enabling the streaming window and hiding
        ' Form88.
        OnUi(remote, Sub() Ctl(remote, "Button2").PerformClick())
        Log("karaoke closed: " & OnUi(Of String)(f, Function() f.Enabled & " | " & Application.OpenForms.Cast(Of Form).Any(Function(x) x.Name = "Form88" AndAlso x.Visible)))
        Click(f, "OuvrirLesOptionToolStripMenuItem")
        Dim opt = WaitForm("Form76")
        OnUi(opt, Sub() Ctl(opt, "GunaGoogleSwitch5").Checked = False)
        ' Closing is posted with BeginInvoke so that the Yes/No question it asks can be answered
        ' from this thread, followed by the saved-settings message.
        opt.BeginInvoke(New Action(Sub() opt.Close()))
        Answer(DialogResult.Yes)
        Answer()
        Log("option: " & OnUi(Of Boolean)(f, Function() Ctl(f, "PictureBox5").Visible))
    End Sub

    <Fact>
    Public Sub Music_streaming_publishes_a_song_of_the_account_then_deletes_it_from_its_uploads()
        Using m = LoggedIn()
            ' Eight hex characters of a new GUID give each run its own song name. A name already
            ' on the server is refused, as MusicRules shows.
            Dim name = "Essai " & Guid.NewGuid().ToString("N").Substring(0, 8)
            m.Put(name & ".mp3", "chanson publiée")
            ' The entry method takes no arguments, so the name reaches it through this file, read
            ' back with Home("name.txt").
            m.Put("name.txt", name)
            Dim log = m.Run("lecteur média.exe", "MiniPlayerMusicTests.MusicPublish")
            Dim song = "/tmp/stubserver/data/Musique/Autre/" & name & "/"
            Has(log, "msgbox: La musique: " & name & " a bien êtê mis en ligne",
                "uploads: " & name & " - Autre,Rythme urbain - Rap",
                "published: " & name & ".mp3,cara.txt,publier.txt,url.txt,video.txt",
                "msgbox: La musique: " & name & " - Autre a bien êtê supprimer",
                "refreshed: Rythme urbain - Rap")
            ' Deleting must remove both the song folder under Musique/Autre and the account's
            ' upload entry.
            Assert.False(Directory.Exists(song))
            Assert.False(Directory.Exists("/tmp/stubserver/data/Utilisateur/testeur/musique/" & name & " - Autre"))
        End Using
    End Sub

    Public Shared Sub MusicPublish()
        Dim name = File.ReadAllText(Home("name.txt")).Trim()
        Dim f = OpenFromMain("MusiqueStreamingToolStripMenuItem1", "Form25")
        Click(f, "MisEnLigneToolStripMenuItem")
        ' This only requires a form named Form30 to be open. The form is then taken from
        ' OpenForms.
        WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(x) x.Name = "Form30"), "no Form30")
        Dim pub = Application.OpenForms.Cast(Of Form).First(Function(x) x.Name = "Form30")
        Choose(CType(Ctl(pub, "OpenFileDialog1"), CommonDialog), Home(name & ".mp3"))
        Click(pub, "Button1")
        ' Three boxes follow the upload in order: a message, a question answered Yes, then the
        ' confirmation the Fact expects.
        Answer()
        Answer(DialogResult.Yes)
        Answer()
        Dim song = "/tmp/stubserver/data/Musique/Autre/" & name & "/"
        ' The server folder is listed directly. Ordinal order puts the name first because "E"
        ' sorts before lowercase letters, giving "Essai….mp3,cara.txt,…".
        Log("published: " & String.Join(",", Directory.GetFiles(song).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x, StringComparer.Ordinal)))
        Log("uploads: " & OnUi(Of String)(f, Function() String.Join(",", CType(Ctl(f, "ListBox8"), ListBox).Items.Cast(Of Object)())))
        Pick(f, "ListBox8", name & " - Autre")
        ' Deleting asks to confirm with Yes and then reports the deletion.
        Click(f, "SupprimerToolStripMenuItem")
        Answer(DialogResult.Yes)
        Answer()
        ' ListBox8 is only read after Actualiser, which must reload it without the deleted entry.
        OnUi(f, Sub() Ctl(f, "ActualiserToolStripMenuItem").PerformClick())
        Log("refreshed: " & OnUi(Of String)(f, Function() String.Join(",", CType(Ctl(f, "ListBox8"), ListBox).Items.Cast(Of Object)())))
    End Sub

    <Fact>
    Public Sub Dictation_window_reads_a_typed_and_an_opened_text_aloud_at_the_chosen_volume_and_speed()
        Using m = NewPlayer()
            m.Put("texte.txt", "Le chat dort.")
            Dim log = m.Run("lecteur média.exe", "MiniPlayerMusicTests.ReadText")
            ' The reader opens with Label1 at 50 and Label2 at 0. After the track bars are set to
            ' 40 and 3, the voice speaks with volume 40 and rate 3.
            Has(log, "reader: lire un texte | 50 | 0",
                "spoke: Bonjour à tous | 40 | 3",
                "chose: " & Path.Combine(m.Home, "texte.txt"),
                "spoke: Le chat dort. | 40 | 3",
                "left: False | True")
        End Using
    End Sub

    Public Shared Sub ReadText()
        ' The reader, Form28, is reached through the dictation window, Form21, which must stay
        ' visible afterwards.
        Dim dictation = OpenFromMain("LançerDictéeToolStripMenuItem1", "Form21")
        OnUi(dictation, Sub() Ctl(dictation, "LireUnTexteToolStripMenuItem").PerformClick())
        Dim f = WaitForm("Form28")
        See(f, "reader", "", "Label1", "Label2")
        OnUi(f, Sub()
                    Ctl(f, "TrackBar1").Value = 40
                    Ctl(f, "TrackBar2").Value = 3
                    Ctl(f, "TextBox1").Text = "Bonjour à tous"
                    Ctl(f, "Button1").PerformClick()
                End Sub)
        ' Reads the last text, volume and rate from the late-bound "sapi" control on the reader's
        ' thread. It is called once after each Button1 click.
        Dim said = Function() OnUi(Of String)(f, Function()
                                                   Dim voice As Object = Ctl(f, "sapi")
                                                   Return voice.LastText & " | " & voice.Volume & " | " & voice.Rate
                                               End Function)
        Log("spoke: " & said())
        Click(f, "OuvrirUnTexteToolStripMenuItem")
        Choose(CType(Ctl(f, "OpenFileDialog1"), CommonDialog), Home("texte.txt"))
        OnUi(f, Sub() Ctl(f, "Button1").PerformClick())
        ' CR and LF are removed so that only the sentence itself is compared, whatever line
        ' endings the opened text carries.
        Log("spoke: " & said().Replace(vbCr, "").Replace(vbLf, ""))
        OnUi(f, Sub() Ctl(f, "QuitterLireUnTexteToolStripMenuItem").PerformClick())
        ' "False | True" means the reader is hidden and the dictation window is showing.
        Log("left: " & OnUi(Of String)(dictation, Function() f.Visible & " | " & dictation.Visible))
    End Sub
    <Fact>
    Public Sub Favourites_refuse_nothing_playing_an_empty_or_taken_name_and_a_moved_file()
        Using m = NewPlayer()
            m.Put("essai.mp3", "son")
            ' This favourite points at parti.mp3, which is never created, so choosing it must
            ' report it as moved or deleted.
            m.Put("programme/lecteur média/Favoris/parti/flux.txt", Path.Combine(m.Home, "parti.mp3"))
            File.WriteAllText(Path.Combine(m.PlayerData, "notification.txt"), "0" & vbCrLf)
            Dim log = m.Run("lecteur média.exe", "MiniPlayerMusicTests.FavouriteRules")
            Has(log, "msgbox: vous n'avez rien l'ançer sur le lecteur",
                "msgbox: merci de donner un nom au Favoris",
                "msgbox: le Favoris: essai a bien êtê ajouter",
                "msgbox: le Favoris: essai existe déja",
                "msgbox: le Favoris selectionné: parti a été déplcer ou supprimer")
            ' Only these two folders may exist: the empty name and the second "essai" must create
            ' nothing.
            Assert.Equal({"essai", "parti"}, Directory.GetDirectories(Path.Combine(m.PlayerData, "Favoris")).Select(Function(d) Path.GetFileName(d)).OrderBy(Function(d) d))
        End Using
    End Sub

    Public Shared Sub FavouriteRules()
        Dim f = OpenFromMain("LançerLeMiniLecteurToolStripMenuItem", "Form8")
        ' The item is enabled by hand so that its click reaches the nothing-playing check before
        ' any file is opened.
        OnUi(f, Sub() Ctl(f, "AjoutterAuFavorisToolStripMenuItem").Enabled = True)
        Click(f, "AjoutterAuFavorisToolStripMenuItem")
        Answer()
        Click(f, "OuvrirUneMusiqueToolStripMenuItem")
        Choose(CType(Ctl(f, "OpenFileDialog1"), CommonDialog), Home("essai.mp3"))
        For Each name In {"", "essai", "essai"}
            ' Trace: the first pass ("") clicks; the second ("essai") finds Form90 still open
            ' after the refusal and does not click; the third clicks again because the successful
            ' add closed it.
            If name = "" OrElse Not Application.OpenForms.Cast(Of Form).Any(Function(x) x.Name = "Form90" AndAlso x.Visible) Then Click(f, "AjoutterAuFavorisToolStripMenuItem")
            Dim add = WaitForm("Form90")
            OnUi(add, Sub() Ctl(add, "TextBox1").Text = name)
            Click(add, "Button1")
            Answer()
            ' A favourite that is added closes Form90, whose loop must end before it opens again.
            WaitFor(Function() OnUi(Of Boolean)(f, Function() add.Visible = add.Modal), "Form90 still modal")
        Next
        ' The third pass leaves Form90 open after the taken-name refusal, so it is closed here.
        Dim taken = WaitForm("Form90")
        OnUi(taken, Sub() taken.Close())
        Click(f, "AfficherLesFavorisToolStripMenuItem")
        Dim favs = WaitForm("Form91")
        Pick(favs, "ListBox1", "parti")
        Click(favs, "Button1")
        ' Button1 on "parti" raises the moved-or-deleted message answered here.
        Answer()
    End Sub

    <Fact>
    Public Sub Quitting_everything_from_the_mini_player_asks_first_when_the_setting_says_so()
        Using m = NewPlayer()
            Dim log = m.Run("lecteur média.exe", "MiniPlayerMusicTests.MiniQuit")
            ' The two identical questions must surround "kept: True": No keeps the mini player
            ' open, and the question comes back on the second click.
            Has(log, "msgbox: voulez vous vraiment quitter ?" & vbLf & "kept: True" & vbLf & "msgbox: voulez vous vraiment quitter ?")
            Assert.DoesNotContain("program ended", log)
            ' MiniQuit writes "1" to lançer.txt before quitting, so reading "0" here shows that
            ' quitting with Yes rewrote it.
            Assert.Equal("0", File.ReadAllLines(Path.Combine(m.PlayerData, "lançer.txt"))(0))
        End Using
    End Sub

    Public Shared Sub MiniQuit()
        Dim f = OpenFromMain("LançerLeMiniLecteurToolStripMenuItem", "Form8")
        Dim settings = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "lecteur média", "settings1.txt")
        Dim lines = File.ReadAllLines(settings)
        ' Index 4 is the fifth line of settings1.txt. The Fact expects the quit question once it
        ' holds "1".
        lines(4) = "1"
        File.WriteAllLines(settings, lines)
        File.WriteAllText(Path.Combine(Path.GetDirectoryName(settings), "lançer.txt"), "1")
        Click(f, "ToutQuiterToolStripMenuItem")
        Answer(DialogResult.No)
        Log("kept: " & OnUi(Of Boolean)(f, Function() f.Visible))
        Click(f, "ToutQuiterToolStripMenuItem")
        Answer(DialogResult.Yes)
        ' The long pause keeps the entry method from returning while the Yes answer takes effect.
        Threading.Thread.Sleep(10000)
    End Sub

    <Fact>
    Public Sub Music_uploads_refuse_a_taken_name_and_a_delete_without_choice_and_the_playlist_window_needs_a_playlist()
        Using m = LoggedIn()
            m.Put("Chanson d'essai.mp3", "autre chanson")
            Dim seed = "/tmp/stubserver/data/Musique/Autre/Chanson d'essai/Chanson d'essai.mp3"
            ' The bytes of the song already on the server are kept, to prove the refused upload
            ' leaves them unchanged.
            Dim before = File.ReadAllBytes(seed)
            Dim log = m.Run("lecteur média.exe", "MiniPlayerMusicTests.MusicRules")
            Has(log, "msgbox: La musique: Chanson d'essai exsite dêjâ dans le catégorie: Autre",
                "msgbox: merci de selectionnez une musique",
                "msgbox: voulez vous vraiment supprimer: Rythme urbain - Rap?" & vbLf & "msgbox: acction annulez",
                "msgbox: aucune playliste trouvez",
                "uploads: Rythme urbain - Rap")
            Assert.Equal(before, File.ReadAllBytes(seed))
            ' The declined deletion must leave the account's "Rythme urbain - Rap" entry in place.
            Assert.True(File.Exists("/tmp/stubserver/data/Utilisateur/testeur/musique/Rythme urbain - Rap/url.txt"))
        End Using
    End Sub

    Public Shared Sub MusicRules()
        Dim f = OpenFromMain("MusiqueStreamingToolStripMenuItem1", "Form25")
        Click(f, "MisEnLigneToolStripMenuItem")
        WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(x) x.Name = "Form30"), "no Form30")
        Dim pub = Application.OpenForms.Cast(Of Form).First(Function(x) x.Name = "Form30")
        Choose(CType(Ctl(pub, "OpenFileDialog1"), CommonDialog), Home("Chanson d'essai.mp3"))
        Click(pub, "Button1")
        ' The same three answers as in MusicPublish; this time the taken-name message appears
        ' among them.
        Answer()
        Answer(DialogResult.Yes)
        Answer()
        OnUi(pub, Sub() pub.Close())
        ' Nothing is selected in ListBox8 yet, so this click only raises the "merci de
        ' selectionnez" message.
        Click(f, "SupprimerToolStripMenuItem")
        Answer()
        Pick(f, "ListBox8", "Rythme urbain - Rap")
        Click(f, "SupprimerToolStripMenuItem")
        ' Answering No to the delete question leads to the "acction annulez" message answered
        ' next.
        Answer(DialogResult.No)
        Answer()
        Pick(f, "ListBox1", "Chanson d'essai")
        ' No playlist folder is created in this test, unlike the streaming test, so PictureBox8
        ' reports that no playlist was found.
        ClickBox(f, "PictureBox8")
        Answer()
        ' The list must still hold only "Rythme urbain - Rap" after the refused upload and the
        ' declined deletion.
        Log("uploads: " & OnUi(Of String)(f, Function() String.Join(",", CType(Ctl(f, "ListBox8"), ListBox).Items.Cast(Of Object)())))
    End Sub
End Class
