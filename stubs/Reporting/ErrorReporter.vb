' Stand-in for the sender of an error or feedback report to the maker's server, which is not here. It takes the
' address of the report and sends nothing. The program's ErrorReporter (src) makes it a launcher.
Namespace Reporting

    Public Class ErrorReporter

        Public Sub New(ByVal address As String)
        End Sub

        ' Sends the report: there is no server here, so nothing is sent
        Public Sub Send()
        End Sub

    End Class

End Namespace
