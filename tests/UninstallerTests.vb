' 004, "désinstallateur lecteur média.exe": each choice removes what it names, then the copy it
' leaves on the Desktop removes the install folder.
Public Class UninstallerTests

    ' The install that ./run makes (the README's: programs, shortcuts, registry keys), with the
    ' user's data and backups.
    Private Shared Function Installed(m As Machine) As String
        ' Runs the ./run script that sits one folder above bin under bash, with this machine's
        ' HOME, so the install lands in this test's home. Removing XDG_DATA_HOME makes the
        ' Start-menu folder go under HOME/.local/share, where the checks below look for it. A
        ' non-zero exit stops the test before anything is uninstalled.
        Dim run As New Diagnostics.ProcessStartInfo("bash", """" & Path.Combine(m.Bin, "..", "run") & """") With {.UseShellExecute = False}
        run.EnvironmentVariables("HOME") = m.Home
        run.EnvironmentVariables.Remove("XDG_DATA_HOME")
        Using p = Diagnostics.Process.Start(run)
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
        ' The user's data and a backup are added after the install, so that each choice has
        ' something to remove or keep. The data test checks backup.zip, and the program test
        ' checks théme.txt.
        m.Put(".config/lecteur média/théme.txt", "2")
        m.Put(".config/lecteur média backup/mes backup/backup.zip", "backup")
        ' This is the install folder the uninstaller must delete; Uninstall waits for it to
        ' disappear.
        Return Path.Combine(m.Home, "lecteurmedia")
    End Function

    ' Runs the choice, then waits for the Desktop copy to remove the install folder.
    Private Shared Function Uninstall(m As Machine, choice As String, Optional menuGone As Boolean = False) As String
        Dim install = Installed(m)
        ' With menuGone the Start-menu folder is already gone before the uninstaller starts.
        If menuGone Then Directory.Delete(Path.Combine(m.Home, ".local/share/applications/lecteur média"), True)
        ' The choice picks the scenario: "Program" becomes UninstallerTests.ChooseProgram. The
        ' path is absolute, so Path.Combine inside Run keeps it as it is, and driver.exe is copied
        ' into the install folder itself.
        Dim log = m.Run(Path.Combine(install, "désinstallateur lecteur média.exe"), "UninstallerTests.Choose" & choice)
        ' Polls every 200 ms for up to 30 s, because the Desktop copy removes the folder after the
        ' driver has ended. The loop stops early as soon as the folder is gone.
        Dim until = Date.Now.AddSeconds(30)
        Do While Directory.Exists(install) AndAlso Date.Now < until
            Threading.Thread.Sleep(200)
        Loop
        Assert.False(Directory.Exists(install))
        ' The Desktop keeps the uninstaller copy and the Guna.UI.dll it loads, while temp.txt and
        ' the shortcut must be gone.
        Assert.True(File.Exists(Path.Combine(m.Desktop, "désinstallateur lecteur média.exe")))
        Assert.True(File.Exists(Path.Combine(m.Desktop, "Guna.UI.dll")))
        Assert.False(File.Exists(Path.Combine(m.Desktop, "temp.txt")))
        Assert.False(File.Exists(Path.Combine(m.Desktop, "lecteur média.lnk")))
        Assert.False(Directory.Exists(Path.Combine(m.Home, ".local/share/applications/lecteur média")))
        ' The Mono registry is kept as folders under HOME/.mono/registry, and no folder named
        ' "lecteur média" may remain at any depth.
        Dim registry = Path.Combine(m.Home, ".mono", "registry")
        Assert.Empty(Directory.GetDirectories(registry, "lecteur média", SearchOption.AllDirectories))
        Assert.Null(Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("*\shell\Lire avec Lecteur média"))
        Return log
    End Function

    <Fact>
    Public Sub Removing_the_program_keeps_the_user_data()
        Using m As New Machine()
            Dim log = Uninstall(m, "Program")
            ' Confirm logs the button text after selecting index 0, so this shows that the program
            ' choice was the one confirmed.
            Assert.Contains("button: Supprimer: lecteur média", log)
            Assert.True(File.Exists(Path.Combine(m.Data, "théme.txt")))
        End Using
    End Sub

    ' The user already removed the Start-menu folder: the rest of the uninstall still runs.
    <Fact>
    Public Sub A_missing_start_menu_folder_does_not_stop_the_uninstall()
        Using m As New Machine()
            Uninstall(m, "Program", menuGone:=True)
        End Using
    End Sub

    <Fact>
    Public Sub Removing_the_user_data_and_the_backups()
        Using m As New Machine()
            ' Each choice gets a fresh Machine, because an uninstall removes the install. "Data"
            ' removes the data folder but keeps the backups, while "Backups" removes both.
            Uninstall(m, "Data")
            Assert.False(Directory.Exists(m.Data))
            Assert.True(File.Exists(Path.Combine(m.Config, "lecteur média backup", "mes backup", "backup.zip")))
        End Using
        Using m As New Machine()
            Uninstall(m, "Backups")
            Assert.False(Directory.Exists(m.Data))
            Assert.False(Directory.Exists(Path.Combine(m.Config, "lecteur média backup")))
        End Using
    End Sub

    ''' <summary>
    ''' The index is set before the button text is read, so the logged text matches the choice. The
    ''' three Choose scenarios pass 0, 1 and 2. The 20 s sleep keeps the driver running after the
    ''' confirmation, within Run's 90 s limit.
    ''' </summary>
    Private Shared Sub Confirm(f As Object, index As Integer)
        OnUi(f, Sub() Ctl(f, "ComboBox1").SelectedIndex = index)
        Log("button: " & OnUi(Of String)(f, Function() Ctl(f, "GunaAdvenceButton1").Text))
        Click(f, "GunaAdvenceButton1")
        Answer(DialogResult.Yes)
        Threading.Thread.Sleep(20000)
    End Sub

    Public Shared Sub ChooseProgram()
        Confirm(WaitForm("Form2"), 0)
    End Sub

    Public Shared Sub ChooseData()
        Confirm(WaitForm("Form2"), 1)
    End Sub

    Public Shared Sub ChooseBackups()
        Confirm(WaitForm("Form2"), 2)
    End Sub
End Class
