' Finishes a season download by unzipping the season archive on a background worker and then
' tidying up. On load it creates the season folder, records the selected season in sele and starts
' the worker. When extraction completes, the extracted files are renamed as numbered episodes, the
' archive is deleted and the series form's controls are restored. The dl flag is 1 from load until
' completion, and while it is 1 the form refuses to close.
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Compression

Public Class Form190
    'fin de téléchargement de séries
    Dim sele As String = ""
    Dim dl As Int32 = 0
    ''' <summary>
    ''' Both paths are built when the form instance is created, so a season "1" of series "X" gives
    ''' dossérie/X/1.zip and dossérie/X/1/.
    ''' </summary>
    Dim dosarchi As String = dossérie + "/" + My.Forms.formséries.nom + "/" & My.Forms.formséries.ComboBox1.SelectedItem & ".zip"
    Dim dosarter As String = dossérie + "/" + My.Forms.formséries.nom + "/" & My.Forms.formséries.ComboBox1.SelectedItem & "/"
    Private Sub Form190_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lines = File.ReadAllLines(variable.théme)
        ' A first theme line equal to 2 applies the dark grey palette; any other value keeps the
        ' designer colors.
        If lines(0) = 2 Then
            ProgressBar1.BackColor = Color.FromArgb(64, 64, 64)
            Me.BackColor = Color.FromArgb(64, 64, 64)
        Else

        End If
        ' Set before the worker starts so the Closing handler blocks closing during extraction.
        dl = 1
        System.IO.Directory.CreateDirectory(dossérie + "/" + My.Forms.formséries.nom + "/" & My.Forms.formséries.ComboBox1.SelectedItem)
        ' Used after extraction for renaming and deletion.
        sele = My.Forms.formséries.ComboBox1.SelectedItem
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        System.IO.Compression.ZipFile.ExtractToDirectory(dosarchi, dosarter)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim i As Int32 = 1
        Try
            Dim files As String() = IO.Directory.GetFiles(dossérie + "/" + My.Forms.formséries.nom + "//" + sele)
            For Each file In files
                Dim monfichier As New System.IO.FileInfo(file)
                ' Numbering follows the order GetFiles returns, starting at 1, so the third file
                ' becomes "X 1 Épisode 3.m4v".
                My.Computer.FileSystem.RenameFile(dossérie + "/" + My.Forms.formséries.nom + "//" + sele + "/" + monfichier.Name, My.Forms.formséries.nom + " " + sele + " Épisode " & i & ".m4v")
                i = i + 1
            Next
        Catch ex As Exception
        End Try
        File.Delete(dossérie + "/" + My.Forms.formséries.nom + "/\" + sele + ".zip")
        ' Cleared before Me.Close so the Closing handler lets the form close.
        dl = 0
        ProgressBar1.Style = ProgressBarStyle.Continuous
        ProgressBar1.Value = 0
        My.Forms.formséries.PictureBox2.Hide()
        My.Forms.formséries.PictureBox3.Show()
        My.Forms.formséries.CircularProgressBar1.Hide()
        My.Forms.formséries.ComboBox1.Enabled = True
        My.Forms.formséries.ComboBox2.Enabled = True
        My.Forms.formséries.Button1.Enabled = True
        My.Forms.formséries.Label9.Hide()
        My.Forms.formséries.Text = My.Forms.formséries.nom
        ' When CheckBox1 is checked, Form92 is shown modally instead of the completion message.
        If My.Forms.formséries.CheckBox1.Checked = True Then
            My.Forms.formséries.CheckBox1.Checked = False
            My.Forms.formséries.CheckBox1.Hide()
            My.Forms.Form1.Timer6.Start()
            Me.Close()
            My.Forms.Form92.ShowDialog()
            If e.Error IsNot Nothing Then MsgBox(e.Error.Message, MsgBoxStyle.Critical)
        Else
            My.Forms.formséries.CheckBox1.Hide()
            If e.Error Is Nothing Then
                MsgBox("téléchargement terminer", MsgBoxStyle.Information)
            Else
                MsgBox(e.Error.Message, MsgBoxStyle.Critical)
            End If
            My.Forms.Form1.Timer6.Start()
            Me.Close()
        End If

    End Sub

    Private Sub Form190_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If dl = 1 Then
            e.Cancel = True
            MsgBox("merci de pantienter finalisation du téléchargement en cours...", MsgBoxStyle.Exclamation)
        Else
        End If
    End Sub

End Class
