Partial Class LegendDialog
    Inherits DialogBase

    Private WithEvents FirstCategoryLabel As System.Windows.Forms.Label
    Private WithEvents SeventhCategoryLabel As System.Windows.Forms.Label
    Private WithEvents FifthCategoryLabel As System.Windows.Forms.Label
    Private WithEvents FourthCategoryLabel As System.Windows.Forms.Label
    Private WithEvents ThirdCategoryLabel As System.Windows.Forms.Label
    Private WithEvents SecondCategoryLabel As System.Windows.Forms.Label
    Private WithEvents SixthCategoryLabel As System.Windows.Forms.Label
    Private WithEvents OkButton As DevExpress.XtraEditors.SimpleButton

#Region ""

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.FirstCategoryLabel = New System.Windows.Forms.Label()
        Me.SecondCategoryLabel = New System.Windows.Forms.Label()
        Me.ThirdCategoryLabel = New System.Windows.Forms.Label()
        Me.FourthCategoryLabel = New System.Windows.Forms.Label()
        Me.FifthCategoryLabel = New System.Windows.Forms.Label()
        Me.SeventhCategoryLabel = New System.Windows.Forms.Label()
        Me.SixthCategoryLabel = New System.Windows.Forms.Label()
        Me.OkButton = New DevExpress.XtraEditors.SimpleButton()
        MyBase.ContentPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'b
        '
        MyBase.ContentPanel.BackColor = System.Drawing.SystemColors.Control
        MyBase.ContentPanel.Controls.Add(Me.OkButton)
        MyBase.ContentPanel.Controls.Add(Me.SixthCategoryLabel)
        MyBase.ContentPanel.Controls.Add(Me.SeventhCategoryLabel)
        MyBase.ContentPanel.Controls.Add(Me.FifthCategoryLabel)
        MyBase.ContentPanel.Controls.Add(Me.FourthCategoryLabel)
        MyBase.ContentPanel.Controls.Add(Me.ThirdCategoryLabel)
        MyBase.ContentPanel.Controls.Add(Me.SecondCategoryLabel)
        MyBase.ContentPanel.Controls.Add(Me.FirstCategoryLabel)
        MyBase.ContentPanel.ForeColor = System.Drawing.Color.Black
        MyBase.ContentPanel.Size = New System.Drawing.Size(466, 139)
        AddHandler MyBase.ContentPanel.Paint, New System.Windows.Forms.PaintEventHandler(AddressOf Me.LegendPanel_Paint)
        '
        'FirstCategoryLabel
        '
        Me.FirstCategoryLabel.AutoSize = True
        Me.FirstCategoryLabel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FirstCategoryLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstCategoryLabel.Location = New System.Drawing.Point(50, 18)
        Me.FirstCategoryLabel.Name = "blNhFtdUiF"
        Me.FirstCategoryLabel.Size = New System.Drawing.Size(80, 15)
        Me.FirstCategoryLabel.TabIndex = 0
        Me.FirstCategoryLabel.Text = "blNhFtdUiF"
        '
        'SecondCategoryLabel
        '
        Me.SecondCategoryLabel.AutoSize = True
        Me.SecondCategoryLabel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.SecondCategoryLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondCategoryLabel.Location = New System.Drawing.Point(50, 62)
        Me.SecondCategoryLabel.Name = "isdknlAuen"
        Me.SecondCategoryLabel.Size = New System.Drawing.Size(96, 15)
        Me.SecondCategoryLabel.TabIndex = 1
        Me.SecondCategoryLabel.Text = "isdknlAuen"
        '
        'ThirdCategoryLabel
        '
        Me.ThirdCategoryLabel.AutoSize = True
        Me.ThirdCategoryLabel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ThirdCategoryLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThirdCategoryLabel.Location = New System.Drawing.Point(50, 84)
        Me.ThirdCategoryLabel.Name = "dkinAP"
        Me.ThirdCategoryLabel.Size = New System.Drawing.Size(125, 15)
        Me.ThirdCategoryLabel.TabIndex = 2
        Me.ThirdCategoryLabel.Text = "dkinAP"
        '
        'FourthCategoryLabel
        '
        Me.FourthCategoryLabel.AutoSize = True
        Me.FourthCategoryLabel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FourthCategoryLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FourthCategoryLabel.Location = New System.Drawing.Point(302, 18)
        Me.FourthCategoryLabel.Name = "cisnkAHs"
        Me.FourthCategoryLabel.Size = New System.Drawing.Size(109, 15)
        Me.FourthCategoryLabel.TabIndex = 3
        Me.FourthCategoryLabel.Text = "cisnkAHs"
        '
        'FifthCategoryLabel
        '
        Me.FifthCategoryLabel.AutoSize = True
        Me.FifthCategoryLabel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FifthCategoryLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FifthCategoryLabel.Location = New System.Drawing.Point(302, 40)
        Me.FifthCategoryLabel.Name = "dnhdnaaGiFpuF"
        Me.FifthCategoryLabel.Size = New System.Drawing.Size(113, 15)
        Me.FifthCategoryLabel.TabIndex = 4
        Me.FifthCategoryLabel.Text = "dnhdnaaGiFpuF"
        '
        'SeventhCategoryLabel
        '
        Me.SeventhCategoryLabel.AutoSize = True
        Me.SeventhCategoryLabel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.SeventhCategoryLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SeventhCategoryLabel.Location = New System.Drawing.Point(50, 40)
        Me.SeventhCategoryLabel.Name = "cdnhdnIGioF"
        Me.SeventhCategoryLabel.Size = New System.Drawing.Size(112, 15)
        Me.SeventhCategoryLabel.TabIndex = 5
        Me.SeventhCategoryLabel.Text = "cdnhdnIGioF"
        '
        'SixthCategoryLabel
        '
        Me.SixthCategoryLabel.AutoSize = True
        Me.SixthCategoryLabel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.SixthCategoryLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SixthCategoryLabel.Location = New System.Drawing.Point(302, 62)
        Me.SixthCategoryLabel.Name = "dhtBmdAjG"
        Me.SixthCategoryLabel.Size = New System.Drawing.Size(99, 15)
        Me.SixthCategoryLabel.TabIndex = 6
        Me.SixthCategoryLabel.Text = "dhtBmdAjG"
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(373, 105)
        Me.OkButton.LookAndFeel.SkinName = "Metropolis"
        Me.OkButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.OkButton.Name = "d"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 8
        Me.OkButton.Text = "dsOK"
        AddHandler Me.OkButton.Click, New System.EventHandler(AddressOf Me.OkButton_Click)
        '
        'LegendDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 139)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "hp"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "hpTzNhFtdUiFCutAtSWCistWT"
        MyBase.ContentPanel.ResumeLayout(False)
        MyBase.ContentPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
