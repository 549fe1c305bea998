' Reads and writes values under HKEY_CLASSES_ROOT. PopulateList walks the top-level subkeys whose
' names start with a prefix string and follows each one's default value to a class key. It opens a
' subkey under that class key and adds a list row with the extracted icon and the type name from
' GetTypeName. Each row also holds the expanded default and "Content Type" strings.
' TrySetExpandValue, SetExpandValue and RemoveValue write or delete values under subkeys formed by
' appending a string to the given key name.
Imports Microsoft.Win32

Friend NotInheritable Class RegistryHelper
    ''' <summary>
    ''' A missing subkey makes OpenSubKey return Nothing, so SetValue throws. That case and a denied
    ''' write both give False. The value is stored as ExpandString, so environment variables in it
    ''' stay unexpanded.
    ''' </summary>
    Public Shared Function TrySetExpandValue(ByVal t_key As String, ByVal t_value As String) As Boolean

        Try
            Dim iconKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(t_key + Module1.DecryptString("", 6), True)
            iconKey.SetValue("Content Type", t_value, RegistryValueKind.ExpandString)

        Catch ex As Exception
            ErrorLogger.LogException(ex)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Unlike TrySetExpandValue, exceptions reach the caller here, and the unnamed default value is
    ''' written rather than "Content Type".
    ''' </summary>
    Public Shared Sub SetExpandValue(ByVal t_key As String, ByVal t_value As String)
        Dim iconKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(t_key + Module1.DecryptString("", 9), True)
        iconKey.SetValue("", t_value, RegistryValueKind.ExpandString)
    End Sub
    ''' <summary>
    ''' Failures, including a missing subkey or a missing value, are logged and otherwise ignored.
    ''' </summary>
    Public Shared Sub RemoveValue(ByVal t_key As String)
        Try

            Dim iconKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(t_key + Module1.DecryptString("", 12), True)
            iconKey.DeleteValue("Content Type")

        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub
    Public Shared Sub PopulateList(ByVal t_listview As System.Windows.Forms.ListView, ByVal t_imagelist As System.Windows.Forms.ImageList)

        ' The five slots become the row text and subitems in this order: subkey name, type name,
        ' expanded default, class name and expanded Content Type.
        Dim t_values(4) As String
        ' Lets pending UI messages run before the enumeration, which may take a long time.
        Application.DoEvents()
        Dim t_subkeyarray() As String = Registry.ClassesRoot.GetSubKeyNames
        For Each t_subkey As String In t_subkeyarray
            If t_subkey.StartsWith(Module1.DecryptString("", 17)) Then
                Dim t_rootkey As RegistryKey = Registry.ClassesRoot.OpenSubKey(t_subkey)
                If Not t_rootkey Is Nothing Then
                    ' Subkeys without a default value are skipped.
                    Dim t_currentbinding As String = t_rootkey.GetValue("", "").ToString
                    If t_currentbinding <> "" Then
                        ' Any failure for one entry, such as an icon string that cannot be parsed,
                        ' skips only that entry, and the loop continues.
                        Try
                            Dim t_iconkey As RegistryKey
                            t_iconkey = Registry.ClassesRoot.OpenSubKey(t_currentbinding + Module1.DecryptString("", 17))
                            If Not t_iconkey Is Nothing Then
                                Dim t_iconstring As String
                                Dim t_originalicon As String

                                t_iconstring = Environment.ExpandEnvironmentVariables(t_iconkey.GetValue("", "").ToString)
                                t_originalicon = Environment.ExpandEnvironmentVariables(t_iconkey.GetValue("Content Type", "").ToString)
                                If t_iconstring <> "" Then

                                    Dim t_icon As System.Drawing.Icon
                                    ' The first element of ParseShortcutString is used as the
                                    ' resource file and the second as the icon index.
                                    t_icon = IconExtractor.GetIconByResource(IconExtractor.ParseShortcutString(t_iconstring)(0), CInt(IconExtractor.ParseShortcutString(t_iconstring)(1)))
                                    If Not t_icon Is Nothing Then
                                        Dim t_listitem As ListViewItem

                                        t_values(0) = t_subkey
                                        t_values(1) = GetTypeName(t_currentbinding)
                                        t_values(2) = t_iconstring
                                        t_values(3) = t_currentbinding
                                        t_values(4) = t_originalicon
                                        t_listitem = New ListViewItem(t_values)
                                        t_imagelist.Images.Add(t_icon)
                                        ' Each icon is appended and the row points at the last
                                        ' index. This keeps rows and images in step even when the
                                        ' image list already holds images.
                                        t_listitem.ImageIndex = t_imagelist.Images.Count - 1

                                        ' A row turns red only when Content Type is set and
                                        ' differs from the default ignoring case, so "a.ico,1" and
                                        ' "A.ICO,1" keep the normal color.
                                        If t_values(4) <> "" Then
                                            If Environment.ExpandEnvironmentVariables(t_values(2)).ToLower() <> Environment.ExpandEnvironmentVariables(t_values(4)).ToLower() Then
                                                t_listitem.ForeColor = System.Drawing.Color.Red
                                            End If
                                        End If
                                        t_listview.Items.Add(t_listitem)

                                    End If
                                End If
                            End If
                        Catch
                        End Try
                    End If
                End If
            End If
        Next

    End Sub
    Public Shared Function GetTypeName(ByVal t_item As String) As String
        Dim t_key As RegistryKey = Registry.ClassesRoot.OpenSubKey(t_item)
        Dim t_binding As String = t_key.GetValue("Content Type", "").ToString()
        If t_binding <> "" Then
            Dim t_result As String = ""
            Dim t_value As String
            Dim t_index As Integer

            If t_binding.StartsWith("@") Then
                t_binding = t_binding.Remove(0, 1)
            End If
            If InStr(t_binding, ",", CompareMethod.Binary) > 0 Then
                t_value = t_binding.Split(","c)(0)
                t_index = CInt(t_binding.Split(","c)(1))
                If t_index < 0 Then
                    t_index = -t_index
                End If
            Else
                t_value = t_binding
                t_index = 0
            End If

            If t_value <> "" Then
                t_result = ResourceStringLoader.LoadResourceString(t_value, t_index)
                If t_result <> "" Then
                    Return t_result
                End If
            End If
        End If
        Return t_key.GetValue("", "").ToString
    End Function
End Class
