Imports Localizator.[Shared]

Partial Class RegistryDefragForm
    Inherits SlidingLabelPanel

    'RegistryDefragForm overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnPause = New LauncherButton
        Me.btn_clean = New LauncherButton
        Me.lv = New EntryListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(861, 18)
        Me.TitleLabel.Text = Translate(Translate("", 1346), 1346)
        '
        'btnPause
        '
        Me.btnPause.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnPause.Appearance.Options.UseForeColor = True
        Me.btnPause.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPause.Enabled = False
        Me.btnPause.Icon = Nothing
        Me.btnPause.Location = New System.Drawing.Point(214, 30)
        Me.btnPause.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.btnPause.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(168, 31)
        Me.btnPause.TabIndex = 58
        Me.btnPause.Text = Translate("Сбросить", 1262)
        Me.btnPause.Launcher = Nothing
        '
        'btn_clean
        '
        Me.btn_clean.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btn_clean.Appearance.Options.UseForeColor = True
        Me.btn_clean.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_clean.Icon = Nothing
        Me.btn_clean.Location = New System.Drawing.Point(6, 30)
        Me.btn_clean.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.btn_clean.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btn_clean.Name = "btn_clean"
        Me.btn_clean.Size = New System.Drawing.Size(168, 31)
        Me.btn_clean.TabIndex = 50
        Me.btn_clean.Text = Translate("Запустить сейчас", 1297)
        Me.btn_clean.Launcher = Nothing
        '
        'lv
        '
        Me.lv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lv.HighlightBackColorActive = System.Drawing.SystemColors.Highlight
        Me.lv.HighlightForeColor = System.Drawing.SystemColors.HighlightText
        Me.lv.Location = New System.Drawing.Point(6, 67)
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(852, 301)
        Me.lv.TabIndex = 59
        Me.lv.UnfocusedBackColorActive = System.Drawing.SystemColors.Control
        Me.lv.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 28
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = Translate("Задание", 1347)
        Me.ColumnHeader2.Width = 442
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = Translate("Дата последнего запуска", 1300)
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = Translate("Статус", 1294)
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 111
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = Translate("Отработано", 1348)
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 116
        '
        'RegistryDefragForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Title = Translate(Translate("", 1346), 1346)
        Me.Controls.Add(Me.btn_clean)
        Me.Controls.Add(Me.lv)
        Me.Controls.Add(Me.btnPause)
        Me.Name = "RegistryDefragForm"
        Me.Size = New System.Drawing.Size(861, 397)
        Me.Controls.SetChildIndex(Me.btnPause, 0)
        Me.Controls.SetChildIndex(Me.lv, 0)
        Me.Controls.SetChildIndex(Me.btn_clean, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnPause As LauncherButton
    Private WithEvents btn_clean As LauncherButton
    Private WithEvents lv As EntryListView
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader

End Class
