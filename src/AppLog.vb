''' <summary>
''' Posts and withdraws the program's notifications on the queue that shows them
''' </summary>
Public Module AppLog

    Public Queue As IWorkQueue

    ''' <summary>Posts a notification</summary>
    Public Sub a(ByVal item As NotificationInfo)
        If Queue IsNot Nothing Then Queue.a(item)
    End Sub

    ''' <summary>Withdraws the notification with this key (the task that it reminds of has run)</summary>
    Public Sub Write(ByVal key As String)
        If Queue IsNot Nothing Then Queue.a(key)
    End Sub

End Module
