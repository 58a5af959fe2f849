' Sizes a reinforced column section against buckling and shows the result on the form. Axial loads
' from every load state are scanned for their extremes, and the calculation stops early if no
' state compresses the section or if k·lu/r exceeds 100 on an enabled axis. A layout library is
' then built in mcCalcula_P and searched upward from the smallest admissible layout. The search
' runs for the compressed states and, when tension states exist, again with a second library; the
' two results are compared by bar area and safety coefficient. The governing state is evaluated
' once more, and its results are copied into form fields and combo boxes.
Imports System.Math

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Declaraciones Pandeo"

    ' Declaraciones pandeo
    '======================

#End Region

#Region "Controles Pandeo"

#End Region

#Region "Pandeo"

    ''' <summary>
    ''' Returns False when the calculation aborts (no compression, too slender, or library build
    ''' failed) and True otherwise, including when no layout satisfies all states. In that case the
    ''' largest layout is shown after a warning. Each library build must come before the
    ''' smallest-layout query and the search that use it.
    ''' </summary>
    Private Function Pandeo_Calculo_P() As Boolean

        Dim lEstado As Integer
        Dim bEncontrada As Boolean
        Dim fPguUpwardComp, fPguDownwardComp As Double
        Dim iArmaduraMenorDimensionComp As Integer
        Dim fCoefSeguridadCompresionComp, fCoefSeguridadTraccion2Comp As Double

        'Flexión Compuesta; el cálculo se verifica para las cargas de calculo Pu/gamma mayores que cero

        mbHayElementosComprimidos_P = False
        mbHayElementosTraccionados_P = False

        ' Both extremes start at the Double default 0. Example: Pu = 800, 1200, −300 gives
        ' fPguUpwardComp = 1200 and fPguDownwardComp = −300, which become 1.2 and −0.3 after the
        ' later division by 1000.
        For lEstado = 0 To UBound(gsEstado_P)
            If gfPu_P(lEstado) > 0 Then
                mbHayElementosComprimidos_P = True
                If gfPu_P(lEstado) > fPguUpwardComp Then fPguUpwardComp = gfPu_P(lEstado)
            ElseIf gfPu_P(lEstado) <= 0 Then
                ' A state with Pu exactly 0 counts as tensioned, so it triggers the second search.
                mbHayElementosTraccionados_P = True
                If gfPu_P(lEstado) < fPguDownwardComp Then fPguDownwardComp = gfPu_P(lEstado)
            End If
        Next

        ' Without a positive Pu, the buckling search below has no state to check.
        If mbHayElementosComprimidos_P = False Then
            MsgBox("No se han encontrado casos de compresión, se recomienda ir a Flexión compuesta Oblicua", vbInformation, "Atención")
            Return False
        End If

        'EjeX
        If gbPandeoEjeX Then
            ' The effective length factor follows the sway flag. Example: k = 1.2, lu = 3.0, r =
            ' 0.0289 gives 124.6, which exceeds 100 and aborts the calculation.
            mcCalcula_P.LambdaX = IIf(gbPandeoSwayX, gfPandeoKxs, gfPandeoKxns) * gfPandeoLux / mcCalcula_P.RadioGiroX
            If mcCalcula_P.LambdaX > 100 Then
                ' The bold blue heading followed by black detail text is written through
                ' SelectedText, so it is appended at the current caret of the rich text box.
                rtfPandeoX.SelectionFont = New Font("TimesNewRoman", 9, FontStyle.Bold)
                rtfPandeoX.SelectionColor = Color.Blue
                rtfPandeoX.SelectedText = "Pandeo alrededor del eje x" & vbCrLf & vbCrLf

                rtfPandeoX.SelectionFont = New Font("TimesNewRoman", 9)
                rtfPandeoX.SelectionColor = Color.Black

                rtfPandeoX.SelectedText = "r=" & Format(Math.Round(mcCalcula_P.RadioGiroX, 4), "0.####") & " m  k=" & Format(Math.Round(IIf(gbPandeoSwayX, gfPandeoKxs, gfPandeoKxns), 3), "0.###")
                rtfPandeoX.SelectedText = "  lu=" & Format(Math.Round(gfPandeoLux, 3), "0.###") & " m"
                rtfPandeoX.SelectedText = vbCrLf + "k lu / r = " & Format(Math.Round(mcCalcula_P.LambdaX, 1), "0.#") & " > 100"
                pnlComentarios_P.Visible = True
                MsgBox("La columna es muy esbelta para el pandeo alrededor del eje X de acuerdo al Art. 10.11.5. por lo que deberá hacerse un análisis de 2do orden para dimensionar este elemento o aumentar las dimensiones", vbCritical, "Atención")
                Return False
            End If
            ' An axis is checked later only when its slenderness is enabled and does not exceed
            ' 100.
            mcCalcula_P.VerificarPandeoX = True
        Else
            mcCalcula_P.VerificarPandeoX = False
        End If

        If gbPandeoEjeY Then
            mcCalcula_P.LambdaY = IIf(gbPandeoSwayY, gfPandeoKys, gfPandeoKyns) * gfPandeoLuy / mcCalcula_P.RadioGiroY
            If mcCalcula_P.LambdaY > 100 Then
                rtfPandeoY.SelectionFont = New Font("TimesNewRoman", 9, FontStyle.Bold)
                rtfPandeoY.SelectionColor = Color.Blue
                rtfPandeoY.SelectedText = "Pandeo alrededor del eje Y" & vbCrLf & vbCrLf

                rtfPandeoY.SelectionFont = New Font("TimesNewRoman", 9)
                rtfPandeoY.SelectionColor = Color.Black
                rtfPandeoY.SelectedText = "r=" & Format(Math.Round(mcCalcula_P.RadioGiroY, 4), "0.####") & " m  k=" & Format(Math.Round(IIf(gbPandeoSwayY, gfPandeoKys, gfPandeoKyns), 3), "0.###")
                rtfPandeoY.SelectedText = "  lu=" & Format(Math.Round(gfPandeoLuy, 3), "0.###") & " m"
                rtfPandeoY.SelectedText = vbCrLf + "k lu / r = " & Format(Math.Round(mcCalcula_P.LambdaY, 1), "0.#") & " > 100"
                pnlComentarios_P.Visible = True
                MsgBox("La columna es muy esbelta para el pandeo alrededor del eje Y de acuerdo al Art. 10.11.5. por lo que deberá hacerse un análisis de 2do orden para dimensionar este elemento o aumentar las dimensiones", vbCritical, "Atención")
                Return False
            End If
            mcCalcula_P.VerificarPandeoY = True
        Else
            mcCalcula_P.VerificarPandeoY = False
        End If

        ' Lengths, sway flags and both k values are passed on so that later calls to
        ' Pandeo_Calculo use this input.
        mcCalcula_P.Lux = gfPandeoLux
        mcCalcula_P.Luy = gfPandeoLuy
        mcCalcula_P.SwayX = gbPandeoSwayX
        mcCalcula_P.SwayY = gbPandeoSwayY
        mcCalcula_P.Kxns = gfPandeoKxns
        mcCalcula_P.Kxs = gfPandeoKxs
        mcCalcula_P.Kyns = gfPandeoKyns
        mcCalcula_P.Kys = gfPandeoKys

        ' The sentinels matter when the tension search is skipped. The compression coefficient is
        ' overwritten at the next step, but the tension one stays huge and its area stays 0, so
        ' the comparison below always keeps the compression result.
        fCoefSeguridadCompresionComp = 999999999999999.0
        fCoefSeguridadTraccion2Comp = 999999999999999.0

        ' A value of −1 means no state or layout has been retained yet. This is what triggers the
        ' fallback to the largest-compression state.
        miEstadoMasDesfavorable_P = -1
        miArmaduraElegida_P = -1

        mbHayCargaCriticaXSuperada = False
        mbHayCargaCriticaYSuperada = False

        ' With a reduced effective area the floor is 0.005, otherwise CON_COLUMNAS_CUANTIA_MINIMA.
        ' Example: a user ratio of 0.004 with reduced area becomes 0.005, while 0.012 stays 0.012.
        If mbArmaduraMinima = True Then
            If mbAreaEfectivaReducida = True Then
                mcCalcula_P.Columnas_Cuantia_Minima_Usuario = Math.Max(0.005, mf_Columnas_Cuantia_Minima_Usuario)
            Else
                mcCalcula_P.Columnas_Cuantia_Minima_Usuario = Math.Max(CON_COLUMNAS_CUANTIA_MINIMA, mf_Columnas_Cuantia_Minima_Usuario)
            End If
        Else
            mcCalcula_P.Columnas_Cuantia_Minima_Usuario = mf_Columnas_Cuantia_Minima_Usuario
        End If

        ' If the library cannot be built, focus moves to the dimension box of the section type and
        ' the calculation aborts.
        Select Case miTipoSeccion_P
            Case CON_P_RECTANGULAR
                If mcCalcula_P.Seccion_Rectangular_Biblioteca_Armaduras(mbAreaEfectivaReducida) Then
                    ' The extreme loads, scaled by 1/1000, select the index at which the upward
                    ' search starts.
                    iArmaduraMenorDimensionComp = mcCalcula_P.Seccion_Rectangular_Menor_Armadura(fPguUpwardComp / 1000, fPguDownwardComp / 1000)
                Else
                    txtDx_P.Focus()
                    Return False
                End If

            Case CON_P_CIRCULAR
                If mcCalcula_P.Seccion_Circular_Biblioteca_Armaduras(mbAreaEfectivaReducida) Then
                    iArmaduraMenorDimensionComp = mcCalcula_P.Seccion_Circular_Menor_Armadura(fPguUpwardComp / 1000, fPguDownwardComp / 1000)
                Else
                    txtD_P.Focus()
                    Return False
                End If
        End Select

        ' The search stores the chosen layout and governing state in miArmaduraElegida_P and
        ' miEstadoMasDesfavorable_P. These are saved in the Comp locals before the tension search
        ' overwrites them.
        bEncontrada = Pandeo_Calculo_Verificacion_Compresion(iArmaduraMenorDimensionComp)

        Dim lEstadoMasDesfavorableComp, iArmaduraElegidaComp As Integer
        Dim lEstadoMasDesfavorableTracc, iArmaduraElegidaTracc As Integer
        Dim fAreaCompresionComp, fAreaTraccionComp As Double

        fCoefSeguridadCompresionComp = mcCalcula_P.CoeficienteSeguridad
        lEstadoMasDesfavorableComp = miEstadoMasDesfavorable_P
        iArmaduraElegidaComp = miArmaduraElegida_P
        ' The bar area of the chosen layout is the first criterion when comparing against the
        ' tension result.
        fAreaCompresionComp = mcCalcula_P.Seccion_Area_Barras(miArmaduraElegida_P)

        ' The tension search runs only when the compression search found a layout.
        If mbHayElementosTraccionados_P = True Then
            If bEncontrada Then

                'Biblioteca de armaduras de traccion mínimas entre el estado M M y el M m

                If mbArmaduraMinima = True Then
                    ' Here the minimum ratio is the larger of the user value and
                    ' ArmaduraMinimaFlexion divided by AreaSeccion, with no fixed floor. The
                    ' library is then built with the reduced-area flag forced to False.
                    mcCalcula_P.Columnas_Cuantia_Minima_Usuario = Math.Max(mf_Columnas_Cuantia_Minima_Usuario, mcCalcula_P.ArmaduraMinimaFlexion / mcCalcula_P.AreaSeccion)
                Else
                    mcCalcula_P.Columnas_Cuantia_Minima_Usuario = mf_Columnas_Cuantia_Minima_Usuario
                End If
                Select Case miTipoSeccion_P
                    Case CON_P_RECTANGULAR
                        If mcCalcula_P.Seccion_Rectangular_Biblioteca_Armaduras(False) = True Then
                            iArmaduraMenorDimensionComp = mcCalcula_P.Seccion_Rectangular_Menor_Armadura(fPguUpwardComp / 1000, fPguDownwardComp / 1000)
                        Else
                            txtDx_P.Focus()
                            Return False
                        End If

                    Case CON_P_CIRCULAR
                        If mcCalcula_P.Seccion_Circular_Biblioteca_Armaduras(False) = True Then
                            iArmaduraMenorDimensionComp = mcCalcula_P.Seccion_Circular_Menor_Armadura(fPguUpwardComp / 1000, fPguDownwardComp / 1000)
                        Else
                            txtD_P.Focus()
                            Return False
                        End If

                End Select

                ' The tension check starts from the smallest layout of this second library and
                ' leaves its result in the same module fields and mcCalcula_P.
                bEncontrada = Pandeo_Calculo_Verificacion_Traccion(iArmaduraMenorDimensionComp)

                fCoefSeguridadTraccion2Comp = mcCalcula_P.CoeficienteSeguridad
                lEstadoMasDesfavorableTracc = miEstadoMasDesfavorable_P
                iArmaduraElegidaTracc = miArmaduraElegida_P
                fAreaTraccionComp = mcCalcula_P.Seccion_Area_Barras(miArmaduraElegida_P)

            End If
        End If

        If mbHayElementosTraccionados_P = True Then
            ' The larger bar area governs. On equal areas, the lower compression coefficient, or a
            ' tie, keeps the compression result. Example: areas 12 and 15 select the tension
            ' layout; areas 12 and 12 with coefficients 1.1 and 1.3 keep compression.
            If fAreaCompresionComp = fAreaTraccionComp Then
                If fCoefSeguridadCompresionComp <= fCoefSeguridadTraccion2Comp Then
                    miEstadoMasDesfavorable_P = lEstadoMasDesfavorableComp
                    miArmaduraElegida_P = iArmaduraElegidaComp
                Else
                    miEstadoMasDesfavorable_P = lEstadoMasDesfavorableTracc
                    miArmaduraElegida_P = iArmaduraElegidaTracc
                End If
            ElseIf fAreaCompresionComp > fAreaTraccionComp Then
                miEstadoMasDesfavorable_P = lEstadoMasDesfavorableComp
                miArmaduraElegida_P = iArmaduraElegidaComp
            Else
                miEstadoMasDesfavorable_P = lEstadoMasDesfavorableTracc
                miArmaduraElegida_P = iArmaduraElegidaTracc
            End If
        Else
            miEstadoMasDesfavorable_P = lEstadoMasDesfavorableComp
            miArmaduraElegida_P = iArmaduraElegidaComp
        End If

        ' This makes the chosen index current in mcCalcula_P before any rebuild or final
        ' evaluation.
        mcCalcula_P.Armadura_Actual = miArmaduraElegida_P

        If mbHayElementosTraccionados_P = True Then

            ' Same condition under which compression won above. The tension step replaced the
            ' library in mcCalcula_P, so the compression library is rebuilt with the original
            ' minimum ratio. The form fields are then copied again so the chosen index refers to
            ' compression layouts.
            If (fAreaCompresionComp = fAreaTraccionComp AndAlso fCoefSeguridadCompresionComp <= fCoefSeguridadTraccion2Comp) OrElse fAreaCompresionComp > fAreaTraccionComp Then

                'Biblioteca de armaduras entre el estado compresión dominante y flexión pura

                If mbArmaduraMinima = True Then
                    If mbAreaEfectivaReducida = True Then
                        mcCalcula_P.Columnas_Cuantia_Minima_Usuario = Math.Max(0.005, mf_Columnas_Cuantia_Minima_Usuario)
                    Else
                        mcCalcula_P.Columnas_Cuantia_Minima_Usuario = Math.Max(CON_COLUMNAS_CUANTIA_MINIMA, mf_Columnas_Cuantia_Minima_Usuario)
                    End If
                Else
                    mcCalcula_P.Columnas_Cuantia_Minima_Usuario = mf_Columnas_Cuantia_Minima_Usuario
                End If

                Select Case miTipoSeccion_P
                    Case CON_P_RECTANGULAR
                        If mcCalcula_P.Seccion_Rectangular_Biblioteca_Armaduras(mbAreaEfectivaReducida) = False Then
                            txtDx_P.Focus()
                            Return False
                        End If
                    Case CON_P_CIRCULAR
                        If mcCalcula_P.Seccion_Circular_Biblioteca_Armaduras(mbAreaEfectivaReducida) = False Then
                            txtD_P.Focus()
                            Return False
                        End If
                End Select

                ' These form fields are indexed by layout number and are read later when filling
                ' the combo boxes.
                mf_Lado_X = mcCalcula_P.Lado_X
                mf_Lado_Y = mcCalcula_P.Lado_Y
                mf_Lado_X_Real = mcCalcula_P.Lado_X_Real
                mf_Lado_Y_Real = mcCalcula_P.Lado_Y_Real
                mf_Diametro = mcCalcula_P.Diametro
                mf_Diametro_Real = mcCalcula_P.Diametro_Real
                mf_Barra_X = mcCalcula_P.Barra_X
                mf_Barra_Y = mcCalcula_P.Barra_Y
                mf_Barra_X_Real = mcCalcula_P.Barra_X_Real
                mf_Barra_Y_Real = mcCalcula_P.Barra_Y_Real
                mf_Barra_Area = mcCalcula_P.Barra_Area

                mf_Area_Total_Barras = mcCalcula_P.Seccion_Area_Barras
                mf_Seccion_Cuantia = mcCalcula_P.Seccion_Cuantia
                mf_Barras_IX = mcCalcula_P.Barras_IX
                mf_Barras_IY = mcCalcula_P.Barras_IY
                mi_Barras_Cantidad_X = mcCalcula_P.Barras_Cantidad_X
                mi_Barras_Cantidad_Y = mcCalcula_P.Barras_Cantidad_Y
                mi_Cantidad_Barras = mcCalcula_P.Barras_Cantidad_Total
                mi_Cantidad_Armaduras = mcCalcula_P.Cantidad_Armaduras

                mi_Barras_Cantidad_Lado_X_Minimo = mcCalcula_P.Barras_Cantidad_Lado_X_Minimo
                mi_Barras_Cantidad_Lado_X_Maximo = mcCalcula_P.Barras_Cantidad_Lado_X_Maximo
                mi_Barras_Cantidad_Lado_Y_Minimo = mcCalcula_P.Barras_Cantidad_Lado_Y_Minimo
                mi_Barras_Cantidad_Lado_Y_Maximo = mcCalcula_P.Barras_Cantidad_Lado_Y_Maximo

                mf_Estribos = mcCalcula_P.Estribos_Diametro

            End If
        End If

        ' Here bEncontrada reflects the last search that ran: the tension one when it executed,
        ' otherwise the compression one.
        If bEncontrada = False Then

            ' When no state was retained by the search, the state with the largest compression is used.
            If miEstadoMasDesfavorable_P < 0 Then
                ' The first state whose Pu equals the maximum compression is used.
                For lEstado = 0 To UBound(gsEstado_P)
                    If gfPu_P(lEstado) = fPguUpwardComp Then
                        miEstadoMasDesfavorable_P = lEstado
                        Exit For
                    End If
                Next
            End If

            ' Pcx and Pcy come from the last evaluation in mcCalcula_P. Only one message is shown,
            ' with X checked first. Example: Pu = 900 gives 0.9, and Pcx = 1.1 gives 0.825; since
            ' 0.9 ≥ 0.825 the X flag is set.
            If gfPu_P(miEstadoMasDesfavorable_P) > 0 _
                AndAlso gfPu_P(miEstadoMasDesfavorable_P) / 1000 >= 0.75 * mcCalcula_P.Pcx Then
                mbHayCargaCriticaXSuperada = True
                MsgBox("Se ha alcanzado o excedido el 75% de la carga crítica de Euler para el pandeo alrededor del eje X, redimensione la sección.", vbCritical, "Atención")
            ElseIf gfPu_P(miEstadoMasDesfavorable_P) > 0 _
                AndAlso gfPu_P(miEstadoMasDesfavorable_P) / 1000 >= 0.75 * mcCalcula_P.Pcy Then
                mbHayCargaCriticaYSuperada = True
                MsgBox("Se ha alcanzado o excedido el 75% de la carga crítica de Euler para el pandeo alrededor del eje Y, redimensione la sección.", vbCritical, "Atención")
            Else
                MsgBox("No hay ninguna sección predefinida que satisfaga todos los estados de cargas." & vbCrLf & _
                "Deberá cambiar las dimensiones de la sección o hacer click en el botón " & "'" & "Armaduras" & "'" & " y generar una nueva biblioteca de armado de columnas." & vbCrLf & vbCrLf & _
                "Se mostrará, como orientación, la sección predefinida de mayor cuantía con alguno de los estados que no verifica.", vbInformation, "Atención")
            End If

            'Armadura mas grande
            miArmaduraElegida_P = mi_Cantidad_Armaduras - 1
            ' The largest layout is made current so the displayed section and results belong to
            ' it.
            mcCalcula_P.Armadura_Actual = miArmaduraElegida_P

        End If

        ' The governing state index must be valid here; every load array is read at this index.
        mcCalcula_P.Pu = gfPu_P(miEstadoMasDesfavorable_P) / 1000

        ' A non-positive governing load means a tension state won. It is checked by the oblique or
        ' circular section routine instead of the buckling routine.
        If mcCalcula_P.Pu <= 0 Then

            ' A value of 0 selects the top-end moments and any other value the bottom-end ones.
            ' Magnitudes are used, so the sign of the moment is dropped.
            If miParteMasDesfavorableTraccion_P = 0 Then
                mcCalcula_P.Mux = Math.Abs(gfMuxTop_P(miEstadoMasDesfavorable_P)) / 1000
                mcCalcula_P.Muy = Math.Abs(gfMuyTop_P(miEstadoMasDesfavorable_P)) / 1000
            Else
                mcCalcula_P.Mux = Math.Abs(gfMuxBottom_P(miEstadoMasDesfavorable_P)) / 1000
                mcCalcula_P.Muy = Math.Abs(gfMuyBottom_P(miEstadoMasDesfavorable_P)) / 1000
            End If

            Select Case miTipoSeccion_P
                Case CON_P_RECTANGULAR
                    mcCalcula_P.Seccion_Rectangular_Verificacion_Oblicua()
                Case CON_P_CIRCULAR
                    mcCalcula_P.Seccion_Circular_Verificacion()
            End Select

        Else
            ' Compressed states get both end moments, the sustained-load ratio and the Cm inputs,
            ' the same inputs the search used.
            mcCalcula_P.MuxTop = gfMuxTop_P(miEstadoMasDesfavorable_P) / 1000
            mcCalcula_P.MuxBottom = gfMuxBottom_P(miEstadoMasDesfavorable_P) / 1000
            mcCalcula_P.MuyTop = gfMuyTop_P(miEstadoMasDesfavorable_P) / 1000
            mcCalcula_P.MuyBottom = gfMuyBottom_P(miEstadoMasDesfavorable_P) / 1000

            mcCalcula_P.BetaD = gfBetaP_P(miEstadoMasDesfavorable_P)

            mcCalcula_P.CmxInput = gfCmx_P(miEstadoMasDesfavorable_P)
            mcCalcula_P.CmyInput = gfCmy_P(miEstadoMasDesfavorable_P)

            mcCalcula_P.Pandeo_Calculo()
        End If

        ' Results are copied only after the final evaluation, so the displayed values belong to
        ' the governing state and the chosen layout.
        mf_c = mcCalcula_P.C
        mf_a = mcCalcula_P.a
        mf_Alfa1 = mcCalcula_P.Alfa1
        mf_Beta1 = mcCalcula_P.Beta1
        mf_fpc = mcCalcula_P.fpc
        mf_fy = mcCalcula_P.fy
        mf_k2 = mcCalcula_P.k2
        mf_fc = mcCalcula_P.fc
        mfEpsilon_s = mcCalcula_P.Epsilon_s
        mfEpsilon_c = mcCalcula_P.Epsilon_c
        mfFi = mcCalcula_P.CoeficienteFi
        mfCoefSeguridadMasDesfavorable_P = mcCalcula_P.CoeficienteSeguridad
        mf_Cc = mcCalcula_P.Cc
        mf_Cs = mcCalcula_P.Cs
        mf_Ts = mcCalcula_P.Ts
        mf_Pn_max = mcCalcula_P.Pn_max
        ' The design maximum is the pure-compression reduction factor times Pn_max.
        mf_Fi_Pn_max = mcCalcula_P.CoeficienteFiCompresionPura * mf_Pn_max
        mf_Pn = mcCalcula_P.Pn
        mf_Mn = mcCalcula_P.Mn

        mi_Barra_Mas_Traccionada = mcCalcula_P.Barra_Mas_Traccionada
        mf_Altura_Util = mcCalcula_P.Altura_Util
        mi_Barras_Diametro_Esquina_Rango = mcCalcula_P.Barras_Diametro_Esquina_Rango

        ' The corner-bar options are filled before the layout-specific combos are set.
        ArmaduraEsquinaLlenar_P()

        Select Case miTipoSeccion_P
            Case CON_P_RECTANGULAR

                ' The side lists are filled from the chosen layout's diameters before their Text
                ' is set to that layout's counts and diameters.
                RectangularLadosLlenar_P(mcCalcula_P.Barras_Diametro_Esquina(miArmaduraElegida_P), _
                mcCalcula_P.Barras_Diametro_X(miArmaduraElegida_P), _
                mcCalcula_P.Barras_Diametro_Y(miArmaduraElegida_P))

                cboEsquinaDiametro_P.Text = Format(mcCalcula_P.Barras_Diametro_Esquina(miArmaduraElegida_P), "")

                lblLadoX_P.Visible = True
                cboLadoXCantidad_P.Visible = True
                cboLadoXDiametro_P.Visible = True
                cboLadoXCantidad_P.Text = Format(mcCalcula_P.Barras_Cantidad_X(miArmaduraElegida_P), "")
                cboLadoXDiametro_P.Text = Format(mcCalcula_P.Barras_Diametro_X(miArmaduraElegida_P), "")

                lblLadoY_P.Visible = True
                cboLadoYCantidad_P.Visible = True
                cboLadoYDiametro_P.Visible = True
                cboLadoYCantidad_P.Text = Format(mcCalcula_P.Barras_Cantidad_Y(miArmaduraElegida_P), "")
                cboLadoYDiametro_P.Text = Format(mcCalcula_P.Barras_Diametro_Y(miArmaduraElegida_P), "")

            Case CON_P_CIRCULAR

                ' A circular section has only corner bars, so the quantity list depends on their
                ' diameter and the side controls are hidden.
                CircularCantidadesLlenar_P(mcCalcula_P.Barras_Diametro_Esquina(miArmaduraElegida_P))

                cboEsquinaDiametro_P.Text = Format(mcCalcula_P.Barras_Diametro_Esquina(miArmaduraElegida_P), "")
                cboEsquinaCantidad_P.Text = mcCalcula_P.Barras_Cantidad_Total(miArmaduraElegida_P)

                lblLadoX_P.Visible = False
                cboLadoXCantidad_P.Visible = False
                cboLadoXDiametro_P.Visible = False
                lblLadoY_P.Visible = False
                cboLadoYCantidad_P.Visible = False
                cboLadoYDiametro_P.Visible = False
        End Select

        ' Results are written only after all section controls show the chosen layout.
        Pandeo_Resultados_P()

        ' This flag is set only on this successful path.
        mbActualizar_P = True

        Return True

    End Function

    ''' <summary>
    ''' Tries layouts from iArmaduraMenor to the last one. For each layout it evaluates
    ''' Pandeo_Calculo for every compressed state and keeps the smallest coefficient magnitude among
    ''' converged states. The first layout whose worst coefficient is at least 1 is accepted and the
    ''' function returns True. Otherwise it returns False and leaves the last index selected. It
    ''' also refreshes the form's layout arrays from mcCalcula_P.
    ''' </summary>
    Private Function Pandeo_Calculo_Verificacion_Compresion(ByVal iArmaduraMenor As Object) As Boolean

        Dim lEstado As Integer
        Dim iArmadura As Object

        ' These copies let the caller read dimensions and bar data by layout index after the
        ' search.
        mf_Lado_X = mcCalcula_P.Lado_X
        mf_Lado_Y = mcCalcula_P.Lado_Y
        mf_Lado_X_Real = mcCalcula_P.Lado_X_Real
        mf_Lado_Y_Real = mcCalcula_P.Lado_Y_Real
        mf_Diametro = mcCalcula_P.Diametro
        mf_Diametro_Real = mcCalcula_P.Diametro_Real
        mf_Barra_X = mcCalcula_P.Barra_X
        mf_Barra_Y = mcCalcula_P.Barra_Y
        mf_Barra_X_Real = mcCalcula_P.Barra_X_Real
        mf_Barra_Y_Real = mcCalcula_P.Barra_Y_Real
        mf_Barra_Area = mcCalcula_P.Barra_Area

        mf_Area_Total_Barras = mcCalcula_P.Seccion_Area_Barras
        mf_Seccion_Cuantia = mcCalcula_P.Seccion_Cuantia
        mf_Barras_IX = mcCalcula_P.Barras_IX
        mf_Barras_IY = mcCalcula_P.Barras_IY
        mi_Barras_Cantidad_X = mcCalcula_P.Barras_Cantidad_X
        mi_Barras_Cantidad_Y = mcCalcula_P.Barras_Cantidad_Y
        mi_Cantidad_Barras = mcCalcula_P.Barras_Cantidad_Total
        mi_Cantidad_Armaduras = mcCalcula_P.Cantidad_Armaduras

        mi_Barras_Cantidad_Lado_X_Minimo = mcCalcula_P.Barras_Cantidad_Lado_X_Minimo
        mi_Barras_Cantidad_Lado_X_Maximo = mcCalcula_P.Barras_Cantidad_Lado_X_Maximo
        mi_Barras_Cantidad_Lado_Y_Minimo = mcCalcula_P.Barras_Cantidad_Lado_Y_Minimo
        mi_Barras_Cantidad_Lado_Y_Maximo = mcCalcula_P.Barras_Cantidad_Lado_Y_Maximo

        mf_Estribos = mcCalcula_P.Estribos_Diametro

        For iArmadura = iArmaduraMenor To mcCalcula_P.Cantidad_Armaduras - 1

            ' Setting the current layout first lets mcCalcula_P evaluate with that layout's bars.
            mcCalcula_P.Armadura_Actual = iArmadura

            ' This sentinel is reset per layout. It survives only when no compressed state
            ' converges.
            mfCoefSeguridadMasDesfavorable_P = 999999999999999

            ' Both rectangular sides and the diameter are assigned; the section routine uses
            ' whichever applies.
            mcCalcula_P.Dx = mf_Lado_X(iArmadura)
            mcCalcula_P.Dy = mf_Lado_Y(iArmadura)
            mcCalcula_P.H = mf_Diametro(iArmadura)

            For lEstado = 0 To UBound(gsEstado_P)
                mcCalcula_P.Pu = gfPu_P(lEstado) / 1000

                ' Tension and zero-load states are skipped here.
                If mcCalcula_P.Pu > 0 Then

                    mcCalcula_P.MuxTop = gfMuxTop_P(lEstado) / 1000
                    mcCalcula_P.MuxBottom = gfMuxBottom_P(lEstado) / 1000
                    mcCalcula_P.MuyTop = gfMuyTop_P(lEstado) / 1000
                    mcCalcula_P.MuyBottom = gfMuyBottom_P(lEstado) / 1000
                    mcCalcula_P.BetaD = gfBetaP_P(lEstado)
                    mcCalcula_P.CmxInput = gfCmx_P(lEstado)
                    mcCalcula_P.CmyInput = gfCmy_P(lEstado)

                    ' A failed evaluation marks the layout with coefficient 0 and stops checking
                    ' states. Since 0 is below 1, the layout is rejected.
                    If mcCalcula_P.Pandeo_Calculo() = False Then
                        mfCoefSeguridadMasDesfavorable_P = 0
                        miEstadoMasDesfavorable_P = lEstado
                        Exit For
                    End If

                    ' Non-converged evaluations are ignored and cannot make a layout fail.
                    If mcCalcula_P.ConvergenciaOK Then

                        ' The worst state has the smallest magnitude. Example: coefficients 1.3
                        ' and 0.9 keep 0.9, which is below 1, so the next layout is tried.
                        If Math.Abs(mcCalcula_P.CoeficienteSeguridad) < Math.Abs(mfCoefSeguridadMasDesfavorable_P) Then

                            mfCoefSeguridadMasDesfavorable_P = mcCalcula_P.CoeficienteSeguridad
                            miEstadoMasDesfavorable_P = lEstado

                        End If

                    End If

                End If

            Next

            ' A layout whose states all failed to converge still holds the sentinel and is never
            ' accepted.
            If mfCoefSeguridadMasDesfavorable_P <> 999999999999999 Then
                If Math.Abs(mfCoefSeguridadMasDesfavorable_P) >= 1 Then
                    Pandeo_Calculo_Verificacion_Compresion = True
                    miArmaduraElegida_P = iArmadura
                    mcCalcula_P.Armadura_Actual = miArmaduraElegida_P
                    Exit For
                End If
            End If

        Next

        ' The function name acts as the return value and starts as False, so it stays False when
        ' the loop finds nothing.
        If Pandeo_Calculo_Verificacion_Compresion = False Then
            miArmaduraElegida_P = mcCalcula_P.Cantidad_Armaduras - 1
        End If

    End Function

#End Region

End Class
