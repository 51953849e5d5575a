' Stand-in for Mono's unimplemented chart assembly System.Windows.Forms.DataVisualization
' (its Chart throws NotImplementedException). Only the members that the forms of 009_IC40 and
' 010_UVC use: a chart holds its areas, legends, series and points and draws each series as
' plain lines. The namespace is this project's RootNamespace.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Public Enum AntiAliasingStyles
    None
    All
End Enum

Public Enum ChartDashStyle
    Solid
    Dash
End Enum

Public Enum GradientStyle
    None
    DiagonalLeft
End Enum

Public Enum BorderSkinStyle
    None
    Emboss
End Enum

Public Enum AreaAlignmentOrientations
    None
    All
End Enum

Public Enum DateTimeIntervalType
    Auto
    Milliseconds
End Enum

Public Enum BreakLineStyle
    None
    Wave
End Enum

Public Enum SeriesChartType
    Point
    Line
    StepLine
End Enum

Public Enum ChartValueType
    Auto
    Time
End Enum

Public Enum ChartColorPalette
    None
    Berry
End Enum

Public Enum ChartElementType
    [Nothing]
    DataPoint
End Enum

''' <summary>An element that a collection finds by its name.</summary>
Public MustInherit Class ChartNamedElement
    Public Property Name As String = ""
End Class

''' <summary>Elements found by index or by name, as chart.Series("name") and chart.ChartAreas(0).</summary>
Public Class NamedElementCollection(Of T As ChartNamedElement)
    Inherits Collection(Of T)

    Default Public Overloads ReadOnly Property Item(name As String) As T
        Get
            For Each element As T In Me
                If element.Name = name Then Return element
            Next
            Throw New ArgumentException("No chart element named '" & name & "'")
        End Get
    End Property
End Class

Public Class ChartAreaCollection
    Inherits NamedElementCollection(Of ChartArea)
End Class

Public Class LegendCollection
    Inherits NamedElementCollection(Of Legend)
End Class

Public Class SeriesCollection
    Inherits NamedElementCollection(Of Series)
End Class

Public Class BorderSkin
    Public Property BackColor As Color = Color.Empty
    Public Property BackGradientStyle As GradientStyle
    Public Property BackImageTransparentColor As Color = Color.Empty
    Public Property BackSecondaryColor As Color = Color.Empty
    Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.Solid
    Public Property BorderWidth As Integer = 1
    Public Property PageColor As Color = Color.White
    Public Property SkinStyle As BorderSkinStyle
End Class

Public Class LabelStyle
    Public Property Angle As Integer
    Public Property Format As String = ""
    Public Property Interval As Double
    Public Property IntervalOffset As Double
    Public Property IntervalType As DateTimeIntervalType
    Public Property IsEndLabelVisible As Boolean = True
End Class

Public Class Grid
    Public Property Enabled As Boolean = True
    Public Property Interval As Double
    Public Property IntervalOffset As Double
    Public Property IntervalOffsetType As DateTimeIntervalType
    Public Property IntervalType As DateTimeIntervalType
End Class

Public Class TickMark
    Inherits Grid
    Public Property Size As Single = 1
End Class

Public Class AxisScaleBreakStyle
    Public Property BreakLineStyle As BreakLineStyle
End Class

Public Class AxisScaleView
    Public Property Position As Double = Double.NaN
    Public Property Size As Double = Double.NaN
End Class

Public Class AxisScrollBar
    Public Property BackColor As Color = Color.Empty
    Public Property LineColor As Color = Color.Empty
    Public Property Size As Double = 14
    Public Property Enabled As Boolean = True
End Class

