Imports System.Runtime.InteropServices
Imports System.Text

' Icons of files and of "file,index" resources, and the shell's icon picker.
Friend Module IconExtractor

    Public Enum IconSize
        Small
        Large
    End Enum

    <DllImport("shell32.dll", CharSet:=CharSet.Unicode)>
    Private Function ExtractIconEx(ByVal file As String, ByVal index As Integer, ByVal large As IntPtr(), ByVal small As IntPtr(), ByVal count As Integer) As Integer
    End Function

    <DllImport("shell32.dll", CharSet:=CharSet.Unicode)>
    Private Function PickIconDlg(ByVal owner As IntPtr, ByVal file As StringBuilder, ByVal capacity As Integer, ByRef index As Integer) As Integer
    End Function

    <DllImport("user32.dll")>
    Private Function DestroyIcon(ByVal handle As IntPtr) As Boolean
    End Function

    ' The icon the shell shows for a file (the last argument is always "" in the callers).
    Public Function GetFileIcon(ByVal path As String, ByVal size As IconSize, ByVal unused As String) As Icon
        Try
            If Not IO.File.Exists(path) Then
                Return Nothing
            End If
            Dim fileIcon As Icon = Icon.ExtractAssociatedIcon(path)
            If size = IconSize.Small Then
                Return New Icon(fileIcon, SystemInformation.SmallIconSize)
            End If
            Return fileIcon
        Catch ex As Exception
            ErrorLogger.LogException(ex)
            Return Nothing
        End Try
    End Function

    ' The icon at an index of a file's resources; the file's own icon where the shell can't be asked.
    Public Function GetIconByResource(ByVal file As String, ByVal index As Integer, Optional ByVal large As Boolean = True) As Icon
        file = Environment.ExpandEnvironmentVariables(file)
        Try
            Dim largeIcons(0) As IntPtr
            Dim smallIcons(0) As IntPtr
            If ExtractIconEx(file, index, largeIcons, smallIcons, 1) > 0 Then
                Dim result As Icon = DirectCast(Icon.FromHandle(If(large, largeIcons(0), smallIcons(0))).Clone(), Icon)
                DestroyIcon(largeIcons(0))
                DestroyIcon(smallIcons(0))
                Return result
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
        Return GetFileIcon(file, If(large, IconSize.Large, IconSize.Small), "")
    End Function

    ' Splits "file,index" into {file, index}; the index is "0" when there is none.
    Public Function ParseShortcutString(ByVal location As String) As String()
        Dim comma As Integer = location.LastIndexOf(","c)
        If comma < 0 Then
            Return New String() {location.Trim().Trim(""""c), "0"}
        End If
        Return New String() {location.Substring(0, comma).Trim().Trim(""""c), location.Substring(comma + 1).Trim()}
    End Function

    ' The shell's icon picker: returns non-zero when the user chose an icon (file and index come back).
    Public Function PickIcon(ByVal owner As IntPtr, ByVal file As StringBuilder, ByVal capacity As Integer, ByRef index As Integer) As Integer
        Try
            Return PickIconDlg(owner, file, capacity, index)
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
            Return 0
        End Try
    End Function

End Module
