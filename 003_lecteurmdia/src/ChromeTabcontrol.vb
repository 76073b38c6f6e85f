''' <summary>
''' Onglets de la fenêtre des options (Form3), dessinés a plat façon Chrome : l'onglet
''' sélectionné est clair, l'onglet sous la souris est teinté, l'onglet cliqué est plus foncé.
''' L'état de la souris est gardé dans un MouseState.
''' </summary>
Public Class ChromeTabcontrol
    Inherits TabControl

    ''' <summary>
    ''' Pointer state read by OnDrawItem; Down persists across tab changes until the button is
    ''' released or the pointer leaves.
    ''' </summary>
    Private etat As MouseState = MouseState.None
    ''' <summary>
    ''' Index of the tab under the pointer, -1 when none.
    ''' </summary>
    Private ongletsouris As Integer = -1

    Public Sub New()
        ' OwnerDrawFixed makes the control call OnDrawItem for each tab; the padding adds 12 px
        ' beside and 5 px above and below the text.
        DrawMode = TabDrawMode.OwnerDrawFixed
        SizeMode = TabSizeMode.Normal
        Padding = New Point(12, 5)
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim i As Integer = -1
        For n As Integer = 0 To TabCount - 1
            If GetTabRect(n).Contains(e.Location) Then i = n
        Next
        ' Repaints only when the pointer moves onto another tab or off all tabs, not on every
        ' move.
        If i <> ongletsouris Then
            ongletsouris = i
            ' While the button is held, Down is kept, so the darker shade follows the pointer onto
            ' whichever tab it reaches.
            If etat <> MouseState.Down Then etat = If(i = -1, MouseState.None, MouseState.Over)
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        etat = MouseState.Down
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        etat = If(ongletsouris = -1, MouseState.None, MouseState.Over)
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        etat = MouseState.None
        ongletsouris = -1
        Invalidate()
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        If e.Index < 0 Or e.Index >= TabCount Then Exit Sub
        Dim fond As Color = Color.FromArgb(222, 225, 230)
        ' The selected tab stays white even while pressed or hovered; another tab gets the pressed
        ' or hover shade, otherwise grey.
        If e.Index = SelectedIndex Then
            fond = Color.White
        ElseIf e.Index = ongletsouris And etat = MouseState.Down Then
            fond = Color.FromArgb(190, 195, 200)
        ElseIf e.Index = ongletsouris And etat = MouseState.Over Then
            fond = Color.FromArgb(240, 242, 245)
        End If
        Using b As New SolidBrush(fond)
            e.Graphics.FillRectangle(b, e.Bounds)
        End Using
        TextRenderer.DrawText(e.Graphics, TabPages(e.Index).Text, Font, e.Bounds, Color.Black,
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        ' The base call raises DrawItem after this painting, so attached handlers can draw on top.
        MyBase.OnDrawItem(e)
    End Sub
End Class
