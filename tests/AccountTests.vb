Imports System.Text.RegularExpressions

' 003, the online account against the stand-in server (account testeur / motdepasse1): log in
' through the options (Form3, Form141's mailed code), the PC's registration, updates, messages.
Public Class AccountTests
    ''' <summary>
    ''' Root of the test server's files as seen from the test machine. Mails are read from its
    ''' "mails" folder and account data from "data", so every test both seeds and checks the server
    ''' through plain file access.
    ''' </summary>
    Const Srv As String = "/tmp/stubserver/"

    ' The options window opened from the main window's menu, on its account tab.
    Public Shared Function AccountTab(main As Form) As Form
        Click(main, "OuvrirLesOptionToolStripMenuItem")
        Dim f = WaitForm("Form3")
        OnUi(f, Sub() CType(Ctl(f, "ChromeTabcontrol1"), TabControl).SelectedTab = CType(Ctl(f, "TabPage2"), TabPage))
        Return f
    End Function

    ' The code of the newest mail to that address sent after since (the stand-in keeps each mail).
    Public Shared Function MailCode(since As Date, address As String) As String
        ' Stays Nothing until a matching mail is found inside the WaitFor predicate.
        Dim code As String = Nothing
        WaitFor(Function()
                    ' Only files written at or after since are considered, newest first, so the
                    ' first match is the latest mail. For example, if two mails to the same
                    ' address were written 1 s and 5 s after since, the code comes from the 5 s
                    ' one.
                    For Each m In New DirectoryInfo(Srv & "mails").GetFiles().Where(Function(x) x.LastWriteTime >= since).OrderByDescending(Function(x) x.LastWriteTime)
                        Dim text = File.ReadAllText(m.FullName)
                        Dim found = Regex.Match(text, "LM-\d+")
                        ' Both conditions must hold: a mail to another address, or one without an
                        ' "LM-" and digits, is passed over. Only the first code in the file is
                        ' taken.
                        If text.Contains(address) AndAlso found.Success Then code = found.Value : Return True
                    Next
                    Return False
                End Function, "no mail to " & address)
        Return code
    End Function

    ' Logs in as a user does: options, account tab, name and password, then the mailed code.
    Public Shared Sub Login(main As Form)
        ' One second earlier than now, so a mail written in the same second as the login click
        ' still passes MailCode's LastWriteTime >= since filter.
        Dim since = Date.Now.AddSeconds(-1)
        Dim f = AccountTab(main)
        OnUi(f, Sub()
                    Ctl(f, "TextBox7").Text = "testeur"
                    Ctl(f, "TextBox8").Text = "motdepasse1"
                End Sub)
        ' Button6 submits the name and password. The first Answer dismisses the box saying the
        ' code was mailed, which the test expects in the log.
        Click(f, "Button6")
        Answer()
        ' Form141 only appears after the code is sent. The code typed into it is read from that
        ' mail, so this step needs the mail to exist on the server's disk.
        Dim code = WaitForm("Form141")
        Dim typed = MailCode(since, "testeur@mail.example")
        OnUi(code, Sub() Ctl(code, "TextBox1").Text = typed)
        Click(code, "Button1")
        ' Dismisses the "vous êtes connecter au compte" box that follows a correct code.
        Answer()
        ' Label21 shows the connected account. The test expects "label21: testeur".
        Log("label21: " & OnUi(Of String)(f, Function() Ctl(f, "Label21").Text))
        OnUi(f, Sub() f.Close())
    End Sub

    ' A file of the stand-in's seed (what the tests that change the server put back).
    Private Shared Sub PutBack(relative As String)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "stubs", "server", "data", relative), Srv & "data/" & relative, True)
    End Sub

    ''' <summary>
    ''' The folder that registers this computer under the account is keyed by MachineName. The
    ''' log-in test and the log-out tests look for it and for what is inside it.
    ''' </summary>
    Private Shared Function PcFolder() As String
        Return Srv & "data/Utilisateur/testeur/pc/" & Environment.MachineName
    End Function

    <Fact>
    Public Sub Logging_in_mails_a_code_then_registers_this_pc_on_the_server()
        ' Removed first, so the info.txt and index.php checks below can only pass if this run
        ' created them.
        If Directory.Exists(PcFolder()) Then Directory.Delete(PcFolder(), True)
        Using m = NewPlayer()
            ' The scenario is the shared LoggingIn below. The returned log holds its Log lines and
            ' the message-box lines that the asserts search.
            Dim log = m.Run("lecteur média.exe", "AccountTests.LoggingIn")
            Assert.Contains("msgbox: le code de vérification a été envoyé a l'addresse mail", log)
            Assert.Contains("msgbox: vous êtes connecter au compte: testeur", log)
            Assert.Contains("label21: testeur", log)
            ' Both the Drive and the chat menu items must have become Available once the account
            ' is connected.
            Assert.Contains("menus: True True", log)
            Dim compte = Path.Combine(m.PlayerData, "compte")
            Assert.Equal("testeur", File.ReadAllText(Path.Combine(compte, "compte.txt")).Trim())
            Assert.Equal("1", File.ReadAllText(Path.Combine(compte, "connecter.txt")).Trim())
            ' The first line of the registration's info.txt names this computer.
            Assert.Equal("nom du pc: " & Environment.MachineName, File.ReadAllLines(PcFolder() & "/info.txt")(0))
            Assert.True(File.Exists(PcFolder() & "/index.php"))
        End Using
    End Sub

    Public Shared Sub LoggingIn()
        Dim main = Player.MainWindow()
        Login(main)
        ' Gives the main window time to show the account menus after the login, before their
        ' Available state is read.
        Threading.Thread.Sleep(3000)
        Log("menus: " & OnUi(Of String)(main, Function() Ctl(main, "DriveToolStripMenuItem").Available & " " & Ctl(main, "TchatEnLigneToolStripMenuItem").Available))
    End Sub

    <Fact>
    Public Sub Wrong_passwords_are_counted_and_the_third_locks_the_login()
        Using m = NewPlayer()
            Dim log = m.Run("lecteur média.exe", "AccountTests.WrongPasswords")
            ' An unknown account gives its own message and does not count toward the
            ' wrong-password lock.
            Assert.Contains("msgbox: le compte: personne-inconnu est introuvable ou vous n'êtes pas connecter a internet", log)
            ' The four messages must follow each other with nothing in between: two plain
            ' refusals, the third try setting the 5-minute lock, and the fourth refused outright.
            Assert.Contains("msgbox: mots de passe incorect" & vbLf & "msgbox: mots de passe incorect" & vbLf & "msgbox: 3 mots de passe incorect, vous pourez vous reconnecter dans 5 minutes" & vbLf & "msgbox: trop de mots de passe incorect, merci de réesayer plus tard", log)
            Assert.Contains("passeincor: 3", log)
            ' The local temp.txt holds 5, matching the minutes named in the lock message.
            Assert.Equal("5", File.ReadAllText(Path.Combine(m.PlayerData, "compte", "temp.txt")).Trim())
        End Using
    End Sub

    Public Shared Sub WrongPasswords()
        Dim f = AccountTab(Player.MainWindow())
        OnUi(f, Sub()
                    Ctl(f, "TextBox7").Text = "personne-inconnu"
                    Ctl(f, "TextBox8").Text = "x"
                End Sub)
        Click(f, "Button6")
        Answer()
        ' The name is switched to the real account, so the following tries are wrong passwords
        ' rather than unknown accounts.
        OnUi(f, Sub() Ctl(f, "TextBox7").Text = "testeur")
        ' Four tries, one more than the lock needs. The fourth shows that a locked login refuses
        ' without raising the counter.
        For i = 1 To 4
            OnUi(f, Sub() Ctl(f, "TextBox8").Text = "mauvais")
            Click(f, "Button6")
            Answer()
        Next
        ' The form's passeincor counter is read by name and logged. The test expects it to stay at
        ' 3 after the fourth try.
        Log("passeincor: " & OnUi(Of Integer)(f, Function() CInt(Ctl(f, "passeincor"))))
    End Sub

    <Fact>
    Public Sub Changing_the_password_uploads_it_and_keeps_the_local_copy()
        Dim server = Srv & "data/Utilisateur/testeur/pass.txt"
        ' The write time before the change lets the test prove that the player rewrote pass.txt on
        ' the server.
        Dim before = File.GetLastWriteTime(server)
        Try
            Using m = LoggedIn()
                ' the same password again: the account stays as the other tests know it
                Dim log = m.Run("lecteur média.exe", "AccountTests.ChangePassword")
                Assert.Contains("msgbox: vôtre mots de passe a bien êtê changer", log)
                Assert.True(File.GetLastWriteTime(server) > before)
                ' The local passtemps.txt must match the uploaded pass.txt, whatever form the
                ' player stores the password in.
                Assert.Equal(File.ReadAllText(server).Trim(), File.ReadAllText(Path.Combine(m.PlayerData, "compte", "passtemps.txt")).Trim())
            End Using
        Finally
            ' Puts the seed pass.txt back even though the same password was typed, so later tests
            ' find the file as seeded.
            PutBack("Utilisateur/testeur/pass.txt")
        End Try
    End Sub

    Public Shared Sub ChangePassword()
        Dim f = AccountTab(Player.MainWindow())
        ' Button8 opens the "passe" form. Its Button1 submits TextBox2, and Answer dismisses the
        ' success box.
        Click(f, "Button8")
        Dim p = WaitForm("passe")
        OnUi(p, Sub() Ctl(p, "TextBox2").Text = "motdepasse1")
        Click(p, "Button1")
        Answer()
    End Sub

    <Fact>
    Public Sub The_account_pcs_are_listed_shown_and_another_one_logged_out()
        Dim other = Srv & "data/Utilisateur/testeur/pc/autre-pc-account"
        ' A second registered computer is made by hand. Its info.txt's first line is what the list
        ' shows and what the info box repeats.
        Directory.CreateDirectory(other)
        File.WriteAllText(other & "/info.txt", "nom du pc: autre-pc-account" & vbCrLf & "OS: essai")
        Try
            Using m = LoggedIn()
                Dim log = m.Run("lecteur média.exe", "AccountTests.Pcs")
                ' The other computer comes first, and this one is marked " (cet ordinateur)".
                Assert.Contains("pcs: autre-pc-account|" & Environment.MachineName & " (cet ordinateur)", log)
                Assert.Contains("msgbox: merci de selectioner un pc", log)
                Assert.Contains("msgbox: nom du pc: autre-pc-account", log)
                Assert.Contains("msgbox: imposible de deconnecter le pc actuel", log)
                Assert.Contains("msgbox: le compte se le pc: autre-pc-account sera supprimer", log)
                ' Signing out the other computer writes "0" into its co.txt.
                Assert.Equal("0", File.ReadAllText(other & "/co.txt").Trim())
                ' This computer stays logged in.
                Assert.Equal("testeur", File.ReadAllText(Path.Combine(m.PlayerData, "compte", "compte.txt")).Trim())
            End Using
        Finally
            ' Removes the fake computer, including the co.txt the player wrote into it.
            Directory.Delete(other, True)
        End Try
    End Sub

    Public Shared Sub Pcs()
        Dim f = AccountTab(Player.MainWindow())
        Click(f, "Button9")
        Dim p = WaitForm("pcinfo")
        Dim list = CType(Ctl(p, "ListBox1"), ListBox)
        ' Waits for at least two entries: the fake computer and this one.
        WaitFor(Function() OnUi(Of Integer)(p, Function() list.Items.Count) >= 2, "no pcs")
        Log("pcs: " & OnUi(Of String)(p, Function() String.Join("|", list.Items.Cast(Of Object))))
        ' Nothing is selected yet.
        Click(p, "DéconecterLePcToolStripMenuItem")
        Answer()
        OnUi(p, Sub() list.SelectedItem = "autre-pc-account")
        Click(p, "InformationDuPcToolStripMenuItem")
        Answer()
        ' Trying to sign out this computer from the list is refused with "imposible de deconnecter
        ' le pc actuel".
        OnUi(p, Sub() list.SelectedItem = Environment.MachineName & " (cet ordinateur)")
        Click(p, "DéconecterLePcToolStripMenuItem")
        Answer()
        OnUi(p, Sub() list.SelectedItem = "autre-pc-account")
        Click(p, "DéconecterLePcToolStripMenuItem")
        Answer()
        ' Main window's Timer9 checks every 10 s whether this computer was logged out.
        Threading.Thread.Sleep(25000)
    End Sub

    ' With the server out of reach, the list is tried once more (Timer1), then the failure is shown.
    <Fact>
    Public Sub A_pc_list_the_server_cannot_give_is_reported_after_one_retry()
        Using m = LoggedIn()
            ' Only the failure box is expected. The retry itself shows nothing in the log.
            Assert.Contains("msgbox: le chargement des pc a échoué", m.Run("lecteur média.exe", "AccountTests.PcsUnreachable"))
        End Using
    End Sub

    Public Shared Sub PcsUnreachable()
        Dim f = AccountTab(Player.MainWindow())
        ' ipserver is a shared field of the player's variable type, set through reflection. An FTP
        ' address on port 2 of localhost means the request for the list cannot reach the server.
        f.GetType().Assembly.GetType("lecteur_média.variable").GetField("ipserver").SetValue(Nothing, "ftp://localhost:2")
        Click(f, "Button9")
        WaitForm("pcinfo")
        ' A single Answer, for the failure box that comes after the retry.
        Answer()
    End Sub

    ' A mail.txt as the player writes it: DES (key and IV "CHANGEME"), in Base64.
    Private Shared Function Decrypted(file As String) As String
        ' The key and IV are the same 8 bytes, DES's block and key size. The provider's defaults
        ' give CBC with PKCS7 padding, so a file written with another key throws in
        ' TransformFinalBlock.
        Dim des As New Security.Cryptography.DESCryptoServiceProvider() With {.Key = Text.Encoding.UTF8.GetBytes("CHANGEME"), .IV = Text.Encoding.UTF8.GetBytes("CHANGEME")}
        Dim data = Convert.FromBase64String(IO.File.ReadAllText(file).Trim())
        Return Text.Encoding.UTF8.GetString(des.CreateDecryptor().TransformFinalBlock(data, 0, data.Length))
    End Function

    <Fact>
    Public Sub A_recovery_code_lets_the_user_set_a_new_password_and_mail()
        Dim account = Srv & "data/Utilisateur/testeur/"
        ' Folder of the seed's account data, used to compare pass.txt after the recovery.
        Dim seed = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "stubs", "server", "data", "Utilisateur", "testeur") & "/"
        Try
            Using m = NewPlayer()
                Dim log = m.Run("lecteur média.exe", "AccountTests.Recovery")
                ' Takes the first log line that starts with "codes: ", drops its 7-character
                ' prefix and splits the rest on "|". For example, "codes: a|b" gives {"a","b"}.
                Dim codes = log.Split(CChar(vbLf)).First(Function(l) l.StartsWith("codes: ")).Substring(7).Split("|"c)
                Assert.Contains("code de récupération 1", codes)
                ' pass.txt sits in the same account folder but must not be offered as a recovery
                ' code.
                Assert.DoesNotContain("pass.txt", codes)
                Assert.Contains("msgbox: le modification on êtê enregisterer, vous pouvez maintant vous connecter", log)
                ' The new password typed equals the seed's, so after the recovery pass.txt matches
                ' the seed again.
                Assert.Equal(File.ReadAllText(seed & "pass.txt").Trim(), File.ReadAllText(account & "pass.txt").Trim())
                ' The name and domain picked in Form186 come back out of mail.txt once it is
                ' decrypted.
                Assert.Equal("testeur@gmail.com", Decrypted(account & "mail.txt"))
                ' A recovery code that has been used is removed from the account.
                Assert.False(File.Exists(account & "code de récupération 1"))
            End Using
        Finally
            ' Restores the two files the recovery rewrote and the code file it deleted.
            For Each name In {"mail.txt", "pass.txt", "code de récupération 1"}
                PutBack("Utilisateur/testeur/" & name)
            Next
        End Try
    End Sub

    Public Shared Sub Recovery()
        Dim f = AccountTab(Player.MainWindow())
        OnUi(f, Sub() Ctl(f, "TextBox7").Text = "testeur")
        ' Button7 opens Form185 for the name in TextBox7.
        Click(f, "Button7")
        Dim r = WaitForm("Form185")
        Dim codes = CType(Ctl(r, "ComboBox1"), ComboBox)
        Log("codes: " & OnUi(Of String)(r, Function() String.Join("|", codes.Items.Cast(Of Object))))
        OnUi(r, Sub() codes.SelectedItem = "code de récupération 1")
        ' Button1, the code box's button, only becomes visible after a code is chosen in
        ' ComboBox1.
        WaitFor(Function() OnUi(Of Boolean)(r, Function() CType(Ctl(r, "Button1"), Button).Visible), "no code box")
        ' Closed before the code is typed, then opened again.
        OnUi(r, Sub() r.Close())
        ' Waits for Form185's modal loop to end before Button7 is clicked again.
        AfterModal(r)
        Click(f, "Button7")
        r = WaitForm("Form185")
        OnUi(r, Sub() codes.SelectedItem = "code de récupération 1")
        WaitFor(Function() OnUi(Of Boolean)(r, Function() CType(Ctl(r, "Button1"), Button).Visible), "no code box")
        OnUi(r, Sub() Ctl(r, "TextBox1").Text = "482913")
        ' Form186 opening next shows that the typed code was accepted.
        Click(r, "Button1")
        Dim n = WaitForm("Form186")
        OnUi(n, Sub()
                    ' The password and the name are each typed twice, both values equal, with the
                    ' same domain in both combo boxes.
                    Ctl(n, "TextBox1").Text = "motdepasse1"
                    Ctl(n, "TextBox2").Text = "motdepasse1"
                    Ctl(n, "TextBox3").Text = "testeur"
                    Ctl(n, "TextBox4").Text = "testeur"
                    Ctl(n, "ComboBox1").SelectedItem = "@gmail.com"
                    Ctl(n, "ComboBox2").SelectedItem = "@gmail.com"
                End Sub)
        Click(n, "Button1")
        ' Yes answers the confirmation question. The second Answer dismisses the "vous pouvez
        ' maintant vous connecter" box.
        Answer(DialogResult.Yes)
        Answer()
    End Sub

    <Fact>
    Public Sub The_update_check_says_up_to_date_then_downloads_and_starts_the_updater()
        ' The updater file on the server that the player downloads.
        Dim updater = Srv & "data/app/update.exe"
        Try
            Using m = NewPlayer()
                ' the seed's update.exe is text, which Mono refuses to start: serve the real updater
                File.Copy(Path.Combine(m.Bin, "lecteur média update.exe"), updater, True)
                Dim log = m.Run("lecteur média.exe", "AccountTests.Update")
                Assert.Contains("msgbox: Le lecteur est a jour version: 1.9.3", log)
                Dim updates = Path.Combine(m.PlayerData, "mis a jours")
                ' The first line of appli.txt must be the programs folder that the updater is to
                ' work on.
                Assert.Equal(m.Programs, File.ReadAllLines(Path.Combine(updates, "appli.txt"))(0))
                Assert.True(File.Exists(Path.Combine(updates, "mis a jours.zip")))
                ' m.Started must list the updater launched by Form72.
                Assert.Contains("lecteur média update.exe", m.Started())
            End Using
        Finally
            ' Both server files changed during the test go back to the seed.
            PutBack("player/ver.txt")
            PutBack("app/update.exe")
        End Try
    End Sub

    Public Shared Sub Update()
        Dim main = Player.MainWindow()
        ' 1.9.3 is the version the player reports, so the first check finds it up to date. 1.9.4
        ' then makes it offer the download.
        For Each version In {"1.9.3", "1.9.4"}
            File.WriteAllText(Srv & "data/player/ver.txt", version)
            Click(main, "MisAJoursToolStripMenuItem")
            Dim f = WaitForm("Form2")
            Click(f, "Button1")
            If version = "1.9.3" Then
                ' a second box comes where the OS version holds a 7 ("windows 7")
                Do
                    Answer()
                Loop While OnUi(Of Boolean)(main, Function() f.Visible)
                ' Form2's modal loop must end before the menu item is clicked again in the next
                ' pass.
                AfterModal(f)
            End If
        Next
        ' Form72 only opens on the 1.9.4 pass, which needs no Answer.
        Dim u = WaitForm("Form72")
        Click(u, "Button1")
        Threading.Thread.Sleep(60000) ' Form72 ends the player once the updater is started
    End Sub

    <Fact>
    Public Sub A_message_to_the_developer_is_mailed_from_the_help_menu()
        ' One second earlier than now, as in Login, so a mail sent in the same second still
        ' counts.
        Dim since = Date.Now.AddSeconds(-1)
        Using m = NewPlayer()
            Dim log = m.Run("lecteur média.exe", "AccountTests.MessageToDeveloper")
            ' The first Button1 click, with an empty message, is refused with this box.
            Assert.Contains("msgbox: vous devait d'entrer vôtre message", log)
            Assert.Contains("msgbox: le message a été envoyé", log)
            ' Single requires exactly one mail since the start to carry the text, so a message
            ' sent twice fails the test.
            Dim mail = Mails(since).Single(Function(t) t.Contains("bonjour account-test"))
            Assert.Contains("Subject: message pour le dev", mail)
            ' The mail carries the player's version, the same 1.9.3 that the update test reports.
            Assert.Contains("version: officiel 1.9.3", mail)
        End Using
    End Sub

    Public Shared Sub MessageToDeveloper()
        Dim main = Player.MainWindow()
        Click(main, "MessageAuDéveloppeurToolStripMenuItem")
        Dim f = WaitForm("Form14")
        Click(f, "Button1")
        Answer()
        OnUi(f, Sub() Ctl(f, "TextBox1").Text = "bonjour account-test")
        Click(f, "Button1")
        Answer()
    End Sub

    <Fact>
    Public Sub A_bug_report_is_mailed_with_the_account_name_and_mail()
        Dim since = Date.Now.AddSeconds(-1)
        Using m = LoggedIn()
            Dim log = m.Run("lecteur média.exe", "AccountTests.BugReport")
            ' Form18 fills the name and mail from the connected account.
            Assert.Contains("form: testeur testeur@mail.example", log)
            Assert.Contains("msgbox: le message a été envoyé", log)
            Dim mail = Mails(since).Single(Function(t) t.Contains("panne account-test"))
            Assert.Contains("compte lecteur média de: testeur", mail)
            Assert.Contains("mail: testeur@mail.example", mail)
        End Using
    End Sub

    Public Shared Sub BugReport()
        Dim main = Player.MainWindow()
        Click(main, "BugEtModifycationToolStripMenuItem1")
        Dim f = WaitForm("Form18")
        ' tbmail is filled after Form18 shows, so the scenario waits for it before reading the two
        ' fields.
        WaitFor(Function() OnUi(Of String)(f, Function() Ctl(f, "tbmail").Text) <> "", "no mail")
        Log("form: " & OnUi(Of String)(f, Function() Ctl(f, "tbnom").Text & " " & Ctl(f, "tbmail").Text))
        OnUi(f, Sub() Ctl(f, "tbexplication").Text = "panne account-test")
        Click(f, "Button1")
        Answer()
    End Sub

    <Fact>
    Public Sub A_password_changed_elsewhere_logs_this_pc_out_and_restarts_the_player()
        ' a file of this test in this PC's folder tells that the log-out removed the folder; with
        ' no folder on the server to remove, the log-out ends all the same
        Dim mark = PcFolder() & "/account-test.txt"
        ' Two rounds: one with this computer registered and marked, one with its folder removed.
        For Each registered In {True, False}
            If registered Then
                Directory.CreateDirectory(PcFolder())
                File.WriteAllText(mark, "")
            ElseIf Directory.Exists(PcFolder()) Then
                Directory.Delete(PcFolder(), True)
            End If
            Using m = LoggedIn()
                ' A local password unlike the server's pass.txt is what makes the player treat the
                ' account as changed elsewhere.
                m.Put("programme/lecteur média/compte/passtemps.txt", "ancien mots de passe")
                ' 120 s, because the scenario sleeps 60 s for the restart after the log-out.
                Dim log = m.Run("lecteur média.exe", "AccountTests.LoggedOut", seconds:=120)
                Assert.Contains("menu enabled: False", log)
                Dim compte = Path.Combine(m.PlayerData, "compte")
                Assert.Equal("0", File.ReadAllText(Path.Combine(compte, "compte.txt")).Trim())
                Assert.Equal("0", File.ReadAllText(Path.Combine(compte, "connecter.txt")).Trim())
                ' The log-out deletes the local password copy.
                Assert.False(File.Exists(Path.Combine(compte, "passtemps.txt")), "passtemps.txt")
                ' In the registered round the mark's absence shows the folder was deleted. In the
                ' other round there was never a mark.
                Assert.False(File.Exists(mark), "pc folder")
                ' The restarted player's window must come back.
                m.WaitForWindow("lecteur média")
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Logging_out_from_the_options_restarts_the_player()
        Using m = LoggedIn()
            Dim log = m.Run("lecteur média.exe", "AccountTests.LogOut", seconds:=120)
            Assert.Contains("msgbox: voulez vous vous déconnecter du compte: testeur ?", log)
            Assert.Equal("0", File.ReadAllText(Path.Combine(m.PlayerData, "compte", "connecter.txt")).Trim())
            Assert.False(Directory.Exists(PcFolder()), "pc folder")
            m.WaitForWindow("lecteur média")
        End Using
    End Sub

    ' Form136 (interface.txt 0) finds in the account's archive (co.zip) that this PC was signed
    ' out (its <pc>.txt holds 1): it logs out and restarts through its Timer13.
    <Fact>
    Public Sub Form136_signed_out_from_another_pc_logs_out_and_restarts_the_player()
        ' Update mode adds an entry for this computer holding "1". Form136Session's Finally puts
        ' the seed archive back.
        Using archive = IO.Compression.ZipFile.Open(Srv & "data/Utilisateur/testeur/co.zip", IO.Compression.ZipArchiveMode.Update)
            Using w As New StreamWriter(archive.CreateEntry(Environment.MachineName & ".txt").Open())
                w.WriteLine("1")
            End Using
        End Using
        ' The only check is that the local connecter.txt ends at "0".
        Form136Session("AccountTests.SignedOut", Sub(m, log) Assert.Equal("0", File.ReadAllText(Path.Combine(m.PlayerData, "compte", "connecter.txt")).Trim()))
    End Sub

    ' A logged-in player in the new interface (interface.txt 0, Form136) runs the scenario, check
    ' reads what it left, then the player comes back; the account's archive on the server is put
    ' back afterwards.
    Private Shared Sub Form136Session(scenario As String, check As Action(Of Machine, String))
        Try
            Using m = LoggedIn()
                m.Put("programme/lecteur média/paramètres/interface.txt", "0")
                ' check gets the machine and the scenario's log, so each caller decides what to
                ' assert.
                check(m, m.Run("lecteur média.exe", scenario, seconds:=120))
                m.WaitForWindow("lecteur média")
            End Using
        Finally
            PutBack("Utilisateur/testeur/co.zip")
        End Try
    End Sub

    ' Form136 (interface.txt 0): "se déconnecter" in the options, once its Timer15 has checked the
    ' account's archive as it does in a user's session (the seed's, put back first, holds no file
    ' for this PC, so each check fails and leaves the archive behind). "No" first, then "Yes".
    <Fact>
    Public Sub Logging_out_from_the_options_of_Form136_signs_out_and_restarts_the_player()
        PutBack("Utilisateur/testeur/co.zip")
        Form136Session("AccountTests.LogOutOfForm136",
                       Sub(m, log)
                           ' "No" keeps the account connected (1), and "Yes" disconnects it (0).
                           Assert.Contains("No: 1", log)
                           Assert.Contains("Yes: 0", log)
                           Assert.Contains("balloon: deconnection le le lecteur vas redémarer dans 10seconde", log)
                           Assert.Equal("0", File.ReadAllText(Path.Combine(m.PlayerData, "compte", "compte.txt")).Trim())
                           Using archive = IO.Compression.ZipFile.OpenRead(Srv & "data/Utilisateur/testeur/co.zip")
                               ' Logging out writes "0" into the archive's infoco.txt.
                               Assert.Equal("0", New StreamReader(archive.GetEntry("infoco.txt").Open()).ReadToEnd().Trim())
                           End Using
                       End Sub)
    End Sub

    Public Shared Sub LogOutOfForm136()
        Dim main = Player.MainWindow()
        ' Inside the player, the account folder sits under its startup path. The test side reaches
        ' the same files through m.PlayerData.
        Dim compte = Path.Combine(Application.StartupPath, "lecteur média", "compte")
        ' The archive's local copy shows that Timer15 has run at least once.
        WaitFor(Function() File.Exists(Path.Combine(compte, "co.zip")), "Timer15 did not check the archive", 60)
        ' Form136 opens its options from GunaPictureBox2, through the helper in OptionsTests.
        Dim f As Form = OptionsTests.Options(main, "GunaPictureBox2")
        OnUi(f, Sub() CType(Ctl(f, "ChromeTabcontrol1"), TabControl).SelectedTab = CType(Ctl(f, "TabPage2"), TabPage))
        For Each choice In {DialogResult.No, DialogResult.Yes}
            Click(f, "Button10")
            Answer(choice)
            ' connecter.txt is read right after each answer, so each choice is logged with its own
            ' result.
            Log(choice.ToString() & ": " & File.ReadAllText(Path.Combine(compte, "connecter.txt")).Trim())
        Next
        Dim icon = CType(Ctl(main, "NotifyIcon1"), NotifyIcon)
        Log("balloon: " & OnUi(Of String)(main, Function() icon.BalloonTipTitle & " " & icon.BalloonTipText))
        Threading.Thread.Sleep(30000) ' Timer13 restarts the player after 10 s
    End Sub

    Public Shared Sub LogOut()
        Dim main = Player.MainWindow()
        ' The log-out is only clicked once this computer is registered, so the test's check that
        ' its folder is gone proves the log-out removed it.
        WaitFor(Function() Directory.Exists(PcFolder()), "this pc is not registered", 60)
        Dim f = AccountTab(main)
        Click(f, "Button10")
        Answer(DialogResult.Yes)
        Threading.Thread.Sleep(60000) ' Timer13 restarts the player after 30 s
    End Sub

    Public Shared Sub SignedOut()
        Player.MainWindow()
        ' Waits up to 60 s for the sign-out found in the archive to clear connecter.txt.
        WaitFor(Function() File.ReadAllText(Path.Combine(Application.StartupPath, "lecteur média", "compte", "connecter.txt")).Trim() = "0", "still logged in", 60)
        Threading.Thread.Sleep(30000) ' Timer13 restarts the player after 10 s
    End Sub

    Public Shared Sub LoggedOut()
        Dim main = Player.MainWindow()
        Dim connecter = Path.Combine(Application.StartupPath, "lecteur média", "compte", "connecter.txt")
        WaitFor(Function() File.ReadAllText(connecter).Trim() = "0", "still logged in", 60)
        ' A short pause after connecter.txt turns "0", so the menu's disabled state has been
        ' applied before it is read.
        Threading.Thread.Sleep(500)
        Log("menu enabled: " & OnUi(Of Boolean)(main, Function() CType(Ctl(main, "MenuStrip1"), Control).Enabled))
        Threading.Thread.Sleep(60000) ' Timer13 restarts the player after 30 s
    End Sub

    <Fact>
    Public Sub At_start_a_new_version_shows_the_update_balloon_whose_click_opens_the_download()
        Dim ver = Srv & "data/app/ver.txt"
        ' A version newer than the player's 1.9.3, so the player offers the update at start.
        File.WriteAllText(ver, "1.9.4")
        Try
            Using m = NewPlayer()
                Dim log = m.Run("lecteur média.exe", "AccountTests.UpdateBalloon")
                Assert.Contains("balloon: mis a jour / une mis a jour du lecteur est disponible", log)
                Assert.Contains("opened: Form72", log)
            End Using
        Finally
            PutBack("app/ver.txt")
        End Try
    End Sub

    Public Shared Sub UpdateBalloon()
        Dim main = Player.MainWindow()
        Dim icon = CType(Ctl(main, "NotifyIcon2"), NotifyIcon)
        ' NotifyIcon2 only becomes visible when the update balloon is shown.
        WaitFor(Function() OnUi(Of Boolean)(main, Function() icon.Visible), "no balloon")
        Log("balloon: " & icon.BalloonTipTitle & " / " & icon.BalloonTipText)
        ' OnBalloonTipClicked is a non-public instance method of NotifyIcon. Invoking it raises
        ' BalloonTipClicked as a click on the balloon would.
        Dim clicked = GetType(NotifyIcon).GetMethod("OnBalloonTipClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' BeginInvoke queues the call on the main window's thread without waiting, so the scenario
        ' can go on to wait for Form72 while the handler runs.
        main.BeginInvoke(New Action(Sub() clicked.Invoke(icon, {EventArgs.Empty})))
        Log("opened: " & WaitForm("Form72").Name)
    End Sub

    <Fact>
    Public Sub Automatic_updates_on_the_dev_channel_download_the_dev_update_at_start_through_Form162()
        File.WriteAllText(Srv & "data/app/verdev.txt", "1")
        Try
            Using m = NewPlayer()
                Dim settings = Path.Combine(m.PlayerData, "paramètres")
                Directory.CreateDirectory(settings)
                ' Automatic updates on and the dev channel picked, so the dev version is checked
                ' at start.
                File.WriteAllText(Path.Combine(settings, "mis a jour automatique.txt"), "1")
                File.WriteAllText(Path.Combine(settings, "canal.txt"), "1")
                Dim log = m.Run("lecteur média.exe", "AccountTests.DevUpdate")
                Assert.Contains("balloon: la mis a jour est télécharger, cliquez sur l'icône pour l'installer", log)
                ' The downloaded archive must equal the server's dev archive byte for byte.
                Assert.Equal(File.ReadAllBytes(Srv & "data/app/mis a jours dev.zip"), File.ReadAllBytes(Path.Combine(m.PlayerData, "mis a jours", "mis a jours.zip")))
            End Using
        Finally
            PutBack("app/verdev.txt")
        End Try
    End Sub

    Public Shared Sub DevUpdate()
        Dim main = Player.MainWindow()
        Dim icon = CType(Ctl(main, "NotifyIcon3"), NotifyIcon)
        ' Waits up to 60 s for NotifyIcon3's balloon text to start with "la mis".
        WaitFor(Function() OnUi(Of Boolean)(main, Function() icon.BalloonTipText.StartsWith("la mis")), "no balloon", 60)
        Log("balloon: " & icon.BalloonTipText)
    End Sub

    <Fact>
    Public Sub A_logged_in_start_takes_the_account_history_when_its_setting_says_so()
        Dim setting = Srv & "data/Utilisateur/testeur/setting.txt"
        ' Both lines of the account's setting.txt are set to 1.
        File.WriteAllText(setting, "1" & vbCrLf & "1")
        Try
            Using m = LoggedIn()
                ' A local history that must be replaced by the account's.
                m.Put("programme/lecteur média/historique.txt", "film local")
                Dim log = m.Run("lecteur média.exe", "AccountTests.History")
                Assert.Contains("history: Le voyage d'essai", log)
                Assert.Equal("Le voyage d'essai", File.ReadAllText(Path.Combine(m.PlayerData, "historique.txt")).Trim())
            End Using
        Finally
            PutBack("Utilisateur/testeur/setting.txt")
        End Try
    End Sub

    Public Shared Sub History()
        Dim main = Player.MainWindow()
        Dim list = CType(Ctl(main, "ListBox1"), ListBox)
        ' Waits up to 40 s for the account's entry to appear in the main window's history list.
        WaitFor(Function() OnUi(Of Boolean)(main, Function() list.Items.Contains("Le voyage d'essai")), "history not taken", 40)
        Log("history: " & OnUi(Of String)(main, Function() String.Join("|", list.Items.Cast(Of Object))))
    End Sub
End Class
