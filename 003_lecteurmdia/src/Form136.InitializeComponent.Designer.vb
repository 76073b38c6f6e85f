<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form136
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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
        Me.GunaPanel1 = New Guna.UI.WinForms.GunaPanel()
        Me.GunaPictureBox1 = New Guna.UI.WinForms.GunaPictureBox()
        Me.GunaPictureBox2 = New Guna.UI.WinForms.GunaPictureBox()
        Me.GunaPictureBox3 = New Guna.UI.WinForms.GunaPictureBox()
        Me.GunaPictureBox4 = New Guna.UI.WinForms.GunaPictureBox()
        Me.GunaPictureBox5 = New Guna.UI.WinForms.GunaPictureBox()
        Me.GunaPictureBox6 = New Guna.UI.WinForms.GunaPictureBox()
        Me.GunaPictureBox8 = New Guna.UI.WinForms.GunaPictureBox()
        Me.GunaPictureBox9 = New Guna.UI.WinForms.GunaPictureBox()
        Me.GunaPictureBox10 = New Guna.UI.WinForms.GunaPictureBox()
        Me.GunaPictureBox11 = New Guna.UI.WinForms.GunaPictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RaccourciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BugEtModifycationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AProposDuLecteurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.AxWindowsMediaPlayer2 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.GunaMetroTrackBar1 = New Guna.UI.WinForms.GunaMetroTrackBar()
        Me.GunaButton1 = New Guna.UI.WinForms.GunaButton()
        Me.GunaComboBox1 = New Guna.UI.WinForms.GunaComboBox()
        Me.GunaAdvenceButton1 = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.GunaAdvenceButton2 = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog4 = New System.Windows.Forms.OpenFileDialog()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotifyIcon2 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotifyIcon3 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer12 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer13 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer14 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer15 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer16 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer17 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer18 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer10min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer15min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer20min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer25min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer30min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer35min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer40min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer45min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer50min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer55min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer60min = New System.Windows.Forms.Timer(Me.components)
        Me.GunaPanel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GunaPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GunaPictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GunaPictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GunaPictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GunaPictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GunaPictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GunaPictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GunaPictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GunaPictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GunaPictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWindowsMediaPlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GunaMetroTrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GunaPanel1
        '
        Me.GunaPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GunaPanel1.Controls.Add(Me.GunaPictureBox1)
        Me.GunaPanel1.Controls.Add(Me.GunaPictureBox2)
        Me.GunaPanel1.Controls.Add(Me.GunaPictureBox3)
        Me.GunaPanel1.Controls.Add(Me.GunaPictureBox6)
        Me.GunaPanel1.Controls.Add(Me.GunaPictureBox8)
        Me.GunaPanel1.Controls.Add(Me.GunaPictureBox9)
        Me.GunaPanel1.Controls.Add(Me.GunaPictureBox10)
        Me.GunaPanel1.Controls.Add(Me.GunaPictureBox11)
        Me.GunaPanel1.Controls.Add(Me.GunaPictureBox4)
        Me.GunaPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GunaPanel1.Location = New System.Drawing.Point(774, 0)
        Me.GunaPanel1.Name = "GunaPanel1"
        Me.GunaPanel1.Size = New System.Drawing.Size(60, 466)
        Me.GunaPanel1.TabIndex = 0
        '
        'GunaPictureBox1
        '
        Me.GunaPictureBox1.BackColor = System.Drawing.Color.DimGray
        Me.GunaPictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GunaPictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.GunaPictureBox1.TabStop = False
        Me.GunaPictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.GunaPictureBox1.Name = "GunaPictureBox1"
        Me.GunaPictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.GunaPictureBox1.TabIndex = 0
        '
        'GunaPictureBox2
        '
        Me.GunaPictureBox2.BackColor = System.Drawing.Color.DimGray
        Me.GunaPictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GunaPictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.GunaPictureBox2.TabStop = False
        Me.GunaPictureBox2.Location = New System.Drawing.Point(10, 60)
        Me.GunaPictureBox2.Name = "GunaPictureBox2"
        Me.GunaPictureBox2.Size = New System.Drawing.Size(40, 40)
        Me.GunaPictureBox2.TabIndex = 1
        '
        'GunaPictureBox3
        '
        Me.GunaPictureBox3.BackColor = System.Drawing.Color.DimGray
        Me.GunaPictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GunaPictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.GunaPictureBox3.TabStop = False
        Me.GunaPictureBox3.Location = New System.Drawing.Point(10, 110)
        Me.GunaPictureBox3.Name = "GunaPictureBox3"
        Me.GunaPictureBox3.Size = New System.Drawing.Size(40, 40)
        Me.GunaPictureBox3.TabIndex = 2
        '
        'GunaPictureBox6
        '
        Me.GunaPictureBox6.BackColor = System.Drawing.Color.DimGray
        Me.GunaPictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GunaPictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.GunaPictureBox6.TabStop = False
        Me.GunaPictureBox6.Location = New System.Drawing.Point(10, 160)
        Me.GunaPictureBox6.Name = "GunaPictureBox6"
        Me.GunaPictureBox6.Size = New System.Drawing.Size(40, 40)
        Me.GunaPictureBox6.TabIndex = 3
        '
        'GunaPictureBox8
        '
        Me.GunaPictureBox8.BackColor = System.Drawing.Color.DimGray
        Me.GunaPictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GunaPictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.GunaPictureBox8.TabStop = False
        Me.GunaPictureBox8.Location = New System.Drawing.Point(10, 210)
        Me.GunaPictureBox8.Name = "GunaPictureBox8"
        Me.GunaPictureBox8.Size = New System.Drawing.Size(40, 40)
        Me.GunaPictureBox8.TabIndex = 4
        '
        'GunaPictureBox9
        '
        Me.GunaPictureBox9.BackColor = System.Drawing.Color.DimGray
        Me.GunaPictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GunaPictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.GunaPictureBox9.TabStop = False
        Me.GunaPictureBox9.Location = New System.Drawing.Point(10, 260)
        Me.GunaPictureBox9.Name = "GunaPictureBox9"
        Me.GunaPictureBox9.Size = New System.Drawing.Size(40, 40)
        Me.GunaPictureBox9.TabIndex = 5
        '
        'GunaPictureBox10
        '
        Me.GunaPictureBox10.BackColor = System.Drawing.Color.DimGray
        Me.GunaPictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GunaPictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.GunaPictureBox10.TabStop = False
        Me.GunaPictureBox10.Location = New System.Drawing.Point(10, 310)
        Me.GunaPictureBox10.Name = "GunaPictureBox10"
        Me.GunaPictureBox10.Size = New System.Drawing.Size(40, 40)
        Me.GunaPictureBox10.TabIndex = 6
        '
        'GunaPictureBox11
        '
        Me.GunaPictureBox11.BackColor = System.Drawing.Color.DimGray
        Me.GunaPictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GunaPictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.GunaPictureBox11.TabStop = False
        Me.GunaPictureBox11.Location = New System.Drawing.Point(10, 360)
        Me.GunaPictureBox11.Name = "GunaPictureBox11"
        Me.GunaPictureBox11.Size = New System.Drawing.Size(40, 40)
        Me.GunaPictureBox11.TabIndex = 7
        '
        'GunaPictureBox4
        '
        Me.GunaPictureBox4.BackColor = System.Drawing.Color.DimGray
        Me.GunaPictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GunaPictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.GunaPictureBox4.TabStop = False
        Me.GunaPictureBox4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.GunaPictureBox4.Location = New System.Drawing.Point(10, 410)
        Me.GunaPictureBox4.Name = "GunaPictureBox4"
        Me.GunaPictureBox4.Size = New System.Drawing.Size(40, 40)
        Me.GunaPictureBox4.TabIndex = 8
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TestToolStripMenuItem, Me.RaccourciToolStripMenuItem, Me.BugEtModifycationToolStripMenuItem, Me.AProposDuLecteurToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(200, 100)
        '
        'TestToolStripMenuItem
        '
        Me.TestToolStripMenuItem.Name = "TestToolStripMenuItem"
        Me.TestToolStripMenuItem.Size = New System.Drawing.Size(199, 24)
        Me.TestToolStripMenuItem.Text = "Test"
        '
        'RaccourciToolStripMenuItem
        '
        Me.RaccourciToolStripMenuItem.Name = "RaccourciToolStripMenuItem"
        Me.RaccourciToolStripMenuItem.Size = New System.Drawing.Size(199, 24)
        Me.RaccourciToolStripMenuItem.Text = "Raccourci"
        '
        'BugEtModifycationToolStripMenuItem
        '
        Me.BugEtModifycationToolStripMenuItem.Name = "BugEtModifycationToolStripMenuItem"
        Me.BugEtModifycationToolStripMenuItem.Size = New System.Drawing.Size(199, 24)
        Me.BugEtModifycationToolStripMenuItem.Text = "Bug et modifycation"
        '
        'AProposDuLecteurToolStripMenuItem
        '
        Me.AProposDuLecteurToolStripMenuItem.Name = "AProposDuLecteurToolStripMenuItem"
        Me.AProposDuLecteurToolStripMenuItem.Size = New System.Drawing.Size(199, 24)
        Me.AProposDuLecteurToolStripMenuItem.Text = "A propos du lecteur"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(768, 431)
        Me.PictureBox1.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Black
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(768, 431)
        Me.PictureBox2.TabIndex = 2
        '
        'PictureBox3
        '
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        Me.PictureBox3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox3.Location = New System.Drawing.Point(284, 115)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(200, 200)
        Me.PictureBox3.TabIndex = 3
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(768, 431)
        Me.AxWindowsMediaPlayer1.TabIndex = 4
        '
        'AxWindowsMediaPlayer2
        '
        Me.AxWindowsMediaPlayer2.Enabled = True
        Me.AxWindowsMediaPlayer2.Visible = False
        Me.AxWindowsMediaPlayer2.Location = New System.Drawing.Point(730, 6)
        Me.AxWindowsMediaPlayer2.Name = "AxWindowsMediaPlayer2"
        Me.AxWindowsMediaPlayer2.Size = New System.Drawing.Size(32, 32)
        Me.AxWindowsMediaPlayer2.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox7)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.GunaMetroTrackBar1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.PictureBox8)
        Me.Panel1.Controls.Add(Me.GunaComboBox1)
        Me.Panel1.Controls.Add(Me.GunaButton1)
        Me.Panel1.Controls.Add(Me.GunaAdvenceButton1)
        Me.Panel1.Controls.Add(Me.GunaAdvenceButton2)
        Me.Panel1.Controls.Add(Me.GunaPictureBox5)
        Me.Panel1.Location = New System.Drawing.Point(0, 431)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(774, 35)
        Me.Panel1.TabIndex = 6
        '
        'PictureBox7
        '
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Location = New System.Drawing.Point(3, 2)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox7.TabIndex = 0
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        Me.PictureBox4.Location = New System.Drawing.Point(3, 2)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox4.TabIndex = 1
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Location = New System.Drawing.Point(36, 2)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox5.TabIndex = 2
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Location = New System.Drawing.Point(69, 2)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox6.TabIndex = 3
        '
        'GunaMetroTrackBar1
        '
        Me.GunaMetroTrackBar1.AutoSize = False
        Me.GunaMetroTrackBar1.Maximum = 100
        Me.GunaMetroTrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.GunaMetroTrackBar1.TrackColor = System.Drawing.Color.DodgerBlue
        Me.GunaMetroTrackBar1.TrackHoverColor = System.Drawing.Color.DodgerBlue
        Me.GunaMetroTrackBar1.TrackIdleColor = System.Drawing.Color.Silver
        Me.GunaMetroTrackBar1.TrackPressedColor = System.Drawing.Color.DodgerBlue
        Me.GunaMetroTrackBar1.Location = New System.Drawing.Point(102, 2)
        Me.GunaMetroTrackBar1.Name = "GunaMetroTrackBar1"
        Me.GunaMetroTrackBar1.Size = New System.Drawing.Size(240, 30)
        Me.GunaMetroTrackBar1.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Text = "-"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Location = New System.Drawing.Point(346, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 27)
        Me.Button1.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Text = "volume: 50%"
        Me.Label1.Location = New System.Drawing.Point(374, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 17)
        Me.Label1.TabIndex = 6
        '
        'Button2
        '
        Me.Button2.Text = "+"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Location = New System.Drawing.Point(450, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 27)
        Me.Button2.TabIndex = 7
        '
        'PictureBox8
        '
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        Me.PictureBox8.Location = New System.Drawing.Point(478, 2)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox8.TabIndex = 8
        '
        'GunaComboBox1
        '
        Me.GunaComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GunaComboBox1.FormattingEnabled = True
        Me.GunaComboBox1.Location = New System.Drawing.Point(512, 6)
        Me.GunaComboBox1.Name = "GunaComboBox1"
        Me.GunaComboBox1.Size = New System.Drawing.Size(120, 24)
        Me.GunaComboBox1.TabIndex = 9
        '
        'GunaButton1
        '
        Me.GunaButton1.Text = "radio"
        Me.GunaButton1.UseVisualStyleBackColor = True
        Me.GunaButton1.Location = New System.Drawing.Point(636, 4)
        Me.GunaButton1.Name = "GunaButton1"
        Me.GunaButton1.Size = New System.Drawing.Size(50, 27)
        Me.GunaButton1.TabIndex = 10
        '
        'GunaAdvenceButton1
        '
        Me.GunaAdvenceButton1.AnimationHoverSpeed = 0.07F
        Me.GunaAdvenceButton1.AnimationSpeed = 0.03F
        Me.GunaAdvenceButton1.BaseColor = System.Drawing.Color.DodgerBlue
        Me.GunaAdvenceButton1.BorderColor = System.Drawing.Color.Black
        Me.GunaAdvenceButton1.FocusedColor = System.Drawing.Color.Empty
        Me.GunaAdvenceButton1.ForeColor = System.Drawing.Color.White
        Me.GunaAdvenceButton1.LineColor = System.Drawing.Color.DodgerBlue
        Me.GunaAdvenceButton1.OnHoverBaseColor = System.Drawing.Color.RoyalBlue
        Me.GunaAdvenceButton1.OnHoverBorderColor = System.Drawing.Color.Black
        Me.GunaAdvenceButton1.OnHoverForeColor = System.Drawing.Color.White
        Me.GunaAdvenceButton1.OnHoverLineColor = System.Drawing.Color.RoyalBlue
        Me.GunaAdvenceButton1.OnPressedColor = System.Drawing.Color.Black
        Me.GunaAdvenceButton1.Visible = False
        Me.GunaAdvenceButton1.Text = "<"
        Me.GunaAdvenceButton1.Location = New System.Drawing.Point(690, 4)
        Me.GunaAdvenceButton1.Name = "GunaAdvenceButton1"
        Me.GunaAdvenceButton1.Size = New System.Drawing.Size(24, 27)
        Me.GunaAdvenceButton1.TabIndex = 11
        '
        'GunaAdvenceButton2
        '
        Me.GunaAdvenceButton2.AnimationHoverSpeed = 0.07F
        Me.GunaAdvenceButton2.AnimationSpeed = 0.03F
        Me.GunaAdvenceButton2.BaseColor = System.Drawing.Color.DodgerBlue
        Me.GunaAdvenceButton2.BorderColor = System.Drawing.Color.Black
        Me.GunaAdvenceButton2.FocusedColor = System.Drawing.Color.Empty
        Me.GunaAdvenceButton2.ForeColor = System.Drawing.Color.White
        Me.GunaAdvenceButton2.LineColor = System.Drawing.Color.DodgerBlue
        Me.GunaAdvenceButton2.OnHoverBaseColor = System.Drawing.Color.RoyalBlue
        Me.GunaAdvenceButton2.OnHoverBorderColor = System.Drawing.Color.Black
        Me.GunaAdvenceButton2.OnHoverForeColor = System.Drawing.Color.White
        Me.GunaAdvenceButton2.OnHoverLineColor = System.Drawing.Color.RoyalBlue
        Me.GunaAdvenceButton2.OnPressedColor = System.Drawing.Color.Black
        Me.GunaAdvenceButton2.Visible = False
        Me.GunaAdvenceButton2.Text = ">"
        Me.GunaAdvenceButton2.Location = New System.Drawing.Point(716, 4)
        Me.GunaAdvenceButton2.Name = "GunaAdvenceButton2"
        Me.GunaAdvenceButton2.Size = New System.Drawing.Size(24, 27)
        Me.GunaAdvenceButton2.TabIndex = 12
        '
        'GunaPictureBox5
        '
        Me.GunaPictureBox5.BackColor = System.Drawing.Color.DimGray
        Me.GunaPictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GunaPictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.GunaPictureBox5.TabStop = False
        Me.GunaPictureBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GunaPictureBox5.Location = New System.Drawing.Point(742, 2)
        Me.GunaPictureBox5.Name = "GunaPictureBox5"
        Me.GunaPictureBox5.Size = New System.Drawing.Size(30, 30)
        Me.GunaPictureBox5.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Text = "0"
        Me.Label2.Location = New System.Drawing.Point(4, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 17)
        Me.Label2.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Visible = False
        Me.Label3.Location = New System.Drawing.Point(4, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 17)
        Me.Label3.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Visible = False
        Me.Label4.Location = New System.Drawing.Point(4, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 17)
        Me.Label4.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Visible = False
        Me.Label5.Location = New System.Drawing.Point(4, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 17)
        Me.Label5.TabIndex = 10
        '
        'PictureBox9
        '
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Visible = False
        Me.PictureBox9.Location = New System.Drawing.Point(4, 84)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox9.TabIndex = 11
        '
        'GroupBox1
        '
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        Me.GroupBox1.Location = New System.Drawing.Point(4, 108)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox1.TabIndex = 12
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 13
        Me.ListBox1.Location = New System.Drawing.Point(4, 172)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(200, 84)
        Me.ListBox1.TabIndex = 13
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 13
        Me.ListBox2.Visible = False
        Me.ListBox2.Location = New System.Drawing.Point(4, 260)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(200, 84)
        Me.ListBox2.TabIndex = 14
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(4, 348)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(200, 22)
        Me.TextBox1.TabIndex = 15
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(4, 374)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.TabIndex = 16
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 400)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 8)
        Me.ProgressBar1.TabIndex = 17
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(4, 410)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(200, 8)
        Me.ProgressBar2.TabIndex = 18
        '
        'ProgressBar3
        '
        Me.ProgressBar3.Location = New System.Drawing.Point(4, 420)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(200, 8)
        Me.ProgressBar3.TabIndex = 19
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "tous les fichiers|*.*"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "fichiers média|*.mp3;*.mp4;*.mkv;*.avi;*.mov;*.wmv;*.ts;*.AVI;*.TS|tous les fichiers|*.*"
        Me.OpenFileDialog2.Title = "ouvrir un fichier"
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.Filter = "tous les fichiers|*.*"
        '
        'OpenFileDialog4
        '
        Me.OpenFileDialog4.Filter = "tous les fichiers|*.*"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = System.Drawing.SystemIcons.Application
        Me.NotifyIcon1.Text = "lecteur média"
        Me.NotifyIcon1.Visible = True
        '
        'NotifyIcon2
        '
        Me.NotifyIcon2.Icon = System.Drawing.SystemIcons.Application
        Me.NotifyIcon2.Text = "lecteur média"
        Me.NotifyIcon2.Visible = False
        '
        'NotifyIcon3
        '
        Me.NotifyIcon3.Icon = System.Drawing.SystemIcons.Application
        Me.NotifyIcon3.Text = "lecteur média"
        Me.NotifyIcon3.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Timer2
        '
        Me.Timer2.Interval = 100
        '
        'Timer3
        '
        Me.Timer3.Interval = 100
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'Timer6
        '
        Me.Timer6.Interval = 1000
        '
        'Timer7
        '
        Me.Timer7.Interval = 1000
        '
        'Timer8
        '
        Me.Timer8.Interval = 5000
        '
        'Timer9
        '
        Me.Timer9.Interval = 10000
        '
        'Timer10
        '
        Me.Timer10.Interval = 5000
        '
        'Timer11
        '
        Me.Timer11.Interval = 1000
        '
        'Timer12
        '
        Me.Timer12.Enabled = True
        Me.Timer12.Interval = 60000
        '
        'Timer13
        '
        Me.Timer13.Interval = 10000
        '
        'Timer14
        '
        Me.Timer14.Enabled = True
        Me.Timer14.Interval = 10000
        '
        'Timer15
        '
        Me.Timer15.Interval = 5000
        '
        'Timer16
        '
        Me.Timer16.Interval = 5000
        '
        'Timer17
        '
        Me.Timer17.Interval = 60000
        '
        'Timer18
        '
        Me.Timer18.Enabled = True
        Me.Timer18.Interval = 60000
        '
        'Timer1min
        '
        Me.Timer1min.Interval = 60000
        '
        'Timer3min
        '
        Me.Timer3min.Interval = 180000
        '
        'Timer5min
        '
        Me.Timer5min.Interval = 300000
        '
        'Timer10min
        '
        Me.Timer10min.Interval = 600000
        '
        'Timer15min
        '
        Me.Timer15min.Interval = 900000
        '
        'Timer20min
        '
        Me.Timer20min.Interval = 1200000
        '
        'Timer25min
        '
        Me.Timer25min.Interval = 1500000
        '
        'Timer30min
        '
        Me.Timer30min.Interval = 1800000
        '
        'Timer35min
        '
        Me.Timer35min.Interval = 2100000
        '
        'Timer40min
        '
        Me.Timer40min.Interval = 2400000
        '
        'Timer45min
        '
        Me.Timer45min.Interval = 2700000
        '
        'Timer50min
        '
        Me.Timer50min.Interval = 3000000
        '
        'Timer55min
        '
        Me.Timer55min.Interval = 3300000
        '
        'Timer60min
        '
        Me.Timer60min.Interval = 3600000
        '
        'Form136
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(834, 466)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.AxWindowsMediaPlayer2)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GunaPanel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.ProgressBar3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Form136"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "lecteur média"
        Me.GunaPanel1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GunaPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GunaPictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GunaPictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GunaPictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GunaPictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GunaPictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GunaPictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GunaPictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GunaPictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GunaPictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWindowsMediaPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GunaMetroTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
