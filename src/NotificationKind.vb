''' <summary>
''' What a notification is
''' </summary>
Public Enum NotificationKind As Integer
    Reminder = 0
    Recommendation = 1
    Warning = 2
End Enum
