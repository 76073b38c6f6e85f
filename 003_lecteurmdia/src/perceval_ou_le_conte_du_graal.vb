''' <summary>
''' E-book window of e_books (see livre).
''' </summary>
Public Class perceval_ou_le_conte_du_graal
    Inherits livre

    Public Sub New()
        MyBase.New("Perceval ou le conte du Graal")
    End Sub
End Class
