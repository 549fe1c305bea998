Imports System.IO

''' <summary>
''' A place where temporary and junk files gather: its folders and the pattern of its files
''' </summary>
Public Class CleanupSource

    Private ReadOnly _key As String
    Private ReadOnly _name As String
    Private ReadOnly _pattern As String
    Public ReadOnly Folders As String()

    Public Sub New(ByVal key As String, ByVal name As String, ByVal pattern As String, ByVal ParamArray folders As String())
        _key = key
        _name = name
        _pattern = pattern
        ' a folder that this system doesn't have comes as "" (or under "")
        Me.Folders = folders.Where(Function(folder) Path.IsPathRooted(folder)).ToArray()
    End Sub

    ''' <summary>The sources the program cleans</summary>
    Public Shared Function GetAll() As CleanupSource()
        Dim windows As String = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
        Return New CleanupSource() {
            New CleanupSource("UserTemp", "Temporary files of the user", "*", Path.GetTempPath()),
            New CleanupSource("SystemTemp", "Temporary files of the system", "*", If(windows = "", "", Path.Combine(windows, "Temp"))),
            New CleanupSource("InternetCache", "Browser cache", "*", Environment.GetFolderPath(Environment.SpecialFolder.InternetCache)),
            New CleanupSource("CrashDumps", "Memory dumps", "*.dmp", Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "CrashDumps"))}
    End Function

    ''' <summary>Key of the source</summary>
    Public Function Key() As String
        Return _key
    End Function

    ''' <summary>Name shown</summary>
    Public Function Name() As String
        Return _name
    End Function

    ''' <summary>Pattern of its files</summary>
    Public Function Pattern() As String
        Return _pattern
    End Function

End Class
