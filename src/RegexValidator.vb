' Validator that accepts a control's text when it matches a fixed regular expression, and
' re-checks on each text change.
Imports System.Windows.Forms
Imports System.Text.RegularExpressions

Public Class RegexValidator
    Inherits ControlValidator

#Region "Конструктор"

    Public Sub New(ByVal target As TextBox, ByVal message As String)
        MyBase.New(target, message)
    End Sub

#End Region

    Public Overrides Function IsValid() As Boolean
        Return Me.MatchesPattern(Me.TargetControl.Text)
    End Function

    Public Function MatchesPattern(ByVal path As String) As Boolean
        ' Nothing fails at once; otherwise the Regex is rebuilt on every call, and a match
        ' anywhere in the text returns True.
        If path Is Nothing Then Return False

        Dim pattern As String = "  §×ÓŸË)£Ó£§£¦Ó £¢Ó×ÈÎ„ \:œ*?""<>|"

        Dim regex As New Regex(pattern)

        If regex.IsMatch(path) Then Return True

        Return False
    End Function

    Public Overrides Sub WatchTarget()
        AddHandler Me.TargetControl.TextChanged, AddressOf Me.RaiseChanged
    End Sub
End Class
