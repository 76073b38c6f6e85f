Imports System.IO
Imports System.Net

''' <summary>
''' Form that lists the connected account's Dirve folder on the FTP server, one level deep, and
''' opens the dialog for each file action.
''' </summary>
Public Class Drive
    ' Nom du compte, lu comme Form1 le fait ; Drive2 le lit dans l'initialiseur d'un de ses champs.
    Dim lignescompte() As String = File.ReadAllLines(compteco)
    ''' <summary>
    ''' Field initializers run when the form is constructed, so compteco must already exist with a
    ''' first line; Load reads it again.
    ''' </summary>
    Public tcon As String = lignescompte(0)

    Private Sub Drive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ligne() As String = File.ReadAllLines(théme)
        ' The text line is converted to a number for the comparison, so only 2 selects the dark
        ' colours and non-numeric text throws.
        If ligne(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.ForeColor = Color.White
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
            Label1.ForeColor = Color.White
            For Each bouton As Button In {Button1, Button2, Button3, Button4, Button5}
                bouton.BackColor = Color.FromArgb(64, 64, 64)
                bouton.ForeColor = Color.White
            Next
            ContextMenuStrip1.BackColor = Color.FromArgb(64, 64, 64)
            ContextMenuStrip1.ForeColor = Color.White
        End If
        ' Le compte connecté peut avoir changé depuis la création de la fenêtre.
        tcon = File.ReadAllLines(compteco)(0)
        Me.Text = "Drive - " & tcon
        TextBox1.Text = ""
        ftp()
    End Sub

    ''' <summary>
    ''' Stopping Timer1 keeps a pending retry from listing again after the window closes.
    ''' </summary>
    Private Sub Drive_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Stop()
        ListBox1.Items.Clear()
    End Sub

    ' Fichiers du dossier courant : Dirve/ du compte, ou son sous-dossier TextBox1 ("/nom").
    Public Sub ftp()
        ListBox1.Items.Clear()
        Try
            ' TextBox1 is empty at the root or "/name" in a subfolder, e.g. "/photos" gives
            ' .../Dirve/photos/.
            Dim request As FtpWebRequest = WebRequest.Create(ipserver & "/Utilisateur/" & tcon & "/Dirve" & TextBox1.Text & "/")
            request.Credentials = New NetworkCredential("ftpuser", passftp)
            ' ListDirectory returns bare names, one per line, read until ReadLine returns Nothing.
            request.Method = WebRequestMethods.Ftp.ListDirectory
            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
            Dim nom As String = reader.ReadLine()
            While nom IsNot Nothing
                If nom <> "index.php" Then
                    ListBox1.Items.Add(nom)
                End If
                nom = reader.ReadLine()
            End While
            reader.Close()
            End Using
        Catch ex As Exception
            ' Any failure leaves the list empty and starts Timer1, whose tick calls ftp again;
            ' this repeats until a listing succeeds.
            Timer1.Start()
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopped before retrying, so ftp restarts it only if this attempt fails too.
        Timer1.Stop()
        ftp()
    End Sub

    ' drive7 refuse les points dans un nom de dossier : un nom sans point est un dossier.
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        ' In VB, no selection (Nothing) compares equal to "", so this branch also covers a
        ' double-click with nothing selected and does nothing.
        If ListBox1.SelectedItem = "" Then
        ElseIf TextBox1.Text = "" And Not ListBox1.SelectedItem.ToString.Contains(".") Then
            TextBox1.Text = "/" & ListBox1.SelectedItem
            ftp()
        End If
    End Sub

    'retour au dossier Dirve
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        TextBox1.Text = ""
        ftp()
    End Sub

    'télécharger
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, TéléchargerToolStripMenuItem.Click
        ' Drive3 opens only after a destination folder is confirmed; cancelling the folder dialog
        ' does nothing.
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectionner un fichier", MsgBoxStyle.Exclamation)
        ElseIf FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            Drive3.ShowDialog()
        End If
    End Sub

    'importer
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Drive4.ShowDialog()
        End If
    End Sub

    Private Sub ImporterUnFichierToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImporterUnFichierToolStripMenuItem.Click
        ' Same file picker as Button2, but this menu item opens drive6 instead of Drive4.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            drive6.ShowDialog()
        End If
    End Sub

    'partager
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click, PartagerToolStripMenuItem.Click
        If ListBox1.SelectedItem = "" Then
            MsgBox("merci de selectionner un fichier", MsgBoxStyle.Exclamation)
        Else
            Drive2.ShowDialog()
        End If
    End Sub

    ' drive7 crée le dossier dans Dirve/ : on y revient pour le voir apparaître.
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        TextBox1.Text = ""
        ftp()
        drive7.ShowDialog()
    End Sub
End Class
