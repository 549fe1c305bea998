' Stand-in for the Windows Script Host's shell object (COM ProgId "WScript.Shell", type library IWshRuntimeLibrary),
' which is not here: CreateObject("WScript.Shell") makes this class. It holds only what the callers use: CreateShortcut,
' a shortcut's TargetPath and Save. Its shortcut file is plain text, one "Name=Value" line per property.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Sub Save()
    End Interface

    <ProgId("WScript.Shell")>
    Public Class WshShell

        ' The shortcut kept in this file; a shortcut file that is already there is read back.
        Public Function CreateShortcut(ByVal pathLink As String) As Object
            Return New WshShortcut(pathLink)
        End Function

    End Class

    Public Class WshShortcut
        Implements IWshShortcut
        Private ReadOnly _file As String

        Public Property TargetPath As String = "" Implements IWshShortcut.TargetPath

        Public Sub New(ByVal pathLink As String)
            _file = pathLink
            If Not File.Exists(pathLink) Then Return
            For Each line As String In File.ReadAllLines(pathLink)
                If line.StartsWith("TargetPath=") Then TargetPath = line.Substring("TargetPath=".Length)
            Next
        End Sub

        Public Sub Save() Implements IWshShortcut.Save
            File.WriteAllLines(_file, {"TargetPath=" & TargetPath})
        End Sub
    End Class

End Namespace
