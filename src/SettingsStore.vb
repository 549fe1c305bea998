Imports System.Globalization
Imports Microsoft.Win32

''' <summary>
''' Typed settings of the current user, kept in the registry
''' </summary>
Public NotInheritable Class SettingsStore

    Public Shared ReadOnly KeyPath As String = "Software\" & Application.ProductName

    Public Shared Function GetValue(Of T)(ByVal name As String, ByVal defaultValue As T) As T
        Try
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath)
                Dim value As Object = If(key Is Nothing, Nothing, key.GetValue(name))
                If value Is Nothing Then Return defaultValue
                If GetType(T) Is GetType(DateTime) Then Return CType(CObj(DateTime.Parse(CStr(value), CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind)), T)
                Return CType(Convert.ChangeType(value, GetType(T), CultureInfo.InvariantCulture), T)
            End Using
        Catch ex As Exception
            ErrorLogger.LogException(ex)
            Return defaultValue
        End Try
    End Function

    Public Shared Sub SetValue(Of T)(ByVal name As String, ByVal value As T)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyPath)
            If TypeOf value Is DateTime Then
                key.SetValue(name, CDate(CObj(value)).ToString("o", CultureInfo.InvariantCulture))
            Else
                key.SetValue(name, Convert.ToString(value, CultureInfo.InvariantCulture))
            End If
        End Using
    End Sub

End Class
