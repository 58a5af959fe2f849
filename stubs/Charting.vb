' Stand-in for System.Windows.Forms.DataVisualization.Charting, which Mono does not implement
' (Chart.ChartAreas.Add throws NotImplementedException). Only the types and members the program
' uses: the chart keeps what the code sets and hands the drawing of its first area (axes, series,
' point labels, legend) to a ZedGraph GraphPane; Point3D only holds X, Y, Z.
Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point
        Line
    End Enum
    Public Enum MarkerStyle
        None
        Square
        Circle
    End Enum
    Public Enum ChartDashStyle
        Solid
        Dot
    End Enum
    Public Enum ChartValueType
        [Double]
    End Enum
    Public Enum LightStyle
        None
    End Enum
    Public Enum TextOrientation
        Horizontal
        Rotated270
    End Enum
    Public Enum ChartImageAlignmentStyle
        Center
    End Enum

    Public Class Point3D
        Public X As Single
        Public Y As Single
        Public Z As Single
        Public Sub New()
        End Sub
        Public Sub New(ByVal fX As Single, ByVal fY As Single, ByVal fZ As Single)
            X = fX
            Y = fY
            Z = fZ
        End Sub
    End Class

    Public Class Grid
        Public Enabled As Boolean = True
    End Class
    Public Class LabelStyle
        Public ForeColor As Color = Color.Black
    End Class
    Public Class Axis
        Public Title As String = ""
        Public TitleFont As Font
        Public TitleForeColor As Color = Color.Black
        Public TitleAlignment As StringAlignment
        Public TextOrientation As TextOrientation
        Public LineColor As Color = Color.Black
        Public LabelStyle As New LabelStyle
        Public IsLabelAutoFit As Boolean = True
        Public MaximumAutoSize As Single
        Public MajorGrid As New Grid
        Public MajorTickMark As New Grid
        Public Minimum As Double = Double.NaN
        Public Maximum As Double = Double.NaN
        Public Interval As Double
        Public Crossing As Double = Double.NaN
    End Class
    Public Class ElementPosition
        Public Auto As Boolean = True
        Public X As Single
        Public Y As Single
        Public Width As Single
        Public Height As Single
    End Class
    Public Class ChartArea3DStyle
        Public Inclination As Integer
        Public Rotation As Integer
        Public LightStyle As LightStyle
    End Class
    Public Class ChartArea
        Public Name As String
        Public AxisX As New Axis
        Public AxisY As New Axis
        Public AxisY2 As New Axis
        Public Position As New ElementPosition
        Public InnerPlotPosition As New ElementPosition
        Public Area3DStyle As New ChartArea3DStyle
    End Class
    Public Class Legend
        Public Name As String
    End Class

    ''' <summary>
    ''' MarkerStyle and MarkerSize left as Nothing take the series' values, as in the framework.
    ''' </summary>
    Public Class DataPoint
        Public XValue As Double
        Public YValues As Double()
        Public MarkerStyle As MarkerStyle?
        Public MarkerSize As Integer?
        Public Label As String = ""
        Public ToolTip As String = ""
        Public IsEmpty As Boolean
    End Class
    Public Class DataPointCollection
        Inherits List(Of DataPoint)
        ''' <summary>
        ''' The framework's AddXY returns the index of the new point; this one is a Sub and returns
        ''' nothing.
        ''' </summary>
        Public Sub AddXY(ByVal fX As Double, ByVal fY As Double)
            Add(New DataPoint With {.XValue = fX, .YValues = {fY}})
        End Sub
    End Class
    Public Class Series
        Public Name As String
        Public ChartArea As String
        Public Legend As String
        Public LegendText As String = ""
        Public IsVisibleInLegend As Boolean = True
        Public ChartType As SeriesChartType
        Public Color As Color
        Public BorderWidth As Integer = 1
        Public BorderDashStyle As ChartDashStyle
        Public MarkerStyle As MarkerStyle
        Public MarkerSize As Integer = 5
        Public MarkerColor As Color
        Public MarkerBorderWidth As Integer = 1
        Public LabelForeColor As Color = Color.Black
        Public Font As Font
        Public XValueType As ChartValueType
        Public YValueType As ChartValueType
        Public BackImageAlignment As ChartImageAlignmentStyle
        Public ReadOnly Points As New DataPointCollection
    End Class
    Public Class SeriesCollection
        Inherits List(Of Series)
        Private moChart As Chart
        Friend Sub New(ByVal oChart As Chart)
            moChart = oChart
        End Sub
        ''' <summary>
        ''' Every change the callers make to a series goes through Series("nombre"), so the chart
        ''' is repainted after it.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal sNombre As String) As Series
            Get
                moChart.Invalidate()
                ' A name that matches no series gives Nothing in this stub, unlike the framework's
                ' collection, which throws ArgumentException.
                Return Find(Function(oSerie) oSerie.Name = sNombre)
            End Get
        End Property
    End Class

    Public Class Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public BackSecondaryColor As Color
        Public ReadOnly ChartAreas As New List(Of ChartArea)
        Public ReadOnly Legends As New List(Of Legend)
        Public ReadOnly Series As New SeriesCollection(Me)

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim oPanel As New ZedGraph.GraphPane(ClientRectangle, "", "", "")
            Dim oCurva As ZedGraph.LineItem
            Dim oMarca As ZedGraph.LineItem
            Dim oTexto As ZedGraph.TextObj
            Dim eMarca As MarkerStyle

            oPanel.IsFontsScaled = False
            oPanel.Legend.Position = ZedGraph.LegendPos.Right
            ' Only ChartAreas(0) is drawn, so an empty ChartAreas list throws here. Each series'
            ' ChartArea and Legend names, AxisY2, Position, InnerPlotPosition and Area3DStyle are
            ' never read, while the framework lays out every area and legend the series name.
            Call CopiarEje(ChartAreas(0).AxisX, oPanel.XAxis)
            Call CopiarEje(ChartAreas(0).AxisY, oPanel.YAxis)
            For Each oSerie As DataVisualization.Charting.Series In Series
                ' A Point series draws its marker at every point (and in the legend); a Line series
                ' draws the line, and the markers point by point below.
                oCurva = oPanel.AddCurve(IIf(oSerie.LegendText = "", oSerie.Name, oSerie.LegendText), New ZedGraph.PointPairList, oSerie.Color, ZedGraph.SymbolType.None)
                oCurva.Label.IsVisible = oSerie.IsVisibleInLegend
                oCurva.Line.IsVisible = (oSerie.ChartType = SeriesChartType.Line)
                oCurva.Line.Width = oSerie.BorderWidth
                If oSerie.BorderDashStyle = ChartDashStyle.Dot Then oCurva.Line.Style = Drawing2D.DashStyle.Dot
                If oSerie.ChartType = SeriesChartType.Point Then Call Marcar(oCurva, oSerie, oSerie.MarkerStyle, oSerie.MarkerSize)
                For Each oPunto As DataPoint In oSerie.Points
                    If Not oPunto.IsEmpty Then
                        oCurva.AddPoint(oPunto.XValue, oPunto.YValues(0))
                        eMarca = If(oPunto.MarkerStyle, oSerie.MarkerStyle)
                        If oSerie.ChartType = SeriesChartType.Line AndAlso eMarca <> MarkerStyle.None Then
                            oMarca = oPanel.AddCurve("", {oPunto.XValue}, {oPunto.YValues(0)}, Color.Empty)
                            oMarca.Label.IsVisible = False
                            Call Marcar(oMarca, oSerie, eMarca, If(oPunto.MarkerSize, oSerie.MarkerSize))
                        End If
                        If oPunto.Label <> "" Then
                            oTexto = New ZedGraph.TextObj(oPunto.Label, oPunto.XValue, oPunto.YValues(0), ZedGraph.CoordType.AxisXYScale, ZedGraph.AlignH.Left, ZedGraph.AlignV.Bottom)
                            oTexto.FontSpec.Size = 8
                            oTexto.FontSpec.FontColor = oSerie.LabelForeColor
                            oTexto.FontSpec.Border.IsVisible = False
                            oTexto.FontSpec.Fill.IsVisible = False
                            oPanel.GraphObjList.Add(oTexto)
                        End If
                    End If
                Next
            Next
            oPanel.AxisChange(e.Graphics)
            oPanel.Draw(e.Graphics)
        End Sub

        Private Sub Marcar(ByVal oCurva As ZedGraph.LineItem, ByVal oSerie As Series, ByVal eMarca As MarkerStyle, ByVal iTamaño As Integer)
            oCurva.Symbol.Type = IIf(eMarca = MarkerStyle.Circle, ZedGraph.SymbolType.Circle, IIf(eMarca = MarkerStyle.None, ZedGraph.SymbolType.None, ZedGraph.SymbolType.Square))
            oCurva.Symbol.Size = iTamaño
            oCurva.Symbol.Border.Color = IIf(oSerie.MarkerColor.IsEmpty, oSerie.Color, oSerie.MarkerColor)
            oCurva.Symbol.Fill = New ZedGraph.Fill(oCurva.Symbol.Border.Color)
        End Sub

        Private Sub CopiarEje(ByVal oEje As Axis, ByVal oEjeZ As ZedGraph.Axis)
            oEjeZ.Title.Text = oEje.Title
            oEjeZ.Title.FontSpec.FontColor = oEje.TitleForeColor
            oEjeZ.Color = oEje.LineColor
            oEjeZ.Scale.FontSpec.FontColor = oEje.LabelStyle.ForeColor
            oEjeZ.MajorGrid.IsVisible = oEje.MajorGrid.Enabled
            If Not Double.IsNaN(oEje.Minimum) Then oEjeZ.Scale.Min = oEje.Minimum
            If Not Double.IsNaN(oEje.Maximum) Then oEjeZ.Scale.Max = oEje.Maximum
            If oEje.Interval > 0 Then oEjeZ.Scale.MajorStep = oEje.Interval
            If Not Double.IsNaN(oEje.Crossing) Then oEjeZ.Cross = oEje.Crossing
        End Sub

    End Class

End Namespace
