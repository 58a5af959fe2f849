' Computes the nominal strength of reinforced concrete sections under a straight neutral axis, and
' builds a catalogue of circular-column bar arrangements for the class.
' Seccion_Circular_Biblioteca_Armaduras fills the class's parallel per-arrangement arrays (bar
' coordinates, areas, counts, steel ratios, tie data), orders them by increasing steel area and
' sets mi_Cantidad_Armaduras and mi_Barra_Mas_Traccionada. Seccion_T_Resistencia_Recta reads the
' arrangement chosen by mi_Armadura_Actual with the T-section dimensions. It places the neutral
' axis from a top-fibre strain and a reference-bar strain, then writes concrete and steel forces
' and moments back into shared fields. The per-bar result arrays it writes (epsilon, sigma, Pn,
' moments) are sized in the catalogue routine.
Partial Public Class DimCirsoc201_2005
#Region "Variables privadas"
    ' Variables para vigas
    ' Variables para columnas
#End Region
#Region "Cálculo de seccines curvas tipo 'T' reales"
    Public Function Seccion_T_Resistencia_Recta(ByVal f_Epsilon_c As Double, ByVal f_Epsilon_s As Double) As Boolean
        ' Esta función se usa para calcular la resistencia nominal
        ' de una sección Tipo "T" bajo un estado de tensiones en donde cualquier barra se puede
        ' encontrar tanto traccionada como comprimida.
        ' f_Epsilon_c Limite de deformación establecida para
        ' el hormigón comprimido.
        ' f_Epsilon_s Limite de deformación establecida para
        ' la armadura de tracción (igual a cero si se trata de una sección con flexión compuesta).
        ' Retorna un valor Boolean indicando True si pudo realizar el cálculo y
        ' False en caso de que se encuentre algún error grave en el cálculo.
        Dim i As Integer
        ' Signed distance of each bar above the neutral axis, one entry per bar of the current
        ' arrangement; positive values lie on the compressed side and drive both bar strains and
        ' the concrete-deduction test.
        Dim d_Delta_c_i() As Double
        ' Distance from the top fibre down to the neutral axis; zero or negative means the axis
        ' lies at or above the top and no concrete is compressed.
        Dim f_Distancia_Maximo_ED_Barras As Double
        ' f_Y_Maximo_ED_Barras is the height of the stress block's lower edge above the neutral
        ' axis, (1 - mf_Beta1) times the top-to-axis distance; f_Y_Mas_Traccionada is that edge's
        ' absolute ordinate, not a bar position.
        Dim f_Y_Mas_Traccionada As Double, f_Y_Maximo_ED_Barras As Double

        ' Corner coordinates of the section measured from its centroid height mf_Yg: the top is at
        ' mf_H - mf_Yg and the bottom at -mf_Yg, with x symmetric about zero.
        Dim f_X_Parte_A1 As Double, f_Y_Parte_A1 As Double
        Dim f_X_Parte_A2 As Double, f_Y_Parte_A2b As Double

        Dim f_X_Parte_K1 As Double, f_Y_Parte_K1 As Double
        Dim f_X_Parte_K2b As Double, f_Y_Parte_K2 As Double
        Dim f_X_Parte_a1b As Double, f_Y_Parte_a1b As Double
        Dim f_X_Parte_a2b As Double, f_Y_Parte_a2c As Double

        ' Polygon of the compressed concrete block, row 0 holding x and row 1 holding y; the
        ' column count varies with the case chosen below.
        Dim f_Punto(,) As Double
        Dim f_Producto_Cruzado As Double

        ' TOMO LOS BORDES

        '  1                 2
        ' A1 --------------- A2
        '   \               /
        '    E1 ----------- E2
        '     |             |
        '     | Ala         |
        '     |             |
        '     K1 --------- K2
        '       \         /
        '       a1------a2
        '      /    | c  |  \
        f_X_Parte_A1 = -mf_B / 2
        ' The flange occupies the top mf_Hf of the height with full width mf_B; below it the web
        ' has width mf_Bw down to the bottom edge.
        f_Y_Parte_A1 = mf_H - mf_Yg
        f_X_Parte_A2 = mf_B / 2
        f_Y_Parte_A2b = mf_H - mf_Yg
        f_X_Parte_K1 = -mf_B / 2
        f_Y_Parte_K1 = mf_H - mf_Hf - mf_Yg
        f_X_Parte_K2b = mf_B / 2
        f_Y_Parte_K2 = mf_H - mf_Hf - mf_Yg
        f_X_Parte_a1b = -mf_Bw / 2
        f_Y_Parte_a1b = -mf_Yg
        f_X_Parte_a2b = mf_Bw / 2
        f_Y_Parte_a2c = -mf_Yg
        ' TOMO LOS BORDES


        ReDim f_Punto(1, 0)
        Dim f_Centro_X_Real As Double
        Dim f_Centro_Y_Real As Double
        Dim f_Area_Real As Double
        ' Sized to the current arrangement's bar count, so mi_Armadura_Actual must already point
        ' at a valid arrangement.
        ReDim d_Delta_c_i(0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1)
        ' Sentinel larger than any real distance, so the first bar with area replaces it in the
        ' search for the lowest bar.
        Dim f_Distancia_Minimo_EN_Barras As Double = 9999999.0#

        mi_Barra_Mas_Traccionada_Real = 0
        mf_Borde_Mas_Comprimido_Y = f_Y_Parte_A2b
        mf_Borde_Menos_Comprimido_Y = f_Y_Parte_a2c
        ' Uniform strain case: equal strains, or a steel strain marked infinite, means the section
        ' is either wholly compressed or wholly tensioned and no neutral-axis geometry is needed.
        If f_Epsilon_c = f_Epsilon_s OrElse f_Epsilon_s = CON_EPSILON_S_INFINITO Then ' Sin flexión compuesta
            ' Negative strain means compression here (stress is -Es times strain), so a negative
            ' equal strain compresses the full gross area.
            If f_Epsilon_c < 0 AndAlso f_Epsilon_s <> CON_EPSILON_S_INFINITO Then ' Compresión pura
                f_Area_Real = mf_Area_Seccion
                mf_a = mf_H
                mf_c = CON_EJE_NEUTRO_INFINITO
                mf_Eje_Neutro_Ordenada = -CON_EJE_NEUTRO_INFINITO
            Else ' Tracción pura
                f_Area_Real = 0
                mf_a = 0
                If f_Epsilon_s = CON_EPSILON_S_INFINITO Then
                    mf_c = 0
                    ' With infinite steel strain the neutral axis is put at the top fibre, giving
                    ' c = 0 and no concrete compression.
                    mf_Eje_Neutro_Ordenada = mf_H - mf_Yg
                Else
                    mf_c = -CON_EJE_NEUTRO_INFINITO
                    mf_Eje_Neutro_Ordenada = -CON_EJE_NEUTRO_INFINITO
                End If
            End If
            mf_Eje_Neutro_Angulo = 0
            ' Concrete force is area times mf_FEstrellaC; in the tension branches the area is zero
            ' so Cc and Pn start at zero.
            mf_Cc = f_Area_Real * mf_FEstrellaC
            mf_Pn = mf_Cc
            mf_MnX = mf_Cc * f_Centro_Y_Real
            mf_MnY = 0
            mf_Cs = 0
            mf_Ts = 0
            ' In the uniform branch every bar takes the same strain f_Epsilon_s, only moments
            ' about x are accumulated and MnY stays zero.
            For i = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
                mf_Barras_Epsilon(i) = f_Epsilon_s
                ' Elastic-perfectly-plastic steel: stress is clipped to ±fy. For example with Es =
                ' 200000, fy = 420 and strain -0.003, -Es·strain = 600 is clipped to 420.
                mf_Barras_Sigma(i) = -mf_Es * mf_Barras_Epsilon(i)
                If mf_Barras_Sigma(i) > mf_fy Then
                    mf_Barras_Sigma(i) = mf_fy
                ElseIf mf_Barras_Sigma(i) < -mf_fy Then
                    mf_Barras_Sigma(i) = -mf_fy
                End If
                If f_Epsilon_s < 0 Then ' Compresión pura.
                    ' A compressed bar sits inside compressed concrete, so the concrete stress
                    ' mf_FEstrellaCDesc it displaces is subtracted to avoid counting that area
                    ' twice.
                    mf_Barras_Pn(i) = (mf_Barras_Sigma(i) - mf_FEstrellaCDesc) * mf_Barra_Area(i, mi_Armadura_Actual)
                    mf_Cs += mf_Barras_Pn(i)
                Else ' Tracción pura.
                    mf_Barras_Pn(i) = mf_Barras_Sigma(i) * mf_Barra_Area(i, mi_Armadura_Actual)
                    mf_Ts += mf_Barras_Pn(i)
                End If
                mf_Pn += mf_Barras_Pn(i)
                mf_Barras_MnX(i) = mf_Barras_Pn(i) * mf_Barra_Y(i, mi_Armadura_Actual)
                mf_MnX += mf_Barras_MnX(i)
            Next i
            ' mf_Fi is taken from FiCalculoEstribosCerrados using the uniform steel strain.
            mf_Fi = FiCalculoEstribosCerrados(f_Epsilon_s)
        Else
            mf_Borde_Mas_Comprimido_X = f_X_Parte_A2
            mf_Borde_Mas_Comprimido_Y = f_Y_Parte_A2b
            mf_Borde_Menos_Comprimido_X = f_X_Parte_a2b
            mf_Borde_Menos_Comprimido_Y = f_Y_Parte_a2c
            ' Strains vary linearly between the top fibre (f_Epsilon_c) and the reference bar
            ' mi_Barra_Mas_Traccionada (f_Epsilon_s); each branch finds where that line crosses
            ' zero.
            If f_Epsilon_c <= 0 AndAlso f_Epsilon_s >= 0 Then
                ' Top compressed, bar tensioned: the axis lies between them. For example ec =
                ' -0.003, es = 0.005, top 0.3, bar -0.25: fraction 0.375 of 0.55 gives 0.20625
                ' below the top, axis at 0.09375.
                mf_Eje_Neutro_Ordenada = f_Y_Parte_A1 - (Math.Abs(f_Epsilon_c) / (Math.Abs(f_Epsilon_s) + Math.Abs(f_Epsilon_c))) _
                    * (f_Y_Parte_A1 - mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual))
            ElseIf f_Epsilon_c > 0 AndAlso f_Epsilon_s >= 0 Then
                ' Both strains tensile: the zero crossing is extrapolated above the top. With ec =
                ' 0.001, es = 0.005 and 0.55 between top and bar, the axis is 0.25·0.55 = 0.1375
                ' above the top.
                mf_Eje_Neutro_Ordenada = f_Y_Parte_A1 + (f_Epsilon_c / (f_Epsilon_s - f_Epsilon_c)) _
                    * (f_Y_Parte_A1 - mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual))
            Else
                ' Steel strain negative: the section is all compressed and the axis is
                ' extrapolated below the reference bar. With ec = -0.003, es = -0.001 the factor
                ' is 0.5, so the axis lies 0.275 below a bar 0.55 under the top.
                mf_Eje_Neutro_Ordenada = mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual) - _
                    Math.Abs(f_Epsilon_s / (f_Epsilon_c - f_Epsilon_s)) * (f_Y_Parte_A1 - mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual))
            End If
            ' c is the top-to-axis depth; it becomes negative when the axis lies above the top
            ' fibre.
            mf_c = f_Y_Parte_A1 - mf_Eje_Neutro_Ordenada
            For i = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
                d_Delta_c_i(i) = mf_Barra_Y(i, mi_Armadura_Actual) - mf_Eje_Neutro_Ordenada
                ' Picks the bar with area that is furthest below the axis, skipping zero-area
                ' slots; its strain later feeds mf_Fi.
                If f_Distancia_Minimo_EN_Barras > d_Delta_c_i(i) AndAlso mf_Barra_Area(i, mi_Armadura_Actual) > 0 Then
                    f_Distancia_Minimo_EN_Barras = d_Delta_c_i(i)
                    mi_Barra_Mas_Traccionada_Real = i
                End If
            Next i
            ' El eje neutro está por encima del borde de mayor ordanada.
            f_Distancia_Maximo_ED_Barras = f_Y_Parte_A2b - mf_Eje_Neutro_Ordenada
            If f_Distancia_Maximo_ED_Barras <= 0 Then
                ' Si la mayor ordenada extrema (el punto de permiso para extrapolar con 
                ' ese valor) es menor que cero se considera que toda la sección está
                ' traccionada y que no hay compresión.
                mf_a = 0
                ReDim f_Punto(1, 0)
                f_Punto(0, 0) = 0
                f_Punto(1, 0) = 0
            Else
                ' The rectangular stress block has depth a = mf_Beta1·c measured down from the
                ' top. For example c = 0.20625 and β1 = 0.85 give a ≈ 0.1753, so the block's lower
                ' edge lies 0.0309 above the axis.
                f_Y_Maximo_ED_Barras = f_Distancia_Maximo_ED_Barras * (1 - mf_Beta1)
                f_Y_Mas_Traccionada = mf_Eje_Neutro_Ordenada + f_Y_Maximo_ED_Barras
                If f_Y_Mas_Traccionada > f_Y_Parte_A1 Then
                    ' Si la barra más traccionada tiene una ordenada MAYOR que la del ala significa que no se generarán
                    ' tensiones del hormigón.
                    mf_a = 0
                    ' A single point left at zero gives a zero area, which routes the force
                    ' calculation to the zero-concrete branch below.
                    ReDim f_Punto(1, 0)
                ElseIf f_Y_Mas_Traccionada >= f_Y_Parte_K1 Then
                    ' Si la barra más traccionada está por debajo de la menor de las ordenada entonces el bloque de compresiones se desarrolla en su totalidad dentro del ala.
                    mf_a = f_Distancia_Maximo_ED_Barras * mf_Beta1
                    ' Block ends inside the flange: a rectangle of full flange width from the top
                    ' down to the block edge, listed clockwise.
                    ReDim f_Punto(1, 3)
                    f_Punto(0, 0) = f_X_Parte_A1 : f_Punto(1, 0) = f_Y_Parte_A1
                    f_Punto(0, 1) = f_X_Parte_A2 : f_Punto(1, 1) = f_Y_Parte_A2b
                    f_Punto(0, 2) = f_X_Parte_A2 : f_Punto(1, 2) = f_Y_Mas_Traccionada
                    f_Punto(0, 3) = f_X_Parte_A1 : f_Punto(1, 3) = f_Y_Mas_Traccionada
                ElseIf f_Y_Mas_Traccionada > f_Y_Parte_a1b Then
                    ' Si la barra más traccionada tiene una ordenada MENOR que la del alma significa que el bloque de compresiones se desarrollará parte en el 
                    ' ala superior, parte en el alma y terminará en el tramo intermedio entre el alma y el ala inferior.
                    mf_a = f_Distancia_Maximo_ED_Barras * mf_Beta1
                    ' Block reaches the web: eight-point T outline, flange corners then stepping
                    ' straight in to web width at the flange underside, down to the block edge.
                    ReDim f_Punto(1, 7)
                    f_Punto(0, 0) = f_X_Parte_A1 : f_Punto(1, 0) = f_Y_Parte_A1
                    f_Punto(0, 1) = f_X_Parte_A2 : f_Punto(1, 1) = f_Y_Parte_A2b
                    f_Punto(0, 2) = f_X_Parte_K2b : f_Punto(1, 2) = f_Y_Parte_K2
                    f_Punto(0, 3) = f_X_Parte_a2b : f_Punto(1, 3) = f_Y_Parte_K2
                    f_Punto(0, 4) = f_X_Parte_a2b : f_Punto(1, 4) = f_Y_Mas_Traccionada
                    f_Punto(0, 5) = f_X_Parte_a1b : f_Punto(1, 5) = f_Y_Mas_Traccionada
                    f_Punto(0, 6) = f_X_Parte_a1b : f_Punto(1, 6) = f_Y_Parte_K1
                    f_Punto(0, 7) = f_X_Parte_K1 : f_Punto(1, 7) = f_Y_Parte_K1
                Else
                    ' Si la barra más traccionada tiene una ordenada MENOR que la del ala inferior significa que la totalidad del hormigón esta comprimido.
                    mf_a = mf_H
                    ' Block would pass below the bottom: the whole T outline is compressed and a
                    ' is capped at mf_H.
                    ReDim f_Punto(1, 7)
                    f_Punto(0, 0) = f_X_Parte_A1 : f_Punto(1, 0) = f_Y_Parte_A1
                    f_Punto(0, 1) = f_X_Parte_A2 : f_Punto(1, 1) = f_Y_Parte_A2b
                    f_Punto(0, 2) = f_X_Parte_K2b : f_Punto(1, 2) = f_Y_Parte_K2
                    f_Punto(0, 3) = f_X_Parte_a2b : f_Punto(1, 3) = f_Y_Parte_K2
                    f_Punto(0, 4) = f_X_Parte_a2b : f_Punto(1, 4) = f_Y_Parte_a2c
                    f_Punto(0, 5) = f_X_Parte_a1b : f_Punto(1, 5) = f_Y_Parte_a1b
                    f_Punto(0, 6) = f_X_Parte_a1b : f_Punto(1, 6) = f_Y_Parte_K1
                    f_Punto(0, 7) = f_X_Parte_K1 : f_Punto(1, 7) = f_Y_Parte_K1
                End If
            End If
            f_Area_Real = 0
            ' Shoelace formula: sum of cross products of consecutive vertices, with the closing
            ' edge from the last point back to the first added separately.
            For i = 0 To UBound(f_Punto, 2) - 1
                f_Area_Real += f_Punto(0, i) * f_Punto(1, i + 1) - f_Punto(1, i) * f_Punto(0, i + 1)
            Next
            f_Area_Real += f_Punto(0, UBound(f_Punto, 2)) * f_Punto(1, 0) - f_Punto(1, UBound(f_Punto, 2)) * f_Punto(0, 0)
            ' Points are listed clockwise, so the signed area comes out negative and only its
            ' magnitude is kept.
            f_Area_Real = Math.Abs(0.5 * f_Area_Real) ' El valor negativo del area significa que el sentido de los puntos es antihorario.
            f_Centro_X_Real = 0
            f_Centro_Y_Real = 0
            For i = 0 To UBound(f_Punto, 2) - 1
                f_Producto_Cruzado = f_Punto(0, i) * f_Punto(1, i + 1) - f_Punto(1, i) * f_Punto(0, i + 1)
                f_Centro_X_Real += (f_Punto(0, i) + f_Punto(0, i + 1)) * f_Producto_Cruzado
                f_Centro_Y_Real += (f_Punto(1, i) + f_Punto(1, i + 1)) * f_Producto_Cruzado
            Next
            f_Producto_Cruzado = f_Punto(0, UBound(f_Punto, 2)) * f_Punto(1, 0) - f_Punto(1, UBound(f_Punto, 2)) * f_Punto(0, 0)
            f_Centro_X_Real += (f_Punto(0, UBound(f_Punto, 2)) + f_Punto(0, 0)) * f_Producto_Cruzado
            f_Centro_Y_Real += (f_Punto(1, UBound(f_Punto, 2)) + f_Punto(1, 0)) * f_Producto_Cruzado
            ' Centroid is sum/(6·signed area); since the signed area equals minus the stored
            ' positive area, the minus sign restores the correct centroid coordinates.
            f_Centro_X_Real = -f_Centro_X_Real / 6 / f_Area_Real
            f_Centro_Y_Real = -f_Centro_Y_Real / 6 / f_Area_Real
            ' With a zero-area block the centroid quotient is not used; concrete force and moments
            ' are set to zero instead.
            If f_Area_Real = 0 Then
                mf_Cc = 0
                mf_Pn = 0
                mf_MnX = 0
                mf_MnY = 0
            Else
                mf_Cc = f_Area_Real * mf_FEstrellaC
                mf_Pn = mf_Cc
                ' Concrete moments are the block force times its centroid coordinates, taken about
                ' the section centroid axes.
                mf_MnX = mf_Cc * f_Centro_Y_Real
                mf_MnY = mf_Cc * f_Centro_X_Real
            End If
            mf_Cs = 0
            mf_Ts = 0
            For i = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
                ' Bar strain scales linearly with distance from the axis. Using the reference bar:
                ' es = 0.005, reference distance -0.34375 and bar distance 0.15625 give about
                ' -0.00227. When es is near zero, the top-fibre strain and depth are used instead.
                If Math.Abs(f_Epsilon_s) > 0.000001 Then
                    mf_Barras_Epsilon(i) = f_Epsilon_s * d_Delta_c_i(i) / d_Delta_c_i(mi_Barra_Mas_Traccionada)
                Else
                    mf_Barras_Epsilon(i) = f_Epsilon_c * d_Delta_c_i(i) / f_Distancia_Maximo_ED_Barras
                End If
                mf_Barras_Sigma(i) = -mf_Es * mf_Barras_Epsilon(i)
                If mf_Barras_Sigma(i) > mf_fy Then
                    mf_Barras_Sigma(i) = mf_fy
                ElseIf mf_Barras_Sigma(i) < -mf_fy Then
                    mf_Barras_Sigma(i) = -mf_fy
                End If
                ' A bar above the block's lower edge lies in compressed concrete, so the displaced
                ' concrete stress is deducted; below the edge a positive (compressive) stress
                ' still counts in Cs, and negative stress counts in Ts.
                If (d_Delta_c_i(i) - f_Y_Maximo_ED_Barras) > 0 Then
                    mf_Barras_Pn(i) = (mf_Barras_Sigma(i) - mf_FEstrellaCDesc) * mf_Barra_Area(i, mi_Armadura_Actual)
                    mf_Cs += mf_Barras_Pn(i)
                ElseIf mf_Barras_Sigma(i) > 0 Then
                    mf_Barras_Pn(i) = mf_Barras_Sigma(i) * mf_Barra_Area(i, mi_Armadura_Actual)
                    mf_Cs += mf_Barras_Pn(i)
                Else
                    mf_Barras_Pn(i) = mf_Barras_Sigma(i) * mf_Barra_Area(i, mi_Armadura_Actual)
                    mf_Ts += mf_Barras_Pn(i)
                End If
                mf_Pn += mf_Barras_Pn(i)
                mf_Barras_MnX(i) = mf_Barras_Pn(i) * mf_Barra_Y(i, mi_Armadura_Actual)
                mf_Barras_MnY(i) = mf_Barras_Pn(i) * mf_Barra_X(i, mi_Armadura_Actual)
                mf_MnX += mf_Barras_MnX(i)
                mf_MnY += mf_Barras_MnY(i)
            Next i
            ' When the lowest real bar has area its strain is used for mf_Fi; otherwise -0.003 is
            ' passed.
            mf_Fi = FiCalculoEstribosCerrados(IIf(mf_Barra_Area(mi_Barra_Mas_Traccionada_Real, mi_Armadura_Actual) > 0, mf_Barras_Epsilon(mi_Barra_Mas_Traccionada_Real), -0.003))
        End If
        ' mf_Po keeps the unclamped axial strength, while mf_Pn is limited above by the reduced
        ' pure-compression cap.
        mf_Po = mf_Pn
        ' Cap is the coefficient times gross concrete force plus steel yielding in compression net
        ' of displaced concrete; mf_Pn_min is all steel yielding in tension.
        mf_Pn_max = mf_CoeficReduccionCompresionPura * (mf_Area_Seccion * mf_FEstrellaC + (mf_fy - mf_FEstrellaCDesc) * mf_Seccion_Area_Barras(mi_Armadura_Actual))
        mf_Pn_min = -mf_fy * mf_Seccion_Area_Barras(mi_Armadura_Actual)

        If mf_Pn > mf_Pn_max Then
            mf_Pn = mf_Pn_max
        End If

        ' Rounding to 8 decimals removes floating-point noise such as tiny nonzero moments for
        ' symmetric layouts.
        mf_Pn = Math.Round(mf_Pn, 8)
        mf_Po = Math.Round(mf_Po, 8)
        mf_MnX = Math.Round(mf_MnX, 8)
        mf_MnY = Math.Round(mf_MnY, 8)
        mf_Mn = mf_MnX
        Return True
    End Function
