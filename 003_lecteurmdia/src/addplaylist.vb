' Dialog that either creates a new playlist folder or renames the one selected in Form183's combo
' box. Callers set renomezplaylist before showing it: 0 means create, any other value means
' rename. Both paths first refuse a name whose folder already exists under variable.dosplaylist.
' Closing resets the flag to 0, so the next opening defaults to create.
Imports System.ComponentModel
Imports System.IO

Public Class addplaylist
    Public renomezplaylist As Integer = 0
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If renomezplaylist = 0 Then
            Button1.Text = "créer: " + TextBox1.Text
        Else
            Button1.Text = "renomez: " + TextBox1.Text
        End If
    End Sub
    Private Sub addplaylist_Load(sender As Object, e As EventArgs) Handles Me.Load
        If renomezplaylist = 0 Then
            Me.Text = "céer une playlist"
            Button1.Text = "créer: "
            TextBox1.Clear()
        Else
            ' Any nonzero flag is normalised to 1, because Button1_Click only takes the rename
            ' path on exactly 1.
            renomezplaylist = 1
            Me.Text = "renomez: " & Form183.ComboBox1.SelectedItem
            Button1.Text = "renomez: "
            TextBox1.Clear()
        End If
        Dim théme() As String
        théme = IO.File.ReadAllLines(variable.théme)
        ' When the theme file's first line is 2, a dark grey palette with white text is applied;
        ' otherwise the designer colours stay.
        If théme(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
            Label1.ForeColor = Color.White
            Button1.ForeColor = Color.White
        Else

        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Checked for both modes, so neither a create nor a rename can reuse an existing playlist
        ' name.
        If Directory.Exists(variable.dosplaylist + TextBox1.Text) Then
            MsgBox("la playlist: " + TextBox1.Text + " existe déjà", MsgBoxStyle.Critical)
        Else
            If renomezplaylist = 1 Then
                Try
                    ' RenameDirectory takes only the new name, not a full path; any failure lands
                    ' in the catch below and shows the forbidden-characters message.
                    My.Computer.FileSystem.RenameDirectory(variable.dosplaylist & Form183.ComboBox1.SelectedItem, TextBox1.Text)
                    Form183.Button4.Text = "renomez: " + TextBox1.Text
                    Form183.Text = " modifier: " + TextBox1.Text
                    MsgBox("la playlist: " & Form183.ComboBox1.SelectedItem & " a bien êtê renommez en " & TextBox1.Text, MsgBoxStyle.Information)
                    ' Refills the list from the folder names on disk, so the renamed entry appears
                    ' and can be reselected.
                    Form183.ComboBox1.Items.Clear()
                    For Each foldername1 In Directory.GetDirectories(variable.dosplaylist)

                        Dim diInfo1 As New DirectoryInfo(foldername1)

                        Form183.ComboBox1.Items.Add(diInfo1.Name)

                    Next
                    Form183.ComboBox1.SelectedItem = TextBox1.Text

                    Close()
                Catch ex As Exception
                    MsgBox("les caratère /\ : * <> """" et ? sont interdit", MsgBoxStyle.Exclamation)
                End Try
            Else
                Try
                    IO.Directory.CreateDirectory(variable.dosplaylist + TextBox1.Text)
                    MsgBox("la playlist: " + TextBox1.Text + " a bien êtê créer", MsgBoxStyle.Information)
                    Close()
                Catch ex As Exception
                    MsgBox("les caratère /\ : * <> """" et ? sont interdit", MsgBoxStyle.Exclamation)
                End Try
            End If
        End If


    End Sub

    Private Sub addplaylist_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Resets to create mode for the next opening.
        renomezplaylist = 0
    End Sub
End Class
