' 003, "lecteur média.exe": the dictation (Form21, Form80, Form150, Form151), the Drive (Drive,
' drive7, Drive2) and the chat (tchat, Form195), each job run from the player's start; logged in
' to the seeded account testeur, except the first two dictation tests, which run without an account.
Public Class DictationChatDriveTests
    ''' <summary>
    ''' Server data root, the same tree that AccountTests reaches under its Srv folder.
    ''' </summary>
    Const Server = "/tmp/stubserver/data"

    ' A name unique to the machine (test and scenario): the end of its HOME.
    Private Shared Function Id(Optional home As String = Nothing) As String
        home = If(home, Environment.GetEnvironmentVariable("HOME"))
        Return home.Substring(home.Length - 6)
    End Function

    Private Shared Function Dictees(m As Machine, ParamArray names As String()) As String
        ' Each file holds "dictée " and its own name. The folder is made first, so a fresh player
        ' needs none.
        Dim folder = Path.Combine(m.PlayerData, "dictée")
        Directory.CreateDirectory(folder)
        For Each n In names
            File.WriteAllText(Path.Combine(folder, n), "dictée " & n)
        Next
        Return folder
    End Function

    Private Shared Function Items(f As Form, name As String) As String
        ' Items is late-bound, so this works for both ComboBox and ListBox. It joins the entries
        ' with commas and gives "" for an empty list.
        Return OnUi(Of String)(f, Function() String.Join(",", CType(Ctl(f, name).Items, IEnumerable).Cast(Of Object)))
    End Function

    Private Shared Sub Pick(f As Form, name As String, item As String)
        ' Setting SelectedItem raises the control's selection-changed events as a user's choice
        ' would.
        OnUi(f, Sub() Ctl(f, name).SelectedItem = item)
    End Sub

    ' ---- dictation ----

    <Fact>
    Public Sub Dictation_window_lists_plays_and_deletes_the_local_dictations()
        Using m = NewPlayer()
            Dim folder = Dictees(m, "une.mp3", "deux.mp3")
            Dim log = m.Run("lecteur média.exe", "DictationChatDriveTests.LocalDictation")
            ' The two files may be listed in either order, so one order is rewritten into the
            ' other before the check.
            Assert.Contains("list: deux.mp3,une.mp3", log.Replace("une.mp3,deux.mp3", "deux.mp3,une.mp3"))
            ' Windows Media Player's play state 3 is Playing and 2 is Paused. The pause item must
            ' be enabled while playing.
            Assert.Contains("playing: 3 une.mp3 pause=True", log)
            Assert.Contains("paused: 2", log)
            Assert.Contains("msgbox: la dictée: deux.mp3 a été supprimer", log)
            Assert.Contains("after delete: une.mp3", log)
            Assert.Contains("back: Form1 True", log)
            Assert.False(File.Exists(Path.Combine(folder, "deux.mp3")))
        End Using
    End Sub

    Public Shared Sub LocalDictation()
        Dim main = Player.MainWindow()
        OnUi(main, Sub() Ctl(main, "LançerDictéeToolStripMenuItem1").PerformClick())
        Dim f = WaitForm("Form21")
        Log("list: " & Items(f, "ComboBox1"))
        Pick(f, "ComboBox1", "une.mp3")
        OnUi(f, Sub() Ctl(f, "PlayToolStripMenuItem").PerformClick())
        ' Held as Object so that playState and URL are reached late-bound on the ActiveX player.
        Dim wmp As Object = Ctl(f, "AxWindowsMediaPlayer1")
        Log(OnUi(Of String)(f, Function() "playing: " & CInt(wmp.playState) & " " & Path.GetFileName(CStr(wmp.URL)) & " pause=" & Ctl(f, "PausseToolStripMenuItem").Enabled))
        OnUi(f, Sub() Ctl(f, "PausseToolStripMenuItem").PerformClick())
        Log(OnUi(Of String)(f, Function() "paused: " & CInt(wmp.playState)))
        Click(f, "SupprimerUneDictéeToolStripMenuItem")
        Dim g = WaitForm("Form80")
        Pick(g, "ComboBox1", "deux.mp3")
        Click(g, "Button1")
        Answer()
        Log("after delete: " & Items(f, "ComboBox1"))
        OnUi(f, Sub() Ctl(f, "QuitterLaDictéeToolStripMenuItem").PerformClick())
        Log(OnUi(Of String)(main, Function() "back: " & main.Name & " " & main.Visible & " " & f.Visible))
    End Sub

    <Fact>
    Public Sub Dictation_store_offline_downloads_plays_and_deletes_a_dictation()
        Using m = NewPlayer()
            Dim folder = Dictees(m, "locale.mp3")
            Dim log = m.Run("lecteur média.exe", "DictationChatDriveTests.StoreOffline")
            Assert.Matches("store: .*La dictée du chat.txt", log)
            Assert.Contains("local: locale.mp3", log)
            Assert.Contains("msgbox: la Dicté: La dictée du chat.txt a bien êtê télécharger", log)
            ' As above, the two names may come in either order.
            Assert.Contains("Form21 after download: La dictée du chat.txt,locale.mp3", log.Replace("locale.mp3,La dictée du chat.txt", "La dictée du chat.txt,locale.mp3"))
            ' A store entry plays straight from the server's FTP "dicté" folder.
            Assert.Contains("online: " & "ftp://ftpuser@127.0.0.1:21//dicté/La dictée du chat.txt", log)
            Assert.Contains("msgbox: la dicté: La dictée du chat.txt a bien êtê supprimer", log)
            ' After the delete, both Form150's local list and Form21's list hold only locale.mp3.
            Assert.Contains("after delete: locale.mp3 / locale.mp3", log)
            ' Without an account, Form150's Button1 only shows this refusal.
            Assert.Contains("msgbox: vous devez être connecter avec un compte lecteur média", log)
            Assert.False(File.Exists(Path.Combine(folder, "La dictée du chat.txt")))
        End Using
    End Sub

    Public Shared Sub StoreOffline()
        Dim main = Player.MainWindow()
        OnUi(main, Sub() Ctl(main, "LançerDictéeToolStripMenuItem1").PerformClick())
        Dim f = WaitForm("Form21")
        Click(f, "DictéToolStripMenuItem")
        Dim s = WaitForm("Form150")
        Log("store: " & Items(s, "ListBox1"))
        Log("local: " & Items(s, "ListBox2"))
        Pick(s, "ListBox1", "La dictée du chat.txt")
        Click(s, "TéléchargeLaDictéToolStripMenuItem")
        Answer()
        Log("Form21 after download: " & Items(f, "ComboBox1"))
        OnUi(s, Sub() Ctl(s, "LireLaDisctéSelectionéToolStripMenuItem").PerformClick())
        Dim wmp As Object = Ctl(s, "AxWindowsMediaPlayer1")
        Log("online: " & OnUi(Of String)(s, Function() CStr(wmp.URL)))
        Pick(s, "ListBox2", "La dictée du chat.txt")
        OnUi(s, Sub() Ctl(s, "LireLaDictéSelectionéToolStripMenuItem").PerformClick())
        Log("local play: " & OnUi(Of String)(s, Function() Path.GetFileName(CStr(wmp.URL))))
        Click(s, "SupprimerLaDictéSelectionéToolStripMenuItem")
        Answer()
        Log("after delete: " & Items(s, "ListBox2") & " / " & Items(f, "ComboBox1"))
        Click(s, "Button1")
        Answer()
    End Sub

    <Fact>
    Public Sub Dictation_store_logged_in_uploads_and_keeps_the_account_in_step_on_close()
        Using m = LoggedIn()
            ' Unique per machine, so parallel runs do not upload the same dictation.
            Dim name = "dictée " & Id(m.Home) & ".mp3"
            ' Written to HOME, where StoreLoggedIn finds it by the "dictée *.mp3" pattern.
            File.WriteAllText(Path.Combine(m.Home, name), "ma voix")
            Dim account = Path.Combine(Server, "Utilisateur", "testeur", "Dictée")
            Dim log As String
            Try
                log = m.Run("lecteur média.exe", "DictationChatDriveTests.StoreLoggedIn", seconds:=150)
            Finally
                File.Delete(Path.Combine(Server, "Dicté", name))
                File.Delete(Path.Combine(account, name & ".txt"))
            End Try
            Assert.Contains("title: Dicté store - testeur", log)
            Assert.Contains("mine: Ma dictée.txt", log)
            Assert.Contains("msgbox: la dicté: " & name & " a bien êtê mis en ligne", log)
            Assert.Contains("uploaded: True", log)
            ' The account's entry file holds the FTP address of the uploaded dictation.
            Assert.Contains("synced: ftp://ftpuser@127.0.0.1:21//Dicté/" & name, log)
            Assert.True(File.Exists(Path.Combine(account, "Ma dictée.txt")))
        End Using
    End Sub

    Public Shared Sub StoreLoggedIn()
        ' Takes the first match, so HOME must hold only the file the test wrote.
        Dim name = Directory.GetFiles(Environment.GetEnvironmentVariable("HOME"), "dictée *.mp3")(0)
        Dim account = Path.Combine(Server, "Utilisateur", "testeur", "Dictée", Path.GetFileName(name) & ".txt")
        Dim main = Player.MainWindow()
        OnUi(main, Sub() Ctl(main, "LançerDictéeToolStripMenuItem1").PerformClick())
        Dim f = WaitForm("Form21")
        Click(f, "DictéToolStripMenuItem")
        Dim s = WaitForm("Form150")
        Log("title: " & OnUi(Of String)(s, Function() s.Text))
        Log("mine: " & Items(s, "ListBox3"))
        Click(s, "Button1")
        Choose(CType(Ctl(s, "OpenFileDialog1"), CommonDialog), name)
        ' Dismisses the "mis en ligne" box that follows the upload.
        Answer()
        Log("uploaded: " & File.Exists(Path.Combine(Server, "Dicté", Path.GetFileName(name))))
        ' The account entry is read only after Form150 closes, when the test expects it to have
        ' been written.
        OnUi(s, Sub() s.Close())
        Log("synced: " & If(File.Exists(account), File.ReadAllText(account).Trim(), "none"))
    End Sub

    <Fact>
    Public Sub Dictation_report_mails_the_staff_and_the_account()
        Using m = LoggedIn()
            Dim since = Date.Now
            Dim log = m.Run("lecteur média.exe", "DictationChatDriveTests.Report")
            Assert.Contains("msgbox: merci d'expliquez le signalement", log)
            Assert.Contains("title: signalez: La dictée du chat.txt", log)
            Assert.Contains("msgbox: Le signalement a êtê transmis au staff", log)
            ' All mails since the start are joined, since the report goes both to the staff and to
            ' the account.
            Dim sent = String.Join(vbLf, Mails(since))
            Assert.Contains("contact@player.example", sent)
            Assert.Contains("faute " & Id(m.Home), sent)
            Assert.Contains("signaler par: testeur", sent)
            Assert.Contains("testeur@mail.example", sent)
        End Using
    End Sub

    Public Shared Sub Report()
        Dim main = Player.MainWindow()
        OnUi(main, Sub() Ctl(main, "LançerDictéeToolStripMenuItem1").PerformClick())
        Dim f = WaitForm("Form21")
        Click(f, "DictéToolStripMenuItem")
        Dim s = WaitForm("Form150")
        Pick(s, "ListBox1", "La dictée du chat.txt")
        Click(s, "SignalerLaDictéSelectionéToolStripMenuItem")
        Dim r = WaitForm("Form151")
        Log("title: " & OnUi(Of String)(r, Function() r.Text))
        ' The first Button1 click, with no explanation, is refused with "merci d'expliquez le
        ' signalement".
        Click(r, "Button1")
        Answer()
        OnUi(r, Sub() Ctl(r, "TextBox1").Text = "faute " & Id())
        Click(r, "Button1")
        Answer()
    End Sub

    <Fact>
    Public Sub Dictation_from_Form136_store_refreshes_deletes_mine_from_the_server_and_reopens()
        Using m = LoggedIn()
            m.Put("programme/lecteur média/paramètres/interface.txt", "0")
            Dictees(m, "locale.mp3")
            Dim u = Id(m.Home)
            ' A dictation owned by the account: the file in the store's "Dicté" folder and its
            ' entry, holding the file's FTP address, in the account's "Dictée" folder.
            Dim mine = Path.Combine(Server, "Dicté", "suppr " & u & ".mp3")
            Dim entry = Path.Combine(Server, "Utilisateur", "testeur", "Dictée", "suppr " & u & ".mp3.txt")
            File.WriteAllText(mine, "ma voix")
            File.WriteAllText(entry, "ftp://ftpuser@127.0.0.1:21//Dicté/suppr " & u & ".mp3" & vbCrLf)
            Dim log As String
            Try
                log = m.Run("lecteur média.exe", "DictationChatDriveTests.StoreFromForm136", seconds:=150)
                ' Deleting from the store also removes the account's entry.
                Assert.False(File.Exists(entry))
            Finally
                ' Cleanup also covers the "neuve" file that the scenario writes while Form150 is
                ' open.
                For Each f In {mine, entry, Path.Combine(Server, "Dicté", "neuve " & u & ".mp3")}
                    File.Delete(f)
                Next
            End Try
            Assert.Contains("Form21: locale.mp3 main hidden: True", log)
            ' A file added while Form150 is open only shows after its refresh item.
            Assert.Contains("before refresh: False", log)
            Assert.Contains("after refresh: True", log)
            Assert.Contains("msgbox: la Dicté: suppr " & u & ".mp3.txt a bien êtê supprimer", log)
            ' The server file is gone, and ListBox3 keeps only the seeded "Ma dictée.txt".
            Assert.Contains("after delete: False Ma dictée.txt", log)
            Assert.Contains("reopened: Dicté store - testeur", log)
            Assert.Contains("back: Form136 True", log)
        End Using
    End Sub

    Public Shared Sub StoreFromForm136()
        Dim fresh = Path.Combine(Server, "Dicté", "neuve " & Id() & ".mp3")
        Dim main = Player.MainWindow()
        ' Control.OnClick is non-public. Invoking it on Form136's GunaPictureBox9 raises its Click
        ' event on the UI thread.
        OnUi(main, Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ctl(main, "GunaPictureBox9"), {EventArgs.Empty}))
        Dim f = WaitForm("Form21")
        Log("Form21: " & Items(f, "ComboBox1") & " main hidden: " & OnUi(Of Boolean)(main, Function() Not main.Visible))
        Click(f, "DictéToolStripMenuItem")
        Dim s = WaitForm("Form150")
        ' Written after Form150 has loaded its list, so only the refresh can show it.
        File.WriteAllText(fresh, "nouvelle")
        Log("before refresh: " & Items(s, "ListBox1").Contains(Path.GetFileName(fresh)))
        OnUi(s, Sub() Ctl(s, "AcctualiserToolStripMenuItem").PerformClick())
        Log("after refresh: " & Items(s, "ListBox1").Contains(Path.GetFileName(fresh)))
        Pick(s, "ListBox3", "suppr " & Id() & ".mp3.txt")
        Click(s, "SupprimerLaDictéDuStoreToolStripMenuItem")
        Answer()
        Log("after delete: " & File.Exists(Path.Combine(Server, "Dicté", "suppr " & Id() & ".mp3")) & " " & Items(s, "ListBox3"))
        OnUi(s, Sub() s.Close())
        ' Under Mono the closed dialog's loop ends at its next message: a click before would meet it still modal.
        AfterModal(s)
        Click(f, "DictéToolStripMenuItem")
        Dim again = WaitForm("Form150")
        Log("reopened: " & OnUi(Of String)(again, Function() again.Text))
        OnUi(again, Sub() again.Close())
        OnUi(f, Sub() Ctl(f, "QuitterLaDictéeToolStripMenuItem").PerformClick())
        Log(OnUi(Of String)(main, Function() "back: " & main.Name & " " & main.Visible))
    End Sub

    ' ---- Drive ----

    ' Calls a handler the designer joins to a user's gesture (a double-click) on the form's thread.
    Private Shared Sub Raise(f As Form, handler As String)
        ' The handler is found by name among the form's non-public instance methods and gets the
        ' form itself as sender.
        OnUi(f, Sub() f.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty}))
    End Sub

    <Fact>
    Public Sub Drive_lists_enters_a_folder_uploads_downloads_and_creates_a_folder()
        Using m = LoggedIn()
            Dim u = Id(m.Home)
            ' "Dirve" is the account's Drive folder name as the server spells it.
            Dim drive = Path.Combine(Server, "Utilisateur", "testeur", "Dirve")
            Directory.CreateDirectory(Path.Combine(drive, "sous" & u))
            File.WriteAllText(Path.Combine(drive, "sous" & u, "dedans" & u & ".txt"), "contenu " & u)
            File.WriteAllText(Path.Combine(m.Home, "envoi" & u & ".txt"), "envoyé " & u)
            ' Download target that FolderBrowserDialog1 is pointed at in the scenario.
            Directory.CreateDirectory(Path.Combine(m.Home, "reçus"))
            Dim log As String
            Try
                log = m.Run("lecteur média.exe", "DictationChatDriveTests.DriveJobs", seconds:=150)
                ' Checked inside Try, before the cleanup deletes these files.
                Assert.Equal("envoyé " & u, File.ReadAllText(Path.Combine(drive, "sous" & u, "envoi" & u & ".txt")))
                Assert.True(Directory.Exists(Path.Combine(drive, "neuf" & u)))
            Finally
                Directory.Delete(Path.Combine(drive, "sous" & u), True)
                If Directory.Exists(Path.Combine(drive, "neuf" & u)) Then Directory.Delete(Path.Combine(drive, "neuf" & u), True)
            End Try
            Assert.Contains("title: Drive - testeur", log)
            ' The root may list its two entries in either order. Only the first "root:" line is
            ' matched.
            Assert.Matches("root: notes.txt,sous" & u & "$|root: sous" & u & ",notes.txt", log.Split(CChar(vbLf)).First(Function(l) l.StartsWith("root:")))
            Assert.Contains("inside: /sous" & u & " dedans" & u & ".txt", log)
            Assert.Contains("msgbox: le ficher: envoi" & u & ".txt a bien êtê envoyer", log)
            Assert.Contains("msgbox: le ficher: dedans" & u & ".txt a bien êtê télécharger", log)
            Assert.Equal("contenu " & u, File.ReadAllText(Path.Combine(m.Home, "reçus", "dedans" & u & ".txt")))
            Assert.Contains("msgbox: le dossier: neuf" & u & " a bien êtê créer", log)
            Assert.Matches("after mkdir: .*neuf" & u, log)
        End Using
    End Sub

    Public Shared Sub DriveJobs()
        Dim home = Environment.GetEnvironmentVariable("HOME")
        Dim main = Player.MainWindow()
        Click(main, "DriveToolStripMenuItem")
        Dim d = WaitForm("Drive")
        Log("title: " & OnUi(Of String)(d, Function() d.Text))
        Log("root: " & Items(d, "ListBox1"))
        Pick(d, "ListBox1", "sous" & Id())
        Raise(d, "ListBox1_DoubleClick")
        ' TextBox1 shows the path entered, "/sous" followed by the id.
        Log("inside: " & OnUi(Of String)(d, Function() Ctl(d, "TextBox1").Text) & " " & Items(d, "ListBox1"))
        Click(d, "Button2")
        Choose(CType(Ctl(d, "OpenFileDialog1"), CommonDialog), Path.Combine(home, "envoi" & Id() & ".txt"))
        Answer()
        Log("after upload: " & Items(d, "ListBox1"))
        Pick(d, "ListBox1", "dedans" & Id() & ".txt")
        ' SelectedPath is preset because Choose is given no path for the folder dialog.
        OnUi(d, Sub() CType(Ctl(d, "FolderBrowserDialog1"), FolderBrowserDialog).SelectedPath = Path.Combine(home, "reçus"))
        Click(d, "Button1")
        Choose(CType(Ctl(d, "FolderBrowserDialog1"), CommonDialog))
        Answer()
        ' Button5 goes back up to the root. Its log line is not asserted.
        OnUi(d, Sub() Ctl(d, "Button5").PerformClick())
        Log("back: '" & OnUi(Of String)(d, Function() Ctl(d, "TextBox1").Text) & "' " & Items(d, "ListBox1"))
        Click(d, "Button4")
        ' Button4 opens drive7 to name the new folder.
        Dim n = WaitForm("drive7")
        OnUi(n, Sub() Ctl(n, "TextBox1").Text = "neuf" & Id())
        Click(n, "Button1")
        Answer()
        Log("after mkdir: " & Items(d, "ListBox1"))
        OnUi(d, Sub() d.Close())
    End Sub

    ' ---- tchat ----

    <Fact>
    Public Sub Chat_lists_friends_opens_the_conversation_sends_and_answers_requests()
        Using m = LoggedIn()
            Dim u = Id(m.Home)
            ' The seeded conversation, whose id the test later sees in Label5.
            Dim conv = Path.Combine(Server, "message", "73519")
            ' Every .txt in the conversation is kept and written back in Finally, since the chat
            ' rewrites the messages and the typing flags.
            Dim kept = Directory.GetFiles(conv, "*.txt", SearchOption.AllDirectories).ToDictionary(Function(f) f, Function(f) File.ReadAllText(f))
            Dim asker = Path.Combine(Server, "Utilisateur", "demandeur" & u)
            ' A request exists on both sides: in testeur's "demandes d'amis" and in the asker's
            ' pending requests under testeur. The demandeur request is refused and the ami request
            ' accepted.
            Directory.CreateDirectory(Path.Combine(Server, "Utilisateur", "testeur", "amis", "demandes d'amis", "demandeur" & u))
            Directory.CreateDirectory(Path.Combine(asker, "amis", "demandes d'amis en attentes", "testeur"))
            Dim amis = Path.Combine(Server, "Utilisateur", "testeur", "amis")
            Dim other = Path.Combine(Server, "Utilisateur", "ami" & u)
            Directory.CreateDirectory(Path.Combine(amis, "demandes d'amis", "ami" & u))
            Directory.CreateDirectory(Path.Combine(other, "amis", "demandes d'amis en attentes", "testeur"))
            Directory.CreateDirectory(Path.Combine(other, "amis", "mes amis"))
            ' copain's flag set to 1 is what Label6 shows as copain typing.
            File.WriteAllText(Path.Combine(conv, "copain", "copain.txt"), "1")
            Dim code = ""
            Dim log As String
            Dim sent As String
            Try
                log = m.Run("lecteur média.exe", "DictationChatDriveTests.Chat", seconds:=150)
                sent = File.ReadAllText(Path.Combine(conv, "message.txt"))
                ' Accepting writes the same code.txt under both users' "mes amis". The code names
                ' the new conversation folder, whose typing flag for the friend starts at "0".
                code = File.ReadAllText(Path.Combine(amis, "mes amis", "ami" & u, "code.txt")).Trim()
                Assert.Equal(code, File.ReadAllText(Path.Combine(other, "amis", "mes amis", "testeur", "code.txt")).Trim())
                Assert.True(File.Exists(Path.Combine(Server, "message", code, "message.txt")))
                Assert.Equal("0", File.ReadAllText(Path.Combine(Server, "message", code, "ami" & u, "ami" & u & ".txt")).Trim())
                Assert.False(Directory.Exists(Path.Combine(amis, "demandes d'amis", "ami" & u)))
                Assert.False(Directory.Exists(Path.Combine(other, "amis", "demandes d'amis en attentes", "testeur")))
            Finally
                Directory.Delete(other, True)
                ' The conversation folder is only removed when a code was read, that is, when the
                ' acceptance got that far.
                For Each rest As String In {Path.Combine(amis, "demandes d'amis", "ami" & u), Path.Combine(amis, "mes amis", "ami" & u), If(code = "", "", Path.Combine(Server, "message", code))}
                    If rest <> "" AndAlso Directory.Exists(rest) Then Directory.Delete(rest, True)
                Next
                For Each f In kept
                    File.WriteAllText(f.Key, f.Value)
                Next
                Directory.Delete(asker, True)
                Dim request = Path.Combine(Server, "Utilisateur", "testeur", "amis", "demandes d'amis", "demandeur" & u)
                If Directory.Exists(request) Then Directory.Delete(request, True)
            End Try
            Assert.Contains("friends: copain", log)
            ' The two requests may be listed in either order.
            Assert.Matches("requests: (ami|demandeur)" & u & ",(ami|demandeur)" & u, log)
            Assert.Contains("conversation: copain: salut testeur", log)
            Assert.Contains("typing: copain est entrain d'écrire...", log)
            Assert.Contains("mine typing: 1", log)
            Assert.Contains("testeur: salut copain", sent)
            Assert.EndsWith("testeur: bonjour " & u, sent.TrimEnd())
            Assert.Contains("msgbox: voulez vous vraiment refuser la demande d'amis de: demandeur" & u, log)
            Assert.Contains("msgbox: la demande d'amis de: demandeur" & u & " a bien êtê refuser", log)
            ' Only the ami request is left, followed by the line's end.
            Assert.Contains("requests after: ami" & u & vbLf, log)
            Assert.Contains("msgbox: ami" & u & " est maintenant vôtre amis", log)
            Assert.Matches("friends after: .*ami" & u, log)
            Assert.False(Directory.Exists(Path.Combine(asker, "amis", "demandes d'amis en attentes", "testeur")))
        End Using
    End Sub

    Public Shared Sub Chat()
        Dim conv = Path.Combine(Server, "message", "73519")
        Dim main = Player.MainWindow()
        OnUi(main, Sub() Ctl(main, "TchatEnLigneToolStripMenuItem").PerformClick())
        Dim t = WaitForm("tchat")
        WaitFor(Function() Items(t, "ListBox3").Contains("ami" & Id()), "no requests")
        Log("friends: " & Items(t, "ListBox1"))
        Log("requests: " & Items(t, "ListBox3"))
        WaitFor(Function() OnUi(Of String)(t, Function() Ctl(t, "TextBox1").Text) <> "", "no conversation")
        Log("conversation: " & OnUi(Of String)(t, Function() Ctl(t, "TextBox1").Text))
        WaitFor(Function() OnUi(Of String)(t, Function() Ctl(t, "Label6").Text) <> "", "no typing")
        Log("typing: " & OnUi(Of String)(t, Function() Ctl(t, "Label6").Text))
        OnUi(t, Sub() Ctl(t, "TextBox2").Text = "bonjour " & Id())
        ' Typing in TextBox2 writes "1" into testeur's flag in the conversation folder.
        Log("mine typing: " & File.ReadAllText(Path.Combine(conv, "testeur", "testeur.txt")).Trim())
        ' PictureBox1_Click sends the text. The test checks that message.txt ends with it.
        Raise(t, "PictureBox1_Click")
        Pick(t, "ListBox3", "demandeur" & Id())
        ' ToolStripMenuItem4 refuses: Yes to the question, then OK to the confirmation.
        Click(t, "ToolStripMenuItem4")
        Answer(DialogResult.Yes)
        Answer()
        Log("requests after: " & Items(t, "ListBox3"))
        Pick(t, "ListBox3", "ami" & Id())
        ' ToolStripMenuItem3 accepts, with one confirmation box.
        Click(t, "ToolStripMenuItem3")
        Answer()
        Log("friends after: " & Items(t, "ListBox1"))
        OnUi(t, Sub() t.Close())
    End Sub

    <Fact>
    Public Sub Chat_adds_a_friend_resets_a_conversation_and_removes_a_friend()
        Using m = LoggedIn()
            Dim u = Id(m.Home)
            Dim users = Path.Combine(Server, "Utilisateur")
            Dim amis = Path.Combine(users, "testeur", "amis")
            Dim cible = Path.Combine(users, "cible" & u)
            Dim vieux = Path.Combine(users, "vieux" & u)
            Dim conv = Path.Combine(Server, "message", "conv" & u)
            Directory.CreateDirectory(cible)
            ' cible exists on the server with only a mail.txt, enough to receive a request.
            File.WriteAllText(Path.Combine(cible, "mail.txt"), "x")
            ' vieux is already a friend on both sides and in the conversation folder, each with
            ' the same conversation code.
            For Each f In {Path.Combine(amis, "mes amis", "vieux" & u), Path.Combine(vieux, "amis", "mes amis", "testeur"), Path.Combine(conv, "vieux" & u)}
                Directory.CreateDirectory(f)
                File.WriteAllText(Path.Combine(f, "code.txt"), "conv" & u)
            Next
            File.WriteAllText(Path.Combine(conv, "message.txt"), "vieux" & u & ": coucou")
            Dim since = Date.Now
            Dim log As String
            Try
                log = m.Run("lecteur média.exe", "DictationChatDriveTests.ChatFriends", seconds:=150)
                ' Written with a backslash for the nested folder and turned into a slash before
                ' the check.
                For Each d In {"demandes d'amis\testeur", "mes amis", "demandes d'amis en attentes"}
                    Assert.True(Directory.Exists(Path.Combine(cible, "amis", d.Replace("\", "/"))), d)
                Next
                Assert.True(Directory.Exists(Path.Combine(amis, "demandes d'amis en attentes", "cible" & u)))
                ' Resetting empties message.txt but keeps the conversation folder.
                Assert.Equal("", File.ReadAllText(Path.Combine(conv, "message.txt")).Trim())
                Assert.False(Directory.Exists(Path.Combine(amis, "mes amis", "vieux" & u)))
                Assert.False(Directory.Exists(Path.Combine(vieux, "amis", "mes amis", "testeur")))
                Assert.True(Directory.Exists(conv))
            Finally
                For Each d In {cible, vieux, conv, Path.Combine(amis, "mes amis", "vieux" & u), Path.Combine(amis, "demandes d'amis en attentes", "cible" & u)}
                    If Directory.Exists(d) Then Directory.Delete(d, True)
                Next
            End Try
            Assert.Contains("msgbox: une demmande d'amis a bien êtê envoyer a: cible" & u, log)
            Assert.Contains("menu fits: True", log)
            Assert.Contains("waiting: cible" & u, log)
            Assert.Contains("conversation: vieux" & u & ": coucou", log)
            Assert.Contains("msgbox: voulez vous vraiment reset les messages avec: vieux" & u, log)
            Assert.Contains("msgbox: les messages avec: vieux" & u & " a bien êtê supprimer", log)
            Assert.Contains("after reset: ''", log)
            Assert.Contains("msgbox: voulez vous vraiment supprimer vieux" & u & " de vos amis", log)
            Assert.Contains("msgbox: l'utitlisateur: vieux" & u & " ne plus votre amis", log)
            ' After vieux is removed only copain remains, and the conversation falls back to
            ' copain's 73519.
            Assert.Contains("friends after: copain" & vbLf, log)
            Assert.Contains("then: 73519", log)
            Dim sent = String.Join(vbLf, Mails(since))
            Assert.Contains("contact@player.example", sent)
            ' A staff mail names the conversation to delete.
            Assert.Contains("nouvelle conversaton a supprimer: conv" & u, sent)
        End Using
    End Sub

    Public Shared Sub ChatFriends()
        Dim u = Id()
        Dim main = Player.MainWindow()
        OnUi(main, Sub() Ctl(main, "TchatEnLigneToolStripMenuItem").PerformClick())
        Dim t = WaitForm("tchat")
        WaitFor(Function() Items(t, "ListBox1").Contains("vieux" & u), "no friends")
        ' True only when every top-level menu item is visible and ends within the window's client
        ' width.
        Log("menu fits: " & OnUi(Of Boolean)(t, Function() CType(Ctl(t, "MenuStrip1"), MenuStrip).Items.Cast(Of ToolStripItem).All(Function(i) i.Visible AndAlso i.Bounds.Right <= t.ClientSize.Width)))
        Click(t, "ToolStripMenuItem2")
        Dim a = WaitForm("Form195")
        Pick(a, "ComboBox1", "cible" & u)
        Click(a, "Button1")
        Answer()
        Log("waiting: " & Items(t, "ListBox4"))
        ' Reads TextBox1 anew at each call, so the waits below see the conversation change.
        Dim talk = Function() OnUi(Of String)(t, Function() Ctl(t, "TextBox1").Text)
        Pick(t, "ListBox1", "vieux" & u)
        WaitFor(Function() talk().Contains("coucou"), "no conversation")
        Log("conversation: " & talk())
        Click(t, "ToolStripMenuItem5")
        Answer(DialogResult.Yes)
        Answer()
        WaitFor(Function() Not talk().Contains("coucou"), "not reset")
        Log("after reset: '" & talk().Trim() & "'")
        ' The friend to remove is picked in ListBox2, not in the friends list ListBox1.
        Pick(t, "ListBox2", "vieux" & u)
        Click(t, "ToolStripMenuItem1")
        ' Yes to the question, then two more boxes to dismiss.
        Answer(DialogResult.Yes)
        Answer()
        Answer()
        Log("friends after: " & Items(t, "ListBox1"))
        WaitFor(Function() talk().Contains("salut testeur"), "the conversation stays on the removed friend")
        Log("then: " & OnUi(Of String)(t, Function() Ctl(t, "Label5").Text))
        OnUi(t, Sub() t.Close())
    End Sub

    <Fact>
    Public Sub Drive_uploads_from_the_list_menu_and_shares_a_file_by_mail()
        Using m = LoggedIn()
            Dim u = Id(m.Home)
            Dim drive = Path.Combine(Server, "Utilisateur", "testeur", "Dirve")
            Dim dest = Path.Combine(Server, "Utilisateur", "dest" & u)
            ' The receiver's Drive folder, where the shared file is copied.
            Directory.CreateDirectory(Path.Combine(dest, "Dirve"))
            ' The receiver's login archive, holding copain's address (the mail Drive5 writes to).
            Using z = IO.Compression.ZipFile.Open(Path.Combine(dest, "co.zip"), IO.Compression.ZipArchiveMode.Create)
                IO.Compression.ZipFileExtensions.CreateEntryFromFile(z, Path.Combine(Server, "Utilisateur", "copain", "mail.txt"), "mail.txt")
            End Using
            File.WriteAllText(Path.Combine(m.Home, "menu" & u & ".txt"), "partagé " & u)
            Dim since = Date.Now
            Dim log As String
            Try
                log = m.Run("lecteur média.exe", "DictationChatDriveTests.DriveShare", seconds:=150)
                Assert.Equal("partagé " & u, File.ReadAllText(Path.Combine(drive, "menu" & u & ".txt")))
                ' The shared copy is named with the sender in brackets before the file name.
                Assert.Equal("partagé " & u, File.ReadAllText(Path.Combine(dest, "Dirve", "(testeur) menu" & u & ".txt")))
            Finally
                File.Delete(Path.Combine(drive, "menu" & u & ".txt"))
                Directory.Delete(dest, True)
            End Try
            Assert.Contains("msgbox: le ficher: menu" & u & ".txt a bien êtê envoyer", log)
            Assert.Matches("listed: .*menu" & u & "\.txt", log)
            Assert.Matches("targets: .*dest" & u, log)
            ' The sender must not be offered as a share target.
            Assert.DoesNotMatch("targets: .*testeur", log)
            Assert.Contains("msgbox: le fichier menu" & u & ".txt a bien êtê transférer a: dest" & u, log)
            Dim sent = String.Join(vbLf, Mails(since))
            Assert.Contains("copain@mail.example", sent)
            Assert.Contains("l'utilisateur: testeur vous a partager le fichier: menu" & u & ".txt", sent)
        End Using
    End Sub

    Public Shared Sub DriveShare()
        Dim u = Id()
        Dim main = Player.MainWindow()
        Click(main, "DriveToolStripMenuItem")
        Dim d = WaitForm("Drive")
        Click(d, "ImporterUnFichierToolStripMenuItem")
        Choose(CType(Ctl(d, "OpenFileDialog1"), CommonDialog), Path.Combine(Environment.GetEnvironmentVariable("HOME"), "menu" & u & ".txt"))
        Answer()
        Log("listed: " & Items(d, "ListBox1"))
        Pick(d, "ListBox1", "menu" & u & ".txt")
        Click(d, "PartagerToolStripMenuItem")
        Dim s = WaitForm("Drive2")
        Log("targets: " & Items(s, "ComboBox1"))
        Pick(s, "ComboBox1", "dest" & u)
        Click(s, "Button1")
        Answer()
        ' Drive2 must be closed or hidden after the share before the Drive window is closed.
        WaitFor(Function() s.IsDisposed OrElse Not s.Visible, "Drive2 left open")
        OnUi(d, Sub() d.Close())
    End Sub
End Class
