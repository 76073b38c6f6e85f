' Lists the computers registered under the account on the FTP server, lets the user read one
' computer's info.txt over HTTP, and flags another computer for logout by uploading a co.txt into
' its server folder. On load, the FTP folder listing is turned into names by creating matching
' empty directories under cozip, reading them back into ListBox1 and deleting them; Timer1 repeats
' that load once if it fails. Logout runs from the menu click to up, then to et2 on success or to
' Timer2 for a single retry. The account name is the first line of the compteco file, read once
' when the form is built (nemid) and again in each load.
Imports System.ComponentModel
Imports System.Net

Public Class pcinfo
    Dim lines1() As String = IO.File.ReadAllLines(compteco)
    Dim nemid = lines1(0)

    Private Sub pcinfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim locales() As String = IO.File.ReadAllLines(théme)
        ' The first line of the théme file is compared with 2 through VB's implicit conversion,
        ' and any other value keeps the designer colours; a non-numeric line throws here, outside
        ' the Try blocks.
        If locales(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.ForeColor = Color.White
            DéconecterLePcToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            InformationDuPcToolStripMenuItem.BackColor = Color.FromArgb(64, 64, 64)
            DéconecterLePcToolStripMenuItem.ForeColor = Color.White
            InformationDuPcToolStripMenuItem.ForeColor = Color.White
        Else
        End If
        Dim lines() As String = IO.File.ReadAllLines(compteco)
        Dim name = lines(0)
        ' Declared outside the Try so the Catch can close whichever of the two was opened before a
        ' failure.
        Dim reader As System.IO.StreamReader = Nothing
        Dim reponse As WebResponse = Nothing

        Try
            ListBox1.Items.Clear()
            'connexion a ftp
            Dim requete As FtpWebRequest = WebRequest.Create(ipserver & "/" & "Utilisateur" & "/" & name & "/pc/")
            requete.Credentials = New NetworkCredential("compteftp", passftp)
            requete.Method = WebRequestMethods.Ftp.ListDirectory
            reponse = requete.GetResponse
            reader = New System.IO.StreamReader(reponse.GetResponseStream())
            ' Each listing line is one entry name, and only names that resolve inside cozip get a
            ' local directory, so an entry such as ..\x is skipped.
            Dim FileName As String = reader.ReadLine
            Do While FileName IsNot Nothing
                If EstDansCozip(FileName) Then
                    System.IO.Directory.CreateDirectory(cozip & FileName)
                End If
                FileName = reader.ReadLine
            Loop
            reader.Close()

            ' The loop ends with FileName set to Nothing, so cozip & FileName is just cozip and
            ' this enumerates every directory directly under it, including any that existed before
            ' the listing.
            For Each dir As String In System.IO.Directory.GetDirectories(cozip & FileName)
                Dim di_A As New System.IO.DirectoryInfo(dir)
                ListBox1.Items.Add(di_A.Name)
                ' Repeating the removal on each pass keeps an entry named index.php out of the
                ' list; Remove does nothing when that entry is absent.
                ListBox1.Items.Remove("index.php")
            Next
            For Each dir As String In System.IO.Directory.GetDirectories(cozip & FileName)
                Dim di As New System.IO.DirectoryInfo(dir)
                ' Without the recursive flag, Directory.Delete only removes empty directories; a
                ' non-empty one throws, and the Catch then starts the retry, which clears the list
                ' first.
                System.IO.Directory.Delete(cozip & di.Name)

            Next
        Catch ex As Exception
            If reader IsNot Nothing Then reader.Close()
            If reponse IsNot Nothing Then reponse.Close()
            ' On any failure, Timer1 repeats this whole load once after 1 ms and tells the user
            ' if that fails too.
            Timer1.Start()
        End Try


        Try
            ' Moves this computer's entry to the end with the suffix " (cet ordinateur)", which
            ' the menu handlers match on. With a single entry, selecting index 1 throws and the
            ' Catch falls back to index 0; an empty list leaves no selection.
            ListBox1.SelectedIndex = 0
            If ListBox1.SelectedItem = My.Computer.Name Then
                ListBox1.Items.Remove(My.Computer.Name)
                ListBox1.Items.Add(My.Computer.Name & " (cet ordinateur)")

            Else
                ListBox1.SelectedIndex = 1
                ListBox1.Items.Remove(My.Computer.Name)
                ListBox1.Items.Add(My.Computer.Name & " (cet ordinateur)")
            End If
        Catch i As Exception
            If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
        End Try
    End Sub

    Private Sub pcinfo_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ListBox1.Items.Clear()
    End Sub

    ''' <summary>
    ''' Checks whether a listing name would climb out of cozip. Example: if cozip is C:\d\, racine
    ''' is C:\d\ (the parent of C:\d\a, with one trailing separator). The name x gives C:\d\x and
    ''' passes, while ..\x gives C:\x and fails. The comparison ignores case.
    ''' </summary>
    Private Function EstDansCozip(nom As String) As Boolean
        Dim racine As String = IO.Path.GetDirectoryName(IO.Path.GetFullPath(cozip & "a")).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        Dim cible As String = IO.Path.GetFullPath(cozip & nom)
        Return cible.StartsWith(racine, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub DéconecterLePcToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DéconecterLePcToolStripMenuItem.Click
        ' Nothing or a single space both count as no selection.
        If ListBox1.SelectedItem Is Nothing OrElse ListBox1.SelectedItem = " " Then
            MsgBox("merci de selectioner un pc", MsgBoxStyle.Information)
        ElseIf ListBox1.SelectedItem = My.Computer.Name & " (cet ordinateur)" Then
            MsgBox("imposible de deconnecter le pc actuel", MsgBoxStyle.Exclamation)
        Else
            ' Stays disabled until the upload succeeds (et2) or its one retry in Timer2 fails.
            Me.Enabled = False
            ' The flag file holds "0" and is uploaded into the chosen computer's folder on the
            ' server. It is written outside cozip, where a co.txt logs this computer out (deco45).
            Dim createtxt As New System.IO.StreamWriter(IO.Path.GetTempPath() & "co.txt")
            createtxt.WriteLine("0")
            createtxt.Close()
            Call up()
        End If
    End Sub
    ''' <summary>
    ''' Final step of a successful upload: re-enables the form, tells the user the selected
    ''' computer's account goes at the next opening of the media player, then closes the form.
    ''' </summary>
    Sub et2()
        Me.Enabled = True
        MsgBox("le compte se le pc: " & ListBox1.SelectedItem & " sera supprimer lors de la prochine ouverture du lecteur média", MsgBoxStyle.Information)
        Me.Close()
    End Sub

    Private Sub InformationDuPcToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformationDuPcToolStripMenuItem.Click
        Try
        ' The suffixed entry is not a server folder name, so the path for this computer is built
        ' from My.Computer.Name instead. The file comes from ipsite over HTTP, not from the FTP
        ' server, and any download error is shown in a message box.
        If ListBox1.SelectedItem = My.Computer.Name & " (cet ordinateur)" Then
            Dim client As New WebClient
            Dim allcontent As String = client.DownloadString(ipsite & "/" & "utilisateur/" & nemid & "/pc/" & My.Computer.Name & "/info.txt")
            MsgBox(allcontent, MsgBoxStyle.Information, "information de: " & ListBox1.SelectedItem)
        Else
            Dim client As New WebClient
            Dim allcontent As String = client.DownloadString(ipsite & "/" & "utilisateur/" & nemid & "/pc/" & ListBox1.SelectedItem & "/info.txt")
            MsgBox(allcontent, MsgBoxStyle.Information, "information de: " & ListBox1.SelectedItem)
        End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Sub up()
        Try

            ' The target folder is built from nemid and the raw list text of the selection, which
            ' the click handler has already checked is neither empty nor this computer.
            My.Computer.Network.UploadFile(IO.Path.GetTempPath() & "co.txt", ipserver & "/" & "utilisateur/" & nemid & "/" & "pc/" & ListBox1.SelectedItem & "/" & "co.txt")
            Call et2()
        Catch ex As Exception
            ' Retries once after 1 ms; Timer2 tells the user if that fails too.
            Timer2.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Stopping the timer first limits this to one retry. It repeats the load but builds the FTP
    ''' path from nemid, read at construction, instead of re-reading compteco. A failure here is
    ''' reported to the user rather than starting another retry.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Dim reader As System.IO.StreamReader = Nothing
        Dim reponse As WebResponse = Nothing
        Try
            ListBox1.Items.Clear()
            'connexion a ftp
            Dim requete As FtpWebRequest = WebRequest.Create(ipserver & "/" & "Utilisateur" & "/" & nemid & "/pc/")
            requete.Credentials = New NetworkCredential("compteftp", passftp)
            requete.Method = WebRequestMethods.Ftp.ListDirectory
            reponse = requete.GetResponse
            reader = New System.IO.StreamReader(reponse.GetResponseStream())
            Dim FileName As String = reader.ReadLine
            Do While FileName IsNot Nothing
                If EstDansCozip(FileName) Then
                    System.IO.Directory.CreateDirectory(cozip & FileName)
                End If
                FileName = reader.ReadLine
            Loop
            reader.Close()

            For Each dir As String In System.IO.Directory.GetDirectories(cozip & FileName)
                Dim di_A As New System.IO.DirectoryInfo(dir)
                ListBox1.Items.Add(di_A.Name)
                ListBox1.Items.Remove("index.php")
            Next
            For Each dir As String In System.IO.Directory.GetDirectories(cozip & FileName)
                Dim di As New System.IO.DirectoryInfo(dir)
                System.IO.Directory.Delete(cozip & di.Name)

            Next
        Catch ex As Exception
            If reader IsNot Nothing Then reader.Close()
            If reponse IsNot Nothing Then reponse.Close()
            MsgBox("le chargement des pc a échoué: " & ex.Message, MsgBoxStyle.Critical)
        End Try


        Try
            ListBox1.SelectedIndex = 0
            If ListBox1.SelectedItem = My.Computer.Name Then
                ListBox1.Items.Remove(My.Computer.Name)
                ListBox1.Items.Add(My.Computer.Name & " (cet ordinateur)")

            Else
                ListBox1.SelectedIndex = 1
                ListBox1.Items.Remove(My.Computer.Name)
                ListBox1.Items.Add(My.Computer.Name & " (cet ordinateur)")
            End If
        Catch i As Exception
            If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
        End Try
    End Sub

    ''' <summary>
    ''' Same upload as up; stopping the timer first limits this to a single extra attempt.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Try

            My.Computer.Network.UploadFile(IO.Path.GetTempPath() & "co.txt", ipserver & "/" & "utilisateur/" & nemid & "/" & "pc/" & ListBox1.SelectedItem & "/" & "co.txt")
            Call et2()
        Catch ex As Exception
            ' After the second failure the form is re-enabled so the user can choose again, and
            ' the temporary co.txt stays in the temp folder.
            Me.Enabled = True
            MsgBox("la déconnexion du pc: " & ListBox1.SelectedItem & " a échoué: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
