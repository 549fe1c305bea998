' A details ListView that hosts controls in its cells and paints its selection in its own colours.
Public Class EntryListView
    Inherits ListView

    Private ReadOnly _cells As New Dictionary(Of Control, Point)

    Public Sub New()
        View = View.Details
        OwnerDraw = True
    End Sub

    Public Property HighlightBackColorActive As Color = SystemColors.Highlight
    Public Property HighlightForeColor As Color = SystemColors.HighlightText
    Public Property UnfocusedBackColorActive As Color = SystemColors.Control

    ' Row height (a 1-pixel-wide image list sets it).
    Public Sub SetRowHeight(ByVal rowHeight As Integer)
        SmallImageList = New ImageList()
        SmallImageList.ImageSize = New Size(1, rowHeight)
    End Sub

    Public Sub SetControl(ByVal control As Control, ByVal column As Integer, ByVal row As Integer)
        _cells(control) = New Point(column, row)
        If control.Parent IsNot Me Then
            Controls.Add(control)
        End If
        control.BringToFront()
        PlaceControl(control)
    End Sub

    Public Sub UpdateItem(ByVal item As ListViewItem)
        If item.ListView Is Me Then
            RedrawItems(item.Index, item.Index, False)
        End If
    End Sub

    Public Sub ClearEx()
        For Each control As Control In _cells.Keys
            Controls.Remove(control)
        Next
        _cells.Clear()
        Items.Clear()
    End Sub

    Private Sub PlaceControl(ByVal control As Control)
        Dim cell As Point = _cells(control)
        If cell.Y >= Items.Count OrElse cell.X >= Columns.Count Then
            Return
        End If
        Dim row As Rectangle = Items(cell.Y).Bounds
        Dim x As Integer = row.X
        For i As Integer = 0 To cell.X - 1
            x += Columns(i).Width
        Next
        control.Bounds = New Rectangle(x, row.Y, Columns(cell.X).Width, row.Height)
    End Sub

    Private Sub PlaceControls()
        For Each control As Control In _cells.Keys
            PlaceControl(control)
        Next
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        PlaceControls()
    End Sub

    Protected Overrides Sub OnColumnWidthChanged(ByVal e As ColumnWidthChangedEventArgs)
        MyBase.OnColumnWidthChanged(e)
        PlaceControls()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        ' WM_HSCROLL, WM_VSCROLL, WM_MOUSEWHEEL
        If m.Msg = &H114 OrElse m.Msg = &H115 OrElse m.Msg = &H20A Then
            PlaceControls()
        End If
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        MyBase.OnLostFocus(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnDrawColumnHeader(ByVal e As DrawListViewColumnHeaderEventArgs)
        e.DrawDefault = True
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawListViewItemEventArgs)
        e.DrawDefault = View <> View.Details
    End Sub

    Protected Overrides Sub OnDrawSubItem(ByVal e As DrawListViewSubItemEventArgs)
        If Not e.Item.Selected Then
            e.DrawDefault = True
            Return
        End If
        Dim back As Color = If(Focused, HighlightBackColorActive, UnfocusedBackColorActive)
        Dim fore As Color = If(Focused, HighlightForeColor, ForeColor)
        Dim bounds As Rectangle = e.Bounds
        If e.ColumnIndex = 0 Then
            bounds.Width = Columns(0).Width
        End If
        Using brush As New SolidBrush(back)
            e.Graphics.FillRectangle(brush, bounds)
        End Using
        If e.ColumnIndex = 0 AndAlso CheckBoxes Then
            Dim state As VisualStyles.CheckBoxState = If(e.Item.Checked, VisualStyles.CheckBoxState.CheckedNormal, VisualStyles.CheckBoxState.UncheckedNormal)
            CheckBoxRenderer.DrawCheckBox(e.Graphics, New Point(bounds.X + 3, bounds.Y + (bounds.Height - 13) \ 2), state)
            bounds.X += 18
            bounds.Width -= 18
        End If
        TextRenderer.DrawText(e.Graphics, e.SubItem.Text, Font, bounds, fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
    End Sub

End Class
