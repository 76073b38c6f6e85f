' Handles files dropped onto the player window and the menu, timer and button events of the main
' form. PictureBox1 and PictureBox2 share one drop path: an audio file plays at once in
' AxWindowsMediaPlayer1 and is logged to the history file. A video file is first loaded into the
' muted AxWindowsMediaPlayer2 only to read its media name, which is used to look for a saved
' marker file. Settings come from text files read by line index, and each value is compared with a
' number through Visual Basic's implicit string-to-number conversion, so a non-numeric line throws
' InvalidCastException. Several menu items download a status text file before opening their form,
' so that a network failure gives an offline message.
Imports System.Runtime.InteropServices
Imports System.IO
Imports WMPLib
Imports WinFormAnimation
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The fourth line (index 3) of the parental-control options file chooses the dialog. "1" shows
    ''' Form24 and anything else numeric shows Form29. A missing file, or one with fewer than four
    ''' lines, throws before any dialog opens.
    ''' </summary>
    Private Sub HistoriqueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HistoriqueToolStripMenuItem.Click
        Dim sr() As String
        sr = IO.File.ReadAllLines(optioncontrleparantal)
        If sr(3) = 1 Then
            ' opt is set before ShowDialog because ShowDialog blocks until Form24 closes, so the
            ' value has to be in place before the form loads.
            Form24.opt = 2
            Form24.ShowDialog()
        Else
            Form29.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Rewrites the whole history file from ListBox1, one line per item. The StreamWriter(path)
    ''' constructor overwrites the file, so an empty list leaves an empty file rather than keeping
    ''' the older entries.
    ''' </summary>
    Private Sub ListBox1_TextChanged(sender As Object, e As EventArgs) Handles ListBox1.TextChanged
        Dim fich As New StreamWriter(historique)
        For Each el In ListBox1.Items
            fich.WriteLine(el)
        Next
        fich.Close()
    End Sub
    ''' <summary>
    ''' Only the first path of the drop is examined, so a multi-file drag is accepted or refused on
    ''' its first file alone.
    ''' </summary>
    Private Sub PictureBox1_DragEnter(sender As Object, e As DragEventArgs) Handles PictureBox1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' GetData returns Object, and the (0) index is resolved by late binding on the string
            ' array that FileDrop data holds.
            Dim f As String = e.Data.GetData(DataFormats.FileDrop)(0)
            ' The extension checks ignore case, so ".Mp4" or ".MKV" pass as well. If the data is
            ' not a file drop, the effect is left unchanged.
            If f.EndsWith(".mp3", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".mp4", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".mkv", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".avi", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".mov", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".wmv", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".ts", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".m4v", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".AVI", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".MP4", StringComparison.OrdinalIgnoreCase) Then
                e.Effect = DragDropEffects.All
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub
    ''' <summary>
    ''' The favourites menu item is enabled as soon as anything is dropped, even a file that is then
    ''' refused. Only a FileDrop payload reaches the extension branches.
    ''' </summary>
    Private Sub PictureBox1_DragDrop(sender As Object, e As DragEventArgs) Handles PictureBox1.DragDrop
        AjoutéAuFavorisToolStripMenuItem.Enabled = True
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim f As String = e.Data.GetData(DataFormats.FileDrop)(0)
            ' The mp3 branch matches a ".mp3" ending in any case.
            If f.EndsWith(".mp3", StringComparison.OrdinalIgnoreCase) Then
                ' The writer is opened before the new entry is added, and the whole list,
                ' including that entry, is written back after it.
                Dim fich As New StreamWriter(historique)
                AxWindowsMediaPlayer1.URL = f
                TextBox1.Text = AxWindowsMediaPlayer1.URL
                ' Each history entry has the form "<media name> : <date> : <time>". Visual Basic's
                ' Date-to-string conversion prints Today without a time and TimeOfDay without a
                ' date, so each part shows only one of the two.
                ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
                For Each el In ListBox1.Items
                    fich.WriteLine(el)
                Next
                fich.Close()
                ' After an audio drop, PictureBox1 and PictureBox7 are hidden and PictureBox2 and
                ' PictureBox4 are shown. Because PictureBox2 has the same drop handler, the
                ' visible area keeps accepting drops.
                PictureBox7.Hide()
                PictureBox2.Show()
                PictureBox1.Hide()
                PictureBox4.Show()
                ' The speed, AllaiA and full-screen items are disabled for audio. plaine2 reads
                ' PleinToolStripMenuItem.Enabled as its switch, so after this it turns full screen
                ' off instead of on.
                VitesseToolStripMenuItem.Enabled = False
                AllaiAToolStripMenuItem.Enabled = False
                PictureBox5.Enabled = True
                PictureBox6.Enabled = True
                PictureBox7.Enabled = True
                PleinToolStripMenuItem.Enabled = False
                PauseToolStripMenuItem.Enabled = True
                StopToolStripMenuItem.Enabled = True
                AjoutéUnMarqueurToolStripMenuItem.Enabled = True
                ' The window title becomes "<lecteurnom>: <media name>". For example, a player
                ' named "Lecteur" playing "chanson" shows "Lecteur: chanson".
                Me.Text = lecteurnom & ": " & AxWindowsMediaPlayer1.currentMedia.name
                ' noti2 shows the "vous écouter" balloon only when the first line of the
                ' notification file is "1".
                noti2()
            ElseIf f.EndsWith(".mp4", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".mkv", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".avi", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".mov", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".wmv", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".ts", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".m4v", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".AVI", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".MP4", StringComparison.OrdinalIgnoreCase) Then
                ' The dropped path is kept in OpenFileDialog2.FileName, and it stays there after
                ' this handler returns. The hidden player loads it from that property below.
                OpenFileDialog2.FileName = f
                ' The visible player is stopped and its playlist and path box cleared before the
                ' new file is examined, so the old media does not keep playing behind the marker
                ' dialog.
                AxWindowsMediaPlayer1.Ctlcontrols.stop()
                AxWindowsMediaPlayer1.currentPlaylist.clear()
                TextBox1.Clear()
                ' Muting and turning off autoStart before setting URL, then pausing, keep the
                ' second player silent. It is used only to expose currentMedia.name for the marker
                ' lookup.
                AxWindowsMediaPlayer2.settings.mute = True
                AxWindowsMediaPlayer2.settings.autoStart = False
                AxWindowsMediaPlayer2.URL = OpenFileDialog2.FileName
                AxWindowsMediaPlayer2.Ctlcontrols.pause()
                Dim nomvide As String = AxWindowsMediaPlayer2.currentMedia.name
                ' The marker path is the marqueur prefix joined directly to the media name plus
                ' ".txt". A file named "film" gives marqueur & "film.txt", so marqueur must
                ' already end with a path separator for the file to sit inside that folder.
                Dim chemin As String = marqueur & nomvide & ".txt"
                ' If a marker exists, Form94 opens modally and this handler waits for it to close.
                ' Otherwise the visible player is cleared again and ouvrir is called. In both
                ' cases the add-marker item is enabled afterwards.
                If File.Exists(chemin) Then
                    Form94.ShowDialog()
                    AjoutéUnMarqueurToolStripMenuItem.Enabled = True
                Else
                    AxWindowsMediaPlayer1.Ctlcontrols.stop()
                    AxWindowsMediaPlayer1.currentPlaylist.clear()
                    TextBox1.Clear()
                    ouvrir()
                    AjoutéUnMarqueurToolStripMenuItem.Enabled = True
                End If
            Else
                ' Unsupported files produce only a tray balloon; nothing is loaded and the current
                ' playback state is left as the handler found it. The message text is built from
                ' TextBox3.Text, not from the dropped path.
                NotifyIcon1.BalloonTipTitle = "incopatible"
                NotifyIcon1.BalloonTipText = "le fichier: " & TextBox3.Text & "est incompatible avec " & lecteurnom
                NotifyIcon1.ShowBalloonTip(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the "vous regarder" balloon through notilang when the first line of the notification
    ''' file is "1". "0" and any other number do nothing, and a non-numeric first line throws on the
    ''' comparison.
    ''' </summary>
    Sub noti()
        Dim sr As String()
        sr = IO.File.ReadAllLines(notification)
        If sr(0) = 1 Then
            notilang()
        ElseIf sr(0) = 0 Then
        End If
    End Sub
    Sub notilang()
        NotifyIcon1.BalloonTipTitle = lecteurnom
        NotifyIcon1.BalloonTipText = "vous regarder: " & AxWindowsMediaPlayer1.currentMedia.name
        NotifyIcon1.ShowBalloonTip(1)
    End Sub
    ''' <summary>
    ''' Works like noti but calls notilang2, whose text says "vous écouter" instead of "vous
    ''' regarder". The audio drop path uses this one.
    ''' </summary>
    Sub noti2()
        Dim sr As String()
        sr = IO.File.ReadAllLines(notification)
        If sr(0) = 1 Then
            notilang2()
        ElseIf sr(0) = 0 Then
        End If
    End Sub
    Sub notilang2()
        NotifyIcon1.BalloonTipTitle = lecteurnom
        NotifyIcon1.BalloonTipText = "vous écouter: " & AxWindowsMediaPlayer1.currentMedia.name
        NotifyIcon1.ShowBalloonTip(1)
    End Sub
    ''' <summary>
    ''' Unlike PictureBox1's DragEnter, this one enables the favourites item as soon as a drag
    ''' enters, before the file type is checked. A refused drag therefore still leaves that item
    ''' enabled.
    ''' </summary>
    Private Sub PictureBox2_DragEnter(sender As Object, e As DragEventArgs) Handles PictureBox2.DragEnter
        AjoutéAuFavorisToolStripMenuItem.Enabled = True
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim f As String = e.Data.GetData(DataFormats.FileDrop)(0)
            If f.EndsWith(".mp3", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".mp4", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".mkv", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".avi", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".mov", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".wmv", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".ts", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".m4v", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".AVI", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".MP4", StringComparison.OrdinalIgnoreCase) Then
                e.Effect = DragDropEffects.All
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same body as PictureBox1_DragDrop, so a drop gives the same result whichever of the two
    ''' boxes is visible. A change to one handler has to be copied into the other.
    ''' </summary>
    Private Sub PictureBox2_DragDrop(sender As Object, e As DragEventArgs) Handles PictureBox2.DragDrop
        AjoutéAuFavorisToolStripMenuItem.Enabled = True
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim f As String = e.Data.GetData(DataFormats.FileDrop)(0)
            If f.EndsWith(".mp3", StringComparison.OrdinalIgnoreCase) Then
                Dim fich As New StreamWriter(historique)
                AxWindowsMediaPlayer1.URL = f
                TextBox1.Text = AxWindowsMediaPlayer1.URL
                ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
                For Each el In ListBox1.Items
                    fich.WriteLine(el)
                Next
                fich.Close()
                PictureBox7.Hide()
                PictureBox2.Show()
                PictureBox1.Hide()
                PictureBox4.Show()
                VitesseToolStripMenuItem.Enabled = False
                AllaiAToolStripMenuItem.Enabled = False
                PictureBox5.Enabled = True
                PictureBox6.Enabled = True
                PictureBox7.Enabled = True
                PleinToolStripMenuItem.Enabled = False
                PauseToolStripMenuItem.Enabled = True
                StopToolStripMenuItem.Enabled = True
                AjoutéUnMarqueurToolStripMenuItem.Enabled = True
                Me.Text = lecteurnom & ": " & AxWindowsMediaPlayer1.currentMedia.name
                noti2()
            ElseIf f.EndsWith(".mp4", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".mkv", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".avi", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".mov", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".wmv", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".ts", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".m4v", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".AVI", StringComparison.OrdinalIgnoreCase) Or f.EndsWith(".MP4", StringComparison.OrdinalIgnoreCase) Then
                OpenFileDialog2.FileName = f
                AxWindowsMediaPlayer1.Ctlcontrols.stop()
                AxWindowsMediaPlayer1.currentPlaylist.clear()
                TextBox1.Clear()
                AxWindowsMediaPlayer2.settings.mute = True
                AxWindowsMediaPlayer2.settings.autoStart = False
                AxWindowsMediaPlayer2.URL = OpenFileDialog2.FileName
                AxWindowsMediaPlayer2.Ctlcontrols.pause()
                Dim nomvide As String = AxWindowsMediaPlayer2.currentMedia.name
                Dim chemin As String = marqueur & nomvide & ".txt"
                If File.Exists(chemin) Then
                    Form94.ShowDialog()
                    AjoutéUnMarqueurToolStripMenuItem.Enabled = True
                Else
                    AxWindowsMediaPlayer1.Ctlcontrols.stop()
                    AxWindowsMediaPlayer1.currentPlaylist.clear()
                    TextBox1.Clear()
                    ouvrir()
                    AjoutéUnMarqueurToolStripMenuItem.Enabled = True
                End If
            Else
                NotifyIcon1.BalloonTipTitle = "incopatible"
                NotifyIcon1.BalloonTipText = "le fichier: " & TextBox3.Text & "est incompatible avec " & lecteurnom
                NotifyIcon1.ShowBalloonTip(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Enabled state of PleinToolStripMenuItem acts as the full-screen flag. When it is
    ''' enabled, the player goes full screen and Timer1 to Timer3 start. Otherwise full screen is
    ''' left and the timers are not touched.
    ''' </summary>
    Sub plaine2()
        If PleinToolStripMenuItem.Enabled = True Then
            AxWindowsMediaPlayer1.fullScreen = True
            Timer1.Start()
            Timer2.Start()
            Timer3.Start()
        Else
            AxWindowsMediaPlayer1.fullScreen = False
        End If
    End Sub
    Private Sub InformationDuMédiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformationDuMédiaToolStripMenuItem.Click
        Form5.ShowDialog()
    End Sub
    ''' <summary>
    ''' The modal Form2 opens only after the status download succeeds.
    ''' </summary>
    Private Sub MisAJoursToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MisAJoursToolStripMenuItem.Click
        Try
            Dim wc As New Net.WebClient
            ' The download is only a connectivity probe and its text is ignored. A network failure
            ' shows the offline message instead of Form2, and any other error, such as an HTTP
            ' error from the server, shows its own message.
            Dim chek As String = wc.DownloadString("http://status.example/player/server%20temps.txt")
            Form2.ShowDialog()
        Catch ex As Net.WebException When ex.Status <> Net.WebExceptionStatus.ProtocolError
            MsgBox("vous n'est pas connecter a internet", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same connectivity probe and the same two-way error split as the update item, but
    ''' opens Form18.
    ''' </summary>
    Private Sub BugEtModifycationToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BugEtModifycationToolStripMenuItem1.Click
        Try
            Dim wc As New Net.WebClient
            Dim chek As String = wc.DownloadString("http://status.example/player/server%20temps.txt")
            Form18.ShowDialog()
        Catch ex As Net.WebException When ex.Status <> Net.WebExceptionStatus.ProtocolError
            MsgBox("vous n'est pas connecter a internet", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub
    Private Sub MessageAuDéveloppeurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MessageAuDéveloppeurToolStripMenuItem.Click
        Form14.ShowDialog()
    End Sub
    Private Sub AProposDuLecteurToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AProposDuLecteurToolStripMenuItem1.Click
        Form6.ShowDialog()
    End Sub
    ''' <summary>
    ''' Favourites can be added only while media is playing or paused; any other state, including
    ''' stopped or nothing loaded, shows a message instead of Form89.
    ''' </summary>
    Private Sub AjoutéAuFavorisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AjoutéAuFavorisToolStripMenuItem.Click
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Or AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            Form89.ShowDialog()
        Else
            MsgBox("vous n'avez rien l'ançer sur le lecteur", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub AfficherLesFavorisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AfficherLesFavorisToolStripMenuItem.Click
        ' Show returns at once, so disabling Me keeps the main window from taking input while
        ' favoris is open. This form stays disabled until its Enabled property is set back to
        ' True.
        favoris.Show()
        Me.Enabled = False
    End Sub
    Private Sub OpuvrirUnFichierSurLeRésauxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpuvrirUnFichierSurLeRésauxToolStripMenuItem.Click
        Dim result As DialogResult
        ' Only an OK result loads the chosen file. Cancelling leaves the current media and URL
        ' unchanged.
        result = OpenFileDialog1.ShowDialog()
        If result = DialogResult.OK Then
            AxWindowsMediaPlayer1.URL = OpenFileDialog1.FileName
        End If
    End Sub
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        ' Stopping first makes each Start of Timer5 produce a single run of this check.
        Timer5.Stop()
        Dim c As Integer = 0
        Dim nbmarqueurs As Integer = 0
        ' GetFiles counts only files directly in the marqueur folder, not in subfolders, so
        ' nbmarqueurs is the number of top-level marker files.
        nbmarqueurs = Directory.GetFiles(marqueur).Length
        Dim sr() As String
        sr = IO.File.ReadAllLines(marqueurtemp)
        ' The first line of marqueurtemp holds a threshold, and the first matching branch in the
        ' chain handles it. A balloon appears when the marker count reaches that threshold. For
        ' example, a threshold of "10" with 12 files shows "vous avez: 12 marqueur". A value not
        ' listed, such as "7", shows nothing.
        If sr(0) = 35 Then
            If nbmarqueurs >= 35 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 3 Then
            If nbmarqueurs >= 3 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 5 Then
            If nbmarqueurs >= 5 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 10 Then
            If nbmarqueurs >= 10 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 15 Then
            If nbmarqueurs >= 15 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 20 Then
            If nbmarqueurs >= 20 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 25 Then
            If nbmarqueurs >= 25 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 30 Then
            If nbmarqueurs >= 30 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 35 Then
            If nbmarqueurs >= 35 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 40 Then
            If nbmarqueurs >= 40 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 45 Then
            If nbmarqueurs >= 45 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 50 Then
            If nbmarqueurs >= 50 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 55 Then
            If nbmarqueurs >= 55 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        ElseIf sr(0) = 60 Then
            If nbmarqueurs >= 60 Then
                NotifyIcon1.BalloonTipTitle = "marqueur"
                NotifyIcon1.BalloonTipText = "vous avez: " & nbmarqueurs & " marqueur" & ControlChars.NewLine & "pensez a les supprimer"
                NotifyIcon1.ShowBalloonTip(0)
            End If
        Else

        End If
        Dim sr2() As String
        ' The first line of the startpage file is compared numerically, so "9" counts as below 14
        ' and opens Form77. A text comparison would have put "9" after "14".
        sr2 = IO.File.ReadAllLines(startpage)
        If sr2(0) < 14 Then
            Timer5.Stop()
            Form77.ShowDialog()
        Else
            Timer5.Stop()
        End If
    End Sub
    ''' <summary>
    ''' Counts down by one per tick, but the stop test reads Label2.Text, not min, so the two must
    ''' stay in step. Reaching "0" stops the timer, resets min and the label to 10800 ticks, then
    ''' shows Form78 modally. The timer is not restarted here.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        If Label2.Text = "0" Then
            Timer6.Stop()
            min = 10800
            Label2.Text = min
            Form78.ShowDialog()
        Else
            min -= 1
            Label2.Text = min
        End If
    End Sub
    Private Sub Form1_MaximumSizeChanged(sender As Object, e As EventArgs) Handles MyBase.MaximumSizeChanged
        ' With no anchor, PictureBox3 keeps its position relative to the form's size instead of
        ' staying pinned to an edge.
        PictureBox3.Anchor = AnchorStyles.None
    End Sub
    ''' <summary>
    ''' Uses the same connectivity probe and error handling as the update menu item, but opens
    ''' Form83.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Dim wc As New Net.WebClient
            Dim chek As String = wc.DownloadString("http://status.example/player/server%20temps.txt")
            Form83.ShowDialog()
        Catch ex As Net.WebException When ex.Status <> Net.WebExceptionStatus.ProtocolError
            MsgBox("vous n'est pas connecter a internet", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub
    Private Sub DiffuserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DiffuserToolStripMenuItem.Click
        diffuser.ShowDialog()
    End Sub
    Private Sub PlayToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PlayToolStripMenuItem1.Click
        ' Resumes only from the paused state; clicks while playing, stopped or empty do nothing.
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            play()
        Else
        End If
    End Sub
    Private Sub FilmStreamingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FilmStreamingToolStripMenuItem.Click
        Try
            ' If Ping returns False without throwing, the handler ends silently. A status text of
            ' "1" means the server is unavailable and offers the offline films in Form71; any
            ' other numeric text opens Form16. Non-numeric status text throws on the comparison
            ' and is caught like a network failure.
            If My.Computer.Network.Ping("www.google.com") Then
                Dim wc As New Net.WebClient
                Dim chek As String = wc.DownloadString("http://status.example/player/server%20temps.txt")
                If chek = 1 Then
                    MsgBox("le serveur de lecteur média est indisponnible !!!", MsgBoxStyle.Critical, "server")
                    Dim serverindispo As MsgBoxResult = (MsgBox("voulez-vous ouvrir les films hors connection ?", MsgBoxStyle.YesNo, "film streaming"))
                    If serverindispo = MsgBoxResult.Yes Then
                        Form71.ShowDialog()
                    Else
                        Exit Sub
                    End If
                Else
                    Form16.ShowDialog()
                End If
            End If
        Catch ex As Exception
            MsgBox("vous n'est pas connecter a internet !!!", MsgBoxStyle.Information)
            Dim paspingo As MsgBoxResult = (MsgBox("voulez-vous ouvrir le film hors connection ?", MsgBoxStyle.YesNo, "film streaming"))
            If paspingo = MsgBoxResult.Yes Then
                Form71.ShowDialog()
            Else
                Exit Sub
            End If
        End Try
    End Sub
    ''' <summary>
    ''' There is no ping here, and a single catch treats every error as being offline. When the
    ''' status text is not "1", Form25 is shown modelessly and the main form is hidden, but it stays
    ''' loaded.
    ''' </summary>
    Private Sub MusiqueStreamingToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MusiqueStreamingToolStripMenuItem1.Click
        Try
            Dim wc As New Net.WebClient
            Dim chek As String = wc.DownloadString("http://status.example/player/server%20temps.txt")
            If chek = 1 Then
                MsgBox("le serveur de lecteur média est indisponnible !!!", MsgBoxStyle.Critical, "server")
            Else
                Form25.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
        End Try
    End Sub
    ''' <summary>
    ''' Playback is stopped and the playlist and path box cleared before switching, so nothing keeps
    ''' playing in the hidden main form while the mini player is open.
    ''' </summary>
    Private Sub LançerLeMiniLecteurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LançerLeMiniLecteurToolStripMenuItem.Click
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        TextBox1.Clear()
        Form8.Show()
        Me.Hide()
    End Sub
    Private Sub LançerDictéeToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LançerDictéeToolStripMenuItem1.Click
        ' Form21 is shown before the main player is stopped, so for a moment both are active. The
        ' main form is then hidden rather than closed.
        Form21.Show()
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        TextBox1.Clear()
        Me.Hide()
    End Sub
    Private Sub LançerPlaylistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LançerPlaylistToolStripMenuItem.Click
        ' Stops the player and clears its playlist and path box before showing Form12 and hiding
        ' the main form, like the mini-player item.
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.currentPlaylist.clear()
        TextBox1.Clear()
        Form12.Show()
        Me.Hide()
    End Sub
End Class
