' Stand-in for the chart control of System.Windows.Forms.DataVisualization.Charting, whose Mono
' build is not implemented. Only the members that Form1 calls: it paints the first chart area's
' X and Y axes, grid and titles, each series as a line with its point markers, and hit-tests
' the plotted points.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' The library's AxisEnabled also has Auto, which is its default; this stub has no Auto, so a
    ''' new axis starts at True and is drawn unless set to False.
    ''' </summary>
    Public Enum AxisEnabled
        [True]
        [False]
    End Enum

    ''' <summary>
    ''' Only Line exists here, so a new Series is a line chart, while the library defaults to
    ''' Column; ChartType is never read when painting.
    ''' </summary>
    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum MarkerStyle
        None
        Circle
        Cross
    End Enum

    ''' <summary>Anything that, when changed, repaints the chart that holds it.</summary>
    Public Class ChartElement
        Friend Parent As Object

        Friend Sub Changed()
            If TypeOf Parent Is Chart Then
                DirectCast(Parent, Chart).Repaint()
            ElseIf Parent IsNot Nothing Then
                DirectCast(Parent, ChartElement).Changed()
            End If
        End Sub
    End Class

    Public Class ElementCollection(Of T As ChartElement)
        Inherits Collection(Of T)
        Private ReadOnly owner As ChartElement

        Friend Sub New(owner As ChartElement)
            Me.owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Parent = owner
            MyBase.InsertItem(index, item)
            owner.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            owner.Changed()
        End Sub
    End Class

    Public Class Axis
        Inherits ChartElement
        Private _enabled As AxisEnabled, _minimum, _maximum, _interval As Double, _title As String = ""

        Public Property Enabled As AxisEnabled
            Get
                Return _enabled
            End Get
            Set(value As AxisEnabled)
                _enabled = value : Changed()
            End Set
        End Property

        ''' <summary>
        ''' Minimum, Maximum and Interval start at 0 here, so nothing is plotted until both ranges
        ''' are set, and no grid is drawn while Interval is 0; the library starts Minimum and
        ''' Maximum at NaN and picks all three automatically.
        ''' </summary>
        Public Property Minimum As Double
            Get
                Return _minimum
            End Get
            Set(value As Double)
                _minimum = value : Changed()
            End Set
        End Property

        Public Property Maximum As Double
            Get
                Return _maximum
            End Get
            Set(value As Double)
                _maximum = value : Changed()
            End Set
        End Property

        Public Property Interval As Double
            Get
                Return _interval
            End Get
            Set(value As Double)
                _interval = value : Changed()
            End Set
        End Property

        Public Property Title As String
            Get
                Return _title
            End Get
            Set(value As String)
                _title = value : Changed()
            End Set
        End Property

        ''' <summary>Where value falls between from (at Minimum) and [to] (at Maximum).</summary>
        Friend Function Map(value As Double, from As Single, [to] As Single) As Single
            Dim pos = from + (value - _minimum) / (_maximum - _minimum) * ([to] - from)
            Return CSng(Math.Max(-100000.0, Math.Min(100000.0, pos)))
        End Function
    End Class

    Public Class ChartArea
        Inherits ChartElement
        Public Property Name As String
        Public ReadOnly Property AxisX As New Axis With {.Parent = Me}
        Public ReadOnly Property AxisY As New Axis With {.Parent = Me}
        Public ReadOnly Property AxisY2 As New Axis With {.Parent = Me}
    End Class

    Public Class DataPoint
        Inherits ChartElement
        Private _markerStyle As MarkerStyle
        Public Property XValue As Double
        Public Property YValues As Double()

        Public Sub New(xValue As Double, yValue As Double)
            Me.XValue = xValue
            YValues = New Double() {yValue}
        End Sub

        Public Property MarkerStyle As MarkerStyle
            Get
                Return _markerStyle
            End Get
            Set(value As MarkerStyle)
                _markerStyle = value : Changed()
            End Set
        End Property
    End Class

    Public Class DataPointCollection
        Inherits ElementCollection(Of DataPoint)

        Friend Sub New(owner As Series)
            MyBase.New(owner)
        End Sub

        Public Sub AddXY(xValue As Double, yValue As Double)
            Add(New DataPoint(xValue, yValue))
        End Sub
    End Class

    Public Class Series
        Inherits ChartElement
        Public Property Name As String
        ''' <summary>
        ''' ChartArea is ignored in this stub: every series is drawn against ChartAreas(0), and
        ''' AxisY2 is never drawn.
        ''' </summary>
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        ''' <summary>
        ''' An empty Color is drawn as DodgerBlue here, where the library takes a colour from its
        ''' palette.
        ''' </summary>
        Public Property Color As Color
        Public Property BorderWidth As Integer = 1
        Public Property MarkerColor As Color
        Public Property MarkerSize As Integer = 5
        Public ReadOnly Property Points As DataPointCollection

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub
    End Class

    Public Class HitTestResult
        Public Property Series As Series
        Public Property PointIndex As Integer = -1
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private initializing, repaintPending As Boolean
        Public ReadOnly Property ChartAreas As ElementCollection(Of ChartArea)
        Public ReadOnly Property Series As ElementCollection(Of Series)

        Public Sub New()
            Dim root As New ChartElement With {.Parent = Me}
            ChartAreas = New ElementCollection(Of ChartArea)(root)
            Series = New ElementCollection(Of Series)(root)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            Repaint()
        End Sub

        ''' <summary>Asks for one paint however many changes come before it.</summary>
        Friend Sub Repaint()
            If initializing OrElse repaintPending Then Return
            repaintPending = True
            Invalidate()
        End Sub

        ''' <summary>
        ''' The plot area has fixed margins here (70 px left, 15 top, 25 right, 55 bottom), unlike
        ''' the library, which lays them out from the labels and titles.
        ''' </summary>
        Private Function PlotRectangle() As Rectangle
            Return New Rectangle(70, 15, Math.Max(1, Width - 95), Math.Max(1, Height - 70))
        End Function

        Private Function Position(area As ChartArea, plot As Rectangle, point As DataPoint) As PointF
            Return New PointF(area.AxisX.Map(point.XValue, plot.Left, plot.Right),
                              area.AxisY.Map(point.YValues(0), plot.Bottom, plot.Top))
        End Function

        ''' <summary>The plotted point nearest to (x, y), within 5 pixels; PointIndex -1 where there is none.</summary>
        Public Function HitTest(x As Integer, y As Integer) As HitTestResult
            Dim result As New HitTestResult
            If ChartAreas.Count = 0 Then Return result
            Dim plot = PlotRectangle()
            Dim best As Single = 25
            For Each s In Series
                For i = 0 To s.Points.Count - 1
                    Dim p = Position(ChartAreas(0), plot, s.Points(i))
                    Dim d = (p.X - x) * (p.X - x) + (p.Y - y) * (p.Y - y)
                    If d <= best AndAlso plot.Contains(Point.Round(p)) Then
                        best = d
                        result.Series = s
                        result.PointIndex = i
                    End If
                Next
            Next
            Return result
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            repaintPending = False
            If ChartAreas.Count = 0 Then Return
            Dim area = ChartAreas(0), g = e.Graphics, plot = PlotRectangle()
            Dim valid = area.AxisX.Maximum > area.AxisX.Minimum AndAlso area.AxisY.Maximum > area.AxisY.Minimum
            If valid Then
                DrawAxis(g, area.AxisX, plot, True)
                DrawAxis(g, area.AxisY, plot, False)
            End If
            g.DrawRectangle(Pens.Black, plot)
            If Not valid Then Return
            g.SetClip(plot)
            For Each s In Series
                Dim lineColor = If(s.Color.IsEmpty, Color.DodgerBlue, s.Color)
                Dim points(s.Points.Count - 1) As PointF
                For i = 0 To points.Length - 1
                    points(i) = Position(area, plot, s.Points(i))
                Next
                If points.Length > 1 Then
                    Using pen As New Pen(lineColor, s.BorderWidth)
                        g.DrawLines(pen, points)
                    End Using
                End If
                For i = 0 To points.Length - 1
                    DrawMarker(g, s, s.Points(i).MarkerStyle, points(i))
                Next
            Next
            g.ResetClip()
        End Sub

        Private Sub DrawMarker(g As Graphics, s As Series, style As MarkerStyle, p As PointF)
            Dim half = s.MarkerSize / 2.0F
            If style = MarkerStyle.Circle Then
                Using brush As New SolidBrush(s.MarkerColor)
                    g.FillEllipse(brush, p.X - half, p.Y - half, s.MarkerSize, s.MarkerSize)
                End Using
            ElseIf style = MarkerStyle.Cross Then
                Using pen As New Pen(s.MarkerColor, 3)
                    g.DrawLine(pen, p.X - half, p.Y, p.X + half, p.Y)
                    g.DrawLine(pen, p.X, p.Y - half, p.X, p.Y + half)
                End Using
            End If
        End Sub

        ''' <summary>Grid lines and labels every Interval from Minimum to Maximum, and the title.</summary>
        Private Sub DrawAxis(g As Graphics, axis As Axis, plot As Rectangle, horizontal As Boolean)
            If axis.Enabled = AxisEnabled.False Then Return
            Dim free As Single = -1000
            If axis.Interval > 0 Then
                Dim steps = CInt(Math.Floor((axis.Maximum - axis.Minimum) / axis.Interval + 0.000001))
                For n = 0 To steps
                    Dim value = axis.Minimum + n * axis.Interval
                    Dim label = value.ToString("0.###")
                    Dim size = g.MeasureString(label, Font)
                    If horizontal Then
                        Dim x = axis.Map(value, plot.Left, plot.Right)
                        g.DrawLine(Pens.LightGray, x, plot.Top, x, plot.Bottom)
                        If x - size.Width / 2 >= free Then    ' a label that would overlap the last one is left out
                            g.DrawString(label, Font, Brushes.Black, x - size.Width / 2, plot.Bottom + 3)
                            free = x + size.Width / 2 + 4
                        End If
                    Else
                        Dim y = axis.Map(value, plot.Bottom, plot.Top)
                        g.DrawLine(Pens.LightGray, plot.Left, y, plot.Right, y)
                        g.DrawString(label, Font, Brushes.Black, plot.Left - size.Width - 3, y - size.Height / 2)
                    End If
                Next
            End If
            If horizontal Then
                Dim size = g.MeasureString(axis.Title, Font)
                g.DrawString(axis.Title, Font, Brushes.Black, plot.Left + (plot.Width - size.Width) / 2, plot.Bottom + 22)
            Else
                Dim size = g.MeasureString(axis.Title, Font)
                g.TranslateTransform(5, plot.Top + (plot.Height + size.Width) / 2)
                g.RotateTransform(-90)
                g.DrawString(axis.Title, Font, Brushes.Black, 0, 0)
                g.ResetTransform()
            End If
        End Sub
    End Class

End Namespace
