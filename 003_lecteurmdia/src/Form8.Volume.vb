Imports WMPLib

Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each preset handler assigns one fixed level and then refreshes the label. The level is the
    ''' item number minus two: ToolStripMenuItem8 sets 6, ToolStripMenuItem52 sets 50, and
    ''' ToolStripMenuItem102 sets 100.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        ' ToolStripMenuItem3 to 7 (Form8.Chargement.vb) cover levels 1 to 5; this file holds the
        ' presets for 6 to 100.
        AxWindowsMediaPlayer1.settings.volume = 6
        ' The label reads settings.volume back instead of repeating the constant, so it shows what
        ' the player holds after the assignment. Keep this text format the same in every handler
        ' so the label looks the same whichever entry set the level.
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' ToolStripMenuItem9 sets 7. Each preset writes an absolute level, so the result does not
    ''' depend on the level before the click: from 3 or from 90 the player ends at 7, and a Button2
    ''' click right after goes from 7 to 8.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        ' The level is held only by the player control's settings. This handler stores nothing in
        ' the form and does not update volumep, which works because Button1 and Button2 reload
        ' volumep from the player before each step.
        AxWindowsMediaPlayer1.settings.volume = 7
        ' The & operator turns the integer level into text with no padding, so at 7 the label
        ' reads "volume: 7%", and a later change to 10 makes the text one character longer.
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        AxWindowsMediaPlayer1.settings.volume = 8
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' ToolStripMenuItem11 sets 9, the last single-digit level in this file. After it, Button1
    ''' steps to 8 and Button2 steps to 10, the same level ToolStripMenuItem12 sets directly.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        AxWindowsMediaPlayer1.settings.volume = 9
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        AxWindowsMediaPlayer1.settings.volume = 10
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' At 11 the label reads "volume: 11%". Each preset fixes its level with this one literal, and
    ''' the label line is identical in every handler, so it can be copied unchanged into a new one.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        AxWindowsMediaPlayer1.settings.volume = 11
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' No preset touches PictureBox5, so the silence icon keeps the state it had. After Button1
    ''' brings the level to 0 and shows the icon, choosing 12 here leaves it shown until one of the
    ''' handlers that hide it runs.
    ''' </summary>
    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        AxWindowsMediaPlayer1.settings.volume = 12
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' From the 13 set here, three Button1 clicks give 10, the level ToolStripMenuItem12 sets. Each
    ''' button step reads the player first, so presets and buttons can be mixed in any order.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        AxWindowsMediaPlayer1.settings.volume = 13
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        AxWindowsMediaPlayer1.settings.volume = 14
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' To add or renumber a preset, keep the assigned value equal to the item number minus two, as
    ''' here with 17 and 15. The Handles clause, not the method name, is what links the click to
    ''' this code.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        AxWindowsMediaPlayer1.settings.volume = 15
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem18.Click
        AxWindowsMediaPlayer1.settings.volume = 16
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem19_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem19.Click
        AxWindowsMediaPlayer1.settings.volume = 17
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        AxWindowsMediaPlayer1.settings.volume = 18
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem21_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem21.Click
        AxWindowsMediaPlayer1.settings.volume = 19
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' From the 20 set here, twenty Button1 clicks reach 0. The silence icon appears only on the
    ''' last click, because the zero check runs after every single step.
    ''' </summary>
    Private Sub ToolStripMenuItem22_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem22.Click
        AxWindowsMediaPlayer1.settings.volume = 20
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem23_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem23.Click
        AxWindowsMediaPlayer1.settings.volume = 21
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' The label line must run after the write. With the two lines swapped, choosing 22 while the
    ''' player is at 50 would show "volume: 50%".
    ''' </summary>
    Private Sub ToolStripMenuItem24_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem24.Click
        AxWindowsMediaPlayer1.settings.volume = 22
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem25_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem25.Click
        AxWindowsMediaPlayer1.settings.volume = 23
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem26_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem26.Click
        AxWindowsMediaPlayer1.settings.volume = 24
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' Level 25 is a quarter of the scale. Four Button2 clicks from the 21 that ToolStripMenuItem23
    ''' sets land on this same level.
    ''' </summary>
    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem27.Click
        AxWindowsMediaPlayer1.settings.volume = 25
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem28_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem28.Click
        AxWindowsMediaPlayer1.settings.volume = 26
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' Level 27 is a literal here and is not computed from the item's name, so renaming the menu
    ''' item does not change the level it sets.
    ''' </summary>
    Private Sub ToolStripMenuItem29_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem29.Click
        AxWindowsMediaPlayer1.settings.volume = 27
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem30_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem30.Click
        AxWindowsMediaPlayer1.settings.volume = 28
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem31_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem31.Click
        AxWindowsMediaPlayer1.settings.volume = 29
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' Because presets differ only in the assigned number, choosing 30 and then pressing Button1
    ''' twice gives 28. That is the level ToolStripMenuItem30 sets directly, with the same label
    ''' text.
    ''' </summary>
    Private Sub ToolStripMenuItem32_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem32.Click
        AxWindowsMediaPlayer1.settings.volume = 30
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem33_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem33.Click
        AxWindowsMediaPlayer1.settings.volume = 31
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem34_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem34.Click
        AxWindowsMediaPlayer1.settings.volume = 32
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem35_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem35.Click
        AxWindowsMediaPlayer1.settings.volume = 33
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem36_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem36.Click
        AxWindowsMediaPlayer1.settings.volume = 34
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem37_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem37.Click
        AxWindowsMediaPlayer1.settings.volume = 35
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem38_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem38.Click
        AxWindowsMediaPlayer1.settings.volume = 36
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem39_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem39.Click
        AxWindowsMediaPlayer1.settings.volume = 37
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem40_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem40.Click
        AxWindowsMediaPlayer1.settings.volume = 38
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem41_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem41.Click
        AxWindowsMediaPlayer1.settings.volume = 39
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' From the 40 set here, one Button2 click gives 41, which is what ToolStripMenuItem43 sets.
    ''' </summary>
    Private Sub ToolStripMenuItem42_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem42.Click
        AxWindowsMediaPlayer1.settings.volume = 40
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem43_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem43.Click
        AxWindowsMediaPlayer1.settings.volume = 41
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem44_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem44.Click
        AxWindowsMediaPlayer1.settings.volume = 42
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem45_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem45.Click
        AxWindowsMediaPlayer1.settings.volume = 43
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem46_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem46.Click
        AxWindowsMediaPlayer1.settings.volume = 44
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem47_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem47.Click
        AxWindowsMediaPlayer1.settings.volume = 45
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem48_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem48.Click
        AxWindowsMediaPlayer1.settings.volume = 46
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem49_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem49.Click
        AxWindowsMediaPlayer1.settings.volume = 47
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem50_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem50.Click
        AxWindowsMediaPlayer1.settings.volume = 48
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem51_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem51.Click
        AxWindowsMediaPlayer1.settings.volume = 49
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem52_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem52.Click
        ' Choosing 50 while the player is already at 50 writes the same value again and rebuilds
        ' identical label text. Nothing else changes.
        AxWindowsMediaPlayer1.settings.volume = 50
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem53_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem53.Click
        AxWindowsMediaPlayer1.settings.volume = 51
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem54_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem54.Click
        AxWindowsMediaPlayer1.settings.volume = 52
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem55_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem55.Click
        AxWindowsMediaPlayer1.settings.volume = 53
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem56_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem56.Click
        AxWindowsMediaPlayer1.settings.volume = 54
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' radiofr3 sets the stream URL and the menu states but leaves settings.volume alone, so a
    ''' level chosen here, such as 55, carries over when another station is tuned.
    ''' </summary>
    Private Sub ToolStripMenuItem57_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem57.Click
        AxWindowsMediaPlayer1.settings.volume = 55
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem58_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem58.Click
        AxWindowsMediaPlayer1.settings.volume = 56
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem59_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem59.Click
        AxWindowsMediaPlayer1.settings.volume = 57
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem60_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem60.Click
        AxWindowsMediaPlayer1.settings.volume = 58
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem61_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem61.Click
        AxWindowsMediaPlayer1.settings.volume = 59
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' From 60, Button1 gives 59, the level of ToolStripMenuItem61, and Button2 gives 61, the level
    ''' of ToolStripMenuItem63.
    ''' </summary>
    Private Sub ToolStripMenuItem62_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem62.Click
        AxWindowsMediaPlayer1.settings.volume = 60
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem63_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem63.Click
        AxWindowsMediaPlayer1.settings.volume = 61
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem64_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem64.Click
        AxWindowsMediaPlayer1.settings.volume = 62
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem65_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem65.Click
        AxWindowsMediaPlayer1.settings.volume = 63
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem66_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem66.Click
        AxWindowsMediaPlayer1.settings.volume = 64
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem67_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem67.Click
        AxWindowsMediaPlayer1.settings.volume = 65
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem68_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem68.Click
        AxWindowsMediaPlayer1.settings.volume = 66
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem69_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem69.Click
        AxWindowsMediaPlayer1.settings.volume = 67
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem70_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem70.Click
        AxWindowsMediaPlayer1.settings.volume = 68
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem71_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem71.Click
        AxWindowsMediaPlayer1.settings.volume = 69
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' Between 6 and 100, each whole level has exactly one entry in this file, items 8 to 102. That
    ''' makes 95 handlers, so no level is shared by two presets and none is skipped.
    ''' </summary>
    Private Sub ToolStripMenuItem72_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem72.Click
        AxWindowsMediaPlayer1.settings.volume = 70
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem73_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem73.Click
        AxWindowsMediaPlayer1.settings.volume = 71
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem74_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem74.Click
        AxWindowsMediaPlayer1.settings.volume = 72
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem75_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem75.Click
        AxWindowsMediaPlayer1.settings.volume = 73
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem76_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem76.Click
        AxWindowsMediaPlayer1.settings.volume = 74
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem77_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem77.Click
        AxWindowsMediaPlayer1.settings.volume = 75
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem78_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem78.Click
        AxWindowsMediaPlayer1.settings.volume = 76
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem79_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem79.Click
        AxWindowsMediaPlayer1.settings.volume = 77
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' No method in this file calls a preset handler directly. Each one runs through its Handles
    ''' clause when its own item is clicked.
    ''' </summary>
    Private Sub ToolStripMenuItem80_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem80.Click
        AxWindowsMediaPlayer1.settings.volume = 78
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem81_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem81.Click
        AxWindowsMediaPlayer1.settings.volume = 79
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' To change what this preset does, only the number in the line below needs editing. The label
    ''' line takes its value from the player, so it follows without a second edit.
    ''' </summary>
    Private Sub ToolStripMenuItem82_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem82.Click
        AxWindowsMediaPlayer1.settings.volume = 80
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem83_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem83.Click
        AxWindowsMediaPlayer1.settings.volume = 81
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem84_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem84.Click
        AxWindowsMediaPlayer1.settings.volume = 82
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem85_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem85.Click
        AxWindowsMediaPlayer1.settings.volume = 83
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem86_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem86.Click
        AxWindowsMediaPlayer1.settings.volume = 84
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' The label adds a % sign with no conversion because the player's scale already runs from 0 to
    ''' 100. At 85 it reads "volume: 85%".
    ''' </summary>
    Private Sub ToolStripMenuItem87_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem87.Click
        AxWindowsMediaPlayer1.settings.volume = 85
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem88_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem88.Click
        AxWindowsMediaPlayer1.settings.volume = 86
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem89_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem89.Click
        AxWindowsMediaPlayer1.settings.volume = 87
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem90_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem90.Click
        AxWindowsMediaPlayer1.settings.volume = 88
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem91_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem91.Click
        AxWindowsMediaPlayer1.settings.volume = 89
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' Ten Button1 clicks from the 100 of ToolStripMenuItem102 arrive at this level, 90, one point
    ''' per click.
    ''' </summary>
    Private Sub ToolStripMenuItem92_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem92.Click
        AxWindowsMediaPlayer1.settings.volume = 90
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem93_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem93.Click
        AxWindowsMediaPlayer1.settings.volume = 91
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem94_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem94.Click
        AxWindowsMediaPlayer1.settings.volume = 92
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem95_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem95.Click
        AxWindowsMediaPlayer1.settings.volume = 93
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem96_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem96.Click
        AxWindowsMediaPlayer1.settings.volume = 94
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' From 95, five Button2 clicks reach 100, one point per click. The levels passed through match
    ''' ToolStripMenuItem98 to ToolStripMenuItem102 in turn.
    ''' </summary>
    Private Sub ToolStripMenuItem97_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem97.Click
        AxWindowsMediaPlayer1.settings.volume = 95
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem98_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem98.Click
        AxWindowsMediaPlayer1.settings.volume = 96
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem99_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem99.Click
        AxWindowsMediaPlayer1.settings.volume = 97
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    Private Sub ToolStripMenuItem100_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem100.Click
        AxWindowsMediaPlayer1.settings.volume = 98
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' ToolStripMenuItem101 sets 99, the highest level below the maximum. One Button2 click from
    ''' here gives 100, the same level as ToolStripMenuItem102.
    ''' </summary>
    Private Sub ToolStripMenuItem101_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem101.Click
        AxWindowsMediaPlayer1.settings.volume = 99
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' The Windows Media Player volume scale runs from 0 to 100, so this entry selects the maximum.
    ''' </summary>
    Private Sub ToolStripMenuItem102_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem102.Click
        ' 102 minus two gives 100. After this preset, Button1 steps down to 99, the level
        ' ToolStripMenuItem101 sets.
        AxWindowsMediaPlayer1.settings.volume = 100
        ' At 100 the label reads "volume: 100%". That is the longest text the presets here
        ' produce: three digits, against one digit for levels 6 to 9.
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"

    End Sub

    ''' <summary>
    ''' Lowers the level by one step of one percentage point, then updates the label and the silence
    ''' icon. For example, at 7 a click gives 6 and the label reads "volume: 6%".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' volumep is loaded from the player on every click rather than kept between clicks. Any
        ' level set since the last click, by a preset or by Button2, is the starting point. From
        ' the 30 set by ToolStripMenuItem32, one click gives 29.
        volumep = AxWindowsMediaPlayer1.settings.volume
        ' From 1 this gives 0, the one result for which the check below shows the silence icon.
        ' From 2 it gives 1, and the icon is left as it was.
        volumep -= 1

        ' The new level is written before the label is rebuilt, so the label shows the lowered
        ' value.
        AxWindowsMediaPlayer1.settings.volume = volumep
        ' The label is built from the value read back from the player rather than from volumep.
        ' The two agree only when the player keeps the level exactly as written.
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        ' Lowering can show the icon but never hides it. The raise button, PictureBox5_Click
        ' (Form8.Lecture.vb) and the form load (Form8.Chargement.vb) hide it again.
        If (AxWindowsMediaPlayer1.settings.volume = 0) Then
            ' This runs each time Button1 leaves the read-back level at 0, even when the icon is
            ' already visible. Calling Show on a visible control changes nothing.
            PictureBox5.Show()
        End If
    End Sub

    ''' <summary>
    ''' Raises the level by one percentage point, then updates the label and the icon. For example,
    ''' at 40 a click gives 41 and the label reads "volume: 41%".
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' This uses the same read-then-step pattern as Button1_Click and shares the volumep field.
        ' Each click reloads it first, so the buttons always step from the player's current level:
        ' 40, then Button1, then Button2, ends at 40 again.
        volumep = AxWindowsMediaPlayer1.settings.volume
        ' From 0, where Button1 showed the icon, one click gives 1, and the Else branch below
        ' hides the icon again.
        volumep += 1

        ' The level is written back before the label and the icon test, so both of them see the
        ' raised level rather than the old one.
        AxWindowsMediaPlayer1.settings.volume = volumep
        ' From 99 a click gives 100, and the label reads "volume: 100%", the same text
        ' ToolStripMenuItem102 produces.
        Label1.Text = "volume: " & AxWindowsMediaPlayer1.settings.volume & "%"
        ' The icon is decided from the level read back after the write. It is hidden for any
        ' non-zero level and shown only if the player still reports 0.
        If (AxWindowsMediaPlayer1.settings.volume = 0) Then
            PictureBox5.Show()
        Else
            ' The icon is hidden here even while the mute flag is set. After the mute entry shows
            ' the icon, one Button2 click from a non-zero level hides it, while sound stays off.
            PictureBox5.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Muting sets the player's mute flag and leaves settings.volume unchanged, so the label keeps
    ''' showing the previous level while sound is off.
    ''' </summary>
    Private Sub VolumeMuteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VolumeMuteToolStripMenuItem.Click
        ' The mute flag is separate from settings.volume. The presets and both buttons change only
        ' the level, and none of them resets mute, so after this entry the player stays silent at
        ' whatever level they choose.
        AxWindowsMediaPlayer1.settings.mute = True
        ' The icon marks the muted state here even though the stored level is usually non-zero.
        PictureBox5.Show()
    End Sub
End Class
