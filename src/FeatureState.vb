''' <summary>
''' The holder of a PluginInfo's feature state
''' </summary>
Friend Class FeatureState
    Inherits StateHolder(Of ToggleFeature)
End Class
