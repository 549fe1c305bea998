Public Interface IDisplayItem
    ReadOnly Property Title() As String
    Sub Refresh()
End Interface

Public Interface IStatusNotifier
    Function IsActive() As Boolean
    Sub Start()
    Event Updated As EventHandler
End Interface

Public Interface IToggleable
    Property Enabled() As Boolean
    Sub Apply()
End Interface
