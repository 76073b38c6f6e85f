Imports System.IO
Imports System.Net

''' <summary>
''' Browses the streaming series one page at a time. The number of pages is the number of entries in
''' the FTP listing of Série/pages/. Each page's Série.txt gives how many posters it holds, from 1
''' to 8. PictureBox1 to PictureBox4 form the top row and PictureBox5 to PictureBox8 the bottom row,
''' left to right, and poster K of a page goes in PictureBoxK.
''' </summary>
Public Class séries

    ''' <summary>
    ''' This is the 1-based number of the page on screen. It is inserted directly into every URL as
    ''' "page" &amp; pagesacctuel, so page 1 is the folder page1.
    ''' </summary>
    Public pagesacctuel As Integer = 1
    ''' <summary>
    ''' This is the total page count, taken from the FTP listing in Load. It is only used in the
    ''' window title; the navigation buttons compare against ListBox1.Items.Count instead.
    ''' </summary>
    Dim pages As Integer = 1
    ''' <summary>
    ''' This is the local folder that holds image1.jpg to image8.jpg for the page on screen, plus a
    ''' nom.txt that lasts only as long as a click handler runs.
    ''' </summary>
    Dim dostempfilm As String = ""

    ''' <summary>
    ''' Opens the offline series window as a modal dialog.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' ShowDialog returns only after Form181 closes, so while it is open this window cannot
        ' page or close, and pagesacctuel and the temp images stay as they are.
        Form181.ShowDialog()
    End Sub
    ''' <summary>
    ''' Load works in a fixed order: it prepares the temp folder, applies the theme and fills the
    ''' hidden ListBox1 from the FTP listing. It then sets the title and buttons for page 1 and
    ''' downloads the page 1 posters. Every step runs on the UI thread, so the window is not shown
    ''' until all page 1 downloads finish. An exception from the theme file, the listing or a
    ''' download leaves the rest of Load unrun.
    ''' </summary>
    Private Sub séries_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Hiding the list before any item is added keeps the raw listing out of view for the whole
        ' life of the window. A hidden list still stores and counts its items.
        ListBox1.Hide()
        ' The trailing backslash lets file names be appended directly, as in dostempfilm &
        ' "image1.jpg".
        dostempfilm = dossérie & "\temp\"

        ' The Then branch is empty, so only a missing folder leads to any action. An existing
        ' folder and its contents are left as they are, apart from the image deletions below.
        If Directory.Exists(dostempfilm) Then
        Else
            ' All poster downloads write into this folder, so it has to exist before the first
            ' page is loaded.
            Directory.CreateDirectory(dostempfilm)
        End If
        ' Images left by an earlier opening are removed so the downloads can create them again.
        For numImage As Integer = 1 To 8
            ' File.Delete does nothing when the named file does not exist, so a first opening with
            ' an empty folder passes this loop; it only needs the folder to exist. The deletion
            ' matters because My.Computer.Network.DownloadFile, called without an overwrite flag,
            ' throws when the target file already exists. Only image1.jpg to image8.jpg are named
            ' here, so any other file stays until a page change or Closing empties the folder.
            File.Delete(dostempfilm & "image" & numImage & ".jpg")
        Next

        ' Only the first line of the theme file is read, so the file must have at least one line.
        ' Comparing it with 2 converts the text to a number, so text that is not numeric throws
        ' here.
        Dim tabtxttheme As String() = File.ReadAllLines(théme)
        ' For example, a first line of "2" takes this branch, while "1" or "0" leaves the designer
        ' colours unchanged.
        If tabtxttheme(0) = 2 Then
            ' Value 2 selects the dark theme. Any other value keeps the colours set in the
            ' designer.
            Label1.ForeColor = Color.White

            ' The form and all five buttons get the same grey, 64 for each of red, green and blue,
            ' so the buttons blend into the background in the dark theme.
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button3.BackColor = Color.FromArgb(64, 64, 64)
            Button4.BackColor = Color.FromArgb(64, 64, 64)
            Button5.BackColor = Color.FromArgb(64, 64, 64)
            Button6.BackColor = Color.FromArgb(64, 64, 64)

            ' White text keeps the button labels readable on the grey. In this branch, Label1 and
            ' these five buttons are the only controls whose text colour changes.
            Button4.ForeColor = Color.White
            Button5.ForeColor = Color.White
            Button6.ForeColor = Color.White
            Button2.ForeColor = Color.White
            Button3.ForeColor = Color.White

        End If
        ' The request is configured with credentials and a method, then used once by GetResponse
        ' below.
        Dim f As FtpWebRequest
        ' The result of WebRequest.Create is assigned to an FtpWebRequest, so ipserver must use
        ' the ftp scheme. It is joined with "/Série", so ipserver has no trailing slash.
        f = WebRequest.Create(ipserver & "/Série/pages/")
        ' The credentials pair a fixed user name with the value of passftp. A pair the server
        ' refuses makes GetResponse below throw.
        f.Credentials = New NetworkCredential("ftpuser", passftp)
        ' ListDirectory asks the server for names only, one entry per line. Each line read below
        ' therefore counts as one page whatever its name is, and any extra entry in Série/pages/
        ' counts as a page too.
        f.Method = WebRequestMethods.Ftp.ListDirectory

        ' The listing is read on the UI thread and blocks until the server answers. Any network or
        ' login failure is thrown out of Load.
        Dim lineFTP As StreamReader = New StreamReader(f.GetResponse().GetResponseStream())
        ' ReadLine returns Nothing at the end of the stream. Reading one line ahead and testing it
        ' at the top of the loop adds each name exactly once and stops at once on an empty
        ' listing.
        Dim line = lineFTP.ReadLine()
        Do While Not line Is Nothing
            ' ListBox1 stays hidden and is used only to store the listing. Each line is one page,
            ' and Items.Count is the page count the navigation buttons check.
            ListBox1.Items.Add(line)
            ' The next line is read at the end of each pass, so the loop test checks it before it
            ' can be added.
            line = lineFTP.ReadLine()
        Loop
        ' Closing the reader also closes the response stream it wraps, which ends the read of the
        ' listing.
        lineFTP.Close()


        ' For example, a listing of page1 to page5 gives 5 here. An empty listing gives 0, while
        ' pagesacctuel is still set to 1 below.
        pages = ListBox1.Items.Count
        ' pagesacctuel is Public, so Load sets it explicitly instead of relying on its initial
        ' value or on what Closing left.
        pagesacctuel = 1
        ' The title reads, for example, "Séries streaming 1/5" for page 1 of 5.
        Me.Text = "Séries streaming " & pagesacctuel & "/" & pages

        ' Page 1 has no previous page, so the previous button starts disabled and the next button
        ' enabled. The check below then turns the next button off as well when the listing has
        ' exactly one entry.
        Button5.Enabled = False
        Button6.Enabled = True

        ' With a single page, both navigation buttons stay disabled.
        If ListBox1.Items.Count = 1 Then
            ' Only a count of exactly 1 disables both buttons. A count of 0 skips this block and
            ' leaves the next button enabled.
            Button5.Enabled = False
            Button6.Enabled = False
        End If

        ' Focus is moved to the next button, so pressing Enter after opening goes to page 2.
        Button6.Focus()
        ' client is used only for the single DownloadString call below, which fetches the count of
        ' page 1.
        Dim client As New WebClient
        ' Série.txt holds the poster count of the page. It is compared as a number with 1 to 8.
        ' For any other value no branch runs, so no image is loaded and the boxes keep their
        ' previous state.
        Dim result = client.DownloadString(ipsite & "Série/pages/page" & pagesacctuel & "/Série.txt")

        ' Each test compares the downloaded text with a number, starting at 1, and the first equal
        ' value picks the branch. For example, a file holding 3 fails the tests for 1 and 2 and
        ' fills boxes 1 to 3.
        If result = 1 Then

            ' Image.FromFile keeps the jpg file locked until the Image is disposed. This is why
            ' every page change and the Closing handler dispose the shown posters before deleting
            ' the temp files. The URL is built as ipsite & "Série/pages/page" & n &
            ' "/SérieK/image.jpg", so ipsite must end with a slash. For example, page 2 poster 3
            ' downloads from ipsite & "Série/pages/page2/Série3/image.jpg" into dostempfilm &
            ' "image3.jpg".
            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

            ' FromFile reads the file from disk, so the download above must finish first. A failed
            ' download throws before the box is touched.
            PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")
            ' A box stays hidden after Hide until Show is called on it again, so each branch shows
            ' every box it fills.
            PictureBox1.Show()
            ' The boxes above the poster count are hidden, so a page with fewer posters never
            ' shows a box without a picture.
            PictureBox2.Hide()
            PictureBox3.Hide()
            PictureBox4.Hide()
            PictureBox5.Hide()
            PictureBox6.Hide()
            PictureBox7.Hide()
            PictureBox8.Hide()
        ElseIf result = 2 Then
            ' Each branch repeats the same download-then-load pair for posters 1 to N in order,
            ' where N is the count read from Série.txt. Boxes above N get no new image.
            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

            PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

            PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

            ' The boxes are shown only after every poster of the branch is loaded, so no box
            ' appears before its image is set.
            PictureBox1.Show()
            PictureBox2.Show()

            ' Boxes 3 to 8 are hidden rather than cleared, so any Image they still reference stays
            ' attached but out of view.
            PictureBox3.Hide()
            PictureBox4.Hide()
            PictureBox5.Hide()
            PictureBox6.Hide()
            PictureBox7.Hide()
            PictureBox8.Hide()

        ElseIf result = 3 Then
            ' The downloads run one after another on the UI thread, so each extra poster adds one
            ' more blocking request before the window can appear.
            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

            PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")
            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

            PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

            PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()

            PictureBox4.Hide()
            PictureBox5.Hide()
            PictureBox6.Hide()
            PictureBox7.Hide()
            PictureBox8.Hide()

        ElseIf result = 4 Then
            ' A count of 4 fills exactly the top row and hides the whole bottom row.
            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

            PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

            PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

            PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

            PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()
            PictureBox4.Show()

            PictureBox5.Hide()
            PictureBox6.Hide()
            PictureBox7.Hide()
            PictureBox8.Hide()
        ElseIf result = 5 Then
            ' From a count of 5 upward the bottom row is used too, starting with PictureBox5 on
            ' its left.
            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

            PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

            PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

            PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

            PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

            PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()
            PictureBox4.Show()
            PictureBox5.Show()


            PictureBox6.Hide()
            PictureBox7.Hide()
            PictureBox8.Hide()
        ElseIf result = 6 Then
            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

            PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

            PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

            PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

            PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

            PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série6/image.jpg", dostempfilm & "image6.jpg")

            PictureBox6.Image = System.Drawing.Image.FromFile(dostempfilm & "image6.jpg")

            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()
            PictureBox4.Show()
            PictureBox5.Show()
            PictureBox6.Show()

            PictureBox7.Hide()
            PictureBox8.Hide()
        ElseIf result = 7 Then
            ' A count of 7 leaves only PictureBox8 hidden.
            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

            PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

            PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

            PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

            PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

            PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série6/image.jpg", dostempfilm & "image6.jpg")

            PictureBox6.Image = System.Drawing.Image.FromFile(dostempfilm & "image6.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série7/image.jpg", dostempfilm & "image7.jpg")

            PictureBox7.Image = System.Drawing.Image.FromFile(dostempfilm & "image7.jpg")

            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()
            PictureBox4.Show()
            PictureBox5.Show()
            PictureBox6.Show()
            PictureBox7.Show()


            PictureBox8.Hide()
        ElseIf result = 8 Then
            ' A count of 8 is the largest value handled. This is the only branch that downloads
            ' all eight posters and hides no box.
            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

            PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

            PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

            PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

            PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

            PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série6/image.jpg", dostempfilm & "image6.jpg")

            PictureBox6.Image = System.Drawing.Image.FromFile(dostempfilm & "image6.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série7/image.jpg", dostempfilm & "image7.jpg")

            PictureBox7.Image = System.Drawing.Image.FromFile(dostempfilm & "image7.jpg")

            My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série8/image.jpg", dostempfilm & "image8.jpg")

            PictureBox8.Image = System.Drawing.Image.FromFile(dostempfilm & "image8.jpg")

            PictureBox1.Show()
            PictureBox2.Show()
            PictureBox3.Show()
            PictureBox4.Show()
            PictureBox5.Show()
            PictureBox6.Show()
            PictureBox7.Show()
            PictureBox8.Show()

        End If

    End Sub

    ''' <summary>
    ''' Opens Form189 (ajouter une Série) as a modal dialog, which blocks this window until it closes.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' ShowDialog blocks this window until Form189 closes. Nothing here reloads the listing or
        ' the posters afterwards.
        Form189.ShowDialog()
    End Sub

    ''' <summary>
    ''' This runs before the window closes. It releases the poster images, empties the temp folder
    ''' and resets the page state, so the next opening starts from page 1 with an empty list.
    ''' </summary>
    Private Sub séries_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The WebClient is used for one DownloadString. The count it returns belongs to the page
        ' on screen, because pagesacctuel is reset only later in this handler.
        Dim client As New WebClient
        ' Série.txt is downloaded again here only to learn how many PictureBoxes of the current
        ' page hold an image. The server must still be reachable while the window closes.
        Dim resulat = client.DownloadString(ipsite & "Série/pages/page" & pagesacctuel & "/Série.txt")

        ' The count sets how many boxes, from PictureBox1 upward, have their Image disposed. For
        ' example, a count of 5 disposes boxes 1 to 5 and leaves boxes 6 to 8 untouched.
        If resulat = 1 Then
            ' Dispose releases the lock that FromFile holds on image1.jpg, which lets the deletion
            ' loop below remove the file.
            PictureBox1.Image.Dispose()
        ElseIf resulat = 2 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()

        ElseIf resulat = 3 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
            PictureBox3.Image.Dispose()

        ElseIf resulat = 4 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
            PictureBox3.Image.Dispose()
            PictureBox4.Image.Dispose()

        ElseIf resulat = 5 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
            PictureBox3.Image.Dispose()
            PictureBox4.Image.Dispose()
            PictureBox5.Image.Dispose()

        ElseIf resulat = 6 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
            PictureBox3.Image.Dispose()
            PictureBox4.Image.Dispose()
            PictureBox5.Image.Dispose()
            PictureBox6.Image.Dispose()

        ElseIf resulat = 7 Then
            PictureBox1.Image.Dispose()
            PictureBox2.Image.Dispose()
            PictureBox3.Image.Dispose()
            PictureBox4.Image.Dispose()
            PictureBox5.Image.Dispose()
            PictureBox6.Image.Dispose()
            PictureBox7.Image.Dispose()

        ElseIf resulat = 8 Then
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
            ' The loop runs over an array literal of all eight boxes, so every box loses its Image
            ' reference, including boxes whose image was not disposed above.
            box.Image = Nothing
        Next

        ' Every file in the temp folder is deleted, whatever its name. This only succeeds once the
        ' images loaded from those files have been disposed above.
        For Each fichier As String In Directory.GetFiles(dostempfilm)
            ' The FileInfo is used only for its Name, which is joined back onto dostempfilm. This
            ' rebuilds the full path because dostempfilm ends with a backslash and GetFiles
            ' returns only files directly inside that folder, not files in subfolders.
            Dim datfilm As New FileInfo(fichier)
            File.Delete(dostempfilm & datfilm.Name)
        Next
        ' The list is cleared because Load appends the FTP listing each time. Without this, the
        ' page count would double on the next opening.
        ListBox1.Items.Clear()
        ' pages and pagesacctuel return to their initial value of 1 and Button3 shows 1, matching
        ' the state Load sets up.
        pages = 1
        pagesacctuel = 1
        ' Assigning the Integer to Text converts it to its digits, so Button3 serves as the page
        ' number display.
        Button3.Text = pagesacctuel
    End Sub

    ''' <summary>
    ''' Moves to the next page. Nothing is loaded when the current page is already the last entry of
    ''' the listing.
    ''' </summary>
    Private Sub Button6_Click_1(sender As Object, e As EventArgs) Handles Button6.Click
        ' The Try has a Finally but no Catch. An exception from a download or a file deletion
        ' still leaves the handler, but only after the Finally block has set the buttons.
        Try

        ' On the last page the Then branch is empty and only the Finally block runs. For example,
        ' on page 5 of 5 a click changes only the button states and the focus.
        If pagesacctuel = ListBox1.Items.Count Then
        Else
            ' The button is disabled while the next page downloads. It is enabled again below
            ' unless the new page is the last one.
            Button6.Enabled = False
            Dim resulat As String
            ' This reads the poster count of the page being left, before pagesacctuel changes. The
            ' count decides how many PictureBoxes hold an image that must be disposed, so moving
            ' this after the increment would dispose the wrong number of boxes.
            Using client As New WebClient
                ' Using disposes the WebClient as soon as the count has been read.
                resulat = client.DownloadString(ipsite & "Série/pages/page" & pagesacctuel & "/Série.txt")
            End Using

            ' For example, leaving a page with a count of 3 disposes the images of boxes 1 to 3,
            ' the boxes that page filled, so their jpg files are unlocked for the deletion loop
            ' below.
            If resulat = 1 Then
                PictureBox1.Image.Dispose()
            ElseIf resulat = 2 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()

            ElseIf resulat = 3 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()

            ElseIf resulat = 4 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()

            ElseIf resulat = 5 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()

            ElseIf resulat = 6 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()

            ElseIf resulat = 7 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()
                PictureBox7.Image.Dispose()

            ElseIf resulat = 8 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()
                PictureBox7.Image.Dispose()
                PictureBox8.Image.Dispose()
            End If
            ' All eight boxes are hidden before the new page loads, so no disposed image is
            ' painted during the downloads that follow. The new page's branch then shows only its
            ' own boxes.
            PictureBox1.Hide()
            PictureBox2.Hide()
            PictureBox3.Hide()
            PictureBox4.Hide()
            PictureBox5.Hide()
            PictureBox6.Hide()
            PictureBox7.Hide()
            PictureBox8.Hide()

            ' The whole temp folder is emptied, including any leftover nom.txt. DownloadFile
            ' without an overwrite flag throws when the target already exists, so image1.jpg to
            ' image8.jpg must be gone before the new page downloads them.
            For Each fichier As String In Directory.GetFiles(dostempfilm)
                Dim datfilm As New FileInfo(fichier)
                File.Delete(dostempfilm & datfilm.Name)
            Next

            ' The page number is advanced only after the old images are disposed and the temp
            ' files deleted. The downloads below then overwrite image1.jpg to image8.jpg under the
            ' same names.
            pagesacctuel += 1
            ' Button3 shows the new page number right after the increment, before any file of the
            ' new page downloads.
            Button3.Text = pagesacctuel
            ' After the first move, the title reads, for example, "Séries streaming pages 2/5".
            Me.Text = "Séries streaming pages " & pagesacctuel & "/" & pages

            ' result1 is read from the new page's folder, for example page3/Série.txt after moving
            ' on from page 2.
            Dim result1 As String
            ' This is the poster count of the new page. It decides which boxes get a new image and
            ' which are hidden.
            Using client1 As New WebClient
                result1 = client1.DownloadString(ipsite & "Série/pages/page" & pagesacctuel & "/Série.txt")
            End Using

            ' As in Load, each branch loads posters 1 to N of the new page into the matching boxes
            ' and hides the rest. Boxes above N keep their old Image reference but stay hidden.
            If result1 = 1 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                ' FromFile locks image1.jpg again until the next page change or Closing disposes
                ' the image.
                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")
                PictureBox1.Show()
                PictureBox2.Hide()
                PictureBox3.Hide()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf result1 = 2 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Hide()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()

            ElseIf result1 = 3 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()

            ElseIf result1 = 4 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

                PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()

                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf result1 = 5 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

                PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

                PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Show()

                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf result1 = 6 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

                PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

                PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série6/image.jpg", dostempfilm & "image6.jpg")

                PictureBox6.Image = System.Drawing.Image.FromFile(dostempfilm & "image6.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Show()
                PictureBox6.Show()

                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf result1 = 7 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

                PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

                PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série6/image.jpg", dostempfilm & "image6.jpg")

                PictureBox6.Image = System.Drawing.Image.FromFile(dostempfilm & "image6.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série7/image.jpg", dostempfilm & "image7.jpg")

                PictureBox7.Image = System.Drawing.Image.FromFile(dostempfilm & "image7.jpg")
                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Show()
                PictureBox6.Show()
                PictureBox7.Show()

                PictureBox8.Hide()
            ElseIf result1 = 8 Then
                ' A count of 8 gives every box a new image, so afterwards none of the eight holds
                ' an image from the page that was left.
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

                PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

                PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série6/image.jpg", dostempfilm & "image6.jpg")

                PictureBox6.Image = System.Drawing.Image.FromFile(dostempfilm & "image6.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série7/image.jpg", dostempfilm & "image7.jpg")

                PictureBox7.Image = System.Drawing.Image.FromFile(dostempfilm & "image7.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série8/image.jpg", dostempfilm & "image8.jpg")

                PictureBox8.Image = System.Drawing.Image.FromFile(dostempfilm & "image8.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Show()
                PictureBox6.Show()
                PictureBox7.Show()
                PictureBox8.Show()

            End If
        End If

        Finally
        ' This runs even when the click did nothing, so the buttons always end up matching the
        ' current page.
        If pagesacctuel = ListBox1.Items.Count Then
            ' On the last page the next button is turned off and focus moves to the previous
            ' button, because a disabled button cannot keep the focus.
            Button6.Enabled = False
            Button5.Focus()
        Else
            ' Otherwise the next button is enabled again and takes the focus, so repeated Enter
            ' presses keep moving forward.
            Button6.Enabled = True
            Button6.Focus()
        End If

        ' After a step forward, a previous page always exists, so the previous button is enabled.
        Button5.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Moves to the previous page. Nothing is loaded on page 1.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        ' On page 1 the whole Else branch is skipped, including its Try and Finally, so a click
        ' changes neither the page nor any button.
        If pagesacctuel = 1 Then
        Else
            ' The previous button is disabled while the page changes. The Finally block sets its
            ' final state from the new page number.
            Button5.Enabled = False
            ' The Finally block below runs even when a download or a deletion throws. The
            ' exception then leaves the handler, because there is no Catch.
            Try
            Dim resulat As String
            ' This reads the poster count of the page being left, before pagesacctuel is
            ' decremented, for the same reason as in the next-page handler.
            Using client As New WebClient
                ' The old page's count has to be read here. After the decrement this URL would
                ' point to the page about to be shown.
                resulat = client.DownloadString(ipsite & "Série/pages/page" & pagesacctuel & "/Série.txt")
            End Using

            ' For example, leaving a page with a count of 8 disposes all eight images, and a count
            ' of 1 disposes only the image of PictureBox1.
            If resulat = 1 Then
                PictureBox1.Image.Dispose()
            ElseIf resulat = 2 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()

            ElseIf resulat = 3 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()

            ElseIf resulat = 4 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()

            ElseIf resulat = 5 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()

            ElseIf resulat = 6 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()

            ElseIf resulat = 7 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()
                PictureBox7.Image.Dispose()

            ElseIf resulat = 8 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()
                PictureBox7.Image.Dispose()
                PictureBox8.Image.Dispose()
            End If
            PictureBox1.Hide()
            PictureBox2.Hide()
            PictureBox3.Hide()
            PictureBox4.Hide()
            PictureBox5.Hide()
            PictureBox6.Hide()
            PictureBox7.Hide()
            PictureBox8.Hide()


            ' Every file in the temp folder is removed. The downloads below do not overwrite, so
            ' image1.jpg to image8.jpg must be absent before they are written again.
            For Each fichier As String In Directory.GetFiles(dostempfilm)
                Dim datfilm As New FileInfo(fichier)
                File.Delete(dostempfilm & datfilm.Name)
            Next

            ' The page number is decremented only after the old images and temp files are gone.
            pagesacctuel -= 1
            Button3.Text = pagesacctuel
            ' For example, moving back from page 3 of 5 shows 2 on Button3 and sets the title to
            ' "Séries streaming pages 2/5".
            Me.Text = "Séries streaming pages " & pagesacctuel & "/" & pages


            ' result1 comes from the page now on screen and decides which boxes get new posters.
            Dim result1 As String
            Using client1 As New WebClient
                result1 = client1.DownloadString(ipsite & "Série/pages/page" & pagesacctuel & "/Série.txt")
            End Using

            ' The branches below match those of the next-page handler, one for each count from 1
            ' to 8.
            If result1 = 1 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")
                PictureBox1.Show()
                PictureBox2.Hide()
                PictureBox3.Hide()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf result1 = 2 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Hide()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()

            ElseIf result1 = 3 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()

            ElseIf result1 = 4 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

                PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()

                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf result1 = 5 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

                PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

                PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Show()

                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf result1 = 6 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

                PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

                PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série6/image.jpg", dostempfilm & "image6.jpg")

                PictureBox6.Image = System.Drawing.Image.FromFile(dostempfilm & "image6.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Show()
                PictureBox6.Show()

                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf result1 = 7 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

                PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

                PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série6/image.jpg", dostempfilm & "image6.jpg")

                PictureBox6.Image = System.Drawing.Image.FromFile(dostempfilm & "image6.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série7/image.jpg", dostempfilm & "image7.jpg")

                PictureBox7.Image = System.Drawing.Image.FromFile(dostempfilm & "image7.jpg")
                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Show()
                PictureBox6.Show()
                PictureBox7.Show()

                PictureBox8.Hide()
            ElseIf result1 = 8 Then
                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/image.jpg", dostempfilm & "image1.jpg")

                PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/image.jpg", dostempfilm & "image2.jpg")

                PictureBox2.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/image.jpg", dostempfilm & "image3.jpg")

                PictureBox3.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/image.jpg", dostempfilm & "image4.jpg")

                PictureBox4.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/image.jpg", dostempfilm & "image5.jpg")

                PictureBox5.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série6/image.jpg", dostempfilm & "image6.jpg")

                PictureBox6.Image = System.Drawing.Image.FromFile(dostempfilm & "image6.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série7/image.jpg", dostempfilm & "image7.jpg")

                PictureBox7.Image = System.Drawing.Image.FromFile(dostempfilm & "image7.jpg")

                My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série8/image.jpg", dostempfilm & "image8.jpg")

                PictureBox8.Image = System.Drawing.Image.FromFile(dostempfilm & "image8.jpg")

                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Show()
                PictureBox6.Show()
                PictureBox7.Show()
                PictureBox8.Show()

            End If


            Finally
            ' Returning to page 1 disables the previous button and moves the focus to the next
            ' button.
            If pagesacctuel = 1 Then
                Button5.Enabled = False
                Button6.Focus()
            Else
                ' On any page other than 1 the previous button stays usable and keeps the focus,
                ' so repeated Enter presses keep moving back.
                Button5.Enabled = True
                Button5.Focus()
            End If
            ' After a step back, a next page always exists.
            Button6.Enabled = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the detail window for poster 1 of the page on screen. The first line of SérieK/nom.txt
    ''' is the series name. The file is downloaded under the shared name nom.txt and deleted once
    ''' read, so each click downloads it again.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' The name file is saved as nom.txt in the temp folder and deleted right after it is read.
        ' If it were left there, the next click's DownloadFile would throw because the target
        ' already exists.
        My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série1/nom.txt", dostempfilm & "nom.txt")
        ' ReadAllLines reads the whole file and closes it before returning, so the File.Delete
        ' that follows is not blocked by an open handle.
        Dim alllv As String() = File.ReadAllLines(dostempfilm & "nom.txt")
        File.Delete(dostempfilm & "nom.txt")
        ' nom.txt needs at least one line; an empty file throws here.
        formséries.nom = alllv(0)
        ' A second Image is loaded from the same temp jpg as the poster, so the detail window
        ' shows the picture already on screen without downloading it again.
        Dim oldImage As System.Drawing.Image = formséries.PictureBox1.Image
        ' FromFile opens image1.jpg a second time, so the detail window gets its own Image object,
        ' separate from the one in this window's PictureBox1.
        formséries.PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image1.jpg")
        ' The previous detail image is disposed only after the new one is assigned, so the detail
        ' box never holds a disposed image. On the first click the old value is Nothing and is
        ' skipped.
        If oldImage IsNot Nothing Then oldImage.Dispose()
        ' urllike points to the series folder through the FTP server, and url points to it through
        ' ipsite.
        formséries.urllike = ipserver & "/Série/pages/page" & pagesacctuel & "/Série1/"
        ' For example, poster 1 of page 2 gives ipserver & "/Série/pages/page2/Série1/" for
        ' urllike and ipsite & "/Série/pages/page2/Série1/" for url.
        formséries.url = ipsite & "/Série/pages/page" & pagesacctuel & "/Série1/"
        ' All four values are set before ShowDialog, which blocks this window until the detail
        ' window closes.
        formséries.ShowDialog()
    End Sub

    ''' <summary>
    ''' These are the same steps as the poster 1 handler, using the Série2 folder and image2.jpg. A
    ''' hidden control receives no clicks, and PictureBox2 is shown only for counts of 2 or more, so
    ''' this runs only when image2.jpg belongs to the current page.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série2/nom.txt", dostempfilm & "nom.txt")
        Dim alllv As String() = File.ReadAllLines(dostempfilm & "nom.txt")
        ' The name file is gone before the detail window opens, so each click downloads the name
        ' again.
        File.Delete(dostempfilm & "nom.txt")
        formséries.nom = alllv(0)
        Dim oldImage As System.Drawing.Image = formséries.PictureBox1.Image
        formséries.PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image2.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        formséries.urllike = ipserver & "/Série/pages/page" & pagesacctuel & "/Série2/"
        formséries.url = ipsite & "/Série/pages/page" & pagesacctuel & "/Série2/"
        formséries.ShowDialog()
    End Sub

    ''' <summary>
    ''' These are the poster 1 steps with Série3 and image3.jpg. PictureBox3 is visible only for
    ''' counts of 3 or more.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série3/nom.txt", dostempfilm & "nom.txt")
        Dim alllv As String() = File.ReadAllLines(dostempfilm & "nom.txt")
        File.Delete(dostempfilm & "nom.txt")
        formséries.nom = alllv(0)
        Dim oldImage As System.Drawing.Image = formséries.PictureBox1.Image
        formséries.PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image3.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        formséries.urllike = ipserver & "/Série/pages/page" & pagesacctuel & "/Série3/"
        formséries.url = ipsite & "/Série/pages/page" & pagesacctuel & "/Série3/"
        formséries.ShowDialog()
    End Sub

    ''' <summary>
    ''' These are the poster 1 steps with Série4 and image4.jpg. PictureBox4 is the right end of the
    ''' top row and is visible for counts of 4 or more.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série4/nom.txt", dostempfilm & "nom.txt")
        Dim alllv As String() = File.ReadAllLines(dostempfilm & "nom.txt")
        File.Delete(dostempfilm & "nom.txt")
        formséries.nom = alllv(0)
        Dim oldImage As System.Drawing.Image = formséries.PictureBox1.Image
        formséries.PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image4.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        formséries.urllike = ipserver & "/Série/pages/page" & pagesacctuel & "/Série4/"
        formséries.url = ipsite & "/Série/pages/page" & pagesacctuel & "/Série4/"
        formséries.ShowDialog()
    End Sub

    ''' <summary>
    ''' These are the poster 1 steps with Série5 and image5.jpg. PictureBox5 starts the bottom row
    ''' and is visible only for counts of 5 or more.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série5/nom.txt", dostempfilm & "nom.txt")
        Dim alllv As String() = File.ReadAllLines(dostempfilm & "nom.txt")
        File.Delete(dostempfilm & "nom.txt")
        formséries.nom = alllv(0)
        Dim oldImage As System.Drawing.Image = formséries.PictureBox1.Image
        formséries.PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image5.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        formséries.urllike = ipserver & "/Série/pages/page" & pagesacctuel & "/Série5/"
        formséries.url = ipsite & "/Série/pages/page" & pagesacctuel & "/Série5/"
        formséries.ShowDialog()
    End Sub

    ''' <summary>
    ''' These are the poster 1 steps with Série6 and image6.jpg. PictureBox6 is visible only for
    ''' counts of 6 or more.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série6/nom.txt", dostempfilm & "nom.txt")
        Dim alllv As String() = File.ReadAllLines(dostempfilm & "nom.txt")
        File.Delete(dostempfilm & "nom.txt")
        formséries.nom = alllv(0)
        Dim oldImage As System.Drawing.Image = formséries.PictureBox1.Image
        formséries.PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image6.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        formséries.urllike = ipserver & "/Série/pages/page" & pagesacctuel & "/Série6/"
        formséries.url = ipsite & "/Série/pages/page" & pagesacctuel & "/Série6/"
        formséries.ShowDialog()
    End Sub

    ''' <summary>
    ''' These are the poster 1 steps with Série7 and image7.jpg. PictureBox7 is visible only for
    ''' counts of 7 or 8.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série7/nom.txt", dostempfilm & "nom.txt")
        Dim alllv As String() = File.ReadAllLines(dostempfilm & "nom.txt")
        File.Delete(dostempfilm & "nom.txt")
        formséries.nom = alllv(0)
        Dim oldImage As System.Drawing.Image = formséries.PictureBox1.Image
        formséries.PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image7.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        formséries.urllike = ipserver & "/Série/pages/page" & pagesacctuel & "/Série7/"
        formséries.url = ipsite & "/Série/pages/page" & pagesacctuel & "/Série7/"
        formséries.ShowDialog()
    End Sub

    ''' <summary>
    ''' These are the poster 1 steps with Série8 and image8.jpg. PictureBox8 is shown only by the
    ''' count 8 branch, so this runs only on a full page.
    ''' </summary>
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        My.Computer.Network.DownloadFile(ipsite & "Série/pages/page" & pagesacctuel & "/Série8/nom.txt", dostempfilm & "nom.txt")
        Dim alllv As String() = File.ReadAllLines(dostempfilm & "nom.txt")
        File.Delete(dostempfilm & "nom.txt")
        formséries.nom = alllv(0)
        Dim oldImage As System.Drawing.Image = formséries.PictureBox1.Image
        formséries.PictureBox1.Image = System.Drawing.Image.FromFile(dostempfilm & "image8.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        formséries.urllike = ipserver & "/Série/pages/page" & pagesacctuel & "/Série8/"
        formséries.url = ipsite & "/Série/pages/page" & pagesacctuel & "/Série8/"
        formséries.ShowDialog()
    End Sub
End Class
