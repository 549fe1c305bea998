''' <summary>
''' A classical loading progress bar
''' </summary>
Public Class ScrollingBanner
    Private Const cSPACE_COEFF As Integer = 3

#Region "Common"

    ''' <summary>
    ''' Worker that drives the animation; a new thread is created on each StartAnimation call.
    ''' </summary>
    Private monitoringThread As Threading.Thread
    ''' <summary>
    ''' Loop flag read by ThreadProc and RefreshBanner; StopAnimation clears it under the same lock
    ''' that OnPaint holds.
    ''' </summary>
    Private monitoringIsActive As Boolean

#End Region

#Region "Initialization"

    ''' <summary>
    ''' Creates a new instance of the progress bar
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.progressImage = ImageLoader.GetImage(If(AppTheme.IsLangGerman, "progress", "progress2"))
        ' The control draws from its own copy rather than the instance returned by ImageLoader.
        Me.progressImage = DirectCast(Me.progressImage.Clone(), Drawing.Image)

        ' Cached width, used in OnPaint to centre the image on progressOffset.
        Me.progressImageWidth = Me.progressImage.Width
        Me.MonitorProgress = False
    End Sub

#End Region

#Region "Properties"

    Private ReadOnly progressImageWidth As Integer = 50
    Private ReadOnly MonitorProgress As Boolean

#End Region

#Region "Methods"

#Region "Progress monitor"

    ''' <summary>
    ''' Enables progress monitoring
    ''' </summary>
    Public Sub StartAnimation()
        ' The flag is set before Start so the thread's first loop check already sees it as active.
        Me.monitoringThread = New Threading.Thread(AddressOf Me.ThreadProc) With {.Priority = Threading.ThreadPriority.Highest, .Name = "pipeline"}
        Me.monitoringIsActive = True
        Me.monitoringThread.Start()
    End Sub

    ''' <summary>
    ''' Disables progress monitoring
    ''' </summary>
    Public Sub StopAnimation()
        Try
            SyncLock Me.lock
                Me.monitoringIsActive = False
            End SyncLock

            ' Join is skipped if the thread has ended, or if the call comes from the thread
            ' itself, which would otherwise wait on itself forever.
            If Me.monitoringThread.IsAlive = False Then Exit Sub

            If System.Threading.Thread.CurrentThread.ManagedThreadId = Me.monitoringThread.ManagedThreadId Then Exit Sub

            ' Blocks until the loop notices the cleared flag, which takes at most one 10 ms sleep
            ' plus one pass.
            Me.monitoringThread.Join()
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

#End Region

#Region "Progress workers"

    Private ReadOnly progressImage As Drawing.Image
    Private progressOffset As Integer

    ''' <summary>
    ''' Percent of the control width, truncated by integer division; with Width 150, setting 33
    ''' stores 49, and reading gives 49*100\150 = 32.
    ''' </summary>
    Public Property Progress() As Integer
        Get
            If Me.Width = 0 Then Return 0

            Return Me.currentProgressWidth * 100 \ Me.Width
        End Get
        Set(ByVal value As Integer)
            Me.currentProgressWidth = value * Me.Width \ 100
        End Set
    End Property
    Private currentProgressWidth As Integer

#End Region

#Region "Overrides"

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        SyncLock Me.lock
            Dim graphics As Drawing.Graphics = e.Graphics
            MyBase.OnPaint(e)

            Dim backPen As New Drawing.Pen(AppTheme.ActivePipeColor1)
            Dim progressBrush As Drawing.Brush = backPen.Brush

            Dim xOffset As Integer = Me.Width * Me.progressOffset \ Me.Width
            ' The image is centred on the offset: with offset 100 and image width 50 it is drawn
            ' at x 75.
            graphics.DrawImage(Me.progressImage, xOffset - Me.progressImageWidth \ 2, 1)

            Dim borderPen As New Drawing.Pen(AppTheme.ActivePipeColor1)
            Dim barRect As Drawing.Rectangle = New Drawing.Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            graphics.DrawRectangle(borderPen, barRect)

            If Me.currentProgressWidth > 0 Then
                ' The percent text is drawn 10 px left of centre, and only once some progress is
                ' set.
                graphics.DrawString((Me.currentProgressWidth * 100 \ Me.Width).ToString() & "%", Me.Font, progressBrush, CSng(Me.Width \ 2 - 10), 1.0F)
            End If
            ' Both pens are created on every paint and released here.
            backPen.Dispose()
            borderPen.Dispose()
        End SyncLock
    End Sub

#End Region

#Region "Monitoring"

    Private ReadOnly moveForth As Boolean = True
    Private ReadOnly lock As New Object

    ''' <summary>
    ''' Monitoriing thread
    ''' </summary>
    Private Sub ThreadProc()
        Dim del As Windows.Forms.MethodInvoker = Nothing

        If Me.DesignMode Then Exit Sub

        Dim imageWidth As Integer = Me.progressImage.Width

        ' Each pass takes about 10 ms; the offset moves 3 px and wraps, so with Width 200 and
        ' image width 50, passing 250 resets it to -50 and the image re-enters from the left.
        Do While Me.monitoringIsActive
            If Me.IsDisposed Then Exit Sub

            If Me.MonitorProgress Then
                If Me.progressOffset < Me.currentProgressWidth Then
                    Me.progressOffset += 1
                End If
            Else
                If Me.moveForth Then
                    Me.progressOffset += 3
                Else
                    Me.progressOffset -= 3
                End If

                If Me.progressOffset > Me.Width + imageWidth Then
                    Me.progressOffset = -imageWidth
                End If
            End If

            Try
                ' BeginInvoke needs a window handle and only queues the repaint, so this thread
                ' never waits on the UI thread; any exception ends the thread.
                If Not Me.IsDisposed AndAlso Me.IsHandleCreated Then
                    If Not Me.monitoringIsActive Then Exit Sub

                    If del Is Nothing Then
                        del = New Windows.Forms.MethodInvoker(AddressOf Me.RefreshBanner)
                    End If
                    Me.BeginInvoke(del)
                End If
            Catch
                Exit Sub
            End Try

            System.Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Sub RefreshBanner()
        ' Runs on the UI thread; repaints queued before StopAnimation can still arrive, so the
        ' flag is checked again here.
        If Not Me.monitoringIsActive Then Exit Sub

        Me.Refresh()
    End Sub

#End Region

#End Region

End Class
