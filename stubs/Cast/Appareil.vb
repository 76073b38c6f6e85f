' Stand-in for a Google Cast device (the GoogleCast library is served by no registry): a pretend
' device that "plays" a URL. It keeps the URL and the state (arrêté, lecture, pause); it sends nothing.
Namespace Cast
    Public Class Appareil
        Private Shared ReadOnly trouves As New List(Of Appareil) From {New Appareil("Téléviseur du salon")}

        Public ReadOnly Property Nom As String
        Public ReadOnly Property URL As String = ""
        Public ReadOnly Property Etat As String = "arrêté"

        Public Sub New(nom As String)
            Me.Nom = nom
        End Sub

        ''' <summary>The devices found on the network: always the same pretend device.</summary>
        Public Shared Function Rechercher() As List(Of Appareil)
            Return New List(Of Appareil)(trouves)
        End Function

        Public Sub Lire(lien As String)
            _URL = If(lien, "")
            _Etat = "lecture"
        End Sub

        Public Sub Pause()
            If _Etat = "lecture" Then _Etat = "pause"
        End Sub

        Public Sub Arreter()
            _URL = ""
            _Etat = "arrêté"
        End Sub

        Public Overrides Function ToString() As String
            Return Nom
        End Function
    End Class
End Namespace
