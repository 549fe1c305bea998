' A generic WinForms panel runs a set of checkable cleanup entries and shows what they find in one
' list view. Derived classes supply the entries, buttons, keys and list rows through the abstract
' members, and InitializeControls wires every entry event and button handler. A run first stores
' the current time under each key, then prepares and runs each checked entry, either on the
' calling thread or on a thread pool thread. Found events are marshalled to the UI thread and add
' or refresh rows keyed by GetItemKey. The list shows either every entry's findings or only the
' entry chosen through EntriesUpdated, and IsRunning is shared by the buttons, the worker loop and
' CheckAllStopped.
Imports DevExpress.XtraEditors
Imports Interfaces
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' T must be both EventArgs and IFound; IFound supplies the IsNew check that OnItemFound uses to
''' choose between adding and refreshing a row.
''' </summary>
Public MustInherit Class CheckableListBase(Of T As {EventArgs, IFound})
    Inherits SlidingLabelPanel
    Implements IRunable

#Region "Variables/Properties"
    ''' <summary>
    ''' Filled only by InitializeControls, and every later loop walks it, so InitializeControls must
    ''' run before any run, clear or dispose.
    ''' </summary>
    Protected Entries As List(Of CleanupItem(Of T))
    Public ClearButton As SimpleButton
    ''' <summary>
    ''' When set, the list shows only this entry's results and OnItemFound drops rows from other
    ''' entries; Nothing means all entries are shown.
    ''' </summary>
    Protected _selectedEntry As CleanupItem(Of T)
#End Region

    ''' <summary>
    ''' Becomes true only after all handlers are wired; Dispose checks it so StopAll never runs on
    ''' buttons or entries that were never created.
    ''' </summary>
    Private mEnableEvents As Boolean
    ''' <summary>
    ''' Read by the worker loop between entries, so clearing it stops the run before the next entry
    ''' starts.
    ''' </summary>
    Protected IsRunning As Boolean
    Private mResultsView As EntryListView

    Public RunButton As SimpleButton

#Region "Abstracts"
    Protected MustOverride Function GetEntries() As List(Of CleanupItem(Of T))
    Protected MustOverride Function GetGroupName() As String
    Protected MustOverride Function CreateClearButton() As SimpleButton
    Protected MustOverride Function CreateRunButton() As SimpleButton
    Protected MustOverride Function IsAutoRunEnabled() As Boolean
    Protected MustOverride Function GetItemKey(ByVal args As T) As String 'extracts path from the event args
    Protected MustOverride Function GetKeys() As String()
    Protected MustOverride Function CreateListItem(ByVal args As T) As ListViewItem 'extracts the file object from the received event args
    Protected MustOverride Function CreateListView() As EntryListView 'returns the reference to the ListView object
    Protected MustOverride Function GetResetButton() As LauncherButton
#End Region

    Protected Overridable Function GetClearButtonText() As String
        Return Localizator.[Shared].Translate(DecryptString("", 19), 1358)
    End Function

    ''' <summary>
    ''' A call made while a run is active is ignored; the flag is set before BeginRun, which clears
    ''' it again if no entry is checked.
    ''' </summary>
    Public Sub StartRun() Implements IRunable.StartRun

        If IsRunning Then Exit Sub
        IsRunning = True
        Me.BeginRun()

    End Sub

#Region "Initialize"

    Protected Sub InitializeControls()
        Dim index As Integer
        Entries = Me.GetEntries()
        ClearButton = CreateClearButton()
        RunButton = CreateRunButton()
        index = 0

        For Each entry In Entries
            entry.AddFound(New EventHandler(Of T)(AddressOf OnItemFound))
            entry.AddStopped(New EventHandler(AddressOf OnEntryStopped))
            entry.AddEntriesUpdated(New EventHandler(Of EntryDataEventArgs(Of T))(AddressOf OnEntriesUpdated))
            ' The tweaker name joins the group name with the zero-based position, so an entry's
            ' toggle is tied to its place in the list from GetEntries.
            DirectCast(entry.GetToggle(), ToggleEdit).Tweaker = New BooleanTweaker(String.Format(DecryptString("", 3), GetGroupName(), index))
            index += 1
        Next

        ' Link buttons
        AddHandler RunButton.Click, AddressOf OnRunButtonClick
        AddHandler ClearButton.Click, AddressOf Me.OnClearButtonClick

        mEnableEvents = True 'now we start listening scan results

        ' This runs before mResultsView exists; the null check in UpdateClearButton keeps it from
        ' clearing a missing list.
        Me.UpdateClearButton()

        'Configure ScanView
        mResultsView = Me.CreateListView()
        ' Checking a row writes the new state into the IBooleanTweaker held in the row's Tag, so
        ' CreateListItem must store such a tweaker there, or the cast fails and is only logged.
        AddHandler mResultsView.ItemCheck, AddressOf OnListItemCheck

        AddHandler GetResetButton().Click, AddressOf OnResetButtonClick

    End Sub

    Private Sub OnListItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs)
        Try
            Dim item As ListViewItem = mResultsView.Items(e.Index)
            If item IsNot Nothing Then
                DirectCast(item.Tag, IBooleanTweaker).Value = (e.NewValue = CheckState.Checked)
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

