' A WinForms user control with a title label that animates its own height between its full size
' and just the title strip. Expand shrinks the control frame by frame down to TotalHeight, and
' Collapse grows it back to the size captured on the first Expand. Each frame processes pending
' messages and sleeps, and m_busy blocks re-entry while a loop runs. Hovered records that the
' shrunk state was reached, and OnTitleMouseDown uses it to choose which of the two to run.
' Expanding and Collapsing fire on every frame; Expanded ends Expand and Settled ends Collapse.
Option Strict On

''' <summary>
''' Базовый контрол с заголовком
''' </summary>
Public Class SlidingLabelPanel

    ''' <summary>
    ''' When True, both animations move Top so that the bottom edge stays where it was.
    ''' </summary>
    Private m_isExpanded As Boolean
    Protected ContinuousRefresh As Boolean
    ''' <summary>
    ''' Height that Collapse grows back to. It is captured on the first Expand, raised by
    ''' ExpandedSize and kept at the current width by the SizeChanged handler.
    ''' </summary>
    Private m_pnlFull As System.Drawing.Size
    Protected Animating As Boolean
    Private m_hovered As Boolean
    ''' <summary>
    ''' Set for the whole of either animation loop. Application.DoEvents inside the loop can deliver
    ''' another click, and this flag turns that nested call into a no-op.
    ''' </summary>
    Private m_busy As Boolean
    ''' <summary>
    ''' Location at the first Expand. Its Y plus the full height gives the bottom edge used to place
    ''' the shrunk control.
    ''' </summary>
    Private m_pnlFull_Start As System.Drawing.Point
    Private _needCircle As Boolean
    Private m_locked As Boolean

    Protected HeaderHeight As Integer = 18

    Private m_backgroundColor As Color = AppTheme.TitleBackColor
    Private m_secondaryColor As Color = AppTheme.SecondaryBackColor
    Private m_defaultTextColor As Color = AppTheme.TitleTextColor
    Private m_hoverTextColor As Color = AppTheme.TitleHoverTextColor

    Protected RefreshThreshold As Integer = 5
    Protected LabelPadding As Integer = 16

    ''' <summary>
    ''' Fraction of the current height removed per Expand frame or added per Collapse frame.
    ''' </summary>
    Private mrlAnimationSpeed As Double = 0.3
    ''' <summary>
    ''' Target milliseconds per animation frame; time already spent on the frame is deducted before
    ''' sleeping.
    ''' </summary>
    Private m_iSpeedTimeout As Integer = 15
    Private m_firstExpand As Boolean = True

    Public Event Expanding As EventHandler
    Public Event Collapsing As EventHandler
    Public Event Expanded As EventHandler
    Public Event Settled As EventHandler

#Region "Coontruct/Init"
    ''' <summary>
    ''' Logs a localized message with the title appended after normal construction.
    ''' </summary>
    Public Sub New(ByVal titleText As String)
        Me.New()
        Me.Title = titleText
        ErrorLogger.Log(Localizator.[Shared].Translate("", 1188) & titleText)
    End Sub

    Public Sub New()
        InitializeComponent()

        BackgroundColor = AppTheme.TitleBackColor
        DefaultTextColor = AppTheme.TitleTextColor
        BackColor = AppTheme.WindowBackColor
        DoubleBuffered = True
        ' Both colour setters also write to TitleLabel, so the title picks up the theme colours
        ' here.
        Locked = True

        AddHandler TitleLabel.MouseEnter, AddressOf TitleLabel_MouseEnter
        AddHandler TitleLabel.MouseLeave, AddressOf TitleLabel_MouseLeave
        AddHandler Me.Load, AddressOf SlidingLabelPanel_Load

        ' On Windows 7 or later, a subclass marked with NoWin7Support starts disabled.
        If AppTheme.IsWin7OrLater Then
            If Attribute.IsDefined(Me.GetType(), GetType(Interfaces.NoWin7Support)) Then
                Enabled = False
            End If
        End If
    End Sub

    Private Sub SlidingLabelPanel_Load(ByVal sender As Object, ByVal e As EventArgs)

        If Not DesignMode Then
            ' Chooses the theme-specific image set; DesignMode skips ImageLoader in the designer.
            TitleLabel.Image = ImageLoader.GetImage(If(AppTheme.IsWin7OrLater, "expander_open.bmp", "o_.bmp"))
        End If

    End Sub

    Private Sub TitleLabel_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)

        If Not DesignMode Then
            TitleLabel.Image = ImageLoader.GetImage(If(AppTheme.IsWin7OrLater, "expander_close.bmp", "c_.bmp"))
        End If

    End Sub

    Private Sub TitleLabel_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)

        TitleLabel.Image = ImageLoader.GetImage("hover_.bmp")

    End Sub

