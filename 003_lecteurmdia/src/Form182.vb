Imports System.ComponentModel
Imports System.IO
Imports System.IO.Compression

Public Class Form182
    ''' <summary>
    ''' dl is 1 from creation until the worker finishes, and while it is 1 the Closing handler
    ''' refuses to close the form.
    ''' </summary>
    Dim dl As Integer = 1

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The whole repertoireavis folder is zipped into mesbacup under a name built from the
        ' current day and time with no zero padding, so 9:07 gives "9h7"; a second backup in the
        ' same minute targets the same name, CreateFromDirectory then throws, and the message
        ' reaches RunWorkerCompleted through e.Error.
        ZipFile.CreateFromDirectory(repertoireavis, mesbacup & "\lecteur média backup du " & Today.Day & "-" & Today.Month & "-" & Today.Year & " a " & TimeOfDay.Hour & "h" & TimeOfDay.Minute & ".zip")

        ' The record is written only after the zip succeeds: a flag of 1, then day, month, year,
        ' hour and minute, one per line, which RunWorkerCompleted reads back by index.
        Dim writer As New StreamWriter(lastedbackup)

        writer.WriteLine(1)
        writer.WriteLine(Today.Day)
        writer.WriteLine(Today.Month)
        writer.WriteLine(Today.Year)
        writer.WriteLine(TimeOfDay.Hour)
        writer.WriteLine(TimeOfDay.Minute)
        writer.Close()

    End Sub

    Private Sub Form182_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim reader As String() = File.ReadAllLines(théme)
        If reader(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)

        Else
        End If
        ' The backup starts as soon as the form loads and runs on a worker thread, so the window
        ' keeps responding.
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' dl is cleared first so that the Me.Close at the end is not cancelled by Form182_Closing.
        dl = 0
        If e.Error IsNot Nothing Then
            MsgBox("la backup a échoué: " & e.Error.Message, MsgBoxStyle.Critical)
        Else
            MsgBox("la backup c'est éffectuer avec sucées", MsgBoxStyle.Information)
        End If
        ' Form3's backup list and last-backup label are rebuilt from disk after both success and
        ' failure, so they show what actually exists.
        Form3.ListBox5.Items.Clear()
        For Each Files As String In Directory.GetFiles(mesbacup)

            Dim map1 As New IO.FileInfo(Files)
            Form3.ListBox5.Items.Add(map1.Name)
        Next
        Dim reader As String() = File.ReadAllLines(lastedbackup)
        If reader(0) = 1 Then
            Form3.Label41.Text = "dernière backup: Le " & reader(1) & "/" & reader(2) & "/" & reader(3) & " a " & reader(4) & "h" & reader(5)
            Form3.Label41.Show()
        Else
            Form3.Label41.Hide()
        End If
        Form3.Button25.Text = "modifier la backup"
        Form3.Button26.Show()
        Form3.Button31.Show()
        ' Under Mono a window disabled by this modal one does not close.
        Form177.Enabled = True
        Form177.Close()
        Me.Close()

    End Sub

    Private Sub Form182_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        If dl = 1 Then
            e.Cancel = True
            MsgBox("une backup est en cous, merci de patianter", MsgBoxStyle.Information)

        Else
        End If
    End Sub
End Class
