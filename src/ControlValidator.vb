' Base for control validators: each subclass supplies the validity test and hooks the event that
' triggers a re-check. The base shows or clears an ErrorProvider icon to the right of the control
' and raises Changed after each check.
Imports System.Windows.Forms

Public MustInherit Class ControlValidator

    Implements IStatusNotifier

#Region "Конструктор"

    Protected Sub New(ByVal target As Control, ByVal message As String)
        Me.TargetControl = target
        Me.ErrorMessage = message

        ' TargetControl is assigned first because WatchTarget overrides cast it to hook its
        ' events.
        Me.WatchTarget()

        AddHandler target.EnabledChanged, AddressOf Me.RaiseChanged

        Me.ErrorIndicator = New ErrorProvider

        Me.ErrorIndicator.SetIconAlignment(Me.TargetControl, ErrorIconAlignment.MiddleRight)
        Me.ErrorIndicator.SetIconPadding(Me.TargetControl, 0)
        Me.ErrorIndicator.BlinkStyle = ErrorBlinkStyle.BlinkIfDifferentError

        ' Runs one check after the ErrorProvider exists, so the initial state shows at once.
        Me.RaiseChanged(Nothing, Nothing)
    End Sub

#End Region

#Region "Переменные"
    Protected TargetControl As Control
    Protected ErrorIndicator As ErrorProvider

    Protected ErrorMessage As String
#End Region

    Public MustOverride Function IsValid() As Boolean

    Public MustOverride Sub WatchTarget()

#Region "Методы"
    Public Sub ShowError() Implements IStatusNotifier.Start
        If Me.IsSatisfied Then
            Me.ErrorIndicator.SetError(Me.TargetControl, String.Empty)
        Else
            Me.ErrorIndicator.SetError(Me.TargetControl, Me.ErrorMessage)
        End If
    End Sub

    Public Function IsSatisfied() As Boolean Implements IStatusNotifier.IsActive
        ' A disabled control counts as satisfied even when invalid, so its error icon is cleared.
        Return If(Me.IsValid = False, Me.TargetControl.Enabled = False, True)
    End Function
#End Region

#Region "События"
    Public Event Changed As EventHandler

    Public Sub AddChangedHandler(ByVal handler As EventHandler) Implements IStatusNotifier.Updated
        AddHandler Changed, handler
    End Sub

    Public Sub RemoveChangedHandler(ByVal handler As EventHandler) Implements IStatusNotifier.AddChangedHandler
        RemoveHandler Changed, handler
    End Sub

    Protected Sub RaiseChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.ShowError()

        RaiseEvent Changed(sender, e)
    End Sub

#End Region

End Class
