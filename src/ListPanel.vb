' Arranges a vertical stack of SlidingLabelPanel items under a title label, adding them as child
' controls and listening to their expanding, collapsing, settled and expanded events. SetItems and
' the constructors fill the item list, then CreateComponents lays items out and attaches handlers,
' with SetItems first detaching the old ones. While an item grows or shrinks, every item after it
' is moved to sit 2 pixels under its predecessor, and Refreshing stays true until an item settles
' or finishes expanding. ActivateItems applies each toggleable child once, and RefreshAll walks
' the control tree re-reading values.
Imports Interfaces

''' <summary>
''' Component that holds other components in different panels
''' </summary>
Partial Public Class ListPanel
    Implements IToggleable

#Region "Constants"

    Private Const ScreenEdgeOffset As Integer = 2

#End Region

#Region "Fields"

    ''' <summary>
    ''' Loaded once for all instances by the shared constructor; stays Nothing if loading fails, and
    ''' the paint handler then draws nothing.
    ''' </summary>
    Private Shared ReadOnly ComponentBackgroundImage As Image
    Private items As New List(Of SlidingLabelPanel)
    Public Key As String
    ''' <summary>
    ''' Cached image size used to anchor the watermark to the bottom-right corner; both stay 0 when
    ''' the image fails to load.
    ''' </summary>
    Private Shared ReadOnly BackgroundImageHeight As Integer
    Private Shared ReadOnly BackgroundImageWidth As Integer
    Public ShowWatermark As Boolean = True

#End Region

    ''' <summary>
    ''' Occurs when a component inside the group has settled
    ''' </summary>
    Public Event ItemSelected As EventHandler(Of ControlEventArgs)

    Public Property Expanded As Boolean

    Public Shadows Property Focused As Boolean

    Public Property Refreshing As Boolean

    Public Property Active As Boolean

    Private Property AllComponentsAreInProgress As Boolean

