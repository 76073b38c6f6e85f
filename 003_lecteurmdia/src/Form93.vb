Imports System.IO

''' <summary>
''' Adds a bookmark for the media in Form1's player: marqueur\&lt;media name&gt;.txt holding the
''' position text then the position in seconds, as Form1's autosave timers write it.
''' </summary>
Public Class Form93
    Private Sub Form93_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Me.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
        End If
        Label1.Text = "ajouter un marqueur a: " & Form1.AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString & vbCrLf & "pour: " & Form1.AxWindowsMediaPlayer1.currentMedia.name
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sw As New StreamWriter(marqueur & "\" & Form1.AxWindowsMediaPlayer1.currentMedia.name & ".txt")
        sw.WriteLine(Form1.AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString)
        sw.WriteLine(Form1.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
        sw.Close()
        MsgBox("le marqueur a bien êtê ajouter", MsgBoxStyle.Information)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
