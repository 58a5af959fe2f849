Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Flexión Simple Recta"

    ''' <summary>
    ''' Shows the reinforcement that ArmaduraDimensionar_F or ArmaduraCambios_F left in the fields; it
    ''' sizes nothing. It runs with mbProcesar False, so the combos it sets leave their handlers idle.
    ''' Besides the text boxes it writes the effective covers read by Advertencias_F and the bar
    ''' spacing (and, for a slab, the bars per metre) read by DibujaArmaduras_F.
    ''' </summary>
    Private Sub ArmaduraMostrar_F()
        Dim lbLosa As Boolean = (miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA AndAlso chkLosaEstructural_F.Checked)
        ' Only the asymmetric sections have a top column, and only with compression bars. The doubly
        ' reinforced one shows one column, per face.
        Dim lbSuperior As Boolean = ((miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA OrElse miTipoSeccion_F = CON_F_T_ASIMETRICA) AndAlso Val(txtAPrimaS.Text) > 0)
        Dim lfAreaInferior As Double, lfAreaSuperior As Double
        Dim lfDiametro As Double, lfEstribo As Double
        Dim liBarras As Integer

        ' Circular section: nothing is sized per face and pnlFlexionCircularMensaje takes the middle
        ' column, so only the drawing is shown.
        If miTipoSeccion_F = CON_F_CIRCULAR Then
            DibujaArmaduras_F()
            Exit Sub
        End If

        cboDiamInferiorF.SelectedIndex = miDiametroBarrasInferiores
        cboDiamSuperiorF.SelectedIndex = miDiametroBarrasSuperiores
        If mfDiametroEstriboF = 0.0042 Then
            cboEstriboDiametro_F.Text = "4.2"
        Else
            cboEstriboDiametro_F.Text = Format(mfDiametroEstriboF * 1000, "")
        End If

        lfDiametro = mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)
        If lbLosa Then
            ' A slab is shown per metre of width (Bw = 1.00). The bars in that metre are rounded up,
            ' so they carry at least the area of the spacing. A slab has no stirrups.
            miCantidadBarrasInferiores = Math.Ceiling(1 / mfSeparacionArmaduraInferior)
            lfEstribo = 0
        Else
            ' Centre spacing of a full first layer spread over the clear width, as in
            ' ArmaduraDimensionar_F.
            liBarras = Math.Min(miCantidadBarrasInferiores, miCantidadMaximaCapaInferior)
            mfSeparacionArmaduraInferior = (mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado - mfDeltaAletas * lfDiametro) / (liBarras - 1)
            lfEstribo = mfDiametroEstriboF
        End If

        mfRecubrimientoInferiorEfectivo = RecubrimientoEfectivo_F(miCantidadBarrasInferiores, miCantidadMaximaCapaInferior, miCantidadCapasInferior, lfDiametro, lfEstribo)
        lfAreaInferior = miCantidadBarrasInferiores * mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) * CON_M2_A_CM2

        txtSeccionEfectivaInferior.Text = Format(Math.Round(lfAreaInferior, 2), "0.#0")
        txtTotalBarrasInferior.Text = Format(miCantidadBarrasInferiores, "")
        txtRecubrimientoEfectivoInferior.Text = Format(Math.Round(mfRecubrimientoInferiorEfectivo, 3), "0.###")
        ' Ratios as btnCalcularF_Click computes them for the required areas.
        If miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA Then
            If mbTratarComoColumna Then
                txtCuantiaInferiorEfectiva.Text = Format(Math.Round((2 * lfAreaInferior / (mf_Bw * mf_H * 100)), 2), "0.#0")
            Else
                txtCuantiaInferiorEfectiva.Text = Format(Math.Round((lfAreaInferior / (mf_Bw * (mf_H - mf_D1) * 100)), 2), "0.#0")
            End If
        ElseIf lbLosa Then
            txtCuantiaInferiorEfectiva.Text = Format(Math.Round((lfAreaInferior / (mf_Bw * (mf_H) * 100)), 2), "0.#0")
        Else
            txtCuantiaInferiorEfectiva.Text = Format(Math.Round((lfAreaInferior / (mf_Bw * (mf_H - mf_D1s) * 100)), 2), "0.#0")
        End If

        If lbSuperior Then
            lfDiametro = mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores)
            liBarras = Math.Min(miCantidadBarrasSuperiores, miCantidadMaximaCapaSuperior)
            mfSeparacionArmaduraSuperior = (mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado - mfDeltaAletas * lfDiametro) / (liBarras - 1)

            mfRecubrimientoSuperiorEfectivo = RecubrimientoEfectivo_F(miCantidadBarrasSuperiores, miCantidadMaximaCapaSuperior, miCantidadCapasSuperior, lfDiametro, mfDiametroEstriboF)
            lfAreaSuperior = miCantidadBarrasSuperiores * mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores) * CON_M2_A_CM2

            txtSeccionEfectivaSuperior.Text = Format(Math.Round(lfAreaSuperior, 2), "0.#0")
            txtTotalBarrasSuperior.Text = Format(miCantidadBarrasSuperiores, "")
            txtRecubrimientoEfectivoSuperior.Text = Format(Math.Round(mfRecubrimientoSuperiorEfectivo, 3), "0.###")
            txtCuantiaSuperiorEfectiva.Text = Format(Math.Round((lfAreaSuperior / (mf_Bw * (mf_H - mf_D1) * 100)), 2), "0.#0")
        Else
            ' No top bars: Advertencias_F then has no top cover to warn about.
            mfRecubrimientoSuperiorEfectivo = 0
        End If

        lblSeccionEfectiva.Visible = True
        lblTotalBarras.Visible = True
        lblRecubrimientoEfectivo.Visible = True
        lblCuantiasEfectivas.Visible = True
        txtSeccionEfectivaInferior.Visible = True
        txtTotalBarrasInferior.Visible = True
        txtRecubrimientoEfectivoInferior.Visible = True
        txtCuantiaInferiorEfectiva.Visible = True
        txtSeccionEfectivaSuperior.Visible = lbSuperior
        txtTotalBarrasSuperior.Visible = lbSuperior
        txtRecubrimientoEfectivoSuperior.Visible = lbSuperior
        txtCuantiaSuperiorEfectiva.Visible = lbSuperior

        lblMensajeArmadurasF.Text = msMensajeArmadurasF
        lblMensajeArmadurasF.Visible = True
        btnVerificar_F.Visible = True

        pnlDetalleArmaduras_F.Visible = True
        pnlArmaduraSeccion_F.Visible = True
        DibujaArmaduras_F()
    End Sub

    ''' <summary>
    ''' Effective cover: distance from the edge to the centroid of the bars. Layer j sits at cover +
    ''' stirrup + d/2 + (j-1)·(layer gap + d), as btnVerificar_F places it; only the last layer can
    ''' be partial.
    ''' </summary>
    Private Function RecubrimientoEfectivo_F(ByVal iBarras As Integer, ByVal iMaximaCapa As Integer, ByVal iCapas As Integer, ByVal fDiametro As Double, ByVal fEstribo As Double) As Double
        Dim fSuma As Double
        For iCapa As Integer = 1 To iCapas
            fSuma += Math.Min(iMaximaCapa, iBarras - (iCapa - 1) * iMaximaCapa) * (mfRecubrimientoF + fEstribo + fDiametro / 2 + (iCapa - 1) * (mfSeparacionMinimaBarrasDistintaCapa + fDiametro))
        Next
        Return fSuma / iBarras
    End Function

#End Region
End Class