#End Region
#Region "Properties"

    Public Property ImageVisible() As Boolean
        Get
            Return _needCircle
        End Get
        Set(ByVal value As Boolean)
            _needCircle = value
        End Set
    End Property

    ''' <summary>
    ''' Текст заголовка
    ''' </summary>
    Public Property Title() As String
        Get
            Return TitleLabel.Text
        End Get
        Set(ByVal value As String)
            TitleLabel.Text = value
        End Set
    End Property

    Public WriteOnly Property TitleHeight() As Integer
        Set(ByVal value As Integer)
            TitleLabel.Size = New Size(TitleLabel.Width, value)
        End Set
    End Property

    ''' <summary>
    ''' TitleMargin is 0, so this equals the label height; it is the height Expand shrinks to.
    ''' </summary>
    Public ReadOnly Property TotalHeight() As Integer
        Get
            Return TitleLabel.Size.Height + TitleMargin * 2
        End Get
    End Property

    Private Shared ReadOnly Property TitleMargin() As Integer
        Get
            Return 0
        End Get
    End Property

    Public Property Hovered() As Boolean
        Get
            Return m_hovered
        End Get
        Set(ByVal value As Boolean)
            m_hovered = value
        End Set
    End Property

    Public Property FrameDelay() As Integer
        Get
            Return m_iSpeedTimeout
        End Get
        Set(ByVal value As Integer)
            m_iSpeedTimeout = value
        End Set
    End Property

    Public Property SecondaryColor() As System.Drawing.Color
        Get
            Return m_secondaryColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            m_secondaryColor = value
        End Set
    End Property

    Public Property BackgroundColor() As System.Drawing.Color
        Get
            Return m_backgroundColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            m_backgroundColor = value
            ' Both text colour setters write ForeColor, so whichever was assigned last is the
            ' colour shown.
            TitleLabel.BackColor = value
        End Set
    End Property

    Public Property HoverTextColor() As System.Drawing.Color
        Get
            Return m_hoverTextColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            m_hoverTextColor = value
            TitleLabel.ForeColor = value
        End Set
    End Property

    Public Property DefaultTextColor() As System.Drawing.Color
        Get
            Return m_defaultTextColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            m_defaultTextColor = value
            TitleLabel.ForeColor = value
        End Set
    End Property

    Public Property GrowthFactor() As Double
        Get
            Return mrlAnimationSpeed
        End Get
        Set(ByVal value As Double)
            mrlAnimationSpeed = value
        End Set
    End Property

    ''' <summary>
    ''' If the control has been made taller than the stored full size, the getter adopts the current
    ''' size before returning it.
    ''' </summary>
    Public ReadOnly Property ExpandedSize() As Size
        Get
            If m_pnlFull.Height < Me.Height Then
                m_pnlFull = Me.Size
            End If

            Return m_pnlFull
        End Get
    End Property

    Public Property IsExpanded() As Boolean
        Get
            Return m_isExpanded
        End Get
        Set(ByVal value As Boolean)
            m_isExpanded = value
        End Set
    End Property

    Public Property Locked() As Boolean
        Get
            Return m_locked
        End Get
        Set(ByVal value As Boolean)
            m_locked = value
        End Set
    End Property
