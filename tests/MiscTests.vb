Imports System.IO.Compression
Imports System.Reflection

' 003, the player: the YouTube downloader, the e-books, casting, the dev test window and the exit
' screen, each run from the player's start.
Public Class MiscTests
    ''' <summary>
    ''' The downloaded file is compared byte for byte with the file at Seed, so Video must name that
    ''' same file, with %20 standing for the space in Seed's name.
    ''' </summary>
    Private Const Video = "http://downloads.example/videos/clip%20youtube.mp4"
    Private Const Seed = "/tmp/stubserver/data/videos/clip youtube.mp4"

    ' In a scenario: the form of that name once it exists, visible or not (its Load may be running,
    ' a dialog opened from it too).
    Private Shared Function Created(name As String) As Form
        ' f is assigned inside the polled lambda, so the form found on the last poll is the one
        ' returned once WaitFor stops.
        Dim f As Form = Nothing
        WaitFor(Function()
                    Try
                        ' OpenForms can change while it is being enumerated if a form opens or
                        ' closes meanwhile; the InvalidOperationException that raises is
                        ' swallowed, so this poll counts as a miss and the next one tries again.
                        f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Name = name)
                    Catch ex As InvalidOperationException
                    End Try
                    Return f IsNot Nothing
                End Function, "no form " & name)
        Return f
    End Function

    ' Clicks a control that has no PerformClick (a picture box), without waiting.
    Private Shared Sub ClickBox(owner As Form, name As String)
        ' OnClick is protected on Control, so it is reached by reflection.
        Dim c = CType(Ctl(owner, name), Control)
        Dim onClick = GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' BeginInvoke queues the click on the owner's UI thread and returns at once, so a modal
        ' box the click opens does not hold up the scenario.
        owner.BeginInvoke(New Action(Sub() onClick.Invoke(c, {EventArgs.Empty})))
    End Sub

    ' Accepts the folder dialog that the form opens from its Load, with that folder.
    Private Shared Sub ChooseFolder(f As Form, folder As String)
        ' The folder dialog is taken from the form itself, so this works while the form's Load is
        ' still blocked inside ShowDialog.
        Dim dialog = CType(Ctl(f, "FolderBrowserDialog1"), FolderBrowserDialog)
        ' The folder is created before the dialog is answered with it.
        Directory.CreateDirectory(folder)
        ' CommonDialog's private form field is polled until it is set, which is taken as the sign
        ' that the dialog is showing.
        WaitFor(Function() GetType(CommonDialog).GetField("form", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog) IsNot Nothing, "no folder dialog")
        Threading.Thread.Sleep(500)
        ' SelectedPath is set on the form's UI thread before Choose accepts the dialog.
        OnUi(f, Sub() dialog.SelectedPath = folder)
        Choose(dialog)
    End Sub

    Private Shared Function Home() As String
        ' The download folder is built under HOME, and the test reads the same folder back as
        ' m.Home.
        Return Environment.GetEnvironmentVariable("HOME")
    End Function

    <Fact>
    Public Sub Youtube_saves_the_link_in_the_chosen_folder_and_plays_it()
        Using m = NewPlayer()
            ' Run starts the player with the named scenario and returns its log, which the asserts
            ' below search.
            Dim log = m.Run("lecteur média.exe", "MiscTests.YoutubeToFolder")
            ' The first message comes from clicking Button1 with the URL box empty, before Video
            ' is typed in.
            Assert.Contains("msgbox: merci entrer une url", log)
            Assert.Contains("msgbox: la vidéo: clip youtube.mp4 a bien était télécharger", log)
            ' This line is main's title as logged by the scenario after the final Yes.
            Assert.Contains("playing: lecteur média: clip youtube", log)
            ' The file saved in the chosen folder must equal the served file exactly, not just
            ' share its name.
            Assert.Equal(File.ReadAllBytes(Seed), File.ReadAllBytes(Path.Combine(m.Home, "vidéos", "clip youtube.mp4")))
            ' Only the last history line is checked: it must begin with the video's name followed
            ' by " : ".
            Assert.StartsWith("clip youtube : ", File.ReadAllLines(Path.Combine(m.PlayerData, "historique.txt")).Last())
        End Using
    End Sub

    Public Shared Sub YoutubeToFolder()
        Dim main = MainWindow()
        Click(main, "YoutubeToolStripMenuItem")
        ' Created is used because the downloader's Load is still showing the folder dialog, which
        ' has to be answered before the WaitForm below.
        Dim yt = Created("YouTube_Downloader")
        ChooseFolder(yt, Path.Combine(Home(), "vidéos"))
        WaitForm("YouTube_Downloader")
        ' This first click has no URL yet, which gives the "merci entrer une url" box that Answer
        ' closes.
        Click(yt, "Button1")
        Answer()
        OnUi(yt, Sub() Ctl(yt, "TextBox1").Text = Video)
        Click(yt, "Button1")
        Answer()
        ' The download box is closed, then Yes goes to the question that follows; main's title
        ' afterwards is what the test expects to name the video.
        Answer(DialogResult.Yes)
        Log("playing: " & OnUi(Of String)(main, Function() main.Text))
    End Sub

    ' Logged in, a first download goes to the Drive; the window, opened again (the same one) and
    ' told to save to a folder, must not send the next one to the Drive too.
    <Fact>
    Public Sub Youtube_logged_in_uploads_to_the_Drive_then_refuses_a_file_already_in_the_folder()
        Using m = LoggedIn()
            ' The Drive copy is deleted before the run and again in Finally, so a leftover from an
            ' earlier run cannot pass the byte check, and none is left for the next test.
            Dim drive = "/tmp/stubserver/data/Utilisateur/testeur/Dirve/clip youtube.mp4"
            File.Delete(drive)
            ' A same-named file with other content already sits in vidéos, so the second download
            ' must be refused, and the last assert checks it was not overwritten.
            Dim there = m.Put("vidéos/clip youtube.mp4", "déjà là")
            Try
                Dim log = m.Run("lecteur média.exe", "MiscTests.YoutubeDrive")
                Assert.Contains("msgbox: la vidéo: clip youtube.mp4 a bien êtê importer sur vôtre drive", log)
                Assert.Equal(File.ReadAllBytes(Seed), File.ReadAllBytes(drive))
                ' The Drive upload must not also leave a copy under the account's compte folder.
                Assert.False(File.Exists(Path.Combine(m.PlayerData, "compte", "clip youtube.mp4")))
                Assert.Contains("exsite deja", log)
                Assert.Contains("still open: True", log)
                Assert.Contains("msgbox: une erreur est survenue merci de resseyer plus tard", log)
                Assert.Equal("déjà là", File.ReadAllText(there).Trim())
            Finally
                File.Delete(drive)
            End Try
        End Using
    End Sub

    Public Shared Sub YoutubeDrive()
        Dim main = MainWindow()
        Click(main, "YoutubeToolStripMenuItem")
        ' Yes here sends the first download to the Drive, as the Drive message asserted by the
        ' test shows, so no folder dialog comes up.
        Answer(DialogResult.Yes)
        Dim yt = WaitForm("YouTube_Downloader")
        OnUi(yt, Sub() Ctl(yt, "TextBox1").Text = Video)
        Click(yt, "Button1")
        Answer()
        Answer(DialogResult.No)
        AfterModal(yt)
        ' The window is reopened, and this time No is answered, so the folder dialog is shown and
        ' must be answered before the form is ready.
        Click(main, "YoutubeToolStripMenuItem")
        Answer(DialogResult.No)
        ChooseFolder(Created("YouTube_Downloader"), Path.Combine(Home(), "vidéos"))
        yt = WaitForm("YouTube_Downloader")
        OnUi(yt, Sub() Ctl(yt, "TextBox1").Text = Video)
        Click(yt, "Button1")
        ' This download hits the file already in vidéos: the box closed here is the "exsite deja"
        ' one, and the window is logged as still visible.
        Answer()
        Log("still open: " & OnUi(Of Boolean)(yt, Function() yt.Visible))
        ' Replacing "clip" gives a video that the server is not expected to have, so its failure
        ' gives the error box, and the WaitFor below expects the downloader to close after it.
        OnUi(yt, Sub() Ctl(yt, "TextBox1").Text = Video.Replace("clip", "absente"))
        Click(yt, "Button1")
        Answer()
        WaitFor(Function() Not OnUi(Of Boolean)(main, Function() yt.Visible), "downloader still open")
    End Sub

    <Fact>
    Public Sub Ebooks_show_each_book_read_from_the_server_then_quit_through_the_exit_screen()
        Using m = NewPlayer()
            Dim log = m.Run("lecteur média.exe", "MiscTests.Ebooks")
            ' Opening the e-books hides the main window, so the log expects False.
            Assert.Contains("main visible: False", log)
            ' Each book line pairs the form's title with the first line of its TextBox1, so both
            ' must be the book's title.
            Assert.Contains("book: Perceval ou le conte du Graal | Perceval ou le conte du Graal", log)
            Assert.Contains("book: Le mystère du cercle rouge | Le mystère du cercle rouge", log)
            Assert.Contains("book: Les enquêtes du commissaire Jérôme | Les enquêtes du commissaire Jérôme", log)
            Assert.Contains("bye: au revoir et à bientôt sur lecteur média", log)
            ' The program ends during ByeAndEnd's sleep, before the scenario returns, so "done"
            ' must never reach the log.
            Assert.DoesNotContain("done", log)
            ' Ending through the exit screen leaves the first line of lançer.txt at "0".
            Assert.Equal("0", File.ReadAllLines(Path.Combine(m.PlayerData, "lançer.txt"))(0))
        End Using
    End Sub

    Public Shared Sub Ebooks()
        Dim main = MainWindow()
        OnUi(main, Sub() Ctl(main, "LançerEbookToolStripMenuItem").PerformClick())
        Dim books = WaitForm("e_books")
        Log("main visible: " & OnUi(Of Boolean)(main, Function() main.Visible))
        ' Each entry gives both names: for "2 le_mystere_du_cercle_rouge" the first character
        ' picks PictureBox2 and Substring(2) gives the form name le_mystere_du_cercle_rouge.
        For Each book In {"1 perceval_ou_le_conte_du_graal", "2 le_mystere_du_cercle_rouge", "3 Les_enquêtes_du_commissaire_Jérôme"}
            ClickBox(books, "PictureBox" & book(0))
            Dim f = WaitForm(book.Substring(2))
            Log("book: " & OnUi(Of String)(f, Function() f.Text & " | " & Ctl(f, "TextBox1").Lines(0)))
            ' Each book is closed before the next picture is clicked, so WaitForm cannot pick up a
            ' book from an earlier pass.
            OnUi(f, Sub() f.Close())
        Next
        Click(books, "ToutQuitterToolStripMenuItem")
        ByeAndEnd()
    End Sub

    ' The exit screen, then the end it brings (the scenario ends with the program).
    Private Shared Sub ByeAndEnd()
        Dim bye = WaitForm("fermature", settle:=False)
        Log("bye: " & OnUi(Of String)(bye, Function() Ctl(bye, "Label1").Text))
        ' The long sleep lets the program end while the scenario is still waiting, so the scenario
        ' is never seen to return.
        Threading.Thread.Sleep(15000)
    End Sub

    <Fact>
    Public Sub Closing_the_player_asks_when_settings_say_so_then_shows_the_exit_screen_and_ends()
        Using m = NewPlayer()
            ' These seven settings values are the ones under which closing asks for confirmation
            ' first, as the test expects.
            m.Put("programme/lecteur média/settings1.txt", "0", "1", "1", "0", "1", "1", "5")
            ' The welcome screen (Form77, modal: Form1 stays disabled under it) was turned off.
            m.Put("programme/lecteur média/start page.txt", "14")
            Dim log = m.Run("lecteur média.exe", "MiscTests.CloseAsked")
            Assert.Contains("msgbox: voulez vous vraiment quitter ?", log)
            ' After No the window is still visible and lançer.txt still starts with "1"; only the
            ' final exit writes "0".
            Assert.Contains("after no: True 1", log)
            Assert.Contains("bye: au revoir et à bientôt sur lecteur média", log)
            Assert.DoesNotContain("done", log)
            Assert.Equal("0", File.ReadAllLines(Path.Combine(m.PlayerData, "lançer.txt"))(0))
        End Using
    End Sub

    Public Shared Sub CloseAsked()
        Dim main = MainWindow()
        Dim lancer = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "lecteur média", "lançer.txt")
        ' Close is queued with BeginInvoke because it stops on a confirmation box, which the
        ' Answer below closes with No.
        main.BeginInvoke(New Action(Sub() main.Close()))
        Answer(DialogResult.No)
        ' lançer.txt is read next to the running program, the same file the test later reads
        ' through m.PlayerData.
        Log("after no: " & OnUi(Of Boolean)(main, Function() main.Visible) & " " & File.ReadAllLines(lancer)(0))
        main.BeginInvoke(New Action(Sub() main.Close()))
        Answer(DialogResult.Yes)
        ByeAndEnd()
    End Sub

    <Fact>
    Public Sub Diffuser_casts_the_playing_media_to_the_device()
        Using m = NewPlayer()
            Dim song = m.Put("chanson.mp3", "musique")
            ' The song path is passed in quotes as one argument, in case the path holds spaces.
            Dim log = m.Run("lecteur média.exe", "MiscTests.Cast", """" & song & """")
            Assert.Contains("menu enabled: False", log)
            Assert.Contains("devices: Téléviseur du salon", log)
            ' Label2 reads the device name and "lecture", then a line break, then the path of the
            ' file being cast.
            Assert.Contains("cast: Téléviseur du salon: lecture" & vbCrLf & song, log)
            Assert.Contains("stopped: Téléviseur du salon: arrêté", log)
        End Using
    End Sub

    Public Shared Sub Cast()
        Dim main = MainWindow()
        Dim menu = CType(Ctl(main, "DiffuserToolStripMenuItem"), ToolStripMenuItem)
        ' Form1 greys the menu at start (Timer11) and nothing enables it again: the test enables it.
        WaitFor(Function() Not OnUi(Of Boolean)(main, Function() menu.Enabled), "menu still enabled")
        Log("menu enabled: False")
        OnUi(main, Sub() menu.Enabled = True)
        Click(main, "DiffuserToolStripMenuItem")
        Dim f = WaitForm("diffuser")
        ' Items are joined with commas in list order, giving the single device name the test
        ' expects.
        Log("devices: " & OnUi(Of String)(f, Function() String.Join(",", CType(Ctl(f, "ListBox1"), ListBox).Items.Cast(Of Object))))
        ' Button1 starts the cast and Button2 stops it; Label2 is read after each one.
        OnUi(f, Sub() Ctl(f, "Button1").PerformClick())
        Log("cast: " & OnUi(Of String)(f, Function() Ctl(f, "Label2").Text))
        OnUi(f, Sub() Ctl(f, "Button2").PerformClick())
        Log("stopped: " & OnUi(Of String)(f, Function() Ctl(f, "Label2").Text))
    End Sub

    <Fact>
    Public Sub Test_menu_packs_the_film_folder_then_unpacks_a_LM_on_the_Desktop()
        Using m = NewPlayer()
            ' dev.txt set to "1" is what makes the Test menu item available.
            m.Put("programme/lecteur média/dev.txt", "1")
            m.Put("programme/lecteur média/film/mon film.txt", "vu")
            ' test.LM starts as plain text, so opening it as a zip with "mon film.txt" inside
            ' shows the packing replaced it.
            m.Put("programme/lecteur média/test.LM", "archive d'un essai précédent")
            Dim log = m.Run("lecteur média.exe", "MiscTests.DevTest")
            Assert.Contains("test menu: True", log)
            Assert.Contains("msgbox: ok", log)
            Using zip = ZipFile.OpenRead(Path.Combine(m.PlayerData, "test.LM"))
                Assert.Contains("mon film.txt", zip.Entries.Select(Function(x) x.FullName))
            End Using
            ' Unpacking the archive onto the Desktop must give back the film file with its
            ' content.
            Assert.Equal("vu", File.ReadAllText(Path.Combine(m.Desktop, "mon film.txt")).Trim())
        End Using
    End Sub

    Public Shared Sub DevTest()
        Dim main = MainWindow()
        ' Available is read rather than Visible, since Visible is False for any item whose menu is
        ' not dropped down.
        Log("test menu: " & OnUi(Of Boolean)(main, Function() CType(Ctl(main, "TestToolStripMenuItem"), ToolStripMenuItem).Available))
        Click(main, "TestToolStripMenuItem")
        ' This closes the "ok" box that the test expects in the log.
        Answer()
        Dim f = WaitForm("test")
        Click(f, "Button1")
        ' The archive chosen is the one just packed, so what lands on the Desktop comes from this
        ' run's packing.
        Choose(Ctl(f, "OpenFileDialog1"), Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "lecteur média", "test.LM"))
    End Sub

    <Fact>
    Public Sub An_update_put_off_until_closing_is_started_by_the_exit_screen()
        Using m = NewPlayer()
            ' start page 14 keeps the modal welcome screen from blocking Form1.
            m.Put("programme/lecteur média/start page.txt", "14")
            Dim updates = Path.Combine(m.PlayerData, "mis a jours")
            Directory.CreateDirectory(updates)
            ' A copy of the updater in "mis a jours" is what the player treats as an update
            ' already downloaded.
            File.Copy(Path.Combine(m.Programs, "lecteur média update.exe"), Path.Combine(updates, "lecteur média update.exe"))
            Dim log = m.Run("lecteur média.exe", "MiscTests.UpdateOnClose")
            Assert.Contains("msgbox: la mis a jour sera installer lors de la fermeture du lecteur", log)
            Assert.Contains("bye: ", log)
            ' The updater folder gets appli.txt, whose first line must be the programs folder; a
            ' trailing "/" is trimmed before comparing.
            Assert.Equal(m.Programs, File.ReadAllLines(Path.Combine(updates, "appli.txt"))(0).TrimEnd("/"c))
            ' The exit screen must have started the updater from the programs folder.
            Assert.Contains("lecteur média update.exe", m.Started())
        End Using
    End Sub

    Public Shared Sub UpdateOnClose()
        Dim main = MainWindow()
        ' The tray icon that Form162 shows once an update is downloaded: clicked, "install now?" No.
        Dim icon = Ctl(main, "NotifyIcon3")
        ' OnMouseClick is not public on NotifyIcon, so it is found by reflection and raised with
        ' one left click.
        Dim onClick = GetType(NotifyIcon).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        main.BeginInvoke(New Action(Sub() onClick.Invoke(icon, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})))
        ' No puts the install off, then Answer closes the message that says it will run at
        ' closing.
        Answer(DialogResult.No)
        Answer()
        ' Close is queued so the exit screen, which starts the update, can run while ByeAndEnd
        ' waits.
        main.BeginInvoke(New Action(Sub() main.Close()))
        ByeAndEnd()
    End Sub
End Class
