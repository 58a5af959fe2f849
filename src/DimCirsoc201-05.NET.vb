Partial Public Class DimCirsoc201_2005

    ''' <remarks>La armadura siempre es mi_Armadura_Actual</remarks>
    Public Function Seccion_Circular_Verificacion() As Boolean
        ' Circular section check under the current layout. An outer loop alternates a depth search
        ' at fixed angle with an angle search at fixed depth until both the eccentricity and the
        ' direction of Mn match the demand.
        Dim f_Pu As Double
        Dim f_Mux As Double
        Dim f_Muy As Double
        Dim ff_DifPn As Double
        Dim ff_FiPn As Double
        Dim ff_DifXi As Double
        Dim ff_DifSint As Double
        Dim ff_ErrorDifCoef As Double
        Dim ff_ErrorDifAngular As Double
        Dim f_c_delta1 As Double
        Dim f_c_delta_max As Double
        Dim f_alfa_delta1 As Double
        Dim f_alfa_delta_max As Double
        Dim fi_iteraciones As Integer
        Dim fi_Iteraciones_Externas As Integer
        Dim fi_Iteraciones_Pu_Nula As Integer
        Dim fb_Fallo_Compresion As Boolean
        Dim fb_Convergencia As Boolean = False
        Dim fb_ConvergenciaAlfa As Boolean = False
        Dim ff_AlfaEstricto As Double = Math.PI / 2
        Dim f_AlfaSolicitacion As Double
        Dim f_AlfaMedio As Double
        Dim f_AlfaSuperior As Double
        Dim f_DifAlfa As Double
        Dim ff_DifAlfa As Double
        Dim ff_DifAlfa_1 As Double
        Dim f_c1 As Double
        Dim f_c2 As Double
        Dim f_xi1 As Double
        Dim f_xi2 As Double
        Dim f_xiMin As Double
        Dim f_xiMinimo As Double
        Dim fi_Barra_b As Integer
        Dim f_Dif_Xi As Double
        Dim f_DifAlfa_MasibasEstricto As Double

        'Calculo del coeff de reduccion min de la ecuacion 13-1 por compresion pura con las variables del reglamento
        f_Pu = mf_Pu
        f_Mux = mf_Mux
        f_Muy = mf_Muy

        If f_Mux = 0 AndAlso f_Muy = 0 Then

            If f_Pu > 0 Then

                ' A positive Pu is paired with a uniform -0.003 crushing strain, so negative
                ' strain means compression.
                mf_Epsilon_c = -0.003
                mf_Epsilon_c1 = -3 / 1000
                mf_Epsilon_s = -0.003

            Else

                ' When mf_Epsilon_s_Max holds 99999999, the concrete strain falls back to -0.003
                ' instead of taking that value. The steel strains still take it.
                If mf_Epsilon_s_Max = CON_EPSILON_S_INFINITO Then
                    mf_Epsilon_c = -0.003
                Else
                    mf_Epsilon_c = mf_Epsilon_s_Max
                End If
                mf_Epsilon_c1 = mf_Epsilon_s_Max
                mf_Epsilon_s = mf_Epsilon_s_Max

            End If

            'calculo de las resistencias maximas de la seccion con las nuevas deformaciones del hormigon y el acero
            Me.Seccion_Circular_Resistencia(0, mf_Epsilon_c, mf_Epsilon_s)

            ' The axial check is final only if the section also returns zero moments. Otherwise
            ' the bending iteration still runs.
            If mf_MnX = 0 AndAlso mf_MnY = 0 Then

                'El valor de la variable mf_Pn se actualiza en la rutina "Seccion_Circular_Resistencia".
                mf_CoeficienteSeguridad = Math.Round(Me.mf_Fi * mf_Pn / f_Pu, 3)

                mb_ConvergenciaOK = True

                Seccion_Circular_Verificacion = mf_CoeficienteSeguridad >= 1
                Exit Function

            End If

        End If

        ' Relative depth at which concrete reaches -0.003 while the most tensioned steel reaches
        ' mf_Epsilon_s_Max. With 0.005 it is 0.003 / 0.008 = 0.375.
        f_xiMinimo = 0.003 / (0.003 + mf_Epsilon_s_Max)

        If f_Pu = 0 Then
            ' With no axial load the target is 0 and f_xi2 is Pn itself, so the search looks for
            ' the depth where Pn vanishes, which is pure bending.
            fb_Fallo_Compresion = True
            f_xi1 = 0
            ff_ErrorDifCoef = 0.0001
        ElseIf f_Mux <> 0 AndAlso f_Muy <> 0 Then
            'Este caso es el de Oblicuidad y Classic
            f_xi1 = Math.Sqrt((f_Mux / f_Pu) ^ 2 + (f_Muy / f_Pu) ^ 2)
        ElseIf f_Mux = 0 AndAlso f_Muy = 0 Then
            f_xi1 = 0
        ElseIf f_Mux = 0 Then
            f_xi1 = f_Muy / f_Pu 'dx
        Else
            f_xi1 = f_Mux / f_Pu 'dy
        End If

        'Revision de resistencia, siempre va por el camino clasico.
        'Revision de la tension admisible, siempre va por el camino oblicuo.

        If Not fb_Fallo_Compresion Then

            'Si yo no estoy en modo calculo de tension o de resistencia oblicua, me fijo si se debe cambiar el metodo
            If Math.Abs(f_xi1) > 0.7 * mf_Diametro(mi_Armadura_Actual) Then
                'Es decir que la excentricidad supera el diametro, por lo tanto pasa a Oblicuidad extendido
                fb_Fallo_Compresion = True

                'Reubico el parametro para el ppio. de interaccion.
                If f_Mux <> 0 AndAlso f_Muy <> 0 Then
                    f_xi1 = 1 / Math.Sqrt((f_Mux / f_Pu) ^ 2 + (f_Muy / f_Pu) ^ 2) 'dy ppio. interaccion
                ElseIf f_Mux = 0 Then
                    f_xi1 = f_Pu / f_Muy 'ppio. de interaccion
                Else
                    f_xi1 = f_Pu / f_Mux 'ppio. de interaccion
                End If
            End If

            If Math.Abs(f_xi1) > 0.02 Then
                ' Tolerance scales with the target: f_xi1 = 0.25 gives 0.000025.
                ff_ErrorDifCoef = 0.0001 * Math.Abs(f_xi1) 'Provisoriamente, ya que hay que dar incrementos mas pequeños cuando nos acercamos al ppio. de interaccion.
            ElseIf f_xi1 = 0 Then
                ff_ErrorDifCoef = 0.0001
            Else
                ff_ErrorDifCoef = 0.0001 * Math.Abs(f_xi1) 'Provisoriamente, ya que hay que dar incrementos mas pequeños cuando nos acercamos al ppio. de interaccion.
            End If

            ' Floor, so a target of 0.005 (0.0000005) still uses 0.000001.
            If ff_ErrorDifCoef < 0.000001 Then ff_ErrorDifCoef = 0.000001

        End If

        If f_Muy = 0 Then
            f_AlfaSolicitacion = 0
        Else
            ' Atan returns (-π/2, π/2), so (Mux, Muy) and (-Mux, -Muy) give the same demand
            ' direction.
            f_AlfaSolicitacion = Math.Atan(f_Mux / f_Muy)
        End If

        ' π/180, one degree, is the angle tolerance.
        ff_ErrorDifAngular = 0.0017453292519943296
        ' The largest depth step is 0.1 of the diameter.
        f_c_delta_max = 0.1
        ' π/20, that is 9°, is the largest angle step.
        f_alfa_delta_max = 0.15707963267948966

        'Me fijo cual es el menor AlfaSuperior, depende del signo de la excentricidad
        If f_Mux = 0 Then
            If f_Muy = 0 Then
                f_AlfaSuperior = 0
            Else
                f_AlfaSuperior = -Math.PI / 2
            End If
        ElseIf f_Muy = 0 Then
            f_AlfaSuperior = 0
        Else
            f_AlfaSuperior = Math.Atan(-f_Muy / f_Mux)
        End If

        f_AlfaMedio = f_AlfaSuperior

        'Determino la barra mas alejada de la recta que pasa por el ppio. de 
        'interacion perpendicular al eje neutro.
        f_xiMin = mf_Diametro(mi_Armadura_Actual)
        ' Starts far below any real depth so the first bar always replaces it. With no bars it
        ' stays at -99999 and feeds the strain formulas as is.
        f_Dif_Xi = -99999
        For fi_Barra_b = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1

            'Punto 1: el origen.
            'Punto 2: un punto del eje neutro que es parte de la barra b.
            If f_AlfaSuperior = -Math.PI / 2 Then
                ' At α = -π/2 the tangent is vertical and tan is undefined, so the depth is taken
                ' straight from the edge x = D/2.
                f_DifAlfa_MasibasEstricto = mf_Diametro(mi_Armadura_Actual) / 2 - mf_Barra_X(fi_Barra_b, mi_Armadura_Actual)
            Else
                ' The line y = tan(α)·x + D/(2·cos α) lies D/2 from the centre, so it is the
                ' tangent at the most compressed edge for angle α. This gives each bar's depth
                ' from that edge, and the largest depth becomes f_Dif_Xi. For α = 0 and a bar at y
                ' = -0.2 in a 0.5 diameter, the depth is 0.45.
                f_DifAlfa_MasibasEstricto = Math.Abs(-Math.Tan(-f_AlfaSuperior) * mf_Barra_X(fi_Barra_b, mi_Armadura_Actual) _
                    - mf_Barra_Y(fi_Barra_b, mi_Armadura_Actual) _
                    + mf_Diametro(mi_Armadura_Actual) / 2 / Math.Cos(-f_AlfaSuperior)) / _
                Math.Sqrt(Math.Tan(-f_AlfaSuperior) ^ 2 + 1)
            End If

            'Si es estricatamente mas alto que la barra superior la cambio por esta.
            'Si son iguales, dejo la del código.
            If f_Dif_Xi < f_DifAlfa_MasibasEstricto Then
                f_Dif_Xi = f_DifAlfa_MasibasEstricto
            End If
        Next

        'Me fijo la relacion que tengo para ver que deformacion aterrizo en el hormigon. Con respecto al parametro f_xiMin trabajo de la siguiente manera
        '1) Si f_xi1 es a izquierda de la iteración hago las deformaciones iniciales necesarias para que la tension del hormigon sea 1.
        '2) Si f_xi1 es a derecha de la iteración voy con la deformación de rotura del hormigon o <el doble de la del acero si no tengo armadura comprimida.
        If f_Pu > 0 Then

            f_c_delta1 = f_c_delta_max
            f_alfa_delta1 = -f_alfa_delta_max
            ' Deep bars start at 0.5 and first probe 0.6.
            If f_Dif_Xi / mf_Diametro(mi_Armadura_Actual) > 0.5 Then
                f_c2 = 0.5              'Debe ir a 0.3 si hay compresion. Sino es a 0.5.
                f_c1 = f_c2 + f_c_delta1
            Else
                ' For d/D = 0.4, f_c2 = 0.2 and f_c1 = 0.24.
                f_c2 = 0.5 * f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)   'Se aumento el 0.3 del codigo original porque con eso no se podia dar la flexion recta.
                f_c1 = 1.2 * f_c2
            End If

            mf_Epsilon_c = -0.003
            ' Linear strain compatibility with f_c2 as depth over diameter. For f_c2 = 0.5 and a
            ' bar at 0.9·D, steel strain is -0.003·(0.5 - 0.9)/0.5 = 0.0024, positive meaning
            ' tension.
            mf_Epsilon_s = -0.003 * (f_c2 - f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)) / f_c2

        ElseIf f_Pu = 0 Then

            f_c_delta1 = f_c_delta_max
            f_alfa_delta1 = -f_alfa_delta_max
            If f_Dif_Xi / mf_Diametro(mi_Armadura_Actual) > 0.5 Then
                f_c2 = 0.5
                f_c1 = f_c2 + f_c_delta1
            Else
                f_c2 = f_xiMinimo * f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)
                f_c1 = 0.5 * f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)
            End If

            mf_Epsilon_c = -0.003
            mf_Epsilon_s = -0.003 * (f_c2 - f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)) / f_c2

        Else

            f_c_delta1 = f_c_delta_max
            f_alfa_delta1 = f_alfa_delta_max
            ' For tension, the search starts at the balanced depth and probes 0.1 shallower.
            f_c2 = f_xiMinimo * f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)
            f_c1 = f_c2 - f_c_delta1

            mf_Epsilon_c = -0.003
            mf_Epsilon_s = -0.003 * (f_c2 - f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)) / f_c2

        End If

        'calculo de las resistencias maximas de la seccion con las viejas deformaciones del hormigon y el acero
        Me.Seccion_Circular_Resistencia(f_AlfaSuperior, mf_Epsilon_c, mf_Epsilon_s)

        'aqui define la menor distancia a un borde mas comprimido en el caso de que se 
        'este en condiciones de gran excentricidad y pu = 0 o sea flexion pura
        If fb_Fallo_Compresion Then

            If f_Pu = 0 Then

                f_xi2 = mf_Pn

            ElseIf mf_MnX <> 0 AndAlso mf_MnY <> 0 Then 'flexion oblicua

                ' With zero moments on the large eccentricity path, 9999999 keeps the residual far
                ' outside tolerance.
                f_xi2 = 1 / Math.Sqrt((mf_MnY / mf_Pn) ^ 2 + (mf_MnX / mf_Pn) ^ 2)
            ElseIf mf_MnX = 0 AndAlso mf_MnY = 0 Then 'Compresion pura
                f_xi2 = 9999999
            ElseIf mf_MnX = 0 Then
                f_xi2 = mf_Pn / (mf_MnY) 'excentricidad del eje coincidente con x

            Else
                f_xi2 = mf_Pn / (mf_MnX) 'excentricidad del eje coincidente con xi
            End If

        Else

            If mf_MnX <> 0 AndAlso mf_MnY <> 0 Then 'flexion oblicua
                f_xi2 = Math.Sqrt((mf_MnY / mf_Pn) ^ 2 + (mf_MnX / mf_Pn) ^ 2)
            ElseIf mf_MnX = 0 AndAlso mf_MnY = 0 Then 'Compresion pura
                f_xi2 = 0 'Siempre va a ganar la tension admisible.
            ElseIf mf_MnX = 0 Then
                f_xi2 = (mf_MnY) / mf_Pn 'excentricidad del eje coincidente con x
            Else
                f_xi2 = (mf_MnX) / mf_Pn 'excentricidad del eje coincidente con xi
            End If

        End If

        If mf_MnY = 0 Then
            f_DifAlfa = 0
        Else
            f_DifAlfa = Math.Atan((mf_MnX / mf_MnY))
        End If

        ff_DifPn = mf_Pn
        ff_DifXi = f_xi1 - f_xi2
        ff_DifAlfa_1 = f_AlfaSolicitacion - f_DifAlfa

        Do

            fb_Convergencia = False

            ' Depth search at the fixed angle f_AlfaMedio. It runs up to 100 steps and leaves once
            ' the residual is within tolerance.
            For fi_iteraciones = 0 To 99

                'Determino la barra mas alejada de la recta que pasa por el ppio. de 
                'interacion perpendicular al eje neutro.

                f_xiMin = mf_Diametro(mi_Armadura_Actual)
                f_Dif_Xi = -99999
                ' The depth of the farthest bar depends on the angle, so it is recomputed each
                ' pass.
                For fi_Barra_b = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
                    'Punto 1: el origen.
                    'Punto 2: un punto del eje neutro que es parte de la barra b.
                    If f_AlfaMedio = -Math.PI / 2 Then
                        f_DifAlfa_MasibasEstricto = mf_Diametro(mi_Armadura_Actual) / 2 - mf_Barra_X(fi_Barra_b, mi_Armadura_Actual)
                    Else
                        f_DifAlfa_MasibasEstricto = Math.Abs(-Math.Tan(-f_AlfaMedio) * mf_Barra_X(fi_Barra_b, mi_Armadura_Actual) _
                            - mf_Barra_Y(fi_Barra_b, mi_Armadura_Actual) _
                            + mf_Diametro(mi_Armadura_Actual) / 2 / Math.Cos(-f_AlfaMedio)) / Math.Sqrt(Math.Tan(-f_AlfaMedio) ^ 2 + 1)
                    End If

                    'Si es estrictamente mas alto que la barra superior la cambio por esta.
                    'Si son iguales, dejo la del código.
                    If f_Dif_Xi < f_DifAlfa_MasibasEstricto Then
                        f_Dif_Xi = f_DifAlfa_MasibasEstricto
                    End If
                Next

                'Me fijo la relacion que tengo para ver que deformacion aterrizo en el hormigon. Con respecto al parametro f_xiMin trabajo de la siguiente manera
                '1) Si f_xi1 es a izquierda de la iteración hago las deformaciones iniciales necesarias para que la tension del hormigon sea 1.
                '2) Si f_xi1 es a derecha de la iteración voy con la deformación de rotura del hormigon o <el doble de la del acero si no tengo armadura comprimida.
                Select Case f_c1
                    ' A negative depth puts the whole section in tension. Steel takes the limit
                    ' strain and concrete gets -f_c1 times it.
                    Case Is < 0
                        mf_Epsilon_s = mf_Epsilon_s_Max
                        mf_Epsilon_c = -f_c1 * mf_Epsilon_s
                    ' Steel still governs here and concrete follows by compatibility. For f_c1 =
                    ' 0.2, d/D = 0.9 and a limit of 0.005, concrete strain is -0.2·0.005/0.7 ≈
                    ' -0.00143.
                    Case Is <= f_xiMinimo * f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)
                        '3) Si es a izquierda de la iteración pero acierta en una deformacion pequeña de acero.
                        mf_Epsilon_s = Me.mf_Epsilon_s_Max
                        mf_Epsilon_c = -f_c1 * mf_Epsilon_s / (f_Dif_Xi / mf_Diametro(mi_Armadura_Actual) - f_c1)
                    Case Is < 1
                        mf_Epsilon_c = -0.003
                        mf_Epsilon_s = -0.003 * (f_c1 - f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)) / f_c1
                    ' Depth beyond the diameter. Only this branch updates mf_Epsilon_c1, so f_c1 =
                    ' 1.5 gives -0.0015 and the other branches keep the previous value.
                    Case Else
                        mf_Epsilon_c = -0.003
                        mf_Epsilon_s = -0.003 * (1 - f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)) - 0.003 * (f_c1 - 1) * f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)
                        mf_Epsilon_c1 = -0.003 * (f_c1 - 1)
                End Select
                '********************************

                'en las diapos de la materia se llama xi al dx  => f_xi=dx, y alfa es como está en la diapositiva
                'busqueda del xi unitario
                Me.Seccion_Circular_Resistencia(f_AlfaMedio, mf_Epsilon_c, mf_Epsilon_s) 'calculo de las resistencias maximas de la seccion con las nuevas deformaciones del hormigon y el acero

                'aqui define la menor distancia a un borde mas comprimido en el caso de que se 
                'este en condiciones de gran excentricidad y pu = 0 o sea flexion pura
                If fb_Fallo_Compresion Then

                    If f_Pu = 0 Then

                        f_xi2 = mf_Pn

                    ElseIf mf_MnX <> 0 AndAlso mf_MnY <> 0 Then 'flexion oblicua

                        f_xi2 = 1 / Math.Sqrt((mf_MnY / mf_Pn) ^ 2 + (mf_MnX / mf_Pn) ^ 2)
                    ElseIf mf_MnX = 0 AndAlso mf_MnY = 0 Then 'Compresion pura
                        f_xi2 = 9999999
                    ElseIf mf_MnX = 0 Then
                        f_xi2 = mf_Pn / (mf_MnY) 'excentricidad del eje coincidente con x

                    Else
                        f_xi2 = mf_Pn / (mf_MnX) 'excentricidad del eje coincidente con xi

                    End If

                Else

                    If mf_MnX <> 0 AndAlso mf_MnY <> 0 Then 'flexion oblicua

                        f_xi2 = Math.Sqrt((mf_MnY / mf_Pn) ^ 2 + (mf_MnX / mf_Pn) ^ 2)
                    ElseIf mf_MnX = 0 AndAlso mf_MnY = 0 Then 'Compresion pura
                        f_xi2 = 0 'Siempre va a ganar la tension admisible.
                    ElseIf mf_MnX = 0 Then
                        f_xi2 = (mf_MnY) / mf_Pn 'excentricidad del eje coincidente con x
                    Else
                        f_xi2 = (mf_MnX) / mf_Pn 'excentricidad del eje coincidente con xi
                    End If

                End If

                If mf_MnY = 0 Then
                    f_DifAlfa = 0 '90 grados
                Else
                    f_DifAlfa = Math.Atan((mf_MnX / mf_MnY))
                End If

                ff_FiPn = mf_Pn 'Esto es el pn/ptadm ..... este es el de la directa 
                ff_DifSint = f_xi1 - f_xi2
                ff_DifAlfa = f_AlfaSolicitacion - f_DifAlfa

                'controla que has alcanzado el error establecido
                If Math.Abs(ff_DifSint) < ff_ErrorDifCoef Then

                    fb_Convergencia = True

                    Exit For

                End If

                If f_Pu > 0 Then
                    ' Secant step on the depth. It uses the previous and current residuals to
                    ' estimate where the residual reaches zero, then caps the step at
                    ' f_c_delta_max and keeps its sign.
                    f_c_delta1 = (f_c2 - f_c1) / (ff_DifXi - ff_DifSint) * ff_DifSint
                    If Math.Abs(f_c_delta1) > f_c_delta_max Then f_c_delta1 = f_c_delta_max * Math.Sign(f_c_delta1)
                ElseIf f_Pu = 0 Then
                    f_c_delta1 = (f_c2 - f_c1) / (ff_DifXi - ff_DifSint) * ff_DifSint
                    If Math.Abs(f_c_delta1) > f_c_delta_max Then f_c_delta1 = f_c_delta_max * Math.Sign(f_c_delta1)
                Else

                    ' For a tension demand, while Pn stays positive the section is still in net
                    ' compression, so the depth is cut by the full cap instead of a secant step.
                    If ff_DifPn > 0 AndAlso ff_FiPn > 0 Then ' Este es el primer caso simple, no precisa doble secante

                        f_c_delta1 = f_c_delta_max   'No tiene en cuenta la convergencia. Esto es por la tangente a partir del punto extremo.
                    ElseIf ff_DifPn = ff_FiPn Then 'este el segundo caso simple, no precisa el uso de la doble secante
                        ' When Pn did not change, a positive depth grows to 2.2 times its value to
                        ' get off the flat stretch.
                        f_c_delta1 = -Math.Abs(1.2 * f_c1)
                    ElseIf ff_DifPn > 0 AndAlso ff_FiPn < 0 Then 'cuando se cruza al lado negativo de la función se liga directamente con la secante.
                        ' When Pn has just crossed from positive to negative, the previous move is
                        ' repeated instead of taking a secant across the sign change.
                        f_c_delta1 = (f_c2 - f_c1)
                    Else
                        'calculo de sicond con la doble secante
                        f_c_delta1 = (f_c2 - f_c1) / (ff_DifXi - ff_DifSint) * ff_DifSint
                        If Math.Abs(f_c_delta1) > f_c_delta_max Then
                            f_c_delta1 = f_c_delta_max * Math.Sign(f_c_delta1)
                        End If
                    End If

                End If

                'para evitar un bucle que no te deje avanzar mas pero que no te de la convergencia, aunque las diferencias sean 
                'muy pequeñas y por eso no entra a los calculos de la secante.
                If f_c1 - f_c_delta1 = f_c2 Then

                    f_c_delta1 = f_c_delta1 / 2
                    f_c_delta_max = f_c_delta_max / 2

                End If

                ' The current point becomes the previous one for the next secant.
                f_c2 = f_c1
                ff_DifXi = ff_DifSint
                ff_DifPn = ff_FiPn
                f_c1 = f_c1 - f_c_delta1

                'Me fijo los limites de lo que puedo poner.
                If f_c1 < -1 Then
                    f_c1 = -1
                ElseIf f_c1 > 2 Then
                    f_c1 = 2
                End If

            Next

            ' The angle residual checked here comes from the last depth pass. Both residuals must
            ' be within tolerance before leaving.
            If fb_Convergencia AndAlso Math.Abs(ff_DifAlfa) < ff_ErrorDifAngular Then

                fb_ConvergenciaAlfa = True

                Exit Do

            End If

            ff_DifXi = ff_DifSint
            ff_DifAlfa_1 = ff_DifAlfa
            f_AlfaSuperior = f_AlfaMedio
            ' Until the angle has two points, the move is the fixed ±9° step set before the loop;
            ' for Pu ≥ 0 it raises the angle. The result is then kept within [-π/2, 0].
            f_AlfaMedio = f_AlfaMedio - f_alfa_delta1
            ff_DifPn = ff_FiPn

            If f_AlfaMedio > 0 Then f_AlfaMedio = 0
            If f_AlfaMedio < -Math.PI / 2 Then f_AlfaMedio = -Math.PI / 2

            fb_ConvergenciaAlfa = False
            fi_Iteraciones_Pu_Nula = 0

            'Determino la barra mas alejada de la recta que pasa por el ppio. de 
            'interacion perpendicular al eje neutro.
            f_xiMin = mf_Diametro(mi_Armadura_Actual)
            f_Dif_Xi = -99999
            For fi_Barra_b = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1

                'Punto 1: el origen.
                'Punto 2: un punto del eje neutro que es parte de la barra b.
                If f_AlfaMedio = -Math.PI / 2 Then
                    f_DifAlfa_MasibasEstricto = mf_Diametro(mi_Armadura_Actual) / 2 - mf_Barra_X(fi_Barra_b, mi_Armadura_Actual)
                Else
                    f_DifAlfa_MasibasEstricto = Math.Abs(-Math.Tan(-f_AlfaMedio) * mf_Barra_X(fi_Barra_b, mi_Armadura_Actual) _
                        - mf_Barra_Y(fi_Barra_b, mi_Armadura_Actual) _
                        + mf_Diametro(mi_Armadura_Actual) / 2 / Math.Cos(-f_AlfaMedio)) / _
                    Math.Sqrt(Math.Tan(-f_AlfaMedio) ^ 2 + 1)
                End If

                'Si es estricatamente mas alto que la barra superior la cambio por esta.
                'Si son iguales, dejo la del código.
                If f_Dif_Xi < f_DifAlfa_MasibasEstricto Then
                    f_Dif_Xi = f_DifAlfa_MasibasEstricto
                End If
            Next

            'Me fijo la relacion que tengo para ver que deformacion aterrizo en el hormigon. Con respecto al parametro f_xiMin trabajo de la siguiente manera
            '1) Si f_xi1 es a izquierda de la iteración hago las deformaciones iniciales necesarias para que la tension del hormigon sea 1.
            '2) Si f_xi1 es a derecha de la iteración voy con la deformación de rotura del hormigon o <el doble de la del acero si no tengo armadura comprimida.
            Select Case f_c1
                Case Is < 0
                    mf_Epsilon_s = mf_Epsilon_s_Max
                    mf_Epsilon_c = -f_c1 * mf_Epsilon_s
                Case Is < f_xiMinimo * f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)
                    '3) Si es a izquierda de la iteración pero acierta en una deformacion pequeña de acero.
                    mf_Epsilon_s = Me.mf_Epsilon_s_Max
                    mf_Epsilon_c = -f_c1 * mf_Epsilon_s / (f_Dif_Xi / mf_Diametro(mi_Armadura_Actual) - f_c1)
                Case Is < 1
                    mf_Epsilon_c = -0.003
                    mf_Epsilon_s = -0.003 * (f_c1 - f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)) / f_c1
                Case Else
                    mf_Epsilon_c = -0.003
                    mf_Epsilon_s = -0.003 * (1 - f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)) - 0.003 * (f_c1 - 1) * f_Dif_Xi / mf_Diametro(mi_Armadura_Actual)
                    mf_Epsilon_c1 = -0.003 * (f_c1 - 1)
            End Select
            '********************************

            Do While fi_Iteraciones_Pu_Nula < 100

                Me.Seccion_Circular_Resistencia(f_AlfaMedio, mf_Epsilon_c, mf_Epsilon_s)

                'aqui define la menor distancia a un borde mas comprimido en el caso de que se 
                'este en condiciones de gran excentricidad y pu = 0 o sea flexion pura
                If fb_Fallo_Compresion Then

                    If f_Pu = 0 Then

                        f_xi2 = mf_Pn

                    ElseIf mf_MnX <> 0 AndAlso mf_MnY <> 0 Then 'flexion oblicua

                        f_xi2 = 1 / Math.Sqrt((mf_MnY / mf_Pn) ^ 2 + (mf_MnX / mf_Pn) ^ 2)
                    ElseIf mf_MnX = 0 AndAlso mf_MnY = 0 Then 'Compresion pura
                        f_xi2 = 9999999
                    ElseIf mf_MnX = 0 Then
                        f_xi2 = mf_Pn / (mf_MnY) 'excentricidad del eje coincidente con x

                    Else
                        f_xi2 = mf_Pn / (mf_MnX) 'excentricidad del eje coincidente con xi

                    End If

                Else

                    If mf_MnX <> 0 AndAlso mf_MnY <> 0 Then 'flexion oblicua

                        f_xi2 = Math.Sqrt((mf_MnY / mf_Pn) ^ 2 + (mf_MnX / mf_Pn) ^ 2)
                    ElseIf mf_MnX = 0 AndAlso mf_MnY = 0 Then 'Compresion pura
                        f_xi2 = 0 'Siempre va a ganar la tension admisible.
                    ElseIf mf_MnX = 0 Then
                        f_xi2 = (mf_MnY) / mf_Pn 'excentricidad del eje coincidente con x
                    Else
                        f_xi2 = (mf_MnX) / mf_Pn 'excentricidad del eje coincidente con xi
                    End If

                End If

                If mf_MnY = 0 Then
                    f_DifAlfa = 0 '90 grados
                Else
                    f_DifAlfa = Math.Atan((mf_MnX / mf_MnY))
                End If

                ff_FiPn = mf_Pn 'Esto es el pn/ptadm ..... este es el de la directa
                ff_DifSint = f_xi1 - f_xi2
                ff_DifAlfa = f_AlfaSolicitacion - f_DifAlfa

                'convergencia en el angulo
                If f_Pu = 0 Then

                    If Math.Abs(ff_DifAlfa) < ff_ErrorDifAngular Then

                        fb_ConvergenciaAlfa = True
                        Exit Do

                    End If

                Else

                    If Math.Abs(ff_DifAlfa) < ff_ErrorDifAngular Then

                        fb_ConvergenciaAlfa = True
                        Exit Do

                    End If

                End If

                'calculo de sicondAlfa con la secante
                f_alfa_delta1 = (f_AlfaSuperior - f_AlfaMedio) / (ff_DifAlfa_1 - ff_DifAlfa) * ff_DifAlfa
                If Math.Abs(f_alfa_delta1) > f_alfa_delta_max Then f_alfa_delta1 = f_alfa_delta_max * Math.Sign(f_alfa_delta1)

                f_AlfaSuperior = f_AlfaMedio
                ff_DifAlfa_1 = ff_DifAlfa
                ff_DifPn = ff_FiPn
                f_AlfaMedio = f_AlfaMedio - f_alfa_delta1

                If f_AlfaMedio > 0 Then f_AlfaMedio = 0
                If f_AlfaMedio < -Math.PI / 2 Then f_AlfaMedio = -Math.PI / 2

                fi_Iteraciones_Pu_Nula = fi_Iteraciones_Pu_Nula + 1

            Loop

            'controla que has alcanzado el error establecido y te fijas si hay convergencia en angulo.
            If Math.Abs(ff_DifSint) < ff_ErrorDifCoef Then
                fb_Convergencia = True
                If fb_ConvergenciaAlfa Then Exit Do
            End If

            ' The counter is tested before it is incremented, so the outer loop runs at most 101
            ' passes.
            If fi_Iteraciones_Externas = 100 Then
                Exit Do
            End If

            fi_Iteraciones_Externas = fi_Iteraciones_Externas + 1

        Loop

        If fb_Convergencia AndAlso fb_ConvergenciaAlfa Then

            mb_ConvergenciaOK = True

            ' Within 0.0001 rad of -π/2 the neutral axis is vertical and c is measured from x =
            ' D/2. Otherwise c is the distance from the most compressed edge point to y = tan(α)·x
            ' + ordinate.
            If Math.Abs(f_AlfaMedio + Math.PI / 2) < 0.0001 Then
                mf_c = mf_Diametro(mi_Armadura_Actual) / 2 - mf_Eje_Neutro_Ordenada
            Else
                mf_c = Math.Abs(Math.Tan(f_AlfaMedio) * mf_Borde_Mas_Comprimido_X - mf_Borde_Mas_Comprimido_Y + mf_Eje_Neutro_Ordenada) / Math.Sqrt(Math.Tan(f_AlfaMedio) ^ 2 + 1)
            End If
            mf_Eje_Neutro_Angulo = f_AlfaMedio

            ' Resultant nominal moment, set only on the converged path.
            mf_Mn = Math.Sqrt(Math.Pow(mf_MnX, 2) + Math.Pow(mf_MnY, 2))

            ' Large eccentricity compares moments, φ·Mn/√(Mux²+Muy²); small eccentricity compares
            ' axial loads.
            If fb_Fallo_Compresion Then 'Si tensión admisible
                mf_CoeficienteSeguridad = Math.Round(mf_Fi * mf_Mn / Math.Sqrt(f_Mux ^ 2 + f_Muy ^ 2), 3)
            Else 'Si resistencia
                mf_CoeficienteSeguridad = Math.Round(mf_Fi * mf_Pn / f_Pu, 3)
            End If

            ' The signed ratio is used, so a capacity acting against the demand gives a negative
            ' ratio and is not verified.
            If mf_CoeficienteSeguridad >= 1 Then
                Seccion_Circular_Verificacion = True
            Else
                Seccion_Circular_Verificacion = False
            End If

        Else

            ' Without convergence the result is False, and mf_CoeficienteSeguridad keeps its
            ' previous value.
            mb_ConvergenciaOK = False
            Seccion_Circular_Verificacion = False

        End If

    End Function

    ''' <remarks>La armadura siempre es mi_Armadura_Actual</remarks>
    Public Function Verificacion_Recta(ByVal iTipoSeccion As Integer, ByVal bGranExcentricidad As Boolean, ByVal bTratarComoColumna As Boolean) As Boolean

        ' Straight bending about X. Type 5 uses the rectangular oblique routine at angle 0 and
        ' type 6 the T routine. It runs the same depth search as the circular case without the
        ' angle loop. Other type codes call no resistance routine and leave f_xiBase at 0.
        Dim f_Pu As Double
        Dim f_Mux As Double
        Dim ff_DifPn As Double
        Dim ff_DifPn0 As Double
        Dim ff_FiPn As Double
        Dim ff_FiPn0 As Double
        Dim ff_DifXi As Double
        Dim ff_DifSint As Double
        Dim ff_ErrorDifCoef As Double
        Dim f_c_delta1 As Double
        Dim f_c_delta_max As Double
        Dim fi_iteraciones As Integer
        Dim fb_ConvergenciaOK0 As Boolean = False
        Dim fb_PnCreciente As Boolean
        Dim f_c1 As Double
        Dim f_c2 As Double
        Dim f_xi1 As Double
        Dim f_xi2 As Double
        Dim f_xi3 As Double
        Dim f_xiBase As Double
        Dim f_xiMinimo As Double

        'asigna valores provisorios o iniciales a las deformaciones unitarias
        'minima en el hormigon en la fibra mas comprimida y en el acero mas traccionado
        'calculo del coeff de reduccion min de la ecuacion 13-1 por compresion pura con las variables del reglamento
        f_Pu = mf_Pu
        f_Mux = mf_Mux

        If f_Mux = 0 Then

            If f_Pu > 0 Then

                mf_Epsilon_c = -0.003
                mf_Epsilon_c1 = -3 / 1000
                mf_Epsilon_s = -0.003

            Else

                If mf_Epsilon_s_Max = CON_EPSILON_S_INFINITO Then
                    mf_Epsilon_c = -0.003
                Else
                    mf_Epsilon_c = mf_Epsilon_s_Max
                End If
                mf_Epsilon_c1 = mf_Epsilon_s_Max
                mf_Epsilon_s = mf_Epsilon_s_Max

            End If

            'calculo de las resistencias maximas de la seccion con las nuevas deformaciones del hormigon y el acero
            Select Case iTipoSeccion
                Case 5
                    Call Seccion_Rectangular_Resistencia_Oblicua(0, mf_Epsilon_c, mf_Epsilon_s)
                Case 6
                    Call Seccion_T_Resistencia_Recta(mf_Epsilon_c, mf_Epsilon_s)
            End Select

            If mf_MnX = 0 Then
                ' When the section is not treated as a column, a most tensioned bar strain below
                ' 0.004 marks the result with -9999999 instead of a factor.
                If Not bTratarComoColumna AndAlso mf_Barras_Epsilon(mi_Barra_Mas_Traccionada_Real) < 0.004 Then
                    mf_CoeficienteSeguridad = CON_VIGA_NO_DUCTIL
                Else
                    mf_CoeficienteSeguridad = Math.Round(mf_Fi * mf_Pn / f_Pu, 3)
                End If

                mb_ConvergenciaOK = True

                Return True

            End If

        End If

        f_xiMinimo = 0.003 / (0.003 + mf_Epsilon_s_Max)

        If f_Pu = 0 Then

            ' Pure bending overrides the caller's flag. The target is 0 and f_xi2 is Pn, so the
            ' search finds zero axial force.
            bGranExcentricidad = True
            f_xi1 = f_Pu / f_Mux 'dx
            ff_ErrorDifCoef = 0.0001

        ElseIf f_Mux = 0 Then

            ' With no moment, the small eccentricity form is forced.
            bGranExcentricidad = False
            f_xi1 = f_Mux / f_Pu 'dy
            ff_ErrorDifCoef = 0.0001

        Else

            'Revision de resistencia, siempre va por el camino clasico.
            'Revision de la tension admisible, siempre va por el camino oblicuo.
            If bGranExcentricidad Then
                f_xi1 = f_Pu / f_Mux 'dx
            Else
                f_xi1 = f_Mux / f_Pu 'dy
            End If

            If Math.Abs(f_xi1) > 0.02 Then
                ff_ErrorDifCoef = 0.0001 * Math.Abs(f_xi1) 'Provisoriamente, ya que hay que dar incrementos mas pequeños cuando nos acercamos al ppio. de interaccion.
            ElseIf f_xi1 = 0 Then
                ff_ErrorDifCoef = 0.0001
            Else
                ff_ErrorDifCoef = 0.0001 * Math.Abs(f_xi1) 'Provisoriamente, ya que hay que dar incrementos mas pequeños cuando nos acercamos al ppio. de interaccion.
            End If

            If ff_ErrorDifCoef < 0.000001 Then ff_ErrorDifCoef = 0.000001

        End If

        f_c_delta_max = 0.1

        Select Case iTipoSeccion
            Case 5
                f_xiBase = mf_Lado_Y(mi_Armadura_Actual)
                ' Depth of the most tensioned bar from the compressed edge. For a 0.6 side and a
                ' bar at y = -0.25, it is 0.55.
                f_xi3 = mf_Lado_Y(mi_Armadura_Actual) / 2 - mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)
            Case 6
                f_xiBase = mf_H
                ' For the T section with H = 0.6, mf_Yg = 0.4 and a bar at y = -0.15, the depth is
                ' 0.6 - 0.4 + 0.15 = 0.35.
                f_xi3 = mf_H - mf_Yg - mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)
        End Select

        If f_Pu > 0 Then

            f_c_delta1 = f_c_delta_max

            If f_xi3 / f_xiBase > 0.5 Then

                f_c2 = 0.5              'Debe ir a 0.3 si hay compresion. Sino es a 0.5.
                f_c1 = f_c2 + f_c_delta1

            Else

                f_c2 = 0.5 * f_xi3 / f_xiBase   'Se aumento el 0.3 del codigo original porque con eso no se podia dar la flexion recta.
                f_c1 = 1.2 * f_c2

            End If

            mf_Epsilon_c = -0.003
            mf_Epsilon_s = -0.003 * (f_c2 - f_xi3 / f_xiBase) / f_c2 'provvisorio (condicion inicial), hasta verificar compatibilidad.

        ElseIf f_Pu = 0 Then

            f_c_delta1 = f_c_delta_max

            ' For pure bending both start points sit at or below 0.5 of the depth ratio, so the
            ' first secant has two distinct depths.
            If f_xi3 / f_xiBase > 0.5 Then

                f_c2 = 0.5 - f_c_delta1
                f_c1 = 0.5

            Else

                f_c2 = 0.4 * f_xi3 / f_xiBase
                f_c1 = 0.5 * f_xi3 / f_xiBase

            End If

            mf_Epsilon_c = -0.003
            mf_Epsilon_s = -0.003 * (f_c2 - f_xi3 / f_xiBase) / f_c2 'provvisorio (condicion inicial), hasta verificar compatibilidad.

        Else

            f_c_delta1 = f_c_delta_max

            ' For tension the first probe, 0.4 of the ratio, is shallower than the start at 0.5.
            f_c2 = 0.5 * f_xi3 / f_xiBase
            f_c1 = 0.4 * f_xi3 / f_xiBase
            mf_Epsilon_c = -0.003
            mf_Epsilon_s = -0.003 * (f_c2 - f_xi3 / f_xiBase) / f_c2 'provvisorio (condicion inicial), hasta verificar compatibilidad.

        End If

        'calculo de las resistencias maximas de la seccion con las viejas deformaciones del hormigon y el acero
        Select Case iTipoSeccion
            Case 5
                Call Seccion_Rectangular_Resistencia_Oblicua(0, mf_Epsilon_c, mf_Epsilon_s)
            Case 6
                Call Seccion_T_Resistencia_Recta(mf_Epsilon_c, mf_Epsilon_s)
        End Select

        'aqui define la menor distancia a un borde mas comprimido en el caso de que se 
        'este en condiciones de gran excentricidad y pu = 0 o sea flexion pura
        If bGranExcentricidad Then
            If f_Pu = 0 Then
                f_xi2 = mf_Pn
            ElseIf mf_MnX = 0 Then
                f_xi2 = 9999999
            Else
                f_xi2 = mf_Pn / (mf_MnX)
            End If
        Else
            ' A zero Pn gives a large f_xi2, so the residual stays far outside tolerance.
            If mf_Pn = 0 Then
                f_xi2 = 999999
            Else
                f_xi2 = mf_MnX / (mf_Pn)
            End If
        End If
        ff_DifPn = mf_Pn
        ff_DifPn0 = mf_MnX
        ff_DifXi = f_xi1 - f_xi2

        fb_ConvergenciaOK0 = False

        'condiciones iniciales para comenzar a iterar
        For fi_iteraciones = 0 To 99

            '********************************
            'Me fijo la relacion que tengo para ver que deformacion aterrizo en el hormigon
            '1) Si f_xi1 es a izquierda de la iteración hago las deformaciones iniciales necesarias para que la tension del hormigon sea 1.
            '2) Si f_xi1 es a derecha de la iteración voy con la deformación de rotura del hormigon o el doble de la del acero si no tengo armadura comprimida.
            Select Case f_c1
                Case Is < 0
                    mf_Epsilon_s = mf_Epsilon_s_Max
                    mf_Epsilon_c = -f_c1 * mf_Epsilon_s
                Case Is <= f_xiMinimo * f_xi3 / f_xiBase
                    '3) Si es a izquierda de la iteración pero acierta en una deformacion pequeña de acero.
                    mf_Epsilon_s = mf_Epsilon_s_Max
                    mf_Epsilon_c = -f_c1 * mf_Epsilon_s / (f_xi3 / f_xiBase - f_c1)
                Case Is < 1
                    mf_Epsilon_c = -0.003
                    mf_Epsilon_s = -0.003 * (f_c1 - f_xi3 / f_xiBase) / f_c1
                Case Else
                    mf_Epsilon_c = -0.003
                    mf_Epsilon_s = -0.003 * (1 - f_xi3 / f_xiBase) - 0.003 * (f_c1 - 1) * f_xi3 / f_xiBase
                    mf_Epsilon_c1 = -0.003 * (f_c1 - 1)
            End Select
            '********************************

            'calculo de las resistencias maximas de la seccion con las nuevas deformaciones del hormigon y el acero
            Select Case iTipoSeccion
                Case 5
                    Call Seccion_Rectangular_Resistencia_Oblicua(0, mf_Epsilon_c, mf_Epsilon_s)
                Case 6
                    Call Seccion_T_Resistencia_Recta(mf_Epsilon_c, mf_Epsilon_s)
            End Select

            'aqui define la menor distancia a un borde mas comprimido en el caso de que se 
            'este en condiciones de gran excentricidad y pu = 0 o sea flexion pura
            If bGranExcentricidad Then
                If f_Pu = 0 Then
                    f_xi2 = mf_Pn
                ElseIf mf_MnX = 0 Then
                    f_xi2 = 9999999
                Else
                    f_xi2 = mf_Pn / mf_MnX
                End If
            Else
                If mf_Pn = 0 Then
                    f_xi2 = 999999
                Else
                    f_xi2 = mf_MnX / (mf_Pn)
                End If
            End If

            ff_FiPn = mf_Pn
            ff_FiPn0 = mf_MnX
            ff_DifSint = f_xi1 - f_xi2

            'controla que has alcanzado el error establecido
            If Math.Abs(ff_DifSint) < ff_ErrorDifCoef AndAlso IIf(f_Pu <> 0, Math.Sign(ff_FiPn) = Math.Sign(f_Pu), Math.Sign(ff_FiPn0) = Math.Sign(f_Mux)) Then

                fb_ConvergenciaOK0 = True

                Exit For

            End If

            ' Records whether Pn rose in the last step. Together with the signs of the two Pn
            ' values, it decides the step below.
            If ff_FiPn > ff_DifPn Then
                fb_PnCreciente = True
            Else
                fb_PnCreciente = False
            End If

            If f_Pu > 0 Then

                If ff_DifPn = ff_FiPn Then
                    f_c_delta1 = (f_c2 - f_c1) / (ff_DifXi - ff_DifSint) * ff_DifSint
                ElseIf fb_PnCreciente Then
                    ' When Pn is negative or changes sign, fixed multiples of the last move
                    ' replace the secant: 1.5 times onward or half back. The P/M or M/P target
                    ' jumps where Pn passes zero.
                    If ff_FiPn < 0 Then
                        f_c_delta1 = -(f_c1 - f_c2) * 1.5
                    ElseIf ff_DifPn < 0 Then
                        f_c_delta1 = (f_c1 - f_c2) * 0.5
                    Else
                        f_c_delta1 = (f_c2 - f_c1) / (ff_DifXi - ff_DifSint) * ff_DifSint
                    End If
                ElseIf ff_FiPn < 0 Then
                    f_c_delta1 = -(f_c2 - f_c1) * 0.5
                ElseIf ff_DifPn < 0 Then
                    f_c_delta1 = -(f_c2 - f_c1) * 1.5
                Else
                    f_c_delta1 = (f_c2 - f_c1) / (ff_DifXi - ff_DifSint) * ff_DifSint
                End If

                If Math.Abs(f_c_delta1) > f_c_delta_max Then f_c_delta1 = f_c_delta_max * Math.Sign(f_c_delta1)

                ' For a compression demand, a step that would carry a positive depth below zero is
                ' cut so the depth stops exactly at 0.
                If f_c1 > 0 AndAlso f_c1 - f_c_delta1 < 0 Then f_c_delta1 = f_c1

            ElseIf f_Pu = 0 Then

                f_c_delta1 = (f_c2 - f_c1) / (ff_DifXi - ff_DifSint) * ff_DifSint
                If Math.Abs(f_c_delta1) > f_c_delta_max Then f_c_delta1 = f_c_delta_max * Math.Sign(f_c_delta1)

            Else

                If ff_DifPn = ff_FiPn Then
                    f_c_delta1 = (f_c2 - f_c1) / (ff_DifXi - ff_DifSint) * ff_DifSint
                ElseIf fb_PnCreciente Then
                    If ff_DifPn > 0 Then
                        f_c_delta1 = (f_c1 - f_c2) * 1.5
                    ElseIf ff_FiPn > 0 Then
                        f_c_delta1 = (f_c1 - f_c2) * 0.5
                    Else
                        f_c_delta1 = (f_c2 - f_c1) / (ff_DifXi - ff_DifSint) * ff_DifSint
                    End If
                ElseIf ff_FiPn > 0 Then
                    f_c_delta1 = (f_c2 - f_c1) * 1.5
                ElseIf ff_DifPn > 0 Then
                    f_c_delta1 = -(f_c2 - f_c1) * 0.5
                Else
                    f_c_delta1 = (f_c2 - f_c1) / (ff_DifXi - ff_DifSint) * ff_DifSint
                End If

                If Math.Abs(f_c_delta1) > f_c_delta_max Then f_c_delta1 = f_c_delta_max * Math.Sign(f_c_delta1)

            End If

            f_c2 = f_c1
            ff_DifXi = ff_DifSint
            ff_DifPn = ff_FiPn
            f_c1 = f_c1 - f_c_delta1

            'Me fijo los limites de lo que puedo poner.
            If f_c1 < -1 Then
                f_c1 = -1
            ElseIf f_c1 > 2 Then
                f_c1 = 2
            End If

        Next

        If fb_ConvergenciaOK0 Then

            mb_ConvergenciaOK = True

            ' Straight bending has only the X moment.
            mf_Mn = mf_MnX

            ' Same 0.004 limit with 0.00001 of slack, so 0.00399995 still passes.
            If Not bTratarComoColumna AndAlso 0.004 - mf_Barras_Epsilon(mi_Barra_Mas_Traccionada_Real) > 1 / 100000 Then
                mf_CoeficienteSeguridad = CON_VIGA_NO_DUCTIL
            Else

                If bGranExcentricidad Then
                    mf_CoeficienteSeguridad = Math.Round(mf_Fi * mf_Mn / f_Mux, 3)
                Else
                    mf_CoeficienteSeguridad = Math.Round(mf_Fi * mf_Pn / f_Pu, 3)
                End If

                ' In pure bending the stored factor has its sign flipped.
                If f_Pu = 0 Then
                    mf_CoeficienteSeguridad = -mf_CoeficienteSeguridad
                End If

            End If

            Return True

        Else

            ' On failure, Pn, MnX and the factor are cleared so callers see no capacity.
            mb_ConvergenciaOK = False
            mf_CoeficienteSeguridad = 0
            mf_Pn = 0
            mf_MnX = 0

            Return False

        End If

    End Function

    ''' <summary>
    ''' Returns the first layout in index order whose capacity covers both loads, so it is the
    ''' smallest only if layouts are ordered by steel area. With none fitting it returns the last
    ''' index, and with no layouts -1. It is declared without a return type, so the index comes back
    ''' as Object.
    ''' </summary>
    Public Function Seccion_Rectangular_Menor_Armadura(ByVal fMaxPu As Double, ByVal fMinPu As Double)

        Dim fiActual As Integer
        Dim fMaxAreaPermisible As Double
        Dim fMinAreaPermisible As Double
        ' Evaluated once before the loop, which never changes them.
        Dim fMaxCoefReduccionFEstrella As Double = Me.FiCalculoEstribosCerrados(-0.003)
        Dim fMinCoefReduccionFEstrella As Double = Me.FiCalculoEstribosCerrados(CON_EPSILON_S_INFINITO)

        For fiActual = 0 To mi_Cantidad_Armaduras - 1

            ' Compression capacity. For k = 0.8, Ag·f*c = 1500 and (fy - f*cDesc)·As = 400, it is
            ' 0.8·1900 = 1520.
            fMaxAreaPermisible = mf_CoeficReduccionCompresionPura * (mf_Area_Seccion * mf_FEstrellaC + (mf_fy - mf_FEstrellaCDesc) * mf_Seccion_Area_Barras(fiActual))
            ' Tension capacity is steel only and negative by the sign convention. For fy = 420 and
            ' As = 2, it is -840.
            fMinAreaPermisible = -mf_fy * mf_Seccion_Area_Barras(fiActual)
            If fMaxPu <= fMaxCoefReduccionFEstrella * fMaxAreaPermisible AndAlso fMinPu >= fMinCoefReduccionFEstrella * fMinAreaPermisible Then
                Return fiActual
            End If

        Next

        Return mi_Cantidad_Armaduras - 1

    End Function


End Class
