' Stand-in for the chart model of System.Windows.Forms.DataVisualization (areas, axes, series,
' points, legends, annotations): only the members the program uses, kept for real.
Imports System.Drawing

''' <summary>
''' Keeps the chart model as plain properties and paints nothing itself. Changing an area's
''' visibility, a series' Enabled flag or an axis bound, or adding a point, calls Changed on the
''' owning element, which repaints the chart once the element has been added to one. An axis bound
''' left at NaN is worked out from the enabled series on that side of the area.
''' </summary>
Public Enum AxisEnabled
    Auto
    [True]
    [False]
End Enum

Public Enum AxisType
    Primary
    Secondary
End Enum

Public Enum ChartDashStyle
    NotSet
    Dash
    Solid
End Enum

Public Enum GradientStyle
    None
    TopBottom
End Enum

Public Enum LabelAutoFitStyles
    None = 0
    DecreaseFont = 2
End Enum

Public Enum SeriesChartType
    Line = 3
    FastLine = 6
End Enum

Public Enum Docking
    Top
End Enum

Public Enum LegendStyle
    Table
End Enum

Public Enum ScrollBarButtonStyles
    SmallScroll = 1
End Enum

Public Enum CalloutStyle
    Borderline
End Enum

Public Enum LineAnchorCapStyle
    Diamond
End Enum

Public Class ChartArea
    Inherits ChartElement

    Private mVisible As Boolean = True

    Public Property Visible As Boolean
        Get
            Return mVisible
        End Get
        Set(ByVal value As Boolean)
            mVisible = value
            Changed()
        End Set
    End Property
    Public Property BackColor As Color = Color.White
    Public Property BackSecondaryColor As Color
    Public Property BackGradientStyle As GradientStyle
    Public ReadOnly Property AxisX As New Axis(Me)
    Public ReadOnly Property AxisY As New Axis(Me)
    Public ReadOnly Property AxisY2 As New Axis(Me)
End Class

Public Class Axis
    Private ReadOnly mArea As ChartArea
    Private mMinimum As Double = Double.NaN
    Private mMaximum As Double = Double.NaN

    Friend Sub New(ByVal area As ChartArea)
        mArea = area
    End Sub

    Public Property Enabled As AxisEnabled
    Public Property Interval As Double
    Public Property IsMarginVisible As Boolean
    Public Property IsLabelAutoFit As Boolean
    Public Property IsStartedFromZero As Boolean
    Public Property LabelAutoFitStyle As LabelAutoFitStyles
    Public ReadOnly Property MajorGrid As New Grid
    Public ReadOnly Property LabelStyle As New LabelStyle
    Public Property ScaleView As New AxisScaleView
    Public Property ScrollBar As New AxisScrollBar

    ''' <summary>
    ''' NaN makes the bound automatic: a Y axis then spans the values of the enabled series on it.
    ''' </summary>
    Public Property Minimum As Double
        Get
            Return If(Double.IsNaN(mMinimum), Span(False), mMinimum)
        End Get
        Set(ByVal value As Double)
            mMinimum = value
            mArea.Changed()
        End Set
    End Property

    Public Property Maximum As Double
        Get
            Return If(Double.IsNaN(mMaximum), Span(True), mMaximum)
        End Get
        Set(ByVal value As Double)
            mMaximum = value
            mArea.Changed()
        End Set
    End Property

    ''' <summary>
    ''' The automatic range is just the lowest and highest finite Y value, widened by 1 each way
    ''' when they are equal. IsStartedFromZero, IsMarginVisible and Interval are stored but never
    ''' applied here, whereas the library uses them to widen and round its automatic range.
    ''' </summary>
    Private Function Span(ByVal upper As Boolean) As Double
        Dim low As Double = Double.NaN, high As Double = Double.NaN
        If mArea.Chart Is Nothing OrElse Me Is mArea.AxisX Then Return Double.NaN
        Dim type As AxisType = If(Me Is mArea.AxisY, AxisType.Primary, AxisType.Secondary)
        For Each s As Series In mArea.Chart.Series
            If Not s.Enabled OrElse s.YAxisType <> type Then Continue For
            For Each p As DataPoint In s.Points
                Dim y As Double = p.YValues(0)
                If Double.IsNaN(y) OrElse Double.IsInfinity(y) Then Continue For
                If Double.IsNaN(low) OrElse y < low Then low = y
                If Double.IsNaN(high) OrElse y > high Then high = y
            Next
        Next
        If low = high Then
            low -= 1
            high += 1
        End If
        Return If(upper, high, low)
    End Function
