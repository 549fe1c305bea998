Friend Module ClipboardHelper

    Public Sub CopyText(ByVal text As String)
        If String.IsNullOrEmpty(text) Then
            Clipboard.Clear()
        Else
            Clipboard.SetText(text)
        End If
    End Sub

End Module