#End Region
#Region "Методы Раскрыть/скрыть"
    ''' <summary>
    ''' The shrinking animation. Its guards require that no loop is running and that the control is
    ''' not already shrunk.
    ''' </summary>
    Public Overridable Sub Expand()
        Dim timeStart As DateTime
        Dim nextSize As Size
        Dim heightChange As Integer
        Dim remain As Integer

        If m_busy Then Return
        If Hovered Then Return

        ' Only the first call records the full size and position. Later calls keep shrinking
        ' toward the same bottom edge.
        If m_firstExpand Then
            m_firstExpand = False
            m_pnlFull = Me.Size
            m_pnlFull_Start = Me.Location
        End If
        m_busy = True

        Do
            If Me.Size.Height > TotalHeight Then
                timeStart = DateTime.Now
                ' With GrowthFactor 0.3, TotalHeight 18 and a start height of 200, heights go 140,
                ' 98, 68, 47, 32, 22. The next value, 15, is below 18, so the loop stops and the
                ' height snaps to 18.
                nextSize = New Size(Me.Size.Width, CInt(Fix(Me.Size.Height * (1.0 - GrowthFactor))))
                If nextSize.Height < TotalHeight Then Exit Do

                heightChange = Me.Size.Height - nextSize.Height
                Me.Size = nextSize
                ' heightChange is positive here, so moving Top down by it keeps the bottom edge
                ' fixed.
                If m_isExpanded Then
                    Me.Top += heightChange
                End If
                RaiseExpanding()

                If Me.Visible Then
                    Application.DoEvents()
                    ' Sleeps for whatever remains of FrameDelay after this frame's work. Frames
                    ' that take no real time, because the control is hidden, run back to back.
                    remain = FrameDelay - CInt(DateTime.Now.Subtract(timeStart).TotalMilliseconds)

                    If remain > 0 Then
                        System.Threading.Thread.Sleep(remain)
                    ElseIf remain < -100 Then
                        Exit Do
                    End If
                End If
            Else
                Exit Do
            End If
        Loop

        Me.Size = New Size(Me.Size.Width, TotalHeight)
        If m_isExpanded Then
            ' Puts the bottom edge back at the original bottom, whatever rounding or an early exit
            ' left behind.
            Me.Top = m_pnlFull_Start.Y + m_pnlFull.Height - Me.Height
        End If
        RaiseExpanding()
        ' Marks the shrunk state, which Collapse requires and which also makes TitleLabel_Paint
        ' draw its border.
        Hovered = True
        m_busy = False
        Me.Refresh()
        RaiseExpanded()
    End Sub

    Public Overridable Sub Collapse()
        Dim timeStart As DateTime
        Dim nextSize As Size
        Dim heightChange As Integer
        Dim remain As Integer

        If m_busy Then Return
        ' Runs only from the shrunk state, so a Collapse without an earlier Expand does nothing.
        If Not Hovered Then Return
        m_busy = True
        Hovered = False

        Do
            If Me.Size.Height < m_pnlFull.Height Then
                timeStart = DateTime.Now
                ' Starting from 18 toward a full height of 200 at factor 0.3, heights go 23, 29,
                ' 37, 48, 62, 80, 104, 135, 175. Then 227 exceeds 200, so the loop stops and the
                ' size is set to m_pnlFull.
                nextSize = New Size(Me.Size.Width, CInt(Fix(Me.Size.Height * (1.0 + GrowthFactor))))
                If nextSize.Height > m_pnlFull.Height Then Exit Do

                ' heightChange is negative while growing, so Top moves up by the growth and the
                ' bottom stays fixed.
                heightChange = Me.Size.Height - nextSize.Height
                If m_isExpanded Then
                    Me.Top += heightChange
                End If
                Me.Size = nextSize
                RaiseCollapsing()

                If Me.Visible Then
                    Me.Refresh()
                    Application.DoEvents()
                    remain = FrameDelay - CInt(DateTime.Now.Subtract(timeStart).TotalMilliseconds)

                    If remain > 0 Then
                        System.Threading.Thread.Sleep(remain)
                    ElseIf remain < -200 Then
                        Exit Do
                    End If
                End If
            Else
                Exit Do
            End If
        Loop

        ' Restores both dimensions of the stored full size, including a width kept current by the
        ' SizeChanged handler.
        Me.Size = m_pnlFull
        RaiseCollapsing()
        Me.Refresh()
        Hovered = False
        m_busy = False
        RefreshUntilSettled()
    End Sub

    Protected Sub RaiseExpanding()
        RaiseEvent Expanding(Me, EventArgs.Empty)
    End Sub

    Protected Sub RaiseCollapsing()
        RaiseEvent Collapsing(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Clears the border before notifying listeners that the shrink has finished.
    ''' </summary>
    Protected Sub RaiseExpanded()
        Me.BorderStyle = BorderStyle.None
        RaiseEvent Expanded(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' When ContinuousRefresh is set, repaints RefreshThreshold times with 10 ms pauses, about 50
    ''' ms at the default of 5. Settled is raised either way.
    ''' </summary>
    Protected Sub RefreshUntilSettled()
        Dim i As Integer

        If ContinuousRefresh Then
            Application.DoEvents()
            i = 1
            While i <= RefreshThreshold
                If Me.Visible Then
                    Me.Refresh()
                    System.Threading.Thread.Sleep(10)
                End If
                i += 1
            End While
        End If

        RaiseEvent Settled(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Keeps the title stretched across the full width and at the margin.
    ''' </summary>
    Private Sub SlidingLabelPanel_SizeChanged(ByVal sender As Object, ByVal e As EventArgs)
        TitleLabel.Location = New Point(TitleMargin, TitleMargin)
        TitleLabel.Size = New Size(Me.Width - TitleMargin * 2, TitleLabel.Height)
        ' Only the width is synced, so the next Collapse keeps the current width but the
        ' remembered height.
        If m_pnlFull.Width <> Me.Size.Width Then
            m_pnlFull = New Size(Me.Size.Width, m_pnlFull.Height)
        End If
        Me.Invalidate(False)

    End Sub

#End Region

#Region "ClickTitle"
    ''' <summary>
    ''' Toggles between the two animations: a control that is not shrunk is shrunk, otherwise it is
    ''' grown back.
    ''' </summary>
    Protected Sub OnTitleMouseDown(ByVal p_sender As Object, ByVal e As MouseEventArgs)

        If Not Hovered Then
            Me.Expand()
            Return
        End If
        Me.Collapse()
    End Sub
#End Region
    Private Sub TitleLabel_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        ' The black one-pixel border appears only while the control is in the shrunk state.
        If m_hovered Then
            Dim blackColor As Color = Color.Black
            ControlPaint.DrawBorder(e.Graphics, Me.TitleLabel.ClientRectangle, blackColor, 1, ButtonBorderStyle.Solid, blackColor, 1, ButtonBorderStyle.Solid, blackColor, 1, ButtonBorderStyle.Solid, blackColor, 1, ButtonBorderStyle.Solid)
        End If

    End Sub

    Public Sub RefreshTitle()
        TitleLabel.Refresh()
    End Sub

    Private Sub SlidingLabelPanel_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)

        If ImageVisible Then
            Dim circle As Image = ImageLoader.GetImage("circle_.bmp")
            ' Anchors the image to the bottom-right corner, so it follows the bottom edge as the
            ' height animates.
            e.Graphics.DrawImage(circle, Me.Width - circle.Width, Me.Height - circle.Height)
        End If

    End Sub
End Class
