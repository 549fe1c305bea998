''' <summary>
''' The program's log of reminders, kept by key
''' </summary>
Public NotInheritable Class AppLog

    ''' <summary>Raised when the matter of a key is done, so that its reminder goes</summary>
    Public Shared Event Done As Action(Of String)

    ''' <summary>Logs that the matter of a key is done (a job was run)</summary>
    Public Shared Sub Write(ByVal key As String)
        RaiseEvent Done(key)
    End Sub

End Class
