Partial Class SystemInfoForm
    Inherits SlidingLabelPanel

#Region "Components"

    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not components Is Nothing AndAlso disposing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.PortsGroup = New DevExpress.XtraEditors.GroupControl()
        Me.PortsTable = New System.Windows.Forms.TableLayoutPanel()
        Me.ControllerModeEdit = New DevExpress.XtraEditors.TextEdit()
        Me.AddressRangeEdit = New DevExpress.XtraEditors.TextEdit()
        Me.IrqEdit = New DevExpress.XtraEditors.TextEdit()
        Me.IrqLabel = New System.Windows.Forms.Label()
        Me.BusLabel = New System.Windows.Forms.Label()
        Me.BusEdit = New DevExpress.XtraEditors.TextEdit()
        Me.MainPortsLabel = New System.Windows.Forms.Label()
        Me.MainPortsEdit = New DevExpress.XtraEditors.TextEdit()
        Me.DmaLabel = New System.Windows.Forms.Label()
        Me.DmaEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ParallelPortsEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ComPortsEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TypeLabel = New System.Windows.Forms.Label()
        Me.SlotLabel = New System.Windows.Forms.Label()
        Me.ComPortsLabel = New System.Windows.Forms.Label()
        Me.ParallelPortsLabel = New System.Windows.Forms.Label()
        Me.TypeEdit = New DevExpress.XtraEditors.TextEdit()
        Me.SlotEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ParallelLabel = New System.Windows.Forms.Label()
        Me.ParallelEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ComLabel = New System.Windows.Forms.Label()
        Me.ComEdit = New DevExpress.XtraEditors.TextEdit()
        Me.AddressRangeLabel = New System.Windows.Forms.Label()
        Me.ControllerModeLabel = New System.Windows.Forms.Label()
        Me.DisplayGroup = New DevExpress.XtraEditors.GroupControl()
        Me.DisplayTable = New System.Windows.Forms.TableLayoutPanel()
        Me.AdapterLabel = New System.Windows.Forms.Label()
        Me.AdapterEdit = New DevExpress.XtraEditors.TextEdit()
        Me.DisplayMainPortsLabel = New System.Windows.Forms.Label()
        Me.DisplayMainPortsEdit = New DevExpress.XtraEditors.TextEdit()
        Me.BiosCompatLabel = New System.Windows.Forms.Label()
        Me.BiosCompatEdit = New DevExpress.XtraEditors.TextEdit()
        Me.DisplayParallelPortsEdit = New DevExpress.XtraEditors.TextEdit()
        Me.DisplayComPortsEdit = New DevExpress.XtraEditors.TextEdit()
        Me.DisplayBusLabel = New System.Windows.Forms.Label()
        Me.ConnectorLabel = New System.Windows.Forms.Label()
        Me.DisplayComPortsLabel = New System.Windows.Forms.Label()
        Me.DisplayParallelPortsLabel = New System.Windows.Forms.Label()
        Me.DisplayBusEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ConnectorEdit = New DevExpress.XtraEditors.TextEdit()
        Me.DisplayParallelLabel = New System.Windows.Forms.Label()
        Me.DisplayParallelEdit = New DevExpress.XtraEditors.TextEdit()
        Me.DisplayComLabel = New System.Windows.Forms.Label()
        Me.DisplayComEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ComputerGroup = New DevExpress.XtraEditors.GroupControl()
        Me.ComputerTable = New System.Windows.Forms.TableLayoutPanel()
        Me.RoleEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ManufacturerLabel = New System.Windows.Forms.Label()
        Me.CommentEdit = New DevExpress.XtraEditors.TextEdit()
        Me.RoleLabel = New System.Windows.Forms.Label()
        Me.BiosVersionEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ManufacturerEdit = New DevExpress.XtraEditors.TextEdit()
        Me.SystemModelLabel = New System.Windows.Forms.Label()
        Me.CommentLabel = New System.Windows.Forms.Label()
        Me.SystemModelEdit = New DevExpress.XtraEditors.TextEdit()
        Me.PrefixSuffixEdit = New DevExpress.XtraEditors.TextEdit()
        Me.BiosVersionLabel = New System.Windows.Forms.Label()
        Me.SmbiosSerialLabel = New System.Windows.Forms.Label()
        Me.PrefixSuffixLabel = New System.Windows.Forms.Label()
        Me.SmbiosSerialEdit = New DevExpress.XtraEditors.TextEdit()
        Me.SerialNumberEdit = New DevExpress.XtraEditors.TextEdit()
        Me.BaseBoardEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ModelLabel = New System.Windows.Forms.Label()
        Me.RegSerialLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.BaseBoardLabel = New System.Windows.Forms.Label()
        Me.SerialNumberLabel = New System.Windows.Forms.Label()
        Me.ModelEdit = New DevExpress.XtraEditors.TextEdit()
        Me.RegSerialEdit = New DevExpress.XtraEditors.TextEdit()
        Me.VersionEdit = New DevExpress.XtraEditors.TextEdit()
        Me.MainDockManager = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.DockingController = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.MainPanel.SuspendLayout()
        CType(Me.PortsGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PortsGroup.SuspendLayout()
        Me.PortsTable.SuspendLayout()
        CType(Me.ControllerModeEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddressRangeEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IrqEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BusEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainPortsEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DmaEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParallelPortsEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComPortsEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SlotEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParallelEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisplayGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DisplayGroup.SuspendLayout()
        Me.DisplayTable.SuspendLayout()
        CType(Me.AdapterEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisplayMainPortsEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BiosCompatEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisplayParallelPortsEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisplayComPortsEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisplayBusEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectorEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisplayParallelEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisplayComEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComputerGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ComputerGroup.SuspendLayout()
        Me.ComputerTable.SuspendLayout()
        CType(Me.RoleEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BiosVersionEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManufacturerEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SystemModelEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrefixSuffixEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmbiosSerialEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialNumberEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaseBoardEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModelEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegSerialEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VersionEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainDockManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockingController, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(888, 18)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PortsGroup)
        Me.MainPanel.Controls.Add(Me.DisplayGroup)
        Me.MainPanel.Controls.Add(Me.ComputerGroup)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "hr"
        Me.MainPanel.Size = New System.Drawing.Size(888, 408)
        Me.MainPanel.TabIndex = 5
        '
        'PortsGroup
        '
        Me.PortsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PortsGroup.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PortsGroup.Appearance.Options.UseBackColor = True
        Me.PortsGroup.Controls.Add(Me.PortsTable)
        Me.PortsGroup.Location = New System.Drawing.Point(3, 268)
        Me.PortsGroup.LookAndFeel.SkinName = "Lilian"
        Me.PortsGroup.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PortsGroup.Name = "aw"
        Me.PortsGroup.Size = New System.Drawing.Size(882, 137)
        Me.PortsGroup.TabIndex = 1
        Me.PortsGroup.Text = Localizator.[Shared].Translate("Diagnostics", 1482)
        '
        'PortsTable
        '
        Me.PortsTable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PortsTable.ColumnCount = 6
        Me.PortsTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.PortsTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.PortsTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.PortsTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.PortsTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.PortsTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.PortsTable.Controls.Add(Me.ControllerModeEdit, 5, 3)
        Me.PortsTable.Controls.Add(Me.AddressRangeEdit, 3, 3)
        Me.PortsTable.Controls.Add(Me.IrqEdit, 1, 3)
        Me.PortsTable.Controls.Add(Me.IrqLabel, 0, 3)
        Me.PortsTable.Controls.Add(Me.BusLabel, 0, 0)
        Me.PortsTable.Controls.Add(Me.BusEdit, 1, 0)
        Me.PortsTable.Controls.Add(Me.MainPortsLabel, 2, 0)
        Me.PortsTable.Controls.Add(Me.MainPortsEdit, 3, 0)
        Me.PortsTable.Controls.Add(Me.DmaLabel, 4, 0)
        Me.PortsTable.Controls.Add(Me.DmaEdit, 5, 0)
        Me.PortsTable.Controls.Add(Me.ParallelPortsEdit, 3, 2)
        Me.PortsTable.Controls.Add(Me.ComPortsEdit, 3, 1)
        Me.PortsTable.Controls.Add(Me.TypeLabel, 0, 1)
        Me.PortsTable.Controls.Add(Me.SlotLabel, 0, 2)
        Me.PortsTable.Controls.Add(Me.ComPortsLabel, 2, 1)
        Me.PortsTable.Controls.Add(Me.ParallelPortsLabel, 2, 2)
        Me.PortsTable.Controls.Add(Me.TypeEdit, 1, 1)
        Me.PortsTable.Controls.Add(Me.SlotEdit, 1, 2)
        Me.PortsTable.Controls.Add(Me.ParallelLabel, 4, 2)
        Me.PortsTable.Controls.Add(Me.ParallelEdit, 5, 2)
        Me.PortsTable.Controls.Add(Me.ComLabel, 4, 1)
        Me.PortsTable.Controls.Add(Me.ComEdit, 5, 1)
        Me.PortsTable.Controls.Add(Me.AddressRangeLabel, 2, 3)
        Me.PortsTable.Controls.Add(Me.ControllerModeLabel, 4, 3)
        Me.PortsTable.Location = New System.Drawing.Point(3, 23)
        Me.PortsTable.Name = "ax"
        Me.PortsTable.RowCount = 4
        Me.PortsTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.PortsTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.PortsTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.PortsTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.PortsTable.Size = New System.Drawing.Size(874, 109)
        Me.PortsTable.TabIndex = 2
        '
        'ControllerModeEdit
        '
        Me.ControllerModeEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ControllerModeEdit.Location = New System.Drawing.Point(728, 84)
        Me.ControllerModeEdit.Name = "bg"
        Me.ControllerModeEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ControllerModeEdit.Properties.Appearance.Options.UseBackColor = True
        Me.ControllerModeEdit.Properties.ReadOnly = True
        Me.ControllerModeEdit.Size = New System.Drawing.Size(143, 20)
        Me.ControllerModeEdit.TabIndex = 25
        '
        'AddressRangeEdit
        '
        Me.AddressRangeEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddressRangeEdit.Location = New System.Drawing.Point(438, 84)
        Me.AddressRangeEdit.Name = "bh"
        Me.AddressRangeEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.AddressRangeEdit.Properties.Appearance.Options.UseBackColor = True
        Me.AddressRangeEdit.Properties.ReadOnly = True
        Me.AddressRangeEdit.Size = New System.Drawing.Size(139, 20)
        Me.AddressRangeEdit.TabIndex = 24
        '
        'IrqEdit
        '
        Me.IrqEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IrqEdit.Location = New System.Drawing.Point(148, 84)
        Me.IrqEdit.Name = "bi"
        Me.IrqEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.IrqEdit.Properties.Appearance.Options.UseBackColor = True
        Me.IrqEdit.Properties.ReadOnly = True
        Me.IrqEdit.Size = New System.Drawing.Size(139, 20)
        Me.IrqEdit.TabIndex = 23
        '
        'IrqLabel
        '
        Me.IrqLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IrqLabel.Location = New System.Drawing.Point(3, 81)
        Me.IrqLabel.Name = "bj"
        Me.IrqLabel.Size = New System.Drawing.Size(139, 23)
        Me.IrqLabel.TabIndex = 6
        Me.IrqLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1483)
        Me.IrqLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BusLabel
        '
        Me.BusLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BusLabel.Location = New System.Drawing.Point(3, 0)
        Me.BusLabel.Name = "ay"
        Me.BusLabel.Size = New System.Drawing.Size(139, 23)
        Me.BusLabel.TabIndex = 0
        Me.BusLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1484)
        Me.BusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BusEdit
        '
        Me.BusEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BusEdit.Location = New System.Drawing.Point(148, 3)
        Me.BusEdit.Name = "az"
        Me.BusEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BusEdit.Properties.Appearance.Options.UseBackColor = True
        Me.BusEdit.Properties.ReadOnly = True
        Me.BusEdit.Size = New System.Drawing.Size(139, 20)
        Me.BusEdit.TabIndex = 2
        '
        'MainPortsLabel
        '
        Me.MainPortsLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainPortsLabel.Location = New System.Drawing.Point(293, 0)
        Me.MainPortsLabel.Name = "a0"
        Me.MainPortsLabel.Size = New System.Drawing.Size(139, 23)
        Me.MainPortsLabel.TabIndex = 9
        Me.MainPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1485)
        Me.MainPortsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MainPortsEdit
        '
        Me.MainPortsEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPortsEdit.Location = New System.Drawing.Point(438, 3)
        Me.MainPortsEdit.Name = "a1"
        Me.MainPortsEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MainPortsEdit.Properties.Appearance.Options.UseBackColor = True
        Me.MainPortsEdit.Properties.ReadOnly = True
        Me.MainPortsEdit.Size = New System.Drawing.Size(139, 20)
        Me.MainPortsEdit.TabIndex = 10
        '
        'DmaLabel
        '
        Me.DmaLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DmaLabel.Location = New System.Drawing.Point(583, 0)
        Me.DmaLabel.Name = "a2"
        Me.DmaLabel.Size = New System.Drawing.Size(139, 23)
        Me.DmaLabel.TabIndex = 17
        Me.DmaLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1486)
        Me.DmaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DmaEdit
        '
        Me.DmaEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DmaEdit.Location = New System.Drawing.Point(728, 3)
        Me.DmaEdit.Name = "a3"
        Me.DmaEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.DmaEdit.Properties.Appearance.Options.UseBackColor = True
        Me.DmaEdit.Properties.ReadOnly = True
        Me.DmaEdit.Size = New System.Drawing.Size(143, 20)
        Me.DmaEdit.TabIndex = 18
        '
        'ParallelPortsEdit
        '
        Me.ParallelPortsEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ParallelPortsEdit.Location = New System.Drawing.Point(438, 57)
        Me.ParallelPortsEdit.Name = "a4"
        Me.ParallelPortsEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ParallelPortsEdit.Properties.Appearance.Options.UseBackColor = True
        Me.ParallelPortsEdit.Properties.ReadOnly = True
        Me.ParallelPortsEdit.Size = New System.Drawing.Size(139, 20)
        Me.ParallelPortsEdit.TabIndex = 12
        '
        'ComPortsEdit
        '
        Me.ComPortsEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComPortsEdit.Location = New System.Drawing.Point(438, 30)
        Me.ComPortsEdit.Name = "a5"
        Me.ComPortsEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ComPortsEdit.Properties.Appearance.Options.UseBackColor = True
        Me.ComPortsEdit.Properties.ReadOnly = True
        Me.ComPortsEdit.Size = New System.Drawing.Size(139, 20)
        Me.ComPortsEdit.TabIndex = 14
        '
        'TypeLabel
        '
        Me.TypeLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TypeLabel.Location = New System.Drawing.Point(3, 27)
        Me.TypeLabel.Name = "a6"
        Me.TypeLabel.Size = New System.Drawing.Size(139, 23)
        Me.TypeLabel.TabIndex = 3
        Me.TypeLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1487)
        Me.TypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SlotLabel
        '
        Me.SlotLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SlotLabel.Location = New System.Drawing.Point(3, 54)
        Me.SlotLabel.Name = "a7"
        Me.SlotLabel.Size = New System.Drawing.Size(139, 23)
        Me.SlotLabel.TabIndex = 5
        Me.SlotLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1488)
        Me.SlotLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComPortsLabel
        '
        Me.ComPortsLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComPortsLabel.Location = New System.Drawing.Point(293, 27)
        Me.ComPortsLabel.Name = "a8"
        Me.ComPortsLabel.Size = New System.Drawing.Size(139, 23)
        Me.ComPortsLabel.TabIndex = 13
        Me.ComPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1489)
        Me.ComPortsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ParallelPortsLabel
        '
        Me.ParallelPortsLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ParallelPortsLabel.Location = New System.Drawing.Point(293, 54)
        Me.ParallelPortsLabel.Name = "a9"
        Me.ParallelPortsLabel.Size = New System.Drawing.Size(139, 23)
        Me.ParallelPortsLabel.TabIndex = 11
        Me.ParallelPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1490)
        Me.ParallelPortsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TypeEdit
        '
        Me.TypeEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TypeEdit.Location = New System.Drawing.Point(148, 30)
        Me.TypeEdit.Name = "ba"
        Me.TypeEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TypeEdit.Properties.Appearance.Options.UseBackColor = True
        Me.TypeEdit.Properties.ReadOnly = True
        Me.TypeEdit.Size = New System.Drawing.Size(139, 20)
        Me.TypeEdit.TabIndex = 4
        '
        'SlotEdit
        '
        Me.SlotEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SlotEdit.Location = New System.Drawing.Point(148, 57)
        Me.SlotEdit.Name = "bb"
        Me.SlotEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SlotEdit.Properties.Appearance.Options.UseBackColor = True
        Me.SlotEdit.Properties.ReadOnly = True
        Me.SlotEdit.Size = New System.Drawing.Size(139, 20)
        Me.SlotEdit.TabIndex = 6
        '
        'ParallelLabel
        '
        Me.ParallelLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ParallelLabel.Location = New System.Drawing.Point(583, 54)
        Me.ParallelLabel.Name = "bc"
        Me.ParallelLabel.Size = New System.Drawing.Size(139, 23)
        Me.ParallelLabel.TabIndex = 19
        Me.ParallelLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1491)
        Me.ParallelLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ParallelEdit
        '
        Me.ParallelEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ParallelEdit.Location = New System.Drawing.Point(728, 57)
        Me.ParallelEdit.Name = "bd"
        Me.ParallelEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ParallelEdit.Properties.Appearance.Options.UseBackColor = True
        Me.ParallelEdit.Properties.ReadOnly = True
        Me.ParallelEdit.Size = New System.Drawing.Size(143, 20)
        Me.ParallelEdit.TabIndex = 20
        '
        'ComLabel
        '
        Me.ComLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComLabel.Location = New System.Drawing.Point(583, 27)
        Me.ComLabel.Name = "be"
        Me.ComLabel.Size = New System.Drawing.Size(139, 23)
        Me.ComLabel.TabIndex = 7
        Me.ComLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1492)
        Me.ComLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComEdit
        '
        Me.ComEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComEdit.Location = New System.Drawing.Point(728, 30)
        Me.ComEdit.Name = "bf"
        Me.ComEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ComEdit.Properties.Appearance.Options.UseBackColor = True
        Me.ComEdit.Properties.ReadOnly = True
        Me.ComEdit.Size = New System.Drawing.Size(143, 20)
        Me.ComEdit.TabIndex = 8
        '
        'AddressRangeLabel
        '
        Me.AddressRangeLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddressRangeLabel.Location = New System.Drawing.Point(293, 81)
        Me.AddressRangeLabel.Name = "bk"
        Me.AddressRangeLabel.Size = New System.Drawing.Size(139, 23)
        Me.AddressRangeLabel.TabIndex = 21
        Me.AddressRangeLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1493)
        Me.AddressRangeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ControllerModeLabel
        '
        Me.ControllerModeLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ControllerModeLabel.Location = New System.Drawing.Point(583, 81)
        Me.ControllerModeLabel.Name = "bl"
        Me.ControllerModeLabel.Size = New System.Drawing.Size(139, 23)
        Me.ControllerModeLabel.TabIndex = 22
        Me.ControllerModeLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1494)
        Me.ControllerModeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DisplayGroup
        '
        Me.DisplayGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DisplayGroup.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DisplayGroup.Appearance.Options.UseBackColor = True
        Me.DisplayGroup.Controls.Add(Me.DisplayTable)
        Me.DisplayGroup.Location = New System.Drawing.Point(3, 157)
        Me.DisplayGroup.LookAndFeel.SkinName = "Lilian"
        Me.DisplayGroup.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DisplayGroup.Name = "ac"
        Me.DisplayGroup.Size = New System.Drawing.Size(882, 108)
        Me.DisplayGroup.TabIndex = 3
        Me.DisplayGroup.Text = Localizator.[Shared].Translate("Diagnostics", 1495)
        '
        'DisplayTable
        '
        Me.DisplayTable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DisplayTable.ColumnCount = 6
        Me.DisplayTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.DisplayTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.DisplayTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.DisplayTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.DisplayTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.DisplayTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.DisplayTable.Controls.Add(Me.AdapterLabel, 0, 0)
        Me.DisplayTable.Controls.Add(Me.AdapterEdit, 1, 0)
        Me.DisplayTable.Controls.Add(Me.DisplayMainPortsLabel, 2, 0)
        Me.DisplayTable.Controls.Add(Me.DisplayMainPortsEdit, 3, 0)
        Me.DisplayTable.Controls.Add(Me.BiosCompatLabel, 4, 0)
        Me.DisplayTable.Controls.Add(Me.BiosCompatEdit, 5, 0)
        Me.DisplayTable.Controls.Add(Me.DisplayParallelPortsEdit, 3, 2)
        Me.DisplayTable.Controls.Add(Me.DisplayComPortsEdit, 3, 1)
        Me.DisplayTable.Controls.Add(Me.DisplayBusLabel, 0, 1)
        Me.DisplayTable.Controls.Add(Me.ConnectorLabel, 0, 2)
        Me.DisplayTable.Controls.Add(Me.DisplayComPortsLabel, 2, 1)
        Me.DisplayTable.Controls.Add(Me.DisplayParallelPortsLabel, 2, 2)
        Me.DisplayTable.Controls.Add(Me.DisplayBusEdit, 1, 1)
        Me.DisplayTable.Controls.Add(Me.ConnectorEdit, 1, 2)
        Me.DisplayTable.Controls.Add(Me.DisplayParallelLabel, 4, 2)
        Me.DisplayTable.Controls.Add(Me.DisplayParallelEdit, 5, 2)
        Me.DisplayTable.Controls.Add(Me.DisplayComLabel, 4, 1)
        Me.DisplayTable.Controls.Add(Me.DisplayComEdit, 5, 1)
        Me.DisplayTable.Location = New System.Drawing.Point(3, 24)
        Me.DisplayTable.Name = "ad"
        Me.DisplayTable.RowCount = 3
        Me.DisplayTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.DisplayTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.DisplayTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.DisplayTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.DisplayTable.Size = New System.Drawing.Size(874, 81)
        Me.DisplayTable.TabIndex = 2
        '
        'AdapterLabel
        '
        Me.AdapterLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AdapterLabel.Location = New System.Drawing.Point(3, 0)
        Me.AdapterLabel.Name = "ae"
        Me.AdapterLabel.Size = New System.Drawing.Size(139, 23)
        Me.AdapterLabel.TabIndex = 0
        Me.AdapterLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1496)
        Me.AdapterLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AdapterEdit
        '
        Me.AdapterEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdapterEdit.Location = New System.Drawing.Point(148, 3)
        Me.AdapterEdit.Name = "af"
        Me.AdapterEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.AdapterEdit.Properties.Appearance.Options.UseBackColor = True
        Me.AdapterEdit.Properties.ReadOnly = True
        Me.AdapterEdit.Size = New System.Drawing.Size(139, 20)
        Me.AdapterEdit.TabIndex = 2
        '
        'DisplayMainPortsLabel
        '
        Me.DisplayMainPortsLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DisplayMainPortsLabel.Location = New System.Drawing.Point(293, 0)
        Me.DisplayMainPortsLabel.Name = "ag"
        Me.DisplayMainPortsLabel.Size = New System.Drawing.Size(139, 23)
        Me.DisplayMainPortsLabel.TabIndex = 9
        Me.DisplayMainPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1485)
        Me.DisplayMainPortsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DisplayMainPortsEdit
        '
        Me.DisplayMainPortsEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DisplayMainPortsEdit.Location = New System.Drawing.Point(438, 3)
        Me.DisplayMainPortsEdit.Name = "ah"
        Me.DisplayMainPortsEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.DisplayMainPortsEdit.Properties.Appearance.Options.UseBackColor = True
        Me.DisplayMainPortsEdit.Properties.ReadOnly = True
        Me.DisplayMainPortsEdit.Size = New System.Drawing.Size(139, 20)
        Me.DisplayMainPortsEdit.TabIndex = 10
        '
        'BiosCompatLabel
        '
        Me.BiosCompatLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BiosCompatLabel.Location = New System.Drawing.Point(583, 0)
        Me.BiosCompatLabel.Name = "aj"
        Me.BiosCompatLabel.Size = New System.Drawing.Size(139, 23)
        Me.BiosCompatLabel.TabIndex = 17
        Me.BiosCompatLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1497)
        Me.BiosCompatLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BiosCompatEdit
        '
        Me.BiosCompatEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BiosCompatEdit.Location = New System.Drawing.Point(728, 3)
        Me.BiosCompatEdit.Name = "al"
        Me.BiosCompatEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BiosCompatEdit.Properties.Appearance.Options.UseBackColor = True
        Me.BiosCompatEdit.Properties.ReadOnly = True
        Me.BiosCompatEdit.Size = New System.Drawing.Size(143, 20)
        Me.BiosCompatEdit.TabIndex = 18
        '
        'DisplayParallelPortsEdit
        '
        Me.DisplayParallelPortsEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DisplayParallelPortsEdit.Location = New System.Drawing.Point(438, 57)
        Me.DisplayParallelPortsEdit.Name = "am"
        Me.DisplayParallelPortsEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.DisplayParallelPortsEdit.Properties.Appearance.Options.UseBackColor = True
        Me.DisplayParallelPortsEdit.Properties.ReadOnly = True
        Me.DisplayParallelPortsEdit.Size = New System.Drawing.Size(139, 20)
        Me.DisplayParallelPortsEdit.TabIndex = 12
        '
        'DisplayComPortsEdit
        '
        Me.DisplayComPortsEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DisplayComPortsEdit.Location = New System.Drawing.Point(438, 30)
        Me.DisplayComPortsEdit.Name = "an"
        Me.DisplayComPortsEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.DisplayComPortsEdit.Properties.Appearance.Options.UseBackColor = True
        Me.DisplayComPortsEdit.Properties.ReadOnly = True
        Me.DisplayComPortsEdit.Size = New System.Drawing.Size(139, 20)
        Me.DisplayComPortsEdit.TabIndex = 14
        '
        'DisplayBusLabel
        '
        Me.DisplayBusLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DisplayBusLabel.Location = New System.Drawing.Point(3, 27)
        Me.DisplayBusLabel.Name = "ao"
        Me.DisplayBusLabel.Size = New System.Drawing.Size(139, 23)
        Me.DisplayBusLabel.TabIndex = 3
        Me.DisplayBusLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1498)
        Me.DisplayBusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ConnectorLabel
        '
        Me.ConnectorLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConnectorLabel.Location = New System.Drawing.Point(3, 54)
        Me.ConnectorLabel.Name = "ap"
        Me.ConnectorLabel.Size = New System.Drawing.Size(139, 23)
        Me.ConnectorLabel.TabIndex = 5
        Me.ConnectorLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1499)
        Me.ConnectorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DisplayComPortsLabel
        '
        Me.DisplayComPortsLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DisplayComPortsLabel.Location = New System.Drawing.Point(293, 27)
        Me.DisplayComPortsLabel.Name = "ar"
        Me.DisplayComPortsLabel.Size = New System.Drawing.Size(139, 23)
        Me.DisplayComPortsLabel.TabIndex = 13
        Me.DisplayComPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1500)
        Me.DisplayComPortsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DisplayParallelPortsLabel
        '
        Me.DisplayParallelPortsLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DisplayParallelPortsLabel.Location = New System.Drawing.Point(293, 54)
        Me.DisplayParallelPortsLabel.Name = "as"
        Me.DisplayParallelPortsLabel.Size = New System.Drawing.Size(139, 23)
        Me.DisplayParallelPortsLabel.TabIndex = 11
        Me.DisplayParallelPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1501)
        Me.DisplayParallelPortsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DisplayBusEdit
        '
        Me.DisplayBusEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DisplayBusEdit.Location = New System.Drawing.Point(148, 30)
        Me.DisplayBusEdit.Name = "at"
        Me.DisplayBusEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.DisplayBusEdit.Properties.Appearance.Options.UseBackColor = True
        Me.DisplayBusEdit.Properties.ReadOnly = True
        Me.DisplayBusEdit.Size = New System.Drawing.Size(139, 20)
        Me.DisplayBusEdit.TabIndex = 4
        '
        'ConnectorEdit
        '
        Me.ConnectorEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ConnectorEdit.Location = New System.Drawing.Point(148, 57)
        Me.ConnectorEdit.Name = "au"
        Me.ConnectorEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ConnectorEdit.Properties.Appearance.Options.UseBackColor = True
        Me.ConnectorEdit.Properties.ReadOnly = True
        Me.ConnectorEdit.Size = New System.Drawing.Size(139, 20)
        Me.ConnectorEdit.TabIndex = 6
        '
        'DisplayParallelLabel
        '
        Me.DisplayParallelLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DisplayParallelLabel.Location = New System.Drawing.Point(583, 54)
        Me.DisplayParallelLabel.Name = "ak"
        Me.DisplayParallelLabel.Size = New System.Drawing.Size(139, 23)
        Me.DisplayParallelLabel.TabIndex = 19
        Me.DisplayParallelLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1491)
        Me.DisplayParallelLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DisplayParallelEdit
        '
        Me.DisplayParallelEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DisplayParallelEdit.Location = New System.Drawing.Point(728, 57)
        Me.DisplayParallelEdit.Name = "ai"
        Me.DisplayParallelEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.DisplayParallelEdit.Properties.Appearance.Options.UseBackColor = True
        Me.DisplayParallelEdit.Properties.ReadOnly = True
        Me.DisplayParallelEdit.Size = New System.Drawing.Size(143, 20)
        Me.DisplayParallelEdit.TabIndex = 20
        '
        'DisplayComLabel
        '
        Me.DisplayComLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DisplayComLabel.Location = New System.Drawing.Point(583, 27)
        Me.DisplayComLabel.Name = "aq"
        Me.DisplayComLabel.Size = New System.Drawing.Size(139, 23)
        Me.DisplayComLabel.TabIndex = 7
        Me.DisplayComLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1502)
        Me.DisplayComLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DisplayComEdit
        '
        Me.DisplayComEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DisplayComEdit.Location = New System.Drawing.Point(728, 30)
        Me.DisplayComEdit.Name = "av"
        Me.DisplayComEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.DisplayComEdit.Properties.Appearance.Options.UseBackColor = True
        Me.DisplayComEdit.Properties.ReadOnly = True
        Me.DisplayComEdit.Size = New System.Drawing.Size(143, 20)
        Me.DisplayComEdit.TabIndex = 8
        '
        'ComputerGroup
        '
        Me.ComputerGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComputerGroup.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ComputerGroup.Appearance.Options.UseBackColor = True
        Me.ComputerGroup.Controls.Add(Me.ComputerTable)
        Me.ComputerGroup.Location = New System.Drawing.Point(3, 20)
        Me.ComputerGroup.LookAndFeel.SkinName = "Lilian"
        Me.ComputerGroup.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComputerGroup.Name = "hu"
        Me.ComputerGroup.Size = New System.Drawing.Size(882, 135)
        Me.ComputerGroup.TabIndex = 0
        Me.ComputerGroup.Text = Localizator.[Shared].Translate("Diagnostics", 1503)
        '
        'ComputerTable
        '
        Me.ComputerTable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComputerTable.ColumnCount = 6
        Me.ComputerTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.ComputerTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.ComputerTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.ComputerTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.ComputerTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.ComputerTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.ComputerTable.Controls.Add(Me.RoleEdit, 5, 3)
        Me.ComputerTable.Controls.Add(Me.ManufacturerLabel, 0, 0)
        Me.ComputerTable.Controls.Add(Me.CommentEdit, 5, 2)
        Me.ComputerTable.Controls.Add(Me.RoleLabel, 4, 3)
        Me.ComputerTable.Controls.Add(Me.BiosVersionEdit, 5, 1)
        Me.ComputerTable.Controls.Add(Me.ManufacturerEdit, 1, 0)
        Me.ComputerTable.Controls.Add(Me.SystemModelLabel, 2, 0)
        Me.ComputerTable.Controls.Add(Me.CommentLabel, 4, 2)
        Me.ComputerTable.Controls.Add(Me.SystemModelEdit, 3, 0)
        Me.ComputerTable.Controls.Add(Me.PrefixSuffixEdit, 3, 3)
        Me.ComputerTable.Controls.Add(Me.BiosVersionLabel, 4, 1)
        Me.ComputerTable.Controls.Add(Me.SmbiosSerialLabel, 4, 0)
        Me.ComputerTable.Controls.Add(Me.PrefixSuffixLabel, 2, 3)
        Me.ComputerTable.Controls.Add(Me.SmbiosSerialEdit, 5, 0)
        Me.ComputerTable.Controls.Add(Me.SerialNumberEdit, 3, 2)
        Me.ComputerTable.Controls.Add(Me.BaseBoardEdit, 3, 1)
        Me.ComputerTable.Controls.Add(Me.ModelLabel, 0, 1)
        Me.ComputerTable.Controls.Add(Me.RegSerialLabel, 0, 2)
        Me.ComputerTable.Controls.Add(Me.VersionLabel, 0, 3)
        Me.ComputerTable.Controls.Add(Me.BaseBoardLabel, 2, 1)
        Me.ComputerTable.Controls.Add(Me.SerialNumberLabel, 2, 2)
        Me.ComputerTable.Controls.Add(Me.ModelEdit, 1, 1)
        Me.ComputerTable.Controls.Add(Me.RegSerialEdit, 1, 2)
        Me.ComputerTable.Controls.Add(Me.VersionEdit, 1, 3)
        Me.ComputerTable.Location = New System.Drawing.Point(3, 24)
        Me.ComputerTable.Name = "ab"
        Me.ComputerTable.RowCount = 4
        Me.ComputerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ComputerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ComputerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ComputerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ComputerTable.Size = New System.Drawing.Size(874, 109)
        Me.ComputerTable.TabIndex = 2
        '
        'RoleEdit
        '
        Me.RoleEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RoleEdit.Location = New System.Drawing.Point(728, 84)
        Me.RoleEdit.Name = "t"
        Me.RoleEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.RoleEdit.Properties.Appearance.Options.UseBackColor = True
        Me.RoleEdit.Properties.ReadOnly = True
        Me.RoleEdit.Size = New System.Drawing.Size(143, 20)
        Me.RoleEdit.TabIndex = 24
        '
        'ManufacturerLabel
        '
        Me.ManufacturerLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ManufacturerLabel.Location = New System.Drawing.Point(3, 0)
        Me.ManufacturerLabel.Name = "d"
        Me.ManufacturerLabel.Size = New System.Drawing.Size(139, 23)
        Me.ManufacturerLabel.TabIndex = 0
        Me.ManufacturerLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1504)
        Me.ManufacturerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CommentEdit
        '
        Me.CommentEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CommentEdit.Location = New System.Drawing.Point(728, 57)
        Me.CommentEdit.Name = "v"
        Me.CommentEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.CommentEdit.Properties.Appearance.Options.UseBackColor = True
        Me.CommentEdit.Properties.ReadOnly = True
        Me.CommentEdit.Size = New System.Drawing.Size(143, 20)
        Me.CommentEdit.TabIndex = 22
        '
        'RoleLabel
        '
        Me.RoleLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RoleLabel.Location = New System.Drawing.Point(583, 81)
        Me.RoleLabel.Name = "u"
        Me.RoleLabel.Size = New System.Drawing.Size(139, 23)
        Me.RoleLabel.TabIndex = 23
        Me.RoleLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1505)
        Me.RoleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BiosVersionEdit
        '
        Me.BiosVersionEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BiosVersionEdit.Location = New System.Drawing.Point(728, 30)
        Me.BiosVersionEdit.Name = "l"
        Me.BiosVersionEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BiosVersionEdit.Properties.Appearance.Options.UseBackColor = True
        Me.BiosVersionEdit.Properties.ReadOnly = True
        Me.BiosVersionEdit.Size = New System.Drawing.Size(143, 20)
        Me.BiosVersionEdit.TabIndex = 16
        '
        'ManufacturerEdit
        '
        Me.ManufacturerEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ManufacturerEdit.Location = New System.Drawing.Point(148, 3)
        Me.ManufacturerEdit.Name = "e"
        Me.ManufacturerEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ManufacturerEdit.Properties.Appearance.Options.UseBackColor = True
        Me.ManufacturerEdit.Properties.ReadOnly = True
        Me.ManufacturerEdit.Size = New System.Drawing.Size(139, 20)
        Me.ManufacturerEdit.TabIndex = 0
        '
        'SystemModelLabel
        '
        Me.SystemModelLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SystemModelLabel.Location = New System.Drawing.Point(293, 0)
        Me.SystemModelLabel.Name = "s"
        Me.SystemModelLabel.Size = New System.Drawing.Size(139, 23)
        Me.SystemModelLabel.TabIndex = 9
        Me.SystemModelLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1506)
        Me.SystemModelLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CommentLabel
        '
        Me.CommentLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommentLabel.Location = New System.Drawing.Point(583, 54)
        Me.CommentLabel.Name = "w"
        Me.CommentLabel.Size = New System.Drawing.Size(139, 23)
        Me.CommentLabel.TabIndex = 21
        Me.CommentLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1507)
        Me.CommentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SystemModelEdit
        '
        Me.SystemModelEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SystemModelEdit.Location = New System.Drawing.Point(438, 3)
        Me.SystemModelEdit.Name = "r"
        Me.SystemModelEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SystemModelEdit.Properties.Appearance.Options.UseBackColor = True
        Me.SystemModelEdit.Properties.ReadOnly = True
        Me.SystemModelEdit.Size = New System.Drawing.Size(139, 20)
        Me.SystemModelEdit.TabIndex = 10
        '
        'PrefixSuffixEdit
        '
        Me.PrefixSuffixEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrefixSuffixEdit.Location = New System.Drawing.Point(438, 84)
        Me.PrefixSuffixEdit.Name = "x"
        Me.PrefixSuffixEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PrefixSuffixEdit.Properties.Appearance.Options.UseBackColor = True
        Me.PrefixSuffixEdit.Properties.ReadOnly = True
        Me.PrefixSuffixEdit.Size = New System.Drawing.Size(139, 20)
        Me.PrefixSuffixEdit.TabIndex = 20
        '
        'BiosVersionLabel
        '
        Me.BiosVersionLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BiosVersionLabel.Location = New System.Drawing.Point(583, 27)
        Me.BiosVersionLabel.Name = "m"
        Me.BiosVersionLabel.Size = New System.Drawing.Size(139, 23)
        Me.BiosVersionLabel.TabIndex = 15
        Me.BiosVersionLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1508)
        Me.BiosVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SmbiosSerialLabel
        '
        Me.SmbiosSerialLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SmbiosSerialLabel.Location = New System.Drawing.Point(583, 0)
        Me.SmbiosSerialLabel.Name = "aa"
        Me.SmbiosSerialLabel.Size = New System.Drawing.Size(139, 23)
        Me.SmbiosSerialLabel.TabIndex = 17
        Me.SmbiosSerialLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1509)
        Me.SmbiosSerialLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrefixSuffixLabel
        '
        Me.PrefixSuffixLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrefixSuffixLabel.Location = New System.Drawing.Point(293, 81)
        Me.PrefixSuffixLabel.Name = "y"
        Me.PrefixSuffixLabel.Size = New System.Drawing.Size(139, 23)
        Me.PrefixSuffixLabel.TabIndex = 19
        Me.PrefixSuffixLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1510)
        Me.PrefixSuffixLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SmbiosSerialEdit
        '
        Me.SmbiosSerialEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SmbiosSerialEdit.Location = New System.Drawing.Point(728, 3)
        Me.SmbiosSerialEdit.Name = "z"
        Me.SmbiosSerialEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SmbiosSerialEdit.Properties.Appearance.Options.UseBackColor = True
        Me.SmbiosSerialEdit.Properties.ReadOnly = True
        Me.SmbiosSerialEdit.Size = New System.Drawing.Size(143, 20)
        Me.SmbiosSerialEdit.TabIndex = 18
        '
        'SerialNumberEdit
        '
        Me.SerialNumberEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SerialNumberEdit.Location = New System.Drawing.Point(438, 57)
        Me.SerialNumberEdit.Name = "p"
        Me.SerialNumberEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SerialNumberEdit.Properties.Appearance.Options.UseBackColor = True
        Me.SerialNumberEdit.Properties.ReadOnly = True
        Me.SerialNumberEdit.Size = New System.Drawing.Size(139, 20)
        Me.SerialNumberEdit.TabIndex = 12
        '
        'BaseBoardEdit
        '
        Me.BaseBoardEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BaseBoardEdit.Location = New System.Drawing.Point(438, 30)
        Me.BaseBoardEdit.Name = "n"
        Me.BaseBoardEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BaseBoardEdit.Properties.Appearance.Options.UseBackColor = True
        Me.BaseBoardEdit.Properties.ReadOnly = True
        Me.BaseBoardEdit.Size = New System.Drawing.Size(139, 20)
        Me.BaseBoardEdit.TabIndex = 14
        '
        'ModelLabel
        '
        Me.ModelLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ModelLabel.Location = New System.Drawing.Point(3, 27)
        Me.ModelLabel.Name = "g"
        Me.ModelLabel.Size = New System.Drawing.Size(139, 23)
        Me.ModelLabel.TabIndex = 3
        Me.ModelLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1511)
        Me.ModelLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RegSerialLabel
        '
        Me.RegSerialLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RegSerialLabel.Location = New System.Drawing.Point(3, 54)
        Me.RegSerialLabel.Name = "k"
        Me.RegSerialLabel.Size = New System.Drawing.Size(139, 23)
        Me.RegSerialLabel.TabIndex = 5
        Me.RegSerialLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1512)
        Me.RegSerialLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VersionLabel
        '
        Me.VersionLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VersionLabel.Location = New System.Drawing.Point(3, 81)
        Me.VersionLabel.Name = "i"
        Me.VersionLabel.Size = New System.Drawing.Size(139, 23)
        Me.VersionLabel.TabIndex = 7
        Me.VersionLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1513)
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BaseBoardLabel
        '
        Me.BaseBoardLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BaseBoardLabel.Location = New System.Drawing.Point(293, 27)
        Me.BaseBoardLabel.Name = "o"
        Me.BaseBoardLabel.Size = New System.Drawing.Size(139, 23)
        Me.BaseBoardLabel.TabIndex = 13
        Me.BaseBoardLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1514)
        Me.BaseBoardLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SerialNumberLabel
        '
        Me.SerialNumberLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SerialNumberLabel.Location = New System.Drawing.Point(293, 54)
        Me.SerialNumberLabel.Name = "q"
        Me.SerialNumberLabel.Size = New System.Drawing.Size(139, 23)
        Me.SerialNumberLabel.TabIndex = 11
        Me.SerialNumberLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1515)
        Me.SerialNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ModelEdit
        '
        Me.ModelEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModelEdit.Location = New System.Drawing.Point(148, 30)
        Me.ModelEdit.Name = "f"
        Me.ModelEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ModelEdit.Properties.Appearance.Options.UseBackColor = True
        Me.ModelEdit.Properties.ReadOnly = True
        Me.ModelEdit.Size = New System.Drawing.Size(139, 20)
        Me.ModelEdit.TabIndex = 4
        '
        'RegSerialEdit
        '
        Me.RegSerialEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RegSerialEdit.Location = New System.Drawing.Point(148, 57)
        Me.RegSerialEdit.Name = "j"
        Me.RegSerialEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.RegSerialEdit.Properties.Appearance.Options.UseBackColor = True
        Me.RegSerialEdit.Properties.ReadOnly = True
        Me.RegSerialEdit.Size = New System.Drawing.Size(139, 20)
        Me.RegSerialEdit.TabIndex = 6
        '
        'VersionEdit
        '
        Me.VersionEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VersionEdit.Location = New System.Drawing.Point(148, 84)
        Me.VersionEdit.Name = "h"
        Me.VersionEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.VersionEdit.Properties.Appearance.Options.UseBackColor = True
        Me.VersionEdit.Properties.ReadOnly = True
        Me.VersionEdit.Size = New System.Drawing.Size(139, 20)
        Me.VersionEdit.TabIndex = 8
        '
        'MainDockManager
        '
        Me.MainDockManager.Controller = Me.DockingController
        Me.MainDockManager.Form = Me
        Me.MainDockManager.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "System.Windows.Forms.MenuStrip"})
        '
        'DockingController
        '
        Me.DockingController.LookAndFeel.SkinName = "Lilian"
        Me.DockingController.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DockingController.PropertiesBar.AllowLinkLighting = False
        '
        'SystemInfoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainPanel)
        Me.Name = "bu"
        Me.Size = New System.Drawing.Size(888, 408)
        Me.Controls.SetChildIndex(Me.MainPanel, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        Me.MainPanel.ResumeLayout(False)
        CType(Me.PortsGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PortsGroup.ResumeLayout(False)
        Me.PortsTable.ResumeLayout(False)
        CType(Me.ControllerModeEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddressRangeEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IrqEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BusEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainPortsEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DmaEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParallelPortsEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComPortsEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SlotEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParallelEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisplayGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DisplayGroup.ResumeLayout(False)
        Me.DisplayTable.ResumeLayout(False)
        CType(Me.AdapterEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisplayMainPortsEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BiosCompatEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisplayParallelPortsEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisplayComPortsEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisplayBusEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisplayParallelEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisplayComEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComputerGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ComputerGroup.ResumeLayout(False)
        Me.ComputerTable.ResumeLayout(False)
        CType(Me.RoleEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BiosVersionEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ManufacturerEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SystemModelEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrefixSuffixEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmbiosSerialEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialNumberEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaseBoardEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModelEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegSerialEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VersionEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainDockManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockingController, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

#Region "Controls"

    Private MainPanel As System.Windows.Forms.Panel
    Private ComputerGroup As DevExpress.XtraEditors.GroupControl
    Private ManufacturerLabel As System.Windows.Forms.Label
    Private ManufacturerEdit As DevExpress.XtraEditors.TextEdit
    Private ModelEdit As DevExpress.XtraEditors.TextEdit
    Private ModelLabel As System.Windows.Forms.Label
    Private VersionEdit As DevExpress.XtraEditors.TextEdit
    Private VersionLabel As System.Windows.Forms.Label
    Private RegSerialEdit As DevExpress.XtraEditors.TextEdit
    Private RegSerialLabel As System.Windows.Forms.Label
    Private BiosVersionEdit As DevExpress.XtraEditors.TextEdit
    Private BiosVersionLabel As System.Windows.Forms.Label
    Private BaseBoardEdit As DevExpress.XtraEditors.TextEdit
    Private BaseBoardLabel As System.Windows.Forms.Label
    Private SerialNumberEdit As DevExpress.XtraEditors.TextEdit
    Private SerialNumberLabel As System.Windows.Forms.Label
    Private SystemModelEdit As DevExpress.XtraEditors.TextEdit
    Private SystemModelLabel As System.Windows.Forms.Label
    Private RoleEdit As DevExpress.XtraEditors.TextEdit
    Private RoleLabel As System.Windows.Forms.Label
    Private CommentEdit As DevExpress.XtraEditors.TextEdit
    Private CommentLabel As System.Windows.Forms.Label
    Private PrefixSuffixEdit As DevExpress.XtraEditors.TextEdit
    Private PrefixSuffixLabel As System.Windows.Forms.Label
    Private SmbiosSerialEdit As DevExpress.XtraEditors.TextEdit
    Private SmbiosSerialLabel As System.Windows.Forms.Label
    Private ComputerTable As System.Windows.Forms.TableLayoutPanel
    Private DisplayGroup As DevExpress.XtraEditors.GroupControl
    Private DisplayTable As System.Windows.Forms.TableLayoutPanel
    Private AdapterLabel As System.Windows.Forms.Label
    Private AdapterEdit As DevExpress.XtraEditors.TextEdit
    Private DisplayMainPortsLabel As System.Windows.Forms.Label
    Private DisplayMainPortsEdit As DevExpress.XtraEditors.TextEdit
    Private DisplayParallelEdit As DevExpress.XtraEditors.TextEdit
    Private BiosCompatLabel As System.Windows.Forms.Label
    Private DisplayParallelLabel As System.Windows.Forms.Label
    Private BiosCompatEdit As DevExpress.XtraEditors.TextEdit
    Private DisplayParallelPortsEdit As DevExpress.XtraEditors.TextEdit
    Private DisplayComPortsEdit As DevExpress.XtraEditors.TextEdit
    Private DisplayBusLabel As System.Windows.Forms.Label
    Private ConnectorLabel As System.Windows.Forms.Label
    Private DisplayComLabel As System.Windows.Forms.Label
    Private DisplayComPortsLabel As System.Windows.Forms.Label
    Private DisplayParallelPortsLabel As System.Windows.Forms.Label
    Private DisplayBusEdit As DevExpress.XtraEditors.TextEdit
    Private ConnectorEdit As DevExpress.XtraEditors.TextEdit
    Private DisplayComEdit As DevExpress.XtraEditors.TextEdit
    Private PortsGroup As DevExpress.XtraEditors.GroupControl
    Private PortsTable As System.Windows.Forms.TableLayoutPanel
    Private BusLabel As System.Windows.Forms.Label
    Private BusEdit As DevExpress.XtraEditors.TextEdit
    Private MainPortsLabel As System.Windows.Forms.Label
    Private MainPortsEdit As DevExpress.XtraEditors.TextEdit
    Private DmaLabel As System.Windows.Forms.Label
    Private DmaEdit As DevExpress.XtraEditors.TextEdit
    Private ParallelPortsEdit As DevExpress.XtraEditors.TextEdit
    Private ComPortsEdit As DevExpress.XtraEditors.TextEdit
    Private TypeLabel As System.Windows.Forms.Label
    Private SlotLabel As System.Windows.Forms.Label
    Private ComPortsLabel As System.Windows.Forms.Label
    Private ParallelPortsLabel As System.Windows.Forms.Label
    Private TypeEdit As DevExpress.XtraEditors.TextEdit
    Private SlotEdit As DevExpress.XtraEditors.TextEdit
    Private ParallelLabel As System.Windows.Forms.Label
    Private ParallelEdit As DevExpress.XtraEditors.TextEdit
    Private ComLabel As System.Windows.Forms.Label
    Private ComEdit As DevExpress.XtraEditors.TextEdit
    Private ControllerModeEdit As DevExpress.XtraEditors.TextEdit
    Private AddressRangeEdit As DevExpress.XtraEditors.TextEdit
    Private IrqEdit As DevExpress.XtraEditors.TextEdit
    Private IrqLabel As System.Windows.Forms.Label
    Private AddressRangeLabel As System.Windows.Forms.Label
    Private ControllerModeLabel As System.Windows.Forms.Label
    Private MainDockManager As DevExpress.XtraBars.Docking.DockManager
    Private DockingController As DevExpress.XtraBars.BarAndDockingController

#End Region

End Class
