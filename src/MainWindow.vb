''' <summary>
''' Main window: a list of sections on the left, the pages of the chosen section on the right
''' </summary>
Public Class MainWindow
    Inherits Form

    Public ReadOnly Sections As New ListBox With {.Dock = DockStyle.Left, .Width = 170, .IntegralHeight = False}
    Private ReadOnly pageHost As New Panel With {.Dock = DockStyle.Fill}
    Public ReadOnly Dialogs As New ToolStripMenuItem("Windows")
    ''' <summary>The reminders and notifications, under the pages</summary>
    Public ReadOnly Notices As New BatchStatusPanel With {.Dock = DockStyle.Bottom, .Height = 160}
    ''' <summary>The keys of the notifications that the user has hidden</summary>
    Public Shared ReadOnly NoticesFile As String = IO.Path.Combine(Application.UserAppDataPath, "notifications.txt")
    Private ReadOnly hardware As New HardwareInfo.DataSource()

    Public Sub New()
        Text = AppTheme.ProductName
        ' The window fills the screen's working area (a maximize request does nothing where no window manager runs)
        StartPosition = FormStartPosition.Manual
        Bounds = Screen.PrimaryScreen.WorkingArea
        Controls.Add(pageHost)
        Controls.Add(Notices)
        Controls.Add(Sections)
        Dim menu As New MenuStrip()
        menu.Items.Add(Dialogs)
        Controls.Add(menu)
        BusyDialog.Owner = Me
        Notices.LoadFromFile(NoticesFile)
        AppLog.Queue = Notices
        LoginManager.Initialize()
        Sections.DisplayMember = "Title"
        AddHandler Sections.SelectedIndexChanged, AddressOf OnSectionChanged
        AddHandler Disposed, Sub() hardware.Dispose()

        AddSection("Folder locations", "folders", CreatePage(Of FolderListForm)())
        AddSection("Services", "services", CreatePage(Of ServiceListForm)())
        AddSection("Tasks", "tasks", CreatePage(Of MainForm)())
        AddSection("System information", "sysinfo", CreatePage(Of SystemInfoForm)())
        AddSection("Registry compaction", "regdefrag", CreatePage(Of RegistryDefragForm)())
        AddSection("Disk cleaning", "diskcleaning", CreatePage(Of DiskCleaningPage)())
        Dim smart As New SmartReader()
        AddSection("Drive health", "smart", Enumerable.Range(0, smart.DiskCount).Select(Function(disk) CreatePage(Function() New DriveDetailsControl(smart, disk))).ToArray())
        AddSection("About", "about", CreatePage(Of AboutForm3)(), CreatePage(Of AboutForm4)())
        AddSection("Privacy cleaner", "cleaner", CreatePage(Of CleanerForm)())
        AddSection("Desktop items", "desktop", CreatePage(Of ItemListPanel)())
        AddSection("Processor", "processor", CreatePage(Function() New RecordDetailView(hardware, 0)))
        AddSection("Data sheets", "datasheets", CreatePage(Function() New DetailForm(hardware, 0)))
        Sections.Items.Add(New DataPanel(hardware, True) With {.Dock = DockStyle.Fill})
        AddSection("File-type icons", "filetypes", CreatePage(Of ProgramsForm2)())
        AddSection("Settings", "settings", CreatePage(Of IeTweaksPanel)(), CreatePage(AddressOf SettingsPage.Create))
        AddSection("Processes", "processes", CreatePage(Of ProcessesPage)())
        AddSection("Defragmentation", "defrag", CreatePage(Of DefragPage)())
        AddSection("Startup programs", "startup", CreatePage(Of StartupProgramsPage)())
        AddSection("Support", "support", CreatePage(Of StatusPanel)())
        AddSection("Links", "links", CreatePage(Of LinksPanel)())

        AddDialog(Of LegendDialog)("Colour legend")
        AddDialog(Of ItemListForm)("File scope")
        AddDialog(Of ProgramsForm)("About")

        If Sections.Items.Count > 0 Then Sections.SelectedIndex = 0
        AddHandler ExpiryMonitor.ShowRequested, AddressOf OnShowRequested
    End Sub

    ' A section keeps the size that its largest page was made with, and scrolls where the room left is smaller
    Private Sub AddSection(ByVal caption As String, ByVal key As String, ByVal ParamArray pages As SlidingLabelPanel())
        pages = pages.Where(Function(p) p IsNot Nothing).ToArray()
        Dim made As Size = pages.Aggregate(Size.Empty, Function(s, p) New Size(Math.Max(s.Width, p.Width), Math.Max(s.Height, p.Height)))
        Sections.Items.Add(New ListPanel(caption, key, pages) With {.Dock = DockStyle.Fill, .AutoScrollMinSize = made})
    End Sub

    Private Sub AddDialog(Of T As {Form, New})(ByVal caption As String)
        Dialogs.DropDownItems.Add(caption, Nothing, Sub() OpenDialog(GetType(T)))
    End Sub

    Private Sub OpenDialog(ByVal dialogType As Type)
        Try
            Using dialog As Form = CType(Activator.CreateInstance(dialogType), Form)
                dialog.ShowDialog(Me)
            End Using
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    Private Shared Function CreatePage(Of T As {SlidingLabelPanel, New})() As SlidingLabelPanel
        Return CreatePage(Function() New T())
    End Function

    Private Shared Function CreatePage(ByVal create As Func(Of SlidingLabelPanel)) As SlidingLabelPanel
        Try
            Return create()
        Catch ex As Exception
            ErrorLogger.LogException(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Shows the section that holds a page of the given type, or opens a dialog of that type
    ''' </summary>
    Public Sub ShowPage(ByVal pageType As Type)
        If GetType(Form).IsAssignableFrom(pageType) Then
            OpenDialog(pageType)
            Return
        End If
        For Each section As ListPanel In Sections.Items
            If section.GetItems().Any(Function(p) pageType.IsInstanceOfType(p)) Then Sections.SelectedItem = section
        Next
    End Sub

    ' A reminder asks for the page or dialog of a type, from the check's thread or from its card
    Private Sub OnShowRequested(ByVal sender As Object, ByVal e As EventArgs)
        If InvokeRequired Then
            Invoke(New EventHandler(AddressOf OnShowRequested), sender, e)
        Else
            ShowPage(DirectCast(sender, Type))
        End If
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            RemoveHandler ExpiryMonitor.ShowRequested, AddressOf OnShowRequested
            If AppLog.Queue Is Notices Then AppLog.Queue = Nothing
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' The check starts once the window and its notices are shown
    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        ExpiryMonitor.StartBackgroundCheck()
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        Notices.SaveToFile(NoticesFile)
        MyBase.OnFormClosed(e)
    End Sub

    Private Sub OnSectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim section As ListPanel = TryCast(Sections.SelectedItem, ListPanel)
        If section Is Nothing Then Return
        pageHost.Controls.Clear()
        pageHost.Controls.Add(section)
        section.ActivateItems()
    End Sub

End Class
