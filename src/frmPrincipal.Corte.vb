' Handles the shear (Corte) tab of the main form, and saves the user's settings to the
' current-user registry when the form closes. The calculate button validates input and sets up the
' shared calculator mcCalcula_C. It then runs every load row of the grid through the calculator
' and picks the governing row. From that row it chooses a stirrup diameter, leg count and spacing,
' and then calls MostrarResultados_C. The diameter, legs and spacing combo handlers re-run the
' sizing with the user's choice. Each handler is guarded by mbActualizar_C, which stays False
' while the button fills the combos. Option Strict Off allows the implicit number-to-text
' conversions used below, such as assigning a Double to cboEstribosSeparacion.Text.
Option Compare Text
Option Strict Off
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub frmPrincipal_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Answering No cancels the close. Answering Yes writes every setting under the
        ' DimCirsoc201-05 key before the form goes away.
        If MsgBox("¿Desea salir del programa?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then
            e.Cancel = True
        Else
            'guardar configuración de variables

            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Fc", txtFc.Text)
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Fy", txtFy.Text)
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "DiametroNominal", txtDiamNominal.Text)
            ' Checkboxes are stored as the strings "1" and "0" rather than as Booleans.
            If chkDescuentaHormigon.Checked = True Then
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "DescuentaHormigon", "1")
            Else
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "DescuentaHormigon", "0")
            End If
            ' The strain option is stored as its numeric value: 0.005 when optEt5 is selected,
            ' otherwise 0.004.
            If optEt5.Checked = True Then
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "ElongacionMinimaEt", "0.005")
            Else
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "ElongacionMinimaEt", "0.004")
            End If
            If chkArmaduraMinima.Checked = True Then
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "ArmaduraMinima", "1")
            Else
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "ArmaduraMinima", "0")
            End If
            If chkAreaEfectivaReducida.Checked = True Then
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "AreaEfectivaReducida", "1")
            Else
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "AreaEfectivaReducida", "0")
            End If
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "PathArchivos", gsPathArchivos)


            If chkProcedimientoDetallado_C.Checked = True Then
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "CorteProcedimientoDetallado", "1")
            Else
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "CorteProcedimientoDetallado", "0")
            End If

            If chkCorteTotal_C.Checked = True Then
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "CorteTotal", "1")
            Else
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "CorteTotal", "0")
            End If

            If chkZonasSinArmar_C.Checked = True Then
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "CorteZonasSinArmar", "1")
            Else
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "CorteZonasSinArmar", "0")
            End If

            ' The column settings come from member fields, not from controls on this tab, so they
            ' persist whatever was last set elsewhere in the form.
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Menor_Diametro", mi_Columna_Menor_Diametro)
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Mayor_Diametro", mi_Columna_Mayor_Diametro)
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Cantidad_Diametros", mi_BarraCantidadDiametros)
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Separacion_Maxima", mf_Barra_Sep_Max_Columnas)
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Lado_Minimo", mf_Lado_Minimo_Barras_En_Caras)
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Cuantia_Minima_Usuario", mf_Columnas_Cuantia_Minima_Usuario)
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Cuantia_Maxima_Usuario", mf_Columnas_Cuantia_Maxima_Usuario)
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Cuadradas_Simetricas", mb_Columnas_Cuadradas_Simetricas)
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Circulares_Barras_Minimas", mi_Columnas_Circulares_Barras_Minimas)
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Circulares_Esquema", mi_Columnas_Circulares_Esquema)
            ' The stiffness choice is stored inverted relative to the radio name: "0" when
            ' radColumnas_Rigidez_10_11 is checked, "1" otherwise.
            If radColumnas_Rigidez_10_11.Checked = True Then
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Rigidez", "0")
            Else
                WriteCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Rigidez", "1")
            End If

            MsgBox("Muchas gracias por usar DimCirsoc201-05.", MsgBoxStyle.Information, "CaltaNia Argentina")

        End If
    End Sub

