Imports System.IO
Imports System.Net

''' <summary>
''' Second step of publishing a playlist (Form192 -> Form191 -> Form193): the user picks the store
''' category and describes the playlist. The files Form193 uploads are written into dosplaylist
''' (info.txt, musique.txt for the store entry; info2.txt, cheminplaylist.txt, info3..5.txt for the
''' user's folder) and the two remote folders are made before Form193 starts.
''' </summary>
Public Class Form191

    Private Sub Form191_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lire() As String = File.ReadAllLines(théme)
        If lire(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Label2.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            ComboBox1.ForeColor = Color.White
            TextBox1.ForeColor = Color.White
            Button1.ForeColor = Color.White
        End If
        ' The playlist picked in Form192 is the one Form193 zips and uploads.
        playlistnom = Form192.ComboBox1.SelectedItem
        Me.Text = "mettre en ligne: " & playlistnom
        Button1.Text = "mettre en ligne: " & playlistnom
        ComboBox1.SelectedIndex = -1
        TextBox1.Clear()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ComboBox1.SelectedItem = "" Then
            MsgBox("merci de selectionnez une catégorie", MsgBoxStyle.Exclamation)
        ElseIf TextBox1.Text = "" Then
            MsgBox("merci de décrire la playlist", MsgBoxStyle.Exclamation)
        Else
            Dim utilisateur() As String = File.ReadAllLines(compteco)
            Dim chemin As String = ipserver & "/playlist/" & ComboBox1.SelectedItem & "/" & playlistnom & "/"
            Try
                ' A playlist of the same name already in this category would be overwritten.
                Dim liste As FtpWebRequest = WebRequest.Create(ipserver & "/playlist/" & ComboBox1.SelectedItem & "/")
                liste.Credentials = New NetworkCredential("brirono", passftp)
                liste.Method = WebRequestMethods.Ftp.ListDirectory
                Dim rd As New StreamReader(liste.GetResponse().GetResponseStream())
                Dim ligne As String = rd.ReadLine()
                While Not ligne Is Nothing
                    If ligne = playlistnom Then
                        rd.Close()
                        MsgBox("la playlist: " & playlistnom & " existe déjà dans la catégorie: " & ComboBox1.SelectedItem, MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    ligne = rd.ReadLine()
                End While
                rd.Close()

                ' Store entry: description and the list of the songs.
                Dim info As New StreamWriter(dosplaylist & "\info.txt")
                info.Write(TextBox1.Text)
                info.Close()
                Dim musique As New StreamWriter(dosplaylist & "\musique.txt")
                For Each fichier As String In Directory.GetFiles(dosplaylist & playlistnom)
                    musique.WriteLine(New FileInfo(fichier).Name)
                Next
                musique.Close()
                ' User's folder: description, then the FTP URLs the delete chain of playliststore
                ' reads back verbatim (no line break after them).
                Dim info2 As New StreamWriter(dosplaylist & "\info2.txt")
                info2.Write(TextBox1.Text)
                info2.Close()
                Dim cheminplaylist As New StreamWriter(dosplaylist & "\cheminplaylist.txt")
                cheminplaylist.Write(chemin)
                cheminplaylist.Close()
                Dim info3 As New StreamWriter(dosplaylist & "\info3.txt")
                info3.Write(chemin & "info.txt")
                info3.Close()
                Dim info4 As New StreamWriter(dosplaylist & "\info4.txt")
                info4.Write(chemin & "musique.txt")
                info4.Close()
                Dim info5 As New StreamWriter(dosplaylist & "\info5.txt")
                info5.Write(chemin & playlistnom & ".zip")
                info5.Close()

                dossierftp(chemin)
                dossierftp(ipserver & "/utilisateur/" & utilisateur(0) & "/playlist/" & playlistnom & " - catégorie - " & ComboBox1.SelectedItem & "/")
            Catch ex As Exception
                MsgBox("une erreur est survenue", MsgBoxStyle.Critical)
                Exit Sub
            End Try
            Form193.ShowDialog()
        End If
    End Sub

    Sub dossierftp(url As String)
        Dim ftp As FtpWebRequest = WebRequest.Create(url)
        ftp.Credentials = New NetworkCredential("brirono", passftp)
        ftp.Method = WebRequestMethods.Ftp.MakeDirectory
        Dim reponse As FtpWebResponse = ftp.GetResponse()
        reponse.Close()
    End Sub
End Class
