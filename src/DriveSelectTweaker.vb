' Offers the drive letters A to Z that no logical drive uses as a group of boolean choices, of
' which at most one can be true. Values calls LoadDrives lazily on first read, and LoadDrives
' builds one DriveTweaker per free letter, each holding the same shared array.
Imports Interfaces

Public Class DriveSelectTweaker
    Implements ISelectTweaker

    Private mValues() As IBooleanTweaker

    Private ReadOnly Property Name() As String Implements Interfaces.ISelectTweaker.Name
        Get
            Return Localizator.[Shared].Translate("Отключение отладки для дисков:", 1831)
        End Get
    End Property

    Private ReadOnly Property Description() As String Implements Interfaces.ISelectTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Private ReadOnly Property Values() As IBooleanTweaker() Implements Interfaces.ISelectTweaker.Values
        Get
            If Me.mValues Is Nothing Then
                Me.LoadDrives()
            End If
            Return Me.mValues
        End Get
    End Property

    Public Sub LoadDrives()
        Dim drives() As String = Environment.GetLogicalDrives

        Dim freeLetters As New List(Of Char)

        ' Example: with drives C:\ and D:\ present, 24 letters remain; each letter is added, then
        ' removed if a drive string starts with it, compared case-insensitively.
        For code As Integer = AscW("A"c) To AscW("Z"c)
            Dim letter As Char = ChrW(code)
            freeLetters.Add(letter)
            For Each drive As String In drives
                If drive(0).ToString.ToUpper = letter.ToString.ToUpper Then
                    freeLetters.Remove(letter)
                    Exit For
                End If
            Next
        Next

        ' An upper bound of Count - 1 gives Count elements; if all 26 letters are in use, the
        ' array is empty.
        Me.mValues = New DriveTweaker(freeLetters.Count - 1) {}

        Dim index As Integer = 0
        For Each driveLetter As Char In freeLetters
            ' The array's runtime type is DriveTweaker(), so DirectCast succeeds, and every item
            ' shares it as its group while the loop fills its slots.
            Me.mValues(index) = New DriveTweaker(driveLetter, DirectCast(Me.mValues, DriveTweaker()))
            index += 1
        Next
    End Sub

    Private Class DriveTweaker
        Implements IBooleanTweaker

        Private mGroup() As DriveTweaker
        Private mValue As Boolean
        Private mLetter As Char

        Public Sub New(ByVal letter As Char, ByVal group() As DriveTweaker)
            Me.mLetter = letter
            Me.mGroup = group
        End Sub

        Private ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
            Get
                Return Me.mLetter.ToString
            End Get
        End Property

        Private ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
            Get
                Return Localizator.[Shared].Translate("Отключение отладки для диска:", 1832)
            End Get
        End Property

        Private Property Value() As Boolean Implements Interfaces.IBooleanTweaker.Value
            Get
                Return Me.mValue
            End Get
            Set(ByVal value As Boolean)
                ' Clearing the whole group first makes the choices mutually exclusive; setting
                ' False leaves every item cleared.
                For Each item As DriveTweaker In Me.mGroup
                    item.mValue = False
                Next
                Me.mValue = value
            End Set
        End Property
    End Class
End Class
