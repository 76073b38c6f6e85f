Imports System.IO

''' <summary>
''' Adds a web radio station: radio\&lt;name&gt;\flux.txt whose first line is the stream URL, as
''' Form1 reads it for ComboBox1 (and Form136 for GunaComboBox1); the name joins the open list.
''' </summary>
Public Class Form83
    Private Sub Form83_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first line of the theme file decides the palette: a value equal to 2 selects the
        ' dark grey colours below, and any other value keeps the designer colours.
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Me.ForeColor = Color.White
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
            TextBox2.BackColor = Color.FromArgb(64, 64, 64)
            TextBox2.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
        End If
        ' Both boxes are emptied on every load, so reopening the window never shows the previous
        ' entry.
        TextBox1.Clear()
        TextBox2.Clear()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only this check trims: the folder name below uses TextBox1.Text as typed, while the URL
        ' is trimmed before it is written.
        If TextBox1.Text.Trim = "" Or TextBox2.Text.Trim = "" Then
            MsgBox("merci de remplir le nom et le lien de la radio", MsgBoxStyle.Information)
        ElseIf Directory.Exists(radio & TextBox1.Text) Then
            MsgBox("la radio: " & TextBox1.Text & " existe déja", MsgBoxStyle.Exclamation)
        Else
            Directory.CreateDirectory(radio & TextBox1.Text)
            ' flux.txt holds a single line, the stream URL, which is what the radio list reads
            ' back.
            Dim sw As New StreamWriter(radio & TextBox1.Text & "\flux.txt")
            sw.WriteLine(TextBox2.Text.Trim)
            sw.Close()
            ' Adding the name to the open window's list shows the new station at once, without
            ' rereading the radio folder.
            If Application.OpenForms("Form136") IsNot Nothing Then
                Form136.GunaComboBox1.Items.Add(TextBox1.Text)
            Else
                Form1.ComboBox1.Items.Add(TextBox1.Text)
            End If
            MsgBox("la radio: " & TextBox1.Text & " a bien êtê ajouter", MsgBoxStyle.Information)
            ' The window closes only after a successful add; after a warning it stays open so the
            ' entry can be corrected.
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
