' Lets the user pick an mp3, stage it in a "temps" folder under musique, optionally attach a video
' and a karaoke video as either a link or a local file, and then publish everything to the FTP
' server. Button1 starts a fixed chain: up1, up2, vérifif1 to vérifif6, up3a, up3a1, then up3a2.
' Each step calls the next one at its end, so a failure or an early exit stops every later step.
' The steps share the nom field, the three combo boxes and the files in the temps folder. Closing
' clears all of them so the next opening starts empty.
Imports System.ComponentModel
Imports System.IO
Imports System.Net

Public Class Form30
    ''' <summary>
    ''' Holds the chosen file's name with ".mp3" removed, for example "Song.mp3" becomes "Song". It
    ''' names the remote song folder, is used in the duplicate check in up1, and appears in the
    ''' captions.
    ''' </summary>
    Dim nom As String = ""
    Private Sub Form30_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first line of the théme file selects the palette; when it reads 2, every control
        ' gets a dark grey background and white text.
        Dim tt() As String = IO.File.ReadAllLines(théme)
        If tt(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox2.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox3.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox2.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Label2.BackColor = Color.FromArgb(64, 64, 64)
            Label3.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)

            ComboBox1.ForeColor = Color.White
            ComboBox2.ForeColor = Color.White
            ComboBox3.ForeColor = Color.White
            TextBox1.ForeColor = Color.White
            TextBox2.ForeColor = Color.White
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Button1.ForeColor = Color.White

        End If

        ' Removes any staging folder left over from an earlier session. The loop deletes the files
        ' first because the non-recursive Directory.Delete needs an empty folder.
        If IO.Directory.Exists(musique & "\temps\") Then
            Dim fps() As String = IO.Directory.GetFiles(musique & "\temps\")
            For Each f As String In fps
                Dim fi As New FileInfo(f)
                IO.File.Delete(musique & "\temps\" & fi.Name)
            Next
            IO.Directory.Delete(musique & "\temps\")
        End If
        ' Whichever branch ran above, the temps folder exists after this step and starts out
        ' empty.
        If IO.Directory.Exists(musique & "\temps\") Then
        Else
            IO.Directory.CreateDirectory(musique & "\temps\")
        End If
        ' Cancelling the picker closes the form at once. That close runs Form30_Closing, which
        ' empties the staging folder again.
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            ' The song is copied into temps so that the upload loop in up3a2 sends it along with
            ' the marker files.
            IO.File.Copy(OpenFileDialog1.FileName, musique & "\temps\" & OpenFileDialog1.SafeFileName)
            nom = OpenFileDialog1.SafeFileName.Replace(".mp3", "")
            Me.Text = "Mis en ligne: " & nom
            ' Setting the combo boxes runs their SelectedValueChanged handlers whenever the value
            ' changes, and those handlers tidy the staged video files and the link boxes.
            ComboBox1.SelectedItem = "Non"
            ComboBox2.SelectedItem = "Non"
            ComboBox3.SelectedItem = "Autre"
            Button1.Text = "Envoyer: " & nom

        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' ComboBox1 sets the video source. "En ligne" gives an editable link box, and "Depuis mon
    ''' ordinateur" stages a local file as video.mp4. Any other choice removes the staged file and
    ''' hides the box.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        If ComboBox1.SelectedItem = "En ligne" Then
            ' The local copy is dropped so that a link and a file are never staged together; up3a2
            ' would upload any video.mp4 still present.
            If IO.File.Exists(musique & "\temps\video.mp4") Then
                IO.File.Delete(musique & "\temps\video.mp4")
            End If

            TextBox2.Clear()
            TextBox2.ReadOnly = False
            TextBox2.Show()
        ElseIf ComboBox1.SelectedItem = "Depuis mon ordinateur" Then
            If OpenFileDialog2.ShowDialog = DialogResult.OK Then
                TextBox2.Text = OpenFileDialog2.FileName
                ' The copy always gets the fixed name video.mp4, whatever the extension of the
                ' original file.
                IO.File.Copy(OpenFileDialog2.FileName, musique & "\temps\video.mp4")
                TextBox2.ReadOnly = True
                TextBox2.Show()
            Else
                If IO.File.Exists(musique & "\temps\video.mp4") Then
                    IO.File.Delete(musique & "\temps\video.mp4")
                End If
                ' When the picker is cancelled, the handler falls back to "En ligne". That
                ' assignment runs this handler again through its first branch, which leaves an
                ' empty, editable link box.
                ComboBox1.SelectedItem = "En ligne"
                TextBox2.Clear()
            End If
        Else
            If IO.File.Exists(musique & "\temps\video.mp4") Then
                IO.File.Delete(musique & "\temps\video.mp4")
            End If
            TextBox2.Clear()
            TextBox2.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the ComboBox1 handler for the karaoke video. It uses TextBox1, OpenFileDialog3 and
    ''' the staged name karaoke.mp4.
    ''' </summary>
    Private Sub ComboBox2_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedValueChanged
        If ComboBox2.SelectedItem = "En ligne" Then
            If IO.File.Exists(musique & "\temps\karaoke.mp4") Then
                IO.File.Delete(musique & "\temps\karaoke.mp4")
            End If
            TextBox1.Clear()
            TextBox1.ReadOnly = False
            TextBox1.Show()
        ElseIf ComboBox2.SelectedItem = "Depuis mon ordinateur" Then
            If OpenFileDialog3.ShowDialog = DialogResult.OK Then
                TextBox1.Text = OpenFileDialog3.FileName
                IO.File.Copy(OpenFileDialog3.FileName, musique & "\temps\karaoke.mp4")
                TextBox1.ReadOnly = True
                TextBox1.Show()
            Else
                If IO.File.Exists(musique & "\temps\karaoke.mp4") Then
                    IO.File.Delete(musique & "\temps\karaoke.mp4")
                End If
                ComboBox2.SelectedItem = "En ligne"
                TextBox1.Clear()
            End If
        Else
            If IO.File.Exists(musique & "\temps\karaoke.mp4") Then
                IO.File.Delete(musique & "\temps\karaoke.mp4")
            End If
            TextBox1.Clear()
            TextBox1.Hide()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MsgBox("une fois envoyer vous ne pouvez plus moddifier", vbInformation)
        Dim reponse As MsgBoxResult = MsgBox("voulez vous vraiment envoyer ?", MsgBoxStyle.YesNo)
        ' Only a Yes answer starts the upload chain; any other answer leaves all staged files
        ' untouched.
        If reponse = vbYes Then
            up1()
        Else
            MsgBox("action annuler", vbInformation)
        End If
    End Sub
    ''' <summary>
    ''' Checks for a duplicate by listing the category folder on the server. Each listed name is
    ''' made into a local subfolder of temps, and then the code checks whether a subfolder named nom
    ''' exists. For example, a listing of "A" and "B" with nom "B" finds temps\B, shows the
    ''' duplicate message and stops the chain.
    ''' </summary>
    Public Sub up1()

        Dim request As FtpWebRequest = WebRequest.Create(ipserver & "/Musique/" & ComboBox3.SelectedItem & "/")

        request.Credentials = New NetworkCredential("brirono", passftp)
        request.Method = WebRequestMethods.Ftp.ListDirectory
        Dim reader As IO.StreamReader = Nothing
        Try
            reader = New IO.StreamReader(request.GetResponse().GetResponseStream())
        Catch ex As WebException
            MsgBox(ex.Message, vbExclamation)
            ' When the listing fails, the chain stops here with the error message and nothing is
            ' sent.
            Exit Sub
        End Try
        Dim line As String = reader.ReadLine
        While Not line Is Nothing
            IO.Directory.CreateDirectory(musique & "\temps\" & line & "\")
            line = reader.ReadLine()
        End While
        reader.Close()
        If IO.Directory.Exists(musique & "\temps\" & nom & "\") Then
            ' Both branches delete the empty probe subfolders before going on. Otherwise up3a2
            ' would not find them among the files, but they would stay in temps.
            Dim fps() As String = IO.Directory.GetDirectories(musique & "\temps\")
            For Each f As String In fps
                Dim fi As New FileInfo(f)
                IO.Directory.Delete(musique & "\temps\" & fi.Name)
            Next
            MsgBox("La musique: " & nom & " exsite dêjâ dans le catégorie: " & ComboBox3.SelectedItem, vbExclamation)
        Else
            Dim fps() As String = IO.Directory.GetDirectories(musique & "\temps\")
            For Each f As String In fps
                Dim fi As New FileInfo(f)
                IO.Directory.Delete(musique & "\temps\" & fi.Name)
            Next
            up2()
        End If
    End Sub

    ''' <summary>
    ''' Writes the marker files. video.txt holds 0 for no video, 1 for a link (with site.txt) or 2
    ''' for a local file; cara.txt uses the same codes for the karaoke video, with site2.txt.
    ''' </summary>
    Public Sub up2()
        Me.Text = "Mis en ligne..."

        If ComboBox1.SelectedItem = "Non" Then
            Dim sw1 As New StreamWriter(musique & "\temps\video.txt")
            sw1.WriteLine(0)
            sw1.Close()
        End If

        ' Only one marker value is written per file, because each vérifif step tests a different
        ' selection of the same combo box.
        vérifif1()

    End Sub

    ''' <summary>
    ''' Any exception, including a song folder that already exists, ends the chain here with a
    ''' message, so up3a1 and the uploads never run.
    ''' </summary>
    Public Sub up3a()
        Try
            ' Only nom is escaped in the URL; the category from ComboBox3 is inserted as it
            ' stands.
            Dim req As FtpWebRequest = WebRequest.Create(ipserver & "/Musique/" & ComboBox3.SelectedItem & "/" & Uri.EscapeDataString(nom) & "/")
            Dim responseStream As Stream = Nothing
            req.Credentials = New NetworkCredential("brirono", passftp)
            req.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim response As FtpWebResponse = req.GetResponse()
            responseStream = response.GetResponseStream()
            responseStream.Close()
            response.Close()
            up3a1()
        Catch ex As Exception
            'si le dossier existe
            Me.Text = "Mis en ligne: " & nom
            MsgBox(ex.Message, vbExclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Records the song's remote address in url.txt and creates a folder named "nom - category"
    ''' under the current user's area. It then uploads url.txt there. The file stays in temps, so
    ''' up3a2 also uploads it into the song folder.
    ''' </summary>
    Public Sub up3a1()
        Dim sw2 As New StreamWriter(musique & "\temps\url.txt")
        sw2.WriteLine(ipserver & "/Musique/" & ComboBox3.SelectedItem & "/" & nom & "/")
        sw2.Close()
        Try
            Dim req As FtpWebRequest = WebRequest.Create(ipserver & "/utilisateur/" & Form25.nomutilisateur & "/musique/" & Uri.EscapeDataString(nom) & " - " & ComboBox3.SelectedItem & "/")
            Dim responseStream As Stream = Nothing
            req.Credentials = New NetworkCredential("brirono", passftp)
            req.Method = WebRequestMethods.Ftp.MakeDirectory
            Dim response As FtpWebResponse = req.GetResponse()
            responseStream = response.GetResponseStream()
            responseStream.Close()
            response.Close()

            My.Computer.Network.UploadFile(musique & "\temps\url.txt", ipserver & "/utilisateur/" & Form25.nomutilisateur & "/musique/" & Uri.EscapeDataString(nom) & " - " & ComboBox3.SelectedItem & "/url.txt")
            up3a2()

        Catch ex As Exception
            ' si le fichier existe
            Me.Text = "Mis en ligne: " & nom
            MsgBox(ex.Message, vbExclamation)
        End Try


    End Sub
    ''' <summary>
    ''' A karaoke choice of "Non" gives cara.txt the value 0.
    ''' </summary>
    Public Sub vérifif1()
        If ComboBox2.SelectedItem = "Non" Then
            Dim sw2 As New StreamWriter(musique & "\temps\cara.txt")
            sw2.WriteLine(0)
            sw2.Close()
        End If

        vérifif2()
    End Sub

    Public Sub vérifif2()
        ' Writing 1 here does not clash with the 0 from up2, because that 0 is written only for
        ' "Non". The link typed into TextBox2 goes to site.txt.
        If ComboBox1.SelectedItem = "En ligne" Then
            Dim sw As New StreamWriter(musique & "\temps\video.txt")
            sw.WriteLine(1)
            sw.Close()
            Dim sw2 As New StreamWriter(musique & "\temps\site.txt")
            sw2.WriteLine(TextBox2.Text)
            sw2.Close()
        End If

        vérifif3()
    End Sub
    Public Sub vérifif3()
        ' For a karaoke link, cara.txt gets 1 and the link from TextBox1 goes to site2.txt.
        If ComboBox2.SelectedItem = "En ligne" Then
            Dim sw As New StreamWriter(musique & "\temps\cara.txt")
            sw.WriteLine(1)
            sw.Close()
            Dim sw2 As New StreamWriter(musique & "\temps\site2.txt")
            sw2.WriteLine(TextBox1.Text)
            sw2.Close()
        End If
        vérifif4()
    End Sub

    Public Sub vérifif4()
        ' For a local video, the marker is 2; the file itself was already staged as video.mp4 by
        ' the combo handler.
        If ComboBox1.SelectedItem = "Depuis mon ordinateur" Then
            Dim sw As New StreamWriter(musique & "\temps\video.txt")
            sw.WriteLine(2)
            sw.Close()
        End If

        vérifif5()
    End Sub

    Public Sub vérifif5()
        If ComboBox2.SelectedItem = "Depuis mon ordinateur" Then
            Dim sw As New StreamWriter(musique & "\temps\cara.txt")
            sw.WriteLine(2)
            sw.Close()
        End If

        vérifif6()
    End Sub
    Public Sub vérifif6()
        ' Copies the first line of the compteco file into publier.txt, which is uploaded with the
        ' song.
        Dim varrr() As String = IO.File.ReadAllLines(compteco)
        Dim sw As New StreamWriter(musique & "\temps\publier.txt")
        sw.WriteLine(varrr(0))
        sw.Close()

        up3a()
    End Sub

    ''' <summary>
    ''' Runs on every close, including after a successful upload and after a cancelled picker.
    ''' Resetting the combo boxes to "Non" also runs their handlers, which delete any staged videos
    ''' before the remaining files and the folder are removed.
    ''' </summary>
    Private Sub Form30_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Me.Text = "Mis en ligne"
        ComboBox1.SelectedItem = "Non"
        ComboBox2.SelectedItem = "Non"
        ComboBox3.SelectedItem = "Autre"
        OpenFileDialog1.FileName = ""
        OpenFileDialog2.FileName = ""
        OpenFileDialog3.FileName = ""
        nom = ""
        Dim fps() As String = IO.Directory.GetFiles(musique & "\temps\")
        For Each f As String In fps
            Dim fi As New FileInfo(f)
            IO.File.Delete(musique & "\temps\" & fi.Name)
        Next
        If IO.Directory.Exists(musique & "\temps\") Then
            IO.Directory.Delete(musique & "\temps\")
        End If
    End Sub


    ''' <summary>
    ''' Uploads every file still in temps into the remote song folder, escaping each file name. This
    ''' includes the mp3, the marker files, url.txt and any staged video.
    ''' </summary>
    Public Sub up3a2()
        Dim fp() As String = IO.Directory.GetFiles(musique & "\temps\")
        For Each f As String In fp
            Dim fi As New FileInfo(f)
            My.Computer.Network.UploadFile(musique & "\temps\" & fi.Name, ipserver & "/Musique/" & ComboBox3.SelectedItem & "/" & Uri.EscapeDataString(nom) & "/" & Uri.EscapeDataString(fi.Name))
        Next
        Me.Text = "Mis en ligne Terminer"
        MsgBox("La musique: " & nom & " a bien êtê mis en ligne", vbInformation)
        Form25.ftpa()
        ' Closing here runs Form30_Closing, which clears the staging folder once the upload has
        ' finished.
        Me.Close()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged

    End Sub
End Class
