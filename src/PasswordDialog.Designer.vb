Partial Class PasswordDialog
	Inherits DialogBase

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso Not (components Is Nothing) Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer
  Private Label2 As System.Windows.Forms.Label
  Private Label1 As System.Windows.Forms.Label
  Private txtName As DevExpress.XtraEditors.TextEdit
  Private txtPassword As DevExpress.XtraEditors.TextEdit
  Private btnCancel As DevExpress.XtraEditors.SimpleButton
  Private btnOk As DevExpress.XtraEditors.SimpleButton
  Private btnLookup As DevExpress.XtraEditors.SimpleButton

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  Private Sub InitializeComponent()
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.txtName = New DevExpress.XtraEditors.TextEdit
    Me.txtPassword = New DevExpress.XtraEditors.TextEdit
    Me.btnOk = New DevExpress.XtraEditors.SimpleButton
    Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
    Me.btnLookup = New DevExpress.XtraEditors.SimpleButton
    Me.ContentPanel.SuspendLayout()
    CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'b
    '
    Me.ContentPanel.Controls.Add(Me.btnLookup)
    Me.ContentPanel.Controls.Add(Me.btnCancel)
    Me.ContentPanel.Controls.Add(Me.btnOk)
    Me.ContentPanel.Controls.Add(Me.txtPassword)
    Me.ContentPanel.Controls.Add(Me.txtName)
    Me.ContentPanel.Controls.Add(Me.Label1)
    Me.ContentPanel.Controls.Add(Me.Label2)
    Me.ContentPanel.Size = New System.Drawing.Size(518, 156)
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(13, 17)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(124, 13)
    Me.Label2.TabIndex = 1
    Me.Label2.Text = "Long filename:"
    AddHandler Me.Label2.Click, AddressOf Me.Label2_Click
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(13, 67)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(275, 13)
    Me.Label1.TabIndex = 3
    Me.Label1.Text = "Short filename:"
    '
    'txtName
    '
    Me.txtName.Location = New System.Drawing.Point(16, 33)
    Me.txtName.Name = "txtName"
    Me.txtName.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
    Me.txtName.Size = New System.Drawing.Size(490, 20)
    Me.txtName.TabIndex = 7
    '
    'txtPassword
    '
    Me.txtPassword.Location = New System.Drawing.Point(16, 83)
    Me.txtPassword.Name = "txtPassword"
    Me.txtPassword.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
    Me.txtPassword.Size = New System.Drawing.Size(490, 20)
    Me.txtPassword.TabIndex = 8
    '
    'btnOk
    '
    Me.btnOk.Location = New System.Drawing.Point(197, 121)
    Me.btnOk.LookAndFeel.SkinName = "Blue"
    Me.btnOk.LookAndFeel.UseDefaultLookAndFeel = False
    Me.btnOk.Name = "btnOk"
    Me.btnOk.Size = New System.Drawing.Size(133, 23)
    Me.btnOk.TabIndex = 9
    Me.btnOk.Text = "OK"
    AddHandler Me.btnOk.Click, AddressOf Me.OnOk
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(373, 121)
    Me.btnCancel.LookAndFeel.SkinName = "Blue"
    Me.btnCancel.LookAndFeel.UseDefaultLookAndFeel = False
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(133, 23)
    Me.btnCancel.TabIndex = 10
    Me.btnCancel.Text = "Cancel"
    AddHandler Me.btnCancel.Click, AddressOf Me.OnCancel
    '
    'btnLookup
    '
    Me.btnLookup.Location = New System.Drawing.Point(16, 121)
    Me.btnLookup.LookAndFeel.SkinName = "Blue"
    Me.btnLookup.LookAndFeel.UseDefaultLookAndFeel = False
    Me.btnLookup.Name = "btnLookup"
    Me.btnLookup.Size = New System.Drawing.Size(157, 23)
    Me.btnLookup.TabIndex = 11
    Me.btnLookup.Text = "Lookup in Google"
    AddHandler Me.btnLookup.Click, AddressOf Me.OnLookupClicked
    '
    'PasswordDialog
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(518, 156)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "PasswordDialog"
    Me.ShowInTaskbar = False
    Me.Text = "Change file name"
    AddHandler Me.Shown, AddressOf Me._OnShown
    Me.ContentPanel.ResumeLayout(False)
    CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
