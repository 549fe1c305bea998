' A fixed-size, themed button that shows and runs an IProgramsLauncher. Setting Launcher fills in
' the text, tooltip and enabled state. If the launcher also implements IProgramsLauncherIcon, it
' sets Icon, whose width becomes left padding so OnPaint can draw the icon beside the text. A
' click runs the launcher through BusyDialog when its type carries WaitFormUser, or directly
' otherwise. It then raises LaunchCompleted, and any exception is logged rather than propagated.
Imports DevExpress.XtraEditors.Controls
Imports Interfaces

Public Class LauncherButton

#Region "Fields"

	Private _icon As Icon
	Private ReadOnly _toolTip As ToolTip
	Private _launcher As IProgramsLauncher

#End Region

#Region "Constructor"

	Public Sub New()
		InitializeComponent()

		Height = 23
		Width = 220
		AutoSize = False

		_toolTip = New ToolTip()

		AddHandler Me.Click, AddressOf LaunchOnClick
		BackColor = Color.Transparent
		AddHandler Me.MouseMove, AddressOf GoMouseHand
		Appearance.Options.UseForeColor = True
		BorderStyle = BorderStyles.Default
		LookAndFeel.UseDefaultLookAndFeel = False
		Appearance.ForeColor = AppTheme.CurrentFontColor
		LookAndFeel.SkinName = AppTheme.CurrentSkinName
	End Sub

#End Region

#Region "Properties"

	Public Property Launcher() As IProgramsLauncher
		Get
			Return _launcher
		End Get
		Set(ByVal value As IProgramsLauncher)
			_launcher = value

			' A null launcher clears only the icon; the previous text, tooltip and enabled state
			' stay as they were.
			If value Is Nothing Then
				Icon = Nothing
				Return
			End If
			Enabled = Not VistaOnlyAttribute.IsVistaOnly(_launcher)
			Text = _launcher.Name
			_toolTip.SetToolTip(Me, _launcher.Description)
			If TypeOf _launcher Is IProgramsLauncherIcon Then
				Icon = DirectCast(_launcher, IProgramsLauncherIcon).Icon
			End If
		End Set
	End Property

	Public Property Icon() As Icon
		Get
			Return _icon
		End Get
		Set(ByVal value As Icon)
			_icon = value
			If _icon IsNot Nothing Then
				' Reserves the icon's width on the left, e.g. a 16-pixel icon pushes the text 16
				' pixels right.
				Padding = New Padding(value.Width, 0, 0, 0)
			Else
				Padding = New Padding(0, 0, 0, 0)
			End If
		End Set
	End Property

#End Region

#Region "Custom Events"

	Public Event LaunchCompleted As EventHandler

#End Region

#Region "Custom Methods"

	Private Sub LaunchOnClick(ByVal sender As Object, ByVal e As EventArgs)
		Try
			If _launcher Is Nothing Then
				Return
			End If
			Cursor.Current = Cursors.WaitCursor
			' The attribute is looked up on the launcher's runtime type, so it must be applied to
			' the concrete class.
			Dim usesWaitForm As Boolean = Attribute.GetCustomAttribute(_launcher.GetType(), GetType(WaitFormUser)) IsNot Nothing
			If usesWaitForm Then
				BusyDialog.ShowWaiting(New MethodInvoker(AddressOf RunLauncher))
				Notifier.ShowInfo(Localizator.[Shared].Translate("", 2578))
			Else
				Application.DoEvents()
				_launcher.Launch()
			End If
			' Reached only when launching did not throw.
			RaiseEvent LaunchCompleted(Me, EventArgs.Empty)
		Catch ex As Exception
			ErrorLogger.LogException(ex)
		Finally
			Cursor.Current = Cursors.Default
		End Try
	End Sub

	Private Sub GoMouseHand(ByVal sender As Object, ByVal e As MouseEventArgs)
		If _icon Is Nothing Then
			Cursor = Cursors.Default
			Return
		End If
		' The hand cursor shows only inside the icon-sized area at the control's top-left corner.
		If e.Y < _icon.Height Then
			If e.X < _icon.Width Then
				Cursor = Cursors.Hand
				Return
			End If
		End If
		Cursor = Cursors.Default
	End Sub

	Private Sub RunLauncher()
		_launcher.Launch()
	End Sub

#End Region

#Region "Overridden Methods"

	Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
		MyBase.OnPaint(e)
		If _icon Is Nothing Then
			Return
		Else
			' The same offset is used for both axes, e.g. Height 23 and a 16-pixel icon give
			' (23-16)\2 = 3, so the icon is drawn at (3,3).
			Dim offset As Integer = (Height - _icon.Height) \ 2
			e.Graphics.DrawIcon(_icon, offset, offset)
		End If
	End Sub

#End Region

End Class
