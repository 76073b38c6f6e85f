' Stand-in for WMPLib (Windows Media Player type library): media, playlist, controls, settings and
' play states of a renderer that decodes nothing. A media is named after its file name.
Namespace WMPLib
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsScanForward = 4
        wmppsMediaEnded = 8
        wmppsTransitioning = 9
        wmppsReady = 10
    End Enum

    Public Class IWMPMedia
        ''' <summary>
        ''' Here the name is the URL's file name without its extension, while Windows Media Player
        ''' takes it from the media's title tag when there is one.
        ''' </summary>
        Public Sub New(url As String)
            sourceURL = url
            Dim s = url
            If s.Contains("://") Then s = Uri.UnescapeDataString(s.Split("?"c, "#"c)(0))
            s = s.Substring(s.LastIndexOfAny({"/"c, "\"c}) + 1)
            If s.LastIndexOf("."c) > 0 Then s = s.Substring(0, s.LastIndexOf("."c))
            name = s
        End Sub
        Public ReadOnly Property sourceURL As String
        Public ReadOnly Property name As String
        ''' <summary>
        ''' This stub lets duration be set and keeps it at 0 until it is. Windows Media Player makes
        ''' it read-only and reports the loaded file's length.
        ''' </summary>
        Public Property duration As Double
        Public ReadOnly Property durationString As String
            Get
                Return Fmt(duration)
            End Get
        End Property

        Friend Shared Function Fmt(seconds As Double) As String
            Dim t = TimeSpan.FromSeconds(Math.Floor(seconds))
            Return If(t.TotalHours >= 1, t.ToString("hh\:mm\:ss"), t.ToString("mm\:ss"))
        End Function
    End Class

    Public Class IWMPPlaylist
        Private ReadOnly items As New List(Of IWMPMedia)
        Public ReadOnly Property count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As IWMPMedia
            Get
                Return items(index)
            End Get
        End Property
        Public Sub appendItem(media As IWMPMedia)
            items.Add(media)
        End Sub
        Public Sub clear()
            items.Clear()
        End Sub
    End Class

    Public Class IWMPSettings
        Public Property volume As Integer = 50
        Public Property mute As Boolean
        Public Property autoStart As Boolean = True
    End Class

    Public Class IWMPControls
        Private ReadOnly player As AxWMPLib.AxWindowsMediaPlayer
        Friend Sub New(player As AxWMPLib.AxWindowsMediaPlayer)
            Me.player = player
        End Sub
        ''' <summary>
        ''' This position never advances during play, while the player's position moves as media
        ''' plays.
        ''' </summary>
        Public Property currentPosition As Double
        Public ReadOnly Property currentPositionString As String
            Get
                Return IWMPMedia.Fmt(currentPosition)
            End Get
        End Property
        Public Sub play()
            If player.currentMedia IsNot Nothing Then player.SetState(WMPPlayState.wmppsPlaying)
        End Sub
        Public Sub pause()
            If player.playState = WMPPlayState.wmppsPlaying OrElse player.playState = WMPPlayState.wmppsScanForward Then player.SetState(WMPPlayState.wmppsPaused)
        End Sub
        Public Sub [stop]()
            currentPosition = 0
            player.SetState(WMPPlayState.wmppsStopped)
        End Sub
        Public Sub [next]()
            player.MoveInPlaylist(1)
        End Sub
        Public Sub previous()
            player.MoveInPlaylist(-1)
        End Sub
        Public Sub fastForward()
            If player.playState = WMPPlayState.wmppsPlaying Then player.SetState(WMPPlayState.wmppsScanForward)
        End Sub
    End Class
End Namespace
