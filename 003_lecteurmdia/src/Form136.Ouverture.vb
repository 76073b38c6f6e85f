' A Windows Forms media player screen that opens audio and video files in an embedded Windows
' Media Player control and keeps a playback history. Files come either from the first command-line
' argument through startdb or from OpenFileDialog2 through ouvrir, and every open appends a "name
' : date : time" line to ListBox1 and rewrites the history file from it. Small settings files act
' as flags: the notification file chooses whether tray balloons appear, and lançer is set to 1 at
' startup and to 0 before an update exit. Timer-driven helpers poll a remote status file and a
' version file and report results through the tray icons.
Imports System.IO
Imports System.Net.Mail
Imports System.Net
Imports Guna.UI.WinForms
Imports System.Runtime.Serialization.Formatters.Binary
Imports QRCoder
Imports System.Net.Sockets
Imports System.Threading
Imports GoogleCast
Imports WMPLib

Partial Public Class Form136
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scratch value for the volume buttons: each click reads the player's volume into it, adjusts
    ''' it by one and writes it back.
    ''' </summary>
    Private volumep As Integer
    ''' <summary>
    ''' Runs as a field initializer, before the constructor body, so the account file at compteco
    ''' must exist when the form is created or construction throws.
    ''' </summary>
    Dim lignescompte() As String = File.ReadAllLines(compteco)
    ''' <summary>
    ''' First line of the account file, or an empty string when the file has no lines; testdeco2
    ''' inserts it as a folder segment of the download URL.
    ''' </summary>
    Private tcon As Object = If(lignescompte.Length > 0, lignescompte(0), "")
    Private volumemute As Integer

    ''' <summary>
    ''' Opens the file named by the first command-line argument, if there is one and it exists, and
    ''' always records 1 in the lançer file at the end, even without arguments.
    ''' </summary>
    Public Sub startdb()
        Dim compt1 As String
        compt1 = TextBox3.Text
        ' Count is used as a Boolean, so any non-zero argument count enters the block; only the
        ' first argument is used.
        If My.Application.CommandLineArgs.Count Then
            Dim fi As New System.IO.FileInfo(My.Application.CommandLineArgs(0))
            If fi.Exists Then
                ' The full path is stored in TextBox3, and TextBox3 then serves as the source for
                ' the extension tests and the player URL.
                TextBox3.Text = (System.IO.Path.GetFullPath(fi.ToString))

                ' EndsWith here tests the lower-cased path, so extensions match in any case.
                ' Any other extension falls through to the incompatible balloon.
                If TextBox3.Text.ToLower().EndsWith(".mp3") Then
                    AxWindowsMediaPlayer1.URL = TextBox3.Text
                    PictureBox2.Show()
                    PictureBox1.Hide()
                    PictureBox7.Hide()
                    PictureBox4.Show()
                    PictureBox5.Enabled = True

                    PictureBox7.Enabled = True
                    PictureBox4.Enabled = True

                    TextBox1.Text = AxWindowsMediaPlayer1.URL
                    ' New StreamWriter(path) overwrites the file, so after the item is added below
                    ' the file holds exactly the ListBox contents, oldest first.
                    Dim fichier As New StreamWriter(historique)
                    ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
                    For Each element In ListBox1.Items
                        fichier.WriteLine(element)
                    Next
                    fichier.Close()
                    Me.Text = "lecteur média: " & AxWindowsMediaPlayer1.currentMedia.name
                    ' Audio files take the start path, which shows the "listening" balloon; video
                    ' files take start2, which shows the "watching" balloon.
                    start()
                ElseIf TextBox3.Text.ToLower().EndsWith(".mp4") Or TextBox3.Text.ToLower().EndsWith(".avi") Or TextBox3.Text.ToLower().EndsWith(".mkv") Or TextBox3.Text.ToLower().EndsWith(".mov") Or TextBox3.Text.ToLower().EndsWith(".wmv") Or TextBox3.Text.ToLower().EndsWith(".ts") Then
                    PictureBox3.Anchor = AnchorStyles.None

                    AxWindowsMediaPlayer1.URL = TextBox3.Text
                    PictureBox2.Hide()
                    PictureBox1.Hide()
                    PictureBox7.Hide()
                    PictureBox4.Show()
                    PictureBox5.Enabled = True

                    PictureBox7.Enabled = True
                    PictureBox4.Enabled = True
                    PictureBox6.Enabled = True

                    TextBox1.Text = AxWindowsMediaPlayer1.URL
                    Dim fichier As New StreamWriter(historique)
                    ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
                    For Each element In ListBox1.Items
                        fichier.WriteLine(element)
                    Next
                    fichier.Close()
                    start2()
                    Me.Text = "lecteur média: " & AxWindowsMediaPlayer1.currentMedia.name
                Else
                    a1()

                End If
            End If
        End If
        ' Written on every call, so the lançer file reads 1 whenever the player has started;
        ' NotifyIcon3_MouseClick writes 0 before ending the process for an update.
        Dim lançertxt As New IO.StreamWriter(lançer)
        lançertxt.WriteLine(1)
        lançertxt.Close()
    End Sub
    ''' <summary>
    ''' Routes to the French "watching" balloon; start does the same for the "listening" balloon.
    ''' </summary>
    Public Sub start2()
        start2fr()
    End Sub

    Public Sub a1()
        a3()
    End Sub
    Public Sub a2()
        MsgBox("sorry the file you wanted to open but not compatible with media player " & vr, MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Warns through a tray balloon rather than a dialog, so an unsupported command-line file does
    ''' not block startup.
    ''' </summary>
    Public Sub a3()
        NotifyIcon1.BalloonTipTitle = "incompatible"
        NotifyIcon1.BalloonTipText = "désoler le fichier que vous voulais ouvrir n'est pas compatible avec lecteur média " & vr
        NotifyIcon1.ShowBalloonTip(1)
    End Sub
    ''' <summary>
    ''' The notification file's first line is a flag: 1 shows the balloon, 0 or any other number
    ''' shows nothing.
    ''' </summary>
    Public Sub start2en()
        Dim line2() As String = IO.File.ReadAllLines(notification)
        If (line2(0) = 1) Then
            start2en1()
        ElseIf line2(0) = 0 Then

        End If
    End Sub

    Public Sub start2fr()

        ' line(0) is a String compared with an Integer, so VB converts the text to a number: "1"
        ' matches, " 1 " also matches, and non-numeric text throws an InvalidCastException; an
        ' empty file throws on the index.
        Dim line() As String = IO.File.ReadAllLines(notification)
        If (line(0) = 1) Then
            start2fr1()
        ElseIf line(0) = 0 Then

        End If
    End Sub
    ''' <summary>
    ''' Reads currentMedia.name at call time, so it must run after the player's URL has been set for
    ''' the new file.
    ''' </summary>
    Public Sub start2en1()
        NotifyIcon1.BalloonTipTitle = "lecteur média"
        NotifyIcon1.BalloonTipText = "watching you: " + AxWindowsMediaPlayer1.currentMedia.name
        NotifyIcon1.ShowBalloonTip(1)
    End Sub
    Public Sub start2fr1()
        NotifyIcon1.BalloonTipTitle = "lecteur média"
        NotifyIcon1.BalloonTipText = "vous regarder: " + AxWindowsMediaPlayer1.currentMedia.name
        NotifyIcon1.ShowBalloonTip(1)
    End Sub
    Public Sub start()
        startfr()
    End Sub

    ''' <summary>
    ''' Same flag check as start2fr, but ends in the "listening" balloon used for audio.
    ''' </summary>
    Public Sub startfr()
        Dim line() As String = IO.File.ReadAllLines(notification)
        If (line(0) = 1) Then
            startfr1()
        ElseIf line(0) = 0 Then

        End If
    End Sub
    Public Sub starten()
        Dim line() As String = IO.File.ReadAllLines(notification)
        If (line(0) = 1) Then
            starten1()
        ElseIf line(0) = 0 Then

        End If
    End Sub
    Public Sub startfr1()
        NotifyIcon1.BalloonTipTitle = "lecteur média"
        NotifyIcon1.BalloonTipText = "vous écouter: " + AxWindowsMediaPlayer1.currentMedia.name
        NotifyIcon1.ShowBalloonTip(1)
    End Sub

    Public Sub starten1()
        NotifyIcon1.BalloonTipTitle = "lecteur média"
        NotifyIcon1.BalloonTipText = "listen to you: " + AxWindowsMediaPlayer1.currentMedia.name
        NotifyIcon1.ShowBalloonTip(1)
    End Sub
    'intenet
    Public Sub testdeco()
        ' Checks for a remote disconnect request only when the first line of the comtpeco2 file is
        ' not 0.
        Dim line3() As String = IO.File.ReadAllLines(comtpeco2)
        If line3(0) = 0 Then
        Else : testdeco2()
        End If

    End Sub
    ''' <summary>
    ''' Downloads a per-machine file from ipserver/utilisateur/&lt;tcon&gt;/&lt;machine name&gt;.txt
    ''' into the compte folder, acts on its first line, and deletes the local copy in every branch
    ''' that reads it.
    ''' </summary>
    Public Sub testdeco2()
        Try
            My.Computer.Network.DownloadFile(ipserver & "/utilisateur/" & tcon & "/" & My.Computer.Name & ".txt", compte + My.Computer.Name + ".txt")
            Dim fi As New System.IO.FileInfo(compte + My.Computer.Name + ".txt")
            ' The Long file length is narrowed to Integer; only the zero case matters here.
            Dim taille As Integer = fi.Length
            If taille = 0 Then
                System.IO.File.Delete(compte + My.Computer.Name + ".txt")
                Timer9.Start()
            Else
                Dim lines() As String = IO.File.ReadAllLines(compte + My.Computer.Name + ".txt")
                ' A first line of 1 sets rdm to 1 and calls deco; any other numeric first line
                ' deletes the file and does nothing more.
                If lines(0) = 1 Then
                    System.IO.File.Delete(compte + My.Computer.Name + ".txt")
                    rdm = 1
                    deco()
                Else : System.IO.File.Delete(compte + My.Computer.Name + ".txt")

                End If

            End If
        Catch ex As System.Exception
            ' Any failure (download, read or conversion) restarts Timer9, the same outcome as an
            ' empty file.
            Timer9.Start()
        End Try
    End Sub
    Public Sub volume1()
        If AxWindowsMediaPlayer1.settings.volume = 1 Then MsgBox("tt")

    End Sub
    ''' <summary>
    ''' While muted, the volume itself is forced to 0 and the mute icon is shown, so the label reads
    ''' "volume: 0%".
    ''' </summary>
    Public Sub affichervolume()

        If AxWindowsMediaPlayer1.settings.mute Then
            AxWindowsMediaPlayer1.settings.volume = 0
            PictureBox8.Show()
            Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        ElseIf AxWindowsMediaPlayer1.settings.mute = False Then

            Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        End If

    End Sub
    ''' <summary>
    ''' Paused and stopped both show PictureBox7 and hide PictureBox4; playing does the reverse, and
    ''' other states such as buffering leave both as they are.
    ''' </summary>
    Public Sub etatlecture()
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPaused Then
            PictureBox7.Show()
            PictureBox4.Hide()
        ElseIf AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Then
            PictureBox7.Hide()
            PictureBox4.Show()
        ElseIf AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsStopped Then
            PictureBox7.Show()
            PictureBox4.Hide()
        End If
    End Sub
    ''' <summary>
    ''' Acts as a tick counter: each call adds 1, and on reaching 100 (100 calls from zero) the
    ''' label is refreshed, the bar resets to 0 and Timer1 is stopped and started again.
    ''' </summary>
    Public Sub compteurvolume()
        ProgressBar1.Increment(1)

        If ProgressBar1.Value = 100 Then

            Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
            Timer1.Stop()
            ProgressBar1.Value = 0
            Timer1.Start()

        End If
    End Sub
    ''' <summary>
    ''' Polls the remote server status text: "1" means the server is unavailable; servertemps
    ''' remembers that the outage was already announced, so the balloon appears once per outage.
    ''' </summary>
    Public Sub servertemps1()

        Dim refersh As New WebClient
        Dim line As String = refersh.DownloadString("https://files.example/s/server%20temps.txt?dl=0")
        ' With servertemps already 1, a repeated "1" falls through to the final branch and only
        ' restarts Timer18; a "0" clears the flag so the next outage is announced again.
        If line = 1 And servertemps = 0 Then
            NotifyIcon1.BalloonTipTitle = "serveur"
            NotifyIcon1.BalloonTipText = "le serveur de lecteur média est indisponnible !!!"
            NotifyIcon1.ShowBalloonTip(0)
            servertemps = 1
            Timer18.Start()
        ElseIf line = 0 Then
            servertemps = 0
            Timer18.Start()
        Else
            Timer18.Start()
        End If

    End Sub
    ''' <summary>
    ''' Pings first and swallows any exception, so with no network the update check ends silently.
    ''' </summary>
    Public Sub misajour()
        Try
            If My.Computer.Network.Ping("www.google.fr") = True Then
                misajour2()
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Equal strings do nothing; a newer server version opens Form162 when testdev2 is 1, otherwise
    ''' it shows the NotifyIcon2 balloon; an older server version does nothing.
    ''' </summary>
    Public Sub misajour2()
        Dim verificationmisajour As New WebClient
        Dim ver12 As String = verificationmisajour.DownloadString("https://files.example/s/ver.txt?dl=0")
        If vr = ver12 Then
        ElseIf versionplusrecente(ver12, vr) And testdev2 = 1 Then
            Form162.Show()
        ElseIf versionplusrecente(ver12, vr) Then
            NotifyIcon2.Visible = True
            NotifyIcon2.BalloonTipTitle = "mis a jour"
            NotifyIcon2.BalloonTipText = "une mis a jour du lecteur est disponible"
            NotifyIcon2.ShowBalloonTip(0)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the server version is newer than the installed one.
    ''' </summary>
    Private Function versionplusrecente(serveur As String, installee As String) As Boolean
        Dim vs As Version = Nothing
        Dim vi As Version = Nothing
        ' When both strings parse as System.Version, parts compare numerically: "2.1" against
        ' "2.0.5" gives 2.1 > 2.0.5, so True.
        If Version.TryParse(serveur.Trim(), vs) AndAlso Version.TryParse(installee.Trim(), vi) Then
            Return vs > vi
        End If
        ' If either string does not parse, the fallback is an ordinal character comparison of the
        ' trimmed strings.
        Return String.CompareOrdinal(serveur.Trim(), installee.Trim()) > 0
    End Function

    ''' <summary>
    ''' Only balloons titled "marqueur" react to a click; the titles set in this file
    ''' ("incompatible", "lecteur média", "serveur") fall through with no action.
    ''' </summary>
    Private Sub NotifyIcon1_BalloonTipClicked(sender As Object, e As EventArgs) Handles NotifyIcon1.BalloonTipClicked
        If NotifyIcon1.BalloonTipTitle = "marqueur" Then
            Form3.ChromeTabcontrol1.SelectedTab = Form3.TabPage1
            Form3.ShowDialog()


        End If

    End Sub

    ''' <summary>
    ''' Answering yes hands off to the external updater and ends the process; answering no sets
    ''' misdlok to 1 so the update runs when the player closes.
    ''' </summary>
    Private Sub NotifyIcon3_MouseClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon3.MouseClick
        Dim quistion As MsgBoxResult
        quistion = MsgBox("voulez-vous installer la mis a jour maintent ?", MsgBoxStyle.YesNo)
        NotifyIcon3.Visible = False
        If quistion = vbYes Then
            ' Writes the application folder into appli.txt in the misajours folder, alongside the
            ' updater copies made below.
            Dim lefichier0 As New StreamWriter(misajours + "appli.txt")
            lefichier0.WriteLine(My.Application.Info.DirectoryPath)
            lefichier0.Close()
            Dim lançertxt As New IO.StreamWriter(lançer)
            lançertxt.WriteLine(0)
            lançertxt.Close()
            NotifyIcon1.Visible = False
            ' Both updater executables are copied into misajours before update.exe is started from
            ' there, so the started copy sits in that folder rather than in the application
            ' folder.
            FileSystem.FileCopy(My.Application.Info.DirectoryPath + "\update.exe", misajours + "update.exe")
            FileSystem.FileCopy(My.Application.Info.DirectoryPath + "\lecteur média update.exe", misajours + "lecteur média update.exe")
            Process.Start(misajours + "update.exe")
            ' If the widgets flag file says 1, the widgets process is killed, then the flag is set
            ' to 0 in either case before the process ends.
            Dim line() As String = IO.File.ReadAllLines(dosparamètres & "\widgets\lançer.txt")
            If line(0) = 1 Then
                Form72.killProcess("widgets.exe")
            Else

            End If
            Dim lecteurwidgets As New IO.StreamWriter(dosparamètres & "\widgets\lançer.txt")
            lecteurwidgets.WriteLine(0)
            ' The statement that follows, End, stops the process at once without running form
            ' closing events, so everything that must persist is written before it.
            lecteurwidgets.Close()

            End
        Else
            misdlok = 1
            MsgBox("la mis a jour sera installer lors de la fermeture du lecteur", MsgBoxStyle.Information)

        End If
    End Sub

    ''' <summary>
    ''' Clicking either the NotifyIcon2 icon or its balloon hides the icon and opens Form72 modally.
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
    ''' Opens Form3 modally on TabPage6; any exception while selecting the tab or showing the form
    ''' is reported with a retry message.
    ''' </summary>
    Private Sub GunaPictureBox2_Click(sender As Object, e As EventArgs) Handles GunaPictureBox2.Click
        Try
            Form3.ChromeTabcontrol1.SelectedTab = Form3.TabPage6
            Form3.ShowDialog()
        Catch ex As Exception
            MsgBox("une erreur est survenue, merci de réesayer ou de redémarrer lecteur média " + vr, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Playback is stopped before switching, and the form is hidden rather than closed, so its
    ''' state is kept for when it is shown again.
    ''' </summary>
    Private Sub GunaPictureBox8_Click(sender As Object, e As EventArgs) Handles GunaPictureBox8.Click
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Form12.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Opens the streaming screen Form16 only when the ping succeeds and the status file is not
    ''' "1"; an outage or no connection offers the offline screen Form71 instead.
    ''' </summary>
    Private Sub GunaPictureBox3_Click(sender As Object, e As EventArgs) Handles GunaPictureBox3.Click
        Try
            If My.Computer.Network.Ping("www.google.com") = True Then
                Dim refersh As New WebClient
                Dim line As String = refersh.DownloadString("https://files.example/s/server%20temps.txt?dl=0")
                ' Same String-to-number comparison as the notification checks: "1" means the
                ' server is down.
                If line = 1 Then
                    MsgBox("le serveur de lecteur média est indisponnible !!!", MsgBoxStyle.Critical, "server")
                    Dim quistion As MsgBoxResult
                    quistion = MsgBox("voulez-vous ouvrir le film hors connection ?", MsgBoxStyle.YesNo, "film streaming")
                    If quistion = vbYes Then
                        Form71.ShowDialog()
                    Else : Exit Sub
                    End If


                Else : Form16.ShowDialog()

                End If

            Else : MsgBox("vous n'est pas connecter a internet !!!", MsgBoxStyle.Information)
                Dim quistion As MsgBoxResult
                quistion = MsgBox("voulez-vous ouvrir le film hors connection ?", MsgBoxStyle.YesNo, "film streaming")
                If quistion = vbYes Then
                    Form71.ShowDialog()
                Else : Exit Sub
                End If

            End If
        Catch ex As System.Exception
            ' Any exception, including a failed ping or download, goes straight to Form16 without
            ' the offline offer.
            Form16.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' The form hides only when the ping succeeds; a failed ping and an exception both show the
    ''' same offline message.
    ''' </summary>
    Private Sub GunaPictureBox6_Click(sender As Object, e As EventArgs) Handles GunaPictureBox6.Click
        Try
            If My.Computer.Network.Ping("www.google.com") = True Then
                Me.Hide()
            Else : MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
            End If
        Catch ex As Exception
            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
        End Try

    End Sub

    Private Sub GunaPictureBox9_Click(sender As Object, e As EventArgs) Handles GunaPictureBox9.Click
        Form21.Show()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The label is built from the player's volume after assignment, so it shows the value the
    ''' control actually kept.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        volumep = AxWindowsMediaPlayer1.settings.volume
        volumep += 1
        AxWindowsMediaPlayer1.settings.volume = volumep
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub

    ''' <summary>
    ''' Shows the mute icon once the volume read back is 0.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        volumep = AxWindowsMediaPlayer1.settings.volume
        volumep -= 1
        AxWindowsMediaPlayer1.settings.volume = volumep
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        If AxWindowsMediaPlayer1.settings.volume = 0 Then
            PictureBox8.Show()
        End If
    End Sub

    ''' <summary>
    ''' Unmutes and hides the mute icon; the volume ends at 50, since that is the last value
    ''' assigned.
    ''' </summary>
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        AxWindowsMediaPlayer1.settings.mute = False
        AxWindowsMediaPlayer1.settings.volume = volumemute
        AxWindowsMediaPlayer1.settings.volume = 50
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        PictureBox8.Hide()
    End Sub
    ''' <summary>
    ''' Relies on OpenFileDialog2.FileName already holding the chosen file; flag 0 opens without
    ''' balloons, and flag 1 opens with balloons and starts Timer7.
    ''' </summary>
    Public Sub ouvrir()
        Dim line2() As String = IO.File.ReadAllLines(notification)
        If (line2(0) = 0) Then
            ouvrirfr2()
        End If
        If (line2(0) = 1) Then
            ouvrirfr()
        End If
    End Sub
    ''' <summary>
    ''' The extension tests here are case-sensitive, unlike startdb, so a name ending in ".MP4"
    ''' matches neither branch and nothing is opened.
    ''' </summary>
    Public Sub ouvrirfr2()
        ' Each matching branch opens the writer, which truncates the history file, and then
        ' writes the full ListBox back.
        If OpenFileDialog2.FileName.EndsWith(".mp4") Or OpenFileDialog2.FileName.EndsWith(".avi") Or OpenFileDialog2.FileName.EndsWith(".mkv") Or OpenFileDialog2.FileName.EndsWith(".mov") Or OpenFileDialog2.FileName.EndsWith(".wmv") Or OpenFileDialog2.FileName.EndsWith(".ts") Then
            AxWindowsMediaPlayer1.URL = OpenFileDialog2.FileName
            Me.GunaComboBox1.Text = " "
            TextBox1.Text = AxWindowsMediaPlayer1.URL
            Dim fichier As New StreamWriter(historique)
            ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
            For Each element In ListBox1.Items
                fichier.WriteLine(element)
            Next
            fichier.Close()
            PictureBox2.Hide()
            PictureBox7.Hide()
            PictureBox1.Hide()
            PictureBox4.Show()
            PictureBox5.Enabled = True
            PictureBox6.Enabled = True
            PictureBox7.Enabled = True
            Me.Text = "lecteur média: " & AxWindowsMediaPlayer1.currentMedia.name
        ElseIf OpenFileDialog2.FileName.EndsWith("mp3") Then
            AxWindowsMediaPlayer1.URL = OpenFileDialog2.FileName
            TextBox1.Text = AxWindowsMediaPlayer1.URL
            Dim fichier As New StreamWriter(historique)
            ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
            For Each element In ListBox1.Items
                fichier.WriteLine(element)
            Next
            fichier.Close()
            PictureBox7.Hide()
            PictureBox2.Show()
            PictureBox1.Hide()
            PictureBox4.Show()
            PictureBox5.Enabled = True
            PictureBox6.Enabled = True
            PictureBox7.Enabled = True
            Me.Text = "lecteur média: " & AxWindowsMediaPlayer1.currentMedia.name
        End If
    End Sub
    ''' <summary>
    ''' Timer7 starts before the extension check, so it runs even when the file matches neither
    ''' branch.
    ''' </summary>
    Public Sub ouvrirfr()
        Timer7.Start()
        ' ".AVI" is listed alongside ".avi" because EndsWith here is case-sensitive; other
        ' upper-case extensions are not matched.
        If OpenFileDialog2.FileName.EndsWith(".mp4") Or OpenFileDialog2.FileName.EndsWith(".avi") Or OpenFileDialog2.FileName.EndsWith(".mkv") Or OpenFileDialog2.FileName.EndsWith(".mov") Or OpenFileDialog2.FileName.EndsWith(".wmv") Or OpenFileDialog2.FileName.EndsWith(".AVI") Or OpenFileDialog2.FileName.EndsWith(".ts") Then
            AxWindowsMediaPlayer1.URL = OpenFileDialog2.FileName
            Me.GunaComboBox1.Text = " "
            TextBox1.Text = AxWindowsMediaPlayer1.URL
            PictureBox7.Hide()
            PictureBox6.Hide()
            PictureBox2.Hide()
            PictureBox3.Show()
            PictureBox4.Show()
            PictureBox5.Enabled = True
            PictureBox6.Enabled = True
            PictureBox7.Enabled = True
            Me.Text = "lecteur média: " & AxWindowsMediaPlayer1.currentMedia.name
            NotifyIcon1.BalloonTipTitle = "lecteur média"
            NotifyIcon1.BalloonTipText = "vous regarder: " + AxWindowsMediaPlayer1.currentMedia.name
            NotifyIcon1.ShowBalloonTip(1)
            Dim fichier As New StreamWriter(historique)
            ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
            For Each element In ListBox1.Items
                fichier.WriteLine(element)
            Next
            fichier.Close()
        ElseIf OpenFileDialog2.FileName.EndsWith(".mp3") Then
            ' The image settings file uses its first line as a flag and its third line as the
            ' picture path, so it needs at least three lines when the flag is 1.
            Dim line() As String = IO.File.ReadAllLines(imgmusique)
            If line(0) = 1 Then
                Dim ancienneimage As Image = PictureBox2.Image
                PictureBox2.Image = Bitmap.FromFile(line(2))
                ' The old image is disposed only after PictureBox2 holds the new one, so the
                ' control never keeps a reference to a disposed bitmap.
                If ancienneimage IsNot Nothing Then ancienneimage.Dispose()
            Else

            End If
            AxWindowsMediaPlayer1.URL = OpenFileDialog2.FileName

            TextBox1.Text = AxWindowsMediaPlayer1.URL
            NotifyIcon1.BalloonTipTitle = "lecteur média"
            NotifyIcon1.BalloonTipText = "vous écouter: " + AxWindowsMediaPlayer1.currentMedia.name
            NotifyIcon1.ShowBalloonTip(1)
            Dim fichier As New StreamWriter(historique)
            ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
            For Each element In ListBox1.Items
                fichier.WriteLine(element)
            Next
            fichier.Close()
            PictureBox7.Hide()
            PictureBox2.Show()
            PictureBox1.Hide()
            PictureBox4.Show()
            PictureBox5.Enabled = True
            PictureBox6.Enabled = True
            PictureBox7.Enabled = True
            Me.Text = "lecteur média: " & AxWindowsMediaPlayer1.currentMedia.name
        End If
    End Sub

    Private Sub GunaMetroTrackBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles GunaMetroTrackBar1.Scroll

    End Sub

End Class
