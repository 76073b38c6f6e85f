Imports System.IO

Partial Public Class Form8
    Inherits Form

    ''' <summary>
    ''' Applies the dark theme if chosen, fills the station list, and restores the saved volume,
    ''' always-on-top and list-visibility settings before starting Timer1. Any failure while reading
    ''' the files stops the load partway through.
    ''' </summary>
    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This array receives only the theme file. The settings file goes into the separate
        ' settingsLines array declared further down, so the two reads never overwrite each other.
        Dim lines() As String

        ' ReadAllLines throws if the theme file does not exist. An empty file gives a zero-length
        ' array, and lines(0) on the next line then throws IndexOutOfRangeException.
        lines = File.ReadAllLines(variable.théme)
        ' lines(0) is text compared with the number 2, so VB converts it to a number first. "2" or
        ' "2.0" select the dark theme, and any other number keeps the designer colors. Text that
        ' is not a number throws InvalidCastException.
        If lines(0) = 2 Then
            ' Dropdown menu items sit on their own dropdown, so the menu strip's colors do not
            ' reach them. Each item is colored one by one here. A menu item added in the designer
            ' stays light in the dark theme unless it is also added to this list.
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ' Every dark background in this block uses the same gray, 64 for each of red, green
            ' and blue, with white text. That matches the dark colors the other windows set from
            ' the same theme file. The form's BackColor is set but its ForeColor is not, so each
            ' control that shows text gets its own ForeColor.
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            ' The five picture boxes get only a background color, since no text is drawn on them.
            ' PictureBox5 is hidden near the end of this method in both themes, so its color
            ' matters only if it is shown again.
            PictureBox1.BackColor = Color.FromArgb(64, 64, 64)
            PictureBox2.BackColor = Color.FromArgb(64, 64, 64)
            PictureBox3.BackColor = Color.FromArgb(64, 64, 64)
            PictureBox4.BackColor = Color.FromArgb(64, 64, 64)
            PictureBox5.BackColor = Color.FromArgb(64, 64, 64)

            ' Label1 carries the volume text. That text is written near the end of this method and
            ' again after each volume menu click. Its colors are set only here, and those text
            ' updates leave them as they are.
            Label1.ForeColor = Color.White
            Label1.BackColor = Color.FromArgb(64, 64, 64)


            ' Only the background is set on the track bar. It is disabled just after the suite
            ' label, so in both themes it ends the load disabled.
            GunaMetroTrackBar1.BackColor = Color.FromArgb(64, 64, 64)

            ' The strip gets a white ForeColor as well as the gray background, so text drawn
            ' directly on the bar stays readable against it.
            MenuStrip1.BackColor = Color.FromArgb(64, 64, 64)
            MenuStrip1.ForeColor = Color.White

            ' The station list is colored even though the settings file read below may hide it. If
            ' it is shown later, it already has the dark colors.
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.ForeColor = Color.White

            OuvrirUneMusiqueToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            OurirLeOptionToolStripMenuItem.ForeColor = Color.White

            ' From here each menu item gets its own BackColor and ForeColor pair. The two
            ' properties are independent, so the order within a pair does not change the result.
            OptionToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            OptionToolStripMenuItem.ForeColor = Color.White

            OuvrirUneMusiqueToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            OuvrirUneMusiqueToolStripMenuItem.ForeColor = Color.White

            OurirLeOptionToolStripMenuItem.ForeColor = Color.White
            OurirLeOptionToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)

            AfficherLesFavorisToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            AfficherLesFavorisToolStripMenuItem.ForeColor = Color.White

            FenêtreToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            FenêtreToolStripMenuItem.ForeColor = Color.White

            MinimizerToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            MinimizerToolStripMenuItem.ForeColor = Color.White

            QuitterToolStripMenuItem.ForeColor = Color.White
            QuitterToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)

            ToutQuiterToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            ToutQuiterToolStripMenuItem.ForeColor = Color.White

            MédiaToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            MédiaToolStripMenuItem.ForeColor = Color.White

            VolumeToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            VolumeToolStripMenuItem.ForeColor = Color.White

            AjoutterAuFavorisToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            AjoutterAuFavorisToolStripMenuItem.ForeColor = Color.White

            InformationDuMédiaToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            InformationDuMédiaToolStripMenuItem.ForeColor = Color.White

            ' Play, Pause and Stop are disabled further down in both themes. Disabling them does
            ' not undo the colors set here, so they already match the dark theme when they are
            ' enabled.
            PlayToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            PlayToolStripMenuItem.ForeColor = Color.White

            PauseToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            PauseToolStripMenuItem.ForeColor = Color.White

            StopToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            StopToolStripMenuItem.ForeColor = Color.White

            ' Vitesse and Aller are also disabled near the end of this method. The colors set here
            ' stay on them while they are disabled and after they are enabled.
            VitesseToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            VitesseToolStripMenuItem.ForeColor = Color.White

            AllerToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            AllerToolStripMenuItem.ForeColor = Color.White

            QuitteLeMiniLecteurToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            QuitteLeMiniLecteurToolStripMenuItem.ForeColor = Color.White

            NormalToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            NormalToolStripMenuItem.ForeColor = Color.White

            AllerÀToolStripMenuItem.ForeColor = Color.White
            AllerÀToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)

            AvanceNormalToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            AvanceNormalToolStripMenuItem.ForeColor = Color.White

            AvanceRapiteToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            AvanceRapiteToolStripMenuItem.ForeColor = Color.White


            MinutesToolStripMenuItem1.BackColor = Color.FromArgb(64, 64, 64)
            MinutesToolStripMenuItem1.ForeColor = Color.White

            MinutesToolStripMenuItem2.BackColor = Color.FromArgb(64, 64, 64)
            MinutesToolStripMenuItem2.ForeColor = Color.White

            MinutesToolStripMenuItem3.BackColor = Color.FromArgb(64, 64, 64)
            MinutesToolStripMenuItem3.ForeColor = Color.White

            MinutesToolStripMenuItem4.BackColor = Color.FromArgb(64, 64, 64)
            MinutesToolStripMenuItem4.ForeColor = Color.White

            HeuresToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            HeuresToolStripMenuItem.ForeColor = Color.White

            MinutesToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            MinutesToolStripMenuItem.ForeColor = Color.White

            ' VolumeToolStripMenuItem1 is a different item from VolumeToolStripMenuItem colored
            ' above, so it needs its own pair.
            VolumeToolStripMenuItem1.BackColor = Color.FromArgb(64, 64, 64)
            VolumeToolStripMenuItem1.ForeColor = Color.White

            VolumeMuteToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            VolumeMuteToolStripMenuItem.ForeColor = Color.White

            A10ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A10ToolStripMenuItem.ForeColor = Color.White

            A20ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A20ToolStripMenuItem.ForeColor = Color.White

            A30ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A30ToolStripMenuItem.ForeColor = Color.White

            A40ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A40ToolStripMenuItem.ForeColor = Color.White

            A50ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A50ToolStripMenuItem.ForeColor = Color.White


            A60ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A60ToolStripMenuItem.ForeColor = Color.White

            A70ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A70ToolStripMenuItem.ForeColor = Color.White

            A90ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A90ToolStripMenuItem.ForeColor = Color.White

            A100ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A100ToolStripMenuItem.ForeColor = Color.White

            ' ToolStripMenuItem2 through ToolStripMenuItem102 follow, one pair each, with every
            ' number from 2 to 102 present.
            ToolStripMenuItem2.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem2.ForeColor = Color.White

            ' ToolStripMenuItem3 to ToolStripMenuItem7 are the items whose Click handlers at the
            ' end of this file set the volume to 1 to 5 percent.
            ToolStripMenuItem3.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem3.ForeColor = Color.White

            ToolStripMenuItem4.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem4.ForeColor = Color.White

            ToolStripMenuItem5.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem5.ForeColor = Color.White

            ToolStripMenuItem6.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem6.ForeColor = Color.White

            ToolStripMenuItem7.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem7.ForeColor = Color.White

            ToolStripMenuItem8.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem8.ForeColor = Color.White

            ToolStripMenuItem9.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem9.ForeColor = Color.White

            ToolStripMenuItem10.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem10.ForeColor = Color.White

            ToolStripMenuItem11.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem11.ForeColor = Color.White

            ToolStripMenuItem12.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem12.ForeColor = Color.White

            ToolStripMenuItem13.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem13.ForeColor = Color.White

            ToolStripMenuItem14.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem14.ForeColor = Color.White

            ToolStripMenuItem15.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem15.ForeColor = Color.White

            ToolStripMenuItem16.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem16.ForeColor = Color.White

            ToolStripMenuItem17.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem17.ForeColor = Color.White

            ToolStripMenuItem18.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem18.ForeColor = Color.White

            ToolStripMenuItem19.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem19.ForeColor = Color.White

            ToolStripMenuItem20.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem20.ForeColor = Color.White


            ToolStripMenuItem21.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem21.ForeColor = Color.White

            ToolStripMenuItem22.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem22.ForeColor = Color.White

            ToolStripMenuItem23.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem23.ForeColor = Color.White

            ToolStripMenuItem24.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem24.ForeColor = Color.White

            ToolStripMenuItem25.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem25.ForeColor = Color.White

            ToolStripMenuItem26.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem26.ForeColor = Color.White

            ToolStripMenuItem27.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem27.ForeColor = Color.White

            ToolStripMenuItem28.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem28.ForeColor = Color.White

            ToolStripMenuItem29.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem29.ForeColor = Color.White

            ToolStripMenuItem30.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem30.ForeColor = Color.White

            ToolStripMenuItem31.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem31.ForeColor = Color.White

            ToolStripMenuItem32.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem32.ForeColor = Color.White

            ToolStripMenuItem33.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem33.ForeColor = Color.White

            ToolStripMenuItem34.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem34.ForeColor = Color.White

            ToolStripMenuItem35.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem35.ForeColor = Color.White

            ToolStripMenuItem36.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem36.ForeColor = Color.White

            ToolStripMenuItem37.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem37.ForeColor = Color.White

            ToolStripMenuItem38.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem38.ForeColor = Color.White

            ToolStripMenuItem39.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem39.ForeColor = Color.White

            ToolStripMenuItem40.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem40.ForeColor = Color.White

            ToolStripMenuItem41.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem41.ForeColor = Color.White

            ToolStripMenuItem42.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem42.ForeColor = Color.White

            ToolStripMenuItem43.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem43.ForeColor = Color.White

            ToolStripMenuItem44.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem44.ForeColor = Color.White

            ToolStripMenuItem45.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem45.ForeColor = Color.White

            ToolStripMenuItem46.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem46.ForeColor = Color.White

            ToolStripMenuItem47.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem47.ForeColor = Color.White

            ToolStripMenuItem48.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem48.ForeColor = Color.White

            ToolStripMenuItem49.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem49.ForeColor = Color.White

            ToolStripMenuItem50.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem50.ForeColor = Color.White

            ToolStripMenuItem51.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem51.ForeColor = Color.White

            ToolStripMenuItem52.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem52.ForeColor = Color.White

            ToolStripMenuItem53.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem53.ForeColor = Color.White

            ToolStripMenuItem54.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem54.ForeColor = Color.White

            ToolStripMenuItem55.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem55.ForeColor = Color.White

            ToolStripMenuItem56.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem56.ForeColor = Color.White

            ToolStripMenuItem57.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem57.ForeColor = Color.White

            ToolStripMenuItem58.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem58.ForeColor = Color.White

            ToolStripMenuItem59.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem59.ForeColor = Color.White

            ToolStripMenuItem60.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem60.ForeColor = Color.White

            ToolStripMenuItem61.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem61.ForeColor = Color.White

            ToolStripMenuItem62.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem62.ForeColor = Color.White

            ToolStripMenuItem63.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem63.ForeColor = Color.White

            ToolStripMenuItem64.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem64.ForeColor = Color.White

            ToolStripMenuItem65.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem65.ForeColor = Color.White

            ToolStripMenuItem66.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem66.ForeColor = Color.White

            ToolStripMenuItem67.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem67.ForeColor = Color.White

            ToolStripMenuItem68.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem68.ForeColor = Color.White

            ToolStripMenuItem69.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem69.ForeColor = Color.White

            ToolStripMenuItem70.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem70.ForeColor = Color.White

            ToolStripMenuItem71.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem71.ForeColor = Color.White

            ToolStripMenuItem72.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem72.ForeColor = Color.White

            ToolStripMenuItem73.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem73.ForeColor = Color.White

            ToolStripMenuItem74.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem74.ForeColor = Color.White

            ToolStripMenuItem75.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem75.ForeColor = Color.White

            ToolStripMenuItem76.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem76.ForeColor = Color.White

            ToolStripMenuItem77.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem77.ForeColor = Color.White

            ToolStripMenuItem78.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem78.ForeColor = Color.White

            ToolStripMenuItem79.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem79.ForeColor = Color.White

            ToolStripMenuItem80.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem80.ForeColor = Color.White

            ToolStripMenuItem81.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem81.ForeColor = Color.White

            ToolStripMenuItem82.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem82.ForeColor = Color.White

            ToolStripMenuItem83.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem83.ForeColor = Color.White

            ToolStripMenuItem84.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem84.ForeColor = Color.White

            ToolStripMenuItem85.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem85.ForeColor = Color.White

            ToolStripMenuItem86.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem86.ForeColor = Color.White

            ToolStripMenuItem87.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem87.ForeColor = Color.White

            ToolStripMenuItem88.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem88.ForeColor = Color.White

            ToolStripMenuItem89.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem89.ForeColor = Color.White

            ToolStripMenuItem90.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem90.ForeColor = Color.White

            ToolStripMenuItem91.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem91.ForeColor = Color.White

            ToolStripMenuItem92.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem92.ForeColor = Color.White

            ToolStripMenuItem93.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem93.ForeColor = Color.White

            ToolStripMenuItem94.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem94.ForeColor = Color.White

            ToolStripMenuItem95.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem95.ForeColor = Color.White

            ToolStripMenuItem96.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem96.ForeColor = Color.White

            ToolStripMenuItem97.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem97.ForeColor = Color.White

            ToolStripMenuItem98.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem98.ForeColor = Color.White

            ToolStripMenuItem99.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem99.ForeColor = Color.White

            ToolStripMenuItem100.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem100.ForeColor = Color.White

            ToolStripMenuItem101.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem101.ForeColor = Color.White

            ToolStripMenuItem102.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem102.ForeColor = Color.White

            ' Jumps over the empty Else. Both themes continue at suite, so everything from there
            ' on runs for light and dark alike.
            GoTo suite
        Else

        End If
suite:
        ' The track bar is disabled on every load. The settings file is read only further down, so
        ' no saved value can change this.
        GunaMetroTrackBar1.Enabled = False

        ' Timer2 starts before the station folder and the settings file are read. If either read
        ' throws, Timer2 is left running and Timer1 is never started.
        Timer2.Start()

        ' The list is cleared first so that running the load again does not duplicate entries. The
        ' ten presets always take indexes 0 to 9, ahead of any user stations.
        ComboBox1.Items.Clear()
        ' Each preset is a plain string with no address attached. The list therefore holds only
        ' the names shown in ComboBox1.
        ComboBox1.Items.Add("RFM")
        ComboBox1.Items.Add("RMC")
        ComboBox1.Items.Add("Chérie")
        ComboBox1.Items.Add("Nostalgie France")
        ComboBox1.Items.Add("NRJ France")
        ComboBox1.Items.Add("Rire & Chansons")
        ComboBox1.Items.Add("France Info")
        ComboBox1.Items.Add("Fun Radio France")
        ComboBox1.Items.Add("RTL")
        ' Ouï FM is the last preset, at index 9. The first folder station, if there is one, takes
        ' index 10.
        ComboBox1.Items.Add("Ouï FM")
        Dim settingsLines() As String
        ' Each subfolder of variable.radio becomes one station named after the folder. Files lying
        ' directly in that folder are ignored. A missing folder throws DirectoryNotFoundException.
        ' A folder with the same name as a preset appears twice in the list.
        For Each subdir As String In IO.Directory.GetDirectories(variable.radio)
            ' FileInfo is used only to take the last path segment. Name returns the folder's own
            ' name for a folder path too.
            Dim dirInfo As New IO.FileInfo(subdir)
            ' Folder stations are appended after the presets in the order GetDirectories returns
            ' them, and that order is not guaranteed to be sorted. For example, if the radio
            ' folder holds subfolders named Jazz and Rock, they take indexes 10 and 11 in whatever
            ' order the file system lists them.
            ComboBox1.Items.Add(dirInfo.Name)
        Next

        ' TextBox1 is hidden on every load, whatever the settings file says, and this method never
        ' shows it again.
        TextBox1.Hide()
        ' settings2 must hold at least three lines, in this order: volume, always-on-top flag,
        ' station-list flag. A shorter file throws at the first missing index below.
        settingsLines = File.ReadAllLines(variable.settings2)
        ' A saved volume of 0 counts as not set. The player keeps the volume it already had, so a
        ' stored 0 never mutes on load. The comparison is numeric, so "0" and "0.0" both match.
        If settingsLines(0) = 0 Then
        Else
            ' The text is converted implicitly to an Integer. For example, "35" gives 35 and
            ' "35.4" is rounded to 35. Non-numeric text throws InvalidCastException.
            AxWindowsMediaPlayer1.settings.volume = settingsLines(0)
        End If
        ' Only a value equal to 1 turns always-on-top on. 0, 2 or any other number turns it off
        ' rather than leaving the current state.
        If settingsLines(1) = 1 Then
            ' For example, a second line of 1 keeps this window above normal windows. A second
            ' line of 0 or 2 leaves it in the normal window order.
            TopMost = True
        Else
            TopMost = False
        End If
        ' The same rule applies to the station list: 1 shows it and any other number hides it.
        If settingsLines(2) = 1 Then
            ' For example, a third line of 1 shows the station list and 0 hides it. Hiding changes
            ' only visibility, so the presets and folder stations added above are still in
            ' ComboBox1.Items.
            ComboBox1.Show()
        Else
            ComboBox1.Hide()
        End If


        ' Play, Pause and Stop in the menu start disabled on every load, whatever the settings
        ' say, so the menu offers none of them right after the form opens.
        PlayToolStripMenuItem.Enabled = False
        PauseToolStripMenuItem.Enabled = False
        StopToolStripMenuItem.Enabled = False
        ' PictureBox2 to PictureBox4 are enabled explicitly on every load, while the playback menu
        ' items just above are disabled.
        PictureBox2.Enabled = True
        PictureBox3.Enabled = True
        PictureBox4.Enabled = True
        ' Vitesse and Aller start disabled together with the playback items, on every load and in
        ' both themes.
        VitesseToolStripMenuItem.Enabled = False
        AllerToolStripMenuItem.Enabled = False
        ' The value is read back from the player rather than the file. When the saved value was 0,
        ' the label then shows the volume the player kept.
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        ' PictureBox5 is hidden at load in both themes. It was still given a dark background
        ' earlier, so it matches the theme if it is shown.
        PictureBox5.Hide()

        ' Turns off the player's own right-click menu, so the only context menu is this form's.
        AxWindowsMediaPlayer1.enableContextMenu = False
        ' Starting Timer1 as the last step means its first tick comes after the station list, the
        ' volume, TopMost and the volume label are all in place.
        Timer1.Start()

    End Sub

    ''' <summary>
    ''' Items 3 to 7 set the volume to the item number minus two. For example, ToolStripMenuItem3
    ''' gives 1% and ToolStripMenuItem7 gives 5%.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ' The player's volume runs from 0 to 100, so 1 here is 1 percent. The handler changes only
        ' the player and does not write settings2, so the next load takes the volume from the
        ' file, not from this choice.
        AxWindowsMediaPlayer1.settings.volume = 1

        ' The label is rebuilt from the player's setting after the change, so it shows the value
        ' the player holds.
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' Same pattern as ToolStripMenuItem3: a fixed value of 2, then the label rebuilt from the
    ''' player.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        AxWindowsMediaPlayer1.settings.volume = 2

        ' The label reads the setting back from the player, so after this click it shows "volume:
        ' 2%".
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
    End Sub

    ''' <summary>
    ''' 3 percent. Like the other items in this group, it leaves the saved volume in settings2
    ''' unchanged.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        AxWindowsMediaPlayer1.settings.volume = 3

        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
    End Sub

    ''' <summary>
    ''' 4 percent, which is the item number 6 minus two, following the rule given on
    ''' ToolStripMenuItem3.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        AxWindowsMediaPlayer1.settings.volume = 4

        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
    End Sub

    ''' <summary>
    ''' ToolStripMenuItem7 is the top of this group at 5 percent. No handler in this file sets a
    ''' higher volume.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        AxWindowsMediaPlayer1.settings.volume = 5

        ' As in the other handlers, the label shows "volume: 5%" after this click.
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
    End Sub

End Class
