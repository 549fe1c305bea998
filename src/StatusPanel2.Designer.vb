Partial Class StatusPanel2
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me._captionLabel = New System.Windows.Forms.Label()
        Me._firstLabel = New System.Windows.Forms.Label()
        Me._secondLabel = New System.Windows.Forms.Label()
        Me._thirdLabel = New System.Windows.Forms.Label()
        Me._toggle = New ToggleEdit()
        CType(Me._toggle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_captionLabel
        '
        Me._captionLabel.AutoSize = True
        Me._captionLabel.Location = New System.Drawing.Point(3, 21)
        Me._captionLabel.Name = "Label1"
        Me._captionLabel.Size = New System.Drawing.Size(35, 13)
        Me._captionLabel.TabIndex = 63
        Me._captionLabel.Text = "Label1"
        '
        '_firstLabel
        '
        Me._firstLabel.Location = New System.Drawing.Point(104, 43)
        Me._firstLabel.Name = "Date1"
        Me._firstLabel.Size = New System.Drawing.Size(16, 13)
        Me._firstLabel.TabIndex = 64
        Me._firstLabel.Text = "Date1"
        Me._firstLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_secondLabel
        '
        Me._secondLabel.Location = New System.Drawing.Point(142, 43)
        Me._secondLabel.Name = "Date2"
        Me._secondLabel.Size = New System.Drawing.Size(16, 13)
        Me._secondLabel.TabIndex = 65
        Me._secondLabel.Text = "Date1"
        Me._secondLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_thirdLabel
        '
        Me._thirdLabel.Location = New System.Drawing.Point(178, 43)
        Me._thirdLabel.Name = "Date3"
        Me._thirdLabel.Size = New System.Drawing.Size(16, 13)
        Me._thirdLabel.TabIndex = 66
        Me._thirdLabel.Text = "Date3"
        Me._thirdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_toggle
        '
        Me._toggle.EditValue = True
        Me._toggle.MustBeElevated = False
        Me._toggle.Location = New System.Drawing.Point(0, 0)
        Me._toggle.Name = "Checkbox"
        Me._toggle.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        Me._toggle.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me._toggle.Properties.Appearance.Options.UseBackColor = True
        Me._toggle.Properties.Appearance.Options.UseForeColor = True
        Me._toggle.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me._toggle.Properties.Caption = ""
        Me._toggle.Properties.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me._toggle.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me._toggle.Size = New System.Drawing.Size(22, 18)
        Me._toggle.TabIndex = 60
        Me._toggle.Tweaker = Nothing
        Me._toggle.UseClassicCheckbox = True
        '
        'StatusPanel2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me._thirdLabel)
        Me.Controls.Add(Me._secondLabel)
        Me.Controls.Add(Me._firstLabel)
        Me.Controls.Add(Me._captionLabel)
        Me.Controls.Add(Me._toggle)
        Me.Name = "autorunEntryListItem"
        Me.Size = New System.Drawing.Size(499, 63)
        CType(Me._toggle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public _toggle As ToggleEdit
    Public _captionLabel As System.Windows.Forms.Label
    Public _firstLabel As System.Windows.Forms.Label
    Public _secondLabel As System.Windows.Forms.Label
    Public _thirdLabel As System.Windows.Forms.Label

End Class
