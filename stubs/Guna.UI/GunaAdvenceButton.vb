' Stand-in for Guna.UI.WinForms.GunaAdvenceButton: a WinForms Button keeping the Guna colour
' and image settings; BaseColor paints its background.
Namespace Guna.UI.WinForms
    Public Class GunaAdvenceButton
        Inherits Button

        ''' <summary>
        ''' The hover, pressed and checked settings are only stored, and this stub never repaints
        ''' with them, unlike Guna, which changes colours on those states.
        ''' </summary>
        Public Property AnimationHoverSpeed As Single
        Public Property AnimationSpeed As Single
        Public Property BorderColor As Color
        Public Property CheckedBaseColor As Color
        Public Property CheckedBorderColor As Color
        Public Property CheckedForeColor As Color
        Public Property CheckedImage As Image
        Public Property CheckedLineColor As Color
        Public Property FocusedColor As Color
        Public Property ImageSize As Size
        Public Property LineColor As Color
        Public Property OnHoverBaseColor As Color
        Public Property OnHoverBorderColor As Color
        Public Property OnHoverForeColor As Color
        Public Property OnHoverImage As Image
        Public Property OnHoverLineColor As Color
        Public Property OnPressedColor As Color

        Public Property BaseColor As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property
    End Class
End Namespace
