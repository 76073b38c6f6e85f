''' <summary>
''' E-book window of e_books (see livre).
''' </summary>
Public Class Les_enquêtes_du_commissaire_Jérôme
    Inherits livre

    Public Sub New()
        MyBase.New("Les enquêtes du commissaire Jérôme")
    End Sub
End Class
