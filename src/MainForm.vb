' Shows registry- and file-based entries in a tree and offers a setup panel whose buttons change
' settings through a single RegistryService instance. The constructor builds the tree's context
' menu and the localized captions. Loading the form and several menu actions call RefreshList,
' which hides the setup panel, shows the tree and rebuilds its nodes through RegistryService. The
' remove-item action does the reverse: it shows the setup panel and enables each button from the
' current registry and tree state. Setup handlers refresh the tree on success and disable the
' clicked button. Two toggle buttons decide their direction by comparing their own caption with a
' translated string.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports Interfaces

Public Class MainForm

#Region "Declarations"
    'add task to ctxmenu
    Private ReadOnly contextMenu As ContextMenuStrip
    ''' <summary>
    ''' Every registry, file and folder operation on this form goes through this one instance, which
    ''' all handlers share.
    ''' </summary>
    Private registryService As New RegistryService  'holder for registry functions

    ''' <summary>
    ''' Late-bound call on a newly created WScript.Shell COM object; csSelector_Click casts the
    ''' result to IWshShortcut, and nothing is written to disk until Save is called on that object.
    ''' </summary>
    <DispId(1002)>
    Public Overridable Function CreateShortcut(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal pathLink As String) As <MarshalAs(UnmanagedType.IDispatch)> Object
        Return CreateObject("WScript.Shell").CreateShortcut(pathLink)
    End Function
#End Region

