' Manages the contents of one playlist folder chosen from the subfolders of variable.dosplaylist.
' On load the window is shrunk to show only the folder picker. Choosing a folder enlarges it,
' reveals the action buttons and fills ListBox1 with that folder's file names. The buttons then
' import files through OpenFileDialog1, delete one or all files, or open addplaylist to rename the
' folder. Every file path is built as dosplaylist followed directly by the selected folder name,
' then a backslash and the file name.
Imports System.IO

Public Class Form183

    Private Sub Form183_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ComboBox1.Location = New Point(12, 8)
        Dim theme As String
        ' The first line of the file named by variable.théme selects the palette: a value of 2
        ' switches every control to the dark grey and white scheme, and any other value keeps the
        ' designer colours.
        Dim lien() = File.ReadAllLines(variable.théme)
        theme = lien(0)

        If theme = 2 Then

            Me.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button3.BackColor = Color.FromArgb(64, 64, 64)
            Button4.BackColor = Color.FromArgb(64, 64, 64)

            Button4.ForeColor = Color.White
            Button1.ForeColor = Color.White
            Button2.ForeColor = Color.White
            Button3.ForeColor = Color.White
            ListBox1.ForeColor = Color.White
            ComboBox1.ForeColor = Color.White

        Else

        End If


        ListBox1.Items.Clear()
        Me.Text = ("selectionnez une playlist:")
        ComboBox1.Items.Clear()
        ComboBox1.Show()
        Button1.Hide()
        Button2.Hide()
        Button3.Hide()

        ' Min, max and current size are all set to the same value so the user cannot resize the
        ' compact picker window.
        Me.Size = New System.Drawing.Size(296, 78)
        Me.MaximumSize = New System.Drawing.Size(296, 78)
        MaximizeBox = MaximizeBox
        Me.MinimumSize = New System.Drawing.Size(296, 78)
        MinimizeBox = MinimizeBox

        ' Only folder names go into the combo box; the handlers below rebuild the full path by
        ' appending the name to dosplaylist.
        For Each d In Directory.GetDirectories(variable.dosplaylist)

            Dim dossier = New DirectoryInfo(d)
            ComboBox1.Items.Add(dossier.Name)

        Next


    End Sub

    ''' <summary>
    ''' Switches from picker mode to edit mode. It grows the window to a fixed larger size, hides
    ''' the combo and lists the files of the chosen folder.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged

        Me.Text = ("modifier: ") & ComboBox1.SelectedItem
        Me.Size = New System.Drawing.Size(744, 386)
        Me.MaximumSize = New System.Drawing.Size(744, 386)
        MaximizeBox = MaximizeBox
        Me.MinimumSize = New System.Drawing.Size(744, 386)
        MinimizeBox = MinimizeBox
        ComboBox1.Hide()
        Button4.Show()
        Button1.Show()
        Button2.Show()
        Button3.Show()
        ListBox1.Show()
        Button4.Text = ("renomez: ") & ComboBox1.SelectedItem
        ListBox1.Items.Clear()
        For Each f In Directory.GetFiles(variable.dosplaylist & ComboBox1.SelectedItem)

            Dim infofichier = New FileInfo(f)
            ListBox1.Items.Add(infofichier.Name)

        Next


    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If ListBox1.Items.Count = 0 Then

            MsgBox("aucune musique trouvez", vbCritical)


        Else

            Dim imnb As MsgBoxResult
            imnb = (MsgBox("voulez vous vraiment supprimer tout les musiques de: " & ComboBox1.SelectedItem, vbYesNo))


            If imnb = vbYes Then

                ' Only files directly inside the folder are deleted, and subfolders are left
                ' untouched. The list is cleared afterwards rather than re-read from disk.
                For Each f In Directory.GetFiles(variable.dosplaylist & ComboBox1.SelectedItem)
                    Dim infofichier = New FileInfo(f)
                    File.Delete(infofichier.FullName)

                Next

                MsgBox("tout les musiques de: " & ComboBox1.SelectedItem & " ont bien êtê supprimer", vbInformation)
                ListBox1.Items.Clear()


            Else

            End If
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If ListBox1.Items.Count = 0 Then

            MsgBox("aucune musique trouvez", vbCritical)


        Else

            ' With nothing selected, SelectedItem is Nothing, and VB compares Nothing as equal to
            ' an empty string, so this branch also catches a missing selection.
            If ListBox1.SelectedItem = "" Then

                MsgBox("merci de selectionné une musique a supprimer", vbCritical)
            Else
                Dim imnb As MsgBoxResult
                imnb = (MsgBox("voulez vous vraiment supprimer le fichier: " & ListBox1.SelectedItem, vbYesNo))

                If imnb = vbYes Then
                    File.Delete(variable.dosplaylist & ComboBox1.SelectedItem & "\" & ListBox1.SelectedItem)
                    MsgBox("le fichier: " & ListBox1.SelectedItem & " a bien êtê supprimer", vbInformation)
                    ' The entry is removed from the list by hand instead of rescanning the folder.
                    ListBox1.Items.Remove(ListBox1.SelectedItem)
                Else

                End If
            End If


        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If (OpenFileDialog1.ShowDialog() = DialogResult.OK) Then

            musiquexist()

        Else

        End If

    End Sub

    ''' <summary>
    ''' Copies each picked file into the current playlist folder. SafeFileNames is indexed in step
    ''' with FileNames through nb.
    ''' </summary>
    Public Sub musiquexist()
        Dim nb As Integer
        Dim fichier As String = vbCrLf


        For Each i In OpenFileDialog1.FileNames
            FileCopy(i, variable.dosplaylist & ComboBox1.SelectedItem & "\" & OpenFileDialog1.SafeFileNames(nb))
            fichier = fichier & " " & OpenFileDialog1.SafeFileNames(nb) & vbCrLf
            nb = nb + 1


        Next

        ' Here nb holds the number of files copied. For example, three picks give nb = 3 and a
        ' message naming each file on its own line, while one pick uses SafeFileName. Both
        ' branches reload the list from disk.
        If nb > 1 Then

            nb = 0
            MsgBox("les fichiers: " & fichier & "on bien êtê importer", vbInformation)
            ListBox1.Items.Clear()
            For Each d In Directory.GetFiles(variable.dosplaylist & ComboBox1.SelectedItem)
                Dim infofichier = New FileInfo(d)
                ListBox1.Items.Add(infofichier.Name)

            Next

        Else

            nb = 0
            MsgBox("le fichier: " & OpenFileDialog1.SafeFileName & " a bien êtê importer", vbInformation)
            ListBox1.Items.Clear()
            For Each d In Directory.GetFiles(variable.dosplaylist & ComboBox1.SelectedItem)
                Dim infofichier = New FileInfo(d)
                ListBox1.Items.Add(infofichier.Name)

            Next

        End If

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The flag is set before ShowDialog, so it is already in place when the modal dialog
        ' opens.
        addplaylist.renomezplaylist = 1
        addplaylist.ShowDialog()


    End Sub
End Class
