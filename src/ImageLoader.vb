Imports System.Reflection

''' <summary>
''' Pictures kept as resources of an assembly; a picture that is not there is a blank one
''' </summary>
Public Module ImageLoader

    Public Function GetImage(ByVal name As String) As Image
        Return GetImage(GetType(ImageLoader).Assembly, name)
    End Function

    Public Function GetImage(ByVal asm As Assembly, ByVal name As String) As Image
        Dim resource As String = asm.GetManifestResourceNames().FirstOrDefault(Function(n) name <> String.Empty AndAlso n.EndsWith(name, StringComparison.OrdinalIgnoreCase))
        If resource Is Nothing Then Return New Bitmap(16, 16)
        Return Image.FromStream(asm.GetManifestResourceStream(resource))
    End Function

    Public Function GetIcon(ByVal name As String) As Icon
        Return Icon.FromHandle(DirectCast(GetImage(name), Bitmap).GetHicon())
    End Function

End Module
