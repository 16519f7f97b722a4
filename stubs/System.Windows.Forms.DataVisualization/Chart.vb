' Stand-in for the chart control (System.Windows.Forms.DataVisualization), whose Mono build only
' throws NotImplementedException. It holds only the members that SDC's designers and
' Fill.FillGridAndChart use, keeps the series and points it is given and paints each series as a
' plain line in its colour, with its legend text. Nothing more.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line = 3
    End Enum

    Public Class Grid
        Public Property Enabled As Boolean = True
    End Class

    Public Class Axis
        Public ReadOnly Property MajorGrid As New Grid
    End Class

    Public Class ChartArea
        Public ReadOnly Property AxisX As New Axis
        Public Property BackColor As Color
        Public Property Name As String
    End Class

    Public Class Legend
        Public Property BackColor As Color
        Public Property Name As String
    End Class

    Public Class DataPoint
        Public Sub New(xValue As Object, yValue As Double)
            Me.XValue = xValue
            Me.YValue = yValue
        End Sub
        Public ReadOnly Property XValue As Object
        Public ReadOnly Property YValue As Double
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        ''' <summary>
        ''' Returns nothing and takes a single y value, whereas the library's AddXY returns the
        ''' index of the new point and accepts several y values.
        ''' </summary>
        Public Sub AddXY(xValue As Object, yValue As Object)
            Add(New DataPoint(xValue, Convert.ToDouble(yValue)))
        End Sub
    End Class

    Public Class Series
        Public Sub New(name As String)
            Me.Name = name
        End Sub
        Public ReadOnly Property Name As String
        Public Property BorderWidth As Integer = 1
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property Color As Color = Color.Black
        Public Property LegendText As String = ""
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Private ReadOnly Owner As Chart
        Friend Sub New(owner As Chart)
            Me.Owner = owner
        End Sub
        Public Overloads Function Add(name As String) As Series
            Dim item As New Series(name)
            Add(item)
            Return item
        End Function
        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                Return Me.First(Function(s) s.Name = name)
            End Get
        End Property
        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            MyBase.InsertItem(index, item)
            Owner.Invalidate()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner.Invalidate()
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            Series = New SeriesCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As SeriesCollection

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Legend texts along the top; below them each series as a line, its points evenly spaced
        ''' in order, on one vertical scale from the lowest to the highest value of all series.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' Only the series lines and legend texts are painted. ChartAreas, Legends, axis grids,
            ' area and legend colours and ChartType are stored but never drawn, unlike the library
            ' chart. Points are spaced by their order, not placed by XValue.
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim legendX = 4
            For Each s In Series
                Using brush As New SolidBrush(s.Color)
                    g.DrawString(s.LegendText, Font, brush, legendX, 4)
                End Using
                legendX += CInt(g.MeasureString(s.LegendText, Font).Width) + 12
            Next
            Dim values = Series.SelectMany(Function(s) s.Points).Select(Function(p) p.YValue).ToList()
            If values.Count = 0 Then Return
            Dim low = values.Min(), high = values.Max()
            If high = low Then high = low + 1
            Dim plot As New Rectangle(4, Font.Height + 12, Width - 8, Height - Font.Height - 16)
            For Each s In Series.Where(Function(x) x.Points.Count > 0)
                Dim stepX = If(s.Points.Count > 1, plot.Width / (s.Points.Count - 1), 0)
                Dim corners = s.Points.Select(Function(p, i) New PointF(CSng(plot.Left + i * stepX),
                                                                       CSng(plot.Bottom - (p.YValue - low) / (high - low) * plot.Height))).ToArray()
                Using pen As New Pen(s.Color, s.BorderWidth)
                    If corners.Length > 1 Then g.DrawLines(pen, corners) Else g.DrawEllipse(pen, corners(0).X, corners(0).Y - 1, 2, 2)
                End Using
            Next
        End Sub
    End Class

End Namespace
