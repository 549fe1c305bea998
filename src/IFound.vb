''' <summary>
''' An item that a scan reports: new, or an update of one reported before
''' </summary>
Public Interface IFound
    Function IsNew() As Boolean
End Interface
