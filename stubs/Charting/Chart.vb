' Stand-in for System.Windows.Forms.DataVisualization.Charting (Mono's build of it throws
' NotImplementedException): a chart control that draws line series in one chart area, with only
' the members that the program calls.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point = 0
        Line = 3
    End Enum

    Public Class NamedList(Of T As {ChartNamedElement})
        Inherits Collection(Of T)

        ''' <summary>The chart that shows the elements: it is drawn again when they are cleared or added.</summary>
        Friend Owner As Control

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            Owner?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner?.Invalidate()
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each Element As T In Me
                    If Element.Name = name Then Return Element
                Next
                Throw New ArgumentException("'" & name & "' is not in the collection.")
            End Get
        End Property
    End Class

    Public Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    Public Class Grid
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class LabelStyle
        Public Property Font As Font = Control.DefaultFont
        Public Property Angle As Integer
    End Class

    Public Class Axis
        ''' <summary>
        ''' The axis limits and interval are fixed at 0, 100 and 10 and never fitted to the data,
        ''' unlike the library, which computes unset limits and interval from the points.
        ''' </summary>
        Public Property Minimum As Double = 0
        Public Property Maximum As Double = 100
        Public Property Interval As Double = 10
        Public Property TitleAlignment As StringAlignment = StringAlignment.Center
        Public Property MinorGrid As New Grid
        Public Property MajorGrid As New Grid
        Public Property LabelStyle As New LabelStyle
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Enabled As Boolean = True
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Public Function AddXY(ByVal xValue As Object, ByVal yValue As Object) As Integer
            Add(New DataPoint With {.XValue = CDbl(xValue), .YValues = {CDbl(yValue)}})
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        ''' <summary>
        ''' The flag is stored but never read: points are always placed by X value, unlike the
        ''' library, which then spaces them by index.
        ''' </summary>
        Public Property IsXValueIndexed As Boolean
        Public Property BorderWidth As Integer = 1
        Public Property Color As Color = Color.Black
        ''' <summary>
        ''' The default here is Line, not the library's Column, and OnPaint draws every series as a
        ''' line, even one set to Point.
        ''' </summary>
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public ReadOnly Property Points As New DataPointCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New NamedList(Of ChartArea)
        Public ReadOnly Property Legends As New NamedList(Of Legend)
        Public ReadOnly Property Series As New NamedList(Of Series)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            Series.Owner = Me
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ' Grid lines every Interval of the first chart area, then each series as a polyline.
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return
            Dim X As Axis = ChartAreas(0).AxisX, Y As Axis = ChartAreas(0).AxisY
            Dim Plot As New Rectangle(40, 10, Math.Max(1, Width - 50), Math.Max(1, Height - 40))
            If X.Maximum <= X.Minimum OrElse Y.Maximum <= Y.Minimum Then Return
            Dim ToPoint = Function(xv As Double, yv As Double) New PointF(
                CSng(Plot.Left + (xv - X.Minimum) * Plot.Width / (X.Maximum - X.Minimum)),
                CSng(Plot.Bottom - (yv - Y.Minimum) * Plot.Height / (Y.Maximum - Y.Minimum)))
            ' One pen with the X axis major grid colour draws all grid lines; minor grids, Y grid
            ' colours, legends and further chart areas are never drawn.
            Using GridPen As New Pen(X.MajorGrid.LineColor), TextBrush As New SolidBrush(ForeColor)
                If X.Interval > 0 Then
                    For v = X.Minimum To X.Maximum Step X.Interval
                        e.Graphics.DrawLine(GridPen, ToPoint(v, Y.Minimum), ToPoint(v, Y.Maximum))
                        e.Graphics.DrawString(CStr(v), X.LabelStyle.Font, TextBrush, ToPoint(v, Y.Minimum))
                    Next
                End If
                If Y.Interval > 0 Then
                    For v = Y.Minimum To Y.Maximum Step Y.Interval
                        e.Graphics.DrawLine(GridPen, ToPoint(X.Minimum, v), ToPoint(X.Maximum, v))
                        e.Graphics.DrawString(CStr(v), Y.LabelStyle.Font, TextBrush, ToPoint(X.Minimum, v) - New SizeF(30, 6))
                    Next
                End If
            End Using
            For Each S As Series In Series
                If S.Points.Count < 2 Then Continue For
                Using LinePen As New Pen(S.Color, S.BorderWidth)
                    e.Graphics.DrawLines(LinePen, S.Points.Select(Function(p) ToPoint(p.XValue, p.YValues(0))).ToArray())
                End Using
            Next
        End Sub
    End Class

End Namespace
