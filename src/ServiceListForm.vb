' A docked panel that lists services in a ListView and acts on the selected row through a toolbar,
' a context menu and a double-click. InitModule must run first: it creates the FileListPopulator,
' builds the context menu and fills the list through SearchFiles, so the refresh handlers depend
' on it. Service actions go through PathSuffixes.ControlService and then patch the State or Start
' type cell of the selected row instead of reloading. PathSuffixes.DefaultKey is shared state that
' every ControlService call passes in and that barbtnAct and barbtnShowHidden clear before
' reloading.
Imports System.ComponentModel
Imports Localizator.[Shared]
Imports DevExpress.XtraBars

Partial Public Class ServiceListForm
    Inherits SlidingLabelPanel
    Implements IToggleable

    ''' <summary>
    ''' Built in InitModule and attached to lvList, so the list has no context menu before
    ''' InitModule runs.
    ''' </summary>
    Private mnuServices As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Stays Nothing until InitModule runs; SearchFiles calls it, so an earlier refresh fails with
    ''' a NullReferenceException that SearchFiles catches and reports.
    ''' </summary>
    Private populator As FileListPopulator

    ''' <summary>
    ''' The skin is applied and the captions are translated here, so the panel is labelled before
    ''' InitModule loads any data.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        barAndDockingController.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        ' When AppTheme.u is False, both toolbar toggles are shown, and the borders mark barbtnAct
        ' as the active one, the same state barbtnAct_ItemClick sets.
        If AppTheme.u = False Then
            barbtnAct.Visibility = BarItemVisibility.Always
            barbtnShowHidden.Visibility = BarItemVisibility.Always


            barbtnAct.Border = DevExpress.XtraEditors.Controls.BorderStyles.Simple
            barbtnShowHidden.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder

        End If

        ' Customization is switched off so users cannot add, remove or rearrange the bar items the
        ' handlers below expect.
        barM.AllowQuickCustomization = False
        barM.AllowCustomization = False
        barM.ShowFullMenus = False
        UpdateLanguageState()
    End Sub
#Region "Functions/Proceduri"
#Region " IToggleable "

    ''' <summary>
    ''' Runs on each Apply call, so a second call hooks listView_Resize again and replaces the
    ''' populator and the menu; any failure is reported and stops the remaining steps.
    ''' </summary>
    Public Sub InitModule() Implements IToggleable.Apply
        Try
            populator = New FileListPopulator
            AddHandler Me.Resize, AddressOf listView_Resize
            Me.mnuServices = New ContextMenuStrip
            mnuServices.ImageScalingSize = New Size(24, 24)
            ' Each menu entry is routed through a *_Click adapter that forwards to the matching
            ' toolbar ItemClick handler, so the menu and the toolbar share one code path.
            mnuServices.Items.Add(Translate("Start", 1243), ImageLoader.GetImage(""), AddressOf barbtnStart_Click)
            mnuServices.Items.Add(Translate("Disabled", 1813), ImageLoader.GetImage(""), AddressOf brbtnFilter2_Click)
            mnuServices.Items.Add(Translate("Delete", 1694), ImageLoader.GetImage(""), AddressOf barbtnDelete_Click)
            mnuServices.Items.Add(Translate("Run JUMP Command", 1814), ImageLoader.GetImage(""), AddressOf barbtnLocation_Click)
            mnuServices.Items.Add(Translate("terminat", 1815), ImageLoader.GetImage(""), AddressOf barbtnKill_Click)
            mnuServices.Items.Add(Translate(Translate("Automatic", 1786), 1786), ImageLoader.GetImage(""), AddressOf BarBtnJump_Click)
            mnuServices.Items.Add(Translate(Translate("Manual", 1778), 1778), ImageLoader.GetImage(""), AddressOf barbtnStartType_Click)
            mnuServices.Items.Add(Translate(Translate("Dissable", 1779), 1779), ImageLoader.GetImage(""), AddressOf barbtnAutomatic_Click)
            mnuServices.Items.Add(Translate("Register", 1307), ImageLoader.GetImage(""), AddressOf barbtnManual_Click)
            lvList.ContextMenuStrip = mnuServices
            ' The list is filled only after the populator exists and the menu is attached.
            SearchFiles()

            ' Timer1_Tick disposes the timer, so this enable gives at most one tick.
            Timer1.Enabled = True
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub
    Private m_Actime As Boolean
    ''' <summary>
    ''' Backing value for IToggleable.IsActive and SetActive; nothing in this class reads it for its
    ''' own logic.
    ''' </summary>
    Public Property ActivTab() As Boolean
        Get
            Return m_Actime
        End Get
        Set(ByVal Value As Boolean)
            m_Actime = Value
        End Set
    End Property
    Private Function GetActivTab() As Boolean Implements IToggleable.IsActive
        Return ActivTab
    End Function
    Private Sub SetActivTab(ByVal Value As Boolean) Implements IToggleable.SetActive
        ActivTab = Value
    End Sub
    ''' <summary>
    ''' Sets the header texts and toolbar captions; it runs from the constructor and can be called
    ''' again to retranslate the panel.
    ''' </summary>
    Public Sub UpdateLanguageState()
        lblResults.Text = Translate("0 results", 1822)

        colName.Text = Translate("Name", 1251)
        colState.Text = Translate("State", 1295)
        colStartType.Text = Translate("Start type", 1788)
        colFile.Text = Translate("File", 1823)
        Clmnheader1.Text = Translate("Version", 1824)
        Clmnheader2.Text = Translate("File size", 1223)
        Clmnheader3.Text = Translate("Company", 1825)
        Clmnheader4.Text = Translate("Last modified", 1741)
        Clmnheader5.Text = Translate("Description", 1826)

        barMenu.BarName = Translate(Translate("", 1081), 1081)
        barMenu.Text = Translate(Translate("", 1081), 1081)
        barbtnStart.Caption = Translate("", 1243)
        barbtnDelete.Caption = Translate("", 1694)
        brbtnProperties.Caption = Translate("", 1827)
        barbtnLocation.Caption = Translate("", 1814)
        barbtnKill.Caption = Translate(Translate("", 1815), 1815)
        BarBtnJump.Caption = Translate("", 1786)
        barbtnStartType.Caption = Translate("", 1778)
        barbtnAutomatic.Caption = Translate("", 1779)
        barbtnManual.Caption = Translate("", 1307)
        barbtnDisabled.Caption = Translate("", 1828)
        brbtnFilter1.Caption = Translate(Translate("", 1829), 1829)
        brbtnFilter2.Caption = Translate(Translate("", 1813), 1813)
        Bar1.BarName = Translate(Translate(Translate("", 1252), 1252), 1252)
        Bar1.Text = Translate(Translate(Translate("", 1252), 1252), 1252)
        barbtnAct.Caption = Translate("", 1099)
        barbtnShowHidden.Caption = Translate("", 1830)
        barbtninsert2.Caption = Translate(Translate("", 1815), 1815)
        barbtnReg.Caption = Translate("", 1264)
        barbtnText.Caption = Translate(Translate("", 1829), 1829)
        barButtonItem2.Caption = Translate(Translate("", 1813), 1813)
        PlFooter.BarName = Translate(Translate(Translate("", 1252), 1252), 1252)
        PlFooter.Text = Translate(Translate(Translate("", 1252), 1252), 1252)
        barMenuF.BarName = Translate(Translate("", 1081), 1081)
        barMenuF.Text = Translate(Translate("", 1081), 1081)
        barFooter.BarName = Translate(Translate(Translate("", 1252), 1252), 1252)
        barFooter.Text = Translate(Translate(Translate("", 1252), 1252), 1252)
    End Sub
    ''' <summary>
    ''' A menu click passes a plain EventArgs, so TryCast yields Nothing and the ItemClick handler
    ''' gets Nothing for e; none of the forwarded handlers read e.
    ''' </summary>
    Private Sub barbtnManual_Click(ByVal sender As Object, ByVal e As EventArgs)
        barbtnManual_ItemClick(sender, TryCast(e, ItemClickEventArgs))
    End Sub
    Private Sub barbtnAutomatic_Click(ByVal sender As Object, ByVal e As EventArgs)
        barbtnAutomatic_ItemClick(sender, TryCast(e, ItemClickEventArgs))
    End Sub
    Private Sub barbtnStartType_Click(ByVal sender As Object, ByVal e As EventArgs)
        barbtnStartType_ItemClick(sender, TryCast(e, ItemClickEventArgs))
    End Sub
    Private Sub BarBtnJump_Click(ByVal sender As Object, ByVal e As EventArgs)
        BarBtnJump_ItemClick(sender, TryCast(e, ItemClickEventArgs))
    End Sub
    Private Sub barbtnKill_Click(ByVal sender As Object, ByVal e As EventArgs)
        barbtnKill_ItemClick(sender, TryCast(e, ItemClickEventArgs))
    End Sub
    Private Sub barbtnLocation_Click(ByVal sender As Object, ByVal e As EventArgs)
        barbtnLocation_ItemClick(sender, TryCast(e, ItemClickEventArgs))
    End Sub
    ''' <summary>
    ''' Acts only on the first selected row, and only when its sub-item 4 differs from the
    ''' translated text for key 1034; any exception from Process.Start is ignored here, whereas
    ''' barbtnDelete_ItemClick reports it.
    ''' </summary>
    Private Sub barbtnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
        If lvList.SelectedItems.Count = 0 Then Exit Sub
        If lvList.SelectedItems(0).SubItems(4).Text <> Translate(Translate(Translate("", 1034), 1034), 1034) Then
            Try
                System.Diagnostics.Process.Start("", "" & PathResolver.ResolveExecutablePath(lvList.SelectedItems(0).SubItems(3).Text))

            Catch
            End Try

        End If
    End Sub
    Private Sub brbtnFilter2_Click(ByVal sender As Object, ByVal e As EventArgs)
        brbtnFilter2_ItemClick(sender, TryCast(e, ItemClickEventArgs))
    End Sub
    ''' <summary>
    ''' Reloads the whole list through SearchFiles.
    ''' </summary>
    Private Sub barbtnStart_Click(ByVal sender As Object, ByVal e As EventArgs)
        SearchFiles()
    End Sub
    ''' <summary>
    ''' Keeps sub-item column 3 sized to absorb the panel's spare width.
    ''' </summary>
    Private Sub listView_Resize(ByVal sender As Object, ByVal e As EventArgs)
        Dim otherWidth As Integer = 120
        ' Byte arithmetic: with fewer than 3 columns the negative count overflows CByte and
        ' throws; the last two columns are left out of the sum.
        Dim lastColumn As Byte = CByte(lvList.Columns.Count - 3)
        For column As Byte = 0 To lastColumn
            If column <> 3 Then
                otherWidth += lvList.Columns(column).Width
            End If
        Next

        ' With 9 columns of width 100 and PlBody 1000 wide: otherWidth = 120 + 6 × 100 = 720, so
        ' column 3 gets 280.
        lvList.Columns(3).Width = PlBody.Width - otherWidth
    End Sub
    ''' <summary>
    ''' Disposing inside the first tick stops the timer, so this handler runs once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Timer1.Dispose()
    End Sub
    ''' <summary>
    ''' bw starts on a pool thread but Invoke marshals scanFsMultithreads back to the UI thread, so
    ''' the whole scan runs there while DoWork blocks until it returns.
    ''' </summary>
    Private Sub bw_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)

        Me.Invoke(New MethodInvoker(AddressOf scanFsMultithreads))

    End Sub
    ''' <summary>
    ''' Fills the details of every row in turn, scrolling each into view as it goes.
    ''' </summary>
    Private Sub scanFsMultithreads()
        Try
            Me.Cursor = Cursors.WaitCursor

            For Each ls As ListViewItem In lvList.Items
                ls.EnsureVisible()

                FileListPopulator.FillItemDetails(ls, "")

                ' Pumps pending messages so the list repaints between rows, because this loop
                ' holds the UI thread.
                Application.DoEvents()
            Next
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Re-enables the three controls that brbtnFilter1_ItemClick disables before starting bw.
    ''' </summary>
    Private Sub bw_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        lvList.Enabled = True
        barbtnAct.Enabled = True
        barbtnShowHidden.Enabled = True

    End Sub
    Private Sub barbtnStart_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)

        SearchFiles()
    End Sub
    ''' <summary>
    ''' Reloads lvList from the populator and selects the first row; an empty result throws on
    ''' Items(0), which is caught and reported like any load error.
    ''' </summary>
    Private Sub SearchFiles()
        Try
            Application.DoEvents()

            populator.PopulateServices(lvList, dbImages)

            lvList.Items(0).Selected = True
            lvList.Focus()
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the details of the selected row only; with no selection it does nothing.
    ''' </summary>
    Private Sub brbtnFilter2_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        If lvList.SelectedItems.Count = 0 Then Exit Sub
        FileListPopulator.FillItemDetails(lvList.SelectedItems(0), "")
    End Sub

    ''' <summary>
    ''' The list and both toggles stay disabled until bw_RunWorkerCompleted, which keeps the user
    ''' from changing rows or reloading while the scan runs.
    ''' </summary>
    Private Sub brbtnFilter1_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        barbtnAct.Enabled = False
        barbtnShowHidden.Enabled = False
        lvList.Enabled = False

        bw.RunWorkerAsync()

    End Sub
    ''' <summary>
    ''' Same check as barbtnDelete_Click, but a failure here is reported instead of ignored.
    ''' </summary>
    Private Sub barbtnDelete_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        If lvList.SelectedItems.Count = 0 Then Exit Sub
        If lvList.SelectedItems(0).SubItems(4).Text <> Translate(Translate(Translate("", 1034), 1034), 1034) Then
            Try
                System.Diagnostics.Process.Start("", "" & PathResolver.ResolveExecutablePath(lvList.SelectedItems(0).SubItems(3).Text))

            Catch ex As Exception
                ErrorLogger.ReportException(ex)
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Copies the path resolved from sub-item 3 of the selected row; with no selection,
    ''' SelectedItems(0) throws and the error is reported.
    ''' </summary>
    Private Sub brbtnProperties_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        Try
            ClipboardHelper.CopyText(PathResolver.ResolveExecutablePath(lvList.SelectedItems(0).SubItems(3).Text))
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The shape shared by the ControlService handlers: call with the row's Text and DefaultKey,
    ''' show any non-matching result, otherwise patch one cell. With no selection, SelectedItems(0)
    ''' throws into the empty Catch, so nothing is shown, and Finally still restores the cursor.
    ''' </summary>
    Private Sub barbtnLocation_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)

        Dim result As String = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor

            result = PathSuffixes.ControlService(PathSuffixes.DefaultKey, lvList.SelectedItems(0).Text, PathSuffixes.Hive.Machine, PathSuffixes.Access.Read)
            ' Only a result equal to the translated text for key 1752 updates the row; any other
            ' returned text is shown as the message.
            If result <> Translate("", 1752) Then
                MessageBox.Show(result)

            Else
                ' Only the State cell is rewritten, with the Running status text; the rest of the
                ' row keeps its loaded values.
                lvList.SelectedItems(0).SubItems(1).Text = FileListPopulator.GetStatusText(System.ServiceProcess.ServiceControllerStatus.Running)
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Same as barbtnKill_ItemClick: it uses Hive.Root and Access.Read and marks the row Stopped.
    ''' </summary>
    Private Sub barbtninsert2_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)

        Dim result As String = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor

            result = PathSuffixes.ControlService(PathSuffixes.DefaultKey, lvList.SelectedItems(0).Text, PathSuffixes.Hive.Root, PathSuffixes.Access.Read)
            If result <> Translate("", 1752) Then
                MessageBox.Show(result)

            Else

                lvList.SelectedItems(0).SubItems(1).Text = FileListPopulator.GetStatusText(System.ServiceProcess.ServiceControllerStatus.Stopped)
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' On the matching result it writes the key 1786 text into the Start type cell (sub-item 2).
    ''' </summary>
    Private Sub BarBtnJump_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)

        Dim result As String = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor

            result = PathSuffixes.ControlService(PathSuffixes.DefaultKey, lvList.SelectedItems(0).Text, PathSuffixes.Hive.User, PathSuffixes.Access.Write)
            If result <> Translate("", 1752) Then
                MessageBox.Show(result)
            Else
                lvList.SelectedItems(0).SubItems(2).Text = Translate(Translate("", 1786), 1786)
                ' Refreshes lblResults from the updated row.
                listView_MouseClick(sender, e)
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub
    ''' <summary>
    ''' Shows sub-item 5 of the first selected row in lblResults; with no selection the label keeps
    ''' its text.
    ''' </summary>
    Private Sub listView_MouseClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Select Case lvList.SelectedItems.Count
                Case Is > 0
                    lblResults.Text = lvList.SelectedItems(0).SubItems(5).Text
            End Select
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sorting is delegated to ListViewSorter, which gets lvList and the clicked column.
    ''' </summary>
    Private Sub listView_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs)
        ListViewSorter.HandleColumnClick(lvList, e)
    End Sub

    ''' <summary>
    ''' Writes the key 1778 text into the Start type cell when the call returns the matching result.
    ''' </summary>
    Private Sub barbtnStartType_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)

        Dim result As String = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor

            result = PathSuffixes.ControlService(PathSuffixes.DefaultKey, lvList.SelectedItems(0).Text, PathSuffixes.Hive.User, PathSuffixes.Access.d)
            If result <> Translate("", 1752) Then
                MessageBox.Show(result)

            Else

                lvList.SelectedItems(0).SubItems(2).Text = Translate(Translate("", 1778), 1778)
                listView_MouseClick(sender, e)

            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Writes the key 1779 text into the Start type cell when the call returns the matching result.
    ''' </summary>
    Private Sub barbtnAutomatic_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)

        Dim result As String = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor

            result = PathSuffixes.ControlService(PathSuffixes.DefaultKey, lvList.SelectedItems(0).Text, PathSuffixes.Hive.User, PathSuffixes.Access.Full)
            If result <> Translate("", 1752) Then
                MessageBox.Show(result)

            Else

                lvList.SelectedItems(0).SubItems(2).Text = Translate(Translate("", 1779), 1779)
                listView_MouseClick(sender, e)

            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub
    ''' <summary>
    ''' Asks for confirmation, calls ControlService with Hive.c, and on the matching result removes
    ''' the row; the selection is then restored near the old index.
    ''' </summary>
    Private Sub barbtnManual_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        If lvList.SelectedItems.Count = 0 Then Exit Sub
        Dim result As String = Nothing
        ' Saved before removal so the next row can be selected afterwards.
        Dim selectedIndex As Short = CShort(lvList.SelectedItems(0).Index)

        Try
            ' Both branches ask the same Yes/No question about the row's Text; the branch only
            ' picks how the caption key 1818 is translated, depending on sub-item 4.
            If lvList.SelectedItems(0).SubItems(4).Text = Translate(Translate(Translate("", 1034), 1034), 1034) Then

                If MessageBox.Show(Translate("", 1817) & ControlChars.NewLine _
                        & lvList.SelectedItems(0).Text _
                        & ControlChars.NewLine, Translate(Translate(Translate("", 1818), 1818), 1818), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If

            ElseIf MessageBox.Show(Translate("", 1817) & ControlChars.NewLine _
                    & lvList.SelectedItems(0).Text _
                    & ControlChars.NewLine, Translate("", 1818), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' A No answer has already left the method, so this runs only after Yes; exceptions
            ' from here on are swallowed silently.
            result = PathSuffixes.ControlService(PathSuffixes.DefaultKey, lvList.SelectedItems(0).Text, PathSuffixes.Hive.c, PathSuffixes.Access.Read)
            If result <> Translate("", 1752) Then
                MessageBox.Show(result & ".", Translate("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Removes the row only on the matching result; otherwise the message box shows the
                ' returned text with a period added.
                ListViewHelper.RemoveSelectedItem(lvList)
            End If
        Catch e1 As Exception
        End Try

        If lvList.Items.Count > 0 Then
            ' With 5 rows, removing index 4 leaves 4, so the index equals Count and the first row
            ' is selected; removing index 2 selects the row that moved up into index 2.
            If selectedIndex = lvList.Items.Count Then
                lvList.Items(0).Selected = True
            Else
                lvList.Items(selectedIndex).Selected = True
            End If
        End If

        lvList.Focus()
    End Sub

    Private Sub barbtnReg_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Cursor = Cursors.Default
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Reloads only when DefaultKey holds text; either way the borders then mark barbtnAct as the
    ''' active toggle.
    ''' </summary>
    Private Sub barbtnAct_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        Try


            Select Case PathSuffixes.DefaultKey
                Case Is <> ""
                    PathSuffixes.DefaultKey = ""
                    SearchFiles()
            End Select
            barbtnAct.Border = DevExpress.XtraEditors.Controls.BorderStyles.Simple
            barbtnShowHidden.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Same as barbtnAct_ItemClick, but before reloading it shows a warning built from keys 1820
    ''' and 1821, and it marks barbtnShowHidden as the active toggle.
    ''' </summary>
    Private Sub barbtnShowHidden_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        Try

            Select Case PathSuffixes.DefaultKey
                Case Is <> ""
                    PathSuffixes.DefaultKey = ""
                    MessageBox.Show(Translate("", 1820) & Environment.NewLine & Translate("", 1821), Translate(Translate(Translate("", 1818), 1818), 1818), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    SearchFiles()

            End Select
            barbtnAct.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
            barbtnShowHidden.Border = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' On the matching result it sets the State cell to the Stopped status text; the call is the
    ''' same as in barbtninsert2_ItemClick.
    ''' </summary>
    Private Sub barbtnKill_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)

        Dim result As String = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor

            result = PathSuffixes.ControlService(PathSuffixes.DefaultKey, lvList.SelectedItems(0).Text, PathSuffixes.Hive.Root, PathSuffixes.Access.Read)
            If result <> Translate("", 1752) Then
                MessageBox.Show(result)

            Else

                lvList.SelectedItems(0).SubItems(1).Text = FileListPopulator.GetStatusText(System.ServiceProcess.ServiceControllerStatus.Stopped)
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub
    ''' <summary>
    ''' Reuses the properties handler; e is cast to Nothing, which that handler never reads.
    ''' </summary>
    Private Sub lvList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            brbtnProperties_ItemClick(sender, TryCast(e, ItemClickEventArgs))
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region
#End Region

End Class
