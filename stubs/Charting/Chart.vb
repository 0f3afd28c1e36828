' Stand-in for the charting assembly (System.Windows.Forms.DataVisualization), which Mono does not
' implement. It holds only the types and members DynoMonitor's forms use: a Chart control that keeps
' its series' points and paints them (lines, or circles for Point charts) against its first chart
' area's axes, with a secondary Y axis, grids, axis labels and a plain legend.

Public Enum SeriesChartType
    Point = 0
    Line = 3
    FastLine = 6
End Enum

Public Enum AxisType
    Primary = 0
    Secondary = 1
End Enum

Public Enum AxisEnabled
    Auto = 0
    [True] = 1
    [False] = 2
End Enum

Public Enum ChartDashStyle
    Solid = 5
End Enum

Public Enum MarkerStyle
    Circle = 2
End Enum

''' A collection that repaints its chart when items are added or removed.
Public Class ChartElementCollection(Of T)
    Inherits Collection(Of T)
    Friend Chart As Chart

    Protected Overridable Function OwnerChart() As Chart
        Return Chart
    End Function

    Protected Overrides Sub InsertItem(index As Integer, item As T)
        MyBase.InsertItem(index, item)
        Changed()
    End Sub

    Protected Overrides Sub RemoveItem(index As Integer)
        MyBase.RemoveItem(index)
        Changed()
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        Changed()
    End Sub

    Private Sub Changed()
        Dim c = OwnerChart()
        If c IsNot Nothing Then c.Invalidate()
    End Sub
End Class

''' <summary>
''' Series here can be reached only by position, as in Series(0); the library's collection also
''' takes a series name as the index.
''' </summary>
Public Class SeriesCollection
    Inherits ChartElementCollection(Of Series)

    Public Overloads Function Add(name As String) As Series
        Dim s As New Series With {.Name = name}
        Add(s)
        Return s
    End Function

    Protected Overrides Sub InsertItem(index As Integer, item As Series)
        item.Chart = Chart
        MyBase.InsertItem(index, item)
    End Sub
End Class

Public Class DataPoint
    Friend X, Y As Double
    Public Property Label As String = ""
End Class

Public Class DataPointCollection
    Inherits ChartElementCollection(Of DataPoint)
    Private ReadOnly owner As Series

    Friend Sub New(s As Series)
        owner = s
    End Sub

    Protected Overrides Function OwnerChart() As Chart
        Return owner.Chart
    End Function

    Public Function AddXY(xValue As Double, yValue As Double) As Integer
        Add(New DataPoint With {.X = xValue, .Y = yValue})
        Return Count - 1
    End Function
End Class

Public Class Series
    Friend Chart As Chart
    Public Property Name As String = ""
    Public Property ChartArea As String = ""
    Public Property Legend As String = ""
    Public Property Color As Color
    Public Property BorderWidth As Integer = 1
    ''' <summary>
    ''' BorderDashStyle is kept but never read, so every line is painted solid, unlike the library,
    ''' which draws the chosen dash pattern.
    ''' </summary>
    Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.Solid
    ''' <summary>
    ''' A new series defaults to Line here, whereas the library's default chart type is Column.
    ''' </summary>
    Public Property ChartType As SeriesChartType = SeriesChartType.Line
    Public Property YAxisType As AxisType
    ''' <summary>
    ''' ToolTip is only stored; this stub shows nothing on hover, unlike the library.
    ''' </summary>
    Public Property ToolTip As String = ""
    Public Property IsVisibleInLegend As Boolean = True
    Public Property MarkerStyle As MarkerStyle = MarkerStyle.Circle
    Public Property MarkerSize As Integer = 5
    Public ReadOnly Property Points As DataPointCollection

    Public Sub New()
        Points = New DataPointCollection(Me)
    End Sub
End Class

Public Class Grid
    Public Property Enabled As Boolean = True
    Public Property Interval As Double = Double.NaN
End Class

Public Class LabelStyle
    Public Property Format As String = ""
End Class

''' Minimum, Maximum and Crossing are NaN for automatic; an Interval of 0 is automatic.
Public Class Axis
    Public Property Minimum As Double = Double.NaN
    Public Property Maximum As Double = Double.NaN
    Public Property Interval As Double
    Public Property Crossing As Double = Double.NaN
    Public Property Enabled As AxisEnabled
    Public ReadOnly Property MajorGrid As New Grid
    Public ReadOnly Property LabelStyle As New LabelStyle
End Class

Public Class ChartArea
    Public Property Name As String = ""
    Public Property BackColor As Color
    Public ReadOnly Property AxisX As New Axis
    Public ReadOnly Property AxisY As New Axis
    Public ReadOnly Property AxisY2 As New Axis
End Class

Public Class Legend
    Public Property Name As String = ""
    Public Property Enabled As Boolean = True
