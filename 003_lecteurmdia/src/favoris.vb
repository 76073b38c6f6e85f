' Shows the saved favorites as a list and lets the user play or delete them, handing playback over
' to Form1. Each favorite is a subdirectory of Favoris1 whose flux.txt holds a media path on its
' first line. Buttons and the context menu stay disabled until a list item is selected. Playing
' reads the notification setting file and goes through nonotif (no balloon) or lang and fr
' (balloon). On a playable path, the chosen routine sets Form1's player URL and controls, rewrites
' the Historique file from Form1's history list, and closes this form.
Imports System.IO

Public Class favoris
    Private Sub favoris_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first line of the théme file is compared to integers through VB conversion, so it
        ' must be numeric text. Only 2 restyles the form and its menu in dark grey with white
        ' text; 0, 1, 3 and any other number leave the designer colors.
        Dim lignes As String() = System.IO.File.ReadAllLines(théme)
        Select Case lignes(0)
            Case 0
            Case 1
            Case 2
                Me.BackColor = Color.FromArgb(64, 64, 64)
                Me.Button1.BackColor = Color.FromArgb(64, 64, 64)
                Me.Button1.ForeColor = Color.White
                Me.Button2.BackColor = Color.FromArgb(64, 64, 64)
                Me.Button2.ForeColor = Color.White
                Me.Button3.BackColor = Color.FromArgb(64, 64, 64)
                Me.Button3.ForeColor = Color.White
                Me.Button4.BackColor = Color.FromArgb(64, 64, 64)
                Me.Button4.ForeColor = Color.White
                Me.ListBox1.BackColor = Color.FromArgb(64, 64, 64)
                Me.ListBox1.ForeColor = Color.White
                Me.ContextMenuStrip1.BackColor = Color.FromArgb(64, 64, 64)
                Me.LireToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
                Me.LireToolStripMenuItem.ForeColor = Color.White
                Me.SupprimerToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
                Me.SupprimerToolStripMenuItem.ForeColor = Color.White
                Me.ToutSupprimerToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
                Me.ToutSupprimerToolStripMenuItem.ForeColor = Color.White
            Case 3
        End Select
        ' TextBox1 is never shown; the play routines use it to hold the path read from flux.txt.
        Me.TextBox1.Hide()
        ' GetDirectories returns full paths, and FileInfo.Name keeps only the last segment. A
        ' folder "C:\fav\clip1" therefore lists as "clip1", which the other handlers append back
        ' to Favoris1.
        For Each folder As String In Directory.GetDirectories(Favoris1)
            Dim di As New IO.FileInfo(folder)
            ListBox1.Items.Add(di.Name)
        Next
        ' Play and delete stay off until ListBox1_SelectedValueChanged fires, so both buttons
        ' always act on a selected item.
        Me.Button1.Enabled = False
        Me.Button2.Enabled = False
    End Sub

    Private Sub favoris_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        ' Clearing here keeps a reused instance from listing each folder twice when Load adds them
        ' again.
        Me.ListBox1.Items.Clear()
        ' Form1 is re-enabled on close, so whatever opens this form can disable Form1 while it is
        ' shown.
        Form1.Enabled = True
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' ListBox1.ContextMenuStrip is only assigned in the selection handler, which also enables
        ' this button, so it is set by the time this runs.
        Me.ListBox1.ContextMenuStrip.Enabled = False
        Me.Button1.Enabled = False
        Me.Button2.Enabled = False
        Me.Button4.Enabled = False
        Dim lignes As String() = System.IO.File.ReadAllLines(notification)
        Select Case lignes(0)
            Case 0
                nonotif()
            Case 1
                lang()
        End Select
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The buttons are disabled before deleting and are re-enabled only by a new selection,
        ' because the list is rebuilt and the old selection is gone.
        Me.ListBox1.ContextMenuStrip.Enabled = False
        Me.Button1.Enabled = False
        Me.Button2.Enabled = False
        If ListBox1.Items.Count = 0 Then
            MsgBox("aucun Favoris a êtê trouvez", MsgBoxStyle.Exclamation)
        Else
            Dim favoris = ListBox1.SelectedItem
            ' Favoris1 is concatenated without a separator, so it must end with a backslash. With
            ' Favoris1 = "C:\fav\" and item "clip1", source becomes "C:\fav\clip1\flux.txt".
            Dim source As String = (Favoris1 & favoris & "\flux.txt")
            Dim pass As String = (Favoris1 & favoris)
            ' Directory.Delete without the recursive flag throws on a non-empty folder. flux.txt
            ' is therefore removed first, and any other file left in the folder makes the next
            ' line fail.
            File.Delete(source)
            IO.Directory.Delete(pass)
            ' SelectedItem is still read here because the list is cleared only on the next line.
            MsgBox("le Favoris: " & ListBox1.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)
            ' The list is rebuilt from disk rather than removing one item, so it always matches
            ' the remaining folders.
            ListBox1.Items.Clear()
            For Each folder As String In Directory.GetDirectories(Favoris1)
                Dim di As New IO.FileInfo(folder)
                ListBox1.Items.Add(di.Name)
            Next
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Same deletion as Button2, but no controls are disabled and nothing checks for a
        ' selection. Items.Count only guards against an empty list.
        If ListBox1.Items.Count = 0 Then
            MsgBox("aucun Favoris a êtê trouvez", MsgBoxStyle.Exclamation)
        Else
            Dim favoris = ListBox1.SelectedItem
            Dim source As String = (Favoris1 & favoris & "\flux.txt")
            Dim pass As String = (Favoris1 & favoris)
            File.Delete(source)
            IO.Directory.Delete(pass)
            MsgBox("le Favoris: " & ListBox1.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)
            ListBox1.Items.Clear()
            For Each folder As String In Directory.GetDirectories(Favoris1)
                Dim di As New IO.FileInfo(folder)
                ListBox1.Items.Add(di.Name)
            Next
        End If
    End Sub

    Private Sub LireToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LireToolStripMenuItem.Click
        ' The menu is disabled before playing; the selection handler re-enables it.
        Me.ListBox1.ContextMenuStrip.Enabled = False
        Dim lignes As String() = System.IO.File.ReadAllLines(notification)
        Select Case lignes(0)
            Case 0
                nonotif()
            Case 1
                lang()
        End Select
    End Sub

    Private Sub SupprimerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerToolStripMenuItem.Click
        ' Same deletion path as Button2, reached from the list's context menu.
        Me.ListBox1.ContextMenuStrip.Enabled = False
        If ListBox1.Items.Count = 0 Then
            MsgBox("aucun Favoris a êtê trouvez", MsgBoxStyle.Exclamation)
        Else
            Dim favoris = ListBox1.SelectedItem
            Dim source As String = (Favoris1 & favoris & "\flux.txt")
            Dim pass As String = (Favoris1 & favoris)
            File.Delete(source)
            IO.Directory.Delete(pass)
            MsgBox("le Favoris: " & ListBox1.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)
            ListBox1.Items.Clear()
            For Each folder As String In Directory.GetDirectories(Favoris1)
                Dim di As New IO.FileInfo(folder)
                ListBox1.Items.Add(di.Name)
            Next
        End If
    End Sub

    Private Sub ToutSupprimerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToutSupprimerToolStripMenuItem.Click
        ' The list is cleared before the loop, so no lines are written; the writer is opened on
        ' the Favoris1 path and then closed.
        Dim writer As New StreamWriter(Favoris1)
        ListBox1.Items.Clear()
        For Each items In ListBox1.Items
            writer.WriteLine(items)
        Next
        writer.Close()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Closing raises favoris_Closed, which clears the list and re-enables Form1.
        Close()
    End Sub

    ''' <summary>
    ''' Plays the selected favorite without a balloon. Missing file: message and return, form stays
    ''' open. Video extension: play and close. Any other existing file falls through to the mp3
    ''' check, and the form closes whether or not it matched.
    ''' </summary>
    Sub nonotif()
        Dim favori = ListBox1.SelectedItem
        Dim textlue As String = (Favoris1 & favori & "\flux.txt")
        ' sesh(0) requires flux.txt to have at least one line; an empty file throws at the next
        ' line.
        Dim sesh As String() = File.ReadAllLines(textlue)
        TextBox1.Text = sesh(0)
        If System.IO.File.Exists(TextBox1.Text) Then
            ' EndsWith is case-sensitive, so "film.MP4" misses this branch and also misses the mp3
            ' check, closing the form without playing.
            If Me.TextBox1.Text.EndsWith(".mp4") Or Me.TextBox1.Text.EndsWith(".avi") Or Me.TextBox1.Text.EndsWith(".mkv") Or Me.TextBox1.Text.EndsWith(".mov") Or Me.TextBox1.Text.EndsWith(".wmv") Then

                Form1.AxWindowsMediaPlayer1.URL = sesh(0)
                Form1.AjoutéAuFavorisToolStripMenuItem.Enabled = True
                ' StreamWriter(path) overwrites the file, and the loop below writes every entry in
                ' Form1.ListBox1. The history file is rewritten in full each time: two old entries
                ' plus the new one give three lines.
                Dim writer As New StreamWriter(Historique)
                Form1.ComboBox1.Text = " "
                Form1.TextBox1.Text = Form1.AxWindowsMediaPlayer1.URL
                Form1.PictureBox2.Hide()
                Form1.PictureBox7.Hide()
                Form1.PictureBox1.Hide()
                Form1.PictureBox4.Show()
                Form1.VitesseToolStripMenuItem.Enabled = True
                Form1.AllaiAToolStripMenuItem.Enabled = True
                Form1.PictureBox5.Enabled = True
                Form1.PictureBox6.Enabled = True
                Form1.PictureBox7.Enabled = True
                Form1.PauseToolStripMenuItem.Enabled = True
                Form1.StopToolStripMenuItem.Enabled = True
                Form1.PleinToolStripMenuItem.Enabled = True
                ' currentMedia is read right after assigning URL, so the title and the history
                ' entry use the media the player reports at that moment.
                Form1.Text = "lecteur média: " & "" & Form1.AxWindowsMediaPlayer1.currentMedia.name
                ' Each history entry is "name : date : time", built from Today and TimeOfDay in
                ' the current culture's format.
                Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
                For Each items In Form1.ListBox1.Items
                    writer.WriteLine(items)
                Next
                writer.Close()
                ' Exit Sub follows so the mp3 check below is skipped for videos.
                Me.Close()
                Exit Sub
            End If
        Else
            ' Reached when the stored path no longer exists; the favorite folder is kept and the
            ' form stays open.
            MsgBox("le Favoris selectionné: " & ListBox1.SelectedItem & " a été déplcer ou supprimer", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Audio playback: the history is written before the controls are updated, the reverse of
        ' the video branch, with the same file contents.
        If Me.TextBox1.Text.EndsWith(".mp3") Then
            Form1.AxWindowsMediaPlayer1.URL = sesh(0)
            Form1.AjoutéAuFavorisToolStripMenuItem.Enabled = True
            Dim writer As New StreamWriter(Historique)
            Form1.TextBox1.Text = Form1.AxWindowsMediaPlayer1.URL
            Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
            For Each items In Form1.ListBox1.Items
                writer.WriteLine(items)
            Next
            writer.Close()
            Form1.PictureBox7.Hide()
            Form1.PictureBox2.Show()
            Form1.PictureBox1.Hide()
            Form1.PictureBox4.Show()
            ' Speed, seek and fullscreen menus are disabled for audio and enabled in the video
            ' branch, and PictureBox2 is shown only here.
            Form1.VitesseToolStripMenuItem.Enabled = False
            Form1.AllaiAToolStripMenuItem.Enabled = False
            Form1.PictureBox5.Enabled = True
            Form1.PictureBox6.Enabled = True
            Form1.PictureBox7.Enabled = True
            Form1.PleinToolStripMenuItem.Enabled = False
            Form1.PauseToolStripMenuItem.Enabled = True
            Form1.StopToolStripMenuItem.Enabled = True
            Form1.Text = "lecteur média: " & "" & Form1.AxWindowsMediaPlayer1.currentMedia.name
        End If
        ' A path that exists but is neither a listed video format nor .mp3 also reaches this
        ' point, closing the form without changing playback.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reached when the notification setting is 1; always forwards to fr.
    ''' </summary>
    Sub lang()
        fr()
    End Sub

    ''' <summary>
    ''' Same flow and results as nonotif, with a French balloon tip on Form1's NotifyIcon1 after
    ''' playback starts.
    ''' </summary>
    Sub fr()
        Dim favori = ListBox1.SelectedItem
        Dim textlue As String = (Favoris1 & favori & "\flux.txt")
        Dim sesh As String() = File.ReadAllLines(textlue)
        TextBox1.Text = sesh(0)
        If System.IO.File.Exists(TextBox1.Text) Then
            If Me.TextBox1.Text.EndsWith(".mp4") Or Me.TextBox1.Text.EndsWith(".avi") Or Me.TextBox1.Text.EndsWith(".mkv") Or Me.TextBox1.Text.EndsWith(".mov") Or Me.TextBox1.Text.EndsWith(".wmv") Then

                Form1.AxWindowsMediaPlayer1.URL = sesh(0)
                Form1.AjoutéAuFavorisToolStripMenuItem.Enabled = True
                Dim writer As New StreamWriter(Historique)
                Form1.ComboBox1.Text = " "
                Form1.TextBox1.Text = Form1.AxWindowsMediaPlayer1.URL
                Form1.PictureBox2.Hide()
                Form1.PictureBox7.Hide()
                Form1.PictureBox1.Hide()
                Form1.PictureBox4.Show()
                Form1.VitesseToolStripMenuItem.Enabled = True
                Form1.AllaiAToolStripMenuItem.Enabled = True
                Form1.PictureBox5.Enabled = True
                Form1.PictureBox6.Enabled = True
                Form1.PictureBox7.Enabled = True
                Form1.PauseToolStripMenuItem.Enabled = True
                Form1.StopToolStripMenuItem.Enabled = True
                Form1.PleinToolStripMenuItem.Enabled = True
                ' The balloon text is taken from currentMedia after the URL is set, like the
                ' window title.
                Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
                Form1.NotifyIcon1.BalloonTipText = "vous regarder: " & "" & Form1.AxWindowsMediaPlayer1.currentMedia.name
                Form1.Text = "lecteur média: " & "" & Form1.AxWindowsMediaPlayer1.currentMedia.name
                Form1.NotifyIcon1.ShowBalloonTip(1)
                Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
                For Each items In Form1.ListBox1.Items
                    writer.WriteLine(items)
                Next
                writer.Close()
                Me.Close()
                Exit Sub
            End If
        Else
            MsgBox("le Favoris selectionné: " & ListBox1.SelectedItem & " a été déplcer ou supprimer", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Me.TextBox1.Text.EndsWith(".mp3") Then
            Form1.AxWindowsMediaPlayer1.URL = sesh(0)
            Form1.AjoutéAuFavorisToolStripMenuItem.Enabled = True
            Dim writer As New StreamWriter(Historique)
            Form1.TextBox1.Text = Form1.AxWindowsMediaPlayer1.URL
            Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
            For Each items In Form1.ListBox1.Items
                writer.WriteLine(items)
            Next
            writer.Close()
            Form1.PictureBox7.Hide()
            Form1.PictureBox2.Show()
            Form1.PictureBox1.Hide()
            Form1.PictureBox4.Show()
            Form1.VitesseToolStripMenuItem.Enabled = False
            Form1.AllaiAToolStripMenuItem.Enabled = False
            Form1.PictureBox5.Enabled = True
            Form1.PictureBox6.Enabled = True
            Form1.PictureBox7.Enabled = True
            Form1.PleinToolStripMenuItem.Enabled = False
            Form1.PauseToolStripMenuItem.Enabled = True
            Form1.StopToolStripMenuItem.Enabled = True
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: " & "" & Form1.AxWindowsMediaPlayer1.currentMedia.name
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Form1.Text = "lecteur média: " & "" & Form1.AxWindowsMediaPlayer1.currentMedia.name
        End If
        Me.Close()

    End Sub
    ''' <summary>
    ''' English variant of fr: the same path checks, playback and history rewrite, with English
    ''' balloon texts and missing-file message.
    ''' </summary>
    Public Sub en()
        Dim favori = ListBox1.SelectedItem
        Dim textlue As String = (Favoris1 & favori & "\flux.txt")
        Dim sesh As String() = File.ReadAllLines(textlue)
        TextBox1.Text = sesh(0)
        If System.IO.File.Exists(TextBox1.Text) Then
            If Me.TextBox1.Text.EndsWith(".mp4") Or Me.TextBox1.Text.EndsWith(".avi") Or Me.TextBox1.Text.EndsWith(".mkv") Or Me.TextBox1.Text.EndsWith(".mov") Or Me.TextBox1.Text.EndsWith(".wmv") Then

                Form1.AxWindowsMediaPlayer1.URL = sesh(0)
                Form1.AjoutéAuFavorisToolStripMenuItem.Enabled = True
                Dim writer As New StreamWriter(Historique)
                Form1.ComboBox1.Text = " "
                Form1.TextBox1.Text = Form1.AxWindowsMediaPlayer1.URL
                Form1.PictureBox2.Hide()
                Form1.PictureBox7.Hide()
                Form1.PictureBox1.Hide()
                Form1.PictureBox4.Show()
                Form1.VitesseToolStripMenuItem.Enabled = True
                Form1.AllaiAToolStripMenuItem.Enabled = True
                Form1.PictureBox5.Enabled = True
                Form1.PictureBox6.Enabled = True
                Form1.PictureBox7.Enabled = True
                Form1.PauseToolStripMenuItem.Enabled = True
                Form1.StopToolStripMenuItem.Enabled = True
                Form1.PleinToolStripMenuItem.Enabled = True
                Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
                ' The balloon is shown before the history entry is added, matching fr's video
                ' branch.
                Form1.NotifyIcon1.BalloonTipText = "watching you: " & "" & Form1.AxWindowsMediaPlayer1.currentMedia.name
                Form1.NotifyIcon1.ShowBalloonTip(1)
                Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
                For Each items In Form1.ListBox1.Items
                    writer.WriteLine(items)
                Next
                writer.Close()
                Me.Close()
                Exit Sub
            End If
        Else
            MsgBox("the selected Favorites: " & ListBox1.SelectedItem & " has been moved or deleted", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Me.TextBox1.Text.EndsWith(".mp3") Then
            Form1.AxWindowsMediaPlayer1.URL = sesh(0)
            Form1.AjoutéAuFavorisToolStripMenuItem.Enabled = True
            Dim writer As New StreamWriter(Historique)
            Form1.TextBox1.Text = Form1.AxWindowsMediaPlayer1.URL
            Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
            For Each items In Form1.ListBox1.Items
                writer.WriteLine(items)
            Next
            writer.Close()
            Form1.PictureBox7.Hide()
            Form1.PictureBox2.Show()
            Form1.PictureBox1.Hide()
            Form1.PictureBox4.Show()
            Form1.VitesseToolStripMenuItem.Enabled = False
            Form1.AllaiAToolStripMenuItem.Enabled = False
            Form1.PictureBox5.Enabled = True
            Form1.PictureBox6.Enabled = True
            Form1.PictureBox7.Enabled = True
            Form1.PleinToolStripMenuItem.Enabled = False
            Form1.PauseToolStripMenuItem.Enabled = True
            Form1.StopToolStripMenuItem.Enabled = True
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: " & "" & Form1.AxWindowsMediaPlayer1.currentMedia.name
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Form1.Text = "lecteur média: " & "" & Form1.AxWindowsMediaPlayer1.currentMedia.name
        End If
        Me.Close()

    End Sub
    Private Sub ListBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedValueChanged
        ' The context menu is attached only here, on the first selection; before that ListBox1 has
        ' none and right-click shows nothing.
        Me.ListBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListBox1.ContextMenuStrip.Enabled = True
        Me.Button1.Enabled = True
        Me.Button2.Enabled = True
        Me.Button4.Enabled = True
    End Sub
End Class
