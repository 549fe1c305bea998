Imports Interfaces

' An on/off option: kept in the settings under a key, or held in memory.
Public Class BooleanTweaker
    Implements IBooleanTweaker

    Private ReadOnly _key As String
    Private ReadOnly _name As String
    Private ReadOnly _description As String
    Private _value As Boolean

    Public Sub New(ByVal settingsKey As String)
        _key = settingsKey
    End Sub

    Public Sub New(ByVal name As String, ByVal description As String, ByVal value As Boolean)
        _name = name
        _description = description
        _value = value
    End Sub

    ' Reads a stored flag; a flag never stored is on.
    Public Shared Function ReadFlag(ByVal settingsKey As String) As Boolean
        Return SettingsStore.GetValue(Of Boolean)(settingsKey, True)
    End Function

    Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            Return _description
        End Get
    End Property

    Public Property Value() As Boolean Implements IBooleanTweaker.Value
        Get
            If _key Is Nothing Then
                Return _value
            End If
            Return ReadFlag(_key)
        End Get
        Set(ByVal value As Boolean)
            If _key Is Nothing Then
                _value = value
            Else
                SettingsStore.SetValue(Of Boolean)(_key, value)
            End If
        End Set
    End Property

End Class
