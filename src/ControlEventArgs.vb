''' <summary>
''' Event data carrying the SlidingLabelPanel an event concerns, or Nothing if none was given.
''' </summary>
Public Class ControlEventArgs
    Inherits EventArgs

    Public Sub New()
    End Sub

    Public Sub New(ByVal ownerPanel As SlidingLabelPanel)
        Me.Owner = ownerPanel
    End Sub

    Public Owner As SlidingLabelPanel
End Class
