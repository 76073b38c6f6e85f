' Shows a window that reads typed or loaded text aloud through the Windows SAPI voice, with one
' slider for volume and one for speaking rate. On load it reads a theme file whose path comes from
' variable.théme. If that file's first line equals 2, it recolors the form and its menu tree dark;
' it then writes French captions, starts Timer1 and shows the slider values in Label1 and Label2.
' Each click on Button1 builds a new SpVoice object and passes it the current slider values and
' the text box contents. Timer1 calls fr on every tick, so the French captions are rewritten for
' as long as the timer runs, including after any call to en. The menu entries hide the window,
' minimize it, load a text file into the box or end the whole process.
Partial Public Class Form28
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: colors are applied first, then captions through fr, and only then does
    ''' Timer1 start, so the first tick finds the captions already set; the two labels are filled
    ''' last so they show the sliders' starting positions before any Scroll event fires.
    ''' </summary>
    Private Sub Form28_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ReadAllLines throws if the file named by variable.théme is missing or unreadable, and
        ' nothing here catches it; an empty file yields a zero-length array, so reading théme(0)
        ' on the next line would throw IndexOutOfRangeException and stop the load.
        Dim théme() As String = IO.File.ReadAllLines(variable.théme)
        ' The String is compared with the Integer 2 by converting the line to a number, so a first
        ' line of 2 or 02 selects the dark theme; any other number keeps the designer colors, and
        ' text that cannot be converted to a number throws InvalidCastException.
        If théme(0) = 2 Then
            ' FromArgb with three components gives an opaque color with red, green and blue each
            ' at 64 out of 255, a dark grey used as the background for every control below, paired
            ' with white text so the contrast stays readable.
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            ' TrackBar1 and TrackBar2 are not in this list, so they keep their designer colors in
            ' both themes.
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
            ' Setting the MenuStrip colors its own bar; each drop-down entry is a separate
            ' ToolStripMenuItem, and every one is recolored individually below so it opens with
            ' the same dark background and white text.
            MenuStrip1.BackColor = Color.FromArgb(64, 64, 64)
            MenuStrip1.ForeColor = Color.White
            OuvrirUnTexteToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            OuvrirUnTexteToolStripMenuItem.ForeColor = Color.White
            VolumeToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            VolumeToolStripMenuItem.ForeColor = Color.White
            VitesseToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            VitesseToolStripMenuItem.ForeColor = Color.White
            QuitterToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            QuitterToolStripMenuItem.ForeColor = Color.White
            ToutQuitterToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            ToutQuitterToolStripMenuItem.ForeColor = Color.White
            QuitterLireUnTexteToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            QuitterLireUnTexteToolStripMenuItem.ForeColor = Color.White
            MinimiserToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            MinimiserToolStripMenuItem.ForeColor = Color.White
            Vitesse0ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            Vitesse0ToolStripMenuItem.ForeColor = Color.White
            VitesseToolStripMenuItem1.BackColor = Color.FromArgb(64, 64, 64)
            VitesseToolStripMenuItem1.ForeColor = Color.White
            VitesseToolStripMenuItem2.BackColor = Color.FromArgb(64, 64, 64)
            VitesseToolStripMenuItem2.ForeColor = Color.White
            ' The numbered entries are set one by one with no loop, so an entry added to the menu
            ' in the designer keeps its designer colors in dark mode unless a matching pair of
            ' lines is added to this block.
            ToolStripMenuItem102.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem102.ForeColor = Color.White
            ToolStripMenuItem103.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem103.ForeColor = Color.White
            ToolStripMenuItem104.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem104.ForeColor = Color.White
            ToolStripMenuItem105.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem105.ForeColor = Color.White
            ToolStripMenuItem106.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem106.ForeColor = Color.White
            ToolStripMenuItem107.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem107.ForeColor = Color.White
            ToolStripMenuItem108.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem108.ForeColor = Color.White
            ToolStripMenuItem109.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem109.ForeColor = Color.White
            ToolStripMenuItem110.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem110.ForeColor = Color.White
            ToolStripMenuItem111.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem111.ForeColor = Color.White
            ToolStripMenuItem112.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem112.ForeColor = Color.White
            ToolStripMenuItem113.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem113.ForeColor = Color.White
            ToolStripMenuItem114.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem114.ForeColor = Color.White
            ToolStripMenuItem115.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem115.ForeColor = Color.White
            ToolStripMenuItem116.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem116.ForeColor = Color.White
            ToolStripMenuItem117.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem117.ForeColor = Color.White
            ToolStripMenuItem118.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem118.ForeColor = Color.White
            ToolStripMenuItem119.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem119.ForeColor = Color.White
            ToolStripMenuItem120.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem120.ForeColor = Color.White
            ToolStripMenuItem121.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem121.ForeColor = Color.White
            ' Entries are set in pairs, background first and then text color; the order between
            ' controls does not matter, because the form is not shown until the load handler
            ' returns.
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
            A80ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A80ToolStripMenuItem.ForeColor = Color.White
            A90ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A90ToolStripMenuItem.ForeColor = Color.White
            A100ToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            A100ToolStripMenuItem.ForeColor = Color.White
            ToolStripMenuItem2.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem2.ForeColor = Color.White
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
        Else

        End If
        ' fr runs for both themes; since the Else branch is empty, the light theme relies entirely
        ' on the colors set in the designer.
        Call fr()
        ' Once started, Timer1 re-runs fr at each tick, as shown in Timer1_Tick below.
        Timer1.Start()
        ' The Integer values are converted to text implicitly; for example, a slider sitting at 50
        ' makes the label show 50.
        Label1.Text = TrackBar1.Value
        Label2.Text = TrackBar2.Value
    End Sub
    ''' <summary>
    ''' Speaks the text box contents with the current slider settings; a new SAPI voice is created
    ''' on every click and stored in sapi, replacing whatever object that variable held before.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' CreateObject late-binds the COM class by its ProgID, so the members used in the With
        ' block are resolved only at run time, and a member name that SpVoice lacks fails when
        ' executed rather than at compile time.
        sapi = CreateObject("sapi.spvoice")
        With sapi
            ' SpVoice works with Volume from 0 to 100 and Rate from -10 to 10, so the slider
            ' ranges should match those bounds; for example, TrackBar1 at 80 and TrackBar2 at 2
            ' give a fairly loud, slightly faster voice.
            .volume = TrackBar1.Value
            .Rate = TrackBar2.Value
            ' Called without flags, Speak runs synchronously, so the form does not repaint or
            ' respond, and Timer1 ticks wait, until the whole text has been spoken; an empty text
            ' box produces no speech.
            .speak(TextBox1.Text)
        End With
    End Sub
    ''' <summary>
    ''' Keeps Label1 in step with the volume slider while it is dragged; the value used for speech
    ''' is read again from TrackBar1 at each click, so the label is display only.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        Label1.Text = TrackBar1.Value
    End Sub
    ''' <summary>
    ''' Follows the same pattern as the volume slider, mirroring the rate slider's value into Label2
    ''' as it moves.
    ''' </summary>
    Private Sub TrackBar2_Scroll(sender As Object, e As EventArgs) Handles TrackBar2.Scroll
        Label2.Text = TrackBar2.Value
    End Sub
    ''' <summary>
    ''' Only empties the text box; the slider positions and the last voice object stay as they are.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TextBox1.Clear()
    End Sub
    ''' <summary>
    ''' Hides rather than closes, so this form instance, with its text and slider positions, is
    ''' still there when shown again; Timer1 keeps ticking while the form is hidden.
    ''' </summary>
    Private Sub QuitterLireUnTexteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterLireUnTexteToolStripMenuItem.Click
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Ends the whole application, not only this window.
    ''' </summary>
    Private Sub ToutQuitterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToutQuitterToolStripMenuItem.Click
        ' The tray icon on Form1's default instance is hidden before End because End stops the
        ' process at once without disposing forms, and an icon left visible can stay in the
        ' notification area until the mouse passes over it.
        Form1.NotifyIcon1.Visible = False
        End
    End Sub
    ''' <summary>
    ''' Minimizes this window only; other forms keep their state.
    ''' </summary>
    Private Sub MinimiserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinimiserToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Cancelling the dialog leaves the current text untouched; on OK the whole file replaces the
    ''' text box contents rather than being appended.
    ''' </summary>
    Private Sub OuvrirUnTexteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OuvrirUnTexteToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' ReadAllText detects a byte-order mark and otherwise decodes the file as UTF-8; if
            ' the chosen file cannot be read, it throws, and nothing here catches the exception.
            TextBox1.Text = IO.File.ReadAllText(OpenFileDialog1.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Runs after the form has closed and calls Hide on it, the same action taken by the menu entry
    ''' that leaves this window.
    ''' </summary>
    Private Sub Form28_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Writes French captions for the title, the menu entries, Label4 and both buttons; Label1 and
    ''' Label2 are left alone because they hold slider values that other handlers in this class set.
    ''' </summary>
    Sub fr()
        Me.Text = "lire un texte"
        FichierToolStripMenuItem.Text = "fichier"
        OuvrirUnTexteToolStripMenuItem.Text = "ouvrir un texte"
        QuitterToolStripMenuItem.Text = "quitter"
        QuitterLireUnTexteToolStripMenuItem.Text = "quitter lire un texte"
        ToutQuitterToolStripMenuItem.Text = "tout quitter"
        ' This caption keeps a trailing space, unlike the matching window caption written by en.
        FenêtreToolStripMenuItem.Text = "fenêtre "
        MinimiserToolStripMenuItem.Text = "minimiser"
        Label4.Text = "vitesse"
        Button1.Text = "Lire"
        Button2.Text = "éffacer le texte"
    End Sub
    ''' <summary>
    ''' Writes English captions to exactly the controls that fr sets, so either method can be
    ''' applied over the other; while Timer1 runs, the next tick calls fr and puts the French
    ''' captions back.
    ''' </summary>
    Sub en()
        Me.Text = "read a text"
        FichierToolStripMenuItem.Text = "file"
        OuvrirUnTexteToolStripMenuItem.Text = "open a text"
        QuitterToolStripMenuItem.Text = "to leave"
        QuitterLireUnTexteToolStripMenuItem.Text = "leave read a text"
        ToutQuitterToolStripMenuItem.Text = "quit everything"
        FenêtreToolStripMenuItem.Text = "window"
        MinimiserToolStripMenuItem.Text = "minimize"
        Label4.Text = "speed"
        Button1.Text = "Read"
        Button2.Text = "erase the text"
    End Sub
    ''' <summary>
    ''' Each tick re-applies the French captions through fr, which writes the same strings again;
    ''' Form28_Load starts the timer and nothing in this class stops it, so this repeats whether the
    ''' form is visible or hidden.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Call fr()

    End Sub
End Class
