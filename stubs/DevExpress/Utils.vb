' Stand-in for the DevExpress WinForms controls (DevExpress.Utils, DevExpress.LookAndFeel, DevExpress.Data),
' built on plain Windows Forms: appearance, look-and-feel and option objects that the other stand-ins share.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum HorzAlignment
        [Default]
        Center
        Far
    End Enum

    Public Enum WordWrap
        [Default]
        NoWrap
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Friend Owner As AppearanceObject
        Private _align As HorzAlignment
        Public Property WordWrap As WordWrap

        Public Property HAlignment() As HorzAlignment
            Get
                Return _align
            End Get
            Set(ByVal value As HorzAlignment)
                _align = value
                Owner.Apply()
            End Set
        End Property
    End Class

    ' Colours and font of a part of a control; when it belongs to a control (Owner), it shows them on it.
    Public Class AppearanceObject
        Friend Owner As Control
        Private _fore As Color
        Private _back As Color
        Private _font As Font
        Public Property BackColor2 As Color
        Public Property BorderColor As Color
        Public Property GradientMode As Drawing2D.LinearGradientMode
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions With {.Owner = Me}

        Friend Sub New(Optional ByVal owner As Control = Nothing)
            Me.Owner = owner
        End Sub

        Public Property ForeColor() As Color
            Get
                Return _fore
            End Get
            Set(ByVal value As Color)
                _fore = value
                Apply()
            End Set
        End Property

        Public Property BackColor() As Color
            Get
                Return _back
            End Get
            Set(ByVal value As Color)
                _back = value
                Apply()
            End Set
        End Property

        Public Property Font() As Font
            Get
                Return _font
            End Get
            Set(ByVal value As Font)
                _font = value
                Apply()
            End Set
        End Property

        Friend Sub Apply()
            If Owner Is Nothing Then Return
            If Not _fore.IsEmpty Then Owner.ForeColor = _fore
            If Not _back.IsEmpty Then Owner.BackColor = _back
            If _font IsNot Nothing Then Owner.Font = _font
            Dim align As HorzAlignment = TextOptions.HAlignment
            If TypeOf Owner Is TextBox Then
                DirectCast(Owner, TextBox).TextAlign = If(align = HorzAlignment.Center, HorizontalAlignment.Center, If(align = HorzAlignment.Far, HorizontalAlignment.Right, HorizontalAlignment.Left))
            ElseIf TypeOf Owner Is Label Then
                DirectCast(Owner, Label).TextAlign = If(align = HorzAlignment.Center, ContentAlignment.TopCenter, If(align = HorzAlignment.Far, ContentAlignment.TopRight, ContentAlignment.TopLeft))
            End If
        End Sub
    End Class

    ' The appearances of the parts of a grid view or a tree list (kept only).
    Public Class ViewAppearances
        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property ColumnFilterButtonActive As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property FilterCloseButton As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupButton As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property RowSeparator As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property TreeLine As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    ' Behaviour, selection and view options of a grid view or a tree list.
    Public Class ViewOptions
        Public Property Editable As Boolean = True
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceFocusedRow As Boolean = True
        Public Property EnableAppearanceHideSelection As Boolean = True
        Public Property UseIndicatorForSelection As Boolean = True
        Public Property AutoWidth As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowColumnHeaders As Boolean = True
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowGroupPanel As Boolean = True
    End Class

End Namespace

Namespace DevExpress.Utils.Controls

    ' A named part that the designer initialises (BeginInit/EndInit).
    Public Class InitObject
        Implements ISupportInitialize
        Public Property Name As String

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A component that the designer puts in its container and initialises.
    Public Class InitComponent
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

    Public Class DefaultLookAndFeel
        Inherits DevExpress.Utils.Controls.InitComponent
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace

Namespace DevExpress.Data

    Public Enum UnboundColumnType
        [String]
    End Enum

End Namespace
