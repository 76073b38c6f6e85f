Imports System.Net.WebRequest
Imports System.Net
Imports System.IO
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports system.data
Imports System.Threading
Imports System.Security.Permissions
Imports System.Net.Sockets
Partial Public Class tchat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind. Timer16 to Timer24 each retry one
    ''' failed step of the accept chain, and Timer25 to Timer27 drive the conversation polling.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Timer16 As System.Windows.Forms.Timer
    Friend WithEvents Timer17 As System.Windows.Forms.Timer
    Friend WithEvents Timer18 As System.Windows.Forms.Timer
    Friend WithEvents Timer19 As System.Windows.Forms.Timer
    Friend WithEvents Timer20 As System.Windows.Forms.Timer
    Friend WithEvents Timer21 As System.Windows.Forms.Timer
    Friend WithEvents Timer22 As System.Windows.Forms.Timer
    Friend WithEvents Timer23 As System.Windows.Forms.Timer
    Friend WithEvents Timer24 As System.Windows.Forms.Timer
    Friend WithEvents Timer25 As System.Windows.Forms.Timer
    Friend WithEvents Timer26 As System.Windows.Forms.Timer
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Timer27 As System.Windows.Forms.Timer

    ''' <summary>
    ''' The current user's name. It is both the owner folder on the user's side and the subfolder
    ''' name inside the friend's folders in every path built here.
    ''' </summary>
    Public utilisateurnom As String
    ''' <summary>
    ''' The conversation code that recupcode reads from code.txt; Timer26 and Timer27 build their
    ''' message/&lt;code&gt;/ URLs from it.
    ''' </summary>
    Dim coderecup As String
    ''' <summary>
    ''' Set to the number of ListBox3 entries right after ftp() is called, at the end of accepting
    ''' or refusing a request.
    ''' </summary>
    Dim amislist As Integer
    ''' <summary>
    ''' Each step of the accept chain calls the next one on success. On an exception it starts its
    ''' own timer, whose tick repeats the same step. ListBox3.SelectedItem is read again at every
    ''' step, so the selection must stay on the same friend until addmessage14.
    ''' </summary>
    Sub addmessage6()

        Try
            ' With code 48213 and friend bob, the local bob.txt (holding "0" from addmessage1)
            ' goes to ipserver/message/48213/bob/bob.txt. The local copy is deleted only after the
            ' upload succeeds.
            My.Computer.Network.UploadFile(cozip & ListBox3.SelectedItem & ".txt", ipserver & "/message/" & Label5.Text & "/" & ListBox3.SelectedItem & "/" & ListBox3.SelectedItem & ".txt")
            File.Delete(cozip & ListBox3.SelectedItem & ".txt")
            addmessage7()
        Catch ex As Exception
            Timer17.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Sends the empty message.txt to message/&lt;code&gt;/message.txt, the file that Timer26 later
    ''' downloads as the conversation text.
    ''' </summary>
    Sub addmessage7()

        Try
            My.Computer.Network.UploadFile(cozip & "message.txt", ipserver & "/message/" & Label5.Text & "/message.txt")
            File.Delete(cozip & "message.txt")
            addmessage8()
        Catch ex As Exception
            Timer18.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Retries addmessage5's upload. The timer is stopped first so it does not tick again while the
    ''' upload runs. A failure restarts it, so the attempt repeats at every interval until it
    ''' succeeds.
    ''' </summary>
    Private Sub Timer16_Tick(sender As Object, e As EventArgs) Handles Timer16.Tick
        Timer16.Stop()
        Try
            My.Computer.Network.UploadFile(cozip & utilisateurnom & ".txt", ipserver & "/message/" & Label5.Text & "/" & utilisateurnom & "/" & utilisateurnom & ".txt")
            File.Delete(cozip & utilisateurnom & ".txt")
            addmessage6()

        Catch ex As Exception
            Timer16.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Retries addmessage6 and carries on to addmessage7 once the upload goes through.
    ''' </summary>
    Private Sub Timer17_Tick(sender As Object, e As EventArgs) Handles Timer17.Tick
        Timer17.Stop()
        Try
            My.Computer.Network.UploadFile(cozip & ListBox3.SelectedItem & ".txt", ipserver & "/message/" & Label5.Text & "/" & ListBox3.SelectedItem & "/" & ListBox3.SelectedItem & ".txt")
            File.Delete(cozip & ListBox3.SelectedItem & ".txt")
            addmessage7()
        Catch ex As Exception
            Timer17.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Retries addmessage7 and then moves to addmessage8.
    ''' </summary>
    Private Sub Timer18_Tick(sender As Object, e As EventArgs) Handles Timer18.Tick
        Timer18.Stop()

        Try
            My.Computer.Network.UploadFile(cozip & "message.txt", ipserver & "/message/" & Label5.Text & "/message.txt")
            File.Delete(cozip & "message.txt")
            addmessage8()
        Catch ex As Exception
            Timer18.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Removes the friend's pending-request folder named after the user, which stands for the
    ''' request the friend sent. If the server rejects the command, Timer19 repeats it.
    ''' </summary>
    Sub addmessage8()

        Try
            Dim request As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ListBox3.SelectedItem & "/amis/demandes d'amis en attentes/" & utilisateurnom & "/")
            request.Method = WebRequestMethods.Ftp.RemoveDirectory
            request.Credentials = New NetworkCredential("ftpuser", passftp)

            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            response.Close()
            addmessage9()
        Catch ex As Exception
            Timer19.Start()

        End Try

    End Sub

    ''' <summary>
    ''' Removes the matching received-request folder from the user's own account. The request then
    ''' no longer exists on either side.
    ''' </summary>
    Sub addmessage9()

        Try
            Dim request As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/amis/demandes d'amis/" & ListBox3.SelectedItem & "/")
            request.Method = WebRequestMethods.Ftp.RemoveDirectory
            request.Credentials = New NetworkCredential("ftpuser", passftp)

            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            response.Close()
            addmessage10()
        Catch ex As Exception
            Timer20.Start()

        End Try

    End Sub
    ''' <summary>
    ''' Creates mes amis/&lt;user&gt; in the friend's account. The response stream is opened and
    ''' closed only so the FTP response is fully released before the next step.
    ''' </summary>
    Sub addmessage10()

        Try
            Dim request As FtpWebRequest = WebRequest.Create(ipserver & "/utilisateur/" & ListBox3.SelectedItem & "/amis/mes amis/" & utilisateurnom)
            Dim responseStream As Stream = Nothing
            request.Credentials = New NetworkCredential("ftpuser", passftp)
            request.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            responseStream = response.GetResponseStream()
            responseStream.Close()

            response.Close()
            addmessage11()
        Catch ex As Exception
            Timer21.Start()

        End Try

    End Sub
    ''' <summary>
    ''' Mirror of addmessage10 on the user's side: creates mes amis/&lt;friend&gt;.
    ''' </summary>
    Sub addmessage11()

        Try
            Dim request As FtpWebRequest = WebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox3.SelectedItem)
            Dim responseStream As Stream = Nothing

            request.Credentials = New NetworkCredential("ftpuser", passftp)
            request.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            responseStream = response.GetResponseStream()
            responseStream.Close()

            response.Close()
            addmessage12()
        Catch ex As Exception
            Timer22.Start()

        End Try

    End Sub
    ''' <summary>
    ''' Puts code.txt in the friend's new folder so the friend can find the conversation code. The
    ''' local file is kept because addmessage13 uploads it again.
    ''' </summary>
    Sub addmessage12()

        Try
            My.Computer.Network.UploadFile(cozip & "code.txt", ipserver & "/utilisateur/" & ListBox3.SelectedItem & "/amis/mes amis/" & utilisateurnom & "/code.txt")
            addmessage13()
        Catch ex As Exception
            Timer23.Start()
        End Try

    End Sub
    ''' <summary>
    ''' Second copy of code.txt, in the user's own mes amis/&lt;friend&gt; folder, which is the one
    ''' recupcode downloads.
    ''' </summary>
    Sub addmessage13()

        Try
            My.Computer.Network.UploadFile(cozip & "code.txt", ipserver & "/utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox3.SelectedItem & "/code.txt")
            addmessage14()
        Catch ex As Exception
            Timer24.Start()
        End Try

    End Sub
    ''' <summary>
    ''' Final step, reached only after both uploads succeed. The local code.txt is deleted only now,
    ''' Label5 is cleared of the code, and ftp() is called before amislist takes the new count.
    ''' </summary>
    Sub addmessage14()
        File.Delete(cozip & "code.txt")
        Label5.Text = ""
        MsgBox(ListBox3.SelectedItem & " est maintenant vôtre amis", MsgBoxStyle.Information)
        ftp()
        amislist = ListBox3.Items.Count
    End Sub

    ''' <summary>
    ''' Retries addmessage8 and then continues with addmessage9.
    ''' </summary>
    Private Sub Timer19_Tick(sender As Object, e As EventArgs) Handles Timer19.Tick
        Timer19.Stop()

        Try
            Dim request As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ListBox3.SelectedItem & "/amis/demandes d'amis en attentes/" & utilisateurnom & "/")
            request.Method = WebRequestMethods.Ftp.RemoveDirectory
            request.Credentials = New NetworkCredential("ftpuser", passftp)

            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            response.Close()
            addmessage9()
        Catch ex As Exception
            Timer19.Start()

        End Try

    End Sub

    ''' <summary>
    ''' Retries addmessage9 and then continues with addmessage10.
    ''' </summary>
    Private Sub Timer20_Tick(sender As Object, e As EventArgs) Handles Timer20.Tick
        Timer20.Stop()

        Try
            Dim request As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/amis/demandes d'amis/" & ListBox3.SelectedItem & "/")
            request.Method = WebRequestMethods.Ftp.RemoveDirectory
            request.Credentials = New NetworkCredential("ftpuser", passftp)

            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            response.Close()
            addmessage10()
        Catch ex As Exception
            Timer20.Start()

        End Try

    End Sub

    ''' <summary>
    ''' Retries addmessage10 and then continues with addmessage11.
    ''' </summary>
    Private Sub Timer21_Tick(sender As Object, e As EventArgs) Handles Timer21.Tick
        Timer21.Stop()

        Try
            Dim request As FtpWebRequest = WebRequest.Create(ipserver & "/utilisateur/" & ListBox3.SelectedItem & "/amis/mes amis/" & utilisateurnom)
            Dim responseStream As Stream = Nothing
            request.Credentials = New NetworkCredential("ftpuser", passftp)
            request.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            responseStream = response.GetResponseStream()
            responseStream.Close()

            response.Close()
            addmessage11()
        Catch ex As Exception
            Timer21.Start()

        End Try

    End Sub

    ''' <summary>
    ''' Retries addmessage11 and then continues with addmessage12.
    ''' </summary>
    Private Sub Timer22_Tick(sender As Object, e As EventArgs) Handles Timer22.Tick
        Timer22.Stop()

        Try
            Dim request As FtpWebRequest = WebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox3.SelectedItem)
            Dim responseStream As Stream = Nothing
            request.Credentials = New NetworkCredential("ftpuser", passftp)
            request.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            responseStream = response.GetResponseStream()
            responseStream.Close()

            response.Close()
            addmessage12()
        Catch ex As Exception
            Timer22.Start()

        End Try

    End Sub

    ''' <summary>
    ''' Retries addmessage12 and then continues with addmessage13.
    ''' </summary>
    Private Sub Timer23_Tick(sender As Object, e As EventArgs) Handles Timer23.Tick
        Timer23.Stop()

        Try
            My.Computer.Network.UploadFile(cozip & "code.txt", ipserver & "/utilisateur/" & ListBox3.SelectedItem & "/amis/mes amis/" & utilisateurnom & "/code.txt")
            addmessage13()
        Catch ex As Exception
            Timer23.Start()
        End Try

    End Sub

    ''' <summary>
    ''' Retries addmessage13 and then finishes through addmessage14.
    ''' </summary>
    Private Sub Timer24_Tick(sender As Object, e As EventArgs) Handles Timer24.Tick
        Timer24.Stop()

        Try
            My.Computer.Network.UploadFile(cozip & "code.txt", ipserver & "/utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox3.SelectedItem & "/code.txt")
            addmessage14()
        Catch ex As Exception
            Timer24.Start()

        End Try

    End Sub
    Private Sub ListBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedValueChanged
        ' In Visual Basic, Nothing compares equal to "", so losing the selection also shows the
        ' warning instead of loading a code.
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectionnez une discution", MsgBoxStyle.Exclamation)
        Else
            recupcode()
        End If

    End Sub
    Sub recupcode()

        Try
            ' Fetches code.txt from the selected friend's folder under the user's account. Only
            ' its first line becomes coderecup, and the temporary file is removed before polling
            ' starts. Any failure, including an empty file, hands over to Timer25.
            My.Computer.Network.DownloadFile(ipsite & "/utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox1.SelectedItem & "/code.txt", cozip & "code.txt")
            Dim lines() As String = IO.File.ReadAllLines(cozip & "code.txt")
            coderecup = lines(0)
            File.Delete(cozip & "code.txt")
            recupcode2()
        Catch ex As Exception
            Timer25.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Repeats recupcode's download every interval until it succeeds, then starts the polling
    ''' through recupcode2.
    ''' </summary>
    Private Sub Timer25_Tick(sender As Object, e As EventArgs) Handles Timer25.Tick
        Timer25.Stop()

        Try
            My.Computer.Network.DownloadFile(ipsite & "/utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox1.SelectedItem & "/code.txt", cozip & "code.txt")
            Dim lines() As String = IO.File.ReadAllLines(cozip & "code.txt")
            coderecup = lines(0)
            File.Delete(cozip & "code.txt")
            recupcode2()
        Catch ex As Exception
            Timer25.Start()
        End Try
    End Sub
    Sub recupcode2()
        ' Starts the message polling only; the first download happens on Timer26's next tick.
        Timer26.Start()
    End Sub

    Private Sub Timer26_Tick(sender As Object, e As EventArgs) Handles Timer26.Tick
        Timer26.Stop()

        ' Polling stops for good once no friend is selected, because this is the only path that
        ' does not restart the timer.
        If ListBox1.SelectedItem = "" Then
            Return
        Else
            Try
                ' Each tick replaces TextBox1 with the whole message.txt, so the box always shows
                ' the server copy. The timer restarts on both success and failure, so polling
                ' continues.
                Label5.Text = coderecup
                Using client As New System.Net.WebClient
                    TextBox1.Text = client.DownloadString(ipsite & "message/" & coderecup & "/message.txt")
                End Using
                Timer26.Start()
            Catch ex As Exception
                Timer26.Start()

            End Try
        End If

    End Sub

    Private Sub Timer27_Tick(sender As Object, e As EventArgs) Handles Timer27.Tick
        Timer27.Stop()

        Try

            Using client As New System.Net.WebClient
                ' Reads the friend's flag file, message/<code>/<friend>/<friend>.txt, which
                ' addmessage1 created with "0".
                Dim reponsefindis As String = client.DownloadString(ipsite & "message/" & coderecup & "/" & ListBox1.SelectedItem & "/" & ListBox1.SelectedItem & ".txt")
                ' The downloaded text is converted for the comparison, so "1" shows the typing
                ' notice and "0" clears it. Non-numeric content throws, and the Catch simply
                ' restarts the timer.
                If reponsefindis = 1 Then
                    Label6.Text = ListBox1.SelectedItem & " est entrain d'écrire..."

                Else
                    Label6.Text = ""
                End If
            End Using
            Timer27.Start()
        Catch ex As Exception
            Timer27.Start()

        End Try

    End Sub
End Class
