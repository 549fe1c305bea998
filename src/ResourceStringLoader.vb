Imports System.Text

Public Class ResourceStringLoader

    Private Declare Ansi Function FreeLibrary Lib "kernel32" (ByVal A_0 As IntPtr) As Boolean

    Private Declare Ansi Function LoadLibrary Lib "kernel32" Alias "LoadLibraryA" (ByVal A_0 As String) As IntPtr

    Private Declare Ansi Function LoadString Lib "user32" Alias "LoadStringA" (ByVal A_0 As IntPtr, ByVal A_1 As UInteger, ByVal A_2 As StringBuilder, ByVal A_3 As Integer) As Integer

    Public Shared Function LoadResourceString(ByVal szDllName As String, ByVal wndId As Integer) As String
        Dim result As IntPtr = CType(Nothing, IntPtr)
        Dim stringBuilder As New StringBuilder(300)

        Try
            result = LoadLibrary(szDllName)
            If result <> IntPtr.Zero Then
                If LoadString(result, CUInt(wndId), stringBuilder, stringBuilder.Capacity) > 0 Then
                    FreeLibrary(result)
                    Return stringBuilder.ToString
                End If
            End If
            FreeLibrary(result)
        Catch
        End Try

        Return ""

    End Function

End Class
