' Lays out child controls in a grid of equal-width percentage columns inside a titled sliding
' panel, below its title label. All constructors lead into the full one, which stores the column
' count and height mode and then builds the table once through AddControls. Each row's height
' comes from the tallest control in that row. The panel's own height follows the table unless a
' fixed height was given. A SizeChanged handler keeps the table width in step with the panel
' width.
Partial Public Class AutoGridPanel
    Inherits SlidingLabelPanel

    Private ReadOnly table As TableLayoutPanel
    Private _columns As Integer
    Private _oldwidth As Integer
    Private ReadOnly _isHeightFixed As Boolean

    Private Const MinimalColumns As Integer = 4
    Private Const FormMargin As Integer = 10
    Private Const ColumnsMargin As Integer = 5

    Public Sub New(ByVal header As String, ByVal ParamArray childControls() As Control)
        Me.New(header, MinimalColumns, False, 0, childControls)
    End Sub

    Public Sub New(ByVal fixedHeight As Integer, ByVal header As String, ByVal ParamArray childControls() As Control)
        Me.New(header, MinimalColumns, True, fixedHeight, childControls)
    End Sub

    ''' <summary>Create panel with flexible controls</summary>
    ''' <param name="header">Panel header</param>
    ''' <param name="columns">Amount of columns</param>
    ''' <param name="childControls">Controls into the panel</param>
    Public Sub New(ByVal header As String, ByVal columns As Integer, ByVal ParamArray childControls() As Control)
        Me.New(header, columns, False, 0, childControls)
    End Sub

    Public Sub New(ByVal header As String, ByVal columns As Integer, ByVal isHeightFixed As Boolean, ByVal fixedHeight As Integer,
                   ByVal ParamArray childControls() As Control)
        MyBase.New(header)
        InitializeComponent()

        ' Captured after InitializeComponent so the handler reacts only to later width changes.
        _oldwidth = Width
        table = New TableLayoutPanel()
        _columns = columns

        Me._isHeightFixed = isHeightFixed
        ' In non-fixed mode this value (0) is replaced when AddControls sizes the panel to the
        ' table.
        Height = fixedHeight

        AddHandler SizeChanged, AddressOf SizeChangedHandler
        AddControls(childControls)
    End Sub

    Private Sub SizeChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Height changes, including the one AddControls makes, are ignored; only a new width
        ' resizes the table.
        If _oldwidth <> Width Then
            _oldwidth = Width
            table.Width = Width - ColumnsMargin
        End If
    End Sub

    Private Sub AddControls(ByVal ParamArray childControls() As Control)
        ' A single control forces one column, which also makes it dock to fill its cell further
        ' down.
        If childControls.Length = 1 Then
            _columns = 1
        End If

        table.Margin = New Padding(0)

        table.ColumnCount = _columns
        table.ColumnStyles.Clear()

        For i As Integer = 0 To _columns - 1
            ' Each column gets an equal share, e.g. 4 columns give 25 each.
            table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F / _columns))
        Next

        table.Location = New Point(FormMargin, ColumnsMargin + TitleLabel.Height)

        ' Ceiling division: 10 controls in 4 columns give 2 + 1 = 3 rows.
        table.RowCount = childControls.Length \ _columns + If((childControls.Length Mod _columns) > 0, 1, 0)
        Dim totalHeight As Integer = 0
        Dim posy As Integer = 0
        While posy < childControls.Length
            ' Index 5 with 4 columns lands in column 1, row 1.
            table.Controls.Add(childControls(posy), posy Mod _columns, posy \ _columns)
            ' Only the first control of each row adds to the total, so each row's height is
            ' counted once.
            If (posy Mod _columns) = 0 Then
                totalHeight += RowHeight(childControls, posy)
            End If
            posy += 1
        End While

        posy = 0
        While posy < table.RowCount
            ' Rows are weighted by their share of the total height, e.g. rows of 30 and 10 get
            ' 0.75 and 0.25.
            table.RowStyles.Add(New RowStyle(SizeType.Percent, CSng(RowHeight(childControls, posy * _columns)) / CSng(totalHeight)))
            posy += 1
        End While

        ' Adds 20% slack, e.g. a total of 100 gives a table 120 high.
        Dim tableHeight As Integer = CInt(Fix(totalHeight * 1.2))
        table.Height = tableHeight
        If Not _isHeightFixed Then
            Height = tableHeight + FormMargin + TitleLabel.Height
        End If

        If _columns = 1 Then
            For i As Integer = 0 To childControls.Length - 1
                childControls(i).Dock = DockStyle.Fill
            Next
        End If
        Controls.Add(table)
    End Sub

    ''' <summary>The height of the highest control of the row that begins with the given control</summary>
    Private Function RowHeight(ByVal childControls() As Control, ByVal first As Integer) As Integer
        ' Nothing entries are skipped, and the last row may hold fewer than _columns controls.
        Return childControls.Skip(first).Take(_columns).Where(Function(c) c IsNot Nothing).Max(Function(c) c.Height)
    End Function
End Class
