Imports System.Net
Imports System.Net.Mail
Imports System.IO
Imports System.Security.Cryptography


''' <summary>
''' Feedback form: Button1 emails the text in TextBox1 to a fixed recipient over SMTP with SSL,
''' adding the build type and the OS name. Timer1 sends only the bare text and restarts itself after
''' any failure.
''' </summary>
Public Class Form14
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            ' Only an exactly empty box is rejected, so a message of spaces alone is still sent.
            If TextBox1.Text = "" Then
                MsgBox("vous devait d'entrer vôtre message", vbCritical)
            Else

                Dim gh As String = ""
                ' A beta value of 0 marks an official build and any other value a beta build; vr
                ' follows either label.
                If beta = 0 Then
                    gh = "version: officiel" + " " + vr
                Else

                    gh = "version: Béta " + vr
                End If


                ' The body has three CRLF-separated parts: the user's text, the version line, and
                ' the full OS name.
                Dim body As String = TextBox1.Text + vbCrLf + gh + vbCrLf + "OS: " + My.Computer.Info.OSFullName

                Dim smtpAddress As String = "mail48.lwspanel.com"
                ' The string "587" is converted implicitly to the Integer 587 when it is assigned.
                Dim portNumber As Integer = "587"
                Dim emailFrom As String = "noreply@app-mail.example"
                Dim emailTo As String = "contact@app-mail.example"
                Dim subject As String = "message pour le dev"
                Dim Password As String = "<SMTP_PASSWORD>"

                Dim mail As New MailMessage()
                Dim smtp As New SmtpClient(smtpAddress)

                mail.From = New MailAddress(emailFrom)
                mail.To.Add(emailTo)
                mail.Subject = subject
                mail.Body = body

                smtp.Port = portNumber
                smtp.Credentials = New Net.NetworkCredential(emailFrom, Password)
                smtp.EnableSsl = True
                ' Send blocks the UI thread until the server answers. Any exception jumps to the
                ' Catch, which skips the clear and the close.
                smtp.Send(mail)
                MsgBox("le message a été envoyé", vbInformation)
                TextBox1.Text = ""
                Me.Close()
            End If


        Catch ex As Exception
            ' After a failure the form stays open with the text kept, so the user can press the
            ' button again.
            MsgBox("le message n'a pas pu être envoyé : " + ex.Message, vbCritical)

        End Try
    End Sub

    ''' <summary>
    ''' The timer is stopped first so a slow Send cannot overlap the next tick. An empty box shows a
    ''' message and ends the retries, because only the Catch restarts the timer.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Try

            If TextBox1.Text = "" Then
                MsgBox("vous devait d'entrer vôtre message", vbCritical)
            Else

                Dim body As String = TextBox1.Text

                Dim smtpAddress As String = "mail48.lwspanel.com"
                Dim portNumber As Integer = "587"
                Dim emailFrom As String = "noreply@app-mail.example"
                Dim emailTo As String = "contact@app-mail.example"
                Dim subject As String = "message pour le dev"
                Dim Password As String = "<SMTP_PASSWORD>"

                Dim mail As New MailMessage()
                Dim smtp As New SmtpClient(smtpAddress)

                mail.From = New MailAddress(emailFrom)
                mail.To.Add(emailTo)
                mail.Subject = subject
                mail.Body = body

                smtp.Port = portNumber
                smtp.Credentials = New Net.NetworkCredential(emailFrom, Password)
                smtp.EnableSsl = True
                smtp.Send(mail)
                MsgBox("le message a été envoyé", vbInformation)
                TextBox1.Text = ""
                Me.Close()
            End If


        Catch ex As Exception
            ' Failures are retried silently on every interval until a send succeeds or the form
            ' closes.
            Timer1.Start()

        End Try
    End Sub

    Private Sub Form14_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load needs the theme file to exist and have at least one line; otherwise the read or the
        ' index throws out of this handler.
        Dim theme() As String = File.ReadAllLines(variable.théme)

        ' The first line is compared numerically with 2, which selects the dark look: a 64,64,64
        ' gray background with white text. Any other value keeps the designer colours.
        If theme(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
        Else

        End If

    End Sub
End Class
