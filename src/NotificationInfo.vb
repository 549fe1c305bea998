''' <summary>
''' A notification that the program posts through AppLog: a reminder, a recommendation or a warning, with an optional action
''' </summary>
Public Class NotificationInfo

    ''' <summary>Key: a newer notification with the same key replaces this one</summary>
    Public ReadOnly Key As String
    Public ReadOnly Kind As NotificationKind
    Public ReadOnly Title As String
    Public ReadOnly Text As String
    Public ReadOnly ActionText As String
    Public ReadOnly Action As MethodInvoker
    Public ReadOnly Time As DateTime = DateTime.Now
    ''' <summary>Whether the user may hide it</summary>
    Public ReadOnly CanHide As Boolean = True
    ''' <summary>When it expires</summary>
    Public ReadOnly ExpiryTime As DateTime = DateTime.MaxValue

    Public Sub New(ByVal key As String, ByVal kind As NotificationKind, ByVal title As String, ByVal text As String)
        Me.New(key, kind, title, text, String.Empty, Nothing)
    End Sub

    Public Sub New(ByVal key As String, ByVal kind As NotificationKind, ByVal title As String, ByVal text As String, ByVal actionText As String, ByVal action As MethodInvoker)
        Me.Key = key
        Me.Kind = kind
        Me.Title = title
        Me.Text = text
        Me.ActionText = actionText
        Me.Action = action
    End Sub

End Class
