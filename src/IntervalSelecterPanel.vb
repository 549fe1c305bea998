''' <summary>
''' The editor of an interval setting; IIntervalSelecter names no member, so the panel only keeps the selecter that it shows
''' </summary>
Public Class IntervalSelecterPanel
    Inherits UserControl

    Private _selecter As Interfaces.IIntervalSelecter

    Public Sub SetSelecter(ByVal selecter As Interfaces.IIntervalSelecter)
        _selecter = selecter
    End Sub

End Class
