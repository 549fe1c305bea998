Imports Interfaces

''' <summary>
''' A virtual drive (a drive letter that stands for a folder) as one option of a choice: the chosen drive is one that
''' Windows makes again at each start, and the other drives of its Group no longer are
''' </summary>
Public Class SingleStringTweaker
    Implements IBooleanTweaker

    Public ReadOnly Letter As Char
    Public ReadOnly Directory As String
    Public Group As SingleStringTweaker()
    Public IsCurrent As Boolean

    Public Sub New(ByVal letter As Char, ByVal directory As String)
        Me.Letter = letter
        Me.Directory = directory
    End Sub

    Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return Letter & ":"
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            Return Directory
        End Get
    End Property

    Public Property Value() As Boolean Implements IBooleanTweaker.Value
        Get
            Return IsCurrent
        End Get
        Set(ByVal value As Boolean)
            For Each drive As SingleStringTweaker In Group
                drive.IsCurrent = False
                RecentCleaner.VirtualDriveWrapper.SetPermanentVirtualDisk(drive.Letter, Nothing)
            Next
            IsCurrent = value
            If value Then RecentCleaner.VirtualDriveWrapper.SetPermanentVirtualDisk(Letter, Directory)
        End Set
    End Property

End Class
