Partial Class LinksPanel
    Inherits SlidingLabelPanel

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

    Private Sub InitializeComponent()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(528, 18)
        Me.TitleLabel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 5), 1751)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(18, 33)
        Me.LinkLabel1.Name = Module1.DecryptString("", 5)
        Me.LinkLabel1.Size = New System.Drawing.Size(41, 13)
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 5), 1589)
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(107, 33)
        Me.LinkLabel2.Name = Module1.DecryptString("", 5)
        Me.LinkLabel2.Size = New System.Drawing.Size(43, 13)
        Me.LinkLabel2.TabIndex = 7
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 5), 1298)
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(396, 33)
        Me.LinkLabel3.Name = Module1.DecryptString("", 5)
        Me.LinkLabel3.Size = New System.Drawing.Size(55, 13)
        Me.LinkLabel3.TabIndex = 8
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = Module1.DecryptString("", 5)
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(48, 60, 84)
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Items.AddRange(New Object() {Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5), Module1.DecryptString("", 5)})
        Me.ListBox1.Location = New System.Drawing.Point(151, 177)
        Me.ListBox1.Name = Module1.DecryptString("", 5)
        Me.ListBox1.Size = New System.Drawing.Size(120, 95)
        Me.ListBox1.TabIndex = 9
        '
        'LinksPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Title = Localizator.[Shared].Translate(Module1.DecryptString("", 5), 1751)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Name = Module1.DecryptString("", 5)
        Me.Size = New System.Drawing.Size(526, 397)
        Me.Controls.SetChildIndex(Me.LinkLabel2, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel3, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        Me.Controls.SetChildIndex(Me.ListBox1, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private LinkLabel1 As System.Windows.Forms.LinkLabel
    Private LinkLabel2 As System.Windows.Forms.LinkLabel
    Private LinkLabel3 As System.Windows.Forms.LinkLabel
    Private ListBox1 As System.Windows.Forms.ListBox

End Class
