''' <summary>
''' Builds the editor controls for each kind of tweaker, selecter or launcher object. Every function
''' creates a new control and hands it the given object. Some variants also set an elevation flag, a
''' height, or a height and width. All return the control typed only as Control, so callers have to
''' add it to a parent themselves.
''' </summary>
Public Module ControlFactory

    Public Function CreateBooleanTweaker(ByVal Tweaker As Interfaces.IBooleanTweaker) As Control
        Dim Result As ToggleEdit = New ToggleEdit()
        Result.Tweaker = Tweaker
        Return Result
    End Function

    Public Function CreateBooleanTweakerWithFlag(ByVal Tweaker As Interfaces.IBooleanTweaker, ByVal Flag As Boolean) As Control
        Dim Result As ToggleEdit = New ToggleEdit()
        Result.Tweaker = Tweaker
        ' The flag is stored on the toggle alongside the tweaker. Nothing else in this module
        ' reads it.
        Result.MustBeElevated = Flag
        Return Result
    End Function

    Public Function CreateFolderTweaker(ByVal Tweaker As Interfaces.IFolderTweaker) As Control
        Dim Result As FolderPathEditor = New FolderPathEditor()
        Result.Tweaker = Tweaker
        Return Result
    End Function

    Public Function CreateIntervalSelecter(ByVal Selecter As Interfaces.IIntervalSelecter) As Control
        Dim Result As IntervalSelecterPanel = New IntervalSelecterPanel()
        Result.SetSelecter(Selecter)
        Return Result
    End Function

    Public Function CreateIntervalSelecterWithHeight(ByVal Selecter As Interfaces.IIntervalSelecter, ByVal Height As Integer) As Control
        Dim Result As IntervalSelecterPanel = New IntervalSelecterPanel()
        Result.SetSelecter(Selecter)
        Result.Height = Height
        Return Result
    End Function

    ''' <summary>
    ''' Height is applied before Width, and both come after the selecter is attached. For example,
    ''' (s, 40, 200) yields a panel 40 high and 200 wide.
    ''' </summary>
    Public Function CreateIntervalSelecterWithSize(ByVal Selecter As Interfaces.IIntervalSelecter, ByVal Height As Integer, ByVal Width As Integer) As Control
        Dim Result As IntervalSelecterPanel = New IntervalSelecterPanel()
        Result.SetSelecter(Selecter)
        Result.Height = Height
        Result.Width = Width
        Return Result
    End Function

    Public Function CreateProgramsLauncher(ByVal Launcher As Interfaces.IProgramsLauncher) As Control
        Dim Result As LauncherButton = New LauncherButton()
        Result.Launcher = Launcher
        Return Result
    End Function

    Public Function CreateSelectTweaker(ByVal Tweaker As Interfaces.ISelectTweaker) As Control
        Dim Result As TweakerPanel = New TweakerPanel()
        Result.Tweaker = Tweaker
        Return Result
    End Function

    Public Function CreateSelectTweakerSized(ByVal Tweaker As Interfaces.ISelectTweaker, ByVal Height As Integer) As Control
        Dim Result As TweakerPanel = New TweakerPanel()
        Result.Tweaker = Tweaker
        Result.Height = Height
        Return Result
    End Function

    ''' <summary>
    ''' The result has one control per launcher, kept in the same order. An empty array gives an
    ''' empty result. Passing Nothing throws, because Length is read on it.
    ''' </summary>
    Public Function CreateProgramsLaunchers(ByVal Launchers As Interfaces.IProgramsLauncher()) As Control()
        ' The upper bound is Length - 1, so three launchers give indices 0 to 2. Zero launchers
        ' give a bound of -1, which is an empty array.
        Dim Result(Launchers.Length - 1) As Control
        For i As Integer = 0 To Launchers.Length - 1
            Result(i) = CreateProgramsLauncher(Launchers(i))
        Next
        Return Result
    End Function

End Module
