Imports Microsoft.Win32
Imports System.IO

Public Class Form3
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Line index 1 of Desktop\temp.txt is read as the install folder, so the file must have at
        ' least two lines.
        Dim lignes() As String = File.ReadAllLines(My.Computer.FileSystem.SpecialDirectories.Desktop & "\temp.txt")
        ' Only top-level files are listed, so subfolders are not removed here.
        Dim telechar() As String = Directory.GetFiles(lignes(1) & "\")
        For Each fichier As String In telechar
            Dim monInfoFichier As New FileInfo(fichier)
            File.Delete(fichier)
        Next
        ' The folder must be empty by now, because this non-recursive delete fails on any
        ' remaining content.
        Directory.Delete(lignes(1) & "\")
        ' temp.txt goes last because its second line supplied the paths above.
        File.Delete(My.Computer.FileSystem.SpecialDirectories.Desktop & "\temp.txt")
        ' The running program cannot delete itself, so the user is asked to remove it and
        ' Guna.UI.dll.
        MsgBox("la déssintallation de lecteur média est terminer" & vbCrLf & vbCrLf & "merci de supprimer les fichier :" & vbCrLf & vbCrLf & "désinstallateur lecteur média.exe et Guna.UI.dll" & vbCrLf & vbCrLf & "il se trouve sur votre bureaux", vbInformation)
        End
    End Sub
End Class
