<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form12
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
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MédiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OuvrirUnePlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CréerUnePlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModifierUnePlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjouterLaMusiqueSelectionnezAUnePlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExporterUnePlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupprimerUnePlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlaylistStoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitterLaPlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PauseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VitesseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvanceRapideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvanceNormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinutesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinutesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinutesToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinutesToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinutesToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeuresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlaylistToolStripMenuItem, Me.MédiaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(464, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PlaylistToolStripMenuItem
        '
        Me.PlaylistToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OuvrirUnePlaylistToolStripMenuItem, Me.CréerUnePlaylistToolStripMenuItem, Me.ModifierUnePlaylistToolStripMenuItem, Me.AjouterLaMusiqueSelectionnezAUnePlaylistToolStripMenuItem, Me.ExporterUnePlaylistToolStripMenuItem, Me.SupprimerUnePlaylistToolStripMenuItem, Me.PlaylistStoreToolStripMenuItem, Me.QuitterLaPlaylistToolStripMenuItem})
        Me.PlaylistToolStripMenuItem.Name = "PlaylistToolStripMenuItem"
        Me.PlaylistToolStripMenuItem.Size = New System.Drawing.Size(60, 22)
        Me.PlaylistToolStripMenuItem.Text = "playlist"
        '
        'MédiaToolStripMenuItem
        '
        Me.MédiaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayToolStripMenuItem, Me.PauseToolStripMenuItem, Me.StopToolStripMenuItem, Me.VitesseToolStripMenuItem, Me.AllerToolStripMenuItem})
        Me.MédiaToolStripMenuItem.Name = "MédiaToolStripMenuItem"
        Me.MédiaToolStripMenuItem.Size = New System.Drawing.Size(60, 22)
        Me.MédiaToolStripMenuItem.Text = "média"
        '
        'OuvrirUnePlaylistToolStripMenuItem
        '
        Me.OuvrirUnePlaylistToolStripMenuItem.Name = "OuvrirUnePlaylistToolStripMenuItem"
        Me.OuvrirUnePlaylistToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.OuvrirUnePlaylistToolStripMenuItem.Text = "ouvrir une playlist"
        '
        'CréerUnePlaylistToolStripMenuItem
        '
        Me.CréerUnePlaylistToolStripMenuItem.Name = "CréerUnePlaylistToolStripMenuItem"
        Me.CréerUnePlaylistToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.CréerUnePlaylistToolStripMenuItem.Text = "créer une playlist"
        '
        'ModifierUnePlaylistToolStripMenuItem
        '
        Me.ModifierUnePlaylistToolStripMenuItem.Name = "ModifierUnePlaylistToolStripMenuItem"
        Me.ModifierUnePlaylistToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ModifierUnePlaylistToolStripMenuItem.Text = "modifier une playlist"
        '
        'AjouterLaMusiqueSelectionnezAUnePlaylistToolStripMenuItem
        '
        Me.AjouterLaMusiqueSelectionnezAUnePlaylistToolStripMenuItem.Name = "AjouterLaMusiqueSelectionnezAUnePlaylistToolStripMenuItem"
        Me.AjouterLaMusiqueSelectionnezAUnePlaylistToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.AjouterLaMusiqueSelectionnezAUnePlaylistToolStripMenuItem.Text = "ajouter la musique selectionnez a une playlist"
        '
        'ExporterUnePlaylistToolStripMenuItem
        '
        Me.ExporterUnePlaylistToolStripMenuItem.Name = "ExporterUnePlaylistToolStripMenuItem"
        Me.ExporterUnePlaylistToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ExporterUnePlaylistToolStripMenuItem.Text = "exporter une playlist"
        '
        'SupprimerUnePlaylistToolStripMenuItem
        '
        Me.SupprimerUnePlaylistToolStripMenuItem.Name = "SupprimerUnePlaylistToolStripMenuItem"
        Me.SupprimerUnePlaylistToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.SupprimerUnePlaylistToolStripMenuItem.Text = "supprimer une playlist"
        '
        'PlaylistStoreToolStripMenuItem
        '
        Me.PlaylistStoreToolStripMenuItem.Name = "PlaylistStoreToolStripMenuItem"
        Me.PlaylistStoreToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.PlaylistStoreToolStripMenuItem.Text = "playlist store"
        '
        'QuitterLaPlaylistToolStripMenuItem
        '
        Me.QuitterLaPlaylistToolStripMenuItem.Name = "QuitterLaPlaylistToolStripMenuItem"
        Me.QuitterLaPlaylistToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.QuitterLaPlaylistToolStripMenuItem.Text = "quitter la playlist"
        '
        'PlayToolStripMenuItem
        '
        Me.PlayToolStripMenuItem.Name = "PlayToolStripMenuItem"
        Me.PlayToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.PlayToolStripMenuItem.Text = "play"
        '
        'PauseToolStripMenuItem
        '
        Me.PauseToolStripMenuItem.Enabled = False
        Me.PauseToolStripMenuItem.Name = "PauseToolStripMenuItem"
        Me.PauseToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.PauseToolStripMenuItem.Text = "pause"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Enabled = False
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.StopToolStripMenuItem.Text = "stop"
        '
        'VitesseToolStripMenuItem
        '
        Me.VitesseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AvanceRapideToolStripMenuItem, Me.AvanceNormalToolStripMenuItem})
        Me.VitesseToolStripMenuItem.Enabled = False
        Me.VitesseToolStripMenuItem.Name = "VitesseToolStripMenuItem"
        Me.VitesseToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.VitesseToolStripMenuItem.Text = "vitesse"
        '
        'AllerToolStripMenuItem
        '
        Me.AllerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MinutesToolStripMenuItem, Me.MinutesToolStripMenuItem1, Me.MinutesToolStripMenuItem2, Me.MinutesToolStripMenuItem3, Me.MinutesToolStripMenuItem4, Me.HeuresToolStripMenuItem})
        Me.AllerToolStripMenuItem.Enabled = False
        Me.AllerToolStripMenuItem.Name = "AllerToolStripMenuItem"
        Me.AllerToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.AllerToolStripMenuItem.Text = "aller a"
        '
        'AvanceRapideToolStripMenuItem
        '
        Me.AvanceRapideToolStripMenuItem.Name = "AvanceRapideToolStripMenuItem"
        Me.AvanceRapideToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.AvanceRapideToolStripMenuItem.Text = "avance rapide"
        '
        'AvanceNormalToolStripMenuItem
        '
        Me.AvanceNormalToolStripMenuItem.Name = "AvanceNormalToolStripMenuItem"
        Me.AvanceNormalToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.AvanceNormalToolStripMenuItem.Text = "avance normal"
        '
        'MinutesToolStripMenuItem
        '
        Me.MinutesToolStripMenuItem.Name = "MinutesToolStripMenuItem"
        Me.MinutesToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.MinutesToolStripMenuItem.Tag = "10"
        Me.MinutesToolStripMenuItem.Text = "10 minutes"
        '
        'MinutesToolStripMenuItem1
        '
        Me.MinutesToolStripMenuItem1.Name = "MinutesToolStripMenuItem1"
        Me.MinutesToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        Me.MinutesToolStripMenuItem1.Tag = "20"
        Me.MinutesToolStripMenuItem1.Text = "20 minutes"
        '
        'MinutesToolStripMenuItem2
        '
        Me.MinutesToolStripMenuItem2.Name = "MinutesToolStripMenuItem2"
        Me.MinutesToolStripMenuItem2.Size = New System.Drawing.Size(280, 22)
        Me.MinutesToolStripMenuItem2.Tag = "30"
        Me.MinutesToolStripMenuItem2.Text = "30 minutes"
        '
        'MinutesToolStripMenuItem3
        '
        Me.MinutesToolStripMenuItem3.Name = "MinutesToolStripMenuItem3"
        Me.MinutesToolStripMenuItem3.Size = New System.Drawing.Size(280, 22)
        Me.MinutesToolStripMenuItem3.Tag = "40"
        Me.MinutesToolStripMenuItem3.Text = "40 minutes"
        '
        'MinutesToolStripMenuItem4
        '
        Me.MinutesToolStripMenuItem4.Name = "MinutesToolStripMenuItem4"
        Me.MinutesToolStripMenuItem4.Size = New System.Drawing.Size(280, 22)
        Me.MinutesToolStripMenuItem4.Tag = "50"
        Me.MinutesToolStripMenuItem4.Text = "50 minutes"
        '
        'HeuresToolStripMenuItem
        '
        Me.HeuresToolStripMenuItem.Name = "HeuresToolStripMenuItem"
        Me.HeuresToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.HeuresToolStripMenuItem.Tag = "60"
        Me.HeuresToolStripMenuItem.Text = "1 heure"
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(12, 30)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(440, 40)
        Me.AxWindowsMediaPlayer1.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 76)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(440, 20)
        Me.TextBox1.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(12, 102)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(440, 20)
        Me.TextBox2.TabIndex = 3
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(12, 128)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(440, 199)
        Me.ListBox1.TabIndex = 4
        '
        'PictureBox7
        '
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Location = New System.Drawing.Point(161, 335)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox7.TabIndex = 5
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Location = New System.Drawing.Point(211, 335)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox4.TabIndex = 5
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Location = New System.Drawing.Point(211, 335)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox3.TabIndex = 5
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Location = New System.Drawing.Point(261, 335)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox8.TabIndex = 5
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Form12
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 385)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form12"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "playlist"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents PlaylistToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MédiaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OuvrirUnePlaylistToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CréerUnePlaylistToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ModifierUnePlaylistToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AjouterLaMusiqueSelectionnezAUnePlaylistToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExporterUnePlaylistToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SupprimerUnePlaylistToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlaylistStoreToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuitterLaPlaylistToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PauseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VitesseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AllerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AvanceRapideToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AvanceNormalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MinutesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MinutesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MinutesToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents MinutesToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents MinutesToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents HeuresToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents Timer1 As Timer
End Class
