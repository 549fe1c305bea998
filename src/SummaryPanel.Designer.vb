Imports Localizator

Partial Class SummaryPanel
    Inherits System.Windows.Forms.UserControl

    Private WithEvents HeaderLabel As System.Windows.Forms.Label
    Public WithEvents OptionToggle As ToggleEdit
    Public DetailLabel As System.Windows.Forms.Label
    Public PrimaryButton As DevExpress.XtraEditors.SimpleButton
    Public SecondaryButton As DevExpress.XtraEditors.SimpleButton
    Public FooterLabel As System.Windows.Forms.Label

#Region "Component Designer generated code"

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.HeaderLabel = New System.Windows.Forms.Label
        Me.DetailLabel = New System.Windows.Forms.Label
        Me.PrimaryButton = New DevExpress.XtraEditors.SimpleButton
        Me.SecondaryButton = New DevExpress.XtraEditors.SimpleButton
        Me.OptionToggle = New ToggleEdit
        Me.FooterLabel = New System.Windows.Forms.Label
        CType(Me.OptionToggle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.ForeColor = System.Drawing.Color.Navy
        Me.HeaderLabel.Location = New System.Drawing.Point(8, 25)
        Me.HeaderLabel.Name = "ub"
        Me.HeaderLabel.Size = New System.Drawing.Size(328, 13)
        Me.HeaderLabel.TabIndex = 1
        Me.HeaderLabel.Text = "ub"
        '
        'DetailLabel
        '
        Me.DetailLabel.AutoEllipsis = True
        Me.DetailLabel.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.DetailLabel.Location = New System.Drawing.Point(0, 45)
        Me.DetailLabel.Name = "d"
        Me.DetailLabel.Size = New System.Drawing.Size(145, 13)
        Me.DetailLabel.TabIndex = 5
        Me.DetailLabel.Text = "d"
        Me.DetailLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PrimaryButton
        '
        Me.PrimaryButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.PrimaryButton.Appearance.Options.UseForeColor = True
        Me.PrimaryButton.Enabled = False
        Me.PrimaryButton.Location = New System.Drawing.Point(558, 23)
        Me.PrimaryButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.PrimaryButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PrimaryButton.Name = "e"
        Me.PrimaryButton.Size = New System.Drawing.Size(75, 19)
        Me.PrimaryButton.TabIndex = 9
        Me.PrimaryButton.Text = [Shared].Translate("", 1236)
        '
        'SecondaryButton
        '
        Me.SecondaryButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.SecondaryButton.Appearance.Options.UseForeColor = True
        Me.SecondaryButton.Enabled = False
        Me.SecondaryButton.Location = New System.Drawing.Point(439, 23)
        Me.SecondaryButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.SecondaryButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SecondaryButton.Name = "f"
        Me.SecondaryButton.Size = New System.Drawing.Size(99, 19)
        Me.SecondaryButton.TabIndex = 10
        Me.SecondaryButton.Text = [Shared].Translate("", 1307)
        '
        'OptionToggle
        '
        Me.OptionToggle.MustBeElevated = False
        Me.OptionToggle.Location = New System.Drawing.Point(0, 0)
        Me.OptionToggle.Name = "c"
        Me.OptionToggle.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.OptionToggle.Properties.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.OptionToggle.Properties.Appearance.Options.UseBackColor = True
        Me.OptionToggle.Properties.Appearance.Options.UseForeColor = True
        Me.OptionToggle.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.OptionToggle.Properties.Caption = [Shared].Translate("", 1311)
        Me.OptionToggle.Properties.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.OptionToggle.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.OptionToggle.Size = New System.Drawing.Size(48, 18)
        Me.OptionToggle.TabIndex = 7
        Me.OptionToggle.Tweaker = Nothing
        Me.OptionToggle.UseClassicCheckbox = True
        '
        'FooterLabel
        '
        Me.FooterLabel.AutoEllipsis = True
        Me.FooterLabel.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.FooterLabel.Location = New System.Drawing.Point(-3, 90)
        Me.FooterLabel.Name = "g"
        Me.FooterLabel.Size = New System.Drawing.Size(145, 13)
        Me.FooterLabel.TabIndex = 12
        Me.FooterLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SummaryPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FooterLabel)
        Me.Controls.Add(Me.SecondaryButton)
        Me.Controls.Add(Me.PrimaryButton)
        Me.Controls.Add(Me.OptionToggle)
        Me.Controls.Add(Me.DetailLabel)
        Me.Controls.Add(Me.HeaderLabel)
        Me.Name = "lg"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(661, 113)
        CType(Me.OptionToggle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
