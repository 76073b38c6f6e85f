Imports System.Reflection

' 003, the player's main windows (Form1, Form136): playback and their own jobs, each run from the
' player's start on small media files (WAV data; the player stand-in decodes nothing, the name
' and extension choose the path).
Public Class MainWindowTests

    ' A new player (profile Alice) with these media files in HOME.
    Private Shared Function NewMachine(ParamArray media As String()) As Machine
        Dim m = Player.NewPlayer()
        For Each name In media
            ' Every named file gets the same bytes, whatever its extension: the RIFF header, the
            ' fixed format block below and 800 sample bytes of value 128.
            Dim wav As New List(Of Byte)(Text.Encoding.ASCII.GetBytes("RIFF"))
            wav.AddRange(BitConverter.GetBytes(36 + 800))
            wav.AddRange(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            wav.AddRange({16, 0, 0, 0, 1, 0, 1, 0, &H40, &H1F, 0, 0, &H40, &H1F, 0, 0, 1, 0, 8, 0})
            wav.AddRange(Text.Encoding.ASCII.GetBytes("data"))
            ' The data length written here must equal the number of bytes appended next, 800, and
            ' the size field above counts them as well.
            wav.AddRange(BitConverter.GetBytes(800))
            wav.AddRange(Enumerable.Repeat(CByte(128), 800))
            File.WriteAllBytes(Path.Combine(m.Home, name), wav.ToArray())
        Next
        Return m
    End Function

    ' In a scenario: a file of HOME, a file of the player's data folder.
    Private Shared Function Home(name As String) As String
        ' Reads HOME inside the player's process. The asserts compare it with the machine's Home,
        ' where the media were written.
        Return Path.Combine(Environment.GetEnvironmentVariable("HOME"), name)
    End Function

    Private Shared Function Data(name As String) As String
        ' The player's data folder is 'lecteur média' under the running program's base directory.
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lecteur média", name)
    End Function

    Private Shared Function Get_(f As Control, name As String, member As String) As String
        ' Reads any property by name through CallByName on the UI thread and converts it with
        ' CStr, e.g. Get_(f, "Label1", "Text").
        Return OnUi(Of String)(f, Function() CStr(CallByName(Ctl(f, name), member, CallType.Get)))
    End Function

    ' Raises a protected event method (OnKeyDown, OnDragDrop, ...) of a control on its thread;
    ' without waiting when what it opens is modal.
    Private Shared Sub Raise(c As Control, method As String, args As EventArgs, Optional wait As Boolean = True)
        ' The method is looked up on the control's own type with the NonPublic and Instance flags,
        ' so protected handlers such as OnDragDrop, OnScroll or a form's OnKeyDown can be reached.
        Dim act As Action = Sub() c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {args})
        ' With wait False the call is posted with BeginInvoke, for handlers that show a modal
        ' window and would otherwise keep OnUi from returning.
        If wait Then OnUi(c, act) Else c.BeginInvoke(act)
    End Sub

    Private Shared Sub Open(f As Form, item As String, dialog As String, file As String)
        Click(f, item)
        ' The dialog is found on the form by name, and Choose answers it with the given path after
        ' the menu click.
        Choose(CType(Ctl(f, dialog), CommonDialog), file)
    End Sub

    <Fact>
    Public Sub A_file_opened_dropped_or_from_the_network_plays_and_goes_into_the_history()
        Using m = NewMachine("clip.mp4", "film.mp4", "chanson.mp3")
            ' The bookmark for film holds '01:05' and 65 seconds (1*60 + 5), so opening film.mp4
            ' must ask to resume and land at 65.
            m.Put("programme/lecteur média/Marqueur/film.txt", "01:05", "65")
            Dim log = m.Run("lecteur média.exe", "MainWindowTests.OpenFiles")
            ' The number after the title is the player's playState. In these asserts 3 is playing,
            ' 2 paused and 1 stopped.
            Assert.Contains("clip: Lecteur média portable: clip 3", log)
            Assert.Contains("resumed: Lecteur média portable: film 65", log)
            Assert.Contains("dropped: Lecteur média portable: chanson 3", log)
            Assert.Contains("network: " & Path.Combine(m.Home, "clip.mp4") & " 3", log)
            Dim history = File.ReadAllLines(Path.Combine(m.PlayerData, "historique.txt"))
            ' Only the first word of each non-empty history line is compared. Exactly clip, film
            ' and chanson must appear, in that order, so the network open adds no line.
            Assert.Equal({"clip", "film", "chanson"}, history.Where(Function(l) l <> "").Select(Function(l) l.Split(" "c)(0)))
        End Using
    End Sub

    Public Shared Sub OpenFiles()
        Dim f = Player.MainWindow()
        ' The player control is held as Object, so playState, URL and Ctlcontrols are reached
        ' late-bound.
        Dim ax As Object = Ctl(f, "AxWindowsMediaPlayer1")
        Open(f, "OuvrirUnFicherToolStripMenuItem", "OpenFileDialog2", Home("clip.mp4"))
        ' The title ends with the media's name once it plays. Waiting on it keeps playState from
        ' being read before the open completes.
        WaitFor(Function() OnUi(Of String)(f, Function() f.Text).EndsWith("clip"), "clip not playing")
        Log("clip: " & OnUi(Of String)(f, Function() f.Text & " " & CInt(ax.playState)))
        Open(f, "OuvrirUnFicherToolStripMenuItem", "OpenFileDialog2", Home("film.mp4"))
        ' Form94 is the resume prompt raised by the bookmark. Its Button1 resumes at the
        ' bookmarked 65 seconds.
        Dim marque As Form = WaitForm("Form94")
        Log("form94: " & Get_(marque, "Label1", "Text"))
        Click(marque, "Button1")
        WaitFor(Function() OnUi(Of String)(f, Function() f.Text).EndsWith("film"), "film not playing")
        Log("resumed: " & OnUi(Of String)(f, Function() f.Text & " " & ax.Ctlcontrols.currentPosition))
        ' A FileDrop DataObject holding one path, with a DragEventArgs allowing all effects,
        ' stands for a file dropped on PictureBox1.
        Dim drop As New DataObject(DataFormats.FileDrop, New String() {Home("chanson.mp3")})
        Raise(CType(Ctl(f, "PictureBox1"), Control), "OnDragDrop", New DragEventArgs(drop, 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
        Log("dropped: " & OnUi(Of String)(f, Function() f.Text & " " & CInt(ax.playState)))
        Open(f, "OpuvrirUnFichierSurLeRésauxToolStripMenuItem", "OpenFileDialog1", Home("clip.mp4"))
        ' The network open uses its own menu item and OpenFileDialog1. Only the URL is waited on
        ' here, not the title.
        WaitFor(Function() OnUi(Of String)(f, Function() ax.URL).EndsWith("clip.mp4"), "network file not set")
        Log("network: " & OnUi(Of String)(f, Function() ax.URL & " " & CInt(ax.playState)))
    End Sub

    <Fact>
    Public Sub A_file_given_on_the_command_line_plays_at_start()
        Using m = NewMachine("chanson.mp3")
            Dim log = m.Run("lecteur média.exe", "MainWindowTests.CommandLine", Path.Combine(m.Home, "chanson.mp3"))
            Assert.Contains("started: Lecteur média portable: chanson", log)
            ' After a start with a file on the command line, the first line of lançer.txt in the
            ' data folder must read 1.
            Assert.Equal("1", File.ReadAllLines(Path.Combine(m.PlayerData, "lançer.txt"))(0))
        End Using
    End Sub

    Public Shared Sub CommandLine()
        Dim f = Player.MainWindow()
        Log("started: " & OnUi(Of String)(f, Function() f.Text))
    End Sub

    <Fact>
    Public Sub Play_pause_stop_seek_speed_go_to_and_full_screen()
        Using m = NewMachine("clip.mp4")
            Dim log = m.Run("lecteur média.exe", "MainWindowTests.Playback")
            Assert.Contains("pause: 2 play: 3 space: 2 space: 3", log)
            Assert.Contains("fast: 4 normal: 3", log)
            Assert.Contains("20 min: 1200 1 h: 3600 form15: 3723 seek: 30", log)
            Assert.Contains("F11: True Esc: False", log)
            Assert.Contains("stop: 1 Lecteur média portable", log)
        End Using
    End Sub

    Public Shared Sub Playback()
        Dim f = Player.MainWindow()
        Dim ax As Object = Ctl(f, "AxWindowsMediaPlayer1")
        ' state and pos read playState and currentPosition on the UI thread on each call and
        ' return strings for the log line.
        Dim state = Function() OnUi(Of Integer)(f, Function() CInt(ax.playState)).ToString()
        Dim pos = Function() OnUi(Of Double)(f, Function() CDbl(ax.Ctlcontrols.currentPosition)).ToString()
        Open(f, "OuvrirUnFicherToolStripMenuItem", "OpenFileDialog2", Home("clip.mp4"))
        WaitFor(Function() state() = "3", "not playing")
        ' PictureBox4 pauses (state 2) and PictureBox7 plays (state 3). Space toggles between
        ' them, so two presses give 2, then 3.
        Raise(CType(Ctl(f, "PictureBox4"), Control), "OnClick", EventArgs.Empty)
        Dim line = "pause: " & state()
        Raise(CType(Ctl(f, "PictureBox7"), Control), "OnClick", EventArgs.Empty)
        line &= " play: " & state()
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Space))
        line &= " space: " & state()
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Space))
        Log(line & " space: " & state())
        ' Fast forward shows as state 4 in the asserts, and normal speed returns to 3.
        OnUi(f, Sub() Ctl(f, "AvanceRapiteToolStripMenuItem").PerformClick())
        line = "fast: " & state()
        OnUi(f, Sub() Ctl(f, "AvanceNormalToolStripMenuItem").PerformClick())
        Log(line & " normal: " & state())
        ' MiToolStripMenuItem1 and HToolStripMenuItem jump to absolute positions: 1200 s (20 min)
        ' and 3600 s (1 h).
        OnUi(f, Sub() Ctl(f, "MiToolStripMenuItem1").PerformClick())
        line = "20 min: " & pos()
        OnUi(f, Sub() Ctl(f, "HToolStripMenuItem").PerformClick())
        line &= " 1 h: " & pos()
        Click(f, "AllezÀToolStripMenuItem")
        Dim jump As Form = WaitForm("Form15")
        OnUi(jump, Sub()
                       ' Form15 takes hours, minutes and seconds. Entering 1, 2 and 3 gives 1*3600
                       ' + 2*60 + 3 = 3723.
                       Type(Ctl(jump, "NumericUpDown1"), "1")
                       Type(Ctl(jump, "NumericUpDown2"), "2")
                       Type(Ctl(jump, "NumericUpDown3"), "3")
                   End Sub)
        Click(jump, "Button1")
        WaitFor(Function() pos() = "3723", "Form15 did not seek")
        line &= " form15: " & pos()
        OnUi(f, Sub()
                    ' A duration of 100 with a track bar maximum of 101 is set before scrolling.
                    ' The asserts expect a thumb value of 30 to seek the player to 30.
                    ax.currentMedia.duration = 100
                    Ctl(f, "GunaMetroTrackBar1").Maximum = 101
                    Ctl(f, "GunaMetroTrackBar1").Value = 30
                End Sub)
        Raise(CType(Ctl(f, "GunaMetroTrackBar1"), Control), "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbTrack, 30))
        Log(line & " seek: " & pos())
        ' F11 turns full screen on and Escape turns it off, logged as True, then False.
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.F11))
        line = "F11: " & OnUi(Of Boolean)(f, Function() CBool(ax.fullScreen))
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Log(line & " Esc: " & OnUi(Of Boolean)(f, Function() CBool(ax.fullScreen)))
        ' Stop gives playState 1 and resets the title to the bare player name.
        OnUi(f, Sub() Ctl(f, "StopToolStripMenuItem").PerformClick())
        Log("stop: " & state() & " " & OnUi(Of String)(f, Function() f.Text))
    End Sub

    <Fact>
    Public Sub Volume_presets_mute_and_steps_show_in_Label1()
        Using m = NewMachine()
            Dim log = m.Run("lecteur média.exe", "MainWindowTests.Volume")
            Assert.Contains("A20 15: volume: 14%|A90 90: volume: 90%|A100 98: volume: 98%", log)
            Assert.Contains("mute: mute True|unmute: volume: 98%|-: volume: 97%|F4: volume: 98%|+: volume: 99%", log)
        End Using
    End Sub

    Public Shared Sub Volume()
        Dim f = Player.MainWindow()
        Dim label = Function() Get_(f, "Label1", "Text")
        Dim seen As New List(Of String)
        ' In each item, the second word completes the menu item's name (ToolStripMenuItem15, 90,
        ' 98). The whole item only labels the result in the log, e.g. 'A20 15: volume: 14%'.
        For Each item In {"A20 15", "A90 90", "A100 98"}
            OnUi(f, Sub() Ctl(f, "ToolStripMenuItem" & item.Split(" "c)(1)).PerformClick())
            seen.Add(item & ": " & label())
        Next
        Log(String.Join("|", seen))
        seen.Clear()
        ' Clicking Label1 mutes the player, and PictureBox8 unmutes it, after which the label
        ' again shows 98%.
        Raise(CType(Ctl(f, "Label1"), Control), "OnClick", EventArgs.Empty)
        seen.Add("mute: " & label() & " " & OnUi(Of Boolean)(f, Function() CBool(Ctl(f, "AxWindowsMediaPlayer1").settings.mute)))
        Raise(CType(Ctl(f, "PictureBox8"), Control), "OnClick", EventArgs.Empty)
        seen.Add("unmute: " & label())
        ' Button1 steps the volume down by one, while F4 and Button2 each step it up by one: 98,
        ' 97, 98, 99.
        OnUi(f, Sub() Ctl(f, "Button1").PerformClick())
        seen.Add("-: " & label())
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.F4))
        seen.Add("F4: " & label())
        OnUi(f, Sub() Ctl(f, "Button2").PerformClick())
        Log(String.Join("|", seen) & "|+: " & label())
    End Sub

    <Fact>
    Public Sub Web_radio_built_in_from_its_folder_and_added_with_Form83()
        Using m = NewMachine()
            ' A radio folder whose flux.txt holds a stream URL on its first line adds a station
            ' named after the folder.
            m.Put("programme/lecteur média/radio/Jazz/flux.txt", "http://radio.example/jazz.mp3")
            Dim log = m.Run("lecteur média.exe", "MainWindowTests.Radio")
            Assert.Contains("RFM: Lecteur média portable: RFM https://ais-live.cloud-services.paris:8443/rfm.mp3", log)
            Assert.Contains("Jazz: Lecteur média portable: Jazz http://radio.example/jazz.mp3", log)
            Assert.Contains("added: True", log)
            ' Form83 saves the new station as radio/Blues/flux.txt, with the URL on the first
            ' line.
            Assert.Equal("http://radio.example/blues.mp3", File.ReadAllLines(Path.Combine(m.PlayerData, "radio", "Blues", "flux.txt"))(0))
            Assert.Contains("RFM : ", File.ReadAllText(Path.Combine(m.PlayerData, "historique.txt")))
        End Using
    End Sub

    Public Shared Sub Radio()
        Dim f = Player.MainWindow()
        Dim ax As Object = Ctl(f, "AxWindowsMediaPlayer1")
        For Each station In {"RFM", "Jazz"}
            ' Selecting a station in ComboBox1 starts it. The title then ends with the station
            ' name, and URL is the station's stream.
            OnUi(f, Sub() Ctl(f, "ComboBox1").SelectedItem = station)
            WaitFor(Function() OnUi(Of String)(f, Function() f.Text).EndsWith(station), station & " not playing")
            Log(station & ": " & OnUi(Of String)(f, Function() f.Text & " " & ax.URL))
        Next
        Click(f, "Button3")
        Dim add As Form = WaitForm("Form83")
        OnUi(add, Sub()
                      Ctl(add, "TextBox1").Text = "Blues"
                      Ctl(add, "TextBox2").Text = "http://radio.example/blues.mp3"
                  End Sub)
        Click(add, "Button1")
        ' Dismisses the message box raised after Form83 adds the station.
        Answer()
        Log("added: " & OnUi(Of Boolean)(f, Function() CBool(Ctl(f, "ComboBox1").Items.Contains("Blues"))))
    End Sub

    <Fact>
    Public Sub History_asks_the_parental_password_then_lists_and_favourites_add_list_and_delete()
        Using m = NewMachine("clip.mp4")
            ' With this seven-line parental option file, opening the history first shows the
            ' password window Form24.
            m.Put("programme/lecteur média/Contrôle parental/option.txt", "0", "0", "0", "1", "0", "0", "0")
            Dim log = m.Run("lecteur média.exe", "MainWindowTests.HistoryFavourites")
            Assert.Contains("history: clip : ", log)
            Assert.Contains("favoris: clip", log)
            Assert.Contains("left: 0", log)
            ' Deleting the favourite also removes its folder under Favoris.
            Assert.False(Directory.Exists(Path.Combine(m.PlayerData, "Favoris", "clip")))
        End Using
    End Sub

    Public Shared Sub HistoryFavourites()
        Dim f = Player.MainWindow()
        Open(f, "OuvrirUnFicherToolStripMenuItem", "OpenFileDialog2", Home("clip.mp4"))
        WaitFor(Function() OnUi(Of String)(f, Function() f.Text).EndsWith("clip"), "clip not playing")
        Click(f, "HistoriqueToolStripMenuItem")
        Dim pass As Form = WaitForm("Form24")
        ' Button1 is clicked with nothing typed, and the history window Form29 must open.
        Click(pass, "Button1")
        Dim history As Form = WaitForm("Form29")
        Log("history: " & OnUi(Of String)(history, Function() String.Join("|", CType(Ctl(history, "ListBox1"), ListBox).Items.Cast(Of Object))))
        Click(history, "Button2")
        ' Adding a favourite goes through Form89 and a message box, and writes
        ' Favoris/clip/flux.txt in the data folder.
        Click(f, "AjoutéAuFavorisToolStripMenuItem")
        Dim add As Form = WaitForm("Form89")
        Click(add, "Button1")
        Answer()
        Log("flux: " & File.ReadAllText(Data("Favoris/clip/flux.txt")).Trim())
        Click(f, "AfficherLesFavorisToolStripMenuItem")
        Dim fav As Form = WaitForm("favoris")
        Dim list = CType(Ctl(fav, "ListBox1"), ListBox)
        Log("favoris: " & OnUi(Of String)(fav, Function() String.Join("|", list.Items.Cast(Of Object))))
        ' The first favourite is selected and deleted with Button2, after a confirmation. The
        ' count left must then be 0.
        OnUi(fav, Sub() list.SelectedIndex = 0)
        Click(fav, "Button2")
        Answer()
        Log("left: " & OnUi(Of Integer)(fav, Function() list.Items.Count))
    End Sub

    <Fact>
    Public Sub Bookmarks_are_added_saved_by_the_autosave_and_their_balloon_opens_the_options()
        Using m = NewMachine("clip.mp4")
            m.Put("programme/lecteur média/marqueur temps.txt", "3")
            m.Put("programme/lecteur média/Marqueur/autre.txt", "00:10", "10")
            m.Put("programme/lecteur média/Marqueur/encore.txt", "00:10", "10")
            m.Put("programme/lecteur média/Marqueur/troisième.txt", "00:10", "10")
            Dim log = m.Run("lecteur média.exe", "MainWindowTests.Bookmarks")
            Assert.Contains("balloon: marqueur", log)
            Assert.Contains("added: 40", log)
            Assert.Contains("options: TabPage1", log)
            ' After the autosave, clip.txt holds '01:15' and 75 (1*60 + 15), replacing the
            ' bookmark added at 40.
            Assert.Equal({"01:15", "75"}, File.ReadAllLines(Path.Combine(m.PlayerData, "Marqueur", "clip.txt")))
        End Using
    End Sub

    Public Shared Sub Bookmarks()
        Dim f = Player.MainWindow()
        Dim ax As Object = Ctl(f, "AxWindowsMediaPlayer1")
        Dim icon = CType(Ctl(f, "NotifyIcon1"), NotifyIcon)
        Log("balloon: " & OnUi(Of String)(f, Function() icon.BalloonTipTitle))
        Open(f, "OuvrirUnFicherToolStripMenuItem", "OpenFileDialog2", Home("clip.mp4"))
        WaitFor(Function() OnUi(Of String)(f, Function() f.Text).EndsWith("clip"), "clip not playing")
        ' The position is set in seconds before each save: 40 for the bookmark added through
        ' Form93, then 75 for the autosave.
        OnUi(f, Sub() ax.Ctlcontrols.currentPosition = 40)
        Click(f, "AjoutéUnMarqueurToolStripMenuItem")
        Click(WaitForm("Form93"), "Button1")
        Answer()
        Log("added: " & File.ReadAllLines(Data("Marqueur/clip.txt"))(1))
        OnUi(f, Sub()
                    ax.Ctlcontrols.currentPosition = 75
                    ' Timer5min is restarted with a 300 ms interval so its save runs during the
                    ' wait below.
                    Ctl(f, "Timer5min").Interval = 300
                    Ctl(f, "Timer5min").Start()
                End Sub)
        WaitFor(Function() File.ReadAllText(Data("Marqueur/clip.txt")).Contains("75"), "no autosave")
        Threading.Thread.Sleep(500)
        ' Form3 opens modal: the click is not waited for.
        OnUi(f, Sub() icon.BalloonTipTitle = "marqueur")
        ' OnBalloonTipClicked is non-public on NotifyIcon, so it is invoked through reflection and
        ' posted to the form's thread.
        f.BeginInvoke(New Action(Sub() GetType(NotifyIcon).GetMethod("OnBalloonTipClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(icon, {EventArgs.Empty})))
        Dim options As Form = WaitForm("Form3")
        ' The options must open on TabPage1 of ChromeTabcontrol1.
        Log("options: " & OnUi(Of String)(options, Function() CStr(Ctl(options, "ChromeTabcontrol1").SelectedTab.Name)))
    End Sub

    <Fact>
    Public Sub Media_information_about_and_shortcuts_windows_show_the_player()
        Using m = NewMachine("clip.mp4")
            Dim log = m.Run("lecteur média.exe", "MainWindowTests.InfoWindows")
            Assert.Contains("info: nom: clip", log)
            Assert.Contains("about: version: ", log)
            Assert.Contains("shortcuts: 8", log)
        End Using
    End Sub

    Public Shared Sub InfoWindows()
        Dim f = Player.MainWindow()
        Open(f, "OuvrirUnFicherToolStripMenuItem", "OpenFileDialog2", Home("clip.mp4"))
        WaitFor(Function() OnUi(Of String)(f, Function() f.Text).EndsWith("clip"), "clip not playing")
        Click(f, "InformationDuMédiaToolStripMenuItem")
        Dim info = WaitForm("Form5")
        Log("info: " & Get_(info, "Label1", "Text"))
        Click(info, "Button1")
        Click(f, "AProposDuLecteurToolStripMenuItem1")
        Dim about = WaitForm("Form6")
        Log("about: " & Get_(about, "Label2", "Text"))
        Click(about, "Button1")
        ' F12 opens the shortcuts window raccourci modally, so the key is raised without waiting.
        ' The asserts expect 8 entries in it.
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.F12), wait:=False)
        Dim shortcuts = WaitForm("raccourci")
        Log("shortcuts: " & OnUi(Of Integer)(shortcuts, Function() CType(Ctl(shortcuts, "ListBox1"), ListBox).Items.Count))
    End Sub

    <Fact>
    Public Sub Welcome_screen_then_the_idle_close_which_playback_holds_off()
        Using m = NewMachine("clip.mp4")
            ' With start page.txt at 0 the welcome window Form77 shows at start, and the asserts
            ' then expect 14 as the file's first line.
            m.Put("programme/lecteur média/start page.txt", "0")
            Dim log = m.Run("lecteur média.exe", "MainWindowTests.WelcomeIdle")
            Assert.Contains("welcome: Form134", log)
            Assert.Equal("14", File.ReadAllLines(Path.Combine(m.PlayerData, "start page.txt"))(0))
            Assert.Contains("idle: Form78", log)
            ' Timer4 sets the countdown back to 10800 while playing; Timer6 may have lowered it since.
            Assert.InRange(CInt(log.Split({"playing: "}, StringSplitOptions.None)(1).Split(vbLf)(0)), 10790, 10800)
        End Using
    End Sub

    Public Shared Sub WelcomeIdle()
        ' Form77 is given up to 60 seconds to appear.
        Dim welcome = WaitForm("Form77", 60)
        OnUi(welcome, Sub() Ctl(welcome, "CheckBox1").Checked = True)
        Click(welcome, "Button1")
        Log("welcome: " & WaitForm("Form134").Name)
        Dim f = Player.MainWindow()
        ' min is a public field of the main window that counts down to the idle close. Setting it
        ' to 2 must bring up Form78 within the 10-second wait.
        OnUi(f, Sub() f.GetType().GetField("min").SetValue(f, 2))
        Dim idle = WaitForm("Form78", 10)
        Log("idle: " & idle.Name)
        Click(idle, "Button2")
        Open(f, "OuvrirUnFicherToolStripMenuItem", "OpenFileDialog2", Home("clip.mp4"))
        WaitFor(Function() OnUi(Of String)(f, Function() f.Text).EndsWith("clip"), "clip not playing")
        ' While media plays, the countdown is set back to 10800 even after being lowered to 5.
        ' After 2.5 s the value read is therefore near 10800, not near 5.
        OnUi(f, Sub() f.GetType().GetField("min").SetValue(f, 5))
        Threading.Thread.Sleep(2500)
        Log("playing: " & OnUi(Of Integer)(f, Function() CInt(f.GetType().GetField("min").GetValue(f))))
    End Sub

    <Fact>
    Public Sub Changing_profile_restarts_the_player_through_rememarage()
        Using m = NewMachine()
            ' After the profile change, the test waits for a window titled 'lecteur média' from
            ' the restarted player.
            m.Run("lecteur média.exe", "MainWindowTests.ChangeProfile")
            m.WaitForWindow("lecteur média")
        End Using
    End Sub

    Public Shared Sub ChangeProfile()
        Dim f = Player.MainWindow()
        Click(f, "ChangerDeProfilsToolStripMenuItem")
        ' The sleep keeps this run alive while the profile change restarts the player.
        Threading.Thread.Sleep(10000)
    End Sub

    <Fact>
    Public Sub The_episode_buttons_move_in_the_queued_playlist()
        Using m = NewMachine("e1.mp4", "e2.mp4", "e3.mp4")
            Dim log = m.Run("lecteur média.exe", "MainWindowTests.Episodes")
            Assert.Contains("next: e2 next: e3 next: e3 previous: e2", log)
        End Using
    End Sub

    Public Shared Sub Episodes()
        Dim f = Player.MainWindow()
        Dim ax As Object = Ctl(f, "AxWindowsMediaPlayer1")
        ' What Form181 does after listing a season's files.
        OnUi(f, Sub()
                    ax.URL = Home("e1.mp4")
                    ' e1 is set as the URL, and e2 and e3 are appended to the current playlist,
                    ' giving a queue of three.
                    ax.currentPlaylist.appendItem(ax.newMedia(Home("e2.mp4")))
                    ax.currentPlaylist.appendItem(ax.newMedia(Home("e3.mp4")))
                    Ctl(f, "GunaAdvenceButton1").Show()
                    Ctl(f, "GunaAdvenceButton2").Show()
                End Sub)
        Dim seen = ""
        ' GunaAdvenceButton2 moves to the next media and GunaAdvenceButton1 to the previous one.
        ' Three nexts from e1 reach e3 and stay there at the end of the list, then one previous
        ' goes back to e2.
        For Each button In {"GunaAdvenceButton2", "GunaAdvenceButton2", "GunaAdvenceButton2", "GunaAdvenceButton1"}
            OnUi(f, Sub() Ctl(f, button).PerformClick())
            seen &= If(button.EndsWith("2"), " next: ", " previous: ") & OnUi(Of String)(f, Function() CStr(ax.currentMedia.name))
        Next
        Log(seen.Trim())
    End Sub

    <Fact>
    Public Sub Form136_plays_pauses_stops_its_radio_and_closes_to_the_exit_screen()
        Using m = NewMachine("clip.mp4")
            ' interface.txt at 0 selects Form136, which Player.MainWindow then returns as the main
            ' window.
            m.Put("programme/lecteur média/paramètres/interface.txt", "0")
            m.Put("programme/lecteur média/radio/Jazz/flux.txt", "http://radio.example/jazz.mp3")
            Dim log = m.Run("lecteur média.exe", "MainWindowTests.Form136Jobs")
            Assert.Contains("open: lecteur média: clip 3 pause: 2 play: 3 full: True stop: 1", log)
            Assert.Contains("radio: Lecteur média portable: Jazz http://radio.example/jazz.mp3", log)
            Assert.Contains("idle: 107", log)
            ' The first line of lançer.txt must read 0 after this start.
            Assert.Equal("0", File.ReadAllLines(Path.Combine(m.PlayerData, "lançer.txt"))(0))
            Assert.Contains("Jazz : ", File.ReadAllText(Path.Combine(m.PlayerData, "historique.txt")))
        End Using
    End Sub

    Public Shared Sub Form136Jobs()
        Dim f = Player.MainWindow()
        Dim ax As Object = Ctl(f, "AxWindowsMediaPlayer1")
        Dim state = Function() OnUi(Of Integer)(f, Function() CInt(ax.playState)).ToString()
        Log("idle: " & OnUi(Of Integer)(f, Function() CInt(f.GetType().GetField("min").GetValue(f))))
        ' GunaPictureBox1 shows OpenFileDialog2 modally, so its click is posted without waiting
        ' and Choose answers the dialog.
        Raise(CType(Ctl(f, "GunaPictureBox1"), Control), "OnClick", EventArgs.Empty, wait:=False)
        Choose(CType(Ctl(f, "OpenFileDialog2"), CommonDialog), Home("clip.mp4"))
        Dim line = "open: " & OnUi(Of String)(f, Function() f.Text) & " " & state()
        Raise(CType(Ctl(f, "PictureBox4"), Control), "OnClick", EventArgs.Empty)
        line &= " pause: " & state()
        Raise(CType(Ctl(f, "PictureBox7"), Control), "OnClick", EventArgs.Empty)
        line &= " play: " & state()
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.F11))
        line &= " full: " & OnUi(Of Boolean)(f, Function() CBool(ax.fullScreen))
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        ' Escape leaves full screen first. PictureBox5 then stops playback, and the state reads 1.
        Raise(CType(Ctl(f, "PictureBox5"), Control), "OnClick", EventArgs.Empty)
        Log(line & " stop: " & state())
        OnUi(f, Sub() Ctl(f, "GunaComboBox1").SelectedItem = "Jazz")
        Log("radio: " & OnUi(Of String)(f, Function() f.Text & " " & ax.URL))
        ' Close is posted from inside the UI thread, so OnUi returns before the closing runs and
        ' the exit screen fermature can be waited for.
        OnUi(f, Sub() f.BeginInvoke(New Action(Sub() f.Close())))
        WaitForm("fermature")
        ' The 20-second sleep keeps this run alive while the exit screen runs.
        Threading.Thread.Sleep(20000)
    End Sub
End Class
