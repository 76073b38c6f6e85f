' Runs part of a media player window. A picture button shows or hides a side panel and resizes the
' player to match, and menu items open other dialogs, some only after a ping gets a reply. A
' one-shot startup timer reads a settings file and starts at most one periodic save timer. It then
' compares a local flag with a downloaded status text and may call misajour. While media plays and
' TextBox1 ends with a listed extension or title, each save timer overwrites a text file under the
' marqueur folder, named after the current media, with the playback position.
Imports System.Drawing.Drawing2D
Imports System.Net
Imports System.IO
Imports System.Math
Imports System.Threading
Imports System.Runtime.InteropServices
Imports GoogleCast
Imports System.Drawing.Imaging
Imports WinFormAnimation
Imports System.IO.Compression
Partial Public Class Form136
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles GunaPanel1 and gives its width back to the player, or takes it away. Example: hiding
    ''' the panel grows AxWindowsMediaPlayer1 from 768 to 828 and Panel1 from 774 to 834; showing it
    ''' reverses both by 60 pixels. Heights stay at 431 and 35 in both branches.
    ''' </summary>
    Private Sub GunaPictureBox5_Click(sender As Object, e As EventArgs) Handles GunaPictureBox5.Click
        ' Visibility decides the direction, so repeated clicks alternate between the two layouts.
        ' The widths set in each branch must stay 60 pixels apart, or the player and Panel1 drift
        ' out of line with the panel edge.
        If GunaPanel1.Visible = True Then
            AxWindowsMediaPlayer1.Width = 828
            AxWindowsMediaPlayer1.Height = 431
            Panel1.Width = 834
            Panel1.Height = 35
            Panel1.Margin.Right.ToString(3)
            GunaPanel1.Hide()
        Else
            Panel1.Width = 774
            Panel1.Height = 35
            Panel1.Margin.Right.ToString(3)
            AxWindowsMediaPlayer1.Width = 768
            AxWindowsMediaPlayer1.Height = 431
            GunaPanel1.Show()
        End If
    End Sub
    Private Sub TestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestToolStripMenuItem.Click
        ' Form2 opens only when the ping gets a reply; otherwise the user gets the French "not
        ' connected" message. ShowDialog is modal, so this handler waits until Form2 closes.
        If My.Computer.Network.Ping("google.fr") Then
            Form2.ShowDialog()
        Else
            MsgBox("vous n'est pas connecter a internet", vbInformation)
        End If
    End Sub
    Private Sub RaccourciToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RaccourciToolStripMenuItem.Click
        ' Opens the raccourci form modally with no connectivity check.
        raccourci.ShowDialog()
    End Sub
    Private Sub BugEtModifycationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BugEtModifycationToolStripMenuItem.Click
        ' Same connectivity check as the update window (Form2) before opening Form18.
        If My.Computer.Network.Ping("google.fr") Then
            ' Modal, like Form2 above, so the menu click returns only after Form18 closes.
            Form18.ShowDialog()
        Else
            MsgBox("vous n'est pas connecter a internet", vbInformation)
        End If
    End Sub
    Private Sub AProposDuLecteurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AProposDuLecteurToolStripMenuItem.Click
        ' Form6 opens modally and needs no network.
        Form6.ShowDialog()
    End Sub
    ''' <summary>
    ''' Startup routine for the window: choosing the save timer, the remote status check and the
    ''' optional misajour call. The order is fixed; misajour runs last, after the network block has
    ''' finished or failed.
    ''' </summary>
    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        ' Stopping first makes this a one-shot timer; nothing in this handler restarts it.
        Timer11.Stop()
        Dim a() As String = IO.File.ReadAllLines(settings1)
        If a(5) = 1 Then
            If a(6) = 5 Then
                Timer5min.Start()
            ElseIf a(6) = 1 Then
                Timer1min.Start()
            ElseIf a(6) = 3 Then
                Timer3min.Start()
            ElseIf a(6) = 10 Then
                Timer10min.Start()
            ElseIf a(6) = 15 Then
                Timer15min.Start()
            ElseIf a(6) = 20 Then
                Timer20min.Start()
            ElseIf a(6) = 25 Then
                Timer25min.Start()
            ElseIf a(6) = 30 Then
                Timer30min.Start()
            ElseIf a(6) = 35 Then
                Timer35min.Start()
            ElseIf a(6) = 40 Then
                Timer40min.Start()
            ElseIf a(6) = 45 Then
                Timer45min.Start()
            ElseIf a(6) = 50 Then
                Timer50min.Start()
            ElseIf a(6) = 55 Then
                Timer55min.Start()
            ElseIf a(6) = 60 Then
                Timer60min.Start()
            End If
        End If



        ' Every failure in this block is swallowed: a download error, a missing comtpeco2 file or
        ' a non-numeric reply. Execution then falls through to the misajour check. A ping with no
        ' reply simply skips the block.
        Try
            If My.Computer.Network.Ping("www.google.fr") Then
                ' Only the first line of comtpeco2 is used, as the local flag compared below.
                Dim connecte() As String = IO.File.ReadAllLines(comtpeco2)
                Dim comtpe88 As WebClient = New WebClient

                ' The tick handler runs on the UI thread, so the window stops responding until
                ' this download returns or fails.
                Dim data88 As String = comtpe88.DownloadString("https://files.example/s/placeholder/server%20temps.txt?dl=0")
                ' And evaluates both sides, so a non-numeric reply throws even when connecte(0) is not
                ' 1, and the Catch takes it. A local 1 with a remote 0 calls comtpedeco789. A
                ' remote 1 shows a message whatever the local flag. Any other reply does nothing.
                If connecte(0) = 1 And data88 = 0 Then
                    'execute
                    comtpedeco789()
                ElseIf data88 = 1 Then
                    ' Reached only when the reply equals 1 and the earlier branch did not match.
                    MsgBox("ok")
                Else

                End If
            End If
        Catch ex As Exception

        End Try

        If a(2) = 1 Then
            misajour()
        Else
        End If

    End Sub
    Private Sub Timer10min_Tick(sender As Object, e As EventArgs) Handles Timer10min.Tick
        ' Stopping here and restarting in Finally keeps this timer running even when the save
        ' throws. The next interval is counted from the end of this save. With no Catch, the
        ' exception still leaves the handler after Finally runs.
        Timer10min.Stop()
        Try
        ' Saves only while WMP reports wmppsPlaying, so paused or stopped media writes nothing. VB
        ' And/Or evaluate every EndsWith call. String.EndsWith is case-sensitive, so text ending
        ' "taxi 1" fails while "Taxi 1" matches. "TS" matches any text ending in those two
        ' capitals. Example: "D:\films\clip.mkv" while playing passes on ".mkv".
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then

            ' The file name comes from the player's current media name, not from TextBox1. If the
            ' two disagree, the position is stored under the media name. Example: media named
            ' "clip" with marqueur "C:\m" gives "C:\m\clip.txt".
            Dim file As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"

            ' This StreamWriter constructor creates the file or overwrites it, so each file holds
            ' only the latest position for that media. It throws if the marqueur folder does not
            ' exist or the name contains characters not allowed in paths.
            Dim file2 As New System.IO.StreamWriter(file)
            ' First line: the position as WMP's display string, for example "12:34".
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            ' Second line: the position in seconds as a Double, written with the current culture.
            ' A French locale writes 754.3 as "754,3", so whatever reads this file must parse it
            ' with the same culture.
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            ' If a write above throws, Close is skipped, and the restart in Finally still runs.
            file2.Close()
        End If
        Finally
        Timer10min.Start()
        End Try
    End Sub
    Private Sub Timer15min_Tick(sender As Object, e As EventArgs) Handles Timer15min.Tick
        ' Stop and restart in Finally, as in the other save timers, keep the ticks spaced from the
        ' end of each save.
        Timer15min.Stop()
        Try
        ' Any change to the accepted extensions or titles must be made in this condition and in
        ' each copy in the other save handlers, or the timers will save for different media.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then

            ' The same file name as in the other save handlers, so whichever timer runs last wins
            ' for a given media.
            Dim file As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"

            Dim file2 As New System.IO.StreamWriter(file)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            ' Close flushes the buffered lines to disk. Without it the file can stay empty until
            ' the writer is collected.
            file2.Close()
        End If
        Finally
        Timer15min.Start()
        End Try

    End Sub
    ''' <summary>
    ''' Same save as Timer10min_Tick, driven by Timer20min, which Timer11 starts for settings value
    ''' 20.
    ''' </summary>
    Private Sub Timer20min_Tick(sender As Object, e As EventArgs) Handles Timer20min.Tick
        Timer20min.Stop()
        Try
        ' The condition is unchanged from the other handlers; paused media saves nothing.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then

            ' Same path rule: marqueur folder plus the current media name plus ".txt".
            Dim file As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"

            ' Overwrites the previous save for this media rather than appending.
            Dim file2 As New System.IO.StreamWriter(file)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            file2.Close()
        End If
        Finally
        ' The restart is reached even when the file write throws.
        Timer20min.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Same save as Timer10min_Tick, driven by Timer25min, which Timer11 starts for settings value
    ''' 25.
    ''' </summary>
    Private Sub Timer25min_Tick(sender As Object, e As EventArgs) Handles Timer25min.Tick
        Timer25min.Stop()
        Try
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then

            ' The media name, not TextBox1, decides which file is rewritten.
            Dim file As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"

            Dim file2 As New System.IO.StreamWriter(file)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            ' Closing after both lines keeps the two-line layout, display string then seconds,
            ' that every save handler writes.
            file2.Close()
        End If
        Finally
        Timer25min.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Same save as Timer10min_Tick, driven by Timer30min, which Timer11 starts for settings value
    ''' 30.
    ''' </summary>
    Private Sub Timer30min_Tick(sender As Object, e As EventArgs) Handles Timer30min.Tick
        Timer30min.Stop()
        Try
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then

            Dim file As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"

            ' Throws if marqueur does not exist. Finally still restarts Timer30min, so the same
            ' failure repeats on every tick.
            Dim file2 As New System.IO.StreamWriter(file)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            file2.Close()
        End If
        Finally
        Timer30min.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Same save as Timer10min_Tick, driven by Timer35min, which Timer11 starts for settings value
    ''' 35.
    ''' </summary>
    Private Sub Timer35min_Tick(sender As Object, e As EventArgs) Handles Timer35min.Tick
        Timer35min.Stop()
        Try
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then

            Dim file As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"

            Dim file2 As New System.IO.StreamWriter(file)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            ' Seconds use the current culture's decimal separator, as in the other handlers.
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            file2.Close()
        End If
        Finally
        Timer35min.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Same save as Timer10min_Tick, driven by Timer40min, which Timer11 starts for settings value
    ''' 40.
    ''' </summary>
    Private Sub Timer40min_Tick(sender As Object, e As EventArgs) Handles Timer40min.Tick
        Timer40min.Stop()
        Try
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then

            Dim file As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"

            Dim file2 As New System.IO.StreamWriter(file)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            ' The second line holds the raw seconds value; the first holds the display string of
            ' the same moment.
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            file2.Close()
        End If
        Finally
        Timer40min.Start()
        End Try
    End Sub
    Private Sub Timer3min_Tick(sender As Object, e As EventArgs) Handles Timer3min.Tick
        Timer3min.Stop()
        Try
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then

            Dim file As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"

            Dim file2 As New System.IO.StreamWriter(file)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            file2.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            ' Close writes out the two lines. Finally then restarts Timer3min for the next save.
            file2.Close()
        End If
        Finally
        Timer3min.Start()
        End Try
    End Sub

End Class
