Imports System.IO.Compression

' 002, utilitaires.exe: the restore, reset and backup jobs, each run from the program's start.
Public Class UtilitairesTests

    ' The player's data as the player leaves it, a backup in "mes backup" and utilitaire.txt.
    Private Shared Function NewUser(utilitaire As String, Optional theme As String = "1") As Machine
        Dim m As New Machine()
        m.Put(".config/lecteur média/théme.txt", theme)
        m.Put(".config/lecteur média/historique.txt", "ancien")
        Directory.CreateDirectory(Path.Combine(m.Data, "paramètres", "widgets"))
        Dim source = Path.Combine(m.Home, "source")
        Directory.CreateDirectory(Path.Combine(source, "Favoris"))
        File.WriteAllText(Path.Combine(source, "théme.txt"), "2")
        File.WriteAllText(Path.Combine(source, "Favoris", "radio.txt"), "sauvegardé")
        Directory.CreateDirectory(Path.Combine(m.Config, "lecteur média backup", "mes backup"))
        ZipFile.CreateFromDirectory(source, Path.Combine(m.Config, "lecteur média backup", "mes backup", "backup 1.zip"))
        m.Put(".config/lecteur média backup/configuration/utilitaire.txt", utilitaire.Split("|"c))
        Return m
    End Function

    Private Shared Sub AssertRestored(m As Machine, log As String)
        Assert.Equal("sauvegardé", File.ReadAllText(Path.Combine(m.Data, "Favoris", "radio.txt")))
        Assert.False(File.Exists(Path.Combine(m.Data, "historique.txt")))
    End Sub

    <Fact>
    Public Sub Form1_lists_the_backups_in_the_dark_theme()
        Using m = NewUser("0|0", theme:="2")
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.ListBackups")
            Assert.Contains("backups: backup 1.zip", log)
            Assert.Contains("color: 64", log)
        End Using
    End Sub

    Public Shared Sub ListBackups()
        Dim f As Object = WaitForm("Form1")
        Log("backups: " & OnUi(Of String)(f, Function() String.Join(",", CType(Ctl(f, "ListBox1"), ListBox).Items.Cast(Of Object))))
        Log("color: " & OnUi(Of Integer)(f, Function() f.BackColor.R))
    End Sub

    <Fact>
    Public Sub Utilitaire_txt_1_restores_the_backup_it_names_and_restarts_the_player()
        Using m = NewUser("1|")
            m.Put(".config/lecteur média backup/configuration/utilitaire.txt", "1", Path.Combine(m.Config, "lecteur média backup", "mes backup", "backup 1.zip"))
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.AnswerRestored")
            AssertRestored(m, log)
            Assert.Contains("msgbox: restoration terminer", log)
            Assert.Equal({"0", "0"}, File.ReadAllLines(Path.Combine(m.Config, "lecteur média backup", "configuration", "utilitaire.txt")))
            Assert.Contains("rememarage.exe", m.Started())
        End Using
    End Sub

    Public Shared Sub AnswerRestored()
        Answer()
        Threading.Thread.Sleep(5000)
    End Sub

    <Fact>
    Public Sub Utilitaire_txt_2_puts_back_the_previous_version()
        Using m = NewUser("2|0")
            Dim install = Path.Combine(m.Home, "install")
            Directory.CreateDirectory(Path.Combine(install, "plugins"))
            File.WriteAllText(Path.Combine(install, "lecteur média.exe"), "nouvelle")
            File.WriteAllText(Path.Combine(install, "plugins", "garde.txt"), "garde")
            m.Put(".config/lecteur média/mis a jours/appli.txt", install)
            Dim old = Path.Combine(m.Home, "old")
            Directory.CreateDirectory(old)
            File.WriteAllText(Path.Combine(old, "lecteur média.exe"), "ancienne")
            Directory.CreateDirectory(Path.Combine(m.Data, "mis a jours", "version présédante"))
            ZipFile.CreateFromDirectory(old, Path.Combine(m.Data, "mis a jours", "version présédante", "version présédante.zip"))
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.AnswerRestored")
                Assert.Contains("msgbox: restoration terminer", log)
            Assert.Equal("ancienne", File.ReadAllText(Path.Combine(install, "lecteur média.exe")))
            Assert.True(File.Exists(Path.Combine(install, "plugins", "garde.txt")))
            Assert.False(File.Exists(Path.Combine(m.Data, "mis a jours", "version présédante", "version présédante.zip")))
        End Using
    End Sub

    <Fact>
    Public Sub Button1_imports_a_configuration_zip()
        Using m = NewUser("0|0")
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.ImportConfiguration")
            AssertRestored(m, log)
            Assert.Contains("msgbox: importation ternminez", log)
        End Using
    End Sub

    Public Shared Sub ImportConfiguration()
        Dim f As Object = WaitForm("Form1")
        OnUi(f, Sub() Ctl(f, "OpenFileDialog1").FileName = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".config", "lecteur média backup", "mes backup", "backup 1.zip"))
        Click(f, "Button1")
        Answer()
        Answer(DialogResult.Yes)
        Choose(Ctl(f, "OpenFileDialog1"), Ctl(f, "OpenFileDialog1").FileName)
        Answer()
        Answer(DialogResult.No)
    End Sub

    <Fact>
    Public Sub Button2_resets_all_data_after_two_confirmations()
        Using m = NewUser("0|0")
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.Reset")
            Assert.Contains("msgbox: réinisialisation terminé", log)
            Assert.Empty(Directory.GetFileSystemEntries(m.Data))
        End Using
    End Sub

    Public Shared Sub Reset()
        Dim f As Object = WaitForm("Form1")
        Click(f, "Button2")
        Answer()
        Answer(DialogResult.Yes)
        Answer()
        Answer(DialogResult.No)
    End Sub

    <Fact>
    Public Sub Form5_restores_the_backup_picked_and_refuses_with_none()
        Using m = NewUser("0|0")
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.RestorePicked")
            AssertRestored(m, log)
            Assert.Contains("msgbox: merci de selectionner une backup", log)
            Assert.Contains("msgbox: restoration terminer", log)
        End Using
    End Sub

    Public Shared Sub RestorePicked()
        Dim f As Object = WaitForm("Form1")
        Click(f, "Button6")
        Dim f5 As Object = WaitForm("Form5")
        Click(f5, "Button1")
        Answer()
        OnUi(f5, Sub() Ctl(f5, "ComboBox1").SelectedIndex = 0)
        Click(f5, "Button1")
        Answer()
        Answer(DialogResult.Yes)
        Answer()
        Answer(DialogResult.No)
        OnUi(f5, Sub() f5.Close())
    End Sub

    <Fact>
    Public Sub Button3_and_Button5_start_the_player_through_rememarage()
        For Each button In {"Button3", "Button5"}
            Using m = NewUser("0|0")
                Dim log = m.Run("utilitaires.exe", "UtilitairesTests.Click" & button)
                        Assert.Contains("rememarage.exe", m.Started())
            End Using
        Next
    End Sub

    Public Shared Sub ClickButton3()
        Dim f As Object = WaitForm("Form1")
        Click(f, "Button3")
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
            Directory.CreateDirectory(Path.Combine(m.Home, "téléchargements"))
            Dim log = m.Run("utilitaires.exe", "UtilitairesTests.DownloadInstaller")
            Assert.Contains("msgbox: téléchargement du setup terminer", log)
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
        Answer(DialogResult.No)
    End Sub
End Class
