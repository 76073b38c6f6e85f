<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' Each field is Friend WithEvents. Friend lets any code in this assembly reach the control.
    ''' WithEvents is what lets a Handles clause bind to it, so renaming a field means renaming
    ''' every Handles reference to it too.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    ''' <summary>
    ''' As a WithEvents field, this ActiveX player raises its events through the AxWMPLib wrapper,
    ''' so handlers can use Handles on it like any other control.
    ''' </summary>
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    ''' <summary>
    ''' A MenuStrip keeps its top-level entries in its Items collection, and each ToolStripMenuItem
    ''' keeps its children in DropDownItems. Declaring an item field here does not place it in any
    ''' menu, so a new item stays invisible until it is added to one of those collections.
    ''' </summary>
    Friend WithEvents MenuStrip1 As MenuStrip
    ''' <summary>
    ''' A ToolStripMenuItem that has drop-down children still raises its own Click when it is
    ''' clicked. A handler on a parent item therefore runs alongside the child handlers, not in
    ''' place of them.
    ''' </summary>
    Friend WithEvents FichierToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Visual Basic accepts accented letters such as é in identifiers and ignores case when
    ''' matching names, but it does not ignore the accent. A Handles clause written with a plain e
    ''' names a different member.
    ''' </summary>
    Friend WithEvents MédiaToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 while no entry is chosen, so code that reads its
    ''' selection has to allow for that value before using it as an index.
    ''' </summary>
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents OuvrirUneMusiqueToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' PictureBox inherits Click from Control, so a picture can act as a clickable button. Unlike a
    ''' Button, it is not selectable by default, so it takes no focus and cannot be pressed from the
    ''' keyboard.
    ''' </summary>
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' Each picture box shows nothing until its Image or ImageLocation is set. With the default
    ''' SizeMode, the image is drawn at its own size from the top-left corner and clipped to the
    ''' box.
    ''' </summary>
    Friend WithEvents PictureBox4 As PictureBox
    ''' <summary>
    ''' VolumeToolStripMenuItem and VolumeToolStripMenuItem1 differ only by the trailing digit, so a
    ''' rename or a new Handles clause must choose the right one by its exact name.
    ''' </summary>
    Friend WithEvents VolumeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VolumeMuteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VolumeToolStripMenuItem1 As ToolStripMenuItem
    ''' <summary>
    ''' A10ToolStripMenuItem through A100ToolStripMenuItem are separate fields with no shared
    ''' handler implied. Each one is tied to code only through a Handles clause or an AddHandler
    ''' that names it.
    ''' </summary>
    Friend WithEvents A10ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A20ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A30ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A40ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A50ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A60ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A70ToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' ToolStripMenuItem2 sits between A70ToolStripMenuItem and A90ToolStripMenuItem only in
    ''' declaration order. The order of fields in a class has no effect on where items appear in a
    ''' menu; that comes from the collection they are added to and their position in it.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents A90ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A100ToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' ToolStripMenuItem3 to ToolStripMenuItem102 make one hundred fields whose suffixes are plain
    ''' counters. Nothing in the type links a suffix to a value, so any meaning given to a number
    ''' lives only in the handler written for that field.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem29 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem32 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem33 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem35 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem36 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem37 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem38 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem39 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem40 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem41 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem42 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem43 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem44 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem45 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem46 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem47 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem48 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem49 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem50 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem51 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem52 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem53 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem54 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem55 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem56 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem57 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem58 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem59 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem60 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem61 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem62 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem63 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem64 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem65 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem66 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem67 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem68 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem69 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem70 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem71 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem72 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem73 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem74 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem75 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem76 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem77 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem78 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem79 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem80 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem81 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem82 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem83 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem84 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem85 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem86 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem87 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem88 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem89 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem90 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem91 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem92 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem93 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem94 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem95 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem96 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem97 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem98 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem99 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem100 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem101 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem102 As ToolStripMenuItem
    ''' <summary>
    ''' A Button raises Click from the mouse and, while it has focus, from the keyboard. A form can
    ''' also send Enter or Esc to a Button through its AcceptButton or CancelButton property.
    ''' </summary>
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents OurirLeOptionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FenêtreToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuitterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuitteLeMiniLecteurToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToutQuiterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MinimizerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NormalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PauseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A TextBox raises TextChanged whenever its Text changes, whether by typing or by assignment
    ''' from code, so a handler on it also runs when code sets the text.
    ''' </summary>
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents VitesseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AvanceRapiteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AvanceNormalToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' AllerToolStripMenuItem and AllerÀToolStripMenuItem differ only by the accented À, which
    ''' makes the two easy to confuse when writing a Handles clause.
    ''' </summary>
    Friend WithEvents AllerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AllerÀToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Five fields share the base name MinutesToolStripMenuItem and differ only by a suffix, from
    ''' none up to 4. As with the volume items, only the exact name ties one of them to its handler.
    ''' </summary>
    Friend WithEvents MinutesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MinutesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MinutesToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents MinutesToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents MinutesToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents HeuresToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A new Timer does not tick until Enabled is set to True or Start is called, and its Interval
    ''' defaults to 100 milliseconds. Nothing timed happens through this field until it is started.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents InformationDuMédiaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AjoutterAuFavorisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AfficherLesFavorisToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The position slider is a Guna.UI control rather than a standard TrackBar. Its members and
    ''' events follow Guna's GunaMetroTrackBar type.
    ''' </summary>
    Friend WithEvents GunaMetroTrackBar1 As Guna.UI.WinForms.GunaMetroTrackBar
    ''' <summary>
    ''' Timer2 is a separate Timer with its own Enabled and Interval settings, so starting, stopping
    ''' or retiming one of the two timers leaves the other unchanged.
    ''' </summary>
    Friend WithEvents Timer2 As Timer
    ''' <summary>
    ''' A class-level Dim is Private to Form8, yet every partial part of Form8 shares it. As an
    ''' Integer it holds 0 until it is first assigned.
    ''' </summary>
    Dim volumep As Integer
End Class
