' Uninstalls the media player at one of three depths chosen from a combo box: the program alone,
' the program plus the user data folder, or both of those plus the backup folder. A click confirms
' the choice and starts the matching BackgroundWorker while Form4 is shown modally. Each worker
' ends by calling suppre, which chains into delmenu and then delkey2. delkey2 removes the last
' traces, hands off to a copy of the uninstaller placed on the Desktop and ends the process with
' End, so a successful run never returns to the form. The shared values théme, repertoire,
' repertoirebacup and dl are read or set here but declared elsewhere.
Imports Microsoft.Win32
Imports System.IO

Public Class Form2
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' The theme file's first line is compared with 2 through implicit conversion. A
            ' missing or empty file throws here or on lignes(0), and the empty Catch keeps the
            ' default colors.
            Dim lignes() As String = File.ReadAllLines(théme)
            If lignes(0) = 2 Then
                Me.BackColor = Color.FromArgb(64, 64, 64)
                GunaAdvenceButton1.BackColor = Color.FromArgb(64, 64, 64)
                GunaAdvenceButton1.LineColor = Color.FromArgb(64, 64, 64)
                GunaAdvenceButton1.OnHoverBaseColor = Color.FromArgb(64, 64, 64)
                GunaAdvenceButton1.OnHoverLineColor = Color.FromArgb(64, 64, 64)
                GunaAdvenceButton1.BaseColor = Color.FromArgb(64, 64, 64)
                Label1.BackColor = Color.FromArgb(64, 64, 64)
                ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
                Label1.ForeColor = Color.White
                ComboBox1.ForeColor = Color.White

            Else

            End If
        Catch ex As Exception

        End Try


        ' Without the user data folder, the two options that delete it have nothing to work on, so
        ' they are dropped and only the program option remains.
        If Directory.Exists(repertoire) Then

        Else
            ComboBox1.Items.Remove("lecteur média et les donnés utilisateur")
            ComboBox1.Items.Remove("lecteur média et les donnés utilisateur et les backup")
        End If
        ' Setting the default item also raises SelectedValueChanged, which fills in the button
        ' caption.
        ComboBox1.SelectedItem = "lecteur média"
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
    End Sub

    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        GunaAdvenceButton1.Text = "Supprimer: " & ComboBox1.SelectedItem
    End Sub

    Private Sub GunaAdvenceButton1_Click(sender As Object, e As EventArgs) Handles GunaAdvenceButton1.Click
        Dim rep As MsgBoxResult

        ' Answering No does nothing. The final Else below fires only for a Yes when no listed item
        ' is selected.
        rep = MsgBox("voulez-vous vraiment supprimer: " & ComboBox1.SelectedItem, MsgBoxStyle.YesNo)
        If rep = MsgBoxResult.Yes Then 'vérifie si le joueur à répondu par la positif
            If ComboBox1.SelectedItem = "lecteur média" Then
                dl = 1
                ' Each branch sets dl before starting its worker. ShowDialog then blocks the form
                ' while the worker runs, and a successful run ends the whole process inside
                ' delkey2.
                BackgroundWorker1.RunWorkerAsync()
                Form4.ShowDialog()
            Else

                If ComboBox1.SelectedItem = "lecteur média et les donnés utilisateur" Then
                    dl = 1
                    BackgroundWorker2.RunWorkerAsync()
                    Form4.ShowDialog()
                Else

                    If ComboBox1.SelectedItem = "lecteur média et les donnés utilisateur et les backup" Then
                        dl = 1
                        BackgroundWorker3.RunWorkerAsync()
                        Form4.ShowDialog()
                    Else
                        MsgBox("acction annuler", vbInformation)
                    End If
                End If
            End If
        End If
    End Sub

    Sub delmenu()
        Dim dossierRacine As String = My.Computer.FileSystem.SpecialDirectories.Programs
        Try
            ' Start Menu entries are removed except the uninstaller. The Directory.Delete below is
            ' not recursive, so it succeeds only once the folder is empty. Any failure here is
            ' swallowed so delkey2 still runs.
            Dim telechar() As String = Directory.GetFiles(dossierRacine + "\lecteur média")
            For Each fichier As String In telechar
                Dim monInfoFichier As New FileInfo(fichier)
                If monInfoFichier.Name = "désinstallateur lecteur média.exe" Then
                Else
                    File.Delete(fichier)
                End If
            Next
            Directory.Delete(dossierRacine + "\lecteur média")
        Catch ex As Exception

        End Try

        delkey2()
    End Sub
    Sub delkey2()
        ' Deleting the shortcut is skipped quietly when it is not on the Desktop.
        If File.Exists(My.Computer.FileSystem.SpecialDirectories.Desktop & "\lecteur média.lnk") Then
            File.Delete(My.Computer.FileSystem.SpecialDirectories.Desktop & "\lecteur média.lnk")
        Else
        End If
        Try

            Dim HKCU As RegistryKey = Registry.CurrentUser
            ' If the uninstall key is absent, subkey is Nothing and the resulting exception is
            ' swallowed like any other.
            Dim subkey As RegistryKey = HKCU.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\uninstall\", True)
            subkey.DeleteSubKey("lecteur média")
        Catch ex As Exception

        End Try
        ' suppre leaves the uninstaller and Guna.UI.dll in the program folder, which is what lets
        ' them be copied here. The Desktop copy is started after temp.txt is written with 1 and
        ' this program's folder, and End then stops this process at once.
        FileCopy(My.Application.Info.DirectoryPath & "\désinstallateur lecteur média.exe", My.Computer.FileSystem.SpecialDirectories.Desktop & "\désinstallateur lecteur média.exe")
        FileCopy(My.Application.Info.DirectoryPath & "\Guna.UI.dll", My.Computer.FileSystem.SpecialDirectories.Desktop & "\Guna.UI.dll")
        Dim SW As New StreamWriter(My.Computer.FileSystem.SpecialDirectories.Desktop & "\temp.txt")
        SW.WriteLine(1)
        SW.WriteLine(Application.StartupPath)
        SW.Close()
        Process.Start(My.Computer.FileSystem.SpecialDirectories.Desktop & "\désinstallateur lecteur média.exe")
        End

    End Sub

    Sub suppre()
        'Pour chaque fichier dans le dossier:
        Dim telechar() As String = Directory.GetFiles(My.Application.Info.DirectoryPath)
        For Each fichier As String In telechar
            Dim monInfoFichier As New FileInfo(fichier)
            If monInfoFichier.Name = "désinstallateur lecteur média.exe" Or monInfoFichier.Name = "Guna.UI.dll" Then

            Else
                File.Delete(fichier)
            End If
        Next
        'Pour chaque dossier dans le dossier:
        Dim AllDir() As String = Directory.GetDirectories(My.Application.Info.DirectoryPath)
        For Each Folder As String In AllDir
            Dim Folder2 As New FileInfo(Folder)
            Directory.Delete(Folder, True)
        Next
        Try
            Dim HKCR As RegistryKey = Registry.ClassesRoot
            ' The context menu entry under HKCR *\shell is removed with its subtree. delmenu is
            ' reached whether or not this succeeds.
            Dim subkey As RegistryKey = HKCR.OpenSubKey("*\shell", True)
            ' Suppression d'une clé et de son arboréscence de clés
            subkey.DeleteSubKeyTree("Lire avec Lecteur média")
        Catch ex As Exception
            delmenu()
        End Try
        delmenu()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        suppre()
    End Sub

    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

        Try
            ' The order is files first, then subfolders recursively, then the folder itself once
            ' it is empty. On a file or folder error, a message asks that the player or widget be
            ' closed, and End quits before anything else is removed.
            Dim telechar() As String = Directory.GetFiles(repertoire)
            For Each fichier As String In telechar
                Dim monInfoFichier As New FileInfo(fichier)

                File.Delete(fichier)

            Next
        Catch ex As Exception
            MsgBox("une erreur est survenu, vérifier que le lecteur ou le wedget sont bien fermer", vbCritical)
            End
        End Try
        Try
            Dim AllDir() As String = Directory.GetDirectories(repertoire)
            For Each Folder As String In AllDir
                Dim Folder2 As New FileInfo(Folder)

                Directory.Delete(Folder, True)
            Next
        Catch ex As Exception
            MsgBox("une erreur est survenu, vérifier que le lecteur ou le wedget sont bien fermer", vbCritical)
            End
        End Try
        Directory.Delete(repertoire)
        ' The program itself is removed through suppre only after the data folder is gone.
        suppre()

    End Sub

    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' This follows the same sequence as BackgroundWorker2, applied first to repertoire and
        ' then to repertoirebacup, with suppre last.
        Try
            Dim telechar() As String = Directory.GetFiles(repertoire)
            For Each fichier As String In telechar
                Dim monInfoFichier As New FileInfo(fichier)

                File.Delete(fichier)

            Next
        Catch ex As Exception
            MsgBox("une erreur est survenu, vérifier que le lecteur ou le wedget sont bien fermer", vbCritical)
            End
        End Try
        Try
            Dim AllDir() As String = Directory.GetDirectories(repertoire)
            For Each Folder As String In AllDir
                Dim Folder2 As New FileInfo(Folder)

                Directory.Delete(Folder, True)
            Next
        Catch ex As Exception
            MsgBox("une erreur est survenu, vérifier que le lecteur ou le wedget sont bien fermer", vbCritical)
            End
        End Try
        Directory.Delete(repertoire)
        Try
            ' The backup folder is emptied the same way. An error here ends the process after the
            ' data folder has already been deleted.
            Dim telechar() As String = Directory.GetFiles(repertoirebacup)
            For Each fichier As String In telechar
                Dim monInfoFichier As New FileInfo(fichier)

                File.Delete(fichier)

            Next
        Catch ex As Exception
            MsgBox("une erreur est survenu, vérifier que le lecteur ou le wedget sont bien fermer", vbCritical)
            End
        End Try
        Try
            Dim AllDir() As String = Directory.GetDirectories(repertoirebacup)
            For Each Folder As String In AllDir
                Dim Folder2 As New FileInfo(Folder)

                Directory.Delete(Folder, True)
            Next
        Catch ex As Exception
            MsgBox("une erreur est survenu, vérifier que le lecteur ou le wedget sont bien fermer", vbCritical)
            End
        End Try
        Directory.Delete(repertoirebacup)
        suppre()
    End Sub

End Class
