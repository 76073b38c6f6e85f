Imports System.ComponentModel
Imports System.IO
Imports System.Net

Partial Public Class tchat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Conversation code of the friend being removed, taken from the first line of that friend's
    ''' code.txt. Every deletion step builds its server paths from it, the staff mail carries it,
    ''' and delamis13 empties it when the chain ends.
    ''' </summary>
    Dim delcoderecup As String

    ''' <summary>
    ''' TextBox2 holds the message being typed. TextBox3 is only a buffer where the full
    ''' conversation text is built before it is written to disk and uploaded.
    ''' </summary>
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents ListBox2 As ListBox
    ''' <summary>
    ''' Timer28 to Timer34 each retry one network step. The step starts its timer when it throws;
    ''' the tick stops the timer, repeats the same step, and restarts the timer on a new failure. So
    ''' a step is tried again until it succeeds, and the steps after it wait until then.
    ''' </summary>
    Friend WithEvents Timer28 As Timer
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Timer29 As Timer
    Friend WithEvents Timer30 As Timer
    Friend WithEvents Timer31 As Timer
    Friend WithEvents Timer32 As Timer
    Friend WithEvents Timer33 As Timer
    Friend WithEvents Timer34 As Timer

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs)
        If ListBox1.SelectedItem = "" Then

        Else
            If TextBox2.Text = "" Or TextBox2.Text = " " Then
                Dim writer As New StreamWriter(cozip + utilisateurnom + ".txt")
                writer.WriteLine(0)
                writer.Close()
                Try
                    My.Computer.Network.UploadFile(cozip + utilisateurnom + ".txt", ipserver & "message/" & coderecup & "/" & utilisateurnom & "/" & utilisateurnom & ".txt")
                    IO.File.Delete(cozip + utilisateurnom + ".txt")
                Catch ex As Exception
                    Timer28.Start()
                End Try
            Else
                Dim writer2 As New StreamWriter(cozip + utilisateurnom + ".txt")
                writer2.WriteLine(1)
                writer2.Close()
                Try
                    My.Computer.Network.UploadFile(cozip + utilisateurnom + ".txt", ipserver & "message/" & coderecup & "/" & utilisateurnom & "/" & utilisateurnom & ".txt")
                    IO.File.Delete(cozip + utilisateurnom + ".txt")
                Catch ex As Exception
                    Timer28.Start()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-sends the local status file left after a failed upload. That file is deleted only after a
    ''' successful upload, so a keystroke made in the meantime rewrites it and the retry sends the
    ''' latest 0 or 1.
    ''' </summary>
    Private Sub Timer28_Tick(sender As Object, e As EventArgs) Handles Timer28.Tick
        Timer28.Stop()
        Try
            My.Computer.Network.UploadFile(cozip + utilisateurnom + ".txt", ipserver & "message/" & coderecup & "/" & utilisateurnom & "/" & utilisateurnom & ".txt")
            IO.File.Delete(cozip + utilisateurnom + ".txt")
        Catch ex As Exception
            Timer28.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Sending replaces the whole conversation on the server: the text shown in TextBox1, a line
    ''' break, then "&lt;user&gt;: &lt;message&gt;". Example: TextBox1 "ana: salut", user "bob" and
    ''' message "yo" give message.txt the two lines "ana: salut" and "bob: yo".
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Only an exactly empty box is refused; a message made only of spaces is still sent.
        If TextBox2.Text = "" Then
            TextBox3.Clear()
            MsgBox("vous ne pouvez pas rien envoyer", MsgBoxStyle.Exclamation)
        Else
            TextBox3.Clear()
            TextBox3.AppendText(TextBox1.Text + vbNewLine)
            TextBox3.AppendText(utilisateurnom + ": " + TextBox2.Text)
            ' The text goes to a local file first because UploadFile sends a file from disk. The
            ' local copy is deleted only after the upload succeeds, so Timer29 can send it again.
            File.WriteAllText(cozip + "message.txt", TextBox3.Text)
            Try
                My.Computer.Network.UploadFile(cozip + "message.txt", ipserver & "message/" & coderecup & "/message.txt")
                IO.File.Delete(cozip + "message.txt")
                ' Both boxes are cleared only on success, so after a failure the typed message
                ' stays in TextBox2 while Timer29 retries.
                TextBox3.Clear()
                TextBox2.Clear()
            Catch ex As Exception
                Timer29.Start()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Retries with the message.txt already on disk rather than a rebuilt one, and clears the boxes
    ''' once the upload goes through.
    ''' </summary>
    Private Sub Timer29_Tick(sender As Object, e As EventArgs) Handles Timer29.Tick
        Timer29.Stop()
        Try
            My.Computer.Network.UploadFile(cozip + "message.txt", ipserver & "message/" & coderecup & "/message.txt")
            IO.File.Delete(cozip + "message.txt")
            TextBox3.Clear()
            TextBox2.Clear()
        Catch ex As Exception
            Timer29.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Empties the conversation, the typed text and the buffer, so the boxes hold nothing of this
    ''' conversation after the form closes.
    ''' </summary>
    Private Sub tchat_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        ' SelectedItem is Nothing when no conversation is picked, and Nothing compares equal to ""
        ' in this comparison, so the check also covers an empty selection.
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectionnez un discution")
        Else
            Dim utilisateuraide As MsgBoxResult = MsgBox("voulez vous vraiment reset les messages avec: " & ListBox1.SelectedItem, vbYesNo)
            If utilisateuraide = vbYes Then
                ' The reset overwrites the server's message.txt for the current conversation code
                ' with a file holding one empty line. Only the messages are emptied; the status
                ' files and folders stay.
                Dim writer As New StreamWriter(cozip + "message.txt")
                writer.WriteLine("")
                writer.Close()
                Try
                    My.Computer.Network.UploadFile(cozip + "message.txt", ipserver & "message/" & coderecup & "/message.txt")
                    IO.File.Delete(cozip + "message.txt")
                    MsgBox("les messages avec: " & ListBox1.SelectedItem & " a bien êtê supprimer", vbInformation)
                Catch ex As Exception
                    Timer30.Start()
                End Try
            Else
                MsgBox("action annulez", vbInformation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retries the reset upload. The confirmation reads ListBox1's selection at the moment of the
    ''' tick.
    ''' </summary>
    Private Sub Timer30_Tick(sender As Object, e As EventArgs) Handles Timer30.Tick
        Timer30.Stop()
        Try
            My.Computer.Network.UploadFile(cozip + "message.txt", ipserver & "message/" & coderecup & "/message.txt")
            IO.File.Delete(cozip + "message.txt")
            MsgBox("les messages avec: " & ListBox1.SelectedItem & " a bien êtê supprimer", vbInformation)
        Catch ex As Exception
            Timer30.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Enter sends exactly like the picture button. KeyData includes modifier keys, so Shift+Enter
    ''' or Ctrl+Enter do not match and send nothing.
    ''' </summary>
    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown

        If e.KeyData = Keys.Enter Then
            If TextBox2.Text = "" Then
                TextBox3.Clear()
                MsgBox("vous ne pouvez pas rien envoyer", MsgBoxStyle.Exclamation)
            Else
                TextBox3.Clear()
                TextBox3.AppendText(TextBox1.Text + vbNewLine)
                TextBox3.AppendText(utilisateurnom + ": " + TextBox2.Text)
                File.WriteAllText(cozip + "message.txt", TextBox3.Text)
                Try
                    My.Computer.Network.UploadFile(cozip + "message.txt", ipserver & "message/" & coderecup & "/message.txt")
                    IO.File.Delete(cozip + "message.txt")
                    TextBox3.Clear()
                    TextBox2.Clear()
                Catch ex As Exception
                    ' A failed send here uses the same Timer29 retry as the button path.
                    Timer29.Start()
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change to TextBox2, so each keystroke uploads a status file to
    ''' message/&lt;coderecup&gt;/&lt;user&gt;/&lt;user&gt;.txt. It holds 0 when the box is empty or
    ''' a single space, 1 otherwise. Example: typing "a" uploads 1, and erasing it uploads 0.
    ''' </summary>
    Private Sub TextBox2_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        If ListBox1.SelectedItem = "" Then

        Else
            If TextBox2.Text = "" Or TextBox2.Text = " " Then
                ' StreamWriter replaces the local file each time. WriteLine(0) writes the digit
                ' followed by a line break.
                Dim writer As New StreamWriter(cozip + utilisateurnom + ".txt")
                writer.WriteLine(0)
                writer.Close()
                Try
                    My.Computer.Network.UploadFile(cozip + utilisateurnom + ".txt", ipserver & "message/" & coderecup & "/" & utilisateurnom & "/" & utilisateurnom & ".txt")
                    IO.File.Delete(cozip + utilisateurnom + ".txt")
                Catch ex As Exception
                    Timer28.Start()
                End Try
            Else
                Dim writer2 As New StreamWriter(cozip + utilisateurnom + ".txt")
                writer2.WriteLine(1)
                writer2.Close()
                Try
                    ' The same local file name serves both branches, so a failed upload from
                    ' either one leaves the file that Timer28 resends.
                    My.Computer.Network.UploadFile(cozip + utilisateurnom + ".txt", ipserver & "message/" & coderecup & "/" & utilisateurnom & "/" & utilisateurnom & ".txt")
                    IO.File.Delete(cozip + utilisateurnom + ".txt")
                Catch ex As Exception
                    Timer28.Start()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removing a friend starts by downloading the code.txt kept in this user's folder for that
    ''' friend. Its first line becomes delcoderecup before delamis asks for confirmation.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        If ListBox2.SelectedItem = "" Then
            MsgBox("merci de selectionnez a amis", MsgBoxStyle.Exclamation)
        Else
            Try
                My.Computer.Network.DownloadFile(ipsite & "utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox2.SelectedItem & "/code.txt", cozip + "/code.txt")
                ' An empty code.txt makes ligne(0) throw. That lands in the same catch as a
                ' network failure and starts the Timer31 retry.
                Dim ligne As String() = File.ReadAllLines(cozip + "code.txt")
                delcoderecup = ligne(0)
                File.Delete(cozip & "code.txt")
                delamis()
            Catch ex As Exception
                Timer31.Start()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads ListBox2's selection again on each tick, so the friend must stay selected until the
    ''' download works.
    ''' </summary>
    Private Sub Timer31_Tick(sender As Object, e As EventArgs) Handles Timer31.Tick
        Timer31.Stop()
        Try
            My.Computer.Network.DownloadFile(ipsite & "utilisateur/" & utilisateurnom & "/amis/mes amis/" & ListBox2.SelectedItem & "/code.txt", cozip + "/code.txt")
            Dim ligne As String() = File.ReadAllLines(cozip + "code.txt")
            delcoderecup = ligne(0)
            File.Delete(cozip & "code.txt")
            delamis()
        Catch ex As Exception
            Timer31.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation. Yes continues with delamis8; No leaves everything on the server
    ''' unchanged.
    ''' </summary>
    Sub delamis()
        Dim utilisateuraide As MsgBoxResult = MsgBox("voulez vous vraiment supprimer " & ListBox2.SelectedItem & " de vos amis", vbYesNo)
        If utilisateuraide = vbYes Then
            delamis8()
        Else
            MsgBox("acction annuler", vbInformation)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the conversation's message.txt with an FTP DELE, then moves on to delamis3. Each
    ''' later step runs only after the one before it has succeeded.
    ''' </summary>
    Sub delamis2()
        Try
            Dim deleteRequest As FtpWebRequest = CType(WebRequest.Create(ipserver & "message/" & delcoderecup & "/message.txt"), FtpWebRequest)
            deleteRequest.Method = "DELE"
            deleteRequest.Credentials = New NetworkCredential("utilisateurftp", passftp)
            Dim deleteResponse As FtpWebResponse = CType(deleteRequest.GetResponse(), FtpWebResponse)
            deleteResponse.Close()
            delamis3()
        Catch ex As Exception
            Timer32.Start()
        End Try
    End Sub

    Private Sub Timer32_Tick(sender As Object, e As EventArgs) Handles Timer32.Tick
        Timer32.Stop()
        Try
            Dim deleteRequest As FtpWebRequest = CType(WebRequest.Create(ipserver & "message/" & delcoderecup & "/message.txt"), FtpWebRequest)
            deleteRequest.Method = "DELE"
            deleteRequest.Credentials = New NetworkCredential("utilisateurftp", passftp)
            Dim deleteResponse As FtpWebResponse = CType(deleteRequest.GetResponse(), FtpWebResponse)
            deleteResponse.Close()
            delamis3()
        Catch ex As Exception
            Timer32.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the friend's status file in the conversation; delamis4 then deletes this user's own.
    ''' </summary>
    Sub delamis3()
        Try
            Dim deleteRequest As FtpWebRequest = CType(WebRequest.Create(ipserver & "message/" & delcoderecup & "/" & ListBox2.SelectedItem & "/" & ListBox2.SelectedItem & ".txt"), FtpWebRequest)
            deleteRequest.Method = "DELE"
            deleteRequest.Credentials = New NetworkCredential("utilisateurftp", passftp)
            Dim deleteResponse As FtpWebResponse = CType(deleteRequest.GetResponse(), FtpWebResponse)
            deleteResponse.Close()
            delamis4()
        Catch ex As Exception
            Timer33.Start()
        End Try

    End Sub

    Private Sub Timer33_Tick(sender As Object, e As EventArgs) Handles Timer33.Tick
        Timer33.Stop()
        Try
            Dim deleteRequest As FtpWebRequest = CType(WebRequest.Create(ipserver & "message/" & delcoderecup & "/" & ListBox2.SelectedItem & "/" & ListBox2.SelectedItem & ".txt"), FtpWebRequest)
            deleteRequest.Method = "DELE"
            deleteRequest.Credentials = New NetworkCredential("utilisateurftp", passftp)
            Dim deleteResponse As FtpWebResponse = CType(deleteRequest.GetResponse(), FtpWebResponse)
            deleteResponse.Close()
            delamis4()
        Catch ex As Exception
            Timer33.Start()
        End Try

    End Sub

    ''' <summary>
    ''' Last file of the conversation. After it, delamis5 and the following steps remove
    ''' directories, which FTP servers normally refuse while they still hold files.
    ''' </summary>
    Sub delamis4()
        Try
            Dim deleteRequest As FtpWebRequest = CType(WebRequest.Create(ipserver & "message/" & delcoderecup & "/" & utilisateurnom & "/" & utilisateurnom & ".txt"), FtpWebRequest)
            deleteRequest.Method = "DELE"
            deleteRequest.Credentials = New NetworkCredential("utilisateurftp", passftp)
            Dim deleteResponse As FtpWebResponse = CType(deleteRequest.GetResponse(), FtpWebResponse)
            deleteResponse.Close()
            delamis5()
        Catch ex As Exception
            Timer34.Start()
        End Try
    End Sub

    Private Sub Timer34_Tick(sender As Object, e As EventArgs) Handles Timer34.Tick
        Timer34.Stop()
        Try
            Dim deleteRequest As FtpWebRequest = CType(WebRequest.Create(ipserver & "message/" & delcoderecup & "/" & utilisateurnom & "/" & utilisateurnom & ".txt"), FtpWebRequest)
            deleteRequest.Method = "DELE"
            deleteRequest.Credentials = New NetworkCredential("utilisateurftp", passftp)
            Dim deleteResponse As FtpWebResponse = CType(deleteRequest.GetResponse(), FtpWebResponse)
            deleteResponse.Close()
            delamis5()
        Catch ex As Exception
            Timer34.Start()
        End Try
    End Sub

End Class
