''' <summary>
''' A queue that shows the program's notifications
''' </summary>
Public Interface IWorkQueue
    ''' <summary>Posts a notification</summary>
    Sub a(ByVal item As NotificationInfo)
    ''' <summary>Withdraws the notifications with this key</summary>
    Sub a(ByVal key As String)
    ''' <summary>Withdraws every notification shown</summary>
    Sub a()
    ''' <summary>Hides the notifications with this key</summary>
    Sub b(ByVal key As String)
End Interface
