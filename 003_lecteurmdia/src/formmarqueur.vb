Imports System.IO

Public Class formmarqueur
    'reprendre un film streaming depuis son marqueur
    ''' <summary>
    ''' Le marqueur est écrit par les minuteurs de Form1: ligne 1 la position affichable, ligne 2
    ''' la position en secondes.
    ''' </summary>
    Dim lignes() As String

    Private Sub formmarqueur_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim linesth() As String = File.ReadAllLines(théme)
        If linesth(0) = 2 Then
            BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
        Else
        End If
        lignes = File.ReadAllLines(marqueur & Filmform.nom & ".txt")
        Text = Filmform.nom
        Label1.Text = "reprendre " & Filmform.nom & " à " & lignes(0) & " ?"
    End Sub

    ''' <summary>
    ''' Lance le film dans Form1 par Filmform (comme son bouton Lire) puis se place au marqueur.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        lire()
        Form1.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = lignes(1)
    End Sub

    'depuis le début
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        lire()
    End Sub

    Sub lire()
        Close()
        Form1.AjoutéUnMarqueurToolStripMenuItem.Enabled = True
        Form1.AjoutéAuFavorisToolStripMenuItem.Enabled = False
        Filmform.Button1.Enabled = False
        Filmform.langfr()
    End Sub
End Class
