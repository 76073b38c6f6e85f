' Field initializers read the file at compteco when a Form1 is created and keep its first line,
' the constructor then builds the designer controls, and Dispose releases them.
Imports System.IO
Imports Guna.UI.WinForms
Imports System.Diagnostics
Imports System.IO.Compression
Imports libvideo
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports GoogleCast

Partial Public Class Form1
    Inherits Form

    Dim tree As Integer = 0
    Public min As Integer = 10800
    ''' <summary>
    ''' Runs during construction, before InitializeComponent, so a missing or unreadable file makes
    ''' creating the form throw.
    ''' </summary>
    Dim lignescompte() As String = File.ReadAllLines(compteco)
    ''' <summary>
    ''' An empty file gives an empty string here.
    ''' </summary>
    Private tcon = If(lignescompte.Length > 0, lignescompte(0), "")
    Dim rdm As Integer = 0
    Dim dostempfilm As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is released only on an explicit Dispose, not during finalization.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' Placed in Finally so the base form is still disposed if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
