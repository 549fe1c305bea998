' Validator that treats a combo box as valid only when it has a selected item, and re-checks
' whenever the selected value changes.
Imports System.Windows.Forms

Friend Class ComboBoxSelectionValidator
    Inherits ControlValidator


#Region "Конструктор"

    Public Sub New(ByVal target As ComboBox, ByVal message As String)
        MyBase.New(target, message)
    End Sub

#End Region

#Region "Методы"

    Public Overrides Function IsValid() As Boolean
        Return If(CType(Me.TargetControl, ComboBox).SelectedItem Is Nothing, False, True)
    End Function

    Public Overrides Sub WatchTarget()
        AddHandler CType(Me.TargetControl, ComboBox).SelectedValueChanged, AddressOf Me.RaiseChanged
    End Sub

#End Region

End Class
