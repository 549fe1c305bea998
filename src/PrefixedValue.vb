''' <summary>
''' Maps paths that begin with a key onto a replacement value. The constructor lowercases the key
''' and cuts it at the first NUL character. Expand either replaces a matching key prefix with Value,
''' or matches a numbered fifth segment in both path and key and rebuilds the path from Value plus
''' the later segments. It returns an empty string whenever no rule applies.
''' </summary>
Public Class PrefixedValue
    Public ReadOnly Value As String
    Public ReadOnly _key As String

    Public Sub New(ByVal value As String, ByVal key As String)
        Me.Value = value
        _key = key.ToLower()
        ' Example: "Abc" & ChrW(0) & "x" becomes "abc"; a key that starts with NUL becomes empty.
        For index As Integer = 0 To _key.Length - 1
            If _key.Substring(index, 1)(0) = ChrW(0) Then
                Dim trimmed As String = ""
                If index > 0 Then
                    trimmed = _key.Substring(0, index)
                End If
                _key = trimmed
                Return
            End If
        Next
    End Sub

    Public Function Expand(ByVal path As String) As String
        Dim lowered As String = path.ToLower()
        If lowered.Length >= _key.Length Then
            ' The match ignores case because both sides are lowered, but the appended tail comes
            ' from the original path and keeps its case. The character right after the key is
            ' skipped: for key "ab" and path "ABxCD", the result is Value, the separator string
            ' and "CD".
            If _key = lowered.Substring(0, _key.Length) Then
                If lowered.Length = _key.Length Then Return Value
                Return Value + Module1.DecryptString("", 17) + path.Substring(_key.Length + 1, path.Length - (_key.Length + 1))
            End If
        End If
        If lowered.Length < Module1.DecryptString("", 17).Length Then Return ""
        If _key.Length < Module1.DecryptString("", 17).Length Then Return ""
        If lowered.Substring(0, Module1.DecryptString("", 17).Length) <> Module1.DecryptString("", 17) Then Return ""
        If lowered.Substring(0, Module1.DecryptString("", 17).Length) <> Module1.DecryptString("", 17) Then Return ""
        Try
            Dim separators As Char() = Module1.DecryptString("", 17).ToCharArray()
            ' Index 4 is the fifth segment. Having fewer segments, or a non-numeric suffix,
            ' throws, and the Catch turns that into an empty result.
            Dim part As String = lowered.Split(separators)(4)
            If part.Substring(0, 11) <> Module1.DecryptString("", 17) Then Return ""
            Dim pathNumber As Integer = Integer.Parse(part.Substring(11, part.Length - 11))
            part = _key.Split(separators)(4).ToLower()
            If part.Substring(0, 6) <> Module1.DecryptString("", 17) Then Return ""
            Dim keyNumber As Integer = Integer.Parse(part.Substring(6, part.Length - 6))
            ' The number after the first 11 characters of the path segment must equal the number
            ' after the first 6 characters of the key segment.
            If pathNumber <> keyNumber Then Return ""
            Dim parts As String() = path.Split(separators)
            Dim result As String = Value
            ' Segments from index 5 onward come from the original path, so they keep their case,
            ' and each one is joined to the result with the separator string.
            For index As Integer = 5 To parts.Length - 1
                result = result + Module1.DecryptString("", 17) + parts(index)
            Next
            Return result
        Catch ex As Exception
            ErrorLogger.LogException(ex)
            Return ""
        End Try
    End Function
End Class
