Partial Public Class DimCirsoc201_2005

#Region "Variables"

#Region "Declaraciones generales del proyecto"

#End Region

#Region "Variables para secciones en T"

#End Region

#Region "Variables para estribos en el corte"

#End Region

#Region "Variables para el cálculo de la cuantía mínima"

#End Region

#Region "Variables para columnas"

#End Region

#End Region

#Region "Métodos"

#Region "Metodos Generales"

    ''' <summary>
    ''' Every property below depends on mi_Caso, mf_H, mf_D1 or mf_D1s and on the material
    ''' strengths, so these must be set before the call.
    ''' </summary>
    Public Sub Inicio()
        Select Case mi_Caso
            Case 2, 3, 4
                ' mf_D must be set before the minimum flexural areas below, which use it. The
                ' shear cases 10 and 11 set only the shear depth and leave mf_D as it was.
                mf_D = mf_H - mf_D1
            Case CON_C_RECTANGULAR
                mf_D_Corte = mf_H - mf_D1s
            Case CON_C_CIRCULAR
                ' For a circular section the shear depth is taken as 0.8·H. For example, H = 500
                ' gives 400.
                mf_D_Corte = 0.8 * mf_H
            Case Else
                mf_D = mf_H - mf_D1s
        End Select

        mf_Es = 200000.0
        ' For example, f'c = 25 MPa gives Ec = 4700 × 5 = 23500 MPa.
        mf_Ec = 4700.0 * Math.Sqrt(mf_fpc)

        ' This must run before mf_FEstrellaC, which uses Alfa1.
        ConcreteStressBlock()

        mf_FEstrellaC = mf_Alfa1 * mf_fpc
        ' When the concrete is not deducted, the deduction terms in the flexure methods become
        ' zero.
        If mb_DescontarHormigon = True Then
            mf_FEstrellaCDesc = mf_Alfa1 * mf_fpc
        Else
            mf_FEstrellaCDesc = 0.0
        End If
        ' This must precede the Fi calls below, which compare against Epsilon_y. For example, fy =
        ' 420 gives 0.0021.
        mf_Epsilon_y = mf_fy / mf_Es
        mf_Kc_max5 = 0.375 '0.003 / (0.003 + 0.005)
        ' These ratios are c/d limits for tension strains of 0.005 and 0.004 at a concrete strain
        ' of 0.003.
        mf_Kc_max4 = 3.0 / 7.0 '0.003 / (0.003 + 0.004)

        'Calcula área, momento de inercia, radio de giro
        Select Case mi_Caso
            Case 0 'Rectangular
                mf_Area_Seccion = mf_Bw * mf_H
                mf_Ix = mf_Bw * mf_H ^ 3 / 12
                mf_Iy = mf_H * mf_Bw ^ 3 / 12
                mf_RadioGiroX = Math.Sqrt(mf_Ix / mf_Area_Seccion)
                mf_RadioGiroY = Math.Sqrt(mf_Iy / mf_Area_Seccion)

                If mb_LosaEstructural = True Then
                    'Por Losa Estructural
                    If mf_fy <= 420 Then
                        mf_AMinimaFlexion = 0.0018 * mf_Bw * mf_H
                    Else
                        ' The slab ratio 0.756/fy governs up to fy = 540, where it equals 0.0014.
                        ' For example, fy = 500 gives 0.001512.
                        If (0.756 / mf_fy) > 0.0014 Then
                            mf_AMinimaFlexion = 0.756 / mf_fy * mf_Bw * mf_H
                        Else
                            mf_AMinimaFlexion = 0.0014 * mf_Bw * mf_H
                        End If
                    End If
                Else

                    ' For example, Bw = 200, d = 450, fy = 420 and f'c ≤ 30 give 1.4 × 200 ×
                    ' 450/420 = 300 mm².
                    If mf_fpc <= 30.0 Then
                        mf_AMinimaFlexion = 1.4 * mf_Bw * mf_D / mf_fy
                    Else
                        mf_AMinimaFlexion = Math.Sqrt(mf_fpc) * mf_Bw * mf_D / 4.0 / mf_fy
                    End If
                End If

                mf_CoeficReduccionCompresionPura = 0.8
                ' A strain of −0.003 is below any positive yield strain, so pure compression
                ' always takes the lower bound: 0.65 with closed stirrups, 0.70 with spirals.
                mf_Fi_Compresion_Pura = FiCalculoEstribosCerrados(-0.003)
            Case 1 'T
                mf_Area_Seccion = mf_B * mf_Hf + (mf_H - mf_Hf) * mf_Bw

                mf_Xg = 0
                ' Yg is measured from the bottom of the web. The flange centroid lies at H − Hf/2
                ' and the web centroid at (H − Hf)/2.
                mf_Yg = (mf_B * mf_Hf * (mf_H - mf_Hf / 2) + mf_Bw * (mf_H - mf_Hf) ^ 2 / 2) / mf_Area_Seccion

                ' Each rectangle's own inertia is added to its area times the squared distance to
                ' Yg.
                mf_Ix = mf_B * mf_Hf ^ 3 / 12 + mf_B * mf_Hf * (mf_H - mf_Hf / 2 - mf_Yg) ^ 2 + mf_Bw * (mf_H - mf_Hf) ^ 3 / 12 + mf_Bw * (mf_H - mf_Hf) * ((mf_H - mf_Hf) / 2 - mf_Yg) ^ 2
                ' Both parts share the vertical symmetry axis, so no transfer terms are needed.
                mf_Iy = mf_Hf * mf_B ^ 3 / 12 + (mf_H - mf_Hf) * mf_Bw ^ 3 / 12

                mf_RadioGiroX = Math.Sqrt(mf_Ix / mf_Area_Seccion)
                mf_RadioGiroY = Math.Sqrt(mf_Iy / mf_Area_Seccion)

                If mf_fpc <= 30.0 Then
                    mf_AMinimaFlexion = 1.4 * mf_Bw * mf_D / mf_fy
                Else
                    mf_AMinimaFlexion = Math.Sqrt(mf_fpc) * mf_Bw * mf_D / 4.0 / mf_fy
                End If

                mf_CoeficReduccionCompresionPura = 0.8
                mf_Fi_Compresion_Pura = FiCalculoEstribosCerrados(-0.003)
            Case 2, 3 'Cuadrado y Octagonal
                mf_Area_Seccion = mf_Bw * mf_H
                mf_Ix = mf_Bw * mf_H ^ 3 / 12
                mf_Iy = mf_H * mf_Bw ^ 3 / 12
                mf_RadioGiroX = Math.Sqrt(mf_Ix / mf_Area_Seccion)
                mf_RadioGiroY = Math.Sqrt(mf_Iy / mf_Area_Seccion)
                If mf_fpc <= 30.0 Then
                    mf_AMinimaFlexion = 1.4 * mf_Bw * mf_D / mf_fy
                Else
                    mf_AMinimaFlexion = Math.Sqrt(mf_fpc) * mf_Bw * mf_D / 4.0 / mf_fy
                End If
                mf_AMinimaCompresion = CON_COLUMNAS_CUANTIA_MINIMA * mf_Area_Seccion
                mf_AMaximaCompresion = CON_COLUMNAS_CUANTIA_MAXIMA * mf_Area_Seccion
                mf_CoeficReduccionCompresionPura = 0.8
                mf_Fi_Compresion_Pura = FiCalculoEstribosCerrados(-0.003)
            Case 4 'Circular - Espirales
                mf_Area_Seccion = Math.PI * mf_H ^ 2 / 4
                mf_Ix = Math.PI * (mf_H / 2) ^ 4 / 4
                mf_Iy = mf_Ix
                ' For a circle, √((π·r⁴/4)/(π·r²)) = r/2 = H/4.
                mf_RadioGiroX = mf_H / 4
                mf_RadioGiroY = mf_RadioGiroX

                If mf_fpc <= 30.0 Then
                    ' Area/H equals π·H/4 and is used as the width. For example, H = 400 gives
                    ' 314.16 mm.
                    mf_AMinimaFlexion = 1.4 * mf_Area_Seccion / mf_H * mf_D / mf_fy
                Else
                    mf_AMinimaFlexion = Math.Sqrt(mf_fpc) * mf_Area_Seccion / mf_H * mf_D / 4.0 / mf_fy
                End If
                mf_AMinimaCompresion = CON_COLUMNAS_CUANTIA_MINIMA * mf_Area_Seccion
                mf_AMaximaCompresion = CON_COLUMNAS_CUANTIA_MAXIMA * mf_Area_Seccion
                If Me.mb_EstribosCerrados = True Then
                    mf_CoeficReduccionCompresionPura = 0.8
                    mf_Fi_Compresion_Pura = FiCalculoEstribosCerrados(-0.003)
                Else
                    mf_CoeficReduccionCompresionPura = 0.85
                    mf_Fi_Compresion_Pura = FiCalculoZunchos(-0.003)
                End If
            Case 5, 8, 12 'Rectangular
                mf_Area_Seccion = mf_Dx * mf_Dy
                mf_Ix = mf_Dx * mf_Dy ^ 3 / 12
                mf_Iy = mf_Dy * mf_Dx ^ 3 / 12
                mf_RadioGiroX = Math.Sqrt(mf_Ix / mf_Area_Seccion)
                mf_RadioGiroY = Math.Sqrt(mf_Iy / mf_Area_Seccion)
                mf_AMinimaCompresion = CON_COLUMNAS_CUANTIA_MINIMA * mf_Area_Seccion
                mf_AMaximaCompresion = CON_COLUMNAS_CUANTIA_MAXIMA * mf_Area_Seccion
                If mf_fpc <= 30.0 Then
                    mf_AMinimaFlexion = 1.4 * mf_Dx * mf_Dy / mf_fy
                Else
                    mf_AMinimaFlexion = Math.Sqrt(mf_fpc) * mf_Dx * mf_Dy / 4.0 / mf_fy
                End If
                mf_Xg = 0
                mf_Yg = mf_Dy / 2
                mf_CoeficReduccionCompresionPura = 0.8
                mf_Fi_Compresion_Pura = FiCalculoEstribosCerrados(-0.003)
            Case 7, 9, 13 'Circular
                mf_Area_Seccion = Math.PI * mf_H ^ 2 / 4
                mf_Ix = Math.PI * (mf_H / 2) ^ 4 / 4
                mf_Iy = mf_Ix
                mf_RadioGiroX = mf_H / 4
                mf_RadioGiroY = mf_RadioGiroX
                mf_AMinimaCompresion = CON_COLUMNAS_CUANTIA_MINIMA * mf_Area_Seccion
                mf_AMaximaCompresion = CON_COLUMNAS_CUANTIA_MAXIMA * mf_Area_Seccion

                If mf_fpc <= 30.0 Then
                    mf_AMinimaFlexion = 1.4 * mf_Area_Seccion / mf_fy
                Else
                    mf_AMinimaFlexion = Math.Sqrt(mf_fpc) * mf_Area_Seccion / 4.0 / mf_fy
                End If
                If Me.mb_EstribosCerrados = True Then
                    mf_CoeficReduccionCompresionPura = 0.8
                    mf_Fi_Compresion_Pura = FiCalculoEstribosCerrados(-0.003)
                Else
                    mf_CoeficReduccionCompresionPura = 0.85
                    mf_Fi_Compresion_Pura = FiCalculoZunchos(-0.003)
                End If
            Case 6 'T
                mf_Area_Seccion = mf_B * mf_Hf + (mf_H - mf_Hf) * mf_Bw
                mf_Xg = 0
                mf_Yg = (mf_B * mf_Hf * (mf_H - mf_Hf / 2) + mf_Bw * (mf_H - mf_Hf) ^ 2 / 2) / mf_Area_Seccion

                mf_Ix = mf_B * mf_Hf ^ 3 / 12 + mf_B * mf_Hf * (mf_H - mf_Hf / 2 - mf_Yg) ^ 2 + mf_Bw * (mf_H - mf_Hf) ^ 3 / 12 + mf_Bw * (mf_H - mf_Hf) * ((mf_H - mf_Hf) / 2 - mf_Yg) ^ 2
                mf_Iy = mf_Hf * mf_B ^ 3 / 12 + (mf_H - mf_Hf) * mf_Bw ^ 3 / 12

                mf_RadioGiroX = Math.Sqrt(mf_Ix / mf_Area_Seccion)
                mf_RadioGiroY = Math.Sqrt(mf_Iy / mf_Area_Seccion)
                mf_CoeficReduccionCompresionPura = 0.8
                mf_Fi_Compresion_Pura = FiCalculoEstribosCerrados(-0.003)
        End Select

        ' With this value the steel strain cap never binds in the iteration, so the concrete
        ' strain branch there is not reached in practice.
        mf_Epsilon_s_Max = CON_EPSILON_S_INFINITO

        ' The cap is reached at f'c = 8.3² = 68.89 MPa.
        mf_RaizFc = Math.Min(Math.Sqrt(mf_fpc), 8.3)

        Select Case mi_Caso
            Case 10 ' sección_rectangular_dimensionamiento_corte
                ' This is stirrup area per unit spacing. The √f'c/16 term governs above f'c ≈ 28.4
                ' MPa, where it passes 1/3.
                mf_Estribos_Area_Minima = Math.Max(mf_RaizFc / 16 * mf_Bw / mf_fy, mf_Bw / mf_fy / 3)
            Case 11 ' sección_circular_dimensionamiento_corte
                mf_Estribos_Area_Minima = Math.Max(mf_RaizFc / 16 * mf_H / mf_fy, mf_H / mf_fy / 3)
        End Select
    End Sub

    ''' <summary>
    ''' Determina Alfa1 y Beta1 según el capítulo C.2.2.2
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ConcreteStressBlock()
        mf_Alfa1 = 0.85

        If mf_fpc <= 30.0 Then
            mf_Beta1 = 0.85
        Else
            ' Beta1 drops 0.05 for every 7 MPa above 30 MPa. For example, f'c = 44 gives 0.75.
            mf_Beta1 = 0.85 - 0.05 * (mf_fpc - 30.0) / 7.0
            ' The 0.65 floor is reached at f'c = 58 MPa.
            If mf_Beta1 < 0.65 Then mf_Beta1 = 0.65
        End If
    End Sub

    ''' <summary>
    ''' Calcula Fi de acuerdo al 9.3.2.1
    ''' </summary>
    ''' <param name="Et"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FiCalculoEstribosCerrados(ByVal Et As Double) As Double
        If Et >= 0.005 Then
            FiCalculoEstribosCerrados = 0.9
        ElseIf Et <= mf_Epsilon_y Then
            FiCalculoEstribosCerrados = 0.65
        Else
            ' Fi is interpolated linearly between yield and 0.005. For example, Et = 0.0035 and
            ' Epsilon_y = 0.0021 give 0.65 + 0.25 × 0.0014/0.0029 ≈ 0.771.
            FiCalculoEstribosCerrados = 0.65 + 0.25 * (Et - mf_Epsilon_y) / (0.005 - mf_Epsilon_y)
        End If
    End Function
    ''' <summary>
    ''' Calcula Fi de acuerdo al 10.3.3
    ''' </summary>
    ''' <param name="Et"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FiCalculoZunchos(ByVal Et As Double) As Double
        If Et >= 0.005 Then
            FiCalculoZunchos = 0.9
        ElseIf Et <= mf_Epsilon_y Then
            FiCalculoZunchos = 0.7
        Else
            ' Same interpolation from 0.70 to 0.90. The same example gives 0.70 + 0.2 × 0.4828 ≈
            ' 0.797.
            FiCalculoZunchos = 0.7 + 0.2 * (Et - mf_Epsilon_y) / (0.005 - mf_Epsilon_y)
        End If
    End Function

