''' <summary>
''' E-book window of e_books (see livre).
''' </summary>
Public Class le_mystere_du_cercle_rouge
    Inherits livre

    Public Sub New()
        MyBase.New("Le mystère du cercle rouge")
    End Sub
End Class
