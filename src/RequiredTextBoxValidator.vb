' Text box validator that fails when the text is empty or only whitespace after Trim, and
' re-checks on each TextChanged event.
Imports System.Windows.Forms

Public Class RequiredTextBoxValidator
    Inherits ControlValidator

#Region "Конструктор"

    Public Sub New(ByVal target As TextBox, ByVal message As String)
        MyBase.New(target, message)
    End Sub

#End Region

    Public Overrides Function IsValid() As Boolean
        Return If(CType(Me.TargetControl, TextBox).Text.Trim.Length > 0, True, False)
    End Function

    Public Overrides Sub WatchTarget()
        AddHandler CType(Me.TargetControl, TextBox).TextChanged, AddressOf Me.RaiseChanged
    End Sub

End Class