Public Class Axis
    Public Property Interval As Double
    Public Property IsLabelAutoFit As Boolean = True
    Public Property LabelStyle As New LabelStyle
    Public Property MajorGrid As New Grid
    Public Property MinorGrid As New Grid With {.Enabled = False}
    Public Property MajorTickMark As New TickMark
    Public Property MinorTickMark As New TickMark With {.Enabled = False}
    Public Property ScaleBreakStyle As New AxisScaleBreakStyle
    Public Property ScaleView As New AxisScaleView
    Public Property ScrollBar As New AxisScrollBar
    Public Property Title As String = ""
    Public Property TitleAlignment As StringAlignment = StringAlignment.Center
    ''' <summary>NaN: taken from the points.</summary>
    Public Property Maximum As Double = Double.NaN
    Public Property Minimum As Double = Double.NaN
End Class

Public Class Cursor
    Public Property Interval As Double = 1
    Public Property IsUserEnabled As Boolean
    Public Property IsUserSelectionEnabled As Boolean
    Public Property SelectionEnd As Double = Double.NaN
    Public Property SelectionStart As Double = Double.NaN
    Public Property AutoScroll As Boolean = True
End Class

Public Class ChartArea
    Inherits ChartNamedElement
    Public Property AlignmentOrientation As AreaAlignmentOrientations
    Public Property AxisX As New Axis
    Public Property AxisY As New Axis
    Public Property BackColor As Color = Color.Empty
    Public Property BackImageTransparentColor As Color = Color.Empty
    Public Property BackSecondaryColor As Color = Color.Empty
    Public Property BorderColor As Color = Color.Black
    Public Property BorderDashStyle As ChartDashStyle
    Public Property BorderWidth As Integer = 1
    Public Property CursorX As New Cursor
    Public Property CursorY As New Cursor
End Class

Public Class Legend
    Inherits ChartNamedElement
    Public Property Enabled As Boolean = True
End Class

Public Class SmartLabelStyle
    Public Property Enabled As Boolean = True
End Class

Public Class DataPoint
    Public Property XValue As Double
    Public Property YValues As Double() = {0}
    Public Property AxisLabel As String = ""
End Class

Public Class DataPointCollection
    Inherits Collection(Of DataPoint)

    Public Function AddXY(xValue As Object, yValue As Object) As Integer
        Add(New DataPoint With {.XValue = CDbl(xValue), .YValues = {CDbl(yValue)}})
        Return Count - 1
    End Function

    ''' <summary>A point without an X value stands at its index.</summary>
    Public Function AddY(yValue As Object) As Integer
        Return AddXY(Count, yValue)
    End Function

    ''' <summary>
    ''' Does nothing in this stub. The library's SuspendUpdates holds back redrawing until
    ''' ResumeUpdates is called, and this stub has no ResumeUpdates.
    ''' </summary>
    Public Sub SuspendUpdates()
    End Sub
End Class