#End Region


#Region "Update"

    ''' <summary>
    ''' Invoke blocks the scanning thread until the UI thread has handled the row. For example, two
    ''' found events that share a key and both report IsNew add only one row, while a later non-new
    ''' event for that key refreshes every matching row.
    ''' </summary>
    Protected Overridable Sub OnItemFound(ByVal sender As Object, ByVal e As T)
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(Sub() Me.OnItemFound(sender, e)))
            Exit Sub
        End If

        Dim filename As String
        Try
            SyncLock mResultsView
                ' Results from entries other than the selected one are skipped while a single
                ' entry is shown.
                If _selectedEntry Is Nothing OrElse _selectedEntry Is sender Then
                    filename = Me.GetItemKey(e)
                    If filename Is Nothing Then
                        Exit Sub
                    End If

                    If e.IsNew() Then
                        If Not mResultsView.Items.ContainsKey(filename) Then
                            mResultsView.Items.Add(Me.CreateListItem(e))
                        End If
                    ElseIf mResultsView.Items IsNot Nothing AndAlso mResultsView.Items.Count > 0 AndAlso mResultsView.Items.ContainsKey(filename) Then
                        For Each result In mResultsView.Items.Find(filename, False)
                            mResultsView.UpdateItem(result)
                        Next
                    End If
                End If
                ' The button is recounted after every event, including skipped ones, so the list
                ' empties as soon as all counts reach zero.
                Me.UpdateClearButton()
            End SyncLock
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the view to show only the sender's items.
    ''' </summary>
    Private Sub OnEntriesUpdated(ByVal sender As Object, ByVal e As EntryDataEventArgs(Of T))
        SetEntryItems(DirectCast(sender, CleanupItem(Of T)), e.Items)
    End Sub

