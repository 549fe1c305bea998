Partial Class DiskCleaningPage
	Inherits CheckableListBase(Of FileEntry)

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Select Case True
            Case Not disposing
                Exit Select
            Case Me.components Is Nothing
                Exit Select
            Case Else
                Me.components.Dispose()
        End Select

        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Overloads Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim listViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim listViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim listViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim listViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim listViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim listViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim listViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Me.startButton = New DevExpress.XtraEditors.SimpleButton
        Me.optionsButton = New DevExpress.XtraEditors.SimpleButton
        Me.clearButton = New DevExpress.XtraEditors.SimpleButton
        Me.fileListView = New EntryListView
        Me.fileCheckColumn = New System.Windows.Forms.ColumnHeader
        Me.fileNameColumn = New System.Windows.Forms.ColumnHeader
        Me.fileSizeColumn = New System.Windows.Forms.ColumnHeader
        Me.fileDetailColumn = New System.Windows.Forms.ColumnHeader
        Me.filePathColumn = New System.Windows.Forms.ColumnHeader
        Me.filesLabel = New DevExpress.XtraEditors.LabelControl
        Me.sourceListView = New EntryListView
        Me.toggleColumn = New System.Windows.Forms.ColumnHeader
        Me.sourceNameColumn = New System.Windows.Forms.ColumnHeader
        Me.countColumn = New System.Windows.Forms.ColumnHeader
        Me.detailColumn = New System.Windows.Forms.ColumnHeader
        Me.progressColumn = New System.Windows.Forms.ColumnHeader
        Me.freedColumn = New System.Windows.Forms.ColumnHeader
        Me.secondaryColumn = New System.Windows.Forms.ColumnHeader
        Me.primaryColumn = New System.Windows.Forms.ColumnHeader
        Me.launcherButton = New LauncherButton
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(863, 18)
        Me.TitleLabel.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1092)
        '
        'startButton
        '
        Me.startButton.Location = New System.Drawing.Point(6, 30)
        Me.startButton.LookAndFeel.SkinName = Module1.DecryptString("", 5)
        Me.startButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.startButton.Name = Module1.DecryptString("", 5)
        Me.startButton.Size = New System.Drawing.Size(157, 31)
        Me.startButton.TabIndex = 30
        Me.startButton.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1297)
        '
        'optionsButton
        '
        Me.optionsButton.Location = New System.Drawing.Point(208, 30)
        Me.optionsButton.LookAndFeel.SkinName = Module1.DecryptString("", 5)
        Me.optionsButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.optionsButton.Name = Module1.DecryptString("", 5)
        Me.optionsButton.Size = New System.Drawing.Size(168, 31)
        Me.optionsButton.TabIndex = 31
        Me.optionsButton.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1298)
        '
        'clearButton
        '
        Me.clearButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clearButton.Enabled = False
        Me.clearButton.Location = New System.Drawing.Point(701, 30)
        Me.clearButton.LookAndFeel.SkinName = Module1.DecryptString("", 5)
        Me.clearButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.clearButton.Name = Module1.DecryptString("", 5)
        Me.clearButton.Size = New System.Drawing.Size(157, 31)
        Me.clearButton.TabIndex = 32
        Me.clearButton.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1299)
        '
        'fileListView
        '
        Me.fileListView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fileListView.BackColor = System.Drawing.SystemColors.Window
        Me.fileListView.CheckBoxes = True
        Me.fileListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.fileCheckColumn, Me.fileNameColumn, Me.fileSizeColumn, Me.fileDetailColumn, Me.filePathColumn})
        Me.fileListView.FullRowSelect = True
        Me.fileListView.HighlightBackColorActive = System.Drawing.SystemColors.Highlight
        Me.fileListView.HighlightForeColor = System.Drawing.SystemColors.HighlightText
        Me.fileListView.Location = New System.Drawing.Point(6, 315)
        Me.fileListView.Name = Module1.DecryptString("", 5)
        Me.fileListView.Size = New System.Drawing.Size(852, 175)
        Me.fileListView.TabIndex = 67
        Me.fileListView.UnfocusedBackColorActive = System.Drawing.SystemColors.Control
        Me.fileListView.UseCompatibleStateImageBehavior = False
        AddHandler Me.fileListView.Resize, AddressOf Me.fileListView_Resize
        AddHandler Me.fileListView.ColumnClick, AddressOf Me.fileListView_ColumnClick
        '
        'fileCheckColumn
        '
        Me.fileCheckColumn.Text = Module1.DecryptString("", 5)
        Me.fileCheckColumn.Width = 24
        '
        'fileNameColumn
        '
        Me.fileNameColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1251)
        Me.fileNameColumn.Width = 291
        '
        'fileSizeColumn
        '
        Me.fileSizeColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1300)
        Me.fileSizeColumn.Width = 71
        '
        'fileDetailColumn
        '
        Me.fileDetailColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1301)
        Me.fileDetailColumn.Width = 116
        '
        'filePathColumn
        '
        Me.filePathColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1302)
        Me.filePathColumn.Width = 307
        '
        'filesLabel
        '
        Me.filesLabel.Location = New System.Drawing.Point(19, 296)
        Me.filesLabel.Name = Module1.DecryptString("", 5)
        Me.filesLabel.Size = New System.Drawing.Size(32, 13)
        Me.filesLabel.TabIndex = 66
        Me.filesLabel.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1236)
        '
        'sourceListView
        '
        Me.sourceListView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sourceListView.BackColor = System.Drawing.SystemColors.Window
        Me.sourceListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.toggleColumn, Me.sourceNameColumn, Me.countColumn, Me.detailColumn, Me.progressColumn, Me.freedColumn, Me.secondaryColumn, Me.primaryColumn})
        Me.sourceListView.FullRowSelect = True
        Me.sourceListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.sourceListView.HighlightBackColorActive = System.Drawing.SystemColors.Highlight
        Me.sourceListView.HighlightForeColor = System.Drawing.SystemColors.HighlightText
        Me.sourceListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {listViewItem1, listViewItem2, listViewItem3, listViewItem4, listViewItem5, listViewItem6, listViewItem7})
        Me.sourceListView.Location = New System.Drawing.Point(6, 64)
        Me.sourceListView.Name = Module1.DecryptString("", 5)
        Me.sourceListView.SetRowHeight(25)
        Me.sourceListView.Size = New System.Drawing.Size(852, 218)
        Me.sourceListView.TabIndex = 65
        Me.sourceListView.UnfocusedBackColorActive = System.Drawing.SystemColors.Control
        Me.sourceListView.UseCompatibleStateImageBehavior = False
        AddHandler Me.sourceListView.Resize, AddressOf Me.sourceListView_Resize
        '
        'toggleColumn
        '
        Me.toggleColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1291)
        Me.toggleColumn.Width = 76
        '
        'sourceNameColumn
        '
        Me.sourceNameColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1129)
        Me.sourceNameColumn.Width = 92
        '
        'countColumn
        '
        Me.countColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1303)
        Me.countColumn.Width = 76
        '
        'detailColumn
        '
        Me.detailColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1304)
        Me.detailColumn.Width = 295
        '
        'progressColumn
        '
        Me.progressColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1305)
        Me.progressColumn.Width = 70
        '
        'freedColumn
        '
        Me.freedColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1306)
        Me.freedColumn.Width = 80
        '
        'secondaryColumn
        '
        Me.secondaryColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1307)
        Me.secondaryColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.secondaryColumn.Width = 72
        '
        'primaryColumn
        '
        Me.primaryColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1308)
        Me.primaryColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.primaryColumn.Width = 70
        '
        'launcherButton
        '
        Me.launcherButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.launcherButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.launcherButton.Icon = Nothing
        Me.launcherButton.Location = New System.Drawing.Point(701, 283)
        Me.launcherButton.LookAndFeel.SkinName = Module1.DecryptString("", 5)
        Me.launcherButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.launcherButton.Name = Module1.DecryptString("", 5)
        Me.launcherButton.Size = New System.Drawing.Size(157, 31)
        Me.launcherButton.TabIndex = 68
        Me.launcherButton.Text = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1309)
        Me.launcherButton.Launcher = Nothing
        '
        'DiskCleaningPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Title = Localizator.Shared.Translate(Module1.DecryptString("", 5), 1092)
        Me.Controls.Add(Me.launcherButton)
        Me.Controls.Add(Me.fileListView)
        Me.Controls.Add(Me.filesLabel)
        Me.Controls.Add(Me.sourceListView)
        Me.Controls.Add(Me.startButton)
        Me.Controls.Add(Me.optionsButton)
        Me.Controls.Add(Me.clearButton)
        Me.Name = Module1.DecryptString("", 5)
        Me.Size = New System.Drawing.Size(863, 493)
        Me.Controls.SetChildIndex(Me.clearButton, 0)
        Me.Controls.SetChildIndex(Me.optionsButton, 0)
        Me.Controls.SetChildIndex(Me.startButton, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        Me.Controls.SetChildIndex(Me.sourceListView, 0)
        Me.Controls.SetChildIndex(Me.filesLabel, 0)
        Me.Controls.SetChildIndex(Me.fileListView, 0)
        Me.Controls.SetChildIndex(Me.launcherButton, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private startButton As DevExpress.XtraEditors.SimpleButton
    Private optionsButton As DevExpress.XtraEditors.SimpleButton
    Private clearButton As DevExpress.XtraEditors.SimpleButton
    Private fileListView As EntryListView
    Private fileCheckColumn As System.Windows.Forms.ColumnHeader
    Private fileNameColumn As System.Windows.Forms.ColumnHeader
    Private fileDetailColumn As System.Windows.Forms.ColumnHeader
    Private filePathColumn As System.Windows.Forms.ColumnHeader
    Private filesLabel As DevExpress.XtraEditors.LabelControl
    Private sourceListView As EntryListView
    Private toggleColumn As System.Windows.Forms.ColumnHeader
    Private sourceNameColumn As System.Windows.Forms.ColumnHeader
    Private countColumn As System.Windows.Forms.ColumnHeader
    Private detailColumn As System.Windows.Forms.ColumnHeader
    Private secondaryColumn As System.Windows.Forms.ColumnHeader
    Private primaryColumn As System.Windows.Forms.ColumnHeader
    Private launcherButton As LauncherButton
    Private fileSizeColumn As System.Windows.Forms.ColumnHeader
    Private progressColumn As System.Windows.Forms.ColumnHeader
    Private freedColumn As System.Windows.Forms.ColumnHeader
End Class
