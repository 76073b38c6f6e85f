' Saves the current playback position to a per-media text file from several timer handlers, and
' checks whether this computer's name appears in a per-user folder list on an FTP server. Each
' timer handler stops its own timer, checks that the player is playing and that TextBox1 ends with
' one of the listed suffixes, then writes the position to a file under marqueur, after passing the
' path through EstDansDossier. Every handler builds the same file name for a given media, so
' whichever tick runs last overwrites the others. comtpedeco789 copies the server's folder names
' as empty directories under Cozip and uses them as a membership test, then removes them and calls
' either comtpedeco987 or creatdos.
Imports System.Net
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'verification du temp du mp4
    '20min
    Private Sub Timer20min_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer20min.Tick
        ' Stopping first and restarting at the end makes the next interval count from after the
        ' write. If anything in between throws, such as the path check or the StreamWriter, the
        ' Finally block still restarts this timer before the exception goes on.
        Timer20min.Stop()
        Try
        ' And and Or do not short-circuit, so every EndsWith call runs on each tick. EndsWith here
        ' is case-sensitive, so "Taxi 1" and "taxi 2" match only with the casing written, and "TS"
        ' matches any text ending in those two capitals.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") _
            Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") _
            Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") _
            Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") _
            Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") _
            Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            ' The marker file is named after the media, not after TextBox1. For example, marqueur
            ' "C:\m" and a media named "film" give "C:\m\film.txt". The media name is inserted as
            ' it is, so separators or ".." inside it change which folder the path points to; the
            ' check on the next line catches that.
            Dim cheminMarque As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"
            ' The trailing "\" added to marqueur only affects how the folder prefix is normalized.
            ' A media name such as "..\x" resolves to "C:\x.txt", which does not start with
            ' "C:\m\", so nothing is written.
            If EstDansDossier(marqueur + "\", cheminMarque) Then
                ' With one argument, the StreamWriter creates the file or truncates an existing
                ' one. The file therefore only ever holds the latest position. If marqueur does
                ' not exist as a folder, the constructor throws, and the Finally block still
                ' restarts the timer.
                Dim wt As New System.IO.StreamWriter(cheminMarque)
                ' The first line is the player's formatted position string, such as "12:34", for
                ' display.
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
                ' The second line is the position in seconds as a Double. WriteLine(Double)
                ' formats it with the current culture, so 754.2 seconds can appear as "754,2"
                ' under a French culture. Any code that reads this value back has to parse it with
                ' the same culture.
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
                ' Close flushes and releases the file. If a WriteLine above throws, Close is
                ' skipped and the handle stays open until the writer is collected. The timer
                ' restart in Finally still runs.
                wt.Close()
            End If
        End If
        Finally
        ' The restart sits in Finally, so a failed write cannot leave this timer stopped for the
        ' rest of the session.
        Timer20min.Start()
        End Try
    End Sub
    '25min
    Private Sub Timer25min_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer25min.Tick
        ' This timer is stopped for the duration of the handler, like the 20min one. A slow file
        ' write therefore cannot make ticks of this timer overlap.
        Timer25min.Stop()
        ' Only the timer restart is protected here. Exceptions are not caught, so they still reach
        ' the WinForms timer event dispatch after Finally runs.
        Try
        ' The state is read at the moment of the tick. When the player is paused or stopped, the
        ' condition is false and the marker file keeps whatever position an earlier tick wrote.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") _
            Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") _
            Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") _
            Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") _
            Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") _
            Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            ' This is the same path as the other handlers build, so this timer and the 20min timer
            ' write over each other's result for the same media.
            Dim cheminMarque As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"
            ' A false result skips the write silently. The next tick tries again with the media
            ' that is current at that time.
            If EstDansDossier(marqueur + "\", cheminMarque) Then
                Dim wt As New System.IO.StreamWriter(cheminMarque)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
                ' Like the 20min handler, this writes two lines: the display string, then the
                ' numeric seconds.
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
                wt.Close()
            End If
        End If
        Finally
        ' Restarting here makes the next interval count from the end of this handler, not from the
        ' previous tick.
        Timer25min.Start()
        End Try
    End Sub
    '30min
    Private Sub Timer30min_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer30min.Tick
        ' Stopping before any work means that a modal dialog or a slow disk during the handler
        ' cannot queue a second tick of this timer.
        Timer30min.Stop()
        Try
        ' Because And does not short-circuit, every EndsWith call runs even when the player is not
        ' playing. When TextBox1 is empty, each EndsWith returns False, so nothing is written.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") _
            Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") _
            Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") _
            Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") _
            Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") _
            Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            ' currentMedia is read only after the condition passes, so the name belongs to the
            ' media that is playing at this tick.
            Dim cheminMarque As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"
            ' The folder passed here ends with "\", and EstDansDossier adds a separator only when
            ' one is missing, so the prefix compared is the marqueur folder itself.
            If EstDansDossier(marqueur + "\", cheminMarque) Then
                Dim wt As New System.IO.StreamWriter(cheminMarque)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
                ' currentPosition is read a moment after currentPositionString, so while playback
                ' runs the two lines can differ by a fraction of a second.
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
                wt.Close()
            End If
        End If
        Finally
        ' This is the only place this timer is started again after the Stop at the top of the
        ' handler.
        Timer30min.Start()
        End Try
    End Sub
    '35min
    Private Sub Timer35min_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer35min.Tick
        ' Each handler has its own timer, so stopping this one does not pause the other marker
        ' timers.
        Timer35min.Stop()
        Try
        ' The suffix list is matched against the whole text of TextBox1. A path whose text merely
        ' ends in one of the titles or extensions passes as well.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") _
            Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") _
            Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") _
            Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") _
            Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") _
            Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            ' Only currentMedia.name is used, so two files with the same media name in different
            ' folders share one marker file.
            Dim cheminMarque As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"
            ' EstDansDossier resolves both paths against the process's current directory. A
            ' relative marqueur therefore follows whatever the current directory is at tick time.
            If EstDansDossier(marqueur + "\", cheminMarque) Then
                Dim wt As New System.IO.StreamWriter(cheminMarque)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
                ' The writer is released before Finally restarts the timer, so the next tick can
                ' open the file again.
                wt.Close()
            End If
        End If
        Finally
        ' Restarted in Finally, so a throw in the condition or the write still leaves this timer
        ' running.
        Timer35min.Start()
        End Try
    End Sub
    '40min
    Private Sub Timer40min_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer40min.Tick
        ' The Stop/Start pair in this handler follows the same pattern as in every other handler
        ' here.
        Timer40min.Stop()
        Try
        ' The play-state test uses wmppsPlaying only. Buffering, transitioning or scanning states
        ' do not save a position.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") _
            Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") _
            Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") _
            Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") _
            Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") _
            Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            ' The ".txt" extension is appended to the media name, so a name that already ends in
            ' ".mp4" gives a file such as "film.mp4.txt".
            Dim cheminMarque As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"
            If EstDansDossier(marqueur + "\", cheminMarque) Then
                ' Opening the file fails if another handler still holds it. These handlers run on
                ' the UI thread one at a time, and each one closes its writer before returning, so
                ' the only collision left is with another program.
                Dim wt As New System.IO.StreamWriter(cheminMarque)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
                ' After Close, the file contains exactly two lines, each followed by a newline.
                wt.Close()
            End If
        End If
        Finally
        ' This restart runs on both the normal and the exceptional path.
        Timer40min.Start()
        End Try
    End Sub
    '45min
    Private Sub Timer45min_Tick(sender As Object, e As EventArgs) Handles Timer45min.Tick
        ' This handler uses the short parameter form, but behaves the same as the ByVal
        ' System.Object forms of the other handlers.
        Timer45min.Stop()
        Try
        ' The same suffix list appears in every handler here. Changing which media get markers
        ' means editing each copy the same way.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") _
            Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") _
            Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") _
            Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") _
            Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") _
            Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            ' The marqueur folder is concatenated with "\" rather than combined with Path.Combine,
            ' so a marqueur that already ends in "\" gives a doubled separator. GetFullPath in
            ' EstDansDossier collapses the doubled separator before the comparison.
            Dim cheminMarque As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"
            If EstDansDossier(marqueur + "\", cheminMarque) Then
                ' Truncates any earlier content, so the marker always reflects this tick's
                ' position.
                Dim wt As New System.IO.StreamWriter(cheminMarque)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
                ' The file lock is released here, before the timer restarts below.
                wt.Close()
            End If
        End If
        Finally
        ' The timer is restarted whatever the outcome of the write above.
        Timer45min.Start()
        End Try
    End Sub
    '50min
    Private Sub Timer50min_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer50min.Tick
        ' Stopping the timer first keeps a long handler from stacking up ticks on the UI message
        ' queue.
        Timer50min.Stop()
        Try
        ' All parts of the condition are evaluated on each tick, including the player state query.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") _
            Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") _
            Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") _
            Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") _
            Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") _
            Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            ' The file name depends only on the media name, so markers from earlier sessions for
            ' the same media are overwritten and not duplicated.
            Dim cheminMarque As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"
            ' Skips the write when the resolved path falls outside marqueur or is the folder
            ' itself with no file name.
            If EstDansDossier(marqueur + "\", cheminMarque) Then
                Dim wt As New System.IO.StreamWriter(cheminMarque)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
                ' The numeric line keeps fractional seconds, so a reader can restore a position
                ' more precisely than the display string allows.
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
                wt.Close()
            End If
        End If
        Finally
        ' Restarted in Finally, so this timer keeps running after an I/O error.
        Timer50min.Start()
        End Try
    End Sub
    '55min
    Private Sub Timer55min_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer55min.Tick
        ' Same Stop-then-Start pattern as the other handlers, so each timer's next tick is
        ' measured from the end of this handler.
        Timer55min.Stop()
        Try
        ' EstDansDossier is reached only when this whole condition is true.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") _
            Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") _
            Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") _
            Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") _
            Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") _
            Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            ' currentMedia.name is whatever the player reports for the media. It is used as the
            ' file name without any character filtering.
            Dim cheminMarque As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"
            ' Characters that are invalid in file names make GetFullPath or the StreamWriter
            ' throw. Finally still restarts the timer.
            If EstDansDossier(marqueur + "\", cheminMarque) Then
                Dim wt As New System.IO.StreamWriter(cheminMarque)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
                ' Close is reached only when both writes succeed.
                wt.Close()
            End If
        End If
        Finally
        ' The timer is restarted here regardless of which branch ran.
        Timer55min.Start()
        End Try
    End Sub
    '60min
    Private Sub Timer60min_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer60min.Tick
        ' This is the handler with the longest label. Its logic is identical to the other
        ' handlers, so it only changes how often a marker is refreshed.
        Timer60min.Stop()
        Try
        ' A true condition leads to the same path build and containment check as in the other
        ' handlers.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And (TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mp3") Or TextBox1.Text.EndsWith(".mp4") Or TextBox1.Text.EndsWith(".mkv") Or TextBox1.Text.EndsWith("Titanic") _
            Or TextBox1.Text.EndsWith("Taxi 1") Or TextBox1.Text.EndsWith("Ready Player One") Or TextBox1.Text.EndsWith("Toy Story 4") Or TextBox1.Text.EndsWith("Bumblebee 2018") Or TextBox1.Text.EndsWith("Venom 2018") Or TextBox1.Text.EndsWith("Harry Potter 1") Or TextBox1.Text.EndsWith("Harry Potter 2") Or TextBox1.Text.EndsWith("Harry Potter 3") _
            Or TextBox1.Text.EndsWith("Harry Potter 4") Or TextBox1.Text.EndsWith("Harry Potter 5") Or TextBox1.Text.EndsWith("Harry Potter 6") Or TextBox1.Text.EndsWith("Harry Potter 7 part 1") Or TextBox1.Text.EndsWith("Harry Potter 7 part 2") Or TextBox1.Text.EndsWith("Alibi.com") Or TextBox1.Text.EndsWith("ça chapitre 1") Or TextBox1.Text.EndsWith(".mov") Or TextBox1.Text.EndsWith(".wmv") _
            Or TextBox1.Text.EndsWith("Charlie et la chocolaterie") Or TextBox1.Text.EndsWith("ça chapitre 2") Or TextBox1.Text.EndsWith("taxi 2") Or TextBox1.Text.EndsWith("taxi 3") Or TextBox1.Text.EndsWith("taxi 4") Or TextBox1.Text.EndsWith("taxi 5") Or TextBox1.Text.EndsWith("Apollo 11") Or TextBox1.Text.EndsWith("Men In Black International") Or TextBox1.Text.EndsWith("Chappie") _
            Or TextBox1.Text.EndsWith("Pinocchio") Or TextBox1.Text.EndsWith("1917") Or TextBox1.Text.EndsWith("La Vie Scolaire") Or TextBox1.Text.EndsWith("Robocop") Or TextBox1.Text.EndsWith("IRobot") Or TextBox1.Text.EndsWith("Sonic") Or TextBox1.Text.EndsWith("Ducobu 1") Or TextBox1.Text.EndsWith("Ducobu 2") Or TextBox1.Text.EndsWith("Ducobu 3") _
            Or TextBox1.Text.EndsWith("Le monde de némo") Or TextBox1.Text.EndsWith("Le monde de dory") Or TextBox1.Text.EndsWith("TS") Or TextBox1.Text.EndsWith("Le 15h17 pour paris") Or TextBox1.Text.EndsWith("youtube")) Then
            ' Because the name matches the other handlers, the file keeps the position from
            ' whichever timer fired last.
            Dim cheminMarque As String = marqueur + "\" + AxWindowsMediaPlayer1.currentMedia.name + ".txt"
            ' As in the other handlers, the file is only opened when EstDansDossier confirms the
            ' path lies under marqueur.
            If EstDansDossier(marqueur + "\", cheminMarque) Then
                Dim wt As New System.IO.StreamWriter(cheminMarque)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
                wt.WriteLine(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
                ' Releases the file before Finally runs, so every handler can reopen it on its
                ' next tick.
                wt.Close()
            End If
        End If
        Finally
        ' The restart happens after the write, so the next interval counts from here.
        Timer60min.Start()
        End Try
    End Sub

    Public Sub historiquedl()
    End Sub

    ''' <summary>
    ''' Returns True when chemin, once resolved to an absolute path, lies inside dossier or is
    ''' dossier itself. Both arguments go through Path.GetFullPath, which resolves ".." segments and
    ''' relative paths against the current directory before the prefix test.
    ''' </summary>
    Private Function EstDansDossier(ByVal dossier As String, ByVal chemin As String) As Boolean
        ' An empty or Nothing dossier is replaced by ".", so the current directory becomes the
        ' base.
        Dim baseComplete As String = Path.GetFullPath(If(String.IsNullOrEmpty(dossier), ".", dossier))
        ' The trailing separator makes the prefix test match whole folder names only. Without it,
        ' base "C:\m" would also accept "C:\mx\a.txt".
        If Not baseComplete.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            baseComplete += Path.DirectorySeparatorChar
        End If
        ' Resolving chemin the same way as the base makes "C:\m\..\x.txt" become "C:\x.txt" before
        ' the comparison, so the result cannot depend on spelling.
        Dim cheminComplet As String = Path.GetFullPath(chemin)
        ' The comparison ignores case, which matches how Windows treats paths. The second test
        ' accepts chemin equal to the folder itself: "C:\m" plus "\" equals the base "C:\m\".
        Return cheminComplet.StartsWith(baseComplete, StringComparison.OrdinalIgnoreCase) OrElse
            (cheminComplet + Path.DirectorySeparatorChar).Equals(baseComplete, StringComparison.OrdinalIgnoreCase)
    End Function

    '########################################################### compte co #######################################################
    Public Sub comtpedeco789()
        ' Only the first line of the file is used, as the folder name of the account on the
        ' server.
        Dim lignes() As String
        ' If compteco is empty, lignes(0) on the next line throws IndexOutOfRangeException. If the
        ' file is missing, ReadAllLines throws.
        lignes = IO.File.ReadAllLines(compteco)
        Dim request As FtpWebRequest = DirectCast(WebRequest.Create(ipserver & "/" & "Utilisateur" & "/" & lignes(0) & "/pc/"), System.Net.FtpWebRequest)
        ' The credentials apply only to this request. passftp is read from the form's state at
        ' call time.
        request.Credentials = New NetworkCredential("ftpuser", passftp)
        ' ListDirectory returns the entry names of the folder, one per line, without any details.
        request.Method = WebRequestMethods.Ftp.ListDirectory
        ' GetResponse throws a WebException if the server is unreachable or the folder does not
        ' exist. In that case no local directory is created or deleted.
        Dim response As FtpWebResponse = DirectCast(request.GetResponse(), System.Net.FtpWebResponse)
        Dim responseStream As IO.Stream = response.GetResponseStream
        Dim reader As IO.StreamReader = New IO.StreamReader(responseStream)
        ' The reader returns Nothing at the end of the listing, which ends the loop. An empty
        ' listing creates nothing.
        Dim line As String = reader.ReadLine
        While (Not line Is Nothing)
            ' Cozip and the name are joined with no separator added, so Cozip must end in one. If
            ' it does not, "C:\z" plus "pc1" gives "C:\zpc1", which EstDansDossier rejects, and
            ' nothing is created.
            If EstDansDossier(Cozip, Cozip + line) Then
                ' CreateDirectory does nothing if the folder already exists, so names that repeat
                ' in the listing are harmless.
                IO.Directory.CreateDirectory(Cozip + line)
            End If
            '--- Read next line
            line = reader.ReadLine()
        End While
        ' Closing the reader also closes the response stream it wraps.
        reader.Close()
        ' The folders created above act as a lookup table: this checks whether one of the server's
        ' names equals My.Computer.Name.
        If IO.Directory.Exists(Cozip + My.Computer.Name) Then
            ' GetDirectories returns full paths of the immediate subfolders only, so only one
            ' level is cleared.
            Dim filePathe5() As String = Directory.GetDirectories(Cozip)
            For Each file In filePathe5
                ' FileInfo is used here only to take the last segment of a folder path. Name gives
                ' "pc1" for "C:\z\pc1".
                Dim fichier = New IO.FileInfo(file)
                ' Directory.Delete without the recursive flag throws IOException on a non-empty
                ' folder. The folders created above are empty, but any other subfolder of Cozip
                ' with content stops the loop.
                Directory.Delete(Cozip + fichier.Name)
            Next
            ' Reached only when this computer's name was in the server listing, after the
            ' temporary folders are removed.
            comtpedeco987()
        Else
            ' The same cleanup runs in this branch, so Cozip holds no leftover subfolders before
            ' creatdos is called.
            Dim filePathe6() As String = Directory.GetDirectories(Cozip)
            For Each file In filePathe6
                Dim fichier = New IO.FileInfo(file)
                Directory.Delete(Cozip + fichier.Name)
            Next
            ' Reached when the listing did not contain this computer's name.
            creatdos()
        End If
    End Sub
End Class
