' Builds, on the main form, the data for a 3D strength interaction surface and runs a
' golden-section search for the steel strain that gives the largest bending moment. Both routines
' drive a DimCirsoc201_2005 calculator the same way: set its inputs, call one of its section
' routines with a steel strain and a concrete strain, then read Mn, Pn, Po and CoeficienteFi,
' which hold only the result of the latest call. The surface builder reads the bars, stresses and
' chosen reinforcement from the form's fields, grids and text boxes. It sweeps strain pairs for
' each direction angle and mirrors every curve. It then pads the meridians to one length and shows
' them in a modal frmSuperficieInteraccion.
Option Explicit On

Imports System.Math

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Constantes"

#End Region

#Region "Variables"
    'Datos para el dibujo del diagrama de interaccion 3D

    'Variable para determinar el estado más desfavorable elegido por el usuario

#End Region

#Region "Controles"

#End Region

#Region "Funciones"


#Region "Funciones Generales"


    ''' <summary>
    ''' Golden-section search for the steel strain that maximises the moment, taken as Mn when
    ''' bMomNominal is True and as CoeficienteFi times Mn otherwise. The three strains passed in are
    ''' successive sample points whose middle one is expected to bracket the maximum. The strain
    ''' returned is the inner point whose moment is larger when the bracket has shrunk. The
    ''' calculator is left holding the result of the last evaluation, which need not be the strain
    ''' returned.
    ''' </summary>
    Private Function DiagramaInteracciónMaximo(ByVal bMomNominal As Boolean, ByVal cCalcula_DI As DimCirsoc201_2005,
                                               ByVal iTipoSeccion As Integer, ByVal fEpsilon_c As Double,
                                               ByVal fEpsilon_s As Double, ByVal fEpsilon_s_Anterior As Double,
                                               ByVal fEpsilon_s_Anterior_Anterior As Double, ByVal fAnguloLambda As Double) As Double
        'Funcion que me devuelve la Altura de la zona comprimida de hormigon que da el unico
        'máximo local que hay en estre intervalo y a la cual se le evaluará el Momento Nominal.

        'Creo 5 puntos para buscar el MN Máximo.
        Dim fEpsilon_sa As Double = fEpsilon_s_Anterior_Anterior 'Epsilon_sa
        ' The bracket is kept as sa < sb < sd < sc, or the same order reversed. sa and sc are its
        ' ends, and sb and sd are the two inner probe points whose moments are compared.
        Dim fEpsilon_sb As Double 'Epsilon_sb
        Dim fEpsilon_sc As Double = fEpsilon_s 'Epsilon_s
        Dim fEpsilon_sd As Double 'Epsilon_sd


        ' The second inner point goes into the wider of the two sub-intervals, at the golden
        ' fraction 0.38196601 of its width from the middle strain. Example: strains 0.001, 0.002
        ' and 0.004 give widths 0.002 > 0.001, so sb = 0.002 and sd = 0.002 + 0.382 × 0.002 ≈
        ' 0.002764. With 0, 0.003 and 0.004 the first interval is wider, so sd = 0.003 and sb ≈
        ' 0.003 − 0.382 × 0.003 ≈ 0.001854.
        If (Abs(fEpsilon_s - fEpsilon_s_Anterior) > Abs(fEpsilon_s_Anterior - fEpsilon_s_Anterior_Anterior)) Then
            fEpsilon_sb = fEpsilon_s_Anterior
            fEpsilon_sd = fEpsilon_s_Anterior + 0.38196601 * (fEpsilon_s - fEpsilon_s_Anterior)
        Else
            fEpsilon_sd = fEpsilon_s_Anterior
            fEpsilon_sb = fEpsilon_s_Anterior - 0.38196601 * (fEpsilon_s_Anterior - fEpsilon_s_Anterior_Anterior)
        End If

        ' Despite its name, fMomMayor ends up holding a strain, not a moment.
        Dim fMomMayor As Double
        Dim fMomenA As Double
        Dim fMomenD As Double
        'Se calcula el Mn de Epsilon_sb
        Select Case iTipoSeccion
            ' Only types 2, 4, 5, 6, 8 and 9 trigger a calculation. Each branch leaves its result
            ' in cCalcula_DI.Mn, which is read straight after the Select, before any other call
            ' can overwrite it.
            Case 2, 5
                cCalcula_DI.Seccion_Rectangular_Resistencia_Oblicua(0, fEpsilon_c, fEpsilon_sb)
            Case 4, 9
                cCalcula_DI.Seccion_Circular_Resistencia(0, fEpsilon_c, fEpsilon_sb)

            Case 6
                cCalcula_DI.Seccion_T_Resistencia_Recta(fEpsilon_c, fEpsilon_sb)

            Case 8
                cCalcula_DI.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(
                    iTipoSeccion, fEpsilon_sb, fEpsilon_c, fAnguloLambda)

        End Select

        ' Applies the reduction factor only for design moments. Example: CoeficienteFi 0.65 and Mn
        ' 100 give 65, or 100 when bMomNominal is True.
        fMomenA = IIf(bMomNominal, 1, cCalcula_DI.CoeficienteFi) * cCalcula_DI.Mn

        'Se calcula el Mn de Epsilon_sd
        Select Case iTipoSeccion
            Case 2, 5
                cCalcula_DI.Seccion_Rectangular_Resistencia_Oblicua(0, fEpsilon_c, fEpsilon_sd)
            Case 4, 9
                cCalcula_DI.Seccion_Circular_Resistencia(0, fEpsilon_c, fEpsilon_sd)

            Case 6
                cCalcula_DI.Seccion_T_Resistencia_Recta(fEpsilon_c, fEpsilon_sd)

            Case 8
                cCalcula_DI.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(
                    iTipoSeccion, fEpsilon_sd, fEpsilon_c, fAnguloLambda)
        End Select

        fMomenD = IIf(bMomNominal, 1, cCalcula_DI.CoeficienteFi) * cCalcula_DI.Mn

        ' Stops once the bracket is narrower than a relative tolerance. Example: sb = 0.002 and sd
        ' = 0.0028 allow a width of about 4.8e-10.
        Do While Abs(fEpsilon_sc - fEpsilon_sa) > (0.0000001 * (Abs(fEpsilon_sb) + Abs(fEpsilon_sd)))

            ' A larger moment at sd means the maximum lies between sb and sc, so sa is dropped.
            ' Otherwise it lies between sa and sd, and sc is dropped.
            If (fMomenD > fMomenA) Then
                ' The weights add up to 1, so the new point splits sd–sc in the golden ratio.
                ' Tracing the first example above: 0.618 × 0.002764 + 0.382 × 0.004 ≈ 0.003236,
                ' and the bracket becomes 0.002, 0.002764, 0.003236, 0.004.
                Dim fEpsilon_se As Double = 0.61803399 * fEpsilon_sd + 0.38196600999999997 * fEpsilon_sc
                fEpsilon_sa = fEpsilon_sb
                fEpsilon_sb = fEpsilon_sd
                fEpsilon_sd = fEpsilon_se
                ' The old sd becomes the new sb and keeps its known moment, so each pass needs
                ' only one new section evaluation.
                fMomenA = fMomenD

                'Se calcula el Momento de Epsilon_Sd
                Select Case iTipoSeccion
                    Case 2, 5
                        cCalcula_DI.Seccion_Rectangular_Resistencia_Oblicua(0, fEpsilon_c, fEpsilon_sd)
                    Case 4, 9
                        cCalcula_DI.Seccion_Circular_Resistencia(0, fEpsilon_c, fEpsilon_sd)

                    Case 6
                        cCalcula_DI.Seccion_T_Resistencia_Recta(fEpsilon_c, fEpsilon_sd)

                    Case 8
                        cCalcula_DI.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(
                            iTipoSeccion, fEpsilon_sd, fEpsilon_c, fAnguloLambda)

                End Select

                fMomenD = IIf(bMomNominal, 1, cCalcula_DI.CoeficienteFi) * cCalcula_DI.Mn

            Else
                ' Mirror step towards sa: the old sb becomes sd and keeps its moment, and the new
                ' sb is placed at the golden ratio between sa and the old sb.
                Dim fEpsilon_se As Double = 0.61803399 * fEpsilon_sb + 0.38196600999999997 * fEpsilon_sa
                fEpsilon_sc = fEpsilon_sd
                fEpsilon_sd = fEpsilon_sb
                fEpsilon_sb = fEpsilon_se
                fMomenD = fMomenA

                'Se calcula el Momento de Epsilon_Sb
                Select Case iTipoSeccion
                    Case 2, 5
                        cCalcula_DI.Seccion_Rectangular_Resistencia_Oblicua(0, fEpsilon_c, fEpsilon_sb)
                    Case 4, 9
                        cCalcula_DI.Seccion_Circular_Resistencia(0, fEpsilon_c, fEpsilon_sb)
                    Case 6
                        cCalcula_DI.Seccion_T_Resistencia_Recta(fEpsilon_c, fEpsilon_sb)
                    Case 8
                        cCalcula_DI.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(
                            iTipoSeccion, fEpsilon_sb, fEpsilon_c, fAnguloLambda)

                End Select

                fMomenA = IIf(bMomNominal, 1, cCalcula_DI.CoeficienteFi) * cCalcula_DI.Mn

            End If

        Loop

        ' The inner point with the higher moment wins. On a tie the sd strain is returned.
        If fMomenA > fMomenD Then
            fMomMayor = fEpsilon_sb
        Else
            fMomMayor = fEpsilon_sd
        End If

        Return fMomMayor

    End Function

