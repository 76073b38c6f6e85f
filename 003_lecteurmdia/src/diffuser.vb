Imports System.IO

''' <summary>
''' Cast (menu Diffuser): lists the cast devices found (the Cast stand-in: one pretend device) and
''' sends the media of Form1's player to the chosen one, or stops it.
''' </summary>
Public Class diffuser
    Private Sub diffuser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A first line of 2 in the théme file switches the window to dark colours. An empty file
        ' makes lignes(0) throw.
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Me.ForeColor = Color.White
            ListBox1.BackColor = Color.FromArgb(64, 64, 64)
            ListBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White
        End If
        ' The list is cleared before each search, so reloading the window does not add duplicates.
        ListBox1.Items.Clear()
        For Each appareil As Cast.Appareil In Cast.Appareil.Rechercher()
            ListBox1.Items.Add(appareil)
        Next
        If ListBox1.Items.Count = 0 Then
            Label2.Text = "aucun appareil trouvez"
        Else
            ' Selecting the first device raises SelectedIndexChanged, so etat fills Label2 without
            ' a click.
            ListBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        etat()
    End Sub

    ''' <summary>
    ''' A stopped device shows only its name. Any other state adds the device's URL on a second
    ''' line. The method is called again after Lire and Arreter so the label follows the change.
    ''' </summary>
    Sub etat()
        Dim appareil As Cast.Appareil = ListBox1.SelectedItem
        If appareil Is Nothing Then Exit Sub
        If appareil.Etat = "arrêté" Then
            Label2.Text = appareil.Nom & ": arrêté"
        Else
            Label2.Text = appareil.Nom & ": " & appareil.Etat & vbCrLf & appareil.URL
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim appareil As Cast.Appareil = ListBox1.SelectedItem
        If appareil Is Nothing Then
            MsgBox("merci de selectioner un appareil", MsgBoxStyle.Information)
        ElseIf Form1.AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Or Form1.AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            appareil.Lire(Form1.AxWindowsMediaPlayer1.URL)
            etat()
        Else
            MsgBox("vous n'avez rien l'ançer sur le lecteur", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim appareil As Cast.Appareil = ListBox1.SelectedItem
        ' Without a selection, Stop does nothing and shows no message.
        If appareil IsNot Nothing Then
            appareil.Arreter()
            etat()
        End If
    End Sub
End Class
