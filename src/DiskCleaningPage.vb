' Shows cleanup sources in one list view and the files they find in another, while
' CheckableListBase supplies the scanning, checking and run behaviour. Once the window handle
' exists, the page loads every source and builds a SummaryPanel for each one. It embeds each
' panel's controls in that source's row. Each panel that has a model is wrapped in a CleanupItem,
' whose found events go to OnItemFound. OnItemFound moves to the UI thread, writes the running
' megabyte total into the panel footer, and lets the base class add file rows built by
' CreateListItem. Clicking a file column sorts by text, or by number for the size column.
Imports DevExpress.XtraEditors

''' <summary>
''' Contains clean up routines. 
''' </summary>
Partial Public Class DiskCleaningPage
	Inherits CheckableListBase(Of FileEntry)

	Public Const LastDiskCleaningKey As String = "LastDiskCleaning"

#Region " Fields "

	''' <summary>
	''' Filled in HandleCreated with one item per summary panel that has a model, so it can be
	''' shorter than summaryPanels. Stays Nothing until the handle is created.
	''' </summary>
	Private cleanupItems As List(Of CleanupItem(Of FileEntry))
	''' <summary>
	''' Parallel to sources: the panel at index i belongs to source i and to row i of
	''' sourceListView.
	''' </summary>
	Private summaryPanels() As SummaryPanel
	Private sources() As CleanupSource
	Public CleanupCount As Int32
	Private sortAscending As Boolean
	''' <summary>
	''' -1 means no column has been sorted yet, so the first click on any column keeps sortAscending
	''' at its default False.
	''' </summary>
	Private sortColumn As Int32 = -1

#End Region

	Public Sub New()
		InitializeComponent()

		Me.launcherButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
		Me.startButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
		Me.optionsButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
		Me.clearButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName

		AddHandler optionsButton.Click, AddressOf optionsButton_Click

		' Sources are loaded only once the handle exists, which also lets OnItemFound call Invoke
		' on this control.
		AddHandler Me.HandleCreated, AddressOf Me.DiskCleaningPage_HandleCreated

		Me.ApplyTheme()

		Me.ApplyLocalizedText()
	End Sub

#Region " Methods "

#Region " Localization Functions "

	''' <summary>
	''' Public so it can be run again. Each text is looked up by a numeric id, and the title label
	''' and Title share the same id.
	''' </summary>
	Public Sub ApplyLocalizedText()
		Me.TitleLabel.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1092)

		Me.startButton.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1297)
		Me.optionsButton.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1298)
		Me.clearButton.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1299)

		Me.fileNameColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1251)
		Me.fileSizeColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1300)
		Me.fileDetailColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1301)

		Me.filePathColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1302)
		Me.filesLabel.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1236)

		Me.toggleColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1291)
		Me.sourceNameColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1129)
		Me.countColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1303)
		Me.detailColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1304)
		Me.progressColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1305)
		Me.freedColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1306)
		Me.secondaryColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1307)
		Me.primaryColumn.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1308)
		Me.launcherButton.Text = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1309)

		Me.Title = Localizator.Shared.Translate(Module1.DecryptString("", 0), 1092)
	End Sub

#End Region

#Region " Themes Util Methods "

	''' <summary>
	''' UseDefaultLookAndFeel must be off and UseForeColor on, or the skin's colour overrides the
	''' assigned ForeColor.
	''' </summary>
	Private Sub ApplyTheme()
		Me.clearButton.Appearance.Options.UseForeColor = True
		Me.clearButton.LookAndFeel.UseDefaultLookAndFeel = False
		Me.clearButton.Appearance.ForeColor = AppTheme.WindowTextColor

		Me.startButton.Appearance.Options.UseForeColor = True
		Me.startButton.LookAndFeel.UseDefaultLookAndFeel = False
		Me.startButton.Appearance.ForeColor = AppTheme.WindowTextColor
	End Sub

#End Region

	''' <summary>
	''' Shared handler that opens the options dialog modally. Using disposes the form afterwards,
	''' and the page reads nothing back from it.
	''' </summary>
	Private Shared Sub optionsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Using optionsForm As CleanupOptionsForm = New CleanupOptionsForm()

			optionsForm.ShowDialog()
		End Using
	End Sub

	''' <summary>
	''' Order matters: FillSourceList creates summaryPanels, items are built from those panels, and
	''' InitializeControls runs before the found handlers are attached.
	''' </summary>
	Private Sub DiskCleaningPage_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs)
		Me.sources = CleanupSource.GetAll()

		Me.FillSourceList()

		cleanupItems = New List(Of CleanupItem(Of FileEntry))

		Dim row As Int32 = 0

		' row advances even for panels without a model, so each progress control stays in its own
		' source's row. For example, if panel 1 has no model, panel 2's progress still goes to row
		' 2.
		For Each panel As SummaryPanel In Me.summaryPanels
			If panel.Model Is Nothing Then
				row += 1
				Continue For
			End If

			Dim sourceItem As CleanupItem(Of FileEntry) = New CleanupItem(Of FileEntry)(panel.OptionToggle, panel.SecondaryButton, panel.DetailLabel, New ItemListSource(panel.Model.Key()), panel.PrimaryButton, AppTheme.ActivePipeColor1)

			sourceItem.Tag = panel

			Me.cleanupItems.Add(sourceItem)
			' Column 4 of each source row is left blank in FillSourceList for this progress
			' control.
			Me.sourceListView.SetControl(sourceItem.Progress, 4, row)

			row += 1
		Next

		Me.InitializeControls()

		For Each sourceItem As CleanupItem(Of FileEntry) In Me.cleanupItems
			sourceItem.AddFound(New EventHandler(Of FileEntry)(AddressOf Me.OnItemFound))
		Next
	End Sub

	''' <summary>
	''' Builds one row per source with eight subitems. Only the name and the pattern text are
	''' filled, and the other cells are placeholders that SetControl covers with panel controls.
	''' With no sources, both arrays are empty.
	''' </summary>
	Private Sub FillSourceList()
		Me.sourceListView.BackColor = AppTheme.WindowBackColor
		Me.sourceListView.ForeColor = AppTheme.WindowTextColor

		Me.sourceListView.Items.Clear()
		Dim rows(Me.sources.Length - 1) As ListViewItem
		Me.summaryPanels = New SummaryPanel(Me.sources.Length - 1) {}

		Dim index As Int32 = 0

		For index = 0 To Me.sources.Length - 1
			Me.summaryPanels(index) = New SummaryPanel(Me.sources(index))
			rows(index) = New ListViewItem(New String() {"", Me.sources(index).Name(), Me.sources(index).Pattern() & Module1.DecryptString("", 0), "", "", "", "", ""})
		Next

		Me.sourceListView.Items.AddRange(rows)

		For index = 0 To Me.sources.Length - 1
			Me.sourceListView.SetControl(Me.summaryPanels(index).OptionToggle, 0, index)
			Me.sourceListView.SetControl(Me.summaryPanels(index).DetailLabel, 3, index)
			Me.sourceListView.SetControl(Me.summaryPanels(index).FooterLabel, 5, index)
			Me.sourceListView.SetControl(Me.summaryPanels(index).SecondaryButton, 6, index)
			Me.sourceListView.SetControl(Me.summaryPanels(index).PrimaryButton, 7, index)
		Next
	End Sub

	''' <summary>
	''' Returns Nothing if called before HandleCreated has run.
	''' </summary>
	Protected Overrides Function GetEntries() As List(Of CleanupItem(Of FileEntry))
		Return Me.cleanupItems
	End Function

	Protected Overrides Function GetGroupName() As String
		Return Module1.DecryptString("", 14)
	End Function

	Protected Overrides Function CreateClearButton() As SimpleButton
		Return Me.clearButton
	End Function

	Protected Overrides Function CreateRunButton() As SimpleButton
		Return Me.startButton
	End Function

	Protected Overrides Function GetKeys() As String()
		Return New String() {Module1.DecryptString("", 12)}
	End Function

	''' <summary>
	''' Writes a log entry before the base class starts the run.
	''' </summary>
	Protected Overrides Sub BeginRun()
		AppLog.Withdraw(Module1.DecryptString("", 18))
		MyBase.BeginRun()
	End Sub

	Protected Overrides Function IsAutoRunEnabled() As Boolean
		Return True
	End Function

	''' <summary>
	''' Events may arrive on worker threads. Invoke re-enters this method synchronously on the UI
	''' thread, so the lock and the base call always run there.
	''' </summary>
	Protected Overrides Sub OnItemFound(ByVal sender As Object, ByVal item As FileEntry)
		If Me.InvokeRequired Then
			Me.Invoke(New MethodInvoker(Sub() Me.OnItemFound(sender, item)))
		Else
			SyncLock (Me.fileListView)
				Dim sourceItem As CleanupItem(Of FileEntry) = DirectCast(sender, CleanupItem(Of FileEntry))

				Dim panel As SummaryPanel = DirectCast(sourceItem.Tag, SummaryPanel)

				Dim total As Int64 = 0

				' Recomputes the total over every entry found so far, so the work grows with the
				' number of found files.
				For Each entry As FileEntry In sourceItem.Found
					total += entry.Size
				Next

				' Bytes are shown as megabytes with two decimals. For example, 1048576 + 524288
				' bytes = 1572864 / 1048576 = 1.5, shown as "1.50".
				panel.FooterLabel.Text = FormatNumber((total / (1024 * 1024)), 2, TriState.True, TriState.UseDefault)
			End SyncLock

			MyBase.OnItemFound(sender, item)
		End If
	End Sub

	''' <summary>
	''' Subitems follow the file columns: check box, name, size, detail, path. Size is in kilobytes,
	''' so 1536 bytes gives "1.50".
	''' </summary>
	Protected Overrides Function CreateListItem(ByVal entry As FileEntry) As ListViewItem
		Dim size As String = FormatNumber((entry.Size / 1024), 2, TriState.True, TriState.UseDefault)
		Dim lvi As ListViewItem = New ListViewItem(New String() {"", entry.Name, size, entry.Detail, entry.FullPath})

		lvi.ToolTipText = entry.FullPath
		lvi.Tag = entry
		lvi.Checked = entry.Value
		' The item key is the full path, so two entries with the same path get the same Name.
		lvi.Name = Me.GetItemKey(entry)

		Return lvi
	End Function

	Protected Overrides Sub OnLoadCompleted()
		Me.RebuildItems()
	End Sub

	Private Sub fileListView_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
		' The path column takes whatever width the other columns leave, minus a 30-pixel margin.
		' On a narrow list this result can be negative.
		Me.filePathColumn.Width = Me.fileListView.Width - Me.fileSizeColumn.Width - Me.fileDetailColumn.Width - Me.fileNameColumn.Width - Me.fileCheckColumn.Width - 30
	End Sub

	Private Sub sourceListView_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
		' The detail column absorbs the spare width of the source list in the same way.
		Me.detailColumn.Width = Me.sourceListView.Width - Me.toggleColumn.Width - Me.sourceNameColumn.Width - Me.countColumn.Width - Me.progressColumn.Width - Me.freedColumn.Width - Me.secondaryColumn.Width - Me.primaryColumn.Width - 30
	End Sub

	Protected Overrides Function CreateListView() As EntryListView
		Return Me.fileListView
	End Function

	Protected Overrides Function GetResetButton() As LauncherButton
		Return Me.launcherButton
	End Function

	Protected Overrides Function GetItemKey(ByVal entry As FileEntry) As String
		Return entry.FullPath
	End Function

	''' <summary>
	''' Clicking the current sort column flips the direction, while clicking a new column keeps the
	''' current direction.
	''' </summary>
	Private Sub fileListView_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs)
		If Me.sortColumn = e.Column Then
			Me.sortAscending = Not Me.sortAscending
		End If

		Me.sortColumn = e.Column

		' Column 2 holds the kilobyte size text, so it is compared numerically.
		If e.Column = 2 Then
			Me.fileListView.ListViewItemSorter = New NumericColumnComparer(e.Column, Me.sortAscending)
		Else
			Me.fileListView.ListViewItemSorter = New TextColumnComparer(e.Column, Me.sortAscending)
		End If

		Me.fileListView.Sort()
	End Sub

