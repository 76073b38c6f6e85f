' Stand-in for VideoLibrary (libvideo): GetVideo downloads the link as given (the stand-in server
' answers for every host); FullName is the file name of the link's path, .mp4 when it has none.
Imports System.Net

Namespace VideoLibrary
    Public Class YouTube
        Public Shared ReadOnly Property [Default] As New YouTube

        Public Function GetVideo(link As String) As YouTubeVideo
            Return New YouTubeVideo(New Uri(link))
        End Function
    End Class

    Public Class YouTubeVideo
        Private ReadOnly data As Byte()
        Public ReadOnly Property FullName As String

        Friend Sub New(link As Uri)
            Using wc As New WebClient
                data = wc.DownloadData(link)
            End Using
            Dim n = Uri.UnescapeDataString(link.Segments.Last()).TrimEnd("/"c)
            FullName = If(IO.Path.HasExtension(n), n, n & ".mp4")
        End Sub

        Public Function GetBytes() As Byte()
            Return data
        End Function
    End Class
End Namespace
