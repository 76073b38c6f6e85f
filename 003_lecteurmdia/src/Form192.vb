' Lets the user pick a playlist, which is a subfolder of dosplaylist, and lists the files in it.
' Form191 opens modally when the folder has files. The first line of the théme file chooses the
' colours on load, and both lists are emptied on closing.
Imports System.ComponentModel
Imports System.IO

Public Class Form192
    Private Sub Form192_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim lire = IO.File.ReadAllLines(théme)
        ' A first line reading 2 switches to the dark palette; any other value keeps the designer
        ' colours.
        If lire(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Me.ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Me.ComboBox1.ForeColor = Color.White
        End If
        ' Only subfolder names become playlists, so loose files in dosplaylist are ignored.
        For Each fichiers As String In System.IO.Directory.GetDirectories(dosplaylist)
            Dim f As New System.IO.DirectoryInfo(fichiers)

            Me.ComboBox1.Items.Add(f.Name)
        Next
        If Me.ComboBox1.Items.Count = 0 Then
            MsgBox("aucune playlist trouvez", MsgBoxStyle.Critical)
            Me.Close()
        Else


        End If
    End Sub

    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        Me.ListBox1.Items.Clear()
        For Each fichiers As String In System.IO.Directory.GetFiles(dosplaylist + "/" & Me.ComboBox1.SelectedItem)
            ' DirectoryInfo is used only to take the bare file name, so ListBox1 holds names, not
            ' full paths.
            Dim f As New System.IO.DirectoryInfo(fichiers)

            Me.ListBox1.Items.Add(f.Name)
        Next

        If Me.ListBox1.Items.Count = 0 Then
            MsgBox("auncune musique trouvez dans: " & Me.ComboBox1.SelectedItem, MsgBoxStyle.Critical)
        Else

            Form191.ShowDialog()
        End If
    End Sub

    Private Sub Form192_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Clearing here keeps a later Load on the same instance from adding duplicate entries.
        Me.ListBox1.Items.Clear()
        Me.ComboBox1.Items.Clear()

    End Sub
End Class
