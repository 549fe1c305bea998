Imports DevExpress.XtraEditors
Imports Interfaces
Imports Microsoft.Win32

''' <summary>
''' The settings page as the main window shows it; each test removes the registry values that it makes
''' </summary>
Public Class SettingsTests
    Implements IDisposable

    Private Const PhishingFilterKey As String = "Software\Microsoft\Internet Explorer\PhishingFilter"
    Private Const ShellFoldersKey As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders"
    Private Const DosDevicesKey As String = "SYSTEM\CurrentControlSet\Control\Session Manager\DOS Devices"
    Private window As MainWindow

    Public Sub Dispose() Implements IDisposable.Dispose
        If window IsNot Nothing Then window.Dispose()
        Registry.CurrentUser.DeleteSubKey(PhishingFilterKey, False)
        Registry.CurrentUser.DeleteSubKey(ShellFoldersKey, False)
        Registry.LocalMachine.DeleteSubKey(Consts.Winlogon_RegKey, False)
        Registry.LocalMachine.DeleteSubKey(DosDevicesKey, False)
        Using key = Registry.CurrentUser.OpenSubKey(SettingsStore.KeyPath, True)
            If key IsNot Nothing Then key.DeleteValue("ActiveErrorsMonitor", False)
        End Using
    End Sub

    ''' <summary>The pages of the settings section, opened from the start</summary>
    Private Function OpenSettings() As SlidingLabelPanel()
        ModalDialogs.CloseAll(Sub() window = New MainWindow())
        window.Show()
        window.ShowPage(GetType(IeTweaksPanel))
        Return DirectCast(window.Sections.SelectedItem, ListPanel).GetItems()
    End Function

    ''' <summary>The controls of a type inside a control, in the order they were added</summary>
    Private Shared Function Find(Of T As Control)(ByVal parent As Control) As T()
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(DirectCast(c, T)) Else found.AddRange(Find(Of T)(c))
        Next
        Return found.ToArray()
    End Function

    Private Shared Function Options(ByVal panel As TweakerPanel) As CheckEdit()
        Return Find(Of CheckEdit)(panel)
    End Function

    Private Class Choice
        Implements ISelectTweaker
        Public ReadOnly Property Name As String = "Choice" Implements ISelectTweaker.Name
        Public ReadOnly Property Description As String = "" Implements ISelectTweaker.Description
        Public Property Values As IBooleanTweaker() Implements ISelectTweaker.Values
    End Class

    <Fact>
    Public Sub InternetExplorerSwitchesKeepThePhishingFilterStateAndShowItAgain()
        Dim switches As ToggleEdit() = Find(Of ToggleEdit)(OpenSettings()(0))
        Dim phishingOff As ToggleEdit = switches.Single(Function(s) s.Name = "PhishingFilter")
        Dim automatic As ToggleEdit = switches.Single(Function(s) s.Name = "AutoCheckSiteString")
        phishingOff.Checked = True
        Assert.Equal(0, Registry.CurrentUser.OpenSubKey(PhishingFilterKey).GetValue("Enabled"))
        Assert.False(automatic.Enabled)
        phishingOff.Checked = False
        Assert.True(automatic.Enabled)
        automatic.Checked = True
        Assert.Equal(2, Registry.CurrentUser.OpenSubKey(PhishingFilterKey).GetValue("Enabled"))
        Using again As New IeTweaksPanel()
            Assert.Equal({False, True}, Find(Of ToggleEdit)(again).OrderBy(Function(s) s.Left).Select(Function(s) s.Checked).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AutologonSwitchKeepsTheFlagAndLoadsTheUserName()
        Registry.LocalMachine.CreateSubKey(Consts.Winlogon_RegKey).SetValue(Consts.DefaultUserName_RegValue, "alice")
        Dim panel As RegistryTweakPanel = Find(Of RegistryTweakPanel)(OpenSettings()(1)).Single()
        Dim switch As ToggleEdit = Find(Of ToggleEdit)(panel).Single()
        Dim userName As TextEdit = Find(Of TextEdit)(panel).Single(Function(t) t.Name = "UsernameTextEdit")
        Assert.False(switch.Checked)
        switch.Checked = True
        Dim winlogon As RegistryKey = Registry.LocalMachine.OpenSubKey(Consts.Winlogon_RegKey)
        Assert.Equal("1", winlogon.GetValue(Consts.AutoAdminLogon_RegValue))
        Assert.Equal("alice", userName.Text)
        Assert.True(userName.Enabled)
        Find(Of TextEdit)(panel).Single(Function(t) t.Name = "PasswordTextEdit").Text = "secret"
        Assert.Equal("secret", winlogon.GetValue(Consts.DefaultPassword_RegValue))
        Using again As New RegistryTweakPanel()
            Assert.True(Find(Of ToggleEdit)(again).Single().Checked)
        End Using
        switch.Checked = False
        Assert.Equal("0", winlogon.GetValue(Consts.AutoAdminLogon_RegValue))
        Assert.Equal("", winlogon.GetValue(Consts.DefaultUserName_RegValue))
        Assert.Equal("", winlogon.GetValue(Consts.DefaultPassword_RegValue))
    End Sub

    <Fact>
    Public Sub RegistryMonitorSwitchKeepsItsSetting()
        Dim switch As ToggleEdit = Find(Of ToggleEdit)(OpenSettings()(1)).First()
        switch.Checked = Not switch.Checked
        Assert.Equal(switch.Checked, SettingsStore.GetValue(Of Boolean)("ActiveErrorsMonitor", Not switch.Checked))
    End Sub

    <Fact>
    Public Sub ChoicesTakeTheClickedOptionOnlyAndRestorePutsThemBack()
        Dim page As SlidingLabelPanel = OpenSettings()(1)
        Dim choices As TweakerPanel() = Find(Of TweakerPanel)(page)
        Dim threeWay As CheckEdit() = Options(choices(0))
        Dim drives As CheckEdit() = Options(choices(2))
        Assert.Equal(3, threeWay.Length)
        Mouse.Click(threeWay(2))
        Mouse.Click(drives(1))
        Assert.Equal({False, False, True}, threeWay.Select(Function(o) o.Checked).ToArray())
        Assert.Same(drives(1).Tag, choices(2).SelectedBoolTweak)

        Mouse.Click(Find(Of Button)(page).Single(Function(b) b.Text = "Restore"))
        Assert.Equal({False, True, False}, threeWay.Select(Function(o) o.Checked).ToArray())
        Assert.Same(threeWay(1).Tag, choices(0).SelectedBoolTweak)
        Assert.Null(choices(2).SelectedBoolTweak)
        Assert.DoesNotContain(drives, Function(o) o.Checked)
        Assert.False(choices(0).IsModified() OrElse choices(2).IsModified())
    End Sub

    <Fact>
    Public Sub RestorePutsTheDocumentsFolderBackAndShowsIt()
        Registry.CurrentUser.CreateSubKey(ShellFoldersKey).SetValue("Personal", "/tmp/documents")
        Dim page As SlidingLabelPanel = OpenSettings()(1)
        Dim editor As FolderPathEditor = Find(Of FolderPathEditor)(page).Single()
        Assert.Equal("/tmp/documents", editor.FolderPath)
        ModalDialogs.CloseAll(Sub() Mouse.Click(Find(Of LinkLabel)(editor).Single()))
        Assert.True(editor.IsModified())
        Registry.CurrentUser.CreateSubKey(ShellFoldersKey).SetValue("Personal", "/tmp/elsewhere")
        DirectCast(window.Sections.SelectedItem, ListPanel).RefreshAll()
        Assert.Equal("/tmp/elsewhere", editor.FolderPath)

        Mouse.Click(Find(Of Button)(page).Single(Function(b) b.Text = "Restore"))
        Assert.Equal("/tmp/documents", Registry.CurrentUser.OpenSubKey(ShellFoldersKey).GetValue("Personal"))
        Assert.Equal("/tmp/documents", editor.FolderPath)
        Assert.False(editor.IsModified())
    End Sub

    <Fact>
    Public Sub ChoosingAVirtualDriveMakesItTheOnePermanentDrive()
        Dim drives As SingleStringTweaker() = {New SingleStringTweaker("X"c, "C:\one\"), New SingleStringTweaker("Y"c, "C:\two\")}
        For Each drive As SingleStringTweaker In drives
            drive.Group = drives
        Next
        Using form As New Form(), panel As New TweakerPanel With {.Tweaker = New Choice With {.Values = drives}}
            form.Controls.Add(panel)
            form.Show()
            Mouse.Click(Options(panel)(1))
            Assert.Equal({"C:\two\"}, RecentCleaner.VirtualDriveWrapper.GetPermanentVirtualDisk())
            Assert.Equal("\??\C:\two", Registry.LocalMachine.OpenSubKey(DosDevicesKey).GetValue("Y:"))
            Mouse.Click(Options(panel)(0))
            Assert.Equal({"C:\one\"}, RecentCleaner.VirtualDriveWrapper.GetPermanentVirtualDisk())
            panel.Restore()
            Assert.Empty(RecentCleaner.VirtualDriveWrapper.GetPermanentVirtualDisk())
        End Using
    End Sub

    <Fact>
    Public Sub AChoiceWithNoOptionsOrNoChoiceSaysSoAndShowsNoOldOptions()
        Using form As New Form(), panel As New TweakerPanel With {.Tweaker = New Choice With {.Values = {}}}
            form.Controls.Add(panel)
            form.Show()
            Assert.True(panel.Controls.Find("h6", True).Single().Visible)
            panel.Tweaker = New Choice With {.Values = {New BooleanTweaker("first", "", False), New BooleanTweaker("second", "", True)}}
            panel.Tweaker = Nothing
            Assert.Empty(Options(panel))
            Assert.Null(panel.SelectedBoolTweak)
            Assert.True(panel.Controls.Find("h6", True).Single().Visible)
        End Using
    End Sub

    <Fact>
    Public Sub GridRowsAreAsHighAsTheirHighestControl()
        Using grid As New AutoGridPanel("Grid", 3, New Label With {.Height = 10}, New Label With {.Height = 20}, New Label With {.Height = 60}, New Label With {.Height = 30})
            Dim table As TableLayoutPanel = Find(Of TableLayoutPanel)(grid).Single()
            Assert.Equal(CInt(Fix((60 + 30) * 1.2)), table.Height)
            Assert.Equal(60 / 90, table.RowStyles(0).Height, 3)
        End Using
    End Sub

End Class
