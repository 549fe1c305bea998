' Provides an IComparer that orders ListView rows by the text of one subitem column, read as text,
' number or date in a chosen culture. The sign of every non-equal result comes from DirectionSign:
' -1 sorts ascending and 1 sorts descending. HandleColumnClick detects the column type and flips
' the direction on each header click through one shared sorter. SortByColumn keeps a per-instance
' sorter fixed to descending numeric order.
Option Strict On
Option Explicit On

Imports System.Collections
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Globalization

Public Class ListViewSorter
  Implements IComparer

  ' Kinds of column data.
  Public Enum ColumnDataType
    [Date] = 3
    Number = 2
    Text = 1
  End Enum

  ' Comparison result.
  Public Enum CompareResult
    Greater = 1
    Equal = 0
    Less = -1
  End Enum

  ''' <summary>
  ''' This does not set the direction. In Compare it only chooses how text is compared: character by
  ''' character through CompareStrings when True, or whole strings with String.Compare when False.
  ''' </summary>
  Protected AscendingEnabled As Boolean = True

  ' The column to use in comparisons.
  Protected ColumnIndex As Integer = -1

  ' The column data type.
  Protected DataType As ListViewSorter.ColumnDataType = ListViewSorter.ColumnDataType.Text

  ' The case sensitivity.
  Protected CompareKind As CompareMethod = CompareMethod.Text

  ' The sort direction.
  Protected DirectionSign As Integer = 1

  ' The culture.
  Protected Culture As CultureInfo = CultureInfo.CurrentCulture

  Public Overridable Property SortColumn() As Integer
    Get
      Return ColumnIndex
    End Get
    Set(ByVal value As Integer)
      ColumnIndex = value
    End Set
  End Property

  Public Overridable Property SortType() As ListViewSorter.ColumnDataType
    Get
      Return DataType
    End Get
    Set(ByVal value As ListViewSorter.ColumnDataType)
      DataType = value
    End Set
  End Property

  Public Overridable Property IsAscending() As Boolean
    Get
      Return AscendingEnabled
    End Get
    Set(ByVal value As Boolean)
      AscendingEnabled = value
    End Set
  End Property

  Public Overridable Property CompareMode() As CompareMethod
    Get
      Return CompareKind
    End Get
    Set(ByVal value As CompareMethod)
      CompareKind = value
    End Set
  End Property

  Public Overridable Property CultureName() As String
    Get
      Return Culture.Name
    End Get
    Set(ByVal value As String)
      ' LCase makes the match case-insensitive. An empty name selects the current culture, one
      ' specific name selects the invariant culture, and any other name goes to
      ' CreateSpecificCulture, which throws for names it does not recognize.
      Select Case LCase(value)
        Case ""
          Culture = CultureInfo.CurrentCulture
        Case DecryptString("", 13)
          Culture = CultureInfo.InvariantCulture
        Case Else
          Culture = CultureInfo.CreateSpecificCulture(value)
      End Select
    End Set
  End Property

  ' Compare the values.
  Protected Overridable Function CompareStrings(ByVal first As String, ByVal second As String, ByVal stringComparison As CompareMethod) As ListViewSorter.CompareResult
    ' This overload ignores the instance Culture and always uses the current culture.
    Return Me.CompareStrings(first, second, CultureInfo.CurrentCulture, stringComparison)
  End Function

  ' Compare the values.
  Protected Overridable Function CompareStrings(ByVal first As String, ByVal second As String, ByVal compareCulture As CultureInfo, ByVal method As CompareMethod) As ListViewSorter.CompareResult
    Dim ignoreCase As Boolean = (method = CompareMethod.Text)

    Dim length As Integer = Len(first)
    Dim index As Integer = 1

    ' Walks the length of first only; Mid$ past the end of second gives an empty string, which
    ' sorts before any character. For example, "abc" vs "ab" returns a positive result at index 3.
    ' "ab" vs "abc" ends the loop with "c" still left in second and returns Less.
    Do While index <= length
      Dim firstChar As String = Mid$(first, index, 1)
      Dim secondChar As String = Mid$(second, index, 1)

      Dim result As Integer = String.Compare(firstChar, secondChar, ignoreCase, compareCulture)
      If result <> 0 Then
        Return CType(result, ListViewSorter.CompareResult)
      End If

      index += 1
    Loop

    If Len(Mid$(second, index)) <= 0 Then
      Return ListViewSorter.CompareResult.Equal
    End If

    Return ListViewSorter.CompareResult.Less
  End Function

  ' If we compare Items we can force sorting for Subitems.
  Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
    Dim firstItem As ListViewItem = Nothing
    Dim secondItem As ListViewItem = Nothing

    Dim value As String = ""
    Dim value2 As String = ""
    Dim num As Double
    Dim num2 As Double
    Dim firstDate As Date
    Dim secondDate As Date

    ' Arguments that are not ListViewItem make the cast fail, and the pair counts as equal.
    Try
      firstItem = CType(x, ListViewItem)
      secondItem = CType(y, ListViewItem)
    Catch ex As Exception
      Return 0
    End Try

    If Me.ColumnIndex < 0 Then
      Return 0
    End If

    ' A row with fewer subitems than the column index is treated as having an empty cell.
    If Me.ColumnIndex < firstItem.SubItems.Count Then
      value = firstItem.SubItems(Me.ColumnIndex).Text
    End If

    If Me.ColumnIndex < secondItem.SubItems.Count Then
      value2 = secondItem.SubItems(Me.ColumnIndex).Text
    End If

    ' Two empty cells are equal. An empty cell against a filled one returns DirectionSign, so with
    ' -1 (ascending) it sorts first and with 1 (descending) it sorts last.
    If Len(value) = 0 Then
      If Len(value2) <> 0 Then
        Return Me.DirectionSign
      End If
      Return 0
    End If

    If Len(value2) = 0 Then
      Return -Me.DirectionSign
    End If

    Select Case Me.DataType
      Case ListViewSorter.ColumnDataType.Text
        If Me.AscendingEnabled Then
          ' Negating DirectionSign keeps the comparer's sign when ascending: -(-1) * Less gives
          ' -1.
          Return -Me.DirectionSign * Me.CompareStrings(value, value2, Me.Culture, Me.CompareKind)
        End If
        Return -Me.DirectionSign * String.Compare(value, value2, Me.CompareKind = CompareMethod.Text, Me.Culture)
      Case ListViewSorter.ColumnDataType.Number
        Try
          ' CDbl parses with the current culture and Double.Parse with the sorter's culture; a
          ' failure in either makes the pair equal.
          Dim check As Double = CDbl(value)
          num = Double.Parse(value, Me.Culture.NumberFormat)
        Catch ex As Exception
          Return 0
        End Try
        Try
          num2 = Double.Parse(value2, Me.Culture.NumberFormat)
        Catch ex As Exception
          Return 0
        End Try
        ' For example, with DirectionSign -1, 2 vs 10 returns -1, so 2 comes first.
        If num < num2 Then
          Return Me.DirectionSign
        End If
        If num > num2 Then
          Return -Me.DirectionSign
        End If

        Return 0
      Case ListViewSorter.ColumnDataType.[Date]
        Try
          firstDate = Date.Parse(value, Me.Culture.DateTimeFormat)
        Catch ex As Exception
          Return 0
        End Try
        Try
          secondDate = Date.Parse(value2, Me.Culture.DateTimeFormat)
        Catch ex As Exception
          Return 0
        End Try
        Return -Me.DirectionSign * Date.Compare(firstDate, secondDate)
    End Select

    Return 0
  End Function

  ' Determine the data type of the specified column
  Public Overridable Function DetectColumnType(ByRef view As ListView, ByVal column As Integer) As ListViewSorter.ColumnDataType
    If view Is Nothing Then Return ListViewSorter.ColumnDataType.Text

    If column < 0 Then Return ListViewSorter.ColumnDataType.Text

    Try
      Dim dateCount As Integer = 0
      Dim numberCount As Integer = 0
      ' The Finally block restores the default cursor, including on the early Return Text exits.
      view.Cursor = Cursors.WaitCursor

      For Each item As ListViewItem In view.Items
        If column < item.SubItems.Count Then
          Dim cellText As String = item.SubItems(column).Text

          If Len(cellText) > 0 Then
            ' The first non-empty cell fixes the kind, with number tried before date. Every later
            ' non-empty cell must parse as that kind, or the whole column is Text. For example,
            ' "3", "", "4" gives Number, while "3", "abc" gives Text.
            If numberCount > 0 Then
              Try
                Double.Parse(cellText, Culture.NumberFormat)
              Catch ex As Exception
                Return ListViewSorter.ColumnDataType.Text
              End Try
            ElseIf dateCount > 0 Then
              Try
                Date.Parse(cellText, Culture.DateTimeFormat)
              Catch ex As Exception
                Return ListViewSorter.ColumnDataType.Text
              End Try
            Else
              Try
                Double.Parse(cellText, Culture.NumberFormat)
                numberCount += 1
              Catch ex As Exception
                Try
                  Date.Parse(cellText, Culture.DateTimeFormat)
                  dateCount += 1
                Catch ex2 As Exception
                  Return ListViewSorter.ColumnDataType.Text
                End Try
              End Try
            End If
          End If
        End If
      Next

      ' Only one counter can be non-zero, because the kind is fixed at the first cell. A column
      ' with no non-empty cells returns Text.
      If dateCount > 0 Then
        Return ListViewSorter.ColumnDataType.[Date]
      End If

      If numberCount > 0 Then
        Return ListViewSorter.ColumnDataType.Number
      End If

      Return ListViewSorter.ColumnDataType.Text
    Finally
      view.Cursor = Cursors.[Default]
    End Try
  End Function

  ' The main sort procedure toggles the current sort order on SINGLE click.
  Public Shared Sub HandleColumnClick(ByVal view As ListView, ByVal e As ColumnClickEventArgs)
    ' One shared sorter serves every ListView handled here, so the direction it flips carries over
    ' between columns and views.
    If _columnClickSorter Is Nothing Then
      _columnClickSorter = New ListViewSorter()
      ' Sometimes required the first time (I did it here so the check in the next line is only done one time.
      view.ListViewItemSorter = Nothing
    End If

    _columnClickSorter.SortColumn = e.Column
    _columnClickSorter.SortType = _columnClickSorter.DetectColumnType(view, e.Column)
    _columnClickSorter.CompareMode = CompareMethod.Binary
    _columnClickSorter.IsAscending = False
    ' On the first click this turns the initial 1 into -1 (ascending), and the next click turns it
    ' back to 1 (descending).
    _columnClickSorter.ToggleSortOrder()

    ' Assigning ListViewItemSorter makes the ListView sort itself, so Sort is called only when a
    ' sorter is already set, and the view re-sorts with whichever sorter it holds.
    If view.ListViewItemSorter Is Nothing Then
      view.ListViewItemSorter = _columnClickSorter
      Return
    End If

    view.Sort()
  End Sub

  Private Shared _columnClickSorter As ListViewSorter

  ' Toggle the direction and return the new sort order.
  Public Overridable Function ToggleSortOrder() As System.Windows.Forms.SortOrder
    ' Returns the new order: -1 becomes 1 (Descending), and 0 or 1 becomes -1 (Ascending). Any
    ' other value stays unchanged and Ascending is returned.
    Dim result As System.Windows.Forms.SortOrder = SortOrder.Ascending
    Select Case DirectionSign
      Case -1
        DirectionSign = 1
        Return SortOrder.Descending
      Case 0
        DirectionSign = -1
        Return SortOrder.Ascending
      Case 1
        DirectionSign = -1
        Return SortOrder.Ascending
    End Select
    Return result
  End Function

  Public Overridable Property SortDirection() As System.Windows.Forms.SortOrder
    Get
      If Me.DirectionSign = -1 Then
        Return SortOrder.Ascending
      End If
      If Me.DirectionSign = 1 Then
        Return SortOrder.Descending
      End If

      Return SortOrder.None
    End Get

    Set(ByVal value As System.Windows.Forms.SortOrder)
      ' SortOrder.None matches no case and leaves DirectionSign unchanged.
      Select Case value
        Case SortOrder.Ascending
          Me.DirectionSign = -1
          Exit Select
        Case SortOrder.Descending
          Me.DirectionSign = 1
          Exit Select
      End Select
    End Set
  End Property

  ' Sort a ListView by the specified column as numbers in descending order.
  Public Sub SortByColumn(ByVal view As ListView, ByVal column As Integer)
    If Me._sorter Is Nothing Then
      Me._sorter = New ListViewSorter()
      ' Sometimes required the first time (I did it here so the check in the next line is only done one time.
      view.ListViewItemSorter = Nothing
    End If

    Me._sorter.CultureName = DecryptString("", 4)
    Me._sorter.SortColumn = column
    Me._sorter.SortType = ListViewSorter.ColumnDataType.Number
    Me._sorter.CompareMode = CompareMethod.Binary
    Me._sorter.IsAscending = False
    ' Descending sets DirectionSign to 1, so larger numbers come first and empty cells come last.
    Me._sorter.SortDirection = SortOrder.Descending

    If view.ListViewItemSorter Is Nothing Then
      view.ListViewItemSorter = Me._sorter
      Return
    End If

    view.Sort()
  End Sub
  Private _sorter As ListViewSorter
End Class
