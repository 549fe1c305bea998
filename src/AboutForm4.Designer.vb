Partial Class AboutForm4
  Inherits SlidingLabelPanel

  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If

    MyBase.Dispose(disposing)
  End Sub

  Private components As System.ComponentModel.IContainer

  Private Sub InitializeComponent()
    Me.InfoLink = New System.Windows.Forms.LinkLabel()
    Me.DescriptionLabel = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'TitleLabel
    '
    Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
    Me.TitleLabel.Size = New System.Drawing.Size(476, 18)
    Me.TitleLabel.Text = Localizator.[Shared].Translate(DecryptString("", 16), 1370)
    '
    'InfoLink
    '
    Me.InfoLink.AutoSize = True
    Me.InfoLink.Location = New System.Drawing.Point(15, 43)
    Me.InfoLink.Name = DecryptString("", 16)
    Me.InfoLink.Size = New System.Drawing.Size(99, 13)
    Me.InfoLink.TabIndex = 13
    Me.InfoLink.TabStop = True
    Me.InfoLink.Text = DecryptString("", 16)
    '
    'DescriptionLabel
    '
    Me.DescriptionLabel.AutoSize = True
    Me.DescriptionLabel.Location = New System.Drawing.Point(15, 30)
    Me.DescriptionLabel.Name = DecryptString("", 16)
    Me.DescriptionLabel.Size = New System.Drawing.Size(232, 13)
    Me.DescriptionLabel.TabIndex = 12
    Me.DescriptionLabel.Text = Localizator.[Shared].Translate(DecryptString("", 16), 1371)
    '
    'AboutForm4
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.Title = Localizator.[Shared].Translate(DecryptString("", 16), 1370)
    Me.Controls.Add(Me.InfoLink)
    Me.Controls.Add(Me.DescriptionLabel)
    Me.Name = DecryptString("", 16)
    Me.Size = New System.Drawing.Size(476, 66)
    Me.Controls.SetChildIndex(Me.TitleLabel, 0)
    Me.Controls.SetChildIndex(Me.DescriptionLabel, 0)
    Me.Controls.SetChildIndex(Me.InfoLink, 0)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Private InfoLink As System.Windows.Forms.LinkLabel
  Private DescriptionLabel As System.Windows.Forms.Label
End Class
