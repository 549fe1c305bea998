Namespace Localizator

    ''' <summary>
    ''' Texts of the user interface. No translation table ships, so a text stands as it is given.
    ''' </summary>
    Public NotInheritable Class [Shared]

        Public Shared Function Translate(ByVal text As String, ByVal id As Integer, ByVal ParamArray args As Object()) As String
            If text Is Nothing OrElse args Is Nothing OrElse args.Length = 0 Then Return text
            Return String.Format(text, args)
        End Function

    End Class

End Namespace
