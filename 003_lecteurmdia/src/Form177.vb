Imports System.IO

''' <summary>
''' Fenêtre de backup ouverte par Form3 (Button25). Enregistre la backup programmée dans
''' configuration.txt, lu par le Timer19 de Form1 : ligne 1 = 0 (une seule fois), 1 (tous les
''' jours) ou 2 (tous les mois), ligne 2 = heure, ligne 3 = minute, ligne 4 = jour du mois,
''' ligne 5 = notifications (0 aucune, 1 au début, 2 a la fin, 3 les deux). Lance ensuite la
''' backup tout de suite (Form182, Form178 ou Form179), qui referme cette fenêtre.
''' </summary>
Public Class Form177
    Private Sub Form177_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim coloeur() As String = File.ReadAllLines(théme)
        If coloeur(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            For Each c As Control In Controls
                c.ForeColor = Color.White
                If Not TypeOf c Is Label Then c.BackColor = Color.FromArgb(64, 64, 64)
            Next
        End If
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        NumericUpDown1.Value = TimeOfDay.Hour
        NumericUpDown2.Value = TimeOfDay.Minute
        NumericUpDown3.Value = Today.Day
        Dim reel() As String = File.ReadAllLines(fichierconfigbackup)
        ' configuration.txt est créé avec 3 lignes a 0 : rien a reprendre tant qu'il n'en a pas 5.
        If reel.Length >= 5 Then
            ComboBox1.SelectedIndex = reel(0)
            NumericUpDown1.Value = reel(1)
            NumericUpDown2.Value = reel(2)
            NumericUpDown3.Value = reel(3)
            ComboBox2.SelectedIndex = reel(4)
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        NumericUpDown1.Enabled = ComboBox1.SelectedIndex > 0
        NumericUpDown2.Enabled = ComboBox1.SelectedIndex > 0
        NumericUpDown3.Enabled = ComboBox1.SelectedIndex = 2
        ComboBox2.Enabled = ComboBox1.SelectedIndex > 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sw As New StreamWriter(fichierconfigbackup)
        sw.WriteLine(ComboBox1.SelectedIndex)
        sw.WriteLine(NumericUpDown1.Value)
        sw.WriteLine(NumericUpDown2.Value)
        sw.WriteLine(NumericUpDown3.Value)
        sw.WriteLine(ComboBox2.SelectedIndex)
        sw.Close()
        If ComboBox1.SelectedIndex = 1 Then
            Form178.ShowDialog()
        ElseIf ComboBox1.SelectedIndex = 2 Then
            Form179.ShowDialog()
        Else
            Form182.ShowDialog()
        End If
    End Sub
End Class
