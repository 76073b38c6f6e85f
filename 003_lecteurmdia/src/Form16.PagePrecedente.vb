' Handles the Back button of a paged poster browser: it moves the current page number down by one
' and reloads up to eight poster images from the server into the form's picture boxes. For each
' page, the server keeps a film.txt that holds the number of films on the page, plus one image.jpg
' in each numbered film folder, all under ipsite. Posters pass through the local temp folder
' dostempfilm as image1.jpg to image8.jpg. The old images must therefore be released and the
' folder emptied before the new files are written. The state shared with the rest of the form is
' pagesacctuel, the page on screen, and pages, the total shown in the window title.
Imports System.IO
Imports System.IO.Compression
Imports WMPLib
Imports GoogleCast
Imports WinFormAnimation
Imports System.Runtime.InteropServices

Partial Public Class Form16
    Inherits Form

    ''' <summary>
    ''' Example: on page 3 with 5 films and a page 2 with 8, boxes 1 to 5 are released and all eight
    ''' hidden. The temp folder is emptied and pagesacctuel becomes 2. The posters page2/film1 to
    ''' film8 are saved as image1.jpg to image8.jpg and shown in boxes 1 to 8, and Back is enabled
    ''' again because 2 is not 1.
    ''' </summary>
    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click

        ' Page 1 is the first page, so a click there does nothing and leaves the buttons as they
        ' are.
        If pagesacctuel = 1 Then
        Else
            ' Back stays disabled while the page loads. The edge check at the end runs even when a
            ' download or file call throws, and decides whether Back comes back.
            Button5.Enabled = False
            Try
            Dim afficher As String
            Using webclient As New Net.WebClient()
                ' The count is read again from the server for the page still on screen, before the
                ' page number changes. It tells how many of the boxes currently hold a loaded
                ' image that must be released.
                afficher = webclient.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film.txt")
            End Using

            ' The text is compared as a number, so text that is not numeric raises an exception.
            ' The Finally block still runs before that exception leaves the handler.
            If afficher = 1 Then
                ' Image.FromFile keeps its file open until the image is disposed. Releasing boxes
                ' 1 to N here lets the delete loop below remove image1.jpg to imageN.jpg. This
                ' step expects each of those boxes to hold an image.
                PictureBox1.Image.Dispose()

            ElseIf afficher = 2 Then

                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()

            ElseIf afficher = 3 Then

                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()

            ElseIf afficher = 4 Then

                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()

            ElseIf afficher = 5 Then

                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()

            ElseIf afficher = 6 Then

                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()

            ElseIf afficher = 7 Then

                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()
                PictureBox7.Image.Dispose()
            ElseIf afficher = 8 Then

                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()
                PictureBox7.Image.Dispose()
                PictureBox8.Image.Dispose()

            End If
            ' All eight boxes are hidden, whatever the count, so no box stays on screen showing an
            ' image that was just disposed.
            PictureBox1.Hide()
            PictureBox2.Hide()
            PictureBox3.Hide()
            PictureBox4.Hide()
            PictureBox5.Hide()
            PictureBox6.Hide()
            PictureBox7.Hide()
            PictureBox8.Hide()
            ' Every file in the temp folder is removed, not only the posters.
            ' My.Computer.Network.DownloadFile without an overwrite flag fails when the target
            ' file already exists, so the folder must be empty before the new posters are saved
            ' under the same names.
            For Each fichier As String In IO.Directory.GetFiles(dostempfilm)
                Dim fi As New IO.FileInfo(fichier)
                ' The path is rebuilt from dostempfilm and the bare file name, as are the image
                ' paths below, so dostempfilm is expected to end with a directory separator.
                File.Delete(dostempfilm & fi.Name)
            Next

            ' The page number changes only after the old page's images are released. Every URL
            ' built from here on points at the earlier page.
            pagesacctuel = pagesacctuel - 1

            Button3.Text = pagesacctuel
            ' With pages at 10 and the new page 2, the title reads "Film streaming pages 2/10",
            ' and Button3 shows 2.
            Me.Text = "Film streaming pages " & pagesacctuel & "/" & pages
            Dim afficher1 As String

            ' This count of the earlier page decides how many posters are downloaded and how many
            ' boxes are shown. A value outside 1 to 8 loads nothing and leaves every box hidden.
            Using webclient1 As New Net.WebClient()
                afficher1 = webclient1.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film.txt")
            End Using

            ' Each branch follows one pattern: the poster of film folder k is saved as imagek.jpg
            ' and loaded into box k, for k from 1 to the count. The boxes past the count are
            ' hidden.
            If afficher1 = 1 Then
                ' The file is fully downloaded before Image.FromFile reads it. If a download
                ' fails, the posters already loaded stay in their boxes, but every box is still
                ' hidden.
                My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
                ' The loaded image keeps image1.jpg open until the next Back click disposes it,
                ' which is why that click releases images before it deletes files.
                PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
                PictureBox1.Show()
                ' These boxes are already hidden from the step above. Hiding them again leaves
                ' only the boxes that were filled visible.
                PictureBox2.Hide()
                PictureBox3.Hide()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf afficher1 = 2 Then
                ' With a count of 2, film1 and film2 are fetched into image1.jpg and image2.jpg,
                ' and only boxes 1 and 2 are shown.
                My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
                PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
                My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
                PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")
                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Hide()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf afficher1 = 3 Then
                ' Each higher count repeats the lower branch and adds one more download and load
                ' before the boxes are shown.
                My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
                PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
                My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
                PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")
                My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
                PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")
                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf afficher1 = 4 Then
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
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf afficher1 = 5 Then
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
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf afficher1 = 6 Then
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
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf afficher1 = 7 Then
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
                PictureBox8.Hide()
            ElseIf afficher1 = 8 Then
                ' A count of 8 fills every box, which is the most this handler can show for one
                ' page.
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
                ' The eighth poster goes to PictureBox8, the last box the handler manages, so any
                ' higher count would fall outside every branch.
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

            Finally
            ' The Finally block decides which button gets focus after the page has loaded or a
            ' call has failed. Reaching page 1 keeps Back disabled, so there is no earlier page to
            ' request.
            If pagesacctuel = 1 Then
                Button5.Enabled = False
                ' A disabled button cannot take focus, so on page 1 focus moves to Button4
                ' instead.
                Button4.Focus()
            Else
                Button5.Enabled = True
                ' On any later page, Back is enabled again and takes focus, so another click or
                ' key press steps one more page back.
                Button5.Focus()
            End If

            ' Button4 is enabled after every Back click that gets this far, even a failed one,
            ' because moving back always leaves at least one page after the current one.
            Button4.Enabled = True
            End Try

        End If

    End Sub
End Class