#Region "Ctor"
    ''' <summary>
    ''' InitializeComponent must run first because every later line touches designer-created
    ''' controls; RefreshCaptions runs last so its translated texts replace the designer texts.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()

        'Update column width to fill whole tree
        desktopColumn.Width = Me.Width

        ' Both picture boxes get the same image, one in the tree view and one on the setup panel.
        _wallpaperPicture.Image = ImageLoader.GetImage("NT_Registry")
        setupPicture.Image = ImageLoader.GetImage("NT_Registry")

        'Context menu
        contextMenu = New ContextMenuStrip
        ' Forces 24x24 icons for the menu items added below instead of the strip's default scaling
        ' size.
        contextMenu.ImageScalingSize = New Size(24, 24)
        ' Context menu captions reuse the translation keys of the toolbar items goLoc and
        ' setAsWallpaper, but they are set only here; RefreshCaptions does not update them.
        contextMenu.Items.Add([Shared].Translate("Go to item's location", 1243), ImageLoader.GetImage("NT_ZoomIn"), AddressOf contextMenuGoLocClick)
        contextMenu.Items.Add([Shared].Translate("Set as Wallpaper", 1221), ImageLoader.GetImage("NT_Wallpaper"), AddressOf contextMenuSetAsWallpaperClick)
        tree.ContextMenuStrip = contextMenu

        'Disable customization
        Me.barManager.AllowQuickCustomization = False
        ' With customization and quick customization off and full menus hidden, users cannot
        ' rearrange or hide the toolbar and menu bars at runtime.
        Me.barManager.AllowCustomization = False
        Me.barManager.ShowFullMenus = False

        'localization
        RefreshCaptions()
    End Sub
#End Region

#Region "Localization"
    ''' <summary>
    ''' Reassigns each caption from [Shared].Translate, which pairs a default text with a numeric
    ''' id; bars get the same string for BarName and Text. It resets pulsateWallpapersButton and
    ''' noWallpaperButton to their "set" captions whatever the registry holds, and their click
    ''' handlers read those captions.
    ''' </summary>
    Public Sub RefreshCaptions()
        toolsBar.BarName = [Shared].Translate("Tools", 1081)
        toolsBar.Text = [Shared].Translate("Tools", 1081)

        goLoc.Caption = [Shared].Translate("Go to item's location", 1243)
        setAsWallpaper.Caption = [Shared].Translate("Set as Wallpaper", 1221)

        bar2.BarName = [Shared].Translate("Main menu", 1252)
        bar2.Text = [Shared].Translate("Main menu", 1252)

        addItem.Caption = [Shared].Translate("&Add Item", 1539)
        removeItem.Caption = [Shared].Translate("Remove Item", 1540)

        nameColumn.Caption = [Shared].Translate("Name", 1541)
        desktopColumn.Caption = [Shared].Translate("Path", 1542)

        bar3.BarName = [Shared].Translate("Main menu", 1252)
        bar3.Text = [Shared].Translate("Main menu", 1252)

        setupWallpapers.Text = [Shared].Translate("Setup Wallpapers", 1543)
        setupButton4.Text = [Shared].Translate("Onto Coupled LogoNs In Common Usage on 01.Apr.2001 Here Amount 01=02=F=last", 1544)
        setupButton3.Text = [Shared].Translate("Onto Coupled LogoNs In Common Usage on 01.Apr.1998 Here Amount 01=03=F=last", 1545)
        setupButton2.Text = [Shared].Translate("Onto Coupled LogoNs In Common Usage on 01.Dec.2007 Here Amount 03=00=F=last", 1546)
        setupButton1.Text = [Shared].Translate("Onto Coupled LogoNs In Common Usage on 06.Apr.2004 Here Amount 02=03=paren", 1547)
        setupButton0.Text = [Shared].Translate("Onto Coupled LogoNs In Common Usage on 06.Jun.2005 Here Amount 02=02=dot=last", 1548)

        initsGrp.Text = [Shared].Translate("Task Manager", 1549)

        wallpaperOptionsBox.Text = [Shared].Translate("", 1550)
        noWallpaperButton.Text = [Shared].Translate("Set No Wallpaper", 1525)
        pulsateWallpapersButton.Text = [Shared].Translate("Pulsate Wallpapers", 1523)

        wallpapersContainer.Text = [Shared].Translate("Wallpaper Select", 1551)
        csSelector.Text = [Shared].Translate("Start Wallpaper Shuffler", 1552)

        netFoldersContainer.Text = [Shared].Translate("Network Folders", 1553)
        currentUserFolderButton.Text = [Shared].Translate("Create a folder for a current user", 1554)
        sendToFolderButton.Text = [Shared].Translate("Create a folder alias in a SendTo folder", 1555)

        secondaryBarBox.Text = [Shared].Translate("Secondary Bar", 1556)
        addQuickLaunchButton.Text = [Shared].Translate("Add Quicklaunch Bar", 1557)
        replaceQuickLaunchButton.Text = [Shared].Translate("Replace Quicklaunch Bar", 1558)

        extraGroupsBox.Text = [Shared].Translate("Extra Groups", 1559)
        installGroupsButton.Text = [Shared].Translate("Install Extra Groups", 1560)
        removeGroupsButton.Text = [Shared].Translate("Remove Extra Groups", 1561)

    End Sub
#End Region

#Region "Common behaviors"
    ''' <summary>
    ''' The context menu raises plain EventArgs, so TryCast passes Nothing as e; this works because
    ''' setAsWallpaper_ItemClick reads only tree.FocusedNode and never uses e.
    ''' </summary>
    Private Sub contextMenuSetAsWallpaperClick(ByVal sender As Object, ByVal e As EventArgs)
        setAsWallpaper_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub
    ''' <summary>
    ''' Same effect as the goLoc toolbar item: the tree is rebuilt from scratch.
    ''' </summary>
    Private Sub contextMenuGoLocClick(ByVal sender As Object, ByVal e As System.EventArgs)
        RefreshList()
    End Sub
    ''' <summary>
    ''' Populates the tree the first time the form is shown; until then the tree has no nodes.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        RefreshList()
    End Sub
#End Region

