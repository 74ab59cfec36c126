' Stand-in for System.Windows.Forms.DataVisualization.Charting, whose Mono assembly is only a shell.
' It holds the chart settings the forms make, binds points from a DataTable or BindingSource, and
' draws each series plainly (a line, markers, or polar markers) with the titles. It is not the
' real chart control: no legends, labels, grids or gradients are drawn.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        FastLine
        FastPoint
        Polar
    End Enum

    Public Enum ChartValueType
        [Auto]
        [DateTime]
        [Single]
    End Enum

    Public Enum MarkerStyle
        None
        Circle
    End Enum

    Public Enum GradientStyle
        None
        TopBottom
    End Enum

    Public Enum DateTimeIntervalType
        [Auto]
        Seconds
        Minutes
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
        Dot
        Solid
    End Enum

    Public Enum AxisEnabled
        [Auto]
        [True]
        [False]
    End Enum

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double
        Public Property IntervalType As DateTimeIntervalType
        Public Property LineColor As Color
        Public Property LineDashStyle As ChartDashStyle
    End Class

    Public Class LabelStyle
        Inherits Grid
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property Format As String
        Public Property IntervalOffsetType As DateTimeIntervalType
    End Class

    Public Class Axis
        Public Property Enabled As AxisEnabled
        Public Property Interval As Double
        Public Property IntervalType As DateTimeIntervalType
        Public Property IsLabelAutoFit As Boolean
        Public Property IsMarginVisible As Boolean
        Public Property IsReversed As Boolean
        Public Property IsStartedFromZero As Boolean
        Public Property LineColor As Color
        Public Property TitleFont As Font
        Public Property Maximum As Double = Double.NaN
        Public Property Minimum As Double = Double.NaN
        Public Property LabelStyle As New LabelStyle
        Public Property MajorGrid As New Grid
        Public Property MajorTickMark As New Grid
        Public Property MinorGrid As New Grid
        Public Property MinorTickMark As New Grid

        ''' <summary>The axis range: Minimum and Maximum where set, else the values' own extent.</summary>
        Friend Sub GetRange(ByVal values As IEnumerable(Of Double), ByRef min As Double, ByRef max As Double)
            ' The automatic range here is simply the data's own extent, and IsStartedFromZero is
            ' ignored. The real chart rounds an automatic range to tidy interval values and, when
            ' IsStartedFromZero is set, stretches it to include zero.
            min = If(Double.IsNaN(Minimum), If(values.Any(), values.Min(), 0), Minimum)
            max = If(Double.IsNaN(Maximum), If(values.Any(), values.Max(), 1), Maximum)
            If max <= min Then max = min + 1
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis
        Public Property AxisY2 As New Axis
        Public Property BackColor As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BackSecondaryColor As Color
        Public Property BorderDashStyle As ChartDashStyle
        Public Property ShadowOffset As Integer
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property Enabled As Boolean = True
    End Class

    Public Class Title
        Public Property Name As String
        Public Property Text As String = ""
        Public Property Font As Font
    End Class

    Public Class SmartLabelStyle
        Public Property Enabled As Boolean = True
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property ChartType As SeriesChartType
        Public Property XValueMember As String = ""
        Public Property YValueMembers As String = ""
        Public Property XValueType As ChartValueType
        Public Property YValueType As ChartValueType
        ''' <summary>
        ''' CustomProperties is stored but never read in this stub, whereas the real series applies
        ''' its name=value pairs when drawing.
        ''' </summary>
        Public Property CustomProperties As String
        Public Property Color As Color
        Public Property BorderWidth As Integer = 1
        Public Property ShadowColor As Color
        Public Property ShadowOffset As Integer
        Public Property LabelForeColor As Color
        Public Property MarkerBorderColor As Color
        Public Property MarkerColor As Color
        Public Property MarkerSize As Integer = 5
        Public Property MarkerStyle As MarkerStyle
        Public Property SmartLabelStyle As New SmartLabelStyle
        Public Property Points As New List(Of DataPoint)
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public Property ChartAreas As New List(Of ChartArea)
        Public Property Legends As New List(Of Legend)
        Public Property Series As New List(Of Series)
        Public Property Titles As New List(Of Title)
        Public Property DataSource As Object
        Public Property BackGradientStyle As GradientStyle
        Public Property BackSecondaryColor As Color

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Reads every row of DataSource into each series' points, X from XValueMember (dates as OLE
        ''' Automation dates) and Y from YValueMembers. Rows with an empty value are left out.
        ''' </summary>
        Public Sub DataBind()
            Dim rows As IEnumerable = Nothing
            If TypeOf DataSource Is IListSource Then
                rows = CType(DataSource, IListSource).GetList()
            ElseIf TypeOf DataSource Is IEnumerable Then
                rows = CType(DataSource, IEnumerable)
            End If
            For Each s As Series In Series
                s.Points.Clear()
                If rows Is Nothing OrElse s.YValueMembers = "" Then Continue For
                For Each row As Object In rows
                    Dim props As PropertyDescriptorCollection = TypeDescriptor.GetProperties(row)
                    ' YValueMembers is used as one column name here, whereas the real series
                    ' accepts a comma-separated list of members for several Y values.
                    Dim y As Object = props(s.YValueMembers).GetValue(row)
                    Dim x As Object = If(s.XValueMember = "", CObj(s.Points.Count + 1), props(s.XValueMember).GetValue(row))
                    If IsDBNull(x) OrElse IsDBNull(y) Then Continue For
                    Dim p As New DataPoint
                    p.XValue = If(TypeOf x Is Date, CDate(x).ToOADate(), Convert.ToDouble(x))
                    p.YValues = {Convert.ToDouble(y)}
                    s.Points.Add(p)
                Next
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim plot As New RectangleF(4, 4, Width - 8, Height - 8)
            For Each t As Title In Titles
                If t.Text = "" Then Continue For
                Dim fnt As Font = If(t.Font, Font)
                Dim h As Single = g.MeasureString(t.Text, fnt, Width).Height
                Using fmt As New StringFormat With {.Alignment = StringAlignment.Center}
                    g.DrawString(t.Text, fnt, Brushes.Black, New RectangleF(0, plot.Top, Width, h), fmt)
                End Using
                plot = New RectangleF(plot.Left, plot.Top + h, plot.Width, plot.Height - h)
            Next
            If ChartAreas.Count = 0 OrElse plot.Width <= 0 OrElse plot.Height <= 0 Then Exit Sub
            ' Only the first chart area is drawn, and every series is drawn into it; the real
            ' control lays out each area in ChartAreas and places each series in the area its
            ' ChartArea names.
            Dim area As ChartArea = ChartAreas(0)
            If area.BackColor <> Color.Empty Then
                Using b As New SolidBrush(area.BackColor)
                    g.FillRectangle(b, plot)
                End Using
            End If
            For Each s As Series In Series
                ' A series with neither MarkerColor nor Color set gets RoyalBlue in this stub,
                ' whereas the real chart gives it a colour from its palette.
                Dim c As Color = If(s.MarkerColor <> Color.Empty, s.MarkerColor, If(s.Color <> Color.Empty, s.Color, Color.RoyalBlue))
                Dim xmin, xmax, ymin, ymax As Double
                area.AxisY.GetRange(s.Points.Select(Function(p) p.YValues(0)), ymin, ymax)
                If s.ChartType = SeriesChartType.Polar Then
                    Dim r As Single = Math.Min(plot.Width, plot.Height) / 2
                    Dim cx As Single = plot.Left + plot.Width / 2, cy As Single = plot.Top + plot.Height / 2
                    g.DrawEllipse(Pens.Gray, cx - r, cy - r, 2 * r, 2 * r)
                    For Each p As DataPoint In s.Points
                        Dim f As Double = (p.YValues(0) - ymin) / (ymax - ymin)
                        If area.AxisY.IsReversed Then f = 1 - f
                        Dim a As Double = p.XValue * Math.PI / 180
                        DrawMarker(g, c, s.MarkerSize, CSng(cx + r * f * Math.Sin(a)), CSng(cy - r * f * Math.Cos(a)))
                    Next
                    Continue For
                End If
                area.AxisX.GetRange(s.Points.Select(Function(p) p.XValue), xmin, xmax)
                Dim pts As New List(Of PointF)
                For Each p As DataPoint In s.Points
                    If p.XValue < xmin OrElse p.XValue > xmax OrElse p.YValues(0) < ymin OrElse p.YValues(0) > ymax Then Continue For
                    pts.Add(New PointF(CSng(plot.Left + (p.XValue - xmin) / (xmax - xmin) * plot.Width),
                                       CSng(plot.Bottom - (p.YValues(0) - ymin) / (ymax - ymin) * plot.Height)))
                Next
                If s.ChartType = SeriesChartType.FastPoint Then
                    For Each pt As PointF In pts
                        DrawMarker(g, c, s.MarkerSize, pt.X, pt.Y)
                    Next
                ElseIf pts.Count > 1 Then
                    Using pen As New Pen(c, s.BorderWidth)
                        g.DrawLines(pen, pts.ToArray())
                    End Using
                End If
            Next
        End Sub

        Private Sub DrawMarker(ByVal g As Graphics, ByVal c As Color, ByVal size As Integer, ByVal x As Single, ByVal y As Single)
            Using b As New SolidBrush(c)
                g.FillEllipse(b, x - size / 2.0F, y - size / 2.0F, size, size)
            End Using
        End Sub
    End Class

End Namespace
