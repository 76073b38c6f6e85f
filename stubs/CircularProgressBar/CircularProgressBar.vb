' Stand-in for CircularProgressBar (and WinFormAnimation.KnownAnimationFunctions): a WinForms
' ProgressBar keeping the ring's colour, margin and text settings the designers set.
Namespace WinFormAnimation
    Public Enum KnownAnimationFunctions
        Linear = 4
    End Enum
End Namespace

Namespace CircularProgressBar
    ''' <summary>
    ''' Every ring setting here is only stored, and this stub paints a plain WinForms ProgressBar,
    ''' while the library draws the ring from these settings.
    ''' </summary>
    Public Class CircularProgressBar
        Inherits ProgressBar

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property AnimationFunction As WinFormAnimation.KnownAnimationFunctions
        Public Property AnimationSpeed As Integer
        Public Property InnerColor As Color
        Public Property InnerMargin As Integer
        Public Property InnerWidth As Integer
        Public Property OuterColor As Color
        Public Property OuterMargin As Integer
        Public Property OuterWidth As Integer
        Public Property ProgressColor As Color
        Public Property ProgressWidth As Integer
        Public Property SecondaryFont As Font
        Public Property StartAngle As Integer
        Public Property SubscriptColor As Color
        Public Property SubscriptMargin As Padding
        Public Property SubscriptText As String
        Public Property SuperscriptColor As Color
        Public Property SuperscriptMargin As Padding
        Public Property SuperscriptText As String
        Public Property TextMargin As Padding
    End Class
End Namespace
