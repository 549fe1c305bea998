' Stand-in for the DevExpress WinForms gauges (DevExpress.XtraGauges.*), built on plain Windows Forms: a
' GaugeControl panel paints each gauge's scales (an arc with a pointer, or a bar filled up to the value, with their
' tick numbers) at their current Value. Layers, needles, labels and indicators keep what the designer sets.
Imports DevExpress.Utils.Controls
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGauges.Base
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Core.Model

Namespace DevExpress.XtraGauges.Base

    Public Interface IGauge
    End Interface

End Namespace

Namespace DevExpress.XtraGauges.Core.Base

    Public Structure PointF2D
        Public X As Single
        Public Y As Single

        Public Sub New(ByVal x As Single, ByVal y As Single)
            Me.X = x
            Me.Y = y
        End Sub
    End Structure

End Namespace

Namespace DevExpress.XtraGauges.Core.Drawing

    Public Class OpacityShader
        Public Sub New(ByVal data As String)
        End Sub
    End Class

    Public Class SolidBrushObject
        Public Sub New(ByVal data As String)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Core.Model

    Public Enum BackgroundLayerShapeType
        [Default]
    End Enum

    Public Enum EffectLayerShapeType
        [Default]
    End Enum

    Public Enum NeedleShapeType
        [Default]
    End Enum

    Public Enum TickmarkShapeType
        [Default]
    End Enum

    Public Enum StateIndicatorShapeType
        [Default]
    End Enum

    Public Enum LevelShapeSetType
        [Default]
    End Enum

    Public Enum LabelOrientation
        [Default]
    End Enum

    Public Interface ILabel
    End Interface

    Public Interface IIndicatorState
    End Interface

    Public Class BaseTextAppearance
        Public Property Font As Font
        Public Property TextBrush As SolidBrushObject
    End Class

    Public Class TickmarkOptions
        Public Property FormatString As String = "{0}"
        Public Property ShapeOffset As Single
        Public Property ShapeType As Integer
        Public Property ShowText As Boolean = True
        Public Property ShowTick As Boolean = True
        Public Property TextOffset As Single
        Public Property TextOrientation As Integer
    End Class

    ' A part of a gauge as the designer sets it: shape, order, position and size, kept only.
    Public Class GaugeElement
        Inherits InitObject
        Public Property ShapeType As Integer
        Public Property ZOrder As Integer
        Public Property Size As SizeF
        Public Property Center As PointF2D
    End Class

    Public Class ScaleLabel
        Inherits GaugeElement
        Implements ILabel
        Public Property FormatString As String
        Public Property Text As String
        Public Property Position As PointF2D
        Public Property TextOrientation As Integer
        Public ReadOnly Property AppearanceText As New BaseTextAppearance
    End Class

    Public Class ScaleIndicatorState
        Inherits GaugeElement
        Implements IIndicatorState
        Public Property StartValue As Single
        Public Property IntervalLength As Single
    End Class

    ' A scale: its range, its value and its tick marks; Draw paints it in the gauge's model units.
    Public MustInherit Class ScaleElement
        Inherits InitObject
        Public Property MinValue As Single
        Public Property MaxValue As Single = 100
        Public Property Value As Single
        Public Property MajorTickCount As Integer = 11
        Public Property MinorTickCount As Integer = 4
        Public ReadOnly Property MajorTickmark As New TickmarkOptions
        Public ReadOnly Property MinorTickmark As New TickmarkOptions
        Public ReadOnly Property AppearanceTickmarkText As New BaseTextAppearance

        ' Where the value lies between MinValue (0) and MaxValue (1).
        Protected Function Fraction(ByVal v As Single) As Single
            If MaxValue = MinValue Then Return 0
            Return Math.Max(0, Math.Min(1, (v - MinValue) / (MaxValue - MinValue)))
        End Function

        ' Calls mark(fraction, text) for each major tick.
        Protected Sub ForEachTick(ByVal mark As Action(Of Single, String))
            Dim count As Integer = Math.Max(2, MajorTickCount)
            For i As Integer = 0 To count - 1
                Dim f As Single = CSng(i / (count - 1))
                mark(f, String.Format(If(String.IsNullOrEmpty(MajorTickmark.FormatString), "{0}", MajorTickmark.FormatString), MinValue + f * (MaxValue - MinValue)))
            Next
        End Sub

        Protected Sub DrawText(ByVal g As Graphics, ByVal text As String, ByVal at As PointF)
            Using format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(text, If(AppearanceTickmarkText.Font, SystemFonts.DefaultFont), Brushes.Black, at, format)
            End Using
        End Sub

        Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win

    ' A gauge: its parts, drawn in model units (ModelSize) scaled into Bounds.
    Public MustInherit Class GaugeBase
        Inherits InitObject
        Implements IGauge
        Public Property Bounds As Rectangle

        Protected MustOverride ReadOnly Property ModelSize As SizeF
        Protected MustOverride ReadOnly Property ScaleElements As IEnumerable(Of ScaleElement)

        Friend Sub Draw(ByVal g As Graphics)
            Dim state As Drawing2D.GraphicsState = g.Save()
            Dim k As Single = Math.Min(Bounds.Width / ModelSize.Width, Bounds.Height / ModelSize.Height)
            g.TranslateTransform(Bounds.X + (Bounds.Width - ModelSize.Width * k) / 2, Bounds.Y + (Bounds.Height - ModelSize.Height * k) / 2)
            g.ScaleTransform(k, k)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For Each element As ScaleElement In ScaleElements
                element.Draw(g)
            Next
            g.Restore(state)
        End Sub
    End Class

    Public Class GaugeControl
        Inherits Panel
        Public Property AutoLayout As Boolean = True
        Public Shadows Property BorderStyle As BorderStyles = BorderStyles.Default
        Public ReadOnly Property Gauges As New List(Of IGauge)

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each gauge As GaugeBase In Gauges
                gauge.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win.Gauges.Circular

    Public Class ArcScaleComponent
        Inherits ScaleElement
        Public Property Center As PointF2D
        Public Property RadiusX As Single = 100
        Public Property RadiusY As Single = 100
        Public Property StartAngle As Single = -240
        Public Property EndAngle As Single = 60

        Private Function PointAt(ByVal f As Single, ByVal radius As Single) As PointF
            Dim angle As Double = (StartAngle + f * (EndAngle - StartAngle)) * Math.PI / 180
            Return New PointF(CSng(Center.X + radius * Math.Cos(angle)), CSng(Center.Y + radius * RadiusY / RadiusX * Math.Sin(angle)))
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Using pen As New Pen(Color.DimGray, 3)
                g.DrawArc(pen, Center.X - RadiusX, Center.Y - RadiusY, 2 * RadiusX, 2 * RadiusY, StartAngle, EndAngle - StartAngle)
            End Using
            ForEachTick(Sub(f As Single, text As String)
                            If MajorTickmark.ShowTick Then g.DrawLine(Pens.Black, PointAt(f, RadiusX), PointAt(f, RadiusX - 10))
                            If MajorTickmark.ShowText Then DrawText(g, text, PointAt(f, RadiusX - Math.Max(MajorTickmark.TextOffset, 20)))
                        End Sub)
            Using pen As New Pen(Color.Firebrick, 4)
                g.DrawLine(pen, PointAt(Fraction(Value), RadiusX * 0.75F), PointAt(Fraction(Value), RadiusX + 4))
            End Using
        End Sub
    End Class

    Public Class ArcScaleBackgroundLayerComponent
        Inherits GaugeElement
        Public Property ArcScale As ArcScaleComponent
        Public Property ScaleCenterPos As PointF2D
    End Class

    Public Class ArcScaleEffectLayerComponent
        Inherits ArcScaleBackgroundLayerComponent
        Public Property Shader As OpacityShader
    End Class

    Public Class ArcScaleNeedleComponent
        Inherits GaugeElement
        Public Property ArcScale As ArcScaleComponent
        Public Property StartOffset As Single
        Public Property EndOffset As Single
    End Class

    Public Class CircularGauge
        Inherits DevExpress.XtraGauges.Win.GaugeBase
        Public ReadOnly Property Scales As New List(Of ArcScaleComponent)
        Public ReadOnly Property BackgroundLayers As New List(Of ArcScaleBackgroundLayerComponent)
        Public ReadOnly Property EffectLayers As New List(Of ArcScaleEffectLayerComponent)
        Public ReadOnly Property Needles As New List(Of ArcScaleNeedleComponent)

        Protected Overrides ReadOnly Property ModelSize As SizeF
            Get
                Return New SizeF(250, 250)
            End Get
        End Property

        Protected Overrides ReadOnly Property ScaleElements As IEnumerable(Of ScaleElement)
            Get
                Return Scales
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win.Gauges.Linear

    Public Class LinearScaleComponent
        Inherits ScaleElement
        Public Property StartPoint As PointF2D
        Public Property EndPoint As PointF2D
        Public ReadOnly Property Labels As New List(Of ILabel)

        ' The point at fraction f along the scale, moved by offset to its side.
        Private Function PointAt(ByVal f As Single, ByVal offset As Single) As PointF
            Dim dx As Single = EndPoint.X - StartPoint.X
            Dim dy As Single = EndPoint.Y - StartPoint.Y
            Dim length As Single = Math.Max(1, CSng(Math.Sqrt(dx * dx + dy * dy)))
            Return New PointF(StartPoint.X + f * dx - offset * dy / length, StartPoint.Y + f * dy + offset * dx / length)
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Dim side As Single = MajorTickmark.ShapeOffset
            Dim width As Single = If(side < 0, -10, 10)
            g.DrawLine(Pens.DimGray, PointAt(0, side), PointAt(1, side))
            Using pen As New Pen(Color.Firebrick, 8)
                g.DrawLine(pen, PointAt(0, side + width / 2), PointAt(Fraction(Value), side + width / 2))
            End Using
            ForEachTick(Sub(f As Single, text As String)
                            If MajorTickmark.ShowTick Then g.DrawLine(Pens.Black, PointAt(f, side), PointAt(f, side + width))
                            If MajorTickmark.ShowText Then DrawText(g, text, PointAt(f, MajorTickmark.TextOffset))
                        End Sub)
        End Sub
    End Class

    Public Class LinearScaleBackgroundLayerComponent
        Inherits GaugeElement
        Public Property LinearScale As LinearScaleComponent
        Public Property ScaleStartPos As PointF2D
        Public Property ScaleEndPos As PointF2D
    End Class

    Public Class LinearScaleLevelComponent
        Inherits GaugeElement
        Public Property LinearScale As LinearScaleComponent
    End Class

    Public Class LinearScaleStateIndicatorComponent
        Inherits GaugeElement
        Public Property IndicatorScale As LinearScaleComponent
        Public ReadOnly Property States As New List(Of IIndicatorState)
    End Class

    Public Class LinearGauge
        Inherits DevExpress.XtraGauges.Win.GaugeBase
        Public ReadOnly Property Scales As New List(Of LinearScaleComponent)
        Public ReadOnly Property BackgroundLayers As New List(Of LinearScaleBackgroundLayerComponent)
        Public ReadOnly Property Levels As New List(Of LinearScaleLevelComponent)
        Public ReadOnly Property Indicators As New List(Of LinearScaleStateIndicatorComponent)

        Protected Overrides ReadOnly Property ModelSize As SizeF
            Get
                Return New SizeF(125, 250)
            End Get
        End Property

        Protected Overrides ReadOnly Property ScaleElements As IEnumerable(Of ScaleElement)
            Get
                Return Scales
            End Get
        End Property
    End Class

End Namespace
