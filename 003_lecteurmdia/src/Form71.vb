' Lists film names read from a file and, when one is picked, plays it in Form1's media player. It
' records the viewing in Form1's history list and rewrites the whole history file from that list.
' A notification setting file decides whether the variant that shows a tray balloon tip runs (fr,
' reached through lang) or the one without it (nonotif). A theme file read on load sets dark or
' default colours.
Imports System.IO

Public Class Form71

    Private Sub Form71_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim theme = File.ReadAllLines(variable.théme)
        ' Only a first theme line equal to 2 gives the dark grey look; any other value keeps the
        ' designer colours.
        If theme(0) = 2 Then
            BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        Else
        End If
        Dim reader As New StreamReader(variable.filmhc)
        ' Each line of the filmhc file becomes one list entry, in file order, until Peek reports
        ' the end of the stream.
        Do While reader.Peek >= 0
            ListBox1.Items.Add(reader.ReadLine())
        Loop
        reader.Close()
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' This runs before the selection check, so it takes effect even when no film is chosen.
        Form1.AjoutéAuFavorisToolStripMenuItem.Enabled = False
        Dim noti = File.ReadAllLines(variable.notification)
        ' A value of 1 shows a balloon tip and 0 does not; any other value does nothing beyond the
        ' menu change above.
        If noti(0) = 1 Then
            lang()
        ElseIf noti(0) = 0 Then
            nonotif()
        End If
    End Sub
    Private Sub Form71_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        ListBox1.Items.Clear()
    End Sub
    Sub nonotif()
        ' With nothing selected, SelectedItem is Nothing, which VB treats as equal to "", so the
        ' message is shown.
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectionez un film", MsgBoxStyle.Exclamation)
        Else
            ' Opening without append empties the history file; the loop below writes back every
            ' entry of Form1.ListBox1, so the file ends up matching that list.
            Dim writer As New StreamWriter(variable.historique)
            ' The film folder and file share the item's name, for example "Alien" under
            ' variable.film gives variable.film/Alien/Alien.mkv.
            Form1.AxWindowsMediaPlayer1.URL = variable.film & "/" & ListBox1.SelectedItem & "/" & ListBox1.SelectedItem & ".mkv"
            Form1.PictureBox1.Hide()
            Form1.Text = variable.lecteurnom & Form1.AxWindowsMediaPlayer1.currentMedia.name
            Form1.TextBox1.Text = Form1.AxWindowsMediaPlayer1.currentMedia.name & " film"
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
            Button1.Enabled = True
            ' Each history entry has the form "name : date : time".
            Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                writer.WriteLine(item)
            Next item
            writer.Close()
            Form16.Close()
            Me.Close()
        End If
    End Sub
    Sub lang()
        ' lang only forwards to fr.
        fr()
    End Sub
    Sub fr()
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectionez un film", MsgBoxStyle.Exclamation)
        Else
            Dim writer As New StreamWriter(variable.historique)
            Form1.AxWindowsMediaPlayer1.URL = variable.film & "/" & ListBox1.SelectedItem & "/" & ListBox1.SelectedItem & ".mkv"
            Form1.PictureBox1.Hide()
            Form1.Text = variable.lecteurnom & Form1.AxWindowsMediaPlayer1.currentMedia.name
            Form1.TextBox1.Text = Form1.AxWindowsMediaPlayer1.currentMedia.name & " film"
            ' The title and text are set before ShowBalloonTip so the tip shows the film just
            ' loaded.
            Form1.NotifyIcon1.BalloonTipTitle = variable.lecteurnom
            Form1.NotifyIcon1.BalloonTipText = "vous regarder: " & Form1.AxWindowsMediaPlayer1.currentMedia.name
            Form1.NotifyIcon1.ShowBalloonTip(1)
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
            Button1.Enabled = True
            Form1.ListBox1.Items.Add(Form1.AxWindowsMediaPlayer1.currentMedia.name & " : " & Today & " : " & TimeOfDay)
            For Each item In Form1.ListBox1.Items
                writer.WriteLine(item)
            Next item
            writer.Close()
            Form16.Close()
            Me.Close()
        End If
    End Sub
End Class
