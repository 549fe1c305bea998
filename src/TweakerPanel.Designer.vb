Partial Class TweakerPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Windows Form Designer generated code"

    Private components As System.ComponentModel.IContainer
    Private panelTweak As System.Windows.Forms.FlowLayoutPanel
    Private nameLabel As System.Windows.Forms.Label
    Private noSettingsLabel As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.panelTweak = New System.Windows.Forms.FlowLayoutPanel
        Me.noSettingsLabel = New System.Windows.Forms.Label
        Me.nameLabel = New System.Windows.Forms.Label
        Me.panelTweak.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelTweak
        '
        Me.panelTweak.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panelTweak.Location = New System.Drawing.Point(0, 25)
        Me.panelTweak.Name = "panelTweak"
        Me.panelTweak.Size = New System.Drawing.Size(342, 68)
        Me.panelTweak.TabIndex = 4
        '
        'noSettingsLabel
        '
        Me.noSettingsLabel.AutoSize = True
        Me.noSettingsLabel.ForeColor = System.Drawing.Color.Navy
        Me.noSettingsLabel.Location = New System.Drawing.Point(3, 25)
        Me.noSettingsLabel.Name = "h6"
        Me.noSettingsLabel.Size = New System.Drawing.Size(57, 13)
        Me.noSettingsLabel.TabIndex = 0
        Me.noSettingsLabel.Text = "No settings"
        Me.noSettingsLabel.Visible = False
        '
        'nameLabel
        '
        Me.nameLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nameLabel.ForeColor = System.Drawing.Color.Navy
        Me.nameLabel.Location = New System.Drawing.Point(3, 1)
        Me.nameLabel.Name = "h5"
        Me.nameLabel.Size = New System.Drawing.Size(336, 28)
        Me.nameLabel.TabIndex = 3
        Me.nameLabel.Text = "Policy Settings"
        '
        'TweakerPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.noSettingsLabel)
        Me.Controls.Add(Me.panelTweak)
        Me.Controls.Add(Me.nameLabel)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Navy
        Me.Name = "TweakerPanel"
        Me.Size = New System.Drawing.Size(342, 93)
        Me.panelTweak.ResumeLayout(False)
        Me.panelTweak.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
