Partial Class DetailForm
    Inherits SlidingLabelPanel

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.tbl_main = New System.Windows.Forms.TableLayoutPanel()
        Me.tx_material1_code = New DevExpress.XtraEditors.TextEdit()
        Me.lb_product_modification_name = New System.Windows.Forms.Label()
        Me.lb_product_modification_code = New System.Windows.Forms.Label()
        Me.lb_design_product_modification_code = New System.Windows.Forms.Label()
        Me.lb_design_product_brand = New System.Windows.Forms.Label()
        Me.lb_design_product_form = New System.Windows.Forms.Label()
        Me.lb_design_product_mark = New System.Windows.Forms.Label()
        Me.lb_design_product_full_name = New System.Windows.Forms.Label()
        Me.lb_design_product_code = New System.Windows.Forms.Label()
        Me.lb_design_product_name = New System.Windows.Forms.Label()
        Me.lb_design_product_nomination_code = New System.Windows.Forms.Label()
        Me.lb_design_product_modification_code_x = New System.Windows.Forms.Label()
        Me.lb_design_selection_number = New System.Windows.Forms.Label()
        Me.tx_selection_number = New DevExpress.XtraEditors.TextEdit()
        Me.lb_design_product_okp_code = New System.Windows.Forms.Label()
        Me.tx_product_name = New DevExpress.XtraEditors.TextEdit()
        Me.tx_product_nomination_code = New DevExpress.XtraEditors.TextEdit()
        Me.tx_product_modification_name = New DevExpress.XtraEditors.TextEdit()
        Me.tx_product_full_name = New DevExpress.XtraEditors.TextEdit()
        Me.tx_product_code = New DevExpress.XtraEditors.TextEdit()
        Me.tx_design = New DevExpress.XtraEditors.TextEdit()
        Me.lb_product_nomination_name_x = New System.Windows.Forms.Label()
        Me.lb_design_product_code_x = New System.Windows.Forms.Label()
        Me.lb_design_product_brand_x = New System.Windows.Forms.Label()
        Me.lb_design_product_code1x = New System.Windows.Forms.Label()
        Me.lb_design_product_form_x = New System.Windows.Forms.Label()
        Me.tx_material2_code = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material3_code = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material4_code = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material1_code_x = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material2_code_x = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material3_code_x = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material4_code_x = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material1_mark = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material2_mark = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material3_mark = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material4_mark = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material1_full_name = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material2_full_name = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material3_full_name = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material4_full_name = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material1_brand_x = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material2_brand_x = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material3_brand_x = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material4_brand_x = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material1_kind_code = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material2_kind_code = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material3_kind_code = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material4_kind_code = New DevExpress.XtraEditors.TextEdit()
        Me.lb_product_modification_name_x = New System.Windows.Forms.Label()
        Me.tx_material2_form = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material1_form = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material3_form = New DevExpress.XtraEditors.TextEdit()
        Me.tx_material4_form = New DevExpress.XtraEditors.TextEdit()
        Me.tbl_main.SuspendLayout()
        CType(Me.tx_material1_code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_selection_number.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_product_name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_product_nomination_code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_product_modification_name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_product_full_name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_product_code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_design.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material2_code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material3_code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material4_code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material1_code_x.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material2_code_x.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material3_code_x.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material4_code_x.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material1_mark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material2_mark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material3_mark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material4_mark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material1_full_name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material2_full_name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material3_full_name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material4_full_name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material1_brand_x.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material2_brand_x.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material3_brand_x.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material4_brand_x.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material1_kind_code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material2_kind_code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material3_kind_code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material4_kind_code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material2_form.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material1_form.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material3_form.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tx_material4_form.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(815, 18)
        Me.TitleLabel.Text = ""
        '
        'tbl_main
        '
        Me.tbl_main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbl_main.BackColor = System.Drawing.Color.Transparent
        Me.tbl_main.ColumnCount = 8
        Me.tbl_main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5057!))
        Me.tbl_main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.52406!))
        Me.tbl_main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.472188!))
        Me.tbl_main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.32757!))
        Me.tbl_main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50946!))
        Me.tbl_main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50946!))
        Me.tbl_main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50946!))
        Me.tbl_main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50946!))
        Me.tbl_main.Controls.Add(Me.tx_material4_form, 7, 7)
        Me.tbl_main.Controls.Add(Me.tx_material3_form, 6, 7)
        Me.tbl_main.Controls.Add(Me.tx_material1_form, 4, 7)
        Me.tbl_main.Controls.Add(Me.tx_material2_form, 5, 7)
        Me.tbl_main.Controls.Add(Me.lb_product_modification_name_x, 3, 7)
        Me.tbl_main.Controls.Add(Me.tx_material1_code, 4, 1)
        Me.tbl_main.Controls.Add(Me.lb_product_modification_name, 3, 2)
        Me.tbl_main.Controls.Add(Me.lb_product_modification_code, 7, 0)
        Me.tbl_main.Controls.Add(Me.lb_design_product_modification_code, 6, 0)
        Me.tbl_main.Controls.Add(Me.lb_design_product_brand, 5, 0)
        Me.tbl_main.Controls.Add(Me.lb_design_product_form, 4, 0)
        Me.tbl_main.Controls.Add(Me.lb_design_product_mark, 3, 0)
        Me.tbl_main.Controls.Add(Me.lb_design_product_full_name, 0, 4)
        Me.tbl_main.Controls.Add(Me.lb_design_product_code, 0, 5)
        Me.tbl_main.Controls.Add(Me.lb_design_product_name, 0, 1)
        Me.tbl_main.Controls.Add(Me.lb_design_product_nomination_code, 0, 2)
        Me.tbl_main.Controls.Add(Me.lb_design_product_modification_code_x, 0, 3)
        Me.tbl_main.Controls.Add(Me.lb_design_selection_number, 0, 0)
        Me.tbl_main.Controls.Add(Me.tx_selection_number, 1, 0)
        Me.tbl_main.Controls.Add(Me.lb_design_product_okp_code, 0, 6)
        Me.tbl_main.Controls.Add(Me.tx_product_name, 1, 1)
        Me.tbl_main.Controls.Add(Me.tx_product_nomination_code, 1, 2)
        Me.tbl_main.Controls.Add(Me.tx_product_modification_name, 1, 3)
        Me.tbl_main.Controls.Add(Me.tx_product_full_name, 1, 4)
        Me.tbl_main.Controls.Add(Me.tx_product_code, 1, 5)
        Me.tbl_main.Controls.Add(Me.tx_design, 1, 6)
        Me.tbl_main.Controls.Add(Me.lb_product_nomination_name_x, 3, 1)
        Me.tbl_main.Controls.Add(Me.lb_design_product_code_x, 3, 3)
        Me.tbl_main.Controls.Add(Me.lb_design_product_brand_x, 3, 4)
        Me.tbl_main.Controls.Add(Me.lb_design_product_code1x, 3, 5)
        Me.tbl_main.Controls.Add(Me.lb_design_product_form_x, 3, 6)
        Me.tbl_main.Controls.Add(Me.tx_material2_code, 5, 1)
        Me.tbl_main.Controls.Add(Me.tx_material3_code, 6, 1)
        Me.tbl_main.Controls.Add(Me.tx_material4_code, 7, 1)
        Me.tbl_main.Controls.Add(Me.tx_material1_code_x, 4, 2)
        Me.tbl_main.Controls.Add(Me.tx_material2_code_x, 5, 2)
        Me.tbl_main.Controls.Add(Me.tx_material3_code_x, 6, 2)
        Me.tbl_main.Controls.Add(Me.tx_material4_code_x, 7, 2)
        Me.tbl_main.Controls.Add(Me.tx_material1_mark, 4, 3)
        Me.tbl_main.Controls.Add(Me.tx_material2_mark, 5, 3)
        Me.tbl_main.Controls.Add(Me.tx_material3_mark, 6, 3)
        Me.tbl_main.Controls.Add(Me.tx_material4_mark, 7, 3)
        Me.tbl_main.Controls.Add(Me.tx_material1_full_name, 4, 4)
        Me.tbl_main.Controls.Add(Me.tx_material2_full_name, 5, 4)
        Me.tbl_main.Controls.Add(Me.tx_material3_full_name, 6, 4)
        Me.tbl_main.Controls.Add(Me.tx_material4_full_name, 7, 4)
        Me.tbl_main.Controls.Add(Me.tx_material1_brand_x, 4, 5)
        Me.tbl_main.Controls.Add(Me.tx_material2_brand_x, 5, 5)
        Me.tbl_main.Controls.Add(Me.tx_material3_brand_x, 6, 5)
        Me.tbl_main.Controls.Add(Me.tx_material4_brand_x, 7, 5)
        Me.tbl_main.Controls.Add(Me.tx_material1_kind_code, 4, 6)
        Me.tbl_main.Controls.Add(Me.tx_material2_kind_code, 5, 6)
        Me.tbl_main.Controls.Add(Me.tx_material3_kind_code, 6, 6)
        Me.tbl_main.Controls.Add(Me.tx_material4_kind_code, 7, 6)
        Me.tbl_main.Location = New System.Drawing.Point(3, 21)
        Me.tbl_main.Name = ""
        Me.tbl_main.RowCount = 8
        Me.tbl_main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tbl_main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tbl_main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tbl_main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tbl_main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tbl_main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tbl_main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tbl_main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbl_main.Size = New System.Drawing.Size(809, 180)
        Me.tbl_main.TabIndex = 0
        '
        'tx_material1_code
        '
        Me.tx_material1_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material1_code.Enabled = False
        Me.tx_material1_code.Location = New System.Drawing.Point(406, 25)
        Me.tx_material1_code.Name = ""
        Me.tx_material1_code.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material1_code.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material1_code.Properties.ReadOnly = True
        Me.tx_material1_code.Size = New System.Drawing.Size(95, 20)
        Me.tx_material1_code.TabIndex = 40
        '
        'lb_product_modification_name
        '
        Me.lb_product_modification_name.AutoSize = True
        Me.lb_product_modification_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_product_modification_name.Location = New System.Drawing.Point(282, 44)
        Me.lb_product_modification_name.Name = ""
        Me.lb_product_modification_name.Size = New System.Drawing.Size(118, 22)
        Me.lb_product_modification_name.TabIndex = 8
        Me.lb_product_modification_name.Text = Localizator.[Shared].Translate("Ìîäèôèêàöèÿ:", 1473)
        Me.lb_product_modification_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_product_modification_code
        '
        Me.lb_product_modification_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_product_modification_code.Location = New System.Drawing.Point(709, 0)
        Me.lb_product_modification_code.Name = ""
        Me.lb_product_modification_code.Size = New System.Drawing.Size(97, 22)
        Me.lb_product_modification_code.TabIndex = 49
        Me.lb_product_modification_code.Text = ""
        Me.lb_product_modification_code.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_design_product_modification_code
        '
        Me.lb_design_product_modification_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_modification_code.Location = New System.Drawing.Point(608, 0)
        Me.lb_design_product_modification_code.Name = ""
        Me.lb_design_product_modification_code.Size = New System.Drawing.Size(95, 22)
        Me.lb_design_product_modification_code.TabIndex = 48
        Me.lb_design_product_modification_code.Text = ""
        Me.lb_design_product_modification_code.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_design_product_brand
        '
        Me.lb_design_product_brand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_brand.Location = New System.Drawing.Point(507, 0)
        Me.lb_design_product_brand.Name = ""
        Me.lb_design_product_brand.Size = New System.Drawing.Size(95, 22)
        Me.lb_design_product_brand.TabIndex = 47
        Me.lb_design_product_brand.Text = ""
        Me.lb_design_product_brand.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_design_product_form
        '
        Me.lb_design_product_form.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_form.Location = New System.Drawing.Point(406, 0)
        Me.lb_design_product_form.Name = ""
        Me.lb_design_product_form.Size = New System.Drawing.Size(95, 22)
        Me.lb_design_product_form.TabIndex = 46
        Me.lb_design_product_form.Text = ""
        Me.lb_design_product_form.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_design_product_mark
        '
        Me.lb_design_product_mark.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_mark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lb_design_product_mark.Location = New System.Drawing.Point(282, 0)
        Me.lb_design_product_mark.Name = ""
        Me.lb_design_product_mark.Size = New System.Drawing.Size(118, 22)
        Me.lb_design_product_mark.TabIndex = 44
        Me.lb_design_product_mark.Text = Localizator.[Shared].Translate("Ìàðêà:", 1474)
        Me.lb_design_product_mark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_design_product_full_name
        '
        Me.lb_design_product_full_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_full_name.Location = New System.Drawing.Point(3, 132)
        Me.lb_design_product_full_name.Name = ""
        Me.lb_design_product_full_name.Size = New System.Drawing.Size(95, 22)
        Me.lb_design_product_full_name.TabIndex = 37
        Me.lb_design_product_full_name.Text = Localizator.[Shared].Translate("Ïîëíîå íàèìåí:", 1475)
        Me.lb_design_product_full_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_design_product_code
        '
        Me.lb_design_product_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_code.Location = New System.Drawing.Point(3, 110)
        Me.lb_design_product_code.Name = ""
        Me.lb_design_product_code.Size = New System.Drawing.Size(95, 22)
        Me.lb_design_product_code.TabIndex = 36
        Me.lb_design_product_code.Text = Localizator.[Shared].Translate("Êîä:", 1330)
        Me.lb_design_product_code.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_design_product_name
        '
        Me.lb_design_product_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_name.Location = New System.Drawing.Point(3, 88)
        Me.lb_design_product_name.Name = ""
        Me.lb_design_product_name.Size = New System.Drawing.Size(95, 22)
        Me.lb_design_product_name.TabIndex = 35
        Me.lb_design_product_name.Text = Localizator.[Shared].Translate("Íàçâàíèå:", 1476)
        Me.lb_design_product_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_design_product_nomination_code
        '
        Me.lb_design_product_nomination_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_nomination_code.Location = New System.Drawing.Point(3, 66)
        Me.lb_design_product_nomination_code.Name = ""
        Me.lb_design_product_nomination_code.Size = New System.Drawing.Size(95, 22)
        Me.lb_design_product_nomination_code.TabIndex = 34
        Me.lb_design_product_nomination_code.Text = Localizator.[Shared].Translate("Íîìåíêëàòóðà:", 1326)
        Me.lb_design_product_nomination_code.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_design_product_modification_code_x
        '
        Me.lb_design_product_modification_code_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_modification_code_x.Location = New System.Drawing.Point(3, 44)
        Me.lb_design_product_modification_code_x.Name = ""
        Me.lb_design_product_modification_code_x.Size = New System.Drawing.Size(95, 22)
        Me.lb_design_product_modification_code_x.TabIndex = 33
        Me.lb_design_product_modification_code_x.Text = Localizator.[Shared].Translate("Ìîäèôèêàöèÿ:", 1477)
        Me.lb_design_product_modification_code_x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_design_selection_number
        '
        Me.lb_design_selection_number.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_selection_number.Location = New System.Drawing.Point(3, 22)
        Me.lb_design_selection_number.Name = ""
        Me.lb_design_selection_number.Size = New System.Drawing.Size(95, 22)
        Me.lb_design_selection_number.TabIndex = 32
        Me.lb_design_selection_number.Text = Localizator.[Shared].Translate("Î-Ì:", 1303)
        Me.lb_design_selection_number.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tx_selection_number
        '
        Me.tx_selection_number.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tx_selection_number.Location = New System.Drawing.Point(104, 3)
        Me.tx_selection_number.Name = ""
        Me.tx_selection_number.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_selection_number.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_selection_number.Properties.ReadOnly = True
        Me.tx_selection_number.Size = New System.Drawing.Size(152, 20)
        Me.tx_selection_number.TabIndex = 31
        '
        'lb_design_product_okp_code
        '
        Me.lb_design_product_okp_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_okp_code.Location = New System.Drawing.Point(3, 0)
        Me.lb_design_product_okp_code.Name = ""
        Me.lb_design_product_okp_code.Size = New System.Drawing.Size(95, 22)
        Me.lb_design_product_okp_code.TabIndex = 0
        Me.lb_design_product_okp_code.Text = Localizator.[Shared].Translate("ÎÊÏ(ğ):", 1301)
        Me.lb_design_product_okp_code.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tx_product_name
        '
        Me.tx_product_name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tx_product_name.Location = New System.Drawing.Point(104, 25)
        Me.tx_product_name.Name = ""
        Me.tx_product_name.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_product_name.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_product_name.Properties.ReadOnly = True
        Me.tx_product_name.Size = New System.Drawing.Size(152, 20)
        Me.tx_product_name.TabIndex = 38
        '
        'tx_product_nomination_code
        '
        Me.tx_product_nomination_code.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tx_product_nomination_code.Location = New System.Drawing.Point(104, 47)
        Me.tx_product_nomination_code.Name = ""
        Me.tx_product_nomination_code.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_product_nomination_code.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_product_nomination_code.Properties.ReadOnly = True
        Me.tx_product_nomination_code.Size = New System.Drawing.Size(152, 20)
        Me.tx_product_nomination_code.TabIndex = 39
        '
        'tx_product_modification_name
        '
        Me.tx_product_modification_name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tx_product_modification_name.Location = New System.Drawing.Point(104, 69)
        Me.tx_product_modification_name.Name = ""
        Me.tx_product_modification_name.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_product_modification_name.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_product_modification_name.Properties.ReadOnly = True
        Me.tx_product_modification_name.Size = New System.Drawing.Size(152, 20)
        Me.tx_product_modification_name.TabIndex = 40
        '
        'tx_product_full_name
        '
        Me.tx_product_full_name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tx_product_full_name.Location = New System.Drawing.Point(104, 91)
        Me.tx_product_full_name.Name = ""
        Me.tx_product_full_name.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_product_full_name.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_product_full_name.Properties.ReadOnly = True
        Me.tx_product_full_name.Size = New System.Drawing.Size(152, 20)
        Me.tx_product_full_name.TabIndex = 41
        '
        'tx_product_code
        '
        Me.tx_product_code.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tx_product_code.Location = New System.Drawing.Point(104, 113)
        Me.tx_product_code.Name = ""
        Me.tx_product_code.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_product_code.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_product_code.Properties.ReadOnly = True
        Me.tx_product_code.Size = New System.Drawing.Size(152, 20)
        Me.tx_product_code.TabIndex = 42
        '
        'tx_design
        '
        Me.tx_design.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tx_design.Location = New System.Drawing.Point(104, 135)
        Me.tx_design.Name = ""
        Me.tx_design.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_design.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_design.Properties.ReadOnly = True
        Me.tx_design.Size = New System.Drawing.Size(152, 20)
        Me.tx_design.TabIndex = 43
        '
        'lb_product_nomination_name_x
        '
        Me.lb_product_nomination_name_x.AutoSize = True
        Me.lb_product_nomination_name_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_product_nomination_name_x.Location = New System.Drawing.Point(282, 22)
        Me.lb_product_nomination_name_x.Name = ""
        Me.lb_product_nomination_name_x.Size = New System.Drawing.Size(118, 22)
        Me.lb_product_nomination_name_x.TabIndex = 7
        Me.lb_product_nomination_name_x.Text = Localizator.[Shared].Translate("Íîìåíêëàòóðà:", 1478)
        Me.lb_product_nomination_name_x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_design_product_code_x
        '
        Me.lb_design_product_code_x.AutoSize = True
        Me.lb_design_product_code_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_code_x.Location = New System.Drawing.Point(282, 66)
        Me.lb_design_product_code_x.Name = ""
        Me.lb_design_product_code_x.Size = New System.Drawing.Size(118, 22)
        Me.lb_design_product_code_x.TabIndex = 50
        Me.lb_design_product_code_x.Text = Localizator.[Shared].Translate("Êîä âèäà èçäåëèÿ:", 1479)
        Me.lb_design_product_code_x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_design_product_brand_x
        '
        Me.lb_design_product_brand_x.AutoSize = True
        Me.lb_design_product_brand_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_brand_x.Location = New System.Drawing.Point(282, 88)
        Me.lb_design_product_brand_x.Name = ""
        Me.lb_design_product_brand_x.Size = New System.Drawing.Size(118, 22)
        Me.lb_design_product_brand_x.TabIndex = 51
        Me.lb_design_product_brand_x.Text = ""
        Me.lb_design_product_brand_x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_design_product_code1x
        '
        Me.lb_design_product_code1x.AutoSize = True
        Me.lb_design_product_code1x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_code1x.Location = New System.Drawing.Point(282, 110)
        Me.lb_design_product_code1x.Name = ""
        Me.lb_design_product_code1x.Size = New System.Drawing.Size(118, 22)
        Me.lb_design_product_code1x.TabIndex = 52
        Me.lb_design_product_code1x.Text = ""
        Me.lb_design_product_code1x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_design_product_form_x
        '
        Me.lb_design_product_form_x.AutoSize = True
        Me.lb_design_product_form_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_design_product_form_x.Location = New System.Drawing.Point(282, 132)
        Me.lb_design_product_form_x.Name = ""
        Me.lb_design_product_form_x.Size = New System.Drawing.Size(118, 22)
        Me.lb_design_product_form_x.TabIndex = 53
        Me.lb_design_product_form_x.Text = ""
        Me.lb_design_product_form_x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tx_material2_code
        '
        Me.tx_material2_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material2_code.Enabled = False
        Me.tx_material2_code.Location = New System.Drawing.Point(507, 25)
        Me.tx_material2_code.Name = ""
        Me.tx_material2_code.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material2_code.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material2_code.Properties.ReadOnly = True
        Me.tx_material2_code.Size = New System.Drawing.Size(95, 20)
        Me.tx_material2_code.TabIndex = 54
        '
        'tx_material3_code
        '
        Me.tx_material3_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material3_code.Enabled = False
        Me.tx_material3_code.Location = New System.Drawing.Point(608, 25)
        Me.tx_material3_code.Name = ""
        Me.tx_material3_code.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material3_code.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material3_code.Properties.ReadOnly = True
        Me.tx_material3_code.Size = New System.Drawing.Size(95, 20)
        Me.tx_material3_code.TabIndex = 55
        '
        'tx_material4_code
        '
        Me.tx_material4_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material4_code.Enabled = False
        Me.tx_material4_code.Location = New System.Drawing.Point(709, 25)
        Me.tx_material4_code.Name = ""
        Me.tx_material4_code.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material4_code.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material4_code.Properties.ReadOnly = True
        Me.tx_material4_code.Size = New System.Drawing.Size(97, 20)
        Me.tx_material4_code.TabIndex = 56
        '
        'tx_material1_code_x
        '
        Me.tx_material1_code_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material1_code_x.Enabled = False
        Me.tx_material1_code_x.Location = New System.Drawing.Point(406, 47)
        Me.tx_material1_code_x.Name = ""
        Me.tx_material1_code_x.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material1_code_x.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material1_code_x.Properties.ReadOnly = True
        Me.tx_material1_code_x.Size = New System.Drawing.Size(95, 20)
        Me.tx_material1_code_x.TabIndex = 57
        '
        'tx_material2_code_x
        '
        Me.tx_material2_code_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material2_code_x.Enabled = False
        Me.tx_material2_code_x.Location = New System.Drawing.Point(507, 47)
        Me.tx_material2_code_x.Name = ""
        Me.tx_material2_code_x.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material2_code_x.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material2_code_x.Properties.ReadOnly = True
        Me.tx_material2_code_x.Size = New System.Drawing.Size(95, 20)
        Me.tx_material2_code_x.TabIndex = 58
        '
        'tx_material3_code_x
        '
        Me.tx_material3_code_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material3_code_x.Enabled = False
        Me.tx_material3_code_x.Location = New System.Drawing.Point(608, 47)
        Me.tx_material3_code_x.Name = ""
        Me.tx_material3_code_x.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material3_code_x.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material3_code_x.Properties.ReadOnly = True
        Me.tx_material3_code_x.Size = New System.Drawing.Size(95, 20)
        Me.tx_material3_code_x.TabIndex = 59
        '
        'tx_material4_code_x
        '
        Me.tx_material4_code_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material4_code_x.Enabled = False
        Me.tx_material4_code_x.Location = New System.Drawing.Point(709, 47)
        Me.tx_material4_code_x.Name = ""
        Me.tx_material4_code_x.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material4_code_x.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material4_code_x.Properties.ReadOnly = True
        Me.tx_material4_code_x.Size = New System.Drawing.Size(97, 20)
        Me.tx_material4_code_x.TabIndex = 60
        '
        'tx_material1_mark
        '
        Me.tx_material1_mark.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material1_mark.Enabled = False
        Me.tx_material1_mark.Location = New System.Drawing.Point(406, 69)
        Me.tx_material1_mark.Name = ""
        Me.tx_material1_mark.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material1_mark.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material1_mark.Properties.ReadOnly = True
        Me.tx_material1_mark.Size = New System.Drawing.Size(95, 20)
        Me.tx_material1_mark.TabIndex = 61
        '
        'tx_material2_mark
        '
        Me.tx_material2_mark.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material2_mark.Enabled = False
        Me.tx_material2_mark.Location = New System.Drawing.Point(507, 69)
        Me.tx_material2_mark.Name = ""
        Me.tx_material2_mark.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material2_mark.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material2_mark.Properties.ReadOnly = True
        Me.tx_material2_mark.Size = New System.Drawing.Size(95, 20)
        Me.tx_material2_mark.TabIndex = 62
        '
        'tx_material3_mark
        '
        Me.tx_material3_mark.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material3_mark.Enabled = False
        Me.tx_material3_mark.Location = New System.Drawing.Point(608, 69)
        Me.tx_material3_mark.Name = ""
        Me.tx_material3_mark.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material3_mark.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material3_mark.Properties.ReadOnly = True
        Me.tx_material3_mark.Size = New System.Drawing.Size(95, 20)
        Me.tx_material3_mark.TabIndex = 63
        '
        'tx_material4_mark
        '
        Me.tx_material4_mark.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material4_mark.Enabled = False
        Me.tx_material4_mark.Location = New System.Drawing.Point(709, 69)
        Me.tx_material4_mark.Name = ""
        Me.tx_material4_mark.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material4_mark.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material4_mark.Properties.ReadOnly = True
        Me.tx_material4_mark.Size = New System.Drawing.Size(97, 20)
        Me.tx_material4_mark.TabIndex = 64
        '
        'tx_material1_full_name
        '
        Me.tx_material1_full_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material1_full_name.Enabled = False
        Me.tx_material1_full_name.Location = New System.Drawing.Point(406, 91)
        Me.tx_material1_full_name.Name = ""
        Me.tx_material1_full_name.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material1_full_name.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material1_full_name.Properties.ReadOnly = True
        Me.tx_material1_full_name.Size = New System.Drawing.Size(95, 20)
        Me.tx_material1_full_name.TabIndex = 65
        '
        'tx_material2_full_name
        '
        Me.tx_material2_full_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material2_full_name.Enabled = False
        Me.tx_material2_full_name.Location = New System.Drawing.Point(507, 91)
        Me.tx_material2_full_name.Name = ""
        Me.tx_material2_full_name.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material2_full_name.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material2_full_name.Properties.ReadOnly = True
        Me.tx_material2_full_name.Size = New System.Drawing.Size(95, 20)
        Me.tx_material2_full_name.TabIndex = 66
        '
        'tx_material3_full_name
        '
        Me.tx_material3_full_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material3_full_name.Enabled = False
        Me.tx_material3_full_name.Location = New System.Drawing.Point(608, 91)
        Me.tx_material3_full_name.Name = ""
        Me.tx_material3_full_name.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material3_full_name.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material3_full_name.Properties.ReadOnly = True
        Me.tx_material3_full_name.Size = New System.Drawing.Size(95, 20)
        Me.tx_material3_full_name.TabIndex = 67
        '
        'tx_material4_full_name
        '
        Me.tx_material4_full_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material4_full_name.Enabled = False
        Me.tx_material4_full_name.Location = New System.Drawing.Point(709, 91)
        Me.tx_material4_full_name.Name = ""
        Me.tx_material4_full_name.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material4_full_name.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material4_full_name.Properties.ReadOnly = True
        Me.tx_material4_full_name.Size = New System.Drawing.Size(97, 20)
        Me.tx_material4_full_name.TabIndex = 68
        '
        'tx_material1_brand_x
        '
        Me.tx_material1_brand_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material1_brand_x.Enabled = False
        Me.tx_material1_brand_x.Location = New System.Drawing.Point(406, 113)
        Me.tx_material1_brand_x.Name = ""
        Me.tx_material1_brand_x.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material1_brand_x.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material1_brand_x.Properties.ReadOnly = True
        Me.tx_material1_brand_x.Size = New System.Drawing.Size(95, 20)
        Me.tx_material1_brand_x.TabIndex = 69
        '
        'tx_material2_brand_x
        '
        Me.tx_material2_brand_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material2_brand_x.Enabled = False
        Me.tx_material2_brand_x.Location = New System.Drawing.Point(507, 113)
        Me.tx_material2_brand_x.Name = ""
        Me.tx_material2_brand_x.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material2_brand_x.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material2_brand_x.Properties.ReadOnly = True
        Me.tx_material2_brand_x.Size = New System.Drawing.Size(95, 20)
        Me.tx_material2_brand_x.TabIndex = 70
        '
        'tx_material3_brand_x
        '
        Me.tx_material3_brand_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material3_brand_x.Enabled = False
        Me.tx_material3_brand_x.Location = New System.Drawing.Point(608, 113)
        Me.tx_material3_brand_x.Name = ""
        Me.tx_material3_brand_x.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material3_brand_x.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material3_brand_x.Properties.ReadOnly = True
        Me.tx_material3_brand_x.Size = New System.Drawing.Size(95, 20)
        Me.tx_material3_brand_x.TabIndex = 71
        '
        'tx_material4_brand_x
        '
        Me.tx_material4_brand_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material4_brand_x.Enabled = False
        Me.tx_material4_brand_x.Location = New System.Drawing.Point(709, 113)
        Me.tx_material4_brand_x.Name = ""
        Me.tx_material4_brand_x.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material4_brand_x.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material4_brand_x.Properties.ReadOnly = True
        Me.tx_material4_brand_x.Size = New System.Drawing.Size(97, 20)
        Me.tx_material4_brand_x.TabIndex = 72
        '
        'tx_material1_kind_code
        '
        Me.tx_material1_kind_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material1_kind_code.Enabled = False
        Me.tx_material1_kind_code.Location = New System.Drawing.Point(406, 135)
        Me.tx_material1_kind_code.Name = ""
        Me.tx_material1_kind_code.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material1_kind_code.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material1_kind_code.Properties.ReadOnly = True
        Me.tx_material1_kind_code.Size = New System.Drawing.Size(95, 20)
        Me.tx_material1_kind_code.TabIndex = 73
        '
        'tx_material2_kind_code
        '
        Me.tx_material2_kind_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material2_kind_code.Enabled = False
        Me.tx_material2_kind_code.Location = New System.Drawing.Point(507, 135)
        Me.tx_material2_kind_code.Name = ""
        Me.tx_material2_kind_code.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material2_kind_code.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material2_kind_code.Properties.ReadOnly = True
        Me.tx_material2_kind_code.Size = New System.Drawing.Size(95, 20)
        Me.tx_material2_kind_code.TabIndex = 74
        AddHandler Me.tx_material2_kind_code.EditValueChanged, AddressOf Me.tx_material2_kind_code_EditValueChanged
        '
        'tx_material3_kind_code
        '
        Me.tx_material3_kind_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material3_kind_code.Enabled = False
        Me.tx_material3_kind_code.Location = New System.Drawing.Point(608, 135)
        Me.tx_material3_kind_code.Name = ""
        Me.tx_material3_kind_code.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material3_kind_code.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material3_kind_code.Properties.ReadOnly = True
        Me.tx_material3_kind_code.Size = New System.Drawing.Size(95, 20)
        Me.tx_material3_kind_code.TabIndex = 75
        '
        'tx_material4_kind_code
        '
        Me.tx_material4_kind_code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material4_kind_code.Enabled = False
        Me.tx_material4_kind_code.Location = New System.Drawing.Point(709, 135)
        Me.tx_material4_kind_code.Name = ""
        Me.tx_material4_kind_code.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material4_kind_code.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material4_kind_code.Properties.ReadOnly = True
        Me.tx_material4_kind_code.Size = New System.Drawing.Size(97, 20)
        Me.tx_material4_kind_code.TabIndex = 76
        '
        'lb_product_modification_name_x
        '
        Me.lb_product_modification_name_x.AutoSize = True
        Me.lb_product_modification_name_x.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_product_modification_name_x.Location = New System.Drawing.Point(282, 154)
        Me.lb_product_modification_name_x.Name = ""
        Me.lb_product_modification_name_x.Size = New System.Drawing.Size(118, 26)
        Me.lb_product_modification_name_x.TabIndex = 77
        Me.lb_product_modification_name_x.Text = Localizator.[Shared].Translate("Ìîäèôèêàöèÿ:", 1480)
        Me.lb_product_modification_name_x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tx_material2_form
        '
        Me.tx_material2_form.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material2_form.Enabled = False
        Me.tx_material2_form.Location = New System.Drawing.Point(507, 157)
        Me.tx_material2_form.Name = ""
        Me.tx_material2_form.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material2_form.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material2_form.Properties.ReadOnly = True
        Me.tx_material2_form.Size = New System.Drawing.Size(95, 20)
        Me.tx_material2_form.TabIndex = 78
        '
        'tx_material1_form
        '
        Me.tx_material1_form.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material1_form.Enabled = False
        Me.tx_material1_form.Location = New System.Drawing.Point(406, 157)
        Me.tx_material1_form.Name = ""
        Me.tx_material1_form.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material1_form.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material1_form.Properties.ReadOnly = True
        Me.tx_material1_form.Size = New System.Drawing.Size(95, 20)
        Me.tx_material1_form.TabIndex = 79
        '
        'tx_material3_form
        '
        Me.tx_material3_form.AllowDrop = True
        Me.tx_material3_form.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material3_form.Enabled = False
        Me.tx_material3_form.Location = New System.Drawing.Point(608, 157)
        Me.tx_material3_form.Name = ""
        Me.tx_material3_form.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material3_form.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material3_form.Properties.ReadOnly = True
        Me.tx_material3_form.Size = New System.Drawing.Size(95, 20)
        Me.tx_material3_form.TabIndex = 80
        AddHandler Me.tx_material3_form.EditValueChanged, AddressOf Me.tx_material3_form_EditValueChanged
        '
        'tx_material4_form
        '
        Me.tx_material4_form.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx_material4_form.Enabled = False
        Me.tx_material4_form.Location = New System.Drawing.Point(709, 157)
        Me.tx_material4_form.Name = ""
        Me.tx_material4_form.Properties.Appearance.Options.UseTextOptions = True
        Me.tx_material4_form.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tx_material4_form.Properties.ReadOnly = True
        Me.tx_material4_form.Size = New System.Drawing.Size(97, 20)
        Me.tx_material4_form.TabIndex = 81
        '
        'DetailForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Title = "Ú= 0 Óçåë Ñá"
        Me.Controls.Add(Me.tbl_main)
        Me.Name = ""
        Me.Size = New System.Drawing.Size(815, 205)
        Me.Controls.SetChildIndex(Me.tbl_main, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        Me.tbl_main.ResumeLayout(False)
        Me.tbl_main.PerformLayout()
        CType(Me.tx_material1_code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_selection_number.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_product_name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_product_nomination_code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_product_modification_name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_product_full_name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_product_code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_design.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material2_code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material3_code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material4_code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material1_code_x.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material2_code_x.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material3_code_x.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material4_code_x.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material1_mark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material2_mark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material3_mark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material4_mark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material1_full_name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material2_full_name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material3_full_name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material4_full_name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material1_brand_x.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material2_brand_x.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material3_brand_x.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material4_brand_x.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material1_kind_code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material2_kind_code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material3_kind_code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material4_kind_code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material2_form.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material1_form.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material3_form.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tx_material4_form.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private tbl_main As System.Windows.Forms.TableLayoutPanel
    Private lb_design_product_okp_code As System.Windows.Forms.Label
    Private lb_design_product_full_name As System.Windows.Forms.Label
    Private lb_design_product_code As System.Windows.Forms.Label
    Private lb_design_product_name As System.Windows.Forms.Label
    Private lb_design_product_nomination_code As System.Windows.Forms.Label
    Private lb_design_product_modification_code_x As System.Windows.Forms.Label
    Private lb_design_selection_number As System.Windows.Forms.Label
    Private tx_selection_number As DevExpress.XtraEditors.TextEdit
    Private lb_product_modification_name As System.Windows.Forms.Label
    Private lb_product_modification_code As System.Windows.Forms.Label
    Private lb_design_product_modification_code As System.Windows.Forms.Label
    Private lb_design_product_brand As System.Windows.Forms.Label
    Private lb_design_product_form As System.Windows.Forms.Label
    Private lb_design_product_mark As System.Windows.Forms.Label
    Private tx_product_name As DevExpress.XtraEditors.TextEdit
    Private tx_product_nomination_code As DevExpress.XtraEditors.TextEdit
    Private tx_product_modification_name As DevExpress.XtraEditors.TextEdit
    Private tx_product_full_name As DevExpress.XtraEditors.TextEdit
    Private tx_product_code As DevExpress.XtraEditors.TextEdit
    Private tx_design As DevExpress.XtraEditors.TextEdit
    Private lb_product_nomination_name_x As System.Windows.Forms.Label
    Private lb_design_product_code_x As System.Windows.Forms.Label
    Private lb_design_product_brand_x As System.Windows.Forms.Label
    Private lb_design_product_code1x As System.Windows.Forms.Label
    Private lb_design_product_form_x As System.Windows.Forms.Label
    Private tx_material1_code As DevExpress.XtraEditors.TextEdit
    Private tx_material2_code As DevExpress.XtraEditors.TextEdit
    Private tx_material3_code As DevExpress.XtraEditors.TextEdit
    Private tx_material4_code As DevExpress.XtraEditors.TextEdit
    Private tx_material1_code_x As DevExpress.XtraEditors.TextEdit
    Private tx_material2_code_x As DevExpress.XtraEditors.TextEdit
    Private tx_material3_code_x As DevExpress.XtraEditors.TextEdit
    Private tx_material4_code_x As DevExpress.XtraEditors.TextEdit
    Private tx_material1_mark As DevExpress.XtraEditors.TextEdit
    Private tx_material2_mark As DevExpress.XtraEditors.TextEdit
    Private tx_material3_mark As DevExpress.XtraEditors.TextEdit
    Private tx_material4_mark As DevExpress.XtraEditors.TextEdit
    Private tx_material1_full_name As DevExpress.XtraEditors.TextEdit
    Private tx_material2_full_name As DevExpress.XtraEditors.TextEdit
    Private tx_material3_full_name As DevExpress.XtraEditors.TextEdit
    Private tx_material4_full_name As DevExpress.XtraEditors.TextEdit
    Private tx_material1_brand_x As DevExpress.XtraEditors.TextEdit
    Private tx_material2_brand_x As DevExpress.XtraEditors.TextEdit
    Private tx_material3_brand_x As DevExpress.XtraEditors.TextEdit
    Private tx_material4_brand_x As DevExpress.XtraEditors.TextEdit
    Private tx_material1_kind_code As DevExpress.XtraEditors.TextEdit
    Private tx_material2_kind_code As DevExpress.XtraEditors.TextEdit
    Private tx_material3_kind_code As DevExpress.XtraEditors.TextEdit
    Private tx_material4_kind_code As DevExpress.XtraEditors.TextEdit
    Private tx_material4_form As DevExpress.XtraEditors.TextEdit
    Private tx_material3_form As DevExpress.XtraEditors.TextEdit
    Private tx_material1_form As DevExpress.XtraEditors.TextEdit
    Private tx_material2_form As DevExpress.XtraEditors.TextEdit
    Private lb_product_modification_name_x As System.Windows.Forms.Label
End Class
