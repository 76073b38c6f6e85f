' Plays an internet radio station chosen in ComboBox1 on this form's embedded Windows Media Player
' control, and records each listening in a history shared with Form1. radioen2 picks the stream: a
' fixed address for each of eleven built-in names, or, for any other name, the first line of a
' flux.txt file in a folder under variable.radio. Each path then adds a timestamped entry to
' Form1.ListBox1 and rewrites the whole list to the file at variable.historique. It then shows a
' tray balloon through Form1.NotifyIcon1 and switches this form's title, text box, picture boxes
' and playback menu items to the playing state.
Imports System.IO.Ports
Imports WMPLib
Imports System.IO
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs against controls of both this form and Form1. Form1 is reached by its type name, so
    ''' every entry lands in Form1's default instance.
    ''' </summary>
    Sub radioen2()
        ' The writer is opened before any branch is chosen, and StreamWriter(path) overwrites
        ' rather than appends, so the history file is emptied at this point. Every path below
        ' therefore has to write the full list back and close the writer, or the file is left
        ' empty and still open.
        Dim sr As StreamWriter = New StreamWriter(variable.historique)
        ' SelectedItem is an Object compared with a String, so this is a late-bound text
        ' comparison against each listed name in turn. An item that matches none of the eleven
        ' names falls through to the file-based Else branch.
        If ComboBox1.SelectedItem = "RFM" Then
            ' Setting URL replaces whatever the player was holding with this station's stream.
            AxWindowsMediaPlayer1.URL = "https://ais-live.cloud-services.paris:8443/rfm.mp3"
            ' The entry is the station name, the current date (Today) and the current time of day,
            ' joined by " : ", with both values turned into text in the current culture's format.
            ' Nothing checks for an earlier entry, so choosing the same station twice adds two
            ' lines.
            Form1.ListBox1.Items.Add("RFM" & " : " & Today & " : " & TimeOfDay)

            ' Writes old entries plus the new one, one per line; this is what restores the
            ' contents erased when the writer was opened.
            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            ' Closing flushes the buffered lines and releases the file. It must happen inside the
            ' branch because nothing after End If closes the writer.
            sr.Close()
            ' The balloon belongs to Form1's tray icon, not to this form.
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: RFM"
            ' The 1 is the balloon's timeout in milliseconds.
            Form1.NotifyIcon1.ShowBalloonTip(1)
            ' Text here is this form's own title bar.
            Text = "lecteur média: RFM"
            ' The built-in branches put the station name here; the Else branch writes the fixed
            ' word radio instead.
            TextBox1.Text = "RFM"
            ' Every branch makes the same swap: PictureBox3 hidden, PictureBox2 shown.
            PictureBox3.Hide()
            PictureBox2.Show()
            ' Playing state: Play is disabled while Pause, Stop, Vitesse and Aller are enabled.
            ' These five settings are repeated in all twelve branches, so any change to the
            ' playing state has to be made in each of them.
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Virgin Radio" Then
            AxWindowsMediaPlayer1.URL = "http://vr-live-mp3-128.scdn.arkena.com/virginradio.mp3"
            Form1.ListBox1.Items.Add("Virgin Radio" & " : " & Today & " : " & TimeOfDay)

            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            sr.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: Virgin Radio"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Text = "lecteur média: Virgin Radio"
            TextBox1.Text = "Virgin Radio"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "RMC" Then
            AxWindowsMediaPlayer1.URL = "http://chai5she.cdn.dvmr.fr/rmcinfo"
            Form1.ListBox1.Items.Add("RMC" & " : " & Today & " : " & TimeOfDay)

            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            sr.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: RMC"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Text = "lecteur média: RMC"
            TextBox1.Text = "RMC"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Chérie" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30201/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("Chérie" & " : " & Today & " : " & TimeOfDay)

            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            sr.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: Chérie"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Text = "lecteur média: Chérie"
            TextBox1.Text = "Chérie"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Nostalgie France" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30601/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("Nostalgie France" & " : " & Today & " : " & TimeOfDay)

            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            sr.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: Nostalgie France"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Text = "lecteur média: Nostalgie France"
            TextBox1.Text = "Nostalgie France"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "NRJ France" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30001/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("NRJ France" & " : " & Today & " : " & TimeOfDay)

            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            sr.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: NRJ France"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Text = "lecteur média: NRJ France"
            TextBox1.Text = "NRJ France"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Rire & Chansons" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30401/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("Rire & Chansons" & " : " & Today & " : " & TimeOfDay)

            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            sr.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: Rire & Chansons"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Text = "lecteur média: Rire & Chansons"
            TextBox1.Text = "Rire & Chansons"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "France Info" Then
            AxWindowsMediaPlayer1.URL = "http://direct.franceinfo.fr/live/franceinfo-midfi.mp3"
            Form1.ListBox1.Items.Add("France Info" & " : " & Today & " : " & TimeOfDay)

            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            sr.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: France Info"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Text = "lecteur média: France Info"
            TextBox1.Text = "France Info"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Fun Radio France" Then
            AxWindowsMediaPlayer1.URL = "http://streaming.radio.funradio.fr/fun-1-48-192"
            Form1.ListBox1.Items.Add("Fun Radio France" & " : " & Today & " : " & TimeOfDay)

            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            sr.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: Fun Radio France"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Text = "lecteur média: Fun Radio France"
            TextBox1.Text = "Fun Radio France"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "RTL" Then
            AxWindowsMediaPlayer1.URL = "http://streaming.radio.rtl.fr/rtl-1-48-192"
            Form1.ListBox1.Items.Add("RTL" & " : " & Today & " : " & TimeOfDay)

            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            sr.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: RTL"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Text = "lecteur média: RTL"
            TextBox1.Text = "RTL"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        ElseIf ComboBox1.SelectedItem = "Ouï FM" Then
            AxWindowsMediaPlayer1.URL = "http://stream.ouifm.fr/ouifm-high.mp3"
            Form1.ListBox1.Items.Add("Ouï FM" & " : " & Today & " : " & TimeOfDay)

            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            sr.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "listen to you: Ouï FM"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Text = "lecteur média: Ouï FM"
            TextBox1.Text = "Ouï FM"
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        Else
            ' The path is built by plain concatenation, so variable.radio has to end with a folder
            ' separator for the item text to become a subfolder name. Declaring the path as Object
            ' makes the ReadAllLines call late-bound.
            Dim chemin As Object = variable.radio & ComboBox1.SelectedItem & "\flux.txt"
            ' Only the first line of the station's file is used as the stream address. A missing
            ' file throws before anything is logged, and an empty file throws when the first line
            ' is read; the history file is then written back unchanged and closed.
            Try
                ' ReadAllLines reads the whole file and splits it at line breaks. A trailing
                ' newline after the address adds no extra element.
                Dim contenu As String() = IO.File.ReadAllLines(chemin)
                AxWindowsMediaPlayer1.URL = contenu(0)
            Catch
                ' Same write-back as the normal path, so the emptied history file gets its lines
                ' back before the error leaves the method.
                For Each element In Form1.ListBox1.Items
                    sr.WriteLine(element)
                Next
                sr.Close()
                ' A bare Throw rethrows the same exception with its original stack. The player
                ' keeps its previous URL, and the title, text box and menus stay as they were.
                Throw
            End Try
            ' The entry is added only after the address has been read, so a station whose file
            ' cannot be read never reaches the history list.
            Form1.ListBox1.Items.Add(ComboBox1.SelectedItem & " : " & Today & " : " & TimeOfDay)

            For Each element In Form1.ListBox1.Items
                sr.WriteLine(element)
            Next
            sr.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            ' The name here comes straight from the selected item, so any folder name under
            ' variable.radio shows up as chosen in the balloon and the title.
            Form1.NotifyIcon1.BalloonTipText = "listen to you: " & ComboBox1.SelectedItem
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Text = "lecteur média: " & ComboBox1.SelectedItem
            TextBox1.Text = "radio"
            PictureBox3.Hide()
            PictureBox2.Show()
            ' Same playing state as the built-in branches.
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        End If

    End Sub
End Class
