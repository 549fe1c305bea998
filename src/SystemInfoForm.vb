' Fills a diagnostics form with hardware details read through WMI queries against root\cimv2, then
' gives its groups the application's theme and translated captions. The constructor builds the
' controls and runs InitConfiguration, which queries Win32_Processor, Win32_VideoController,
' Win32_PortConnector and Win32_PhysicalMemory. It then applies colors and skin and finally calls
' RefreshCaptions. Most queries copy properties of the first returned instance into edit boxes,
' while connector speeds and memory capacities are summed over every instance. ToPortName maps a
' connector's base address text through a pair table when AppTheme.x is True.
Imports System.Management

Partial Public Class SystemInfoForm

    ''' <summary>
    ''' Order matters: InitializeComponent must create the controls before InitConfiguration writes
    ''' into them and before the group appearances are set below.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        InitConfiguration()

        ' The three groups take the same background and text colors and the same skin name from
        ' AppTheme, so a change here should be made for each of the three groups.
        Dim groupBackColor As Color = AppTheme.WindowBackColor
        ComputerGroup.Appearance.BackColor = groupBackColor
        DisplayGroup.Appearance.BackColor = groupBackColor
        PortsGroup.Appearance.BackColor = groupBackColor

        Dim groupForeColor As Color = AppTheme.WindowTextColor
        ComputerGroup.Appearance.ForeColor = groupForeColor
        DisplayGroup.Appearance.ForeColor = groupForeColor
        PortsGroup.Appearance.ForeColor = groupForeColor

        ComputerGroup.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        DisplayGroup.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        PortsGroup.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        DockingController.LookAndFeel.SkinName = AppTheme.CurrentSkinName

        Locked = False
        Title = Localizator.[Shared].Translate("Diagnostics", 1481)
        RefreshCaptions()
    End Sub

    ''' <summary>
    ''' Reassigns every caption from the Diagnostics section by numeric key and only sets Text
    ''' properties. Some keys are shared: 1485 labels both MainPortsLabel and DisplayMainPortsLabel,
    ''' and 1491 labels both parallel labels.
    ''' </summary>
    Public Sub RefreshCaptions()
        PortsGroup.Text = Localizator.[Shared].Translate("Diagnostics", 1482)
        IrqLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1483)
        BusLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1484)
        MainPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1485)
        DmaLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1486)
        TypeLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1487)
        SlotLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1488)
        ComPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1489)
        ParallelPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1490)
        ParallelLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1491)
        ComLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1492)
        AddressRangeLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1493)
        ControllerModeLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1494)

        DisplayGroup.Text = Localizator.[Shared].Translate("Diagnostics", 1495)
        AdapterLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1496)
        DisplayMainPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1485)
        BiosCompatLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1497)
        DisplayBusLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1498)
        ConnectorLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1499)
        DisplayComPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1500)
        DisplayParallelPortsLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1501)
        DisplayParallelLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1491)
        DisplayComLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1502)

        ComputerGroup.Text = Localizator.[Shared].Translate("Diagnostics", 1503)
        ManufacturerLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1504)
        RoleLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1505)
        SystemModelLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1506)
        CommentLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1507)
        BiosVersionLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1508)
        SmbiosSerialLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1509)
        PrefixSuffixLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1510)

        ModelLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1511)
        RegSerialLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1512)
        VersionLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1513)
        BaseBoardLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1514)
        SerialNumberLabel.Text = Localizator.[Shared].Translate("Diagnostics", 1515)
    End Sub

