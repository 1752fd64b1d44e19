' Stand-in for System.Windows.Forms.DataVisualization.Charting, whose Mono build throws
' NotImplementedException from Chart.BeginInit and most other members. It keeps the chart areas,
' legends and series the program sets up, with their points, and draws column series side by side
' and line series over them on a Y axis from the axis minimum (or 0) to the highest value, with the
' points' labels under the columns and a legend of the series names.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting
    Public Enum SeriesChartType
        Line = 3
        FastLine = 6
        Column = 10
        StackedColumn = 11
    End Enum

    <Flags> Public Enum AreaAlignmentOrientations
        None = 0
        Vertical = 1
        Horizontal = 2
        All = 3
    End Enum

    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum

    <Flags> Public Enum LabelAutoFitStyles
        None = 0
        IncreaseFont = 1
        DecreaseFont = 2
        StaggeredLabels = 4
        LabelsAngleStep30 = 8
        LabelsAngleStep45 = 16
        LabelsAngleStep90 = 32
        WordWrap = 64
    End Enum

    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    Public Class LabelStyle
        Public Property Font As Font
        Public Property Format As String = ""
        Public Property IsStaggered As Boolean
    End Class

    Public Class Axis
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IsLabelAutoFit As Boolean = True
        Public Property LabelAutoFitStyle As LabelAutoFitStyles
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public Property MaximumAutoSize As Single = 75
        Public Property TitleFont As Font
        Public Property Minimum As Double = Double.NaN
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property AlignmentOrientation As AreaAlignmentOrientations
        Public Property BackColor As Color = Color.Empty
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Font As Font
        Public Property IsTextAutoFit As Boolean = True
        Public Property BackColor As Color = Color.Empty
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    ' Collections tell the chart to redraw when they change.
    Public Class ChartCollection(Of T)
        Inherits Collection(Of T)
        Friend Owner As Control

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            If TypeOf item Is Series Then DirectCast(CObj(item), Series).Points.Owner = Owner
            Owner?.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Owner?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner?.Invalidate()
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits ChartCollection(Of DataPoint)

        ' A text X value becomes the point's label, as in the real chart.
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Dim p As New DataPoint With {.YValues = yValue.Select(Function(v) Convert.ToDouble(v)).ToArray()}
            If TypeOf xValue Is String Then p.AxisLabel = CStr(xValue) Else p.XValue = Convert.ToDouble(xValue)
            Add(p)
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property Font As Font
        Public Property Legend As String = ""
        Public ReadOnly Property Points As New DataPointCollection

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class NamedCollection(Of T As ChartNamedElement)
        Inherits ChartCollection(Of T)

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Dim x = Me.FirstOrDefault(Function(e) e.Name = name)
                If x Is Nothing Then Throw New ArgumentException("No chart element is named '" & name & "'.")
                Return x
            End Get
        End Property
    End Class

    Public Class SeriesCollection
        Inherits NamedCollection(Of Series)

        Public Overloads Function Add(name As String) As Series
            Dim s As New Series(name)
            Add(s)
            Return s
        End Function
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Legends As New NamedCollection(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection
        ''' <summary>
        ''' Series take their colours in turn from these five fixed colours by index, not from the
        ''' real chart's default BrightPastel palette.
        ''' </summary>
        Private Shared ReadOnly 色 As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.Firebrick, Color.MediumPurple}

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            ChartAreas.Owner = Me : Legends.Owner = Me : Series.Owner = Me
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim 點數 = If(Series.Count = 0, 0, Series.Max(Function(s) s.Points.Count))
            If 點數 = 0 OrElse ChartAreas.Count = 0 Then Return
            ' Every series is drawn in the first chart area against its AxisY, whatever its
            ' ChartArea says, and only YValues(0) of each point is used. The real chart draws each
            ' series in the area it names.
            Dim g = e.Graphics, 軸 = ChartAreas(0).AxisY
            Dim 字 = If(軸.LabelStyle.Font, Font)
            Dim 區 As New Rectangle(70, 10, Math.Max(1, Width - 180), Math.Max(1, Height - 40))
            Dim 值 = Series.SelectMany(Function(s) s.Points).Select(Function(p) p.YValues(0)).ToList()
            Dim 下 = If(Double.IsNaN(軸.Minimum), Math.Min(0, 值.Min()), 軸.Minimum), 上 = Math.Max(值.Max(), 下 + 1)
            Dim Y = Function(v As Double) CSng(區.Bottom - (v - 下) / (上 - 下) * 區.Height)
            For i = 0 To 4
                Dim v = 下 + (上 - 下) * i / 4
                g.DrawLine(Pens.LightGray, 區.Left, Y(v), 區.Right, Y(v))
                g.DrawString(v.ToString(軸.LabelStyle.Format), 字, Brushes.Black, 0, Y(v) - 字.Height / 2)
            Next
            g.DrawLine(Pens.Black, 區.Left, 區.Top, 區.Left, 區.Bottom)
            g.DrawLine(Pens.Black, 區.Left, 區.Bottom, 區.Right, 區.Bottom)
            ' StackedColumn series are drawn side by side with Column series, sharing 80% of each
            ' category's width. The real chart stacks them on top of one another.
            Dim 寬 = 區.Width / 點數, 柱 = Series.Where(Function(s) s.ChartType = SeriesChartType.Column OrElse s.ChartType = SeriesChartType.StackedColumn).ToList()
            For k = 0 To Series.Count - 1
                Dim s = Series(k), 筆 As New SolidBrush(色(k Mod 色.Length))
                Dim 中 = Function(i As Integer) CSng(區.Left + 寬 * (i + 0.5))
                If 柱.Contains(s) Then
                    Dim j = 柱.IndexOf(s), w = CSng(寬 * 0.8 / 柱.Count)
                    For i = 0 To s.Points.Count - 1
                        Dim t = Y(Math.Max(下, s.Points(i).YValues(0)))
                        g.FillRectangle(筆, CSng(區.Left + 寬 * (i + 0.1) + w * j), t, w, Y(下) - t)
                    Next
                ElseIf s.Points.Count > 1 Then
                    g.DrawLines(New Pen(筆.Color, 2), Enumerable.Range(0, s.Points.Count).Select(Function(i) New PointF(中(i), Y(s.Points(i).YValues(0)))).ToArray())
                End If
                ' Every series gets a legend entry here, even when Legends is empty or the series
                ' names another legend. The real chart shows series only in a legend that exists.
                g.FillRectangle(筆, 區.Right + 10, 區.Top + 20 * k, 12, 12)
                g.DrawString(s.Name, Font, Brushes.Black, 區.Right + 26, 區.Top + 20 * k)
            Next
            Dim 標 = Series.First(Function(s) s.Points.Count = 點數).Points
            For i = 0 To 點數 - 1
                g.DrawString(標(i).AxisLabel, Font, Brushes.Black, 區.Left + 寬 * i, 區.Bottom + 4 + If(i Mod 2 = 1 AndAlso 寬 < 40, 12, 0))
            Next
        End Sub
    End Class
End Namespace
