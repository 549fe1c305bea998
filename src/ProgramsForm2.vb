''' <summary>
''' Form that lists program associations with their icons, lets the user pick a new icon for the
''' selected row, and resets it to the saved value. RefreshGUI rebuilds the context menu and fills
''' the list through RegistryHelper; ScheduleRefresh runs it behind a busy dialog, and
''' IToggleable.Apply calls ScheduleRefresh. Each row keeps its state in subitems: index 2 is the
''' current "file, index" icon string, index 3 is the name passed to RegistryHelper, and index 4 is
''' the value saved before the first change, which is empty until then. ChangeFileType fills index 4
''' and writes the new string. RestoreFileType writes index 4 back and clears it. Both then call
''' RefreshContextMenuSettings to update the buttons.
''' </summary>
Public Class ProgramsForm2
    Implements IToggleable

#Region "Variables"
    ''' <summary>
    ''' This flag backs IToggleable.IsActive and SetActive. It is only stored and returned here.
    ''' </summary>
    Private _GUI_Busy As Boolean
    Private _ContextMenu As System.Windows.Forms.ContextMenuStrip
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Меняем темы на свои
        BarAndDockingController1.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        ' Turns off end-user toolbar customization, so the bars keep the layout defined in the
        ' designer.
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.ShowFullMenus = False

        'Меняем текст
        ApplyLocalizedText()
    End Sub

    Public Sub ApplyLocalizedText()
        'Главное
        Me.Bar3.BarName = Localizator.[Shared].Translate("Menu", 1081)
        Me.Bar3.Text = Localizator.[Shared].Translate("Menu", 1081)
        'Меню
        Me.ButtonChange.Caption = Localizator.[Shared].Translate("Change", 1565)
        Me.ButtonRestore.Caption = Localizator.[Shared].Translate("Reset", 1608)

        Me.Bar1.BarName = Localizator.[Shared].Translate("MainMenu", 1252)
        Me.Bar1.Text = Localizator.[Shared].Translate("MainMenu", 1252)
        Me.ColumnHeader1.Text = Localizator.[Shared].Translate("Program", 1610)
        Me.ColumnHeader4.Text = Localizator.[Shared].Translate("Association", 1611)
        Me.ColumnHeader5.Text = Localizator.[Shared].Translate("Action", 1612)
        Me.ColumnHeader2.Text = Localizator.[Shared].Translate("Executed file", 1613)
        Me.ColumnHeader3.Text = Localizator.[Shared].Translate("Icon", 1614)
    End Sub

    ''' <summary>
    ''' The refresh runs through BusyDialog with a MethodInvoker, so the list is rebuilt while the
    ''' "Updating data..." text is shown.
    ''' </summary>
    Public Sub ScheduleRefresh()
        BusyDialog.ShowWithText(Localizator.[Shared].Translate("Updating data...", 1564), New MethodInvoker(AddressOf RefreshGUI))
    End Sub

    Private Sub ApplyToggle() Implements IToggleable.Apply
        Me.ScheduleRefresh()
    End Sub

    Private Sub RestoreMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' TryCast yields Nothing when the context menu raises a plain EventArgs. The handlers
        ' never read e, so the same methods serve both the toolbar and the menu.
        RestoreFileType(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub

    Private Sub ChangeMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ChangeFileType(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub

    Public Function GetBusyState() As Boolean
        Return _GUI_Busy
    End Function

    Private Function IsBusy() As Boolean Implements IToggleable.IsActive
        Return Me.GetBusyState()
    End Function

    Public Sub SetBusyState(ByVal Value As Boolean)
        _GUI_Busy = Value
    End Sub

    Private Sub SetBusy(ByVal Value As Boolean) Implements IToggleable.SetActive
        Me.SetBusyState(Value)
    End Sub

    ''' <summary>
    ''' Does nothing when no row is selected. Otherwise it works on the first selected row only.
    ''' </summary>
    Private Sub ChangeFileType(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If ListView1.SelectedItems.Count = 0 Then
            Return
        End If
        ' An empty index 4 means no value has been saved yet. The current string is written
        ' through TrySetExpandValue and copied into index 4 so it can be restored later. If that
        ' call fails, an error is shown and nothing else changes.
        If ListView1.SelectedItems(0).SubItems(4).Text = "" Then
            If RegistryHelper.TrySetExpandValue(ListView1.SelectedItems(0).SubItems(3).Text, ListView1.SelectedItems(0).SubItems(2).Text) Then
                ListView1.SelectedItems(0).SubItems(4).Text = ListView1.SelectedItems(0).SubItems(2).Text
            Else
                Notifier.ShowError(Localizator.[Shared].Translate("File association already exist.", 1609))
                Return
            End If
        End If
        Try
            'Получаем иконку
            Dim ApplicationFullPath As String = ListView1.SelectedItems(0).SubItems(2).Text 'Полный путь до исполняемого файла
            Dim File As String = IconExtractor.ParseShortcutString(ApplicationFullPath)(0)
            Dim Index As Integer = CInt(IconExtractor.ParseShortcutString(ApplicationFullPath)(1))
            ' The buffer starts with the current file and has a capacity of 500, which is also
            ' passed to PickIcon. File is read back afterwards because the picker can return a
            ' different one.
            Dim Buf As New System.Text.StringBuilder(File, 500)
            Dim Result As Integer = IconExtractor.PickIcon(Me.Handle, Buf, Buf.Capacity, Index)
            File = Buf.ToString
            ' A zero result is treated as no pick, and the method returns before any registry
            ' write. A nonzero result rewrites index 2 as file, comma, space, index; for example,
            ' index 5 ends in ", 5".
            If Result <> 0 Then
                Dim ShellInfoIcon As System.Drawing.Icon = IconExtractor.GetIconByResource(File, Index)
                ListView1.SelectedItems(0).SubItems(2).Text = File & ", " & CStr(Index)

                ' A new image is appended on each change, and the row then points at the last
                ' index.
                ImageList1.Images.Add(ShellInfoIcon)

                System.Windows.Forms.Application.DoEvents()
                ' The image index is cleared and then set to the new one, with DoEvents processing
                ' pending messages between the steps.
                Me.ListView1.SelectedItems(0).ImageIndex = -1
                System.Windows.Forms.Application.DoEvents()
                Me.ListView1.SelectedItems(0).ImageIndex = ImageList1.Images.Count - 1
            End If
            If Result = 0 Then Return
            ' Writes the new icon string, marks the row red as changed, refreshes the button
            ' states and notifies ProgramsRegistry.
            RegistryHelper.SetExpandValue(ListView1.SelectedItems(0).SubItems(3).Text, ListView1.SelectedItems(0).SubItems(2).Text)
            ListView1.SelectedItems(0).ForeColor = System.Drawing.Color.Red
            Me.RefreshContextMenuSettings(Nothing, Nothing)
            ProgramsRegistry.NotifyAssociationsChanged()
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
            Return
        End Try

    End Sub
#Region "Refresh"
    ''' <summary>
    ''' Only changes anything when a row is selected. Change is then always enabled, and Restore
    ''' only when a saved value exists that differs from the current one.
    ''' </summary>
    Private Sub RefreshContextMenuSettings(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim PathOnDisk As String
        Dim PathInRegistry As String
        Try
            If ListView1.SelectedItems.Count > 0 Then
                ButtonChange.Enabled = True
                PathOnDisk = ListView1.SelectedItems(0).SubItems(2).Text
                PathInRegistry = ListView1.SelectedItems(0).SubItems(4).Text
                If PathInRegistry <> "" Then
                    ' Both sides are expanded and lowercased before comparing. If %SystemRoot%
                    ' expands to C:\Windows, then "%SystemRoot%\a.dll, 1" equals
                    ' "C:\WINDOWS\a.dll, 1", so Restore stays disabled.
                    If System.Environment.ExpandEnvironmentVariables(PathOnDisk).ToLower = System.Environment.ExpandEnvironmentVariables(PathInRegistry).ToLower Then
                        'Пути в реестре и на диске совпадают, выключаем кнопки
                        Me.ButtonRestore.Enabled = False
                    Else
                        Me.ButtonRestore.Enabled = True
                    End If
                Else
                    Me.ButtonRestore.Enabled = False
                End If
            End If
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub
    Private Sub RestoreFileType(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Acts only while Restore is enabled, which is also the guard for context menu clicks. In
        ' practice this needs a selected row with a saved value that differs from the current one.
        If Me.ButtonRestore.Enabled = True Then
            Try
                'Восстанавливаем тип файла
                RegistryHelper.SetExpandValue(ListView1.SelectedItems(0).SubItems(3).Text, ListView1.SelectedItems(0).SubItems(4).Text)
                'Удаляем то, где стоит наш ключ
                RegistryHelper.RemoveValue(ListView1.SelectedItems(0).SubItems(3).Text)
                'Меняем пути, производим то же самое что при замене
                ListView1.SelectedItems(0).SubItems(2).Text = ListView1.SelectedItems(0).SubItems(4).Text
                ' Clearing index 4 means the next change will save the restored value again as the
                ' new baseline.
                ListView1.SelectedItems(0).SubItems(4).Text = ""
                Dim ApplicationFullPath As String = ListView1.SelectedItems(0).SubItems(2).Text '"Полный путь"
                Dim File As String = IconExtractor.ParseShortcutString(ApplicationFullPath)(0) 'Исполняемый файл
                Dim Index As Integer = CInt(IconExtractor.ParseShortcutString(ApplicationFullPath)(1)) 'Индекс ресурса
                Dim ShellInfoIcon As System.Drawing.Icon = IconExtractor.GetIconByResource(File, Index)
                ImageList1.Images.Add(ShellInfoIcon)
                System.Windows.Forms.Application.DoEvents()
                Me.ListView1.SelectedItems(0).ImageIndex = -1
                System.Windows.Forms.Application.DoEvents()
                Me.ListView1.SelectedItems(0).ImageIndex = ImageList1.Images.Count - 1

                ' Black marks the row as back at its saved value, matching the red used after a
                ' change.
                ListView1.SelectedItems(0).ForeColor = System.Drawing.Color.Black
                Me.RefreshContextMenuSettings(Nothing, Nothing)
                ProgramsRegistry.NotifyAssociationsChanged()
            Catch ex As Exception
                ErrorLogger.ReportException(ex)
            End Try
        End If
    End Sub
#End Region

#Region "Контекстное меню"
    ''' <summary>
    ''' Enables RefreshTimer, then replaces the context menu. The old menu is disposed first, so
    ''' repeated refreshes leave only one menu in use.
    ''' </summary>
    Private Sub RefreshGUI()
        RefreshTimer.Enabled = True
        If _ContextMenu IsNot Nothing Then _ContextMenu.Dispose()
        _ContextMenu = New ContextMenuStrip
        ' Menu images are scaled to 24 by 24 pixels. Both items use the same icon and route to the
        ' same handlers as the toolbar buttons.
        _ContextMenu.ImageScalingSize = New Size(24, 24)
        _ContextMenu.Items.Add(Localizator.[Shared].Translate("Change", 1565), ImageLoader.GetImage("FileTypesIcons.ico"), New System.EventHandler(AddressOf Me.ChangeMenuItem_Click))
        _ContextMenu.Items.Add(Localizator.[Shared].Translate("Reset", 1608), ImageLoader.GetImage("FileTypesIcons.ico"), New System.EventHandler(AddressOf Me.RestoreMenuItem_Click))
        ListView1.ContextMenuStrip = _ContextMenu
        ' Runs last, after the menu is attached, and fills the list and image list through
        ' RegistryHelper.
        RegistryHelper.PopulateList(ListView1, ImageList1)
    End Sub
#End Region
End Class
