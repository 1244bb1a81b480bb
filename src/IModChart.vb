' Contract for chart modules: a name, chart count, and drawing a numbered chart into a viewer.
Imports ChartDirector

Interface IModChart
    Function getName() As String
    Function getNoOfCharts() As Integer
    Sub createChart(viewer As WinChartViewer, chartNo As String)
End Interface
