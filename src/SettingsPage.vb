''' <summary>
''' The settings page: an editor for each setting, made by ControlFactory, and a button that puts back what was changed
''' </summary>
Friend Module SettingsPage

    Public Function Create() As SlidingLabelPanel
        Dim restore As New Button With {.Text = "Restore", .AutoSize = True}
        AddHandler restore.Click, Sub() RestorableRegistry.Restorables.Where(Function(r) r.IsModified()).ToList().ForEach(Sub(r) r.Restore())
        Return New AutoGridPanel("Settings", 2,
                                 ControlFactory.CreateBooleanTweaker(New RegistryBooleanTweak()),
                                 ControlFactory.CreateFolderTweaker(New ShellFolderTweaker("Personal", "Documents")),
                                 ControlFactory.CreateSelectTweaker(New BooleanChoiceTweaker()),
                                 ControlFactory.CreateSelectTweaker(New PermanentDiskSelectTweaker()),
                                 ControlFactory.CreateSelectTweakerSized(New DriveSelectTweaker(), 150),
                                 New RegistryTweakPanel(),
                                 restore)
    End Function

End Module
