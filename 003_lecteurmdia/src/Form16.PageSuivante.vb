' Moves the form's film grid forward one page. Each page on the server has a text file that holds
' a film count, and each film has an image. The Button4 handler first releases the images now
' shown and empties the local temp folder. It then advances the shared page counter pagesacctuel
' and reads the new page's count. For that count it downloads each film's image.jpg into the temp
' folder and loads it into the matching PictureBox, from PictureBox1 to PictureBox8. ListBox2's
' item count marks the last page, and a Finally block restores the navigation buttons however the
' handler ends.
Imports GoogleCast
Imports GoogleCast.Channels
Imports GoogleCast.Models.Media
Imports AxWMPLib
Imports Guna.UI.WinForms
Imports System.Net
Imports CircularProgressBar
Imports System.Net.WebClient
Imports System.Data.OleDb
Imports System.IO
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports WMPLib
Imports WinFormAnimation
Imports System.IO.Compression
Imports libvideo
Partial Public Class Form16
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles a click on Button4. Up to eight picture boxes make up one page, so only counts from
    ''' 1 to 8 have branches. Both the release step and the load step rely on the server's count for
    ''' the page. The release uses the old page's count and the load uses the new one. If a count
    ''' file and the loaded images disagree, some PictureBox images may be left undisposed.
    ''' </summary>
    Private Sub Button4_Click_1(sender As Object, e As EventArgs) Handles Button4.Click
        ' There is no Catch clause. A failed download, a non-numeric count or a missing file still
        ' reaches the caller as an exception, but only after the Finally block has reset the
        ' buttons.
        Try
        ' When pagesacctuel already equals ListBox2.Items.Count, this is the last page. Nothing is
        ' fetched, and only the Finally block runs.
        If (pagesacctuel = ListBox2.Items.Count) Then

        Else
            ' Button4 stays disabled during the downloads. Only the Finally block turns it back
            ' on, and only if a further page remains.
            Button4.Enabled = False
            Dim downloadString As String
            Using client As WebClient = New WebClient()

                ' The count file is re-read for the current page, which is the page still on
                ' screen. For example, when pagesacctuel is 2, this reads
                ' Film/pages/page2/film.txt under the base address in variable.ipsite.
                downloadString = client.DownloadString(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film.txt")
            End Using
            ' Disposes exactly as many images as the current page filled. A count of 3 releases
            ' PictureBox1 to PictureBox3. Image.FromFile keeps its file locked until the Image is
            ' disposed, so this step must come before the temp files are deleted below. A count
            ' outside 1 to 8 disposes nothing.
            If CDbl(downloadString) = 1 Then
                PictureBox1.Image.Dispose()
            ElseIf CDbl(downloadString) = 2 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
            ElseIf CDbl(downloadString) = 3 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
            ElseIf CDbl(downloadString) = 4 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
            ElseIf CDbl(downloadString) = 5 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
            ElseIf CDbl(downloadString) = 6 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()
            ElseIf CDbl(downloadString) = 7 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()
                PictureBox7.Image.Dispose()
            ElseIf CDbl(downloadString) = 8 Then
                PictureBox1.Image.Dispose()
                PictureBox2.Image.Dispose()
                PictureBox3.Image.Dispose()
                PictureBox4.Image.Dispose()
                PictureBox5.Image.Dispose()
                PictureBox6.Image.Dispose()
                PictureBox7.Image.Dispose()
                PictureBox8.Image.Dispose()
            End If
            ' All eight boxes are hidden, whatever the old count was. The new page then shows only
            ' the boxes it fills.
            PictureBox1.Hide()
            PictureBox2.Hide()
            PictureBox3.Hide()
            PictureBox4.Hide()
            PictureBox5.Hide()
            PictureBox6.Hide()
            PictureBox7.Hide()
            PictureBox8.Hide()

            ' Empties the temp folder so that old image files are not picked up again. The path is
            ' rebuilt as dostempfilm plus the file name, so dostempfilm must end with a path
            ' separator. The load step below relies on the same rule.
            For Each _FILE1 As String In IO.Directory.GetFiles(dostempfilm)
                Dim File As IO.FileInfo = New IO.FileInfo(_FILE1)
                IO.File.Delete(dostempfilm & File.Name)
            Next
            ' The page counter goes up only after the old page has been torn down. From here on,
            ' every URL points at the next page.
            pagesacctuel = pagesacctuel + 1
            Button3.Text = pagesacctuel
            ' The window title shows progress as current over total. With pagesacctuel at 3, it
            ' reads "Film streaming pages 3/" followed by the value of pages.
            Me.Text = "Film streaming pages " & pagesacctuel & "/" & pages
            Dim downloadString1 As String
            Using client1 As WebClient = New WebClient()
                ' Reads the new page's count, for example page3/film.txt. CDbl parses this text in
                ' each comparison below, so it must be a plain number, or an exception ends the
                ' handler.
                downloadString1 = client1.DownloadString(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film.txt")
            End Using
            ' Each branch downloads films 1 to N in order. Film k's image is saved as imagek.jpg
            ' in the temp folder and loaded into PictureBoxk. Then boxes 1 to N are shown and the
            ' rest are hidden. If the count is outside 1 to 8, no branch runs and every box stays
            ' hidden from the earlier step.
            If CDbl(downloadString1) = 1 Then
                ' The download overwrites nothing, because the temp folder was emptied earlier.
                ' The URL uses film1, which is the page's first entry.
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
                ' The loaded Image keeps image1.jpg locked. The file can only be deleted on the
                ' next page change, after this image has been disposed.
                PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
                PictureBox1.Show()
                PictureBox2.Hide()
                PictureBox3.Hide()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf CDbl(downloadString1) = 2 Then
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
                PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
                PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")
                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Hide()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf CDbl(downloadString1) = 3 Then
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
                PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
                PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
                PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")
                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Hide()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf CDbl(downloadString1) = 4 Then
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
                PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
                PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
                PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film4/image.jpg", dostempfilm & "image4.jpg")
                PictureBox4.Image = Image.FromFile(dostempfilm & "image4.jpg")
                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Hide()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf CDbl(downloadString1) = 5 Then
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
                PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
                PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
                PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film4/image.jpg", dostempfilm & "image4.jpg")
                PictureBox4.Image = Image.FromFile(dostempfilm & "image4.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film5/image.jpg", dostempfilm & "image5.jpg")
                PictureBox5.Image = Image.FromFile(dostempfilm & "image5.jpg")
                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Show()
                PictureBox6.Hide()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf CDbl(downloadString1) = 6 Then
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
                PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
                PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
                PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film4/image.jpg", dostempfilm & "image4.jpg")
                PictureBox4.Image = Image.FromFile(dostempfilm & "image4.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film5/image.jpg", dostempfilm & "image5.jpg")
                PictureBox5.Image = Image.FromFile(dostempfilm & "image5.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film6/image.jpg", dostempfilm & "image6.jpg")
                PictureBox6.Image = Image.FromFile(dostempfilm & "image6.jpg")
                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Show()
                PictureBox6.Show()
                PictureBox7.Hide()
                PictureBox8.Hide()
            ElseIf CDbl(downloadString1) = 7 Then
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
                PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
                PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
                PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film4/image.jpg", dostempfilm & "image4.jpg")
                PictureBox4.Image = Image.FromFile(dostempfilm & "image4.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film5/image.jpg", dostempfilm & "image5.jpg")
                PictureBox5.Image = Image.FromFile(dostempfilm & "image5.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film6/image.jpg", dostempfilm & "image6.jpg")
                PictureBox6.Image = Image.FromFile(dostempfilm & "image6.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film7/image.jpg", dostempfilm & "image7.jpg")
                PictureBox7.Image = Image.FromFile(dostempfilm & "image7.jpg")
                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
                PictureBox5.Show()
                PictureBox6.Show()
                PictureBox7.Show()
                PictureBox8.Hide()
            ElseIf CDbl(downloadString1) = 8 Then
                ' A count of 8 fills the whole grid. Film8 is the highest entry this handler can
                ' show, so a larger count loads nothing.
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film1/image.jpg", dostempfilm & "image1.jpg")
                PictureBox1.Image = Image.FromFile(dostempfilm & "image1.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film2/image.jpg", dostempfilm & "image2.jpg")
                PictureBox2.Image = Image.FromFile(dostempfilm & "image2.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film3/image.jpg", dostempfilm & "image3.jpg")
                PictureBox3.Image = Image.FromFile(dostempfilm & "image3.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film4/image.jpg", dostempfilm & "image4.jpg")
                PictureBox4.Image = Image.FromFile(dostempfilm & "image4.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film5/image.jpg", dostempfilm & "image5.jpg")
                PictureBox5.Image = Image.FromFile(dostempfilm & "image5.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film6/image.jpg", dostempfilm & "image6.jpg")
                PictureBox6.Image = Image.FromFile(dostempfilm & "image6.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film7/image.jpg", dostempfilm & "image7.jpg")
                PictureBox7.Image = Image.FromFile(dostempfilm & "image7.jpg")
                My.Computer.Network.DownloadFile(variable.ipsite & "Film/pages/page" & pagesacctuel & "/film8/image.jpg", dostempfilm & "image8.jpg")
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
        End If

        Finally
        ' The last-page check runs again after the counter may have changed. For example, with
        ' five items in ListBox2, going from page 4 to page 5 disables Button4. Focus moves to
        ' Button5, because a disabled control cannot keep focus.
        If (pagesacctuel = ListBox2.Items.Count) Then
            Button4.Enabled = False
            Button5.Focus()
        Else
            ' When more pages remain, Button4 is enabled again and takes focus, so another press
            ' advances again.
            Button4.Enabled = True
            Button4.Focus()
        End If
        ' Button5 is enabled on every exit, whether the page changed, was already the last one, or
        ' an exception was thrown.
        Button5.Enabled = True
        End Try
    End Sub
End Class
