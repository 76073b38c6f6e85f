Imports System.Net
Imports System.IO
Imports System.Net.Mail
Imports System.Threading
Imports System.Data.SqlClient
Partial Public Class tchat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timer35 to Timer38 each retry one step of the removal chain until it succeeds. The next step
    ''' is called only from a successful attempt.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer35 As System.Windows.Forms.Timer
    Friend WithEvents Timer36 As System.Windows.Forms.Timer
    Friend WithEvents Timer37 As System.Windows.Forms.Timer
    Friend WithEvents Timer38 As System.Windows.Forms.Timer

    ''' <summary>
    ''' 0 until the first friend-request notification, then 1. Timer44 uses it to tell the first
    ''' count apart from later growth.
    ''' </summary>
    Private start As Integer
#Region "supprimer mes amis"

    ''' <summary>
    ''' Removes the directory message/&lt;code&gt;/&lt;friend&gt;/&lt;friend&gt;/ of the
    ''' conversation, then continues with delamis6. From here on the steps remove directories
    ''' instead of files.
    ''' </summary>
    Public Sub delamis5()

        Try

            'supprimer lenvoyeur '' message
            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "message/" & delcoderecup & "/" & ListBox2.SelectedItem & "/" & ListBox2.SelectedItem & "/")
            requete.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis6()
        Catch ex2 As Exception
            Timer35.Start()

        End Try
    End Sub

    ''' <summary>
    ''' Retries the same removal. The friend part of the path comes from ListBox2's selection at
    ''' each tick, so that selection has to stay on the friend while the chain retries.
    ''' </summary>
    Private Sub Timer35_Tick(sender As System.Object, e As System.EventArgs) Handles Timer35.Tick
        Timer35.Stop()
        Try

            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "message/" & delcoderecup & "/" & ListBox2.SelectedItem & "/" & ListBox2.SelectedItem & "/")
            requete.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis6()
        Catch ex2 As Exception
            Timer35.Start()

        End Try
    End Sub
    ''' <summary>
    ''' Same removal for this user's side of the conversation, then delamis7.
    ''' </summary>
    Sub delamis6()

        Try

            'supprimer utilisateur  ''message
            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "message/" & delcoderecup & "/" & utilisateurnom & "/" & utilisateurnom & "/")
            requete.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis7()
        Catch ex2 As Exception
            Timer36.Start()

        End Try
    End Sub

    Private Sub Timer36_Tick(sender As System.Object, e As System.EventArgs) Handles Timer36.Tick
        Timer36.Stop()
        Try

            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "message/" & delcoderecup & "/" & utilisateurnom & "/" & utilisateurnom & "/")
            requete.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis7()
        Catch ex2 As Exception
            Timer36.Start()

        End Try
    End Sub

    ''' <summary>
    ''' Removes the conversation folder message/&lt;code&gt;/ itself, after its contents. It then
    ''' hands over to delamis8, which undoes the friend links.
    ''' </summary>
    Sub delamis7()

        Try


            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "message/" & delcoderecup & "/")
            requete.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis8()
        Catch ex2 As Exception
            Timer37.Start()

        End Try
    End Sub

    Private Sub Timer37_Tick(sender As System.Object, e As System.EventArgs) Handles Timer37.Tick
        Timer37.Stop()
        Try
            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "message/" & delcoderecup & "/")
            requete.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis8()
        Catch ex2 As Exception
            Timer37.Start()

        End Try
    End Sub
    'supprimer code utilisateur envoyeur
    Sub delamis8()
        Try


            ' Deletes the code.txt that links the friend's account to this user, under
            ' utilisateur/<friend>/amis/mes amis/<user>/. delamis calls this step directly once
            ' the removal is confirmed.
            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "utilisateur/" & ListBox2.SelectedItem & "/amis/mes amis/" & utilisateurnom & "/code.txt")
            requete.Method = Net.WebRequestMethods.Ftp.DeleteFile
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis9()
        Catch ex2 As Exception
            Timer38.Start()

        End Try
    End Sub

    Private Sub Timer38_Tick(sender As System.Object, e As System.EventArgs) Handles Timer38.Tick
        Timer38.Stop()
        Try

            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "utilisateur/" & ListBox2.SelectedItem & "/amis/mes amis/" & utilisateurnom & "/code.txt")
            requete.Method = Net.WebRequestMethods.Ftp.DeleteFile
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis9()
        Catch ex2 As Exception
            Timer38.Start()

        End Try
    End Sub
    ''' <summary>
    ''' Removes the folder for this user in the friend's list, emptied by delamis8, then delamis10
    ''' works on this user's own list.
    ''' </summary>
    Sub delamis9()
        Try
            'supprimer nom utilisateur
            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "utilisateur/" & ListBox2.SelectedItem & "/amis/mes amis/" & utilisateurnom & "/")
            requete.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis10()
        Catch ex2 As Exception
            Timer39.Start()

        End Try
    End Sub

    ''' <summary>
    ''' Retries the folder removal. An FTP 550 reply (ActionNotTakenFileUnavailable) is reported and
    ''' skipped so the chain goes on to delamis10; any other failure keeps retrying. The first
    ''' attempt in delamis9 has no such case, so the skip only applies from the first retry on.
    ''' </summary>
    Private Sub Timer39_Tick(sender As System.Object, e As System.EventArgs) Handles Timer39.Tick
        Timer39.Stop()
        Try

            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "utilisateur/" & ListBox2.SelectedItem & "/amis/mes amis/" & utilisateurnom & "/")
            requete.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis10()
        Catch ex2 As WebException When TypeOf ex2.Response Is FtpWebResponse AndAlso DirectCast(ex2.Response, FtpWebResponse).StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable
            MsgBox("impossible de supprimer le dossier: " & ex2.Message, MsgBoxStyle.Exclamation)
            delamis10()
        Catch ex2 As Exception
            Timer39.Start()

        End Try
    End Sub
    'supprimer utilisateur start
    Sub delamis10()
        Try
            ' Mirror of delamis8 on this user's side. It deletes utilisateur/<user>/amis/mes
            ' amis/<friend>/code.txt, the same file ToolStripMenuItem1 read the conversation code
            ' from.
            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox2.SelectedItem & "/code.txt")
            requete.Method = Net.WebRequestMethods.Ftp.DeleteFile
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis11()
        Catch ex2 As Exception
            Timer40.Start()

        End Try
    End Sub

    Private Sub Timer40_Tick(sender As System.Object, e As System.EventArgs) Handles Timer40.Tick
        Timer40.Stop()
        Try

            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox2.SelectedItem & "/code.txt")
            requete.Method = Net.WebRequestMethods.Ftp.DeleteFile
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis11()
        Catch ex2 As Exception
            Timer40.Start()

        End Try
    End Sub
    ''' <summary>
    ''' Removes this user's folder for the friend, then delamis12. Timer41 skips a 550 reply the
    ''' same way Timer39 does.
    ''' </summary>
    Sub delamis11()
        Try

            'supprimer nom utilisateur
            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox2.SelectedItem & "/")
            requete.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis12()
        Catch ex2 As Exception
            Timer41.Start()

        End Try
    End Sub

    Private Sub Timer41_Tick(sender As System.Object, e As System.EventArgs) Handles Timer41.Tick
        Timer41.Stop()
        Try
            Dim requete As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ipserver & "utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox2.SelectedItem & "/")
            requete.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
            requete.Credentials = New Net.NetworkCredential("ftpuser", passftp)

            Dim ftpReponse = DirectCast(requete.GetResponse, System.Net.FtpWebResponse)
            ftpReponse.Close()
            delamis12()
        Catch ex2 As WebException When TypeOf ex2.Response Is FtpWebResponse AndAlso DirectCast(ex2.Response, FtpWebResponse).StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable
            MsgBox("impossible de supprimer le dossier: " & ex2.Message, MsgBoxStyle.Exclamation)
            delamis12()
        Catch ex2 As Exception
            Timer41.Start()


        End Try
    End Sub


    ''' <summary>
    ''' Sends a mail whose body carries delcoderecup, on port 587 with SSL. It must run before
    ''' delamis13, because that method empties delcoderecup.
    ''' </summary>
    Sub delamis12()
        Try
            ' Using disposes both the message and the SmtpClient whether the send ends normally or
            ' throws.
            Using email As New MailMessage(), SmtpMail As New SmtpClient("mail48.lwspanel.com")
                With email
                    .From = New MailAddress("noreply@player.example")
                    .To.Add("contact@player.example")
                    .Subject = "conversaton a supprimer"
                    .Body = "nouvelle conversaton a supprimer: " & delcoderecup
                End With
                With SmtpMail
                    .Port = "587"
                    .Credentials = New NetworkCredential("noreply@player.example", "SMTP_PASSWORD_PLACEHOLDER")
                    .EnableSsl = True
                    .Send(email)
                End With
            End Using
            delamis13()
        Catch ex As Exception
            Timer42.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Ends the chain: forgets the conversation code, tells the user twice, then calls ftp(), which
    ''' Timer44 also calls on every tick.
    ''' </summary>
    Sub delamis13()
        delcoderecup = ""
        MsgBox("l'utitlisateur: " & ListBox2.SelectedItem & " ne plus votre amis", MsgBoxStyle.Information)
        MsgBox("vos message vous être supprimer", MsgBoxStyle.Information)
        ftp()
    End Sub
    ''' <summary>
    ''' Retries the mail. An SMTP status of 500 or above is treated as final: the user is told and
    ''' the chain finishes through delamis13 without the mail. Lower codes and other errors keep
    ''' retrying.
    ''' </summary>
    Private Sub Timer42_Tick(sender As System.Object, e As System.EventArgs) Handles Timer42.Tick
        Timer42.Stop()
        Try
            Using email As New MailMessage(), SmtpMail As New SmtpClient("mail48.lwspanel.com")
                With email
                    .From = New MailAddress("noreply@player.example")
                    .To.Add("contact@player.example")
                    .Subject = "conversaton a supprimer"
                    .Body = "nouvelle conversaton a supprimer: " & delcoderecup
                End With
                With SmtpMail
                    .Port = "587"
                    .Credentials = New NetworkCredential("noreply@player.example", "SMTP_PASSWORD_PLACEHOLDER")
                    .EnableSsl = True
                    .Send(email)
                End With
            End Using
            delamis13()
        Catch ex As SmtpException When CInt(ex.StatusCode) >= 500
            MsgBox("le mail au staff n'a pas pu être envoyé: " & ex.Message, MsgBoxStyle.Exclamation)
            delamis13()
        Catch ex As Exception
            Timer42.Start()
        End Try


    End Sub

#End Region


    ''' <summary>
    ''' The timer stops itself while it works and restarts at the end, so the next tick counts its
    ''' interval from the end of this one. With no conversation selected, sending is disabled and
    ''' the conversation boxes and Label5 are emptied; otherwise the send button and text box are
    ''' enabled again.
    ''' </summary>
    Private Sub Timer43_Tick(sender As System.Object, e As System.EventArgs) Handles Timer43.Tick
        Timer43.Stop()
        If ListBox1.SelectedItem = "" Then

            PictureBox1.Enabled = False
            TextBox2.Clear()
            TextBox2.Enabled = False
            TextBox1.Clear()
            TextBox3.Clear()
            Label5.Text = ""

        Else

            PictureBox1.Enabled = True
            TextBox2.Enabled = True
        End If
        Timer43.Start()
    End Sub

    ''' <summary>
    ''' Calls ftp() on each tick, then shows a balloon when friend requests in ListBox3 first appear
    ''' or grow in number. Example: 2 requests at the first non-empty tick show "2" and set amislist
    ''' to 2. Later, 3 requests show again and set it to 3. A drop to 1 shows nothing and leaves
    ''' amislist at 3, so the next balloon needs more than 3.
    ''' </summary>
    Private Sub Timer44_Tick(sender As System.Object, e As System.EventArgs) Handles Timer44.Tick
        Timer44.Stop()
        ftp()
        If ListBox3.Items.Count > 0 And start = 0 Then
            Form1.NotifyIcon1.BalloonTipTitle = "tchat en ligne"
            Form1.NotifyIcon1.BalloonTipText = "vous avez: " & ListBox3.Items.Count & " nouvelle demmandes d'amis"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            start = 1
            amislist = ListBox3.Items.Count

        ElseIf ListBox3.Items.Count > amislist Then

            Form1.NotifyIcon1.BalloonTipTitle = "tchat en ligne"
            Form1.NotifyIcon1.BalloonTipText = "vous avez: " & ListBox3.Items.Count & " nouvelle demmandes d'amis"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            amislist = ListBox3.Items.Count

        End If
        Timer44.Start()
    End Sub


End Class
