Imports HDDObserver.Implementation.DF

''' <summary>
''' The defragmentation page: runs DefragMonitor on a drive (or any folder) and shows what it reports
''' </summary>
Public Class DefragPage
    Inherits SlidingLabelPanel

    Private WithEvents monitor As DefragMonitor = DefragMonitor.GetInstance
    Private ReadOnly drives As New ComboBox With {.Name = "Drive", .Width = 260}
    Private ReadOnly modes As New ComboBox With {.Name = "Mode", .DropDownStyle = ComboBoxStyle.DropDownList}
    Private ReadOnly events As New ListBox With {.Name = "Events", .Dock = DockStyle.Fill, .IntegralHeight = False}
    Private ReadOnly status As New Label With {.Name = "Status", .Dock = DockStyle.Bottom, .AutoEllipsis = True}
    Private ReadOnly progress As New ProgressBar With {.Name = "Progress", .Dock = DockStyle.Bottom}

    Public Sub New()
        Title = "Defragmentation"
        drives.Items.AddRange(Environment.GetLogicalDrives())
        If drives.Items.Count > 0 Then drives.SelectedIndex = 0
        modes.Items.AddRange([Enum].GetValues(GetType(Mode)).Cast(Of Object)().ToArray())
        modes.SelectedIndex = 0

        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 32}
        buttons.Controls.AddRange(New Control() {drives, modes, NewButton("Start", AddressOf OnStart), NewButton("Stop", AddressOf OnStop)})
        Dim content As New Panel With {.Location = New Point(0, HeaderHeight), .Size = New Size(Width, Height - HeaderHeight),
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
        content.Controls.AddRange(New Control() {events, status, progress, buttons})
        Controls.Add(content)
        AddHandler Disposed, Sub() monitor = Nothing
    End Sub

    Private Shared Function NewButton(ByVal text As String, ByVal click As EventHandler) As Button
        Dim button As New Button With {.Text = text, .Name = text}
        AddHandler button.Click, click
        Return button
    End Function

    Private Sub OnStart(ByVal sender As Object, ByVal e As EventArgs)
        progress.Value = 0
        monitor.StartJobs(New DefragTask(drives.Text, CType(modes.SelectedItem, Mode), 1.0))
    End Sub

    Private Sub OnStop(ByVal sender As Object, ByVal e As EventArgs)
        monitor.RequestStop(True)
    End Sub

    ' The monitor raises its events on its worker thread: they are shown on the page's thread
    Private Sub Post(ByVal action As Action)
        If IsHandleCreated AndAlso Not IsDisposed Then BeginInvoke(action)
    End Sub

    Private Sub Log(ByVal text As String)
        Post(Sub() events.Items.Add(text))
    End Sub

    Private Sub OnItemStarting(ByVal sender As Object, ByVal e As TaskEventArgs) Handles monitor.ItemStarting
        Log(String.Format("{0} ({1}): started", e.Task.Drive, e.Task.Mode))
    End Sub

    Private Sub OnItemFinished(ByVal sender As Object, ByVal e As TaskEventArgs) Handles monitor.ItemFinished
        Log(String.Format("{0} ({1}): finished", e.Task.Drive, e.Task.Mode))
    End Sub

    Private Sub OnMessage(ByVal sender As Object, ByVal e As MessageEventArgs) Handles monitor.Message
        Log(e.Text)
    End Sub

    Private Sub OnDataReady(ByVal sender As Object, ByVal e As DataEventArgs) Handles monitor.DataReady
        Log(String.Format("{0}: {1} files, {2} bytes", e.Data.Drive, e.Data.FileCount, e.Data.TotalSize))
    End Sub

    Private Sub OnItemFound(ByVal sender As Object, ByVal e As ItemFoundEventArgs) Handles monitor.ItemFound
        Dim text As String = String.Format("{0} files found: {1}", e.Data.FileCount, e.Item.Path)
        Post(Sub() status.Text = text)
    End Sub

    Private Sub OnItemProcessed(ByVal sender As Object, ByVal e As ItemProcessedEventArgs) Handles monitor.ItemProcessed
        If e.Code <> 0 Then Log(String.Format("{0}: {1}", e.Item.Path, e.Text))
    End Sub

    Private Sub OnProgress(ByVal sender As Object, ByVal e As ProgressEventArgs) Handles monitor.Progress
        Dim percent As Integer = If(e.Total = 0UL, 100, CInt(e.Processed * 100UL \ e.Total))
        Post(Sub() progress.Value = percent)
    End Sub

    Private Sub OnStatusChanged(ByVal sender As Object, ByVal e As StatusEventArgs) Handles monitor.StatusChanged
        Dim text As String = String.Format("{0} of {1} files processed: {2}", e.ProcessedFiles, e.TotalFiles, CType(sender, DefragMonitor).GetCurrentPath)
        Post(Sub() status.Text = text)
    End Sub

    Private Sub OnCompleted(ByVal sender As Object, ByVal e As EventArgs) Handles monitor.Completed
        Log("Completed")
    End Sub

End Class