#End Region
#Region "Cálculo de las resistencias de las columnas"

    Public Function Seccion_Circular_Biblioteca_Armaduras(
              Optional ByVal bReducida As Boolean = False) As Boolean
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Se genera una armadura tipo para una sección
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Variables utilizadas como contadores.
        Dim i As Integer, j As Integer, k As Integer
        ' Variables locales que almacenan valores temporales de propiedades.
        Dim f_Estribos_Diametro As Double
        Dim f_Estribos_Separacion As Double
        Dim bRet As Boolean
        Dim g_Barras_Cantidad() As Double  ' Arreglo de números de barras.
        Dim g_Barras_Diametro() As Double  ' Arreglo de diámetros de barras.
        Dim g_Barras_Separacion() As Double ' Arreglo de separaciones mínimas entre barras.
        Dim i_Contador_Columnas As Integer = -1 ' Contador de barras, columnas, entradas en los datos de resistencia, etc
        ' definidos a partir de éste punto del proceso y durante el mismo.
        Dim i_Pos_Longitudinal_Mayor_Rango As Integer
        Dim i_Pos_Longitudinal_Mayor As Integer
        Dim i_Auxiliar As Integer, i_Auxiliar_2 As Integer, i_Auxiliar_3 As Integer, i_Auxiliar_4 As Integer
        Dim f_Teta_Barra As Double, f_Teta_Inicio As Double
        Dim f_Radio_Disposicion_Barras As Double
        Const f_Angulo_Completo As Double = 2 * Math.PI
        Dim f_Area_Seccion_Completa As Double
        Dim f_Cuantia_Seccion_Actual As Double
        Dim f_Y_Valor_Minimo As Double
        Dim f_Auxiliar As Double

        ' One catalogue entry per index 0..5: a bar diameter (converted to millimetres by ×1000
        ' below) and the per-bar area stored in g_Barras_Cantidad.
        ReDim g_Barras_Cantidad(0 To 5)
        ReDim g_Barras_Diametro(0 To 5)
        ReDim g_Barras_Separacion(0 To 5)
        g_Barras_Diametro(0) = 0.012
        g_Barras_Diametro(1) = 0.016
        g_Barras_Diametro(2) = 0.02
        g_Barras_Diametro(3) = 0.025
        g_Barras_Diametro(4) = 0.032
        g_Barras_Diametro(5) = 0.04
        g_Barras_Cantidad(0) = 0.000113
        g_Barras_Cantidad(1) = 0.000201
        g_Barras_Cantidad(2) = 0.000314
        g_Barras_Cantidad(3) = 0.000491
        g_Barras_Cantidad(4) = 0.000804
        g_Barras_Cantidad(5) = 0.001257
        ' Ahora se determinan las separaciones mínimas de las barras en compresión.
        ' NOTA: Para el cálculo de las separaciones se usa el diámetro de la barra.
        For i = 0 To 5
            ' Minimum clear spacing for compressed bars is computed for every catalogue diameter
            ' before the loop so each candidate layout can test it.
            g_Barras_Separacion(i) = SeparacionLibreMinimaCompresion(g_Barras_Diametro(i))
        Next

        ' Se redimensionan las Matrices.
        ReDim Preserve mi_Barras_Diametro_Esquina_Rango(0 To 5)
        ' Per-bar result arrays used by the strength routine are sized to
        ' CON_CANTIDAD_MAXIMA_BARRAS + 1 slots, independent of any arrangement.
        ReDim mf_Barras_Epsilon(0 To CON_CANTIDAD_MAXIMA_BARRAS)
        ReDim mf_Barras_Sigma(0 To CON_CANTIDAD_MAXIMA_BARRAS)
        ReDim mf_Barras_Pn(0 To CON_CANTIDAD_MAXIMA_BARRAS)
        ReDim mf_Barras_MnX(0 To CON_CANTIDAD_MAXIMA_BARRAS)
        ReDim mf_Barras_MnY(0 To CON_CANTIDAD_MAXIMA_BARRAS)
        ' Gross circular area with mf_H as the diameter; every steel ratio below divides by it.
        f_Area_Seccion_Completa = (Math.PI * mf_H ^ 2) / 4
        ' Only diameters between the configured smallest and largest catalogue indices are tried;
        ' sections under 0.3 skip indices above 1.
        For j = mi_Columnas_Menor_Diametro To mi_Columnas_Mayor_Diametro
            If j > 1 AndAlso mf_H < 0.3 Then
                Continue For
            End If

            ' Closed ties take diameter and spacing from the bar diameter and section size;
            ' otherwise both locals are passed to Columnas_Zunchos.
            If mb_EstribosCerrados Then
                f_Estribos_Diametro = Columnas_EstribosCerrados_Diametro(g_Barras_Diametro(j))
                f_Estribos_Separacion = Columnas_EstribosCerrados_Separacion(g_Barras_Diametro(j), _
                                                                         f_Estribos_Diametro, mf_H)
            Else
                Columnas_Zunchos(mf_H, mf_Recubrimiento, f_Estribos_Diametro, _
                                 f_Estribos_Separacion)
            End If
            mi_Barras_Diametro_Esquina_Rango(j) = g_Barras_Diametro(j) * 1000 ' Se pasa a milímetros
            ' Radius of the circle through bar centres: half the diameter minus cover, tie
            ' diameter and half a bar.
            f_Radio_Disposicion_Barras = mf_H / 2 - mf_Recubrimiento - _
                                  f_Estribos_Diametro - g_Barras_Diametro(j) / 2
            ' Se determina la cantidad máxima de barras posibles disponiendo han sido colocadas todas pegadas.
            i_Pos_Longitudinal_Mayor_Rango = mi_Columnas_Circulares_Barras_Minimas ' Mínimo de barras en la sección.
            ' Rounds the minimum bar count up to even, e.g. 5 becomes (2 + 1)·2 = 6, so the step-2
            ' loop stays on even counts.
            If (i_Pos_Longitudinal_Mayor_Rango \ 2) * 2 <> i_Pos_Longitudinal_Mayor_Rango Then
                i_Pos_Longitudinal_Mayor_Rango = (i_Pos_Longitudinal_Mayor_Rango \ 2 + 1) * 2
            End If
            ' Inciso correspondiente a las circunferencias circunscriptas a anillos de barras espaciados de manera uniforme,
            ' dado que las características geométricas lo permiten.
            If Math.Abs((g_Barras_Separacion(j) + g_Barras_Diametro(j)) / 2 / f_Radio_Disposicion_Barras) <= 1 Then
                ' n bars on radius r are spaced by chord 2r·sin(π/n), which must be at least clear
                ' gap plus diameter, so n ≤ π/asin((s+d)/2r). For example (s+d) = 0.05, r = 0.1
                ' gives 12.43, floored to 12.
                i_Pos_Longitudinal_Mayor = Math.Floor(Math.PI / Math.Asin((g_Barras_Separacion(j) + _
         g_Barras_Diametro(j)) / 2 / f_Radio_Disposicion_Barras))
            Else
                ' If even two bars cannot fit the asin argument exceeds 1, so the maximum is zero
                ' and this diameter yields no layouts.
                i_Pos_Longitudinal_Mayor = 0
            End If
            If (i_Pos_Longitudinal_Mayor \ 2) * 2 <> i_Pos_Longitudinal_Mayor Then
                ' Rounds the maximum down to even, e.g. 13 becomes 12.
                i_Pos_Longitudinal_Mayor = (i_Pos_Longitudinal_Mayor \ 2) * 2
            End If
            If i_Pos_Longitudinal_Mayor >= mi_Columnas_Circulares_Barras_Minimas Then
                For i_Auxiliar = i_Pos_Longitudinal_Mayor_Rango To i_Pos_Longitudinal_Mayor Step 2
                    ' Each even count is kept only when its steel ratio, count times per-bar area
                    ' over the gross area, lies within the user's minimum and maximum.
                    f_Cuantia_Seccion_Actual = i_Auxiliar * g_Barras_Cantidad(j) / f_Area_Seccion_Completa
                    If ((f_Cuantia_Seccion_Actual >= _
                            mf_Columnas_Cuantia_Minima_Usuario) AndAlso _
                            (f_Cuantia_Seccion_Actual <= _
                                    mf_Columnas_Cuantia_Maxima_Usuario)) Then
                        If i_Auxiliar > 161 Then
                            MsgBox("Se ha superado la cantidad máxima de barras admitida en la sección " & _
                                    "(" & Format(161) & ")." & vbCrLf & _
                                   "Revise los criterios para la generación de las armaduras de la sección.", _
                                   MsgBoxStyle.Critical, "Atención")
                            bRet = False
                            ' The message box reports the overflow and the routine returns False;
                            ' arrangements already appended stay in the arrays but
                            ' mi_Cantidad_Armaduras is not updated.
                            GoTo myExit
                        End If
                        i_Contador_Columnas += 1
                        ' Every parallel per-arrangement array grows by one; ReDim Preserve can
                        ' only change the last dimension, which is why the 2-D bar arrays keep the
                        ' arrangement index last.
                        ReDim Preserve mf_Lado_X(i_Contador_Columnas)
                        ReDim Preserve mf_Lado_Y(i_Contador_Columnas)
                        ReDim Preserve mf_Lado_X_Real(i_Contador_Columnas)
                        ReDim Preserve mf_Lado_Y_Real(i_Contador_Columnas)
                        ReDim Preserve mf_Diametro(i_Contador_Columnas)
                        ReDim Preserve mf_Diametro_Real(i_Contador_Columnas)
                        ReDim Preserve mf_Barra_X(0 To CON_CANTIDAD_MAXIMA_BARRAS, i_Contador_Columnas)
                        ReDim Preserve mf_Barra_Y(0 To CON_CANTIDAD_MAXIMA_BARRAS, i_Contador_Columnas)
                        ReDim Preserve mf_Barra_X_Real(0 To CON_CANTIDAD_MAXIMA_BARRAS, i_Contador_Columnas)
                        ReDim Preserve mf_Barra_Y_Real(0 To CON_CANTIDAD_MAXIMA_BARRAS, i_Contador_Columnas)
                        ReDim Preserve mf_Barra_Area(0 To CON_CANTIDAD_MAXIMA_BARRAS, i_Contador_Columnas)
                        ReDim Preserve mf_Seccion_Area_Barras(i_Contador_Columnas)
                        ReDim Preserve mf_Seccion_Cuantia(i_Contador_Columnas)
                        ReDim Preserve mi_Barras_Cantidad_Total(i_Contador_Columnas)
                        ReDim Preserve mi_Barras_Diametro_Esquina(i_Contador_Columnas)
                        ReDim Preserve mf_Barras_IX(i_Contador_Columnas)
                        ReDim Preserve mf_Barras_IY(i_Contador_Columnas)
                        ReDim Preserve mf_Estribos_Diametro(i_Contador_Columnas)
                        ReDim Preserve mf_Estribos_Separacion(i_Contador_Columnas)
                        ReDim Preserve mf_Recubrimiento_Mecanico(i_Contador_Columnas)
                        mf_Diametro(i_Contador_Columnas) = mf_H
                        mi_Barras_Diametro_Esquina(i_Contador_Columnas) = g_Barras_Diametro(j) * 1000 ' Se pasa a milímetros
                        ' Bars are evenly spaced at 2π/n. With scheme 1, a count divisible by 4
                        ' starts half a step off the axes; otherwise the start is 0. The other
                        ' scheme does the opposite, so a single bar sits at the bottom (e.g. n = 8
                        ' from 0° puts one at 270°).
                        f_Teta_Barra = f_Angulo_Completo / i_Auxiliar
                        If mi_Columnas_Circulares_Esquema = 1 Then
                            If i_Auxiliar Mod 2 = 0 Then
                                If i_Auxiliar Mod 4 = 0 Then
                                    f_Teta_Inicio = f_Angulo_Completo / i_Auxiliar / 2
                                Else
                                    f_Teta_Inicio = 0
                                End If
                            Else
                                f_Teta_Inicio = Math.PI / 2
                            End If
                        Else
                            If i_Auxiliar Mod 2 = 0 Then
                                If i_Auxiliar Mod 4 = 0 Then
                                    f_Teta_Inicio = 0
                                Else
                                    f_Teta_Inicio = f_Angulo_Completo / i_Auxiliar / 2
                                End If
                            Else
                                f_Teta_Inicio = Math.PI * 1.5
                            End If
                        End If
                        f_Y_Valor_Minimo = 999999
                        mf_Barras_IX(i_Contador_Columnas) = 0
                        mf_Barras_IY(i_Contador_Columnas) = 0
                        For k = 0 To i_Auxiliar - 1
                            mf_Barra_X(k, i_Contador_Columnas) = f_Radio_Disposicion_Barras * Math.Cos(f_Teta_Inicio + k * f_Teta_Barra)
                            mf_Barra_Y(k, i_Contador_Columnas) = f_Radio_Disposicion_Barras * Math.Sin(f_Teta_Inicio + k * f_Teta_Barra)
                            mf_Barra_Area(k, i_Contador_Columnas) = g_Barras_Cantidad(j)
                            mf_Barras_IX(i_Contador_Columnas) += mf_Barra_Area(k, i_Contador_Columnas) _
                                   * mf_Barra_Y(k, i_Contador_Columnas) ^ 2
                            mf_Barras_IY(i_Contador_Columnas) += mf_Barra_Area(k, i_Contador_Columnas) _
                                   * mf_Barra_X(k, i_Contador_Columnas) ^ 2
                            ' Strict comparison keeps the first of several equally low bars;
                            ' mi_Barra_Mas_Traccionada is a shared field, overwritten for each
                            ' arrangement generated.
                            If f_Y_Valor_Minimo > mf_Barra_Y(k, i_Contador_Columnas) Then
                                mi_Barra_Mas_Traccionada = k
                                f_Y_Valor_Minimo = mf_Barra_Y(mi_Barra_Mas_Traccionada, i_Contador_Columnas)
                            End If
                        Next k
                        mf_Seccion_Area_Barras(i_Contador_Columnas) = i_Auxiliar * g_Barras_Cantidad(j)
                        mf_Seccion_Cuantia(i_Contador_Columnas) = mf_Seccion_Area_Barras(i_Contador_Columnas) / (Math.PI * mf_H ^ 2 / 4)
                        mi_Barras_Cantidad_Total(i_Contador_Columnas) = i_Auxiliar
                        ' i_Auxiliar_2 tracks the largest bar count of any arrangement so the sort
                        ' swaps enough bar rows for every pair.
                        If i_Auxiliar_2 < mi_Barras_Cantidad_Total(i_Contador_Columnas) Then
                            ' Es necesario mantener el contador para el arreglo de las barras porque se 
                            ' deben considerar todas las casos en que hay menos barras que en el actual.
                            i_Auxiliar_2 = mi_Barras_Cantidad_Total(i_Contador_Columnas)
                        End If
                        mf_Estribos_Diametro(i_Contador_Columnas) = f_Estribos_Diametro
                        mf_Estribos_Separacion(i_Contador_Columnas) = f_Estribos_Separacion
                        ' Mechanical cover is the distance from the surface to the bar centres,
                        ' matching the ring radius as mf_H/2 minus this value.
                        mf_Recubrimiento_Mecanico(i_Contador_Columnas) = mf_Recubrimiento + _
                                                                         f_Estribos_Diametro + g_Barras_Diametro(j) / 2
                    End If
                Next i_Auxiliar
            End If
        Next j
        ' No count met the ratio limits for any diameter, so nothing is catalogued.
        If (i_Contador_Columnas = -1) Then
            ' No hay ninguna columna distribuida armada.
            Return False
        End If
        ' Aquí se ordenan las columnas, para que en los ábacos aparezca primera la armadura con menor superficie de acero
        For i_Auxiliar = 0 To i_Contador_Columnas - 1
            ' Exchange sort on mf_Seccion_Area_Barras: each later entry with less steel is swapped
            ' into place, and all parallel arrays are swapped with it so each index stays
            ' self-consistent.
            For i_Auxiliar_3 = i_Auxiliar + 1 To i_Contador_Columnas
                If mf_Seccion_Area_Barras(i_Auxiliar_3) < mf_Seccion_Area_Barras(i_Auxiliar) Then
                    f_Auxiliar = mf_Diametro(i_Auxiliar)
                    mf_Diametro(i_Auxiliar) = mf_Diametro(i_Auxiliar_3)
                    mf_Diametro(i_Auxiliar_3) = f_Auxiliar
                    f_Auxiliar = mf_Seccion_Area_Barras(i_Auxiliar)
                    mf_Seccion_Area_Barras(i_Auxiliar) = mf_Seccion_Area_Barras(i_Auxiliar_3)
                    mf_Seccion_Area_Barras(i_Auxiliar_3) = f_Auxiliar
                    f_Auxiliar = mf_Seccion_Cuantia(i_Auxiliar)
                    mf_Seccion_Cuantia(i_Auxiliar) = mf_Seccion_Cuantia(i_Auxiliar_3)
                    mf_Seccion_Cuantia(i_Auxiliar_3) = f_Auxiliar
                    f_Auxiliar = mf_Barras_IX(i_Auxiliar)
                    mf_Barras_IX(i_Auxiliar) = mf_Barras_IX(i_Auxiliar_3)
                    mf_Barras_IX(i_Auxiliar_3) = f_Auxiliar
                    f_Auxiliar = mf_Barras_IY(i_Auxiliar)
                    mf_Barras_IY(i_Auxiliar) = mf_Barras_IY(i_Auxiliar_3)
                    mf_Barras_IY(i_Auxiliar_3) = f_Auxiliar
                    For i_Auxiliar_4 = 0 To i_Auxiliar_2 - 1
                        f_Auxiliar = mf_Barra_X(i_Auxiliar_4, i_Auxiliar)
                        mf_Barra_X(i_Auxiliar_4, i_Auxiliar) = mf_Barra_X(i_Auxiliar_4, i_Auxiliar_3)
                        mf_Barra_X(i_Auxiliar_4, i_Auxiliar_3) = f_Auxiliar
                        f_Auxiliar = mf_Barra_Y(i_Auxiliar_4, i_Auxiliar)
                        mf_Barra_Y(i_Auxiliar_4, i_Auxiliar) = mf_Barra_Y(i_Auxiliar_4, i_Auxiliar_3)
                        mf_Barra_Y(i_Auxiliar_4, i_Auxiliar_3) = f_Auxiliar
                        f_Auxiliar = mf_Barra_Area(i_Auxiliar_4, i_Auxiliar)
                        mf_Barra_Area(i_Auxiliar_4, i_Auxiliar) = mf_Barra_Area(i_Auxiliar_4, i_Auxiliar_3)
                        mf_Barra_Area(i_Auxiliar_4, i_Auxiliar_3) = f_Auxiliar
                    Next i_Auxiliar_4
                    f_Auxiliar = mi_Barras_Cantidad_Total(i_Auxiliar)
                    mi_Barras_Cantidad_Total(i_Auxiliar) = mi_Barras_Cantidad_Total(i_Auxiliar_3)
                    mi_Barras_Cantidad_Total(i_Auxiliar_3) = f_Auxiliar
                    f_Auxiliar = mi_Barras_Diametro_Esquina(i_Auxiliar)
                    mi_Barras_Diametro_Esquina(i_Auxiliar) = mi_Barras_Diametro_Esquina(i_Auxiliar_3)
                    mi_Barras_Diametro_Esquina(i_Auxiliar_3) = f_Auxiliar
                    f_Auxiliar = mf_Estribos_Diametro(i_Auxiliar)
                    mf_Estribos_Diametro(i_Auxiliar) = mf_Estribos_Diametro(i_Auxiliar_3)
                    mf_Estribos_Diametro(i_Auxiliar_3) = f_Auxiliar
                    f_Auxiliar = mf_Estribos_Separacion(i_Auxiliar)
                    mf_Estribos_Separacion(i_Auxiliar) = mf_Estribos_Separacion(i_Auxiliar_3)
                    mf_Estribos_Separacion(i_Auxiliar_3) = f_Auxiliar
                    f_Auxiliar = mf_Recubrimiento_Mecanico(i_Auxiliar)
                    mf_Recubrimiento_Mecanico(i_Auxiliar) = mf_Recubrimiento_Mecanico(i_Auxiliar_3)
                    mf_Recubrimiento_Mecanico(i_Auxiliar_3) = f_Auxiliar
                End If
            Next i_Auxiliar_3
        Next i_Auxiliar
        ' Se copian todas las columnas con lados distintos a los reales a los reales.
        mi_Cantidad_Armaduras = i_Contador_Columnas + 1
        ' Real coordinates and diameters are copied after sorting, so they match the sorted order
        ' without being swapped.
        For i = 0 To mi_Cantidad_Armaduras - 1
            mf_Diametro_Real(i) = mf_Diametro(i)
            For j = 0 To mi_Barras_Cantidad_Total(i) - 1
                mf_Barra_X_Real(j, i) = mf_Barra_X(j, i)
                mf_Barra_Y_Real(j, i) = mf_Barra_Y(j, i)
            Next j
            ' Pasar todos los lados y diámetros a los reales.
            If bReducida AndAlso mf_Seccion_Cuantia(i) < CON_COLUMNAS_CUANTIA_MINIMA Then
                ' Reduced mode shrinks the diameter to 20·√(As/π), a circle of area 100·As, so the
                ' reduced section has a steel ratio of 0.01; bar coordinates are scaled by the
                ' same ratio to the original mf_H.
                mf_Diametro(i) = 20.0R * Math.Sqrt(mf_Seccion_Area_Barras(i) / Math.PI)
                For j = 0 To mi_Barras_Cantidad_Total(i) - 1
                    mf_Barra_X(j, i) = mf_Barra_X(j, i) * mf_Diametro(i) / mf_H
                    mf_Barra_Y(j, i) = mf_Barra_Y(j, i) * mf_Diametro(i) / mf_H
                Next
            End If
        Next i
        bRet = True
myExit:
        Return bRet
    End Function
#End Region
End Class
