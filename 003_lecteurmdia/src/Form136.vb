' Lets the user pick a video file and load it into the embedded Windows Media Player, muted and
' paused. It then checks whether a text file for that video already exists: a path built from the
' prefix in marqueur plus the media's name. The outcome decides whether Form94 opens as a dialog
' or ouvrir runs instead. A second picture box opens a context menu at the cursor.
Imports WMPLib
Imports System.IO
Partial Public Class Form136
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer1min As Timer
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents Timer3 As Timer
    Friend WithEvents Timer4 As Timer
    Public WithEvents OpenFileDialog2 As OpenFileDialog
    Friend WithEvents Timer5 As Timer
    Friend WithEvents Timer5min As Timer
    Friend WithEvents Timer6 As Timer
    Friend WithEvents Timer7 As Timer
    Public WithEvents OpenFileDialog3 As OpenFileDialog
    Friend WithEvents Timer8 As Timer
    Friend WithEvents Timer9 As Timer
    Friend WithEvents Timer10 As Timer
    Friend WithEvents Timer12 As Timer
    Friend WithEvents Timer13 As Timer
    Public WithEvents OpenFileDialog4 As OpenFileDialog
    Friend WithEvents Timer14 As Timer
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents Label3 As Label
    ''' <summary>
    ''' Player shared by the load logic below; its currentMedia supplies the name used to find the
    ''' text file.
    ''' </summary>
    Friend WithEvents AxWindowsMediaPlayer2 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents ProgressBar3 As ProgressBar
    Friend WithEvents ProgressBar2 As ProgressBar
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Label1 As Label

Private Sub GunaPictureBox1_Click(sender As Object, e As EventArgs) Handles GunaPictureBox1.Click
    ' Nothing happens if the dialog is cancelled.
    If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
        AxWindowsMediaPlayer2.settings.mute = True
        AxWindowsMediaPlayer2.settings.autoStart = False
        AxWindowsMediaPlayer2.URL = OpenFileDialog2.FileName
        ' Turn off auto-start and pause right after assigning the URL so the chosen video loads
        ' stopped instead of starting on its own. Muting beforehand keeps any sound from the load silent.
        AxWindowsMediaPlayer2.Ctlcontrols.pause()
        ' Read after the URL is assigned, so the name belongs to the newly chosen video.
        Dim selectmediavideo As String = AxWindowsMediaPlayer2.currentMedia.name
        ' Plain concatenation: with marqueur "C:\m\" and name "clip", this gives "C:\m\clip.txt".
        Dim selectionvideomar As String = marqueur & selectmediavideo & ".txt"

        If File.Exists(selectionvideomar) Then

            ' Shown modally, so this handler waits until Form94 closes.
            Form94.ShowDialog()
        Else

            ouvrir()
        End If
    End If
End Sub

    Private Sub GunaPictureBox4_Click(sender As Object, e As EventArgs) Handles GunaPictureBox4.Click
        ' MousePosition is in screen coordinates, so the menu opens where the cursor is.
        ContextMenuStrip1.Show(MousePosition)
    End Sub
End Class
