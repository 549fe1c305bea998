Partial Class DriveDetailsControl

    ''' <summary> 
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer = Nothing

    Private GaugeControl1 As DevExpress.XtraGauges.Win.GaugeControl
    Private CircularGauge1 As DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge
    Private ArcScaleBackgroundLayerComponent3 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private ArcScaleComponent5 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
    Private ArcScaleBackgroundLayerComponent4 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private ArcScaleEffectLayerComponent4 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleEffectLayerComponent
    Private ArcScaleNeedleComponent5 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
    Private HDDCaption As System.Windows.Forms.Label
    Private SmartCaptionLabel As System.Windows.Forms.Label
    Private GaugeControl2 As DevExpress.XtraGauges.Win.GaugeControl
    Private LinearGauge2 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearGauge
    Private LinearScaleBackgroundLayerComponent1 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleBackgroundLayerComponent
    Private LinearScaleComponent12 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent
    Private LinearScaleStateIndicatorComponent56 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent
    Private LinearScaleStateIndicatorComponent57 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent
    Private LinearScaleStateIndicatorComponent58 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent
    Private LinearScaleStateIndicatorComponent59 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent
    Private LinearScaleStateIndicatorComponent60 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent
    Private LinearScaleStateIndicatorComponent61 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent
    Private LinearScaleStateIndicatorComponent62 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent
    Private LinearScaleStateIndicatorComponent63 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent
    Private LinearScaleStateIndicatorComponent64 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent
    Private LinearScaleStateIndicatorComponent65 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent
    Private GaugeControl4 As DevExpress.XtraGauges.Win.GaugeControl
    Private LinearGauge4 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearGauge
    Private LinearScaleBackgroundLayerComponent8 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleBackgroundLayerComponent
    Private LinearScaleComponent17 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent
    Private LinearScaleLevelComponent2 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleLevelComponent
    Private LinearScaleComponent18 As DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent
    Private HDDInfoLabel As System.Windows.Forms.Label
    Private ReliabilityLabel As System.Windows.Forms.Label
    Private SerialTextbox As System.Windows.Forms.TextBox
    Private ModelLabel As System.Windows.Forms.Label
    Private ModelNumberLabel As System.Windows.Forms.Label
    Private ModelTextBox As System.Windows.Forms.TextBox
    Private CapacityLabel As System.Windows.Forms.Label
    Private CapacityTextBox As System.Windows.Forms.TextBox
    Private FirmwareLabel As System.Windows.Forms.Label
    Private FirmwareTextBox As System.Windows.Forms.TextBox
    Private SerialNumberLabel As System.Windows.Forms.Label
    Private SerialNumberTextBox As System.Windows.Forms.TextBox
    Private TransferLabel As System.Windows.Forms.Label
    Private TransferTextBox As System.Windows.Forms.TextBox
    Private DriveLetterLabel As System.Windows.Forms.Label
    Private DriveLetterTextBox As System.Windows.Forms.TextBox
    Private ATAVersionLabel As System.Windows.Forms.Label
    Private ATAVersionTextBox As System.Windows.Forms.TextBox
    Private LastTestLabel As System.Windows.Forms.Label
    Private LastTestTextBox As System.Windows.Forms.TextBox
    Private BufferLabel As System.Windows.Forms.Label
    Private BufferTextBox As System.Windows.Forms.TextBox
    Private WorkedLabel As System.Windows.Forms.Label
    Private WorkedTextBox As System.Windows.Forms.TextBox
    Private FeaturesLabel As System.Windows.Forms.Label
    Private FeaturesTextBox As System.Windows.Forms.TextBox
    Private AtaTable As DevExpress.XtraGrid.GridControl
    Private AtaTableView As DevExpress.XtraGrid.Views.Grid.GridView
    Private IdColumn As DevExpress.XtraGrid.Columns.GridColumn
    Private NameColumn As DevExpress.XtraGrid.Columns.GridColumn
    Private Cur As DevExpress.XtraGrid.Columns.GridColumn
    Private MaxColumn As DevExpress.XtraGrid.Columns.GridColumn
    Private WorstColumn As DevExpress.XtraGrid.Columns.GridColumn
    Private ThrColumn As DevExpress.XtraGrid.Columns.GridColumn
    Private RawColumn As DevExpress.XtraGrid.Columns.GridColumn
    Private DescrLabel As System.Windows.Forms.Label
    Private TemperatureCaption As System.Windows.Forms.Label
    Private TempLabel As System.Windows.Forms.Label
    Private ReliabilityValueLabel As System.Windows.Forms.Label
    Private PerformanceValueLabel As System.Windows.Forms.Label

    ''' <summary> 
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Component Designer generated code"

    ''' <summary> 
    ''' Required method for Designer support - do not modify 
    ''' the contents of this method with the code editor.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim Label9 As DevExpress.XtraGauges.Core.Model.ScaleLabel = New DevExpress.XtraGauges.Core.Model.ScaleLabel()
        Dim StateIndicatorState1 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState13 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState2 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState14 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState3 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState15 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState4 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState16 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState5 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState17 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState6 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState18 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState7 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState19 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState8 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState20 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState9 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState21 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState10 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Dim StateIndicatorState22 As DevExpress.XtraGauges.Core.Model.ScaleIndicatorState = New DevExpress.XtraGauges.Core.Model.ScaleIndicatorState()
        Me.GaugeControl1 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.PerformanceValueLabel = New System.Windows.Forms.Label()
        Me.HDDInfoLabel = New System.Windows.Forms.Label()
        Me.ReliabilityLabel = New System.Windows.Forms.Label()
        Me.SmartCaptionLabel = New System.Windows.Forms.Label()
        Me.CircularGauge1 = New DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge()
        Me.ArcScaleBackgroundLayerComponent3 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.ArcScaleComponent5 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent()
        Me.ArcScaleBackgroundLayerComponent4 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.ArcScaleEffectLayerComponent4 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleEffectLayerComponent()
        Me.ArcScaleNeedleComponent5 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent()
        Me.HDDCaption = New System.Windows.Forms.Label()
        Me.GaugeControl2 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.LinearGauge2 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearGauge()
        Me.LinearScaleBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleBackgroundLayerComponent()
        Me.LinearScaleComponent12 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent()
        Me.LinearScaleStateIndicatorComponent56 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent()
        Me.LinearScaleStateIndicatorComponent57 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent()
        Me.LinearScaleStateIndicatorComponent58 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent()
        Me.LinearScaleStateIndicatorComponent59 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent()
        Me.LinearScaleStateIndicatorComponent60 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent()
        Me.LinearScaleStateIndicatorComponent61 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent()
        Me.LinearScaleStateIndicatorComponent62 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent()
        Me.LinearScaleStateIndicatorComponent63 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent()
        Me.LinearScaleStateIndicatorComponent64 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent()
        Me.LinearScaleStateIndicatorComponent65 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent()
        Me.GaugeControl4 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.LinearGauge4 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearGauge()
        Me.LinearScaleBackgroundLayerComponent8 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleBackgroundLayerComponent()
        Me.LinearScaleComponent17 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent()
        Me.LinearScaleLevelComponent2 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleLevelComponent()
        Me.LinearScaleComponent18 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent()
        Me.SerialTextbox = New System.Windows.Forms.TextBox()
        Me.ModelLabel = New System.Windows.Forms.Label()
        Me.ModelNumberLabel = New System.Windows.Forms.Label()
        Me.ModelTextBox = New System.Windows.Forms.TextBox()
        Me.CapacityLabel = New System.Windows.Forms.Label()
        Me.CapacityTextBox = New System.Windows.Forms.TextBox()
        Me.FirmwareLabel = New System.Windows.Forms.Label()
        Me.FirmwareTextBox = New System.Windows.Forms.TextBox()
        Me.SerialNumberLabel = New System.Windows.Forms.Label()
        Me.SerialNumberTextBox = New System.Windows.Forms.TextBox()
        Me.TransferLabel = New System.Windows.Forms.Label()
        Me.TransferTextBox = New System.Windows.Forms.TextBox()
        Me.DriveLetterLabel = New System.Windows.Forms.Label()
        Me.DriveLetterTextBox = New System.Windows.Forms.TextBox()
        Me.ATAVersionLabel = New System.Windows.Forms.Label()
        Me.ATAVersionTextBox = New System.Windows.Forms.TextBox()
        Me.LastTestLabel = New System.Windows.Forms.Label()
        Me.LastTestTextBox = New System.Windows.Forms.TextBox()
        Me.BufferLabel = New System.Windows.Forms.Label()
        Me.BufferTextBox = New System.Windows.Forms.TextBox()
        Me.WorkedLabel = New System.Windows.Forms.Label()
        Me.WorkedTextBox = New System.Windows.Forms.TextBox()
        Me.FeaturesLabel = New System.Windows.Forms.Label()
        Me.FeaturesTextBox = New System.Windows.Forms.TextBox()
        Me.AtaTable = New DevExpress.XtraGrid.GridControl()
        Me.AtaTableView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.IdColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NameColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Cur = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MaxColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.WorstColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ThrColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RawColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DescrLabel = New System.Windows.Forms.Label()
        Me.TemperatureCaption = New System.Windows.Forms.Label()
        Me.TempLabel = New System.Windows.Forms.Label()
        Me.ReliabilityValueLabel = New System.Windows.Forms.Label()
        Me.GaugeControl1.SuspendLayout()
        CType(Me.CircularGauge1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleBackgroundLayerComponent3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleComponent5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleBackgroundLayerComponent4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleEffectLayerComponent4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleNeedleComponent5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearGauge2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleComponent12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleStateIndicatorComponent56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleStateIndicatorComponent57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleStateIndicatorComponent58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleStateIndicatorComponent59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleStateIndicatorComponent60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleStateIndicatorComponent61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleStateIndicatorComponent62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleStateIndicatorComponent63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleStateIndicatorComponent64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleStateIndicatorComponent65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearGauge4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleBackgroundLayerComponent8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleComponent17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleLevelComponent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleComponent18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AtaTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AtaTableView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(856, 18)
        '
        'GaugeControl1
        '
        Me.GaugeControl1.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl1.Controls.Add(Me.PerformanceValueLabel)
        Me.GaugeControl1.Controls.Add(Me.HDDInfoLabel)
        Me.GaugeControl1.Controls.Add(Me.ReliabilityLabel)
        Me.GaugeControl1.Controls.Add(Me.SmartCaptionLabel)
        Me.GaugeControl1.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.CircularGauge1})
        Me.GaugeControl1.Location = New System.Drawing.Point(1, 9)
        Me.GaugeControl1.Name = ""
        Me.GaugeControl1.Size = New System.Drawing.Size(260, 260)
        Me.GaugeControl1.TabIndex = 6
        '
        'PerformanceValueLabel
        '
        Me.PerformanceValueLabel.Location = New System.Drawing.Point(101, 178)
        Me.PerformanceValueLabel.Name = ""
        Me.PerformanceValueLabel.Size = New System.Drawing.Size(67, 17)
        Me.PerformanceValueLabel.TabIndex = 39
        Me.PerformanceValueLabel.Text = ""
        Me.PerformanceValueLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'HDDInfoLabel
        '
        Me.HDDInfoLabel.AutoSize = True
        Me.HDDInfoLabel.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.HDDInfoLabel.Location = New System.Drawing.Point(176, 196)
        Me.HDDInfoLabel.Name = ""
        Me.HDDInfoLabel.Size = New System.Drawing.Size(67, 13)
        Me.HDDInfoLabel.TabIndex = 10
        Me.HDDInfoLabel.Text = Localizator.Shared.Translate("Позиция", 1322)
        '
        'ReliabilityLabel
        '
        Me.ReliabilityLabel.AutoSize = True
        Me.ReliabilityLabel.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.ReliabilityLabel.Location = New System.Drawing.Point(43, 196)
        Me.ReliabilityLabel.Name = ""
        Me.ReliabilityLabel.Size = New System.Drawing.Size(38, 13)
        Me.ReliabilityLabel.TabIndex = 9
        Me.ReliabilityLabel.Text = Localizator.Shared.Translate("Надежность", 1323)
        '
        'SmartCaptionLabel
        '
        Me.SmartCaptionLabel.AutoSize = True
        Me.SmartCaptionLabel.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.SmartCaptionLabel.Location = New System.Drawing.Point(95, 48)
        Me.SmartCaptionLabel.Name = ""
        Me.SmartCaptionLabel.Size = New System.Drawing.Size(67, 13)
        Me.SmartCaptionLabel.TabIndex = 8
        Me.SmartCaptionLabel.Text = Localizator.Shared.Translate("Показатели S.M.A.R.T.", 1101)
        '
        'CircularGauge1
        '
        Me.CircularGauge1.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent() {Me.ArcScaleBackgroundLayerComponent3, Me.ArcScaleBackgroundLayerComponent4})
        Me.CircularGauge1.Bounds = New System.Drawing.Rectangle(6, 6, 248, 248)
        Me.CircularGauge1.EffectLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleEffectLayerComponent() {Me.ArcScaleEffectLayerComponent4})
        Me.CircularGauge1.Name = ""
        Me.CircularGauge1.Needles.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent() {Me.ArcScaleNeedleComponent5})
        Me.CircularGauge1.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent() {Me.ArcScaleComponent5})
        '
        'ArcScaleBackgroundLayerComponent3
        '
        Me.ArcScaleBackgroundLayerComponent3.ArcScale = Me.ArcScaleComponent5
        Me.ArcScaleBackgroundLayerComponent3.Name = "backgroundLayerComponent1"
        Me.ArcScaleBackgroundLayerComponent3.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 1.85!)
        Me.ArcScaleBackgroundLayerComponent3.ShapeType = CType(113, DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType)
        Me.ArcScaleBackgroundLayerComponent3.Size = New System.Drawing.SizeF(240.0!, 98.0!)
        Me.ArcScaleBackgroundLayerComponent3.ZOrder = 1000
        '
        'ArcScaleComponent5
        '
        Me.ArcScaleComponent5.AppearanceTickmarkText.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ArcScaleComponent5.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(125.0!, 250.0!)
        Me.ArcScaleComponent5.EndAngle = -49.0!
        Me.ArcScaleComponent5.MajorTickCount = 7
        Me.ArcScaleComponent5.MajorTickmark.FormatString = "{0:F0}"
        Me.ArcScaleComponent5.MajorTickmark.ShapeType = CType(33, DevExpress.XtraGauges.Core.Model.TickmarkShapeType)
        Me.ArcScaleComponent5.MajorTickmark.TextOffset = 23.0!
        Me.ArcScaleComponent5.MajorTickmark.TextOrientation = CType(3, DevExpress.XtraGauges.Core.Model.LabelOrientation)
        Me.ArcScaleComponent5.MaxValue = 100.0!
        Me.ArcScaleComponent5.MinorTickmark.ShapeType = CType(32, DevExpress.XtraGauges.Core.Model.TickmarkShapeType)
        Me.ArcScaleComponent5.Name = "arcScale3"
        Me.ArcScaleComponent5.RadiusX = 140.0!
        Me.ArcScaleComponent5.RadiusY = 140.0!
        Me.ArcScaleComponent5.StartAngle = -131.0!
        Me.ArcScaleComponent5.Value = 50.0!
        '
        'ArcScaleBackgroundLayerComponent4
        '
        Me.ArcScaleBackgroundLayerComponent4.ArcScale = Me.ArcScaleComponent5
        Me.ArcScaleBackgroundLayerComponent4.Name = "backgroundLayerComponent2"
        Me.ArcScaleBackgroundLayerComponent4.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 1.76!)
        Me.ArcScaleBackgroundLayerComponent4.ShapeType = CType(114, DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType)
        Me.ArcScaleBackgroundLayerComponent4.Size = New System.Drawing.SizeF(250.0!, 106.0!)
        Me.ArcScaleBackgroundLayerComponent4.ZOrder = -500
        '
        'ArcScaleEffectLayerComponent4
        '
        Me.ArcScaleEffectLayerComponent4.ArcScale = Me.ArcScaleComponent5
        Me.ArcScaleEffectLayerComponent4.Name = "effectLayerComponent2"
        Me.ArcScaleEffectLayerComponent4.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 2.6!)
        Me.ArcScaleEffectLayerComponent4.Shader = New DevExpress.XtraGauges.Core.Drawing.OpacityShader("Black")
        Me.ArcScaleEffectLayerComponent4.ShapeType = CType(20, DevExpress.XtraGauges.Core.Model.EffectLayerShapeType)
        Me.ArcScaleEffectLayerComponent4.Size = New System.Drawing.SizeF(236.0!, 70.0!)
        Me.ArcScaleEffectLayerComponent4.ZOrder = -1000
        '
        'ArcScaleNeedleComponent5
        '
        Me.ArcScaleNeedleComponent5.ArcScale = Me.ArcScaleComponent5
        Me.ArcScaleNeedleComponent5.EndOffset = -10.0!
        Me.ArcScaleNeedleComponent5.Name = "arcScaleNeedle1"
        Me.ArcScaleNeedleComponent5.ShapeType = CType(26, DevExpress.XtraGauges.Core.Model.NeedleShapeType)
        Me.ArcScaleNeedleComponent5.StartOffset = 110.0!
        Me.ArcScaleNeedleComponent5.ZOrder = -50
        '
        'HDDCaption
        '
        Me.HDDCaption.AutoSize = True
        Me.HDDCaption.Font = New System.Drawing.Font("", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.HDDCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HDDCaption.Location = New System.Drawing.Point(4, 19)
        Me.HDDCaption.Name = ""
        Me.HDDCaption.Size = New System.Drawing.Size(332, 33)
        Me.HDDCaption.TabIndex = 7
        Me.HDDCaption.Text = Localizator.Shared.Translate("Имя диска", 1324)
        '
        'GaugeControl2
        '
        Me.GaugeControl2.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl2.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.LinearGauge2})
        Me.GaugeControl2.Location = New System.Drawing.Point(10, 220)
        Me.GaugeControl2.Name = ""
        Me.GaugeControl2.Size = New System.Drawing.Size(102, 148)
        Me.GaugeControl2.TabIndex = 8
        '
        'LinearGauge2
        '
        Me.LinearGauge2.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleBackgroundLayerComponent() {Me.LinearScaleBackgroundLayerComponent1})
        Me.LinearGauge2.Bounds = New System.Drawing.Rectangle(6, 6, 90, 136)
        Me.LinearGauge2.Indicators.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleStateIndicatorComponent() {Me.LinearScaleStateIndicatorComponent56, Me.LinearScaleStateIndicatorComponent57, Me.LinearScaleStateIndicatorComponent58, Me.LinearScaleStateIndicatorComponent59, Me.LinearScaleStateIndicatorComponent60, Me.LinearScaleStateIndicatorComponent61, Me.LinearScaleStateIndicatorComponent62, Me.LinearScaleStateIndicatorComponent63, Me.LinearScaleStateIndicatorComponent64, Me.LinearScaleStateIndicatorComponent65})
        Me.LinearGauge2.Name = ""
        Me.LinearGauge2.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent() {Me.LinearScaleComponent12})
        '
        'LinearScaleBackgroundLayerComponent1
        '
        Me.LinearScaleBackgroundLayerComponent1.LinearScale = Me.LinearScaleComponent12
        Me.LinearScaleBackgroundLayerComponent1.Name = "backgroundLayerComponent3"
        Me.LinearScaleBackgroundLayerComponent1.ScaleEndPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 0.1!)
        Me.LinearScaleBackgroundLayerComponent1.ScaleStartPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 0.9!)
        Me.LinearScaleBackgroundLayerComponent1.ShapeType = CType(12, DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType)
        Me.LinearScaleBackgroundLayerComponent1.ZOrder = 1000
        '
        'LinearScaleComponent12
        '
        Me.LinearScaleComponent12.AppearanceTickmarkText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Black")
        Me.LinearScaleComponent12.EndPoint = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 225.0!)
        Label9.AppearanceText.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold)
        Label9.AppearanceText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("")
        Label9.FormatString = "{0:F0}"
        Label9.Name = ""
        Label9.Position = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 125.0!)
        Label9.Size = New System.Drawing.SizeF(100.0!, 30.0!)
        Label9.Text = ""
        Label9.TextOrientation = CType(3, DevExpress.XtraGauges.Core.Model.LabelOrientation)
        Me.LinearScaleComponent12.Labels.AddRange(New DevExpress.XtraGauges.Core.Model.ILabel() {Label9})
        Me.LinearScaleComponent12.MajorTickCount = 2
        Me.LinearScaleComponent12.MajorTickmark.FormatString = ""
        Me.LinearScaleComponent12.MajorTickmark.ShapeOffset = -20.0!
        Me.LinearScaleComponent12.MajorTickmark.ShapeType = CType(69, DevExpress.XtraGauges.Core.Model.TickmarkShapeType)
        Me.LinearScaleComponent12.MajorTickmark.ShowText = False
        Me.LinearScaleComponent12.MajorTickmark.ShowTick = False
        Me.LinearScaleComponent12.MajorTickmark.TextOffset = -32.0!
        Me.LinearScaleComponent12.MaxValue = 100.0!
        Me.LinearScaleComponent12.MinorTickCount = 0
        Me.LinearScaleComponent12.MinorTickmark.ShapeOffset = -14.0!
        Me.LinearScaleComponent12.MinorTickmark.ShapeType = CType(70, DevExpress.XtraGauges.Core.Model.TickmarkShapeType)
        Me.LinearScaleComponent12.MinorTickmark.ShowTick = False
        Me.LinearScaleComponent12.Name = ""
        Me.LinearScaleComponent12.StartPoint = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 25.0!)
        Me.LinearScaleComponent12.Value = 85.0!
        '
        'LinearScaleStateIndicatorComponent56
        '
        Me.LinearScaleStateIndicatorComponent56.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 225.0!)
        Me.LinearScaleStateIndicatorComponent56.IndicatorScale = Me.LinearScaleComponent12
        Me.LinearScaleStateIndicatorComponent56.Name = "excellentIndicator"
        Me.LinearScaleStateIndicatorComponent56.Size = New System.Drawing.SizeF(58.5702!, 18.94918!)
        StateIndicatorState1.IntervalLength = 100.0!
        StateIndicatorState1.Name = "excellentState"
        StateIndicatorState1.ShapeType = CType(65, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        StateIndicatorState1.StartValue = 0.01!
        StateIndicatorState13.IntervalLength = 0.0!
        StateIndicatorState13.Name = "undefinedState1"
        StateIndicatorState13.ShapeType = CType(63, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        Me.LinearScaleStateIndicatorComponent56.States.AddRange(New DevExpress.XtraGauges.Core.Model.IIndicatorState() {StateIndicatorState1, StateIndicatorState13})
        Me.LinearScaleStateIndicatorComponent56.ZOrder = 100
        '
        'LinearScaleStateIndicatorComponent57
        '
        Me.LinearScaleStateIndicatorComponent57.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 202.7778!)
        Me.LinearScaleStateIndicatorComponent57.IndicatorScale = Me.LinearScaleComponent12
        Me.LinearScaleStateIndicatorComponent57.Name = "goodIndicator"
        Me.LinearScaleStateIndicatorComponent57.Size = New System.Drawing.SizeF(58.5702!, 18.94918!)
        StateIndicatorState2.IntervalLength = 90.0!
        StateIndicatorState2.Name = "goodState"
        StateIndicatorState2.ShapeType = CType(65, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        StateIndicatorState2.StartValue = 10.0!
        StateIndicatorState14.IntervalLength = 10.0!
        StateIndicatorState14.Name = "undefinedState2"
        StateIndicatorState14.ShapeType = CType(63, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        Me.LinearScaleStateIndicatorComponent57.States.AddRange(New DevExpress.XtraGauges.Core.Model.IIndicatorState() {StateIndicatorState2, StateIndicatorState14})
        Me.LinearScaleStateIndicatorComponent57.ZOrder = 99
        '
        'LinearScaleStateIndicatorComponent58
        '
        Me.LinearScaleStateIndicatorComponent58.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 180.5556!)
        Me.LinearScaleStateIndicatorComponent58.IndicatorScale = Me.LinearScaleComponent12
        Me.LinearScaleStateIndicatorComponent58.Name = "undefined3Indicator"
        Me.LinearScaleStateIndicatorComponent58.Size = New System.Drawing.SizeF(58.5702!, 18.94918!)
        StateIndicatorState3.IntervalLength = 80.0!
        StateIndicatorState3.Name = "undefined3State1"
        StateIndicatorState3.ShapeType = CType(65, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        StateIndicatorState3.StartValue = 20.0!
        StateIndicatorState15.IntervalLength = 20.0!
        StateIndicatorState15.Name = "undefined3State2"
        StateIndicatorState15.ShapeType = CType(63, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        Me.LinearScaleStateIndicatorComponent58.States.AddRange(New DevExpress.XtraGauges.Core.Model.IIndicatorState() {StateIndicatorState3, StateIndicatorState15})
        Me.LinearScaleStateIndicatorComponent58.ZOrder = 98
        '
        'LinearScaleStateIndicatorComponent59
        '
        Me.LinearScaleStateIndicatorComponent59.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 158.3333!)
        Me.LinearScaleStateIndicatorComponent59.IndicatorScale = Me.LinearScaleComponent12
        Me.LinearScaleStateIndicatorComponent59.Name = "undefined4Indicator"
        Me.LinearScaleStateIndicatorComponent59.Size = New System.Drawing.SizeF(58.5702!, 18.94918!)
        StateIndicatorState4.IntervalLength = 70.0!
        StateIndicatorState4.Name = "undefined4State1"
        StateIndicatorState4.ShapeType = CType(66, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        StateIndicatorState4.StartValue = 30.0!
        StateIndicatorState16.IntervalLength = 30.0!
        StateIndicatorState16.Name = "undefined4State2"
        StateIndicatorState16.ShapeType = CType(63, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        Me.LinearScaleStateIndicatorComponent59.States.AddRange(New DevExpress.XtraGauges.Core.Model.IIndicatorState() {StateIndicatorState4, StateIndicatorState16})
        Me.LinearScaleStateIndicatorComponent59.ZOrder = 97
        '
        'LinearScaleStateIndicatorComponent60
        '
        Me.LinearScaleStateIndicatorComponent60.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 136.1111!)
        Me.LinearScaleStateIndicatorComponent60.IndicatorScale = Me.LinearScaleComponent12
        Me.LinearScaleStateIndicatorComponent60.Name = "undefined5Indicator"
        Me.LinearScaleStateIndicatorComponent60.Size = New System.Drawing.SizeF(58.5702!, 18.94918!)
        StateIndicatorState5.IntervalLength = 60.0!
        StateIndicatorState5.Name = "undefined5State1"
        StateIndicatorState5.ShapeType = CType(66, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        StateIndicatorState5.StartValue = 40.0!
        StateIndicatorState17.IntervalLength = 40.0!
        StateIndicatorState17.Name = "undefined5State2"
        StateIndicatorState17.ShapeType = CType(63, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        Me.LinearScaleStateIndicatorComponent60.States.AddRange(New DevExpress.XtraGauges.Core.Model.IIndicatorState() {StateIndicatorState5, StateIndicatorState17})
        Me.LinearScaleStateIndicatorComponent60.ZOrder = 96
        '
        'LinearScaleStateIndicatorComponent61
        '
        Me.LinearScaleStateIndicatorComponent61.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 113.8889!)
        Me.LinearScaleStateIndicatorComponent61.IndicatorScale = Me.LinearScaleComponent12
        Me.LinearScaleStateIndicatorComponent61.Name = "undefined6Indicator"
        Me.LinearScaleStateIndicatorComponent61.Size = New System.Drawing.SizeF(58.5702!, 18.94918!)
        StateIndicatorState6.IntervalLength = 50.0!
        StateIndicatorState6.Name = "undefined6State1"
        StateIndicatorState6.ShapeType = CType(66, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        StateIndicatorState6.StartValue = 50.0!
        StateIndicatorState18.IntervalLength = 50.0!
        StateIndicatorState18.Name = "undefined6State2"
        StateIndicatorState18.ShapeType = CType(63, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        Me.LinearScaleStateIndicatorComponent61.States.AddRange(New DevExpress.XtraGauges.Core.Model.IIndicatorState() {StateIndicatorState6, StateIndicatorState18})
        Me.LinearScaleStateIndicatorComponent61.ZOrder = 95
        '
        'LinearScaleStateIndicatorComponent62
        '
        Me.LinearScaleStateIndicatorComponent62.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 91.66667!)
        Me.LinearScaleStateIndicatorComponent62.IndicatorScale = Me.LinearScaleComponent12
        Me.LinearScaleStateIndicatorComponent62.Name = "undefined7Indicator"
        Me.LinearScaleStateIndicatorComponent62.Size = New System.Drawing.SizeF(58.5702!, 18.94918!)
        StateIndicatorState7.IntervalLength = 40.0!
        StateIndicatorState7.Name = "undefined7State1"
        StateIndicatorState7.ShapeType = CType(67, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        StateIndicatorState7.StartValue = 60.0!
        StateIndicatorState19.IntervalLength = 60.0!
        StateIndicatorState19.Name = "undefined7State2"
        StateIndicatorState19.ShapeType = CType(63, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        Me.LinearScaleStateIndicatorComponent62.States.AddRange(New DevExpress.XtraGauges.Core.Model.IIndicatorState() {StateIndicatorState7, StateIndicatorState19})
        Me.LinearScaleStateIndicatorComponent62.ZOrder = 94
        '
        'LinearScaleStateIndicatorComponent63
        '
        Me.LinearScaleStateIndicatorComponent63.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 69.44444!)
        Me.LinearScaleStateIndicatorComponent63.IndicatorScale = Me.LinearScaleComponent12
        Me.LinearScaleStateIndicatorComponent63.Name = "undefined8Indicator"
        Me.LinearScaleStateIndicatorComponent63.Size = New System.Drawing.SizeF(58.5702!, 18.94918!)
        StateIndicatorState8.IntervalLength = 30.0!
        StateIndicatorState8.Name = "undefined8State1"
        StateIndicatorState8.ShapeType = CType(67, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        StateIndicatorState8.StartValue = 70.0!
        StateIndicatorState20.IntervalLength = 70.0!
        StateIndicatorState20.Name = "undefined8State2"
        StateIndicatorState20.ShapeType = CType(63, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        Me.LinearScaleStateIndicatorComponent63.States.AddRange(New DevExpress.XtraGauges.Core.Model.IIndicatorState() {StateIndicatorState8, StateIndicatorState20})
        Me.LinearScaleStateIndicatorComponent63.ZOrder = 93
        '
        'LinearScaleStateIndicatorComponent64
        '
        Me.LinearScaleStateIndicatorComponent64.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 47.22222!)
        Me.LinearScaleStateIndicatorComponent64.IndicatorScale = Me.LinearScaleComponent12
        Me.LinearScaleStateIndicatorComponent64.Name = "undefined9Indicator"
        Me.LinearScaleStateIndicatorComponent64.Size = New System.Drawing.SizeF(58.5702!, 18.94918!)
        StateIndicatorState9.IntervalLength = 20.0!
        StateIndicatorState9.Name = "undefined9State1"
        StateIndicatorState9.ShapeType = CType(67, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        StateIndicatorState9.StartValue = 80.0!
        StateIndicatorState21.IntervalLength = 80.0!
        StateIndicatorState21.Name = "undefined9State2"
        StateIndicatorState21.ShapeType = CType(63, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        Me.LinearScaleStateIndicatorComponent64.States.AddRange(New DevExpress.XtraGauges.Core.Model.IIndicatorState() {StateIndicatorState9, StateIndicatorState21})
        Me.LinearScaleStateIndicatorComponent64.ZOrder = 92
        '
        'LinearScaleStateIndicatorComponent65
        '
        Me.LinearScaleStateIndicatorComponent65.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 25.0!)
        Me.LinearScaleStateIndicatorComponent65.IndicatorScale = Me.LinearScaleComponent12
        Me.LinearScaleStateIndicatorComponent65.Name = "undefined10Indicator"
        Me.LinearScaleStateIndicatorComponent65.Size = New System.Drawing.SizeF(58.5702!, 18.94918!)
        StateIndicatorState10.IntervalLength = 10.0!
        StateIndicatorState10.Name = "undefined10State1"
        StateIndicatorState10.ShapeType = CType(67, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        StateIndicatorState10.StartValue = 90.0!
        StateIndicatorState22.IntervalLength = 90.0!
        StateIndicatorState22.Name = "undefined10State2"
        StateIndicatorState22.ShapeType = CType(63, DevExpress.XtraGauges.Core.Model.StateIndicatorShapeType)
        Me.LinearScaleStateIndicatorComponent65.States.AddRange(New DevExpress.XtraGauges.Core.Model.IIndicatorState() {StateIndicatorState10, StateIndicatorState22})
        Me.LinearScaleStateIndicatorComponent65.ZOrder = 91
        '
        'GaugeControl4
        '
        Me.GaugeControl4.AutoLayout = False
        Me.GaugeControl4.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl4.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.LinearGauge4})
        Me.GaugeControl4.Location = New System.Drawing.Point(159, 220)
        Me.GaugeControl4.Name = ""
        Me.GaugeControl4.Size = New System.Drawing.Size(102, 148)
        Me.GaugeControl4.TabIndex = 9
        '
        'LinearGauge4
        '
        Me.LinearGauge4.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleBackgroundLayerComponent() {Me.LinearScaleBackgroundLayerComponent8})
        Me.LinearGauge4.Bounds = New System.Drawing.Rectangle(6, 6, 90, 140)
        Me.LinearGauge4.Levels.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleLevelComponent() {Me.LinearScaleLevelComponent2})
        Me.LinearGauge4.Name = ""
        Me.LinearGauge4.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent() {Me.LinearScaleComponent17, Me.LinearScaleComponent18})
        '
        'LinearScaleBackgroundLayerComponent8
        '
        Me.LinearScaleBackgroundLayerComponent8.LinearScale = Me.LinearScaleComponent17
        Me.LinearScaleBackgroundLayerComponent8.Name = "backgroundLayerComponent3"
        Me.LinearScaleBackgroundLayerComponent8.ScaleEndPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5075!, 0.08!)
        Me.LinearScaleBackgroundLayerComponent8.ScaleStartPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5075!, 0.92!)
        Me.LinearScaleBackgroundLayerComponent8.ShapeType = CType(9, DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType)
        Me.LinearScaleBackgroundLayerComponent8.ZOrder = 1000
        '
        'LinearScaleComponent17
        '
        Me.LinearScaleComponent17.AppearanceTickmarkText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Black")
        Me.LinearScaleComponent17.EndPoint = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 20.0!)
        Me.LinearScaleComponent17.MajorTickCount = 6
        Me.LinearScaleComponent17.MajorTickmark.FormatString = "{0:F0}"
        Me.LinearScaleComponent17.MajorTickmark.ShapeOffset = 6.0!
        Me.LinearScaleComponent17.MajorTickmark.ShapeType = CType(96, DevExpress.XtraGauges.Core.Model.TickmarkShapeType)
        Me.LinearScaleComponent17.MajorTickmark.TextOffset = 35.0!
        Me.LinearScaleComponent17.MaxValue = 212.0!
        Me.LinearScaleComponent17.MinorTickCount = 4
        Me.LinearScaleComponent17.MinorTickmark.ShapeOffset = 6.0!
        Me.LinearScaleComponent17.MinorTickmark.ShapeType = CType(95, DevExpress.XtraGauges.Core.Model.TickmarkShapeType)
        Me.LinearScaleComponent17.MinValue = 32.0!
        Me.LinearScaleComponent17.Name = "linearScale10"
        Me.LinearScaleComponent17.StartPoint = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 230.0!)
        Me.LinearScaleComponent17.Value = 32.0!
        '
        'LinearScaleLevelComponent2
        '
        Me.LinearScaleLevelComponent2.LinearScale = Me.LinearScaleComponent18
        Me.LinearScaleLevelComponent2.Name = "scaleLevelComponent2"
        Me.LinearScaleLevelComponent2.ShapeType = CType(1, DevExpress.XtraGauges.Core.Model.LevelShapeSetType)
        Me.LinearScaleLevelComponent2.ZOrder = -50
        '
        'LinearScaleComponent18
        '
        Me.LinearScaleComponent18.AppearanceTickmarkText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Black")
        Me.LinearScaleComponent18.EndPoint = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 20.0!)
        Me.LinearScaleComponent18.MajorTickCount = 6
        Me.LinearScaleComponent18.MajorTickmark.FormatString = "{0:F0}"
        Me.LinearScaleComponent18.MajorTickmark.ShapeOffset = -18.0!
        Me.LinearScaleComponent18.MajorTickmark.ShapeType = CType(97, DevExpress.XtraGauges.Core.Model.TickmarkShapeType)
        Me.LinearScaleComponent18.MajorTickmark.TextOffset = -32.0!
        Me.LinearScaleComponent18.MaxValue = 100.0!
        Me.LinearScaleComponent18.MinorTickCount = 4
        Me.LinearScaleComponent18.MinorTickmark.ShapeOffset = -12.0!
        Me.LinearScaleComponent18.MinorTickmark.ShapeType = CType(98, DevExpress.XtraGauges.Core.Model.TickmarkShapeType)
        Me.LinearScaleComponent18.Name = "linearScale9"
        Me.LinearScaleComponent18.StartPoint = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 230.0!)
        Me.LinearScaleComponent18.Value = 30.0!
        '
        'SerialTextbox
        '
        Me.SerialTextbox.Location = New System.Drawing.Point(359, 57)
        Me.SerialTextbox.Name = ""
        Me.SerialTextbox.ReadOnly = True
        Me.SerialTextbox.Size = New System.Drawing.Size(193, 20)
        Me.SerialTextbox.TabIndex = 10
        Me.SerialTextbox.Text = Localizator.Shared.Translate("", 1325)
        Me.SerialTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ModelLabel
        '
        Me.ModelLabel.Location = New System.Drawing.Point(267, 57)
        Me.ModelLabel.Name = ""
        Me.ModelLabel.Size = New System.Drawing.Size(86, 20)
        Me.ModelLabel.TabIndex = 11
        Me.ModelLabel.Text = Localizator.Shared.Translate("Серийный номер", 1326)
        Me.ModelLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ModelNumberLabel
        '
        Me.ModelNumberLabel.Location = New System.Drawing.Point(267, 83)
        Me.ModelNumberLabel.Name = ""
        Me.ModelNumberLabel.Size = New System.Drawing.Size(86, 20)
        Me.ModelNumberLabel.TabIndex = 13
        Me.ModelNumberLabel.Text = Localizator.Shared.Translate("Модель диска", 1327)
        Me.ModelNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ModelTextBox
        '
        Me.ModelTextBox.Location = New System.Drawing.Point(359, 83)
        Me.ModelTextBox.Name = ""
        Me.ModelTextBox.ReadOnly = True
        Me.ModelTextBox.Size = New System.Drawing.Size(193, 20)
        Me.ModelTextBox.TabIndex = 12
        Me.ModelTextBox.Text = Localizator.Shared.Translate("", 1325)
        Me.ModelTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CapacityLabel
        '
        Me.CapacityLabel.Location = New System.Drawing.Point(267, 109)
        Me.CapacityLabel.Name = ""
        Me.CapacityLabel.Size = New System.Drawing.Size(86, 20)
        Me.CapacityLabel.TabIndex = 15
        Me.CapacityLabel.Text = Localizator.Shared.Translate("Объем", 1328)
        Me.CapacityLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CapacityTextBox
        '
        Me.CapacityTextBox.Location = New System.Drawing.Point(359, 109)
        Me.CapacityTextBox.Name = ""
        Me.CapacityTextBox.ReadOnly = True
        Me.CapacityTextBox.Size = New System.Drawing.Size(193, 20)
        Me.CapacityTextBox.TabIndex = 14
        Me.CapacityTextBox.Text = Localizator.Shared.Translate("", 1325)
        Me.CapacityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FirmwareLabel
        '
        Me.FirmwareLabel.Location = New System.Drawing.Point(267, 135)
        Me.FirmwareLabel.Name = ""
        Me.FirmwareLabel.Size = New System.Drawing.Size(86, 20)
        Me.FirmwareLabel.TabIndex = 17
        Me.FirmwareLabel.Text = Localizator.Shared.Translate("Микропрограммное обеспечение", 1329)
        Me.FirmwareLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FirmwareTextBox
        '
        Me.FirmwareTextBox.Location = New System.Drawing.Point(359, 135)
        Me.FirmwareTextBox.Name = ""
        Me.FirmwareTextBox.ReadOnly = True
        Me.FirmwareTextBox.Size = New System.Drawing.Size(193, 20)
        Me.FirmwareTextBox.TabIndex = 16
        Me.FirmwareTextBox.Text = Localizator.Shared.Translate("", 1325)
        Me.FirmwareTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SerialNumberLabel
        '
        Me.SerialNumberLabel.Location = New System.Drawing.Point(267, 161)
        Me.SerialNumberLabel.Name = ""
        Me.SerialNumberLabel.Size = New System.Drawing.Size(86, 20)
        Me.SerialNumberLabel.TabIndex = 19
        Me.SerialNumberLabel.Text = Localizator.Shared.Translate("Серийный номер", 1330)
        Me.SerialNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SerialNumberTextBox
        '
        Me.SerialNumberTextBox.Location = New System.Drawing.Point(359, 161)
        Me.SerialNumberTextBox.Name = ""
        Me.SerialNumberTextBox.ReadOnly = True
        Me.SerialNumberTextBox.Size = New System.Drawing.Size(193, 20)
        Me.SerialNumberTextBox.TabIndex = 18
        Me.SerialNumberTextBox.Text = Localizator.Shared.Translate("", 1325)
        Me.SerialNumberTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TransferLabel
        '
        Me.TransferLabel.Location = New System.Drawing.Point(267, 187)
        Me.TransferLabel.Name = ""
        Me.TransferLabel.Size = New System.Drawing.Size(86, 20)
        Me.TransferLabel.TabIndex = 21
        Me.TransferLabel.Text = Localizator.Shared.Translate("Режим передачи", 1331)
        Me.TransferLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TransferTextBox
        '
        Me.TransferTextBox.Location = New System.Drawing.Point(359, 187)
        Me.TransferTextBox.Name = ""
        Me.TransferTextBox.ReadOnly = True
        Me.TransferTextBox.Size = New System.Drawing.Size(193, 20)
        Me.TransferTextBox.TabIndex = 20
        Me.TransferTextBox.Text = Localizator.Shared.Translate("", 1325)
        Me.TransferTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DriveLetterLabel
        '
        Me.DriveLetterLabel.Location = New System.Drawing.Point(267, 213)
        Me.DriveLetterLabel.Name = ""
        Me.DriveLetterLabel.Size = New System.Drawing.Size(86, 20)
        Me.DriveLetterLabel.TabIndex = 23
        Me.DriveLetterLabel.Text = Localizator.Shared.Translate("Буквы разделов", 1332)
        Me.DriveLetterLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DriveLetterTextBox
        '
        Me.DriveLetterTextBox.Location = New System.Drawing.Point(359, 213)
        Me.DriveLetterTextBox.Name = ""
        Me.DriveLetterTextBox.ReadOnly = True
        Me.DriveLetterTextBox.Size = New System.Drawing.Size(193, 20)
        Me.DriveLetterTextBox.TabIndex = 22
        Me.DriveLetterTextBox.Text = Localizator.Shared.Translate("", 1325)
        Me.DriveLetterTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ATAVersionLabel
        '
        Me.ATAVersionLabel.Location = New System.Drawing.Point(267, 239)
        Me.ATAVersionLabel.Name = ""
        Me.ATAVersionLabel.Size = New System.Drawing.Size(86, 20)
        Me.ATAVersionLabel.TabIndex = 25
        Me.ATAVersionLabel.Text = Localizator.Shared.Translate("Версии ATA & ATAPI", 1333)
        Me.ATAVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ATAVersionTextBox
        '
        Me.ATAVersionTextBox.Location = New System.Drawing.Point(359, 239)
        Me.ATAVersionTextBox.Name = ""
        Me.ATAVersionTextBox.ReadOnly = True
        Me.ATAVersionTextBox.Size = New System.Drawing.Size(193, 20)
        Me.ATAVersionTextBox.TabIndex = 24
        Me.ATAVersionTextBox.Text = Localizator.Shared.Translate("", 1325)
        Me.ATAVersionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LastTestLabel
        '
        Me.LastTestLabel.Location = New System.Drawing.Point(267, 265)
        Me.LastTestLabel.Name = ""
        Me.LastTestLabel.Size = New System.Drawing.Size(86, 20)
        Me.LastTestLabel.TabIndex = 27
        Me.LastTestLabel.Text = Localizator.Shared.Translate("Последнее тестирование", 1334)
        Me.LastTestLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LastTestTextBox
        '
        Me.LastTestTextBox.Location = New System.Drawing.Point(359, 265)
        Me.LastTestTextBox.Name = ""
        Me.LastTestTextBox.ReadOnly = True
        Me.LastTestTextBox.Size = New System.Drawing.Size(193, 20)
        Me.LastTestTextBox.TabIndex = 26
        Me.LastTestTextBox.Text = Localizator.Shared.Translate("", 1325)
        Me.LastTestTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BufferLabel
        '
        Me.BufferLabel.Location = New System.Drawing.Point(267, 291)
        Me.BufferLabel.Name = ""
        Me.BufferLabel.Size = New System.Drawing.Size(86, 20)
        Me.BufferLabel.TabIndex = 29
        Me.BufferLabel.Text = Localizator.Shared.Translate("Размер буфера", 1335)
        Me.BufferLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BufferTextBox
        '
        Me.BufferTextBox.Location = New System.Drawing.Point(359, 291)
        Me.BufferTextBox.Name = ""
        Me.BufferTextBox.ReadOnly = True
        Me.BufferTextBox.Size = New System.Drawing.Size(193, 20)
        Me.BufferTextBox.TabIndex = 28
        Me.BufferTextBox.Text = Localizator.Shared.Translate("", 1325)
        Me.BufferTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'WorkedLabel
        '
        Me.WorkedLabel.Location = New System.Drawing.Point(267, 317)
        Me.WorkedLabel.Name = ""
        Me.WorkedLabel.Size = New System.Drawing.Size(86, 20)
        Me.WorkedLabel.TabIndex = 31
        Me.WorkedLabel.Text = Localizator.Shared.Translate("Наработка", 1336)
        Me.WorkedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WorkedTextBox
        '
        Me.WorkedTextBox.Location = New System.Drawing.Point(359, 317)
        Me.WorkedTextBox.Name = ""
        Me.WorkedTextBox.ReadOnly = True
        Me.WorkedTextBox.Size = New System.Drawing.Size(193, 20)
        Me.WorkedTextBox.TabIndex = 30
        Me.WorkedTextBox.Text = Localizator.Shared.Translate("", 1325)
        Me.WorkedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FeaturesLabel
        '
        Me.FeaturesLabel.Location = New System.Drawing.Point(267, 343)
        Me.FeaturesLabel.Name = ""
        Me.FeaturesLabel.Size = New System.Drawing.Size(86, 20)
        Me.FeaturesLabel.TabIndex = 33
        Me.FeaturesLabel.Text = Localizator.Shared.Translate("Возможности", 1337)
        Me.FeaturesLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FeaturesTextBox
        '
        Me.FeaturesTextBox.Location = New System.Drawing.Point(359, 343)
        Me.FeaturesTextBox.Name = ""
        Me.FeaturesTextBox.ReadOnly = True
        Me.FeaturesTextBox.Size = New System.Drawing.Size(193, 20)
        Me.FeaturesTextBox.TabIndex = 32
        Me.FeaturesTextBox.Text = Localizator.Shared.Translate("", 1325)
        Me.FeaturesTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AtaTable
        '
        Me.AtaTable.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.AtaTable.Location = New System.Drawing.Point(558, 57)
        Me.AtaTable.LookAndFeel.SkinName = ""
        Me.AtaTable.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AtaTable.MainView = Me.AtaTableView
        Me.AtaTable.Name = ""
        Me.AtaTable.Size = New System.Drawing.Size(295, 381)
        Me.AtaTable.TabIndex = 34
        Me.AtaTable.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.AtaTableView})
        AddHandler Me.AtaTable.KeyPress, AddressOf Me.AtaTableView_KeyPress
        AddHandler Me.AtaTable.Click, AddressOf Me.AtaTableView_Click
        '
        'AtaTableView
        '
        Me.AtaTableView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.AtaTableView.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(132, 171, 228)
        Me.AtaTableView.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.AtaTableView.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.AtaTableView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.AtaTableView.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.AtaTableView.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.AtaTableView.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(247, 251, 255)
        Me.AtaTableView.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(154, 190, 243)
        Me.AtaTableView.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(247, 251, 255)
        Me.AtaTableView.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.AtaTableView.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.AtaTableView.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.AtaTableView.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.AtaTableView.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.AtaTableView.Appearance.Empty.Options.UseBackColor = True
        Me.AtaTableView.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(231, 242, 254)
        Me.AtaTableView.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.EvenRow.Options.UseBackColor = True
        Me.AtaTableView.Appearance.EvenRow.Options.UseForeColor = True
        Me.AtaTableView.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.AtaTableView.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(132, 171, 228)
        Me.AtaTableView.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.AtaTableView.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.AtaTableView.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.AtaTableView.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.AtaTableView.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.AtaTableView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(62, 109, 185)
        Me.AtaTableView.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.AtaTableView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.AtaTableView.Appearance.FilterPanel.Options.UseForeColor = True
        Me.AtaTableView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(59, 97, 156)
        Me.AtaTableView.Appearance.FixedLine.Options.UseBackColor = True
        Me.AtaTableView.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.AtaTableView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.AtaTableView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.AtaTableView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(49, 106, 197)
        Me.AtaTableView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.AtaTableView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.AtaTableView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.AtaTableView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.AtaTableView.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(132, 171, 228)
        Me.AtaTableView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.AtaTableView.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.AtaTableView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.AtaTableView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.AtaTableView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.AtaTableView.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.AtaTableView.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.AtaTableView.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.GroupButton.Options.UseBackColor = True
        Me.AtaTableView.Appearance.GroupButton.Options.UseBorderColor = True
        Me.AtaTableView.Appearance.GroupButton.Options.UseForeColor = True
        Me.AtaTableView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.AtaTableView.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.AtaTableView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.AtaTableView.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.AtaTableView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.AtaTableView.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(62, 109, 185)
        Me.AtaTableView.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.AtaTableView.Appearance.GroupPanel.Options.UseBackColor = True
        Me.AtaTableView.Appearance.GroupPanel.Options.UseForeColor = True
        Me.AtaTableView.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.AtaTableView.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.AtaTableView.Appearance.GroupRow.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Bold)
        Me.AtaTableView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.GroupRow.Options.UseBackColor = True
        Me.AtaTableView.Appearance.GroupRow.Options.UseBorderColor = True
        Me.AtaTableView.Appearance.GroupRow.Options.UseFont = True
        Me.AtaTableView.Appearance.GroupRow.Options.UseForeColor = True
        Me.AtaTableView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.AtaTableView.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(132, 171, 228)
        Me.AtaTableView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.AtaTableView.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.AtaTableView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.AtaTableView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.AtaTableView.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.AtaTableView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(106, 153, 228)
        Me.AtaTableView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(208, 224, 251)
        Me.AtaTableView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.AtaTableView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.AtaTableView.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(99, 127, 196)
        Me.AtaTableView.Appearance.HorzLine.Options.UseBackColor = True
        Me.AtaTableView.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.AtaTableView.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.OddRow.Options.UseBackColor = True
        Me.AtaTableView.Appearance.OddRow.Options.UseForeColor = True
        Me.AtaTableView.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(249, 252, 255)
        Me.AtaTableView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(88, 129, 185)
        Me.AtaTableView.Appearance.Preview.Options.UseBackColor = True
        Me.AtaTableView.Appearance.Preview.Options.UseForeColor = True
        Me.AtaTableView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.AtaTableView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.AtaTableView.Appearance.Row.Options.UseBackColor = True
        Me.AtaTableView.Appearance.Row.Options.UseForeColor = True
        Me.AtaTableView.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.AtaTableView.Appearance.RowSeparator.Options.UseBackColor = True
        Me.AtaTableView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(69, 126, 217)
        Me.AtaTableView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.AtaTableView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.AtaTableView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.AtaTableView.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(99, 127, 196)
        Me.AtaTableView.Appearance.VertLine.Options.UseBackColor = True
        Me.AtaTableView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.IdColumn, Me.NameColumn, Me.Cur, Me.MaxColumn, Me.WorstColumn, Me.ThrColumn, Me.RawColumn})
        Me.AtaTableView.FocusRectStyle = CType(1, DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle)
        Me.AtaTableView.GridControl = Me.AtaTable
        Me.AtaTableView.Name = ""
        Me.AtaTableView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.AtaTableView.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.AtaTableView.OptionsSelection.EnableAppearanceHideSelection = False
        Me.AtaTableView.OptionsSelection.UseIndicatorForSelection = False
        Me.AtaTableView.OptionsView.EnableAppearanceEvenRow = True
        Me.AtaTableView.OptionsView.EnableAppearanceOddRow = True
        Me.AtaTableView.OptionsView.ShowGroupPanel = False
        Me.AtaTableView.PaintStyleName = ""
        '
        'IdColumn
        '
        Me.IdColumn.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.IdColumn.AppearanceCell.Options.UseForeColor = True
        Me.IdColumn.AppearanceHeader.BorderColor = System.Drawing.Color.Transparent
        Me.IdColumn.AppearanceHeader.ForeColor = System.Drawing.Color.Navy
        Me.IdColumn.AppearanceHeader.Options.UseBorderColor = True
        Me.IdColumn.AppearanceHeader.Options.UseForeColor = True
        Me.IdColumn.Caption = Localizator.Shared.Translate("Атрибут", 1319)
        Me.IdColumn.FieldName = Localizator.Shared.Translate("Атрибут", 1319)
        Me.IdColumn.Name = Localizator.Shared.Translate("Id", 1319)
        Me.IdColumn.OptionsColumn.AllowEdit = False
        Me.IdColumn.OptionsColumn.FixedWidth = True
        Me.IdColumn.OptionsColumn.ReadOnly = True
        Me.IdColumn.OptionsFilter.AllowAutoFilter = False
        Me.IdColumn.OptionsFilter.AllowFilter = False
        Me.IdColumn.OptionsFilter.ImmediateUpdateAutoFilter = False
        Me.IdColumn.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.IdColumn.Visible = True
        Me.IdColumn.VisibleIndex = 0
        Me.IdColumn.Width = 33
        '
        'NameColumn
        '
        Me.NameColumn.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.NameColumn.AppearanceCell.Options.UseForeColor = True
        Me.NameColumn.AppearanceHeader.BorderColor = System.Drawing.Color.Transparent
        Me.NameColumn.AppearanceHeader.ForeColor = System.Drawing.Color.Navy
        Me.NameColumn.AppearanceHeader.Options.UseBorderColor = True
        Me.NameColumn.AppearanceHeader.Options.UseForeColor = True
        Me.NameColumn.Caption = Localizator.Shared.Translate("Значение", 1251)
        Me.NameColumn.FieldName = ""
        Me.NameColumn.Name = ""
        Me.NameColumn.OptionsColumn.AllowEdit = False
        Me.NameColumn.OptionsColumn.FixedWidth = True
        Me.NameColumn.OptionsColumn.ReadOnly = True
        Me.NameColumn.OptionsFilter.AllowAutoFilter = False
        Me.NameColumn.OptionsFilter.AllowFilter = False
        Me.NameColumn.OptionsFilter.ImmediateUpdateAutoFilter = False
        Me.NameColumn.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.NameColumn.Visible = True
        Me.NameColumn.VisibleIndex = 1
        Me.NameColumn.Width = 250
        '
        'Cur
        '
        Me.Cur.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.Cur.AppearanceCell.Options.UseForeColor = True
        Me.Cur.AppearanceHeader.BorderColor = System.Drawing.Color.Transparent
        Me.Cur.AppearanceHeader.ForeColor = System.Drawing.Color.Navy
        Me.Cur.AppearanceHeader.Options.UseBorderColor = True
        Me.Cur.AppearanceHeader.Options.UseForeColor = True
        Me.Cur.Caption = Localizator.Shared.Translate("Cur", 1338)
        Me.Cur.FieldName = ""
        Me.Cur.Name = ""
        Me.Cur.OptionsColumn.AllowEdit = False
        Me.Cur.OptionsColumn.FixedWidth = True
        Me.Cur.OptionsColumn.ReadOnly = True
        Me.Cur.OptionsFilter.AllowAutoFilter = False
        Me.Cur.OptionsFilter.AllowFilter = False
        Me.Cur.OptionsFilter.ImmediateUpdateAutoFilter = False
        Me.Cur.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.Cur.Visible = True
        Me.Cur.VisibleIndex = 2
        Me.Cur.Width = 50
        '
        'MaxColumn
        '
        Me.MaxColumn.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.MaxColumn.AppearanceCell.Options.UseForeColor = True
        Me.MaxColumn.AppearanceHeader.BorderColor = System.Drawing.Color.Transparent
        Me.MaxColumn.AppearanceHeader.ForeColor = System.Drawing.Color.Navy
        Me.MaxColumn.AppearanceHeader.Options.UseBorderColor = True
        Me.MaxColumn.AppearanceHeader.Options.UseForeColor = True
        Me.MaxColumn.Caption = Localizator.Shared.Translate("Max", 2577)
        Me.MaxColumn.FieldName = ""
        Me.MaxColumn.Name = ""
        Me.MaxColumn.OptionsColumn.AllowEdit = False
        Me.MaxColumn.OptionsColumn.FixedWidth = True
        Me.MaxColumn.OptionsColumn.ReadOnly = True
        Me.MaxColumn.OptionsFilter.AllowAutoFilter = False
        Me.MaxColumn.OptionsFilter.AllowFilter = False
        Me.MaxColumn.OptionsFilter.ImmediateUpdateAutoFilter = False
        Me.MaxColumn.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.MaxColumn.Visible = True
        Me.MaxColumn.VisibleIndex = 3
        '
        'WorstColumn
        '
        Me.WorstColumn.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.WorstColumn.AppearanceCell.Options.UseForeColor = True
        Me.WorstColumn.AppearanceHeader.BorderColor = System.Drawing.Color.Transparent
        Me.WorstColumn.AppearanceHeader.ForeColor = System.Drawing.Color.Navy
        Me.WorstColumn.AppearanceHeader.Options.UseBorderColor = True
        Me.WorstColumn.AppearanceHeader.Options.UseForeColor = True
        Me.WorstColumn.Caption = Localizator.Shared.Translate("Worst", 1339)
        Me.WorstColumn.FieldName = ""
        Me.WorstColumn.Name = ""
        Me.WorstColumn.OptionsColumn.AllowEdit = False
        Me.WorstColumn.OptionsColumn.FixedWidth = True
        Me.WorstColumn.OptionsColumn.ReadOnly = True
        Me.WorstColumn.OptionsFilter.AllowAutoFilter = False
        Me.WorstColumn.OptionsFilter.AllowFilter = False
        Me.WorstColumn.OptionsFilter.ImmediateUpdateAutoFilter = False
        Me.WorstColumn.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.WorstColumn.Visible = True
        Me.WorstColumn.VisibleIndex = 4
        '
        'ThrColumn
        '
        Me.ThrColumn.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.ThrColumn.AppearanceCell.Options.UseForeColor = True
        Me.ThrColumn.AppearanceHeader.BorderColor = System.Drawing.Color.Transparent
        Me.ThrColumn.AppearanceHeader.ForeColor = System.Drawing.Color.Navy
        Me.ThrColumn.AppearanceHeader.Options.UseBorderColor = True
        Me.ThrColumn.AppearanceHeader.Options.UseForeColor = True
        Me.ThrColumn.Caption = Localizator.Shared.Translate("Значение", 1320)
        Me.ThrColumn.FieldName = Localizator.Shared.Translate("Значение", 1320)
        Me.ThrColumn.Name = Localizator.Shared.Translate("Cur", 1320)
        Me.ThrColumn.OptionsColumn.AllowEdit = False
        Me.ThrColumn.OptionsColumn.FixedWidth = True
        Me.ThrColumn.OptionsColumn.ReadOnly = True
        Me.ThrColumn.OptionsFilter.AllowAutoFilter = False
        Me.ThrColumn.OptionsFilter.AllowFilter = False
        Me.ThrColumn.OptionsFilter.ImmediateUpdateAutoFilter = False
        Me.ThrColumn.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.ThrColumn.Visible = True
        Me.ThrColumn.VisibleIndex = 5
        '
        'RawColumn
        '
        Me.RawColumn.Caption = Localizator.Shared.Translate("Raw", 1223)
        Me.RawColumn.FieldName = ""
        Me.RawColumn.Name = ""
        Me.RawColumn.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'DescrLabel
        '
        Me.DescrLabel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.DescrLabel.AutoEllipsis = True
        Me.DescrLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DescrLabel.Location = New System.Drawing.Point(3, 453)
        Me.DescrLabel.Name = ""
        Me.DescrLabel.Size = New System.Drawing.Size(850, 75)
        Me.DescrLabel.TabIndex = 35
        Me.DescrLabel.Text = Localizator.Shared.Translate("Нет всплывающей подсказки, пожалуйста выберете строку", 1340)
        '
        'TemperatureCaption
        '
        Me.TemperatureCaption.AutoSize = True
        Me.TemperatureCaption.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.TemperatureCaption.Location = New System.Drawing.Point(555, 41)
        Me.TemperatureCaption.Name = ""
        Me.TemperatureCaption.Size = New System.Drawing.Size(51, 13)
        Me.TemperatureCaption.TabIndex = 11
        Me.TemperatureCaption.Text = Localizator.Shared.Translate("Температура", 1341)
        '
        'TempLabel
        '
        Me.TempLabel.Location = New System.Drawing.Point(180, 371)
        Me.TempLabel.Name = ""
        Me.TempLabel.Size = New System.Drawing.Size(64, 17)
        Me.TempLabel.TabIndex = 37
        Me.TempLabel.Text = ""
        Me.TempLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ReliabilityValueLabel
        '
        Me.ReliabilityValueLabel.Location = New System.Drawing.Point(30, 371)
        Me.ReliabilityValueLabel.Name = ""
        Me.ReliabilityValueLabel.Size = New System.Drawing.Size(67, 17)
        Me.ReliabilityValueLabel.TabIndex = 38
        Me.ReliabilityValueLabel.Text = ""
        Me.ReliabilityValueLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DriveDetailsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TemperatureCaption)
        Me.Controls.Add(Me.DescrLabel)
        Me.Controls.Add(Me.AtaTable)
        Me.Controls.Add(Me.HDDCaption)
        Me.Controls.Add(Me.FeaturesLabel)
        Me.Controls.Add(Me.FeaturesTextBox)
        Me.Controls.Add(Me.WorkedLabel)
        Me.Controls.Add(Me.WorkedTextBox)
        Me.Controls.Add(Me.BufferLabel)
        Me.Controls.Add(Me.BufferTextBox)
        Me.Controls.Add(Me.LastTestLabel)
        Me.Controls.Add(Me.LastTestTextBox)
        Me.Controls.Add(Me.ATAVersionLabel)
        Me.Controls.Add(Me.ATAVersionTextBox)
        Me.Controls.Add(Me.DriveLetterLabel)
        Me.Controls.Add(Me.DriveLetterTextBox)
        Me.Controls.Add(Me.TransferLabel)
        Me.Controls.Add(Me.TransferTextBox)
        Me.Controls.Add(Me.SerialNumberLabel)
        Me.Controls.Add(Me.SerialNumberTextBox)
        Me.Controls.Add(Me.FirmwareLabel)
        Me.Controls.Add(Me.FirmwareTextBox)
        Me.Controls.Add(Me.CapacityLabel)
        Me.Controls.Add(Me.CapacityTextBox)
        Me.Controls.Add(Me.ModelNumberLabel)
        Me.Controls.Add(Me.ModelTextBox)
        Me.Controls.Add(Me.ModelLabel)
        Me.Controls.Add(Me.SerialTextbox)
        Me.Controls.Add(Me.GaugeControl4)
        Me.Controls.Add(Me.GaugeControl2)
        Me.Controls.Add(Me.GaugeControl1)
        Me.Controls.Add(Me.ReliabilityValueLabel)
        Me.Controls.Add(Me.TempLabel)
        Me.Name = "SmartEnable"
        Me.Size = New System.Drawing.Size(856, 528)
        Me.Controls.SetChildIndex(Me.TempLabel, 0)
        Me.Controls.SetChildIndex(Me.ReliabilityValueLabel, 0)
        Me.Controls.SetChildIndex(Me.GaugeControl1, 0)
        Me.Controls.SetChildIndex(Me.GaugeControl2, 0)
        Me.Controls.SetChildIndex(Me.GaugeControl4, 0)
        Me.Controls.SetChildIndex(Me.SerialTextbox, 0)
        Me.Controls.SetChildIndex(Me.ModelLabel, 0)
        Me.Controls.SetChildIndex(Me.ModelTextBox, 0)
        Me.Controls.SetChildIndex(Me.ModelNumberLabel, 0)
        Me.Controls.SetChildIndex(Me.CapacityTextBox, 0)
        Me.Controls.SetChildIndex(Me.CapacityLabel, 0)
        Me.Controls.SetChildIndex(Me.FirmwareTextBox, 0)
        Me.Controls.SetChildIndex(Me.FirmwareLabel, 0)
        Me.Controls.SetChildIndex(Me.SerialNumberTextBox, 0)
        Me.Controls.SetChildIndex(Me.SerialNumberLabel, 0)
        Me.Controls.SetChildIndex(Me.TransferTextBox, 0)
        Me.Controls.SetChildIndex(Me.TransferLabel, 0)
        Me.Controls.SetChildIndex(Me.DriveLetterTextBox, 0)
        Me.Controls.SetChildIndex(Me.DriveLetterLabel, 0)
        Me.Controls.SetChildIndex(Me.ATAVersionTextBox, 0)
        Me.Controls.SetChildIndex(Me.ATAVersionLabel, 0)
        Me.Controls.SetChildIndex(Me.LastTestTextBox, 0)
        Me.Controls.SetChildIndex(Me.LastTestLabel, 0)
        Me.Controls.SetChildIndex(Me.BufferTextBox, 0)
        Me.Controls.SetChildIndex(Me.BufferLabel, 0)
        Me.Controls.SetChildIndex(Me.WorkedTextBox, 0)
        Me.Controls.SetChildIndex(Me.WorkedLabel, 0)
        Me.Controls.SetChildIndex(Me.FeaturesTextBox, 0)
        Me.Controls.SetChildIndex(Me.FeaturesLabel, 0)
        Me.Controls.SetChildIndex(Me.TitleLabel, 0)
        Me.Controls.SetChildIndex(Me.HDDCaption, 0)
        Me.Controls.SetChildIndex(Me.AtaTable, 0)
        Me.Controls.SetChildIndex(Me.DescrLabel, 0)
        Me.Controls.SetChildIndex(Me.TemperatureCaption, 0)
        Me.GaugeControl1.ResumeLayout(False)
        Me.GaugeControl1.PerformLayout()
        CType(Me.CircularGauge1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleBackgroundLayerComponent3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleComponent5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleBackgroundLayerComponent4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleEffectLayerComponent4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleNeedleComponent5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearGauge2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleComponent12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleStateIndicatorComponent56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleStateIndicatorComponent57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleStateIndicatorComponent58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleStateIndicatorComponent59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleStateIndicatorComponent60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleStateIndicatorComponent61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleStateIndicatorComponent62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleStateIndicatorComponent63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleStateIndicatorComponent64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleStateIndicatorComponent65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearGauge4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleBackgroundLayerComponent8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleComponent17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleLevelComponent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleComponent18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtaTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtaTableView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
