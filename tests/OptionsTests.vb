Imports System.IO.Compression
Imports System.Reflection

' 003, the options window (Form3) and what it opens: settings, bookmarks and history, backups,
' configuration export/import, profiles, parental control; Form84 and Form134.
Public Class OptionsTests

    ' In a scenario: Form3 opened from the main window's options item.
    Public Shared Function Options(main As Form, Optional item As String = "OuvrirLesOptionToolStripMenuItem") As Object
        ' An item that is a PictureBox has no PerformClick, so its protected OnClick is invoked by
        ' reflection and queued on main's UI thread.
        If TypeOf Ctl(main, item) Is PictureBox Then
            Dim picture As Object = Ctl(main, item)
            main.BeginInvoke(New Action(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(picture, {EventArgs.Empty})))
        Else
            Click(main, item)
        End If
        ' Either way Form3 is waited for, so callers always get the options window back.
        Return WaitForm("Form3")
    End Function

    ' In a scenario: the window under a modal one that closes it (Form182 closes Form177, Form22
    ' closes Form23) is seen to close.
    Private Shared Sub Closed(g As Form)
        ' Being disposed or just hidden both count as closed, since the closing form may use
        ' either.
        WaitFor(Function() g.IsDisposed OrElse Not g.Visible, g.Name & " left open")
    End Sub

    ' In a scenario: shows the tab of Form3 that holds the buttons to click.
    Private Shared Sub Tab(f As Object, page As String)
        ' SelectedTab is set on Form3's UI thread, because buttons on hidden tabs are not meant to
        ' be clicked.
        OnUi(f, Sub() Ctl(f, "ChromeTabcontrol1").SelectedTab = Ctl(f, page))
    End Sub

    Private Shared Function Items(f As Object, list As String) As String
        ' Items are sorted before joining, so the logged list does not depend on list order:
        ' history lines "vu hier" and "vu avant-hier" log as "vu avant-hier,vu hier".
        Return OnUi(Of String)(f, Function() String.Join(",", CType(Ctl(f, list), ListBox).Items.Cast(Of String).OrderBy(Function(x) x)))
    End Function

    Private Shared Function Holds(file As String, text As String) As Boolean
        ' A missing file gives False rather than an exception, so Holds can be polled by WaitFor
        ' while a restore has not yet written the file.
        Return IO.File.Exists(file) AndAlso IO.File.ReadAllText(file).Trim() = text
    End Function

    Private Shared Function Lines(m As Machine, file As String) As String()
        ' Paths are relative to the player's data folder, so "../lecteur média backup/..." reaches
        ' the backup program's folder beside it.
        Return IO.File.ReadAllLines(Path.Combine(m.PlayerData, file))
    End Function

    <Fact>
    Public Sub Settings_are_saved_and_read_at_the_next_start()
        Using m = NewPlayer()
            Dim log = m.Run("lecteur média.exe", "OptionsTests.ChangeSettings")
            Assert.Contains("tab: TabPage6", log)
            Assert.Contains("msgbox: les paramètres ont êtê enregistrer", log)
            ' Each settings file is checked by its first line, except settings1.txt, whose seven
            ' lines are compared in full.
            Assert.Equal("2", Lines(m, "théme.txt")(0))
            Assert.Equal("0", Lines(m, "notification.txt")(0))
            ' The leading "40" is the volume set through NumericUpDown1 in the scenario.
            Assert.Equal({"40", "0", "0", "0", "1", "1", "10"}, Lines(m, "settings1.txt"))
            Assert.Equal("0", Lines(m, "paramètres/interface.txt")(0))
            Assert.Equal("1", Lines(m, "paramètres/mis a jour automatique.txt")(0))
            Assert.Equal("1", Lines(m, "paramètres/canal.txt")(0))
            ' The second run starts the player again to check that the saved values are read back
            ' at start.
            log = m.Run("lecteur média.exe", "OptionsTests.SettingsRead")
            ' The main window must be Form136 showing the volume as "40%", with GunaComboBox1
            ' hidden and Timer10min running.
            Assert.Contains("main: Form136 volume: 40% radios: False autosave: True", log)
            ' Form3 reopens on the same tab, with a BackColor red of 64 under the saved theme,
            ' volume 40, and ComboBox3 at index 1.
            Assert.Contains("tab: TabPage6 dark: 64 volume: 40 interface: 1", log)
        End Using
    End Sub

    Public Shared Sub ChangeSettings()
        Dim f As Object = Options(MainWindow())
        Log("tab: " & OnUi(Of String)(f, Function() Ctl(f, "ChromeTabcontrol1").SelectedTab.Name))
        ' All the controls are changed in one UI call, before Button1 saves them.
        OnUi(f, Sub()
                    Ctl(f, "ComboBox1").SelectedIndex = 1
                    Ctl(f, "CheckBox1").Checked = False
                    Ctl(f, "NumericUpDown1").Value = 40
                    Ctl(f, "CheckBox2").Checked = False
                    Ctl(f, "CheckBox3").Checked = False
                    Ctl(f, "CheckBox4").Checked = True
                    Ctl(f, "CheckBox5").Checked = True
                    Ctl(f, "ComboBox2").SelectedIndex = 3
                    Ctl(f, "ComboBox3").SelectedIndex = 1
                    Ctl(f, "CheckBox6").Checked = True
                    Ctl(f, "ComboBox4").SelectedIndex = 1
                End Sub)
        Click(f, "Button1")
        ' This closes the "enregistrer" confirmation that the test expects.
        Answer()
    End Sub

    Public Shared Sub SettingsRead()
        Dim main As Object = MainWindow()
        Log(OnUi(Of String)(main, Function() $"main: {main.Name} {Ctl(main, "Label1").Text} radios: {Ctl(main, "GunaComboBox1").Visible} autosave: {Ctl(main, "Timer10min").Enabled}"))
        ' This time the options are opened through GunaPictureBox2, which goes through the
        ' PictureBox branch of Options.
        Dim f As Object = Options(main, "GunaPictureBox2")
        Log(OnUi(Of String)(f, Function() $"tab: {Ctl(f, "ChromeTabcontrol1").SelectedTab.Name} dark: {f.BackColor.R} volume: {Ctl(f, "NumericUpDown1").Value} interface: {Ctl(f, "ComboBox3").SelectedIndex}"))
    End Sub

    <Fact>
    Public Sub Bookmarks_balloon_opens_the_bookmarks_to_delete_and_the_history_lists()
        Using m = NewPlayer()
            For Each name In {"film a", "film b", "film c"}
                ' Three bookmark files of "125" each, plus the marqueur temps setting, give the
                ' bookmark balloon at start.
                m.Put($"programme/lecteur média/Marqueur/{name}.txt", "125")
            Next
            m.Put("programme/lecteur média/marqueur temps.txt", "3")
            m.Put("programme/lecteur média/historique.txt", "vu hier", "vu avant-hier")
            Dim log = m.Run("lecteur média.exe", "OptionsTests.Bookmarks")
            ' Opened from the balloon, Form3 must show TabPage1, list the three bookmarks and
            ' count them in Label7.
            Assert.Contains("tab: TabPage1 film a,film b,film c / nombre de marqueur: 3", log)
            Assert.Contains("after one: film a,film c", log)
            Assert.Contains("after all: ", log)
            ' Deleting all bookmarks must also empty the Marqueur folder on disk.
            Assert.Empty(Directory.GetFiles(Path.Combine(m.PlayerData, "Marqueur")))
            Assert.Contains("history: vu avant-hier,vu hier", log)
            Assert.Contains("cleared: ", log)
            ' Clearing the history must leave historique.txt empty.
            Assert.Equal("", IO.File.ReadAllText(Path.Combine(m.PlayerData, "historique.txt")).Trim())
        End Using
    End Sub

    Public Shared Sub Bookmarks()
        Dim main As Object = MainWindow()
        Dim icon As NotifyIcon = CType(Ctl(main, "NotifyIcon1"), NotifyIcon)
        ' The balloon's title is polled until it reads "marqueur", so the click below goes to the
        ' bookmark balloon and not another one.
        WaitFor(Function() icon.BalloonTipTitle = "marqueur", "no bookmark balloon")
        ' OnBalloonTipClicked is raised by reflection on main's UI thread, just as a click on the
        ' balloon would raise it, which opens Form3.
        main.BeginInvoke(New Action(Sub() GetType(NotifyIcon).GetMethod("OnBalloonTipClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(icon, {EventArgs.Empty})))
        Dim f As Object = WaitForm("Form3")
        Log(OnUi(Of String)(f, Function() $"tab: {Ctl(f, "ChromeTabcontrol1").SelectedTab.Name} {Items(f, "ListBox1")} / {Ctl(f, "Label7").Text}"))
        OnUi(f, Sub() Ctl(f, "ListBox1").SelectedItem = "film b")
        ' Button2 deletes only the selected "film b", leaving "film a,film c".
        OnUi(f, Sub() Ctl(f, "Button2").PerformClick())
        Log("after one: " & Items(f, "ListBox1"))
        Click(f, "Button3")
        ' Button3 clears all bookmarks once Yes is answered.
        Answer(DialogResult.Yes)
        Log("after all: " & Items(f, "ListBox1"))
        Tab(f, "TabPage18")
        Log("history: " & Items(f, "ListBox2"))
        Click(f, "Button5")
        ' Button5 on the history tab clears ListBox2 after Yes.
        Answer(DialogResult.Yes)
        Log("cleared: " & Items(f, "ListBox2"))
    End Sub

    ' In a scenario: the program's default instance of a form (My.Forms), made on the UI thread.
    Private Shared Function Instance(main As Form, name As String) As Object
        Return OnUi(Of Object)(main, Function()
                                         Dim flags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance
                                         ' The generated MyProject type is found by name in the
                                         ' player's assembly, and its Forms property is read
                                         ' statically.
                                         Dim forms = main.GetType().Assembly.GetTypes().First(Function(t) t.Name = "MyProject").GetProperty("Forms", flags).GetValue(Nothing)
                                         ' Reading the form's property on My.Forms creates the
                                         ' default instance if none exists, which is why this runs
                                         ' on main's UI thread.
                                         Return forms.GetType().GetProperty(name, flags).GetValue(forms)
                                     End Function)
    End Function

    Private Shared Function Backups(m As Machine) As String
        ' Backups live under the programs folder, beside the player and not in its data folder.
        Return Path.Combine(m.Programs, "lecteur média backup", "mes backup")
    End Function

    <Fact>
    Public Sub Backup_now_is_listed_then_one_is_deleted_and_one_restored_through_utilitaires()
        Using m = NewPlayer()
            m.Put("programme/lecteur média/Favoris/radio.txt", "avant")
            Dim old = Path.Combine(m.Home, "old")
            Directory.CreateDirectory(old)
            Directory.CreateDirectory(Backups(m))
            ' An empty folder is zipped as an older backup, giving the list one item before the
            ' run.
            ZipFile.CreateFromDirectory(old, Path.Combine(Backups(m), "vieille.zip"))
            Dim log = m.Run("lecteur média.exe", "OptionsTests.BackupNow")
            ' Before: only vieille.zip, Label41 hidden, and Button25 reading "créer une backup".
            Assert.Contains("before: vieille.zip / False créer une backup", log)
            ' After: the new dated zip sorts ahead of vieille.zip, Label41 shows, and Button25
            ' becomes "modifier la backup".
            Assert.Matches("after: lecteur média backup du [^,]*\.zip,vieille.zip / True modifier la backup", log)
            Assert.Contains("msgbox: la backup c'est éffectuer avec sucées", log)
            ' Single holds because vieille.zip is deleted by the scenario, so only the new backup
            ' is left.
            Dim made = Directory.GetFiles(Backups(m)).Single()
            Assert.Equal("1", Lines(m, "../lecteur média backup/configuration/lasted backup.txt")(0))
            Dim utilitaire = Lines(m, "../lecteur média backup/configuration/utilitaire.txt")
            Assert.Equal("1", utilitaire(0))
            ' utilitaire.txt's second line must end with the new backup's name, which is what the
            ' restore reads.
            Assert.EndsWith(Path.GetFileName(made), utilitaire(1))
            ' The restore is polled until radio.txt is back to "avant", with a longer limit than
            ' usual.
            WaitFor(Function() Holds(Path.Combine(m.PlayerData, "Favoris", "radio.txt"), "avant"), "not restored", 60)
            ' utilitaires, started by the player outside the driver, waits on its "restoration
            ' terminer" box: it runs again from the same utilitaire.txt under the driver, which
            ' answers it; it then starts the player again.
            Assert.Contains("utilitaires.exe", m.Started())
            m.Kill()
            ' The rerun under the driver answers the "restoration terminer" box, and the player is
            ' then expected to start again.
            Assert.Contains("msgbox: restoration terminer", m.Run("utilitaires.exe", "UtilitairesTests.AnswerRestored"))
            m.WaitForWindow("lecteur média")
        End Using
    End Sub

    Public Shared Sub BackupNow()
        Dim main = MainWindow()
        Dim f As Object = Options(main)
        ' state is a lambda, so each call reads the list, Label41 and Button25 as they are at that
        ' moment.
        Dim state = Function() OnUi(Of String)(f, Function() $"{Items(f, "ListBox5")} / {Ctl(f, "Label41").Visible} {Ctl(f, "Button25").Text}")
        Tab(f, "TabPage4")
        Log("before: " & state())
        Click(f, "Button25")
        Dim g = WaitForm("Form177")
        ' Button1 on Form177 makes the backup now; Closed then waits for Form177 to go.
        Click(g, "Button1")
        Answer()
        Closed(g)
        Log("after: " & state())
        OnUi(f, Sub() Ctl(f, "ListBox5").SelectedItem = "vieille.zip")
        ' Button31 deletes the selected vieille.zip once Yes is answered.
        Click(f, "Button31")
        Answer(DialogResult.Yes)
        ' radio.txt is changed to "après" so that only a real restore can bring back "avant".
        IO.File.WriteAllText(Path.Combine(Application.StartupPath, "lecteur média", "Favoris", "radio.txt"), "après")
        OnUi(f, Sub() Ctl(f, "ListBox5").SelectedIndex = 0) ' the one made now
        ' Button26 restores the selected backup after Yes; the restore itself is handed to
        ' utilitaires.
        Click(f, "Button26")
        Answer(DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub Scheduled_backup_is_written_by_Form177_and_made_by_Timer19()
        Using m = NewPlayer()
            ' The run gets 200 seconds, since it must last past the scheduled minute.
            Dim log = m.Run("lecteur média.exe", "OptionsTests.ScheduleBackup", seconds:=200)
            Dim config = Lines(m, "../lecteur média backup/configuration/configuration.txt")
            Assert.Equal({"1", "3"}, {config(0), config(4)})
            Assert.Contains($"scheduled {config(1)}h{config(2)}", log)
            ' Two backups are expected, one of them named after the scheduled time.
            Assert.Equal(2, Directory.GetFiles(Backups(m)).Length)
            Assert.Contains($" a {config(1)}h{config(2)}.zip", String.Join(",", Directory.GetFiles(Backups(m))))
            Assert.Contains("balloon: backup", log)
        End Using
    End Sub

    Public Shared Sub ScheduleBackup()
        Dim main As Object = MainWindow()
        Dim f As Object = Options(main)
        Tab(f, "TabPage4")
        ' At 45 s or later it sleeps into the next minute, as at 12:00:50 it sleeps (61-50) = 11 s
        ' to 12:00:01 past the minute, so at least 15 s remain before the scheduled minute begins.
        If Date.Now.Second >= 45 Then Threading.Thread.Sleep((61 - Date.Now.Second) * 1000)
        ' Only the hour and minute of at are used; its seconds are dropped when it is typed into
        ' Form177.
        Dim at = Date.Now.AddMinutes(1)
        Click(f, "Button25")
        Dim g As Object = WaitForm("Form177")
        OnUi(g, Sub()
                    Ctl(g, "ComboBox1").SelectedIndex = 1
                    Ctl(g, "NumericUpDown1").Value = at.Hour
                    Ctl(g, "NumericUpDown2").Value = at.Minute
                    Ctl(g, "ComboBox2").SelectedIndex = 3
                End Sub)
        Log($"scheduled {at.Hour}h{at.Minute}")
        Click(g, "Button1")
        Answer()
        Closed(g)
        ' Form3 is closed, so the scheduled backup must be made from the main window, which
        ' Timer19 does.
        OnUi(f, Sub() f.Close())
        Dim folder = Path.Combine(Application.StartupPath, "lecteur média backup", "mes backup")
        ' The wait allows up to 150, long enough to cross the scheduled minute.
        WaitFor(Function() Directory.GetFiles(folder).Length = 2, "no scheduled backup", 150)
        Threading.Thread.Sleep(1000)
        ' After a short pause, NotifyIcon1's balloon title is read, which the test expects to be
        ' "backup".
        Log("balloon: " & OnUi(Of String)(main, Function() Ctl(main, "NotifyIcon1").BalloonTipTitle))
    End Sub

    <Fact>
    Public Sub Configuration_is_exported_to_a_CLM_then_imported_and_the_player_restarts()
        Using m = NewPlayer()
            m.Put("programme/lecteur média/Favoris/radio.txt", "exporté")
            Directory.CreateDirectory(Path.Combine(m.Home, "export"))
            Dim log = m.Run("lecteur média.exe", "OptionsTests.ExportImport")
            Assert.Contains("Form180: True", log)
            Assert.Contains("msgbox: exportation terminé", log)
            ' The exported name must start with "configuration lecteur média" and end in .CLM.
            Assert.Matches("exported: configuration lecteur média .* Le .*\.CLM", log)
            ' After the import, radio.txt must be back to "exporté", and the player window must
            ' appear again.
            WaitFor(Function() Holds(Path.Combine(m.PlayerData, "Favoris", "radio.txt"), "exporté"), "not imported")
            m.WaitForWindow("lecteur média")
        End Using
    End Sub

    Public Shared Sub ExportImport()
        Dim f As Object = Options(MainWindow())
        ' The export folder sits beside the program's folder, matching the test's Home/export.
        Dim folder = Path.Combine(Application.StartupPath, "..", "export")
        Tab(f, "TabPage5")
        ' SelectedPath is set before Button16 shows the dialog, so Choose just accepts it.
        OnUi(f, Sub() Ctl(f, "FolderBrowserDialog1").SelectedPath = folder)
        Click(f, "Button16")
        Choose(Ctl(f, "FolderBrowserDialog1"))
        ' Form180 is read without settle, and its Visible is logged as soon as it is found.
        Log("Form180: " & WaitForm("Form180", settle:=False).Visible)
        Answer()
        ' The export folder was created empty, so the CLM is its only file.
        Dim clm = Directory.GetFiles(folder).Single()
        Log("exported: " & Path.GetFileName(clm))
        ' radio.txt is changed so that the import, not the export, is what brings back "exporté".
        IO.File.WriteAllText(Path.Combine(Application.StartupPath, "lecteur média", "Favoris", "radio.txt"), "changé")
        Click(f, "Button17")
        Choose(Ctl(f, "OpenFileDialog1"), clm)
        Answer()
        ' The sleep gives the import time to restart the player before the scenario ends.
        Threading.Thread.Sleep(5000)
    End Sub

    <Fact>
    Public Sub Importing_a_file_that_is_not_a_CLM_archive_keeps_the_data()
        Using m = NewPlayer()
            m.Put("programme/lecteur média/Favoris/radio.txt", "gardé")
            ' A text file with the .CLM extension, so the import must fail on its content.
            m.Put("pas une archive.CLM", "texte")
            Dim log = m.Run("lecteur média.exe", "OptionsTests.ImportNotAnArchive")
            Assert.Contains("msgbox: l'importation a échoué", log)
            ' The failed import must leave the favourites file as it was.
            Assert.Equal("gardé", File.ReadAllLines(Path.Combine(m.PlayerData, "Favoris", "radio.txt"))(0))
        End Using
    End Sub

    Public Shared Sub ImportNotAnArchive()
        Dim f As Object = Options(MainWindow())
        Tab(f, "TabPage5")
        Click(f, "Button17")
        Choose(Ctl(f, "OpenFileDialog1"), Path.Combine(Application.StartupPath, "..", "pas une archive.CLM"))
        Answer()
        Threading.Thread.Sleep(5000)
    End Sub

    <Fact>
    Public Sub Profiles_are_made_deleted_exported_imported_and_locked_by_a_password()
        Using m = NewPlayer()
            Dim chloe = Path.Combine(m.Home, "chloe")
            Directory.CreateDirectory(chloe)
            ' The profile to import holds nom.txt, default.txt and a photo copied from the
            ' existing profile, zipped under the name the export uses.
            IO.File.WriteAllText(Path.Combine(chloe, "nom.txt"), "Chloe" & vbCrLf)
            IO.File.WriteAllText(Path.Combine(chloe, "default.txt"), "0" & vbCrLf)
            IO.File.Copy(Path.Combine(m.PlayerData, "profils", "Alice", "photo.png"), Path.Combine(chloe, "photo.png"))
            ZipFile.CreateFromDirectory(chloe, Path.Combine(m.Home, "exportation du profil de Chloe.zip"))
            Directory.CreateDirectory(Path.Combine(m.Home, "export"))
            Dim log = m.Run("lecteur média.exe", "OptionsTests.Profiles")
            Assert.Contains("count: nombre de profils: 1", log)
            Assert.Contains("made: nombre de profils: 2", log)
            Assert.Contains("deleted: nombre de profils: 1", log)
            Assert.Contains("imported: nombre de profils: 2 switch: True", log)
            Assert.True(IO.File.Exists(Path.Combine(m.Home, "export", "exportation du profil de Alice.zip")))
            ' After making one, deleting it and importing one, the profils folder must hold
            ' exactly the first profile and the imported one.
            Assert.Equal({"Alice", "Chloe"}, Directory.GetDirectories(Path.Combine(m.PlayerData, "profils")).Select(Function(d) Path.GetFileName(d)).OrderBy(Function(d) d))
            Assert.False(IO.File.Exists(Path.Combine(m.PlayerData, "profils", "Chloe", "nom.txt")))
            ' Setting a password writes passe.txt in the first profile's folder.
            Assert.True(IO.File.Exists(Path.Combine(m.PlayerData, "profils", "Alice", "passe.txt")))
            ' The profile picker must be showing before the player is killed for the second run.
            m.WaitForWindow("selectionez le profils")
            m.Kill()
            log = m.Run("lecteur média.exe", "OptionsTests.PickLockedProfile")
            Assert.Contains("msgbox: mots de passe incorect", log)
            Assert.Contains("asked again: True", log)
            Assert.Contains("opened: Form1", log)
        End Using
    End Sub

    Public Shared Sub Profiles()
        Dim main = MainWindow()
        Dim f As Object = Options(main)
        Tab(f, "TabPage3")
        ' count re-reads Label43 on each call, so it logs the count after each step.
        Dim count = Function() OnUi(Of String)(f, Function() Ctl(f, "Label43").Text)
        Log("count: " & count())
        Click(f, "Button11")
        Dim g As Object = WaitForm("Form198")
        OnUi(g, Sub() Ctl(g, "TextBox1").Text = "Bob")
        Click(g, "Button1")
        Answer()
        Log("made: " & count())
        Click(f, "Button12")
        g = WaitForm("Form199")
        ' The profile made just before is the one chosen for deletion.
        OnUi(g, Sub() Ctl(g, "ComboBox1").SelectedItem = "Bob")
        Click(g, "Button1")
        Answer(DialogResult.Yes)
        ' The Yes confirms the deletion, then Answer closes the box that follows.
        Answer()
        Log("deleted: " & count())
        ' Home is the parent of the program's folder, where the test put the export folder and the
        ' zip.
        Dim home = Path.GetDirectoryName(Application.StartupPath)
        ' Form202's default instance is taken first, so its dialog path can be set before Button13
        ' shows it.
        Dim export As Object = Instance(main, "Form202")
        OnUi(main, Sub() Ctl(export, "FolderBrowserDialog1").SelectedPath = Path.Combine(home, "export"))
        Click(f, "Button13")
        Choose(Ctl(export, "FolderBrowserDialog1"))
        Answer()
        AfterModal(export)
        ' An earlier import that stopped midway left its temp folder.
        Dim temp = Path.Combine(Application.StartupPath, "lecteur média", "profils", "temp")
        ' A temp folder with a nom.txt is placed where the import works, as a stopped import would
        ' leave it.
        Directory.CreateDirectory(temp)
        IO.File.WriteAllText(Path.Combine(temp, "nom.txt"), "Chloe")
        Click(f, "Button14")
        Choose(Ctl(export, "OpenFileDialog1"), Path.Combine(home, "exportation du profil de Chloe.zip"))
        Answer()
        ' The profile switch item must be available once there are two profiles.
        Log("imported: " & count() & " switch: " & OnUi(Of Boolean)(main, Function() Ctl(main, "ChangerDeProfilsToolStripMenuItem").Available))
        Click(f, "Button38")
        g = WaitForm("Form201")
        OnUi(g, Sub()
                    ' Form201 takes the password twice, in both boxes.
                    Ctl(g, "TextBox1").Text = "secret"
                    Ctl(g, "TextBox2").Text = "secret"
                End Sub)
        Click(g, "Button1")
        Answer()
        OnUi(f, Sub() f.Close())
        ' Switching profile brings up the picker that the test waits for before killing the
        ' player.
        Click(main, "ChangerDeProfilsToolStripMenuItem")
        Threading.Thread.Sleep(5000)
    End Sub

    Public Shared Sub PickLockedProfile()
        Dim picker As Form = WaitForm("Form197")
        Dim list As Object = Ctl(picker, "ComboBox1")
        ' The selection is queued with BeginInvoke, so the scenario can go on while the selection
        ' opens Form200.
        picker.BeginInvoke(New Action(Sub() list.SelectedItem = "Alice"))
        Dim g As Object = WaitForm("Form200")
        OnUi(g, Sub() Ctl(g, "TextBox1").Text = "faux")
        Click(g, "Button1")
        ' The wrong password gives the "incorect" box, and Form200 must stay visible for another
        ' try.
        Answer()
        Log("asked again: " & OnUi(Of Boolean)(g, Function() g.Visible))
        OnUi(g, Sub() Ctl(g, "TextBox1").Text = "secret")
        Click(g, "Button1")
        ' After the right password, Form1 is waited for with a longer limit.
        Log("opened: " & WaitForm("Form1", 30).Name)
    End Sub

    <Fact>
    Public Sub Parental_control_locks_the_history_behind_its_password()
        Using m = NewPlayer()
            Dim log = m.Run("lecteur média.exe", "OptionsTests.Parental")
            ' Form23 must be in its create mode, with the confirmation box TextBox2 shown.
            Assert.Contains("Form23: créer le mots de passe du contrôle parental: True", log)
            ' With the two switches set, Form3 loses its history tab, the films item is hidden and
            ' the series item is still shown.
            Assert.Contains("history tab: False films: False series: True", log)
            Assert.Equal({"0", "1", "0", "1", "0", "0", "0"}, Lines(m, "Contrôle parental/option.txt"))
            ' Once a password is set, pass.txt no longer holds "0".
            Assert.NotEqual("0", Lines(m, "Contrôle parental/pass.txt")(0))
            Assert.Contains("msgbox: mots de passe incorect", log)
            Assert.Contains("history: Form29", log)
        End Using
    End Sub

    Public Shared Sub Parental()
        Dim main = MainWindow()
        Dim f As Object = Options(main)
        Tab(f, "TabPage3")
        Click(f, "Button15")
        Dim g As Object = WaitForm("Form23")
        Log(OnUi(Of String)(g, Function() $"Form23: {Ctl(g, "Label1").Text} {Ctl(g, "TextBox2").Visible}"))
        OnUi(g, Sub()
                    Ctl(g, "TextBox1").Text = "parent"
                    Ctl(g, "TextBox2").Text = "parent"
                End Sub)
        Click(g, "Button1")
        ' Confirming the new password opens Form22, whose switches set what is locked.
        Dim h As Object = WaitForm("Form22")
        OnUi(h, Sub()
                    Ctl(h, "GunaGoogleSwitch2").Checked = True
                    Ctl(h, "GunaGoogleSwitch4").Checked = True
                End Sub)
        ' Closing Form22 is what closes Form23, which Closed checks below.
        OnUi(h, Sub() h.Close())
        Threading.Thread.Sleep(500)
        ' Both windows are read through main's thread after a short pause, once Form22's changes
        ' are applied.
        Log(OnUi(Of String)(main, Function() $"history tab: {Ctl(f, "ChromeTabcontrol1").TabPages.Contains(Ctl(f, "TabPage18"))} films: {Ctl(main, "FilmStreamingToolStripMenuItem").Available} series: {Ctl(main, "SériesStreamingToolStripMenuItem").Available}"))
        Closed(g)
        OnUi(f, Sub() f.Close())
        Click(main, "HistoriqueToolStripMenuItem")
        g = WaitForm("Form24")
        OnUi(g, Sub() Ctl(g, "TextBox1").Text = "faux")
        Click(g, "Button1")
        ' The wrong password gives the "incorect" box; the right one then opens Form29.
        Answer()
        OnUi(g, Sub() Ctl(g, "TextBox1").Text = "parent")
        Click(g, "Button1")
        Log("history: " & WaitForm("Form29").Name)
    End Sub

    <Fact>
    Public Sub Form84_offers_the_utilitaires_when_the_start_fails()
        Using m = NewPlayer()
            ' An empty lançer.txt, with these other files, sets up a start that fails and brings
            ' up Form84.
            m.Put("programme/lecteur média/lançer.txt", "")
            m.Put("programme/lecteur média/théme.txt", "1")
            Directory.CreateDirectory(Path.Combine(m.PlayerData, "paramètres", "widgets"))
            Directory.CreateDirectory(Backups(m))
            m.Put("programme/lecteur média backup/configuration/utilitaire.txt", "0", "0")
            Dim log = m.Run("lecteur média.exe", "OptionsTests.StartFails")
            ' Form84 must not be hidden under a visible Form4.
            Assert.Contains("shown: Form84 covered: False", log)
            ' Form84's button must start the utilitaires window.
            m.WaitForWindow("utilitaire v1.1")
        End Using
    End Sub

    Public Shared Sub StartFails()
        Dim f = WaitForm("Form84")
        Log("shown: " & f.Name & " covered: " & Application.OpenForms.Cast(Of Form).Any(Function(g) g.Name = "Form4" AndAlso g.Visible))
        Click(f, "Button1")
        ' The sleep lets Form84 start utilitaires before the scenario ends.
        Threading.Thread.Sleep(5000)
    End Sub

    <Fact>
    Public Sub Welcome_screen_opens_Form134_which_saves_theme_and_interface()
        Using m = NewPlayer()
            ' start page "0" shows the welcome screen, Form77, at start.
            m.Put("programme/lecteur média/start page.txt", "0")
            Dim log = m.Run("lecteur média.exe", "OptionsTests.Welcome")
            ' Form134 opens with the light theme and the classic interface checked.
            Assert.Contains("Form134: light True classic True", log)
            Assert.Contains("msgbox: vos choix seront appliquer au prochain démarrage du lecteur", log)
            ' Choosing RadioButton2 and RadioButton4 saves theme "2" and interface "0".
            Assert.Equal("2", Lines(m, "théme.txt")(0))
            Assert.Equal("0", Lines(m, "paramètres/interface.txt")(0))
        End Using
    End Sub

    Public Shared Sub Welcome()
        ' Form77 is waited for with a longer limit, since it comes up during the player's start.
        Click(WaitForm("Form77", 60), "Button1")
        Dim g As Object = WaitForm("Form134")
        Log(OnUi(Of String)(g, Function() $"Form134: light {Ctl(g, "RadioButton1").Checked} classic {Ctl(g, "RadioButton3").Checked}"))
        OnUi(g, Sub()
                    Ctl(g, "RadioButton2").Checked = True
                    Ctl(g, "RadioButton4").Checked = True
                End Sub)
        Click(g, "Button1")
        Answer()
    End Sub
End Class
