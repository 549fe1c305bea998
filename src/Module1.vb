''' <summary>
''' Hidden strings: the cipher texts were removed from the files, so a string is returned as it is.
''' </summary>
Public Module Module1

    Public STR As String = String.Empty

    Public Function DecryptString(ByVal s As String, ByVal key As Integer) As String
        Return s
    End Function

End Module
