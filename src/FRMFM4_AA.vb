Imports ChartDirector

Public Class FRMFM4_AA
    Dim MessPkt(260000) As MessPktHFA3_t
    Dim Maxw(6) As Single
    Dim y1, y2 As Single
    Dim timeStamps() As Date
    Dim dataSeries1() As Double
    Dim dataSeries2() As Double
    Private minDate As Date ' The minimum date value
    Private DateRange As Double ' The range of the date values in seconds
    Private maxValue As Double ' Maximum Y-axis value
    Private minValue As Double ' Minimum Y-axis value
    Private currentDuration As Double = 60 ' Currently visible duration in seconds
    Private minDuration As Double = 60 ' Minimum allowed visible duration in seconds
    Dim ipxx As Long
    Dim ipx As Long
    Dim Startdatum As Date
    Dim hasFinishedInitialization As Boolean = False ' In .NET, when initializing the
    ' WinChartViewer, the ViewPortChanged event can fire before it is fully initialized.
    Private startdate As New DateTimePicker
    Private Sub FRMFM4_AA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Left = FRMFM4.Left + FRMFM4.Width
        Me.Top = 0
        Me.Width = 1072
        Me.Height = 644
        Me.Text = spFM4(65)
        On Error GoTo Fehler

        LBLFilename.Text = ""
        LBLMessort.Text = spFM4(42)
        LBLKommentar.Text = spFM4(44)
        LBLBearbeiter.Text = spFM4(43)
        If FRMFM4.CMBMesstyp.SelectedIndex = 0 Then
            test = True
        End If
        LBLTitel.Text = spFM4(39)
        LBLStatus.Text = spFM4(36)
        LBLBeginn.Text = spFM4(40)
        LBLDauer.Text = spFM4(41)
        LBLAnzeige.Text = spFM4(62)
        LBLZoom.Text = spFM4(63)
        LBLMaxAnzeige.Text = spFM4(64)
        TXTSamplePeriod.Text = 1000
        CMBAnzeige.Items.Clear()
        CMBAnzeige.Items.Add("1")
        CMBAnzeige.Items.Add("2")
        CMBAnzeige.Items.Add("5")
        CMBAnzeige.Items.Add("10")
        CMBAnzeige.Items.Add("30")
        CMBAnzeige.Items.Add("60")
        CMBAnzeige.SelectedIndex = 0


        CMDSpeichern.Text = spBUTT(4)
        CMDKopieren.Text = spBUTT(12)
        CMDDrucken.Text = spBUTT(13)
        CMDZurück.Text = spBUTT(10)
        CMDStart.Text = spBUTT(14)
        CMDStop.Text = spBUTT(15)
        CMDZeiger.Text = spBUTT(16)
        CMDZoomIn.Text = spBUTT(17)
        CMDZoomOut.Text = spBUTT(18)
        CMDXZoom.Text = spBUTT(19)
        CMDXYZoom.Text = spBUTT(20)

        x_meßwert = 0
        y_meßwert = 0
        z_meßwert = 0
        xyz_meßwert = 0

        LoadData()

        ' Without loaded data timeStamps is Nothing; this access raises and On Error jumps to
        ' Fehler, so the chart is drawn without viewport setup.
        minDate = timeStamps(0)
        ' Span from first to last sample in seconds, e.g. 3600 rows one second apart give 3599.
        DateRange = timeStamps(timeStamps.Length - 1).Subtract(minDate).TotalSeconds
        startdate.MinDate = minDate
        startdate.MaxDate = minDate.AddSeconds(DateRange)

        minDuration = 60
        If (currentDuration < 60) Then
            currentDuration = 60
        End If

        ' A single sample gives a zero span; leaving here avoids dividing by it below, and no
        ' chart is drawn.
        If (DateRange = 0) Then
            Exit Sub
        End If

        ' Limit the zooming to the range of the axis
        ChartViewer1.ZoomInWidthLimit = minDuration / DateRange

        ' Initialize the WinChartViewer
        ChartViewer1.ViewPortWidth = currentDuration / DateRange
        ' Aligns the viewport's right edge with the end of the data so the latest samples show
        ' first.
        ChartViewer1.ViewPortLeft() = 1 - ChartViewer1.ViewPortWidth

        ' Mark the initialization completed
        hasFinishedInitialization = True

        ' This fires ViewPortChanged, which draws the chart and syncs the scroll bars; the
        ' handlers check hasFinishedInitialization, so the flag is set first.
        ChartViewer1.updateViewPort(True, True)
