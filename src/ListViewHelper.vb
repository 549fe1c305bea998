Friend Module ListViewHelper

    ' Takes the selected row out of the list.
    Public Sub RemoveSelectedItem(ByVal list As ListView)
        If list.SelectedItems.Count > 0 Then
            list.Items.Remove(list.SelectedItems(0))
        End If
    End Sub

End Module
