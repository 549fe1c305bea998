Partial Class MainForm
    Inherits SlidingLabelPanel

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Private barManager As DevExpress.XtraBars.BarManager
    Private toolsBar As DevExpress.XtraBars.Bar
    Private bar2 As DevExpress.XtraBars.Bar
    Private barDockControlTop As DevExpress.XtraBars.BarDockControl
    Private barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Private barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Private barDockControlRight As DevExpress.XtraBars.BarDockControl
    Private tree As DevExpress.XtraTreeList.TreeList
    Private barAndDockingController As DevExpress.XtraBars.DefaultBarAndDockingController
    Private smallImageList As System.Windows.Forms.ImageList
    Private largeImageList As System.Windows.Forms.ImageList
    Private nameColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Private desktopColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Private execColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Private wallColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Private goLoc As DevExpress.XtraBars.BarButtonItem
    Private setAsWallpaper As DevExpress.XtraBars.BarButtonItem
    Private addItem As DevExpress.XtraBars.BarButtonItem
    Private removeItem As DevExpress.XtraBars.BarButtonItem
    Private barDockControl3 As DevExpress.XtraBars.BarDockControl
    Private barDockControl4 As DevExpress.XtraBars.BarDockControl
    Private barDockControl2 As DevExpress.XtraBars.BarDockControl
    Private barDockControl1 As DevExpress.XtraBars.BarDockControl
    Private barManager1 As DevExpress.XtraBars.BarManager
    Private bar3 As DevExpress.XtraBars.Bar
    Private setupPanel As DevExpress.XtraEditors.PanelControl
    Private setupWallpapers As DevExpress.XtraEditors.GroupControl
    Private initsGrp As DevExpress.XtraEditors.GroupControl
    Private setupButton0 As LauncherButton
    Private setupButton4 As LauncherButton
    Private setupButton3 As LauncherButton
    Private setupButton2 As LauncherButton
    Private setupButton1 As LauncherButton
    Private extraGroupsBox As System.Windows.Forms.GroupBox
    Private secondaryBarBox As System.Windows.Forms.GroupBox
    Private addQuickLaunchButton As LauncherButton
    Private replaceQuickLaunchButton As LauncherButton
    Private installGroupsButton As LauncherButton
    Private removeGroupsButton As LauncherButton
    Private wallpaperOptionsBox As System.Windows.Forms.GroupBox
    Private noWallpaperButton As LauncherButton
    Private pulsateWallpapersButton As LauncherButton
    Private wallpapersContainer As System.Windows.Forms.GroupBox
    Private csSelector As LauncherButton
    Private netFoldersContainer As System.Windows.Forms.GroupBox
    Private currentUserFolderButton As LauncherButton
    Private sendToFolderButton As LauncherButton
    Private setupPicture As DevExpress.XtraEditors.PictureEdit
    Private _wallpaperPicture As DevExpress.XtraEditors.PictureEdit
    Private folderBrowseDialog As System.Windows.Forms.FolderBrowserDialog

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.barManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.toolsBar = New DevExpress.XtraBars.Bar
        Me.goLoc = New DevExpress.XtraBars.BarButtonItem
        Me.setAsWallpaper = New DevExpress.XtraBars.BarButtonItem
        Me.bar2 = New DevExpress.XtraBars.Bar
        Me.addItem = New DevExpress.XtraBars.BarButtonItem
        Me.removeItem = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.tree = New DevExpress.XtraTreeList.TreeList
        Me.nameColumn = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.desktopColumn = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.execColumn = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.wallColumn = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.smallImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.barAndDockingController = New DevExpress.XtraBars.DefaultBarAndDockingController(Me.components)
        Me.largeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar3 = New DevExpress.XtraBars.Bar
        Me.barDockControl1 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl2 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl3 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl4 = New DevExpress.XtraBars.BarDockControl
        Me.setupPanel = New DevExpress.XtraEditors.PanelControl
        Me.setupWallpapers = New DevExpress.XtraEditors.GroupControl
        Me.setupPicture = New DevExpress.XtraEditors.PictureEdit
        Me.setupButton4 = New LauncherButton
        Me.setupButton3 = New LauncherButton
        Me.setupButton2 = New LauncherButton
        Me.setupButton1 = New LauncherButton
        Me.setupButton0 = New LauncherButton
        Me.initsGrp = New DevExpress.XtraEditors.GroupControl
        Me._wallpaperPicture = New DevExpress.XtraEditors.PictureEdit
        Me.wallpaperOptionsBox = New System.Windows.Forms.GroupBox
        Me.noWallpaperButton = New LauncherButton
        Me.pulsateWallpapersButton = New LauncherButton
        Me.wallpapersContainer = New System.Windows.Forms.GroupBox
        Me.csSelector = New LauncherButton
        Me.netFoldersContainer = New System.Windows.Forms.GroupBox
        Me.currentUserFolderButton = New LauncherButton
        Me.sendToFolderButton = New LauncherButton
        Me.secondaryBarBox = New System.Windows.Forms.GroupBox
        Me.addQuickLaunchButton = New LauncherButton
        Me.replaceQuickLaunchButton = New LauncherButton
        Me.extraGroupsBox = New System.Windows.Forms.GroupBox
        Me.installGroupsButton = New LauncherButton
        Me.removeGroupsButton = New LauncherButton
        Me.folderBrowseDialog = New System.Windows.Forms.FolderBrowserDialog
        CType(Me.barManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barAndDockingController.Controller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.setupPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.setupPanel.SuspendLayout()
        CType(Me.setupWallpapers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.setupWallpapers.SuspendLayout()
        CType(Me.setupPicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.initsGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.initsGrp.SuspendLayout()
        CType(Me._wallpaperPicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wallpaperOptionsBox.SuspendLayout()
        Me.wallpapersContainer.SuspendLayout()
        Me.netFoldersContainer.SuspendLayout()
        Me.secondaryBarBox.SuspendLayout()
        Me.extraGroupsBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(863, 18)
        '
        'barManager
        '
        Me.barManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.toolsBar, Me.bar2})
        Me.barManager.DockControls.Add(Me.barDockControlTop)
        Me.barManager.DockControls.Add(Me.barDockControlBottom)
        Me.barManager.DockControls.Add(Me.barDockControlLeft)
        Me.barManager.DockControls.Add(Me.barDockControlRight)
        Me.barManager.Form = Me
        Me.barManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.goLoc, Me.setAsWallpaper, Me.addItem, Me.removeItem})
        Me.barManager.MainMenu = Me.bar2
        Me.barManager.MaxItemId = 4
        '
        'toolsBar
        '
        Me.toolsBar.BarName = [Shared].Translate("Tools", 1081)
        Me.toolsBar.DockCol = 0
        Me.toolsBar.DockRow = 1
        Me.toolsBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.toolsBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.goLoc, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.setAsWallpaper, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.toolsBar.Text = [Shared].Translate("Tools", 1081)
        '
        'goLoc
        '
        Me.goLoc.Caption = [Shared].Translate("Go to item's location", 1243)
        Me.goLoc.Glyph = CType(resources.GetObject("goLoc.Glyph"), System.Drawing.Image)
        Me.goLoc.Id = 0
        Me.goLoc.Name = "goLoc"
        AddHandler Me.goLoc.ItemClick, AddressOf Me.goLoc_ItemClick
        '
        'setAsWallpaper
        '
        Me.setAsWallpaper.Caption = [Shared].Translate("Set as Wallpaper", 1221)
        Me.setAsWallpaper.Glyph = CType(resources.GetObject("setAsWallpaper.Glyph"), System.Drawing.Image)
        Me.setAsWallpaper.Id = 1
        Me.setAsWallpaper.Name = "setAsWallpaper"
        AddHandler Me.setAsWallpaper.ItemClick, AddressOf Me.setAsWallpaper_ItemClick
        '
        'bar2
        '
        Me.bar2.BarName = [Shared].Translate("Main menu", 1252)
        Me.bar2.DockCol = 0
        Me.bar2.DockRow = 0
        Me.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.addItem, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.removeItem, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = [Shared].Translate("Main menu", 1252)
        '
        'addItem
        '
        Me.addItem.Caption = [Shared].Translate("&Add Item", 1539)
        Me.addItem.Id = 2
        Me.addItem.Name = "addItem"
        AddHandler Me.addItem.ItemClick, AddressOf Me.addItem_ItemClick
        '
        'removeItem
        '
        Me.removeItem.Caption = [Shared].Translate("Remove Item", 1540)
        Me.removeItem.Id = 3
        Me.removeItem.Name = "ib"
        AddHandler Me.removeItem.ItemClick, AddressOf Me.removeItem_ItemClick
        '
        'tree
        '
        Me.tree.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.tree.Appearance.Empty.Options.UseBackColor = True
        Me.tree.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tree.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.tree.Appearance.EvenRow.Options.UseBackColor = True
        Me.tree.Appearance.EvenRow.Options.UseForeColor = True
        Me.tree.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.tree.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.tree.Appearance.FocusedCell.Options.UseBackColor = True
        Me.tree.Appearance.FocusedCell.Options.UseForeColor = True
        Me.tree.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.tree.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.tree.Appearance.FocusedRow.Options.UseBackColor = True
        Me.tree.Appearance.FocusedRow.Options.UseForeColor = True
        Me.tree.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tree.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.tree.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tree.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.tree.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.tree.Appearance.FooterPanel.Options.UseBackColor = True
        Me.tree.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.tree.Appearance.FooterPanel.Options.UseForeColor = True
        Me.tree.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tree.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tree.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.tree.Appearance.GroupButton.Options.UseBackColor = True
        Me.tree.Appearance.GroupButton.Options.UseBorderColor = True
        Me.tree.Appearance.GroupButton.Options.UseForeColor = True
        Me.tree.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tree.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tree.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.tree.Appearance.GroupFooter.Options.UseBackColor = True
        Me.tree.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.tree.Appearance.GroupFooter.Options.UseForeColor = True
        Me.tree.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tree.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.tree.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tree.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.tree.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.tree.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.tree.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.tree.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.tree.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.tree.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.tree.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.tree.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.tree.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.tree.Appearance.HorzLine.Options.UseBackColor = True
        Me.tree.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.tree.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.tree.Appearance.OddRow.Options.UseBackColor = True
        Me.tree.Appearance.OddRow.Options.UseForeColor = True
        Me.tree.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tree.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.tree.Appearance.Preview.Options.UseBackColor = True
        Me.tree.Appearance.Preview.Options.UseForeColor = True
        Me.tree.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.tree.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.tree.Appearance.Row.Options.UseBackColor = True
        Me.tree.Appearance.Row.Options.UseForeColor = True
        Me.tree.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.tree.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.tree.Appearance.SelectedRow.Options.UseBackColor = True
        Me.tree.Appearance.SelectedRow.Options.UseForeColor = True
        Me.tree.Appearance.TreeLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.tree.Appearance.TreeLine.Options.UseBackColor = True
        Me.tree.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.tree.Appearance.VertLine.Options.UseBackColor = True
        Me.tree.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.nameColumn, Me.desktopColumn, Me.execColumn, Me.wallColumn})
        Me.tree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tree.Location = New System.Drawing.Point(0, 91)
        Me.tree.LookAndFeel.SkinName = "Money Twins"
        Me.tree.LookAndFeel.UseDefaultLookAndFeel = False
        Me.tree.Name = "tree"
        Me.tree.OptionsBehavior.Editable = False
        Me.tree.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.tree.OptionsView.AutoWidth = False
        Me.tree.OptionsView.EnableAppearanceEvenRow = True
        Me.tree.OptionsView.EnableAppearanceOddRow = True
        Me.tree.SelectImageList = Me.smallImageList
        Me.tree.Size = New System.Drawing.Size(863, 628)
        Me.tree.TabIndex = 4
        AddHandler Me.tree.FocusedNodeChanged, AddressOf Me.tree_FocusedNodeChanged
        '
        'nameColumn
        '
        Me.nameColumn.Caption = [Shared].Translate("Name", 1541)
        Me.nameColumn.FieldName = "Name"
        Me.nameColumn.MinWidth = 207
        Me.nameColumn.Name = "Name"
        Me.nameColumn.Visible = True
        Me.nameColumn.VisibleIndex = 0
        Me.nameColumn.Width = 339
        '
        'desktopColumn
        '
        Me.desktopColumn.Caption = [Shared].Translate("Path", 1542)
        Me.desktopColumn.FieldName = "Path"
        Me.desktopColumn.Name = "Path"
        Me.desktopColumn.Visible = True
        Me.desktopColumn.VisibleIndex = 1
        Me.desktopColumn.Width = 500
        '
        'execColumn
        '
        Me.execColumn.Caption = "Exec"
        Me.execColumn.FieldName = "Exec"
        Me.execColumn.Name = "Exec"
        '
        'wallColumn
        '
        Me.wallColumn.Caption = "Wall"
        Me.wallColumn.FieldName = "Wall"
        Me.wallColumn.Name = "Wall"
        '
        'smallImageList
        '
        Me.smallImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.smallImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.smallImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'barAndDockingController
        '
        Me.barAndDockingController.Controller.LookAndFeel.SkinName = "Money Twins"
        Me.barAndDockingController.Controller.LookAndFeel.UseDefaultLookAndFeel = False
        '
        'largeImageList
        '
        Me.largeImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.largeImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.largeImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'barManager1
        '
        Me.barManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar3})
        Me.barManager1.DockControls.Add(Me.barDockControl1)
        Me.barManager1.DockControls.Add(Me.barDockControl2)
        Me.barManager1.DockControls.Add(Me.barDockControl3)
        Me.barManager1.DockControls.Add(Me.barDockControl4)
        Me.barManager1.Form = Me
        Me.barManager1.MainMenu = Me.bar3
        Me.barManager1.MaxItemId = 0
        '
        'bar3
        '
        Me.bar3.BarName = [Shared].Translate("Main menu", 1252)
        Me.bar3.DockCol = 0
        Me.bar3.DockRow = 0
        Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar3.OptionsBar.MultiLine = True
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = [Shared].Translate("Main menu", 1252)
        '
        'setupPanel
        '
        Me.setupPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.setupPanel.Controls.Add(Me.setupWallpapers)
        Me.setupPanel.Controls.Add(Me.initsGrp)
        Me.setupPanel.FireScrollEventOnMouseWheel = True
        Me.setupPanel.Location = New System.Drawing.Point(0, 48)
        Me.setupPanel.LookAndFeel.SkinName = "Money Twins"
        Me.setupPanel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.setupPanel.Name = "cq"
        Me.setupPanel.Size = New System.Drawing.Size(863, 668)
        Me.setupPanel.TabIndex = 14
        '
        'setupWallpapers
        '
        Me.setupWallpapers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.setupWallpapers.Controls.Add(Me.setupPicture)
        Me.setupWallpapers.Controls.Add(Me.setupButton4)
        Me.setupWallpapers.Controls.Add(Me.setupButton3)
        Me.setupWallpapers.Controls.Add(Me.setupButton2)
        Me.setupWallpapers.Controls.Add(Me.setupButton1)
        Me.setupWallpapers.Controls.Add(Me.setupButton0)
        Me.setupWallpapers.Location = New System.Drawing.Point(5, 329)
        Me.setupWallpapers.LookAndFeel.SkinName = "Money Twins"
        Me.setupWallpapers.LookAndFeel.UseDefaultLookAndFeel = False
        Me.setupWallpapers.Name = "setupWallpapers"
        Me.setupWallpapers.Size = New System.Drawing.Size(853, 172)
        Me.setupWallpapers.TabIndex = 1
        Me.setupWallpapers.Text = [Shared].Translate("Setup Wallpapers", 1543)
        '
        'setupPicture
        '
        Me.setupPicture.Location = New System.Drawing.Point(14, 45)
        Me.setupPicture.Name = "e_"
        Me.setupPicture.Size = New System.Drawing.Size(90, 90)
        Me.setupPicture.TabIndex = 11
        '
        'setupButton4
        '
        Me.setupButton4.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.setupButton4.Appearance.Options.UseForeColor = True
        Me.setupButton4.Cursor = System.Windows.Forms.Cursors.Default
        Me.setupButton4.Icon = Nothing
        Me.setupButton4.Location = New System.Drawing.Point(503, 80)
        Me.setupButton4.LookAndFeel.SkinName = "Money Twins"
        Me.setupButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.setupButton4.Name = "iiii"
        Me.setupButton4.Size = New System.Drawing.Size(327, 27)
        Me.setupButton4.TabIndex = 4
        Me.setupButton4.Text = [Shared].Translate("Onto Coupled LogoNs In Common Usage on 01.Apr.2001 Here Amount 01=02=F=last", 1544)
        Me.setupButton4.Launcher = Nothing
        AddHandler Me.setupButton4.Click, AddressOf Me.setupButton4_Click
        '
        'setupButton3
        '
        Me.setupButton3.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.setupButton3.Appearance.Options.UseForeColor = True
        Me.setupButton3.Cursor = System.Windows.Forms.Cursors.Default
        Me.setupButton3.Icon = Nothing
        Me.setupButton3.Location = New System.Drawing.Point(503, 38)
        Me.setupButton3.LookAndFeel.SkinName = "Money Twins"
        Me.setupButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.setupButton3.Name = "iii"
        Me.setupButton3.Size = New System.Drawing.Size(327, 27)
        Me.setupButton3.TabIndex = 3
        Me.setupButton3.Text = [Shared].Translate("Onto Coupled LogoNs In Common Usage on 01.Apr.1998 Here Amount 01=03=F=last", 1545)
        Me.setupButton3.Launcher = Nothing
        AddHandler Me.setupButton3.Click, AddressOf Me.setupButton3_Click
        '
        'setupButton2
        '
        Me.setupButton2.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.setupButton2.Appearance.Options.UseForeColor = True
        Me.setupButton2.Cursor = System.Windows.Forms.Cursors.Default
        Me.setupButton2.Icon = Nothing
        Me.setupButton2.Location = New System.Drawing.Point(131, 123)
        Me.setupButton2.LookAndFeel.SkinName = "Money Twins"
        Me.setupButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.setupButton2.Name = "iiiii"
        Me.setupButton2.Size = New System.Drawing.Size(327, 27)
        Me.setupButton2.TabIndex = 2
        Me.setupButton2.Text = [Shared].Translate("Onto Coupled LogoNs In Common Usage on 01.Dec.2007 Here Amount 03=00=F=last", 1546)
        Me.setupButton2.Launcher = Nothing
        AddHandler Me.setupButton2.Click, AddressOf Me.setupButton2_Click
        '
        'setupButton1
        '
        Me.setupButton1.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.setupButton1.Appearance.Options.UseForeColor = True
        Me.setupButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.setupButton1.Icon = Nothing
        Me.setupButton1.Location = New System.Drawing.Point(131, 80)
        Me.setupButton1.LookAndFeel.SkinName = "Money Twins"
        Me.setupButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.setupButton1.Name = "ixx"
        Me.setupButton1.Size = New System.Drawing.Size(327, 27)
        Me.setupButton1.TabIndex = 1
        Me.setupButton1.Text = [Shared].Translate("Onto Coupled LogoNs In Common Usage on 06.Apr.2004 Here Amount 02=03=paren", 1547)
        Me.setupButton1.Launcher = Nothing
        AddHandler Me.setupButton1.Click, AddressOf Me.setupButton1_Click
        '
        'setupButton0
        '
        Me.setupButton0.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.setupButton0.Appearance.Options.UseForeColor = True
        Me.setupButton0.Cursor = System.Windows.Forms.Cursors.Default
        Me.setupButton0.Icon = Nothing
        Me.setupButton0.Location = New System.Drawing.Point(131, 38)
        Me.setupButton0.LookAndFeel.SkinName = "Money Twins"
        Me.setupButton0.LookAndFeel.UseDefaultLookAndFeel = False
        Me.setupButton0.Name = "iiiii"
        Me.setupButton0.Size = New System.Drawing.Size(327, 27)
        Me.setupButton0.TabIndex = 0
        Me.setupButton0.Text = [Shared].Translate("Onto Coupled LogoNs In Common Usage on 06.Jun.2005 Here Amount 02=02=dot=last", 1548)
        Me.setupButton0.Launcher = Nothing
        AddHandler Me.setupButton0.Click, AddressOf Me.setupButton0_Click
        '
        'initsGrp
        '
        Me.initsGrp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.initsGrp.Controls.Add(Me._wallpaperPicture)
        Me.initsGrp.Controls.Add(Me.wallpaperOptionsBox)
        Me.initsGrp.Controls.Add(Me.wallpapersContainer)
        Me.initsGrp.Controls.Add(Me.netFoldersContainer)
        Me.initsGrp.Controls.Add(Me.secondaryBarBox)
        Me.initsGrp.Controls.Add(Me.extraGroupsBox)
        Me.initsGrp.Location = New System.Drawing.Point(5, 5)
        Me.initsGrp.LookAndFeel.SkinName = "Money Twins"
        Me.initsGrp.LookAndFeel.UseDefaultLookAndFeel = False
        Me.initsGrp.Name = "initsGrp"
        Me.initsGrp.Size = New System.Drawing.Size(853, 318)
        Me.initsGrp.TabIndex = 0
        Me.initsGrp.Text = [Shared].Translate("Task Manager", 1549)
        '
        '_wallpaperPicture
        '
        Me._wallpaperPicture.Location = New System.Drawing.Point(14, 36)
        Me._wallpaperPicture.Name = "_wallpaperPicture"
        Me._wallpaperPicture.Size = New System.Drawing.Size(90, 90)
        Me._wallpaperPicture.TabIndex = 10
        '
        'wallpaperOptionsBox
        '
        Me.wallpaperOptionsBox.Controls.Add(Me.noWallpaperButton)
        Me.wallpaperOptionsBox.Controls.Add(Me.pulsateWallpapersButton)
        Me.wallpaperOptionsBox.Location = New System.Drawing.Point(482, 132)
        Me.wallpaperOptionsBox.Name = ""
        Me.wallpaperOptionsBox.Size = New System.Drawing.Size(366, 102)
        Me.wallpaperOptionsBox.TabIndex = 9
        Me.wallpaperOptionsBox.TabStop = False
        Me.wallpaperOptionsBox.Text = [Shared].Translate("", 1550)
        '
        'noWallpaperButton
        '
        Me.noWallpaperButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.noWallpaperButton.Appearance.Options.UseForeColor = True
        Me.noWallpaperButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.noWallpaperButton.Icon = Nothing
        Me.noWallpaperButton.Location = New System.Drawing.Point(21, 61)
        Me.noWallpaperButton.LookAndFeel.SkinName = "Money Twins"
        Me.noWallpaperButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.noWallpaperButton.Name = "T"
        Me.noWallpaperButton.Size = New System.Drawing.Size(327, 27)
        Me.noWallpaperButton.TabIndex = 6
        Me.noWallpaperButton.Text = [Shared].Translate("Set No Wallpaper", 1525)
        Me.noWallpaperButton.Launcher = Nothing
        AddHandler Me.noWallpaperButton.Click, AddressOf Me.noWallpaperButton_Click
        '
        'pulsateWallpapersButton
        '
        Me.pulsateWallpapersButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.pulsateWallpapersButton.Appearance.Options.UseForeColor = True
        Me.pulsateWallpapersButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.pulsateWallpapersButton.Icon = Nothing
        Me.pulsateWallpapersButton.Location = New System.Drawing.Point(21, 19)
        Me.pulsateWallpapersButton.LookAndFeel.SkinName = "Money Twins"
        Me.pulsateWallpapersButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pulsateWallpapersButton.Name = "f_"
        Me.pulsateWallpapersButton.Size = New System.Drawing.Size(327, 27)
        Me.pulsateWallpapersButton.TabIndex = 5
        Me.pulsateWallpapersButton.Text = [Shared].Translate("Pulsate Wallpapers", 1523)
        Me.pulsateWallpapersButton.Launcher = Nothing
        AddHandler Me.pulsateWallpapersButton.Click, AddressOf Me.pulsateWallpapersButton_Click
        '
        'wallpapersContainer
        '
        Me.wallpapersContainer.Controls.Add(Me.csSelector)
        Me.wallpapersContainer.Location = New System.Drawing.Point(110, 240)
        Me.wallpapersContainer.Name = "wallpapersContainer"
        Me.wallpapersContainer.Size = New System.Drawing.Size(366, 62)
        Me.wallpapersContainer.TabIndex = 7
        Me.wallpapersContainer.TabStop = False
        Me.wallpapersContainer.Text = [Shared].Translate("Wallpaper Select", 1551)
        '
        'csSelector
        '
        Me.csSelector.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.csSelector.Appearance.Options.UseForeColor = True
        Me.csSelector.Cursor = System.Windows.Forms.Cursors.Default
        Me.csSelector.Icon = Nothing
        Me.csSelector.Location = New System.Drawing.Point(21, 19)
        Me.csSelector.LookAndFeel.SkinName = "Money Twins"
        Me.csSelector.LookAndFeel.UseDefaultLookAndFeel = False
        Me.csSelector.Name = "csSelector"
        Me.csSelector.Size = New System.Drawing.Size(327, 27)
        Me.csSelector.TabIndex = 6
        Me.csSelector.Text = [Shared].Translate("Start Wallpaper Shuffler", 1552)
        Me.csSelector.Launcher = Nothing
        AddHandler Me.csSelector.Click, AddressOf Me.csSelector_Click
        '
        'netFoldersContainer
        '
        Me.netFoldersContainer.Controls.Add(Me.currentUserFolderButton)
        Me.netFoldersContainer.Controls.Add(Me.sendToFolderButton)
        Me.netFoldersContainer.Location = New System.Drawing.Point(482, 24)
        Me.netFoldersContainer.Name = "netFoldersContainer"
        Me.netFoldersContainer.Size = New System.Drawing.Size(366, 102)
        Me.netFoldersContainer.TabIndex = 8
        Me.netFoldersContainer.TabStop = False
        Me.netFoldersContainer.Text = [Shared].Translate("Network Folders", 1553)
        '
        'currentUserFolderButton
        '
        Me.currentUserFolderButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.currentUserFolderButton.Appearance.Options.UseForeColor = True
        Me.currentUserFolderButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.currentUserFolderButton.Icon = Nothing
        Me.currentUserFolderButton.Location = New System.Drawing.Point(21, 61)
        Me.currentUserFolderButton.LookAndFeel.SkinName = "Money Twins"
        Me.currentUserFolderButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.currentUserFolderButton.Name = "eu"
        Me.currentUserFolderButton.Size = New System.Drawing.Size(327, 27)
        Me.currentUserFolderButton.TabIndex = 6
        Me.currentUserFolderButton.Text = [Shared].Translate("Create a folder for a current user", 1554)
        Me.currentUserFolderButton.Launcher = Nothing
        AddHandler Me.currentUserFolderButton.Click, AddressOf Me.currentUserFolderButton_Click
        '
        'sendToFolderButton
        '
        Me.sendToFolderButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.sendToFolderButton.Appearance.Options.UseForeColor = True
        Me.sendToFolderButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.sendToFolderButton.Icon = Nothing
        Me.sendToFolderButton.Location = New System.Drawing.Point(21, 19)
        Me.sendToFolderButton.LookAndFeel.SkinName = "Money Twins"
        Me.sendToFolderButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.sendToFolderButton.Name = "cs"
        Me.sendToFolderButton.Size = New System.Drawing.Size(327, 27)
        Me.sendToFolderButton.TabIndex = 5
        Me.sendToFolderButton.Text = [Shared].Translate("Create a folder alias in a SendTo folder", 1555)
        Me.sendToFolderButton.Launcher = Nothing
        AddHandler Me.sendToFolderButton.Click, AddressOf Me.sendToFolderButton_Click
        '
        'secondaryBarBox
        '
        Me.secondaryBarBox.Controls.Add(Me.addQuickLaunchButton)
        Me.secondaryBarBox.Controls.Add(Me.replaceQuickLaunchButton)
        Me.secondaryBarBox.Location = New System.Drawing.Point(110, 132)
        Me.secondaryBarBox.Name = "cj"
        Me.secondaryBarBox.Size = New System.Drawing.Size(366, 102)
        Me.secondaryBarBox.TabIndex = 7
        Me.secondaryBarBox.TabStop = False
        Me.secondaryBarBox.Text = [Shared].Translate("Secondary Bar", 1556)
        '
        'addQuickLaunchButton
        '
        Me.addQuickLaunchButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.addQuickLaunchButton.Appearance.Options.UseForeColor = True
        Me.addQuickLaunchButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.addQuickLaunchButton.Icon = Nothing
        Me.addQuickLaunchButton.Location = New System.Drawing.Point(21, 61)
        Me.addQuickLaunchButton.LookAndFeel.SkinName = "Money Twins"
        Me.addQuickLaunchButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.addQuickLaunchButton.Name = "ct"
        Me.addQuickLaunchButton.Size = New System.Drawing.Size(327, 27)
        Me.addQuickLaunchButton.TabIndex = 6
        Me.addQuickLaunchButton.Text = [Shared].Translate("Add Quicklaunch Bar", 1557)
        Me.addQuickLaunchButton.Launcher = Nothing
        AddHandler Me.addQuickLaunchButton.Click, AddressOf Me.addQuickLaunchButton_Click
        '
        'replaceQuickLaunchButton
        '
        Me.replaceQuickLaunchButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.replaceQuickLaunchButton.Appearance.Options.UseForeColor = True
        Me.replaceQuickLaunchButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.replaceQuickLaunchButton.Icon = Nothing
        Me.replaceQuickLaunchButton.Location = New System.Drawing.Point(21, 19)
        Me.replaceQuickLaunchButton.LookAndFeel.SkinName = "Money Twins"
        Me.replaceQuickLaunchButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.replaceQuickLaunchButton.Name = "ida"
        Me.replaceQuickLaunchButton.Size = New System.Drawing.Size(327, 27)
        Me.replaceQuickLaunchButton.TabIndex = 5
        Me.replaceQuickLaunchButton.Text = [Shared].Translate("Replace Quicklaunch Bar", 1558)
        Me.replaceQuickLaunchButton.Launcher = Nothing
        AddHandler Me.replaceQuickLaunchButton.Click, AddressOf Me.replaceQuickLaunchButton_Click
        '
        'extraGroupsBox
        '
        Me.extraGroupsBox.Controls.Add(Me.installGroupsButton)
        Me.extraGroupsBox.Controls.Add(Me.removeGroupsButton)
        Me.extraGroupsBox.Location = New System.Drawing.Point(110, 24)
        Me.extraGroupsBox.Name = "gr1"
        Me.extraGroupsBox.Size = New System.Drawing.Size(366, 102)
        Me.extraGroupsBox.TabIndex = 3
        Me.extraGroupsBox.TabStop = False
        Me.extraGroupsBox.Text = [Shared].Translate("Extra Groups", 1559)
        '
        'installGroupsButton
        '
        Me.installGroupsButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.installGroupsButton.Appearance.Options.UseForeColor = True
        Me.installGroupsButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.installGroupsButton.Icon = Nothing
        Me.installGroupsButton.Location = New System.Drawing.Point(21, 61)
        Me.installGroupsButton.LookAndFeel.SkinName = "Money Twins"
        Me.installGroupsButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.installGroupsButton.Name = "iii"
        Me.installGroupsButton.Size = New System.Drawing.Size(327, 27)
        Me.installGroupsButton.TabIndex = 6
        Me.installGroupsButton.Text = [Shared].Translate("Install Extra Groups", 1560)
        Me.installGroupsButton.Launcher = Nothing
        AddHandler Me.installGroupsButton.Click, AddressOf Me.installGroupsButton_Click
        '
        'removeGroupsButton
        '
        Me.removeGroupsButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.removeGroupsButton.Appearance.Options.UseForeColor = True
        Me.removeGroupsButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.removeGroupsButton.Icon = Nothing
        Me.removeGroupsButton.Location = New System.Drawing.Point(21, 19)
        Me.removeGroupsButton.LookAndFeel.SkinName = "Money Twins"
        Me.removeGroupsButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.removeGroupsButton.Name = "iiii"
        Me.removeGroupsButton.Size = New System.Drawing.Size(327, 27)
        Me.removeGroupsButton.TabIndex = 5
        Me.removeGroupsButton.Text = [Shared].Translate("Remove Extra Groups", 1561)
        Me.removeGroupsButton.Launcher = Nothing
        AddHandler Me.removeGroupsButton.Click, AddressOf Me.removeGroupsButton_Click
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.setupPanel)
        Me.Controls.Add(Me.tree)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.barDockControl3)
        Me.Controls.Add(Me.barDockControl4)
        Me.Controls.Add(Me.barDockControl2)
        Me.Controls.Add(Me.barDockControl1)
        Me.Name = "Tasks"
        Me.Size = New System.Drawing.Size(863, 719)
        Me.Controls.SetChildIndex(Me.barDockControl1, 0)
        Me.Controls.SetChildIndex(Me.barDockControl2, 0)
        Me.Controls.SetChildIndex(Me.barDockControl4, 0)
        Me.Controls.SetChildIndex(Me.barDockControl3, 0)
        Me.Controls.SetChildIndex(Me.barDockControlTop, 0)
        Me.Controls.SetChildIndex(Me.barDockControlBottom, 0)
        Me.Controls.SetChildIndex(Me.barDockControlRight, 0)
        Me.Controls.SetChildIndex(Me.barDockControlLeft, 0)
        Me.Controls.SetChildIndex(Me.tree, 0)
        Me.Controls.SetChildIndex(Me.setupPanel, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        CType(Me.barManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barAndDockingController.Controller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.setupPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.setupPanel.ResumeLayout(False)
        CType(Me.setupWallpapers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.setupWallpapers.ResumeLayout(False)
        CType(Me.setupPicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.initsGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.initsGrp.ResumeLayout(False)
        CType(Me._wallpaperPicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wallpaperOptionsBox.ResumeLayout(False)
        Me.wallpapersContainer.ResumeLayout(False)
        Me.netFoldersContainer.ResumeLayout(False)
        Me.secondaryBarBox.ResumeLayout(False)
        Me.extraGroupsBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
