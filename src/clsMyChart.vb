Option Explicit On

''' <summary>
''' Draws frmGraph's samples into its chart: the values given to SetData, in volts, against the
''' elapsed time of their samples, (sample number - 1) / DataUnitTM, over the samples of
''' SetXDataRange.
''' </summary>
Public Class clsMyChart
    Public MyChartObject As System.Windows.Forms.DataVisualization.Charting.Chart
    Public XAxisTitle As String = ""
    Public DataUnitTM As Double = 1
    Public DrawLineColor As Color = Color.Blue

    Private mData As New ArrayList
    Private mMinN As Integer
    Private mMaxN As Integer

    Public Sub SetData(data As ArrayList)
        mData = data
    End Sub

    Public Sub SetXDataRange(minN As Integer, maxN As Integer)
        mMinN = minN
        mMaxN = maxN
    End Sub

    ''' <summary>
    ''' The values are spread evenly over minN to maxN, since frmGraph may have reduced them to
    ''' min/max pairs.
    ''' </summary>
    Public Sub SetDataSource()
        Dim series As System.Windows.Forms.DataVisualization.Charting.Series = MyChartObject.Series(0)
        Dim stepN As Double = 0
        Dim i As Integer

        series.Points.Clear()
        series.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        series.Color = DrawLineColor
        If mData.Count > 1 Then stepN = (mMaxN - mMinN) / (mData.Count - 1)
        For i = 0 To mData.Count - 1
            series.Points.AddXY((mMinN - 1 + i * stepN) / DataUnitTM, CDbl(mData(i)))
        Next
        With MyChartObject.ChartAreas(0).AxisX
            .Title = XAxisTitle
            .Minimum = (mMinN - 1) / DataUnitTM
            .Maximum = (mMaxN - 1) / DataUnitTM
        End With
        MyChartObject.Invalidate()
    End Sub

    Public Sub SetAxisYRangeManual(min As Double, max As Double)
        MyChartObject.ChartAreas(0).AxisY.Minimum = min
        MyChartObject.ChartAreas(0).AxisY.Maximum = max
        MyChartObject.Invalidate()
    End Sub

    ''' <summary>NaN returns the limits to the chart's own choice.</summary>
    Public Sub SetAxisYRangeAuto()
        MyChartObject.ChartAreas(0).AxisY.Minimum = Double.NaN
        MyChartObject.ChartAreas(0).AxisY.Maximum = Double.NaN
        MyChartObject.Invalidate()
    End Sub
End Class