Fehler:
        ChartViewer1.MouseUsage = WinChartMouseUsage.ScrollOnDrag


        CreateChart(ChartViewer1)
    End Sub
    ''' <summary>
    ''' Copies records 1 to ipx into the zero-based arrays the chart uses; with ipx 0 they stay
    ''' unassigned.
    ''' </summary>
    Private Sub LoadData()
        AufzeichnungÖffnen()
        If ipx = 0 Then Exit Sub
        With MessPkt(ipx)
            Dim enddatum As Date = DateAdd("s", ipx - 1, Startdatum)
            Dim beginndatum As Date = Startdatum
            Dim d1 As Date = DateAdd("s", -ipx, enddatum)
            ' Start and end lie ipx - 1 seconds apart, so d1 is ipx seconds before the end and
            ' currentDuration equals ipx, e.g. 3600 rows give 3600.
            currentDuration = DateDiff("s", d1, enddatum)
            ' This local DateRange shadows the field; the field is set in the Load handler from
            ' the timestamps.
            Dim DateRange As Long = DateDiff("s", beginndatum, enddatum) + 1


            ReDim timeStamps(ipx - 1)
            ReDim dataSeries1(ipx - 1)
            ReDim dataSeries2(ipx - 1)

            For i As Long = 0 To ipx - 1
                timeStamps(i) = MessPkt(i + 1).t
                dataSeries1(i) = MessPkt(i + 1).y1
                dataSeries2(i) = MessPkt(i + 1).y2
            Next


        End With
    End Sub
    Sub AufzeichnungÖffnen()
        ' Any read or conversion error jumps to Fehler, which keeps the rows parsed so far and
        ' closes the file.
        On Error GoTo Fehler
        Dim zeile As String, dateiname As String = ""

        With OpenFileDialog1
            .FileName = ""
            .Title = spHFA3(94)
            .CheckFileExists = True
            .InitialDirectory = App7Path & "\Aufzeichnung"
            .Filter = spHFA3(2) & " (*FAW.DAT,*FAV.DAT)|*FAW.DAT;*FAV.DAT"
        End With
        OpenFileDialog1.ShowDialog()
        dateiname = OpenFileDialog1.FileName
        FileClose(31)
        ' A cancelled dialog leaves FileName empty; ipx then keeps its earlier value, 0 on first
        ' use.
        If dateiname = "" Then
            Exit Sub
        End If
        FileOpen(31, dateiname, OpenMode.Input)
        LBLFilename.Text = dateiname
        zeile = LineInput(31)
        ' The unit in the first header line sets the file kind; Text5 carries it to CreateChart,
        ' which picks the S/Sm or E/Em legend labels from it.
        If InStr(1, zeile, "mV/m", CompareMethod.Binary) Then
            LBLTitel.Text = Replace(LBLTitel.Text, "µW/m²", "mV/m", 1, -1, CompareMethod.Binary)
            Text5.Text = "_FAV.DAT"
        Else
            Text5.Text = "_FAW.DAT"
        End If
        zeile = LineInput(31)
        LBLZeit1.Text = Mid(zeile, 15, Len(zeile))
        Startdatum = DateAdd("s", 1, CDate(LBLZeit1.Text))
        zeile = LineInput(31)
        LBLZeit2.Text = Mid(zeile, 15, Len(zeile))
        zeile = LineInput(31)
        TXTBearbeiter.Text = Replace(Replace(zeile, spFM4(53), "", 1, -1, CompareMethod.Binary), vbTab, "", 1, -1, CompareMethod.Binary)
        zeile = LineInput(31)
        TXTMessort.Text = Replace(Replace(zeile, spFM4(54), "", 1, -1, CompareMethod.Binary), vbTab, "", 1, -1, CompareMethod.Binary)
        zeile = LineInput(31)
        TXTKommentar.Text = Replace(Replace(zeile, spFM4(55), "", 1, -1, CompareMethod.Binary), vbTab, "", 1, -1, CompareMethod.Binary)
        zeile = LineInput(31)
        zeile = LineInput(31)

        zeile = LineInput(31)
        zeile = LineInput(31)

        zeile = LineInput(31)
        ' Lines are skipped until one containing spHFA3(58); its text from character 18 is the
        ' sample count, which Fehler then replaces by the rows actually read.
        Do
            zeile = LineInput(31)
        Loop While InStr(zeile, spHFA3(58)) = 0
        Dim anzahl As Integer = Val(Mid(zeile, 18, Len(zeile)))
        ipx = anzahl : ipxx = anzahl
        zeile = LineInput(31)
        zeile = LineInput(31)
        zeile = LineInput(31)
        Dim p2 As String
        Dim t(7) As String
        ' The date part is taken as the first 10 characters of the date's string form in the
        ' current culture.
        Dim t1 As String = (Mid(Startdatum, 1, 10))
        Dim t2 As String = (Mid(DateAdd("d", 1, Startdatum), 1, 10))
        p2 = t1
        Dim t3 As String
        Dim st As String

        Dim w As Integer
        For w = 1 To 2
            Maxw(w) = 0
        Next
        Dim i As Integer = 0
        Do While Not EOF(31) ' Check for end of file.
            i += 1
            zeile = LineInput(31)
            If SysDot = 1 Then zeile = Replace(zeile, ".", ",", 1, -1, CompareMethod.Binary)
            If SysDot = 0 Then zeile = Replace(zeile, ",", ".", 1, -1, CompareMethod.Binary)
            ' Runs of one to twelve spaces become tabs, longest first, so each run turns into as
            ' few tabs as possible; 13 spaces give two tabs, which the next step merges into one.
            zeile = Replace(zeile, "            ", vbTab, 1, -1, CompareMethod.Binary)
            zeile = Replace(zeile, "           ", vbTab, 1, -1, CompareMethod.Binary)
            zeile = Replace(zeile, "          ", vbTab, 1, -1, CompareMethod.Binary)
            zeile = Replace(zeile, "         ", vbTab, 1, -1, CompareMethod.Binary)
            zeile = Replace(zeile, "        ", vbTab, 1, -1, CompareMethod.Binary)
            zeile = Replace(zeile, "       ", vbTab, 1, -1, CompareMethod.Binary)
            zeile = Replace(zeile, "      ", vbTab, 1, -1, CompareMethod.Binary)
            zeile = Replace(zeile, "    ", vbTab, 1, -1, CompareMethod.Binary)
            zeile = Replace(zeile, "   ", vbTab, 1, -1, CompareMethod.Binary)
            zeile = Replace(zeile, "  ", vbTab, 1, -1, CompareMethod.Binary)
            zeile = Replace(zeile, " ", vbTab, 1, -1, CompareMethod.Binary)
            zeile = Replace(zeile, vbTab & vbTab, vbTab, 1, -1, CompareMethod.Binary)
            t3 = Mid(zeile, 1, 8)
            ' A row stamped 00:00:00 moves the date part to the day after Startdatum; p2 never
            ' moves back, so only one midnight crossing is followed.
            If t3 = "00:00:00" Then
                p2 = t2
            End If
            st = CDate(p2 & " " & t3)
            If InStr(zeile, vbTab, CompareMethod.Binary) Then
                t = Split(zeile, vbTab, -1, CompareMethod.Binary)
            Else
                t = Split(zeile, " ", -1, CompareMethod.Binary)
            End If
            MessPkt(i).t = st
            With MessPkt(i)
                .y1 = Val(t(1))
                .y2 = Val(t(2))
                .ipmax = i
                ' Maxw takes the value of each row that is higher than the row before; row 1 is
                ' compared with MessPkt(0), which the reader never fills.
                If .y1 > MessPkt(i - 1).y1 Then Maxw(1) = .y1
                If .y2 > MessPkt(i - 1).y2 Then Maxw(2) = .y2
            End With

        Loop
