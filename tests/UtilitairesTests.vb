Imports System.IO.Compression

' 002, utilitaires.exe: the restore, reset and backup jobs, each run from the program's start.
Public Class UtilitairesTests

    ' The player (portable, profile Alice) with its data as it leaves it beside it, a backup of
    ' it in "mes backup" and utilitaire.txt: the utilities run from its folder.
    Private Shared Function NewUser(utilitaire As String, Optional theme As String = "1") As Machine
        ' Programs is HOME/programme, so these files go into PlayerData. The restore must remove
        ' historique.txt ("ancien"), because the backup does not hold it.
        Dim m = NewPlayer()
        m.Put("programme/lecteur média/théme.txt", theme)
        m.Put("programme/lecteur média/historique.txt", "ancien")
        Directory.CreateDirectory(Path.Combine(m.PlayerData, "paramètres", "widgets"))
        ' The backup is built from the player's own profils and start page.txt, plus théme "2" and
        ' Favoris/radio.txt "sauvegardé", and zipped as backup 1.zip.
        Dim source = Path.Combine(m.Home, "source")
        FileIO.FileSystem.CopyDirectory(Path.Combine(m.PlayerData, "profils"), Path.Combine(source, "profils"))
        File.Copy(Path.Combine(m.PlayerData, "start page.txt"), Path.Combine(source, "start page.txt"))
        Directory.CreateDirectory(Path.Combine(source, "Favoris"))
        File.WriteAllText(Path.Combine(source, "théme.txt"), "2")
        File.WriteAllText(Path.Combine(source, "Favoris", "radio.txt"), "sauvegardé")
        Directory.CreateDirectory(MesBackup(m))
        ZipFile.CreateFromDirectory(source, Path.Combine(MesBackup(m), "backup 1.zip"))
        ' The argument is split on "|": "1|" gives the lines "1" and "", and "2|0" gives "2" and
        ' "0". Put ends each line with CRLF.
        m.Put("programme/lecteur média backup/configuration/utilitaire.txt", utilitaire.Split("|"c))
        Return m
    End Function

    Private Shared Function MesBackup(m As Machine) As String
        Return Path.Combine(m.Programs, "lecteur média backup", "mes backup")
    End Function

    Private Shared Function Utilitaire(m As Machine) As String
        Return Path.Combine(m.Programs, "lecteur média backup", "configuration", "utilitaire.txt")
    End Function

    ' The backup is in the data folder, and the player came back to its main window.
    Private Shared Sub AssertRestored(m As Machine)
        Assert.Equal("sauvegardé", File.ReadAllText(Path.Combine(m.PlayerData, "Favoris", "radio.txt")))
        Assert.False(File.Exists(Path.Combine(m.PlayerData, "historique.txt")))
        m.WaitForWindow("lecteur média")
    End Sub

    <Fact>
    Public Sub Form1_lists_the_backups_in_the_dark_theme()
        ' Theme "2" is expected to give a form whose BackColor red channel is 64.
        Using m = NewUser("0|0", theme:="2")
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.ListBackups")
            Assert.Contains("backups: backup 1.zip", log)
            Assert.Contains("color: 64", log)
        End Using
    End Sub

    Public Shared Sub ListBackups()
        Dim f As Object = WaitForm("Form1")
        ' The ListBox items are joined with commas; with one backup, only "backup 1.zip" is
        ' logged.
        Log("backups: " & OnUi(Of String)(f, Function() String.Join(",", CType(Ctl(f, "ListBox1"), ListBox).Items.Cast(Of Object))))
        Log("color: " & OnUi(Of Integer)(f, Function() f.BackColor.R))
    End Sub

    <Fact>
    Public Sub Utilitaire_txt_1_restores_the_backup_it_names_and_restarts_the_player()
        Using m = NewUser("1|")
            ' This replaces the "1|" written by NewUser with "1" and the full path of the zip.
            ' After the restore, the file must read "0","0".
            File.WriteAllLines(Utilitaire(m), {"1", Path.Combine(MesBackup(m), "backup 1.zip")})
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.AnswerRestored")
            Assert.Contains("msgbox: restoration terminer", log)
            Assert.Equal({"0", "0"}, File.ReadAllLines(Utilitaire(m)))
            AssertRestored(m)
        End Using
    End Sub

    Public Shared Sub AnswerRestored()
        Answer()
        Threading.Thread.Sleep(5000)
    End Sub

    <Fact>
    Public Sub Utilitaire_txt_2_puts_back_the_previous_version_and_restarts_it()
        Using m = NewUser("2|0")
            ' The player installed in its folder (appli.txt) with its own data: the programs and a
            ' version.txt that the previous version (the zip) holds too, with another text.
            Dim install = Path.Combine(m.Home, "install")
            ' CopyDirectory copies everything, including the "lecteur média" data subfolder.
            ' garde.txt exists only in the install, so its survival shows the previous version is
            ' laid over the folder, not swapped for it.
            FileIO.FileSystem.CopyDirectory(m.Programs, install)
            File.WriteAllText(Path.Combine(install, "version.txt"), "nouvelle")
            Directory.CreateDirectory(Path.Combine(install, "plugins"))
            File.WriteAllText(Path.Combine(install, "plugins", "garde.txt"), "garde")
            File.WriteAllText(Path.Combine(install, "plugins", "module.txt"), "nouvelle")
            ' appli.txt under PlayerData points the utilities at the install folder, not at
            ' Programs.
            m.Put("programme/lecteur média/mis a jours/appli.txt", install)
            Dim old = Path.Combine(m.Home, "old")
            Directory.CreateDirectory(old)
            ' Only top-level files go into the old version, so its zip holds no data folder.
            For Each file In Directory.GetFiles(m.Programs)
                IO.File.Copy(file, Path.Combine(old, Path.GetFileName(file)))
            Next
            File.WriteAllText(Path.Combine(old, "version.txt"), "ancienne")
            Directory.CreateDirectory(Path.Combine(old, "plugins"))
            File.WriteAllText(Path.Combine(old, "plugins", "module.txt"), "ancienne")
            Dim zip = Path.Combine(m.PlayerData, "mis a jours", "version présédante", "version présédante.zip")
            Directory.CreateDirectory(Path.GetDirectoryName(zip))
            ZipFile.CreateFromDirectory(old, zip)
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.AnswerRestored")
            Assert.Contains("msgbox: restoration terminer", log)
            Assert.Equal("ancienne", File.ReadAllText(Path.Combine(install, "version.txt")))
            Assert.True(File.Exists(Path.Combine(install, "plugins", "garde.txt")))
            Assert.Equal("ancienne", File.ReadAllText(Path.Combine(install, "plugins", "module.txt")))
            ' The zip of the previous version must be deleted once it is put back.
            Assert.False(File.Exists(zip))
            m.WaitForWindow("lecteur média")
        End Using
    End Sub

    <Fact>
    Public Sub Button1_imports_a_configuration_zip_then_starts_the_player()
        Using m = NewUser("0|0")
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.ImportConfiguration")
            Assert.Contains("msgbox: importation ternminez", log)
            AssertRestored(m)
        End Using
    End Sub

    <Fact>
    Public Sub Button1_refuses_a_file_that_is_not_a_zip_and_keeps_the_data()
        Using m = NewUser("0|0")
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.ImportNotAZip")
            Assert.Contains("msgbox: le fichier sélectionné n'est pas une configuration valide", log)
            Assert.DoesNotContain("importation ternminez", log)
            ' The first line of historique.txt still reads "ancien", so the refused file changed
            ' nothing.
            Assert.Equal("ancien", File.ReadAllLines(Path.Combine(m.PlayerData, "historique.txt"))(0))
        End Using
    End Sub

    Public Shared Sub ImportNotAZip()
        Dim f As Object = WaitForm("Form1")
        ' Application.StartupPath is the driver's folder, which Run places beside the program,
        ' that is Programs. The file picked is utilitaire.txt, a text file, not a zip.
        OnUi(f, Sub() Ctl(f, "OpenFileDialog1").FileName = Path.Combine(Application.StartupPath, "lecteur média backup", "configuration", "utilitaire.txt"))
        Click(f, "Button1")
        Answer()
        Answer(DialogResult.Yes)
        Choose(Ctl(f, "OpenFileDialog1"), Ctl(f, "OpenFileDialog1").FileName)
        Answer()
    End Sub

    Public Shared Sub ImportConfiguration()
        Dim f As Object = WaitForm("Form1")
        ' The same flow as ImportNotAZip, but the file picked is the backup zip; it has one more
        ' answer at the end.
        OnUi(f, Sub() Ctl(f, "OpenFileDialog1").FileName = Path.Combine(Application.StartupPath, "lecteur média backup", "mes backup", "backup 1.zip"))
        Click(f, "Button1")
        Answer()
        Answer(DialogResult.Yes)
        Choose(Ctl(f, "OpenFileDialog1"), Ctl(f, "OpenFileDialog1").FileName)
        Answer()
        Answer(DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub Button2_resets_all_data_after_two_confirmations_then_the_player_starts_anew()
        Using m = NewUser("0|0")
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.Reset")
            Assert.Contains("msgbox: réinisialisation terminé", log)
            Assert.Contains("entries after the reset: 0", log)
            ' With no profile left, the player starts as on its first start (Form196).
            m.WaitForWindow("profil")
        End Using
    End Sub

    Public Shared Sub Reset()
        Dim f As Object = WaitForm("Form1")
        Click(f, "Button2")
        Answer()
        Answer(DialogResult.Yes)
        Answer()
        ' The count is taken between the confirmations, so it shows the data folder (PlayerData)
        ' already emptied before the player restarts; the test expects 0.
        Log("entries after the reset: " & Directory.GetFileSystemEntries(Path.Combine(Application.StartupPath, "lecteur média")).Length)
        Answer(DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub Form5_restores_the_backup_picked_and_refuses_with_none()
        Using m = NewUser("0|0")
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.RestorePicked")
            Assert.Contains("msgbox: merci de selectionner une backup", log)
            Assert.Contains("msgbox: restoration terminer", log)
            AssertRestored(m)
        End Using
    End Sub

    Public Shared Sub RestorePicked()
        Dim f As Object = WaitForm("Form1")
        ' Button6 opens Form5. Its first Button1 click with no backup selected is expected to log
        ' "merci de selectionner une backup". Index 0 is then backup 1.zip, the only backup.
        Click(f, "Button6")
        Dim f5 As Object = WaitForm("Form5")
        Click(f5, "Button1")
        Answer()
        OnUi(f5, Sub() Ctl(f5, "ComboBox1").SelectedIndex = 0)
        Click(f5, "Button1")
        Answer()
        Answer(DialogResult.Yes)
        Answer()
        Answer(DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub Button3_and_Button5_start_the_player_through_rememarage()
        ' Each button gets its own Machine, whose Dispose kills the player it started before the
        ' next button runs.
        For Each button In {"Button3", "Button5"}
            Using m = NewUser("0|0")
                m.Run("utilitaires.exe", "UtilitairesTests.Click" & button)
                m.WaitForWindow("lecteur média")
            End Using
        Next
    End Sub

    Public Shared Sub ClickButton3()
        Dim f As Object = WaitForm("Form1")
        Click(f, "Button3")
        ' Sleeps 5 s after the click before the scenario returns, while the player restarts.
        Threading.Thread.Sleep(5000)
    End Sub

    Public Shared Sub ClickButton5()
        Dim f As Object = WaitForm("Form1")
        Click(f, "Button5")
        Threading.Thread.Sleep(5000)
    End Sub

    <Fact>
    Public Sub Button4_downloads_the_installer_from_the_server()
        Using m = NewUser("0|0")
            ' The target folder must exist, since the scenario presets FolderBrowserDialog1 to it.
            Directory.CreateDirectory(Path.Combine(m.Home, "téléchargements"))
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.DownloadInstaller")
            Assert.Contains("msgbox: téléchargement du setup terminer", log)
            ' The stub server's file lies beside bin, under stubs/server/data. The download must
            ' match it byte for byte under the name "installateur lecteur média.exe".
            Dim served = Path.Combine(m.Bin, "..", "stubs", "server", "data", "lecteur", "installateur.exe")
            Assert.Equal(File.ReadAllBytes(served), File.ReadAllBytes(Path.Combine(m.Home, "téléchargements", "installateur lecteur média.exe")))
        End Using
    End Sub

    Public Shared Sub DownloadInstaller()
        Dim f As Object = WaitForm("Form1")
        OnUi(f, Sub() Ctl(f, "FolderBrowserDialog1").SelectedPath = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "téléchargements"))
        Click(f, "Button4")
        Choose(Ctl(f, "FolderBrowserDialog1"))
        Answer()
        ' The last prompt is answered No, unlike the other scenarios that end on Yes.
        Answer(DialogResult.No)
    End Sub
End Class