#End Region

#Region "Graficos"

    ''' <summary>
    ''' Computes the interaction surface for the selected section. For each direction angle from 0°
    ''' to 90° in 15° steps it builds one closed meridian curve of design points, with X =
    ''' Fi·Mn·cos, Y = Fi·Pn and Z = Fi·Mn·sin, all ×1000. Alongside it stores the nominal Mn and Po
    ''' for the same points. It then creates further meridians by reflection and opens the result in
    ''' the surface window.
    ''' </summary>
    Private Sub SuperficieInteraccion(ByVal iTipoSeccion As Integer)

        'Diferencia Angular de cada Sección
        Dim fDifAngular As Integer = 15

        'Indices
        Dim i, j, k, iIdxFin As Integer

        ' Concrete strain used for every sweep. The search and sweeps below reset it to this value
        ' for each angle.
        Dim Epsilon_c_Min As Double = -0.003
        Dim Epsilon_s_Max_Ant As Double
        Dim bCurvHorizontal As Boolean
        Dim bInicioCurva As Boolean

        ' LIMITE_MENOR only serves as the starting value of Limite_Mas_Alto_y.
        Const LIMITE_MENOR As Double = -9999999

        Dim Epsilon_s_Max As Double
        Dim Epsilon_c_Max As Double

        Dim frmSuperficie As New frmSuperficieInteraccion
        Dim dDif_Epsilon_s As Double
        Dim Limite_Mas_Alto_y As Double = LIMITE_MENOR

        'Máximo Valor de Pn y Mn
        'Mn=f(Pn,Phi)_max y Pn=f(Mn,Phi)_max
        Dim max_Pn_Mn As Double, min_Pn_Mn As Double
        ' These extremes are never seeded, so they start at 0, and every range handed to the
        ' surface window therefore includes zero.
        Dim max_Mn_Pn As Double, min_Mn_Pn As Double

        'X=Mn*cos(angle)
        'Y=Pn
        'Z=Mn*Sin(angle)

        Dim Resistencia_Maxima As Double

        ' Indexed by meridian (0 to 11 for 15°), then 0 = nominal Mn and 1 = nominal Po, then the
        ' point number along the curve.
        Dim vResumen_Datos(CInt(180 / fDifAngular - 1), 1, 3000) As Double

        ' Scratch buffers for one sweep, with points stored from index 1, so the sweep can later
        ' be replayed in reverse as the opposite half of the curve.
        Dim ResistenciaXY(1, 1500) As Double
        Dim ResistenciaNominalXY(1, 1500) As Double

        ' Single-element arrays, because the calculator takes its bar data per reinforcement
        ' option and Armadura_Actual is later set to 0.
        Dim iCantidadIteraciones_Area_1(0) As Integer
        Dim i_Iter_Area_2 As Integer

        ' Rows are meridians and columns are points along each closed curve. The column count is
        ' trimmed to the longest curve at the end.
        Dim Punto_3D(CInt(180 / fDifAngular - 1), 100) As System.Windows.Forms.DataVisualization.Charting.Point3D

        Dim vArmaduraDefinida(,) As Double
        Dim vArmaduraDefinida_Nombre() As String

        Dim vEsfuerzos(,) As Double
        Dim vEsfuerzos_Nombre() As String

        Dim cCalcula_SupInt As DimCirsoc201_2005

        Dim Angulo_Diagrama_Lambda As Double

        Dim iBarra_Mas_Traccionada As Integer
        Dim iBarra_Menos_Traccionada As Integer
        Dim fBarra_X(,) As Double
        Dim fBarra_Y(,) As Double
        Dim fBarra_Area(,) As Double

        Dim fLado_X(0) As Double
        Dim fLado_Y(0) As Double
        Dim fDiametro(0) As Double
        Dim fSeccion_Area_Barras(0) As Double

        Dim Max_y_Z As Double
        Dim Min_y_Z As Double
        Dim Max_y As Double
        Dim Min_y As Double
        Dim Max_Z As Double
        Dim Min_Z As Double

        ' Only section types 8 and 9 load bar data and create cCalcula_SupInt here.
        Select Case iTipoSeccion
            Case 8
                ReDim vEsfuerzos(1, dgvEsfuerzos_O.RowCount - 1)
                ReDim vEsfuerzos_Nombre(dgvEsfuerzos_O.RowCount - 1)
                For i = 0 To dgvEsfuerzos_O.RowCount - 1
                    ' Resultant of the two moment columns, rounded to two decimals. Example: 3 and
                    ' 4 give 5. Format returns text, which is converted back to Double on
                    ' assignment.
                    vEsfuerzos(0, i) = Format(Round(Math.Sqrt((Val(dgvEsfuerzos_O.Rows(i).Cells(2).Value) ^ 2) + (Val(dgvEsfuerzos_O.Rows(i).Cells(3).Value) ^ 2)), 2), "0.##")
                    vEsfuerzos(1, i) = Format(Val(dgvEsfuerzos_O.Rows(i).Cells(1).Value), "0.##")
                    vEsfuerzos_Nombre(i) = dgvEsfuerzos_O.Rows(i).Cells(0).Value.ToString
                Next

                'Lado X
                'Elijo el primero de cada tipo (barra y espaciamiento) porque son iguales
                fLado_X(0) = mf_Lado_X(miArmaduraElegida_O)

                'Lado y
                'elijo el primero de cada tipo (barra y espaciamiento) porque son iguales
                fLado_Y(0) = mf_Lado_Y(miArmaduraElegida_O)

                'Cantidad de Barras
                iCantidadIteraciones_Area_1(0) = mcCalcula_O.Barras_Cantidad_Total(miArmaduraElegida_O)

                'Cantidad de Barras
                ReDim fBarra_X(iCantidadIteraciones_Area_1(0) - 1, 0)
                ' Bar coordinates and areas go into one-column 2D arrays, column 0 being the
                ' single reinforcement option passed to the calculator.
                ReDim fBarra_Y(iCantidadIteraciones_Area_1(0) - 1, 0)
                ReDim fBarra_Area(iCantidadIteraciones_Area_1(0) - 1, 0)
                For i = 0 To iCantidadIteraciones_Area_1(0) - 1
                    fBarra_X(i, 0) = mcCalcula_O.Barra_X(i, miArmaduraElegida_O)
                    fBarra_Y(i, 0) = mcCalcula_O.Barra_Y(i, miArmaduraElegida_O)
                    fBarra_Area(i, 0) = mcCalcula_O.Barra_Area(i, miArmaduraElegida_O)
                Next i

                ' Only type 8 sets a most-tensioned bar index. For type 9 it stays 0, like
                ' iBarra_Menos_Traccionada in both cases.
                iBarra_Mas_Traccionada = 2

                fSeccion_Area_Barras(0) = mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O)

                ' The copy returned by ShallowCopy receives the section arrays built here, through
                ' the property assignments after the Select.
                cCalcula_SupInt = mcCalcula_O.ShallowCopy

                ' Marker points for the chart: column 0 is the origin, and column 1 holds the Mn
                ' and Pn typed by the user, or 0 when their boxes are hidden.
                ReDim vArmaduraDefinida(1, 1)
                ReDim vArmaduraDefinida_Nombre(1)

                vArmaduraDefinida(0, 0) = 0
                vArmaduraDefinida(1, 0) = 0
                vArmaduraDefinida_Nombre(0) = ""

                If txtMn_O.Visible = True Then
                    vArmaduraDefinida(0, 1) = Val(txtMn_O.Text)
                Else
                    vArmaduraDefinida(0, 1) = 0
                End If

                If txtPn_O.Visible = True Then
                    vArmaduraDefinida(1, 1) = Val(txtPn_O.Text)
                Else
                    vArmaduraDefinida(1, 1) = 0
                End If

                vArmaduraDefinida_Nombre(1) = " "

                'ESTADO MAS DESFAVORABLE
                If Val(txtCoef_O.Text) < 1 Then

                    ' ReDim Preserve may resize only the last dimension, which is the one grown
                    ' here. The added column takes the moment and axial force of the row picked as
                    ' most unfavourable.
                    ReDim Preserve vArmaduraDefinida(1, 2)
                    ReDim Preserve vArmaduraDefinida_Nombre(2)

                    vArmaduraDefinida(0, 2) = vEsfuerzos(0, miEstadoMasDesfavorable_O)
                    vArmaduraDefinida(1, 2) = vEsfuerzos(1, miEstadoMasDesfavorable_O)

                End If

            ' Same loading as type 8, except that a diameter replaces the two sides and no
            ' tensioned-bar index is set.
            Case 9

                ReDim vEsfuerzos(1, dgvEsfuerzos_O.RowCount - 1)
                ReDim vEsfuerzos_Nombre(dgvEsfuerzos_O.RowCount - 1)
                For i = 0 To dgvEsfuerzos_O.RowCount - 1
                    vEsfuerzos(0, i) = Format(Round(Math.Sqrt((Val(dgvEsfuerzos_O.Rows(i).Cells(2).Value) ^ 2) + (Val(dgvEsfuerzos_O.Rows(i).Cells(3).Value) ^ 2)), 2), "0.##")
                    vEsfuerzos(1, i) = Format(Val(dgvEsfuerzos_O.Rows(i).Cells(1).Value), "0.##")
                    vEsfuerzos_Nombre(i) = dgvEsfuerzos_O.Rows(i).Cells(0).Value.ToString
                Next

                fDiametro(0) = mf_Diametro(miArmaduraElegida_O)

                'Cantidad de Barras
                iCantidadIteraciones_Area_1(0) = mcCalcula_O.Barras_Cantidad_Total(miArmaduraElegida_O)

                'Cantidad de Barras
                ReDim fBarra_X(iCantidadIteraciones_Area_1(0) - 1, 0)
                ReDim fBarra_Y(iCantidadIteraciones_Area_1(0) - 1, 0)
                ReDim fBarra_Area(iCantidadIteraciones_Area_1(0) - 1, 0)
                For i = 0 To iCantidadIteraciones_Area_1(0) - 1
                    fBarra_X(i, 0) = mcCalcula_O.Barra_X(i, miArmaduraElegida_O)
                    fBarra_Y(i, 0) = mcCalcula_O.Barra_Y(i, miArmaduraElegida_O)
                    fBarra_Area(i, 0) = mcCalcula_O.Barra_Area(i, miArmaduraElegida_O)
                Next i

                fSeccion_Area_Barras(0) = mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O)

                cCalcula_SupInt = mcCalcula_O.ShallowCopy

                ReDim vArmaduraDefinida(1, 1)
                ReDim vArmaduraDefinida_Nombre(1)

                vArmaduraDefinida(0, 0) = 0
                vArmaduraDefinida(1, 0) = 0
                vArmaduraDefinida_Nombre(0) = ""

                If txtMn_O.Visible = True Then
                    vArmaduraDefinida(0, 1) = Val(txtMn_O.Text)
                Else
                    vArmaduraDefinida(0, 1) = 0
                End If

                If txtPn_O.Visible = True Then
                    vArmaduraDefinida(1, 1) = Val(txtPn_O.Text)
                Else
                    vArmaduraDefinida(1, 1) = 0
                End If

                vArmaduraDefinida_Nombre(1) = " "

                'ESTADO MAS DESFAVORABLE
                If Val(txtCoef_O.Text) < 1 Then

                    ReDim Preserve vArmaduraDefinida(1, 2)
                    ReDim Preserve vArmaduraDefinida_Nombre(2)

                    vArmaduraDefinida(0, 2) = vEsfuerzos(0, miEstadoMasDesfavorable_O)
                    vArmaduraDefinida(1, 2) = vEsfuerzos(1, miEstadoMasDesfavorable_O)

                End If

        End Select

        ' The unused section arrays stay at zero, so type 8 passes Diametro 0 and type 9 passes
        ' sides of 0.
        cCalcula_SupInt.Lado_X = fLado_X
        cCalcula_SupInt.Lado_Y = fLado_Y

        cCalcula_SupInt.Diametro = fDiametro
        cCalcula_SupInt.Barra_X = fBarra_X
        cCalcula_SupInt.Barra_Y = fBarra_Y
        cCalcula_SupInt.Barra_Area = fBarra_Area

        cCalcula_SupInt.Seccion_Area_Barras = fSeccion_Area_Barras
        cCalcula_SupInt.Barras_Cantidad_Total = iCantidadIteraciones_Area_1

        cCalcula_SupInt.Armadura_Actual = 0
        cCalcula_SupInt.Barra_Mas_Traccionada = iBarra_Mas_Traccionada
        cCalcula_SupInt.Barra_Menos_Traccionada = iBarra_Menos_Traccionada

        ' Inicio is called only after every input array is set, since it prepares the calculator
        ' from them.
        cCalcula_SupInt.Inicio()

        ' k runs from 0 to 6, which gives the meridians at 0°, 15° and so on up to 90°.
        For k = 0 To CInt(90 / fDifAngular)

            Angulo_Diagrama_Lambda = k * fDifAngular
            i = 0
            Epsilon_c_Min = -0.003
            Epsilon_c_Max = Epsilon_c_Min

            'Variacion del Epsilon_s para valores menores de Epsilon_c_Min
            dDif_Epsilon_s = 0.0003

            ' The second argument is the steel strain and the third is the concrete strain. With
            ' both at −0.003 this gives the starting point of the meridian.
            cCalcula_SupInt.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, Epsilon_c_Max, Epsilon_c_Min, Angulo_Diagrama_Lambda)

            ' CoeficienteFi must be read right after the call that set it, because every later
            ' call replaces it.
            Resistencia_Maxima = cCalcula_SupInt.CoeficienteFi

            ' Example: Fi 0.65, Mn 0.1 and k = 2 (30°) give X ≈ 56.29 and Z = 32.5. The values are
            ' rounded to two decimals, formatted and converted to Single.
            Punto_3D(k, 0) = New System.Windows.Forms.DataVisualization.Charting.Point3D(
                CType(
                            Format(
                                Round(
                                    Resistencia_Maxima * cCalcula_SupInt.Mn * Cos(k * fDifAngular * PI / 180) * 1000,
                                    2), ""),
                            Single),
                           CType(Format(Round(Resistencia_Maxima * cCalcula_SupInt.Pn * 1000, 2), ""), Single),
                            CType(
                            Format(
                                Round(
                                    Resistencia_Maxima * cCalcula_SupInt.Mn * Sin(k * fDifAngular * PI / 180) * 1000,
                                    2), ""),
                            Single))

            ' The nominal values are stored without Fi and without splitting by angle, and use Po
            ' where the design point uses Pn.
            vResumen_Datos(k, 0, 0) = Format(Round(cCalcula_SupInt.Mn * 1000, 2), "")
            vResumen_Datos(k, 1, 0) = Format(Round(cCalcula_SupInt.Po * 1000, 2), "")

            'Primer punto de calculo (Pn=0)
            Dim Epsilon_s_Min As Double

            'Calculo Epsilon_s para Pn=0 (punto de partida)
            Max_y_Z = Punto_3D(k, 0).Y
            ' Walks the steel strain up from −0.003 until Fi·Po·1000 matches the Y of the start
            ' point. Each time it overshoots below that Y, it steps back and divides the step by
            ' 10 (0.0003, 3e-5, 3e-6, …). It gives up once the step drops below 1e-7, which
            ' happens after four refinements.
            Do While True
                cCalcula_SupInt.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, Epsilon_c_Max, Epsilon_c_Min, Angulo_Diagrama_Lambda)
                Resistencia_Maxima = cCalcula_SupInt.CoeficienteFi

                'Resultado de Y=Fi*Pn*1000
                'Primer Punto y Limite Y del Diagrama
                If Abs(Resistencia_Maxima * cCalcula_SupInt.Po * 1000 - Punto_3D(k, 0).Y) < 0.0001 OrElse dDif_Epsilon_s < 0.0000001 Then
                    ' The strain found becomes the start of the sweep, and the snap at the top of
                    ' the sweep pins the first point to it.
                    Epsilon_s_Min = Epsilon_c_Max
                    Exit Do
                ElseIf Resistencia_Maxima * cCalcula_SupInt.Po * 1000 < Punto_3D(k, 0).Y Then
                    ' Example: overshooting at 0.0006 moves back to 0.0003, and with the new step
                    ' of 0.00003 the next trial is 0.00033.
                    Epsilon_c_Max = Epsilon_c_Max - dDif_Epsilon_s
                    dDif_Epsilon_s = dDif_Epsilon_s / 10
                End If

                Epsilon_c_Max = Epsilon_c_Max + dDif_Epsilon_s
            Loop

            ' Read from the calculator's last evaluation in the search. This value is the upper
            ' limit for the concrete strain in both sweeps of this angle.
            Epsilon_s_Max = cCalcula_SupInt.Epsilon_s_Max

            Epsilon_s_Max_Ant = cCalcula_SupInt.Epsilon_s_Max

            '################################################
            '================================================
            dDif_Epsilon_s = 0.0003
            Epsilon_c_Min = -0.003
            ' The sweep starts at the steel strain found by the search, with the concrete strain
            ' at −0.003.
            Epsilon_c_Max = Epsilon_s_Min
            Limite_Mas_Alto_y = Epsilon_c_Max

            'True si es la primera vez que ingresa para calcular todos
            'los puntos de Epsilon_c_Max=cte (Filas).
            bCurvHorizontal = True

            ' Sweep order: the steel strain rises by 0.0003 with concrete at -0.003 until it
            ' reaches 0.01. It then jumps once to Epsilon_s_Max_Ant.
            ' Next the concrete strain is set to Epsilon_s_Max_Ant, and finally it is raised by
            ' 0.1, which ends the loop. Past 0.01 only three more points are taken.
            Do While Epsilon_c_Min <= Epsilon_s_Max

                ' Evaluates an exact point at the start strain, then once more wherever a step
                ' crosses the yield strain fy/200000 or 0.005. Limite_Mas_Alto_y holds the
                ' previous strain, which is what detects the crossing. This only happens when the
                ' section has bar area. bInicioCurva is reset only before the second sweep, so
                ' within this sweep the first branch can fire only while it is still False.
                If Round(Epsilon_c_Max, 5) >= Epsilon_s_Min And Not bInicioCurva Then
                    Epsilon_c_Max = Epsilon_s_Min
                    bInicioCurva = True
                ElseIf cCalcula_SupInt.Seccion_Area_Barras(0) > 0 AndAlso Round(Epsilon_c_Max, 5) >= cCalcula_SupInt.fy / 200000 AndAlso Round(Limite_Mas_Alto_y, 5) < cCalcula_SupInt.fy / 200000 Then
                    Epsilon_c_Max = cCalcula_SupInt.fy / 200000
                ElseIf cCalcula_SupInt.Seccion_Area_Barras(0) > 0 AndAlso Round(Epsilon_c_Max, 5) >= 0.005 AndAlso Round(Limite_Mas_Alto_y, 5) < 0.005 Then
                    Epsilon_c_Max = 0.005
                End If

                cCalcula_SupInt.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(
                    iTipoSeccion, Epsilon_c_Max, Epsilon_c_Min, Angulo_Diagrama_Lambda)

                Resistencia_Maxima = cCalcula_SupInt.CoeficienteFi

                ' i is advanced before storing, so index 0 stays as the start point of the
                ' meridian.
                i = i + 1
                Punto_3D(k, i) = New System.Windows.Forms.DataVisualization.Charting.Point3D(
                                                CType(
                            Format(
                                Round(
                                    Resistencia_Maxima * cCalcula_SupInt.Mn * Cos(k * fDifAngular * PI / 180) * 1000,
                                    2), ""),
                            Single),
                           CType(Format(Round(Resistencia_Maxima * cCalcula_SupInt.Pn * 1000, 2), ""), Single),
                            CType(
                            Format(
                                Round(
                                    Resistencia_Maxima * cCalcula_SupInt.Mn * Sin(k * fDifAngular * PI / 180) * 1000,
                                    2), ""),
                            Single))

                ' Each point also updates the running extremes below: X, Y and Z of the design
                ' points, and nominal Po and Mn for the ranges of the 2D view.
                vResumen_Datos(k, 0, i) = Format(Round(cCalcula_SupInt.Mn * 1000, 2), "")
                vResumen_Datos(k, 1, i) = Format(Round(cCalcula_SupInt.Po * 1000, 2), "")

                'Guardo los valores maximos y minimos para el Diagrama de Interacción Constante
                If Max_Pn_Mn < Punto_3D(k, i).X Then
                    Max_Pn_Mn = Punto_3D(k, i).X
                End If
                If Min_Pn_Mn > Punto_3D(k, i).X Then
                    Min_Pn_Mn = Punto_3D(k, i).X
                End If

                If Max_Mn_Pn < Punto_3D(k, i).Z Then
                    Max_Mn_Pn = Punto_3D(k, i).Z
                End If
                If Min_Mn_Pn > Punto_3D(k, i).Z Then
                    Min_Mn_Pn = Punto_3D(k, i).Z
                End If

                If Max_y_Z < Punto_3D(k, i).Y Then
                    Max_y_Z = Punto_3D(k, i).Y
                End If
                If Min_y_Z > Punto_3D(k, i).Y Then
                    Min_y_Z = Punto_3D(k, i).Y
                End If

                If Max_y < vResumen_Datos(k, 1, i) Then
                    Max_y = vResumen_Datos(k, 1, i)
                End If
                If Min_y > vResumen_Datos(k, 1, i) Then
                    Min_y = vResumen_Datos(k, 1, i)
                End If

                If Max_Z < vResumen_Datos(k, 0, i) Then
                    Max_Z = vResumen_Datos(k, 0, i)
                End If
                If Min_Z > vResumen_Datos(k, 0, i) Then
                    Min_Z = vResumen_Datos(k, 0, i)
                End If

                ' Remembers the strain just evaluated, so the next pass can tell whether a snap
                ' threshold was crossed.
                Limite_Mas_Alto_y = Epsilon_c_Max
                If Epsilon_c_Max < CON_COLUMNAS_CUANTIA_MINIMA Then
                    Epsilon_c_Max = Epsilon_c_Max + dDif_Epsilon_s
                ElseIf bCurvHorizontal = True Then
                    Epsilon_c_Max = Epsilon_s_Max_Ant
                    bCurvHorizontal = False
                Else
                    If Abs(Epsilon_c_Min - Epsilon_s_Max_Ant) < 0.000001 Then
                        Epsilon_c_Min = Epsilon_c_Min + 0.1
                    Else
                        Epsilon_c_Min = Epsilon_s_Max_Ant
                    End If
                End If

            Loop

            ' The only branch is Case Else, so every section type builds the second half of the
            ' meridian.
            Select Case iTipoSeccion

                Case Else

                    'Puntos entre Pn=0, y Phi.Pn=FiPn = 0
                    cCalcula_SupInt.Inicio()

                    Epsilon_c_Min = -0.003
                    Epsilon_c_Max = Epsilon_c_Min

                    'Variacion del Epsilon_s para valores menores de Epsilon_c_Min
                    dDif_Epsilon_s = 0.0003

                    Do While True
                        cCalcula_SupInt.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, Epsilon_c_Max, Epsilon_c_Min, Angulo_Diagrama_Lambda)
                        Resistencia_Maxima = cCalcula_SupInt.CoeficienteFi

                        'Resultado de Y=Fi*Pn*1000
                        If Abs(Resistencia_Maxima * cCalcula_SupInt.Po * 1000 - Punto_3D(k, 0).Y) < 0.0001 OrElse dDif_Epsilon_s < 0.0000001 Then
                            Epsilon_s_Min = Epsilon_c_Max
                            Exit Do
                        ElseIf Resistencia_Maxima * cCalcula_SupInt.Po * 1000 < Punto_3D(k, 0).Y Then
                            Epsilon_c_Max = Epsilon_c_Max - dDif_Epsilon_s
                            dDif_Epsilon_s = dDif_Epsilon_s / 10
                        End If

                        Epsilon_c_Max = Epsilon_c_Max + dDif_Epsilon_s
                    Loop

                    ' The buffer is filled from index 1, which matches the 1-based reverse loop
                    ' further down.
                    i_Iter_Area_2 = 0
                    dDif_Epsilon_s = 0.0003
                    Epsilon_c_Min = -0.003
                    Epsilon_c_Max = Epsilon_s_Min

                    Limite_Mas_Alto_y = Epsilon_c_Max

                    'True si es la primera vez que ingresa para calcular todos
                    'los puntos de Epsilon_c_Max=cte (Filas).
                    bCurvHorizontal = True
                    ' Resetting this flag lets the second sweep snap its first point to the start
                    ' strain.
                    bInicioCurva = False

                    ' Uses < where the first sweep used <=. Epsilon_s_Max_Ant equals
                    ' Epsilon_s_Max, so this loop ends as soon as the concrete strain is set to
                    ' that value, without evaluating it.
                    Do While Epsilon_c_Min < Epsilon_s_Max

                        If Round(Epsilon_c_Max, 5) >= Epsilon_s_Min And Not bInicioCurva Then
                            Epsilon_c_Max = Epsilon_s_Min
                            bInicioCurva = True
                        ElseIf cCalcula_SupInt.Seccion_Area_Barras(0) > 0 AndAlso Round(Epsilon_c_Max, 5) >= cCalcula_SupInt.fy / 200000 AndAlso Round(Limite_Mas_Alto_y, 5) < cCalcula_SupInt.fy / 200000 Then
                            Epsilon_c_Max = cCalcula_SupInt.fy / 200000
                        ElseIf cCalcula_SupInt.Seccion_Area_Barras(0) > 0 AndAlso Round(Epsilon_c_Max, 5) >= 0.005 AndAlso Round(Limite_Mas_Alto_y, 5) < 0.005 Then
                            Epsilon_c_Max = 0.005
                        End If

                        cCalcula_SupInt.Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion, Epsilon_c_Max, Epsilon_c_Min, Angulo_Diagrama_Lambda)

                        Resistencia_Maxima = cCalcula_SupInt.CoeficienteFi

                        i_Iter_Area_2 = i_Iter_Area_2 + 1

                        ' Design moment and force are kept unsplit by angle, since the angle is
                        ' applied when the points are replayed.
                        ResistenciaXY(0, i_Iter_Area_2) = Resistencia_Maxima * cCalcula_SupInt.Mn * 1000
                        ResistenciaXY(1, i_Iter_Area_2) = Resistencia_Maxima * cCalcula_SupInt.Pn * 1000

                        ' Nominal Mn and Po for the same point, rounded to two decimals.
                        ResistenciaNominalXY(0, i_Iter_Area_2) = Format(Round(cCalcula_SupInt.Mn * 1000, 2), "")
                        ResistenciaNominalXY(1, i_Iter_Area_2) = Format(Round(cCalcula_SupInt.Po * 1000, 2), "")

                        Limite_Mas_Alto_y = Epsilon_c_Max
                        If Epsilon_c_Max < CON_COLUMNAS_CUANTIA_MINIMA Then
                            Epsilon_c_Max = Epsilon_c_Max + dDif_Epsilon_s
                        ElseIf bCurvHorizontal = True Then
                            Epsilon_c_Max = Epsilon_s_Max_Ant
                            bCurvHorizontal = False
                        Else
                            If Abs(Epsilon_c_Min - Epsilon_s_Max_Ant) < 0.000001 Then
                                Epsilon_c_Min = Epsilon_c_Min + 0.1
                            Else
                                Epsilon_c_Min = Epsilon_s_Max_Ant
                            End If
                        End If

                    Loop

                    'Guardo los puntos anteriores del mayor al menor para terminar de completar el plano (2° y 3° cuadrante)
                    For j = i_Iter_Area_2 To 1 Step -1

                        ' Replays the second sweep from its last point back to its first, so the
                        ' curve continues without a jump.
                        i = i + 1

                        ' Negating X and Z puts the point on the opposite side of the axis while
                        ' keeping Y. Example: a design moment of 65 at 30° gives X ≈ −56.29 and Z
                        ' = −32.5.
                        Punto_3D(k, i) = New System.Windows.Forms.DataVisualization.Charting.Point3D(
                            Format(Round(-ResistenciaXY(0, j) * Cos(k * fDifAngular * PI / 180), 2), ""),
                            Format(Round(ResistenciaXY(1, j), 2), ""),
                            Format(Round(-ResistenciaXY(0, j) * Sin(k * fDifAngular * PI / 180), 2), ""))

                        ' The nominal moment is negated to match, while Po is kept as stored.
                        vResumen_Datos(k, 0, i) = -ResistenciaNominalXY(0, j)
                        vResumen_Datos(k, 1, i) = ResistenciaNominalXY(1, j)

                        'Guardo los valores maximos y minimos para el Diagrama de Interacción Constante
                        If Max_Pn_Mn < Punto_3D(k, i).X Then
                            Max_Pn_Mn = Punto_3D(k, i).X
                        End If
                        If Min_Pn_Mn > Punto_3D(k, i).X Then
                            Min_Pn_Mn = Punto_3D(k, i).X
                        End If

                        If Max_Mn_Pn < Punto_3D(k, i).Z Then
                            Max_Mn_Pn = Punto_3D(k, i).Z
                        End If
                        If Min_Mn_Pn > Punto_3D(k, i).Z Then
                            Min_Mn_Pn = Punto_3D(k, i).Z
                        End If

                        If Max_y_Z < Punto_3D(k, i).Y Then
                            Max_y_Z = Punto_3D(k, i).Y
                        End If
                        If Min_y_Z > Punto_3D(k, i).Y Then
                            Min_y_Z = Punto_3D(k, i).Y
                        End If

                        If Max_y < vResumen_Datos(k, 1, i) Then
                            Max_y = vResumen_Datos(k, 1, i)
                        End If
                        If Min_y > vResumen_Datos(k, 1, i) Then
                            Min_y = vResumen_Datos(k, 1, i)
                        End If

                        If Max_Z < vResumen_Datos(k, 0, i) Then
                            Max_Z = vResumen_Datos(k, 0, i)
                        End If
                        If Min_Z > vResumen_Datos(k, 0, i) Then
                            Min_Z = vResumen_Datos(k, 0, i)
                        End If


                    Next j

                    'Cierro la curva con el primer punto
                    i = i + 1
                    ' Repeating point 0 closes the curve, so each meridian ends where it began.
                    Punto_3D(k, i) = Punto_3D(k, 0)
                    vResumen_Datos(k, 0, i) = vResumen_Datos(k, 0, 0)
                    vResumen_Datos(k, 1, i) = vResumen_Datos(k, 1, 0)
            End Select

            ' iIdxFin is the last index used by the longest meridian, which sets the final row
            ' length.
            If iIdxFin < i Then
                iIdxFin = i
            End If

        Next k

        ' Shorter meridians are padded by repeating their last point so the chart gets rows of
        ' equal length.
        For k = 0 To CInt(90 / fDifAngular)
            ' Index 0 of every meridian is filled in the main loop, so this check never reaches i
            ' − 1 = −1. vResumen_Datos is not padded, and its unused slots keep 0.
            For i = 0 To iIdxFin
                If IsNothing(Punto_3D(k, i)) Then
                    Punto_3D(k, i) = Punto_3D(k, i - 1)
                End If
            Next i
        Next k

        ' Fills rows 7 to 11 from rows 5 down to 1 with Z negated, for example row 7 from row 5
        ' and row 11 from row 1. Rows 0 and 6 are not copied.
        For k = 1 To CInt(90 / fDifAngular - 1)
            For i = 0 To iIdxFin
                Punto_3D(CInt(90 / fDifAngular) + k, i) = New System.Windows.Forms.DataVisualization.Charting.Point3D(
                    Punto_3D(CInt(90 / fDifAngular) - k, i).X,
                    Punto_3D(CInt(90 / fDifAngular) - k, i).Y,
                    -Punto_3D(CInt(90 / fDifAngular) - k, i).Z)

                ' The nominal pairs are copied unchanged, with no sign flip.
                vResumen_Datos(CInt(90 / fDifAngular) + k, 0, i) = vResumen_Datos(CInt(90 / fDifAngular) - k, 0, i)
                vResumen_Datos(CInt(90 / fDifAngular) + k, 1, i) = vResumen_Datos(CInt(90 / fDifAngular) - k, 1, i)

            Next 'i
        Next 'k

        ' Only the last dimension is shrunk, which is the one ReDim Preserve allows, and it drops
        ' the unused point columns.
        ReDim Preserve Punto_3D(CInt(180 / fDifAngular - 1), iIdxFin)
        ReDim Preserve vResumen_Datos(CInt(180 / fDifAngular - 1), 1, iIdxFin)

        Select Case iTipoSeccion

            ' For types 5 and 6 the marker list is rebuilt from the fields of the V tab.
            Case 5, 6 'seccion rectangular
                ReDim vArmaduraDefinida(1, 1)
                ReDim vArmaduraDefinida_Nombre(1)

                vArmaduraDefinida(0, 0) = 0
                vArmaduraDefinida(1, 0) = 0
                vArmaduraDefinida_Nombre(0) = ""

                If txtMn_V.Visible = True Then
                    vArmaduraDefinida(0, 1) = Val(txtMn_V.Text)
                Else
                    vArmaduraDefinida(0, 1) = 0
                End If

                If txtPn_V.Visible = True Then
                    vArmaduraDefinida(1, 1) = Val(txtPn_V.Text)
                Else
                    vArmaduraDefinida(1, 1) = 0
                End If

                ' Label with the strains. Example: mfEpsilon_c 0.003 and mfEpsilon_s 0.00512 give
                ' "εcu=0.003  εt=0.00512".
                vArmaduraDefinida_Nombre(1) = "εcu=" & Format(Round(mfEpsilon_c, 4), "0.####") & "  εt=" & Format(Round(mfEpsilon_s, 5), "0.#####")

                ' The most unfavourable state is added only for a coefficient strictly between
                ' values other than 0 and below 1, so an empty box, which Val reads as 0, adds
                ' nothing.
                If Val(txtCoef_V.Text) < 1 AndAlso Val(txtCoef_V.Text) <> 0 Then

                    ReDim Preserve vArmaduraDefinida(1, 2)
                    ReDim Preserve vArmaduraDefinida_Nombre(2)

                    vArmaduraDefinida(0, 2) = vEsfuerzos(0, miEstadoMasDesfavorable_V)
                    vArmaduraDefinida(1, 2) = vEsfuerzos(1, miEstadoMasDesfavorable_V)
                    vArmaduraDefinida_Nombre(2) = ""
                End If
        End Select

        ' The window receives the design points by meridian and the matching nominal Mn and Po
        ' pairs.
        frmSuperficie.ResistenciasDiseño = Punto_3D
        frmSuperficie.ResistenciasNominales = vResumen_Datos

        ' Design Y range. Its maximum is seeded from the start point of the last meridian
        ' processed, and its minimum starts at 0.
        frmSuperficie.FiPn_max = Max_y_Z

        frmSuperficie.FiPn_min = Min_y_Z

        frmSuperficie.FiMnx_max = Max_Pn_Mn

        frmSuperficie.FiMnx_min = Min_Pn_Mn

        frmSuperficie.FiMny_max = Max_Mn_Pn

        frmSuperficie.FiMny_min = Min_Mn_Pn

        ' Nominal ranges: Pn_max and Pn_min come from the stored Po values, Mn_max and Mn_min from
        ' the nominal moments.
        frmSuperficie.Pn_max = Max_y

        frmSuperficie.Pn_min = Min_y

        frmSuperficie.Mn_max = Max_Z

        frmSuperficie.Mn_min = Min_Z

        ' ShowDialog blocks until the window closes, and only then is the form disposed.
        frmSuperficie.ShowDialog()

        frmSuperficie.Dispose()
        frmSuperficie = Nothing

    End Sub

#End Region

#End Region

End Class
