Partial Class InfoDialog
    Inherits DialogBase

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ' Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    ' Для ее изменения используйте конструктор форм Windows Form.  
    ' Не изменяйте ее в редакторе исходного кода.
    Private Sub InitializeComponent()
        Me.label1 = New System.Windows.Forms.Label
        Me.pbIcon = New System.Windows.Forms.PictureBox
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.gridControl1 = New DevExpress.XtraGrid.GridControl
        Me.gridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ContentPanel.SuspendLayout()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'b
        '
        Me.ContentPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ContentPanel.Controls.Add(Me.pbIcon)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.None
        Me.ContentPanel.Location = New System.Drawing.Point(27, 23)
        Me.ContentPanel.Size = New System.Drawing.Size(30, 30)
        '
        'label1
        '
        Me.label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.label1.Location = New System.Drawing.Point(63, 23)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(247, 28)
        Me.label1.TabIndex = 0
        '
        'pbIcon
        '
        Me.pbIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbIcon.Location = New System.Drawing.Point(1, 1)
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.Size = New System.Drawing.Size(26, 26)
        Me.pbIcon.TabIndex = 1
        Me.pbIcon.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(488, 304)
        Me.btnOK.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.btnOK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = Localizator.[Shared].Translate("OK", 1011)
        AddHandler Me.btnOK.Click, AddressOf Me.OKButton_Click
        '
        'gridControl1
        '
        Me.gridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridControl1.EmbeddedNavigator.Name = ""
        Me.gridControl1.Enabled = False
        Me.gridControl1.Location = New System.Drawing.Point(0, 56)
        Me.gridControl1.MainView = Me.gridView1
        Me.gridControl1.Name = "gridControl1"
        Me.gridControl1.Size = New System.Drawing.Size(565, 242)
        Me.gridControl1.TabIndex = 4
        Me.gridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridView1})
        '
        'gridView1
        '
        Me.gridView1.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.gridView1.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.gridView1.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.gridView1.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gridView1.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.gridView1.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.gridView1.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.gridView1.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gridView1.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.gridView1.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gridView1.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gridView1.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.gridView1.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.gridView1.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.gridView1.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gridView1.Appearance.Empty.Options.UseBackColor = True
        Me.gridView1.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.gridView1.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.EvenRow.Options.UseBackColor = True
        Me.gridView1.Appearance.EvenRow.Options.UseForeColor = True
        Me.gridView1.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.gridView1.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.gridView1.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.gridView1.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gridView1.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.gridView1.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.gridView1.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.gridView1.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.gridView1.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.gridView1.Appearance.FilterPanel.Options.UseBackColor = True
        Me.gridView1.Appearance.FilterPanel.Options.UseForeColor = True
        Me.gridView1.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.gridView1.Appearance.FixedLine.Options.UseBackColor = True
        Me.gridView1.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.gridView1.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gridView1.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gridView1.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.gridView1.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gridView1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gridView1.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gridView1.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.gridView1.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.gridView1.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.gridView1.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gridView1.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gridView1.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gridView1.Appearance.FooterPanel.Options.UseForeColor = True
        Me.gridView1.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.gridView1.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.gridView1.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.GroupButton.Options.UseBackColor = True
        Me.gridView1.Appearance.GroupButton.Options.UseBorderColor = True
        Me.gridView1.Appearance.GroupButton.Options.UseForeColor = True
        Me.gridView1.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.gridView1.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.gridView1.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gridView1.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.gridView1.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gridView1.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.gridView1.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.gridView1.Appearance.GroupPanel.Options.UseBackColor = True
        Me.gridView1.Appearance.GroupPanel.Options.UseForeColor = True
        Me.gridView1.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.gridView1.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.gridView1.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.gridView1.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.GroupRow.Options.UseBackColor = True
        Me.gridView1.Appearance.GroupRow.Options.UseBorderColor = True
        Me.gridView1.Appearance.GroupRow.Options.UseFont = True
        Me.gridView1.Appearance.GroupRow.Options.UseForeColor = True
        Me.gridView1.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.gridView1.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.gridView1.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.gridView1.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gridView1.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gridView1.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gridView1.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gridView1.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.gridView1.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gridView1.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gridView1.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gridView1.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.gridView1.Appearance.HorzLine.Options.UseBackColor = True
        Me.gridView1.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.gridView1.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.OddRow.Options.UseBackColor = True
        Me.gridView1.Appearance.OddRow.Options.UseForeColor = True
        Me.gridView1.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gridView1.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.gridView1.Appearance.Preview.Options.UseBackColor = True
        Me.gridView1.Appearance.Preview.Options.UseForeColor = True
        Me.gridView1.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gridView1.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gridView1.Appearance.Row.Options.UseBackColor = True
        Me.gridView1.Appearance.Row.Options.UseForeColor = True
        Me.gridView1.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.gridView1.Appearance.RowSeparator.Options.UseBackColor = True
        Me.gridView1.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gridView1.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.gridView1.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gridView1.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gridView1.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.gridView1.Appearance.VertLine.Options.UseBackColor = True
        Me.gridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.gridColumn1, Me.gridColumn2})
        Me.gridView1.GridControl = Me.gridControl1
        Me.gridView1.Name = "gridView1"
        Me.gridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridView1.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.gridView1.OptionsSelection.EnableAppearanceHideSelection = False
        Me.gridView1.OptionsSelection.UseIndicatorForSelection = False
        Me.gridView1.OptionsView.EnableAppearanceEvenRow = True
        Me.gridView1.OptionsView.EnableAppearanceOddRow = True
        Me.gridView1.OptionsView.ShowColumnHeaders = False
        Me.gridView1.OptionsView.ShowDetailButtons = False
        Me.gridView1.OptionsView.ShowGroupPanel = False
        Me.gridView1.PaintStyleName = "Office2003"
        '
        'gridColumn1
        '
        Me.gridColumn1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gridColumn1.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.gridColumn1.AppearanceCell.Options.UseFont = True
        Me.gridColumn1.AppearanceCell.Options.UseForeColor = True
        Me.gridColumn1.Caption = "gridColumn1"
        Me.gridColumn1.FieldName = "c1"
        Me.gridColumn1.Name = "gridColumn1"
        Me.gridColumn1.OptionsColumn.AllowEdit = False
        Me.gridColumn1.OptionsColumn.ReadOnly = True
        Me.gridColumn1.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.gridColumn1.Visible = True
        Me.gridColumn1.VisibleIndex = 0
        Me.gridColumn1.Width = 121
        '
        'gridColumn2
        '
        Me.gridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gridColumn2.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.gridColumn2.AppearanceCell.Options.UseFont = True
        Me.gridColumn2.AppearanceCell.Options.UseForeColor = True
        Me.gridColumn2.Caption = Localizator.[Shared].Translate("gridColumn2", 1223)
        Me.gridColumn2.FieldName = Localizator.[Shared].Translate("gridColumn2", 1223)
        Me.gridColumn2.Name = Localizator.[Shared].Translate("gridColumn2", 1223)
        Me.gridColumn2.OptionsColumn.AllowEdit = False
        Me.gridColumn2.OptionsColumn.ReadOnly = True
        Me.gridColumn2.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.gridColumn2.Visible = True
        Me.gridColumn2.VisibleIndex = 1
        Me.gridColumn2.Width = 384
        '
        'InfoDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(566, 330)
        Me.Controls.Add(Me.gridControl1)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "InfoDialog"
        Me.Text = Localizator.[Shared].Translate("Информация о системе", 1236)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.label1, 0)
        Me.Controls.SetChildIndex(Me.gridControl1, 0)
        Me.Controls.SetChildIndex(Me.ContentPanel, 0)
        Me.ContentPanel.ResumeLayout(False)
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private pbIcon As System.Windows.Forms.PictureBox
    Private label1 As System.Windows.Forms.Label
    Private btnOK As DevExpress.XtraEditors.SimpleButton
    Private gridControl1 As DevExpress.XtraGrid.GridControl
    Private gridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Private gridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Private gridColumn2 As DevExpress.XtraGrid.Columns.GridColumn

End Class
