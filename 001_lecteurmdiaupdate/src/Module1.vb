''' <summary>
''' Public path strings under the roaming application data folder: a temporary folder, the main
''' folder, and its update subfolder with two text files, a zip archive and a previous-version
''' folder.
''' </summary>
Module Module1

    Public repertairemistemps As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\lecteur média update tmp\"
    Public repertoire As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\lecteur média\"

    Public misajours As String = repertoire & "\mis a jours\"
    Public dl As String = repertoire & "\mis a jours\dl.txt"
    Public dllecteur As String = repertoire & "\mis a jours\mis a jours.zip"
    Public appli As String = repertoire & "\mis a jours\appli.txt"

    Public dosentère As String = misajours & "\version présédante\"
End Module
