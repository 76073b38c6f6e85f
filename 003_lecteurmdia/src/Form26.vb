' Lets the user copy the track playing in Form25's player into one of the playlist folders. On
' load, the form applies the dark theme if requested and lists each subfolder of dosplaylist in
' the combo box. Picking a folder starts an asynchronous download of the player's URL into that
' folder. The progress and completion events of the shared WebClient field then swap the combo box
' for the progress bar and back, and close the form on success.
Imports System.IO
Imports System.Net

Public Class Form26
    ''' <summary>
    ''' WithEvents lets the Handles clauses below follow whichever WebClient is currently assigned,
    ''' since each selection assigns a new one.
    ''' </summary>
    Private WithEvents téléchargerfr As WebClient
    Private Sub Form26_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes() As String = System.IO.File.ReadAllLines(théme)
        ' The first line of the theme file selects the theme; only the value 2 applies the dark
        ' colours.
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.ForeColor = Color.White
        End If

        For Each repertoirecomp As String In IO.Directory.GetDirectories(dosplaylist)
            ' FileInfo is used here only to take the last path segment, the folder's name, from
            ' the directory path.
            Dim i As New System.IO.FileInfo(repertoirecomp)
            ComboBox1.Items.Add(i.Name)

        Next
        ' Without any playlist folder there is nothing to choose, so the form closes straight
        ' away.
        If ComboBox1.Items.Count = 0 Then
            MsgBox("aucune playliste trouvez", vbCritical)
            Me.Close()
        End If
    End Sub

    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        ' The genre segment of the URL decides which Form25 list box supplies the file name, and
        ' the first match wins. For example, ".../Musique/Rap/..." with playlist "Soirée" and
        ' ListBox2 item "Titre" gives dosplaylist/Soirée/Titre.mp3.
        If Form25.AxWindowsMediaPlayer1.URL.Contains("/Musique/Autre/") Then
            Try
                téléchargerfr = New WebClient
                ' The task is not awaited, so Try only catches synchronous errors such as an
                ' invalid URI; download failures arrive in DownloadFileCompleted.
                téléchargerfr.DownloadFileTaskAsync(New Uri(Form25.AxWindowsMediaPlayer1.URL), dosplaylist & "/" & ComboBox1.SelectedItem & "/" & Form25.ListBox1.SelectedItem & ".mp3")
            Catch ex As Exception
            End Try
        ElseIf Form25.AxWindowsMediaPlayer1.URL.Contains("/Musique/Rap/") Then
            Try
                téléchargerfr = New WebClient
                téléchargerfr.DownloadFileTaskAsync(New Uri(Form25.AxWindowsMediaPlayer1.URL), dosplaylist & "/" & ComboBox1.SelectedItem & "/" & Form25.ListBox2.SelectedItem & ".mp3")
            Catch ex As Exception

            End Try
        ElseIf Form25.AxWindowsMediaPlayer1.URL.Contains("/Musique/Classique/") Then
            Try
                téléchargerfr = New WebClient
                téléchargerfr.DownloadFileTaskAsync(New Uri(Form25.AxWindowsMediaPlayer1.URL), dosplaylist & "/" & ComboBox1.SelectedItem & "/" & Form25.ListBox3.SelectedItem & ".mp3")
            Catch ex As Exception

            End Try
        ElseIf Form25.AxWindowsMediaPlayer1.URL.Contains("/Musique/Pop/") Then
            Try
                téléchargerfr = New WebClient
                téléchargerfr.DownloadFileTaskAsync(New Uri(Form25.AxWindowsMediaPlayer1.URL), dosplaylist & "/" & ComboBox1.SelectedItem & "/" & Form25.ListBox4.SelectedItem & ".mp3")
            Catch ex As Exception
            End Try
        ElseIf Form25.AxWindowsMediaPlayer1.URL.Contains("/Musique/Youtube/") Then
            Try
                téléchargerfr = New WebClient
                téléchargerfr.DownloadFileTaskAsync(New Uri(Form25.AxWindowsMediaPlayer1.URL), dosplaylist & "/" & ComboBox1.SelectedItem & "/" & Form25.ListBox5.SelectedItem & ".mp3")
            Catch ex As Exception
            End Try
        ElseIf Form25.AxWindowsMediaPlayer1.URL.Contains("/Musique/Jazz/") Then
            Try
                téléchargerfr = New WebClient
                téléchargerfr.DownloadFileTaskAsync(New Uri(Form25.AxWindowsMediaPlayer1.URL), dosplaylist & "/" & ComboBox1.SelectedItem & "/" & Form25.ListBox6.SelectedItem & ".mp3")
            Catch ex As Exception
            End Try
        ElseIf Form25.AxWindowsMediaPlayer1.URL.Contains("/Musique/Libre de droit/") Then
            Try
                téléchargerfr = New WebClient
                téléchargerfr.DownloadFileTaskAsync(New Uri(Form25.AxWindowsMediaPlayer1.URL), dosplaylist & "/" & ComboBox1.SelectedItem & "/" & Form25.ListBox7.SelectedItem & ".mp3")
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub téléchargerfr_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles téléchargerfr.DownloadProgressChanged
        ComboBox1.Hide()
        ProgressBar1.Show()
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    Private Sub téléchargerfr_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles téléchargerfr.DownloadFileCompleted
        ProgressBar1.Value = 0
        ProgressBar1.Hide()
        ComboBox1.Show()
        ' On failure the form stays open, so another playlist can be picked.
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            MsgBox("Le téléchargement a échoué.", vbCritical)
            Return
        End If
        ' The selection is read before Items.Clear empties it.
        MsgBox("La musique est bien êtê ajjoutter a la playliste: " & ComboBox1.SelectedItem, vbInformation)
        ComboBox1.Items.Clear()
        Me.Close()
    End Sub

End Class
