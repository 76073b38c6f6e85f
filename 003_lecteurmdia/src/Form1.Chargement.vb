' Sets up the main player form when it loads, then handles logout, restart and periodic saving of
' the playback position. The Load handler reads a series of small text files in turn, including
' account counters, backup, theme, launch mode, dev flag and settings1.txt. Their first lines
' decide which menus are visible and which timers start, and settings1.txt is padded with default
' lines when they are missing. Logout runs deco, deco2, deco3 and then decofini, deleting a local
' file and then the remote machine folder over FTP. Each minute timer writes the current media
' position to a per-title text file in marqueur, and Timer13 and Timer14 perform restart and
' account-file cleanup.
Imports System.Net
Imports System.IO
Imports Microsoft.Win32
Imports System.Net.Mail
Imports WMPLib
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub finiload() Handles MyBase.Load

        ' When compteco is absent it is created holding a single "0", so the ReadAllLines at 43
        ' always finds a file.
        If (System.IO.File.Exists(compteco)) Then

        Else
            Dim sw11 As StreamWriter
            sw11 = New StreamWriter(compteco)
            sw11.WriteLine(0)
            sw11.Close()
        End If
        ' Same for comtpeco2, which is read at 34; a freshly created file holds 0 and so keeps the
        ' Drive and chat menus hidden.
        If (System.IO.File.Exists(comtpeco2)) Then

        Else
            Dim sw11 As StreamWriter
            sw11 = New StreamWriter(comtpeco2)
            sw11.WriteLine(0)
            sw11.Close()
        End If
        ' fichierconfigbackup must exist with at least one line; its first line is converted to a
        ' number, so "0" leaves Timer19 stopped while "3" starts it.
        Dim lines333() As String = System.IO.File.ReadAllLines(fichierconfigbackup)
        If lines333(0) > 0 Then
            Timer19.Start()
        End If
        Dim ln() As String = System.IO.File.ReadAllLines(comtpeco2)
        If ln(0) > 0 Then
            DriveToolStripMenuItem.Visible = True
            TchatEnLigneToolStripMenuItem.Visible = True
        Else
            DriveToolStripMenuItem.Visible = False
            TchatEnLigneToolStripMenuItem.Visible = False
        End If

        Dim lines() As String = System.IO.File.ReadAllLines(compteco)
        ' An empty compteco gives Label21 an empty text instead of failing on lines(0).
        Form3.Label21.Text = If(lines.Length > 0, lines(0), "")
        Timer7.Start()
        AjoutéUnMarqueurToolStripMenuItem.Enabled = False
        'bouton ajouter un marqueur
        Dim itera As String
        ' FileInfo.Name on a directory path returns its last segment, so a subfolder radio\Jazz
        ' adds "Jazz" to ComboBox1.
        For Each itera In Directory.GetDirectories(radio)
            Dim finibutname As New FileInfo(itera)
            ComboBox1.Items.Add(finibutname.Name)
        Next
        Timer5.Start()
        Label2.Hide()
        PictureBox2.AllowDrop = True
        PictureBox1.AllowDrop = True
        ListBox1.Hide()
        ' Peek returns -1 at end of file, so every line of historique is added to the hidden
        ' ListBox1 in file order.
        Dim sr As New StreamReader(historique)

        While sr.Peek() >= 0
            ListBox1.Items.Add(sr.ReadLine())
        End While
        sr.Close()
        TextBox3.Hide()
        ProgressBar1.Hide()
        ProgressBar2.Hide()
        ProgressBar3.Hide()
        PictureBox8.Hide()
        Dim ficsettings As String
        ficsettings = repertoire & "settings1.txt"
        Dim pos As Integer = 0
        Dim precision As Integer = 1 ' paramétrage en à l'unitée
        Dim recherche As Integer = 0
        Dim cpt As Integer = 0
        If (System.IO.File.Exists(ficsettings)) Then
            Dim lignes() As String = System.IO.File.ReadAllLines(ficsettings)
            If lignes(0) <> 0 Then
                AxWindowsMediaPlayer1.settings.volume = lignes(0)
                Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
            End If
            If lignes(1) = 1 Then
                ComboBox1.Show()
                Button3.Show()
            Else
                ComboBox1.Hide()
                Button3.Hide()
            End If
            If lignes(2) = 1 Then
            End If
            If lignes(3) = 1 Then
            End If
        End If
        ' A first line of 2 applies noir(); 1 or any other value keeps the current look.
        Dim fileações() As String = System.IO.File.ReadAllLines(théme)
        If fileações(0) = 1 Then

        ElseIf fileações(0) = 2 Then
            noir()

        End If
        PictureBox2.Hide()
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        ' Playback menus and picture buttons start disabled here, with nothing loaded yet.
        AxWindowsMediaPlayer1.enableContextMenu = False
        VitesseToolStripMenuItem.Enabled = False
        AllaiAToolStripMenuItem.Enabled = False
        PlayToolStripMenuItem1.Enabled = False
        PauseToolStripMenuItem.Enabled = False
        StopToolStripMenuItem.Enabled = False
        PleinToolStripMenuItem.Enabled = False
        PictureBox5.Enabled = False
        PictureBox6.Enabled = False
        PictureBox7.Enabled = False
        AjoutéAuFavorisToolStripMenuItem.Enabled = False
        TextBox1.Hide()
        Dim ff() As String = System.IO.File.ReadAllLines(lançer)
        If ff(0) = 0 Then
            startdb()
        ElseIf ff(0) = 1 Then
            'min 
            Me.Show()
        End If
        Timer4.Start()
        Label2.Text = min
        Timer6.Start()
        ' The test menu is shown only when the dev file's first line is 1.
        Dim lignesDev() As String = System.IO.File.ReadAllLines(dev)
        If lignesDev(0) = 1 Then
            TestToolStripMenuItem.Visible = True
        Else
            TestToolStripMenuItem.Visible = False
        End If
        ' The file is re-read to check for a fifth line; if index 4 is missing the exception lands
        ' in Catch, which rewrites the first four lines and appends 0, so a four-line file becomes
        ' five lines ending in "0".
        Dim lignesBB() As String = System.IO.File.ReadAllLines(ficsettings)
        Try
            If lignesBB(4) = 1 Then
            End If
        Catch ex As Exception
            Dim hexhhh As String = lignesBB(0)
            Dim hexhhhh As String = lignesBB(1)
            Dim hexhhhhh As String = lignesBB(2)
            Dim hexhhhhhh As String = lignesBB(3)
            Dim b As Integer = 0
            Dim sw As New StreamWriter(ficsettings)
            sw.WriteLine(hexhhh)
            sw.WriteLine(hexhhhh)
            sw.WriteLine(hexhhhhh)
            sw.WriteLine(hexhhhhhh)
            sw.WriteLine(b)
            sw.Close()
        End Try
        Dim lignesU() As String = System.IO.File.ReadAllLines(ficsettings)
        Try
            If lignesU(5) = 1 Then
                If lignesU(6) = 5 Then
                    Timer5min.Start()
                ElseIf lignesU(6) = 1 Then
                    Timer1min.Start()
                ElseIf lignesU(6) = 3 Then
                    Timer3min.Start()
                ElseIf lignesU(6) = 10 Then
                    Timer10min.Start()
                ElseIf lignesU(6) = 15 Then
                    Timer15min.Start()
                ElseIf lignesU(6) = 20 Then
                    Timer20min.Start()
                ElseIf lignesU(6) = 25 Then
                    Timer25min.Start()
                ElseIf lignesU(6) = 30 Then
                    Timer30min.Start()
                ElseIf lignesU(6) = 35 Then
                    Timer35min.Start()
                ElseIf lignesU(6) = 40 Then
                    Timer40min.Start()
                ElseIf lignesU(6) = 45 Then
                    Timer45min.Start()
                ElseIf lignesU(6) = 50 Then
                    Timer50min.Start()
                ElseIf lignesU(6) = 55 Then
                    Timer55min.Start()
                ElseIf lignesU(6) = 60 Then
                    Timer60min.Start()
                End If
            End If
            ' Timer11 is started on the normal path and again in Catch, so it runs either way.
            Timer11.Start()

        Catch ex As Exception
            Dim lignu() As String = System.IO.File.ReadAllLines(ficsettings)
            Dim hexhhh As String = lignu(0)
            Dim hexhhhh As String = lignu(1)
            Dim hexhhhhh As String = lignu(2)
            Dim hexhhhhhh As String = lignu(3)
            Dim hexhhhhhhh As String = lignu(4)
            Dim b As Integer = 1
            Dim bb As Integer = 5
            Dim sww As New StreamWriter(ficsettings)
            sww.WriteLine(hexhhh)
            sww.WriteLine(hexhhhh)
            sww.WriteLine(hexhhhhh)
            sww.WriteLine(hexhhhhhh)
            sww.WriteLine(hexhhhhhhh)
            sww.WriteLine(b)
            sww.WriteLine(bb)
            sww.Close()
            Timer11.Start()
        End Try

    End Sub
    ''' <summary>
    ''' The download serves only as a connectivity check; its text is unused, and any failure shows
    ''' the message instead of opening the downloader dialog.
    ''' </summary>
    Private Sub YoutubeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles YoutubeToolStripMenuItem.Click
        Try
            Dim myWebClient As New WebClient
            Dim myFile As String
            myFile = myWebClient.DownloadString("http://updates.example/player/server%20temps.txt")
            YouTube_Downloader.ShowDialog()
        Catch ex As Exception
            MsgBox("vous n'est pas connecter a internet", vbInformation)
        End Try
    End Sub
    ''' <summary>
    ''' Only forwards to deco2.
    ''' </summary>
    Public Sub deco()
        deco2()
    End Sub
    ''' <summary>
    ''' Each FTP request sits in its own Try so a file already gone does not stop the next step; the
    ''' three files are deleted before RemoveDirectory because FTP servers usually refuse to remove
    ''' a non-empty folder.
    ''' </summary>
    Public Sub deco2()
        System.IO.File.Delete(compte & "\passtemps.txt")
        ' The first line of compteco is the account segment of every remote path; if the file is
        ' empty, linecompteco(0) fails inside each Try and all remote steps are skipped silently.
        Dim linecompteco() As String = System.IO.File.ReadAllLines(compteco)
        Try
            ' For account "user1" on machine "PC1" the target is
            ' ipserver/Utilisateur/user1/pc/PC1/info.txt; the other requests differ only in the
            ' final segment.
            Dim ftpinfoDi As FtpWebRequest = [WebRequest].Create(ipserver & "/" & "Utilisateur" & "/" & linecompteco(0) & "/pc/" & My.Computer.Name & "/info.txt")
            ftpinfoDi.Method = WebRequestMethods.Ftp.DeleteFile
            ftpinfoDi.Credentials = New NetworkCredential("ftpuser", passftp)
            Dim ftpinfo As FtpWebResponse = ftpinfoDi.GetResponse
        Catch ex As Exception
        End Try
        Try
            Dim ftpinfoDi As FtpWebRequest = [WebRequest].Create(ipserver & "/" & "Utilisateur" & "/" & linecompteco(0) & "/pc/" & My.Computer.Name & "/co.txt")
            ftpinfoDi.Method = WebRequestMethods.Ftp.DeleteFile
            ftpinfoDi.Credentials = New NetworkCredential("ftpuser", passftp)
            Dim ftpinfo As FtpWebResponse = ftpinfoDi.GetResponse
        Catch ex As Exception
        End Try
        Try
            Dim ftpinfoDi As FtpWebRequest = [WebRequest].Create(ipserver & "/" & "Utilisateur" & "/" & linecompteco(0) & "/pc/" & My.Computer.Name & "/index.php")
            ftpinfoDi.Method = WebRequestMethods.Ftp.DeleteFile
            ftpinfoDi.Credentials = New NetworkCredential("ftpuser", passftp)
            Dim ftpinfo As FtpWebResponse = ftpinfoDi.GetResponse
            ' Only this response is closed; the others are left to be collected.
            ftpinfo.Close()
        Catch ex As Exception
        End Try
        Try
            Dim ftpinfoDi As FtpWebRequest = [WebRequest].Create(ipserver & "/" & "Utilisateur" & "/" & linecompteco(0) & "/pc/" & My.Computer.Name & "/")
            ftpinfoDi.Method = WebRequestMethods.Ftp.RemoveDirectory
            ftpinfoDi.Credentials = New NetworkCredential("ftpuser", passftp)
            Dim ftpinfo As FtpWebResponse = ftpinfoDi.GetResponse
        Catch ex As Exception
        End Try
        ' The logout ends (deco3, then decofini) even when the folder could not be removed.
        deco3()
    End Sub
    ''' <summary>
    ''' Only forwards to decofini.
    ''' </summary>
    Public Sub deco3()

        decofini()

    End Sub
    ''' <summary>
    ''' Stops itself first so it fires once, writes 0 to lançer so the next start runs startdb,
    ''' hides the tray icon, launches rememarage.exe from the application folder, and End then ends
    ''' the process without the usual form closing.
    ''' </summary>
    Private Sub Timer13_Tick(sender As Object, e As EventArgs) Handles Timer13.Tick
        Timer13.Stop()
        Dim sw11 As StreamWriter
        sw11 = New StreamWriter(lançer)
        sw11.WriteLine(0)
        sw11.Close()
        NotifyIcon1.Visible = False
        Process.Start(Application.StartupPath & "\rememarage.exe")
        End
    End Sub
    ''' <summary>
    ''' Only checks the menu item at a volume of exactly 1; it never unchecks it.
    ''' </summary>
    Sub volume1()
        If AxWindowsMediaPlayer1.settings.volume = 1 Then
            ToolStripMenuItem2.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' The timer is not stopped here, so these deletions repeat on every tick; File.Delete does not
    ''' throw when a file is already absent.
    ''' </summary>
    Private Sub Timer14_Tick(sender As Object, e As EventArgs) Handles Timer14.Tick
        System.IO.File.Delete(compte & "infoco.txt")
        System.IO.File.Delete(compte & "mail.txt")
        System.IO.File.Delete(compte & "pass.txt")
        System.IO.File.Delete(compte & "pcinfo.txt")
        System.IO.File.Delete(compte & "setting.txt")
        System.IO.File.Delete(compte & "vérification.txt")
        System.IO.File.Delete(compte & "utilisateur.txt")
        System.IO.File.Delete(compte & My.Computer.Name & ".txt")
    End Sub
    Private Sub Timer5min_Tick(sender As Object, e As EventArgs) Handles Timer5min.Tick
        'marqueur
        Timer5min.Stop()
        ' The timer is stopped during the write and restarted in Finally, so a failing write (a
        ' title with characters invalid in a file name, for example) still leaves saves running,
        ' though the exception itself is not caught. Unlike the other intervals, this one saves
        ' any playing media without the TextBox1 filter.
        Try
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Then
            ' The file is overwritten on each tick: a media titled "clip" at 83.5 s gives
            ' marqueur\clip.txt holding "01:23" then "83.5".
            Dim file_path As String = marqueur & "\" & AxWindowsMediaPlayer1.currentMedia.name & ".txt"
            Dim sw11 As StreamWriter
            sw11 = New StreamWriter(file_path)
            sw11.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            sw11.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            sw11.Close()
        End If
        Finally
        Timer5min.Start()
        End Try
    End Sub

    Private Sub Timer1min_Tick(sender As Object, e As EventArgs) Handles Timer1min.Tick
        'marqueur
        Timer1min.Stop()
        Try
        ' Saves only while playing and when TextBox1 ends with one of the listed extensions or
        ' titles; EndsWith is case-sensitive, so "film.MP4" does not match, and And/Or evaluate
        ' every test instead of stopping early.
        If (AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube"))) Then
            Dim file_path As String = marqueur & "\" & AxWindowsMediaPlayer1.currentMedia.name & ".txt"
            Dim sw11 As StreamWriter
            sw11 = New StreamWriter(file_path)
            sw11.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            sw11.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            sw11.Close()
        End If
        Finally
        ' Restarted whether or not the write succeeded, so the one-minute cycle continues.
        Timer1min.Start()
        End Try
    End Sub
    '3min

    Private Sub Timer3min_Tick(sender As Object, e As EventArgs) Handles Timer3min.Tick
        'marqueur
        Timer3min.Stop()
        ' Same filter and file format as Timer1min, on the three-minute cycle.
        Try
        If (AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube"))) Then
            Dim file_path As String = marqueur & "\" & AxWindowsMediaPlayer1.currentMedia.name & ".txt"
            Dim sw11 As StreamWriter
            sw11 = New StreamWriter(file_path)
            sw11.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            sw11.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            sw11.Close()
        End If
        Finally
        Timer3min.Start()
        End Try
    End Sub


    '10min
    Private Sub Timer10min_Tick(sender As Object, e As EventArgs) Handles Timer10min.Tick
        'marqueur
        Timer10min.Stop()
        ' Same filter and file format as Timer1min, on the ten-minute cycle.
        Try
        If (AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube"))) Then


            Dim file_path As String = marqueur & "\" & AxWindowsMediaPlayer1.currentMedia.name & ".txt"
            Dim sw11 As StreamWriter
            sw11 = New StreamWriter(file_path)
            sw11.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            sw11.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            sw11.Close()
        End If
        Finally
        Timer10min.Start()
        End Try
    End Sub
    '15min
    Private Sub Timer15min_Tick(sender As Object, e As EventArgs) Handles Timer15min.Tick
        'marqueur
        Timer15min.Stop()
        ' Same filter and file format as Timer1min, on the fifteen-minute cycle.
        Try
        If (AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube"))) Then


            Dim file_path As String = marqueur & "\" & AxWindowsMediaPlayer1.currentMedia.name & ".txt"
            Dim sw11 As StreamWriter
            sw11 = New StreamWriter(file_path)
            sw11.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            sw11.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            sw11.Close()
        End If
        Finally
        Timer15min.Start()
        End Try
    End Sub
End Class
