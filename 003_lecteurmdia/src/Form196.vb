' Creates a user profile from a name and a photo. On load, it applies a dark palette when the
' theme file says 2. When the account flag file says 1, it also fills in the account name and
' tries to fetch that account's photo from the server, with one delayed retry through Timer1.
' Confirming writes a profile folder holding default.txt and photo.png. Closing then launches
' rememarage.exe if a profile was saved, and otherwise removes the profile directory and file;
' either way the application ends.
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Windows
Imports WMPLib

Public Class Form196

    ''' <summary>
    ''' Stays 0 until Button1 saves a profile; Form196_Closing reads it to choose between undoing
    ''' setup and starting the next program.
    ''' </summary>
    Dim closea As Integer = 0
    Private Sub Form196_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim text As String() = IO.File.ReadAllLines(théme)

        ' The first line of the theme file is compared as a number; 2 selects the dark gray colors
        ' with white text.
        If text(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Me.Label1.BackColor = Color.FromArgb(64, 64, 64)
            Me.GunaCirclePictureBox1.BackColor = Color.FromArgb(64, 64, 64)
            Me.TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            Me.Button1.BackColor = Color.FromArgb(64, 64, 64)

            Me.Label1.ForeColor = Color.White
            Me.TextBox1.ForeColor = Color.White
            Me.Button1.ForeColor = Color.White

        End If
        ' Any missing file or empty first line lands in the empty Catch, so the form simply opens
        ' with a blank name.
        Try


            Dim text2 As String() = IO.File.ReadAllLines(comtpeco2)
            Dim text3 As String() = IO.File.ReadAllLines(compteco)

            ' When the first line of comtpeco2 is 1, the first line of compteco becomes the
            ' profile name and the photo download is attempted.
            If text2(0) = 1 Then

                Me.TextBox1.Text = text3(0)
                dlimage()

            Else

            End If

        Catch ex As Exception

        End Try

        Me.Button1.Focus()
    End Sub

    Private Sub Form196_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' With no saved profile, the profile directory and file are deleted before End stops the
        ' whole application.
        If closea = 0 Then
            Directory.Delete(dosprofils)
            IO.File.Delete(profils)
            End
        Else
            Process.Start(Application.StartupPath & "/rememarage.exe")
            End

        End If

    End Sub

    Private Sub GunaCirclePictureBox1_Click(sender As Object, e As EventArgs) Handles GunaCirclePictureBox1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim ancienneImage As Image = GunaCirclePictureBox1.Image
            GunaCirclePictureBox1.Image = image.FromFile(OpenFileDialog1.FileName)
            ' The previous image is disposed only after the box points at the new one, so the
            ' control never holds a disposed image.
            If ancienneImage IsNot Nothing Then ancienneImage.Dispose()
        End If
    End Sub
    Sub dlimage()
        Try


            ' The server is contacted only when this public host answers a ping.
            If My.Computer.Network.Ping("www.google.com") Then
                Dim MyWebClient As New System.Net.WebClient

                Dim outputRawData = MyWebClient.DownloadString("http://downloads.example/player/server%20temps.txt")
                ' The downloaded text acts as a switch: content 1 skips the photo, anything else
                ' fetches it.
                If outputRawData = 1 Then
                Else

                    dlimage2()
                End If
            Else
            End If
        Catch ex As Exception

        End Try

    End Sub
    Sub dlimage2()
        Try
            ' The URL uses the name typed in TextBox1, so it must match the server's folder name;
            ' any failure starts Timer1 for a second attempt.
            My.Computer.Network.DownloadFile((ipsite & "utilisateur/" & TextBox1.Text & "/photo.png"), cozip & "photo.png")
            GunaCirclePictureBox1.Image = image.FromFile(cozip & "photo.png")
        Catch ex As Exception
            Timer1.Start()
        End Try

    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopped first so ticks do not stack during a download. This is the one retry: if it fails
        ' too, the default photo stays and the user can pick one.
        Timer1.Stop()
        Try
            My.Computer.Network.DownloadFile((ipsite & "utilisateur/" & TextBox1.Text & "/photo.png"), cozip & "photo.png")
            GunaCirclePictureBox1.Image = image.FromFile(cozip & "photo.png")
        Catch ex As Exception
        End Try

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty name would make the profiles folder itself the profile, and no profile could
        ' be picked at the next start.
        If TextBox1.Text.Trim() = "" Then
            MsgBox("merci d'entrer un nom", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim dossier As String = dosprofils & "/" & TextBox1.Text & "/"
        ' Recorded before creation so the Catch deletes the folder only if this click made it.
        Dim existait As Boolean = Directory.Exists(dossier)
        Try

            Directory.CreateDirectory(dosprofils & "/" & TextBox1.Text & "/")
            Dim file As New System.IO.StreamWriter(dosprofils & "/" & TextBox1.Text & "/" & "default.txt")
            file.WriteLine(1)
            file.Close()

            ' If the box has no image, this throws and the Catch rolls the folder back.
            GunaCirclePictureBox1.Image.Save(dosprofils & "/" & TextBox1.Text & "/" & "photo.png")
            GunaCirclePictureBox1.Image.Dispose()
            ' Set before Close so the Closing handler launches rememarage.exe instead of deleting
            ' the profiles.
            closea = 1
            Me.Close()


        Catch ex As Exception
            If Not existait AndAlso Directory.Exists(dossier) Then Directory.Delete(dossier, True)
            MsgBox("des carractère interdit son de votre nom" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
