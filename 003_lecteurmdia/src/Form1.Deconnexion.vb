Imports System.IO
Imports WMPLib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A warning of the player (a media it cannot render well) goes to the tray balloon, like the
    ''' player's other messages.
    ''' </summary>
    Private Sub AxWindowsMediaPlayer1_Warning(sender As Object, e As AxWMPLib._WMPOCXEvents_WarningEvent) Handles AxWindowsMediaPlayer1.Warning
        NotifyIcon1.BalloonTipTitle = lecteurnom
        NotifyIcon1.BalloonTipText = "avertissement: " & e.description
        NotifyIcon1.ShowBalloonTip(1)
    End Sub

    ''' <summary>
    ''' Back to the profile picker: the player restarts through rememarage, as Form196 does, with
    ''' the steps Timer13 takes before its restart.
    ''' </summary>
    Private Sub ChangerDeProfilsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangerDeProfilsToolStripMenuItem.Click
        Dim sw As New StreamWriter(lançer)
        sw.WriteLine(0)
        sw.Close()
        NotifyIcon1.Visible = False
        Process.Start(Application.StartupPath & "/rememarage.exe")
        End
    End Sub

    ''' <summary>
    ''' Previous and next episode of the playlist that the series windows (forms_ries, Form181)
    ''' queue before showing these two buttons.
    ''' </summary>
    Private Sub GunaAdvenceButton1_Click(sender As Object, e As EventArgs) Handles GunaAdvenceButton1.Click
        AxWindowsMediaPlayer1.Ctlcontrols.previous()
    End Sub

    Private Sub GunaAdvenceButton2_Click(sender As Object, e As EventArgs) Handles GunaAdvenceButton2.Click
        AxWindowsMediaPlayer1.Ctlcontrols.next()
    End Sub

    ''' <summary>
    ''' Started with the idle countdown (Timer6) at load: while a media plays the user is not idle,
    ''' so the countdown starts over.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Then
            min = 10800
            Label2.Text = min
        End If
    End Sub

    ''' <summary>
    ''' Retries the updater's start that NotifyIcon3_MouseClick could not make.
    ''' </summary>
    Private Sub Timer22_Tick(sender As Object, e As EventArgs) Handles Timer22.Tick
        Timer22.Stop()
        Try
            Process.Start(misajours & "lecteur média update.exe")
            End
        Catch ex As Exception
            Timer22.Start()
        End Try
    End Sub

    ''' <summary>
    ''' As Form136's Timer12: every minute, while an account is connected, the server tells
    ''' whether this PC was logged out.
    ''' </summary>
    Private Sub Timer12_Tick(sender As Object, e As EventArgs) Handles Timer12.Tick
        Try
            If My.Computer.Network.Ping("www.google.com") Then
                testdeco()
            End If
        Catch ex As Exception
            Timer12.Stop()
            MsgBox("vous étre pas connecter a internet", vbInformation)
            Timer12.Start()
        End Try
    End Sub

    Public Sub testdeco()
        Dim line3() As String = IO.File.ReadAllLines(comtpeco2)
        If line3(0) = 0 Then
        Else : testdeco2()
        End If
    End Sub

    Public Sub testdeco2()
        Try
            My.Computer.Network.DownloadFile(ipserver & "/utilisateur/" & tcon & "/" & My.Computer.Name & ".txt", compte + My.Computer.Name + ".txt")
            Dim fi As New System.IO.FileInfo(compte + My.Computer.Name + ".txt")
            If fi.Length = 0 Then
                System.IO.File.Delete(compte + My.Computer.Name + ".txt")
                Timer9.Start()
            Else
                Dim lines() As String = IO.File.ReadAllLines(compte + My.Computer.Name + ".txt")
                System.IO.File.Delete(compte + My.Computer.Name + ".txt")
                If lines(0) = 1 Then
                    rdm = 1
                    deco()
                End If
            End If
        Catch ex As System.Exception
            Timer9.Start()
        End Try
    End Sub

    ''' <summary>
    ''' As Form136's Timer8: the account's server history (setting.txt line 2 = 1), then this PC's
    ''' log-out flag.
    ''' </summary>
    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        Timer8.Stop()
        Try
            If My.Computer.Network.Ping("google.fr") Then
                dlhistorique()
            End If
        Catch ex As Exception
            Timer8.Start()
        End Try
        testdeco2()
    End Sub

    ''' <summary>
    ''' As Form136's Timer10: the account's connection counter infoco.txt goes down by one on the
    ''' server.
    ''' </summary>
    Private Sub Timer10_Tick(sender As Object, e As EventArgs) Handles Timer10.Tick
        Dim lines As String() = File.ReadAllLines(compteco)
        Timer10.Stop()
        Try
            My.Computer.Network.DownloadFile(ipserver & "/utilisateur/" & lines(0) & "/infoco.txt", compte & "infoco.txt")
            If New FileInfo(compte & "infoco.txt").Length = 0 Then
                File.Delete(compte & "infoco.txt")
                Timer10.Start()
            Else
                Dim d = File.ReadAllLines(compte & "infoco.txt")(0)
                Dim writer4 = New StreamWriter(compte & "infoco.txt")
                writer4.WriteLine(d - 1)
                writer4.Close()
                My.Computer.Network.UploadFile(compte & "infoco.txt", ipserver & "/utilisateur/" & lines(0) & "/infoco.txt")
            End If
        Catch ex As Exception
            Timer10.Start()
        End Try
    End Sub
End Class
