' Validates the bars chosen on the Pandeo tab, runs every load state through mcCalcula_P, and
' handles the combo and text events for the Oblicua and material/flexure inputs.
' Pandeo_Verificacion_P reads the combos, checks the steel ratio, finds the matching library
' arrangement and keeps the governing state. It then re-runs that state so mcCalcula_P holds its
' results, copies them into form fields and calls Pandeo_Resultados_P. The handlers share guard
' flags (mbActualizar_O, mbProcesar), cleared while code writes to other controls so that nested
' events do nothing. Flexure handlers save the old value, apply the new one, and restore it when a
' rule or ArmaduraCambios_F rejects it.
Option Compare Text
Imports System.Math
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


#Region "Pandeo"
    ''' <summary>
    ''' Checks the chosen bars against the ratio limits. It then runs every load state and keeps the
    ''' one with the smallest safety coefficient. It returns False only when a ratio limit fails or
    ''' the chosen bars match no library entry. A
    ''' state that fails the strength or slenderness check still ends in True, and the governing
    ''' section is shown.
    ''' </summary>
    Private Function Pandeo_Verificacion_P() As Boolean
        ' Ends up holding the total bar area of the section, corners plus both sides for
        ' rectangular and all bars for circular. The library search below also uses it as the key
        ' against mf_Area_Total_Barras.
        Dim fArea_Esquinas As Double
        Dim iDiam_Esquina As Integer
        Dim iDiam_LadoX As Integer
        Dim iCant_LadoX As Integer
        Dim iCant_LadoY As Integer
        Dim iArmadura As Integer
        Dim dAreaTotal As Double
        Dim bOK As Boolean
        Dim iTop1_Bottom0 As Integer
        Dim iTop1_Bottom0_Elegido As Integer
        Dim sMensaje As String
        Dim bProblemas As Boolean
        Dim fCoefSeguridadAux As Double
        Dim dPu As Double
        ' Each area is picked by the position of a diameter in mi_Barras_Diametros_Usados through
        ' Array.IndexOf. A diameter missing from that array gives index -1, and the lookup throws
        ' IndexOutOfRangeException.
        Dim mdDiametrosCalculo() As Double = {0.000113, 0.000201, 0.000314, 0.000491, 0.000804, 0.001257}
        Dim bOKAux As Boolean = True

        ' Resets the outputs, so a run that returns False early shows no arrangement, state or
        ' Euler flag left from a previous run. A value of -1 means none chosen.
        miArmaduraElegida_P = -1
        miEstadoMasDesfavorable_P = -1
        mbHayCargaCriticaXSuperada = False
        mbHayCargaCriticaYSuperada = False
        picOK_P.Visible = False
        picNotOK_P.Visible = False
        lblCoefSeg_P.Visible = False
        txtCoefSeg_P.Visible = False
        lblArmadurasMensaje_P.Text = ""
        OcultarResultados_P()

        pnlComentarios_P.Visible = False

        Select Case miTipoSeccion_P
            Case CON_P_RECTANGULAR
                iDiam_Esquina = CType(cboEsquinaDiametro_P.Text, Integer)
                iCant_LadoX = CType(cboLadoXCantidad_P.Text, Integer)
                iDiam_LadoX = CType(IIf(iCant_LadoX = 0, -1, 4), Integer)
                iCant_LadoY = CType(cboLadoYCantidad_P.Text, Integer)
                iDiam_LadoX = CType(IIf(iCant_LadoY = 0, -1, 4 + iCant_LadoX), Integer)
                ' Worked example: corner bars of 0.000201 and two bars of 0.000113 on each side
                ' give 4×0.000201 + 2×0.000113 + 2×0.000113 = 0.001256.
                fArea_Esquinas = 4 * mdDiametrosCalculo(Array.IndexOf(mi_Barras_Diametros_Usados, CType(cboEsquinaDiametro_P.Text, Integer))) +
                                    iCant_LadoX * mdDiametrosCalculo(Array.IndexOf(mi_Barras_Diametros_Usados, CType(cboLadoXDiametro_P.Text, Integer))) +
                                    iCant_LadoY * mdDiametrosCalculo(Array.IndexOf(mi_Barras_Diametros_Usados, CType(cboLadoYDiametro_P.Text, Integer)))
                ' dAreaTotal is a ratio, not an area: bar area over Dx·Dy. With 0.001256 over
                ' 0.3×0.4 = 0.12, it is about 0.0105.
                dAreaTotal = fArea_Esquinas / (Val(txtDx_P.Text) * Val(txtDy_P.Text))
            Case CON_P_CIRCULAR

                iDiam_Esquina = CType(cboEsquinaDiametro_P.Text, Integer)
                fArea_Esquinas = CType(cboEsquinaCantidad_P.Text, Integer) * mdDiametrosCalculo(Array.IndexOf(mi_Barras_Diametros_Usados, CType(cboEsquinaDiametro_P.Text, Integer)))
                ' Gross area of the circle is π·D²/4. With D = 0.4 that is about 0.1257, so 0.0025
                ' of bars gives a ratio of about 0.0199.
                dAreaTotal = fArea_Esquinas / (PI * (Val(txtD_P.Text) ^ 2) / 4)

        End Select

        ' Shown as a percentage rounded to two decimals, so a ratio of 0.0105 appears as 1.05.
        txtCuantia_P.Text = Format(Round(dAreaTotal * 100, 2), "0.#0")

        ' Select Case True runs only the first case that is true, so the order of the cases
        ' matters. When mbAreaEfectivaReducida is set, the 0.005 limit and the user maximum are
        ' tested inside that case, and the maximum-ratio case is reached only if no earlier case matched.
        Select Case True
            ' The user minimum applies only while mbArmaduraMinima is off. With it on, the Art.
            ' 10.9.1 constant is tested in the third case instead.
            Case Not mbArmaduraMinima AndAlso dAreaTotal < mf_Columnas_Cuantia_Minima_Usuario
                bProblemas = True
                lblArmadurasMensaje_P.Text = "No cumple cuantía mínima de diseño"
                sMensaje = "Las armaduras elegidas no cumplen la cuantía mínima de diseño definida en " & Format(mf_Columnas_Cuantia_Minima_Usuario * 100, "0.#0") & "%." & vbCrLf & "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas."
            Case mbAreaEfectivaReducida
                If dAreaTotal < 0.005 Then
                    bProblemas = True
                    lblArmadurasMensaje_P.Text = "No cumple cuantía mínima según Art. 10.8.4."
                    sMensaje = "Las armaduras elegidas no cumplen la cuantía mínima según Art. 10.8.4."
                ElseIf dAreaTotal > mf_Columnas_Cuantia_Maxima_Usuario Then
                    bProblemas = True
                    lblArmadurasMensaje_P.Text = "No cumple cuantía máxima de diseño"
                    sMensaje = "Las armaduras elegidas no cumplen la cuantía máxima de diseño definida en " & Format(mf_Columnas_Cuantia_Maxima_Usuario * 100, "0.#0") & "%." & vbCrLf & "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas."
                End If
            ' Reached only when mbAreaEfectivaReducida is False. The same holds for the plain
            ' maximum case after it.
            Case mbArmaduraMinima AndAlso dAreaTotal < CON_COLUMNAS_CUANTIA_MINIMA       'Si esta activa la opcion 10.9.1 en opciones
                bProblemas = True
                lblArmadurasMensaje_P.Text = "No cumple cuantía mínima según Art. 10.9.1."
                sMensaje = "Las armaduras elegidas no cumplen la cuantía mínima (Art. 10.9.1.)."
            Case dAreaTotal > mf_Columnas_Cuantia_Maxima_Usuario
                bProblemas = True
                lblArmadurasMensaje_P.Text = "No cumple cuantía máxima de diseño"
                sMensaje = "Las armaduras elegidas no cumplen la cuantía máxima de diseño definida en " & Format(mf_Columnas_Cuantia_Maxima_Usuario * 100, "0.#0") & "%." & vbCrLf & "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas."
        End Select

        ' A ratio failure returns before the library search, so miArmaduraElegida_P keeps its
        ' reset value of -1.
        If bProblemas Then
            picOK_P.Visible = False
            picNotOK_P.Visible = True
            lblCalculando_P.Visible = False
            MsgBox(sMensaje, MsgBoxStyle.Information, "Atención")
            Return False
        End If



        ' The first library entry that matches wins. It must have exactly the same total area and
        ' the same corner diameter. This is Double equality, so the sum above must be formed the
        ' same way as the library's. Rectangular entries also compare side counts and bar areas;
        ' circular ones compare the bar count.
        For iArmadura = 0 To mi_Cantidad_Armaduras - 1
            If mf_Area_Total_Barras(iArmadura) = fArea_Esquinas AndAlso mcCalcula_P.Barras_Diametro_Esquina(iArmadura) = iDiam_Esquina Then
                Select Case miTipoSeccion_P
                    Case CON_P_RECTANGULAR
                        ' mf_Barra_Area is read at slot 4 for the first X-side bar and at slot 4 +
                        ' iCant_LadoX for the first Y-side bar, after the four corner slots. A
                        ' side with zero bars is not compared at all.
                        If iCant_LadoX = 0 OrElse (iCant_LadoX = mi_Barras_Cantidad_X(iArmadura) AndAlso mf_Barra_Area(4, iArmadura) = mdDiametrosCalculo(Array.IndexOf(mi_Barras_Diametros_Usados, CType(cboLadoXDiametro_P.Text, Integer)))) Then
                            If iCant_LadoY = 0 OrElse (iCant_LadoY = mi_Barras_Cantidad_Y(iArmadura) AndAlso mf_Barra_Area(4 + iCant_LadoX, iArmadura) = mdDiametrosCalculo(Array.IndexOf(mi_Barras_Diametros_Usados, CType(cboLadoYDiametro_P.Text, Integer)))) Then
                                miArmaduraElegida_P = iArmadura
                                Exit For
                            End If
                        End If
                    Case CON_P_CIRCULAR
                        If CType(cboEsquinaCantidad_P.Text, Integer) = mi_Cantidad_Barras(iArmadura) Then
                            miArmaduraElegida_P = iArmadura
                            Exit For
                        End If
                End Select
            End If
        Next

        ' No entry matched. A bare message is shown and nothing is computed.
        If miArmaduraElegida_P = -1 Then
            MsgBox("Error")
            Return False

        End If
        mcCalcula_P.Armadura_Actual = miArmaduraElegida_P

        ' A very large start value, so the first state's coefficient, compared by absolute value,
        ' replaces it.
        mfCoefSeguridadMasDesfavorable_P = 999999999999999.0


        ' Exit For leaves iArmadura on the matched index, so this sets the same arrangement as the
        ' assignment above.
        mcCalcula_P.Armadura_Actual = iArmadura
        bOKAux = True
        ' Load and moments are divided by 1000 before they reach mcCalcula_P; for example, Pu 1500
        ' becomes 1.5. A state with Pu zero or negative gets a section check at each end with
        ' absolute moments. A state with positive Pu goes through Pandeo_Calculo with signed end
        ' moments, BetaD and the Cm inputs.
        For i = 0 To UBound(gsEstado_P)
            dPu = (gfPu_P(i) / 1000)
            mcCalcula_P.Pu = dPu
            If dPu <= 0 Then
                mcCalcula_P.Mux = Abs(gfMuxTop_P(i) / 1000)
                mcCalcula_P.Muy = Abs(gfMuyTop_P(i) / 1000)
                Select Case miTipoSeccion_P
                    Case CON_P_RECTANGULAR
                        bOK = mcCalcula_P.Seccion_Rectangular_Verificacion_Oblicua
                    Case CON_P_CIRCULAR
                        bOK = mcCalcula_P.Seccion_Circular_Verificacion
                End Select

                ' The top end is checked first. Its failure stops the loop with this state and end
                ' 0. If it passes, its coefficient is saved before the bottom moments overwrite
                ' the class's result.
                If Not bOK Then
                    miEstadoMasDesfavorable_P = i
                    iTop1_Bottom0 = 0
                    iTop1_Bottom0_Elegido = iTop1_Bottom0
                    Exit For
                Else
                    fCoefSeguridadAux = mcCalcula_P.CoeficienteSeguridad
                    mcCalcula_P.Mux = Abs(gfMuxBottom_P(i) / 1000)
                    mcCalcula_P.Muy = Abs(gfMuyBottom_P(i) / 1000)
                    Select Case miTipoSeccion_P
                        Case CON_P_RECTANGULAR
                            bOK = mcCalcula_P.Seccion_Rectangular_Verificacion_Oblicua
                        Case CON_P_CIRCULAR
                            bOK = mcCalcula_P.Seccion_Circular_Verificacion
                    End Select
                End If
                ' A bottom failure stops the loop with end 1. When both ends pass, the end with
                ' the smaller coefficient is recorded; for example, top 1.4 and bottom 2.1 gives
                ' 0.
                If Not bOK Then
                    miEstadoMasDesfavorable_P = i
                    iTop1_Bottom0 = 1
                    iTop1_Bottom0_Elegido = iTop1_Bottom0
                    Exit For
                Else
                    If fCoefSeguridadAux < mcCalcula_P.CoeficienteSeguridad Then
                        iTop1_Bottom0 = 0
                    Else
                        iTop1_Bottom0 = 1
                    End If
                End If
            Else
                mcCalcula_P.MuxTop = (gfMuxTop_P(i) / 1000)
                mcCalcula_P.MuxBottom = (gfMuxBottom_P(i) / 1000)
                mcCalcula_P.MuyTop = (gfMuyTop_P(i) / 1000)
                mcCalcula_P.MuyBottom = (gfMuyBottom_P(i) / 1000)
                mcCalcula_P.BetaD = gfBetaP_P(i)
                mcCalcula_P.CmxInput = gfCmx_P(i)
                mcCalcula_P.CmyInput = gfCmy_P(i)
                ' A False result stops the loop, records this state as governing and clears bOKAux
                ' so the Euler messages below can run.
                If Not mcCalcula_P.Pandeo_Calculo Then
                    bOKAux = False
                    miEstadoMasDesfavorable_P = i
                    Exit For
                End If
            End If

            ' Compares absolute values but stores the signed one. For example, coefficients 1.8,
            ' -1.2 and 1.5 leave -1.2 and state 1. For Pu ≤ 0 the value compared is
            ' CoeficienteSeguridad as left by the last check run, which is the bottom end's.
            If Abs(mcCalcula_P.CoeficienteSeguridad) < Abs(mfCoefSeguridadMasDesfavorable_P) Then
                mfCoefSeguridadMasDesfavorable_P = mcCalcula_P.CoeficienteSeguridad
                miEstadoMasDesfavorable_P = i
                iTop1_Bottom0_Elegido = iTop1_Bottom0
            End If
        Next

        ' Only a slenderness failure gets here. dPu still holds the failing state's load because
        ' the loop exited on it. X is tested first, so at most one flag and one message result.
        ' For example, Pcx 2.0 and dPu 1.5 meet 1.5 ≥ 0.75×2.0 and set the X flag.
        If Not bOKAux Then
            If dPu > 0 Then
                If dPu >= 0.75 * mcCalcula_P.Pcx Then
                    mbHayCargaCriticaXSuperada = True
                    MsgBox("Se ha alcanzado o excedido el 75% de la carga crítica de Euler para el pandeo alrededor del eje X." & vbCrLf & _
                       "Se mostrará la sección analizada.", MsgBoxStyle.Critical, "Atención")
                ElseIf dPu >= 0.75 * mcCalcula_P.Pcy Then
                    mbHayCargaCriticaYSuperada = True
                    MsgBox("Se ha alcanzado o excedido el 75% de la carga crítica de Euler para el pandeo alrededor del eje Y." & vbCrLf & _
                           "Se mostrará la sección analizada.", MsgBoxStyle.Critical, "Atención")
                End If
            End If
        End If

        ' Re-runs the governing state so that mcCalcula_P's properties describe it rather than the
        ' last state processed. This needs miEstadoMasDesfavorable_P to be a valid index into the
        ' load arrays.
        dPu = (gfPu_P(miEstadoMasDesfavorable_P) / 1000)
        mcCalcula_P.Pu = dPu
        If dPu <= 0 Then
            ' Uses the end chosen in the loop, or the failing end when the loop stopped on a
            ' failed check.
            If iTop1_Bottom0_Elegido = 0 Then
                mcCalcula_P.Mux = Abs(gfMuxTop_P(miEstadoMasDesfavorable_P) / 1000)
                mcCalcula_P.Muy = Abs(gfMuyTop_P(miEstadoMasDesfavorable_P) / 1000)
            Else
                mcCalcula_P.Mux = Abs(gfMuxBottom_P(miEstadoMasDesfavorable_P) / 1000)
                mcCalcula_P.Muy = Abs(gfMuyBottom_P(miEstadoMasDesfavorable_P) / 1000)
            End If

            Select Case miTipoSeccion_P
                Case CON_P_RECTANGULAR
                    mcCalcula_P.Seccion_Rectangular_Verificacion_Oblicua()
                Case CON_P_CIRCULAR
                    mcCalcula_P.Seccion_Circular_Verificacion()
            End Select
        Else
            mcCalcula_P.MuxTop = (gfMuxTop_P(miEstadoMasDesfavorable_P) / 1000)
            mcCalcula_P.MuxBottom = (gfMuxBottom_P(miEstadoMasDesfavorable_P) / 1000)
            mcCalcula_P.MuyTop = (gfMuyTop_P(miEstadoMasDesfavorable_P) / 1000)
            mcCalcula_P.MuyBottom = (gfMuyBottom_P(miEstadoMasDesfavorable_P) / 1000)
            mcCalcula_P.BetaD = gfBetaP_P(miEstadoMasDesfavorable_P)
            mcCalcula_P.CmxInput = gfCmx_P(miEstadoMasDesfavorable_P)
            mcCalcula_P.CmyInput = gfCmy_P(miEstadoMasDesfavorable_P)
            mcCalcula_P.Pandeo_Calculo()
        End If

        ' Copies the re-run's results into the form fields that Pandeo_Resultados_P reads. The
        ' coefficient kept by the loop is overwritten with the re-run's value.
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
        mf_Fi_Pn_max = mcCalcula_P.CoeficienteFiCompresionPura * mf_Pn_max
        mf_Pn = mcCalcula_P.Pn
        mf_Mn = mcCalcula_P.Mn
        mi_Barra_Mas_Traccionada = mcCalcula_P.Barra_Mas_Traccionada
        mf_Altura_Util = mcCalcula_P.Altura_Util

        Pandeo_Resultados_P()

        Return True
    End Function
#End Region

#Region "Oblicua"
    ' The bar combos here and on the Pandeo tab (frmPrincipal.ChequeosBotones.vb) are DropDownList combos, on
    ' which Mono raises no TextChanged when the selection changes (Windows does), so their handlers
    ' listen for SelectedIndexChanged.
    Private Sub cboEsquinaDiametro_O_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEsquinaDiametro_O.SelectedIndexChanged
        ' mbActualizar_O is cleared while this code fills other combos, so their
        ' SelectedIndexChanged handlers do not run the check again part-way through.
        If mbActualizar_O Then
            mbActualizar_O = False
            ' The rectangular branch only refills the side combos from the new corner diameter and
            ' makes no direct check call here. The circular branch refills the counts and then
            ' runs the check itself.
            If miTipoSeccion_O = CON_O_RECTANGULAR Then
                RectangularLadosLlenar_O(CType(Val(cboEsquinaDiametro_O.Text), Integer), 0, 0)
            Else
                CircularCantidadesLlenar_O(CType(Val(cboEsquinaDiametro_O.Text), Integer))
                Oblicua_Verificacion_O()
            End If
            mbActualizar_O = True
        End If
    End Sub

    Private Sub cboEsquinaCantidad_O_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEsquinaCantidad_O.SelectedIndexChanged
        ' A count change needs no refilling, so it only reruns the check, unless a handler has
        ' cleared the flag.
        If mbActualizar_O Then Oblicua_Verificacion_O()
    End Sub


    Private Sub cboLadoXCantidad_O_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLadoXCantidad_O.SelectedIndexChanged
        If mbActualizar_O Then
            ' Val is used on both dimension boxes, so "0.30" and "0.3" count as a square. With the
            ' symmetric setting on, a mismatched count is copied over the Y side. Under Option
            ' Compare Text the <> on combo text is case-insensitive.
            If Val(txtDx_O.Text) = Val(txtDy_O.Text) AndAlso mb_Columnas_Cuadradas_Simetricas AndAlso cboLadoXCantidad_O.Text <> cboLadoYCantidad_O.Text Then
                MsgBox("Las cantidades de barras de los lados en columnas cuadradas tienen que ser iguales, de acuerdo a los criterios de diseño especificados." & vbCrLf & _
                       "Se modificará la cantidad de barras en el lado Y para satisfacer este criterio." & vbCrLf & vbCrLf & _
                       "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas.", MsgBoxStyle.Information, "Atención")
                ' With the flag cleared, the write to the Y combo, if it raises its event, is
                ' ignored. The check then runs once here with both counts equal.
                mbActualizar_O = False
                cboLadoYCantidad_O.Text = cboLadoXCantidad_O.Text
                Oblicua_Verificacion_O()
                mbActualizar_O = True
            Else
                Oblicua_Verificacion_O()
            End If
        End If
    End Sub

    Private Sub cboLadoYCantidad_O_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLadoYCantidad_O.SelectedIndexChanged
        If mbActualizar_O Then
            ' Mirror of the X-count handler: here the X side takes the Y count.
            If Val(txtDx_O.Text) = Val(txtDy_O.Text) AndAlso mb_Columnas_Cuadradas_Simetricas AndAlso cboLadoXCantidad_O.Text <> cboLadoYCantidad_O.Text Then
                MsgBox("Las cantidades de barras de los lados en columnas cuadradas tienen que ser iguales, de acuerdo a los criterios de diseño especificados." & vbCrLf & _
                       "Se modificará la cantidad de barras en el lado X para satisfacer este criterio." & vbCrLf & vbCrLf & _
                       "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas.", MsgBoxStyle.Information, "Atención")
                mbActualizar_O = False
                cboLadoXCantidad_O.Text = cboLadoYCantidad_O.Text
                Oblicua_Verificacion_O()
                mbActualizar_O = True
            Else
                Oblicua_Verificacion_O()
            End If
        End If
    End Sub

    Private Sub cboLadoXDiametro_O_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLadoXDiametro_O.SelectedIndexChanged
        If mbActualizar_O Then
            ' The same square rule applies to side diameters. Both branches pass the corner and
            ' X-side diameters to DiametroLadoXCambia_O instead of calling Oblicua_Verificacion_O
            ' directly.
            If Val(txtDx_O.Text) = Val(txtDy_O.Text) AndAlso mb_Columnas_Cuadradas_Simetricas AndAlso cboLadoXDiametro_O.Text <> cboLadoYDiametro_O.Text Then
                MsgBox("Las diámetros de las barras de los lados en columnas cuadradas tienen que ser iguales, de acuerdo a los criterios de diseño especificados." & vbCrLf & _
                       "Se modificará el diámetro de las barras del lado Y para satisfacer este criterio." & vbCrLf & vbCrLf & _
                       "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas.", MsgBoxStyle.Information, "Atención")
                ' The flag is cleared before the Y combo is written, so its own handler does
                ' nothing.
                mbActualizar_O = False
                cboLadoYDiametro_O.Text = cboLadoXDiametro_O.Text
                DiametroLadoXCambia_O(CType(Val(cboEsquinaDiametro_O.Text), Integer), CType(Val(cboLadoXDiametro_O.Text), Integer))
            Else
                DiametroLadoXCambia_O(CType(Val(cboEsquinaDiametro_O.Text), Integer), CType(Val(cboLadoXDiametro_O.Text), Integer))
            End If
        End If
    End Sub

    Private Sub cboLadoYDiametro_O_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLadoYDiametro_O.SelectedIndexChanged
        If mbActualizar_O Then
            ' Mirror of the X-diameter handler, driving DiametroLadoYCambia_O with the Y-side
            ' diameter.
            If Val(txtDx_O.Text) = Val(txtDy_O.Text) AndAlso mb_Columnas_Cuadradas_Simetricas AndAlso cboLadoXDiametro_O.Text <> cboLadoYDiametro_O.Text Then
                MsgBox("Las diámetros de las barras de los lados en columnas cuadradas tienen que ser iguales, de acuerdo a los criterios de diseño especificados." & vbCrLf & _
                       "Se modificará el diámetro de las barras del lado X para satisfacer este criterio." & vbCrLf & vbCrLf & _
                       "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas.", MsgBoxStyle.Information, "Atención")
                mbActualizar_O = False
                cboLadoXDiametro_O.Text = cboLadoYDiametro_O.Text
                DiametroLadoYCambia_O(CType(Val(cboEsquinaDiametro_O.Text), Integer), CType(Val(cboLadoYDiametro_O.Text), Integer))
            Else
                DiametroLadoYCambia_O(CType(Val(cboEsquinaDiametro_O.Text), Integer), CType(Val(cboLadoYDiametro_O.Text), Integer))
            End If
        End If
    End Sub
#End Region

#Region "Columnas"

    ''' <summary>
    ''' Copies the typed f'c and fy into the summary label and the material labels on each tab (F,
    ''' V, O, P and C suffixes). The callers run it only after the edited value passes its own
    ''' check.
    ''' </summary>
    Private Sub ActualizaMateriales()
        lblMaterialesVigentes.Text = "f'c = " & Format(txtFc.Text, "") & " MPa      " & _
                                     "fy = " & Format(txtFy.Text, "") & " MPa"
        lblFc_F.Text = "f'c = " & Format(txtFc.Text, "") & " MPa"
        lblFy_F.Text = "fy = " & Format(txtFy.Text, "") & " MPa"
        lblFc_V.Text = "f'c = " & Format(txtFc.Text, "") & " MPa"
        lblFy_V.Text = "fy = " & Format(txtFy.Text, "") & " MPa"
        lblFc_O.Text = "f'c = " & Format(txtFc.Text, "") & " MPa"
        lblFy_O.Text = "fy = " & Format(txtFy.Text, "") & " MPa"
        lblFc_P.Text = "f'c = " & Format(txtFc.Text, "") & " MPa"
        lblFy_P.Text = "fy = " & Format(txtFy.Text, "") & " MPa"
        lblFc_C.Text = "f'c = " & Format(txtFc.Text, "") & " MPa"
        lblFy_C.Text = "fy = " & Format(txtFy.Text, "") & " MPa"
    End Sub

    Private Sub ElongacionMaximaAcero()
        ' Both checks must pass, so a valid f'c with an invalid fy leaves mcCalcula_F unchanged.
        ' fy and fpc are both assigned before Inicio is called.
        If CalidadHormigonOK() AndAlso CalidadAceroOK() Then
            With mcCalcula_F
                .fy = Val(txtFy.Text)
                .fpc = Val(txtFc.Text)
                .Inicio()
            End With
        End If
    End Sub

    Private Sub txtFc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFc.LostFocus
        ' Runs when the box loses focus, so values are checked once per edit rather than on every
        ' keystroke. It then also runs ElongacionMaximaAcero, which checks both materials again.
        If CalidadHormigonOK() Then
            ActualizaMateriales()
            ElongacionMaximaAcero()
        End If
    End Sub

    Private Sub txtFy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFy.LostFocus
        If CalidadAceroOK() Then
            ActualizaMateriales()
            ElongacionMaximaAcero()
        End If
    End Sub

    Private Sub cboRecubrimiento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRecubrimientoF.SelectedIndexChanged
        Dim mfRecubrimiento_AUX As Double

        ' mbProcesar stays False while this handler writes back to combos, so SelectedIndexChanged
        ' raised by those writes returns at once. It must be set True again on every exit path.
        If mbProcesar Then
            mbProcesar = False
            mfRecubrimiento_AUX = mfRecubrimientoF
            ' The cover is taken from the combo text as is, with no division by 1000, unlike the
            ' tie diameter.
            mfRecubrimientoF = CType(cboRecubrimientoF.Text, Double)
            If ArmaduraCambios_F() Then
                ArmaduraMostrar_F()
                Advertencias_F()

            Else
                ' On rejection the old cover is restored and the combo is rewritten with "0.###",
                ' so 2.5 shows as "2.5" and 3 as "3".
                mfRecubrimientoF = mfRecubrimiento_AUX
                cboRecubrimientoF.Text = Format(mfRecubrimientoF, "0.###")
            End If
            mbProcesar = True
        End If
    End Sub

    Private Sub cboEstriboDiametro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEstriboDiametro_F.SelectedIndexChanged
        Dim mfDiametroEstribo_AUX As Double

        If mbProcesar Then
            mbProcesar = False
            mfDiametroEstribo_AUX = mfDiametroEstriboF

            ' The tie and spiral limits apply only to the circular section, or to the doubly
            ' reinforced one treated as a column.
            If (miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA AndAlso mbTratarComoColumna) OrElse miTipoSeccion_F = CON_F_CIRCULAR Then

                If mbEstribosCerrados Then
                    ' The combo (mm) is compared with 1000 × the minimum returned for the
                    ' longitudinal bar diameter in metres ("16" is passed as 0.016). If that
                    ' minimum were 0.006, any choice under 6 would be rejected.
                    If CType(cboEstriboDiametro_F.Text, Double) < 1000 * mcCalcula_F.Columnas_EstribosCerrados_Diametro(Val(cboDiamInferiorF.Text) / 1000) Then
                        MsgBox("El diámetro de estribo elegido no cumple el Art. 7.10.5.1., se volverá al diámetro original", MsgBoxStyle.Information, "Atención")
                        mfDiametroEstriboF = mfDiametroEstribo_AUX
                        ' 4.2 mm is written as literal text. Every other diameter goes through
                        ' Format of the product.
                        If mfDiametroEstriboF = 0.0042 Then
                            cboEstriboDiametro_F.Text = "4.2"
                        Else
                            cboEstriboDiametro_F.Text = Format(mfDiametroEstriboF * 1000, "")
                        End If
                        ' mbProcesar is set True before leaving early; otherwise every guarded
                        ' handler would stay disabled.
                        mbProcesar = True
                        Exit Sub
                    End If
                Else
                    ' Spirals use a fixed 10 mm minimum that does not depend on the bar diameter.
                    If CType(cboEstriboDiametro_F.Text, Double) < 10 Then
                        MsgBox("El diámetro del zuncho debe ser como mínimo 10 mm según el Art. 7.10.4.2., se volverá al diámetro original", MsgBoxStyle.Information, "Atención")
                        mfDiametroEstriboF = mfDiametroEstribo_AUX
                        cboEstriboDiametro_F.Text = Format(mfDiametroEstriboF * 1000, "")
                        mbProcesar = True
                        Exit Sub
                    End If
                End If
            End If

            ' The combo holds millimetres and the field holds metres, so "8" becomes 0.008.
            mfDiametroEstriboF = CType(cboEstriboDiametro_F.Text, Double) / 1000

            If ArmaduraCambios_F() Then
                ArmaduraMostrar_F()
                Advertencias_F()
            Else
                mfDiametroEstriboF = mfDiametroEstribo_AUX
                If mfDiametroEstriboF = 0.0042 Then
                    cboEstriboDiametro_F.Text = "4.2"
                Else
                    cboEstriboDiametro_F.Text = Format(mfDiametroEstriboF * 1000, "")
                End If
            End If
            mbProcesar = True
        End If
    End Sub

    Private Sub cboInferior_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDiamInferiorF.SelectedIndexChanged
        Dim iDiametroBarrasInferiores_AUX As Integer
        Dim fDiametroEstribo_AUX As Double
        Dim lOk As Boolean = True


        If mbProcesar Then
            mbProcesar = False
            iDiametroBarrasInferiores_AUX = miDiametroBarrasInferiores
            fDiametroEstribo_AUX = mfDiametroEstriboF

            ' Stores the combo index, not the diameter. The rules below read the diameter in mm
            ' from the combo text.
            miDiametroBarrasInferiores = cboDiamInferiorF.SelectedIndex
            If miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA Then
                ' The doubly reinforced section is symmetric, so the top bars always follow the
                ' bottom ones.
                miDiametroBarrasSuperiores = miDiametroBarrasInferiores
            End If

            If (miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA AndAlso mbTratarComoColumna) OrElse miTipoSeccion_F = CON_F_CIRCULAR Then
                ' A diameter below 12 rejects the change outright, and ArmaduraCambios_F is not
                ' called.
                If Val(cboDiamInferiorF.Text) < 12 Then
                    MsgBox("El diámetro no cumple el Art. 10.8., se volverá al diámetro original", MsgBoxStyle.Information, "Atención")
                    lOk = False
                End If
                If lOk Then
                    ' Here a tie or spiral that is too small is raised to its minimum rather than
                    ' rejected: a spiral under 10 becomes "10" and 0.01 m. The saved tie diameter
                    ' lets a later rejection undo this.
                    If mbEstribosCerrados Then
                        If CType(cboEstriboDiametro_F.Text, Double) < 1000 * mcCalcula_F.Columnas_EstribosCerrados_Diametro(Val(cboDiamInferiorF.Text) / 1000) Then
                            MsgBox("Se ajustará el diámetro del estribo según el Art. 7.10.5.1.", MsgBoxStyle.Information, "Atención")
                            cboEstriboDiametro_F.Text = Format(1000 * mcCalcula_F.Columnas_EstribosCerrados_Diametro(Val(cboDiamInferiorF.Text) / 1000), "")
                            mfDiametroEstriboF = CType(cboEstriboDiametro_F.Text, Double) / 1000
                        End If
                    Else
                        If CType(cboEstriboDiametro_F.Text, Double) < 10 Then
                            MsgBox("Se ajustará el diámetro del zuncho según el Art. 10.8.", MsgBoxStyle.Information, "Atención")
                            cboEstriboDiametro_F.Text = "10"
                            mfDiametroEstriboF = 0.01
                        End If
                    End If
                End If
            End If

            ' ArmaduraCambios_F runs only if the column rules passed. Either failure restores the
            ' bar index and tie diameter, and also the top index for the doubly reinforced
            ' section.
            If lOk Then lOk = ArmaduraCambios_F()
            If lOk Then
                ArmaduraMostrar_F()
                Advertencias_F()

            Else
                miDiametroBarrasInferiores = iDiametroBarrasInferiores_AUX
                mfDiametroEstriboF = fDiametroEstribo_AUX
                If miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA Then
                    miDiametroBarrasSuperiores = iDiametroBarrasInferiores_AUX
                End If
                ' Writing SelectedIndex back raises the event again, but it is ignored because
                ' mbProcesar is still False.
                cboDiamInferiorF.SelectedIndex = miDiametroBarrasInferiores
                cboEstriboDiametro_F.Text = Format(mfDiametroEstriboF * 1000, "")
            End If
            mbProcesar = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same save, apply and restore pattern for the top bars, with no column diameter
    ''' rules.
    ''' </summary>
    Private Sub cboSuperior_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDiamSuperiorF.SelectedIndexChanged
        Dim iDiametroBarrasSuperiores_AUX As Integer

        If mbProcesar Then
            mbProcesar = False
            iDiametroBarrasSuperiores_AUX = miDiametroBarrasSuperiores

            miDiametroBarrasSuperiores = cboDiamSuperiorF.SelectedIndex
            If ArmaduraCambios_F() Then
                ArmaduraMostrar_F()
                Advertencias_F()

            Else
                miDiametroBarrasSuperiores = iDiametroBarrasSuperiores_AUX
                cboDiamSuperiorF.SelectedIndex = miDiametroBarrasSuperiores
            End If
            mbProcesar = True
        End If
    End Sub

