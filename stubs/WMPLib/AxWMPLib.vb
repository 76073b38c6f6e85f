' Stand-in for AxWMPLib (the Windows Media Player ActiveX control): a plain control that keeps URL,
' playlist, play state, position, volume and mute, and fires PlayStateChange then StatusChange
' whenever the state changes. Setting URL starts "playing" unless settings.autoStart is off; it decodes nothing.
Imports System.ComponentModel
Imports WMPLib

Namespace AxWMPLib
    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer
        Public Sub New(newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Class _WMPOCXEvents_WarningEvent
        Public warningType As Integer
        Public param As Integer
        Public description As String
    End Class

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Private _url As String = ""
        Public Event PlayStateChange(sender As Object, e As _WMPOCXEvents_PlayStateChangeEvent)
        Public Event StatusChange As EventHandler
        Public Event Warning(sender As Object, e As _WMPOCXEvents_WarningEvent)

        Public Sub New()
            Ctlcontrols = New IWMPControls(Me)
            BackColor = Color.Black
        End Sub

        ''' <summary>
        ''' OcxState is only kept here and never applied, while an ActiveX host restores the
        ''' control's saved settings from it.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property enableContextMenu As Boolean = True
        Public Property fullScreen As Boolean
        Public ReadOnly Property Ctlcontrols As IWMPControls
        Public ReadOnly Property settings As New IWMPSettings
        Public ReadOnly Property currentPlaylist As New IWMPPlaylist
        Public ReadOnly Property currentMedia As IWMPMedia
        Public ReadOnly Property playState As WMPPlayState

        Public Property URL As String
            Get
                Return _url
            End Get
            Set(value As String)
                ' Setting URL here loads and decodes nothing. It only moves playState through
                ' Transitioning to Playing, or to Ready when autoStart is off, and nothing in this
                ' stub sets MediaEnded. Windows Media Player loads and plays the file.
                _url = If(value, "")
                Ctlcontrols.currentPosition = 0
                currentPlaylist.clear()
                If _url = "" Then
                    _currentMedia = Nothing
                    SetState(WMPPlayState.wmppsStopped)
                Else
                    _currentMedia = New IWMPMedia(_url)
                    currentPlaylist.appendItem(_currentMedia)
                    SetState(WMPPlayState.wmppsTransitioning)
                    SetState(If(settings.autoStart, WMPPlayState.wmppsPlaying, WMPPlayState.wmppsReady))
                End If
            End Set
        End Property

        Public Function newMedia(bstrURL As String) As IWMPMedia
            Return New IWMPMedia(bstrURL)
        End Function

        ' next/previous: the item of the playlist after or before the current one, if any.
        Friend Sub MoveInPlaylist(delta As Integer)
            Dim i As Integer = -1
            For n = 0 To currentPlaylist.count - 1
                If currentPlaylist(n) Is _currentMedia Then i = n
            Next
            If i + delta < 0 OrElse i + delta >= currentPlaylist.count Then Return
            _currentMedia = currentPlaylist(i + delta)
            Ctlcontrols.currentPosition = 0
            SetState(WMPPlayState.wmppsTransitioning)
            SetState(WMPPlayState.wmppsPlaying)
        End Sub

        Friend Sub SetState(state As WMPPlayState)
            If state = _playState Then Return
            _playState = state
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(state))
            RaiseEvent StatusChange(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
