' Stand-in for the Windows service control manager (System.ServiceProcess), which Mono lacks: the services are
' the subkeys of HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services, where Windows keeps them, by name. Nothing runs:
' Start and Stop change a status that this stand-in keeps, and an automatic service counts as started
' when it is first seen.
Imports Microsoft.Win32

Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        StartPending = 2
        StopPending = 3
        Running = 4
        ContinuePending = 5
        PausePending = 6
        Paused = 7
    End Enum

    Public Class ServiceController

        Private Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services"
        Private Const AutomaticStart As Integer = 2
        Private Const DisabledStart As Integer = 4
        Private Shared ReadOnly statuses As New Dictionary(Of String, ServiceControllerStatus)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property ServiceName As String
        Public ReadOnly Property DisplayName As String

        ' A service by its name or its display name, as Windows finds it.
        Public Sub New(ByVal name As String)
            Dim found As ServiceController = GetServices().FirstOrDefault(Function(s) String.Equals(s.ServiceName, name, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(s.DisplayName, name, StringComparison.OrdinalIgnoreCase))
            If found Is Nothing Then Throw New InvalidOperationException(String.Format("Service {0} was not found on computer '.'.", name))
            ServiceName = found.ServiceName
            DisplayName = found.DisplayName
        End Sub

        Private Sub New(ByVal key As RegistryKey, ByVal name As String)
            ServiceName = name
            Using service As RegistryKey = key.OpenSubKey(name)
                DisplayName = CStr(service.GetValue("DisplayName", name))
            End Using
        End Sub

        Public Shared Function GetServices() As ServiceController()
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey)
                If key Is Nothing Then Return New ServiceController() {}
                Return key.GetSubKeyNames().OrderBy(Function(name) name, StringComparer.OrdinalIgnoreCase).Select(Function(name) New ServiceController(key, name)).ToArray()
            End Using
        End Function

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                If Not statuses.ContainsKey(ServiceName) Then
                    statuses(ServiceName) = If(StartType() = AutomaticStart, ServiceControllerStatus.Running, ServiceControllerStatus.Stopped)
                End If
                Return statuses(ServiceName)
            End Get
        End Property

        Public Sub Start()
            If StartType() = DisabledStart OrElse Status = ServiceControllerStatus.Running Then
                Throw New InvalidOperationException(String.Format("Cannot start service {0} on computer '.'.", ServiceName))
            End If
            statuses(ServiceName) = ServiceControllerStatus.Running
        End Sub

        Public Sub [Stop]()
            If Status = ServiceControllerStatus.Stopped Then
                Throw New InvalidOperationException(String.Format("Cannot stop {0} service on computer '.'.", ServiceName))
            End If
            statuses(ServiceName) = ServiceControllerStatus.Stopped
        End Sub

        Private Function StartType() As Integer
            Return CInt(Registry.GetValue("HKEY_LOCAL_MACHINE\" & ServicesKey & "\" & ServiceName, "Start", AutomaticStart + 1))
        End Function

        ' Windows releases the controller's service manager handle here; this stand-in holds none
        Public Sub Dispose()
        End Sub

    End Class

End Namespace
