' Deletes a profile other than the current one. Loading lists the folders under dosprofils minus
' nomprofils and closes the form when none are left. After a Yes confirmation, the chosen folder's
' files, then its subfolders, then the folder itself are removed. Once closed, the folders are
' recounted into Form3's label, and Form1's switch-profile menu item is shown only while a profile
' besides nomprofils remains.
Imports System.IO
Public Class Form199
    Private Sub Form199_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim text() As String = IO.File.ReadAllLines(théme)
        If text(0) = 2 Then

            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)

            Label1.ForeColor = Color.White
            ComboBox1.ForeColor = Color.White
            Button1.ForeColor = Color.White

        End If

        ComboBox1.Items.Clear()
        Dim dossier As String() = Directory.GetDirectories(dosprofils)

        For Each sousdos As String In dossier

            Dim res = New DirectoryInfo(sousdos)
            ComboBox1.Items.Add(res.Name)

        Next
        ' The current profile is taken out so it can never be picked for deletion.
        ComboBox1.Items.Remove(nomprofils)
        If ComboBox1.Items.Count = 0 Then
            MsgBox("aucun profils trouvez", vbInformation)
            Me.Close()
        Else
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click



        ' With nothing selected, SelectedItem is Nothing, which this late-bound comparison treats
        ' as an empty string.
        If ComboBox1.SelectedItem = "" Then

            MsgBox("merci de selectionnez un profil", vbExclamation)
        Else
            Dim rep As MsgBoxResult = MsgBox("voulez vous vraiment supprimer le profil: " & ComboBox1.SelectedItem & vbNewLine & "tout le donné liers au profil seront supprimer", vbYesNo)
            If (rep = MsgBoxResult.Yes) Then

                ' Files go first and subfolders next, so the final non-recursive Directory.Delete
                ' finds the folder empty.
                Dim listeFic() As String = Directory.GetFiles(dosprofils & ComboBox1.SelectedItem)
                For Each ficher As String In listeFic
                    Dim fic As New FileInfo(ficher)
                    File.Delete(ficher)
                Next
                Dim listeDir() As String = Directory.GetDirectories(dosprofils & ComboBox1.SelectedItem)
                For Each dossier As String In listeDir
                    Dim dir As New FileInfo(dossier)
                    Directory.Delete(dossier, True)
                Next
                Directory.Delete(dosprofils & ComboBox1.SelectedItem)
                MsgBox("le profil: " & ComboBox1.SelectedItem & " a bien êtê supprimer", vbInformation)
                Me.Close()
            Else
                MsgBox("action annuler", vbInformation)
            End If

        End If
    End Sub

    Private Sub Form199_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ComboBox1.Items.Clear()
        Dim dossier As String() = Directory.GetDirectories(dosprofils)

        For Each sousdos As String In dossier

            Dim res = New DirectoryInfo(sousdos)
            ComboBox1.Items.Add(res.Name)

        Next

        ' The count still includes the current profile, unlike the list after the removal below.
        coutprofils = ComboBox1.Items.Count

        Form3.Label43.Text = "nombre de profils: " & coutprofils
        ComboBox1.Items.Remove(nomprofils)
        ' Same rule as in the profile-creation form: the menu item shows only when another profile
        ' exists.
        If ComboBox1.Items.Count = 0 Then
            Form1.ChangerDeProfilsToolStripMenuItem.Visible = False
        Else
            Form1.ChangerDeProfilsToolStripMenuItem.Visible = True
        End If

        ComboBox1.Items.Clear()
    End Sub
End Class
