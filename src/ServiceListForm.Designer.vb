Imports Localizator.[Shared]

Partial Class ServiceListForm
    Inherits SlidingLabelPanel

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ServiceListForm))
        Me.PlBody = New System.Windows.Forms.Panel()
        Me.pnlResults = New System.Windows.Forms.Panel()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.lvList = New System.Windows.Forms.ListView()
        Me.colName = New System.Windows.Forms.ColumnHeader()
        Me.colState = New System.Windows.Forms.ColumnHeader()
        Me.colStartType = New System.Windows.Forms.ColumnHeader()
        Me.colFile = New System.Windows.Forms.ColumnHeader()
        Me.Clmnheader1 = New System.Windows.Forms.ColumnHeader()
        Me.Clmnheader2 = New System.Windows.Forms.ColumnHeader()
        Me.Clmnheader3 = New System.Windows.Forms.ColumnHeader()
        Me.Clmnheader4 = New System.Windows.Forms.ColumnHeader()
        Me.Clmnheader5 = New System.Windows.Forms.ColumnHeader()
        Me.barM = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barMenu = New DevExpress.XtraBars.Bar()
        Me.barbtnStart = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.brbtnProperties = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnLocation = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnKill = New DevExpress.XtraBars.BarButtonItem()
        Me.BarBtnJump = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnStartType = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnAutomatic = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnManual = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnDisabled = New DevExpress.XtraBars.BarSubItem()
        Me.brbtnFilter1 = New DevExpress.XtraBars.BarButtonItem()
        Me.brbtnFilter2 = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.barbtnAct = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnShowHidden = New DevExpress.XtraBars.BarButtonItem()
        Me.barAndDockingController = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarSubLocation = New DevExpress.XtraBars.BarSubItem()
        Me.barbtninsert1 = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtninsert2 = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnReg = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnText = New DevExpress.XtraBars.BarButtonItem()
        Me.barButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.barSubItem3 = New DevExpress.XtraBars.BarSubItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.dbImages = New System.Windows.Forms.ImageList(Me.components)
        Me.bw = New System.ComponentModel.BackgroundWorker()
        Me.PlFooter = New DevExpress.XtraBars.Bar()
        Me.mFooter = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barMenuF = New DevExpress.XtraBars.Bar()
        Me.barFooter = New DevExpress.XtraBars.Bar()
        Me.DockControlMenuBelow = New DevExpress.XtraBars.BarDockControl()
        Me.DockControlFooterMenu = New DevExpress.XtraBars.BarDockControl()
        Me.DockControlMenuAbove = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.PlBody.SuspendLayout()
        Me.pnlResults.SuspendLayout()
        CType(Me.barM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barAndDockingController, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(881, 18)
        '
        'PlBody
        '
        Me.PlBody.Controls.Add(Me.pnlResults)
        Me.PlBody.Controls.Add(Me.lvList)
        Me.PlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlBody.Location = New System.Drawing.Point(0, 116)
        Me.PlBody.Name = "PlBody"
        Me.PlBody.Size = New System.Drawing.Size(881, 326)
        Me.PlBody.TabIndex = 0
        '
        'pnlResults
        '
        Me.pnlResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlResults.Controls.Add(Me.lblResults)
        Me.pnlResults.Location = New System.Drawing.Point(3, 259)
        Me.pnlResults.Name = "pnlResults"
        Me.pnlResults.Size = New System.Drawing.Size(875, 65)
        Me.pnlResults.TabIndex = 1
        '
        'lblResults
        '
        Me.lblResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResults.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblResults.ForeColor = System.Drawing.Color.Navy
        Me.lblResults.Location = New System.Drawing.Point(0, 0)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(872, 64)
        Me.lblResults.TabIndex = 9
        Me.lblResults.Text = Translate("0 results", 1822)
        '
        'lvList
        '
        Me.lvList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvList.AutoArrange = False
        Me.lvList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colState, Me.colStartType, Me.colFile, Me.Clmnheader1, Me.Clmnheader2, Me.Clmnheader3, Me.Clmnheader4, Me.Clmnheader5})
        Me.lvList.ForeColor = System.Drawing.Color.Black
        Me.lvList.FullRowSelect = True
        Me.lvList.GridLines = True
        Me.lvList.Location = New System.Drawing.Point(0, 0)
        Me.lvList.MultiSelect = False
        Me.lvList.Name = "lvList"
        Me.lvList.Size = New System.Drawing.Size(881, 256)
        Me.lvList.TabIndex = 0
        Me.lvList.UseCompatibleStateImageBehavior = False
        Me.lvList.View = System.Windows.Forms.View.Details
        AddHandler Me.lvList.Resize, AddressOf Me.listView_Resize
        AddHandler Me.lvList.SelectedIndexChanged, AddressOf Me.listView_MouseClick
        AddHandler Me.lvList.DoubleClick, AddressOf Me.lvList_DoubleClick
        AddHandler Me.lvList.ColumnClick, AddressOf Me.listView_ColumnClick
        '
        'colName
        '
        Me.colName.Text = Translate("Name", 1251)
        Me.colName.Width = 180
        '
        'colState
        '
        Me.colState.Text = Translate("State", 1295)
        '
        'colStartType
        '
        Me.colStartType.Text = Translate("Start type", 1788)
        Me.colStartType.Width = 80
        '
        'colFile
        '
        Me.colFile.Text = Translate("File", 1823)
        Me.colFile.Width = 245
        '
        'Clmnheader1
        '
        Me.Clmnheader1.Text = Translate("Version", 1824)
        Me.Clmnheader1.Width = 100
        '
        'Clmnheader2
        '
        Me.Clmnheader2.Text = Translate("File size", 1223)
        Me.Clmnheader2.Width = 0
        '
        'Clmnheader3
        '
        Me.Clmnheader3.Text = Translate("Company", 1825)
        Me.Clmnheader3.Width = 223
        '
        'Clmnheader4
        '
        Me.Clmnheader4.Text = Translate("Last modified", 1741)
        Me.Clmnheader4.Width = 100
        '
        'Clmnheader5
        '
        Me.Clmnheader5.Text = Translate("Description", 1826)
        Me.Clmnheader5.Width = 0
        '
        'barM
        '
        Me.barM.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barMenu, Me.Bar1})
        Me.barM.Controller = Me.barAndDockingController
        Me.barM.DockControls.Add(Me.barDockControlTop)
        Me.barM.DockControls.Add(Me.barDockControlBottom)
        Me.barM.DockControls.Add(Me.barDockControlLeft)
        Me.barM.DockControls.Add(Me.barDockControlRight)
        Me.barM.Form = Me
        Me.barM.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarSubLocation, Me.barbtnStart, Me.barbtninsert1, Me.barbtnDisabled, Me.brbtnFilter1, Me.brbtnFilter2, Me.barbtnDelete, Me.brbtnProperties, Me.barbtnLocation, Me.barbtninsert2, Me.BarBtnJump, Me.barbtnStartType, Me.barbtnAutomatic, Me.barbtnManual, Me.barbtnReg, Me.barbtnAct, Me.barbtnShowHidden, Me.barbtnKill, Me.barbtnText, Me.barButtonItem2, Me.barSubItem3})
        Me.barM.MainMenu = Me.Bar1
        Me.barM.MaxItemId = 25
        '
        'barMenu
        '
        Me.barMenu.BarName = Translate(Translate("", 1081), 1081)
        Me.barMenu.DockCol = 0
        Me.barMenu.DockRow = 1
        Me.barMenu.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnStart, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.brbtnProperties, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnLocation, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnKill, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarBtnJump, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnStartType, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnAutomatic, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnManual, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnDisabled, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barMenu.Text = Translate(Translate("", 1081), 1081)
        '
        'barbtnStart
        '
        Me.barbtnStart.Caption = Translate("", 1243)
        Me.barbtnStart.Glyph = CType(resources.GetObject("barbtnStart.Glyph"), System.Drawing.Image)
        Me.barbtnStart.Id = 1
        Me.barbtnStart.Name = "barbtnStart"
        AddHandler Me.barbtnStart.ItemClick, AddressOf Me.barbtnStart_ItemClick
        '
        'barbtnDelete
        '
        Me.barbtnDelete.Caption = Translate("", 1694)
        Me.barbtnDelete.Glyph = CType(resources.GetObject("barbtnDelete.Glyph"), System.Drawing.Image)
        Me.barbtnDelete.Id = 6
        Me.barbtnDelete.Name = "barbtnDelete"
        AddHandler Me.barbtnDelete.ItemClick, AddressOf Me.barbtnDelete_ItemClick
        '
        'brbtnProperties
        '
        Me.brbtnProperties.Caption = Translate("", 1827)
        Me.brbtnProperties.Glyph = CType(resources.GetObject("brbtnProperties.Glyph"), System.Drawing.Image)
        Me.brbtnProperties.Id = 7
        Me.brbtnProperties.Name = "brbtnProperties"
        AddHandler Me.brbtnProperties.ItemClick, AddressOf Me.brbtnProperties_ItemClick
        '
        'barbtnLocation
        '
        Me.barbtnLocation.Caption = Translate("", 1814)
        Me.barbtnLocation.Glyph = CType(resources.GetObject("barbtnLocation.Glyph"), System.Drawing.Image)
        Me.barbtnLocation.Id = 8
        Me.barbtnLocation.Name = "barbtnLocation"
        AddHandler Me.barbtnLocation.ItemClick, AddressOf Me.barbtnLocation_ItemClick
        '
        'barbtnKill
        '
        Me.barbtnKill.Caption = Translate(Translate("", 1815), 1815)
        Me.barbtnKill.Glyph = CType(resources.GetObject("barbtnKill.Glyph"), System.Drawing.Image)
        Me.barbtnKill.Id = 19
        Me.barbtnKill.Name = "barbtnKill"
        AddHandler Me.barbtnKill.ItemClick, AddressOf Me.barbtnKill_ItemClick
        '
        'BarBtnJump
        '
        Me.BarBtnJump.Caption = Translate("", 1786)
        Me.BarBtnJump.Glyph = CType(resources.GetObject("BarBtnJump.Glyph"), System.Drawing.Image)
        Me.BarBtnJump.Id = 11
        Me.BarBtnJump.Name = "BarBtnJump"
        AddHandler Me.BarBtnJump.ItemClick, AddressOf Me.BarBtnJump_ItemClick
        '
        'barbtnStartType
        '
        Me.barbtnStartType.Caption = Translate("", 1778)
        Me.barbtnStartType.Glyph = CType(resources.GetObject("barbtnStartType.Glyph"), System.Drawing.Image)
        Me.barbtnStartType.Id = 12
        Me.barbtnStartType.Name = "barbtnStartType"
        AddHandler Me.barbtnStartType.ItemClick, AddressOf Me.barbtnStartType_ItemClick
        '
        'barbtnAutomatic
        '
        Me.barbtnAutomatic.Caption = Translate("", 1779)
        Me.barbtnAutomatic.Glyph = CType(resources.GetObject("barbtnAutomatic.Glyph"), System.Drawing.Image)
        Me.barbtnAutomatic.Id = 13
        Me.barbtnAutomatic.Name = "barbtnAutomatic"
        AddHandler Me.barbtnAutomatic.ItemClick, AddressOf Me.barbtnAutomatic_ItemClick
        '
        'barbtnManual
        '
        Me.barbtnManual.Caption = Translate("", 1307)
        Me.barbtnManual.Glyph = CType(resources.GetObject("barbtnManual.Glyph"), System.Drawing.Image)
        Me.barbtnManual.Id = 14
        Me.barbtnManual.Name = "barbtnManual"
        AddHandler Me.barbtnManual.ItemClick, AddressOf Me.barbtnManual_ItemClick
        '
        'barbtnDisabled
        '
        Me.barbtnDisabled.Caption = Translate("", 1828)
        Me.barbtnDisabled.Glyph = CType(resources.GetObject("barbtnDisabled.Glyph"), System.Drawing.Image)
        Me.barbtnDisabled.Id = 3
        Me.barbtnDisabled.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.brbtnFilter1), New DevExpress.XtraBars.LinkPersistInfo(Me.brbtnFilter2)})
        Me.barbtnDisabled.Name = "barbtnDisabled"
        '
        'brbtnFilter1
        '
        Me.brbtnFilter1.Caption = Translate(Translate("", 1829), 1829)
        Me.brbtnFilter1.Id = 4
        Me.brbtnFilter1.Name = "brbtnFilter1"
        AddHandler Me.brbtnFilter1.ItemClick, AddressOf Me.brbtnFilter1_ItemClick
        '
        'brbtnFilter2
        '
        Me.brbtnFilter2.Caption = Translate(Translate("", 1813), 1813)
        Me.brbtnFilter2.Id = 5
        Me.brbtnFilter2.Name = "brbtnFilter2"
        AddHandler Me.brbtnFilter2.ItemClick, AddressOf Me.brbtnFilter2_ItemClick
        '
        'Bar1
        '
        Me.Bar1.BarName = Translate(Translate(Translate("", 1252), 1252), 1252)
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.FloatLocation = New System.Drawing.Point(-35, 176)
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barbtnAct, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, False, Me.barbtnShowHidden, True)})
        Me.Bar1.OptionsBar.MultiLine = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = Translate(Translate(Translate("", 1252), 1252), 1252)
        Me.Bar1.Visible = False
        '
        'barbtnAct
        '
        Me.barbtnAct.Caption = Translate("", 1099)
        Me.barbtnAct.Id = 17
        Me.barbtnAct.Name = "barbtnAct"
        Me.barbtnAct.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        AddHandler Me.barbtnAct.ItemClick, AddressOf Me.barbtnAct_ItemClick
        '
        'barbtnShowHidden
        '
        Me.barbtnShowHidden.Caption = Translate("", 1830)
        Me.barbtnShowHidden.Enabled = False
        Me.barbtnShowHidden.Id = 18
        Me.barbtnShowHidden.Name = "barbtnShowHidden"
        Me.barbtnShowHidden.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        AddHandler Me.barbtnShowHidden.ItemClick, AddressOf Me.barbtnShowHidden_ItemClick
        '
        'barAndDockingController
        '
        Me.barAndDockingController.LookAndFeel.SkinName = "DevExpress Style"
        Me.barAndDockingController.LookAndFeel.UseDefaultLookAndFeel = False
        Me.barAndDockingController.PropertiesBar.AllowLinkLighting = False
        '
        'BarSubLocation
        '
        Me.BarSubLocation.Caption = ""
        Me.BarSubLocation.Id = 0
        Me.BarSubLocation.Name = "BarSubLocation"
        '
        'barbtninsert1
        '
        Me.barbtninsert1.Caption = ""
        Me.barbtninsert1.Id = 2
        Me.barbtninsert1.Name = "barbtninsert1"
        '
        'barbtninsert2
        '
        Me.barbtninsert2.Caption = Translate(Translate("", 1815), 1815)
        Me.barbtninsert2.Id = 9
        Me.barbtninsert2.Name = "barbtninsert2"
        AddHandler Me.barbtninsert2.ItemClick, AddressOf Me.barbtninsert2_ItemClick
        '
        'barbtnReg
        '
        Me.barbtnReg.Caption = Translate("", 1264)
        Me.barbtnReg.Id = 15
        Me.barbtnReg.Name = "barbtnReg"
        AddHandler Me.barbtnReg.ItemClick, AddressOf Me.barbtnReg_ItemClick
        '
        'barbtnText
        '
        Me.barbtnText.Caption = Translate(Translate("", 1829), 1829)
        Me.barbtnText.Id = 22
        Me.barbtnText.Name = "barbtnText"
        '
        'barButtonItem2
        '
        Me.barButtonItem2.Caption = Translate(Translate("", 1813), 1813)
        Me.barButtonItem2.Id = 23
        Me.barButtonItem2.Name = "barButtonItem2"
        '
        'barSubItem3
        '
        Me.barSubItem3.Caption = ""
        Me.barSubItem3.Id = 24
        Me.barSubItem3.Name = "barSubItem3"
        '
        'Timer1
        '
        AddHandler Me.Timer1.Tick, AddressOf Me.Timer1_Tick
        '
        'dbImages
        '
        Me.dbImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.dbImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.dbImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'bw
        '
        AddHandler Me.bw.DoWork, AddressOf Me.bw_DoWork
        AddHandler Me.bw.RunWorkerCompleted, AddressOf Me.bw_RunWorkerCompleted
        '
        'PlFooter
        '
        Me.PlFooter.BarName = Translate(Translate(Translate("", 1252), 1252), 1252)
        Me.PlFooter.DockCol = 0
        Me.PlFooter.DockRow = 0
        Me.PlFooter.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.PlFooter.FloatLocation = New System.Drawing.Point(-35, 176)
        Me.PlFooter.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barbtnAct, True), New DevExpress.XtraBars.LinkPersistInfo(Me.barbtnShowHidden, True)})
        Me.PlFooter.OptionsBar.MultiLine = True
        Me.PlFooter.OptionsBar.UseWholeRow = True
        Me.PlFooter.Text = Translate(Translate(Translate("", 1252), 1252), 1252)
        '
        'mFooter
        '
        Me.mFooter.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barMenuF, Me.barFooter})
        Me.mFooter.Controller = Me.barAndDockingController
        Me.mFooter.DockControls.Add(Me.DockControlMenuBelow)
        Me.mFooter.DockControls.Add(Me.DockControlFooterMenu)
        Me.mFooter.DockControls.Add(Me.DockControlMenuAbove)
        Me.mFooter.DockControls.Add(Me.BarDockControl1)
        Me.mFooter.Form = Me
        Me.mFooter.MainMenu = Me.barFooter
        Me.mFooter.MaxItemId = 0
        '
        'barMenuF
        '
        Me.barMenuF.BarName = Translate(Translate("", 1081), 1081)
        Me.barMenuF.DockCol = 0
        Me.barMenuF.DockRow = 1
        Me.barMenuF.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMenuF.Text = Translate(Translate("", 1081), 1081)
        Me.barMenuF.Visible = False
        '
        'barFooter
        '
        Me.barFooter.BarName = Translate(Translate(Translate("", 1252), 1252), 1252)
        Me.barFooter.DockCol = 0
        Me.barFooter.DockRow = 0
        Me.barFooter.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barFooter.OptionsBar.MultiLine = True
        Me.barFooter.OptionsBar.UseWholeRow = True
        Me.barFooter.Text = Translate(Translate(Translate("", 1252), 1252), 1252)
        '
        'ServiceListForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PlBody)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.DockControlMenuAbove)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Controls.Add(Me.DockControlFooterMenu)
        Me.Controls.Add(Me.DockControlMenuBelow)
        Me.Name = "ServiceListForm"
        Me.Size = New System.Drawing.Size(881, 442)
        Me.Controls.SetChildIndex(Me.DockControlMenuBelow, 0)
        Me.Controls.SetChildIndex(Me.DockControlFooterMenu, 0)
        Me.Controls.SetChildIndex(Me.BarDockControl1, 0)
        Me.Controls.SetChildIndex(Me.DockControlMenuAbove, 0)
        Me.Controls.SetChildIndex(Me.barDockControlTop, 0)
        Me.Controls.SetChildIndex(Me.barDockControlBottom, 0)
        Me.Controls.SetChildIndex(Me.barDockControlRight, 0)
        Me.Controls.SetChildIndex(Me.barDockControlLeft, 0)
        Me.Controls.SetChildIndex(Me.PlBody, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        Me.PlBody.ResumeLayout(False)
        Me.pnlResults.ResumeLayout(False)
        CType(Me.barM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barAndDockingController, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mFooter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private PlBody As System.Windows.Forms.Panel
    Private barM As DevExpress.XtraBars.BarManager
    Private Bar1 As DevExpress.XtraBars.Bar
    Private barDockControlTop As DevExpress.XtraBars.BarDockControl
    Private barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Private barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Private barDockControlRight As DevExpress.XtraBars.BarDockControl
    Private barAndDockingController As DevExpress.XtraBars.BarAndDockingController
    Private lvList As System.Windows.Forms.ListView
    Private barbtnStart As DevExpress.XtraBars.BarButtonItem
    Private BarSubLocation As DevExpress.XtraBars.BarSubItem
    Private barbtninsert1 As DevExpress.XtraBars.BarButtonItem
    Private Timer1 As System.Windows.Forms.Timer
    Private dbImages As System.Windows.Forms.ImageList
    Private bw As System.ComponentModel.BackgroundWorker
    Private barbtnDisabled As DevExpress.XtraBars.BarSubItem
    Private brbtnFilter1 As DevExpress.XtraBars.BarButtonItem
    Private brbtnFilter2 As DevExpress.XtraBars.BarButtonItem
    Private colName As System.Windows.Forms.ColumnHeader
    Private colState As System.Windows.Forms.ColumnHeader
    Private colStartType As System.Windows.Forms.ColumnHeader
    Private colFile As System.Windows.Forms.ColumnHeader
    Private Clmnheader1 As System.Windows.Forms.ColumnHeader
    Private Clmnheader2 As System.Windows.Forms.ColumnHeader
    Private Clmnheader3 As System.Windows.Forms.ColumnHeader
    Private Clmnheader4 As System.Windows.Forms.ColumnHeader
    Private Clmnheader5 As System.Windows.Forms.ColumnHeader
    Private barbtnDelete As DevExpress.XtraBars.BarButtonItem
    Private brbtnProperties As DevExpress.XtraBars.BarButtonItem
    Private barbtnLocation As DevExpress.XtraBars.BarButtonItem
    Private barbtninsert2 As DevExpress.XtraBars.BarButtonItem
    Private BarBtnJump As DevExpress.XtraBars.BarButtonItem
    Private pnlResults As System.Windows.Forms.Panel
    Private barbtnStartType As DevExpress.XtraBars.BarButtonItem
    Private barbtnAutomatic As DevExpress.XtraBars.BarButtonItem
    Private barbtnManual As DevExpress.XtraBars.BarButtonItem
    Private barbtnReg As DevExpress.XtraBars.BarButtonItem
    Private barbtnAct As DevExpress.XtraBars.BarButtonItem
    Private barbtnShowHidden As DevExpress.XtraBars.BarButtonItem
    Private barbtnKill As DevExpress.XtraBars.BarButtonItem
    Private barMenu As DevExpress.XtraBars.Bar
    Private lblResults As System.Windows.Forms.Label
    Private DockControlMenuAbove As DevExpress.XtraBars.BarDockControl
    Private BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Private DockControlFooterMenu As DevExpress.XtraBars.BarDockControl
    Private DockControlMenuBelow As DevExpress.XtraBars.BarDockControl
    Private PlFooter As DevExpress.XtraBars.Bar
    Private mFooter As DevExpress.XtraBars.BarManager
    Private barMenuF As DevExpress.XtraBars.Bar
    Private barFooter As DevExpress.XtraBars.Bar
    Private barbtnText As DevExpress.XtraBars.BarButtonItem
    Private barButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Private barSubItem3 As DevExpress.XtraBars.BarSubItem
End Class
