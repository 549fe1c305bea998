Imports System.Windows.Forms

Friend Class ComboBoxSelectionValidator
    Inherits ControlValidator


#Region "Конструктор"

    Public Sub New(ByVal c As ComboBox, ByVal message As String)
        MyBase.New(c, message)
    End Sub

#End Region

#Region "Методы"

    Public Overrides Function Start() As Boolean
        Return If(CType(Me.TargetControl, ComboBox).SelectedItem Is Nothing, False, True)
    End Function

    Public Overrides Sub IsActive()
        AddHandler CType(Me.TargetControl, ComboBox).SelectedValueChanged, AddressOf Me.RaiseChanged
    End Sub

#End Region

End Class
