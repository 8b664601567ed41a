' Stand-in for System.Windows.Forms.DataVisualization.Charting, whose Mono build is a skeleton that
' throws NotImplementedException (shared/MONO.md 1). It holds only the members that Form1 uses, keeps
' each series' points and draws each series as a line in its Color and BorderWidth across the
' chart's area: no axes, labels or legend. The build takes it wherever the OS is not Windows.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum ChartValueType
        Time
    End Enum

    Public Enum DateTimeIntervalType
        Auto
    End Enum

    Public Enum ChartColorPalette
        None
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection(Me)
        ''' <summary>
        ''' These appearance properties, and the ChartArea, Axis, Legend and Series settings other
        ''' than Color and BorderWidth, are only stored in this stub, and OnPaint reads none of
        ''' them; the real chart draws its areas, axes, grids and legend from them.
        ''' </summary>
        Public Property BackImageTransparentColor As Color
        Public Property BackSecondaryColor As Color
        Public Property BorderlineColor As Color
        Public Property Palette As ChartColorPalette

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Each series is scaled alone between its own lowest and highest Y value and spaced evenly
        ''' across the whole control, unlike the real chart, which plots all series against shared
        ''' axes inside the chart area.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each line As Series In Series
                Dim count As Integer = line.Points.Count
                If count < 2 Then Continue For
                Dim values = line.Points.Select(Function(p) p.YValues(0)).ToList()
                Dim low As Double = values.Min()
                Dim span As Double = values.Max() - low
                Dim corners(count - 1) As PointF
                For i As Integer = 0 To count - 1
                    ' A flat series runs through the middle of the area.
                    Dim share As Double = If(span = 0, 0.5, (values(i) - low) / span)
                    corners(i) = New PointF(CSng(i * (Width - 1) / (count - 1)), CSng((Height - 1) * (1 - share)))
                Next
                Using pen As New Pen(line.Color, line.BorderWidth)
                    e.Graphics.DrawLines(pen, corners)
                End Using
            Next
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Private ReadOnly _chart As Chart

        Friend Sub New(ByVal chart As Chart)
            _chart = chart
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Series)
            MyBase.InsertItem(index, item)
            item.Points.Chart = _chart
            _chart.Invalidate()
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Axis
        Public Property IsLabelAutoFit As Boolean
        Public Property IsStartedFromZero As Boolean
        Public Property LineColor As Color
        Public Property TitleForeColor As Color
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MinorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
        Public ReadOnly Property MinorTickMark As New TickMark
    End Class

    Public Class LabelStyle
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property IntervalType As DateTimeIntervalType
    End Class

    Public Class Grid
        Public Property LineColor As Color
    End Class

    Public Class TickMark
        Inherits Grid
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property Enabled As Boolean
        Public Property ForeColor As Color
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property ChartType As SeriesChartType
        Public Property XValueType As ChartValueType
        Public Property Color As Color
        Public Property BorderColor As Color
        Public Property BorderWidth As Integer = 1
        Public Property Font As Font
        Public Property LabelForeColor As Color
        Public Property MarkerColor As Color
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class DataPoint
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Friend Chart As Chart

        ''' <summary>
        ''' The X value only names the point; points stand in the order they were added.
        ''' </summary>
        Public Function AddXY(ByVal xValue As Object, ByVal ParamArray yValue As Object()) As Integer
            Add(New DataPoint With {.YValues = {CDbl(yValue(0))}})
            If Chart IsNot Nothing Then Chart.Invalidate()
            Return Count - 1
        End Function
    End Class

End Namespace
