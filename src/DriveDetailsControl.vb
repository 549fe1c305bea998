' Builds a panel that shows one disk's S.M.A.R.T. data: the constructor localizes the labels,
' fills a DataTable of attributes bound to the AtaTable grid, then copies identity fields, health
' gauges and temperature from the SmartReader. FillDescription writes a text for the selected grid
' row into DescrLabel. It runs once after the grid is filled and again on each click or key press.
' GetAttributeByID fills the Raw column by matching an ID in attributesList with the entry at the
' same index in attributeDesc.
Imports HDDObserver.Implementation

Partial Public Class DriveDetailsControl
    Inherits SlidingLabelPanel

    Public Sub New(ByVal itsSmart As SmartReader, ByVal diskNum As Integer)

        InitializeComponent()

        ' Runs before the data is loaded, so each text box first shows its translated default and
        ' keeps it wherever the code below does not overwrite it.
        LocalizeTexts()

        If AppTheme.IsCompact Then
            DescrLabel.Visible = False
        End If

        ' Column names here are the grid's field bindings; the translated "Атрибут" and "THR"
        ' names must match the FieldName values set in LocalizeTexts, or those grid columns show
        ' no data.
        Dim t As New DataTable(Localizator.Shared.Translate("S.M.A.R.T. атрибуты", 1223))
        t.Columns.Add(Localizator.Shared.Translate("Атрибут", 1319), GetType(Integer))
        t.Columns.Add("Значение", GetType(String))
        t.Columns.Add("Cur", GetType(Integer))
        t.Columns.Add("Max", GetType(Integer))
        t.Columns.Add("Worst", GetType(Integer))
        t.Columns.Add(Localizator.Shared.Translate("THR", 1320), GetType(Integer))
        t.Columns.Add("Raw", GetType(String))

        ' On a disk without S.M.A.R.T. the table is never bound, and every field keeps its
        ' localized default text.
        If Not itsSmart.SupportsSmart(diskNum) Then
            Return
        End If

        itsSmart.Refresh(diskNum)
        'get list of parameters
        Dim attribs As List(Of DetailedSmartInfo) = itsSmart.GetAttributes(diskNum)
        For Each attr As DetailedSmartInfo In attribs
            ' Values are added in column order; Raw comes from the static lookup, not from the
            ' reader.
            t.Rows.Add(attr.ID, attr.Name, attr.Value, attr.MaxValue, _
                              attr.WorstValue, attr.Threshold, GetAttributeByID(attr.ID))
        Next
        AtaTable.DataSource = t
        ' A row is selected first so that FillDescription finds a selection and fills the label at
        ' once.
        AtaTableView.SelectRow(0)
        FillDescription()

        HDDCaption.Text = itsSmart.HddName

        'get volume caption for device uinique names
        Try
            ' Keeps the HddName text up to its first space, so "ABC DEF" gives "ABC". With no
            ' space, IndexOf returns -1 and Substring throws; the error is logged and the box
            ' keeps its default text.
            SerialTextbox.Text = itsSmart.HddName.Substring(0, itsSmart.HddName.IndexOf(" "c))
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try

        ModelTextBox.Text = itsSmart.Model
        CapacityTextBox.Text = itsSmart.Capacity
        FirmwareTextBox.Text = itsSmart.Firmware
        SerialNumberTextBox.Text = itsSmart.SerialNumber
        TransferTextBox.Text = itsSmart.TransferMode
        DriveLetterTextBox.Text = itsSmart.DriveLettersStr
        ATAVersionTextBox.Text = itsSmart.AtaAtapiVersion
        LastTestTextBox.Text = DateTime.Now.ToString

        If itsSmart.IsBufferSizeSupported Then
            BufferTextBox.Text = itsSmart.BufferSize
        End If
        WorkedTextBox.Text = itsSmart.WorkTimeReadable
        FeaturesTextBox.Text = itsSmart.Features

        ' Called before Performance, Reliability and Temperature are read below.
        itsSmart.ReadHealthStatus(diskNum)

        ArcScaleComponent5.Value = itsSmart.Performance
        ' Fix truncates toward zero, so a performance of 87.9 is shown as "87%".
        PerformanceValueLabel.Text = CInt(Fix(itsSmart.Performance)).ToString + "%"
        LinearScaleComponent12.Value = itsSmart.Reliability
        ReliabilityValueLabel.Text = CInt(Fix(itsSmart.Reliability)).ToString + "%"

        LinearScaleComponent18.Value = CSng(itsSmart.Temperature)
        TempLabel.Text = itsSmart.Temperature.ToString + "°C"
    End Sub


    ''' <summary>
    ''' Indexes line up with attributeDesc. The value 190 appears twice, and the loop in
    ''' GetAttributeByID returns at the first match, so only the earlier index can ever be used.
    ''' </summary>
    Private Shared ReadOnly attributesList() As Integer = New Integer() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, _
                                                                 11, 12, 13, 190, 190, 191, 192, _
                                                                 193, 194, 195, 196, 197, 198, 199, _
                                                                 200, 201, 202, 203, 204, 205, 206, _
                                                                 207, 208, 209, 220, 221, 222, 223, _
                                                                 224, 225, 226, 227, 228, 230, 231, 240, 250}


    ''' <summary>
    ''' Splitting on a line feed gives a one-element array here, so only index 0 has a description.
    ''' </summary>
    Private Shared ReadOnly attributeDesc() As String = "5".Split(ControlChars.Lf)

    ''' <summary>
    ''' Public, so it can be called again to re-apply texts. It also resets the value boxes and
    ''' HDDCaption to their defaults.
    ''' </summary>
    Public Sub LocalizeTexts()

        HDDInfoLabel.Text = Localizator.Shared.Translate("Позиция", 1322)
        ReliabilityLabel.Text = Localizator.Shared.Translate("Надежность", 1323)
        SmartCaptionLabel.Text = Localizator.Shared.Translate("Показатели S.M.A.R.T.", 1101)
        HDDCaption.Text = Localizator.Shared.Translate("Имя диска", 1324)
        SerialTextbox.Text = Localizator.Shared.Translate("", 1325)
        ModelLabel.Text = Localizator.Shared.Translate("Серийный номер", 1326)
        ModelNumberLabel.Text = Localizator.Shared.Translate("Модель диска", 1327)
        ModelTextBox.Text = Localizator.Shared.Translate("", 1325)
        CapacityLabel.Text = Localizator.Shared.Translate("Объем", 1328)
        CapacityTextBox.Text = Localizator.Shared.Translate("", 1325)
        FirmwareLabel.Text = Localizator.Shared.Translate("Микропрограммное обеспечение", 1329)
        FirmwareTextBox.Text = Localizator.Shared.Translate("", 1325)
        SerialNumberLabel.Text = Localizator.Shared.Translate("Серийный номер", 1330)
        SerialNumberTextBox.Text = Localizator.Shared.Translate("", 1325)
        TransferLabel.Text = Localizator.Shared.Translate("Режим передачи", 1331)
        TransferTextBox.Text = Localizator.Shared.Translate("", 1325)
        DriveLetterLabel.Text = Localizator.Shared.Translate("Буквы разделов", 1332)
        DriveLetterTextBox.Text = Localizator.Shared.Translate("", 1325)
        ATAVersionLabel.Text = Localizator.Shared.Translate("Версии ATA & ATAPI", 1333)
        ATAVersionTextBox.Text = Localizator.Shared.Translate("", 1325)
        LastTestLabel.Text = Localizator.Shared.Translate("Последнее тестирование", 1334)
        LastTestTextBox.Text = Localizator.Shared.Translate("", 1325)
        BufferLabel.Text = Localizator.Shared.Translate("Размер буфера", 1335)
        BufferTextBox.Text = Localizator.Shared.Translate("", 1325)
        WorkedLabel.Text = Localizator.Shared.Translate("Наработка", 1336)
        WorkedTextBox.Text = Localizator.Shared.Translate("", 1325)
        FeaturesLabel.Text = Localizator.Shared.Translate("Возможности", 1337)
        FeaturesTextBox.Text = Localizator.Shared.Translate("", 1325)

        'grid caption
        IdColumn.Caption = Localizator.Shared.Translate("Атрибут", 1319)
        ' FieldName and Name reuse the same translated string as the DataTable column so that the
        ' grid column stays bound after localization.
        IdColumn.FieldName = Localizator.Shared.Translate("Атрибут", 1319)
        IdColumn.Name = Localizator.Shared.Translate("Атрибут", 1319)
        NameColumn.Caption = Localizator.Shared.Translate("Значение", 1251)
        Cur.Caption = Localizator.Shared.Translate("Cur", 1338)
        MaxColumn.Caption = Localizator.Shared.Translate("Max", 2577)
        WorstColumn.Caption = Localizator.Shared.Translate("Worst", 1339)
        ThrColumn.Caption = Localizator.Shared.Translate("THR", 1320)
        ' Same binding rule as IdColumn: it must equal the name of the table column added for THR.
        ThrColumn.FieldName = Localizator.Shared.Translate("THR", 1320)
        ThrColumn.Name = Localizator.Shared.Translate("THR", 1320)
        RawColumn.Caption = Localizator.Shared.Translate("Raw", 1223)

        'description
        DescrLabel.Text = Localizator.Shared.Translate("Нет всплывающей подсказки, пожалуйста выберете строку", 1340)

        'temperature
        TemperatureCaption.Text = Localizator.Shared.Translate("Температура", 1341)
    End Sub

    ''' <summary>
    ''' Returns quietly when nothing is selected, so it is safe to call before any row exists.
    ''' </summary>
    Private Sub FillDescription()
        Dim selectedRows() As Integer = Me.AtaTableView.GetSelectedRows()
        If selectedRows Is Nothing OrElse selectedRows.Length = 0 Then
            Return
        End If

        ' Starts from a translated prefix, then appends display text read from the first selected
        ' row.
        Dim res As String = Localizator.Shared.Translate("", 1321)
        res += Me.AtaTableView.GetRowCellDisplayText(CType(Me.AtaTableView.GetSelectedRows.GetValue(0), Integer), Me.AtaTableView.Columns.Item(""))

        res += ""
        res += Me.AtaTableView.GetRowCellDisplayText(CType(Me.AtaTableView.GetSelectedRows.GetValue(0), Integer), Me.AtaTableView.Columns.Item(""))
        DescrLabel.Text = res
    End Sub

    ''' <summary>
    ''' Linear search over attributesList. With the one-element attributeDesc, ID 1 gives "5" and
    ''' every other ID gives Nothing, which leaves Raw empty.
    ''' </summary>
    Private Shared Function GetAttributeByID(ByVal id As Integer) As String
        For i As Integer = 0 To attributesList.Length - 1
            ' The length check keeps an ID whose index has no description from going past the end
            ' of attributeDesc.
            If attributesList(i) = id AndAlso i < attributeDesc.Length Then
                Return attributeDesc(i)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Refreshes the description after a selection change made with the mouse.
    ''' </summary>
    Private Sub AtaTableView_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FillDescription()
    End Sub

    ''' <summary>
    ''' Refreshes the description after a selection change made from the keyboard.
    ''' </summary>
    Private Sub AtaTableView_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        FillDescription()
    End Sub

End Class
