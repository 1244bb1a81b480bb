' Stand-in for ChartDirector's Windows Forms chart viewer (see XYChart.vb): a picture box that shows
' the chart's image and keeps a view port (0 to 1 on each axis) that the mouse scrolls and zooms.
Namespace Global.ChartDirector

    Public Enum WinChartMouseUsage
        ScrollOnDrag
        ZoomIn
        ZoomOut
    End Enum

    Public Enum WinChartDirection
        Horizontal
        HorizontalVertical
    End Enum

    Public Class WinViewPortEventArgs
        Inherits EventArgs
        Public ReadOnly Property NeedUpdateChart As Boolean
        Public ReadOnly Property NeedUpdateImageMap As Boolean

        Public Sub New(needUpdateChart As Boolean, needUpdateImageMap As Boolean)
            Me.NeedUpdateChart = needUpdateChart
            Me.NeedUpdateImageMap = needUpdateImageMap
        End Sub
    End Class

    Public Class WinChartViewer
        Inherits PictureBox

        Public Event ViewPortChanged(sender As Object, e As WinViewPortEventArgs)

        Private shownChart As XYChart
        Private dragStart As Point
        Private dragLeft, dragTop As Double

        Public Property ViewPortLeft As Double = 0
        Public Property ViewPortWidth As Double = 1
        Public Property ViewPortTop As Double = 0
        Public Property ViewPortHeight As Double = 1
        Public Property ZoomInWidthLimit As Double = 0.01
        Public Property MouseUsage As WinChartMouseUsage = WinChartMouseUsage.ScrollOnDrag
        Public Property ScrollDirection As WinChartDirection = WinChartDirection.Horizontal
        Public Property ZoomDirection As WinChartDirection = WinChartDirection.Horizontal
        ''' <summary>
        ''' This stub stores the image map but never reads it, so no hot spots appear over the
        ''' chart.
        ''' </summary>
        Public Property ImageMap As String = ""

        Public Property Chart As XYChart
            Get
                Return shownChart
            End Get
            Set(value As XYChart)
                shownChart = value
                Image = If(value Is Nothing, Nothing, value.makeImage())
            End Set
        End Property

        ''' <summary>
        ''' The height floor is a fixed 0.001 in this stub, where ChartDirector's viewer has a
        ''' settable ZoomInHeightLimit; the width floor does follow ZoomInWidthLimit.
        ''' </summary>
        Public Sub updateViewPort(needUpdateChart As Boolean, needUpdateImageMap As Boolean)
            ViewPortWidth = Math.Min(1, Math.Max(ViewPortWidth, ZoomInWidthLimit))
            ViewPortHeight = Math.Min(1, Math.Max(ViewPortHeight, 0.001))
            ViewPortLeft = Math.Min(1 - ViewPortWidth, Math.Max(0, ViewPortLeft))
            ViewPortTop = Math.Min(1 - ViewPortHeight, Math.Max(0, ViewPortTop))
            RaiseEvent ViewPortChanged(Me, New WinViewPortEventArgs(needUpdateChart, needUpdateImageMap))
        End Sub

        Private ReadOnly Property PlotArea As Rectangle
            Get
                If shownChart Is Nothing Then Return ClientRectangle
                Return shownChart.PlotArea
            End Get
        End Property

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            dragStart = e.Location
            dragLeft = ViewPortLeft
            dragTop = ViewPortTop
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button <> MouseButtons.Left OrElse MouseUsage <> WinChartMouseUsage.ScrollOnDrag Then Return
            Dim area As Rectangle = PlotArea
            ViewPortLeft = dragLeft - (e.X - dragStart.X) / area.Width * ViewPortWidth
            If ScrollDirection = WinChartDirection.HorizontalVertical Then
                ViewPortTop = dragTop - (e.Y - dragStart.Y) / area.Height * ViewPortHeight
            End If
            updateViewPort(True, False)
        End Sub

        ' A click zooms in or out by two around the point clicked, keeping that point in place.
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button <> MouseButtons.Left OrElse MouseUsage = WinChartMouseUsage.ScrollOnDrag Then Return
            ' Each click zooms by a fixed factor of two here, whereas ChartDirector's viewer takes
            ' the factor from its ZoomInRatio and ZoomOutRatio properties.
            Dim factor As Double = If(MouseUsage = WinChartMouseUsage.ZoomIn, 0.5, 2)
            Dim area As Rectangle = PlotArea
            Dim fx As Double = Math.Min(1, Math.Max(0, (e.X - area.Left) / area.Width))
            Dim newWidth As Double = Math.Min(1, Math.Max(ViewPortWidth * factor, ZoomInWidthLimit))
            ViewPortLeft += fx * (ViewPortWidth - newWidth)
            ViewPortWidth = newWidth
            If ZoomDirection = WinChartDirection.HorizontalVertical Then
                Dim fy As Double = Math.Min(1, Math.Max(0, (e.Y - area.Top) / area.Height))
                Dim newHeight As Double = Math.Min(1, ViewPortHeight * factor)
                ViewPortTop += fy * (ViewPortHeight - newHeight)
                ViewPortHeight = newHeight
            End If
            updateViewPort(True, False)
        End Sub
    End Class

End Namespace
