Imports HardwareInfo

Partial Public Class RecordDetailView
    Inherits SlidingLabelPanel

    Private ReadOnly cpuid As Integer

    Public Sub New(ByVal data As DataSource, ByVal cpuid As Integer)
        InitializeComponent()
        BuildLocalization()
        ImageVisible = True
        Me.cpuid = cpuid

        SyncLock data.SyncRoot

            tbModel.Text = data.Processor(cpuid).GetName()

            tbStepping.Text = data.Processor(cpuid).GetStepping()
            tbCpuID.Text = data.Processor(cpuid).GetSignature()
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
            tbBrand.Text = data.Processor(cpuid).GetCores().Length.ToString()
            tbProcessors.Text = data.Processor(cpuid).GetThreadCount().ToString()
            tbMode.Text = String.Format(Module1.DecryptString("", 0), data.Processor(cpuid).GetAddressSizes())
            tbMcu.Text = String.Format(Module1.DecryptString("", 0), data.Processor(cpuid).GetMicrocode())
            If data.Processor(cpuid).GetVendor() = RecordKind.Intel Then
                If data.Processor(cpuid).GetFamily() >= 6 Then
                    lbCoreCount.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 0), 1436, New Object() {})
                End If
            End If
            Try
                If data.Processor(cpuid).GetVendorImageName() IsNot Nothing Then
                    pbCpu.BackgroundImage = ImageLoader.GetImage(Reflection.Assembly.GetAssembly(GetType(DataSource)), Module1.DecryptString("", 0) & data.Processor(cpuid).GetVendorImageName().ToLower() & Module1.DecryptString("", 0))
                End If
            Catch ex As Exception
                ErrorLogger.Log(Module1.DecryptString("", 0), ex)
            End Try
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
        data.AddUpdatedHandler(New EventHandler(AddressOf Data_Refresh))
    End Sub

    Private Sub BuildLocalization()
        TitleLabel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1443, New Object() {})

        Me.Label1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1251, New Object() {})
        Label2.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1402, New Object() {})
        Label3.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1444, New Object() {})
        Label4.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1404, New Object() {})
        Label5.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1445, New Object() {})
        Label6.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1446, New Object() {})
        Me.Label7.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1447, New Object() {})
        Label8.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1327, New Object() {})
        Label9.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1448, New Object() {})
        Label10.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1449, New Object() {})
        Label11.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1450, New Object() {})
        Label12.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1451, New Object() {})
        Label13.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1452, New Object() {})

        Me.gcOrganization.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1443, New Object() {})
        Me.lbCodeName.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1453, New Object() {})
        Me.lbCache.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1454, New Object() {})
        Me.lbCoreCount.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1455, New Object() {})
        Me.lbProcessors.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1456, New Object() {})
        Me.GroupControl7.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1457, New Object() {})
        Me.lbBrand.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1458, New Object() {})
        Me.lbPackage.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1459, New Object() {})
        Me.lbArch.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1460, New Object() {})
        Me.lbMode.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1461, New Object() {})
        Me.lbMcu.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1462, New Object() {})
        Me.lbFamily.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1463, New Object() {})
        Me.lbExtModel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1464, New Object() {})
        Me.lbExtFamily.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1465, New Object() {})
        Me.GroupControl1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1466, New Object() {})
        Me.labl3.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1467, New Object() {})
        Me.labl2.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1468, New Object() {})
        Me.labl1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 2558, New Object() {})
        Me.lbLevel4.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1469, New Object() {})
        Me.lbLevel4.ToolTip = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1470, New Object() {})
        Me.lbLevel3.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1469, New Object() {})
        Me.lbLevel3.ToolTip = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1470, New Object() {})
        Me.lbLevel2.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1469, New Object() {})
        Me.lbLevel1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1469, New Object() {})
        Title = Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1443, New Object() {})
    End Sub

    Private Sub Data_Refresh(ByVal sender As Object, ByVal e As EventArgs)
        RefreshData(DirectCast(sender, DataSource))
    End Sub

    Private Sub RefreshData(ByVal data As DataSource)
        Try
            If Parent IsNot Nothing AndAlso Parent.Parent IsNot Nothing AndAlso IsHandleCreated AndAlso Not IsDisposed Then
                If InvokeRequired Then
                    Invoke(New System.Windows.Forms.MethodInvoker(Sub() RefreshData(data)))
                Else
                    SyncLock data.SyncRoot
                        RenderGroups(data)
                        gcInfo.SetData(data.Processor(cpuid))
                    End SyncLock
                End If
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Private Sub Render(ByVal data As DataSource, ByVal level As Integer, ByVal header As System.Windows.Forms.Control, ByVal first As System.Windows.Forms.Control, ByVal second As System.Windows.Forms.Control, ByVal third As System.Windows.Forms.Control, ByVal fourth As System.Windows.Forms.Control)
        fourth.Enabled = True
        third.Enabled = True
        second.Enabled = True
        first.Enabled = True
        header.Enabled = True
        Dim item As LineItem = data.Processor(cpuid).GetCaches()(level)
        Dim kindText As String
        Select Case item.GetKind()
            Case ItemState.Data
                kindText = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1437, New Object() {})
            Case ItemState.Instruction
                kindText = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1438, New Object() {})
            Case ItemState.Unified
                kindText = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1439, New Object() {})
            Case Else
                kindText = Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1440, New Object() {})
        End Select
        header.Text = String.Format(Module1.DecryptString("", 13), item.GetLevel(), kindText)
        first.Text = String.Concat(item.GetSizeKb(), Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1441, New Object() {}))
        second.Text = String.Concat(Module1.DecryptString("", 13), item.GetCount())
        third.Text = String.Concat(item.GetWays(), Localizator.[Shared].Translate(Module1.DecryptString("", 13), 2553, New Object() {}))
        fourth.Text = String.Concat(item.GetLineSize(), Localizator.[Shared].Translate(Module1.DecryptString("", 13), 1442, New Object() {}))
    End Sub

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

    Private Sub RenderGroup(ByVal data As DataSource, ByVal index As Integer, ByVal header As System.Windows.Forms.Control, ByVal upper As System.Windows.Forms.Control, ByVal lower As System.Windows.Forms.Control)
        lower.Enabled = True
        upper.Enabled = True
        header.Enabled = True
        upper.Text = String.Format(Module1.DecryptString("", 8), data.Processor(cpuid).GetCores()(index).GetActivity())
        lower.Text = String.Format(Module1.DecryptString("", 8), data.Processor(cpuid).GetCores()(index).GetTemperature())
    End Sub
End Class