End Class

Public Class Chart
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Public ReadOnly Property ChartAreas As New ChartElementCollection(Of ChartArea)
    Public ReadOnly Property Legends As New ChartElementCollection(Of Legend)
    Public ReadOnly Property Series As New SeriesCollection

    Public Sub New()
        ChartAreas.Chart = Me
        Legends.Chart = Me
        Series.Chart = Me
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        BackColor = Color.White
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    ' Automatic axis limits are worked out afresh at every paint.
    Public Sub ResetAutoValues()
        Invalidate()
    End Sub

    Private Shared Function Ok(v As Double) As Boolean
        Return Not Double.IsNaN(v) AndAlso Not Double.IsInfinity(v)
    End Function

    ' A round step near r: 1, 2 or 5 times a power of ten.
    Private Shared Function Nice(r As Double) As Double
        If Not (r > 0) OrElse Not Ok(r) Then Return 1
        Dim p = Math.Pow(10, Math.Floor(Math.Log10(r)))
        Dim f = r / p
        Return If(f < 1.5, 1, If(f < 3.5, 2, If(f < 7.5, 5, 10))) * p
    End Function

    ' {minimum, maximum, interval} of an axis: what the code set, else from the series' points
    ' (value axes take in zero), rounded out to the interval.
    Private Shared Function AxisScale(ax As Axis, list As IEnumerable(Of Series), isX As Boolean) As Double()
        Dim lo = ax.Minimum, hi = ax.Maximum
        Dim dlo = Double.MaxValue, dhi = Double.MinValue
        For Each s In list
            For Each p In s.Points
                Dim v = If(isX, p.X, p.Y)
                If Ok(v) Then dlo = Math.Min(dlo, v) : dhi = Math.Max(dhi, v)
            Next
        Next
        If dlo > dhi Then dlo = 0 : dhi = 1
        If Not isX Then dlo = Math.Min(dlo, 0) : dhi = Math.Max(dhi, 0)
        Dim st = Nice((If(Double.IsNaN(hi), dhi, hi) - If(Double.IsNaN(lo), dlo, lo)) / 5)
        If Double.IsNaN(lo) Then lo = Math.Floor(dlo / st) * st
        If Double.IsNaN(hi) Then hi = Math.Ceiling(dhi / st) * st
        If Not (hi > lo) Then hi = lo + 1
        Dim iv = ax.Interval
        If Not (iv > 0) OrElse (hi - lo) / iv > 200 Then iv = Nice((hi - lo) / 5)
        Return {lo, hi, iv}
    End Function

    ' Pixel position of v on a scale running from pixel a (minimum) to pixel b (maximum).
    Private Shared Function Map(v As Double, sc As Double(), a As Single, b As Single) As Single
        Return CSng(Math.Max(-100000.0, Math.Min(100000.0, a + (v - sc(0)) / (sc(1) - sc(0)) * (b - a))))
    End Function

    Private Shared Function Ticks(sc As Double(), iv As Double) As List(Of Double)
        Dim t As New List(Of Double)
        If Not (iv > 0) OrElse (sc(1) - sc(0)) / iv > 200 Then iv = sc(2)
        For k = 0 To CInt(Math.Floor((sc(1) - sc(0)) / iv + 0.000001))
            t.Add(sc(0) + k * iv)
        Next
        Return t
    End Function

    Private Shared Function Fmt(v As Double, f As String) As String
        f = f.Trim("{"c, "}"c)
        Return If(f = "", Math.Round(v, 9).ToString(), v.ToString(f))
    End Function

    ' Grid and labels of one axis. kind: 0 = X, 1 = Y, 2 = Y2; at = pixel position of a Y axis line.
    Private Sub DrawAxis(g As Graphics, ax As Axis, sc As Double(), rc As RectangleF, kind As Integer, at As Single)
        Using sf As New StringFormat
            sf.Alignment = If(kind = 0, StringAlignment.Center, If(kind = 1, StringAlignment.Far, StringAlignment.Near))
            sf.LineAlignment = If(kind = 0, StringAlignment.Near, StringAlignment.Center)
            If ax.MajorGrid.Enabled Then
                For Each v In Ticks(sc, ax.MajorGrid.Interval)
                    If kind = 0 Then
                        Dim x = Map(v, sc, rc.Left, rc.Right)
                        g.DrawLine(Pens.Gray, x, rc.Top, x, rc.Bottom)
                    Else
                        Dim y = Map(v, sc, rc.Bottom, rc.Top)
                        g.DrawLine(Pens.Gray, rc.Left, y, rc.Right, y)
                    End If
                Next
            End If
            Using br As New SolidBrush(ForeColor)
                For Each v In Ticks(sc, sc(2))
                    If kind = 0 Then
                        g.DrawString(Fmt(v, ax.LabelStyle.Format), Font, br, Map(v, sc, rc.Left, rc.Right), rc.Bottom + 2, sf)
                    Else
                        g.DrawString(Fmt(v, ax.LabelStyle.Format), Font, br, If(kind = 1, at - 2, at + 2), Map(v, sc, rc.Bottom, rc.Top), sf)
                    End If
                Next
            End Using
            If kind = 0 Then g.DrawLine(Pens.Black, rc.Left, rc.Bottom, rc.Right, rc.Bottom) Else g.DrawLine(Pens.Black, at, rc.Top, at, rc.Bottom)
        End Using
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        If ChartAreas.Count = 0 Then Return
        ' Only the first chart area is painted, and every series lands in it whatever its
        ' ChartArea name, unlike the library, which gives each named area its own plot.
        Dim g = e.Graphics, a = ChartAreas(0)
        Dim sec = Series.Where(Function(s) s.YAxisType = AxisType.Secondary).ToList()
        Dim y2 = a.AxisY2.Enabled = AxisEnabled.True OrElse (a.AxisY2.Enabled = AxisEnabled.Auto AndAlso sec.Count > 0)
        Dim inLegend As New List(Of Series)
        ' Only the first legend is drawn, and each series' Legend name is ignored, unlike the
        ' library, which puts each series in the legend it names.
        If Legends.Count > 0 AndAlso Legends(0).Enabled Then inLegend = Series.Where(Function(s) s.IsVisibleInLegend).ToList()
        Dim lw = 0
        For Each s In inLegend
            lw = Math.Max(lw, CInt(g.MeasureString(s.Name, Font).Width) + 24)
        Next
        Dim rc As New RectangleF(50, 10, Width - lw - If(y2, 100, 60), Height - 35)
        If rc.Width <= 0 OrElse rc.Height <= 0 Then Return

        Dim sx = AxisScale(a.AxisX, Series, True)
        Dim sy = AxisScale(a.AxisY, Series.Except(sec), False)
        Dim sy2 = AxisScale(a.AxisY2, sec, False)
        If Not a.BackColor.IsEmpty Then
            Using br As New SolidBrush(a.BackColor)
                g.FillRectangle(br, rc)
            End Using
        End If
        If a.AxisX.Enabled <> AxisEnabled.False Then DrawAxis(g, a.AxisX, sx, rc, 0, 0)
        If a.AxisY.Enabled <> AxisEnabled.False Then
            DrawAxis(g, a.AxisY, sy, rc, 1, If(Double.IsNaN(a.AxisY.Crossing), rc.Left, Math.Max(rc.Left, Math.Min(rc.Right, Map(a.AxisY.Crossing, sx, rc.Left, rc.Right)))))
        End If
        If y2 Then
            DrawAxis(g, a.AxisY2, sy2, rc, 2, If(Double.IsNaN(a.AxisY2.Crossing), rc.Right, Math.Max(rc.Left, Math.Min(rc.Right, Map(a.AxisY2.Crossing, sx, rc.Left, rc.Right)))))
        End If

        g.SetClip(rc)
        For Each s In Series
            Dim sy0 = If(s.YAxisType = AxisType.Secondary, sy2, sy)
            Dim prev As PointF? = Nothing
            ' A series with no color set is drawn in the chart's ForeColor, unlike the library,
            ' which gives it the next color from the chart's palette.
            Using pen As New Pen(If(s.Color.IsEmpty, ForeColor, s.Color), s.BorderWidth), br As New SolidBrush(pen.Color)
                For Each p In s.Points
                    If Not Ok(p.X) OrElse Not Ok(p.Y) Then prev = Nothing : Continue For
                    Dim q As New PointF(Map(p.X, sx, rc.Left, rc.Right), Map(p.Y, sy0, rc.Bottom, rc.Top))
                    If s.ChartType = SeriesChartType.Point Then
                        Dim m As Single = s.MarkerSize
                        g.FillEllipse(br, q.X - m / 2, q.Y - m / 2, m, m)
                    ElseIf prev.HasValue Then
                        g.DrawLine(pen, prev.Value, q)
                    End If
                    prev = q
                    If p.Label <> "" Then g.DrawString(p.Label, Font, br, q.X, q.Y - Font.Height)
                Next
            End Using
        Next
        g.ResetClip()

        Dim ly = 10
        For Each s In inLegend
            Using br As New SolidBrush(If(s.Color.IsEmpty, ForeColor, s.Color)), tb As New SolidBrush(ForeColor)
                g.FillRectangle(br, Width - lw, ly + 3, 14, Font.Height - 6)
                g.DrawString(s.Name, Font, tb, Width - lw + 18, ly)
            End Using
            ly += Font.Height + 2
        Next
    End Sub
End Class
