' Plays a radio stream chosen in ComboBox1 and records each choice in a history list shared with
' Form1. A fixed set of station names is matched first, and each has a stream address written into
' the code. Any other name is treated as a user-added station: its address is the first line of a
' flux.txt file in that station's folder. Every path appends an entry to Form1.ListBox1 and
' rewrites the whole list to the history file. It then updates the title, the text box, the
' pictures and the menu items to the playing state.
Imports System.IO
Partial Public Class Form8
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The writer is opened before any branch runs, so every path, including the error path, must
    ''' write the list and close the writer.
    ''' </summary>
    Public Sub radiofr3()

        ' The constructor that takes only a path overwrites any existing content as soon as it
        ' opens. That is why each branch rewrites the full list from Form1.ListBox1. A branch that
        ' skipped this would leave the history file empty and still open.
        Dim sw As New StreamWriter(historique)

        ' The selected item is compared as exact text against each built-in name. Any item that
        ' matches none of them, such as a user-added station, falls through to the final Else.
        If ComboBox1.SelectedItem = "RFM" Then

            ' Assigning URL hands the stream to the player control. The menu states set below
            ' assume playback is now under way.
            AxWindowsMediaPlayer1.URL = "https://ais-live.cloud-services.paris:8443/rfm.mp3"
            ' The entry is added before the list is written, so the rewritten file already
            ' contains it. It joins the station label, today's date and the time of day with " : "
            ' separators.
            Form1.ListBox1.Items.Add("RFM : " & Today & " : " & TimeOfDay)
            Dim Lista As Object
            ' Every list item is written on its own line in list order, so the file ends up
            ' mirroring the list exactly.
            For Each Lista In Form1.ListBox1.Items
                sw.WriteLine(Lista)

            Next
            ' Closing flushes the buffered text and releases the file, so the next call can reopen
            ' it for writing.
            sw.Close()
            Me.Text = "lecteur média: RFM"
            TextBox1.Text = "RFM"
            ' Swapping the pictures and the menu states marks the form as playing: Play is
            ' disabled while Pause, Stop, Vitesse and Aller are enabled.
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True

        ElseIf ComboBox1.SelectedItem = "Virgin Radio" Then

            ' Each built-in branch repeats the same steps, and only the stream address and the
            ' label differ. Any change to those steps has to be made in every branch.
            AxWindowsMediaPlayer1.URL = "http://vr-live-mp3-128.scdn.arkena.com/virginradio.mp3"
            Form1.ListBox1.Items.Add("Virgin Radio : " & Today & " : " & TimeOfDay)
            Dim Lista As Object
            For Each Lista In Form1.ListBox1.Items
                sw.WriteLine(Lista)

            Next
            sw.Close()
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

            AxWindowsMediaPlayer1.URL = "http://chai5she.cdn.dvmr.fr/rmcinfo"
            Form1.ListBox1.Items.Add("RMC : " & Today & " : " & TimeOfDay)
            Dim Lista As Object
            For Each Lista In Form1.ListBox1.Items
                sw.WriteLine(Lista)

            Next
            sw.Close()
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

            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30201/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("Chérie : " & Today & " : " & TimeOfDay)
            Dim Lista As Object
            For Each Lista In Form1.ListBox1.Items
                sw.WriteLine(Lista)
            Next
            sw.Close()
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
            Dim Lista As Object
            For Each Lista In Form1.ListBox1.Items
                sw.WriteLine(Lista)

            Next
            sw.Close()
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

            AxWindowsMediaPlayer1.URL = "http://cdn.nrjaudio.fm/audio1/fr/30001/mp3_128.mp3?origine=fluxradios"
            Form1.ListBox1.Items.Add("NRJ France : " & Today & " : " & TimeOfDay)
            Dim Lista As Object
            For Each Lista In Form1.ListBox1.Items
                sw.WriteLine(Lista)

            Next
            sw.Close()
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
            Dim Lista As Object
            For Each Lista In Form1.ListBox1.Items
                sw.WriteLine(Lista)

            Next
            sw.Close()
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
            Dim Lista As Object
            For Each Lista In Form1.ListBox1.Items

                sw.WriteLine(Lista)

            Next
            sw.Close()
            Me.Text = "lecteur média: France Info"
            TextBox1.Text = "France Info"
            PictureBox3.Hide()
            PictureBox2.Show()
            ' The menu items are set in a different order here, but the end state matches the
            ' other branches.
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True

        ElseIf ComboBox1.SelectedItem = "Fun Radio France" Then

            AxWindowsMediaPlayer1.URL = "http://streaming.radio.funradio.fr/fun-1-48-192"
            Form1.ListBox1.Items.Add("Fun Radio France : " & Today & " : " & TimeOfDay)
            Dim Lista As Object
            For Each Lista In Form1.ListBox1.Items
                sw.WriteLine(Lista)

            Next
            sw.Close()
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
            Dim Lista As Object
            For Each Lista In Form1.ListBox1.Items

                sw.WriteLine(Lista)

            Next
            sw.Close()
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

            AxWindowsMediaPlayer1.URL = "http://stream.ouifm.fr/ouifm-high.mp3"
            Form1.ListBox1.Items.Add("Ouï FM : " & Today & " : " & TimeOfDay)
            Dim Lista As Object
            For Each Lista In Form1.ListBox1.Items

                sw.WriteLine(Lista)

            Next
            sw.Close()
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

            Try
                ' The path is built by plain concatenation, so radio must end with a path
                ' separator. For example, an item "Jazz" reads radio & "Jazz\flux.txt". Only the
                ' first line of that file is used, as the stream address.
                Dim lignes As String() = System.IO.File.ReadAllLines(radio & ComboBox1.SelectedItem & "\flux.txt")
                AxWindowsMediaPlayer1.URL = lignes(0)
            Catch
                ' This is reached if the file cannot be read or has no lines, in which case
                ' lignes(0) raises. Opening the writer has already cleared the history file, so
                ' the list is rewritten without a new entry and the writer is closed. The original
                ' exception is then rethrown to the caller.
                For Each StrItem As Object In Form1.ListBox1.Items
                    sw.WriteLine(StrItem)
                Next
                sw.Close()
                Throw
            End Try
            ' This line runs only after an address was read, so a failed lookup never adds an
            ' entry to the history.
            Form1.ListBox1.Items.Add(ComboBox1.SelectedItem & " : " & Today & " : " & TimeOfDay)

            Dim Lista As Object
            For Each Lista In Form1.ListBox1.Items
                sw.WriteLine(Lista)
            Next
            sw.Close()
            ' The title shows the selected name, taken directly from the item.
            Me.Text = "lecteur média: " & ComboBox1.SelectedItem

            ' Unlike the built-in branches, TextBox1 gets the fixed text "radio" rather than the
            ' station name.
            TextBox1.Text = "radio"


            ' This sets the same playing state as the built-in branches.
            PictureBox3.Hide()
            PictureBox2.Show()
            PlayToolStripMenuItem.Enabled = False
            PauseToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = True
            VitesseToolStripMenuItem.Enabled = True
            AllerToolStripMenuItem.Enabled = True
        End If


    End Sub

End Class
