''' <summary>
''' A queue that shows the program's notifications
''' </summary>
Public Interface IWorkQueue
    ''' <summary>Posts a notification</summary>
    Sub Post(ByVal item As NotificationInfo)
    ''' <summary>Withdraws the notifications with this key</summary>
    Sub Withdraw(ByVal key As String)
    ''' <summary>Withdraws every notification shown</summary>
    Sub WithdrawAll()
    ''' <summary>Hides the notifications with this key</summary>
    Sub Hide(ByVal key As String)
End Interface
