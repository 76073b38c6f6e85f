''' <summary>
''' Countdown before the program quits: loading applies the theme, takes Form1's player out of
''' fullscreen and starts Timer1 counting Label2 down from min. At zero, or on Button1, it writes 0
''' to the lançer file, hides Form1's tray icon and ends the process. Button2 cancels, resets min
''' and restarts Form1.Timer6.
''' </summary>
Public Class Form78

    Dim min As Integer = 60
    Private Sub Form78_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim them() As String = System.IO.File.ReadAllLines(variable.théme)
        If them(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button2.ForeColor = Color.White

        Else

        End If
        Timer1.Start()
        Label2.Text = min
        Form1.AxWindowsMediaPlayer1.fullScreen = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The label runs one tick behind the exit check: 60 shows on load, tick 1 shows 59, tick
        ' 60 shows 0, and tick 61 sees "0" and quits.
        If Label2.Text = "0" Then


            Dim sortie As System.IO.StreamWriter
            sortie = New System.IO.StreamWriter(variable.lançer)
            sortie.WriteLine(0)
            sortie.Close()
            Form1.NotifyIcon1.Visible = False
            End

        Else
            Label2.Text = min
            min = min - 1
            Label2.Text = min
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        min = 60
        Timer1.Stop()
        Form1.Timer6.Start()
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sortie As System.IO.StreamWriter
        sortie = New System.IO.StreamWriter(variable.lançer)
        sortie.WriteLine(0)
        sortie.Close()
        Form1.NotifyIcon1.Visible = False
        End
    End Sub
End Class
