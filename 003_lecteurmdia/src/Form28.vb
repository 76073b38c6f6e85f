' Declares, as Friend WithEvents fields, the controls, menu items, dialog and timer of a Windows
' Forms window, plus one private late-bound object. The attribute marks the class as produced by
' the Windows Forms designer. Because every control field is WithEvents, any handler in this
' partial class that names one in a Handles clause is attached to that instance, and is moved to
' the new instance whenever the field is reassigned. Friend access lets other code in the same
' assembly reach each control directly.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form28
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' TextBox1 is the form's only text input, so code that writes or reads text on this form goes
    ''' through this one field.
    ''' </summary>
    Friend WithEvents TextBox1 As TextBox
    ''' <summary>
    ''' A TrackBar keeps its Value between Minimum and Maximum, and setting Value outside that range
    ''' throws ArgumentOutOfRangeException, so any code that copies a number into TrackBar1 or
    ''' TrackBar2 must clamp it first.
    ''' </summary>
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents TrackBar2 As TrackBar
    ''' <summary>
    ''' Button1 and Button2 raise Click only while enabled and visible, so disabling one is enough
    ''' to stop its handler from running.
    ''' </summary>
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    ''' <summary>
    ''' Nested menu items are still separate fields, so code can reach any of them by name without
    ''' walking the DropDownItems collections of their parents.
    ''' </summary>
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FichierToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OuvrirUnTexteToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' ShowDialog returns a DialogResult, and FileName should be read only when that result is OK,
    ''' since a cancelled dialog leaves the previous value in place.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents OptionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuitterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FenêtreToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MinimiserToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuitterLireUnTexteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToutQuitterToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Declared WithEvents like the controls, so a Handles clause on its Tick event can react to
    ''' it; it raises nothing until it is enabled or started.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents VolumeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VitesseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    ''' <summary>
    ''' These ten items, A10 through A100, are separate fields, so either each one gets its own
    ''' handler or a single handler lists all ten in one Handles clause and tells them apart by its
    ''' sender argument.
    ''' </summary>
    Friend WithEvents A10ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A20ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A30ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A40ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A50ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A60ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A70ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A80ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A90ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents A100ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VitesseToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents VitesseToolStripMenuItem2 As ToolStripMenuItem
    ''' <summary>
    ''' ToolStripMenuItem2 through ToolStripMenuItem61 are sixty more separate fields; renaming one
    ''' also means updating every Handles clause and reference that uses the old name.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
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
    ''' <summary>
    ''' Class-level Dim makes this a private field. Typed As Object, every member call on it is late
    ''' bound and resolved at run time, so a misspelled member fails only when the call runs. It
    ''' holds Nothing until code assigns it, and calling through it before that throws
    ''' NullReferenceException. Not being WithEvents, no Handles clause can bind to its events.
    ''' </summary>
    Dim sapi As Object
End Class
