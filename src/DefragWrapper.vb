' Runs a list of defragmentation tasks one after another on a thread-pool thread through the
' inherited Start, and turns the base class's overridable callbacks into public events. The
' callbacks also cache the latest data and current path. The read-only properties expose these,
' and they are cleared when a run starts and when it finishes. StartJobs, ProcessJobs and
' RequestStop share _running and _tasks: a run keeps going only while _running is set and its own
' array is still the one stored in _tasks. GetInstance hands out one shared instance, created on
' first use.
Imports System.Threading
Imports HDDObserver.Implementation.DF

Public Class DefragMonitor
	Inherits HDDObserver.Implementation.DF.DefragWrapper

	Private _defragInfo As DefragData
	Private defragCurrentFile As String
	Private _running As Boolean
	Private _tasks() As DefragTask
	''' <summary>
	''' Held for a whole run, so a replacing run's worker waits until the replaced run leaves its
	''' loop.
	''' </summary>
	Private ReadOnly runLock As New Object

	Public Event Completed As EventHandler
	Public Event Message As EventHandler(Of MessageEventArgs)
	Public Event DataReady As EventHandler(Of DataEventArgs)
	Public Event ItemProcessed As EventHandler(Of ItemProcessedEventArgs)
	Public Event Progress As EventHandler(Of ProgressEventArgs)
	Public Event ItemFound As EventHandler(Of ItemFoundEventArgs)
	Public Event StatusChanged As EventHandler(Of StatusEventArgs)

	Private Shared _instance As DefragMonitor

	Public Event ItemStarting As EventHandler(Of TaskEventArgs)
	Public Event ItemFinished As EventHandler(Of TaskEventArgs)

	Public ReadOnly Property GetCurrentData As DefragData
		Get
			Return _defragInfo
		End Get
	End Property

	Public ReadOnly Property GetCurrentPath As String
		Get
			Return defragCurrentFile
		End Get
	End Property

	Public ReadOnly Property GetIsRunning As Boolean
		Get
			Return _running
		End Get
	End Property

	Public Sub StartJobs(ByVal ParamArray tasks() As DefragTask)
		If _running Then
			' While running, a new request replaces the run only if the current first task uses
			' Mode.Alpha; RequestStop clears _running, so the recursive call queues the new tasks.
			' Otherwise the request is dropped.
			If _tasks IsNot Nothing AndAlso _tasks(0).Mode = Mode.Alpha Then
				RequestStop(True)
				StartJobs(tasks)
			End If
			Return
		End If

		defragCurrentFile = Nothing
		_defragInfo = Nothing
		' Replacement is detected by reference: ProcessJobs compares the array it was queued with
		' against this field.
		_tasks = tasks
		_running = True
		ThreadPool.QueueUserWorkItem(AddressOf ProcessJobs, tasks)
	End Sub

	''' <summary>
	''' Runs on a thread-pool thread, so every event raised here reaches handlers off the UI thread.
	''' One run at a time: a replaced run ends before the run that replaced it starts, and only the latter completes.
	''' </summary>
	Private Sub ProcessJobs(ByVal state As Object)
		Dim tasks() As DefragTask = CType(state, DefragTask())
		SyncLock runLock
			For Each job As DefragTask In tasks
				' Checked only between tasks, so a stop or a newer StartJobs takes effect once the
				' task now in MyBase.Start returns.
				If Not _running OrElse tasks IsNot _tasks Then Exit For
				RaiseEvent ItemStarting(Me, New TaskEventArgs(job))
				MyBase.Start(job.Drive, job.Mode, job.Priority, job.Weight)
				RaiseEvent ItemFinished(Me, New TaskEventArgs(job))
			Next
			' A replaced run leaves _running, the cached data and the Completed event to the run
			' that replaced it.
			If tasks IsNot _tasks Then Return

			_running = False
			defragCurrentFile = Nothing
			_defragInfo = Nothing
			RaiseEvent Completed(Me, EventArgs.Empty)
		End SyncLock
	End Sub

	Public Sub RequestStop(ByVal cancel As Boolean)
		' Calls the base Stop only while a run is marked active; clearing _running first also ends
		' the worker's loop at its next check.
		If _running Then
			_running = False
			MyBase.Stop(cancel)
		End If
	End Sub

	Protected Overrides Sub RaiseMessage(ByVal text As String, ByVal args() As Object)
		' Only the text is forwarded; args are dropped.
		RaiseEvent Message(Me, New MessageEventArgs(text))
	End Sub

	Protected Overrides Sub RaiseDataReady(ByVal data As DefragData)
		' Each DataReady overwrites the cached data.
		_defragInfo = data
		RaiseEvent DataReady(Me, New DataEventArgs(data))
	End Sub

	Protected Overrides Sub RaiseItemProcessed(ByVal code As Integer, ByVal item As DefragItem, ByVal text As String, ByVal args() As Object)
		defragCurrentFile = item.Path
		RaiseEvent ItemProcessed(Me, New ItemProcessedEventArgs(code, item, text))
	End Sub

	Protected Overrides Sub RaiseProgress(ByVal total As ULong, ByVal processed As ULong, ByVal stage As Integer)
		RaiseEvent Progress(Me, New ProgressEventArgs(total, processed, stage))
	End Sub

	Protected Overrides Sub RaiseItemFound(ByVal data As DefragData, ByVal item As DefragItem)
		' Only the first data seen since the cache was last cleared is kept here.
		If _defragInfo Is Nothing Then
			_defragInfo = data
		End If
		defragCurrentFile = item.Path
		RaiseEvent ItemFound(Me, New ItemFoundEventArgs(data, item))
	End Sub

	Protected Overrides Sub RaiseStatusChanged(ByVal path As String, ByVal processedFiles As ULong, ByVal totalFiles As ULong, ByVal processedBytes As ULong, ByVal totalBytes As ULong)
		defragCurrentFile = path
		' The bytes found are not passed on.
		RaiseEvent StatusChanged(Me, New StatusEventArgs(processedFiles, totalFiles, processedBytes))
	End Sub

	Public Shared ReadOnly Property GetInstance As DefragMonitor
		Get
			If _instance Is Nothing Then
				_instance = New DefragMonitor
			End If
			Return _instance
		End Get
	End Property

	Public Sub New()
	End Sub
End Class

Public Class TaskEventArgs
	Inherits EventArgs

	Public Task As DefragTask

	Public Sub New(ByVal task As DefragTask)
		Me.Task = task
	End Sub
End Class

Public Class DefragTask
	Public Weight As Double
	Public Mode As Mode
	Public Drive As String
	''' <summary>
	''' Defaults to 100; only the four-argument constructor changes it.
	''' </summary>
	Public Priority As Integer = 100

	Public Sub New(ByVal drive As String, ByVal mode As Mode, ByVal weight As Double)
		Me.Drive = drive
		Me.Mode = mode
		Me.Weight = weight
	End Sub

	Public Sub New(ByVal drive As String, ByVal mode As Mode, ByVal weight As Double, ByVal priority As Integer)
		Me.Drive = drive
		Me.Mode = mode
		Me.Weight = weight
		Me.Priority = priority
	End Sub
End Class
