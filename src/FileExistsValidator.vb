' Validator that accepts a text box only when its text names an existing file according to
' File.Exists, and re-checks on each text change.
Imports System.Windows.Forms
Imports System.IO

Public Class FileExistsValidator
    Inherits ControlValidator
#Region "Конструктор"

    Public Sub New(ByVal target As TextBox, ByVal message As String)
        MyBase.New(target, message)
    End Sub

#End Region

    Public Overrides Function IsValid() As Boolean
        Return File.Exists(CType(Me.TargetControl, TextBox).Text)
    End Function

    Public Overrides Sub WatchTarget()
        AddHandler CType(Me.TargetControl, TextBox).TextChanged, AddressOf Me.RaiseChanged
    End Sub

End Class
