' Finds drive letters that stand for folders and maps paths back to their real location.
' ResolvePath asks Windows for a drive's target through QueryDosDevice, and EnumerateDrives keeps
' each logical drive whose resolved path differs from the drive itself.
Imports System.Runtime.InteropServices

Public Module DriveMapper
    <DllImport("kernel32.dll", EntryPoint:="QueryDosDevice")> _
  Private Function QueryDosDevice(ByVal lpDeviceName As String, ByVal lpTargetPath As System.Text.StringBuilder, ByVal ucchMax As Integer) As UInteger
    End Function

    Public Function EnumerateDrives() As SingleStringTweaker()
        Dim Results As New System.Collections.Generic.List(Of SingleStringTweaker)

        Dim drives() As String = System.Environment.GetLogicalDrives()
        For Each drive In drives
            Dim dosDrive As String = ResolvePath(drive)
            If dosDrive <> drive Then
                ' drive(0) is the drive letter character, e.g. "X" from "X:\".
                Results.Add(New SingleStringTweaker(drive(0), dosDrive))
            End If
        Next

        Return Results.ToArray()
    End Function

    Public Function ResolvePath(ByVal path As String) As String
        If path Is Nothing Then
            Throw New ArgumentNullException("path")
        End If

        If System.IO.Directory.Exists(path) Then
            path = (New System.IO.DirectoryInfo(path)).FullName
        ElseIf System.IO.File.Exists(path) Then
            path = (New System.IO.FileInfo(path)).FullName
        End If

        Dim result As String = path
        Dim driveLetters As New System.Text.StringBuilder(1024)
        ' "X:\" becomes "X:", the device name form that QueryDosDevice expects.
        Dim root As String = System.IO.Path.GetPathRoot(result).Replace("\", String.Empty)
        QueryDosDevice(root, driveLetters, 1024)

        ' Only a "\??\" prefix marks a target that is a DOS path; ordinary volumes return a device
        ' path and leave the result unchanged.
        If driveLetters.ToString().StartsWith("\??\") Then
            Dim dosPath As String = driveLetters.ToString(4, driveLetters.Length - 4)
            ' Example: target "\??\D:\Work" and path "X:\a" give "D:\Work" plus "\a", that is
            ' "D:\Work\a".
            result = dosPath + result.Substring(2)
        End If

        Return result

    End Function

End Module
