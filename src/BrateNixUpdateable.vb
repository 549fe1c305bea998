''' <summary>
''' An assembly-level attribute, allowed once per assembly and hidden from COM, that keeps the name,
''' integer level and enabled flag passed to its constructor and exposes each through a read-only
''' property.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly, AllowMultiple:=False)> _
<System.Runtime.InteropServices.ComVisible(False)> _
Public NotInheritable Class BrateNixUpdateable
	Inherits Attribute

	Private _name As String
	Private _isEnabled As Boolean
	Private _level As Integer

	Public Sub New(ByVal name As String, ByVal level As Integer, ByVal isEnabled As Boolean)
		_name = name
		_level = level
		_isEnabled = isEnabled
	End Sub

	Public ReadOnly Property Name() As String
		Get
			Return _name
		End Get
	End Property

	Public ReadOnly Property IsEnabled() As Boolean
		Get
			Return _isEnabled
		End Get
	End Property

	Public ReadOnly Property Level() As Integer
		Get
			Return _level
		End Get
	End Property
End Class
