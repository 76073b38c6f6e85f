' Lets the user pick a backup archive from mesbackup and restore it over repertoire. Load hides
' the progress bar, applies the theme and fills the combo box with the archive file names. The
' button asks for confirmation, checks that the archive opens, swaps the controls for the progress
' bar, empties repertoire and starts BackgroundWorker1 with the chosen name. While dl is 1, the
' Closing handler refuses to close the form. The completion handler resets dl and offers to start
' rememarage.exe.
Imports System.IO
Imports System.IO.Compression
Imports System.ComponentModel

Public Class Form5

    Dim dl As Integer = 0

    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ProgressBar1.Hide()

        'theme

        Dim lecture() As String = System.IO.File.ReadAllLines(théme)

        If lecture(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)

            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White

            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.ForeColor = Color.White
        Else

        End If

        For Each fil As String In Directory.GetFiles(mesbackup)
            Dim fi As FileInfo = New FileInfo(fil)
            ComboBox1.Items.Add(fi.Name)
        Next

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' With no selection, SelectedItem is Nothing, which VB string comparison treats as equal
        ' to an empty string, so this check catches it.
        If ComboBox1.SelectedItem = "" Then
            MsgBox("merci de selectionner une backup", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        MsgBox("cette oppération va remettre la configuaration de la backup", MsgBoxStyle.Information)

        Dim i As MsgBoxResult
        i = MsgBox("voulez vous vraiment remettre la configuaration ?", MsgBoxStyle.YesNo)

        If i = vbYes Then
            Try
                ' The path is a plain concatenation of mesbackup and the file name, so mesbackup
                ' must end with a separator.
                ZipFile.OpenRead(mesbackup & ComboBox1.SelectedItem).Dispose()
            Catch ex As Exception
                MsgBox("échec de la restoration : " & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try

            ComboBox1.Hide()
            Button1.Hide()
            Me.Text = "restoration en cours"
            ProgressBar1.Show()

            For Each repernomes As String In Directory.GetFiles(repertoire)
                Dim fi As FileInfo = New FileInfo(repernomes)
                File.Delete(repernomes)
            Next

            For Each repernomes As String In Directory.GetDirectories(repertoire)
                Dim fi As FileInfo = New FileInfo(repernomes)
                Directory.Delete(repernomes, True)
            Next

            dl = 1

            ' The name is passed as the argument so that DoWork reads no control from the
            ' background thread.
            BackgroundWorker1.RunWorkerAsync(ComboBox1.SelectedItem)
        Else

        End If


    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ZipFile.ExtractToDirectory(mesbackup & CStr(e.Argument), repertoire)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Reset before checking e.Error so that a failed restore no longer blocks closing.
        dl = 0

        If e.Error IsNot Nothing Then
            MsgBox("échec de la restoration : " & e.Error.Message, MsgBoxStyle.Critical)
            Exit Sub
        End If

        MsgBox("restoration terminer", MsgBoxStyle.Information)

        Dim i As MsgBoxResult
        i = MsgBox("voulez vous lançer lecteur média ?", MsgBoxStyle.YesNo)
        ' End stops the application after the launch attempt; on No, the form stays open with its
        ' controls hidden.
        If i = vbYes Then
            Try
                Process.Start(Application.StartupPath & "\rememarage.exe") 'trouver le chemin du lecteur média
                End
            Catch ex As Exception
                MsgBox("impossible de trouvez le lecteur", MsgBoxStyle.Exclamation)
                End
            End Try
            End
        End If

    End Sub

    Private Sub Form5_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        If dl = 1 Then
            e.Cancel = True
            MsgBox("une restoration en cours, merci de pantienter", MsgBoxStyle.Exclamation)
        Else

        End If
    End Sub


End Class
