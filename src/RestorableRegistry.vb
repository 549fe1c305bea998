Imports Interfaces

' The settings editors that can show their value again and go back to their default.
Friend Module RestorableRegistry

    Friend ReadOnly Restorables As New List(Of IRestorable)

    Public Sub RegisterForm(ByVal item As IRestorable)
        If Not Restorables.Contains(item) Then
            Restorables.Add(item)
        End If
    End Sub

End Module
