' Shows and hides the input, picture and result controls of the form's calculation tabs, whose
' members carry the suffixes _F, _V, _C, _O and _P, and reacts to grid edits, pastes and row
' buttons. The Ocultar* routines each hide one group of controls, and each OcultarTodo_* routine
' calls its tab's hiders and then sets the matching mbOcultarResultados_* flag to False. The grid
' CellValueChanged handlers reformat the edited cell through FormatearCelda and call OcultarTodo_*
' only while that flag is True, so results on screen vanish once their inputs change. Ctrl+V in a
' grid goes through PasteData, which writes tab-separated clipboard text into cells from the
' current cell on. Option Strict Off allows the late-bound sender.Rows calls and the mixing of
' Object cell values with strings.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Métodos y funciones - Interface"
    ''' <summary>
    ''' Rebuilds the _V tab for this section type. The three hide routines run first and the
    ''' T-section controls are re-shown after them; in the other order the hiders would undo the
    ''' re-shown controls.
    ''' </summary>
    Private Sub Flexion_Seccion_T_V()
        miTipoSeccion_V = 6 'viga placa T doblemente armada
        OcultarDimensiones_V()
        OcultarSecciones_V()
        OcultarTodo_V(True) 'True = ocultar área de las armaduras
        picSeccion2_V.Visible = True
        lblInfo1_V.Visible = True
        btnCalcular_V.Visible = True
        pnlDimensiones_V.Visible = True
        pnlEsfuerzos_V.Visible = True
        pnlArmaduras_V.Visible = True
        lblDPrima_V.Visible = False
        txtDPrima_V.Visible = False
        lblBw_V.Visible = True
        txtBw_V.Visible = True
        txtBw_V.Enabled = True
        lblH_V.Visible = True
        txtH_V.Visible = True
        lblB_V.Visible = True
        txtB_V.Visible = True
        lblHf_V.Visible = True
        txtHf_V.Visible = True
        ' Captions and tooltips of these shared controls are assigned on every call, so whatever
        ' text was on them before is replaced.
        lblH_V.Text = "h (m) ="
        ToolTip1.SetToolTip(lblH_V, "Altura total de la sección transversal")
        ToolTip1.SetToolTip(txtH_V, "Altura total de la sección transversal")
        ToolTip1.SetToolTip(lblBw_V, "Ancho del alma de un elemento con alas")
        ToolTip1.SetToolTip(txtBw_V, "Ancho del alma de un elemento con alas")
        lblBw_V.Text = "bw (m) ="
        ' Column 2 of the moment grid gets the sign rule as its tooltip.
        dgvEsfuerzos_V.Columns(2).ToolTipText = "Momento flexor mayorado (se toma siempre positivo: compresión en el borde superior)"
    End Sub
    ''' <summary>
    ''' Three-way switch on the section radio buttons. T shows both free-distance inputs with
    ''' PicSeccion2_F, L shows only the left distance with picSeccion2A_F, and with neither checked
    ''' the span inputs and the effective-width button are hidden while PicSeccion2_F stays visible.
    ''' </summary>
    Private Sub VigaPlacaVisibilidad()
        If radVigaT.Checked Then
            PicSeccion2_F.Visible = True
            picSeccion2A_F.Visible = False
            lblLuzViga.Visible = True
            txtLuzViga.Visible = True
            lblLuzLosa1.Visible = True
            txtDistIzq.Visible = True
            lblLuzLosa2.Visible = True
            txtDistDer.Visible = True
            lblLuzLosa1.Text = "Dist. libre izquierda (m) ="
            lblLuzLosa2.Text = "Dist. libre derecha (m) ="
            ToolTip1.SetToolTip(lblLuzLosa1, "Distancia libre al alma de la viga adyacente izquierda")
            ToolTip1.SetToolTip(txtDistIzq, "Distancia libre al alma de la viga adyacente izquierda")
            ToolTip1.SetToolTip(lblLuzLosa2, "Distancia libre al alma de la viga adyacente derecha")
            ToolTip1.SetToolTip(txtDistDer, "Distancia libre al alma de la viga adyacente derecha")
            ToolTip1.SetToolTip(btnCalcular_B, "Calcula el ancho efectivo de losa 'b' para una viga T, Art. 8.10.2.")
            btnCalcular_B.Visible = True
        ElseIf radVigaL.Checked Then
            PicSeccion2_F.Visible = False
            picSeccion2A_F.Visible = True
            lblLuzViga.Visible = True
            txtLuzViga.Visible = True
            lblLuzLosa1.Visible = True
            txtDistIzq.Visible = True
            lblLuzLosa2.Visible = False
            txtDistDer.Visible = False
            lblLuzLosa1.Text = "Dist. libre (m) ="
            ToolTip1.SetToolTip(lblLuzLosa1, "Distancia libre al alma de la viga adyacente")
            ToolTip1.SetToolTip(txtDistIzq, "Distancia libre al alma de la viga adyacente")
            ToolTip1.SetToolTip(btnCalcular_B, "Calcula el ancho efectivo de losa 'b' para una viga L, Art. 8.10.3.")
            btnCalcular_B.Visible = True
        Else
            PicSeccion2_F.Visible = True
            picSeccion2A_F.Visible = False
            lblLuzViga.Visible = False
            txtLuzViga.Visible = False
            lblLuzLosa1.Visible = False
            txtDistIzq.Visible = False
            lblLuzLosa2.Visible = False
            txtDistDer.Visible = False
            btnCalcular_B.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Hides every _F dimension input and the reinforcement summary fields. It also blanks txtAs
    ''' and txtAPrimaS, so old areas do not reappear when those boxes are shown again.
    ''' </summary>
    Private Sub OcultarDimensiones_F()
        chkLosaEstructural_F.Visible = False
        lblBw_F.Visible = False
        txtBw_F.Visible = False
        lblH_F.Visible = False
        txtH_F.Visible = False
        lblB_F.Visible = False
        txtB_F.Visible = False
        lblHf_F.Visible = False
        txtHf_F.Visible = False
        lblBarrasCircular_F.Visible = False
        txtBarrasCircular_F.Visible = False
        lblDPrima_F.Visible = False
        txtDPrima_F.Visible = False
        lblDPrimaS_F.Visible = False
        txtDPrimaS_F.Visible = False
        pnlColumnaViga_F.Visible = False
        radEstribosCerrados_F.Visible = False
        radZunchos_F.Visible = False
        lblAsTot.Visible = False
        txtAsTot.Visible = False
        lblAMin.Visible = False
        txtAMin.Visible = False
        lblAMax.Visible = False
        txtAMax.Visible = False
        lblCuantiaInferior.Visible = False
        txtCuantiaInferior.Visible = False
        lblCuantiaSuperior.Visible = False
        txtCuantiaSuperior.Visible = False
        pnlVigaPlaca.Visible = False
        pnlCircular_Armaduras_F.Visible = False
        txtAs.Text = ""
        txtAPrimaS.Text = ""
    End Sub
    ''' <summary>
    ''' Hides all _V dimension controls and lblInfo1_V. Callers such as Flexion_Seccion_T_V then
    ''' re-show the ones their section needs.
    ''' </summary>
    Private Sub OcultarDimensiones_V()
        lblBw_V.Visible = False
        txtBw_V.Visible = False
        lblH_V.Visible = False
        txtH_V.Visible = False
        lblB_V.Visible = False
        txtB_V.Visible = False
        lblHf_V.Visible = False
        txtHf_V.Visible = False
        lblDPrima_V.Visible = False
        txtDPrima_V.Visible = False
        pnlColumnaViga_V.Visible = False
        radEstribosCerrados_V.Visible = False
        radZunchos_V.Visible = False
        lblInfo1_V.Visible = False
    End Sub
    Private Sub OcultarDimensiones_C()
        lblB_C.Visible = False
        txtB_C.Visible = False
        lblH_C.Visible = False
        txtH_C.Visible = False
        lblDPrimaS_C.Visible = False
        txtDPrimaS_C.Visible = False
    End Sub
    ''' <summary>
    ''' Does more than hide. The X/Y side bar combos are shown when miTipoSeccion_O is 8 and hidden
    ''' otherwise, so calling this after miTipoSeccion_O changes also brings those combos in line.
    ''' </summary>
    Private Sub OcultarDimensiones_O()
        'OK 19.04.06

        lblRec_O.Visible = False
        txtRec_O.Visible = False
        lblDx_O.Visible = False
        txtDx_O.Visible = False
        lblDy_O.Visible = False
        txtDy_O.Visible = False
        lblD_O.Visible = False
        txtD_O.Visible = False
        radEstribosCerrados_O.Visible = False
        radZunchos_O.Visible = False

        If miTipoSeccion_O = 8 Then
            lblLadoX_O.Visible = True
            cboLadoXCantidad_O.Visible = True
            cboLadoXDiametro_O.Visible = True
            lblLadoY_O.Visible = True
            cboLadoYCantidad_O.Visible = True
            cboLadoYDiametro_O.Visible = True
        Else
            lblLadoX_O.Visible = False
            cboLadoXCantidad_O.Visible = False
            cboLadoXDiametro_O.Visible = False
            lblLadoY_O.Visible = False
            cboLadoYCantidad_O.Visible = False
            cboLadoYDiametro_O.Visible = False
        End If

    End Sub
    Private Sub OcultarDimensiones_P()
        lblRec_P.Visible = False
        txtRec_P.Visible = False
        lblDx_P.Visible = False
        txtDx_P.Visible = False
        lblDy_P.Visible = False
        txtDy_P.Visible = False
        lblD_P.Visible = False
        txtD_P.Visible = False
        radEstribosCerrados_P.Visible = False
        radZunchos_P.Visible = False
    End Sub
    ''' <summary>
    ''' Any exception from reaching Columns(3) is swallowed, for example an index out of range when
    ''' the grid has fewer than four columns. MostrarColumnaAreas_F has no such guard.
    ''' </summary>
    Private Sub OcultarColumnaAreas_F()
        Try
            dgvEsfuerzos_F.Columns(3).Visible = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub MostrarColumnaAreas_F()
        dgvEsfuerzos_F.Columns(3).Visible = True
    End Sub
    ''' <summary>
    ''' With bSoloResultados True, pnlDetalleArmaduras_F stays as it is and only the
    ''' effective-reinforcement outputs, pictures and save/capture buttons are hidden. With False,
    ''' that panel is hidden too. OcultarTodo_F passes False.
    ''' </summary>
    Private Sub OcultarArmaduras_F(ByVal bSoloResultados As Boolean)
        If Not bSoloResultados Then pnlDetalleArmaduras_F.Visible = False
        lblSeccionEfectiva.Visible = False
        lblTotalBarras.Visible = False
        lblCuantiasEfectivas.Visible = False
        lblRecubrimientoEfectivo.Visible = False
        txtSeccionEfectivaInferior.Visible = False
        txtTotalBarrasInferior.Visible = False
        txtCuantiaInferiorEfectiva.Visible = False
        txtRecubrimientoEfectivoInferior.Visible = False
        txtSeccionEfectivaSuperior.Visible = False
        txtTotalBarrasSuperior.Visible = False
        txtCuantiaSuperiorEfectiva.Visible = False
        txtRecubrimientoEfectivoSuperior.Visible = False
        lblMensajeArmadurasF.Visible = False

        picDeformaciones_F.Visible = False
        pnlArmaduraSeccion_F.Visible = False

        picArmaduras_F.Visible = False
        btnGuardar_F.Visible = False
        btnCapturar_F.Visible = False
    End Sub
    ''' <summary>
    ''' Hides pnlEstribos_C whatever the argument is.
    ''' </summary>
    Private Sub OcultarArmaduras_C(ByVal bSoloResultados As Boolean)
        pnlEstribos_C.Visible = False
    End Sub
    Private Sub OcultarDeformaciones_O()
        'OK 19.04.06
        picDeformaciones_O.Visible = False
    End Sub
    ''' <summary>
    ''' Hides all seven _F section pictures. VigaPlacaVisibilidad and other setups then show the
    ''' single picture that applies.
    ''' </summary>
    Private Sub OcultarSecciones_F()
        'OK 19.04.06
        picSeccion1A_F.Visible = False
        picSeccion1B_F.Visible = False
        PicSeccion2_F.Visible = False
        picSeccion2A_F.Visible = False
        picSeccion3_F.Visible = False
        picSeccion4_F.Visible = False
        picSeccion5_F.Visible = False
    End Sub
    Private Sub OcultarSecciones_V()
        picSeccion1_V.Visible = False
        picSeccion2_V.Visible = False
        picSeccion3_V.Visible = False
    End Sub
    Private Sub OcultarSecciones_C()
        picSeccionC1.Visible = False
        picSeccionC2.Visible = False
    End Sub
    Private Sub OcultarSecciones_O()
        'OK 19.04.06 
        picSeccionO1.Visible = False
        picSeccionO2.Visible = False
    End Sub
    Private Sub OcultarSecciones_P()
        'OK 19.04.06
        picSeccionP1.Visible = False
        picSeccionP2.Visible = False
    End Sub
    ''' <summary>
    ''' Hides the _F result fields and empties lblMensaje. Several of these fields are also hidden
    ''' by OcultarDimensiones_F, so either routine leaves them hidden.
    ''' </summary>
    Private Sub OcultarResultados_F()
        picDeformaciones_F.Visible = False
        lblAsBarra.Visible = False
        txtAsBarra.Visible = False
        lblAs.Visible = False
        txtAs.Visible = False
        lblAPrimaS.Visible = False
        txtAPrimaS.Visible = False
        lblAsTot.Visible = False
        txtAsTot.Visible = False
        lblAMin.Visible = False
        txtAMin.Visible = False
        lblAMax.Visible = False
        txtAMax.Visible = False
        lblCuantiaInferior.Visible = False
        txtCuantiaInferior.Visible = False
        lblCuantiaSuperior.Visible = False
        txtCuantiaSuperior.Visible = False
        btnDiagramaInteraccion_F.Visible = False
        pnlDimensionamiento_F.Visible = False
        lblMensaje.Text = ""
    End Sub
    ''' <summary>
    ''' Shear results in display units. Each value is multiplied by 1000 and rounded to 2 decimals,
    ''' and ΦVn is Φ·Vc + Φ·Vs. Example: Φ = 0.75, mfVc = 0.1, mfVs = 0.05 gives 75 + 37.5 = 112.5;
    ''' mfVu = 0.1 gives 100. Since 112.5 &gt;= 100, the message reads "ΦVn &gt;= Vu".
    ''' </summary>
    Private Sub MostrarResultados_C()
        Dim mfVnMM As Double
        Dim mfVuMM As Double

        mfVnMM = System.Math.Round(mcCalcula_C.CoeficienteFi * mfVc * 1000 + mcCalcula_C.CoeficienteFi * mfVs * 1000, 2)
        mfVuMM = System.Math.Round(mfVu * 1000, 2)

        txtVcFinal.Text = Format(System.Math.Round(mfVc * 1000, 2), "0.00")
        txtVsFinal.Text = Format(System.Math.Round(mfVs * 1000, 2), "0.00")
        txtFiVn.Text = Format(mfVnMM, "0.00")
        txtVu.Text = Format(mfVuMM, "0.00")
        ' The comparison uses the rounded values, so the verdict matches the numbers shown. The OK
        ' picture needs both checks to pass: strength here and adopted stirrup area >= needed area
        ' below. If either fails, picNotOK_C is shown.
        If mfVnMM >= mfVuMM Then
            lblCorteMensajeFinal.Text = "ΦVn >= Vu"
            ToolTip1.SetToolTip(lblCorteMensajeFinal, "Verifica Art. 11.1.1.")
            If mf_EstribosAreaAdoptada >= mf_EstribosAreaNecesaria Then
                picOK_C.Visible = True
                picNotOK_C.Visible = False
            Else
                picOK_C.Visible = False
                picNotOK_C.Visible = True
            End If

        Else
            ' When strength fails, the stirrup area is not looked at and the not-OK picture is
            ' shown directly.
            lblCorteMensajeFinal.Text = "ΦVn < Vu"
            ToolTip1.SetToolTip(lblCorteMensajeFinal, "No verifica Art. 11.1.1.")
            picOK_C.Visible = False
            picNotOK_C.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Hides the _V result pictures, the verification panel and the save/capture buttons.
    ''' </summary>
    Private Sub OcultarResultados_V()
        picDeformaciones_V.Visible = False
        pnlVerificacion.Visible = False
        btnDiagramaInteraccion_V.Visible = False
        btnGuardar_V.Visible = False
        btnCapturar_V.Visible = False
    End Sub
    ''' <summary>
    ''' Empties the shear message and hides the result panels and save/capture buttons of the _C
    ''' tab.
    ''' </summary>
    Private Sub OcultarResultados_C()
        lblMensajeCorteResistencia.Text = ""
        pnlCorteEsfuerzos.Visible = False
        pnlCorteValoresFinales.Visible = False
        btnGuardar_C.Visible = False
        btnCapturar_C.Visible = False
    End Sub
    ''' <summary>
    ''' Hides the _O reinforcement panel, pictures, both interaction-diagram buttons and the
    ''' save/capture buttons.
    ''' </summary>
    Private Sub OcultarResultados_O()
        'Oculto armaduras
        pnlArmaduras_O.Visible = False

        picDeformaciones_O.Visible = False
        picArmaduras_O.Visible = False

        'OK 18.04.06
        'Oculto dig de interac
        btnDiagramaInteraccionPM_O.Visible = False
        btnDiagramaInteraccionMxMy_O.Visible = False
        picDI_O.Visible = False

        btnGuardar_O.Visible = False
        btnCapturar_O.Visible = False
    End Sub
    Private Sub OcultarResultados_P()
        'Oculto armaduras
        pnlArmaduras_P.Visible = False

        picDeformaciones_P.Visible = False

        picArmaduras_P.Visible = False

        ' The three rich text boxes are emptied, not merely hidden, so buckling text from an
        ' earlier run is dropped.
        rtfPandeoCargas.Clear()
        rtfPandeoX.Clear()
        rtfPandeoY.Clear()

        pnlComentarios_P.Visible = False
        btnGuardar_P.Visible = False
        btnCapturar_P.Visible = False
    End Sub
    ''' <summary>
    ''' Clearing mbOcultarResultados_C makes later grid edits skip this routine until the flag is
    ''' set True again.
    ''' </summary>
    Private Sub OcultarTodo_C()
        OcultarResultados_C()
        OcultarArmaduras_C(False)
        mbOcultarResultados_C = False
    End Sub
    ''' <summary>
    ''' With bOcultarAreasArmaduras True, column 3 of the force grid is hidden. With False, the
    ''' column stays visible but its cell is blanked in every row. Those writes raise
    ''' CellValueChanged on column 3, which the handler ignores, so the routine does not call itself
    ''' again.
    ''' </summary>
    Private Sub OcultarTodo_F(ByVal bOcultarAreasArmaduras As Boolean)
        OcultarResultados_F()
        OcultarArmaduras_F(False)
        If bOcultarAreasArmaduras Then
            OcultarColumnaAreas_F()
        Else
            Dim iRow As Integer
            For iRow = 0 To dgvEsfuerzos_F.RowCount - 1
                dgvEsfuerzos_F.Rows(iRow).Cells(3).Value = ""
            Next
        End If
        pnlFlexionCircularMensaje.Visible = False
        ' The flag is cleared last, after all hiding is done.
        mbOcultarResultados_F = False
    End Sub
    ''' <summary>
    ''' Hides the _V results and clears the flag. The Boolean argument does not change what this
    ''' routine does.
    ''' </summary>
    Private Sub OcultarTodo_V(ByVal bOcultarAreasArmaduras As Boolean)
        OcultarResultados_V()
        mbOcultarResultados_V = False
    End Sub
    Private Sub OcultarTodo_O()
        OcultarResultados_O()
        mbOcultarResultados_O = False
    End Sub
    Private Sub OcultarTodo_P()
        OcultarResultados_P()
        mbOcultarResultados_P = False
    End Sub
    ''' <summary>
    ''' A non-numeric entry shows a message, is replaced by "0" and gets focus. A numeric entry
    ''' whose Val is 0 shows a second message and keeps its text. Example: "abc" becomes "0" with
    ''' only the first message, because of the ElseIf; "0.0" gets the second message.
    ''' </summary>
    Private Sub ValidaNumericoNoNulo(ByRef obj As TextBox)
        If Not IsNumeric(obj.Text) Then
            MsgBox("Ingresar solamente valores numéricos", MsgBoxStyle.Information, "Atención")
            obj.Text = CStr(0)
            obj.Focus()
        ElseIf Val(obj.Text) = 0 Then
            MsgBox("No se puede ingresar un valor nulo", MsgBoxStyle.Information, "Atención")
            obj.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same numeric check without the zero test, so "0" is accepted.
    ''' </summary>
    Private Sub ValidaNumerico(ByRef obj As TextBox)
        If Not IsNumeric(obj.Text) Then
            MsgBox("Ingresar solamente valores numéricos", MsgBoxStyle.Information, "Atención")
            obj.Text = CStr(0)
            obj.Focus()
        End If
    End Sub


