Imports System.Runtime.InteropServices


''' <summary>
''' Maps the logical drives to their MS-DOS device paths
''' </summary>
Public Class DosDeviceScanner
    Private mDrives As ArrayList

    ''' <summary>
    ''' Gets a bitmask representing the currently available disk drives.
    ''' </summary>
    ''' <returns>If the function succeeds, the return value is a bitmask representing the currently available disk drives.</returns>
    ''' <remarks>
    ''' Bit position 0 (the least-significant bit), is drive A; bit position 1, is drive B; bit position 2, is drive C, and so on.
    ''' Bitmask can be 0 if no drives could be fonud.
    ''' </remarks>
    <DllImport("KERNEL32.DLL", EntryPoint:="GetLogicalDrives")> _
    Public Shared Function GetLogicalDrives() As UInteger
    End Function

    ''' <summary>
    ''' The QueryDosDevice function retrieves information about MS-DOS device names.
    ''' The function can obtain the current mapping for a particular MS-DOS device name. The function can also obtain a list of all existing MS-DOS device names.
    ''' </summary>
    ''' <param name="lpDeviceName">MS-DOS device name string specifying the target of the query. The device name cannot have a trailing backslash; for example, use "C:", not "C:\". This parameter can be NULL. In this case, the QueryDosDevice function will store a list of all existing MS-DOS device names into the buffer pointed to by lpTargetPath.</param>
    ''' <param name="lpTargetPath">Pointer to a buffer that will receive the result of the query. The function fills this buffer with one or more null-terminated strings. The final null-terminated string is followed by an additional NULL.
    ''' If lpDeviceName is non-NULL, the function retrieves information about the particular MS-DOS device specified by lpDeviceName. The first null-terminated string stored into the buffer is the current mapping for the device. The other null-terminated strings represent undeleted prior mappings for the device. 
    ''' If lpDeviceName is NULL, the function retrieves a list of all existing MS-DOS device names. Each null-terminated string stored into the buffer is the name of an existing MS-DOS device, for example, \Device\HardDiskVolume1 or \Device\Floppy0.</param>
    ''' <param name="ucchMax">Maximum number of TCHARs that can be stored into the buffer pointed to by lpTargetPath.</param>
    ''' <returns>The return value is the number of TCHARs stored into the buffer pointed to by lpTargetPath.
    ''' The return value is 0 if the function fails. To get extended error information, use the GetLastError function.</returns>
    ''' <remarks>
    ''' As disk drive and other device configurations change on a computer, the mapping of MS-DOS device names can also change. Because of this, it is important to check mapping information at the time that the information will be used. The mapping of MS-DOS device names can change during operating system startup, after loading a new device driver, when attaching or detaching a USB device that mounts a volume, and at other times. For more information about MS-DOS devices, see Defining MS-DOS Devices and Volumes.
    ''' </remarks>
    <DllImport("KERNEL32.DLL", EntryPoint:="QueryDosDeviceW", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Public Shared Function QueryDosDeviceW(ByVal lpDeviceName As String, ByVal lpTargetPath As String, ByVal ucchMax As Integer) As Integer
    End Function

    Public Sub New()
        Dim u As UInteger, i As Integer

        mDrives = New ArrayList

        'get all drives...
        u = GetLogicalDrives()

        If (u = 0) Then
            Throw New Exception("VFS: No logical drives found!")
        Else
            i = 0
            Do While (i < 32)
                Dim j As UInteger
                j = 1UI << (i And &H1F)
                If (j And u) <> 0 Then
                    Dim strDriveLetter As String

                    strDriveLetter = ChrW(65 + i) & ":"
                    AddDrive(strDriveLetter)
                End If
                i += 1
            Loop
        End If
    End Sub

    Private Sub AddDrive(ByVal strDrive As String)
        Dim strVol As String
        Dim nLen As Integer

        strVol = New String(" "c, 256)
        nLen = QueryDosDeviceW(strDrive, strVol, strVol.Length)

        If nLen = 0 Then
            Throw New Exception("VFS: Query path error: " & Marshal.GetLastWin32Error())
        Else
            mDrives.Add(New PrefixedValue(strDrive, strVol))
        End If

    End Sub

    ''' <summary>
    ''' Return the drive letter that belongs to the given device path
    ''' </summary>
    Public Function ResolvePath(ByVal drvName As String) As String
        Dim strDriveLetter As String
        Dim strDrivesFound As String
        Dim i As Integer

        strDriveLetter = ""
        strDrivesFound = ""
        i = 0
        Do
            If ((i >= mDrives.Count)) Then
                Throw New Exception("VFS: Drive Letter: " & drvName & "VFS: Not found in: " & mDrives.Count & strDrivesFound)
            Else
                'get the drive letter
                Dim d As PrefixedValue
                d = CType(mDrives.Item(i), PrefixedValue)
                strDrivesFound += "VFS: Drives found: " & i & "VFS: Drive Letter: " & d._key
                strDriveLetter = d.Expand(drvName)
            End If

            If (strDriveLetter <> "") Then Exit Do
            i += 1
        Loop

        Return strDriveLetter
    End Function
End Class
