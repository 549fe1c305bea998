''' <summary>
''' Supplies the list of drives that can be picked for shredding a virtual hard disk. Values calls
''' LoadDrives on its first read. LoadDrives gets the entries from DriveMapper, gives each entry the
''' whole array as its Group, and marks entries as current when their directory text equals a disk
''' returned by GetPermanentVirtualDisk.
''' </summary>
Friend Class PermanentDiskSelectTweaker
    Implements Interfaces.ISelectTweaker
    Public Sub New()

    End Sub

#Region "ISelectTweaker"
    Private TweakerList As Interfaces.IBooleanTweaker()

    Private ReadOnly Property Name() As String Implements Interfaces.ISelectTweaker.Name
        Get
            Return Localizator.[Shared].Translate("Shred virtual hard disk", 1840)
        End Get
    End Property

    Private ReadOnly Property Description() As String Implements Interfaces.ISelectTweaker.Description
        Get
            Return Localizator.[Shared].Translate("Shred virtual hard disk from the constructor", 1841)
        End Get
    End Property

    Private ReadOnly Property Values() As Interfaces.IBooleanTweaker() Implements Interfaces.ISelectTweaker.Values
        Get
            ' LoadDrives is public, so calling it again rebuilds the list and drops earlier
            ' IsCurrent marks.
            If TweakerList Is Nothing Then LoadDrives()
            Return TweakerList
        End Get
    End Property

    Public Sub LoadDrives()
        TweakerList = DriveMapper.EnumerateDrives()
        ' Each element must be a SingleStringTweaker, or the cast throws InvalidCastException.
        For Each tw As SingleStringTweaker In TweakerList
            tw.Group = DirectCast(TweakerList, SingleStringTweaker())
        Next

        For Each element As String In RecentCleaner.VirtualDriveWrapper.GetPermanentVirtualDisk()
            For Each twk As SingleStringTweaker In TweakerList
                If element = twk.Directory.ToString() Then
                    twk.IsCurrent = True
                    ' This leaves only the inner loop, so each permanent disk marks at most its
                    ' first matching entry.
                    Exit For
                End If
            Next
        Next

    End Sub
#End Region


End Class
