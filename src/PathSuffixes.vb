Imports System.ServiceProcess
Imports Microsoft.Win32

''' <summary>
''' Service control for the services page: starts, stops, sets the start type of and deletes a service, by the
''' Hive/Access pair that its callers give; returns the success text, or what went wrong
''' </summary>
Public NotInheritable Class PathSuffixes

    Public Enum Hive
        Machine
        Root
        User
        c
    End Enum

    Public Enum Access
        Read
        Write
        Full
        d
    End Enum

    ' Where the host keeps the services
    Friend Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services\"

    ' The filter of the lists (a query suffix); the service control itself needs none
    Public Shared DefaultKey As String = ""

    Public Shared Function ControlService(ByVal filter As String, ByVal name As String, ByVal action As Hive, ByVal startType As Access) As String
        Try
            Dim service As New ServiceController(name)
            Select Case action
                Case Hive.Machine
                    service.Start()
                Case Hive.Root
                    service.Stop()
                Case Hive.User
                    Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey & service.ServiceName, True)
                        key.SetValue("Start", If(startType = Access.Write, 2, If(startType = Access.d, 3, 4)), RegistryValueKind.DWord)
                    End Using
                Case Hive.c
                    Registry.LocalMachine.DeleteSubKeyTree(ServicesKey & service.ServiceName)
            End Select
            Return Localizator.[Shared].Translate("", 1752)
        Catch ex As Exception
            ErrorLogger.LogException(ex)
            Return ex.Message
        End Try
    End Function

End Class
