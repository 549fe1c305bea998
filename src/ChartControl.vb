' A Windows Forms control that paints one column per core from a ChartSource, each column holding
' a background image, a core label, the activity value with an optional temperature, an activity
' scale, a threshold line, a 0–120 temperature scale and activity and temperature bars. SetData
' stores the source and invalidates the control, and the Paint handler then reads everything it
' draws from that source. The background image is loaded on the first paint outside design mode,
' and its width and height set every vertical and horizontal scale. The activity scale top,
' m_maxKey, is shared by all columns and kept between paints. Clicking the control opens a modal
' dialog.
Imports HardwareInfo

Public Class ChartControl
  ''' <summary>
  ''' Top of the temperature scale in degrees Celsius. Temperature positions divide by it, and the
  ''' scale labels are j * 120 \ 6, which gives 0, 20, ... 120.
  ''' </summary>
  Private Const MaxScale As Integer = 120
  ''' <summary>
  ''' Horizontal distance between core columns, so core n starts at x = 30 + 100 * n.
  ''' </summary>
  Private Const ColumnSpacing As Integer = 100 ' Px
  Private Const UpdateInterval As Integer = 10
  Private m_digitalNumbers As Image
  Private m_panelWidth As Integer
  Private m_panelHeight As Integer

  Private m_dataSource As ChartSource

  ''' <summary>
  ''' Activity scale top, shared by every column and kept between paints. It is raised whenever a
  ''' core's activity exceeds it and is never lowered.
  ''' </summary>
  Private m_maxKey As Single


#Region "User defined functions"

  ''' <summary>
  ''' Invalidate makes Paint redraw from the new source. If the source is Nothing, Paint returns
  ''' after loading the image and draws nothing.
  ''' </summary>
  Public Sub SetData(ByVal source As ChartSource)
    Me.m_dataSource = source

    Me.Invalidate()
  End Sub
#End Region

#Region "Drawing procedure"
  Private Sub ChartControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    If Me.DesignMode Then Return

    ' Loaded once; the panel size taken from the image is needed before any scaling below.
    If Me.m_digitalNumbers Is Nothing Then
      Me.m_digitalNumbers = ImageLoader.GetImage("")
      Me.m_panelWidth = Me.m_digitalNumbers.Width
      Me.m_panelHeight = Me.m_digitalNumbers.Height
    End If

    If Me.m_dataSource Is Nothing Then Return

    Dim screenFont As New System.Drawing.Font(FontFamily.GenericSansSerif, 7)

    Dim g As Graphics = e.Graphics
    Dim showFahrenheit As Boolean = SettingsStore.GetValue(Of Boolean)("", False)


    For n As Integer = 0 To Me.m_dataSource.GetCores().Length - 1
      Dim origin As New Point(30 + ColumnSpacing * n, 40)
      Dim threshold As Integer = Me.m_dataSource.GetThreshold()
      Dim activity As Single = Me.m_dataSource.GetCores()(n).GetActivity()

      ' Round the scale up to the next multiple of 500
      If Me.m_maxKey < activity OrElse Me.m_maxKey = 0 Then
        ' Example: an activity of 1234 gives 1234 - 234 + 500 = 1500. An exact multiple such as
        ' 1500 gives 2000, and zero activity on the first paint gives 500.
        Me.m_maxKey = activity - activity Mod 500.0F + 500.0F
      End If

      g.DrawImage(Me.m_digitalNumbers, origin)


      ' Draw txt

      Dim brushFG As Brush = New SolidBrush(Color.Black)
      Dim brushGrFG As Brush = New SolidBrush(Color.Gray)
      Dim brushGrFG2 As Brush = New SolidBrush(Color.Gray)
      Dim valueFont As New System.Drawing.Font(Me.Font, FontStyle.Bold)

      g.DrawString(Localizator.[Shared].Translate("", 1385) & "" & (n + 1), valueFont, brushFG, origin.X, origin.Y - 35)

      Dim sLine As String = activity & ""

      If Not (Me.m_dataSource.GetCores()(n).GetTemperature() Is Nothing) Then   ' There is data
        Dim currentText As String
        If showFahrenheit Then
          currentText = ToFahrenheit(Me.m_dataSource.GetCores()(n).GetTemperature().GetCurrent()) & ""
        Else
          ' Fix truncates toward zero, so 45.8 is shown as 45.
          currentText = CInt(Fix(Me.m_dataSource.GetCores()(n).GetTemperature().GetCurrent())) & ""
        End If
        sLine = sLine & "" & currentText
      End If

      ' The width centres the text on origin.X + 20.
      Dim width As Integer = TextMeasure.GetTextWidth(screenFont, sLine)
      ' Draw key avg
      g.DrawString(sLine, screenFont, brushFG, origin.X + 20 - width \ 2, origin.Y - 23)


      ' Draw activity scale
      Dim lineStep As Integer = Me.m_panelHeight \ 5
      ' Six labels, from 0 to m_maxKey, placed every panelHeight \ 5 pixels. With m_maxKey = 1500
      ' they read 0, 300, ... 1500, and only the bottom label gets the translated suffix.
      For i As Integer = 0 To 5
        Dim keyValue As Single = i * Me.m_maxKey / 5.0F
        Dim keyText As String = keyValue.ToString()

        If i = 0 Then
          keyText += Localizator.[Shared].Translate("", 1386)
        End If

        Dim keyWidth As Integer = TextMeasure.GetTextWidth(screenFont, keyText)
        g.DrawString(keyText, screenFont, brushGrFG, origin.X - keyWidth, Me.m_panelHeight + origin.Y - lineStep * i - 5)
      Next

      ' Draw threshold
      If threshold <= Me.m_maxKey Then
        ' Height is proportional to m_maxKey. With a panel height of 100, m_maxKey = 1500 and a
        ' threshold of 750, the line sits 50 px above the panel bottom.
        Dim thresholdPoint As Single = origin.Y + Me.m_panelHeight - threshold * Me.m_panelHeight / Me.m_maxKey
        g.DrawLine(New Pen(Color.Black, 1), origin.X + 7, thresholdPoint, origin.X + Me.m_panelWidth \ 2, thresholdPoint)
      End If

      ' Draw temperature scale
      lineStep = Me.m_panelHeight \ 6
      ' Seven labels placed every panelHeight \ 6 pixels. In Fahrenheit mode the Celsius steps are
      ' converted, so 120 is shown as 248.
      For j As Integer = 0 To 6
        Dim degrees As Integer = j * MaxScale \ 6
        Dim degreeText As String

        If showFahrenheit Then
          degreeText = ToFahrenheit(CSng(degrees)).ToString()
        Else
          degreeText = degrees.ToString()
        End If

        If j = 0 Then
          If showFahrenheit Then
            degreeText = degreeText & ""
          Else
            degreeText = degreeText & ""
          End If
        End If

        g.DrawString(degreeText, screenFont, brushGrFG2, origin.X + Me.m_panelWidth + 7, Me.m_panelHeight + origin.Y - lineStep * j - 5)
      Next

      ' Draw activity bar
      Dim barTop As Single = Fix(origin.Y + Me.m_panelHeight - activity * Me.m_panelHeight / Me.m_maxKey)
      ' The bar rises from the panel bottom to barTop. Activity is at most m_maxKey after the
      ' rescaling above, so the bar stays inside the panel.
      Dim barX As Integer = origin.X + Me.m_panelWidth \ 2 + 2
      g.DrawLine(New Pen(Color.Black, 6), barX, origin.Y + Me.m_panelHeight, barX, barTop)

      If Not (Me.m_dataSource.GetCores()(n).GetTemperature() Is Nothing) Then   ' There is data
        Dim currentTemp As Single = Me.m_dataSource.GetCores()(n).GetTemperature().GetCurrent()
        Dim currentPoint As Single
        Dim markValue As Single

        ' Draw maximum
        currentPoint = origin.Y + Me.m_panelHeight - Me.m_dataSource.GetCores()(n).GetTemperature().GetMaximum() * Me.m_panelHeight / MaxScale
        ' The maximum and minimum marks are placed against the 120-degree scale and use the same
        ' right half of the panel as the current bar.
        g.DrawLine(New Pen(Color.Red, 1), origin.X + Me.m_panelWidth \ 2 + 5, currentPoint, origin.X + Me.m_panelWidth - 4, currentPoint)

        If showFahrenheit Then
          markValue = ToFahrenheit(Me.m_dataSource.GetCores()(n).GetTemperature().GetMaximum())
        Else
          markValue = Me.m_dataSource.GetCores()(n).GetTemperature().GetMaximum()
        End If
        g.DrawString(markValue.ToString(), screenFont, New SolidBrush(Color.Red), origin.X + Me.m_panelWidth - 4, currentPoint - 12)

        ' Draw minimum
        currentPoint = origin.Y + Me.m_panelHeight - Me.m_dataSource.GetCores()(n).GetTemperature().GetMinimum() * Me.m_panelHeight / MaxScale
        g.DrawLine(New Pen(Color.Green, 1), origin.X + Me.m_panelWidth \ 2 + 5, currentPoint, origin.X + Me.m_panelWidth - 4, currentPoint)

        If showFahrenheit Then
          markValue = ToFahrenheit(Me.m_dataSource.GetCores()(n).GetTemperature().GetMinimum())
        Else
          markValue = Me.m_dataSource.GetCores()(n).GetTemperature().GetMinimum()
        End If
        g.DrawString(markValue.ToString(), screenFont, New SolidBrush(Color.Green), origin.X + Me.m_panelWidth - 4, currentPoint)

        ' Draw current value
        Dim barValue As Single
        ' Clamping keeps the current-temperature bar from rising above the panel top for readings
        ' over 120.
        If currentTemp <= MaxScale Then
          barValue = currentTemp
        Else
          barValue = MaxScale
        End If

        currentPoint = Fix(origin.Y + Me.m_panelHeight - barValue * Me.m_panelHeight / MaxScale)
        barX = origin.X + Me.m_panelWidth \ 2 + 4
        g.DrawLine(New Pen(Color.Red, 2), barX, origin.Y + Me.m_panelHeight, barX, currentPoint)
      End If
      ' These brushes and the font are made again for each core, so they are disposed at the end
      ' of each iteration.
      brushFG.Dispose()
      brushGrFG.Dispose()
      brushGrFG2.Dispose()
      valueFont.Dispose()
    Next n
    screenFont.Dispose()
  End Sub

  ' From Celsiys to Fahrenheit
  Private Shared Function ToFahrenheit(ByVal celsius As Single) As Integer
    ' Fix truncates the result, so 37.5 °C gives 99.5, which is shown as 99.
    Return CInt(Fix((celsius * 9.0 / 5.0) + 32.0))
  End Function
#End Region

#Region "Constructors"
  Public Sub New()
    InitializeComponent()
  End Sub

  Private Sub ChartControl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
    ' ShowDialog blocks the UI thread until the dialog closes.
    Dim f As New AboutForm2()
    f.ShowDialog()
  End Sub

#End Region

End Class
