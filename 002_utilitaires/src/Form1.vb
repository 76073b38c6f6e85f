Imports System.IO
Imports System.IO.Compression
Imports System.Net

Public Class Form1
    Dim dl As String = ""

    Private WithEvents téléchargerfr As WebClient
    ''' <summary>
    ''' Button3 starts rememarage.exe from the application's own folder and then ends the program
    ''' with End, whether or not the launch succeeded; End stops the process at once without raising
    ''' the form's closing events.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Process.Start(Application.StartupPath & "\rememarage.exe")
            End
        Catch ex As Exception
            MsgBox("impossible de trouvez le lecteur", MsgBoxStyle.Exclamation)
            End
        End Try
    End Sub

    ''' <summary>
    ''' Button2 empties the media player data folder after an information box and a Yes/No prompt;
    ''' the folder itself is kept, and only its contents are removed.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        MsgBox("cette oppération vas effecer tous les donnés de lecteur média", MsgBoxStyle.Information)
        Dim Result As MsgBoxResult = MsgBox("voulez vous vraiment réinisialiser ?", MsgBoxStyle.YesNo)
        If Result = vbYes Then


            ' GetFiles only returns files at the top level, so nested files are removed by the
            ' recursive Directory.Delete(fo, True) in the second loop rather than here.
            Dim répertoire() As String = System.IO.Directory.GetFiles(repertoire)
            For Each f In répertoire
                Dim nfi As FileInfo = New FileInfo(f)

                File.Delete(f)


            Next

            Dim repertoires() As String = System.IO.Directory.GetDirectories(repertoire)
            For Each fo In repertoires
                Dim nfi As FileInfo = New FileInfo(fo)

                System.IO.Directory.Delete(fo, True)

            Next
            MsgBox("réinisialisation terminé", MsgBoxStyle.Information)
            ' After a reset, Yes launches the player and No ends the application, so the utility
            ' never stays open once a reset is done.
            Result = MsgBox("voulez vous démarer lecteur média ?", MsgBoxStyle.YesNo)
            If Result = vbYes Then
                Try
                    Process.Start(Application.StartupPath & "\rememarage.exe")
                    End
                Catch ex As Exception

                    MsgBox("impossible de trouvez le lecteur", MsgBoxStyle.Exclamation)
                    End
                End Try

            Else
                End
            End If
        End If
    End Sub

    ''' <summary>
    ''' Button1 restores a saved configuration: it checks the chosen zip, empties the data folder,
    ''' then extracts the archive into it on BackgroundWorker1.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MsgBox("cette oppération va remettre la configuaration sauvegarder", MsgBoxStyle.Information)

        Dim Result As MsgBoxResult = MsgBox("voulez vous vraiment remettre la configuaration ?", MsgBoxStyle.YesNo)
        If Result = vbYes Then
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                Try
                    ' Opening and then disposing the archive is only a readability test. It runs
                    ' before anything is deleted, so a bad file leaves the current data untouched.
                    ZipFile.OpenRead(OpenFileDialog1.FileName).Dispose()
                Catch ex As Exception
                    MsgBox("le fichier sélectionné n'est pas une configuration valide", MsgBoxStyle.Exclamation)
                    Exit Sub
                End Try
                ' Form2 is shown non-modally as a wait window and is closed in RunWorkerCompleted,
                ' on success or on failure.
                Form2.Show()

                Dim répertoire() As String = System.IO.Directory.GetFiles(repertoire)
                For Each f In répertoire
                    Dim nfi As FileInfo = New FileInfo(f)

                    File.Delete(f)


                Next

                Dim repertoires() As String = System.IO.Directory.GetDirectories(repertoire)
                For Each fo In repertoires
                    Dim nfi As FileInfo = New FileInfo(fo)

                    System.IO.Directory.Delete(fo, True)

                Next
                ' The folder is emptied first because ZipFile.ExtractToDirectory throws an
                ' IOException when a file it would write already exists.
                BackgroundWorker1.RunWorkerAsync()
            Else
                MsgBox("merci de sélectionné en fichier", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This runs on a thread-pool thread. An exception thrown here does not crash the program;
    ''' BackgroundWorker hands it to RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ZipFile.ExtractToDirectory(OpenFileDialog1.FileName, utilitaires.repertoire)
    End Sub

    ''' <summary>
    ''' This runs back on the UI thread. The wait form is closed before e.Error is checked, so it
    ''' disappears on failure as well as on success.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        Form2.Close()
        If e.Error IsNot Nothing Then
            MsgBox("échec de l'importation : " & e.Error.Message, MsgBoxStyle.Critical)
            Exit Sub
        End If
        MsgBox("importation ternminez", MsgBoxStyle.Information)

        Dim Result As MsgBoxResult = MsgBox("voulez vous démarer lecteur média ?", MsgBoxStyle.YesNo)
        If Result = vbYes Then
            Try
                Process.Start(Application.StartupPath & "\rememarage.exe")
                End

            Catch ex As Exception

                MsgBox("impossible de trouvez le lecteur", MsgBoxStyle.Exclamation)
                End

            End Try

        Else
            End
        End If

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Process.Start(Application.StartupPath & "\rememarage.exe")
            End
        Catch ex As Exception
            MsgBox("impossible de trouvez le lecteur", MsgBoxStyle.Exclamation)
            End
        End Try
    End Sub

    ''' <summary>
    ''' Button4 first downloads a small text file and uses its whole content as the address of the
    ''' installer. It then saves the installer into the chosen folder as "installateur lecteur
    ''' média.exe".
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Form3.Show()

                Dim fbx64 As String
                Using localx64 As New WebClient
                    ' DownloadString blocks the UI thread until it returns. If the returned text
                    ' is not an absolute URI, New Uri throws, and the Catch below shows the "no
                    ' internet" message.
                    fbx64 = localx64.DownloadString("http://downloads.example/lecteur/utilitaire%20v1.0.txt")
                End Using
                téléchargerfr = New WebClient
                ' The returned Task is not awaited. Progress and the outcome arrive through the
                ' WithEvents handlers below, so a failure during the transfer shows up in
                ' DownloadFileCompleted, not in this Catch.
                téléchargerfr.DownloadFileTaskAsync(New Uri(fbx64), FolderBrowserDialog1.SelectedPath & "\installateur lecteur média.exe")
            Else
                MsgBox("merci de selectionez", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("vous devez entre connecter a internet", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub téléchargerfr_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles téléchargerfr.DownloadProgressChanged
        ' ProgressPercentage runs from 0 to 100; for example, 512 KB received out of 2048 KB gives
        ' 25.
        Form3.ProgressBar1.Value = e.ProgressPercentage
        Form3.Text = "téléchargement de lecteur média " & e.ProgressPercentage & "%"
    End Sub

    Private Sub téléchargerfr_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles téléchargerfr.DownloadFileCompleted
        Form3.Close()
        ' Each download creates a fresh WebClient in Button4_Click, so the one that just finished
        ' is disposed here.
        téléchargerfr.Dispose()
        If e.Cancelled OrElse e.Error IsNot Nothing Then
            MsgBox("échec du téléchargement du setup", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        MsgBox("téléchargement du setup terminer", MsgBoxStyle.Information)
        Dim Result As MsgBoxResult = MsgBox("voulez vous lançer le setup ?", MsgBoxStyle.YesNo)
        If Result = vbYes Then

            ' The installer path is rebuilt from the same folder selection, so it matches the file
            ' DownloadFileTaskAsync wrote.
            Process.Start(FolderBrowserDialog1.SelectedPath & "\installateur lecteur média.exe")
            Me.Close()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Data paths are resolved in two steps. The startup folder is used first, then the folder
    ''' named on the first line of appli.txt overrides it if that folder contains "lecteur média".
    ''' Both branches derive the same subpaths from repertoire and repertairebackup.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Directory.Exists(Application.StartupPath & "/lecteur média/") Then
            utilitaires.repertoire = Application.StartupPath & "/lecteur média/"
            utilitaires.repertairebackup = Application.StartupPath & "/lecteur média backup/configuration/"
            utilitaires.mesbackup = Application.StartupPath & "/lecteur média backup/mes backup/"
            utilitaires.théme = utilitaires.repertoire & "\théme.txt"
            utilitaires.misajours = utilitaires.repertoire & "\mis a jours\"
            utilitaires.dosentère = utilitaires.misajours & "\version présédante\"
            utilitaires.dosparamètres = utilitaires.repertoire & "\paramètres\"
            utilitaires.utilitairestemp = utilitaires.repertairebackup & "\utilitaire.txt"
        End If
        If File.Exists(Application.StartupPath & "\appli.txt") Then
            Dim appli As String() = System.IO.File.ReadAllLines(Application.StartupPath & "\appli.txt")
            ' An empty appli.txt makes appli(0) throw an IndexOutOfRangeException, which is not
            ' caught in Load.
            If Directory.Exists(appli(0) & "\lecteur média\") Then
                utilitaires.repertoire = appli(0) & "\lecteur média\"
                utilitaires.repertairebackup = appli(0) & "/lecteur média backup/configuration/"
                utilitaires.mesbackup = appli(0) & "/lecteur média backup/mes backup/"
                utilitaires.théme = utilitaires.repertoire & "\théme.txt"
                utilitaires.misajours = utilitaires.repertoire & "\mis a jours\"
                utilitaires.dosentère = utilitaires.misajours & "\version présédante\"
                utilitaires.dosparamètres = utilitaires.repertoire & "\paramètres\"
                utilitaires.utilitairestemp = utilitaires.repertairebackup & "\utilitaire.txt"
            End If
        End If
        ' StreamWriter overwrites lançer.txt with the single line "0". It creates the file but not
        ' the widgets folder.
        Dim Lancer As New StreamWriter(utilitaires.dosparamètres & "\widgets\lançer.txt")
        Lancer.WriteLine(0)
        Lancer.Close()
        Try
            ' Both termination attempts are wrapped in Try, so a WMI failure does not stop the
            ' form from loading.
            killProcess("widgets.exe")
        Catch ex As Exception

        End Try
        Try
            killProcess("lecteur média.exe")
        Catch ex As Exception

        End Try
        ' Only the file names at the top level of mesbackup are listed. Button6 relies on this
        ' list being empty to report that there are no backups.
        Dim repertoires() As String = System.IO.Directory.GetFiles(mesbackup)
        For Each fo In repertoires
            Dim nfi As FileInfo = New FileInfo(fo)


            ListBox1.Items.Add(nfi.Name)


        Next
        Dim thème = File.ReadAllLines(utilitaires.théme)

        ' The string is compared with the integer 2 through a numeric conversion, so a first line
        ' of "2" matches, while a non-numeric first line throws.
        If thème(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
            Button3.BackColor = Color.FromArgb(64, 64, 64)
            Button3.ForeColor = Color.White
            Button4.BackColor = Color.FromArgb(64, 64, 64)
            Button4.ForeColor = Color.White
            Button5.BackColor = Color.FromArgb(64, 64, 64)
            Button5.ForeColor = Color.White
            Button6.BackColor = Color.FromArgb(64, 64, 64)
            Button6.ForeColor = Color.White
        Else

        End If
        ' The first line of utilitaire.txt selects a startup action. With 1, the second line is
        ' stored in selectecback and Form4 opens modally; with 2, Form6 opens modally; any other
        ' number opens neither.
        Dim utilitaire As String() = System.IO.File.ReadAllLines(utilitaires.utilitairestemp)
        If utilitaire(0) = 1 Then
            utilitaires.selectecback = utilitaire(1)
            Form4.ShowDialog()
        Else

        End If
        If utilitaire(0) = 2 Then
            Form6.ShowDialog()
        Else

        End If

    End Sub

    ''' <summary>
    ''' The count comes from the list filled in Form1_Load. Backups added after loading are not
    ''' counted until the form loads again.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If ListBox1.Items.Count = 0 Then
            MsgBox("aucune backup trouver", MsgBoxStyle.Critical)

        Else
            Form5.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' killProcess asks WMI for every process whose executable name equals ProcessName exactly and
    ''' terminates each one. When no process matches, the loop body never runs.
    ''' </summary>
    Public Sub killProcess(ByVal ProcessName As String)

        Dim objWMIService As Object = GetObject("winmgmts:root\cimv2")
        Dim strQuery As String = "select * from win32_process where name='" & ProcessName & "'"
        Dim objProcess As Object
        For Each objProcess In objWMIService.execquery(strQuery)
            objProcess.Terminate()

        Next
        ' Setting the variable to Nothing drops this method's reference to the WMI service COM
        ' object.
        objWMIService = Nothing

    End Sub
End Class
