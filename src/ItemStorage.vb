Imports Microsoft.Win32

' The custom names and icons of the desktop items (ItemListPanel), kept where the shell reads them: a shell
' item's name and icons under the user's Explorer\CLSID\{item} key (an icon pair, such as a full and an empty
' bin, by its value name), a shell icon under Shell Icons by its index. A reset deletes the value, so that
' the shell shows its default again. Icons are "file,index" values.
Friend NotInheritable Class ItemStorage

    Private Const ItemsKey As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\"
    Private Const ShellIconsKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Icons"

    ' The custom name of an item, "" when it has none
    Public Shared Function ReadName(ByVal path As String) As String
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(ItemsKey & path)
            If key Is Nothing Then Return ""
            Return CStr(key.GetValue("", ""))
        End Using
    End Function

    ' The custom shell icon {file, index} of an icon index, Nothing when it has none
    Public Shared Function ReadShellIcon(ByVal shellIconIndex As String) As String()
        Return ReadIcon(Registry.LocalMachine, ShellIconsKey, shellIconIndex)
    End Function

    ' The custom icon {file, index} of an item, Nothing when it has none
    Public Shared Function ReadItemIcon(ByVal id As String, ByVal path As String) As String()
        Return ReadIcon(Registry.CurrentUser, ItemsKey & path & "\DefaultIcon", id)
    End Function

    ' Stores the icon of the item called name
    Public Shared Sub StoreIcon(ByVal name As String, ByVal path As String, ByVal shellIconIndex As String, ByVal id As String, ByVal iconFile As String, ByVal iconIndex As String)
        Try
            If shellIconIndex <> "" Then
                WriteValue(Registry.LocalMachine, ShellIconsKey, shellIconIndex, iconFile & "," & iconIndex)
            Else
                WriteValue(Registry.CurrentUser, ItemsKey & path & "\DefaultIcon", id, iconFile & "," & iconIndex)
            End If
        Catch ex As Exception
            ErrorLogger.Log(name, ex)
            Notifier.ShowError(ex.Message)
        End Try
    End Sub

    ' Stores the name of an item
    Public Shared Sub StoreName(ByVal path As String, ByVal name As String)
        Try
            WriteValue(Registry.CurrentUser, ItemsKey & path, "", name)
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    ' Gives an item its default icon back
    Public Shared Sub ResetIcon(ByVal path As String, ByVal shellIconIndex As String, ByVal id As String)
        If shellIconIndex <> "" Then
            DeleteValue(Registry.LocalMachine, ShellIconsKey, shellIconIndex)
        Else
            DeleteValue(Registry.CurrentUser, ItemsKey & path & "\DefaultIcon", id)
        End If
    End Sub

    ' Gives an item its default name back
    Public Shared Sub ResetName(ByVal path As String)
        DeleteValue(Registry.CurrentUser, ItemsKey & path, "")
    End Sub

    Private Shared Function ReadIcon(ByVal root As RegistryKey, ByVal keyPath As String, ByVal valueName As String) As String()
        Using key As RegistryKey = root.OpenSubKey(keyPath)
            If key Is Nothing Then Return Nothing
            Dim value As String = CStr(key.GetValue(valueName, ""))
            If value = "" Then Return Nothing
            Return IconExtractor.ParseShortcutString(value)
        End Using
    End Function

    Private Shared Sub WriteValue(ByVal root As RegistryKey, ByVal keyPath As String, ByVal valueName As String, ByVal value As String)
        Using key As RegistryKey = root.CreateSubKey(keyPath)
            key.SetValue(valueName, value, RegistryValueKind.ExpandString)
        End Using
    End Sub

    Private Shared Sub DeleteValue(ByVal root As RegistryKey, ByVal keyPath As String, ByVal valueName As String)
        Try
            Using key As RegistryKey = root.OpenSubKey(keyPath, True)
                If key IsNot Nothing Then key.DeleteValue(valueName, False)
            End Using
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

End Class