#End Region

#Region "Proceso y despliegue"
    Private Sub Menus_F(ByVal iMenu As Integer)
        ' Every base picture is brought forward first, then the selected menu's "A" picture over
        ' them, since the last BringToFront ends on top. iMenu 4, or any value outside 1 to 5,
        ' leaves only the base pictures in front.
        picMenu_F1.BringToFront()
        picMenu_F2.BringToFront()
        picMenu_F3.BringToFront()
        picMenu_F5.BringToFront()
        Select Case iMenu
            Case 1
                picMenu_F1A.BringToFront()
            Case 2
                picMenu_F2A.BringToFront()
            Case 3
                picMenu_F3A.BringToFront()
            Case 4
            Case 5
                picMenu_F5A.BringToFront()
        End Select
    End Sub

    Private Sub Menus_V(ByVal iMenu As Integer)
        ' Same layering with three menus. Any value other than 1 to 3 leaves only the base
        ' pictures in front.
        picMenu_V1.BringToFront()
        picMenu_V2.BringToFront()
        picMenu_V3.BringToFront()
        Select Case iMenu
            Case 1
                picMenu_V1A.BringToFront()
            Case 2
                picMenu_V2A.BringToFront()
            Case 3
                picMenu_V3A.BringToFront()
        End Select
    End Sub

#End Region

End Class
