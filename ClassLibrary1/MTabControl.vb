''' <summary>
''' A TabControl that draws its own tabs: the selected tab in the button colours, the others in
''' the line colours, with slanted edges when TabStyle is AngledEven.
''' </summary>
Public Class MTabControl
    Inherits TabControl

    Public Enum Style
        AngledEven
    End Enum

    Public Property TabStyle As Style = Style.AngledEven
    Public Property ButtonBackColor As Color = SystemColors.Control
    Public Property ButtonForeColor As Color = SystemColors.ControlText
    Public Property LineBackColor As Color = SystemColors.Control
    Public Property LineForeColor As Color = SystemColors.ControlText

    Public Sub New()
        ' Without an owner-draw mode the TabControl never calls OnDrawItem, and the tabs keep
        ' their standard look.
        DrawMode = TabDrawMode.OwnerDrawFixed
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        ' The shape is built from GetTabRect for the item's index, not from e.Bounds.
        Dim r As Rectangle = GetTabRect(e.Index)
        Dim selected As Boolean = (e.Index = SelectedIndex)
        ' A tab 20 pixels high gets a slant of 5: its top edge starts 5 pixels in from each side,
        ' so each tab is a trapezoid that is wider at its base.
        Dim slant As Integer = r.Height \ 4
        Dim shape() As Point = {New Point(r.Left, r.Bottom), New Point(r.Left + slant, r.Top),
                                New Point(r.Right - slant, r.Top), New Point(r.Right, r.Bottom)}
        Using back As New SolidBrush(If(selected, ButtonBackColor, LineBackColor)),
              fore As New SolidBrush(If(selected, ButtonForeColor, LineForeColor)),
              edge As New Pen(LineForeColor)
            e.Graphics.FillPolygon(back, shape)
            e.Graphics.DrawPolygon(edge, shape)
            ' The caption is centred both ways in the tab rectangle and is cut with an ellipsis
            ' when it is too long.
            Dim fmt As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter}
            e.Graphics.DrawString(TabPages(e.Index).Text, Font, fore, r, fmt)
        End Using
    End Sub
End Class
