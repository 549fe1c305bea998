Imports Microsoft.Win32

Namespace RecentCleaner

    ''' <summary>
    ''' The virtual drives that Windows makes again at each start: under the session manager's DOS Devices key, a value
    ''' named after the drive ("X:") holds the folder that it stands for ("\??\C:\folder")
    ''' </summary>
    Public NotInheritable Class VirtualDriveWrapper

        Private Const DosDevicesKey As String = "SYSTEM\CurrentControlSet\Control\Session Manager\DOS Devices"
        Private Const Prefix As String = "\??\"

        ''' <summary>
        ''' The folders of the permanent virtual drives, each ending in "\" as DriveMapper.ResolvePath gives a drive's root
        ''' </summary>
        Public Shared Function GetPermanentVirtualDisk() As List(Of String)
            Dim folders As New List(Of String)
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(DosDevicesKey)
                If key Is Nothing Then Return folders
                For Each name As String In key.GetValueNames()
                    Dim target As String = TryCast(key.GetValue(name), String)
                    If name Like "?:" AndAlso target IsNot Nothing AndAlso target.StartsWith(Prefix) Then
                        folders.Add(target.Substring(Prefix.Length).TrimEnd("\"c) & "\")
                    End If
                Next
            End Using
            Return folders
        End Function

        ''' <summary>
        ''' Makes a drive a permanent virtual drive of a folder, or, with no folder, no longer one
        ''' </summary>
        Public Shared Sub SetPermanentVirtualDisk(ByVal letter As Char, ByVal folder As String)
            Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(DosDevicesKey)
                If folder Is Nothing Then
                    key.DeleteValue(letter & ":", False)
                Else
                    key.SetValue(letter & ":", Prefix & folder.TrimEnd("\"c))
                End If
            End Using
        End Sub

    End Class

End Namespace
