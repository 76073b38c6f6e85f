' Shows the e-book menu: each picture box opens one book form modally, and the menu items either
' return to Form1 or close this form. Closing may ask for confirmation, then writes 0 to the
' variable.lançer file, hides Form1's tray icon and shows fermature.
Imports System.ComponentModel
Imports System.IO
Public Class e_books
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        perceval_ou_le_conte_du_graal.ShowDialog()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        le_mystere_du_cercle_rouge.ShowDialog()
    End Sub

    Private Sub QuitterEbooksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterEbooksToolStripMenuItem.Click
        ' Hiding instead of closing returns to Form1 without raising Closing, so the exit sequence
        ' is skipped.
        Form1.Show()
        Me.Hide()
    End Sub

    Private Sub ToutQuitterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToutQuitterToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub e_books_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Dim lignesparametres() As String
        ' Line five of settings1 (index 4) controls confirmation: 1 asks first, and any other
        ' value exits at once.
        lignesparametres = IO.File.ReadAllLines(settings1)
        If lignesparametres(4) = 1 Then
            Dim fermatureallume As IO.StreamWriter
            Dim Réponse As MsgBoxResult
            Réponse = MsgBox("voulez vous vraiment quitter ?", MsgBoxStyle.YesNo)

            If Réponse = MsgBoxResult.Yes Then
                fermatureallume = New IO.StreamWriter(variable.lançer)
                fermatureallume.WriteLine(0)
                fermatureallume.Close()
                Form1.NotifyIcon1.Visible = False
                fermature.Show()
                Me.Hide()
            Else
                ' Cancelling keeps the form open and skips the exit sequence entirely.
                e.Cancel = True
            End If
        Else
            Dim fermatureallume As IO.StreamWriter
            fermatureallume = New IO.StreamWriter(variable.lançer)
            fermatureallume.WriteLine(0)
            fermatureallume.Close()
            Form1.NotifyIcon1.Visible = False
            fermature.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Les_enquêtes_du_commissaire_Jérôme.ShowDialog()

    End Sub

    Private Sub e_books_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
