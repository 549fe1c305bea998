' Reads and writes per-user DWORD values under an HKCU subkey to mark ListView items as enabled,
' each item's Tag being the value name. PopulateListViewWithIcons sets Checked from
' IsStartupEnabled and adds an icon found under HKEY_CLASSES_ROOT, and SaveCheckedItems writes
' each Checked state back through SetStartupEnabled. A stored 0 counts as enabled, and a missing
' value reads as -1, which counts as disabled.
Imports Microsoft.Win32
Imports System.Drawing

Friend Module StartupRegistry

    Public Sub PopulateListViewWithIcons(ByVal list As System.Windows.Forms.ListView, ByVal images As System.Windows.Forms.ImageList)
        Dim listViewItem As System.Windows.Forms.ListViewItem
        For Each listViewItem In list.Items
            listViewItem.Checked = IsStartupEnabled(listViewItem.Tag.ToString)
            Dim image As Bitmap = GetProgramIcon(listViewItem.Tag.ToString)
            If image IsNot Nothing Then
                images.Images.Add(image)
                ' The new image is last in the list, so its index is Count - 1; items without an
                ' icon keep their ImageIndex.
                listViewItem.ImageIndex = images.Images.Count - 1
            End If
        Next
    End Sub

    Private Function GetProgramIcon(ByVal name As String) As Bitmap
        Dim key As Integer = 12
        Try
            Dim registryKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(Module1.DecryptString("", key) & name & Module1.DecryptString("", key))
            Dim str As String = Environment.ExpandEnvironmentVariables(CStr(registryKey.GetValue(String.Empty, String.Empty)))
            ' The default value is split at the first comma: the part before it is the icon file
            ' path.
            Dim path As String = str.Split(","c)(0)
            Dim value As Object = registryKey.GetValue(String.Empty, String.Empty)
            registryKey.Close()
            Dim parts As Object = CallByName(value, Module1.DecryptString("", key), CallType.Get, Module1.DecryptString("", key))
            Return IconExtractor.GetIconByResource(path, CShort(parts(1)), False).ToBitmap()
        Catch
        End Try
        ' Any failure, such as a missing key or a value with no second part, gives Nothing and the
        ' item gets no icon.
        Return Nothing
    End Function

    Public Sub SaveCheckedItems(ByVal list As System.Windows.Forms.ListView)
        Dim listViewItem As System.Windows.Forms.ListViewItem
        For Each listViewItem In list.Items
            SetStartupEnabled(listViewItem.Tag.ToString, listViewItem.Checked)
        Next
    End Sub

    Public Function IsStartupEnabled(ByVal name As String) As Boolean
        Dim key As Integer = 3
        Try
            If name.ToLower = Module1.DecryptString("", key).ToLower Then
                If Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", key)).GetValue(name, -1) = 0 Then
                    Return True
                End If
            ElseIf Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", key)).GetValue(name, -1) = 0 Then
                Return True
            End If
        Catch
        End Try
        Return False
    End Function

    Public Sub SetStartupEnabled(ByVal name As String, ByVal enabled As Boolean)
        Dim key As Integer = 5
        Try
            If enabled Then
                ' Enabling writes 0. Disabling the one name equal to the string from
                ' Module1.DecryptString writes 1, and any other name has its value deleted.
                Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", key), True).SetValue(name, 0, RegistryValueKind.DWord)
            ElseIf name.ToLower = Module1.DecryptString("", key).ToLower Then
                Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", key), True).SetValue(name, 1, RegistryValueKind.DWord)
            Else
                Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", key), True).DeleteValue(name, False)
            End If
        Catch
        End Try
    End Sub

End Module