Fehler:
        ' A row that failed to parse is not counted.
        If Err.Number <> 0 And i > 0 Then i -= 1
        ipx = i : ipxx = i
        FileClose(31)
    End Sub
    Public Sub CreateChart(viewer As WinChartViewer)

        Chart.setLicenseCode("YOUR-CHARTDIRECTOR-LICENSE-CODE")

        ' Get the start date and end date that are visible on the chart.
        Dim viewPortStartDate As Date = minDate.AddSeconds(Math.Round(viewer.ViewPortLeft * DateRange))
        Dim viewPortEndDate As Date = viewPortStartDate.AddSeconds(Math.Round(viewer.ViewPortWidth * DateRange))

        On Error GoTo Fehler
        ' Extract the part of the data arrays that are visible.
        Dim startIndex As Integer = Array.BinarySearch(timeStamps, viewPortStartDate)
        ' A negative result is the complement of the next larger index; stepping one back keeps
        ' the sample before the start so the line enters from the left edge.
        If (startIndex < 0) Then startIndex = (Not startIndex) - 1

        Dim endIndex As Integer = Array.BinarySearch(timeStamps, viewPortEndDate)
        ' The end takes the next larger sample, clamped to the last index, so the line reaches the
        ' right edge.
        If (endIndex < 0) Then endIndex = IIf((Not endIndex) < timeStamps.Length, Not endIndex, timeStamps.Length - 1)

        Dim noOfPoints As Integer = endIndex - startIndex + 1

        ' Extract the visible data into new arrays.
        Dim viewPortTimeStamps(noOfPoints - 1) As Date
        Dim viewPortDataSeries1(noOfPoints - 1) As Double
        Dim viewPortDataSeries2(noOfPoints - 1) As Double
        Array.Copy(timeStamps, startIndex, viewPortTimeStamps, 0, noOfPoints)
        Array.Copy(dataSeries1, startIndex, viewPortDataSeries1, 0, noOfPoints)
        Array.Copy(dataSeries2, startIndex, viewPortDataSeries2, 0, noOfPoints)

        ' 845 is the plot area width in pixels; fewer points are drawn unreduced.
        If UBound(viewPortTimeStamps) + 1 < 845 Then GoTo Zeichnen

        Dim m As ArrayMath = New ArrayMath(viewPortTimeStamps)
        ' Groups leave about one point per two pixels: 8450 points make groups of 20, about 422
        ' points.
        m.selectRegularSpacing(viewPortTimeStamps.Length / (845 / 2))
        ' Each group keeps its first timestamp and the average of its values.
        viewPortTimeStamps = m.aggregate(viewPortTimeStamps, Chart.AggregateFirst)


        viewPortDataSeries1 = m.aggregate(viewPortDataSeries1, Chart.AggregateAvg)
        viewPortDataSeries2 = m.aggregate(viewPortDataSeries2, Chart.AggregateAvg)
