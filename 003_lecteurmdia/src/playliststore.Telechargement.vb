' Fills five list boxes with playlist folder names read from FTP folders on the server, and
' downloads a chosen playlist as a zip archive. Timer2_Tick starts a chain that lists classique,
' then jazz, rap, youtube and "libre de droit" in that order, each step calling the next only
' after it succeeds. A failed step starts its own timer, whose tick retries that folder and
' carries the chain on from there. Each list box has a download menu handler and an information
' menu handler. The download handlers share listselected and the WithEvents client téléchargerfr
' with the progress handler, which reports the transfer in the progress bar and the window title.
Imports System.IO
Imports System.Net

Partial Public Class playliststore
    Inherits Form

    ''' <summary>
    ''' Name of the playlist being downloaded, taken from the selected list item; handlers reset it
    ''' to "" when they reject a choice, and the progress handler puts it in the window title.
    ''' </summary>
    Private listselected As String
    ''' <summary>
    ''' Set to 1 by each download handler at the moment it launches a transfer.
    ''' </summary>
    Private dl As Integer
    ''' <summary>
    ''' Declared WithEvents so that assigning a new WebClient here automatically connects its
    ''' DownloadProgressChanged event to the handler below; each download replaces the previous
    ''' client.
    ''' </summary>
    Private WithEvents téléchargerfr As WebClient

    Friend WithEvents Button1 As Button
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Label2 As Label
    ''' <summary>
    ''' List box N (2 to 6) pairs with Label N, shown when its folder is empty, and Timer N, which
    ''' retries its listing: 2 classique, 3 jazz, 4 rap, 5 youtube, 6 libre de droit.
    ''' </summary>
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ListBox3 As ListBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ListBox4 As ListBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ListBox5 As ListBox
    ''' <summary>
    ''' Each of these timers acts as a one-shot retry: its tick stops it first, and only a failed
    ''' listing starts it again.
    ''' </summary>
    Friend WithEvents Timer2 As Timer
    Friend WithEvents Timer3 As Timer
    Friend WithEvents Timer4 As Timer
    Friend WithEvents Timer5 As Timer
    Friend WithEvents Label6 As Label
    Friend WithEvents ListBox6 As ListBox
    Friend WithEvents Timer6 As Timer
    Friend WithEvents ProgressBar1 As ProgressBar

    ''' <summary>
    ''' First link of the listing chain: lists the classique folder into ListBox2, then calls ftp3,
    ''' which goes on through ftp4, ftp5 and ftp6.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Stopping first makes the retry one-shot, so a listing that keeps failing runs once per
        ' interval and not on every tick.
        Timer2.Stop()
        Try
            ' Clearing first removes any names a failed earlier attempt added before it threw, so
            ' a retry never duplicates entries.
            ListBox2.Items.Clear()
            ' The result is narrowed to FtpWebRequest, so ipserver must hold an ftp address; any
            ' other scheme makes the cast throw, and the catch schedules a retry.
            Dim ftpWebRequest As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/classique/")
            ftpWebRequest.Credentials = New NetworkCredential("storeuser", passftp)
            ' ListDirectory returns bare entry names, one per line, and each name becomes a list
            ' item and later a local folder name and part of the download URL.
            ftpWebRequest.Method = WebRequestMethods.Ftp.ListDirectory
            ' The Using block closes the reader and its stream even when a read throws part way
            ' through.
            Using reader As StreamReader = New StreamReader(ftpWebRequest.GetResponse().GetResponseStream())
            Dim line As String = reader.ReadLine()
            While Not line Is Nothing
                ListBox2.Items.Add(line)
                line = reader.ReadLine()
            End While
            End Using

            ' The label is shown only when the folder returned no entries at all.
            If ListBox2.Items.Count = 0 Then
                Label2.Show()
            Else : Label2.Hide()
            End If
            ' Placed after the listing succeeds, so a failure here stops the chain and the later
            ' folders wait until this timer's retry succeeds.
            ftp3()
        Catch ex As Exception
            ' Restarting the timer makes its tick repeat this same folder after the interval.
            Timer2.Start()
        End Try
    End Sub '2

    ''' <summary>
    ''' Second link of the chain, reached from Timer2_Tick: lists the jazz folder into ListBox3,
    ''' then calls ftp4; on failure, Timer3 takes over.
    ''' </summary>
    Sub ftp3()
        Try
            ListBox3.Items.Clear()
            Dim ftpWebRequest As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/jazz/")
            ftpWebRequest.Credentials = New NetworkCredential("storeuser", passftp)
            ftpWebRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpWebRequest.GetResponse().GetResponseStream())
            Dim line As String = reader.ReadLine()
            While Not line Is Nothing
                ListBox3.Items.Add(line)
                line = reader.ReadLine()
            End While
            End Using
            If ListBox3.Items.Count = 0 Then
                Label3.Show()
            Else : Label3.Hide()
            End If
            ftp4()
        Catch ex As Exception
            Timer3.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Retry for the jazz listing: the same steps as ftp3, with the timer stopped first, and on
    ''' success the chain continues with ftp4.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        Try
            ListBox3.Items.Clear()
            Dim ftpWebRequest As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/jazz/")
            ftpWebRequest.Credentials = New NetworkCredential("storeuser", passftp)
            ftpWebRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpWebRequest.GetResponse().GetResponseStream())
            Dim line As String = reader.ReadLine()
            While Not line Is Nothing
                ListBox3.Items.Add(line)
                line = reader.ReadLine()
            End While
            End Using
            If ListBox3.Items.Count = 0 Then
                Label3.Show()
            Else : Label3.Hide()
            End If
            ftp4()
        Catch ex As Exception
            Timer3.Start()
        End Try
    End Sub '3

    ''' <summary>
    ''' Lists the rap folder into ListBox4 and continues with ftp5; on failure, Timer4 takes over.
    ''' </summary>
    Sub ftp4()
        Try
            ListBox4.Items.Clear()
            Dim ftpWebRequest As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/rap/")
            ftpWebRequest.Credentials = New NetworkCredential("storeuser", passftp)
            ftpWebRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpWebRequest.GetResponse().GetResponseStream())
            Dim line As String = reader.ReadLine()
            While Not line Is Nothing
                ListBox4.Items.Add(line)
                line = reader.ReadLine()
            End While
            End Using
            If ListBox4.Items.Count = 0 Then
                Label4.Show()
            Else : Label4.Hide()
            End If
            ftp5()
        Catch ex As Exception
            Timer4.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Retry for the rap listing, which on success continues the chain with ftp5.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Timer4.Stop()
        Try
            ListBox4.Items.Clear()
            Dim ftpWebRequest As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/rap/")
            ftpWebRequest.Credentials = New NetworkCredential("storeuser", passftp)
            ftpWebRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpWebRequest.GetResponse().GetResponseStream())
            Dim line As String = reader.ReadLine()
            While Not line Is Nothing
                ListBox4.Items.Add(line)
                line = reader.ReadLine()
            End While
            End Using
            If ListBox4.Items.Count = 0 Then
                Label4.Show()
            Else : Label4.Hide()
            End If
            ftp5()
        Catch ex As Exception
            Timer4.Start()
        End Try
    End Sub '4

    ''' <summary>
    ''' Lists the youtube folder into ListBox5 and continues with ftp6; on failure, Timer5 takes
    ''' over.
    ''' </summary>
    Sub ftp5()
        Try
            ListBox5.Items.Clear()
            Dim ftpWebRequest As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/youtube/")
            ftpWebRequest.Credentials = New NetworkCredential("storeuser", passftp)
            ftpWebRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpWebRequest.GetResponse().GetResponseStream())
            Dim line As String = reader.ReadLine()
            While Not line Is Nothing
                ListBox5.Items.Add(line)
                line = reader.ReadLine()
            End While
            End Using
            If ListBox5.Items.Count = 0 Then
                Label5.Show()
            Else : Label5.Hide()
            End If
            ftp6()
        Catch ex As Exception
            Timer5.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Retry for the youtube listing, which on success continues the chain with ftp6.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Timer5.Stop()
        Try
            ListBox5.Items.Clear()
            Dim ftpWebRequest As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/youtube/")
            ftpWebRequest.Credentials = New NetworkCredential("storeuser", passftp)
            ftpWebRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpWebRequest.GetResponse().GetResponseStream())
            Dim line As String = reader.ReadLine()
            While Not line Is Nothing
                ListBox5.Items.Add(line)
                line = reader.ReadLine()
            End While
            End Using
            If ListBox5.Items.Count = 0 Then
                Label5.Show()
            Else : Label5.Hide()
            End If
            ftp6()
        Catch ex As Exception
            Timer5.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form192 only when the first line of the file at comtpeco2 is not zero; otherwise the
    ''' message asks the user to log in to an account.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim mesLignes() As String = File.ReadAllLines(comtpeco2)
        ' The string line is compared with the number 0 through late-bound conversion, so "0"
        ' matches; the file must hold at least one line for index 0 to exist.
        If mesLignes(0) = 0 Then
            MsgBox("vous devez être connecter a un compte lecteur média", MsgBoxStyle.Exclamation)
        Else : Form192.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Downloads the playlist selected in ListBox1 from the "autre" folder. The other download
    ''' handlers follow the same steps for their own list box and folder.
    ''' </summary>
    Private Sub TéléchargeLaPlaylistSelectionnezToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TéléchargeLaPlaylistSelectionnezToolStripMenuItem.Click
        listselected = ListBox1.SelectedItem
        ' SelectedItem is Nothing when no item is selected, and VB's string comparison treats
        ' Nothing as equal to "", so this check covers both no selection and an empty item.
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)
            listselected = ""
        Else : If Not IsPlaylistFolderName(listselected) Then
                MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                listselected = ""
            ElseIf Directory.Exists(dosplaylist & listselected) Then
                MsgBox("la playlist: " & listselected & " exsite déjà", MsgBoxStyle.Critical)
                listselected = ""
            Else
                dl = 1
                ' Every list and Button1 stay disabled while the transfer runs, so a second
                ' download cannot replace téléchargerfr mid-transfer.
                Button1.Enabled = False
                ListBox1.Enabled = False
                ListBox2.Enabled = False
                ListBox3.Enabled = False
                ListBox4.Enabled = False
                ListBox5.Enabled = False
                ListBox6.Enabled = False
                ProgressBar1.Value = 0
                ' The folder is created before the transfer starts, and the catch below removes it
                ' if the start fails. The zip is saved next to this folder, not inside it.
                Directory.CreateDirectory(dosplaylist & listselected)
                listselected = ListBox1.SelectedItem
                Try
                    téléchargerfr = New WebClient()
                    ' Example: a playlist named MaListe gives ipsite &
                    ' "/playlist/autre/MaListe/MaListe.zip" and saves to dosplaylist &
                    ' "\MaListe.zip". Downloads use ipsite over the web client, while listings use
                    ' ipserver over FTP.
                    téléchargerfr.DownloadFileTaskAsync(New Uri(ipsite & "/playlist/autre/" & listselected & "/" & listselected & ".zip"), dosplaylist & "\" & listselected & ".zip")
                    ProgressBar1.Show()
                Catch ex As Exception
                    MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                    Directory.Delete(dosplaylist & listselected)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets payliststorelit to 0 for ListBox1 and opens informationplaylist modally. The matching
    ''' handlers for ListBox2 to ListBox6 use 1 to 5.
    ''' </summary>
    Private Sub InformationSurLaPlaylistSelectionnezToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformationSurLaPlaylistSelectionnezToolStripMenuItem.Click
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)
        Else : payliststorelit = 0
            informationplaylist.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Download handler for ListBox2, the classique folder; same validation, locking and URL shape
    ''' as the ListBox1 handler.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        listselected = ListBox2.SelectedItem
        If ListBox2.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)
            listselected = ""
        Else : If Not IsPlaylistFolderName(listselected) Then
                MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                listselected = ""
            ElseIf Directory.Exists(dosplaylist & listselected) Then
                MsgBox("la playlist: " & listselected & " exsite déjà", MsgBoxStyle.Critical)
                listselected = ""
            Else
                dl = 1
                Button1.Enabled = False
                ListBox1.Enabled = False
                ListBox2.Enabled = False
                ListBox3.Enabled = False
                ListBox4.Enabled = False
                ListBox5.Enabled = False
                ListBox6.Enabled = False
                ProgressBar1.Value = 0
                Directory.CreateDirectory(dosplaylist & listselected)
                Try
                    téléchargerfr = New WebClient()
                    téléchargerfr.DownloadFileTaskAsync(New Uri(ipsite & "/playlist/classique/" & listselected & "/" & listselected & ".zip"), dosplaylist & "\" & listselected & ".zip")
                    ProgressBar1.Show()

                Catch ex As Exception
                    MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                    Directory.Delete(dosplaylist & listselected)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Information handler for ListBox2; sets payliststorelit to 1 before opening the dialog.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        If ListBox2.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)
        Else : payliststorelit = 1
            informationplaylist.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Download handler for ListBox3, the jazz folder. Unlike the others, an empty selection here
    ''' leaves listselected as read.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        listselected = ListBox3.SelectedItem
        If ListBox3.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)
        Else : If Not IsPlaylistFolderName(listselected) Then
                MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                listselected = ""
            ElseIf Directory.Exists(dosplaylist & listselected) Then
                MsgBox("la playlist: " & listselected & " exsite déjà", MsgBoxStyle.Critical)
                listselected = ""
            Else
                dl = 1
                Button1.Enabled = False
                ListBox1.Enabled = False
                ListBox2.Enabled = False
                ListBox3.Enabled = False
                ListBox4.Enabled = False
                ListBox5.Enabled = False
                ListBox6.Enabled = False
                ProgressBar1.Value = 0
                Directory.CreateDirectory(dosplaylist & listselected)
                Try
                    téléchargerfr = New WebClient()
                    téléchargerfr.DownloadFileTaskAsync(New Uri(ipsite & "/playlist/jazz/" & listselected & "/" & listselected & ".zip"), dosplaylist & "\" & listselected & ".zip")
                    ProgressBar1.Show()
                Catch ex As Exception
                    MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                    Directory.Delete(dosplaylist & listselected)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Information handler for ListBox3; sets payliststorelit to 2.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        If ListBox3.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)

        Else : payliststorelit = 2
            informationplaylist.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Download handler for ListBox4, the rap folder. An empty selection here also leaves
    ''' listselected unchanged.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        listselected = ListBox4.SelectedItem
        If ListBox4.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)
        Else : If Not IsPlaylistFolderName(listselected) Then
                MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                listselected = ""
            ElseIf Directory.Exists(dosplaylist & listselected) Then
                MsgBox("la playlist: " & listselected & " exsite déjà", MsgBoxStyle.Critical)
                listselected = ""
            Else
                dl = 1
                Button1.Enabled = False
                ListBox1.Enabled = False
                ListBox2.Enabled = False
                ListBox3.Enabled = False
                ListBox4.Enabled = False
                ListBox5.Enabled = False
                ListBox6.Enabled = False
                ProgressBar1.Value = 0
                Directory.CreateDirectory(dosplaylist & listselected)
                Try
                    téléchargerfr = New WebClient()
                    téléchargerfr.DownloadFileTaskAsync(New Uri(ipsite & "/playlist/rap/" & listselected & "/" & listselected & ".zip"), dosplaylist & "\" & listselected & ".zip")
                    ProgressBar1.Show()
                Catch ex As Exception
                    MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                    Directory.Delete(dosplaylist & listselected)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Information handler for ListBox4; sets payliststorelit to 3.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        If ListBox4.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)
        Else : payliststorelit = 3
            informationplaylist.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Download handler for ListBox5, the youtube folder.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        listselected = ListBox5.SelectedItem
        If ListBox5.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)
        Else : If Not IsPlaylistFolderName(listselected) Then
                MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                listselected = ""
            ElseIf Directory.Exists(dosplaylist & listselected) Then
                MsgBox("la playlist: " & listselected & " exsite déjà", MsgBoxStyle.Critical)
                listselected = ""
            Else : dl = 1
                Button1.Enabled = False
                ListBox1.Enabled = False
                ListBox2.Enabled = False
                ListBox3.Enabled = False
                ListBox4.Enabled = False
                ListBox5.Enabled = False
                ListBox6.Enabled = False
                ProgressBar1.Value = 0
                Directory.CreateDirectory(dosplaylist & listselected)
                Try
                    téléchargerfr = New WebClient()
                    téléchargerfr.DownloadFileTaskAsync(New Uri(ipsite & "/playlist/youtube/" & listselected & "/" & listselected & ".zip"), dosplaylist & "\" & listselected & ".zip")
                    ProgressBar1.Show()
                Catch ex As Exception
                    MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                    Directory.Delete(dosplaylist & listselected)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Information handler for ListBox5; sets payliststorelit to 4.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        If ListBox5.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)
        Else : payliststorelit = 4
            informationplaylist.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Last link of the chain: lists "libre de droit" into ListBox6 and calls nothing further; on
    ''' failure, Timer6 takes over.
    ''' </summary>
    Sub ftp6()
        Try
            ListBox6.Items.Clear()
            ' The folder name contains spaces and goes into the address unchanged, as it does in
            ' the download URL built by ToolStripMenuItem9_Click.
            Dim ftpWebRequest As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/libre de droit/")
            ftpWebRequest.Credentials = New NetworkCredential("storeuser", passftp)
            ftpWebRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpWebRequest.GetResponse().GetResponseStream())
            Dim line As String = reader.ReadLine()
            While Not line Is Nothing
                ListBox6.Items.Add(line)
                line = reader.ReadLine()
            End While
            End Using
            If ListBox6.Items.Count = 0 Then
                Label6.Show()
            Else : Label6.Hide()
            End If
        Catch ex As Exception
            Timer6.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Retry for the "libre de droit" listing; once it succeeds, all five lists are filled and no
    ''' timer is left running.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        Timer6.Stop()
        Try
            ListBox6.Items.Clear()
            Dim ftpWebRequest As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/libre de droit/")
            ftpWebRequest.Credentials = New NetworkCredential("storeuser", passftp)
            ftpWebRequest.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As StreamReader = New StreamReader(ftpWebRequest.GetResponse().GetResponseStream())
            Dim line As String = reader.ReadLine()
            While Not line Is Nothing
                ListBox6.Items.Add(line)
                line = reader.ReadLine()
            End While
            End Using
            If ListBox6.Items.Count = 0 Then
                Label6.Show()
            Else : Label6.Hide()
            End If
        Catch ex As Exception
            Timer6.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Download handler for ListBox6, the "libre de droit" folder.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        listselected = ListBox6.SelectedItem
        If ListBox6.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)
        Else : If Not IsPlaylistFolderName(listselected) Then
                MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                listselected = ""
            ElseIf Directory.Exists(dosplaylist & listselected) Then
                MsgBox("la playlist: " & listselected & " exsite déjà", MsgBoxStyle.Critical)
                listselected = ""
            Else : dl = 1
                Button1.Enabled = False
                ListBox1.Enabled = False
                ListBox2.Enabled = False
                ListBox3.Enabled = False
                ListBox4.Enabled = False
                ListBox5.Enabled = False
                ListBox6.Enabled = False
                ProgressBar1.Value = 0
                Directory.CreateDirectory(dosplaylist & listselected)
                Try
                    téléchargerfr = New WebClient()
                    téléchargerfr.DownloadFileTaskAsync(New Uri(ipsite & "/playlist/libre de droit/" & listselected & "/" & listselected & ".zip"), dosplaylist & "\" & listselected & ".zip")
                    ProgressBar1.Show()
                Catch ex As Exception
                    MsgBox("une erro est survenu", MsgBoxStyle.Critical)
                    Directory.Delete(dosplaylist & listselected)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Information handler for ListBox6; sets payliststorelit to 5.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        If ListBox6.SelectedItem = "" Then
            MsgBox("merci de selectionnez une playlist", MsgBoxStyle.Exclamation)
        Else : payliststorelit = 5
            informationplaylist.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Raised by whichever WebClient téléchargerfr currently holds, because the field is
    ''' WithEvents.
    ''' </summary>
    Private Sub téléchargerfr_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles téléchargerfr.DownloadProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
        ' Example: at 42 percent for MaListe, the title reads "playliste store - téléchargement de
        ' MaListe: 42%".
        Me.Text = "playliste store - téléchargement de " & listselected & ": " & e.ProgressPercentage & "%"
    End Sub

    ''' <summary>
    ''' Returns False for Nothing, "", ".", "..", or any name containing a character
    ''' Path.GetInvalidFileNameChars lists; for example "jazz 1" passes and "a\b" fails.
    ''' </summary>
    Private Function IsPlaylistFolderName(name As String) As Boolean
        Return Not String.IsNullOrEmpty(name) AndAlso name <> "." AndAlso name <> ".." AndAlso name.IndexOfAny(Path.GetInvalidFileNameChars()) < 0
    End Function

End Class