#Region "Corte"


    ''' <summary>
    ''' Evaluates every grid row for shear. Rows that need steel (Vs greater than 0) compete on the
    ''' largest Vs. Rows that need no steel compete on the largest ratio Vu / (Φ Vc). The winning
    ''' group decides whether stirrups are placed and which area they must supply.
    ''' </summary>
    Private Sub btnCalcularC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular_C.Click

        Dim i As Integer
        Dim iPosicionEsfMaxVs As Integer
        Dim iPosicionEsfMaxVs0 As Integer
        Dim iPosicionEsfMaxVs0_BajaDemanda As Integer
        Dim fDemandaVu As Double
        Dim fRelac As Double
        Dim fRelac0 As Double
        Dim fVu0 As Double
        Dim fVn0 As Double
        Dim fVc0 As Double
        Dim fVs0 As Double
        Dim fVn0_BajaDemanda As Double
        Dim fVc0_BajaDemanda As Double
        Dim fDiametroMinimoZonaNoArmada As Double
        Dim fEstribosAreaNecesaria As Double
        Dim iEstribosRamas As Integer
        Dim fEstriboSeparac As Double

        ' A value of -1 marks "no row chosen yet". The indices are overwritten only when a row
        ' wins its comparison below.
        iPosicionEsfMaxVs = -1
        iPosicionEsfMaxVs0 = -1
        iPosicionEsfMaxVs0_BajaDemanda = -1


        If gbLoginOK = False Then
            MsgBox("Para realizar cualquier cálculo primero debe estar registrado para luego poder loguearse y utilizar el software." & vbNewLine & _
            "Salga del programa y vuelva a entrar para registrarse y loguearse.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Atención")
            Exit Sub
        End If

        ' mbActualizar_C stays False during the whole calculation. Setting the combo indices later
        ' therefore does not trigger their handlers into re-sizing with half-filled state.
        mbActualizar_C = False
        OcultarResultados_C()
        OcultarArmaduras_C(False) 'todo menos columnas

        If ChequearDatos_C() = True Then

            mbOcultarResultados_C = True

            ' Index -1 tells Estribos_Corte_Dimensionar to compute the spacing instead of reading
            ' a user-picked value.
            cboEstribosSeparacion.SelectedIndex = -1

            ' The large negative sentinels stand in for "no row recorded". fVs0 starts at 0, so
            ' only rows with positive Vs can win the first branch of the loop.
            fVn0 = -9999999
            fVc0 = -9999999
            fVs0 = 0.0#
            fVn0_BajaDemanda = -9999999
            fVc0_BajaDemanda = -9999999

            mcCalcula_C.Caso = miTipoSeccion_C
            mcCalcula_C.fpc = mf_fpc
            mcCalcula_C.fy = mf_fy
            mcCalcula_C.CorteTotal = chkCorteTotal_C.Checked

            mcCalcula_C.D1s = Val(txtDPrimaS_C.Text)
            mcCalcula_C.Bw = Val(txtB_C.Text)
            mcCalcula_C.H = Val(txtH_C.Text)
            ' The user enters As in the text box's unit. Dividing by CON_M2_A_CM2 converts it back
            ' to the calculator's area unit.
            mcCalcula_C.AsCorte = Val(txtAs_C.Text) / CON_M2_A_CM2


            ' Inicio must run after the section data above is set and before the loop. It supplies
            ' D_Corte, which the leg spacing and every row calculation use.
            mcCalcula_C.Inicio()

            'separaciones máximas de ramas de estribos
            'arts 11.5.5.1 y 11.5.6.2
            mfSeparacionMaximaRamas = Math.Min(mcCalcula_C.D_Corte * 2 / 3, 0.4)

            ' Fixed lower bound on stirrup spacing. The diameter search below stops at the first
            ' diameter whose spacing reaches it.
            mfSeparacionMinimaEstribos = 0.1

            ' Grid values are divided by 1000 before calculation, and results are multiplied by
            ' 1000 for display. Vu and Mu use their absolute values, while Nu keeps its sign.
            For i = 0 To dgvEsfuerzos_C.RowCount - 1

                mcCalcula_C.Vu = Math.Abs(Val(dgvEsfuerzos_C.Rows(i).Cells(1).Value)) / 1000
                mcCalcula_C.Nu = Val(dgvEsfuerzos_C.Rows(i).Cells(2).Value) / 1000
                mcCalcula_C.Mu = Math.Abs(Val(dgvEsfuerzos_C.Rows(i).Cells(3).Value)) / 1000

                mcCalcula_C.Seccion_General_Corte(miTipoSeccion_C, chkProcedimientoDetallado_C.Checked)

                ' On the first failing row, that row is selected and the error is shown.
                ' Calculation stops and results stay hidden.
                If mcCalcula_C.HayError = True Then
                    dgvEsfuerzos_C.Rows(i).Selected = True
                    dgvEsfuerzos_C.CurrentCell = dgvEsfuerzos_C.Rows(i).Cells(0)
                    MsgBox(mcCalcula_C.MensajeError, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Atención")
                    txtH_C.Focus()
                    Exit Sub
                Else

                    ' A row whose Vs is positive but not above the current maximum is not recorded
                    ' in either group.
                    If mcCalcula_C.Vs > fVs0 Then 'verifica Vsmax mas allá si cumple seccion

                        fDemandaVu = mcCalcula_C.Vu
                        fVn0 = mcCalcula_C.Vn
                        fVc0 = mcCalcula_C.Vc
                        fVs0 = mcCalcula_C.Vs
                        iPosicionEsfMaxVs = i

                        fEstribosAreaNecesaria = mcCalcula_C.Estribos_Area
                        mfEstribos_Separacion_Maxima = mcCalcula_C.Estribos_Separacion_Maxima
                    ElseIf mcCalcula_C.Vs = 0 Then

                        ' fRelac0 starts at 0, so the first row that needs no steel and has a
                        ' positive Vu becomes the reference. For example, Vu = 30, Φ = 0.75 and Vc
                        ' = 100 give a ratio of 0.4.
                        fRelac = mcCalcula_C.Vu / mcCalcula_C.CoeficienteFi / mcCalcula_C.Vc

                        If fRelac > fRelac0 Then 'verifica relación máxima sin necesidad de Vs

                            fVu0 = mcCalcula_C.Vu
                            fVn0_BajaDemanda = mcCalcula_C.Vn
                            fVc0_BajaDemanda = mcCalcula_C.Vc
                            fRelac0 = mcCalcula_C.Vu / mcCalcula_C.CoeficienteFi / mcCalcula_C.Vc
                            iPosicionEsfMaxVs0_BajaDemanda = i

                        End If
                    End If

                End If
            Next i

            ' When no row needs steel, the maximum spacing and the threshold depth come from the
            ' state left by the last row evaluated. For a rectangular section 0.6 wide, the depth
            ' is max(0.25, 0.3) = 0.3.
            If fVs0 = 0 Then

                mfEstribos_Separacion_Maxima = mcCalcula_C.Estribos_Separacion_Maxima

                'espaciamiento máximo fijado en corte no descontando el hormigón
                'arts 11.5.4.1 y 11.5.4.3
                If miTipoSeccion_C = CON_C_RECTANGULAR Then
                    fDiametroMinimoZonaNoArmada = Math.Max(250 / 1000#, Val(txtB_C.Text) / 2)
                ElseIf miTipoSeccion_C = CON_C_CIRCULAR Then
                    fDiametroMinimoZonaNoArmada = 250 / 1000#
                End If
            End If

            txtFiCorte.Text = Format(mcCalcula_C.CoeficienteFi, "0.##")

            ' A rectangular slab or footing that would need shear steel stops here with a
            ' recommendation. The results panels stay hidden.
            If fVs0 > 0 Then

                If miTipoSeccion_C = CON_C_RECTANGULAR And chkLosaZapata_C.Checked = True Then
                    MsgBox("Se recomienda aumentar las dimensiones del elemento para evitar poner armadura de corte.", MsgBoxStyle.Information, "Atención")
                    Exit Sub
                End If

                ' Stores the governing Vu and Vc from whichever group decided the design. The
                ' chosen row index is used next to select and scroll to that grid row.
                mfVu = fDemandaVu
                mfVc = fVc0
                txtVc.Text = Format(Math.Round(mfVc * 1000, 2), "0.00")
                txtVn.Text = Format(Math.Round(fVn0 * 1000, 2), "0.00")
                iPosicionEsfMaxVs0 = iPosicionEsfMaxVs
            Else
                mfVu = fVu0
                mfVc = fVc0_BajaDemanda
                txtVc.Text = Format(Math.Round(mfVc * 1000, 2), "0.00")
                txtVn.Text = Format(Math.Round(fVn0_BajaDemanda * 1000, 2), "0.00")
                iPosicionEsfMaxVs0 = iPosicionEsfMaxVs0_BajaDemanda
            End If

            dgvEsfuerzos_C.Rows(iPosicionEsfMaxVs0).Selected = True
            dgvEsfuerzos_C.CurrentCell = dgvEsfuerzos_C.Rows(iPosicionEsfMaxVs0).Cells(0)
            dgvEsfuerzos_C.FirstDisplayedScrollingRowIndex = iPosicionEsfMaxVs0


            If fVs0 = 0 Then
                ' In VB, And binds tighter than Or. Stirrups are skipped when (ratio ≤ 0.5 or H ≤
                ' the threshold depth) holds, the element is not a slab or footing, and
                ' unreinforced zones are allowed. They are also skipped for any rectangular slab
                ' or footing.
                If (fRelac0 <= 0.5 Or Val(txtH_C.Text) <= fDiametroMinimoZonaNoArmada) And chkLosaZapata_C.Checked = False And chkZonasSinArmar_C.Checked = True Or miTipoSeccion_C = CON_C_RECTANGULAR And chkLosaZapata_C.Checked = True Then
                    mfVs = 0
                    ' The area is reset so that MostrarResultados_C does not compare against a
                    ' previous run.
                    mf_EstribosAreaNecesaria = 0 ' Nothing is required: MostrarResultados_C must not compare with a previous run
                    txtVs.Text = Format(Math.Round(mfVs * 1000, 2), "0.00")
                    lblMensajeCorteResistencia.Text = "Vu <= 0.5 Φ Vc" & vbNewLine & vbNewLine & "No es necesaria armadura de corte según Art. 11.5.6.1."
                    pnlCorteEsfuerzos.Visible = True
                    GoTo SaltoSinCosasHastaProbarVersiones
                End If
            End If

            'si es necesaria la armadura de corte
            mfVs = fVs0
            txtVs.Text = Format(Math.Round(mfVs * 1000, 2), "0.00")

            ' When no row needed Vs but the skip above did not apply, minimum stirrups are still
            ' placed. The message states whether the ratio exceeded 0.5.
            If fVs0 = 0 Then
                If fRelac0 > 0.5 Then
                    lblMensajeCorteResistencia.Text = "Vu > 0.5 Φ Vc" & vbNewLine & vbNewLine & "Es necesaria armadura de corte mínima según Art. 11.5.6.1."
                Else
                    lblMensajeCorteResistencia.Text = "Vu <= 0.5 Φ Vc" & vbNewLine & vbNewLine & "Igualmente se dispondrá armadura de corte mínima"
                End If

            End If

            ' The area to supply is the larger of the computed and the minimum area. When no row
            ' needed Vs, fEstribosAreaNecesaria is still 0, so the minimum always governs.
            If fEstribosAreaNecesaria >= mcCalcula_C.Estribos_Area_Minima Then
                mf_EstribosAreaNecesaria = fEstribosAreaNecesaria
            Else
                mf_EstribosAreaNecesaria = mcCalcula_C.Estribos_Area_Minima
            End If

            txtArmadEstribosNecesaria.Text = Format(Math.Round(mf_EstribosAreaNecesaria * CON_M2_A_CM2, 2), "0.#0")

            If miTipoSeccion_C = CON_C_RECTANGULAR Then
                ' The leg count is always even. The ramas combo lists 2, 4, 6…, so index = legs \
                ' 2 - 1; for example, 4 legs gives index 1.
                iEstribosRamas = Estribos_Corte_Cantidad_Ramas() 'valores positivos pares
                If iEstribosRamas > 40 Then
                    MsgBox("La cantidad de ramas de estribos a colocar excede el valor máximo fijado de 40, revise la geometría.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Atención")
                    Exit Sub
                End If

            ElseIf miTipoSeccion_C = CON_C_CIRCULAR Then
                iEstribosRamas = 2

            End If

            ' Tries diameters from index 1 upward and stops at the first whose computed spacing
            ' reaches the minimum. The smallest diameter that fits is preferred.
            For i = 1 To UBound(mf_Estribos_Diametros)
                'recorre todos los diámetros

                fEstriboSeparac = Estribos_Corte_Separacion(mf_EstribosAreaNecesaria, i, iEstribosRamas)

                If fEstriboSeparac >= mfSeparacionMinimaEstribos Then
                    'corta por el menor diámetro que verifica toda la sección
                    Exit For
                End If

            Next i

            ' If no diameter reached the minimum, the For loop leaves i at UBound + 1.
            ' Decrementing it gives the largest diameter.
            If fEstriboSeparac < mfSeparacionMinimaEstribos Then
                'no era espaciamiento máximo sino mínimo
                i = i - 1

            ElseIf fEstriboSeparac > Math.Abs(mfEstribos_Separacion_Maxima) Then
                ' When the chosen spacing exceeds the maximum and the next smaller diameter still
                ' meets the minimum, the smaller one is used. Dimensionar then caps its spacing at
                ' the maximum.
                If i > 0 AndAlso Estribos_Corte_Separacion(mf_EstribosAreaNecesaria, i - 1, iEstribosRamas) >= mfSeparacionMinimaEstribos Then
                    'no cumple entonces toma la apertura por el que sí cumple
                    i = i - 1
                End If
            End If

            Estribos_Corte_Dimensionar(mf_EstribosAreaNecesaria, i, iEstribosRamas)

            cboEstriboDiametroC.SelectedIndex = i
            cboEstribosRamas.SelectedIndex = iEstribosRamas \ 2 - 1

            If miTipoSeccion_C = CON_C_RECTANGULAR Then
                lblRamasCantidad.Visible = True
                cboEstribosRamas.Visible = True

            ElseIf miTipoSeccion_C = CON_C_CIRCULAR Then
                lblRamasCantidad.Visible = False
                cboEstribosRamas.Visible = False

            End If


            pnlCorteEsfuerzos.Visible = True
            pnlEstribos_C.Visible = True

' The no-steel path jumps here. It skips the stirrup sizing but still shows the final values and
' the save and capture buttons.
SaltoSinCosasHastaProbarVersiones:


            MostrarResultados_C()
            pnlCorteValoresFinales.Visible = True
            btnGuardar_C.Visible = True
            btnCapturar_C.Visible = True

            mbActualizar_C = True


        End If

    End Sub


    ''' <summary>
    ''' Sizes the stirrups for a given diameter index and leg count and fills the stirrup labels. It
    ''' sets mf_EstribosAreaAdoptada and also overwrites mfVs with the steel actually provided,
    ''' which MostrarResultados_C uses afterwards.
    ''' </summary>
    Private Sub Estribos_Corte_Dimensionar(ByVal fAreaEstribos As Double, ByVal iDiametro As Integer, ByVal iCantidadRamas As Integer)

        Dim fSeparacion As Double


        ' After a fresh calculation the spacing is computed. Once the user has picked a spacing in
        ' the combo, that value is used instead.
        If cboEstribosSeparacion.SelectedIndex = -1 Then

            fSeparacion = Estribos_Corte_Separacion(fAreaEstribos, iDiametro, iCantidadRamas)

        Else

            fSeparacion = Val(cboEstribosSeparacion.Text) / CON_M_A_CM

        End If

        ' The sign of mfEstribos_Separacion_Maxima selects which article is cited; its absolute
        ' value is the cap.
        If fSeparacion > Math.Abs(mfEstribos_Separacion_Maxima) Then
            fSeparacion = Math.Abs(mfEstribos_Separacion_Maxima)
            If mfEstribos_Separacion_Maxima > 0 Then
                lblEstribosSeparacionMensaje.Text = "Se aplicó separación máxima de estribos, Art. 11.5.5.1."
            Else
                lblEstribosSeparacionMensaje.Text = "Se aplicó separación máxima de estribos, Art. 11.5.5.3."
            End If

        Else
            lblEstribosSeparacionMensaje.Text = ""
        End If

        If miTipoSeccion_C = CON_C_RECTANGULAR Then
            ' For rectangular sections, a leg count below the number needed for the maximum leg
            ' spacing only produces a recommendation and is not changed.
            If iCantidadRamas < Estribos_Corte_Cantidad_Ramas() Then
                lblRamasCantidadMensaje.Text = "Se recomienda incrementar la cantidad de ramas."
            Else
                lblRamasCantidadMensaje.Text = ""
            End If
        Else
            lblRamasCantidadMensaje.Text = ""
        End If

        ' Adopted area per unit length = legs × bar area / spacing. It can fall below the required
        ' area when the user has chosen a wider spacing or fewer legs.
        mf_EstribosAreaAdoptada = iCantidadRamas * mf_Estribos_Area(iDiametro) / fSeparacion

        If mf_EstribosAreaAdoptada < mf_EstribosAreaNecesaria Then
            lblEstribosAreaMensaje.Text = "La armadura adoptada es menor que la necesaria."
            lblEstribosAreaMensaje.ForeColor = Color.Red

        ElseIf mf_EstribosAreaNecesaria = mcCalcula_C.Estribos_Area_Minima Then
            lblEstribosAreaMensaje.Text = "Armadura mínima, Art. 11.5.6.3."
            lblEstribosAreaMensaje.ForeColor = Color.Blue
        Else
            lblEstribosAreaMensaje.Text = ""
        End If


        ' Writing the spacing back can fire the spacing combo's handler. That handler does nothing
        ' because the caller holds mbActualizar_C False.
        cboEstribosSeparacion.Text = fSeparacion * CON_M_A_CM

        txtArmadEstribosAdoptada.Text = Format(Math.Round(mf_EstribosAreaAdoptada * CON_M2_A_CM2, 2), "0.#0")

        ' Vs = Av/s × fy × d, using the adopted steel rather than the required area.
        mfVs = iCantidadRamas * mf_Estribos_Area(iDiametro) / fSeparacion * mf_fy * mcCalcula_C.D_Corte

    End Sub

    ''' <summary>
    ''' Returns the spacing that supplies exactly fAreaEstribos, rounded down to whole centimetres
    ''' (per the inline comment). The one exception is 12, which may round to 12.5. For example, a
    ''' raw 0.1257 gives 12 cm, and because 0.1257 &gt; 0.125 the result is 0.125.
    ''' </summary>
    Private Function Estribos_Corte_Separacion(ByVal fAreaEstribos As Double, ByVal iDiametro As Integer, _
    ByVal iCantidadRamas As Integer) As Double

        Dim iCent As Double
        Dim fSepar As Double

        iCent = Math.Floor(iCantidadRamas * mf_Estribos_Area(iDiametro) / fAreaEstribos * CON_M_A_CM) 'separación en centímetros

        If iCent = 12.0# Then
            'separación m
            If iCantidadRamas * mf_Estribos_Area(iDiametro) / fAreaEstribos > 0.125 Then
                fSepar = 0.125
            Else
                fSepar = 0.12
            End If
        Else
            fSepar = iCent / CON_M_A_CM
        End If

        Estribos_Corte_Separacion = fSepar

    End Function

    ''' <summary>
    ''' Leg count = (floor(clear width / maximum leg spacing) + 1) × 2. For example, Bw = 0.6, D1s =
    ''' 0.04 and a spacing of 0.4 give (floor(1.3) + 1) × 2 = 4.
    ''' </summary>
    Private Function Estribos_Corte_Cantidad_Ramas() As Double

        Estribos_Corte_Cantidad_Ramas = (Math.Floor(((mcCalcula_C.Bw - 2 * mcCalcula_C.D1s) / mfSeparacionMaximaRamas)) + 1) * 2
    End Function


    Private Sub cboEstriboDiametroC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEstriboDiametroC.SelectedIndexChanged

        ' The guard skips events raised while the button or another handler is filling the combos.
        ' It also keeps the handler from re-entering itself when Dimensionar changes the spacing
        ' text.
        If mbActualizar_C = True Then
            mbActualizar_C = False

            ' The leg count is rebuilt from the combo index, the inverse of index = legs \ 2 - 1.
            Estribos_Corte_Dimensionar(mf_EstribosAreaNecesaria, cboEstriboDiametroC.SelectedIndex, (cboEstribosRamas.SelectedIndex + 1) * 2)

            MostrarResultados_C()
            mbActualizar_C = True
        End If

    End Sub

    Private Sub cboEstribosRamas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEstribosRamas.SelectedIndexChanged

        If mbActualizar_C = True Then
            mbActualizar_C = False

            Estribos_Corte_Dimensionar(mf_EstribosAreaNecesaria, cboEstriboDiametroC.SelectedIndex, (cboEstribosRamas.SelectedIndex + 1) * 2)

            MostrarResultados_C()
            mbActualizar_C = True
        End If

    End Sub

    Private Sub cboEstribosSeparacion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEstribosSeparacion.SelectedIndexChanged

        If mbActualizar_C = True Then
            mbActualizar_C = False

            Estribos_Corte_Dimensionar(mf_EstribosAreaNecesaria, cboEstriboDiametroC.SelectedIndex, (cboEstribosRamas.SelectedIndex + 1) * 2)

            MostrarResultados_C()
            mbActualizar_C = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the As input and the moment column only for the detailed procedure. The moment column
    ''' is still read during calculation either way.
    ''' </summary>
    Private Sub chkProcedimientoDetallado_C_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProcedimientoDetallado_C.CheckedChanged

        lblAs_C.Visible = chkProcedimientoDetallado_C.Checked
        txtAs_C.Visible = chkProcedimientoDetallado_C.Checked

        dgvEsfuerzos_C.Columns(3).Visible = chkProcedimientoDetallado_C.Checked

        ' mbOcultarResultados_C becomes True after the first validated calculation. From then on,
        ' changing this option hides the stale results.
        If mbOcultarResultados_C = True Then
            OcultarTodo_C()
        End If


    End Sub

    Private Sub chkCorteTotal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCorteTotal_C.CheckedChanged
        If mbOcultarResultados_C = True Then
            OcultarTodo_C()
        End If
    End Sub

    Private Sub chkZonasSinArmar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZonasSinArmar_C.CheckedChanged
        If mbOcultarResultados_C = True Then
            OcultarTodo_C()
        End If
    End Sub
#End Region

End Class
