Imports System.IO

''' <summary>
''' Adds the media of Form1's player to the favourites: Favoris1\&lt;name&gt;\flux.txt whose first
''' line is the media path, as favoris and Form91 read it.
''' </summary>
Public Class Form89
    Private Sub Form89_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Me.ForeColor = Color.White
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
        End If
        ' The suggested name is the current media's name and can be edited; it becomes the
        ' favourite's folder name.
        TextBox1.Text = Form1.AxWindowsMediaPlayer1.currentMedia.name
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Trim is used only for this check, so the folder below is named with the text as typed.
        If TextBox1.Text.Trim = "" Then
            MsgBox("merci de donner un nom au favori", MsgBoxStyle.Information)
        ElseIf Directory.Exists(Favoris1 & TextBox1.Text) Then
            MsgBox("le favori: " & TextBox1.Text & " existe déja", MsgBoxStyle.Exclamation)
        Else
            Directory.CreateDirectory(Favoris1 & TextBox1.Text)
            Dim sw As New StreamWriter(Favoris1 & TextBox1.Text & "\flux.txt")
            ' The player's URL, not the typed name, is stored, because the readers open the media
            ' from this single line.
            sw.WriteLine(Form1.AxWindowsMediaPlayer1.URL)
            sw.Close()
            MsgBox("le favori: " & TextBox1.Text & " a bien êtê ajouter", MsgBoxStyle.Information)
            ' The window closes only on success, so after a warning the name can be changed and
            ' saved again.
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
