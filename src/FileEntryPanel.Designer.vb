Imports Localizator

Partial Class FileEntryPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.LabelType = New System.Windows.Forms.Label
        Me.LabelName = New System.Windows.Forms.Label
        Me.LabelImagePath = New System.Windows.Forms.Label
        Me.LabelAction = New System.Windows.Forms.Label
        Me.IconBox = New System.Windows.Forms.PictureBox
        Me.LinkLabelName = New System.Windows.Forms.LinkLabel
        Me.SimpleButtonDelete = New DevExpress.XtraEditors.SimpleButton
        Me.SelectCheckBox = New ToggleEdit
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelectCheckBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelType
        '
        Me.LabelType.BackColor = System.Drawing.Color.Transparent
        Me.LabelType.ForeColor = System.Drawing.Color.Navy
        Me.LabelType.Location = New System.Drawing.Point(3, 20)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.Size = New System.Drawing.Size(60, 13)
        Me.LabelType.TabIndex = 1
        Me.LabelType.Text = [Shared].Translate("#1217", 1217)
        '
        'LabelName
        '
        Me.LabelName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelName.AutoEllipsis = True
        Me.LabelName.BackColor = System.Drawing.Color.Transparent
        Me.LabelName.Location = New System.Drawing.Point(3, 38)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(688, 13)
        Me.LabelName.TabIndex = 3
        Me.LabelName.Text = [Shared].Translate("#1218", 1218)
        '
        'LabelImagePath
        '
        Me.LabelImagePath.BackColor = System.Drawing.Color.Transparent
        Me.LabelImagePath.ForeColor = System.Drawing.Color.Navy
        Me.LabelImagePath.Location = New System.Drawing.Point(127, 20)
        Me.LabelImagePath.Name = "LabelImagePath"
        Me.LabelImagePath.Size = New System.Drawing.Size(79, 13)
        Me.LabelImagePath.TabIndex = 4
        Me.LabelImagePath.Text = [Shared].Translate("#1219", 1219)
        '
        'LabelAction
        '
        Me.LabelAction.AutoEllipsis = True
        Me.LabelAction.ForeColor = System.Drawing.Color.Navy
        Me.LabelAction.Location = New System.Drawing.Point(253, 20)
        Me.LabelAction.Name = "LabelAction"
        Me.LabelAction.Size = New System.Drawing.Size(392, 13)
        Me.LabelAction.TabIndex = 5
        Me.LabelAction.Text = [Shared].Translate("#1220", 1220)
        '
        'IconBox
        '
        Me.IconBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IconBox.Location = New System.Drawing.Point(0, 0)
        Me.IconBox.Name = "IconBox"
        Me.IconBox.Size = New System.Drawing.Size(16, 16)
        Me.IconBox.TabIndex = 6
        Me.IconBox.TabStop = False
        AddHandler Me.IconBox.Click, AddressOf Me.OnIconClicked
        '
        'LinkLabelName
        '
        Me.LinkLabelName.AutoEllipsis = True
        Me.LinkLabelName.Location = New System.Drawing.Point(22, 3)
        Me.LinkLabelName.Name = "LinkLabelName"
        Me.LinkLabelName.Size = New System.Drawing.Size(647, 13)
        Me.LinkLabelName.TabIndex = 9
        Me.LinkLabelName.TabStop = True
        Me.LinkLabelName.Text = "Start Name"
        AddHandler Me.LinkLabelName.LinkClicked, AddressOf Me.OnFileLinkClicked
        '
        'SimpleButtonDelete
        '
        Me.SimpleButtonDelete.Location = New System.Drawing.Point(721, 13)
        Me.SimpleButtonDelete.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.SimpleButtonDelete.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButtonDelete.Name = "SimpleButtonDelete"
        Me.SimpleButtonDelete.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButtonDelete.TabIndex = 10
        Me.SimpleButtonDelete.Text = [Shared].Translate("#1221", 1221)
        AddHandler Me.SimpleButtonDelete.Click, New System.EventHandler(AddressOf Me.OnActionClicked)
        '
        'SelectCheckBox
        '
        Me.SelectCheckBox.MustBeElevated = False
        Me.SelectCheckBox.Location = New System.Drawing.Point(651, 15)
        Me.SelectCheckBox.Name = "CheckEditEnabled"
        Me.SelectCheckBox.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.SelectCheckBox.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.SelectCheckBox.Properties.Appearance.Options.UseBackColor = True
        Me.SelectCheckBox.Properties.Appearance.Options.UseForeColor = True
        Me.SelectCheckBox.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.SelectCheckBox.Properties.Caption = [Shared].Translate("#1222", 1222)
        Me.SelectCheckBox.Properties.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.SelectCheckBox.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SelectCheckBox.Size = New System.Drawing.Size(64, 18)
        Me.SelectCheckBox.TabIndex = 11
        Me.SelectCheckBox.Tweaker = Nothing
        Me.SelectCheckBox.UseClassicCheckbox = True
        '
        'FileEntryPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SelectCheckBox)
        Me.Controls.Add(Me.SimpleButtonDelete)
        Me.Controls.Add(Me.LinkLabelName)
        Me.Controls.Add(Me.IconBox)
        Me.Controls.Add(Me.LabelAction)
        Me.Controls.Add(Me.LabelImagePath)
        Me.Controls.Add(Me.LabelName)
        Me.Controls.Add(Me.LabelType)
        Me.Name = "AutorunQuery"
        Me.Size = New System.Drawing.Size(800, 37)
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SelectCheckBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private LabelType As System.Windows.Forms.Label
    Private LabelName As System.Windows.Forms.Label
    Private LabelImagePath As System.Windows.Forms.Label
    Private LabelAction As System.Windows.Forms.Label
    Private IconBox As System.Windows.Forms.PictureBox
    Private LinkLabelName As System.Windows.Forms.LinkLabel
    Private SimpleButtonDelete As DevExpress.XtraEditors.SimpleButton
    Public SelectCheckBox As ToggleEdit

End Class
