Partial Class DetailsPanel
    Inherits SlidingLabelPanel

    Private components As System.ComponentModel.IContainer
    Private TopLeftGroup As DevExpress.XtraEditors.GroupControl
    Private MiddleLeftGroup As DevExpress.XtraEditors.GroupControl
    Private BottomLeftGroup As DevExpress.XtraEditors.GroupControl
    Private TopLeftEdit1 As DevExpress.XtraEditors.TextEdit
    Private TopLeftLabel1 As DevExpress.XtraEditors.LabelControl
    Private TopLeftLabel2 As DevExpress.XtraEditors.LabelControl
    Private TopLeftLabel3 As DevExpress.XtraEditors.LabelControl
    Private TopLeftEdit3 As DevExpress.XtraEditors.TextEdit
    Private TopLeftEdit2 As DevExpress.XtraEditors.TextEdit
    Private TopLeftLabel6 As DevExpress.XtraEditors.LabelControl
    Private TopLeftEdit6 As DevExpress.XtraEditors.TextEdit
    Private TopLeftLabel4 As DevExpress.XtraEditors.LabelControl
    Private TopLeftLabel5 As DevExpress.XtraEditors.LabelControl
    Private TopLeftEdit5 As DevExpress.XtraEditors.TextEdit
    Private TopLeftEdit4 As DevExpress.XtraEditors.TextEdit
    Private MiddleLeftLabel1 As DevExpress.XtraEditors.LabelControl
    Private MiddleLeftEdit1 As DevExpress.XtraEditors.TextEdit
    Private MiddleLeftLabel3 As DevExpress.XtraEditors.LabelControl
    Private MiddleLeftEdit3 As DevExpress.XtraEditors.TextEdit
    Private MiddleLeftLabel2 As DevExpress.XtraEditors.LabelControl
    Private MiddleLeftEdit2 As DevExpress.XtraEditors.TextEdit
    Private BottomLeftLabel2 As DevExpress.XtraEditors.LabelControl
    Private BottomLeftEdit1 As DevExpress.XtraEditors.TextEdit
    Private BottomLeftLabel3 As DevExpress.XtraEditors.LabelControl
    Private BottomLeftLabel1 As DevExpress.XtraEditors.LabelControl
    Private BottomLeftEdit3 As DevExpress.XtraEditors.TextEdit
    Private BottomLeftEdit2 As DevExpress.XtraEditors.TextEdit
    Private TopRightGroup As DevExpress.XtraEditors.GroupControl
    Private TopRightLabel2 As DevExpress.XtraEditors.LabelControl
    Private TopRightEdit2 As DevExpress.XtraEditors.TextEdit
    Private TopRightLabel3 As DevExpress.XtraEditors.LabelControl
    Private TopRightEdit1 As DevExpress.XtraEditors.TextEdit
    Private TopRightLabel4 As DevExpress.XtraEditors.LabelControl
    Private TopRightLabel1 As DevExpress.XtraEditors.LabelControl
    Private TopRightEdit4 As DevExpress.XtraEditors.TextEdit
    Private TopRightEdit3 As DevExpress.XtraEditors.TextEdit
    Private BottomRightGroup As DevExpress.XtraEditors.GroupControl
    Private BottomRightEdit6 As DevExpress.XtraEditors.TextEdit
    Private BottomRightLabel6 As DevExpress.XtraEditors.LabelControl
    Private BottomRightEdit5 As DevExpress.XtraEditors.TextEdit
    Private BottomRightLabel5 As DevExpress.XtraEditors.LabelControl
    Private BottomRightEdit4 As DevExpress.XtraEditors.TextEdit
    Private BottomRightLabel4 As DevExpress.XtraEditors.LabelControl
    Private BottomRightEdit3 As DevExpress.XtraEditors.TextEdit
    Private BottomRightLabel3 As DevExpress.XtraEditors.LabelControl
    Private BottomRightEdit2 As DevExpress.XtraEditors.TextEdit
    Private BottomRightLabel2 As DevExpress.XtraEditors.LabelControl
    Private BottomRightEdit1 As DevExpress.XtraEditors.TextEdit
    Private BottomRightLabel1 As DevExpress.XtraEditors.LabelControl
    Private BottomRightEdit7 As DevExpress.XtraEditors.TextEdit
    Private BottomRightLabel7 As DevExpress.XtraEditors.LabelControl
    Private BottomRightEdit8 As DevExpress.XtraEditors.TextEdit
    Private BottomRightLabel8 As DevExpress.XtraEditors.LabelControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            Me.components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Component Designer generated code "

    Private Sub InitializeComponent()
        Me.TopLeftGroup = New DevExpress.XtraEditors.GroupControl()
        Me.TopLeftLabel6 = New DevExpress.XtraEditors.LabelControl()
        Me.TopLeftEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.TopLeftLabel4 = New DevExpress.XtraEditors.LabelControl()
        Me.TopLeftLabel5 = New DevExpress.XtraEditors.LabelControl()
        Me.TopLeftEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TopLeftEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TopLeftLabel2 = New DevExpress.XtraEditors.LabelControl()
        Me.TopLeftLabel3 = New DevExpress.XtraEditors.LabelControl()
        Me.TopLeftEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TopLeftEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TopLeftEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.TopLeftLabel1 = New DevExpress.XtraEditors.LabelControl()
        Me.MiddleLeftGroup = New DevExpress.XtraEditors.GroupControl()
        Me.MiddleLeftLabel3 = New DevExpress.XtraEditors.LabelControl()
        Me.MiddleLeftEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.MiddleLeftLabel2 = New DevExpress.XtraEditors.LabelControl()
        Me.MiddleLeftEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.MiddleLeftLabel1 = New DevExpress.XtraEditors.LabelControl()
        Me.MiddleLeftEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomLeftGroup = New DevExpress.XtraEditors.GroupControl()
        Me.BottomLeftLabel2 = New DevExpress.XtraEditors.LabelControl()
        Me.BottomLeftEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomLeftLabel3 = New DevExpress.XtraEditors.LabelControl()
        Me.BottomLeftLabel1 = New DevExpress.XtraEditors.LabelControl()
        Me.BottomLeftEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomLeftEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TopRightGroup = New DevExpress.XtraEditors.GroupControl()
        Me.TopRightLabel2 = New DevExpress.XtraEditors.LabelControl()
        Me.TopRightEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TopRightLabel3 = New DevExpress.XtraEditors.LabelControl()
        Me.TopRightEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.TopRightLabel4 = New DevExpress.XtraEditors.LabelControl()
        Me.TopRightLabel1 = New DevExpress.XtraEditors.LabelControl()
        Me.TopRightEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TopRightEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomRightGroup = New DevExpress.XtraEditors.GroupControl()
        Me.BottomRightEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomRightLabel8 = New DevExpress.XtraEditors.LabelControl()
        Me.BottomRightEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomRightLabel7 = New DevExpress.XtraEditors.LabelControl()
        Me.BottomRightEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomRightLabel6 = New DevExpress.XtraEditors.LabelControl()
        Me.BottomRightEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomRightLabel5 = New DevExpress.XtraEditors.LabelControl()
        Me.BottomRightEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomRightLabel4 = New DevExpress.XtraEditors.LabelControl()
        Me.BottomRightEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomRightLabel3 = New DevExpress.XtraEditors.LabelControl()
        Me.BottomRightEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomRightLabel2 = New DevExpress.XtraEditors.LabelControl()
        Me.BottomRightEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.BottomRightLabel1 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.TopLeftGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopLeftGroup.SuspendLayout()
        CType(Me.TopLeftEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopLeftEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopLeftEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopLeftEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopLeftEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopLeftEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MiddleLeftGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MiddleLeftGroup.SuspendLayout()
        CType(Me.MiddleLeftEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MiddleLeftEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MiddleLeftEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomLeftGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BottomLeftGroup.SuspendLayout()
        CType(Me.BottomLeftEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomLeftEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomLeftEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRightGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRightGroup.SuspendLayout()
        CType(Me.TopRightEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRightEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRightEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRightEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRightGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BottomRightGroup.SuspendLayout()
        CType(Me.BottomRightEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRightEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRightEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRightEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRightEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRightEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRightEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRightEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        TitleLabel.Location = New System.Drawing.Point(0, 0)
        TitleLabel.Size = New System.Drawing.Size(914, 18)
        TitleLabel.Text = Module1.DecryptString("", 15)
        '
        'TopLeftGroup
        '
        Me.TopLeftGroup.Controls.Add(Me.TopLeftLabel6)
        Me.TopLeftGroup.Controls.Add(Me.TopLeftEdit6)
        Me.TopLeftGroup.Controls.Add(Me.TopLeftLabel4)
        Me.TopLeftGroup.Controls.Add(Me.TopLeftLabel5)
        Me.TopLeftGroup.Controls.Add(Me.TopLeftEdit5)
        Me.TopLeftGroup.Controls.Add(Me.TopLeftEdit4)
        Me.TopLeftGroup.Controls.Add(Me.TopLeftLabel2)
        Me.TopLeftGroup.Controls.Add(Me.TopLeftLabel3)
        Me.TopLeftGroup.Controls.Add(Me.TopLeftEdit3)
        Me.TopLeftGroup.Controls.Add(Me.TopLeftEdit2)
        Me.TopLeftGroup.Controls.Add(Me.TopLeftEdit1)
        Me.TopLeftGroup.Controls.Add(Me.TopLeftLabel1)
        Me.TopLeftGroup.Location = New System.Drawing.Point(3, 21)
        Me.TopLeftGroup.Name = Module1.DecryptString("", 15)
        Me.TopLeftGroup.Size = New System.Drawing.Size(494, 129)
        Me.TopLeftGroup.TabIndex = 6
        Me.TopLeftGroup.Text = Module1.DecryptString("", 15)
        '
        'TopLeftLabel6
        '
        Me.TopLeftLabel6.Appearance.Options.UseTextOptions = True
        Me.TopLeftLabel6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TopLeftLabel6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TopLeftLabel6.Location = New System.Drawing.Point(3, 106)
        Me.TopLeftLabel6.Name = Module1.DecryptString("", 15)
        Me.TopLeftLabel6.Size = New System.Drawing.Size(95, 13)
        Me.TopLeftLabel6.TabIndex = 32
        Me.TopLeftLabel6.Text = Module1.DecryptString("", 15)
        '
        'TopLeftEdit6
        '
        Me.TopLeftEdit6.Location = New System.Drawing.Point(101, 103)
        Me.TopLeftEdit6.Name = Module1.DecryptString("", 15)
        Me.TopLeftEdit6.Properties.Appearance.Options.UseTextOptions = True
        Me.TopLeftEdit6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TopLeftEdit6.Properties.ReadOnly = True
        Me.TopLeftEdit6.Size = New System.Drawing.Size(388, 20)
        Me.TopLeftEdit6.TabIndex = 34
        '
        'TopLeftLabel4
        '
        Me.TopLeftLabel4.Appearance.Options.UseTextOptions = True
        Me.TopLeftLabel4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TopLeftLabel4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TopLeftLabel4.Location = New System.Drawing.Point(3, 80)
        Me.TopLeftLabel4.Name = Module1.DecryptString("", 15)
        Me.TopLeftLabel4.Size = New System.Drawing.Size(95, 13)
        Me.TopLeftLabel4.TabIndex = 28
        Me.TopLeftLabel4.Text = Module1.DecryptString("", 15)
        '
        'TopLeftLabel5
        '
        Me.TopLeftLabel5.Appearance.Options.UseTextOptions = True
        Me.TopLeftLabel5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TopLeftLabel5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TopLeftLabel5.Location = New System.Drawing.Point(242, 80)
        Me.TopLeftLabel5.Name = Module1.DecryptString("", 15)
        Me.TopLeftLabel5.Size = New System.Drawing.Size(101, 13)
        Me.TopLeftLabel5.TabIndex = 29
        Me.TopLeftLabel5.Text = Module1.DecryptString("", 15)
        '
        'TopLeftEdit5
        '
        Me.TopLeftEdit5.Location = New System.Drawing.Point(349, 77)
        Me.TopLeftEdit5.Name = Module1.DecryptString("", 15)
        Me.TopLeftEdit5.Properties.Appearance.Options.UseTextOptions = True
        Me.TopLeftEdit5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TopLeftEdit5.Properties.ReadOnly = True
        Me.TopLeftEdit5.Size = New System.Drawing.Size(140, 20)
        Me.TopLeftEdit5.TabIndex = 31
        '
        'TopLeftEdit4
        '
        Me.TopLeftEdit4.Location = New System.Drawing.Point(101, 77)
        Me.TopLeftEdit4.Name = Module1.DecryptString("", 15)
        Me.TopLeftEdit4.Properties.Appearance.Options.UseTextOptions = True
        Me.TopLeftEdit4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TopLeftEdit4.Properties.ReadOnly = True
        Me.TopLeftEdit4.Size = New System.Drawing.Size(140, 20)
        Me.TopLeftEdit4.TabIndex = 30
        '
        'TopLeftLabel2
        '
        Me.TopLeftLabel2.Appearance.Options.UseTextOptions = True
        Me.TopLeftLabel2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TopLeftLabel2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TopLeftLabel2.Location = New System.Drawing.Point(3, 54)
        Me.TopLeftLabel2.Name = Module1.DecryptString("", 15)
        Me.TopLeftLabel2.Size = New System.Drawing.Size(95, 13)
        Me.TopLeftLabel2.TabIndex = 24
        Me.TopLeftLabel2.Text = Module1.DecryptString("", 15)
        '
        'TopLeftLabel3
        '
        Me.TopLeftLabel3.Appearance.Options.UseTextOptions = True
        Me.TopLeftLabel3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TopLeftLabel3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TopLeftLabel3.Location = New System.Drawing.Point(242, 54)
        Me.TopLeftLabel3.Name = Module1.DecryptString("", 15)
        Me.TopLeftLabel3.Size = New System.Drawing.Size(101, 13)
        Me.TopLeftLabel3.TabIndex = 25
        Me.TopLeftLabel3.Text = Module1.DecryptString("", 15)
        '
        'TopLeftEdit3
        '
        Me.TopLeftEdit3.Location = New System.Drawing.Point(349, 51)
        Me.TopLeftEdit3.Name = Module1.DecryptString("", 15)
        Me.TopLeftEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.TopLeftEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TopLeftEdit3.Properties.ReadOnly = True
        Me.TopLeftEdit3.Size = New System.Drawing.Size(140, 20)
        Me.TopLeftEdit3.TabIndex = 27
        '
        'TopLeftEdit2
        '
        Me.TopLeftEdit2.Location = New System.Drawing.Point(101, 51)
        Me.TopLeftEdit2.Name = Module1.DecryptString("", 15)
        Me.TopLeftEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.TopLeftEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TopLeftEdit2.Properties.ReadOnly = True
        Me.TopLeftEdit2.Size = New System.Drawing.Size(140, 20)
        Me.TopLeftEdit2.TabIndex = 26
        '
        'TopLeftEdit1
        '
        Me.TopLeftEdit1.Location = New System.Drawing.Point(101, 25)
        Me.TopLeftEdit1.Name = Module1.DecryptString("", 15)
        Me.TopLeftEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TopLeftEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TopLeftEdit1.Properties.ReadOnly = True
        Me.TopLeftEdit1.Size = New System.Drawing.Size(388, 20)
        Me.TopLeftEdit1.TabIndex = 8
        '
        'TopLeftLabel1
        '
        Me.TopLeftLabel1.Appearance.Options.UseTextOptions = True
        Me.TopLeftLabel1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TopLeftLabel1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TopLeftLabel1.Location = New System.Drawing.Point(3, 28)
        Me.TopLeftLabel1.Name = Module1.DecryptString("", 15)
        Me.TopLeftLabel1.Size = New System.Drawing.Size(95, 13)
        Me.TopLeftLabel1.TabIndex = 9
        Me.TopLeftLabel1.Text = Module1.DecryptString("", 15)
        '
        'MiddleLeftGroup
        '
        Me.MiddleLeftGroup.Controls.Add(Me.MiddleLeftLabel3)
        Me.MiddleLeftGroup.Controls.Add(Me.MiddleLeftEdit3)
        Me.MiddleLeftGroup.Controls.Add(Me.MiddleLeftLabel2)
        Me.MiddleLeftGroup.Controls.Add(Me.MiddleLeftEdit2)
        Me.MiddleLeftGroup.Controls.Add(Me.MiddleLeftLabel1)
        Me.MiddleLeftGroup.Controls.Add(Me.MiddleLeftEdit1)
        Me.MiddleLeftGroup.Location = New System.Drawing.Point(3, 156)
        Me.MiddleLeftGroup.Name = Module1.DecryptString("", 15)
        Me.MiddleLeftGroup.Size = New System.Drawing.Size(494, 82)
        Me.MiddleLeftGroup.TabIndex = 7
        Me.MiddleLeftGroup.Text = Module1.DecryptString("", 15)
        '
        'MiddleLeftLabel3
        '
        Me.MiddleLeftLabel3.Appearance.Options.UseTextOptions = True
        Me.MiddleLeftLabel3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.MiddleLeftLabel3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.MiddleLeftLabel3.Location = New System.Drawing.Point(256, 54)
        Me.MiddleLeftLabel3.Name = Module1.DecryptString("", 15)
        Me.MiddleLeftLabel3.Size = New System.Drawing.Size(87, 13)
        Me.MiddleLeftLabel3.TabIndex = 31
        Me.MiddleLeftLabel3.Text = Module1.DecryptString("", 15)
        '
        'MiddleLeftEdit3
        '
        Me.MiddleLeftEdit3.Location = New System.Drawing.Point(349, 51)
        Me.MiddleLeftEdit3.Name = Module1.DecryptString("", 15)
        Me.MiddleLeftEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.MiddleLeftEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MiddleLeftEdit3.Properties.ReadOnly = True
        Me.MiddleLeftEdit3.Size = New System.Drawing.Size(140, 20)
        Me.MiddleLeftEdit3.TabIndex = 32
        '
        'MiddleLeftLabel2
        '
        Me.MiddleLeftLabel2.Appearance.Options.UseTextOptions = True
        Me.MiddleLeftLabel2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.MiddleLeftLabel2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.MiddleLeftLabel2.Location = New System.Drawing.Point(8, 54)
        Me.MiddleLeftLabel2.Name = Module1.DecryptString("", 15)
        Me.MiddleLeftLabel2.Size = New System.Drawing.Size(90, 13)
        Me.MiddleLeftLabel2.TabIndex = 29
        Me.MiddleLeftLabel2.Text = Module1.DecryptString("", 15)
        '
        'MiddleLeftEdit2
        '
        Me.MiddleLeftEdit2.Location = New System.Drawing.Point(101, 51)
        Me.MiddleLeftEdit2.Name = Module1.DecryptString("", 15)
        Me.MiddleLeftEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.MiddleLeftEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MiddleLeftEdit2.Properties.ReadOnly = True
        Me.MiddleLeftEdit2.Size = New System.Drawing.Size(140, 20)
        Me.MiddleLeftEdit2.TabIndex = 30
        '
        'MiddleLeftLabel1
        '
        Me.MiddleLeftLabel1.Appearance.Options.UseTextOptions = True
        Me.MiddleLeftLabel1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.MiddleLeftLabel1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.MiddleLeftLabel1.Location = New System.Drawing.Point(8, 28)
        Me.MiddleLeftLabel1.Name = Module1.DecryptString("", 15)
        Me.MiddleLeftLabel1.Size = New System.Drawing.Size(90, 13)
        Me.MiddleLeftLabel1.TabIndex = 27
        Me.MiddleLeftLabel1.Text = Module1.DecryptString("", 15)
        '
        'MiddleLeftEdit1
        '
        Me.MiddleLeftEdit1.Location = New System.Drawing.Point(101, 25)
        Me.MiddleLeftEdit1.Name = Module1.DecryptString("", 15)
        Me.MiddleLeftEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.MiddleLeftEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MiddleLeftEdit1.Properties.ReadOnly = True
        Me.MiddleLeftEdit1.Size = New System.Drawing.Size(388, 20)
        Me.MiddleLeftEdit1.TabIndex = 28
        '
        'BottomLeftGroup
        '
        Me.BottomLeftGroup.Controls.Add(Me.BottomLeftLabel2)
        Me.BottomLeftGroup.Controls.Add(Me.BottomLeftEdit1)
        Me.BottomLeftGroup.Controls.Add(Me.BottomLeftLabel3)
        Me.BottomLeftGroup.Controls.Add(Me.BottomLeftLabel1)
        Me.BottomLeftGroup.Controls.Add(Me.BottomLeftEdit3)
        Me.BottomLeftGroup.Controls.Add(Me.BottomLeftEdit2)
        Me.BottomLeftGroup.Location = New System.Drawing.Point(3, 244)
        Me.BottomLeftGroup.Name = Module1.DecryptString("", 15)
        Me.BottomLeftGroup.Size = New System.Drawing.Size(494, 77)
        Me.BottomLeftGroup.TabIndex = 7
        Me.BottomLeftGroup.Text = Module1.DecryptString("", 15)
        '
        'BottomLeftLabel2
        '
        Me.BottomLeftLabel2.Appearance.Options.UseTextOptions = True
        Me.BottomLeftLabel2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BottomLeftLabel2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.BottomLeftLabel2.Enabled = False
        Me.BottomLeftLabel2.Location = New System.Drawing.Point(3, 54)
        Me.BottomLeftLabel2.Name = Module1.DecryptString("", 15)
        Me.BottomLeftLabel2.Size = New System.Drawing.Size(95, 13)
        Me.BottomLeftLabel2.TabIndex = 35
        Me.BottomLeftLabel2.Text = Module1.DecryptString("", 15)
        '
        'BottomLeftEdit1
        '
        Me.BottomLeftEdit1.Enabled = False
        Me.BottomLeftEdit1.Location = New System.Drawing.Point(101, 25)
        Me.BottomLeftEdit1.Name = Module1.DecryptString("", 15)
        Me.BottomLeftEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.BottomLeftEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BottomLeftEdit1.Properties.ReadOnly = True
        Me.BottomLeftEdit1.Size = New System.Drawing.Size(388, 20)
        Me.BottomLeftEdit1.TabIndex = 35
        '
        'BottomLeftLabel3
        '
        Me.BottomLeftLabel3.Appearance.Options.UseTextOptions = True
        Me.BottomLeftLabel3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BottomLeftLabel3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.BottomLeftLabel3.Enabled = False
        Me.BottomLeftLabel3.Location = New System.Drawing.Point(247, 54)
        Me.BottomLeftLabel3.Name = Module1.DecryptString("", 15)
        Me.BottomLeftLabel3.Size = New System.Drawing.Size(96, 13)
        Me.BottomLeftLabel3.TabIndex = 36
        Me.BottomLeftLabel3.Text = Module1.DecryptString("", 15)
        '
        'BottomLeftLabel1
        '
        Me.BottomLeftLabel1.Appearance.Options.UseTextOptions = True
        Me.BottomLeftLabel1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BottomLeftLabel1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.BottomLeftLabel1.Enabled = False
        Me.BottomLeftLabel1.Location = New System.Drawing.Point(17, 28)
        Me.BottomLeftLabel1.Name = Module1.DecryptString("", 15)
        Me.BottomLeftLabel1.Size = New System.Drawing.Size(81, 13)
        Me.BottomLeftLabel1.TabIndex = 36
        Me.BottomLeftLabel1.Text = Module1.DecryptString("", 15)
        '
        'BottomLeftEdit3
        '
        Me.BottomLeftEdit3.Enabled = False
        Me.BottomLeftEdit3.Location = New System.Drawing.Point(349, 51)
        Me.BottomLeftEdit3.Name = Module1.DecryptString("", 15)
        Me.BottomLeftEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.BottomLeftEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BottomLeftEdit3.Properties.ReadOnly = True
        Me.BottomLeftEdit3.Size = New System.Drawing.Size(140, 20)
        Me.BottomLeftEdit3.TabIndex = 38
        '
        'BottomLeftEdit2
        '
        Me.BottomLeftEdit2.Enabled = False
        Me.BottomLeftEdit2.Location = New System.Drawing.Point(101, 51)
        Me.BottomLeftEdit2.Name = Module1.DecryptString("", 15)
        Me.BottomLeftEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.BottomLeftEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BottomLeftEdit2.Properties.ReadOnly = True
        Me.BottomLeftEdit2.Size = New System.Drawing.Size(140, 20)
        Me.BottomLeftEdit2.TabIndex = 37
        '
        'TopRightGroup
        '
        Me.TopRightGroup.Controls.Add(Me.TopRightLabel2)
        Me.TopRightGroup.Controls.Add(Me.TopRightEdit2)
        Me.TopRightGroup.Controls.Add(Me.TopRightLabel3)
        Me.TopRightGroup.Controls.Add(Me.TopRightEdit1)
        Me.TopRightGroup.Controls.Add(Me.TopRightLabel4)
        Me.TopRightGroup.Controls.Add(Me.TopRightLabel1)
        Me.TopRightGroup.Controls.Add(Me.TopRightEdit4)
        Me.TopRightGroup.Controls.Add(Me.TopRightEdit3)
        Me.TopRightGroup.Location = New System.Drawing.Point(503, 21)
        Me.TopRightGroup.Name = Module1.DecryptString("", 15)
        Me.TopRightGroup.Size = New System.Drawing.Size(408, 77)
        Me.TopRightGroup.TabIndex = 41
        Me.TopRightGroup.Text = Module1.DecryptString("", 15)
        '
        'TopRightLabel2
        '
        Me.TopRightLabel2.Appearance.Options.UseTextOptions = True
        Me.TopRightLabel2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TopRightLabel2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TopRightLabel2.Location = New System.Drawing.Point(192, 28)
        Me.TopRightLabel2.Name = Module1.DecryptString("", 15)
        Me.TopRightLabel2.Size = New System.Drawing.Size(84, 13)
        Me.TopRightLabel2.TabIndex = 42
        Me.TopRightLabel2.Text = Module1.DecryptString("", 15)
        '
        'TopRightEdit2
        '
        Me.TopRightEdit2.Location = New System.Drawing.Point(282, 25)
        Me.TopRightEdit2.Name = Module1.DecryptString("", 15)
        Me.TopRightEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.TopRightEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TopRightEdit2.Properties.ReadOnly = True
        Me.TopRightEdit2.Size = New System.Drawing.Size(121, 20)
        Me.TopRightEdit2.TabIndex = 41
        '
        'TopRightLabel3
        '
        Me.TopRightLabel3.Appearance.Options.UseTextOptions = True
        Me.TopRightLabel3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TopRightLabel3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TopRightLabel3.Location = New System.Drawing.Point(6, 54)
        Me.TopRightLabel3.Name = Module1.DecryptString("", 15)
        Me.TopRightLabel3.Size = New System.Drawing.Size(47, 13)
        Me.TopRightLabel3.TabIndex = 35
        Me.TopRightLabel3.Text = Module1.DecryptString("", 15)
        '
        'TopRightEdit1
        '
        Me.TopRightEdit1.Location = New System.Drawing.Point(59, 25)
        Me.TopRightEdit1.Name = Module1.DecryptString("", 15)
        Me.TopRightEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TopRightEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TopRightEdit1.Properties.ReadOnly = True
        Me.TopRightEdit1.Size = New System.Drawing.Size(127, 20)
        Me.TopRightEdit1.TabIndex = 35
        '
        'TopRightLabel4
        '
        Me.TopRightLabel4.Appearance.Options.UseTextOptions = True
        Me.TopRightLabel4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TopRightLabel4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TopRightLabel4.Location = New System.Drawing.Point(192, 54)
        Me.TopRightLabel4.Name = Module1.DecryptString("", 15)
        Me.TopRightLabel4.Size = New System.Drawing.Size(84, 13)
        Me.TopRightLabel4.TabIndex = 36
        Me.TopRightLabel4.Text = Module1.DecryptString("", 15)
        '
        'TopRightLabel1
        '
        Me.TopRightLabel1.Appearance.Options.UseTextOptions = True
        Me.TopRightLabel1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TopRightLabel1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TopRightLabel1.Location = New System.Drawing.Point(6, 28)
        Me.TopRightLabel1.Name = Module1.DecryptString("", 15)
        Me.TopRightLabel1.Size = New System.Drawing.Size(47, 13)
        Me.TopRightLabel1.TabIndex = 36
        Me.TopRightLabel1.Text = Module1.DecryptString("", 15)
        '
        'TopRightEdit4
        '
        Me.TopRightEdit4.Location = New System.Drawing.Point(282, 51)
        Me.TopRightEdit4.Name = Module1.DecryptString("", 15)
        Me.TopRightEdit4.Properties.Appearance.Options.UseTextOptions = True
        Me.TopRightEdit4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TopRightEdit4.Properties.ReadOnly = True
        Me.TopRightEdit4.Size = New System.Drawing.Size(121, 20)
        Me.TopRightEdit4.TabIndex = 38
        '
        'TopRightEdit3
        '
        Me.TopRightEdit3.Location = New System.Drawing.Point(59, 51)
        Me.TopRightEdit3.Name = Module1.DecryptString("", 15)
        Me.TopRightEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.TopRightEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TopRightEdit3.Properties.ReadOnly = True
        Me.TopRightEdit3.Size = New System.Drawing.Size(127, 20)
        Me.TopRightEdit3.TabIndex = 37
        '
        'BottomRightGroup
        '
        Me.BottomRightGroup.Controls.Add(Me.BottomRightEdit8)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightLabel8)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightEdit7)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightLabel7)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightEdit6)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightLabel6)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightEdit5)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightLabel5)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightEdit4)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightLabel4)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightEdit3)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightLabel3)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightEdit2)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightLabel2)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightEdit1)
        Me.BottomRightGroup.Controls.Add(Me.BottomRightLabel1)
        Me.BottomRightGroup.Location = New System.Drawing.Point(503, 104)
        Me.BottomRightGroup.Name = Module1.DecryptString("", 15)
        Me.BottomRightGroup.Size = New System.Drawing.Size(408, 234)
        Me.BottomRightGroup.TabIndex = 41
        Me.BottomRightGroup.Text = Module1.DecryptString("", 15)
        '
        'BottomRightEdit8
        '
        Me.BottomRightEdit8.Location = New System.Drawing.Point(282, 207)
        Me.BottomRightEdit8.Name = Module1.DecryptString("", 15)
        Me.BottomRightEdit8.Properties.Appearance.Options.UseTextOptions = True
        Me.BottomRightEdit8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BottomRightEdit8.Properties.ReadOnly = True
        Me.BottomRightEdit8.Size = New System.Drawing.Size(121, 20)
        Me.BottomRightEdit8.TabIndex = 49
        '
        'BottomRightLabel8
        '
        Me.BottomRightLabel8.Appearance.Options.UseTextOptions = True
        Me.BottomRightLabel8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BottomRightLabel8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.BottomRightLabel8.Location = New System.Drawing.Point(6, 210)
        Me.BottomRightLabel8.Name = Module1.DecryptString("", 15)
        Me.BottomRightLabel8.Size = New System.Drawing.Size(270, 13)
        Me.BottomRightLabel8.TabIndex = 50
        Me.BottomRightLabel8.Text = Module1.DecryptString("", 15)
        '
        'BottomRightEdit7
        '
        Me.BottomRightEdit7.Location = New System.Drawing.Point(282, 181)
        Me.BottomRightEdit7.Name = Module1.DecryptString("", 15)
        Me.BottomRightEdit7.Properties.Appearance.Options.UseTextOptions = True
        Me.BottomRightEdit7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BottomRightEdit7.Properties.ReadOnly = True
        Me.BottomRightEdit7.Size = New System.Drawing.Size(121, 20)
        Me.BottomRightEdit7.TabIndex = 47
        '
        'BottomRightLabel7
        '
        Me.BottomRightLabel7.Appearance.Options.UseTextOptions = True
        Me.BottomRightLabel7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BottomRightLabel7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.BottomRightLabel7.Location = New System.Drawing.Point(6, 184)
        Me.BottomRightLabel7.Name = Module1.DecryptString("", 15)
        Me.BottomRightLabel7.Size = New System.Drawing.Size(270, 13)
        Me.BottomRightLabel7.TabIndex = 48
        Me.BottomRightLabel7.Text = Module1.DecryptString("", 15)
        '
        'BottomRightEdit6
        '
        Me.BottomRightEdit6.Location = New System.Drawing.Point(282, 155)
        Me.BottomRightEdit6.Name = Module1.DecryptString("", 15)
        Me.BottomRightEdit6.Properties.Appearance.Options.UseTextOptions = True
        Me.BottomRightEdit6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BottomRightEdit6.Properties.ReadOnly = True
        Me.BottomRightEdit6.Size = New System.Drawing.Size(121, 20)
        Me.BottomRightEdit6.TabIndex = 45
        '
        'BottomRightLabel6
        '
        Me.BottomRightLabel6.Appearance.Options.UseTextOptions = True
        Me.BottomRightLabel6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BottomRightLabel6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.BottomRightLabel6.Location = New System.Drawing.Point(6, 158)
        Me.BottomRightLabel6.Name = Module1.DecryptString("", 15)
        Me.BottomRightLabel6.Size = New System.Drawing.Size(270, 13)
        Me.BottomRightLabel6.TabIndex = 46
        Me.BottomRightLabel6.Text = Module1.DecryptString("", 15)
        '
        'BottomRightEdit5
        '
        Me.BottomRightEdit5.Location = New System.Drawing.Point(282, 129)
        Me.BottomRightEdit5.Name = Module1.DecryptString("", 15)
        Me.BottomRightEdit5.Properties.Appearance.Options.UseTextOptions = True
        Me.BottomRightEdit5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BottomRightEdit5.Properties.ReadOnly = True
        Me.BottomRightEdit5.Size = New System.Drawing.Size(121, 20)
        Me.BottomRightEdit5.TabIndex = 43
        '
        'BottomRightLabel5
        '
        Me.BottomRightLabel5.Appearance.Options.UseTextOptions = True
        Me.BottomRightLabel5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BottomRightLabel5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.BottomRightLabel5.Location = New System.Drawing.Point(6, 132)
        Me.BottomRightLabel5.Name = Module1.DecryptString("", 15)
        Me.BottomRightLabel5.Size = New System.Drawing.Size(270, 13)
        Me.BottomRightLabel5.TabIndex = 44
        Me.BottomRightLabel5.Text = Module1.DecryptString("", 15)
        '
        'BottomRightEdit4
        '
        Me.BottomRightEdit4.Location = New System.Drawing.Point(282, 103)
        Me.BottomRightEdit4.Name = Module1.DecryptString("", 15)
        Me.BottomRightEdit4.Properties.Appearance.Options.UseTextOptions = True
        Me.BottomRightEdit4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BottomRightEdit4.Properties.ReadOnly = True
        Me.BottomRightEdit4.Size = New System.Drawing.Size(121, 20)
        Me.BottomRightEdit4.TabIndex = 41
        '
        'BottomRightLabel4
        '
        Me.BottomRightLabel4.Appearance.Options.UseTextOptions = True
        Me.BottomRightLabel4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BottomRightLabel4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.BottomRightLabel4.Location = New System.Drawing.Point(6, 106)
        Me.BottomRightLabel4.Name = Module1.DecryptString("", 15)
        Me.BottomRightLabel4.Size = New System.Drawing.Size(270, 13)
        Me.BottomRightLabel4.TabIndex = 42
        Me.BottomRightLabel4.Text = Module1.DecryptString("", 15)
        '
        'BottomRightEdit3
        '
        Me.BottomRightEdit3.Location = New System.Drawing.Point(282, 77)
        Me.BottomRightEdit3.Name = Module1.DecryptString("", 15)
        Me.BottomRightEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.BottomRightEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BottomRightEdit3.Properties.ReadOnly = True
        Me.BottomRightEdit3.Size = New System.Drawing.Size(121, 20)
        Me.BottomRightEdit3.TabIndex = 39
        '
        'BottomRightLabel3
        '
        Me.BottomRightLabel3.Appearance.Options.UseTextOptions = True
        Me.BottomRightLabel3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BottomRightLabel3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.BottomRightLabel3.Location = New System.Drawing.Point(6, 80)
        Me.BottomRightLabel3.Name = Module1.DecryptString("", 15)
        Me.BottomRightLabel3.Size = New System.Drawing.Size(270, 13)
        Me.BottomRightLabel3.TabIndex = 40
        Me.BottomRightLabel3.Text = Module1.DecryptString("", 15)
        '
        'BottomRightEdit2
        '
        Me.BottomRightEdit2.Location = New System.Drawing.Point(282, 51)
        Me.BottomRightEdit2.Name = Module1.DecryptString("", 15)
        Me.BottomRightEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.BottomRightEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BottomRightEdit2.Properties.ReadOnly = True
        Me.BottomRightEdit2.Size = New System.Drawing.Size(121, 20)
        Me.BottomRightEdit2.TabIndex = 37
        '
        'BottomRightLabel2
        '
        Me.BottomRightLabel2.Appearance.Options.UseTextOptions = True
        Me.BottomRightLabel2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BottomRightLabel2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.BottomRightLabel2.Location = New System.Drawing.Point(6, 54)
        Me.BottomRightLabel2.Name = Module1.DecryptString("", 15)
        Me.BottomRightLabel2.Size = New System.Drawing.Size(270, 13)
        Me.BottomRightLabel2.TabIndex = 38
        Me.BottomRightLabel2.Text = Module1.DecryptString("", 15)
        '
        'BottomRightEdit1
        '
        Me.BottomRightEdit1.Location = New System.Drawing.Point(282, 25)
        Me.BottomRightEdit1.Name = Module1.DecryptString("", 15)
        Me.BottomRightEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.BottomRightEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BottomRightEdit1.Properties.ReadOnly = True
        Me.BottomRightEdit1.Size = New System.Drawing.Size(121, 20)
        Me.BottomRightEdit1.TabIndex = 35
        '
        'BottomRightLabel1
        '
        Me.BottomRightLabel1.Appearance.Options.UseTextOptions = True
        Me.BottomRightLabel1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BottomRightLabel1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.BottomRightLabel1.Location = New System.Drawing.Point(6, 28)
        Me.BottomRightLabel1.Name = Module1.DecryptString("", 15)
        Me.BottomRightLabel1.Size = New System.Drawing.Size(270, 13)
        Me.BottomRightLabel1.TabIndex = 36
        Me.BottomRightLabel1.Text = Module1.DecryptString("", 15)
        '
        'DetailsPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Title = Module1.DecryptString("", 15)
        Me.Controls.Add(Me.TopLeftGroup)
        Me.Controls.Add(Me.MiddleLeftGroup)
        Me.Controls.Add(Me.BottomRightGroup)
        Me.Controls.Add(Me.TopRightGroup)
        Me.Controls.Add(Me.BottomLeftGroup)
        Me.Name = Module1.DecryptString("", 15)
        Me.Size = New System.Drawing.Size(914, 446)
        Me.Controls.SetChildIndex(Me.BottomLeftGroup, 0)
        Me.Controls.SetChildIndex(Me.TopRightGroup, 0)
        Me.Controls.SetChildIndex(Me.BottomRightGroup, 0)
        Me.Controls.SetChildIndex(Me.MiddleLeftGroup, 0)
        Me.Controls.SetChildIndex(Me.TopLeftGroup, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        CType(Me.TopLeftGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopLeftGroup.ResumeLayout(False)
        CType(Me.TopLeftEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopLeftEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopLeftEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopLeftEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopLeftEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopLeftEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MiddleLeftGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MiddleLeftGroup.ResumeLayout(False)
        CType(Me.MiddleLeftEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MiddleLeftEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MiddleLeftEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomLeftGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BottomLeftGroup.ResumeLayout(False)
        CType(Me.BottomLeftEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomLeftEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomLeftEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRightGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRightGroup.ResumeLayout(False)
        CType(Me.TopRightEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRightEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRightEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRightEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRightGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BottomRightGroup.ResumeLayout(False)
        CType(Me.BottomRightEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRightEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRightEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRightEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRightEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRightEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRightEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRightEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
