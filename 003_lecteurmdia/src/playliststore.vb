' Loads the playlist window: it clears a leftover account photo, applies the dark theme when the
' theme file asks for it, and checks that the network and media server are reachable, closing the
' form if either check fails. It then lists local playlist folders in ListBox7 and fetches online
' playlist categories from an FTP server, one category per list box. The category loaders form a
' chain: each one lists one server folder and then calls the next. A failed listing starts its own
' timer, whose tick repeats that listing and resumes the chain from there.
Imports System.Net
Imports System.IO
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Text.Encoding
Imports System.IO.Compression
Partial Public Class playliststore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' More form timers and menu items, declared here beside the designer-generated controls.
    ''' </summary>
    Friend WithEvents Timer10 As System.Windows.Forms.Timer
    Friend WithEvents Timer11 As System.Windows.Forms.Timer
    Friend WithEvents ImformationDeLaPlaylistSelectionnezToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer12 As System.Windows.Forms.Timer
    Friend WithEvents Timer13 As System.Windows.Forms.Timer
    Friend WithEvents Timer14 As System.Windows.Forms.Timer
    Friend WithEvents Timer15 As System.Windows.Forms.Timer
    Friend WithEvents Timer16 As System.Windows.Forms.Timer
    Friend WithEvents Timer17 As System.Windows.Forms.Timer
    Friend WithEvents Timer18 As System.Windows.Forms.Timer
    Friend WithEvents Timer19 As System.Windows.Forms.Timer
    Friend WithEvents Timer20 As System.Windows.Forms.Timer
    Friend WithEvents Timer21 As System.Windows.Forms.Timer
    Friend WithEvents Timer22 As System.Windows.Forms.Timer
    Friend WithEvents Timer23 As System.Windows.Forms.Timer
    Friend WithEvents SignalezLaPlaylistSelectionnezToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SignalezLaPlaylistSelectionnezToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SignalezLaPlaylistSelectionnezToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents SignalezLaPlaylistSelectionnezToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents SignalezLaPlaylistSelectionnezToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents SignalezLaPlaylistSelectionnezToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ActualiserToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ActualiserToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ActualiserToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ActualiserToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ActualiserToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ActualiserToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents Timer24 As System.Windows.Forms.Timer

    Private Sub playliststore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Any photo.png in the account folder is removed each time the form loads.
        If IO.File.Exists(variable.compte & "\photo.png") Then
            IO.File.Delete(variable.compte & "\photo.png")
        Else


        End If
        Dim monfichiertheme = IO.File.ReadAllLines(variable.théme)
        ' The first line of the theme file is compared as a number: "2" switches every listed
        ' control to a dark grey background with white text, and any other value keeps the
        ' designer colours. An empty theme file has no element 0, so the index raises an
        ' exception.
        If monfichiertheme(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox2.BackColor = Color.FromArgb(64, 64, 64)
            ListBox3.BackColor = Color.FromArgb(64, 64, 64)
            ListBox4.BackColor = Color.FromArgb(64, 64, 64)
            ListBox5.BackColor = Color.FromArgb(64, 64, 64)
            ListBox6.BackColor = Color.FromArgb(64, 64, 64)
            ListBox7.BackColor = Color.FromArgb(64, 64, 64)
            ListBox8.BackColor = Color.FromArgb(64, 64, 64)
            PictureBox1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip1.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip2.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip3.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip4.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip5.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip6.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip7.BackColor = Color.FromArgb(64, 64, 64)
            ProgressBar1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Label2.BackColor = Color.FromArgb(64, 64, 64)
            Label3.BackColor = Color.FromArgb(64, 64, 64)
            Label4.BackColor = Color.FromArgb(64, 64, 64)
            Label5.BackColor = Color.FromArgb(64, 64, 64)
            Label6.BackColor = Color.FromArgb(64, 64, 64)
            Label7.BackColor = Color.FromArgb(64, 64, 64)

            Button1.ForeColor = Color.White
            ListBox1.ForeColor = Color.White
            ListBox2.ForeColor = Color.White
            ListBox3.ForeColor = Color.White
            ListBox4.ForeColor = Color.White
            ListBox5.ForeColor = Color.White
            ListBox6.ForeColor = Color.White
            ListBox7.ForeColor = Color.White
            ListBox8.ForeColor = Color.White
            ContextMenuStrip1.ForeColor = Color.White
            ContextMenuStrip2.ForeColor = Color.White
            ContextMenuStrip3.ForeColor = Color.White
            ContextMenuStrip4.ForeColor = Color.White
            ContextMenuStrip5.ForeColor = Color.White
            ContextMenuStrip6.ForeColor = Color.White
            ContextMenuStrip7.ForeColor = Color.White
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White
        Else

        End If


        ListBox7.Items.Clear()

        Try
            ' Pinging a public host is the connectivity test. A False result and an exception
            ' thrown by Ping both end with the same message, photo cleanup and Close.
            If My.Computer.Network.Ping("www.google.com") Then

                Dim wc6 As New Net.WebClient
                ' The status file is compared with 1 as a number. "1" means the server is
                ' unavailable, and any other numeric text lets loading continue. Text that is not
                ' numeric throws, which the outer Catch reports as no internet connection.
                Dim time As String = wc6.DownloadString("http://media-player.example/status/server%20temps.txt")
                If time <> 1 Then
                Else
                    MsgBox("le serveur de lecteur média est indisponnible !!!", MsgBoxStyle.Critical, "server")
                    ' Close does not leave this Sub, so Load returns right after it and skips
                    ' the local listing and the FTP loading below.
                    Me.Close()
                    Return
                End If

            Else
                MsgBox("vous n'être pas connecter a internet", MsgBoxStyle.Information)
                Try
                    ' The image is disposed before its file is deleted. If PictureBox1 has no
                    ' image, this call throws, the inner Catch swallows it and the delete is
                    ' skipped, but Close still runs.
                    PictureBox1.Image.Dispose()

                    IO.File.Delete(variable.compte & "\photo.png")
                Catch ex As Exception

                End Try
                Me.Close()
                Return
            End If
        Catch ex As Exception
            MsgBox("vous n'être pas connecter a internet", MsgBoxStyle.Information)
            Try
                PictureBox1.Image.Dispose()

                IO.File.Delete(variable.compte & "\photo.png")
            Catch ex2 As Exception

            End Try
            Me.Close()
            Return
        End Try


        ' Each subfolder of the local playlist directory is one local playlist, shown by folder
        ' name only, not by full path.
        Dim repertoire As String() = IO.Directory.GetDirectories(variable.dosplaylist)
        For Each folder In repertoire
            Dim infos As New IO.DirectoryInfo(folder)

            ListBox7.Items.Add(infos.Name)
        Next





        ' A first line of 0 drops TabPage9 and starts the online category chain. Any other numeric
        ' value calls co() instead, which leads through co2 to ftpcompte, and ftpcompte then calls
        ' ftp() and starts the same chain.
        Dim mesgens() As String = System.IO.File.ReadAllLines(variable.comtpeco2)

        If mesgens(0) = 0 Then
            TabControl2.TabPages.Remove(TabPage9)
            ftp()
        Else
            co()
        End If



    End Sub
    ''' <summary>
    ''' Lists the "autre" category into ListBox1, then hands on to ftp2. The catch-all sends any
    ''' failure, network or server, to Timer1 for a retry.
    ''' </summary>
    Sub ftp()
        Try

            ListBox1.Items.Clear()


            ' ListDirectory returns bare entry names, one per line, which the loop below adds as
            ' list items until ReadLine returns Nothing.
            Dim FTPReq As Net.FtpWebRequest = Net.WebRequest.Create(variable.ipserver & "/playlist/autre/")

            FTPReq.Credentials = New NetworkCredential("brirono", variable.passftp)
            FTPReq.Method = Net.WebRequestMethods.Ftp.ListDirectory
            ' Using disposes the response and the reader even when reading fails partway, so a
            ' retry starts with no open connection from this attempt.
            Using Resp As Net.WebResponse = FTPReq.GetResponse(), StrReader As New StreamReader(Resp.GetResponseStream())
            Dim FirstLine As String = StrReader.ReadLine

            While Not FirstLine Is Nothing
                ListBox1.Items.Add(FirstLine)
                FirstLine = StrReader.ReadLine
            End While
            End Using
            ' Label1 is the empty-category notice: zero lines from the server shows it, and one or
            ' more hides it.
            If ListBox1.Items.Count = 0 Then
                Label1.Show()
            Else
                Label1.Hide()
            End If
            ' The next category is requested only after this one succeeded, so the categories load
            ' strictly in order.
            ftp2()
        Catch ex As Exception
            Timer1.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Retry handler for the first category. The timer is stopped first so that each failure causes
    ''' exactly one tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()

        Try

            ' A failed attempt may have added some names before the error, so the list is cleared
            ' to avoid duplicates on the retry.
            ListBox1.Items.Clear()


            Dim FTPReq As Net.FtpWebRequest = Net.WebRequest.Create(variable.ipserver & "/playlist/autre/")

            FTPReq.Credentials = New NetworkCredential("brirono", variable.passftp)
            FTPReq.Method = Net.WebRequestMethods.Ftp.ListDirectory
            Using Resp As Net.WebResponse = FTPReq.GetResponse(), StrReader As New StreamReader(Resp.GetResponseStream())
            Dim FirstLine As String = StrReader.ReadLine

            While Not FirstLine Is Nothing
                ListBox1.Items.Add(FirstLine)
                FirstLine = StrReader.ReadLine
            End While
            End Using
            If ListBox1.Items.Count = 0 Then
                Label1.Show()
            Else
                Label1.Hide()
            End If
            ftp2()
        Catch ex As Exception


            ' Restarting the timer keeps retrying at the timer interval until the listing
            ' succeeds, with no limit on attempts; after that, ftp2 continues the chain.
            Timer1.Start()

        End Try

    End Sub
    ''' <summary>
    ''' Same pattern for the "classique" category: it fills ListBox2, uses Label2 as its empty
    ''' notice and passes on to ftp3.
    ''' </summary>
    Sub ftp2()
        Try

            ListBox2.Items.Clear()


            Dim FTPReq As Net.FtpWebRequest = Net.WebRequest.Create(variable.ipserver & "/playlist/classique/")

            FTPReq.Credentials = New NetworkCredential("brirono", variable.passftp)
            FTPReq.Method = Net.WebRequestMethods.Ftp.ListDirectory
            Using Resp As Net.WebResponse = FTPReq.GetResponse(), StrReader As New StreamReader(Resp.GetResponseStream())
            Dim FirstLine As String = StrReader.ReadLine

            While Not FirstLine Is Nothing
                ListBox2.Items.Add(FirstLine)
                FirstLine = StrReader.ReadLine
            End While
            End Using
            If ListBox2.Items.Count = 0 Then
                Label2.Show()
            Else
                Label2.Hide()
            End If
            ' ftp2 catches its own exceptions, so a failure here starts Timer2 rather than Timer1
            ' and never repeats the first category's listing.
            ftp3()
        Catch ex As Exception
            ' Timer2 handles the retry of this listing, mirroring what Timer1 does for the first
            ' category.
            Timer2.Start()
        End Try
    End Sub
End Class
