''' <summary>
''' A shortcut file, through the Windows Script Host's shell: its target is read, set and saved
''' </summary>
Public Class PathInfo

    Private ReadOnly _shortcut As IWshShortcut

    Public Sub New(ByVal path As String)
        _shortcut = CType(CreateObject("WScript.Shell").CreateShortcut(path), IWshShortcut)
    End Sub

    ''' <summary>Sets the target</summary>
    Public Sub SetTarget(ByVal target As String)
        _shortcut.TargetPath = target
    End Sub

    ''' <summary>Saves the shortcut</summary>
    Public Sub Save()
        _shortcut.Save()
    End Sub

    ''' <summary>The target</summary>
    Public Function GetTarget() As String
        Return _shortcut.TargetPath
    End Function

End Class
