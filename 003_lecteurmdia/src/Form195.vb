Imports System.Net
Imports System.IO

Public Class Form195
    ''' <summary>
    ''' Load applies the theme, fills ComboBox1 with the user folders listed under Utilisateur on
    ''' the FTP server, and hands off to Timer1 when any part of that fails.
    ''' </summary>
    Private Sub Form195_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The theme file must hold at least one line. This read sits outside the Try, so a missing
        ' or empty file stops the whole Load rather than falling back to a retry.
        Dim lines() As String = File.ReadAllLines(théme)
        ' The string line is compared to the number 2 through VB's implicit conversion. A first
        ' line of "2" selects the dark palette; any other numeric value keeps the designer colors.
        If lines(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.ForeColor = Color.White
            Button1.ForeColor = Color.White
        End If

        ComboBox1.Items.Clear()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/" & "Utilisateur" & "/")
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ' ListDirectory answers with one bare name per line, which is why each ReadLine below
            ' is treated as one entry.
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory

            Using reader As New StreamReader(ftpRequest.GetResponse().GetResponseStream())
                Dim dossier As String
                dossier = reader.ReadLine()

                While dossier IsNot Nothing
                    ' Each listed name also becomes a local folder under cozip. The whole form
                    ' uses cozip as a throwaway set of names: it is filled from a listing, probed
                    ' with Directory.Exists, then wiped.
                    créerdossier(dossier)
                    ComboBox1.Items.Add(dossier)
                    ' These two server files come back in the same listing as the user folders.
                    ' Removing them on every pass does no harm when they are absent, because
                    ' Remove of a missing item does nothing.
                    ComboBox1.Items.Remove("utilisateur.txt")
                    ComboBox1.Items.Remove("index.php")
                    dossier = reader.ReadLine()
                End While
                reader.Close()
            End Using

            ' Wipes the folders just made so that the next listing starts from an empty cozip.
            ' Directory.Delete here is not recursive, so a subfolder with content throws and sends
            ' control to the Catch.
            For Each Subdir As String In Directory.GetDirectories(cozip)
                ' FileInfo is used only for its Name, the last path segment, which is joined back
                ' to cozip. That join assumes cozip ends with a separator.
                Dim Madirectory As New System.IO.FileInfo(Subdir)
                IO.Directory.Delete(cozip & Madirectory.Name)
            Next
            ' The signed-in user's own name is taken off the list so that a request can't be sent
            ' to oneself.
            ComboBox1.Items.Remove(My.Forms.tchat.utilisateurnom)
            ' Selecting the first entry raises SelectedValueChanged, which sets Button1's caption.
            ' With an empty list this assignment throws and the Catch below takes over.
            ComboBox1.SelectedIndex = 0

            If ComboBox1.Items.Count = 0 Then
                Timer1.Start()
                Exit Sub
            Else
            End If
        Catch ex As Exception
            ' Any failure, whether from the network, the listing or the local cleanup, schedules
            ' Timer1, which repeats this same fill.
            Timer1.Start()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Retry of Load's FTP part, without the theme. The timer is stopped first so that only one
    ''' retry is pending; a new failure restarts it, so the fill keeps being attempted until it
    ''' succeeds.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        ' Clearing matters here because a failed earlier attempt may already have added some
        ' names.
        ComboBox1.Items.Clear()

        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/" & "Utilisateur" & "/")
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory

            Using reader As New StreamReader(ftpRequest.GetResponse().GetResponseStream())
                Dim dossier As String
                dossier = reader.ReadLine()

                While dossier IsNot Nothing
                    créerdossier(dossier)
                    ComboBox1.Items.Add(dossier)
                    ComboBox1.Items.Remove("utilisateur.txt")
                    ComboBox1.Items.Remove("index.php")
                    dossier = reader.ReadLine()
                End While
                reader.Close()
            End Using

            For Each Subdir As String In Directory.GetDirectories(cozip)
                Dim Madirectory As New System.IO.FileInfo(Subdir)
                IO.Directory.Delete(cozip & Madirectory.Name)
            Next
            ComboBox1.Items.Remove(My.Forms.tchat.utilisateurnom)
            ComboBox1.SelectedIndex = 0

            If ComboBox1.Items.Count = 0 Then
                Timer1.Start()
                Exit Sub
            Else
            End If
        Catch ex As Exception
            Timer1.Start()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selection into the button caption; for example, selecting "paul" shows "ajjouter:
    ''' paul".
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        Button1.Text = "ajjouter: " & ComboBox1.SelectedItem
    End Sub

    ''' <summary>
    ''' Starts the request chain for the selected user. It lists that user's server folder and,
    ''' depending on whether an amis entry is present, either goes straight to the checks in vérifi
    ''' or first builds the folder tree through creados to creados4.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/utilisateur/" & ComboBox1.SelectedItem & "/")
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory

            Dim reader As System.IO.StreamReader
            reader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim dossier As String
            dossier = reader.ReadLine()

            While dossier IsNot Nothing
                créerdossier(dossier)
                dossier = reader.ReadLine()
            End While
            reader.Close()

            ' The remote listing was mirrored into cozip, so this test asks whether the target's
            ' folder holds an entry named amis. For example, a listing of "amis" and "photo"
            ' leaves cozip plus "amis" on disk and takes the first branch.
            If Directory.Exists(cozip + "amis") Then
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    ' Both branches wipe cozip before moving on, so the next check sees only its
                    ' own listing.
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                vérifi()
            Else
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                ' The tree is missing, so it is built first; vérifi runs only at the end of that
                ' chain.
                creados()
            End If
        Catch ex As Exception
            ' A failure re-runs this whole step from Timer2 instead of waiting for another click.
            Timer2.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Writes on the target's side: it makes a folder named after the signed-in user inside the
    ''' target's "demandes d'amis". On success it continues to addamis2; on failure Timer7 repeats
    ''' only this step.
    ''' </summary>
    Sub addamis()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ComboBox1.SelectedItem & "/amis/demandes d'amis/" & My.Forms.tchat.utilisateurnom)
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            ' MakeDirectory returns no content. The stream is opened and closed only so that the
            ' response is released; reaching this line without an exception is what confirms the
            ' folder was made.
            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            addamis2()
        Catch ex As Exception
            Timer7.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' First of four mkdir steps. Each step calls the next only after it succeeds and passes its
    ''' retry to its own timer: amis (Timer3), then mes amis (Timer4), demandes d'amis (Timer5),
    ''' then demandes d'amis en attentes (Timer6). The last three paths sit inside amis, so amis has
    ''' to come first.
    ''' </summary>
    Sub creados()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ComboBox1.SelectedItem & "/amis")
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            creados2()
        Catch ex As Exception
            Timer3.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reached only once amis exists. It makes mes amis, whose listing is what vérifi later probes.
    ''' </summary>
    Sub creados2()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ComboBox1.SelectedItem & "/amis/mes amis")
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            creados3()
        Catch ex As Exception
            Timer4.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Makes demandes d'amis, the folder that vérifi2 probes and addamis writes into.
    ''' </summary>
    Sub creados3()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ComboBox1.SelectedItem & "/amis/demandes d'amis")
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            creados4()
        Catch ex As Exception
            Timer5.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Retry of Button1_Click with the same branch on amis. A new failure restarts Timer2, so the
    ''' step repeats until it gets through.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()

        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/utilisateur/" & ComboBox1.SelectedItem & "/")
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory

            Dim reader As System.IO.StreamReader
            reader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim dossier As String
            dossier = reader.ReadLine()

            While dossier IsNot Nothing
                créerdossier(dossier)
                dossier = reader.ReadLine()
            End While
            reader.Close()

            If Directory.Exists(cozip + "amis") Then
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                vérifi()
            Else
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                creados()
            End If
        Catch ex As Exception
            Timer2.Start()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Retry of creados. It repeats the amis mkdir and, on success, resumes the chain at creados2.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ComboBox1.SelectedItem & "/amis")
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            creados2()
        Catch ex As Exception
            Timer3.Start()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Retry of creados2, resuming at creados3.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Timer4.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ComboBox1.SelectedItem & "/amis/mes amis")
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            creados3()
        Catch ex As Exception
            Timer4.Start()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Retry of creados3, resuming at creados4.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Timer5.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ComboBox1.SelectedItem & "/amis/demandes d'amis")
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            creados4()
        Catch ex As Exception
            Timer5.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Last folder of the tree; addamis2 later writes into this folder on the sender's side. Once
    ''' it exists, the chain joins the path taken when amis was already present by calling vérifi.
    ''' </summary>
    Sub creados4()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ComboBox1.SelectedItem & "/amis/demandes d'amis en attentes")
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            vérifi()
        Catch ex As Exception
            Timer6.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Retry of creados4, ending in vérifi just as the original does.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        Timer6.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ComboBox1.SelectedItem & "/amis/demandes d'amis en attentes")
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            vérifi()
        Catch ex As Exception
            Timer6.Start()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Retry of addamis, continuing to addamis2 on success.
    ''' </summary>
    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        Timer7.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & ComboBox1.SelectedItem & "/amis/demandes d'amis/" & My.Forms.tchat.utilisateurnom)
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            addamis2()
        Catch ex As Exception
            Timer7.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Sender side of the request: it records the target under the signed-in user's "demandes
    ''' d'amis en attentes", then confirms, clears the list, calls tchat's ftp routine and closes
    ''' the form. A failure here leaves the folder made by addamis in place, and Timer8 retries only
    ''' this step.
    ''' </summary>
    Sub addamis2()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & My.Forms.tchat.utilisateurnom & "/amis/demandes d'amis en attentes/" & ComboBox1.SelectedItem)
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            MsgBox("une demmande d'amis a bien êtê envoyer a: " & ComboBox1.SelectedItem, MsgBoxStyle.Information)
            ComboBox1.Items.Clear()
            My.Forms.tchat.ftp()
            Me.Close()
        Catch ex As Exception
            Timer8.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Retry of addamis2, with the same confirmation and close on success.
    ''' </summary>
    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        Timer8.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & My.Forms.tchat.utilisateurnom & "/amis/demandes d'amis en attentes/" & ComboBox1.SelectedItem)
            Dim ftpStream As System.IO.Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.MakeDirectory  'mkdir

            Dim response As FtpWebResponse = ftpRequest.GetResponse
            ftpStream = response.GetResponseStream
            ftpStream.Close()
            response.Close()
            MsgBox("une demmande d'amis a bien êtê envoyer a: " & ComboBox1.SelectedItem, MsgBoxStyle.Information)
            ComboBox1.Items.Clear()
            My.Forms.tchat.ftp()
            Me.Close()
        Catch ex As Exception
            Timer8.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' First check: it mirrors the target's "mes amis" listing into cozip and stops with a message
    ''' if the signed-in user appears in it; otherwise it moves on to vérifi2. For example, a
    ''' listing of "alice" and "bob" with "bob" signed in creates cozip plus "bob" and reports that
    ''' they are already friends.
    ''' </summary>
    Sub vérifi()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/" & "Utilisateur" & "/" & ComboBox1.SelectedItem & "/amis/mes amis/")
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory

            Dim reader As System.IO.StreamReader
            reader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim dossier As String
            dossier = reader.ReadLine()

            While dossier IsNot Nothing
                créerdossier(dossier)
                dossier = reader.ReadLine()
            End While
            reader.Close()

            ' This probe for the signed-in user's name works only because créerdossier has just
            ' made one folder for each listed name.
            If Directory.Exists(cozip + My.Forms.tchat.utilisateurnom) Then
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                ' The chain ends at this message; nothing is written on the server and no timer is
                ' started.
                MsgBox("vous être déjà amis avec: " & ComboBox1.SelectedItem, MsgBoxStyle.Information)
            Else
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                vérifi2()
            End If

        Catch ex As Exception
            Timer9.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Second check: the same probe against the target's "demandes d'amis", which finds a request
    ''' from the signed-in user that is still pending. If none is found, it goes on to vérifi3.
    ''' </summary>
    Sub vérifi2()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/" & "Utilisateur" & "/" & ComboBox1.SelectedItem & "/amis/demandes d'amis/")
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory

            Dim reader As System.IO.StreamReader
            reader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim dossier As String
            dossier = reader.ReadLine()

            While dossier IsNot Nothing
                créerdossier(dossier)
                dossier = reader.ReadLine()
            End While
            reader.Close()

            If Directory.Exists(cozip + My.Forms.tchat.utilisateurnom) Then
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                ' This also ends the chain without writing anything to the server.
                MsgBox("vous avez déjà envoyer un demmande d'amis a : " & ComboBox1.SelectedItem, MsgBoxStyle.Information)
            Else
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                vérifi3()
            End If

        Catch ex As Exception
            Timer10.Start()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Retry of vérifi. It makes the same decision and, when there is no match, continues to
    ''' vérifi2.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        Timer9.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/" & "Utilisateur" & "/" & ComboBox1.SelectedItem & "/amis/mes amis/")
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory

            Dim reader As System.IO.StreamReader
            reader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim dossier As String
            dossier = reader.ReadLine()

            While dossier IsNot Nothing
                créerdossier(dossier)
                dossier = reader.ReadLine()
            End While
            reader.Close()

            If Directory.Exists(cozip + My.Forms.tchat.utilisateurnom) Then
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                MsgBox("vous être déjà amis avec: " & ComboBox1.SelectedItem, MsgBoxStyle.Information)
            Else
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                vérifi2()
            End If

        Catch ex As Exception
            Timer9.Start()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Retry of vérifi2, continuing to vérifi3 when there is no match.
    ''' </summary>
    Private Sub Timer10_Tick(sender As Object, e As EventArgs) Handles Timer10.Tick
        Timer10.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/" & "Utilisateur" & "/" & ComboBox1.SelectedItem & "/amis/demandes d'amis/")
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory

            Dim reader As System.IO.StreamReader
            reader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim dossier As String
            dossier = reader.ReadLine()

            While dossier IsNot Nothing
                créerdossier(dossier)
                dossier = reader.ReadLine()
            End While
            reader.Close()

            If Directory.Exists(cozip + My.Forms.tchat.utilisateurnom) Then
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                MsgBox("vous avez déjà envoyer un demmande d'amis a : " & ComboBox1.SelectedItem, MsgBoxStyle.Information)
            Else
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                vérifi3()
            End If

        Catch ex As Exception
            Timer10.Start()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Third check, on the signed-in user's own "demandes d'amis". If the target has already sent a
    ''' request, the user is told so and nothing is written; otherwise addamis sends the new
    ''' request.
    ''' </summary>
    Sub vérifi3()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/" & "Utilisateur" & "/" & My.Forms.tchat.utilisateurnom & "/amis/demandes d'amis/")
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory

            Dim reader As System.IO.StreamReader
            reader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim dossier As String
            dossier = reader.ReadLine()

            While dossier IsNot Nothing
                créerdossier(dossier)
                dossier = reader.ReadLine()
            End While
            reader.Close()

            ' The name probed here is the target's, the reverse of vérifi and vérifi2, because
            ' this listing comes from the signed-in user's own folder.
            If Directory.Exists(cozip & ComboBox1.SelectedItem) Then
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                MsgBox(ComboBox1.SelectedItem & " vous a dêjâ envoyer une demmands d'amis", MsgBoxStyle.Information)
            Else
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                addamis()
            End If

        Catch ex As Exception
            Timer11.Start()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Retry of vérifi3, continuing to addamis when there is no match.
    ''' </summary>
    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        Timer11.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ipserver & "/" & "Utilisateur" & "/" & My.Forms.tchat.utilisateurnom & "/amis/demandes d'amis/")
            ftpRequest.Credentials = New NetworkCredential("ftpuser", passftp)
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory

            Dim reader As System.IO.StreamReader
            reader = New StreamReader(ftpRequest.GetResponse().GetResponseStream())
            Dim dossier As String
            dossier = reader.ReadLine()

            While dossier IsNot Nothing
                créerdossier(dossier)
                dossier = reader.ReadLine()
            End While
            reader.Close()

            If Directory.Exists(cozip & ComboBox1.SelectedItem) Then
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                MsgBox(ComboBox1.SelectedItem & " vous a dêjâ envoyer une demmands d'amis", MsgBoxStyle.Information)
            Else
                For Each Subdir As String In Directory.GetDirectories(cozip)
                    Dim Madirectory As New System.IO.DirectoryInfo(Subdir)
                    IO.Directory.Delete(cozip & Madirectory.Name)
                Next
                addamis()
            End If

        Catch ex As Exception
            Timer11.Start()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Turns one listed name into a local folder under cozip, but only when the resolved path stays
    ''' strictly inside cozip.
    ''' </summary>
    Private Sub créerdossier(nom As String)
        ' The root is resolved to a full path with exactly one trailing separator, so the prefix
        ' test can't match a sibling such as "C:\tmpX". An empty cozip falls back to the current
        ' directory.
        Dim racine As String = Path.GetFullPath(If(String.IsNullOrEmpty(cozip), ".", cozip)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim cible As String = Path.GetFullPath(cozip + nom)
        ' With cozip "C:\tmp\", "bob" gives "C:\tmp\bob" and passes. "..\x" resolves to "C:\x" and
        ' fails. An empty name resolves to "C:\tmp\" itself and is not longer than the root, so it
        ' is skipped. The comparison ignores case to match Windows paths.
        If cible.StartsWith(racine, StringComparison.OrdinalIgnoreCase) AndAlso cible.Length > racine.Length Then
            ' CreateDirectory leaves an existing folder as it is, so a name listed twice causes no
            ' error.
            Directory.CreateDirectory(cible)
        End If
    End Sub
End Class
