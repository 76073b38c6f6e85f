''' <summary>
''' Holds the shared path strings under the roaming AppData folder, built by concatenation. The
''' theme, update, previous-version and settings paths follow repertoire, and the backup paths
''' follow repertairebackup, so changing a base path moves every path built on it.
''' </summary>
Module Module1

    Public repertoire As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\lecteur média\"
    Public repertairebackup As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\lecteur média backup\configuration\"
    Public mesbackup As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\lecteur média backup\mes backup\"
    Public théme As String = repertoire & "\théme.txt"
    Public misajours As String = repertoire & "\mis a jours\"
    Public dosentère As String = misajours & "\version présédante\"
    Public dosparamètres As String = repertoire & "\paramètres\"
    Public utilitairestemp As String = repertairebackup & "\utilitaire.txt"
    Public selectecback As String = ""

End Module
