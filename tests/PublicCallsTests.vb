Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports Microsoft.Win32

<Assembly: BrateNixUpdateable("App.Tests", 2, True)>

Public Class PublicCallsTests

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' The error text that a validator's icon shows beside its control
    Private Shared Function ErrorText(ByVal validator As ControlValidator, ByVal target As Control) As String
        Return DirectCast(GetType(ControlValidator).GetField("ErrorIndicator", Flags).GetValue(validator), ErrorProvider).GetError(target)
    End Function

    <Fact>
    Public Sub TheFileChoiceAndControlValidatorsKeepTheGroupOffUntilEachIsMet()
        Dim target As String = Path.Combine(Path.GetTempPath(), "PublicCallsTests-" & Guid.NewGuid().ToString("N"))
        Using box As New TextBox(), choice As New ComboBox(), name As New TextEdit(), ok As New Button()
            choice.Items.AddRange({"one", "two"})
            Dim exists As New FileExistsValidator(box, "no file")
            Dim group As New ControlGroup()
            group.RegisterItem(exists)
            Dim selected As New ComboBoxSelectionValidator(choice, "choose")
            group.RegisterItem(selected)
            group.RegisterItem(New RequiredControlValidator(name, "name"))
            group.AddControl(ok)
            Dim changes As Integer
            AddHandler group.Changed, Sub() changes += 1

            choice.SelectedIndex = 1
            name.Text = "name"
            box.Text = target
            Assert.False(ok.Enabled)
            Assert.Equal("no file", ErrorText(exists, box))
            ' the file comes without an event of the box: the group's refresh sees it
            File.WriteAllText(target, "")
            Try
                Assert.False(ok.Enabled)
                group.RefreshItems()
                Assert.Equal("", ErrorText(exists, box))
                Assert.True(ok.Enabled)
                Assert.Equal(1, changes)
                choice.SelectedIndex = -1
                Assert.False(ok.Enabled)
                Assert.Equal("choose", ErrorText(selected, choice))
                Assert.Equal(2, changes)
            Finally
                File.Delete(target)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AValidatorOfADisabledControlIsMet()
        Using box As New TextBox(), ok As New Button()
            Dim required As New RequiredTextBoxValidator(box, "required")
            Dim group As New ControlGroup()
            group.RegisterItem(required)
            group.AddControl(ok)
            Assert.False(ok.Enabled)

            box.Enabled = False
            Assert.True(ok.Enabled)
            Assert.Equal("", ErrorText(required, box))

            box.Enabled = True
            Assert.False(ok.Enabled)
            Assert.Equal("required", ErrorText(required, box))
        End Using
    End Sub

    <Fact>
    Public Sub BlinkingNoticePanelShowsItsTextsRaisesItsLinkAndBlinksItsCaption()
        Using form As New Form With {.Width = 700}, panel As New BlinkingNoticePanel()
            form.Controls.Add(panel)
            form.Show()
            Dim caption As GroupControl = panel.Controls.OfType(Of GroupControl)().Single()
            Dim link As LinkLabel = caption.Controls.OfType(Of LinkLabel)().Single()
            Dim label As LabelControl = caption.Controls.OfType(Of LabelControl)().Single()
            Dim check As CheckEdit = caption.Controls.OfType(Of CheckEdit)().Single()
            Assert.Equal("Mask:", label.Text)

            panel.SetCheckText("Subfolders")
            panel.SetDescriptionText("*.tmp")
            panel.SetLinkText("Search")
            panel.Checked = False
            Assert.Equal({"Subfolders", "*.tmp", "Search"}, {check.Properties.Caption, label.Text, link.Text})
            Assert.False(check.Checked)

            Dim clicks As Integer
            AddHandler panel.LinkActivated, Sub(sender, e) clicks += 1
            GetType(LinkLabel).GetMethod("OnLinkClicked", Flags).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
            Assert.Equal(1, clicks)

            Dim captions As New HashSet(Of String)
            Dim watch As Stopwatch = Stopwatch.StartNew()
            panel.StartBlinking()
            While watch.ElapsedMilliseconds < 1300
                Application.DoEvents()
                captions.Add(caption.Text)
            End While
            panel.StopBlinking()
            ' the blinking thread ends after its next caption change, which waits for this thread
            While watch.ElapsedMilliseconds < 2600
                Application.DoEvents()
            End While
            Assert.Equal({"", "Enter mask and press Enter to search"}, captions.OrderBy(Function(c) c).ToArray())
            Assert.Equal("", caption.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BlinkingNoticePanelStopsBlinkingQuietlyWhenItsFormClosesWhileItBlinks()
        Dim panel As New BlinkingNoticePanel()
        Dim failure As Exception = Nothing
        ' the blinking thread's loop, on a thread that keeps what it throws
        Dim blinking As New Threading.Thread(Sub()
                                                 Try
                                                     GetType(BlinkingNoticePanel).GetMethod("BlinkEffect", Flags).Invoke(panel, Nothing)
                                                 Catch ex As Exception
                                                     failure = ex
                                                 End Try
                                             End Sub)
        Using form As New Form()
            form.Controls.Add(panel)
            form.Show()
            GetType(BlinkingNoticePanel).GetField("isBlinking", Flags).SetValue(panel, True)
            blinking.Start()
            Dim watch As Stopwatch = Stopwatch.StartNew()
            While watch.ElapsedMilliseconds < 300
                Application.DoEvents()
            End While
        End Using
        Assert.True(blinking.Join(3000))
        Assert.Null(failure)
    End Sub

    <Fact>
    Public Sub ScrollingBannerStopsOnItsWindowsThreadWhileAFrameWaitsForThatThread()
        Using form As New Form(), banner As New ScrollingBanner()
            form.Controls.Add(banner)
            form.Show()
            banner.StartAnimation()
            ' the window's thread is busy a moment, so the next frame waits for it
            Threading.Thread.Sleep(200)
            Dim animation As Threading.Thread = DirectCast(GetType(ScrollingBanner).GetField("monitoringThread", Flags).GetValue(banner), Threading.Thread)
            Dim watch As Stopwatch = Stopwatch.StartNew()
            Using watchdog As New Threading.Timer(Sub(state) animation.Abort(), Nothing, 3000, Threading.Timeout.Infinite)
                banner.StopAnimation()
            End Using
            Assert.InRange(watch.ElapsedMilliseconds, 0, 2000)
            Assert.False(animation.IsAlive)
        End Using
    End Sub

    <Fact>
    Public Sub PluginInfoRefreshMakesItsFeatureStateOnceAndClearStateDropsIt()
        Dim info As New PluginInfo()
        Dim state As FeatureState = DirectCast(GetType(PluginInfo).GetField("_state", Flags).GetValue(info), FeatureState)
        Assert.Null(state.GetState(False))
        info.Refresh()
        Dim feature As ToggleFeature = state.GetState(False)
        Assert.NotNull(feature)
        info.Refresh()
        Assert.Same(feature, state.GetState(False))
        info.ClearState()
        Assert.Null(state.GetState(False))
    End Sub

    ' The flags' key and the special name are hidden strings: the code computes "", so the flags are values of HKCU itself
    <Fact>
    Public Sub StartupRegistryChecksTheItemsWhoseFlagIsOnAndSavesTheChecks()
        Dim names As String() = {"PublicCallsTestsOn", "PublicCallsTestsOff"}
        Try
            StartupRegistry.SetStartupEnabled(names(0), True)
            Using list As New ListView(), images As New ImageList()
                For Each name As String In names
                    list.Items.Add(New ListViewItem(name) With {.Tag = name, .Checked = True})
                Next
                StartupRegistry.PopulateListViewWithIcons(list, images)
                Assert.Equal({True, False}, list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Checked).ToArray())

                list.Items(0).Checked = False
                list.Items(1).Checked = True
                StartupRegistry.SaveCheckedItems(list)
            End Using
            Assert.Null(Registry.CurrentUser.GetValue(names(0)))
            Assert.Equal(0, Registry.CurrentUser.GetValue(names(1)))
            Assert.False(StartupRegistry.IsStartupEnabled(names(0)))
            Assert.True(StartupRegistry.IsStartupEnabled(names(1)))
        Finally
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey("", True)
                For Each name As String In names
                    key.DeleteValue(name, False)
                Next
            End Using
        End Try
    End Sub

    <Fact>
    Public Sub InvokerHubRunsEachSubscribedHandlerInOrderUntilItIsRemoved()
        Dim calls As New List(Of String)
        Dim first As MethodInvoker = Sub() calls.Add("first")
        Dim second As MethodInvoker = Sub() calls.Add("second")
        AddHandler InvokerHub.Invoked, first
        AddHandler InvokerHub.Invoked, second
        InvokerHub.RaiseHandlers()
        RemoveHandler InvokerHub.Invoked, first
        InvokerHub.RaiseHandlers()
        RemoveHandler InvokerHub.Invoked, second
        InvokerHub.RaiseHandlers()
        Assert.Equal({"first", "second", "second"}, calls)
    End Sub

    <Fact>
    Public Sub TheResourceAndSettingsClassesKeepOneInstanceAndTheAttributeItsValues()
        Assert.Same(LocalizedText.GetResourceManager(), LocalizedText.GetResourceManager())
        Assert.Same(AppSettings.Default, AppSettings.Default)
        Assert.True(AppSettings.Default.IsSynchronized)

        Dim mark As BrateNixUpdateable = DirectCast(Attribute.GetCustomAttribute(GetType(PublicCallsTests).Assembly, GetType(BrateNixUpdateable)), BrateNixUpdateable)
        Assert.Equal(("App.Tests", 2, True), (mark.Name, mark.Level, mark.IsEnabled))
    End Sub

End Class
