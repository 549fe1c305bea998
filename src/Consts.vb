''' <summary>
''' Where Windows keeps the logon of the computer: the user and password that it logs on with, and whether it does so by itself
''' </summary>
Friend Module Consts

    Public Const Winlogon_RegKey As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon"
    Public Const DefaultUserName_RegValue As String = "DefaultUserName"
    Public Const DefaultPassword_RegValue As String = "DefaultPassword"
    Public Const AutoAdminLogon_RegValue As String = "AutoAdminLogon"

End Module
