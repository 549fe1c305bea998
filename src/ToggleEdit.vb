Imports Interfaces

Public Class ToggleEdit
    Inherits DevExpress.XtraEditors.CheckEdit

    Private _tweaker As IBooleanTweaker
    Private _updating As Boolean
    Private ReadOnly _toolTip As New ToolTip()

    Public Sub New()
        AddHandler Me.CheckedChanged, AddressOf OnToggled
    End Sub

    ' The setting needs administrator rights (kept for the designer).
    Public Property MustBeElevated As Boolean

    ' Plain check box look instead of the skinned one (kept for the designer).
    Public Property UseClassicCheckbox As Boolean

    Public Property Tweaker() As IBooleanTweaker
        Get
            Return _tweaker
        End Get
        Set(ByVal value As IBooleanTweaker)
            _tweaker = value
            If value Is Nothing Then
                Return
            End If
            ' A settings key alone has no name: the caption the page set stays.
            If Not String.IsNullOrEmpty(value.Name) Then
                Properties.Caption = value.Name
            End If
            _toolTip.SetToolTip(Me, value.Description)
            RefreshValue()
        End Set
    End Property

    Public Sub RefreshValue()
        If _tweaker Is Nothing Then
            Return
        End If
        _updating = True
        Try
            Checked = _tweaker.Value
        Finally
            _updating = False
        End Try
    End Sub

    Private Sub OnToggled(ByVal sender As Object, ByVal e As EventArgs)
        If _updating OrElse _tweaker Is Nothing Then
            Return
        End If
        Try
            _tweaker.Value = Checked
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
            RefreshValue()
        End Try
    End Sub

End Class
