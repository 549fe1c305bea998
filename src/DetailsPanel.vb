' Shows mainboard, chipset, BIOS and memory details read from a DataSource, and refreshes them
' whenever that source reports an update. The constructor fills the fields once and then
' subscribes to the source's update event. Each update passes through RefreshView, which checks
' that the control is hosted, has a handle and is not disposed. Only then does it run FillValues,
' using Invoke when called off the UI thread. FillValues reads every value under the source's
' SyncRoot lock, so one refresh does not interleave with other code holding that lock.
Imports HardwareInfo

Partial Public Class DetailsPanel
    Inherits SlidingLabelPanel

    Public Sub New(ByVal source As DataSource)
        InitializeComponent()
        ImageVisible = True

        ' The fields are filled before the handler is attached, so the first display does not wait
        ' for an update event.
        FillValues(source)
        source.AddUpdatedHandler(New EventHandler(AddressOf OnDataSourceUpdated))

        LocalizeCaptions()
    End Sub

    Private Sub LocalizeCaptions()
        ' Each caption comes from Translate with the same first argument and a per-caption number.
        ' Repeated numbers give repeated text: 1412 serves the title label, the top-left group and
        ' Title, and 1301 serves BottomLeftLabel1 and TopRightLabel1.
        TitleLabel.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1412)
        TopLeftGroup.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1412)
        TopLeftLabel6.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1413)
        TopLeftLabel4.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1414)
        TopLeftLabel5.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1415)
        TopLeftLabel2.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1416)
        TopLeftLabel3.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1417)
        TopLeftLabel1.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1326)
        MiddleLeftGroup.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1418)
        MiddleLeftLabel3.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1419)
        MiddleLeftLabel2.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1420)
        MiddleLeftLabel1.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1421)
        BottomLeftGroup.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1422)
        BottomLeftLabel2.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1423)
        BottomLeftLabel3.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1424)
        BottomLeftLabel1.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1301)
        TopRightGroup.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1382)
        TopRightLabel2.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1425)
        TopRightLabel3.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1303)
        TopRightLabel4.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1426)
        TopRightLabel1.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1301)
        BottomRightGroup.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1427)
        BottomRightLabel8.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1428)
        BottomRightLabel7.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1429)
        BottomRightLabel6.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1430)
        BottomRightLabel5.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1431)
        BottomRightLabel4.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1432)
        BottomRightLabel3.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1433)
        BottomRightLabel2.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1434)
        BottomRightLabel1.Text = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1435)
        Title = Localizator.Shared.Translate(Module1.DecryptString("", 9), 1412)
    End Sub

    Private Sub OnDataSourceUpdated(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The sender is cast to DataSource outside RefreshView's Try, so a sender of another type
        ' throws InvalidCastException here, unlogged.
        RefreshView(CType(sender, DataSource))
    End Sub

    Private Sub RefreshView(ByVal source As DataSource)
        Try
            ' An update is dropped without notice unless the panel has both a parent and a
            ' grandparent.
            If Parent IsNot Nothing AndAlso Parent.Parent IsNot Nothing Then
                ' Invoke needs a created handle, and a disposed control must not be touched, so
                ' either case skips the refresh.
                If IsHandleCreated = True Then
                    If IsDisposed = False Then
                        If InvokeRequired = True Then
                            ' Invoke blocks the raising thread until FillValues has finished on
                            ' the UI thread.
                            Invoke(New MethodInvoker(Sub() FillValues(source)))
                        Else
                            FillValues(source)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception, including one from FillValues, is logged and swallowed rather than
            ' passed back to the code raising the event.
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Private Sub FillValues(ByVal source As DataSource)
        ' The lock is held for the whole read. When called through Invoke, the UI thread holds it
        ' while the raising thread waits.
        SyncLock source.SyncRoot
            TopLeftEdit1.Text = source.Board.GetManufacturer()
            TopLeftEdit2.Text = source.Board.GetModel()
            TopLeftEdit3.Text = source.Board.GetRevision()
            ' Vendor and model are combined into one field by a two-argument format. The same
            ' format string is used with a single argument for channels, clock and command rate.
            TopLeftEdit4.Text = String.Format(Module1.DecryptString("", 17), source.Board.GetChipsetVendor(), source.Board.GetChipsetModel())
            TopLeftEdit5.Text = source.Board.GetChipsetRevision()
            TopLeftEdit6.Text = String.Format(Module1.DecryptString("", 17), source.Board.GetSouthBridgeVendor(), source.Board.GetSouthBridgeModel())
            MiddleLeftEdit1.Text = source.Board.GetBiosBrand()
            MiddleLeftEdit2.Text = source.Board.GetBiosVersion()
            MiddleLeftEdit3.Text = source.Board.GetBiosDate()
            TopRightEdit1.Text = source.Memory.GetMemoryType()
            ' The size is the plain number from ToString under the current culture.
            TopRightEdit2.Text = source.Memory.GetSizeMb().ToString()
            TopRightEdit3.Text = String.Format(Module1.DecryptString("", 17), source.Memory.GetChannels())
            ' These fields are only disabled on each fill and never given a value here, so they
            ' keep their designer text.
            TopRightEdit4.Enabled = False
            TopRightLabel4.Enabled = False
            BottomRightEdit1.Text = String.Format(Module1.DecryptString("", 17), source.Memory.GetClock())
            BottomRightEdit2.Enabled = False
            BottomRightLabel2.Enabled = False
            ' The four timing fields share one translated format string, key 1411, each with a
            ' single timing value.
            BottomRightEdit3.Text = String.Format(Localizator.Shared.Translate(Module1.DecryptString("", 17), 1411), source.Memory.GetCasLatency())
            BottomRightEdit4.Text = String.Format(Localizator.Shared.Translate(Module1.DecryptString("", 17), 1411), source.Memory.GetRasToCasDelay())
            BottomRightEdit5.Text = String.Format(Localizator.Shared.Translate(Module1.DecryptString("", 17), 1411), source.Memory.GetRasPrecharge())
            BottomRightEdit6.Text = String.Format(Localizator.Shared.Translate(Module1.DecryptString("", 17), 1411), source.Memory.GetCycleTime())
            BottomRightEdit7.Enabled = False
            BottomRightLabel7.Enabled = False
            BottomRightEdit8.Text = String.Format(Module1.DecryptString("", 17), source.Memory.GetCommandRate())
        End SyncLock
    End Sub

End Class
