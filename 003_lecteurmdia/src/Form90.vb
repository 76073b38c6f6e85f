Imports System.IO

Public Class Form90
    'ajouter le média du mini lecteur aux Favoris: Favoris\<nom>\flux.txt, ligne 1 = chemin (lu par Form91)
    Private Sub Form90_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The same theme rule applies, but only Label1, TextBox1 and Button1 are recoloured, since
        ' this window has no second button.
        Dim them() As String = File.ReadAllLines(théme)
        If them(0) = 2 Then
            BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        Else
        End If
        ' The default name comes from the mini player (Form8), not from Form1.
        TextBox1.Text = Form8.AxWindowsMediaPlayer1.currentMedia.name
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Unlike Form89, nothing is trimmed here, so a name made only of spaces passes this check.
        If TextBox1.Text = "" Then
            MsgBox("merci de donner un nom au Favoris", MsgBoxStyle.Exclamation)
        ElseIf Directory.Exists(Favoris1 & TextBox1.Text) Then
            MsgBox("le Favoris: " & TextBox1.Text & " existe déja", MsgBoxStyle.Exclamation)
        Else
            ' Favoris1 se termine par un séparateur, comme Form91 l'attend.
            Directory.CreateDirectory(Favoris1 & TextBox1.Text)
            Dim flux As New StreamWriter(Favoris1 & TextBox1.Text & "\flux.txt")
            ' The URL of Form8's player is written in the same one-line format as Form89, so both
            ' kinds of favourites share the Favoris1 folder.
            flux.WriteLine(Form8.AxWindowsMediaPlayer1.URL)
            flux.Close()
            MsgBox("le Favoris: " & TextBox1.Text & " a bien êtê ajouter", MsgBoxStyle.Information)
            ' The window closes only after the favourite has been written.
            Close()
        End If
    End Sub
End Class
