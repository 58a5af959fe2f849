Option Strict Off
Option Explicit On

Partial Public Class DimCirsoc201_2005


    ''' <summary>
    ''' Returns True when the rectangular section resists the demand in mf_Pu, mf_Mux and mf_Muy.
    ''' Pure axial demand is handled first. Otherwise an outer loop alternates two searches: a
    ''' secant search on the depth ratio Psi_Ini at a fixed angle, which matches the resistance
    ''' eccentricity (or its inverse) to the demand; then a secant search on the angle, which
    ''' matches the scaled moment direction. Both must be within tolerance for the safety factor to
    ''' be computed.
    ''' </summary>
    Public Function Seccion_Rectangular_Verificacion_Oblicua() As Boolean

        'Sección Genérica Oblicua
        '------------------------

        Const PI As Double = Math.PI

        ' Current trial neutral-axis angle in radians, always clamped to the range
        ' -Limite_Superior to 0; the _Anterior value is the previous trial, used by the angle
        ' secant.
        Dim fAngulo_Incremento As Double
        Dim fAngulo_Incremento_Anterior As Double
        ' Holds the previous depth residual, not an angle; the Psi secant pairs it with
        ' Limite_Inferior as the previous point.
        Dim fCondicion_Iterativa_Tita_Anterior As Double
        Dim fCondicion_Iterativa_Angulo_Anterior As Double
        ' Depth residual: the demand slope minus the same ratio measured on the resistance.
        ' Convergence needs its magnitude below Tol_Biseccion.
        Dim fCondicion_Iterativa_Angulo As Double
        Dim fCondicion_Iterativa As Double
        ' bPasoControl marks a converged depth residual and bPasoControl2 a converged angle
        ' residual; the final result needs both.
        Dim bPasoControl As Boolean
        Dim bPasoControl2 As Boolean
        ' Outer-pass counter; it starts at the default 0 and is tested before it is incremented.
        Dim iIter As Integer
        Dim iIter2 As Integer
        Dim iIter3 As Integer

        Dim Pu As Double
        Dim Mux As Double
        Dim Muy As Double
        Dim Tol_Biseccion As Double
        ' Tol_Newton both starts the angle search and caps each angle secant step.
        Dim Tol_Newton As Double
        ' After the initial call this holds the previous Psi_Ini, the other point of the depth
        ' secant, rather than a fixed bound.
        Dim Limite_Inferior As Double
        Dim Limite_Superior As Double = PI / 2
        Dim Sigma As Double 'Coeficiente de comprensión del bloque de compresiones

        Dim fPendiente_MN_Solicitaciones As Double
        Dim Angulo_Mux_Mn_Desplazado As Double
        Dim Angulo_Mux_Mn As Double
        Dim fAngulo_Momento As Double
        Dim Delta_Angulo As Double
        Dim Incremento_Angulo As Double
        ' Neutral-axis depth measured from the most compressed edge, as a ratio of the projected
        ' transverse length; kept between -1 and 2.
        Dim Psi_Ini As Double
        Dim Delta_Psi As Double
        ' Cap on each Psi step; it is halved whenever a step would land exactly back on the
        ' previous point.
        Dim m_Coeficiente_Incremento As Double
        Dim bPn_Nulo As Boolean 'Para controlar cuando Pu=0 o la excentricidad es grande
        ' Projected length of the whole section and of the most tensioned bar's offset, both
        ' measured across the current neutral axis; their ratio d/h drives the strain cases.
        Dim fLongitudTransversalProyectadaSITita As Double
        Dim fLongitudTransversalProyectadaBarraMasTraccionada As Double
        Dim fPn As Double
        Dim fPn_Anterior As Double

        '---------------------------------------------------------------
        'Secciones cargadas a Flexo-compresión biaxial
        '---------------------------------------------------------------

        'Asigna al valor de cálculo de la sección los valores de las solicitaciones de la sección
        '---------------------------------------------------------------------------------------

        Pu = mf_Pu
        ' Local copies keep the demand fixed for the whole search.
        Mux = mf_Mux
        Muy = mf_Muy

        'Es la situación de simple compresión axial o simple tracción axial
        '------------------------------------------------------------------
        If Mux = 0 And Muy = 0 Then

            ' With no moment the strain is uniform. Compression puts every strain at -0.003.
            ' Tension uses the steel limit mf_Epsilon_s_Max, except that the concrete value stays
            ' at -0.003 when that limit equals CON_EPSILON_S_INFINITO.
            If Pu > 0 Then 'según disposición vale -0.003
                mf_Epsilon_c = -0.003
                mf_Epsilon_c1 = -0.003
                mf_Epsilon_s = -0.003
            Else 'hay que determinar si es la barra más traccionada o mas comprimida
                If mf_Epsilon_s_Max = CON_EPSILON_S_INFINITO Then
                    mf_Epsilon_c = -0.003
                Else
                    mf_Epsilon_c = mf_Epsilon_s_Max
                End If
                mf_Epsilon_c1 = mf_Epsilon_s_Max
                mf_Epsilon_s = mf_Epsilon_s_Max
            End If

            ' Angle 0 is enough here because a uniform strain gives the same response for any axis
            ' direction.
            Seccion_Rectangular_Resistencia_Oblicua(0, mf_Epsilon_c, mf_Epsilon_s)

            ' Only when the resistance also has no moment does Pn alone decide; otherwise control
            ' falls through to the general biaxial search below.
            If mf_MnX = 0 And mf_MnY = 0 Then


                ' Example: mf_Fi = 0.65, mf_Pn = 200 and Pu = 120 give 130 / 120, which rounds to
                ' 1.083, so the check passes.
                mf_CoeficienteSeguridad = Math.Round(mf_Fi * mf_Pn / Pu, 3)
                mb_ConvergenciaOK = True
                If mf_CoeficienteSeguridad >= 1 Then
                    Seccion_Rectangular_Verificacion_Oblicua = True
                Else
                    Seccion_Rectangular_Verificacion_Oblicua = False
                End If
                Exit Function

            End If

        End If

        ' Ratio of the 0.003 concrete strain to the full strain span; e.g. mf_Epsilon_s_Max =
        ' 0.005 gives 0.003 / 0.008 = 0.375. It is the Psi at which the steel limit and the
        ' concrete limit are reached together.
        Sigma = 0.003 / (0.003 + mf_Epsilon_s_Max)

        'Determinación de la pendiente del M-N
        '-------------------------------------
        If Pu = 0 Then 'Flexión sin carga axial
            ' With no axial demand the target is mf_Pn = 0, so the residual becomes mf_Pn itself
            ' (slope 0 minus Pn).
            bPn_Nulo = True
            fPendiente_MN_Solicitaciones = 0
            Tol_Biseccion = 0.0001
        Else
            If Mux <> 0 And Muy <> 0 Then
                ' Eccentricity of the demand, |M| / Pu. Example: Mux = 30, Muy = 40, Pu = 100
                ' gives sqrt(0.09 + 0.16) = 0.5.
                fPendiente_MN_Solicitaciones = Math.Sqrt((Mux / Pu) ^ 2 + (Muy / Pu) ^ 2)
            ElseIf Mux = 0 And Muy = 0 Then
                fPendiente_MN_Solicitaciones = 0
            ElseIf Mux = 0 Then
                fPendiente_MN_Solicitaciones = Muy / Pu
            Else
                fPendiente_MN_Solicitaciones = Mux / Pu
            End If

            ' Eccentricities larger than half the section diagonal switch to the inverse ratio, Pu
            ' / |M|, to keep the compared value small. Example: sides 0.3 by 0.4 give a half
            ' diagonal of 0.25, so e = 0.5 is replaced by 1 / 0.5 = 2 and bPn_Nulo is set.
            If Math.Abs(fPendiente_MN_Solicitaciones) > 0.5 * Math.Sqrt((mf_Lado_X(mi_Armadura_Actual)) ^ 2 + (mf_Lado_Y(mi_Armadura_Actual)) ^ 2) Then
                bPn_Nulo = True
                If Mux <> 0 And Muy <> 0 Then
                    fPendiente_MN_Solicitaciones = 1 / Math.Sqrt((Mux / Pu) ^ 2 + (Muy / Pu) ^ 2)
                ElseIf Mux = 0 Then
                    fPendiente_MN_Solicitaciones = Pu / Muy
                Else
                    fPendiente_MN_Solicitaciones = Pu / Mux
                End If
            End If

            ' Tolerance scales with the target slope, e.g. a slope of 0.5 gives 0.00005; a zero
            ' slope uses 0.0001 and the floor below stops it from going under 0.000001.
            If Math.Abs(fPendiente_MN_Solicitaciones) > 0.02 Then
                Tol_Biseccion = 0.0001 * Math.Abs(fPendiente_MN_Solicitaciones)
            Else
                If fPendiente_MN_Solicitaciones = 0 Then
                    Tol_Biseccion = 0.0001
                Else
                    Tol_Biseccion = 0.0001 * Math.Abs(fPendiente_MN_Solicitaciones)
                End If
            End If
            If Tol_Biseccion < 0.000001 Then
                Tol_Biseccion = 0.000001
            End If
        End If

        'Determinación del ángulo de la solicitación
        '-------------------------------------------
        If Muy = 0 Then
            Angulo_Mux_Mn = 0
        Else
            ' Demand direction with each moment scaled by the side ratio; the resistance direction
            ' at 245 uses the same scaling, so the two compare in the same space. Example: Mux =
            ' Muy with sides 0.3 by 0.4 gives atan(0.75) ≈ 0.6435.
            Angulo_Mux_Mn = Math.Atan(Mux / Muy * mf_Lado_X(mi_Armadura_Actual) / mf_Lado_Y(mi_Armadura_Actual))
        End If

        'Paso 0: Valores iniciales
        'Ángulo del nuevo eje neutro y en el eje coordenado:
        Delta_Angulo = 0.0017453292519943296
        m_Coeficiente_Incremento = 0.1
        Tol_Newton = 0.15707963267948966

        ' Starting angle. Mux = 0 with Muy nonzero starts at -π/2, Muy = 0 starts at 0, and Mux =
        ' Muy gives atan(-1) = -π/4.
        If Mux = 0 Then
            If Muy = 0 Then
                fAngulo_Incremento_Anterior = 0
            Else
                fAngulo_Incremento_Anterior = -Limite_Superior
            End If
        Else
            If Muy = 0 Then
                fAngulo_Incremento_Anterior = 0
            Else
                fAngulo_Incremento_Anterior = Math.Atan(-Muy / Mux)
            End If
        End If

        fAngulo_Incremento = fAngulo_Incremento_Anterior

        'Proyecto fLongitudTransversal_Proyectada sobre el eje neutro
        fLongitudTransversalProyectadaSITita = (mf_Lado_X(mi_Armadura_Actual)) * Math.Abs(Math.Sin(fAngulo_Incremento_Anterior)) + (mf_Lado_Y(mi_Armadura_Actual)) * Math.Cos(fAngulo_Incremento_Anterior)
        ' Distance, along the same direction, from the section centre offset to the most tensioned
        ' bar, using that bar's coordinates in the current reinforcement layout.
        fLongitudTransversalProyectadaBarraMasTraccionada = (mf_Lado_X(mi_Armadura_Actual) / 2 - mf_Barra_X(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)) * Math.Abs(Math.Sin(fAngulo_Incremento_Anterior)) + (mf_Lado_Y(mi_Armadura_Actual) / 2 - mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)) * Math.Cos(fAngulo_Incremento_Anterior)

        'Acota diferencia de Tita
        If Pu > 0 Then
            ' Compression: the previous point Limite_Inferior sits at half the section or half the
            ' bar ratio, and the first trial Psi_Ini starts deeper than it. The first angle step
            ' is +Tol_Newton, toward 0.
            Delta_Psi = m_Coeficiente_Incremento
            Incremento_Angulo = -Tol_Newton

            If fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita > 0.5 Then
                Limite_Inferior = 0.5
                Psi_Ini = Limite_Inferior + Delta_Psi
            Else
                Limite_Inferior = 0.5 * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita
                Psi_Ini = 1.2 * Limite_Inferior
            End If

            mf_Epsilon_c = -0.003
            ' Strain at the previous point, by similar triangles with the concrete at -0.003; the
            ' call after this block turns it into the first residual.
            mf_Epsilon_s = -0.003 * (Limite_Inferior - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita) / Limite_Inferior
        ElseIf Pu = 0 Then
            Delta_Psi = m_Coeficiente_Incremento
            Incremento_Angulo = -Tol_Newton

            If fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita > 0.5 Then
                Limite_Inferior = 0.5
                Psi_Ini = Limite_Inferior + Delta_Psi
            Else
                ' No axial demand: the previous point sits on the Sigma boundary and the trial
                ' starts at half the bar ratio.
                Limite_Inferior = Sigma * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita
                Psi_Ini = 0.5 * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita
            End If

            mf_Epsilon_c = -0.003
            mf_Epsilon_s = -0.003 * (Limite_Inferior - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita) / Limite_Inferior
        Else
            ' Tension: the trial starts one step below the Sigma boundary, toward a section in
            ' tension, and the first angle step moves toward -π/2.
            Delta_Psi = m_Coeficiente_Incremento
            Incremento_Angulo = Tol_Newton
            Limite_Inferior = Sigma * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita

            Psi_Ini = Limite_Inferior - Delta_Psi
            mf_Epsilon_c = -0.003
            mf_Epsilon_s = -0.003 * (Limite_Inferior - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita) / Limite_Inferior
        End If

        'Arma diagrama M-N para Pn
        Seccion_Rectangular_Resistencia_Oblicua(fAngulo_Incremento_Anterior, mf_Epsilon_c, mf_Epsilon_s)

        ' Residual at the starting point, in the same form the loop uses, so that the first secant
        ' step has a previous value to pair with. When the resistance has no moment under
        ' bPn_Nulo, the large constant stands in for an unbounded inverse eccentricity.
        If bPn_Nulo Then
            If Pu = 0 Then 'Flexión simple
                fCondicion_Iterativa = mf_Pn
            ElseIf mf_MnX <> 0 And mf_MnY <> 0 Then
                fCondicion_Iterativa = 1 / Math.Sqrt((mf_MnX / mf_Pn) ^ 2 + (mf_MnY / mf_Pn) ^ 2)
            ElseIf mf_MnX = 0 And mf_MnY = 0 Then
                fCondicion_Iterativa = 9999999.0#
            ElseIf mf_MnX = 0 Then
                fCondicion_Iterativa = mf_Pn / mf_MnY
            Else
                fCondicion_Iterativa = mf_Pn / mf_MnX
            End If
        Else
            If mf_MnX <> 0 And mf_MnY <> 0 Then
                fCondicion_Iterativa = Math.Sqrt((mf_MnX / mf_Pn) ^ 2 + (mf_MnY / mf_Pn) ^ 2)
            ElseIf mf_MnX = 0 And mf_MnY = 0 Then
                fCondicion_Iterativa = 0
            ElseIf mf_MnX = 0 Then
                fCondicion_Iterativa = mf_MnY / mf_Pn
            Else
                fCondicion_Iterativa = mf_MnX / mf_Pn
            End If
        End If

        If mf_MnY = 0 Then
            fAngulo_Momento = 0
        Else
            fAngulo_Momento = Math.Atan(mf_MnX / mf_MnY * mf_Lado_X(mi_Armadura_Actual) / mf_Lado_Y(mi_Armadura_Actual))
        End If

        fPn_Anterior = mf_Pn
        ' Both previous residuals are needed before the loop, because each secant step divides by
        ' the difference between the previous and current residuals.
        fCondicion_Iterativa_Tita_Anterior = fPendiente_MN_Solicitaciones - fCondicion_Iterativa
        fCondicion_Iterativa_Angulo_Anterior = Angulo_Mux_Mn - fAngulo_Momento

        '----------------------------------------------------------------------------------------------------
        'Paso 1: Busca el estado de las deformaciones en las barras por iteraciones dentro del eje neutro
        '----------------------------------------------------------------------------------------------------

        Do
            ' Each outer pass runs up to 100 depth steps at the current angle, then up to 100
            ' angle steps with the strains held fixed.
            bPasoControl = False
            'Cálculo de Tita por incrementos
            For iIter3 = 0 To 99
                'Proyecto fLongitudTransversal_Proyectada sobre el eje neutro
                fLongitudTransversalProyectadaSITita = (mf_Lado_X(mi_Armadura_Actual)) * Math.Abs(Math.Sin(fAngulo_Incremento)) + (mf_Lado_Y(mi_Armadura_Actual)) * Math.Cos(fAngulo_Incremento)
                fLongitudTransversalProyectadaBarraMasTraccionada = (mf_Lado_X(mi_Armadura_Actual) / 2 - mf_Barra_X(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)) * Math.Abs(Math.Sin(fAngulo_Incremento)) + (mf_Lado_Y(mi_Armadura_Actual) / 2 - mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)) * Math.Cos(fAngulo_Incremento)

                ' Strain from Psi, with d/h the bar-to-section ratio. Psi below 0 puts every bar
                ' in tension: steel at the limit and concrete at -Psi times it, e.g. Psi = -0.5
                ' gives 0.5 × mf_Epsilon_s_Max.
                Select Case Psi_Ini
                    Case Is < 0 'Todas las barras traccionadas
                        mf_Epsilon_s = mf_Epsilon_s_Max
                        mf_Epsilon_c = (-Psi_Ini * mf_Epsilon_s)
                    Case Is <= Sigma * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita 'Borde más comprimidos menor al factor Sigma 
                        ' Shallow axis: the steel stays at its limit and the concrete value comes
                        ' from the linear profile. Example: Psi = 0.2, d/h = 0.9, limit 0.005
                        ' gives -0.2 × 0.005 / 0.7 ≈ -0.00143.
                        mf_Epsilon_s = mf_Epsilon_s_Max
                        mf_Epsilon_c = (-Psi_Ini * mf_Epsilon_s / (fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita - Psi_Ini))

                    Case Is < 1 'El eje neutro está dentro de la sección
                        ' Concrete at -0.003, steel by similar triangles. Example: Psi = 0.5 and
                        ' d/h = 0.9 give -0.003 × (0.5 - 0.9) / 0.5 = 0.0024.
                        mf_Epsilon_c = -0.003
                        mf_Epsilon_s = -0.003 * (Psi_Ini - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita) / Psi_Ini
                    Case Else 'toda la sección está comprimida
                        ' Axis beyond the section: the steel value adds a term that grows with Psi
                        ' - 1, and mf_Epsilon_c1 records the far-edge strain. Example: Psi = 1.5
                        ' and d/h = 0.9 give steel -0.00165 and mf_Epsilon_c1 -0.0015.
                        mf_Epsilon_c = -0.003
                        mf_Epsilon_s = -0.003 * (1 - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita) - 0.003 * (Psi_Ini - 1) * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita
                        mf_Epsilon_c1 = -0.003 * (Psi_Ini - 1)
                End Select

                'cálculo del valor diagrama de interacción con la excentricidad constante (incluye el Phi y los coeficientes de seguridad CIRSOC)-
                Seccion_Rectangular_Resistencia_Oblicua(fAngulo_Incremento, mf_Epsilon_c, mf_Epsilon_s)

                'Control Convergencia
                If bPn_Nulo Then
                    If Pu = 0 Then 'Flexión simple
                        fCondicion_Iterativa = mf_Pn
                    ElseIf mf_MnX <> 0 And mf_MnY <> 0 Then
                        fCondicion_Iterativa = 1 / Math.Sqrt((mf_MnX / mf_Pn) ^ 2 + (mf_MnY / mf_Pn) ^ 2)
                    ElseIf mf_MnX = 0 And mf_MnY = 0 Then
                        fCondicion_Iterativa = 9999999.0#
                    ElseIf mf_MnX = 0 Then
                        fCondicion_Iterativa = mf_Pn / mf_MnY
                    Else
                        fCondicion_Iterativa = mf_Pn / mf_MnX
                    End If
                Else
                    If mf_MnX <> 0 And mf_MnY <> 0 Then
                        fCondicion_Iterativa = Math.Sqrt((mf_MnX / mf_Pn) ^ 2 + (mf_MnY / mf_Pn) ^ 2)
                    ElseIf mf_MnX = 0 And mf_MnY = 0 Then
                        fCondicion_Iterativa = 0
                    ElseIf mf_MnX = 0 Then
                        fCondicion_Iterativa = mf_MnY / mf_Pn
                    Else
                        fCondicion_Iterativa = mf_MnX / mf_Pn
                    End If
                End If

                If mf_MnY = 0 Then
                    fAngulo_Momento = 0
                Else
                    fAngulo_Momento = Math.Atan(mf_MnX / mf_MnY * mf_Lado_X(mi_Armadura_Actual) / mf_Lado_Y(mi_Armadura_Actual))
                End If

                ' Kept so the tension branch can compare the signs of this Pn and the previous
                ' one.
                fPn = mf_Pn

                fCondicion_Iterativa_Angulo = fPendiente_MN_Solicitaciones - fCondicion_Iterativa

                ' The angle residual is computed on every step but tested only after the depth
                ' loop ends.
                Angulo_Mux_Mn_Desplazado = Angulo_Mux_Mn - fAngulo_Momento

                If Math.Abs(fCondicion_Iterativa_Angulo) < Tol_Biseccion Then
                    bPasoControl = True
                    Exit For
                Else
                    If Pu > 0 Then
                        ' Secant step on Psi, using the previous point (Limite_Inferior, previous
                        ' residual) and the current one. The step is capped at
                        ' m_Coeficiente_Incremento with its sign kept. Equal residuals keep the
                        ' previous direction.
                        If fCondicion_Iterativa_Tita_Anterior <> fCondicion_Iterativa_Angulo Then
                            Delta_Psi = ((Limite_Inferior - Psi_Ini) / (fCondicion_Iterativa_Tita_Anterior - fCondicion_Iterativa_Angulo)) * fCondicion_Iterativa_Angulo
                            If Math.Abs(Delta_Psi) > m_Coeficiente_Incremento Then
                                Delta_Psi = m_Coeficiente_Incremento * Math.Sign(Delta_Psi)
                            End If
                        Else
                            Delta_Psi = m_Coeficiente_Incremento * Math.Sign(Delta_Psi)
                        End If
                    Else
                        If Pu = 0 Then
                            Delta_Psi = ((Limite_Inferior - Psi_Ini) / (fCondicion_Iterativa_Tita_Anterior - fCondicion_Iterativa_Angulo)) * fCondicion_Iterativa_Angulo
                            If Math.Abs(Delta_Psi) > m_Coeficiente_Incremento Then
                                Delta_Psi = m_Coeficiente_Incremento * Math.Sign(Delta_Psi)
                            End If
                        Else
                            ' Tension demand while both trials still give a positive Pn: Psi is
                            ' lowered by a full step to move the section further into tension.
                            If fPn_Anterior > 0 And fPn > 0 Then
                                Delta_Psi = m_Coeficiente_Incremento
                            Else
                                If fPn_Anterior = fPn Then
                                    ' Pn did not change, so Psi is raised by 1.2 × |Psi|; e.g. Psi
                                    ' = -0.5 steps by -0.6 and becomes 0.1.
                                    Delta_Psi = -Math.Abs(1.2 * Psi_Ini)
                                Else
                                    If fPn_Anterior > 0 And fPn < 0 Then
                                        ' Pn went from positive to negative: the last step is
                                        ' repeated. Example: previous 0.3 and current 0.2 give a
                                        ' step of 0.1, so Psi becomes 0.1.
                                        Delta_Psi = Limite_Inferior - Psi_Ini
                                    Else
                                        Delta_Psi = ((Limite_Inferior - Psi_Ini) / (fCondicion_Iterativa_Tita_Anterior - fCondicion_Iterativa_Angulo)) * fCondicion_Iterativa_Angulo
                                        If Math.Abs(Delta_Psi) > m_Coeficiente_Incremento Then
                                            Delta_Psi = m_Coeficiente_Incremento * Math.Sign(Delta_Psi)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' Without this guard the next Psi would equal the previous point, the secant
                    ' denominator would stall, and the search would cycle; halving the step and
                    ' the cap breaks the cycle.
                    If Psi_Ini - Delta_Psi = Limite_Inferior Then 'para evitar que no cambie más y se típe
                        Delta_Psi = Delta_Psi / 2
                        m_Coeficiente_Incremento = m_Coeficiente_Incremento / 2
                    End If

                    ' The current point becomes the previous point only on steps that did not
                    ' converge, because a converged step leaves with Exit For.
                    Limite_Inferior = Psi_Ini
                    fCondicion_Iterativa_Tita_Anterior = fCondicion_Iterativa_Angulo
                End If

                fPn_Anterior = fPn
                ' Psi only moves on unconverged steps; a converged step exits before reaching this
                ' line.
                Psi_Ini = Psi_Ini - Delta_Psi

                ' Clamped to -1 and 2 so that one large secant step cannot push the strain cases
                ' far outside the section.
                If Psi_Ini < -1 Then
                    Psi_Ini = -1 '360° Gira toda la sección
                Else
                    If Psi_Ini > 2 Then
                        Psi_Ini = 2 'Gira toda la sección Psi=2; c=1.5
                    End If
                End If

            Next iIter3

            ' The search is finished only when the depth converged at this angle and the moment
            ' direction already matches within Delta_Angulo.
            If bPasoControl Then 'Hay convergencia y continúa con el ángulo de inclinación del eje neutro
                If Math.Abs(Angulo_Mux_Mn_Desplazado) < Delta_Angulo Then
                    bPasoControl2 = True
                    Exit Do
                End If
            End If

            'Incremento del ángulo eje neutro- profundidad  para control de convergencia iterativa de los datos de entrada
            '-------------------------------------------------------------------------------------------------
            fCondicion_Iterativa_Tita_Anterior = fCondicion_Iterativa_Angulo
            ' The residuals from the end of the depth search become the previous point for the
            ' angle secant.
            fCondicion_Iterativa_Angulo_Anterior = Angulo_Mux_Mn_Desplazado
            fAngulo_Incremento_Anterior = fAngulo_Incremento
            ' The first angle move uses the starting step of ±Tol_Newton, or the last step left by
            ' the previous angle loop.
            fAngulo_Incremento = fAngulo_Incremento - Incremento_Angulo

            fPn_Anterior = fPn

            ' Angles are kept between -π/2 and 0; the formulas above use Abs(Sin), which assumes
            ' that range.
            If fAngulo_Incremento > 0 Then
                fAngulo_Incremento = 0
            End If
            If fAngulo_Incremento < -Limite_Superior Then
                fAngulo_Incremento = -Limite_Superior
            End If

            '-----------------------------------------------------------------------------------------------------------------------
            bPasoControl2 = False
            ' Reset so that every outer pass gets a fresh budget of 100 angle steps.
            iIter2 = 0

            'Cálculo fLongitudTransversalProyectadaSITita
            fLongitudTransversalProyectadaSITita = (mf_Lado_X(mi_Armadura_Actual)) * Math.Abs(Math.Sin(fAngulo_Incremento)) + (mf_Lado_Y(mi_Armadura_Actual)) * Math.Cos(fAngulo_Incremento)
            fLongitudTransversalProyectadaBarraMasTraccionada = (mf_Lado_X(mi_Armadura_Actual) / 2 - mf_Barra_X(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)) * Math.Abs(Math.Sin(fAngulo_Incremento)) + (mf_Lado_Y(mi_Armadura_Actual) / 2 - mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)) * Math.Cos(fAngulo_Incremento)

            ' The strains are recomputed once, for the current Psi at the new angle, and then stay
            ' fixed while only the angle changes in the loop below.
            Select Case Psi_Ini
                Case Is < 0 'Todas las barras traccionadas
                    mf_Epsilon_s = mf_Epsilon_s_Max
                    mf_Epsilon_c = (-Psi_Ini * mf_Epsilon_s)
                Case Is <= Sigma * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita 'Borde más comprimidos menor al factor Sigma 
                    mf_Epsilon_s = mf_Epsilon_s_Max
                    mf_Epsilon_c = (-Psi_Ini * mf_Epsilon_s / (fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita - Psi_Ini))

                Case Is < 1 'El eje neutro está dentro de la sección
                    mf_Epsilon_c = -0.003
                    mf_Epsilon_s = -0.003 * (Psi_Ini - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita) / Psi_Ini
                Case Else 'toda la sección está comprimida
                    mf_Epsilon_c = -0.003
                    mf_Epsilon_s = -0.003 * (1 - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita) - 0.003 * (Psi_Ini - 1) * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalProyectadaSITita
                    mf_Epsilon_c1 = -0.003 * (Psi_Ini - 1)
            End Select

            ' Angle secant loop: each call gives a new resistance direction, which is compared
            ' with the demand direction Angulo_Mux_Mn.
            Do While iIter2 < 100

                'cálculo del valor diagrama de interacción con la excentricidad constante (incluye el Phi y los coeficientes de seguridad CIRSOC)-
                Seccion_Rectangular_Resistencia_Oblicua(fAngulo_Incremento, mf_Epsilon_c, mf_Epsilon_s)

                'Control Convergencia
                If bPn_Nulo Then
                    If Pu = 0 Then 'Flexión simple
                        fCondicion_Iterativa = mf_Pn
                    ElseIf mf_MnX <> 0 And mf_MnY <> 0 Then
                        fCondicion_Iterativa = 1 / Math.Sqrt((mf_MnX / mf_Pn) ^ 2 + (mf_MnY / mf_Pn) ^ 2)
                    ElseIf mf_MnX = 0 And mf_MnY = 0 Then
                        fCondicion_Iterativa = 9999999.0#
                    ElseIf mf_MnX = 0 Then
                        fCondicion_Iterativa = mf_Pn / mf_MnY
                    Else
                        fCondicion_Iterativa = mf_Pn / mf_MnX
                    End If
                Else
                    If mf_MnX <> 0 And mf_MnY <> 0 Then
                        fCondicion_Iterativa = Math.Sqrt((mf_MnX / mf_Pn) ^ 2 + (mf_MnY / mf_Pn) ^ 2)
                    ElseIf mf_MnX = 0 And mf_MnY = 0 Then
                        fCondicion_Iterativa = 0
                    ElseIf mf_MnX = 0 Then
                        fCondicion_Iterativa = mf_MnY / mf_Pn
                    Else
                        fCondicion_Iterativa = mf_MnX / mf_Pn
                    End If
                End If

                If mf_MnY = 0 Then
                    fAngulo_Momento = 0
                Else
                    fAngulo_Momento = Math.Atan(mf_MnX / mf_MnY * mf_Lado_X(mi_Armadura_Actual) / mf_Lado_Y(mi_Armadura_Actual))
                End If

                fPn = mf_Pn

                fCondicion_Iterativa_Angulo = fPendiente_MN_Solicitaciones - fCondicion_Iterativa

                Angulo_Mux_Mn_Desplazado = Angulo_Mux_Mn - fAngulo_Momento

                ' Both signs of Pu leave on the same test: the scaled direction of the resistance
                ' moment is within Delta_Angulo of the demand direction.
                If Pu <> 0 Then
                    If Math.Abs(Angulo_Mux_Mn_Desplazado) < Delta_Angulo Then
                        bPasoControl2 = True
                        Exit Do
                    End If
                Else
                    If Math.Abs(Angulo_Mux_Mn_Desplazado) < Delta_Angulo Then
                        bPasoControl2 = True
                        Exit Do
                    End If
                End If

                ' Secant on the angle, capped at Tol_Newton. Example: previous -0.6 with residual
                ' 0.2 and current -0.5 with residual 0.1 give a step of -0.1, so the next angle is
                ' -0.4.
                If fCondicion_Iterativa_Angulo_Anterior <> Angulo_Mux_Mn_Desplazado Then
                    Incremento_Angulo = ((fAngulo_Incremento_Anterior - fAngulo_Incremento) / (fCondicion_Iterativa_Angulo_Anterior - Angulo_Mux_Mn_Desplazado)) * Angulo_Mux_Mn_Desplazado
                    If Math.Abs(Incremento_Angulo) > Tol_Newton Then
                        Incremento_Angulo = Tol_Newton * Math.Sign(Incremento_Angulo)
                    End If
                Else
                    ' Equal residuals would divide by zero, so the step keeps its previous sign at
                    ' full cap size.
                    Incremento_Angulo = Tol_Newton * Math.Sign(Incremento_Angulo)
                End If

                fAngulo_Incremento_Anterior = fAngulo_Incremento
                fCondicion_Iterativa_Angulo_Anterior = Angulo_Mux_Mn_Desplazado
                fPn_Anterior = fPn

                fAngulo_Incremento = fAngulo_Incremento - Incremento_Angulo

                If fAngulo_Incremento > 0 Then
                    fAngulo_Incremento = 0
                End If

                If fAngulo_Incremento < -Limite_Superior Then
                    fAngulo_Incremento = -Limite_Superior
                End If

                iIter2 = iIter2 + 1
            Loop

            ' The depth residual checked here comes from the last call at the new angle; when it
            ' is still within tolerance and the angle converged, no further depth search is
            ' needed.
            If Math.Abs(fCondicion_Iterativa_Angulo) < Tol_Biseccion Then
                bPasoControl = True
                If bPasoControl2 Then
                    Exit Do
                End If
            End If

            ' The counter is tested before it is incremented, so the outer loop runs at most 101
            ' passes.
            If iIter = 100 Then
                Exit Do
            End If
            iIter = iIter + 1
        Loop

        If bPasoControl AndAlso bPasoControl2 Then
            mb_ConvergenciaOK = True
            ' Near -π/2 the axis is vertical and the tangent blows up, so the depth is measured
            ' along X from the axis ordinate.
            If Math.Abs(fAngulo_Incremento + Limite_Superior) < 0.0001 Then
                mf_c = (mf_Lado_X(mi_Armadura_Actual) / 2) - mf_Eje_Neutro_Ordenada
            Else
                ' Distance from the point (mf_Borde_Mas_Comprimido_X, mf_Borde_Mas_Comprimido_Y)
                ' to the line y = tan(angle)·x + mf_Eje_Neutro_Ordenada, using |tan·x - y + b| /
                ' sqrt(tan² + 1).
                mf_c = Math.Abs(Math.Tan(fAngulo_Incremento) * mf_Borde_Mas_Comprimido_X - mf_Borde_Mas_Comprimido_Y + mf_Eje_Neutro_Ordenada) / Math.Sqrt((Math.Tan(fAngulo_Incremento) ^ 2 + 1))
            End If

            mf_Eje_Neutro_Angulo = fAngulo_Incremento
            ' Resultant nominal moment, reported for the caller and used by the flexure safety
            ' factor below.
            mf_Mn = Math.Sqrt(mf_MnX ^ 2 + mf_MnY ^ 2)

            ' Under bPn_Nulo the load is compared through moments, otherwise through axial force.
            ' Example: mf_Fi = 0.9, Mn = 50, Mux = 30, Muy = 40 give 45 / 50 = 0.9, which fails.
            If bPn_Nulo Then
                'FLEXION SIMPLE
                mf_CoeficienteSeguridad = Math.Round(mf_Fi * mf_Mn / Math.Sqrt(Mux ^ 2 + Muy ^ 2), 3)
            Else

                mf_CoeficienteSeguridad = Math.Round(mf_Fi * mf_Pn / Pu, 3)

            End If

            If mf_CoeficienteSeguridad >= 1 Then
                Seccion_Rectangular_Verificacion_Oblicua = True
            Else
                Seccion_Rectangular_Verificacion_Oblicua = False
            End If
        Else
            ' No convergence reports failure, whatever the strength.
            mb_ConvergenciaOK = False
            Seccion_Rectangular_Verificacion_Oblicua = False
        End If
    End Function
    ''' <summary>
    ''' For a given strain pair, finds the neutral-axis angle whose resistance moment points in the
    ''' direction set by fLambda degrees, using a capped secant on the angle. Rectangular and
    ''' circular sections are dispatched on iTipoSeccion. On success it stores the angle in
    ''' mf_Eje_Neutro_Angulo and leaves mf_Pn, mf_MnX and mf_MnY from the last call.
    ''' </summary>
    Public Function Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante(iTipoSeccion As Integer, f_Epsilon_s As Double, f_Epsilon_c As Double, fLambda As Double) As Boolean

        'Secciones cargadas a flexo compresion biaxial para diagrams de pendiente constante 

        'Inicializa las variables de los puntos del diagrama de dominio de resistencia

        Const PI As Double = Math.PI

        Dim iIter As Integer
        ' Delta_Tita is the tolerance on the direction residual; Delta_Angulo is both the first
        ' step and the cap on each angle step.
        Dim Delta_Tita As Double
        Dim Delta_Angulo As Double
        Dim Limite_Superior As Double = PI / 2
        Dim Incremento_Tita As Double

        ' Despite its name, this holds the current trial angle; Angulo_Anterior holds the previous
        ' one.
        Dim fCondicion_Iterativa_Tita_Anterior As Double
        Dim Angulo_Anterior As Double
        Dim fCondicion_Iterativa_Angulo_Anterior As Double
        Dim bPasoControl As Boolean
        Dim fCondicion_Iterativa_Angulo As Double
        Dim Angulo_Mux_Mn As Double
        Dim Angulo_Momento As Double

        ' Uniform strain, or an infinite steel strain, gives no direction to match, so a single
        ' call at angle 0 is enough. This path returns True without touching mb_ConvergenciaOK.
        If f_Epsilon_c = f_Epsilon_s Or f_Epsilon_s = CON_EPSILON_S_INFINITO Then
            Select Case iTipoSeccion
                Case CON_O_RECTANGULAR
                    Seccion_Rectangular_Resistencia_Oblicua(0, f_Epsilon_c, f_Epsilon_s)
                Case CON_O_CIRCULAR
                    Seccion_Circular_Resistencia(0, f_Epsilon_c, f_Epsilon_s)
            End Select

            Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante = True
            Exit Function
        End If

        Delta_Tita = 0.0017453292519943296
        ' Starting angle in radians from fLambda in degrees, e.g. fLambda = 30 gives -0.5236.
        Angulo_Anterior = -fLambda * PI / 180

        'Incremento del ángulo eje neutro- profundidad  para control de convergencia iterativa de los datos de entrada
        fCondicion_Iterativa_Tita_Anterior = Angulo_Anterior
        ' Target direction of the moment vector, (90 - fLambda) degrees; e.g. fLambda = 30 gives
        ' π/3 ≈ 1.0472, and fLambda = 0 gives 0 directly.
        If fLambda = 0 Then
            Angulo_Mux_Mn = 0
        Else
            Angulo_Mux_Mn = (90 - fLambda) * PI / 180
        End If

        'Ángulo del nuevo eje neutro y en el eje coordenado:
        Delta_Angulo = 0.15707963267948966
        ' A negative first step makes the first trial angle larger by Delta_Angulo, e.g. -0.5236 +
        ' 0.1571 = -0.3665.
        Incremento_Tita = -Delta_Angulo

        ' The call at the starting angle provides the previous residual that the first secant step
        ' needs.
        Select Case iTipoSeccion
            Case CON_O_RECTANGULAR
                Seccion_Rectangular_Resistencia_Oblicua(Angulo_Anterior, f_Epsilon_c, f_Epsilon_s)
            Case CON_O_CIRCULAR
                Seccion_Circular_Resistencia(Angulo_Anterior, f_Epsilon_c, f_Epsilon_s)
        End Select

        'Determinación del ángulo del vector solicitación
        '-------------------------------------------
        If mf_MnY = 0 Then
            Angulo_Momento = 0
        Else
            ' Unlike the verification method, the moment ratio is not scaled by the section sides
            ' here.
            Angulo_Momento = Math.Atan(mf_MnX / mf_MnY)
        End If

        fCondicion_Iterativa_Angulo_Anterior = Angulo_Mux_Mn - Angulo_Momento
        Angulo_Anterior = fCondicion_Iterativa_Tita_Anterior
        fCondicion_Iterativa_Tita_Anterior = fCondicion_Iterativa_Tita_Anterior - Incremento_Tita

        'Enmascara fCondicion_Iterativa_Tita_Anterior
        If fCondicion_Iterativa_Tita_Anterior > 0 Then
            ' The trial angle is clamped to the range -π/2 to 0, the same range the verification
            ' method uses.
            fCondicion_Iterativa_Tita_Anterior = 0
        End If

        If fCondicion_Iterativa_Tita_Anterior < -Limite_Superior Then
            fCondicion_Iterativa_Tita_Anterior = -Limite_Superior
        End If

        bPasoControl = False
        ' At most 100 trials; each one calls the section at the current angle and compares the
        ' resulting moment direction with the target.
        For iIter = 0 To 99
            Select Case iTipoSeccion
                Case CON_O_RECTANGULAR
                    Seccion_Rectangular_Resistencia_Oblicua(fCondicion_Iterativa_Tita_Anterior, f_Epsilon_c, f_Epsilon_s)
                Case CON_O_CIRCULAR
                    Seccion_Circular_Resistencia(fCondicion_Iterativa_Tita_Anterior, f_Epsilon_c, f_Epsilon_s)
            End Select

            If mf_MnY = 0 Then
                Angulo_Momento = 0
            Else
                Angulo_Momento = Math.Atan(mf_MnX / mf_MnY)
            End If

            fCondicion_Iterativa_Angulo = Angulo_Mux_Mn - Angulo_Momento
            If Math.Abs(fCondicion_Iterativa_Angulo) < Delta_Tita Then
                bPasoControl = True
                Exit For
            Else
                If fCondicion_Iterativa_Angulo_Anterior <> fCondicion_Iterativa_Angulo Then
                    ' Secant step from the previous and current angles and residuals, capped at
                    ' Delta_Angulo with its sign kept.
                    Incremento_Tita = ((Angulo_Anterior - fCondicion_Iterativa_Tita_Anterior) / (fCondicion_Iterativa_Angulo_Anterior - fCondicion_Iterativa_Angulo)) * fCondicion_Iterativa_Angulo
                    If Math.Abs(Incremento_Tita) > Delta_Angulo Then
                        Incremento_Tita = Delta_Angulo * Math.Sign(Incremento_Tita)
                    End If
                Else
                    ' Equal residuals would divide by zero, so the full cap is used in the
                    ' previous step's direction.
                    Incremento_Tita = Delta_Angulo * Math.Sign(Incremento_Tita)
                End If

            End If

            ' Shifting after an unconverged step, so that the next secant uses this step as its
            ' previous point.
            Angulo_Anterior = fCondicion_Iterativa_Tita_Anterior
            fCondicion_Iterativa_Tita_Anterior = fCondicion_Iterativa_Tita_Anterior - Incremento_Tita
            fCondicion_Iterativa_Angulo_Anterior = fCondicion_Iterativa_Angulo
            'Enmascara fCondicion_Iterativa_Tita_Anterior
            If fCondicion_Iterativa_Tita_Anterior > 0 Then
                fCondicion_Iterativa_Tita_Anterior = 0
            End If

            If fCondicion_Iterativa_Tita_Anterior < -Limite_Superior Then
                fCondicion_Iterativa_Tita_Anterior = -Limite_Superior
            End If
        Next iIter

        If bPasoControl Then
            'Hay convergencia y continúa con el ángulo de inclinación del eje neutro
            mb_ConvergenciaOK = True
            ' The converged angle is the last trial, because Exit For leaves before the shift.
            mf_Eje_Neutro_Angulo = fCondicion_Iterativa_Tita_Anterior
            Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante = True
        Else
            mb_ConvergenciaOK = False
            Diagrama_Interaccion_Oblicua_Diagrama_Lambda_Constante = False
        End If

    End Function
    ''' <summary>
    ''' For a fixed neutral-axis angle fTita in degrees, finds the depth ratio at which the axial
    ''' resistance equals fPu. The resistance is Fi-scaled unless bNominal is set. The capped secant
    ''' on depth follows the same strain cases and tension rules as the verification method. For
    ''' circular sections it also chooses mi_Barra_Mas_Traccionada, which changes shared state.
    ''' </summary>
    Public Function Diagrama_Interaccion_Oblicua_Pu_Fijo(iTipoSeccion As Integer, fTita As Double, fPu As Double, bNominal As Boolean) As Boolean

        'Inicializa las variables de los puntos del diagrama de dominio de resistencia
        Const PI As Double = Math.PI

        Dim iIter As Integer
        Dim Limite_Superior As Double = PI / 2
        Dim fTita_Rad As Double
        Dim Pu As Double
        Dim Sigma As Double
        Dim Tol_Biseccion As Double
        Dim Delta_Angulo As Double
        Dim Delta_Psi As Double
        Dim fAngulo_Incremento_Anterior As Double
        Dim fDistanciaEjeNeutroBordeTraccionado As Double
        Dim bPasoControl As Boolean

        Dim fPn As Double
        Dim fPn_Actual As Double
        Dim fPn_Anterior As Double
        Dim fCondicion_Iterativa_Pu As Double
        Dim fCondicion_Iterativa_Pu_Anterior As Double
        Dim fRadio_Barra As Double
        Dim fLongitudTransversalSeccion As Double
        Dim fLongitudTransversalProyectadaBarraMasTraccionada As Double
        Dim fDistanciaBordeMasComprimido_Tita As Double

        ' Half of mf_Diametro for the current layout; the circular bar search uses it as the
        ' offset of the reference line.
        fRadio_Barra = mf_Diametro(mi_Armadura_Actual) / 2

        'Tita inicial
        fTita_Rad = fTita * PI / 180

        ' Same Sigma as in the verification method, e.g. mf_Epsilon_s_Max = 0.005 gives 0.375.
        Sigma = 0.003 / (0.003 + mf_Epsilon_s_Max)         'Coeficiente de comprensión del bloque de compresiones
        'Pu dado
        Pu = fPu

        'NOTA: El valor de Pu debe ser Fi*Pn siempre, si bCargaFuera es TRUE, entonces Pu = Fi*Pn, sino el valor de Pu ya debe estar entrando con FI*Pn
        If Pu = 0 Then 'Caso especial de flexión pura excentricidad no admitida por la norma se toma de tres a cuatro veces la menor dimensión de la sección
            Tol_Biseccion = 0.0001
        Else
            ' Relative tolerance on the axial force; e.g. Pu = 500 allows a miss of 0.05.
            Tol_Biseccion = 0.0001 * Math.Abs(Pu)
        End If

        ' Despite its name, this caps the depth-ratio step here, and it is halved on stalls.
        Delta_Angulo = 0.1

        'Determinación de la longitud transversal de la sección
        Select Case iTipoSeccion
            Case CON_O_RECTANGULAR
                ' Same projected section length and most-tensioned-bar offset as in the
                ' verification method, at the fixed angle.
                fLongitudTransversalSeccion = mf_Lado_X(mi_Armadura_Actual) * Math.Abs(Math.Sin(fTita_Rad)) + mf_Lado_Y(mi_Armadura_Actual) * Math.Cos(fTita_Rad)
                fLongitudTransversalProyectadaBarraMasTraccionada = (mf_Lado_X(mi_Armadura_Actual) / 2 - mf_Barra_X(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)) * Math.Abs(Math.Sin(fTita_Rad)) + (mf_Lado_Y(mi_Armadura_Actual) / 2 - mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)) * Math.Cos(fTita_Rad)
            Case CON_O_CIRCULAR
                ' A circle has the same width in every direction, so only the most tensioned bar
                ' depends on the angle.
                fLongitudTransversalSeccion = mf_Diametro(mi_Armadura_Actual)
                ' The very low start lets the first bar's distance replace it; every larger
                ' distance then updates the bar index.
                fLongitudTransversalProyectadaBarraMasTraccionada = -99999
                If fTita_Rad <> -Limite_Superior Then
                    For iIter = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
                        ' Distance of each bar from the line y = tan(θ)·x + r / cos(θ), with r the
                        ' half diameter; the largest distance picks the bar.
                        fDistanciaBordeMasComprimido_Tita = Math.Abs(Math.Tan(fTita_Rad) * mf_Barra_X(iIter, mi_Armadura_Actual) - mf_Barra_Y(iIter, mi_Armadura_Actual) + fRadio_Barra / Math.Cos(fTita_Rad)) / Math.Sqrt(Math.Tan(fTita_Rad) ^ 2 + 1)
                        If fLongitudTransversalProyectadaBarraMasTraccionada < fDistanciaBordeMasComprimido_Tita Then
                            fLongitudTransversalProyectadaBarraMasTraccionada = fDistanciaBordeMasComprimido_Tita
                            mi_Barra_Mas_Traccionada = iIter
                        End If
                    Next
                Else
                    For iIter = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
                        ' At -π/2 the tangent and cosine forms break down, so the distance becomes
                        ' r minus the bar's X coordinate.
                        fDistanciaBordeMasComprimido_Tita = fRadio_Barra - mf_Barra_X(iIter, mi_Armadura_Actual)
                        If fLongitudTransversalProyectadaBarraMasTraccionada < fDistanciaBordeMasComprimido_Tita Then
                            fLongitudTransversalProyectadaBarraMasTraccionada = fDistanciaBordeMasComprimido_Tita
                            mi_Barra_Mas_Traccionada = iIter
                        End If
                    Next
                End If

        End Select

        'Paso 1: Busca el estado de las deformaciones en las barras por iteraciones dentro del eje neutro

        If fPu > 0 Then
            ' Starting points follow the verification method: fAngulo_Incremento_Anterior holds
            ' the previous depth ratio and fDistanciaEjeNeutroBordeTraccionado the current trial.
            Delta_Psi = Delta_Angulo

            If fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion > 0.5 Then
                fAngulo_Incremento_Anterior = 0.5
                fDistanciaEjeNeutroBordeTraccionado = fAngulo_Incremento_Anterior + Delta_Psi
            Else
                fAngulo_Incremento_Anterior = 0.5 * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion
                fDistanciaEjeNeutroBordeTraccionado = 1.2 * fAngulo_Incremento_Anterior
            End If

            mf_Epsilon_c = -0.003
            mf_Epsilon_s = -0.003 * (fAngulo_Incremento_Anterior - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion) / fAngulo_Incremento_Anterior

        Else
            If fPu = 0 Then
                Delta_Psi = Delta_Angulo

                If fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion > 0.5 Then
                    fAngulo_Incremento_Anterior = 0.5
                    fDistanciaEjeNeutroBordeTraccionado = fAngulo_Incremento_Anterior + Delta_Psi
                Else
                    fAngulo_Incremento_Anterior = Sigma * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion
                    fDistanciaEjeNeutroBordeTraccionado = 0.5 * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion
                End If

                mf_Epsilon_c = -0.003
                mf_Epsilon_s = -0.003 * (fAngulo_Incremento_Anterior - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion) / fAngulo_Incremento_Anterior
            Else
                Delta_Psi = Delta_Angulo
                ' Negative load: the trial starts one step below the Sigma boundary, toward
                ' tension.
                fAngulo_Incremento_Anterior = Sigma * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion
                fDistanciaEjeNeutroBordeTraccionado = fAngulo_Incremento_Anterior - Delta_Psi
                mf_Epsilon_c = -0.003
                mf_Epsilon_s = -0.003 * (fAngulo_Incremento_Anterior - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion) / fAngulo_Incremento_Anterior
            End If
        End If

        ' Call at the previous point, which gives the first residual for the secant.
        Select Case iTipoSeccion
            Case CON_O_RECTANGULAR
                Seccion_Rectangular_Resistencia_Oblicua(fTita_Rad, mf_Epsilon_c, mf_Epsilon_s)
            Case CON_O_CIRCULAR
                Seccion_Circular_Resistencia(fTita_Rad, mf_Epsilon_c, mf_Epsilon_s)
        End Select

        ' IIf evaluates to Object; with Option Strict Off it is converted at run time, giving Pn
        ' alone when bNominal is set and mf_Fi × Pn otherwise.
        fPn = IIf(bNominal, 1, mf_Fi) * mf_Pn
        fPn_Anterior = fPn

        ' Residual at the previous point, so the first secant step has two values to pair.
        fCondicion_Iterativa_Pu_Anterior = Pu - fPn

        bPasoControl = False
        For iIter = 0 To 99
            ' Same four strain cases as in the verification method, keyed on the current depth
            ' ratio.
            Select Case fDistanciaEjeNeutroBordeTraccionado
                Case Is < 0
                    'Todas las barras traccionadas
                    mf_Epsilon_s = mf_Epsilon_s_Max
                    mf_Epsilon_c = (-fDistanciaEjeNeutroBordeTraccionado * mf_Epsilon_s)
                Case Is <= Sigma * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion
                    'Borde más comprimidos menor al factor Sigma, existe Epsilon_c
                    mf_Epsilon_s = mf_Epsilon_s_Max
                    mf_Epsilon_c = (-fDistanciaEjeNeutroBordeTraccionado * mf_Epsilon_s / (fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion - fDistanciaEjeNeutroBordeTraccionado))
                Case Is < 1
                    'El eje neutro está dentro de la sección
                    mf_Epsilon_c = -0.003
                    mf_Epsilon_s = -0.003 * (fDistanciaEjeNeutroBordeTraccionado - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion) / fDistanciaEjeNeutroBordeTraccionado
                Case Else
                    'toda la sección está comprimida
                    mf_Epsilon_c = -0.003
                    mf_Epsilon_s = -0.003 * (1 - fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion) - 0.003 * (fDistanciaEjeNeutroBordeTraccionado - 1) * fLongitudTransversalProyectadaBarraMasTraccionada / fLongitudTransversalSeccion
                    mf_Epsilon_c1 = -0.003 * (fDistanciaEjeNeutroBordeTraccionado - 1)
            End Select

            'Cálculo del valor diagrama de interacción con la excentricidad constante (incluye el Phi y los coeficientes de seguridad CIRSOC)
            Select Case iTipoSeccion
                Case CON_O_RECTANGULAR
                    Seccion_Rectangular_Resistencia_Oblicua(fTita_Rad, mf_Epsilon_c, mf_Epsilon_s)
                Case CON_O_CIRCULAR
                    Seccion_Circular_Resistencia(fTita_Rad, mf_Epsilon_c, mf_Epsilon_s)
            End Select

            fPn = IIf(bNominal, 1, mf_Fi) * mf_Pn
            fPn_Actual = fPn
            ' Converged when the axial force misses fPu by less than Tol_Biseccion.
            fCondicion_Iterativa_Pu = Pu - fPn
            If Math.Abs(fCondicion_Iterativa_Pu) < Tol_Biseccion Then
                bPasoControl = True
                Exit For
            Else


                ' Zero or compressive load: secant on the depth ratio, capped at Delta_Angulo,
                ' with equal residuals keeping the previous direction.
                If fPu >= 0 Then 'caso cargas positivas
                    If fCondicion_Iterativa_Pu_Anterior <> fCondicion_Iterativa_Pu Then
                        Delta_Psi = ((fAngulo_Incremento_Anterior - fDistanciaEjeNeutroBordeTraccionado) / (fCondicion_Iterativa_Pu_Anterior - fCondicion_Iterativa_Pu)) * fCondicion_Iterativa_Pu
                        If Math.Abs(Delta_Psi) > Delta_Angulo Then
                            Delta_Psi = Delta_Angulo * Math.Sign(Delta_Psi)
                        End If
                    Else
                        Delta_Psi = Delta_Angulo * Math.Sign(Delta_Psi)
                    End If
                Else 'cargas negativas
                    ' Tensile load uses the same rules as the verification method: a fixed step
                    ' while Pn stays positive, a 1.2 × |ratio| jump when Pn does not change, and a
                    ' repeat of the last step when Pn turns negative.
                    If fPn_Anterior > 0 And fPn_Actual > 0 Then 'caso de cargas negativas que traccionan más grandes
                        Delta_Psi = Delta_Angulo
                    Else
                        If fPn_Anterior = fPn_Actual Then 'acota cuando cambia de signo la carga axial o es cero
                            Delta_Psi = -Math.Abs(1.2 * fDistanciaEjeNeutroBordeTraccionado)
                        Else
                            If fPn_Anterior > 0 And fPn_Actual < 0 Then 'cambio una tracción a una compresión, entonces tita_anterior= 1-tita
                                Delta_Psi = fAngulo_Incremento_Anterior - fDistanciaEjeNeutroBordeTraccionado
                            Else
                                If fCondicion_Iterativa_Pu_Anterior <> fCondicion_Iterativa_Pu Then
                                    Delta_Psi = ((fAngulo_Incremento_Anterior - fDistanciaEjeNeutroBordeTraccionado) / (fCondicion_Iterativa_Pu_Anterior - fCondicion_Iterativa_Pu)) * fCondicion_Iterativa_Pu
                                    If Math.Abs(Delta_Psi) > Delta_Angulo Then
                                        Delta_Psi = Delta_Angulo * Math.Sign(Delta_Psi)
                                    End If
                                Else
                                    Delta_Psi = Delta_Angulo * Math.Sign(Delta_Psi)
                                End If
                            End If
                        End If
                    End If
                End If

                ' The same stall guard as before: a step that would land back on the previous
                ' point is halved, and so is the cap.
                If fDistanciaEjeNeutroBordeTraccionado - Delta_Psi = fAngulo_Incremento_Anterior Then
                    Delta_Psi = Delta_Psi / 2
                    Delta_Angulo = Delta_Angulo / 2
                End If

                ' The current point becomes the previous one before the move, so the next secant
                ' uses this step.
                fAngulo_Incremento_Anterior = fDistanciaEjeNeutroBordeTraccionado
                fCondicion_Iterativa_Pu_Anterior = fCondicion_Iterativa_Pu
                fPn_Anterior = fPn_Actual
                fDistanciaEjeNeutroBordeTraccionado = fDistanciaEjeNeutroBordeTraccionado - Delta_Psi

                ' Clamped to -1 and 2, the same bounds as in the verification method.
                If fDistanciaEjeNeutroBordeTraccionado < -1 Then
                    fDistanciaEjeNeutroBordeTraccionado = -1
                    'Gira toda la sección
                Else
                    If fDistanciaEjeNeutroBordeTraccionado > 2 Then
                        fDistanciaEjeNeutroBordeTraccionado = 2
                        'Gira toda la sección
                    End If
                End If

            End If

        Next iIter

        If bPasoControl Then
            'Hay convergencia y continúa con el ángulo de inclinación del eje neutro
            mb_ConvergenciaOK = True
            ' The fixed input angle, converted to radians, is stored as the result; the depth
            ' ratio that was found is not stored here.
            mf_Eje_Neutro_Angulo = fTita_Rad
            Diagrama_Interaccion_Oblicua_Pu_Fijo = True
        Else
            mb_ConvergenciaOK = False
            Diagrama_Interaccion_Oblicua_Pu_Fijo = False
        End If

    End Function

End Class
