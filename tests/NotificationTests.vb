Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraEditors

Public Class NotificationTests

    ' The cards of the notices that a test posts (the start's own check posts notices whose hidden key is "")
    Private Shared Function Cards(ByVal panel As BatchStatusPanel) As List(Of ItemControl)
        Return panel.Controls.OfType(Of ItemControl)().Where(Function(c) c.d.a <> "").ToList()
    End Function

    Private Shared Function Keys(ByVal panel As BatchStatusPanel) As String()
        Return Cards(panel).Select(Function(c) c.d.a).OrderBy(Function(k) k).ToArray()
    End Function

    Private Shared Sub Dismiss(ByVal panel As BatchStatusPanel, ByVal key As String)
        Cards(panel).Single(Function(c) c.d.a = key).Controls.OfType(Of Button)().Single().PerformClick()
    End Sub

    Private Shared Function ClearAll(ByVal panel As BatchStatusPanel) As SimpleButton
        Return panel.Controls.OfType(Of SimpleButton)().Single()
    End Function

    Private Shared Function NewWindow() As MainWindow
        Dim window As MainWindow = Nothing
        ModalDialogs.CloseAll(Sub() window = New MainWindow())
        window.Show()
        Return window
    End Function

    <Fact>
    Public Sub ANoticePostedThroughAppLogShowsAsACardInTheMainWindowAndAClickActsOnIt()
        Using window As MainWindow = NewWindow()
            Dim acted As Integer
            AppLog.a(New NotificationInfo("test-notice", NotificationKind.Reminder, "Title", "Text", "Act", Sub() acted += 1))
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
            AppLog.a(New NotificationInfo("test-size", NotificationKind.Recommendation, "120 MB", "", "", Sub() acted = "old"))
            AppLog.a(New NotificationInfo("test-size", NotificationKind.Recommendation, "150 MB", "", "", Sub() acted = "new"))
            Dim card As ItemControl = Cards(window.Notices).Single()
            Assert.Equal("150 MB", card.d.Title)
            Mouse.Click(card)
            Assert.Equal("new", acted)
            AppLog.a(New NotificationInfo("test-size", NotificationKind.Recommendation, "150 MB", ""))
            AppLog.Write("test-size")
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
    Public Sub DismissedKeysAreSavedWhenTheWindowClosesAndStayHiddenAtTheNextStart()
        File.Delete(MainWindow.NoticesFile)
        Try
            ' no file yet: the load fails, is logged, and nothing is hidden
            Dim first As MainWindow = NewWindow()
            AppLog.a(New NotificationInfo("test-hidden", NotificationKind.Reminder, "", ""))
            Dismiss(first.Notices, "test-hidden")
            first.Close()
            Assert.Equal({"test-hidden"}, File.ReadAllLines(MainWindow.NoticesFile))

            Using second As MainWindow = NewWindow()
                AppLog.a(New NotificationInfo("test-hidden", NotificationKind.Reminder, "", ""))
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
