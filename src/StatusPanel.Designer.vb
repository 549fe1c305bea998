Partial Class StatusPanel
    Inherits SlidingLabelPanel

    ''' <summary> 
    ''' Required designer variable. 
    ''' </summary> 
    Private components As System.ComponentModel.IContainer

    ''' <summary> 
    ''' Clean up any resources being used. 
    ''' </summary> 
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param> 
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Component Designer generated code" 

    ''' <summary> 
    ''' Required method for Designer support - do not modify 
    ''' the contents of this method with the code editor. 
    ''' </summary> 
    Private Sub InitializeComponent()
        Me.reportButton = New LauncherButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mainButton1 = New LauncherButton()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(828, 18)
        Me.TitleLabel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 6), 1377)
        '
        'reportButton
        '
        Me.reportButton.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.reportButton.Appearance.Options.UseForeColor = True
        Me.reportButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.reportButton.Icon = Nothing
        Me.reportButton.Location = New System.Drawing.Point(14, 62)
        Me.reportButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.reportButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.reportButton.Name = Module1.DecryptString("", 6)
        Me.reportButton.Size = New System.Drawing.Size(182, 31)
        Me.reportButton.TabIndex = 6
        Me.reportButton.Text = Module1.DecryptString("", 6)
        Me.reportButton.Launcher = Nothing
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(11, 32)
        Me.Label1.Name = Module1.DecryptString("", 6)
        Me.Label1.Size = New System.Drawing.Size(621, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 6), 1378) + Localizator.[Shared].Translate(Module1.DecryptString("", 6), 1379)
        '
        'mainButton1
        '
        Me.mainButton1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.mainButton1.Appearance.Options.UseForeColor = True
        Me.mainButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.mainButton1.Icon = Nothing
        Me.mainButton1.Location = New System.Drawing.Point(202, 62)
        Me.mainButton1.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.mainButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.mainButton1.Name = Module1.DecryptString("", 6)
        Me.mainButton1.Size = New System.Drawing.Size(196, 31)
        Me.mainButton1.TabIndex = 8
        Me.mainButton1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 6), 1375)
        Me.mainButton1.Launcher = Nothing
        '
        'StatusPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Title = Localizator.[Shared].Translate(Module1.DecryptString("", 6), 1377)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.mainButton1)
        Me.Controls.Add(Me.reportButton)
        Me.Name = Module1.DecryptString("", 6)
        Me.Size = New System.Drawing.Size(828, 116)
        Me.Controls.SetChildIndex(Me.reportButton, 0)
        Me.Controls.SetChildIndex(Me.mainButton1, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
    Private reportButton As LauncherButton
    Private Label1 As System.Windows.Forms.Label
    Private mainButton1 As LauncherButton
End Class
