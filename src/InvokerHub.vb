''' <summary>
''' Shared event that RaiseHandlers fires, calling every attached parameterless handler in turn.
''' </summary>
Friend Module InvokerHub
    Public Event Invoked As MethodInvoker

    Public Sub RaiseHandlers()
        ' With no handlers attached, RaiseEvent does nothing and throws nothing.
        RaiseEvent Invoked()
    End Sub
End Module
