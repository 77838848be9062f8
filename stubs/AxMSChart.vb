' Stand-in for the MSChart ActiveX control (AxMSChart20Lib, with the MSChart20Lib types), which is
' not to be had here: Mono has no ActiveX. A plain Windows Forms control with only the members that
' the program uses. It keeps the data it is given and paints it plainly, with no axes or titles.
Imports System.ComponentModel
Imports System.Linq

Namespace MSChart20Lib
    Public Enum VtChChartType
        VtChChartType2dLine
        VtChChartType2dXY
    End Enum

    Public Enum VtChLocationType
        VtChLocationTypeTopLeft
    End Enum

    Public Class Location
        Public Property LocationType As VtChLocationType
    End Class

    Public Class Legend
        Public ReadOnly Property Location As New Location
    End Class
End Namespace

Namespace AxMSChart20Lib
    Public Class AxMSChart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly SeriesColors() As Color = {Color.Blue, Color.Red, Color.Green, Color.DarkOrange}
        Private m_ChartData As Object

        Public Property DataSource As Object
        ''' <summary>
        ''' The ActiveX control's persisted state. The stand-in persists nothing and takes Nothing.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property chartType As MSChart20Lib.VtChChartType
        Public Property RowCount As Short
        Public Property ColumnCount As Short
        Public ReadOnly Property Legend As New MSChart20Lib.Legend

        ''' <summary>
        ''' A 2-D array whose row 0 holds the series names. For 2dXY each pair of columns (x, y) is
        ''' one series; for 2dLine each column is one series over the row number.
        ''' </summary>
        Public Property ChartData As Object
            Get
                Return m_ChartData
            End Get
            Set(ByVal value As Object)
                m_ChartData = value
                Invalidate()
            End Set
        End Property

        Public Sub New()
            BackColor = Color.White
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Draws each series' rows joined by lines; empty cells and values that are not finite are
        ''' gaps. 2dXY series share one scale, 2dLine series each have their own vertical scale.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim data As Array = TryCast(m_ChartData, Array)
            If data Is Nothing OrElse data.Rank <> 2 Then Return
            Dim xy As Boolean = chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
            Dim columns As Integer = If(xy, 2, 1)
            Dim rows As Integer = data.GetUpperBound(0)
            Dim names As New List(Of String)
            Dim xs As New List(Of Double()), ys As New List(Of Double())
            For c As Integer = 0 To data.GetUpperBound(1) - columns + 1 Step columns
                Dim x(rows - 1), y(rows - 1) As Double
                For r As Integer = 1 To rows
                    x(r - 1) = If(xy, Number(data.GetValue(r, c)), r)
                    y(r - 1) = Number(data.GetValue(r, c + columns - 1))
                Next
                names.Add(CStr(data.GetValue(0, c)))
                xs.Add(x)
                ys.Add(y)
            Next
            Dim area As New RectangleF(20, 20, ClientSize.Width - 40, ClientSize.Height - 40)
            Dim xRange() As Double = Range(xs.SelectMany(Function(v) v))
            Dim yRange() As Double = Range(ys.SelectMany(Function(v) v))
            Dim shown As Integer = 0
            For s As Integer = 0 To names.Count - 1
                If Not xy Then yRange = Range(ys(s))
                Using pen As New Pen(SeriesColors(s Mod SeriesColors.Length))
                    For i As Integer = 1 To rows - 1
                        Dim points() As Double = {xs(s)(i - 1), ys(s)(i - 1), xs(s)(i), ys(s)(i)}
                        If points.Any(Function(v) Double.IsNaN(v)) Then Continue For
                        e.Graphics.DrawLine(pen, Place(area, xRange, yRange, points(0), points(1)), Place(area, xRange, yRange, points(2), points(3)))
                    Next
                    If names(s) <> "" Then
                        e.Graphics.DrawString(names(s), Font, pen.Brush, area.Left, area.Top + shown * Font.Height)
                        shown += 1
                    End If
                End Using
            Next
        End Sub

        ' The cell as a number, or NaN where it is empty, not a number or not finite.
        Private Shared Function Number(ByVal cell As Object) As Double
            If cell Is Nothing OrElse TypeOf cell Is String Then Return Double.NaN
            Dim value As Double = Convert.ToDouble(cell)
            Return If(Double.IsInfinity(value), Double.NaN, value)
        End Function

        ' The lowest value and the span of the values that are not NaN.
        Private Shared Function Range(ByVal values As IEnumerable(Of Double)) As Double()
            Dim finite As Double() = values.Where(Function(v) Not Double.IsNaN(v)).ToArray()
            If finite.Length = 0 Then Return {0, 1}
            Dim low As Double = finite.Min()
            Dim span As Double = finite.Max() - low
            Return {low, If(span > 0, span, 1)}
        End Function

        Private Shared Function Place(ByVal area As RectangleF, ByVal xRange() As Double, ByVal yRange() As Double, ByVal x As Double, ByVal y As Double) As PointF
            Return New PointF(CSng(area.Left + (x - xRange(0)) / xRange(1) * area.Width), CSng(area.Bottom - (y - yRange(0)) / yRange(1) * area.Height))
        End Function
    End Class
End Namespace
