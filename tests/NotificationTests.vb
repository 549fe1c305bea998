Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports Microsoft.Win32

Public Class NotificationTests

    ' The cards of the notices that a test posts (the start's own check posts notices whose hidden key is "")
    Private Shared Function Cards(ByVal panel As BatchStatusPanel) As List(Of ItemControl)
        Return panel.Controls.OfType(Of ItemControl)().Where(Function(c) c.Notification.Key <> "").ToList()
    End Function

    Private Shared Function Keys(ByVal panel As BatchStatusPanel) As String()
        Return Cards(panel).Select(Function(c) c.Notification.Key).OrderBy(Function(k) k).ToArray()
    End Function

    Private Shared Sub Dismiss(ByVal panel As BatchStatusPanel, ByVal key As String)
        Cards(panel).Single(Function(c) c.Notification.Key = key).Controls.OfType(Of Button)().Single().PerformClick()
    End Sub

    Private Shared Function ClearAll(ByVal panel As BatchStatusPanel) As SimpleButton
        Return panel.Controls.OfType(Of SimpleButton)().Single()
    End Function

    ' The cards of the start's own check: the keys of its reminders are hidden strings, which compute to ""
    Private Shared Function Reminders(ByVal panel As BatchStatusPanel) As List(Of ItemControl)
        Return panel.Controls.OfType(Of ItemControl)().Where(Function(c) c.Notification.Key = "").ToList()
    End Function

    ' Opens the main window and lets the check that it starts post its first notices
    Private Shared Function NewWindow() As MainWindow
        Dim window As MainWindow = Nothing
        ModalDialogs.CloseAll(Sub() window = New MainWindow())
        window.Show()
        Pump(Function() False, 300)
        Return window
    End Function

    Private Shared Sub Pump(ByVal done As Func(Of Boolean), ByVal milliseconds As Integer)
        Dim deadline As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        While Not done() AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ' The settings names of the last-run dates are hidden strings too: every check reads the one value ""
    Private Shared Sub SetLastRun(ByVal daysAgo As Integer)
        SettingsStore.SetValue("", DateTime.Now.AddDays(-daysAgo))
    End Sub

    Private Shared Sub ForgetLastRun()
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsStore.KeyPath, True)
            If key IsNot Nothing Then key.DeleteValue("", False)
        End Using
    End Sub

    ' Runs one step of the check on this thread, as its loop or a card runs it
    Private Shared Sub RunMonitor(ByVal name As String)
        GetType(ExpiryMonitor).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub TheStartRunsTheCheckAndAnOldLastRunShowsAReminderThatRunsTheReport()
        SetLastRun(40)
        Try
            Dim window As MainWindow = Nothing
            ModalDialogs.CloseAll(Sub() window = New MainWindow())
            Using window
                window.Show()
                Pump(Function() Reminders(window.Notices).Count > 0, 20000)
                Dim card As ItemControl = Reminders(window.Notices).Single()
                Assert.Equal(NotificationKind.Recommendation, card.Notification.Kind)

                ' the last notice of a cycle is the unused-for-14-days one: its action sends the report behind the busy
                ' dialog and checks again, which posts the cycle's notices anew (a click alone changes the list once)
                Dim changes As Integer
                AddHandler window.Notices.Changed, Sub() changes += 1
                Mouse.Click(card)
                Pump(Function() changes > 1, 5000)
                Assert.True(changes > 1)
            End Using
        Finally
            ForgetLastRun()
        End Try
    End Sub

    <Fact>
    Public Sub ARunWithinFourteenDaysWithdrawsTheReminders()
        Using window As MainWindow = NewWindow()
            Try
                SetLastRun(40)
                RunMonitor("CheckAll")
                Assert.Single(Reminders(window.Notices))
                SetLastRun(13)
                RunMonitor("CheckAll")
                Assert.Empty(Reminders(window.Notices))
            Finally
                ForgetLastRun()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AReminderActionOpensItsDialogOrSelectsItsPageInTheMainWindow()
        Using window As MainWindow = NewWindow()
            Dim opened As Boolean
            Using timer As New Timer With {.Interval = 50}
                AddHandler timer.Tick, Sub()
                                           For Each f As ProgramsForm In Application.OpenForms.OfType(Of ProgramsForm)().Where(Function(x) x.Modal).ToList()
                                               opened = True
                                               f.Close()
                                           Next
                                       End Sub
                timer.Start()
                ' the 30-day reminder's
                RunMonitor("CheckNeroShowDialog")
            End Using
            Assert.True(opened)

            ' the temporary files' one
            RunMonitor("ShowDiskCleaning")
            Assert.IsType(Of DiskCleaningPage)(DirectCast(window.Sections.SelectedItem, ListPanel).GetItems().Single())
        End Using
    End Sub

    <Fact>
    Public Sub ANoticePostedThroughAppLogShowsAsACardInTheMainWindowAndAClickActsOnIt()
        Using window As MainWindow = NewWindow()
            Dim acted As Integer
            AppLog.Notify(New NotificationInfo("test-notice", NotificationKind.Reminder, "Title", "Text", "Act", Sub() acted += 1))
            Dim card As ItemControl = Cards(window.Notices).Single()
            Assert.Same(window, card.FindForm())
            Assert.Equal("Title", card.Controls.OfType(Of Label)().First(Function(l) Not TypeOf l Is LinkLabel).Text)
            Mouse.Click(card)
            Assert.Equal(1, acted)
            ' acting acknowledges the card
            Assert.Empty(Cards(window.Notices))
        End Using
    End Sub

    <Fact>
    Public Sub ANewerNoticeReplacesTheCardWithItsKeyAndWriteWithdrawsIt()
        Using window As MainWindow = NewWindow()
            Dim acted As String = Nothing
            AppLog.Notify(New NotificationInfo("test-size", NotificationKind.Recommendation, "120 MB", "", "", Sub() acted = "old"))
            AppLog.Notify(New NotificationInfo("test-size", NotificationKind.Recommendation, "150 MB", "", "", Sub() acted = "new"))
            Dim card As ItemControl = Cards(window.Notices).Single()
            Assert.Equal("150 MB", card.Notification.Title)
            Mouse.Click(card)
            Assert.Equal("new", acted)
            AppLog.Notify(New NotificationInfo("test-size", NotificationKind.Recommendation, "150 MB", ""))
            AppLog.Withdraw("test-size")
            Assert.Empty(Cards(window.Notices))
        End Using
    End Sub

    <Fact>
    Public Sub DismissHidesACardEvenWhenPostedAgainUntilClearAll()
        Using host As New Form(), panel As New BatchStatusPanel With {.Dock = DockStyle.Fill}
            host.Controls.Add(panel)
            host.Show()
            panel.EnqueueItem(New NotificationInfo("a", NotificationKind.Reminder, "", ""))
            panel.EnqueueItem(New NotificationInfo("b", NotificationKind.Warning, "", ""))
            Assert.False(ClearAll(panel).Enabled)

            Dismiss(panel, "a")
            Assert.Equal({"b"}, Keys(panel))
            Assert.True(ClearAll(panel).Enabled)
            panel.EnqueueItem(New NotificationInfo("a", NotificationKind.Reminder, "", ""))
            Assert.Equal({"b"}, Keys(panel))

            ClearAll(panel).PerformClick()
            Assert.Equal({"a", "b"}, Keys(panel))
            Assert.False(ClearAll(panel).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub NoticesEnqueuedFromTwoThreadsAtOnceAreAllKept()
        Using panel As New BatchStatusPanel()
            Dim item As New NotificationInfo("test-many", NotificationKind.Reminder, "", "")
            Dim failures As Integer
            Dim go As New Threading.ManualResetEvent(False)
            Dim enqueue As Threading.ThreadStart = Sub()
                                                       go.WaitOne()
                                                       Try
                                                           For i As Integer = 1 To 1000000
                                                               panel.EnqueueItem(item)
                                                           Next
                                                       Catch
                                                           Threading.Interlocked.Increment(failures)
                                                       End Try
                                                   End Sub
            Dim threads As Threading.Thread() = {New Threading.Thread(enqueue), New Threading.Thread(enqueue)}
            Array.ForEach(threads, Sub(t) t.Start())
            go.Set()
            Array.ForEach(threads, Sub(t) t.Join())
            Assert.Equal(0, failures)
            Assert.Equal(2000000, DirectCast(GetType(BatchStatusPanel).GetField("pendingItems", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(panel), List(Of NotificationInfo)).Count)
        End Using
    End Sub

    <Fact>
    Public Sub DismissedKeysAreSavedWhenTheWindowClosesAndStayHiddenAtTheNextStart()
        File.Delete(MainWindow.NoticesFile)
        Try
            ' no file yet: the load fails, is logged, and nothing is hidden
            Dim first As MainWindow = NewWindow()
            AppLog.Notify(New NotificationInfo("test-hidden", NotificationKind.Reminder, "", ""))
            Dismiss(first.Notices, "test-hidden")
            first.Close()
            Assert.Equal({"test-hidden"}, File.ReadAllLines(MainWindow.NoticesFile))

            Using second As MainWindow = NewWindow()
                AppLog.Notify(New NotificationInfo("test-hidden", NotificationKind.Reminder, "", ""))
                Assert.Empty(Cards(second.Notices))
                Assert.True(ClearAll(second.Notices).Enabled)
            End Using
        Finally
            File.Delete(MainWindow.NoticesFile)
        End Try
    End Sub

    <Fact>
    Public Sub SupportPageSendsTheReportAndHidesTheToolButtonWithoutItsProgram()
        Using window As MainWindow = NewWindow()
            window.Sections.SelectedItem = window.Sections.Items.Cast(Of ListPanel)().Single(Function(s) s.Key = "support")
            Dim page As StatusPanel = DirectCast(window.Sections.SelectedItem, ListPanel).GetItems().OfType(Of StatusPanel)().Single()
            Dim button As Func(Of String, LauncherButton) = Function(name) CType(GetType(StatusPanel).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(page), LauncherButton)

            Dim report As LauncherButton = button("reportButton")
            Assert.IsType(Of ErrorReporter)(report.Launcher)
            Dim sent As Boolean
            AddHandler report.LaunchCompleted, Sub() sent = True
            report.PerformClick()
            Assert.True(sent)

            ' the tool's path begins with the system folder, which is "" here: there is no program, so the button hides
            Assert.Null(button("mainButton1").Launcher)
            Assert.False(button("mainButton1").Visible)
        End Using
    End Sub

End Class
