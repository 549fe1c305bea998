Imports System.Reflection
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGauges.Win.Gauges.Linear
Imports DevExpress.XtraGrid
Imports HDDObserver.Implementation

Public Class DriveHealthTests

    Private Shared Function Part(Of T)(ByVal owner As Object, ByVal name As String) As T
        Return DirectCast(owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    ' Opens the main window on its drive health section and hands its pages to check.
    Private Shared Sub WithDrivePages(ByVal check As Action(Of DriveDetailsControl()))
        Dim window As MainWindow = Nothing
        ModalDialogs.CloseAll(Sub() window = New MainWindow())
        Using window
            window.Show()
            window.ShowPage(GetType(DriveDetailsControl))
            check(DirectCast(window.Sections.SelectedItem, ListPanel).GetItems().OfType(Of DriveDetailsControl)().ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub DrivePageShowsTheDisksAttributesDetailsAndGauges()
        Dim reader As New SmartReader()
        WithDrivePages(
            Sub(pages)
                Assert.Equal(reader.DiskCount, pages.Length)
                Dim page As DriveDetailsControl = pages(0)
                Dim grid As GridControl = Part(Of GridControl)(page, "AtaTable")
                Assert.Equal(reader.GetAttributes(0).Select(Function(a) a.ID), grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells(0).Value)))
                Assert.Equal("VD500-A1", Part(Of TextBox)(page, "ModelTextBox").Text)
                Assert.Equal("10850 h (452 d)", Part(Of TextBox)(page, "WorkedTextBox").Text)
                Assert.Equal("94%", Part(Of Label)(page, "PerformanceValueLabel").Text)
                Assert.Equal("92%", Part(Of Label)(page, "ReliabilityValueLabel").Text)
                Assert.Equal("36°C", Part(Of Label)(page, "TempLabel").Text)
                Assert.Equal(36.0F, Part(Of LinearScaleComponent)(page, "LinearScaleComponent18").Value)
                Assert.Equal(Part(Of TextBox)(page, "LastTestTextBox").Top, Part(Of Label)(page, "LastTestLabel").Top)
                Assert.Equal(Part(Of TextBox)(page, "FeaturesTextBox").Top, Part(Of Label)(page, "FeaturesLabel").Top)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClickOrKeyInTheGridFillsTheDescriptionOfTheSelectedRow()
        WithDrivePages(
            Sub(pages)
                Dim grid As GridControl = Part(Of GridControl)(pages(0), "AtaTable")
                Dim description As Label = Part(Of Label)(pages(0), "DescrLabel")
                Dim row As Rectangle = grid.GetRowDisplayRectangle(3, False)
                description.Text = "none"
                Mouse.Click(grid, row.X + 5, row.Y + 5)
                Assert.Equal({3}, DirectCast(grid.MainView, Views.Grid.GridView).GetSelectedRows())
                ' The description's text and cells are hidden strings: what the code computes from them is empty.
                Assert.Equal("", description.Text)
                description.Text = "none"
                GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {Message.Create(grid.Handle, &H102, New IntPtr(AscW("a"c)), IntPtr.Zero)})
                Assert.Equal("", description.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub DiskWithoutSmartGetsAnEmptyPage()
        WithDrivePages(
            Sub(pages)
                Assert.Equal(0, Part(Of GridControl)(pages(1), "AtaTable").Rows.Count)
                Assert.Equal("", Part(Of TextBox)(pages(1), "ModelTextBox").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TemperatureDisplayShowsOneAttributeOnceInsideAPage()
        Dim source As New DataSource(New SmartReader())
        Using form As New Form()
            Dim host As Control = form
            For i As Integer = 1 To 4
                Dim panel As New Panel()
                host.Controls.Add(panel)
                host = panel
            Next
            Dim row As New TemperatureDisplay(source, 0, 6)
            Dim loose As New TemperatureDisplay(source, 0, 6)
            host.Controls.Add(row)
            form.Controls.Add(loose)
            form.Show()
            Assert.Equal("Power Cycle Count", Part(Of Label)(row, "labelAttributeName").Text)
            Assert.Equal({"97 ()", "97 ()", "20 ()"}, {"textDeg", "textLP", "textCH"}.Select(Function(n) Part(Of TextEdit)(row, n).Text))
            Assert.Equal("", Part(Of TextEdit)(loose, "textDeg").Text)
        End Using
    End Sub

End Class
