' Stand-in for the job that sends the licence state (registered or not, the licensee) and the product to the
' maker's server, which is not here. It takes what the program hands it and sends nothing.
Public Class ReportJob

    Public Sub New(ByVal address As String, ByVal registered As Boolean, ByVal user As String, ByVal query As String, ByVal product As String, ByVal version As String)
    End Sub

    ' Sends the report: there is no server here, so nothing is sent
    Public Sub b()
    End Sub

End Class
