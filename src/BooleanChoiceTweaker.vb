''' <summary>
''' Offers a fixed three-way choice as an ISelectTweaker: the constructor builds three
''' BooleanTweaker entries whose names and descriptions come from Localizator.Shared, and Values
''' returns that same array to every caller.
''' </summary>
Friend Class BooleanChoiceTweaker
    Implements Interfaces.ISelectTweaker

    Private m_Values As Interfaces.IBooleanTweaker()

    Public Sub New()
        ' Upper bound 2 gives three slots; each entry takes a name text, a description text and
        ' its starting value.
        Dim items(2) As Interfaces.IBooleanTweaker
        items(0) = New BooleanTweaker(Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1262), Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1263), False)
        ' Only this second entry starts as True, so it is the one initially on.
        items(1) = New BooleanTweaker(Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1264), Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1265), True)
        items(2) = New BooleanTweaker(Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1266), Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1267), False)
        Me.m_Values = items
    End Sub

    Private ReadOnly Property Name() As String Implements Interfaces.ISelectTweaker.Name
        Get
            Return Localizator.[Shared].Translate(Module1.DecryptString("", 11), 1268)
        End Get
    End Property

    Private ReadOnly Property Description() As String Implements Interfaces.ISelectTweaker.Description
        Get
            ' The group itself has no description text.
            Return Nothing
        End Get
    End Property

    Private ReadOnly Property Values() As Interfaces.IBooleanTweaker() Implements Interfaces.ISelectTweaker.Values
        Get
            Return m_Values
        End Get
    End Property
End Class
