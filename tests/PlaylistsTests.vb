' 003, "lecteur média.exe": the playlist player (Form12, opened by "lancer playlist") and the
' playlist store (playliststore), as a user reaches them from the player's start.
Public Class PlaylistsTests

    ''' <summary>
    ''' This is the server's data as it lies on disk. Tests and scenarios read and change the server
    ''' side directly through this path, around the program's own calls.
    ''' </summary>
    Const Server = "/tmp/stubserver/data/"

    ' A player holding the playlists "Ma liste" (un.mp3, deux.mp3) and "Autre" (empty); logged in
    ' to the account testeur when asked (the files a login leaves, as Form3.co7 writes them;
    ' passtemps.txt is the server's pass.txt, which Form1 compares).
    Private Shared Function WithPlaylist(Optional account As Boolean = False) As Machine
        ' "Autre" is made as an empty folder. Each song in "Ma liste" is a file holding "son", so
        ' only its name matters to the player.
        Dim m = If(account, LoggedIn(), NewPlayer())
        Directory.CreateDirectory(Path.Combine(m.PlayerData, "playlist", "Autre"))
        For Each song In {"un.mp3", "deux.mp3"}
            m.Put(Path.Combine("programme", "lecteur média", "playlist", "Ma liste", song), "son")
        Next
        Return m
    End Function

    ' A name for what a test creates on the server, unique to the machine (its HOME), so that the
    ' test and its scenario (another process) agree on it.
    Private Shared Function Unique(Optional home As String = Nothing) As String
        ' For example, a HOME ending in "abc123456" gives "essai 123456": the file name is cut to
        ' characters 4 to 9. HOME's last part must therefore be at least nine characters long, or
        ' Substring throws.
        Return "essai " & Path.GetFileName(If(home, Environment.GetEnvironmentVariable("HOME"))).Substring(3, 6)
    End Function

    ' In a scenario: Form12 opened from the main window's menu.
    Private Shared Function PlaylistWindow() As Form
        ' This waits for the open main window as Player.MainWindow finds it, then clicks the menu
        ' item on its UI thread.
        Dim main = MainWindow()
        OnUi(main, Sub() Ctl(main, "LançerPlaylistToolStripMenuItem").PerformClick())
        Return WaitForm("Form12")
    End Function

    Private Shared Sub Menu(f As Form, item As String)
        OnUi(f, Sub() Ctl(f, item).PerformClick())
    End Sub

    ' Picks an item; what the choice opens (a message, a dialog) may then be answered.
    Private Shared Sub SetItem(f As Form, box As String, item As String)
        ' The assignment is only queued with BeginInvoke, so OnUi returns before the selection's
        ' handlers run. A modal box they open then blocks the UI thread but not the scenario,
        ' which can answer it.
        OnUi(f, Sub() f.BeginInvoke(New Action(Sub() Ctl(f, box).SelectedItem = item)))
    End Sub

    ' Clicks a picture (no PerformClick on a PictureBox).
    Private Shared Sub Press(f As Form, picture As String)
        ' OnClick is protected on Control, so it is fetched by reflection with the NonPublic and
        ' Instance flags.
        Dim onClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' The call is posted, not awaited, so a message box raised by the click does not block the
        ' scenario.
        f.BeginInvoke(New Action(Sub() onClick.Invoke(Ctl(f, picture), {EventArgs.Empty})))
    End Sub

    Private Shared Function State(f As Form) As String
        ' This returns the title, the selected song and the renderer's play state, e.g. "playlist:
        ' un | un.mp3 | wmppsPlaying"; the expected texts in the tests follow this layout.
        Return OnUi(Of String)(f, Function() f.Text & " | " & CStr(Ctl(f, "ListBox1").SelectedItem) & " | " & Ctl(f, "AxWindowsMediaPlayer1").playState.ToString())
    End Function

    Private Shared Function Lists(s As Form, ParamArray boxes As String()) As String
        ' Items within a box are joined with ",", and boxes with " | ". For example, boxes holding
        ' a, b and c give "a,b | c", and an empty box gives an empty segment.
        Return OnUi(Of String)(s, Function() String.Join(" | ", boxes.Select(Function(b) String.Join(",", CType(Ctl(s, b), ListBox).Items.Cast(Of Object)))))
    End Function

    ' The store's "vos playlist" tab, sorted (folders come in no set order).
    Private Shared Function Local(s As Form) As String
        ' The list is split back on commas, sorted and joined again. "Ma liste,Autre" becomes
        ' "Autre,Ma liste".
        Return String.Join(",", Lists(s, "ListBox7").Split(","c).OrderBy(Function(x) x))
    End Function

    Private Shared Function Files(folder As String) As String
        ' A missing folder gives "none", which differs from the empty string an empty folder
        ' gives. Names are sorted so that results do not depend on directory order.
        Return If(Directory.Exists(folder), String.Join(",", Directory.GetFiles(folder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x)), "none")
    End Function

    ' In a scenario: the store opened from Form12 once its lists are filled.
    Private Shared Function OpenStore(Optional online As Boolean = False) As Form
        Dim f = PlaylistWindow()
        Click(f, "PlaylistStoreToolStripMenuItem")
        Dim s = WaitForm("playliststore")
        ' This waits up to 60 s for ListBox6, the last of the six category lists, to hold items.
        ' Online, it also waits for ListBox8, the account's playlists, so the lists are read only
        ' after the store has filled them.
        WaitFor(Function() OnUi(Of Boolean)(s, Function() Ctl(s, "ListBox6").Items.Count > 0 AndAlso (Not online OrElse Ctl(s, "ListBox8").Items.Count > 0)), "no store list", 60)
        Return s
    End Function

    ' Opens a playlist through ouvrirplaylist.
    Private Shared Sub OpenPlaylist(f As Form, name As String)
        Click(f, "OuvrirUnePlaylistToolStripMenuItem")
        Dim o = WaitForm("ouvrirplaylist")
        ' Choosing the playlist in ComboBox1 is what opens it, so no button is pressed. The dialog
        ' is expected to hide by itself afterwards.
        SetItem(o, "ComboBox1", name)
        WaitFor(Function() Not o.Visible, "ouvrirplaylist stays open")
    End Sub

    <Fact>
    Public Sub Opening_a_playlist_plays_its_songs_and_the_controls_drive_them()
        Using m = WithPlaylist()
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.OpenAndPlay")
            ' Opening "Ma liste" starts playing deux.mp3, and the title carries the playlist's
            ' current song.
            Assert.Contains("open: playlist: deux | deux.mp3 | wmppsPlaying", log)
            ' historique.txt mirrors the main window's history list, the song played added once.
            Assert.Contains("history: deux.mp3 True", log)
            Assert.Contains("next: playlist: un | un.mp3 | wmppsPlaying", log)
            Assert.Contains("pause: playlist: un | un.mp3 | wmppsPaused", log)
            Assert.Contains("play: playlist: un | un.mp3 | wmppsPlaying", log)
            ' This menu item jumps to 1800 s, that is 30 minutes, as the renderer's current
            ' position reports it.
            Assert.Contains("aller: 1800", log)
            Assert.Contains("vitesse: playlist: un | un.mp3 | wmppsScanForward", log)
            ' Once stopped, the title loses the song name, but the selection stays on un.mp3.
            Assert.Contains("stop: playlist | un.mp3 | wmppsStopped", log)
            ' Quitting hides Form12, and the scenario waited for Form1 to be visible again.
            Assert.Contains("quit: False", log)
        End Using
    End Sub

    Public Shared Sub OpenAndPlay()
        Dim f = PlaylistWindow()
        OpenPlaylist(f, "Ma liste")
        Log("open: " & State(f))
        ' Form1 is found by name among the open forms, so it must be open at this point.
        Dim main = Application.OpenForms("Form1")
        Dim history = File.ReadAllLines(Path.Combine(Application.StartupPath, "lecteur média", "historique.txt"))
        ' Only lines containing ".mp3 : " count, and each keeps its first word; a line "deux.mp3 :
        ' …" gives "deux.mp3". The whole file must also equal Form1's ListBox1, item by item in
        ' order.
        Log("history: " & String.Join(",", history.Where(Function(x) x.Contains(".mp3 : ")).Select(Function(x) x.Split(" "c)(0))) & " " & OnUi(Of Boolean)(main, Function() history.SequenceEqual(CType(Ctl(main, "ListBox1"), ListBox).Items.Cast(Of Object).Select(Function(x) x.ToString()))))
        ' PictureBox8 moves to the next song, from deux.mp3 to un.mp3.
        Press(f, "PictureBox8")
        Log("next: " & State(f))
        Menu(f, "PauseToolStripMenuItem")
        Log("pause: " & State(f))
        Menu(f, "PlayToolStripMenuItem")
        Log("play: " & State(f))
        Menu(f, "MinutesToolStripMenuItem2")
        Log("aller: " & OnUi(Of Double)(f, Function() Ctl(f, "AxWindowsMediaPlayer1").Ctlcontrols.currentPosition))
        Menu(f, "AvanceRapideToolStripMenuItem")
        Log("vitesse: " & State(f))
        Menu(f, "StopToolStripMenuItem")
        Log("stop: " & State(f))
        Menu(f, "QuitterLaPlaylistToolStripMenuItem")
        ' Quitting must bring the main window back before Form12's visibility is logged.
        WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(x) x.Name = "Form1" AndAlso x.Visible), "no main window back")
        Log("quit: " & f.Visible)
    End Sub

    ' What the playlist player refuses, and how it goes on when the renderer reports a song over
    ' (stopped): the next song, then after the last one it stops and starts again from the first.
    <Fact>
    Public Sub The_playlist_player_goes_on_at_the_end_of_a_song_and_refuses_without_a_playlist()
        Using m = WithPlaylist()
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.PlayerRules")
            Assert.Contains("msgbox: merci d'ouvrir une playlist", log)
            Assert.Contains("msgbox: aucune musique trouvez dans: Autre", log)
            ' Stopping the renderer makes the player treat the song as over. After deux.mp3 it
            ' goes on to un.mp3 and plays it.
            Assert.Contains("ended: playlist: un | un.mp3 | wmppsPlaying", log)
            ' At the end of the last song it stops instead, and the title drops the song name.
            Assert.Contains("last ended: playlist | un.mp3 | wmppsStopped", log)
            ' Play then starts again from the first song, deux.mp3.
            Assert.Contains("again: playlist: deux | deux.mp3 | wmppsPlaying", log)
        End Using
    End Sub

    Public Shared Sub PlayerRules()
        Dim f = PlaylistWindow()
        ' With no playlist open, play is refused with a message box.
        Press(f, "PictureBox4")
        Answer()
        Click(f, "OuvrirUnePlaylistToolStripMenuItem")
        Dim o = WaitForm("ouvrirplaylist")
        ' The empty "Autre" is refused, and ouvrirplaylist is then closed by the scenario itself
        ' before it is opened again.
        SetItem(o, "ComboBox1", "Autre")
        Answer()
        OnUi(o, Sub() o.Close())
        AfterModal(o)
        OpenPlaylist(f, "Ma liste")
        ' Each call stops the renderer on Form12's UI thread, the same as a song reaching its end.
        ' The 1.5 s sleeps give the player time to react before its state is read.
        Dim ended = Sub() OnUi(f, Sub() Ctl(f, "AxWindowsMediaPlayer1").Ctlcontrols.stop())
        ended()
        Threading.Thread.Sleep(1500)
        Log("ended: " & State(f))
        ended()
        Threading.Thread.Sleep(1500)
        Log("last ended: " & State(f))
        Press(f, "PictureBox4")
        Log("again: " & State(f))
    End Sub

    <Fact>
    Public Sub Creating_a_playlist_makes_its_folder_once()
        Using m = WithPlaylist()
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.Create")
            Assert.Contains("msgbox: la playlist: Nouvelle a bien êtê créer", log)
            Assert.Contains("msgbox: la playlist: Nouvelle existe déjà", log)
            ' The folder exists once, even though creation was asked for twice.
            Assert.True(Directory.Exists(Path.Combine(m.PlayerData, "playlist", "Nouvelle")))
        End Using
    End Sub

    Public Shared Sub Create()
        Dim f = PlaylistWindow()
        ' The first pass creates "Nouvelle". The second hits the "existe déjà" message for the
        ' same name.
        For i = 1 To 2
            Click(f, "CréerUnePlaylistToolStripMenuItem")
            Dim a = WaitForm("addplaylist")
            OnUi(a, Sub() Ctl(a, "TextBox1").Text = "Nouvelle")
            Click(a, "Button1")
            Answer()
            ' The dialog may still be open after its message, so it is closed only when it is
            ' still visible.
            If a.Visible Then OnUi(a, Sub() a.Close())
            AfterModal(a)
        Next
    End Sub

    ' Form183: import a song, delete one, rename the playlist.
    <Fact>
    Public Sub Managing_a_playlist_imports_deletes_and_renames()
        Using m = WithPlaylist()
            ' The file to import is put on the Desktop, where the scenario's file dialog points.
            m.Put("Desktop/trois.mp3", "son")
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.Manage")
            Assert.Contains("songs: deux.mp3,un.mp3", log)
            Assert.Contains("msgbox: le fichier: trois.mp3 a bien êtê importer", log)
            Assert.Contains("msgbox: le fichier: un.mp3 a bien êtê supprimer", log)
            Assert.Contains("msgbox: la playlist: Ma liste a bien êtê renommez en Renommée", log)
            ' The renamed folder holds deux.mp3 and the imported trois.mp3. un.mp3 is gone, and
            ' the old name's folder is removed.
            Assert.Equal("deux.mp3,trois.mp3", Files(Path.Combine(m.PlayerData, "playlist", "Renommée")))
            Assert.False(Directory.Exists(Path.Combine(m.PlayerData, "playlist", "Ma liste")))
        End Using
    End Sub

    Public Shared Sub Manage()
        Dim f = PlaylistWindow()
        Click(f, "ModifierUnePlaylistToolStripMenuItem")
        Dim e = WaitForm("Form183")
        SetItem(e, "ComboBox1", "Ma liste")
        Log("songs: " & Lists(e, "ListBox1"))
        Click(e, "Button1")
        ' The form's OpenFileDialog is given the Desktop file, and the following Answer closes the
        ' "importer" message.
        Choose(CType(Ctl(e, "OpenFileDialog1"), CommonDialog), Path.Combine(Environment.GetEnvironmentVariable("HOME"), "Desktop", "trois.mp3"))
        Answer()
        SetItem(e, "ListBox1", "un.mp3")
        Click(e, "Button2")
        ' Yes confirms the deletion, and the next Answer closes the "supprimer" message.
        Answer(DialogResult.Yes)
        Answer()
        ' Renaming reuses the addplaylist dialog, with the new name typed into its TextBox1.
        Click(e, "Button4")
        Dim a = WaitForm("addplaylist")
        OnUi(a, Sub() Ctl(a, "TextBox1").Text = "Renommée")
        Click(a, "Button1")
        Answer()
    End Sub

    ' Form184 copies the song selected in the open playlist into another playlist.
    <Fact>
    Public Sub The_selected_song_is_added_to_another_playlist()
        Using m = WithPlaylist()
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.AddSong")
            Assert.Contains("msgbox: la musique: deux.mp3 a bien êtê importer a la playlist: Autre", log)
            ' Only the song selected once "Ma liste" was opened, deux.mp3, is copied into "Autre".
            Assert.Equal("deux.mp3", Files(Path.Combine(m.PlayerData, "playlist", "Autre")))
        End Using
    End Sub

    Public Shared Sub AddSong()
        Dim f = PlaylistWindow()
        OpenPlaylist(f, "Ma liste")
        Click(f, "AjouterLaMusiqueSelectionnezAUnePlaylistToolStripMenuItem")
        ' Choosing the target playlist in Form184's ComboBox1 performs the copy at once.
        SetItem(WaitForm("Form184"), "ComboBox1", "Autre")
        Answer()
    End Sub

    <Fact>
    Public Sub Deleting_a_playlist_removes_its_folder()
        Using m = WithPlaylist()
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.Delete")
            Assert.Contains("msgbox: la playlist: Ma liste a bien êtê supprimer", log)
            Assert.False(Directory.Exists(Path.Combine(m.PlayerData, "playlist", "Ma liste")))
        End Using
    End Sub

    Public Shared Sub Delete()
        Dim f = PlaylistWindow()
        Click(f, "SupprimerUnePlaylistToolStripMenuItem")
        Dim d = WaitForm("supprimerplaylist")
        SetItem(d, "ComboBox1", "Ma liste")
        ' Yes confirms the deletion, and the next Answer closes the "supprimer" message.
        Answer(DialogResult.Yes)
        Answer()
    End Sub

    ' Without an account the archive goes to the folder the user picks.
    <Fact>
    Public Sub Exporting_a_playlist_zips_it_into_a_folder()
        Using m = WithPlaylist()
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.ExportToFolder")
            Assert.Contains("msgbox: l'exportation de la playlist: Ma liste est terminer", log)
            ' The archive's name ends in " - exportation playlist - Ma liste.zip", and Single
            ' requires exactly one such file on the Desktop.
            Dim zip = Directory.GetFiles(m.Desktop, "* - exportation playlist - Ma liste.zip").Single()
            Using z = IO.Compression.ZipFile.OpenRead(zip)
                ' The archive holds both songs plus nom.txt, and the playlist's own folder is left
                ' as it was.
                Assert.Equal("deux.mp3,nom.txt,un.mp3", String.Join(",", z.Entries.Select(Function(x) x.FullName).OrderBy(Function(x) x)))
            End Using
            Assert.Equal("deux.mp3,un.mp3", Files(Path.Combine(m.PlayerData, "playlist", "Ma liste")))
        End Using
    End Sub

    Public Shared Sub ExportToFolder()
        Dim f = PlaylistWindow()
        Click(f, "ExporterUnePlaylistToolStripMenuItem")
        Dim x = WaitForm("exportplaylist")
        Dim dialog = CType(Ctl(x, "FolderBrowserDialog1"), FolderBrowserDialog)
        ' The path is set before the selection opens the dialog, so accepting it sends the archive
        ' to the Desktop.
        OnUi(x, Sub() dialog.SelectedPath = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "Desktop"))
        SetItem(x, "ComboBox1", "Ma liste")
        Choose(dialog)
        Answer()
    End Sub

    ' Logged in, the user may send the archive to the account's Drive instead.
    <Fact>
    Public Sub Exporting_a_playlist_to_the_drive_uploads_it()
        Using m = WithPlaylist(account:=True)
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.ExportToDrive")
            Assert.Contains("msgbox: voulez vous l'exporter sur votre drive ?", log)
            Assert.Contains("msgbox: l'exportation de la playlist: Ma liste est terminer", log)
            ' "Dirve" is the account's upload folder on the server, spelled as the program uses
            ' it.
            Dim sent = Directory.GetFiles(Server & "Utilisateur/testeur/Dirve", "* - exportation playlist - Ma liste.zip")
            Assert.NotEmpty(sent)
            For Each file In sent
                ' The uploaded archives are removed so that files do not pile up on the server
                ' across runs.
                IO.File.Delete(file)
            Next
            ' No zip may stay in the player's data once the upload has been made.
            Assert.Empty(Directory.GetFiles(m.PlayerData, "*.zip"))
        End Using
    End Sub

    ' A Drive that refuses the archive: the user is told, the staging copy goes and the form closes.
    <Fact>
    Public Sub A_refused_drive_upload_is_told_and_lets_the_form_close()
        ' Moving the account's Dirve folder away makes the upload fail. The Finally block moves it
        ' back even when an assertion fails, since other tests upload into it.
        Directory.Move(Server & "Utilisateur/testeur/Dirve", Server & "Dirve ailleurs")
        Try
            Using m = WithPlaylist(account:=True)
                Dim log = m.Run("lecteur média.exe", "PlaylistsTests.ExportToDrive")
                Assert.Contains("msgbox: l'envoi sur votre drive de la playlist: Ma liste a échoué", log)
                ' After the failure message, the export form still closes.
                Assert.Contains("export closed: True", log)
                Assert.Empty(Directory.GetFiles(m.PlayerData, "*.zip"))
            End Using
        Finally
            Directory.Move(Server & "Dirve ailleurs", Server & "Utilisateur/testeur/Dirve")
        End Try
    End Sub

    Public Shared Sub ExportToDrive()
        Dim f = PlaylistWindow()
        Click(f, "ExporterUnePlaylistToolStripMenuItem")
        Dim x = WaitForm("exportplaylist")
        SetItem(x, "ComboBox1", "Ma liste")
        ' Yes picks the Drive, and the next Answer closes the result message, whether success or
        ' failure.
        Answer(DialogResult.Yes)
        Answer()
        ' The export form must leave Application.OpenForms, so it has to be closed, not just
        ' hidden.
        WaitFor(Function() OnUi(Of Boolean)(f, Function() Not Application.OpenForms.Cast(Of Form).Contains(x)), "export still open")
        Log("export closed: True")
    End Sub

    ' The store as a user without an account sees it: the six categories and the local
    ' playlists, no "vos playlist en ligne" tab (TabPage9); the parental control's store switch
    ' hides its menu item.
    <Fact>
    Public Sub The_store_lists_the_six_categories_unless_parental_control_hides_it()
        Using m = WithPlaylist()
            ' option.txt gets seven lines. A "1" on the fifth line removes the store's menu item,
            ' and all zeros below leave it shown.
            m.Put("programme/lecteur média/Contrôle parental/option.txt", "0", "0", "0", "0", "1", "0", "0")
            Assert.Contains("store item: False", m.Run("lecteur média.exe", "PlaylistsTests.StoreItem"))
            m.Put("programme/lecteur média/Contrôle parental/option.txt", "0", "0", "0", "0", "0", "0", "0")
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.Store")
            ' ListBox1 to ListBox6 hold one category each, in this order, followed by the local
            ' playlists in sorted order.
            Assert.Contains("store: Sélection autre | Sélection classique | Sélection jazz | Sélection rap | Sélection youtube | Sélection libre de droit | Autre,Ma liste", log)
            ' The vbLf right after "vos playlist" rules out a third tab on that line.
            Assert.Contains("tabs: playlist en ligne,vos playlist" & vbLf, log)
        End Using
    End Sub

    Public Shared Sub StoreItem()
        Dim f = PlaylistWindow()
        ' Available is read rather than Visible, because a ToolStripItem's Visible is False
        ' whenever its menu is not shown, while Available tells whether the item is meant to be
        ' shown.
        Log("store item: " & OnUi(Of Boolean)(f, Function() Ctl(f, "PlaylistStoreToolStripMenuItem").Available))
    End Sub

    Public Shared Sub Store()
        Dim s = OpenStore()
        Log("store: " & Lists(s, "ListBox1", "ListBox2", "ListBox3", "ListBox4", "ListBox5", "ListBox6") & " | " & Local(s))
        Log("tabs: " & OnUi(Of String)(s, Function() String.Join(",", CType(Ctl(s, "TabControl2"), TabControl).TabPages.Cast(Of TabPage).Select(Function(t) t.Text))))
    End Sub

    ' Without a selection the store's items ask for one; without an account it does not publish.
    <Fact>
    Public Sub The_store_asks_for_a_selection_and_an_account()
        Using m = WithPlaylist()
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.StoreRefusals")
            ' The log is split into lines so that exact lines are counted: the first three clicks
            ' give this text, and the spelling "selectionez" must appear on its own line too.
            Assert.Equal(3, log.Split(ChrW(10)).Count(Function(l) l = "msgbox: merci de selectionnez une playlist"))
            Assert.Contains("msgbox: merci de selectionez une playlist", log)
            Assert.Contains("msgbox: vous devez être connecter a un compte lecteur média", log)
            ' No refused action may add or remove a playlist folder.
            Assert.Equal("Autre,Ma liste", String.Join(",", Directory.GetDirectories(Path.Combine(m.PlayerData, "playlist")).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x)))
        End Using
    End Sub

    Public Shared Sub StoreRefusals()
        Dim s = OpenStore()
        ' Each item is clicked with nothing selected, and each raises one message box, which is
        ' answered before the next click.
        For Each item In {"TéléchargeLaPlaylistSelectionnezToolStripMenuItem", "ToolStripMenuItem6", "ToolStripMenuItem9", "SignalezLaPlaylistSelectionnezToolStripMenuItem2", "Button1"}
            Click(s, item)
            Answer()
        Next
    End Sub

    ' A store playlist is downloaded and unzipped into playlist\, once.
    <Fact>
    Public Sub Downloading_a_store_playlist_unzips_it_among_the_playlists()
        Using m = WithPlaylist()
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.Download")
            Assert.Contains("msgbox: la playlist: Sélection rap a bien êtê télécharger", log)
            Assert.Contains("local: Autre,Ma liste,Sélection rap", log)
            Assert.Contains("msgbox: la playlist: Sélection rap exsite déjà", log)
            ' The downloaded playlist is unzipped into its own folder, and no loose file, such as
            ' the archive, stays in playlist.
            Assert.Equal("morceau 1.mp3,morceau 2.mp3", Files(Path.Combine(m.PlayerData, "playlist", "Sélection rap")))
            Assert.Empty(Directory.GetFiles(Path.Combine(m.PlayerData, "playlist")))
        End Using
    End Sub

    Public Shared Sub Download()
        Dim s = OpenStore()
        ' ListBox4 is the rap category, following the order checked in the store test.
        SetItem(s, "ListBox4", "Sélection rap")
        For i = 1 To 2
            ' The first pass downloads the playlist, and the second is refused because the folder
            ' already exists.
            Click(s, "ToolStripMenuItem5")
            Answer()
        Next
        Log("local: " & Local(s))
    End Sub

    <Fact>
    Public Sub Information_on_a_store_playlist_shows_its_text_and_songs()
        Using m = WithPlaylist()
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.Information")
            Assert.Contains("info: information de: Sélection jazz | playlist d'essai de la catégorie jazz, publiée par testeur | morceau 1.mp3,morceau 2.mp3", log)
        End Using
    End Sub

    Public Shared Sub Information()
        Dim s = OpenStore()
        SetItem(s, "ListBox3", "Sélection jazz")
        Click(s, "ToolStripMenuItem4")
        Dim i = WaitForm("informationplaylist")
        ' The song list is filled after the form opens, so the scenario waits for it before
        ' reading the label and the list.
        WaitFor(Function() OnUi(Of Integer)(i, Function() Ctl(i, "ListBox1").Items.Count) > 0, "no information")
        Log("info: " & OnUi(Of String)(i, Function() i.Text & " | " & Ctl(i, "Label1").Text.Trim()) & " | " & Lists(i, "ListBox1"))
    End Sub

    ' The report goes by mail to the staff (kept by the stand-in); an empty one is refused.
    <Fact>
    Public Sub Reporting_a_store_playlist_mails_the_staff()
        Using m = WithPlaylist()
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.Report")
            Assert.Contains("msgbox: merci d'expliquez le signalement", log)
            Assert.Contains("msgbox: Le signalement a êtê transmis au staff", log)
            ' Mails() with no date keeps every mail the server has stored. The report is found by
            ' the unique text the scenario typed, and Single requires exactly one such mail.
            Dim mail = Mails().Single(Function(x) x.Contains(Unique(m.Home)))
            ' The mail must carry the staff address, the playlist's name and its category.
            Assert.Contains("contact@player.example", mail)
            Assert.Contains("La playlist: Sélection youtube", mail)
            Assert.Contains("catégorie: youtube", mail)
        End Using
    End Sub

    Public Shared Sub Report()
        Dim s = OpenStore()
        SetItem(s, "ListBox5", "Sélection youtube")
        Click(s, "SignalezLaPlaylistSelectionnezToolStripMenuItem4")
        Dim r = WaitForm("signalezplaylist")
        Click(r, "GunaAdvenceButton1")
        Answer()
        ' Unique with no argument reads the scenario's own HOME, which matches m.Home, so the test
        ' can find this mail.
        OnUi(r, Sub() Ctl(r, "TextBox1").Text = "contenu choquant " & Unique)
        Click(r, "GunaAdvenceButton1")
        Answer()
    End Sub

    ' "actualiser" lists again what the server holds now.
    <Fact>
    Public Sub Refreshing_the_store_shows_a_new_playlist()
        Using m = WithPlaylist()
            ' This is the folder the scenario makes on the server. The Finally block removes it
            ' even if the test fails.
            Dim added = Server & "playlist/classique/" & Unique(m.Home)
            Try
                Dim log = m.Run("lecteur média.exe", "PlaylistsTests.Refresh")
                ' The vbLf shows that "Sélection classique" was the list's only item before the
                ' refresh.
                Assert.Contains("before: Sélection classique" & vbLf, log)
                Assert.Contains(Unique(m.Home), log.Split(ChrW(10)).Single(Function(l) l.StartsWith("after: ")))
            Finally
                Directory.Delete(added)
            End Try
        End Using
    End Sub

    Public Shared Sub Refresh()
        Dim s = OpenStore()
        Log("before: " & Lists(s, "ListBox2"))
        ' The new playlist is created on the server's disk while the store is already open, so
        ' only "actualiser" can show it.
        Directory.CreateDirectory(Server & "playlist/classique/" & Unique)
        Click(s, "ActualiserToolStripMenuItem1")
        ' The wait is for exactly two items: the original one plus the new folder.
        WaitFor(Function() OnUi(Of Integer)(s, Function() Ctl(s, "ListBox2").Items.Count) = 2, "not refreshed")
        Log("after: " & Lists(s, "ListBox2"))
    End Sub

    ' Logged in: the tab of the account's online playlists, and their information (Form194).
    <Fact>
    Public Sub Logged_in_the_store_lists_my_online_playlists_and_their_information()
        Using m = WithPlaylist(account:=True)
            Dim log = m.Run("lecteur média.exe", "PlaylistsTests.Online")
            ' Logged in, the store's title carries the account name.
            Assert.Contains("title: playliste store - testeur", log)
            ' Entries in ListBox8 read "name - catégorie - category".
            Assert.Contains("Ma playlist - catégorie - rap", log.Split(ChrW(10)).Single(Function(l) l.StartsWith("mine: ")))
            Assert.Contains("info: information de: Ma playlist - catégorie - rap | ma playlist rap d'essai", log)
        End Using
    End Sub

    Public Shared Sub Online()
        Dim s = OpenStore(online:=True)
        Log("title: " & OnUi(Of String)(s, Function() s.Text))
        Log("mine: " & Lists(s, "ListBox8"))
        SetItem(s, "ListBox8", "Ma playlist - catégorie - rap")
        Click(s, "ImformationDeLaPlaylistSelectionnezToolStripMenuItem")
        Dim i = WaitForm("Form194")
        ' The description reaches Label1 after Form194 opens, so the scenario waits until it
        ' contains "essai".
        WaitFor(Function() OnUi(Of String)(i, Function() Ctl(i, "Label1").Text).Contains("essai"), "no information")
        Log("info: " & OnUi(Of String)(i, Function() i.Text & " | " & Ctl(i, "Label1").Text))
    End Sub

    ' A published playlist of the account (as Form191/Form193 leave it on the server) is deleted
    ' from the store: the store entry and the account's folder.
    <Fact>
    Public Sub Logged_in_deleting_my_playlist_removes_it_from_the_store()
        Using m = WithPlaylist(account:=True)
            ' The local Unique hides the function of the same name, so the function is called
            ' fully qualified.
            Dim Unique = PlaylistsTests.Unique(m.Home)
            Dim entry = Server & "playlist/jazz/" & Unique & "/"
            Dim mine = Server & "Utilisateur/testeur/playlist/" & Unique & " - catégorie - jazz/"
            Dim url = "ftp://ftpuser@127.0.0.1:21//playlist/jazz/" & Unique & "/"
            ' This builds the published state on the server: a store entry holding info.txt,
            ' musique.txt and the archive, and an account folder whose info files point at those
            ' entries.
            Directory.CreateDirectory(entry)
            Directory.CreateDirectory(mine)
            For Each f In {"info.txt", "musique.txt", Unique & ".zip"}
                File.WriteAllText(entry & f, "x")
            Next
            File.WriteAllText(mine & "info2.txt", "à supprimer")
            File.WriteAllText(mine & "cheminplaylist.txt", url)
            File.WriteAllText(mine & "info3.txt", url & "info.txt")
            File.WriteAllText(mine & "info4.txt", url & "musique.txt")
            File.WriteAllText(mine & "info5.txt", url & Unique & ".zip")
            Try
                Dim log = m.Run("lecteur média.exe", "PlaylistsTests.DeleteOnline")
                Assert.Contains("msgbox: la playlist: " & Unique & " - catégorie - jazz a bien êtê supprimer", log)
                ' The account's other playlist stays listed.
                Assert.Contains("Ma playlist - catégorie - rap", log.Split(ChrW(10)).Single(Function(l) l.StartsWith("mine: ")))
                Assert.False(Directory.Exists(entry))
                Assert.False(Directory.Exists(mine))
            Finally
                ' This cleans up if the deletion left either folder behind.
                If Directory.Exists(entry) Then Directory.Delete(entry, True)
                If Directory.Exists(mine) Then Directory.Delete(mine, True)
            End Try
        End Using
    End Sub

    Public Shared Sub DeleteOnline()
        Dim s = OpenStore(online:=True)
        SetItem(s, "ListBox8", Unique & " - catégorie - jazz")
        Click(s, "SupprimerLaPlaylisteSelectionnezDuStoreToolStripMenuItem")
        Answer(DialogResult.Yes)
        Answer()
        ' Removal shows in ListBox8 only after the server side is done, so the scenario waits for
        ' it.
        WaitFor(Function() Not Lists(s, "ListBox8").Contains(Unique), "still listed")
        Log("mine: " & Lists(s, "ListBox8"))
    End Sub

    ' Publishing: Form192 (pick a local playlist) -> Form191 (category, description) -> Form193
    ' (zip and upload); the store entry and the account's folder are made on the server.
    <Fact>
    Public Sub Logged_in_publishing_a_playlist_puts_it_in_the_store()
        Using m = WithPlaylist(account:=True)
            Dim Unique = PlaylistsTests.Unique(m.Home)
            Dim entry = Server & "playlist/classique/" & Unique & "/"
            Dim mine = Server & "Utilisateur/testeur/playlist/" & Unique & " - catégorie - classique/"
            ' "Ma liste" is renamed to the machine's unique name, so that the playlist published
            ' on the shared server cannot collide with another's.
            Directory.Move(Path.Combine(m.PlayerData, "playlist", "Ma liste"), Path.Combine(m.PlayerData, "playlist", Unique))
            Try
                Dim log = m.Run("lecteur média.exe", "PlaylistsTests.Publish")
                Assert.Contains("msgbox: la playlist: " & Unique & " a bien êtê mis en ligne", log)
                Assert.Contains("mine: " & Unique & " - catégorie - classique", log)
                ' The store entry holds the archive named after the playlist, info.txt with the
                ' typed description, and musique.txt with one song name per line.
                Assert.Equal(Unique & ".zip,info.txt,musique.txt", Files(entry))
                Assert.Equal("ma sélection " & Unique, File.ReadAllText(entry & "info.txt"))
                Assert.Equal("deux.mp3,un.mp3", String.Join(",", File.ReadAllLines(entry & "musique.txt")))
                Assert.Equal("cheminplaylist.txt,info2.txt,info3.txt,info4.txt,info5.txt", Files(mine))
                ' info5.txt records where the uploaded archive lies in the store entry.
                Assert.Equal("ftp://ftpuser@127.0.0.1:21//playlist/classique/" & Unique & "/" & Unique & ".zip", File.ReadAllText(mine & "info5.txt"))
                ' No loose archive may stay among the local playlists.
                Assert.Empty(Directory.GetFiles(Path.Combine(m.PlayerData, "playlist")))
            Finally
                If Directory.Exists(entry) Then Directory.Delete(entry, True)
                If Directory.Exists(mine) Then Directory.Delete(mine, True)
            End Try
        End Using
    End Sub

    Public Shared Sub Publish()
        Dim s = OpenStore(online:=True)
        Click(s, "Button1")
        Dim p = WaitForm("Form192")
        ' Choosing the playlist in Form192 is what opens Form191.
        SetItem(p, "ComboBox1", Unique)
        Dim c = WaitForm("Form191")
        SetItem(c, "ComboBox1", "classique")
        OnUi(c, Sub() Ctl(c, "TextBox1").Text = "ma sélection " & Unique)
        Click(c, "Button1")
        Answer()
        ' Both steps must be gone from view before the account's list is checked for the new
        ' entry.
        WaitFor(Function() Not Application.OpenForms.Cast(Of Form).Any(Function(x) (x Is p OrElse x Is c) AndAlso x.Visible), "Form191 or Form192 stays open")
        WaitFor(Function() OnUi(Of Boolean)(s, Function() Lists(s, "ListBox8").Contains(Unique)), "not listed")
        Log("mine: " & Lists(s, "ListBox8"))
    End Sub
End Class
