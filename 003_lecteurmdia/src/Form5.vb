Imports System.IO

''' <summary>
''' Information about the media loaded in Form1's player (menu "information du média").
''' </summary>
Public Class Form5
    ''' <summary>
    ''' Only the first line of the theme file is read. It is converted to a number for the
    ''' comparison, so a first line of "2" darkens this window and its button, while text that is
    ''' not a number throws before any label is filled.
    ''' </summary>
    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Me.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        End If
        Dim lecteur = Form1.AxWindowsMediaPlayer1
        ' currentMedia is Nothing until something has been loaded into Form1's player. Both
        ' branches overwrite all five labels, so nothing from an earlier opening is left on
        ' screen.
        If lecteur.currentMedia Is Nothing Then
            Label1.Text = "aucun média n'est l'ançer sur le lecteur"
            Label2.Text = ""
            Label3.Text = ""
            Label4.Text = ""
            Label5.Text = ""
        Else
            Label1.Text = "nom: " & lecteur.currentMedia.name
            Label2.Text = "emplacement: " & lecteur.URL
            Label3.Text = "durée: " & lecteur.currentMedia.durationString
            ' Every value is read once, when the form loads, so the position stays fixed while
            ' this window is open.
            Label4.Text = "position: " & lecteur.Ctlcontrols.currentPositionString
            Label5.Text = "volume: " & lecteur.settings.volume & "%"
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
