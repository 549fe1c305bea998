Imports System.IO
Imports Microsoft.Win32
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes

''' <summary>
''' Registry functions of the Tasks page: lists the groups of shell task entries kept in registry keys and ini
''' files into the page's tree, deletes them, and makes the entries, folders and options of its setup page.
''' A group's node holds its location (a full key name such as HKEY_CLASSES_ROOT\..., or a file) in the field
''' "Path"; an entry's node holds its name in "Name" and its command in "Exec".
''' </summary>
Public Class RegistryService

    Public Const LocationField As String = "Path"
    ' Where Windows keeps the current user's own class keys, which it shows in HKEY_CLASSES_ROOT
    Private Const UserClasses As String = "Software\Classes\"
    ' The keys of the groups of entries that the tree asked for, shown or not, with their entries key
    Private ReadOnly _groups As New Dictionary(Of String, String)

#Region "Listing"
    ''' <summary>
    ''' Adds the group of the key at keyPath when it is there: one entry per subkey of its entries key, named by the
    ''' subkey's default value, with the command kept under the entry's command key. The table holds the keys of the
    ''' tree's images in the order of their indexes; the locations in it (keys, ini files) are listed as groups too.
    ''' </summary>
    Public Sub AddGroups(ByVal tree As TreeList, ByVal keyPath As String, ByVal entriesKey As String, ByVal commandKey As String, ByVal table() As String, ByVal imageIndex As Integer)
        If tree.SelectImageList IsNot Nothing AndAlso tree.SelectImageList.Images.Count = 0 Then
            For Each imageKey As String In table
                tree.SelectImageList.Images.Add(imageKey, ImageLoader.GetImage(imageKey))
            Next
        End If
        AddKeyGroup(tree, keyPath, entriesKey, commandKey, imageIndex)
        For index As Integer = 0 To table.Length - 1
            If table(index).StartsWith("HKEY_", StringComparison.OrdinalIgnoreCase) Then
                AddKeyGroup(tree, table(index), entriesKey, commandKey, index)
            ElseIf table(index).EndsWith(".ini", StringComparison.OrdinalIgnoreCase) AndAlso File.Exists(table(index)) AndAlso FindGroup(tree, table(index)) Is Nothing Then
                Dim group As TreeListNode = tree.AppendNode(NodeData(tree, Path.GetFileName(table(index)), table(index), ""), -1, index)
                For Each line As String In File.ReadAllLines(table(index))
                    Dim pair() As String = line.Split(New Char() {"="c}, 2)
                    If pair.Length = 2 AndAlso Not line.TrimStart().StartsWith(";") Then tree.AppendNode(NodeData(tree, pair(0).Trim(), "", pair(1).Trim()), group, index)
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds a group with this caption for the key at keyPath when it is there: one entry per value, with its data.
    ''' </summary>
    Public Sub AddValueGroup(ByVal tree As TreeList, ByVal keyPath As String, ByVal caption As String, ByVal imageIndex As Integer)
        AddValueGroup(tree, keyPath, caption, imageIndex, Nothing)
    End Sub

    ''' <summary>
    ''' Adds a group with this caption that has no location of its own
    ''' </summary>
    Public Sub AddEmptyGroup(ByVal tree As TreeList, ByVal caption As String, ByVal imageIndex As Integer, ByVal images As ImageList)
        tree.AppendNode(NodeData(tree, caption, "", ""), -1, imageIndex)
    End Sub

    ''' <summary>
    ''' Adds a group with this caption for the key at keyPath when it is there. With an image list, the key's values
    ''' name files (one or several in each value): each file is an entry, shown with its icon, added to the list.
    ''' A keyPath that names no key but a value of its parent key (such as a multi-string list of files) lists that value.
    ''' </summary>
    Public Sub AddValueGroup(ByVal tree As TreeList, ByVal keyPath As String, ByVal caption As String, ByVal imageIndex As Integer, ByVal images As ImageList)
        Dim names() As String = Nothing
        Dim key As RegistryKey = OpenKey(keyPath)
        If key Is Nothing AndAlso keyPath.Contains("\") Then
            names = New String() {keyPath.Substring(keyPath.LastIndexOf("\"c) + 1)}
            key = OpenKey(keyPath.Substring(0, keyPath.LastIndexOf("\"c)))
            If key IsNot Nothing AndAlso key.GetValue(names(0)) Is Nothing Then key.Close() : key = Nothing
        End If
        Using key
            If key Is Nothing OrElse FindGroup(tree, keyPath) IsNot Nothing Then Return
            Dim group As TreeListNode = tree.AppendNode(NodeData(tree, caption, keyPath, ""), -1, imageIndex)
            For Each name As String In If(names, key.GetValueNames())
                Dim data As Object = key.GetValue(name)
                For Each item As String In If(TypeOf data Is String(), DirectCast(data, String()), New String() {Convert.ToString(data)})
                    If images Is Nothing Then
                        tree.AppendNode(NodeData(tree, name, "", item), group, imageIndex)
                        Continue For
                    End If
                    Dim icon As Icon = IconExtractor.GetFileIcon(Environment.ExpandEnvironmentVariables(item), IconExtractor.IconSize.Small, "")
                    If icon IsNot Nothing AndAlso Not images.Images.ContainsKey(item) Then images.Images.Add(item, icon)
                    tree.AppendNode(NodeData(tree, Path.GetFileName(item), "", item), group, If(icon Is Nothing, imageIndex, images.Images.IndexOfKey(item)))
                Next
            Next
        End Using
    End Sub

    Private Sub AddKeyGroup(ByVal tree As TreeList, ByVal keyPath As String, ByVal entriesKey As String, ByVal commandKey As String, ByVal imageIndex As Integer)
        If Not _groups.ContainsKey(keyPath) Then _groups.Add(keyPath, entriesKey)
        Using key As RegistryKey = OpenKey(keyPath)
            If key Is Nothing OrElse FindGroup(tree, keyPath) IsNot Nothing Then Return
            Dim group As TreeListNode = tree.AppendNode(NodeData(tree, keyPath.Substring(keyPath.LastIndexOf("\"c) + 1), keyPath, ""), -1, imageIndex)
            Using entries As RegistryKey = key.OpenSubKey(entriesKey)
                If entries Is Nothing Then Return
                For Each name As String In entries.GetSubKeyNames()
                    Using entry As RegistryKey = entries.OpenSubKey(name), command As RegistryKey = entry.OpenSubKey(commandKey)
                        tree.AppendNode(NodeData(tree, entry.GetValue("", name), "", If(command Is Nothing, "", command.GetValue(""))), group, imageIndex)
                    End Using
                Next
            End Using
        End Using
    End Sub

    ' A node's values in the order of the tree's columns
    Private Shared Function NodeData(ByVal tree As TreeList, ByVal name As Object, ByVal location As String, ByVal command As Object) As Object()
        Return tree.Columns.Select(Function(c) If(c.FieldName = "Name", name, If(c.FieldName = LocationField, location, If(c.FieldName = "Exec", command, Nothing)))).ToArray()
    End Function

    Private Shared Function FindGroup(ByVal tree As TreeList, ByVal location As String) As TreeListNode
        Return tree.Nodes.Cast(Of TreeListNode)().FirstOrDefault(Function(n) String.Equals(CStr(n.GetValue(LocationField)), location, StringComparison.OrdinalIgnoreCase))
    End Function
#End Region

#Region "Deleting"
    ''' <summary>
    ''' Deletes the key at this location (a full key name) with its subkeys from root
    ''' </summary>
    Public Sub DeleteKey(ByVal root As RegistryKey, ByVal location As String)
        Dim subPath As String = Nothing
        SplitHive(location, subPath)
        root.DeleteSubKeyTree(subPath, False)
    End Sub

    ''' <summary>
    ''' Deletes a file-based entry: the file at this path
    ''' </summary>
    Public Sub DeleteFile(ByVal path As String)
        If File.Exists(path) Then File.Delete(path)
    End Sub
#End Region

#Region "Setup"
    ''' <summary>
    ''' Adds the entry with this name (its default value), command (the default value of its subkey "command") and
    ''' icon under the key at location, or removes it when it is there. True when the registry changed.
    ''' </summary>
    Public Function ToggleEntry(ByVal location As String, ByVal name As String, ByVal command As String, ByVal icon As String) As Boolean
        Dim subPath As String = Nothing
        Dim root As RegistryKey = SplitHive(location, subPath)
        If root Is Nothing OrElse name = "" Then Return False
        subPath = subPath & "\" & name
        Using existing As RegistryKey = root.OpenSubKey(subPath)
            If existing IsNot Nothing Then
                root.DeleteSubKeyTree(subPath)
                Return True
            End If
        End Using
        Using entry As RegistryKey = root.CreateSubKey(subPath), commandKey As RegistryKey = entry.CreateSubKey("command")
            entry.SetValue("", name)
            entry.SetValue("Icon", icon)
            commandKey.SetValue("", command)
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Installs the extra groups: makes the entries key of each group that the tree asked for and is missing.
    ''' True when one was made.
    ''' </summary>
    Public Function InstallGroups() As Boolean
        Dim made As Boolean = False
        For Each group As KeyValuePair(Of String, String) In _groups
            Dim subPath As String = Nothing
            Dim root As RegistryKey = SplitHive(group.Key, subPath)
            If root Is Nothing Then Continue For
            Using existing As RegistryKey = root.OpenSubKey(subPath & "\" & group.Value)
                If existing IsNot Nothing Then Continue For
            End Using
            root.CreateSubKey(subPath & "\" & group.Value).Close()
            made = True
        Next
        Return made
    End Function

    ''' <summary>
    ''' Whether the extra groups are installed: the tree asked for groups and each has its key
    ''' </summary>
    Public Function AreGroupsInstalled() As Boolean
        Return _groups.Count > 0 AndAlso _groups.Keys.All(Function(location)
                                                                 Using key As RegistryKey = OpenKey(location)
                                                                     Return key IsNot Nothing
                                                                 End Using
                                                             End Function)
    End Function

    ''' <summary>
    ''' Makes the folder at this path. True when it was made.
    ''' </summary>
    Public Function MakeFolder(ByVal folder As String) As Boolean
        Try
            If Directory.Exists(folder) Then Return False
            Directory.CreateDirectory(folder)
            Return True
        Catch ex As Exception
            ErrorLogger.LogException(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Whether the folder at this path is there
    ''' </summary>
    Public Function FolderExists(ByVal folder As String) As Boolean
        Return Directory.Exists(folder)
    End Function

    ' The two options of the setup page, kept in the program's settings under the names of their buttons
    Public Function GetPulsateWallpapers() As Boolean
        Return SettingsStore.GetValue("PulsateWallpapers", False)
    End Function

    Public Sub SetPulsateWallpapers(ByVal value As Boolean)
        SettingsStore.SetValue("PulsateWallpapers", value)
    End Sub

    Public Function GetNoWallpaper() As Boolean
        Return SettingsStore.GetValue("NoWallpaper", False)
    End Function

    Public Sub SetNoWallpaper(ByVal value As Boolean)
        SettingsStore.SetValue("NoWallpaper", value)
    End Sub

    ' The setup chosen with the five buttons of the setup group (in the order of the buttons), kept in the
    ' program's settings; the second one first clears the setup chosen before.
    Public Sub ChooseSetup0()
        SettingsStore.SetValue("SetupWallpapers", 0)
    End Sub

    Public Sub ClearSetup()
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsStore.KeyPath, True)
            If key IsNot Nothing Then key.DeleteValue("SetupWallpapers", False)
        End Using
    End Sub

    Public Sub ChooseSetup1()
        SettingsStore.SetValue("SetupWallpapers", 1)
    End Sub

    Public Sub ChooseSetup2()
        SettingsStore.SetValue("SetupWallpapers", 2)
    End Sub

    Public Sub ChooseSetup3()
        SettingsStore.SetValue("SetupWallpapers", 3)
    End Sub

    Public Sub ChooseSetup4()
        SettingsStore.SetValue("SetupWallpapers", 4)
    End Sub
#End Region

#Region "Keys"
    ' The hive of a full key name, and the rest of the name in subPath
    Private Shared Function SplitHive(ByVal location As String, ByRef subPath As String) As RegistryKey
        Dim parts() As String = location.Split(New Char() {"\"c}, 2)
        subPath = If(parts.Length > 1, parts(1), "")
        Select Case parts(0).ToUpperInvariant()
            Case "HKEY_CLASSES_ROOT" : Return Registry.ClassesRoot
            Case "HKEY_CURRENT_USER" : Return Registry.CurrentUser
            Case "HKEY_LOCAL_MACHINE" : Return Registry.LocalMachine
            Case "HKEY_USERS" : Return Registry.Users
        End Select
        subPath = Nothing
        Return Nothing
    End Function

    ' The key with this full name, read-only; for a class key the current user's own one comes first, as Windows shows them
    Private Shared Function OpenKey(ByVal location As String) As RegistryKey
        Dim subPath As String = Nothing
        Dim root As RegistryKey = SplitHive(location, subPath)
        If root Is Nothing Then Return Nothing
        If root Is Registry.ClassesRoot Then
            Dim own As RegistryKey = Registry.CurrentUser.OpenSubKey(UserClasses & subPath)
            If own IsNot Nothing Then Return own
        End If
        Return root.OpenSubKey(subPath)
    End Function
#End Region

End Class
