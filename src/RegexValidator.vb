Imports System.Windows.Forms
Imports System.Text.RegularExpressions

Public Class RegexValidator
    Inherits ControlValidator

#Region "Конструктор"

    Public Sub New(ByVal t As TextBox, ByVal message As String)
        MyBase.New(t, message)
    End Sub

#End Region

    Public Overrides Function Start() As Boolean
        Return Me.MatchesPattern(Me.TargetControl.Text)
    End Function

    Public Function MatchesPattern(ByVal path As String) As Boolean
        If path Is Nothing Then Return False

        Dim p As String = "  §×ÓŸË)£Ó£§£¦Ó £¢Ó×ÈÎ„ \:œ*?""<>|"

        Dim r As New Regex(p)

        If r.IsMatch(path) Then Return True

        Return False
    End Function

    Public Overrides Sub IsActive()
        AddHandler Me.TargetControl.TextChanged, AddressOf Me.RaiseChanged
    End Sub
End Class
