' Opens either the media file chosen in OpenFileDialog2 or the radio stream chosen in ComboBox1,
' hands it to the embedded Windows Media Player control, and sets the form's picture boxes and
' menu items for audio, video or radio playback. Every playback path adds a "name : date : time"
' entry to ListBox1 and rewrites the whole list to the historique file through a StreamWriter
' opened at the start of the method. langfr4 checks the network for radio: it pings a fixed host
' and only then clears the player's playlist and calls langfr5. ouvrirfr differs from ouvrirfr2 by
' also starting Timer7, loading cover art and showing a tray balloon. plaine forwards to plaine2
' only while something is playing.
Imports System.Drawing.Drawing2D
Imports GoogleCast
Imports QRCoder
Imports System.Runtime.InteropServices
Imports System.IO.Compression
Imports System.Threading


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads OpenFileDialog2.FileName into the player. A name ending in ".mp3" takes the audio
    ''' path, which can show cover art. Any other name takes the video path. Both paths record the
    ''' file in the history and announce it in a tray balloon.
    ''' </summary>
    Public Sub ouvrirfr()
        ' Timer7 is started here but not in ouvrirfr2, so only this entry point runs whatever the
        ' timer drives.
        Timer7.Start()

        AjoutéAuFavorisToolStripMenuItem.Enabled = True
        ' StreamWriter(path) creates or overwrites the file, so historique is empty from here on.
        ' Every exit path below, the Catch included, writes all ListBox1 items back and closes the
        ' writer, and this is how earlier history survives each call.
        Dim containeraside As New System.IO.StreamWriter(historique)
        ' String.EndsWith with a string argument is case-sensitive, so a file named "song.MP3"
        ' goes to the video branch.
        If OpenFileDialog2.FileName.EndsWith(".mp3") Then
            Dim flux() As String
            Try
            ' The imgmusique file is read line by line: index 0 holds a flag and index 2 holds the
            ' path of the cover image.
            flux = System.IO.File.ReadAllLines(imgmusique)
            ' flux(0) is a String compared with the Integer 1, so Visual Basic converts and
            ' compares numerically: "1" matches and "0" does not. Non-numeric text throws, and so
            ' does a missing flux(2) when the flag matches. Both cases go to the Catch.
            If flux(0) = 1 Then

                ' The previous image is kept aside so that it is disposed only after the
                ' PictureBox already shows the new one. Disposing it first would leave the control
                ' holding a disposed image.
                Dim ancienne As Image = PictureBox2.Image
                PictureBox2.Image = Image.FromFile(flux(2))
                ' Image.FromFile keeps its source file open while the image lives, so disposing
                ' the old cover frees that file and its GDI resources.
                If ancienne IsNot Nothing Then ancienne.Dispose()
            Else

            End If

            Catch
                ' On any failure the unchanged list is written back to restore the truncated
                ' history file, and the writer is closed. The original exception is then rethrown
                ' to the caller, so the player URL and the UI are left as they were.
                For Each Items In ListBox1.Items
                    containeraside.WriteLine(Items)
                Next
                containeraside.Close()
                Throw
            End Try

            ' Assigning URL loads the file into the player, and currentMedia read below describes
            ' this file.
            AxWindowsMediaPlayer1.URL = OpenFileDialog2.FileName
            TextBox1.Text = AxWindowsMediaPlayer1.URL

            NotifyIcon1.BalloonTipTitle = lecteurnom
            NotifyIcon1.BalloonTipText = "vous écouter: " & AxWindowsMediaPlayer1.currentMedia.name
            NotifyIcon1.ShowBalloonTip(1)

            ' The entry is added before the loop so that it is saved with the rest, for example
            ' "Title : <date> : <time>" from Today() and TimeOfDay.
            ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
            ' Audio layout: PictureBox2 (the cover) is shown, and PictureBox1 and PictureBox7 are
            ' hidden. PictureBox7 is still enabled a few lines later, but hidden controls get no
            ' clicks.
            PictureBox7.Hide()

            PictureBox2.Show()
            PictureBox1.Hide()
            PictureBox4.Show()
            ' Speed, go-to and full-screen menu items are disabled for audio. The video branch
            ' enables all three.
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PictureBox5.Enabled = True
            PictureBox6.Enabled = True
            PictureBox7.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True

            ' The window title uses variable.lecteurnom, while the balloon title above uses
            ' lecteurnom without qualification.
            Text = variable.lecteurnom & ": " & AxWindowsMediaPlayer1.currentMedia.name

        Else

            ' The video branch loads the file without reading imgmusique, so a failure here is not
            ' caught and the writer is not closed.
            AxWindowsMediaPlayer1.URL = OpenFileDialog2.FileName
            ' Setting ComboBox1's text to a single space clears the radio station name shown from
            ' an earlier stream.
            ComboBox1.Text = " "

            TextBox1.Text = AxWindowsMediaPlayer1.URL


            ' PictureBox2 is hidden so that no cover art from an earlier audio file stays visible
            ' over a video.
            PictureBox2.Hide()
            PictureBox7.Hide()
            PictureBox1.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox5.Enabled = True
            PictureBox6.Enabled = True
            PictureBox7.Enabled = True
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = True
            Text = variable.lecteurnom & ": " & AxWindowsMediaPlayer1.currentMedia.name


            NotifyIcon1.BalloonTipTitle = lecteurnom
            NotifyIcon1.BalloonTipText = "vous regarder: " & AxWindowsMediaPlayer1.currentMedia.name
            NotifyIcon1.ShowBalloonTip(1)

            ' As in the audio branch, the new entry goes into ListBox1 before the whole list is
            ' rewritten to historique.
            ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today() & " : " & TimeOfDay)

            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
        End If
    End Sub
    ''' <summary>
    ''' Variant of ouvrirfr with no timer, no cover art, no balloon and no Try around loading. Its
    ''' audio layout shows PictureBox3 and hides PictureBox6 and PictureBox2 instead of showing the
    ''' cover.
    ''' </summary>
    Public Sub ouvrirfr2()

        AjoutéAuFavorisToolStripMenuItem.Enabled = True
        ' Same overwrite rule as in ouvrirfr: both branches must rewrite ListBox1 before closing,
        ' or the history file is left empty.
        Dim containeraside As New System.IO.StreamWriter(historique)

        ' The test has no leading dot, so any name whose last three characters are "mp3" counts as
        ' audio, for example "clip.xmp3".
        If OpenFileDialog2.FileName.EndsWith("mp3") Then
            AxWindowsMediaPlayer1.URL = OpenFileDialog2.FileName
            TextBox1.Text = AxWindowsMediaPlayer1.URL
            ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
            ' PictureBox6 is hidden here and then enabled further down, so it stays invisible
            ' until other code shows it.
            PictureBox6.Hide()
            PictureBox7.Hide()
            PictureBox2.Hide()
            PictureBox3.Show()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = False
            AllaiAToolStripMenuItem.Enabled = False
            PictureBox5.Enabled = True
            PictureBox6.Enabled = True
            PictureBox7.Enabled = True
            PleinToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            Text = variable.lecteurnom & ": " & AxWindowsMediaPlayer1.currentMedia.name
        Else

            AxWindowsMediaPlayer1.URL = OpenFileDialog2.FileName
            ComboBox1.Text = " "

            TextBox1.Text = AxWindowsMediaPlayer1.URL
            ListBox1.Items.Add(AxWindowsMediaPlayer1.currentMedia.name & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
            PictureBox2.Hide()
            PictureBox7.Hide()
            PictureBox1.Hide()
            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox5.Enabled = True
            PictureBox6.Enabled = True
            PictureBox7.Enabled = True
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = True
            Text = variable.lecteurnom & ": " & AxWindowsMediaPlayer1.currentMedia.name


        End If
    End Sub
    ''' <summary>
    ''' Gate for radio playback. It pings a fixed host and, when the ping gets a reply, clears the
    ''' current playlist and starts the selected station through langfr5.
    ''' </summary>
    Public Sub langfr4()
        Dim connecte As Boolean = False
        Try
            ' Ping returns False when the host does not answer, and the method then ends without
            ' any message. It throws when the host cannot be reached at all, which leads to the
            ' offline message.
            If My.Computer.Network.Ping("www.google.com") Then
                connecte = True
                ' The playlist is cleared before langfr5 assigns a new URL, so the stream does not
                ' follow queued local items.
                AxWindowsMediaPlayer1.currentPlaylist.clear()
                langfr5()
            End If
        Catch ex As Exception
            ' connecte is True only when the ping succeeded, so the exception came from clearing
            ' the playlist or from langfr5. Its real message is shown, and Return skips the
            ' offline box.
            If connecte Then
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, lecteurnom)
                Return
            End If
            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
        End Try
    End Sub
    ''' <summary>
    ''' Looks up ComboBox1.SelectedItem among the built-in station names. A match sets a fixed
    ''' stream URL, the window title, TextBox1, a history entry and the radio layout. Any other name
    ''' is looked up as a folder holding a flux.txt file.
    ''' </summary>
    Public Sub langfr5()

        ' Adding to favourites is disabled for radio, while both file-opening methods enable it.
        AjoutéAuFavorisToolStripMenuItem.Enabled = False
        ' Overwrites historique as in the file methods, so each branch, the Catch included, must
        ' rewrite ListBox1 before closing.
        Dim containeraside As New System.IO.StreamWriter(historique)

        ' SelectedItem is an Object compared with a String by Visual Basic rules, so a branch runs
        ' only when the item's text matches exactly.
        If ComboBox1.SelectedItem = "RFM" Then
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True
            AxWindowsMediaPlayer1.URL = "https://ais-live.cloud-services.paris:8443/rfm.mp3"
            Me.Text = lecteurnom & ": RFM"

            ListBox1.Items.Add("RFM" & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
            TextBox1.Text = "RFM"
            PictureBox1.Hide()

            PictureBox2.Show()
            PictureBox7.Hide()

            PictureBox4.Show()
            VitesseToolStripMenuItem.Enabled = True
            AllaiAToolStripMenuItem.Enabled = True
            PictureBox7.Enabled = True
            PictureBox5.Enabled = True

            ' Radio layout: Play is disabled and Pause and Stop are enabled. Full-screen is
            ' disabled, while speed and go-to stay enabled, unlike the audio file branch.
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            PleinToolStripMenuItem.Enabled = False


        ElseIf ComboBox1.SelectedItem = "Virgin Radio" Then
            AxWindowsMediaPlayer1.URL = "http://vr-live-mp3-128.scdn.arkena.com/virginradio.mp3"
            Me.Text = lecteurnom & ": Virgin Radio"
            ListBox1.Items.Add("Virgin Radio" & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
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

        ElseIf ComboBox1.SelectedItem = "RMC" Then
            AxWindowsMediaPlayer1.URL = "http://chai5she.cdn.dvmr.fr/rmcinfo"
            ListBox1.Items.Add("RMC" & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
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

        ElseIf ComboBox1.SelectedItem = "Chérie" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30201/mp3_128.mp3?origine=fluxradios"
            Me.Text = lecteurnom & ": Chérie"
            ListBox1.Items.Add("Chérie" & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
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

        ElseIf ComboBox1.SelectedItem = "Nostalgie France" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30601/mp3_128.mp3?origine=fluxradios"
            ' The window title adds an extra ": " inside the station name, so it differs from the
            ' text in TextBox1 and in the history entry.
            Me.Text = lecteurnom & ": Nostalgie: France"
            TextBox1.Text = "Nostalgie France"
            ListBox1.Items.Add("Nostalgie France" & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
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

        ElseIf ComboBox1.SelectedItem = "NRJ France" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30001/mp3_128.mp3?origine=fluxradios"
            Me.Text = lecteurnom & ": NRJ France"
            TextBox1.Text = "NRJ France"
            ListBox1.Items.Add("NRJ France" & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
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

        ElseIf ComboBox1.SelectedItem = "Rire & Chansons" Then
            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30401/mp3_128.mp3?origine=fluxradios"
            Me.Text = lecteurnom & ": Rire & Chansons"
            TextBox1.Text = "Rire & Chansons"
            ListBox1.Items.Add("Rire & Chansons" & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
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


        ElseIf ComboBox1.SelectedItem = "France Info" Then
            AxWindowsMediaPlayer1.URL = "http://direct.franceinfo.fr/live/franceinfo-midfi.mp3"
            Me.Text = lecteurnom & ": France Info"
            TextBox1.Text = "France Info"
            ListBox1.Items.Add("France Info" & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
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


        ElseIf ComboBox1.SelectedItem = "Fun Radio France" Then
            AxWindowsMediaPlayer1.URL = "http://streamer-04.rtl.fr/fun-1-44-128?listen=webCwsBCggNCQgLDQUGBAcGBg"
            Me.Text = lecteurnom & ": Fun Radio: France"
            TextBox1.Text = "Fun Radio France"
            ListBox1.Items.Add("Fun Radio France" & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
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


        ElseIf ComboBox1.SelectedItem = "RTL" Then
            AxWindowsMediaPlayer1.URL = "http://icecast.rtl.fr/rtl-1-44-128?listen=webCwsBCggNCQgLDQUGBAcGBg"
            Me.Text = lecteurnom & ": RTL"
            ListBox1.Items.Add("RTL" & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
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

        ElseIf ComboBox1.SelectedItem = "Ouï FM" Then
            AxWindowsMediaPlayer1.URL = "http://stream.ouifm.fr/ouifm-high.mp3"
            Me.Text = lecteurnom & ": Ouï: FM"
            TextBox1.Text = "Ouï FM"
            ListBox1.Items.Add("Ouï FM" & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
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


        Else

            ' Any selection not matched above, including no selection, lands here. A Nothing
            ' SelectedItem never equals a station name, and here it adds nothing to the path.
            ' The path is the radio folder, then the selected name, then "\flux.txt", so radio
            ' must end with a separator. For example, radio "C:\radios\" and item "Jazz" give
            ' "C:\radios\Jazz\flux.txt".
            Dim st = radio & ComboBox1.SelectedItem & "\flux.txt"
            Dim lires() As String
            Try
                ' Only the first line of flux.txt is used, as the stream URL. A missing file, or
                ' an empty file where lires(0) does not exist, throws into the Catch.
                lires = System.IO.File.ReadAllLines(st)
                AxWindowsMediaPlayer1.URL = lires(0)
            Catch
                For Each Items In ListBox1.Items
                    containeraside.WriteLine(Items)
                Next
                containeraside.Close()
                ' The history is restored and the exception is rethrown to langfr4, which shows
                ' its message because the ping has already succeeded.
                Throw
            End Try
            ' SelectedItem is concatenated directly. If it is Nothing, it adds empty text to the
            ' entry and to the title.
            ListBox1.Items.Add(ComboBox1.SelectedItem & " : " & Today() & " : " & TimeOfDay)
            For Each Items In ListBox1.Items
                containeraside.WriteLine(Items)
            Next
            containeraside.Close()
            Me.Text = lecteurnom & ": " & ComboBox1.SelectedItem

            ' File-based stations put the fixed label "radio" in TextBox1, while built-in stations
            ' put their own name there.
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

        End If
    End Sub

    ''' <summary>
    ''' Opens Form16 as a modal dialog, which blocks this form until it closes. There is no Handles
    ''' clause, so the method runs only if it is attached with AddHandler.
    ''' </summary>
    Private Sub TestToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Form16.ShowDialog()
    End Sub
    ''' <summary>
    ''' Calls plaine2 only when the player reports wmppsPlaying. Paused, stopped, buffering or
    ''' transitioning states do nothing.
    ''' </summary>
    Public Sub plaine()
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            plaine2()
        End If
    End Sub
End Class
