' Shows a fixed set of shell items in a ListView and lets the user change each item's icon and
' display name, restore defaults, and save the edits through ItemStorage. PopulateWithProgress,
' also reached through IToggleable.Apply, hands InitializeContextMenu to BusyDialog; that method
' fills the list with LoadItems and attaches a context menu whose entries forward to the toolbar
' handlers. Each row keeps its state in ten columns: display name, path, shell icon index, custom
' icon file and index, default icon file and index, id, a change marker and the original name. The
' edit handlers change only these columns, the row icons and the shared ImageList, and
' SaveChanges, run by the Apply button, writes marked rows to storage. Rows 5 and 6 form a pair
' whose names rename and restore keep in step.
Imports Localizator
Imports System.Text

Public Class ItemListPanel
    Implements IToggleable
    ''' <summary>
    ''' Context menu built by InitializeContextMenu; each call to that method replaces it with a new
    ''' one.
    ''' </summary>
    Private listMenu As ContextMenuStrip
    ''' <summary>
    ''' Backing flag for IsLoaded and IToggleable.IsActive; only SetLoaded writes it.
    ''' </summary>
    Private loadedState As Boolean
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The skin is taken from AppTheme once, at construction, so the bar controller starts with
        ' the current application theme.
        BarAndDockingController1.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        ' Turning off quick customization, full customization and full menus keeps the user from
        ' rearranging the toolbars at run time.
        Manager1.AllowQuickCustomization = False
        Manager1.AllowCustomization = False
        Manager1.ShowFullMenus = False
        ' Captions are set after InitializeComponent so they overwrite any designer text.
        ApplyCaptions()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Each caption is the result of [Shared].Translate given a decoded string and a numeric id.
    ''' Public so the captions can be applied again after construction.
    ''' </summary>
    Public Sub ApplyCaptions()
        Dim key As Integer = 1
        ' BarName and Text of a bar are given the same decoded string and id, so both show the
        ' same caption.
        ToolsBar.BarName = [Shared].Translate(Module1.DecryptString("x\d", key), 1081)
        ToolsBar.Text = [Shared].Translate(Module1.DecryptString("x\d", key), 1081)
        ChangeIconButton.Caption = [Shared].Translate(Module1.DecryptString("]t}\ctm{", key), 1565)
        RenameButton.Caption = [Shared].Translate(Module1.DecryptString("", key), 1563)
        RestoreButton.Caption = [Shared].Translate(Module1.DecryptString("`\x[bt`{", key), 1566)
        RestoreAllButton.Caption = [Shared].Translate(Module1.DecryptString("hJ]", key), 1567)
        ApplyButton.Caption = [Shared].Translate(Module1.DecryptString("JE]", key), 1568)
        Bar2.BarName = [Shared].Translate(Module1.DecryptString("ipVx]x", key), 1252)
        Bar2.Text = [Shared].Translate(Module1.DecryptString("ipVx]x", key), 1252)
        RefreshButton.Caption = [Shared].Translate(Module1.DecryptString("XuXbyƀEuȁ~x", key), 1607)
    End Sub
    ''' <summary>
    ''' Passes InitializeContextMenu to BusyDialog as a MethodInvoker together with translated text,
    ''' so loading the list and building the menu go through the busy dialog.
    ''' </summary>
    Public Sub PopulateWithProgress()
        Dim key As Integer = 9
        BusyDialog.ShowWithText([Shared].Translate(Module1.DecryptString("", key), 1564), New MethodInvoker(AddressOf InitializeContextMenu))
    End Sub
    ''' <summary>
    ''' Activating the panel through the interface reloads the whole list and rebuilds its context
    ''' menu.
    ''' </summary>
    Private Sub IToggleable_Apply() Implements IToggleable.Apply
        Me.PopulateWithProgress()
    End Sub
    ''' <summary>
    ''' The context menu passes plain EventArgs, so the TryCast gives Nothing; the toolbar handlers
    ''' called by these forwarders never read e.
    ''' </summary>
    Private Sub ApplyMenu_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.ApplyButton_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub
    Private Sub RestoreAllMenu_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.RestoreAllButton_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub
    Private Sub RestoreMenu_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.RestoreButton_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub
    Private Sub RenameMenu_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.RenameButton_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub
    Private Sub ChangeIconMenu_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.ChangeIconButton_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub
    ''' <summary>
    ''' Clears the rows and re-adds the fixed item set in a fixed order. Row positions matter:
    ''' RenameButton_ItemClick and RestoreItem address rows 5 and 6 by index, and the last line
    ''' selects row 0. ImageList1 is not cleared here, so each reload appends another icon for every
    ''' row.
    ''' </summary>
    Private Sub LoadItems()
        Dim key As Integer = 19
        ListView1.Items.Clear()
        ' Arguments in order are display name, path, shell icon index, default icon file, default
        ' icon index, id and type, matching AddListViewItem's parameters.
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("CwpfpC", key), 1153), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("]{VF", key), 1569), Module1.DecryptString("xb`p`", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("_q_fx{p", key), 1115), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("_x`g_s_x`", key), 1570), Module1.DecryptString("x\t{`gI{~", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("", key), 1109), Module1.DecryptString("x\i{|_", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        ' This row and the next are the only ones given an id, which makes AddListViewItem append
        ' a suffix to their names and makes rename and restore treat them as a pair.
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("", key), 1571), Module1.DecryptString("xb`p`", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), [Shared].Translate(Module1.DecryptString("gr\r}{rx`gK]w{ņx{xg}g|ĨȟȚڔܘ", key), 1602), Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("", key), 1571), Module1.DecryptString("ArJ", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), [Shared].Translate(Module1.DecryptString("gr\r}{rx`gBPĩǪ˟̄ΜП", key), 1604), Module1.DecryptString("", key))
        ' Pumping messages between batches of rows lets the window repaint while the list is being
        ' filled.
        Application.DoEvents()
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("CwpfpCwpfp", key), 1572), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("CwpfpIxvpc", key), 1573), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("IqpCqat_x", key), 1574), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("SegAiyBC", key), 1575), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("CtpyCvg{", key), 1576), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("CqzeCgdCwAdrke", key), 1577), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("TEaex`rwx", key), 1578), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("Z`k_{xx~rkC", key), 1579), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        Application.DoEvents()
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("RpjWG", key), 1580), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("RpjWO", key), 1581), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("RpjWA", key), 1582), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("EmpaNapCp", key), 1583), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("VgCt|", key), 1123), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("LcFCp", key), 1584), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("EECp", key), 1585), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("AvJ", key), 1586), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("AnF", key), 1587), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("NA`FObE", key), 1588), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        Application.DoEvents()
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("IEFCp", key), 1589), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("NEIEFCp", key), 1590), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("TEIEFCp", key), 1591), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("PpMCp", key), 1592), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("XcaEF", key), 1593), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("VbCpEF", key), 1594), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("PpBNPQ", key), 1595), Module1.DecryptString("", key), "", Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        Application.DoEvents()
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("EmpaNap@@Cp", key), 1109), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("~pooc_xmNC", key), 1596), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("GLWFEhHwxN", key), 1597), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("Gph`", key), 1598), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("{Cp", key), 1599), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("eHpior", key), 1600), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        AddListViewItem(ListView1, ImageList1, [Shared].Translate(Module1.DecryptString("RpjWOAF", key), 1601), "", Module1.DecryptString("", key), Module1.DecryptString("", key), Module1.DecryptString("", key), "", Module1.DecryptString("", key))
        Application.DoEvents()
        ' Selects the first row so the icon and rename handlers have a selection right after
        ' loading.
        Me.ListView1.Items(0).Selected = True
    End Sub
    ''' <summary>
    ''' Builds one row. The display name comes from storage when a path is given and a stored name
    ''' exists, otherwise from name; icon columns 3 and 4 are filled from stored custom icons; the
    ''' shown icon is the custom one when column 3 is non-empty, else the default one, and is
    ''' appended to the image list.
    ''' </summary>
    Private Shared Sub AddListViewItem(ByVal lv As ListView, ByVal il As ImageList, ByVal name As String, ByVal path As String, ByVal shellIconIndex As String, ByVal defaultIconFile As String, ByVal defaultIconIndex As String, ByVal id As String, ByVal typ As String)
        Dim key As Integer = 7
        Dim itemIcon As Icon = Nothing
        Dim lvi As ListViewItem = Nothing
        ' Ten columns, indexes 0 to 9; the other handlers read them by these fixed indexes.
        Dim str(9) As String
        ' Starts as a two-element array of Nothing, so when neither a shell icon index nor a path
        ' is given it stays non-Nothing and columns 3 and 4 become Nothing, which the later
        ' comparison with "" treats as empty.
        Dim customIcon(1) As String
        If path <> "" Then
            ' VB string comparison treats Nothing as equal to "", so a Nothing result from
            ' ReadName also falls to the Else branch and uses name.
            If ItemStorage.ReadName(path) <> "" Then
                str(0) = ItemStorage.ReadName(path)
                If str(0) Is Nothing Then
                    str(0) = name
                End If
            Else
                str(0) = name
            End If
        Else
            str(0) = name
        End If
        ' Rows whose id matches one of these two translated values get a suffix on their name;
        ' SaveChanges and RenameButton_ItemClick later cut the text at the first "(" to get the
        ' name back without it.
        If id = [Shared].Translate(Module1.DecryptString("EmpaNap@@", key), 1602) Then
            str(0) = str(0) + [Shared].Translate(Module1.DecryptString("xmBUHd", key), 1603)
        ElseIf id = [Shared].Translate(Module1.DecryptString("EmpaNap@@@", key), 1604) Then
            str(0) = str(0) + [Shared].Translate(Module1.DecryptString("SMQ[u~", key), 1605)
        End If
        str(1) = path
        str(2) = shellIconIndex
        str(5) = defaultIconFile
        str(6) = defaultIconIndex
        str(7) = id
        str(8) = Module1.DecryptString("", key)
        ' Column 9 keeps the name as passed in, before any stored name or suffix; restore uses it
        ' to reset the text and SaveChanges compares against it.
        str(9) = name
        ' A shell icon index takes priority over the path when looking up a stored custom icon.
        If shellIconIndex <> "" Then
            customIcon = ItemStorage.ReadShellIcon(shellIconIndex)
        ElseIf path <> "" Then
            customIcon = ItemStorage.ReadItemIcon(id, path)
        End If
        If customIcon IsNot Nothing Then
            str(3) = customIcon(0)
            str(4) = customIcon(1)
        Else
            str(3) = ""
            str(4) = ""
        End If
        lvi = New ListViewItem(str)
        ' For example, a row with a stored custom icon of "x.dll" and index "3" is drawn from that
        ' resource; a row with empty column 3 is drawn from defaultIconFile and defaultIconIndex
        ' instead.
        If str(3) <> "" Then
            itemIcon = IconExtractor.GetIconByResource(str(3), Convert.ToInt32(str(4)))
        Else
            itemIcon = IconExtractor.GetIconByResource(defaultIconFile, Convert.ToInt32(defaultIconIndex))
        End If
        ' If no icon could be loaded, the row gets no ImageIndex and the image list is left
        ' unchanged.
        If itemIcon IsNot Nothing Then
            il.Images.Add(itemIcon)
            ' Icons are always appended, so the newest image is at Count - 1 and earlier indexes
            ' stay valid for rows that already use them.
            lvi.ImageIndex = il.Images.Count - 1
        End If
        lv.Items.Add(lvi)
    End Sub
    ''' <summary>
    ''' Opens the icon picker on the selected row, starting from its custom icon or, if none, its
    ''' default one. When a different icon is picked it is written to columns 3 and 4, appended to
    ''' the image list and shown, and column 8 is updated so SaveChanges will pick the row up. Any
    ''' exception, such as no row being selected, ends the handler without a message.
    ''' </summary>
    Private Sub ChangeIconButton_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim key As Integer = 15
        Dim indexText As String = Nothing
        Dim iconIndex As Integer = 0
        Dim success As Integer = 0
        Dim name As String = Nothing
        Dim target As ListView = Nothing
        Dim itemIcon As Icon = Nothing
        Dim lv As ListView
        Dim il As ImageList
        Dim iconFile As String
        Dim fileBuffer As StringBuilder
        Try
            lv = CurrentListView
            il = CurrentImageList
            ' Column 3 empty means no custom icon, so the default file in column 5 is used as the
            ' starting point; the index falls back from column 4 to column 6 the same way.
            iconFile = lv.SelectedItems(0).SubItems(3).Text
            If iconFile = "" Then
                iconFile = lv.SelectedItems(0).SubItems(5).Text
            End If
            indexText = lv.SelectedItems(0).SubItems(4).Text
            If indexText = "" Then
                indexText = lv.SelectedItems(0).SubItems(6).Text
            End If
            iconIndex = Convert.ToInt32(indexText)
            ' The buffer starts with the current icon file and is given a capacity of 500
            ' characters, which is passed to PickIcon as the buffer size.
            fileBuffer = New StringBuilder(iconFile, 500)
            success = IconExtractor.PickIcon(Me.Handle, fileBuffer, fileBuffer.Capacity, iconIndex)
            name = fileBuffer.ToString()
            iconFile = fileBuffer.ToString()
            target = lv
            ' A zero result from PickIcon leaves the row untouched.
            If success <> 0 Then
                itemIcon = IconExtractor.GetIconByResource(iconFile, iconIndex)
                ' The picked file and index are compared with the custom icon when there is one,
                ' else with the default, so picking the icon already shown does not write column
                ' 8.
                If target.SelectedItems(0).SubItems(3).Text = "" Then
                    If target.SelectedItems(0).SubItems(5).Text <> name Or target.SelectedItems(0).SubItems(6).Text <> Convert.ToString(iconIndex) Then
                        target.SelectedItems(0).SubItems(8).Text = Module1.DecryptString("", key)
                    End If
                Else
                    If target.SelectedItems(0).SubItems(3).Text <> name Or target.SelectedItems(0).SubItems(4).Text <> Convert.ToString(iconIndex) Then
                        target.SelectedItems(0).SubItems(8).Text = Module1.DecryptString("", key)
                    End If
                End If
                ' Column 8 is compared with the same decode call and arguments used at the two
                ' writes above, so the new icon is applied when one of those writes ran or the
                ' column already held that value.
                If target.SelectedItems(0).SubItems(8).Text = Module1.DecryptString("", key) Then
                    target.SelectedItems(0).SubItems(3).Text = name
                    target.SelectedItems(0).SubItems(4).Text = Convert.ToString(iconIndex)
                    il.Images.Add(itemIcon)
                    Application.DoEvents()
                    ' Clearing the index and pumping messages before assigning the new one makes
                    ' the control handle a change of index even if the previous image index was
                    ' reused.
                    target.SelectedItems(0).ImageIndex = -1
                    Application.DoEvents()
                    target.SelectedItems(0).ImageIndex = il.Images.Count - 1
                End If
                ' When the picked icon equals the default file and index, column 8 is written
                ' again, this time after the comparison with the defaults.
                If target.SelectedItems(0).SubItems(3).Text = target.SelectedItems(0).SubItems(5).Text And target.SelectedItems(0).SubItems(4).Text = target.SelectedItems(0).SubItems(6).Text Then
                    target.SelectedItems(0).SubItems(8).Text = Module1.DecryptString("", key)
                End If
            End If
            target = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Walks every row and handles only those whose column 8 matches the decoded marker. For each
    ''' such row exactly one of StoreIcon or ResetIcon runs, depending on whether column 3 holds a
    ''' custom icon, and exactly one of StoreName or ResetName, depending on whether the name
    ''' differs from the original in column 9; column 8 is then overwritten.
    ''' </summary>
    Private Shared Sub SaveChanges(ByVal lv As ListView)
        Dim key As Integer = 16
        Dim lvi As ListViewItem
        Dim name As String = Nothing
        For Each lvi In lv.Items
            If lvi.SubItems(8).Text = Module1.DecryptString("PR", key) Then
                If lvi.SubItems(7).Text <> "" Then
                    ' Rows with an id carry a suffix on their text; taking the part before the
                    ' first "(" gives the name without it, for example "Item (a)" becomes "Item ".
                    name = lvi.Text.Split("("c)(0)
                Else
                    name = lvi.Text
                End If
                If lvi.SubItems(3).Text <> "" Then
                    ItemStorage.StoreIcon(name, lvi.SubItems(1).Text, lvi.SubItems(2).Text, lvi.SubItems(7).Text, lvi.SubItems(3).Text, lvi.SubItems(4).Text)
                End If
                If name <> lvi.SubItems(9).Text Then
                    ItemStorage.StoreName(lvi.SubItems(1).Text, name)
                End If
                If lvi.SubItems(3).Text = "" Then
                    ItemStorage.ResetIcon(lvi.SubItems(1).Text, lvi.SubItems(2).Text, lvi.SubItems(7).Text)
                End If
                If name = lvi.SubItems(9).Text Then
                    ItemStorage.ResetName(lvi.SubItems(1).Text)
                End If
                lvi.SubItems(8).Text = Module1.DecryptString("", key)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reports the flag last set through SetLoaded or IToggleable.SetActive.
    ''' </summary>
    Public Function IsLoaded() As Boolean
        Return loadedState
    End Function
    Private Function IToggleable_IsActive() As Boolean Implements IToggleable.IsActive
        Return Me.IsLoaded()
    End Function
    Public Sub SetLoaded(ByVal value As Boolean)
        loadedState = value
    End Sub
    Private Sub IToggleable_SetActive(ByVal value As Boolean) Implements IToggleable.SetActive
        Me.SetLoaded(value)
    End Sub
    ''' <summary>
    ''' Both properties always return the single list and image list on this panel, so every handler
    ''' works on the same controls.
    ''' </summary>
    Private ReadOnly Property CurrentListView As ListView
        Get
            Return Me.ListView1
        End Get
    End Property
    Private ReadOnly Property CurrentImageList As ImageList
        Get
            Return ImageList1
        End Get
    End Property
    ''' <summary>
    ''' Shows ItemEditForm with the selected row's name without its suffix and, only when the dialog
    ''' returns Yes, writes the new name back. For either of the two paired rows the partner row at
    ''' index 5 or 6 gets the same new name with its own suffix, so both stay in step; only the
    ''' selected row's column 8 is written. Errors are swallowed.
    ''' </summary>
    Private Sub RenameButton_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim key As Integer = 0
        Dim name As String
        Dim editForm As ItemEditForm
        Dim lv As ListView
        lv = CurrentListView
        Try
            ' An empty id means the row has no suffix, so its full text is the editable name.
            If lv.SelectedItems(0).SubItems(7).Text = "" Then
                name = lv.SelectedItems(0).Text
            Else
                name = lv.SelectedItems(0).Text.Split("("c)(0)
            End If
            editForm = New ItemEditForm()
            editForm.NameEdit.Text = name
            If editForm.ShowDialog() <> Windows.Forms.DialogResult.Yes Then
                Return
            End If
            If lv.SelectedItems(0).SubItems(7).Text = "" Then
                lv.SelectedItems(0).Text = editForm.NameEdit.Text
            ElseIf lv.SelectedItems(0).SubItems(7).Text = [Shared].Translate(Module1.DecryptString("\z{THF[ofefcm", key), 1602) Then
                lv.SelectedItems(0).Text = editForm.NameEdit.Text + [Shared].Translate(Module1.DecryptString("", key), 1603)
                ' Row 6 is the partner of a row with this id and is given the new name with the
                ' other suffix.
                ListView1.Items(6).Text = editForm.NameEdit.Text + [Shared].Translate(Module1.DecryptString("", key), 1605)
            ElseIf lv.SelectedItems(0).SubItems(7).Text = [Shared].Translate(Module1.DecryptString("\z{THFtnjdHpn", key), 1604) Then
                lv.SelectedItems(0).Text = editForm.NameEdit.Text + [Shared].Translate(Module1.DecryptString("", key), 1605)
                ListView1.Items(5).Text = editForm.NameEdit.Text + [Shared].Translate(Module1.DecryptString("", key), 1603)
            End If
            lv.SelectedItems(0).SubItems(8).Text = Module1.DecryptString("OP", key)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' With nothing selected the handler returns before RestoreItem, which would otherwise fail on
    ''' SelectedItems(0).
    ''' </summary>
    Private Sub RestoreButton_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If Me.ListView1.SelectedItems.Count = 0 Then
            Return
        End If
        Me.RestoreItem(Me.ListView1.SelectedItems(0), CurrentImageList)
    End Sub
    ''' <summary>
    ''' Resets a row to its default icon and original name: the default icon is reloaded from
    ''' columns 5 and 6 and appended to the image list, custom icon columns 3 and 4 are cleared, and
    ''' the text is rebuilt from column 9. For the paired rows the partner's text at index 5 or 6 is
    ''' rebuilt too. Column 8 then gets a decoded marker.
    ''' </summary>
    Private Sub RestoreItem(ByVal lvi As ListViewItem, ByVal il As ImageList)
        Dim key As Integer = 13
        Dim itemIcon As Icon
        ' Convert.ToInt32 throws if column 6 is not a number, and nothing in this method catches
        ' it.
        itemIcon = IconExtractor.GetIconByResource(lvi.SubItems(5).Text, Convert.ToInt32(lvi.SubItems(6).Text))
        il.Images.Add(itemIcon)
        ' Clearing the image index with messages pumped around it makes the control show the newly
        ' appended default icon.
        Application.DoEvents()
        lvi.ImageIndex = -1
        Application.DoEvents()
        lvi.ImageIndex = il.Images.Count - 1
        ' Empty custom icon columns make SaveChanges call ResetIcon instead of StoreIcon for this
        ' row.
        lvi.SubItems(3).Text = ""
        lvi.SubItems(4).Text = ""
        If lvi.SubItems(7).Text = [Shared].Translate(Module1.DecryptString("RLZ`dwiYFY", key), 1602) Then
            lvi.Text = lvi.SubItems(9).Text + [Shared].Translate(Module1.DecryptString("cBMXabcAEL", key), 1603)
            ' The partner of a row with this id is row 6, and its text is rebuilt from this row's
            ' original name with the other suffix.
            ListView1.Items(6).Text = lvi.SubItems(9).Text + [Shared].Translate(Module1.DecryptString("cBMXabcAEL", key), 1605)
        Else
            If lvi.SubItems(7).Text = [Shared].Translate(Module1.DecryptString("PLX[Z`tbjYFY", key), 1604) Then
                lvi.Text = lvi.SubItems(9).Text + [Shared].Translate(Module1.DecryptString("cBMXabcAEL", key), 1605)
                ListView1.Items(5).Text = lvi.SubItems(9).Text + [Shared].Translate(Module1.DecryptString("cBMXabcAEL", key), 1603)
            Else
                lvi.Text = lvi.SubItems(9).Text
            End If
        End If
        lvi.SubItems(8).Text = Module1.DecryptString("jD", key)
    End Sub
    ''' <summary>
    ''' Calls RestoreItem on every row, so each row appends one more image to the shared image list.
    ''' </summary>
    Private Sub RestoreAllButton_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim lv As ListView = CurrentListView
        Dim lvi2 As ListViewItem
        For Each lvi2 In lv.Items
            Me.RestoreItem(lvi2, CurrentImageList)
        Next
    End Sub
    ''' <summary>
    ''' Saves the marked rows first and then asks for confirmation; only a Yes answer sets the
    ''' reboot mode to Normal, and the saved changes stay whatever the answer is.
    ''' </summary>
    Private Sub ApplyButton_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim key As Integer = 8
        SaveChanges(Me.ListView1)
        If Notifier.Confirm([Shared].Translate(Module1.DecryptString("byyqDrttmp[yXLFZGDFEENotXCGEHCAXVQaHSqvplp\Ipx\vq]cHzsKyqTvswE{`J]ǟ{ޟTsjTq", key), 1606)) = Windows.Forms.DialogResult.Yes Then
            ItemOperations.SetRebootMode(ItemOperations.RebootMode.Normal)
        End If
    End Sub
    ''' <summary>
    ''' Reloads the fixed rows; the context menu is not rebuilt here.
    ''' </summary>
    Private Sub ReloadItems_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        LoadItems()
    End Sub
    Private Sub StartLoading_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Loading is deferred to the timer tick instead of running inside the click handler.
        Me.LoadingTimer.Enabled = True
    End Sub
    Private Sub LoadingTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The timer is disposed before loading, so this tick does not fire again.
        Me.LoadingTimer.Dispose()
        Me.Cursor = Cursors.WaitCursor
        ' The wait cursor is shown while RegistryHelper.PopulateList fills the same list and image
        ' list; if that call throws, the cursor is not reset.
        RegistryHelper.PopulateList(Me.ListView1, ImageList1)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Runs LoadItems first and then builds a new context menu, so the menu is attached to the list
    ''' only after the rows exist.
    ''' </summary>
    Private Sub InitializeContextMenu()
        Dim key As Integer = 9
        LoadItems()
        listMenu = New ContextMenuStrip()
        ' Menu images are drawn at 24 by 24 pixels.
        listMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        ' Each entry uses the same translation id as its toolbar button's caption and forwards to
        ' that button's handler through the matching Menu_Click method.
        listMenu.Items.Add([Shared].Translate(Module1.DecryptString("]t}\ctm{", key), 1565), ImageLoader.GetImage(Module1.DecryptString("abCtQ]^dJjd^ĳ", key)), New EventHandler(AddressOf Me.ChangeIconMenu_Click))
        listMenu.Items.Add([Shared].Translate(Module1.DecryptString("F|f{zpGg{a", key), 1563), ImageLoader.GetImage(Module1.DecryptString("abCtQ]^dVyaXgn~", key)), New EventHandler(AddressOf Me.RenameMenu_Click))
        listMenu.Items.Add([Shared].Translate(Module1.DecryptString("F|f{zp\}~xgAp\x{", key), 1566), ImageLoader.GetImage(Module1.DecryptString("abCtQ]^dIyjWy", key)), New EventHandler(AddressOf Me.RestoreMenu_Click))
        listMenu.Items.Add([Shared].Translate(Module1.DecryptString("I`|aZlf", key), 1567), ImageLoader.GetImage(Module1.DecryptString("abCtQ]^dWlRgo^", key)), New EventHandler(AddressOf RestoreAllMenu_Click))
        listMenu.Items.Add([Shared].Translate(Module1.DecryptString("Igp\Ctm{f", key), 1568), ImageLoader.GetImage(Module1.DecryptString("abCtQZ^d]ogr_V^{x{wW|eȇ", key)), New EventHandler(AddressOf ApplyMenu_Click))
        Me.ListView1.ContextMenuStrip = listMenu
    End Sub
End Class
