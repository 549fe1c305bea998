''' <summary>
''' The state of the feature that a PluginInfo shows: its FeatureState makes it on Refresh and drops it on ClearState
''' </summary>
Public Class ToggleFeature
End Class
