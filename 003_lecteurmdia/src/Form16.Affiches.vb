' Shows one page of a film catalogue served over HTTP as a grid of image slots, each tied to the
' page number in pagesacctuel and the local temp folder dostempfilm. Slot N displays imageN.jpg
' from that folder and maps to the server folder filmN under Film/pages/page{n}/ at ipsite.
' Clicking a slot downloads that film's nom, time, auteur and date text, passes them and two base
' URLs to Filmform, then opens it modally. Closing the window asks the server how many films the
' current page holds and disposes that many images. It then empties the temp folder and both
' lists, and resets paging to page 1.
Imports System.ComponentModel
Imports System.IO
Partial Public Class Form16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set back to 1 when the window closes, together with pagesacctuel.
    ''' </summary>
    Dim pages As Integer
    ''' <summary>
    ''' Current page number, spliced into every server path as page{n} and displayed on Button3.
    ''' </summary>
    Dim pagesacctuel As Integer
    ''' <summary>
    ''' Local folder for downloads; paths are built by plain concatenation, so it must end with a
    ''' separator, e.g. a folder ending in a backslash plus nom.txt gives a file inside that folder.
    ''' </summary>
    Dim dostempfilm As String

    ''' <summary>
    ''' Eight slots per page: box N shows imageN.jpg and its click reads server folder filmN.
    ''' </summary>
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents Button3 As Button
    Friend WithEvents ListBox2 As ListBox

    ''' <summary>
    ''' Releases the page's images, wipes the temp folder and resets paging, so the next opening
    ''' starts clean from page 1.
    ''' </summary>
    Private Sub Form16_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Dim webc As New System.Net.WebClient
        ' film.txt holds the film count of the current page; the string is compared with integers
        ' through implicit conversion, so "3" selects the branch that disposes boxes 1 to 3.
        Dim lesrecommendation As String = webc.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film.txt")
        ' Only the first count boxes are disposed, because calling Dispose on a box whose Image is
        ' Nothing would throw; a value outside 1 to 8 disposes nothing.
        If lesrecommendation = 1 Then
            PictureBox1.Image.Dispose()
        ElseIf lesrecommendation = 2 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
        ElseIf lesrecommendation = 3 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
            PictureBox3.Image.Dispose()
        ElseIf lesrecommendation = 4 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
            PictureBox3.Image.Dispose()
            PictureBox4.Image.Dispose()
        ElseIf lesrecommendation = 5 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
            PictureBox3.Image.Dispose()
            PictureBox4.Image.Dispose()
            PictureBox5.Image.Dispose()
        ElseIf lesrecommendation = 6 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
            PictureBox3.Image.Dispose()
            PictureBox4.Image.Dispose()
            PictureBox5.Image.Dispose()
            PictureBox6.Image.Dispose()
        ElseIf lesrecommendation = 7 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
            PictureBox3.Image.Dispose()
            PictureBox4.Image.Dispose()
            PictureBox5.Image.Dispose()
            PictureBox6.Image.Dispose()
            PictureBox7.Image.Dispose()
        ElseIf lesrecommendation = 8 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
            PictureBox3.Image.Dispose()
            PictureBox4.Image.Dispose()
            PictureBox5.Image.Dispose()
            PictureBox6.Image.Dispose()
            PictureBox7.Image.Dispose()
            PictureBox8.Image.Dispose()
        End If
        ' Disposed thumbnails are cleared, or the boxes paint them when the window opens again.
        For Each box In {PictureBox1, PictureBox2, PictureBox3, PictureBox4, PictureBox5, PictureBox6, PictureBox7, PictureBox8}
            box.Image = Nothing
        Next
        ' Deleting the imageN.jpg files only works after the images above are disposed, since
        ' Image.FromFile keeps its source file locked until then.
        For Each fichier As String In Directory.GetFiles(dostempfilm)
            Dim info As FileInfo = New FileInfo(fichier)
            ' The path is rebuilt from dostempfilm and the bare file name rather than using
            ' fichier directly; both are the same only when dostempfilm ends with a separator.
            File.Delete(dostempfilm + info.Name)
        Next fichier
        ListBox2.Items.Clear()
        ' Load fills the local list again when the window opens next.
        ListBox1.Items.Clear()
        ' Both counters return to 1 and Button3 is relabelled so the label matches the page.
        pages = 1
        pagesacctuel = 1
        Button3.Text = pagesacctuel
    End Sub

    ''' <summary>
    ''' Fills Filmform with the first film of the current page, then shows it modally; every server
    ''' path is built from pagesacctuel at click time.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Each text field is downloaded to a fixed temp name, only its first line is kept, and the
        ' file is deleted at once so the next field or click can reuse the name; an empty file
        ' makes lines(0) throw.
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/nom.txt", dostempfilm + "nom.txt")
        Dim lines As String() = File.ReadAllLines(dostempfilm + "nom.txt")
        File.Delete(dostempfilm + "nom.txt")
        Filmform.nom = lines(0)
        ' The dialog's previous image is disposed only after the new one is assigned, so the
        ' dialog never holds a disposed image and the lock on the earlier file is released.
        Dim oldImage As Image = Filmform.PictureBox1.Image
        Filmform.PictureBox1.Image = Image.FromFile(dostempfilm + "image1.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Dim web1 As New System.Net.WebClient
        ' The time value is read straight into a string, with no temp file.
        Filmform.time = web1.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film1/time.txt")
        ' Finally removes auteur.txt even when the download or the read fails; the exception still
        ' propagates, so the dialog is not shown.
        Try
            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/auteur.txt", dostempfilm + "auteur.txt")
            Dim lines2 As String() = File.ReadAllLines(dostempfilm + "auteur.txt")
            Filmform.auteur = lines2(0)
        Finally
            File.Delete(dostempfilm + "auteur.txt")
        End Try
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/date.txt", dostempfilm + "date.txt")
        Dim lines1 As String() = File.ReadAllLines(dostempfilm + "date.txt")
        File.Delete(dostempfilm + "date.txt")
        Filmform.filmdate = lines1(0)
        ' urlfilm appends the path to ipsite with no slash, so ipsite must end with one; on page 2
        ' this yields ipsite followed by Film/pages/page2/film1/.
        Filmform.urlfilm = ipsite & "Film/pages/page" & pagesacctuel & "/film1/"
        ' ipserver is joined with a leading slash, and its configured value (App.config, or the
        ' default in variable.vb) already ends with one.
        Filmform.urllike = ipserver & "/Film/pages/page" & pagesacctuel & "/film1/"
        ' ShowDialog blocks this handler until Filmform closes, so the values set above are the
        ' ones it sees while open.
        Filmform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same sequence as the first slot but for server folder film2 and image2.jpg; here auteur.txt
    ''' is deleted only when its read succeeds.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/nom.txt", dostempfilm + "nom.txt")
        Dim lines As String() = File.ReadAllLines(dostempfilm + "nom.txt")
        File.Delete(dostempfilm + "nom.txt")
        Filmform.nom = lines(0)
        Dim oldImage As Image = Filmform.PictureBox1.Image
        Filmform.PictureBox1.Image = Image.FromFile(dostempfilm + "image2.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Dim web2 As New System.Net.WebClient
        ' A new WebClient is created per click for the time file.
        Filmform.time = web2.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film2/time.txt")
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/auteur.txt", dostempfilm + "auteur.txt")
        Dim lines2 As String() = File.ReadAllLines(dostempfilm + "auteur.txt")
        File.Delete(dostempfilm + "auteur.txt")
        Filmform.auteur = lines2(0)
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/date.txt", dostempfilm + "date.txt")
        Dim lines1 As String() = File.ReadAllLines(dostempfilm + "date.txt")
        File.Delete(dostempfilm + "date.txt")
        Filmform.filmdate = lines1(0)
        Filmform.urlfilm = ipsite & "Film/pages/page" & pagesacctuel & "/film2/"
        Filmform.urllike = ipserver & "/Film/pages/page" & pagesacctuel & "/film2/"
        Filmform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Third slot: folder film3 and image3.jpg, otherwise the same order of downloads, reads and
    ''' deletions.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film3/nom.txt", dostempfilm + "nom.txt")
        Dim lines As String() = File.ReadAllLines(dostempfilm + "nom.txt")
        File.Delete(dostempfilm + "nom.txt")
        Filmform.nom = lines(0)
        ' The old dialog image is disposed after the swap, releasing its file so the close handler
        ' can delete it.
        Dim oldImage As Image = Filmform.PictureBox1.Image
        Filmform.PictureBox1.Image = Image.FromFile(dostempfilm + "image3.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Dim web3 As New System.Net.WebClient
        Filmform.time = web3.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film3/time.txt")
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film3/auteur.txt", dostempfilm + "auteur.txt")
        Dim lines2 As String() = File.ReadAllLines(dostempfilm + "auteur.txt")
        File.Delete(dostempfilm + "auteur.txt")
        Filmform.auteur = lines2(0)
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film3/date.txt", dostempfilm + "date.txt")
        Dim lines1 As String() = File.ReadAllLines(dostempfilm + "date.txt")
        File.Delete(dostempfilm + "date.txt")
        Filmform.filmdate = lines1(0)
        Filmform.urlfilm = ipsite & "Film/pages/page" & pagesacctuel & "/film3/"
        Filmform.urllike = ipserver & "/Film/pages/page" & pagesacctuel & "/film3/"
        Filmform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fourth slot: folder film4 and image4.jpg, same download, read and delete steps.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film4/nom.txt", dostempfilm + "nom.txt")
        Dim lines As String() = File.ReadAllLines(dostempfilm + "nom.txt")
        File.Delete(dostempfilm + "nom.txt")
        Filmform.nom = lines(0)
        Dim oldImage As Image = Filmform.PictureBox1.Image
        Filmform.PictureBox1.Image = Image.FromFile(dostempfilm + "image4.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Dim web4 As New System.Net.WebClient
        Filmform.time = web4.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film4/time.txt")
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film4/auteur.txt", dostempfilm + "auteur.txt")
        Dim lines2 As String() = File.ReadAllLines(dostempfilm + "auteur.txt")
        File.Delete(dostempfilm + "auteur.txt")
        Filmform.auteur = lines2(0)
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film4/date.txt", dostempfilm + "date.txt")
        Dim lines1 As String() = File.ReadAllLines(dostempfilm + "date.txt")
        File.Delete(dostempfilm + "date.txt")
        ' filmdate takes only the first line of date.txt; any later lines are ignored.
        Filmform.filmdate = lines1(0)
        Filmform.urlfilm = ipsite & "Film/pages/page" & pagesacctuel & "/film4/"
        Filmform.urllike = ipserver & "/Film/pages/page" & pagesacctuel & "/film4/"
        Filmform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fifth slot: folder film5 and image5.jpg, same steps in the same order.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film5/nom.txt", dostempfilm + "nom.txt")
        Dim lines As String() = File.ReadAllLines(dostempfilm + "nom.txt")
        File.Delete(dostempfilm + "nom.txt")
        Filmform.nom = lines(0)
        Dim oldImage As Image = Filmform.PictureBox1.Image
        Filmform.PictureBox1.Image = Image.FromFile(dostempfilm + "image5.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Dim web5 As New System.Net.WebClient
        Filmform.time = web5.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film5/time.txt")
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film5/auteur.txt", dostempfilm + "auteur.txt")
        Dim lines2 As String() = File.ReadAllLines(dostempfilm + "auteur.txt")
        File.Delete(dostempfilm + "auteur.txt")
        Filmform.auteur = lines2(0)
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film5/date.txt", dostempfilm + "date.txt")
        Dim lines1 As String() = File.ReadAllLines(dostempfilm + "date.txt")
        File.Delete(dostempfilm + "date.txt")
        Filmform.filmdate = lines1(0)
        Filmform.urlfilm = ipsite & "Film/pages/page" & pagesacctuel & "/film5/"
        ' urllike is joined to ipserver with a leading slash, unlike urlfilm, which is joined to
        ' ipsite without one.
        Filmform.urllike = ipserver & "/Film/pages/page" & pagesacctuel & "/film5/"
        Filmform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sixth slot: folder film6 and image6.jpg, same steps; the dialog opens only if every download
    ''' and read succeeds.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film6/nom.txt", dostempfilm + "nom.txt")
        Dim lines As String() = File.ReadAllLines(dostempfilm + "nom.txt")
        File.Delete(dostempfilm + "nom.txt")
        Filmform.nom = lines(0)
        Dim oldImage As Image = Filmform.PictureBox1.Image
        Filmform.PictureBox1.Image = Image.FromFile(dostempfilm + "image6.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Dim web6 As New System.Net.WebClient
        Filmform.time = web6.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film6/time.txt")
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film6/auteur.txt", dostempfilm + "auteur.txt")
        Dim lines2 As String() = File.ReadAllLines(dostempfilm + "auteur.txt")
        File.Delete(dostempfilm + "auteur.txt")
        ' auteur is set from the first line after the temp file is gone, since lines2 already
        ' holds the contents in memory.
        Filmform.auteur = lines2(0)
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film6/date.txt", dostempfilm + "date.txt")
        Dim lines1 As String() = File.ReadAllLines(dostempfilm + "date.txt")
        File.Delete(dostempfilm + "date.txt")
        Filmform.filmdate = lines1(0)
        Filmform.urlfilm = ipsite & "Film/pages/page" & pagesacctuel & "/film6/"
        Filmform.urllike = ipserver & "/Film/pages/page" & pagesacctuel & "/film6/"
        Filmform.ShowDialog()
    End Sub

End Class
