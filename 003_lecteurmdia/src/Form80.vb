''' <summary>
''' Lists the files of the discté folder in a combo box and deletes the one the user picks. On load,
''' a théme value of 2 applies dark colours, then the list is filled with file names. Button1 stops
''' Form21's player, deletes the chosen file, rebuilds Form21's list and closes this form.
''' </summary>
Public Class Form80
    Private Sub Form80_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim settings = IO.File.ReadAllLines(théme)
        ' Any value other than 2 keeps the designer colours.
        If settings(0) = 2 Then
            Me.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
            Button1.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Label1.ForeColor = Color.White
            ComboBox1.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
            ComboBox1.ForeColor = Color.White
        Else

        End If

        Dim fName As String

        For Each fName In System.IO.Directory.GetFiles(discté)
            Dim fInfo As New System.IO.FileInfo(fName)  'on crée un objet FileInfo

            ' Only the bare name is stored; Button1 rebuilds the path by plain concatenation with
            ' discté, which relies on discté ending with a separator.
            ComboBox1.Items.Add(fInfo.Name)

        Next

    End Sub

    Private Sub Form80_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ComboBox1.Items.Clear()
    End Sub

    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        ' Puts Form21's player and its menu items into the stopped state before the file is
        ' removed.
        Form21.AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Form21.PictureBox3.Show()
        Form21.PlayToolStripMenuItem.Enabled = True
        Form21.PausseToolStripMenuItem.Enabled = False
        Dim fichier As Object = discté & ComboBox1.SelectedItem
        ' The count includes subfolders and is taken before deleting; a count of 1 means the last
        ' file goes, so the lists are simply emptied instead of rescanned.
        Dim fileCount As Integer = System.IO.Directory.GetFiles(discté, "*.*", System.IO.SearchOption.AllDirectories).Length
        ' With no selection, SelectedItem is Nothing, which VB's = treats as equal to an empty
        ' string, so the warning appears.
        If ComboBox1.SelectedItem = "" Then
            MsgBox("merci de selectionner une dictée", MsgBoxStyle.Exclamation)
        Else
            If fileCount = 1 Then
                System.IO.File.Delete(fichier)
                ComboBox1.Items.Clear()
                Form21.ComboBox1.Items.Clear()
            Else
                System.IO.File.Delete(fichier)
                Form21.ComboBox1.Items.Clear()
                Dim fName As String

                For Each fName In System.IO.Directory.GetFiles(discté)
                    Dim fInfo As New System.IO.FileInfo(fName)  'on crée un objet FileInfo

                    Form21.ComboBox1.Items.Add(fInfo.Name)

                Next
                MsgBox("la dictée: " & ComboBox1.SelectedItem & " a été supprimer", MsgBoxStyle.Information)
            End If
            ' Closing triggers Form80_Closing, which empties this form's list.
            Me.Close()
        End If

    End Sub

End Class
