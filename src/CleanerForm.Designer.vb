Imports System.ComponentModel
Imports Localizator

Partial Class CleanerForm
    Inherits SlidingLabelPanel

#Region " Component Designer generated code "
    Private components As IContainer
    Private RealPlayerButton As LauncherButton
    Private RecentDocumentsButton As LauncherButton
    Private TempFileMenuButton As LauncherButton
    Private WinZipFileMenuButton As LauncherButton
    Private RecycleBinButton As LauncherButton
    Private DAFileMenuButton As LauncherButton
    Private IEWebAddressesButton As LauncherButton
    Private MPFileMenuButton As LauncherButton
    Private RunMenuItemsButton As LauncherButton
    Private WinZipSendToButton As LauncherButton
    Private WordPadFileMenuButton As LauncherButton
    Private CleanAllButton As LauncherButton
    Private TableLayoutPanel1 As TableLayoutPanel

    'The control overrides Dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Me.components IsNot Nothing Then
            Me.components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Dim key As Integer = 1
        Me.RealPlayerButton = New LauncherButton
        Me.RecentDocumentsButton = New LauncherButton
        Me.TempFileMenuButton = New LauncherButton
        Me.WinZipFileMenuButton = New LauncherButton
        Me.RecycleBinButton = New LauncherButton
        Me.DAFileMenuButton = New LauncherButton
        Me.IEWebAddressesButton = New LauncherButton
        Me.MPFileMenuButton = New LauncherButton
        Me.RunMenuItemsButton = New LauncherButton
        Me.WinZipSendToButton = New LauncherButton
        Me.WordPadFileMenuButton = New LauncherButton
        Me.CleanAllButton = New LauncherButton
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(940, 18)
        Me.TitleLabel.Text = [Shared].Translate(DecryptString("", key), 1118)
        '
        'RealPlayerButton
        '
        Me.RealPlayerButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.RealPlayerButton.Appearance.Options.UseForeColor = True
        Me.RealPlayerButton.Cursor = Cursors.Default
        Me.RealPlayerButton.Dock = DockStyle.Fill
        Me.RealPlayerButton.Icon = Nothing
        Me.RealPlayerButton.Location = New System.Drawing.Point(3, 32)
        Me.RealPlayerButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.RealPlayerButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RealPlayerButton.Name = DecryptString("", key)
        Me.RealPlayerButton.Size = New System.Drawing.Size(456, 23)
        Me.RealPlayerButton.TabIndex = 1
        Me.RealPlayerButton.TabStop = False
        Me.RealPlayerButton.Text = DecryptString("", key)
        Me.RealPlayerButton.Launcher = Nothing
        '
        'RecentDocumentsButton
        '
        Me.RecentDocumentsButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.RecentDocumentsButton.Appearance.Options.UseForeColor = True
        Me.RecentDocumentsButton.Cursor = Cursors.Default
        Me.RecentDocumentsButton.Dock = DockStyle.Fill
        Me.RecentDocumentsButton.Icon = Nothing
        Me.RecentDocumentsButton.Location = New System.Drawing.Point(3, 61)
        Me.RecentDocumentsButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.RecentDocumentsButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RecentDocumentsButton.Name = DecryptString("", key)
        Me.RecentDocumentsButton.Size = New System.Drawing.Size(456, 23)
        Me.RecentDocumentsButton.TabIndex = 2
        Me.RecentDocumentsButton.TabStop = False
        Me.RecentDocumentsButton.Text = DecryptString("", key)
        Me.RecentDocumentsButton.Launcher = Nothing
        '
        'TempFileMenuButton
        '
        Me.TempFileMenuButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.TempFileMenuButton.Appearance.Options.UseForeColor = True
        Me.TempFileMenuButton.Cursor = Cursors.Default
        Me.TempFileMenuButton.Dock = DockStyle.Fill
        Me.TempFileMenuButton.Icon = Nothing
        Me.TempFileMenuButton.Location = New System.Drawing.Point(3, 90)
        Me.TempFileMenuButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.TempFileMenuButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TempFileMenuButton.Name = DecryptString("", key)
        Me.TempFileMenuButton.Size = New System.Drawing.Size(456, 23)
        Me.TempFileMenuButton.TabIndex = 3
        Me.TempFileMenuButton.TabStop = False
        Me.TempFileMenuButton.Text = DecryptString("", key)
        Me.TempFileMenuButton.Launcher = Nothing
        '
        'WinZipFileMenuButton
        '
        Me.WinZipFileMenuButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.WinZipFileMenuButton.Appearance.Options.UseForeColor = True
        Me.WinZipFileMenuButton.Cursor = Cursors.Default
        Me.WinZipFileMenuButton.Dock = DockStyle.Fill
        Me.WinZipFileMenuButton.Icon = Nothing
        Me.WinZipFileMenuButton.Location = New System.Drawing.Point(3, 119)
        Me.WinZipFileMenuButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.WinZipFileMenuButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.WinZipFileMenuButton.Name = DecryptString("", key)
        Me.WinZipFileMenuButton.Size = New System.Drawing.Size(456, 23)
        Me.WinZipFileMenuButton.TabIndex = 4
        Me.WinZipFileMenuButton.TabStop = False
        Me.WinZipFileMenuButton.Text = DecryptString("", key)
        Me.WinZipFileMenuButton.Launcher = Nothing
        '
        'RecycleBinButton
        '
        Me.RecycleBinButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.RecycleBinButton.Appearance.Options.UseForeColor = True
        Me.RecycleBinButton.Cursor = Cursors.Default
        Me.RecycleBinButton.Dock = DockStyle.Fill
        Me.RecycleBinButton.Icon = Nothing
        Me.RecycleBinButton.Location = New System.Drawing.Point(3, 148)
        Me.RecycleBinButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.RecycleBinButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RecycleBinButton.Name = DecryptString("", key)
        Me.RecycleBinButton.Size = New System.Drawing.Size(456, 23)
        Me.RecycleBinButton.TabIndex = 5
        Me.RecycleBinButton.TabStop = False
        Me.RecycleBinButton.Text = DecryptString("", key)
        Me.RecycleBinButton.Launcher = Nothing
        '
        'DAFileMenuButton
        '
        Me.DAFileMenuButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.DAFileMenuButton.Appearance.Options.UseForeColor = True
        Me.DAFileMenuButton.Cursor = Cursors.Default
        Me.DAFileMenuButton.Dock = DockStyle.Fill
        Me.DAFileMenuButton.Icon = Nothing
        Me.DAFileMenuButton.Location = New System.Drawing.Point(3, 177)
        Me.DAFileMenuButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.DAFileMenuButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DAFileMenuButton.Name = DecryptString("", key)
        Me.DAFileMenuButton.Size = New System.Drawing.Size(456, 27)
        Me.DAFileMenuButton.TabIndex = 6
        Me.DAFileMenuButton.TabStop = False
        Me.DAFileMenuButton.Text = DecryptString("", key)
        Me.DAFileMenuButton.Launcher = Nothing
        '
        'IEWebAddressesButton
        '
        Me.IEWebAddressesButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.IEWebAddressesButton.Appearance.Options.UseForeColor = True
        Me.IEWebAddressesButton.Cursor = Cursors.Default
        Me.IEWebAddressesButton.Dock = DockStyle.Fill
        Me.IEWebAddressesButton.Icon = Nothing
        Me.IEWebAddressesButton.Location = New System.Drawing.Point(465, 148)
        Me.IEWebAddressesButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.IEWebAddressesButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.IEWebAddressesButton.Name = DecryptString("", key)
        Me.IEWebAddressesButton.Size = New System.Drawing.Size(457, 23)
        Me.IEWebAddressesButton.TabIndex = 11
        Me.IEWebAddressesButton.TabStop = False
        Me.IEWebAddressesButton.Text = DecryptString("", key)
        Me.IEWebAddressesButton.Launcher = Nothing
        '
        'MPFileMenuButton
        '
        Me.MPFileMenuButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.MPFileMenuButton.Appearance.Options.UseForeColor = True
        Me.MPFileMenuButton.Cursor = Cursors.Default
        Me.MPFileMenuButton.Dock = DockStyle.Fill
        Me.MPFileMenuButton.Icon = Nothing
        Me.MPFileMenuButton.Location = New System.Drawing.Point(465, 90)
        Me.MPFileMenuButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.MPFileMenuButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MPFileMenuButton.Name = DecryptString("", key)
        Me.MPFileMenuButton.Size = New System.Drawing.Size(457, 23)
        Me.MPFileMenuButton.TabIndex = 9
        Me.MPFileMenuButton.TabStop = False
        Me.MPFileMenuButton.Text = DecryptString("", key)
        Me.MPFileMenuButton.Launcher = Nothing
        '
        'RunMenuItemsButton
        '
        Me.RunMenuItemsButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.RunMenuItemsButton.Appearance.Options.UseForeColor = True
        Me.RunMenuItemsButton.Cursor = Cursors.Default
        Me.RunMenuItemsButton.Dock = DockStyle.Fill
        Me.RunMenuItemsButton.Icon = Nothing
        Me.RunMenuItemsButton.Location = New System.Drawing.Point(465, 119)
        Me.RunMenuItemsButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.RunMenuItemsButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RunMenuItemsButton.Name = DecryptString("", key)
        Me.RunMenuItemsButton.Size = New System.Drawing.Size(457, 23)
        Me.RunMenuItemsButton.TabIndex = 10
        Me.RunMenuItemsButton.TabStop = False
        Me.RunMenuItemsButton.Text = DecryptString("", key)
        Me.RunMenuItemsButton.Launcher = Nothing
        '
        'WinZipSendToButton
        '
        Me.WinZipSendToButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.WinZipSendToButton.Appearance.Options.UseForeColor = True
        Me.WinZipSendToButton.Cursor = Cursors.Default
        Me.WinZipSendToButton.Dock = DockStyle.Fill
        Me.WinZipSendToButton.Icon = Nothing
        Me.WinZipSendToButton.Location = New System.Drawing.Point(465, 32)
        Me.WinZipSendToButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.WinZipSendToButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.WinZipSendToButton.Name = DecryptString("", key)
        Me.WinZipSendToButton.Size = New System.Drawing.Size(457, 23)
        Me.WinZipSendToButton.TabIndex = 7
        Me.WinZipSendToButton.TabStop = False
        Me.WinZipSendToButton.Text = DecryptString("", key)
        Me.WinZipSendToButton.Launcher = Nothing
        '
        'WordPadFileMenuButton
        '
        Me.WordPadFileMenuButton.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.WordPadFileMenuButton.Appearance.Options.UseForeColor = True
        Me.WordPadFileMenuButton.Cursor = Cursors.Default
        Me.WordPadFileMenuButton.Dock = DockStyle.Fill
        Me.WordPadFileMenuButton.Icon = Nothing
        Me.WordPadFileMenuButton.Location = New System.Drawing.Point(465, 61)
        Me.WordPadFileMenuButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.WordPadFileMenuButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.WordPadFileMenuButton.Name = DecryptString("", key)
        Me.WordPadFileMenuButton.Size = New System.Drawing.Size(457, 23)
        Me.WordPadFileMenuButton.TabIndex = 8
        Me.WordPadFileMenuButton.TabStop = False
        Me.WordPadFileMenuButton.Text = DecryptString("", key)
        Me.WordPadFileMenuButton.Launcher = Nothing
        '
        'CleanAllButton
        '
        Me.CleanAllButton.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CleanAllButton.Appearance.Options.UseForeColor = True
        Me.CleanAllButton.Cursor = Cursors.Default
        Me.CleanAllButton.Dock = DockStyle.Fill
        Me.CleanAllButton.Icon = Nothing
        Me.CleanAllButton.Location = New System.Drawing.Point(3, 3)
        Me.CleanAllButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.CleanAllButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CleanAllButton.Name = DecryptString("", key)
        Me.CleanAllButton.Size = New System.Drawing.Size(456, 23)
        Me.CleanAllButton.TabIndex = 12
        Me.CleanAllButton.TabStop = False
        Me.CleanAllButton.Text = DecryptString("", key)
        Me.CleanAllButton.Launcher = Nothing
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) Or AnchorStyles.Right), AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CleanAllButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.IEWebAddressesButton, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.RealPlayerButton, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.RunMenuItemsButton, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.MPFileMenuButton, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.RecentDocumentsButton, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TempFileMenuButton, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.WordPadFileMenuButton, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.WinZipSendToButton, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.WinZipFileMenuButton, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.RecycleBinButton, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.DAFileMenuButton, 0, 6)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 21)
        Me.TableLayoutPanel1.Name = DecryptString("", key)
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(925, 207)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'CleanerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Title = [Shared].Translate(DecryptString("", key), 1118)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = DecryptString("", key)
        Me.Size = New System.Drawing.Size(940, 388)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
