Public Class RegistryScanner


    Public Entries As New List(Of RegistryHiveBackup)

    Private dosDevices As DosDeviceScanner
    Public Sub New()
        ' Without the system's drive map (no kernel32) the hive paths are taken as they are
        Try
            dosDevices = New DosDeviceScanner
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Public Sub LoadEntries()

        Dim url As String()
        Dim value As String
        Try
            Dim Reg As Microsoft.Win32.RegistryKey

            Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\WS\WS")

            url = Reg.GetValueNames
            For z As Integer = 0 To url.Length - 1
                value = Reg.GetValue(url(z)).ToString


                If value.Length > 0 Then


                    Try
                        Dim l As RegistryHiveBackup
                        l = New RegistryHiveBackup(url(z), value, dosDevices)

                        Entries.Add(l)
                    Catch ex As Exception
                        ErrorLogger.LogException(ex)
                    End Try

                End If

            Next
            Reg.Close()

        Catch

        End Try

    End Sub

End Class
