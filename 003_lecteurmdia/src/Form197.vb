' Lets the user pick a profile from the subfolders of dosprofils, then greets them and applies
' that profile's theme. For a profile not marked as default, it also points the shared path
' variables at that profile's folder. Load fills the combo box, and choosing an item drives
' everything else; when there is only one profile, Load selects it and that fires the handler at
' once. The form cancels every close while closea is 1, and only Timer1_Tick sets it to 0. Once
' the form closes, Form4 comes back and Form11 is shown.
Imports System.ComponentModel
Imports System.IO

Public Class Form197
    ''' <summary>
    ''' Close guard: while it is 1, the Closing handler cancels every close request.
    ''' </summary>
    Dim closea = 1


    Private Sub Form197_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form4.Visible = False
        ' Small fixed size that shows only the combo box; equal minimum and maximum sizes stop
        ' resizing.
        Me.Size = New Size(292, 85)
        Me.MaximumSize = New System.Drawing.Size(292, 85)
        Me.MaximizeBox = Me.MaximizeBox
        Me.MinimumSize = New System.Drawing.Size(292, 85)
        Me.MinimizeBox = Me.MinimizeBox

        ' Each subfolder of dosprofils is one profile, listed by its folder name.
        Dim profils() As String = System.IO.Directory.GetDirectories(dosprofils)

        For Each profil As String In profils
            Dim folderInfo As New System.IO.DirectoryInfo(profil)
            ComboBox1.Items.Add(folderInfo.Name)
        Next

        ' With exactly one profile, setting SelectedIndex raises SelectedValueChanged straight
        ' away, so the user skips the choice; with none or several, the user must pick.
        If ComboBox1.Items.Count = 1 Then
            ComboBox1.SelectedIndex = 0
        Else

        End If

    End Sub

    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged


        ' Writes the chosen profile name as the only line of the file at profils, overwriting it.
        Dim writer2 As New System.IO.StreamWriter(profils)
        writer2.WriteLine(ComboBox1.SelectedItem)
        writer2.Close()

        ' Grows the form to make room for the photo and greeting.
        Me.Size = New Size(310, 226)
        Me.MaximumSize = New System.Drawing.Size(310, 226)
        Me.MaximizeBox = Me.MaximizeBox
        Me.MinimumSize = New System.Drawing.Size(310, 226)
        Me.MinimizeBox = Me.MinimizeBox


        Me.Text = "profil de " & ComboBox1.SelectedItem
        ComboBox1.Hide()
        ' Loads photo.png from the profile's folder; the image is disposed in the Closing handler.
        GunaCirclePictureBox1.Image = System.Drawing.Image.FromFile(dosprofils + "/" & ComboBox1.SelectedItem & "/photo.png")
        GunaCirclePictureBox1.Visible = True
        ' Greeting by hour: before 12 gives the morning text, 12 to 18 the afternoon text, 19
        ' onwards the evening text; for example 18:59 has Hour 18 and gives the afternoon text.
        If TimeOfDay.Hour < 12 Then
            Label1.Text = "Bonjour; " & ComboBox1.SelectedItem
            Label1.Show()
        ElseIf TimeOfDay.Hour >= 12 And TimeOfDay.Hour < 19 Then
            Label1.Text = "bonne aprés midi; " & ComboBox1.SelectedItem
            Label1.Show()
        ElseIf TimeOfDay.Hour >= 19 Then
            Label1.Text = "bonsoir; " & ComboBox1.SelectedItem
            Label1.Show()
        End If


        coutprofils = ComboBox1.Items.Count


        Dim data2 As String() = System.IO.File.ReadAllLines(dosprofils + "/" & ComboBox1.SelectedItem & "/default.txt")
        ' The first line of the profile's default.txt is compared with 1 as a number; a value of 1
        ' keeps the current global paths and applies only the name and theme.
        If data2(0) = 1 Then
            nomprofils = ComboBox1.SelectedItem
            Try
                ' A first line of 2 selects the dark grey look; any error reading the file is
                ' swallowed by the Catch, and the default colours stay.
                Dim thème() As String = System.IO.File.ReadAllLines(théme)
                If thème(0) = 2 Then

                    Me.BackColor = Color.FromArgb(64, 64, 64)
                    Label1.BackColor = Color.FromArgb(64, 64, 64)
                    GunaCirclePictureBox1.BackColor = Color.FromArgb(64, 64, 64)
                    Label1.ForeColor = Color.White


                End If
            Catch ex As Exception

            End Try


        Else

            Try

                ' Same theme rule, read from the profile's own théme.txt.
                Dim thème() As String = System.IO.File.ReadAllLines(dosprofils & ComboBox1.SelectedItem & "\théme.txt")
                If thème(0) = 2 Then

                    Me.BackColor = Color.FromArgb(64, 64, 64)
                    Label1.BackColor = Color.FromArgb(64, 64, 64)
                    GunaCirclePictureBox1.BackColor = Color.FromArgb(64, 64, 64)
                    Label1.ForeColor = Color.White

                End If
            Catch ex As Exception

            End Try
            ' From here the shared paths are rebuilt under the profile folder, so later code that
            ' reads these variables works on this profile's files.
            repertoire = dosprofils & ComboBox1.SelectedItem & "\"


            dossérie = repertoire + "\Séries\"

            settings1 = repertoire + "settings1.txt"

            settings2 = repertoire + "settings2.txt"

            settings3 = repertoire + "settings3.txt"

            notification = repertoire + "notification.txt"

            théme = repertoire + "théme.txt"

            historique = repertoire + "historique.txt"

            film = repertoire + "\film\"

            filmhc = film + "film.txt"

            nomprofils = ComboBox1.SelectedItem
            Favoris1 = repertoire + "\Favoris\"

            Favoris2 = repertoire + "favoris.txt"

            setting = film + "setting.txt"

            settings4 = film + "setting 2.txt"

            settings5 = film + "setting 3.txt"

            musique = repertoire + "\musique\"

            musiquepar = musique + "paraméttre.txt"

            startpage = repertoire + "start page.txt"

            discté = repertoire + "\dictée\"

            radio = repertoire + "\radio\"
            like2 = film + "\like\"

            marqueur = repertoire + "\Marqueur\"

            dev = repertoire + "dev.txt"

            portable = repertoire + "\portable\"

            compte = repertoire + "\compte\"

            compteco = compte + "compte.txt"
            comtpeco2 = compte + "connecter.txt"

            localhost = compte + "localhost.txt"
            date1 = compte + "date.txt"
            php = compte + "index.php"
            dictéenligne = discté + "\en Dicté en ligne\"
            dictétemp = repertoire + "dicté temp.txt"
            cozip = compte + "\co\"
            settingcompte = cozip + "/setting.txt"
            imgmusique = repertoire + "img.txt"
            ettt = repertoire + "éditeur de texte.txt"
            marqueurtemp = repertoire + "marqueur temps.txt"
            couleur = repertoire + "color.txt"
            dosparamètres = repertoire + "\paramètres\"

            fichiermisauto = dosparamètres + "mis a jour automatique.txt"

            interface1 = dosparamètres + "interface.txt"

            ' These two paths stay rooted at misajours and configbackup rather than at the profile
            ' folder.
            dosentère = misajours + "\version présédante\"
            utilitairestemp = configbackup + "\utilitaire.txt"

            dosplaylist = repertoire + "\playlist\"
            fichierinstall = repertoire + "\fichierinstall.txt"
            ' dosprofils is reassigned here, so the passe.txt check below uses the new value on
            ' this branch.
            dosprofils = repertoireavis + "profils\"
            profils = repertoireavis + "profils.txt"
            doscontroleparantal = repertoire + "\Contrôle parental\"
            mailcontroleparantal = doscontroleparantal + "\mail.txt"
            passcontroleparantal = doscontroleparantal + "\pass.txt"
            optioncontrleparantal = doscontroleparantal + "\option.txt"
        End If

        ' A passe.txt in the profile folder means a password is needed: the form hides and waits
        ' on Form200 as a modal dialog.
        If File.Exists(dosprofils + "/" & ComboBox1.SelectedItem & "\passe.txt") Then

            Me.Visible = False
            ' The timer is not started here. Form200 starts it once the password is right, and
            ' its tick sets closea to 0.
            Form200.ShowDialog()

        Else


            ' Without a password file, the timer's first tick closes the form.
            Timer1.Start()

        End If

    End Sub



    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping the timer first means the tick runs only once.
        Timer1.Stop()
        closea = 0
        ' Mono leaves this window disabled when Form200 shows it during its ShowDialog, and a
        ' disabled window does not close there.
        Enabled = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancels any close, including one the user starts, while closea is 1.
    ''' </summary>
    Private Sub Form197_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

        If closea = 1 Then
            e.Cancel = True
        Else
            ' Releases the photo, then returns to Form4 and shows Form11.
            GunaCirclePictureBox1.Image.Dispose()
            Form4.Visible = True
            Form11.Visible = False
            Form11.Show()

        End If
    End Sub
End Class
