Partial Class Form28
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form28))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OuvrirUnTexteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolumeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.A10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A30ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A40ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem38 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem39 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem40 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem41 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A50ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem42 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem43 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem44 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem45 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem46 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem47 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem48 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem49 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem51 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A60ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem52 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem53 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem54 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem55 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem56 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem57 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem58 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem59 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem60 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem61 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A70ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem62 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem63 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem64 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem65 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem66 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem67 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem68 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem69 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem70 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem71 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A80ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem72 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem73 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem74 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem75 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem76 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem77 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem78 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem79 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem80 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem81 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A90ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem82 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem83 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem84 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem85 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem86 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem87 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem88 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem89 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem90 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem91 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem92 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem93 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem94 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem95 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem96 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem97 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem98 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem99 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem101 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VitesseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VitesseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem102 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem103 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem104 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem105 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem106 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem107 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem108 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem109 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem110 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem111 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Vitesse0ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VitesseToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem112 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem113 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem114 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem115 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem116 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem117 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem118 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem119 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem120 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem121 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitterLireUnTexteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToutQuitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FenêtreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimiserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.AllowDrop = True
        Me.TextBox1.Location = New System.Drawing.Point(0, 27)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(504, 368)
        Me.TextBox1.TabIndex = 0
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Location = New System.Drawing.Point(5, 419)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(182, 45)
        Me.TrackBar1.TabIndex = 1
        Me.TrackBar1.Value = 50
        '
        'TrackBar2
        '
        Me.TrackBar2.LargeChange = 1
        Me.TrackBar2.Location = New System.Drawing.Point(193, 419)
        Me.TrackBar2.Minimum = -10
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(165, 45)
        Me.TrackBar2.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(364, 398)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(135, 28)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Lire"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(364, 435)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(135, 29)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "éffacer le texte"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(88, 447)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(266, 446)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Label1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(67, 398)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "volume:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(248, 398)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "vitesse"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichierToolStripMenuItem, Me.OptionToolStripMenuItem, Me.FenêtreToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(504, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FichierToolStripMenuItem
        '
        Me.FichierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OuvrirUnTexteToolStripMenuItem})
        Me.FichierToolStripMenuItem.Image = CType(resources.GetObject("FichierToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FichierToolStripMenuItem.Name = "FichierToolStripMenuItem"
        Me.FichierToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.FichierToolStripMenuItem.Text = "fichier"
        '
        'OuvrirUnTexteToolStripMenuItem
        '
        Me.OuvrirUnTexteToolStripMenuItem.Image = CType(resources.GetObject("OuvrirUnTexteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OuvrirUnTexteToolStripMenuItem.Name = "OuvrirUnTexteToolStripMenuItem"
        Me.OuvrirUnTexteToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.OuvrirUnTexteToolStripMenuItem.Text = "ouvrir un texte"
        '
        'OptionToolStripMenuItem
        '
        Me.OptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VolumeToolStripMenuItem, Me.VitesseToolStripMenuItem, Me.ToolStripSeparator1, Me.QuitterToolStripMenuItem})
        Me.OptionToolStripMenuItem.Image = CType(resources.GetObject("OptionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        Me.OptionToolStripMenuItem.Size = New System.Drawing.Size(70, 20)
        Me.OptionToolStripMenuItem.Text = "option"
        '
        'VolumeToolStripMenuItem
        '
        Me.VolumeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.A10ToolStripMenuItem, Me.A20ToolStripMenuItem, Me.A30ToolStripMenuItem, Me.A40ToolStripMenuItem, Me.A50ToolStripMenuItem, Me.A60ToolStripMenuItem, Me.A70ToolStripMenuItem, Me.A80ToolStripMenuItem, Me.A90ToolStripMenuItem, Me.A100ToolStripMenuItem})
        Me.VolumeToolStripMenuItem.Image = CType(resources.GetObject("VolumeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VolumeToolStripMenuItem.Name = "VolumeToolStripMenuItem"
        Me.VolumeToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.VolumeToolStripMenuItem.Text = "volume"
        '
        'A10ToolStripMenuItem
        '
        Me.A10ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11})
        Me.A10ToolStripMenuItem.Image = CType(resources.GetObject("A10ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.A10ToolStripMenuItem.Name = "A10ToolStripMenuItem"
        Me.A10ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.A10ToolStripMenuItem.Text = "1 a 10%"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem2.Text = "1%"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem3.Text = "2%"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem4.Text = "3%"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem5.Text = "4%"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem6.Text = "5%"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = CType(resources.GetObject("ToolStripMenuItem7.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem7.Text = "6%"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = CType(resources.GetObject("ToolStripMenuItem8.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem8.Text = "7%"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Image = CType(resources.GetObject("ToolStripMenuItem9.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem9.Text = "8%"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Image = CType(resources.GetObject("ToolStripMenuItem10.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem10.Text = "9%"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Image = CType(resources.GetObject("ToolStripMenuItem11.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem11.Text = "10%"
        '
        'A20ToolStripMenuItem
        '
        Me.A20ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripMenuItem20, Me.ToolStripMenuItem21})
        Me.A20ToolStripMenuItem.Image = CType(resources.GetObject("A20ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.A20ToolStripMenuItem.Name = "A20ToolStripMenuItem"
        Me.A20ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.A20ToolStripMenuItem.Text = "11 a 20%"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Image = CType(resources.GetObject("ToolStripMenuItem12.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem12.Text = "11%"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Image = CType(resources.GetObject("ToolStripMenuItem13.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem13.Text = "12%"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Image = CType(resources.GetObject("ToolStripMenuItem14.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem14.Text = "13%"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Image = CType(resources.GetObject("ToolStripMenuItem15.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem15.Text = "14%"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Image = CType(resources.GetObject("ToolStripMenuItem16.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem16.Text = "15%"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Image = CType(resources.GetObject("ToolStripMenuItem17.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem17.Text = "16%"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Image = CType(resources.GetObject("ToolStripMenuItem18.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem18.Text = "17%"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Image = CType(resources.GetObject("ToolStripMenuItem19.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem19.Text = "18%"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Image = CType(resources.GetObject("ToolStripMenuItem20.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem20.Text = "19%"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Image = CType(resources.GetObject("ToolStripMenuItem21.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem21.Text = "20%"
        '
        'A30ToolStripMenuItem
        '
        Me.A30ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem22, Me.ToolStripMenuItem23, Me.ToolStripMenuItem24, Me.ToolStripMenuItem25, Me.ToolStripMenuItem26, Me.ToolStripMenuItem27, Me.ToolStripMenuItem28, Me.ToolStripMenuItem29, Me.ToolStripMenuItem30, Me.ToolStripMenuItem31})
        Me.A30ToolStripMenuItem.Image = CType(resources.GetObject("A30ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.A30ToolStripMenuItem.Name = "A30ToolStripMenuItem"
        Me.A30ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.A30ToolStripMenuItem.Text = "21 a 30%"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Image = CType(resources.GetObject("ToolStripMenuItem22.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem22.Text = "21%"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Image = CType(resources.GetObject("ToolStripMenuItem23.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem23.Text = "22%"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Image = CType(resources.GetObject("ToolStripMenuItem24.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem24.Text = "23%"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Image = CType(resources.GetObject("ToolStripMenuItem25.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem25.Text = "24%"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Image = CType(resources.GetObject("ToolStripMenuItem26.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem26.Text = "25%"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Image = CType(resources.GetObject("ToolStripMenuItem27.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem27.Text = "26%"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Image = CType(resources.GetObject("ToolStripMenuItem28.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem28.Text = "27%"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Image = CType(resources.GetObject("ToolStripMenuItem29.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem29.Text = "28%"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Image = CType(resources.GetObject("ToolStripMenuItem30.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem30.Text = "29%"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Image = CType(resources.GetObject("ToolStripMenuItem31.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem31.Text = "30%"
        '
        'A40ToolStripMenuItem
        '
        Me.A40ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem32, Me.ToolStripMenuItem33, Me.ToolStripMenuItem34, Me.ToolStripMenuItem35, Me.ToolStripMenuItem36, Me.ToolStripMenuItem37, Me.ToolStripMenuItem38, Me.ToolStripMenuItem39, Me.ToolStripMenuItem40, Me.ToolStripMenuItem41})
        Me.A40ToolStripMenuItem.Image = CType(resources.GetObject("A40ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.A40ToolStripMenuItem.Name = "A40ToolStripMenuItem"
        Me.A40ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.A40ToolStripMenuItem.Text = "31 a 40%"
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.Image = CType(resources.GetObject("ToolStripMenuItem32.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem32.Text = "31%"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Image = CType(resources.GetObject("ToolStripMenuItem33.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem33.Text = "32%"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Image = CType(resources.GetObject("ToolStripMenuItem34.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem34.Text = "33%"
        '
        'ToolStripMenuItem35
        '
        Me.ToolStripMenuItem35.Image = CType(resources.GetObject("ToolStripMenuItem35.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem35.Text = "34%"
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.Image = CType(resources.GetObject("ToolStripMenuItem36.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem36.Text = "35%"
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.Image = CType(resources.GetObject("ToolStripMenuItem37.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.ToolStripMenuItem37.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem37.Text = "36%"
        '
        'ToolStripMenuItem38
        '
        Me.ToolStripMenuItem38.Image = CType(resources.GetObject("ToolStripMenuItem38.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem38.Name = "ToolStripMenuItem38"
        Me.ToolStripMenuItem38.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem38.Text = "37%"
        '
        'ToolStripMenuItem39
        '
        Me.ToolStripMenuItem39.Image = CType(resources.GetObject("ToolStripMenuItem39.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem39.Name = "ToolStripMenuItem39"
        Me.ToolStripMenuItem39.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem39.Text = "38%"
        '
        'ToolStripMenuItem40
        '
        Me.ToolStripMenuItem40.Image = CType(resources.GetObject("ToolStripMenuItem40.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem40.Name = "ToolStripMenuItem40"
        Me.ToolStripMenuItem40.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem40.Text = "39%"
        '
        'ToolStripMenuItem41
        '
        Me.ToolStripMenuItem41.Image = CType(resources.GetObject("ToolStripMenuItem41.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
        Me.ToolStripMenuItem41.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem41.Text = "40%"
        '
        'A50ToolStripMenuItem
        '
        Me.A50ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem42, Me.ToolStripMenuItem43, Me.ToolStripMenuItem44, Me.ToolStripMenuItem45, Me.ToolStripMenuItem46, Me.ToolStripMenuItem47, Me.ToolStripMenuItem48, Me.ToolStripMenuItem49, Me.ToolStripMenuItem50, Me.ToolStripMenuItem51})
        Me.A50ToolStripMenuItem.Image = CType(resources.GetObject("A50ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.A50ToolStripMenuItem.Name = "A50ToolStripMenuItem"
        Me.A50ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.A50ToolStripMenuItem.Text = "41 a 50%"
        '
        'ToolStripMenuItem42
        '
        Me.ToolStripMenuItem42.Image = CType(resources.GetObject("ToolStripMenuItem42.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem42.Name = "ToolStripMenuItem42"
        Me.ToolStripMenuItem42.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem42.Text = "41%"
        '
        'ToolStripMenuItem43
        '
        Me.ToolStripMenuItem43.Image = CType(resources.GetObject("ToolStripMenuItem43.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem43.Name = "ToolStripMenuItem43"
        Me.ToolStripMenuItem43.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem43.Text = "42%"
        '
        'ToolStripMenuItem44
        '
        Me.ToolStripMenuItem44.Image = CType(resources.GetObject("ToolStripMenuItem44.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem44.Name = "ToolStripMenuItem44"
        Me.ToolStripMenuItem44.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem44.Text = "43%"
        '
        'ToolStripMenuItem45
        '
        Me.ToolStripMenuItem45.Image = CType(resources.GetObject("ToolStripMenuItem45.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem45.Name = "ToolStripMenuItem45"
        Me.ToolStripMenuItem45.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem45.Text = "44%"
        '
        'ToolStripMenuItem46
        '
        Me.ToolStripMenuItem46.Image = CType(resources.GetObject("ToolStripMenuItem46.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem46.Name = "ToolStripMenuItem46"
        Me.ToolStripMenuItem46.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem46.Text = "45%"
        '
        'ToolStripMenuItem47
        '
        Me.ToolStripMenuItem47.Image = CType(resources.GetObject("ToolStripMenuItem47.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem47.Name = "ToolStripMenuItem47"
        Me.ToolStripMenuItem47.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem47.Text = "46%"
        '
        'ToolStripMenuItem48
        '
        Me.ToolStripMenuItem48.Image = CType(resources.GetObject("ToolStripMenuItem48.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem48.Name = "ToolStripMenuItem48"
        Me.ToolStripMenuItem48.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem48.Text = "47%"
        '
        'ToolStripMenuItem49
        '
        Me.ToolStripMenuItem49.Image = CType(resources.GetObject("ToolStripMenuItem49.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem49.Name = "ToolStripMenuItem49"
        Me.ToolStripMenuItem49.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem49.Text = "48%"
        '
        'ToolStripMenuItem50
        '
        Me.ToolStripMenuItem50.Image = CType(resources.GetObject("ToolStripMenuItem50.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem50.Name = "ToolStripMenuItem50"
        Me.ToolStripMenuItem50.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem50.Text = "49%"
        '
        'ToolStripMenuItem51
        '
        Me.ToolStripMenuItem51.Image = CType(resources.GetObject("ToolStripMenuItem51.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem51.Name = "ToolStripMenuItem51"
        Me.ToolStripMenuItem51.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem51.Text = "50%"
        '
        'A60ToolStripMenuItem
        '
        Me.A60ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem52, Me.ToolStripMenuItem53, Me.ToolStripMenuItem54, Me.ToolStripMenuItem55, Me.ToolStripMenuItem56, Me.ToolStripMenuItem57, Me.ToolStripMenuItem58, Me.ToolStripMenuItem59, Me.ToolStripMenuItem60, Me.ToolStripMenuItem61})
        Me.A60ToolStripMenuItem.Image = CType(resources.GetObject("A60ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.A60ToolStripMenuItem.Name = "A60ToolStripMenuItem"
        Me.A60ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.A60ToolStripMenuItem.Text = "51 a 60%"
        '
        'ToolStripMenuItem52
        '
        Me.ToolStripMenuItem52.Image = CType(resources.GetObject("ToolStripMenuItem52.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem52.Name = "ToolStripMenuItem52"
        Me.ToolStripMenuItem52.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem52.Text = "51%"
        '
        'ToolStripMenuItem53
        '
        Me.ToolStripMenuItem53.Image = CType(resources.GetObject("ToolStripMenuItem53.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem53.Name = "ToolStripMenuItem53"
        Me.ToolStripMenuItem53.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem53.Text = "52%"
        '
        'ToolStripMenuItem54
        '
        Me.ToolStripMenuItem54.Image = CType(resources.GetObject("ToolStripMenuItem54.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem54.Name = "ToolStripMenuItem54"
        Me.ToolStripMenuItem54.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem54.Text = "53%"
        '
        'ToolStripMenuItem55
        '
        Me.ToolStripMenuItem55.Image = CType(resources.GetObject("ToolStripMenuItem55.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem55.Name = "ToolStripMenuItem55"
        Me.ToolStripMenuItem55.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem55.Text = "54%"
        '
        'ToolStripMenuItem56
        '
        Me.ToolStripMenuItem56.Image = CType(resources.GetObject("ToolStripMenuItem56.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem56.Name = "ToolStripMenuItem56"
        Me.ToolStripMenuItem56.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem56.Text = "55%"
        '
        'ToolStripMenuItem57
        '
        Me.ToolStripMenuItem57.Image = CType(resources.GetObject("ToolStripMenuItem57.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem57.Name = "ToolStripMenuItem57"
        Me.ToolStripMenuItem57.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem57.Text = "56%"
        '
        'ToolStripMenuItem58
        '
        Me.ToolStripMenuItem58.Image = CType(resources.GetObject("ToolStripMenuItem58.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem58.Name = "ToolStripMenuItem58"
        Me.ToolStripMenuItem58.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem58.Text = "57%"
        '
        'ToolStripMenuItem59
        '
        Me.ToolStripMenuItem59.Image = CType(resources.GetObject("ToolStripMenuItem59.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem59.Name = "ToolStripMenuItem59"
        Me.ToolStripMenuItem59.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem59.Text = "58%"
        '
        'ToolStripMenuItem60
        '
        Me.ToolStripMenuItem60.Image = CType(resources.GetObject("ToolStripMenuItem60.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem60.Name = "ToolStripMenuItem60"
        Me.ToolStripMenuItem60.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem60.Text = "59%"
        '
        'ToolStripMenuItem61
        '
        Me.ToolStripMenuItem61.Image = CType(resources.GetObject("ToolStripMenuItem61.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem61.Name = "ToolStripMenuItem61"
        Me.ToolStripMenuItem61.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem61.Text = "60%"
        '
        'A70ToolStripMenuItem
        '
        Me.A70ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem62, Me.ToolStripMenuItem63, Me.ToolStripMenuItem64, Me.ToolStripMenuItem65, Me.ToolStripMenuItem66, Me.ToolStripMenuItem67, Me.ToolStripMenuItem68, Me.ToolStripMenuItem69, Me.ToolStripMenuItem70, Me.ToolStripMenuItem71})
        Me.A70ToolStripMenuItem.Image = CType(resources.GetObject("A70ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.A70ToolStripMenuItem.Name = "A70ToolStripMenuItem"
        Me.A70ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.A70ToolStripMenuItem.Text = "61 a 70%"
        '
        'ToolStripMenuItem62
        '
        Me.ToolStripMenuItem62.Image = CType(resources.GetObject("ToolStripMenuItem62.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem62.Name = "ToolStripMenuItem62"
        Me.ToolStripMenuItem62.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem62.Text = "61%"
        '
        'ToolStripMenuItem63
        '
        Me.ToolStripMenuItem63.Image = CType(resources.GetObject("ToolStripMenuItem63.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem63.Name = "ToolStripMenuItem63"
        Me.ToolStripMenuItem63.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem63.Text = "62%"
        '
        'ToolStripMenuItem64
        '
        Me.ToolStripMenuItem64.Image = CType(resources.GetObject("ToolStripMenuItem64.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem64.Name = "ToolStripMenuItem64"
        Me.ToolStripMenuItem64.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem64.Text = "63%"
        '
        'ToolStripMenuItem65
        '
        Me.ToolStripMenuItem65.Image = CType(resources.GetObject("ToolStripMenuItem65.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem65.Name = "ToolStripMenuItem65"
        Me.ToolStripMenuItem65.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem65.Text = "64%"
        '
        'ToolStripMenuItem66
        '
        Me.ToolStripMenuItem66.Image = CType(resources.GetObject("ToolStripMenuItem66.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem66.Name = "ToolStripMenuItem66"
        Me.ToolStripMenuItem66.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem66.Text = "65%"
        '
        'ToolStripMenuItem67
        '
        Me.ToolStripMenuItem67.Image = CType(resources.GetObject("ToolStripMenuItem67.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem67.Name = "ToolStripMenuItem67"
        Me.ToolStripMenuItem67.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem67.Text = "66%"
        '
        'ToolStripMenuItem68
        '
        Me.ToolStripMenuItem68.Image = CType(resources.GetObject("ToolStripMenuItem68.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem68.Name = "ToolStripMenuItem68"
        Me.ToolStripMenuItem68.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem68.Text = "67%"
        '
        'ToolStripMenuItem69
        '
        Me.ToolStripMenuItem69.Image = CType(resources.GetObject("ToolStripMenuItem69.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem69.Name = "ToolStripMenuItem69"
        Me.ToolStripMenuItem69.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem69.Text = "68%"
        '
        'ToolStripMenuItem70
        '
        Me.ToolStripMenuItem70.Image = CType(resources.GetObject("ToolStripMenuItem70.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem70.Name = "ToolStripMenuItem70"
        Me.ToolStripMenuItem70.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem70.Text = "69%"
        '
        'ToolStripMenuItem71
        '
        Me.ToolStripMenuItem71.Image = CType(resources.GetObject("ToolStripMenuItem71.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem71.Name = "ToolStripMenuItem71"
        Me.ToolStripMenuItem71.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem71.Text = "70%"
        '
        'A80ToolStripMenuItem
        '
        Me.A80ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem72, Me.ToolStripMenuItem73, Me.ToolStripMenuItem74, Me.ToolStripMenuItem75, Me.ToolStripMenuItem76, Me.ToolStripMenuItem77, Me.ToolStripMenuItem78, Me.ToolStripMenuItem79, Me.ToolStripMenuItem80, Me.ToolStripMenuItem81})
        Me.A80ToolStripMenuItem.Image = CType(resources.GetObject("A80ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.A80ToolStripMenuItem.Name = "A80ToolStripMenuItem"
        Me.A80ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.A80ToolStripMenuItem.Text = "71 a 80%"
        '
        'ToolStripMenuItem72
        '
        Me.ToolStripMenuItem72.Image = CType(resources.GetObject("ToolStripMenuItem72.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem72.Name = "ToolStripMenuItem72"
        Me.ToolStripMenuItem72.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem72.Text = "71%"
        '
        'ToolStripMenuItem73
        '
        Me.ToolStripMenuItem73.Image = CType(resources.GetObject("ToolStripMenuItem73.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem73.Name = "ToolStripMenuItem73"
        Me.ToolStripMenuItem73.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem73.Text = "72%"
        '
        'ToolStripMenuItem74
        '
        Me.ToolStripMenuItem74.Image = CType(resources.GetObject("ToolStripMenuItem74.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem74.Name = "ToolStripMenuItem74"
        Me.ToolStripMenuItem74.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem74.Text = "73%"
        '
        'ToolStripMenuItem75
        '
        Me.ToolStripMenuItem75.Image = CType(resources.GetObject("ToolStripMenuItem75.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem75.Name = "ToolStripMenuItem75"
        Me.ToolStripMenuItem75.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem75.Text = "74%"
        '
        'ToolStripMenuItem76
        '
        Me.ToolStripMenuItem76.Image = CType(resources.GetObject("ToolStripMenuItem76.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem76.Name = "ToolStripMenuItem76"
        Me.ToolStripMenuItem76.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem76.Text = "75%"
        '
        'ToolStripMenuItem77
        '
        Me.ToolStripMenuItem77.Image = CType(resources.GetObject("ToolStripMenuItem77.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem77.Name = "ToolStripMenuItem77"
        Me.ToolStripMenuItem77.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem77.Text = "76%"
        '
        'ToolStripMenuItem78
        '
        Me.ToolStripMenuItem78.Image = CType(resources.GetObject("ToolStripMenuItem78.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem78.Name = "ToolStripMenuItem78"
        Me.ToolStripMenuItem78.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem78.Text = "77%"
        '
        'ToolStripMenuItem79
        '
        Me.ToolStripMenuItem79.Image = CType(resources.GetObject("ToolStripMenuItem79.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem79.Name = "ToolStripMenuItem79"
        Me.ToolStripMenuItem79.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem79.Text = "78%"
        '
        'ToolStripMenuItem80
        '
        Me.ToolStripMenuItem80.Image = CType(resources.GetObject("ToolStripMenuItem80.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem80.Name = "ToolStripMenuItem80"
        Me.ToolStripMenuItem80.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem80.Text = "79%"
        '
        'ToolStripMenuItem81
        '
        Me.ToolStripMenuItem81.Image = CType(resources.GetObject("ToolStripMenuItem81.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem81.Name = "ToolStripMenuItem81"
        Me.ToolStripMenuItem81.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem81.Text = "80%"
        '
        'A90ToolStripMenuItem
        '
        Me.A90ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem82, Me.ToolStripMenuItem83, Me.ToolStripMenuItem84, Me.ToolStripMenuItem85, Me.ToolStripMenuItem86, Me.ToolStripMenuItem87, Me.ToolStripMenuItem88, Me.ToolStripMenuItem89, Me.ToolStripMenuItem90, Me.ToolStripMenuItem91})
        Me.A90ToolStripMenuItem.Image = CType(resources.GetObject("A90ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.A90ToolStripMenuItem.Name = "A90ToolStripMenuItem"
        Me.A90ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.A90ToolStripMenuItem.Text = "81 a 90%"
        '
        'ToolStripMenuItem82
        '
        Me.ToolStripMenuItem82.Image = CType(resources.GetObject("ToolStripMenuItem82.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem82.Name = "ToolStripMenuItem82"
        Me.ToolStripMenuItem82.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem82.Text = "81%"
        '
        'ToolStripMenuItem83
        '
        Me.ToolStripMenuItem83.Image = CType(resources.GetObject("ToolStripMenuItem83.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem83.Name = "ToolStripMenuItem83"
        Me.ToolStripMenuItem83.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem83.Text = "82%"
        '
        'ToolStripMenuItem84
        '
        Me.ToolStripMenuItem84.Image = CType(resources.GetObject("ToolStripMenuItem84.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem84.Name = "ToolStripMenuItem84"
        Me.ToolStripMenuItem84.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem84.Text = "83%"
        '
        'ToolStripMenuItem85
        '
        Me.ToolStripMenuItem85.Image = CType(resources.GetObject("ToolStripMenuItem85.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem85.Name = "ToolStripMenuItem85"
        Me.ToolStripMenuItem85.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem85.Text = "84%"
        '
        'ToolStripMenuItem86
        '
        Me.ToolStripMenuItem86.Image = CType(resources.GetObject("ToolStripMenuItem86.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem86.Name = "ToolStripMenuItem86"
        Me.ToolStripMenuItem86.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem86.Text = "85%"
        '
        'ToolStripMenuItem87
        '
        Me.ToolStripMenuItem87.Image = CType(resources.GetObject("ToolStripMenuItem87.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem87.Name = "ToolStripMenuItem87"
        Me.ToolStripMenuItem87.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem87.Text = "86%"
        '
        'ToolStripMenuItem88
        '
        Me.ToolStripMenuItem88.Image = CType(resources.GetObject("ToolStripMenuItem88.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem88.Name = "ToolStripMenuItem88"
        Me.ToolStripMenuItem88.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem88.Text = "87%"
        '
        'ToolStripMenuItem89
        '
        Me.ToolStripMenuItem89.Image = CType(resources.GetObject("ToolStripMenuItem89.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem89.Name = "ToolStripMenuItem89"
        Me.ToolStripMenuItem89.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem89.Text = "88%"
        '
        'ToolStripMenuItem90
        '
        Me.ToolStripMenuItem90.Image = CType(resources.GetObject("ToolStripMenuItem90.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem90.Name = "ToolStripMenuItem90"
        Me.ToolStripMenuItem90.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem90.Text = "89%"
        '
        'ToolStripMenuItem91
        '
        Me.ToolStripMenuItem91.Image = CType(resources.GetObject("ToolStripMenuItem91.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem91.Name = "ToolStripMenuItem91"
        Me.ToolStripMenuItem91.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem91.Text = "90%"
        '
        'A100ToolStripMenuItem
        '
        Me.A100ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem92, Me.ToolStripMenuItem93, Me.ToolStripMenuItem94, Me.ToolStripMenuItem95, Me.ToolStripMenuItem96, Me.ToolStripMenuItem97, Me.ToolStripMenuItem98, Me.ToolStripMenuItem99, Me.ToolStripMenuItem100, Me.ToolStripMenuItem101})
        Me.A100ToolStripMenuItem.Image = CType(resources.GetObject("A100ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.A100ToolStripMenuItem.Name = "A100ToolStripMenuItem"
        Me.A100ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.A100ToolStripMenuItem.Text = " 91 a 100%"
        '
        'ToolStripMenuItem92
        '
        Me.ToolStripMenuItem92.Image = CType(resources.GetObject("ToolStripMenuItem92.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem92.Name = "ToolStripMenuItem92"
        Me.ToolStripMenuItem92.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem92.Text = "91%"
        '
        'ToolStripMenuItem93
        '
        Me.ToolStripMenuItem93.Image = CType(resources.GetObject("ToolStripMenuItem93.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem93.Name = "ToolStripMenuItem93"
        Me.ToolStripMenuItem93.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem93.Text = "92%"
        '
        'ToolStripMenuItem94
        '
        Me.ToolStripMenuItem94.Image = CType(resources.GetObject("ToolStripMenuItem94.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem94.Name = "ToolStripMenuItem94"
        Me.ToolStripMenuItem94.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem94.Text = "93%"
        '
        'ToolStripMenuItem95
        '
        Me.ToolStripMenuItem95.Image = CType(resources.GetObject("ToolStripMenuItem95.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem95.Name = "ToolStripMenuItem95"
        Me.ToolStripMenuItem95.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem95.Text = "94%"
        '
        'ToolStripMenuItem96
        '
        Me.ToolStripMenuItem96.Image = CType(resources.GetObject("ToolStripMenuItem96.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem96.Name = "ToolStripMenuItem96"
        Me.ToolStripMenuItem96.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem96.Text = "95%"
        '
        'ToolStripMenuItem97
        '
        Me.ToolStripMenuItem97.Image = CType(resources.GetObject("ToolStripMenuItem97.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem97.Name = "ToolStripMenuItem97"
        Me.ToolStripMenuItem97.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem97.Text = "96%"
        '
        'ToolStripMenuItem98
        '
        Me.ToolStripMenuItem98.Image = CType(resources.GetObject("ToolStripMenuItem98.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem98.Name = "ToolStripMenuItem98"
        Me.ToolStripMenuItem98.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem98.Text = "97%"
        '
        'ToolStripMenuItem99
        '
        Me.ToolStripMenuItem99.Image = CType(resources.GetObject("ToolStripMenuItem99.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem99.Name = "ToolStripMenuItem99"
        Me.ToolStripMenuItem99.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem99.Text = "98%"
        '
        'ToolStripMenuItem100
        '
        Me.ToolStripMenuItem100.Image = CType(resources.GetObject("ToolStripMenuItem100.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem100.Name = "ToolStripMenuItem100"
        Me.ToolStripMenuItem100.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem100.Text = "99%"
        '
        'ToolStripMenuItem101
        '
        Me.ToolStripMenuItem101.Image = CType(resources.GetObject("ToolStripMenuItem101.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem101.Name = "ToolStripMenuItem101"
        Me.ToolStripMenuItem101.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem101.Text = "100%"
        '
        'VitesseToolStripMenuItem
        '
        Me.VitesseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VitesseToolStripMenuItem1, Me.Vitesse0ToolStripMenuItem, Me.VitesseToolStripMenuItem2})
        Me.VitesseToolStripMenuItem.Image = CType(resources.GetObject("VitesseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VitesseToolStripMenuItem.Name = "VitesseToolStripMenuItem"
        Me.VitesseToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.VitesseToolStripMenuItem.Text = "vitesse"
        '
        'VitesseToolStripMenuItem1
        '
        Me.VitesseToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem102, Me.ToolStripMenuItem103, Me.ToolStripMenuItem104, Me.ToolStripMenuItem105, Me.ToolStripMenuItem106, Me.ToolStripMenuItem107, Me.ToolStripMenuItem108, Me.ToolStripMenuItem109, Me.ToolStripMenuItem110, Me.ToolStripMenuItem111})
        Me.VitesseToolStripMenuItem1.Image = CType(resources.GetObject("VitesseToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.VitesseToolStripMenuItem1.Name = "VitesseToolStripMenuItem1"
        Me.VitesseToolStripMenuItem1.Size = New System.Drawing.Size(120, 22)
        Me.VitesseToolStripMenuItem1.Text = "vitesse +"
        '
        'ToolStripMenuItem102
        '
        Me.ToolStripMenuItem102.Image = CType(resources.GetObject("ToolStripMenuItem102.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem102.Name = "ToolStripMenuItem102"
        Me.ToolStripMenuItem102.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem102.Text = "1"
        '
        'ToolStripMenuItem103
        '
        Me.ToolStripMenuItem103.Image = CType(resources.GetObject("ToolStripMenuItem103.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem103.Name = "ToolStripMenuItem103"
        Me.ToolStripMenuItem103.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem103.Text = "2"
        '
        'ToolStripMenuItem104
        '
        Me.ToolStripMenuItem104.Image = CType(resources.GetObject("ToolStripMenuItem104.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem104.Name = "ToolStripMenuItem104"
        Me.ToolStripMenuItem104.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem104.Text = "3"
        '
        'ToolStripMenuItem105
        '
        Me.ToolStripMenuItem105.Image = CType(resources.GetObject("ToolStripMenuItem105.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem105.Name = "ToolStripMenuItem105"
        Me.ToolStripMenuItem105.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem105.Text = "4"
        '
        'ToolStripMenuItem106
        '
        Me.ToolStripMenuItem106.Image = CType(resources.GetObject("ToolStripMenuItem106.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem106.Name = "ToolStripMenuItem106"
        Me.ToolStripMenuItem106.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem106.Text = "5"
        '
        'ToolStripMenuItem107
        '
        Me.ToolStripMenuItem107.Image = CType(resources.GetObject("ToolStripMenuItem107.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem107.Name = "ToolStripMenuItem107"
        Me.ToolStripMenuItem107.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem107.Text = "6"
        '
        'ToolStripMenuItem108
        '
        Me.ToolStripMenuItem108.Image = CType(resources.GetObject("ToolStripMenuItem108.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem108.Name = "ToolStripMenuItem108"
        Me.ToolStripMenuItem108.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem108.Text = "7"
        '
        'ToolStripMenuItem109
        '
        Me.ToolStripMenuItem109.Image = CType(resources.GetObject("ToolStripMenuItem109.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem109.Name = "ToolStripMenuItem109"
        Me.ToolStripMenuItem109.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem109.Text = "8"
        '
        'ToolStripMenuItem110
        '
        Me.ToolStripMenuItem110.Image = CType(resources.GetObject("ToolStripMenuItem110.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem110.Name = "ToolStripMenuItem110"
        Me.ToolStripMenuItem110.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem110.Text = "9"
        '
        'ToolStripMenuItem111
        '
        Me.ToolStripMenuItem111.Image = CType(resources.GetObject("ToolStripMenuItem111.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem111.Name = "ToolStripMenuItem111"
        Me.ToolStripMenuItem111.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem111.Text = "10"
        '
        'Vitesse0ToolStripMenuItem
        '
        Me.Vitesse0ToolStripMenuItem.Image = CType(resources.GetObject("Vitesse0ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Vitesse0ToolStripMenuItem.Name = "Vitesse0ToolStripMenuItem"
        Me.Vitesse0ToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.Vitesse0ToolStripMenuItem.Text = "vitesse 0"
        '
        'VitesseToolStripMenuItem2
        '
        Me.VitesseToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem112, Me.ToolStripMenuItem113, Me.ToolStripMenuItem114, Me.ToolStripMenuItem115, Me.ToolStripMenuItem116, Me.ToolStripMenuItem117, Me.ToolStripMenuItem118, Me.ToolStripMenuItem119, Me.ToolStripMenuItem120, Me.ToolStripMenuItem121})
        Me.VitesseToolStripMenuItem2.Image = CType(resources.GetObject("VitesseToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.VitesseToolStripMenuItem2.Name = "VitesseToolStripMenuItem2"
        Me.VitesseToolStripMenuItem2.Size = New System.Drawing.Size(120, 22)
        Me.VitesseToolStripMenuItem2.Text = "vitesse - "
        '
        'ToolStripMenuItem112
        '
        Me.ToolStripMenuItem112.Image = CType(resources.GetObject("ToolStripMenuItem112.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem112.Name = "ToolStripMenuItem112"
        Me.ToolStripMenuItem112.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem112.Text = "1"
        '
        'ToolStripMenuItem113
        '
        Me.ToolStripMenuItem113.Image = CType(resources.GetObject("ToolStripMenuItem113.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem113.Name = "ToolStripMenuItem113"
        Me.ToolStripMenuItem113.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem113.Text = "2"
        '
        'ToolStripMenuItem114
        '
        Me.ToolStripMenuItem114.Image = CType(resources.GetObject("ToolStripMenuItem114.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem114.Name = "ToolStripMenuItem114"
        Me.ToolStripMenuItem114.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem114.Text = "3"
        '
        'ToolStripMenuItem115
        '
        Me.ToolStripMenuItem115.Image = CType(resources.GetObject("ToolStripMenuItem115.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem115.Name = "ToolStripMenuItem115"
        Me.ToolStripMenuItem115.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem115.Text = "4"
        '
        'ToolStripMenuItem116
        '
        Me.ToolStripMenuItem116.Image = CType(resources.GetObject("ToolStripMenuItem116.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem116.Name = "ToolStripMenuItem116"
        Me.ToolStripMenuItem116.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem116.Text = "5"
        '
        'ToolStripMenuItem117
        '
        Me.ToolStripMenuItem117.Image = CType(resources.GetObject("ToolStripMenuItem117.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem117.Name = "ToolStripMenuItem117"
        Me.ToolStripMenuItem117.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem117.Text = "6"
        '
        'ToolStripMenuItem118
        '
        Me.ToolStripMenuItem118.Image = CType(resources.GetObject("ToolStripMenuItem118.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem118.Name = "ToolStripMenuItem118"
        Me.ToolStripMenuItem118.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem118.Text = "7"
        '
        'ToolStripMenuItem119
        '
        Me.ToolStripMenuItem119.Image = CType(resources.GetObject("ToolStripMenuItem119.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem119.Name = "ToolStripMenuItem119"
        Me.ToolStripMenuItem119.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem119.Text = "8"
        '
        'ToolStripMenuItem120
        '
        Me.ToolStripMenuItem120.Image = CType(resources.GetObject("ToolStripMenuItem120.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem120.Name = "ToolStripMenuItem120"
        Me.ToolStripMenuItem120.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem120.Text = "9"
        '
        'ToolStripMenuItem121
        '
        Me.ToolStripMenuItem121.Image = CType(resources.GetObject("ToolStripMenuItem121.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem121.Name = "ToolStripMenuItem121"
        Me.ToolStripMenuItem121.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem121.Text = "10"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'QuitterToolStripMenuItem
        '
        Me.QuitterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitterLireUnTexteToolStripMenuItem, Me.ToutQuitterToolStripMenuItem})
        Me.QuitterToolStripMenuItem.Image = CType(resources.GetObject("QuitterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QuitterToolStripMenuItem.Name = "QuitterToolStripMenuItem"
        Me.QuitterToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.QuitterToolStripMenuItem.Text = "quitter"
        '
        'QuitterLireUnTexteToolStripMenuItem
        '
        Me.QuitterLireUnTexteToolStripMenuItem.Image = CType(resources.GetObject("QuitterLireUnTexteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QuitterLireUnTexteToolStripMenuItem.Name = "QuitterLireUnTexteToolStripMenuItem"
        Me.QuitterLireUnTexteToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.QuitterLireUnTexteToolStripMenuItem.Text = "quitter lire un texte"
        '
        'ToutQuitterToolStripMenuItem
        '
        Me.ToutQuitterToolStripMenuItem.Image = CType(resources.GetObject("ToutQuitterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ToutQuitterToolStripMenuItem.Name = "ToutQuitterToolStripMenuItem"
        Me.ToutQuitterToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ToutQuitterToolStripMenuItem.Text = "tout quitter"
        '
        'FenêtreToolStripMenuItem
        '
        Me.FenêtreToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MinimiserToolStripMenuItem})
        Me.FenêtreToolStripMenuItem.Image = CType(resources.GetObject("FenêtreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FenêtreToolStripMenuItem.Name = "FenêtreToolStripMenuItem"
        Me.FenêtreToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.FenêtreToolStripMenuItem.Text = "fenêtre "
        '
        'MinimiserToolStripMenuItem
        '
        Me.MinimiserToolStripMenuItem.Image = CType(resources.GetObject("MinimiserToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MinimiserToolStripMenuItem.Name = "MinimiserToolStripMenuItem"
        Me.MinimiserToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.MinimiserToolStripMenuItem.Text = "minimiser"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "texte|*.txt"
        '
        'Form28
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 474)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TrackBar2)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(520, 513)
        Me.MinimumSize = New System.Drawing.Size(520, 513)
        Me.Name = "Form28"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "lire un texte"
        Me.TopMost = True
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
