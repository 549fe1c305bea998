Imports System.IO

''' <summary>
''' The files of one cleanup source (given by its key): lists them and removes them
''' </summary>
Public Class ItemListSource

    Public ReadOnly Source As CleanupSource

    Public Sub New(ByVal key As String)
        Source = CleanupSource.GetAll().FirstOrDefault(Function(s) s.Key() = key)
    End Sub

    Public Function Folders() As String()
        Return If(Source Is Nothing, New String() {}, Source.Folders)
    End Function

    ''' <summary>The files of the source's folders and their subfolders that match its pattern</summary>
    Public Iterator Function GetItems() As IEnumerable(Of FileEntry)
        Dim pending As New Stack(Of String)(Folders())
        While pending.Count > 0
            Dim folder As New DirectoryInfo(pending.Pop())
            Dim files As FileInfo()
            Try
                files = folder.GetFiles(Source.Pattern())
                ' linked folders lead elsewhere: not followed
                For Each subFolder As DirectoryInfo In folder.GetDirectories()
                    If (subFolder.Attributes And FileAttributes.ReparsePoint) = 0 Then pending.Push(subFolder.FullName)
                Next
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Continue While
            End Try
            For Each file As FileInfo In files
                Dim size As Long
                Try
                    size = file.Length
                Catch ex As IOException ' gone meanwhile
                    Continue For
                End Try
                Yield New FileEntry(file.FullName, size, Source.Name())
            Next
        End While
    End Function

    Public Sub Remove(ByVal entry As FileEntry)
        File.Delete(entry.FullPath)
    End Sub

End Class