#Region "Init"

    ''' <summary>
    ''' Each WMI step writes straight into edit boxes. An exception not caught by an inner Try jumps
    ''' to the outer handler, which reports it and skips all later queries, leaving the boxes filled
    ''' so far as they are.
    ''' </summary>
    Private Sub InitConfiguration()
        Try
            Dim scope As New ManagementScope("\root\cimv2")
            Dim query As New ObjectQuery("SELECT * FROM Win32_Processor")
            Dim searcher As New ManagementObjectSearcher(scope, query)
            Dim results As ManagementObjectCollection = searcher.Get()

            ' Only the first processor instance is read, because Exit For stops after one. Boxes
            ' are filled by position, not by their names: ManufacturerEdit gets Family and
            ' BaseBoardEdit gets CurrentClockSpeed.
            For Each objMO As ManagementObject In results
                ManufacturerEdit.Text = Convert.ToString(objMO("Family"))
                ModelEdit.Text = Convert.ToString(objMO("Name"))
                RegSerialEdit.Text = Convert.ToString(objMO("Architecture"))
                VersionEdit.Text = Convert.ToString(objMO("ProcessorId"))
                SystemModelEdit.Text = Convert.ToString(objMO("Version"))
                SerialNumberEdit.Text = Convert.ToString(objMO("Revision"))
                BaseBoardEdit.Text = Convert.ToString(objMO("CurrentClockSpeed"))

                SmbiosSerialEdit.Text = Convert.ToString(objMO("UpgradeMethod"))
                PrefixSuffixEdit.Text = Convert.ToString(objMO("NumberOfEnabledCore"))

                CommentEdit.Text = Convert.ToString(objMO("Role"))
                Exit For
            Next objMO

            query = New ObjectQuery("SELECT * FROM Win32_VideoController ")
            searcher = New ManagementObjectSearcher(scope, query)
            results = searcher.Get()

            For Each objMO As ManagementObject In results
                AdapterEdit.Text = Convert.ToString(objMO("Name"))
                ' AdapterRAM is taken as bytes and integer-divided twice by 1024, so 4294967296
                ' gives "4096 MB". The fraction is dropped, so 1500000 gives "1 MB". A conversion
                ' failure here is not caught locally and ends the whole method.
                DisplayBusEdit.Text = Convert.ToString(Convert.ToUInt64(objMO("AdapterRAM")) \ 1024UL \ 1024UL) & " MB"
                ConnectorEdit.Text = Convert.ToString(objMO("VideoMemoryType"))
                DisplayComEdit.Text = Convert.ToString(objMO("CurrentRefreshRate"))
                DisplayMainPortsEdit.Text = Convert.ToString(objMO("MinRefreshRate"))
                DisplayComPortsEdit.Text = Convert.ToString(objMO("MaxRefreshRate"))
                Exit For
            Next objMO

            query = New ObjectQuery("SELECT * FROM Win32_PortConnector")
            searcher = New ManagementObjectSearcher(scope, query)
            results = searcher.Get()
            ' Accumulates CurrentSpeed over every connector. A value that fails Convert.ToUInt32
            ' is logged and leaves the total unchanged, so one bad connector does not stop the
            ' loop.
            Dim speedTotal As ULong = 0

            For Each objMO As ManagementObject In results
                Try
                    speedTotal += Convert.ToUInt32(objMO("CurrentSpeed"))
                Catch exception1 As Exception
                    ErrorLogger.LogException(exception1)
                End Try
            Next objMO

            ' The sum is divided by 1024 with truncation, so 3072 shows "3kb". With no connectors
            ' the label shows "0kb".
            BusEdit.Text = Convert.ToString(speedTotal \ 1024UL) & "kb"

            query = New ObjectQuery("SELECT * FROM Win32_PhysicalMemory")
            searcher = New ManagementObjectSearcher(scope, query)
            results = searcher.Get()
            ' Adds the capacity of every memory module as a ULong so totals beyond 4 GB fit. For
            ' example, two 8589934592-byte modules give 17179869184, shown as "16384MB".
            Dim memoryTotal As ULong = 0

            For Each objMO As ManagementObject In results
                Try
                    memoryTotal += Convert.ToUInt64(objMO("Capacity"))
                Catch exception2 As Exception
                    ErrorLogger.LogException(exception2)
                End Try
            Next objMO

            TypeEdit.Text = Convert.ToString(memoryTotal \ 1024UL \ 1024UL) & "MB"

            ' Runs the connector query a second time to read details of the first connector only.
            ' A failure inside the Try is logged, and the loop still exits after that one
            ' instance, possibly leaving later boxes unfilled.
            query = New ObjectQuery("SELECT * FROM Win32_PortConnector ")
            searcher = New ManagementObjectSearcher(scope, query)
            results = searcher.Get()

            For Each objMO As ManagementObject In results
                Try
                    SlotEdit.Text = Convert.ToString(objMO("PortTypeDescription"))
                    MainPortsEdit.Text = Convert.ToString(objMO("SerialNumber"))
                    ComPortsEdit.Text = Convert.ToString(objMO("InternalReferenceDesignator"))
                    ParallelPortsEdit.Text = Convert.ToString(objMO("External"))
                    DmaEdit.Text = Convert.ToString(objMO("ExternalReferenceDesignator"))
                    ComEdit.Text = Convert.ToString(objMO("InternalConnectorType"))
                    ParallelEdit.Text = Convert.ToString(objMO("ExternalConnectorType"))
                    IrqEdit.Text = Convert.ToString(objMO("Units"))
                    AddressRangeEdit.Text = Convert.ToString(objMO("PortNumber"))
                    ControllerModeEdit.Text = ToPortName(Convert.ToString(objMO("BaseAddress")))
                Catch exception3 As Exception
                    ErrorLogger.LogException(exception3)
                End Try
                Exit For
            Next objMO

            ' Processes pending window messages before the constructor continues with theming.
            Application.DoEvents()
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up value in a table of alternating key and result entries, comparing
    ''' case-insensitively via ToLower. Unmatched values come back unchanged, and so does every
    ''' value when AppTheme.x is False.
    ''' </summary>
    Private Shared Function ToPortName(ByVal value As String) As String
        If Not AppTheme.x Then
            Return value
        End If

        Dim table() As String = New String() {"X0000-X00FF", "COM1", "X0100-X01FF", "COM2", "X0200-X02FF", "COM3", "X0300-X03FF", "LPT1", "X0300-X03FF", "COM4", "X03F0-X03F0", "LPT2", "X0400-X04FF", DecryptString("", 14)}

        Dim i As Integer = 0
        ' i visits only the even indexes 0, 2, … 12, so table(i + 1) stays within the 14 entries.
        ' The first matching key wins, so the repeated key X0300-X03FF yields LPT1 and the later
        ' COM4 pair is never reached.
        While i < table.Length - 1
            If (table(i).ToLower() = value.ToLower()) Then
                Return table(i + 1)
            End If
            i += 2
        End While

        Return value
    End Function

#End Region

End Class
