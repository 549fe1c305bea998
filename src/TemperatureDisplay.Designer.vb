Partial Class TemperatureDisplay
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labelAttributeName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textDeg = New DevExpress.XtraEditors.TextEdit()
        Me.textLP = New DevExpress.XtraEditors.TextEdit()
        Me.textCH = New DevExpress.XtraEditors.TextEdit()
        CType(Me.textDeg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textLP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textCH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labelAttributeName
        '
        Me.labelAttributeName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelAttributeName.AutoEllipsis = True
        Me.labelAttributeName.Location = New System.Drawing.Point(3, 0)
        Me.labelAttributeName.Name = ""
        Me.labelAttributeName.Size = New System.Drawing.Size(141, 20)
        Me.labelAttributeName.TabIndex = 1
        Me.labelAttributeName.Text = ""
        Me.labelAttributeName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(237, 3)
        Me.Label2.Name = ""
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(343, 3)
        Me.Label3.Name = ""
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = ""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textDeg
        '
        Me.textDeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.textDeg.Location = New System.Drawing.Point(149, 1)
        Me.textDeg.Name = ""
        Me.textDeg.Properties.Appearance.Options.UseTextOptions = True
        Me.textDeg.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.textDeg.Properties.ReadOnly = True
        Me.textDeg.Size = New System.Drawing.Size(85, 20)
        Me.textDeg.TabIndex = 26
        '
        'textLP
        '
        Me.textLP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.textLP.Location = New System.Drawing.Point(263, 1)
        Me.textLP.Name = ""
        Me.textLP.Properties.Appearance.Options.UseTextOptions = True
        Me.textLP.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.textLP.Properties.ReadOnly = True
        Me.textLP.Size = New System.Drawing.Size(75, 20)
        Me.textLP.TabIndex = 27
        '
        'textCH
        '
        Me.textCH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.textCH.Location = New System.Drawing.Point(372, 1)
        Me.textCH.Name = ""
        Me.textCH.Properties.Appearance.Options.UseTextOptions = True
        Me.textCH.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.textCH.Properties.ReadOnly = True
        Me.textCH.Size = New System.Drawing.Size(75, 20)
        Me.textCH.TabIndex = 28
        '
        'TemperatureDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.textCH)
        Me.Controls.Add(Me.textLP)
        Me.Controls.Add(Me.textDeg)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.labelAttributeName)
        Me.Name = ""
        Me.Size = New System.Drawing.Size(449, 22)
        CType(Me.textDeg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textLP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textCH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private labelAttributeName As System.Windows.Forms.Label
    Private Label2 As System.Windows.Forms.Label
    Private Label3 As System.Windows.Forms.Label
    Private textDeg As DevExpress.XtraEditors.TextEdit
    Private textLP As DevExpress.XtraEditors.TextEdit
    Private textCH As DevExpress.XtraEditors.TextEdit

End Class
