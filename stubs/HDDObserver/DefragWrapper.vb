' Stand-in for the HDDObserver defragmentation engine (HDDObserver.Implementation.DF), a driver layer that reads a
' volume's cluster map and moves the clusters of each file together. There is no such driver here: Start walks the
' files under the folder that it is given as the drive (missing, malformed, unreadable and linked folders are skipped), reports
' each file as found and then as processed (its entry read again; a file gone since is reported with the error), with
' the progress in bytes, and moves nothing. Mode, priority and weight steer the cluster moves, so they change
' nothing here. Stop ends the run after the file at hand, whether or not it cancels.
Imports System.IO

Namespace HDDObserver.Implementation.DF

    ''' <summary>
    ''' What a run knows of its drive: the files found so far and their size
    ''' </summary>
    Public Class DefragData
        Public ReadOnly Property Drive As String
        Public Property FileCount As Integer
        Public Property TotalSize As ULong

        Public Sub New(ByVal drive As String)
            Me.Drive = drive
        End Sub
    End Class

    ''' <summary>
    ''' One file of the drive
    ''' </summary>
    Public Class DefragItem
        Public ReadOnly Property Path As String
        Public ReadOnly Property Size As ULong

        Public Sub New(ByVal path As String, ByVal size As ULong)
            Me.Path = path
            Me.Size = size
        End Sub
    End Class

    Public Class MessageEventArgs
        Inherits EventArgs
        Public ReadOnly Property Text As String

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub
    End Class

    Public Class DataEventArgs
        Inherits EventArgs
        Public ReadOnly Property Data As DefragData

        Public Sub New(ByVal data As DefragData)
            Me.Data = data
        End Sub
    End Class

    ''' <summary>
    ''' A file processed: Code is 0 when it went well, else the error's code, and Text tells the error
    ''' </summary>
    Public Class ItemProcessedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Code As Integer
        Public ReadOnly Property Item As DefragItem
        Public ReadOnly Property Text As String

        Public Sub New(ByVal code As Integer, ByVal item As DefragItem, ByVal text As String)
            Me.Code = code
            Me.Item = item
            Me.Text = text
        End Sub
    End Class

    ''' <summary>
    ''' Bytes processed of the total, and the stage (the map colour category) of what is being processed
    ''' </summary>
    Public Class ProgressEventArgs
        Inherits EventArgs
        Public ReadOnly Property Total As ULong
        Public ReadOnly Property Processed As ULong
        Public ReadOnly Property Stage As Integer

        Public Sub New(ByVal total As ULong, ByVal processed As ULong, ByVal stage As Integer)
            Me.Total = total
            Me.Processed = processed
            Me.Stage = stage
        End Sub
    End Class

    Public Class ItemFoundEventArgs
        Inherits EventArgs
        Public ReadOnly Property Data As DefragData
        Public ReadOnly Property Item As DefragItem

        Public Sub New(ByVal data As DefragData, ByVal item As DefragItem)
            Me.Data = data
            Me.Item = item
        End Sub
    End Class

    ''' <summary>
    ''' Files processed of the files found, and bytes processed
    ''' </summary>
    Public Class StatusEventArgs
        Inherits EventArgs
        Public ReadOnly Property ProcessedFiles As ULong
        Public ReadOnly Property TotalFiles As ULong
        Public ReadOnly Property ProcessedBytes As ULong

        Public Sub New(ByVal processedFiles As ULong, ByVal totalFiles As ULong, ByVal processedBytes As ULong)
            Me.ProcessedFiles = processedFiles
            Me.TotalFiles = totalFiles
            Me.ProcessedBytes = processedBytes
        End Sub
    End Class

    ''' <summary>
    ''' The engine: Start runs one drive to its end on the caller's thread and tells what it does through the hooks
    ''' </summary>
    Public MustInherit Class DefragWrapper

        ' Stage of the files while they are processed
        Private Const Processing As Integer = 1

        Private _stopping As Boolean

        Protected MustOverride Sub RaiseMessage(ByVal text As String, ByVal args() As Object)
        Protected MustOverride Sub RaiseDataReady(ByVal data As DefragData)
        Protected MustOverride Sub RaiseItemProcessed(ByVal code As Integer, ByVal item As DefragItem, ByVal text As String, ByVal args() As Object)
        Protected MustOverride Sub RaiseProgress(ByVal total As ULong, ByVal processed As ULong, ByVal stage As Integer)
        Protected MustOverride Sub RaiseItemFound(ByVal data As DefragData, ByVal item As DefragItem)
        ' The path at hand, files processed, files found, bytes processed, bytes found
        Protected MustOverride Sub RaiseStatusChanged(ByVal path As String, ByVal processedFiles As ULong, ByVal totalFiles As ULong, ByVal processedBytes As ULong, ByVal totalBytes As ULong)

        Public Sub Start(ByVal drive As String, ByVal mode As Integer, ByVal priority As Integer, ByVal weight As Double)
            _stopping = False
            RaiseMessage(String.Format("Analysing {0}", drive), New Object() {drive})
            Dim data As New DefragData(drive)
            Dim items As New List(Of DefragItem)
            Dim folders As New Stack(Of String)
            folders.Push(drive)
            While folders.Count > 0 AndAlso Not _stopping
                Dim location As String = folders.Pop()
                Try
                    Dim folder As New DirectoryInfo(location)
                    For Each child As DirectoryInfo In folder.GetDirectories()
                        If (child.Attributes And FileAttributes.ReparsePoint) = 0 Then folders.Push(child.FullName)
                    Next
                    For Each file As FileInfo In folder.GetFiles()
                        If _stopping Then Exit For
                        Dim item As New DefragItem(file.FullName, CULng(file.Length))
                        items.Add(item)
                        data.FileCount += 1
                        data.TotalSize += item.Size
                        RaiseItemFound(data, item)
                    Next
                Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is NotSupportedException
                    RaiseMessage(ex.Message, New Object() {location})
                End Try
            End While
            RaiseDataReady(data)

            Dim processedBytes As ULong
            For i As Integer = 0 To items.Count - 1
                If _stopping Then Exit For
                Dim code As Integer = 0
                Dim text As String = ""
                Try
                    File.GetAttributes(items(i).Path)
                Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                    code = ex.HResult And &HFFFF
                    text = ex.Message
                End Try
                RaiseItemProcessed(code, items(i), text, New Object() {})
                processedBytes += items(i).Size
                RaiseProgress(data.TotalSize, processedBytes, Processing)
                RaiseStatusChanged(items(i).Path, CULng(i + 1), CULng(items.Count), processedBytes, data.TotalSize)
            Next
            RaiseMessage(String.Format(If(_stopping, "Stopped on {0}", "Finished {0}"), drive), New Object() {drive})
        End Sub

        Public Sub [Stop](ByVal cancel As Boolean)
            _stopping = True
        End Sub

    End Class

End Namespace
