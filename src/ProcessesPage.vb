Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns

''' <summary>
''' The processes page: the tree of the entries that GetProcessList reports, the priority of the chosen one, and the
''' file scope (ItemListForm) that the chosen entries are added to
''' </summary>
Public Class ProcessesPage
    Inherits SlidingLabelPanel
    Implements IToggleable

    ' One column for each field of a row of GetProcessList; the file scope reads the path and the type by field name
    Private Shared ReadOnly Captions As String() = {"Name", "Id", "Owner", "Type", "Size (KB)", "Path", "Command line", "Started", "Company", "", "Parent"}

    Private ReadOnly tree As New TreeList With {.Name = "ProcessTree", .Dock = DockStyle.Fill}
    Private ReadOnly images As New ImageList
    Private ReadOnly priorities As New ComboBox With {.Name = "Priorities", .DropDownStyle = ComboBoxStyle.DropDownList}
    Private activated As Boolean

    Public Sub New()
        Title = "Processes"
        For i As Integer = 0 To Captions.Length - 1
            tree.Columns.Add(New TreeListColumn With {.Caption = Captions(i), .Width = 110, .Visible = i <> 9, .VisibleIndex = i,
                .FieldName = If(i = 5, "ENTRY_PATH", If(i = 3, "ENTRY_TYPE", ""))})
        Next
        tree.SelectImageList = images
        ' The priority names that SetProcessPriority knows, from Idle to RealTime
        priorities.Items.AddRange(Enumerable.Range(1715, 6).Select(Function(id) CObj([Shared].Translate("", id))).ToArray())
        priorities.SelectedIndex = 0

        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 32}
        buttons.Controls.Add(NewButton("Refresh", AddressOf OnRefresh))
        buttons.Controls.Add(priorities)
        buttons.Controls.Add(NewButton("Set priority", AddressOf OnSetPriority))
        buttons.Controls.Add(NewButton("Add to file scope", AddressOf OnAddToScope))
        Dim content As New Panel With {.Location = New Point(0, HeaderHeight), .Size = New Size(Width, Height - HeaderHeight),
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
        content.Controls.Add(tree)
        content.Controls.Add(buttons)
        Controls.Add(content)
    End Sub

    Private Shared Function NewButton(ByVal text As String, ByVal click As EventHandler) As Button
        Dim button As New Button With {.Text = text, .Name = text, .AutoSize = True}
        AddHandler button.Click, click
        Return button
    End Function

    ' Fills the tree anew: image 0 stands for a system entry, 1 for an entry whose file gives no icon
    Private Sub LoadTree()
        tree.BeginUpdate()
        tree.Nodes.Clear()
        images.Images.Clear()
        images.Images.Add(SystemIcons.WinLogo)
        images.Images.Add(SystemIcons.Application)
        ProcessUtilities.FillProcessTree(tree, images, ProcessUtilities.GetProcessList())
        tree.EndUpdate()
    End Sub

    Private Sub OnRefresh(ByVal sender As Object, ByVal e As EventArgs)
        LoadTree()
    End Sub

    Private Sub OnSetPriority(ByVal sender As Object, ByVal e As EventArgs)
        If tree.FocusedNode IsNot Nothing Then ProcessUtilities.SetProcessPriority(CInt(tree.FocusedNode.GetValue(1)), priorities.Text)
    End Sub

    Private Sub OnAddToScope(ByVal sender As Object, ByVal e As EventArgs)
        If tree.FocusedNode IsNot Nothing AndAlso Not ProcessUtilities.ProcessEntries.Contains(tree.FocusedNode) Then ProcessUtilities.ProcessEntries.Add(tree.FocusedNode)
    End Sub

    Private Function IToggleable_IsActive() As Boolean Implements IToggleable.IsActive
        Return activated
    End Function

    Private Sub IToggleable_SetActive(ByVal value As Boolean) Implements IToggleable.SetActive
        activated = value
    End Sub

    Private Sub IToggleable_Apply() Implements IToggleable.Apply
        LoadTree()
    End Sub

End Class