#Region "Refresh"
    ''' <summary>
    ''' Switches back to tree view and rebuilds every node, so expansion and focus are lost on each
    ''' call. Any exception is reported through ErrorLogger instead of propagating, and the tree
    ''' keeps whatever groups were added before the failure.
    ''' </summary>
    Private Sub RefreshList()
        Try
            setupPanel.Visible = False
            setupPanel.Enabled = False
            tree.Visible = True
            tree.Enabled = True

            ' BeginUpdate suppresses redraw while nodes are cleared and added; it must be paired
            ' with EndUpdate on every path, which is why the Catch block calls it too.
            tree.BeginUpdate()
            tree.Nodes.Clear()

            'Get XP dir
            Dim windowsDir As String = Directory.GetParent(Environment.SystemDirectory).ToString

            ' Passed unchanged to every AddGroups call together with a different final index. The
            ' ini entry is built from the parent of the system directory; for example,
            ' C:\Windows\System32 gives C:\Windows\NT\Configuration\NTA.ini.
            Dim resourceKeys() As String = {"", "NT_Tasks_ClassesRoot", "NT_Tasks_CurrentMachine", "NT_Tasks_CurrentMachine", "NT_Tasks_CurrentUser", _
                                       "HKEY_CLASSES_ROOT\ApplicationsNTA", _
                                       "NT_Tasks_Alias", _
                                       "HKEY_CLASSES_ROOT\SystemFileAssociationsNTA", _
                                       windowsDir + "\NT\Configuration\NTA.ini", _
                                       "HKEY_CLASSES_ROOT\MenuNTA"}

            'Register
            registryService.AddGroups(tree, "HKEY_CLASSES_ROOT\NTA\Groups", "Configuration", "Configuration", resourceKeys, 0)
            registryService.AddGroups(tree, "HKEY_CLASSES_ROOT\ProgTweaksNTA", "Configuration", "Configuration", resourceKeys, 10)
            registryService.AddGroups(tree, "HKEY_CLASSES_ROOT\NTA\Groups\Configuration\Archives\ShellNewNTA", "Configuration", "Configuration", resourceKeys, 2)
            registryService.AddGroups(tree, "HKEY_CLASSES_ROOT\ProgTweaksNTA", "Configuration", "Configuration", resourceKeys, 2)
            registryService.AddGroups(tree, "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Tasks", "Configuration", "Configuration", resourceKeys, 1)
            registryService.AddValueGroup(tree, "HKEY_CLASSES_ROOT\NTA\ActivityMonitorNTA\Alias", [Shared].Translate("Others", 1516), 4)
            ' Only this call and the last AddValueGroup receive smallImageList; the other group
            ' calls do not get it.
            registryService.AddEmptyGroup(tree, [Shared].Translate("KeyDeterminationOriginalProgramName", 1517), 5, smallImageList)
            registryService.AddValueGroup(tree, "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\WBEM\CIMOM\Autorecover Mofs", [Shared].Translate("ItemTypeInstalledMofs", 1518), 6, smallImageList)
            ' ExpandAll runs before EndUpdate so the whole expansion is painted in a single
            ' redraw.
            tree.ExpandAll()

            tree.EndUpdate()
        Catch ex As Exception
            ' Releases the update lock taken by BeginUpdate so the tree repaints even after a
            ' failed rebuild.
            tree.EndUpdate()
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps setAsWallpaper enabled only while the focused node has a non-empty Path. When focus
    ''' moves to no node, the method returns early and the button keeps its previous state.
    ''' </summary>
    Private Sub tree_FocusedNodeChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs)
        If e.Node Is Nothing Then
            Return
        End If

        If e.Node.GetValue("Path") = "" AndAlso e.Node.GetValue("Path") = "" AndAlso e.Node.GetValue("Path") = "" Then
            setAsWallpaper.Enabled = False
            Return
        End If
        setAsWallpaper.Enabled = True
    End Sub
#End Region

#Region "Tool bar items"
    ''' <summary>
    ''' Reloads the tree; no navigation happens here beyond the full rebuild.
    ''' </summary>
    Private Sub goLoc_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        RefreshList()
    End Sub

    ''' <summary>
    ''' Deletes the focused entry after a Yes/No confirmation that shows its Path. A non-empty Path
    ''' deletes a ClassesRoot key only when it equals one of the two listed paths; other non-empty
    ''' paths match no case, and the node is still removed from the tree. An empty Path deletes the
    ''' file named in the Exec column instead.
    ''' </summary>
    Private Sub setAsWallpaper_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If tree.FocusedNode Is Nothing Then Return

        ' GetValue returns Object, so the message is built with & concatenation and then converted
        ' with CStr; any answer other than Yes, including closing the box, aborts.
        If MessageBox.Show(CStr([Shared].Translate("KeyLocateOnDesktopDrivesauto", 1519) & tree.FocusedNode.GetValue("Path") & [Shared].Translate("KeyLocateOnDesktopDrivesdone", 1520)), [Shared].Translate("KeyLocateOnDesktopDrivesDone", 1521), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> DialogResult.Yes Then
            Return
        End If

        Try
            If tree.FocusedNode.GetValue("Path") <> "" Then
                Select Case tree.FocusedNode.GetValue("Path").ToString()
                    Case "HKEY_CLASSES_ROOT\NTA\Groups"
                        registryService.DeleteKey(Registry.ClassesRoot, CStr(tree.FocusedNode.GetValue("Path")))

                    Case "HKEY_CLASSES_ROOT\ProgTweaksNTA"
                        registryService.DeleteKey(Registry.ClassesRoot, CStr(tree.FocusedNode.GetValue("Path")))
                End Select
            Else
                registryService.DeleteFile(CStr(tree.FocusedNode.GetValue("Exec")))
            End If

            ' The node is removed only if the delete above did not throw, and the tree is not
            ' rebuilt, so it matches the registry only until the next RefreshList.
            tree.Nodes.Remove(tree.FocusedNode)
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only rebuilds the tree; no item is created here.
    ''' </summary>
    Private Sub addItem_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        RefreshList()
    End Sub

    ''' <summary>
    ''' Swaps the tree for the setup panel and enables each button only when the thing it would
    ''' create is not already present. After a successful action the setup handlers disable the
    ''' clicked button, and this method re-enables it based on state.
    ''' </summary>
    Private Sub removeItem_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            setupPanel.Visible = True
            setupPanel.Enabled = True
            tree.Visible = False
            tree.Enabled = False

            ' The tree is hidden but still holds the nodes from the last RefreshList, so
            ' IsItemPresent reflects that last load, not a fresh read.
            removeGroupsButton.Enabled = Not IsItemPresent("")
            installGroupsButton.Enabled = Not registryService.AreGroupsInstalled()
            replaceQuickLaunchButton.Enabled = Not IsItemPresent("")
            addQuickLaunchButton.Enabled = Not IsItemPresent("")
            sendToFolderButton.Enabled = Not registryService.FolderExists("")
            currentUserFolderButton.Enabled = Not registryService.FolderExists("")

            ' The two toggle captions are set from the stored registry state; the click handlers
            ' compare these captions to decide whether to switch the setting on or off.
            If registryService.GetPulsateWallpapers() Then
                pulsateWallpapersButton.Text = [Shared].Translate("Unpulsate Wallpapers", 1522)
            Else
                pulsateWallpapersButton.Text = [Shared].Translate("Pulsate Wallpapers", 1523)
            End If

            If registryService.GetNoWallpaper() Then
                noWallpaperButton.Text = [Shared].Translate("", 1524)
            Else
                noWallpaperButton.Text = [Shared].Translate("Set No Wallpaper", 1525)
            End If
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks only root nodes' direct children, not deeper descendants. Variables are expanded and
    ''' both sides are lowered before comparing, so a value "%WINDIR%\Tools" matches
    ''' "c:\windows\TOOLS" on a C:\Windows system. With no nodes, Count - 1 is -1 and the loop body
    ''' never runs; CShort throws OverflowException once a count exceeds 32768.
    ''' </summary>
    Private Function IsItemPresent(ByVal itemPath As String) As Boolean
        For rootIndex As Short = 0 To CShort(tree.Nodes.Count - 1)
            For childIndex As Short = 0 To CShort(tree.Nodes(rootIndex).Nodes.Count - 1)
                If Environment.ExpandEnvironmentVariables(CStr(tree.Nodes(rootIndex).Nodes(childIndex).GetValue(""))).ToLower() = itemPath.ToLower() Then
                    Return True
                End If
            Next
        Next
        Return False
    End Function
#End Region

#Region "Setup Wallpapers"
    ''' <summary>
    ''' Each setup button applies one predefined configuration through RegistryService and then
    ''' confirms with an information box; no result value is checked.
    ''' </summary>
    Private Sub setupButton0_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        registryService.ChooseSetup0()
        MessageBox.Show([Shared].Translate("", 1526), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub setupButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only this button clears the existing setup before applying its own; the other four apply
        ' on top of the current state.
        registryService.ClearSetup()
        registryService.ChooseSetup1()
        MessageBox.Show([Shared].Translate("", 1528), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub setupButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        registryService.ChooseSetup2()
        MessageBox.Show([Shared].Translate("", 1529), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub setupButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        registryService.ChooseSetup3()
        MessageBox.Show([Shared].Translate("", 1530), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub setupButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        registryService.ChooseSetup4()
        MessageBox.Show([Shared].Translate("", 1531), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#Region "Handlers on Tasks' Setup Page"
    ''' <summary>
    ''' Shared pattern for setup actions: on success, rebuild the tree, confirm, and disable the
    ''' sender. The sender is typed Object, so Enabled is resolved late-bound. On failure nothing is
    ''' shown and the button stays enabled.
    ''' </summary>
    Private Sub removeGroupsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If registryService.ToggleEntry("", [Shared].Translate("", 1532), "", "") Then
            RefreshList()
            MessageBox.Show([Shared].Translate("FirstPossessionDefinition", 1533), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Enabled = False
        End If
    End Sub

    Private Sub installGroupsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' InstallGroups is reported by its return value; False leaves the UI unchanged and shows
        ' no message.
        If registryService.InstallGroups() Then
            RefreshList()
            MessageBox.Show([Shared].Translate("FirstPossessionDefinition", 1533), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Enabled = False
        End If
    End Sub

    Private Sub replaceQuickLaunchButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If registryService.ToggleEntry("", [Shared].Translate("", 1534), "", "") Then
            RefreshList()
            MessageBox.Show([Shared].Translate("FirstPossessionDefinition", 1533), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Enabled = False
        End If
    End Sub

    Private Sub addQuickLaunchButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If registryService.ToggleEntry("", [Shared].Translate("", 1535), "", "") Then
            RefreshList()
            MessageBox.Show([Shared].Translate("FirstPossessionDefinition", 1533), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Enabled = False
        End If
    End Sub

    Private Sub sendToFolderButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If registryService.MakeFolder("") Then
            RefreshList()
            MessageBox.Show([Shared].Translate("FirstPossessionDefinition", 1533), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Enabled = False
        End If
    End Sub

    Private Sub currentUserFolderButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If registryService.MakeFolder("") Then
            RefreshList()
            MessageBox.Show([Shared].Translate("FirstPossessionDefinition", 1533), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Creates a .lnk whose name is built from the SendTo folder path, a fixed text and the chosen
    ''' folder's last path segment, for example "Holiday" from D:\Pics\Holiday. Cancelling the
    ''' dialog does nothing, and errors while creating or saving the shortcut are reported through
    ''' ErrorLogger.
    ''' </summary>
    Private Sub csSelector_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim fld As String

        folderBrowseDialog.Description = [Shared].Translate("FirstPossessionDefinition", 1536)

        If folderBrowseDialog.ShowDialog = DialogResult.OK Then
            Try
                fld = folderBrowseDialog.SelectedPath
                Dim folderName As String = System.IO.Path.GetFileName(fld)

                Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.SendTo)

                ' The shortcut file exists only after Save; TargetPath holds the full selected
                ' path, not just the folder name.
                Dim shortcut As IWshShortcut = CType(Me.CreateShortcut(folder & "KeyDeterminationOriginalProgramName" & folderName & ".lnk"), IWshShortcut)
                With shortcut
                    .TargetPath = fld
                    .Save()
                End With

                MessageBox.Show([Shared].Translate("SetupWallpapers", 1537), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                ErrorLogger.ReportException(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The toggle direction comes from the caption, not the registry. After RefreshCaptions resets
    ''' the caption, the first click always turns pulsing on, until removeItem_ItemClick has synced
    ''' the caption with GetPulsateWallpapers.
    ''' </summary>
    Private Sub pulsateWallpapersButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        If pulsateWallpapersButton.Text = [Shared].Translate("Pulsate Wallpapers", 1523) Then
            registryService.SetPulsateWallpapers(True)
            pulsateWallpapersButton.Text = [Shared].Translate("Unpulsate Wallpapers", 1522)
            MessageBox.Show([Shared].Translate("FirstPossessionDefinition", 1533), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            registryService.SetPulsateWallpapers(False)
            pulsateWallpapersButton.Text = [Shared].Translate("Pulsate Wallpapers", 1523)
            MessageBox.Show([Shared].Translate("In office in January 2000", 1538), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same caption-driven toggle as pulsateWallpapersButton_Click; the caption must equal the
    ''' translation of id 1525 exactly for the "set" branch to run.
    ''' </summary>
    Private Sub noWallpaperButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If noWallpaperButton.Text = [Shared].Translate("Set No Wallpaper", 1525) Then
            registryService.SetNoWallpaper(True)
            noWallpaperButton.Text = [Shared].Translate("", 1524)
            MessageBox.Show([Shared].Translate("FirstPossessionDefinition", 1533), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            registryService.SetNoWallpaper(False)
            noWallpaperButton.Text = [Shared].Translate("Set No Wallpaper", 1525)
            MessageBox.Show([Shared].Translate("In office in January 2000", 1538), [Shared].Translate("KeyDeterminationOriginalProgramName", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

End Class
