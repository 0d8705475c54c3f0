' Stand-in for the chart control of System.Windows.Forms.DataVisualization, whose Mono build is
' hollow (no axes, points or legends). It keeps the chart model the program uses and paints it
' plainly: the background, then each visible area with its enabled series as polylines inside
' the axis range. Labels, legends, titles and annotations are kept but not drawn.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class Chart
    Inherits Control
    Implements ISupportInitialize

    Public ReadOnly Property ChartAreas As New ElementCollection(Of ChartArea)(Me)
    Public ReadOnly Property Series As New ElementCollection(Of Series)(Me)
    Public ReadOnly Property Legends As New Collection(Of Legend)
    Public ReadOnly Property Titles As New Collection(Of Object)
    Public ReadOnly Property Annotations As New Collection(Of CalloutAnnotation)
    Public Property BorderlineDashStyle As ChartDashStyle

    Public Sub New()
        DoubleBuffered = True
        ResizeRedraw = True
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        e.Graphics.Clear(BackColor)
        Dim areas As New List(Of ChartArea)
        For Each area As ChartArea In ChartAreas
            If area.Visible Then areas.Add(area)
        Next
        For i As Integer = 0 To areas.Count - 1
            Dim h As Integer = Height \ areas.Count
            Dim rect As New Rectangle(8, i * h + 8, Width - 16, h - 16)
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Continue For
            Using b As New SolidBrush(areas(i).BackColor)
                e.Graphics.FillRectangle(b, rect)
            End Using
            ' Series are not bound to an area by name in this program: they all belong to the first.
            If areas(i) Is ChartAreas(0) Then PaintSeries(e.Graphics, areas(i), rect)
        Next
        MyBase.OnPaint(e)
    End Sub

    Private Sub PaintSeries(ByVal g As Graphics, ByVal area As ChartArea, ByVal rect As Rectangle)
        Dim count As Integer = 0
        For Each s As Series In Series
            If s.Enabled Then count = Math.Max(count, s.Points.Count)
        Next
        ' Points stand at X = 1, 2, 3 ...; a scale view shows Size units from Position.
        Dim view As AxisScaleView = area.AxisX.ScaleView
        Dim xMin As Double = If(Double.IsNaN(view.Size) OrElse Double.IsNaN(view.Position), 1, view.Position)
        Dim xMax As Double = If(Double.IsNaN(view.Size), Math.Max(count, 2), xMin + view.Size)
        If xMax <= xMin Then xMax = xMin + 1
        g.SetClip(rect)
        For Each axis As Axis In New Axis() {area.AxisY, area.AxisY2}
            Dim type As AxisType = If(axis Is area.AxisY, AxisType.Primary, AxisType.Secondary)
            Dim yMin As Double = axis.Minimum, yMax As Double = axis.Maximum
            If Double.IsNaN(yMin) OrElse Double.IsNaN(yMax) OrElse yMax <= yMin Then Continue For
            For Each s As Series In Series
                If Not s.Enabled OrElse s.YAxisType <> type Then Continue For
                Dim line As New List(Of PointF)
                Using pen As New Pen(s.Color, Math.Max(1, s.BorderWidth))
                    For p As Integer = 0 To s.Points.Count
                        Dim y As Double = If(p < s.Points.Count, s.Points(p).YValues(0), Double.NaN)
                        If Double.IsNaN(y) Then
                            ' A missing value breaks the line.
                            If line.Count > 1 Then g.DrawLines(pen, line.ToArray())
                            line.Clear()
                        Else
                            line.Add(New PointF(CSng(rect.Left + (p + 1 - xMin) * rect.Width / (xMax - xMin)),
                                                CSng(rect.Bottom - (y - yMin) * rect.Height / (yMax - yMin))))
                        End If
                    Next
                End Using
            Next
        Next
        g.ResetClip()
    End Sub
End Class

''' <summary>
''' Chart areas or series, found by index or by name. What changes in them repaints the chart,
''' as the real control does.
''' </summary>
Public Class ElementCollection(Of T As ChartElement)
    Inherits Collection(Of T)

    Private ReadOnly mChart As Chart

    Friend Sub New(ByVal chart As Chart)
        mChart = chart
    End Sub

    Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
        Get
            For Each element As T In Me
                If element.Name = name Then Return element
            Next
            Throw New ArgumentException("No chart element named " & name)
        End Get
    End Property

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
        item.Chart = mChart
        MyBase.InsertItem(index, item)
        mChart.Invalidate()
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        mChart.Invalidate()
    End Sub
End Class

Public MustInherit Class ChartElement
    Implements IDisposable

    Friend Chart As Chart
    Public Property Name As String = ""

    Friend Sub Changed()
        If Chart IsNot Nothing Then Chart.Invalidate()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
