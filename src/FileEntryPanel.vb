' Shows one file entry as a panel with a checkbox, name link, icon and a delete button, and
' provides its click handlers. A caller fills the panel through SetDisplay and must also set Item
' and ActionHandler. The link and icon handlers then act on FilePath, and the delete handler
' passes Item to ActionHandler and raises RefreshRequested so the owner can rebuild its list.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Localizator

Public Class FileEntryPanel
#Region "Public Fields & Properties"
    Public ItemName As String
    Public FilePath As String
    ''' <summary>
    ''' Passed unchanged to ActionHandler.DeleteItemFile. If it or ActionHandler is left unset, the
    ''' delete attempt throws and is only logged.
    ''' </summary>
    Public Item As ListViewItem
    Public ActionHandler As FileScanner
#End Region
#Region "Private Fields"
    Private mToolTip As ToolTip
#End Region
    ''' <summary>
    ''' Raised only after DeleteItemFile returns without throwing, never after a cancelled or failed
    ''' delete.
    ''' </summary>
    Public Event RefreshRequested As EventHandler
#Region "ExtractIcon"
    ''' <summary>
    ''' ANSI entry point. The returned handle goes straight into Bitmap.FromHicon, and any failure
    ''' there is caught by the caller.
    ''' </summary>
    Private Declare Function ExtractIcon Lib "shell32.dll" Alias "ExtractIconA" (ByVal hInst As IntPtr, ByVal lpszExeFileName As String, ByVal nIconIndex As Integer) As IntPtr
#End Region
#Region "Control Creation"
    Sub New()
        MyBase.New()
        InitializeComponent()
        ' Tooltips are attached only after InitializeComponent, because the controls must already
        ' exist. The LinkLabelName tooltip is later replaced by SetDisplay with the entry's type
        ' text.
        mToolTip = New ToolTip
        mToolTip.SetToolTip(SelectCheckBox, [Shared].Translate("ÂÊËŽ×ŽÃ / ÂÛÊËŽ×ŽÃ Ý×ŽàÞÒÊÈ", 1206))
        mToolTip.SetToolTip(LinkLabelName, [Shared].Translate("×áàéÅ ÝÓØÁÉÝ , Äâ Øà÷àåéÝÉ Ý×ŽàÞÒÊÈ", 1207))
        mToolTip.SetToolTip(IconBox, [Shared].Translate("×ŽúŽèÉåè ÁàéÅ Ý×áåÄ, ÁåÐä àéáé ÝÌÑàÙÇ Ý×ŽàÞÒÊÉ.", 1208))
        mToolTip.SetToolTip(SimpleButtonDelete, [Shared].Translate("ÌŽâÕ ÅŽÁå ÇåÙÉá Au3Info", 1209))

        LinkLabelName.LinkColor = AppTheme.ReportLink

        SelectCheckBox.BackColor = AppTheme.BreakRowUpgradeMessageBackColor

        ApplyLocalization()
    End Sub

    ''' <summary>
    ''' Sets the bare captions. SetDisplay later rewrites the four labels as a translated prefix
    ''' plus a value, using its own translation ids.
    ''' </summary>
    Public Sub ApplyLocalization()

        LabelType.Text = [Shared].Translate("ÎÉåâ Ý×ŽàÞÒÊÈ:", 1217)
        LabelName.Text = [Shared].Translate("ÌØÙ Ý×áéÅ Ý×ŽàÞÒÊÈ:", 1218)
        LabelImagePath.Text = [Shared].Translate("àáåé Ý×àÙéÆ:", 1219)
        LabelAction.Text = [Shared].Translate("áåÄ äàÌÑàÙÈ:", 1220)
        SimpleButtonDelete.Text = [Shared].Translate("îŻ×åÓ", 1221)
        SelectCheckBox.Properties.Caption = [Shared].Translate("îåàùÈ", 1222)
    End Sub

