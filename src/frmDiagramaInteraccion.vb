' Plots strength interaction diagrams on Chart1 as up to five series: nominal strengths, design
' strengths, a second design curve, optional verification points and optional applied loads. Each
' set of points arrives as a two-row array (row 0 is X, row 1 is Y, one column per point) through
' write-only properties that must be set before the form loads. Load treats a Nothing array as
' "absent", fills the series with the Cargar methods, sizes the axes with GraficoAjustar, then
' adds point labels with the MostrarMarkers methods. The checkbox handlers repeat that sequence
' for the series they affect, gated by mbActualizar. Buttons list the values in a text window or
' capture the chart area through PrintReport.
Option Compare Text

Public Class frmDiagramaInteraccion

    ''' <summary>
    ''' One coefficient per nominal point, read only by btnListar_Click with the same column index
    ''' as the nominal and design arrays, so it needs at least as many entries as the nominal array
    ''' has columns.
    ''' </summary>
    Private mfCoeficientesResistencia() As Double
    ''' <summary>
    ''' Row 0 holds X and row 1 holds Y; GetUpperBound(1) gives the last point index. The matching
    ''' label and tooltip arrays are indexed with the same index, so they must be at least as long.
    ''' </summary>
    Private mfResistenciasDiseño(,) As Double
    Private mfResistenciasNominales(,) As Double
    ''' <summary>
    ''' Plotted as the "InteraccionDiseño2" series; it is loaded, cleared, scaled and labelled
    ''' together with the design series, so one checkbox controls both.
    ''' </summary>
    Private mfResistenciasDiseño2(,) As Double
    ''' <summary>
    ''' Optional: when left as Nothing, Load hides its checkbox and nothing reads it. When set, Load
    ''' and the checkbox handler address column 1 directly, so the array needs at least two columns.
    ''' </summary>
    Private mfResistenciasVerificacion(,) As Double
    ''' <summary>
    ''' Optional applied loads: when left as Nothing, both label checkboxes are hidden and the
    ''' series stays empty.
    ''' </summary>
    Private mfSolicitaciones(,) As Double
    ''' <summary>
    ''' A non-empty entry marks a characteristic point that gets a square marker and a label; points
    ''' with an empty entry stay as plain points on the line.
    ''' </summary>
    Private msLabelsResistenciasDiseño() As String
    Private msLabelsResistenciasNominales() As String
    Private msLabelsResistenciasDiseño2() As String
    Private msLabelsResistenciasVerificacion() As String
    Private msLabelsSolicitaciones() As String
    ''' <summary>
    ''' Appended on a new line after the rounded coordinates in each point's tooltip; the design
    ''' entries are also printed as the last column by btnListar_Click.
    ''' </summary>
    Private msToolTipsResistenciasDiseño() As String
    Private msToolTipsResistenciasDiseño2() As String
    Private msToolTipsResistenciasNominales() As String
    Private mfEpsilon_s_Max As Double

    ''' <summary>
    ''' Read only when GraficoAjustar chooses the axis titles: True gives Mn/Pn titles, False gives
    ''' Mx/My titles.
    ''' </summary>
    Private mbDiagramaPN As Boolean  ' diagrama (φ)Mn-(φ)Pn (tiene mayor prioridad que My-Mx)
    Private msTitulo As String
    ''' <summary>
    ''' Gate for the checkbox handlers. It stays False until Load has built the whole chart, so
    ''' control changes made before that run no handler. The diagram handlers clear it while they
    ''' force the other diagram checkbox, so that change does not re-enter them.
    ''' </summary>
    Private mbActualizar As Boolean
    Private mbVerificacion As Boolean
    Private mbSolicitaciones As Boolean
    ''' <summary>
    ''' Extremes found by GraficoAjustar. It resets them to these seeds on each call, so any point
    ''' inside ±10000 replaces them on the first comparison.
    ''' </summary>
    Dim mfXMax As Double = -10000
    Dim mfXMin As Double = 10000
    Dim mfYMax As Double = -10000
    Dim mfYMin As Double = 10000
    ''' <summary>
    ''' X of the point with the largest Y found so far; GraficoAjustar uses it to decide whether to
    ''' enlarge both axes.
    ''' </summary>
    Dim mfXparaYmax As Double

    ''' <summary>
    ''' Each setter stores the caller's array reference as given. Load reads these fields, so all
    ''' required arrays must be assigned before the form is shown.
    ''' </summary>
    Public WriteOnly Property CoeficientesResistencia() As Double()
        Set(ByVal value As Double())
            mfCoeficientesResistencia = value
        End Set
    End Property
    Public WriteOnly Property ResistenciasDiseño() As Double(,)
        Set(ByVal value As Double(,))
            mfResistenciasDiseño = value
        End Set
    End Property
    Public WriteOnly Property ResistenciasNominales() As Double(,)
        Set(ByVal value As Double(,))
            mfResistenciasNominales = value
        End Set
    End Property
    Public WriteOnly Property ResistenciasDiseño2() As Double(,)
        Set(ByVal value As Double(,))
            mfResistenciasDiseño2 = value
        End Set
    End Property
    Public WriteOnly Property ResistenciasVerificacion() As Double(,)
        Set(ByVal value As Double(,))
            mfResistenciasVerificacion = value
        End Set
    End Property
    Public WriteOnly Property Solicitaciones() As Double(,)
        Set(ByVal value As Double(,))
            mfSolicitaciones = value
        End Set
    End Property

    Public WriteOnly Property LabelsResistenciasDiseño() As String()
        Set(ByVal value As String())
            msLabelsResistenciasDiseño = value
        End Set
    End Property
    Public WriteOnly Property LabelsResistenciasNominales() As String()
        Set(ByVal value As String())
            msLabelsResistenciasNominales = value
        End Set
    End Property
    Public WriteOnly Property LabelsResistenciasDiseño2() As String()
        Set(ByVal value As String())
            msLabelsResistenciasDiseño2 = value
        End Set
    End Property
    Public WriteOnly Property LabelsResistenciasVerificacion() As String()
        Set(ByVal value As String())
            msLabelsResistenciasVerificacion = value
        End Set
    End Property
    Public WriteOnly Property LabelsSolicitaciones() As String()
        Set(ByVal value As String())
            msLabelsSolicitaciones = value
        End Set
    End Property
    Public WriteOnly Property ToolTipsResistenciasDiseño() As String()
        Set(ByVal value As String())
            msToolTipsResistenciasDiseño = value
        End Set
    End Property
    Public WriteOnly Property ToolTipsResistenciasDiseño2() As String()
        Set(ByVal value As String())
            msToolTipsResistenciasDiseño2 = value
        End Set
    End Property
    Public WriteOnly Property ToolTipsResistenciasNominales() As String()
        Set(ByVal value As String())
            msToolTipsResistenciasNominales = value
        End Set
    End Property
    Public WriteOnly Property Epsilon_s_Max() As Double
        Set(ByVal value As Double)
            mfEpsilon_s_Max = value
        End Set
    End Property
    Public WriteOnly Property DiagramaPN() As Boolean
        Set(ByVal value As Boolean)
            mbDiagramaPN = value
        End Set
    End Property
    ''' <summary>
    ''' Becomes the window caption near the end of Load.
    ''' </summary>
    Public WriteOnly Property Titulo() As String
        Set(ByVal value As String)
            msTitulo = value
        End Set
    End Property

    ''' <summary>
    ''' Build order matters: presence flags first, then chart styling, series loading, axis scaling,
    ''' and labels last. The MostrarMarkers routines index Points(I), which exist only after the
    ''' Cargar routines have added them.
    ''' </summary>
    Private Sub frmDiagramaInteraccion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Presence is decided only by whether the array was assigned. The flag is then reused by
        ' Load and GraficoAjustar to skip the optional series.
        If IsNothing(mfResistenciasVerificacion) Then
            mbVerificacion = False
            chkResistenciasVerificacion.Visible = False
        Else
            mbVerificacion = True
        End If

        If IsNothing(mfSolicitaciones) Then
            mbSolicitaciones = False
            chkSolicitacionesEtiquetas.Visible = False
            chkSolicitacionesValores.Visible = False
        Else
            mbSolicitaciones = True
        End If

        ' Grids are off and both axes cross at zero, so the axis lines pass through the origin and
        ' split positive from negative values.
        Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = False
        Chart1.ChartAreas(0).AxisX.MajorTickMark.Enabled = True
        Chart1.ChartAreas(0).AxisY.MajorTickMark.Enabled = True
        Chart1.ChartAreas(0).AxisX.Crossing = 0
        Chart1.ChartAreas(0).AxisY.Crossing = 0

        ' The optional legends are named only when their data exist. Otherwise the Cargar routines
        ' leave those series empty and out of the legend.
        Chart1.Series("InteraccionDiseño").LegendText = "Resistencias de diseño"
        Chart1.Series("InteraccionDiseño2").LegendText = "Sin limitación de εPn (máx)"
        Chart1.Series("InteraccionNominal").LegendText = "Resistencias nominales"
        If mbSolicitaciones Then
            Chart1.Series("Solicitaciones").LegendText = "Solicitaciones"
        End If
        If mbVerificacion Then
            Chart1.Series("ResistenciasVerificacion").LegendText = "Valor de verificación"
        End If

        ' Colours are set even for series that may stay empty; an empty series draws nothing.
        Chart1.Series("Solicitaciones").Color = Color.Red
        Chart1.Series("InteraccionDiseño").Color = Color.Blue
        Chart1.Series("InteraccionNominal").Color = Color.BlueViolet
        Chart1.Series("ResistenciasVerificacion").Color = Color.Fuchsia

        Chart1.ChartAreas(0).AxisX.TitleForeColor = Color.Green
        Chart1.ChartAreas(0).AxisY.TitleForeColor = Color.Green
        Chart1.ChartAreas(0).AxisX.LineColor = Color.Green
        Chart1.ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Green
        Chart1.ChartAreas(0).AxisY.LineColor = Color.Green
        Chart1.ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Green

        ' The starting state of each diagram checkbox, as set in the designer, decides whether its
        ' series is filled here.
        CargarResistenciasDiseño(chkMostrarDiagramaResistenciasDiseño.Checked)
        CargarResistenciasNominales(chkMostrarDiagramaResistenciasNominales.Checked)
        ' The loads series is filled whenever loads exist, regardless of the label checkboxes.
        ' That way MostrarMarkersSolicitaciones below always finds its points.
        CargarSolicitaciones(mbSolicitaciones)
        CargarResistenciasVerificacion(mbVerificacion)
        GraficoAjustar()

        ' CargarResistenciasVerificacion blanks every label, so the point in column 1 gets its
        ' square marker and its raw values (general format, not rounded) here. The same step is
        ' repeated in chkResistenciasVerificacion_CheckedChanged.
        If mbVerificacion Then
            Chart1.Series("ResistenciasVerificacion").Points(1).MarkerStyle = DataVisualization.Charting.MarkerStyle.Square
            Chart1.Series("ResistenciasVerificacion").Points(1).Label = Format(mfResistenciasVerificacion(0, 1), "") + "; " _
                                                                        + Format(mfResistenciasVerificacion(1, 1), "")
        End If

        ' Design labels are set after nominal labels; each routine touches only its own series, so
        ' the order between them does not matter.
        MostrarMarkersResistenciasNominales()
        MostrarMarkersResistenciasDiseño()
        If mbSolicitaciones Then
            MostrarMarkersSolicitaciones()
        End If

        ToolTip1.SetToolTip(chkMostrarDiagramaResistenciasNominales, "Mostrar el diagrama de interacción de las resistencias nominales")
        ToolTip1.SetToolTip(chkMostrarMarkersResistenciasNominales, "Mostrar valores de los puntos característicos del diagrama de interacción de las resistencias nominales")
        ToolTip1.SetToolTip(chkMostrarMarkersResistenciasDiseño, "Mostrar valores de los puntos característicos del diagrama de interacción de las resistencias de diseño")
        ToolTip1.SetToolTip(chkSolicitacionesEtiquetas, "Mostrar los nombres de las solicitaciones")
        ToolTip1.SetToolTip(btnGuardar_D, "Guardar la pantalla en un archivo")
        ToolTip1.SetToolTip(btnCapturar_D, "Guardar la pantalla en el Portapapeles")

        Me.Text = msTitulo

        ' Centrar el formulario
        Dim rc As Rectangle = Screen.FromControl(Me).WorkingArea
        ' Centres inside the working area of the form's screen. For example, a working area 1040
        ' high with a form 600 high gives Top = area top + 520 − 300 = area top + 220.
        Me.Top = rc.Top + CInt(((rc.Height) / 2) - (Me.Height / 2))
        Me.Left = rc.Left + CInt(((rc.Width) / 2) - (Me.Width / 2))

        ' Set last so the checkbox handlers start working only after the full chart exists.
        mbActualizar = True

    End Sub

    ''' <summary>
    ''' Fills the loads series with coordinates rounded to 2 decimals, or empties it and drops it
    ''' from the legend. A point gets a tooltip with its name and values. msLabelsSolicitaciones
    ''' needs one entry per column.
    ''' </summary>
    Private Sub CargarSolicitaciones(ByVal bVisible As Boolean)
        Dim I As Integer

        If bVisible Then

            Chart1.Series("Solicitaciones").Points.Clear()
            For I = 0 To mfSolicitaciones.GetUpperBound(1)
                Chart1.Series("Solicitaciones").Points.AddXY(System.Math.Round(mfSolicitaciones(0, I), 2), System.Math.Round(mfSolicitaciones(1, I), 2))
                Chart1.Series("Solicitaciones").Points(I).ToolTip = msLabelsSolicitaciones(I) + " (" + Format(System.Math.Round(mfSolicitaciones(0, I), 2), "0.00") + " ; " + Format(System.Math.Round(mfSolicitaciones(1, I), 2), "0.00") + ")"
            Next

            ' si tiene una sola solicitación (Solicitacion.SolicitacionCalculo), normalmente el primer punto se ubica en Mn=0, y la segunda por ejemplo en Pn=0
            If mfSolicitaciones.GetUpperBound(1) = 0 Then
                ' With a single load, a second point is added using the non-zero coordinate for
                ' both X and Y, and it is flagged IsEmpty so the chart does not draw it as a data
                ' point. For example, (0; 500) adds (500; 500) and (120; 0) adds (120; 120). It is
                ' never labelled, because MostrarMarkersSolicitaciones only loops over the label
                ' entries.
                Chart1.Series("Solicitaciones").Points.AddXY(IIf(mfSolicitaciones(0, 0) = 0, mfSolicitaciones(1, 0), mfSolicitaciones(0, 0)), IIf(mfSolicitaciones(1, 0) = 0, mfSolicitaciones(0, 0), mfSolicitaciones(1, 0)))
                Chart1.Series("Solicitaciones").Points(1).IsEmpty = True
            End If

            Chart1.Series("Solicitaciones").IsVisibleInLegend = True

        Else

            Chart1.Series("Solicitaciones").Points.Clear()
            Chart1.Series("Solicitaciones").IsVisibleInLegend = False

        End If

    End Sub
    ''' <summary>
    ''' Reloads the verification points rounded to 2 decimals. Only named points get a square marker
    ''' and a tooltip, and every label is blanked, which is why callers re-apply the column-1 label
    ''' afterwards.
    ''' </summary>
    Private Sub CargarResistenciasVerificacion(ByVal bVisible As Boolean)
        Dim I As Integer

        If bVisible Then
            Chart1.Series("ResistenciasVerificacion").Points.Clear()
            For I = 0 To mfResistenciasVerificacion.GetUpperBound(1)
                Chart1.Series("ResistenciasVerificacion").Points.AddXY(System.Math.Round(mfResistenciasVerificacion(0, I), 2), System.Math.Round(mfResistenciasVerificacion(1, I), 2))
                If msLabelsResistenciasVerificacion(I) <> "" Then
                    Chart1.Series("ResistenciasVerificacion").Points(I).MarkerStyle = DataVisualization.Charting.MarkerStyle.Square
                    Chart1.Series("ResistenciasVerificacion").Points(I).ToolTip = Format(System.Math.Round(mfResistenciasVerificacion(0, I), 2), "0.00") + " ; " + Format(System.Math.Round(mfResistenciasVerificacion(1, I), 2), "0.00") + vbNewLine + msLabelsResistenciasVerificacion(I)
                Else
                    Chart1.Series("ResistenciasVerificacion").Points(I).MarkerStyle = DataVisualization.Charting.MarkerStyle.None
                    Chart1.Series("ResistenciasVerificacion").Points(I).ToolTip = ""
                End If
                Chart1.Series("ResistenciasVerificacion").Points(I).Label = ""
            Next
            Chart1.Series("ResistenciasVerificacion").IsVisibleInLegend = True
        Else
            Chart1.Series("ResistenciasVerificacion").Points.Clear()
            Chart1.Series("ResistenciasVerificacion").IsVisibleInLegend = False
        End If

    End Sub
    ''' <summary>
    ''' Reloads the nominal curve with rounded coordinates and tooltips. MarkerSize 8 is set on
    ''' every point, but markers become visible only where MostrarMarkersResistenciasNominales sets
    ''' a marker style.
    ''' </summary>
    Private Sub CargarResistenciasNominales(ByVal bVisible As Boolean)

        Dim I As Integer

        If bVisible Then
            Chart1.Series("InteraccionNominal").Points.Clear()
            For I = 0 To mfResistenciasNominales.GetUpperBound(1)
                Chart1.Series("InteraccionNominal").Points.AddXY(System.Math.Round(mfResistenciasNominales(0, I), 2), System.Math.Round(mfResistenciasNominales(1, I), 2))
                Chart1.Series("InteraccionNominal").Points(I).ToolTip = Format(System.Math.Round(mfResistenciasNominales(0, I), 2), "0.00") + " ; " + Format(System.Math.Round(mfResistenciasNominales(1, I), 2), "0.00") + vbNewLine + msToolTipsResistenciasNominales(I)
                Chart1.Series("InteraccionNominal").Points(I).MarkerSize = 8
            Next
            Chart1.Series("InteraccionNominal").IsVisibleInLegend = True
        Else
            Chart1.Series("InteraccionNominal").Points.Clear()
            Chart1.Series("InteraccionNominal").IsVisibleInLegend = False
        End If

    End Sub
    ''' <summary>
    ''' Loads or clears both design series together, so the single design checkbox controls the main
    ''' curve and the curve without the εPn limit at once. Each needs its own tooltip array as long
    ''' as its point count.
    ''' </summary>
    Private Sub CargarResistenciasDiseño(ByVal bVisible As Boolean)

        Dim I As Integer

        If bVisible Then
            Chart1.Series("InteraccionDiseño").Points.Clear()
            For I = 0 To mfResistenciasDiseño.GetUpperBound(1)
                Chart1.Series("InteraccionDiseño").Points.AddXY(System.Math.Round(mfResistenciasDiseño(0, I), 2), System.Math.Round(mfResistenciasDiseño(1, I), 2))
                Chart1.Series("InteraccionDiseño").Points(I).ToolTip = Format(System.Math.Round(mfResistenciasDiseño(0, I), 2), "0.00") + " ; " + Format(System.Math.Round(mfResistenciasDiseño(1, I), 2), "0.00") + vbNewLine + msToolTipsResistenciasDiseño(I)
                Chart1.Series("InteraccionDiseño").Points(I).MarkerSize = 8
            Next
            Chart1.Series("InteraccionDiseño").IsVisibleInLegend = True

            Chart1.Series("InteraccionDiseño2").Points.Clear()
            For I = 0 To mfResistenciasDiseño2.GetUpperBound(1)
                Chart1.Series("InteraccionDiseño2").Points.AddXY(System.Math.Round(mfResistenciasDiseño2(0, I), 2), System.Math.Round(mfResistenciasDiseño2(1, I), 2))
                Chart1.Series("InteraccionDiseño2").Points(I).ToolTip = Format(System.Math.Round(mfResistenciasDiseño2(0, I), 2), "0.00") + " ; " + Format(System.Math.Round(mfResistenciasDiseño2(1, I), 2), "0.00") + vbNewLine + msToolTipsResistenciasDiseño2(I)
            Next
        Else
            Chart1.Series("InteraccionDiseño").Points.Clear()
            Chart1.Series("InteraccionDiseño").IsVisibleInLegend = False
            Chart1.Series("InteraccionDiseño2").Points.Clear()
            Chart1.Series("InteraccionDiseño2").IsVisibleInLegend = False
        End If

    End Sub
    ''' <summary>
    ''' Derives axis limits, tick intervals and titles from the raw (unrounded) arrays. When the
    ''' nominal box is checked, only the nominal array is scanned, even if the design curves are
    ''' also shown. Otherwise both design arrays are scanned. Verification points and loads are
    ''' added whenever they exist.
    ''' </summary>
    Private Sub GraficoAjustar()
        Dim I As Integer

        ' valor máximo para el eje "X"
        mfXMax = -10000
        mfXMin = 10000
        mfYMax = -10000
        mfYMin = 10000
        mfXparaYmax = -1000

        ' Only these checkbox states are read, not the chart series, so this routine can run
        ' before or after the series are loaded.
        If chkMostrarDiagramaResistenciasNominales.Checked Then
            For I = 0 To mfResistenciasNominales.GetUpperBound(1)
                If mfXMax < mfResistenciasNominales(0, I) Then
                    mfXMax = mfResistenciasNominales(0, I)
                End If
                If mfXMin > mfResistenciasNominales(0, I) Then
                    mfXMin = mfResistenciasNominales(0, I)
                End If
                If mfYMax < mfResistenciasNominales(1, I) Then
                    mfYMax = mfResistenciasNominales(1, I)
                    ' The comparison is strict, so when two points share the largest Y the first
                    ' one keeps its X.
                    mfXparaYmax = mfResistenciasNominales(0, I)
                End If
                If mfYMin > mfResistenciasNominales(1, I) Then
                    mfYMin = mfResistenciasNominales(1, I)
                End If
            Next
        Else
            For I = 0 To mfResistenciasDiseño.GetUpperBound(1)
                If mfXMax < mfResistenciasDiseño(0, I) Then
                    mfXMax = mfResistenciasDiseño(0, I)
                End If
                If mfXMin > mfResistenciasDiseño(0, I) Then
                    mfXMin = mfResistenciasDiseño(0, I)
                End If
                If mfYMax < mfResistenciasDiseño(1, I) Then
                    mfYMax = mfResistenciasDiseño(1, I)
                    mfXparaYmax = mfResistenciasDiseño(0, I)
                End If
                If mfYMin > mfResistenciasDiseño(1, I) Then
                    mfYMin = mfResistenciasDiseño(1, I)
                End If
            Next
            For I = 0 To mfResistenciasDiseño2.GetUpperBound(1)
                If mfXMax < mfResistenciasDiseño2(0, I) Then
                    mfXMax = mfResistenciasDiseño2(0, I)
                End If
                If mfXMin > mfResistenciasDiseño2(0, I) Then
                    mfXMin = mfResistenciasDiseño2(0, I)
                End If
                If mfYMax < mfResistenciasDiseño2(1, I) Then
                    mfYMax = mfResistenciasDiseño2(1, I)
                    mfXparaYmax = mfResistenciasDiseño2(0, I)
                End If
                If mfYMin > mfResistenciasDiseño2(1, I) Then
                    mfYMin = mfResistenciasDiseño2(1, I)
                End If
            Next

        End If
        If mbVerificacion Then
            For I = 0 To mfResistenciasVerificacion.GetUpperBound(1)
                If mfXMax < mfResistenciasVerificacion(0, I) Then
                    mfXMax = mfResistenciasVerificacion(0, I)
                End If
                If mfXMin > mfResistenciasVerificacion(0, I) Then
                    mfXMin = mfResistenciasVerificacion(0, I)
                End If
                If mfYMax < mfResistenciasVerificacion(1, I) Then
                    mfYMax = mfResistenciasVerificacion(1, I)
                    mfXparaYmax = mfResistenciasVerificacion(0, I)
                End If
                If mfYMin > mfResistenciasVerificacion(1, I) Then
                    mfYMin = mfResistenciasVerificacion(1, I)
                End If
            Next
        End If
        If mbSolicitaciones Then
            For I = 0 To mfSolicitaciones.GetUpperBound(1)
                If mfXMax < mfSolicitaciones(0, I) Then
                    mfXMax = mfSolicitaciones(0, I)
                End If
                If mfXMin > mfSolicitaciones(0, I) Then
                    mfXMin = mfSolicitaciones(0, I)
                End If
                If mfYMax < mfSolicitaciones(1, I) Then
                    mfYMax = mfSolicitaciones(1, I)
                    mfXparaYmax = mfSolicitaciones(0, I)
                End If
                If mfYMin > mfSolicitaciones(1, I) Then
                    mfYMin = mfSolicitaciones(1, I)
                End If
            Next
        End If
        ' valor mínimo para el eje "X"

        If mfXMin > 0 Then
            mfXMin = 0
        End If
        ' When nothing lies below zero, a margin of a tenth of the top is opened below the origin.
        ' For example, YMax 2000 gives YMin −200.
        If mfYMin >= 0 Then
            mfYMin = -mfYMax / 10
        End If
        ' When the highest point lies in the right half of the X range, both maxima grow by 20%.
        ' For example, XMax 300 with the peak at X 200 (more than 150) gives XMax 360.
        If mfXparaYmax > (mfXMax / 2) Then
            mfXMax *= 1.2
            mfYMax *= 1.2
        End If
        ' máximos y mínimos eje "X"
        ' máximo
        Chart1.ChartAreas(0).AxisX.Maximum = System.Math.Ceiling(mfXMax * 1.05 / 25) * 25
        If (CLng(Chart1.ChartAreas(0).AxisX.Maximum) \ 4) * 4 = Chart1.ChartAreas(0).AxisX.Maximum Then
            Chart1.ChartAreas(0).AxisX.Interval = Math.Abs(Chart1.ChartAreas(0).AxisX.Maximum / 4)
        ElseIf (CLng(Chart1.ChartAreas(0).AxisX.Maximum) \ 3) * 3 = Chart1.ChartAreas(0).AxisX.Maximum Then
            Chart1.ChartAreas(0).AxisX.Interval = Math.Abs(Chart1.ChartAreas(0).AxisX.Maximum / 3)
        Else
            Chart1.ChartAreas(0).AxisX.Interval = Math.Abs(Chart1.ChartAreas(0).AxisX.Maximum / 5)
        End If
        ' mínimo
        Chart1.ChartAreas(0).AxisX.Minimum = System.Math.Floor(mfXMin * 1.05 / 25) * 25

        ' máximos y mínimos eje "Y"
        ' máximo
        Chart1.ChartAreas(0).AxisY.Maximum = System.Math.Ceiling(mfYMax * 1.05 / 100) * 100
        If (CLng(Chart1.ChartAreas(0).AxisY.Maximum) \ 3) * 3 = Chart1.ChartAreas(0).AxisY.Maximum Then
            Chart1.ChartAreas(0).AxisY.Interval = Chart1.ChartAreas(0).AxisY.Maximum / 3
        ElseIf (CLng(Chart1.ChartAreas(0).AxisY.Maximum) \ 4) * 4 = Chart1.ChartAreas(0).AxisY.Maximum Then
            Chart1.ChartAreas(0).AxisY.Interval = Chart1.ChartAreas(0).AxisY.Maximum / 4
        Else
            Chart1.ChartAreas(0).AxisY.Interval = Chart1.ChartAreas(0).AxisY.Maximum / 5
        End If
        ' mínimo
        Chart1.ChartAreas(0).AxisY.Minimum = System.Math.Floor(mfYMin * 1.05 / 100) * 100

        ' cambiar los títulos de los ejes
        If chkMostrarDiagramaResistenciasDiseño.Checked AndAlso chkMostrarDiagramaResistenciasNominales.Checked Then
            If mbDiagramaPN Then
                Chart1.ChartAreas(0).AxisX.Title = "Mn (kNm) / ΦMn (kNm)"
                Chart1.ChartAreas(0).AxisY.Title = "Pn (kN) / ΦPn (kN)"
            Else
                Chart1.ChartAreas(0).AxisX.Title = "Mx (kNm) / ΦMx (kNm)"
                Chart1.ChartAreas(0).AxisY.Title = "My (kNm) / ΦMy (kNm)"
            End If
        Else
            If chkMostrarDiagramaResistenciasDiseño.Checked Then
                If mbDiagramaPN Then
                    Chart1.ChartAreas(0).AxisX.Title = "ΦMn (kNm)"
                    Chart1.ChartAreas(0).AxisY.Title = "ΦPn (kN)"
                Else
                    Chart1.ChartAreas(0).AxisX.Title = "ΦMx (kNm)"
                    Chart1.ChartAreas(0).AxisY.Title = "ΦMy (kNm)"
                End If
            Else
                If chkMostrarDiagramaResistenciasNominales.Checked Then
                    If mbDiagramaPN Then
                        Chart1.ChartAreas(0).AxisX.Title = "Mn (kNm)"
                        Chart1.ChartAreas(0).AxisY.Title = "Pn (kN)"
                    Else
                        Chart1.ChartAreas(0).AxisX.Title = "Mx (kNm)"
                        Chart1.ChartAreas(0).AxisY.Title = "My (kNm)"
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub chkMostrarMarkersResistenciasNominales_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMostrarMarkersResistenciasNominales.CheckedChanged
        If mbActualizar Then
            MostrarMarkersResistenciasNominales()
        End If
    End Sub
    ''' <summary>
    ''' The strain checkbox uses the same routine, because that routine both sets the values and
    ''' appends the point texts.
    ''' </summary>
    Private Sub chkMostrarMarkersDeformacionesNominales_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMostrarMarkersDeformacionesNominales.CheckedChanged
        If mbActualizar Then
            MostrarMarkersResistenciasNominales()
        End If
    End Sub
    Private Sub chkMostrarMarkersResistenciasDiseño_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMostrarMarkersResistenciasDiseño.CheckedChanged
        If mbActualizar Then
            MostrarMarkersResistenciasDiseño()
        End If
    End Sub
    Private Sub chkMostrarMarkersDeformacionesDiseño_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMostrarMarkersDeformacionesDiseño.CheckedChanged
        If mbActualizar Then
            MostrarMarkersResistenciasDiseño()
        End If
    End Sub
    ''' <summary>
    ''' Unchecking the last of the two label boxes removes the load points entirely. Turning this
    ''' box on while the values box is off reloads them first, because they were cleared, and then
    ''' relabels. Every other change only relabels the existing points.
    ''' </summary>
    Private Sub chkSolicitacionesEtiquetas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSolicitacionesEtiquetas.CheckedChanged
        If mbActualizar Then
            If Not chkSolicitacionesEtiquetas.Checked AndAlso Not chkSolicitacionesValores.Checked Then
                CargarSolicitaciones(False)
            Else
                If chkSolicitacionesEtiquetas.Checked Then
                    If Not chkSolicitacionesValores.Checked Then
                        CargarSolicitaciones(True)
                    End If
                    MostrarMarkersSolicitaciones()
                Else
                    MostrarMarkersSolicitaciones()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirror of chkSolicitacionesEtiquetas_CheckedChanged with the roles of the two boxes swapped.
    ''' </summary>
    Private Sub chkSolicitacionesValores_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSolicitacionesValores.CheckedChanged
        If mbActualizar Then
            If Not chkSolicitacionesEtiquetas.Checked AndAlso Not chkSolicitacionesValores.Checked Then
                CargarSolicitaciones(False)
            Else
                If chkSolicitacionesValores.Checked Then
                    If Not chkSolicitacionesEtiquetas.Checked Then
                        CargarSolicitaciones(True)
                    End If
                    MostrarMarkersSolicitaciones()
                Else
                    MostrarMarkersSolicitaciones()
                End If
            End If
        End If
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs only while the nominal diagram is shown, because its points are cleared otherwise and
    ''' indexing Points(I) would fail. Each label is rebuilt with "=" before text is appended, so
    ''' repeated calls do not accumulate text.
    ''' </summary>
    Private Sub MostrarMarkersResistenciasNominales()
        Dim I As Integer

        If chkMostrarDiagramaResistenciasNominales.Checked Then
            If chkMostrarMarkersResistenciasNominales.Checked Then
                For I = 0 To mfResistenciasNominales.GetUpperBound(1)
                    If msLabelsResistenciasNominales(I) <> "" Then
                        Chart1.Series("InteraccionNominal").Points(I).MarkerStyle = DataVisualization.Charting.MarkerStyle.Square
                        Chart1.Series("InteraccionNominal").Points(I).Label = Format(mfResistenciasNominales(0, I), "0.00") + "; " + Format(mfResistenciasNominales(1, I), "0.00")
                    End If
                Next
                chkMostrarMarkersDeformacionesNominales.Enabled = True
                If chkMostrarMarkersDeformacionesNominales.Checked Then
                    For I = 0 To msLabelsResistenciasNominales.GetUpperBound(0)
                        If msLabelsResistenciasNominales(I) <> "" Then
                            Chart1.Series("InteraccionNominal").Points(I).MarkerStyle = DataVisualization.Charting.MarkerStyle.Square
                            ' This branch runs only while the values box is checked, so the IIf
                            ' always inserts a line break between the values and the point text.
                            Chart1.Series("InteraccionNominal").Points(I).Label += IIf(chkMostrarMarkersResistenciasNominales.Checked, vbNewLine, "") & msLabelsResistenciasNominales(I)
                        End If
                    Next
                End If
            Else
                ' Strain text can show only together with values. Unchecking the strain box here
                ' raises its handler, which calls this routine once more and takes this same
                ' branch again. Unnamed points are untouched because they never received a marker.
                chkMostrarMarkersDeformacionesNominales.Checked = False
                chkMostrarMarkersDeformacionesNominales.Enabled = False
                For I = 0 To mfResistenciasNominales.GetUpperBound(1)
                    If msLabelsResistenciasNominales(I) <> "" Then
                        Chart1.Series("InteraccionNominal").Points(I).MarkerStyle = DataVisualization.Charting.MarkerStyle.None
                        Chart1.Series("InteraccionNominal").Points(I).Label = ""
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same scheme as MostrarMarkersResistenciasNominales, applied in parallel to the main design
    ''' series and to the second design series, each with its own label array.
    ''' </summary>
    Private Sub MostrarMarkersResistenciasDiseño()
        Dim I As Integer

        If chkMostrarDiagramaResistenciasDiseño.Checked Then
            If chkMostrarMarkersResistenciasDiseño.Checked Then
                For I = 0 To mfResistenciasDiseño.GetUpperBound(1)
                    If msLabelsResistenciasDiseño(I) <> "" Then
                        Chart1.Series("InteraccionDiseño").Points(I).MarkerStyle = DataVisualization.Charting.MarkerStyle.Square
                        Chart1.Series("InteraccionDiseño").Points(I).Label = Format(mfResistenciasDiseño(0, I), "0.00") + "; " + Format(mfResistenciasDiseño(1, I), "0.00")
                    End If
                Next
                For I = 0 To mfResistenciasDiseño2.GetUpperBound(1)
                    If msLabelsResistenciasDiseño2(I) <> "" Then
                        Chart1.Series("InteraccionDiseño2").Points(I).MarkerStyle = DataVisualization.Charting.MarkerStyle.Square
                        Chart1.Series("InteraccionDiseño2").Points(I).Label = Format(mfResistenciasDiseño2(0, I), "0.00") + "; " + Format(mfResistenciasDiseño2(1, I), "0.00")
                    End If
                Next

                chkMostrarMarkersDeformacionesDiseño.Enabled = True
                If chkMostrarMarkersDeformacionesDiseño.Checked Then
                    For I = 0 To msLabelsResistenciasDiseño.GetUpperBound(0)
                        If msLabelsResistenciasDiseño(I) <> "" Then
                            Chart1.Series("InteraccionDiseño").Points(I).MarkerStyle = DataVisualization.Charting.MarkerStyle.Square
                            Chart1.Series("InteraccionDiseño").Points(I).Label += IIf(chkMostrarMarkersResistenciasDiseño.Checked, vbNewLine, "") & msLabelsResistenciasDiseño(I)
                        End If
                    Next
                    For I = 0 To msLabelsResistenciasDiseño2.GetUpperBound(0)
                        If msLabelsResistenciasDiseño2(I) <> "" Then
                            Chart1.Series("InteraccionDiseño2").Points(I).MarkerStyle = DataVisualization.Charting.MarkerStyle.Square
                            Chart1.Series("InteraccionDiseño2").Points(I).Label += IIf(chkMostrarMarkersResistenciasDiseño.Checked, vbNewLine, "") & msLabelsResistenciasDiseño2(I)
                        End If
                    Next
                End If
            Else
                chkMostrarMarkersDeformacionesDiseño.Checked = False
                chkMostrarMarkersDeformacionesDiseño.Enabled = False
                For I = 0 To mfResistenciasDiseño.GetUpperBound(1)
                    If msLabelsResistenciasDiseño(I) <> "" Then
                        Chart1.Series("InteraccionDiseño").Points(I).MarkerStyle = DataVisualization.Charting.MarkerStyle.None
                        Chart1.Series("InteraccionDiseño").Points(I).Label = ""
                    End If
                Next
                For I = 0 To mfResistenciasDiseño2.GetUpperBound(1)
                    If msLabelsResistenciasDiseño2(I) <> "" Then
                        Chart1.Series("InteraccionDiseño2").Points(I).MarkerStyle = DataVisualization.Charting.MarkerStyle.None
                        Chart1.Series("InteraccionDiseño2").Points(I).Label = ""
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds only the labels of named loads: the name replaces the label, then the values are
    ''' appended in general format. Unnamed loads never show values either.
    ''' </summary>
    Private Sub MostrarMarkersSolicitaciones()
        Dim I As Integer

        If chkSolicitacionesEtiquetas.Checked Then
            For I = 0 To msLabelsSolicitaciones.GetUpperBound(0)
                If msLabelsSolicitaciones(I) <> "" Then
                    Chart1.Series("Solicitaciones").Points(I).Label = msLabelsSolicitaciones(I)
                End If
            Next
        Else
            For I = 0 To msLabelsSolicitaciones.GetUpperBound(0)
                If msLabelsSolicitaciones(I) <> "" Then
                    Chart1.Series("Solicitaciones").Points(I).Label = ""
                End If
            Next
        End If

        If chkSolicitacionesValores.Checked Then
            For I = 0 To mfSolicitaciones.GetUpperBound(1)
                If msLabelsSolicitaciones(I) <> "" Then
                    ' The line break is inserted only when the name is already in the label, so
                    ' values alone start on the first line.
                    Chart1.Series("Solicitaciones").Points(I).Label += IIf(chkSolicitacionesEtiquetas.Checked, vbNewLine, "") & Format(mfSolicitaciones(0, I), "") & "; " & Format(mfSolicitaciones(1, I), "")
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' True asks for a file name; the capture button passes False.
    ''' </summary>
    Private Sub btnGuardar_D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar_D.Click
        CapturarSalvar_D(True)
    End Sub
    Private Sub btnCapturar_D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCapturar_D.Click
        CapturarSalvar_D(False)
    End Sub
    ''' <summary>
    ''' Derives a screen rectangle from the form position plus fixed offsets around Chart1. For
    ''' example, form Left 100 gives x 142 and xMax = 142 + Chart1.Left + Chart1.Width − 34. It asks
    ''' for a name, then hands the rectangle, name and flag to PrintReport.
    ''' </summary>
    Private Sub CapturarSalvar_D(ByVal bSaveFile As Boolean)
        Dim x As Integer
        Dim y As Integer
        Dim xMax As Integer
        Dim yMax As Integer
        Dim sNombre As String
        Dim sFN As String

        x = Me.Left + 42
        y = Me.Top + 57
        xMax = x + Chart1.Left + Chart1.Width - 34
        yMax = y + Chart1.Top + Chart1.Height - 21

        If bSaveFile Then
            sNombre = InputBox("Denominación del elemento / Nombre del archivo", "Identifique el elemento", "Escriba aquí")
        Else
            sNombre = InputBox("Denominación del elemento", "Identifique el elemento", "Escriba aquí")
        End If

        ' The pause and the Refresh ask to repaint the input box's area; PrintReport lets that be
        ' done before the screen area is captured.
        System.Threading.Thread.Sleep(500)
        Me.Refresh()
        sFN = PrintReport(x, y, xMax, yMax, sNombre, bSaveFile)
        ' Only a non-empty returned name produces the confirmation message.
        If sFN <> "" Then
            MsgBox("Se ha guardado el archivo '" + sFN, MsgBoxStyle.Information, "Acción realizada")
        End If

    End Sub

    ''' <summary>
    ''' Shows or hides the nominal curve, rescales the axes and relabels. mbActualizar is cleared so
    ''' that forcing the design box on below runs no handler.
    ''' </summary>
    Private Sub chkMostrarDiagramaResistenciasNominales_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMostrarDiagramaResistenciasNominales.CheckedChanged
        If mbActualizar Then
            mbActualizar = False

            ' The marker checkboxes are usable only while their curve is shown.
            chkMostrarMarkersResistenciasNominales.Enabled = chkMostrarDiagramaResistenciasNominales.Checked
            chkMostrarMarkersDeformacionesNominales.Enabled = chkMostrarDiagramaResistenciasNominales.Checked

            CargarResistenciasNominales(chkMostrarDiagramaResistenciasNominales.Checked)
            GraficoAjustar()
            MostrarMarkersResistenciasNominales()

            ' Unchecking forces the design curve on and locks it, so at least one curve is always
            ' on the chart; re-checking unlocks it.
            If chkMostrarDiagramaResistenciasNominales.Checked Then
                chkMostrarDiagramaResistenciasDiseño.Enabled = True
            Else
                chkMostrarDiagramaResistenciasDiseño.Checked = True
                If chkMostrarDiagramaResistenciasDiseño.Enabled Then
                    chkMostrarDiagramaResistenciasDiseño.Enabled = False
                End If
            End If
            mbActualizar = True
        End If
    End Sub
    ''' <summary>
    ''' Mirror of chkMostrarDiagramaResistenciasNominales_CheckedChanged for the design curves.
    ''' Hiding them forces the nominal curve on and locks its box.
    ''' </summary>
    Private Sub chkMostrarDiagramaResistenciasDiseño_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMostrarDiagramaResistenciasDiseño.CheckedChanged
        If mbActualizar Then
            mbActualizar = False

            chkMostrarMarkersResistenciasDiseño.Enabled = chkMostrarDiagramaResistenciasDiseño.Checked
            chkMostrarMarkersDeformacionesDiseño.Enabled = chkMostrarDiagramaResistenciasDiseño.Checked

            CargarResistenciasDiseño(chkMostrarDiagramaResistenciasDiseño.Checked)
            GraficoAjustar()
            MostrarMarkersResistenciasDiseño()

            If chkMostrarDiagramaResistenciasDiseño.Checked Then
                chkMostrarDiagramaResistenciasNominales.Enabled = True
            Else
                chkMostrarDiagramaResistenciasNominales.Checked = True
                If chkMostrarDiagramaResistenciasNominales.Enabled Then
                    chkMostrarDiagramaResistenciasNominales.Enabled = False
                End If
            End If
            mbActualizar = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a fixed-width table with one row per nominal column. Row 1 is printed before row 0 to
    ''' match the header order Pn, Mn, then come the coefficient, the design values and the design
    ''' tooltip. The coefficient and design arrays must have at least as many columns as the nominal
    ''' array.
    ''' </summary>
    Private Sub btnListar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListar.Click
        ' listar diagrama en archivo entendible
        Dim sListado As String
        Dim oHelp As frmHelp
        Dim I As Integer

        sListado = ""

        oHelp = New frmHelp
        sListado += Space(4) + "  Resistencias Nominales" + Space(4) + "      " + Space(4) + "   Resistencias Diseño  " + vbNewLine
        sListado += Space(4) + "    Pn(kN)" + Space(4) + "   Mn(kNm)" + Space(4) + "   Φ  " + Space(4) + "   ΦPn(kN)" + Space(4) + "  ΦMn(kNm)" + Space(4) + "Elongaciones H° y acero" + vbNewLine
        sListado += vbNewLine
        For I = 0 To mfResistenciasNominales.GetUpperBound(1)
            sListado += Space(4)
            ' Values are rounded to 4 decimals and right-aligned by padding with ten spaces and
            ' keeping the last ten characters. The coefficient column keeps six.
            sListado += Strings.Right(Space(10) + Format(System.Math.Round(mfResistenciasNominales(1, I), 4), "0.###0"), 10) + Space(4)
            sListado += Strings.Right(Space(10) + Format(System.Math.Round(mfResistenciasNominales(0, I), 4), "0.###0"), 10) + Space(4)
            sListado += Strings.Right(Space(10) + Format(System.Math.Round(mfCoeficientesResistencia(I), 4), "0.###0"), 6) + Space(4)
            sListado += Strings.Right(Space(10) + Format(System.Math.Round(mfResistenciasDiseño(1, I), 4), "0.###0"), 10) + Space(4)
            sListado += Strings.Right(Space(10) + Format(System.Math.Round(mfResistenciasDiseño(0, I), 4), "0.###0"), 10) + Space(4)
            sListado += (msToolTipsResistenciasDiseño(I))
            sListado += vbNewLine
        Next
        oHelp.txtHelpText.Text = sListado
        ' Collapses the selection to the start so the text box does not open with its content
        ' selected.
        oHelp.txtHelpText.SelectionStart = 0
        oHelp.txtHelpText.SelectionLength = 0
        oHelp.ShowDialog()
        oHelp.Dispose()
    End Sub

    ''' <summary>
    ''' Reloading blanks every verification label, so the column-1 marker and label are re-applied
    ''' after the points come back.
    ''' </summary>
    Private Sub chkResistenciasVerificacion_CheckedChanged(sender As Object, e As EventArgs) Handles chkResistenciasVerificacion.CheckedChanged
        If mbActualizar Then
            CargarResistenciasVerificacion(chkResistenciasVerificacion.Checked)
            If chkResistenciasVerificacion.Checked Then
                Chart1.Series("ResistenciasVerificacion").Points(1).MarkerStyle = DataVisualization.Charting.MarkerStyle.Square
                Chart1.Series("ResistenciasVerificacion").Points(1).Label = Format(mfResistenciasVerificacion(0, 1), "") + "; " _
                                                                            + Format(mfResistenciasVerificacion(1, 1), "")
            End If
        End If
    End Sub

End Class
