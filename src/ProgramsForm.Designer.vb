Partial Class ProgramsForm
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
        Me.currentTaskCancel = New LauncherButton()
        Me.mainButton3 = New LauncherButton()
        Me.controlParent = New ListPanel()
        Me.ContentPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'plg_tl_container
        '
        Me.ContentPanel.Controls.Add(Me.currentTaskCancel)
        Me.ContentPanel.Controls.Add(Me.mainButton3)
        Me.ContentPanel.Controls.Add(Me.controlParent)
        Me.ContentPanel.Size = New System.Drawing.Size(486, 372)
        '
        'currentTaskCancel
        '
        Me.currentTaskCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.currentTaskCancel.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.currentTaskCancel.Appearance.Options.UseForeColor = True
        Me.currentTaskCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.currentTaskCancel.Icon = Nothing
        Me.currentTaskCancel.Location = New System.Drawing.Point(247, 346)
        Me.currentTaskCancel.LookAndFeel.SkinName = Module1.DecryptString("", 16)
        Me.currentTaskCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.currentTaskCancel.Name = Module1.DecryptString("", 16)
        Me.currentTaskCancel.Size = New System.Drawing.Size(115, 23)
        Me.currentTaskCancel.TabIndex = 2
        Me.currentTaskCancel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1077)
        Me.currentTaskCancel.Launcher = Nothing
        Me.currentTaskCancel.Visible = False
        AddHandler Me.currentTaskCancel.Click, AddressOf Me.currentTaskCancelClick
        '
        'mainButton3
        '
        Me.mainButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mainButton3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mainButton3.Appearance.Options.UseForeColor = True
        Me.mainButton3.Cursor = System.Windows.Forms.Cursors.Default
        Me.mainButton3.Icon = Nothing
        Me.mainButton3.Location = New System.Drawing.Point(368, 346)
        Me.mainButton3.LookAndFeel.SkinName = Module1.DecryptString("", 16)
        Me.mainButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.mainButton3.Name = Module1.DecryptString("", 16)
        Me.mainButton3.Size = New System.Drawing.Size(115, 23)
        Me.mainButton3.TabIndex = 1
        Me.mainButton3.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1011)
        Me.mainButton3.Launcher = Nothing
        AddHandler Me.mainButton3.Click, AddressOf Me.mainButton3Click
        '
        'controlParent
        '
        Me.controlParent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.controlParent.BackColor = System.Drawing.Color.Transparent
        Me.controlParent.Title = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1075)
        Me.controlParent.Active = False
        Me.controlParent.Location = New System.Drawing.Point(3, 2)
        Me.controlParent.Name = Module1.DecryptString("", 16)
        Me.controlParent.Size = New System.Drawing.Size(480, 338)
        Me.controlParent.TabIndex = 0
        '
        'ProgramsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(486, 372)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = Module1.DecryptString("", 16)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1075)
        Me.ContentPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
    Private currentTaskCancel As LauncherButton
    Private controlParent As ListPanel
    Private mainButton3 As LauncherButton
End Class
