Imports System.ServiceProcess
Imports Microsoft.Win32
Imports Localizator

Public Class ServiceListTests

    Private Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services\"

    ' Writes a service of its own under the services key, opens the services page as the main window does, hands
    ' over the service's name, the page's list and the messages that opening it showed, then removes the service
    Private Shared Sub WithServicesPage(ByVal startType As Integer, ByVal action As Action(Of String, ListView, List(Of String)))
        Dim name As String = "AppTest" & Guid.NewGuid().ToString("N")
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(ServicesKey & name)
            key.SetValue("DisplayName", name & " display")
            key.SetValue("Start", startType, RegistryValueKind.DWord)
            key.SetValue("ImagePath", "/bin/true")
            key.SetValue("Description", "A service of the tests")
        End Using
        Try
            Using form As New Form With {.Size = New Size(900, 600)}
                Dim page As New ServiceListForm()
                Dim section As New ListPanel("Services", "services", page) With {.Dock = DockStyle.Fill}
                form.Controls.Add(section)
                form.Show()
                Dim seen As List(Of String) = ModalDialogs.CloseAll(Sub() section.ActivateItems())
                action(name, DirectCast(page.Controls.Find("lvList", True)(0), ListView), seen)
            End Using
        Finally
            Registry.LocalMachine.DeleteSubKeyTree(ServicesKey & name, False)
        End Try
    End Sub

    ' Right-click menu of the list: 0 refresh, 3 start, 4 stop, 5 automatic, 6 manual, 7 disabled, 8 delete
    Private Shared Function ClickMenu(ByVal list As ListView, ByVal index As Integer, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Return ModalDialogs.CloseAll(Sub() list.ContextMenuStrip.Items(index).PerformClick(), answer)
    End Function

    Private Shared Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    Private Shared Function StartValue(ByVal name As String) As Object
        Return Registry.GetValue("HKEY_LOCAL_MACHINE\" & ServicesKey & name, "Start", Nothing)
    End Function

    <Fact>
    Public Sub RefreshListsTheServiceWrittenUnderTheServicesKey()
        WithServicesPage(3, Sub(name, list, seen)
                                Assert.Equal(name & " display", list.Items(0).Text)
                                ' the start type is read from a key whose path is a hidden string: the list stops there
                                Assert.Contains([Shared].Translate("Defragmentor", 1791), seen)
                                Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey & name, True)
                                    key.SetValue("DisplayName", "Renamed")
                                End Using
                                ClickMenu(list, 0)
                                Assert.Equal("Renamed", list.Items(0).Text)
                            End Sub)
    End Sub

    <Fact>
    Public Sub StartRunsTheSelectedService()
        WithServicesPage(3, Sub(name, list, seen)
                                Assert.Equal(ServiceControllerStatus.Stopped, New ServiceController(name).Status)
                                Assert.Empty(ClickMenu(list, 3))
                                Assert.Equal(ServiceControllerStatus.Running, New ServiceController(name).Status)
                            End Sub)
    End Sub

    <Fact>
    Public Sub StopStopsTheSelectedService()
        WithServicesPage(2, Sub(name, list, seen)
                                Assert.Equal(ServiceControllerStatus.Running, New ServiceController(name).Status)
                                Assert.Empty(ClickMenu(list, 4))
                                Assert.Equal(ServiceControllerStatus.Stopped, New ServiceController(name).Status)
                            End Sub)
    End Sub

    <Fact>
    Public Sub StartingADisabledServiceShowsWhyAndLeavesItStopped()
        WithServicesPage(4, Sub(name, list, seen)
                                Dim shown As List(Of String) = ClickMenu(list, 3)
                                Assert.Contains(shown, Function(m) m.IndexOf(name, StringComparison.OrdinalIgnoreCase) >= 0)
                                Assert.Equal(ServiceControllerStatus.Stopped, New ServiceController(name).Status)
                            End Sub)
    End Sub

    <Fact>
    Public Sub StartTypeAutomaticManualAndDisabledAreWrittenToTheServiceKey()
        WithServicesPage(3, Sub(name, list, seen)
                                ClickMenu(list, 5)
                                Assert.Equal(2, StartValue(name))
                                ClickMenu(list, 7)
                                Assert.Equal(4, StartValue(name))
                                ClickMenu(list, 6)
                                Assert.Equal(3, StartValue(name))
                            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAsksFirstAndRemovesTheServiceOnlyOnYes()
        WithServicesPage(3, Sub(name, list, seen)
                                ' the row ends where the hidden key path stops the list: give it the columns that the prompt reads
                                While list.Items(0).SubItems.Count < list.Columns.Count
                                    list.Items(0).SubItems.Add("")
                                End While
                                Assert.Single(ClickMenu(list, 8, DialogResult.No))
                                Assert.NotNull(StartValue(name))
                                Assert.Equal(1, list.Items.Count)
                                ClickMenu(list, 8, DialogResult.Yes)
                                Assert.Null(Registry.LocalMachine.OpenSubKey(ServicesKey & name))
                                Assert.Equal(0, list.Items.Count)
                            End Sub)
    End Sub

    <Fact>
    Public Sub ARowMenuItemChosenWithNoRowSelectedDoesNothing()
        WithServicesPage(3, Sub(name, list, seen)
                                list.SelectedItems.Clear()
                                ' 1 details of the row, 2 its file, 8 delete
                                For Each index As Integer In {1, 2, 8}
                                    Assert.Empty(ClickMenu(list, index))
                                Next
                                Assert.NotNull(StartValue(name))
                                Assert.Equal(1, list.Items.Count)
                            End Sub)
    End Sub

    <Fact>
    Public Sub TheDetailsOfAllRowsDisableTheListUntilTheyAreDone()
        WithServicesPage(3, Sub(name, list, seen)
                                Dim toolbar As ToolStrip = Descendants(list.FindForm()).OfType(Of ToolStrip)().First(Function(s) s.Visible)
                                Dim details As ToolStripDropDownItem = toolbar.Items.OfType(Of ToolStripDropDownItem)().Last()
                                details.DropDownItems(0).PerformClick()
                                Assert.False(list.Enabled)
                                Dim until As Date = Date.Now.AddSeconds(10)
                                While Not list.Enabled AndAlso Date.Now < until
                                    Application.DoEvents()
                                End While
                                Assert.True(list.Enabled)
                            End Sub)
    End Sub

    <Fact>
    Public Sub ASorterLeftAtItsDefaultsSortsATextColumn()
        Using list As New ListView()
            list.Items.AddRange({New ListViewItem("b"), New ListViewItem("c"), New ListViewItem("a")})
            list.ListViewItemSorter = New ListViewSorter() With {.SortColumn = 0}
            Assert.NotEqual(IntPtr.Zero, list.Handle)
            list.Sort()
            Assert.Equal("cba", String.Concat(list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text)))
        End Using
    End Sub

    <Fact>
    Public Sub AColumnClickSortsTheListOneWayThenTheOther()
        WithServicesPage(3, Sub(name, list, seen)
                                list.Items.Clear()
                                For Each text As String In {"b", "c", "a"}
                                    list.Items.Add(text)
                                Next
                                Dim columnClick As Reflection.MethodInfo = GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                columnClick.Invoke(list, {New ColumnClickEventArgs(0)})
                                Dim first As String = String.Concat(list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                                Assert.Contains(first, {"abc", "cba"})
                                columnClick.Invoke(list, {New ColumnClickEventArgs(0)})
                                Assert.Equal(StrReverse(first), String.Concat(list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text)))
                            End Sub)
    End Sub

End Class
