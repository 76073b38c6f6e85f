Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

''' <summary>
''' Fenêtre des options : paramètres (TabPage6), marqueurs (TabPage1), compte, profils et contrôle
''' parental, backups, configuration, historique (TabPage18, retiré par le contrôle parental).
''' </summary>
Public Class Form3
    ''' <summary>
    ''' Nombre de mots de passe incorect; remis a 0 par le Timer17 de la fenêtre principale.
    ''' </summary>
    Public passeincor As Integer = 0
    ''' <summary>
    ''' Mots de passe du profil préparé par Form201, écrit dans profils\&lt;nom&gt;\passe.txt a la
    ''' fermeture.
    ''' </summary>
    Public profpasstemps As String = ""
    ''' <summary>
    ''' pass.txt du compte (tel qu'il est sur le serveur) en attendant le code de Form141.
    ''' </summary>
    Dim passcompte As String = ""
    ''' <summary>
    ''' Full paths of the marker files, kept in the same order as ListBox1's items, so a list index
    ''' is also an index into this list.
    ''' </summary>
    Dim fichiersmarqueur As New List(Of String)
    Dim minutes() As Integer = {1, 3, 5, 10, 15, 20, 25, 30, 35, 40, 45, 50, 55, 60}
    ''' <summary>
    ''' Choices of ComboBox6; marqueurtemp holds the value itself, not its index.
    ''' </summary>
    Dim seuils() As Integer = {3, 5, 10, 15, 20, 25, 30, 35, 40, 45, 50, 55, 60}

    ''' <summary>
    ''' Returns the first open window of type Form1 or Form136, or Nothing when neither is open;
    ''' callers then act on the default instance of that type.
    ''' </summary>
    Function principal() As Form
        For Each f As Form In Application.OpenForms
            If TypeOf f Is Form1 Or TypeOf f Is Form136 Then Return f
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The window is reused between showings, so every tab is reloaded from the files each time it
    ''' becomes visible, not only on first load.
    ''' </summary>
    Private Sub Form3_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then charger()
    End Sub

    Sub charger()
        Dim theme() As String = File.ReadAllLines(théme)
        If theme(0) = 2 Then noir(Me)
        paramètres()
        marqueurs()
        historiques()
        comptevue()
        profilsvue()
        backups()
        Dim opt() As String = File.ReadAllLines(optioncontrleparantal)
        If opt(3) = 1 Then
            ChromeTabcontrol1.TabPages.Remove(TabPage18)
        ElseIf Not ChromeTabcontrol1.TabPages.Contains(TabPage18) Then
            ChromeTabcontrol1.TabPages.Add(TabPage18)
        End If
    End Sub

    Sub noir(c As Control)
        For Each x As Control In c.Controls
            ' Only these control types get the dark background, but every control gets white text;
            ' the call then recurses into children such as tab pages and panels.
            If TypeOf x Is Button Or TypeOf x Is TextBox Or TypeOf x Is ListBox Or TypeOf x Is ComboBox Or TypeOf x Is NumericUpDown Or TypeOf x Is TabPage Then
                x.BackColor = Color.FromArgb(64, 64, 64)
            End If
            x.ForeColor = Color.White
            noir(x)
        Next
        ' The form's own background is set once, at the top level of the recursion.
        If c Is Me Then Me.BackColor = Color.FromArgb(64, 64, 64)
    End Sub

    '################################ paramètres ################################
    Sub paramètres()
        ' Only the value 2 selects the dark theme (index 1); anything else shows index 0, and
        ' saving writes 2 or 1.
        ComboBox1.SelectedIndex = If(File.ReadAllLines(théme)(0) = 2, 1, 0)
        CheckBox1.Checked = (File.ReadAllLines(notification)(0) = 1)
        Dim s() As String = File.ReadAllLines(settings1)
        ' Val turns an unreadable volume into 0, and the result is clamped to 0..100 so
        ' NumericUpDown1 does not throw for an out-of-range value.
        NumericUpDown1.Value = Math.Max(0, Math.Min(100, Val(s(0))))
        CheckBox2.Checked = (s(1) = 1)
        CheckBox3.Checked = (s(2) = 1)
        CheckBox4.Checked = (s.Length > 4 AndAlso s(4) = 1)
        CheckBox5.Checked = (s.Length > 5 AndAlso s(5) = 1)
        ComboBox2.SelectedIndex = 2
        ' Defaults to index 2 (5 minutes); a saved value is used only if it is one of the listed
        ' minutes, e.g. "15" gives index 4.
        If s.Length > 6 AndAlso Array.IndexOf(minutes, CInt(Val(s(6)))) >= 0 Then ComboBox2.SelectedIndex = Array.IndexOf(minutes, CInt(Val(s(6))))
        ' The stored value is inverted: 0 selects index 1 and any other value index 0, matching
        ' the inverse write in Button1_Click.
        ComboBox3.SelectedIndex = If(File.ReadAllLines(interface1)(0) = 0, 1, 0)
        CheckBox6.Checked = (File.ReadAllLines(fichiermisauto)(0) = 1)
        ComboBox4.SelectedIndex = If(File.ReadAllLines(fichiermisajourdev)(0) = 1, 1, 0)
        Dim c As Integer = Val(File.ReadAllLines(couleur)(0))
        ' Only colours 0 to 3 are accepted; any other value shows index 0.
        ComboBox5.SelectedIndex = If(c >= 0 And c <= 3, c, 0)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim s() As String = File.ReadAllLines(settings1)
        Dim l As New List(Of String)(s)
        While l.Count < 7
            l.Add("0")
        End While
        l(0) = NumericUpDown1.Value
        l(1) = If(CheckBox2.Checked, 1, 0)
        l(2) = If(CheckBox3.Checked, 1, 0)
        l(4) = If(CheckBox4.Checked, 1, 0)
        l(5) = If(CheckBox5.Checked, 1, 0)
        ' Stores the minutes, not the index: index 2 writes 5.
        l(6) = minutes(ComboBox2.SelectedIndex)
        File.WriteAllLines(settings1, l)
        écrire(théme, If(ComboBox1.SelectedIndex = 1, 2, 1))
        écrire(notification, If(CheckBox1.Checked, 1, 0))
        écrire(interface1, If(ComboBox3.SelectedIndex = 1, 0, 1))
        écrire(fichiermisauto, If(CheckBox6.Checked, 1, 0))
        écrire(fichiermisajourdev, ComboBox4.SelectedIndex)
        écrire(couleur, ComboBox5.SelectedIndex)
        ' Nothing is applied to the running player here; every value is only written to its file.
        MsgBox("les paramètres ont êtê enregistrer, ils seront appliquer au prochain démarrage du lecteur", vbInformation)
    End Sub

    ''' <summary>
    ''' Replaces the whole file with a single line holding the value's text.
    ''' </summary>
    Sub écrire(fichier As String, valeur As Object)
        Dim sw As New StreamWriter(fichier)
        sw.WriteLine(valeur)
        sw.Close()
    End Sub

    '################################ marqueurs ################################
    Sub marqueurs()
        ListBox1.Items.Clear()
        fichiersmarqueur.Clear()
        For Each f As String In Directory.GetFiles(marqueur)
            fichiersmarqueur.Add(f)
            ListBox1.Items.Add(Path.GetFileNameWithoutExtension(f))
        Next
        Label7.Text = "nombre de marqueur: " & ListBox1.Items.Count
        Dim sr() As String = File.ReadAllLines(marqueurtemp)
        ' A threshold not in seuils gives IndexOf -1, which Math.Max turns into index 0 (3).
        ComboBox6.SelectedIndex = Math.Max(0, Array.IndexOf(seuils, CInt(Val(sr(0)))))
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex >= 0 Then
            ' The selected index is valid in fichiersmarqueur because both lists are filled
            ' together in marqueurs; the first line of the file is shown as the position.
            Dim l() As String = File.ReadAllLines(fichiersmarqueur(ListBox1.SelectedIndex))
            If l.Length > 0 Then Label7.Text = "position: " & l(0)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ListBox1.SelectedIndex < 0 Then
            MsgBox("merci de selectionnez un marqueur", vbExclamation)
        Else
            File.Delete(fichiersmarqueur(ListBox1.SelectedIndex))
            ' Rebuilding both lists after the delete keeps their indexes aligned.
            marqueurs()
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If MsgBox("voulez vous vraiment supprimer tout les marqueurs ?", vbYesNo) = MsgBoxResult.Yes Then
            ' Deletes every file listed at the last refresh, not files added to the folder since.
            For Each f As String In fichiersmarqueur
                File.Delete(f)
            Next
            marqueurs()
        End If
    End Sub

    Private Sub ComboBox6_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBox6.SelectionChangeCommitted
        écrire(marqueurtemp, seuils(ComboBox6.SelectedIndex))
    End Sub

    '################################ historique ################################
    Sub historiques()
        ListBox2.Items.Clear()
        For Each l As String In File.ReadAllLines(historique)
            If l <> "" Then ListBox2.Items.Add(l)
        Next
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If MsgBox("voulez vous vraiment effacer l'historique ?", vbYesNo) = MsgBoxResult.Yes Then
            Dim p As Form = principal()
            ' The history list shown in whichever main window is open is cleared along with the
            ' file.
            If TypeOf p Is Form1 Then Form1.ListBox1.Items.Clear()
            If TypeOf p Is Form136 Then Form136.ListBox1.Items.Clear()
            Dim sw As New StreamWriter(historique)
            ' The file is left with one empty line, which historiques and Form29 both skip, so the
            ' list shows empty.
            sw.WriteLine()
            sw.Close()
            historiques()
        End If
    End Sub

    '################################ compte ################################
    Sub comptevue()
        ' A first line of 1 in comtpeco2 means an account is connected.
        Dim co As Boolean = (File.ReadAllLines(comtpeco2)(0) = 1)
        Label21.Visible = co
        Label9.Text = If(co, "connecté au compte:", "vous n'êtes pas connecté")
        ' The login fields show only when disconnected, the account buttons only when connected.
        For Each c As Control In New Control() {Label10, TextBox7, Label11, TextBox8, Button6, Button7}
            c.Visible = Not co
        Next
        For Each c As Control In New Control() {Button8, Button9, Button10}
            c.Visible = co
        Next
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The presence of this file is the lockout written after three wrong passwords.
        If File.Exists(compte & "temp.txt") Then
            MsgBox("trop de mots de passe incorect, merci de réesayer plus tard", vbExclamation)
            Exit Sub
        End If
        If TextBox7.Text = "" Or TextBox8.Text = "" Then
            MsgBox("merci d'entrer votre nom d'utilisateur et votre mots de passe", vbExclamation)
            Exit Sub
        End If
        Dim ligne() As String
        ' Any failure of the download or read, including a nonexistent user folder, is reported as
        ' an unknown account or no connection.
        Try
            ' A copy left from an earlier attempt is removed before downloading.
            File.Delete(cozip & "pass.txt")
            My.Computer.Network.DownloadFile(ipsite & "utilisateur/" & TextBox7.Text & "/pass.txt", cozip & "pass.txt")
            ligne = File.ReadAllLines(cozip & "pass.txt")
            File.Delete(cozip & "pass.txt")
        Catch ex As Exception
            MsgBox("le compte: " & TextBox7.Text & " est introuvable ou vous n'êtes pas connecter a internet", vbExclamation)
            Exit Sub
        End Try
        Dim clair As String = ""
        Try
            ' The first line of pass.txt is Base64 DES ciphertext; the same bytes serve as both
            ' key and IV, and the plaintext is compared with the typed password.
            Dim données As Byte() = Convert.FromBase64String(ligne(0))
            Dim key As Byte() = Encoding.UTF8.GetBytes("CHANGEME")
            Dim des As New DESCryptoServiceProvider()
            des.Key = key
            des.IV = key
            Dim d As Byte() = des.CreateDecryptor().TransformFinalBlock(données, 0, données.Length)
            clair = Encoding.UTF8.GetString(d)
        Catch ex As Exception
            ' A decryption failure gives Nothing, which is then handled exactly like a wrong
            ' password.
            clair = Nothing
        End Try
        If clair IsNot Nothing AndAlso clair = TextBox8.Text Then
            ' The still-encrypted line is kept so co7 can store it once Form141 accepts the
            ' emailed code; the login itself completes only there.
            passcompte = ligne(0)
            Form141.ShowDialog()
        Else
            passeincor += 1
            TextBox8.Clear()
            ' On the third wrong password the lockout file is created and the main window's
            ' Timer17 is started.
            If passeincor >= 3 Then
                écrire(compte & "temp.txt", 5)
                Dim p As Form = principal()
                If TypeOf p Is Form1 Then Form1.Timer17.Start()
                If TypeOf p Is Form136 Then Form136.Timer17.Start()
                MsgBox("3 mots de passe incorect, vous pourez vous reconnecter dans 5 minutes", vbExclamation)
            Else
                MsgBox("mots de passe incorect", vbExclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fin de la connexion, appelée par Form141 quand le code reçu par mail est bon.
    ''' </summary>
    Public Sub co7()
        écrire(compteco, TextBox7.Text)
        écrire(comtpeco2, 1)
        ' The stored copy of the account password is replaced by the one just checked.
        File.Delete(compte & "passtemps.txt")
        écrire(compte & "passtemps.txt", passcompte)
        passeincor = 0
        Label21.Text = TextBox7.Text
        TextBox8.Clear()
        Dim p As Form = principal()
        If TypeOf p Is Form1 Then
            Form1.DriveToolStripMenuItem.Visible = True
            Form1.TchatEnLigneToolStripMenuItem.Visible = True
            Try
                ' enregistre ce pc sur le compte (pc/<nom du pc>/)
                Form1.comtpedeco789()
            Catch ex As Exception
            End Try
        End If
        ' Refreshes the tab to the connected layout.
        comptevue()
        MsgBox("vous êtes connecter au compte: " & TextBox7.Text, vbInformation)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If TextBox7.Text = "" Then
            MsgBox("merci d'entrer votre nom d'utilisateur", vbExclamation)
        Else
            Form185.ShowDialog()
        End If
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        passe.ShowDialog()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        pcinfo.ShowDialog()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If MsgBox("voulez vous vous déconnecter du compte: " & Label21.Text & " ?", vbYesNo) = MsgBoxResult.Yes Then
            Dim p As Form = principal()
            If TypeOf p Is Form1 Then Form1.deco()
            If TypeOf p Is Form136 Then
                ' Form136.deco works on the account's archive, fetched anew as its Timer15 fetches
                ' it: what an earlier check left behind is dropped first.
                Array.ForEach(Directory.GetFiles(cozip), AddressOf File.Delete)
                ' The archive is downloaded into the compte folder and extracted into cozip, which
                ' the line above empties first.
                File.Delete(compte & "co.zip")
                My.Computer.Network.DownloadFile(ipserver & "/utilisateur/" & File.ReadAllLines(compteco)(0) & "/co.zip", compte & "co.zip")
                IO.Compression.ZipFile.ExtractToDirectory(compte & "co.zip", cozip)
                File.Delete(compte & "co.zip")
                Form136.deco()
            End If
            Me.Close()
        End If
    End Sub

    '################################ profils ################################
    Function fichierpasse() As String
        ' Password file of the current profile, inside its folder under dosprofils.
        Return dosprofils & nomprofils & "\passe.txt"
    End Function

    Sub profilsvue()
        ' Counts the subfolders of dosprofils as profiles.
        coutprofils = Directory.GetDirectories(dosprofils).Length
        Label43.Text = "nombre de profils: " & coutprofils
        Label12.Text = "profil: " & nomprofils
        Try
            ' The image is copied into a new Bitmap so the stream and the file can be closed; an
            ' absent or unreadable photo leaves the picture unchanged.
            Using fs As New FileStream(dosprofils & nomprofils & "\photo.png", FileMode.Open, FileAccess.Read)
                Using img As Image = Image.FromStream(fs)
                    GunaCirclePictureBox1.Image = New Bitmap(img)
                End Using
            End Using
        Catch ex As Exception
        End Try
        ' While a new password from Form201 is pending, the button text and checkbox are left as
        ' they are.
        If profpasstemps = "" Then
            If File.Exists(fichierpasse()) Then
                Button38.Text = "modifier votre mots de passe"
                CheckBox27.Enabled = True
            Else
                Button38.Text = "ajouter un mots de passe"
                CheckBox27.Enabled = False
            End If
            ' Unchecked here so a password is only deleted, at closing, if the user checks
            ' CheckBox27 again.
            CheckBox27.Checked = False
        End If
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Form198.ShowDialog()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Form199.ShowDialog()
    End Sub

    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        ' Form201 gets 1 when a password exists or one is already pending, otherwise 0.
        Form201.start = If(File.Exists(fichierpasse()) Or profpasstemps <> "", 1, 0)
        Form201.ShowDialog()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Form202.modeimport = 0
        Form202.ShowDialog()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Form202.modeimport = 1
        Form202.ShowDialog()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Form23.ShowDialog()
    End Sub

    '################################ backups ################################
    Sub backups()
        ListBox5.Items.Clear()
        For Each f As String In Directory.GetFiles(mesbacup)
            ListBox5.Items.Add(New FileInfo(f).Name)
        Next
        Dim oui() As String = File.ReadAllLines(lastedbackup)
        If oui(0) = 1 Then
            Label41.Text = "dernière backup: Le " & oui(1) & "/" & oui(2) & "/" & oui(3) & " a " & oui(4) & "h" & oui(5)
            Label41.Show()
            Button25.Text = "modifier la backup"
        Else
            Label41.Hide()
            Button25.Text = "créer une backup"
        End If
        ' Restore and delete are offered only when the backup folder holds at least one file.
        Button26.Visible = ListBox5.Items.Count > 0
        Button31.Visible = ListBox5.Items.Count > 0
    End Sub

    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        Form177.ShowDialog()
    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        If ListBox5.SelectedItem Is Nothing Then
            MsgBox("merci de selectionnez une backup", vbExclamation)
            Exit Sub
        End If
        If MsgBox("voulez vous restaurer la backup: " & ListBox5.SelectedItem & " ?" & vbNewLine & "lecteur média vas se fermer", vbYesNo) = MsgBoxResult.Yes Then
            Dim sw As New StreamWriter(utilitairestemp)
            sw.WriteLine(1)
            sw.WriteLine(mesbacup & ListBox5.SelectedItem)
            sw.Close()
            Process.Start(Application.StartupPath & "\utilitaires.exe")
            End
        End If
    End Sub

    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        If ListBox5.SelectedItem Is Nothing Then
            MsgBox("merci de selectionnez une backup", vbExclamation)
            Exit Sub
        End If
        If MsgBox("voulez vous vraiment supprimer la backup: " & ListBox5.SelectedItem & " ?", vbYesNo) = MsgBoxResult.Yes Then
            File.Delete(mesbacup & ListBox5.SelectedItem)
            backups()
        End If
    End Sub

    '################################ configuration ################################
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            exporterconfig = FolderBrowserDialog1.SelectedPath
            ' lisb5 stays 1 only while the modal Form175 is open, with Form180 shown beside it,
            ' and is reset to 0 afterwards.
            lisb5 = 1
            Form180.Show()
            Form175.ShowDialog()
            lisb5 = 0
            Form180.Close()
        End If
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            importconfig = OpenFileDialog1.FileName
            Form176.ShowDialog()
        End If
    End Sub

    '################################ fermeture ################################
    Private Sub Form3_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' At closing, a pending password from Form201 is written to the profile, which has
        ' priority over a checked CheckBox27; otherwise a checked CheckBox27 deletes the password
        ' file.
        If profpasstemps <> "" Then
            écrire(fichierpasse(), profpasstemps)
            profpasstemps = ""
        ElseIf CheckBox27.Checked Then
            File.Delete(fichierpasse())
        End If
        ' Form1 arrête le Timer19 (backup programmée) avant d'ouvrir les options.
        Dim reel() As String = File.ReadAllLines(fichierconfigbackup)
        ' The scheduled backup timer is restarted only for Form1, and only when the first line of
        ' the backup configuration is above 0.
        If TypeOf principal() Is Form1 AndAlso reel(0) > 0 Then Form1.Timer19.Start()
    End Sub
End Class
