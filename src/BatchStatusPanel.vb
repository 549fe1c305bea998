' Shows a stacked list of notification items, fed from a pending queue that any thread can post
' to, and lets the user hide or acknowledge each one. Posted items wait in pendingItems until the
' control has a window handle. ProcessPending then moves them on the UI thread into
' completedItems, replacing any item with the same key. Every change goes through RefreshItems,
' which sorts items into shown and hidden by the failureKeys list, drops expired ones, and
' rebuilds and stacks one ItemControl per shown item. The key list can be saved to and loaded from
' a text file, one key per line.
Imports System.IO

Partial Public Class BatchStatusPanel
    Inherits UserControl
    Implements IWorkQueue

    ''' <summary>
    ''' Each item control is 60 pixels tall with a 5 pixel gap, so consecutive items start 65 pixels
    ''' apart.
    ''' </summary>
    Private Const ItemHeight As Integer = 60
    Private Const ItemSpacing As Integer = 5

    Public Event Changed As EventHandler

    ''' <summary>
    ''' Keys the user has hidden. Duplicates are allowed, since only Contains is used on it. Any
    ''' item whose key appears here and whose CanHide is set is moved into failureItems on refresh.
    ''' </summary>
    Private ReadOnly failureKeys As List(Of String)
    ''' <summary>
    ''' Items currently hidden. They are kept out of completedItems, so they get no control on
    ''' screen.
    ''' </summary>
    Private ReadOnly failureItems As List(Of NotificationInfo)
    Private ReadOnly completedItems As List(Of NotificationInfo)
    Private ReadOnly pendingItems As List(Of NotificationInfo)

    Public Sub New()
        InitializeComponent()

        ' Pins the button to the top-right corner, 10 pixels in from the right edge, using the
        ' width the control has right after InitializeComponent.
        Me.clearAllButton.Location = New System.Drawing.Point(Me.Width - 10 - Me.clearAllButton.Width, 0)

        Me.completedItems = New List(Of NotificationInfo)
        Me.failureItems = New List(Of NotificationInfo)
        Me.failureKeys = New List(Of String)
        Me.pendingItems = New List(Of NotificationInfo)

        UpdateButtonState()

        ' Items enqueued before a handle exists are drained from this handler once it does exist.
        AddHandler Me.HandleCreated, AddressOf BatchStatusPanel_HandleCreated
        ResetCaption()
    End Sub

#Region "Public Methods"

    Public Sub ResetCaption()
        Me.clearAllButton.Text = Localizator.[Shared].Translate("Clear &All", 1853)
    End Sub

    Public Shadows Sub RecreateHandle()
        ' Creates the handle if none exists yet; otherwise it is destroyed and recreated.
        If Me.IsHandleCreated Then MyBase.RecreateHandle() Else MyBase.CreateHandle()
    End Sub

    Public Sub UpdateButtonState()
        Me.clearAllButton.Enabled = Me.failureItems.Count > 0
    End Sub

    ''' <summary>
    ''' Emptying the key list makes the next RedistributeItems merge every hidden item back into
    ''' completedItems without re-hiding any of them.
    ''' </summary>
    Public Sub ClearFailures()
        Me.failureKeys.Clear()
        Me.RefreshItems(True)
    End Sub

    Public Sub EnqueueItem(ByVal item As NotificationInfo)
        SyncLock Me.pendingItems
            Me.pendingItems.Add(item)
        End SyncLock

        ' Without a handle, Invoke cannot marshal to the UI thread, so the item stays queued until
        ' HandleCreated fires.
        If Me.IsHandleCreated Then
            Try
                Me.ProcessPending()
            Catch exc As Exception
                ErrorLogger.LogException(exc)
            End Try
        End If
    End Sub

    Private Sub IWorkQueue_Post(ByVal item As NotificationInfo) Implements IWorkQueue.Post
        Me.EnqueueItem(item)
    End Sub

    Public Sub RemoveByKey(ByVal key As String)
        Me.RemoveMatching(key, True)
    End Sub

    Private Sub IWorkQueue_Withdraw(ByVal key As String) Implements IWorkQueue.Withdraw
        Me.RemoveByKey(key)
    End Sub

    Private Sub IWorkQueue_WithdrawAll() Implements IWorkQueue.WithdrawAll
        ' Only completedItems is cleared. Hidden items survive and stay hidden on the refresh,
        ' because their keys remain in failureKeys.
        Me.ClearCompleted()
    End Sub

    Private Sub IWorkQueue_Hide(ByVal key As String) Implements IWorkQueue.Hide
        Me.AddFailure(key)
    End Sub

#End Region

