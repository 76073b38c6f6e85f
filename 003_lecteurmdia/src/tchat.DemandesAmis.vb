Imports System.IO
Imports System.Net

Partial Public Class tchat
    Inherits System.Windows.Forms.Form

#Region "demandes d'amis en attentes"
    ' Dernière liste de la chaîne ftp -> ftp2 -> ftp3 : les demandes que l'utilisateur a
    ' envoyées et qui attendent une réponse (Form195 les crée). ListBox4 a déjà été vidée par ftp().
    Sub ftp3()
        ' Names are appended rather than replacing the list, so ListBox4 must be empty beforehand.
        ' ListDirectory returns one name per line, and ReadLine gives Nothing at the end.
        Try
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/amis/demandes d'amis en attentes/")
            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim filenames As String = reader.ReadLine
            Do Until filenames Is Nothing
                ListBox4.Items.Add(filenames)
                filenames = reader.ReadLine
            Loop
            End Using
            ' Label4 prend la place de la liste vide.
            If ListBox4.Items.Count = 0 Then
                Label4.Show()
            Else
                Label4.Hide()
            End If
        Catch ex As Exception
            Timer8.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Clears ListBox4 before retrying, because a failed attempt may already have added some names
    ''' before the exception.
    ''' </summary>
    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        Timer8.Stop()
        ListBox4.Items.Clear()
        ftp3()
    End Sub
#End Region

#Region "ajouter un amis"
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' ShowDialog blocks this window until Form195 is closed.
        Form195.ShowDialog()
    End Sub
#End Region

#Region "accepter une demande d'amis"
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ' A missing selection also compares equal to "", so accepting with nothing selected only
        ' warns.
        If ListBox3.SelectedItem = "" Then
            MsgBox("merci de selectionnez une demande d'amis", MsgBoxStyle.Exclamation)
        Else
            addmessage1()
        End If
    End Sub

    ' Nouvelle conversation : un code (nom du dossier message/<code>/ que les deux amis lisent
    ' dans leur code.txt), les fichiers "écrit" des deux côtés à 0 et un message.txt vide. Les
    ' étapes suivantes créent les dossiers puis envoient ces fichiers ; addmessage14 efface code.txt.
    Sub addmessage1()
        ' Next(10000, 100000) excludes its upper bound, so the code is always a five-digit number
        ' from 10000 to 99999. Label5 carries it through every later step of the chain.
        Label5.Text = New Random().Next(10000, 100000).ToString
        File.WriteAllText(cozip & "code.txt", Label5.Text)
        File.WriteAllText(cozip & utilisateurnom & ".txt", "0")
        File.WriteAllText(cozip & ListBox3.SelectedItem & ".txt", "0")
        File.WriteAllText(cozip & "message.txt", "")
        addmessage2()
    End Sub

    ''' <summary>
    ''' addmessage2, 3 and 4 create message/&lt;code&gt;, then the user's subfolder, then the
    ''' friend's subfolder. The parent must exist before its children can be created.
    ''' </summary>
    Sub addmessage2()
        Try
            dossierftp(ipserver & "/message/" & Label5.Text, WebRequestMethods.Ftp.MakeDirectory)
            addmessage3()
        Catch ex As Exception
            Timer13.Start()
        End Try
    End Sub

    Sub addmessage3()
        Try
            dossierftp(ipserver & "/message/" & Label5.Text & "/" & utilisateurnom, WebRequestMethods.Ftp.MakeDirectory)
            addmessage4()
        Catch ex As Exception
            Timer14.Start()
        End Try
    End Sub

    Sub addmessage4()
        Try
            dossierftp(ipserver & "/message/" & Label5.Text & "/" & ListBox3.SelectedItem, WebRequestMethods.Ftp.MakeDirectory)
            addmessage5()
        Catch ex As Exception
            Timer15.Start()
        End Try
    End Sub

    ' Même envoi que Timer16_Tick, qui le répète en cas d'échec.
    Sub addmessage5()
        Try
            My.Computer.Network.UploadFile(cozip & utilisateurnom & ".txt", ipserver & "/message/" & Label5.Text & "/" & utilisateurnom & "/" & utilisateurnom & ".txt")
            File.Delete(cozip & utilisateurnom & ".txt")
            addmessage6()
        Catch ex As Exception
            Timer16.Start()
        End Try
    End Sub

    ' Crée (MakeDirectory) ou supprime (RemoveDirectory) un dossier sur le serveur.
    Sub dossierftp(chemin As String, methode As String)
        ' For an ftp URI, Create returns an FtpWebRequest. GetResponse sends the command and
        ' throws on a server error, which each caller catches to schedule its retry. Closing the
        ' response releases the connection.
        Dim request As FtpWebRequest = WebRequest.Create(chemin)
        request.Credentials = New NetworkCredential("ftpuser", passftp)
        request.Method = methode
        request.GetResponse().Close()
    End Sub

    ''' <summary>
    ''' Timer13 to Timer15 stop themselves and re-run their step; a new failure inside that step
    ''' starts the same timer again.
    ''' </summary>
    Private Sub Timer13_Tick(sender As Object, e As EventArgs) Handles Timer13.Tick
        Timer13.Stop()
        addmessage2()
    End Sub

    Private Sub Timer14_Tick(sender As Object, e As EventArgs) Handles Timer14.Tick
        Timer14.Stop()
        addmessage3()
    End Sub

    Private Sub Timer15_Tick(sender As Object, e As EventArgs) Handles Timer15.Tick
        Timer15.Stop()
        addmessage4()
    End Sub
#End Region

#Region "refuser une demande d'amis"
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        If ListBox3.SelectedItem = "" Then
            MsgBox("merci de selectionnez une demande d'amis", MsgBoxStyle.Exclamation)
        Else
            ' Nothing is deleted unless the user answers Yes; any other answer only reports the
            ' cancellation.
            Dim utilisateuraide As MsgBoxResult = MsgBox("voulez vous vraiment refuser la demande d'amis de: " & ListBox3.SelectedItem, vbYesNo)
            If utilisateuraide = vbYes Then
                refuser1()
            Else
                MsgBox("action annulez", vbInformation)
            End If
        End If
    End Sub

    ' La demande reçue (chez l'utilisateur) puis la demande en attente (chez l'envoyeur).
    Sub refuser1()
        Try
            dossierftp(ipserver & "/Utilisateur/" & utilisateurnom & "/amis/demandes d'amis/" & ListBox3.SelectedItem & "/", WebRequestMethods.Ftp.RemoveDirectory)
            refuser2()
        Catch ex As Exception
            Timer9.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Runs only after refuser1 succeeds. When both removals are done, the user is told, ftp() is
    ''' called and amislist records the new count.
    ''' </summary>
    Sub refuser2()
        Try
            dossierftp(ipserver & "/Utilisateur/" & ListBox3.SelectedItem & "/amis/demandes d'amis en attentes/" & utilisateurnom & "/", WebRequestMethods.Ftp.RemoveDirectory)
            MsgBox("la demande d'amis de: " & ListBox3.SelectedItem & " a bien êtê refuser", MsgBoxStyle.Information)
            ftp()
            amislist = ListBox3.Items.Count
        Catch ex As Exception
            Timer10.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Timer9 and Timer10 repeat refuser1 and refuser2 until they succeed, and the chain continues
    ''' from there.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        Timer9.Stop()
        refuser1()
    End Sub

    Private Sub Timer10_Tick(sender As Object, e As EventArgs) Handles Timer10.Tick
        Timer10.Stop()
        refuser2()
    End Sub
#End Region
End Class
