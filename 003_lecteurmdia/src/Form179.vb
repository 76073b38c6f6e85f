''' <summary>
''' Runs a backup as soon as the window loads. A background worker zips repertoireavis into mesbacup
''' and records the time in lastedbackup, while the form refuses to close. On completion it reports
''' success or the error, refreshes Form3's backup list, last-backup label and buttons, then closes
''' Form177 and itself. Unlike the version that returns early, this one does all of this even after
''' a failure.
''' </summary>
Public Class Form179
    ''' <summary>
    ''' 1 while the backup runs; Form179_Closing cancels closing until RunWorkerCompleted sets it to
    ''' 0.
    ''' </summary>
    Dim dl As Integer = 1
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The archive name uses unpadded day, month, hour and minute (9:05 becomes 9h5), so two
        ' runs within one minute collide and CreateFromDirectory throws.
        System.IO.Compression.ZipFile.CreateFromDirectory(repertoireavis, mesbacup & "\" & "lecteur média backup du " & Today.Day & "-" & Today.Month & "-" & Today.Year & " a " & TimeOfDay.Hour & "h" & TimeOfDay.Minute & ".zip")

        ' Written only after a successful zip: the flag 1 followed by day, month, year, hour and
        ' minute, one per line.
        Dim sw As New IO.StreamWriter(lastedbackup)
        sw.WriteLine(1)
        sw.WriteLine(Today.Day)
        sw.WriteLine(Today.Month)
        sw.WriteLine(Today.Year)
        sw.WriteLine(TimeOfDay.Hour)
        sw.WriteLine(TimeOfDay.Minute)
        sw.Close()
    End Sub

    Private Sub Form179_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim coloeur = IO.File.ReadAllLines(théme)

        ' A first theme line of 2 means dark background.
        If coloeur(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
        Else

        End If

        BackgroundWorker1.RunWorkerAsync()


    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Reset first so the Me.Close at the end is not cancelled.
        dl = 0
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, vbCritical)
        Else
            MsgBox("la backup c'est éffectuer avec sucées", vbInformation)
        End If

        ' After a failure this still runs, and the label below then shows whatever lastedbackup
        ' held from an earlier run.
        Form3.ListBox5.Items.Clear()
        For Each f As String In IO.Directory.GetFiles(mesbacup)

            Dim i As New IO.FileInfo(f)
            Form3.ListBox5.Items.Add(i.Name)
        Next

        Dim oui = IO.File.ReadAllLines(lastedbackup)
        ' Only a first line of 1 shows the date; otherwise the label is hidden.
        If oui(0) = 1 Then
            Form3.Label41.Text = "dernière backup: Le " & oui(1) & "/" & oui(2) & "/" & oui(3) & " a " & oui(4) & "h" & oui(5)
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

    Private Sub Form179_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        If dl = 1 Then
            e.Cancel = True
            MsgBox("une backup est en cous, merci de patianter", vbInformation)
        Else

        End If
    End Sub
End Class
