''' <summary>
''' Collects backup records from the values under the local machine key SOFTWARE\Microsoft\WS\WS
''' into Entries. The constructor tries to build a DosDeviceScanner; if that fails, it logs the
''' error and leaves the scanner Nothing, which LoadEntries still passes to each RegistryHiveBackup.
''' Empty values are skipped, and a record that fails to build is logged and skipped. Any other
''' error, such as a missing key, silently ends the scan. Calling LoadEntries again appends to
''' Entries rather than replacing it.
''' </summary>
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

        Dim valueNames As String()
        Dim value As String
        Try
            Dim Reg As Microsoft.Win32.RegistryKey

            Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\WS\WS")

            valueNames = Reg.GetValueNames
            For z As Integer = 0 To valueNames.Length - 1
                value = Reg.GetValue(valueNames(z)).ToString


                If value.Length > 0 Then


                    Try
                        Entries.Add(New RegistryHiveBackup(valueNames(z), value, dosDevices))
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
