' Validates the verification tab's inputs before a calculation and switches the flexure (_F) and
' verification (_V) tabs between section shapes when a menu picture is clicked. Each menu handler
' calls Menus_F or Menus_V with its index, then a setup routine. The setup routine stores a
' numeric section code in miTipoSeccion_F or miTipoSeccion_V, hides everything through the Ocultar
' routines, and then shows and relabels only the controls that shape needs. ChequearDatos_V reads
' miTipoSeccion_V to choose which dimension and reinforcement checks apply, so a setup routine
' must have run first. Validation stops at the first problem: it shows a message, moves focus or
' the grid's current cell to the offending entry, and returns False.
Option Compare Text
Option Explicit On
Option Infer On

Imports System.Math
Imports System.Drawing.Drawing2D
Imports DimCIRSOC.Constantes
Imports DimCIRSOC.Funciones
Imports DimCIRSOC.Funciones_Estructura
Imports DimCIRSOC.Flexion_Simple
Imports DimCIRSOC.Flexion_Compuesta
Imports DimCIRSOC.Dibujos
Imports DimCirsoc.Corte_Alabeo_Torsion
Imports DimCirsoc.FuncionesHormigon

Partial Public Class frmPrincipal

    ''' <summary>
    ''' Returns True only when every check passes. It also has side effects: it writes missing
    ''' load-state numbers into the grid and, for section code 7, updates mbEstribosCerrados.
    ''' </summary>
    Private Function ChequearDatos_V() As Boolean

        Dim fila As Integer
        Dim listaEstados As String, n As Integer

        ' The material checks run first, so any failure there ends validation before the grids or
        ' text boxes are read.
        If Not CalidadHormigonOK() Then Return False
        If Not CalidadAceroOK() Then Return False
        If Not TamanioMaximoAgregadoGruesoOK() Then Return False

        ' Column 1 holds Pu and column 2 holds Mu. A grid with a single row whose Pu and Mu both
        ' evaluate to zero through Val (an empty cell also gives 0) counts as no loads entered.
        ' The cursor goes to that row's Pu cell.
        If dgvEsfuerzos_V.RowCount = 1 AndAlso Val(dgvEsfuerzos_V.Rows(0).Cells(1).Value) = 0 AndAlso Val(dgvEsfuerzos_V.Rows(0).Cells(2).Value) = 0 Then
            MsgBox("Valor incorrecto de Pu o de Mu, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            dgvEsfuerzos_V.CurrentCell = dgvEsfuerzos_V.Item(1, 0)
            Return False
        End If

        ' IsNumeric rejects non-numeric text, and Val <= 0 rejects zero and negative heights. The
        ' same pattern guards d' below.
        If Not IsNumeric(txtH_V.Text) OrElse Val(txtH_V.Text) <= 0 Then
            MsgBox("Valor incorrecto de h, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            txtH_V.Focus()
            Return False
        End If

        If Not IsNumeric(txtDPrima_V.Text) OrElse Val(txtDPrima_V.Text) <= 0 Then
            MsgBox("Valor incorrecto de d', ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            txtDPrima_V.Focus()
            Return False
        End If

        ' Duplicate and auto-numbering checks on column 0 run only when there is more than one
        ' load row.
        If dgvEsfuerzos_V.RowCount <> 1 Then
            listaEstados = "//*//"
            n = dgvEsfuerzos_V.RowCount - 1
            For fila = 0 To n
                ' A blank or zero state number is filled in and written back to the grid. The
                ' first row gets 1, and a later row gets the previous row's number plus one, so
                ' rows 5, blank, blank become 5, 6, 7. A filled number can collide with a later
                ' one: for 1, blank, 2, the blank becomes 2 and the third row is then reported as
                ' repeated.
                If Val(dgvEsfuerzos_V.Rows(fila).Cells(0).Value) = 0 Then
                    If fila = 0 Then
                        dgvEsfuerzos_V.Rows(fila).Cells(0).Value = 1
                    Else
                        dgvEsfuerzos_V.Rows(fila).Cells(0).Value = Val(dgvEsfuerzos_V.Rows(fila - 1).Cells(0).Value) + 1
                    End If
                End If
                ' The lookup happens after auto-filling, so filled numbers also take part in the
                ' duplicate test. The comparison uses CompareMethod.Text.
                If InStr(listaEstados, "//*//" & dgvEsfuerzos_V.Rows(fila).Cells(0).Value.ToString & "//*//", CompareMethod.Text) > 0 Then
                    MsgBox("Se ha encontrado un valor repetido: es el estado de carga " & dgvEsfuerzos_V.Rows(fila).Cells(0).Value.ToString & ", corríjalo.", MsgBoxStyle.Critical, "Atención")
                    dgvEsfuerzos_V.CurrentCell = dgvEsfuerzos_V.Item(0, fila)
                    Return False
                Else
                    ' Only states that passed the duplicate test are added, which keeps the first
                    ' occurrence as the reference.
                    listaEstados = listaEstados & dgvEsfuerzos_V.Rows(fila).Cells(0).Value.ToString & "//*//"
                End If
            Next
        End If

        ' Every row must carry a nonzero Pu or Mu. For a single row this case already returned
        ' above, so in practice this loop matters for multi-row grids. The message identifies the
        ' row by its state number.
        n = dgvEsfuerzos_V.RowCount - 1
        For fila = 0 To n
            If Val(dgvEsfuerzos_V.Rows(fila).Cells(1).Value) = 0 AndAlso Val(dgvEsfuerzos_V.Rows(fila).Cells(2).Value) = 0 Then
                dgvEsfuerzos_V.CurrentCell = dgvEsfuerzos_V.Item(1, fila)
                MsgBox("Debe ingresarse algún valor de Pu o de Mu para el estado " & dgvEsfuerzos_V.Rows(fila).Cells(0).Value.ToString & ".", MsgBoxStyle.Critical, "Atención")
                Return False
            End If
        Next

        ' Code 5 is the value Flexion_Seccion_Rectangular_V stores. Codes 5 and 6 validate the
        ' reinforcement-level grid plus width fields, with 6 also requiring hf and b. Code 7 only
        ' checks the cover against h. Any other code skips straight to True.
        Select Case miTipoSeccion_V
            Case 5, 6
                ' The reinforcement grid is skipped only when it is a single row with y and As
                ' both zero, so an untouched grid passes with no levels validated. Any extra row
                ' or any nonzero value in the first row triggers full validation.
                If dgvArmaduras_V.RowCount <> 1 OrElse _
                    Val(dgvArmaduras_V.Rows(0).Cells(1).Value) <> 0 OrElse _
                    Val(dgvArmaduras_V.Rows(0).Cells(2).Value) <> 0 Then
                    n = dgvArmaduras_V.RowCount - 1
                    For fila = 0 To n
                        ' Convert.ToString turns an empty (Nothing) cell into an empty string, so
                        ' a missing level name is caught here before the later messages call
                        ' ToString on it.
                        If Convert.ToString(dgvArmaduras_V.Rows(fila).Cells(0).Value) = "" Then
                            dgvArmaduras_V.CurrentCell = dgvArmaduras_V.Item(0, fila)
                            MsgBox("Debe ingresarse algún valor para la posición del nivel de armadura que se mostrará.", MsgBoxStyle.Critical, "Atención")
                            Return False
                        End If
                        ' Column 1 is the level's distance y from the bottom edge and must be
                        ' positive.
                        If Val(dgvArmaduras_V.Rows(fila).Cells(1).Value) <= 0 Then
                            dgvArmaduras_V.CurrentCell = dgvArmaduras_V.Item(1, fila)
                            MsgBox("Debe ingresarse algún valor mayor a cero para la distancia 'y' al borde inferior, en el nivel de armaduras '" & dgvArmaduras_V.Rows(fila).Cells(0).Value.ToString & "'.", MsgBoxStyle.Critical, "Atención")
                            Return False
                        End If
                        ' A level must sit at least 0.02 below the top face. With h = 0.50, y =
                        ' 0.48 is accepted and y = 0.49 is rejected.
                        If Val(dgvArmaduras_V.Rows(fila).Cells(1).Value) > Val(txtH_V.Text) - 0.02 Then
                            dgvArmaduras_V.CurrentCell = dgvArmaduras_V.Item(1, fila)
                            MsgBox("El valor de la distancia 'y' al borde inferior en el nivel de armaduras '" & dgvArmaduras_V.Rows(fila).Cells(0).Value.ToString & "' es excesivo comparado con la altura de la sección, revíselo.", MsgBoxStyle.Critical, "Atención")
                            Return False
                        End If
                        ' Column 2 is the level's steel area As and must be positive.
                        If Val(dgvArmaduras_V.Rows(fila).Cells(2).Value) <= 0 Then
                            dgvArmaduras_V.CurrentCell = dgvArmaduras_V.Item(2, fila)
                            MsgBox("Debe ingresarse algún valor mayor a cero para el área As del nivel de armaduras '" & dgvArmaduras_V.Rows(fila).Cells(0).Value.ToString & "'.", MsgBoxStyle.Critical, "Atención")
                            Return False
                        End If
                    Next
                    ' Every pair of levels is compared once (fila < j). Levels whose y values
                    ' differ by less than 0.035 are rejected: 0.04 and 0.07 (gap 0.03) fail, while
                    ' 0.04 and 0.08 (gap 0.04) pass. The raw cell values are subtracted directly
                    ' here, not through Val as elsewhere.
                    For fila = 0 To dgvArmaduras_V.RowCount - 2
                        For j As Integer = fila + 1 To dgvArmaduras_V.RowCount - 1
                            If Abs(dgvArmaduras_V.Rows(fila).Cells(1).Value - dgvArmaduras_V.Rows(j).Cells(1).Value) < 0.035 Then
                                dgvArmaduras_V.CurrentCell = dgvArmaduras_V.Item(0, fila)
                                MsgBox("Revise las distancias al borde inferior de los niveles de armadura " & dgvArmaduras_V.Rows(fila).Cells(0).Value.ToString & " y " & dgvArmaduras_V.Rows(j).Cells(0).Value.ToString & ", se encuentran muy cercanos.", MsgBoxStyle.Critical, "Atención")
                                Return False
                            End If
                        Next
                    Next
                End If

                ' For code 5, txtBw_V holds the full width b. For code 6, the same box holds the
                ' web width bw, and the flange thickness hf and flange width b are checked
                ' separately.
                If miTipoSeccion_V = 5 Then
                    If Not IsNumeric(txtBw_V.Text) OrElse Val(txtBw_V.Text) <= 0 Then
                        MsgBox("Valor incorrecto de b, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtBw_V.Focus()
                        Return False
                    End If
                Else
                    If Not IsNumeric(txtBw_V.Text) OrElse Val(txtBw_V.Text) <= 0 Then
                        MsgBox("Valor incorrecto de bw, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtBw_V.Focus()
                        Return False
                    End If
                    If Not IsNumeric(txtHf_V.Text) OrElse Val(txtHf_V.Text) <= 0 Then
                        MsgBox("Valor incorrecto de hf, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtHf_V.Focus()
                        Return False
                    End If
                    ' hf must be strictly below h, so hf = h = 0.60 is rejected.
                    If Val(txtHf_V.Text) >= Val(txtH_V.Text) Then
                        MsgBox("Valor incorrecto de hf, debe ser menor que h. Ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtHf_V.Focus()
                        Return False
                    End If
                    If Not IsNumeric(txtB_V.Text) OrElse Val(txtB_V.Text) <= 0 Then
                        MsgBox("Valor incorrecto de b, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtB_V.Focus()
                        Return False
                    End If
                    ' b must be strictly larger than bw, so equal widths are rejected as well.
                    If Val(txtB_V.Text) <= Val(txtBw_V.Text) Then
                        MsgBox("Valor incorrecto de b, debe ser mayor que bw. Ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtB_V.Focus()
                        Return False
                    End If
                End If
            Case 7
                ' The closed-stirrup choice is copied into the shared field before the cover test,
                ' so it is updated even when validation then fails.
                mbEstribosCerrados = radEstribosCerrados_V.Checked
                ' The cover must be under half the height. With h = 0.40, d' = 0.20 is rejected
                ' and d' = 0.19 passes.
                If Val(txtDPrima_V.Text) >= 0.5 * Val(txtH_V.Text) Then
                    MsgBox("Revise el valor del recubrimiento.", MsgBoxStyle.Critical, "Atención")
                    txtDPrima_V.Focus()
                    Return False
                End If
        End Select

        Return True

    End Function

    ''' <summary>
    ''' The first flexure menu picture selects the asymmetric rectangular section (code 0).
    ''' LosaEstructural_F runs before the menu switch and the setup routine.
    ''' </summary>
    Private Sub picMenu1_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMenu_F1.Click

        LosaEstructural_F()
        Menus_F(1)

        Flexion_Seccion_Rectangular_Asimetrica_F()

    End Sub

    ''' <summary>
    ''' The second flexure menu picture selects the asymmetric T section (code 1).
    ''' </summary>
    Private Sub picMenu2_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMenu_F2.Click

        Menus_F(2)

        Flexion_Seccion_T_Asimetrica_F()

    End Sub

    ''' <summary>
    ''' The third flexure menu picture selects the doubly reinforced rectangular section (code 2).
    ''' </summary>
    Private Sub picMenu3_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMenu_F3.Click

        Menus_F(3)

        Flexion_Seccion_Rectangular_Doble_Armadura_F()

    End Sub

    ''' <summary>
    ''' Menu index 5 pairs with section code 4, the circular section.
    ''' </summary>
    Private Sub picMenu5_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMenu_F5.Click

        Menus_F(5)

        Flexion_Seccion_Circular_F()

    End Sub

    ''' <summary>
    ''' The first verification menu picture selects the rectangular section, code 5, which
    ''' ChequearDatos_V tests.
    ''' </summary>
    Private Sub picMenu1_V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMenu_V1.Click

        Menus_V(1)

        Flexion_Seccion_Rectangular_V()

    End Sub

    ''' <summary>
    ''' The second verification menu picture switches the verification tab to the T-section layout.
    ''' </summary>
    Private Sub picMenu2_V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMenu_V2.Click

        Menus_V(2)
        Flexion_Seccion_T_V()

    End Sub

    ''' <summary>
    ''' No Menus_V call is made and no setup routine runs, so the previously selected verification
    ''' section stays active.
    ''' </summary>
    Private Sub picMenu3_V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMenu_V3.Click

        MsgBox("La verificación de secciones circulares se debe hacer en la pestaña de 'Flexión CO' (Flexión Compuesta Oblicua). Allí se dimensiona y verifica al mismo tiempo.", MsgBoxStyle.Information, "Atención")

    End Sub

    ''' <summary>
    ''' Sets code 0, clears the layout, then shows only the rectangular-section inputs. The
    ''' structural-slab checkbox selects which of two section pictures appears.
    ''' </summary>
    Private Sub Flexion_Seccion_Rectangular_Asimetrica_F()

        ' miTipoSeccion_F is shared form state, so it is set before any controls are shown.
        miTipoSeccion_F = 0

        ' Hiding everything first keeps controls left from a previously selected section from
        ' staying visible. Each setup routine repeats this same three-call order.
        OcultarDimensiones_F()
        OcultarSecciones_F()
        OcultarTodo_F(True)

        If chkLosaEstructural_F.Checked Then
            picSeccion1B_F.Visible = True
        Else
            picSeccion1A_F.Visible = True
        End If

        btnCalcular_F.Visible = True

        chkLosaEstructural_F.Visible = True
        pnlDimensiones_F.Visible = True
        pnlEsfuerzos_F.Visible = True

        lblDPrima_F.Visible = True
        txtDPrima_F.Visible = True
        lblDPrimaS_F.Visible = True
        txtDPrimaS_F.Visible = True
        lblBw_F.Visible = True
        txtBw_F.Visible = True
        lblH_F.Visible = True
        txtH_F.Visible = True
        lblInferior.Visible = True

        lblH_F.Text = "h (m) ="
        ' Chr(178) is the superscript two, so the label reads "As min (cm²) =".
        lblAMin.Text = "As min (cm" & Chr(178) & ") ="
        lblCuantiaInferior.Text = "ρ (%) ="

        Dim mensaje As String = "Altura total de la sección transversal"
        ToolTip1.SetToolTip(lblH_F, mensaje)
        ToolTip1.SetToolTip(txtH_F, mensaje)
        mensaje = "Ancho de la sección"
        ToolTip1.SetToolTip(lblBw_F, mensaje)
        ToolTip1.SetToolTip(txtBw_F, mensaje)
        ' The same txtBw_F box is relabelled per section: b for rectangles and bw for the T
        ' section.
        lblBw_F.Text = "b (m) ="


        mensaje = "Distancia desde la fibra comprimida extrema hasta el baricentro de la armadura longitudinal comprimida"
        ToolTip1.SetToolTip(lblDPrima_F, mensaje)
        ToolTip1.SetToolTip(txtDPrima_F, mensaje)

        mensaje = "Area total de la armadura longitudinal adoptada"
        ToolTip1.SetToolTip(lblAsTot, mensaje)
        ToolTip1.SetToolTip(txtAsTot, mensaje)

        mensaje = "Area mínima de la armadura longitudinal traccionada"
        ToolTip1.SetToolTip(lblAMin, mensaje)
        ToolTip1.SetToolTip(txtAMin, mensaje)

        mensaje = "Cuantía de la armadura longitudinal traccionada"
        ToolTip1.SetToolTip(lblCuantiaInferior, mensaje)
        ToolTip1.SetToolTip(txtCuantiaInferior, mensaje)

        lblEstriboDiametro_F.Text = "Diámetro del  estribo (mm) :"
        mensaje = "Diámetro del estribo (el cambio de este valor no afecta el dimensionamiento)."
        ToolTip1.SetToolTip(lblEstriboDiametro_F, mensaje)
        ToolTip1.SetToolTip(cboEstriboDiametro_F, mensaje)

        ' Column 2 is the moment Mu. For this section its tooltip states that the moment is always
        ' taken as positive.
        dgvEsfuerzos_F.Columns(2).ToolTipText = "Momento flexor mayorado (se toma siempre positivo: compresión en el borde superior)"

    End Sub

    ''' <summary>
    ''' Sets code 1. The L-beam option selects which of the two flanged pictures appears.
    ''' </summary>
    Private Sub Flexion_Seccion_T_Asimetrica_F()

        miTipoSeccion_F = 1

        OcultarDimensiones_F()
        OcultarSecciones_F()
        OcultarTodo_F(True)

        If radVigaL.Checked Then
            picSeccion2A_F.Visible = True
        Else
            PicSeccion2_F.Visible = True
        End If

        btnCalcular_F.Visible = True

        pnlDimensiones_F.Visible = True
        pnlEsfuerzos_F.Visible = True
        lblDPrima_F.Visible = True
        txtDPrima_F.Visible = True
        lblDPrimaS_F.Visible = True
        txtDPrimaS_F.Visible = True
        lblBw_F.Visible = True
        txtBw_F.Visible = True
        ' Enabled is set explicitly here and in the doubly reinforced setup, but not in the
        ' asymmetric rectangle setup.
        txtBw_F.Enabled = True
        lblH_F.Visible = True
        txtH_F.Visible = True
        lblB_F.Visible = True
        txtB_F.Visible = True
        lblHf_F.Visible = True
        txtHf_F.Visible = True
        lblH_F.Text = "h (m) ="
        lblAMin.Text = "As min (cm" & Chr(178) & ") ="
        lblCuantiaInferior.Text = "ρ (%) ="

        ' The panel is made visible before VigaPlacaVisibilidad runs, so that routine works on a
        ' shown panel.
        pnlVigaPlaca.Visible = True
        VigaPlacaVisibilidad()

        Dim mensaje As String = "Altura total de la sección transversal"
        ToolTip1.SetToolTip(lblH_F, mensaje)
        ToolTip1.SetToolTip(txtH_F, mensaje)

        mensaje = "Ancho del alma de un elemento con alas"
        ToolTip1.SetToolTip(lblBw_F, mensaje)
        ToolTip1.SetToolTip(txtBw_F, mensaje)
        lblBw_F.Text = "bw (m) ="

        mensaje = "Distancia desde la fibra comprimida extrema hasta el baricentro de la armadura longitudinal comprimida"
        ToolTip1.SetToolTip(lblDPrima_F, mensaje)
        ToolTip1.SetToolTip(txtDPrima_F, mensaje)

        mensaje = "Area de la armadura longitudinal traccionada necesaria"
        ToolTip1.SetToolTip(lblAs, mensaje)
        ToolTip1.SetToolTip(txtAs, mensaje)

        mensaje = "Area total de la armadura longitudinal necesaria"
        ToolTip1.SetToolTip(lblAsTot, mensaje)
        ToolTip1.SetToolTip(txtAsTot, mensaje)

        mensaje = "Area mínima de la armadura longitudinal traccionada"
        ToolTip1.SetToolTip(lblAMin, mensaje)
        ToolTip1.SetToolTip(txtAMin, mensaje)

        mensaje = "Cuantía de la armadura longitudinal traccionada"
        ToolTip1.SetToolTip(lblCuantiaInferior, mensaje)
        ToolTip1.SetToolTip(txtCuantiaInferior, mensaje)

        ' These result-area tooltips describe bottom and top reinforcement reported separately.
        mensaje = "Area total de las armaduras adoptadas, desglosadas en armadura inferior y superior (si corresponde esta última)."
        ToolTip1.SetToolTip(lblSeccionEfectiva, mensaje)

        mensaje = "Cantidad total de barras, desglosadas en barras inferiores y superiores (si corresponde esta última)."
        ToolTip1.SetToolTip(lblTotalBarras, mensaje)

        mensaje = "Cantidad máxima de barras en una capa, desglosadas en armadura inferior y superior (si corresponde esta última)."
        ToolTip1.SetToolTip(lblCuantiasEfectivas, mensaje)

        mensaje = "Distancia entre el borde y el baricentro de las armaduras de acuerdo al armado elegido."
        ToolTip1.SetToolTip(lblRecubrimientoEfectivo, mensaje)

        lblEstriboDiametro_F.Text = "Diámetro del  estribo (mm) :"
        mensaje = "Diámetro del estribo (el cambio de este valor no afecta el dimensionamiento)."
        ToolTip1.SetToolTip(lblEstriboDiametro_F, mensaje)
        ToolTip1.SetToolTip(cboEstriboDiametro_F, mensaje)

        dgvEsfuerzos_F.Columns(2).ToolTipText = "Momento flexor mayorado (se toma siempre positivo: compresión en el borde superior)"

        lblInferior.Visible = True

    End Sub

    ''' <summary>
    ''' Sets code 2. Unlike codes 0 and 1, no d'S inputs are shown, and the column/beam panel
    ''' appears instead.
    ''' </summary>
    Private Sub Flexion_Seccion_Rectangular_Doble_Armadura_F()

        miTipoSeccion_F = 2

        OcultarDimensiones_F()
        OcultarSecciones_F()
        OcultarTodo_F(True)

        picSeccion3_F.Visible = True

        btnCalcular_F.Visible = True
        pnlDimensiones_F.Visible = True
        pnlEsfuerzos_F.Visible = True
        lblDPrima_F.Visible = True
        txtDPrima_F.Visible = True
        lblBw_F.Visible = True
        txtBw_F.Visible = True
        txtBw_F.Enabled = True
        lblH_F.Visible = True
        txtH_F.Visible = True
        pnlColumnaViga_F.Visible = True
        ' The column/beam panel is placed at a fixed top of 133 pixels, the same value the
        ' rectangular verification setup uses.
        pnlColumnaViga_F.Top = 133
        lblH_F.Text = "h (m) ="

        Dim mensaje As String = "Altura total de la sección transversal"
        ToolTip1.SetToolTip(lblH_F, mensaje)
        ToolTip1.SetToolTip(txtH_F, mensaje)

        mensaje = "Ancho de la sección"
        ToolTip1.SetToolTip(lblBw_F, mensaje)
        ToolTip1.SetToolTip(txtBw_F, mensaje)
        lblBw_F.Text = "b (m) ="

        mensaje = "Area de la armadura longitudinal inferior necesaria"
        ToolTip1.SetToolTip(lblAs, mensaje)
        ToolTip1.SetToolTip(txtAs, mensaje)

        mensaje = "Area de la armadura longitudinal superior necesaria"
        ToolTip1.SetToolTip(lblAPrimaS, mensaje)
        ToolTip1.SetToolTip(txtAPrimaS, mensaje)

        mensaje = "Area total de la armadura longitudinal necesaria"
        ToolTip1.SetToolTip(lblAsTot, mensaje)
        ToolTip1.SetToolTip(txtAsTot, mensaje)

        ' The d' tooltip set here describes the mechanical cover to the bar axis, not the
        ' compressed-steel centroid used for codes 0 and 1.
        mensaje = "Recubrimiento efectivo a eje de barra (recubrimiento mecánico)"
        ToolTip1.SetToolTip(lblDPrima_F, mensaje)
        ToolTip1.SetToolTip(txtDPrima_F, mensaje)

        mensaje = "Area en cada cara de las armaduras adoptadas."
        ToolTip1.SetToolTip(lblSeccionEfectiva, mensaje)

        mensaje = "Cantidad de barras en cada cara."
        ToolTip1.SetToolTip(lblTotalBarras, mensaje)

        mensaje = "Cantidad máxima de barras en una capa."
        ToolTip1.SetToolTip(lblCuantiasEfectivas, mensaje)

        lblEstriboDiametro_F.Text = "Diámetro del  estribo (mm) :"
        mensaje = "Diámetro del estribo (el cambio de este valor no afecta el dimensionamiento)."
        ToolTip1.SetToolTip(lblEstriboDiametro_F, mensaje)
        ToolTip1.SetToolTip(cboEstriboDiametro_F, mensaje)

        ' This sign convention lets the moment be negative, whereas codes 0 and 1 state it is
        ' always positive.
        dgvEsfuerzos_F.Columns(2).ToolTipText = "Momento flexor mayorado. Es positivo cuando comprime la fibra superior de la sección."

        ' lblInferior is hidden for this section, while codes 0, 1 and 5 show it.
        lblInferior.Visible = False

    End Sub

    ''' <summary>
    ''' Sets code 4. The circular section is drawn before its picture box is shown, and the height
    ''' field is relabelled as the diameter D.
    ''' </summary>
    Private Sub Flexion_Seccion_Circular_F()

        miTipoSeccion_F = 4

        OcultarDimensiones_F()
        OcultarSecciones_F()
        OcultarTodo_F(True)

        DibujaSeccionCircular_F()
        picSeccion5_F.Visible = True

        btnCalcular_F.Visible = True
        pnlDimensiones_F.Visible = True
        pnlEsfuerzos_F.Visible = True

        lblDPrima_F.Visible = True
        txtDPrima_F.Visible = True
        lblH_F.Visible = True
        txtH_F.Visible = True

        lblBarrasCircular_F.Visible = True
        txtBarrasCircular_F.Visible = True

        ' The bar-count inputs reuse the vertical position of the hf row, which this shape does
        ' not show.
        lblBarrasCircular_F.Top = lblHf_F.Top
        txtBarrasCircular_F.Top = txtHf_F.Top

        radEstribosCerrados_F.Visible = True
        radZunchos_F.Visible = True

        lblH_F.Text = "D (m) ="
        lblCuantiaInferior.Text = "ρ (%) ="

        pnlCircular_Armaduras_F.Left = picSeccion5_F.Left
        ' Bottom-aligns the reinforcement panel with the dimensions panel. For example, if the
        ' dimensions panel has top 100 and height 200 and this panel has height 80, its top
        ' becomes 220.
        pnlCircular_Armaduras_F.Top = pnlDimensiones_F.Top + pnlDimensiones_F.Height - pnlCircular_Armaduras_F.Height
        pnlCircular_Armaduras_F.Visible = True


        Dim mensaje As String = "Diámetro de la sección circular"
        ToolTip1.SetToolTip(lblH_F, mensaje)
        ToolTip1.SetToolTip(txtH_F, mensaje)

        mensaje = "Area de la armadura individual de cada barra"
        ToolTip1.SetToolTip(lblAsBarra, mensaje)
        ToolTip1.SetToolTip(txtAsBarra, mensaje)

        mensaje = "Area de la armadura longitudinal necesaria"
        ToolTip1.SetToolTip(lblAs, mensaje)
        ToolTip1.SetToolTip(txtAs, mensaje)

        mensaje = "Area total de la armadura longitudinal necesaria"
        ToolTip1.SetToolTip(lblAsTot, mensaje)
        ToolTip1.SetToolTip(txtAsTot, mensaje)

        mensaje = "Cuantía geométrica total"
        ToolTip1.SetToolTip(lblCuantiaInferior, mensaje)
        ToolTip1.SetToolTip(txtCuantiaInferior, mensaje)

        mensaje = "Recubrimiento efectivo a eje de barra (recubrimiento mecánico)"
        ToolTip1.SetToolTip(lblDPrima_F, mensaje)
        ToolTip1.SetToolTip(txtDPrima_F, mensaje)

        mensaje = "Area total de las armaduras adoptadas."
        ToolTip1.SetToolTip(lblSeccionEfectiva, mensaje)

        mensaje = "Cantidad total de barras."
        ToolTip1.SetToolTip(lblTotalBarras, mensaje)

        mensaje = "Distancia entre centros de barra."
        ToolTip1.SetToolTip(lblRecubrimientoEfectivo, mensaje)

        ' The stirrup or spiral label is chosen from the radio state only when this setup runs.
        ' Switching the radio later does not pass through here.
        If radEstribosCerrados_F.Checked Then
            lblEstriboDiametro_F.Text = "Diámetro del  estribo (mm) :"
            mensaje = "Diámetro del estribo (el cambio de este valor no afecta el dimensionamiento)."
            ToolTip1.SetToolTip(lblEstriboDiametro_F, mensaje)
            ToolTip1.SetToolTip(cboEstriboDiametro_F, mensaje)
        Else
            lblEstriboDiametro_F.Text = "Diámetro del  zuncho (mm) :"
            mensaje = "Diámetro del zuncho (el cambio de este valor no afecta el dimensionamiento)."
            ToolTip1.SetToolTip(lblEstriboDiametro_F, mensaje)
            ToolTip1.SetToolTip(cboEstriboDiametro_F, mensaje)
        End If

        dgvEsfuerzos_F.Columns(2).ToolTipText = "Momento flexor mayorado. Es positivo cuando comprime la fibra superior de la sección."

        lblInferior.Visible = False

    End Sub

    ''' <summary>
    ''' Sets code 5 and shows the dimensions, loads and reinforcement-level panels that
    ''' ChequearDatos_V validates for that code.
    ''' </summary>
    Private Sub Flexion_Seccion_Rectangular_V()

        miTipoSeccion_V = 5

        OcultarDimensiones_V()
        OcultarSecciones_V()
        OcultarTodo_V(True)

        picSeccion1_V.Visible = True

        btnCalcular_V.Visible = True
        pnlDimensiones_V.Visible = True
        pnlEsfuerzos_V.Visible = True
        pnlArmaduras_V.Visible = True
        pnlColumnaViga_V.Visible = True
        pnlColumnaViga_V.Top = 133
        ' d' is hidden for this section, and the reinforcement levels are entered in the armaduras
        ' grid.
        lblDPrima_V.Visible = False
        txtDPrima_V.Visible = False
        lblBw_V.Visible = True
        txtBw_V.Visible = True
        lblH_V.Visible = True
        txtH_V.Visible = True
        lblInferior.Visible = True
        lblH_V.Text = "h (m) ="

        Dim mensaje As String = "Altura total de la sección transversal"
        ToolTip1.SetToolTip(lblH_V, mensaje)
        ToolTip1.SetToolTip(txtH_V, mensaje)

        mensaje = "Ancho de la sección"
        ToolTip1.SetToolTip(lblBw_V, mensaje)
        ToolTip1.SetToolTip(txtBw_V, mensaje)
        lblBw_V.Text = "b (m) ="

        ' Positive moment compresses the top fiber, matching the y distances measured from the
        ' bottom edge in the reinforcement grid.
        dgvEsfuerzos_V.Columns(2).ToolTipText = "Momento flexor mayorado. Es positivo cuando comprime la fibra superior de la sección."

    End Sub

End Class
