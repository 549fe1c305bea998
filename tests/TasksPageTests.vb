Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports DevExpress.XtraTreeList

Public Class TasksPageTests

    ' The table that RefreshList hands to RegistryService (its ini file is made by the test that needs it)
    Private Shared ReadOnly Table() As String = {"", "NT_Tasks_ClassesRoot", "NT_Tasks_CurrentMachine", "NT_Tasks_CurrentMachine", "NT_Tasks_CurrentUser", "HKEY_CLASSES_ROOT\ApplicationsNTA", "NT_Tasks_Alias", "HKEY_CLASSES_ROOT\SystemFileAssociationsNTA", "NTA.ini", "HKEY_CLASSES_ROOT\MenuNTA"}

    Private Shared Function Tree(ByVal page As MainForm) As TreeList
        Return DirectCast(page.Controls.Find("tree", True)(0), TreeList)
    End Function

    ' The page's own RegistryService, which RefreshList fills the tree through
    Private Shared Function Service(ByVal page As MainForm) As RegistryService
        Return DirectCast(GetType(MainForm).GetField("registryService", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(page), RegistryService)
    End Function

    Private Shared Function ToolItem(ByVal parent As Control, ByVal caption As String) As ToolStripItem
        For Each child As Control In parent.Controls
            Dim found As ToolStripItem = If(TypeOf child Is ToolStrip, DirectCast(child, ToolStrip).Items.Cast(Of ToolStripItem)().FirstOrDefault(Function(i) i.Text = caption), ToolItem(child, caption))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub TreeListsTheGroupsAndDeletingAFocusedGroupRemovesItsKeyAndNode()
        Using entry As RegistryKey = Registry.ClassesRoot.CreateSubKey("NTA\Groups\Configuration\Backup"), command As RegistryKey = entry.CreateSubKey("Configuration")
            entry.SetValue("", "Nightly backup")
            command.SetValue("", "backup.exe /all")
        End Using
        Registry.ClassesRoot.CreateSubKey("ProgTweaksNTA\Configuration\Tweak").Close()
        Try
            Using page As New MainForm()
                Dim list As TreeList = Tree(page)
                Service(page).AddGroups(list, "HKEY_CLASSES_ROOT\NTA\Groups", "Configuration", "Configuration", Table, 0)
                Service(page).AddGroups(list, "HKEY_CLASSES_ROOT\ProgTweaksNTA", "Configuration", "Configuration", Table, 10)
                Assert.Equal({"HKEY_CLASSES_ROOT\NTA\Groups", "HKEY_CLASSES_ROOT\ProgTweaksNTA"}, list.Nodes.Cast(Of Nodes.TreeListNode)().Select(Function(n) CStr(n.GetValue("Path"))).ToArray())
                Assert.Equal("Nightly backup", list.Nodes(0).Nodes(0).GetValue("Name"))
                Assert.Equal("backup.exe /all", list.Nodes(0).Nodes(0).GetValue("Exec"))
                Assert.Equal("Tweak", CStr(list.Nodes(1).Nodes(0).GetValue("Name")), ignoreCase:=True)

                ' rows are chosen in the tree's window; the page itself is not shown, as its Load lists the tree
                ' again, which stops on Mono before the first group (Environment.SystemDirectory is "")
                Assert.NotEqual(IntPtr.Zero, list.Handle)
                ' an entry has no location of its own: the toolbar's delete is off for it
                list.Items(1).Selected = True
                Assert.False(ToolItem(page, "Set as Wallpaper").Enabled)
                list.Items(0).Selected = True
                Assert.True(ToolItem(page, "Set as Wallpaper").Enabled)

                Dim said As List(Of String) = ModalDialogs.CloseAll(Sub() ToolItem(page, "Set as Wallpaper").PerformClick(), DialogResult.Yes)
                Assert.Contains("HKEY_CLASSES_ROOT\NTA\Groups", said.Single())
                Assert.Null(Registry.ClassesRoot.OpenSubKey("NTA\Groups"))
                Assert.Equal(1, list.Nodes.Count)

                ' the second group's key is under the classes root too, deleted through the context menu
                list.Items(0).Selected = True
                ModalDialogs.CloseAll(Sub() list.ContextMenuStrip.Items(1).PerformClick(), DialogResult.Yes)
                Assert.Null(Registry.ClassesRoot.OpenSubKey("ProgTweaksNTA"))
                Assert.Equal(0, list.Nodes.Count)
            End Using
        Finally
            Registry.ClassesRoot.DeleteSubKeyTree("NTA", False)
            Registry.ClassesRoot.DeleteSubKeyTree("ProgTweaksNTA", False)
        End Try
    End Sub

    <Fact>
    Public Sub SetupPageInstallsTheMissingGroupsAndTogglesItsOption()
        Try
            Using form As New Form(), page As New MainForm()
                form.Controls.Add(page)
                ModalDialogs.CloseAll(Sub() form.Show())
                Service(page).AddGroups(Tree(page), "HKEY_CURRENT_USER\Software\TasksTest\Extra", "Configuration", "Configuration", {""}, 0)
                ToolItem(page, "Remove Item").PerformClick()
                Dim install As LauncherButton = DirectCast(page.Controls.Find("iii", True).First(Function(c) c.Text = "Install Extra Groups"), LauncherButton)
                Assert.True(install.Visible AndAlso install.Enabled)

                ModalDialogs.CloseAll(Sub() install.PerformClick())
                Assert.NotNull(Registry.CurrentUser.OpenSubKey("Software\TasksTest\Extra\Configuration"))
                Assert.False(install.Enabled)
                Assert.True(Service(page).AreGroupsInstalled())

                Dim pulsate As Control = page.Controls.Find("f_", True)(0)
                ' the install lists the tree again, which hides the setup page
                ToolItem(page, "Remove Item").PerformClick()
                ModalDialogs.CloseAll(Sub() DirectCast(pulsate, LauncherButton).PerformClick())
                Assert.True(Service(page).GetPulsateWallpapers())
                Assert.Equal("Unpulsate Wallpapers", pulsate.Text)
                ModalDialogs.CloseAll(Sub() DirectCast(pulsate, LauncherButton).PerformClick())
                Assert.False(Service(page).GetPulsateWallpapers())
            End Using
        Finally
            Registry.CurrentUser.DeleteSubKeyTree("Software\TasksTest", False)
            Using settings As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsStore.KeyPath, True)
                settings.DeleteValue("PulsateWallpapers", False)
            End Using
        End Try
    End Sub

    <Fact>
    Public Sub ShortcutIsMadeThroughTheScriptHostAndReadBack()
        Dim file As String = Path.Combine(Path.GetTempPath(), "TasksTest.lnk")
        Try
            Using page As New MainForm()
                Dim shortcut As Object = page.CreateShortcut(file)
                shortcut.TargetPath = "/tmp/folder"
                shortcut.Save()
                Assert.Equal("/tmp/folder", page.CreateShortcut(file).TargetPath)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub PredefinedEntryIsAddedThenRemovedAndAnUnknownLocationChangesNothing()
        Dim service As New RegistryService()
        Try
            Assert.True(service.ToggleEntry("HKEY_CURRENT_USER\Software\TasksTest", "Quick", "quick.exe", "quick.ico"))
            Using entry As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\TasksTest\Quick\command")
                Assert.Equal("quick.exe", entry.GetValue(""))
            End Using
            Assert.True(service.ToggleEntry("HKEY_CURRENT_USER\Software\TasksTest", "Quick", "quick.exe", "quick.ico"))
            Assert.Null(Registry.CurrentUser.OpenSubKey("Software\TasksTest\Quick"))
            Assert.False(service.ToggleEntry("", "Quick", "", ""))
        Finally
            Registry.CurrentUser.DeleteSubKeyTree("Software\TasksTest", False)
        End Try
    End Sub

    <Fact>
    Public Sub FolderEntryIsMadeOnceAndAnEmptyPathIsRefused()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "TasksTestFolder")
        Dim service As New RegistryService()
        Try
            Assert.False(service.FolderExists(folder))
            Assert.True(service.MakeFolder(folder))
            Assert.True(service.FolderExists(folder))
            Assert.False(service.MakeFolder(folder))
            Assert.False(service.MakeFolder(""))
        Finally
            Directory.Delete(folder)
        End Try
    End Sub

    <Fact>
    Public Sub IniValueAndFileGroupsListTheirEntries()
        Dim ini As String = Path.Combine(Path.GetTempPath(), "TasksTest.ini")
        IO.File.WriteAllLines(ini, {"[Run]", "; off", "load=tool.exe -q"})
        Using values As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\TasksTest\Alias"), files As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\TasksTest\CIMOM")
            values.SetValue("monitor", "mon.exe")
            files.SetValue("Autorecover Mofs", {ini, "/no/such.mof"}, RegistryValueKind.MultiString)
            files.SetValue("Other", "other.mof")
        End Using
        Try
            Using page As New MainForm(), images As New ImageList()
                Dim list As TreeList = Tree(page)
                Dim sources() As String = CType(Table.Clone(), String())
                sources(8) = ini
                Service(page).AddGroups(list, "HKEY_CLASSES_ROOT\TasksTestMissing", "Configuration", "Configuration", sources, 0)
                Service(page).AddValueGroup(list, "HKEY_CURRENT_USER\Software\TasksTest\Alias", "Others", 4)
                Service(page).AddValueGroup(list, "HKEY_CURRENT_USER\Software\TasksTest\CIMOM\Autorecover Mofs", "Mofs", 6, images)
                Service(page).AddValueGroup(list, "HKEY_CURRENT_USER\Software\TasksTest\CIMOM\Missing", "Missing", 6, images)
                Assert.Equal({"TasksTest.ini", "Others", "Mofs"}, list.Nodes.Cast(Of Nodes.TreeListNode)().Select(Function(n) n.GetValue("Name")).ToArray())
                Assert.Equal({"load", "tool.exe -q"}, {list.Nodes(0).Nodes(0).GetValue("Name"), list.Nodes(0).Nodes(0).GetValue("Exec")})
                Assert.Equal({"monitor", "mon.exe"}, {list.Nodes(1).Nodes(0).GetValue("Name"), list.Nodes(1).Nodes(0).GetValue("Exec")})
                Assert.Equal({"TasksTest.ini", "such.mof"}, list.Nodes(2).Nodes.Cast(Of Nodes.TreeListNode)().Select(Function(n) n.GetValue("Name")).ToArray())

                ' a file entry (no location of its own) is deleted through the context menu: its file goes
                Assert.NotEqual(IntPtr.Zero, list.Handle)
                list.Items(5).Selected = True
                ModalDialogs.CloseAll(Sub() list.ContextMenuStrip.Items(1).PerformClick(), DialogResult.Yes)
                Assert.False(IO.File.Exists(ini))
                Assert.Equal(1, list.Nodes(2).Nodes.Count)
            End Using
        Finally
            IO.File.Delete(ini)
            Registry.CurrentUser.DeleteSubKeyTree("Software\TasksTest", False)
        End Try
    End Sub

End Class
