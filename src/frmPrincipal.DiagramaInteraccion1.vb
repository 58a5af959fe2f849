' Builds the points of a P-M interaction diagram for the section type in iTipoSeccion and shows
' them in a modal frmDiagramaInteraccion. Loads come from a grid, and geometry comes from
' mcCalcula_F, mcCalcula_V or mcCalcula_O. That geometry is copied into
' oMecanica_Calculo_Auxiliar, whose Mn, Pn, Po and CoeficienteFi are read after each resistance
' call for a strain pair. A sweep raises the steel strain from -0.003 and then the concrete
' strain, recording design and nominal points plus exact Pn=0, Mn=0 and peak points. The section
' is then mirrored and swept again, and those points are appended in reverse with the moment
' negated.
Option Compare Text

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Métodos privados de la clase"

#Region "DiagramaInteraccion"
    ''' <summary>
    ''' Genera el diagrama de interacción P-M para la sección analizada
    ''' </summary>
    Private Sub DiagramaInteraccion1(ByVal iTipoSeccion As Int32, Optional ByVal fAnguloLambda As Double = 0)

        ' Created on each call and disposed once ShowDialog returns at the end, so nothing from
        ' one diagram is carried into the next.
        Dim frmDiagInteraccion As New frmDiagramaInteraccion

        ' Visible label and tooltip chosen for the current sweep point before its resistance call.
        ' They are written into the design and nominal arrays when that point is recorded.
        Dim sLabel_Frm, sToolTip_Frm As String
        ' Concrete strain (εcu in the labels). Both sweeps start it at -0.003 and, once the steel
        ' strain is clamped, raise it towards Epsilon_s_Max.
        Dim dEdeformacionHormigonExtremoComprimido As Double = -0.003
        ' Steel strain (εt in the labels) being swept. Besides grid steps, it receives the snapped
        ' values 0, fy / 200000 and 0.005, and the strains returned by the two limit searches.
        Dim dEdeformacionArmadura_Acero As Double
        ' Strains of the previous and the one-before-previous evaluated steps. The crossing tests
        ' compare against the first, and both are passed to DiagramaInteracciónMaximo. Anterior is
        ' overwritten before the sweep starts, while Anterior2 keeps -9999999 until the first
        ' point is recorded.
        Dim dEdeformacionArmadura_Acero_Anterior As Double = -9999999
        Dim dEdeformacionArmadura_Acero_Anterior2 As Double = -9999999
        ' Snapshot of both strains and both step sizes, taken before a Pn=0 or Mn=0 refinement and
        ' restored after it so the main sweep resumes from the same state.
        Dim dEdeformacionArmadura_Acero_iguales, dEdeformacionHormigonExtremoComprimido_iguales As Double
        ' Mn and Pn of the last recorded point. The crossing and peak tests compare each newly
        ' evaluated state against them.
        Dim dPnMaximo_BalanceadoX, dMnMaximo_BalanceadoX As Double
        ' Mn of the point recorded before the last one. Starting at -9999999 makes the first
        ' difference against the point-0 Mn hugely positive, so the first peak test fires at the
        ' first step only if Mn falls from point 0.
        Dim dMnMaximo_BalanceadoX_Anterior As Double = -9999999
        ' Design counterparts of the trackers above: CoeficienteFi times Mn and CoeficienteFi
        ' times Pn.
        Dim dPrMaximo_BalanceadoX, dMrMaximo_BalanceadoX As Double
        Dim dMrMaximo_BalanceadoX_Anterior As Double = -9999999
        ' CoeficienteFi times Pn at the first evaluation (εc = εt = -0.003). It stays fixed, and
        ' both limit searches compare CoeficienteFi times Po against it.
        Dim dPrMaximo_Inicial As Double
        ' Step sizes: 0.0005 for the concrete strain and 0.0001 for the steel strain. Each
        ' refinement divides them by ten, and they are reset to these values before each sweep and
        ' each search.
        Dim dDeltaDEpsilonCu, dDeltaEpsilonS As Double
        Dim dDeltaDEpsilonCu_iguales, dDeltaEpsilonS_iguales As Double
        ' CoeficienteFi of the latest evaluation, stored with each recorded design point in dCDR
        ' or dCDR2.
        Dim Coeficiente_Fi_Anterior As Double
        Dim i As Int32

        ' iPuntosAgregados is the last used index in dCDR, dMatrizD1 and dMatrizN.
        ' iPuntos_GraficarMn_1 is the last used index in dMatrizAuxiliar for the current sweep.
        ' iPuntos_GraficarMn_2 marks where the first half ends inside dMatrizD2.
        Dim iPuntosAgregados, iPuntos_GraficarMn_1, iPuntos_GraficarMn_2 As Int32
        ' Last used index of the mirrored-sweep arrays. It is incremented before each write, so
        ' index 0 of those arrays is never written.
        Dim iPuntosAgregados_2 As Int32
        ' Number of load rows kept by the angle filter for types 8 and 9. It also serves as the
        ' growing upper bound of dMatrizD4.
        Dim iCantidad_PuntosEntre_TList_y_Cuantia_Minima As Int32

        ' Fixed buffers of 501 entries (indices 0 to 500) that must hold the first sweep, the
        ' reversed mirrored sweep and the closing point; they are trimmed with ReDim Preserve at
        ' the end. In each matrix, row 0 holds values taken from Mn and row 1 values taken from Pn
        ' or Po, both multiplied by 1000.
        Dim dCDR(500) As Double
        ' Design curve: CoeficienteFi times Mn and CoeficienteFi times Pn for each recorded point,
        ' in plotting order.
        Dim dMatrizD1(1, 500) As Double
        Dim sLabelDiseño(500) As String
        Dim sToolTipDiseño(500) As String
        ' Receives the dMatrizAuxiliar points of the first sweep in reverse order, followed by the
        ' mirrored ones with the moment negated.
        Dim dMatrizD2(1, 500) As Double
        Dim sLabelDiseño2(500) As String
        Dim sToolTipDiseño2(500) As String
        ' Staging area, per sweep, for CoeficienteFi times Mn and CoeficienteFi times Po at steel
        ' strains up to the limit. The mirrored sweep refills it from index 1.
        Dim dMatrizAuxiliar(1, 500) As Double
        Dim sLabelAuxiliar(500) As String
        ' Nominal curve: Mn and either Po or Pn for each recorded point, with the same indexing as
        ' dMatrizD1.
        Dim dMatrizN(1, 500) As Double
        Dim sLabelNominal(500) As String
        Dim sToolTipNominal(500) As String

        ' Mirrored-sweep buffers of 251 entries. dCDR2 is Object, so each value is converted with
        ' CDbl when it is copied into dCDR.
        Dim dCDR2(250) As Object
        Dim dMatrizD3(1, 250) As Double
        Dim sLabelDiseño3(250) As String
        Dim sToolTipDiseño3(250) As String
        Dim dMatrizN2(1, 250) As Double
        Dim sLabelNominal2(250) As String
        Dim sToolTipNominal2(250) As String

        ' Sized later: the verification points and the loads to plot.
        Dim dMatrizVerificacion(,) As Double
        Dim sLabelsVerificacion() As String
        Dim dMatrizD4(,) As Double
        Dim sLabelDiseño4() As String

        ' Working copy taken with ShallowCopy from the selected calculator. All geometry
        ' overrides, the mirroring and all evaluations below act on this object.
        Dim oMecanica_Calculo_Auxiliar As DimCirsoc201_2005
        ' Steel strains returned by the two limit searches, one for the original and one for the
        ' mirrored section.
        Dim dEdeformacionArmadura_Acero_Limite_Espejo, dEdeformacionArmadura_Acero_Limite As Double

        ' Datos de la sección y de las barras
        Dim iBarrasCantidadTotales(0) As Int32
        ' One-element arrays. Index 0 describes the single layout evaluated, which matches
        ' Armadura_Actual = 0 set below.
        Dim dLadosX(0) As Double
        Dim dLadosY(0) As Double
        Dim dDiametros(0) As Double
        ' Bar matrices indexed (bar, layout column).
        Dim dBarrasX(,) As Double
        Dim dBarrasY(,) As Double
        Dim dBarrasAreas(,) As Double
        Dim dAreasBarras(0) As Double
        ' Per-bar result arrays passed through unchanged to the working copy.
        Dim dBarrasEpsilon() As Double
        Dim dBarrasSigma() As Double
        Dim dBarrasPn() As Double
        Dim dBarrasMnX() As Double
        Dim dBarrasMnY() As Double
        ' Bar indices handed to the working copy. For types 5 and 6 the mirror step swaps the most
        ' and least tensioned ones.
        Dim iBarraMásTraccionada, iBarraMásTraccionadaReal, iBarraMenosTraccionada As Int32

        ' bFlag1 stays True while the steel strain is stepped and turns False once it is clamped
        ' to Epsilon_s_Max; after that, refinements move the concrete strain. bFlag2 and bFlag3
        ' allow one Pn=0 and one Mn=0 insertion per sweep.
        Dim bFlag1, bFlag2, bFlag3 As Boolean
        ' One-shot guards for snapping to the limit strain and to fy / 200000; both are cleared
        ' before the mirrored sweep.
        Dim bFlagLimite, bFlagFluencia As Boolean
        ' One-shot guards for the nominal and design peak insertions, kept separately for each
        ' sweep (_2 for the mirrored one).
        Dim bCortesGrafico, bCortesGrafico_apoyo, bCortesGrafico_2, bCortesGrafico_apoyo_2 As Boolean
        ' Steel strain returned by DiagramaInteracciónMaximo, used as the strain at which the
        ' section is re-evaluated at a peak.
        Dim dDeltaYG As Double

        ' iTipoSeccion must be 2, 4, 5, 6, 8 or 9. Any other value leaves
        ' oMecanica_Calculo_Auxiliar unassigned before the assignments after this Select use it.
        Select Case iTipoSeccion

#Region "MÉTODO DE CÁLCULO F.y.F."

            ' Rectangular section modelled as two bars at x = 0, with index 0 above and index 1
            ' below.
            Case 2 'Sección rectangular flexión recta, compresión y tracción

                'Obtener los valores de los esfuerzos de la compilación actual
                ReDim dMatrizD4(1, dgvEsfuerzos_F.RowCount - 1)
                ReDim sLabelDiseño4(dgvEsfuerzos_F.RowCount - 1)
                ' Grid column 2 becomes row 0 (rounded to 4 decimals), column 1 becomes row 1 (2
                ' decimals) and column 0 becomes the label. Val reads leading digits and gives 0
                ' for text without any, and Format followed by CDbl round-trips each value through
                ' a string. An empty grid leaves zero-length arrays.
                For i = 0 To dgvEsfuerzos_F.RowCount - 1
                    dMatrizD4(0, i) = CDbl(Format(Math.Round(Val(dgvEsfuerzos_F.Rows(i).Cells(2).Value), 4), "0.####"))
                    dMatrizD4(1, i) = CDbl(Format(Val(dgvEsfuerzos_F.Rows(i).Cells(1).Value), "0.##"))
                    sLabelDiseño4(i) = dgvEsfuerzos_F.Rows(i).Cells(0).Value.ToString()
                Next i

                'Para el dibujo de la sección transversal
                ReDim dBarrasX(1, 0)
                ReDim dBarrasY(1, 0)
                ReDim dBarrasAreas(1, 0)
                ReDim dBarrasEpsilon(1)
                ReDim dBarrasSigma(1)
                ReDim dBarrasPn(1)
                ReDim dBarrasMnX(1)
                ReDim dBarrasMnY(1)

                dLadosX(0) = mcCalcula_F.Bw
                dLadosY(0) = mcCalcula_F.H
                dBarrasX(0, 0) = 0
                dBarrasX(1, 0) = 0
                ' When txtAs is above zero, the bars are inset by mcCalcula_F.D1 from ±H/2;
                ' otherwise they sit exactly at ±H/2. For H = 50 and D1 = 5 that gives y = 20 and
                ' y = -20.
                If Val(txtAs.Text) > 0 Then
                    dBarrasY(0, 0) = mcCalcula_F.H / 2 - mcCalcula_F.D1
                    dBarrasY(1, 0) = -mcCalcula_F.H / 2 + mcCalcula_F.D1
                Else
                    dBarrasY(0, 0) = mcCalcula_F.H / 2
                    dBarrasY(1, 0) = -mcCalcula_F.H / 2
                End If
                dBarrasAreas(0, 0) = mcCalcula_F.ArmaduraComprimida
                dBarrasAreas(1, 0) = mcCalcula_F.ArmaduraTraccionada

                ' Total bar area is stored as twice the area of bar 1, so 2.5 gives 5. Further
                ' down, a positive Seccion_Area_Barras(0) is what switches the strain labels on
                ' instead of the axial-only texts.
                dAreasBarras(0) = 2 * dBarrasAreas(1, 0)
                iBarrasCantidadTotales(0) = 2

                ' Bar 1 is handed over as the most tensioned bar, both nominal and real, and bar 0
                ' as the least tensioned.
                iBarraMásTraccionada = 1
                iBarraMásTraccionadaReal = 1
                iBarraMenosTraccionada = 0

                oMecanica_Calculo_Auxiliar = mcCalcula_F.ShallowCopy

            Case 4 'Sección circular compresión y/o flexión recta

                'Obtener los valores de los esfuerzos de la compilación actual
                ReDim dMatrizD4(1, dgvEsfuerzos_F.RowCount - 1)
                ReDim sLabelDiseño4(dgvEsfuerzos_F.RowCount - 1)
                For i = 0 To dgvEsfuerzos_F.RowCount - 1
                    dMatrizD4(0, i) = CDbl(Format(Math.Round(Val(dgvEsfuerzos_F.Rows(i).Cells(2).Value), 4), "0.####"))
                    dMatrizD4(1, i) = CDbl(Format(Val(dgvEsfuerzos_F.Rows(i).Cells(1).Value), "0.##"))
                    sLabelDiseño4(i) = dgvEsfuerzos_F.Rows(i).Cells(0).Value.ToString()
                Next i

                ' Circular section: the diameter comes from H, and miBarrasCantidad bars share
                ' ArmaduraTotal equally (8 bars and 16 give 2 each).
                dDiametros(0) = mcCalcula_F.H
                iBarrasCantidadTotales(0) = miBarrasCantidad
                ReDim dBarrasEpsilon(miBarrasCantidad - 1)
                ReDim dBarrasSigma(miBarrasCantidad - 1)
                ReDim dBarrasPn(miBarrasCantidad - 1)
                ReDim dBarrasMnX(miBarrasCantidad - 1)
                ReDim dBarrasMnY(miBarrasCantidad - 1)
                ' The call returns the total bar area, and the bar coordinates and areas are then
                ' read back from mcCalcula_F. The mirror step repeats the same sequence with the
                ' last argument True.
                dAreasBarras(0) = mcCalcula_F.Seccion_Circular_Armaduras(dDiametros(0) / 2, iBarrasCantidadTotales(0), mcCalcula_F.ArmaduraTotal / iBarrasCantidadTotales(0), mf_D1s, miCircularEsquemaArmado_F, False)

                dBarrasX = mcCalcula_F.Barra_X
                dBarrasY = mcCalcula_F.Barra_Y
                dBarrasAreas = mcCalcula_F.Barra_Area

                oMecanica_Calculo_Auxiliar = mcCalcula_F.ShallowCopy

#End Region

#Region "MÉTODO DE CÁLCULO F0.85.y.F"

            ' The coordinate and area arrays are cloned because the mirror step negates dBarrasY
            ' in place. Array.Clone yields a separate array of the same doubles, so mcCalcula_V
            ' keeps its own coordinates. The per-bar result arrays are taken by reference.
            Case 5 'sólo flexión compuesta oblicua

                'Obtener los valores de los esfuerzos de la compilación actual
                ReDim dMatrizD4(1, dgvEsfuerzos_V.RowCount - 1)
                ReDim sLabelDiseño4(dgvEsfuerzos_V.RowCount - 1)
                For i = 0 To dgvEsfuerzos_V.RowCount - 1
                    dMatrizD4(0, i) = CDbl(Format(Math.Round(Val(dgvEsfuerzos_V.Rows(i).Cells(2).Value), 4), "0.####"))
                    dMatrizD4(1, i) = CDbl(Format(Val(dgvEsfuerzos_V.Rows(i).Cells(1).Value), "0.##"))
                    sLabelDiseño4(i) = dgvEsfuerzos_V.Rows(i).Cells(0).Value.ToString()
                Next i

                dLadosX(0) = mcCalcula_V.Lado_X(0)
                dLadosY(0) = mcCalcula_V.Lado_Y(0)
                dBarrasX = DirectCast(mcCalcula_V.Barra_X.Clone, Double(,))
                dBarrasY = DirectCast(mcCalcula_V.Barra_Y.Clone, Double(,))
                dBarrasAreas = DirectCast(mcCalcula_V.Barra_Area.Clone, Double(,))
                dBarrasEpsilon = mcCalcula_V.Barras_Epsilon
                dBarrasSigma = mcCalcula_V.Barras_Sigma
                dBarrasPn = mcCalcula_V.Barras_Pn
                dBarrasMnX = mcCalcula_V.Barras_MnX
                dBarrasMnY = mcCalcula_V.Barras_MnY
                dAreasBarras = DirectCast(mcCalcula_V.Seccion_Area_Barras.Clone, Double())

                iBarrasCantidadTotales = DirectCast(mcCalcula_V.Barras_Cantidad_Total.Clone, Int32())
                iBarraMásTraccionada = mcCalcula_V.Barra_Mas_Traccionada
                iBarraMásTraccionadaReal = mcCalcula_V.Barra_Mas_Traccionada_Real
                iBarraMenosTraccionada = mcCalcula_V.Barra_Menos_Traccionada

                oMecanica_Calculo_Auxiliar = mcCalcula_V.ShallowCopy

            ' Same gathering as type 5, plus the T dimensions set on the copy below.
            Case 6 'Sección en T

                ReDim dMatrizD4(1, dgvEsfuerzos_V.RowCount - 1)
                ReDim sLabelDiseño4(dgvEsfuerzos_V.RowCount - 1)
                For i = 0 To dgvEsfuerzos_V.RowCount - 1
                    dMatrizD4(0, i) = CDbl(Format(Math.Round(Val(dgvEsfuerzos_V.Rows(i).Cells(2).Value), 4), "0.####"))
                    dMatrizD4(1, i) = CDbl(Format(Val(dgvEsfuerzos_V.Rows(i).Cells(1).Value), "0.##"))
                    sLabelDiseño4(i) = dgvEsfuerzos_V.Rows(i).Cells(0).Value.ToString()
                Next i

                dBarrasX = DirectCast(mcCalcula_V.Barra_X.Clone, Double(,))
                dBarrasY = DirectCast(mcCalcula_V.Barra_Y.Clone, Double(,))
                dBarrasAreas = DirectCast(mcCalcula_V.Barra_Area.Clone, Double(,))
                dBarrasEpsilon = mcCalcula_V.Barras_Epsilon
                dBarrasSigma = mcCalcula_V.Barras_Sigma
                dBarrasPn = mcCalcula_V.Barras_Pn
                dBarrasMnX = mcCalcula_V.Barras_MnX
                dBarrasMnY = mcCalcula_V.Barras_MnY
                dAreasBarras = DirectCast(mcCalcula_V.Seccion_Area_Barras.Clone, Double())

                iBarrasCantidadTotales = DirectCast(mcCalcula_V.Barras_Cantidad_Total.Clone, Int32())
                iBarraMásTraccionada = mcCalcula_V.Barra_Mas_Traccionada
                iBarraMásTraccionadaReal = mcCalcula_V.Barra_Mas_Traccionada_Real
                iBarraMenosTraccionada = mcCalcula_V.Barra_Menos_Traccionada

                oMecanica_Calculo_Auxiliar = mcCalcula_V.ShallowCopy
                ' The T-section dimensions are reread from the text boxes onto the copy, and Val
                ' gives 0 for empty text. The mirror step later swaps Bw and B and reflects Hf
                ' against txtH_V.
                oMecanica_Calculo_Auxiliar.Bw = Val(txtBw_V.Text)
                oMecanica_Calculo_Auxiliar.B = Val(txtB_V.Text)
                oMecanica_Calculo_Auxiliar.H = Val(txtH_V.Text)
                oMecanica_Calculo_Auxiliar.Hf = Val(txtHf_V.Text)

#End Region

#Region "MÉTODO DE CÁLCULO ANGULO VARIABLE"

            ' Types 8 and 9 plot only the loads whose direction matches the angle, and they build
            ' the verification points while filtering.
            Case 8, 9 '8 Sección rectangular  '9 Sección circular

                For i = 0 To dgvEsfuerzos_O.RowCount - 1

                    ' Keeps only loads whose direction lies within 0.01 of
                    ' mfAnguloLambda. The angle is atan(|column 3| / |column 2|) in degrees,
                    ' rounded to two decimals; a zero in column 2 takes 90 instead of
                    ' dividing by zero. The filter uses the field mfAnguloLambda, while the
                    ' resistance calls use the fAnguloLambda argument.
                    If Math.Abs(CDbl(IIf(Val(dgvEsfuerzos_O.Rows(i).Cells(2).Value) = 0, 90, Math.Round(Math.Atan(Math.Abs(Val(dgvEsfuerzos_O.Rows(i).Cells(3).Value)) / Math.Abs(Val(dgvEsfuerzos_O.Rows(i).Cells(2).Value))) * 180 / Math.PI, 2))) - mfAnguloLambda) < 0.01 Then
                        ' The arrays grow by one slot per kept row. ReDim Preserve can change only
                        ' the last dimension, which is why the point index is the second one. If
                        ' no row passes, dMatrizD4 and sLabelDiseño4 stay Nothing.
                        iCantidad_PuntosEntre_TList_y_Cuantia_Minima += 1
                        ReDim Preserve dMatrizD4(1, iCantidad_PuntosEntre_TList_y_Cuantia_Minima - 1)
                        ReDim Preserve sLabelDiseño4(iCantidad_PuntosEntre_TList_y_Cuantia_Minima - 1)
                        ' Row 0 receives the magnitude of columns 2 and 3, formatted to at most
                        ' two decimals (3 and 4 give 5). Row 1 receives column 1.
                        dMatrizD4(0, iCantidad_PuntosEntre_TList_y_Cuantia_Minima - 1) = CDbl(Format(Math.Round(Math.Sqrt(Math.Pow(Val(dgvEsfuerzos_O.Rows(i).Cells(2).Value), 2) + Math.Pow(Val(dgvEsfuerzos_O.Rows(i).Cells(3).Value), 2)), 4), "0.##"))
                        dMatrizD4(1, iCantidad_PuntosEntre_TList_y_Cuantia_Minima - 1) = CDbl(Format(Val(dgvEsfuerzos_O.Rows(i).Cells(1).Value), "0.##"))
                        sLabelDiseño4(iCantidad_PuntosEntre_TList_y_Cuantia_Minima - 1) = dgvEsfuerzos_O.Rows(i).Cells(0).Value.ToString()

                        ' i is the grid row index, so miEstadoMasDesfavorable_O refers to a grid
                        ' row and not to a position among the kept loads. The verification set is
                        ' the origin plus the point read from txtMn_O and txtPn_O, each 0 when its
                        ' box is hidden.
                        If i = miEstadoMasDesfavorable_O Then 'Punto Balanceado
                            ReDim dMatrizVerificacion(1, 1)
                            ReDim sLabelsVerificacion(1)
                            dMatrizVerificacion(0, 0) = 0
                            dMatrizVerificacion(1, 0) = 0
                            sLabelsVerificacion(0) = ""
                            If txtMn_O.Visible Then
                                dMatrizVerificacion(0, 1) = Val(txtMn_O.Text)
                            Else
                                dMatrizVerificacion(0, 1) = 0
                            End If
                            If txtPn_O.Visible Then
                                dMatrizVerificacion(1, 1) = Val(txtPn_O.Text)
                            Else
                                dMatrizVerificacion(1, 1) = 0
                            End If
                            sLabelsVerificacion(1) = " "

                            ' When txtCoef_O is below 1, a third verification point repeats the
                            ' load just stored; its label entry is not assigned.
                            If Val(txtCoef_O.Text) < 1 Then
                                ReDim Preserve dMatrizVerificacion(1, 2)
                                ReDim Preserve sLabelsVerificacion(2)
                                dMatrizVerificacion(0, 2) = dMatrizD4(0, iCantidad_PuntosEntre_TList_y_Cuantia_Minima - 1)
                                dMatrizVerificacion(1, 2) = dMatrizD4(1, iCantidad_PuntosEntre_TList_y_Cuantia_Minima - 1)
                            End If
                        End If
                    End If
                Next

                ' Column miArmaduraElegida_O of mcCalcula_O is copied into column 0 of freshly
                ' sized arrays, which is the column the copy evaluates with Armadura_Actual = 0.
                If iTipoSeccion = 8 Then
                    'Para el dibujo de la sección transversal
                    dLadosX(0) = mf_Lado_X(miArmaduraElegida_O)
                    dLadosY(0) = mf_Lado_Y(miArmaduraElegida_O)
                    iBarrasCantidadTotales(0) = mcCalcula_O.Barras_Cantidad_Total(miArmaduraElegida_O)
                    ReDim dBarrasX(iBarrasCantidadTotales(0) - 1, 0)
                    ReDim dBarrasY(iBarrasCantidadTotales(0) - 1, 0)
                    ReDim dBarrasAreas(iBarrasCantidadTotales(0) - 1, 0)

                    For i = 0 To iBarrasCantidadTotales(0) - 1
                        dBarrasX(i, 0) = mcCalcula_O.Barra_X(i, miArmaduraElegida_O)
                        dBarrasY(i, 0) = mcCalcula_O.Barra_Y(i, miArmaduraElegida_O)
                        dBarrasAreas(i, 0) = mcCalcula_O.Barra_Area(i, miArmaduraElegida_O)
                    Next i

                    ' Only the most tensioned index is set for this type; the real most tensioned
                    ' and least tensioned indices stay 0.
                    iBarraMásTraccionada = 2

                    dAreasBarras(0) = mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O)

                    oMecanica_Calculo_Auxiliar = mcCalcula_O.ShallowCopy

                ElseIf iTipoSeccion = 9 Then

                    dDiametros(0) = mf_Diametro(miArmaduraElegida_O)
                    iBarrasCantidadTotales(0) = mcCalcula_O.Barras_Cantidad_Total(miArmaduraElegida_O)
                    ReDim dBarrasX(iBarrasCantidadTotales(0) - 1, 0)
                    ReDim dBarrasY(iBarrasCantidadTotales(0) - 1, 0)
                    ReDim dBarrasAreas(iBarrasCantidadTotales(0) - 1, 0)

                    For i = 0 To iBarrasCantidadTotales(0) - 1
                        dBarrasX(i, 0) = mcCalcula_O.Barra_X(i, miArmaduraElegida_O)
                        dBarrasY(i, 0) = mcCalcula_O.Barra_Y(i, miArmaduraElegida_O)
                        dBarrasAreas(i, 0) = mcCalcula_O.Barra_Area(i, miArmaduraElegida_O)
                    Next i
                    dAreasBarras(0) = mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O)

                    oMecanica_Calculo_Auxiliar = mcCalcula_O.ShallowCopy

                End If
                ' For both types, the per-bar result arrays of mcCalcula_O are taken by reference.
                dBarrasEpsilon = mcCalcula_O.Barras_Epsilon
                dBarrasSigma = mcCalcula_O.Barras_Sigma
                dBarrasPn = mcCalcula_O.Barras_Pn
                dBarrasMnX = mcCalcula_O.Barras_MnX
                dBarrasMnY = mcCalcula_O.Barras_MnY

#End Region

        End Select

        ' The gathered values replace the copy's geometry, so every evaluation below uses the data
        ' collected above whatever the source object held.
        oMecanica_Calculo_Auxiliar.Lado_X = dLadosX
        oMecanica_Calculo_Auxiliar.Lado_Y = dLadosY
        oMecanica_Calculo_Auxiliar.Diametro = dDiametros

        oMecanica_Calculo_Auxiliar.Barra_X = dBarrasX
        oMecanica_Calculo_Auxiliar.Barra_Y = dBarrasY
        oMecanica_Calculo_Auxiliar.Barra_Area = dBarrasAreas
        oMecanica_Calculo_Auxiliar.Barras_Epsilon = dBarrasEpsilon
        oMecanica_Calculo_Auxiliar.Barras_Sigma = dBarrasSigma
        oMecanica_Calculo_Auxiliar.Barras_Pn = dBarrasPn
        oMecanica_Calculo_Auxiliar.Barras_MnX = dBarrasMnX
        oMecanica_Calculo_Auxiliar.Barras_MnY = dBarrasMnY
        oMecanica_Calculo_Auxiliar.Seccion_Area_Barras = dAreasBarras
        oMecanica_Calculo_Auxiliar.Barras_Cantidad_Total = iBarrasCantidadTotales
        oMecanica_Calculo_Auxiliar.Armadura_Actual = 0 'siempre debe ser la armadura 0.
        oMecanica_Calculo_Auxiliar.Barra_Mas_Traccionada = iBarraMásTraccionada
        oMecanica_Calculo_Auxiliar.Barra_Mas_Traccionada_Real = iBarraMásTraccionadaReal
        oMecanica_Calculo_Auxiliar.Barra_Menos_Traccionada = iBarraMenosTraccionada

        ' Inicio runs after the geometry is in place. The mirror step calls it again after
        ' changing the geometry.
        oMecanica_Calculo_Auxiliar.Inicio()

        dEdeformacionHormigonExtremoComprimido = -0.003
        dEdeformacionArmadura_Acero = dEdeformacionHormigonExtremoComprimido
        dDeltaDEpsilonCu = 0.0005
        dDeltaEpsilonS = 0.0001

        ' First evaluation at εc = εt = -0.003. The routine for types 8 and 9 takes the steel
        ' strain before the concrete strain, unlike the others, and every dispatch below keeps
        ' that argument order.
        Select Case iTipoSeccion
            Case 2, 5 'Rectangular
                oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
            Case 4 'Circular
                oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
            Case 6 'Sección en T
                oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
            Case 8, 9 'Sección polar
                oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
        End Select

        ' Read after the call, so it belongs to the -0.003/-0.003 state.
        Coeficiente_Fi_Anterior = oMecanica_Calculo_Auxiliar.CoeficienteFi

#Region "Agrego t=-0,003"

        ' Point 0. The design entry uses CoeficienteFi times Mn and Pn; the nominal entry uses Mn
        ' and Po. Each value is multiplied by 1000 and rounded to 4 decimals, and Format with an
        ' empty pattern gives text that CDbl parses back. Without bars, the labels name the
        ' maximum axial resistance instead of the strains.
        dCDR(0) = Coeficiente_Fi_Anterior
        dMatrizD1(0, 0) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
        dMatrizD1(1, 0) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))
        sLabelDiseño(0) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=-0.003" & "  εt=-0.003", "Máxima resistencia axil de diseño")
        sToolTipDiseño(0) = sLabelDiseño(0)
        ' This entry uses Po. After the reversal at the end of the first sweep, it becomes the
        ' last entry of dMatrizD2.
        dMatrizAuxiliar(0, 0) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
        dMatrizAuxiliar(1, 0) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Po * 1000, 4), ""))
        dMatrizN(0, 0) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
        dMatrizN(1, 0) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Po * 1000, 4), ""))
        sLabelNominal(0) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=-0.003" & "  εt=-0.003", "Máxima resistencia axil nominal a compresión")
        sToolTipNominal(0) = sLabelNominal(0)

#End Region

        ' The trackers start at point 0. dPrMaximo_Inicial is not changed afterwards and serves
        ' both limit searches.
        dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
        dPnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Pn
        dMrMaximo_BalanceadoX = Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Mn
        dPrMaximo_BalanceadoX = Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Pn
        dPrMaximo_Inicial = Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Pn

        ' Limit search. εt rises by dDeltaEpsilonS while CoeficienteFi times Po stays above
        ' dPrMaximo_Inicial; when it drops below, the step is undone and divided by ten. The
        ' search stops when the two agree within 1e-9, or when the step falls under 1e-9, which
        ' from 0.0001 happens after about six refinements.
        Do
            Select Case iTipoSeccion
                Case 2, 5 'Rectangular
                    oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 4 'Circular
                    oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 6 'Sección en T
                    oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 8, 9 'Sección polar
                    oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
            End Select

            If Math.Abs(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Po - dPrMaximo_Inicial) < 0.000000001 OrElse dDeltaEpsilonS < 0.000000001 Then
                ' The limit is inserted as an exact sweep point. It also decides which sweep
                ' points go into dMatrizAuxiliar.
                dEdeformacionArmadura_Acero_Limite = dEdeformacionArmadura_Acero
                Exit Do
            End If

            If oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Po < dPrMaximo_Inicial Then
                dEdeformacionArmadura_Acero -= dDeltaEpsilonS
                dDeltaEpsilonS /= 10
            End If

            dEdeformacionArmadura_Acero += dDeltaEpsilonS
        Loop

        ' Reset for the main sweep, which starts one step past point 0, at εt = -0.0029, with
        ' -0.003 as the previous strain.
        dDeltaDEpsilonCu = 0.0005
        dDeltaEpsilonS = 0.0001

        dEdeformacionHormigonExtremoComprimido = -0.003
        dEdeformacionArmadura_Acero_Anterior = dEdeformacionHormigonExtremoComprimido
        dEdeformacionArmadura_Acero = dEdeformacionHormigonExtremoComprimido + dDeltaEpsilonS

        ' All three flags are raised: steel stepping is active, and neither crossing has been
        ' inserted yet.
        bFlag1 = True
        bFlag2 = True
        bFlag3 = True

        'Inicio bucle
        Do While dEdeformacionHormigonExtremoComprimido <= oMecanica_Calculo_Auxiliar.Epsilon_s_Max

            'Redondeo a la 5ta cifra decimal para evitar problemas con las muchas cifras decimales
            If Math.Round(dEdeformacionArmadura_Acero, 5) >= dEdeformacionArmadura_Acero_Limite And Not bFlagLimite Then
                ' Special strains are checked in this order: the limit (once), then the crossings
                ' of 0, fy / 200000 (once) and 0.005. A crossing means the previous strain,
                ' rounded to 5 decimals, was below the value and the current one is at or above
                ' it; the current strain is then replaced by the exact value. With fy = 420, a
                ' previous 0.0020 and a current 0.0021 become exactly 0.0021.
                dEdeformacionArmadura_Acero = dEdeformacionArmadura_Acero_Limite
                sLabel_Frm = ""
                sToolTip_Frm = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero_Limite, 6), "0.######"), "")
                bFlagLimite = True

            ElseIf oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0 AndAlso Math.Round(dEdeformacionArmadura_Acero, 5) >= 0 AndAlso Math.Round(dEdeformacionArmadura_Acero_Anterior, 5) < 0 Then
                ' Zero crossing, for example previous -0.0001 and current 0.0000. This case and
                ' the ones below apply only when the section has bars.
                dEdeformacionArmadura_Acero = 0
                sLabel_Frm = "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=0"
                sToolTip_Frm = sLabel_Frm

                'Criterio de inicio de fluencia
            ElseIf oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0 AndAlso Not bFlagFluencia AndAlso Math.Round(dEdeformacionArmadura_Acero, 5) >= oMecanica_Calculo_Auxiliar.fy / 200000 AndAlso Math.Round(dEdeformacionArmadura_Acero_Anterior, 5) < oMecanica_Calculo_Auxiliar.fy / 200000 Then
                ' The yield crossing is snapped and labelled once per sweep. bFlagFluencia keeps a
                ' later step that stays above the value from relabelling.
                dEdeformacionArmadura_Acero = oMecanica_Calculo_Auxiliar.fy / 200000
                sLabel_Frm = "εcu=-0.003  εt=εy=" & Format(Math.Round(oMecanica_Calculo_Auxiliar.fy / 200000, 5), "0.#####")
                sToolTip_Frm = sLabel_Frm
                bFlagFluencia = True

            ElseIf oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0 AndAlso Math.Round(dEdeformacionArmadura_Acero, 5) >= 0.005 AndAlso Math.Round(dEdeformacionArmadura_Acero_Anterior, 5) < 0.005 Then
                ' The crossing of 0.005 is snapped and labelled.
                dEdeformacionArmadura_Acero = 0.005
                sLabel_Frm = "εcu=-0.003  εt=0.005"
                sToolTip_Frm = sLabel_Frm

            ElseIf oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0 AndAlso dEdeformacionArmadura_Acero = 99999999 Then
                ' The strain value 99999999 is shown in the label as Double.PositiveInfinity.
                sLabel_Frm = "εcu=-0.003  εt=" & Double.PositiveInfinity
                sToolTip_Frm = sLabel_Frm

            ElseIf oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0 AndAlso dEdeformacionArmadura_Acero = oMecanica_Calculo_Auxiliar.Epsilon_s_Max AndAlso Math.Abs(dEdeformacionHormigonExtremoComprimido - oMecanica_Calculo_Auxiliar.Epsilon_s_Max) < 0.00001 Then
                ' Label for the final state: εt equal to Epsilon_s_Max, with εc within 1e-5 of it.
                sLabel_Frm = "εc=" & Format(Math.Round(oMecanica_Calculo_Auxiliar.Epsilon_s_Max, 4), "0.####") & "  εt=" & Format(Math.Round(oMecanica_Calculo_Auxiliar.Epsilon_s_Max, 5), "0.#####")
                sToolTip_Frm = sLabel_Frm

            Else
                ' Ordinary points have no visible label, only a strain tooltip. Without bars, the
                ' tooltip is empty.
                sLabel_Frm = ""
                sToolTip_Frm = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
            End If

            Select Case iTipoSeccion
                Case 2, 5 'Rectangular
                    oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 4 'Circular
                    oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 6 'Sección en T
                    oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 8, 9 'Sección polar
                    oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
            End Select

            ' A point is recorded only if Mn differs from the last recorded Mn. Otherwise only the
            ' strain history advances (see the Else).
            If oMecanica_Calculo_Auxiliar.Mn <> dMnMaximo_BalanceadoX Then

                ' Pn went from positive at the last recorded point to negative now. The Pn = 0
                ' state between them is refined, at most once per sweep.
                If oMecanica_Calculo_Auxiliar.Pn < 0 AndAlso dPnMaximo_BalanceadoX > 0 AndAlso bFlag2 Then 'Punto con Pn=0

                    dDeltaDEpsilonCu_iguales = dDeltaDEpsilonCu
                    dDeltaEpsilonS_iguales = dDeltaEpsilonS
                    dEdeformacionHormigonExtremoComprimido_iguales = dEdeformacionHormigonExtremoComprimido
                    dEdeformacionArmadura_Acero_iguales = dEdeformacionArmadura_Acero

                    ' Refinement starts from the current state, where Pn < 0. Each negative result
                    ' undoes the last step and divides it by ten, then steps forward again, so the
                    ' search creeps up from the positive side. It moves εt while bFlag1 is True
                    ' and εc otherwise, and ends when |Pn·1000| < 1e-6 or a step gets small.
                    ' Example: previous 0.0020, current 0.0021: back to 0.0020, step 0.00001, then
                    ' 0.00201, 0.00202 and so on.
                    Do
                        Select Case iTipoSeccion
                            Case 2, 5 'Rectangular
                                oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 4 'Circular
                                oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 6 'Sección en T
                                oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 8, 9 'Sección polar
                                oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                        End Select
                        Coeficiente_Fi_Anterior = oMecanica_Calculo_Auxiliar.CoeficienteFi

                        If Math.Abs(oMecanica_Calculo_Auxiliar.Pn * 1000) < 0.000001 OrElse dDeltaEpsilonS < 0.0000001 OrElse dDeltaDEpsilonCu < 0.000001 Then Exit Do
                        If oMecanica_Calculo_Auxiliar.Pn < 0 Then
                            If bFlag1 Then
                                dEdeformacionArmadura_Acero -= dDeltaEpsilonS
                                dDeltaEpsilonS /= 10
                            Else
                                dEdeformacionHormigonExtremoComprimido -= dDeltaDEpsilonCu
                                dDeltaDEpsilonCu /= 10
                            End If
                        End If

                        If bFlag1 Then
                            dEdeformacionArmadura_Acero += dDeltaEpsilonS
                        Else
                            dEdeformacionHormigonExtremoComprimido += dDeltaDEpsilonCu
                        End If
                    Loop

                    'Es Pn nulo
                    iPuntosAgregados += 1
                    ' The Pn = 0 point. Its axial coordinate is written as exactly 0 in both
                    ' curves, with the moments taken from the refined state.
                    dCDR(iPuntosAgregados) = Coeficiente_Fi_Anterior
                    dMatrizD1(0, iPuntosAgregados) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                    dMatrizD1(1, iPuntosAgregados) = 0
                    sLabelDiseño(iPuntosAgregados) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
                    sToolTipDiseño(iPuntosAgregados) = sLabelDiseño(iPuntosAgregados)
                    dMatrizN(0, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                    dMatrizN(1, iPuntosAgregados) = 0
                    sLabelNominal(iPuntosAgregados) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
                    sToolTipNominal(iPuntosAgregados) = sLabelNominal(iPuntosAgregados)
                    bFlag2 = False 'Para que no ingrese más con esta condición

                    'Copio los resultados anteriores por si se necesita repetir
                    dMnMaximo_BalanceadoX_Anterior = dMnMaximo_BalanceadoX
                    ' The trackers move to the inserted point, so the peak tests below compare the
                    ' current state against it.
                    dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                    dPnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Pn

                    dMrMaximo_BalanceadoX_Anterior = dMrMaximo_BalanceadoX
                    dMrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn
                    dPrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn

                    dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                    dEdeformacionArmadura_Acero_Anterior = dEdeformacionArmadura_Acero

                    ' Restoring the snapshot returns the sweep to the state where the crossing was
                    ' detected. The re-evaluation that follows makes the object's results match
                    ' that state again.
                    dDeltaDEpsilonCu = dDeltaDEpsilonCu_iguales
                    dDeltaEpsilonS = dDeltaEpsilonS_iguales
                    dEdeformacionHormigonExtremoComprimido = dEdeformacionHormigonExtremoComprimido_iguales
                    dEdeformacionArmadura_Acero = dEdeformacionArmadura_Acero_iguales

                    'Vuelvo a calcular la situación inicial para que al salir no tenga error en el calculo
                    Select Case iTipoSeccion
                        Case 2, 5 'Rectangular
                            oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 4 'Circular
                            oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 6 'Sección en T
                            oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 8, 9 'Sección polar
                            oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                    End Select

                ElseIf Math.Sign(oMecanica_Calculo_Auxiliar.Mn) <> Math.Sign(dMnMaximo_BalanceadoX) AndAlso Not (oMecanica_Calculo_Auxiliar.Mn = 0 OrElse dMnMaximo_BalanceadoX = 0) Then

                    ' Mn changed sign between the last recorded point and this one, and neither
                    ' value is exactly 0. The Mn = 0 state is refined, at most once per sweep.
                    If bFlag3 Then 'Punto con Mn=0

                        dDeltaDEpsilonCu_iguales = dDeltaDEpsilonCu
                        dDeltaEpsilonS_iguales = dDeltaEpsilonS
                        dEdeformacionHormigonExtremoComprimido_iguales = dEdeformacionHormigonExtremoComprimido
                        dEdeformacionArmadura_Acero_iguales = dEdeformacionArmadura_Acero

                        ' Same creeping refinement as for Pn, this time targeting Mn. While Mn
                        ' keeps the old sign, dMnMaximo_BalanceadoX follows it, so each sign test
                        ' compares with the latest value of that sign.
                        Do
                            Select Case iTipoSeccion
                                Case 2, 5 'Rectangular
                                    oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                                Case 4 'Circular
                                    oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                                Case 6 'Sección en T
                                    oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                                Case 8, 9 'Sección polar
                                    oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                            End Select
                            Coeficiente_Fi_Anterior = oMecanica_Calculo_Auxiliar.CoeficienteFi

                            If Math.Abs(oMecanica_Calculo_Auxiliar.Mn * 1000) < 0.000001 OrElse dDeltaEpsilonS < 0.0000001 OrElse dDeltaDEpsilonCu < 0.000001 Then Exit Do
                            If Math.Sign(oMecanica_Calculo_Auxiliar.Mn) <> Math.Sign(dMnMaximo_BalanceadoX) Then
                                If bFlag1 Then
                                    dEdeformacionArmadura_Acero -= dDeltaEpsilonS
                                    dDeltaEpsilonS /= 10
                                Else
                                    dEdeformacionHormigonExtremoComprimido -= dDeltaDEpsilonCu
                                    dDeltaDEpsilonCu /= 10
                                End If
                            Else
                                dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                            End If
                            If bFlag1 Then
                                dEdeformacionArmadura_Acero += dDeltaEpsilonS
                            Else
                                dEdeformacionHormigonExtremoComprimido += dDeltaDEpsilonCu
                            End If
                        Loop

                        ' The Mn = 0 point. Its moment is written as exactly 0; the design axial
                        ' value is CoeficienteFi times Pn, while the nominal one uses Po.
                        iPuntosAgregados += 1
                        dCDR(iPuntosAgregados) = Coeficiente_Fi_Anterior
                        dMatrizD1(0, iPuntosAgregados) = 0
                        dMatrizD1(1, iPuntosAgregados) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))
                        sLabelDiseño(iPuntosAgregados) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
                        sToolTipDiseño(iPuntosAgregados) = sLabelDiseño(iPuntosAgregados)
                        dMatrizN(0, iPuntosAgregados) = 0
                        dMatrizN(1, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Po * 1000, 4), ""))
                        sLabelNominal(iPuntosAgregados) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
                        sToolTipNominal(iPuntosAgregados) = sLabelNominal(iPuntosAgregados)
                        ' Blocks a second Mn = 0 insertion in this sweep.
                        bFlag3 = False

                        'Copio los resultados anteriores por si se necesita repetir
                        dMnMaximo_BalanceadoX_Anterior = dMnMaximo_BalanceadoX
                        dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                        dPnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Pn

                        dMrMaximo_BalanceadoX_Anterior = dMrMaximo_BalanceadoX
                        dMrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn
                        dPrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn

                        dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                        dEdeformacionArmadura_Acero_Anterior = dEdeformacionArmadura_Acero

                        dDeltaDEpsilonCu = dDeltaDEpsilonCu_iguales
                        dDeltaEpsilonS = dDeltaEpsilonS_iguales
                        dEdeformacionHormigonExtremoComprimido = dEdeformacionHormigonExtremoComprimido_iguales
                        dEdeformacionArmadura_Acero = dEdeformacionArmadura_Acero_iguales

                        'Vuelvo a calcular la situación inicial para que al salir no tenga error en el calculo
                        Select Case iTipoSeccion
                            Case 2, 5 'Rectangular
                                oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 4 'Circular
                                oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 6 'Sección en T
                                oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 8, 9 'Sección polar
                                oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                        End Select

                    End If

                End If

                'Para escribir los puntos de máxima resistencia nominal
                If Not bCortesGrafico AndAlso
                   Math.Sign(Math.Round(dMnMaximo_BalanceadoX - dMnMaximo_BalanceadoX_Anterior, 5)) <> Math.Sign(oMecanica_Calculo_Auxiliar.Mn - dMnMaximo_BalanceadoX) AndAlso
                   dMnMaximo_BalanceadoX_Anterior <> oMecanica_Calculo_Auxiliar.Mn AndAlso
                   Math.Abs(dMnMaximo_BalanceadoX - dMnMaximo_BalanceadoX_Anterior) > 0.00001 Then

                    ' Nominal peak test (the condition above): the last change in Mn, rounded to 5
                    ' decimals, has a different sign from the change to the current Mn, and it
                    ' exceeded 1e-5. For recorded Mn of 10 then 12 and a current 11, the changes
                    ' are +2 against -1, so a peak lies between them. DiagramaInteracciónMaximo
                    ' receives the last three steel strains, and its result is the strain used for
                    ' the re-evaluation.
                    dDeltaYG = DiagramaInteracciónMaximo(True, oMecanica_Calculo_Auxiliar, iTipoSeccion, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero, dEdeformacionArmadura_Acero_Anterior, dEdeformacionArmadura_Acero_Anterior2, fAnguloLambda)

                    Select Case iTipoSeccion
                        Case 2, 5 'Rectangular
                            oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 4 'Circular
                            oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 6 'Sección en T
                            oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 8, 9 'Sección polar
                            oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dDeltaYG, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                    End Select

                    ' Only one nominal peak is inserted in the first sweep.
                    bCortesGrafico = True

                    'Vuelvo a chequear si se trata de uno de los puntos "esquina"
                    If Math.Abs(oMecanica_Calculo_Auxiliar.Mn - dMnMaximo_BalanceadoX) < 0.000001 Then 'Mn máximo
                        ' A re-evaluated Mn within 1e-6 of the last recorded Mn means the peak is
                        ' that point, so its labels get the peak text. Without bars, the design
                        ' label is tagged as well and the design peak test is switched off.
                        If oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) = 0 Then
                            sLabelDiseño(iPuntosAgregados) &= IIf(sLabelDiseño(iPuntosAgregados) <> "", vbCrLf, "") & ChrW(934) & "Mn máximo"
                            sToolTipDiseño(iPuntosAgregados) = sLabelDiseño(iPuntosAgregados)
                            bCortesGrafico_apoyo = True
                        End If
                        sLabelNominal(iPuntosAgregados) &= IIf(sLabelNominal(iPuntosAgregados) <> "", vbCrLf, "") & "Mn máximo"
                        sToolTipNominal(iPuntosAgregados) = sLabelNominal(iPuntosAgregados)
                    Else 'Es uno de los puntos "esquina"
                        ' Otherwise the peak becomes a new point. If the last recorded Pn is below
                        ' the peak's Pn, the last point is copied one slot ahead and the peak
                        ' overwrites its old slot; the extra increment further down then steps
                        ' past the copy. With the last point at k, the result is peak at k, old
                        ' last point at k+1 and current point at k+2. In the other case the peak
                        ' goes to k+1 and the trackers move to it.
                        iPuntosAgregados += 1
                        If dPnMaximo_BalanceadoX < oMecanica_Calculo_Auxiliar.Pn Then 'Si el Pn anterior es menor que el actual
                            dMnMaximo_BalanceadoX_Anterior = oMecanica_Calculo_Auxiliar.Mn
                            dEdeformacionArmadura_Acero_Anterior2 = dDeltaYG
                            dCDR(iPuntosAgregados) = dCDR(iPuntosAgregados - 1)
                            dMatrizD1(0, iPuntosAgregados) = dMatrizD1(0, iPuntosAgregados - 1)
                            dMatrizD1(1, iPuntosAgregados) = dMatrizD1(1, iPuntosAgregados - 1)
                            sLabelDiseño(iPuntosAgregados) = sLabelDiseño(iPuntosAgregados - 1)
                            sToolTipDiseño(iPuntosAgregados) = sToolTipDiseño(iPuntosAgregados - 1)
                            dMatrizN(0, iPuntosAgregados) = dMatrizN(0, iPuntosAgregados - 1)
                            dMatrizN(1, iPuntosAgregados) = dMatrizN(1, iPuntosAgregados - 1)
                            sLabelNominal(iPuntosAgregados) = sLabelNominal(iPuntosAgregados - 1)
                            sToolTipNominal(iPuntosAgregados) = sToolTipNominal(iPuntosAgregados - 1)
                            iPuntosAgregados -= 1
                        Else 'Si el Pn anterior es mayor que el actual
                            dMnMaximo_BalanceadoX_Anterior = dMnMaximo_BalanceadoX
                            dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                            dPnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Pn
                            dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                            dEdeformacionArmadura_Acero_Anterior = dDeltaYG
                        End If

                        ' The peak's values come from the object evaluated at dDeltaYG. When the
                        ' section has bars, its design entry carries only a strain tooltip.
                        dCDR(iPuntosAgregados) = oMecanica_Calculo_Auxiliar.CoeficienteFi
                        dMatrizD1(0, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                        dMatrizD1(1, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))

                        If oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) = 0 Then
                            sLabelDiseño(iPuntosAgregados) = "ΦMn máximo"
                            sToolTipDiseño(iPuntosAgregados) = sLabelDiseño(iPuntosAgregados)
                            bCortesGrafico_apoyo = True
                        Else
                            sLabelDiseño(iPuntosAgregados) = ""
                            sToolTipDiseño(iPuntosAgregados) = "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dDeltaYG, 6), "0.######")
                        End If

                        dMatrizN(0, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                        dMatrizN(1, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))
                        sLabelNominal(iPuntosAgregados) = "Mn máximo"
                        sToolTipNominal(iPuntosAgregados) = sLabelNominal(iPuntosAgregados)

                        If dPnMaximo_BalanceadoX < oMecanica_Calculo_Auxiliar.Pn Then
                            iPuntosAgregados += 1 'Para que no quede nulo la siguiente vuelta en el arreglo
                        End If
                    End If

                    ' The object still holds the peak state, and the point recorded below reads
                    ' it, so the section is evaluated again at the sweep's current strains.
                    Select Case iTipoSeccion
                        Case 2, 5 'Rectangular
                            oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 4 'Circular
                            oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 6 'Sección en T
                            oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 8, 9 'Sección polar
                            oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                    End Select
                End If

                'Para escribir los puntos de máxima resistencia de diseño
                If Not bCortesGrafico_apoyo AndAlso
                   Math.Sign(Math.Round(dMrMaximo_BalanceadoX - dMrMaximo_BalanceadoX_Anterior, 5)) <> Math.Sign(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn - dMrMaximo_BalanceadoX) AndAlso
                   dMrMaximo_BalanceadoX_Anterior <> oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn AndAlso
                   Math.Abs(dMrMaximo_BalanceadoX - dMrMaximo_BalanceadoX_Anterior) > 0.000001 Then

                    ' Design peak test, the same scheme applied to CoeficienteFi times Mn with a
                    ' 1e-6 threshold. It is skipped once a bar-less section has flagged its peak
                    ' in the nominal test.
                    dDeltaYG = DiagramaInteracciónMaximo(False, oMecanica_Calculo_Auxiliar, iTipoSeccion, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero, dEdeformacionArmadura_Acero_Anterior, dEdeformacionArmadura_Acero_Anterior2, fAnguloLambda)

                    Select Case iTipoSeccion
                        Case 2, 5 'Rectangular
                            oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 4 'Circular
                            oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 6 'Sección en T
                            oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 8, 9 'Sección polar
                            oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dDeltaYG, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                    End Select

                    ' Only one design peak is inserted in the first sweep.
                    bCortesGrafico_apoyo = True

                    'Vuelvo a chequear si se trata de uno de los puntos "esquina"
                    If Math.Abs(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn - dMrMaximo_BalanceadoX) < 0.000001 Then 'Mn máximo reducido
                        ' The design peak coincides with the last recorded point, so the ΦMn
                        ' máximo text is appended to that point's label and tooltip.
                        sLabelDiseño(iPuntosAgregados) &= IIf(sLabelDiseño(iPuntosAgregados) <> "", vbCrLf, "") & ChrW(934) & "Mn máximo"
                        sToolTipDiseño(iPuntosAgregados) &= "  ΦMn máximo"
                    Else 'Es uno de los puntos "esquina"
                        ' Same corner insertion as for the nominal peak, decided on CoeficienteFi
                        ' times Pn. The inserted point gets ΦMn máximo as its design label and an
                        ' empty nominal label.
                        iPuntosAgregados += 1
                        If dPrMaximo_BalanceadoX < oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn Then 'Si el Pn anterior es menor que el actual
                            dMnMaximo_BalanceadoX_Anterior = oMecanica_Calculo_Auxiliar.Mn
                            dMrMaximo_BalanceadoX_Anterior = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn
                            dEdeformacionArmadura_Acero_Anterior2 = dDeltaYG
                            dCDR(iPuntosAgregados) = dCDR(iPuntosAgregados - 1)
                            dMatrizD1(0, iPuntosAgregados) = dMatrizD1(0, iPuntosAgregados - 1)
                            dMatrizD1(1, iPuntosAgregados) = dMatrizD1(1, iPuntosAgregados - 1)
                            sLabelDiseño(iPuntosAgregados) = sLabelDiseño(iPuntosAgregados - 1)
                            sToolTipDiseño(iPuntosAgregados) = sToolTipDiseño(iPuntosAgregados - 1)
                            dMatrizN(0, iPuntosAgregados) = dMatrizN(0, iPuntosAgregados - 1)
                            dMatrizN(1, iPuntosAgregados) = dMatrizN(1, iPuntosAgregados - 1)
                            sLabelNominal(iPuntosAgregados) = sLabelNominal(iPuntosAgregados - 1)
                            sToolTipNominal(iPuntosAgregados) = sToolTipNominal(iPuntosAgregados - 1)
                            iPuntosAgregados -= 1
                        Else 'Si el Pn anterior es mayor que el actual
                            dMnMaximo_BalanceadoX_Anterior = dMnMaximo_BalanceadoX
                            dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                            dPnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Pn
                            dMrMaximo_BalanceadoX_Anterior = dMrMaximo_BalanceadoX
                            dMrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn
                            dPrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn
                            dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                            dEdeformacionArmadura_Acero_Anterior = dDeltaYG
                        End If

                        dCDR(iPuntosAgregados) = oMecanica_Calculo_Auxiliar.CoeficienteFi
                        dMatrizD1(0, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                        dMatrizD1(1, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))
                        sLabelDiseño(iPuntosAgregados) = "ΦMn máximo"
                        sToolTipDiseño(iPuntosAgregados) = "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dDeltaYG, 6), "0.######") & "  ΦMn máximo"
                        dMatrizN(0, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                        dMatrizN(1, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))
                        sLabelNominal(iPuntosAgregados) = ""
                        sToolTipNominal(iPuntosAgregados) = sLabel_Frm

                        If dPrMaximo_BalanceadoX < oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn Then
                            iPuntosAgregados += 1 'Para que no quede nulo la siguiente vuelta en el arreglo
                        End If
                    End If

                    Select Case iTipoSeccion
                        Case 2, 5 'Rectangular
                            oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 4 'Circular
                            oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 6 'Sección en T
                            oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 8, 9 'Sección polar
                            oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                    End Select

                End If

                ' The current point is appended. Its nominal axial value uses Po rather than Pn.
                iPuntosAgregados += 1

                Coeficiente_Fi_Anterior = oMecanica_Calculo_Auxiliar.CoeficienteFi

                dCDR(iPuntosAgregados) = Coeficiente_Fi_Anterior
                dMatrizD1(0, iPuntosAgregados) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                dMatrizD1(1, iPuntosAgregados) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))
                sLabelDiseño(iPuntosAgregados) = sLabel_Frm
                sToolTipDiseño(iPuntosAgregados) = sToolTip_Frm
                dMatrizN(0, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                dMatrizN(1, iPuntosAgregados) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Po * 1000, 4), "")) 'Si estaba en flexión simple como no tiene Pn define el Po como si estuviera comprimido
                sLabelNominal(iPuntosAgregados) = sLabel_Frm
                sToolTipNominal(iPuntosAgregados) = sToolTip_Frm

                ' Points with εt up to the limit also go into dMatrizAuxiliar, starting at index 1
                ' because index 0 holds point 0.
                If dEdeformacionArmadura_Acero <= dEdeformacionArmadura_Acero_Limite Then
                    iPuntos_GraficarMn_1 = iPuntos_GraficarMn_1 + 1
                    dMatrizAuxiliar(0, iPuntos_GraficarMn_1) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                    dMatrizAuxiliar(1, iPuntos_GraficarMn_1) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Po * 1000, 4), ""))
                    sLabelAuxiliar(iPuntos_GraficarMn_1) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=-0.003  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
                End If

                ' The trackers shift: the recorded point becomes the last one, and its strain
                ' joins the history.
                dMnMaximo_BalanceadoX_Anterior = dMnMaximo_BalanceadoX
                dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                dPnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Pn
                dMrMaximo_BalanceadoX_Anterior = dMrMaximo_BalanceadoX
                dMrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn
                dPrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn
                dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                dEdeformacionArmadura_Acero_Anterior = dEdeformacionArmadura_Acero
            Else
                ' Mn did not change, so nothing is recorded, but the history still advances so the
                ' crossing tests see the strain just evaluated.
                dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                dEdeformacionArmadura_Acero_Anterior = dEdeformacionArmadura_Acero
            End If

            ' Next steel strain, snapped to a 0.0001 grid: Floor((εt + 1.001·step)·10000)/10000.
            ' The factor 1.001 keeps a floating error just under a grid line from costing a whole
            ' step. After a snap to 0.00207, the sum 0.0021701 gives 0.0021, back on the grid;
            ' with a step of 0.01, 0.01 gives 0.02.
            If dEdeformacionArmadura_Acero < oMecanica_Calculo_Auxiliar.Epsilon_s_Max Then
                dEdeformacionArmadura_Acero = Math.Floor((dEdeformacionArmadura_Acero + 1.001 * dDeltaEpsilonS) * 10000) / 10000

                ' Beyond Epsilon_s_Max or 0.1, the strain is clamped to Epsilon_s_Max and bFlag1
                ' is cleared, so later refinements move εc instead.
                If dEdeformacionArmadura_Acero > oMecanica_Calculo_Auxiliar.Epsilon_s_Max OrElse dEdeformacionArmadura_Acero > 0.1 Then
                    dEdeformacionArmadura_Acero = oMecanica_Calculo_Auxiliar.Epsilon_s_Max
                    bFlag1 = False
                ElseIf dEdeformacionArmadura_Acero >= 0.01 Then
                    ' From 0.01 onward, that value is the step for εt.
                    dDeltaEpsilonS = 0.01
                End If

            Else

                ' With εt at Epsilon_s_Max, εc is stepped instead. A steel strain of 99999999 ends
                ' the sweep at this point.
                If dEdeformacionArmadura_Acero = 99999999 Then Exit Do
                ' εc rises by 0.0005, rounded to 5 decimals, until it reaches 0.005, which takes
                ' sixteen steps from -0.003; it then jumps to Epsilon_s_Max. At Epsilon_s_Max it
                ' gets 0.1 added, which ends the loop; this loop's bound is <=, so the state at
                ' Epsilon_s_Max itself is evaluated.
                If dEdeformacionHormigonExtremoComprimido < 0.005 Then
                    dEdeformacionHormigonExtremoComprimido = Math.Round(dEdeformacionHormigonExtremoComprimido + dDeltaDEpsilonCu, 5)
                Else
                    If Math.Abs(dEdeformacionHormigonExtremoComprimido - oMecanica_Calculo_Auxiliar.Epsilon_s_Max) < 0.000001 Then
                        dEdeformacionHormigonExtremoComprimido += 0.1
                    Else
                        dEdeformacionHormigonExtremoComprimido = oMecanica_Calculo_Auxiliar.Epsilon_s_Max
                    End If
                End If
            End If

        Loop

        'Ordeno el arreglo para que estén los puntos igual que en la teoría
        For i = 0 To iPuntos_GraficarMn_1
            ' Reversal: index i of dMatrizAuxiliar goes to iPuntos_GraficarMn_1 - i. With entries
            ' 0 to 2, entries 0 and 2 swap and 1 stays, so point 0 ends up last. The staged labels
            ' become tooltips.
            dMatrizD2(0, iPuntos_GraficarMn_1 - i) = dMatrizAuxiliar(0, i)
            dMatrizD2(1, iPuntos_GraficarMn_1 - i) = dMatrizAuxiliar(1, i)
            sToolTipDiseño2(iPuntos_GraficarMn_1 - i) = sLabelAuxiliar(i)
        Next i

        ' Only this last entry, point 0, gets a visible label in sLabelDiseño2.
        sLabelDiseño2(iPuntos_GraficarMn_1) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=-0.003  εt=-0.003", "Máxima resistencia axil de diseño (sin reducir)")
        sToolTipDiseño2(iPuntos_GraficarMn_1) = sLabelDiseño2(iPuntos_GraficarMn_1)

        ' Marks the end of the first half so that the mirrored points are appended after it.
        iPuntos_GraficarMn_2 = iPuntos_GraficarMn_1

        'Sección espejada para la otra mitad del diagrama
        Select Case iTipoSeccion

            ' Circular: the layout is rebuilt with the last argument True and the bar arrays are
            ' reread. Types 2, 8 and 9 match no branch here and keep their geometry for the
            ' mirrored sweep.
            Case 4 ' Circular

                dAreasBarras(0) = mcCalcula_F.Seccion_Circular_Armaduras(dDiametros(0) / 2, iBarrasCantidadTotales(0), mcCalcula_F.ArmaduraTotal / iBarrasCantidadTotales(0), mf_D1s, miCircularEsquemaArmado_F, True)
                oMecanica_Calculo_Auxiliar.Barra_X = mcCalcula_F.Barra_X
                oMecanica_Calculo_Auxiliar.Barra_Y = mcCalcula_F.Barra_Y
                oMecanica_Calculo_Auxiliar.Barra_Area = mcCalcula_F.Barra_Area

            ' Oblique: the bar y coordinates are negated in the cloned arrays and the most and
            ' least tensioned indices are swapped. The real most tensioned index keeps its
            ' original value.
            Case 5 ' Oblicua

                For i = 0 To iBarrasCantidadTotales(0) - 1
                    dBarrasY(i, 0) = -dBarrasY(i, 0)
                Next
                oMecanica_Calculo_Auxiliar.Barra_X = dBarrasX
                oMecanica_Calculo_Auxiliar.Barra_Y = dBarrasY
                oMecanica_Calculo_Auxiliar.Barra_Area = dBarrasAreas
                oMecanica_Calculo_Auxiliar.Barra_Mas_Traccionada = iBarraMenosTraccionada
                oMecanica_Calculo_Auxiliar.Barra_Mas_Traccionada_Real = iBarraMásTraccionadaReal
                oMecanica_Calculo_Auxiliar.Barra_Menos_Traccionada = iBarraMásTraccionada

            ' T: same flip and swap, plus the section parameters reflected against txtH_V. With
            ' txtH_V = 60 and txtHf_V = 10, Hf becomes 50, and Bw and B take each other's text
            ' box.
            Case 6 ' T
                For i = 0 To iBarrasCantidadTotales(0) - 1
                    dBarrasY(i, 0) = -dBarrasY(i, 0)
                Next
                oMecanica_Calculo_Auxiliar.Barra_X = dBarrasX
                oMecanica_Calculo_Auxiliar.Barra_Y = dBarrasY
                oMecanica_Calculo_Auxiliar.Barra_Area = dBarrasAreas
                oMecanica_Calculo_Auxiliar.Barra_Mas_Traccionada = iBarraMenosTraccionada
                oMecanica_Calculo_Auxiliar.Barra_Menos_Traccionada = iBarraMásTraccionada

                'Parámetros de la sección invertida
                oMecanica_Calculo_Auxiliar.Yg = Val(txtH_V.Text) - oMecanica_Calculo_Auxiliar.Yg
                oMecanica_Calculo_Auxiliar.Bw = Val(txtB_V.Text)
                oMecanica_Calculo_Auxiliar.B = Val(txtBw_V.Text)
                oMecanica_Calculo_Auxiliar.Hf = Val(txtH_V.Text) - Val(txtHf_V.Text)

        End Select

        ' Inicio runs again because the geometry has just changed.
        oMecanica_Calculo_Auxiliar.Inicio()

        dEdeformacionHormigonExtremoComprimido = -0.003
        dEdeformacionArmadura_Acero = dEdeformacionHormigonExtremoComprimido
        dDeltaDEpsilonCu = 0.0005
        dDeltaEpsilonS = 0.0001

        bFlag2 = True
        bFlag3 = True

        ' Same limit search on the mirrored section, still measured against the first half's
        ' dPrMaximo_Inicial.
        Do
            Select Case iTipoSeccion
                Case 2, 5 'Rectangular
                    oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 4 'Circular
                    oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 6 'Sección en T
                    oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 8, 9 'Sección polar
                    oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
            End Select

            If Math.Abs(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Po - dPrMaximo_Inicial) < 0.000000001 OrElse dDeltaEpsilonS < 0.000000001 Then
                dEdeformacionArmadura_Acero_Limite_Espejo = dEdeformacionArmadura_Acero
                Exit Do
            End If

            If oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Po < dPrMaximo_Inicial Then
                dEdeformacionArmadura_Acero -= dDeltaEpsilonS
                dDeltaEpsilonS /= 10
            End If

            dEdeformacionArmadura_Acero += dDeltaEpsilonS
        Loop

        dDeltaDEpsilonCu = 0.0005
        dDeltaEpsilonS = 0.0001

        dEdeformacionHormigonExtremoComprimido = -0.003
        ' Unlike the first sweep, the previous strain starts equal to the first step strain,
        ' -0.0029.
        dEdeformacionArmadura_Acero = dEdeformacionHormigonExtremoComprimido + dDeltaEpsilonS
        dEdeformacionArmadura_Acero_Anterior = dEdeformacionArmadura_Acero

        ' The trackers are seeded from point 0 with the moment sign flipped and the 1000 scaling
        ' undone: a stored 1234.5 gives -1.2345. Previous and current values are equal, so the
        ' first peak test fails its minimum-difference check.
        dMnMaximo_BalanceadoX = -dMatrizN(0, 0) / 1000
        dPnMaximo_BalanceadoX = dMatrizN(1, 0) / 1000
        dMrMaximo_BalanceadoX = -dMatrizD1(0, 0) / 1000
        dPrMaximo_BalanceadoX = dMatrizD1(1, 0) / 1000
        dMnMaximo_BalanceadoX_Anterior = dMnMaximo_BalanceadoX
        dMrMaximo_BalanceadoX_Anterior = dMrMaximo_BalanceadoX
        ' Anterior2 holds -999999999 until the first mirrored point is recorded.
        dEdeformacionArmadura_Acero_Anterior2 = -999999999

        ' iPuntos_GraficarMn_1 restarts at 0 because the first half is already in dMatrizD2.
        ' dMatrizAuxiliar is refilled from index 1, while index 0 still holds point 0.
        bFlag1 = True
        iPuntos_GraficarMn_1 = 0
        bFlagLimite = False
        bFlagFluencia = False

        ' The bound is < here, so εc = Epsilon_s_Max is not evaluated in this sweep. The special
        ' strains follow the first sweep's order, without the two final-state labels.
        Do While dEdeformacionHormigonExtremoComprimido < oMecanica_Calculo_Auxiliar.Epsilon_s_Max

            'Redondeo a la 5ta cifra decimal para evitar problemas con las muchas cifras decimales
            If Math.Round(dEdeformacionArmadura_Acero, 5) >= dEdeformacionArmadura_Acero_Limite_Espejo And Not bFlagLimite Then
                dEdeformacionArmadura_Acero = dEdeformacionArmadura_Acero_Limite_Espejo
                sLabel_Frm = ""
                sToolTip_Frm = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero_Limite_Espejo, 6), "0.######"), "")
                bFlagLimite = True
            ElseIf oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0 AndAlso Math.Round(dEdeformacionArmadura_Acero, 5) >= 0 AndAlso Math.Round(dEdeformacionArmadura_Acero_Anterior, 5) < 0 Then
                dEdeformacionArmadura_Acero = 0
                sLabel_Frm = "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=0"
                sToolTip_Frm = sLabel_Frm
            ElseIf oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0 AndAlso Not bFlagFluencia AndAlso Math.Round(dEdeformacionArmadura_Acero, 5) >= oMecanica_Calculo_Auxiliar.fy / 200000 AndAlso Math.Round(dEdeformacionArmadura_Acero_Anterior, 5) < oMecanica_Calculo_Auxiliar.fy / 200000 Then
                dEdeformacionArmadura_Acero = oMecanica_Calculo_Auxiliar.fy / 200000
                sLabel_Frm = "εcu=-0.003  εt=εy=" & Format(Math.Round(oMecanica_Calculo_Auxiliar.fy / 200000, 5), "0.#####") 'Fluencia
                sToolTip_Frm = sLabel_Frm
                bFlagFluencia = True
            ElseIf oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0 AndAlso Math.Round(dEdeformacionArmadura_Acero, 5) >= 0.005 AndAlso Math.Round(dEdeformacionArmadura_Acero_Anterior, 5) < 0.005 Then
                dEdeformacionArmadura_Acero = 0.005
                sLabel_Frm = "εcu=-0.003  εt=0.005"
                sToolTip_Frm = sLabel_Frm
            Else
                sLabel_Frm = ""
                sToolTip_Frm = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
            End If

            Select Case iTipoSeccion
                Case 2, 5 'Rectangular
                    oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 4 'Circular
                    oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 6 'Sección en T
                    oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                Case 8, 9 'Sección polar
                    oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
            End Select

            ' Same recording logic as the first sweep, but writing into dMatrizD3, dMatrizN2 and
            ' dCDR2, whose indices stop at 250.
            If oMecanica_Calculo_Auxiliar.Mn <> dMnMaximo_BalanceadoX Then

                ' Pn = 0 crossing for the mirrored sweep, guarded by the bFlag2 that was reset
                ' before this sweep.
                If oMecanica_Calculo_Auxiliar.Pn < 0 AndAlso dPnMaximo_BalanceadoX > 0 AndAlso bFlag2 Then 'Punto con Pn=0

                    dDeltaDEpsilonCu_iguales = dDeltaDEpsilonCu
                    dDeltaEpsilonS_iguales = dDeltaEpsilonS
                    dEdeformacionHormigonExtremoComprimido_iguales = dEdeformacionHormigonExtremoComprimido
                    dEdeformacionArmadura_Acero_iguales = dEdeformacionArmadura_Acero

                    Do
                        Select Case iTipoSeccion
                            Case 2, 5 'Rectangular
                                oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 4 'Circular
                                oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 6 'Sección en T
                                oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 8, 9 'Sección polar
                                oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                        End Select
                        Coeficiente_Fi_Anterior = oMecanica_Calculo_Auxiliar.CoeficienteFi

                        If Math.Abs(oMecanica_Calculo_Auxiliar.Pn * 1000) < 0.000001 OrElse dDeltaEpsilonS < 0.0000001 OrElse dDeltaDEpsilonCu < 0.000001 Then Exit Do
                        If oMecanica_Calculo_Auxiliar.Pn < 0 Then
                            If bFlag1 Then
                                dEdeformacionArmadura_Acero -= dDeltaEpsilonS
                                dDeltaEpsilonS /= 10
                            Else
                                dEdeformacionHormigonExtremoComprimido -= dDeltaDEpsilonCu
                                dDeltaDEpsilonCu /= 10
                            End If
                        End If

                        If bFlag1 Then
                            dEdeformacionArmadura_Acero += dDeltaEpsilonS
                        Else
                            dEdeformacionHormigonExtremoComprimido += dDeltaDEpsilonCu
                        End If
                    Loop

                    'Es Pn nulo
                    iPuntosAgregados_2 += 1
                    ' Mirrored Pn = 0 point: its axial coordinate is exactly 0, and its moment is
                    ' negated later when the point is appended.
                    dCDR2(iPuntosAgregados_2) = Coeficiente_Fi_Anterior
                    dMatrizD3(0, iPuntosAgregados_2) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                    dMatrizD3(1, iPuntosAgregados_2) = 0
                    sLabelDiseño3(iPuntosAgregados_2) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
                    sToolTipDiseño3(iPuntosAgregados_2) = sLabelDiseño3(iPuntosAgregados_2)
                    dMatrizN2(0, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                    dMatrizN2(1, iPuntosAgregados_2) = 0
                    sLabelNominal2(iPuntosAgregados_2) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
                    sToolTipNominal2(iPuntosAgregados_2) = sLabelNominal2(iPuntosAgregados_2)
                    bFlag2 = False 'Para que no ingrese más con esta condición

                    'Copio los resultados anteriores por si se necesita repetir
                    dMnMaximo_BalanceadoX_Anterior = dMnMaximo_BalanceadoX
                    dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                    dPnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Pn

                    dMrMaximo_BalanceadoX_Anterior = dMrMaximo_BalanceadoX
                    dMrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn
                    dPrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn

                    dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                    dEdeformacionArmadura_Acero_Anterior = dEdeformacionArmadura_Acero

                    'Vuelvo a calcular la situación inicial para que al salir no tenga error en el calculo
                    dDeltaDEpsilonCu = dDeltaDEpsilonCu_iguales
                    dDeltaEpsilonS = dDeltaEpsilonS_iguales
                    dEdeformacionHormigonExtremoComprimido = dEdeformacionHormigonExtremoComprimido_iguales
                    dEdeformacionArmadura_Acero = dEdeformacionArmadura_Acero_iguales

                    Select Case iTipoSeccion
                        Case 2, 5 'Rectangular
                            oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 4 'Circular
                            oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 6 'Sección en T
                            oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 8, 9 'Sección polar
                            oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                    End Select

                ElseIf Math.Sign(oMecanica_Calculo_Auxiliar.Mn) <> Math.Sign(dMnMaximo_BalanceadoX) AndAlso Not (oMecanica_Calculo_Auxiliar.Mn = 0 OrElse dMnMaximo_BalanceadoX = 0) Then

                    ' Mn = 0 crossing for the mirrored sweep, at most once.
                    If bFlag3 Then 'Punto con Mn=0

                        dDeltaDEpsilonCu_iguales = dDeltaDEpsilonCu
                        dDeltaEpsilonS_iguales = dDeltaEpsilonS
                        dEdeformacionHormigonExtremoComprimido_iguales = dEdeformacionHormigonExtremoComprimido
                        dEdeformacionArmadura_Acero_iguales = dEdeformacionArmadura_Acero

                        Do
                            Select Case iTipoSeccion
                                Case 2, 5 'Rectangular
                                    oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                                Case 4 'Circular
                                    oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                                Case 6 'Sección en T
                                    oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                                Case 8, 9 'Sección polar
                                    oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                            End Select
                            Coeficiente_Fi_Anterior = oMecanica_Calculo_Auxiliar.CoeficienteFi

                            If Math.Abs(oMecanica_Calculo_Auxiliar.Mn * 1000) < 0.000001 OrElse dDeltaEpsilonS < 0.0000001 OrElse dDeltaDEpsilonCu < 0.000001 Then Exit Do
                            If Math.Sign(oMecanica_Calculo_Auxiliar.Mn) <> Math.Sign(dMnMaximo_BalanceadoX) Then
                                If bFlag1 Then
                                    dEdeformacionArmadura_Acero -= dDeltaEpsilonS
                                    dDeltaEpsilonS /= 10
                                Else
                                    dEdeformacionHormigonExtremoComprimido -= dDeltaDEpsilonCu
                                    dDeltaDEpsilonCu /= 10
                                End If
                            Else
                                dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                            End If
                            If bFlag1 Then
                                dEdeformacionArmadura_Acero += dDeltaEpsilonS
                            Else
                                dEdeformacionHormigonExtremoComprimido += dDeltaDEpsilonCu
                            End If
                        Loop

                        iPuntosAgregados_2 += 1
                        dCDR2(iPuntosAgregados_2) = Coeficiente_Fi_Anterior
                        dMatrizD3(0, iPuntosAgregados_2) = 0
                        dMatrizD3(1, iPuntosAgregados_2) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))
                        sLabelDiseño3(iPuntosAgregados_2) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
                        sToolTipDiseño3(iPuntosAgregados_2) = sLabelDiseño3(iPuntosAgregados_2)
                        dMatrizN2(0, iPuntosAgregados_2) = 0
                        dMatrizN2(1, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Po * 1000, 4), ""))
                        sLabelNominal2(iPuntosAgregados_2) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
                        sToolTipNominal2(iPuntosAgregados_2) = sLabelNominal2(iPuntosAgregados_2)
                        bFlag3 = False

                        'Copio los resultados anteriores por si se necesita repetir
                        dMnMaximo_BalanceadoX_Anterior = dMnMaximo_BalanceadoX
                        dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                        dPnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Pn

                        dMrMaximo_BalanceadoX_Anterior = dMrMaximo_BalanceadoX
                        dMrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn
                        dPrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn

                        dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                        dEdeformacionArmadura_Acero_Anterior = dEdeformacionArmadura_Acero

                        'Vuelvo a calcular la situación inicial para que al salir no tenga error en el calculo
                        dDeltaDEpsilonCu = dDeltaDEpsilonCu_iguales
                        dDeltaEpsilonS = dDeltaEpsilonS_iguales
                        dEdeformacionHormigonExtremoComprimido = dEdeformacionHormigonExtremoComprimido_iguales
                        dEdeformacionArmadura_Acero = dEdeformacionArmadura_Acero_iguales

                        Select Case iTipoSeccion
                            Case 2, 5 'Rectangular
                                oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 4 'Circular
                                oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 6 'Sección en T
                                oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                            Case 8, 9 'Sección polar
                                oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                        End Select

                    End If

                End If

                'Para escribir los puntos de mínima resistencia nominal
                If Not bCortesGrafico_2 AndAlso
                   Math.Sign(Math.Round(dMnMaximo_BalanceadoX - dMnMaximo_BalanceadoX_Anterior, 5)) <> Math.Sign(oMecanica_Calculo_Auxiliar.Mn - dMnMaximo_BalanceadoX) AndAlso
                   dMnMaximo_BalanceadoX_Anterior <> -oMecanica_Calculo_Auxiliar.Mn AndAlso
                   Math.Abs(dMnMaximo_BalanceadoX - dMnMaximo_BalanceadoX_Anterior) > 0.00001 Then

                    ' Peak test for the mirrored sweep; the points it inserts are labelled mínimo.
                    ' The third condition compares the previous Mn with the negated current Mn.
                    dDeltaYG = DiagramaInteracciónMaximo(True, oMecanica_Calculo_Auxiliar, iTipoSeccion, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero, dEdeformacionArmadura_Acero_Anterior, dEdeformacionArmadura_Acero_Anterior2, fAnguloLambda)

                    Select Case iTipoSeccion
                        Case 2, 5 'Rectangular
                            oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 4 'Circular
                            oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 6 'Sección en T
                            oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 8, 9 'Sección polar
                            oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dDeltaYG, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                    End Select

                    bCortesGrafico_2 = True

                    'Vuelvo a chequear si se trata de uno de los puntos "esquina"
                    If Math.Abs(oMecanica_Calculo_Auxiliar.Mn - dMnMaximo_BalanceadoX) < 0.000001 Then 'Mn mínimo
                        ' The peak coincides with the last mirrored point: the same labelling as
                        ' in the first sweep, with mínimo texts.
                        If oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) = 0 Then
                            sLabelDiseño3(iPuntosAgregados_2) &= IIf(sLabelDiseño3(iPuntosAgregados_2) <> "", vbCrLf, "") & ChrW(934) & "Mn mínimo"
                            sToolTipDiseño3(iPuntosAgregados_2) = sLabelDiseño3(iPuntosAgregados_2)
                            bCortesGrafico_apoyo_2 = True
                        End If

                        sLabelNominal2(iPuntosAgregados_2) &= IIf(sLabelNominal2(iPuntosAgregados_2) <> "", vbCrLf, "") & "Mn mínimo"
                        sToolTipNominal2(iPuntosAgregados_2) = sLabelNominal2(iPuntosAgregados_2)
                    Else 'Es uno de los puntos "esquina"
                        ' Corner insertion into the mirrored arrays with the same copy-forward
                        ' scheme. In the branch that copies the last point forward, the trackers
                        ' are left as they are.
                        iPuntosAgregados_2 += 1
                        If dPnMaximo_BalanceadoX < oMecanica_Calculo_Auxiliar.Pn Then 'Si el Pn anterior es menor que el actual
                            dCDR2(iPuntosAgregados_2) = dCDR2(iPuntosAgregados_2 - 1)
                            dMatrizD3(0, iPuntosAgregados_2) = dMatrizD3(0, iPuntosAgregados_2 - 1)
                            dMatrizD3(1, iPuntosAgregados_2) = dMatrizD3(1, iPuntosAgregados_2 - 1)
                            sLabelDiseño3(iPuntosAgregados_2) = sLabelDiseño3(iPuntosAgregados_2 - 1)
                            sToolTipDiseño3(iPuntosAgregados_2) = sToolTipDiseño3(iPuntosAgregados_2 - 1)
                            dMatrizN2(0, iPuntosAgregados_2) = dMatrizN2(0, iPuntosAgregados_2 - 1)
                            dMatrizN2(1, iPuntosAgregados_2) = dMatrizN2(1, iPuntosAgregados_2 - 1)
                            sLabelNominal2(iPuntosAgregados_2) = sLabelNominal2(iPuntosAgregados_2 - 1)
                            sToolTipNominal2(iPuntosAgregados_2) = sToolTipNominal2(iPuntosAgregados_2 - 1)
                            iPuntosAgregados_2 -= 1
                        Else 'Si el Pn anterior es mayor que el actual
                            dMnMaximo_BalanceadoX_Anterior = dMnMaximo_BalanceadoX
                            dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                            dPnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Pn
                            dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                            dEdeformacionArmadura_Acero_Anterior = dDeltaYG
                        End If

                        dCDR2(iPuntosAgregados_2) = oMecanica_Calculo_Auxiliar.CoeficienteFi
                        dMatrizD3(0, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                        dMatrizD3(1, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))
                        If oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) = 0 Then
                            sLabelDiseño3(iPuntosAgregados_2) = "ΦMn mínimo"
                            sToolTipDiseño3(iPuntosAgregados_2) = sLabelDiseño3(iPuntosAgregados_2)
                            bCortesGrafico_apoyo_2 = True
                        Else
                            sLabelDiseño3(iPuntosAgregados_2) = ""
                            sToolTipDiseño3(iPuntosAgregados_2) = "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dDeltaYG, 6), "0.######")
                        End If

                        dMatrizN2(0, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                        dMatrizN2(1, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))
                        sLabelNominal2(iPuntosAgregados_2) = "Mn mínimo"
                        sToolTipNominal2(iPuntosAgregados_2) = sLabelNominal2(iPuntosAgregados_2)

                        If dPnMaximo_BalanceadoX < oMecanica_Calculo_Auxiliar.Pn Then
                            iPuntosAgregados_2 += 1 'Para que no quede nulo la siguiente vuelta en el arreglo
                        End If
                    End If

                    Select Case iTipoSeccion
                        Case 2, 5 'Rectangular
                            oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 4 'Circular
                            oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 6 'Sección en T
                            oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 8, 9 'Sección polar
                            oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                    End Select

                End If

                'Para escribir los puntos de mínima resistencia de diseño
                If Not bCortesGrafico_apoyo_2 AndAlso
                   Math.Sign(Math.Round(dMrMaximo_BalanceadoX - dMrMaximo_BalanceadoX_Anterior, 5)) <> Math.Sign(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn - dMrMaximo_BalanceadoX) AndAlso
                   dMrMaximo_BalanceadoX_Anterior <> -oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn AndAlso
                   Math.Abs(dMrMaximo_BalanceadoX - dMrMaximo_BalanceadoX_Anterior) > 0.000001 Then

                    ' Design peak test for the mirrored sweep, on CoeficienteFi times Mn.
                    dDeltaYG = DiagramaInteracciónMaximo(False, oMecanica_Calculo_Auxiliar, iTipoSeccion, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero, dEdeformacionArmadura_Acero_Anterior, dEdeformacionArmadura_Acero_Anterior2, fAnguloLambda)

                    Select Case iTipoSeccion
                        Case 2, 5 'Rectangular
                            oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 4 'Circular
                            oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 6 'Sección en T
                            oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dDeltaYG)
                        Case 8, 9 'Sección polar
                            oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dDeltaYG, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                    End Select

                    bCortesGrafico_apoyo_2 = True

                    'Vuelvo a chequear si se trata de uno de los puntos "esquina"
                    If Math.Abs(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn * 1000 - dMatrizD3(0, iPuntosAgregados_2)) < 0.001 Then 'Mn mínimo reducido
                        ' Here the coincidence test compares CoeficienteFi times Mn times 1000
                        ' with the stored dMatrizD3 entry, within 0.001, instead of with the
                        ' tracker.
                        sLabelDiseño3(iPuntosAgregados_2) &= IIf(sLabelDiseño3(iPuntosAgregados_2) <> "", vbCrLf, "") & ChrW(934) & "Mn mínimo"
                        sToolTipDiseño3(iPuntosAgregados_2) &= "  ΦMn mínimo"
                    Else 'Es uno de los puntos "esquina"
                        iPuntosAgregados_2 += 1
                        If dPrMaximo_BalanceadoX < oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn Then 'Si el Pn anterior es menor que el actual
                            dMnMaximo_BalanceadoX_Anterior = oMecanica_Calculo_Auxiliar.Mn
                            dMrMaximo_BalanceadoX_Anterior = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn
                            dEdeformacionArmadura_Acero_Anterior2 = dDeltaYG
                            dCDR2(iPuntosAgregados_2) = dCDR2(iPuntosAgregados_2 - 1)
                            dMatrizD3(0, iPuntosAgregados_2) = dMatrizD3(0, iPuntosAgregados_2 - 1)
                            dMatrizD3(1, iPuntosAgregados_2) = dMatrizD3(1, iPuntosAgregados_2 - 1)
                            sLabelDiseño3(iPuntosAgregados_2) = sLabelDiseño3(iPuntosAgregados_2 - 1)
                            sToolTipDiseño3(iPuntosAgregados_2) = sToolTipDiseño3(iPuntosAgregados_2 - 1)
                            dMatrizN2(0, iPuntosAgregados_2) = dMatrizN2(0, iPuntosAgregados_2 - 1)
                            dMatrizN2(1, iPuntosAgregados_2) = dMatrizN2(1, iPuntosAgregados_2 - 1)
                            sLabelNominal2(iPuntosAgregados_2) = sLabelNominal2(iPuntosAgregados_2 - 1)
                            sToolTipNominal2(iPuntosAgregados_2) = sToolTipNominal2(iPuntosAgregados_2 - 1)
                            iPuntosAgregados_2 -= 1
                        Else 'Si el Pn anterior es mayor que el actual
                            dMnMaximo_BalanceadoX_Anterior = dMnMaximo_BalanceadoX
                            dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                            dPnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Pn
                            dMrMaximo_BalanceadoX_Anterior = dMrMaximo_BalanceadoX
                            dMrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn
                            dPrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn
                            dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                            dEdeformacionArmadura_Acero_Anterior = dDeltaYG
                        End If

                        dCDR2(iPuntosAgregados_2) = oMecanica_Calculo_Auxiliar.CoeficienteFi
                        dMatrizD3(0, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                        dMatrizD3(1, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))
                        sLabelDiseño3(iPuntosAgregados_2) = "ΦMn mínimo"
                        sToolTipDiseño3(iPuntosAgregados_2) = "εcu=" & Format(Math.Round(dEdeformacionHormigonExtremoComprimido, 5), "0.#####") & "  εt=" & Format(Math.Round(dDeltaYG, 6), "0.######") & "  ΦMn mínimo"
                        dMatrizN2(0, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                        dMatrizN2(1, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Pn * 1000, 4), ""))
                        sLabelNominal2(iPuntosAgregados_2) = ""
                        sToolTipNominal2(iPuntosAgregados_2) = sLabel_Frm

                        If dPrMaximo_BalanceadoX < oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn Then
                            iPuntosAgregados_2 += 1 'Para que no quede nulo la siguiente vuelta en el arreglo
                        End If
                    End If

                    Select Case iTipoSeccion
                        Case 2, 5 'Rectangular
                            oMecanica_Calculo_Auxiliar.Seccion_Rectangular_Resistencia_Oblicua(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 4 'Circular
                            oMecanica_Calculo_Auxiliar.Seccion_Circular_Resistencia(0, dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 6 'Sección en T
                            oMecanica_Calculo_Auxiliar.Seccion_T_Resistencia_Recta(dEdeformacionHormigonExtremoComprimido, dEdeformacionArmadura_Acero)
                        Case 8, 9 'Sección polar
                            oMecanica_Calculo_Auxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, dEdeformacionArmadura_Acero, dEdeformacionHormigonExtremoComprimido, fAnguloLambda)
                    End Select

                End If

                ' The current mirrored point is appended; its nominal axial value uses Po.
                iPuntosAgregados_2 += 1

                Coeficiente_Fi_Anterior = oMecanica_Calculo_Auxiliar.CoeficienteFi

                dCDR2(iPuntosAgregados_2) = Coeficiente_Fi_Anterior
                dMatrizD3(0, iPuntosAgregados_2) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), "0.####"))
                dMatrizD3(1, iPuntosAgregados_2) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Pn * 1000, 4), "0.####"))
                sLabelDiseño3(iPuntosAgregados_2) = sLabel_Frm
                sToolTipDiseño3(iPuntosAgregados_2) = sToolTip_Frm
                dMatrizN2(0, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                dMatrizN2(1, iPuntosAgregados_2) = CDbl(Format(Math.Round(oMecanica_Calculo_Auxiliar.Po * 1000, 4), ""))
                sLabelNominal2(iPuntosAgregados_2) = sLabel_Frm
                sToolTipNominal2(iPuntosAgregados_2) = sToolTip_Frm

                ' Staging uses the mirrored limit strain.
                If dEdeformacionArmadura_Acero <= dEdeformacionArmadura_Acero_Limite_Espejo Then
                    iPuntos_GraficarMn_1 += 1
                    dMatrizAuxiliar(0, iPuntos_GraficarMn_1) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Mn * 1000, 4), ""))
                    dMatrizAuxiliar(1, iPuntos_GraficarMn_1) = CDbl(Format(Math.Round(Coeficiente_Fi_Anterior * oMecanica_Calculo_Auxiliar.Po * 1000, 4), ""))
                    sLabelAuxiliar(iPuntos_GraficarMn_1) = IIf(oMecanica_Calculo_Auxiliar.Seccion_Area_Barras(0) > 0, "εcu=-0.003  εt=" & Format(Math.Round(dEdeformacionArmadura_Acero, 6), "0.######"), "")
                End If

                dMnMaximo_BalanceadoX_Anterior = dMnMaximo_BalanceadoX
                dMnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Mn
                dPnMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.Pn
                dMrMaximo_BalanceadoX_Anterior = dMrMaximo_BalanceadoX
                dMrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Mn
                dPrMaximo_BalanceadoX = oMecanica_Calculo_Auxiliar.CoeficienteFi * oMecanica_Calculo_Auxiliar.Pn
                dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                dEdeformacionArmadura_Acero_Anterior = dEdeformacionArmadura_Acero
            Else
                dEdeformacionArmadura_Acero_Anterior2 = dEdeformacionArmadura_Acero_Anterior
                dEdeformacionArmadura_Acero_Anterior = dEdeformacionArmadura_Acero
            End If

            If dEdeformacionArmadura_Acero < oMecanica_Calculo_Auxiliar.Epsilon_s_Max Then
                dEdeformacionArmadura_Acero = Math.Floor((dEdeformacionArmadura_Acero + 1.001 * dDeltaEpsilonS) * 10000) / 10000

                ' Same clamp as the first sweep, but here the 99999999 exit is also checked right
                ' after clamping.
                If dEdeformacionArmadura_Acero > oMecanica_Calculo_Auxiliar.Epsilon_s_Max OrElse dEdeformacionArmadura_Acero > 0.1 Then
                    dEdeformacionArmadura_Acero = oMecanica_Calculo_Auxiliar.Epsilon_s_Max
                    bFlag1 = False 'Para que no ingrese más
                    If dEdeformacionArmadura_Acero = 99999999 Then Exit Do
                ElseIf dEdeformacionArmadura_Acero >= 0.01 Then
                    dDeltaEpsilonS = 0.01
                End If

            Else

                If dEdeformacionArmadura_Acero = 99999999 Then Exit Do
                If dEdeformacionHormigonExtremoComprimido < 0.005 Then
                    dEdeformacionHormigonExtremoComprimido = Math.Round(dEdeformacionHormigonExtremoComprimido + dDeltaDEpsilonCu, 5)
                Else
                    If Math.Abs(dEdeformacionHormigonExtremoComprimido - oMecanica_Calculo_Auxiliar.Epsilon_s_Max) < 0.000001 Then
                        dEdeformacionHormigonExtremoComprimido += 0.1
                    Else
                        dEdeformacionHormigonExtremoComprimido = oMecanica_Calculo_Auxiliar.Epsilon_s_Max
                    End If
                End If
            End If

        Loop

        'Espejo
        For i = 1 To iPuntos_GraficarMn_1
            ' Mirrored staging points 1 to M are appended after the first half with the moment
            ' negated. Index 0 is skipped because it still holds point 0, already at the end of
            ' the first half.
            dMatrizD2(0, iPuntos_GraficarMn_2 + i) = -dMatrizAuxiliar(0, i)
            dMatrizD2(1, iPuntos_GraficarMn_2 + i) = dMatrizAuxiliar(1, i)
            sToolTipDiseño2(iPuntos_GraficarMn_2 + i) = sLabelAuxiliar(i)
        Next i

        iPuntos_GraficarMn_2 = iPuntos_GraficarMn_2 + iPuntos_GraficarMn_1

        For i = iPuntosAgregados_2 To 1 Step -1 'Pasa por -Mn máximo
            ' The mirrored sweep is appended in reverse with the moment negated, so the curve
            ' continues from the last first-sweep point back toward point 0. The loop stops at 1
            ' because index 0 of the mirrored arrays is never written.
            iPuntosAgregados += 1

            dCDR(iPuntosAgregados) = CDbl(dCDR2(i))
            dMatrizD1(0, iPuntosAgregados) = -dMatrizD3(0, i)
            dMatrizD1(1, iPuntosAgregados) = dMatrizD3(1, i)
            sLabelDiseño(iPuntosAgregados) = sLabelDiseño3(i)
            sToolTipDiseño(iPuntosAgregados) = sToolTipDiseño3(i)

            dMatrizN(0, iPuntosAgregados) = -dMatrizN2(0, i)
            dMatrizN(1, iPuntosAgregados) = dMatrizN2(1, i)
            sLabelNominal(iPuntosAgregados) = sLabelNominal2(i)
            sToolTipNominal(iPuntosAgregados) = sToolTipNominal2(i)
        Next i

        ' The closing point repeats point 0 with empty labels, so the plotted curve ends where it
        ' began.
        iPuntosAgregados += 1
        dCDR(iPuntosAgregados) = dCDR(0)
        dMatrizD1(0, iPuntosAgregados) = dMatrizD1(0, 0)
        dMatrizD1(1, iPuntosAgregados) = dMatrizD1(1, 0)
        sLabelDiseño(iPuntosAgregados) = ""
        sToolTipDiseño(iPuntosAgregados) = sToolTipDiseño(0)
        dMatrizN(0, iPuntosAgregados) = dMatrizN(0, 0)
        dMatrizN(1, iPuntosAgregados) = dMatrizN(1, 0)
        sLabelNominal(iPuntosAgregados) = ""
        sToolTipNominal(iPuntosAgregados) = sToolTipNominal(0)

        ' Trims the arrays to the used length. ReDim Preserve keeps the values and changes only
        ' the last dimension.
        ReDim Preserve dCDR(iPuntosAgregados)
        ReDim Preserve dMatrizD1(1, iPuntosAgregados)
        ReDim Preserve sLabelDiseño(iPuntosAgregados)
        ReDim Preserve sToolTipDiseño(iPuntosAgregados)
        ReDim Preserve dMatrizN(1, iPuntosAgregados)
        ReDim Preserve sLabelNominal(iPuntosAgregados)
        ReDim Preserve sToolTipNominal(iPuntosAgregados)

        ReDim Preserve dMatrizD2(1, iPuntos_GraficarMn_2)
        ReDim Preserve sLabelDiseño2(iPuntos_GraficarMn_2)
        ReDim Preserve sToolTipDiseño2(iPuntos_GraficarMn_2)

        ' Verification points for the CON_V_RECTANGULAR and CON_V_SECCION_T constants. Other types
        ' keep whatever the load filter built, or Nothing.
        Select Case iTipoSeccion
            Case CON_V_RECTANGULAR, CON_V_SECCION_T
                'Punto de verificación de la sección
                ReDim dMatrizVerificacion(1, 1)
                ReDim sLabelsVerificacion(1)
                dMatrizVerificacion(0, 0) = 0
                dMatrizVerificacion(1, 0) = 0
                sLabelsVerificacion(0) = ""
                ' The origin plus the point from txtMn_V and txtPn_V, each 0 when its box is
                ' hidden. The point is labelled with mfEpsilon_c and mfEpsilon_s.
                If txtMn_V.Visible Then
                    dMatrizVerificacion(0, 1) = Val(txtMn_V.Text)
                Else
                    dMatrizVerificacion(0, 1) = 0
                End If
                If txtPn_V.Visible Then
                    dMatrizVerificacion(1, 1) = Val(txtPn_V.Text)
                Else
                    dMatrizVerificacion(1, 1) = 0
                End If

                sLabelsVerificacion(1) = "εcu=" & Format(Math.Round(mfEpsilon_c, 4), "0.####") & "  εt=" & Format(Math.Round(mfEpsilon_s, 5), "0.#####")
                ' A coefficient strictly between 0 and 1 adds the load at
                ' miEstadoMasDesfavorable_V. Val of empty text gives 0, which is excluded here.
                If (Val(txtCoef_V.Text) < 1 AndAlso Val(txtCoef_V.Text) <> 0) Then
                    ReDim Preserve dMatrizVerificacion(1, 2)
                    ReDim Preserve sLabelsVerificacion(2)
                    dMatrizVerificacion(0, 2) = dMatrizD4(0, miEstadoMasDesfavorable_V)
                    dMatrizVerificacion(1, 2) = dMatrizD4(1, miEstadoMasDesfavorable_V)
                    sLabelsVerificacion(2) = ""
                End If
        End Select

        'Datos a pasar al formulario del diagrama
        frmDiagInteraccion.CoeficientesResistencia = dCDR
        ' Loads and curves are handed over in the same layout: row 0 for the moment values and row
        ' 1 for the axial values.
        frmDiagInteraccion.Solicitaciones = dMatrizD4
        frmDiagInteraccion.LabelsSolicitaciones = sLabelDiseño4
        frmDiagInteraccion.ResistenciasDiseño = dMatrizD1
        frmDiagInteraccion.LabelsResistenciasDiseño = sLabelDiseño
        frmDiagInteraccion.ToolTipsResistenciasDiseño = sToolTipDiseño
        frmDiagInteraccion.ResistenciasDiseño2 = dMatrizD2
        frmDiagInteraccion.LabelsResistenciasDiseño2 = sLabelDiseño2
        frmDiagInteraccion.ToolTipsResistenciasDiseño2 = sToolTipDiseño2
        frmDiagInteraccion.ResistenciasNominales = dMatrizN
        frmDiagInteraccion.LabelsResistenciasNominales = sLabelNominal
        frmDiagInteraccion.ToolTipsResistenciasNominales = sToolTipNominal
        frmDiagInteraccion.ResistenciasVerificacion = dMatrizVerificacion
        frmDiagInteraccion.LabelsResistenciasVerificacion = sLabelsVerificacion
        frmDiagInteraccion.DiagramaPN = True

        'Para el título del gráfico.
        If iTipoSeccion = 9 OrElse iTipoSeccion = 8 Then
            ' For types 8 and 9, the title shows fAnguloLambda with up to three decimals.
            frmDiagInteraccion.Titulo = "Diagrama de Interacción P-M para λ = " & Format(fAnguloLambda, "0.###") & "°"
        Else
            frmDiagInteraccion.Titulo = "Diagrama de Interacción P-M"
        End If

        ' Modal: execution waits here until the form closes, and the form is disposed afterwards.
        frmDiagInteraccion.ShowDialog()
        frmDiagInteraccion.Dispose()
        frmDiagInteraccion = Nothing

    End Sub
#End Region

#End Region

End Class