#End Region
#Region "SetDisplay"
    Public Sub SetDisplay(ByVal pName As String,
                   ByVal pStatus As Boolean,
                   ByVal pType As String,
                   ByVal pRunCommand As String,
                   ByVal pEntry As String,
                   ByVal pImagePath As String,
                   ByVal pImageIcon As Icon,
                   ByVal pRegistryEntry As String)
        Me.ItemName = pName
        ' FilePath comes from pRegistryEntry, and it is what the link and icon handlers later open
        ' or inspect.
        Me.FilePath = pRegistryEntry
        LinkLabelName.Text = pName
        SelectCheckBox.Checked = pStatus
        LabelName.Text = [Shared].Translate("ÌØÙ Ý×áéÅ Ý×ŽàÞÒÊÈ:", 1210) & pType
        mToolTip.SetToolTip(LinkLabelName, pType)
        LabelType.Text = [Shared].Translate("ÎÉåâ Ý×ŽàÞÒÊÈ:", 1211) & pEntry
        ' Only an exact case-insensitive match with this literal turns the label green. Every
        ' other value, including an empty one, shows red.
        If pEntry.ToLower = "ÌÍçÞÙãÃˋÇÑ" Then
            Me.LabelType.ForeColor = Color.Green
        Else
            Me.LabelType.ForeColor = Color.Red
        End If

        LabelImagePath.Text = [Shared].Translate("àáåé Ý×àÙéÆ:", 1212) & pRunCommand
        If pRunCommand.ToLower = "ÁâåÍàÉÃ" Then
            Me.LabelImagePath.ForeColor = Color.Green
        Else
            Me.LabelImagePath.ForeColor = Color.Red
        End If

        LabelAction.Text = [Shared].Translate("áåÄ äàÌÑàÙÈ:", 1213) & pImagePath
        ' A missing icon leaves whatever image IconBox already had.
        If pImageIcon IsNot Nothing Then
            IconBox.Image = pImageIcon.ToBitmap
        End If
    End Sub

    Public Sub SetFilePath(ByVal pFilePath As String)
        FilePath = pFilePath
    End Sub

    Public Sub SetItemName(ByVal pName As String)
        ItemName = pName
    End Sub
#End Region
#Region "ShowDetails"
    Public Sub OnFileLinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim lDetails As New List(Of String)

            ' A missing file shows an error instead of the dialog, with FilePath filling the
            ' message's {0}.
            If File.Exists(FilePath) Then
                Dim lVersion As FileVersionInfo = FileVersionInfo.GetVersionInfo(FilePath)

                ' If a property read throws partway, the entries added so far are kept. The dialog
                ' then shows a shorter list instead of being skipped.
                Try
                    lDetails.Add(ItemName)

                    lDetails.Add(lVersion.OriginalFilename)
                    lDetails.Add(lVersion.InternalName)
                    lDetails.Add(FilePath)
                    lDetails.Add(lVersion.ProductName)
                    lDetails.Add(lVersion.ProductVersion)
                    lDetails.Add(lVersion.CompanyName)
                    lDetails.Add(lVersion.FileDescription)
                    lDetails.Add(lVersion.FileVersion)
                    lDetails.Add(lVersion.LegalCopyright)
                    lDetails.Add(lVersion.LegalTrademarks)
                    lDetails.Add(lVersion.Language)
                    lDetails.Add(lVersion.Comments)
                Catch ex As Exception
                    ErrorLogger.LogException(ex)
                End Try

                Dim lIcon As Image = Nothing

                Try
                    ' Reads icon index 0 of the file, using this assembly's first module as the
                    ' instance handle. On failure lIcon stays Nothing and the dialog still opens.
                    lIcon = Bitmap.FromHicon(ExtractIcon(Marshal.GetHINSTANCE(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0)), FilePath, 0))
                Catch ex As Exception
                    ErrorLogger.LogException(ex)
                End Try

                Dim lInfoForm As New InfoDialog(lDetails, lIcon, ItemName)

                ' Modal, so this handler returns only after the dialog closes.
                lInfoForm.ShowDialog()
            Else
                Notifier.ShowError(String.Format([Shared].Translate("", 1214), FilePath))
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

#End Region
#Region "OpenImageFile"
    Public Sub OnIconClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Hands the path to the shell, which opens it with its associated program. Any failure
            ' is reported with both the path and the exception message.
            Process.Start(FilePath)

        Catch ex As Exception
            Notifier.ShowError(String.Format([Shared].Translate("äãçñéì øãåé ×Ž{0} - ĺСåï Ä{1}ÌéëåÏË ÞÁùåÄÈÏçí Ý×ŽáÌãåÕˋ áä, è×áéí ñØëàæ Ì×ÑãÕ ÄãçòÄéÏÆ. íÈÑÍˋÇëÓ ÌãéÌÍÄÑ × åÒÈéÚë Ý×éÌÉìë.", 1215), FilePath, ex.Message))
        End Try
    End Sub
#End Region
#Region "OnActionClicked"
    Public Sub OnActionClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Nothing happens unless the user answers Yes.
        If Notifier.Confirm(String.Format([Shared].Translate("äãçñéì øãåé × äåÄÈÉñ ÌéëåÏ ÄëÙï ×áÉ Au3Info {0}ÌéëåÏË Ý×ŽçåÕˋ Ùå ñëï ÐÙÇòëÓ?", 1216), ItemName)) = Windows.Forms.DialogResult.Yes Then

            Try
                ' The Finally block restores the default cursor even when the delete throws.
                Cursor = Cursors.WaitCursor
                ActionHandler.DeleteItemFile(Item)
                RaiseEvent RefreshRequested(Me, EventArgs.Empty)
            Catch ex As Exception
                ErrorLogger.LogException(ex)
            Finally
                Cursor = Cursors.Default
            End Try

        End If
    End Sub
#End Region

End Class
