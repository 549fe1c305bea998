Imports Interfaces

''' <summary>
''' A file that a cleanup source found; checked (Value) while it is to be removed
''' </summary>
Public Class FileEntry
    Inherits EventArgs
    Implements IFound, IBooleanTweaker

    Private ReadOnly _path As String
    Private ReadOnly _size As Long
    Private ReadOnly _detail As String
    Private _remove As Boolean = True

    Public Sub New(ByVal path As String, ByVal size As Long, ByVal detail As String)
        _path = path
        _size = size
        _detail = detail
    End Sub

    ''' <summary>Full path of the file (also its key in the list)</summary>
    Public ReadOnly Property FullPath() As String
        Get
            Return _path
        End Get
    End Property

    ''' <summary>Size in bytes</summary>
    Public ReadOnly Property Size() As Long
        Get
            Return _size
        End Get
    End Property

    ''' <summary>Detail: the name of the source that found it</summary>
    Public ReadOnly Property Detail() As String
        Get
            Return _detail
        End Get
    End Property

    ''' <summary>A file is reported once, when the scan finds it</summary>
    Public Function IsNew() As Boolean Implements IFound.IsNew
        Return True
    End Function

    Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return IO.Path.GetFileName(_path)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            Return _path
        End Get
    End Property

    Public Property Value() As Boolean Implements IBooleanTweaker.Value
        Get
            Return _remove
        End Get
        Set(ByVal value As Boolean)
            _remove = value
        End Set
    End Property

End Class
