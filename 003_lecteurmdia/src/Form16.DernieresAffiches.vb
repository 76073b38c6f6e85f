' Opens the detail dialog for the film behind poster 7 or 8 of the current page, and lets Button3
' open the page selector. Each poster handler builds URLs from ipsite, pagesacctuel and the film
' folder. It reads name, author and date through temporary text files in dostempfilm and the
' running time as a direct string. It then fills Filmform's fields and shows the dialog modally,
' with the poster image taken from a local file in dostempfilm.
Imports System.IO

Partial Public Class Form16
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        ' Each text file is downloaded, read and deleted at once, so the same temp name can be
        ' reused for the next field. Only the first line is kept, and an empty file makes
        ' desireword(0) throw.
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film7/nom.txt", dostempfilm + "nom.txt")
        Dim desireword As String()
        desireword = File.ReadAllLines(dostempfilm + "nom.txt")
        File.Delete(dostempfilm + "nom.txt")
        Filmform.nom = (desireword(0))
        ' The previous image is disposed only after the PictureBox has its new one, so the control
        ' never holds a disposed image.
        Dim oldImage As Image = Filmform.PictureBox1.Image
        Filmform.PictureBox1.Image = Image.FromFile(dostempfilm + "image7.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Dim pass As New System.Net.WebClient()
        ' The time comes in as one string, so every line of time.txt is kept, not just the first.
        Filmform.time = pass.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film7/time.txt")
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film7/auteur.txt", dostempfilm + "auteur.txt")
        Dim desireword2 As String()
        desireword2 = File.ReadAllLines(dostempfilm + "auteur.txt")
        File.Delete(dostempfilm + "auteur.txt")
        Filmform.auteur = (desireword2(0))
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film7/date.txt", dostempfilm + "date.txt")
        Dim desireword3 As String()
        desireword3 = File.ReadAllLines(dostempfilm + "date.txt")
        File.Delete(dostempfilm + "date.txt")
        Filmform.filmdate = (desireword3(0))
        Filmform.urlfilm = (ipsite & "Film/pages/page" & pagesacctuel & "/film7/")
        ' urllike is built from ipserver with a leading slash, unlike urlfilm.
        Filmform.urllike = (ipserver & "/Film/pages/page" & pagesacctuel & "/film7/")
        ' ShowDialog blocks until Filmform is closed.
        Filmform.ShowDialog()

    End Sub


    ''' <summary>
    ''' Same steps as the poster 7 handler, using film8 and image8.jpg.
    ''' </summary>
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film8/nom.txt", dostempfilm + "nom.txt")
        Dim desireword As String()
        desireword = File.ReadAllLines(dostempfilm + "nom.txt")
        File.Delete(dostempfilm + "nom.txt")
        Filmform.nom = (desireword(0))
        Dim oldImage As Image = Filmform.PictureBox1.Image
        Filmform.PictureBox1.Image = Image.FromFile(dostempfilm + "image8.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Dim pass As New System.Net.WebClient()
        Filmform.time = pass.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film8/time.txt")
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film8/auteur.txt", dostempfilm + "auteur.txt")
        Dim desireword2 As String()
        desireword2 = File.ReadAllLines(dostempfilm + "auteur.txt")
        File.Delete(dostempfilm + "auteur.txt")
        Filmform.auteur = (desireword2(0))
        My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film8/date.txt", dostempfilm + "date.txt")
        Dim desireword3 As String()
        desireword3 = File.ReadAllLines(dostempfilm + "date.txt")
        File.Delete(dostempfilm + "date.txt")
        Filmform.filmdate = (desireword3(0))
        Filmform.urlfilm = (ipsite & "Film/pages/page" & pagesacctuel & "/film8/")
        Filmform.urllike = (ipserver & "/Film/pages/page" & pagesacctuel & "/film8/")
        Filmform.ShowDialog()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        selepage.ShowDialog()
    End Sub
End Class
