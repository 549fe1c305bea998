' A form that shows entries in _fileList, which a RegistryEditorForm fills when the form is
' constructed. The user can open the selected entry's second column with Process.Start or open a
' RegistryEditorForm dialog. Toolbar items and a context menu both lead to these two actions, and
' both do nothing when no row is selected. RegistryEditorForm.ListOwner is set to this form before
' each RegistryEditorForm is created, and exceptions are passed to ErrorLogger instead of being
' thrown.
Imports Microsoft.Win32
Imports Localizator

Public Class FolderListForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        LoadEntries()
        cmsMultiConvert = New ContextMenuStrip
        cmsMultiConvert.ImageScalingSize = New Size(24, 24)
        ' Menu items raise plain EventArgs, so the TryCast in each handler passes Nothing as e;
        ' the handlers ignore e.
        cmsMultiConvert.Items.Add([Shared].Translate("", &H674), ImageLoader.GetImage(""), New EventHandler(AddressOf OpenMenuItem_Click))
        cmsMultiConvert.Items.Add([Shared].Translate("", &H675), ImageLoader.GetImage(""), New EventHandler(AddressOf EditMenuItem_Click))
        _fileList.ContextMenuStrip = cmsMultiConvert
        BarManager1.AllowQuickCustomization = False
        BarManager1.AllowCustomization = False
        BarManager1.ShowFullMenus = False
        ApplyLocalization()
    End Sub
    'Язик інтерфейсу
    Public Sub ApplyLocalization()
        ' The key column uses the same text id as nameColumn.
        nameColumn.Text = [Shared].Translate("", &H676)
        command.Text = [Shared].Translate("", &H677)
        key.Text = [Shared].Translate("", &H676)
        UserId.Text = [Shared].Translate("", &H678)
        tbEdit.BarName = [Shared].Translate("", &H439)
        tbEdit.Text = [Shared].Translate("", &H439)
        tbAdd.Caption = [Shared].Translate("", &H674)
        tbBrowse.Caption = [Shared].Translate("", &H675)
        mmMainMenu.BarName = [Shared].Translate("", &H4E4)
        mmMainMenu.Text = [Shared].Translate("", &H4E4)
        tbDelete.Caption = [Shared].Translate("", &H679)
    End Sub
    Private Sub EditMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditSelectedLocation(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub
    Private Sub OpenMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenSelectedFolder(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub
    Private Sub NavRoute(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _fileList.Click
    End Sub
    Private Sub ListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileList.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        ' SubItems(1) is the second column; with no selection, SelectedItems(0) throws and the
        ' exception is only logged.
        Try : Process.Start(_fileList.SelectedItems(0).SubItems(1).Text) : Catch ex As Exception : ErrorLogger.ReportException(ex) : End Try
        ' Placed after the Try block so the cursor is restored even when the launch fails.
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub OpenSelectedFolder(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbAdd.ItemClick
        Try
            If _fileList.SelectedItems.Count = 0 Then Exit Sub
            ' Reuses the double-click logic, which ignores both arguments.
            ListView_DoubleClick(Nothing, Nothing)
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub
    Private Sub EditSelectedLocation(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbBrowse.ItemClick
        Try
            If _fileList.SelectedItems.Count = 0 Then Exit Sub
            ' Set before each construction.
            RegistryEditorForm.ListOwner = Me
            ' Using disposes the dialog once ShowDialog returns.
            Using osFolderForm As New RegistryEditorForm
                osFolderForm.ShowDialog()
            End Using
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub
    Private Sub LoadEntries()
        Try
            RegistryEditorForm.ListOwner = Me
            Dim osManager As New RegistryEditorForm
            osManager.LoadRegistryEntries(_fileList)
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub
End Class
