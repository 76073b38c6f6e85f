Imports System.IO

''' <summary>
''' The keyboard shortcuts of the main window, as Form1_KeyDown handles them.
''' </summary>
Public Class raccourci
    ''' <summary>
    ''' Reads the theme file named by théme; it must have at least one line. When that first line
    ''' converts to 2, the form, list and button take the dark grey and white colours, otherwise the
    ''' designer colours stay.
    ''' </summary>
    Private Sub raccourci_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        End If
        ' Clearing first makes the eight entries appear once, even if Load runs again on the same
        ' instance.
        ListBox1.Items.Clear()
        ListBox1.Items.Add("F1 : ouvrir le site de lecteur média")
        ListBox1.Items.Add("F2 : rechercher les mis a jours")
        ListBox1.Items.Add("F3 : baisser le volume")
        ListBox1.Items.Add("F4 : monter le volume")
        ListBox1.Items.Add("F11 : plein écran")
        ListBox1.Items.Add("Echap : quitter le plein écran")
        ListBox1.Items.Add("Espace : lecture / pause")
        ListBox1.Items.Add("F12 : afficher les raccourcis")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
