Imports System.Threading
Imports DevExpress.XtraEditors
Imports Interfaces

''' <summary>
''' One cleanup source on the page: scans its files (Found), shows its progress and removes the checked files
''' </summary>
Public Class CleanupItem(Of T As {EventArgs, IFound})

    Public Event ItemFound As EventHandler(Of T)
    Public Event Stopped As EventHandler
    Public Event EntriesUpdated As EventHandler(Of EntryDataEventArgs(Of T))

    Public ReadOnly Found As New List(Of T)
    ''' <summary>What the page keeps with this source</summary>
    Public Tag As Object
    ''' <summary>The progress of the scan</summary>
    Public ReadOnly Progress As ProgressBar

    Private ReadOnly _toggle As ToggleEdit
    Private ReadOnly _stopButton As SimpleButton
    Private ReadOnly _label As Label
    Private ReadOnly _source As ItemListSource
    Private ReadOnly _filesButton As SimpleButton
    Private _busy As Boolean
    Private _running As Boolean
    Private _stopRequested As Boolean

    Public Sub New(ByVal toggle As ToggleEdit, ByVal stopButton As SimpleButton, ByVal label As Label, ByVal source As ItemListSource, ByVal filesButton As SimpleButton, ByVal progressColor As Color)
        _toggle = toggle
        _stopButton = stopButton
        _label = label
        _source = source
        _filesButton = filesButton
        Progress = New ProgressBar With {.ForeColor = progressColor, .Maximum = 1}
        _label.Text = String.Join("; ", source.Folders())
        AddHandler _stopButton.Click, Sub() Me.Stop()
        AddHandler _filesButton.Click, Sub() RaiseEvent EntriesUpdated(Me, New EntryDataEventArgs(Of T)(Found))
    End Sub

    Public Sub AddFound(ByVal handler As EventHandler(Of T))
        AddHandler ItemFound, handler
    End Sub

    Public Sub AddStopped(ByVal handler As EventHandler)
        AddHandler Stopped, handler
    End Sub

    Public Sub AddEntriesUpdated(ByVal handler As EventHandler(Of EntryDataEventArgs(Of T)))
        AddHandler EntriesUpdated, handler
    End Sub

    Public Function GetToggle() As Control
        Return _toggle
    End Function

    Public Function Count() As Integer
        Return Found.Count
    End Function

    Public Function IsBusy() As Boolean
        Return _busy
    End Function

    ''' <summary>Gets ready for a run (busy from now on), forgetting the files found before when asked</summary>
    Public Sub Prepare(ByVal clearFound As Boolean)
        _stopRequested = False
        _busy = True
        If clearFound Then Found.Clear()
        Progress.Value = 0
        _filesButton.Enabled = Found.Count > 0
    End Sub

    ''' <summary>Scans the source, on a thread of its own or in this one; ItemFound and Stopped come on the page's thread</summary>
    Public Sub Run(ByVal inBackground As Boolean)
        _busy = True
        _running = True
        Progress.Style = ProgressBarStyle.Marquee
        _stopButton.Enabled = True
        If inBackground Then
            Dim worker As New Thread(AddressOf Scan) With {.IsBackground = True}
            worker.Start()
        Else
            Scan()
        End If
    End Sub

    Public Sub [Stop]()
        _stopRequested = True
        If Not _running Then _busy = False
    End Sub

    Private Sub Scan()
        Try
            For Each entry As FileEntry In _source.GetItems()
                If _stopRequested Then Exit For
                OnPageThread(Sub() AddEntry(entry))
            Next
            OnPageThread(AddressOf Finish)
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Private Sub OnPageThread(ByVal action As MethodInvoker)
        If Progress.InvokeRequired Then Progress.Invoke(action) Else action()
    End Sub

    Private Sub AddEntry(ByVal entry As FileEntry)
        Dim item As T = CType(CObj(entry), T)
        Found.Add(item)
        _label.Text = IO.Path.GetDirectoryName(entry.FullPath)
        _filesButton.Enabled = True
        RaiseEvent ItemFound(Me, item)
    End Sub

    Private Sub Finish()
        _running = False
        _busy = False
        Progress.Style = ProgressBarStyle.Blocks
        Progress.Value = If(_stopRequested, 0, 1)
        _stopButton.Enabled = False
        _label.Text = Found.Count.ToString()
        RaiseEvent Stopped(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Removes the found files that are checked; the others, and those that can't go, stay found, with their size in MB</summary>
    Public Sub Clear()
        Dim kept As New List(Of T)
        For Each item As T In Found
            Dim removed As Boolean = False
            If DirectCast(item, IBooleanTweaker).Value Then
                Try
                    _source.Remove(CObj(item))
                    removed = True
                Catch ex As Exception
                    ErrorLogger.LogException(ex)
                End Try
            End If
            If Not removed Then kept.Add(item)
        Next
        Found.Clear()
        Found.AddRange(kept)
        _label.Text = Found.Count.ToString()
        DirectCast(Tag, SummaryPanel).FooterLabel.Text = FormatNumber(Found.Sum(Function(f) CType(CObj(f), FileEntry).Size) / (1024 * 1024), 2, TriState.True, TriState.UseDefault)
        _filesButton.Enabled = Found.Count > 0
    End Sub

End Class
