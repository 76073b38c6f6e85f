Imports System.ComponentModel
Imports System.IO

Public Class Form198

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' A folder with the same name blocks creation, and the box is cleared so another name can
        ' be typed.
        If Directory.Exists(dosprofils & "/" & TextBox1.Text & "/") Then

            MsgBox("le profil: " & TextBox1.Text & " est dêjâ créer", vbExclamation)
            TextBox1.Clear()

        Else
            ' Tells the handler whether the failure came before or after the folder existed.
            Dim dossierCree As Boolean = False
            Try
                Directory.CreateDirectory(dosprofils & "/" & TextBox1.Text & "/")
                dossierCree = True

                Dim writer As New StreamWriter(dosprofils & "/" & TextBox1.Text & "/" & "default.txt")
                writer.WriteLine(0)
                writer.Close()
                ' With no picture chosen, Image is Nothing and this line throws, so the new folder
                ' is rolled back by the handler below.
                Me.GunaCirclePictureBox1.Image.Save(dosprofils & "/" & TextBox1.Text & "/" & "photo.png")
                Me.GunaCirclePictureBox1.Image.Dispose()
                ' The box must not paint the disposed picture (the message below repaints it).
                Me.GunaCirclePictureBox1.Image = Nothing

                MsgBox("le profil: " & TextBox1.Text & " a bien êtê créer", vbInformation)
                Me.Close()

            Catch ex As Exception
                ' Every failure above lands here; a folder already created is removed again.
                If dossierCree Then
                    Try
                        Directory.Delete(dosprofils & "/" & TextBox1.Text & "/", True)
                    Catch
                    End Try
                    MsgBox(ex.Message, vbExclamation)
                Else
                    ' A failure before the folder exists is reported as forbidden characters in
                    ' the name.
                    MsgBox("des carractère interdit son de votre nom", vbExclamation)
                End If
            End Try

        End If


    End Sub

    Private Sub GunaCirclePictureBox1_Click(sender As Object, e As EventArgs) Handles GunaCirclePictureBox1.Click

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim ancienne As Image = Me.GunaCirclePictureBox1.Image
            Me.GunaCirclePictureBox1.Image = Image.FromFile(OpenFileDialog1.FileName)
            ' The old picture is disposed only once the box holds the new one.
            If ancienne IsNot Nothing Then ancienne.Dispose()
        End If

    End Sub

    Private Sub Form198_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim text() As String = IO.File.ReadAllLines(théme)
        ' The string is compared as a number, so a first line of 2 selects the dark colours.
        If text(0) = 2 Then

            Me.BackColor = Color.FromArgb(64, 64, 64)
            Label1.BackColor = Color.FromArgb(64, 64, 64)
            GunaCirclePictureBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            Button1.BackColor = Color.FromArgb(64, 64, 64)


            Label1.ForeColor = Color.White
            TextBox1.ForeColor = Color.White
            Button1.ForeColor = Color.White

        End If

    End Sub

    Private Sub Form198_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ComboBox1.Items.Clear()
        Dim dossier As String() = Directory.GetDirectories(dosprofils)

        For Each sousdos As String In dossier

            Dim res = New DirectoryInfo(sousdos)
            ComboBox1.Items.Add(res.Name)

        Next

        ' ComboBox1 serves only as a scratch list of folder names here and is emptied again at the
        ' end.
        coutprofils = ComboBox1.Items.Count

        Form3.Label43.Text = "nombre de profils: " & coutprofils
        ' With the current profile removed, an empty list means there is no other profile to
        ' switch to.
        ComboBox1.Items.Remove(nomprofils)
        If ComboBox1.Items.Count = 0 Then
            Form1.ChangerDeProfilsToolStripMenuItem.Visible = False
        Else
            Form1.ChangerDeProfilsToolStripMenuItem.Visible = True
        End If

        ComboBox1.Items.Clear()

        Dim img As Image = GunaCirclePictureBox1.Image
        If img IsNot Nothing Then
            ' Image.FromFile keeps its file locked until disposed, so a copy replaces it and the
            ' original is released.
            GunaCirclePictureBox1.Image = New Bitmap(img)
            img.Dispose()
        End If

    End Sub
End Class
