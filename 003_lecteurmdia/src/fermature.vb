Imports System.IO

''' <summary>
''' Exit screen shown when the player (Form1), the mini player (Form8), the music streaming (Form25)
''' or e_books quit: a short goodbye, then End. An update the user chose to install on closing
''' (misdlok = 1, see Form1.NotifyIcon3) is started first.
''' </summary>
Public Class fermature
    Private Sub fermature_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes As String() = File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
        End If
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        If misdlok = 1 Then
            Try
                Dim appli As New StreamWriter(misajours & "appli.txt")
                appli.WriteLine(My.Application.Info.DirectoryPath)
                appli.Close()
                Process.Start(misajours & "lecteur média update.exe")
            Catch ex As Exception
            End Try
        End If
        End
    End Sub
End Class
