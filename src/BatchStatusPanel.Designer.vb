Partial Class BatchStatusPanel
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer

    Private clearAllButton As DevExpress.XtraEditors.SimpleButton

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    Private Sub InitializeComponent()
        Me.clearAllButton = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        '
        'clearAllButton
        '
        Me.clearAllButton.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.clearAllButton.Location = New System.Drawing.Point(369, 0)
        Me.clearAllButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.clearAllButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.clearAllButton.Name = "AlertsList"
        Me.clearAllButton.Size = New System.Drawing.Size(274, 20)
        Me.clearAllButton.TabIndex = 1
        Me.clearAllButton.Text = Localizator.[Shared].Translate("Clear &All", 1853)
        AddHandler Me.clearAllButton.Click, AddressOf Me.ClearAllButton_Click
        '
        'BatchStatusPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.clearAllButton)
        Me.DoubleBuffered = True
        Me.Name = "cz"
        Me.Size = New System.Drawing.Size(642, 448)
        Me.ResumeLayout(False)

    End Sub
End Class
