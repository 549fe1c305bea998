Friend Module TextMeasure

    Public Function GetTextWidth(ByVal font As Font, ByVal text As String) As Integer
        Return TextRenderer.MeasureText(text, font).Width
    End Function

End Module
