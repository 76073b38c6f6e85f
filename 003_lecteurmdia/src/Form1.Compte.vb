Imports System.IO
Imports System.Net

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called by Timer9 and Timer11 while an account is connected: the server's pass.txt is
    ''' compared with the local copy compte\passtemps.txt (written by passe, deleted by deco2). Same
    ''' password: comtpedeco789 goes on with this PC's folder; a changed password logs out (deco).
    ''' Errors reach the callers, whose Catch restarts Timer9.
    ''' </summary>
    Public Sub verifipass()
        Dim info As String() = IO.File.ReadAllLines(compteco)
        File.Delete(compte & "pass.txt")
        My.Computer.Network.DownloadFile(ipserver & "/utilisateur/" & info(0) & "/pass.txt", compte & "pass.txt")
        Dim serveur As String() = IO.File.ReadAllLines(compte & "pass.txt")
        File.Delete(compte & "pass.txt")
        Dim local As String() = IO.File.ReadAllLines(compte & "passtemps.txt")
        If serveur(0).Trim = local(0).Trim Then
            comtpedeco789()
        Else
            deco()
        End If
    End Sub

    ''' <summary>
    ''' Registers this PC on the server (comtpedeco789 found no folder for it):
    ''' Utilisateur/&lt;account&gt;/pc/&lt;PC&gt;/ with info.txt ("nom du pc: X", "OS: Y") and
    ''' index.php, as comtpedeco987 writes them and pcinfo reads info.txt. co.txt is not written:
    ''' it is the remote log-out flag (pcinfo uploads it, deco45 logs out when it is there, deco2
    ''' deletes it). Then deco45 empties cozip and goes on (Timer9, dlhistorique); on an error
    ''' Timer9 retries.
    ''' </summary>
    Public Sub creatdos()
        Dim info As String() = IO.File.ReadAllLines(compteco)
        Dim dossierpc As String = ipserver & "/" & "Utilisateur" & "/" & info(0) & "/pc/" & My.Computer.Name
        Try
            Dim ftpdos As FtpWebRequest = [WebRequest].Create(dossierpc)
            ftpdos.Method = WebRequestMethods.Ftp.MakeDirectory
            ftpdos.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpdos.GetResponse().Close()

            Dim writerindex As New StreamWriter(cozip & "index.php")
            writerindex.WriteLine("<?php")
            writerindex.WriteLine("echo " & Chr(34) & "Erreur 404 page non trouvez" & Chr(34) & ";")
            writerindex.WriteLine("?>")
            writerindex.Close()
            Dim outputFile As New StreamWriter(cozip & "info.txt")
            outputFile.WriteLine("nom du pc: " & My.Computer.Name)
            outputFile.WriteLine("OS: " & My.Computer.Info.OSFullName)
            outputFile.Close()

            My.Computer.Network.UploadFile(cozip & "info.txt", dossierpc & "/info.txt")
            My.Computer.Network.UploadFile(cozip & "index.php", dossierpc & "/index.php")
            deco45()
        Catch ex As Exception
            Timer9.Start()
        End Try
    End Sub

    ''' <summary>
    ''' The server history, as Form136's Timer8 does it: when line 2 of the account's setting.txt is
    ''' 1, historique.txt is replaced by the account's copy and reloaded into ListBox1.
    ''' </summary>
    Public Sub dlhistorique()
        Dim info As String() = IO.File.ReadAllLines(compteco)
        Try
            File.Delete(settingcompte)
            My.Computer.Network.DownloadFile(ipserver & "/utilisateur/" & info(0) & "/setting.txt", settingcompte)
            Dim sr As String() = File.ReadAllLines(settingcompte)
            File.Delete(settingcompte)
            If sr(1) = 1 Then
                File.Delete(historique)
                My.Computer.Network.DownloadFile(ipserver & "/utilisateur/" & info(0) & "/historique.txt", historique)
                ListBox1.Items.Clear()
                For Each ligne As String In File.ReadAllLines(historique)
                    ListBox1.Items.Add(ligne)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
