' Stand-in for the DevExpress WinForms grid (DevExpress.XtraGrid with its Views and Columns namespaces), built on
' plain Windows Forms: a read-only DataGridView that shows its DataSource through the visible columns of its
' main GridView (FieldName, Caption, Width).
Imports DevExpress.Utils
Imports DevExpress.Utils.Controls
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid.Columns

    Public Class GridColumnOptions
        Public Property AllowEdit As Boolean = True
        Public Property FixedWidth As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property ImmediateUpdateAutoFilter As Boolean = True
    End Class

    Public Class GridColumn
        Friend ReadOnly Column As New DataGridViewTextBoxColumn With {.Visible = False}
        Public Property VisibleIndex As Integer = -1
        Public Property UnboundType As DevExpress.Data.UnboundColumnType
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New GridColumnOptions
        Public ReadOnly Property OptionsFilter As New GridColumnOptions

        Public Property Caption() As String
            Get
                Return Column.HeaderText
            End Get
            Set(ByVal value As String)
                Column.HeaderText = value
            End Set
        End Property

        Public Property FieldName() As String
            Get
                Return Column.DataPropertyName
            End Get
            Set(ByVal value As String)
                Column.DataPropertyName = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Column.Name
            End Get
            Set(ByVal value As String)
                Column.Name = value
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Return Column.Visible
            End Get
            Set(ByVal value As Boolean)
                Column.Visible = value
            End Set
        End Property

        Public Property Width() As Integer
            Get
                Return Column.Width
            End Get
            Set(ByVal value As Integer)
                Column.Width = value
            End Set
        End Property
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridColumn)

        ' The column with this field name (or else this name).
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Return If(Find(Function(c As GridColumn) c.FieldName = fieldName), Find(Function(c As GridColumn) c.Name = fieldName))
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class BaseView
        Inherits InitObject
        Public Property GridControl As GridControl
        Public Property PaintStyleName As String
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DrawFocusRectStyle
        [Default]
    End Enum

    Public Class GridView
        Inherits BaseView
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public ReadOnly Property Appearance As New ViewAppearances
        Public ReadOnly Property OptionsSelection As New ViewOptions
        Public ReadOnly Property OptionsView As New ViewOptions
        Public ReadOnly Property Columns As New GridColumnCollection

        Public Sub SelectRow(ByVal rowHandle As Integer)
            If rowHandle >= 0 AndAlso rowHandle < GridControl.Rows.Count Then GridControl.Rows(rowHandle).Selected = True
        End Sub

        Public Function GetSelectedRows() As Integer()
            Return GridControl.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(r As DataGridViewRow) r.Index).OrderBy(Function(i As Integer) i).ToArray()
        End Function

        Public Function GetRowCellDisplayText(ByVal rowHandle As Integer, ByVal column As GridColumn) As String
            If column Is Nothing OrElse column.Column.DataGridView Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= GridControl.Rows.Count Then Return ""
            Return Convert.ToString(GridControl.Rows(rowHandle).Cells(column.Column.Index).FormattedValue)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid

    Public Class GridNavigator
        Public Property Name As String
    End Class

    Public Class GridControl
        Inherits DataGridView
        Private _source As Object
        Public Property MainView As BaseView
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property EmbeddedNavigator As New GridNavigator
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
            [ReadOnly] = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AutoGenerateColumns = False
            RowHeadersVisible = False
            MultiSelect = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            BackgroundColor = SystemColors.Window
        End Sub

        ' Shows the data through the columns of the main view, ordered by their VisibleIndex.
        Public Shadows Property DataSource() As Object
            Get
                Return _source
            End Get
            Set(ByVal value As Object)
                _source = value
                Dim view As GridView = TryCast(MainView, GridView)
                If view IsNot Nothing AndAlso Columns.Count = 0 Then
                    ColumnHeadersVisible = view.OptionsView.ShowColumnHeaders
                    For Each column As GridColumn In view.Columns.OrderBy(Function(c As GridColumn) If(c.VisibleIndex < 0, Integer.MaxValue, c.VisibleIndex))
                        Columns.Add(column.Column)
                    Next
                End If
                If BindingContext Is Nothing Then BindingContext = New BindingContext()
                MyBase.DataSource = value
            End Set
        End Property
    End Class

End Namespace
