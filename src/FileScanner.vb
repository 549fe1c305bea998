' Builds a list of startup entries, as ListViewItems with matching icons, from registry keys and
' startup folders, and can move, delete or snapshot those entries. RefreshAll drives a scan: it
' first gathers running process names, then calls the folder and registry scanners, which all feed
' AddRegistryEntry or AddFileEntries. Those two fill the shared seven-slot _entry buffer, build an
' item from it, and let MarkItem compare slot 1 against the lines that AllowedNames loaded at
' construction. WriteReport writes the current values to the same file path that AllowedNames
' reads, so a later FileScanner treats them as the allowed set. ResolveLocation maps an item's
' location text back to a writable registry key or a folder path for the move and delete methods.
Imports Microsoft.Win32
Imports System.IO

Public Class FileScanner
    ''' <summary>
    ''' Lines loaded once in the constructor; stays Nothing when the file is missing or empty, and
    ''' then MarkItem highlights nothing.
    ''' </summary>
    Private _allowedNames As String()
    ''' <summary>
    ''' Seven slots, indices 0 to 6, filled per entry and passed to the ListViewItem constructor: 0
    ''' name, 1 raw value or target, 2 existence message, 3 location text, 4 known-name message, 5
    ''' resolved path, 6 type marker or extension.
    ''' </summary>
    Private _entry As String() = New String(6) {}
    ''' <summary>
    ''' Rebuilt by CollectProcessNames and read by IsKnownName, so it must be filled before any
    ''' entry is added.
    ''' </summary>
    Private _processNames As String()
    Private _extraNames As String()
    Private _startupPath As String = Application.StartupPath
    ''' <summary>
    ''' Raised by MarkItem only when a scan passes suppressCount False; RefreshAll never resets it.
    ''' </summary>
    Private _skippedCount As Short = 0
    ''' <summary>
    ''' Reused for every shortcut read or written, so it only holds the most recent one.
    ''' </summary>
    Private _pathInfo As PathInfo
    ''' <summary>
    ''' Kept in the same order as _items, one slot added just before each item.
    ''' </summary>
    Public _icons As New List(Of Icon)
    Public _items As New List(Of ListViewItem)

    Public Sub New()
        ' Reads the file once here, so a later WriteReport affects only FileScanner instances made
        ' after it.
        _allowedNames = AllowedNames
        ' Two names that IsKnownName checks by substring after the process names.
        _extraNames = {Module1.DecryptString("", 2), Module1.DecryptString("", 2)}
    End Sub

    Private ReadOnly Property AllowedNames() As String()
        Get
            ' Returns Nothing instead of throwing when the file is absent, which turns off
            ' highlighting in MarkItem.
            If Not File.Exists(_startupPath & Module1.DecryptString("", 5)) Then
                Return Nothing
            End If
            Dim reader As New StreamReader(_startupPath & Module1.DecryptString("", 5))
            Dim lines As String() = Nothing
            Dim count As Short = 0
            Try
                Try
                    ' The array grows by one slot per line; a three-line file ends as indices 0 to
                    ' 2, while an empty file leaves lines as Nothing.
                    Do While reader.Peek >= 0
                        ReDim Preserve lines(count)
                        lines(count) = reader.ReadLine
                        count += 1S
                    Loop
                Catch ex As Exception
                    ' A read error is logged and the lines read so far are still returned.
                    ErrorLogger.LogException(ex)
                End Try
            Finally
                ' Runs whether or not reading failed, so the file handle is released before
                ' returning.
                reader.Close()
            End Try
            Return lines
        End Get
    End Property

    Public ReadOnly Property SkippedCount() As Short
        Get
            Return _skippedCount
        End Get
    End Property

    ''' <summary>
    ''' Order matters: process names come first because IsKnownName reads them for every entry added
    ''' by the scans that follow.
    ''' </summary>
    Public Sub RefreshAll()
        ' Clearing both lists together keeps icon slot n paired with item n for the new scan.
        _items.Clear()
        _icons.Clear()

        ' DoEvents between steps lets the window repaint and handle input during the long scan.
        Application.DoEvents()
        CollectProcessNames()
        Application.DoEvents()
        ' Every scan here gets True, so a refresh never adds to SkippedCount.
        ScanUserFolders(True)
        Application.DoEvents()
        ScanStartupFolders(True)

        Application.DoEvents()
        ApplyLocalMachineKeysA(True)
        Application.DoEvents()
        ApplyLocalMachineKeysB(True)
        Application.DoEvents()
        ApplyLocalMachineKeysC(True)
        Application.DoEvents()
        ApplyLocalMachineKeysD(True)
        Application.DoEvents()
        ApplyLocalMachineKeysAll(True)

        Application.DoEvents()
        ApplyCurrentUserKeysA(True)
        Application.DoEvents()
        ApplyCurrentUserKeysB(True)
        Application.DoEvents()
        ApplyCurrentUserKeysAll(True)
    End Sub

    ''' <summary>
    ''' Calls a method by name on target with the entry name and value; when target is a folder path
    ''' string instead of an object with that method, the late call throws and the catch writes a
    ''' shortcut instead.
    ''' </summary>
    Public Sub InvokeLateCall(ByVal target As Object, ByVal entryName As String, ByVal entryValue As String)
        Try
            CallByName(target, Module1.DecryptString("", 19), CallType.Method, entryName, entryValue)
        Catch ex As Exception
            ' A missing destination folder is created so the shortcut can be saved into it.
            If Not Directory.Exists(CStr(target)) Then
                Directory.CreateDirectory(CStr(target))
            End If
            ' The shortcut file name is the entry name plus a suffix, inside target, and it points
            ' at entryValue.
            _pathInfo = New PathInfo(CStr(target & Path.DirectorySeparatorChar & entryName & Module1.DecryptString("", 19)))
            _pathInfo.SetTarget(entryValue)
            _pathInfo.Save()
            ' Logged after the shortcut is saved, so the fallback still happens even though an
            ' exception is recorded.
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps location text, which is subitem 3 of an item, to where the entry lives in the given
    ''' state: a writable registry key, a registry-read path or a special-folder path. Select Case
    ''' takes the first matching case, so order decides ties.
    ''' </summary>
    Public Function ResolveLocation(ByVal location As String, ByVal enabled As Boolean) As Object
        ' enabled picks the first table and its opposite picks the second, which lets the move
        ' code find both ends of a move.
        If enabled Then
            Select Case location
                Case Module1.DecryptString("", 15)
                    ' CreateSubKey opens the key for writing and creates it if it is missing, so
                    ' callers get a usable key even for a location never used before.
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    ' Registry.GetValue with a full key path returns the stored value or Nothing
                    ' when absent, instead of a key object.
                    Return Registry.GetValue(Module1.DecryptString("", 15), Module1.DecryptString("", 15), Nothing)
                Case Module1.DecryptString("", 15)
                    ' A folder path string, not a key, so callers that need a key must handle a
                    ' String here.
                    Return Environment.GetFolderPath(Environment.SpecialFolder.Startup)
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
            End Select
        Else
            Select Case location
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Registry.CurrentUser.CreateSubKey(Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    ' String.Concat treats a Nothing value as empty, so a missing registry value
                    ' still yields the suffix alone.
                    Return String.Concat(Registry.GetValue(Module1.DecryptString("", 15), Module1.DecryptString("", 15), Nothing), Module1.DecryptString("", 15))
                Case Module1.DecryptString("", 15)
                    Return Environment.GetFolderPath(Environment.SpecialFolder.Programs) & Module1.DecryptString("", 15)
                Case Module1.DecryptString("", 15)
                    Return Registry.LocalMachine.CreateSubKey(Module1.DecryptString("", 15))
            End Select
        End If
        ' An empty string for unknown location text; a path built from it ends up relative to the
        ' current directory.
        Return ""
    End Function

    ''' <summary>
    ''' Removes an entry: registry entries by a method called on their key, file entries by deleting
    ''' the file in the folder for their current checked state.
    ''' </summary>
    Public Sub DeleteItemFile(ByVal item As ListViewItem)
        Try
            ' Subitem 6 holds the type marker that AddRegistryEntry writes; file entries hold
            ' their extension there.
            If item.SubItems.Item(6).Text = Module1.DecryptString("", 12) Then
                ' The late call gets the value name and False as its arguments, on the key that
                ' ResolveLocation returns for the item's checked state.
                CallByName(ResolveLocation(item.SubItems.Item(3).Text, item.Checked), Module1.DecryptString("", 12), CallType.Method, item.SubItems.Item(0).Text, False)
            Else
                ' item.Text is the same string as subitem 0, the file name without extension, so
                ' the extension in subitem 6 is appended after a separator string.
                File.Delete(CStr(ResolveLocation(item.SubItems.Item(3).Text, item.Checked) & Path.DirectorySeparatorChar & item.Text & Module1.DecryptString("", 12) & item.SubItems.Item(6).Text))
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves an entry from its location for the enabled state to its location for the opposite
    ''' state, so enabled means the state the entry has before the move.
    ''' </summary>
    Public Sub MoveItemFile(ByVal item As ListViewItem, ByVal enabled As Boolean)
        Try
            If item.SubItems.Item(6).Text = Module1.DecryptString("", 9) Then
                ' The value is written at the destination first, then removed at the source, so a
                ' failure in the second step leaves the entry in both places.
                InvokeLateCall(ResolveLocation(item.SubItems.Item(3).Text, Not enabled), item.SubItems.Item(0).Text, item.SubItems.Item(1).Text)
                CallByName(ResolveLocation(item.SubItems.Item(3).Text, enabled), Module1.DecryptString("", 9), CallType.Method, item.SubItems.Item(0).Text, False)
            Else
                ' Built from the same parts as the file name AddFileEntries read, for example name
                ' Foo and extension bat, giving folder, separator, Foo, the joining string, bat.
                Dim srcPath As String = CStr(ResolveLocation(item.SubItems.Item(3).Text, enabled) & Path.DirectorySeparatorChar & item.SubItems.Item(0).Text & Module1.DecryptString("", 9) & item.SubItems.Item(6).Text)
                Dim dstFolderPath As String = CStr(ResolveLocation(item.SubItems.Item(3).Text, Not enabled))

                ' The destination folder may not exist yet, because the scanners skip folders that
                ' are missing.
                If Not Directory.Exists(dstFolderPath) Then
                    Directory.CreateDirectory(dstFolderPath)
                End If

                Try
                    Dim dstPath As String = dstFolderPath & Path.DirectorySeparatorChar & item.SubItems.Item(0).Text & Module1.DecryptString("", 9) & item.SubItems.Item(6).Text
                    ' File.Move throws if a file already has the destination name, and the inner
                    ' catch then keeps subitem 5 unchanged.
                    File.Move(srcPath, dstPath)
                    ' Subitem 5 is updated only after a successful move so it keeps pointing at
                    ' where the file really is.
                    item.SubItems.Item(5).Text = dstPath
                Catch moveEx As Exception
                    ErrorLogger.LogException(moveEx)
                End Try
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Scans one folder for the enabled state and then for the disabled state; each half has its
    ''' own try so a failure in one does not stop the other.
    ''' </summary>
    Public Sub ScanUserFolders(ByVal suppressCount As Boolean)
        Dim enabledFolder As String
        Dim startupFiles As String()

        Try
            ' CStr is needed because ResolveLocation returns Object; this location is expected to
            ' resolve to a folder path string.
            enabledFolder = CStr(ResolveLocation(Module1.DecryptString("", 19), True))
            If Directory.Exists(enabledFolder) Then
                ' The second argument is a search pattern, so only matching files become entries.
                startupFiles = Directory.GetFiles(enabledFolder, Module1.DecryptString("", 19))
                AddFileEntries(startupFiles, True, Module1.DecryptString("", 19), suppressCount)
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try

        Dim disabledFolder As String
        Try
            disabledFolder = CStr(ResolveLocation(Module1.DecryptString("", 19), False))
            If Directory.Exists(disabledFolder) Then
                startupFiles = Directory.GetFiles(disabledFolder, Module1.DecryptString("", 19))
                AddFileEntries(startupFiles, False, Module1.DecryptString("", 19), suppressCount)
            End If
        Catch ex2 As Exception
            ErrorLogger.LogException(ex2)
        End Try
    End Sub

    ''' <summary>
    ''' Same two-pass pattern as ScanUserFolders, for a second location and its own file pattern.
    ''' </summary>
    Public Sub ScanStartupFolders(ByVal suppressCount As Boolean)
        Dim enabledFolder As String
        Dim startupFiles As String()

        Try
            enabledFolder = CStr(ResolveLocation(Module1.DecryptString("", 4), True))
            If Directory.Exists(enabledFolder) Then
                startupFiles = Directory.GetFiles(enabledFolder, Module1.DecryptString("", 4))
                AddFileEntries(startupFiles, True, Module1.DecryptString("", 4), suppressCount)
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try

        Dim disabledFolder As String
        Try
            disabledFolder = CStr(ResolveLocation(Module1.DecryptString("", 4), False))
            If Directory.Exists(disabledFolder) Then
                startupFiles = Directory.GetFiles(disabledFolder, Module1.DecryptString("", 4))
                AddFileEntries(startupFiles, False, Module1.DecryptString("", 4), suppressCount)
            End If
        Catch ex2 As Exception
            ErrorLogger.LogException(ex2)
        End Try
    End Sub

    ''' <summary>
    ''' Tells the debugger to step over this method, whose MainModule reads throw often for
    ''' processes that cannot be inspected.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub CollectProcessNames()
        Dim index As Integer = 0

        Try
            Dim processes As Process() = Process.GetProcesses
            Application.DoEvents()

            For Each runningProcess As Process In processes
                Try
                    Application.DoEvents()
                    ' The slot is made before the name is read, and index only moves on after a
                    ' slot is filled, so a failed process leaves its slot to be reused by the next
                    ' one.
                    ReDim Preserve _processNames(index)
                    Try
                        ' Processes with these two names keep their process name without a
                        ' MainModule read.
                        If runningProcess.ProcessName = Module1.DecryptString("", 18) OrElse runningProcess.ProcessName = Module1.DecryptString("", 18) Then
                            _processNames(index) = runningProcess.ProcessName
                        Else
                            ' Module names include the extension, for example notepad.exe, while
                            ' process names do not; IsKnownName compares both forms.
                            _processNames(index) = runningProcess.MainModule.ModuleName
                        End If
                    Catch moduleEx As Exception
                        ' MainModule throws for processes that cannot be inspected, so the process
                        ' name is used instead.
                        _processNames(index) = runningProcess.ProcessName
                        ErrorLogger.LogException(moduleEx)
                    End Try
                    index += 1
                Catch itemEx As Exception
                    ErrorLogger.LogException(itemEx)
                End Try
            Next
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each of these methods scans one registry location twice: once as enabled entries and once as
    ''' disabled ones, each pass with its own key and location text.
    ''' </summary>
    Public Sub ApplyLocalMachineKeysA(ByVal suppressCount As Boolean)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 19), True, Module1.DecryptString("", 19), suppressCount)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 19), False, Module1.DecryptString("", 19), suppressCount)
    End Sub

    Public Sub ApplyLocalMachineKeysB(ByVal suppressCount As Boolean)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 1), True, Module1.DecryptString("", 1), suppressCount)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 1), False, Module1.DecryptString("", 1), suppressCount)
    End Sub

    Public Sub ApplyLocalMachineKeysC(ByVal suppressCount As Boolean)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 2), True, Module1.DecryptString("", 2), suppressCount)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 2), False, Module1.DecryptString("", 2), suppressCount)
    End Sub

    Public Sub ApplyLocalMachineKeysD(ByVal suppressCount As Boolean)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 11), True, Module1.DecryptString("", 11), suppressCount)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 11), False, Module1.DecryptString("", 11), suppressCount)
    End Sub

    ''' <summary>
    ''' Runs three full scans, then two filtered scans that add only selected value names.
    ''' </summary>
    Public Sub ApplyLocalMachineKeysAll(ByVal suppressCount As Boolean)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 0), True, Module1.DecryptString("", 0), suppressCount)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 0), False, Module1.DecryptString("", 0), suppressCount)

        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 0), True, Module1.DecryptString("", 0), suppressCount)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 0), False, Module1.DecryptString("", 0), suppressCount)

        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 0), True, Module1.DecryptString("", 0), suppressCount)
        ScanRegistryKey(Registry.LocalMachine, Module1.DecryptString("", 0), False, Module1.DecryptString("", 0), suppressCount)

        ScanRegistryKeyFiltered(Registry.LocalMachine, Module1.DecryptString("", 0), True, Module1.DecryptString("", 0), suppressCount)
        ScanRegistryKeyFiltered(Registry.LocalMachine, Module1.DecryptString("", 0), False, Module1.DecryptString("", 0), suppressCount)
    End Sub

    ''' <summary>
    ''' Same pairing as the machine-wide scans, under the current user's hive.
    ''' </summary>
    Public Sub ApplyCurrentUserKeysA(ByVal suppressCount As Boolean)
        ScanRegistryKey(Registry.CurrentUser, Module1.DecryptString("", 5), True, Module1.DecryptString("", 5), suppressCount)
        ScanRegistryKey(Registry.CurrentUser, Module1.DecryptString("", 5), False, Module1.DecryptString("", 5), suppressCount)
    End Sub

    Public Sub ApplyCurrentUserKeysB(ByVal suppressCount As Boolean)
        ScanRegistryKey(Registry.CurrentUser, Module1.DecryptString("", 16), True, Module1.DecryptString("", 16), suppressCount)
        ScanRegistryKey(Registry.CurrentUser, Module1.DecryptString("", 16), False, Module1.DecryptString("", 16), suppressCount)
    End Sub

    Public Sub ApplyCurrentUserKeysAll(ByVal suppressCount As Boolean)
        ScanRegistryKey(Registry.CurrentUser, Module1.DecryptString("", 5), True, Module1.DecryptString("", 5), suppressCount)
        ScanRegistryKey(Registry.CurrentUser, Module1.DecryptString("", 5), False, Module1.DecryptString("", 5), suppressCount)

        ScanRegistryKey(Registry.CurrentUser, Module1.DecryptString("", 5), True, Module1.DecryptString("", 5), suppressCount)
        ScanRegistryKey(Registry.CurrentUser, Module1.DecryptString("", 5), False, Module1.DecryptString("", 5), suppressCount)

        ScanRegistryKey(Registry.CurrentUser, Module1.DecryptString("", 5), True, Module1.DecryptString("", 5), suppressCount)
        ScanRegistryKey(Registry.CurrentUser, Module1.DecryptString("", 5), False, Module1.DecryptString("", 5), suppressCount)

        ScanRegistryKeyFiltered(Registry.CurrentUser, Module1.DecryptString("", 5), True, Module1.DecryptString("", 5), suppressCount)
        ScanRegistryKeyFiltered(Registry.CurrentUser, Module1.DecryptString("", 5), False, Module1.DecryptString("", 5), suppressCount)
    End Sub

    ''' <summary>
    ''' Opens the subkey read-only and adds one entry per value name; a missing subkey simply adds
    ''' nothing.
    ''' </summary>
    Private Sub ScanRegistryKey(ByVal root As RegistryKey, ByVal subKey As String, ByVal enabled As Boolean, ByVal location As String, ByVal suppressCount As Boolean)
        Try
            Dim key As RegistryKey = root.OpenSubKey(subKey)
            If key Is Nothing Then
                Return
            End If
            For Each valueName As String In key.GetValueNames
                AddRegistryEntry(key, valueName, enabled, location, suppressCount)
            Next
            ' Reached only when every value was added without the loop throwing, since
            ' AddRegistryEntry catches its own errors.
            key.Close()
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Like ScanRegistryKey but adds only values whose lower-cased name equals one of two names,
    ''' and it catches errors per value so one bad value does not stop the rest.
    ''' </summary>
    Private Sub ScanRegistryKeyFiltered(ByVal root As RegistryKey, ByVal subKey As String, ByVal enabled As Boolean, ByVal location As String, ByVal suppressCount As Boolean)
        Dim key As RegistryKey
        Try
            key = root.OpenSubKey(subKey)
        Catch ex As Exception
            ErrorLogger.LogException(ex)
            Return
        End Try
        If key IsNot Nothing Then
            Try
                For Each valueName As String In key.GetValueNames
                    Try
                        ' The value name is lower-cased before comparing, so the mixed-case name
                        ' Xy matches a target written as xy.
                        If valueName.ToLower = Module1.DecryptString("", 2) OrElse valueName.ToLower = Module1.DecryptString("", 2) Then
                            AddRegistryEntry(key, valueName, enabled, location, suppressCount)
                        End If
                    Catch valueEx As Exception
                        ErrorLogger.LogException(valueEx)
                    End Try
                Next
            Catch listEx As Exception
                ErrorLogger.LogException(listEx)
                ' Returning here skips the Close below when enumerating the value names fails.
                Return
            End Try
            key.Close()
        End If
    End Sub

    ''' <summary>
    ''' True when fileName matches a running process, or is contained in one of the extra names; an
    ''' empty name is always False.
    ''' </summary>
    Private Function IsKnownName(ByVal fileName As String) As Boolean
        If fileName <> "" Then
            Try
                For Each processName As String In _processNames
                    ' Compares trimmed, upper-cased names with and without the extension, so
                    ' process notepad matches file NOTEPAD.EXE through
                    ' GetFileNameWithoutExtension.
                    If Trim(processName).ToUpper = Trim(fileName).ToUpper OrElse Trim(processName).ToUpper = Path.GetFileNameWithoutExtension(fileName).ToUpper Then
                        Return True
                    End If
                Next
                For Each extraName As String In _extraNames
                    ' InStr returns the 1-based position of fileName inside the extra name, so
                    ' fileName ab inside xaby gives 2 and counts as a match.
                    If InStr(extraName.ToUpper, fileName.ToUpper) <> 0 Then
                        Return True
                    End If
                Next
                Return False
            Catch ex As Exception
                ErrorLogger.LogException(ex)
                Return False
            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Turns one registry value into a row: the raw value goes to slot 1, the executable path
    ''' parsed from it to slot 5, and the row is checked and possibly highlighted according to
    ''' enabled.
    ''' </summary>
    Private Sub AddRegistryEntry(ByVal key As RegistryKey, ByVal valueName As String, ByVal enabled As Boolean, ByVal location As String, ByVal suppressCount As Boolean)
        Dim item As ListViewItem = Nothing
        Dim entryIcon As Icon
        Try
            ' Empty value names, which include a key's default value, add no row.
            If valueName <> "" Then
                _entry(0) = valueName
                ' CStr gives an empty string for a Nothing value, so a missing value resolves to
                ' an empty path below.
                _entry(1) = CStr(key.GetValue(valueName))
                _entry(5) = PathResolver.ResolveExecutablePath(_entry(1))

                ' The same two Translate calls choose between two messages depending on whether
                ' the resolved path exists on disk.
                If _entry(5) = "" OrElse Not PathResolver.FileOrDirectoryExists(_entry(5)) Then
                    _entry(2) = Localizator.[Shared].Translate(Module1.DecryptString("", 9), 1237)
                Else
                    _entry(2) = Localizator.[Shared].Translate(Module1.DecryptString("", 9), 1034)
                End If
                ' Prefixing the location makes subitem 3 carry the text that ResolveLocation
                ' switches on later.
                _entry(3) = Module1.DecryptString("", 9) & location

                ' The known-name check uses only the file name part of the resolved path.
                If IsKnownName(Path.GetFileName(_entry(5))) Then
                    _entry(4) = Localizator.[Shared].Translate(Module1.DecryptString("", 9), 1034)
                Else
                    _entry(4) = Localizator.[Shared].Translate(Module1.DecryptString("", 9), 1237)
                End If
                ' This marker in slot 6 is how DeleteItemFile and MoveItemFile tell registry rows
                ' from file rows.
                _entry(6) = Module1.DecryptString("", 9)
                item = New ListViewItem(_entry)

                If _entry(5) = "" Then
                    ' A Nothing slot keeps _icons aligned with _items even when there is no path
                    ' to take an icon from.
                    _icons.Add(Nothing)
                    item.ImageIndex = 0
                Else
                    entryIcon = IconExtractor.GetFileIcon(_entry(5), IconExtractor.IconSize.Small, "")
                    _icons.Add(entryIcon)
                End If

                item.Checked = enabled
                If enabled Then
                    ' MarkItem reads _entry(1), so it must run here, before the next entry
                    ' overwrites the buffer.
                    MarkItem(item, suppressCount)
                End If
                _items.Add(item)
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns each file from a startup folder into a row, using a shortcut's target when the file is
    ''' a shortcut and the file path itself otherwise.
    ''' </summary>
    Private Sub AddFileEntries(ByVal files As String(), ByVal enabled As Boolean, ByVal location As String, ByVal suppressCount As Boolean)
        Dim item As ListViewItem = Nothing
        Dim entryIcon As Icon
        Try
            For Each fileName As String In files
                Try
                    ' One fixed file name is skipped before any slot of the buffer is written.
                    If Path.GetFileName(fileName).ToLower = Module1.DecryptString("", 13) Then
                        Continue For
                    End If

                    _entry(0) = Path.GetFileNameWithoutExtension(fileName)
                    If Path.GetExtension(fileName).ToLower = Module1.DecryptString("", 13) Then
                        ' For shortcut files the target they point at is what gets resolved and
                        ' compared against the allowed list.
                        _pathInfo = New PathInfo(fileName)
                        _entry(1) = _pathInfo.GetTarget()
                    Else
                        _entry(1) = fileName
                    End If
                    ' Lower-cased extension without its dot, for example Run.BAT gives bat; a file
                    ' with no extension makes Remove throw, so that file is logged and skipped.
                    _entry(6) = Path.GetExtension(fileName).ToLower.Remove(0, 1)
                    _entry(5) = PathResolver.ResolveExecutablePath(_entry(1))

                    ' Same choice of existence message as for registry rows.
                    If _entry(5) = "" OrElse Not PathResolver.FileOrDirectoryExists(_entry(5)) Then
                        _entry(2) = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1237)
                    Else
                        _entry(2) = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1034)
                    End If
                    ' Location text for ResolveLocation, built the same way as in
                    ' AddRegistryEntry.
                    _entry(3) = Module1.DecryptString("", 13) & location

                    If IsKnownName(Path.GetFileName(_entry(5))) Then
                        _entry(4) = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1034)
                    Else
                        _entry(4) = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1237)
                    End If
                    item = New ListViewItem(_entry)

                    ' Unlike the registry version, ImageIndex is left unset here for rows with an
                    ' empty path.
                    If _entry(5) = "" Then
                        _icons.Add(Nothing)
                    Else
                        entryIcon = IconExtractor.GetFileIcon(_entry(5), IconExtractor.IconSize.Small, "")
                        _icons.Add(entryIcon)
                    End If

                    item.Checked = enabled
                    If enabled Then
                        ' Reads slot 1 of the shared buffer, so it must run before the loop moves
                        ' on to the next file.
                        MarkItem(item, suppressCount)
                    End If
                    _items.Add(item)
                Catch fileEx As Exception
                    ErrorLogger.LogException(fileEx)
                    ' A failure in one file skips only that file; the outer catch is for failures
                    ' of the loop itself.
                    Continue For
                End Try
            Next
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Paints the row red on white when an allowed list was loaded and slot 1 of the buffer is not
    ''' one of its lines, which means a new or changed entry since the last report.
    ''' </summary>
    Private Sub MarkItem(ByVal item As ListViewItem, ByVal suppressCount As Boolean)
        Try
            ' Array.IndexOf compares whole strings with case, so a value that differs from a saved
            ' line only by case is still marked.
            If _allowedNames IsNot Nothing AndAlso Array.IndexOf(_allowedNames, _entry(1)) < 0 Then
                item.BackColor = Color.Red
                item.ForeColor = Color.White
                If Not suppressCount Then
                    _skippedCount += 1S
                End If
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the allowed-list file, because append is False, with every current registry value
    ''' and shortcut target, one per line, so the next FileScanner treats what exists now as
    ''' allowed.
    ''' </summary>
    Public Sub WriteReport()
        Dim writer As New StreamWriter(_startupPath & Module1.DecryptString("", 5), False)
        Try
            Try
                ' Twenty keys opened read-only; OpenSubKey returns Nothing for missing keys, which
                ' the loops below skip. Indices 0 to 15 are written in full and 16 to 19 filtered.
                Dim keys As RegistryKey() = New RegistryKey() {
                    Registry.LocalMachine.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.LocalMachine.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.LocalMachine.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.LocalMachine.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.LocalMachine.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.LocalMachine.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.LocalMachine.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.LocalMachine.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.LocalMachine.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.LocalMachine.OpenSubKey(Module1.DecryptString("", 5)),
                    Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", 5))}

                For keyIndex As Byte = 0 To 15
                    If keys(keyIndex) IsNot Nothing Then
                        For Each valueName As String In keys(keyIndex).GetValueNames
                            ' WriteLine with an Object writes its text form, so non-string values
                            ' still produce a line.
                            writer.WriteLine(keys(keyIndex).GetValue(valueName))
                        Next
                    End If
                Next

                For keyIndex As Byte = 16 To 19
                    If keys(keyIndex) IsNot Nothing Then
                        For Each valueName As String In keys(keyIndex).GetValueNames
                            ' Only the same two kinds of value name that ScanRegistryKeyFiltered
                            ' accepts are written from these four keys.
                            If valueName.ToLower = Module1.DecryptString("", 5) OrElse valueName.ToLower = Module1.DecryptString("", 5) Then
                                writer.WriteLine(keys(keyIndex).GetValue(valueName))
                            End If
                        Next
                    End If
                Next
                ' All opened keys are closed before the folder pass, skipping the ones that were
                ' missing.
                For Each key As RegistryKey In keys
                    If key IsNot Nothing Then key.Close()
                Next

                ' The first and third paths replace the user name in the current user's path with
                ' another string, giving a second folder next to each of the user's own.
                Dim folders As String() = {
                    Environment.GetFolderPath(Environment.SpecialFolder.Startup).Replace(Environment.UserName, Module1.DecryptString("", 5)),
                    Environment.GetFolderPath(Environment.SpecialFolder.Startup),
                    (Environment.GetFolderPath(Environment.SpecialFolder.StartMenu) & Module1.DecryptString("", 5)).Replace(Environment.UserName, Module1.DecryptString("", 5)),
                    Environment.GetFolderPath(Environment.SpecialFolder.StartMenu) & Module1.DecryptString("", 5)}

                For folderIndex As Byte = 0 To 3
                    Dim folder As String = folders(folderIndex)
                    If Directory.Exists(folder) Then
                        ' Each matching file is read as a shortcut, and a file that cannot be read
                        ' is logged and skipped without stopping the report.
                        For Each fileName As String In Directory.GetFiles(folder, Module1.DecryptString("", 5))
                            Try
                                _pathInfo = New PathInfo(fileName)
                                writer.WriteLine(_pathInfo.GetTarget())
                            Catch fileEx As Exception
                                ErrorLogger.LogException(fileEx)
                            End Try
                        Next
                    End If
                Next
            Catch ex As Exception
                ErrorLogger.LogException(ex)
            End Try
        Finally
            ' Closing in Finally flushes and releases the file even when a registry read failed
            ' partway, so the file keeps whatever lines were already written.
            writer.Close()
        End Try
    End Sub

End Class
