Imports System.IO
Imports WMPLib

''' <summary>
''' Dictation player. The file names in the dictée folder fill ComboBox1, AxWindowsMediaPlayer1
''' plays the chosen one, and the Play and Pause menu items follow the player state.
''' </summary>
Public Class Form21
    Private Sub Form21_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ligne() As String = File.ReadAllLines(théme)
        If ligne(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.ForeColor = Color.White
            MenuStrip1.BackColor = Color.FromArgb(64, 64, 64)
            MenuStrip1.ForeColor = Color.White
            For Each element As ToolStripMenuItem In {FichierToolStripMenuItem, DictéToolStripMenuItem, SupprimerUneDictéeToolStripMenuItem, LireUnTexteToolStripMenuItem, LectureToolStripMenuItem, PlayToolStripMenuItem, PausseToolStripMenuItem, QuitterToolStripMenuItem, QuitterLaDictéeToolStripMenuItem, ToutQuitterToolStripMenuItem}
                element.BackColor = Color.FromArgb(64, 64, 64)
                element.ForeColor = Color.White
            Next
        End If
        ' Ligne 6 du contrôle parental (Form22) : 1 bloque le dictée store.
        Dim controle() As String = File.ReadAllLines(optioncontrleparantal)
        If controle(5) = 1 Then
            DictéToolStripMenuItem.Visible = False
        Else
            DictéToolStripMenuItem.Visible = True
        End If
        ' Les dictées locales : les fichiers du dossier dictée\ (Form150 y télécharge, Form80 y supprime).
        ComboBox1.Items.Clear()
        ' Only the names are listed, not the full paths. Play rebuilds each path as discté & name,
        ' so discté must end with a path separator. An empty folder leaves the list empty.
        For Each fichier As String In Directory.GetFiles(discté)
            Dim fi As New FileInfo(fichier)
            ComboBox1.Items.Add(fi.Name)
        Next
        ' Starting state with nothing playing: Play is enabled, Pause is disabled and the play
        ' picture is shown. PlayStateChange keeps these in step from then on.
        PlayToolStripMenuItem.Enabled = True
        PausseToolStripMenuItem.Enabled = False
        PictureBox3.Show()
    End Sub

    Private Sub PlayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlayToolStripMenuItem.Click, PictureBox3.Click
        ' With no selection, SelectedItem is Nothing, which VB string comparison treats as equal
        ' to "", so the message is shown instead of playing.
        If ComboBox1.SelectedItem = "" Then
            MsgBox("merci de selectionner une dictée", MsgBoxStyle.Exclamation)
        ElseIf AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPaused Then
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        Else
            AxWindowsMediaPlayer1.URL = discté & ComboBox1.SelectedItem
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If
    End Sub

    Private Sub PausseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PausseToolStripMenuItem.Click
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
    End Sub

    ' Une autre dictée choisie repart du début au prochain play.
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Stopping raises PlayStateChange with wmppsStopped, which shows PictureBox3 again and
        ' re-enables Play.
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
    End Sub

    Private Sub AxWindowsMediaPlayer1_PlayStateChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWindowsMediaPlayer1.PlayStateChange
        ' Only the playing, paused, stopped and ended states change the menu. Other states, such
        ' as buffering or transitioning, leave it as it was.
        If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Then
            PictureBox3.Hide()
            PlayToolStripMenuItem.Enabled = False
            PausseToolStripMenuItem.Enabled = True
        ElseIf AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPaused Then
            PlayToolStripMenuItem.Enabled = True
            PausseToolStripMenuItem.Enabled = False
        ElseIf AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsStopped Or AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsMediaEnded Then
            PictureBox3.Show()
            PlayToolStripMenuItem.Enabled = True
            PausseToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub DictéToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DictéToolStripMenuItem.Click
        Form150.ShowDialog()
    End Sub

    Private Sub SupprimerUneDictéeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerUneDictéeToolStripMenuItem.Click
        Form80.ShowDialog()
    End Sub

    ' Form28 lit un texte à voix haute (volume, vitesse) : de quoi faire une dictée d'un texte.
    ' Il se cache en quittant, sans rouvrir de fenêtre principale : Form21 reste derrière lui.
    Private Sub LireUnTexteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LireUnTexteToolStripMenuItem.Click
        Form28.Show()
    End Sub

    ' Retour à l'interface qui a ouvert la dictée (interface.txt : 0 = Form136, sinon Form1).
    Private Sub QuitterLaDictéeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterLaDictéeToolStripMenuItem.Click
        ' Hide does not raise Closing, so the exit confirmation and the shutdown steps of
        ' Form21_Closing are skipped, and this instance stays alive for the next dictation.
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Dim lignes() As String = File.ReadAllLines(interface1)
        If lignes(0) = 0 Then
            Form136.Show()
        Else
            Form1.Show()
        End If
        Me.Hide()
    End Sub

    Private Sub ToutQuitterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToutQuitterToolStripMenuItem.Click
        ' Goes through Form21_Closing, so the confirmation and the shutdown steps below run.
        Me.Close()
    End Sub

    ' La fenêtre principale est cachée pendant la dictée : fermer Form21 quitte le lecteur.
    Private Sub Form21_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim settings() As String = File.ReadAllLines(settings1)
        ' When the fifth line of the settings file is 1, the user must confirm. Answering No
        ' cancels the close and leaves everything running.
        If settings(4) = 1 Then
            If MsgBox("voulez vous vraiment quitter ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
                Return
            End If
        End If
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        ' The file at lançer is overwritten with a single line, 0, before the closing screen is
        ' shown.
        Dim fermatureallume As New StreamWriter(lançer)
        fermatureallume.WriteLine(0)
        fermatureallume.Close()
        ' The tray icon on Form1 is hidden here because Form1 itself is not closed by this path.
        Form1.NotifyIcon1.Visible = False
        fermature.Show()
        Me.Hide()
    End Sub
End Class
