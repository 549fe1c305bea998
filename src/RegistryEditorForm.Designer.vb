Partial Class RegistryEditorForm
    Inherits DialogBase

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Me.components IsNot Nothing Then
            Me.components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Private EntryValueLabel As System.Windows.Forms.Label
    Private PathCaptionLabel As System.Windows.Forms.Label
    Private EntryCaptionLabel As System.Windows.Forms.Label
    Private PathValueLabel As System.Windows.Forms.Label
    Private DestinationCaptionLabel As System.Windows.Forms.Label
    Private DestinationEdit As DevExpress.XtraEditors.ButtonEdit
    Private FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Private DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Private ActionGroup As DevExpress.XtraEditors.RadioGroup
    Private CloseButton As DevExpress.XtraEditors.SimpleButton
    Private MoveButton As DevExpress.XtraEditors.SimpleButton
    Private IconPicture As DevExpress.XtraEditors.PictureEdit
    Private RestoreButton As DevExpress.XtraEditors.SimpleButton

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.EntryValueLabel = New System.Windows.Forms.Label()
        Me.PathValueLabel = New System.Windows.Forms.Label()
        Me.EntryCaptionLabel = New System.Windows.Forms.Label()
        Me.PathCaptionLabel = New System.Windows.Forms.Label()
        Me.DestinationCaptionLabel = New System.Windows.Forms.Label()
        Me.DestinationEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ActionGroup = New DevExpress.XtraEditors.RadioGroup()
        Me.RestoreButton = New DevExpress.XtraEditors.SimpleButton()
        Me.IconPicture = New DevExpress.XtraEditors.PictureEdit()
        Me.MoveButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CloseButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ContentPanel.SuspendLayout()
        CType(Me.DestinationEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActionGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IconPicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.CloseButton)
        Me.ContentPanel.Controls.Add(Me.MoveButton)
        Me.ContentPanel.Controls.Add(Me.IconPicture)
        Me.ContentPanel.Controls.Add(Me.RestoreButton)
        Me.ContentPanel.Controls.Add(Me.ActionGroup)
        Me.ContentPanel.Controls.Add(Me.DestinationEdit)
        Me.ContentPanel.Controls.Add(Me.DestinationCaptionLabel)
        Me.ContentPanel.Controls.Add(Me.PathCaptionLabel)
        Me.ContentPanel.Controls.Add(Me.EntryCaptionLabel)
        Me.ContentPanel.Controls.Add(Me.PathValueLabel)
        Me.ContentPanel.Controls.Add(Me.EntryValueLabel)
        Me.ContentPanel.Size = New System.Drawing.Size(518, 280)
        '
        'EntryValueLabel
        '
        Me.EntryValueLabel.AutoSize = True
        Me.EntryValueLabel.Location = New System.Drawing.Point(125, 41)
        Me.EntryValueLabel.Name = DecryptString("", 1)
        Me.EntryValueLabel.Size = New System.Drawing.Size(0, 13)
        Me.EntryValueLabel.TabIndex = 0
        '
        'PathValueLabel
        '
        Me.PathValueLabel.AutoSize = True
        Me.PathValueLabel.Location = New System.Drawing.Point(125, 67)
        Me.PathValueLabel.Name = DecryptString("", 1)
        Me.PathValueLabel.Size = New System.Drawing.Size(0, 13)
        Me.PathValueLabel.TabIndex = 1
        '
        'EntryCaptionLabel
        '
        Me.EntryCaptionLabel.AutoSize = True
        Me.EntryCaptionLabel.Location = New System.Drawing.Point(27, 41)
        Me.EntryCaptionLabel.Name = DecryptString("", 1)
        Me.EntryCaptionLabel.Size = New System.Drawing.Size(73, 13)
        Me.EntryCaptionLabel.TabIndex = 2
        Me.EntryCaptionLabel.Text = [Shared].Translate(DecryptString("", 1), 1643)
        '
        'PathCaptionLabel
        '
        Me.PathCaptionLabel.AutoSize = True
        Me.PathCaptionLabel.Location = New System.Drawing.Point(27, 67)
        Me.PathCaptionLabel.Name = DecryptString("", 1)
        Me.PathCaptionLabel.Size = New System.Drawing.Size(92, 13)
        Me.PathCaptionLabel.TabIndex = 3
        Me.PathCaptionLabel.Text = [Shared].Translate(DecryptString("", 1), 1644)
        '
        'DestinationCaptionLabel
        '
        Me.DestinationCaptionLabel.AutoSize = True
        Me.DestinationCaptionLabel.Location = New System.Drawing.Point(27, 102)
        Me.DestinationCaptionLabel.Name = DecryptString("", 1)
        Me.DestinationCaptionLabel.Size = New System.Drawing.Size(121, 13)
        Me.DestinationCaptionLabel.TabIndex = 4
        Me.DestinationCaptionLabel.Text = [Shared].Translate(DecryptString("", 1), 1645)
        '
        'DestinationEdit
        '
        Me.DestinationEdit.Location = New System.Drawing.Point(154, 99)
        Me.DestinationEdit.Name = DecryptString("", 1)
        Me.DestinationEdit.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.DestinationEdit.Properties.Appearance.Options.UseForeColor = True
        Me.DestinationEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DestinationEdit.Size = New System.Drawing.Size(352, 20)
        Me.DestinationEdit.TabIndex = 6
        AddHandler Me.DestinationEdit.Click, AddressOf Me.DestinationEdit_Click
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        '
        'ActionGroup
        '
        Me.ActionGroup.EditValue = [Shared].Translate(DecryptString("", 1), 1646)
        Me.ActionGroup.Location = New System.Drawing.Point(154, 125)
        Me.ActionGroup.Name = DecryptString("", 1)
        Me.ActionGroup.Properties.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.ActionGroup.Properties.Appearance.Options.UseForeColor = True
        Me.ActionGroup.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem([Shared].Translate(DecryptString("", 1), 1646), [Shared].Translate(DecryptString("", 1), 1647)), New DevExpress.XtraEditors.Controls.RadioGroupItem([Shared].Translate(DecryptString("", 1), 1648), [Shared].Translate(DecryptString("", 1), 1649)), New DevExpress.XtraEditors.Controls.RadioGroupItem([Shared].Translate(DecryptString("", 1), 1650), [Shared].Translate(DecryptString("", 1), 1650))})
        Me.ActionGroup.Size = New System.Drawing.Size(352, 96)
        Me.ActionGroup.TabIndex = 7
        '
        'RestoreButton
        '
        Me.RestoreButton.Location = New System.Drawing.Point(154, 239)
        Me.RestoreButton.Name = DecryptString("", 1)
        Me.RestoreButton.Size = New System.Drawing.Size(112, 28)
        Me.RestoreButton.TabIndex = 8
        Me.RestoreButton.Text = [Shared].Translate(DecryptString("", 1), 1608)
        AddHandler Me.RestoreButton.Click, AddressOf Me.RestoreButton_Click
        '
        'IconPicture
        '
        Me.IconPicture.Location = New System.Drawing.Point(30, 125)
        Me.IconPicture.Name = DecryptString("", 1)
        Me.IconPicture.Size = New System.Drawing.Size(108, 96)
        Me.IconPicture.TabIndex = 9
        '
        'MoveButton
        '
        Me.MoveButton.Location = New System.Drawing.Point(276, 239)
        Me.MoveButton.Name = DecryptString("", 1)
        Me.MoveButton.Size = New System.Drawing.Size(112, 28)
        Me.MoveButton.TabIndex = 10
        Me.MoveButton.Text = [Shared].Translate(DecryptString("", 1), 1269)
        AddHandler Me.MoveButton.Click, AddressOf Me.MoveButton_Click
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(394, 239)
        Me.CloseButton.Name = DecryptString("", 1)
        Me.CloseButton.Size = New System.Drawing.Size(112, 28)
        Me.CloseButton.TabIndex = 11
        Me.CloseButton.Text = [Shared].Translate(DecryptString("", 1), 1016)
        AddHandler Me.CloseButton.Click, AddressOf Me.CloseButton_Click
        '
        'RegistryEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 13.0F)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 280)
        Me.Name = DecryptString("", 1)
        Me.Text = [Shared].Translate(DecryptString("", 1), 1651)
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        CType(Me.DestinationEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActionGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IconPicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