Fehler:
Zeichnen:
        ' Create the chart object using the selected size
        Dim c As XYChart = New XYChart(904, 440)
        ' Set the plot area with a white background and light grey grid lines.
        c.setPlotArea(50, 30, 845, 330, &HFFFFFF, -1, -1, &HCCCCCC, &HCCCCCC)

        ' As the data can lie outside the plotarea in a zoomed chart, we need to enable clipping.
        c.setClipping()

        ' Add a legend box at the bottom of the plot area.
        Dim l As LegendBox = c.addLegend2(30, 400, 6, "Arial Bold", 10)
        l.setBackground(Chart.Transparent, Chart.Transparent)
        l.setWidth(700)

        ' Set the x-axis tick density to 75 pixels.
        c.xAxis().setTickDensity(75, 15)
        c.xAxis().setWidth(2)
        c.yAxis().setWidth(2)

        If CHKLog.Checked = True Then
            c.yAxis.setLogScale3()
        End If


        ' Add line layer to the chart.
        Dim layer As LineLayer = c.addLineLayer2()
        layer.setLineWidth(1)
        layer.setXData(viewPortTimeStamps)

        ' Add the data series as lines to the line layer.
        If noOfPoints > 0 Then
            If Text5.Text = "_FAW.DAT" Then
                ' The legend shows the last value of the whole recording, not of the visible
                ' range.
                layer.addDataSet(viewPortDataSeries1, &HFF0000, c.formatValue(dataSeries1(UBound(dataSeries1)), "S: <*bgColor=FFFFFF*> {value|2} "))
                layer.addDataSet(viewPortDataSeries2, &HFFA500, c.formatValue(dataSeries2(UBound(dataSeries2)), "Sm: <*bgColor=FFFFFF*> {value|2} "))
            Else
                layer.addDataSet(viewPortDataSeries1, &HFF0000, c.formatValue(dataSeries1(UBound(dataSeries1)), "E: <*bgColor=FFFFFF*> {value|2} "))
                layer.addDataSet(viewPortDataSeries2, &HFFA500, c.formatValue(dataSeries2(UBound(dataSeries2)), "Em: <*bgColor=FFFFFF*> {value|2} "))
            End If

        End If

        ' Configure the x-axis scale with a date range from viewPortStartDate to viewPortEndDate.
        ' The scaling will be determined by the startDate and endDate.
        c.xAxis().setDateScale(viewPortStartDate, viewPortEndDate)

        ' The x-axis label format depends on the range of the axis. When the axis range is large, we
        ' only show the year. When the axis range is less than two years, we show month and year.
        ' When the axis range is less than 2 months, we show dd mmm yyyy. When the axis range is
        ' less than 2 days, we show hh:nn dd mmm. When the axis range is less than 2 hours, we show
        ' hh:mm:ss.
        c.xAxis().setFormatCondition("align", 360 * 86400)
        c.xAxis().setLabelFormat("{value|yyyy}")

        c.xAxis().setFormatCondition("align", 30 * 86400)
        c.xAxis().setMultiFormat(Chart.StartOfYearFilter(), "<*font=bold*>{value|mmm yyyy}", _
        Chart.AllPassFilter(), "{value|mmm}")

        c.xAxis().setFormatCondition("align", 86400)
        c.xAxis().setMultiFormat(Chart.StartOfYearFilter(), "<*block,halign=left*><*font=bold*>" & _
            "{value|mmm dd<*br*>yyyy}", _
        Chart.StartOfMonthFilter(), "<*font=bold*>{value|mmm dd}")
        c.xAxis().setMultiFormat2(Chart.AllPassFilter(), "{value|dd}")

        c.xAxis().setFormatCondition("else")
        c.xAxis().setMultiFormat(Chart.StartOfDayFilter(), "<*font=bold*>{value|hh:nn<*br*>" & _
        "mmm dd}", Chart.AllPassFilter(), "{value|hh:nn:ss}")

        ' minValue and maxValue both start at 0, so the first pass auto-scales and stores the full
        ' y range; later vertical zoom is computed against that stored range.
        If ((viewer.ZoomDirection = WinChartDirection.Horizontal) Or (minValue = maxValue)) Then
            ' Set auto-scaling if vertical scrolling or zooming is disabled, or if the axis has a zero
            ' range.
            c.layout()
            minValue = c.yAxis().getMinValue()
            maxValue = c.yAxis().getMaxValue()
        ElseIf (CHKLog.Checked = False) Then
            ' Get the actual data range for linear scale.
            Dim axisLowerLimit As Double = maxValue - (maxValue - minValue) * (viewer.ViewPortTop + viewer.ViewPortHeight)
            Dim axisUpperLimit As Double = maxValue - (maxValue - minValue) * viewer.ViewPortTop

            ' Set the y-axis range to the actual data range
            c.yAxis().setLinearScale(axisLowerLimit, axisUpperLimit)

            ' In linear scale, the default setting is to add 20% margin to the y-axis range.
            ' We change it to no margin by enforcing the top/bottom edges to fit the data range.
            c.yAxis().setRounding(False, False)
        Else
            ' Get the actual data range for log scale.
            Dim axisLowerLimit As Double = maxValue * Math.Pow(minValue / maxValue, viewer.ViewPortTop + viewer.ViewPortHeight)
            Dim axisUpperLimit As Double = maxValue * Math.Pow(minValue / maxValue, viewer.ViewPortTop)

            ' Set the y-axis range to the actual data range.
            c.yAxis().setLogScale(axisLowerLimit, axisUpperLimit)

            c.yAxis().setRounding(True, True)
        End If

        ' Assign the chart to the WinChartViewer
        ChartViewer1.Chart = c

    End Sub
    Private Sub CMDZeiger_Click(sender As Object, e As EventArgs) Handles CMDZeiger.Click
        CMDZeiger.BackColor = System.Drawing.Color.PaleTurquoise
        CMDZoomIn.BackColor = BackColor
        CMDZoomOut.BackColor = BackColor
        CMDXZoom.BackColor = BackColor
        CMDXYZoom.BackColor = BackColor
        ChartViewer1.MouseUsage = WinChartMouseUsage.ScrollOnDrag
    End Sub
    ''' <summary>
    ''' Pointer, zoom in and zoom out set the mouse usage; X and XY zoom set the direction. Each
    ''' handler highlights its button and clears CMDZeiger and its counterparts.
    ''' </summary>
    Private Sub CMDZoomIn_Click(sender As Object, e As EventArgs) Handles CMDZoomIn.Click
        CMDZeiger.BackColor = BackColor
        CMDZoomIn.BackColor = System.Drawing.Color.PaleTurquoise
        CMDZoomOut.BackColor = BackColor
        ChartViewer1.MouseUsage = WinChartMouseUsage.ZoomIn
    End Sub
    Private Sub CMDXZoom_Click(sender As Object, e As EventArgs) Handles CMDXZoom.Click
        CMDZeiger.BackColor = BackColor
        CMDXZoom.BackColor = System.Drawing.Color.PaleTurquoise
        CMDXYZoom.BackColor = BackColor
        ChartViewer1.ScrollDirection = WinChartDirection.Horizontal
        ChartViewer1.ZoomDirection = WinChartDirection.Horizontal

        ' Fix the viewport to show the entire y-axis
        ChartViewer1.ViewPortTop = 0
        ChartViewer1.ViewPortHeight = 1
        If (hasFinishedInitialization) Then
            ChartViewer1.updateViewPort(True, False)
        End If
    End Sub
    Private Sub CMDXYZoom_Click(sender As Object, e As EventArgs) Handles CMDXYZoom.Click
        CMDZeiger.BackColor = BackColor
        CMDXZoom.BackColor = BackColor
        CMDXYZoom.BackColor = System.Drawing.Color.PaleTurquoise
        ChartViewer1.ScrollDirection = WinChartDirection.HorizontalVertical
        ChartViewer1.ZoomDirection = WinChartDirection.HorizontalVertical
    End Sub
    Private Sub CMDZoomOut_Click(sender As Object, e As EventArgs) Handles CMDZoomOut.Click
        CMDZeiger.BackColor = BackColor
        CMDZoomIn.BackColor = BackColor
        CMDZoomOut.BackColor = System.Drawing.Color.PaleTurquoise
        ChartViewer1.MouseUsage = WinChartMouseUsage.ZoomOut
    End Sub
    Private Sub CMBAnzeige_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CMBAnzeige.SelectedIndexChanged
        ValidateDuration()
    End Sub
    Private Sub CMBAnzeige_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CMBAnzeige.KeyPress
        If e.KeyChar = vbCr Then
            ValidateDuration()
        End If
    End Sub
    Private Sub CMBAnzeige_Leave(sender As Object, e As EventArgs) Handles CMBAnzeige.Leave
        ValidateDuration()
    End Sub
    Private Sub CMDZurück_Click(sender As Object, e As EventArgs) Handles CMDZurück.Click
        Me.Close()
    End Sub
    Private Sub CMDKopieren_Click(sender As Object, e As EventArgs) Handles CMDKopieren.Click
        System.Windows.Forms.Application.DoEvents()
        CopyPicture(PicPrinter)
    End Sub
    Private Sub CMDDrucken_Click(sender As Object, e As EventArgs) Handles CMDDrucken.Click
        CopyPicture(PicPrinter)
        Printer.DefaultPageSettings.Landscape = True
        Printer.Print()
    End Sub
    Private Function BinarySearch(ARR As Object, target As Object) As Object
        On Error GoTo Fehler
        Dim middle, first, last, sgn As Long
        first = LBound(ARR)
        last = UBound(ARR)
        ' sgn lets the search run on ascending or descending arrays; without an exact match the
        ' result is last, where the search ended.
        sgn = Math.Sign(ARR(last) - ARR(first))
        While first <= last
            ' / yields a Double rounded to Long on assignment, e.g. (0 + 3) / 2 = 1.5 becomes 2.
            middle = (first + last) / 2
            Dim compare As Object = Math.Sign(ARR(middle) - target) * sgn
            Select Case compare
                Case 0
                    Return middle
                Case -1
                    first = middle + 1
                Case 1
                    last = middle - 1
            End Select
        End While
        Return IIf(first > last, last, first)
