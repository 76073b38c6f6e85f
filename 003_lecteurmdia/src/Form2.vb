Imports System.ComponentModel

Public Class Form2


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        GunaProgressBar1.UseWaitCursor = True
        Label1.Show()
        Timer1.Start()
        Label1.Text = "0%"
        Button1.Enabled = False


    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            If My.Computer.Network.Ping("www.Google.com") Then

                fr77()
            End If
        Catch ex As Exception
            GunaProgressBar1.UseWaitCursor = False
            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
            Close()
        End Try
    End Sub

    Private Sub Form2_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        GunaProgressBar1.UseWaitCursor = False
        GunaProgressBar1.Value = 0
        Label1.Text = "0 %"
        Me.Text = "mis a jour"
        Button1.Text = "rechercher les mis a jour"
        Button1.Enabled = True
        Timer1.Stop()

    End Sub


    ''' <summary>
    ''' Reads the theme file whose path is held in théme. When its first line equals 2, the form
    ''' switches to dark grey with white text. The line is compared to a number, so a non-numeric
    ''' first line throws here.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim readText As String() = System.IO.File.ReadAllLines(théme)
        If readText(0) = 2 Then
            Me.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)

            Button1.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)


            Button1.ForeColor = System.Drawing.Color.White
            Label1.ForeColor = System.Drawing.Color.White


        End If
        ' Hides Form1's second tray icon while this form is in use.
        Form1.NotifyIcon2.Visible = False
        ' Runs the same check as the timer. Any exception from the ping is taken to mean there is
        ' no connection, so the form closes straight away.
        Try
            If My.Computer.Network.Ping("www.Google.com") Then

            End If
        Catch ex As Exception
            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
            Close()
        End Try
        Label1.Hide()
        Label1.Text = "0 %"
        GunaProgressBar1.Value = 0

    End Sub
    ''' <summary>
    ''' Compares the local version vr with the text downloaded from the server. When they match,
    ''' canalmis = 0 means the stable channel is current. Any other canalmis value checks the dev
    ''' channel against vrdev. A mismatch on either channel opens Form72.
    ''' </summary>
    Sub misfr()
        GunaProgressBar1.UseWaitCursor = False
        ' on récupère le réponse
        Dim streamr1 As New System.Net.WebClient
        Dim Versionr1 As String = streamr1.DownloadString("http://updates.example/player/ver.txt")
        If vr = Versionr1 Then

            If canalmis = 0 Then
                MsgBox("Le lecteur est a jour version: " & vr, MsgBoxStyle.Information, Nothing)
                ' On Win32NT, a major version of 6 with minor version 1 means Windows 7, so an
                ' extra message is shown.
                If Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major = 6 AndAlso Environment.OSVersion.Version.Minor = 1 Then
                    MsgBox("Tu est encore sur windows 7 en 2022 !!!", MsgBoxStyle.Information, Nothing)
                End If
                Close()

            Else

                Dim clientversion As New System.Net.WebClient
                Dim versiondev As String = clientversion.DownloadString("http://updates.example/player/verdev.txt")

                If vrdev = versiondev Then

                    MsgBox("Le lecteur est a jour version: " & vr2, MsgBoxStyle.Information, Nothing)
                    If Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major = 6 AndAlso Environment.OSVersion.Version.Minor = 1 Then
                        MsgBox("Tu est encore sur windows 7 en 2022 !!!", MsgBoxStyle.Information, Nothing)
                    End If
                    Close()

                Else

                    ' Tells Form72 it is handling the dev channel, and is set before the dialog is
                    ' shown.
                    Form72.form72misdev = 1
                    ' Deletes any archive left from an earlier download before Form72 runs. Both
                    ' branches then show Form72 modally and close this form after it returns.
                    If System.IO.File.Exists(misajours & "mis a jours.zip") = True Then
                        System.IO.File.Delete(misajours & "mis a jours.zip")
                        Form72.ShowDialog()
                        Close()

                    Else
                        Form72.ShowDialog()
                        Close()

                    End If

                End If

            End If

        Else
            If System.IO.File.Exists(misajours & "mis a jours.zip") = True Then
                System.IO.File.Delete(misajours & "mis a jours.zip")
                Form72.ShowDialog()
                Close()

            Else
                Form72.ShowDialog()
                Close()


            End If
        End If
    End Sub

    ''' <summary>
    ''' The inner Try catches errors from misfr, such as a failed download or file error, and shows
    ''' their own message. Only ping failures reach the outer offline message.
    ''' </summary>
    Sub internetfr()
        Try
            If My.Computer.Network.Ping("www.Google.com") Then

                Try
                    misfr()
                Catch ex2 As Exception
                    MsgBox(ex2.Message, MsgBoxStyle.Critical, "Erreur")
                    Close()
                End Try
            End If
        Catch ex As Exception
            MsgBox("Vous êtes actuellement pas connecté à Internet", MsgBoxStyle.Information, "Hors connexion")
            Close()
        End Try
    End Sub



    ''' <summary>
    ''' Each timer tick adds one percent. For example, when the bar is at 99, this tick brings it to
    ''' 100, stops the timer and runs the real check. The title and label still update after the If
    ''' block.
    ''' </summary>
    Sub fr77()
        GunaProgressBar1.Increment(1)
        If GunaProgressBar1.Value = 100 Then
            Timer1.Stop()
            internetfr()


        End If
        GunaProgressBar1.Show()

        Button1.Text = "recheche des mis a jour..."
        Me.Text = "recheche des mis a jour " & (GunaProgressBar1.Value) & "%"
        Label1.Text = GunaProgressBar1.Value & "%"
    End Sub

    ''' <summary>
    ''' Repeats the reset done in Closing so that the button, title, bar and timer are back to their
    ''' starting state.
    ''' </summary>
    Private Sub Form2_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        GunaProgressBar1.Value = 0
        Me.Text = "mis a jour"
        Button1.Text = "rechercher les mis a jour"
        Button1.Enabled = True
        Timer1.Stop()


    End Sub
End Class
