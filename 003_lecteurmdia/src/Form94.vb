Imports System.IO

''' <summary>
''' Opened by Form1 (or Form136) when the file being opened has a bookmark: the probe player
''' AxWindowsMediaPlayer2 holds the file and OpenFileDialog2.FileName its path. Resume at the
''' bookmark's position or start over; either way the opener's ouvrir() opens the file.
''' </summary>
Public Class Form94
    Dim position As Double = 0

    ''' <summary>Form136 is the main window when it is open (interface.txt = 0), else Form1.</summary>
    Private Function parForm136() As Boolean
        Return Application.OpenForms("Form136") IsNot Nothing
    End Function

    Private Sub Form94_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Me.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
        End If
        Dim nom As String
        If parForm136() Then
            nom = Form136.AxWindowsMediaPlayer2.currentMedia.name
        Else
            nom = Form1.AxWindowsMediaPlayer2.currentMedia.name
        End If
        ' Line 1 is the position text, line 2 the position in seconds (Form1's autosave timers,
        ' Form93).
        Dim marque As String() = File.ReadAllLines(marqueur & nom & ".txt")
        position = CDbl(marque(1))
        Label1.Text = "un marqueur a êtê trouvez pour: " & nom & vbCrLf & "voulez-vous reprendre la lecture a: " & marque(0) & " ?"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If parForm136() Then
            Form136.ouvrir()
            Form136.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = position
        Else
            Form1.ouvrir()
            Form1.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = position
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If parForm136() Then
            Form136.ouvrir()
        Else
            Form1.ouvrir()
        End If
        Me.Close()
    End Sub
End Class