End Class

Public Class Grid
    Public Property Interval As Double
    Public Property LineColor As Color
    Public Property LineDashStyle As ChartDashStyle
End Class

Public Class LabelStyle
    Public Property ForeColor As Color
End Class

Public Class AxisScaleView
    Public Property Position As Double = Double.NaN
    Public Property Size As Double = Double.NaN
    Public Property SmallScrollSize As Double
    Public Property Zoomable As Boolean
End Class

Public Class AxisScrollBar
    Public Property Size As Double
    Public Property ButtonStyle As ScrollBarButtonStyles
    Public Property IsPositionedInside As Boolean
    Public Property BackColor As Color
    Public Property ButtonColor As Color
    Public Property LineColor As Color
End Class

Public Class Series
    Inherits ChartElement

    Private mEnabled As Boolean = True

    Public Property Enabled As Boolean
        Get
            Return mEnabled
        End Get
        Set(ByVal value As Boolean)
            mEnabled = value
            Changed()
        End Set
    End Property
    Public Property ChartType As SeriesChartType
    Public Property Color As Color = Color.Empty
    Public Property BorderWidth As Integer = 1
    Public Property BorderDashStyle As ChartDashStyle
    Public Property YAxisType As AxisType = AxisType.Primary
    Public ReadOnly Property Points As New DataPointCollection(Me)
End Class

Public Class DataPoint
    Public Property YValues As Double()
End Class

Public Class DataPointCollection
    Inherits Collection(Of DataPoint)

    Private ReadOnly mSeries As Series

    Friend Sub New(ByVal series As Series)
        mSeries = series
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DataPoint)
        MyBase.InsertItem(index, item)
        mSeries.Changed()
    End Sub

    ''' <summary>
    ''' Replaces the points with copies of the given values: one point per X value, its Y taken at
    ''' the same index of each Y array. Only the Y values are kept.
    ''' </summary>
    Public Sub DataBindXY(ByVal xValue As IEnumerable, ByVal ParamArray yValues As IEnumerable())
        Clear()
        Dim ys As Object()() = yValues.Select(Function(y) y.Cast(Of Object)().ToArray()).ToArray()
        For i As Integer = 0 To xValue.Cast(Of Object)().Count() - 1
            Dim index As Integer = i
            Add(New DataPoint With {.YValues = ys.Select(Function(y) Convert.ToDouble(y(index))).ToArray()})
        Next
    End Sub

    ''' <summary>
    ''' xValue is ignored here, unlike the library, where it becomes the point's XValue. The painter
    ''' places point p at X = p + 1 whatever was passed.
    ''' </summary>
    Public Function AddXY(ByVal xValue As Object, ByVal ParamArray yValue As Object()) As Integer
        Add(New DataPoint With {.YValues = yValue.Select(Function(y) Convert.ToDouble(y)).ToArray()})
        Return Count - 1
    End Function
End Class

Public Class Legend
    Implements IDisposable

    Public Property Alignment As StringAlignment
    Public Property Docking As Docking
    Public Property LegendStyle As LegendStyle
    Public Property ItemColumnSpacing As Integer
    Public Property BackColor As Color

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class CalloutAnnotation
    Public Property Name As String
    Public Property Text As String
    Public Property AnchorX As Double
    Public Property AnchorY As Double
    Public Property AnchorOffsetX As Double
    Public Property AnchorOffsetY As Double
    Public Property AnchorDataPoint As DataPoint
    Public Property CalloutStyle As CalloutStyle
    Public Property CalloutAnchorCap As LineAnchorCapStyle
    Public Property AllowAnchorMoving As Boolean
    Public Property AllowMoving As Boolean
    Public Property AllowSelecting As Boolean
    Public Property ClipToChartArea As String
    Public Property BackColor As Color
End Class
