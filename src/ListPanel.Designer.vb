Partial Class ListPanel
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.TitleLabel.Font = New System.Drawing.Font(Module1.DecryptString("", 16), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Black
        Me.TitleLabel.Location = New System.Drawing.Point(-1, 0)
        Me.TitleLabel.Name = Module1.DecryptString("", 16)
        Me.TitleLabel.Size = New System.Drawing.Size(352, 17)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = Module1.DecryptString("", 16)
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HintLabel
        '
        Me.HintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Location = New System.Drawing.Point(316, 217)
        Me.HintLabel.Name = Module1.DecryptString("", 16)
        Me.HintLabel.Size = New System.Drawing.Size(35, 13)
        Me.HintLabel.TabIndex = 2
        Me.HintLabel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1190)
        Me.HintLabel.Visible = False
        '
        'ListPanel
        '
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.DoubleBuffered = True
        Me.Name = Module1.DecryptString("", 16)
        Me.Size = New System.Drawing.Size(351, 230)
        AddHandler Me.Paint, AddressOf FillComponents
        AddHandler Me.Resize, AddressOf ResizeCustomGroup
        AddHandler Me.SizeChanged, AddressOf GroupSizeChanged
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private TitleLabel As System.Windows.Forms.Label
    Private HintLabel As System.Windows.Forms.Label

End Class
