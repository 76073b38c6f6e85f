' Lets the user pick a playlist folder and delete it after a Yes/No confirmation. Loading the form
' applies a dark theme when the theme file's first line is 2, then lists the playlist subfolders.
' Selecting an entry triggers the prompt.
Imports System.IO
Public Class supprimerplaylist
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        Dim rep As MsgBoxResult
        rep = MsgBox("voulez vous vraiment supprimer la playlist: " & ComboBox1.SelectedItem, MsgBoxStyle.YesNo)
        If rep = MsgBoxResult.Yes Then
            ' The folder is deleted with its contents, and its path is the root joined directly to
            ' the name, so the root must end with a separator.
            Directory.Delete(variable.dosplaylist & ComboBox1.SelectedItem, True)
            MsgBox("la playlist: " & ComboBox1.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)
            Me.Close()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub supprimerplaylist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim thème As String() = File.ReadAllLines(variable.théme)
        If thème(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            ComboBox1.ForeColor = Color.White
        Else
        End If
        ComboBox1.Items.Clear()
        For Each initialDirectory In Directory.GetDirectories(variable.dosplaylist)
            Dim item3 As DirectoryInfo = New DirectoryInfo(initialDirectory)
            ComboBox1.Items.Add(item3.Name)
        Next
    End Sub
End Class
