' Validator that requires any control's text to hold at least one non-whitespace character, and
' re-checks whenever that text changes.
Imports System.Windows.Forms

Public Class RequiredControlValidator
    Inherits ControlValidator


#Region "Конструктор"

    Public Sub New(ByVal target As Control, ByVal message As String)
        MyBase.New(target, message)
    End Sub

#End Region

    Public Overrides Function IsValid() As Boolean
        Return If(Me.TargetControl.Text.Trim.Length > 0, True, False)
    End Function

    Public Overrides Sub WatchTarget()
        AddHandler Me.TargetControl.TextChanged, AddressOf Me.RaiseChanged
    End Sub

End Class
