Imports System.Windows.Forms

Public Class RequiredControlValidator
    Inherits ControlValidator


#Region "Конструктор"

    Public Sub New(ByVal c As Control, ByVal message As String)
        MyBase.New(c, message)
    End Sub

#End Region

    Public Overrides Function Start() As Boolean
        Return If(Me.TargetControl.Text.Trim.Length > 0, True, False)
    End Function

    Public Overrides Sub IsActive()
        AddHandler Me.TargetControl.TextChanged, AddressOf Me.RaiseChanged
    End Sub

End Class
