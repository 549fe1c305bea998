''' <summary>
''' The version of Windows that the program runs on
''' </summary>
Public NotInheritable Class SystemState

    Private Shared ReadOnly OnWindows As Boolean = Environment.OSVersion.Platform = PlatformID.Win32NT
    Private Shared ReadOnly Version As Version = Environment.OSVersion.Version

    ''' <summary>The name of the system</summary>
    Public Shared Function GetVersionName() As String
        Return Environment.OSVersion.VersionString
    End Function

    ''' <summary>Windows 7 or later</summary>
    Public Shared Function IsWin7OrLater() As Boolean
        Return OnWindows AndAlso Version >= New Version(6, 1)
    End Function

    ''' <summary>Windows XP</summary>
    Public Shared Function IsXP() As Boolean
        Return OnWindows AndAlso Version.Major = 5 AndAlso Version.Minor = 1
    End Function

    ''' <summary>Windows Server 2003 or XP x64</summary>
    Public Shared Function IsServer2003OrXP64() As Boolean
        Return OnWindows AndAlso Version.Major = 5 AndAlso Version.Minor = 2
    End Function

    ''' <summary>Windows Vista</summary>
    Public Shared Function IsVista() As Boolean
        Return OnWindows AndAlso Version.Major = 6 AndAlso Version.Minor = 0
    End Function

End Class
