Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

Public Class DesktopItemsTests
    Implements IDisposable

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private Const ItemsKey As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\"
    Private Const ShellIconsKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Icons"
    Private Shared ReadOnly IconFile As String = Path.Combine(Path.GetTempPath(), "DesktopItemsTests.ico")

    Private Shared Function Field(Of T)(ByVal page As ItemListPanel, ByVal name As String) As T
        Return DirectCast(GetType(ItemListPanel).GetField(name, Flags).GetValue(page), T)
    End Function

    ' Adds a row through the page's own AddListViewItem: the item's default icon is the test's icon file, index 0
    Private Shared Function AddItem(ByVal page As ItemListPanel, ByVal name As String, ByVal itemPath As String, Optional ByVal desc As String = "", Optional ByVal id As String = "") As ListViewItem
        Dim list As ListView = Field(Of ListView)(page, "ListView1")
        GetType(ItemListPanel).GetMethod("AddListViewItem", Flags).Invoke(Nothing, {list, Field(Of ImageList)(page, "ImageList1"), name, itemPath, desc, IconFile, "0", id, ""})
        Return list.Items(list.Items.Count - 1)
    End Function

    ' Clicks a toolbar button of the page
    Private Shared Sub Press(ByVal page As ItemListPanel, ByVal button As String)
        Dim strip As List(Of ToolStripItem) = DirectCast(GetType(DevExpress.XtraBars.BarItem).GetField("StripItems", Flags).GetValue(Field(Of Object)(page, button)), List(Of ToolStripItem))
        strip(0).PerformClick()
    End Sub

    ' Renames the selected row: the rename dialog gets the new name and the answer
    Private Shared Sub Rename(ByVal page As ItemListPanel, ByVal newName As String, ByVal answer As DialogResult)
        Using typer As New Timer With {.Interval = 20}
            AddHandler typer.Tick, Sub()
                                       For Each dialog As ItemEditForm In Application.OpenForms.OfType(Of ItemEditForm)().ToList()
                                           dialog.NameEdit.Text = newName
                                           dialog.DialogResult = answer
                                       Next
                                   End Sub
            typer.Start()
            Press(page, "RenameButton")
        End Using
    End Sub

    ' Marks a row changed as Apply reads it (a hidden string: Rename, Change Icon and Restore set other hidden marks)
    Private Shared Sub MarkChanged(ByVal row As ListViewItem)
        row.SubItems(8).Text = Module1.DecryptString("PR", 16)
    End Sub

    Private Shared Function StoredValue(ByVal root As RegistryKey, ByVal keyPath As String, ByVal name As String) As Object
        Using key As RegistryKey = root.OpenSubKey(keyPath)
            Return key?.GetValue(name)
        End Using
    End Function

    Public Sub New()
        Using stream As New FileStream(IconFile, FileMode.Create)
            SystemIcons.Application.Save(stream)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(IconFile)
        For Each item As String In {"A", "B", "1", "3", "4"}
            Registry.CurrentUser.DeleteSubKeyTree(ItemsKey & "{DesktopItemsTests-" & item & "}", False)
        Next
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(ShellIconsKey, True)
            key?.DeleteValue("DesktopItemsTests", False)
        End Using
        RemoveIfEmpty(Registry.CurrentUser, ItemsKey.TrimEnd("\"c))
        RemoveIfEmpty(Registry.LocalMachine, ShellIconsKey)
    End Sub

    Private Shared Sub RemoveIfEmpty(ByVal root As RegistryKey, ByVal keyPath As String)
        Using key As RegistryKey = root.OpenSubKey(keyPath)
            If key Is Nothing OrElse key.SubKeyCount > 0 OrElse key.ValueCount > 0 Then Return
        End Using
        root.DeleteSubKey(keyPath)
    End Sub

    Private Shared Function OpenPage(ByVal form As Form) As ItemListPanel
        Dim page As New ItemListPanel()
        form.Controls.Add(page)
        form.Show()
        Return page
    End Function

    <Fact>
    Public Sub StartShowsTheDesktopItemsPageWhichLoadsThroughTheBusyDialog()
        Dim window As MainWindow = Nothing
        ModalDialogs.CloseAll(Sub() window = New MainWindow())
        Using window
            window.Show()
            Dim logged As Integer = If(File.Exists(ErrorLogger.LogFile), File.ReadAllText(ErrorLogger.LogFile).Length, 0)
            Dim report As String = ""
            Dim messages As List(Of String) = ModalDialogs.CloseAll(
                Sub()
                    window.ShowPage(GetType(ItemListPanel))
                    Dim waited As Stopwatch = Stopwatch.StartNew()
                    While Not report.Contains("ItemListPanel.AddListViewItem") AndAlso waited.ElapsedMilliseconds < 10000
                        Application.DoEvents()
                        If File.Exists(ErrorLogger.LogFile) Then report = File.ReadAllText(ErrorLogger.LogFile).Substring(logged)
                    End While
                End Sub)
            ' The first row's default icon index is a hidden string, so the load stops there and reports it
            Assert.Equal(1, messages.Count)
            Assert.Contains("FormatException", report)
            Dim section As ListPanel = DirectCast(window.Sections.SelectedItem, ListPanel)
            Dim page As ItemListPanel = section.GetItems().OfType(Of ItemListPanel)().Single()
            Assert.True(page.IsLoaded())
            Assert.Empty(Field(Of ListView)(page, "ListView1").Items)
        End Using
    End Sub

    <Fact>
    Public Sub RenameRenamesTheItemAndItsPartnerAndCancelKeepsTheName()
        Using form As New Form()
            Dim page As ItemListPanel = OpenPage(form)
            For i As Integer = 0 To 6
                ' Rows 5 and 6 are the pair; this is the id that Rename computes for the first of them
                AddItem(page, "Item " & i, "", id:=If(i = 5, "\z{THF[ofefcm", ""))
            Next
            Dim list As ListView = Field(Of ListView)(page, "ListView1")
            list.Items(5).Selected = True
            Rename(page, "Bin", DialogResult.Cancel)
            Assert.Equal("Item 5", list.Items(5).Text)
            Rename(page, "Bin", DialogResult.Yes)
            Assert.Equal({"Item 0", "Item 1", "Item 2", "Item 3", "Item 4", "Bin", "Bin"}, list.Items.Cast(Of ListViewItem)().Select(Function(r) r.Text))
        End Using
    End Sub

    <Fact>
    Public Sub ChangeIconAsksTheShellPickerAndKeepsTheIconWhenItFails()
        Using form As New Form()
            Dim page As ItemListPanel = OpenPage(form)
            Dim row As ListViewItem = AddItem(page, "Computer", "")
            row.Selected = True
            ' Mono has no shell32: the picker reports that and the item keeps its icon
            Assert.Equal(1, ModalDialogs.CloseAll(Sub() Press(page, "ChangeIconButton")).Count)
            Assert.Equal({IconFile, "0", ""}, {row.SubItems(5).Text, row.SubItems(6).Text, row.SubItems(3).Text})
            Assert.Equal(0, row.ImageIndex)
        End Using
    End Sub

    <Fact>
    Public Sub RestoreAndRestoreAllBringBackTheDefaultNameAndIconInTheList()
        Registry.SetValue("HKEY_CURRENT_USER\" & ItemsKey & "{DesktopItemsTests-A}", "", "Custom A")
        Registry.SetValue("HKEY_CURRENT_USER\" & ItemsKey & "{DesktopItemsTests-A}\DefaultIcon", "", IconFile & ",5")
        Registry.SetValue("HKEY_CURRENT_USER\" & ItemsKey & "{DesktopItemsTests-B}\DefaultIcon", "", IconFile & ",2")
        Using form As New Form()
            Dim page As ItemListPanel = OpenPage(form)
            Dim first As ListViewItem = AddItem(page, "A", "{DesktopItemsTests-A}")
            Dim second As ListViewItem = AddItem(page, "B", "{DesktopItemsTests-B}")
            Assert.Equal({"Custom A", IconFile, "5"}, {first.Text, first.SubItems(3).Text, first.SubItems(4).Text})
            first.Selected = True
            Press(page, "RestoreButton")
            Assert.Equal({"A", "", ""}, {first.Text, first.SubItems(3).Text, first.SubItems(4).Text})
            Assert.Equal({IconFile, "2"}, {second.SubItems(3).Text, second.SubItems(4).Text})
            Assert.Equal(Field(Of ImageList)(page, "ImageList1").Images.Count - 1, first.ImageIndex)
            Press(page, "RestoreAllButton")
            Assert.Equal({"B", "", ""}, {second.Text, second.SubItems(3).Text, second.SubItems(4).Text})
        End Using
        ' Nothing is stored before Apply
        Assert.Equal("Custom A", StoredValue(Registry.CurrentUser, ItemsKey & "{DesktopItemsTests-A}", ""))
    End Sub

    <Fact>
    Public Sub ApplyStoresChangedItemsResetsRestoredOnesAndAsksToLogOff()
        Registry.SetValue("HKEY_CURRENT_USER\" & ItemsKey & "{DesktopItemsTests-3}", "", "Old")
        Registry.SetValue("HKEY_CURRENT_USER\" & ItemsKey & "{DesktopItemsTests-3}\DefaultIcon", "", IconFile & ",1")
        Using form As New Form()
            Dim page As ItemListPanel = OpenPage(form)
            Dim renamed As ListViewItem = AddItem(page, "Recycle", "{DesktopItemsTests-1}")
            Dim shellIcon As ListViewItem = AddItem(page, "Drive", "", desc:="DesktopItemsTests")
            Dim restored As ListViewItem = AddItem(page, "Network", "{DesktopItemsTests-3}")
            Dim unmarked As ListViewItem = AddItem(page, "Printers", "{DesktopItemsTests-4}")
            renamed.Text = "Bin"
            renamed.SubItems(3).Text = IconFile
            renamed.SubItems(4).Text = "3"
            shellIcon.SubItems(3).Text = IconFile
            shellIcon.SubItems(4).Text = "7"
            restored.Selected = True
            Press(page, "RestoreButton")
            unmarked.Text = "Faxes"
            For Each row As ListViewItem In {renamed, shellIcon, restored}
                MarkChanged(row)
            Next
            Assert.Equal(1, ModalDialogs.CloseAll(Sub() Press(page, "ApplyButton"), DialogResult.No).Count)
            Assert.Equal("", renamed.SubItems(8).Text)
            ' A new load shows what Apply stored
            Dim reloaded As ListViewItem = AddItem(page, "Recycle", "{DesktopItemsTests-1}")
            Assert.Equal({"Bin", IconFile, "3"}, {reloaded.Text, reloaded.SubItems(3).Text, reloaded.SubItems(4).Text})
        End Using
        Assert.Equal(IconFile & ",3", StoredValue(Registry.CurrentUser, ItemsKey & "{DesktopItemsTests-1}\DefaultIcon", ""))
        Assert.Equal(IconFile & ",7", StoredValue(Registry.LocalMachine, ShellIconsKey, "DesktopItemsTests"))
        Assert.Null(StoredValue(Registry.CurrentUser, ItemsKey & "{DesktopItemsTests-3}", ""))
        Assert.Null(StoredValue(Registry.CurrentUser, ItemsKey & "{DesktopItemsTests-3}\DefaultIcon", ""))
        Assert.Null(Registry.CurrentUser.OpenSubKey(ItemsKey & "{DesktopItemsTests-4}"))
    End Sub

End Class
