Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

Public Class RegistryCompactionTests

    Private Const HiveList As String = "SOFTWARE\Microsoft\WS\WS"
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "RegistryCompactionTests")

    ' Writes hive entries as RegistryScanner reads them: registry path -> hive file (size in bytes; -1: no file; Nothing: no path)
    Private Shared Sub PlantHives(ByVal hives As Dictionary(Of String, Integer?))
        Directory.CreateDirectory(Folder)
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(HiveList)
            For Each hive In hives
                Dim file As String = Path.Combine(Folder, "hive" & key.ValueCount)
                If hive.Value >= 0 Then IO.File.WriteAllBytes(file, New Byte(hive.Value.Value - 1) {})
                key.SetValue(hive.Key, If(hive.Value.HasValue, file, ""))
            Next
        End Using
    End Sub

    Private Shared Sub RemoveHivesAndSettings()
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\WS", False)
        Directory.Delete(Folder, True)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(SettingsStore.KeyPath)
            For Each name As String In key.GetValueNames().Where(Function(n) n = "" OrElse n.StartsWith("RegDefragTask"))
                key.DeleteValue(name)
            Next
        End Using
    End Sub

    Private Shared Function OpenPage(ByRef window As MainWindow) As RegistryDefragForm
        Dim created As MainWindow = Nothing
        ModalDialogs.CloseAll(Sub() created = New MainWindow())
        window = created
        window.Show()
        window.ShowPage(GetType(RegistryDefragForm))
        Return DirectCast(window.Sections.SelectedItem, ListPanel).GetItems().OfType(Of RegistryDefragForm)().Single()
    End Function

    Private Shared Function Rows(ByVal page As RegistryDefragForm) As StatusPanel2()
        Return DirectCast(GetType(RegistryDefragForm).GetField("rdTasks", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(page), StatusPanel2())
    End Function

    Private Shared Function Row(ByVal page As RegistryDefragForm, ByVal hive As String) As StatusPanel2
        Return Rows(page).Single(Function(r) r._captionLabel.Text = hive)
    End Function

    Private Shared Sub PumpUntil(ByVal done As Func(Of Boolean))
        Dim deadline As DateTime = DateTime.Now.AddSeconds(20)
        While Not done() AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ' Starts an analysis and waits until it ends, answering Yes to the message boxes that it shows (but not to the
    ' busy dialog, which runs on a thread of its own); returns what the message boxes said
    Private Shared Function RunAnalysis(ByVal start As Action, ByVal runNow As Control, ByVal messages As Integer) As List(Of String)
        Dim seen As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso Not TypeOf x Is BusyDialog AndAlso x.DialogResult = DialogResult.None).ToList()
                        Dim message As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        seen.Add(If(message Is Nothing, f.Text, CStr(message.GetValue(f))))
                        f.DialogResult = DialogResult.Yes
                    Next
                End Sub
            timer.Start()
            start()
            PumpUntil(Function() seen.Count >= messages AndAlso runNow.Enabled AndAlso Not Application.OpenForms.OfType(Of BusyDialog)().Any())
        End Using
        Return seen
    End Function

    <Fact>
    Public Sub PageListsTheHivesWithTheirSizesAndSkipsThoseWithoutAFile()
        PlantHives(New Dictionary(Of String, Integer?) From {{"\REGISTRY\MACHINE\SYSTEM", 20480}, {"\REGISTRY\MACHINE\SAM", 3072}, {"\REGISTRY\MACHINE\GONE", -1}, {"\REGISTRY\MACHINE\HARDWARE", Nothing}})
        Dim window As MainWindow = Nothing
        Try
            Dim page As RegistryDefragForm = OpenPage(window)
            Assert.Equal({"\REGISTRY\MACHINE\SAM", "\REGISTRY\MACHINE\SYSTEM"}, Rows(page).Select(Function(r) r._captionLabel.Text).OrderBy(Function(t) t).ToArray())
            Assert.Equal(FormatNumber(20, 2), Row(page, "\REGISTRY\MACHINE\SYSTEM")._firstLabel.Text)
            Assert.Equal(FormatNumber(3, 2), Row(page, "\REGISTRY\MACHINE\SAM")._firstLabel.Text)
            Dim list As EntryListView = page.Controls.OfType(Of EntryListView)().Single()
            Assert.Equal(2, list.Items.Count)
            Assert.All(Rows(page), Sub(r) Assert.Same(list, r._captionLabel.Parent))
            Assert.All(Rows(page), Sub(r) Assert.True(r._toggle.Checked))
        Finally
            If window IsNot Nothing Then window.Dispose()
            RemoveHivesAndSettings()
        End Try
    End Sub

    <Fact>
    Public Sub RunNowAnalysesEveryTickedHiveAndReportsTheFailureOnce()
        PlantHives(New Dictionary(Of String, Integer?) From {{"\REGISTRY\MACHINE\SYSTEM", 20480}, {"\REGISTRY\MACHINE\SOFTWARE", 8192}, {"\REGISTRY\MACHINE\SAM", 3072}})
        Dim window As MainWindow = Nothing
        Try
            Dim page As RegistryDefragForm = OpenPage(window)
            Dim unticked As StatusPanel2 = Row(page, "\REGISTRY\MACHINE\SAM")
            unticked._toggle.Checked = False
            Dim index As Integer = Array.IndexOf(Rows(page), unticked)
            Assert.False(BooleanTweaker.ReadFlag("RegDefragTask" & index))
            Dim untouched As String = unticked._secondLabel.Text
            Dim runNow As Control = page.Controls("btn_clean")
            Dim started As DateTime = DateTime.Now.AddSeconds(-1)

            ' the prompt, then one report for both hives
            Assert.Equal(2, RunAnalysis(Sub() Mouse.Click(runNow), runNow, 2).Count)

            For Each hive As String In {"\REGISTRY\MACHINE\SYSTEM", "\REGISTRY\MACHINE\SOFTWARE"}
                Assert.Equal(FormatNumber(0, 2), Row(page, hive)._secondLabel.Text)
                Assert.False(Row(page, hive)._toggle.Enabled)
            Next
            Assert.Equal(untouched, unticked._secondLabel.Text)
            Assert.True(runNow.Enabled)
            Assert.False(page.Controls("btnPause").Enabled)
            Assert.True(SettingsStore.GetValue(Of DateTime)("", DateTime.MinValue) >= started)
        Finally
            If window IsNot Nothing Then window.Dispose()
            RemoveHivesAndSettings()
        End Try
    End Sub

    <Fact>
    Public Sub ScheduledRunWithoutAPromptLeavesApplyOffWhenNoHiveCouldBeSaved()
        ' A hive whose registry path names no key is not saved, and no error is raised
        PlantHives(New Dictionary(Of String, Integer?) From {{"", 20480}})
        Dim window As MainWindow = Nothing
        Try
            Dim page As RegistryDefragForm = OpenPage(window)
            Dim runNow As Control = page.Controls("btn_clean")

            Assert.Empty(RunAnalysis(Sub() DirectCast(page, Interfaces.IRunable).StartRun(), runNow, 0))

            Assert.Equal(FormatNumber(0, 2), Row(page, "")._secondLabel.Text)
            Assert.False(page.Controls("btnPause").Enabled)
            Assert.True(runNow.Enabled)
        Finally
            If window IsNot Nothing Then window.Dispose()
            RemoveHivesAndSettings()
        End Try
    End Sub

    <Fact>
    Public Sub DevicePathOfAVolumeItselfNamesItsDrive()
        ' DosDeviceScanner maps a hive's device path to a drive this way (its volume list needs kernel32, missing here)
        Assert.Equal("C:", New PrefixedValue("C:", "\Device\HarddiskVolume1").Expand("\Device\HarddiskVolume1"))
    End Sub

End Class
