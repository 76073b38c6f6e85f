' A share dialog that fills ComboBox1 with the names from an FTP directory listing of the server's
' Utilisateur folder, leaving out two file entries and the value taken from Drive.tcon. Load
' applies a dark palette when the first line of the theme file equals 2, then tries the listing
' once. On any exception it starts Timer2, whose tick repeats the listing and restarts itself
' until an attempt gets through. Each listed name is created as a folder under variable.cozip, and
' afterwards each subfolder of cozip is passed to Directory.Delete. Button1 opens Drive5 only once
' a user is chosen.
Imports System.IO
Imports System.IO.Compression
Imports System.Net

Public Class Drive2
    ''' <summary>
    ''' Copied from Drive.tcon when this form instance is built, and removed from the choices after
    ''' every listing attempt.
    ''' </summary>
    Dim tcon = Drive.tcon
    Private Sub Drive2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "partager avec"
        Dim ligne As String()
        ligne = File.ReadAllLines(variable.théme)
        If ligne(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        Else
        End If
        Try
            Dim dd As FtpWebRequest
            ' The trailing slash makes ListDirectory return the bare entry names inside
            ' Utilisateur.
            dd = WebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/")
            dd.Credentials = New NetworkCredential("ftpclient", variable.passftp)
            dd.Method = WebRequestMethods.Ftp.ListDirectory
            Using sr As New StreamReader(dd.GetResponse().GetResponseStream())
            Dim nom As String = sr.ReadLine()
            While nom IsNot Nothing
                System.IO.Directory.CreateDirectory(variable.cozip + nom)
                ComboBox1.Items.Add(nom)
                ' Remove does nothing when the item is absent, so running it on every pass just
                ' drops these entries once they appear.
                ComboBox1.Items.Remove("utilisateur.txt")
                ComboBox1.Items.Remove("index.php")
                nom = sr.ReadLine
            End While
            sr.Close()
            End Using
            Dim af As String() = System.IO.Directory.GetDirectories(variable.cozip)
            For Each element As String In af
                ' FileInfo.Name gives the last path segment, which is joined back onto cozip to
                ' rebuild the folder path.
                Dim drinf As New System.IO.FileInfo(element)
                System.IO.Directory.Delete(variable.cozip + drinf.Name)
            Next
        Catch ex As Exception
            ' A failed first attempt is left to Timer2 to retry.
            Timer2.Start()
        End Try
        ' Runs whether or not the listing succeeded.
        ComboBox1.Items.Remove(tcon)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty selection compares equal to "" here, so nothing can be sent without a chosen
        ' user.
        If ComboBox1.SelectedItem = "" Then
            MsgBox("merci de selectionne un utilisateur", MsgBoxStyle.Critical)
        Else
            Drive5.ShowDialog()
        End If
    End Sub

    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        Button1.Text = "tranférer a: " & ComboBox1.SelectedItem
        Me.Text = "partager avec: " & ComboBox1.SelectedItem
    End Sub

    Private Sub Drive2_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Clearing on close means a later Load on the same instance does not add names on top of
        ' the old ones.
        ComboBox1.Items.Clear()
    End Sub

    ''' <summary>
    ''' Same listing as Load, but it does not skip duplicates or index.php, and the reader is not in
    ''' a Using block.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Try
            Dim dd As FtpWebRequest
            dd = WebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/")
            dd.Credentials = New NetworkCredential("ftpclient", variable.passftp)
            dd.Method = WebRequestMethods.Ftp.ListDirectory
            Dim sr As New StreamReader(dd.GetResponse().GetResponseStream())
            Dim nom As String = sr.ReadLine()
            While nom IsNot Nothing
                System.IO.Directory.CreateDirectory(variable.cozip + nom)
                ComboBox1.Items.Add(nom)
                ComboBox1.Items.Remove("utilisateur.txt")
                nom = sr.ReadLine
            End While
            sr.Close()
            Dim af As String() = System.IO.Directory.GetDirectories(variable.cozip)
            For Each element As String In af
                Dim drinf As New System.IO.FileInfo(element)
                System.IO.Directory.Delete(variable.cozip + drinf.Name)
            Next
        Catch ex As Exception
            Timer1.Start()
        End Try
        ComboBox1.Items.Remove(tcon)
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Try
            Dim dd As FtpWebRequest
            dd = WebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/")
            dd.Credentials = New NetworkCredential("ftpclient", variable.passftp)
            dd.Method = WebRequestMethods.Ftp.ListDirectory
            Using sr As New StreamReader(dd.GetResponse().GetResponseStream())
            Dim nom As String = sr.ReadLine()
            While nom IsNot Nothing
                System.IO.Directory.CreateDirectory(variable.cozip + nom)
                ' A failed attempt may already have added some names, so the check keeps a retry
                ' from adding them twice.
                If Not ComboBox1.Items.Contains(nom) Then ComboBox1.Items.Add(nom)
                ComboBox1.Items.Remove("utilisateur.txt")
                ComboBox1.Items.Remove("index.php")
                nom = sr.ReadLine
            End While
            sr.Close()
            End Using
            Dim af As String() = System.IO.Directory.GetDirectories(variable.cozip)
            For Each element As String In af
                Dim drinf As New System.IO.FileInfo(element)
                System.IO.Directory.Delete(variable.cozip + drinf.Name)
            Next
        Catch ex As Exception
            ' Restarting the timer keeps the retries going at its interval until one succeeds.
            Timer2.Start()
        End Try
        ComboBox1.Items.Remove(tcon)
    End Sub
End Class
