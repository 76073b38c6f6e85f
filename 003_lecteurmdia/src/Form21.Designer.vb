<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form21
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DictéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupprimerUneDictéeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LireUnTexteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LectureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PausseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitterLaDictéeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToutQuitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichierToolStripMenuItem, Me.LectureToolStripMenuItem, Me.QuitterToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(464, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FichierToolStripMenuItem
        '
        Me.FichierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DictéToolStripMenuItem, Me.SupprimerUneDictéeToolStripMenuItem, Me.LireUnTexteToolStripMenuItem})
        Me.FichierToolStripMenuItem.Name = "FichierToolStripMenuItem"
        Me.FichierToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.FichierToolStripMenuItem.Text = "dictée"
        '
        'DictéToolStripMenuItem
        '
        Me.DictéToolStripMenuItem.Name = "DictéToolStripMenuItem"
        Me.DictéToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DictéToolStripMenuItem.Text = "dicté store"
        '
        'SupprimerUneDictéeToolStripMenuItem
        '
        Me.SupprimerUneDictéeToolStripMenuItem.Name = "SupprimerUneDictéeToolStripMenuItem"
        Me.SupprimerUneDictéeToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SupprimerUneDictéeToolStripMenuItem.Text = "supprimer une dictée"
        '
        'LireUnTexteToolStripMenuItem
        '
        Me.LireUnTexteToolStripMenuItem.Name = "LireUnTexteToolStripMenuItem"
        Me.LireUnTexteToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.LireUnTexteToolStripMenuItem.Text = "lire un texte"
        '
        'LectureToolStripMenuItem
        '
        Me.LectureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayToolStripMenuItem, Me.PausseToolStripMenuItem})
        Me.LectureToolStripMenuItem.Name = "LectureToolStripMenuItem"
        Me.LectureToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.LectureToolStripMenuItem.Text = "lecture"
        '
        'PlayToolStripMenuItem
        '
        Me.PlayToolStripMenuItem.Name = "PlayToolStripMenuItem"
        Me.PlayToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.PlayToolStripMenuItem.Text = "play"
        '
        'PausseToolStripMenuItem
        '
        Me.PausseToolStripMenuItem.Enabled = False
        Me.PausseToolStripMenuItem.Name = "PausseToolStripMenuItem"
        Me.PausseToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.PausseToolStripMenuItem.Text = "pausse"
        '
        'QuitterToolStripMenuItem
        '
        Me.QuitterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitterLaDictéeToolStripMenuItem, Me.ToutQuitterToolStripMenuItem})
        Me.QuitterToolStripMenuItem.Name = "QuitterToolStripMenuItem"
        Me.QuitterToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.QuitterToolStripMenuItem.Text = "quitter"
        '
        'QuitterLaDictéeToolStripMenuItem
        '
        Me.QuitterLaDictéeToolStripMenuItem.Name = "QuitterLaDictéeToolStripMenuItem"
        Me.QuitterLaDictéeToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.QuitterLaDictéeToolStripMenuItem.Text = "quitter la dictée"
        '
        'ToutQuitterToolStripMenuItem
        '
        Me.ToutQuitterToolStripMenuItem.Name = "ToutQuitterToolStripMenuItem"
        Me.ToutQuitterToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ToutQuitterToolStripMenuItem.Text = "tout quitter"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "dictée:"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(59, 30)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(393, 21)
        Me.ComboBox1.TabIndex = 2
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Black
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Location = New System.Drawing.Point(12, 57)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(440, 240)
        Me.PictureBox3.TabIndex = 3
        Me.PictureBox3.TabStop = False
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(12, 57)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(440, 240)
        Me.AxWindowsMediaPlayer1.TabIndex = 4
        '
        'Form21
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 309)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form21"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dictée"
        Me.TopMost = True
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FichierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DictéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupprimerUneDictéeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LireUnTexteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LectureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PausseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitterLaDictéeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToutQuitterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
End Class