#End Region

#Region "Validacion de datos"
    ''' <summary>
    ''' RowIndex -1 is the header row. Columns 0 and 3 are not reformatted, and a change in column 3
    ''' does not hide results; this is what stops OcultarTodo_F from re-entering when it blanks that
    ''' column.
    ''' </summary>
    Private Sub dgvEsfuerzos_F_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEsfuerzos_F.CellValueChanged
        If e.RowIndex <> -1 Then
            If e.ColumnIndex <> 0 AndAlso e.ColumnIndex <> 3 Then FormatearCelda(dgvEsfuerzos_F.Rows(e.RowIndex).Cells(e.ColumnIndex), "0.###")
            If e.ColumnIndex <> 3 Then
                If mbOcultarResultados_F Then OcultarTodo_F(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Paste is allowed only when Mid returns a 7th character of gsHabilitaciones whose Val is 1. A
    ''' shorter string gives "", whose Val is 0, so paste is blocked. Columns are filled up to index
    ''' 2.
    ''' </summary>
    Private Sub KeyPaste_F(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvEsfuerzos_F.KeyDown
        If e.KeyCode = Keys.V And e.Control Then
            If Val(Mid(gsHabilitaciones, 7, 1)) = 1 Then
                lblPegar_F.SendToBack()
                With dgvEsfuerzos_F
                    Call PasteData(dgvEsfuerzos_F, 2)
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' The editing control can be reused from one edit to the next. Removing the handler before
    ''' adding it keeps exactly one subscription instead of piling up duplicates.
    ''' </summary>
    Private Sub dgvEsfuerzos_F_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvEsfuerzos_F.EditingControlShowing
        RemoveHandler e.Control.KeyDown, AddressOf dgvEsfuerzos_F_KeyDown
        AddHandler e.Control.KeyDown, AddressOf dgvEsfuerzos_F_KeyDown
    End Sub

    ''' <summary>
    ''' Receives key presses from the cell editor. The body is empty, so those keys keep their
    ''' default handling.
    ''' </summary>
    Private Sub dgvEsfuerzos_F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    ''' <summary>
    ''' Same rules as the _F grid: columns 0 and 3 are not formatted, and a column 3 change leaves
    ''' results shown.
    ''' </summary>
    Private Sub dgvEsfuerzos_V_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEsfuerzos_V.CellValueChanged
        If e.RowIndex <> -1 Then
            If e.ColumnIndex <> 0 AndAlso e.ColumnIndex <> 3 Then FormatearCelda(dgvEsfuerzos_V.Rows(e.RowIndex).Cells(e.ColumnIndex), "0.###")
            If e.ColumnIndex <> 3 Then
                If mbOcultarResultados_V Then OcultarTodo_V(False)
            End If
        End If
    End Sub

    Private Sub KeyPaste_V(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvEsfuerzos_V.KeyDown
        If e.KeyCode = Keys.V And e.Control Then
            If Val(Mid(gsHabilitaciones, 7, 1)) = 1 Then
                lblPegar_V.SendToBack()
                With dgvEsfuerzos_V
                    Call PasteData(dgvEsfuerzos_V, 2)
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every column except 0 is formatted, and a change in any column hides the _C results while
    ''' the flag is set.
    ''' </summary>
    Private Sub dgvEsfuerzosC_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEsfuerzos_C.CellValueChanged
        If e.RowIndex <> -1 Then
            If e.ColumnIndex <> 0 Then FormatearCelda(dgvEsfuerzos_C.Rows(e.RowIndex).Cells(e.ColumnIndex), "0.###")
            If mbOcultarResultados_C Then OcultarTodo_C()
        End If
    End Sub

    ''' <summary>
    ''' With the detailed-procedure box checked the paste reaches column 3; otherwise it stops at
    ''' column 2.
    ''' </summary>
    Private Sub KeyPasteC(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvEsfuerzos_C.KeyDown
        If e.KeyCode = Keys.V And e.Control Then
            If Val(Mid(gsHabilitaciones, 7, 1)) = 1 Then
                lblPegar_C.SendToBack()
                If chkProcedimientoDetallado_C.Checked Then
                    With dgvEsfuerzos_C
                        PasteData(dgvEsfuerzos_C, 3)
                    End With
                Else
                    With dgvEsfuerzos_C
                        PasteData(dgvEsfuerzos_C, 2)
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Formats every column but 0 and hides the _O results on any change while the flag is set.
    ''' </summary>
    Private Sub dgvEsfuerzosO_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEsfuerzos_O.CellValueChanged
        If e.RowIndex <> -1 Then
            If e.ColumnIndex <> 0 Then FormatearCelda(dgvEsfuerzos_O.Rows(e.RowIndex).Cells(e.ColumnIndex), "0.###")
            If mbOcultarResultados_O Then OcultarTodo_O()
        End If
    End Sub

    ''' <summary>
    ''' Same permission check as the other grids; the paste fills columns up to index 3.
    ''' </summary>
    Private Sub KeyPasteO(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvEsfuerzos_O.KeyDown
        If e.KeyCode = Keys.V And e.Control Then
            If Val(Mid(gsHabilitaciones, 7, 1)) = 1 Then
                lblPegar_O.SendToBack()
                With dgvEsfuerzos_O
                    PasteData(dgvEsfuerzos_O, 3)
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Results are hidden before formatting. Column 1 keeps up to four decimals. Column 2 uses
    ''' "0.#0##", where the zero placeholder forces two decimals: 0.2 shows as "0.20".
    ''' </summary>
    Private Sub dgvArmaduras_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvArmaduras_V.CellValueChanged
        If e.RowIndex <> -1 Then
            If mbOcultarResultados_V Then OcultarTodo_V(False)
            If e.ColumnIndex = 1 Then
                FormatearCelda(sender.Rows(e.RowIndex).Cells(1), "0.####") 'diametro
            ElseIf e.ColumnIndex = 2 Then
                FormatearCelda(sender.Rows(e.RowIndex).Cells(2), "0.#0##") 'separacion
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the force grids, this paste has no gsHabilitaciones check. It fills columns up to
    ''' index 3.
    ''' </summary>
    Private Sub KeyPaste_A(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvArmaduras_V.KeyDown
        If e.KeyCode = Keys.V And e.Control Then
            lblPegar_A.SendToBack()
            With dgvArmaduras_V
                PasteData(dgvArmaduras_V, 3)
            End With
        End If
    End Sub

    ' Mono raises CellValueChanged again when an equal value is written: write only a changed text.
    Friend Shared Sub FormatearCelda(ByVal oCelda As DataGridViewCell, ByVal sFormato As String)
        ' Val reads the leading number and ignores what follows: "2.50000" with "0.###" gives
        ' "2.5", and "1,5" reads as 1 because only a dot counts as a decimal point. After the
        ' write, the next CellValueChanged finds equal text and stops, which ends the formatting
        ' loop.
        Dim sTexto As String = Format(Val(oCelda.Value), sFormato)
        If oCelda.Value & "" <> sTexto Then oCelda.Value = sTexto
    End Sub

    ''' <summary>
    ''' Splits the clipboard into lines and each line into tab-separated fields, then writes them
    ''' row by row from the current cell. Within a row it stops at the grid's last column or at
    ''' iLastColToPaste, whichever comes first. Rows are added at the end when the lines do not fit.
    ''' </summary>
    Friend Shared Sub PasteData(ByRef dgv As DataGridView, ByVal iLastColToPaste As Integer)
        Dim aFilas() As String
        Dim aCols() As String
        Dim i, j As Int32
        Dim rInicio, cInicio, CurCol As Int32

        With dgv
            ' Trim drops the trailing line break that spreadsheet copies end with, so that break
            ' adds no extra line.
            aFilas = Clipboard.GetText().Trim().Split(System.Environment.NewLine) 'todas las filas COpiadas
            rInicio = .CurrentCellAddress.Y 'Fila de la celda seleccionada para el pegado
            cInicio = .CurrentCellAddress.X
            ' Example: with 5 rows, current row 3 and 4 copied lines, only 2 rows remain, so 4 - 2
            ' = 2 rows are added.
            If aFilas.Length > .Rows.Count - rInicio Then
                .Rows.Add(aFilas.Length - (.Rows.Count - rInicio))
            End If
            For i = 0 To aFilas.Length - 1
                ' Empty lines are skipped without moving to the next grid row.
                If Not aFilas(i) = "" Then
                    aCols = aFilas(i).Split(Microsoft.VisualBasic.ControlChars.Tab) 'toma una fila y la separa en columnas
                    CurCol = cInicio
                    For j = 0 To aCols.Length - 1
                        'O sea: la columna que se quiere pegar > el Ancho del DGV (ColumnCount - 1)
                        '       o la última columna a pegar
                        If CurCol > dgv.ColumnCount - 1 OrElse CurCol > iLastColToPaste Then
                            Exit For ' vamos con la siguiente fila
                        End If
                        ' Stops the whole paste if the target row is past the grid's end.
                        If rInicio > (dgv.Rows.Count - 1) Then Exit Sub 'Si la fila del DGV a la que quiere llegar pegar, sobrepasa el DGV
                        ' Commas become dots so that Val reads "1,25" as 1.25 instead of 1.
                        aCols(j) = Replace(aCols(j), ",", ".")                  'Cambio por si copié de Excel y estoy en com. Arg.
                        ' Each write raises CellValueChanged, which formats the cell and hides
                        ' results.
                        dgv(CurCol, rInicio).Value = aCols(j).TrimStart()    'Me iguala el valor con el DGV
                        CurCol += 1
                    Next
                    rInicio += 1
                End If
            Next
        End With
    End Sub
#End Region

#Region "Botones"
    ''' <summary>
    ''' Appends a row and numbers it one past the previous row's column-0 value when that value is
    ''' non-zero: a previous 3 gives 4. A previous value that Val reads as 0 leaves the new number
    ''' empty. The current cell moves to the new row, so a following paste starts there.
    ''' </summary>
    Private Sub btnAgregar_F_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAgregar_F.Click
        dgvEsfuerzos_F.Rows.Add()
        If Val(dgvEsfuerzos_F.Rows(dgvEsfuerzos_F.RowCount - 2).Cells(0).Value) <> 0 Then
            dgvEsfuerzos_F.Rows(dgvEsfuerzos_F.RowCount - 1).Cells(0).Value = Val(dgvEsfuerzos_F.Rows(dgvEsfuerzos_F.RowCount - 2).Cells(0).Value) + 1
        End If
        dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F(0, dgvEsfuerzos_F.RowCount - 1)
        lblPegar_F.SendToBack()
        ' True is passed, so the area column is hidden instead of blanked.
        If mbOcultarResultados_F Then OcultarTodo_F(True)
    End Sub

    ''' <summary>
    ''' At least one row is always kept. The last row is removed, and when one row remains the paste
    ''' label comes back to the front.
    ''' </summary>
    Private Sub btnQuitar_F_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnQuitar_F.Click
        If dgvEsfuerzos_F.RowCount <> 1 Then
            dgvEsfuerzos_F.Rows.RemoveAt(dgvEsfuerzos_F.RowCount - 1)
            dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F(0, dgvEsfuerzos_F.RowCount - 1)
            OcultarColumnaAreas_F()
            If dgvEsfuerzos_F.RowCount = 1 Then lblPegar_F.BringToFront()
            If mbOcultarResultados_F Then OcultarTodo_F(True)
        End If
    End Sub

    ''' <summary>
    ''' Resets the grid to one empty row and shows the paste label again.
    ''' </summary>
    Private Sub btnBorrar_F_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBorrar_F.Click
        BorrarEsfuerzos_F()
        lblPegar_F.BringToFront()
        If mbOcultarResultados_F Then OcultarTodo_F(True)
    End Sub
    ''' <summary>
    ''' Removing at RowCount - 2 each time keeps the final row. For 3 rows, index 1 is removed and
    ''' then index 0. The surviving row is then reset to number 1 with empty values.
    ''' </summary>
    Private Sub BorrarEsfuerzos_F()
        While dgvEsfuerzos_F.RowCount <> 1
            dgvEsfuerzos_F.Rows.RemoveAt(dgvEsfuerzos_F.RowCount - 2)
        End While
        dgvEsfuerzos_F.Rows(0).Cells(0).Value = 1
        dgvEsfuerzos_F.Rows(0).Cells(1).Value = ""
        dgvEsfuerzos_F.Rows(0).Cells(2).Value = ""
        dgvEsfuerzos_F.Rows(0).Cells(3).Value = ""
        OcultarColumnaAreas_F()
    End Sub

    ''' <summary>
    ''' Mirror of btnAgregar_F_Click for the _V force grid.
    ''' </summary>
    Private Sub btnAgregar_V_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAgregar_V.Click
        dgvEsfuerzos_V.Rows.Add()
        If Val(dgvEsfuerzos_V.Rows(dgvEsfuerzos_V.RowCount - 2).Cells(0).Value) <> 0 Then
            dgvEsfuerzos_V.Rows(dgvEsfuerzos_V.RowCount - 1).Cells(0).Value = Val(dgvEsfuerzos_V.Rows(dgvEsfuerzos_V.RowCount - 2).Cells(0).Value) + 1
        End If
        dgvEsfuerzos_V.CurrentCell = dgvEsfuerzos_V(0, dgvEsfuerzos_V.RowCount - 1)
        lblPegar_V.SendToBack()
        If mbOcultarResultados_V Then OcultarTodo_V(True)
    End Sub

#End Region


End Class
