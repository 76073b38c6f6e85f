' Shows and edits the parental-control options of the current profile (nomprofils). On load it
' reads an accent colour from the file at couleur, a theme from the file at théme, and seven 0/1
' options from the file at optioncontrleparantal. Each of the seven switches mirrors its state
' into one integer flag through its CheckedChanged handler. On closing, the flags are written back
' to the same file in a fixed order and applied to controls on Form1, Form3, Form8, Form12 and
' Form21, so that order must match the order Load reads them in.
Imports System.ComponentModel
Imports System.IO
Imports Guna.UI.WinForms

Public Class Form22


    ''' <summary>
    ''' One flag per switch, in file order: br for switch 1 through bm for switch 7. Each holds 0 or
    ''' 1 and starts at 0, so a switch that Load leaves unchecked is saved as 0.
    ''' </summary>
    Dim br As Integer = 0
    Dim bf As Integer = 0
    Dim bs As Integer = 0
    Dim bl As Integer = 0
    Dim bps As Integer = 0
    Dim bds As Integer = 0
    Dim bm As Integer = 0

    Private Sub Form22_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' TabPage18 is taken out of Form3 while this form is open. Closing adds it back unless
        ' switch 4 is on.
        Form3.ChromeTabcontrol1.TabPages.Remove(Form3.TabPage18)
        Label1.Text = "Controle parentaux pour: " & nomprofils
        GunaCirclePictureBox1.Image = Form3.GunaCirclePictureBox1.Image

        ' The file must have at least one line, and that line must be numeric, because VB converts
        ' it for the comparison with 0 to 3. A value outside 0 to 3 leaves the switches in their
        ' designer colours.
        Dim tableauligne3() As String = IO.File.ReadAllLines(couleur)
        If tableauligne3(0) = 0 Then
            ' Value 0 selects orange. Both FillColor and CheckedOnColor are set on every switch so
            ' that the checked and filled states agree.
            GunaGoogleSwitch1.CheckedOnColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch1.FillColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch2.FillColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch2.CheckedOnColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch3.FillColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch3.CheckedOnColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch4.FillColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch4.CheckedOnColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch5.FillColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch5.CheckedOnColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch6.FillColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch6.CheckedOnColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch7.FillColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch7.CheckedOnColor = Color.FromArgb(255, 128, 0)
        ElseIf tableauligne3(0) = 1 Then
            GunaGoogleSwitch1.CheckedOnColor = Color.Green
            GunaGoogleSwitch1.FillColor = Color.Green
            GunaGoogleSwitch2.FillColor = Color.Green
            GunaGoogleSwitch2.CheckedOnColor = Color.Green
            GunaGoogleSwitch3.FillColor = Color.Green
            GunaGoogleSwitch3.CheckedOnColor = Color.Green
            GunaGoogleSwitch4.FillColor = Color.Green
            GunaGoogleSwitch4.CheckedOnColor = Color.Green
            GunaGoogleSwitch5.FillColor = Color.Green
            GunaGoogleSwitch5.CheckedOnColor = Color.Green
            GunaGoogleSwitch6.FillColor = Color.Green
            GunaGoogleSwitch6.CheckedOnColor = Color.Green
            GunaGoogleSwitch7.FillColor = Color.Green
            GunaGoogleSwitch7.CheckedOnColor = Color.Green
        ElseIf tableauligne3(0) = 2 Then
            GunaGoogleSwitch1.CheckedOnColor = Color.Blue
            GunaGoogleSwitch1.FillColor = Color.Blue
            GunaGoogleSwitch2.FillColor = Color.Blue
            GunaGoogleSwitch2.CheckedOnColor = Color.Blue
            GunaGoogleSwitch3.FillColor = Color.Blue
            GunaGoogleSwitch3.CheckedOnColor = Color.Blue
            GunaGoogleSwitch4.FillColor = Color.Blue
            GunaGoogleSwitch4.CheckedOnColor = Color.Blue
            GunaGoogleSwitch5.FillColor = Color.Blue
            GunaGoogleSwitch5.CheckedOnColor = Color.Blue
            GunaGoogleSwitch6.FillColor = Color.Blue
            GunaGoogleSwitch6.CheckedOnColor = Color.Blue
            GunaGoogleSwitch7.FillColor = Color.Blue
            GunaGoogleSwitch7.CheckedOnColor = Color.Blue
        ElseIf tableauligne3(0) = 3 Then
            GunaGoogleSwitch1.CheckedOnColor = Color.Red
            GunaGoogleSwitch1.FillColor = Color.Red
            GunaGoogleSwitch2.FillColor = Color.Red
            GunaGoogleSwitch2.CheckedOnColor = Color.Red
            GunaGoogleSwitch3.FillColor = Color.Red
            GunaGoogleSwitch3.CheckedOnColor = Color.Red
            GunaGoogleSwitch4.FillColor = Color.Red
            GunaGoogleSwitch4.CheckedOnColor = Color.Red
            GunaGoogleSwitch5.FillColor = Color.Red
            GunaGoogleSwitch5.CheckedOnColor = Color.Red
            GunaGoogleSwitch6.FillColor = Color.Red
            GunaGoogleSwitch6.CheckedOnColor = Color.Red
            GunaGoogleSwitch7.FillColor = Color.Red
            GunaGoogleSwitch7.CheckedOnColor = Color.Red
        End If

        Dim tableauligne As String() = IO.File.ReadAllLines(théme)
        ' Only theme 2 changes anything: a dark grey background with white labels. Any other value
        ' keeps the designer defaults.
        If tableauligne(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White
            Label8.ForeColor = Color.White
        End If


        Dim tableauligne2() As String = IO.File.ReadAllLines(optioncontrleparantal)
        If tableauligne2(0) = 1 Then
            GunaGoogleSwitch1.Checked = True
        End If
        If tableauligne2(1) = 1 Then
            GunaGoogleSwitch2.Checked = True
        End If
        If tableauligne2(2) = 1 Then
            GunaGoogleSwitch3.Checked = True
        End If
        If tableauligne2(3) = 1 Then
            GunaGoogleSwitch4.Checked = True
        End If
        If tableauligne2(4) = 1 Then
            GunaGoogleSwitch5.Checked = True
        End If
        If tableauligne2(5) = 1 Then
            GunaGoogleSwitch6.Checked = True
        End If
        If tableauligne2(6) = 1 Then
            GunaGoogleSwitch7.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on every close of the form. It first persists the flags, then pushes them onto the
    ''' other forms' controls.
    ''' </summary>
    Private Sub Form22_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' A StreamWriter opened on a path without the append flag replaces the file's contents.
        ' The seven WriteLine calls below then give exactly the seven lines that Load expects.
        Dim FilestreamoptionControleparantal As New StreamWriter(optioncontrleparantal)

        FilestreamoptionControleparantal.WriteLine(br)
        FilestreamoptionControleparantal.WriteLine(bf)
        FilestreamoptionControleparantal.WriteLine(bs)
        FilestreamoptionControleparantal.WriteLine(bl)
        FilestreamoptionControleparantal.WriteLine(bps)
        FilestreamoptionControleparantal.WriteLine(bds)
        FilestreamoptionControleparantal.WriteLine(bm)

        ' Closing the writer flushes the data to disk before any other form is touched.
        FilestreamoptionControleparantal.Close()

        ' br = 1 locks Form1's ComboBox1 and Button3 and Form8's ComboBox1. Any other value
        ' unlocks them.
        If br = 1 Then
            Form1.ComboBox1.Enabled = False
            Form1.Button3.Enabled = False
            Form8.ComboBox1.Enabled = False
        Else
            Form1.ComboBox1.Enabled = True
            Form1.Button3.Enabled = True
            Form8.ComboBox1.Enabled = True
        End If

        ' bf = 1 hides Form1's film streaming menu item, and 0 shows it again.
        If bf = 1 Then
            Form1.FilmStreamingToolStripMenuItem.Visible = False
        Else
            Form1.FilmStreamingToolStripMenuItem.Visible = True
        End If

        ' bs = 1 hides Form1's series streaming menu item.
        If bs = 1 Then
            Form1.SériesStreamingToolStripMenuItem.Visible = False
        Else
            Form1.SériesStreamingToolStripMenuItem.Visible = True
        End If

        ' Load already removed TabPage18, so the Else branch restores it. With bl = 1 the Remove
        ' call finds it absent and the tab simply stays hidden.
        If bl = 1 Then
            Form3.ChromeTabcontrol1.TabPages.Remove(Form3.TabPage18)
        Else
            Form3.ChromeTabcontrol1.TabPages.Add(Form3.TabPage18)
        End If

        ' bps = 1 hides the playlist store item on Form12.
        If bps = 1 Then
            Form12.PlaylistStoreToolStripMenuItem.Visible = False
        Else
            Form12.PlaylistStoreToolStripMenuItem.Visible = True
        End If

        ' bds = 1 hides the dictation menu item on Form21.
        If bds = 1 Then
            Form21.DictéToolStripMenuItem.Visible = False
        Else
            Form21.DictéToolStripMenuItem.Visible = True
        End If

        ' bm = 1 hides Form1's music streaming item.
        If bm = 1 Then
            Form1.MusiqueStreamingToolStripMenuItem1.Visible = False
        Else
            Form1.MusiqueStreamingToolStripMenuItem1.Visible = True
        End If

        ' Under Mono a window disabled by this modal one does not close.
        Form23.Enabled = True
        ' Form23 is closed every time this form closes, after it has been re-enabled above.
        Form23.Close()
    End Sub

    ''' <summary>
    ''' All seven handlers follow the same pattern, mapping Checked to 1 and unchecked to 0. These
    ''' handlers are the only place the flags change after their initial value.
    ''' </summary>
    Private Sub GunaGoogleSwitch1_CheckedChanged(sender As Object, e As EventArgs) Handles GunaGoogleSwitch1.CheckedChanged
        If GunaGoogleSwitch1.Checked = True Then
            br = 1
        Else
            br = 0
        End If
    End Sub
    Private Sub GunaGoogleSwitch2_CheckedChanged(sender As Object, e As EventArgs) Handles GunaGoogleSwitch2.CheckedChanged
        If GunaGoogleSwitch2.Checked = True Then
            bf = 1
        Else
            bf = 0
        End If
    End Sub
    Private Sub GunaGoogleSwitch3_CheckedChanged(sender As Object, e As EventArgs) Handles GunaGoogleSwitch3.CheckedChanged
        If GunaGoogleSwitch3.Checked = True Then
            bs = 1
        Else
            bs = 0
        End If
    End Sub
    ''' <summary>
    ''' Switch 4 drives bl, which decides whether Form3 gets TabPage18 back when this form closes.
    ''' </summary>
    Private Sub GunaGoogleSwitch4_CheckedChanged(sender As Object, e As EventArgs) Handles GunaGoogleSwitch4.CheckedChanged
        If GunaGoogleSwitch4.Checked = True Then
            bl = 1
        Else
            bl = 0
        End If
    End Sub
    Private Sub GunaGoogleSwitch5_CheckedChanged(sender As Object, e As EventArgs) Handles GunaGoogleSwitch5.CheckedChanged
        If GunaGoogleSwitch5.Checked = True Then
            bps = 1
        Else
            bps = 0
        End If
    End Sub
    Private Sub GunaGoogleSwitch6_CheckedChanged(sender As Object, e As EventArgs) Handles GunaGoogleSwitch6.CheckedChanged
        If GunaGoogleSwitch6.Checked = True Then
            bds = 1
        Else
            bds = 0
        End If
    End Sub
    ''' <summary>
    ''' Switch 7 drives bm, the last flag written on closing and the seventh line read on load.
    ''' </summary>
    Private Sub GunaGoogleSwitch7_CheckedChanged(sender As Object, e As EventArgs) Handles GunaGoogleSwitch7.CheckedChanged
        If GunaGoogleSwitch7.Checked = True Then
            bm = 1
        Else
            bm = 0
        End If
    End Sub

End Class
