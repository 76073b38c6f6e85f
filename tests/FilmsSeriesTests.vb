Imports System.Reflection

' 003: films and series streaming on the stand-in server's catalogue (Film/pages/page1..2,
' Série/pages/page1), each job from the player's start.
Public Class FilmsSeriesTests

    ' Clicks a control that has no PerformClick (a PictureBox) without waiting for what it opens.
    Private Shared Sub Tap(owner As Control, name As String)
        ' Control.OnClick is protected, so it is looked up on the base Control type with the
        ' NonPublic and Instance flags. Invoking it raises Click on the PictureBox the same way a
        ' user's click would.
        Dim c As Control = Ctl(owner, name)
        Dim onClick = GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' BeginInvoke queues the call on the owner's UI thread and returns at once. A ShowDialog
        ' inside the handler therefore cannot hold up the caller, which then finds the new window
        ' with WaitForm.
        owner.BeginInvoke(New Action(Sub() onClick.Invoke(c, {EventArgs.Empty})))
    End Sub

    Private Shared Function Items(f As Control, name As String) As String
        ' Reads the Items of a list or combo on the UI thread and joins them with '|', the form
        ' the asserts compare. For example, a two-page chooser gives 'choice: 1|2', and an empty
        ' list gives an empty string.
        Return OnUi(Of String)(f, Function() String.Join("|", CType(Ctl(f, name).Items, IEnumerable).Cast(Of Object)))
    End Function

    ' The film streaming window once open from the main window's menu.
    Private Shared Function OpenFilms() As Form
        Click(MainWindow(), "FilmStreamingToolStripMenuItem")
        ' Returns the film catalogue window, found by name as Form16.
        Return WaitForm("Form16")
    End Function

    ' Opens the window, closes it and opens it again in the same session.
    Private Shared Function Reopened(open As Func(Of Form)) As Form
        Dim f = open()
        ' The window is closed on its own UI thread, and AfterModal runs on it before the second
        ' open. The second call to open therefore shows the window again in the same session.
        OnUi(f, Sub() f.Close())
        AfterModal(f)
        f = open()
        ' The name is logged so the asserts can check which window came back, e.g. 'reopened:
        ' Form16'.
        Log("reopened: " & f.Name)
        Return f
    End Function

    Private Shared Sub LogPage(f As Form, Optional what As String = "")
        ' Logs one line per page state: the title, whether Button4 (next) and Button5 (previous)
        ' are enabled, Button3's page number and whether the poster shows. On page 1 of 2 this
        ' reads 'Film streaming pages 1/2 next=True previous=False button=1 poster=True'.
        Log(what & OnUi(Of String)(f, Function() f.Text & " next=" & Ctl(f, "Button4").Enabled & " previous=" & Ctl(f, "Button5").Enabled & " button=" & Ctl(f, "Button3").Text & " poster=" & Ctl(f, "PictureBox1").Visible))
    End Sub

    <Fact>
    Public Sub Film_streaming_shows_page_1_goes_next_previous_and_to_a_chosen_page()
        Using m = NewPlayer()
            ' A film already listed in the film folder's film.txt is what the catalogue's ListBox1
            ' offers offline, logged as 'offline: Film gardé'.
            m.Put("programme/lecteur média/film/film.txt", "Film gardé")
            ' Run starts the player, executes FilmPages inside it and returns what it logged,
            ' which the asserts below search.
            Dim log = m.Run("lecteur média.exe", "FilmsSeriesTests.FilmPages")
            Assert.Contains("Film streaming pages 1/2 next=True previous=False button=1 poster=True", log)
            Assert.Contains("next: Film streaming pages 2/2 next=False previous=True button=2 poster=True", log)
            Assert.Contains("previous: Film streaming pages 1/2 next=True previous=False button=1", log)
            Assert.Contains("choice: 1|2", log)
            Assert.Contains("chosen: Film streaming pages 2/2 next=False previous=True button=2", log)
            Assert.Contains("offline: Film gardé", log)
            ' Browsing the pages must leave the film temp folder empty.
            Assert.Empty(Directory.GetFiles(Path.Combine(m.PlayerData, "film", "temp")))
        End Using
    End Sub

    Public Shared Sub FilmPages()
        Dim f = OpenFilms()
        LogPage(f)
        Log("offline: " & Items(f, "ListBox1"))
        ' Next and previous only change the page, so they are clicked synchronously with
        ' PerformClick on the UI thread.
        OnUi(f, Sub() Ctl(f, "Button4").PerformClick())
        LogPage(f, "next: ")
        OnUi(f, Sub() Ctl(f, "Button5").PerformClick())
        LogPage(f, "previous: ")
        ' Button3 opens the page chooser selepage, whose ComboBox1 lists each page number: 1|2 for
        ' two pages.
        Click(f, "Button3")
        Dim s = WaitForm("selepage")
        Log("choice: " & Items(s, "ComboBox1"))
        ' Choosing page 2 and confirming with Button1 should hide the chooser and move the
        ' catalogue to page 2/2, where next is disabled and previous enabled.
        OnUi(s, Sub() Ctl(s, "ComboBox1").SelectedItem = 2)
        Click(s, "Button1")
        ' The chooser must be hidden before the page is logged, otherwise the 'chosen' line could
        ' still show page 1.
        WaitFor(Function() Not s.Visible, "selepage stays")
        LogPage(f, "chosen: ")
        OnUi(f, Sub() f.Close())
    End Sub
    ' The film of page 1 opened from its poster: Filmform, shown modally by Form16.
    Private Shared Function OpenFilm() As Form
        Dim f = Reopened(AddressOf OpenFilms)
        ' The first poster of page 1 is a PictureBox, hence Tap. Its non-waiting click leaves this
        ' thread free to find the modal film window named Film.
        Tap(f, "PictureBox1")
        Return WaitForm("Film")
    End Function

    Private Shared Function Playing() As String
        Dim main = Application.OpenForms("Form1")
        ' Describes what Form1 plays: the player control's URL, its current position in seconds
        ' and TextBox1's text. A fresh start gives '... .mkv at 0 text=Le voyage d'essai film'.
        Return OnUi(Of String)(main, Function() Ctl(main, "AxWindowsMediaPlayer1").URL & " at " & Ctl(main, "AxWindowsMediaPlayer1").Ctlcontrols.currentPosition & " text=" & Ctl(main, "TextBox1").Text)
    End Function

    <Fact>
    Public Sub A_film_plays_in_the_main_window_then_resumes_from_its_bookmark()
        Using m = NewPlayer()
            Dim log = m.Run("lecteur média.exe", "FilmsSeriesTests.PlayFilm")
            Assert.Contains("reopened: Form16", log)
            Assert.Contains("film: Le voyage d'essai 1h32 testeur 14/07/2021", log)
            Assert.Contains("playing: http://server.example:81/Film/pages/page1/film1//Le voyage d'essai.mkv at 0 text=Le voyage d'essai film", log)
            ' Playing the film appends a 'title : ...' line to historique.txt in the player's data
            ' folder.
            Assert.Contains("Le voyage d'essai : ", File.ReadAllText(Path.Combine(m.PlayerData, "historique.txt")))
            Assert.Contains("Form16 closed: True", log)
            ' The bookmark file holds the shown time and the position in seconds. 00:12:30 is
            ' 12*60 + 30 = 750, so the second run must ask to resume and start at 750.
            m.Put("programme/lecteur média/Marqueur/Le voyage d'essai.txt", "00:12:30", "750")
            log = m.Run("lecteur média.exe", "FilmsSeriesTests.PlayFilm")
            Assert.Contains("marker: reprendre Le voyage d'essai à 00:12:30 ?", log)
            Assert.Contains("playing: http://server.example:81/Film/pages/page1/film1//Le voyage d'essai.mkv at 750 ", log)
        End Using
    End Sub

    Public Shared Sub PlayFilm()
        Dim f = OpenFilm()
        ' Label2, Label4, Label6 and Label8 are read in that order and joined with spaces into a
        ' single 'film:' line.
        Log("film: " & OnUi(Of String)(f, Function() String.Join(" ", {"Label2", "Label4", "Label6", "Label8"}.Select(Function(l) Ctl(f, l).Text))))
        Click(f, "Button1")
        ' The resume prompt formmarqueur is expected only when a bookmark file for the film exists
        ' in the Marqueur folder, so the steps branch on that same file. Button1 takes the resume,
        ' which the asserts check as position 750.
        If File.Exists(Path.Combine(Application.StartupPath, "lecteur média", "Marqueur", "Le voyage d'essai.txt")) Then
            Dim r = WaitForm("formmarqueur")
            Log("marker: " & OnUi(Of String)(r, Function() Ctl(r, "Label1").Text))
            Click(r, "Button1")
        End If
        ' Starting playback hides the film window. Only after that is the main window's player
        ' read.
        WaitFor(Function() Not f.Visible, "Filmform stays")
        Log("playing: " & Playing())
        Dim films = Application.OpenForms("Form16")
        ' The catalogue counts as closed when it is missing from OpenForms, disposed or hidden.
        ' The asserts expect True.
        Log("Form16 closed: " & (films Is Nothing OrElse films.IsDisposed OrElse Not films.Visible))
    End Sub

    ' Downloads the open film with "setting 2.txt" set to ending (and the shutdown box ticked while
    ' it downloads when shutdown), then deletes the local copy again.
    Private Shared Sub Download(f As Form, ending As String, Optional shutdown As Boolean = False)
        Dim folder = Path.Combine(Application.StartupPath, "lecteur média", "film")
        ' setting 2.txt is rewritten before each download with the ending under test, 0, 1 or 2.
        ' The branches below follow the prompt each value leads to in the asserts: a message box
        ' for 0 and 1, and Form74 naming the film for 2.
        File.WriteAllText(Path.Combine(folder, "setting 2.txt"), ending & vbCrLf)
        Tap(f, "PictureBox2")
        ' Posted rather than run synchronously so it queues on the same UI thread right behind the
        ' download click Tap has already posted.
        If shutdown Then f.BeginInvoke(New Action(Sub() Ctl(f, "CheckBox1").Checked = True))
        If ending = "2" AndAlso Not shutdown Then
            Dim done = WaitForm("Form74")
            Log("Form74: " & OnUi(Of String)(done, Function() Ctl(done, "Label2").Text))
            Click(done, "Button1")
        ElseIf shutdown Then
            Dim stop92 = WaitForm("Form92")
            Log("Form92: " & OnUi(Of String)(stop92, Function() Ctl(stop92, "Label1").Text & " " & Ctl(stop92, "Label2").Text))
            Click(stop92, "Button1")
            Answer()
        Else
            Answer()
        End If
        ' PictureBox3, the delete icon, shows once the download has finished. Waiting on it keeps
        ' the file checks below from running early.
        WaitFor(Function() OnUi(Of Boolean)(f, Function() Ctl(f, "PictureBox3").Visible), "no delete icon")
        Dim copy = Path.Combine(folder, "Le voyage d'essai", "Le voyage d'essai.mkv")
        ' While a local copy exists, the film's own film.txt reads 1, and the folder's film.txt
        ' lists the kept films one per line. Joined for the log, this gives 'Film gardé|Le voyage
        ' d'essai'.
        Log("downloaded " & ending & ": " & File.Exists(copy) & " film.txt=" & File.ReadAllText(Path.Combine(folder, "Le voyage d'essai", "film.txt")).Trim() & " list=" & File.ReadAllText(Path.Combine(folder, "film.txt")).Trim().Replace(vbLf, "|"))
        ' PictureBox3 is clicked through reflection inside OnUi, so the delete has finished before
        ' the state is logged. The copy is then gone, film.txt reads 0, the list is back to 'Film
        ' gardé' and the download icon PictureBox2 shows again.
        OnUi(f, Sub() Ctl(f, "PictureBox3").GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl(f, "PictureBox3"), {EventArgs.Empty}))
        Log("deleted: " & File.Exists(copy) & " film.txt=" & File.ReadAllText(Path.Combine(folder, "Le voyage d'essai", "film.txt")).Trim() & " list=" & File.ReadAllText(Path.Combine(folder, "film.txt")).Trim().Replace(vbLf, "|") & " icon=" & OnUi(Of Boolean)(f, Function() Ctl(f, "PictureBox2").Visible))
    End Sub

    <Fact>
    Public Sub A_film_downloads_with_each_ending_and_the_shutdown_option_then_is_deleted()
        Using m = NewPlayer()
            m.Put("programme/lecteur média/film/film.txt", "Film gardé")
            m.Put("programme/lecteur média/film/setting.txt", "0")
            ' Four downloads run in one player session, so the run is given a longer limit of 150
            ' seconds.
            Dim log = m.Run("lecteur média.exe", "FilmsSeriesTests.DownloadFilm", seconds:=150)
            Assert.Contains("msgbox: le film à êtê téléchargé!!!" & vbLf & "downloaded 0: True film.txt=1 list=Film gardé|Le voyage d'essai", log)
            Assert.Contains("deleted: False film.txt=0 list=Film gardé icon=True", log)
            Assert.Contains("msgbox: le film à êtê téléchargé!!!" & vbLf & "downloaded 1: True", log)
            Assert.Contains("Form74: le film: Le voyage d'essai à êtê téléchargé!!!" & vbLf & "downloaded 2: True", log)
            Assert.Contains("Form92: l'ordinateur vas s'arrêter dans 60", log)
            Assert.Contains("msgbox: impossible d'arrêter l'ordinateur" & vbLf & "downloaded 0: True", log)
            ' Repeated downloads must never list the same film twice in the folder's film.txt.
            Assert.DoesNotContain("film.txt=1 list=Film gardé|Le voyage d'essai|Le voyage d'essai", log)
        End Using
    End Sub

    Public Shared Sub DownloadFilm()
        Dim f = OpenFilm()
        ' All four downloads share one film window. Each Download deletes its copy at the end, so
        ' the next one starts from the undownloaded state.
        Download(f, "0")
        Download(f, "1")
        Download(f, "2")
        Download(f, "0", shutdown:=True)
    End Sub

    <Fact>
    Public Sub A_film_is_liked_then_unliked_on_the_server()
        Using m = NewPlayer()
            Dim log = m.Run("lecteur média.exe", "FilmsSeriesTests.LikeFilm")
            Assert.Contains("liked: server=1 local=1 icon=True", log)
            Assert.Contains("unliked: server=0 local=0 icon=True", log)
        End Using
    End Sub

    Public Shared Sub LikeFilm()
        Dim f = OpenFilm()
        ' The location where the server's data for film1 of page 1 is kept on this machine, so its
        ' like.txt can be read directly.
        Dim server = "/tmp/stubserver/data/Film/pages/page1/film1/like.txt"
        Dim local = Path.Combine(Application.StartupPath, "lecteur média", "film", "Le voyage d'essai", "like.txt")
        ' Each step is 'label:icon to tap:icon that must appear'. Tapping PictureBox5 likes and
        ' brings up PictureBox4; tapping PictureBox4 unlikes and brings back PictureBox5. The
        ' server and local like.txt go to 1, then back to 0.
        For Each step1 In {"liked:PictureBox5:PictureBox4", "unliked:PictureBox4:PictureBox5"}
            Dim parts = step1.Split(":"c)
            Tap(f, parts(1))
            WaitFor(Function() OnUi(Of Boolean)(f, Function() Ctl(f, parts(2)).Visible), "no " & parts(2))
            ' icon=True means the icon just tapped is now hidden.
            Log(parts(0) & ": server=" & File.ReadAllText(server).Trim() & " local=" & File.ReadAllText(local).Trim() & " icon=" & OnUi(Of Boolean)(f, Function() Not Ctl(f, parts(1)).Visible))
        Next
    End Sub
    ' In a scenario: this machine has lost its internet access (its web requests fail), as when
    ' the player cannot reach its server.
    Private Shared Sub Offline()
        ' Points the default web proxy at port 9 on the local machine, so web requests that use it
        ' go there instead of to the network.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:9")
    End Sub

    <Fact>
    Public Sub Offline_films_are_offered_without_internet_and_play_from_the_film_folder()
        Using m = NewPlayer()
            m.Put("programme/lecteur média/film/film.txt", "Film gardé")
            ' Offline playback needs the video in a folder named after the film, inside the film
            ' folder.
            m.Put("programme/lecteur média/film/Film gardé/Film gardé.mkv", "vidéo")
            Dim log = m.Run("lecteur média.exe", "FilmsSeriesTests.OfflineFilms")
            Assert.Contains("msgbox: vous n'est pas connecter a internet !!!" & vbLf & "msgbox: voulez-vous ouvrir le film hors connection ?" & vbLf & "films: Film gardé", log)
            ' Matches is used because the path before the film folder depends on the machine, and
            ' its separators may be / or \.
            Assert.Matches("playing: .*film[/\\]+Film gardé/Film gardé.mkv at 0 text=Film gardé film", log)
            Assert.Contains("Film gardé : ", File.ReadAllText(Path.Combine(m.PlayerData, "historique.txt")))
        End Using
    End Sub

    Public Shared Sub OfflineFilms()
        Dim main = MainWindow()
        ' Offline is set before the menu click, since what the catalogue checks on opening decides
        ' which path runs.
        Offline()
        Click(main, "FilmStreamingToolStripMenuItem")
        ' The first Answer dismisses the no-internet message. The second answers Yes to opening
        ' films offline, which brings up Form71.
        Answer()
        Answer(DialogResult.Yes)
        Dim f = WaitForm("Form71")
        Log("films: " & Items(f, "ListBox1"))
        ' Selecting the first entry and pressing Button1 plays it from the film folder and hides
        ' Form71.
        OnUi(f, Sub() Ctl(f, "ListBox1").SelectedIndex = 0)
        Click(f, "Button1")
        WaitFor(Function() Not f.Visible, "Form71 stays")
        Log("playing: " & Playing())
    End Sub

    ' The series window from the main window's menu, and the series of page 1 from its poster.
    Private Shared Function OpenSeries() As Form
        Click(MainWindow(), "SériesStreamingToolStripMenuItem")
        Dim s = WaitForm("séries")
        ' With a single catalogue page this logs 'series: Séries streaming 1/1 poster=True'.
        Log("series: " & OnUi(Of String)(s, Function() s.Text & " poster=" & Ctl(s, "PictureBox1").Visible))
        Return s
    End Function

    Private Shared Function OpenSerie() As Form
        ' As for films, the catalogue is opened, closed and opened again before the poster of its
        ' first series is tapped.
        Tap(Reopened(AddressOf OpenSeries), "PictureBox1")
        Dim f = WaitForm("formséries")
        ' ComboBox1 lists the seasons and ComboBox2 the episodes. Its first entry is the
        ' whole-season choice, as in 'Tout les épisodes|Épisode 1|Épisode 2'.
        Log("serie: " & OnUi(Of String)(f, Function() Ctl(f, "Label2").Text & " seasons=" & Items(f, "ComboBox1") & " episodes=" & Items(f, "ComboBox2")))
        Return f
    End Function

    Private Shared Function Queue() As String
        Dim main = Application.OpenForms("Form1")
        Return OnUi(Of String)(main, Function()
                                         ' The player control is held as Object so its current
                                         ' playlist is read late-bound. count and Item(i).name
                                         ' give each queued media name in playlist order.
                                         Dim player As Object = Ctl(main, "AxWindowsMediaPlayer1")
                                         Dim names As New List(Of String)
                                         For i = 0 To player.currentPlaylist.count - 1
                                             names.Add(player.currentPlaylist.Item(i).name)
                                         Next
                                         ' Both button visibilities are appended with no
                                         ' separator, so 'TrueTrue' means both episode buttons
                                         ' show.
                                         Return String.Join("|", names) & " buttons=" & Ctl(main, "GunaAdvenceButton1").Visible & Ctl(main, "GunaAdvenceButton2").Visible
                                     End Function)
    End Function

    <Fact>
    Public Sub A_series_plays_one_episode_or_the_whole_season_in_the_main_window()
        Using m = NewPlayer()
            ' EPISODE tells PlaySerie which single episode to pick. It is cleared before the
            ' second run, which then plays the whole season.
            Environment.SetEnvironmentVariable("EPISODE", "Épisode 2")
            Dim log = m.Run("lecteur média.exe", "FilmsSeriesTests.PlaySerie")
            Environment.SetEnvironmentVariable("EPISODE", Nothing)
            Assert.Contains("reopened: séries", log)
            Assert.Contains("one: http://server.example:81//Série/pages/page1/Série1//saison/Saison 1/Épisode 2/La série d'essai Saison 1 Épisode 2.m4v at 0 text=La série d'essai série", log)
            log = m.Run("lecteur média.exe", "FilmsSeriesTests.PlaySerie")
            Assert.Contains("series: Séries streaming 1/1 poster=True", log)
            Assert.Contains("serie: La série d'essai seasons=Saison 1 episodes=Tout les épisodes|Épisode 1|Épisode 2", log)
            Assert.Contains("all: http://server.example:81//Série/pages/page1/Série1//saison/Saison 1/Épisode 1/La série d'essai Saison 1 Épisode 1.m4v at 0 text=La série d'essai série", log)
            Assert.Contains("queue: La série d'essai Saison 1 Épisode 1|La série d'essai Saison 1 Épisode 2 buttons=TrueTrue", log)
        End Using
    End Sub

    Public Shared Sub PlaySerie()
        Dim f = OpenSerie()
        Dim one = Environment.GetEnvironmentVariable("EPISODE")
        ' Without EPISODE, ComboBox2 keeps its first entry, the whole season. Button1 then queues
        ' every episode, starting at Épisode 1.
        If one <> "" Then OnUi(f, Sub() Ctl(f, "ComboBox2").SelectedItem = one)
        Click(f, "Button1")
        ' Playing a series closes both the series window and the catalogue séries. The wait covers
        ' both before the main window is read.
        WaitFor(Function() Not f.Visible AndAlso Not Application.OpenForms.Cast(Of Form).Any(Function(w) w.Name = "séries"), "séries stays")
        Log(If(one <> "", "one: ", "all: ") & Playing())
        Log("queue: " & Queue())
    End Sub

    <Fact>
    Public Sub A_season_downloads_unzips_and_is_deleted_and_the_series_is_liked()
        Using m = NewPlayer()
            Dim log = m.Run("lecteur média.exe", "FilmsSeriesTests.DownloadSeason")
            Assert.Contains("msgbox: voulez vous vraiment télécharger: La série d'essai Saison 1 ?", log)
            Assert.Contains("msgbox: téléchargement terminer" & vbLf & "season: La série d'essai Saison 1 Épisode 1.m4v|La série d'essai Saison 1 Épisode 2.m4v zip=False delete=True", log)
            Assert.Contains("deleted: False download=True", log)
            Assert.Contains("liked: server=1 local=1", log)
            Assert.Contains("unliked: server=0 local=0", log)
        End Using
    End Sub

    Public Shared Sub DownloadSeason()
        Dim f = OpenSerie()
        Dim folder = Path.Combine(Application.StartupPath, "lecteur média", "Séries", "La série d'essai")
        ' The download icon first asks for confirmation, answered Yes, then reports that the
        ' download has finished. The season folder must then hold the episodes and no Saison
        ' 1.zip.
        Tap(f, "PictureBox2")
        Answer(DialogResult.Yes)
        Answer()
        ' File names are sorted, so the logged list does not depend on the order the directory
        ' returns.
        Log("season: " & String.Join("|", Directory.GetFiles(Path.Combine(folder, "Saison 1")).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x)) & " zip=" & File.Exists(Path.Combine(folder, "Saison 1.zip")) & " delete=" & OnUi(Of Boolean)(f, Function() Ctl(f, "PictureBox3").Visible))
        ' Tapping PictureBox3 deletes the season folder and brings back PictureBox2, the download
        ' icon.
        Tap(f, "PictureBox3")
        WaitFor(Function() OnUi(Of Boolean)(f, Function() Ctl(f, "PictureBox2").Visible), "no download icon")
        ' download=True is written as a constant, since the wait above already required the
        ' download icon to show.
        Log("deleted: " & Directory.Exists(Path.Combine(folder, "Saison 1")) & " download=True")
        Dim server = "/tmp/stubserver/data/Série/pages/page1/Série1/like.txt"
        ' These are the same like and unlike steps as for a film, checked against the series'
        ' like.txt on the server and in the local series folder.
        For Each step1 In {"liked:PictureBox5:PictureBox4", "unliked:PictureBox4:PictureBox5"}
            Dim parts = step1.Split(":"c)
            Tap(f, parts(1))
            WaitFor(Function() OnUi(Of Boolean)(f, Function() Ctl(f, parts(2)).Visible), "no " & parts(2))
            Log(parts(0) & ": server=" & File.ReadAllText(server).Trim() & " local=" & File.ReadAllText(Path.Combine(folder, "like.txt")).Trim())
        Next
    End Sub

    <Fact>
    Public Sub Offline_series_play_from_the_series_window_and_from_the_menu_without_internet()
        Using m = NewPlayer()
            ' Five episodes: the file system lists them in an order of its own, not by name.
            Dim episodes = Enumerable.Range(1, 5).Select(Function(i) "La série d'essai Saison 1 Épisode " & i).ToArray()
            For Each episode In episodes
                ' Only the season's video files are placed in the local Séries folder; the offline
                ' window lists series and seasons from these folders.
                m.Put("programme/lecteur média/Séries/La série d'essai/Saison 1/" & episode & ".m4v", "vidéo")
            Next
            Dim log = m.Run("lecteur média.exe", "FilmsSeriesTests.OfflineSeries")
            Assert.Contains("offline 1: La série d'essai seasons=Saison 1 button=Lire: La série d'essai Saison 1", log)
            ' The queue is expected in name order, Épisode 1 to 5, whatever order the files are
            ' listed in.
            Assert.Contains("queue 1: " & String.Join("|", episodes) & " buttons=TrueTrue", log)
            Assert.Contains("msgbox: vous n'est pas connecter a internet !!!" & vbLf & "msgbox: voulez-vous ouvrir les séries hors connection ?" & vbLf & "offline 2: La série d'essai", log)
            Assert.Contains("queue 2: " & String.Join("|", episodes) & " buttons=TrueTrue", log)
        End Using
    End Sub

    Private Shared Sub PlayOffline(f As Form, n As Integer)
        ' Choosing the series in ComboBox1 fills ComboBox2 with its seasons. Button1's text then
        ' names the choice, e.g. 'Lire: La série d'essai Saison 1'.
        OnUi(f, Sub() Ctl(f, "ComboBox1").SelectedItem = "La série d'essai")
        OnUi(f, Sub() Ctl(f, "ComboBox2").SelectedItem = "Saison 1")
        Log("offline " & n & ": " & Items(f, "ComboBox1") & " seasons=" & Items(f, "ComboBox2") & " button=" & OnUi(Of String)(f, Function() Ctl(f, "Button1").Text))
        Click(f, "Button1")
        AfterModal(f)
        Log("queue " & n & ": " & Queue())
    End Sub

    Public Shared Sub OfflineSeries()
        Dim s = OpenSeries()
        ' The first pass reaches Form181 through Button4 of the catalogue while still online. The
        ' second pass reaches it from the menu after going offline.
        Click(s, "Button4")
        PlayOffline(WaitForm("Form181"), 1)
        WaitFor(Function() Not s.Visible, "séries stays")
        Offline()
        Click(Application.OpenForms("Form1"), "SériesStreamingToolStripMenuItem")
        Answer()
        Answer(DialogResult.Yes)
        PlayOffline(WaitForm("Form181"), 2)
    End Sub

    <Fact>
    Public Sub A_new_series_is_asked_for_by_mail()
        Using m = NewPlayer()
            ' A random 8-character suffix makes the requested name unique. Single can then pick
            ' out the one mail containing it, and fails if there are none or several.
            Dim name = "Série demandée " & Guid.NewGuid().ToString("N").Substring(0, 8)
            Environment.SetEnvironmentVariable("SERIE_DEMANDEE", name)
            Dim log = m.Run("lecteur média.exe", "FilmsSeriesTests.AskSerie")
            Assert.Contains("msgbox: le message a été envoyé", log)
            Dim mail = Mails().Single(Function(x) x.Contains(name))
            Assert.Contains("Série à ajouter", mail)
            Assert.Contains("contact@videohub.example", mail)
            Assert.Contains("prénom: Alice", mail)
            Environment.SetEnvironmentVariable("SERIE_DEMANDEE", Nothing)
        End Using
    End Sub

    Public Shared Sub AskSerie()
        Dim s = OpenSeries()
        Click(s, "Button2")
        Dim f = WaitForm("Form189")
        OnUi(f, Sub()
                    Ctl(f, "tbnom").Text = "Martin"
                    Ctl(f, "tbprenom").Text = "Alice"
                    Ctl(f, "tbmail").Text = "alice@mail.example"
                    ' The requested title comes from SERIE_DEMANDEE, set by the test, so the sent
                    ' mail can be matched back to this run.
                    Ctl(f, "tbfilm").Text = Environment.GetEnvironmentVariable("SERIE_DEMANDEE")
                End Sub)
        Click(f, "Button1")
        ' Dismisses the message box confirming that the message was sent.
        Answer()
    End Sub
End Class
