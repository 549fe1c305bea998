Partial Class SlidingLabelPanel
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TitleLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TitleLabel.Location = New System.Drawing.Point(2, -2)
        Me.TitleLabel.Name = "ldTitle"
        Me.TitleLabel.Size = New System.Drawing.Size(811, 18)
        Me.TitleLabel.TabIndex = 5
        Me.TitleLabel.Text = "ldTitle"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        AddHandler Me.TitleLabel.Paint, AddressOf Me.TitleLabel_Paint
        AddHandler Me.TitleLabel.MouseDown, AddressOf Me.OnTitleMouseDown
        '
        'Expander
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.TitleLabel)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "Expander"
        Me.Size = New System.Drawing.Size(818, 124)
        AddHandler Me.Paint, AddressOf Me.SlidingLabelPanel_Paint
        AddHandler Me.SizeChanged, AddressOf Me.SlidingLabelPanel_SizeChanged
        Me.ResumeLayout(False)

    End Sub
    Protected TitleLabel As System.Windows.Forms.Label
End Class
