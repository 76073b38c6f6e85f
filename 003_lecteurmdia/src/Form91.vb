' Shows each subfolder of the Favoris1 folder as a favourite, and can play or delete the selected
' one. Each favourite folder holds a flux.txt whose first line is a media path. Selecting an item
' enables the buttons and the context menu. Playing reads the notification file to choose between
' nonotif and lang (which calls fr). Both load the path into Form8's player, add a timestamped
' entry to Form1's history list, rewrite the historique file and close this form. Deleting removes
' flux.txt and then its folder, and rebuilds the list from disk.
Imports AxWMPLib

Public Class Form91
    Private Sub Form91_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Only the first line of the théme file matters here. A value of 2 switches to dark grey
        ' with white text, and anything else keeps the designer colours. An empty file has no
        ' element 0, so indexing it throws.
        Dim LINN1() As String = IO.File.ReadAllLines(théme)

        If LINN1(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = color.white
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = color.white
            Button3.BackColor = Color.FromArgb(64, 64, 64)
            Button3.ForeColor = color.white
            Button4.BackColor = Color.FromArgb(64, 64, 64)
            Button4.ForeColor = color.white
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.ForeColor = color.white
        Else

        End If

        ' FileInfo.Name returns the last segment of each folder path, so the list shows bare
        ' folder names. Those names are later joined back onto Favoris1 to rebuild the paths.
        For Each nom As String In System.IO.Directory.GetDirectories(Favoris1)
            Dim di As New IO.FileInfo(nom)
            ListBox1.Items.Add(di.Name)
        Next
        ' Play and delete stay disabled until SelectedValueChanged fires for a selection.
        Button1.Enabled = False
        Button2.Enabled = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Button1 is only enabled after SelectedValueChanged, which also assigns
        ' ContextMenuStrip1, so the menu reference exists by the time this runs.
        ListBox1.ContextMenuStrip.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        Button4.Enabled = False
        ' The first line of the notification file picks the playback path: 0 plays silently
        ' through nonotif, and 1 plays with a tray balloon through lang. Any other value does
        ' nothing, and the buttons stay disabled until a new selection re-enables them.
        Dim lin1() As String = IO.File.ReadAllLines(notification)
        If lin1(0) = 0 Then
            nonotif()

        ElseIf lin1(0) = 1 Then
            lang()

        End If

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ListBox1.ContextMenuStrip.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        ' An empty list shows a warning and deletes nothing.
        If ListBox1.Items.Count = 0 Then
            MsgBox("aucun Favoris a êtê trouvez", MsgBoxStyle.Exclamation)
        Else
            Dim list As Object
            list = ListBox1.SelectedItem
            ' flux.txt is deleted before its folder because Directory.Delete without the
            ' recursive flag throws on a non-empty folder. Any other file left in the favourite's
            ' folder therefore makes this call fail.
            IO.File.Delete(Favoris1 & list & "\flux.txt")
            IO.Directory.Delete(Favoris1 & list)
            MsgBox("le Favoris: " & ListBox1.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)
            ' The list is rebuilt from the folders that remain on disk, so it matches the file
            ' system after the deletion.
            ListBox1.Items.Clear()
            For Each nom As String In System.IO.Directory.GetDirectories(Favoris1)
                Dim di As New IO.FileInfo(nom)
                ListBox1.Items.Add(di.Name)
            Next

        End If
    End Sub

    ''' <summary>
    ''' This does the same deletion as Button2, but it leaves the buttons and the context menu in
    ''' their current state.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If ListBox1.Items.Count = 0 Then
            MsgBox("aucun Favoris a êtê trouvez", MsgBoxStyle.Exclamation)
        Else

            Dim list As Object
            list = ListBox1.SelectedItem

            IO.File.Delete(Favoris1 & list & "\flux.txt")
            IO.Directory.Delete(Favoris1 & list)


            MsgBox("le Favoris: " & ListBox1.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)
            ListBox1.Items.Clear()
            For Each nom As String In System.IO.Directory.GetDirectories(Favoris1)
                Dim di As New IO.FileInfo(nom)
                ListBox1.Items.Add(di.Name)
            Next

        End If
    End Sub

    ''' <summary>
    ''' The context menu's play entry uses the same notification dispatch as Button1, but it does
    ''' not disable the buttons.
    ''' </summary>
    Private Sub LireToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LireToolStripMenuItem.Click
        ListBox1.ContextMenuStrip.Enabled = False
        Dim lin As String() = IO.File.ReadAllLines(notification)
        If lin(0) = 0 Then
            nonotif()
        ElseIf lin(0) = 1 Then
            lang()
        End If
    End Sub


    ''' <summary>
    ''' The context menu's delete entry follows the same steps as Button2, without disabling the
    ''' buttons.
    ''' </summary>
    Private Sub SupprimerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerToolStripMenuItem.Click
        ListBox1.ContextMenuStrip.Enabled = False
        If ListBox1.Items.Count = 0 Then
            MsgBox("aucun Favoris a êtê trouvez", MsgBoxStyle.Exclamation)
        Else
            Dim list As Object
            list = ListBox1.SelectedItem
            IO.File.Delete(Favoris1 & list & "\flux.txt")
            IO.Directory.Delete(Favoris1 & list)
            MsgBox("le Favoris: " & ListBox1.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)
            ListBox1.Items.Clear()
            For Each nom As String In System.IO.Directory.GetDirectories(Favoris1)
                Dim di As New IO.FileInfo(nom)
                ListBox1.Items.Add(di.Name)
            Next
        End If

    End Sub




    Private Sub ToutSupprimerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToutSupprimerToolStripMenuItem.Click

        Dim flux As New IO.StreamWriter(Favoris1)
        ListBox1.Items.Clear()
        For Each element In ListBox1.Items
            flux.WriteLine(element)
        Next
        flux.Close()


    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Plays the selected favourite without a balloon tip. Only the first line of its flux.txt is
    ''' read as the media path. That path is copied into TextBox1 and must exist and end in ".mp3".
    ''' EndsWith is case-sensitive here, so a path ending in ".MP3" is refused.
    ''' </summary>
    Sub nonotif()
        Dim list As Object
        Dim list1 As Object
        list = ListBox1.SelectedItem
        list1 = Favoris1 & list & "\flux.txt"
        Dim lin() As String = System.IO.File.ReadAllLines(list1)
        TextBox1.Text = lin(0)
        If System.IO.File.Exists(TextBox1.Text) Then
            If TextBox1.Text.EndsWith(".mp3") Then
                Form8.AxWindowsMediaPlayer1.URL = lin(0)
                ' This StreamWriter overwrites rather than appends. Every item in Form1.ListBox1
                ' is written back, so the historique file always mirrors that list in full.
                Dim flux As New IO.StreamWriter(historique)
                Form8.TextBox1.Text = Form8.AxWindowsMediaPlayer1.URL

                ' Each history entry has the form "media name : date : time", built from
                ' currentMedia after URL was set.
                Form1.ListBox1.Items.Add(Form8.AxWindowsMediaPlayer1.currentMedia.name + " : " + Today + " : " + TimeOfDay)
                For Each element In Form1.ListBox1.Items
                    flux.WriteLine(element)
                Next
                flux.Close()
                ' Unlike fr, this path hides PictureBox5 and disables the speed and go-to menus.
                Form8.PictureBox5.Hide()
                Form8.PictureBox2.Show()
                Form8.PictureBox3.Hide()
                Form8.PictureBox4.Show()
                Form8.VitesseToolStripMenuItem.Enabled = False
                Form8.AllerToolStripMenuItem.Enabled = False
                Form8.PauseToolStripMenuItem.Enabled = True
                Form8.StopToolStripMenuItem.Enabled = True
                Form8.Text = "lecteur média: " + Form8.AxWindowsMediaPlayer1.currentMedia.name


            Else
                MsgBox("vous ne pouvez que ouvrir des Favoris musiqueaux", MsgBoxStyle.Information)
                Exit Sub
            End If
        Else
            MsgBox("le Favoris selectionné: " & ListBox1.SelectedItem & " a été déplcer ou supprimer", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The form closes only when playback started. Both error branches exit early and keep it
        ' open so the user can pick another favourite.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Always forwards to fr, so a notification value of 1 gets French balloon text.
    ''' </summary>
    Sub lang()
        fr()

    End Sub

    ''' <summary>
    ''' Follows the same steps as nonotif, and also enables the add-to-favourites menu and the speed
    ''' and go-to menus. It then shows a balloon on Form1.NotifyIcon1 naming the media, with a
    ''' timeout argument of 1.
    ''' </summary>
    Sub fr()
        Dim list As Object
        Dim list1 As Object
        list = ListBox1.SelectedItem
        list1 = Favoris1 & list & "\flux.txt"
        Dim lin() As String = System.IO.File.ReadAllLines(list1)
        TextBox1.Text = lin(0)
        If System.IO.File.Exists(TextBox1.Text) Then
            If TextBox1.Text.EndsWith(".mp3") Then
                Form8.AxWindowsMediaPlayer1.URL = lin(0)
                Form8.AjoutterAuFavorisToolStripMenuItem.Enabled = True
                Dim flux As New IO.StreamWriter(historique)
                Form8.TextBox1.Text = Form8.AxWindowsMediaPlayer1.URL

                Form1.ListBox1.Items.Add(Form8.AxWindowsMediaPlayer1.currentMedia.name + " : " + Today + " : " + TimeOfDay)
                For Each element In Form1.ListBox1.Items
                    flux.WriteLine(element)
                Next
                flux.Close()
                Form8.PictureBox2.Show()
                Form8.PictureBox3.Hide()
                Form8.PictureBox4.Show()
                Form8.VitesseToolStripMenuItem.Enabled = True
                Form8.AllerToolStripMenuItem.Enabled = True
                Form8.PauseToolStripMenuItem.Enabled = True
                Form8.StopToolStripMenuItem.Enabled = True
                Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
                Form1.NotifyIcon1.BalloonTipText = "vous écouter: " + Form8.AxWindowsMediaPlayer1.currentMedia.name
                Form1.NotifyIcon1.ShowBalloonTip(1)

                Form8.Text = "lecteur média: " + Form8.AxWindowsMediaPlayer1.currentMedia.name


            Else
                MsgBox("vous ne pouvez que ouvrir des Favoris musiqueaux", MsgBoxStyle.Information)
                Exit Sub
            End If
        Else
            MsgBox("le Favoris selectionné: " & ListBox1.SelectedItem & " a été déplcer ou supprimer", MsgBoxStyle.Information)
            Exit Sub
        End If
        Me.Close()

    End Sub
    ''' <summary>
    ''' Follows the same steps as fr, except that it disables the add-to-favourites menu and uses
    ''' English balloon and missing-file text.
    ''' </summary>
    Sub en()
        Dim list As Object
        Dim list1 As Object
        list = ListBox1.SelectedItem
        list1 = Favoris1 & list & "\flux.txt"
        Dim lin() As String = System.IO.File.ReadAllLines(list1)
        TextBox1.Text = lin(0)
        If System.IO.File.Exists(TextBox1.Text) Then
            If TextBox1.Text.EndsWith(".mp3") Then
                Form8.AxWindowsMediaPlayer1.URL = lin(0)
                Form8.AjoutterAuFavorisToolStripMenuItem.Enabled = False
                Dim flux As New IO.StreamWriter(historique)
                Form8.TextBox1.Text = Form8.AxWindowsMediaPlayer1.URL

                Form1.ListBox1.Items.Add(Form8.AxWindowsMediaPlayer1.currentMedia.name + " : " + Today + " : " + TimeOfDay)
                For Each element In Form1.ListBox1.Items
                    flux.WriteLine(element)
                Next
                flux.Close()
                Form8.PictureBox2.Show()
                Form8.PictureBox3.Hide()
                Form8.PictureBox4.Show()
                Form8.VitesseToolStripMenuItem.Enabled = True
                Form8.AllerToolStripMenuItem.Enabled = True
                Form8.PauseToolStripMenuItem.Enabled = True
                Form8.StopToolStripMenuItem.Enabled = True
                Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
                Form1.NotifyIcon1.BalloonTipText = "listen to you: " + Form8.AxWindowsMediaPlayer1.currentMedia.name
                Form1.NotifyIcon1.ShowBalloonTip(1)

                Form8.Text = "lecteur média: " + Form8.AxWindowsMediaPlayer1.currentMedia.name


            Else
                MsgBox("vous ne pouvez que ouvrir des Favoris musiqueaux", MsgBoxStyle.Information)
                Exit Sub
            End If
        Else
            MsgBox("the selected Favorites: " & ListBox1.SelectedItem & " has been moved or deleted", MsgBoxStyle.Information)
            Exit Sub
        End If
        Me.Close()

    End Sub

    Private Sub ListBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedValueChanged
        ' This is where ListBox1 first gets its context menu, so later handlers can toggle
        ' ContextMenuStrip.Enabled. Button3 is not touched and stays enabled.
        ListBox1.ContextMenuStrip = ContextMenuStrip1
        ListBox1.ContextMenuStrip.Enabled = True
        Button1.Enabled = True
        Button2.Enabled = True
        Button4.Enabled = True
    End Sub

    Private Sub Form91_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Clearing on close is harmless because Load refills the list from disk each time the form
        ' opens.
        ListBox1.Items.Clear()
    End Sub

End Class
