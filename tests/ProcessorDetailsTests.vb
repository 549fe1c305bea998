Imports System.Reflection
Imports HardwareInfo

''' <summary>
''' System information, the processor page with its chart, and the data sheets over the hardware library
''' </summary>
Public Class ProcessorDetailsTests

    ' A control or field that a page keeps to itself (a WithEvents one keeps it under "_name")
    Private Shared Function Member(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim field As FieldInfo = If(owner.GetType().GetField(name, flags), owner.GetType().GetField("_" & name, flags))
        Return DirectCast(field.GetValue(owner), T)
    End Function

    <Fact>
    Public Sub StartShowsNoMessageAndOffersTheProcessorPageAndTheDataSheets()
        Dim window As MainWindow = Nothing
        Dim messages As List(Of String) = ModalDialogs.CloseAll(Sub() window = New MainWindow())
        Using window
            Assert.Empty(messages)
            Dim sections As List(Of ListPanel) = window.Sections.Items.Cast(Of ListPanel)().ToList()
            Assert.Contains(sections, Function(s) s.GetItems().Any(Function(p) TypeOf p Is RecordDetailView))
            Assert.Contains(sections, Function(s) s.GetItems().Any(Function(p) TypeOf p Is DetailForm))
            Assert.Single(sections.OfType(Of DataPanel)())
            Assert.IsType(Of LinksPanel)(sections.Last().GetItems().Single())
        End Using
    End Sub

    <Fact>
    Public Sub SystemInfoFillRunsThroughEveryQueryWithoutAMessage()
        Dim page As SystemInfoForm = Nothing
        Dim messages As List(Of String) = ModalDialogs.CloseAll(Sub() page = New SystemInfoForm())
        Using page
            Assert.Empty(messages)
            Dim cores As String = Member(Of Control)(page, "PrefixSuffixEdit").Text
            Assert.Contains("cpu cores" & vbTab & ": " & cores & vbLf, IO.File.ReadAllText("/proc/cpuinfo"))
            ' The physical memory, the query after the processor and the display adapter
            Dim totalKb As String = IO.File.ReadAllLines("/proc/meminfo").First(Function(l) l.StartsWith("MemTotal:")).Split(" "c).Reverse().Skip(1).First()
            Assert.Equal(CStr(CLng(totalKb) \ 1024) & "MB", Member(Of Control)(page, "TypeEdit").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ProcessorPageShowsTheFiguresOfTheFirstProcessor()
        Using source As New DataSource(), page As New RecordDetailView(source, 0)
            Dim cpu As ProcessorRecord = source.Processor(0)
            Assert.Equal(cpu.GetName(), Member(Of Control)(page, "tbModel").Text)
            Assert.Equal(cpu.GetSignature(), Member(Of Control)(page, "tbCpuID").Text)
            Assert.Equal(CStr(cpu.GetCores().Length), Member(Of Control)(page, "tbBrand").Text)
            Assert.Equal(CStr(cpu.GetThreadCount()), Member(Of Control)(page, "tbProcessors").Text)
            Assert.Equal(CStr(cpu.GetCaches()(0).GetSizeKb()), Member(Of Control)(page, "tbLevel1Col1").Text)
            Assert.Same(cpu, Member(Of ChartSource)(Member(Of ChartControl)(page, "gcInfo"), "m_dataSource"))
        End Using
    End Sub

    <Fact>
    Public Sub ChartDrawsAColumnForEachCoreAndNoMore()
        Using source As New DataSource(), chart As New ChartControl() With {.Size = New Size(430, 120)}
            chart.SetData(source.Processor(0))
            Using picture As New Bitmap(chart.Width, chart.Height)
                chart.DrawToBitmap(picture, New Rectangle(Point.Empty, chart.Size))
                For n As Integer = 0 To 3
                    Dim drawn As Boolean = False
                    For x As Integer = 30 + 100 * n To 30 + 100 * n + 59
                        For y As Integer = 0 To 79
                            Dim pixel As Color = picture.GetPixel(x, y)
                            drawn = drawn OrElse CInt(pixel.R) + pixel.G + pixel.B < 200
                        Next
                    Next
                    Assert.Equal(n < source.Processor(0).GetCores().Length, drawn)
                Next
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClickOnTheChartOpensTheAboutDialog()
        Using chart As New ChartControl()
            Assert.Single(ModalDialogs.CloseAll(Sub() Mouse.Click(chart)))
        End Using
    End Sub

    <Fact>
    Public Sub InfoSheetShowsTheBoardAndMemoryOfItsSource()
        Using source As New DataSource(), sheet As New DetailsPanel(source)
            Assert.Equal(source.Memory.GetSizeMb().ToString(), Member(Of Control)(sheet, "TopRightEdit2").Text)
            Assert.Equal(source.Board.GetChipsetRevision(), Member(Of Control)(sheet, "TopLeftEdit5").Text)
            Assert.Equal(source.Board.GetBiosBrand(), Member(Of Control)(sheet, "MiddleLeftEdit1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub InfoSheetRefillsOnAnUpdateRaisedOnItsOwnThread()
        Using source As New DataSource(), host As New Form(), sheet As New DetailsPanel(source)
            Dim group As New Panel()
            group.Controls.Add(sheet)
            host.Controls.Add(group)
            host.Show()
            Dim size As Control = Member(Of Control)(sheet, "TopRightEdit2")
            size.Text = ""
            GetType(DetailsPanel).GetMethod("OnDataSourceUpdated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sheet, {source, EventArgs.Empty})
            Assert.Equal(source.Memory.GetSizeMb().ToString(), size.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DataPanelHoldsTheInfoSheetOfItsSourceOnceLoaded()
        Using source As New DataSource(), host As New Form(), panel As New DataPanel(source, True) With {.Dock = DockStyle.Fill}
            Assert.Empty(panel.GetItems())
            host.Controls.Add(panel)
            host.Show()
            Application.DoEvents()
            Dim sheet As DetailsPanel = Assert.IsType(Of DetailsPanel)(panel.GetItems().Single())
            Assert.Equal(source.Memory.GetSizeMb().ToString(), Member(Of Control)(sheet, "TopRightEdit2").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ProductSheetShowsThePartRecordWithEachLabelBesideItsValue()
        Using source As New DataSource(), sheet As New DetailForm(source, 0)
            Dim record As ItemRecord = source.Child(0)
            Assert.Equal(record.SelNumber, Member(Of Control)(sheet, "tx_selection_number").Text)
            Assert.StartsWith(record.ProductName, Member(Of Control)(sheet, "tx_product_name").Text)
            Assert.Equal(record.ProductCode, Member(Of Control)(sheet, "tx_product_code").Text)
            Assert.Equal(CStr(record.Materials(0).SizeKb), Member(Of Control)(sheet, "tx_material1_mark").Text)
            Dim table As TableLayoutPanel = Member(Of TableLayoutPanel)(sheet, "tbl_main")
            ' Each label, then its value
            Dim pairs() As String = {"lb_design_selection_number", "tx_selection_number", "lb_design_product_name", "tx_product_name",
                "lb_design_product_nomination_code", "tx_product_nomination_code", "lb_design_product_modification_code_x", "tx_product_modification_name",
                "lb_design_product_full_name", "tx_product_full_name", "lb_design_product_code", "tx_product_code"}
            For i As Integer = 0 To pairs.Length - 1 Step 2
                Assert.Equal(table.GetRow(Member(Of Control)(sheet, pairs(i + 1))), table.GetRow(Member(Of Control)(sheet, pairs(i))))
            Next
        End Using
    End Sub

End Class
