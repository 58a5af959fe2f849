' Draws the P-M interaction diagram of the section on screen, with the load cases and check points
' plotted on it. The load cases are read from the grid for the section code, and the bar layout is
' copied into the working object dAuxiliar, which is then reset with Inicio. A strain search then
' finds the steel strain at which the design axial cap ends. Next, strain pairs (top fibre
' fDeformMin, steel fDeformMax) are swept from uniform compression to tension, storing nominal and
' design points; extra points are inserted where P or M crosses zero and where the moment peaks.
' The bars are then mirrored and the sweep is repeated. Its points are negated in moment and
' appended in reverse, so the polygon closes at its first point before the arrays go to
' frmDiagramaInteraccion.
Option Compare Text

Imports System.Math

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the nominal and design P-M interaction curves by sweeping strain states of the
    ''' section, then shows them with the load cases and check points. iTipoSeccion is a
    ''' section code (CON_F_, CON_V_ or CON_O_ constant). fAnguloLambda is used for irregular sections in the
    ''' strength call and the title, while their load filter reads mfAnguloLambda. The sweep
    ''' runs twice; the second pass uses T and circular data prepared for the opposite moment
    ''' sign.
    ''' </summary>
    Private Sub DiagramaInteraccion(ByVal iTipoSeccion As Integer, Optional ByVal fAnguloLambda As Double = 0.0#)

        ' bNada is set once the sweep has been snapped to the cap strain (fEpsilon4 or fEpsilon5),
        ' so that branch fires only once per pass. bFluencia does the same for the εy snap.
        Dim bNada As Boolean
        Dim bFluencia As Boolean
        ' iPunto is the index of the last point written into the merged nominal and design arrays.
        ' iCont2 counts capped-curve entries in dResDis2Aux, and iConts counts second-pass points
        ' in the *2d1 and *Nom2 buffers.
        Dim iPunto As Integer
        Dim iCont2 As Integer
        Dim iConts As Integer
        ' dResVer holds the check points for the chart: column 0 is the origin, column 1 is the
        ' computed (Mn, Pn), and an optional column 2 is the governing load case. It is filled
        ' only for the O and V section codes.
        Dim dResVer(,) As Double
        Dim yLabelVer() As String
        ' dSolicitaciones stores one column per plotted load case, with row 0 as the moment and
        ' row 1 as the axial force. ySolicitaciones holds the matching case names from grid column
        ' 0.
        Dim dSolicitaciones(,) As Double
        Dim ySolicitaciones() As String
        ' These bar indices are handed to the calculator. For the V codes they are swapped on the
        ' second pass, after the bars have been mirrored.
        Dim iBarra_Mas_Traccionada As Integer
        Dim iBarra_Mas_Traccionada_Real As Integer
        Dim iBarra_Menos_Traccionada As Integer
        ' dAuxiliar is the object returned by ShallowCopy of the form's calculator for the section
        ' family. Each strength call below is followed by reads of its Mn, Pn, Po and
        ' CoeficienteFi, so it carries the state of the last strain pair evaluated.
        Dim dAuxiliar As DimCirsoc201_2005
        ' The bar arrays are indexed (bar, layout). Only layout 0 is filled here, because
        ' Armadura_Actual is set to 0 further down.
        Dim fBarra_X(,) As Double
        Dim fBarra_Y(,) As Double
        Dim fBarra_Area(,) As Double
        ' These are the per-bar result arrays handed to the calculator; for the V and O codes they
        ' are the calculator's own arrays, assigned by reference.
        Dim fBarras_Epsilon() As Double
        Dim fBarras_Sigma() As Double
        Dim fBarras_Pn() As Double
        Dim fBarras_MnX() As Double
        Dim fBarras_MnY() As Double
        ' These flags make sure each extremum point is inserted at most once: the nominal and
        ' design maximum in the first pass, and the nominal and design minimum in the second.
        Dim bMaximoNominal As Boolean
        Dim bMinimoNominal As Boolean
        Dim bMaximoDiseño As Boolean
        Dim bMinimoDiseño As Boolean
        ' iCantidadEst counts the O-grid rows whose moment direction matches mfAnguloLambda; it
        ' sizes dSolicitaciones as matches are found.
        Dim iCantidadEst As Integer

        Dim iCont As Integer
        ' fDeltaepsilon is the step for fDeformMin, used once the steel strain is pinned at its
        ' limit. fEpsilonM is the step for fDeformMax. Both are divided by 10 during the
        ' bisections and restored afterwards.
        Dim fDeltaepsilon As Double
        Dim fEpsilonM As Double
        Dim fEpsilonS As Double
        Dim fEpsilonMAux As Double
        Dim fCoeficienteFi As Double
        ' fDeformMin is the strain at the extreme compressed fibre and fDeformMax the strain at
        ' the reference steel. Every sweep starts with both at -0.003, which is uniform
        ' compression.
        Dim fDeformMin As Double = -0.003
        Dim fDeformMax As Double
        Dim oDiagrama As New frmDiagramaInteraccion ' Objeto para salida Grafica.
        Dim yToolTip As String
        Dim yNada As String
        ' fEpsilonC1 is the steel strain of the last evaluated point and fEpsilonC the one before
        ' it. Both are handed to DiagramaInteracciónMaximo to bracket a moment peak. -9999999
        ' marks "no point yet".
        Dim fEpsilonC1 As Double = -9999999
        Dim fEpsilonC As Double = -9999999
        ' fAng and fAng2 save the strain pair before a zero-crossing bisection, so the sweep can
        ' resume from exactly where it was.
        Dim fAng2 As Double
        Dim fAng As Double
        ' fMnMax and fPn hold the nominal moment and axial force of the previous point, and fMnD
        ' the moment one point earlier. The three consecutive moments let the code detect a
        ' turning point.
        Dim fPn As Double
        Dim fMnMax As Double
        Dim fMnD As Double = -9999999
        ' fPos and dPos are the previous design moment and axial force (φ times nominal), and fMnS
        ' is the design moment one point earlier. They play the same peak-tracking role as fMnMax
        ' and fMnD, but for the design curve.
        Dim dPos As Double
        Dim fPos As Double
        Dim fMnS As Double = -9999999
        ' fPn0 is the design axial force at the uniform-compression point. The cap searches look
        ' for the steel strain at which φ·Po falls below it.
        Dim fPn0 As Double
        Dim iAux As Integer

        ' These are the merged first-pass buffers with indices 0 to 500. iRes holds φ per point,
        ' dResDis the design (M, P) pair, dRes the visible label and dToolTipRes the hover text.
        ' dRNom and its label arrays mirror them for the nominal curve. All are trimmed to iPunto
        ' at the end.
        Dim iRes(500) As Double
        Dim dResDis(1, 500) As Double
        Dim dRes(500) As String
        Dim dToolTipRes(500) As String
        ' dResDis2 is the capped curve, assembled at the end from dResDis2Aux, whose entries are
        ' collected in sweep order and then reversed.
        Dim dResDis2(1, 500) As Double
        Dim dRes2(500) As String
        Dim dToolTipRes2(500) As String
        Dim dResDis2Aux(1, 500) As Double
        Dim dRes2Aux(500) As String
        Dim dRNom(1, 500) As Double
        Dim dTolRNom(500) As String
        Dim dToolTipRNom(500) As String

        ' These are the second-pass buffers with indices 0 to 250. They are copied into the
        ' first-pass arrays in reverse order, with the moment negated.
        Dim iRes2(250) As Object
        Dim dResDis2d1(1, 250) As Double
        Dim dRes2d(250) As String
        Dim dToolTipRes2d1(250) As String
        Dim dRNom2(1, 250) As Double
        Dim dTolRNom2(250) As String
        Dim dToolTipRNom2(250) As String

        ' fEpsilon4 (first pass) and fEpsilon5 (second pass) are the steel strains found by the
        ' cap searches. Points up to them also feed the capped curve.
        Dim fEpsilon5 As Double
        Dim fEpsilon4 As Double
        ' These are one-element arrays because the calculator expects arrays indexed by layout,
        ' and only layout 0 is used.
        Dim iBarras_Cantidad_Total(0) As Integer
        Dim fLado_X(0) As Double
        Dim fLado_Y(0) As Double
        Dim dDiametro(0) As Double
        Dim fSeccion_Area_Barras(0) As Double
        ' bFlexion is True while the sweep advances the steel strain fDeformMax. It becomes False
        ' once fDeformMax reaches Epsilon_s_Max; from then on fDeformMin advances, and the
        ' bisections adjust fDeformMin as well.
        Dim bFlexion As Boolean
        ' bMinimoPuntos limits the P = 0 crossing to one insertion per pass, and
        ' bMinimoPuntosMomento does the same for the M = 0 crossing. Both are reset before the
        ' second pass.
        Dim bMinimoPuntos As Boolean
        Dim bMinimoPuntosMomento As Boolean
        ' fEpsilonC2 is the steel strain returned by DiagramaInteracciónMaximo for a moment peak;
        ' the section is re-evaluated there to record the peak.
        Dim fEpsilonC2 As Double

        ' Obtengo los vectores con los datos de lado_x y lado_y.
        '---------------------------------------------------------------------------
        Select Case iTipoSeccion
            ' Grid columns are 0 for the case name, 1 for the axial force and 2 for the moment.
            ' Format returns text that VB converts back to Double on assignment, so values keep at
            ' most 4 decimals for the moment and 2 for the axial force; for example, 12.3456
            ' becomes 12.35 as an axial force.
            Case CON_F_RECTANGULAR_DOBLE_ARMADURA
                ReDim dSolicitaciones(1, dgvEsfuerzos_F.RowCount - 1)
                ReDim ySolicitaciones(dgvEsfuerzos_F.RowCount - 1)
                For iCont = 0 To dgvEsfuerzos_F.RowCount - 1
                    dSolicitaciones(0, iCont) = Format(Round(Val(dgvEsfuerzos_F.Rows(iCont).Cells(2).Value), 4), "0.####")
                    dSolicitaciones(1, iCont) = Format(Val(dgvEsfuerzos_F.Rows(iCont).Cells(1).Value), "0.##")
                    ySolicitaciones(iCont) = Convert.ToString(dgvEsfuerzos_F.Rows(iCont).Cells(0).Value)
                Next

                ' The doubly reinforced beam is modelled as two bars on the vertical axis (x = 0):
                ' bar 0 is the compression steel at the top and bar 1 the tension steel at the
                ' bottom.
                ReDim fBarra_X(1, 0)
                ReDim fBarra_Y(1, 0)
                ReDim fBarra_Area(1, 0)
                ReDim fBarras_Epsilon(1)
                ReDim fBarras_Sigma(1)
                ReDim fBarras_Pn(1)
                ReDim fBarras_MnX(1)
                ReDim fBarras_MnY(1)

                fLado_X(0) = mcCalcula_F.Bw
                fLado_Y(0) = mcCalcula_F.H

                fBarra_X(0, 0) = 0.0#
                fBarra_X(1, 0) = 0.0#
                ' When txtAs is positive, the bars sit at cover D1 from each face; otherwise they
                ' sit at the faces. For example, H = 50 and D1 = 5 give y = 20 and -20.
                If Val(txtAs.Text) > 0.0# Then
                    fBarra_Y(0, 0) = mcCalcula_F.H / 2 - mcCalcula_F.D1
                    fBarra_Y(1, 0) = -mcCalcula_F.H / 2 + mcCalcula_F.D1
                Else
                    fBarra_Y(0, 0) = mcCalcula_F.H / 2
                    fBarra_Y(1, 0) = -mcCalcula_F.H / 2
                End If

                fBarra_Area(0, 0) = mcCalcula_F.ArmaduraComprimida
                fBarra_Area(1, 0) = mcCalcula_F.ArmaduraTraccionada

                ' The total steel area is set to twice the tension area, and two bars are counted.
                ' In this method, the total only decides whether the strain labels are built (any
                ' value greater than 0).
                fSeccion_Area_Barras(0) = 2.0# * fBarra_Area(1, 0)
                iBarras_Cantidad_Total(0) = 2

                ' Bar 1 is both the most tensioned and the real most-tensioned bar, and bar 0 is
                ' the least tensioned. The V rectangular second pass swaps these roles after
                ' mirroring.
                iBarra_Mas_Traccionada = 1
                iBarra_Mas_Traccionada_Real = 1
                iBarra_Menos_Traccionada = 0

                dAuxiliar = mcCalcula_F.ShallowCopy()

                fDeltaepsilon = Round((2 * dAuxiliar.Beta1) * 0.003 - 0.003, 5)

            Case CON_F_CIRCULAR
                ReDim dSolicitaciones(1, dgvEsfuerzos_F.RowCount - 1)
                ReDim ySolicitaciones(dgvEsfuerzos_F.RowCount - 1)
                For iCont = 0 To dgvEsfuerzos_F.RowCount - 1
                    dSolicitaciones(0, iCont) = Format(Round(Val(dgvEsfuerzos_F.Rows(iCont).Cells(2).Value), 4), "0.####")
                    dSolicitaciones(1, iCont) = Format(Val(dgvEsfuerzos_F.Rows(iCont).Cells(1).Value), "0.##")
                    ySolicitaciones(iCont) = Convert.ToString(dgvEsfuerzos_F.Rows(iCont).Cells(0).Value)
                Next

                ' The circular section uses H as the diameter. Seccion_Circular_Armaduras must run
                ' before Barra_X, Barra_Y and Barra_Area are read, because the code takes the
                ' layout from those members right after the call. Its area per bar is the total
                ' area split evenly.
                dDiametro(0) = mcCalcula_F.H
                iBarras_Cantidad_Total(0) = miBarrasCantidad

                ReDim fBarras_Epsilon(miBarrasCantidad - 1)
                ReDim fBarras_Sigma(miBarrasCantidad - 1)
                ReDim fBarras_Pn(miBarrasCantidad - 1)
                ReDim fBarras_MnX(miBarrasCantidad - 1)
                ReDim fBarras_MnY(miBarrasCantidad - 1)

                fSeccion_Area_Barras(0) = mcCalcula_F.Seccion_Circular_Armaduras(dDiametro(0) / 2, iBarras_Cantidad_Total(0), mcCalcula_F.ArmaduraTotal / iBarras_Cantidad_Total(0), mf_D1s, miCircularEsquemaArmado_F, False)

                fBarra_X = mcCalcula_F.Barra_X
                fBarra_Y = mcCalcula_F.Barra_Y
                fBarra_Area = mcCalcula_F.Barra_Area

                dAuxiliar = mcCalcula_F.ShallowCopy()

            ' The bar coordinate and area arrays are cloned, so negating fBarra_Y for the second
            ' pass leaves mcCalcula_V's own arrays unchanged. The per-bar result arrays are
            ' assigned directly and stay shared with mcCalcula_V.
            Case CON_V_RECTANGULAR
                ReDim dSolicitaciones(1, dgvEsfuerzos_V.RowCount - 1)
                ReDim ySolicitaciones(dgvEsfuerzos_V.RowCount - 1)
                For iCont = 0 To dgvEsfuerzos_V.RowCount - 1
                    dSolicitaciones(0, iCont) = Format(Round(Val(dgvEsfuerzos_V.Rows(iCont).Cells(2).Value), 4), "0.####")
                    dSolicitaciones(1, iCont) = Format(Val(dgvEsfuerzos_V.Rows(iCont).Cells(1).Value), "0.##")
                    ySolicitaciones(iCont) = Convert.ToString(dgvEsfuerzos_V.Rows(iCont).Cells(0).Value)
                Next

                fLado_X(0) = mcCalcula_V.Lado_X(0)
                fLado_Y(0) = mcCalcula_V.Lado_Y(0)

                fBarra_X = CType(mcCalcula_V.Barra_X.Clone, Double(,))
                fBarra_Y = CType(mcCalcula_V.Barra_Y.Clone, Double(,))
                fBarra_Area = CType(mcCalcula_V.Barra_Area.Clone, Double(,))

                fBarras_Epsilon = mcCalcula_V.Barras_Epsilon
                fBarras_Sigma = mcCalcula_V.Barras_Sigma
                fBarras_Pn = mcCalcula_V.Barras_Pn
                fBarras_MnX = mcCalcula_V.Barras_MnX
                fBarras_MnY = mcCalcula_V.Barras_MnY

                fSeccion_Area_Barras = CType(mcCalcula_V.Seccion_Area_Barras.Clone, Double())
                iBarras_Cantidad_Total = CType(mcCalcula_V.Barras_Cantidad_Total.Clone, Integer())

                iBarra_Mas_Traccionada = mcCalcula_V.Barra_Mas_Traccionada
                iBarra_Mas_Traccionada_Real = mcCalcula_V.Barra_Mas_Traccionada_Real
                iBarra_Menos_Traccionada = mcCalcula_V.Barra_Menos_Traccionada

                dAuxiliar = mcCalcula_V.ShallowCopy()

                fDeltaepsilon = Round((2 * dAuxiliar.Beta1) * 0.003 - 0.003, 5)

            ' The T section copies the same bar data as the rectangular V case, then overrides Bw,
            ' B, H and Hf on dAuxiliar from the text boxes. These four are swapped or mirrored
            ' again before the second pass.
            Case CON_V_SECCION_T
                ReDim dSolicitaciones(1, dgvEsfuerzos_V.RowCount - 1)
                ReDim ySolicitaciones(dgvEsfuerzos_V.RowCount - 1)
                For iCont = 0 To dgvEsfuerzos_V.RowCount - 1
                    dSolicitaciones(0, iCont) = Format(Round(Val(dgvEsfuerzos_V.Rows(iCont).Cells(2).Value), 4), "0.####")
                    dSolicitaciones(1, iCont) = Format(Val(dgvEsfuerzos_V.Rows(iCont).Cells(1).Value), "0.##")
                    ySolicitaciones(iCont) = Convert.ToString(dgvEsfuerzos_V.Rows(iCont).Cells(0).Value)
                Next

                fBarra_X = CType(mcCalcula_V.Barra_X.Clone, Double(,))
                fBarra_Y = CType(mcCalcula_V.Barra_Y.Clone, Double(,))
                fBarra_Area = CType(mcCalcula_V.Barra_Area.Clone, Double(,))

                fBarras_Epsilon = mcCalcula_V.Barras_Epsilon
                fBarras_Sigma = mcCalcula_V.Barras_Sigma
                fBarras_Pn = mcCalcula_V.Barras_Pn
                fBarras_MnX = mcCalcula_V.Barras_MnX
                fBarras_MnY = mcCalcula_V.Barras_MnY

                fSeccion_Area_Barras = CType(mcCalcula_V.Seccion_Area_Barras.Clone, Double())
                iBarras_Cantidad_Total = CType(mcCalcula_V.Barras_Cantidad_Total.Clone, Integer())

                iBarra_Mas_Traccionada = mcCalcula_V.Barra_Mas_Traccionada
                iBarra_Mas_Traccionada_Real = mcCalcula_V.Barra_Mas_Traccionada_Real
                iBarra_Menos_Traccionada = mcCalcula_V.Barra_Menos_Traccionada

                dAuxiliar = mcCalcula_V.ShallowCopy()
                dAuxiliar.Bw = Val(txtBw_V.Text)
                dAuxiliar.B = Val(txtB_V.Text)
                dAuxiliar.H = Val(txtH_V.Text)
                dAuxiliar.Hf = Val(txtHf_V.Text)

            ' Only O-grid rows whose moment direction matches the diagram angle are plotted. Grid
            ' columns are 0 for the name, 1 for the axial force, 2 for Mx and 3 for My.
            Case CON_O_RECTANGULAR, CON_O_CIRCULAR

                For iCont = 0 To dgvEsfuerzos_O.RowCount - 1
                    ' Direction is atan(|My| / |Mx|) in degrees, rounded to two decimals; for
                    ' example, Mx = 3 and My = 4 give 53.13. For Mx = 0, 90 is used
                    ' instead. IIf still evaluates the division, which for doubles yields
                    ' Infinity or NaN and is then discarded. A case is kept when it lies
                    ' within 0.01 of mfAnguloLambda.
                    If Abs(CDbl(IIf(Val(dgvEsfuerzos_O.Rows(iCont).Cells(2).Value) = 0,
                               90,
                               Round(Atan(Abs(Val(dgvEsfuerzos_O.Rows(iCont).Cells(3).Value)) / Abs(Val(dgvEsfuerzos_O.Rows(iCont).Cells(2).Value))) * 180 / PI, 2))) - mfAnguloLambda) < 0.01 Then
                        ' Each match grows the arrays by one column; ReDim Preserve is allowed
                        ' here because only the last dimension changes. If no row matches,
                        ' dSolicitaciones stays Nothing.
                        iCantidadEst += 1
                        ReDim Preserve dSolicitaciones(1, iCantidadEst - 1)
                        ReDim Preserve ySolicitaciones(iCantidadEst - 1)
                        ' The plotted moment is the resultant √(Mx² + My²), rounded and formatted
                        ' to two decimals; for example, Mx = 3 and My = 4 give 5.
                        dSolicitaciones(0, iCantidadEst - 1) = Format(Round(Math.Sqrt((Val(dgvEsfuerzos_O.Rows(iCont).Cells(2).Value) ^ 2 + Val(dgvEsfuerzos_O.Rows(iCont).Cells(3).Value) ^ 2)), 4), "0.##")
                        dSolicitaciones(1, iCantidadEst - 1) = Format(Val(dgvEsfuerzos_O.Rows(iCont).Cells(1).Value), "0.##")
                        ySolicitaciones(iCantidadEst - 1) = Convert.ToString(dgvEsfuerzos_O.Rows(iCont).Cells(0).Value)

                        ' The check points are built only when the matched row is the governing
                        ' state; miEstadoMasDesfavorable_O is compared with the grid row index,
                        ' not with the filtered count.
                        If iCont = miEstadoMasDesfavorable_O Then
                            ReDim dResVer(1, 1)
                            ReDim yLabelVer(1)
                            dResVer(0, 0) = 0.0#
                            dResVer(1, 0) = 0.0#

                            yLabelVer(0) = ""
                            ' A hidden result box contributes 0 instead of its text, so the check
                            ' point falls back toward the origin.
                            If txtMn_O.Visible Then
                                dResVer(0, 1) = Val(txtMn_O.Text)
                            Else
                                dResVer(0, 1) = 0.0#
                            End If
                            If txtPn_O.Visible Then
                                dResVer(1, 1) = Val(txtPn_O.Text)
                            Else
                                dResVer(1, 1) = 0.0#
                            End If

                            yLabelVer(1) = " "
                            ' When txtCoef_O is below 1, a third check point is added at the
                            ' governing load case just stored.
                            If Val(txtCoef_O.Text) < 1 Then
                                ReDim Preserve dResVer(1, 2)
                                ReDim Preserve yLabelVer(2)
                                dResVer(0, 2) = dSolicitaciones(0, iCantidadEst - 1)
                                dResVer(1, 2) = dSolicitaciones(1, iCantidadEst - 1)
                            End If
                        End If
                    End If
                Next

                ' The chosen layout miArmaduraElegida_O is copied out of the O calculator's
                ' multi-layout arrays into column 0, to match Armadura_Actual = 0.
                If iTipoSeccion = CON_O_RECTANGULAR Then

                    fLado_X(0) = mf_Lado_X(miArmaduraElegida_O)
                    fLado_Y(0) = mf_Lado_Y(miArmaduraElegida_O)

                    iBarras_Cantidad_Total(0) = mcCalcula_O.Barras_Cantidad_Total(miArmaduraElegida_O)

                    ReDim fBarra_X(iBarras_Cantidad_Total(0) - 1, 0)
                    ReDim fBarra_Y(iBarras_Cantidad_Total(0) - 1, 0)
                    ReDim fBarra_Area(iBarras_Cantidad_Total(0) - 1, 0)
                    For iCont = 0 To iBarras_Cantidad_Total(0) - 1
                        fBarra_X(iCont, 0) = mcCalcula_O.Barra_X(iCont, miArmaduraElegida_O)
                        fBarra_Y(iCont, 0) = mcCalcula_O.Barra_Y(iCont, miArmaduraElegida_O)
                        fBarra_Area(iCont, 0) = mcCalcula_O.Barra_Area(iCont, miArmaduraElegida_O)
                    Next

                    ' For the O rectangular case, the most-tensioned index is set to 2; the other
                    ' two indices keep their default of 0.
                    iBarra_Mas_Traccionada = 2

                    fSeccion_Area_Barras(0) = mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O)

                    dAuxiliar = mcCalcula_O.ShallowCopy()
                ElseIf iTipoSeccion = CON_O_CIRCULAR Then
                    ' The O circular case takes its diameter and bars from the chosen layout.
                    ' Lado_X and Lado_Y keep their default single zero, just as Diametro does for
                    ' rectangular sections.
                    dDiametro(0) = mf_Diametro(miArmaduraElegida_O)

                    iBarras_Cantidad_Total(0) = mcCalcula_O.Barras_Cantidad_Total(miArmaduraElegida_O)

                    ReDim fBarra_X(iBarras_Cantidad_Total(0) - 1, 0)
                    ReDim fBarra_Y(iBarras_Cantidad_Total(0) - 1, 0)
                    ReDim fBarra_Area(iBarras_Cantidad_Total(0) - 1, 0)
                    For iCont = 0 To iBarras_Cantidad_Total(0) - 1
                        fBarra_X(iCont, 0) = mcCalcula_O.Barra_X(iCont, miArmaduraElegida_O)
                        fBarra_Y(iCont, 0) = mcCalcula_O.Barra_Y(iCont, miArmaduraElegida_O)
                        fBarra_Area(iCont, 0) = mcCalcula_O.Barra_Area(iCont, miArmaduraElegida_O)
                    Next

                    fSeccion_Area_Barras(0) = mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O)

                    dAuxiliar = mcCalcula_O.ShallowCopy()

                End If
                fBarras_Epsilon = mcCalcula_O.Barras_Epsilon
                fBarras_Sigma = mcCalcula_O.Barras_Sigma
                fBarras_Pn = mcCalcula_O.Barras_Pn
                fBarras_MnX = mcCalcula_O.Barras_MnX
                fBarras_MnY = mcCalcula_O.Barras_MnY

        End Select

        ' Every section family hands its geometry and bar arrays to dAuxiliar at this point, so
        ' the strength calls below work on layout 0 of these local arrays.
        dAuxiliar.Lado_X = fLado_X
        dAuxiliar.Lado_Y = fLado_Y
        dAuxiliar.Diametro = dDiametro
        dAuxiliar.Barra_X = fBarra_X
        dAuxiliar.Barra_Y = fBarra_Y
        dAuxiliar.Barra_Area = fBarra_Area
        dAuxiliar.Barras_Epsilon = fBarras_Epsilon
        dAuxiliar.Barras_Sigma = fBarras_Sigma
        dAuxiliar.Barras_Pn = fBarras_Pn
        dAuxiliar.Barras_MnX = fBarras_MnX
        dAuxiliar.Barras_MnY = fBarras_MnY
        dAuxiliar.Seccion_Area_Barras = fSeccion_Area_Barras
        dAuxiliar.Barras_Cantidad_Total = iBarras_Cantidad_Total
        dAuxiliar.Armadura_Actual = 0
        dAuxiliar.Barra_Mas_Traccionada = iBarra_Mas_Traccionada
        dAuxiliar.Barra_Mas_Traccionada_Real = iBarra_Mas_Traccionada_Real
        dAuxiliar.Barra_Menos_Traccionada = iBarra_Menos_Traccionada

        ' Inicio runs once all geometry is assigned, and runs again after the second-pass
        ' mirroring. Strength calls come only after it.
        dAuxiliar.Inicio()

        ' The sweep starts with both strains at -0.003, which is uniform compression. The
        ' evaluation that follows fills the first point of both curves.
        fDeformMin = -0.003
        fDeformMax = fDeformMin
        fDeltaepsilon = 0.0005
        fEpsilonM = 0.0001   'Usa para minimizar el angulo entre las deformaciones.

        Select Case iTipoSeccion
            Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
            Case CON_F_CIRCULAR
                dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
            Case CON_V_SECCION_T
                dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
            Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                ' The oblique call takes the steel strain before the top-fibre strain, the reverse
                ' of the other strength calls.
                dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion,
                                                                                 fDeformMax,
                                                                                 fDeformMin,
                                                                                 fAnguloLambda)
        End Select

        ' The first point is stored scaled by 1000. The design curve uses φ·Pn, while the nominal
        ' curve and the capped auxiliary curve use Po as the axial value.
        fCoeficienteFi = dAuxiliar.CoeficienteFi
        iRes(0) = fCoeficienteFi
        dResDis(0, 0) = Format(Round(fCoeficienteFi * dAuxiliar.Mn * 1000, 4), "")
        dResDis(1, 0) = Format(Round(fCoeficienteFi * dAuxiliar.Pn * 1000, 4), "")
        ' Strain labels are built only when the section has bars; otherwise the label names the
        ' maximum axial strength.
        dRes(0) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=-0.003  εt=-0.003", "Máxima resistencia axil de diseño")
        dToolTipRes(0) = dRes(0)

        ' ::: diagrama de diseño
        dResDis2Aux(0, 0) = Format(Round(fCoeficienteFi * dAuxiliar.Mn * 1000, 4), "")
        dResDis2Aux(1, 0) = Format(Round(fCoeficienteFi * dAuxiliar.Po * 1000, 4), "")

        ' :: diag de resistencia nominal
        dRNom(0, 0) = Format(Round(dAuxiliar.Mn * 1000, 4), "")
        dRNom(1, 0) = Format(Round(dAuxiliar.Po * 1000, 4), "")
        dTolRNom(0) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=-0.003  εt=-0.003", "Máxima resistencia axil nominal a compresión")
        dToolTipRNom(0) = dTolRNom(0)

        ' The peak trackers are seeded with the uniform-compression point, so the first sweep step
        ' has a "previous" point to compare with.
        fMnMax = dAuxiliar.Mn
        fPn = dAuxiliar.Pn
        fPos = fCoeficienteFi * dAuxiliar.Mn
        dPos = fCoeficienteFi * dAuxiliar.Pn
        fPn0 = fCoeficienteFi * dAuxiliar.Pn

        ' This search for fEpsilon4 raises fDeformMax by fEpsilonM while φ·Po stays at or above
        ' fPn0. When φ·Po drops below, it steps back and divides the step by 10. It stops when
        ' φ·Po matches fPn0 within 1e-9 or the step falls below 1e-9; starting from 0.0001, the
        ' sixth division reaches 1e-10.
        Do
            Select Case iTipoSeccion
                Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                    dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#,
                                                                      fDeformMin,
                                                                      fDeformMax)
                Case CON_F_CIRCULAR
                    dAuxiliar.Seccion_Circular_Resistencia(0.0#,
                                                           fDeformMin,
                                                           fDeformMax)
                Case CON_V_SECCION_T
                    dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin,
                                                          fDeformMax)
                Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                    dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion,
                                                                                     fDeformMax,
                                                                                     fDeformMin,
                                                                                     fAnguloLambda)
            End Select

            If Abs(dAuxiliar.CoeficienteFi * dAuxiliar.Po - fPn0) < 0.000000001 OrElse
                    fEpsilonM < 0.000000001 Then
                fEpsilon4 = fDeformMax
                Exit Do
            End If
            If dAuxiliar.CoeficienteFi * dAuxiliar.Po < fPn0 Then
                fDeformMax -= fEpsilonM
                fEpsilonM /= 10
            End If
            fDeformMax += fEpsilonM
        Loop

        fDeltaepsilon = 0.0005
        fEpsilonM = 0.0001
        fDeformMin = -0.003

        ' The first sweep point after uniform compression is fDeformMax = -0.0029, one step of
        ' 0.0001 above -0.003.
        fEpsilonC1 = fDeformMin
        fDeformMax = fDeformMin + fEpsilonM
        bFlexion = True
        bMinimoPuntos = True 'para minimizar los puntos de calculo
        bMinimoPuntosMomento = True

        ' The loop condition uses <=, so the point with fDeformMin equal to Epsilon_s_Max is
        ' evaluated in this pass.
        While fDeformMin <= dAuxiliar.Epsilon_s_Max
            'Verifica si la deformación actual de la recta neutra no supera a la del momento máximo de interseccion.
            If Round(fDeformMax, 5) >= fEpsilon4 And Not bNada Then
                fDeformMax = fEpsilon4
                yToolTip = ""
                yNada = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0,
                            "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fEpsilon4, 6), "0.######"), "")
                bNada = True

            ElseIf dAuxiliar.Seccion_Area_Barras(0) > 0 AndAlso Round(fDeformMax, 5) >= 0 AndAlso
                  Round(fEpsilonC1, 5) < 0 Then
                'solo para la primera vuelta
                'cuando el epsilonmax es menor que cero
                fDeformMax = 0
                yToolTip = "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=0"
                yNada = yToolTip
            ElseIf dAuxiliar.Seccion_Area_Barras(0) > 0 AndAlso
                   Not bFluencia AndAlso
                   Round(fDeformMax, 5) >= dAuxiliar.fy / 200000 AndAlso Round(fEpsilonC1, 5) < dAuxiliar.fy / 200000 Then
                'solucion al pasaje por la deformacion fy/200000 = 0.00105
                fDeformMax = dAuxiliar.fy / 200000 'le saco la cuenta de 0.00105
                yToolTip = "εcu=-0.003  εt=εy=" & Format(Round(dAuxiliar.fy / 200000, 5), "0.#####")
                yNada = yToolTip

                bFluencia = True

            ElseIf dAuxiliar.Seccion_Area_Barras(0) > 0 AndAlso Round(fDeformMax, 5) >= 0.005 AndAlso Round(fEpsilonC1, 5) < 0.005 Then

                fDeformMax = 0.005
                yToolTip = "εcu=-0.003  εt=0.005"
                yNada = yToolTip

            ElseIf dAuxiliar.Seccion_Area_Barras(0) > 0 AndAlso fDeformMax = 99999999 Then
                'se verifica que pase por infinito
                yToolTip = "εcu=-0.003  εt=" & Double.PositiveInfinity
                yNada = yToolTip
            ElseIf dAuxiliar.Seccion_Area_Barras(0) > 0 AndAlso fDeformMax = dAuxiliar.Epsilon_s_Max AndAlso Abs(fDeformMin - dAuxiliar.Epsilon_s_Max) < 0.00001 Then
                'cuando la deformacion cero de la fibra mas traccionada se iguala a la fibra mas traccionada cuando 
                'solo hay tracciones puras
                yToolTip = "εc=" & Format(Round(dAuxiliar.Epsilon_s_Max, 4), "0.####") & "  εt=" & Format(Round(dAuxiliar.Epsilon_s_Max, 5), "0.#####")
                yNada = yToolTip
            Else
                yToolTip = ""
                yNada = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")
            End If
            ' The current strain pair is evaluated here; everything below reads Mn, Pn, Po and
            ' CoeficienteFi from dAuxiliar.
            Select Case iTipoSeccion
                Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                    dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                Case CON_F_CIRCULAR
                    dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                Case CON_V_SECCION_T
                    dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                    dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
            End Select

            'Verifica si encuentra el vector normal al diagrama en la interseccion con el eje de ordenadas
            If dAuxiliar.Mn <> fMnMax Then
                ' When the axial force changes from compression to tension between two points, a
                ' bisection finds the strain pair with P = 0. The same step is advanced while Pn
                ' stays positive; when it turns negative, the step is backed off and divided by
                ' 10. It ends when |Pn·1000| < 1e-6 or either step is tiny.
                If dAuxiliar.Pn < 0 AndAlso fPn > 0 AndAlso bMinimoPuntos Then

                    'Verificar que:
                    '-   CoeficienteFI y dAuxiliar.Mn tienen el mismo signo        / Ambos Positivos
                    '-   Solo debe aplicarse en la Zona Positiva\de 90º a 180º    / en un momento positivo y cero axil
                    fEpsilonS = fDeltaepsilon
                    fEpsilonMAux = fEpsilonM
                    fAng = fDeformMin
                    fAng2 = fDeformMax

                    While True
                        Select Case iTipoSeccion
                            Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                                dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                            Case CON_F_CIRCULAR
                                dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                            Case CON_V_SECCION_T
                                dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                            Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                                dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
                        End Select

                        fCoeficienteFi = dAuxiliar.CoeficienteFi
                        If Abs(dAuxiliar.Pn * 1000) < 0.000001 OrElse
                           fEpsilonM < 0.0000001 OrElse
                           fDeltaepsilon < 0.000001 Then
                            Exit While
                        Else
                            If (dAuxiliar.Pn < 0) Then
                                If bFlexion Then
                                    fDeformMax -= fEpsilonM
                                    fEpsilonM /= 10
                                Else
                                    fDeformMin -= fDeltaepsilon
                                    fDeltaepsilon /= 10
                                End If
                            End If
                            If bFlexion Then
                                fDeformMax += fEpsilonM
                            Else
                                fDeformMin += fDeltaepsilon
                            End If
                        End If
                    End While

                    ' The crossing point is stored with its axial force forced to exactly 0 on
                    ' both curves, and the nominal point's moment is Mn.
                    iPunto += 1
                    iRes(iPunto) = fCoeficienteFi
                    dResDis(0, iPunto) = Format(Round(fCoeficienteFi * dAuxiliar.Mn * 1000, 4), "")
                    dResDis(1, iPunto) = 0.0
                    dRes(iPunto) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0,
                                      "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")
                    dToolTipRes(iPunto) = dRes(iPunto)

                    dRNom(0, iPunto) = Format(Round(dAuxiliar.Mn * 1000, 4), "")
                    dRNom(1, iPunto) = 0.0
                    dTolRNom(iPunto) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0,
                                          "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")
                    dToolTipRNom(iPunto) = dTolRNom(iPunto)

                    bMinimoPuntos = False
                    'Guarda los valores de Mn y Pn obtenidos,
                    'para utilizarlos posteriormente al verificar
                    'si la salida es o no la correcta.
                    fMnD = fMnMax
                    fMnMax = dAuxiliar.Mn
                    fPn = dAuxiliar.Pn
                    fMnS = fPos
                    fPos = dAuxiliar.CoeficienteFi * dAuxiliar.Mn
                    dPos = dAuxiliar.CoeficienteFi * dAuxiliar.Pn

                    fEpsilonC = fEpsilonC1
                    fEpsilonC1 = fDeformMax

                    ' Restaura los parámetros para continuar con los cálculos.
                    fDeltaepsilon = fEpsilonS
                    fEpsilonM = fEpsilonMAux
                    fDeformMin = fAng
                    fDeformMax = fAng2

                    ' Actualiza la profundidad de la Neutra.
                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
                    End Select

                ElseIf Sign(dAuxiliar.Mn) <> Sign(fMnMax) AndAlso dAuxiliar.Mn <> 0 AndAlso fMnMax <> 0 AndAlso bMinimoPuntosMomento Then
                    ' Guarda los parámetros para continuar con los cálculos.
                    fEpsilonS = fDeltaepsilon
                    fEpsilonMAux = fEpsilonM
                    fAng = fDeformMin
                    fAng2 = fDeformMax
                    While True
                        Select Case iTipoSeccion
                            Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                                dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                            Case CON_F_CIRCULAR
                                dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                            Case CON_V_SECCION_T
                                dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                            Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                                dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion,
                                                                                                 fDeformMax,
                                                                                                 fDeformMin,
                                                                                                 fAnguloLambda)
                        End Select

                        fCoeficienteFi = dAuxiliar.CoeficienteFi
                        If Abs(dAuxiliar.Mn * 1000) < 0.000001 OrElse
                           fEpsilonM < 0.0000001 OrElse
                           fDeltaepsilon < 0.000001 Then
                            Exit While
                        Else
                            If Sign(dAuxiliar.Mn) <> Sign(fMnMax) Then
                                If bFlexion Then
                                    fDeformMax -= fEpsilonM
                                    fEpsilonM /= 10
                                Else
                                    fDeformMin -= fDeltaepsilon
                                    fDeltaepsilon /= 10
                                End If
                            Else
                                fMnMax = dAuxiliar.Mn
                            End If
                            If bFlexion Then
                                fDeformMax += fEpsilonM
                            Else
                                fDeformMin += fDeltaepsilon
                            End If
                        End If
                    End While
                    iPunto += 1
                    iRes(iPunto) = fCoeficienteFi

                    dResDis(0, iPunto) = 0.0
                    dResDis(1, iPunto) = Format(Round(fCoeficienteFi * dAuxiliar.Pn * 1000, 4), "")
                    dRes(iPunto) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")
                    dToolTipRes(iPunto) = dRes(iPunto)

                    dRNom(0, iPunto) = 0.0
                    dRNom(1, iPunto) = Format(Round(dAuxiliar.Po * 1000, 4), "")
                    dTolRNom(iPunto) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")
                    dToolTipRNom(iPunto) = dTolRNom(iPunto)

                    bMinimoPuntosMomento = False

                    'Guarda los valores de Mn y Pn obtenidos,
                    'para utilizarlos posteriormente al verificar
                    'si la salida es o no la correcta.
                    fMnD = fMnMax
                    fMnMax = dAuxiliar.Mn
                    fPn = dAuxiliar.Pn
                    fMnS = fPos
                    fPos = dAuxiliar.CoeficienteFi * dAuxiliar.Mn
                    dPos = dAuxiliar.CoeficienteFi * dAuxiliar.Pn

                    fEpsilonC = fEpsilonC1
                    fEpsilonC1 = fDeformMax

                    ' Restaura los parámetros para continuar con los cálculos.
                    fDeltaepsilon = fEpsilonS
                    fEpsilonM = fEpsilonMAux
                    fDeformMin = fAng
                    fDeformMax = fAng2

                    ' Actualiza la profundidad de la Neutra.
                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
                    End Select

                End If

                ' This test detects a nominal moment peak. The change from fMnD to fMnMax has a
                ' different sign from the change from fMnMax to the current Mn; for example, 10,
                ' 12 and then 11 give +2 followed by -1. DiagramaInteracciónMaximo then finds the
                ' peak strain between the two previous steel strains, and the section is
                ' re-evaluated there.
                If Not bMaximoNominal AndAlso
                       Sign(Round((fMnMax - fMnD), 5)) <> Sign(dAuxiliar.Mn - fMnMax) AndAlso
                       fMnD <> dAuxiliar.Mn AndAlso Abs(fMnMax - fMnD) > 0.00001 Then

                    fEpsilonC2 = DiagramaInteracciónMaximo(True, dAuxiliar, iTipoSeccion, fDeformMin, fDeformMax, fEpsilonC1, fEpsilonC, fAnguloLambda)
                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fEpsilonC2)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fEpsilonC2)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fEpsilonC2)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fEpsilonC2, fDeformMin, fAnguloLambda)
                    End Select
                    bMaximoNominal = True
                    ' If the peak equals the last stored moment within 1e-6, the code appends "Mn
                    ' máximo" to that point's label instead of adding a point. For a section
                    ' without bars, the design label is tagged too, and the design-peak search is
                    ' marked as done.
                    If Abs(dAuxiliar.Mn - fMnMax) < 0.000001 Then
                        If dAuxiliar.Seccion_Area_Barras(0) = 0 Then
                            dRes(iPunto) += IIf(dRes(iPunto) <> "", vbCrLf, "") + "Φ"c + "Mn máximo"
                            dToolTipRes(iPunto) = dRes(iPunto)
                            bMaximoDiseño = True
                        End If
                        dTolRNom(iPunto) += IIf(dTolRNom(iPunto) <> "", vbCrLf, "") + "Mn máximo"
                        dToolTipRNom(iPunto) = dTolRNom(iPunto)
                    Else
                        ' A new slot is opened for the peak. When the peak has a larger Pn than
                        ' the last stored point, it belongs before that point in sweep order: the
                        ' last point is copied one slot up, the peak takes its old slot, and
                        ' iPunto then advances past the copy. Otherwise the peak is simply
                        ' appended.
                        iPunto += 1
                        If fPn < dAuxiliar.Pn Then
                            fMnD = dAuxiliar.Mn
                            fEpsilonC = fEpsilonC2
                            iRes(iPunto) = iRes(iPunto - 1)
                            dResDis(0, iPunto) = dResDis(0, iPunto - 1)
                            dResDis(1, iPunto) = dResDis(1, iPunto - 1)
                            dRes(iPunto) = dRes(iPunto - 1)
                            dToolTipRes(iPunto) = dToolTipRes(iPunto - 1)
                            dRNom(0, iPunto) = dRNom(0, iPunto - 1)
                            dRNom(1, iPunto) = dRNom(1, iPunto - 1)
                            dTolRNom(iPunto) = dTolRNom(iPunto - 1)
                            dToolTipRNom(iPunto) = dToolTipRNom(iPunto - 1)
                            iPunto -= 1
                        Else
                            fMnD = fMnMax
                            fMnMax = dAuxiliar.Mn
                            fPn = dAuxiliar.Pn
                            fEpsilonC = fEpsilonC1
                            fEpsilonC1 = fEpsilonC2
                        End If
                        iRes(iPunto) = dAuxiliar.CoeficienteFi
                        dResDis(0, iPunto) = Format(Round(dAuxiliar.CoeficienteFi * dAuxiliar.Mn * 1000, 4), "")
                        dResDis(1, iPunto) = Format(Round(dAuxiliar.CoeficienteFi * dAuxiliar.Pn * 1000, 4), "")

                        ' Without bars, the nominal peak is also labelled as the design peak,
                        ' since φ does not change the ordering. With bars, the design label stays
                        ' empty and only the tooltip shows the strains.
                        If dAuxiliar.Seccion_Area_Barras(0) = 0 Then
                            dRes(iPunto) = "ΦMn máximo"
                            dToolTipRes(iPunto) = dRes(iPunto)
                            bMaximoDiseño = True
                        Else
                            dRes(iPunto) = ""
                            dToolTipRes(iPunto) = "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fEpsilonC2, 6), "0.######")
                        End If

                        dRNom(0, iPunto) = Format(Round(dAuxiliar.Mn * 1000, 4), "")
                        dRNom(1, iPunto) = Format(Round(dAuxiliar.Pn * 1000, 4), "")
                        dTolRNom(iPunto) = "Mn máximo"
                        dToolTipRNom(iPunto) = dTolRNom(iPunto)
                        If (fPn < dAuxiliar.Pn) Then iPunto += 1
                    End If

                    ' The section is re-evaluated at the current sweep pair after the peak
                    ' evaluation, before the design-peak test and the regular store.
                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
                    End Select
                End If

                ' This is the same turning-point test as above, but on the design moment φ·Mn
                ' using fMnS, fPos and the current value. It runs only while no design peak has
                ' been recorded.
                If Not bMaximoDiseño AndAlso
                      Sign(Round((fPos - fMnS), 5)) <> Sign(dAuxiliar.CoeficienteFi * dAuxiliar.Mn - fPos) AndAlso
                       fMnS <> dAuxiliar.CoeficienteFi * dAuxiliar.Mn AndAlso Abs(fPos - fMnS) > 0.000001 Then
                    fEpsilonC2 = DiagramaInteracciónMaximo(False, dAuxiliar, iTipoSeccion, fDeformMin, fDeformMax, fEpsilonC1, fEpsilonC, fAnguloLambda)
                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fEpsilonC2)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fEpsilonC2)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fEpsilonC2)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fEpsilonC2, fDeformMin, fAnguloLambda)
                    End Select
                    bMaximoDiseño = True
                    ' If the design peak matches the last stored design moment within 1e-6, the
                    ' label and tooltip are tagged and no point is added.
                    If Abs(dAuxiliar.CoeficienteFi * dAuxiliar.Mn - fPos) < 0.000001 Then
                        dRes(iPunto) += IIf(dRes(iPunto) <> "", vbCrLf, "") + "Φ"c + "Mn máximo"
                        dToolTipRes(iPunto) &= "  ΦMn máximo"
                    Else
                        ' The insertion follows the nominal case, ordered by design axial force
                        ' dPos. When the peak goes before the last point, both fMnD and fMnS take
                        ' the peak so the next tests compare with it.
                        iPunto += 1
                        If dPos < dAuxiliar.CoeficienteFi * dAuxiliar.Pn Then
                            fMnD = dAuxiliar.Mn
                            fMnS = dAuxiliar.CoeficienteFi * dAuxiliar.Mn
                            fEpsilonC = fEpsilonC2
                            iRes(iPunto) = iRes(iPunto - 1)
                            dResDis(0, iPunto) = dResDis(0, iPunto - 1)
                            dResDis(1, iPunto) = dResDis(1, iPunto - 1)
                            dRes(iPunto) = dRes(iPunto - 1)
                            dToolTipRes(iPunto) = dToolTipRes(iPunto - 1)
                            dRNom(0, iPunto) = dRNom(0, iPunto - 1)
                            dRNom(1, iPunto) = dRNom(1, iPunto - 1)
                            dTolRNom(iPunto) = dTolRNom(iPunto - 1)
                            dToolTipRNom(iPunto) = dToolTipRNom(iPunto - 1)
                            iPunto -= 1
                        Else
                            fMnD = fMnMax
                            fMnMax = dAuxiliar.Mn
                            fPn = dAuxiliar.Pn
                            fMnS = fPos
                            fPos = dAuxiliar.CoeficienteFi * dAuxiliar.Mn
                            dPos = dAuxiliar.CoeficienteFi * dAuxiliar.Pn
                            fEpsilonC = fEpsilonC1
                            fEpsilonC1 = fEpsilonC2
                        End If
                        iRes(iPunto) = dAuxiliar.CoeficienteFi
                        dResDis(0, iPunto) = Format(Round(dAuxiliar.CoeficienteFi * dAuxiliar.Mn * 1000, 4), "")
                        dResDis(1, iPunto) = Format(Round(dAuxiliar.CoeficienteFi * dAuxiliar.Pn * 1000, 4), "")

                        dRes(iPunto) = "ΦMn máximo"
                        dToolTipRes(iPunto) = "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fEpsilonC2, 6), "0.######") & "  ΦMn máximo"
                        dRNom(0, iPunto) = Format(Round(dAuxiliar.Mn * 1000, 4), "")
                        dRNom(1, iPunto) = Format(Round(dAuxiliar.Pn * 1000, 4), "")
                        ' At a design-peak point, the nominal label is left empty and the nominal
                        ' tooltip takes the current sweep label yToolTip.
                        dTolRNom(iPunto) = ""
                        dToolTipRNom(iPunto) = yToolTip
                        If dPos < dAuxiliar.CoeficienteFi * dAuxiliar.Pn Then
                            iPunto += 1
                        End If
                    End If

                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
                    End Select
                End If

                ' The current sweep point is appended to both curves with its φ and labels. The
                ' nominal axial value uses Po and the design axial value uses φ·Pn.
                iPunto += 1

                fCoeficienteFi = dAuxiliar.CoeficienteFi
                iRes(iPunto) = fCoeficienteFi
                dResDis(0, iPunto) = Format(Round(fCoeficienteFi * dAuxiliar.Mn * 1000, 4), "")
                dResDis(1, iPunto) = Format(Round(fCoeficienteFi * dAuxiliar.Pn * 1000, 4), "")
                dRes(iPunto) = yToolTip
                dToolTipRes(iPunto) = yNada

                dRNom(0, iPunto) = Format(Round(dAuxiliar.Mn * 1000, 4), "")
                dRNom(1, iPunto) = Format(Round(dAuxiliar.Po * 1000, 4), "")
                dTolRNom(iPunto) = yToolTip
                dToolTipRNom(iPunto) = yNada

                ' Points up to the cap strain fEpsilon4 are also collected as (φ·Mn, φ·Po) for the
                ' capped curve.
                If fDeformMax <= fEpsilon4 Then
                    iCont2 += 1
                    dResDis2Aux(0, iCont2) = Format(Round(fCoeficienteFi * dAuxiliar.Mn * 1000, 4), "")
                    dResDis2Aux(1, iCont2) = Format(Round(fCoeficienteFi * dAuxiliar.Po * 1000, 4), "")
                    dRes2Aux(iCont2) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=-0.003  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")
                End If

                ' The trackers shift by one point: the previous values become the values one point
                ' earlier, and the current point becomes the previous one.
                fMnD = fMnMax
                fMnMax = dAuxiliar.Mn
                fPn = dAuxiliar.Pn
                fMnS = fPos
                fPos = dAuxiliar.CoeficienteFi * dAuxiliar.Mn
                dPos = dAuxiliar.CoeficienteFi * dAuxiliar.Pn

                fEpsilonC = fEpsilonC1
                fEpsilonC1 = fDeformMax
            Else
                fEpsilonC = fEpsilonC1
                fEpsilonC1 = fDeformMax
            End If

            ' While below its limit, the steel strain advances by fEpsilonM and is floored to 4
            ' decimals. The 1.001 factor keeps float error from flooring back to the same strain;
            ' for example, -0.0029 + 0.0001001 = -0.0027999, which floors to -0.0028. Past 0.01
            ' the step grows to 0.01. Beyond Epsilon_s_Max or 0.1, the strain is clamped and
            ' fDeformMin starts to move instead.
            If fDeformMax < dAuxiliar.Epsilon_s_Max Then

                fDeformMax = Floor((fDeformMax + 1.001 * fEpsilonM) * 10000) / 10000
                If fDeformMax > dAuxiliar.Epsilon_s_Max OrElse fDeformMax > 0.1 Then
                    fDeformMax = dAuxiliar.Epsilon_s_Max
                    bFlexion = False
                ElseIf fDeformMax >= 0.01 Then
                    fEpsilonM = 0.01
                End If

            ElseIf fDeformMax = 99999999 Then
                GoTo ultimopuntodecompresion
            ElseIf fDeformMin < 0.005 Then
                fDeformMin = Round(fDeformMin + fDeltaepsilon, 5)
            ElseIf Abs(fDeformMin - dAuxiliar.Epsilon_s_Max) < 0.000001 Then
                fDeformMin += 0.1
            Else
                fDeformMin = dAuxiliar.Epsilon_s_Max
            End If
        End While
