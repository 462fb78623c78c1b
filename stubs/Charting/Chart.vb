' Stand-in for the Chart control of System.Windows.Forms.DataVisualization (Mono leaves its Chart
' unimplemented: ChartAreas.Add fails). It keeps the chart areas and series that the curve
' editor sets, draws each series as a line with markers in the first chart area, maps pixels to
' values both ways and finds the point under the mouse. An axis whose Minimum or Maximum is NaN
' takes it from the points (from 0 up to the largest value plus a tenth).
Imports System.Collections.ObjectModel

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point
        Line
    End Enum

    Public Enum MarkerStyle
        None
        Square
        Circle
        Cross
    End Enum

    Public Enum ChartValueType
        Auto
        [Double]
        Int32
    End Enum

    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum

    Public Enum TextOrientation
        Auto
        Horizontal
        Rotated90
        Rotated270
        Stacked
    End Enum

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double() = {0}

        Public Sub New(x As Double, y As Double)
            XValue = x
            YValues = {y}
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Public Function AddXY(xValue As Object, yValue As Object) As Integer
            Add(New DataPoint(CDbl(xValue), CDbl(yValue)))
            Return Count - 1
        End Function
    End Class

    Public Class DataPointCustomProperties
        Public Property Color As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        Public Property LabelForeColor As Color = Color.Black
        Public Property MarkerSize As Integer = 5
        Public Property MarkerStyle As MarkerStyle = MarkerStyle.None
    End Class

    Public Class Series
        Inherits DataPointCustomProperties

        Public Property Name As String
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property XValueType As ChartValueType = ChartValueType.Auto
        Public Property YValueType As ChartValueType = ChartValueType.Auto
        Public ReadOnly Property Points As New DataPointCollection
        Public ReadOnly Property EmptyPointStyle As New DataPointCustomProperties

        Public Sub New()
            Me.New("")
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Grid
        Public Property Interval As Double
        Public Property IntervalOffset As Double
    End Class

    Public Class AxisScaleBreakStyle
        Public Property Enabled As Boolean
    End Class

    Public Class Axis
        Friend area As ChartArea
        Friend ReadOnly isX As Boolean

        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property Title As String = ""
        Public Property TitleAlignment As StringAlignment = StringAlignment.Center
        Public Property TextOrientation As TextOrientation
        Public ReadOnly Property LabelStyle As New Grid
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New Grid
        Public ReadOnly Property ScaleBreakStyle As New AxisScaleBreakStyle

        Friend Sub New(x As Boolean)
            isX = x
        End Sub

        Private Function valori() As List(Of Double)
            Dim l As New List(Of Double)
            If area Is Nothing OrElse area.chart Is Nothing Then Return l
            For Each s In area.chart.Series
                For Each p In s.Points
                    l.Add(If(isX, p.XValue, p.YValues(0)))
                Next
            Next
            Return l
        End Function

        Friend Function lo() As Double
            If Not Double.IsNaN(Minimum) Then Return Minimum
            Dim m As Double = 0
            For Each v In valori()
                m = Math.Min(m, v)
            Next
            Return m
        End Function

        ''' <summary>
        ''' Without a set Maximum, the top is the largest point value plus a tenth of the span from
        ''' lo. The real Chart instead rounds its automatic limits. For example, points up to 50
        ''' with lo 0 give 55. With no points, or all points at lo, the top becomes lo + 1.
        ''' </summary>
        Friend Function hi() As Double
            Dim l = lo()
            Dim m As Double = l
            If Not Double.IsNaN(Maximum) Then
                m = Maximum
            Else
                For Each v In valori()
                    m = Math.Max(m, v)
                Next
                m += (m - l) / 10
            End If
            Return If(m > l, m, l + 1)
        End Function

        Friend Function ValueToPixelPosition(value As Double) As Double
            Dim r = area.chart.plotRect()
            Dim k = (value - lo()) / (hi() - lo())
            Return If(isX, r.Left + k * r.Width, r.Bottom - k * r.Height)
        End Function

        Public Function PixelPositionToValue(position As Double) As Double
            Dim r = area.chart.plotRect()
            Dim k = If(isX, (position - r.Left) / r.Width, (r.Bottom - position) / r.Height)
            Return lo() + k * (hi() - lo())
        End Function
    End Class

    Public Class ChartArea
        Friend chart As Chart
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis(True)
        Public ReadOnly Property AxisY As New Axis(False)

        Public Sub New()
            AxisX.area = Me
            AxisY.area = Me
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits Collection(Of ChartArea)
        Private ReadOnly owner As Chart

        Friend Sub New(c As Chart)
            owner = c
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ChartArea)
            item.chart = owner
            MyBase.InsertItem(index, item)
            owner.Invalidate()
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Private ReadOnly owner As Chart

        Friend Sub New(c As Chart)
            owner = c
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            MyBase.InsertItem(index, item)
            owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            owner.Invalidate()
        End Sub
    End Class

    Public Class HitTestResult
        Public Property Series As Series
        Public Property PointIndex As Integer = -1
    End Class

    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As ChartAreaCollection
        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            ChartAreas = New ChartAreaCollection(Me)
            Series = New SeriesCollection(Me)
            DoubleBuffered = True
            ResizeRedraw = True
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>Automatic axis limits follow the points again: here they are worked out at each paint.</summary>
        Public Sub ResetAutoValues()
            Invalidate()
        End Sub

        Friend Function plotRect() As Rectangle
            ' The margins here are fixed, while the real Chart lays out its plot area from labels
            ' and titles. For example, a 400 by 300 control plots in the rectangle at (50, 10),
            ' 330 by 250.
            Return New Rectangle(50, 10, Math.Max(1, Width - 70), Math.Max(1, Height - 50))
        End Function

        ''' <summary>
        ''' Only data points of the first chart area are tested, whereas the real Chart also reports
        ''' axes, titles and other elements. The tolerance is half the marker size (at least 6
        ''' before halving) plus 2 pixels, so MarkerSize 5 gives 5.
        ''' </summary>
        Public Function HitTest(x As Integer, y As Integer) As HitTestResult
            Dim res As New HitTestResult
            If ChartAreas.Count = 0 Then Return res
            Dim a = ChartAreas(0)
            For Each s In Series
                Dim tol = Math.Max(s.MarkerSize, 6) / 2 + 2
                For i = 0 To s.Points.Count - 1
                    Dim px = a.AxisX.ValueToPixelPosition(s.Points(i).XValue)
                    Dim py = a.AxisY.ValueToPixelPosition(s.Points(i).YValues(0))
                    If Math.Abs(px - x) <= tol AndAlso Math.Abs(py - y) <= tol Then
                        res.Series = s
                        res.PointIndex = i
                        Return res
                    End If
                Next
            Next
            Return res
        End Function

        ' A dragged point is moved by the MouseMove handlers, so the chart is drawn again after them.
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Only the first chart area is drawn: its two end values and titles, with no grid,
            ' interval labels or legend. The real Chart draws those from the properties set on
            ' these objects.
            If ChartAreas.Count = 0 Then Return
            Dim g = e.Graphics
            Dim ax = ChartAreas(0).AxisX
            Dim ay = ChartAreas(0).AxisY
            Dim r = plotRect()
            g.DrawRectangle(Pens.Gray, r)
            g.DrawString(ax.lo().ToString("0.##"), Font, Brushes.Black, r.Left, r.Bottom + 2)
            g.DrawString(ax.hi().ToString("0.##") & " " & ax.Title, Font, Brushes.Black, r.Right - 60, r.Bottom + 2)
            g.DrawString(ay.lo().ToString("0.##"), Font, Brushes.Black, 2, r.Bottom - Font.Height)
            g.DrawString(ay.hi().ToString("0.##"), Font, Brushes.Black, 2, r.Top)
            g.DrawString(ay.Title, Font, Brushes.Black, 2, r.Top + Font.Height)
            For Each s In Series
                Dim c = If(s.Color.IsEmpty, Color.SteelBlue, s.Color)
                Dim pts As New List(Of PointF)
                For Each p In s.Points
                    pts.Add(New PointF(ax.ValueToPixelPosition(p.XValue), ay.ValueToPixelPosition(p.YValues(0))))
                Next
                If s.ChartType = SeriesChartType.Line AndAlso pts.Count > 1 Then
                    Using pen As New Pen(c, Math.Max(1, s.BorderWidth))
                        g.DrawLines(pen, pts.ToArray())
                    End Using
                End If
                Dim m As Single = s.MarkerSize
                For Each p In pts
                    Select Case s.MarkerStyle
                        Case MarkerStyle.Circle
                            Using b As New SolidBrush(c)
                                g.FillEllipse(b, p.X - m / 2, p.Y - m / 2, m, m)
                            End Using
                        Case MarkerStyle.Square
                            Using b As New SolidBrush(c)
                                g.FillRectangle(b, p.X - m / 2, p.Y - m / 2, m, m)
                            End Using
                        Case MarkerStyle.Cross
                            Using pen As New Pen(c, 2)
                                g.DrawLine(pen, p.X - m / 2, p.Y, p.X + m / 2, p.Y)
                                g.DrawLine(pen, p.X, p.Y - m / 2, p.X, p.Y + m / 2)
                            End Using
                    End Select
                Next
            Next
        End Sub
    End Class

End Namespace
