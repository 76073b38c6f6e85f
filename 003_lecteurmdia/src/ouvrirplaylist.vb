Imports System.IO
Public Class ouvrirplaylist
    ''' <summary>
    ''' On load, the first line of the theme file decides the colours: a value of 2 gives the dark
    ''' grey and white scheme, and any other value keeps the designer colours. The line is compared
    ''' with the number 2 through Visual Basic's implicit conversion, so an empty theme file makes
    ''' ligne(0) throw.
    ''' </summary>
    Private Sub ouvrirplaylist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ligne() As String = IO.File.ReadAllLines(théme)
        If ligne(0) = 2 Then

            Me.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White

            ComboBox1.ForeColor = Color.White



        End If

        ComboBox1.Items.Clear()
        ' Only the folder name goes into the combo box, not its full path. Later code rebuilds the
        ' path as dosplaylist & name, which works only if dosplaylist already ends with a
        ' separator.
        For Each rep As String In Directory.GetDirectories(dosplaylist)
            Dim diR As New DirectoryInfo(rep)
            ComboBox1.Items.Add(diR.Name)
        Next
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Every file in the chosen folder is counted here, whatever its extension. Playback later
    ''' takes only *.mp3 files, so a folder holding no mp3 passes this check and then plays nothing.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        ListBox1.Items.Clear()
        For Each file As String In Directory.GetFiles(dosplaylist & ComboBox1.SelectedItem)
            Dim fiL As New FileInfo(file)
            ListBox1.Items.Add(fiL.Name)
        Next

        If ListBox1.Items.Count = 0 Then
            MsgBox("aucune musique trouvez dans: " & ComboBox1.SelectedItem, MsgBoxStyle.Critical)
        Else

            Dim ligne() As String = IO.File.ReadAllLines(Variable.notification)

            ' The first line of the notification file picks the loader: 1 opens with a balloon
            ' tip, 0 opens without one. Any other value loads nothing and leaves this dialog open.
            If ligne(0) = 1 Then
                ouvrirfr()
            ElseIf ligne(0) = 0 Then
                ouvrirnfr()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills Form12's list with every mp3 in the playlist folder and starts the first one. If the
    ''' folder has no mp3, the loop never runs: Form12's list is only cleared and TextBox1
    ''' relabelled.
    ''' </summary>
    Sub ouvrirfr()
        Dim encon As StreamWriter
        Form12.ListBox1.Items.Clear()

        Form12.TextBox1.Text = "lecteur média\playlist\" & ComboBox1.SelectedItem


        ' The paths are kept on Form12 together with index, so that Form12 can step through the
        ' playlist by position. Index is reset to 0 here to match the song that starts.
        Form12.mp3s = Directory.GetFiles(Variable.dosplaylist & ComboBox1.SelectedItem, "*.mp3")

        For Each mp3 As String In Form12.mp3s

            Dim fichier = New FileInfo(mp3)
            Form12.ListBox1.Items.Add(fichier.Name)
            ' The first song alone is played, logged and announced; the others are only listed.
            If Form12.ListBox1.Items.Count > 1 Then Continue For

            Form12.index = 0
            Form12.AxWindowsMediaPlayer1.URL = Form12.mp3s(0)
            Form12.TextBox2.Text = Form12.mp3s(0)

            Form12.Text = "playlist: " & Form12.AxWindowsMediaPlayer1.currentMedia.name


            ' Each entry is stored as "name : date : time", built from Today and TimeOfDay.
            Form1.ListBox1.Items.Add(fichier.Name & " : " & Today & " : " & TimeOfDay)


            ' The history file mirrors Form1's list, rewritten after the song is added.
            encon = New StreamWriter(Variable.historique)
            For Each chose In Form1.ListBox1.Items
                encon.WriteLine(chose)
            Next
            encon.Close()


            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: " + Form12.AxWindowsMediaPlayer1.currentMedia.name
            Form1.NotifyIcon1.ShowBalloonTip(1)

            ' Swaps the play picture for the playing controls and sets the menus to the playing
            ' state: Pause, Stop, Aller and Vitesse are enabled, and Play is disabled.
            Form12.PictureBox4.Hide()

            Form12.PictureBox3.Show()
            Form12.PictureBox7.Show()
            Form12.PictureBox8.Show()

            Form12.PauseToolStripMenuItem.Enabled = True

            Form12.PlayToolStripMenuItem.Enabled = False
            Form12.AllerToolStripMenuItem.Enabled = True
            Form12.VitesseToolStripMenuItem.Enabled = True
            Form12.StopToolStripMenuItem.Enabled = True

            Form12.ListBox1.SetSelected(0, True)
            Form12.Timer1.Start()
        Next


        ' Only this variant closes the dialog; ouvrirnfr leaves it open.
        Me.Close()


    End Sub
    ''' <summary>
    ''' Same steps as ouvrirfr, but it shows no balloon tip and does not close this dialog.
    ''' </summary>
    Sub ouvrirnfr()
        Dim encon As StreamWriter
        Form12.ListBox1.Items.Clear()



        Form12.TextBox1.Text = "lecteur média\playlist\" & ComboBox1.SelectedItem


        Form12.mp3s = Directory.GetFiles(Variable.dosplaylist & ComboBox1.SelectedItem, "*.mp3")
        For Each mp3 As String In Form12.mp3s
            Dim fichier = New FileInfo(mp3)
            Form12.ListBox1.Items.Add(fichier.Name)
            ' The first song alone is played and logged; the others are only listed.
            If Form12.ListBox1.Items.Count > 1 Then Continue For


            Form12.index = 0
            Form12.AxWindowsMediaPlayer1.URL = Form12.mp3s(0)
            Form12.TextBox2.Text = Form12.mp3s(0)

            Form12.Text = "playlist: " & Form12.AxWindowsMediaPlayer1.currentMedia.name

            Form1.ListBox1.Items.Add(fichier.Name & " : " & Today & " : " & TimeOfDay)
            ' The history file mirrors Form1's list, rewritten after the song is added.
            encon = New StreamWriter(Variable.historique)
            For Each chose In Form1.ListBox1.Items
                encon.WriteLine(chose)
            Next
            encon.Close()


            Form12.PictureBox4.Hide()
            Form12.PictureBox3.Show()
            Form12.PictureBox7.Show()
            Form12.PictureBox8.Show()

            Form12.PauseToolStripMenuItem.Enabled = True
            Form12.PlayToolStripMenuItem.Enabled = False
            Form12.StopToolStripMenuItem.Enabled = True
            Form12.AllerToolStripMenuItem.Enabled = True
            Form12.VitesseToolStripMenuItem.Enabled = True

            Form12.ListBox1.SetSelected(0, True)
            Form12.Timer1.Start()
        Next

    End Sub
End Class
