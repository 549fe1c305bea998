' Stand-in for the DevExpress WinForms editors (DevExpress.XtraEditors and its Controls and Repository namespaces),
' built on plain Windows Forms: each editor is the matching Windows Forms control, its Properties object passes its
' settings on to it.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Office2003
    End Enum

    Public Enum CheckStyles
        Standard
        Radio
    End Enum

    Public Class EditorButton
    End Class

    Public Class RadioGroupItem
        Friend Button As New RadioButton
        Public Property Value As Object

        Public Sub New(ByVal value As Object, ByVal description As String)
            Me.Value = value
            Button.Text = description
        End Sub

        Public Property Description() As String
            Get
                Return Button.Text
            End Get
            Set(ByVal value As String)
                Button.Text = value
            End Set
        End Property
    End Class

    Public Class RadioGroupItemCollection
        Inherits List(Of RadioGroupItem)
        Friend Owner As RadioGroup

        Public Shadows Sub AddRange(ByVal items As RadioGroupItem())
            MyBase.AddRange(items)
            For Each item As RadioGroupItem In items
                Owner.Controls.Add(item.Button)
            Next
            Owner.EditValue = Owner.EditValue
            Owner.PerformLayout()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ' The Properties object of an editor: its settings, passed on to the editor control (Owner).
    Public Class RepositoryItem
        Implements ISupportInitialize
        Protected ReadOnly Owner As Control
        Private _border As BorderStyles = BorderStyles.Default
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New(ByVal owner As Control)
            Me.Owner = owner
            Appearance = New AppearanceObject(owner)
        End Sub

        Public Property BorderStyle() As BorderStyles
            Get
                Return _border
            End Get
            Set(ByVal value As BorderStyles)
                _border = value
                If TypeOf Owner Is TextBox Then DirectCast(Owner, TextBox).BorderStyle = If(value = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, If(value = BorderStyles.Simple, Windows.Forms.BorderStyle.FixedSingle, Windows.Forms.BorderStyle.Fixed3D))
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public Sub New(ByVal owner As TextBox)
            MyBase.New(owner)
        End Sub

        Public Property [ReadOnly]() As Boolean
            Get
                Return DirectCast(Owner, TextBox).ReadOnly
            End Get
            Set(ByVal value As Boolean)
                DirectCast(Owner, TextBox).ReadOnly = value
            End Set
        End Property

        Public Property PasswordChar() As Char
            Get
                Return DirectCast(Owner, TextBox).PasswordChar
            End Get
            Set(ByVal value As Char)
                DirectCast(Owner, TextBox).PasswordChar = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New List(Of EditorButton)

        Public Sub New(ByVal owner As TextBox)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Property CheckStyle As CheckStyles

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property Caption() As String
            Get
                Return Owner.Text
            End Get
            Set(ByVal value As String)
                Owner.Text = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public ReadOnly Property Items As RadioGroupItemCollection

        Public Sub New(ByVal owner As RadioGroup)
            MyBase.New(owner)
            Items = New RadioGroupItemCollection With {.Owner = owner}
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Vertical
    End Enum

    Public Class LabelControl
        Inherits Label
        Private _mode As LabelAutoSizeMode
        Private _tip As ToolTip
        Public ReadOnly Property Appearance As AppearanceObject

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            AutoSize = True
        End Sub

        Public Property AutoSizeMode() As LabelAutoSizeMode
            Get
                Return _mode
            End Get
            Set(ByVal value As LabelAutoSizeMode)
                _mode = value
                AutoSize = (value = LabelAutoSizeMode.Default)
            End Set
        End Property

        Public Property ToolTip() As String
            Get
                Return If(_tip Is Nothing, "", _tip.GetToolTip(Me))
            End Get
            Set(ByVal value As String)
                If _tip Is Nothing Then _tip = New ToolTip()
                _tip.SetToolTip(Me, value)
            End Set
        End Property

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If _mode = LabelAutoSizeMode.Vertical Then
                ' grows downwards to fit its wrapped text, keeping its width
                MaximumSize = New Size(Width, 0)
                MinimumSize = New Size(Width, 0)
                AutoSize = True
            End If
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
        Public Property BorderStyle As BorderStyles = BorderStyles.Default
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox
        Private ReadOnly _properties As RepositoryItemTextEdit
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            _properties = CreateProperties()
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit(Me)
        End Function

        Public ReadOnly Property Properties() As RepositoryItemTextEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue() As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
    End Class

    ' A text box whose editor buttons are kept only; a click on it raises Click.
    Public Class ButtonEdit
        Inherits TextEdit

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit(Me)
        End Function

        Public Shadows ReadOnly Property Properties() As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property
    End Class

    ' A check box, or a radio button when Properties.CheckStyle is Radio; Properties.Caption is its Text.
    Public Class CheckEdit
        Inherits CheckBox
        Private ReadOnly _properties As RepositoryItemCheckEdit

        Public Sub New()
            _properties = New RepositoryItemCheckEdit(Me)
        End Sub

        Public ReadOnly Property Properties() As RepositoryItemCheckEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue() As Object
            Get
                Return Checked
            End Get
            Set(ByVal value As Object)
                Checked = value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CBool(value)
            End Set
        End Property

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If _properties.CheckStyle = CheckStyles.Radio Then
                AutoCheck = False
                Checked = True
            End If
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _properties.CheckStyle <> CheckStyles.Radio Then Return
            ' paints a radio circle over the check box square
            Dim box As New Rectangle(0, (Height - 13) \ 2, 13, 13)
            Using brush As New SolidBrush(BackColor)
                e.Graphics.FillRectangle(brush, New Rectangle(0, box.Y - 1, 15, 15))
            End Using
            ControlPaint.DrawRadioButton(e.Graphics, box, If(Checked, ButtonState.Checked, ButtonState.Normal) Or If(Enabled, ButtonState.Normal, ButtonState.Inactive))
        End Sub
    End Class

    Public Class RadioGroup
        Inherits Panel
        Private _value As Object
        Private ReadOnly _properties As RepositoryItemRadioGroup

        Public Sub New()
            _properties = New RepositoryItemRadioGroup(Me)
        End Sub

        Public ReadOnly Property Properties() As RepositoryItemRadioGroup
            Get
                Return _properties
            End Get
        End Property

        Public Property SelectedIndex() As Integer
            Get
                Return _properties.Items.FindIndex(Function(item As RadioGroupItem) item.Button.Checked)
            End Get
            Set(ByVal value As Integer)
                For i As Integer = 0 To _properties.Items.Count - 1
                    _properties.Items(i).Button.Checked = (i = value)
                Next
            End Set
        End Property

        Public Property EditValue() As Object
            Get
                Dim index As Integer = SelectedIndex
                Return If(index < 0, _value, _properties.Items(index).Value)
            End Get
            Set(ByVal value As Object)
                _value = value
                SelectedIndex = _properties.Items.FindIndex(Function(item As RadioGroupItem) Object.Equals(item.Value, value))
            End Set
        End Property

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim count As Integer = _properties.Items.Count
            For i As Integer = 0 To count - 1
                _properties.Items(i).Button.SetBounds(4, i * Height \ count, Width - 8, Height \ count)
            Next
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public Property FireScrollEventOnMouseWheel As Boolean
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PictureEdit
        Inherits PictureBox
        Public ReadOnly Property Properties As RepositoryItem

        Public Sub New()
            Properties = New RepositoryItem(Me)
        End Sub
    End Class

End Namespace
