' Runs a media player's background jobs from timers and handles signing this machine out of an
' account. The jobs are a bookmark-count reminder, a periodic save of the playback position, a
' three-hour countdown, seek-bar syncing, and server polls for per-account flag files. On load,
' finiload creates any missing state files, applies settings1.txt and starts the timers, including
' the autosave timer chosen from that file. Sign-out runs comtpedeco789, deco789, deco, deco2,
' deco3 and decofini in that order, handing data along through the cozip folder, and ends when
' Timer13 relaunches the process. Several polling timers stop on entry and restart only after an
' empty download or an exception, so one successful pass ends that poll.
Imports System.ComponentModel
Imports System.IO
Imports AxWMPLib
Imports GoogleCast
Imports QRCoder
Imports System.IO.Compression

Partial Public Class Form136
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Countdown in seconds: 10800 is 3 * 60 * 60, three hours. Timer6 counts it down and resets it
    ''' to the same value when it reaches zero.
    ''' </summary>
    Public min As Integer = 10800
    ''' <summary>
    ''' Set to 1 by Timer9 and by decofini. decofini sets it just before testing it, so its restart
    ''' branch is always taken.
    ''' </summary>
    Private rdm As Integer


    Private Sub OpenFileDialog2_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog2.FileOk

    End Sub


    ''' <summary>
    ''' Runs once, because it stops itself first. It checks the bookmark count against a threshold,
    ''' then decides from the startpage file whether to show Form77.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Timer5.Stop()
        Dim sec As Integer = 0
        Dim nombre As Integer = IO.Directory.GetFiles(variable.marqueur).Length
        Dim sr As String() = File.ReadAllLines(variable.marqueurtemp)
        ' The first line of marqueurtemp is the threshold, converted with Val, so text that is not
        ' a number counts as 0. With a threshold of 5 and 5 bookmark files, 5 < 5 is false, so the
        ' balloon appears.
        If Not nombre < Val(sr(0)) Then
            sec = 1
            NotifyIcon1.BalloonTipTitle = "marqueur"
            NotifyIcon1.BalloonTipText = "vous avez: " & nombre & " marqueur" & vbNewLine & "pensez a les supprimer"
            NotifyIcon1.ShowBalloonTip(0)

        Else
        End If
        Dim lignes As String() = File.ReadAllLines(variable.startpage)
        ' The first line is compared with 8 as a number through implicit conversion. Below 8,
        ' Form77 opens modally and blocks this tick until it closes.
        If lignes(0) < 8 Then
            Timer5.Stop()
            Form77.ShowDialog()
        Else
            Timer5.Stop()
        End If
    End Sub

    Private Sub Timer5min_Tick(sender As Object, e As EventArgs) Handles Timer5min.Tick
        Timer5min.Stop()
        Try
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            ' The file name comes from the media name, so playing the same title again overwrites
            ' its earlier mark. The file's first line is the readable position and its second line
            ' is the position in seconds.
            Dim dataPath As String = variable.marqueur & "\" & AxWindowsMediaPlayer1.currentMedia.name & ".txt"
            Dim writer = New StreamWriter(dataPath)
            writer.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            writer.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            writer.Close()
        End If
        Finally
        ' The timer is stopped before the write and restarted here, so even a failed write,
        ' whose exception still goes on out of the tick, leaves autosave running.
        Timer5min.Start()
        End Try
    End Sub

    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        ' The countdown state is read back from Label2's text, and min carries the number.
        If Label2.Text = "0" Then
            ' At zero, min goes back to 10800 and Form78 opens modally. Timer6 is not restarted
            ' here, so the countdown does not resume on its own.
            Timer6.Stop()
            min = 3 * 60 * 60
            Label2.Text = min
            Form78.ShowDialog()
        Else
            ' Each tick takes one second off and writes it back to Label2. For example, 10800
            ' becomes 10799.
            min = min - 1
            Label2.Text = min
        End If
    End Sub


    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Or AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            ' The maximum is one more than the duration so that the converted position never goes
            ' past it, even at the very end of the media.
            GunaMetroTrackBar1.Maximum = AxWindowsMediaPlayer1.currentMedia.duration + 1
            GunaMetroTrackBar1.Value = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
            volume1()
        Else
            ' When nothing is playing or paused, the bar goes back to the start.
            GunaMetroTrackBar1.Value = 0
        End If
    End Sub

    Private Sub OpenFileDialog3_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog3.FileOk

    End Sub

    ''' <summary>
    ''' Has two independent Try blocks. The first syncs the tcon account's settings and history. The
    ''' second checks this machine's sign-out flag and, on failure, hands polling to Timer9 rather
    ''' than to Timer8.
    ''' </summary>
    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        Timer8.Stop()
        Try
            If My.Computer.Network.Ping("google.fr") Then
                ' This path names the account with tcon, while Timer9 and Timer10 take the account
                ' name from the first line of compteco. If the ping returns False, nothing happens
                ' and Timer8 stays stopped.
                My.Computer.Network.DownloadFile(variable.ipserver & "/utilisateur/" & tcon & "/setting.txt", variable.settingcompte)

                Dim infofichier As FileInfo = New FileInfo(variable.settingcompte)
                Dim n As Integer = CInt(infofichier.Length)


                ' An empty download is treated as no data: the file is deleted and Timer8 polls
                ' again.
                If n = 0 Then
                    File.Delete(variable.settingcompte)
                    Timer8.Start()
                Else
                    Dim sr As String() = File.ReadAllLines(variable.settingcompte)

                    ' The second line of setting.txt is compared numerically. A 1 means the local
                    ' history is replaced with the server copy.
                    If sr(1) = 1 Then
                        File.Delete(variable.settingcompte)
                        File.Delete(variable.historique)
                        My.Computer.Network.DownloadFile(variable.ipserver & "/utilisateur/" & tcon & "/historique.txt", variable.historique)

                        Dim infofichier1 As FileInfo = New FileInfo(variable.historique)
                        Dim n1 As Integer = CInt(infofichier1.Length)


                        ' An empty history download is deleted and triggers another poll. A
                        ' non-empty one is kept and polling ends.
                        If n1 = 0 Then
                            File.Delete(variable.historique)
                            Timer8.Start()
                        End If
                    Else
                        File.Delete(variable.settingcompte)

                    End If
                End If


            End If
        Catch ex As Exception
            ' Any failure in the first block restarts Timer8, but the second block still runs on
            ' this same tick.
            Timer8.Start()
        End Try

        Try
            My.Computer.Network.DownloadFile(variable.ipserver & "/utilisateur/" & tcon & "/" & My.Computer.Name & ".txt", variable.compte & My.Computer.Name & ".txt")


            Dim infofichier As FileInfo = New FileInfo(variable.compte & My.Computer.Name & ".txt")
            Dim n As Integer = CInt(infofichier.Length)


            If n = 0 Then
                File.Delete(variable.compte & My.Computer.Name & ".txt")
                Timer9.Start()
            Else
                Dim sr As String() = File.ReadAllLines(variable.compte & My.Computer.Name & ".txt")
                ' A first line of 1 means this machine must sign out, and deco starts the sign-out
                ' chain. Any other value just removes the flag file, and no timer is restarted.
                If sr(0) = 1 Then
                    deco()
                Else
                    File.Delete(variable.compte & My.Computer.Name & ".txt")
                End If
            End If

        Catch ex As Exception
            Timer9.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Polls the machine flag file for the account named in compteco, retrying on an empty download
    ''' or an error.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        Dim lines As String() = File.ReadAllLines(variable.compteco)
        Dim compte = lines(0)

        Timer9.Stop()
        Try

            My.Computer.Network.DownloadFile(variable.ipserver & "/utilisateur/" & compte & "/" & My.Computer.Name & ".txt", variable.compte & My.Computer.Name & ".txt")


            Dim infofichier As FileInfo = New FileInfo(variable.compte & My.Computer.Name & ".txt")
            Dim n As Integer = CInt(infofichier.Length)


            If n = 0 Then
                File.Delete(variable.compte & My.Computer.Name & ".txt")
                Timer9.Start()
            Else
                Dim sr As String() = File.ReadAllLines(variable.compte & My.Computer.Name & ".txt")

                ' Unlike Timer8, this path deletes the flag file before signing out and marks rdm
                ' for a restart.
                If sr(0) = 1 Then
                    File.Delete(variable.compte & My.Computer.Name & ".txt")
                    rdm = 1
                    deco()
                Else
                    File.Delete(variable.compte & My.Computer.Name & ".txt")
                End If
            End If

        Catch ex As Exception
            Timer9.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Decrements a counter stored in the account's server-side infoco.txt by downloading it,
    ''' rewriting it and uploading it back.
    ''' </summary>
    Private Sub Timer10_Tick(sender As Object, e As EventArgs) Handles Timer10.Tick
        Dim lines As String() = File.ReadAllLines(variable.compteco)
        Dim compte = lines(0)

        Timer10.Stop()
        Try
            My.Computer.Network.DownloadFile(variable.ipserver & "/utilisateur/" & compte & "/infoco.txt", variable.compte & "infoco.txt")
            Dim infofichier As FileInfo = New FileInfo(variable.compte & "infoco.txt")
            Dim n As Integer = CInt(infofichier.Length)


            If n = 0 Then
                File.Delete(variable.compte & "infoco.txt")
                Timer10.Start()
            Else
                Dim sr1 As String() = File.ReadAllLines(variable.compte & "infoco.txt")
                Dim d = sr1(0)
                Dim writer4 = New StreamWriter(variable.compte & "infoco.txt")
                ' d is text, and subtracting converts it to a number. A first line of 3 is written
                ' back as 2, and text that is not a number throws, which lands in the retry
                ' handler.
                writer4.WriteLine(d - 1)
                writer4.Close()

                ' The upload overwrites the server copy with the decremented value.
                My.Computer.Network.UploadFile(variable.compte & "infoco.txt", variable.ipserver & "/utilisateur/" & compte & "/infoco.txt")
            End If

        Catch ex As Exception
            Timer10.Start()
        End Try


    End Sub

    Private Sub Timer12_Tick(sender As Object, e As EventArgs) Handles Timer12.Tick

        Try
            ' Ping throws when there is no network. The handler stops the timer while the modal
            ' message is shown, so messages do not pile up on later ticks.
            If My.Computer.Network.Ping("www.google.com") Then
                testdeco()
            End If

        Catch ex As Exception
            Timer12.Stop()
            MsgBox("vous étre pas connecter a internet", vbInformation)
            Timer12.Start()
        End Try
    End Sub

    Private Sub Timer13_Tick(sender As Object, e As EventArgs) Handles Timer13.Tick
        Timer13.Stop()
        ' Writing 0 to lançer makes the next launch take the startdb path in finiload instead of
        ' calling Show directly.
        Dim writer3 = New StreamWriter(variable.lançer)
        writer3.WriteLine(0)
        writer3.Close()
        ' The tray icon is hidden so it does not stay behind after End ends the process straight
        ' after launching the other executable.
        NotifyIcon1.Visible = False
        Process.Start("rememarage.exe")
        End

    End Sub

    Private Sub OpenFileDialog4_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog4.FileOk

    End Sub

    Private Sub Timer14_Tick(sender As Object, e As EventArgs) Handles Timer14.Tick
        ' Removes the local copies of the account files. File.Delete does not throw for a missing
        ' file, so this works even when some were never downloaded.
        File.Delete(variable.compte & "infoco.txt")
        File.Delete(variable.compte & "mail.txt")
        File.Delete(variable.compte & "pass.txt")
        File.Delete(variable.compte & "pcinfo.txt")
        File.Delete(variable.compte & "setting.txt")
        File.Delete(variable.compte & "vérification.txt")
        File.Delete(variable.compte & "utilisateur.txt")
        File.Delete(variable.compte & My.Computer.Name & ".txt")
    End Sub

    Sub finiload() Handles MyBase.Load
        ' compteco and comtpeco2 are created with 0 when missing, so that the later reads of their
        ' first line, here and in the sign-out methods, always find a line.
        If File.Exists(variable.compteco) Then

        Else
            Dim writer3 = New StreamWriter(variable.compteco)
            writer3.WriteLine(0)
            writer3.Close()
        End If

        If File.Exists(variable.comtpeco2) Then

        Else
            Dim writer1 = New StreamWriter(variable.comtpeco2)
            writer1.WriteLine(0)
            writer1.Close()
        End If
        Dim lines1 As String() = File.ReadAllLines(variable.comtpeco2)
        Dim co2 = lines1(0)
        If co2 = 1 Then

        Else

        End If
        Dim lines4 As String() = File.ReadAllLines(variable.compteco)
        Dim compte = lines4(0)
        ' The first line of compteco, the account name, is shown on Form3.
        Form3.Label21.Text = compte
        Timer7.Start()
        Dim results = IO.Directory.GetDirectories(variable.radio)

        ' Each subfolder name under radio becomes one item in the radio combo box.
        For Each _folder As String In results
            Dim resolvedName As New IO.FileInfo(_folder)
            GunaComboBox1.Items.Add(resolvedName.Name)
        Next _folder
        Timer5.Start()

        Label2.Hide()
        PictureBox2.AllowDrop = True
        PictureBox1.AllowDrop = True
        ListBox1.Hide()
        ' Each line of the history file becomes one ListBox1 item.
        Dim reader1 As New StreamReader(variable.historique)
        Do Until reader1.Peek < 0
            ListBox1.Items.Add(reader1.ReadLine)
        Loop
        reader1.Close()
        TextBox3.Hide()
        ProgressBar1.Hide()
        ProgressBar2.Hide()
        ProgressBar3.Hide()
        PictureBox8.Hide()
        Dim userFolder = repertoire
        Dim settings1 = userFolder & "settings1.txt"

        Dim mode As Integer = 0
        Dim a7 As Integer = 1
        Dim btn10 As Integer = 0
        Dim btn9 As Integer = 0

        If File.Exists(settings1) Then
            Dim lines As String() = File.ReadAllLines(settings1)
            If lines(0) = 0 Then

            Else
                AxWindowsMediaPlayer1.settings.volume = lines(0)
                Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
            End If

            If lines(1) = 1 Then
                GunaComboBox1.Show()
                GunaButton1.Show()
            Else
                GunaComboBox1.Hide()
                GunaButton1.Hide()
            End If

            If lines(2) = 1 Then


            Else

            End If
            If lines(3) = 1 Then

            Else

            End If
        End If
        Dim theme2 As String() = File.ReadAllLines(variable.théme)
        If theme2(0) = 1 Then
        ElseIf theme2(0) = 2 Then

        End If
        PictureBox2.Hide()

        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        AxWindowsMediaPlayer1.enableContextMenu = False

        PictureBox5.Enabled = False
        PictureBox6.Enabled = False
        PictureBox7.Enabled = False
        TextBox1.Hide()

        Dim reader3 As String() = File.ReadAllLines(variable.lançer)
        ' A 0 in lançer means startdb runs, and a 1 means the form is shown directly. Timer13
        ' writes 0 before a restart.
        If reader3(0) = 0 Then
            startdb()

        ElseIf reader3(0) = 1 Then
            Show()

        End If
        Timer4.Start()
        ' Label2 is seeded before Timer6 starts, because Timer6 reads its state back from Label2.
        Label2.Text = min
        Timer6.Start()
        Dim ligne8 As String() = File.ReadAllLines(variable.dev)
        ' A first line of 1 in the dev file shows the test menu.
        If ligne8(0) = 1 Then
            TestToolStripMenuItem.Visible = True
        Else
            TestToolStripMenuItem.Visible = False
        End If
        Dim tod As String() = File.ReadAllLines(settings1)
        Try
            ' Migrates older settings files. When a fifth line is missing, the index throws and
            ' the file is rewritten with its first four lines plus a fifth line of 0.
            If tod(4) = 1 Then
            End If
        Catch rt As Exception
            Dim v As String = tod(0)
            Dim v1 As String = tod(1)
            Dim v2 As String = tod(2)
            Dim v3 As String = tod(3)
            Dim v4 As Integer = 0
            Dim writer1 = New StreamWriter(settings1)
            writer1.WriteLine(v)
            writer1.WriteLine(v1)
            writer1.WriteLine(v2)
            writer1.WriteLine(v3)
            writer1.WriteLine(v4)
            writer1.Close()

        End Try
        Dim sr1 As String() = File.ReadAllLines(settings1)
        Try
            If sr1(5) = 1 Then
                If sr1(6) = 5 Then
                    Timer5min.Start()
                ElseIf sr1(6) = 1 Then
                    Timer1min.Start()
                ElseIf sr1(6) = 3 Then
                    Timer3min.Start()
                ElseIf sr1(6) = 10 Then
                    Timer10min.Start()
                ElseIf sr1(6) = 15 Then
                    Timer15min.Start()
                ElseIf sr1(6) = 20 Then
                    Timer20min.Start()
                ElseIf sr1(6) = 25 Then
                    Timer25min.Start()
                ElseIf sr1(6) = 30 Then
                    Timer30min.Start()
                ElseIf sr1(6) = 35 Then
                    Timer35min.Start()
                ElseIf sr1(6) = 40 Then
                    Timer40min.Start()
                ElseIf sr1(6) = 45 Then
                    Timer45min.Start()
                ElseIf sr1(6) = 50 Then
                    Timer50min.Start()
                ElseIf sr1(6) = 55 Then
                    Timer55min.Start()
                ElseIf sr1(6) = 60 Then
                    Timer60min.Start()
                End If
                Timer11.Start()
            End If
        Catch ex As Exception
            Dim sr As String() = File.ReadAllLines(settings1)
            Dim v As String = sr(0)
            Dim v1 As String = sr(1)
            Dim v2 As String = sr(2)
            Dim v3 As String = sr(3)
            Dim v4 As String = sr(4)
            Dim v5 As Integer = 1
            Dim v6 As Integer = 5
            Dim writer1 = New StreamWriter(settings1)
            writer1.WriteLine(v)
            writer1.WriteLine(v1)
            writer1.WriteLine(v2)
            writer1.WriteLine(v3)
            writer1.WriteLine(v4)
            writer1.WriteLine(v5)
            writer1.WriteLine(v6)
            writer1.Close()
            Timer11.Start()
        End Try

    End Sub


    ''' <summary>
    ''' Downloads the account's co.zip, unpacks it into cozip and hands it to deco789. An empty
    ''' download or an error leaves retrying to Timer15.
    ''' </summary>
    Sub comtpedeco789()
        Dim lines As String() = File.ReadAllLines(variable.compteco)
        Try
            My.Computer.Network.DownloadFile(variable.ipserver & "/utilisateur/" & lines(0) & "/co.zip", variable.compte & "/co.zip")


            Dim infofichier As FileInfo = New FileInfo(variable.compte & "co.zip")
            Dim n As Integer = CInt(infofichier.Length)

            If n = 0 Then
                File.Delete(variable.compte & "co.zip")
                Timer15.Start()
            Else
                ' ExtractToDirectory throws when a file already exists in the target, so the cozip
                ' folder is emptied before and after every use.
                If IO.Directory.Exists(variable.cozip) Then
                    For Each foundFile As String In IO.Directory.GetFiles(variable.cozip)
                        IO.File.Delete(foundFile)
                    Next
                End If
                ZipFile.ExtractToDirectory(variable.compte & "co.zip", variable.cozip)
                File.Delete(variable.compte & "co.zip")
                deco789()
            End If

        Catch ex As Exception
            Timer15.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Acts only while comtpeco2 holds 1. It reads this machine's flag from the unpacked archive.
    ''' </summary>
    Sub deco789()
        Dim sr As String() = File.ReadAllLines(variable.comtpeco2)
        If sr(0) = 1 Then


            Dim sr1 As String() = File.ReadAllLines(variable.cozip & My.Computer.Name & ".txt")
            ' A flag of 1 starts the sign-out chain. Otherwise cozip is emptied so the next
            ' extraction does not collide with leftover files.
            If sr1(0) = 1 Then
                File.Delete(variable.cozip & My.Computer.Name & ".txt")
                File.Delete(variable.compte & "/co.zip")
                deco()
            Else
                File.Delete(variable.cozip & My.Computer.Name & ".txt")
                Dim results = IO.Directory.GetFiles(variable.cozip)

                For Each _file As String In results
                    Dim resolvedName1 As New IO.FileInfo(_file)
                    File.Delete(_file)

                Next _file
            End If

        End If
    End Sub

    ''' <summary>
    ''' Entry point of the sign-out chain, called by Timer8, Timer9 and deco789.
    ''' </summary>
    Sub deco()

        deco2()

    End Sub
    Sub deco2()
        ' Decrements the counter inside the unpacked infoco.txt, for example 2 becomes 1. This
        ' happens before deco3 zips the folder, so the uploaded archive carries the new count.
        Dim sr1 As String() = File.ReadAllLines(variable.cozip & "infoco.txt")
        Dim d = sr1(0)
        Dim writer4 = New StreamWriter(variable.cozip & "infoco.txt")
        writer4.WriteLine(d - 1)
        writer4.Close()
        deco3()
    End Sub
    Sub deco3()

        ' ListBox2 is used as a scratch list to drop this machine's name from pcinfo.txt. Remove
        ' takes out only the first matching line, and the other lines are written back in their
        ' original order.
        ListBox2.Items.Clear()
        Dim reader4 As New StreamReader(variable.cozip & "pcinfo.txt")
        Do Until reader4.Peek < 0
            ListBox2.Items.Add(reader4.ReadLine)
        Loop
        reader4.Close()
        ListBox2.Items.Remove(My.Computer.Name)
        Dim writer4 = New StreamWriter(variable.cozip & "pcinfo.txt")

        For Each objItem In ListBox2.Items

            writer4.WriteLine(objItem)
        Next
        writer4.Close()
        ListBox2.Items.Clear()

        ' CreateFromDirectory throws if the target zip already exists. comtpedeco789 deletes the
        ' local co.zip after extracting it, which is what lets this step succeed.
        ZipFile.CreateFromDirectory(variable.cozip, variable.compte & "co.zip")
        Dim results = IO.Directory.GetFiles(variable.cozip)

        ' Emptying cozip after zipping keeps the next ExtractToDirectory from hitting existing
        ' files.
        For Each _file As String In results
            Dim resolvedName1 As New IO.FileInfo(_file)
            File.Delete(_file)
        Next _file
        Try
            ' The rebuilt archive goes to the tcon account. Only a successful upload leads to
            ' decofini, and a failure leaves retrying to Timer16.
            My.Computer.Network.UploadFile(variable.compte & "co.zip", variable.ipserver & "/utilisateur/" & tcon & "/co.zip")
            File.Delete(variable.compte & "co.zip")
            decofini()

        Catch ex As Exception
            Timer16.Start()
        End Try
    End Sub
    Sub decofini()
        Dim lines As String() = File.ReadAllLines(variable.compteco)
        Dim compte = lines(0)
        NotifyIcon1.BalloonTipTitle = "deconnection"
        NotifyIcon1.BalloonTipText = "vous avez êtê deconecter du compte: " & compte
        NotifyIcon1.ShowBalloonTip(0)

        ' Both account state files go back to 0, the same logged-out state that finiload creates
        ' on a first run.
        Dim writer3 = New StreamWriter(variable.compteco)
        writer3.WriteLine(0)
        writer3.Close()
        Dim writer2 = New StreamWriter(variable.comtpeco2)
        writer2.WriteLine(0)
        writer2.Close()
        Me.Enabled = True

        ' rdm is set just before the check, so this path always announces the restart and starts
        ' Timer13, which relaunches the player.
        rdm = 1
        If rdm = 1 Then
            NotifyIcon1.BalloonTipTitle = "deconnection"
            NotifyIcon1.BalloonTipText = "le le lecteur vas redémarer dans 10seconde"
            NotifyIcon1.ShowBalloonTip(0)
            Timer13.Start()
        End If
    End Sub


End Class
