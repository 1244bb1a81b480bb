' Stand-in for the ChartDirector charting library, a commercial renderer that no registry here serves.
' Only the members that FRMFM4_A and FRMFM4_AA call, worked out from their calls: a line chart over a
' date axis, drawn with GDI+ into a bitmap. Label-format conditions are ignored, inter-line layers draw
' nothing and the image map is empty.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Global.ChartDirector

    Public NotInheritable Class Chart
        Public Const Left As Integer = 4
        Public Const TopRight As Integer = 9
        Public Const Transparent As Integer = &HFF000000
        Public Const AggregateAvg As Integer = 0
        Public Const AggregateFirst As Integer = 4

        ''' <summary>
        ''' Does nothing here; any code is accepted and the chart is drawn the same either way.
        ''' </summary>
        Public Shared Sub setLicenseCode(licenseCode As String)
        End Sub

        ' The label filters only choose among label formats, which this stand-in does not apply.
        Public Shared Function StartOfYearFilter() As Integer
            Return 1
        End Function

        Public Shared Function StartOfMonthFilter() As Integer
            Return 2
        End Function

        Public Shared Function StartOfDayFilter() As Integer
            Return 3
        End Function

        Public Shared Function AllPassFilter() As Integer
            Return 0
        End Function

        ' Colours are &HAARRGGBB with AA = 0 opaque and AA = &HFF fully transparent.
        Friend Shared Function ToColor(colour As Integer) As Color
            Return Color.FromArgb(255 - ((colour >> 24) And &HFF), (colour >> 16) And &HFF, (colour >> 8) And &HFF, colour And &HFF)
        End Function

        Friend Shared Function IsVisible(colour As Integer) As Boolean
            Return ((colour >> 24) And &HFF) <> &HFF
        End Function

        ' Drops the <*...*> markup; <*br*> becomes a line break.
        Friend Shared Function PlainText(text As String) As String
            Return Regex.Replace(Regex.Replace(If(text, ""), "<\*br\*>", vbLf), "<\*[^*]*\*>", "")
        End Function

        ''' <summary>
        ''' Only bold is read from the font name, and the family is always the generic sans-serif
        ''' one, whereas ChartDirector loads the named font file.
        ''' </summary>
        Friend Shared Function MakeFont(name As String, size As Double) As Font
            Dim style As FontStyle = FontStyle.Regular
            If InStr(1, name, "bold", CompareMethod.Text) > 0 OrElse InStr(1, name, "bd.", CompareMethod.Text) > 0 OrElse InStr(1, name, "bi.", CompareMethod.Text) > 0 Then style = FontStyle.Bold
            Return New Font(FontFamily.GenericSansSerif, CSng(size), style, GraphicsUnit.Point)
        End Function

        Friend Shared Sub DrawBoxedText(g As Graphics, text As String, font As Font, colour As Integer, background As Integer, x As Single, y As Single)
            text = PlainText(text)
            Dim size As SizeF = g.MeasureString(text, font)
            If IsVisible(background) Then
                Using b As New SolidBrush(ToColor(background))
                    g.FillRectangle(b, x, y, size.Width, size.Height)
                End Using
            End If
            Using b As New SolidBrush(ToColor(colour))
                g.DrawString(text, font, b, x, y)
            End Using
        End Sub
    End Class

    Public Class LegendBox
        Friend X, Y As Integer
        Friend FontName As String
        Friend FontSize As Double
        Friend Width As Integer = -1
        Friend BackgroundColour As Integer = Chart.Transparent

        ''' <summary>
        ''' The edge colour is ignored, so this stub draws no border round the legend.
        ''' </summary>
        Public Sub setBackground(colour As Integer, Optional edgeColour As Integer = -1)
            BackgroundColour = colour
        End Sub

        Public Sub setWidth(width As Integer)
            Me.Width = width
        End Sub
    End Class

    Public Class Mark
        Friend Value As Double
        Friend LineColour As Integer
        Friend Text As String
        Friend Alignment As Integer = Chart.Left
        Friend BackgroundColour As Integer = Chart.Transparent

        Public Sub setAlignment(alignment As Integer)
            Me.Alignment = alignment
        End Sub

        Public Sub setBackground(colour As Integer)
            BackgroundColour = colour
        End Sub

        ''' <summary>
        ''' Always 0 in this stub, whereas ChartDirector returns this mark's own line ID for use
        ''' with addInterLineLayer.
        ''' </summary>
        Public Function getLine() As Integer
            Return 0
        End Function
    End Class

    Public Class ChartTextBox
        Friend X, Y As Integer
        Friend Text, FontName As String
        Friend FontSize As Double
        Friend Colour As Integer
        Friend BackgroundColour As Integer = Chart.Transparent

        Public Sub setBackground(colour As Integer)
            BackgroundColour = colour
        End Sub
    End Class

    Public Class LineLayer
        Friend XData As Date()
        Friend LineWidth As Integer = 1
        Friend ReadOnly DataSets As New List(Of Tuple(Of Double(), Integer, String))

        Public Sub setXData(xData As Date())
            Me.XData = xData
        End Sub

        Public Sub addDataSet(data As Double(), colour As Integer, name As String)
            DataSets.Add(Tuple.Create(data, colour, name))
        End Sub

        Public Function getLine(Optional dataSet As Integer = 0) As Integer
            Return dataSet
        End Function

        Public Sub setLineWidth(width As Integer)
            LineWidth = width
        End Sub
    End Class

    Public Class Axis
        Friend LineWidth As Integer = 1
        Friend TickSpacing As Integer = 50
        Friend HasDateScale As Boolean
        Friend DateFrom, DateTo As Date
        Friend IsLog As Boolean
        Friend HasScale As Boolean
        Friend Lower As Double = 0
        Friend Upper As Double = 10
        Friend RoundMin As Boolean = True
        Friend RoundMax As Boolean = True
        Friend ReadOnly Marks As New List(Of Mark)

        ''' <summary>
        ''' The minor spacing is ignored and no minor ticks are drawn; the major spacing sets the
        ''' x-axis step in pixels but is not used on the y axis.
        ''' </summary>
        Public Sub setTickDensity(majorTickSpacing As Integer, Optional minorTickSpacing As Integer = -1)
            TickSpacing = majorTickSpacing
        End Sub

        Public Sub setWidth(width As Integer)
            LineWidth = width
        End Sub

        Public Sub setDateScale(lowerLimit As Date, upperLimit As Date)
            HasDateScale = True
            DateFrom = lowerLimit
            DateTo = upperLimit
        End Sub

        ''' <summary>
        ''' The label-format setters below keep nothing: y labels always use the pattern 0.### and x
        ''' labels a fixed date or time pattern chosen by the span, whatever format ChartDirector
        ''' would apply.
        ''' </summary>
        Public Sub setLabelFormat(formatString As String)
        End Sub

        Public Sub setFormatCondition(condition As String, Optional operand As Double = 0)
        End Sub

        Public Sub setMultiFormat(filter1 As Integer, format1 As String, filter2 As Integer, format2 As String)
        End Sub

        Public Sub setMultiFormat2(filter As Integer, format As String)
        End Sub

        Public Function addMark(value As Double, lineColour As Integer, Optional text As String = "") As Mark
            Dim m As New Mark With {.Value = value, .LineColour = lineColour, .Text = text}
            Marks.Add(m)
            Return m
        End Function

        Public Sub setLinearScale(lowerLimit As Double, upperLimit As Double)
            IsLog = False
            SetScale(lowerLimit, upperLimit)
        End Sub

        Public Sub setLogScale(lowerLimit As Double, upperLimit As Double)
            IsLog = True
            If lowerLimit > 0 AndAlso upperLimit > lowerLimit Then SetScale(lowerLimit, upperLimit)
        End Sub

        Public Sub setLogScale3()
            IsLog = True
        End Sub

        Public Sub setRounding(roundMin As Boolean, roundMax As Boolean)
            Me.RoundMin = roundMin
            Me.RoundMax = roundMax
        End Sub

        Public Function getMinValue() As Double
            Return Lower
        End Function

        Public Function getMaxValue() As Double
            Return Upper
        End Function

        Private Sub SetScale(lowerLimit As Double, upperLimit As Double)
            HasScale = True
            Lower = lowerLimit
            Upper = upperLimit
        End Sub

        ' Auto-scales to the values given, unless a scale was set: from zero (linear) or the decade
        ' below (log), rounded outwards to whole steps.
        Friend Sub AutoScale(values As IEnumerable(Of Double))
            If HasScale Then Return
            Dim shown As List(Of Double) = values.Where(Function(v) Not Double.IsNaN(v) AndAlso Not Double.IsInfinity(v) AndAlso (Not IsLog OrElse v > 0)).ToList()
            If IsLog Then
                If shown.Count = 0 Then shown.AddRange({1, 10})
                Lower = shown.Min()
                Upper = shown.Max()
                If RoundMin Then Lower = 10 ^ Math.Floor(Math.Log10(Lower))
                If RoundMax Then Upper = 10 ^ Math.Ceiling(Math.Log10(Upper))
                If Upper <= Lower Then Upper = Lower * 10
            Else
                If shown.Count = 0 Then shown.AddRange({0, 10})
                Lower = Math.Min(0, shown.Min())
                Upper = shown.Max()
                If Upper <= Lower Then Upper = Lower + 1
                Dim stepSize As Double = NiceStep((Upper - Lower) / 8)
                If RoundMin Then Lower = Math.Floor(Lower / stepSize) * stepSize
                If RoundMax Then Upper = Math.Ceiling(Upper / stepSize) * stepSize
            End If
        End Sub

        Friend Shared Function NiceStep(rough As Double) As Double
            Dim magnitude As Double = 10 ^ Math.Floor(Math.Log10(rough))
            For Each factor In {1, 2, 5, 10}
                If factor * magnitude >= rough Then Return factor * magnitude
            Next
            Return 10 * magnitude
        End Function

        ' Fraction 0 (lower end) to 1 (upper end) of a value on this axis.
        Friend Function Position(value As Double) As Double
            If IsLog Then
                If value <= 0 Then Return Double.NaN
                Return (Math.Log10(value) - Math.Log10(Lower)) / (Math.Log10(Upper) - Math.Log10(Lower))
            End If
            Return (value - Lower) / (Upper - Lower)
        End Function

        Friend Function Ticks() As List(Of Double)
            Dim result As New List(Of Double)
            If IsLog Then
                Dim decade As Double = 10 ^ Math.Floor(Math.Log10(Lower))
                While decade <= Upper * 1.000001
                    If decade >= Lower * 0.999999 Then result.Add(decade)
                    decade *= 10
                End While
            Else
                Dim stepSize As Double = NiceStep((Upper - Lower) / 8)
                For i As Integer = CInt(Math.Ceiling(Lower / stepSize - 0.000001)) To CInt(Math.Floor(Upper / stepSize + 0.000001))
                    result.Add(i * stepSize)
                Next
            End If
            Return result
        End Function
    End Class

    Public Class XYChart
        Private ReadOnly width, height As Integer
        Private plotX, plotY, plotWidth, plotHeight As Integer
        Private plotBackground As Integer = &HFFFFFF
        Private horizontalGrid As Integer = &HCCCCCC
        Private verticalGrid As Integer = &HCCCCCC
        Private clip As Boolean
        Private legend As LegendBox
        Private ReadOnly x As New Axis
        Private ReadOnly y As New Axis
        Private ReadOnly layers As New List(Of LineLayer)
        Private ReadOnly texts As New List(Of ChartTextBox)

        Public Sub New(width As Integer, height As Integer)
            Me.width = width
            Me.height = height
            plotX = 50 : plotY = 30 : plotWidth = width - 100 : plotHeight = height - 80
        End Sub

        Friend ReadOnly Property PlotArea As Rectangle
            Get
                Return New Rectangle(plotX, plotY, plotWidth, plotHeight)
            End Get
        End Property

        ''' <summary>
        ''' The alternate background and edge colours are ignored, so no banded background or plot
        ''' border is drawn.
        ''' </summary>
        Public Sub setPlotArea(x As Integer, y As Integer, width As Integer, height As Integer, Optional bgColour As Integer = &HFFFFFF,
                               Optional altBgColour As Integer = -1, Optional edgeColour As Integer = -1,
                               Optional hGridColour As Integer = &HCCCCCC, Optional vGridColour As Integer = Chart.Transparent)
            plotX = x : plotY = y : plotWidth = width : plotHeight = height
            plotBackground = bgColour
            horizontalGrid = hGridColour
            verticalGrid = vGridColour
        End Sub

        ''' <summary>
        ''' The margin is ignored: lines and marks are clipped to the plot area itself, where
        ''' ChartDirector widens the clip by the margin.
        ''' </summary>
        Public Sub setClipping(Optional margin As Integer = 0)
            clip = True
        End Sub

        ''' <summary>
        ''' The column count is ignored; this stub lays every entry out on one row from left to
        ''' right.
        ''' </summary>
        Public Function addLegend2(x As Integer, y As Integer, noOfCols As Integer, Optional font As String = "", Optional fontSize As Double = 8) As LegendBox
            legend = New LegendBox With {.X = x, .Y = y, .FontName = font, .FontSize = fontSize}
            Return legend
        End Function

        Public Function xAxis() As Axis
            Return x
        End Function

        Public Function yAxis() As Axis
            Return y
        End Function

        Public Function addLineLayer2() As LineLayer
            Dim layer As New LineLayer
            layers.Add(layer)
            Return layer
        End Function

        ''' <summary>
        ''' Only {value} and {value|n} are replaced, with n fixed decimals; any other ChartDirector
        ''' format parameter, such as a separator, leaves the placeholder text as it stands.
        ''' </summary>
        Public Function formatValue(value As Double, formatString As String) As String
            Return Regex.Replace(formatString, "\{value(\|(\d+))?\}",
                                 Function(m) If(m.Groups(2).Success, value.ToString("F" & m.Groups(2).Value, CultureInfo.InvariantCulture), value.ToString(CultureInfo.InvariantCulture)))
        End Function

        ''' <summary>
        ''' The alignment is ignored, so (x, y) is always the text's top-left corner.
        ''' </summary>
        Public Function addText(x As Integer, y As Integer, text As String, Optional font As String = "", Optional fontSize As Double = 8,
                                Optional fontColour As Integer = 0, Optional alignment As Integer = 7) As ChartTextBox
            Dim t As New ChartTextBox With {.X = x, .Y = y, .Text = text, .FontName = font, .FontSize = fontSize, .Colour = fontColour}
            texts.Add(t)
            Return t
        End Function

        Public Sub addInterLineLayer(line1 As Integer, line2 As Integer, colour1 As Integer, colour2 As Integer)
        End Sub

        Public Sub layout()
            Dim values As New List(Of Double)
            For Each layer In layers
                For Each dataSet In layer.DataSets
                    If dataSet.Item1 IsNot Nothing Then values.AddRange(dataSet.Item1)
                Next
            Next
            values.AddRange(y.Marks.Select(Function(m) m.Value))
            y.AutoScale(values)
        End Sub

        Public Function getHTMLImageMap(url As String, Optional queryFormat As String = "", Optional extraAttr As String = "") As String
            Return ""
        End Function

        Public Function makeImage() As Image
            layout()
            Dim bmp As New Bitmap(width, height)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                Dim area As Rectangle = PlotArea
                If Chart.IsVisible(plotBackground) Then
                    Using b As New SolidBrush(Chart.ToColor(plotBackground))
                        g.FillRectangle(b, area)
                    End Using
                End If
                Using font As New Font(FontFamily.GenericSansSerif, 8)
                    DrawYAxis(g, font, area)
                    DrawXAxis(g, font, area)
                    If clip Then g.SetClip(area)
                    For Each layer In layers
                        DrawLayer(g, layer, area)
                    Next
                    For Each m In y.Marks
                        DrawMark(g, font, m, area)
                    Next
                    g.ResetClip()
                    Using axisPen As New Pen(Color.Black, y.LineWidth)
                        g.DrawLine(axisPen, area.Left, area.Top, area.Left, area.Bottom)
                    End Using
                    Using axisPen As New Pen(Color.Black, x.LineWidth)
                        g.DrawLine(axisPen, area.Left, area.Bottom, area.Right, area.Bottom)
                    End Using
                End Using
                For Each t In texts
                    Using font As Font = Chart.MakeFont(t.FontName, t.FontSize)
                        Chart.DrawBoxedText(g, t.Text, font, t.Colour, t.BackgroundColour, t.X, t.Y)
                    End Using
                Next
                If legend IsNot Nothing Then DrawLegend(g)
            End Using
            Return bmp
        End Function

        Private Function PixelY(area As Rectangle, value As Double) As Double
            Return area.Bottom - y.Position(value) * area.Height
        End Function

        ' The x range: the date scale if one was set, else the span of the data.
        Private Function XRange(ByRef fromTicks As Double, ByRef toTicks As Double) As Boolean
            If x.HasDateScale Then
                fromTicks = x.DateFrom.Ticks : toTicks = x.DateTo.Ticks
            Else
                Dim all = layers.Where(Function(l) l.XData IsNot Nothing).SelectMany(Function(l) l.XData).Where(Function(d) d <> Nothing).ToList()
                If all.Count = 0 Then Return False
                fromTicks = all.Min().Ticks : toTicks = all.Max().Ticks
            End If
            If toTicks <= fromTicks Then toTicks = fromTicks + TimeSpan.TicksPerSecond
            Return True
        End Function

        Private Sub DrawYAxis(g As Graphics, font As Font, area As Rectangle)
            Using gridPen As New Pen(Chart.ToColor(horizontalGrid))
                For Each tick In y.Ticks()
                    Dim py As Single = CSng(PixelY(area, tick))
                    If Chart.IsVisible(horizontalGrid) Then g.DrawLine(gridPen, area.Left, py, area.Right, py)
                    Dim label As String = tick.ToString("0.###", CultureInfo.InvariantCulture)
                    Dim size As SizeF = g.MeasureString(label, font)
                    g.DrawString(label, font, Brushes.Black, area.Left - size.Width - 3, py - size.Height / 2)
                Next
            End Using
        End Sub

        Private Sub DrawXAxis(g As Graphics, font As Font, area As Rectangle)
            Dim fromTicks, toTicks As Double
            If Not XRange(fromTicks, toTicks) Then Return
            Dim spanSeconds As Double = (toTicks - fromTicks) / TimeSpan.TicksPerSecond
            Dim wanted As Double = spanSeconds / Math.Max(1, area.Width \ Math.Max(1, x.TickSpacing))
            Dim stepSeconds As Double = 86400 * Math.Ceiling(wanted / 86400)
            For Each candidate In {1, 2, 5, 10, 15, 30, 60, 120, 300, 600, 900, 1800, 3600, 7200, 10800, 21600, 43200}
                If candidate >= wanted Then stepSeconds = candidate : Exit For
            Next
            Dim stepTicks As Double = stepSeconds * TimeSpan.TicksPerSecond
            Dim format As String = If(spanSeconds > 2 * 86400, "dd.MM. HH:mm", "HH:mm:ss")
            Using gridPen As New Pen(Chart.ToColor(verticalGrid))
                Dim tick As Double = Math.Ceiling(fromTicks / stepTicks) * stepTicks
                While tick <= toTicks
                    Dim px As Single = CSng(area.Left + (tick - fromTicks) / (toTicks - fromTicks) * area.Width)
                    If Chart.IsVisible(verticalGrid) Then g.DrawLine(gridPen, px, area.Top, px, area.Bottom)
                    Dim label As String = New Date(CLng(tick)).ToString(format, CultureInfo.InvariantCulture)
                    Dim size As SizeF = g.MeasureString(label, font)
                    g.DrawString(label, font, Brushes.Black, px - size.Width / 2, area.Bottom + 4)
                    tick += stepTicks
                End While
            End Using
        End Sub

        ' Each data set as a line over the layer's dates; a value the axis cannot show breaks it.
        Private Sub DrawLayer(g As Graphics, layer As LineLayer, area As Rectangle)
            Dim fromTicks, toTicks As Double
            If layer.XData Is Nothing OrElse Not XRange(fromTicks, toTicks) Then Return
            For Each dataSet In layer.DataSets
                Dim values As Double() = dataSet.Item1
                If values Is Nothing Then Continue For
                Using pen As New Pen(Chart.ToColor(dataSet.Item2), layer.LineWidth)
                    Dim hasPrevious As Boolean = False
                    Dim previousX, previousY As Double
                    For i As Integer = 0 To Math.Min(values.Length, layer.XData.Length) - 1
                        Dim px As Double = area.Left + (layer.XData(i).Ticks - fromTicks) / (toTicks - fromTicks) * area.Width
                        Dim py As Double = PixelY(area, values(i))
                        If Double.IsNaN(py) OrElse Double.IsInfinity(py) Then
                            hasPrevious = False
                            Continue For
                        End If
                        If hasPrevious Then DrawClippedLine(g, pen, previousX, previousY, px, py, area)
                        hasPrevious = True
                        previousX = px : previousY = py
                    Next
                End Using
            Next
        End Sub

        ' Cuts the segment to the plot area first, so points far outside it (such as empty dates)
        ' never reach GDI+ as huge coordinates.
        Private Shared Sub DrawClippedLine(g As Graphics, pen As Pen, x1 As Double, y1 As Double, x2 As Double, y2 As Double, area As Rectangle)
            Dim t0 As Double = 0, t1 As Double = 1
            Dim dx As Double = x2 - x1, dy As Double = y2 - y1
            Dim p As Double() = {-dx, dx, -dy, dy}
            Dim q As Double() = {x1 - area.Left, area.Right - x1, y1 - area.Top, area.Bottom - y1}
            For k As Integer = 0 To 3
                If p(k) = 0 Then
                    If q(k) < 0 Then Return
                Else
                    Dim r As Double = q(k) / p(k)
                    If p(k) < 0 Then t0 = Math.Max(t0, r) Else t1 = Math.Min(t1, r)
                End If
            Next
            If t0 > t1 Then Return
            g.DrawLine(pen, CSng(x1 + t0 * dx), CSng(y1 + t0 * dy), CSng(x1 + t1 * dx), CSng(y1 + t1 * dy))
        End Sub

        Private Sub DrawMark(g As Graphics, font As Font, m As Mark, area As Rectangle)
            Dim py As Double = PixelY(area, m.Value)
            If Double.IsNaN(py) OrElse py < area.Top OrElse py > area.Bottom Then Return
            Using pen As New Pen(Chart.ToColor(m.LineColour))
                g.DrawLine(pen, area.Left, CSng(py), area.Right, CSng(py))
            End Using
            Dim size As SizeF = g.MeasureString(Chart.PlainText(m.Text), font)
            Dim labelX As Single = If(m.Alignment = Chart.Left, area.Left + 2, area.Right - size.Width - 2)
            Chart.DrawBoxedText(g, m.Text, font, 0, m.BackgroundColour, labelX, CSng(py) - size.Height)
        End Sub

        Private Sub DrawLegend(g As Graphics)
            Using font As Font = Chart.MakeFont(legend.FontName, legend.FontSize)
                Dim entries = layers.SelectMany(Function(l) l.DataSets).ToList()
                Dim lineHeight As Single = font.GetHeight(g)
                If Chart.IsVisible(legend.BackgroundColour) AndAlso entries.Count > 0 Then
                    Using b As New SolidBrush(Chart.ToColor(legend.BackgroundColour))
                        g.FillRectangle(b, legend.X, legend.Y, If(legend.Width > 0, legend.Width, 200), lineHeight + 4)
                    End Using
                End If
                Dim px As Single = legend.X + 2
                For Each entry In entries
                    Using b As New SolidBrush(Chart.ToColor(entry.Item2))
                        g.FillRectangle(b, px, legend.Y + 2 + lineHeight / 4, lineHeight / 2, lineHeight / 2)
                    End Using
                    Dim name As String = Chart.PlainText(entry.Item3)
                    g.DrawString(name, font, Brushes.Black, px + lineHeight * 0.7F, legend.Y + 2)
                    px += lineHeight + g.MeasureString(name, font).Width + 10
                Next
            End Using
        End Sub
    End Class

    ' Groups the points of regularly spaced data and reduces each group to one value.
    Public Class ArrayMath
        Private groupSize As Integer = 1

        Public Sub New(data As Date())
        End Sub

        Public Function selectRegularSpacing(majorTickStep As Double) As ArrayMath
            groupSize = Math.Max(1, CInt(Math.Ceiling(majorTickStep)))
            Return Me
        End Function

        ''' <summary>
        ''' Any method other than AggregateFirst averages in this stub, so ChartDirector's sum,
        ''' minimum, maximum and other methods all give the mean.
        ''' </summary>
        Public Function aggregate(data As Double(), method As Integer) As Double()
            Dim groups As Integer = (data.Length + groupSize - 1) \ groupSize
            Dim result(groups - 1) As Double
            For groupIndex As Integer = 0 To groups - 1
                Dim first As Integer = groupIndex * groupSize
                Dim count As Integer = Math.Min(groupSize, data.Length - first)
                If method = Chart.AggregateFirst Then
                    result(groupIndex) = data(first)
                Else
                    Dim sum As Double = 0
                    For i As Integer = first To first + count - 1
                        sum += data(i)
                    Next
                    result(groupIndex) = sum / count
                End If
            Next
            Return result
        End Function

        Public Function aggregate(data As Date(), method As Integer) As Date()
            Dim seconds As Double() = Array.ConvertAll(data, Function(d) d.Ticks / CDbl(TimeSpan.TicksPerSecond))
            Return Array.ConvertAll(aggregate(seconds, method), Function(s) New Date(CLng(s * TimeSpan.TicksPerSecond)))
        End Function
    End Class

End Namespace
