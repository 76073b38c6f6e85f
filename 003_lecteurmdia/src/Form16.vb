' Prepares the film browser when the form opens, using a temp folder under film, server listings
' and a theme file. It clears leftover images, lists the FTP pages folder into hidden ListBox2 to
' count pages, and sets page 1 as current in pages and pagesacctuel. It then reads page 1's image
' count and downloads that many posters into PictureBox1 onward. Finally it applies the dark
' colours if the theme file asks for them, and loads the lines of filmhc into hidden ListBox1.
' Every network or file call runs in sequence on the UI thread, with no error handling.
Imports System.IO
Imports System.Net

Partial Public Class Form16
    Inherits Form


    ''' <summary>
    ''' Each step depends on the ones before it: the temp folder must exist before deleting or
    ''' downloading into it, and the page count must be known before the title is built.
    ''' </summary>
    Private Sub Form16_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ListBox2.Hide()
        ' The trailing backslash lets file names be appended directly. For example, film "C:\F"
        ' gives "C:\F\temp\image1.jpg".
        dostempfilm = film & "\temp\"
        If Directory.Exists(dostempfilm) Then
            'pas besoin de creation
        Else
            Directory.CreateDirectory(dostempfilm)
        End If
        ' Images left by an earlier opening are removed so the downloads can create them again.
        For numImage As Integer = 1 To 8
            ' File.Delete does not throw when the file is absent, but it does need the folder,
            ' which the block above guarantees. The range 1 to 8 matches the largest count handled
            ' below.
            File.Delete(dostempfilm & "image" & numImage & ".jpg")
        Next


        '-------------lecture des pages net 1
        Dim request As FtpWebRequest
        ' The assignment to FtpWebRequest only works when ipserver starts with an ftp scheme. Any
        ' other scheme gives a different request type and the cast fails.
        request = WebRequest.Create(ipserver & "/film/pages/")
        request.Credentials = New NetworkCredential("ftputilisateur", passftp)
        ' NLST returns bare entry names, one per line. Each name becomes one page, so three
        ' entries give pages = 3.
        request.Method = "NLST"

        'initialisation de la réception
        Dim receptionInfo As StreamReader
        ' GetResponse blocks until the server answers. A refused login or a missing folder raises
        ' a WebException that nothing here catches, so the form load stops at this point.
        receptionInfo = New StreamReader(request.GetResponse().GetResponseStream())

        Dim chaine As String = receptionInfo.ReadLine()

        ' ReadLine returns Nothing only at the end of the stream. An empty listing therefore adds
        ' no items and leaves pages at 0.
        While Not chaine Is Nothing
            ListBox2.Items.Add(chaine)
            chaine = receptionInfo.ReadLine()
        End While

        ' Closing the reader also closes the underlying response stream.
        receptionInfo.Close()


        '-------------lecture des pages net 2
        pages = ListBox2.Items.Count()
        pagesacctuel = 1
        ' With three listed entries the title reads "Film streaming pages 1/3".
        Text = "Film streaming pages " & pagesacctuel & "/" & pages
        Button5.Enabled = False

        Button4.Enabled = True
        Button4.Focus()


        'telechargement du texte contenant le nombre d'image maximum a afficher
        Dim WebClient As New WebClient
        ' Unlike the FTP listing, this file comes over ipsite. The page folder is numbered from
        ' pagesacctuel, so the path here ends in "page1/film.txt".
        Dim c As String = WebClient.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film.txt")


        ' c is a string compared with numbers, so VB converts it. A value such as "3" selects the
        ' third branch, while non-numeric text throws an InvalidCastException. Numbers outside 1
        ' to 8 match no branch and load no image. Branch N always fetches filmK/image.jpg into
        ' imageK.jpg for K = 1 to N.
        If c = 1 Then
            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
            ' Image.FromFile keeps image1.jpg open as long as this Image lives. The file cannot be
            ' deleted or replaced while the picture box still holds it.
            PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
            ' Picture boxes past the count keep whatever visibility and image they have in the
            ' designer.
            PictureBox1.Show()

        ElseIf c = 2 Then
            ' From here on, each branch repeats the previous one and adds one more folder and
            ' picture box. It shows all of its boxes only after every download has finished.
            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
            PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
            PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")
            PictureBox1.Show()
            PictureBox2.Show()

        ElseIf c = 3 Then
            ' If any download fails, an exception is raised before the Show calls below, so none
            ' of this branch's boxes are shown.
            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
            PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
            PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
            PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")
            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()

        ElseIf c = 4 Then
            ' A count of 4 maps film1 to film4 onto PictureBox1 to PictureBox4.
            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
            PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
            PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
            PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film4/image.jpg", dostempfilm & "image4.jpg")
            PictureBox4.Image = Image.FromFile(dostempfilm & "image4.jpg")
            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()
            PictureBox4.Show()

        ElseIf c = 5 Then
            ' A count of 5 needs folders film1 to film5 on the site. A missing folder raises an
            ' exception at that download.
            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
            PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
            PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
            PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film4/image.jpg", dostempfilm & "image4.jpg")
            PictureBox4.Image = Image.FromFile(dostempfilm & "image4.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film5/image.jpg", dostempfilm & "image5.jpg")
            PictureBox5.Image = Image.FromFile(dostempfilm & "image5.jpg")
            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()
            PictureBox4.Show()
            PictureBox5.Show()

        ElseIf c = 6 Then
            ' A count of 6 adds film6 and PictureBox6.
            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
            PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
            PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")


            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
            PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")


            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film4/image.jpg", dostempfilm & "image4.jpg")
            PictureBox4.Image = Image.FromFile(dostempfilm & "image4.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film5/image.jpg", dostempfilm & "image5.jpg")
            PictureBox5.Image = Image.FromFile(dostempfilm & "image5.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film6/image.jpg", dostempfilm & "image6.jpg")
            PictureBox6.Image = Image.FromFile(dostempfilm & "image6.jpg")

            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()
            PictureBox4.Show()
            PictureBox5.Show()
            PictureBox6.Show()

        ElseIf c = 7 Then
            ' A count of 7 adds film7 and PictureBox7.
            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
            PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
            PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")


            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
            PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")


            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film4/image.jpg", dostempfilm & "image4.jpg")
            PictureBox4.Image = Image.FromFile(dostempfilm & "image4.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film5/image.jpg", dostempfilm & "image5.jpg")
            PictureBox5.Image = Image.FromFile(dostempfilm & "image5.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film6/image.jpg", dostempfilm & "image6.jpg")
            PictureBox6.Image = Image.FromFile(dostempfilm & "image6.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film7/image.jpg", dostempfilm & "image7.jpg")
            PictureBox7.Image = Image.FromFile(dostempfilm & "image7.jpg")

            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()
            PictureBox4.Show()
            PictureBox5.Show()
            PictureBox6.Show()
            PictureBox7.Show()

        ElseIf c = 8 Then
            ' A count of 8 is the highest handled, which matches the eight files cleared at load.
            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
            PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
            PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")


            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
            PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")


            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film4/image.jpg", dostempfilm & "image4.jpg")
            PictureBox4.Image = Image.FromFile(dostempfilm & "image4.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film5/image.jpg", dostempfilm & "image5.jpg")
            PictureBox5.Image = Image.FromFile(dostempfilm & "image5.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film6/image.jpg", dostempfilm & "image6.jpg")
            PictureBox6.Image = Image.FromFile(dostempfilm & "image6.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film7/image.jpg", dostempfilm & "image7.jpg")
            PictureBox7.Image = Image.FromFile(dostempfilm & "image7.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film8/image.jpg", dostempfilm & "image8.jpg")
            PictureBox8.Image = Image.FromFile(dostempfilm & "image8.jpg")

            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()
            PictureBox4.Show()
            PictureBox5.Show()
            PictureBox6.Show()
            PictureBox7.Show()
            PictureBox8.Show()
        End If


        ' The theme file is read whole, but only its first line matters. An empty file makes
        ' line(0) throw an IndexOutOfRangeException.
        Dim line As String() = File.ReadAllLines(théme)
        ' The string "2" converts to the number 2 and turns on dark mode. Any other numeric text
        ' leaves the designer colours as they are.
        If line(0) = 2 Then
            'mode sombre on
            BackColor = Color.FromArgb(64, 64, 64)
            ' Every listed control gets the same 64, 64, 64 grey background with white text.
            ' Label1 only gets its text colour changed.
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Label1.ForeColor = Color.White

            Button2.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)

            Button3.ForeColor = Color.White
            Button3.BackColor = Color.FromArgb(64, 64, 64)

            Button4.ForeColor = Color.White
            Button4.BackColor = Color.FromArgb(64, 64, 64)

            Button5.ForeColor = Color.White
            Button5.BackColor = Color.FromArgb(64, 64, 64)

            Button6.ForeColor = Color.White
            Button6.BackColor = Color.FromArgb(64, 64, 64)

            ' Controls not listed here keep their light colours in dark mode.
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White

        Else
            'mode sombre off
        End If


        '-------------lecture hc-----------------------
        ListBox1.Hide()
        ' filmhc is read one line per item, keeping file order. A missing file throws here, after
        ' the images are already shown.
        Dim sr As StreamReader = New StreamReader(filmhc)
        ' Peek returns -1 at the end of the file, which ends the loop. This includes an empty
        ' file, which adds nothing.
        Do While sr.Peek() >= 0
            ListBox1.Items.Add(sr.ReadLine())
        Loop
        ' Closing the reader releases the handle on filmhc so other code can open or rewrite it.
        sr.Close()


    End Sub


End Class
