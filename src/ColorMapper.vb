''' <summary>
''' This class keeps a list of categories with their values.
''' Then it returns the color of the category with the highest value.
''' </summary>
Public Class ColorMapper
    Private mCategories As List(Of Category)
    Private mPercents As List(Of Integer)

    Private Sub Init()
        mCategories = New List(Of Category)
        mPercents = New List(Of Integer)
    End Sub

    Public Sub AddEntry(ByVal category As Category, ByVal percent As Integer)
        If (mCategories Is Nothing) Then Init()

        mCategories.Add(category)
        mPercents.Add(percent)

    End Sub

    ''' <summary>
    ''' Returns the color of the entry with the highest value.
    ''' The first of several equal highest values wins.
    ''' With no entries the color of the first category is returned.
    ''' </summary>
    Public Function GetDominantColor() As System.Drawing.Color
        Dim highest As Integer
        Dim highestIndex As Integer

        If (mCategories Is Nothing) Then
            Return ToColor(Category.First)
        Else
            highest = mPercents(0)
            highestIndex = 0

            For i As Integer = 1 To mPercents.Count - 1
                If (highest < mPercents(i)) Then
                    highest = mPercents(i)
                    highestIndex = i
                End If
            Next

            Return ToColor(mCategories(highestIndex))
        End If
    End Function

    ''' <summary>
    ''' Returns the shade that represents the target level.
    ''' </summary>
    Public Shared Function ToColor(ByVal target As Category) As System.Drawing.Color
        Select Case target
            Case Category.First : Return AppTheme.WindowBackColor
            Case Category.Second : Return Drawing.Color.Green
            Case Category.Third : Return Drawing.Color.Blue
            Case Category.Fourth : Return Drawing.Color.Gray
            Case Category.Fifth : Return Drawing.Color.Red
            Case Category.Sixth : Return Drawing.Color.YellowGreen
            Case Category.Seventh : Return Drawing.Color.Yellow
            Case Category.Eighth : Return AppTheme.WindowBackColor

            Case Else : Throw New Exception(Localizator.[Shared].Translate("unkn optimization status: ", 1261))
        End Select
    End Function

End Class