Fehler:
    End Function
    Private Sub ChartViewer1_ViewPortChanged(sender As Object, e As WinViewPortEventArgs) Handles ChartViewer1.ViewPortChanged
        Dim viewPortStartDate As Date = minDate.AddSeconds(Math.Round(ChartViewer1.ViewPortLeft * DateRange))
        currentDuration = Math.Round(ChartViewer1.ViewPortWidth * DateRange)

        ' Visible minutes rounded to the nearest whole: 1800 s gives x = 30.5, Int 30. Durations
        ' not listed leave the combo text as it was.
        Dim x As Double = 0.5 + (DateRange * ChartViewer1.ViewPortWidth / 60)
        If Int(x) = 0 Then
            CMBAnzeige.Text = 1
        ElseIf Int(x) = 1 Or Int(x) = 2 Or Int(x) = 5 Or Int(x) = 10 Or Int(x) = 30 Or Int(x) = 60 _
        Or Int(x) = 720 Or Int(x) = 1440 Then
            CMBAnzeige.Text = Int(x)
        End If

        ' The scroll bars are configured to have a range of 0 - 1 billion. Update the properties of
        ' the scroll bars according to the current view port.
        HScrollBar1.Enabled = (ChartViewer1.ViewPortWidth < 1)
        ' The bars span 0 to one billion; a viewport width of 0.1 gives LargeChange 100,000,000
        ' and SmallChange a tenth of that.
        HScrollBar1.LargeChange = Math.Ceiling(ChartViewer1.ViewPortWidth * (HScrollBar1.Maximum - _
            HScrollBar1.Minimum))
        HScrollBar1.SmallChange = Math.Ceiling(HScrollBar1.LargeChange * 0.1)
        HScrollBar1.Value = Math.Round(ChartViewer1.ViewPortLeft * (HScrollBar1.Maximum - HScrollBar1.Minimum)) _
        + HScrollBar1.Minimum
        VScrollBar1.Enabled = (ChartViewer1.ViewPortHeight < 1)
        VScrollBar1.LargeChange = Math.Ceiling(ChartViewer1.ViewPortHeight * (VScrollBar1.Maximum - _
            VScrollBar1.Minimum))
        VScrollBar1.SmallChange = Math.Ceiling(VScrollBar1.LargeChange * 0.1)
        VScrollBar1.Value = Math.Round(ChartViewer1.ViewPortTop * (VScrollBar1.Maximum - VScrollBar1.Minimum)) _
            + VScrollBar1.Minimum

        If (e.NeedUpdateChart) Then
            CreateChart(ChartViewer1)
        End If

        If (e.NeedUpdateImageMap) Then
            UpdateImageMap()
        End If
    End Sub
    Private Sub ChartViewer1_MouseMove(sender As Object, e As MouseEventArgs) Handles ChartViewer1.MouseMove
        ' Only without a pressed button, so dragging builds no image map.
        If (e.Button = MouseButtons.None) Then
            UpdateImageMap()
        End If
    End Sub
    Private Sub UpdateImageMap()
        If ChartViewer1.ImageMap = "" Then
            ChartViewer1.ImageMap = ChartViewer1.Chart.getHTMLImageMap("clickable", _
            "", "title='[{dataSetName}] {x|hh:nn:ss}: {value|2}'")
        End If
    End Sub
    Private Sub ValidateDuration()
        Dim newDuration As Double = 0
        Try
            ' The combo holds minutes; text that does not convert throws and leaves 0, which the
            ' clamp raises to minDuration.
            newDuration = CMBAnzeige.Text * 60
        Catch ex As Exception

        End Try
        If (newDuration < minDuration) Then newDuration = minDuration
        ' 5 minutes with DateRange 3600 give a width of 300 / 3600; nothing happens before setup
        ' or when the duration is unchanged.
        If (hasFinishedInitialization And (newDuration <> currentDuration)) Then
            currentDuration = newDuration
            ChartViewer1.ViewPortWidth = newDuration / DateRange
            ChartViewer1.updateViewPort(True, False)
        End If
    End Sub
    Private Sub Printer_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles Printer.PrintPage
        Dim g As System.Drawing.Graphics = e.Graphics
        Dim i As System.Drawing.Image = Nothing
        ' The page is printed from the clipboard image; without one it stays empty.
        If Clipboard.ContainsImage Then
            i = Clipboard.GetImage()
        End If
        If i Is Nothing Then Exit Sub
        Dim imgCords As New Point(e.MarginBounds.Left, e.MarginBounds.Top)
        ' Drawn at the top-left margin at the image's own pixel size, without scaling.
        Dim imgRect As New Rectangle(imgCords.X, imgCords.Y, i.Width, i.Height)
        g.DrawImage(i, imgRect)
    End Sub
    Private Sub CHKLog_CheckedChanged(sender As Object, e As EventArgs) Handles CHKLog.CheckedChanged
        CreateChart(ChartViewer1)
    End Sub
    Private Sub HScrollbar1_ValueChanged(sender As Object, e As EventArgs) Handles HScrollBar1.ValueChanged
        ' Setting Value in ViewPortChanged also raises this event; before setup the viewport stays
        ' untouched.
        If (hasFinishedInitialization) Then
            ' 500,000,000 gives ViewPortLeft 0.5.
            ChartViewer1.ViewPortLeft = (HScrollBar1.Value - HScrollBar1.Minimum) / _
                (HScrollBar1.Maximum - HScrollBar1.Minimum)
            ChartViewer1.updateViewPort(True, False)
        End If
    End Sub
    Private Sub VScrollbar1_ValueChanged(sender As Object, e As EventArgs) Handles VScrollBar1.ValueChanged
        If (hasFinishedInitialization) Then
            ChartViewer1.ViewPortTop = (VScrollBar1.Value - VScrollBar1.Minimum) / _
        (VScrollBar1.Maximum - VScrollBar1.Minimum)
            ChartViewer1.updateViewPort(True, False)
        End If
    End Sub
End Class
