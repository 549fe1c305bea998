Friend Class BooleanChoiceTweaker
    Implements Interfaces.ISelectTweaker

    Private m_Values As Interfaces.IBooleanTweaker()

    Public Sub New()
        Dim items(2) As Interfaces.IBooleanTweaker
        items(0) = New BooleanTweaker(Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1262, New Object() {}), Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1263, New Object() {}), False)
        items(1) = New BooleanTweaker(Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1264, New Object() {}), Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1265, New Object() {}), True)
        items(2) = New BooleanTweaker(Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1266, New Object() {}), Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1267, New Object() {}), False)
        Me.m_Values = items
    End Sub

    Private ReadOnly Property Name() As String Implements Interfaces.ISelectTweaker.Name
        Get
            Return Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1268, New Object() {})
        End Get
    End Property

    Private ReadOnly Property Description() As String Implements Interfaces.ISelectTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Private ReadOnly Property Values() As Interfaces.IBooleanTweaker() Implements Interfaces.ISelectTweaker.Values
        Get
            Return m_Values
        End Get
    End Property
End Class
