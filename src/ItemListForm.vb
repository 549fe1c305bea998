' Lists the entries of the shared ProcessUtilities.ProcessEntries collection in the list view as
' path and type columns, and lets the user delete the selected entry from both the view and the
' collection.
Imports DevExpress.XtraTreeList.Nodes

Public Class ItemListForm
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' The row's index equals its collection index only because Load adds rows in
            ' collection order; with nothing selected this line throws, and the empty Catch
            ' ignores it.
            Dim index As Int16 = lv.SelectedItems(0).Index
            lv.SelectedItems(0).Remove()
            ProcessUtilities.ProcessEntries.RemoveAt(index)
        Catch : End Try
    End Sub


    Private Sub ItemListForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lvi(1) As String
        Try
            ' Any failure while reading a node ends loading silently, leaving the rows added so
            ' far.
            For Each itm As TreeListNode In ProcessUtilities.ProcessEntries

                lvi(0) = CStr(itm.GetValue("ENTRY_PATH"))
                lvi(1) = CStr(itm.GetValue("ENTRY_TYPE"))

                Dim nlvi As New ListViewItem(lvi)
                lv.Items.Add(nlvi)
            Next
        Catch
        End Try


    End Sub
End Class
