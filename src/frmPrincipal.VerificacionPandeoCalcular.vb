' Runs the calculations of the main form's two screens. The section check (_V) reads the
' reinforcement grid into bar arrays, hands them to mcCalcula_V, runs Verificacion_V and shows the
' governing result. The buckling calculation (_P) loads mcCalcula_P from the form's settings and
' calls Pandeo_Calculo_P. Both stop early unless gbLoginOK is set and their data check passes. For
' a rectangular column, the section check may verify a second time on a shrunken effective area.
' Two other handlers open the load and slenderness dialogs modally, filling the shared gfPandeoB,
' gdblPandeoH and giPandeoTipoSeccion arrays first.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a bar table from dgvArmaduras_V for section types 5 (rectangular) and 6 (T) and
    ''' passes it to mcCalcula_V. It then verifies, possibly a second time on a reduced area, and
    ''' sets the visibility and text of the result controls from mfCoefSeguridadMasDesfavorable_V.
    ''' </summary>
    Private Sub btnCalcular_V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular_V.Click

        Dim I As Integer
        ' Despite its name, lfYMin starts very low and is raised to the largest bar y; lfYMax
        ' starts very high and is lowered to the smallest. If the search is skipped, these extreme
        ' values survive.
        Dim lfYMin As Double = -99999999
        Dim lfYMax As Double = 99999999
        Dim lfAreaSeccion As Double
        Dim lfAreaEnAlma As Double
        Dim lfB As Double
        Dim lfH As Double
        Dim lfFactorArea As Double = 1
        Dim lbVerificaCuantiaMinima As Boolean
        Dim laiDiametro() As Double
        Dim laiDx() As Double
        Dim laiDy() As Double
        Dim lfaBarra_X(,) As Double
        Dim lfaBarra_Y(,) As Double
        Dim lfaBarra_Area(,) As Double
        Dim lfaBarra_Epsilon() As Double
        Dim lfaBarra_Sigma() As Double
        Dim lfaBarra_Pn() As Double
        Dim lfaBarra_MnX() As Double
        Dim lfaBarra_MnY() As Double
        Dim lfAsPai() As Double
        Dim liaBarrasCantidadTotal() As Integer

        If Not gbLoginOK Then
            MsgBox("Para realizar cualquier cálculo primero debe estar registrado para luego poder loguearse y utilizar el software." & vbCrLf & _
                   "Salga del programa y vuelva a entrar para registrarse y loguearse.", MsgBoxStyle.Critical, "Atención")
            Exit Sub
        End If

        If ChequearDatos_V() = False Then Exit Sub

        ' Repaints the form before the calculation runs in this same handler.
        Me.Refresh()

        mbOcultarResultados_V = True

        mcCalcula_V.Caso = miTipoSeccion_V
        mcCalcula_V.fpc = Val(txtFc.Text)
        mcCalcula_V.fy = Val(txtFy.Text)
        mcCalcula_V.DescontarHormigon = chkDescuentaHormigon.Checked
        mcCalcula_V.ElongacionMinimaEt = mfElongacionMinimaEt

        ' Each per-section array holds a single element, index 0, since this screen checks one
        ' section.
        ReDim laiDx(0), laiDy(0), laiDiametro(0)
        ReDim liaBarrasCantidadTotal(0)
        ReDim lfAsPai(0)

        Select Case miTipoSeccion_V
            Case 5, 6 'Obtiene dimensiones Bw y H
                mcCalcula_V.EstribosCerrados = True

                If miTipoSeccion_V = 5 Then 'Rectangular
                    mcCalcula_V.Dx = Val(txtBw_V.Text)
                    mcCalcula_V.Dy = Val(txtH_V.Text)
                    laiDx(0) = mcCalcula_V.Dx
                    laiDy(0) = mcCalcula_V.Dy
                    ' Gross area of the rectangle, used later for the reinforcement ratio and the
                    ' effective-area reduction.
                    lfAreaSeccion = mcCalcula_V.Dx * mcCalcula_V.Dy
                ElseIf miTipoSeccion_V = 6 Then 'T
                    mcCalcula_V.Bw = Val(txtBw_V.Text)
                    mcCalcula_V.H = Val(txtH_V.Text)
                    mcCalcula_V.B = Val(txtB_V.Text)
                    mcCalcula_V.Hf = Val(txtHf_V.Text)
                    mcCalcula_V.Dx = Val(txtBw_V.Text)
                    mcCalcula_V.Dy = Val(txtH_V.Text)
                    ' Flange plus web below the flange: for example B=1, Hf=0.1, H=0.5, Bw=0.2
                    ' gives 0.1 + 0.4·0.2 = 0.18.
                    lfAreaSeccion = Val(txtB_V.Text) * Val(txtHf_V.Text) + (Val(txtH_V.Text) - Val(txtHf_V.Text)) * Val(txtBw_V.Text)
                End If

                mcCalcula_V.Inicio() ' Calcula coordenadas de las barras, identifica mas y menos traccionada.

                ' A grid with one row whose y and area are both zero counts as no bars. The jump
                ' skips the search, so both sentinels remain and the first branch below adds two
                ' bars at ±Dy/2.
                If dgvArmaduras_V.RowCount = 1 Then
                    If Val(dgvArmaduras_V.Rows(0).Cells(1).Value) = 0 AndAlso Val(dgvArmaduras_V.Rows(0).Cells(2).Value) = 0 Then GoTo NO_HAY_BARRAS
                End If

                ' Toma la menos traccionada y mas traccionada tomando como área plástica la que figura en la planilla
                For I = 0 To dgvArmaduras_V.RowCount - 1
                    ' Bar y is measured from Yg: y = cell 1 − Yg. The smallest y marks the most
                    ' tensioned row, and mi_Barra_Mas_Traccionada_Real keeps that row index even
                    ' if a branch below replaces the working index.
                    If lfYMax > -mcCalcula_V.Yg + Val(dgvArmaduras_V.Rows(I).Cells(1).Value) Then
                        lfYMax = -mcCalcula_V.Yg + Val(dgvArmaduras_V.Rows(I).Cells(1).Value)
                        mi_Barra_Mas_Traccionada = I
                        mi_Barra_Mas_Traccionada_Real = I
                    End If

                    ' The largest y marks the least tensioned row. With ties, the first row found
                    ' keeps the role, because both comparisons are strict.
                    If lfYMin < -mcCalcula_V.Yg + Val(dgvArmaduras_V.Rows(I).Cells(1).Value) Then
                        lfYMin = -mcCalcula_V.Yg + Val(dgvArmaduras_V.Rows(I).Cells(1).Value)
                        mi_Barra_Menos_Traccionada = I
                    End If
                Next I

NO_HAY_BARRAS:
                ' Verifica solo la hilera mas y menos traccionada.
                If lfYMax >= 0 AndAlso lfYMin <= 0 Then 'Compresion en todas las barras no puede ocurrir

                    ReDim lfaBarra_X(1, 0), lfaBarra_Y(1, 0), lfaBarra_Area(1, 0)
                    ReDim lfaBarra_Epsilon(1), lfaBarra_Sigma(1), lfaBarra_Pn(1), lfaBarra_MnX(1), lfaBarra_MnY(1)

                    mi_Barra_Mas_Traccionada = 0
                    mi_Barra_Menos_Traccionada = 1

                    lfaBarra_Y(mi_Barra_Mas_Traccionada, 0) = -mcCalcula_V.Dy / 2
                    lfaBarra_Y(mi_Barra_Menos_Traccionada, 0) = mcCalcula_V.Dy / 2

                    liaBarrasCantidadTotal(0) = 2

                ElseIf lfYMax >= 0 Then 'No puede ocurrir

                    ' All bars are at or above y=0. The upper bound is RowCount, so there is one
                    ' slot beyond the grid rows, and an extra bar there becomes the most tensioned
                    ' one.
                    ReDim lfaBarra_X(dgvArmaduras_V.RowCount, 0), lfaBarra_Y(dgvArmaduras_V.RowCount, 0), lfaBarra_Area(dgvArmaduras_V.RowCount, 0)
                    ReDim lfaBarra_Epsilon(dgvArmaduras_V.RowCount), lfaBarra_Sigma(dgvArmaduras_V.RowCount), lfaBarra_Pn(dgvArmaduras_V.RowCount), lfaBarra_MnX(dgvArmaduras_V.RowCount), lfaBarra_MnY(dgvArmaduras_V.RowCount)

                    mi_Barra_Mas_Traccionada = dgvArmaduras_V.RowCount
                    ' The extra bar is placed at Dy − 2·Yg − lfYMin, where lfYMin is the largest
                    ' bar y found.
                    lfaBarra_Y(mi_Barra_Mas_Traccionada, 0) = mcCalcula_V.Dy - 2 * mcCalcula_V.Yg - lfYMin

                    liaBarrasCantidadTotal(0) = mi_Barra_Mas_Traccionada + 1

                ElseIf lfYMin <= 0 Then 'No puede ocurrir

                    ' All bars are at or below y=0. An extra slot at index RowCount holds a bar at
                    ' Dy − 2·Yg − lfYMax, which becomes the least tensioned one.
                    ReDim lfaBarra_X(dgvArmaduras_V.RowCount, 0), lfaBarra_Y(dgvArmaduras_V.RowCount, 0), lfaBarra_Area(dgvArmaduras_V.RowCount, 0)
                    ReDim lfaBarra_Epsilon(dgvArmaduras_V.RowCount), lfaBarra_Sigma(dgvArmaduras_V.RowCount), lfaBarra_Pn(dgvArmaduras_V.RowCount), lfaBarra_MnX(dgvArmaduras_V.RowCount), lfaBarra_MnY(dgvArmaduras_V.RowCount)

                    mi_Barra_Menos_Traccionada = dgvArmaduras_V.RowCount
                    lfaBarra_Y(mi_Barra_Menos_Traccionada, 0) = mcCalcula_V.Dy - 2 * mcCalcula_V.Yg - lfYMax

                    liaBarrasCantidadTotal(0) = mi_Barra_Menos_Traccionada + 1

                Else

                    ' Normal case: one slot per grid row, indexes 0 to RowCount−1.
                    ReDim lfaBarra_X(dgvArmaduras_V.RowCount - 1, 0), lfaBarra_Y(dgvArmaduras_V.RowCount - 1, 0), lfaBarra_Area(dgvArmaduras_V.RowCount - 1, 0)
                    ReDim lfaBarra_Epsilon(dgvArmaduras_V.RowCount - 1), lfaBarra_Sigma(dgvArmaduras_V.RowCount - 1), lfaBarra_Pn(dgvArmaduras_V.RowCount - 1), lfaBarra_MnX(dgvArmaduras_V.RowCount - 1), lfaBarra_MnY(dgvArmaduras_V.RowCount - 1)

                    liaBarrasCantidadTotal(0) = dgvArmaduras_V.RowCount

                End If

                lfAsPai(0) = 0
                For I = 0 To dgvArmaduras_V.RowCount - 1
                    If Val(dgvArmaduras_V.Rows(I).Cells(2).Value) > 0 Then
                        lfaBarra_X(I, 0) = 0
                        lfaBarra_Y(I, 0) = -mcCalcula_V.Yg + Val(dgvArmaduras_V.Rows(I).Cells(1).Value)
                        lfaBarra_Area(I, 0) = Val(dgvArmaduras_V.Rows(I).Cells(2).Value) / CON_M2_A_CM2
                        lfAsPai(0) += lfaBarra_Area(I, 0)
                    End If
                Next

                If miTipoSeccion_V = 5 Then  ' VIGA RECTANGULAR simple
                    If radColumna_V.Checked Then ' VERIFICACION V FAJA (mbTratarComoColumna) / COLUMNA ( armadura simetrica respecto de baricentro)
                        mbTratarComoColumna = True
                        If mbArmaduraMinima Then
                            ' With minimum reinforcement enforced, a column with As/A below 0.005
                            ' is rejected before any verification runs.
                            If lfAsPai(0) / lfAreaSeccion < 0.005 Then
                                MsgBox("La sección tiene una cuantía inferior al 0.5% y por lo tanto no es reglamentaria.", MsgBoxStyle.Critical, "Operación cancelada")
                                lblCalculando_V.Visible = False
                                Exit Sub
                            End If
                        End If
                    Else ' VIGA ( no col simetrica)
                        mbTratarComoColumna = False
                    End If
                ElseIf miTipoSeccion_V = 6 Then
                    mbTratarComoColumna = False
                End If
        End Select

        ' These arrays are passed as references; the reduction block below changes lfaBarra_Y in
        ' place and hands the same arrays over again.
        mcCalcula_V.Lado_X = laiDx
        mcCalcula_V.Lado_Y = laiDy
        mcCalcula_V.Diametro = laiDiametro

        mcCalcula_V.Barra_X = lfaBarra_X
        mcCalcula_V.Barra_Y = lfaBarra_Y
        mcCalcula_V.Barra_Area = lfaBarra_Area

        mcCalcula_V.Barras_Epsilon = lfaBarra_Epsilon
        mcCalcula_V.Barras_Sigma = lfaBarra_Sigma
        mcCalcula_V.Barras_Pn = lfaBarra_Pn
        mcCalcula_V.Barras_MnX = lfaBarra_MnX
        mcCalcula_V.Barras_MnY = lfaBarra_MnY

        mcCalcula_V.Seccion_Area_Barras = lfAsPai

        mcCalcula_V.Barras_Cantidad_Total = liaBarrasCantidadTotal

        mcCalcula_V.Barra_Menos_Traccionada = mi_Barra_Menos_Traccionada
        mcCalcula_V.Barra_Mas_Traccionada = mi_Barra_Mas_Traccionada
        mcCalcula_V.Barra_Mas_Traccionada_Real = mi_Barra_Mas_Traccionada_Real

        ' First verification. It sets mfCoefSeguridadMasDesfavorable_V, which decides whether the
        ' reduced-area pass runs and what is shown.
        If Verificacion_V() = False Then
            lblCalculando_V.Visible = False
            Exit Sub
        End If

        If miTipoSeccion_V = 5 Then 'Si es rectangular y Area Efectiva Reducida y Coeficiente Mayor que 1 ajusta dx/dy y define si condiciciones iniciales son ambas simetricas
            ' The reduction applies only to a rectangular section treated as a column that
            ' verifies with a coefficient of at least 1 (after rounding to two decimals) and whose
            ' ratio is below CON_COLUMNAS_CUANTIA_MINIMA.
            If mbAreaEfectivaReducida AndAlso mbTratarComoColumna AndAlso Math.Round(mfCoefSeguridadMasDesfavorable_V, 2) >= 1 AndAlso lfAsPai(0) / lfAreaSeccion < CON_COLUMNAS_CUANTIA_MINIMA Then

                lbVerificaCuantiaMinima = True

                ' lfFactorArea is the ratio in percent, and both sides are scaled by its square
                ' root. Example: B=0.3, H=0.5, As/A=0.008 gives factor 0.8, Dx≈0.268, Dy≈0.447,
                ' area 0.12. The new As/area is always 1/100.
                lfFactorArea = lfAsPai(0) / lfAreaSeccion * 100
                lfB = mcCalcula_V.Dx
                lfH = mcCalcula_V.Dy
                lfAreaEnAlma = lfB / lfH

                mcCalcula_V.Dx = Math.Sqrt(lfB * lfH * lfFactorArea * lfAreaEnAlma)
                mcCalcula_V.Dy = mcCalcula_V.Dx / lfAreaEnAlma

                lfAreaSeccion = mcCalcula_V.Dx * mcCalcula_V.Dy

                ' Bar heights are scaled by the same factor as Dy, so the bars keep their relative
                ' positions in the smaller section.
                For I = 0 To liaBarrasCantidadTotal(0) - 1
                    lfaBarra_Y(I, 0) = lfaBarra_Y(I, 0) * mcCalcula_V.Dy / lfH
                Next I

                ' Inicio runs again for the new dimensions, so the reduced sides and the bar arrays
                ' have to be handed over again after it. Without that, the second verification
                ' would not use the section built here.
                mcCalcula_V.Inicio() ' Vuelve a calcular con las nuevas dimensiones

                laiDx(0) = mcCalcula_V.Dx
                laiDy(0) = mcCalcula_V.Dy
                mcCalcula_V.Lado_X = laiDx
                mcCalcula_V.Lado_Y = laiDy
                mcCalcula_V.Barra_X = lfaBarra_X
                mcCalcula_V.Barra_Y = lfaBarra_Y
                mcCalcula_V.Barra_Area = lfaBarra_Area

                mcCalcula_V.Seccion_Area_Barras = lfAsPai

                mcCalcula_V.Barras_Cantidad_Total = liaBarrasCantidadTotal

                mcCalcula_V.Barra_Menos_Traccionada = mi_Barra_Menos_Traccionada
                mcCalcula_V.Barra_Mas_Traccionada = mi_Barra_Mas_Traccionada

                If Verificacion_V() = False Then
                    lblCalculando_V.Visible = False
                    Exit Sub
                End If
            End If
        End If

        ' Total steel area is converted back with CON_M2_A_CM2 for display.
        txtAsTot_V.Text = Format(lfAsPai(0) * CON_M2_A_CM2, "0.#0")
        If mbTratarComoColumna Then
            lblCuantia_V.Visible = True
            txtCuantia_V.Visible = True
            ' After a reduction, lfAreaSeccion is the reduced area, so the ratio shown is the one
            ' of the effective section.
            txtCuantia_V.Text = Format(Math.Round(lfAsPai(0) / lfAreaSeccion * 100, 2), "0.#0")
        Else
            lblCuantia_V.Visible = False
            txtCuantia_V.Visible = False
        End If

        ' −9999999 is the value the ductility message below is tied to. Pn is shown only if the
        ' governing load state has a nonzero value in column 1.
        If mfCoefSeguridadMasDesfavorable_V = -9999999 Then 'Ductilidad
            If Val(dgvEsfuerzos_V.Rows(miEstadoMasDesfavorable_V).Cells(1).Value) = 0 Then
                lblPn_V.Visible = False
                txtPn_V.Visible = False
            Else
                lblPn_V.Visible = True
                txtPn_V.Visible = True
            End If
            lblMn_V.Visible = True
            txtMn_V.Visible = True
            lblCoef_V.Visible = False
            txtCoef_V.Visible = False
        ElseIf mfCoefSeguridadMasDesfavorable_V < 0 Then ' Solo coeficiente de flexion dio negativo
            lblPn_V.Visible = False
            txtPn_V.Visible = False
            lblMn_V.Visible = True
            txtMn_V.Visible = True
            lblCoef_V.Visible = True
            txtCoef_V.Visible = True
            lblCoef_V.Text = "ΦMn/Mu ="
        Else
            lblPn_V.Visible = True
            txtPn_V.Visible = True
            lblCoef_V.Visible = True
            txtCoef_V.Visible = True
            ' When the governing state has zero in both moment columns (2 and 3), only the axial
            ' ratio applies, and Mn is hidden.
            If Val(dgvEsfuerzos_V.Rows(miEstadoMasDesfavorable_V).Cells(2).Value) = 0 AndAlso Val(dgvEsfuerzos_V.Rows(miEstadoMasDesfavorable_V).Cells(3).Value) = 0 Then
                lblMn_V.Visible = False
                txtMn_V.Visible = False
                lblCoef_V.Text = "ΦPn/Pu = "
            Else
                lblMn_V.Visible = True
                txtMn_V.Visible = True
                lblCoef_V.Text = "ΦPn/Pu = ΦMn/Mu ="
            End If
        End If

        ' Design strengths are mfFi times the nominal values from mcCalcula_V, scaled by 1000 and
        ' rounded to two decimals.
        txtPn_V.Text = Format(Math.Round(mfFi * mcCalcula_V.Pn * 1000, 2), "0.#0")
        txtMn_V.Text = Format(Math.Round(mfFi * mcCalcula_V.MnX * 1000, 2), "0.#0")
        txtCoef_V.Text = Format(Math.Abs(mfCoefSeguridadMasDesfavorable_V), "0.#0")

        ' The test reads the formatted text, so a coefficient that rounds up to 1.00 on display
        ' counts as passing.
        If Val(txtCoef_V.Text) < 1 OrElse mfCoefSeguridadMasDesfavorable_V = -9999999 Then 'Ductilidad
            picOK_V.Visible = False
            picNotOK_V.Visible = True
            If mfCoefSeguridadMasDesfavorable_V = -9999999 Then
                lblMensajeV.Text = "La sección no cumple el criterio de ductilidad del Art. 10.3.5."
            Else
                lblMensajeV.Text = "La sección no verifica"
            End If
        Else
            picOK_V.Visible = True
            picNotOK_V.Visible = False
            lblMensajeV.Text = "La sección verifica"
        End If

        ' Copies the force resultants and the maximum axial capacity out of mcCalcula_V into form
        ' fields after the last verification.
        mf_Cc = mcCalcula_V.Cc
        mf_Cs = mcCalcula_V.Cs
        mf_Ts = mcCalcula_V.Ts
        mf_Pn_max = mcCalcula_V.Pn_max
        ' The pure-compression capacity is scaled by its own coefficient, not by mfFi.
        mf_Fi_Pn_max = mcCalcula_V.CoeficienteFiCompresionPura * mf_Pn_max
        mi_Barra_Mas_Traccionada_Real = mcCalcula_V.Barra_Mas_Traccionada_Real

        ' The strain diagram is drawn only when the governing coefficient is nonzero.
        If mfCoefSeguridadMasDesfavorable_V <> 0 Then
            DibujaDeformaciones_V()
            picDeformaciones_V.Visible = True
        End If

        pnlVerificacion.Visible = True
        btnDiagramaInteraccion_V.Visible = True
        lblCalculando_V.Visible = False
        btnGuardar_V.Visible = True
        btnCapturar_V.Visible = True

        ' Shown last, after the results are on screen, only when the reduced section was used.
        If lbVerificaCuantiaMinima Then MsgBox("Se ha aplicado el Art. 10.8.4. y todos los cálculos, dibujos y gráficos se han hecho utilizando el 'Area efectiva reducida'.", MsgBoxStyle.Information, "Atención")

    End Sub


    ''' <summary>
    ''' Opens the load dialog modally. Only a confirmed and modified edit hides previous results and
    ''' updates gbPandeoCargasOK.
    ''' </summary>
    Private Sub btnEsfuerzos_P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPandroCargas_P.Click

        frmPandeoCargas.ShowDialog()

        If frmPandeoCargas.Cancelado = False Then
            If frmPandeoCargas.Modificado = True Then
                If mbOcultarResultados_P = True Then OcultarTodo_P()
                gbPandeoCargasOK = frmPandeoCargas.DatosCorrectos
            End If
        End If

        ' Setting the default form instance to Nothing makes the next use start from a new
        ' instance.
        frmPandeoCargas = Nothing

    End Sub

    Private Sub btnEsbelteces_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPandeoEsbelteces_P.Click

        ' Elastic modulus as 4700·√f'c; for example, f'c=25 gives 23500.
        gdblEc = 4700 * Math.Sqrt(Val(txtFc.Text))

        If miTipoSeccion_P = CON_P_RECTANGULAR Then
            ' Both sides must be numeric and positive before the dialog opens.
            If IsNumeric(txtDx_P.Text) = False OrElse Val(txtDx_P.Text) <= 0 Then
                MsgBox("Valor incorrecto de Dx, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                txtDx_P.Focus()
                Exit Sub
            End If
            If IsNumeric(txtDy_P.Text) = False OrElse Val(txtDy_P.Text) <= 0 Then
                MsgBox("Valor incorrecto de Dy, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                txtDy_P.Focus()
                Exit Sub
            End If
            ' For a rectangle, entries 4, 1 and 7 get type 1. Column 0 holds B=Dx, H=Dy, and
            ' column 1 holds the sides swapped.
            giPandeoTipoSeccion(4, 0) = 1 : giPandeoTipoSeccion(4, 1) = 1
            gfPandeoB(4, 0) = Val(txtDx_P.Text)
            gdblPandeoH(4, 0) = Val(txtDy_P.Text)
            gfPandeoB(4, 1) = Val(txtDy_P.Text)
            gdblPandeoH(4, 1) = Val(txtDx_P.Text)

            giPandeoTipoSeccion(1, 0) = 1 : giPandeoTipoSeccion(1, 1) = 1
            gfPandeoB(1, 0) = Val(txtDx_P.Text)
            gdblPandeoH(1, 0) = Val(txtDy_P.Text)
            gfPandeoB(1, 1) = Val(txtDy_P.Text)
            gdblPandeoH(1, 1) = Val(txtDx_P.Text)

            giPandeoTipoSeccion(7, 0) = 1 : giPandeoTipoSeccion(7, 1) = 1
            gfPandeoB(7, 0) = Val(txtDx_P.Text)
            gdblPandeoH(7, 0) = Val(txtDy_P.Text)
            gfPandeoB(7, 1) = Val(txtDy_P.Text)
            gdblPandeoH(7, 1) = Val(txtDx_P.Text)
        Else
            If IsNumeric(txtD_P.Text) = False OrElse Val(txtD_P.Text) <= 0 Then
                MsgBox("Valor incorrecto de D, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                txtD_P.Focus()
                Exit Sub
            End If
            ' For a circle, the same entries get type 2 and only H is set, to D, in both columns.
            giPandeoTipoSeccion(4, 0) = 2 : giPandeoTipoSeccion(4, 1) = 2
            gdblPandeoH(4, 0) = Val(txtD_P.Text)
            gdblPandeoH(4, 1) = Val(txtD_P.Text)

            giPandeoTipoSeccion(1, 0) = 2 : giPandeoTipoSeccion(1, 1) = 2
            gdblPandeoH(1, 0) = Val(txtD_P.Text)
            gdblPandeoH(1, 1) = Val(txtD_P.Text)

            giPandeoTipoSeccion(7, 0) = 2 : giPandeoTipoSeccion(7, 1) = 2
            gdblPandeoH(7, 0) = Val(txtD_P.Text)
            gdblPandeoH(7, 1) = Val(txtD_P.Text)
        End If

        frmPandeoEsbelteces.ShowDialog()

        ' Same rule as the load dialog: results are hidden and gbPandeoEsbeltecesOK is updated
        ' only on a confirmed and modified edit.
        If frmPandeoEsbelteces.Cancelado = False Then
            If frmPandeoEsbelteces.Modificado = True Then
                If mbOcultarResultados_P = True Then OcultarTodo_P()
                gbPandeoEsbeltecesOK = frmPandeoEsbelteces.DatosCorrectos
            End If
        End If

        frmPandeoEsbelteces = Nothing

    End Sub

    ''' <summary>
    ''' Clears earlier results, checks the data, loads mcCalcula_P from the form and the module
    ''' settings, calls Inicio, and runs Pandeo_Calculo_P. A failure there only hides the busy
    ''' label.
    ''' </summary>
    Private Sub btnCalcular_P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular_P.Click

        If Not gbLoginOK Then
            MsgBox("Para realizar cualquier cálculo primero debe estar registrado para luego poder loguearse y utilizar el software." & vbCrLf & _
                   "Salga del programa y vuelva a entrar para registrarse y loguearse.", vbCritical, "Atención")
            Exit Sub
        End If

        mbActualizar_P = False

        lblArmadurasMensaje_P.Text = ""

        ' Hides the earlier results before validation, so a failed check leaves no stale output on
        ' screen.
        OcultarResultados_P()

        If ChequearDatos_P() = False Then Exit Sub

        lblCalculando_P.Visible = True
        Me.Refresh()
        ' From now on, a modified edit in either dialog hides these results through OcultarTodo_P.
        mbOcultarResultados_P = True


        mcCalcula_P.Caso = miTipoSeccion_P
        mcCalcula_P.fpc = Val(txtFc.Text)
        mcCalcula_P.fy = Val(txtFy.Text)
        ' The nominal aggregate size is divided by 1000 before it is passed on.
        mcCalcula_P.TamanioAgregado = Val(txtDiamNominal.Text) / 1000
        mcCalcula_P.DescontarHormigon = chkDescuentaHormigon.Checked
        mcCalcula_P.EstribosCerrados = radEstribosCerrados_P.Checked
        mcCalcula_P.Columnas_Menor_Diametro = mi_Columna_Menor_Diametro
        mcCalcula_P.Columnas_Mayor_Diametro = mi_Columna_Mayor_Diametro
        mcCalcula_P.Columnas_Cantidad_Diametros = mi_BarraCantidadDiametros
        mcCalcula_P.Columnas_Sep_Maxima = mf_Barra_Sep_Max_Columnas
        mcCalcula_P.Columnas_Lado_Minimo_Barras_En_Caras = mf_Lado_Minimo_Barras_En_Caras
        mcCalcula_P.Columnas_Cuantia_Maxima_Usuario = mf_Columnas_Cuantia_Maxima_Usuario
        mcCalcula_P.Columnas_Cuadradas_Simetricas = mb_Columnas_Cuadradas_Simetricas
        ' With closed ties the configured minimum bar count is used; otherwise the minimum is
        ' fixed at 6.
        mcCalcula_P.Columnas_Circulares_Barras_Minimas = IIf(radEstribosCerrados_P.Checked, mi_Columnas_Circulares_Barras_Minimas, 6)
        mcCalcula_P.Columnas_Circulares_Esquema = mi_Columnas_Circulares_Esquema
        If radColumnas_Rigidez_10_11.Checked Then
            mcCalcula_P.Columnas_Rigidez = 0
        Else
            mcCalcula_P.Columnas_Rigidez = 1
        End If

        mcCalcula_P.Recubrimiento = Val(txtRec_P.Text)
        mcCalcula_P.Dx = Val(txtDx_P.Text)
        mcCalcula_P.Dy = Val(txtDy_P.Text)
        mcCalcula_P.H = Val(txtD_P.Text)

        ' Inicio runs after every input is set and before Pandeo_Calculo_P, which uses
        ' mcCalcula_P.
        mcCalcula_P.Inicio()

        If Pandeo_Calculo_P() = False Then
            lblCalculando_P.Visible = False
            Exit Sub
        End If

        lblCalculando_P.Visible = False

        ' The notice appears only when the option is on, the governing state has a positive Pu,
        ' and the chosen reinforcement is below the 1% minimum.
        If mbAreaEfectivaReducida Then
            If gfPu_P(miEstadoMasDesfavorable_P) > 0 Then
                If mcCalcula_P.Seccion_Cuantia(miArmaduraElegida_P) < CON_COLUMNAS_CUANTIA_MINIMA Then
                    MsgBox("Se ha aplicado el Art. 10.8.4. y todos los cálculos, dibujos y gráficos se han hecho utilizando el 'Area efectiva reducida'.", _
                        MsgBoxStyle.Information, "Atención")
                End If
            End If
        End If

    End Sub

End Class
