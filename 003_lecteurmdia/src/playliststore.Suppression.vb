Imports System.IO

Partial Public Class playliststore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Retry for the first deletion step, started by delplaylist6. Unlike the later retry ticks, a
    ''' failed download or FTP request here is final: it shows the message, re-enables the form and
    ''' ends the chain. An empty info5.txt restarts Timer16, so that case keeps polling.
    ''' </summary>
    Private Sub Timer16_Tick(sender As Object, e As EventArgs) Handles Timer16.Tick
        ' Stopping first means that only the empty-text branch restarts the timer. Each tick
        ' therefore makes exactly one attempt.
        Timer16.Stop()
        Dim compte() As String
        Dim test2 As String = ""
        Try
            ' The first line of compteco names the account folder on the web server. An empty file
            ' makes compte(0) throw, and the Catch below turns that into a message and stops the
            ' chain.
            compte = File.ReadAllLines(compteco)
            Dim client As New Net.WebClient
            test2 = client.DownloadString(ipsite & "/utilisateur/" & compte(0) & "/playlist/" & ListBox8.SelectedItem & "/info5.txt")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.Enabled = True
            Return
        End Try
        ' With empty text there is no address to delete, so the timer fires again and rereads the
        ' file.
        If test2 = "" Then
            Timer16.Start()
        Else
            Try
                Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(test2), Net.FtpWebRequest)
                request.Method = Net.WebRequestMethods.Ftp.DeleteFile
                request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
                ' GetResponse sends the command and throws on an FTP error reply. Reaching Close
                ' therefore means the deletion was accepted, and the response is released before
                ' the next step sends its own request.
                Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
                response.Close()
                ' Each step calls the next one directly on success. A run without failures goes
                ' through delplaylist7, 8, 9, 10, 12, 13 and 11 in a single call stack.
                delplaylist7()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                Me.Enabled = True
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Entry point of the deletion chain, in this order: the file named by info5.txt, the folder
    ''' delplaylistnom, cheminplaylist.txt, info2.txt, info3.txt, info4.txt, info5.txt, and then the
    ''' playlist folder. A failing step starts its own timer. That tick repeats the step and
    ''' continues the chain from there.
    ''' </summary>
    Sub delplaylist6()
        ' This read sits outside the Try, so a missing compteco file throws to the caller instead
        ' of starting Timer16.
        Dim compte() As String = File.ReadAllLines(compteco)
        Dim client As New Net.WebClient
        Dim test2 As String = ""
        Try
            ' A failed download is swallowed here and leaves test2 empty, which hands control to
            ' Timer16. That tick reports its own download failure instead of swallowing it.
            test2 = client.DownloadString(ipsite & "/utilisateur/" & compte(0) & "/playlist/" & ListBox8.SelectedItem & "/info5.txt")
        Catch ex As Exception
        End Try
        If test2 = "" Then
            Timer16.Start()
        Else
            Try
                Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(test2), Net.FtpWebRequest)
                request.Method = Net.WebRequestMethods.Ftp.DeleteFile
                request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
                Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
                response.Close()
                delplaylist7()

            Catch ex As Exception
                ' This path shows the full exception text and retries through Timer16.
                ' Timer16_Tick shows only the message and stops.
                MsgBox(ex.ToString)
                Timer16.Start()
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Retry of delplaylist7. A second failure to remove delplaylistnom is final, and
    ''' cheminplaylist.txt is never reached.
    ''' </summary>
    Private Sub Timer17_Tick(sender As Object, e As EventArgs) Handles Timer17.Tick
        Timer17.Stop()
        Try
            ' delplaylistnom is used on its own as a complete FTP URI. The later steps build
            ' theirs from ipserver, utilisateurnom and the selection.
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(delplaylistnom), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            delplaylist8()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Removes delplaylistnom. Any failure passes one more attempt to Timer17.
    ''' </summary>
    Sub delplaylist7()
        Try
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(delplaylistnom), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            delplaylist8()
        Catch ex As Exception
            Timer17.Start()
        End Try
    End Sub

    ''' <summary>
    ''' From this step on, every retry tick restarts its own timer on failure, with no limit and no
    ''' message. A step that keeps failing leaves Me.Enabled unchanged and keeps retrying while the
    ''' form is open.
    ''' </summary>
    Private Sub Timer18_Tick(sender As Object, e As EventArgs) Handles Timer18.Tick
        Timer18.Stop()
        Try
            ' For example, with utilisateurnom "u1" and playlist "summer", the URI is ipserver &
            ' "/utilisateur/u1/playlist/summer/cheminplaylist.txt".
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/cheminplaylist.txt"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.DeleteFile
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            delplaylist9()
        Catch ex As Exception
            Timer18.Start()
        End Try
    End Sub

    ''' <summary>
    ''' First attempt at deleting cheminplaylist.txt. Timer18_Tick repeats the same request and then
    ''' continues to delplaylist9.
    ''' </summary>
    Sub delplaylist8()
        Try
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/cheminplaylist.txt"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.DeleteFile
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            delplaylist9()
        Catch ex As Exception
            Timer18.Start()
        End Try
    End Sub

    Private Sub Timer19_Tick(sender As Object, e As EventArgs) Handles Timer19.Tick
        Timer19.Stop()
        Try
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/info2.txt"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.DeleteFile
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            delplaylist10()
        Catch ex As Exception
            Timer19.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes info2.txt. Timer19_Tick is its retry.
    ''' </summary>
    Sub delplaylist9()
        Try
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/info2.txt"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.DeleteFile
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            delplaylist10()
        Catch ex As Exception
            Timer19.Start()
        End Try
    End Sub

    Private Sub Timer20_Tick(sender As Object, e As EventArgs) Handles Timer20.Tick
        Timer20.Stop()
        Try

            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/info3.txt"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.DeleteFile
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            delplaylist12()
        Catch ex As Exception
            Timer20.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes info3.txt. Timer20_Tick is its retry.
    ''' </summary>
    Sub delplaylist10()
        Try

            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/info3.txt"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.DeleteFile
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            ' Continues to delplaylist12, not 11, because delplaylist11 removes the folder and
            ' runs only after info4.txt and info5.txt are gone.
            delplaylist12()
        Catch ex As Exception
            Timer20.Start()
        End Try
    End Sub


    ''' <summary>
    ''' Retry of the final step, which removes the playlist folder itself.
    ''' </summary>
    Private Sub Timer21_Tick(sender As Object, e As EventArgs) Handles Timer21.Tick
        Timer21.Stop()
        Try

            ' The trailing slash addresses the folder. Removal comes after the four text files
            ' have been deleted from it.
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            ' On the success path the form is enabled again, and ftpcompte runs only after the
            ' modal message box is closed.
            Me.Enabled = True
            MsgBox("la playlist: " & ListBox8.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)
            ' An exception thrown by ftpcompte also lands in this Catch and restarts Timer21,
            ' which then asks to remove the folder again.
            ftpcompte()
        Catch ex As Exception
            Timer21.Start()
        End Try
    End Sub

    ''' <summary>
    ''' First attempt at removing the playlist folder, reached from delplaylist13 or Timer23_Tick.
    ''' </summary>
    Sub delplaylist11()
        Try

            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            Me.Enabled = True
            MsgBox("la playlist: " & ListBox8.SelectedItem & " a bien êtê supprimer", MsgBoxStyle.Information)
            ftpcompte()
        Catch ex As Exception
            Timer21.Start()
        End Try
    End Sub

    Private Sub Timer22_Tick(sender As Object, e As EventArgs) Handles Timer22.Tick
        Timer22.Stop()
        Try
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/info4.txt"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.DeleteFile
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            delplaylist13()
        Catch ex As Exception
            Timer22.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes info4.txt. Timer22_Tick is its retry, and both continue to delplaylist13.
    ''' </summary>
    Sub delplaylist12()
        Try
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/info4.txt"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.DeleteFile
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            delplaylist13()
        Catch ex As Exception
            Timer22.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes info5.txt from the FTP playlist folder. A failure starts Timer23, whose tick repeats
    ''' the deletion and continues to delplaylist11.
    ''' </summary>
    Sub delplaylist13()
        Try
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/info5.txt"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.DeleteFile
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            delplaylist11()
        Catch ex As Exception
            Timer23.Start()
        End Try
    End Sub
    Private Sub Timer23_Tick(sender As Object, e As EventArgs) Handles Timer23.Tick
        Timer23.Stop()
        Try
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/playlist/" & ListBox8.SelectedItem & "/info5.txt"), Net.FtpWebRequest)
            request.Method = Net.WebRequestMethods.Ftp.DeleteFile
            request.Credentials = New Net.NetworkCredential("ftpuser", passftp)
            Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
            response.Close()
            delplaylist11()
        Catch ex As Exception
            Timer23.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Each report handler checks its own list, stores that list's index in payliststorelit and
    ''' opens signalezplaylist. Here ListBox1 to ListBox6 map to 1 to 6, while the information
    ''' handlers map the same lists to 0 to 5.
    ''' </summary>
    Private Sub SignalezLaPlaylistSelectionnezToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SignalezLaPlaylistSelectionnezToolStripMenuItem.Click
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectionez une playlist", MsgBoxStyle.Critical)
        Else
            payliststorelit = 1
            ' ShowDialog is modal, so payliststorelit is set before the dialog opens, and this
            ' form takes no input until the dialog closes.
            signalezplaylist.ShowDialog()
        End If
    End Sub

    Private Sub SignalezLaPlaylistSelectionnezToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SignalezLaPlaylistSelectionnezToolStripMenuItem1.Click
        If ListBox2.SelectedItem = "" Then
            MsgBox("merci de selectionez une playlist", MsgBoxStyle.Critical)
        Else
            payliststorelit = 2
            signalezplaylist.ShowDialog()
        End If
    End Sub

    Private Sub SignalezLaPlaylistSelectionnezToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles SignalezLaPlaylistSelectionnezToolStripMenuItem2.Click
        If ListBox3.SelectedItem = "" Then
            MsgBox("merci de selectionez une playlist", MsgBoxStyle.Critical)
        Else
            payliststorelit = 3
            signalezplaylist.ShowDialog()
        End If
    End Sub

    Private Sub SignalezLaPlaylistSelectionnezToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles SignalezLaPlaylistSelectionnezToolStripMenuItem3.Click
        If ListBox4.SelectedItem = "" Then
            MsgBox("merci de selectionez une playlist", MsgBoxStyle.Critical)
        Else
            payliststorelit = 4
            signalezplaylist.ShowDialog()
        End If
    End Sub

    Private Sub SignalezLaPlaylistSelectionnezToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles SignalezLaPlaylistSelectionnezToolStripMenuItem4.Click
        If ListBox5.SelectedItem = "" Then
            MsgBox("merci de selectionez une playlist", MsgBoxStyle.Critical)
        Else
            payliststorelit = 5
            signalezplaylist.ShowDialog()
        End If
    End Sub

    Private Sub SignalezLaPlaylistSelectionnezToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles SignalezLaPlaylistSelectionnezToolStripMenuItem5.Click
        If ListBox6.SelectedItem = "" Then
            MsgBox("merci de selectionez une playlist", MsgBoxStyle.Critical)
        Else
            payliststorelit = 6
            signalezplaylist.ShowDialog()
        End If
    End Sub

    Private Sub ActualiserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActualiserToolStripMenuItem.Click
        actualiser()
    End Sub
    ''' <summary>
    ''' Shared refresh used by the menu items, F5 and Timer24. Timer24 is started first, and each of
    ''' its ticks calls back here, so the refresh repeats at Timer24's interval as long as the form
    ''' stays open.
    ''' </summary>
    Sub actualiser()
        Timer24.Start()
        Try
            If My.Computer.Network.Ping("www.google.com") = True Then
                ' The first line of comtpeco2 is converted to a number for the comparison. "0"
                ' calls ftp(), and any other number calls ftpcompte(). A missing or non-numeric
                ' line throws and is handled by the last Catch.
                Dim compte2() As String = File.ReadAllLines(comtpeco2)
                If compte2(0) = 0 Then
                    ftp()
                Else
                    ftpcompte()
                End If
            Else
                MsgBox("vous n'est pas connecter a internet", MsgBoxStyle.Critical)
                Me.Close()
            End If
        Catch ex As Net.NetworkInformation.PingException
            MsgBox("vous n'est pas connecter a internet", MsgBoxStyle.Critical)
            Me.Close()
        Catch ex As Exception
            ' Any other exception from the file read, ftp() or ftpcompte() that reaches here
            ' closes the form after its message.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.Close()
        End Try

    End Sub

    Private Sub ActualiserToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ActualiserToolStripMenuItem1.Click
        actualiser()
    End Sub

    Private Sub ActualiserToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ActualiserToolStripMenuItem3.Click
        actualiser()
    End Sub

    Private Sub ActualiserToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ActualiserToolStripMenuItem2.Click
        actualiser()
    End Sub

    Private Sub ActualiserToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ActualiserToolStripMenuItem4.Click
        actualiser()
    End Sub

    Private Sub ActualiserToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ActualiserToolStripMenuItem5.Click
        actualiser()
    End Sub

    Private Sub ListBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListBox1.KeyDown
        ' KeyData includes the modifier keys, so only a plain F5 matches. Ctrl+F5 or Shift+F5 do
        ' nothing here.
        If e.KeyData = Keys.F5 Then
            actualiser()
        End If
    End Sub

    Private Sub playliststore_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Same plain-F5 test, for KeyDown events raised on the form itself.
        If e.KeyData = Keys.F5 Then
            actualiser()
        End If
    End Sub

    Private Sub Timer24_Tick(sender As Object, e As EventArgs) Handles Timer24.Tick
        ' Stopped before calling actualiser, which starts it again on its first line. Each tick
        ' therefore triggers exactly one refresh and re-arms the timer for the next.
        Timer24.Stop()
        actualiser()
    End Sub

End Class
