' Shows the details of one processor entry from a shared DataSource in a sliding panel. The
' constructor fills the static fields, the vendor picture and up to four cache rows once, while
' holding data.SyncRoot, and then subscribes to the source's update event. On each update,
' RefreshData moves to the UI thread if needed and, under the same lock, redraws only the per-core
' activity and temperature columns and gcInfo. Render and RenderGroup each enable one row of
' controls and fill it from one array entry, and their callers decide how many rows to fill from
' the array length.
Imports HardwareInfo

Partial Public Class RecordDetailView
    Inherits SlidingLabelPanel

    ''' <summary>
    ''' Index into data.Processor, fixed at construction, so every later refresh reads the same
    ''' processor entry.
    ''' </summary>
    Private ReadOnly cpuid As Integer

    ''' <summary>
    ''' Order matters: InitializeComponent must create the controls before BuildLocalization sets
    ''' their text, and BuildLocalization must run before the vendor check below so that check's
    ''' lbCoreCount text is not overwritten by the default one.
    ''' </summary>
    Public Sub New(ByVal data As DataSource, ByVal cpuid As Integer)
        InitializeComponent()
        BuildLocalization()
        ImageVisible = True
        Me.cpuid = cpuid

        ' Everything inside the lock comes from one consistent snapshot, even if another thread is
        ' updating the source at the same time.
        SyncLock data.SyncRoot

            tbModel.Text = data.Processor(cpuid).GetName()

            tbStepping.Text = data.Processor(cpuid).GetStepping()
            tbCpuID.Text = data.Processor(cpuid).GetSignature()
            ' The box shows the extended model, then a separator string, then the model, joined
            ' into one string.
            tbExtModel.Text = String.Concat(data.Processor(cpuid).GetExtendedModel(), Module1.DecryptString("", 0), data.Processor(cpuid).GetModel())
            tbExtFamily.Text = String.Concat(data.Processor(cpuid).GetExtendedFamily(), Module1.DecryptString("", 0))
            tbFamily.Text = data.Processor(cpuid).GetBaseFamily()
            tbType.Text = String.Format(Module1.DecryptString("", 0), data.Processor(cpuid).GetFamily())
            tbCache.Text = String.Format(Module1.DecryptString("", 0), data.Processor(cpuid).GetCacheSize())
            tbDesc.Text = String.Format(Module1.DecryptString("", 0), data.Processor(cpuid).GetSpecification())
            tbCodeName.Text = String.Format(Module1.DecryptString("", 0), data.Processor(cpuid).GetCodeName())
            tbPackage.Text = String.Format(Module1.DecryptString("", 0), data.Processor(cpuid).GetPackage())
            tbArch.Text = data.Processor(cpuid).GetArchitecture()
            tbCores.Text = String.Join(Module1.DecryptString("", 0), data.Processor(cpuid).GetExtensions())
            ' Shows the length of the core array, the same array that RenderGroups uses to decide
            ' how many columns to fill (at most six).
            tbBrand.Text = data.Processor(cpuid).GetCores().Length.ToString()
            tbProcessors.Text = data.Processor(cpuid).GetThreadCount().ToString()
            tbMode.Text = String.Format(Module1.DecryptString("", 0), data.Processor(cpuid).GetAddressSizes())
            tbMcu.Text = String.Format(Module1.DecryptString("", 0), data.Processor(cpuid).GetMicrocode())
            ' Only an Intel entry with family 6 or above gets translation 1436 for the core-count
            ' label; every other entry keeps the text set in BuildLocalization.
            If data.Processor(cpuid).GetVendor() = RecordKind.Intel Then
                If data.Processor(cpuid).GetFamily() >= 6 Then
                    lbCoreCount.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 0), 1436)
                End If
            End If
            ' If loading the image fails, the error is logged and the picture stays empty, so
            ' construction continues. The resource name is a prefix, the lower-cased vendor image
            ' name and a suffix, and lower-casing makes the lookup ignore the case
            ' GetVendorImageName returns.
            Try
                If data.Processor(cpuid).GetVendorImageName() IsNot Nothing Then
                    pbCpu.BackgroundImage = ImageLoader.GetImage(Reflection.Assembly.GetAssembly(GetType(DataSource)), Module1.DecryptString("", 0) & data.Processor(cpuid).GetVendorImageName().ToLower() & Module1.DecryptString("", 0))
                End If
            Catch ex As Exception
                ErrorLogger.Log(Module1.DecryptString("", 0), ex)
            End Try
            ' Each cache row is filled only if the array has that index. For example, with three
            ' caches, rows one to three are filled and row four keeps its designer state. Caches
            ' beyond the fourth are not shown.
            If data.Processor(cpuid).GetCaches().Length > 0 Then
                Render(data, 0, lbLevel1, tbLevel1Col1, tbLevel1Col2, tbLevel1Col3, tbLevel1Col4)
            End If
            If data.Processor(cpuid).GetCaches().Length > 1 Then
                Render(data, 1, lbLevel2, tbLevel2Col1, tbLevel2Col2, tbLevel2Col3, tbLevel2Col4)
            End If
            If data.Processor(cpuid).GetCaches().Length > 2 Then
                Render(data, 2, lbLevel3, tbLevel3Col1, tbLevel3Col2, tbLevel3Col3, tbLevel3Col4)
            End If
            If data.Processor(cpuid).GetCaches().Length > 3 Then
                Render(data, 3, lbLevel4, tbLevel4Col1, tbLevel4Col2, tbLevel4Col3, tbLevel4Col4)
            End If
            gcInfo.SetData(data.Processor(cpuid))
            RenderGroups(data)

        End SyncLock
        ' The handler is added after the lock is released and the first full draw is done, so a
        ' refresh never runs on a half-filled panel.
        data.AddUpdatedHandler(New EventHandler(AddressOf Data_Refresh))
    End Sub

    ''' <summary>
    ''' Each label text comes from the Localizator by numeric id, using the same first argument each
    ''' time. The four level headers all get id 1469 here, and Render later replaces the header text
    ''' for each cache that exists. Only levels three and four get a tooltip.
    ''' </summary>
    Private Sub BuildLocalization()
        TitleLabel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1443)

        Me.Label1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1251)
        Label2.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1402)
        Label3.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1444)
        Label4.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1404)
        Label5.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1445)
        Label6.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1446)
        Me.Label7.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1447)
        Label8.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1327)
        Label9.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1448)
        Label10.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1449)
        Label11.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1450)
        Label12.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1451)
        Label13.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1452)

        Me.gcOrganization.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1443)
        Me.lbCodeName.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1453)
        Me.lbCache.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1454)
        Me.lbCoreCount.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1455)
        Me.lbProcessors.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1456)
        Me.GroupControl7.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1457)
        Me.lbBrand.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1458)
        Me.lbPackage.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1459)
        Me.lbArch.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1460)
        Me.lbMode.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1461)
        Me.lbMcu.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1462)
        Me.lbFamily.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1463)
        Me.lbExtModel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1464)
        Me.lbExtFamily.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1465)
        Me.GroupControl1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1466)
        Me.labl3.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1467)
        Me.labl2.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1468)
        Me.labl1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 2558)
        Me.lbLevel4.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1469)
        Me.lbLevel4.ToolTip = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1470)
        Me.lbLevel3.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1469)
        Me.lbLevel3.ToolTip = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1470)
        Me.lbLevel2.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1469)
        Me.lbLevel1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1469)
        Title = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1443)
    End Sub

    ''' <summary>
    ''' DirectCast assumes the sender is the DataSource. Any other sender throws here, before the
    ''' Try in RefreshData is reached.
    ''' </summary>
    Private Sub Data_Refresh(ByVal sender As Object, ByVal e As EventArgs)
        RefreshData(DirectCast(sender, DataSource))
    End Sub

    Private Sub RefreshData(ByVal data As DataSource)
        Try
            ' Skips the refresh when the panel is not attached two levels deep, has no window
            ' handle yet (Invoke needs one) or is already disposed.
            If Parent IsNot Nothing AndAlso Parent.Parent IsNot Nothing AndAlso IsHandleCreated AndAlso Not IsDisposed Then
                If InvokeRequired Then
                    ' Invoke runs synchronously, so the event thread waits while RefreshData runs
                    ' again on the UI thread. On that pass InvokeRequired is False, so the lock is
                    ' taken on the UI thread.
                    Invoke(New System.Windows.Forms.MethodInvoker(Sub() RefreshData(data)))
                Else
                    SyncLock data.SyncRoot
                        RenderGroups(data)
                        gcInfo.SetData(data.Processor(cpuid))
                    End SyncLock
                End If
            End If
        Catch ex As Exception
            ' Any exception, including one from Invoke if the handle is destroyed after the check,
            ' is logged and not rethrown, so the event source keeps running.
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' level is a position in the cache array. The number shown in the header comes from
    ''' item.GetLevel() instead. All five controls are enabled before they are filled.
    ''' </summary>
    Private Sub Render(ByVal data As DataSource, ByVal level As Integer, ByVal header As System.Windows.Forms.Control, ByVal first As System.Windows.Forms.Control, ByVal second As System.Windows.Forms.Control, ByVal third As System.Windows.Forms.Control, ByVal fourth As System.Windows.Forms.Control)
        fourth.Enabled = True
        third.Enabled = True
        second.Enabled = True
        first.Enabled = True
        header.Enabled = True
        Dim item As LineItem = data.Processor(cpuid).GetCaches()(level)
        Dim kindText As String
        ' Any kind other than Data, Instruction or Unified falls through to the text for id 1440.
        Select Case item.GetKind()
            Case ItemState.Data
                kindText = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1437)
            Case ItemState.Instruction
                kindText = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1438)
            Case ItemState.Unified
                kindText = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1439)
            Case Else
                kindText = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1440)
        End Select
        ' The header is built from the level number and the kind text through a single format
        ' string.
        header.Text = String.Format(Module1.DecryptString("", 13), item.GetLevel(), kindText)
        ' Size, ways and line size are each followed by a localized suffix, while the count comes
        ' after a fixed prefix string.
        first.Text = String.Concat(item.GetSizeKb(), Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1441))
        second.Text = String.Concat(Module1.DecryptString("", 13), item.GetCount())
        third.Text = String.Concat(item.GetWays(), Localizator.[Shared].Translate(Module1.DecryptString("", 13), 2553))
        fourth.Text = String.Concat(item.GetLineSize(), Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1442))
    End Sub

    ''' <summary>
    ''' The first core group is always drawn, so this assumes the core array has at least one entry.
    ''' With an empty array the index 0 throws, which the constructor passes on and RefreshData
    ''' logs. For example, with four cores, columns one to four are filled and columns five and six
    ''' are left as they were.
    ''' </summary>
    Private Sub RenderGroups(ByVal data As DataSource)
        RenderGroup(data, 0, lbFamily, tbRow1Col1, tbRow2Col1)
        If data.Processor(cpuid).GetCores().Length > 1 Then
            RenderGroup(data, 1, lbMcu, tbRow1Col2, tbRow2Col2)
        End If
        If data.Processor(cpuid).GetCores().Length > 2 Then
            RenderGroup(data, 2, lbMode, tbRow1Col3, tbRow2Col3)
        End If
        If data.Processor(cpuid).GetCores().Length > 3 Then
            RenderGroup(data, 3, lbArch, tbRow1Col4, tbRow2Col4)
        End If
        If data.Processor(cpuid).GetCores().Length > 4 Then
            RenderGroup(data, 4, lbPackage, tbRow1Col5, tbRow2Col5)
        End If
        If data.Processor(cpuid).GetCores().Length > 5 Then
            RenderGroup(data, 5, lbBrand, tbRow1Col6, tbRow2Col6)
        End If
    End Sub

    ''' <summary>
    ''' Enables the header and both cells, then writes the core's activity into the upper cell and
    ''' its temperature into the lower cell, using the same format string for both.
    ''' </summary>
    Private Sub RenderGroup(ByVal data As DataSource, ByVal index As Integer, ByVal header As System.Windows.Forms.Control, ByVal upper As System.Windows.Forms.Control, ByVal lower As System.Windows.Forms.Control)
        lower.Enabled = True
        upper.Enabled = True
        header.Enabled = True
        upper.Text = String.Format(Module1.DecryptString("", 8), data.Processor(cpuid).GetCores()(index).GetActivity())
        lower.Text = String.Format(Module1.DecryptString("", 8), data.Processor(cpuid).GetCores()(index).GetTemperature())
    End Sub
End Class
