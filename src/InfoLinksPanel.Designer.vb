Partial Class InfoLinksPanel
    ''' <summary> 
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer = Nothing

    ''' <summary> 
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Designerinformationen"

    Private Sub InitializeComponent()
        Me.lblPlaceholder = New System.Windows.Forms.Label()
        Me.lblLongOldFashionPosts = New System.Windows.Forms.Label()
        Me.lblProductsHome = New System.Windows.Forms.LinkLabel()
        Me.linkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblLicenseKey = New System.Windows.Forms.LinkLabel()
        Me.lblLicenseKeyValue = New System.Windows.Forms.Label()
        Me.lblCheckedLabel = New System.Windows.Forms.Label()
        Me.lblChecked = New System.Windows.Forms.Label()
        Me.lnkBuyNow = New System.Windows.Forms.LinkLabel()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        ' 
        ' TitleLabel
        ' 
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(495, 18)
        Me.TitleLabel.Text = "label1"
        ' 
        ' lblPlaceholder
        ' 
        Me.lblPlaceholder.AutoSize = True
        Me.lblPlaceholder.Location = New System.Drawing.Point(198, 30)
        Me.lblPlaceholder.Name = "lblPlaceholder"
        Me.lblPlaceholder.Size = New System.Drawing.Size(294, 13)
        Me.lblPlaceholder.TabIndex = 7
        Me.lblPlaceholder.Text = "Can be null"
        ' 
        ' lblLongOldFashionPosts
        ' 
        Me.lblLongOldFashionPosts.AutoSize = True
        Me.lblLongOldFashionPosts.Location = New System.Drawing.Point(15, 110)
        Me.lblLongOldFashionPosts.Name = "lblLongOldFashionPosts"
        Me.lblLongOldFashionPosts.Size = New System.Drawing.Size(224, 13)
        Me.lblLongOldFashionPosts.TabIndex = 9
        Me.lblLongOldFashionPosts.Text = "See old fashion newsgroups for more"
        ' 
        ' lblProductsHome
        ' 
        Me.lblProductsHome.AutoSize = True
        Me.lblProductsHome.Location = New System.Drawing.Point(15, 30)
        Me.lblProductsHome.Name = "lblProductsHome"
        Me.lblProductsHome.Size = New System.Drawing.Size(72, 13)
        Me.lblProductsHome.TabIndex = 10
        Me.lblProductsHome.TabStop = True
        Me.lblProductsHome.Text = "label3"
        ' 
        ' linkLabel1
        ' 
        Me.linkLabel1.AutoSize = True
        Me.linkLabel1.Location = New System.Drawing.Point(15, 50)
        Me.linkLabel1.Name = "linkLabel1"
        Me.linkLabel1.Size = New System.Drawing.Size(89, 13)
        Me.linkLabel1.TabIndex = 11
        Me.linkLabel1.TabStop = True
        Me.linkLabel1.Text = "Tech support:"
        ' 
        ' lblEmail
        ' 
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(198, 50)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(85, 13)
        Me.lblEmail.TabIndex = 12
        Me.lblEmail.Text = "tech@mail.example"
        ' 
        ' lblLicenseKey
        ' 
        Me.lblLicenseKey.AutoSize = True
        Me.lblLicenseKey.Location = New System.Drawing.Point(15, 70)
        Me.lblLicenseKey.Name = "lblLicenseKey"
        Me.lblLicenseKey.Size = New System.Drawing.Size(72, 13)
        Me.lblLicenseKey.TabIndex = 13
        Me.lblLicenseKey.TabStop = True
        Me.lblLicenseKey.Text = "License key:"
        ' 
        ' lblLicenseKeyValue
        ' 
        Me.lblLicenseKeyValue.AutoSize = True
        Me.lblLicenseKeyValue.Location = New System.Drawing.Point(198, 70)
        Me.lblLicenseKeyValue.Name = "lblLicenseKeyValue"
        Me.lblLicenseKeyValue.Size = New System.Drawing.Size(120, 13)
        Me.lblLicenseKeyValue.TabIndex = 14
        Me.lblLicenseKeyValue.Text = "lblProductKeyValueExpr"
        ' 
        ' lblCheckedLabel
        ' 
        Me.lblCheckedLabel.AutoSize = True
        Me.lblCheckedLabel.Location = New System.Drawing.Point(15, 90)
        Me.lblCheckedLabel.Name = "lblCheckedLabel"
        Me.lblCheckedLabel.Size = New System.Drawing.Size(73, 13)
        Me.lblCheckedLabel.TabIndex = 15
        Me.lblCheckedLabel.Text = "Checked label"
        ' 
        ' lblChecked
        ' 
        Me.lblChecked.AutoSize = True
        Me.lblChecked.ForeColor = System.Drawing.Color.FromArgb((CInt(Fix(219))), (CInt(Fix(84))), (CInt(Fix(30))))
        Me.lblChecked.Location = New System.Drawing.Point(198, 90)
        Me.lblChecked.Name = "lblChecked"
        Me.lblChecked.Size = New System.Drawing.Size(65, 13)
        Me.lblChecked.TabIndex = 16
        Me.lblChecked.Text = "lblChecked"
        ' 
        ' _linkLinkLabel
        ' 
        Me.lnkBuyNow.ActiveLinkColor = System.Drawing.Color.FromArgb((CInt(Fix(219))), (CInt(Fix(84))), (CInt(Fix(30))))
        Me.lnkBuyNow.AutoSize = True
        Me.lnkBuyNow.LinkColor = System.Drawing.Color.FromArgb((CInt(Fix(219))), (CInt(Fix(84))), (CInt(Fix(30))))
        Me.lnkBuyNow.Location = New System.Drawing.Point(198, 90)
        Me.lnkBuyNow.Name = "_linkLinkLabel"
        Me.lnkBuyNow.Size = New System.Drawing.Size(46, 13)
        Me.lnkBuyNow.TabIndex = 17
        Me.lnkBuyNow.TabStop = True
        Me.lnkBuyNow.Text = "Buy now"
        AddHandler Me.lnkBuyNow.LinkClicked, New System.Windows.Forms.LinkLabelLinkClickedEventHandler(AddressOf Me.lnkBuyNow_LinkClicked)
        ' 
        ' imgLogo
        ' 
        Me.imgLogo.Location = New System.Drawing.Point(290, 90)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(132, 33)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 18
        Me.imgLogo.TabStop = False
        Me.imgLogo.Visible = False
        ' 
        ' InfoLinksPanel
        ' 
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        Me.Title = ""
        Me.Controls.Add(Me.lblProductsHome)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.lblPlaceholder)
        Me.Controls.Add(Me.lnkBuyNow)
        Me.Controls.Add(Me.lblCheckedLabel)
        Me.Controls.Add(Me.lblChecked)
        Me.Controls.Add(Me.lblLicenseKeyValue)
        Me.Controls.Add(Me.lblLicenseKey)
        Me.Controls.Add(Me.linkLabel1)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblLongOldFashionPosts)
        Me.Name = "Product"
        Me.Size = New System.Drawing.Size(495, 132)
        AddHandler Load, New System.EventHandler(AddressOf Me.InfoLinksPanel_Load)
        Me.Controls.SetChildIndex(Me.lblLongOldFashionPosts, 0)
        Me.Controls.SetChildIndex(Me.lblEmail, 0)
        Me.Controls.SetChildIndex(Me.linkLabel1, 0)
        Me.Controls.SetChildIndex(Me.lblLicenseKey, 0)
        Me.Controls.SetChildIndex(Me.lblLicenseKeyValue, 0)
        Me.Controls.SetChildIndex(Me.lblChecked, 0)
        Me.Controls.SetChildIndex(Me.lblCheckedLabel, 0)
        Me.Controls.SetChildIndex(Me.lnkBuyNow, 0)
        Me.Controls.SetChildIndex(Me.lblPlaceholder, 0)
        Me.Controls.SetChildIndex(Me.imgLogo, 0)
        Me.Controls.SetChildIndex(Me.lblProductsHome, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

    Private lblPlaceholder As System.Windows.Forms.Label
    Private lblLongOldFashionPosts As System.Windows.Forms.Label
    Private lblProductsHome As System.Windows.Forms.LinkLabel
    Private linkLabel1 As System.Windows.Forms.LinkLabel
    Private lblEmail As System.Windows.Forms.Label
    Private lblLicenseKey As System.Windows.Forms.LinkLabel
    Private lblLicenseKeyValue As System.Windows.Forms.Label
    Private lblCheckedLabel As System.Windows.Forms.Label
    Private lblChecked As System.Windows.Forms.Label
    Private lnkBuyNow As System.Windows.Forms.LinkLabel
    Private imgLogo As System.Windows.Forms.PictureBox
End Class
