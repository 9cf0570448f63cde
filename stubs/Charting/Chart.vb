' Stand-in for the charting control: the members the program's charts use. Each series is drawn
' as a line through its points, scaled to the axis bounds of its chart area, and nothing more.

Public Enum GradientStyle
    TopBottom
End Enum

Public Enum Docking
    Bottom
End Enum

Public Enum SeriesChartType
    Line
End Enum

Public Enum MarkerStyle
    Circle
End Enum

Public Enum ChartValueType
    [Date]
End Enum

Public Class Axis
    Public Property Minimum As Double = Double.NaN
    Public Property Maximum As Double = Double.NaN
    Public Property Interval As Double
End Class

Public Class ChartArea
    Public Property Name As String
    Public Property BackColor As Color
    Public Property BackGradientStyle As GradientStyle
    Public ReadOnly Property AxisX As New Axis
    Public ReadOnly Property AxisY As New Axis

    Public Sub New()
    End Sub

    Public Sub New(ByVal name As String)
        Me.Name = name
    End Sub
End Class

Public Class Legend
    Public Property Name As String
    Public Property Docking As Docking
    Public Property Alignment As StringAlignment

    Public Sub New()
    End Sub

    Public Sub New(ByVal name As String)
        Me.Name = name
    End Sub
End Class

Public Class Title
    Public Property Name As String
    Public Property Text As String
    Public Property Font As Font
    Public Property ShadowOffset As Integer
End Class

Public Class DataPoint
    Public Property XValue As Double
    Public Property YValue As Double
End Class

Public Class DataPointCollection
    Inherits List(Of DataPoint)

    Public Sub AddXY(ByVal xValue As Object, ByVal yValue As Object)
        Add(New DataPoint With {.XValue = Convert.ToDouble(xValue), .YValue = Convert.ToDouble(yValue)})
    End Sub
End Class

Public Class Series
    Public Property Name As String
    Public Property ChartType As SeriesChartType
    Public Property Color As Color = Color.Black
    Public Property BorderWidth As Integer = 1
    Public Property MarkerSize As Integer
    Public Property MarkerStyle As MarkerStyle
    Public Property ChartArea As String
    Public Property Legend As String
    Public Property XValueType As ChartValueType
    Public ReadOnly Property Points As New DataPointCollection

    Public Sub New()
    End Sub

    Public Sub New(ByVal name As String)
        Me.Name = name
    End Sub
End Class

Public Class Chart
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Public ReadOnly Property ChartAreas As New List(Of ChartArea)
    Public ReadOnly Property Series As New List(Of Series)
    Public ReadOnly Property Legends As New List(Of Legend)
    Public ReadOnly Property Titles As New List(Of Title)

    Public Sub New()
        DoubleBuffered = True
        BackColor = Color.White
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim bounds As Rectangle = ClientRectangle
        bounds.Inflate(-10, -10)
        If bounds.Width <= 0 OrElse bounds.Height <= 0 Then Return
        For Each area As ChartArea In ChartAreas
            Using back As New SolidBrush(area.BackColor)
                e.Graphics.FillRectangle(back, bounds)
            End Using
            For Each s As Series In Series
                If s.ChartArea <> area.Name OrElse s.Points.Count = 0 Then Continue For
                ' Where an axis bound is NaN, each series is scaled to its own points, unlike the
                ' charting library, which fits automatic axes to all series in the area.
                Dim minX As Double = Bound(area.AxisX.Minimum, s.Points.Min(Function(p) p.XValue))
                Dim maxX As Double = Bound(area.AxisX.Maximum, s.Points.Max(Function(p) p.XValue))
                Dim minY As Double = Bound(area.AxisY.Minimum, s.Points.Min(Function(p) p.YValue))
                Dim maxY As Double = Bound(area.AxisY.Maximum, s.Points.Max(Function(p) p.YValue))
                Dim spanX As Double = If(maxX > minX, maxX - minX, 1)
                Dim spanY As Double = If(maxY > minY, maxY - minY, 1)
                Dim pts As PointF() = s.Points.Select(Function(p) New PointF(
                    CSng(bounds.Left + (p.XValue - minX) / spanX * bounds.Width),
                    CSng(bounds.Bottom - (p.YValue - minY) / spanY * bounds.Height))).ToArray
                Using pen As New Pen(s.Color, Math.Max(1, s.BorderWidth))
                    If pts.Length > 1 Then e.Graphics.DrawLines(pen, pts)
                    For Each pt As PointF In pts
                        ' Every point gets a 4-pixel circle in the line's colour, whatever
                        ' MarkerStyle, MarkerSize or ChartType say, and titles, legends and axes
                        ' are never drawn, unlike the charting library.
                        e.Graphics.DrawEllipse(pen, pt.X - 2, pt.Y - 2, 4, 4)
                    Next
                End Using
            Next
        Next
    End Sub

    Private Shared Function Bound(ByVal axisValue As Double, ByVal dataValue As Double) As Double
        Return If(Double.IsNaN(axisValue), dataValue, axisValue)
    End Function
End Class
