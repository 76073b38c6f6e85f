Imports System.IO

Public Class Form9
    'option du mini lecteur: settings2 = volume, toujours au premier plan, liste des radios
    Private Sub Form9_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim them() As String = File.ReadAllLines(théme)
        If them(0) = 2 Then
            BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            CheckBox1.ForeColor = Color.White
            CheckBox2.ForeColor = Color.White
            NumericUpDown1.BackColor = Color.FromArgb(64, 64, 64)
            NumericUpDown1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
        Else
        End If
        Dim lines() As String = File.ReadAllLines(settings2)
        NumericUpDown1.Value = lines(0)
        CheckBox1.Checked = (lines(1) = 1)
        CheckBox2.Checked = (lines(2) = 1)
    End Sub

    ''' <summary>
    ''' Réécrit les trois lignes de settings2 dans l'ordre que Form8_Load lit, puis les applique au
    ''' mini lecteur ouvert (un volume de 0 garde le volume actuel, comme au chargement).
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sw As New StreamWriter(settings2)
        sw.WriteLine(CInt(NumericUpDown1.Value))
        If CheckBox1.Checked = True Then
            sw.WriteLine(1)
        Else
            sw.WriteLine(0)
        End If
        If CheckBox2.Checked = True Then
            sw.WriteLine(1)
        Else
            sw.WriteLine(0)
        End If
        sw.Close()
        If NumericUpDown1.Value <> 0 Then
            Form8.AxWindowsMediaPlayer1.settings.volume = CInt(NumericUpDown1.Value)
            Form8.Label1.Text = "volume: " & Form8.AxWindowsMediaPlayer1.settings.volume & "%"
        End If
        Form8.TopMost = CheckBox1.Checked
        If CheckBox2.Checked = True Then
            Form8.ComboBox1.Show()
        Else
            Form8.ComboBox1.Hide()
        End If
        MsgBox("les paramétre ont bien êtê enregisterer", MsgBoxStyle.Information)
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
