Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents NotifyIcon3 As NotifyIcon
    Friend WithEvents LançerLaWidgetsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer19 As Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents SériesStreamingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer9 As Timer
    Friend WithEvents Timer10 As Timer
    Friend WithEvents GunaAdvenceButton1 As Guna.UI.WinForms.GunaAdvenceButton
    Friend WithEvents GunaAdvenceButton2 As Guna.UI.WinForms.GunaAdvenceButton
    Friend WithEvents TchatEnLigneToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChangerDeProfilsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer8 As Timer
    Friend WithEvents Timer12 As Timer
    Friend WithEvents Timer20 As Timer
    Friend WithEvents Timer21 As Timer
    Friend WithEvents Timer22 As Timer
    Friend WithEvents Timer23 As Timer
End Class
