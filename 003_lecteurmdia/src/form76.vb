''' <summary>
''' Settings window for one on/off option: loading applies the dark theme and accent colour from
''' their files and sets the switch from the musiquepar file's first line. The switch keeps kara in
''' step, and a confirmed close writes kara back.
''' </summary>
Public Class Form76

    ''' <summary>
    ''' Holds 0 or 1. Only CheckedChanged changes it, and a confirmed close writes it verbatim to
    ''' the musiquepar file.
    ''' </summary>
    Dim kara As Integer = 0

    Private Sub Form76_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim them() As String = System.IO.File.ReadAllLines(variable.théme)
        ' The line is a string that converts to a number for the comparison, so "2" picks the dark
        ' palette and a non-numeric line throws.
        If them(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            GunaLabel9.ForeColor = Color.White
            GunaLabel10.ForeColor = Color.White
        Else

        End If
        Dim couleur() As String = System.IO.File.ReadAllLines(variable.couleur)
        ' Codes 0 to 3 give orange, green, blue or red; any other value keeps the designer
        ' colours.
        If couleur(0) = 0 Then
            GunaGoogleSwitch5.CheckedOnColor = Color.FromArgb(255, 128, 0)
            GunaGoogleSwitch5.FillColor = Color.FromArgb(255, 128, 0)
        ElseIf couleur(0) = 1 Then
            GunaGoogleSwitch5.CheckedOnColor = Color.Green
            GunaGoogleSwitch5.FillColor = Color.Green
        ElseIf couleur(0) = 2 Then
            GunaGoogleSwitch5.CheckedOnColor = Color.Blue
            GunaGoogleSwitch5.FillColor = Color.Blue
        ElseIf couleur(0) = 3 Then
            GunaGoogleSwitch5.CheckedOnColor = Color.Red
            GunaGoogleSwitch5.FillColor = Color.Red
        End If


        Dim musique() As String = System.IO.File.ReadAllLines(variable.musiquepar)


        If musique(0) = 1 Then
            ' CheckedChanged, and so kara and the label, only follows when this actually changes
            ' the switch state.
            GunaGoogleSwitch5.Checked = True
        Else
            GunaGoogleSwitch5.Checked = False
        End If
    End Sub

    Private Sub Form76_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim fini As MsgBoxResult = MsgBox("voulez vous enregisterer ?", MsgBoxStyle.YesNo)
        ' Answering No skips the write, and the form still closes because e.Cancel is never set.
        If fini = MsgBoxResult.Yes Then

            ' Both branches write kara; they differ only in showing or hiding Form25's
            ' PictureBox5.
            If kara = 1 Then
                Dim sortie As System.IO.StreamWriter
                sortie = New System.IO.StreamWriter(variable.musiquepar)
                sortie.WriteLine(kara)
                sortie.Close()

                Form25.PictureBox5.Show()


                MsgBox("les paramétre ont bien êtê enregisterer", MsgBoxStyle.Information)
            Else
                Dim sortie As System.IO.StreamWriter
                sortie = New System.IO.StreamWriter(variable.musiquepar)
                sortie.WriteLine(kara)
                sortie.Close()
                Form25.PictureBox5.Hide()
                MsgBox("les paramétre ont bien êtê enregisterer", MsgBoxStyle.Information)

            End If

        Else


        End If
    End Sub

    Private Sub GunaGoogleSwitch5_CheckedChanged(sender As Object, e As EventArgs) Handles GunaGoogleSwitch5.CheckedChanged
        If GunaGoogleSwitch5.Checked = True Then
            kara = 1
            GunaLabel10.Text = "activé"

        Else
            kara = 0
            GunaLabel10.Text = "Désactivé"

        End If
    End Sub
End Class
