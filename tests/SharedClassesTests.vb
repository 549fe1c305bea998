Imports DevExpress.XtraEditors
Imports Interfaces

Public Class SharedClassesTests

    Private Class CountingLauncher
        Implements IProgramsLauncher, IProgramsLauncherIcon
        Public Launches As Integer
        Public ReadOnly Property Name As String = "Launch" Implements IProgramsLauncher.Name
        Public ReadOnly Property Description As String = "" Implements IProgramsLauncher.Description
        Public ReadOnly Property Icon As Icon = SystemIcons.Application Implements IProgramsLauncherIcon.Icon
        Public Sub Launch() Implements IProgramsLauncher.Launch
            Launches += 1
        End Sub
    End Class

    Private Class FolderSetting
        Implements IFolderTweaker
        Public ReadOnly Property Name As String = "Documents" Implements IFolderTweaker.Name
        Public ReadOnly Property Description As String = "" Implements IFolderTweaker.Description
        Public Property Value As String = "/tmp/one" Implements IFolderTweaker.Value
    End Class

    <Fact>
    Public Sub LauncherButtonLaunchesOnceForAMouseClickOnItsIcon()
        Dim launcher As New CountingLauncher()
        Using form As New Form(), button As New LauncherButton With {.Launcher = launcher}
            form.Controls.Add(button)
            form.Show()
            Mouse.Click(button)
            Assert.Equal("Launch", button.Text)
            Assert.Equal(1, launcher.Launches)
        End Using
    End Sub

    <Fact>
    Public Sub ToggleEditShowsAndWritesTheRegistryMonitorSetting()
        Dim setting As IBooleanTweaker = New RegistryBooleanTweak()
        setting.Value = False
        Using toggle As New ToggleEdit With {.Tweaker = setting}
            Assert.Equal("RegistryMonitor", toggle.Properties.Caption)
            Assert.False(toggle.Checked)
            toggle.Checked = True
            Assert.True(CType(New RegistryBooleanTweak(), IBooleanTweaker).Value)
            Using key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SettingsStore.KeyPath, True)
                Assert.Equal("True", key.GetValue("ActiveErrorsMonitor"))
                key.DeleteValue("ActiveErrorsMonitor")
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TweakerPanelShowsEachOptionAndAppliesTheClickedOne()
        Using panel As New TweakerPanel()
            Dim choice As New BooleanChoiceTweaker()
            panel.Tweaker = choice
            Dim options As CheckEdit() = panel.Controls.Find("panelTweak", True)(0).Controls.Cast(Of CheckEdit)().ToArray()
            Assert.Equal(3, options.Length)
            Assert.Equal({False, True, False}, options.Select(Function(o) CBool(o.EditValue)).ToArray())

            Mouse.Click(options(2))
            Assert.True(panel.IsModified())
            Assert.True(DirectCast(options(2).Tag, IBooleanTweaker).Value)
            Assert.True(CBool(options(2).EditValue))

            panel.Restore()
            Assert.False(panel.IsModified())
            Assert.Same(panel.SelectedBoolTweak, options(1).Tag)
        End Using
    End Sub

    <Fact>
    Public Sub APageThatIsNotShrunkIgnoresCollapseAndStillShrinksAndGrowsBack()
        Using form As New Form(), page As New SlidingLabelPanel("Page") With {.Height = 200}
            form.Controls.Add(page)
            form.Show()
            page.Collapse()
            page.Expand()
            Assert.True(page.Hovered)
            Assert.Equal(page.TotalHeight, page.Height)
            page.Collapse()
            Assert.False(page.Hovered)
            Assert.Equal(200, page.Height)
        End Using
    End Sub

    <Fact>
    Public Sub ListPanelRefreshAllRereadsTheFolderEditorsOfItsPages()
        Dim setting As New FolderSetting()
        Dim editor As New FolderPathEditor With {.Tweaker = setting}
        Using group As New ListPanel("Folders", New AutoGridPanel("Folders", editor))
            Assert.Equal("/tmp/one", editor.FolderPath)
            setting.Value = "/tmp/two"
            group.RefreshAll()
            Assert.Equal("/tmp/two", editor.FolderPath)
            Assert.False(editor.IsModified())
        End Using
    End Sub

    <Fact>
    Public Sub ControlGroupEnablesItsControlsOnlyWhileItsValidatorsAreSatisfied()
        Using box As New TextBox(), ok As New Button()
            Dim group As New ControlGroup()
            group.RegisterItem(New RequiredTextBoxValidator(box, "required"))
            group.AddControl(ok)
            Assert.False(ok.Enabled)
            box.Text = "name"
            Assert.True(ok.Enabled)
            box.Text = "  "
            Assert.False(ok.Enabled)
        End Using
    End Sub

End Class