#End Region

	''' <summary>
	''' Uses culture-sensitive string comparison, and the result is negated when ascending is False.
	''' </summary>
	Private Class TextColumnComparer
		Implements IComparer

		Private ReadOnly columnIndex As Integer
		Private ReadOnly ascending As Boolean

		Public Sub New(ByVal column As Integer, ByVal ascending As Boolean)
			Me.columnIndex = column
			Me.ascending = ascending
		End Sub

		Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
			Dim direction As Integer = If(Me.ascending, 1, -1)
			Return direction * String.Compare(DirectCast(x, ListViewItem).SubItems(Me.columnIndex).Text, DirectCast(y, ListViewItem).SubItems(Me.columnIndex).Text)
		End Function
	End Class

	Private Class NumericColumnComparer
		Implements IComparer

		Private ReadOnly columnIndex As Integer
		Private ReadOnly ascending As Boolean

		Public Sub New(ByVal column As Integer, ByVal ascending As Boolean)
			Me.columnIndex = column
			Me.ascending = ascending
		End Sub

		''' <summary>
		''' Compares second against first, so the numeric order is the reverse of TextColumnComparer
		''' for the same flag. With ascending True, "10.00" sorts before "2.50". Double.Parse
		''' accepts the group separators that FormatNumber inserts. If either text fails to parse,
		''' the comparison falls back to ordinal text order.
		''' </summary>
		Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
			Dim direction As Integer = If(Me.ascending, 1, -1)
			Dim result As Integer

			Try
				Dim first As Double = Double.Parse(DirectCast(x, ListViewItem).SubItems(Me.columnIndex).Text)
				Dim second As Double = Double.Parse(DirectCast(y, ListViewItem).SubItems(Me.columnIndex).Text)

				result = direction * second.CompareTo(first)
			Catch
				result = direction * String.Compare(DirectCast(x, ListViewItem).SubItems(Me.columnIndex).Text, DirectCast(y, ListViewItem).SubItems(Me.columnIndex).Text, StringComparison.Ordinal)
			End Try

			Return result
		End Function
	End Class

End Class
