''' <summary>
''' A ComboBox drawn with a coloured border (BorderFocusColor while it has the focus) and a
''' coloured drop-down arrow.
''' </summary>
Public Class MComboBox
    Inherits ComboBox

    Private Const WM_PAINT As Integer = &HF

    Public Property ArrowColor As Color = SystemColors.ControlText
    Public Property BorderColor As Color = SystemColors.ControlDark
    Public Property BorderFocusColor As Color = SystemColors.Highlight

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' The base control paints first, so the border and arrow drawn below land on top of its
        ' own drawing.
        MyBase.WndProc(m)
        If m.Msg <> WM_PAINT Then Return
        Using g As Graphics = Graphics.FromHwnd(Handle),
              border As New Pen(If(Focused, BorderFocusColor, BorderColor)),
              arrow As New SolidBrush(ArrowColor)
            ' Width - 1 and Height - 1 keep the one-pixel outline inside the control's right and
            ' bottom edges.
            g.DrawRectangle(border, 0, 0, Width - 1, Height - 1)
            ' The \ operator binds tighter than -, so with Width 120 and a scroll bar width of 17
            ' the arrow centre is 120 - 8 - 2 = 110.
            Dim x As Integer = Width - SystemInformation.VerticalScrollBarWidth \ 2 - 2
            Dim y As Integer = Height \ 2
            g.FillPolygon(arrow, {New Point(x - 4, y - 2), New Point(x + 4, y - 2), New Point(x, y + 2)})
        End Using
    End Sub

    ''' <summary>
    ''' Invalidate brings a new WM_PAINT, which redraws the border in the focus colour.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(e As EventArgs)
        MyBase.OnGotFocus(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnLostFocus(e As EventArgs)
        MyBase.OnLostFocus(e)
        Invalidate()
    End Sub
End Class
