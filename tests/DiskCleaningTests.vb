Imports System.IO
Imports DevExpress.XtraEditors
Imports Interfaces

''' <summary>
''' The disk cleaning page as the main window shows it, on junk files that a test makes in the user's temporary folder
''' (the page lists the whole folder: a test unchecks every file that isn't its own before it cleans)
''' </summary>
Public Class DiskCleaningTests
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "disk-cleaning-test-" & Guid.NewGuid().ToString("N"))
    Private window As MainWindow
    Private ReadOnly page As DiskCleaningPage

    Public Sub New()
        Directory.CreateDirectory(folder)
        ModalDialogs.CloseAll(Sub() window = New MainWindow())
        window.Show()
        window.ShowPage(GetType(DiskCleaningPage))
        page = DirectCast(DirectCast(window.Sections.SelectedItem, ListPanel).GetItems()(0), DiskCleaningPage)
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Dispose()
        Directory.Delete(folder, True)
        Using key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SettingsStore.KeyPath, True)
            If key IsNot Nothing Then key.DeleteValue("", False)
        End Using
    End Sub

    Private Function MakeFile(ByVal name As String, ByVal size As Integer) As String
        Dim file As String = Path.Combine(folder, name)
        IO.File.WriteAllBytes(file, New Byte(size - 1) {})
        Return file
    End Function

    Private ReadOnly Property SourceList As EntryListView
        Get
            Return page.Controls.OfType(Of EntryListView)().First(Function(v) Not v.CheckBoxes)
        End Get
    End Property

    Private ReadOnly Property FileList As EntryListView
        Get
            Return page.Controls.OfType(Of EntryListView)().First(Function(v) v.CheckBoxes)
        End Get
    End Property

    ''' <summary>The controls of the given type in a source's row (rows in the order of CleanupSource.GetAll()), from left to right</summary>
    Private Function RowControls(Of T As Control)(ByVal row As Integer) As T()
        Dim toggle As ToggleEdit = SourceList.Controls.OfType(Of ToggleEdit)().OrderBy(Function(c) c.Top).ElementAt(row)
        Return SourceList.Controls.OfType(Of T)().Where(Function(c) c.Top = toggle.Top).OrderBy(Function(c) c.Left).ToArray()
    End Function

    Private Sub CheckOnly(ByVal ParamArray keys As String())
        Dim sources As CleanupSource() = CleanupSource.GetAll()
        For row As Integer = 0 To sources.Length - 1
            RowControls(Of ToggleEdit)(row)(0).Checked = keys.Contains(sources(row).Key())
        Next
    End Sub

    Private Function IsRunning() As Boolean
        Return CBool(GetType(CheckableListBase(Of FileEntry)).GetField("IsRunning", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(page))
    End Function

    Private Sub StartAndWait()
        page.RunButton.PerformClick()
        Dim until As DateTime = DateTime.Now.AddSeconds(60)
        Do While IsRunning() AndAlso DateTime.Now < until
            Application.DoEvents()
        Loop
        Assert.False(IsRunning())
    End Sub

    Private Function Listed() As List(Of ListViewItem)
        Return FileList.Items.Cast(Of ListViewItem)().Where(Function(item) item.Name.StartsWith(folder)).ToList()
    End Function

    <Fact>
    Public Sub StartListsTheJunkFilesWithSizesAndCleanRemovesOnlyTheCheckedOnes()
        Dim junk As String = MakeFile("junk.tmp", 600000)
        Dim kept As String = MakeFile("kept.tmp", 512)
        CheckOnly("UserTemp")
        Dim before As DateTime = DateTime.Now.AddSeconds(-1)

        StartAndWait()

        Assert.Equal({"junk.tmp", "kept.tmp"}, Listed().Select(Function(item) item.SubItems(1).Text).OrderBy(Function(n) n).ToArray())
        Assert.Equal("585.94", Listed().First(Function(item) item.Name = junk).SubItems(2).Text)
        Assert.InRange(SettingsStore.GetValue(Of DateTime)("", DateTime.MinValue), before, DateTime.Now)

        ' every file but the test's junk is unchecked: it stays
        Assert.Equal(FileList.Items.Count.ToString(), RowControls(Of Label)(0).First().Text)
        For Each item As ListViewItem In FileList.Items
            item.Checked = (item.Name = junk)
        Next
        Assert.All(FileList.Items.Cast(Of ListViewItem)(), Sub(item) Assert.Equal(item.Name = junk, DirectCast(item.Tag, IBooleanTweaker).Value))
        page.ClearButton.PerformClick()

        Assert.False(IO.File.Exists(junk))
        Assert.True(IO.File.Exists(kept))
        Assert.Equal({kept}, Listed().Select(Function(item) item.Name).ToArray())
        ' the size shown is that of the files left
        Dim left As Long = FileList.Items.Cast(Of ListViewItem)().Sum(Function(item) DirectCast(item.Tag, FileEntry).Size)
        Assert.Equal(FormatNumber(left / (1024 * 1024), 2, TriState.True, TriState.UseDefault), RowControls(Of Label)(0).Last().Text)
    End Sub

    <Fact>
    Public Sub SecondClickStopsTheScan()
        For i As Integer = 1 To 20
            MakeFile(i & ".tmp", 10)
        Next
        CheckOnly("UserTemp")

        page.RunButton.PerformClick()
        Assert.True(IsRunning())
        page.RunButton.PerformClick()
        Assert.False(IsRunning())
        Dim until As DateTime = DateTime.Now.AddSeconds(2)
        Do While DateTime.Now < until
            Application.DoEvents()
        Loop

        Assert.InRange(Listed().Count, 0, 1)
    End Sub

    <Fact>
    Public Sub StartWithNothingCheckedLeavesThePageReadyForTheNextStart()
        MakeFile("junk.tmp", 10)
        CheckOnly()
        page.RunButton.PerformClick()
        Assert.False(IsRunning())
        Assert.Empty(Listed())

        CheckOnly("UserTemp")
        StartAndWait()
        Assert.Single(Listed())
    End Sub

    Private Class PoolThreadCleaningPage
        Inherits DiskCleaningPage
        Protected Overrides Function IsAutoRunEnabled() As Boolean
            Return False
        End Function
    End Class

    <Fact>
    Public Sub WithoutAutoRunTheRunIsOnAPoolThreadAndChangesTheTogglesOnThePagesThread()
        MakeFile("junk.tmp", 10)
        Using form As New Form(), pooled As New PoolThreadCleaningPage With {.Dock = DockStyle.Fill}
            form.Controls.Add(pooled)
            form.Show()
            Dim pageThread As Threading.Thread = Threading.Thread.CurrentThread
            Dim elsewhere, changes As Integer
            Dim toggles As List(Of ToggleEdit) = pooled.Controls.OfType(Of EntryListView)().First(Function(v) Not v.CheckBoxes).Controls.OfType(Of ToggleEdit)().ToList()
            For Each toggle As ToggleEdit In toggles
                toggle.Checked = True
                AddHandler toggle.EnabledChanged, Sub()
                                                      changes += 1
                                                      If Threading.Thread.CurrentThread IsNot pageThread Then elsewhere += 1
                                                  End Sub
            Next
            pooled.RunButton.PerformClick()
            ' the run switches each toggle off and on again
            Dim until As DateTime = DateTime.Now.AddSeconds(60)
            Do While changes < 2 * toggles.Count AndAlso DateTime.Now < until
                Application.DoEvents()
            Loop
            ' the pool thread's last step, the clear button, waits for this thread too
            until = DateTime.Now.AddMilliseconds(500)
            Do While DateTime.Now < until
                Application.DoEvents()
            Loop
            Assert.True(pooled.ClearButton.Enabled)
            Assert.Equal(0, elsewhere)
        End Using
    End Sub

    <Fact>
    Public Sub ASourceShowsItsFilesAloneShowAllBringsAllBackAndAColumnSorts()
        Dim dumps As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "CrashDumps")
        Dim madeDumps As Boolean = Not Directory.Exists(dumps)
        Dim dump As String = Path.Combine(dumps, "disk-cleaning-test.dmp")
        Dim other As String = Path.Combine(dumps, "disk-cleaning-test.txt")
        Directory.CreateDirectory(dumps)
        Try
            IO.File.WriteAllBytes(dump, New Byte(99) {})
            IO.File.WriteAllBytes(other, New Byte(99) {})
            MakeFile("big.tmp", 8192)
            For i As Integer = 1 To 30
                MakeFile("small" & i & ".tmp", 1024)
            Next
            CheckOnly("UserTemp", "CrashDumps")
            StartAndWait()
            Assert.False(FileList.Items.ContainsKey(other))

            RowControls(Of SimpleButton)(3).Last().PerformClick()
            Assert.Equal({dump}, FileList.Items.Cast(Of ListViewItem)().Select(Function(item) item.Name).ToArray())

            page.Controls.OfType(Of LauncherButton)().Single().PerformClick()
            Assert.Equal(31, Listed().Count)
            Assert.True(FileList.Items.ContainsKey(dump))

            Dim columnClick As Reflection.MethodInfo = GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' many files of one size: the comparer must hold them equal
            columnClick.Invoke(FileList, {New ColumnClickEventArgs(2)})
            Assert.Equal("big.tmp", Listed().Last().SubItems(1).Text)
            columnClick.Invoke(FileList, {New ColumnClickEventArgs(2)})
            Assert.Equal("big.tmp", Listed().First().SubItems(1).Text)
        Finally
            If madeDumps Then Directory.Delete(dumps, True) Else IO.File.Delete(dump) : IO.File.Delete(other)
        End Try
    End Sub

    <Fact>
    Public Sub OptionsOpenFromThePageAndStoreTheSettingOfASource()
        Assert.Single(ModalDialogs.CloseAll(Sub() page.Controls.OfType(Of SimpleButton)().OrderBy(Function(b) b.Left).ElementAt(1).PerformClick()))

        Using options As New CleanupOptionsForm()
            Dim toggle As ToggleEdit = options.Controls.Find("ContentPanel", False)(0).Controls.OfType(Of FlowLayoutPanel)().Single().Controls.OfType(Of ToggleEdit)().First()
            toggle.Checked = False
            Assert.Equal("False", SettingsStore.GetValue(Of String)("ups_wake_on_lan_UserTemp", Nothing))
        End Using
        Using key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SettingsStore.KeyPath, True)
            key.DeleteValue("ups_wake_on_lan_UserTemp")
        End Using
    End Sub

End Class