#Region "Public Methods"

    Public Sub ClearCompleted()
        Me.completedItems.Clear()
        Me.RefreshItems(True)
    End Sub

    Public Sub AddFailure(ByVal key As String)
        Me.failureKeys.Add(key)
        Me.RefreshItems(True)
    End Sub

    ''' <summary>
    ''' Removes every item with the given key from both lists. The index only advances when nothing
    ''' is removed, so adjacent matches are not skipped.
    ''' </summary>
    Public Sub RemoveMatching(ByVal key As String, ByVal refresh As Boolean)
        Dim i As Integer = 0

        While i < Me.completedItems.Count
            If Me.completedItems(i).Key = key Then
                Me.completedItems.RemoveAt(i)
            Else
                i += 1
            End If
        End While

        i = 0

        While i < Me.failureItems.Count
            If Me.failureItems(i).Key = key Then
                Me.failureItems.RemoveAt(i)
            Else
                i += 1
            End If
        End While

        If refresh Then
            Me.RefreshItems(True)
        End If
    End Sub

    ''' <summary>
    ''' Appends keys to the existing list rather than replacing it, and does not refresh. Errors
    ''' such as a missing file are logged and swallowed.
    ''' </summary>
    Public Sub LoadFromFile(ByVal path As String)
        Try
            Dim sr As New StreamReader(path)

            Try
                Dim line As String = sr.ReadLine

                ' Reading stops at the end of the file or at the first blank or whitespace-only
                ' line. Keys are stored untrimmed.
                While Not line Is Nothing AndAlso line.Trim.Length > 0
                    Me.failureKeys.Add(line)
                    line = sr.ReadLine
                End While
            Finally
                If Not sr Is Nothing Then
                    sr.Dispose()
                End If
            End Try

        Catch exc As Exception
            ErrorLogger.LogException(exc)
        End Try
    End Sub

    Public Sub SaveToFile(ByVal path As String)
        Try
            ' The False argument overwrites any existing file instead of appending.
            Dim sw As New StreamWriter(path, False)

            Try
                For Each line As String In Me.failureKeys
                    sw.WriteLine(line)
                Next
            Finally
                If Not sw Is Nothing Then
                    sw.Dispose()
                End If
            End Try

        Catch exc As Exception
            ErrorLogger.LogException(exc)
        End Try
    End Sub

    Private Sub BatchStatusPanel_HandleCreated(ByVal sender As Object, ByVal e As EventArgs)
        Me.ProcessPending()
    End Sub

    ''' <summary>
    ''' Items are drained one at a time from the head of the queue. Each is removed only after it
    ''' has been applied, so a newly posted item is picked up by the same loop.
    ''' </summary>
    Private Sub ProcessPending()
        Try
            If Me.InvokeRequired Then
                ' Re-enters itself on the UI thread. Invoke blocks the calling thread until the
                ' drain finishes there.
                Me.Invoke(New MethodInvoker(AddressOf Me.ProcessPending))
                Exit Sub
            End If

            While (Me.pendingItems.Count > 0)
                Dim item As NotificationInfo = Me.pendingItems(0)
                ' Drops older copies of this key first, so a re-posted item replaces the old one.
                ' No refresh happens here because one follows the add.
                Me.RemoveMatching(item.Key, False)
                If Not Me.ContainsCompleted(item) Then
                    Me.completedItems.Add(item)
                    Me.RefreshItems(True)
                End If
                SyncLock Me.pendingItems
                    Me.pendingItems.Remove(item)
                End SyncLock
            End While
        Catch exc As Exception
            ErrorLogger.ReportException(exc)
        End Try
    End Sub

    ''' <summary>
    ''' Every caller passes True, so completedItems is sorted on each refresh.
    ''' </summary>
    Private Sub RefreshItems(ByVal sortItems As Boolean)
        ' Redistributing merges hidden items back, drops items whose ExpiryTime is earlier than
        ' DateTime.Now, and re-splits by failureKeys. Expiry is applied only at these calls.
        If Me.completedItems.Count > 0 OrElse Me.failureItems.Count > 0 Then
            Me.RedistributeItems()
        End If

        Try
            Me.SuspendLayout()

            If Me.completedItems.Count > 0 OrElse Me.failureItems.Count > 0 Then
                Me.RedistributeItems()
            End If

            If sortItems Then
                Me.completedItems.Sort(New ItemTimeComparer)
            End If

            ' Removal must come before adding. A stale control for a replaced item matches by key,
            ' so HasItemControl would otherwise skip the new item.
            Me.RemoveItemControls()
            Me.AddItemControls()
            Me.ArrangeItemControls()
        Finally
            Me.ResumeLayout()
        End Try

        ' The button is only ever enabled here. Disabling happens in UpdateButtonState or the
        ' click handler.
        If Me.failureItems.Count > 0 Then
            Me.clearAllButton.Enabled = True
        End If

        Me.OnChanged()
    End Sub

    Public ReadOnly Property CompletedCount() As Integer
        Get
            Return Me.completedItems.Count
        End Get
    End Property

    Public Sub OnChanged()
        RaiseEvent Changed(Me, EventArgs.Empty)
    End Sub

#End Region

#Region "Private Method"

    Public Sub RemoveItemControls()
        Dim control As Control
        Dim itemControl As ItemControl
        Dim found As Boolean

        ' Enumerates a copy, because removing from Controls while iterating over it would break
        ' the loop.
        For Each control In Me.Controls.Cast(Of Control)().ToList()
            itemControl = TryCast(control, ItemControl)

            If Not itemControl Is Nothing Then
                found = False

                For Each item As NotificationInfo In Me.completedItems
                    ' Matches by reference, so a control whose notification was replaced by a new
                    ' object with the same key is removed and disposed.
                    If item Is itemControl.Notification Then
                        found = True
                        Exit For
                    End If
                Next

                If Not found Then
                    Me.Controls.Remove(control)
                    control.Dispose()
                End If
            End If
        Next control
    End Sub

    Private Sub AddItemControls()
        Try
            Dim control As ItemControl

            For Each item As NotificationInfo In Me.completedItems
                ' Matches by key against existing controls.
                If Me.HasItemControl(item) Then Continue For

                control = New ItemControl(item)
                ' Closing an item hides it by key. Acknowledging removes it from both lists.
                AddHandler control.AlertClosed, AddressOf Me.ItemControl_Closed
                AddHandler control.AlertAcknowledged, AddressOf Me.ItemControl_Acknowledged
                control.Anchor = (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
                Me.Controls.Add(control)
            Next
        Catch exc As Exception
            ErrorLogger.LogException(exc)
        End Try
    End Sub

    Private Sub ItemControl_Acknowledged(ByVal sender As Object, ByVal e As EventArgs)
        Me.RemoveByKey(DirectCast(sender, ItemControl).Notification.Key)
    End Sub

    Private Sub ItemControl_Closed(ByVal sender As Object, ByVal e As EventArgs)
        Me.AddFailure(DirectCast(sender, ItemControl).Notification.Key)
    End Sub

    Private Sub ArrangeItemControls()
        ' Items start below the button. For example, with a 23 pixel button, the first item sits
        ' at y 28 and the second at y 93. The order follows the Controls collection, not
        ' completedItems.
        Dim y As Integer = (5 + Me.clearAllButton.Height)
        Dim itemControl As ItemControl

        For Each control As Control In Me.Controls
            itemControl = TryCast(control, ItemControl)

            If itemControl Is Nothing Then Continue For

            ' Leaves 15 pixels in total: the 5 pixel left offset plus margin on the right.
            control.Width = Me.ClientSize.Width - (5 + 5 + 5)
            control.Height = ItemHeight
            control.Location = New Point(ItemSpacing, y)

            y += (control.Height + ItemSpacing)
        Next
    End Sub

    Private Function HasItemControl(ByVal item As NotificationInfo) As Boolean
        Dim acontrol As ItemControl

        For Each ctrl As Control In Me.Controls
            acontrol = TryCast(ctrl, ItemControl)

            If Not (acontrol Is Nothing) AndAlso acontrol.Notification.Key = item.Key Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Compares by key, not by reference.
    ''' </summary>
    Private Function ContainsCompleted(ByVal item As NotificationInfo) As Boolean
        Dim found As Boolean

        For Each it As NotificationInfo In Me.completedItems
            If it.Key = item.Key Then
                found = True
                Exit For
            End If
        Next

        Return found
    End Function

    Private Sub RedistributeItems()
        Dim pos As Integer

        ' Hidden items are folded back first, so expiry and the re-split below apply to them as
        ' well.
        For Each item As NotificationInfo In Me.failureItems
            Me.completedItems.Add(item)
        Next

        Me.failureItems.Clear()

        pos = 0
        While pos < Me.completedItems.Count
            If Me.completedItems(pos).ExpiryTime < DateTime.Now Then
                Me.completedItems.RemoveAt(pos)
            Else
                pos += 1
            End If
        End While

        ' An item whose key is in failureKeys but whose CanHide is false stays shown.
        For Each item As NotificationInfo In Me.completedItems
            If Me.failureKeys.Contains(item.Key) AndAlso item.CanHide Then
                Me.failureItems.Add(item)
            End If
        Next

        ' Removal is done in a second pass because completedItems cannot be changed while the loop
        ' above enumerates it.
        For Each item As NotificationInfo In Me.failureItems
            Me.completedItems.Remove(item)
        Next
    End Sub

#End Region

#Region "Event Handling"

    Private Sub ClearAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clearing the keys makes every hidden item visible again, which leaves failureItems
        ' empty, so the button is turned off.
        Me.ClearFailures()
        Me.clearAllButton.Enabled = False
    End Sub

#End Region

End Class
