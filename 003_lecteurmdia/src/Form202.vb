' Exports or imports a profile folder as a zip archive, depending on modeimport. For export, Load
' asks for a target folder, BackgroundWorker1 writes the profile name into nom.txt inside the
' profile and zips the folder, and its completion deletes nom.txt again. For import,
' BackgroundWorker2 extracts the archive into a temp folder so its completion can read the name
' from nom.txt, check it and create the profile folder. BackgroundWorker3 then extracts the
' archive again into that folder, and its completion removes the temp folder and refreshes the
' profile count. The dl flag marks a running job and blocks closing until every path resets it.
Imports System.IO
Imports System.IO.Compression
Public Class Form202
    ''' <summary>
    ''' Set to 1 while a worker job runs; Form202_Closing cancels any close while it is 1, so each
    ''' completion path sets it back to 0 before calling Me.Close.
    ''' </summary>
    Dim dl As Integer
    ''' <summary>
    ''' 0 selects export, any other value selects import; it must be set before the form loads
    ''' because Load branches on it.
    ''' </summary>
    Public modeimport As Integer = 0
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        dl = 1
        ' The archive carries the profile's name in nom.txt, and import reads its first line to
        ' name the new folder.
        Dim sw As New System.IO.StreamWriter(dosprofils + nomprofils + "\nom.txt")
        sw.WriteLine(nomprofils)
        sw.Close()
        ' Load has already refused a folder holding a zip of this name, because
        ' CreateFromDirectory throws when the destination file exists.
        ZipFile.CreateFromDirectory(dosprofils + nomprofils, FolderBrowserDialog1.SelectedPath + "\exportation du profil de " + nomprofils + ".zip")
    End Sub

    Private Sub Form202_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A first line of 2 in the theme file selects the dark colours.
        Dim infoLines = System.IO.File.ReadAllLines(théme)
        If infoLines(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ProgressBar1.BackColor = Color.FromArgb(64, 64, 64)
        End If
        If modeimport = 0 Then
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                If File.Exists(FolderBrowserDialog1.SelectedPath + "\exportation du profil de " + nomprofils + ".zip") Then
                    MsgBox("le fichier exsiter dêjâ merci de selectionnez un autre dossier", vbExclamation)
                    ' dl is still 0 here, so the close is not cancelled.
                    Me.Close()
                Else
                    Me.Text = "exportation du profil: " + nomprofils
                    BackgroundWorker1.RunWorkerAsync()
                End If
            Else
                Me.Close()
            End If
        Else
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                ' For import the busy flag is set before the worker starts, while export sets it
                ' inside DoWork.
                dl = 1
                Me.Text = "recherche du profil..."
                BackgroundWorker2.RunWorkerAsync()
            Else
                MsgBox("merci de selectionnez un profil", vbExclamation)
                Me.Close()
            End If
        End If
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' nom.txt is deleted whether or not the zip succeeded, so the profile folder does not keep
        ' it.
        File.Delete(dosprofils + nomprofils + "\nom.txt")
        dl = 0
        If e.Error IsNot Nothing Then
            MsgBox("l'exportation du profil: " + nomprofils + " a échoué" + vbNewLine + e.Error.Message, vbExclamation)
        Else
            MsgBox("exportation du profil: " + nomprofils + " est terminer", vbInformation)
        End If
        Me.Close()
    End Sub

    Private Sub Form202_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If dl = 1 Then
            e.Cancel = True
            If modeimport = 0 Then
                MsgBox("l'exportation du profil de: " + nomprofils + " est en cours" + vbNewLine + "merci de patienter", vbExclamation)
            Else
                MsgBox("une importation est en cours" + vbNewLine + "merci de pantienter", vbExclamation)
            End If
        End If
    End Sub
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' A temp folder left by an import that stopped midway would make the extraction fail.
        SupprimerDossierTemp()
        Directory.CreateDirectory(dosprofils + "\temp\")
        ' This first extraction only serves to read nom.txt; the real copy is made by
        ' BackgroundWorker3.
        ZipFile.ExtractToDirectory(OpenFileDialog1.FileName, dosprofils + "\temp\")
    End Sub
    ''' <summary>
    ''' Name of the imported profile, kept so that the failure path of BackgroundWorker3 can delete
    ''' the folder it created.
    ''' </summary>
    Dim nom As String = ""

    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        Dim infoLines = System.IO.File.ReadAllLines(dosprofils + "\temp\nom.txt")
        ' Extracts the same archive a second time, into the folder created in
        ' BackgroundWorker2_RunWorkerCompleted; nom.txt comes along and is deleted on completion.
        ZipFile.ExtractToDirectory(OpenFileDialog1.FileName, dosprofils + infoLines(0))
        nom = infoLines(0)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Dim infoLines As String() = Nothing
        Try
            ' The file is read only if extraction succeeded; a failed extraction, a missing file
            ' or an empty file all end on the corrupt-profile path.
            If e.Error Is Nothing Then infoLines = System.IO.File.ReadAllLines(dosprofils + "\temp\nom.txt")
        Catch ex As Exception
            infoLines = Nothing
        End Try
        If infoLines Is Nothing OrElse infoLines.Length = 0 Then
            SupprimerDossierTemp()
            dl = 0
            MsgBox("le profil est corronpus", vbExclamation)
            Me.Close()
            Return
        End If
        ' An existing profile of the same name is never overwritten; the temp folder is emptied
        ' and removed instead.
        If Directory.Exists(dosprofils + infoLines(0)) = True Then
            dl = 0
            MsgBox("le profil: " + infoLines(0) + " exist dêjâ", vbExclamation)
            For Each F As String In Directory.GetFiles(dosprofils + "\temp\")
                Dim FpInfo As New System.IO.FileInfo(F)
                File.Delete(F)
            Next
            For Each Dr As String In Directory.GetDirectories(dosprofils + "\temp\")
                Dim DrInfo As New System.IO.FileInfo(Dr)
                Directory.Delete(Dr, True)
            Next
            Directory.Delete(dosprofils + "\temp\")
            Me.Close()
        Else
            Try
                ' Keeps the name to a single folder under dosprofils: "." and ".." are refused,
                ' and so is "a\b" because the backslash is an invalid file-name character.
                If Not EstNomDeDossierValide(infoLines(0)) Then
                    Throw New InvalidDataException()
                End If
                Directory.CreateDirectory(dosprofils + infoLines(0))
                nom = infoLines(0)
                Me.Text = "importation du profil: " + infoLines(0)
                BackgroundWorker3.RunWorkerAsync()
            Catch ex As Exception
                For Each F As String In Directory.GetFiles(dosprofils + "\temp\")
                    Dim FpInfo As New System.IO.FileInfo(F)
                    File.Delete(F)
                Next
                For Each Dr As String In Directory.GetDirectories(dosprofils + "\temp\")
                    Dim DrInfo As New System.IO.FileInfo(Dr)
                    Directory.Delete(Dr, True)
                Next
                Directory.Delete(dosprofils + "\temp\")
                dl = 0
                MsgBox("le profil est corronpus", vbExclamation)
                Me.Close()
            End Try
        End If
    End Sub

    Private Function EstNomDeDossierValide(nomDossier As String) As Boolean
        If String.IsNullOrWhiteSpace(nomDossier) Then Return False
        If nomDossier.Trim() = "." OrElse nomDossier.Trim() = ".." Then Return False
        Return nomDossier.IndexOfAny(Path.GetInvalidFileNameChars()) < 0
    End Function

    Private Sub SupprimerDossierTemp()
        If Directory.Exists(dosprofils + "\temp\") Then
            Directory.Delete(dosprofils + "\temp\", True)
        End If
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        ' The temp folder is removed first, whatever the outcome of the second extraction.
        For Each F As String In Directory.GetFiles(dosprofils + "\temp\")
            Dim FpInfo As New System.IO.FileInfo(F)
            File.Delete(F)
        Next
        For Each Dr As String In Directory.GetDirectories(dosprofils + "\temp\")
            Dim DrInfo As New System.IO.FileInfo(Dr)
            Directory.Delete(Dr, True)
        Next
        Directory.Delete(dosprofils + "\temp\")
        If e.Error IsNot Nothing Then
            dl = 0
            ' Deleting the partly filled folder keeps the Exists check from blocking a later
            ' import under the same name.
            Directory.Delete(dosprofils + nom, True)
            MsgBox("l'importation du profil: " + nom + " a échoué" + vbNewLine + e.Error.Message, vbExclamation)
            Me.Close()
            Return
        End If
        ' The imported profile loses nom.txt, just as an exported one does, and export writes it
        ' again.
        File.Delete(dosprofils + nom + "\nom.txt")

        ComboBox1.Items.Clear()
        ' The combo box serves as a scratch list to count the subfolders of dosprofils; temp was
        ' deleted above, so it is not counted.
        For Each foldername As String In Directory.GetDirectories(dosprofils)
            Dim di As New DirectoryInfo(foldername)
            ComboBox1.Items.Add(di.Name)
        Next
        coutprofils = ComboBox1.Items.Count
        Form3.Label43.Text = "nombre de profils: " & coutprofils
        ' The menu item stays visible only if a profile other than the current one exists: with
        ' folders A and B and current A, the count is 2, then 1 after removal, so it is shown.
        ComboBox1.Items.Remove(nomprofils)
        If ComboBox1.Items.Count = 0 Then
            Form1.ChangerDeProfilsToolStripMenuItem.Visible = False
        Else
            Form1.ChangerDeProfilsToolStripMenuItem.Visible = True
        End If
        ComboBox1.Items.Clear()
        MsgBox("le profil: " + nom + " a bien êtê importer", vbInformation)
        dl = 0
        Me.Close()
    End Sub
End Class
