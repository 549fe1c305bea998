' A Windows Forms user control that shows one measurement from a device: its name with a unit
' caption, its current value, its worst value and its threshold. The constructor fixes which cycle
' and channel to read, and styles and labels the three text boxes. On Load the control fills
' itself once and then subscribes to the device's update-completed notification. Each notification
' repeats the same RefreshData pass, which moves itself onto the UI thread when needed and reads
' the measurement while holding a lock on the device's Smart object. The shared helpers
' GetUnitName and GetRawText turn the measurement's status into caption text and suffix text.
Partial Public Class TemperatureDisplay
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Source of all displayed data, read on every refresh through Cycles and Smart.
    ''' </summary>
    Private ReadOnly _device As DataSource
    ''' <summary>
    ''' Index into the device's Cycles collection. It is fixed at construction, so one control
    ''' always shows the same slot.
    ''' </summary>
    Private ReadOnly _cycleNb As Integer
    ''' <summary>
    ''' Index into the chosen cycle's Attributes() result; an out-of-range value throws inside
    ''' RefreshData and is logged there.
    ''' </summary>
    Private ReadOnly _channelNb As Integer

    ''' <summary>
    ''' Stores the indices before InitializeComponent and touches the text boxes and labels only
    ''' after it, because the designer-generated controls do not exist until that call runs.
    ''' </summary>
    Public Sub New(ByVal device As DataSource, ByVal cycleNb As Integer, ByVal channelNb As Integer)
        Me._device = device
        Me._cycleNb = cycleNb
        Me._channelNb = channelNb

        InitializeComponent()

        Me.textDeg.BackColor = AppTheme.DegColorBackground
        Me.textLP.BackColor = AppTheme.DegColorBackground
        Me.textCH.BackColor = AppTheme.DegColorBackground

        Me.textDeg.ForeColor = AppTheme.DegColorForeground
        Me.textLP.ForeColor = AppTheme.DegColorForeground
        Me.textCH.ForeColor = AppTheme.DegColorForeground

        ' Data is loaded on Load rather than here so that the control can already be placed in its
        ' container before RefreshData checks the parent chain.
        AddHandler Load, AddressOf TemperatureDisplay_Load

        Me.labelAttributeName.Text = Localizator.[Shared].Translate("SmartInfoViewer", 1397)
        Me.Label2.Text = Localizator.[Shared].Translate("SmartInfoViewer", 1398)
        Me.Label3.Text = Localizator.[Shared].Translate("SmartInfoViewer", 1399)
    End Sub

    Private Sub TemperatureDisplay_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        RefreshData()
        ' Refreshes once straight away, then again after every update the device reports.
        Me._device.AddUpdateCompletedHandler(AddressOf _device_UpdateCompleted)
    End Sub

    ''' <summary>
    ''' RefreshData checks InvokeRequired itself, so this handler can be raised from any thread.
    ''' </summary>
    Private Sub _device_UpdateCompleted(ByVal sender As Object, ByVal e As EventArgs)
        RefreshData()
    End Sub

    Private Sub RefreshData()
        Try
            ' Does nothing unless five ancestor levels exist, so a control that is not yet fully
            ' hosted, or has been removed, skips the update without raising an error.
            If (Me.Parent Is Nothing OrElse Me.Parent.Parent Is Nothing OrElse Me.Parent.Parent.Parent Is Nothing OrElse Me.Parent.Parent.Parent.Parent Is Nothing OrElse Me.Parent.Parent.Parent.Parent.Parent Is Nothing) Then
                Exit Sub
            End If

            ' Re-enters through Invoke on the UI thread and returns at once, so the body below
            ' runs only once and only on the thread that owns the controls.
            If Not Me.IsDisposed AndAlso Me.IsHandleCreated AndAlso Me.InvokeRequired Then
                Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf RefreshData))
                Exit Sub
            End If

            ' Holds the lock for the whole read-and-display pass, so the measurement is not read
            ' while another thread that locks Smart is changing it.
            SyncLock Me._device.Smart
                Dim measurement As Measurement = Me._device.Cycles(Me._cycleNb).Attributes()(Me._channelNb)
                Dim caption As String = GetUnitName(measurement)
                Dim strName As String

                ' Combines the unit caption with the measurement name when there is a caption.
                ' TranslateNames decides the argument order: caption first when set, name first
                ' otherwise. With no caption, the label shows the name alone.
                If caption.Length > 0 Then
                    If AppTheme.TranslateNames Then
                        strName = measurement.GetName()
                        strName = strName.Replace("", "")
                        strName = strName.Replace("", "")
                        strName = strName.Replace("", "")
                        strName = strName.Replace("", "")
                        strName = strName.Replace("", "")
                        caption = String.Format("", caption, strName)
                    Else
                        caption = String.Format("", measurement.GetName(), caption)
                    End If
                Else
                    caption = measurement.GetName()
                End If

                Me.labelAttributeName.Text = caption

                ' The checks run in order, and each one compares against the label text left by
                ' the previous step, so a substitution made early can change which later check
                ' matches.
                If AppTheme.TranslateNames Then
                    If Me.labelAttributeName.Text = "" Then
                        Me.labelAttributeName.Text = ""
                    End If
                    If Me.labelAttributeName.Text = "" Then
                        Me.labelAttributeName.Text = ""
                    End If
                    If Me.labelAttributeName.Text = "" Then
                        Me.labelAttributeName.Text = Localizator.[Shared].Translate("SmartInfoViewer", 2562)
                    End If
                    If Me.labelAttributeName.Text = "" Then
                        Me.labelAttributeName.Text = Localizator.[Shared].Translate("SmartInfoViewer", 2563)
                    End If
                    If Me.labelAttributeName.Text = "" Then
                        Me.labelAttributeName.Text = Localizator.[Shared].Translate("SmartInfoViewer", 2564)
                    End If
                    If Me.labelAttributeName.Text = "" Then
                        Me.labelAttributeName.Text = Localizator.[Shared].Translate("SmartInfoViewer", 2565)
                    End If
                    If Me.labelAttributeName.Text = "" Then
                        Me.labelAttributeName.Text = Localizator.[Shared].Translate("SmartInfoViewer", 2566)
                    End If
                    If Me.labelAttributeName.Text = "" Then
                        Me.labelAttributeName.Text = Localizator.[Shared].Translate("SmartInfoViewer", 2567)
                    End If
                End If

                Dim RawStr As String = GetRawText(measurement)
                Dim valueText As String
                Dim worstText As String
                Dim thresholdText As String

                ' Temperatures are shown twice, as the stored value and converted with F = C × 1.8
                ' + 32; for example, a value of 40 gives 40 × 1.8 + 32 = 104.
                If measurement.GetStatus() = MeasurementStatus.Temperature Then
                    valueText = String.Format("", measurement.GetValue(), measurement.GetValue() * 1.8 + 32.0)
                    worstText = String.Format("", measurement.GetWorst(), measurement.GetWorst() * 1.8 + 32.0)
                    thresholdText = String.Format("", measurement.GetThreshold(), measurement.GetThreshold() * 1.8 + 32.0)
                Else
                    ' Every other status shows the number followed by the GetRawText result in
                    ' parentheses. Of these statuses, only Percent gets a translated suffix.
                    valueText = String.Format("{0} ({1})", measurement.GetValue(), RawStr)
                    worstText = String.Format("{0} ({1})", measurement.GetWorst(), RawStr)
                    thresholdText = String.Format("{0} ({1})", measurement.GetThreshold(), RawStr)
                End If

                ' The three boxes map to the current value (textDeg), the worst value (textLP) and
                ' the threshold (textCH).
                Me.textDeg.Text = valueText
                Me.textLP.Text = worstText
                Me.textCH.Text = thresholdText

            End SyncLock
        Catch ex As Exception
            ' Any failure, such as a bad index, is logged and swallowed, so the control keeps its
            ' previous text.
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps each status to a unit caption. Temperature, Percent, Hours, Minutes, Seconds, Days and
    ''' Speed use translated strings, and unlisted statuses fall back to entry 1395. Count, Sectors,
    ''' Bytes, Errors and Ratio return a fixed literal instead.
    ''' </summary>
    Private Shared Function GetUnitName(ByVal sa As Measurement) As String
        Select Case sa.GetStatus()
            Case MeasurementStatus.Count
                Return ""
            Case MeasurementStatus.Temperature
                Return Localizator.[Shared].Translate("SmartInfoViewer", 1322)
            Case MeasurementStatus.Percent
                Return Localizator.[Shared].Translate("SmartInfoViewer", 1390)
            Case MeasurementStatus.Sectors
                Return ""
            Case MeasurementStatus.Hours
                Return Localizator.[Shared].Translate("SmartInfoViewer", 1392)
            Case MeasurementStatus.Minutes
                Return Localizator.[Shared].Translate("SmartInfoViewer", 1391)
            Case MeasurementStatus.Seconds
                Return Localizator.[Shared].Translate("SmartInfoViewer", 1393)
            Case MeasurementStatus.Days
                Return Localizator.[Shared].Translate("SmartInfoViewer", 1394)
            Case MeasurementStatus.Bytes
                Return ""
            Case MeasurementStatus.Errors
                Return ""
            Case MeasurementStatus.Speed
                Return Localizator.[Shared].Translate("SmartInfoViewer", 1389)
            Case MeasurementStatus.Ratio
                Return ""
            Case Else
                Return Localizator.[Shared].Translate("SmartInfoViewer", 1395)
        End Select
    End Function

    ''' <summary>
    ''' Percent is the only status that returns translated text (entry 1396); every other case,
    ''' including unlisted statuses, returns the same literal.
    ''' </summary>
    Private Shared Function GetRawText(ByVal sa As Measurement) As String
        Select Case sa.GetStatus()
            Case MeasurementStatus.Count
                Return ""
            Case MeasurementStatus.Temperature
                Return ""
            Case MeasurementStatus.Percent
                Return Localizator.[Shared].Translate("SmartInfoViewer", 1396)
            Case MeasurementStatus.Sectors
                Return ""
            Case MeasurementStatus.Hours
                Return ""
            Case MeasurementStatus.Minutes
                Return ""
            Case MeasurementStatus.Seconds
                Return ""
            Case MeasurementStatus.Days
                Return ""
            Case MeasurementStatus.Bytes
                Return ""
            Case MeasurementStatus.Errors
                Return ""
            Case MeasurementStatus.Speed
                Return ""
            Case MeasurementStatus.Ratio
                Return ""
            Case Else
                Return ""
        End Select
    End Function
End Class
