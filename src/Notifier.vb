''' <summary>
''' Messages to the user
''' </summary>
Public Module Notifier

    Public Sub ShowInfo(ByVal text As String)
        MessageBox.Show(text, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Sub ShowError(ByVal text As String)
        MessageBox.Show(text, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Function Confirm(ByVal text As String) As DialogResult
        Return MessageBox.Show(text, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
    End Function

End Module
