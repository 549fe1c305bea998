Imports System.IO

''' <summary>
''' Conversions of values read from the system
''' </summary>
Public NotInheritable Class ValueConverter

    ''' <summary>A text made fit for a name: trimmed, with the characters that a file name can't hold replaced by "_"</summary>
    Public Shared Function NormalizeString(ByVal text As String) As String
        Dim result As String = text.Trim()
        For Each invalid As Char In Path.GetInvalidFileNameChars()
            result = result.Replace(invalid, "_"c)
        Next
        Return result
    End Function

End Class
