' Stand-in for the DevExpress WinForms tree list (DevExpress.XtraTreeList and its Columns and Nodes namespaces),
' built on plain Windows Forms: a details ListView whose header shows the visible columns and whose rows show
' the nodes, children indented under their parents (always expanded).
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace DevExpress.XtraTreeList.Columns

    Public Class TreeListColumn
        Friend ReadOnly Header As New ColumnHeader
        Public Property FieldName As String = ""
        Public Property Name As String
        Public Property MinWidth As Integer
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1

        Public Property Caption() As String
            Get
                Return Header.Text
            End Get
            Set(ByVal value As String)
                Header.Text = value
            End Set
        End Property

        Public Property Width() As Integer
            Get
                Return Header.Width
            End Get
            Set(ByVal value As Integer)
                Header.Width = value
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Nodes

    Public Class TreeListNode
        Friend Values() As Object
        Friend ImageIndex As Integer
        Friend Owner As TreeListNodes
        Public ReadOnly Property Id As Integer
        Public ReadOnly Property TreeList As TreeList
        Public ReadOnly Property Nodes As TreeListNodes

        Friend Sub New(ByVal tree As TreeList, ByVal id As Integer, ByVal values() As Object, ByVal imageIndex As Integer)
            TreeList = tree
            Me.Id = id
            Me.Values = values
            Me.ImageIndex = imageIndex
            Nodes = New TreeListNodes(tree)
        End Sub

        ' The value of the column with this index, or of the column with this field name.
        Public Function GetValue(ByVal column As Object) As Object
            Dim index As Integer
            If TypeOf column Is TreeListColumn Then
                index = TreeList.Columns.IndexOf(DirectCast(column, TreeListColumn))
            ElseIf TypeOf column Is String Then
                index = TreeList.Columns.FindIndex(Function(c As TreeListColumn) c.FieldName = CStr(column))
            Else
                index = CInt(column)
            End If
            If index < 0 OrElse index >= Values.Length Then Return Nothing
            Return Values(index)
        End Function
    End Class

    Public Class TreeListNodes
        Inherits Collection(Of TreeListNode)
        Private ReadOnly _tree As TreeList

        Friend Sub New(ByVal tree As TreeList)
            _tree = tree
        End Sub

        ' Removes a node from the collection that holds it, this one or a child collection.
        Public Shadows Sub Remove(ByVal node As TreeListNode)
            If node IsNot Nothing AndAlso node.Owner IsNot Nothing Then node.Owner.RemoveAt(node.Owner.IndexOf(node))
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As TreeListNode)
            MyBase.InsertItem(index, item)
            item.Owner = Me
            _tree.ShowNodes()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _tree.ShowNodes()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _tree.ShowNodes()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraTreeList

    Public Class FocusedNodeChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Node As TreeListNode

        Public Sub New(ByVal node As TreeListNode)
            Me.Node = node
        End Sub
    End Class

    Public Class TreeList
        Inherits ListView
        Implements ISupportInitialize
        Private _updating As Integer
        Private _nextId As Integer
        Private _focused As TreeListNode
        Public ReadOnly Property Appearance As New ViewAppearances
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property OptionsBehavior As New ViewOptions
        Public ReadOnly Property OptionsSelection As New ViewOptions
        Public ReadOnly Property OptionsView As New ViewOptions
        Public Shadows ReadOnly Property Columns As New List(Of TreeListColumn)
        Public ReadOnly Property Nodes As TreeListNodes
        Public Event FocusedNodeChanged(ByVal sender As Object, ByVal e As FocusedNodeChangedEventArgs)

        Public Sub New()
            Nodes = New TreeListNodes(Me)
            View = Windows.Forms.View.Details
            FullRowSelect = True
            MultiSelect = False
            HideSelection = False
        End Sub

        Public Property SelectImageList() As ImageList
            Get
                Return SmallImageList
            End Get
            Set(ByVal value As ImageList)
                SmallImageList = value
            End Set
        End Property

        Public ReadOnly Property FocusedNode() As TreeListNode
            Get
                Return _focused
            End Get
        End Property

        ' Adds a node under the parent (a node, its Id, or -1 for the top level) with its column values.
        Public Function AppendNode(ByVal nodeData As Object, ByVal parentNode As Object, Optional ByVal imageIndex As Integer = -1, Optional ByVal selectImageIndex As Integer = -1, Optional ByVal stateImageIndex As Integer = -1) As TreeListNode
            Dim values() As Object = If(TypeOf nodeData Is Object(), DirectCast(nodeData, Object()), New Object() {nodeData})
            Dim parent As TreeListNode = If(TypeOf parentNode Is TreeListNode, DirectCast(parentNode, TreeListNode), FindNode(Nodes, CInt(parentNode)))
            Dim node As New TreeListNode(Me, _nextId, values, imageIndex)
            _nextId += 1
            If parent Is Nothing Then Nodes.Add(node) Else parent.Nodes.Add(node)
            Return node
        End Function

        Private Function FindNode(ByVal nodes As TreeListNodes, ByVal id As Integer) As TreeListNode
            For Each node As TreeListNode In nodes
                If node.Id = id Then Return node
                Dim found As TreeListNode = FindNode(node.Nodes, id)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Public Sub ExpandAll()
            ShowNodes()
        End Sub

        Public Shadows Sub BeginUpdate()
            _updating += 1
        End Sub

        Public Shadows Sub EndUpdate()
            _updating = Math.Max(0, _updating - 1)
            ShowNodes()
        End Sub

        ' Shows the visible columns in the header and every node as a row, in tree order.
        Friend Sub ShowNodes()
            If _updating > 0 Then Return
            MyBase.BeginUpdate()
            Items.Clear()
            MyBase.Columns.Clear()
            Dim shown As List(Of TreeListColumn) = Columns.Where(Function(c As TreeListColumn) c.Visible AndAlso c.VisibleIndex >= 0).OrderBy(Function(c As TreeListColumn) c.VisibleIndex).ToList()
            For Each column As TreeListColumn In shown
                MyBase.Columns.Add(column.Header)
            Next
            AddRows(Nodes, 0, shown)
            MyBase.EndUpdate()
            If _focused IsNot Nothing AndAlso _focused.Owner Is Nothing Then SetFocused(Nothing)
        End Sub

        Private Sub AddRows(ByVal nodes As TreeListNodes, ByVal level As Integer, ByVal shown As List(Of TreeListColumn))
            For Each node As TreeListNode In nodes
                Dim row As New ListViewItem With {.Tag = node, .ImageIndex = node.ImageIndex}
                For i As Integer = 0 To shown.Count - 1
                    Dim text As String = Convert.ToString(node.GetValue(shown(i)))
                    If i = 0 Then row.Text = New String(" "c, level * 4) & text Else row.SubItems.Add(text)
                Next
                Items.Add(row)
                If node Is _focused Then row.Selected = True
                AddRows(node.Nodes, level + 1, shown)
            Next
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If SelectedItems.Count > 0 Then SetFocused(DirectCast(SelectedItems(0).Tag, TreeListNode))
        End Sub

        Private Sub SetFocused(ByVal node As TreeListNode)
            If node Is _focused Then Return
            _focused = node
            RaiseEvent FocusedNodeChanged(Me, New FocusedNodeChangedEventArgs(node))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub
    End Class

End Namespace
