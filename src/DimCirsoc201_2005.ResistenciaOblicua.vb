Imports System.Math

Partial Public Class DimCirsoc201_2005

#Region "Variables Privadas"
#End Region
#Region "Variables Privadas - Armaduras"
#End Region
#Region "Métodos Públicos - Cálculo"
    Public Function Seccion_Rectangular_Resistencia_Oblicua(ByVal fGama As Double, ByVal f_Epsilon_c As Double, ByVal f_Epsilon_s As Double) As Boolean
        Dim LimSupX As Integer 'Limite superior de carguio en la cantidad de barras
        Dim SENgama As Double 'Seno del ángulo gama
        Dim COSgama As Double 'Coseno del ángulo gama
        Dim TANgama As Double 'Tangente del ángulo gama
        Dim PI_Medios As Double 'Pi / 2
        Dim c1i As Double 'Dist al borde - comprimido 1 b del eje neutro
        Dim pendiente As Double 'Pendiente del eje neutro para calcular la intersección con los bordes del hormigón
        Dim epsilon As Double 'Deformación de la barra
        Dim vy As Double 'Limite superior para la Y
        Dim vh As Double 'Vector auxiliar en Y para ubicar la relación
        Dim c3i As Double 'Dist al borde - comprimido 3 b del eje neutro
        Dim c4i As Double 'Dist al borde - comprimido 4 b del eje neutro
        Dim Cy As Double 'Coordenada "Y" del baricentro del bloque de presiones
        Dim X_beta1 As Double 'Intersección de "X" con la altura del bloque tensional equivalente
        Dim Cx As Double 'Coordenada "X" del baricentro del bloque de presiones
        Dim Xog As Double 'Coordenada X del polo del obstáculo
        Dim Yog As Double 'Coordenada Y del polo del obstáculo
        Dim Vdist(mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1) As Double 'Vector con las distancia a cada barra desde el eje neutro
        Dim dcx As Double 'Coordenada "X" del baricentro de la poligonal a analizar
        Dim dcy As Double 'Coordenada "Y" del baricentro de la poligonal a analizar
        Dim Areaparc As Double 'Area parcial en el cálculo del área y unidades de inercia Ix e Iy y Ixy
        Dim Cbas As Double 'Coeficiente de proporcionalidad del tetraedo a sumar o restar, de la poligonal original
        Dim i As Integer 'Puntero
        Dim vd As Double
        Dim vdRef As Double 'Distancia al eje neutro de la barra de referencia usada para ubicarlo

        ' Coordenadas de los vértices del rectángulo de hormigón
        Dim X1 As Double
        Dim Y1 As Double
        Dim X2 As Double
        Dim Y2 As Double
        Dim X3 As Double
        Dim Y3 As Double
        ' Row 0 holds x and row 1 holds y. Vertices must stay clockwise for the centroid sign
        ' below.
        Dim VerticesPoligonal(1, 0) As Double    'Poligonal que encierra la sección transversal del Hormigón intersectada por el EN 
        Dim Xi As Double    'Abscisa de la intersección del bloque tensional con el borde superior
        Dim Xf As Double    'Abscisa de la intersección del bloque tensional con el borde inferior
        ' Ordenadas auxiliares para calcular el eje neutro
        Dim yEN1 As Double
        Dim yEN2 As Double
        Dim yEN3 As Double
        Dim fBeta1 As Double
        Dim maxima_altura_util_rel As Double = -99999

        mi_Barra_Mas_Traccionada_Real = 0
        ' Starting far below any real depth makes the first bar always win the comparison.
        mf_Altura_Util = -99999
        PI_Medios = Math.PI / 2
        ' The origin is at the rectangle's centre. (X1,Y1) is top-right, (X2,Y2) bottom-left,
        ' (X3,Y3) bottom-right and (Xog,Yog) top-left. Every polygon built below lists these
        ' corners clockwise.
        Xog = -(mf_Lado_X(mi_Armadura_Actual) / 2)
        Yog = mf_Lado_Y(mi_Armadura_Actual) / 2
        X1 = mf_Lado_X(mi_Armadura_Actual) / 2
        Y1 = mf_Lado_Y(mi_Armadura_Actual) / 2
        X2 = -mf_Lado_X(mi_Armadura_Actual) / 2
        Y2 = -mf_Lado_Y(mi_Armadura_Actual) / 2
        X3 = mf_Lado_X(mi_Armadura_Actual) / 2
        Y3 = -mf_Lado_Y(mi_Armadura_Actual) / 2

        ' Uniform strain over the whole section, either equal strains or the 99999999 sentinel for
        ' εs. There is no strain gradient, so no neutral axis angle is used.
        If f_Epsilon_c = f_Epsilon_s OrElse f_Epsilon_s = CON_EPSILON_S_INFINITO Then

            ' Uniform compression means the whole rectangle is compressed and c is set to the
            ' 99999999 sentinel.
            If f_Epsilon_c < 0 AndAlso f_Epsilon_s <> CON_EPSILON_S_INFINITO Then
                Areaparc = mf_Lado_X(mi_Armadura_Actual) * mf_Lado_Y(mi_Armadura_Actual)
                mf_a = mf_Lado_Y(mi_Armadura_Actual)
                mf_c = CON_EJE_NEUTRO_INFINITO
                mf_Eje_Neutro_Ordenada = -CON_EJE_NEUTRO_INFINITO
            Else
                Areaparc = 0
                mf_a = 0
                If f_Epsilon_s = CON_EPSILON_S_INFINITO Then
                    mf_c = 0
                    mf_Eje_Neutro_Ordenada = mf_Lado_Y(mi_Armadura_Actual) / 2
                Else
                    mf_c = -CON_EJE_NEUTRO_INFINITO
                    mf_Eje_Neutro_Ordenada = -CON_EJE_NEUTRO_INFINITO
                End If
            End If

            mf_Eje_Neutro_Angulo = 0
            mf_Borde_Mas_Comprimido_X = X1
            mf_Borde_Mas_Comprimido_Y = Y1
            mf_Borde_Menos_Comprimido_X = X3
            mf_Borde_Menos_Comprimido_Y = Y3
            mf_Cc = Areaparc * mf_FEstrellaC
            mf_Pn = mf_Cc
            ' Cy and Cx are never assigned on this path and hold 0, so the full-area block,
            ' centred on the origin, adds no moment.
            mf_MnX = mf_Cc * Cy

            mf_MnY = mf_Cc * Cx
            mf_Cs = 0
            mf_Ts = 0

            LimSupX = mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
            For i = 0 To LimSupX

                'Se determina la barra más traccionada
                maxima_altura_util_rel = mf_H / 2 - mf_Barra_Y(i, mi_Armadura_Actual)
                ' Strict comparison keeps the first of equally low bars. Only bars with area
                ' update the "real" index.
                If mf_Altura_Util < maxima_altura_util_rel Then
                    mf_Altura_Util = maxima_altura_util_rel
                    mi_Barra_Mas_Traccionada = i
                    If mf_Barra_Area(i, mi_Armadura_Actual) > 0 Then
                        mi_Barra_Mas_Traccionada_Real = mi_Barra_Mas_Traccionada
                    End If
                End If

                mf_Barras_Epsilon(i) = f_Epsilon_s
                ' Negative strain gives positive stress, so compression is positive throughout.
                ' Example: Es = 200000000 kN/m² and ε = -0.003 give 600000, which is then clipped
                ' to ±fy.
                mf_Barras_Sigma(i) = -mf_Es * mf_Barras_Epsilon(i)

                If mf_Barras_Sigma(i) > mf_fy Then
                    mf_Barras_Sigma(i) = mf_fy
                ElseIf mf_Barras_Sigma(i) < -mf_fy Then
                    mf_Barras_Sigma(i) = -mf_fy
                End If

                If f_Epsilon_s < 0 Then
                    ' Compressed bars deduct the equivalent concrete stress because the gross
                    ' concrete area already covers their place.
                    mf_Barras_Pn(i) = (mf_Barras_Sigma(i) - mf_FEstrellaCDesc) * mf_Barra_Area(i, mi_Armadura_Actual)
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

            mf_Fi = FiCalculoEstribosCerrados(f_Epsilon_s)
        Else
            'Segun Reglamento CIRSOC 201-2005
            If mf_Epsilon_s = mf_Epsilon_s_Max Then
                ' This compares the stored mf_Epsilon_s, not the argument. When it matches the
                ' maximum, the block depth equals c.
                fBeta1 = 1

            Else
                fBeta1 = mf_Beta1

            End If


            'Para Momentos positivos el eje neutro nunca deberia pasar por el centro
            'Para Momentos negativos el eje neutro nunca deberia quedar debajo del centro de la viga, en cuyo caso nunca pasaría nada.
            SENgama = Sin(fGama)
            ' yEN1, yEN2 and yEN3 are where lines parallel to the neutral axis cross x = 0. These
            ' lines pass through corner 1, the most tensioned bar and corner 2. Strain varies
            ' linearly between these intercepts. At fGama = -π/2 the tangent is unbounded, so they
            ' become x abscissas of vertical lines instead.
            COSgama = Cos(fGama)
            TANgama = Tan(fGama)
            'A partir de las deformaciones epsilon_c y epsilon_s, calculo el valor del Eje Neutro

            ' Si el momemento es vertical, no puedo hacer la cuenta con pendientes
            If Math.Abs(fGama + PI_Medios) > 1 * 10 ^ -6 Then

                ' Calculo la pendiente del Eje Neutro
                pendiente = Tan(fGama)

                ' Calculo el valor de la deformación epsilon_c inferior usado para calcular el eje neutro
                yEN1 = -pendiente * mf_Lado_X(mi_Armadura_Actual) / 2 + mf_Lado_Y(mi_Armadura_Actual) / 2
                ' Calculo el valor de la deformación epsilon_c de la barra traccionada
                yEN2 = -pendiente * mf_Barra_X(mi_Barra_Mas_Traccionada, mi_Armadura_Actual) + mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)
                ' Calculo el valor de la deformación epsilon_c superior usado para calcular el eje neutro
                yEN3 = -pendiente * X2 + Y2
            Else
                ' Calculo el valor de las deformaciones
                yEN1 = mf_Lado_X(mi_Armadura_Actual) / 2
                ' mi_Barra_Mas_Traccionada must already point to a valid bar. It is reselected
                ' only after this, in the bar loops.
                yEN2 = mf_Barra_X(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)
                yEN3 = X2
            End If

            ' Optimizo para cuando el lado superior del hormigón
            If f_Epsilon_c <= 0 AndAlso f_Epsilon_s >= 0 Then
                ' The corner is compressed and the bar is stretched, so the axis lies between yEN1
                ' and yEN2. Example: εc = -0.003, εs = 0.005, yEN1 = 0.25, yEN2 = -0.20 gives the
                ' fraction 0.375 and the ordinate 0.25 - 0.375·0.45 = 0.08125.
                mf_Eje_Neutro_Ordenada = yEN1 - Abs(f_Epsilon_c) / (Abs(f_Epsilon_s) + Abs(f_Epsilon_c)) * (yEN1 - yEN2)
            ElseIf f_Epsilon_c > 0 AndAlso f_Epsilon_s >= 0 Then
                ' Both strains are tensile, so the axis lies beyond yEN1 and corner 1 is not
                ' compressed. Example: εc = 0.001 and εs = 0.003 place it at yEN1 + 0.5·(yEN1 -
                ' yEN2). Equal strains never reach here, so neither denominator can be zero.
                mf_Eje_Neutro_Ordenada = yEN1 + (f_Epsilon_c / (f_Epsilon_s - f_Epsilon_c)) * (yEN1 - yEN2)
            Else
                ' The bar is compressed, so the axis lies past yEN2. Example: εc = -0.003 and εs =
                ' -0.001 give yEN2 - 0.5·(yEN1 - yEN2).
                mf_Eje_Neutro_Ordenada = yEN2 - Abs(f_Epsilon_s / (f_Epsilon_c - f_Epsilon_s)) * (yEN1 - yEN2)
            End If

            ' Calculo para el caso donde la fibra más comprimida no sea paralela al eje Y  
            If Math.Abs(fGama + PI_Medios) > 1 * 10 ^ -6 Then
                ' Same distance as Vdist of the bar the axis was set through (the loops below pick the
                ' next reference bar, and this one may lie beyond the bars of the current layout).
                vdRef = (yEN2 - mf_Eje_Neutro_Ordenada) * COSgama
                ' Se almacenan los valores de los bordes más comprimidos y menos comprimidos
                ' Cuando no es el caso, los valores se mantienen por defecto al cargar la propiedad mi_Armadura_Actual
                mf_Borde_Mas_Comprimido_X = X1
                mf_Borde_Mas_Comprimido_Y = Y1
                mf_Borde_Menos_Comprimido_X = X2
                mf_Borde_Menos_Comprimido_Y = Y2
                ' Signed perpendicular distance from corner 1 to the neutral axis, positive on the
                ' compressed side: (Y1 - yN)·cosγ - X1·sinγ. c4i is the same measure to the line
                ' through corner 2, which gives the full depth of the section in that direction.
                c3i = (Y1 - mf_Eje_Neutro_Ordenada) * COSgama - X1 * SENgama
                mf_c = Abs(c3i)
                c4i = (Y1 - yEN3) * COSgama - X1 * SENgama
                ' Corner 1 is not on the compressed side, so there is no concrete block. A single
                ' point at the origin gives zero area further down.
                If c3i <= 0 Then
                    mf_a = 0
                    ReDim VerticesPoligonal(1, 0)
                    VerticesPoligonal(0, 0) = 0
                    VerticesPoligonal(1, 0) = 0
                Else
                    ' The block depth is β1·c, for example 0.85·0.30 = 0.255, but it cannot exceed
                    ' the section depth c4i.
                    If c3i * fBeta1 > c4i Then  'a c3i corresponde un c3i-xp
                        mf_a = c4i
                    Else
                        mf_a = c3i * fBeta1
                    End If
                    c1i = c3i * (1 - fBeta1)
                    ' Moving a line by a perpendicular distance d shifts its intercept by d/cosγ.
                    ' Example: d = 0.045 and cosγ = 0.9 give 0.05. This is the lower edge of the
                    ' stress block.
                    X_beta1 = mf_Eje_Neutro_Ordenada + Abs(c1i) / COSgama
                    ' Xi and Xf are where the block edge meets the top and bottom sides. vy and vh
                    ' are its heights at the left and right sides. The nested tests pick which
                    ' sides it crosses, and that sets the polygon's shape.
                    Xi = (Yog - X_beta1) / TANgama
                    Xf = (Y2 - X_beta1) / TANgama
                    vy = TANgama * Xog + X_beta1
                    vh = TANgama * X1 + X_beta1

                    If Math.Abs(Xi) <= X1 Then
                        If Math.Abs(Xf) <= X3 Then
                            ReDim VerticesPoligonal(1, 3)
                            VerticesPoligonal(0, 0) = Xi
                            VerticesPoligonal(1, 0) = Yog
                            VerticesPoligonal(0, 1) = X1
                            VerticesPoligonal(1, 1) = Y1
                            VerticesPoligonal(0, 2) = X3
                            VerticesPoligonal(1, 2) = Y3
                            VerticesPoligonal(0, 3) = Xf
                            VerticesPoligonal(1, 3) = Y3
                        Else
                            ReDim VerticesPoligonal(1, 2)
                            VerticesPoligonal(0, 0) = Xi
                            VerticesPoligonal(1, 0) = Y1
                            VerticesPoligonal(0, 1) = X1
                            VerticesPoligonal(1, 1) = Y1
                            VerticesPoligonal(0, 2) = X1
                            VerticesPoligonal(1, 2) = vh
                        End If
                    Else
                        If Math.Abs(vh) <= Y1 Then
                            ReDim VerticesPoligonal(1, 3)
                            VerticesPoligonal(0, 0) = Xog
                            VerticesPoligonal(1, 0) = Yog
                            VerticesPoligonal(0, 1) = X1
                            VerticesPoligonal(1, 1) = Y1
                            VerticesPoligonal(0, 2) = X1
                            VerticesPoligonal(1, 2) = vh
                            VerticesPoligonal(0, 3) = Xog
                            VerticesPoligonal(1, 3) = vy
                        Else
                            If Math.Abs(vy) <= Yog Then
                                ReDim VerticesPoligonal(1, 4)
                                VerticesPoligonal(0, 0) = Xog
                                VerticesPoligonal(1, 0) = Yog
                                VerticesPoligonal(0, 1) = X1
                                VerticesPoligonal(1, 1) = Y1
                                VerticesPoligonal(0, 2) = X3
                                VerticesPoligonal(1, 2) = Y3
                                VerticesPoligonal(0, 3) = Xf
                                VerticesPoligonal(1, 3) = Y3
                                VerticesPoligonal(0, 4) = X2
                                VerticesPoligonal(1, 4) = vy
                            Else
                                If c3i > 0 Then ' Sección completamente tracionada, solo podría esa posibilidad
                                    ReDim VerticesPoligonal(1, 3)
                                    VerticesPoligonal(0, 0) = Xog
                                    VerticesPoligonal(1, 0) = Yog
                                    VerticesPoligonal(0, 1) = X1
                                    VerticesPoligonal(1, 1) = Y1
                                    VerticesPoligonal(0, 2) = X3
                                    VerticesPoligonal(1, 2) = Y3
                                    VerticesPoligonal(0, 3) = X2
                                    VerticesPoligonal(1, 3) = Y2
                                Else
                                    ReDim VerticesPoligonal(1, 0)
                                    VerticesPoligonal(0, 0) = 0
                                    VerticesPoligonal(1, 0) = 0
                                End If
                            End If
                        End If
                    End If
                End If
                For i = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1 ' j es el puntero de la cantidad total de barras
                    ' Indica la barra calculada más traccionada
                    Vdist(i) = (mf_Barra_Y(i, mi_Armadura_Actual) - mf_Eje_Neutro_Ordenada) * COSgama - mf_Barra_X(i, mi_Armadura_Actual) * SENgama
                    ' Depth of the bar below the line through corner 1. The largest value becomes
                    ' mf_Altura_Util, and its bar becomes the reference for the next call.
                    maxima_altura_util_rel = (-(mf_Barra_Y(i, mi_Armadura_Actual) - yEN1)) * COSgama + (mf_Barra_X(i, mi_Armadura_Actual)) * SENgama

                    If maxima_altura_util_rel > mf_Altura_Util Then
                        mf_Altura_Util = maxima_altura_util_rel
                        mi_Barra_Mas_Traccionada = i
                    End If

                    ' vd starts at 0, so a bar is picked only if it lies on the tension side
                    ' (Vdist < 0) and has area. Otherwise the index 0 set at the start remains.
                    If vd > Vdist(i) AndAlso mf_Barra_Area(i, mi_Armadura_Actual) > 0 Then
                        vd = Vdist(i)
                        mi_Barra_Mas_Traccionada_Real = i
                    End If
                Next i
            Else
                vdRef = yEN2 - mf_Eje_Neutro_Ordenada
                ' Se almacenan los valores de los bordes más comprimidos y menos comprimidos
                ' Cuando no es el caso, los valores se mantienen por defecto al cargar la propiedad mi_Armadura_Actual
                mf_Borde_Mas_Comprimido_X = X3
                mf_Borde_Mas_Comprimido_Y = Y3
                mf_Borde_Menos_Comprimido_X = X2
                mf_Borde_Menos_Comprimido_Y = Y2
                ' Vertical axis case: compression is toward +X, and the neutral axis value is an x
                ' abscissa.
                c3i = X3 - mf_Eje_Neutro_Ordenada
                mf_c = c3i
                If c3i <= 0 Then 'Sin compresiones
                    mf_a = 0
                    ReDim VerticesPoligonal(1, 0)
                    VerticesPoligonal(0, 0) = 0
                    VerticesPoligonal(1, 0) = 0
                Else
                    c1i = c3i * (1 - fBeta1)
                    X_beta1 = mf_Eje_Neutro_Ordenada + Abs(c1i) ' La ordenada, la absisa proyecta hacia abajo
                    If X_beta1 > X3 Then
                        mf_a = 0 'c3i: Sin compresiones, solo tracciones
                        ReDim VerticesPoligonal(1, 0)
                        VerticesPoligonal(0, 0) = 0
                        VerticesPoligonal(1, 0) = 0
                    ElseIf X_beta1 > Xog Then
                        ' The block is a strip from X_beta1 to the right side. If X_beta1 falls
                        ' left of the section, the whole rectangle is used and a is its full
                        ' width.
                        mf_a = c3i * fBeta1
                        ReDim VerticesPoligonal(1, 3)
                        VerticesPoligonal(0, 0) = X1
                        VerticesPoligonal(1, 0) = Y1
                        VerticesPoligonal(0, 1) = X3
                        VerticesPoligonal(1, 1) = Y3
                        VerticesPoligonal(0, 2) = X_beta1
                        VerticesPoligonal(1, 2) = Y3
                        VerticesPoligonal(0, 3) = X_beta1
                        VerticesPoligonal(1, 3) = Y1
                    Else
                        mf_a = X1 - Xog
                        ReDim VerticesPoligonal(1, 3)
                        VerticesPoligonal(0, 0) = Xog
                        VerticesPoligonal(1, 0) = Yog
                        VerticesPoligonal(0, 1) = X1
                        VerticesPoligonal(1, 1) = Y1
                        VerticesPoligonal(0, 2) = X3
                        VerticesPoligonal(1, 2) = Y3
                        VerticesPoligonal(0, 3) = X2
                        VerticesPoligonal(1, 3) = Y2
                    End If
                End If
                For i = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1 ' j es el puntero de la cantidad total de barras
                    Vdist(i) = mf_Barra_X(i, mi_Armadura_Actual) - mf_Eje_Neutro_Ordenada
                    maxima_altura_util_rel = (-mf_Barra_X(i, mi_Armadura_Actual)) + yEN1
                    If maxima_altura_util_rel > mf_Altura_Util Then
                        mf_Altura_Util = maxima_altura_util_rel
                        mi_Barra_Mas_Traccionada = i
                    End If
                    If vd > Vdist(i) AndAlso mf_Barra_Area(i, mi_Armadura_Actual) > 0 Then
                        vd = Vdist(i)
                        mi_Barra_Mas_Traccionada_Real = i
                    End If
                Next i
            End If

            ' Shoelace area of the clockwise polygon. Example: corners (-0.1,0.2), (0.1,0.2),
            ' (0.1,-0.2), (-0.1,-0.2) give a signed sum of -0.16, so the area is 0.08 m² after Abs
            ' and the halving.
            Areaparc = 0
            ' Uso la fórmula general del área aplicada a la sección poligonal
            ' Calculo las áreas, los unidades de inercia y las intersecciones, una a una.
            ' Se suman o restan las áreas parciales.
            ' Si el area parcial es negativa, dentro de la función del área real se utiliza el valor
            ' absoluto de la misma y se le resta el área final

            For i = 0 To UBound(VerticesPoligonal, 2) - 1
                Areaparc = Areaparc + (VerticesPoligonal(0, i) * VerticesPoligonal(1, i + 1) - VerticesPoligonal(1, i) * VerticesPoligonal(0, i + 1))
            Next i
            Areaparc = Areaparc + VerticesPoligonal(0, UBound(VerticesPoligonal, 2)) * VerticesPoligonal(1, 0) - VerticesPoligonal(1, UBound(VerticesPoligonal, 2)) * VerticesPoligonal(0, 0)
            Areaparc = Abs(0.5 * Areaparc)
            'Caluculo del baricentro real
            dcx = 0
            dcy = 0
            For i = 0 To UBound(VerticesPoligonal, 2) - 1
                Cbas = VerticesPoligonal(0, i) * VerticesPoligonal(1, i + 1) - VerticesPoligonal(1, i) * VerticesPoligonal(0, i + 1)
                dcx = dcx + (VerticesPoligonal(0, i) + VerticesPoligonal(0, i + 1)) * Cbas
                dcy = dcy + (VerticesPoligonal(1, i) + VerticesPoligonal(1, i + 1)) * Cbas
            Next i
            Cbas = VerticesPoligonal(0, UBound(VerticesPoligonal, 2)) * VerticesPoligonal(1, 0) - VerticesPoligonal(1, UBound(VerticesPoligonal, 2)) * VerticesPoligonal(0, 0)
            dcx = dcx + (VerticesPoligonal(0, UBound(VerticesPoligonal, 2)) + VerticesPoligonal(0, 0)) * Cbas
            dcy = dcy + (VerticesPoligonal(1, UBound(VerticesPoligonal, 2)) + VerticesPoligonal(1, 0)) * Cbas
            ' With the one-point polygon the sums are 0, so 0/0 makes dcx and dcy NaN; Double
            ' division does not throw. That is harmless only because the Areaparc = 0 test below
            ' replaces every result that would use them.
            dcx = -dcx / 6 / Areaparc
            ' The minus sign undoes the negative signed area that clockwise order gives. Listing
            ' vertices counterclockwise would flip the sign of both centroid coordinates and of
            ' the concrete moments.
            dcy = -dcy / 6 / Areaparc
            If Areaparc = 0 Then
                mf_Cc = 0
                mf_Pn = 0
                mf_MnX = 0
                mf_MnY = 0
            Else
                mf_Cc = Areaparc * mf_FEstrellaC
                mf_Pn = mf_Cc
                mf_MnX = mf_Cc * dcy
                mf_MnY = mf_Cc * dcx
            End If
            mf_Cs = 0
            mf_Ts = 0
            For i = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1 ' j es el puntero de la cantidad total de barras
                ' Fuerza Normal en cada barra utilizando la relación de Euclides para la determinación de deformaciones unitarias, y la ley de Hook para determinar las tensiones.
                If Abs(f_Epsilon_s) > (1 * 10 ^ -6) Then 'Optimización de cálculo - Para el que ingresó o des-ingresó el balancín
                    ' Strain is proportional to the signed distance from the neutral axis, scaled
                    ' so the reference bar gets f_Epsilon_s. Example: reference Vdist = -0.35 and
                    ' εs = 0.005, so a bar at Vdist = 0.05 gets -0.000714 (compression).
                    epsilon = f_Epsilon_s * Vdist(i) / vdRef
                Else
                    ' When εs is about zero the axis runs through the reference bar and its Vdist
                    ' is about zero, so dividing by it would give 0/0. The concrete strain at
                    ' distance c3i is the scale instead.
                    epsilon = f_Epsilon_c * Vdist(i) / c3i
                End If
                mf_Barras_Epsilon(i) = epsilon
                mf_Barras_Sigma(i) = -mf_Es * mf_Barras_Epsilon(i)

                If mf_Barras_Sigma(i) > mf_fy Then
                    mf_Barras_Sigma(i) = mf_fy
                ElseIf mf_Barras_Sigma(i) < -mf_fy Then
                    mf_Barras_Sigma(i) = -mf_fy
                End If
                ' Bars beyond c1i from the axis sit inside the stress block, whose area already
                ' counts concrete at their place. Their force therefore deducts mf_FEstrellaCDesc.
                ' Compressed bars outside the block keep the full steel stress.
                If Vdist(i) - c1i > 0 Then
                    'Si hay zona comprimida
                    mf_Barras_Pn(i) = (mf_Barras_Sigma(i) - mf_FEstrellaCDesc) * mf_Barra_Area(i, mi_Armadura_Actual)
                    mf_Cs += mf_Barras_Pn(i)
                ElseIf mf_Barras_Sigma(i) > 0 Then
                    'Optimización de tiempos de cálculo
                    mf_Barras_Pn(i) = mf_Barras_Sigma(i) * mf_Barra_Area(i, mi_Armadura_Actual)
                    mf_Cs += mf_Barras_Pn(i)  'Suma Ok
                Else ' Si salió traccionado, Ts
                    mf_Barras_Pn(i) = mf_Barras_Sigma(i) * mf_Barra_Area(i, mi_Armadura_Actual)
                    mf_Ts += mf_Barras_Pn(i)  'Suma Ok
                End If
                mf_Pn = mf_Pn + mf_Barras_Pn(i)
                mf_Barras_MnX(i) = mf_Barras_Pn(i) * mf_Barra_Y(i, mi_Armadura_Actual)
                mf_Barras_MnY(i) = mf_Barras_Pn(i) * mf_Barra_X(i, mi_Armadura_Actual)
                mf_MnX = mf_MnX + mf_Barras_MnX(i)
                mf_MnY = mf_MnY + mf_Barras_MnY(i)
            Next i

            ' IIf evaluates both branches, so the index must be valid even when that bar has no
            ' area. A bar with no area falls back to a strain of -0.003.
            mf_Fi = FiCalculoEstribosCerrados(IIf(mf_Barra_Area(mi_Barra_Mas_Traccionada_Real, mi_Armadura_Actual) > 0, mf_Barras_Epsilon(mi_Barra_Mas_Traccionada_Real), -0.003))

        End If

        'Momento total
        If mf_MnX = 0 Then
            mf_Mn = mf_MnY
        ElseIf mf_MnY = 0 Then
            mf_Mn = mf_MnX
        Else
            ' Resultant of the two components, for example 30 and 40 give 50. The single-component
            ' branches above keep the sign, but this one is never negative.
            mf_Mn = Math.Sqrt(mf_MnX ^ 2 + mf_MnY ^ 2)
        End If

        'Se calcula la resistencia máxima y mínima
        mf_Po = mf_Pn
        ' Example: Ag = 0.12, f*c = 17000, As = 0.002, fy = 420000 and a factor of 0.8 give
        ' 0.8·(2040 + 806) = 2276.8 kN. Pn is capped by this; mf_Po keeps the value before the
        ' cap.
        mf_Pn_max = mf_CoeficReduccionCompresionPura * (mf_Area_Seccion * mf_FEstrellaC + (mf_fy - mf_FEstrellaCDesc) * mf_Seccion_Area_Barras(mi_Armadura_Actual))
        ' mf_Pn_min is computed but not applied to mf_Pn.
        mf_Pn_min = -mf_fy * mf_Seccion_Area_Barras(mi_Armadura_Actual)
        If mf_Pn > mf_Pn_max Then mf_Pn = mf_Pn_max

        'Limitador de decimales
        mf_Pn = Math.Round(mf_Pn, 8)
        mf_Po = Math.Round(mf_Po, 8)
        mf_MnX = Math.Round(mf_MnX, 8)
        mf_MnY = Math.Round(mf_MnY, 8)
        mf_Mn = Math.Round(mf_Mn, 8)
        mf_Pn_max = Math.Round(mf_Pn_max, 8)
        mf_Pn_min = Math.Round(mf_Pn_min, 8)


        ' Returns True on every path, so the result cannot signal a failed case.
        Return True

    End Function
#End Region
End Class
