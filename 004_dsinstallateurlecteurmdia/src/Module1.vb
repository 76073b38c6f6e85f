Module Module1
    ' The player's data folder, its théme.txt and its backup folder, as the player names them.
    Public repertoire As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\lecteur média\"
    Public repertoirebacup As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\lecteur média backup\"
    Public théme As String = repertoire & "théme.txt"
    ' 1 while a worker deletes: Form4 refuses to close.
    Public dl As Integer = 0
End Module
