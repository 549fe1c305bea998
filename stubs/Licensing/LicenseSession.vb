' Stand-in for the outside trial session, which is not here. It loads nothing from its folder
' and never reports the session as ready (paid).
Public Class LicenseSession

    Public Sub New(ByVal days As Integer, ByVal folder As String)
    End Sub

    Public Sub Load()
    End Sub

    Public Function GetSessionId() As Integer
        Return 0
    End Function

    Public Function IsReady() As Boolean
        Return False
    End Function

End Class
