' Switches the embedded Windows Media Player between live radio streams picked in ComboBox1, and
' provides menu handlers that seek, fast-forward or resume normal playback. langfr3 compares the
' selected name with a fixed list of stations. Each fixed station has a hard-coded stream address,
' and all except Virgin Radio have a logo resource. Any other name is looked up in a flux.txt file
' inside a folder built from variable.radio and that name. Every path adds the choice to ListBox1
' and rewrites the whole list to the historique file through one StreamWriter opened at the start.
' It then sets the tray balloon, the window title and the enabled state of the playback controls.
' System.IO is imported for the File.ReadAllLines call in that lookup.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs an item selected in ComboBox1. Creating the StreamWriter first empties the history
    ''' file, so each branch must write all of ListBox1 back and close the writer exactly once.
    ''' Otherwise the file keeps only what was written so far, or nothing.
    ''' </summary>
    Sub langfr3()

        '1111111111111111111111111111111111111111111111111111111111111111111111111111111
        Dim objWriter As New System.IO.StreamWriter(historique)
        ' Runs before any station test, so the favourites item is disabled whichever branch is
        ' taken, including when the lookup at the end throws.
        AjoutéAuFavorisToolStripMenuItem.Enabled = False

        ' SelectedItem is an Object compared with a string literal. A name that equals none of the
        ' literals below falls through to the flux.txt lookup in the final Else.
        If ComboBox1.SelectedItem = "RFM" Then
            PictureBox2.Image = My.Resources.RFM
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            ' Assigning URL to the player control starts loading the stream. The history, balloon
            ' and control updates below follow without waiting for playback to begin.
            AxWindowsMediaPlayer1.URL = "https://ais-live.cloud-services.paris:8443/rfm.mp3"
            ' Each entry has the form "<station> : <date> : <time>", using the current culture's
            ' formatting of Today and TimeOfDay. It is added before the write loop, so the new
            ' entry reaches the file in the same call.
            ListBox1.Items.Add("RFM : " & Today & " : " & TimeOfDay)
            ' Writes every entry, one per line, in list order. The oldest entry comes first and
            ' the one just added is last.
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            ' Closing flushes the buffered text to disk and releases the file. The next call to
            ' langfr3 reopens and truncates it again.
            objWriter.Close()
            ' The balloon title and text must both be set before ShowBalloonTip for the tip to
            ' show this station. The branches order these assignments differently, but each one
            ' finishes them before showing the tip.
            NotifyIcon1.BalloonTipTitle = lecteurnom
            NotifyIcon1.BalloonTipText = "vous écouter: RFM"
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": RFM"
            TextBox1.Text = "RFM"
            ' Swaps PictureBox1 for the station image in PictureBox2, and PictureBox7 for
            ' PictureBox4. This same four-step swap is repeated in every branch.
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            ' Repeats the enabling done at the top of this branch. PictureBox7 ends up enabled
            ' even though it was just hidden.
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            ' Puts the playback menus in the "playing" state: Play is off, while Pause, Stop,
            ' speed and go-to are on. The Plein and marker items stay disabled for radio streams.
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False
            '222222222222222222222222222222222222222222222222222222222222222222222222222222222222222222222222222
        ElseIf ComboBox1.SelectedItem = "Virgin Radio" Then
            ' Unlike every other fixed station, this branch assigns no image. PictureBox2 is shown
            ' with whatever image it held from the previous selection, or its designer default.
            AxWindowsMediaPlayer1.URL = "http://vr-live-mp3-128.scdn.arkena.com/virginradio.mp3"
            ListBox1.Items.Add("Virgin Radio : " & Today & " : " & TimeOfDay)
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            objWriter.Close()
            NotifyIcon1.BalloonTipTitle = lecteurnom
            NotifyIcon1.BalloonTipText = "vous écouter: Virgin Radio"
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": Virgin Radio"
            TextBox1.Text = "Virgin Radio"
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False

            '333333333333333333333333333333333333333333333333333333333333333333333333333333333333333333333333333
        ElseIf ComboBox1.SelectedItem = "RMC" Then
            PictureBox2.Image = My.Resources.rrr
            AxWindowsMediaPlayer1.URL = "http://chai5she.cdn.dvmr.fr/rmcinfo"
            ListBox1.Items.Add("RMC : " & Today & " : " & TimeOfDay)
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            objWriter.Close()
            NotifyIcon1.BalloonTipTitle = lecteurnom
            NotifyIcon1.BalloonTipText = "vous écouter: RMC"
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": RMC"
            TextBox1.Text = "RMC"
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False
            '44444444444444444444444444444444444444444444444444444444444444444444444444444444444444444444444444444

        ElseIf ComboBox1.SelectedItem = "Chérie" Then
            PictureBox2.Image = My.Resources.Chérie
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30201/mp3_128.mp3?origine=fluxradios"

            ListBox1.Items.Add("Chérie : " & Today & " : " & TimeOfDay)
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            objWriter.Close()
            NotifyIcon1.BalloonTipTitle = lecteurnom
            NotifyIcon1.BalloonTipText = "vous écouter: Chérie"
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": Chérie"
            TextBox1.Text = "Chérie"
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False
            '5555555555555555555555555555555555555555555555555555555555555555555555555555555555555555555555555555555
        ElseIf ComboBox1.SelectedItem = "Nostalgie France" Then
            PictureBox2.Image = My.Resources.Nostalgie_France
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30601/mp3_128.mp3?origine=fluxradios"

            ListBox1.Items.Add("Nostalgie France : " & Today & " : " & TimeOfDay)
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            objWriter.Close()
            NotifyIcon1.BalloonTipTitle = lecteurnom
            NotifyIcon1.BalloonTipText = "vous écouter Nostalgie France"
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": Nostalgie: France"
            TextBox1.Text = "Nostalgie France"
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False
            '666666666666666666666666666666666666666666666666666666666666666666666666666666666666666666666666666
        ElseIf ComboBox1.SelectedItem = "NRJ France" Then
            PictureBox2.Image = My.Resources.NRJ_France
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30001/mp3_128.mp3?origine=fluxradios"
            ' In this branch the balloon title is set before the history write and the text after
            ' it. The write does not touch the tray icon, so the order has no effect on what the
            ' tip shows.
            NotifyIcon1.BalloonTipTitle = lecteurnom
            ListBox1.Items.Add("NRJ France : " & Today & " : " & TimeOfDay)
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            objWriter.Close()
            NotifyIcon1.BalloonTipText = "vous écouter: NRJ France"
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": NRJ France"
            TextBox1.Text = "NRJ France"
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False
            '77777777777777777777777777777777777777777777777777777777777777777777777777777777777777777777777777777
        ElseIf ComboBox1.SelectedItem = "Rire & Chansons" Then
            PictureBox2.Image = My.Resources.Rire___Chansons
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30401/mp3_128.mp3?origine=fluxradios"
            NotifyIcon1.BalloonTipTitle = lecteurnom
            ListBox1.Items.Add("Rire & Chansons : " & Today & " : " & TimeOfDay)
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            objWriter.Close()
            NotifyIcon1.BalloonTipText = "vous écouter: Rire & Chansons"
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": Rire & Chansons"
            TextBox1.Text = "Rire & Chansons"
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False


            '888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888

        ElseIf ComboBox1.SelectedItem = "France Info" Then
            ' Every fixed station follows the same sequence: logo, stream URL, history entry and
            ' file rewrite, balloon, title, then control states. Only the strings and the resource
            ' change from branch to branch.
            PictureBox2.Image = My.Resources.Logo_France_Info_1_0
            AxWindowsMediaPlayer1.URL = "http://direct.franceinfo.fr/live/franceinfo-midfi.mp3"
            NotifyIcon1.BalloonTipTitle = lecteurnom
            NotifyIcon1.BalloonTipText = "vous écouter: France Info"
            ListBox1.Items.Add("France Info : " & Today & " : " & TimeOfDay)
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            objWriter.Close()
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": France Info"
            TextBox1.Text = "France Info"
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False
            '9999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999
        ElseIf ComboBox1.SelectedItem = "Fun Radio France" Then
            PictureBox2.Image = My.Resources.Fun_Radio_France
            ' The query string is part of the stream address as given and is passed to the player
            ' unchanged.
            AxWindowsMediaPlayer1.URL = "http://icecast.funradio.fr/fun-1-44-128?listen=webCwsBCggNCQgLDQUGBAcGBg"
            NotifyIcon1.BalloonTipTitle = lecteurnom
            NotifyIcon1.BalloonTipText = "vous écouter: Fun Radio France"
            ListBox1.Items.Add("Fun Radio France : " & Today & " : " & TimeOfDay)
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            objWriter.Close()
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": Fun Radio: France"
            TextBox1.Text = "Fun Radio France"
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False

            '1010101010101010101010101010101010101010101010101010101010101010101010
        ElseIf ComboBox1.SelectedItem = "RTL" Then
            PictureBox2.Image = My.Resources.RTL
            AxWindowsMediaPlayer1.URL = "http://icecast.rtl.fr/rtl-1-44-128?listen=webCwsBCggNCQgLDQUGBAcGBg"
            NotifyIcon1.BalloonTipTitle = lecteurnom

            ListBox1.Items.Add("RTL : " & Today & " : " & TimeOfDay)
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            objWriter.Close()
            NotifyIcon1.BalloonTipText = "vous écouter: RTL"
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": RTL"
            TextBox1.Text = "RTL"
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False
            '1111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111
        ElseIf ComboBox1.SelectedItem = "Ouï FM" Then
            PictureBox2.Image = My.Resources.Ouï_FM
            AxWindowsMediaPlayer1.URL = "http://stream.ouifm.fr/ouifm-high.mp3"
            NotifyIcon1.BalloonTipTitle = lecteurnom
            ListBox1.Items.Add("Ouï FM : " & Today & " : " & TimeOfDay)
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            objWriter.Close()
            NotifyIcon1.BalloonTipText = "vous écouter: Ouï FM"
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": Ouï: FM"
            TextBox1.Text = "Ouï FM"
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False
            '11111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111
        Else

            ' Holds the lookup path. Concatenating with & yields a String, which File.ReadAllLines
            ' then receives through late binding.
            Dim r As Object

            ' variable.radio is joined directly to the station name, so it must already end with a
            ' path separator to reach the station's folder. For example, a radio value ending in
            ' "\" plus the name "Jazz" gives "...\Jazz\flux.txt".
            r = variable.radio & ComboBox1.SelectedItem & "\flux.txt"
            Try
                ' Reads the whole file, although only its first line is used. A missing file, a
                ' missing folder, or an empty file (where ks(0) is out of range) all end up in the
                ' Catch below.
                Dim ks As String() = File.ReadAllLines(r)
                ' The first line must hold the stream address exactly as the player should open
                ' it. Any further lines are ignored.
                AxWindowsMediaPlayer1.URL = ks(0)
            Catch
                ' On failure, the list is written back without a new entry and the writer is
                ' closed. This keeps the history file intact even though it was truncated when the
                ' writer opened.
                For Each srchInFile In ListBox1.Items
                    objWriter.WriteLine(srchInFile)
                Next
                objWriter.Close()
                ' A bare Throw rethrows the original exception with its stack to the caller. The
                ' player URL, history entry, balloon, title and controls are left as they were,
                ' apart from the favourites item disabled above.
                Throw
            End Try
            ' The entry is only added once a URL has been read and assigned. A failed lookup
            ' therefore never appears in the history.
            ListBox1.Items.Add(ComboBox1.SelectedItem & " : " & Today & " : " & TimeOfDay)
            For Each srchInFile In ListBox1.Items
                objWriter.WriteLine(srchInFile)
            Next
            objWriter.Close()
            NotifyIcon1.BalloonTipTitle = lecteurnom
            ' The balloon and title use the selected name itself, so any station folder gets the
            ' same wording as the fixed stations without extra code.
            NotifyIcon1.BalloonTipText = "vous écouter: " & ComboBox1.SelectedItem
            NotifyIcon1.ShowBalloonTip(1)
            Me.Text = lecteurnom & ": " & ComboBox1.SelectedItem
            ' This writes the literal "radio" rather than the station name, so TextBox1 does not
            ' tell folder-based stations apart.
            TextBox1.Text = "radio"
            PictureBox1.Hide()
            PictureBox2.Show()
            PictureBox7.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            AjoutéUnMarqueurToolStripMenuItem.Enabled = False
            '311111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111
        End If


    End Sub
    ''' <summary>
    ''' Asks the player to play the current media at fast-forward speed, the same call made by
    ''' AvanceRapiteToolStripMenuItem_Click below.
    ''' </summary>
    Private Sub X1ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        AxWindowsMediaPlayer1.Ctlcontrols.fastForward()
    End Sub

    ''' <summary>
    ''' currentPosition is in seconds from the start of the media, so 600 jumps to the 10-minute
    ''' mark. The handlers below step by 600 seconds each: 1200 is 20 minutes, 1800 is 30, 2400 is
    ''' 40, 3000 is 50 and 3600 is one hour.
    ''' </summary>
    Private Sub MiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MiToolStripMenuItem.Click

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 600
    End Sub

    Private Sub MiToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MiToolStripMenuItem1.Click
        ' Jumps to 20 minutes, i.e. 1200 = 2 × 600 seconds.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 1200
    End Sub

    Private Sub MiToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles MiToolStripMenuItem2.Click
        ' Jumps to 30 minutes, i.e. 1800 = 3 × 600 seconds.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 1800
    End Sub

    Private Sub MiToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles MiToolStripMenuItem4.Click
        ' Jumps to 40 minutes. MiToolStripMenuItem3 has no handler in this file, so the numbering
        ' skips from 2 to 4.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 2400
    End Sub

    Private Sub MiToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles MiToolStripMenuItem5.Click
        ' Jumps to 50 minutes, i.e. 3000 = 5 × 600 seconds.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 3000

    End Sub
    Private Sub HToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HToolStripMenuItem.Click
        ' Jumps to one hour, i.e. 3600 = 60 × 60 seconds.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 3600

    End Sub

    Private Sub AllezÀToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllezÀToolStripMenuItem.Click
        ' ShowDialog opens the Form15 default instance modally and blocks this handler until that
        ' form closes.
        Form15.ShowDialog()
    End Sub

    Private Sub AvanceRapiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AvanceRapiteToolStripMenuItem.Click
        ' fastForward keeps playing at a higher rate until play, pause or stop is called. It only
        ' takes effect on media that support it.
        AxWindowsMediaPlayer1.Ctlcontrols.fastForward()
    End Sub

    Private Sub AvanceNormalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AvanceNormalToolStripMenuItem.Click
        ' Calling play while fast-forwarding brings playback back to the normal rate from the
        ' current position.
        AxWindowsMediaPlayer1.Ctlcontrols.play()
    End Sub
End Class
