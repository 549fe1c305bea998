Partial Class IeTweaksPanel
  Inherits SlidingLabelPanel

  'UserControl overrides dispose to clean up the component list.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso Not (components Is Nothing) Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

#Region " Windows Form Designer generated code "

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  Private PhishingFilter As ToggleEdit
  Private AutoCheckSiteString As ToggleEdit
  Private Sub InitializeComponent()
    Me.PhishingFilter = New ToggleEdit
    Me.AutoCheckSiteString = New ToggleEdit
    Me.SuspendLayout()
    '
    'TitleLabel
    '
    Me.TitleLabel.Size = New System.Drawing.Size(528, 18)
    Me.TitleLabel.Text = Localizator.[Shared].Translate("Internet Explorer", 1205)
    '
    'PhishingFilter
    '
    Me.PhishingFilter.AutoSize = True
    Me.PhishingFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(84, Byte), Integer))
    Me.PhishingFilter.MustBeElevated = False
    Me.PhishingFilter.Location = New System.Drawing.Point(15, 30)
    Me.PhishingFilter.Name = "PhishingFilter"
    Me.PhishingFilter.Size = New System.Drawing.Size(121, 17)
    Me.PhishingFilter.TabIndex = 6
    Me.PhishingFilter.Text = "PhishingFilter"
    Me.PhishingFilter.Tweaker = Nothing
    Me.PhishingFilter.UseClassicCheckbox = True
    '
    'AutoCheckSiteString
    '
    Me.AutoCheckSiteString.AutoSize = True
    Me.AutoCheckSiteString.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(84, Byte), Integer))
    Me.AutoCheckSiteString.MustBeElevated = False
    Me.AutoCheckSiteString.Location = New System.Drawing.Point(298, 30)
    Me.AutoCheckSiteString.Name = "AutoCheckSiteString"
    Me.AutoCheckSiteString.Size = New System.Drawing.Size(121, 17)
    Me.AutoCheckSiteString.TabIndex = 7
    Me.AutoCheckSiteString.Text = "SuggestSites"
    Me.AutoCheckSiteString.Tweaker = Nothing
    Me.AutoCheckSiteString.UseClassicCheckbox = True
    '
    'IeTweaksPanel
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.Title = Localizator.[Shared].Translate("Internet Explorer", 1205)
    Me.Controls.Add(Me.PhishingFilter)
    Me.Controls.Add(Me.AutoCheckSiteString)
    Me.Name = "IeTweaksPanel"
    Me.Size = New System.Drawing.Size(526, 64)
    Me.Controls.SetChildIndex(Me.AutoCheckSiteString, 0)
    Me.Controls.SetChildIndex(Me.PhishingFilter, 0)
    Me.Controls.SetChildIndex(Me.TitleLabel, 0)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

#End Region

End Class
