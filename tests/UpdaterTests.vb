Imports System.IO.Compression

' 001, "lecteur média update.exe", started by the player from its "mis a jours" folder.
Public Class UpdaterTests

    <Fact>
    Public Sub Updater_saves_the_install_extracts_the_update_and_renames_it()
        ' The fake old install has an exe reading "ancienne", a large dll and a plugin. After the
        ' update, each file must either read "nouvelle" or be gone.
        Using m As New Machine()
            Dim install = Path.Combine(m.Home, "programme")
            Directory.CreateDirectory(install)
            File.WriteAllText(Path.Combine(install, "lecteur média.exe"), "ancienne")
            ' VB arrays take an upper bound, so this holds 24×1024×1024+1 = 25,165,825 bytes. Seed
            ' 1 gives the same random bytes on every run.
            Dim big(24 * 1024 * 1024) As Byte
            Call New Random(1).NextBytes(big)
            File.WriteAllBytes(Path.Combine(install, "ancien.dll"), big)
            Directory.CreateDirectory(Path.Combine(install, "plugins"))
            File.WriteAllText(Path.Combine(install, "plugins", "module.dll"), "ancienne")
            m.Put(".config/lecteur média/théme.txt", "1")
            Dim update = Path.Combine(m.Home, "update")
            Directory.CreateDirectory(update)
            ' The exe entry in the update has a different name from the installed "lecteur
            ' média.exe". The check that "lecteur média.exe" reads "nouvelle" is the renaming the
            ' test name refers to.
            File.WriteAllText(Path.Combine(update, "lecteur m‚dia.exe"), "nouvelle")
            Directory.CreateDirectory(Path.Combine(update, "plugins"))
            File.WriteAllText(Path.Combine(update, "plugins", "module.dll"), "nouvelle")
            ' The "version présédante" folder exists empty beforehand; the old install is expected
            ' in it as version présédante.zip.
            Directory.CreateDirectory(Path.Combine(m.Data, "mis a jours", "version présédante"))
            ZipFile.CreateFromDirectory(update, Path.Combine(m.Data, "mis a jours", "mis a jours.zip"))
            ' The updater is installed in the data folder's "mis a jours", and appli.txt there
            ' names the install folder.
            Dim folder = m.Install(".config/lecteur média/mis a jours", "lecteur média update.exe")
            File.WriteAllText(Path.Combine(folder, "appli.txt"), install & vbCrLf)

            Dim log = m.Run(Path.Combine(folder, "lecteur média update.exe"), "UpdaterTests.CloseThenStart")

            Assert.Contains("msgbox: la mis a jour est en cours", log)
            Assert.Contains("title: mis a jours terminer", log)
            Assert.Equal("nouvelle", File.ReadAllText(Path.Combine(install, "lecteur média.exe")))
            ' ancien.dll is not in the update, so its absence shows that the install folder was
            ' emptied, not just overwritten.
            Assert.False(File.Exists(Path.Combine(install, "ancien.dll")))
            Assert.Equal("nouvelle", File.ReadAllText(Path.Combine(install, "plugins", "module.dll")))
            Using saved = ZipFile.OpenRead(Path.Combine(m.Data, "mis a jours", "version présédante", "version présédante.zip"))
                ' Entry names use "/" for subfolders and are sorted ordinally, so the order is
                ' fixed whatever order the zip holds.
                Assert.Equal({"ancien.dll", "lecteur média.exe", "plugins/module.dll"}, saved.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n, StringComparer.Ordinal))
            End Using
        End Using
    End Sub

    Public Shared Sub CloseThenStart()
        Dim f As Object = WaitForm("Form1", settle:=False)
        ' BeginInvoke only posts the Close to the form's thread and returns at once, so the driver
        ' can go on to Answer while the close is still pending.
        f.BeginInvoke(New Action(Sub() f.Close()))
        Answer()
        Dim button As Control = Ctl(f, "Button1")
        ' The updater is expected to show Button1 when it is done; its title is logged only after
        ' that, as "mis a jours terminer".
        WaitFor(Function() OnUi(Of Boolean)(f, Function() button.Visible), "no start button")
        Log("title: " & OnUi(Of String)(f, Function() f.Text))
        Click(f, "Button1")
        ' Sleeps 5 s after the click before the scenario returns and the driver can end.
        Threading.Thread.Sleep(5000)
    End Sub
End Class
