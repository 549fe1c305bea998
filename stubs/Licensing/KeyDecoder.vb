' Stand-in for the outside licence key decoder, which is not here. It knows no key format and no secret,
' so it takes every key as invalid: IsValid is always False, and a key never decodes to a serial, a code
' or a date that is still to come.
Public Class KeyDecoder

    Public Sub New()
    End Sub

    Public Sub New(ByVal owner As Object, ByVal product As Object)
    End Sub

    Public Sub SetKey(ByVal secret As String)
    End Sub

    Public Function IsValid(ByVal licenseKey As String) As Boolean
        Return False
    End Function

    Public Function GetExpiration(ByVal licenseKey As String) As Date
        Return Date.MinValue
    End Function

    Public Function GetSerial(ByVal licenseKey As String) As Long
        Return 0
    End Function

    Public Function GetCode(ByVal licenseKey As String) As String
        Return String.Empty
    End Function

End Class
