Imports System.IO

''' <summary>
''' History: the lines of historique.txt ("name : date : time"). Lire plays the chosen entry in
''' Form1: a radio station of ComboBox1 by selecting it, a file by its name in the folder of the
''' last file opened (OpenFileDialog2), since the history keeps only the media name.
''' </summary>
Public Class Form29
    Private Sub Form29_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
        End If
        ListBox1.Items.Clear()
        For Each ligne As String In File.ReadAllLines(historique)
            If ligne <> "" Then ListBox1.Items.Add(ligne)
        Next
        Button1.Enabled = False
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Button1.Enabled = ListBox1.SelectedIndex >= 0
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        If ListBox1.SelectedIndex >= 0 Then lire()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        lire()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Sub lire()
        ' The name is everything before the last two " : " parts (date and time).
        Dim parties As String() = Split(ListBox1.SelectedItem.ToString, " : ")
        Dim nom As String = ListBox1.SelectedItem.ToString
        If parties.Length >= 3 Then nom = String.Join(" : ", parties, 0, parties.Length - 2)
        If Form1.ComboBox1.Items.Contains(nom) Then
            ' Selecting the station starts it through Form1's SelectedValueChanged handler; the
            ' station already selected is started again the way that handler does.
            If Form1.ComboBox1.SelectedItem = nom Then
                Dim notif As String() = File.ReadAllLines(notification)
                If notif(0) = 1 Then
                    Form1.langfr2()
                ElseIf notif(0) = 0 Then
                    Form1.langfr4()
                End If
            Else
                Form1.ComboBox1.SelectedItem = nom
            End If
            Me.Close()
            Exit Sub
        End If
        Dim dossier As String = ""
        If Form1.OpenFileDialog2.FileName <> "" Then dossier = Path.GetDirectoryName(Form1.OpenFileDialog2.FileName)
        Dim trouve As String = ""
        If dossier <> "" AndAlso Directory.Exists(dossier) Then
            For Each fichier As String In Directory.GetFiles(dossier)
                If Path.GetFileNameWithoutExtension(fichier) = nom Then
                    trouve = fichier
                    Exit For
                End If
            Next
        End If
        If trouve = "" Then
            MsgBox("le fichier: " & nom & " a êtê déplacer ou supprimer", MsgBoxStyle.Information)
        Else
            Form1.AxWindowsMediaPlayer1.Ctlcontrols.stop()
            Form1.AxWindowsMediaPlayer1.currentPlaylist.clear()
            Form1.TextBox1.Clear()
            Form1.OpenFileDialog2.FileName = trouve
            Form1.ouvrir()
            Me.Close()
        End If
    End Sub
End Class
