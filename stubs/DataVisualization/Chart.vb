' Stand-in for the framework's chart control (System.Windows.Forms.DataVisualization.Charting.Chart):
' only the members SmartTelemetry calls. It keeps the points it is given and draws each chart area
' as a band, stacked top to bottom in the order the areas were added, with its series as lines.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property Legends As New ChartElementCollection(Of Legend)(Me)
        Public ReadOnly Property Series As New ChartElementCollection(Of Series)(Me)
        Public ReadOnly Property ChartAreas As New ChartElementCollection(Of ChartArea)(Me)

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Only draws a framed band and its Y title per area, plus lines. ChartType, Legends,
        ''' AxisX, grids, intervals, labels and interlacing are all ignored, and x always runs from
        ''' 0 to the largest XValue of all series. The real Chart also draws axes, labels and grid
        ''' lines, and scales x by each area's AxisX.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return

            Const TitleWidth As Integer = 110
            Dim maxX As Double = 1
            For Each s As Series In Series
                For Each p As DataPoint In s.Points
                    maxX = Math.Max(maxX, p.XValue)
                Next
            Next

            Dim bandHeight As Single = ClientSize.Height / ChartAreas.Count
            For i As Integer = 0 To ChartAreas.Count - 1
                Dim area As ChartArea = ChartAreas(i)
                Dim plot As New RectangleF(TitleWidth, i * bandHeight + 4, ClientSize.Width - TitleWidth - 8, bandHeight - 8)
                Using back As New SolidBrush(area.BackColor), border As New Pen(area.AxisY.LineColor),
                      titleBrush As New SolidBrush(area.AxisY.TitleForeColor)
                    e.Graphics.FillRectangle(back, plot)
                    e.Graphics.DrawRectangle(border, plot.X, plot.Y, plot.Width, plot.Height)
                    e.Graphics.DrawString(area.AxisY.Title, Font, titleBrush, 4, plot.Top)
                End Using

                Dim span As Double = area.AxisY.Maximum - area.AxisY.Minimum
                For Each s As Series In Series
                    If s.ChartArea <> area.Name OrElse s.Points.Count < 2 Then Continue For
                    Dim line(s.Points.Count - 1) As PointF
                    For n As Integer = 0 To s.Points.Count - 1
                        Dim p As DataPoint = s.Points(n)
                        line(n) = New PointF(plot.Left + p.XValue / maxX * plot.Width,
                                             plot.Bottom - (p.YValues(0) - area.AxisY.Minimum) / span * plot.Height)
                    Next
                    Using pen As New Pen(s.Color, s.BorderWidth)
                        e.Graphics.DrawLines(pen, line)
                    End Using
                Next
            Next
        End Sub
    End Class

    Public Class ChartNamedElement
        Public Property Name As String
    End Class

    ''' <summary>
    ''' Elements looked up by index or by name. Adding or clearing repaints the chart.
    ''' </summary>
    Public Class ChartElementCollection(Of T As {ChartNamedElement, New})
        Inherits Collection(Of T)

        Private ReadOnly _chart As Chart

        Public Sub New(chart As Chart)
            _chart = chart
        End Sub

        Public Overloads Function Add(name As String) As T
            Dim element As New T With {.Name = name}
            Add(element)
            Return element
        End Function

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Return Me.First(Function(element) element.Name = name)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            _chart.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _chart.Invalidate()
        End Sub
    End Class

    Public Class Legend
        Inherits ChartNamedElement
    End Class

    Public Enum SeriesChartType
        Line = 3
        FastLine = 6
    End Enum

    Public Class Series
        Inherits ChartNamedElement

        Public Property ChartType As SeriesChartType
        Public Property ChartArea As String
        Public Property Color As Color
        Public Property BorderWidth As Integer = 1
        Public ReadOnly Property Points As New DataPointCollection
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

    Public Class ChartArea
        Inherits ChartNamedElement

        Public Property BackColor As Color
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property TitleForeColor As Color = Color.Black
        ''' <summary>
        ''' Minimum and Maximum start at 0 in this stub, while the real Axis starts them at NaN,
        ''' meaning automatic scaling. The stub has no automatic scaling, so each Y axis needs both
        ''' values set.
        ''' </summary>
        Public Property Minimum As Double
        Public Property Maximum As Double
        Public Property Interval As Double
        Public Property LineColor As Color = Color.Black
        Public Property InterlacedColor As Color
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
    End Class

    Public Class LabelStyle
        Public Property ForeColor As Color
    End Class

    Public Class Grid
        Public Property LineColor As Color
        Public Property Interval As Double
    End Class

    Public Class TickMark
        Public Property Enabled As Boolean = True
    End Class
End Namespace