#Region "Constructors"

    ''' <summary>
    ''' Static Initializer
    ''' </summary>
    Shared Sub New()
        ' Errors are logged rather than thrown so a failed image load cannot stop the type from
        ' initializing.
        Try
            ComponentBackgroundImage = ImageLoader.GetImage(Module1.DecryptString("", 12))
            BackgroundImageHeight = ComponentBackgroundImage.Height
            BackgroundImageWidth = ComponentBackgroundImage.Width
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Used for designer
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        TitleLabel.BackColor = AppTheme.SectionTitleBackColor
        TitleLabel.ForeColor = AppTheme.SectionTitleTextColor

        AddHandler Me.Paint, AddressOf FillComponents

        Me.AutoScroll = True

        UpdateHint()
    End Sub

    Public Sub UpdateHint()
        ' Reads the hint from the shared translator each time, so calling UpdateHint again picks
        ' up the current translation.
        HintLabel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 12), 1190)
    End Sub

    ''' <summary>
    ''' Creates new group with the given title
    ''' </summary>
    Public Sub New(ByVal caption As String, ByVal ParamArray panels As SlidingLabelPanel())
        ' The parameterless constructor runs first, so the title label exists before Title is set
        ' and the list is empty before SetItems.
        Me.New()
        Title = caption
        ErrorLogger.Log(Localizator.[Shared].Translate(Module1.DecryptString("", 15), 1189) & caption)
        SetItems(panels)
    End Sub

    ''' <summary>
    ''' Creates new group with the given title and key
    ''' </summary>
    Public Sub New(ByVal caption As String, ByVal itemKey As String, ByVal expand As Boolean, ByVal ParamArray panels As SlidingLabelPanel())
        Me.New(caption, panels)
        Key = itemKey
        Expanded = expand
    End Sub

    ''' <summary>
    ''' Creates new group with the given title and key
    ''' </summary>
    Public Sub New(ByVal caption As String, ByVal itemKey As String, ByVal ParamArray panels As SlidingLabelPanel())
        Me.New(caption, panels)
        Key = itemKey
    End Sub

    ''' <summary>
    ''' Creates new group with the given components
    ''' </summary>
    Public Sub New(ByVal ParamArray panels As SlidingLabelPanel())
        Me.New()
        ' A Nothing array leaves the group with no items; the panels are copied into a fresh list,
        ' so later changes to the array do not affect the group.
        items = New List(Of SlidingLabelPanel)
        If panels IsNot Nothing Then
            For Each cr As SlidingLabelPanel In panels
                items.Add(cr)
            Next
        End If
        CreateComponents()
    End Sub

    Public Sub New(ByVal expand As Boolean, ByVal ParamArray panels As SlidingLabelPanel())
        Me.New(panels)
        Expanded = expand
    End Sub

#End Region

#Region "Properties"

    Public Property Title As String
        Get
            Return TitleLabel.Text
        End Get
        Set(value As String)
            TitleLabel.Text = value
        End Set
    End Property

    Public Function GetItems() As SlidingLabelPanel()
        ' Returns a new array, so callers cannot change the group's list through it; SetItems
        ' replaces items.
        Return items.ToArray()
    End Function

#End Region

#Region "Methods"

    ''' <summary>
    ''' Replaces the components of the group
    ''' </summary>
    Public Sub SetItems(ByVal ParamArray panels As SlidingLabelPanel())
        ' Old items are taken off the control and unhooked before the list is replaced, so they no
        ' longer move siblings or raise ItemSelected through this group.
        For Each old As SlidingLabelPanel In items
            Me.Controls.Remove(old)
            RemoveHandler old.Expanding, AddressOf OnItemExpanding
            RemoveHandler old.Collapsing, AddressOf OnItemCollapsing
            RemoveHandler old.Settled, AddressOf OnItemSettled
            RemoveHandler old.Expanded, AddressOf OnItemExpanded
        Next
        items = New List(Of SlidingLabelPanel)
        For Each it As SlidingLabelPanel In panels
            items.Add(it)
        Next
        CreateComponents()
    End Sub

    ''' <summary>
    ''' Recalculates components positions
    ''' </summary>
    Private Sub CalculateComponentPositions()
        ' Items start 4 pixels below the title with a 2-pixel gap, each one pixel narrower than
        ' the group; with a 20-pixel title and items 30 and 40 high they land at Y 24 and Y 56.
        Dim componentLocation As New Point(1, TitleLabel.Height + 4)
        TitleLabel.Location = New Point(1, 0)
        TitleLabel.Width = Me.Width - 1
        If items Is Nothing Then Return
        For Each cc As SlidingLabelPanel In items
            cc.Location = componentLocation
            componentLocation = New Point(componentLocation.X, componentLocation.Y + cc.Size.Height + 2)
            cc.Size = New Size(Me.Width - 1, cc.Size.Height)
            cc.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Next

        ' A lone locked item fills the whole group instead of keeping its stacked position and
        ' height.
        If items.Count = 1 AndAlso items(0).Locked Then
            items(0).Dock = DockStyle.Fill
        End If
    End Sub

    ''' <summary>
    ''' Creates components
    ''' </summary>
    Private Sub CreateComponents()
        CalculateComponentPositions()
        For Each comp As SlidingLabelPanel In items
            Me.Controls.Add(comp)
        Next
        For Each cc As SlidingLabelPanel In items
            AddHandler cc.Expanding, AddressOf OnItemExpanding
            AddHandler cc.Collapsing, AddressOf OnItemCollapsing
        Next
        For Each cc As SlidingLabelPanel In items
            AddHandler cc.Settled, AddressOf OnItemSettled
            AddHandler cc.Expanded, AddressOf OnItemExpanded
        Next
    End Sub

    Private Sub OnItemExpanding(ByVal sender As Object, ByVal e As EventArgs)
        Refreshing = True
        FocusComponent(CType(sender, SlidingLabelPanel))
    End Sub

    ''' <summary>
    ''' Moves the components below the given one right under their predecessors
    ''' </summary>
    Private Sub FocusComponent(ByVal panel As SlidingLabelPanel)
        For Each cr As SlidingLabelPanel In items
            ' Items are visited in list order, so each moved item uses its predecessor's already
            ' updated position; if item 0 sits at Y 24 and is now 50 high, item 1 moves to Y 76
            ' and item 2 follows from there.
            If items.IndexOf(cr) > items.IndexOf(panel) Then
                Dim X As Integer = cr.Location.X
                Dim prevComponent As SlidingLabelPanel = items(items.IndexOf(cr) - 1)
                Dim Y As Integer = prevComponent.Location.Y + prevComponent.Size.Height
                cr.Location = New Point(X, Y + 2)
            End If
        Next
    End Sub

    Private Sub OnItemCollapsing(ByVal sender As Object, ByVal e As EventArgs)
        Refreshing = True
        ' When this flag is set, every item not under the mouse is expanded before positions are
        ' adjusted.
        If AllComponentsAreInProgress Then
            ExpandItems()
        End If
        FocusComponent(CType(sender, SlidingLabelPanel))
    End Sub

    ''' <summary>
    ''' Raises ItemSelected event for external use
    ''' </summary>
    Private Sub OnItemSettled(ByVal sender As Object, ByVal e As EventArgs)
        ' Subscribers receive the settled item as the event's control before Refreshing is cleared
        ' and every item's title is refreshed.
        RaiseEvent ItemSelected(sender, New ControlEventArgs(CType(sender, SlidingLabelPanel)))
        Refreshing = False
        For Each cc As SlidingLabelPanel In items
            cc.RefreshTitle()
        Next
    End Sub

    Private Sub OnItemExpanded(ByVal sender As Object, ByVal e As EventArgs)
        Refreshing = False
    End Sub

    ''' <summary>
    ''' Expands every component that is not hovered
    ''' </summary>
    Private Sub ExpandItems()
        For Each comp As SlidingLabelPanel In items
            If Not comp.Hovered Then
                comp.Expand()
            End If
        Next
    End Sub

    Private Sub GroupSizeChanged(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Resizes group label as needed
    ''' </summary>
    Private Sub ResizeCustomGroup(ByVal sender As Object, ByVal e As EventArgs)
        TitleLabel.Size = New Size(Me.Width, TitleLabel.Height)
    End Sub

    Private Sub FillComponents(ByVal sender As Object, ByVal e As PaintEventArgs)
        If ShowWatermark AndAlso ComponentBackgroundImage IsNot Nothing Then
            ' Draws the image flush with the bottom-right corner: a 300×200 group with a 64×32
            ' image draws it at (236, 168).
            e.Graphics.DrawImage(ComponentBackgroundImage, Me.Width - BackgroundImageWidth, Me.Height - BackgroundImageHeight)
        End If
    End Sub

    Private Function IToggleable_GetActive() As Boolean Implements IToggleable.IsActive
        Return Active
    End Function

    Private Sub IToggleable_SetActive(ByVal value As Boolean) Implements IToggleable.SetActive
        Active = value
    End Sub

    ''' <summary>
    ''' Applies all components of the group once
    ''' </summary>
    Public Sub ActivateItems()
        ' Runs only once until Active is cleared through SetActive; a child already reporting
        ' active is skipped, and any other is applied and then marked active.
        If Active Then
            Return
        End If

        For Each comp As SlidingLabelPanel In items
            Dim groupComponent As IToggleable = TryCast(comp, IToggleable)
            If groupComponent IsNot Nothing Then
                If Not groupComponent.IsActive() Then
                    groupComponent.Apply()
                    groupComponent.SetActive(True)
                End If
            End If
        Next
        Active = True
    End Sub

    Private Sub IToggleable_Apply() Implements IToggleable.Apply
        ' Lets groups nest: applying a group activates its own toggleable items.
        ActivateItems()
    End Sub

    ''' <summary>
    ''' Reloads text for all components
    ''' </summary>
    Public Sub RefreshAll()
        For Each comp As SlidingLabelPanel In items
            LoadTextForComponents(comp)
        Next
    End Sub

    ''' <summary>
    ''' Refreshes the control and all its children
    ''' </summary>
    Private Shared Sub LoadTextForComponents(ByVal target As Control)
        ' Depth-first: a control's own value is refreshed before its children's, and controls not
        ' implementing IRestorable are only walked through.
        Dim nextComponent As IRestorable = TryCast(target, IRestorable)
        If nextComponent IsNot Nothing Then
            nextComponent.RefreshValue()
        End If
        For Each child As Control In target.Controls
            LoadTextForComponents(child)
        Next
    End Sub

#End Region

End Class