Public Class Series
    Inherits ChartNamedElement
    Public Property BorderColor As Color = Color.Empty
    Public Property BorderWidth As Integer = 1
    Public Property ChartArea As String = ""
    ''' <summary>
    ''' Defaults to Line in this stub, whereas the library's Series starts as Column.
    ''' </summary>
    Public Property ChartType As SeriesChartType = SeriesChartType.Line
    Public Property Color As Color = Color.Empty
    Public Property Enabled As Boolean = True
    Public Property LabelAngle As Integer
    Public Property Legend As String = ""
    Public Property LegendText As String = ""
    Public Property ShadowOffset As Integer
    Public Property SmartLabelStyle As New SmartLabelStyle
    Public Property XValueType As ChartValueType
    Public ReadOnly Property Points As New DataPointCollection
End Class

Public Class HitTestResult
    Public Property ChartElementType As ChartElementType = ChartElementType.Nothing
    Public Property Series As Series
    Public Property PointIndex As Integer = -1
End Class

''' <summary>The chart control: draws the series of its first area as lines over the visible X range.</summary>
Public Class Chart
    Inherits Control
    Implements ISupportInitialize

    Private Const Margin As Integer = 30
    Private Const HitDistance As Integer = 4

    Public Property AntiAliasing As AntiAliasingStyles = AntiAliasingStyles.All
    Public Property BackImageTransparentColor As Color = Color.Empty
    Public Property BorderlineColor As Color = Color.Empty
    Public Property BorderlineDashStyle As ChartDashStyle
    Public Property BorderlineWidth As Integer = 1
    Public ReadOnly Property BorderSkin As New BorderSkin
    Public ReadOnly Property ChartAreas As New ChartAreaCollection
    Public ReadOnly Property Legends As New LegendCollection
    Public ReadOnly Property Series As New SeriesCollection
    Public Property Palette As ChartColorPalette
    Public Property PaletteCustomColors As Color() = {}

    Public Sub New()
        DoubleBuffered = True
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        Invalidate()
    End Sub

    ''' <summary>The value ranges shown: axis limits where set, else those of the points.</summary>
    Private Sub GetRange(ByRef xMin As Double, ByRef xMax As Double, ByRef yMin As Double, ByRef yMax As Double)
        Dim xs As New List(Of Double), ys As New List(Of Double)
        For Each s As Series In Series
            If Not s.Enabled Then Continue For
            For Each p As DataPoint In s.Points
                xs.Add(p.XValue)
                ys.Add(p.YValues(0))
            Next
        Next
        Dim axX As Axis = Nothing, axY As Axis = Nothing
        If ChartAreas.Count > 0 Then axX = ChartAreas(0).AxisX : axY = ChartAreas(0).AxisY
        xMin = Limit(If(axX Is Nothing, Double.NaN, axX.Minimum), xs, True)
        xMax = Limit(If(axX Is Nothing, Double.NaN, axX.Maximum), xs, False)
        yMin = Limit(If(axY Is Nothing, Double.NaN, axY.Minimum), ys, True)
        yMax = Limit(If(axY Is Nothing, Double.NaN, axY.Maximum), ys, False)
        If axX IsNot Nothing AndAlso Not Double.IsNaN(axX.ScaleView.Size) AndAlso Not Double.IsNaN(axX.ScaleView.Position) Then
            xMin = Math.Max(xMin, axX.ScaleView.Position)
            xMax = Math.Min(xMax, axX.ScaleView.Position + axX.ScaleView.Size)
        End If
        If xMax <= xMin Then xMax = xMin + 1
        If yMax <= yMin Then yMax = yMin + 1
    End Sub

    Private Shared Function Limit(axisValue As Double, values As List(Of Double), lower As Boolean) As Double
        If Not Double.IsNaN(axisValue) Then Return axisValue
        If values.Count = 0 Then Return If(lower, 0, 1)
        Return If(lower, Math.Min(0, values.Min()), values.Max())
    End Function

    Private Function ToScreen(p As DataPoint, xMin As Double, xMax As Double, yMin As Double, yMax As Double) As PointF
        Dim w As Single = Math.Max(1, Width - 2 * Margin), h As Single = Math.Max(1, Height - 2 * Margin)
        Return New PointF(CSng(Margin + (p.XValue - xMin) / (xMax - xMin) * w),
                          CSng(Height - Margin - (p.YValues(0) - yMin) / (yMax - yMin) * h))
    End Function

    ''' <summary>
    ''' Unlike the library, this stub draws no legend, chart title, grid line, tick mark or
    ''' formatted axis label. It ignores AntiAliasing, BorderSkin and each series' ChartArea, and
    ''' plots every enabled series in one rectangle scaled by the first area's axes.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim xMin, xMax, yMin, yMax As Double
        GetRange(xMin, xMax, yMin, yMax)
        Dim g As Graphics = e.Graphics
        Dim plot As New Rectangle(Margin, Margin, Math.Max(1, Width - 2 * Margin), Math.Max(1, Height - 2 * Margin))
        If ChartAreas.Count > 0 AndAlso Not ChartAreas(0).BackColor.IsEmpty Then
            Using b As New SolidBrush(ChartAreas(0).BackColor) : g.FillRectangle(b, plot) : End Using
        End If
        g.DrawRectangle(Pens.Black, plot)
        g.DrawString(yMax.ToString("0.##"), Font, Brushes.Black, 0, Margin - 6)
        g.DrawString(yMin.ToString("0.##"), Font, Brushes.Black, 0, Height - Margin - 6)
        g.DrawString(xMin.ToString("0.##"), Font, Brushes.Black, Margin, Height - Margin + 2)
        g.DrawString(xMax.ToString("0.##"), Font, Brushes.Black, Width - Margin - 20, Height - Margin + 2)
        Dim oldClip As Region = g.Clip
        g.SetClip(plot)
        ' A fixed cycle of six colours stands in for Palette and PaletteCustomColors, which this
        ' stub never reads; the library colours its series from the palette.
        Dim colors As Color() = {Color.Blue, Color.Red, Color.Green, Color.Orange, Color.Purple, Color.Brown}
        For i As Integer = 0 To Series.Count - 1
            Dim s As Series = Series(i)
            If Not s.Enabled OrElse s.Points.Count = 0 Then Continue For
            Dim c As Color = If(s.Color.IsEmpty, colors(i Mod colors.Length), s.Color)
            If c.A = 0 Then Continue For
            Dim pts As PointF() = s.Points.Select(Function(p) ToScreen(p, xMin, xMax, yMin, yMax)).ToArray()
            Using pen As New Pen(c, Math.Max(1, s.BorderWidth))
                ' StepLine falls through to straight segments here, while the library draws it as
                ' steps.
                If s.ChartType = SeriesChartType.Point OrElse pts.Length = 1 Then
                    For Each p As PointF In pts
                        g.DrawRectangle(pen, p.X - 1, p.Y - 1, 3, 3)
                    Next
                Else
                    g.DrawLines(pen, pts)
                End If
            End Using
        Next
        g.Clip = oldClip
    End Sub

    ''' <summary>The data point drawn at or next to (x, y), if any.</summary>
    Public Function HitTest(x As Integer, y As Integer) As HitTestResult
        ' Only data points can be hit in this stub. The library's HitTest also reports other chart
        ' elements such as axes, legend items and the plot area.
        Dim result As New HitTestResult
        Dim xMin, xMax, yMin, yMax As Double
        GetRange(xMin, xMax, yMin, yMax)
        For Each s As Series In Series
            If Not s.Enabled Then Continue For
            For i As Integer = 0 To s.Points.Count - 1
                Dim p As PointF = ToScreen(s.Points(i), xMin, xMax, yMin, yMax)
                If Math.Abs(p.X - x) <= HitDistance AndAlso Math.Abs(p.Y - y) <= HitDistance Then
                    result.ChartElementType = ChartElementType.DataPoint
                    result.Series = s
                    result.PointIndex = i
                    Return result
                End If
            Next
        Next
        Return result
    End Function
End Class
