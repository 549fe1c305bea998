''' <summary>
''' Posts and withdraws the program's notifications on the queue that shows them
''' </summary>
Public Module AppLog

    Public Queue As IWorkQueue

    ''' <summary>Posts a notification</summary>
    Public Sub Notify(ByVal item As NotificationInfo)
        Post(Sub(target) target.Post(item))
    End Sub

    ''' <summary>Withdraws the notification with this key (the task that it reminds of has run)</summary>
    Public Sub Withdraw(ByVal key As String)
        Post(Sub(target) target.Withdraw(key))
    End Sub

    ' The checks run on their own thread: a queue that is a control is changed on the control's thread
    Private Sub Post(ByVal work As Action(Of IWorkQueue))
        Dim target As IWorkQueue = Queue
        Dim control As Control = TryCast(target, Control)
        If target Is Nothing Then Return
        If control Is Nothing OrElse Not control.InvokeRequired Then
            work(target)
            Return
        End If
        Try
            control.BeginInvoke(New MethodInvoker(Sub()
                                                      If Not control.IsDisposed Then work(target)
                                                  End Sub))
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

End Module
