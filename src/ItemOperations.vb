Imports System.Management

' Ends the Windows session so that a change takes effect.
Friend Module ItemOperations

    ' The values are the Win32Shutdown flags.
    Public Enum RebootMode
        Normal = 0
        Restart = 2
    End Enum

    Public Sub SetRebootMode(ByVal mode As RebootMode)
        Try
            Dim osClass As New ManagementClass("Win32_OperatingSystem")
            osClass.Scope.Options.EnablePrivileges = True
            For Each os As ManagementObject In osClass.GetInstances()
                os.InvokeMethod("Win32Shutdown", New Object() {CInt(mode), 0})
            Next
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

End Module
