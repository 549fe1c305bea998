Partial Class PagedListControl
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.llMinFirst = New System.Windows.Forms.LinkLabel()
        Me.llPrev = New System.Windows.Forms.LinkLabel()
        Me.llNext = New System.Windows.Forms.LinkLabel()
        Me.llMaxLast = New System.Windows.Forms.LinkLabel()
        Me.llPageNum = New System.Windows.Forms.Label()
        Me.pnlPage = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'llMinFirst
        '
        Me.llMinFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llMinFirst.AutoSize = True
        Me.llMinFirst.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.GraphicsUnit.Point)
        Me.llMinFirst.Location = New System.Drawing.Point(731, 350)
        Me.llMinFirst.Name = "llMinFirst"
        Me.llMinFirst.Size = New System.Drawing.Size(31, 13)
        Me.llMinFirst.TabIndex = 0
        Me.llMinFirst.TabStop = True
        Me.llMinFirst.Text = Localizator.[Shared].Translate("First", 1182)
        '
        'llPrev
        '
        Me.llPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llPrev.AutoSize = True
        Me.llPrev.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.GraphicsUnit.Point)
        Me.llPrev.Location = New System.Drawing.Point(763, 350)
        Me.llPrev.Name = "llPrev"
        Me.llPrev.Size = New System.Drawing.Size(33, 13)
        Me.llPrev.TabIndex = 1
        Me.llPrev.TabStop = True
        Me.llPrev.Text = Localizator.[Shared].Translate("Prev", 1183)
        '
        'llNext
        '
        Me.llNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llNext.AutoSize = True
        Me.llNext.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.GraphicsUnit.Point)
        Me.llNext.Location = New System.Drawing.Point(798, 350)
        Me.llNext.Name = "llNext"
        Me.llNext.Size = New System.Drawing.Size(33, 13)
        Me.llNext.TabIndex = 2
        Me.llNext.TabStop = True
        Me.llNext.Text = Localizator.[Shared].Translate("Next", 1184)
        '
        'llMaxLast
        '
        Me.llMaxLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llMaxLast.AutoSize = True
        Me.llMaxLast.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.GraphicsUnit.Point)
        Me.llMaxLast.Location = New System.Drawing.Point(833, 350)
        Me.llMaxLast.Name = "llMaxLast"
        Me.llMaxLast.Size = New System.Drawing.Size(31, 13)
        Me.llMaxLast.TabIndex = 3
        Me.llMaxLast.TabStop = True
        Me.llMaxLast.Text = Localizator.[Shared].Translate("Last", 1185)
        '
        'llPageNum
        '
        Me.llPageNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llPageNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.GraphicsUnit.Point)
        Me.llPageNum.Location = New System.Drawing.Point(554, 351)
        Me.llPageNum.Name = "llPageNum"
        Me.llPageNum.Size = New System.Drawing.Size(171, 14)
        Me.llPageNum.TabIndex = 4
        Me.llPageNum.Text = Localizator.[Shared].Translate("eh", 1186)
        Me.llPageNum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlPage
        '
        Me.pnlPage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPage.Location = New System.Drawing.Point(0, 0)
        Me.pnlPage.Name = "pnlPage"
        Me.pnlPage.Size = New System.Drawing.Size(863, 348)
        Me.pnlPage.TabIndex = 5
        '
        'PagedListControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlPage)
        Me.Controls.Add(Me.llPageNum)
        Me.Controls.Add(Me.llMaxLast)
        Me.Controls.Add(Me.llNext)
        Me.Controls.Add(Me.llPrev)
        Me.Controls.Add(Me.llMinFirst)
        Me.DoubleBuffered = True
        Me.Name = "PagedListControl"
        Me.Size = New System.Drawing.Size(863, 363)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents llMinFirst As LinkLabel
    Private WithEvents llPrev As LinkLabel
    Private WithEvents llNext As LinkLabel
    Private WithEvents llMaxLast As LinkLabel
    Private WithEvents llPageNum As Label
    Private WithEvents pnlPage As Panel

End Class
