Imports Interfaces
Imports Microsoft.Win32

''' <summary>
''' A folder of the current user's shell (Documents is "Personal"), where Explorer looks for it
''' </summary>
Public Class ShellFolderTweaker
    Implements IFolderTweaker

    Private Const KeyName As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders"
    Private ReadOnly _valueName As String
    Private ReadOnly _name As String

    Public Sub New(ByVal valueName As String, ByVal name As String)
        _valueName = valueName
        _name = name
    End Sub

    Public ReadOnly Property Name() As String Implements IFolderTweaker.Name
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IFolderTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property Value() As String Implements IFolderTweaker.Value
        Get
            Return If(CStr(Registry.GetValue(KeyName, _valueName, "")), "")
        End Get
        Set(ByVal value As String)
            Registry.SetValue(KeyName, _valueName, value, RegistryValueKind.ExpandString)
        End Set
    End Property

End Class
