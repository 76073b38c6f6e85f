' Starts a radio stream for the station chosen in ComboBox1 and records it in a shared listening
' history. Each station name the code knows maps to a fixed stream URL; any other name is looked
' up as a folder under radio, and the first line of its flux.txt is used as the URL. After the URL
' is set, an entry is appended to Form1.ListBox1 and the whole list is rewritten to the file at
' historique. The code then shows a tray balloon through Form1.NotifyIcon1, updates the title and
' TextBox1, and puts the picture boxes and menu items into their playing state.
Imports System.IO

Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles a station chosen in ComboBox1. Every branch, and the Catch path, writes the full
    ''' list and closes sw, because the file was already emptied when sw was opened.
    ''' </summary>
    Sub radiofr2()
        ' StreamWriter with only a path overwrites the file, so the history on disk is empty from
        ' here until a branch writes Form1.ListBox1 back out.
        Dim sw As New StreamWriter(historique)

        ' SelectedItem is an Object compared with a string, so the combo entry text must match the
        ' literal exactly. For example, "rtl" fails every named test and falls through to the
        ' folder lookup in Else.
        If ComboBox1.SelectedItem = "RFM" Then
            AxWindowsMediaPlayer1.URL = "https://ais-live.cloud-services.paris:8443/rfm.mp3"
            ' The entry is the station label, then Today, then TimeOfDay, joined by " : ". The
            ' date and time parts are formatted by the current culture's Date-to-String
            ' conversion.
            Form1.ListBox1.Items.Add("RFM : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            ' Closing flushes the buffered lines to disk and releases the file. Without it, the
            ' history could be left incomplete and the file held open.
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: RFM"
            ' The argument is a timeout in milliseconds. How long the balloon actually stays up is
            ' left to the system's own display rules.
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: RFM"
            TextBox1.Text = "RFM"


            ' These two picture boxes are swapped the same way in every branch, so the form always
            ' shows the same picture while a stream is playing.
            PictureBox3.Hide()
            PictureBox2.Show()

            ' Play is disabled because a stream has just been assigned. Pause, Stop, Vitesse and
            ' Aller become available, matching the state set in every other branch.
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True

        ElseIf ComboBox1.SelectedItem = "Virgin Radio" Then
            ' Like the RFM branch, this one differs only in its URL and label. A new fixed station
            ' needs another ElseIf with all the same steps, including writing and closing sw.
            AxWindowsMediaPlayer1.URL = "http://vr-live-mp3-128.scdn.arkena.com/virginradio.mp3"
            Form1.ListBox1.Items.Add("Virgin Radio : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: Virgin Radio"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: Virgin Radio"
            TextBox1.Text = "Virgin Radio"


            PictureBox3.Hide()
            PictureBox2.Show()

            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True

        ElseIf ComboBox1.SelectedItem = "RMC" Then
            ' Only the stream URL and the name in the history, balloon, title and TextBox1 change
            ' from branch to branch.
            AxWindowsMediaPlayer1.URL = "http://chai5she.cdn.dvmr.fr/rmcinfo"
            Form1.ListBox1.Items.Add("RMC : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: RMC"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: RMC"
            TextBox1.Text = "RMC"


            PictureBox3.Hide()
            PictureBox2.Show()

            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True

        ElseIf ComboBox1.SelectedItem = "Chérie" Then
            ' The Chérie, Nostalgie France, NRJ France and Rire & Chansons URLs share one host and
            ' differ only in a path segment and the origine query value.
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30201/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("Chérie : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: Chérie"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: Chérie"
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
            Form1.ListBox1.Items.Add("Nostalgie France : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: Nostalgie France"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: Nostalgie France"
            TextBox1.Text = "Nostalgie France"


            PictureBox3.Hide()
            PictureBox2.Show()

            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True

        ElseIf ComboBox1.SelectedItem = "NRJ France" Then
            ' The text added to Form1.ListBox1 must stay identical to the combo entry name so the
            ' history reads consistently.
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30001/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("NRJ France : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: NRJ France"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: NRJ France"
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
            Form1.ListBox1.Items.Add("Rire & Chansons : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: Rire & Chansons"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: Rire & Chansons"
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
            Form1.ListBox1.Items.Add("France Info : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: France Info"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: France Info"
            TextBox1.Text = "France Info"


            PictureBox3.Hide()
            PictureBox2.Show()

            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True

        ElseIf ComboBox1.SelectedItem = "Fun Radio France" Then
            ' Fun Radio France and RTL use the same URL pattern on different hosts.
            AxWindowsMediaPlayer1.URL = "http://streaming.radio.funradio.fr/fun-1-48-192"
            Form1.ListBox1.Items.Add("Fun Radio France : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: Fun Radio France"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: Fun Radio France"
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
            Form1.ListBox1.Items.Add("RTL : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: RTL"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: RTL"
            TextBox1.Text = "RTL"

            PictureBox3.Hide()
            PictureBox2.Show()

            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True


        ElseIf ComboBox1.SelectedItem = "Ouï FM" Then
            ' This is the last fixed station. Any name that is not matched above, including ones
            ' added as folders, goes to the Else branch.
            AxWindowsMediaPlayer1.URL = "http://stream.ouifm.fr/ouifm-high.mp3"
            Form1.ListBox1.Items.Add("Ouï FM : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: Ouï FM"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: Ouï FM"
            TextBox1.Text = "Ouï FM"

            PictureBox3.Hide()
            PictureBox2.Show()

            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        Else
            ' The path is radio, then the station name, then "\flux.txt", with no separator
            ' inserted between radio and the name. For a station named "Jazz", it reads radio &
            ' "Jazz\flux.txt".
            Try
                Dim MesLignes As String() = System.IO.File.ReadAllLines(radio & ComboBox1.SelectedItem & "\flux.txt")

                ' Only the first line of flux.txt is used as the stream. A file with no lines
                ' makes MesLignes(0) throw, and that is handled by the Catch below.
                AxWindowsMediaPlayer1.URL = MesLignes(0)
            Catch
                For Each StrItem As Object In Form1.ListBox1.Items
                    sw.WriteLine(StrItem)
                Next
                sw.Close()
                Throw
            End Try
            ' The history entry is added only after the URL has been read and assigned
            ' successfully. A failed lookup therefore leaves Form1.ListBox1 unchanged.
            Form1.ListBox1.Items.Add(ComboBox1.SelectedItem & " : " & Today & " : " & TimeOfDay)
            For Each StrItem As Object In Form1.ListBox1.Items
                sw.WriteLine(StrItem)
            Next
            sw.Close()
            Form1.NotifyIcon1.BalloonTipTitle = "lecteur média"
            ' SelectedItem is joined with & and converted to text, so the balloon and the title
            ' show the folder station's name as it appears in the combo.
            Form1.NotifyIcon1.BalloonTipText = "vous écouter: " & ComboBox1.SelectedItem
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Me.Text = "lecteur média: " & ComboBox1.SelectedItem
            ' Unlike the named branches, which put the station name in TextBox1, a folder-based
            ' station sets TextBox1 to the literal "radio".
            TextBox1.Text = "radio"

            PictureBox3.Hide()
            PictureBox2.Show()

            ' The menu states are the same as in the fixed-station branches, so whichever path
            ' starts playback, the player menu ends up in the same state.
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        End If
    End Sub

End Class
