' Stand-in for the SplitButton control (a button with a drop-down arrow and per-state images), which no package
' registry serves. Own code, only the members the program uses.
Namespace SplitButton

    ''' <summary>A button whose right-hand arrow opens its ContextMenuStrip; the image follows the button's state.</summary>
    Public Class SplitButton
        Inherits Button
        Private Const ArrowWidth As Integer = 16
        Private _hover, _pressed As Boolean

        Public Property NormalImage As Image
        Public Property HoverImage As Image
        Public Property FocusedImage As Image
        Public Property ClickedImage As Image
        Public Property DisabledImage As Image

        Private Sub ShowState()
            Dim img As Image
            If Not Enabled Then
                img = DisabledImage
            ElseIf _pressed Then
                img = ClickedImage
            ElseIf _hover Then
                img = HoverImage
            ElseIf Focused Then
                img = FocusedImage
            Else
                img = NormalImage
            End If
            Image = If(img, NormalImage)
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            _hover = True : ShowState() : MyBase.OnMouseEnter(e)
        End Sub
        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _hover = False : _pressed = False : ShowState() : MyBase.OnMouseLeave(e)
        End Sub
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            ShowState() : MyBase.OnGotFocus(e)
        End Sub
        Protected Overrides Sub OnLostFocus(e As EventArgs)
            ShowState() : MyBase.OnLostFocus(e)
        End Sub
        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            ShowState() : MyBase.OnEnabledChanged(e)
        End Sub
        Protected Overrides Sub OnCreateControl()
            ShowState() : MyBase.OnCreateControl()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If e.Button = MouseButtons.Left AndAlso e.X >= Width - ArrowWidth AndAlso ContextMenuStrip IsNot Nothing Then
                ContextMenuStrip.Show(Me, New Point(0, Height))
                Return
            End If
            _pressed = True : ShowState() : MyBase.OnMouseDown(e)
        End Sub
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _pressed = False : ShowState() : MyBase.OnMouseUp(e)
        End Sub

        ''' <summary>A click on the arrow opens the menu and is not a button click.</summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            Dim m = TryCast(e, MouseEventArgs)
            If m IsNot Nothing AndAlso m.X >= Width - ArrowWidth AndAlso ContextMenuStrip IsNot Nothing Then Return
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ContextMenuStrip Is Nothing Then Return
            Dim x = Width - ArrowWidth, y = Height \ 2
            Using b As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
                e.Graphics.FillPolygon(b, {New Point(x + 4, y - 2), New Point(x + 11, y - 2), New Point(x + 7, y + 2)})
            End Using
            Using p As New Pen(SystemColors.ButtonShadow)
                e.Graphics.DrawLine(p, x, 4, x, Height - 5)
            End Using
        End Sub
    End Class

End Namespace
