' Stand-in for the DevExpress WinForms bars (DevExpress.XtraBars, DevExpress.XtraBars.Docking), built on plain
' Windows Forms: a BarManager shows its bars as tool strips in the first bar dock control of its form, with a
' button for each linked item and a drop-down for each sub item. Docking settings are kept only.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Controls
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        Top
    End Enum

    Public Enum BarItemVisibility
        Always
        Never
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarLinkUserDefines
        None
        PaintStyle
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub
    End Class

    ' Options of a bar (OptionsBar) and of a controller's bars (PropertiesBar), kept only.
    Public Class BarOptions
        Public Property AllowLinkLighting As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public ReadOnly Property PaintStyle As BarItemPaintStyle

        Public Sub New(ByVal item As BarItem, Optional ByVal beginGroup As Boolean = False)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal item As BarItem, ByVal paintStyle As BarItemPaintStyle)
            Me.New(item)
            Me.PaintStyle = paintStyle
        End Sub

        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal item As BarItem, ByVal caption As String, ByVal flag1 As Boolean, ByVal flag2 As Boolean, ByVal flag3 As Boolean, ByVal width As Integer, ByVal image As Image, ByVal paintStyle As BarItemPaintStyle)
            Me.New(item)
            Me.PaintStyle = paintStyle
        End Sub

        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal beginGroup As Boolean, ByVal item As BarItem, ByVal flag As Boolean)
            Me.New(item, beginGroup)
        End Sub

        ' Adds the tool strip items of this link: a separator first when it begins a group.
        Friend Sub AddTo(ByVal items As ToolStripItemCollection, ByVal inMenu As Boolean)
            If Item Is Nothing Then Return
            If BeginGroup Then items.Add(New ToolStripSeparator())
            items.Add(Item.CreateStripItem(inMenu, PaintStyle))
        End Sub
    End Class

    ' A command of the bars; each tool strip item made for it shows its Caption, Glyph, Enabled and Visibility.
    Public Class BarItem
        Private _caption As String = ""
        Private _glyph As Image
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility
        Protected ReadOnly StripItems As New List(Of ToolStripItem)
        Public Property Id As Integer
        Public Property Name As String
        Public Property Border As BorderStyles = BorderStyles.Default
        Public Event ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)

        Public Property Caption() As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                ShowState()
            End Set
        End Property

        Public Property Glyph() As Image
            Get
                Return _glyph
            End Get
            Set(ByVal value As Image)
                _glyph = value
                ShowState()
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value
                ShowState()
            End Set
        End Property

        Public Property Visibility() As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(ByVal value As BarItemVisibility)
                _visibility = value
                ShowState()
            End Set
        End Property

        Private Sub ShowState()
            For Each stripItem As ToolStripItem In StripItems
                stripItem.Text = _caption
                stripItem.Image = _glyph
                stripItem.Enabled = _enabled
                stripItem.Available = (_visibility <> BarItemVisibility.Never)
            Next
        End Sub

        Friend Overridable Function CreateStripItem(ByVal inMenu As Boolean, ByVal paintStyle As BarItemPaintStyle) As ToolStripItem
            Dim stripItem As ToolStripItem = If(inMenu, New ToolStripMenuItem(), CType(New ToolStripButton(), ToolStripItem))
            AddHandler stripItem.Click, Sub(sender As Object, e As EventArgs) RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
            Return Register(stripItem, inMenu, paintStyle)
        End Function

        Protected Function Register(ByVal stripItem As ToolStripItem, ByVal inMenu As Boolean, ByVal paintStyle As BarItemPaintStyle) As ToolStripItem
            If Not inMenu AndAlso paintStyle <> BarItemPaintStyle.CaptionGlyph AndAlso _glyph IsNot Nothing Then
                stripItem.DisplayStyle = ToolStripItemDisplayStyle.Image
                stripItem.ToolTipText = _caption
            End If
            StripItems.Add(stripItem)
            ShowState()
            Return stripItem
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)

        Friend Overrides Function CreateStripItem(ByVal inMenu As Boolean, ByVal paintStyle As BarItemPaintStyle) As ToolStripItem
            Dim dropDown As ToolStripDropDownItem = If(inMenu, New ToolStripMenuItem(), CType(New ToolStripDropDownButton(), ToolStripDropDownItem))
            For Each link As LinkPersistInfo In LinksPersistInfo
                link.AddTo(dropDown.DropDownItems, True)
            Next
            Return Register(dropDown, inMenu, paintStyle)
        End Function
    End Class

    Public Class Bar
        Private _visible As Boolean = True
        Friend Strip As ToolStrip
        Public Property BarName As String
        Public Property Text As String
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public Property FloatLocation As Point
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)

        Public Property Visible() As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                If Strip IsNot Nothing Then Strip.Visible = value
            End Set
        End Property
    End Class

    ' The edges of the form that hold the bars; the BarManager docks them and puts its tool strips in the first.
    Public Class BarDockControl
        Inherits Panel

        Public Sub New()
            Size = Size.Empty
        End Sub
    End Class

    Public Class BarAndDockingController
        Inherits InitComponent
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property PropertiesBar As New BarOptions

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class DefaultBarAndDockingController
        Inherits Component
        Public ReadOnly Property Controller As BarAndDockingController

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            Controller = New BarAndDockingController(container)
        End Sub
    End Class

    Public Class BarManager
        Inherits InitComponent
        Public Property Form As Control
        Public Property MainMenu As Bar
        Public Property MaxItemId As Integer
        Public Property Controller As BarAndDockingController
        Public Property AllowQuickCustomization As Boolean = True
        Public Property AllowCustomization As Boolean = True
        Public Property ShowFullMenus As Boolean
        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        ' Docks the bar dock controls on the edges of the form and shows each bar that has links, and the main menu
        ' (which keeps its row even when empty), as a tool strip.
        Public Overrides Sub EndInit()
            Dim edges() As DockStyle = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}
            For i As Integer = 0 To DockControls.Count - 1
                DockControls(i).Dock = edges(i Mod 4)
            Next
            If DockControls.Count = 0 Then Return
            Dim host As BarDockControl = DockControls(0)
            ' the last added strip docks first, so the first row is added last
            For Each bar As Bar In Bars.OrderByDescending(Function(b As Bar) b.DockRow * 1000 + b.DockCol)
                If (bar.LinksPersistInfo.Count = 0 AndAlso bar IsNot MainMenu) OrElse bar.Strip IsNot Nothing Then Continue For
                bar.Strip = New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .Text = bar.Text, .Visible = bar.Visible}
                For Each link As LinkPersistInfo In bar.LinksPersistInfo
                    link.AddTo(bar.Strip.Items, False)
                Next
                host.Controls.Add(bar.Strip)
                AddHandler bar.Strip.VisibleChanged, AddressOf FitHost
                AddHandler bar.Strip.SizeChanged, AddressOf FitHost
            Next
            FitHost(host, EventArgs.Empty)
        End Sub

        Private Sub FitHost(ByVal sender As Object, ByVal e As EventArgs)
            Dim host As BarDockControl = DockControls(0)
            host.Height = Bars.Where(Function(b As Bar) b.Strip IsNot Nothing AndAlso b.Visible).Sum(Function(b As Bar) b.Strip.Height)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking

    Public Class DockManager
        Inherits InitComponent
        Public Property Controller As BarAndDockingController
        Public Property Form As Control
        Public ReadOnly Property TopZIndexControls As New List(Of String)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace
