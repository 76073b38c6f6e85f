Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Public Class Form185
    Private Sub Form185_Load(sender As Object, e As EventArgs) Handles Me.Load
        ComboBox1.Items.Clear()
        Dim theme As String()
        ' The theme file's first line picks the palette; an empty file leaves no theme(0), and
        ' that exception escapes Load because it sits outside the Try.
        theme = System.IO.File.ReadAllLines(variable.théme)
        ' The string is compared to the integer 2 by implicit conversion, so only a line reading
        ' as 2 turns on the dark colours.
        If theme(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            TextBox1.ForeColor = Color.White
            ComboBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        End If
        Try
            Dim Browser As Net.FtpWebRequest

            ' Lists the FTP folder of the account typed in Form3.TextBox7; the codes are later
            ' fetched over HTTP from variable.ipsite, so both roots must reach the same folder
            ' tree.
            Browser = Net.WebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/" & Form3.TextBox7.Text & "/")
            Browser.Credentials = New Net.NetworkCredential("brirono", variable.passftp)
            Browser.Method = Net.WebRequestMethods.Ftp.ListDirectory


            ' Any network or login failure here jumps to the Catch, which hands one retry to
            ' Timer2.
            Using sr As New StreamReader(Browser.GetResponse.GetResponseStream())
            Dim Line = sr.ReadLine
            While Not Line Is Nothing
                ComboBox1.Items.Add(Line)
                ' A directory is made under variable.cozip for every listed name, which lets the
                ' playlist test below tell whether that name was listed; an existing file of that
                ' name makes this throw.
                IO.Directory.CreateDirectory(variable.cozip & Line)
                ' Removing an absent item does nothing, so repeating these after each Add equals
                ' one pass after the loop: only names outside this list remain selectable.
                ComboBox1.Items.Remove("Dictée")
                ComboBox1.Items.Remove("Dirve")
                ComboBox1.Items.Remove("pc")
                ComboBox1.Items.Remove("co.zip")
                ComboBox1.Items.Remove("index.php")

                ComboBox1.Items.Remove("photo.png")
                ComboBox1.Items.Remove("mail.txt")
                ComboBox1.Items.Remove("setting.txt")
                ComboBox1.Items.Remove("pass.txt")
                ComboBox1.Items.Remove("vérification.txt")
                ComboBox1.Items.Remove("historique.txt")

                Line = sr.ReadLine()
            End While

            ' True when playlist was listed or its directory was already there, and then it is
            ' dropped from the choices too.
            If IO.Directory.Exists(variable.cozip & "playlist") Then
                ComboBox1.Items.Remove("playlist")
                ' Both branches delete every subdirectory of variable.cozip; FileInfo only
                ' supplies the last path segment, and the non-recursive Delete throws on a
                ' non-empty folder.
                For Each folder As String In Directory.GetDirectories(variable.cozip)
                    Dim folderInfo = New IO.FileInfo(folder)
                    IO.Directory.Delete(variable.cozip & folderInfo.Name)
                Next
            Else
                For Each folder As String In Directory.GetDirectories(variable.cozip)
                    Dim folderInfo = New IO.FileInfo(folder)
                    IO.Directory.Delete(variable.cozip & folderInfo.Name)
                Next
            End If
            ComboBox1.Show()
            Button1.Hide()
            sr.Close()
            ' With every entry filtered out nothing can be picked, so the form closes itself.
            If ComboBox1.Items.Count = 0 Then
                MsgBox("aucun code de récupération est disponnible", MsgBoxStyle.Critical)
                Close()
            Else
            End If
            End Using
        Catch ex As Exception
            Timer2.Start()
        End Try
    End Sub
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        Label1.Text = "entre le code de: " & ComboBox1.SelectedItem
        Try
            ' Saves the chosen code file under the same name in variable.cozip, with an empty user
            ' name and password, no progress UI, a 100000 ms timeout and overwrite on.
            My.Computer.Network.DownloadFile(
                     variable.ipsite & "/utilisateur/" & Form3.TextBox7.Text & "/" & ComboBox1.SelectedItem,
                     variable.cozip & ComboBox1.SelectedItem, "", "", False, 100000, True)
            veri()
        Catch ex As Exception
            ' One delayed retry through Timer1; a second failure only reports the error and leaves
            ' the picker shown.
            Timer1.Start()
        End Try
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first keeps the tick from repeating, so each failed selection gets exactly one
        ' retry.
        Timer1.Stop()
        Try
            My.Computer.Network.DownloadFile(
                     variable.ipsite & "/utilisateur/" & Form3.TextBox7.Text & "/" & ComboBox1.SelectedItem,
                     variable.cozip & ComboBox1.SelectedItem, "", "", False, 100000, True)
            veri()
        Catch ex As Exception
            MsgBox("le code de récupération n'a pas pu être téléchargé: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Moves from choosing a code to typing it.
    ''' </summary>
    Sub veri()
        ComboBox1.Hide()
        Button1.Show()
        TextBox1.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim filetxt As String()
        ' Needs the file fetched by SelectedValueChanged or Timer1; only its first line, a Base64
        ' string, is used.
        filetxt = System.IO.File.ReadAllLines(variable.cozip & ComboBox1.SelectedItem)

        Dim encryptedBytes() As Byte
        ' Malformed Base64 throws here, and with no Try in this handler the file then stays on
        ' disk.
        encryptedBytes = Convert.FromBase64String(filetxt(0))

        ' The same bytes serve as key and IV; DES needs exactly 8 bytes for each, so setting Key
        ' throws on any other length.
        Dim key = Encoding.UTF8.GetBytes("CHANGEME")
        Dim des = New DESCryptoServiceProvider()
        des.Key = key
        des.IV = key

        Dim decryptor = des.CreateDecryptor()
        Dim decryptedBytes() As Byte
        ' Uses the provider's default mode and padding; wrong key bytes or damaged data usually
        ' fail the padding check and throw.
        decryptedBytes = decryptor.TransformFinalBlock(encryptedBytes, 0, encryptedBytes.Length)

        Dim decryptedText As String
        decryptedText = Encoding.UTF8.GetString(decryptedBytes)
        ' Deleted before the comparison, so each download allows one attempt and another try means
        ' picking the code again.
        File.Delete(variable.cozip & ComboBox1.SelectedItem)
        ' Only an exact, case-sensitive match opens Form186 modally.
        If TextBox1.Text = decryptedText.ToString Then
            Form186.ShowDialog()
        Else
            MsgBox("code de récupération incorect", MsgBoxStyle.Critical)
            Close()
        End If
    End Sub

    Private Sub Form185_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Load never hides TextBox1, so resetting here makes a reopened form start at the picking
        ' step.
        TextBox1.Text = ""
        TextBox1.Hide()
        ' A code file downloaded but not checked would make the next listing fail (CreateDirectory).
        If ComboBox1.SelectedItem IsNot Nothing Then File.Delete(variable.cozip & ComboBox1.SelectedItem)
        ' Clearing drops the selection, so the delete above must run first.
        ComboBox1.Items.Clear()
        Label1.Text = "selectionne un code ?"
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Try
            ' Clears entries that a failed Load may have added before throwing, so the second
            ' listing does not duplicate them.
            ComboBox1.Items.Clear()
            Dim Browser As Net.FtpWebRequest

            Browser = Net.WebRequest.Create(variable.ipserver & "/" & "Utilisateur" & "/" & Form3.TextBox7.Text & "/")
            Browser.Credentials = New Net.NetworkCredential("brirono", variable.passftp)
            Browser.Method = Net.WebRequestMethods.Ftp.ListDirectory


            Using sr As New StreamReader(Browser.GetResponse.GetResponseStream())
            Dim Line = sr.ReadLine
            While Not Line Is Nothing
                ComboBox1.Items.Add(Line)
                IO.Directory.CreateDirectory(variable.cozip & Line)
                ComboBox1.Items.Remove("Dictée")
                ComboBox1.Items.Remove("Dirve")
                ComboBox1.Items.Remove("pc")
                ComboBox1.Items.Remove("co.zip")
                ComboBox1.Items.Remove("index.php")

                ComboBox1.Items.Remove("photo.png")
                ComboBox1.Items.Remove("mail.txt")
                ComboBox1.Items.Remove("setting.txt")
                ComboBox1.Items.Remove("pass.txt")
                ComboBox1.Items.Remove("vérification.txt")
                ComboBox1.Items.Remove("historique.txt")

                Line = sr.ReadLine()
            End While

            If IO.Directory.Exists(variable.cozip & "playlist") Then
                ComboBox1.Items.Remove("playlist")
                For Each folder As String In Directory.GetDirectories(variable.cozip)
                    Dim folderInfo = New IO.FileInfo(folder)
                    IO.Directory.Delete(variable.cozip & folderInfo.Name)
                Next
            Else
                For Each folder As String In Directory.GetDirectories(variable.cozip)
                    Dim folderInfo = New IO.FileInfo(folder)
                    IO.Directory.Delete(variable.cozip & folderInfo.Name)
                Next
            End If
            ComboBox1.Show()
            Button1.Hide()
            sr.Close()
            If ComboBox1.Items.Count = 0 Then
                MsgBox("aucun code de récupération est disponnible", MsgBoxStyle.Critical)
                Close()
            Else
            End If
            End Using
        Catch ex As Exception
            ' Unlike Load, a failure here is final: the error is shown and the form closes.
            MsgBox("impossible de récupérer les codes de récupération: " & ex.Message, MsgBoxStyle.Critical)
            Close()
        End Try
    End Sub
End Class
