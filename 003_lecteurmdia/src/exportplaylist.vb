' Exports one playlist folder as a zip archive and can upload it afterwards. The load handler
' lists the subfolders of dosplaylist in ComboBox1. Choosing one picks a destination and starts
' BackgroundWorker1, whose DoWork writes nom.txt into the folder and zips the folder.
' RunWorkerCompleted then deletes nom.txt and either closes the form or calls updrivre to upload
' the archive and delete the local copy. The fields tc, dl and drive carry the selection and state
' between these handlers, and dl keeps the form open while an export runs.
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Compression
Imports System.Net

Public Class exportplaylist
    ''' <summary>
    ''' Busy flag. It is set to 1 just before RunWorkerAsync and reset to 0 on each completion or
    ''' failure path before Me.Close, so the Closing handler can refuse to close during an export.
    ''' </summary>
    Dim dl As Integer = 0
    ''' <summary>
    ''' Name of the selected playlist folder, set before the worker starts. DoWork,
    ''' RunWorkerCompleted and updrivre all build their paths from it.
    ''' </summary>
    Dim tc As String = ""
    ''' <summary>
    ''' 1 when the archive must be uploaded after zipping. It chooses the branch in
    ''' RunWorkerCompleted.
    ''' </summary>
    Dim drive As Integer = 0

    Private Sub exportplaylist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the first line of théme is read. A value of 2 switches the form to dark colours,
        ' and any other value keeps the designer colours.
        Dim txttheme() As String = File.ReadAllLines(théme)
        If txttheme(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            ComboBox1.ForeColor = Color.White
            ProgressBar1.BackColor = Color.FromArgb(64, 64, 64)
        Else
        End If
        ProgressBar1.Hide()
        ' The bar uses Marquee style because the zip call reports no progress. It becomes Blocks
        ' at 100 only when a local export finishes successfully.
        ProgressBar1.Style = ProgressBarStyle.Marquee
        ProgressBar1.Value = 0
        ComboBox1.Items.Clear()
        Label1.Show()
        ComboBox1.Show()
        Me.Text = "exporter une playlist"
        Dim dirx As String
        ' Each subdirectory is one playlist, listed by its folder name. That name becomes tc and
        ' is appended directly to dosplaylist, so dosplaylist must end with a separator.
        For Each dirx In System.IO.Directory.GetDirectories(dosplaylist)
            Dim DirInfox As New DirectoryInfo(dirx)
            ComboBox1.Items.Add(DirInfox.Name)
        Next dirx
    End Sub

    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        ' The remote status is consulted only when the first line of comtpeco2 is 1. Otherwise the
        ' plain folder-picker path at the bottom is used.
        Dim txtconnecte() As String = File.ReadAllLines(comtpeco2)
        If txtconnecte(0) = 1 Then
            Try
                Dim client As New WebClient
                ' A reply of 1 leads to a local export through the folder picker, and any other
                ' numeric reply offers the drive upload. A network failure or a non-numeric reply
                ' throws into the Catch, which falls back to the folder picker.
                Dim verifi2 As String = client.DownloadString("http://status-server.example/app/server%20temps.txt")
                If verifi2 = 1 Then
                    If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        tc = ComboBox1.SelectedItem
                        ' Existing archives are not overwritten. If the archive for this machine
                        ' and playlist already exists, the form closes; dl is still 0 there, so
                        ' Closing lets it through.
                        If File.Exists(FolderBrowserDialog1.SelectedPath + "\ " + My.Computer.Name + " - exportation playlist - " + tc + ".zip") Then
                            MsgBox("le fichier: " + My.Computer.Name + " - exportation playlist - " + tc + ".zip exist dêjâ", MsgBoxStyle.Exclamation)
                            Me.Close()
                        Else
                            Label1.Hide()
                            ComboBox1.Hide()
                            ProgressBar1.Show()
                            Me.Text = "exportation en cours"
                            dl = 1
                            BackgroundWorker1.RunWorkerAsync()
                        End If
                    Else
                        MsgBox("merci de selection a un dossier de destination", MsgBoxStyle.Critical)
                    End If
                Else
                    Dim result = MsgBox("voulez vous l'exporter sur votre drive ?", MsgBoxStyle.YesNo)
                    If result = MsgBoxResult.Yes Then
                        tc = ComboBox1.SelectedItem
                        ' The drive upload zips into repertoire without asking for a folder or
                        ' checking for an existing file. ZipFile.CreateFromDirectory throws
                        ' IOException if the archive is already there, and that exception reaches
                        ' RunWorkerCompleted as e.Error.
                        FolderBrowserDialog1.SelectedPath = repertoire
                        Label1.Hide()
                        ComboBox1.Hide()
                        ProgressBar1.Show()
                        Me.Text = "exportation en cours"
                        dl = 1
                        drive = 1
                        BackgroundWorker1.RunWorkerAsync()
                    Else
                        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                            tc = ComboBox1.SelectedItem
                            If File.Exists(FolderBrowserDialog1.SelectedPath + "\ " + My.Computer.Name + " - exportation playlist - " + tc + ".zip") Then
                                MsgBox("le fichier: " + My.Computer.Name + " - exportation playlist - " + tc + ".zip exist dêjâ", MsgBoxStyle.Exclamation)
                                Me.Close()
                            Else
                                Label1.Hide()
                                ComboBox1.Hide()
                                ProgressBar1.Show()
                                Me.Text = "exportation en cours"
                                dl = 1
                                BackgroundWorker1.RunWorkerAsync()
                            End If
                        Else
                            MsgBox("merci de selection a un dossier de destination", MsgBoxStyle.Critical)
                        End If
                    End If

                End If
            Catch ex As System.Exception
                ' The same local export as the normal path, so a failed status check still lets
                ' the user export.
                If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    tc = ComboBox1.SelectedItem
                    If File.Exists(FolderBrowserDialog1.SelectedPath + "\ " + My.Computer.Name + " - exportation playlist - " + tc + ".zip") Then
                        MsgBox("le fichier: " + My.Computer.Name + " - exportation playlist - " + tc + ".zip exist dêjâ", MsgBoxStyle.Exclamation)
                        Me.Close()
                    Else
                        Label1.Hide()
                        ComboBox1.Hide()
                        ProgressBar1.Show()
                        Me.Text = "exportation en cours"
                        dl = 1
                        BackgroundWorker1.RunWorkerAsync()
                    End If
                Else
                    MsgBox("merci de selection a un dossier de destination", MsgBoxStyle.Critical)
                End If
            End Try
        Else
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                tc = ComboBox1.SelectedItem
                If File.Exists(FolderBrowserDialog1.SelectedPath + "\ " + My.Computer.Name + " - exportation playlist - " + tc + ".zip") Then
                    MsgBox("le fichier: " + My.Computer.Name + " - exportation playlist - " + tc + ".zip exist dêjâ", MsgBoxStyle.Exclamation)
                    Me.Close()
                Else
                    Label1.Hide()
                    ComboBox1.Hide()
                    ProgressBar1.Show()
                    Me.Text = "exportation en cours"
                    dl = 1
                    BackgroundWorker1.RunWorkerAsync()
                End If
            Else
                MsgBox("merci de selection a un dossier de destination", MsgBoxStyle.Critical)
            End If
        End If


    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' nom.txt, holding the playlist name, is written inside the folder first so it ends up in
        ' the archive. Every RunWorkerCompleted branch deletes it again.
        Dim WriteFile As StreamWriter = New StreamWriter(dosplaylist + tc + "\nom.txt")
        WriteFile.WriteLine(tc)
        WriteFile.Close()
        ' This runs on the worker thread and reads tc and SelectedPath, both fixed before
        ' RunWorkerAsync. An exception here is not caught locally but surfaces as e.Error.
        ZipFile.CreateFromDirectory(dosplaylist + tc + "\", FolderBrowserDialog1.SelectedPath + "\ " + My.Computer.Name + " - exportation playlist - " + tc + ".zip")
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Flags are cleared before Me.Close so the Closing handler does not cancel it. File.Delete
        ' does not throw if nom.txt was never created.
        If e.Error IsNot Nothing Then
            dl = 0
            drive = 0
            File.Delete(dosplaylist & ComboBox1.SelectedItem & "\nom.txt")
            MsgBox("l'exportation de la playlist: " & ComboBox1.SelectedItem & " a échoué" & vbNewLine & e.Error.Message, MsgBoxStyle.Exclamation)
            Me.Close()
            Exit Sub
        End If
        ' In the upload branch dl stays 1 while updrivre runs, so the form still cannot be closed
        ' until the upload ends.
        If drive = 0 Then
            ProgressBar1.Style = ProgressBarStyle.Blocks
            ProgressBar1.Value = 100
            dl = 0
            File.Delete(dosplaylist & ComboBox1.SelectedItem & "\nom.txt")
            MsgBox("l'exportation de la playlist: " & ComboBox1.SelectedItem & " est terminer", MsgBoxStyle.Information)
            Me.Close()
        Else

            File.Delete(dosplaylist & ComboBox1.SelectedItem & "\nom.txt")
            updrivre()
        End If

    End Sub

    Private Sub exportplaylist_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If dl = 1 Then
            ' Cancelling keeps the window, and with it the BackgroundWorker, alive until a
            ' completion path resets dl.
            e.Cancel = True
            MsgBox("l'exportation de la playlist: " & ComboBox1.SelectedItem & " est en cours" & vbNewLine & "merci de pantientez", MsgBoxStyle.Critical)
        Else

        End If
    End Sub

    Sub updrivre()
        ProgressBar1.Style = ProgressBarStyle.Blocks
        ProgressBar1.Value = 0
        ProgressBar1.Hide()
        Dim txtcom() As String = File.ReadAllLines(compteco)
        Me.Text = "Envoie sur votre drive"
        ' The upload target is built from ipserver, the first line of compteco and the same
        ' archive name as the local file.
        Dim enregdrive As String = ipserver & "utilisateur/" & txtcom(0) & "/Dirve/" & My.Computer.Name & " - exportation playlist - " & tc & ".zip"
        Dim fichier As String = FolderBrowserDialog1.SelectedPath + "\ " + My.Computer.Name + " - exportation playlist - " + tc + ".zip"
        ' UploadFile returns only after the transfer, so the local archive is deleted only after
        ' it has been sent, or after the upload failed.
        Try
            My.Computer.Network.UploadFile(fichier, enregdrive)
        Catch ex As System.Exception
            dl = 0
            drive = 0
            ' The local zip is deleted whether the upload succeeded or failed, so no local copy
            ' remains after a drive export.
            File.Delete(fichier)
            FolderBrowserDialog1.SelectedPath = ""
            MsgBox("l'envoi sur votre drive de la playlist: " & ComboBox1.SelectedItem & " a échoué" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
            Me.Close()
            Exit Sub
        End Try
        dl = 0
        drive = 0
        File.Delete(fichier)
        FolderBrowserDialog1.SelectedPath = ""
        MsgBox("l'exportation de la playlist: " & ComboBox1.SelectedItem & " est terminer", MsgBoxStyle.Information)
        Me.Close()
    End Sub

End Class
