''' <summary>
''' E-book window of e_books (perceval_ou_le_conte_du_graal, le_mystere_du_cercle_rouge,
''' Les_enquêtes_du_commissaire_Jérôme): shows the book's text, read over HTTP from the player's
''' server (ipsite followed by "livres/" and the window's class name and ".txt").
''' </summary>
Public MustInherit Class livre
    Inherits Form
    Friend WithEvents TextBox1 As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical}

    Protected Sub New(titre As String)
        Name = Me.GetType().Name
        Text = titre
        ClientSize = New Size(600, 450)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(TextBox1)
    End Sub

    Private Sub livre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lignes As String() = IO.File.ReadAllLines(théme)
        If lignes(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.BackColor = Color.FromArgb(64, 64, 64)
            TextBox1.ForeColor = Color.White
        End If
        Try
            Dim wc As New Net.WebClient
            wc.Encoding = System.Text.Encoding.UTF8
            Dim texte As String = wc.DownloadString(ipsite & "livres/" & Name & ".txt")
            TextBox1.Text = texte.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
            TextBox1.SelectionStart = 0
        Catch ex As Exception
            MsgBox("vous n'est pas connecter a internet", vbInformation)
            Me.Close()
        End Try
    End Sub
End Class
