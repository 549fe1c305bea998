' Loads a string resource from a native module by loading the library, calling LoadStringA into a
' 300-character StringBuilder, and freeing the library again. A missing library, an absent string
' id or an exception all yield an empty string.
Imports System.Text

Public Class ResourceStringLoader

    Private Declare Ansi Function FreeLibrary Lib "kernel32" (ByVal hModule As IntPtr) As Boolean

    Private Declare Ansi Function LoadLibrary Lib "kernel32" Alias "LoadLibraryA" (ByVal fileName As String) As IntPtr

    Private Declare Ansi Function LoadString Lib "user32" Alias "LoadStringA" (ByVal hInstance As IntPtr, ByVal id As UInteger, ByVal buffer As StringBuilder, ByVal bufferMax As Integer) As Integer

    Public Shared Function LoadResourceString(ByVal szDllName As String, ByVal stringId As Integer) As String
        Dim library As IntPtr = Nothing
        Dim stringBuilder As New StringBuilder(300)

        Try
            library = LoadLibrary(szDllName)
            If library <> IntPtr.Zero Then
                ' LoadString returns the count of characters copied, so zero means the id was not
                ' found; longer text is cut at the buffer capacity.
                If LoadString(library, CUInt(stringId), stringBuilder, stringBuilder.Capacity) > 0 Then
                    FreeLibrary(library)
                    Return stringBuilder.ToString
                End If
            End If
            FreeLibrary(library)
        Catch
        End Try

        Return ""

    End Function

End Class
