Imports Localizator

Partial Class ItemListPanel
    Inherits SlidingLabelPanel

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim key As Integer = 1
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemListPanel))
        Me.Manager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.ToolsBar = New DevExpress.XtraBars.Bar()
        Me.ChangeIconButton = New DevExpress.XtraBars.BarButtonItem()
        Me.RenameButton = New DevExpress.XtraBars.BarButtonItem()
        Me.RestoreButton = New DevExpress.XtraBars.BarButtonItem()
        Me.RestoreAllButton = New DevExpress.XtraBars.BarButtonItem()
        Me.ApplyButton = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.Bar8 = New DevExpress.XtraBars.BarDockControl()
        Me.Bar4 = New DevExpress.XtraBars.BarDockControl()
        Me.Bar5 = New DevExpress.XtraBars.BarDockControl()
        Me.Bar6 = New DevExpress.XtraBars.BarDockControl()
        Me.RefreshButton = New DevExpress.XtraBars.BarButtonItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.LoadingTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Manager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(818, 18)
        '
        'Manager1
        '
        Me.Manager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.ToolsBar, Me.Bar2})
        Me.Manager1.Controller = Me.BarAndDockingController1
        Me.Manager1.DockControls.Add(Me.Bar8)
        Me.Manager1.DockControls.Add(Me.Bar4)
        Me.Manager1.DockControls.Add(Me.Bar5)
        Me.Manager1.DockControls.Add(Me.Bar6)
        Me.Manager1.Form = Me
        Me.Manager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RefreshButton, Me.ChangeIconButton, Me.RenameButton, Me.RestoreButton, Me.RestoreAllButton, Me.ApplyButton})
        Me.Manager1.MainMenu = Me.Bar2
        Me.Manager1.MaxItemId = 8
        '
        'ToolsBar
        '
        Me.ToolsBar.BarName = [Shared].Translate(Module1.DecryptString("TTU][R\d", key), 1081)
        Me.ToolsBar.DockCol = 0
        Me.ToolsBar.DockRow = 1
        Me.ToolsBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.ToolsBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ChangeIconButton, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.RenameButton, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.RestoreButton, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.RestoreAllButton, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ApplyButton, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.ToolsBar.Text = [Shared].Translate(Module1.DecryptString("TTU][R\d", key), 1081)
        '
        'ChangeIconButton
        '
        Me.ChangeIconButton.Caption = [Shared].Translate(Module1.DecryptString("F|f{zp\}", key), 1565)
        Me.ChangeIconButton.Glyph = CType(resources.GetObject(Module1.DecryptString("F|f{zp\}", key)), System.Drawing.Image)
        Me.ChangeIconButton.Id = 1
        Me.ChangeIconButton.Name = Module1.DecryptString("F|f{zp\}", key)
        AddHandler Me.ChangeIconButton.ItemClick, AddressOf Me.ChangeIconButton_ItemClick
        '
        'RenameButton
        '
        Me.RenameButton.Caption = [Shared].Translate(Module1.DecryptString("F|f{zpGg{a", key), 1563)
        Me.RenameButton.Glyph = CType(resources.GetObject(Module1.DecryptString("F|f{zpGg{a", key)), System.Drawing.Image)
        Me.RenameButton.Id = 2
        Me.RenameButton.Name = Module1.DecryptString("F|f{zpGg{a", key)
        AddHandler Me.RenameButton.ItemClick, AddressOf Me.RenameButton_ItemClick
        '
        'RestoreButton
        '
        Me.RestoreButton.Caption = [Shared].Translate(Module1.DecryptString("F|f{zp\}~xgAp\x{", key), 1566)
        Me.RestoreButton.Glyph = CType(resources.GetObject(Module1.DecryptString("F|f{zp\}~xgAp\x{", key)), System.Drawing.Image)
        Me.RestoreButton.Id = 3
        Me.RestoreButton.Name = Module1.DecryptString("F|f{zp\}~xgAp\x{", key)
        AddHandler Me.RestoreButton.ItemClick, AddressOf Me.RestoreButton_ItemClick
        '
        'RestoreAllButton
        '
        Me.RestoreAllButton.Caption = [Shared].Translate(Module1.DecryptString("I`|aZlf", key), 1567)
        Me.RestoreAllButton.Glyph = CType(resources.GetObject(Module1.DecryptString("I`|aZlf", key)), System.Drawing.Image)
        Me.RestoreAllButton.Id = 4
        Me.RestoreAllButton.Name = Module1.DecryptString("I`|aZlf", key)
        AddHandler Me.RestoreAllButton.ItemClick, AddressOf Me.RestoreAllButton_ItemClick
        '
        'ApplyButton
        '
        Me.ApplyButton.Caption = [Shared].Translate(Module1.DecryptString("Igp\Ctm{f", key), 1568)
        Me.ApplyButton.Glyph = CType(resources.GetObject(Module1.DecryptString("Igp\Ctm{f", key)), System.Drawing.Image)
        Me.ApplyButton.Id = 5
        Me.ApplyButton.Name = Module1.DecryptString("Igp\Ctm{f", key)
        AddHandler Me.ApplyButton.ItemClick, AddressOf Me.ApplyButton_ItemClick
        '
        'Bar2
        '
        Me.Bar2.BarName = [Shared].Translate(Module1.DecryptString("_x[vGmqw^_Kj_g_Td", key), 1252)
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = [Shared].Translate(Module1.DecryptString("_x[vGmqw^_Kj_g_Td", key), 1252)
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.LookAndFeel.SkinName = Module1.DecryptString("kgx[fp", key)
        Me.BarAndDockingController1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Caption = [Shared].Translate(Module1.DecryptString("POEq{}DMA[{PWgAx]t_P", key), 1607)
        Me.RefreshButton.Id = 0
        Me.RefreshButton.Name = Module1.DecryptString("POEq{}DMA[{PWgAx]t_P", key)
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.HideSelection = False
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(0, 67)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = Module1.DecryptString("_xkv_fpCqezrk", key)
        Me.ListView1.Size = New System.Drawing.Size(818, 393)
        Me.ListView1.TabIndex = 14
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'LoadingTimer
        '
        AddHandler Me.LoadingTimer.Tick, AddressOf Me.LoadingTimer_Tick
        '
        'ItemListPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Bar5)
        Me.Controls.Add(Me.Bar6)
        Me.Controls.Add(Me.Bar4)
        Me.Controls.Add(Me.Bar8)
        Me.Name = Module1.DecryptString("Y|qRfdwK", key)
        Me.Size = New System.Drawing.Size(818, 460)
        Me.Controls.SetChildIndex(Me.Bar8, 0)
        Me.Controls.SetChildIndex(Me.Bar4, 0)
        Me.Controls.SetChildIndex(Me.Bar6, 0)
        Me.Controls.SetChildIndex(Me.Bar5, 0)
        Me.Controls.SetChildIndex(Me.ListView1, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        CType(Me.Manager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Private Manager1 As DevExpress.XtraBars.BarManager
    Private ToolsBar As DevExpress.XtraBars.Bar
    Private ChangeIconButton As DevExpress.XtraBars.BarButtonItem
    Private Bar2 As DevExpress.XtraBars.Bar
    Private RefreshButton As DevExpress.XtraBars.BarButtonItem
    Private BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Private Bar8 As DevExpress.XtraBars.BarDockControl
    Private Bar4 As DevExpress.XtraBars.BarDockControl
    Private Bar5 As DevExpress.XtraBars.BarDockControl
    Private Bar6 As DevExpress.XtraBars.BarDockControl
    Private ListView1 As System.Windows.Forms.ListView
    Private ImageList1 As System.Windows.Forms.ImageList
    Private RenameButton As DevExpress.XtraBars.BarButtonItem
    Private RestoreButton As DevExpress.XtraBars.BarButtonItem
    Private RestoreAllButton As DevExpress.XtraBars.BarButtonItem
    Private ApplyButton As DevExpress.XtraBars.BarButtonItem
    Private LoadingTimer As System.Windows.Forms.Timer
End Class
