' 003, "lecteur média.exe": the start of a new user, then of a known one.
Public Class PlayerStartTests

    ''' <summary>
    ''' A new user's first start: the profile form refuses an empty name, then makes the Alice
    ''' profile and restarts the player. Later runs on the same machine go through the profile
    ''' picker, and the main window depends on interface.txt.
    ''' </summary>
    <Fact>
    Public Sub First_start_makes_the_profile_then_the_main_window_opens()
        Using m As New Machine()
            ' Run returns the scenario's log. FirstProfile submits an empty name first, so this
            ' message box must have been shown and answered before the name is typed.
            Assert.Contains("msgbox: merci d'entrer un nom", m.Run("lecteur média.exe", "PlayerStartTests.FirstProfile"))
            Dim profile = Path.Combine(m.PlayerData, "profils", "Alice")
            Assert.True(File.Exists(Path.Combine(profile, "photo.png")))
            ' The first line must read "1", the same value NewPlayer writes by hand, so that the
            ' other tests start from the profile this form really makes.
            Assert.Equal("1", File.ReadAllLines(Path.Combine(profile, "default.txt"))(0))
            ' Form196 restarted the player through rememarage: Form197, then the main window.
            m.WaitForWindow("lecteur média")
            ' The restarted player is killed so that the next Run starts a fresh process, which
            ' goes through Form197.
            m.Kill()

            Dim log = m.Run("lecteur média.exe", "PlayerStartTests.MainWindow")
            ' The picker's title names the profile that was just made.
            Assert.Contains("profile: profil de Alice", log)
            Assert.Contains("main: Form1", log)
            ' settings1.txt must exist once the main window has opened.
            Assert.True(File.Exists(Path.Combine(m.PlayerData, "settings1.txt")))

            ' With interface.txt set to "0", the same start opens Form136 instead of Form1.
            m.Put("programme/lecteur média/paramètres/interface.txt", "0")
            Assert.Contains("main: Form136", m.Run("lecteur média.exe", "PlayerStartTests.MainWindow"))
        End Using
    End Sub

    ' Both started as ./run starts them: the second shows its message box, and ends once it is
    ' answered, while the first stays.
    <Fact>
    Public Sub A_second_start_while_the_player_runs_is_refused_and_the_first_stays()
        Using m = NewPlayer()
            Using first = m.Start("lecteur média.exe")
                Dim main = m.WaitForWindow("lecteur média")
                Using second = m.Start("lecteur média.exe")
                    ' Passing {main} excludes the first window, so the window found is the second
                    ' copy's message box; Return answers it.
                    Machine.Press(m.WaitForWindow("lecteur média", 30, {main}), "Return")
                    Assert.True(second.WaitForExit(20000), "the second copy did not end")
                End Using
                Assert.False(first.HasExited)
                ' After the second copy ends, the first copy's window is the only one shown with
                ' this title.
                Assert.Equal({main}, Machine.Shown("lecteur média"))
            End Using
        End Using
    End Sub

    ' Eight loops of short programs (they end when the test kills their shell).
    <Fact>
    Public Sub Ten_starts_in_a_row_reach_the_main_window_while_other_programs_start_and_end()
        Using m = NewPlayer()
            ' p=$$ is the shell's own pid. Each of the eight background loops keeps starting sleep
            ' processes while kill -0 finds that shell alive, so short programs start and end
            ' during every run until others.Kill ends the shell.
            Using others = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("bash", "-c ""p=$$; for i in 1 2 3 4 5 6 7 8; do (while kill -0 $p; do sleep 0.1; done) & done; wait""") With {.UseShellExecute = False})
                Try
                    For i = 1 To 10
                        ' Each of the ten runs must get through the picker to Form1.
                        Assert.Contains("main: Form1", m.Run("lecteur média.exe", "PlayerStartTests.MainWindow"))
                    Next
                Finally
                    others.Kill()
                End Try
            End Using
        End Using
    End Sub

    Public Shared Sub FirstProfile()
        Dim f As Object = WaitForm("Form196")
        ' The empty name comes first so the refusal is tested. The following Answer closes its
        ' message box before the real name is typed.
        OnUi(f, Sub() Ctl(f, "TextBox1").Text = "")
        Click(f, "Button1")
        Answer()
        OnUi(f, Sub() Ctl(f, "TextBox1").Text = "Alice")
        Click(f, "Button1")
        ' The scenario stays alive for 10 s while Form196 writes the profile and restarts the
        ' player.
        Threading.Thread.Sleep(10000)
    End Sub

    Public Shared Sub MainWindow()
        Dim picker = WaitForm("Form197")
        ' The picker's title is read on its UI thread. For the profile made above it reads "profil
        ' de Alice".
        Log("profile: " & OnUi(Of String)(picker, Function() picker.Text))
        Log("main: " & Player.MainWindow().Name)
    End Sub
End Class
