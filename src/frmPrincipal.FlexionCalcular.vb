' Sizes the longitudinal bending reinforcement for a rectangular, T, composite or circular
' section, using the loads entered in the dgvEsfuerzos_F grid. It checks the login and the input,
' copies the form's fields into form-level variables and into the mcCalcula_F calculator, then
' runs the calculator routine for the section type once per grid row. Each row's required area is
' written back into the grid, and the row with the largest requirement is kept as the governing
' state. For column-like sections it can then search for a reduced effective section. Minimum and
' maximum rules decide the adopted areas, and the result labels are laid out and filled. The
' adopted values are written back into mcCalcula_F before ArmaduraDimensionar_F,
' ArmaduraMostrar_F, DibujaDeformaciones_F and Advertencias_F run.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region " Maestro "

#End Region

#Region " Flexión"

#Region "Limpiezas, Adopción y Ocultamientos de esquemas de Armado"


    ''' <summary>
    ''' Runs in a fixed order: hide results, validate, configure the calculator, evaluate every load
    ''' row, adopt areas, lay out the panel, then dimension and draw. Each Exit Sub taken after the
    ''' results are hidden leaves the result area hidden. Rows already processed keep whatever was
    ''' written into their third cell.
    ''' </summary>
    Private Sub btnCalcularF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular_F.Click

        ' The msr_ locals hold areas already multiplied by CON_M2_A_CM2, the same scale shown in
        ' the grid and text boxes. Inside the row loops, mf_As and mf_A1s receive the calculator's
        ' own unscaled values.
        Dim msr_armadura As Double, msr_armaduraA1 As Double
        Dim msr_armaduraMinima As Double
        Dim msr_armaduraMinimaCompresion As Double, msr_armaduraMaximaCompresion As Double
        Dim mbAreaEfectivaReducidaOK As Boolean
        Dim mbSolucionEncontrada As Boolean

        Dim msMensaje As String = ""
        Dim msMensajeError As String

        Dim miVeces As Integer

        Dim msTooltipString As String

        Dim NL1 As Integer
        Dim NT1 As Integer
        Dim NT2 As Integer
        Dim Lin As Integer

        ' mr starts far below zero so that the first row's total always replaces it. After that it
        ' holds the largest total seen. miBalanceo holds Mu²+Pu² of the governing row and is used
        ' only by the composite and circular branches.
        Dim mr As Double = -99999
        Dim miBalanceo As Double = 0 ' la inicializamos en cero

        ' The login check comes before anything is hidden or changed, so a refused click leaves
        ' the previous results on screen.
        If Not gbLoginOK Then
            MsgBox("Para realizar cualquier cálculo primero debe estar registrado para luego poder loguearse y utilizar el software." & vbCrLf _
                   & "Salga del programa y vuelva a entrar para registrarse y loguearse.", MsgBoxStyle.Critical, "Atención")
            Exit Sub
        End If

        'cargo todos los datos ingresados en el programa a las variables generales luego de consistirlos
        ' ocultamos todos los datos de portada y resultados
        OcultarTodo_F(True)
        ' When ChequearDatos_F returns False nothing else runs, and the results stay hidden by the
        ' call just above.
        If ChequearDatos_F() = True Then

            'Cargamos los Datos comunes a todas las secciones
            mf_fpc = Val(txtFc.Text)
            ' Val reads only the leading number of the text, always with a period as decimal
            ' separator whatever the regional settings, and gives 0 for text that does not start
            ' with a number.
            mf_fy = Val(txtFy.Text)
            ' The aggregate size is divided by 1000 before it is stored and passed to the
            ' calculator.
            mfTamanioAgregado = Val(txtDiamNominal.Text) / 1000
            mbDescuentaHormigon = chkDescuentaHormigon.Checked
            ' Only the circular section reads the stirrup radio button. Every other section type
            ' is treated as having closed stirrups.
            If miTipoSeccion_F = 4 Then ' sección circular
                mbEstribosCerrados = radEstribosCerrados_F.Checked
            Else
                mbEstribosCerrados = True
            End If


            mf_D1 = Val(txtDPrima_F.Text)
            ' A separate bottom cover is read only for rectangular and T sections. For the others
            ' the bottom cover equals d', so the effective depth below uses d' as well.
            If miTipoSeccion_F = 0 _
            OrElse miTipoSeccion_F = 1 Then ' sección rectangular o T
                mf_D1s = Val(txtDPrimaS_F.Text)
            Else
                mf_D1s = mf_D1
            End If

            mf_Bw = Val(txtBw_F.Text)
            mf_H = Val(txtH_F.Text)
            ' The effective depth is the height minus the bottom cover. For example, H = 0.60 and
            ' D1s = 0.05 give mf_D = 0.55 in the units entered.
            mf_D = mf_H - mf_D1s
            mf_B = Val(txtB_F.Text)
            mf_Hf = Val(txtHf_F.Text)
            miBarrasCantidad = Val(txtBarrasCircular_F.Text)
            ' IIf gives 1 when optCircularArmado1 is checked and 2 otherwise. That scheme number
            ' is passed on to the circular routines.
            miCircularEsquemaArmado_F = IIf(optCircularArmado1.Checked, 1, 2)

            mf_Altura_Util = mf_D

            ' The governing row index is reset to the first row on every click. The loops only
            ' move it forward when a later row needs more.
            miEstadoMasDesfavorable_F = 0
            mbOcultarResultados_F = True  ' el flag se lo pongo en true para que al cambiar el valor en la grilla de solicitaciones no se edite con lo que debo interceptarlo

            ' All inputs are copied into mcCalcula_F before the Select. Each case still calls
            ' Inicio before its first calculation.
            mcCalcula_F.Caso = miTipoSeccion_F
            mcCalcula_F.fpc = mf_fpc
            mcCalcula_F.fy = mf_fy
            mcCalcula_F.TamanioAgregado = mfTamanioAgregado
            mcCalcula_F.DescontarHormigon = mbDescuentaHormigon
            mcCalcula_F.EstribosCerrados = mbEstribosCerrados
            mcCalcula_F.ElongacionMinimaEt = mfElongacionMinimaEt

            mcCalcula_F.D1 = mf_D1
            mcCalcula_F.D1s = mf_D1s
            mcCalcula_F.Bw = mf_Bw
            mcCalcula_F.H = mf_H
            mcCalcula_F.B = mf_B
            mcCalcula_F.Hf = mf_Hf


            mcCalcula_F.Barras_Cantidad = miBarrasCantidad
            mcCalcula_F.Columnas_Circulares_Esquema = miCircularEsquemaArmado_F


            ' The structural-slab flag is consulted by this Sub only in the rectangular branches
            ' of both Select blocks.
            mcCalcula_F.LosaEstructural = chkLosaEstructural_F.Checked

            ' This flag is cleared on every click. Only the composite and circular branches set
            ' it, when the governing row's moment in the grid is negative.
            mbBordeInferiorMasComprimido = False


            ' Only the values 0, 1, 2 and 4 have branches here and in the adoption Select further
            ' down.
            Select Case miTipoSeccion_F

                Case 0 ' sección rectangular


                    mcCalcula_F.Inicio()

                    ' In each grid row, cell 1 holds Pu, cell 2 holds Mu and cell 3 receives the
                    ' computed area. Rows are visited top to bottom, so the row order decides
                    ' ties.
                    For miVeces = 0 To dgvEsfuerzos_F.RowCount - 1

                        'primero chequeamos que no halla momentos negativos.
                        'preguntamos al usuario si quiere convertirlos a positivos una sola vez
                        If Val(dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value) < 0 Then
                            ' mbPreguntarConversion_F is form-level, and this Sub only ever sets
                            ' it to False. After one Yes, negative moments on this and later
                            ' clicks are converted silently.
                            If mbPreguntarConversion_F = True Then
                                If MsgBox("Se han encontrado algunos momentos Mu negativos, ¿desea convertirlos a positivos?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    ' Mid from position 2 drops the first character, which is the
                                    ' minus sign, so "-150" becomes "150". The grid cell itself is
                                    ' edited.
                                    dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value = Mid(dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value, 2)
                                    mbPreguntarConversion_F = False
                                Else
                                    MsgBox("Esta rutina funciona solo con momentos positivos.", MsgBoxStyle.Information, "Atención")
                                    ' Answering No stops the whole calculation. Rows above this
                                    ' one already have their areas in cell 3, and the results
                                    ' remain hidden.
                                    Exit Sub
                                End If
                            Else
                                dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value = Mid(dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value, 2)
                            End If
                        End If

                        ' Math.Abs means the sign never reaches the calculator even without the
                        ' conversion above. Both loads are divided by 1000 before being passed.
                        mcCalcula_F.Mu = Math.Abs(Val(dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value)) / 1000
                        mcCalcula_F.Pu = Val(dgvEsfuerzos_F.Rows(miVeces).Cells(1).Value) / 1000

                        mcCalcula_F.Seccion_Rectangular_Dimensionamiento_Flexion()

                        If chkLosaEstructural_F.Checked Then
                            ' For slabs, C is compared with the depth (H − D1s) scaled by 1/(1 −
                            ' mfElongacionMinimaEt / −0.003), with a tolerance of 0.0001. For
                            ' example, with mfElongacionMinimaEt = 0.005 the factor is 1/(1 + 5/3)
                            ' = 0.375, so d = 0.5 gives 0.1875. A match means this row reached
                            ' that depth, which the message treats as needing compression steel.
                            If Math.Abs(mcCalcula_F.C - (1 / (1 - mfElongacionMinimaEt / -0.003)) * (mf_H - mf_D1s)) < 0.0001 Then
                                ' hace que el estado alcanzado quede iluminado
                                dgvEsfuerzos_F.Rows(miVeces).Selected = True
                                ' Selecting the row, making it current and scrolling it to the top
                                ' lets the user see which load state caused the stop.
                                dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F.Rows(miVeces).Cells(0)
                                dgvEsfuerzos_F.FirstDisplayedScrollingRowIndex = miVeces
                                MsgBox("El estado de cargas que se muestra iluminado requiere armadura de compresión y este programa no la admite para losas estructurales, redimensione la sección.", MsgBoxStyle.Critical, "Atención")
                                OcultarResultados_F()
                                Exit Sub
                            End If
                        End If

                        ' A negative compressed area is taken as a sign that d' is too large. The
                        ' calculation stops and focus moves to the d' box so the value can be
                        ' corrected.
                        If (mcCalcula_F.ArmaduraComprimida < 0) Then
                            MsgBox("Revise el valor de d'. Su valor es excesivo y puede conducir a que la armadura de compresión quede traccionada.", MsgBoxStyle.Critical, "Atención")
                            txtDPrima_F.Focus()
                            OcultarResultados_F()
                            Exit Sub
                        End If

                        ' Cell 3 shows the total area scaled by CON_M2_A_CM2 with two decimals, so
                        ' 12.3 becomes "12.30". A total of zero or less leaves the cell blank
                        ' instead of showing 0.
                        If mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida > 0 Then
                            dgvEsfuerzos_F.Rows(miVeces).Cells(3).Value = Format((mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida) * CON_M2_A_CM2, "0.#0")
                        Else
                            dgvEsfuerzos_F.Rows(miVeces).Cells(3).Value = ""
                        End If

                        ' The comparison is strict, so of two rows with equal totals the earlier
                        ' one stays governing. The calculator's outputs are copied here at once,
                        ' because the next row's calculation overwrites them.
                        If (mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida > mr) Then

                            mf_As = mcCalcula_F.ArmaduraTraccionada
                            mf_A1s = mcCalcula_F.ArmaduraComprimida
                            mr = (mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida)
                            msr_armadura = (mcCalcula_F.ArmaduraTraccionada) * CON_M2_A_CM2
                            msr_armaduraA1 = (mcCalcula_F.ArmaduraComprimida) * CON_M2_A_CM2

                            mf_c = mcCalcula_F.C
                            mf_a = mcCalcula_F.a
                            mf_Alfa1 = mcCalcula_F.Alfa1
                            mf_Beta1 = mcCalcula_F.Beta1
                            mf_fpc = mcCalcula_F.fpc
                            mf_fy = mcCalcula_F.fy
                            mf_k2 = mcCalcula_F.k2
                            mf_fc = mcCalcula_F.fc
                            mfEpsilon_c = mcCalcula_F.Epsilon_c
                            mfEpsilon_s = mcCalcula_F.Epsilon_s
                            mfEpsilon_s1 = mcCalcula_F.Epsilon_s1
                            mfFi = mcCalcula_F.CoeficienteFi
                            msMensajeError = mcCalcula_F.MensajeError

                            miEstadoMasDesfavorable_F = miVeces

                        End If

                    Next

                    ' After the loop, a slab whose governing row still needs any compression area
                    ' is rejected, and focus moves to the height box.
                    If chkLosaEstructural_F.Checked Then
                        If msr_armaduraA1 > 0 Then
                            MsgBox("En losas, este programa no admite armadura de compresión, redimensione la sección.", MsgBoxStyle.Critical, "Atención")
                            txtH_F.Focus()
                            OcultarResultados_F()
                            Exit Sub
                        End If
                    End If


                    ' The minimum is read after the loop, so it comes from the calculator state
                    ' left by the last grid row, not by the governing one.
                    msr_armaduraMinima = mcCalcula_F.ArmaduraMinimaFlexion * CON_M2_A_CM2
                    lblAMin.Text = "As min (cm" & Chr(178) & ") ="

                    ' The tooltip cites a different article for slabs than for beams, matching the
                    ' messages used later when the minimum is applied.
                    If chkLosaEstructural_F.Checked Then
                        msTooltipString = "Area mínima de la armadura longitudinal según Art. 10.5.4. y 7.12."
                        ToolTip1.SetToolTip(lblAMin, msTooltipString)
                        ToolTip1.SetToolTip(txtAMin, msTooltipString)
                    Else
                        msTooltipString = "Area mínima de la armadura longitudinal traccionada según Art. 10.5.1."
                        ToolTip1.SetToolTip(lblAMin, msTooltipString)
                        ToolTip1.SetToolTip(txtAMin, msTooltipString)
                    End If

                    ' Result rows are stacked 27 units apart, starting from CON_TOP1 for labels
                    ' and CON_TOP2 for text boxes. For example, the row with Lin = 2 has its label
                    ' at CON_TOP1 + 54 and its box at CON_TOP2 + 54.
                    NL1 = CON_TOP1
                    NT1 = CON_LEFT2
                    NT2 = CON_TOP2
                    Lin = 0
                    ' Without compression steel only the As row is shown, in the first position.
                    ' With it, A's comes first, then As, then the total, which pushes the later
                    ' rows down by two.
                    If msr_armaduraA1 = 0 Then    ' No tiene armadura de compresion
                        lblAs.Left = 4
                        lblAs.Top = CON_TOP1
                        lblAs.Visible = True
                        txtAs.Left = CON_LEFT2
                        txtAs.Top = CON_TOP2
                        txtAs.Visible = True
                    Else 'Tiene armadura de compresion
                        ' Armadura A´S
                        lblAPrimaS.Left = 4
                        lblAPrimaS.Top = CON_TOP1
                        lblAPrimaS.Visible = True
                        txtAPrimaS.Left = CON_LEFT2
                        txtAPrimaS.Top = CON_TOP2
                        txtAPrimaS.Visible = True
                        ' Armadura AS
                        Lin = Lin + 1
                        lblAs.Left = 4
                        lblAs.Top = NL1 + (Lin * 27)
                        lblAs.Visible = True
                        txtAs.Left = CON_LEFT2
                        txtAs.Top = NT2 + (Lin * 27)
                        txtAs.Visible = True
                        ' ARea total
                        Lin = Lin + 1
                        lblAsTot.Left = 4
                        lblAsTot.Top = NL1 + (Lin * 27)
                        lblAsTot.Visible = True
                        txtAsTot.Left = CON_LEFT2
                        txtAsTot.Top = NT2 + (Lin * 27)
                        txtAsTot.Visible = True
                    End If

                    ' Ubicamos AMin
                    Lin = Lin + 1
                    ' AMin goes below the rows above it: Lin is 1 here without compression steel
                    ' and 3 with it.
                    lblAMin.Left = 4
                    lblAMin.Top = NL1 + (Lin * 27)
                    lblAMin.Visible = True
                    txtAMin.Left = NT1
                    txtAMin.Top = NT2 + (Lin * 27)
                    txtAMin.Visible = True
                    'Ubicamos la Cuantia Inferior
                    Lin = Lin + 1
                    ' The bottom ratio row is always shown. The top ratio row is added below it
                    ' only when compression steel exists.
                    lblCuantiaInferior.Left = 4
                    lblCuantiaInferior.Top = NL1 + (Lin * 27)
                    lblCuantiaInferior.Visible = True

                    txtCuantiaInferior.Left = NT1
                    txtCuantiaInferior.Top = NT2 + (Lin * 27)
                    txtCuantiaInferior.Visible = True

                    'Ubicamos la Cuantia Superior
                    If msr_armaduraA1 > 0 Then
                        Lin = Lin + 1
                        lblCuantiaSuperior.Left = 4
                        lblCuantiaSuperior.Top = NL1 + (Lin * 27)
                        lblCuantiaSuperior.Visible = True

                        txtCuantiaSuperior.Left = CON_LEFT2
                        txtCuantiaSuperior.Top = NT2 + (Lin * 27)
                        txtCuantiaSuperior.Visible = True
                    End If

                ' The T section follows the rectangular flow, with the same prompt and checks, but
                ' calls Seccion_T_Dimensiona and has no slab checks.
                Case 1 ' sección T

                    mcCalcula_F.Inicio()

                    For miVeces = 0 To dgvEsfuerzos_F.RowCount - 1

                        'primero chequeamos que no halla momentos negativos.
                        'preguntamos al usuario si quiere convertirlos a positivos una sola vez
                        If Val(dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value) < 0 Then
                            ' This branch uses the same one-time flag as the rectangular branch,
                            ' so a Yes given in either one applies to both.
                            If mbPreguntarConversion_F = True Then
                                If MsgBox("Se han encontrado algunos momentos Mu negativos, ¿desea convertirlos a positivos?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value = Mid(dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value, 2)
                                    mbPreguntarConversion_F = False
                                Else
                                    MsgBox("Esta rutina funciona solo con momentos positivos.", MsgBoxStyle.Information, "Atención")
                                    Exit Sub
                                End If
                            Else
                                dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value = Mid(dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value, 2)
                            End If
                        End If

                        mcCalcula_F.Mu = Math.Abs(Val(dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value)) / 1000
                        mcCalcula_F.Pu = Val(dgvEsfuerzos_F.Rows(miVeces).Cells(1).Value) / 1000

                        mcCalcula_F.Seccion_T_Dimensiona()

                        If (mcCalcula_F.ArmaduraComprimida < 0) Then
                            MsgBox("Revise el valor de d'. Su valor es excesivo y puede conducir a que la armadura de compresión quede traccionada.", MsgBoxStyle.Critical, "Atención")
                            txtDPrima_F.Focus()
                            OcultarResultados_F()
                            Exit Sub
                        End If
                        ' hay que redondear en dos decimales
                        If mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida > 0 Then
                            dgvEsfuerzos_F.Rows(miVeces).Cells(3).Value = Format((mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida) * CON_M2_A_CM2, "0.#0")
                        Else
                            dgvEsfuerzos_F.Rows(miVeces).Cells(3).Value = ""
                        End If
                        ' The governing row is chosen by the same strict comparison. The minimum
                        ' copied here is read again after the loop, so the displayed minimum comes
                        ' from the last row.
                        If (mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida > mr) Then

                            mf_As = mcCalcula_F.ArmaduraTraccionada
                            mf_A1s = mcCalcula_F.ArmaduraComprimida
                            mr = mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida
                            msr_armadura = mcCalcula_F.ArmaduraTraccionada * CON_M2_A_CM2
                            msr_armaduraA1 = mcCalcula_F.ArmaduraComprimida * CON_M2_A_CM2
                            msr_armaduraMinima = mcCalcula_F.ArmaduraMinimaFlexion * CON_M2_A_CM2

                            mf_c = mcCalcula_F.C
                            mf_a = mcCalcula_F.a
                            mf_Alfa1 = mcCalcula_F.Alfa1
                            mf_Beta1 = mcCalcula_F.Beta1
                            mf_fpc = mcCalcula_F.fpc
                            mf_fy = mcCalcula_F.fy
                            mf_k2 = mcCalcula_F.k2
                            mf_fc = mcCalcula_F.fc
                            mfEpsilon_c = mcCalcula_F.Epsilon_c
                            mfEpsilon_s = mcCalcula_F.Epsilon_s
                            mfEpsilon_s1 = mcCalcula_F.Epsilon_s1
                            mfFi = mcCalcula_F.CoeficienteFi
                            msMensajeError = mcCalcula_F.MensajeError

                            miEstadoMasDesfavorable_F = miVeces

                        End If

                    Next

                    msr_armaduraMinima = mcCalcula_F.ArmaduraMinimaFlexion * CON_M2_A_CM2
                    lblAMin.Text = "As min (cm" & Chr(178) & ") ="

                    ' A T section always cites the beam article for its minimum, whatever the slab
                    ' checkbox says.
                    msTooltipString = "Area mínima de la armadura longitudinal traccionada según Art. 10.5.1."
                    ToolTip1.SetToolTip(lblAMin, msTooltipString)
                    ToolTip1.SetToolTip(txtAMin, msTooltipString)


                    NL1 = CON_TOP1
                    NT1 = CON_LEFT2
                    NT2 = CON_TOP2
                    Lin = 0
                    ' The layout matches the rectangular case: As alone, or A's, As and the total,
                    ' followed by AMin, the bottom ratio and, with compression steel, the top
                    ' ratio.
                    If msr_armaduraA1 = 0 Then    ' No tiene armadura de compresion
                        lblAs.Left = 4
                        lblAs.Top = CON_TOP1
                        lblAs.Visible = True
                        txtAs.Left = CON_LEFT2
                        txtAs.Top = CON_TOP2
                        txtAs.Visible = True
                    Else 'Tiene armadura de compresion
                        ' Armadura A´S
                        lblAPrimaS.Left = 4
                        lblAPrimaS.Top = CON_TOP1
                        lblAPrimaS.Visible = True
                        txtAPrimaS.Left = CON_LEFT2
                        txtAPrimaS.Top = CON_TOP2
                        txtAPrimaS.Visible = True
                        ' Armadura AS
                        Lin = Lin + 1
                        lblAs.Left = 4
                        lblAs.Top = NL1 + (Lin * 27)
                        lblAs.Visible = True
                        txtAs.Left = CON_LEFT2
                        txtAs.Top = NT2 + (Lin * 27)
                        txtAs.Visible = True
                        ' ARea total
                        Lin = Lin + 1
                        lblAsTot.Left = 4
                        lblAsTot.Top = NL1 + (Lin * 27)
                        lblAsTot.Visible = True
                        txtAsTot.Left = CON_LEFT2
                        txtAsTot.Top = NT2 + (Lin * 27)
                        txtAsTot.Visible = True
                    End If

                    ' Ubicamos AMin
                    Lin = Lin + 1
                    lblAMin.Left = 4
                    lblAMin.Top = NL1 + (Lin * 27)
                    lblAMin.Visible = True
                    txtAMin.Left = NT1
                    txtAMin.Top = NT2 + (Lin * 27)
                    txtAMin.Visible = True
                    'Ubicamos la Cuantia Inferior
                    Lin = Lin + 1
                    lblCuantiaInferior.Left = 4
                    lblCuantiaInferior.Top = NL1 + (Lin * 27)
                    lblCuantiaInferior.Visible = True

                    txtCuantiaInferior.Left = NT1
                    txtCuantiaInferior.Top = NT2 + (Lin * 27)
                    txtCuantiaInferior.Visible = True

                    'Ubicamos la Cuantia Superior
                    If msr_armaduraA1 > 0 Then
                        Lin = Lin + 1
                        lblCuantiaSuperior.Left = 4
                        lblCuantiaSuperior.Top = NL1 + (Lin * 27)
                        lblCuantiaSuperior.Visible = True

                        txtCuantiaSuperior.Left = CON_LEFT2
                        txtCuantiaSuperior.Top = NT2 + (Lin * 27)
                        txtCuantiaSuperior.Visible = True
                    End If

                ' Composite sections skip the negative-moment prompt. The sign stays in the grid
                ' because it is read again after the loop to set mbBordeInferiorMasComprimido.
                Case 2 ' sección compuesta

                    ' This radio button chooses between the column rules (total minimum and
                    ' maximum) and the per-face beam rules applied in the adoption step.
                    If radColumna_F.Checked Then
                        mbTratarComoColumna = True
                    Else
                        mbTratarComoColumna = False
                    End If

                    mcCalcula_F.Inicio()

                    For miVeces = 0 To dgvEsfuerzos_F.RowCount - 1

                        mcCalcula_F.Mu = Math.Abs(Val(dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value)) / 1000
                        mcCalcula_F.Pu = Val(dgvEsfuerzos_F.Rows(miVeces).Cells(1).Value) / 1000

                        ' mfRelacionArmaduras is passed to the double-reinforcement routine, which
                        ' fills both the tension and the compression areas.
                        mcCalcula_F.Seccion_Rectangular_Dimensionamiento_Doble_Armadura(mfRelacionArmaduras)

                        ' hay que redondear en dos decimales
                        If mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida > 0 Then
                            dgvEsfuerzos_F.Rows(miVeces).Cells(3).Value = Format((mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida) * CON_M2_A_CM2, "0.#0")
                        Else
                            dgvEsfuerzos_F.Rows(miVeces).Cells(3).Value = ""
                        End If
                        ' Besides the largest total, while no row so far needs steel (mr ≤ 0), the
                        ' row with the larger Mu²+Pu² takes over. For example, if two rows both
                        ' give 0, the first sets mr = 0 with 0.03²+0.4² = 0.1609. A later row with
                        ' Mu 0.1 and Pu 0.2 gives 0.05 and does not replace it.
                        If (mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida > mr) OrElse _
                            (mr <= 0 AndAlso Math.Pow((mcCalcula_F.Mu), 2) + Math.Pow((mcCalcula_F.Pu), 2) > miBalanceo) Then

                            mf_As = mcCalcula_F.ArmaduraTraccionada
                            mf_A1s = mcCalcula_F.ArmaduraComprimida

                            miBalanceo = Math.Pow((mcCalcula_F.Mu), 2) + Math.Pow((mcCalcula_F.Pu), 2)
                            mr = mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida
                            msr_armadura = mcCalcula_F.ArmaduraTraccionada * CON_M2_A_CM2
                            msr_armaduraA1 = mcCalcula_F.ArmaduraComprimida * CON_M2_A_CM2


                            mf_c = mcCalcula_F.C
                            mf_a = mcCalcula_F.a
                            mf_Alfa1 = mcCalcula_F.Alfa1
                            mf_Beta1 = mcCalcula_F.Beta1
                            mf_fpc = mcCalcula_F.fpc
                            mf_fy = mcCalcula_F.fy
                            mf_k2 = mcCalcula_F.k2
                            mf_fc = mcCalcula_F.fc
                            mfEpsilon_c = mcCalcula_F.Epsilon_c
                            mfEpsilon_s = mcCalcula_F.Epsilon_s
                            mfEpsilon_s1 = mcCalcula_F.Epsilon_s1
                            mfFi = mcCalcula_F.CoeficienteFi
                            msMensajeError = mcCalcula_F.MensajeError

                            miEstadoMasDesfavorable_F = miVeces

                        End If
                    Next

                    ' The governing row's raw grid moment, with its sign, decides whether the
                    ' bottom edge is marked as the more compressed one.
                    If Val(dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(2).Value) < 0 Then
                        mbBordeInferiorMasComprimido = True
                    End If

                    ' The three limits are read from the calculator after the last row it
                    ' computed, then scaled to display units.
                    msr_armaduraMinima = mcCalcula_F.ArmaduraMinimaFlexion * CON_M2_A_CM2
                    msr_armaduraMinimaCompresion = mcCalcula_F.ArmaduraMinimaCompresion * CON_M2_A_CM2
                    msr_armaduraMaximaCompresion = mcCalcula_F.ArmaduraMaximaCompresion * CON_M2_A_CM2

                    'Soluciono el problema de tener el momento de cálculo muy pequeño
                    '----------------------------------------------------------------
                    If mbTratarComoColumna _
                    AndAlso mbAreaEfectivaReducida _
                    AndAlso Val(dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(1).Value) > 0 _
                    AndAlso mr < mcCalcula_F.ArmaduraMinimaCompresion Then
                        ' hay que buscar alguna solucion a la opuesta (Tratar de obtcener el area efectiva reduicida y q. cumpla tratar como columna)
                        Dim mrBw As Double, mrH As Double, mrPasoBw As Double, mrPasoH As Double
                        ' The search applies only to a column whose reduced-area option is on,
                        ' whose governing Pu is positive and whose steel is below the compression
                        ' minimum. It starts from a section with half of AreaSeccion and the same
                        ' Bw/H ratio. For example, Bw = 0.3, H = 0.6 and AreaSeccion = 0.18 give
                        ' 0.2121 by 0.4243. It then grows towards the full size in ten steps of
                        ' 0.00879 and 0.01757.
                        Dim miTanteo As Integer = 0
                        mrBw = Math.Sqrt((mf_Bw / mf_H) * mcCalcula_F.AreaSeccion / 2)
                        mrH = mrBw / (mf_Bw / mf_H)
                        mrPasoBw = (mf_Bw - mrBw) / 10
                        mrPasoH = (mf_H - mrH) / 10


                        ' The governing row's loads are set again, because the row loop left the
                        ' last row's loads in the calculator.
                        mcCalcula_F.Mu = Math.Abs(Val(dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(2).Value)) / 1000
                        mcCalcula_F.Pu = Val(dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(1).Value) / 1000
                        ' Each pass tries 11 sizes, from the current start up to the full section.
                        ' Up to six passes run, each one starting nearer the size where the
                        ' required steel first falls below the minimum, with a step ten times
                        ' finer.
                        While miTanteo < 6
                            Dim mirVeces_Columna As Integer
                            For mirVeces_Columna = 1 To 11
                                mcCalcula_F.Bw = mrBw + (mirVeces_Columna - 1) * mrPasoBw
                                mcCalcula_F.H = mrH + (mirVeces_Columna - 1) * mrPasoH
                                mcCalcula_F.Inicio()
                                mcCalcula_F.Seccion_Rectangular_Dimensionamiento_Doble_Armadura(mfRelacionArmaduras)
                                If (mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida) < mcCalcula_F.ArmaduraMinimaCompresion Then
                                    ' A size is accepted when its total is within 0.0000005 of the
                                    ' minimum, or when it is already below the minimum at the
                                    ' first size of a pass. Otherwise the next pass restarts at
                                    ' the size just before the one that fell below.
                                    If (Math.Abs((mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida) - (mcCalcula_F.ArmaduraMinimaCompresion)) < 0.0000005 OrElse mirVeces_Columna = 1) Then
                                        mbSolucionEncontrada = True
                                        GoTo salirColumna
                                    Else
                                        ' Moving back mirVeces_Columna − 2 steps reaches the
                                        ' previous trial size. For example, falling below at size
                                        ' 4 restarts at start + 2 steps, with steps a tenth as
                                        ' long.
                                        mrBw = mrBw + (mirVeces_Columna - 2) * mrPasoBw
                                        mrH = mrH + (mirVeces_Columna - 2) * mrPasoH
                                        mrPasoBw = mrPasoBw / 10
                                        mrPasoH = mrPasoH / 10
                                        Exit For
                                    End If
                                End If
                            Next
                            ' If six passes end without an accepted size, control still reaches
                            ' the label with the last trial size left in the calculator.
                            miTanteo = miTanteo + 1
                        End While
salirColumna:
                        ' The search writes trial sizes into mcCalcula_F.Bw and H, and they stay
                        ' there. mf_Bw and mf_H keep the entered size.
                        mf_Altura_Util = mcCalcula_F.Altura_Util

                        ' The area is the compression minimum times the reduced-to-gross area
                        ' ratio, with a floor of 0.5, and is split equally between the two faces.
                        ' For example, a minimum of 10 with a ratio of 0.7 gives a total of 7 and
                        ' 3.5 per face. This runs whether or not the search accepted a size.
                        If mcCalcula_F.AreaSeccion / (mf_H * mf_Bw) < 0.5 Then
                            mf_As = msr_armaduraMinimaCompresion * 0.5 / 2
                            mf_A1s = msr_armaduraMinimaCompresion * 0.5 / 2
                            mr = msr_armaduraMinimaCompresion * 0.5
                            msr_armadura = msr_armaduraMinimaCompresion * 0.5 / 2
                            msr_armaduraA1 = msr_armaduraMinimaCompresion * 0.5 / 2
                        Else
                            mf_As = msr_armaduraMinimaCompresion * mcCalcula_F.AreaSeccion / (mf_H * mf_Bw) / 2
                            mf_A1s = msr_armaduraMinimaCompresion * mcCalcula_F.AreaSeccion / (mf_H * mf_Bw) / 2
                            mr = msr_armaduraMinimaCompresion * mcCalcula_F.AreaSeccion / (mf_H * mf_Bw)
                            msr_armadura = msr_armaduraMinimaCompresion * mcCalcula_F.AreaSeccion / (mf_H * mf_Bw) / 2
                            msr_armaduraA1 = msr_armaduraMinimaCompresion * mcCalcula_F.AreaSeccion / (mf_H * mf_Bw) / 2
                        End If
                        ' Setting this flag makes the adoption step take the reduced-area branch,
                        ' unless the maximum is exceeded.
                        mbAreaEfectivaReducidaOK = True
                    End If
                    '----------------------------------------------------------------

                    If mbTratarComoColumna Then
                        ' Columns show the total minimum and a total steel ratio. Beams show the
                        ' tension minimum and a ratio per face.
                        lblAMin.Text = "Ast min (cm" & Chr(178) & ") ="
                        msTooltipString = "Area mínima de la armadura longitudinal según Art. 10.9.1."
                        ToolTip1.SetToolTip(lblAMin, msTooltipString)
                        ToolTip1.SetToolTip(txtAMin, msTooltipString)
                        lblCuantiaInferior.Text = "ρ (%) ="
                        msTooltipString = "Cuantía geométrica total"
                        ToolTip1.SetToolTip(lblCuantiaInferior, msTooltipString)
                        ToolTip1.SetToolTip(txtCuantiaInferior, msTooltipString)
                    Else
                        lblAMin.Text = "As min (cm" & Chr(178) & ") ="
                        msTooltipString = "Area mínima de la armadura longitudinal traccionada según Art. 10.5.1."
                        ToolTip1.SetToolTip(lblAMin, msTooltipString)
                        ToolTip1.SetToolTip(txtAMin, msTooltipString)
                        lblCuantiaInferior.Text = "ρ c/cara (%) ="
                        msTooltipString = "Cuantía de la armadura longitudinal en cada cara"
                        ToolTip1.SetToolTip(lblCuantiaInferior, msTooltipString)
                        ToolTip1.SetToolTip(txtCuantiaInferior, msTooltipString)

                    End If

                    NL1 = CON_TOP1
                    NT1 = CON_LEFT2
                    NT2 = CON_TOP2
                    Lin = 0

                    ' A composite section always shows A's, As and the total in the first three
                    ' rows, because both faces are reinforced.
                    lblAPrimaS.Left = 4
                    lblAPrimaS.Top = CON_TOP1
                    lblAPrimaS.Visible = True
                    txtAPrimaS.Left = CON_LEFT2
                    txtAPrimaS.Top = CON_TOP2
                    txtAPrimaS.Visible = True

                    ' Armadura AS
                    Lin = Lin + 1
                    lblAs.Left = 4
                    lblAs.Top = NL1 + (Lin * 27)
                    lblAs.Visible = True
                    txtAs.Left = CON_LEFT2
                    txtAs.Top = NT2 + (Lin * 27)
                    txtAs.Visible = True
                    ' ARea total
                    Lin = Lin + 1
                    lblAsTot.Left = 4
                    lblAsTot.Top = NL1 + (Lin * 27)
                    lblAsTot.Visible = True
                    txtAsTot.Left = CON_LEFT2
                    txtAsTot.Top = NT2 + (Lin * 27)
                    txtAsTot.Visible = True

                    ' Ubicamos AMin
                    Lin = Lin + 1
                    lblAMin.Left = 4
                    lblAMin.Top = NL1 + (Lin * 27)
                    lblAMin.Visible = True
                    txtAMin.Left = NT1
                    txtAMin.Top = NT2 + (Lin * 27)
                    txtAMin.Visible = True

                    ' The AMax row exists only for columns. When it is present, the ratio row
                    ' moves down one place.
                    If mbTratarComoColumna Then
                        'Ubicamos AMax
                        Lin = Lin + 1
                        lblAMax.Left = 4
                        lblAMax.Top = NL1 + (Lin * 27)
                        lblAMax.Visible = True
                        txtAMax.Left = CON_LEFT2
                        txtAMax.Top = NT2 + (Lin * 27)
                        txtAMax.Visible = True
                    End If

                    'Ubicamos la Cuantia Inferior
                    Lin = Lin + 1
                    lblCuantiaInferior.Left = 4
                    lblCuantiaInferior.Top = NL1 + (Lin * 27)
                    lblCuantiaInferior.Visible = True
                    txtCuantiaInferior.Left = NT1
                    txtCuantiaInferior.Top = NT2 + (Lin * 27)
                    txtCuantiaInferior.Visible = True

                    ' The interaction diagram button and the stirrup diameter controls are shown,
                    ' while the top-bar diameter and one-way slab controls are hidden for this
                    ' section type.
                    btnDiagramaInteraccion_F.Visible = True

                    lblSuperior.Visible = False
                    cboDiamSuperiorF.Visible = False

                    lblEstriboDiametro_F.Visible = True
                    cboEstriboDiametro_F.Visible = True

                    chkLosaUnidireccional.Visible = False

                Case 4 ' sección circular

                    ' todas las secciones circ. son a 3/4, no hace falta diferenciarlas
                    mbTratarComoColumna = True 'hay que tratarlo como columna - no se puede calcular como vigas ya que no es tipico

                    mcCalcula_F.Inicio()

                    For miVeces = 0 To dgvEsfuerzos_F.RowCount - 1

                        mcCalcula_F.Mu = Math.Abs(Val(dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value)) / 1000
                        mcCalcula_F.Pu = Val(dgvEsfuerzos_F.Rows(miVeces).Cells(1).Value) / 1000

                        ' no preguntamos por Numeros negativos en Mu ya que esta fórmula evalua el signo
                        ' el sentido del esfuerzo.
                        If Val(dgvEsfuerzos_F.Rows(miVeces).Cells(2).Value) > 0 Then
                            mcCalcula_F.Seccion_Circular_Armaduras(mf_H / 2, miBarrasCantidad, 0, mf_D1s, miCircularEsquemaArmado_F, False)
                        Else
                            mcCalcula_F.Seccion_Circular_Armaduras(mf_H / 2, miBarrasCantidad, 0, mf_D1s, miCircularEsquemaArmado_F, True)
                        End If
                        ' For circular sections only ArmaduraTraccionada is used as the row's
                        ' area. No compression area is read.
                        mcCalcula_F.Seccion_Circular_Dimensionamiento()

                        If mcCalcula_F.ArmaduraTraccionada > 0 Then
                            dgvEsfuerzos_F.Rows(miVeces).Cells(3).Value = Format(mcCalcula_F.ArmaduraTraccionada * CON_M2_A_CM2, "0.#0")
                        Else
                            dgvEsfuerzos_F.Rows(miVeces).Cells(3).Value = ""
                        End If

                        ' Same governing rule as the composite case, including the Mu²+Pu² rule
                        ' while no row needs steel, but applied to the tension area alone.
                        If mcCalcula_F.ArmaduraTraccionada > mr _
                        OrElse (mr <= 0 AndAlso Math.Pow((mcCalcula_F.Mu), 2) + Math.Pow((mcCalcula_F.Pu), 2) > miBalanceo) Then

                            mf_As = mcCalcula_F.ArmaduraTraccionada
                            miBalanceo = Math.Pow((mcCalcula_F.Mu), 2) + Math.Pow((mcCalcula_F.Pu), 2)
                            mr = mcCalcula_F.ArmaduraTraccionada
                            msr_armadura = mcCalcula_F.ArmaduraTraccionada * CON_M2_A_CM2
                            mf_c = mcCalcula_F.C
                            mf_a = mcCalcula_F.a
                            mf_Alfa1 = mcCalcula_F.Alfa1
                            mf_Beta1 = mcCalcula_F.Beta1
                            mf_fpc = mcCalcula_F.fpc
                            mf_fy = mcCalcula_F.fy
                            mf_k2 = mcCalcula_F.k2
                            mf_fc = mcCalcula_F.fc
                            mfEpsilon_c = mcCalcula_F.Epsilon_c
                            mfEpsilon_s = mcCalcula_F.Epsilon_s
                            mfEpsilon_s1 = mcCalcula_F.Epsilon_s1
                            mfFi = mcCalcula_F.CoeficienteFi
                            msMensajeError = mcCalcula_F.MensajeError

                            miEstadoMasDesfavorable_F = miVeces

                        End If
                    Next

                    ' The sign of the governing row's moment in the grid sets the bottom-edge
                    ' flag, as in the composite branch.
                    If Val(dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(2).Value) < 0 Then
                        mbBordeInferiorMasComprimido = True
                    End If

                    msr_armaduraMinima = mcCalcula_F.ArmaduraMinimaFlexion * CON_M2_A_CM2
                    msr_armaduraMinimaCompresion = mcCalcula_F.ArmaduraMinimaCompresion * CON_M2_A_CM2
                    msr_armaduraMaximaCompresion = mcCalcula_F.ArmaduraMaximaCompresion * CON_M2_A_CM2

                    'Soluciono el problema de tener el momento de cálculo muy pequeño
                    '----------------------------------------------------------------
                    If mbTratarComoColumna _
                    AndAlso mbAreaEfectivaReducida _
                    AndAlso Val(dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(1).Value) > 0 _
                    AndAlso mr < mcCalcula_F.ArmaduraMinimaCompresion Then
                        ' hay que buscar alguna solucion a la opuesta (Tratar de obtcener el area efectiva reduicida y q. cumpla tratar como columna)
                        Dim mrDiametro As Double, mrPasoDiametro As Double
                        Dim miTanteo As Integer = 0
                        ' The starting diameter gives a circle with half of AreaSeccion, from d =
                        ' √(2A/π). For example, A = 0.1257, which is the area of d = 0.4, gives
                        ' 0.2828 and steps of 0.01172 towards the full diameter.
                        mrDiametro = Math.Sqrt(2 * mcCalcula_F.AreaSeccion / Math.PI)
                        mrPasoDiametro = (mf_H - mrDiametro) / 10

                        mcCalcula_F.Mu = Math.Abs(Val(dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(2).Value)) / 1000
                        mcCalcula_F.Pu = Val(dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(1).Value) / 1000
                        While miTanteo < 6
                            Dim mirVeces_Columna As Integer
                            For mirVeces_Columna = 1 To 11
                                ' Only H changes during the search. Seccion_Circular_Armaduras is
                                ' not called again, so the bar layout set for the last grid row is
                                ' what remains in the calculator.
                                mcCalcula_F.H = mrDiametro + (mirVeces_Columna - 1) * mrPasoDiametro
                                mcCalcula_F.Inicio()
                                mcCalcula_F.Seccion_Circular_Dimensionamiento()
                                If (mcCalcula_F.ArmaduraTraccionada) < mcCalcula_F.ArmaduraMinimaCompresion Then
                                    If (Math.Abs(mcCalcula_F.ArmaduraTraccionada - mcCalcula_F.ArmaduraMinimaCompresion) < 0.0000005 OrElse mirVeces_Columna = 1) Then
                                        mbSolucionEncontrada = True
                                        GoTo salirColumnaCirc
                                    Else
                                        ' Steps back to the previous trial diameter and refines
                                        ' the step tenfold, as in the rectangular search.
                                        mrDiametro = mrDiametro + (mirVeces_Columna - 2) * mrPasoDiametro
                                        mrPasoDiametro = mrPasoDiametro / 10
                                        Exit For
                                    End If
                                End If
                            Next
                            miTanteo = miTanteo + 1
                        End While
salirColumnaCirc:
                        ' Only the circular branch also replaces mf_D with the calculator's
                        ' effective depth.
                        mf_Altura_Util = mcCalcula_F.Altura_Util
                        mf_D = mf_Altura_Util
                        ' Unlike the rectangular branch, the areas are replaced only when the
                        ' search accepted a diameter.
                        If mbSolucionEncontrada Then
                            ' The ratio is taken against the gross circle area πH²/4 and has a
                            ' floor of 0.5. The whole area stays in As because there is no
                            ' separate compression face.
                            If mcCalcula_F.AreaSeccion / (Math.PI * Math.Pow(mf_H, 2) / 4) < 0.5 Then
                                mf_As = msr_armaduraMinimaCompresion * 0.5
                                mr = msr_armaduraMinimaCompresion * 0.5
                                msr_armadura = msr_armaduraMinimaCompresion * 0.5
                            Else
                                mf_As = msr_armaduraMinimaCompresion * mcCalcula_F.AreaSeccion / (Math.PI * Math.Pow(mf_H, 2) / 4)
                                mr = msr_armaduraMinimaCompresion * mcCalcula_F.AreaSeccion / (Math.PI * Math.Pow(mf_H, 2) / 4)
                                msr_armadura = msr_armaduraMinimaCompresion * mcCalcula_F.AreaSeccion / (Math.PI * Math.Pow(mf_H, 2) / 4)
                            End If
                            mbAreaEfectivaReducidaOK = True
                        End If
                    End If
                    '----------------------------------------------------------------

                    lblAMin.Text = "Ast min (cm" & Chr(178) & ") ="
                    ' Circular sections always use the column labels for the minimum.
                    msTooltipString = "Area mínima de la armadura longitudinal según Art. 10.9.1."
                    ToolTip1.SetToolTip(lblAMin, msTooltipString)
                    ToolTip1.SetToolTip(txtAMin, msTooltipString)

                    NL1 = CON_TOP1
                    NT1 = CON_LEFT2
                    NT2 = CON_TOP2
                    Lin = 0
                    ' The circular layout stacks five rows: bar area, As, AMin, AMax and the
                    ' ratio, so Lin runs from 0 to 4.
                    lblAsBarra.Left = 4
                    lblAsBarra.Top = CON_TOP1
                    lblAsBarra.Visible = True
                    txtAsBarra.Left = CON_LEFT2
                    txtAsBarra.Top = CON_TOP2
                    txtAsBarra.Visible = True
                    ' Armadura AS
                    Lin = Lin + 1
                    lblAs.Left = 4
                    lblAs.Top = NL1 + (Lin * 27)
                    lblAs.Visible = True
                    txtAs.Left = CON_LEFT2
                    txtAs.Top = NT2 + (Lin * 27)
                    txtAs.Visible = True
                    ' Ubicamos AMin
                    Lin = Lin + 1
                    lblAMin.Left = 4
                    lblAMin.Top = NL1 + (Lin * 27)
                    lblAMin.Visible = True
                    txtAMin.Left = NT1
                    txtAMin.Top = NT2 + (Lin * 27)
                    txtAMin.Visible = True
                    'Ubicamos AMax
                    Lin = Lin + 1
                    lblAMax.Left = 4
                    lblAMax.Top = NL1 + (Lin * 27)
                    lblAMax.Visible = True
                    txtAMax.Left = CON_LEFT2
                    txtAMax.Top = NT2 + (Lin * 27)
                    txtAMax.Visible = True
                    'Ubicamos la Cuantia Inferior
                    Lin = Lin + 1
                    lblCuantiaInferior.Left = 4
                    lblCuantiaInferior.Top = NL1 + (Lin * 27)
                    lblCuantiaInferior.Visible = True


                    txtCuantiaInferior.Left = NT1
                    txtCuantiaInferior.Top = NT2 + (Lin * 27)
                    txtCuantiaInferior.Visible = True

                    With btnDiagramaInteraccion_F
                        .Visible = True
                    End With
                    lblSuperior.Visible = False
                    cboDiamSuperiorF.Visible = False

                    lblEstriboDiametro_F.Visible = True
                    cboEstriboDiametro_F.Visible = True
                    chkLosaUnidireccional.Visible = False
            End Select
            '-------------------------------------------------------------------------------------------------------
            MostrarColumnaAreas_F()

            ' mandamos los datos comunes a todos los casos para realizar las verificaciones 
            mf_Cc = mcCalcula_F.Cc
            ' These values, and Pn_max, come from the calculator's latest state. That is the last
            ' computed row, or the last trial size if a search ran. Fi·Pn_max is the
            ' pure-compression coefficient times Pn_max.
            mf_Cs = mcCalcula_F.Cs
            mf_Ts = mcCalcula_F.Ts
            mf_Pn_max = mcCalcula_F.Pn_max
            mf_Fi_Pn_max = mcCalcula_F.CoeficienteFiCompresionPura * mf_Pn_max

            'realizamos las verificaciones que nos van a definir la armadura que se va a adoptar
            Select Case miTipoSeccion_F
                ' mbArmaduraMinima decides whether a requirement below the minimum is raised or
                ' only reported with a message.
                Case 0 ' sección rectangular
                    ' Nuevo Criterio (27-02-08) para obtener la armadura a adoptar en cada cara, SL - LOSAS UNIDIRECCIONALES
                    If mbArmaduraMinima Then        ' Tomara la armadura minima
                        If msr_armadura < msr_armaduraMinima Then
                            ' Outside slabs, a nonzero requirement may be raised by 4/3 instead of
                            ' up to the minimum. For example, 3 with a minimum of 5 adopts 4,
                            ' while 4 gives 5.33, which is not below 5, so 5 is adopted.
                            If msr_armadura > 0 _
                            AndAlso Not chkLosaEstructural_F.Checked _
                            AndAlso (msr_armadura * 4 / 3) < msr_armaduraMinima Then
                                mf_AsAdoptada = msr_armadura * 4 / 3
                                msMensaje = "Se adoptó armadura según el artículo 10.5.3."
                            ElseIf chkLosaEstructural_F.Checked Then
                                mf_AsAdoptada = msr_armaduraMinima
                                msMensaje = "Se adoptó armadura mínima según el artículo 10.5.4."
                            Else
                                mf_AsAdoptada = msr_armaduraMinima
                                msMensaje = "Se adoptó armadura mínima según el artículo 10.5.1."
                            End If
                        Else
                            mf_AsAdoptada = msr_armadura
                        End If
                    Else                           ' No tomara la armadura minima
                        ' When the minimum is not enforced, the requirement is kept as it is and
                        ' only the message reports the shortfall.
                        If msr_armadura < msr_armaduraMinima Then
                            If chkLosaEstructural_F.Checked Then
                                msMensaje = "No cumple armadura mínima según el artículo 10.5.4."
                            Else
                                msMensaje = "No cumple armadura mínima según el artículo 10.5.1."
                            End If
                        End If
                        mf_AsAdoptada = msr_armadura
                    End If

                    msTooltipString = "Area de la armadura longitudinal traccionada necesaria"
                    ToolTip1.SetToolTip(lblAs, msTooltipString)
                    ToolTip1.SetToolTip(txtAs, msTooltipString)

                    ' In rectangular and T sections the compression area is adopted as computed.
                    ' The minimum rules touch only the tension side.
                    mf_A1sAdoptada = msr_armaduraA1
                    mf_AsTotalAdoptada = mf_AsAdoptada + mf_A1sAdoptada
                    txtAMin.Text = Format(Math.Round(msr_armaduraMinima, 2), "0.#0")
                    txtAMax.Visible = False

                    ' Slabs divide by the full height; beams use d = H − D1s for the bottom ratio
                    ' and H − D1 for the top one. For example, As 6, Bw 0.3 and d 0.55 give 6 /
                    ' 16.5 = "0.36".
                    If chkLosaEstructural_F.Checked Then
                        txtCuantiaInferior.Text = Format(Math.Round((mf_AsAdoptada / (mf_Bw * (mf_H) * 100)), 2), "0.#0")
                    Else
                        txtCuantiaInferior.Text = Format(Math.Round((mf_AsAdoptada / (mf_Bw * (mf_H - mf_D1s) * 100)), 2), "0.#0")
                        txtCuantiaSuperior.Text = Format(Math.Round((mf_A1sAdoptada / (mf_Bw * (mf_H - mf_D1) * 100)), 2), "0.#0")
                    End If

                Case 1 ' sección T
                    ' Nuevo Criterio (27-02-08) para obtener la Armadura a adoptar en cada cara
                    If mbArmaduraMinima Then  ' Tomara la armadura minima

                        ' The T section uses the same 4/3 rule, without the slab exception.
                        If msr_armadura < msr_armaduraMinima Then
                            If msr_armadura > 0 _
                            AndAlso (msr_armadura * 4 / 3) < msr_armaduraMinima Then
                                mf_AsAdoptada = msr_armadura * 4 / 3
                                msMensaje = "Se adoptó armadura según el artículo 10.5.3."
                            Else
                                mf_AsAdoptada = msr_armaduraMinima
                                msMensaje = "Se adoptó armadura mínima según el artículo 10.5.1."
                            End If
                        Else
                            mf_AsAdoptada = msr_armadura
                        End If
                    Else      ' No tomara la armadura minima
                        If msr_armadura < msr_armaduraMinima Then
                            msMensaje = "No cumple armadura mínima según el artículo 10.5.1."
                        End If
                        mf_AsAdoptada = msr_armadura
                    End If

                    msTooltipString = "Area de la armadura longitudinal traccionada necesaria"
                    ToolTip1.SetToolTip(lblAs, msTooltipString)
                    ToolTip1.SetToolTip(txtAs, msTooltipString)

                    mf_A1sAdoptada = msr_armaduraA1
                    mf_AsTotalAdoptada = mf_AsAdoptada + mf_A1sAdoptada
                    txtAMin.Text = Format(Math.Round(msr_armaduraMinima, 2), "0.#0")

                    ' The maximum is hidden because only the column cases compute it.
                    txtAMax.Visible = False

                    txtCuantiaInferior.Text = Format(Math.Round((mf_AsAdoptada / (mf_Bw * (mf_H - mf_D1s) * 100)), 2), "0.#0")
                    txtCuantiaSuperior.Text = Format(Math.Round((mf_A1sAdoptada / (mf_Bw * (mf_H - mf_D1) * 100)), 2), "0.#0")

                Case 2 ' sección compuesta
                    ' Column rules are checked in order: maximum exceeded, then the reduced-area
                    ' result, then the minimum. The first match decides the adopted areas and the
                    ' message.
                    If mbTratarComoColumna Then
                        If msr_armadura + msr_armaduraA1 > msr_armaduraMaximaCompresion Then
                            mf_AsAdoptada = msr_armadura
                            mf_A1sAdoptada = msr_armaduraA1
                            msMensaje = "Armadura máxima excedida (Art. 10.9.1.)"
                        ElseIf mbAreaEfectivaReducidaOK = True Then
                            msMensaje = "Se adoptó armadura según Art. 10.8.4."
                            mf_AsAdoptada = msr_armadura
                            mf_A1sAdoptada = msr_armaduraA1
                        ElseIf mbArmaduraMinima Then        ' Tomara la armadura minima
                            If (msr_armadura + msr_armaduraA1 < msr_armaduraMinimaCompresion) Then
                                msMensaje = "Se adoptó armadura mínima según Art. 10.9.1."
                                ' When the minimum applies, the total minimum is split equally
                                ' between the two faces.
                                mf_AsAdoptada = msr_armaduraMinimaCompresion / 2
                                mf_A1sAdoptada = msr_armaduraMinimaCompresion / 2
                            Else
                                mf_AsAdoptada = msr_armadura
                                mf_A1sAdoptada = msr_armaduraA1
                            End If
                        Else                                ' No tomara la armadura minima
                            If (msr_armadura + msr_armaduraA1 < msr_armaduraMinimaCompresion) Then
                                msMensaje = "No cumple armadura mínima según Art. 10.9.1."
                            End If
                            mf_AsAdoptada = msr_armadura
                            mf_A1sAdoptada = msr_armaduraA1
                        End If
                    Else
                        ' Nuevo Criterio (27-02-08) para obtener la Armadura a adoptar en cada cara
                        If mbArmaduraMinima Then  ' Tomara la armadura minima

                            ' Beam mode applies the rectangular per-face rule to the tension face
                            ' only.
                            If (msr_armadura < msr_armaduraMinima) Then
                                If (msr_armadura > 0 AndAlso (msr_armadura * 4 / 3) < msr_armaduraMinima) Then
                                    mf_AsAdoptada = (msr_armadura * 4 / 3)
                                    msMensaje = "Se adoptó armadura en cada cara según el artículo 10.5.3."
                                Else
                                    mf_AsAdoptada = msr_armaduraMinima
                                    msMensaje = "Se adoptó armadura mínima en cada cara según el artículo 10.5.1."
                                End If
                            Else
                                mf_AsAdoptada = msr_armadura
                            End If
                        Else            ' No tomara la armadura minima
                            If (msr_armadura < msr_armaduraMinima) Then
                                msMensaje = "No cumple armadura mínima en cada cara según el artículo 10.5.1."
                            End If
                            mf_AsAdoptada = msr_armadura
                        End If

                        ' In beam mode the top face gets the same adopted area as the bottom face.
                        mf_A1sAdoptada = mf_AsAdoptada
                    End If

                    If mbTratarComoColumna Then
                        txtAMin.Text = Format(Math.Round(msr_armaduraMinimaCompresion, 2), "0.#0")
                        txtAMax.Text = Format(Math.Round(msr_armaduraMaximaCompresion, 2), "0.#0")
                        txtAMax.Visible = True
                    Else
                        txtAMin.Text = Format(Math.Round(msr_armaduraMinima, 2), "0.#0")
                        txtAMax.Visible = False
                    End If

                    mf_AsTotalAdoptada = mf_AsAdoptada + mf_A1sAdoptada

                    ' A column ratio is the total area over the gross Bw·H. A beam ratio is the
                    ' per-face area over Bw·(H − D1).
                    If mbTratarComoColumna Then
                        txtCuantiaInferior.Text = Format(Math.Round((mf_AsTotalAdoptada / (mf_Bw * mf_H * 100)), 2), "0.#0")
                    Else
                        txtCuantiaInferior.Text = Format(Math.Round((mf_AsAdoptada / (mf_Bw * (mf_H - mf_D1) * 100)), 2), "0.#0")
                    End If

                Case 4 ' sección circular
                    ' Circular sections have no separate compression area, so A's is zero and As
                    ' carries everything.
                    mf_A1sAdoptada = 0
                    If msr_armadura > msr_armaduraMaximaCompresion Then
                        mf_AsAdoptada = msr_armadura
                        msMensaje = "Armadura máxima excedida (Art. 10.9.1.)"
                    ElseIf mbAreaEfectivaReducidaOK = True Then
                        msMensaje = "Se adoptó armadura según Art. 10.8.4."
                        mf_AsAdoptada = msr_armadura
                    ElseIf mbArmaduraMinima Then        ' Tomara la armadura minima
                        If (msr_armadura < msr_armaduraMinimaCompresion) Then
                            msMensaje = "Se adoptó armadura mínima según Art. 10.9.1."
                            mf_AsAdoptada = msr_armaduraMinimaCompresion
                        Else
                            mf_AsAdoptada = msr_armadura
                        End If
                    Else                                ' No tomara la armadura minima
                        If (msr_armadura < msr_armaduraMinimaCompresion) Then
                            msMensaje = "No cumple armadura mínima según Art. 10.9.1."
                        End If
                        mf_AsAdoptada = msr_armadura
                    End If
                    ' The area per bar is the adopted area divided by the bar count. For example,
                    ' 12.57 over 8 bars gives "1.57".
                    txtAsBarra.Text = Format(Math.Round((mf_AsAdoptada / miBarrasCantidad), 2), "0.#0")
                    txtAMin.Text = Format(Math.Round(msr_armaduraMinimaCompresion, 2), "0.#0")
                    txtAMax.Text = Format(Math.Round(msr_armaduraMaximaCompresion, 2), "0.#0")
                    txtAMax.Visible = True
                    ' The ratio uses the gross circle area πH²/4, multiplied by 100 in the divisor
                    ' as in the other sections.
                    txtCuantiaInferior.Text = Format(Math.Round((mf_AsAdoptada / ((Math.PI * Math.Pow((mf_H), 2) / 4) * 100)), 2), "0.#0")
            End Select

            ' Dividing by CON_M2_A_CM2 undoes the display scaling. The calculator then holds the
            ' adopted areas instead of those of the last computed row.
            mcCalcula_F.ArmaduraTraccionada = (mf_AsAdoptada / CON_M2_A_CM2)
            mcCalcula_F.ArmaduraComprimida = (mf_A1sAdoptada / CON_M2_A_CM2)
            mcCalcula_F.ArmaduraTotal = mcCalcula_F.ArmaduraTraccionada + mcCalcula_F.ArmaduraComprimida

            txtAs.Text = Format(Math.Round(mf_AsAdoptada, 2), "0.#0")
            txtAPrimaS.Text = Format(Math.Round(mf_A1sAdoptada, 2), "0.#0")
            txtAsTot.Text = Format(Math.Round(mf_AsTotalAdoptada, 2), "0.#0")

            ' msMensaje starts empty, so the label is cleared when no adoption rule produced a
            ' message.
            lblMensaje.Text = msMensaje

            ' The governing row is selected, made current and scrolled into view so the user sees
            ' which load state set the result.
            If miEstadoMasDesfavorable_F <> -1 Then
                dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Selected = True
                dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(0)
                dgvEsfuerzos_F.FirstDisplayedScrollingRowIndex = miEstadoMasDesfavorable_F
            Else
                MsgBox("Ningún estado de carga requiere armadura.", MsgBoxStyle.Information, "Atención")
            End If

            'Dimensionamos y mostramos
            mbProcesar = False
            ' mbProcesar is False while dimensioning and drawing run, and is set back to True only
            ' after the buttons are shown.
            If ArmaduraDimensionar_F() = True Then
                ArmaduraMostrar_F()
                If miTipoSeccion_F = 4 Then ' sección circular
                    ' The message panel is centred vertically over the reinforcement picture. For
                    ' example, a picture at Top 100 with Height 300 and a panel of Height 100
                    ' place the panel at Top 200.
                    pnlFlexionCircularMensaje.Top = picArmaduras_F.Top + ((picArmaduras_F.Height - pnlFlexionCircularMensaje.Height) / 2)
                    pnlFlexionCircularMensaje.Visible = True
                End If
                ' The deformation drawing and the dimensioning panel appear whether or not
                ' dimensioning succeeded. Advertencias_F runs only on success and only for
                ' non-circular sections.
                If miEstadoMasDesfavorable_F <> -1 Then DibujaDeformaciones_F()
                pnlDimensionamiento_F.Visible = True
                If miTipoSeccion_F <> 4 Then Advertencias_F()
            Else
                If miEstadoMasDesfavorable_F <> -1 Then DibujaDeformaciones_F()
                pnlDimensionamiento_F.Visible = True
            End If

            ' The save and capture buttons are shown even when ArmaduraDimensionar_F returned
            ' False.
            btnGuardar_F.Visible = True
            btnCapturar_F.Visible = True
            mbProcesar = True

        End If

    End Sub

#End Region

#End Region

#Region " Corte "

#End Region

#Region " Torsion "

#End Region

#Region " Momento de torsion + Corte "

#End Region

End Class
