Imports System.IO

''' <summary>
''' Deuxième page de bienvenue (ouverte par Form77) : choix du théme (théme.txt 1 clair, 2 sombre)
''' et de l'interface (interface.txt 1 = Form1, 0 = Form136), appliqués au prochain démarrage.
''' </summary>
Public Class Form134
    ''' <summary>
    ''' The theme file's first line selects the dark palette and RadioButton2 when it is 2; any
    ''' other value keeps the light colours and checks RadioButton1, so the radio buttons open on
    ''' the saved choice.
    ''' </summary>
    Private Sub Form134_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim them() As String = File.ReadAllLines(théme)
        If them(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            ' Only the form's direct controls are recoloured: every one gets white text, and
            ' buttons also take the dark background.
            For Each c As Control In Controls
                c.ForeColor = Color.White
                If TypeOf c Is Button Then c.BackColor = Color.FromArgb(64, 64, 64)
            Next
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
        End If
        If File.ReadAllLines(interface1)(0) = 0 Then
            RadioButton4.Checked = True
        Else
            RadioButton3.Checked = True
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The old values are read before the files are overwritten, so the message below only
        ' shows when a choice changed: old theme "1" with RadioButton2 checked gives t = 2, they
        ' differ and the notice appears.
        Dim ancientheme As String = File.ReadAllLines(théme)(0)
        Dim ancienneinterface As String = File.ReadAllLines(interface1)(0)
        Dim t As Integer = If(RadioButton2.Checked, 2, 1)
        Dim i As Integer = If(RadioButton4.Checked, 0, 1)
        Dim sw As New StreamWriter(théme)
        sw.WriteLine(t)
        sw.Close()
        sw = New StreamWriter(interface1)
        sw.WriteLine(i)
        sw.Close()
        If ancientheme <> t Or ancienneinterface <> i Then
            MsgBox("vos choix seront appliquer au prochain démarrage du lecteur", vbInformation)
        End If
        Me.Close()
    End Sub
End Class
