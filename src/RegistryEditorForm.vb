' Relocates the folder behind one registry value in a list owned by another form: the user picks a
' destination, the folder's contents are copied or moved there, and the new path is written back
' to the registry value. It can also send the entry back to a default folder and registry text
' looked up from built-in tables. The shared ListOwner must be set before the form is created,
' because the constructor and both buttons read the owner's first selected row, whose four columns
' LoadRegistryEntries fills as description, path, value name and hive tag. After either action the
' owner's list is cleared, rebuilt from the registry and recoloured, and a global refresh runs.
' The copy routines report failure only through the _copyFailed flag, and each caller checks that
' flag before deleting the source or changing the registry.
Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' State is split in two: Shared fields are the owner link and scratch used while building list
''' rows, and instance fields describe the single copy or move in progress.
''' </summary>
Public Class RegistryEditorForm

    ''' <summary>
    ''' Shared scratch holding the value name being read in the current-user loop of
    ''' LoadRegistryEntries; it is overwritten on every pass.
    ''' </summary>
    Private Shared _valueName As String
    ''' <summary>
    ''' Must be assigned before New runs, because the constructor dereferences it. Its _fileList
    ''' rows are expected to carry subitems 0 to 3 in the order LoadRegistryEntries builds them.
    ''' </summary>
    Public Shared ListOwner As FolderListForm
    ''' <summary>
    ''' Shared scratch for the row being built; each row replaces it before being added to the list.
    ''' </summary>
    Private Shared _currentItem As ListViewItem
    ''' <summary>
    ''' Shared handle to the key last opened by LoadRegistryEntries; the second Try replaces the
    ''' first one's key.
    ''' </summary>
    Private Shared _registryKey As RegistryKey
    ''' <summary>
    ''' Holds the string StartCopy or StartMove stores to record which of the two started the
    ''' current operation.
    ''' </summary>
    Private _mode As String
    Private _overwrite As Boolean
    ''' <summary>
    ''' Added to by CountFilesIn and not reset by any code here, so it totals every folder counted
    ''' since the form was created.
    ''' </summary>
    Private _fileCount As Long
    ''' <summary>
    ''' Root of the destination. CopySubfolders joins relative subfolder paths onto it.
    ''' </summary>
    Private _targetPath As String
    ''' <summary>
    ''' Root of the source. CopySubfolders strips its length plus one from each subfolder path to
    ''' get the relative part.
    ''' </summary>
    Private _sourcePath As String
    ''' <summary>
    ''' Cleared at the start of StartCopy and StartMove and set by any copy step that throws.
    ''' StartMove, WriteRegistryValue and ApplySelectedEntry read it afterwards to decide whether to
    ''' delete the source or write the registry.
    ''' </summary>
    Private _copyFailed As Boolean

    ''' <summary>
    ''' Fills the labels from the owner's selected row before localizing, so the captions and the
    ''' row data are both in place when the form is shown.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        IconPicture.Image = ImageLoader.GetImage(DecryptString("", 12))
        ' With nothing selected the labels keep their designer text and the Restore button keeps
        ' its designer state; the constructor does not throw.
        If ListOwner._fileList.SelectedItems.Count <> 0 Then
            EntryValueLabel.Text = ListOwner._fileList.SelectedItems(0).Text
            PathValueLabel.Text = ListOwner._fileList.SelectedItems(0).SubItems(1).Text
            ' Restore is offered only when IsEntryPresent reports that the row's path (column 1)
            ' does not already equal the expected default for its value name (column 2). A row
            ' that is already at its default gets a disabled button.
            RestoreButton.Enabled = Not Me.IsEntryPresent(ListOwner._fileList.SelectedItems(0).SubItems(2).Text, PathValueLabel.Text)
        End If
        LocalizeTexts()
    End Sub

    ''' <summary>
    ''' Sets every caption through [Shared].Translate using a fixed numeric text id. Radio item 0
    ''' reuses id 1646, the same text as the group's EditValue, so the two read the same.
    ''' </summary>
    Public Sub LocalizeTexts()
        EntryCaptionLabel.Text = [Shared].Translate(DecryptString("", 16), 1643)
        PathCaptionLabel.Text = [Shared].Translate(DecryptString("", 16), 1644)
        DestinationCaptionLabel.Text = [Shared].Translate(DecryptString("", 16), 1645)
        ActionGroup.EditValue = [Shared].Translate(DecryptString("", 16), 1646)
        RestoreButton.Text = [Shared].Translate(DecryptString("", 16), 1608)
        MoveButton.Text = [Shared].Translate(DecryptString("", 16), 1269)
        CloseButton.Text = [Shared].Translate(DecryptString("", 16), 1016)
        Me.Text = [Shared].Translate(DecryptString("", 16), 1651)
        ActionGroup.Properties.Items(0).Description = [Shared].Translate(DecryptString("", 16), 1646)
        ActionGroup.Properties.Items(1).Description = [Shared].Translate(DecryptString("", 16), 1648)
        ActionGroup.Properties.Items(2).Description = [Shared].Translate(DecryptString("", 16), 1650)
    End Sub

    ''' <summary>
    ''' Builds the proposed destination as the chosen folder, followed by the DecryptString
    ''' separator text (added only if the folder does not already end with it), followed by the last
    ''' segment of the current path.
    ''' </summary>
    Private Sub DestinationEdit_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim folder As String
        FolderBrowser.ShowNewFolderButton = True
        FolderBrowser.Description = [Shared].Translate(DecryptString("", 16), 1615)
        If FolderBrowser.ShowDialog() = DialogResult.OK Then
            folder = FolderBrowser.SelectedPath
            ' The EndsWith check keeps the separator from being doubled when the dialog returns a
            ' path that already ends with it.
            If Not folder.EndsWith(DecryptString("", 16)) Then
                folder &= DecryptString("", 16)
            End If
            If PathValueLabel.Text <> "" Then
                ' Path.GetFileName returns only the last segment, so a current path of
                ' C:\Work\Reports contributes "Reports". If the current path ends in a separator,
                ' GetFileName returns an empty string and the destination is just the folder.
                DestinationEdit.Text = folder & Path.GetFileName(PathValueLabel.Text)
            Else
                ' With no current path, the row's display text (column 0) names the new folder.
                ' This branch needs a selected row, because SelectedItems(0) throws on an empty
                ' selection.
                DestinationEdit.Text = folder & ListOwner._fileList.SelectedItems(0).Text
            End If
        End If
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Close()
    End Sub

    ''' <summary>
    ''' Runs only after ValidateInput passes. It picks an action string from the selected radio
    ''' index and hands hive (column 3), value name (column 2), current path and destination to
    ''' WriteRegistryValue. Once validation has passed, the form closes whether or not an exception
    ''' was logged, and the wait cursor goes away with it.
    ''' </summary>
    Private Sub MoveButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        If ValidateInput() Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' SelectedIndex is turned into text before the comparison, so index 1 is compared
                ' as "1" against the DecryptString result.
                If ActionGroup.SelectedIndex.ToString() = DecryptString("", 19) Then
                    WriteRegistryValue(DecryptString("", 19), ListOwner._fileList.SelectedItems(0).SubItems(3).Text, ListOwner._fileList.SelectedItems(0).SubItems(2).Text, PathValueLabel.Text, DestinationEdit.Text)
                ElseIf ActionGroup.SelectedIndex.ToString() = DecryptString("", 19) Then
                    WriteRegistryValue(DecryptString("", 19), ListOwner._fileList.SelectedItems(0).SubItems(3).Text, ListOwner._fileList.SelectedItems(0).SubItems(2).Text, PathValueLabel.Text, DestinationEdit.Text)
                Else
                    WriteRegistryValue(DecryptString("", 19), ListOwner._fileList.SelectedItems(0).SubItems(3).Text, ListOwner._fileList.SelectedItems(0).SubItems(2).Text, PathValueLabel.Text, DestinationEdit.Text)
                End If
                ' Lets pending window messages from the long copy run before the list is rebuilt.
                Application.DoEvents()
                ' Clearing first keeps LoadRegistryEntries from appending duplicate rows on top of
                ' the old ones. The reload then shows the freshly written paths and recomputed
                ' colours.
                ListOwner._fileList.Items.Clear()
                LoadRegistryEntries(ListOwner._fileList)
                RefreshHelper.RefreshAll()
            Catch ex As Exception
                ErrorLogger.LogException(ex)
            End Try
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the list in two independent Try blocks, so a failure reading the local-machine value
    ''' does not prevent the current-user values from loading. Each row is description, path, value
    ''' name and hive tag. The colour is Maroon when IsLockedEntry holds, Black when the path equals
    ''' the expected default, and Navy otherwise. IsLockedEntry itself requires IsEntryPresent, so
    ''' Maroon rows are a subset of matching rows.
    ''' </summary>
    Public Sub LoadRegistryEntries(ByVal list As ListView)
        ' A single four-element array is refilled for every row, and a new ListViewItem is built
        ' from it each time.
        Dim values As String() = New String(3) {}
        Try
            ' OpenSubKey returns Nothing when the key is missing. The GetValue call that follows
            ' then throws, the catch logs it, and no local-machine row is added.
            _registryKey = Registry.LocalMachine.OpenSubKey(DecryptString("", 17))
            values(0) = Me.DescribeKey(DecryptString("", 17))
            ' GetValue expands environment references in REG_EXPAND_SZ data by default, so the
            ' path column holds the expanded form. Convert.ToString turns a missing value into an
            ' empty string.
            values(1) = Convert.ToString(_registryKey.GetValue(DecryptString("", 17)))
            values(2) = DecryptString("", 17)
            values(3) = DecryptString("", 17)
            _currentItem = New ListViewItem(values)
            If Me.IsLockedEntry(values(2), values(1)) Then
                _currentItem.ForeColor = Color.Maroon
            ElseIf Me.IsEntryPresent(values(2), values(1)) Then
                _currentItem.ForeColor = Color.Black
            Else
                _currentItem.ForeColor = Color.Navy
            End If
            list.Items.Add(_currentItem)
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
        Try
            ' Opens the current-user key read-only. Every value name found under it becomes one
            ' row.
            _registryKey = Registry.CurrentUser.OpenSubKey(DecryptString("", 17))
            Dim valueNames As String() = _registryKey.GetValueNames()
            ' The Try surrounds the whole loop, so an exception on one value stops all later
            ' values; rows already added stay in the list.
            For index As Integer = 0 To valueNames.Length - 1
                _valueName = valueNames(index)
                values(0) = Me.DescribeKey(_valueName)
                values(1) = Convert.ToString(_registryKey.GetValue(_valueName))
                values(2) = _valueName
                values(3) = DecryptString("", 17)
                _currentItem = New ListViewItem(values)
                If Me.IsLockedEntry(values(2), values(1)) Then
                    _currentItem.ForeColor = Color.Maroon
                ElseIf Me.IsEntryPresent(values(2), values(1)) Then
                    _currentItem.ForeColor = Color.Black
                Else
                    _currentItem.ForeColor = Color.Navy
                End If
                list.Items.Add(_currentItem)
            Next
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies or moves the files first and then stores targetPath as the registry value. Errors in
    ''' the file step are logged, not rethrown, so control always reaches the guard below.
    ''' </summary>
    Public Sub WriteRegistryValue(ByVal action As String, ByVal hive As String, ByVal valueName As String, ByVal sourcePath As String, ByVal targetPath As String)
        Try
            ' With either path empty no files are touched, and the method goes straight to the
            ' registry step.
            If sourcePath <> "" AndAlso targetPath <> "" Then
                ' The action string from MoveButton_Click picks a move (copy, then delete the
                ' source) or a plain copy. An action matching neither branch skips the file step.
                If action = DecryptString("", 2) Then
                    Me.StartMove(sourcePath, targetPath, True)
                ElseIf action = DecryptString("", 2) Then
                    StartCopy(sourcePath, targetPath, True)
                End If
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
        ' after a failed copy the value stays at the folder that still holds the files
        If _copyFailed AndAlso Directory.Exists(sourcePath) Then Return
        ' CreateSubKey opens the key writable, or creates it if absent, before SetValue. A hive
        ' string matching neither branch writes nothing.
        If hive = DecryptString("", 2) Then
            ' ExpandString stores REG_EXPAND_SZ, so targetPath is saved exactly as typed; readers
            ' expand any environment references in it when they read the value.
            Registry.CurrentUser.CreateSubKey(DecryptString("", 2)).SetValue(valueName, targetPath, RegistryValueKind.ExpandString)
        ElseIf hive = DecryptString("", 2) Then
            Registry.LocalMachine.CreateSubKey(DecryptString("", 2)).SetValue(valueName, targetPath, RegistryValueKind.ExpandString)
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows a message and returns False: empty
    ''' destination, then destination of three characters or fewer, then, only when a current path
    ''' exists, the same-drive question and finally the identical-path check.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        Dim destinationDrive As Char
        Dim sourceDrive As Char
        If DestinationEdit.Text = "" Then
            MessageBox.Show([Shared].Translate(DecryptString("", 19), 1616), [Shared].Translate(DecryptString("", 19), 1002), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            DestinationEdit.Focus()
            Return False
        End If
        ' Three characters or fewer rejects a bare drive root such as "D:\" (length 3); "D:\X"
        ' (length 4) passes.
        If DestinationEdit.Text.Length <= 3 Then
            MessageBox.Show([Shared].Translate(DecryptString("", 19), 1617), [Shared].Translate(DecryptString("", 19), 1002), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            DestinationEdit.Focus()
            Return False
        End If
        If PathValueLabel.Text <> "" Then
            ' Only the first character of each path is compared, case-insensitively. For a
            ' drive-letter path that character is the drive letter.
            destinationDrive = DestinationEdit.Text.Chars(0)
            sourceDrive = PathValueLabel.Text.Chars(0)
            If destinationDrive.ToString().ToLower() = sourceDrive.ToString().ToLower() Then
                ' The same-drive question comes before the equality check. For destination d:\Docs
                ' and current path D:\Docs, the user is first asked about the shared drive and,
                ' after answering Yes, is then told the two paths are the same.
                If MessageBox.Show([Shared].Translate(DecryptString("", 19), 1618), [Shared].Translate(DecryptString("", 19), 1035), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    Return False
                End If
            End If
            ' ToLower on both sides makes the equality check case-insensitive; a difference of
            ' only a trailing separator still counts as different.
            If DestinationEdit.Text.ToLower() = PathValueLabel.Text.ToLower() Then
                MessageBox.Show([Shared].Translate(DecryptString("", 19), 1619), [Shared].Translate(DecryptString("", 19), 1002), MessageBoxButtons.OK, MessageBoxIcon.Hand)
                DestinationEdit.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Maps a value name to a translated description through a lazily built table of 23 names
    ''' (indices 0 to 22) held in LookupTables.Weights. Names not in the table come back lowercased,
    ''' not in their original case.
    ''' </summary>
    Public Function DescribeKey(ByVal keyName As String) As String
        Dim index As Integer
        keyName = keyName.ToLower()
        ' The table is built once and then kept in LookupTables.Weights for every later call. If
        ' an Add throws on a duplicate key, Weights stays Nothing, the exception goes to the
        ' caller, and construction is tried again on the next call.
        If LookupTables.Weights Is Nothing Then
            Dim table As New Dictionary(Of String, Integer)(23)
            table.Add(DecryptString("", 15), 0)
            table.Add(DecryptString("", 15), 1)
            table.Add(DecryptString("", 15), 2)
            table.Add(DecryptString("", 15), 3)
            table.Add(DecryptString("", 15), 4)
            table.Add(DecryptString("", 15), 5)
            table.Add(DecryptString("", 15), 6)
            table.Add(DecryptString("", 15), 7)
            table.Add(DecryptString("", 15), 8)
            table.Add(DecryptString("", 15), 9)
            table.Add(DecryptString("", 15), 10)
            table.Add(DecryptString("", 15), 11)
            table.Add(DecryptString("", 15), 12)
            table.Add(DecryptString("", 15), 13)
            table.Add(DecryptString("", 15), 14)
            table.Add(DecryptString("", 15), 15)
            table.Add(DecryptString("", 15), 16)
            table.Add(DecryptString("", 15), 17)
            table.Add(DecryptString("", 15), 18)
            table.Add(DecryptString("", 15), 19)
            table.Add(DecryptString("", 15), 20)
            table.Add(DecryptString("", 15), 21)
            table.Add(DecryptString("", 15), 22)
            LookupTables.Weights = table
        End If
        ' The key has already been lowercased and the dictionary uses its default ordinal
        ' comparer, so an entry only matches if it is stored in lowercase.
        If LookupTables.Weights.TryGetValue(keyName, index) Then
            ' Each index maps to a fixed text id. Ids are not consecutive: 4 uses 1153, 19 uses
            ' 1137 and 22 uses 2579, while the rest run from 1620 to 1639.
            Select Case index
                Case 0
                    Return [Shared].Translate(DecryptString("", 15), 1620)
                Case 1
                    Return [Shared].Translate(DecryptString("", 15), 1621)
                Case 2
                    Return [Shared].Translate(DecryptString("", 15), 1622)
                Case 3
                    Return [Shared].Translate(DecryptString("", 15), 1623)
                Case 4
                    Return [Shared].Translate(DecryptString("", 15), 1153)
                Case 5
                    Return [Shared].Translate(DecryptString("", 15), 1624)
                Case 6
                    Return [Shared].Translate(DecryptString("", 15), 1625)
                Case 7
                    Return [Shared].Translate(DecryptString("", 15), 1626)
                Case 8
                    Return [Shared].Translate(DecryptString("", 15), 1627)
                Case 9
                    Return [Shared].Translate(DecryptString("", 15), 1628)
                Case 10
                    Return [Shared].Translate(DecryptString("", 15), 1629)
                Case 11
                    Return [Shared].Translate(DecryptString("", 15), 1630)
                Case 12
                    Return [Shared].Translate(DecryptString("", 15), 1631)
                Case 13
                    Return [Shared].Translate(DecryptString("", 15), 1632)
                Case 14
                    Return [Shared].Translate(DecryptString("", 15), 1633)
                Case 15
                    Return [Shared].Translate(DecryptString("", 15), 1634)
                Case 16
                    Return [Shared].Translate(DecryptString("", 15), 1635)
                Case 17
                    Return [Shared].Translate(DecryptString("", 15), 1636)
                Case 18
                    Return [Shared].Translate(DecryptString("", 15), 1637)
                Case 19
                    Return [Shared].Translate(DecryptString("", 15), 1137)
                Case 20
                    Return [Shared].Translate(DecryptString("", 15), 1638)
                Case 21
                    Return [Shared].Translate(DecryptString("", 15), 1639)
                Case 22
                    Return [Shared].Translate(DecryptString("", 15), 2579)
            End Select
        End If
        ' Reached when the name is unknown; the caller shows the lowercased name as the
        ' description.
        Return keyName
    End Function

    ''' <summary>
    ''' Returns True only when the lowercased name equals one of the six DecryptString names and
    ''' IsEntryPresent also reports the default path. A listed name whose folder has been relocated
    ''' returns False.
    ''' </summary>
    Private Function IsLockedEntry(ByVal valueName As String, ByVal currentPath As String) As Boolean
        valueName = valueName.ToLower()
        ' The array is rebuilt on every call, unlike the cached dictionaries used elsewhere.
        Dim lockedNames As String() = New String(5) {DecryptString("", 8), DecryptString("", 8), DecryptString("", 8), DecryptString("", 8), DecryptString("", 8), DecryptString("", 8)}
        For Each lockedName As String In lockedNames
            If valueName = lockedName AndAlso Me.IsEntryPresent(valueName, currentPath) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Derives the expected default folder for a value name and compares it with currentPath,
    ''' ignoring case. An unknown name leaves expectedPath empty and returns False. The first table
    ''' is consulted only when IsVistaOrLater; the second is consulted every time, and a hit there
    ''' overwrites the first result.
    ''' </summary>
    Public Function IsEntryPresent(ByVal valueName As String, ByVal currentPath As String) As Boolean
        Dim basePath As String
        Dim index As Integer
        Dim result As Boolean = False
        Dim expectedPath As String = ""
        If AppTheme.IsVistaOrLater Then
            ' Path.GetPathRoot of the system directory yields the system drive root, for example
            ' "C:\" from C:\Windows\System32. The DecryptString text and the user name are
            ' appended to that root.
            basePath = Path.GetPathRoot(Environment.SystemDirectory) & DecryptString("", 16) & Environment.UserName
        Else
            basePath = Path.GetPathRoot(Environment.SystemDirectory) & DecryptString("", 16) & Environment.UserName
        End If
        valueName = valueName.ToLower()
        If AppTheme.IsVistaOrLater Then
            ' Cached in LookupTables.Indices after the first build and shared with every instance.
            If LookupTables.Indices Is Nothing Then
                Dim table As New Dictionary(Of String, Integer)(21)
                table.Add(DecryptString("", 16), 0)
                table.Add(DecryptString("", 16), 1)
                table.Add(DecryptString("", 16), 2)
                table.Add(DecryptString("", 16), 3)
                table.Add(DecryptString("", 16), 4)
                table.Add(DecryptString("", 16), 5)
                table.Add(DecryptString("", 16), 6)
                table.Add(DecryptString("", 16), 7)
                table.Add(DecryptString("", 16), 8)
                table.Add(DecryptString("", 16), 9)
                table.Add(DecryptString("", 16), 10)
                table.Add(DecryptString("", 16), 11)
                table.Add(DecryptString("", 16), 12)
                table.Add(DecryptString("", 16), 13)
                table.Add(DecryptString("", 16), 14)
                table.Add(DecryptString("", 16), 15)
                table.Add(DecryptString("", 16), 16)
                table.Add(DecryptString("", 16), 17)
                table.Add(DecryptString("", 16), 18)
                table.Add(DecryptString("", 16), 19)
                table.Add(DecryptString("", 16), 20)
                LookupTables.Indices = table
            End If
            If LookupTables.Indices.TryGetValue(valueName, index) Then
                Select Case index
                    Case 0
                        expectedPath = basePath & DecryptString("", 16)
                    Case 1
                        expectedPath = basePath & DecryptString("", 16)
                    Case 2
                        expectedPath = basePath & DecryptString("", 16)
                    Case 3
                        expectedPath = basePath & DecryptString("", 16)
                    Case 4
                        expectedPath = basePath & DecryptString("", 16)
                    Case 5
                        expectedPath = basePath & DecryptString("", 16)
                    Case 6
                        expectedPath = basePath & DecryptString("", 16)
                    Case 7
                        expectedPath = basePath & DecryptString("", 16)
                    Case 8
                        expectedPath = basePath & DecryptString("", 16)
                    Case 9
                        expectedPath = basePath & DecryptString("", 16)
                    Case 10
                        expectedPath = basePath & DecryptString("", 16)
                    Case 11
                        expectedPath = basePath & DecryptString("", 16)
                    Case 12
                        expectedPath = basePath & DecryptString("", 16)
                    Case 13
                        expectedPath = basePath & DecryptString("", 16)
                    Case 14
                        expectedPath = basePath & DecryptString("", 16)
                    Case 15
                        expectedPath = basePath & DecryptString("", 16)
                    Case 16
                        expectedPath = basePath & DecryptString("", 16)
                    Case 17
                        expectedPath = basePath & DecryptString("", 16)
                    Case 18
                        expectedPath = basePath & DecryptString("", 16)
                    Case 19
                        expectedPath = basePath & DecryptString("", 16)
                    Case 20
                        ' Index 20 is based on the parent of the system directory (C:\Windows for
                        ' C:\Windows\System32) rather than on the user's base path.
                        expectedPath = Directory.GetParent(Environment.SystemDirectory).ToString() & DecryptString("", 16)
                End Select
            End If
        End If
        ' Built regardless of OS and cached in LookupTables.Offsets. Its 23 entries give indices 0
        ' to 22.
        If LookupTables.Offsets Is Nothing Then
            Dim table As New Dictionary(Of String, Integer)(23)
            table.Add(DecryptString("", 16), 0)
            table.Add(DecryptString("", 16), 1)
            table.Add(DecryptString("", 16), 2)
            table.Add(DecryptString("", 16), 3)
            table.Add(DecryptString("", 16), 4)
            table.Add(DecryptString("", 16), 5)
            table.Add(DecryptString("", 16), 6)
            table.Add(DecryptString("", 16), 7)
            table.Add(DecryptString("", 16), 8)
            table.Add(DecryptString("", 16), 9)
            table.Add(DecryptString("", 16), 10)
            table.Add(DecryptString("", 16), 11)
            table.Add(DecryptString("", 16), 12)
            table.Add(DecryptString("", 16), 13)
            table.Add(DecryptString("", 16), 14)
            table.Add(DecryptString("", 16), 15)
            table.Add(DecryptString("", 16), 16)
            table.Add(DecryptString("", 16), 17)
            table.Add(DecryptString("", 16), 18)
            table.Add(DecryptString("", 16), 19)
            table.Add(DecryptString("", 16), 20)
            table.Add(DecryptString("", 16), 21)
            table.Add(DecryptString("", 16), 22)
            LookupTables.Offsets = table
        End If
        If LookupTables.Offsets.TryGetValue(valueName, index) Then
            Select Case index
                Case 0
                    expectedPath = basePath & DecryptString("", 16)
                Case 1
                    expectedPath = basePath & DecryptString("", 16)
                Case 2
                    expectedPath = basePath & DecryptString("", 16)
                Case 3
                    expectedPath = basePath & DecryptString("", 16)
                Case 4
                    expectedPath = basePath & DecryptString("", 16)
                Case 5
                    expectedPath = basePath & DecryptString("", 16)
                Case 6
                    expectedPath = basePath & DecryptString("", 16)
                Case 7
                    expectedPath = basePath & DecryptString("", 16)
                Case 8
                    expectedPath = basePath & DecryptString("", 16)
                Case 9
                    expectedPath = basePath & DecryptString("", 16)
                Case 10
                    expectedPath = basePath & DecryptString("", 16)
                Case 11
                    expectedPath = basePath & DecryptString("", 16)
                Case 12
                    expectedPath = basePath & DecryptString("", 16)
                Case 13
                    expectedPath = basePath & DecryptString("", 16)
                Case 14
                    expectedPath = basePath & DecryptString("", 16)
                Case 15
                    expectedPath = basePath & DecryptString("", 16)
                Case 16
                    expectedPath = basePath & DecryptString("", 16)
                Case 17
                    expectedPath = basePath & DecryptString("", 16)
                Case 18
                    expectedPath = basePath & DecryptString("", 16)
                Case 19
                    expectedPath = basePath & DecryptString("", 16)
                Case 20
                    expectedPath = basePath & DecryptString("", 16)
                Case 21
                    ' Index 21 here, not 20 as in the table above, is the case based on the system
                    ' directory's parent.
                    expectedPath = Directory.GetParent(Environment.SystemDirectory).ToString() & DecryptString("", 16)
                Case 22
                    expectedPath = basePath & DecryptString("", 16)
            End Select
        End If
        If expectedPath <> "" Then
            Try
                ' Both sides are lowercased before comparing. A Nothing currentPath throws here;
                ' the exception is logged and the method returns False.
                If currentPath.ToLower() = expectedPath.ToLower() Then
                    Return True
                End If
                result = False
            Catch ex As Exception
                ErrorLogger.LogException(ex)
            End Try
        End If
        Return result
    End Function

    ''' <summary>
    ''' Records the source, target and mode and clears the failure flag so PerformCopy starts from a
    ''' known state. The source is left in place.
    ''' </summary>
    Public Sub StartCopy(ByVal sourcePath As String, ByVal targetPath As String, ByVal overwrite As Boolean)
        _sourcePath = sourcePath
        _targetPath = targetPath
        _overwrite = overwrite
        _mode = DecryptString("", 14)
        _copyFailed = False
        Me.PerformCopy()
    End Sub

    ''' <summary>
    ''' The source is deleted recursively only when PerformCopy finished without setting
    ''' _copyFailed. Errors from the delete are swallowed, so part of the source may remain without
    ''' any flag or log.
    ''' </summary>
    Public Sub StartMove(ByVal sourcePath As String, ByVal targetPath As String, ByVal overwrite As Boolean)
        _sourcePath = sourcePath
        _targetPath = targetPath
        _overwrite = overwrite
        _mode = DecryptString("", 18)
        _copyFailed = False
        Me.PerformCopy()
        If _copyFailed Then Return
        Try
            Directory.Delete(_sourcePath, True)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The target root must exist before CopyFiles writes into it. Top-level files are copied
    ''' before the subfolder tree. A throw here, for example a missing source, sets _copyFailed.
    ''' </summary>
    Private Sub PerformCopy()
        Try
            If Not Directory.Exists(_targetPath) Then
                Directory.CreateDirectory(_targetPath)
            End If
            Application.DoEvents()
            CopyFiles(_sourcePath, _targetPath)
            CopySubfolders(_sourcePath)
        Catch ex As Exception
            ErrorLogger.LogException(ex)
            _copyFailed = True
        End Try
    End Sub

    ''' <summary>
    ''' Counts the top-level files and then every nested folder into _fileCount. An error reading
    ''' the root's subfolder list is logged and ends the count early.
    ''' </summary>
    Private Sub CountAllFiles()
        Try
            Me.CountFilesIn(_sourcePath)
            Me.CountFilesRecursive(_sourcePath)
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' GetDirectories for folder is outside the Try and propagates to the caller. Each subfolder is
    ''' wrapped separately, so one unreadable branch is logged and skipped while its siblings are
    ''' still counted.
    ''' </summary>
    Private Sub CountFilesRecursive(ByVal folder As String)
        Dim subfolders As String() = Directory.GetDirectories(folder)
        For index As Integer = 0 To subfolders.Length - 1
            Dim subfolder As String = subfolders(index)
            Try
                Me.CountFilesIn(subfolder)
                Me.CountFilesRecursive(subfolder)
            Catch ex As Exception
                ErrorLogger.LogException(ex)
            End Try
        Next
    End Sub

    Private Sub CountFilesIn(ByVal folder As String)
        _fileCount += Directory.GetFiles(folder).Length
    End Sub

    ''' <summary>
    ''' Recreates the source tree under _targetPath depth first, copying each level's files before
    ''' descending into it. A failure inside one subfolder is logged and flagged, and the loop moves
    ''' on to the next sibling.
    ''' </summary>
    Private Sub CopySubfolders(ByVal folder As String)
        Dim subfolders As String() = Directory.GetDirectories(folder)
        For index As Integer = 0 To subfolders.Length - 1
            Dim subfolder As String = subfolders(index)
            ' The relative part is found by removing _sourcePath plus one separator character from
            ' the front. With _sourcePath C:\A and subfolder C:\A\B\C, five characters are
            ' removed, leaving B\C. _sourcePath must therefore not end in a separator, or the
            ' relative part loses its first character.
            Dim target As String = _targetPath & DecryptString("", 16) & subfolder.Remove(0, _sourcePath.Length + 1)
            ' This call sits outside the Try, so a failure here goes up to the enclosing catch:
            ' the parent level's catch, or PerformCopy's at the top. That abandons the remaining
            ' siblings at this level.
            Directory.CreateDirectory(target)
            Try
                CopyFiles(subfolder, target)
                CopySubfolders(subfolder)
            Catch ex As Exception
                ErrorLogger.LogException(ex)
                _copyFailed = True
            End Try
            ' Pumps messages between subfolders so the window stays responsive during long copies.
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Copies each file in one folder, replacing any existing file at the destination. A failure on
    ''' one file is logged and sets _copyFailed, and the loop goes on with the next file.
    ''' </summary>
    Private Sub CopyFiles(ByVal sourceFolder As String, ByVal targetFolder As String)
        Dim files As String() = Directory.GetFiles(sourceFolder)
        For index As Integer = 0 To files.Length - 1
            Dim file As String = files(index)
            Try
                ' The destination file name is the target folder, the DecryptString separator text
                ' and the source file's own name.
                System.IO.File.Copy(file, targetFolder & DecryptString("", 3) & Path.GetFileName(file), True)
            Catch ex As Exception
                ErrorLogger.LogException(ex)
                _copyFailed = True
            End Try
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Requires a current path, then asks for confirmation with the entry name placed between two
    ''' translated fragments. Only after confirmation does it restore, rebuild the owner's list and
    ''' close. Declining leaves the form open.
    ''' </summary>
    Private Sub RestoreButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        If PathValueLabel.Text = "" Then
            MessageBox.Show([Shared].Translate(DecryptString("", 8), 1640), [Shared].Translate(DecryptString("", 8), 1002), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return
        End If
        ' The test is "not No", so any dialog result other than No goes ahead.
        If MessageBox.Show([Shared].Translate(DecryptString("", 8), 1641) & EntryValueLabel.Text & [Shared].Translate(DecryptString("", 8), 1642), [Shared].Translate(DecryptString("", 8), 1035), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.No Then
            Try
                ' Chooses the action string from the radio index in the same way MoveButton_Click
                ' does. The hive, value name and current path come from the owner's selected row.
                If ActionGroup.SelectedIndex.ToString() = DecryptString("", 8) Then
                    ApplySelectedEntry(DecryptString("", 8), ListOwner._fileList.SelectedItems(0).SubItems(3).Text, ListOwner._fileList.SelectedItems(0).SubItems(2).Text, PathValueLabel.Text)
                ElseIf ActionGroup.SelectedIndex.ToString() = DecryptString("", 8) Then
                    ApplySelectedEntry(DecryptString("", 8), ListOwner._fileList.SelectedItems(0).SubItems(3).Text, ListOwner._fileList.SelectedItems(0).SubItems(2).Text, PathValueLabel.Text)
                Else
                    ApplySelectedEntry(DecryptString("", 8), ListOwner._fileList.SelectedItems(0).SubItems(3).Text, ListOwner._fileList.SelectedItems(0).SubItems(2).Text, PathValueLabel.Text)
                End If
                ' Rebuilds the owner's list so the restored path and its Black colour appear.
                ListOwner._fileList.Items.Clear()
                LoadRegistryEntries(ListOwner._fileList)
                RefreshHelper.RefreshAll()
            Catch ex As Exception
                ErrorLogger.LogException(ex)
            End Try
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Looks up a default registry text (defaultValue) and default folder (defaultPath) for the
    ''' value name, moves or copies the files there, and writes defaultValue under the original
    ''' name. One hive tag uses two name tables (the first only when IsVistaOrLater, the second
    ''' always, with a hit in the second overriding). The other tag has a single fixed default. An
    ''' unknown name or hive does nothing.
    ''' </summary>
    Public Sub ApplySelectedEntry(ByVal action As String, ByVal hive As String, ByVal valueName As String, ByVal sourcePath As String)
        Dim basePath As String
        Dim index As Integer
        Dim defaultValue As String = ""
        Dim defaultPath As String = ""
        ' Keeps the caller's casing for the registry write, because valueName is lowercased for
        ' the table lookups.
        Dim originalName As String = valueName
        If AppTheme.IsVistaOrLater Then
            ' Same base as in IsEntryPresent: the system drive root, the DecryptString text and
            ' the current user name.
            basePath = Path.GetPathRoot(Environment.SystemDirectory) & DecryptString("", 4) & Environment.UserName
        Else
            basePath = Path.GetPathRoot(Environment.SystemDirectory) & DecryptString("", 4) & Environment.UserName
        End If
        If AppTheme.IsVistaOrLater Then
            valueName = valueName.ToLower()
            If hive = DecryptString("", 4) Then
                ' Cached in LookupTables.Lengths; 20 entries give indices 0 to 19.
                If LookupTables.Lengths Is Nothing Then
                    Dim table As New Dictionary(Of String, Integer)(20)
                    table.Add(DecryptString("", 4), 0)
                    table.Add(DecryptString("", 4), 1)
                    table.Add(DecryptString("", 4), 2)
                    table.Add(DecryptString("", 4), 3)
                    table.Add(DecryptString("", 4), 4)
                    table.Add(DecryptString("", 4), 5)
                    table.Add(DecryptString("", 4), 6)
                    table.Add(DecryptString("", 4), 7)
                    table.Add(DecryptString("", 4), 8)
                    table.Add(DecryptString("", 4), 9)
                    table.Add(DecryptString("", 4), 10)
                    table.Add(DecryptString("", 4), 11)
                    table.Add(DecryptString("", 4), 12)
                    table.Add(DecryptString("", 4), 13)
                    table.Add(DecryptString("", 4), 14)
                    table.Add(DecryptString("", 4), 15)
                    table.Add(DecryptString("", 4), 16)
                    table.Add(DecryptString("", 4), 17)
                    table.Add(DecryptString("", 4), 18)
                    table.Add(DecryptString("", 4), 19)
                    LookupTables.Lengths = table
                End If
                If LookupTables.Lengths.TryGetValue(valueName, index) Then
                    Select Case index
                        Case 0
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 1
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 2
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 3
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 4
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 5
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 6
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 7
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 8
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 9
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 10
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 11
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 12
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 13
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 14
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 15
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 16
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 17
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 18
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                        Case 19
                            defaultValue = DecryptString("", 4)
                            defaultPath = basePath & DecryptString("", 4)
                    End Select
                End If
            End If
        End If
        ' Lowercased again because the IsVistaOrLater branch above, which also lowercases, may
        ' have been skipped.
        valueName = valueName.ToLower()
        If hive = DecryptString("", 4) Then
            ' Cached in LookupTables.Flags; 22 entries give indices 0 to 21. A match overwrites
            ' any result from the first table.
            If LookupTables.Flags Is Nothing Then
                Dim table As New Dictionary(Of String, Integer)(22)
                table.Add(DecryptString("", 4), 0)
                table.Add(DecryptString("", 4), 1)
                table.Add(DecryptString("", 4), 2)
                table.Add(DecryptString("", 4), 3)
                table.Add(DecryptString("", 4), 4)
                table.Add(DecryptString("", 4), 5)
                table.Add(DecryptString("", 4), 6)
                table.Add(DecryptString("", 4), 7)
                table.Add(DecryptString("", 4), 8)
                table.Add(DecryptString("", 4), 9)
                table.Add(DecryptString("", 4), 10)
                table.Add(DecryptString("", 4), 11)
                table.Add(DecryptString("", 4), 12)
                table.Add(DecryptString("", 4), 13)
                table.Add(DecryptString("", 4), 14)
                table.Add(DecryptString("", 4), 15)
                table.Add(DecryptString("", 4), 16)
                table.Add(DecryptString("", 4), 17)
                table.Add(DecryptString("", 4), 18)
                table.Add(DecryptString("", 4), 19)
                table.Add(DecryptString("", 4), 20)
                table.Add(DecryptString("", 4), 21)
                LookupTables.Flags = table
            End If
            If LookupTables.Flags.TryGetValue(valueName, index) Then
                Select Case index
                    Case 0
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 1
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 2
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 3
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 4
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 5
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 6
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 7
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 8
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 9
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 10
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 11
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 12
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 13
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 14
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 15
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 16
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 17
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 18
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 19
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 20
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                    Case 21
                        defaultValue = DecryptString("", 4)
                        defaultPath = basePath & DecryptString("", 4)
                End Select
            End If
        ElseIf hive = DecryptString("", 4) Then
            ' This hive tag has no per-name table: every value name gets the same default text and
            ' a folder under the parent of the system directory.
            defaultValue = DecryptString("", 4)
            defaultPath = Directory.GetParent(Environment.SystemDirectory).ToString() & DecryptString("", 4)
        End If
        ' An empty defaultPath means the name or hive was not recognized; the method returns
        ' without touching files or the registry, and no message is shown.
        If defaultPath = "" Then Return
        ' The files go to defaultPath. The registry receives defaultValue, which can differ from
        ' the folder path.
        If action = DecryptString("", 4) Then
            Me.StartMove(sourcePath, defaultPath, True)
        ElseIf action = DecryptString("", 4) Then
            StartCopy(sourcePath, defaultPath, True)
        End If
        ' Same guard as in WriteRegistryValue: after a failed copy whose source still exists, the
        ' registry value is left pointing at the old folder.
        If _copyFailed AndAlso Directory.Exists(sourcePath) Then Return
        If hive = DecryptString("", 4) Then
            ' defaultValue is stored as REG_EXPAND_SZ under the original-case name, so any
            ' environment references in it remain unexpanded in the registry.
            Registry.CurrentUser.CreateSubKey(DecryptString("", 4)).SetValue(originalName, defaultValue, RegistryValueKind.ExpandString)
        ElseIf hive = DecryptString("", 4) Then
            Registry.LocalMachine.CreateSubKey(DecryptString("", 4)).SetValue(originalName, defaultValue, RegistryValueKind.ExpandString)
        End If
    End Sub

End Class
