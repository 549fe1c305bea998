Imports Microsoft.Win32
Imports System.Drawing

Friend Module StartupRegistry

    Public Sub PopulateListViewWithIcons(ByVal A_0 As System.Windows.Forms.ListView, ByVal A_1 As System.Windows.Forms.ImageList)
        Dim listViewItem As System.Windows.Forms.ListViewItem
        For Each listViewItem In A_0.Items
            listViewItem.Checked = IsStartupEnabled(listViewItem.Tag.ToString)
            Dim image As Bitmap = GetProgramIcon(listViewItem.Tag.ToString)
            If image IsNot Nothing Then
                A_1.Images.Add(image)
                listViewItem.ImageIndex = A_1.Images.Count - 1
            End If
        Next
    End Sub

    Private Function GetProgramIcon(ByVal A_0 As String) As Bitmap
        Dim k As Integer = 12
        Try
            Dim registryKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(Module1.DecryptString("", k) & A_0 & Module1.DecryptString("", k))
            Dim str As String = Environment.ExpandEnvironmentVariables(CStr(registryKey.GetValue(String.Empty, String.Empty)))
            Dim separators() As Char = New Char() {","c}
            Dim path As String = str.Split(separators)(0)
            Dim value As Object = registryKey.GetValue(String.Empty, String.Empty)
            registryKey.Close()
            Dim parts As Object = CallByName(value, Module1.DecryptString("", k), CallType.Get, Module1.DecryptString("", k))
            Return IconExtractor.GetIconByResource(path, CShort(parts(1)), False).ToBitmap()
        Catch
        End Try
        Return Nothing
    End Function

    Public Sub SaveCheckedItems(ByVal A_0 As System.Windows.Forms.ListView)
        Dim listViewItem As System.Windows.Forms.ListViewItem
        For Each listViewItem In A_0.Items
            SetStartupEnabled(listViewItem.Tag.ToString, listViewItem.Checked)
        Next
    End Sub

    Public Function IsStartupEnabled(ByVal A_0 As String) As Boolean
        Dim g As Integer = 3
        Try
            If A_0.ToLower = Module1.DecryptString("", g).ToLower Then
                If Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", g)).GetValue(A_0, -1) = 0 Then
                    Return True
                End If
            ElseIf Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", g)).GetValue(A_0, -1) = 0 Then
                Return True
            End If
        Catch
        End Try
        Return False
    End Function

    Public Sub SetStartupEnabled(ByVal A_0 As String, ByVal A_1 As Boolean)
        Dim f As Integer = 5
        Try
            If A_1 Then
                Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", f), True).SetValue(A_0, 0, RegistryValueKind.DWord)
            ElseIf A_0.ToLower = Module1.DecryptString("", f).ToLower Then
                Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", f), True).SetValue(A_0, 1, RegistryValueKind.DWord)
            Else
                Registry.CurrentUser.OpenSubKey(Module1.DecryptString("", f), True).DeleteValue(A_0, False)
            End If
        Catch
        End Try
    End Sub

End Module
