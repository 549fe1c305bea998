Imports Localizator

Partial Class FolderListForm
    Inherits SlidingLabelPanel

    '''<summary>
    '''Required designer variable.
    '''</summary>
    Private components As System.ComponentModel.IContainer = Nothing

    '''<summary>
    '''Clean up any resources being used.
    '''</summary>
    '''<param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FolderListForm))
        Me._fileList = New System.Windows.Forms.ListView()
        Me.nameColumn = New System.Windows.Forms.ColumnHeader()
        Me.command = New System.Windows.Forms.ColumnHeader()
        Me.key = New System.Windows.Forms.ColumnHeader()
        Me.UserId = New System.Windows.Forms.ColumnHeader()
        Me.fbdFastAccess = New System.Windows.Forms.FolderBrowserDialog()
        Me.imlFastAccess = New System.Windows.Forms.ImageList(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.tbEdit = New DevExpress.XtraBars.Bar()
        Me.tbAdd = New DevExpress.XtraBars.BarButtonItem()
        Me.tbBrowse = New DevExpress.XtraBars.BarButtonItem()
        Me.mmMainMenu = New DevExpress.XtraBars.Bar()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.tbDelete = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(798, 18)
        '
        '_fileList
        '
        Me._fileList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.nameColumn, Me.command, Me.key, Me.UserId})
        Me._fileList.Dock = System.Windows.Forms.DockStyle.Fill
        Me._fileList.ForeColor = System.Drawing.Color.Navy
        Me._fileList.FullRowSelect = True
        Me._fileList.GridLines = True
        Me._fileList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me._fileList.Location = New System.Drawing.Point(0, 67)
        Me._fileList.MultiSelect = False
        Me._fileList.Name = ""
        Me._fileList.Size = New System.Drawing.Size(798, 325)
        Me._fileList.TabIndex = 93
        Me._fileList.UseCompatibleStateImageBehavior = False
        Me._fileList.View = System.Windows.Forms.View.Details
        '
        'nameColumn
        '
        Me.nameColumn.Text = [Shared].Translate("", 1654)
        Me.nameColumn.Width = 150
        '
        'command
        '
        Me.command.Text = [Shared].Translate("", 1655)
        Me.command.Width = 548
        '
        'key
        '
        Me.key.Text = [Shared].Translate("", 1654)
        Me.key.Width = 0
        '
        'UserId
        '
        Me.UserId.Text = [Shared].Translate("", 1656)
        Me.UserId.Width = 0
        '
        'imlFastAccess
        '
        Me.imlFastAccess.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imlFastAccess.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlFastAccess.TransparentColor = System.Drawing.Color.Transparent
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.tbEdit, Me.mmMainMenu})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.BarDockControl1)
        Me.BarManager1.DockControls.Add(Me.BarDockControl2)
        Me.BarManager1.DockControls.Add(Me.BarDockControl3)
        Me.BarManager1.DockControls.Add(Me.BarDockControl4)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbAdd, Me.tbDelete, Me.tbBrowse})
        Me.BarManager1.MainMenu = Me.mmMainMenu
        Me.BarManager1.MaxItemId = 3
        '
        'tbEdit
        '
        Me.tbEdit.BarName = [Shared].Translate("", 1081)
        Me.tbEdit.DockCol = 0
        Me.tbEdit.DockRow = 1
        Me.tbEdit.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.tbEdit.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbAdd, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbBrowse, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.tbEdit.Text = [Shared].Translate("", 1081)
        '
        'tbAdd
        '
        Me.tbAdd.Caption = [Shared].Translate("", 1652)
        Me.tbAdd.Glyph = CType(resources.GetObject(""), System.Drawing.Image)
        Me.tbAdd.Id = 0
        Me.tbAdd.Name = ""
        '
        'tbBrowse
        '
        Me.tbBrowse.Caption = [Shared].Translate("", 1653)
        Me.tbBrowse.Glyph = CType(resources.GetObject(""), System.Drawing.Image)
        Me.tbBrowse.Id = 2
        Me.tbBrowse.Name = ""
        '
        'mmMainMenu
        '
        Me.mmMainMenu.BarName = [Shared].Translate("", 1252)
        Me.mmMainMenu.DockCol = 0
        Me.mmMainMenu.DockRow = 0
        Me.mmMainMenu.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.mmMainMenu.OptionsBar.MultiLine = True
        Me.mmMainMenu.OptionsBar.UseWholeRow = True
        Me.mmMainMenu.Text = [Shared].Translate("", 1252)
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.LookAndFeel.SkinName = ""
        Me.BarAndDockingController1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'tbDelete
        '
        Me.tbDelete.Caption = [Shared].Translate("", 1657)
        Me.tbDelete.Id = 1
        Me.tbDelete.Name = ""
        '
        'FolderListForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me._fileList)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Name = ""
        Me.Size = New System.Drawing.Size(798, 392)
        Me.Controls.SetChildIndex(Me.BarDockControl1, 0)
        Me.Controls.SetChildIndex(Me.BarDockControl2, 0)
        Me.Controls.SetChildIndex(Me.BarDockControl4, 0)
        Me.Controls.SetChildIndex(Me.BarDockControl3, 0)
        Me.Controls.SetChildIndex(Me._fileList, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents _fileList As System.Windows.Forms.ListView
    Private WithEvents nameColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents command As System.Windows.Forms.ColumnHeader
    Private WithEvents key As System.Windows.Forms.ColumnHeader
    Private WithEvents UserId As System.Windows.Forms.ColumnHeader
    Private WithEvents fbdFastAccess As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents imlFastAccess As System.Windows.Forms.ImageList
    Private WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Private WithEvents tbEdit As DevExpress.XtraBars.Bar
    Private WithEvents mmMainMenu As DevExpress.XtraBars.Bar
    Private WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Private WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Private WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Private WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Private WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Private WithEvents tbAdd As DevExpress.XtraBars.BarButtonItem
    Private WithEvents tbBrowse As DevExpress.XtraBars.BarButtonItem
    Private WithEvents tbDelete As DevExpress.XtraBars.BarButtonItem
    Private WithEvents cmsMultiConvert As System.Windows.Forms.ContextMenuStrip
End Class