#Region "Counters"
    ''' <summary>
    ''' Sums Count over all entries; a total of zero disables the clear button and empties the list.
    ''' </summary>
    Private Sub UpdateClearButton()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf Me.UpdateClearButton))
            Return
        End If

        Dim count As Integer = 0
        For Each entry In Me.Entries
            count += entry.Count()
        Next

        ClearButton.Text = Me.GetClearButtonText()

        ClearButton.Enabled = (count > 0)

        If count = 0 AndAlso mResultsView IsNot Nothing Then
            SyncLock mResultsView
                mResultsView.Items.Clear()
            End SyncLock
        End If
    End Sub

#End Region

#End Region

#Region "Button control"
    'Handles click event on the run/stop button
    Private Sub OnRunButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The same button starts and stops; a click during a run clears IsRunning first, so the
        ' worker loop exits before StopAll resets the UI.
        If IsRunning Then
            IsRunning = False
            StopAll()
            Return
        End If

        IsRunning = True
        BeginRun()
    End Sub

    'Handles click event of the clear button
    Private Sub OnClearButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Entries are cleared before the list is rebuilt from their Found lists, so only what
        ' remains is shown.
        For Each entry In Entries
            entry.Clear()
        Next
        UpdateClearButton()
        RebuildItems()
    End Sub

#End Region

    Private Sub OnEntryStopped(ByVal sender As Object, ByVal e As EventArgs)
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(Sub() Me.OnEntryStopped(sender, e)))
            Return
        End If

        ' Runs on the UI thread because CheckAllStopped changes button and toggle state.
        Me.CheckAllStopped()
    End Sub

    Private Function HasCheckedEntries() As Boolean
        For Each entry In Entries
            If DirectCast(entry.GetToggle(), ToggleEdit).Checked Then
                Return True
            End If
        Next

        Return False
    End Function

#Region "Start/Stop"

    ''' <summary>
    ''' With no checked toggle nothing runs and IsRunning is reset; OnLoadCompleted is called in
    ''' both cases. With auto run the entries run on the caller's thread, otherwise on a pool
    ''' thread.
    ''' </summary>
    Protected Overridable Sub BeginRun()
        If HasCheckedEntries() Then
            For Each key In Me.GetKeys()
                SettingsStore.SetValue(Of DateTime)(key, DateTime.Now)
                AppLog.Withdraw(key)
            Next

            RunButton.Text = Localizator.[Shared].Translate(DecryptString("", 16), 1359)

            If IsAutoRunEnabled() Then
                RunEntries(Nothing)
            Else
                ThreadPool.QueueUserWorkItem(AddressOf RunEntries)
            End If
        Else
            IsRunning = False
        End If

        OnLoadCompleted()
    End Sub

    ''' <summary>
    ''' The thread pool state argument is not used. Toggles are disabled through Invoke because this
    ''' may run off the UI thread, and they are re-enabled once every entry has been run or skipped.
    ''' </summary>
    Private Sub RunEntries(ByVal state As Object)
        If Not IsAutoRunEnabled() Then
            For Each entry In Entries
                Me.Invoke(New MethodInvoker(Sub() entry.GetToggle().Enabled = False))
            Next
        End If

        ' All checked entries are prepared before any of them runs.
        For Each entry In Entries
            If DirectCast(entry.GetToggle(), ToggleEdit).Checked Then
                entry.Prepare(True)
            End If
        Next

        For Each entry In Entries
            If Not IsRunning Then
                Exit For
            End If
            If DirectCast(entry.GetToggle(), ToggleEdit).Checked Then
                ' The auto-run flag is passed to each entry's Run.
                entry.Run(IsAutoRunEnabled())
            End If
        Next

        If Not IsAutoRunEnabled() Then
            For Each entry In Entries
                Me.Invoke(New MethodInvoker(Sub() entry.GetToggle().Enabled = True))
            Next
        End If

        UpdateClearButton()
    End Sub

    ''' <summary>
    ''' Returns while any entry is still busy, so only the last entry to stop resets the run state.
    ''' </summary>
    Private Sub CheckAllStopped()
        For Each entry In Entries
            If entry.IsBusy() Then
                Return
            End If
        Next

        IsRunning = False
        Me.ResetRunButton()
        OnStopped()
    End Sub

    Protected Overridable Sub OnStateChanged()
    End Sub

    Private Sub ResetRunButton()
        RunButton.Text = Localizator.[Shared].Translate(DecryptString("", 15), 1297)
        For Each entry In Entries
            entry.GetToggle().Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Every entry is stopped whatever its toggle state, then the button, the counts and derived
    ''' classes are updated.
    ''' </summary>
    Private Sub StopAll()
        For Each entry In Entries
            entry.Stop()
        Next

        Me.ResetRunButton()
        UpdateClearButton()
        OnStopped()
    End Sub

    Protected Overridable Sub OnLoadCompleted()
    End Sub

    Protected Overridable Sub OnStopped()
    End Sub

#End Region

#Region "IDispose"
    Protected Overrides Sub Dispose(disposing As Boolean)
        If mEnableEvents Then
            Me.StopAll()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    ''' <summary>
    ''' Leaves single-entry view and shows all entries again; nothing happens if all are already
    ''' shown.
    ''' </summary>
    Private Sub OnResetButtonClick(sender As Object, e As EventArgs)
        If _selectedEntry Is Nothing Then
            Exit Sub
        End If

        _selectedEntry = Nothing
        RebuildItems()
    End Sub

    ''' <summary>
    ''' Layout is suspended so the view is redrawn once rather than once per added row.
    ''' </summary>
    Protected Sub RebuildItems()
        Dim items As ListViewItem()

        SyncLock mResultsView
            mResultsView.SuspendLayout()
            mResultsView.ClearEx()
            If _selectedEntry IsNot Nothing Then
                items = Me.CreateItems(_selectedEntry.Found)
                Me.mResultsView.Items.AddRange(items)
            Else
                For Each entry In Entries
                    items = Me.CreateItems(entry.Found)
                    Me.mResultsView.Items.AddRange(items)
                Next
            End If
            mResultsView.ResumeLayout()
        End SyncLock

    End Sub

    Protected Function CreateItems(list As List(Of T)) As ListViewItem()
        ' The array is sized from list.Count, so an empty list gives a zero-length array and
        ' AddRange adds nothing.
        Dim itemArray(list.Count - 1) As ListViewItem
        Dim index As Integer = 0
        For Each e In list
            itemArray(index) = Me.CreateListItem(e)
            index = index + 1
        Next

        Return itemArray
    End Function

    Protected Sub SetEntryItems(entry As CleanupItem(Of T), list As List(Of T))
        Dim items As ListViewItem()

        ' Choosing the entry that is already selected returns without rebuilding, so the passed
        ' list is not shown again.
        If _selectedEntry Is entry Then
            Return
        End If

        SyncLock mResultsView
            mResultsView.SuspendLayout()
            mResultsView.ClearEx()
            _selectedEntry = entry
            items = Me.CreateItems(list)
            mResultsView.Items.AddRange(items)
            mResultsView.ResumeLayout()
        End SyncLock
    End Sub
End Class