#End Region

#Region "Corte"

    ''' <summary>
    ''' Calcula la armadura transversal para corte
    ''' </summary>
    ''' <param name="iTipoSeccion"></param>
    ''' <remarks>Puede ser sección rectangular o circular.</remarks>
    Public Sub Seccion_General_Corte(ByVal iTipoSeccion As Integer, ByVal bProcedimientoDetallado As Boolean)

        mb_Error = False
        ms_MensajeError = ""
        ms_Mensaje = ""

        'Calculo las resistencias minoradas
        mf_Fi = 0.75
        ' Vu is divided by the shear Fi of 0.75. For example, Vu = 150000 N gives Vn = 200000 N.
        mf_Vn = mf_Vu / mf_Fi


        'Calculo Vc
        'Primero calculo las características de la sección
        Dim Bw As Double = Nothing
        Dim Area_Seccion As Double = Nothing
        ' Any other section type leaves Bw and the area at zero. A circular section uses its
        ' diameter as the width.
        If iTipoSeccion = CON_C_RECTANGULAR Then
            Bw = mf_Bw
            Area_Seccion = mf_Bw * mf_H
        ElseIf iTipoSeccion = CON_C_CIRCULAR Then
            Bw = mf_H
            Area_Seccion = Math.PI * mf_H ^ 2 / 4
        End If

        If bProcedimientoDetallado = True Then

            'Procedimiento detallado
            Dim r_As_Bw_D As Double
            ' The longitudinal steel ratio is As/(Bw·d). It uses mf_AsCorte, which must be set
            ' before the call.
            r_As_Bw_D = mf_AsCorte / Bw / mf_D_Corte

            ' In this method a positive Nu raises Vc and a negative Nu lowers it.
            If mf_Nu = 0 Then
                ' If Mu = 0 and Vu > 0, Vu·d/Mu is infinite in Double arithmetic, and the cap
                ' gives 1.
                mf_Vc = Math.Min((mf_RaizFc + 120 * r_As_Bw_D * Math.Min(mf_Vu * mf_D_Corte / mf_Mu, 1)) * Bw * mf_D_Corte / 7, 0.3 * mf_RaizFc * Bw * mf_D_Corte)
            ElseIf mf_Nu > 0 Then
                ' The moment is reduced by the axial term Nu·(4h − d)/8. A result at or below zero
                ' leaves only the upper bound for Vc.
                Dim Mu_Nu As Double = mf_Mu - mf_Nu * (4 * mf_H - mf_D_Corte) / 8
                If Mu_Nu <= 0 Then
                    mf_Vc = 0.3 * mf_RaizFc * Bw * mf_D_Corte * Math.Sqrt(1 + 0.3 * mf_Nu / Area_Seccion)
                Else
                    mf_Vc = Math.Min((mf_RaizFc + 120 * r_As_Bw_D * mf_Vu * mf_D_Corte / Mu_Nu) * Bw * mf_D_Corte / 7, 0.3 * mf_RaizFc * Bw * mf_D_Corte * Math.Sqrt(1 + 0.3 * mf_Nu / Area_Seccion))
                End If
            ElseIf mf_Nu < 0 Then
                'Del capítulo 11.3.2.3:
                If mb_Corte_Total = True Then
                    mf_Vc = 0
                Else
                    ' A large negative Nu makes the factor negative. For example, Nu/Ag = −3.33
                    ' MPa gives a factor near zero, and Max keeps Vc at or above zero.
                    mf_Vc = Math.Max((1 + 0.3 * mf_Nu / Area_Seccion) * mf_RaizFc * Bw * mf_D_Corte / 6, 0)
                End If
            End If
        Else
            'Procedimiento simplificado.
            '11.3.1.2(a)2
            If mf_Nu = 0 Then
                ' With √f'c = 5, Bw = 200 and d = 450, Vc = 5 × 200 × 450/6 = 75000 N. With Vn =
                ' 200000 N, that leaves Vs = 125000 N.
                mf_Vc = mf_RaizFc * Bw * mf_D_Corte / 6
            ElseIf mf_Nu > 0 Then  '11.3.1.2(b)2 - Simplificado en Compresión
                ' Compression raises Vc by the factor 1 + Nu/(14·Ag).
                mf_Vc = (1 + mf_Nu / 14 / Area_Seccion) * mf_RaizFc * Bw * mf_D_Corte / 6
            ElseIf mf_Nu < 0 Then  '11.3.1.2(c)
                'Del capítulo 11.3.2.3:
                If mb_Corte_Total = True Then
                    mf_Vc = 0
                Else
                    mf_Vc = Math.Max((1 + 0.3 * mf_Nu / Area_Seccion) * mf_RaizFc * Bw * mf_D_Corte / 6, 0)
                End If
            End If
        End If
        'Calculo el corte que deben resistir los estribos
        mf_Vs = Math.Max(mf_Vn - mf_Vc, 0)
        'Si Vs es mayor que 2/3 raíz(f'c) bw d: Redimensionar la sección.
        If mf_Vs > 0.6666666666666666 * mf_RaizFc * Bw * mf_D_Corte Then
            ' On this exit the stirrup area and spacing keep whatever values they had before the
            ' call.
            mb_Error = True
            ms_MensajeError = "No cumple el Art. 11.5.7.9., redimensionar la sección."
            Exit Sub
        End If

        'Calculo la armadura de los estribos
        mf_Estribos_Area = mf_Vs / mf_D_Corte / mf_fy
        'Calculo la separación (Art. 11.5.5)
        If mf_Vs > 0.3333333333333333 * mf_RaizFc * Bw * mf_D_Corte Then 'Priorizando la separación para diámetros típicos.
            ' Quarter depths of exactly 0.125 or 0.075 are kept at three decimals. Otherwise they
            ' would go through two-decimal rounding, which in .NET defaults to round-half-to-even.
            ' Other values are rounded to two decimals and capped at 0.2.
            If Math.Round(mf_D_Corte / 4, 3) = 0.125 OrElse Math.Round(mf_D_Corte / 4, 3) = 0.075 Then
                mf_Estribos_Separacion_Maxima = -Math.Round(mf_D_Corte / 4, 3)
            Else
                mf_Estribos_Separacion_Maxima = -Math.Min(Math.Round(mf_D_Corte / 4, 2), 0.2) 'Los valores negativos diferencian este caso de los positivos; el formulario debe tenerlo en cuenta.
            End If
        Else
            ' This is the same treatment at half depth, used when Vs does not exceed
            ' (1/3)·√f'c·Bw·d. Here the cap is 0.4.
            If Math.Round(mf_D_Corte / 2, 3) = 0.125 OrElse Math.Round(mf_D_Corte / 2, 3) = 0.075 Then
                mf_Estribos_Separacion_Maxima = Math.Round(mf_D_Corte / 2, 3)
            Else
                mf_Estribos_Separacion_Maxima = Math.Min(Math.Round(mf_D_Corte / 2, 2), 0.4)
            End If
        End If
    End Sub

#End Region

#Region "Sección Rectangular"

    ''' <summary>
    ''' Calcula la armadura a flexión (positiva o negativa) para una sección rectangular.
    ''' Calcula también la armadura mínima y máxima.
    ''' El recubrimiento de la armadura más traccionada debe ser ingresado en Y
    ''' </summary>
    ''' <remarks>
    ''' El valor Pu debe ser ingresado con signo positivo si es de compresión e ingresado con signo negativo si es de tracción.
    ''' El valor calculado de As > 0 es de tracción; si es &lt; 0 es de compresión.
    ''' </remarks>
    Public Sub Seccion_Rectangular_Dimensionamiento_Flexion()

        mf_Altura_Util = mf_D

        Seccion_Rectangular_Dimensionamiento_Doble_Armadura(0)

        ' The strain left in mf_Epsilon_s by the call above decides the case. If it is at least
        ' the minimum elongation, no compression steel is kept.
        If mf_Epsilon_s >= mf_ElongacionMinimaEt Then
            mf_A1s = 0
            mf_Epsilon_s1 = 0
        Else

            mf_Epsilon_c = -0.003
            mf_Epsilon_s = mf_ElongacionMinimaEt
            ' The strain is fixed at the minimum elongation. With Et = 0.005 and crushing at
            ' −0.003, c = D/(1 + 5/3) = 0.375·D.
            mf_c = mf_D / (1 - mf_ElongacionMinimaEt / mf_Epsilon_c)
            mf_a = mf_Beta1 * mf_c

            ' For c = 0.375·D this gives −200000 × (−0.003) × (1 − 2.667) = −1000 MPa. That is
            ' clamped to −fy, so tension stress is negative.
            Dim Sigma_s As Double = -mf_Es * mf_Epsilon_c * (1 - mf_D / mf_c)
            If Sigma_s > mf_fy Then
                Sigma_s = mf_fy
            ElseIf Sigma_s < -mf_fy Then
                Sigma_s = -mf_fy
            End If

            ' The strain is negative (compression) while the compression steel lies above the
            ' neutral axis. The stress on the next line is then positive and is capped only at
            ' +fy.
            mf_Epsilon_s1 = mf_Epsilon_c * (mf_c - mf_D1) / mf_c
            Dim Sigma_sd As Single = -mf_Es * mf_Epsilon_s1
            If Sigma_sd > mf_fy Then Sigma_sd = mf_fy
            mf_Fi = FiCalculoEstribosCerrados(mf_ElongacionMinimaEt)

            mf_Cc = mf_FEstrellaC * mf_Bw * mf_a
            mf_As = ((mf_Mu - mf_Pu * (mf_H / 2 - mf_D1)) / mf_Fi + mf_Cc * (mf_a / 2 - mf_D1)) / (-Sigma_s * (mf_D - mf_D1))
            ' If the compression steel sits below the stress block, there is no concrete at that
            ' level to deduct.
            If mf_D1 > mf_a Then
                mf_A1s = ((mf_Mu + mf_Pu * (mf_H / 2 - mf_D1s)) / mf_Fi - mf_Cc * (mf_D - mf_a / 2)) / (Sigma_sd * (mf_D - mf_D1))
                mf_Cs = Sigma_sd * mf_A1s
            Else
                mf_A1s = ((mf_Mu + mf_Pu * (mf_H / 2 - mf_D1s)) / mf_Fi - mf_Cc * (mf_D - mf_a / 2)) / ((Sigma_sd - mf_FEstrellaCDesc) * (mf_D - mf_D1))
                mf_Cs = (Sigma_sd - mf_FEstrellaCDesc) * mf_A1s
            End If
            ' Tension force is negative, matching the sign of Sigma_s.
            mf_Ts = -mf_fy * mf_As
            mf_Pn = mf_Pu / mf_Fi
            mf_Mn = mf_Mu / mf_Fi
        End If
    End Sub

    ''' <summary>
    ''' Calcula la armadura a flexión según CIRSOC.
    ''' El valor Pu debe ser ingresado con signo positivo si es de compresión e ingresado con signo negativo si es de tracción.
    ''' El valor calculado de As > 0 es de tracción; si es &lt; 0 es de compresión.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Seccion_Rectangular_Dimensionamiento_Flexion_Segun_CIRSOC()

        mb_Error = False
        ms_MensajeError = ""
        ms_Mensaje = ""

        'Calculo las resistencias minoradas
        'Del pase a Mn tengo en cuenta los efectos de pandeo de la compresión

        'Anexo C de pág. 701
        mf_Mu = mf_Mu + mf_Pu * (mf_D - mf_H / 2)

        ' mf_Mu has just been overwritten with the moment about the tension steel. Calling this
        ' method again without resetting mf_Mu adds Pu·(d − h/2) a second time. mf_Fi is not set
        ' here and must already hold the intended value.
        mf_Mn = mf_Mu / mf_Fi

        'Ojo, el epsilon_s min se calcula sin descontar el hormigón
        Dim Rho As Single = mf_Mn / mf_FEstrellaC / mf_Bw / mf_D ^ 2
        ' Kc is a/d. If Rho exceeds 0.5, the square root gets a negative argument and Kc is NaN.
        ' NaN fails the test below, so the doubly reinforced branch is taken. For example, Rho =
        ' 0.2 gives Kc = 1 − √0.6 ≈ 0.225.
        Dim Kc As Single = 1 - Math.Sqrt(1 - 2 * Rho)

        ' Kc/Beta1 is c/d. It is compared with 0.375 so the tension strain stays at or above
        ' 0.005. With Kc = 0.225 and Beta1 = 0.85, c/d ≈ 0.265, and only tension steel is needed.
        If CSng(Kc / mf_Beta1) <= mf_Kc_max5 Then

            mf_c = Kc / mf_Beta1 * mf_D
            mf_As = mf_FEstrellaC * mf_Bw * Kc * mf_D / mf_fy
            mf_A1s = 0
            mf_Epsilon_s1 = 0
        Else

            ' The neutral axis is fixed at the 0.375·d limit. The extra moment is carried by
            ' compression steel.
            mf_c = mf_Kc_max5 * mf_D
            Dim a As Single = mf_Beta1 * mf_c
            ' In this method compression strain is positive. It is negated further down to match
            ' the sign convention used elsewhere.
            mf_Epsilon_s1 = 0.003 * (mf_c - mf_D1) / mf_c
            Dim Sigma_sd As Single
            If mf_Epsilon_s1 < mf_Epsilon_y Then
                Sigma_sd = mf_Es * mf_Epsilon_s1
            Else
                Sigma_sd = mf_fy
            End If

            ' The compression steel stress is reduced by the displaced concrete stress when
            ' mf_FEstrellaCDesc is nonzero.
            mf_A1s = (mf_Mn - mf_FEstrellaC * mf_Bw * a * (mf_D - a / 2)) / ((Sigma_sd - mf_FEstrellaCDesc) * (mf_D - mf_D1))
            mf_As = (mf_FEstrellaC * mf_Bw * a + mf_A1s * (Sigma_sd - mf_FEstrellaCDesc)) / mf_fy
        End If
        mf_Epsilon_c = -0.003
        ' At c = 0.375·d this gives 0.003 × 0.625/0.375 = 0.005.
        mf_Epsilon_s = 0.003 * (mf_D - mf_c) / mf_c
        ' Afterwards Pu/(Fi·fy) is subtracted from As. A compressive Pu reduces the tension steel,
        ' and a tensile Pu increases it.
        mf_Epsilon_s1 = -mf_Epsilon_s1

        'Se suma el pasaje del esfuerzo por el centro de la sección
        mf_As -= mf_Pu / mf_Fi / mf_fy
    End Sub

