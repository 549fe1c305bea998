Partial Class ProgramsForm2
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

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProgramsForm2))
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.ButtonChange = New DevExpress.XtraBars.BarButtonItem
        Me.ButtonRestore = New DevExpress.XtraBars.BarButtonItem
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.BarDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(650, 18)
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.LookAndFeel.SkinName = "Black"
        Me.BarAndDockingController1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3, Me.Bar1})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.BarDockControlTop)
        Me.BarManager1.DockControls.Add(Me.BarDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.BarDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.BarDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ButtonChange, Me.ButtonRestore})
        Me.BarManager1.MainMenu = Me.Bar1
        Me.BarManager1.MaxItemId = 2
        '
        'Bar3
        '
        Me.Bar3.BarName = Localizator.[Shared].Translate(Module1.DecryptString("", 10), 1081)
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 1
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ButtonChange, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ButtonRestore, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar3.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 10), 1081)
        '
        'ButtonChange
        '
        Me.ButtonChange.Caption = Localizator.[Shared].Translate(Module1.DecryptString("", 10), 1565)
        Me.ButtonChange.Glyph = CType(resources.GetObject(Module1.DecryptString("", 10)), System.Drawing.Image)
        Me.ButtonChange.Id = 0
        Me.ButtonChange.Name = Module1.DecryptString("", 10)
        AddHandler Me.ButtonChange.ItemClick, AddressOf Me.ChangeFileType
        '
        'ButtonRestore
        '
        Me.ButtonRestore.Caption = Localizator.[Shared].Translate(Module1.DecryptString("", 10), 1608)
        Me.ButtonRestore.Glyph = CType(resources.GetObject(Module1.DecryptString("", 10)), System.Drawing.Image)
        Me.ButtonRestore.Id = 1
        Me.ButtonRestore.Name = Module1.DecryptString("", 10)
        AddHandler Me.ButtonRestore.ItemClick, AddressOf Me.RestoreFileType
        '
        'Bar1
        '
        Me.Bar1.BarName = Localizator.[Shared].Translate(Module1.DecryptString("", 10), 1252)
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.OptionsBar.MultiLine = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 10), 1252)
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font(Module1.DecryptString("", 10), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 67)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = Module1.DecryptString("", 10)
        Me.ListView1.Size = New System.Drawing.Size(650, 407)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        AddHandler Me.ListView1.SelectedIndexChanged, AddressOf Me.RefreshContextMenuSettings
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 10), 1610)
        Me.ColumnHeader1.Width = 140
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 10), 1611)
        Me.ColumnHeader4.Width = 171
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 10), 1612)
        Me.ColumnHeader5.Width = 350
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 10), 1613)
        Me.ColumnHeader2.Width = 140
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 10), 1614)
        Me.ColumnHeader3.Width = 0
        '
        'ProgramsForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.BarDockControlLeft)
        Me.Controls.Add(Me.BarDockControlRight)
        Me.Controls.Add(Me.BarDockControlBottom)
        Me.Controls.Add(Me.BarDockControlTop)
        Me.Name = Module1.DecryptString("", 10)
        Me.Size = New System.Drawing.Size(650, 474)
        Me.Controls.SetChildIndex(Me.BarDockControlTop, 0)
        Me.Controls.SetChildIndex(Me.BarDockControlBottom, 0)
        Me.Controls.SetChildIndex(Me.BarDockControlRight, 0)
        Me.Controls.SetChildIndex(Me.BarDockControlLeft, 0)
        Me.Controls.SetChildIndex(Me.ListView1, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Private ImageList1 As System.Windows.Forms.ImageList
    Private RefreshTimer As System.Windows.Forms.Timer
    Private BarManager1 As DevExpress.XtraBars.BarManager
    Private Bar3 As DevExpress.XtraBars.Bar
    Private Bar1 As DevExpress.XtraBars.Bar
    Private BarDockControlTop As DevExpress.XtraBars.BarDockControl
    Private BarDockControlBottom As DevExpress.XtraBars.BarDockControl
    Private BarDockControlLeft As DevExpress.XtraBars.BarDockControl
    Private BarDockControlRight As DevExpress.XtraBars.BarDockControl
    Private ListView1 As System.Windows.Forms.ListView
    Private ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Private ButtonChange As DevExpress.XtraBars.BarButtonItem
    Private ButtonRestore As DevExpress.XtraBars.BarButtonItem

End Class
