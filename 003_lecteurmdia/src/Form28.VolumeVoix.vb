' Loads a dropped text file into TextBox1, and lets menu entries move two track bars to fixed
' positions, copying each new position into the label beside that bar. The drop takes two steps.
' DragEnter checks the first dropped path and sets the drop effect, and DragDrop is raised only
' when that effect is not None, then reads the file into the box. One family of menu handlers
' writes TrackBar2 with values from -10 to 10 and echoes them in Label2. The other writes
' TrackBar1 with values from 1 to 100 and echoes them in Label1. Each handler sets the bar first
' and then reads the label text back from the bar, so after every click the label matches the bar.
Imports System.IO

Partial Public Class Form28
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised when a drag first enters the box, which happens only while TextBox1.AllowDrop is
    ''' True. The effect chosen here decides the cursor shown and whether DragDrop can follow. A
    ''' drag with no file list keeps the default effect None, so text or other data dragged from
    ''' another program is refused.
    ''' </summary>
    Private Sub TextBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragEnter
        ' FileDrop data is an array of full paths, one per dragged item, and only the first is
        ' tested. Dragging notes.txt first with image.png second is accepted, while image.png
        ' first with notes.txt second is refused. EndsWith here is case-sensitive, so NOTES.TXT is
        ' refused, and a folder whose name ends in .txt passes. Indexing the Object from GetData
        ' with (0) relies on late binding, which compiles only with Option Strict Off.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Maintenant si on veut n'accepter qu'un certain type de fichiers on y va :

            'ici on va creer un string pour vérifier l'extension
            Dim fichier As String = e.Data.GetData(DataFormats.FileDrop)(0)

            'condition sur les extension
            If fichier.EndsWith(".txt") Then
                'Si extension = .txt on peut enregistrer
                e.Effect = DragDropEffects.All
            Else
                'Dans le cas de tout autre extension
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raised when the mouse is released over the box after the drop was accepted. The extension is
    ''' not tested again here, so the .txt rule lives only in DragEnter. If that rule changes, this
    ''' handler reads whatever file it then lets through.
    ''' </summary>
    Private Sub TextBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragDrop
        ' The same first path that DragEnter tested is read. Any further dropped files are
        ' ignored, so dropping three text files loads only the first.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Variable pour stocker le premier fichier du Drag and Drop
            Dim fichier As String = e.Data.GetData(DataFormats.FileDrop)(0)

            ' StreamReader takes the encoding from a byte order mark when there is one and
            ' otherwise reads UTF-8. Using closes the file when the block ends, even if ReadToEnd
            ' throws. A path that has vanished, is locked or is a folder throws here, and nothing
            ' in this handler catches it.
            Using sr As New StreamReader(fichier)

            ' The whole file is read in one call and replaces any text already in the box rather
            ' than adding to it. An empty file leaves the box empty.
            TextBox1.Text = sr.ReadToEnd()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Speed entries map their item number to a TrackBar2 value. ToolStripMenuItem102 through 111
    ''' give 1 through 10, the number minus 101, so 105 gives 4. Setting Value outside the bar's
    ''' Minimum and Maximum throws ArgumentOutOfRangeException, so TrackBar2's range must run from
    ''' -10 to 10 for every entry of this family to work.
    ''' </summary>
    Private Sub ToolStripMenuItem102_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem102.Click
        'Vitesse
        TrackBar2.Value = 1
        ' Label2 is filled from the bar, not from the literal, so each speed is written in one
        ' place only. The Integer becomes text by implicit conversion, which Option Strict Off
        ' permits, so 1 shows as "1".
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem103_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem103.Click
        'Vitesse
        TrackBar2.Value = 2
        ' Setting Value raises TrackBar2's ValueChanged event only when the new value differs from
        ' the current one. Clicking the entry for the speed already shown raises no event and
        ' rewrites the same label text.
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem104_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem104.Click
        'Vitesse
        TrackBar2.Value = 3
        ' ToolStripMenuItem104 gives 104 minus 101, speed 3. No speed handler adds to or subtracts
        ' from the current value, so each entry jumps straight to its fixed position whatever the
        ' bar held before.
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem105_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem105.Click
        'Vitesse
        TrackBar2.Value = 4
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem106_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem106.Click
        'Vitesse
        TrackBar2.Value = 5
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem107_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem107.Click
        'Vitesse
        TrackBar2.Value = 6
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem108_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem108.Click
        'Vitesse
        TrackBar2.Value = 7
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem109_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem109.Click
        'Vitesse
        TrackBar2.Value = 8
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem110_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem110.Click
        'Vitesse
        TrackBar2.Value = 9
        Label2.Text = TrackBar2.Value
    End Sub

    ''' <summary>
    ''' ToolStripMenuItem111 gives 111 minus 101, speed 10, the highest value in this family, so
    ''' TrackBar2.Maximum must be at least 10.
    ''' </summary>
    Private Sub ToolStripMenuItem111_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem111.Click
        'Vitesse
        TrackBar2.Value = 10
        Label2.Text = TrackBar2.Value
    End Sub

    ''' <summary>
    ''' This is the one speed entry outside the numeric pattern. It sets 0, the value between the
    ''' positive entries above and the negative entries below.
    ''' </summary>
    Private Sub Vitesse0ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Vitesse0ToolStripMenuItem.Click
        'Vitesse
        TrackBar2.Value = 0
        Label2.Text = TrackBar2.Value
    End Sub

    ''' <summary>
    ''' Negative speeds restart the numbering at 112. ToolStripMenuItem112 through 121 give -1
    ''' through -10, which is 111 minus the item number, so ToolStripMenuItem115 gives 111 - 115 =
    ''' -4.
    ''' </summary>
    Private Sub ToolStripMenuItem112_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem112.Click
        'Vitesse
        TrackBar2.Value = -1
        ' Negative values convert to text with a leading minus sign, so Label2 shows "-1".
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem113_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem113.Click
        'Vitesse
        TrackBar2.Value = -2
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem114_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem114.Click
        'Vitesse
        TrackBar2.Value = -3
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem115_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem115.Click
        'Vitesse
        TrackBar2.Value = -4
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem116_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem116.Click
        'Vitesse
        TrackBar2.Value = -5
        Label2.Text = TrackBar2.Value
    End Sub

    ''' <summary>
    ''' ToolStripMenuItem117 gives 111 - 117 = -6.
    ''' </summary>
    Private Sub ToolStripMenuItem117_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem117.Click
        'Vitesse
        TrackBar2.Value = -6
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem118_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem118.Click
        'Vitesse
        TrackBar2.Value = -7
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem119_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem119.Click
        'Vitesse
        TrackBar2.Value = -8
        Label2.Text = TrackBar2.Value
    End Sub

    Private Sub ToolStripMenuItem120_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem120.Click
        'Vitesse
        TrackBar2.Value = -9
        Label2.Text = TrackBar2.Value
    End Sub

    ''' <summary>
    ''' ToolStripMenuItem121 gives 111 - 121 = -10, the lowest value any entry sets, so
    ''' TrackBar2.Minimum must be -10 or lower.
    ''' </summary>
    Private Sub ToolStripMenuItem121_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem121.Click
        'Vitesse
        TrackBar2.Value = -10
        Label2.Text = TrackBar2.Value
    End Sub

    ''' <summary>
    ''' Volume entries ToolStripMenuItem2 to ToolStripMenuItem101 set volumes 1 to 100. The volume is
    ''' the item number minus 1, so ToolStripMenuItem2 gives 1, ToolStripMenuItem51 gives 50 and
    ''' ToolStripMenuItem101 gives 100. No volume entry sets 0.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        'Volume
        TrackBar1.Value = 1
        ' Setting 1 throws ArgumentOutOfRangeException unless TrackBar1.Minimum is 1 or less.
        ' Because the label line comes after the bar, a throw leaves Label1 with its previous
        ' text.
        Label1.Text = TrackBar1.Value
    End Sub

    ''' <summary>
    ''' Each Handles clause ties one method to one menu item field, which must be declared
    ''' WithEvents. Renaming an item without updating its Handles clause stops compilation instead
    ''' of silently unhooking the entry.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        'Volume
        TrackBar1.Value = 2
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        'Volume
        TrackBar1.Value = 3
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        'Volume
        TrackBar1.Value = 4
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        'Volume
        TrackBar1.Value = 5
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        'Volume
        TrackBar1.Value = 6
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        'Volume
        TrackBar1.Value = 7
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        'Volume
        TrackBar1.Value = 8
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        'Volume
        TrackBar1.Value = 9
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        'Volume
        TrackBar1.Value = 10
        Label1.Text = TrackBar1.Value
    End Sub

    ''' <summary>
    ''' From here the menu numbering runs one ahead of the volume, as in all volume handlers, so
    ''' ToolStripMenuItem12 gives 11. The speed entries start at ToolStripMenuItem102, so a new
    ''' volume entry must not take a number from 102 upward.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        'Volume
        TrackBar1.Value = 11
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        'Volume
        TrackBar1.Value = 12
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        'Volume
        TrackBar1.Value = 13
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        'Volume
        TrackBar1.Value = 14
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        'Volume
        TrackBar1.Value = 15
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        'Volume
        TrackBar1.Value = 16
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem18.Click
        'Volume
        TrackBar1.Value = 17
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem19_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem19.Click
        'Volume
        TrackBar1.Value = 18
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        'Volume
        TrackBar1.Value = 19
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem21_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem21.Click
        'Volume
        TrackBar1.Value = 20
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem22_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem22.Click
        'Volume
        TrackBar1.Value = 21
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem23_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem23.Click
        'Volume
        TrackBar1.Value = 22
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem24_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem24.Click
        'Volume
        TrackBar1.Value = 23
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem25_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem25.Click
        'Volume
        TrackBar1.Value = 24
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem26_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem26.Click
        'Volume
        TrackBar1.Value = 25
        ' The volume handlers, like the speed ones, change only the bar's Value and the label's
        ' Text. They keep no record of which entry was last chosen.
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem27.Click
        'Volume
        TrackBar1.Value = 26
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem28_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem28.Click
        'Volume
        TrackBar1.Value = 27
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem29_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem29.Click
        'Volume
        TrackBar1.Value = 28
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem30_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem30.Click
        'Volume
        TrackBar1.Value = 29
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem31_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem31.Click
        'Volume
        TrackBar1.Value = 30
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem32_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem32.Click
        'Volume
        TrackBar1.Value = 31
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem33_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem33.Click
        'Volume
        TrackBar1.Value = 32
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem34_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem34.Click
        'Volume
        TrackBar1.Value = 33
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem35_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem35.Click
        'Volume
        TrackBar1.Value = 34
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem36_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem36.Click
        'Volume
        TrackBar1.Value = 35
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem37_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem37.Click
        'Volume
        TrackBar1.Value = 36
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem38_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem38.Click
        'Volume
        TrackBar1.Value = 37
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem39_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem39.Click
        'Volume
        TrackBar1.Value = 38
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem40_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem40.Click
        'Volume
        TrackBar1.Value = 39
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem41_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem41.Click
        'Volume
        TrackBar1.Value = 40
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem42_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem42.Click
        'Volume
        TrackBar1.Value = 41
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem43_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem43.Click
        'Volume
        TrackBar1.Value = 42
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem44_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem44.Click
        'Volume
        TrackBar1.Value = 43
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem45_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem45.Click
        'Volume
        TrackBar1.Value = 44
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem46_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem46.Click
        'Volume
        TrackBar1.Value = 45
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem47_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem47.Click
        'Volume
        TrackBar1.Value = 46
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem48_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem48.Click
        'Volume
        TrackBar1.Value = 47
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem49_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem49.Click
        'Volume
        TrackBar1.Value = 48
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem50_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem50.Click
        'Volume
        TrackBar1.Value = 49
        Label1.Text = TrackBar1.Value
    End Sub

    ''' <summary>
    ''' ToolStripMenuItem51 sets 50, the midpoint of the 1 to 100 volume range.
    ''' </summary>
    Private Sub ToolStripMenuItem51_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem51.Click
        'Volume
        TrackBar1.Value = 50
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem52_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem52.Click
        'Volume
        TrackBar1.Value = 51
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem53_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem53.Click
        'Volume
        TrackBar1.Value = 52
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem54_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem54.Click
        'Volume
        TrackBar1.Value = 53
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem55_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem55.Click
        'Volume
        TrackBar1.Value = 54
        ' As with TrackBar2, TrackBar1 raises ValueChanged only when the value actually changes.
        ' Choosing the entry for the volume already set, here 54, raises no event.
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem56_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem56.Click
        'Volume
        TrackBar1.Value = 55
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem57_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem57.Click
        'Volume
        TrackBar1.Value = 56
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem58_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem58.Click
        'Volume
        TrackBar1.Value = 57
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem59_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem59.Click
        'Volume
        TrackBar1.Value = 58
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem60_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem60.Click
        'Volume
        TrackBar1.Value = 59
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem61_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem61.Click
        'Volume
        TrackBar1.Value = 60
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem62_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem62.Click
        'Volume
        TrackBar1.Value = 61
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem63_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem63.Click
        'Volume
        TrackBar1.Value = 62
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem64_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem64.Click
        'Volume
        TrackBar1.Value = 63
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem65_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem65.Click
        'Volume
        TrackBar1.Value = 64
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem66_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem66.Click
        'Volume
        TrackBar1.Value = 65
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem67_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem67.Click
        'Volume
        TrackBar1.Value = 66
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem68_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem68.Click
        'Volume
        TrackBar1.Value = 67
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem69_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem69.Click
        'Volume
        TrackBar1.Value = 68
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem70_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem70.Click
        'Volume
        TrackBar1.Value = 69
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem71_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem71.Click
        'Volume
        TrackBar1.Value = 70
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem72_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem72.Click
        'Volume
        TrackBar1.Value = 71
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem73_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem73.Click
        'Volume
        TrackBar1.Value = 72
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem74_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem74.Click
        'Volume
        TrackBar1.Value = 73
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem75_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem75.Click
        'Volume
        TrackBar1.Value = 74
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem76_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem76.Click
        'Volume
        TrackBar1.Value = 75
        Label1.Text = TrackBar1.Value
    End Sub

    Private Sub ToolStripMenuItem77_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem77.Click
        'Volume
        TrackBar1.Value = 76
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem78_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem78.Click
        'Volume
        TrackBar1.Value = 77
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem79_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem79.Click
        'Volume
        TrackBar1.Value = 78
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem80_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem80.Click
        'Volume
        TrackBar1.Value = 79
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem81_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem81.Click
        'Volume
        TrackBar1.Value = 80
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem82_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem82.Click
        'Volume
        TrackBar1.Value = 81
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem83_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem83.Click
        'Volume
        TrackBar1.Value = 82
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem84_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem84.Click
        'Volume
        TrackBar1.Value = 83
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem85_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem85.Click
        'Volume
        TrackBar1.Value = 84
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem86_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem86.Click
        'Volume
        TrackBar1.Value = 85
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem87_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem87.Click
        'Volume
        TrackBar1.Value = 86
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem88_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem88.Click
        'Volume
        TrackBar1.Value = 87
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem89_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem89.Click
        'Volume
        TrackBar1.Value = 88
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem90_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem90.Click
        'Volume
        TrackBar1.Value = 89
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem91_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem91.Click
        'Volume
        TrackBar1.Value = 90
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem92_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem92.Click
        'Volume
        TrackBar1.Value = 91
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem93_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem93.Click
        'Volume
        TrackBar1.Value = 92
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem94_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem94.Click
        'Volume
        TrackBar1.Value = 93
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem95_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem95.Click
        'Volume
        TrackBar1.Value = 94
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem96_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem96.Click
        'Volume
        TrackBar1.Value = 95
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem97_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem97.Click
        'Volume
        TrackBar1.Value = 96
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem98_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem98.Click
        'Volume
        TrackBar1.Value = 97
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem99_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem99.Click
        'Volume
        TrackBar1.Value = 98
        Label1.Text = TrackBar1.Value
    End Sub
    Private Sub ToolStripMenuItem100_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem100.Click
        'Volume
        TrackBar1.Value = 99
        Label1.Text = TrackBar1.Value
    End Sub
    ''' <summary>
    ''' 100 is the highest volume any menu entry sets, so TrackBar1.Maximum must be 100 or more. The
    ''' next number, ToolStripMenuItem102, belongs to the speed menu.
    ''' </summary>
    Private Sub ToolStripMenuItem101_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem101.Click
        'Volume
        TrackBar1.Value = 100
        ' If TrackBar1.Maximum were below 100, this line would not be reached, because the
        ' assignment above throws first and Label1 keeps the previous volume.
        Label1.Text = TrackBar1.Value
    End Sub
End Class
