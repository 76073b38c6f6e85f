' The player as a user has it after the first start: the profile that Form196 makes.
Public Module Player

    ' A machine whose player (portable: its data beside it) holds the profile Alice, so that it
    ' starts through the profile picker Form197 and Form11 into its main window.
    Public Function NewPlayer() As Machine
        Dim m As New Machine()
        Dim profile = Path.Combine(m.PlayerData, "profils", "Alice")
        Directory.CreateDirectory(profile)
        File.WriteAllText(Path.Combine(profile, "default.txt"), "1" & vbCrLf)
        File.Copy(Path.Combine(m.Bin, "..", "003_lecteurmdia", "src", "My", "Resources", "blank.png"), Path.Combine(profile, "photo.png"))
        ' The welcome screen (form77) was seen and not asked for again.
        File.WriteAllText(Path.Combine(m.PlayerData, "start page.txt"), "14" & vbCrLf)
        Return m
    End Function

    ' The player with the files a login to the stand-in's account testeur leaves (Form3.co7):
    ' compte.txt, connecter.txt = 1, passtemps.txt = the server's pass.txt.
    Public Function LoggedIn() As Machine
        Dim m = NewPlayer()
        m.Put("programme/lecteur média/compte/compte.txt", "testeur")
        m.Put("programme/lecteur média/compte/connecter.txt", "1")
        m.Put("programme/lecteur média/compte/passtemps.txt", File.ReadAllText("/tmp/stubserver/data/Utilisateur/testeur/pass.txt"))
        Return m
    End Function

    ' The mails the stand-in server kept since that time, as text.
    Public Function Mails(Optional since As Date = Nothing) As IEnumerable(Of String)
        If Not Directory.Exists("/tmp/stubserver/mails") Then Return {}
        Return New DirectoryInfo("/tmp/stubserver/mails").GetFiles().Where(Function(f) f.LastWriteTime >= since).Select(Function(f) File.ReadAllText(f.FullName)).ToArray()
    End Function

    ' In a scenario: the main window (Form1, or Form136 as interface.txt says) once it is open.
    Public Function MainWindow() As Form
        Dim main As Form = Nothing
        WaitFor(Function()
                    main = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso (f.Name = "Form1" OrElse f.Name = "Form136"))
                    Return main IsNot Nothing
                End Function, "no main window", 60)
        Threading.Thread.Sleep(1500)
        Return main
    End Function
End Module