ultimopuntodecompresion:

        ' The capped points are reversed into dResDis2, so that index iCont2 holds the
        ' uniform-compression point and index 0 holds the last capped point.
        For iCont = 0 To iCont2
            dResDis2(0, iCont2 - iCont) = dResDis2Aux(0, iCont)
            dResDis2(1, iCont2 - iCont) = dResDis2Aux(1, iCont)
            dToolTipRes2(iCont2 - iCont) = dRes2Aux(iCont)
        Next

        ' The uniform-compression end of the capped curve gets its label here, and iAux marks
        ' where the second pass will append.
        dRes2(iCont2) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=-0.003  εt=-0.003", "Máxima resistencia axil de diseño (sin reducir)")
        dToolTipRes2(iCont2) = dRes2(iCont2)
        iAux = iCont2
        ' For the second pass, circular bars are laid out again with the last argument True. V
        ' rectangular and T sections negate every bar's y and swap the most- and least-tensioned
        ' indices. F rectangular and O sections keep their geometry.
        Select Case iTipoSeccion
            Case CON_F_CIRCULAR
                fSeccion_Area_Barras(0) = mcCalcula_F.Seccion_Circular_Armaduras(dDiametro(0) / 2, iBarras_Cantidad_Total(0), mcCalcula_F.ArmaduraTotal / iBarras_Cantidad_Total(0), mf_D1s, miCircularEsquemaArmado_F, True)
                dAuxiliar.Barra_X = mcCalcula_F.Barra_X
                dAuxiliar.Barra_Y = mcCalcula_F.Barra_Y
                dAuxiliar.Barra_Area = mcCalcula_F.Barra_Area
            Case CON_V_RECTANGULAR
                For iCont = 0 To iBarras_Cantidad_Total(0) - 1
                    fBarra_Y(iCont, 0) = -fBarra_Y(iCont, 0)
                Next
                dAuxiliar.Barra_X = fBarra_X
                dAuxiliar.Barra_Y = fBarra_Y
                dAuxiliar.Barra_Area = fBarra_Area
                dAuxiliar.Barra_Mas_Traccionada = iBarra_Menos_Traccionada
                dAuxiliar.Barra_Mas_Traccionada_Real = iBarra_Mas_Traccionada_Real
                dAuxiliar.Barra_Menos_Traccionada = iBarra_Mas_Traccionada
            Case CON_V_SECCION_T
                For iCont = 0 To iBarras_Cantidad_Total(0) - 1
                    fBarra_Y(iCont, 0) = -fBarra_Y(iCont, 0)
                Next
                dAuxiliar.Barra_X = fBarra_X
                dAuxiliar.Barra_Y = fBarra_Y
                dAuxiliar.Barra_Area = fBarra_Area
                dAuxiliar.Barra_Mas_Traccionada = iBarra_Menos_Traccionada
                dAuxiliar.Barra_Menos_Traccionada = iBarra_Mas_Traccionada
                ' The T geometry is turned upside down: Yg is measured from the other face (H = 60
                ' and Yg = 20 give 40), the web and flange widths swap, and Hf becomes H − Hf.
                dAuxiliar.Yg = Val(txtH_V.Text) - dAuxiliar.Yg
                dAuxiliar.Bw = Val(txtB_V.Text)
                dAuxiliar.B = Val(txtBw_V.Text)
                dAuxiliar.Hf = Val(txtH_V.Text) - Val(txtHf_V.Text)
        End Select

        ' Inicio runs again because the geometry changed.
        dAuxiliar.Inicio()

        fDeformMin = -0.003
        fDeformMax = fDeformMin
        fDeltaepsilon = 0.0005
        fEpsilonM = 0.0001   'Usa para minimizar el angulo entre las deformaciones.
        bMinimoPuntos = True
        bMinimoPuntosMomento = True

        'DEFINO LA PROFUNDIDAD DE LA ARMADURA TRACCIONADA
        While True
            Select Case iTipoSeccion
                Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                    dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                Case CON_F_CIRCULAR
                    dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                Case CON_V_SECCION_T
                    dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                    dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
            End Select

            If Abs(dAuxiliar.CoeficienteFi * dAuxiliar.Po - fPn0) < 0.000000001 OrElse
                fEpsilonM < 0.000000001 Then
                fEpsilon5 = fDeformMax
                Exit While
            End If
            If dAuxiliar.CoeficienteFi * dAuxiliar.Po < fPn0 Then
                fDeformMax -= fEpsilonM
                fEpsilonM /= 10
            End If
            fDeformMax += fEpsilonM
        End While

        'primer punto de calculo e inicializacion de variables
        fDeltaepsilon = 0.0005
        fEpsilonM = 0.0001
        fDeformMin = -0.003

        fDeformMax = fDeformMin + fEpsilonM
        fEpsilonC1 = fDeformMax
        fMnMax = -dRNom(0, 0) / 1000
        fPn = dRNom(1, 0) / 1000
        fPos = -dResDis(0, 0) / 1000
        dPos = dResDis(1, 0) / 1000
        fMnD = fMnMax
        fMnS = fPos
        fEpsilonC = -999999999
        bFlexion = True
        iCont2 = 0
        bNada = False
        bFluencia = False

        ' This loop condition is strict, so the point with fDeformMin exactly at Epsilon_s_Max is
        ' not evaluated in this pass. The snap branches below match the first pass, except that
        ' there are no infinity or pure-tension labels.
        While fDeformMin < dAuxiliar.Epsilon_s_Max

            If Round(fDeformMax, 5) >= fEpsilon5 And Not bNada Then
                fDeformMax = fEpsilon5
                yToolTip = ""
                yNada = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fEpsilon5, 6), "0.######"), "")
                bNada = True

            ElseIf dAuxiliar.Seccion_Area_Barras(0) > 0 AndAlso Round(fDeformMax, 5) >= 0 AndAlso Round(fEpsilonC1, 5) < 0 Then 'solo para la primera vuelta
                fDeformMax = 0
                yToolTip = "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=0"
                yNada = yToolTip

            ElseIf dAuxiliar.Seccion_Area_Barras(0) > 0 AndAlso
                   Not bFluencia AndAlso
                   Round(fDeformMax, 5) >= dAuxiliar.fy / 200000 AndAlso Round(fEpsilonC1, 5) < dAuxiliar.fy / 200000 Then
                'solucion al pasaje por la deformacion fy/200000 = 0.00105
                fDeformMax = dAuxiliar.fy / 200000 'le saco la cuenta de 0.00105
                yToolTip = "εcu=-0.003  εt=εy=" & Format(Round(dAuxiliar.fy / 200000, 5), "0.#####")
                yNada = yToolTip
                bFluencia = True
            ElseIf dAuxiliar.Seccion_Area_Barras(0) > 0 AndAlso Round(fDeformMax, 5) >= 0.005 AndAlso Round(fEpsilonC1, 5) < 0.005 Then

                fDeformMax = 0.005
                yToolTip = "εcu=-0.003  εt=0.005"
                yNada = yToolTip

            Else
                yToolTip = ""
                yNada = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")

            End If

            Select Case iTipoSeccion
                Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                    dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                Case CON_F_CIRCULAR
                    dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                Case CON_V_SECCION_T
                    dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                    dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
            End Select

            'Verifica si encuentra el vector normal al diagrama en la interseccion con el eje de ordenadas
            If dAuxiliar.Mn <> fMnMax Then
                ' This is the same P = 0 bisection as in the first pass; its point is written into
                ' the second-pass buffers at iConts.
                If dAuxiliar.Pn < 0 AndAlso fPn > 0 AndAlso bMinimoPuntos Then
                    'Verificar que:
                    '-   CoeficienteFI y dAuxiliar.Mn tienen el mismo signo        / Ambos Positivos
                    '-   Solo debe aplicarse en la Zona Positiva\de 90º a 180º    / en un momento positivo y cero axil

                    fEpsilonS = fDeltaepsilon
                    fEpsilonMAux = fEpsilonM
                    fAng = fDeformMin
                    fAng2 = fDeformMax
                    While True
                        Select Case iTipoSeccion
                            Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                                dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                            Case CON_F_CIRCULAR
                                dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                            Case CON_V_SECCION_T
                                dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                            Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                                dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
                        End Select

                        fCoeficienteFi = dAuxiliar.CoeficienteFi

                        If Abs(dAuxiliar.Pn * 1000) < 0.000001 OrElse
                           fEpsilonM < 0.0000001 OrElse
                           fDeltaepsilon < 0.000001 Then
                            Exit While

                        Else
                            If (dAuxiliar.Pn < 0) Then
                                If bFlexion Then
                                    fDeformMax -= fEpsilonM
                                    fEpsilonM /= 10
                                Else
                                    fDeformMin -= fDeltaepsilon
                                    fDeltaepsilon /= 10
                                End If
                            End If
                            If bFlexion Then
                                fDeformMax += fEpsilonM
                            Else
                                fDeformMin += fDeltaepsilon
                            End If
                        End If
                    End While
                    iConts += 1
                    iRes2(iConts) = fCoeficienteFi
                    dResDis2d1(0, iConts) = Format(Round(fCoeficienteFi * dAuxiliar.Mn * 1000, 4), "")
                    dResDis2d1(1, iConts) = 0.0
                    dRes2d(iConts) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")
                    dToolTipRes2d1(iConts) = dRes2d(iConts)

                    dRNom2(0, iConts) = Format(Round(dAuxiliar.Mn * 1000, 4), "")
                    dRNom2(1, iConts) = 0.0
                    dTolRNom2(iConts) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")
                    dToolTipRNom2(iConts) = dTolRNom2(iConts)

                    bMinimoPuntos = False
                    'Guarda los valores de Mn y Pn obtenidos,
                    'para utilizarlos posteriormente al verificar
                    'si la salida es o no la correcta.
                    fMnD = fMnMax
                    fMnMax = dAuxiliar.Mn
                    fPn = dAuxiliar.Pn
                    fMnS = fPos
                    fPos = dAuxiliar.CoeficienteFi * dAuxiliar.Mn
                    dPos = dAuxiliar.CoeficienteFi * dAuxiliar.Pn

                    fEpsilonC = fEpsilonC1
                    fEpsilonC1 = fDeformMax

                    ' Restaura los parámetros para continuar con los cálculos.
                    fDeltaepsilon = fEpsilonS
                    fEpsilonM = fEpsilonMAux
                    fDeformMin = fAng
                    fDeformMax = fAng2

                    ' Actualiza la profundidad de la Neutra.
                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
                    End Select

                ElseIf Sign(dAuxiliar.Mn) <> Sign(fMnMax) AndAlso dAuxiliar.Mn <> 0 AndAlso fMnMax <> 0 AndAlso bMinimoPuntosMomento Then

                    fEpsilonS = fDeltaepsilon
                    fEpsilonMAux = fEpsilonM
                    fAng = fDeformMin
                    fAng2 = fDeformMax
                    While True
                        Select Case iTipoSeccion
                            Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                                dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                            Case CON_F_CIRCULAR
                                dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                            Case CON_V_SECCION_T
                                dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                            Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                                dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
                        End Select
                        fCoeficienteFi = dAuxiliar.CoeficienteFi
                        If Abs(dAuxiliar.Mn * 1000) < 0.000001 OrElse
                           fEpsilonM < 0.0000001 OrElse
                           fDeltaepsilon < 0.000001 Then
                            Exit While
                        Else
                            If Sign(dAuxiliar.Mn) <> Sign(fMnMax) Then
                                If bFlexion Then
                                    fDeformMax -= fEpsilonM
                                    fEpsilonM /= 10
                                Else
                                    fDeformMin -= fDeltaepsilon
                                    fDeltaepsilon /= 10
                                End If
                            Else
                                fMnMax = dAuxiliar.Mn
                            End If
                            If bFlexion Then
                                fDeformMax += fEpsilonM
                            Else
                                fDeformMin += fDeltaepsilon
                            End If
                        End If
                    End While
                    iConts += 1
                    iRes2(iConts) = fCoeficienteFi
                    dResDis2d1(0, iConts) = 0.0
                    dResDis2d1(1, iConts) = Format(Round(fCoeficienteFi * dAuxiliar.Pn * 1000, 4), "")
                    dRes2d(iConts) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")
                    dToolTipRes2d1(iConts) = dRes2d(iConts)

                    dRNom2(0, iConts) = 0.0
                    dRNom2(1, iConts) = Format(Round(dAuxiliar.Po * 1000, 4), "")
                    dTolRNom2(iConts) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")
                    dToolTipRNom2(iConts) = dTolRNom2(iConts)

                    bMinimoPuntosMomento = False
                    'Guarda los valores de Mn y Pn obtenidos,
                    'para utilizarlos posteriormente al verificar
                    'si la salida es o no la correcta.
                    fMnD = fMnMax
                    fMnMax = dAuxiliar.Mn
                    fPn = dAuxiliar.Pn
                    fMnS = fPos
                    fPos = dAuxiliar.CoeficienteFi * dAuxiliar.Mn
                    dPos = dAuxiliar.CoeficienteFi * dAuxiliar.Pn
                    fEpsilonC = fEpsilonC1
                    fEpsilonC1 = fDeformMax

                    ' Restaura los parámetros para continuar con los cálculos.
                    fDeltaepsilon = fEpsilonS
                    fEpsilonM = fEpsilonMAux
                    fDeformMin = fAng
                    fDeformMax = fAng2

                    ' Actualiza la profundidad de la Neutra.
                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
                    End Select

                End If

                ' On this side, the moment turning point is labelled "Mn mínimo". The guard
                ' compares fMnD with the negated current Mn.
                If Not bMinimoNominal AndAlso
                       Sign(Round((fMnMax - fMnD), 5)) <> Sign(dAuxiliar.Mn - fMnMax) AndAlso
                       fMnD <> -dAuxiliar.Mn AndAlso Abs(fMnMax - fMnD) > 0.00001 Then
                    fEpsilonC2 = DiagramaInteracciónMaximo(True, dAuxiliar, iTipoSeccion, fDeformMin, fDeformMax, fEpsilonC1, fEpsilonC, fAnguloLambda)
                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fEpsilonC2)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fEpsilonC2)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fEpsilonC2)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fEpsilonC2, fDeformMin, fAnguloLambda)
                    End Select
                    bMinimoNominal = True

                    ' A coincident minimum tags the last second-pass point; otherwise the point is
                    ' inserted before or after it by axial force, with the same slot shuffle as in
                    ' the first pass.
                    If (Abs(dAuxiliar.Mn - fMnMax) < 0.000001) Then
                        If dAuxiliar.Seccion_Area_Barras(0) = 0 Then
                            dRes2d(iConts) += IIf(dRes2d(iConts) <> "", vbCrLf, "") + "Φ"c + "Mn mínimo"
                            dToolTipRes2d1(iConts) = dRes2d(iConts)
                            bMinimoDiseño = True
                        End If
                        dTolRNom2(iConts) += IIf(dTolRNom2(iConts) <> "", vbCrLf, "") + "Mn mínimo"
                        dToolTipRNom2(iConts) = dTolRNom2(iConts)
                    Else
                        iConts += 1
                        If fPn < dAuxiliar.Pn Then
                            iRes2(iConts) = iRes2(iConts - 1)
                            dResDis2d1(0, iConts) = dResDis2d1(0, iConts - 1)
                            dResDis2d1(1, iConts) = dResDis2d1(1, iConts - 1)
                            dRes2d(iConts) = dRes2d(iConts - 1)
                            dToolTipRes2d1(iConts) = dToolTipRes2d1(iConts - 1)
                            dRNom2(0, iConts) = dRNom2(0, iConts - 1)
                            dRNom2(1, iConts) = dRNom2(1, iConts - 1)
                            dTolRNom2(iConts) = dTolRNom2(iConts - 1)
                            dToolTipRNom2(iConts) = dToolTipRNom2(iConts - 1)

                            iConts -= 1
                        Else
                            fMnD = fMnMax
                            fMnMax = dAuxiliar.Mn
                            fPn = dAuxiliar.Pn
                            fEpsilonC = fEpsilonC1
                            fEpsilonC1 = fEpsilonC2
                        End If

                        iRes2(iConts) = dAuxiliar.CoeficienteFi
                        dResDis2d1(0, iConts) = Format(Round(dAuxiliar.CoeficienteFi * dAuxiliar.Mn * 1000, 4), "")
                        dResDis2d1(1, iConts) = Format(Round(dAuxiliar.CoeficienteFi * dAuxiliar.Pn * 1000, 4), "")
                        If dAuxiliar.Seccion_Area_Barras(0) = 0 Then
                            dRes2d(iConts) = "ΦMn mínimo"
                            dToolTipRes2d1(iConts) = dRes2d(iConts)
                            bMinimoDiseño = True
                        Else
                            dRes2d(iConts) = ""
                            dToolTipRes2d1(iConts) = "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fEpsilonC2, 6), "0.######")
                        End If
                        dRNom2(0, iConts) = Format(Round(dAuxiliar.Mn * 1000, 4), "")
                        dRNom2(1, iConts) = Format(Round(dAuxiliar.Pn * 1000, 4), "")
                        dTolRNom2(iConts) = "Mn mínimo"
                        dToolTipRNom2(iConts) = dTolRNom2(iConts)

                        If fPn < dAuxiliar.Pn Then iConts += 1
                    End If

                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
                    End Select
                End If

                ' For the design minimum, coincidence is tested against the stored design moment
                ' of the last point (both ×1000) within 0.001, instead of against fPos.
                If Not bMinimoDiseño AndAlso
                 Sign(Round((fPos - fMnS), 5)) <> Sign(dAuxiliar.CoeficienteFi * dAuxiliar.Mn - fPos) AndAlso
                  fMnS <> -dAuxiliar.CoeficienteFi * dAuxiliar.Mn AndAlso Abs(fPos - fMnS) > 0.000001 Then
                    fEpsilonC2 = DiagramaInteracciónMaximo(False, dAuxiliar, iTipoSeccion, fDeformMin, fDeformMax, fEpsilonC1, fEpsilonC, fAnguloLambda)
                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fEpsilonC2)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fEpsilonC2)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fEpsilonC2)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fEpsilonC2, fDeformMin, fAnguloLambda)
                    End Select
                    bMinimoDiseño = True

                    If Abs((dAuxiliar.CoeficienteFi * dAuxiliar.Mn) * 1000 - dResDis2d1(0, iConts)) < 0.001 Then
                        dRes2d(iConts) += IIf(dRes2d(iConts) <> "", vbCrLf, "") + "Φ"c + "Mn mínimo"
                        dToolTipRes2d1(iConts) &= "  ΦMn mínimo"
                    Else
                        iConts += 1
                        If dPos < dAuxiliar.CoeficienteFi * dAuxiliar.Pn Then
                            fMnD = dAuxiliar.Mn
                            fMnS = dAuxiliar.CoeficienteFi * dAuxiliar.Mn
                            fEpsilonC = fEpsilonC2
                            iRes2(iConts) = iRes2(iConts - 1)
                            dResDis2d1(0, iConts) = dResDis2d1(0, iConts - 1)
                            dResDis2d1(1, iConts) = dResDis2d1(1, iConts - 1)
                            dRes2d(iConts) = dRes2d(iConts - 1)
                            dToolTipRes2d1(iConts) = dToolTipRes2d1(iConts - 1)
                            dRNom2(0, iConts) = dRNom2(0, iConts - 1)
                            dRNom2(1, iConts) = dRNom2(1, iConts - 1)
                            dTolRNom2(iConts) = dTolRNom2(iConts - 1)
                            dToolTipRNom2(iConts) = dToolTipRNom2(iConts - 1)
                            iConts -= 1
                        Else
                            fMnD = fMnMax
                            fMnMax = dAuxiliar.Mn
                            fPn = dAuxiliar.Pn
                            fMnS = fPos
                            fPos = dAuxiliar.CoeficienteFi * dAuxiliar.Mn
                            dPos = dAuxiliar.CoeficienteFi * dAuxiliar.Pn
                            fEpsilonC = fEpsilonC1
                            fEpsilonC1 = fEpsilonC2
                        End If

                        iRes2(iConts) = dAuxiliar.CoeficienteFi
                        dResDis2d1(0, iConts) = Format(Round(dAuxiliar.CoeficienteFi * dAuxiliar.Mn * 1000, 4), "")
                        dResDis2d1(1, iConts) = Format(Round(dAuxiliar.CoeficienteFi * dAuxiliar.Pn * 1000, 4), "")
                        dRes2d(iConts) = "ΦMn mínimo"
                        dToolTipRes2d1(iConts) = "εcu=" & Format(Round(fDeformMin, 5), "0.#####") & "  εt=" & Format(Round(fEpsilonC2, 6), "0.######") & "  ΦMn mínimo"
                        dRNom2(0, iConts) = Format(Round(dAuxiliar.Mn * 1000, 4), "")
                        dRNom2(1, iConts) = Format(Round(dAuxiliar.Pn * 1000, 4), "")
                        dTolRNom2(iConts) = ""
                        dToolTipRNom2(iConts) = yToolTip

                        If dPos < dAuxiliar.CoeficienteFi * dAuxiliar.Pn Then iConts += 1
                    End If

                    Select Case iTipoSeccion
                        Case CON_F_RECTANGULAR_DOBLE_ARMADURA, CON_V_RECTANGULAR
                            dAuxiliar.Seccion_Rectangular_Resistencia_Oblicua(0.0#, fDeformMin, fDeformMax)
                        Case CON_F_CIRCULAR
                            dAuxiliar.Seccion_Circular_Resistencia(0.0#, fDeformMin, fDeformMax)
                        Case CON_V_SECCION_T
                            dAuxiliar.Seccion_T_Resistencia_Recta(fDeformMin, fDeformMax)
                        Case CON_O_RECTANGULAR, CON_O_CIRCULAR
                            dAuxiliar.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, fDeformMax, fDeformMin, fAnguloLambda)
                    End Select
                End If

                ' The current point is appended to the second-pass buffers. Its design values are
                ' formatted with "0.####" instead of the general format.
                iConts += 1

                fCoeficienteFi = dAuxiliar.CoeficienteFi
                iRes2(iConts) = fCoeficienteFi
                dResDis2d1(0, iConts) = Format(Round(fCoeficienteFi * dAuxiliar.Mn * 1000, 4), "0.####")
                dResDis2d1(1, iConts) = Format(Round(fCoeficienteFi * dAuxiliar.Pn * 1000, 4), "0.####")
                dRes2d(iConts) = yToolTip
                dToolTipRes2d1(iConts) = yNada

                dRNom2(0, iConts) = Format(Round(dAuxiliar.Mn * 1000, 4), "")
                dRNom2(1, iConts) = Format(Round(dAuxiliar.Po * 1000, 4), "")
                dTolRNom2(iConts) = yToolTip
                dToolTipRNom2(iConts) = yNada
                ' -------------------------------------------------------------------------------------------------------------------------------------------------
                If fDeformMax <= fEpsilon5 Then
                    iCont2 += 1
                    dResDis2Aux(0, iCont2) = Format(Round(fCoeficienteFi * dAuxiliar.Mn * 1000, 4), "")
                    dResDis2Aux(1, iCont2) = Format(Round(fCoeficienteFi * dAuxiliar.Po * 1000, 4), "")
                    dRes2Aux(iCont2) = IIf(dAuxiliar.Seccion_Area_Barras(0) > 0, "εcu=-0.003  εt=" & Format(Round(fDeformMax, 6), "0.######"), "")
                End If
                ' -------------------------------------------------------------------------------------------------------------------------------------------------

                fMnD = fMnMax
                fMnMax = dAuxiliar.Mn
                fPn = dAuxiliar.Pn
                fMnS = fPos
                fPos = dAuxiliar.CoeficienteFi * dAuxiliar.Mn
                dPos = dAuxiliar.CoeficienteFi * dAuxiliar.Pn

                fEpsilonC = fEpsilonC1
                fEpsilonC1 = fDeformMax
            Else
                fEpsilonC = fEpsilonC1
                fEpsilonC1 = fDeformMax
            End If

            If fDeformMax < dAuxiliar.Epsilon_s_Max Then

                ' This uses the same strain stepping as the first pass. When the clamp is
                ' 99999999, the loop is left immediately after clamping, and fDeformMin is not
                ' rounded here.
                fDeformMax = Floor((fDeformMax + 1.001 * fEpsilonM) * 10000) / 10000

                If fDeformMax > dAuxiliar.Epsilon_s_Max OrElse fDeformMax > 0.1 Then
                    fDeformMax = dAuxiliar.Epsilon_s_Max
                    bFlexion = False
                    If (fDeformMax = 99999999) Then GoTo segundociclo
                ElseIf fDeformMax >= 0.01 Then
                    fEpsilonM = 0.01
                End If

            ElseIf fDeformMax = 99999999 Then
                GoTo segundociclo
            ElseIf fDeformMin < 0.005 Then
                fDeformMin = fDeformMin + fDeltaepsilon
            ElseIf Abs(fDeformMin - dAuxiliar.Epsilon_s_Max) < 0.000001 Then
                fDeformMin += 0.1
            Else
                fDeformMin = dAuxiliar.Epsilon_s_Max
            End If

        End While
segundociclo:

        ' The second capped curve is appended after iAux with its moment negated, so it runs on
        ' the opposite moment side from the compression end.
        For iCont = 1 To iCont2
            dResDis2(0, iAux + iCont) = -dResDis2Aux(0, iCont)
            dResDis2(1, iAux + iCont) = dResDis2Aux(1, iCont)
            dToolTipRes2(iAux + iCont) = dRes2Aux(iCont)
        Next

        iAux += iCont2

        ' The second-pass points are appended in reverse order with their moments negated. The
        ' polygon therefore runs from compression through tension on one side and back to
        ' compression on the other.
        For iCont = iConts To 1 Step -1
            iPunto += 1
            iRes(iPunto) = iRes2(iCont)
            dResDis(0, iPunto) = -dResDis2d1(0, iCont)
            dResDis(1, iPunto) = dResDis2d1(1, iCont)
            dRes(iPunto) = dRes2d(iCont)
            dToolTipRes(iPunto) = dToolTipRes2d1(iCont)

            dRNom(0, iPunto) = -dRNom2(0, iCont)
            dRNom(1, iPunto) = dRNom2(1, iCont)
            dTolRNom(iPunto) = dTolRNom2(iCont)
            dToolTipRNom(iPunto) = dToolTipRNom2(iCont)
        Next
        ' The first point is repeated at the end to close the curve, with an empty label so the
        ' point is not labelled twice.
        iPunto += 1

        iRes(iPunto) = iRes(0)
        dResDis(0, iPunto) = dResDis(0, 0)
        dResDis(1, iPunto) = dResDis(1, 0)
        dRes(iPunto) = ""
        dToolTipRes(iPunto) = dToolTipRes(0)

        dRNom(0, iPunto) = dRNom(0, 0)
        dRNom(1, iPunto) = dRNom(1, 0)
        dTolRNom(iPunto) = ""
        dToolTipRNom(iPunto) = dToolTipRNom(0)

        ' All buffers are trimmed to the slots actually used before they are handed to the dialog.
        ReDim Preserve iRes(iPunto)
        ReDim Preserve dResDis(1, iPunto)
        ReDim Preserve dRes(iPunto)
        ReDim Preserve dToolTipRes(iPunto)

        ReDim Preserve dRNom(1, iPunto)
        ReDim Preserve dTolRNom(iPunto)
        ReDim Preserve dToolTipRNom(iPunto)

        ReDim Preserve dResDis2(1, iAux)
        ReDim Preserve dRes2(iAux)
        ReDim Preserve dToolTipRes2(iAux)

        ' For the V codes, the check points are the origin and the computed (Mn, Pn) from the
        ' result boxes, labelled with the strains mfEpsilon_c and mfEpsilon_s.
        If iTipoSeccion = CON_V_RECTANGULAR OrElse
           iTipoSeccion = CON_V_SECCION_T Then
            ReDim dResVer(1, 1)
            ReDim yLabelVer(1)
            dResVer(0, 0) = 0.0#
            dResVer(1, 0) = 0.0#
            yLabelVer(0) = ""

            If txtMn_V.Visible Then
                dResVer(0, 1) = Val(txtMn_V.Text)
            Else
                dResVer(0, 1) = 0.0#
            End If
            If txtPn_V.Visible Then
                dResVer(1, 1) = Val(txtPn_V.Text)
            Else
                dResVer(1, 1) = 0.0#
            End If

            yLabelVer(1) = "εcu=" & Format(Round(mfEpsilon_c, 4), "0.####") & "  εt=" & Format(Round(mfEpsilon_s, 5), "0.#####")

            ' The governing load case is added only for a coefficient strictly between 0 and 1.
            ' Its column index is miEstadoMasDesfavorable_V, because the V branch stores one
            ' column per grid row.
            If Val(txtCoef_V.Text) < 1 AndAlso Val(txtCoef_V.Text) <> 0 Then
                ReDim Preserve dResVer(1, 2)
                ReDim Preserve yLabelVer(2)
                dResVer(0, 2) = dSolicitaciones(0, miEstadoMasDesfavorable_V)
                dResVer(1, 2) = dSolicitaciones(1, miEstadoMasDesfavorable_V)
                yLabelVer(2) = ""
            End If
        End If
        '----------------------------------------------------------------------------------------------------------------------------
        ' Diagrama completo: hasta aca
        '----------------------------------------------------------------------------------------------------------------------------
        oDiagrama.CoeficientesResistencia = iRes
        oDiagrama.Solicitaciones = dSolicitaciones
        oDiagrama.LabelsSolicitaciones = ySolicitaciones
        oDiagrama.ResistenciasDiseño = dResDis
        oDiagrama.LabelsResistenciasDiseño = dRes
        oDiagrama.ToolTipsResistenciasDiseño = dToolTipRes
        oDiagrama.ResistenciasDiseño2 = dResDis2
        oDiagrama.LabelsResistenciasDiseño2 = dRes2
        oDiagrama.ToolTipsResistenciasDiseño2 = dToolTipRes2
        oDiagrama.ResistenciasNominales = dRNom
        oDiagrama.LabelsResistenciasNominales = dTolRNom
        oDiagrama.ToolTipsResistenciasNominales = dToolTipRNom
        oDiagrama.ResistenciasVerificacion = dResVer
        oDiagrama.LabelsResistenciasVerificacion = yLabelVer
        oDiagrama.DiagramaPN = True
        ' The oblique codes show the angle in the title, formatted with up to three decimals; for
        ' example, 30.5 gives "λ = 30.5°".
        If iTipoSeccion = CON_O_CIRCULAR OrElse
                iTipoSeccion = CON_O_RECTANGULAR Then
            oDiagrama.Titulo = "Diagrama de Interacción P-M para λ = " & Format(fAnguloLambda, "0.###") & "°"
        Else
            oDiagrama.Titulo = "Diagrama de Interacción P-M"
        End If
        ' ShowDialog blocks until the user closes the chart, and the form is disposed only after
        ' that.
        oDiagrama.ShowDialog() ' Muestra el Diagrama.
        oDiagrama.Dispose()
        oDiagrama = Nothing

    End Sub

End Class
