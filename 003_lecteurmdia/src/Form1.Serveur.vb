' Runs the main form's background chores: disconnecting an account through an FTP listing and a
' server zip, polling a server status file to show or hide the online menus, checking for updates,
' counting down a login lockout, and making scheduled zip backups on a BackgroundWorker. Most Tick
' handlers stop their own timer first and restart it on failure or when nothing is due, so each
' one acts as a retry loop that cannot overlap itself. The shared state is held in form fields
' such as servertemps/servertemps2 (which server status was last announced) and tree (backup
' notification stage), and in the files named by compteco, comtpeco2, cozip and compte.
' Disconnection runs comtpedeco987 → deco45 → deco789 → deco, and Timer15 reaches the same deco789
' step after it unpacks co.zip.
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Convert
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.IO.Compression
Imports WMPLib

Partial Public Class Form1
    ''' <summary>
    ''' Lists this computer's FTP folder under the account named on the first line of compteco. For
    ''' each listed entry it writes an index.php stub and info.txt into cozip, then creates a file
    ''' containing "0" for each new simple entry name. It ends by calling deco45. index.php and
    ''' info.txt are rewritten once per entry, so they end up the same as after the first pass.
    ''' </summary>
    Public Sub comtpedeco987()
        Dim info As String() = IO.File.ReadAllLines(compteco)
        ' The trailing "/" together with ListDirectory makes the server return the folder's entry
        ' names, one per line. compteco needs at least one line, or info(0) throws
        ' IndexOutOfRangeException.
        Dim request As Net.FtpWebRequest = Net.WebRequest.Create(ipserver & "/" & "Utilisateur" & "/" & info(0) & "/pc/" & My.Computer.Name & "/")
        request.Credentials = New System.Net.NetworkCredential("ftpuser", passftp)
        request.Method = Net.WebRequestMethods.Ftp.ListDirectory
        ' The listing is read until ReadLine returns Nothing at the end of the stream.
        Dim reader As IO.StreamReader = New IO.StreamReader(request.GetResponse.GetResponseStream)
        Dim l As String = reader.ReadLine
        Do While l IsNot Nothing

            Dim writerindex As New StreamWriter(cozip & "index.php")
            writerindex.WriteLine("<?php")
            writerindex.WriteLine("echo " & Chr(34) & "Erreur 404 page non trouvez" & Chr(34) & ";")
            writerindex.WriteLine("?>")

            writerindex.Close()

            Dim outputFile As New StreamWriter(cozip & "info.txt")
            outputFile.WriteLine("nom du pc: " & My.Computer.Name)

            outputFile.WriteLine("OS: " & My.Computer.Info.OSFullName)

            outputFile.Close()

            ' Entries such as "..", "" or "sub/x" are skipped, so no file is created outside
            ' cozip. Files that already exist keep their content.
            If Not estNomDeFichierSimple(l) OrElse File.Exists(cozip & l.ToString) Then

            Else
                Dim writert As New StreamWriter(cozip & l.ToString)
                writert.WriteLine("0")

                writert.Close()
            End If


            l = reader.ReadLine

        Loop
        reader.Close()

        deco45()
    End Sub
    ''' <summary>
    ''' Returns True only for a non-empty name other than "." or ".." that equals its own
    ''' Path.GetFileName result. For example, "a.txt" gives True, while "dir/a.txt" becomes "a.txt",
    ''' which differs, so it gives False. The comparison is ordinal, so case counts.
    ''' </summary>
    Private Function estNomDeFichierSimple(nom As String) As Boolean
        If String.IsNullOrEmpty(nom) OrElse nom = "." OrElse nom = ".." Then
            Return False
        End If
        Return String.Equals(Path.GetFileName(nom), nom, StringComparison.Ordinal)
    End Function
    ''' <summary>
    ''' Both branches empty cozip. GetFiles is not recursive, so only top-level files are deleted
    ''' and subfolders stay. If co.txt was present, disconnection continues through deco789.
    ''' Otherwise Timer9 restarts status polling and dlhistorique runs.
    ''' </summary>
    Public Sub deco45()


        If IO.File.Exists(cozip & "co.txt") Then

            Dim foundFilestok As String() = Directory.GetFiles(cozip)
            For Each fileName In foundFilestok
                Dim fileInfo As FileInfo = New FileInfo(fileName)
                ' The path is rebuilt from cozip plus the bare name, so cozip must end with a
                ' directory separator, as every concatenation in this file assumes.
                File.Delete(cozip & fileInfo.Name)
            Next

            deco789()
        Else
            Dim foundFiles As String() = Directory.GetFiles(cozip)
            For Each fileName In foundFiles
                Dim fileInfo As FileInfo = New FileInfo(fileName)
                File.Delete(cozip & fileInfo.Name)
            Next
            Timer9.Start()
            dlhistorique()
        End If


    End Sub

    ''' <summary>
    ''' Polls for the account's co.zip. A zero-length download is deleted and polled again. A
    ''' non-empty one is extracted into cozip and passed to deco789, after which Timer15 stays
    ''' stopped. Any exception, including a failed download or extraction, restarts the timer for
    ''' another try.
    ''' </summary>
    Private Sub Timer15_Tick(sender As Object, e As EventArgs) Handles Timer15.Tick
        Timer15.Stop()
        Dim info As String() = IO.File.ReadAllLines(compteco)
        Try
            My.Computer.Network.DownloadFile(ipserver & "/utilisateur/" & info(0) & "/co.zip", compte & "/co.zip")
            Dim fileInfo As System.IO.FileInfo
            fileInfo = New System.IO.FileInfo(compte & "co.zip")
            Dim tailleoctets As Int32
            ' Length is a Long. Assigning it to Int32 throws OverflowException above 2 GB, which
            ' also ends in the Catch retry.
            tailleoctets = fileInfo.Length
            If tailleoctets = 0 Then
                File.Delete(compte & "/co.zip")
                Timer15.Start()

            Else
                ZipFile.ExtractToDirectory(compte & "co.zip", cozip)
                File.Delete(compte & "/co.zip")
                deco789()

            End If

        Catch ex As Exception
            Timer15.Start()

        End Try
    End Sub
    ''' <summary>
    ''' Both the local path (deco45) and the downloaded path (Timer15) funnel through here into
    ''' deco.
    ''' </summary>
    Public Sub deco789()
        deco()
    End Sub
    ''' <summary>
    ''' Finishes a disconnection. It announces the account name, overwrites compteco and comtpeco2
    ''' with "0", re-enables the form, then disables the menu and starts Timer13 for the announced
    ''' restart. Timer9 and Timer11 read a first line of 1 in comtpeco2 as a first login, so "0"
    ''' stops that branch.
    ''' </summary>
    Public Sub decofini()
        ' The account name must be read before the StreamWriter below truncates compteco.
        Dim info As String() = IO.File.ReadAllLines(compteco)
        Dim user As String = info(0)
        NotifyIcon1.BalloonTipTitle = "deconnection"
        NotifyIcon1.BalloonTipText = "vous avez êtê deconecter du compte: " & user
        NotifyIcon1.ShowBalloonTip(0)
        Dim writertekk1 As New StreamWriter(compteco)
        writertekk1.WriteLine(0)

        writertekk1.Close()
        Dim writertekk12 As New StreamWriter(comtpeco2)
        writertekk12.WriteLine(0)

        writertekk12.Close()
        Me.Enabled = True
        ' rdm is set to 1 just before it is tested, so the restart branch always runs.
        rdm = 1
        If rdm = 1 Then
            NotifyIcon1.BalloonTipTitle = "deconnection"
            NotifyIcon1.BalloonTipText = "le lecteur vas redémarer dans 30seconde"
            MenuStrip1.Enabled = False
            NotifyIcon1.ShowBalloonTip(0)
            Timer13.Start()
        End If
    End Sub

    ''' <summary>
    ''' Uploads compte's co.zip to the folder of the account held in tcon, deletes the local copy,
    ''' then calls decofini. Any exception, whether from the upload, the delete or decofini,
    ''' restarts Timer16, so decofini completes only after a successful upload.
    ''' </summary>
    Private Sub Timer16_Tick(sender As Object, e As EventArgs) Handles Timer16.Tick
        Timer16.Stop()
        Try
            My.Computer.Network.UploadFile(compte & "co.zip", ipserver & "/utilisateur/" & tcon & "/co.zip")
            File.Delete(compte & "co.zip")
            decofini()


        Catch ex As Exception
            Timer16.Start()
        End Try

    End Sub

    ''' <summary>
    ''' Runs once at startup. In settings1.txt, index 5 equal to 1 turns on an interval timer, and
    ''' index 6 picks it in minutes. A value outside 1, 3, 5, 10…60 starts none. Next comes the
    ''' server status check, then an update check when index 2 equals 1.
    ''' </summary>
    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        Timer11.Stop()
        Dim lines As String() = IO.File.ReadAllLines(repertoire & "settings1.txt")


        ' Comparing a String with an Integer makes VB convert the text to a number, so "5" matches
        ' 5. Non-numeric text throws InvalidCastException, and so does a file with fewer than
        ' seven lines (IndexOutOfRangeException). Both happen outside any Try.
        If lines(5) = 1 Then
            If lines(6) = 5 Then
                Timer5min.Start()
            ElseIf lines(6) = 1 Then
                Timer1min.Start()
            ElseIf lines(6) = 3 Then
                Timer3min.Start()
            ElseIf lines(6) = 10 Then
                Timer10min.Start()
            ElseIf lines(6) = 15 Then
                Timer15min.Start()
            ElseIf lines(6) = 20 Then
                Timer20min.Start()
            ElseIf lines(6) = 25 Then
                Timer25min.Start()
            ElseIf lines(6) = 30 Then
                Timer30min.Start()
            ElseIf lines(6) = 35 Then
                Timer35min.Start()
            ElseIf lines(6) = 40 Then
                Timer40min.Start()
            ElseIf lines(6) = 45 Then
                Timer45min.Start()
            ElseIf lines(6) = 50 Then
                Timer50min.Start()
            ElseIf lines(6) = 55 Then
                Timer55min.Start()
            ElseIf lines(6) = 60 Then
                Timer60min.Start()
            End If
        End If


        ' The Diffuser menu is disabled whatever the status check finds.
        DiffuserToolStripMenuItem.Enabled = False
        Try
            'compte-rendu
            If My.Computer.Network.Ping("www.google.fr") Then

                Dim infoa As String() = IO.File.ReadAllLines(comtpeco2)

                Dim ree As New WebClient
                Dim rs As String = ree.DownloadString("http://files.example/app/server%20temps.txt")

                'Si l'on se connecte pour la première fois
                If infoa(0) = 1 And rs = 0 Then

                    ' First login with the server up: setting servertemps2 = 1 here stops
                    ' servertemps1 from later announcing "available again", then verifipass runs.
                    servertemps2 = 1

                    verifipass()
                    'Si le serveur passe en maintenance depuis que le lecteur est lancé
                ElseIf rs = 1 And servertemps = 0 Then
                    ' Maintenance first seen: setting servertemps to 1 makes this warning appear
                    ' once, and Timer9 keeps polling.
                    DriveToolStripMenuItem.Visible = False

                    'Para
                    NotifyIcon1.BalloonTipTitle = "Serveur"
                    NotifyIcon1.BalloonTipText = "Le serveur de lecteur média est indisponnible"
                    NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
                    NotifyIcon1.ShowBalloonTip(0)
                    ' The icon goes back to Info after the warning is shown, so later balloons on
                    ' the shared NotifyIcon1 do not inherit the warning icon.
                    NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                    'Service compte-rendu
                    servertemps = 1
                    servertemps2 = 0
                    'Timer Service compte-rendu
                    Timer9.Start()
                Else

                End If

            Else

                ' A failed ping is handled the same way as the exception below: the Drive menu is
                ' hidden and Timer9 retries.
                DriveToolStripMenuItem.Visible = False

                NotifyIcon1.BalloonTipTitle = "compte"
                NotifyIcon1.BalloonTipText = "vous n'être pas connecter a internet"
                NotifyIcon1.ShowBalloonTip(0)
                Timer9.Start()
            End If

        Catch ex As Exception
            DriveToolStripMenuItem.Visible = False

            NotifyIcon1.BalloonTipTitle = "compte"
            NotifyIcon1.BalloonTipText = "vous n'être pas connecter a internet"
            NotifyIcon1.ShowBalloonTip(0)
            Timer9.Start()
        End Try


        'verification _mis a jour
        If lines(2) = 1 Then
            ' Any error during the update check is swallowed inside misajour.
            misajour()

        Else

        End If


    End Sub

    ''' <summary>
    ''' Lockout countdown. The first line of temp.txt holds the remaining ticks. Each tick
    ''' decrements and rewrites it, and at 0 it clears Form3.passeincor, deletes the file and stops
    ''' Timer7. Trace: 2 → writes 1; 1 → shows the "1 minute" balloon and writes 0; 0 → unlocks.
    ''' </summary>
    Private Sub Timer17_Tick(sender As Object, e As EventArgs) Handles Timer17.Tick
        Timer17.Stop()
        Dim line As String() = IO.File.ReadAllLines(compte & "temp.txt")
        If line(0) = 0 Then
            Form3.passeincor = 0
            File.Delete(compte & "temp.txt")
            Timer7.Stop()
        ElseIf line(0) = 1 Then
            NotifyIcon1.BalloonTipTitle = "compte"
            NotifyIcon1.BalloonTipText = "vous pourez vous reconnecter dans 1 minute"
            NotifyIcon1.ShowBalloonTip(0)
            Dim writertemp As New StreamWriter(compte & "temp.txt")
            ' VB converts the text to a number for the subtraction, so "1" - 1 writes 0.
            writertemp.WriteLine((line(0)) - 1)

            writertemp.Close()
            Timer17.Start()
        Else
            Dim writertemp As New StreamWriter(compte & "temp.txt")
            writertemp.WriteLine((line(0)) - 1)

            writertemp.Close()
            Timer17.Start()
        End If

    End Sub
    ''' <summary>
    ''' NotifyIcon1's title is shared by every balloon, so a click opens Form3 only if the last
    ''' balloon shown was titled "marqueur".
    ''' </summary>
    Private Sub NotifyIcon1_BalloonTipClicked(sender As Object, e As EventArgs) Handles NotifyIcon1.BalloonTipClicked
        If Me.NotifyIcon1.BalloonTipTitle = "marqueur" Then
            Form3.ChromeTabcontrol1.SelectedTab = Form3.TabPage1
            Form3.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Any exception, from the ping or from the downloads in misajour2, is caught, and the update
    ''' check is skipped without a message.
    ''' </summary>
    Sub misajour()
        Try
            If My.Computer.Network.Ping("www.google.fr") Then
                misajour2()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Compares the remote version text exactly with vr. When they are equal and canalmis = 1, the
    ''' dev channel is checked against vrdev instead. On a mismatch, testdev2 = 1 opens Form162 to
    ''' download at once, and any other value offers the update through NotifyIcon2. A trailing
    ''' newline in the downloaded text counts as a difference.
    ''' </summary>
    Sub misajour2()
        Dim mm As New WebClient
        Dim dd As String = mm.DownloadString("http://files.example/app/ver.txt")
        If vr = dd Then
            If canalmis = 1 Then
                Dim mm83 As New WebClient
                Dim dd09 As String = mm83.DownloadString("http://files.example/app/verdev.txt")
                If vrdev = dd09 Then
                Else
                    If (testdev2) = 1 Then 'verif mode dev non/oui
                        ' Only the dev-channel branch sets these *misdev flags. The main-channel
                        ' branch below leaves them unchanged.
                        Form162.form162misdev = 1
                        NotifyIcon3.Visible = True
                        NotifyIcon3.BalloonTipTitle = "mis a jour"
                        NotifyIcon3.BalloonTipText = "début du téléchargement"
                        NotifyIcon3.ShowBalloonTip(0)
                        Form162.Show()

                    Else 'sinon
                        Form72.form72misdev = 1
                        NotifyIcon2.Visible = True
                        NotifyIcon2.BalloonTipTitle = "mis a jour"
                        NotifyIcon2.BalloonTipText = "une mis a jour du lecteur est disponible"
                        NotifyIcon2.ShowBalloonTip(0)
                        'fin mode dev
                    End If
                End If
            End If
        Else
            If (testdev2) = 1 Then 'verif mode dev non/oui
                'widget et notification (dev)
                NotifyIcon3.Visible = True
                NotifyIcon3.BalloonTipTitle = "mis a jour"
                NotifyIcon3.BalloonTipText = "début du téléchargement"
                NotifyIcon3.ShowBalloonTip(0)
                Form162.Show()

            Else 'sinon
                'widget et notification 
                NotifyIcon2.Visible = True
                NotifyIcon2.BalloonTipTitle = "mis a jour"
                NotifyIcon2.BalloonTipText = "une mis a jour du lecteur est disponible"
                NotifyIcon2.ShowBalloonTip(0)
                'fin mode dev
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click on the icon and a click on its balloon behave the same: the icon is hidden and
    ''' Form72 opens modally.
    ''' </summary>
    Private Sub NotifyIcon2_MouseClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon2.MouseClick
        NotifyIcon2.Visible = False

        Form72.ShowDialog()
    End Sub

    Private Sub NotifyIcon2_BalloonTipClicked(sender As Object, e As EventArgs) Handles NotifyIcon2.BalloonTipClicked
        NotifyIcon2.Visible = False

        Form72.ShowDialog()
    End Sub
    ''' <summary>
    ''' Retries until the ping succeeds. servertemps1 restarts Timer18 in every branch, and its
    ''' download errors land in the Catch here too, so polling continues indefinitely.
    ''' </summary>
    Private Sub Timer18_Tick(sender As Object, e As EventArgs) Handles Timer18.Tick
        Timer18.Stop()
        Try
            If My.Computer.Network.Ping("www.google.com") Then
                servertemps1()

            Else
                Timer18.Start()
            End If

        Catch ex As Exception
            Timer18.Start()

        End Try
    End Sub
    ''' <summary>
    ''' Announces each server status change once. servertemps = 1 marks maintenance as announced,
    ''' and servertemps2 = 1 marks availability as announced. Trace from (0,0): status 0 shows
    ''' "available again" and sets (0,1). Status 1 then warns and sets (1,0). Status 1 again changes
    ''' nothing.
    ''' </summary>
    Sub servertemps1()


        Dim rr As New WebClient
        Dim r As String = rr.DownloadString("http://files.example/app/server%20temps.txt")

        'Si le serveur passe en maintenance depuis que le lecteur est lancé
        If r = 1 And servertemps = 0 Then
            DriveToolStripMenuItem.Visible = False
            TchatEnLigneToolStripMenuItem.Visible = False
            'Para
            NotifyIcon1.BalloonTipTitle = "Serveur"
            NotifyIcon1.BalloonTipText = "Le serveur de lecteur média est indisponnible !!!"
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
            NotifyIcon1.ShowBalloonTip(0)
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
            'Service compte-rendu
            servertemps = 1
            servertemps2 = 0
            'Timer Service compte-rendu
            Timer18.Start()
            'Si le serveur est de nouveaux actif depuis le lancement du lecteur
        ElseIf r = 0 And servertemps2 = 0 Then
            DriveToolStripMenuItem.Visible = True
            TchatEnLigneToolStripMenuItem.Visible = True
            'Para
            NotifyIcon1.BalloonTipTitle = "Serveur"
            NotifyIcon1.BalloonTipText = "Le serveur de lecteur média est de nouveaux disponible."
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
            NotifyIcon1.ShowBalloonTip(0)
            'Service compte-rendu
            servertemps = 0
            servertemps2 = 1
            'Timer Service compte-rendu
            Timer18.Start()
        Else
            'Timer Service compte-rendu
            Timer18.Start()
        End If
    End Sub

    ''' <summary>
    ''' On Yes, it hands off to the updater: the app folder goes to appli.txt, lançer and the
    ''' widgets flag are reset to 0, and widgets.exe is killed if its flag was 1. Then the updater
    ''' starts and End terminates the process at once, with no form closing events. If the launch
    ''' throws, Timer22 starts. On No, misdlok = 1 defers the install until the player closes.
    ''' </summary>
    Private Sub NotifyIcon3_MouseClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon3.MouseClick
        Dim kee As MsgBoxResult = MsgBox("voulez-vous installer la mis a jour maintent ?", MsgBoxStyle.YesNo)


        ' The icon is hidden whatever the answer.
        NotifyIcon3.Visible = False
        If kee = MsgBoxResult.Yes Then

            Dim writerappli As New StreamWriter(misajours & "appli.txt")
            writerappli.WriteLine((My.Application.Info.DirectoryPath))

            writerappli.Close()

            Dim writerlancer As New StreamWriter(lançer)
            writerlancer.WriteLine(0)

            writerlancer.Close()

            NotifyIcon1.Visible = False
            Dim reelreelwidgets As String() = IO.File.ReadAllLines(dosparamètres & "\widgets\lançer.txt")
            If reelreelwidgets(0) = 1 Then
                Form72.killProcess("widgets.exe")
            Else

            End If
            Dim writerLanwidgets As New StreamWriter(dosparamètres & "\widgets\lançer.txt")
            writerLanwidgets.WriteLine(0)

            writerLanwidgets.Close()

            Try
                Process.Start(misajours & "lecteur média update.exe")

                End
            Catch ex As Exception
                Timer22.Start()
            End Try
        Else
            misdlok = 1
            MsgBox("la mis a jour sera installer lors de la fermeture du lecteur", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Starts widgets.exe, then records the player executable's path where the widgets read it. Any
    ''' failure is ignored, and if the launch throws, the path file is not written.
    ''' </summary>
    Private Sub LançerLaWidgetsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LançerLaWidgetsToolStripMenuItem.Click
        Try
            Process.Start(Application.StartupPath & "\widgets.exe")

            Dim writerwidget As New StreamWriter(dosparamètres & "\widgets\lecteur média.txt")
            writerwidget.WriteLine(Application.StartupPath & "\lecteur média.exe")

            writerwidget.Close()

        Catch ex As Exception

        End Try

    End Sub
    Private Sub Timer19_Tick(sender As Object, e As EventArgs) Handles Timer19.Tick
        Timer19.Stop()
        Dim reel As String() = IO.File.ReadAllLines(fichierconfigbackup)
        If reel(0) = 1 Then


            If TimeOfDay.Hour = reel(1) And TimeOfDay.Minute = reel(2) Then
                ' Names are not zero-padded: day 5, month 3, hour 9, minute 7 give "5-3-…" and
                ' "9h7". The existence check stops a second backup when the timer fires again
                ' within the same minute.
                If File.Exists(mesbacup & "\lecteur média backup du " & Today.Day & "-" & Today.Month & "-" & Today.Year & " a " & TimeOfDay.Hour & "h" & TimeOfDay.Minute & ".zip") Then
                    Timer19.Start()
                Else
                    BackgroundWorker1.RunWorkerAsync()
                End If

            Else
                tree = 0
                Timer19.Start()
            End If
        ElseIf reel(0) = 2 Then
            If Today.Day = reel(3) And TimeOfDay.Hour = reel(1) And TimeOfDay.Minute = reel(2) Then
                If File.Exists(mesbacup & "\lecteur média backup du " & Today.Day & "-" & Today.Month & "-" & Today.Year & " a " & TimeOfDay.Hour & "h" & TimeOfDay.Minute & ".zip") Then
                    Timer19.Start()
                Else
                    BackgroundWorker1.RunWorkerAsync()
                End If


            Else
                tree = 0
                Timer19.Start()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. reel(4) selects notifications: 1 for start only, 2 for end only,
    ''' 3 for both. tree tracks which have been shown. The name is computed again here, so a minute
    ''' rollover since the Tick changes it. CreateFromDirectory throws if the zip already exists,
    ''' and the exception reaches e.Error. lastedbackup then receives 1, day, month, year, hour and
    ''' minute, one per line.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim reel As String() = IO.File.ReadAllLines(fichierconfigbackup)
        If reel(4) = 1 And tree = 0 Then
            NotifyIcon1.BalloonTipTitle = "backup"
            NotifyIcon1.BalloonTipText = "démarage de la backup"
            NotifyIcon1.ShowBalloonTip(1)
            tree = 1

        ElseIf reel(4) = 3 And tree = 0 Then
            NotifyIcon1.BalloonTipTitle = "backup"
            NotifyIcon1.BalloonTipText = "démarage de la backup"
            NotifyIcon1.ShowBalloonTip(1)
            tree = 2
        Else

        End If
        ZipFile.CreateFromDirectory(repertoireavis, mesbacup & "\lecteur média backup du " & Today.Day & "-" & Today.Month & "-" & Today.Year & " a " & TimeOfDay.Hour & "h" & TimeOfDay.Minute & ".zip")
        Dim writerbackup As New StreamWriter(lastedbackup)
        writerbackup.WriteLine(1)
        writerbackup.WriteLine(Today.Day)
        writerbackup.WriteLine(Today.Month)
        writerbackup.WriteLine(Today.Year)
        writerbackup.WriteLine(TimeOfDay.Hour)
        writerbackup.WriteLine(TimeOfDay.Minute)

        writerbackup.Close()


    End Sub

    ''' <summary>
    ''' On error it shows a failure balloon and restarts Timer19. Otherwise mode 2 with tree 0 shows
    ''' the end balloon, and mode 3 with tree 2 shows it after the start balloon. Trace for mode 3:
    ''' DoWork takes tree from 0 to 2, and this handler takes it from 2 to 3.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim reel As String() = IO.File.ReadAllLines(fichierconfigbackup)
        If e.Error IsNot Nothing Then
            NotifyIcon1.BalloonTipTitle = "backup"
            NotifyIcon1.BalloonTipText = "échec de la backup"
            NotifyIcon1.ShowBalloonTip(1)
            Timer19.Start()
            Exit Sub
        End If


        If reel(4) = 2 And tree = 0 Then

            NotifyIcon1.BalloonTipTitle = "backup"
            NotifyIcon1.BalloonTipText = "backup terminer"
            NotifyIcon1.ShowBalloonTip(1)
            tree = 1
        ElseIf reel(4) = 3 And tree = 2 Then
            NotifyIcon1.BalloonTipTitle = "backup"
            NotifyIcon1.BalloonTipText = "backup terminer"
            NotifyIcon1.ShowBalloonTip(1)
            tree = 3
        Else
        End If
        Timer19.Start()
    End Sub

    ''' <summary>
    ''' Status text "1" means maintenance, and any other numeric text opens the online series.
    ''' Non-numeric text makes the comparison throw, so it is handled like a lost connection.
    ''' </summary>
    Private Sub SériesStreamingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SériesStreamingToolStripMenuItem.Click
        Try
            Dim rr As New WebClient
            Dim r As String = rr.DownloadString("http://files.example/app/server%20temps.txt")

            ' Both maintenance and any download failure offer the offline series in Form181.
            If r = 1 Then
                MsgBox("le serveur de lecteur média est indisponnible !!!", MsgBoxStyle.Critical, "server")
                Dim res As MsgBoxResult = MsgBox("voulez-vous ouvrir les séries hors connection ?", MsgBoxStyle.YesNo, "séries streaming")
                If res = MsgBoxResult.Yes Then
                    Form181.ShowDialog()
                Else
                    Exit Sub
                End If
            Else
                séries.ShowDialog()
            End If

        Catch ex As Exception
            MsgBox("vous n'est pas connecter a internet !!!", MsgBoxStyle.Information)
            Dim res As MsgBoxResult = MsgBox("voulez-vous ouvrir les séries hors connection ?", MsgBoxStyle.YesNo, "séries streaming")
            If res = MsgBoxResult.Yes Then
                Form181.ShowDialog()
            Else
                Exit Sub
            End If





        End Try

    End Sub
    ''' <summary>
    ''' Polling loop: it restarts after a failed ping, on status 1, or on an exception. A first
    ''' login with the server up shows the menus and calls verifipass without restarting. Status 0
    ''' on a later login matches no branch, so Timer9 stays stopped.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        Timer9.Stop()
        Try
            'compte-rendu
            If My.Computer.Network.Ping("www.google.fr") Then

                Dim infoa As String() = IO.File.ReadAllLines(comtpeco2)

                Dim ree As New WebClient
                Dim rs As String = ree.DownloadString("http://files.example/app/server%20temps.txt")

                'Si l'on se connecte pour la première fois
                If infoa(0) = 1 And rs = 0 Then
                    DriveToolStripMenuItem.Visible = True
                    TchatEnLigneToolStripMenuItem.Visible = True

                    verifipass()
                    'Si le serveur passe en maintenance depuis que le lecteur est lancé
                ElseIf rs = 1 And servertemps = 0 Then
                    DriveToolStripMenuItem.Visible = False
                    TchatEnLigneToolStripMenuItem.Visible = False
                    'Para
                    NotifyIcon1.BalloonTipTitle = "Serveur"
                    NotifyIcon1.BalloonTipText = "Le serveur de lecteur média est indisponnible"
                    NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
                    NotifyIcon1.ShowBalloonTip(0)
                    NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                    'Service compte-rendu
                    servertemps = 1
                    servertemps2 = 0
                    Timer9.Start()
                ElseIf rs = 1 Then
                    Timer9.Start()
                End If
            Else
                Timer9.Start()
            End If

        Catch ex As Exception
            DriveToolStripMenuItem.Visible = False
            Timer9.Start()
        End Try


    End Sub


End Class
