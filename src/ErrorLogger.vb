Imports System.IO

''' <summary>
''' Log of errors and events; reports unexpected errors to the user
''' </summary>
Public Module ErrorLogger

    Public ReadOnly LogFile As String = Path.Combine(Path.GetTempPath(), Application.ProductName & ".log")

    Public Sub Log(ByVal message As String, Optional ByVal ex As Exception = Nothing)
        Try
            File.AppendAllText(LogFile, String.Format("{0:u} {1} {2}{3}", DateTime.Now, message, ex, Environment.NewLine))
        Catch
        End Try
    End Sub

    Public Sub LogException(ByVal ex As Exception)
        Log(String.Empty, ex)
    End Sub

    Public Sub ReportException(ByVal ex As Exception)
        LogException(ex)
        Notifier.ShowError(ex.Message)
    End Sub

End Module
