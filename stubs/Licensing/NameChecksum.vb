' Stand-in for the outside checksum of a licensee's name, which is not here. Its formula is unknown, so it
' answers a value that no key code (a non-negative number) can equal.
Public Class NameChecksum

    Public Function Compute(ByVal userName As String) As Integer
        Return -1
    End Function

End Class
