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
    Private h5 As System.Windows.Forms.Label
    Private h6 As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.panelTweak = New System.Windows.Forms.FlowLayoutPanel
        Me.h6 = New System.Windows.Forms.Label
        Me.h5 = New System.Windows.Forms.Label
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
        'h6
        '
        Me.h6.AutoSize = True
        Me.h6.ForeColor = System.Drawing.Color.Navy
        Me.h6.Location = New System.Drawing.Point(3, 25)
        Me.h6.Name = "h6"
        Me.h6.Size = New System.Drawing.Size(57, 13)
        Me.h6.TabIndex = 0
        Me.h6.Text = "No settings"
        Me.h6.Visible = False
        '
        'h5
        '
        Me.h5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.h5.ForeColor = System.Drawing.Color.Navy
        Me.h5.Location = New System.Drawing.Point(3, 1)
        Me.h5.Name = "h5"
        Me.h5.Size = New System.Drawing.Size(336, 28)
        Me.h5.TabIndex = 3
        Me.h5.Text = "Policy Settings"
        '
        'TweakerPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.h6)
        Me.Controls.Add(Me.panelTweak)
        Me.Controls.Add(Me.h5)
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
