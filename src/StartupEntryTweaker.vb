Imports Interfaces

''' <summary>
''' The on/off state of a startup entry's row: switching it moves the entry between its place and its disabled copy
''' </summary>
Public Class StartupEntryTweaker
    Implements IBooleanTweaker

    Private ReadOnly _row As FileEntryPanel

    Public Sub New(ByVal row As FileEntryPanel)
        _row = row
    End Sub

    Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property Value() As Boolean Implements IBooleanTweaker.Value
        Get
            Return _row.Item.Checked
        End Get
        Set(ByVal value As Boolean)
            _row.ActionHandler.MoveItemFile(_row.Item, _row.Item.Checked)
            _row.Item.Checked = value
            _row.SetFilePath(_row.Item.SubItems.Item(5).Text)
        End Set
    End Property

End Class
