<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ChromeTabcontrol1 = New ChromeTabcontrol()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.GunaCirclePictureBox1 = New Guna.UI.WinForms.GunaCirclePictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ChromeTabcontrol1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChromeTabcontrol1
        '
        Me.ChromeTabcontrol1.Controls.Add(Me.TabPage6)
        Me.ChromeTabcontrol1.Controls.Add(Me.TabPage1)
        Me.ChromeTabcontrol1.Controls.Add(Me.TabPage2)
        Me.ChromeTabcontrol1.Controls.Add(Me.TabPage3)
        Me.ChromeTabcontrol1.Controls.Add(Me.TabPage4)
        Me.ChromeTabcontrol1.Controls.Add(Me.TabPage5)
        Me.ChromeTabcontrol1.Controls.Add(Me.TabPage18)
        Me.ChromeTabcontrol1.Location = New System.Drawing.Point(0, 0)
        Me.ChromeTabcontrol1.Name = "ChromeTabcontrol1"
        Me.ChromeTabcontrol1.Size = New System.Drawing.Size(624, 441)
        Me.ChromeTabcontrol1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChromeTabcontrol1.SelectedIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label1)
        Me.TabPage6.Controls.Add(Me.ComboBox1)
        Me.TabPage6.Controls.Add(Me.CheckBox1)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Controls.Add(Me.NumericUpDown1)
        Me.TabPage6.Controls.Add(Me.CheckBox2)
        Me.TabPage6.Controls.Add(Me.CheckBox3)
        Me.TabPage6.Controls.Add(Me.CheckBox4)
        Me.TabPage6.Controls.Add(Me.CheckBox5)
        Me.TabPage6.Controls.Add(Me.ComboBox2)
        Me.TabPage6.Controls.Add(Me.Label3)
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.ComboBox3)
        Me.TabPage6.Controls.Add(Me.CheckBox6)
        Me.TabPage6.Controls.Add(Me.Label5)
        Me.TabPage6.Controls.Add(Me.ComboBox4)
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.ComboBox5)
        Me.TabPage6.Controls.Add(Me.Button1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 26)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(616, 411)
        Me.TabPage6.Text = "paramètres"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ListBox1)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.ComboBox6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(616, 411)
        Me.TabPage1.Text = "marqueurs"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.TextBox7)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.TextBox8)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.Button9)
        Me.TabPage2.Controls.Add(Me.Button10)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(616, 411)
        Me.TabPage2.Text = "compte"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GunaCirclePictureBox1)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.Button11)
        Me.TabPage3.Controls.Add(Me.Button12)
        Me.TabPage3.Controls.Add(Me.Button38)
        Me.TabPage3.Controls.Add(Me.CheckBox27)
        Me.TabPage3.Controls.Add(Me.Button13)
        Me.TabPage3.Controls.Add(Me.Button14)
        Me.TabPage3.Controls.Add(Me.Button15)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(616, 411)
        Me.TabPage3.Text = "profils"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label41)
        Me.TabPage4.Controls.Add(Me.ListBox5)
        Me.TabPage4.Controls.Add(Me.Button25)
        Me.TabPage4.Controls.Add(Me.Button26)
        Me.TabPage4.Controls.Add(Me.Button31)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(616, 411)
        Me.TabPage4.Text = "backup"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.Button16)
        Me.TabPage5.Controls.Add(Me.Button17)
        Me.TabPage5.Location = New System.Drawing.Point(4, 26)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(616, 411)
        Me.TabPage5.Text = "configuration"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.ListBox2)
        Me.TabPage18.Controls.Add(Me.Button5)
        Me.TabPage18.Location = New System.Drawing.Point(4, 26)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(616, 411)
        Me.TabPage18.Text = "historique"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "théme:"
        Me.Label1.AutoSize = True
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(260, 15)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"clair", "sombre"})
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(15, 48)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "afficher les notifications"
        Me.CheckBox1.AutoSize = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "volume au démarrage (0 = volume par défaut):"
        Me.Label2.AutoSize = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(260, 76)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(60, 20)
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(15, 108)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Text = "afficher les radios"
        Me.CheckBox2.AutoSize = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(15, 138)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Text = "vérifier les mis a jour au démarrage"
        Me.CheckBox3.AutoSize = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(15, 168)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Text = "demander confirmation avant de quitter"
        Me.CheckBox4.AutoSize = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(15, 198)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Text = "enregistrer la position (marqueur) toutes les:"
        Me.CheckBox5.AutoSize = True
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(290, 196)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Items.AddRange(New Object() {"1", "3", "5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55", "60"})
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(355, 199)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "minutes"
        Me.Label3.AutoSize = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(15, 231)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "interface:"
        Me.Label4.AutoSize = True
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(260, 228)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Items.AddRange(New Object() {"interface classique", "nouvelle interface"})
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(15, 261)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Text = "mis a jour automatique"
        Me.CheckBox6.AutoSize = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(15, 294)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "canal de mis a jour:"
        Me.Label5.AutoSize = True
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(260, 291)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Items.AddRange(New Object() {"stable", "développeur"})
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(15, 324)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "couleur:"
        Me.Label6.AutoSize = True
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(260, 321)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Items.AddRange(New Object() {"orange", "vert", "bleu", "rouge"})
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(15, 358)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 28)
        Me.Button1.Text = "enregistrer"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(15, 15)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(350, 300)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(380, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "nombre de marqueur: 0"
        Me.Label7.AutoSize = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(380, 45)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(200, 28)
        Me.Button2.Text = "supprimer le marqueur"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(380, 80)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(200, 28)
        Me.Button3.Text = "supprimer tout les marqueurs"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(15, 330)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "me prévenir a partir de (marqueurs):"
        Me.Label8.AutoSize = True
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(260, 327)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Items.AddRange(New Object() {"3", "5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55", "60"})
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(15, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "vous n'êtes pas connecté"
        Me.Label9.AutoSize = True
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(160, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "0"
        Me.Label21.AutoSize = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(15, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "nom d'utilisateur:"
        Me.Label10.AutoSize = True
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(160, 55)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(200, 20)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(15, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "mots de passe:"
        Me.Label11.AutoSize = True
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(160, 85)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(200, 20)
        Me.TextBox8.UseSystemPasswordChar = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(160, 115)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(200, 28)
        Me.Button6.Text = "se connecter"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(160, 150)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(200, 28)
        Me.Button7.Text = "mots de passe oublié"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(15, 55)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(200, 28)
        Me.Button8.Text = "changer le mots de passe"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(15, 90)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(200, 28)
        Me.Button9.Text = "mes pc"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(15, 125)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(200, 28)
        Me.Button10.Text = "se déconnecter"
        '
        'GunaCirclePictureBox1
        '
        Me.GunaCirclePictureBox1.Location = New System.Drawing.Point(15, 15)
        Me.GunaCirclePictureBox1.Name = "GunaCirclePictureBox1"
        Me.GunaCirclePictureBox1.Size = New System.Drawing.Size(80, 80)
        Me.GunaCirclePictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.GunaCirclePictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(110, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "profil:"
        Me.Label12.AutoSize = True
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(110, 55)
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "nombre de profils: 0"
        Me.Label43.AutoSize = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(15, 110)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(220, 28)
        Me.Button11.Text = "créer un profil"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(15, 145)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(220, 28)
        Me.Button12.Text = "supprimer un profil"
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(15, 180)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(220, 28)
        Me.Button38.Text = "ajouter un mots de passe"
        '
        'CheckBox27
        '
        Me.CheckBox27.Location = New System.Drawing.Point(250, 185)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Text = "supprimer le mots de passe du profil"
        Me.CheckBox27.AutoSize = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(15, 215)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(220, 28)
        Me.Button13.Text = "exporter le profil"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(15, 250)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(220, 28)
        Me.Button14.Text = "importer un profil"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(15, 295)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(220, 28)
        Me.Button15.Text = "contrôle parental"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(15, 15)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "dernière backup:"
        Me.Label41.AutoSize = True
        '
        'ListBox5
        '
        Me.ListBox5.Location = New System.Drawing.Point(15, 40)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(400, 300)
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(430, 40)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(170, 28)
        Me.Button25.Text = "créer une backup"
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(430, 75)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(170, 28)
        Me.Button26.Text = "restaurer la backup"
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(430, 110)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(170, 28)
        Me.Button31.Text = "supprimer la backup"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(15, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "exporter ou importer toute la configuration de lecteur média (fichier .CLM)"
        Me.Label13.AutoSize = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(15, 50)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(220, 28)
        Me.Button16.Text = "exporter la configuration"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(15, 85)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(220, 28)
        Me.Button17.Text = "importer une configuration"
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(15, 15)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(580, 320)
        Me.ListBox2.HorizontalScrollbar = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(15, 345)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(200, 28)
        Me.Button5.Text = "effacer l'historique"
        '
        'FolderBrowserDialog1
        '
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "configuration lecteur média|*.CLM"
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.ChromeTabcontrol1)
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "options"
        Me.ChromeTabcontrol1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ChromeTabcontrol1 As ChromeTabcontrol
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GunaCirclePictureBox1 As Guna.UI.WinForms.GunaCirclePictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
