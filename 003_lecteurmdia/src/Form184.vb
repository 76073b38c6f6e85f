' Copies the song selected in Form12's list into a playlist folder picked from a combo box. The
' combo is filled with the subfolder names of variable.dosplaylist, and the form uses the same
' dark theme switch as the other forms. Picking a playlist performs the copy immediately.
Imports System.IO

Public Class Form184

    Private Sub Form184_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lien() = File.ReadAllLines(variable.théme)

        If lien(0) = 2 Then


            Me.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)


            Label1.ForeColor = Color.White
            ComboBox1.ForeColor = Color.White

        End If

        ComboBox1.Items.Clear()
        For Each d In Directory.GetDirectories(variable.dosplaylist)

            ComboBox1.Items.Add(New DirectoryInfo(d).Name)

        Next

    End Sub

    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        Try
            ' The source is Form12's folder text plus its selected file name. The form closes
            ' whether the copy succeeds or fails, and any exception produces only a generic
            ' message.
            FileCopy(Form12.TextBox1.Text & "\" & Form12.ListBox1.SelectedItem, variable.dosplaylist & ComboBox1.SelectedItem & "\" & Form12.ListBox1.SelectedItem)
            MsgBox("la musique: " & Form12.ListBox1.SelectedItem & " a bien êtê importer a la playlist: " & ComboBox1.SelectedItem, vbInformation)
            Me.Close()
        Catch ex As Exception
            MsgBox("une erreur est survenue", vbCritical)
            Me.Close()
        End Try
    End Sub
End Class
