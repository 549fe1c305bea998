''' <summary>
''' The items of one cleanup source, handed on to show them alone
''' </summary>
Public Class EntryDataEventArgs(Of T)
    Inherits EventArgs

    Public ReadOnly Items As List(Of T)

    Public Sub New(ByVal items As List(Of T))
        Me.Items = items
    End Sub

End Class
