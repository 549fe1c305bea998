''' <summary>
''' A display item that gives translated title and caption text and passes refresh and clear
''' requests to a private FeatureState.
''' </summary>
Friend Class PluginInfo
  Implements IDisplayItem
  ''' <summary>
  ''' This is created once per object, so Refresh and ClearState act on the same state.
  ''' </summary>
  Private ReadOnly _state As New FeatureState

  Public ReadOnly Property Caption() As String
    Get
      Return Localizator.[Shared].Translate(DecryptString("", 19), 1884)
    End Get
  End Property

  Public ReadOnly Property Title() As String Implements IDisplayItem.Title
    Get
      Return Localizator.[Shared].Translate(DecryptString("", 12), 1885)
    End Get
  End Property

  Public Sub Refresh() Implements IDisplayItem.Refresh
    _state.GetState(True)
  End Sub

  Public Sub ClearState()
    _state.DropState()
  End Sub
End Class
