' Keeps a chat window's friend data in step with a per-user folder tree on an FTP server. On load,
' and again from Timer1 after a failure, it lists the user's server folder and mirrors the entries
' as local folders under cozip. It then either fills the lists through completerDossiersAmis or
' builds the missing amis folders through the chain addamis, addamis2, addamis3, addamis4. Each
' chain step calls the next one directly when it succeeds; on any exception it starts its own
' timer, whose tick stops that timer and repeats the same request, so the chain resumes from the
' failed step. The chain ends in ftp and ftp2, which refill the friend and request lists and lead
' on to ftp3. Every request shares ipserver, passftp and the user name read from compteco.
Imports System.IO
Imports System.Net

Partial Public Class tchat
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer39 As Timer
    Friend WithEvents Timer40 As Timer
    Friend WithEvents Timer41 As Timer
    Friend WithEvents Timer42 As Timer
    Friend WithEvents Timer43 As Timer
    Friend WithEvents Timer44 As Timer

    Private Sub tchat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim variablee() As String = System.IO.File.ReadAllLines(théme)

        ' The theme file's first line is compared as a number. A value of 2 switches to dark grey
        ' (64,64,64) backgrounds with white text, and any other number keeps the designer colours.
        If variablee(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            TabPage1.BackColor = Color.FromArgb(64, 64, 64)
            TabPage2.BackColor = Color.FromArgb(64, 64, 64)
            TabPage3.BackColor = Color.FromArgb(64, 64, 64)
            TabPage4.BackColor = Color.FromArgb(64, 64, 64)


            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox2.BackColor = Color.FromArgb(64, 64, 64)
            TextBox3.BackColor = Color.FromArgb(64, 64, 64)

            PictureBox1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)


            ListBox2.BackColor = Color.FromArgb(64, 64, 64)
            ListBox3.BackColor = Color.FromArgb(64, 64, 64)
            ListBox4.BackColor = Color.FromArgb(64, 64, 64)

            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Label2.BackColor = Color.FromArgb(64, 64, 64)
            Label3.BackColor = Color.FromArgb(64, 64, 64)
            Label4.BackColor = Color.FromArgb(64, 64, 64)
            Label5.BackColor = Color.FromArgb(64, 64, 64)
            Label5.BackColor = Color.FromArgb(64, 64, 64)
            Label6.BackColor = Color.FromArgb(64, 64, 64)

            MenuStrip1.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem1.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem2.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem3.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem4.BackColor = Color.FromArgb(64, 64, 64)
            ToolStripMenuItem5.BackColor = Color.FromArgb(64, 64, 64)

            MenuStrip1.ForeColor = Color.White
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            TextBox1.ForeColor = Color.White
            TextBox2.ForeColor = Color.White
            TextBox3.ForeColor = Color.White
            ListBox1.ForeColor = Color.White
            ListBox2.ForeColor = Color.White
            ListBox3.ForeColor = Color.White
            ListBox4.ForeColor = Color.White
            ToolStripMenuItem1.ForeColor = Color.White
            ToolStripMenuItem2.ForeColor = Color.White
            ToolStripMenuItem3.ForeColor = Color.White
            ToolStripMenuItem4.ForeColor = Color.White
            ToolStripMenuItem5.ForeColor = Color.White

            ToolTip1.BackColor = Color.FromArgb(64, 64, 64)
            ToolTip1.ForeColor = Color.White
        End If



        ' The account file's first line becomes utilisateurnom, the folder name in every FTP path
        ' below, so the file must hold at least one line.
        Dim variablee2() As String = System.IO.File.ReadAllLines(compteco)
        utilisateurnom = variablee2(0)


        Try
            ' ListDirectory returns one bare name per line, read until ReadLine gives Nothing at
            ' the end of the stream.
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/")

            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)

            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using response As WebResponse = ftpRequest.GetResponse()
                Using reader As StreamReader = New StreamReader(response.GetResponseStream())
                    Dim filenames As String
                    filenames = reader.ReadLine

                    Do Until filenames Is Nothing
                        ' A name becomes a local folder only when its resolved path stays under
                        ' cozip, so a server entry such as "..\x" cannot create a folder outside
                        ' it.
                        If DansDossierLocal(filenames) Then
                            Directory.CreateDirectory(cozip + "" + filenames + "")
                        End If
                        filenames = reader.ReadLine
                    Loop
                    reader.Close()
                End Using
            End Using

            ' The local folders only mirror which entries exist in the server's user folder. If
            ' "amis" is present, any missing subfolder under it is created, then the lists are refreshed;
            ' otherwise the server folders are created first.
            If Directory.Exists(cozip + "amis") Then
                Dim subdirectoryEntries() As String = Directory.GetDirectories(cozip)
                For Each subdirectory As String In subdirectoryEntries
                    Dim d As New DirectoryInfo(subdirectory)
                    ' Delete without recursion removes only empty folders; a folder holding
                    ' anything throws, which lands in the Catch and hands the whole sync to
                    ' Timer1.
                    Directory.Delete(cozip + "" + d.Name + "")
                Next

                ' When this returns, ListBox3 holds the request names if the chain reached ftp2.
                ' If a step was deferred to a timer, the count tested below is whatever the list
                ' held at that moment.
                completerDossiersAmis()
                ' start marks that a first notice was shown, and amislist remembers the count last
                ' announced. Example: a first sync finds 2 requests, shows a balloon and sets
                ' start=1, amislist=2; a later sync with 2 stays silent, while one with 3 shows a
                ' balloon and sets amislist=3. amislist is never lowered here, so after a drop to
                ' 1 a return to 3 stays silent.
                If ListBox3.Items.Count > 0 And start = 0 Then
                    Form1.NotifyIcon1.BalloonTipTitle = "tchat en ligne"
                    Form1.NotifyIcon1.BalloonTipText = "vous avez: " & ListBox3.Items.Count & " nouvelle demmandes d'amis"
                    Form1.NotifyIcon1.ShowBalloonTip(1)
                    start = 1
                    amislist = ListBox3.Items.Count
                Else
                    If ListBox3.Items.Count > amislist Then
                        Form1.NotifyIcon1.BalloonTipTitle = "tchat en ligne"
                        Form1.NotifyIcon1.BalloonTipText = "vous avez: " & ListBox3.Items.Count & " nouvelle demmandes d'amis"
                        Form1.NotifyIcon1.ShowBalloonTip(1)
                        amislist = ListBox3.Items.Count
                    End If
                End If
            Else

                Dim subdirectoryEntries() As String = Directory.GetDirectories(cozip)
                For Each subdirectory As String In subdirectoryEntries
                    Dim d As New DirectoryInfo(subdirectory)
                    Directory.Delete(cozip + "" + d.Name + "")
                Next
                ' The lists are not filled on this branch until the chain reaches ftp, which may
                ' happen later from a timer tick.
                addamis()


            End If
        Catch ex As Exception
            ' Only errors not caught by a chain step reach here: the root listing, the local
            ' folder work and completerDossiersAmis' own listing. They restart the whole sync from
            ' Timer1_Tick.
            Timer1.Start()
        End Try


    End Sub

    Sub addamis()
        Try
            ' Creates the server amis folder and moves on to mes amis only once that request
            ' succeeds. Any failure response throws and defers this same step to Timer2_Tick.
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/amis")

            Dim ftpStream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim ftpResponse As FtpWebResponse = ftpRequest.GetResponse()
            ftpStream = ftpResponse.GetResponseStream()
            ' A MakeDirectory response carries no data; closing the stream and the response
            ' releases them before the next request is made.
            ftpStream.Close()
            ftpResponse.Close()
            addamis2()
        Catch ex As Exception
            Timer2.Start()

        End Try
    End Sub

    Private Function DansDossierLocal(nom As String) As Boolean
        Try
            Dim racine As String
            ' With cozip empty, names resolve against the working directory, so the root gets a
            ' trailing separator. Without it, a sibling such as "C:\app2" would pass the prefix
            ' test for "C:\app".
            If String.IsNullOrEmpty(cozip) Then
                racine = Path.GetFullPath(".")
                If Not racine.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                    racine &= Path.DirectorySeparatorChar
                End If
            Else
                racine = Path.GetFullPath(cozip)
            End If
            ' Full-path resolution collapses "." and ".." before the prefix test. With cozip
            ' "C:\data\" and the name "..\x", the target becomes "C:\x", which does not start with
            ' "C:\data\" and is rejected. The comparison ignores case.
            Dim cible As String = Path.GetFullPath(cozip + "" + nom + "")
            Return cible.StartsWith(racine, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            ' Names that GetFullPath cannot resolve, such as ones with invalid characters, count
            ' as outside and are skipped instead of stopping the listing.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lists the server's "amis" folder and continues the creation chain from the first missing
    ''' subfolder; when all are present, only the lists are refreshed. Listing errors propagate.
    ''' </summary>
    Private Sub completerDossiersAmis()
        Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/amis/")
        ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)
        ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
        Dim noms As New List(Of String)
        Using response As WebResponse = ftpRequest.GetResponse()
            Using reader As StreamReader = New StreamReader(response.GetResponseStream())
                Dim filenames As String = reader.ReadLine
                Do Until filenames Is Nothing
                    noms.Add(filenames)
                    filenames = reader.ReadLine
                Loop
            End Using
        End Using
        ' Names must match exactly. The tests follow the creation order, so a listing holding "mes
        ' amis" and "demandes d'amis" resumes at addamis4, and the step called still runs the rest
        ' of the chain.
        If Not noms.Contains("mes amis") Then
            addamis2()
        ElseIf Not noms.Contains("demandes d'amis") Then
            addamis3()
        ElseIf Not noms.Contains("demandes d'amis en attentes") Then
            addamis4()
        Else
            ftp()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first keeps the timer from firing again while the FTP work runs. The Catch
        ' restarts it, so the sync repeats at Timer1's interval until it gets through.
        Timer1.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/")

            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)

            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using response As WebResponse = ftpRequest.GetResponse()
                Using reader As StreamReader = New StreamReader(response.GetResponseStream())
                    Dim filenames As String
                    filenames = reader.ReadLine

                    Do Until filenames Is Nothing
                        If DansDossierLocal(filenames) Then
                            Directory.CreateDirectory(cozip + "" + filenames + "")
                        End If
                        filenames = reader.ReadLine
                    Loop
                    reader.Close()
                End Using
            End Using

            ' This is the same branch as in the form's Load. start and amislist are shared by
            ' both, so a retry here never re-announces a count already shown.
            If Directory.Exists(cozip + "amis") Then
                Dim subdirectoryEntries() As String = Directory.GetDirectories(cozip)
                For Each subdirectory As String In subdirectoryEntries
                    Dim d As New DirectoryInfo(subdirectory)
                    Directory.Delete(cozip + "" + d.Name + "")
                Next

                completerDossiersAmis()
                If ListBox3.Items.Count > 0 And start = 0 Then
                    Form1.NotifyIcon1.BalloonTipTitle = "tchat en ligne"
                    Form1.NotifyIcon1.BalloonTipText = "vous avez: " & ListBox3.Items.Count & " nouvelle demmandes d'amis"
                    Form1.NotifyIcon1.ShowBalloonTip(1)
                    start = 1
                    amislist = ListBox3.Items.Count
                Else
                    If ListBox3.Items.Count > amislist Then
                        Form1.NotifyIcon1.BalloonTipTitle = "tchat en ligne"
                        Form1.NotifyIcon1.BalloonTipText = "vous avez: " & ListBox3.Items.Count & " nouvelle demmandes d'amis"
                        Form1.NotifyIcon1.ShowBalloonTip(1)
                        amislist = ListBox3.Items.Count
                    End If
                End If
            Else

                Dim subdirectoryEntries() As String = Directory.GetDirectories(cozip)
                For Each subdirectory As String In subdirectoryEntries
                    Dim d As New DirectoryInfo(subdirectory)
                    Directory.Delete(cozip + "" + d.Name + "")
                Next
                addamis()


            End If
        Catch ex As Exception
            Timer1.Start()
        End Try
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Repeats addamis' request unchanged, and success continues to addamis2 exactly as a first
        ' attempt would.
        Timer2.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/amis")

            Dim ftpStream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim ftpResponse As FtpWebResponse = ftpRequest.GetResponse()
            ftpStream = ftpResponse.GetResponseStream()
            ftpStream.Close()
            ftpResponse.Close()
            addamis2()
        Catch ex As Exception
            Timer2.Start()

        End Try
    End Sub

    Sub addamis2()
        Try

            ' Creates amis/mes amis, whose listing later fills ListBox1 and ListBox2. On failure,
            ' Timer3 repeats this step.
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/amis/mes amis")

            Dim ftpStream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim ftpResponse As FtpWebResponse = ftpRequest.GetResponse()
            ftpStream = ftpResponse.GetResponseStream()
            ftpStream.Close()
            ftpResponse.Close()
            addamis3()
        Catch ex As Exception
            Timer3.Start()

        End Try
    End Sub


    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' Retries only the mes amis creation, since the amis folder already succeeded before this
        ' timer was started.
        Timer3.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/amis/mes amis")

            Dim ftpStream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim ftpResponse As FtpWebResponse = ftpRequest.GetResponse()
            ftpStream = ftpResponse.GetResponseStream()
            ftpStream.Close()
            ftpResponse.Close()
            addamis3()
        Catch ex As Exception
            Timer3.Start()

        End Try
    End Sub

    Sub addamis3()
        Try

            ' Creates amis/demandes d'amis, the folder that ftp2 lists into ListBox3. On failure,
            ' Timer4 repeats this step.
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/amis/demandes d'amis")

            Dim ftpStream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim ftpResponse As FtpWebResponse = ftpRequest.GetResponse()
            ftpStream = ftpResponse.GetResponseStream()
            ftpStream.Close()
            ftpResponse.Close()
            addamis4()
        Catch ex As Exception
            Timer4.Start()

        End Try
    End Sub


    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        ' Retries the demandes d'amis creation and, on success, continues to the last folder.
        Timer4.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/amis/demandes d'amis")

            Dim ftpStream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim ftpResponse As FtpWebResponse = ftpRequest.GetResponse()
            ftpStream = ftpResponse.GetResponseStream()
            ftpStream.Close()
            ftpResponse.Close()
            addamis4()
        Catch ex As Exception
            Timer4.Start()

        End Try
    End Sub

    Sub addamis4()
        Try

            ' This is the last folder of the chain. On success ftp starts filling the lists; on
            ' failure Timer5 repeats the creation first.
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/amis/demandes d'amis en attentes")

            Dim ftpStream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim ftpResponse As FtpWebResponse = ftpRequest.GetResponse()
            ftpStream = ftpResponse.GetResponseStream()
            ftpStream.Close()
            ftpResponse.Close()
            ftp()
        Catch ex As Exception
            Timer5.Start()

        End Try
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        ' Once the folder exists, control passes to ftp, which clears the lists before refilling
        ' them.
        Timer5.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/Utilisateur/" & utilisateurnom & "/amis/demandes d'amis en attentes")

            Dim ftpStream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim ftpResponse As FtpWebResponse = ftpRequest.GetResponse()
            ftpStream = ftpResponse.GetResponseStream()
            ftpStream.Close()
            ftpResponse.Close()
            ftp()
        Catch ex As Exception
            Timer5.Start()

        End Try
    End Sub

    Sub ftp()
        ' All four lists are cleared up front so the chain rebuilds them from the server. ftp2
        ' relies on this, because it appends to ListBox3 without clearing it.
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()
        Try
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/amis/mes amis/")

            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)

            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim filenames As String
            filenames = reader.ReadLine

            Do Until filenames Is Nothing
                ' Each friend name goes into both ListBox1 and ListBox2, so the two lists hold the
                ' same names in the same order.
                ListBox1.Items.Add(filenames)
                ListBox2.Items.Add(filenames)
                filenames = reader.ReadLine
            Loop
            End Using
            ' Label1 and Label2 appear only for an empty friend list. Otherwise the first friend
            ' is selected, so a non-empty list starts with a selection.
            If ListBox1.Items.Count = 0 Then
                Label1.Show()
                Label2.Show()

            Else
                Label1.Hide()
                Label2.Hide()
                ListBox1.SetSelected(0, True)

            End If
            ftp2()
        Catch ex As Exception
            ' A failure may leave some names already added. Timer6_Tick clears the friend lists
            ' before its retry.
            Timer6.Start()
        End Try
    End Sub

    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        ' A retry clears the friend lists again before refilling them.
        Timer6.Stop()
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        Try
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/amis/mes amis/")

            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)

            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim filenames As String
            filenames = reader.ReadLine

            Do Until filenames Is Nothing
                ListBox1.Items.Add(filenames)
                ListBox2.Items.Add(filenames)
                filenames = reader.ReadLine
            Loop
            End Using
            If ListBox1.Items.Count = 0 Then
                Label1.Show()
                Label2.Show()

            Else
                Label1.Hide()
                Label2.Hide()
                ListBox1.SetSelected(0, True)

            End If
            ftp2()
        Catch ex As Exception
            Timer6.Start()
        End Try
    End Sub
    Sub ftp2()


        Try
            ' Lists incoming friend requests. Because it appends without clearing ListBox3, it
            ' depends on ftp or Timer7_Tick having emptied the list first.
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/amis/demandes d'amis/")

            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)

            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim filenames As String
            filenames = reader.ReadLine

            Do Until filenames Is Nothing
                ListBox3.Items.Add(filenames)

                filenames = reader.ReadLine
            Loop
            End Using
            ' Label3 shows only when there are no requests. This count is the one Load and
            ' Timer1_Tick compare with amislist for the notice.
            If ListBox3.Items.Count = 0 Then
                Label3.Show()

            Else
                Label3.Hide()
            End If
            ' ftp3 is reached only after the request list has been read completely.
            ftp3()
        Catch es As Exception
            Timer7.Start()
        End Try
    End Sub

    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        Timer7.Stop()
        ' Clearing is needed because a failed ftp2 may have added some names before throwing;
        ' without it, a retry would list them twice.
        ListBox3.Items.Clear()
        Try
            Dim ftpRequest As FtpWebRequest = FtpWebRequest.Create(ipserver & "/utilisateur/" & utilisateurnom & "/amis/demandes d'amis/")

            ftpRequest.Credentials = New NetworkCredential("ftpclient", passftp)

            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim filenames As String
            filenames = reader.ReadLine

            Do Until filenames Is Nothing
                ListBox3.Items.Add(filenames)

                filenames = reader.ReadLine
            Loop
            End Using
            If ListBox3.Items.Count = 0 Then
                Label3.Show()

            Else
                Label3.Hide()
            End If
            ftp3()
        Catch es As Exception
            Timer7.Start()
        End Try
    End Sub




End Class
