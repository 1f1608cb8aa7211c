' Stand-in for the chart types of System.Windows.Forms.DataVisualization.Charting, whose Mono
' build throws from Chart.BeginInit. It holds only the members that the program uses and draws
' plainly: the area, the axis titles, each axis' minimum and maximum, and the first series as a
' polyline in its colour.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dot
    End Enum

    Public Enum SeriesChartType
        Point
        Line
    End Enum

    Public Enum ChartValueType
        Auto
        Int32
    End Enum

    Public Class Grid
        Public Property Interval As Double
        Public Property LineColor As Color
        Public Property LineDashStyle As ChartDashStyle
    End Class

    Public Class TickMark
        Inherits Grid
    End Class

    Public Class Axis
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IsMarginVisible As Boolean = True
        Public Property IsStartedFromZero As Boolean = True
        Public Property MajorGrid As New Grid
        Public Property MinorGrid As New Grid
        Public Property MajorTickMark As New TickMark
        Public Property Title As String = ""
        ''' <summary>NaN leaves the limit to the data.</summary>
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN

        ''' <summary>The limits in force: the set ones, else those of the values.</summary>
        Friend Sub GetRange(values As IEnumerable(Of Double), ByRef min As Double, ByRef max As Double)
            min = Minimum
            max = Maximum
            ' An unset limit here is the bare data extreme, with IsStartedFromZero and
            ' IsMarginVisible ignored. The library's Chart instead widens an automatic range to
            ' take in zero and a margin.
            If Double.IsNaN(min) Then min = If(values.Any(), values.Min(), 0)
            If Double.IsNaN(max) Then max = If(values.Any(), values.Max(), 1)
            If max <= min Then max = min + 1
        End Sub
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property BackColor As Color = Color.White
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis
        Public Property Position As New ElementPosition
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property BackColor As Color
        Public Property Enabled As Boolean = True
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Public Function AddXY(xValue As Double, yValue As Double) As Integer
            Add(New DataPoint With {.XValue = xValue, .YValues = {yValue}})
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property ChartType As SeriesChartType
        Public Property IsVisibleInLegend As Boolean = True
        Public Property XValueType As ChartValueType
        Public Property Color As Color = Color.Empty
        Public Property Points As New DataPointCollection
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public Property ChartAreas As New Collection(Of ChartArea)
        Public Property Legends As New Collection(Of Legend)
        Public Property Series As New Collection(Of Series)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub SaveImage(imageStream As Stream, format As ImageFormat)
            Using bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
                Using g As Graphics = Graphics.FromImage(bmp)
                    Draw(g)
                End Using
                bmp.Save(imageStream, format)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Draw(e.Graphics)
            MyBase.OnPaint(e)
        End Sub

        Private Sub Draw(g As Graphics)
            g.Clear(BackColor)
            If ChartAreas.Count = 0 Then Return
            Dim area As ChartArea = ChartAreas(0)
            Dim pos As ElementPosition = area.Position
            Dim outer As New RectangleF(0, 0, Width, Height)
            If Not pos.Auto Then
                outer = New RectangleF(pos.X * Width / 100, pos.Y * Height / 100, pos.Width * Width / 100, pos.Height * Height / 100)
            End If
            Dim lineH As Single = Font.GetHeight(g)
            Dim plot As New RectangleF(outer.X + 70, outer.Y + lineH, outer.Width - 80, outer.Height - 3.5F * lineH)
            If plot.Width < 1 Or plot.Height < 1 Then Return

            ' This stub draws only the first area's first series, always as a polyline whatever
            ' its ChartType, with no grids, tick marks or legend. The library's Chart draws every
            ' series in its own type, with those elements.
            Dim pts As IEnumerable(Of DataPoint) = If(Series.Count > 0, Series(0).Points, New DataPointCollection)
            Dim xmin, xmax, ymin, ymax As Double
            area.AxisX.GetRange(pts.Select(Function(p) p.XValue), xmin, xmax)
            area.AxisY.GetRange(pts.Select(Function(p) p.YValues(0)), ymin, ymax)

            Using back As New SolidBrush(area.BackColor)
                g.FillRectangle(back, plot)
            End Using
            g.DrawRectangle(Pens.Black, plot.X, plot.Y, plot.Width, plot.Height)
            Dim text As Brush = Brushes.Black
            Dim right As New StringFormat With {.Alignment = StringAlignment.Far}
            Dim centre As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(ymax.ToString("G6"), Font, text, plot.X - 4, plot.Y - lineH / 2, right)
            g.DrawString(ymin.ToString("G6"), Font, text, plot.X - 4, plot.Bottom - lineH / 2, right)
            g.DrawString(xmin.ToString("G6"), Font, text, plot.X, plot.Bottom + 2, centre)
            g.DrawString(xmax.ToString("G6"), Font, text, plot.Right, plot.Bottom + 2, centre)
            g.DrawString(area.AxisX.Title, Font, text, plot.X + plot.Width / 2, plot.Bottom + lineH + 4, centre)
            g.DrawString(area.AxisY.Title, Font, text, outer.X, outer.Y)

            Dim line As PointF() = pts.Select(Function(p) New PointF(
                CSng(plot.X + (p.XValue - xmin) / (xmax - xmin) * plot.Width),
                CSng(plot.Bottom - (p.YValues(0) - ymin) / (ymax - ymin) * plot.Height))).ToArray()
            If line.Length >= 2 Then
                ' An empty series colour is drawn black here, where the library's Chart takes a
                ' colour from its palette.
                Dim colour As Color = If(Series(0).Color.IsEmpty, Color.Black, Series(0).Color)
                g.SetClip(plot)
                Using pen As New Pen(colour)
                    g.DrawLines(pen, line)
                End Using
                g.ResetClip()
            End If
        End Sub
    End Class
End Namespace
