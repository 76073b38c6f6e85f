Imports System.IO
Imports System.Net

''' <summary>
''' E-book window (e_books): shows the book's text, read over HTTP from the player's server
''' (ipsite followed by "livres/le_mystere_du_cercle_rouge.txt").
''' </summary>
Public Class le_mystere_du_cercle_rouge
    Private Sub le_mystere_du_cercle_rouge_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
        End If
        Try
            Dim wc As New WebClient
            wc.Encoding = System.Text.Encoding.UTF8
            Dim livre As String = wc.DownloadString(ipsite & "livres/le_mystere_du_cercle_rouge.txt")
            TextBox1.Text = livre.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
            TextBox1.SelectionStart = 0
        Catch ex As Exception
            MsgBox("vous n'est pas connecter a internet", vbInformation)
            Me.Close()
        End Try
    End Sub
End Class
