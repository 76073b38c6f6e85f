' Stand-in for Guna.UI.WinForms (Guna.UI library): the other Guna controls the programs use, each a
' plain WinForms control keeping the Guna colour settings; trackbars clamp Value and raise Scroll
' with ScrollEventArgs as the callers' handlers expect.
Namespace Guna.UI.WinForms
    Public Enum ColorStyle
        [Default]
        Solid
    End Enum

    Public Class GunaButton
        Inherits Button
    End Class

    Public Class GunaPanel
        Inherits Panel
    End Class

    Public Class GunaComboBox
        Inherits ComboBox
    End Class

    Public Class GunaLabel
        Inherits Label
    End Class

    Public Class GunaPictureBox
        Inherits PictureBox
    End Class

    ''' <summary>
    ''' This stub shows a plain square PictureBox, while Guna clips the image to a circle.
    ''' </summary>
    Public Class GunaCirclePictureBox
        Inherits PictureBox
        Public Property BaseColor As Color
        Public Property UseTransfarantBackground As Boolean
    End Class

    ''' <summary>
    ''' This stub renders an ordinary CheckBox, while the Guna control draws a sliding switch in
    ''' these colours.
    ''' </summary>
    Public Class GunaGoogleSwitch
        Inherits CheckBox
        Public Property BaseColor As Color
        Public Property CheckedOffColor As Color
        Public Property CheckedOnColor As Color
        Public Property FillColor As Color
    End Class

    Public Class GunaProgressBar
        Inherits ProgressBar
        Public Property BorderColor As Color
        Public Property ColorStyle As ColorStyle
        Public Property IdleColor As Color
        Public Property ProgressMaxColor As Color
        Public Property ProgressMinColor As Color
    End Class

    Public Class GunaTrackBar
        Inherits TrackBar
        Public Property TrackColor As Color
        Public Property TrackHoverColor As Color
        Public Property TrackIdleColor As Color
        Public Property TrackPressedColor As Color
        Public Shadows Event Scroll As ScrollEventHandler

        Public Shadows Property Value As Integer
            Get
                Return MyBase.Value
            End Get
            Set(v As Integer)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, v))
            End Set
        End Property

        Protected Overrides Sub OnScroll(e As EventArgs)
            MyBase.OnScroll(e)
            RaiseEvent Scroll(Me, New ScrollEventArgs(ScrollEventType.ThumbTrack, Value))
        End Sub
    End Class

    Public Class GunaMetroTrackBar
        Inherits GunaTrackBar
    End Class
End Namespace
