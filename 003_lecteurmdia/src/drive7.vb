Imports System.Net
Imports System.IO
Public Class drive7

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        Button1.Text = "créer: " & TextBox1.Text

    End Sub

    Private Sub drive7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first line of the theme file picks the colours: 2 turns the form dark grey with
        ' white text, and any other value keeps the designer colours.
        Dim fg() As String
        fg = IO.File.ReadAllLines(variable.théme)
        If fg(0) = 2 Then
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Label1.ForeColor = Color.White
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
        End If
        TextBox1.Clear()
        Button1.Text = "créer: "
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Get the object used to communicate with the server.
            Dim request As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & Drive.tcon & "/dirve/" & TextBox1.Text)
            Dim responseStream As Stream = Nothing

            request.Credentials = New NetworkCredential("brirono", variable.passftp)
            request.Method = "MKD"

            ' A failed MKD, including a folder that already exists, throws into the Catch, so
            ' index.php is never written or uploaded.
            Dim response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)

            responseStream = response.GetResponseStream()

            responseStream.Close()
            response.Close()


            Dim INDEXePHP As New StreamWriter(cozip & "index.php")
            INDEXePHP.WriteLine("<?php")
            INDEXePHP.WriteLine("echo ""Erreur 404 page non trouvez"";")
            INDEXePHP.WriteLine("?>")
            INDEXePHP.Close()
            intedadd()
        Catch ex As Exception
            MsgBox("une erreur est survenu, ou le dossier exsite déjà", MsgBoxStyle.Critical)
            Drive.ftp()
            Me.Close()
        End Try

    End Sub
    Private WithEvents téléchargerfr As WebClient
    ''' <summary>
    ''' Stopping first means each tick makes one attempt, and a failure restarts the timer for
    ''' another try.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Try

            If téléchargerfr IsNot Nothing Then téléchargerfr.Dispose()
            téléchargerfr = New WebClient()
            téléchargerfr.UploadFileTaskAsync(ipserver & "/Utilisateur/" & Drive.tcon & "/dirve/" & TextBox1.Text & "/index.php", cozip & "index.php")
        Catch ex As Exception
            Timer1.Start()
        End Try
    End Sub
    Public Sub intedadd()
        Try

            téléchargerfr = New WebClient()
            téléchargerfr.UploadFileTaskAsync(ipserver & "/Utilisateur/" & Drive.tcon & "/dirve/" & TextBox1.Text & "/index.php", cozip & "/index.php")
        Catch ex As Exception
            Timer1.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Reassigning the WithEvents field rewires this handler, so it fires for the newest client. On
    ''' error the local file is kept, and either way the form closes.
    ''' </summary>
    Private Sub téléchargerfr_UploadFileCompleted(sender As Object, e As UploadFileCompletedEventArgs) Handles téléchargerfr.UploadFileCompleted
        If e.Error IsNot Nothing Then
            MsgBox("une erreur est survenu", MsgBoxStyle.Critical)
            Drive.ftp()
            Me.Close()
            Return
        End If
        File.Delete(cozip & "/index.php")
        MsgBox("le dossier: " & TextBox1.Text & " a bien êtê créer", MsgBoxStyle.Information)

        Drive.ftp()
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Typed dots are swallowed, so typed folder names contain no period.
        If e.KeyChar = "." Then
            e.Handled = True
        End If
    End Sub
End Class