#End Region

#Region "Sección en T"

    ''' <summary>
    ''' Calcula la armadura a flexión (positiva o negativa) para una sección T.
    ''' Calcula también la armadura mínima y máxima.
    ''' El recubrimiento de la armadura más traccionada debe ser ingresado en Y
    ''' </summary>
    ''' <remarks>
    ''' El valor Pu debe ser ingresado con signo positivo si es de compresión e ingresado con signo negativo si es de tracción.
    ''' El valor calculado de As > 0 es de tracción; si es &lt; 0 es de compresión.
    ''' </remarks>
    Public Sub Seccion_T_Dimensiona()

        mf_Altura_Util = mf_D

        ' The iterative single-reinforcement solution is kept only if it reaches a tension strain
        ' above the minimum elongation. Otherwise the fixed-strain solution below is used.
        If Seccion_T_Dimensiona_Sin_Armadura_Compresion() = True Then
            If mf_Epsilon_s > mf_ElongacionMinimaEt Then
                'No hace falta armadura de compresión.
                mf_A1s = 0
                mf_Epsilon_s1 = 0
                Exit Sub
            End If
        End If

        'Calculo integrando el bloque de tensiones de compresión
        'Determino las deformaciones y la profundidad del eje neutro
        mf_Epsilon_c = -0.003
        mf_Epsilon_s = mf_ElongacionMinimaEt
        mf_c = mf_D / (1 - mf_ElongacionMinimaEt / mf_Epsilon_c)
        mf_a = mf_Beta1 * mf_c
        mf_k2 = mf_Beta1 / 2

        'Sigma_s  = tensión del acero a tracción en rotura
        Dim Sigma_s As Double = -mf_Es * mf_Epsilon_s
        If Sigma_s > mf_fy Then
            Sigma_s = mf_fy
        ElseIf Sigma_s < -mf_fy Then
            Sigma_s = -mf_fy
        End If

        mf_Epsilon_s1 = mf_Epsilon_c * (mf_c - mf_D1) / mf_c
        Dim Sigma_sd As Double = -mf_Es * mf_Epsilon_s1
        If Sigma_sd > mf_fy Then Sigma_sd = mf_fy 'Si es mayor que la de fluencia se iguala a Fy

        ' Here mf_Epsilon_s equals the minimum elongation, so Fi follows from that strain.
        mf_Fi = FiCalculoEstribosCerrados(mf_Epsilon_s)

        'El momento resistente = (TensionHormigonParaMoverElPuntoDeAplicacion * Palanca) * Fi
        'Cálculo Cc
        Dim Cc_1 As Double
        Dim Cc_2 As Double
        ' The block stays in the flange while a ≤ Hf. Beyond that, flange overhang and web are
        ' summed.
        If mf_a <= mf_Hf Then
            Cc_1 = mf_a * mf_B * mf_FEstrellaC
            Cc_2 = 0
        Else
            Cc_1 = mf_Hf * (mf_B - mf_Bw) * mf_FEstrellaC 'Ala
            Cc_2 = mf_a * mf_Bw * mf_FEstrellaC 'Alma
        End If

        mf_Cc = Cc_1 + Cc_2

        'Momento equilibrante + Fi (-Mn = As * Sigma_s * (D - D1) + ((H - Yg - a / 2) * Bw * a * Alfa1 * fpc) * Fi)
        Dim As_Fi1_1 As Double
        Dim As_Fi1_2 As Double
        If mf_a <= mf_Hf Then
            As_Fi1_1 = -Cc_1 * (mf_a / 2 - mf_D1)
            As_Fi1_2 = 0
        Else
            As_Fi1_1 = -Cc_1 * (mf_Hf / 2 - mf_D1)
            As_Fi1_2 = -Cc_2 * (mf_a / 2 - mf_D1)
        End If

        ' This requires mf_Yg, which Inicio computes only for the T cases 1 and 6.
        mf_As = ((mf_Mu - mf_Pu * (mf_H - mf_Yg - mf_D1)) / mf_Fi - As_Fi1_1 - As_Fi1_2) / (-Sigma_s * (mf_D - mf_D1))

        'Momento equilibrante sin Fi (Mu = As1d * Sigma_sd * (D - D1) - ((H - Yg - a / 2) * Bw * a * Alfa1 * fpc))
        If mf_a <= mf_Hf Then
            As_Fi1_1 = Cc_1 * (mf_D - mf_a / 2)
            As_Fi1_2 = 0
        Else
            As_Fi1_1 = Cc_1 * (mf_D - mf_Hf / 2)
            As_Fi1_2 = Cc_2 * (mf_D - mf_a / 2)
        End If

        '(D1 > a) quiere decir que la armadura a compresión está traccionada
        If mf_D1 > mf_a Then
            'Tomo el D1 de la armadura
            mf_A1s = ((mf_Mu + mf_Pu * (mf_Yg - mf_D1s)) / mf_Fi - As_Fi1_1 - As_Fi1_2) / (Sigma_sd * (mf_D - mf_D1))
            mf_Cs = Sigma_sd * mf_A1s
        Else
            mf_A1s = ((mf_Mu + mf_Pu * (mf_Yg - mf_D1s)) / mf_Fi - As_Fi1_1 - As_Fi1_2) / ((Sigma_sd - mf_FEstrellaCDesc) * (mf_D - mf_D1))
            mf_Cs = (Sigma_sd - mf_FEstrellaCDesc) * mf_A1s
        End If

        ' Ts is negative because Sigma_s is clamped to a negative value in tension.
        mf_Ts = mf_As * Sigma_s
        mf_Pn = mf_Pu / mf_Fi

        mf_Mn = mf_Mu / mf_Fi
    End Sub

    ''' <summary>
    ''' Calcula la armadura sin armadura de compresión, calculando justamente el momento nominal para determinada cantidad de armadura mínima.
    ''' El valor Pu debe ser ingresado con signo positivo si es de compresión e ingresado con signo negativo si es de tracción.
    ''' El valor calculado de As > 0 es de tracción; si es &lt; 0 es de compresión.
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Seccion_T_Dimensiona_Sin_Armadura_Compresion() As Boolean

        Dim FlgParar As Boolean
        mf_Altura_Util = mf_D

        'Proceso iterativo: se varían las deformaciones unitarias del acero y del hormigón
        'hasta equilibrar Pn y Mn con las solicitaciones.

        mf_Epsilon_s = 0.006 'Punto inicial, dentro del rango de estribos cerrados con Fi = 0.9

        ' A strain of −0.003 is taken as the concrete crushing strain. Compression is negative and
        ' tension positive throughout.
        mf_Epsilon_c = -0.003

        'Diferencias que se suman o restan a las deformaciones unitarias
        Dim Dif_Eps_s As Double = 0.0005
        Dim Dif_Eps_c As Double = 0.0005

        'El cambio positivo ó negativo de deformación unitaria dependerá del sentido de los valores de las solicitaciones.
        Dim FlgSumoRestoDiferencia As Boolean = True
        Dim FlgDisminuyoLaDiferencia As Boolean = False

        ' The loop leaves only through Exit Do. It depends on the step shrinking to the 5e-9 limit
        ' or on both balance tests falling under 1e-7.
        Do

            'Cálculo de la profundidad del eje neutro c a partir de las deformaciones unitarias del acero y del hormigón
            mf_c = mf_D / (1 - mf_Epsilon_s / mf_Epsilon_c)

            'Determinación del bloque de compresiones considerando un diagrama rectangular del hormigón
            If mf_c >= 0 Then
                mf_a = mf_Beta1 * mf_c
                mf_k2 = mf_Beta1 / 2 'k2 es el factor para obtener Mu en la sección T

                If mf_a > mf_H Then
                    'El bloque de compresiones se limita a la altura de la sección
                    mf_a = mf_H
                End If
            Else
                mf_a = 0
                'El eje neutro está fuera de la sección
            End If

            'Deformaciones y tensiones de la armadura
            Dim Sigma_s As Double = -mf_Es * mf_Epsilon_s 'Sigma_s es la tensión de tracción del acero
            If Sigma_s > mf_fy Then
                Sigma_s = mf_fy 'Si es mayor que la de fluencia se iguala a Fy
            ElseIf Sigma_s < -mf_fy Then
                Sigma_s = -mf_fy
            End If

            mf_Fi = FiCalculoEstribosCerrados(mf_Epsilon_s)

            'El momento resistente = (FuerzaDelHormigón*PalancaInterna)*Fi
            Dim Cc_1 As Double
            Dim Cc_1_Palanca As Double
            Dim Cc_2 As Double
            Dim Cc_2_Palanca As Double

            If mf_a <= mf_Hf Then
                'El bloque de compresiones está en el ala
                'Cálculo de las fuerzas internas
                Cc_1 = mf_a * mf_B * mf_FEstrellaC
                ' The flange block centre lies a/2 below the top face, which is H − Yg above the
                ' centroid.
                Cc_1_Palanca = Cc_1 * (mf_H - mf_Yg - mf_a / 2)
                Cc_2 = 0
                Cc_2_Palanca = 0
            Else
                'La profundidad del bloque de compresiones es mayor que el ala
                'Cálculo de las fuerzas internas
                Cc_1 = mf_Hf * (mf_B - mf_Bw) * mf_FEstrellaC
                ' The flange term uses only the overhang (B − Bw). The web strip Bw is counted
                ' over the full depth a in Cc_2, so the flange is not counted twice.
                Cc_1_Palanca = Cc_1 * (mf_H - mf_Yg - mf_Hf / 2)
                Cc_2 = mf_a * mf_Bw * mf_FEstrellaC
                Cc_2_Palanca = Cc_2 * (mf_H - mf_Yg - mf_a / 2)
            End If

            ' Moments are taken about the centroid Yg. H − Yg − a/2 is the lever arm of the
            ' concrete block, and Yg − (H − D) is the lever arm of the tension steel. For example,
            ' H = 600, D = 550 and Yg = 400 give 400 − 50 = 350.
            mf_As = (mf_Mu / mf_Fi - Cc_1_Palanca - Cc_2_Palanca) / (-Sigma_s * (mf_Yg - (mf_H - mf_D)))
            ' When the concrete block alone exceeds Mu/Fi, the formula goes negative, and the area
            ' is held at zero.
            If mf_As < 0 Then mf_As = 0

            'Cálcula Cc Compresión total
            mf_Cc = Cc_1 + Cc_2
            mf_Cs = 0
            'Cálculo de Ts tracción total
            mf_Ts = mf_As * Sigma_s
            'Cálculo del esfuerzo normal equilibrante Pn
            mf_Pn = mf_Cc + mf_Ts
            'Cálculo del momento resistente Mn
            mf_Mn = mf_Mu / mf_Fi
            ' Because Mn is set to Mu/Fi just above, the moment test always holds up to rounding.
            ' Convergence is therefore decided only by the axial balance Fi·Pn against Pu.
            If Math.Abs(mf_Fi * mf_Pn - mf_Pu) < 0.0000001 AndAlso Math.Abs(mf_Fi * mf_Mn - mf_Mu) < 0.0000001 Then
                FlgParar = True
                Exit Do
            ElseIf mf_Fi * mf_Pn - mf_Pu > 0.00001 Then
                'Solicitación de compresión
                If FlgSumoRestoDiferencia = True Then
                    'Límite de la diferencia de deformaciones admitida.
                    If Math.Abs(Dif_Eps_s - 0.000000005) < 0.000000001 OrElse Math.Abs(Dif_Eps_c - 0.000000005) < 0.000000001 Then
                        FlgParar = True
                        Exit Do
                    End If

                    'Vuelvo a la deformación anterior y avanzo con una diferencia diez veces menor
                    mf_Epsilon_s += Dif_Eps_s
                    ' The search has overshot. It steps back to the previous strain and moves on
                    ' with a step ten times smaller. Steps run 0.0005, 0.00005 and so on down to
                    ' 5e-9, where the stop test above ends the loop.
                    Dif_Eps_s = Dif_Eps_s / 10
                    mf_Epsilon_s -= Dif_Eps_s
                    FlgSumoRestoDiferencia = False

                Else

                    'Aumento la deformación unitaria del acero o del hormigón
                    If mf_Epsilon_s < mf_Epsilon_s_Max Then
                        mf_Epsilon_s += Dif_Eps_s
                        If mf_Epsilon_s > mf_Epsilon_s_Max Then
                            mf_Epsilon_s = mf_Epsilon_s_Max
                        End If
                    Else
                        mf_Epsilon_c += Dif_Eps_c
                        If mf_Epsilon_c > mf_Epsilon_s_Max Then
                            mf_Epsilon_c = mf_Epsilon_s_Max
                        End If
                    End If

                    FlgDisminuyoLaDiferencia = True
                End If

            Else

                If FlgDisminuyoLaDiferencia = True Then
                    'Límite de la diferencia de deformaciones admitida.

                    If Math.Abs(Dif_Eps_s - 0.000000005) < 0.000000001 OrElse Math.Abs(Dif_Eps_c - 0.000000005) < 0.000000001 Then
                        FlgParar = True
                        Exit Do
                    End If

                    If mf_Epsilon_s < mf_Epsilon_s_Max Then
                        ' This is the same refinement after an overshoot in the other direction.
                        ' It refines the concrete strain instead once the steel strain has reached
                        ' mf_Epsilon_s_Max.
                        mf_Epsilon_s -= Dif_Eps_s
                        Dif_Eps_s = Dif_Eps_s / 10
                        mf_Epsilon_s += Dif_Eps_s
                    Else
                        mf_Epsilon_c -= Dif_Eps_c
                        Dif_Eps_c = Dif_Eps_c / 10
                        mf_Epsilon_c += Dif_Eps_c
                    End If

                    FlgDisminuyoLaDiferencia = False
                Else
                    'Disminuyo la deformación unitaria del acero
                    mf_Epsilon_s -= Dif_Eps_s
                    ' At −0.003 the steel strain equals the concrete strain. The depth formula
                    ' then divides by zero and c becomes infinite in Double arithmetic, so the
                    ' block is capped at H.
                    If mf_Epsilon_s < -0.003 Then
                        mf_Epsilon_s = -0.003
                    End If
                    FlgSumoRestoDiferencia = True
                End If

            End If

        Loop

        ' No compression steel is used in this solution.
        If mf_As < 0 Then mf_As = 0
        mf_A1s = 0 'Sin armadura de compresión

        Return FlgParar

    End Function

#End Region

#End Region

End Class
