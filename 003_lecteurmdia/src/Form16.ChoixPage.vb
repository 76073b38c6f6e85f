Imports System.IO
Imports System.Net

Partial Public Class Form16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nombre de pages du catalogue: ListBox2 contient une ligne par dossier de page, comme
    ''' Button4 le compte.
    ''' </summary>
    Public ReadOnly Property nombrepages As Integer
        Get
            Return ListBox2.Items.Count
        End Get
    End Property

    ''' <summary>
    ''' Page affichée (pagesacctuel reste privé).
    ''' </summary>
    Public ReadOnly Property pageactuelle As Integer
        Get
            Return pagesacctuel
        End Get
    End Property

    ''' <summary>
    ''' Recharge la page choisie dans selepage: libère les affiches affichées, vide le dossier
    ''' temporaire, télécharge les affiches de la page puis remet les boutons de navigation à jour,
    ''' comme Button4 et Button5 le font pour la page suivante et la page précédente.
    ''' </summary>
    Public Sub chargerpage(numero As Integer)
        Dim affiches() As PictureBox = {PictureBox1, PictureBox2, PictureBox3, PictureBox4, PictureBox5, PictureBox6, PictureBox7, PictureBox8}
        For Each affiche As PictureBox In affiches
            If affiche.Image IsNot Nothing Then
                affiche.Image.Dispose()
                affiche.Image = Nothing
            End If
        Next
        For Each fichier As String In Directory.GetFiles(dostempfilm)
            Dim fi As New FileInfo(fichier)
            File.Delete(dostempfilm & fi.Name)
        Next
        pagesacctuel = numero
        Button3.Text = pagesacctuel
        Text = "Film streaming pages " & pagesacctuel & "/" & pages
        Dim client As New WebClient()
        Dim nombre As Integer = CInt(client.DownloadString(ipsite & "Film/pages/page" & pagesacctuel & "/film.txt"))
        For i As Integer = 1 To 8
            If i <= nombre Then
                My.Computer.Network.DownloadFile(ipsite & "Film/pages/page" & pagesacctuel & "/film" & i & "/image.jpg", dostempfilm & "image" & i & ".jpg")
                affiches(i - 1).Image = Image.FromFile(dostempfilm & "image" & i & ".jpg")
                affiches(i - 1).Show()
            Else
                affiches(i - 1).Hide()
            End If
        Next
        If pagesacctuel = 1 Then
            Button5.Enabled = False
        Else
            Button5.Enabled = True
        End If
        If pagesacctuel = ListBox2.Items.Count Then
            Button4.Enabled = False
        Else
            Button4.Enabled = True
        End If
    End Sub
End Class
