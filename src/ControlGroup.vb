''' <summary>
''' анализирует элементы и если хотя бы одна зависимость не выполняется блокирует их
''' </summary>
Public Class ControlGroup
	Private dependencies As ArrayList
	Private dependentControls As ArrayList
	''' <summary>
	''' Starts False, so the first Update that finds every dependency active, including when none
	''' are registered, raises Changed.
	''' </summary>
	Private prevState As Boolean
	Public Sub New()
		dependentControls = New ArrayList
		dependencies = New ArrayList
	End Sub

	Public Event Changed As EventHandler

	''' <summary>
	''' зависимости которые нужно задать
	''' </summary>
	Public Sub RegisterItem(ByVal item As IStatusNotifier)
		dependencies.Add(item)
		item.Updated(AddressOf Update)
		' Applies the new dependency at once, so controls added earlier are disabled if it is
		' already inactive.
		Update(Nothing, Nothing)
	End Sub

	Public Sub AddControl(ByVal element As Control)
		dependentControls.Add(element)
		Update(Nothing, Nothing)
	End Sub

	Public Function AllItemsActive() As Boolean
		' An empty dependency list counts as all active.
		For Each dep As IStatusNotifier In dependencies
			If Not dep.IsActive() Then Return False
		Next
		Return True
	End Function

	Public Sub RefreshItems()
		For Each dep As IStatusNotifier In dependencies
			dep.Start()
		Next
		Update(Nothing, Nothing)
	End Sub

	Private Sub Update(ByVal sender As Object, ByVal e As EventArgs)
		Dim allActive = AllItemsActive()

		For Each control As Control In dependentControls
			control.Enabled = allActive
		Next

		' Changed fires only when the combined state flips, passing the original sender and args,
		' which are Nothing when the call comes from this class.
		If prevState <> allActive Then RaiseEvent Changed(sender, e)
		prevState = allActive
	End Sub
End Class
