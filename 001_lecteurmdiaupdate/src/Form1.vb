' Updates an installed program in place. It zips the current install folder as a restore point,
' deletes that folder's top-level files, extracts the update archive over it, then renames some
' files to their é spellings. Form1_Load resolves the paths held in the variables Module1 sets and
' starts BackgroundWorker1 for the backup. That worker's completion handler calls misa on the UI
' thread, which deletes the files and calls misa2 to start BackgroundWorker2 for the extraction.
' BackgroundWorker2's completion handler does the renames and shows Button1, and the dl flag
' blocks closing until that handler runs.
Imports System.IO
Public Class Form1
    ''' <summary>
    ''' Update-in-progress flag: 1 from start-up, set to 0 when extraction fails or the update
    ''' finishes; Form1_Closing refuses to close while it is 1.
    ''' </summary>
    Dim dl As Integer = 1
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first line of appli.txt beside this executable is the base folder; an empty file
        ' leaves no element 0 and throws here.
        Dim lignes() As String = IO.File.ReadAllLines(Application.StartupPath & "\appli.txt")
        ' If the folder is missing, these paths keep the defaults Module1 sets under
        ' ApplicationData, and the file reads below use those.
        If Directory.Exists(lignes(0) & "/lecteur média/") = True Then
            repertoire = lignes(0) & "/lecteur média/"
            ' Overwritten a few lines below, so the list file actually used is the one under the
            ' update folder.
            appli = repertoire & "/appli.txt"
            misajours = repertoire & "\mis a jours\"
            ' The update archive that BackgroundWorker2 extracts.
            dllecteur = repertoire & "\mis a jours\mis a jours.zip"
            appli = repertoire & "\mis a jours\appli.txt"
            ' Folder that receives the restore-point zip.
            dosentère = misajours & "\version présédante\"
        End If

        Dim liggnes() As String = File.ReadAllLines(repertoire & "\théme.txt")
        ' The first line is compared as a number with 2; only that value switches to the dark
        ' colours, and anything else keeps the designer colours.
        If (liggnes(0) = 2) Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Label1.ForeColor = Color.White
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            ProgressBar1.BackColor = Color.FromArgb(64, 64, 64)

        Else

        End If
        Me.Text = "Création d'un point de restoration..."
        Dim finexistenceapplicationtext() As String = File.ReadAllLines(appli)
        ' ZipFile.CreateFromDirectory throws if the target zip already exists, so the previous
        ' restore point is removed before the backup worker starts.
        If File.Exists(dosentère & "\version présédante.zip") Then
            File.Delete(dosentère & "\version présédante.zip")
        Else

        End If
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim misonamavar As String() = File.ReadAllLines(appli)
        ' Runs off the UI thread, so the form stays responsive while the whole install folder
        ' named on the first line of the list file is archived.
        System.IO.Compression.ZipFile.CreateFromDirectory(misonamavar(0), dosentère & "\version présédante.zip")
    End Sub

    Sub misa()
        Dim misonamavar As String() = File.ReadAllLines(appli)
        Me.Text = "supprétion des fichiers..."
        ' GetFiles returns top-level files only; subfolders and their contents survive this loop.
        Dim fileEntries As String() = Directory.GetFiles(misonamavar(0))
        For Each fileName In fileEntries
            Dim fi As New System.IO.FileInfo(fileName)
            File.Delete(fileName)
        Next
        ' Extraction must start only after the deletion, since ExtractToDirectory will not
        ' overwrite existing files.
        misa2()
    End Sub


    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        misa()
    End Sub

    Sub misa2()
        Me.Text = "copie des nouveaux fichiers"

        BackgroundWorker2.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Dim misonamavar As String() = File.ReadAllLines(appli)

        ' ExtractToDirectory throws when a target file already exists, which is why misa deletes
        ' the old files before this runs. GetFiles there lists top-level files only, so the
        ' archive's files in subfolders are deleted here.
        Using zip As System.IO.Compression.ZipArchive = System.IO.Compression.ZipFile.OpenRead(dllecteur)
            For Each entrée As System.IO.Compression.ZipArchiveEntry In zip.Entries
                ' Entries naming folders do not match File.Exists, so only file paths are removed.
                If File.Exists(Path.Combine(misonamavar(0), entrée.FullName)) Then File.Delete(Path.Combine(misonamavar(0), entrée.FullName))
            Next
        End Using
        System.IO.Compression.ZipFile.ExtractToDirectory(dllecteur, misonamavar(0))
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        ' On failure the flag is cleared so the user can close the form; the progress bar and
        ' button stay as they were.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical)
            dl = 0
            Return
        End If
        ' Switching to Continuous lets the value of 100 show as a full bar.
        ProgressBar1.Style = ProgressBarStyle.Continuous
        ProgressBar1.Value = 100

        Try
            Dim misonamavar As String() = File.ReadAllLines(appli)
            ' RenameFile takes only the new file name, not a path. Inside this Try, the first
            ' rename that throws, for example because the target name already exists, silently
            ' skips every rename after it.
            If File.Exists(misonamavar(0) & "/lecteur m‚dia.exe") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/lecteur m‚dia.exe", "lecteur média.exe")
            End If
            If File.Exists(misonamavar(0) & "/lecteur m‚dia update.exe") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/lecteur m‚dia update.exe", "lecteur média update.exe")
            End If
            If File.Exists(misonamavar(0) & "/lecteur m‚dia update.exe.config") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/lecteur m‚dia update.exe.config", "lecteur média update.exe.config")
            End If
            If File.Exists(misonamavar(0) & "/lecteur m‚dia update.pdb") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/lecteur m‚dia update.pdb", "lecteur média update.pdb")
            End If
            If File.Exists(misonamavar(0) & "/lecteur m‚dia update.xml") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/lecteur m‚dia update.xml", "lecteur média update.xml")
            End If
            If File.Exists(misonamavar(0) & "/lecteur m‚dia.exe.config") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/lecteur m‚dia.exe.config", "lecteur média.exe.config")
            End If
            If File.Exists(misonamavar(0) & "/lecteur m‚dia.pdb") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/lecteur m‚dia.pdb", "lecteur média.pdb")
            End If
            If File.Exists(misonamavar(0) & "/lecteur m‚dia.xml") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/lecteur m‚dia.xml", "lecteur média.xml")
            End If
            If File.Exists(misonamavar(0) & "/transfaire lecteur m‚dia.exe") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/transfaire lecteur m‚dia.exe", "transfaire lecteur média.exe")
            End If
            If File.Exists(misonamavar(0) & "/transfaire lecteur m‚dia.exe.config") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/transfaire lecteur m‚dia.exe.config", "transfaire lecteur média.exe.config")
            End If
            If File.Exists(misonamavar(0) & "/transfaire lecteur m‚dia.pdb") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/transfaire lecteur m‚dia.pdb", "transfaire lecteur média.pdb")
            End If
            If File.Exists(misonamavar(0) & "/transfaire lecteur m‚dia.xml") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/transfaire lecteur m‚dia.xml", "transfaire lecteur média.xml")
            End If
            If File.Exists(misonamavar(0) & "/d‚sinstallateur lecteur m‚dia.exe") Then
                My.Computer.FileSystem.RenameFile(misonamavar(0) & "/d‚sinstallateur lecteur m‚dia.exe", "désinstallateur lecteur média.exe")
            End If
        Catch ex As Exception
        End Try
        ' These two renames sit outside the Try, so a failure here ends the handler before the
        ' form shows completion and clears dl.
        Dim misonamavar2 As String() = File.ReadAllLines(appli)
        If File.Exists(misonamavar2(0) & "/lecteur m,dia SYNC.exe") Then
            My.Computer.FileSystem.RenameFile(misonamavar2(0) & "/lecteur m,dia SYNC.exe", "lecteur média SYNC.exe")
        Else

        End If
        If File.Exists(misonamavar2(0) & "/Page d'accueil de lecteur m‚dia.url") Then
            My.Computer.FileSystem.RenameFile(misonamavar2(0) & "/Page d'accueil de lecteur m‚dia.url", "Page d'accueil de lecteur média.url")
        Else

        End If


        Me.Text = "mis a jours terminer"
        ProgressBar1.Hide()
        Button1.Show()
        Label1.Show()
        ' Clearing the flag lets the form close normally.
        dl = 0
    End Sub
    Private Sub Form1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If dl = 1 Then
            ' Cancelling keeps the form open, so the chain of workers is not cut off between
            ' backup, deletion and extraction.
            e.Cancel = True
            MsgBox("la mis a jour est en cours", MsgBoxStyle.Exclamation)
        Else

        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim lignes() As String = IO.File.ReadAllLines(appli)
        Try
            ' A failed launch is ignored; End then terminates this updater either way.
            Process.Start(lignes(0) & "/lecteur média.exe")
        Catch ex As Exception

        End Try
        End
    End Sub
End Class
