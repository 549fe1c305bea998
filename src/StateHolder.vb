''' <summary>
''' Holds one state object of type T: made when it is first asked for, kept until it is dropped
''' </summary>
Public Class StateHolder(Of T As {Class, New})
    Private _state As T

    ''' <summary>
    ''' Returns the state held; with create True it first makes one when none is held
    ''' </summary>
    Public Function GetState(ByVal create As Boolean) As T
        If _state Is Nothing AndAlso create Then _state = New T()
        Return _state
    End Function

    ''' <summary>
    ''' Drops the state held, so that the next GetState(True) makes a new one
    ''' </summary>
    Public Sub DropState()
        _state = Nothing
    End Sub
End Class
