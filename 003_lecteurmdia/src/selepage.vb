Imports System.IO

Public Class selepage
    'choisir une page de film streaming
    Private Sub selepage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Same theme rule as the shortcut window: a first line equal to 2 selects the dark
        ' colours, and the empty Else keeps the designer colours.
        Dim lines() As String = File.ReadAllLines(théme)
        If lines(0) = 2 Then
            BackColor = Color.FromArgb(64, 64, 64)
            Label1.ForeColor = Color.White
            ComboBox1.BackColor = Color.FromArgb(64, 64, 64)
            ComboBox1.ForeColor = Color.White
            Button1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.ForeColor = Color.White
        Else
        End If
        ' Items are the integers 1 through Form16.nombrepages, so with 3 pages the list holds 1, 2
        ' and 3, and with 0 or fewer nothing is added. pageactuelle is then matched by equality
        ' against these boxed integers; with no match nothing is preselected.
        ComboBox1.Items.Clear()
        For i As Integer = 1 To Form16.nombrepages
            ComboBox1.Items.Add(i)
        Next
        ComboBox1.SelectedItem = Form16.pageactuelle
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty selection only warns; otherwise the chosen page number goes to
        ' Form16.chargerpage before the window closes.
        If ComboBox1.SelectedItem Is Nothing Then
            MsgBox("merci de selectionez une page", MsgBoxStyle.Exclamation)
        Else
            Form16.chargerpage(ComboBox1.SelectedItem)
            Close()
        End If
    End Sub
End Class
