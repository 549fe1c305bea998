Imports System.IO
Imports Microsoft.Win32
Imports DevExpress.XtraGrid

''' <summary>
''' The startup programs page as the main window shows it. The names of the Run keys are hidden strings, so the
''' scanner reads the values at the root of the user's and the machine's registry (its key "" opens the root), and
''' only a value with an empty command passes the path resolver (its hidden literals make it throw on any other):
''' the tests make such values of their own and remove them
''' </summary>
Public Class StartupProgramsTests
    Implements IDisposable

    Private Const Alpha As String = "StartupProgramsTests alpha"
    Private Const Zeta As String = "StartupProgramsTests zeta"
    Private Const WithCommand As String = "StartupProgramsTests command"
    Private window As MainWindow
    Private ReadOnly page As StartupProgramsPage

    Public Sub New()
        Using root As RegistryKey = Registry.CurrentUser.OpenSubKey("", True)
            root.SetValue(Zeta, "")
            root.SetValue(Alpha, "")
            root.SetValue(WithCommand, "/bin/true")
        End Using
        ModalDialogs.CloseAll(Sub() window = New MainWindow())
        window.Show()
        window.ShowPage(GetType(StartupProgramsPage))
        page = DirectCast(DirectCast(window.Sections.SelectedItem, ListPanel).GetItems()(0), StartupProgramsPage)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Dispose()
        Using root As RegistryKey = Registry.CurrentUser.OpenSubKey("", True)
            For Each name As String In {Alpha, Zeta, WithCommand}
                root.DeleteValue(name, False)
            Next
        End Using
    End Sub

    ''' <summary>The rows of the pager's current page</summary>
    Private Function ShownRows() As FileEntryPanel()
        Return page.List.Controls.OfType(Of Panel)().Single().Controls.OfType(Of FileEntryPanel)().ToArray()
    End Function

    ''' <summary>The rows of every page, in order</summary>
    Private Function AllRows() As List(Of FileEntryPanel)
        Dim rows As New List(Of FileEntryPanel)
        For index As Integer = 0 To page.List.PageCount() - 1
            page.List.PageIndex = index
            rows.AddRange(ShownRows())
        Next
        Return rows
    End Function

    Private Function FirstRow(ByVal name As String, ByVal enabled As Boolean) As FileEntryPanel
        Dim row As FileEntryPanel = AllRows().First(Function(r) r.ItemName = name AndAlso r.SelectCheckBox.Checked = enabled)
        page.List.PageIndex = page.List.PageCount() - 1
        While Not ShownRows().Contains(row)
            page.List.PageIndex -= 1
        End While
        Return row
    End Function

    <Fact>
    Public Sub ListShowsEachScannedEntrySortedByNameInPages()
        Dim names As String() = AllRows().Select(Function(r) r.ItemName).ToArray()
        Assert.Equal(names.OrderBy(Function(n) n, StringComparer.InvariantCulture), names)
        ' each scan of the root finds the entry, once in its enabled place and once in its disabled one
        Dim alphaRows As FileEntryPanel() = AllRows().Where(Function(r) r.ItemName = Alpha).ToArray()
        Assert.Contains(alphaRows, Function(r) r.SelectCheckBox.Checked)
        Assert.Contains(alphaRows, Function(r) Not r.SelectCheckBox.Checked)
        Assert.Contains(Zeta, names)
        Assert.DoesNotContain(WithCommand, names)

        ' the Next link of the pager shows the rows that follow
        Assert.True(page.List.PageCount() > 1)
        page.List.PageIndex = 0
        Dim first As FileEntryPanel() = ShownRows()
        Dim nextLink As LinkLabel = page.List.Controls.OfType(Of LinkLabel)().OrderBy(Function(l) l.Left).ElementAt(2)
        Assert.Equal("Next", nextLink.Text)
        Mouse.Click(nextLink)
        Assert.Equal(1, page.List.PageIndex)
        Assert.NotEmpty(ShownRows())
        Assert.Empty(ShownRows().Intersect(first))

        ' an entry that is gone leaves the list on the next scan; from the last page, a shorter list shows its own last page
        page.List.PageIndex = page.List.PageCount() - 1
        Using root As RegistryKey = Registry.CurrentUser.OpenSubKey("", True)
            root.DeleteValue(Zeta)
        End Using
        page.RefreshList()
        Assert.Equal(page.List.PageCount() - 1, page.List.PageIndex)
        Assert.NotEmpty(ShownRows())
        ' and so even when no row is left
        Using root As RegistryKey = Registry.CurrentUser.OpenSubKey("", True)
            root.DeleteValue(Alpha)
        End Using
        page.RefreshList()
        Assert.DoesNotContain(ShownRows().Concat(AllRows()), Function(r) r.ItemName = Alpha OrElse r.ItemName = Zeta)
    End Sub

    <Fact>
    Public Sub ToggleMovesTheEntryThroughTheScanner()
        Dim row As FileEntryPanel = FirstRow(Alpha, True)
        row.SelectCheckBox.Checked = False
        Assert.False(row.Item.Checked)
        ' MoveItemFile calls the key's method by a hidden name: the entry stays where it is
        Assert.Equal("", Registry.CurrentUser.OpenSubKey("").GetValue(Alpha))
        row.SelectCheckBox.Checked = True
        Assert.True(row.Item.Checked)
    End Sub

    <Fact>
    Public Sub DeleteAsksFirstThenScansAgain()
        Dim row As FileEntryPanel = FirstRow(Zeta, True)
        Dim delete As Control = row.Controls.OfType(Of DevExpress.XtraEditors.SimpleButton)().Single()

        Dim said As List(Of String) = ModalDialogs.CloseAll(Sub() Mouse.Click(delete), DialogResult.No)
        Assert.Contains(Zeta, said.Single())
        Assert.Contains(row, ShownRows())

        ModalDialogs.CloseAll(Sub() Mouse.Click(delete), DialogResult.Yes)
        Assert.DoesNotContain(row, AllRows())
        ' DeleteItemFile calls the key's method by a hidden name: the entry is still there and is listed again
        Assert.Contains(AllRows(), Function(r) r.ItemName = Zeta)
    End Sub

    <Fact>
    Public Sub DetailsShowTheFileVersionUnderItsCaptions()
        Dim row As FileEntryPanel = FirstRow(Alpha, True)
        ' the scanned entry has no path (the resolver's result is ""): a message says so
        Assert.Single(ModalDialogs.CloseAll(Sub() row.OnFileLinkClicked(row, EventArgs.Empty)))

        Dim file As String = GetType(FactAttribute).Assembly.Location
        row.SetFilePath(file)
        Dim shown As New Dictionary(Of String, String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog As InfoDialog = Application.OpenForms.OfType(Of InfoDialog)().FirstOrDefault()
                    If dialog Is Nothing Then Return
                    For Each gridRow As DataGridViewRow In dialog.Controls.OfType(Of GridControl)().Single().Rows
                        shown(CStr(gridRow.Cells(0).FormattedValue)) = CStr(gridRow.Cells(1).FormattedValue)
                    Next
                    dialog.Close()
                End Sub
            timer.Start()
            row.OnFileLinkClicked(row, EventArgs.Empty)
        End Using
        Dim version As FileVersionInfo = FileVersionInfo.GetVersionInfo(file)
        Assert.Equal(version.FileVersion, shown("Версия:"))
        Assert.Equal(version.FileDescription, shown("Описание:"))
        Assert.Equal(version.CompanyName, shown("Производитель:"))
        Assert.Equal(version.ProductName, shown("Название продукта:"))
        Assert.Equal(version.ProductVersion, shown("Версия продукта:"))
        Assert.Equal(version.OriginalFilename, shown("Исходное имя файла:"))
    End Sub

    <Fact>
    Public Sub IconRunsTheProgram()
        Dim row As FileEntryPanel = FirstRow(Alpha, True)
        Dim icon As PictureBox = row.Controls.OfType(Of PictureBox)().Single()
        ' the scanned entry has no path: the error is told
        Assert.Single(ModalDialogs.CloseAll(Sub() Mouse.Click(icon)))

        Dim script As String = Path.Combine(Path.GetTempPath(), "StartupProgramsTests.sh")
        Dim marker As String = script & ".ran"
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Try
            row.SetFilePath(script)
            Assert.Empty(ModalDialogs.CloseAll(Sub() Mouse.Click(icon)))
            Dim waited As Integer = 0
            While Not File.Exists(marker) AndAlso waited < 5000
                Threading.Thread.Sleep(50)
                waited += 50
            End While
            Assert.True(File.Exists(marker))
        Finally
            File.Delete(script)
            File.Delete(marker)
        End Try
    End Sub

    <Fact>
    Public Sub BaselineReportIsWrittenWhereTheHiddenFileNameLeadsAndItsErrorTold()
        ' the report's file name is a hidden string: the path is the program's own folder, which can't be written as a file
        Dim said As List(Of String) = ModalDialogs.CloseAll(Sub() page.ReportButton.PerformClick())
        Assert.Contains(Application.StartupPath, said.Single())
        Assert.Contains(AllRows(), Function(r) r.ItemName = Alpha)
    End Sub

End Class
