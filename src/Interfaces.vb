''' <summary>
''' Contracts for display items, status notifiers and toggles, plus the tweaker, launcher and
''' restore interfaces in Interfaces. Marker attributes tag classes that need Vista or later, that
''' lack Windows 7 support or that use the waiting dialog. VistaOnlyAttribute.IsVistaOnly checks a
''' given object against the running system.
''' </summary>
Public Interface IDisplayItem
    ReadOnly Property Title() As String
    Sub Refresh()
End Interface

Public Interface IStatusNotifier
    Function IsActive() As Boolean
    Sub Start()
    Sub Updated(ByVal handler As EventHandler)
    Sub AddChangedHandler(ByVal handler As EventHandler)
End Interface

Public Interface IToggleable
    Function IsActive() As Boolean
    Sub SetActive(ByVal value As Boolean)
    Sub Apply()
End Interface

Namespace Interfaces

    Public Interface IBooleanTweaker
        ReadOnly Property Name() As String
        ReadOnly Property Description() As String
        ''' <summary>
        ''' Value can be both read and written, so implementers hold the current on or off state.
        ''' </summary>
        Property Value() As Boolean
    End Interface

    Public Interface ISelectTweaker
        ReadOnly Property Name() As String
        ReadOnly Property Description() As String
        ''' <summary>
        ''' Each entry of Values is one choice of the group, with its own on or off Value.
        ''' </summary>
        ReadOnly Property Values() As IBooleanTweaker()
    End Interface

    Public Interface IFolderTweaker
        ReadOnly Property Name() As String
        ReadOnly Property Description() As String
        Property Value() As String
    End Interface

    Public Interface IIntervalSelecter
    End Interface

    Public Interface IRestorable
        Function IsModified() As Boolean
        Sub Restore()
        Sub RefreshValue()
    End Interface

    Public Interface IRunable
        Sub StartRun()
    End Interface

    Public Interface IProgramsLauncher
        ReadOnly Property Name() As String
        ReadOnly Property Description() As String
        Sub Launch()
    End Interface

    Public Interface IProgramsLauncherIcon
        ReadOnly Property Icon() As Icon
    End Interface

    ''' <summary>
    ''' Marks a setting or launcher that works on Windows Vista and later only
    ''' </summary>
    <AttributeUsage(AttributeTargets.Class)>
    Public NotInheritable Class VistaOnlyAttribute
        Inherits Attribute

        ''' <summary>
        ''' Read once from AppTheme.IsVistaOrLater when the class is first used; because the
        ''' property is settable, callers can override the detected system.
        ''' </summary>
        Public Shared Property IsOnVista As Boolean = AppTheme.IsVistaOrLater

        Public Shared Function IsVistaOnly(ByVal item As Object) As Boolean
            ' True only when the system is older than Vista, item is not Nothing and its runtime
            ' type carries VistaOnlyAttribute; e.g. on XP any instance of a marked class gives
            ' True, while on Vista the result is always False.
            Return Not IsOnVista AndAlso item IsNot Nothing AndAlso Attribute.IsDefined(item.GetType(), GetType(VistaOnlyAttribute))
        End Function
    End Class

    ''' <summary>
    ''' Marks a page that does not work on Windows 7
    ''' </summary>
    <AttributeUsage(AttributeTargets.Class)>
    Public NotInheritable Class NoWin7Support
        Inherits Attribute
    End Class

    ''' <summary>
    ''' Marks a launcher that runs behind the waiting dialog
    ''' </summary>
    <AttributeUsage(AttributeTargets.Class)>
    Public NotInheritable Class WaitFormUser
        Inherits Attribute
    End Class

End Namespace
