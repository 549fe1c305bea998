Partial Class ItemListForm
    Inherits System.Windows.Forms.Form

    Private WithEvents Button1 As Button
    Private WithEvents Button2 As Button
    Private WithEvents ch_type As System.Windows.Forms.ColumnHeader
    Private WithEvents ch_path As System.Windows.Forms.ColumnHeader
    Private WithEvents lv As System.Windows.Forms.ListView

    Private Sub InitializeComponent()
        Me.lv = New System.Windows.Forms.ListView()
        Me.ch_path = New System.Windows.Forms.ColumnHeader()
        Me.ch_type = New System.Windows.Forms.ColumnHeader()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ch_path, Me.ch_type})
        Me.lv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv.Location = New System.Drawing.Point(15, 10)
        Me.lv.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(346, 283)
        Me.lv.TabIndex = 0
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'ch_path
        '
        Me.ch_path.Text = Localizator.[Shared].Translate("Path", 1714)
        Me.ch_path.Width = 120
        '
        'ch_type
        '
        Me.ch_type.Text = "Type"
        Me.ch_type.Width = 87
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button2.Location = New System.Drawing.Point(205, 300)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = Localizator.[Shared].Translate("#include", 1221)
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(286, 300)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = Localizator.[Shared].Translate("Close", 1068)
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ItemListForm
        '
        Me.ClientSize = New System.Drawing.Size(364, 331)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lv)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "ItemListForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "File Scope"
        Me.ResumeLayout(False)

    End Sub
End Class
