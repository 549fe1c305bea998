''' <summary>
''' Orders notifications by the time they were posted
''' </summary>
Public Class ItemTimeComparer
    Implements IComparer(Of NotificationInfo)

    Public Function Compare(ByVal x As NotificationInfo, ByVal y As NotificationInfo) As Integer Implements IComparer(Of NotificationInfo).Compare
        Return x.Time.CompareTo(y.Time)
    End Function

End Class
