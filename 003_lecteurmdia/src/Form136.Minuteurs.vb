' Saves playback positions and runs background retry loops for the form's account and connection
' steps, all driven by timer ticks. While the player is playing a recognised title, several timers
' write its position to a text file named after the media under marqueur. Timer15, Timer16 and
' Timer18 each retry a network step, downloading co.zip, uploading it or pinging, until it
' succeeds and then hand off to deco789, decofini or servertemps1. Timer17 counts down a number
' stored in temp.txt, and Timer1 to Timer3 repeat an action only while the player is in full
' screen. Each handler stops its own timer first and starts it again only when another run is
' wanted, so a success ends its loop.
Imports System.IO

Partial Public Class Form136
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current playback position, but only while the player is playing and TextBox1's
    ''' text ends with one of the listed extensions or titles; otherwise the tick only restarts the
    ''' timer.
    ''' </summary>
    Private Sub Timer45min_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer45min.Tick
        Timer45min.Stop()
        Try

        ' And and Or do not short-circuit, so every EndsWith call runs on each tick. EndsWith is
        ' case-sensitive here, so "Taxi 1" matches only with a capital T while "taxi 2" to "taxi
        ' 5" match only in lower case.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            ' There is one file per media name under marqueur, so media with the same name in
            ' different folders share one file.
            ' StreamWriter on an existing path overwrites it, so the file only ever holds the
            ' latest saved position.
            Dim ecriveure3 As New StreamWriter(marqueur & "\" & AxWindowsMediaPlayer1.currentMedia.name & ".txt")
            ' The first line holds the player's formatted position and the second the same
            ' position in seconds as a Double. For example, 83.5 seconds gives "01:23" and then
            ' 83.5, written with the current culture, so a French locale writes "83,5".
            ecriveure3.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            ecriveure3.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            ' Close flushes both lines to the file; until then they stay in the writer's buffer.
            ecriveure3.Close()
        End If

        Finally
        ' Restarting here measures the next interval from the end of the write, and runs even
        ' when the write throws.
        Timer45min.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Same check and save as Timer45min_Tick, writing to the same file, so whichever of these
    ''' timers ticks last decides the saved position.
    ''' </summary>
    Private Sub Timer55min_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer55min.Tick
        Timer55min.Stop()
        Try

        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            Dim ecriveure3 As New StreamWriter(marqueur & "\" & AxWindowsMediaPlayer1.currentMedia.name & ".txt")
            ecriveure3.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            ecriveure3.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            ecriveure3.Close()
        End If

        Finally
        Timer55min.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Same check and save as Timer45min_Tick, to the same file.
    ''' </summary>
    Private Sub Timer60min_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer60min.Tick
        Timer60min.Stop()
        Try

        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            Dim ecriveure3 As New StreamWriter(marqueur & "\" & AxWindowsMediaPlayer1.currentMedia.name & ".txt")
            ecriveure3.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            ecriveure3.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            ecriveure3.Close()
        End If

        Finally
        Timer60min.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Polls the server for the account archive and unpacks it into cozip once a non-empty copy
    ''' arrives.
    ''' </summary>
    Private Sub Timer15_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer15.Tick
        Timer15.Stop()
        ' The first line of the compteco file names the folder under /utilisateur/ on the server.
        ' This read sits outside the Try, so a missing or empty file throws out of the handler
        ' with Timer15 already stopped.
        Dim lecturecc() As String = System.IO.File.ReadAllLines(compteco)
        Try
            ' Any download error jumps to the Catch, which starts Timer15 again so the next tick
            ' tries once more.
            My.Computer.Network.DownloadFile(ipserver & "/utilisateur/" & lecturecc(0) & "/co.zip", compte & "/co.zip")
            Dim fichier33 As New FileInfo(compte & "co.zip")
            Dim partidechargement55 As Integer
            partidechargement55 = fichier33.Length
            ' A zero-byte download counts as nothing available yet: the empty file is removed and
            ' polling goes on.
            If partidechargement55 = 0 Then
                System.IO.File.Delete(compte & "/co.zip")
                Timer15.Start()
            Else
                ' ExtractToDirectory throws if a file of the same name already exists in cozip,
                ' so the files left there are deleted first.
                If IO.Directory.Exists(cozip) Then
                    For Each foundFile As String In IO.Directory.GetFiles(cozip)
                        IO.File.Delete(foundFile)
                    Next
                End If
                ' This branch does not restart Timer15, so polling ends after one archive has been
                ' extracted, deleted and handed to deco789. An exception during these steps
                ' reaches the Catch and starts the timer again.
                System.IO.Compression.ZipFile.ExtractToDirectory(compte & "co.zip", cozip)
                System.IO.File.Delete(compte & "/co.zip")
                deco789()
            End If

        Catch ex As Exception
            Timer15.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Uploads the local co.zip to the server folder named by tcon, then deletes it and calls
    ''' decofini. Any failure, including in the delete or in decofini, restarts Timer16 for another
    ''' attempt; success leaves it stopped.
    ''' </summary>
    Private Sub Timer16_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer16.Tick
        Timer16.Stop()
        Try
            My.Computer.Network.UploadFile(compte & "co.zip", ipserver & "/utilisateur/" & tcon & "/co.zip")
            System.IO.File.Delete(compte & "co.zip")
            decofini()
        Catch ex As Exception
            Timer16.Start()
        End Try
    End Sub
    Private Sub Timer18_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer18.Tick
        Timer18.Stop()
        Try
            ' A failed ping either returns False or throws, and both the Else branch and the Catch
            ' restart Timer18. Once the ping succeeds, servertemps1 runs and the timer stays
            ' stopped.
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
    ''' Counts down the number stored on the first line of compte's temp.txt by one per tick. For
    ''' example, a file holding 2 is rewritten as 1, then the next tick shows the balloon and writes
    ''' 0, and the tick after that resets Form3.passeincor, deletes the file and stops Timer7.
    ''' </summary>
    Private Sub Timer17_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer17.Tick
        Timer17.Stop()
        ' There is no Try in this handler, so a missing or empty temp.txt throws here with Timer17
        ' already stopped.
        Dim lecturecc() As String = System.IO.File.ReadAllLines(compte & "temp.txt")

        ' The line is text compared with numbers through Visual Basic's implicit conversion, so
        ' text that is not a number throws here.
        If lecturecc(0) = 0 Then
            ' The 0 branch does not restart Timer17, so it is the only way the countdown ends.
            Form3.passeincor = 0
            System.IO.File.Delete(compte & "temp.txt")
            Timer7.Stop()
        ElseIf lecturecc(0) = 1 Then
            ' With one step left, the tray balloon tells the user they can reconnect in one
            ' minute.
            NotifyIcon1.BalloonTipTitle = "compte"
            NotifyIcon1.BalloonTipText = "vous pourez vous reconnecter dans 1 minute"
            NotifyIcon1.ShowBalloonTip(0)
            Dim ecriveuruu1 As New StreamWriter(compte & "temp.txt")
            ' Subtracting 1 turns the text into a number, so "1" is written back as 0.
            ecriveuruu1.WriteLine(lecturecc(0) - 1)
            ecriveuruu1.Close()
            Timer17.Start()
        Else
            ' A value above 1 is decremented and the countdown continues. A negative value also
            ' lands here and keeps going down, so it never reaches the 0 branch.
            Dim ecriveuruu1 As New StreamWriter(compte & "temp.txt")
            ecriveuruu1.WriteLine(lecturecc(0) - 1)
            ecriveuruu1.Close()
            Timer17.Start()
        End If


    End Sub

    ''' <summary>
    ''' Double-clicking this tray icon has no effect.
    ''' </summary>
    Private Sub NotifyIcon2_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon2.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' Same check and save as Timer45min_Tick, to the same file.
    ''' </summary>
    Private Sub Timer50min_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer50min.Tick
        Timer50min.Stop()
        Try

        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            Dim ecriveure3 As New StreamWriter(marqueur & "\" & AxWindowsMediaPlayer1.currentMedia.name & ".txt")
            ecriveure3.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            ecriveure3.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            ecriveure3.Close()
        End If

        Finally
        Timer50min.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking this tray icon has no effect.
    ''' </summary>
    Private Sub NotifyIcon3_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon3.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' Same check and save as Timer45min_Tick, to the same file.
    ''' </summary>
    Private Sub Timer1min_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1min.Tick
        Timer1min.Stop()
        Try

        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then

            Dim ecriveure3 As New StreamWriter(marqueur & "\" & AxWindowsMediaPlayer1.currentMedia.name & ".txt")
            ecriveure3.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
            ecriveure3.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
            ecriveure3.Close()
        End If

        Finally
        Timer1min.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Empty, and with no Handles clause it runs only if attached through AddHandler.
    ''' </summary>
    Private Sub MenuStrip1_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs)
    End Sub

    ''' <summary>
    ''' Double-clicking this tray icon has no effect.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' While in full screen, each tick calls compteurvolume. Leaving full screen stops this timer and
        ' empties the progress bar.
        If AxWindowsMediaPlayer1.fullScreen = True Then
            compteurvolume()
        Else
            ' Nothing here starts Timer1 again, so after leaving full screen it stays off until
            ' another handler starts it.
            Timer1.Stop()
            ProgressBar1.Value = 0
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        ' Same pattern as Timer1, calling etatlecture.
        If AxWindowsMediaPlayer1.fullScreen = True Then
            etatlecture()
        Else
            ' As with Timer1, Timer2 stays off once stopped here until something starts it again.
            Timer2.Stop()
            ProgressBar1.Value = 0
        End If
    End Sub

    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer3.Tick
        ' Same pattern as Timer1, calling affichervolume.
        If AxWindowsMediaPlayer1.fullScreen = True Then
            affichervolume()
        Else
            ' As with Timer1, Timer3 stays off once stopped here until something starts it again.
            Timer3.Stop()
            ProgressBar1.Value = 0
        End If
    End Sub
End Class
