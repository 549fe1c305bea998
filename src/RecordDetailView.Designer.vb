Partial Class RecordDetailView
    Inherits SlidingLabelPanel

    'Удал: Designer Windows Form требует его
    Private components As System.ComponentModel.IContainer

     Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.tbModel = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New DevExpress.XtraEditors.LabelControl()
        Me.Label2 = New DevExpress.XtraEditors.LabelControl()
        Me.Label3 = New DevExpress.XtraEditors.LabelControl()
        Me.Label4 = New DevExpress.XtraEditors.LabelControl()
        Me.Label5 = New DevExpress.XtraEditors.LabelControl()
        Me.Label6 = New DevExpress.XtraEditors.LabelControl()
        Me.Label7 = New DevExpress.XtraEditors.LabelControl()
        Me.Label8 = New DevExpress.XtraEditors.LabelControl()
        Me.Label9 = New DevExpress.XtraEditors.LabelControl()
        Me.Label10 = New DevExpress.XtraEditors.LabelControl()
        Me.Label11 = New DevExpress.XtraEditors.LabelControl()
        Me.Label12 = New DevExpress.XtraEditors.LabelControl()
        Me.Label13 = New DevExpress.XtraEditors.LabelControl()
        Me.tbStepping = New DevExpress.XtraEditors.TextEdit()
        Me.tbCpuID = New DevExpress.XtraEditors.TextEdit()
        Me.tbExtModel = New DevExpress.XtraEditors.TextEdit()
        Me.tbExtFamily = New DevExpress.XtraEditors.TextEdit()
        Me.tbFamily = New DevExpress.XtraEditors.TextEdit()
        Me.tbType = New DevExpress.XtraEditors.TextEdit()
        Me.tbCodeName = New DevExpress.XtraEditors.TextEdit()
        Me.tbCache = New DevExpress.XtraEditors.TextEdit()
        Me.tbPackage = New DevExpress.XtraEditors.TextEdit()
        Me.tbDesc = New DevExpress.XtraEditors.TextEdit()
        Me.tbArch = New DevExpress.XtraEditors.TextEdit()
        Me.tbCores = New DevExpress.XtraEditors.TextEdit()
        Me.gcOrganization = New DevExpress.XtraEditors.GroupControl()
        Me.pbCpu = New System.Windows.Forms.PictureBox()
        Me.tbProcessors = New DevExpress.XtraEditors.TextEdit()
        Me.tbBrand = New DevExpress.XtraEditors.TextEdit()
        Me.lbCodeName = New DevExpress.XtraEditors.LabelControl()
        Me.lbCache = New DevExpress.XtraEditors.LabelControl()
        Me.tbMcu = New DevExpress.XtraEditors.TextEdit()
        Me.tbMode = New DevExpress.XtraEditors.TextEdit()
        Me.lbCoreCount = New DevExpress.XtraEditors.LabelControl()
        Me.lbProcessors = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.lbBrand = New DevExpress.XtraEditors.LabelControl()
        Me.lbPackage = New DevExpress.XtraEditors.LabelControl()
        Me.lbArch = New DevExpress.XtraEditors.LabelControl()
        Me.lbMode = New DevExpress.XtraEditors.LabelControl()
        Me.lbMcu = New DevExpress.XtraEditors.LabelControl()
        Me.lbFamily = New DevExpress.XtraEditors.LabelControl()
        Me.tbRow2Col6 = New DevExpress.XtraEditors.TextEdit()
        Me.tbRow2Col5 = New DevExpress.XtraEditors.TextEdit()
        Me.tbRow1Col6 = New DevExpress.XtraEditors.TextEdit()
        Me.tbRow1Col5 = New DevExpress.XtraEditors.TextEdit()
        Me.tbRow2Col4 = New DevExpress.XtraEditors.TextEdit()
        Me.tbRow2Col3 = New DevExpress.XtraEditors.TextEdit()
        Me.tbRow2Col2 = New DevExpress.XtraEditors.TextEdit()
        Me.tbRow2Col1 = New DevExpress.XtraEditors.TextEdit()
        Me.tbRow1Col4 = New DevExpress.XtraEditors.TextEdit()
        Me.tbRow1Col3 = New DevExpress.XtraEditors.TextEdit()
        Me.tbRow1Col2 = New DevExpress.XtraEditors.TextEdit()
        Me.lbExtModel = New DevExpress.XtraEditors.LabelControl()
        Me.lbExtFamily = New DevExpress.XtraEditors.LabelControl()
        Me.tbRow1Col1 = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.labl3 = New DevExpress.XtraEditors.LabelControl()
        Me.tbLevel4Col4 = New DevExpress.XtraEditors.TextEdit()
        Me.tbLevel3Col4 = New DevExpress.XtraEditors.TextEdit()
        Me.tbLevel2Col4 = New DevExpress.XtraEditors.TextEdit()
        Me.tbLevel1Col4 = New DevExpress.XtraEditors.TextEdit()
        Me.labl2 = New DevExpress.XtraEditors.LabelControl()
        Me.labl1 = New DevExpress.XtraEditors.LabelControl()
        Me.tbLevel4Col3 = New DevExpress.XtraEditors.TextEdit()
        Me.tbLevel4Col2 = New DevExpress.XtraEditors.TextEdit()
        Me.lbLevel4 = New DevExpress.XtraEditors.LabelControl()
        Me.tbLevel4Col1 = New DevExpress.XtraEditors.TextEdit()
        Me.tbLevel3Col3 = New DevExpress.XtraEditors.TextEdit()
        Me.tbLevel3Col2 = New DevExpress.XtraEditors.TextEdit()
        Me.lbLevel3 = New DevExpress.XtraEditors.LabelControl()
        Me.tbLevel3Col1 = New DevExpress.XtraEditors.TextEdit()
        Me.tbLevel2Col3 = New DevExpress.XtraEditors.TextEdit()
        Me.tbLevel2Col2 = New DevExpress.XtraEditors.TextEdit()
        Me.lbLevel2 = New DevExpress.XtraEditors.LabelControl()
        Me.tbLevel2Col1 = New DevExpress.XtraEditors.TextEdit()
        Me.tbLevel1Col3 = New DevExpress.XtraEditors.TextEdit()
        Me.tbLevel1Col2 = New DevExpress.XtraEditors.TextEdit()
        Me.lbLevel1 = New DevExpress.XtraEditors.LabelControl()
        Me.tbLevel1Col1 = New DevExpress.XtraEditors.TextEdit()
        Me.gcInfo = New ChartControl()
        CType(Me.tbModel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStepping.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCpuID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbExtModel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbExtFamily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFamily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCodeName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCache.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPackage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbArch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCores.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcOrganization, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcOrganization.SuspendLayout()
        CType(Me.pbCpu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbProcessors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBrand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMcu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.tbRow2Col6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow2Col5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow1Col6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow1Col5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow2Col4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow2Col3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow2Col2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow2Col1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow1Col4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow1Col3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow1Col2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow1Col1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.tbLevel4Col4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel3Col4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel2Col4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel1Col4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel4Col3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel4Col2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel4Col1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel3Col3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel3Col2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel3Col1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel2Col3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel2Col2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel2Col1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel1Col3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel1Col2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLevel1Col1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(914, 18)
        Me.TitleLabel.Text = Module1.DecryptString("", 0)
        '
        'tbModel
        '
        Me.tbModel.Location = New System.Drawing.Point(80, 29)
        Me.tbModel.Name = Module1.DecryptString("", 0)
        Me.tbModel.Properties.Appearance.Options.UseTextOptions = True
        Me.tbModel.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbModel.Properties.ReadOnly = True
        Me.tbModel.Size = New System.Drawing.Size(304, 20)
        Me.tbModel.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Appearance.Options.UseTextOptions = True
        Me.Label1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label1.Location = New System.Drawing.Point(3, 32)
        Me.Label1.Name = Module1.DecryptString("", 0)
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = Module1.DecryptString("", 0)
        '
        'Label2
        '
        Me.Label2.Appearance.Options.UseTextOptions = True
        Me.Label2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label2.Location = New System.Drawing.Point(3, 58)
        Me.Label2.Name = Module1.DecryptString("", 0)
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = Module1.DecryptString("", 0)
        '
        'Label3
        '
        Me.Label3.Appearance.Options.UseTextOptions = True
        Me.Label3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label3.Location = New System.Drawing.Point(3, 84)
        Me.Label3.Name = Module1.DecryptString("", 0)
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = Module1.DecryptString("", 0)
        '
        'Label4
        '
        Me.Label4.Appearance.Options.UseTextOptions = True
        Me.Label4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label4.Location = New System.Drawing.Point(3, 110)
        Me.Label4.Name = Module1.DecryptString("", 0)
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = Module1.DecryptString("", 0)
        '
        'Label5
        '
        Me.Label5.Appearance.Options.UseTextOptions = True
        Me.Label5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label5.Location = New System.Drawing.Point(240, 110)
        Me.Label5.Name = Module1.DecryptString("", 0)
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = Module1.DecryptString("", 0)
        '
        'Label6
        '
        Me.Label6.Appearance.Options.UseTextOptions = True
        Me.Label6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label6.Location = New System.Drawing.Point(3, 136)
        Me.Label6.Name = Module1.DecryptString("", 0)
        Me.Label6.Size = New System.Drawing.Size(74, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = Module1.DecryptString("", 0)
        '
        'Label7
        '
        Me.Label7.Appearance.Options.UseTextOptions = True
        Me.Label7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label7.Location = New System.Drawing.Point(3, 162)
        Me.Label7.Name = Module1.DecryptString("", 0)
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = Module1.DecryptString("", 0)
        '
        'Label8
        '
        Me.Label8.Appearance.Options.UseTextOptions = True
        Me.Label8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label8.Location = New System.Drawing.Point(3, 188)
        Me.Label8.Name = Module1.DecryptString("", 0)
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = Module1.DecryptString("", 0)
        '
        'Label9
        '
        Me.Label9.Appearance.Options.UseTextOptions = True
        Me.Label9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label9.Location = New System.Drawing.Point(3, 214)
        Me.Label9.Name = Module1.DecryptString("", 0)
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = Module1.DecryptString("", 0)
        '
        'Label10
        '
        Me.Label10.Appearance.Options.UseTextOptions = True
        Me.Label10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label10.Location = New System.Drawing.Point(240, 162)
        Me.Label10.Name = Module1.DecryptString("", 0)
        Me.Label10.Size = New System.Drawing.Size(86, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = Module1.DecryptString("", 0)
        '
        'Label11
        '
        Me.Label11.Appearance.Options.UseTextOptions = True
        Me.Label11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label11.Location = New System.Drawing.Point(240, 188)
        Me.Label11.Name = Module1.DecryptString("", 0)
        Me.Label11.Size = New System.Drawing.Size(86, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = Module1.DecryptString("", 0)
        '
        'Label12
        '
        Me.Label12.Appearance.Options.UseTextOptions = True
        Me.Label12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label12.Location = New System.Drawing.Point(240, 214)
        Me.Label12.Name = Module1.DecryptString("", 0)
        Me.Label12.Size = New System.Drawing.Size(86, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = Module1.DecryptString("", 0)
        '
        'Label13
        '
        Me.Label13.Appearance.Options.UseTextOptions = True
        Me.Label13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Label13.Location = New System.Drawing.Point(3, 240)
        Me.Label13.Name = Module1.DecryptString("", 0)
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = Module1.DecryptString("", 0)
        '
        'tbStepping
        '
        Me.tbStepping.Location = New System.Drawing.Point(80, 55)
        Me.tbStepping.Name = Module1.DecryptString("", 0)
        Me.tbStepping.Properties.Appearance.Options.UseTextOptions = True
        Me.tbStepping.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbStepping.Properties.ReadOnly = True
        Me.tbStepping.Size = New System.Drawing.Size(160, 20)
        Me.tbStepping.TabIndex = 20
        '
        'tbCpuID
        '
        Me.tbCpuID.Location = New System.Drawing.Point(80, 81)
        Me.tbCpuID.Name = Module1.DecryptString("", 0)
        Me.tbCpuID.Properties.Appearance.Options.UseTextOptions = True
        Me.tbCpuID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbCpuID.Properties.ReadOnly = True
        Me.tbCpuID.Size = New System.Drawing.Size(304, 20)
        Me.tbCpuID.TabIndex = 21
        '
        'tbExtModel
        '
        Me.tbExtModel.Location = New System.Drawing.Point(80, 107)
        Me.tbExtModel.Name = Module1.DecryptString("", 0)
        Me.tbExtModel.Properties.Appearance.Options.UseTextOptions = True
        Me.tbExtModel.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbExtModel.Properties.ReadOnly = True
        Me.tbExtModel.Size = New System.Drawing.Size(160, 20)
        Me.tbExtModel.TabIndex = 22
        '
        'tbExtFamily
        '
        Me.tbExtFamily.Location = New System.Drawing.Point(328, 107)
        Me.tbExtFamily.Name = Module1.DecryptString("", 0)
        Me.tbExtFamily.Properties.Appearance.Options.UseTextOptions = True
        Me.tbExtFamily.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbExtFamily.Properties.ReadOnly = True
        Me.tbExtFamily.Size = New System.Drawing.Size(160, 20)
        Me.tbExtFamily.TabIndex = 23
        '
        'tbFamily
        '
        Me.tbFamily.Location = New System.Drawing.Point(80, 133)
        Me.tbFamily.Name = Module1.DecryptString("", 0)
        Me.tbFamily.Properties.Appearance.Options.UseTextOptions = True
        Me.tbFamily.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbFamily.Properties.ReadOnly = True
        Me.tbFamily.Size = New System.Drawing.Size(408, 20)
        Me.tbFamily.TabIndex = 24
        '
        'tbType
        '
        Me.tbType.Location = New System.Drawing.Point(80, 159)
        Me.tbType.Name = Module1.DecryptString("", 0)
        Me.tbType.Properties.Appearance.Options.UseTextOptions = True
        Me.tbType.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbType.Properties.ReadOnly = True
        Me.tbType.Size = New System.Drawing.Size(160, 20)
        Me.tbType.TabIndex = 25
        '
        'tbCodeName
        '
        Me.tbCodeName.Location = New System.Drawing.Point(327, 159)
        Me.tbCodeName.Name = Module1.DecryptString("", 0)
        Me.tbCodeName.Properties.Appearance.Options.UseTextOptions = True
        Me.tbCodeName.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbCodeName.Properties.ReadOnly = True
        Me.tbCodeName.Size = New System.Drawing.Size(160, 20)
        Me.tbCodeName.TabIndex = 26
        '
        'tbCache
        '
        Me.tbCache.Location = New System.Drawing.Point(80, 185)
        Me.tbCache.Name = Module1.DecryptString("", 0)
        Me.tbCache.Properties.Appearance.Options.UseTextOptions = True
        Me.tbCache.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbCache.Properties.ReadOnly = True
        Me.tbCache.Size = New System.Drawing.Size(160, 20)
        Me.tbCache.TabIndex = 27
        '
        'tbPackage
        '
        Me.tbPackage.Location = New System.Drawing.Point(327, 185)
        Me.tbPackage.Name = Module1.DecryptString("", 0)
        Me.tbPackage.Properties.Appearance.Options.UseTextOptions = True
        Me.tbPackage.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbPackage.Properties.ReadOnly = True
        Me.tbPackage.Size = New System.Drawing.Size(161, 20)
        Me.tbPackage.TabIndex = 28
        '
        'tbDesc
        '
        Me.tbDesc.Location = New System.Drawing.Point(80, 211)
        Me.tbDesc.Name = Module1.DecryptString("", 0)
        Me.tbDesc.Properties.Appearance.Options.UseTextOptions = True
        Me.tbDesc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbDesc.Properties.ReadOnly = True
        Me.tbDesc.Size = New System.Drawing.Size(160, 20)
        Me.tbDesc.TabIndex = 29
        '
        'tbArch
        '
        Me.tbArch.Location = New System.Drawing.Point(327, 211)
        Me.tbArch.Name = Module1.DecryptString("", 0)
        Me.tbArch.Properties.Appearance.Options.UseTextOptions = True
        Me.tbArch.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbArch.Properties.ReadOnly = True
        Me.tbArch.Size = New System.Drawing.Size(160, 20)
        Me.tbArch.TabIndex = 30
        '
        'tbCores
        '
        Me.tbCores.Location = New System.Drawing.Point(80, 237)
        Me.tbCores.Name = Module1.DecryptString("", 0)
        Me.tbCores.Properties.Appearance.Options.UseTextOptions = True
        Me.tbCores.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbCores.Properties.ReadOnly = True
        Me.tbCores.Size = New System.Drawing.Size(408, 20)
        Me.tbCores.TabIndex = 31
        '
        'gcOrganization
        '
        Me.gcOrganization.Controls.Add(Me.pbCpu)
        Me.gcOrganization.Controls.Add(Me.tbProcessors)
        Me.gcOrganization.Controls.Add(Me.tbBrand)
        Me.gcOrganization.Controls.Add(Me.lbCodeName)
        Me.gcOrganization.Controls.Add(Me.lbCache)
        Me.gcOrganization.Controls.Add(Me.tbModel)
        Me.gcOrganization.Controls.Add(Me.tbCores)
        Me.gcOrganization.Controls.Add(Me.Label1)
        Me.gcOrganization.Controls.Add(Me.tbArch)
        Me.gcOrganization.Controls.Add(Me.Label2)
        Me.gcOrganization.Controls.Add(Me.tbDesc)
        Me.gcOrganization.Controls.Add(Me.Label3)
        Me.gcOrganization.Controls.Add(Me.tbPackage)
        Me.gcOrganization.Controls.Add(Me.Label4)
        Me.gcOrganization.Controls.Add(Me.tbCache)
        Me.gcOrganization.Controls.Add(Me.Label5)
        Me.gcOrganization.Controls.Add(Me.tbCodeName)
        Me.gcOrganization.Controls.Add(Me.tbMcu)
        Me.gcOrganization.Controls.Add(Me.Label6)
        Me.gcOrganization.Controls.Add(Me.tbType)
        Me.gcOrganization.Controls.Add(Me.Label7)
        Me.gcOrganization.Controls.Add(Me.tbFamily)
        Me.gcOrganization.Controls.Add(Me.tbMode)
        Me.gcOrganization.Controls.Add(Me.Label8)
        Me.gcOrganization.Controls.Add(Me.tbExtFamily)
        Me.gcOrganization.Controls.Add(Me.Label9)
        Me.gcOrganization.Controls.Add(Me.tbExtModel)
        Me.gcOrganization.Controls.Add(Me.Label10)
        Me.gcOrganization.Controls.Add(Me.tbCpuID)
        Me.gcOrganization.Controls.Add(Me.Label11)
        Me.gcOrganization.Controls.Add(Me.lbCoreCount)
        Me.gcOrganization.Controls.Add(Me.tbStepping)
        Me.gcOrganization.Controls.Add(Me.lbProcessors)
        Me.gcOrganization.Controls.Add(Me.Label12)
        Me.gcOrganization.Controls.Add(Me.Label13)
        Me.gcOrganization.Location = New System.Drawing.Point(3, 21)
        Me.gcOrganization.Name = Module1.DecryptString("", 0)
        Me.gcOrganization.Size = New System.Drawing.Size(494, 316)
        Me.gcOrganization.TabIndex = 32
        Me.gcOrganization.Text = Module1.DecryptString("", 0)
        '
        'pbCpu
        '
        Me.pbCpu.BackColor = System.Drawing.Color.Transparent
        Me.pbCpu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbCpu.Location = New System.Drawing.Point(388, 22)
        Me.pbCpu.Name = Module1.DecryptString("", 0)
        Me.pbCpu.Size = New System.Drawing.Size(100, 85)
        Me.pbCpu.TabIndex = 36
        Me.pbCpu.TabStop = False
        '
        'tbProcessors
        '
        Me.tbProcessors.Location = New System.Drawing.Point(327, 263)
        Me.tbProcessors.Name = Module1.DecryptString("", 0)
        Me.tbProcessors.Properties.Appearance.Options.UseTextOptions = True
        Me.tbProcessors.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbProcessors.Properties.ReadOnly = True
        Me.tbProcessors.Size = New System.Drawing.Size(160, 20)
        Me.tbProcessors.TabIndex = 35
        '
        'tbBrand
        '
        Me.tbBrand.Location = New System.Drawing.Point(80, 263)
        Me.tbBrand.Name = Module1.DecryptString("", 0)
        Me.tbBrand.Properties.Appearance.Options.UseTextOptions = True
        Me.tbBrand.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbBrand.Properties.ReadOnly = True
        Me.tbBrand.Size = New System.Drawing.Size(160, 20)
        Me.tbBrand.TabIndex = 34
        '
        'lbCodeName
        '
        Me.lbCodeName.Appearance.Options.UseTextOptions = True
        Me.lbCodeName.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbCodeName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbCodeName.Location = New System.Drawing.Point(3, 266)
        Me.lbCodeName.Name = Module1.DecryptString("", 0)
        Me.lbCodeName.Size = New System.Drawing.Size(74, 13)
        Me.lbCodeName.TabIndex = 32
        Me.lbCodeName.Text = Module1.DecryptString("", 0)
        '
        'lbCache
        '
        Me.lbCache.Appearance.Options.UseTextOptions = True
        Me.lbCache.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbCache.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbCache.Location = New System.Drawing.Point(240, 266)
        Me.lbCache.Name = Module1.DecryptString("", 0)
        Me.lbCache.Size = New System.Drawing.Size(86, 13)
        Me.lbCache.TabIndex = 33
        Me.lbCache.Text = Module1.DecryptString("", 0)
        '
        'tbMcu
        '
        Me.tbMcu.EditValue = ""
        Me.tbMcu.Location = New System.Drawing.Point(327, 289)
        Me.tbMcu.Name = Module1.DecryptString("", 0)
        Me.tbMcu.Properties.Appearance.Options.UseTextOptions = True
        Me.tbMcu.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbMcu.Properties.ReadOnly = True
        Me.tbMcu.Size = New System.Drawing.Size(160, 20)
        Me.tbMcu.TabIndex = 50
        '
        'tbMode
        '
        Me.tbMode.EditValue = ""
        Me.tbMode.Location = New System.Drawing.Point(80, 289)
        Me.tbMode.Name = Module1.DecryptString("", 0)
        Me.tbMode.Properties.Appearance.Options.UseTextOptions = True
        Me.tbMode.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbMode.Properties.ReadOnly = True
        Me.tbMode.Size = New System.Drawing.Size(160, 20)
        Me.tbMode.TabIndex = 46
        '
        'lbCoreCount
        '
        Me.lbCoreCount.Appearance.Options.UseTextOptions = True
        Me.lbCoreCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbCoreCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbCoreCount.Location = New System.Drawing.Point(240, 292)
        Me.lbCoreCount.Name = Module1.DecryptString("", 0)
        Me.lbCoreCount.Size = New System.Drawing.Size(86, 13)
        Me.lbCoreCount.TabIndex = 38
        Me.lbCoreCount.Text = Module1.DecryptString("", 0)
        '
        'lbProcessors
        '
        Me.lbProcessors.Appearance.Options.UseTextOptions = True
        Me.lbProcessors.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbProcessors.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbProcessors.Location = New System.Drawing.Point(3, 292)
        Me.lbProcessors.Name = Module1.DecryptString("", 0)
        Me.lbProcessors.Size = New System.Drawing.Size(74, 13)
        Me.lbProcessors.TabIndex = 36
        Me.lbProcessors.Text = Module1.DecryptString("", 0)
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.lbBrand)
        Me.GroupControl7.Controls.Add(Me.lbPackage)
        Me.GroupControl7.Controls.Add(Me.lbArch)
        Me.GroupControl7.Controls.Add(Me.lbMode)
        Me.GroupControl7.Controls.Add(Me.lbMcu)
        Me.GroupControl7.Controls.Add(Me.lbFamily)
        Me.GroupControl7.Controls.Add(Me.tbRow2Col6)
        Me.GroupControl7.Controls.Add(Me.tbRow2Col5)
        Me.GroupControl7.Controls.Add(Me.tbRow1Col6)
        Me.GroupControl7.Controls.Add(Me.tbRow1Col5)
        Me.GroupControl7.Controls.Add(Me.tbRow2Col4)
        Me.GroupControl7.Controls.Add(Me.tbRow2Col3)
        Me.GroupControl7.Controls.Add(Me.tbRow2Col2)
        Me.GroupControl7.Controls.Add(Me.tbRow2Col1)
        Me.GroupControl7.Controls.Add(Me.tbRow1Col4)
        Me.GroupControl7.Controls.Add(Me.tbRow1Col3)
        Me.GroupControl7.Controls.Add(Me.tbRow1Col2)
        Me.GroupControl7.Controls.Add(Me.lbExtModel)
        Me.GroupControl7.Controls.Add(Me.lbExtFamily)
        Me.GroupControl7.Controls.Add(Me.tbRow1Col1)
        Me.GroupControl7.Location = New System.Drawing.Point(3, 343)
        Me.GroupControl7.Name = Module1.DecryptString("", 0)
        Me.GroupControl7.Size = New System.Drawing.Size(494, 97)
        Me.GroupControl7.TabIndex = 33
        Me.GroupControl7.Text = Module1.DecryptString("", 0)
        '
        'lbBrand
        '
        Me.lbBrand.Enabled = False
        Me.lbBrand.Location = New System.Drawing.Point(439, 24)
        Me.lbBrand.Name = Module1.DecryptString("", 0)
        Me.lbBrand.Size = New System.Drawing.Size(32, 13)
        Me.lbBrand.TabIndex = 67
        Me.lbBrand.Text = Module1.DecryptString("", 0)
        '
        'lbPackage
        '
        Me.lbPackage.Enabled = False
        Me.lbPackage.Location = New System.Drawing.Point(367, 24)
        Me.lbPackage.Name = Module1.DecryptString("", 0)
        Me.lbPackage.Size = New System.Drawing.Size(32, 13)
        Me.lbPackage.TabIndex = 66
        Me.lbPackage.Text = Module1.DecryptString("", 0)
        '
        'lbArch
        '
        Me.lbArch.Enabled = False
        Me.lbArch.Location = New System.Drawing.Point(295, 24)
        Me.lbArch.Name = Module1.DecryptString("", 0)
        Me.lbArch.Size = New System.Drawing.Size(32, 13)
        Me.lbArch.TabIndex = 65
        Me.lbArch.Text = Module1.DecryptString("", 0)
        '
        'lbMode
        '
        Me.lbMode.Enabled = False
        Me.lbMode.Location = New System.Drawing.Point(223, 24)
        Me.lbMode.Name = Module1.DecryptString("", 0)
        Me.lbMode.Size = New System.Drawing.Size(32, 13)
        Me.lbMode.TabIndex = 64
        Me.lbMode.Text = Module1.DecryptString("", 0)
        '
        'lbMcu
        '
        Me.lbMcu.Enabled = False
        Me.lbMcu.Location = New System.Drawing.Point(152, 24)
        Me.lbMcu.Name = Module1.DecryptString("", 0)
        Me.lbMcu.Size = New System.Drawing.Size(32, 13)
        Me.lbMcu.TabIndex = 63
        Me.lbMcu.Text = Module1.DecryptString("", 0)
        '
        'lbFamily
        '
        Me.lbFamily.Enabled = False
        Me.lbFamily.Location = New System.Drawing.Point(80, 24)
        Me.lbFamily.Name = Module1.DecryptString("", 0)
        Me.lbFamily.Size = New System.Drawing.Size(32, 13)
        Me.lbFamily.TabIndex = 62
        Me.lbFamily.Text = Module1.DecryptString("", 0)
        '
        'tbRow2Col6
        '
        Me.tbRow2Col6.EditValue = ""
        Me.tbRow2Col6.Enabled = False
        Me.tbRow2Col6.Location = New System.Drawing.Point(423, 67)
        Me.tbRow2Col6.Name = Module1.DecryptString("", 0)
        Me.tbRow2Col6.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow2Col6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow2Col6.Properties.ReadOnly = True
        Me.tbRow2Col6.Size = New System.Drawing.Size(65, 20)
        Me.tbRow2Col6.TabIndex = 57
        '
        'tbRow2Col5
        '
        Me.tbRow2Col5.EditValue = ""
        Me.tbRow2Col5.Enabled = False
        Me.tbRow2Col5.Location = New System.Drawing.Point(352, 67)
        Me.tbRow2Col5.Name = Module1.DecryptString("", 0)
        Me.tbRow2Col5.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow2Col5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow2Col5.Properties.ReadOnly = True
        Me.tbRow2Col5.Size = New System.Drawing.Size(65, 20)
        Me.tbRow2Col5.TabIndex = 56
        '
        'tbRow1Col6
        '
        Me.tbRow1Col6.EditValue = ""
        Me.tbRow1Col6.Enabled = False
        Me.tbRow1Col6.Location = New System.Drawing.Point(423, 42)
        Me.tbRow1Col6.Name = Module1.DecryptString("", 0)
        Me.tbRow1Col6.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow1Col6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow1Col6.Properties.ReadOnly = True
        Me.tbRow1Col6.Size = New System.Drawing.Size(65, 20)
        Me.tbRow1Col6.TabIndex = 55
        '
        'tbRow1Col5
        '
        Me.tbRow1Col5.EditValue = ""
        Me.tbRow1Col5.Enabled = False
        Me.tbRow1Col5.Location = New System.Drawing.Point(352, 42)
        Me.tbRow1Col5.Name = Module1.DecryptString("", 0)
        Me.tbRow1Col5.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow1Col5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow1Col5.Properties.ReadOnly = True
        Me.tbRow1Col5.Size = New System.Drawing.Size(65, 20)
        Me.tbRow1Col5.TabIndex = 54
        '
        'tbRow2Col4
        '
        Me.tbRow2Col4.EditValue = ""
        Me.tbRow2Col4.Enabled = False
        Me.tbRow2Col4.Location = New System.Drawing.Point(281, 67)
        Me.tbRow2Col4.Name = Module1.DecryptString("", 0)
        Me.tbRow2Col4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow2Col4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow2Col4.Properties.ReadOnly = True
        Me.tbRow2Col4.Size = New System.Drawing.Size(65, 20)
        Me.tbRow2Col4.TabIndex = 45
        '
        'tbRow2Col3
        '
        Me.tbRow2Col3.EditValue = ""
        Me.tbRow2Col3.Enabled = False
        Me.tbRow2Col3.Location = New System.Drawing.Point(210, 67)
        Me.tbRow2Col3.Name = Module1.DecryptString("", 0)
        Me.tbRow2Col3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow2Col3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow2Col3.Properties.ReadOnly = True
        Me.tbRow2Col3.Size = New System.Drawing.Size(65, 20)
        Me.tbRow2Col3.TabIndex = 44
        '
        'tbRow2Col2
        '
        Me.tbRow2Col2.EditValue = ""
        Me.tbRow2Col2.Enabled = False
        Me.tbRow2Col2.Location = New System.Drawing.Point(139, 67)
        Me.tbRow2Col2.Name = Module1.DecryptString("", 0)
        Me.tbRow2Col2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow2Col2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow2Col2.Properties.ReadOnly = True
        Me.tbRow2Col2.Size = New System.Drawing.Size(65, 20)
        Me.tbRow2Col2.TabIndex = 43
        '
        'tbRow2Col1
        '
        Me.tbRow2Col1.EditValue = ""
        Me.tbRow2Col1.Location = New System.Drawing.Point(68, 67)
        Me.tbRow2Col1.Name = Module1.DecryptString("", 0)
        Me.tbRow2Col1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow2Col1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow2Col1.Properties.ReadOnly = True
        Me.tbRow2Col1.Size = New System.Drawing.Size(65, 20)
        Me.tbRow2Col1.TabIndex = 42
        '
        'tbRow1Col4
        '
        Me.tbRow1Col4.EditValue = ""
        Me.tbRow1Col4.Enabled = False
        Me.tbRow1Col4.Location = New System.Drawing.Point(281, 42)
        Me.tbRow1Col4.Name = Module1.DecryptString("", 0)
        Me.tbRow1Col4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow1Col4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow1Col4.Properties.ReadOnly = True
        Me.tbRow1Col4.Size = New System.Drawing.Size(65, 20)
        Me.tbRow1Col4.TabIndex = 41
        '
        'tbRow1Col3
        '
        Me.tbRow1Col3.EditValue = ""
        Me.tbRow1Col3.Enabled = False
        Me.tbRow1Col3.Location = New System.Drawing.Point(210, 42)
        Me.tbRow1Col3.Name = Module1.DecryptString("", 0)
        Me.tbRow1Col3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow1Col3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow1Col3.Properties.ReadOnly = True
        Me.tbRow1Col3.Size = New System.Drawing.Size(65, 20)
        Me.tbRow1Col3.TabIndex = 40
        '
        'tbRow1Col2
        '
        Me.tbRow1Col2.EditValue = ""
        Me.tbRow1Col2.Enabled = False
        Me.tbRow1Col2.Location = New System.Drawing.Point(139, 42)
        Me.tbRow1Col2.Name = Module1.DecryptString("", 0)
        Me.tbRow1Col2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow1Col2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow1Col2.Properties.ReadOnly = True
        Me.tbRow1Col2.Size = New System.Drawing.Size(65, 20)
        Me.tbRow1Col2.TabIndex = 39
        '
        'lbExtModel
        '
        Me.lbExtModel.Location = New System.Drawing.Point(20, 70)
        Me.lbExtModel.Name = Module1.DecryptString("", 0)
        Me.lbExtModel.Size = New System.Drawing.Size(42, 13)
        Me.lbExtModel.TabIndex = 34
        Me.lbExtModel.Text = Module1.DecryptString("", 0)
        '
        'lbExtFamily
        '
        Me.lbExtFamily.Location = New System.Drawing.Point(6, 45)
        Me.lbExtFamily.Name = Module1.DecryptString("", 0)
        Me.lbExtFamily.Size = New System.Drawing.Size(56, 13)
        Me.lbExtFamily.TabIndex = 32
        Me.lbExtFamily.Text = Module1.DecryptString("", 0)
        '
        'tbRow1Col1
        '
        Me.tbRow1Col1.EditValue = ""
        Me.tbRow1Col1.Location = New System.Drawing.Point(68, 42)
        Me.tbRow1Col1.Name = Module1.DecryptString("", 0)
        Me.tbRow1Col1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbRow1Col1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbRow1Col1.Properties.ReadOnly = True
        Me.tbRow1Col1.Size = New System.Drawing.Size(65, 20)
        Me.tbRow1Col1.TabIndex = 32
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.labl3)
        Me.GroupControl1.Controls.Add(Me.tbLevel4Col4)
        Me.GroupControl1.Controls.Add(Me.tbLevel3Col4)
        Me.GroupControl1.Controls.Add(Me.tbLevel2Col4)
        Me.GroupControl1.Controls.Add(Me.tbLevel1Col4)
        Me.GroupControl1.Controls.Add(Me.labl2)
        Me.GroupControl1.Controls.Add(Me.labl1)
        Me.GroupControl1.Controls.Add(Me.tbLevel4Col3)
        Me.GroupControl1.Controls.Add(Me.tbLevel4Col2)
        Me.GroupControl1.Controls.Add(Me.lbLevel4)
        Me.GroupControl1.Controls.Add(Me.tbLevel4Col1)
        Me.GroupControl1.Controls.Add(Me.tbLevel3Col3)
        Me.GroupControl1.Controls.Add(Me.tbLevel3Col2)
        Me.GroupControl1.Controls.Add(Me.lbLevel3)
        Me.GroupControl1.Controls.Add(Me.tbLevel3Col1)
        Me.GroupControl1.Controls.Add(Me.tbLevel2Col3)
        Me.GroupControl1.Controls.Add(Me.tbLevel2Col2)
        Me.GroupControl1.Controls.Add(Me.lbLevel2)
        Me.GroupControl1.Controls.Add(Me.tbLevel2Col1)
        Me.GroupControl1.Controls.Add(Me.tbLevel1Col3)
        Me.GroupControl1.Controls.Add(Me.tbLevel1Col2)
        Me.GroupControl1.Controls.Add(Me.lbLevel1)
        Me.GroupControl1.Controls.Add(Me.tbLevel1Col1)
        Me.GroupControl1.Location = New System.Drawing.Point(503, 298)
        Me.GroupControl1.Name = Module1.DecryptString("", 0)
        Me.GroupControl1.Size = New System.Drawing.Size(405, 142)
        Me.GroupControl1.TabIndex = 34
        Me.GroupControl1.Text = Module1.DecryptString("", 0)
        '
        'labl3
        '
        Me.labl3.Appearance.Options.UseTextOptions = True
        Me.labl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.labl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labl3.Location = New System.Drawing.Point(317, 23)
        Me.labl3.Name = Module1.DecryptString("", 0)
        Me.labl3.Size = New System.Drawing.Size(80, 13)
        Me.labl3.TabIndex = 89
        Me.labl3.Text = Module1.DecryptString("", 0)
        '
        'tbLevel4Col4
        '
        Me.tbLevel4Col4.EditValue = ""
        Me.tbLevel4Col4.Enabled = False
        Me.tbLevel4Col4.Location = New System.Drawing.Point(317, 117)
        Me.tbLevel4Col4.Name = Module1.DecryptString("", 0)
        Me.tbLevel4Col4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel4Col4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel4Col4.Properties.ReadOnly = True
        Me.tbLevel4Col4.Size = New System.Drawing.Size(80, 20)
        Me.tbLevel4Col4.TabIndex = 88
        '
        'tbLevel3Col4
        '
        Me.tbLevel3Col4.EditValue = ""
        Me.tbLevel3Col4.Enabled = False
        Me.tbLevel3Col4.Location = New System.Drawing.Point(317, 92)
        Me.tbLevel3Col4.Name = Module1.DecryptString("", 0)
        Me.tbLevel3Col4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel3Col4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel3Col4.Properties.ReadOnly = True
        Me.tbLevel3Col4.Size = New System.Drawing.Size(80, 20)
        Me.tbLevel3Col4.TabIndex = 87
        '
        'tbLevel2Col4
        '
        Me.tbLevel2Col4.EditValue = ""
        Me.tbLevel2Col4.Enabled = False
        Me.tbLevel2Col4.Location = New System.Drawing.Point(317, 67)
        Me.tbLevel2Col4.Name = Module1.DecryptString("", 0)
        Me.tbLevel2Col4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel2Col4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel2Col4.Properties.ReadOnly = True
        Me.tbLevel2Col4.Size = New System.Drawing.Size(80, 20)
        Me.tbLevel2Col4.TabIndex = 86
        '
        'tbLevel1Col4
        '
        Me.tbLevel1Col4.EditValue = ""
        Me.tbLevel1Col4.Enabled = False
        Me.tbLevel1Col4.Location = New System.Drawing.Point(317, 42)
        Me.tbLevel1Col4.Name = Module1.DecryptString("", 0)
        Me.tbLevel1Col4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel1Col4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel1Col4.Properties.ReadOnly = True
        Me.tbLevel1Col4.Size = New System.Drawing.Size(80, 20)
        Me.tbLevel1Col4.TabIndex = 85
        '
        'labl2
        '
        Me.labl2.Appearance.Options.UseTextOptions = True
        Me.labl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.labl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labl2.Location = New System.Drawing.Point(231, 23)
        Me.labl2.Name = Module1.DecryptString("", 0)
        Me.labl2.Size = New System.Drawing.Size(80, 13)
        Me.labl2.TabIndex = 84
        Me.labl2.Text = Module1.DecryptString("", 0)
        '
        'labl1
        '
        Me.labl1.Appearance.Options.UseTextOptions = True
        Me.labl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.labl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labl1.Location = New System.Drawing.Point(67, 23)
        Me.labl1.Name = Module1.DecryptString("", 0)
        Me.labl1.Size = New System.Drawing.Size(99, 13)
        Me.labl1.TabIndex = 68
        Me.labl1.Text = Module1.DecryptString("", 0)
        '
        'tbLevel4Col3
        '
        Me.tbLevel4Col3.EditValue = ""
        Me.tbLevel4Col3.Enabled = False
        Me.tbLevel4Col3.Location = New System.Drawing.Point(231, 117)
        Me.tbLevel4Col3.Name = Module1.DecryptString("", 0)
        Me.tbLevel4Col3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel4Col3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel4Col3.Properties.ReadOnly = True
        Me.tbLevel4Col3.Size = New System.Drawing.Size(80, 20)
        Me.tbLevel4Col3.TabIndex = 82
        '
        'tbLevel4Col2
        '
        Me.tbLevel4Col2.EditValue = ""
        Me.tbLevel4Col2.Enabled = False
        Me.tbLevel4Col2.Location = New System.Drawing.Point(172, 117)
        Me.tbLevel4Col2.Name = Module1.DecryptString("", 0)
        Me.tbLevel4Col2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel4Col2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel4Col2.Properties.ReadOnly = True
        Me.tbLevel4Col2.Size = New System.Drawing.Size(53, 20)
        Me.tbLevel4Col2.TabIndex = 81
        '
        'lbLevel4
        '
        Me.lbLevel4.Appearance.Options.UseTextOptions = True
        Me.lbLevel4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbLevel4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lbLevel4.Enabled = False
        Me.lbLevel4.Location = New System.Drawing.Point(5, 120)
        Me.lbLevel4.Name = Module1.DecryptString("", 0)
        Me.lbLevel4.Size = New System.Drawing.Size(57, 13)
        Me.lbLevel4.TabIndex = 79
        Me.lbLevel4.Text = Module1.DecryptString("", 0)
        Me.lbLevel4.ToolTip = Module1.DecryptString("", 0)
        '
        'tbLevel4Col1
        '
        Me.tbLevel4Col1.EditValue = ""
        Me.tbLevel4Col1.Enabled = False
        Me.tbLevel4Col1.Location = New System.Drawing.Point(67, 117)
        Me.tbLevel4Col1.Name = Module1.DecryptString("", 0)
        Me.tbLevel4Col1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel4Col1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel4Col1.Properties.ReadOnly = True
        Me.tbLevel4Col1.Size = New System.Drawing.Size(99, 20)
        Me.tbLevel4Col1.TabIndex = 80
        '
        'tbLevel3Col3
        '
        Me.tbLevel3Col3.AllowDrop = True
        Me.tbLevel3Col3.EditValue = ""
        Me.tbLevel3Col3.Enabled = False
        Me.tbLevel3Col3.Location = New System.Drawing.Point(231, 92)
        Me.tbLevel3Col3.Name = Module1.DecryptString("", 0)
        Me.tbLevel3Col3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel3Col3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel3Col3.Properties.ReadOnly = True
        Me.tbLevel3Col3.Size = New System.Drawing.Size(80, 20)
        Me.tbLevel3Col3.TabIndex = 78
        '
        'tbLevel3Col2
        '
        Me.tbLevel3Col2.EditValue = ""
        Me.tbLevel3Col2.Enabled = False
        Me.tbLevel3Col2.Location = New System.Drawing.Point(172, 92)
        Me.tbLevel3Col2.Name = Module1.DecryptString("", 0)
        Me.tbLevel3Col2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel3Col2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel3Col2.Properties.ReadOnly = True
        Me.tbLevel3Col2.Size = New System.Drawing.Size(53, 20)
        Me.tbLevel3Col2.TabIndex = 77
        '
        'lbLevel3
        '
        Me.lbLevel3.Appearance.Options.UseTextOptions = True
        Me.lbLevel3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbLevel3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lbLevel3.Enabled = False
        Me.lbLevel3.Location = New System.Drawing.Point(5, 94)
        Me.lbLevel3.Name = Module1.DecryptString("", 0)
        Me.lbLevel3.Size = New System.Drawing.Size(57, 13)
        Me.lbLevel3.TabIndex = 75
        Me.lbLevel3.Text = Module1.DecryptString("", 0)
        Me.lbLevel3.ToolTip = Module1.DecryptString("", 0)
        '
        'tbLevel3Col1
        '
        Me.tbLevel3Col1.EditValue = ""
        Me.tbLevel3Col1.Enabled = False
        Me.tbLevel3Col1.Location = New System.Drawing.Point(67, 92)
        Me.tbLevel3Col1.Name = Module1.DecryptString("", 0)
        Me.tbLevel3Col1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel3Col1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel3Col1.Properties.ReadOnly = True
        Me.tbLevel3Col1.Size = New System.Drawing.Size(99, 20)
        Me.tbLevel3Col1.TabIndex = 76
        '
        'tbLevel2Col3
        '
        Me.tbLevel2Col3.EditValue = ""
        Me.tbLevel2Col3.Enabled = False
        Me.tbLevel2Col3.Location = New System.Drawing.Point(231, 67)
        Me.tbLevel2Col3.Name = Module1.DecryptString("", 0)
        Me.tbLevel2Col3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel2Col3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel2Col3.Properties.ReadOnly = True
        Me.tbLevel2Col3.Size = New System.Drawing.Size(80, 20)
        Me.tbLevel2Col3.TabIndex = 74
        '
        'tbLevel2Col2
        '
        Me.tbLevel2Col2.EditValue = ""
        Me.tbLevel2Col2.Enabled = False
        Me.tbLevel2Col2.Location = New System.Drawing.Point(172, 67)
        Me.tbLevel2Col2.Name = Module1.DecryptString("", 0)
        Me.tbLevel2Col2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel2Col2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel2Col2.Properties.ReadOnly = True
        Me.tbLevel2Col2.Size = New System.Drawing.Size(53, 20)
        Me.tbLevel2Col2.TabIndex = 73
        '
        'lbLevel2
        '
        Me.lbLevel2.Appearance.Options.UseTextOptions = True
        Me.lbLevel2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbLevel2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lbLevel2.Enabled = False
        Me.lbLevel2.Location = New System.Drawing.Point(5, 68)
        Me.lbLevel2.Name = Module1.DecryptString("", 0)
        Me.lbLevel2.Size = New System.Drawing.Size(57, 13)
        Me.lbLevel2.TabIndex = 71
        Me.lbLevel2.Text = Module1.DecryptString("", 0)
        '
        'tbLevel2Col1
        '
        Me.tbLevel2Col1.AllowDrop = True
        Me.tbLevel2Col1.EditValue = ""
        Me.tbLevel2Col1.Enabled = False
        Me.tbLevel2Col1.Location = New System.Drawing.Point(67, 67)
        Me.tbLevel2Col1.Name = Module1.DecryptString("", 0)
        Me.tbLevel2Col1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel2Col1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel2Col1.Properties.ReadOnly = True
        Me.tbLevel2Col1.Size = New System.Drawing.Size(99, 20)
        Me.tbLevel2Col1.TabIndex = 72
        '
        'tbLevel1Col3
        '
        Me.tbLevel1Col3.EditValue = ""
        Me.tbLevel1Col3.Enabled = False
        Me.tbLevel1Col3.Location = New System.Drawing.Point(231, 42)
        Me.tbLevel1Col3.Name = Module1.DecryptString("", 0)
        Me.tbLevel1Col3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel1Col3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel1Col3.Properties.ReadOnly = True
        Me.tbLevel1Col3.Size = New System.Drawing.Size(80, 20)
        Me.tbLevel1Col3.TabIndex = 70
        '
        'tbLevel1Col2
        '
        Me.tbLevel1Col2.EditValue = ""
        Me.tbLevel1Col2.Enabled = False
        Me.tbLevel1Col2.Location = New System.Drawing.Point(172, 42)
        Me.tbLevel1Col2.Name = Module1.DecryptString("", 0)
        Me.tbLevel1Col2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel1Col2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel1Col2.Properties.ReadOnly = True
        Me.tbLevel1Col2.Size = New System.Drawing.Size(53, 20)
        Me.tbLevel1Col2.TabIndex = 69
        '
        'lbLevel1
        '
        Me.lbLevel1.Appearance.Options.UseTextOptions = True
        Me.lbLevel1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbLevel1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lbLevel1.Enabled = False
        Me.lbLevel1.Location = New System.Drawing.Point(5, 42)
        Me.lbLevel1.Name = Module1.DecryptString("", 0)
        Me.lbLevel1.Size = New System.Drawing.Size(57, 13)
        Me.lbLevel1.TabIndex = 68
        Me.lbLevel1.Text = Module1.DecryptString("", 0)
        '
        'tbLevel1Col1
        '
        Me.tbLevel1Col1.EditValue = ""
        Me.tbLevel1Col1.Enabled = False
        Me.tbLevel1Col1.Location = New System.Drawing.Point(67, 42)
        Me.tbLevel1Col1.Name = Module1.DecryptString("", 0)
        Me.tbLevel1Col1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbLevel1Col1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbLevel1Col1.Properties.ReadOnly = True
        Me.tbLevel1Col1.Size = New System.Drawing.Size(99, 20)
        Me.tbLevel1Col1.TabIndex = 68
        '
        'gcInfo
        '
        Me.gcInfo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gcInfo.BackColor = System.Drawing.Color.Transparent
        Me.gcInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gcInfo.Location = New System.Drawing.Point(503, 21)
        Me.gcInfo.MinimumSize = New System.Drawing.Size(405, 271)
        Me.gcInfo.Name = Module1.DecryptString("", 0)
        Me.gcInfo.Size = New System.Drawing.Size(405, 271)
        Me.gcInfo.TabIndex = 0
        '
        'RecordDetailView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Title = Module1.DecryptString("", 0)
        Me.Controls.Add(Me.gcInfo)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl7)
        Me.Controls.Add(Me.gcOrganization)
        Me.Name = Module1.DecryptString("", 0)
        Me.Size = New System.Drawing.Size(914, 446)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        Me.Controls.SetChildIndex(Me.gcOrganization, 0)
        Me.Controls.SetChildIndex(Me.GroupControl7, 0)
        Me.Controls.SetChildIndex(Me.GroupControl1, 0)
        Me.Controls.SetChildIndex(Me.gcInfo, 0)
        CType(Me.tbModel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStepping.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCpuID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbExtModel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbExtFamily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFamily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCodeName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCache.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPackage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbArch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCores.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcOrganization, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcOrganization.ResumeLayout(False)
        CType(Me.pbCpu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbProcessors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBrand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMcu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.tbRow2Col6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow2Col5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow1Col6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow1Col5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow2Col4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow2Col3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow2Col2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow2Col1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow1Col4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow1Col3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow1Col2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow1Col1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.tbLevel4Col4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel3Col4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel2Col4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel1Col4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel4Col3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel4Col2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel4Col1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel3Col3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel3Col2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel3Col1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel2Col3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel2Col2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel2Col1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel1Col3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel1Col2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLevel1Col1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Private WithEvents tbModel As DevExpress.XtraEditors.TextEdit
    Private WithEvents Label1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label2 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label3 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label4 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label5 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label6 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label7 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label8 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label9 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label10 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label11 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label12 As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label13 As DevExpress.XtraEditors.LabelControl
    Private WithEvents tbStepping As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbCpuID As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbExtModel As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbExtFamily As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbFamily As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbType As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbCodeName As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbCache As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbPackage As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbDesc As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbArch As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbCores As DevExpress.XtraEditors.TextEdit
    Private WithEvents gcOrganization As DevExpress.XtraEditors.GroupControl
    Private WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Private WithEvents lbExtModel As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbExtFamily As DevExpress.XtraEditors.LabelControl
    Private WithEvents tbRow1Col1 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbMcu As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbMode As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbRow2Col4 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbRow2Col3 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbRow2Col2 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbRow2Col1 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbRow1Col4 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbRow1Col3 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbRow1Col2 As DevExpress.XtraEditors.TextEdit
    Private WithEvents lbCoreCount As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbProcessors As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbArch As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbMode As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbMcu As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbFamily As DevExpress.XtraEditors.LabelControl
    Private WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Private WithEvents tbLevel1Col3 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbLevel1Col2 As DevExpress.XtraEditors.TextEdit
    Private WithEvents lbLevel1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents tbLevel1Col1 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbLevel4Col3 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbLevel4Col2 As DevExpress.XtraEditors.TextEdit
    Private WithEvents lbLevel4 As DevExpress.XtraEditors.LabelControl
    Private WithEvents tbLevel4Col1 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbLevel3Col3 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbLevel3Col2 As DevExpress.XtraEditors.TextEdit
    Private WithEvents lbLevel3 As DevExpress.XtraEditors.LabelControl
    Private WithEvents tbLevel3Col1 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbLevel2Col3 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbLevel2Col2 As DevExpress.XtraEditors.TextEdit
    Private WithEvents lbLevel2 As DevExpress.XtraEditors.LabelControl
    Private WithEvents tbLevel2Col1 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbProcessors As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbBrand As DevExpress.XtraEditors.TextEdit
    Private WithEvents lbCodeName As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbCache As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbBrand As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbPackage As DevExpress.XtraEditors.LabelControl
    Private WithEvents tbRow2Col6 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbRow2Col5 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbRow1Col6 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbRow1Col5 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbLevel4Col4 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbLevel3Col4 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbLevel2Col4 As DevExpress.XtraEditors.TextEdit
    Private WithEvents tbLevel1Col4 As DevExpress.XtraEditors.TextEdit
    Private WithEvents labl2 As DevExpress.XtraEditors.LabelControl
    Private WithEvents labl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents labl3 As DevExpress.XtraEditors.LabelControl
    Private pbCpu As System.Windows.Forms.PictureBox
    Private WithEvents gcInfo As ChartControl
End Class
