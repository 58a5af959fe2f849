Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub btnAgregarO_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregar_O.Click
        dgvEsfuerzos_O.Rows.Add()

        'Actualizar el numero de mayorador a ingresar
        If Val(dgvEsfuerzos_O.Rows(dgvEsfuerzos_O.RowCount - 2).Cells(0).Value) <> Nothing Then
            dgvEsfuerzos_O.Rows(dgvEsfuerzos_O.RowCount - 1).Cells(0).Value = Val(dgvEsfuerzos_O.Rows(dgvEsfuerzos_O.RowCount - 2).Cells(0).Value) + 1
        End If

        'Ir a la celda del nuevo mayorador
        dgvEsfuerzos_O.CurrentCell = dgvEsfuerzos_O.Item(0, dgvEsfuerzos_O.RowCount - 1)

        'Que desaparezca la etiqueta que sugiere pegar, por un esfuerzo ya ingresado
        lblPegar_O.SendToBack()

        'Que se oculten los resultados obtenidos mientras se modifiquen los esfuerzos
        If mbOcultarResultados_O Then
            OcultarTodo_O()
        End If

    End Sub

    Private Sub btnBorrarO_Click(sender As System.Object, e As System.EventArgs) Handles btnBorrar_O.Click
        BorrarEsfuerzos_O()

        'Que aparezca la etiqueta que sugiere pegar, por haber borrado todos los esfuerzos
        lblPegar_O.BringToFront()

        'Que se oculten los resultados obtenidos mientras se modifiquen los esfuerzos
        If mbOcultarResultados_O Then
            OcultarTodo_O()
        End If

    End Sub

    Private Sub btnQuitarO_Click(sender As System.Object, e As System.EventArgs) Handles btnQuitar_O.Click
        ' The grid is never reduced below one row. When only one row is left, the paste hint is
        ' brought back.
        If dgvEsfuerzos_O.RowCount = 1 Then Exit Sub

        dgvEsfuerzos_O.Rows.RemoveAt(dgvEsfuerzos_O.RowCount - 1)

        'Ir al último mayorador
        dgvEsfuerzos_O.CurrentCell = dgvEsfuerzos_O.Item(0, dgvEsfuerzos_O.RowCount - 1)

        If dgvEsfuerzos_O.RowCount = 1 Then
            'Hacer que aparezca la etiqueta que sugiere pegar esfuerzos en la grilla
            lblPegar_O.BringToFront()
        End If

        'Que se oculten los resultados obtenidos mientras se modifiquen los mayoradores
        If mbOcultarResultados_O Then
            OcultarTodo_O()
        End If

    End Sub
    Private Sub picMenuO1_Click(sender As System.Object, e As System.EventArgs) Handles picMenu_O1.Click
        Menus_O(1)
        RectangularMenu_O()
    End Sub

    Private Sub picMenuO2_Click(sender As System.Object, e As System.EventArgs) Handles picMenu_O2.Click
        Menus_O(2)
        CircularMenu_O()
    End Sub

    ''' <summary>
    ''' Stores 8 for rectangular sections. Oblicua_Calculo_O dispatches on 8 and 9, so these
    ''' literals must stay in step with it.
    ''' </summary>
    Private Sub RectangularMenu_O()

        'Seteo la variable que indica que tipo de sección se va a utilizar (rectangular)
        miTipoSeccion_O = 8

        'Que no actualice
        mbActualizar_O = False

        'Ocultamos las dimensiones
        OcultarDimensiones_O()

        'Ocultamos las secciones
        OcultarSecciones_O()

        'Ocultar Resultados
        OcultarTodo_O()

        'Que aparezca la seccion seleccionada
        picSeccionO1.Visible = True

        btnCalcular_O.Visible = True

        'Mostrar la imagen donde se ingresan las dimensiones
        pnlDimensionesO.Visible = True

        'Que aparezca la tabla donde van los esfuerzos
        pnlEsfuerzos_O.Visible = True

        'Mostrar el label y textbox de recubrimiento
        lblRec_O.Visible = True
        txtRec_O.Visible = True

        'Mostrar el label y textbox de Dx
        lblDx_O.Visible = True
        txtDx_O.Visible = True

        'Mostrar el label y textbox de Dy
        lblDy_O.Visible = True
        txtDy_O.Visible = True

        'Mostrar el combo de cantidades totales en las esquinas
        cboEsquinaCantidad_O.Items.Clear()
        ' A rectangular section always has four corner bars, so the count combo holds only "4" and
        ' is locked. CircularMenu_O enables it again.
        cboEsquinaCantidad_O.Items.Add("4")
        cboEsquinaCantidad_O.SelectedIndex = 0
        cboEsquinaCantidad_O.Enabled = False

        'rotular: Armadura de esquina
        lblEsquina_O.Text = "Esquina"
        ToolTip1.SetToolTip(lblEsquina_O, "Armadura de esquina (cantidad total y diámetro)")

        dgvEsfuerzos_O.Columns(2).ToolTipText = "Momento flexor en X mayorado (se toma siempre positivo: compresión en el borde de Y positivo)"
        dgvEsfuerzos_O.Columns(3).ToolTipText = "Momento flexor en Y mayorado (se toma siempre positivo: compresión en el borde de X positivo)"

    End Sub

    ''' <summary>
    ''' Same steps as RectangularMenu_O for the _P panel, with the section type taken from
    ''' CON_P_RECTANGULAR.
    ''' </summary>
    Private Sub RectangularMenu_P()

        'Seteo la variable que indica que tipo de sección se va a utilizar
        miTipoSeccion_P = CON_P_RECTANGULAR

        'Que no actualice
        mbActualizar_P = False

        'Ocultamos las dimensiones
        OcultarDimensiones_P()

        'Ocultamos las secciones
        OcultarSecciones_P()

        'Ocultar Resultados
        OcultarTodo_P()

        'Que aparezca la seccion seleccionada
        picSeccionP1.Visible = True

        btnCalcular_P.Visible = True

        'Mostrar la imagen donde se ingresan las dimensiones
        pnlDimensionesP.Visible = True

        'Que aparezca la tabla donde van los esfuerzos
        pnlEsfuerzos_P.Visible = True

        'Mostrar el label y textbox de recubrimiento
        lblRec_P.Visible = True
        txtRec_P.Visible = True

        'Mostrar el label y textbox de Dx
        lblDx_P.Visible = True
        txtDx_P.Visible = True

        'Mostrar el label y textbox de Dy
        lblDy_P.Visible = True
        txtDy_P.Visible = True

        'Mostrar el combo de cantidades totales en las esquinas
        cboEsquinaCantidad_P.Items.Clear()
        cboEsquinaCantidad_P.Items.Add("4")
        cboEsquinaCantidad_P.SelectedIndex = 0
        cboEsquinaCantidad_P.Enabled = False

        'rotular: Armadura de esquina
        lblEsquina_P.Text = "Esquina"
        ToolTip1.SetToolTip(lblEsquina_P, "Armadura de esquina (cantidad total y diámetro)")

    End Sub

    ''' <summary>
    ''' Only the circular menus show the closed-stirrup or spiral choice, and the bar label reads
    ''' "Barras" because there are no corners.
    ''' </summary>
    Private Sub CircularMenu_P()

        'Seteo la variable que indica que tipo de sección se va a utilizar
        miTipoSeccion_P = CON_P_CIRCULAR

        'Que no actualice
        mbActualizar_P = False

        'Ocultamos las dimensiones
        OcultarDimensiones_P()

        'Ocultamos las secciones
        OcultarSecciones_P()

        'Ocultar Resultados
        OcultarTodo_P()

        'Que aparezca la seccion seleccionada
        picSeccionP2.Visible = True

        btnCalcular_P.Visible = True

        'Mostrar la imagen donde se ingresan las dimensiones
        pnlDimensionesP.Visible = True

        'Que aparezca la tabla donde van los esfuerzos
        pnlEsfuerzos_P.Visible = True

        'Mostrar el label y textbox de recubrimiento
        lblRec_P.Visible = True
        txtRec_P.Visible = True

        'Mostrar el label y textbox de Diametro
        lblD_P.Visible = True
        txtD_P.Visible = True

        'Mostrar los radios de estribos o zunchos
        radEstribosCerrados_P.Visible = True
        radZunchos_P.Visible = True

        'rotular: Armadura de esquina
        lblEsquina_P.Text = "Barras"
        ToolTip1.SetToolTip(lblEsquina_P, "Barras (cantidad total y diámetro)")

    End Sub

    ''' <summary>
    ''' Stores 9 for circular sections, the value Oblicua_Calculo_O dispatches on.
    ''' </summary>
    Private Sub CircularMenu_O()

        'Seteo la variable que indica que tipo de sección se va a utilizar (circular)
        miTipoSeccion_O = 9

        'Que no actualice
        mbActualizar_O = False

        'Ocultamos las dimensiones
        OcultarDimensiones_O()

        'Ocultamos las secciones
        OcultarSecciones_O()

        'Ocultar Resultados y Datos complementarios de las armaduras
        OcultarTodo_O()

        'Que aparezca la seccion seleccionada
        picSeccionO2.Visible = True

        btnCalcular_O.Visible = True

        'Mostrar la imagen donde se ingresan las dimensiones
        pnlDimensionesO.Visible = True

        'Que aparezca la tabla donde van los esfuerzos
        pnlEsfuerzos_O.Visible = True

        'Mostrar el label y textbox de recubrimiento
        lblRec_O.Visible = True
        txtRec_O.Visible = True

        'Mostrar el label y textbox de Diametro
        lblD_O.Visible = True
        txtD_O.Visible = True

        'Mostrar los radios de estribos o zunchos
        radEstribosCerrados_O.Visible = True
        radZunchos_O.Visible = True

        'Habilitar el combo de cantidades totales
        cboEsquinaCantidad_O.Enabled = True

        'rotular: Armadura de esquina
        lblEsquina_O.Text = "Barras"
        ToolTip1.SetToolTip(lblEsquina_O, "Barras (cantidad total y diámetro)")

        dgvEsfuerzos_O.Columns(2).ToolTipText = "Momento flexor en X mayorado (se toma siempre positivo: compresión en el borde de Y positivo)"
        dgvEsfuerzos_O.Columns(3).ToolTipText = "Momento flexor en Y mayorado (se toma siempre positivo: compresión en el borde de X positivo)"

    End Sub

    Private Sub picMenu_P1_Click(sender As System.Object, e As System.EventArgs) Handles picMenu_P1.Click
        Menus_P(1)
        RectangularMenu_P()
    End Sub

    Private Sub picMenu_P2_Click(sender As System.Object, e As System.EventArgs) Handles picMenu_P2.Click
        Menus_P(2)
        CircularMenu_P()
    End Sub

    ''' <summary>
    ''' Modified must be read before the text is rewritten below, because assigning Text resets
    ''' Modified to False. Format "0.#0#" keeps two or three decimals: 2.5 gives 2.50, 2.1234 gives
    ''' 2.123, and text Val cannot read gives 0.00.
    ''' </summary>
    Private Sub txtRecO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRec_O.Leave
        'Si cambiaron los valores se deben ocultar los resultados
        If txtRec_O.Modified Then
            ' mbOcultarResultados_O is set only after a calculation has passed its data check, so
            ' edits made before any calculation hide nothing.
            If mbOcultarResultados_O Then
                OcultarTodo_O()
            End If
        End If

        'Los valores siempre serán tomados con dos o tres decimales (cm)
        txtRec_O.Text = Format(Val(txtRec_O.Text), "0.#0#")

    End Sub

    ''' <summary>
    ''' Same order and format rule as txtRecO_Leave, for the _P panel.
    ''' </summary>
    Private Sub txtRecP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRec_P.Leave
        'Si cambiaron los valores se deben ocultar los resultados
        If txtRec_P.Modified Then
            If mbOcultarResultados_P Then
                OcultarTodo_P()
            End If
        End If

        'Los valores siempre serán tomados con dos o tres decimales (cm)
        txtRec_P.Text = Format(Val(txtRec_P.Text), "0.#0#")

    End Sub

    Private Sub txtDxO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDx_O.Leave
        'Si cambiaron los valores se deben ocultar los resultados
        If txtDx_O.Modified Then
            If mbOcultarResultados_O Then
                OcultarTodo_O()
            End If
        End If

        'Los valores siempre serán tomados con dos o tres decimales (cm)
        txtDx_O.Text = Format(Val(txtDx_O.Text), "0.#0#")

    End Sub

    Private Sub txtDxP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDx_P.Leave
        'Si cambiaron los valores se deben ocultar los resultados
        If txtDx_P.Modified Then
            If mbOcultarResultados_P Then
                OcultarTodo_P()
            End If
        End If

        'Los valores siempre serán tomados con dos o tres decimales (cm)
        txtDx_P.Text = Format(Val(txtDx_P.Text), "0.#0#")

    End Sub

    Private Sub txtDyO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDy_O.Leave
        'Si cambiaron los valores se deben ocultar los resultados
        If txtDy_O.Modified Then
            If mbOcultarResultados_O Then
                OcultarTodo_O()
            End If
        End If

        'Los valores siempre serán tomados con dos o tres decimales (cm)
        txtDy_O.Text = Format(Val(txtDy_O.Text), "0.#0#")

    End Sub

    Private Sub txtDyP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDy_P.Leave
        'Si cambiaron los valores se deben ocultar los resultados
        If txtDy_P.Modified Then
            If mbOcultarResultados_P Then
                OcultarTodo_P()
            End If
        End If

        'Los valores siempre serán tomados con dos o tres decimales (cm)
        txtDy_P.Text = Format(Val(txtDy_P.Text), "0.#0#")

    End Sub

    Private Sub txtDO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_O.Leave
        'Si cambiaron los valores se deben ocultar los resultados
        If txtD_O.Modified Then
            If mbOcultarResultados_O Then
                OcultarTodo_O()
            End If
        End If

        'Los valores siempre serán tomados con dos o tres decimales (cm)
        txtD_O.Text = Format(Val(txtD_O.Text), "0.#0#")

    End Sub

    Private Sub txtDP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_P.Leave
        'Si cambiaron los valores se deben ocultar los resultados
        If txtD_P.Modified Then
            If mbOcultarResultados_P Then
                OcultarTodo_P()
            End If
        End If

        'Los valores siempre serán tomados con dos o tres decimales (cm)
        txtD_P.Text = Format(Val(txtD_P.Text), "0.#0#")

    End Sub

    Private Sub btnCalcular_O_Click(sender As System.Object, e As System.EventArgs) Handles btnCalcular_O.Click

        ' This is checked before any flag or result is touched, so a refused run leaves the screen
        ' as it was.
        If gbLoginOK = False Then
            MsgBox("Para realizar cualquier cálculo primero debe estar registrado para luego poder loguearse y utilizar el software." & vbNewLine & "Salga del programa y vuelva a entrar para registrarse y loguearse.", MsgBoxStyle.Critical, "Atención")
            Exit Sub
        End If

        mbActualizar_O = False
        lblArmadurasMensaje_O.Text = ""

        'Ocultar Resultados
        OcultarResultados_O()

        'Chequear los datos
        If ChequearDatos_O() = False Then Exit Sub

        ' Refresh makes the label paint before the synchronous calculation keeps the UI thread
        ' busy.
        lblCalculando_O.Visible = True
        Me.Refresh()

        'Se pueden ocultar los resultados
        mbOcultarResultados_O = True

        'Paso de Datos
        mcCalcula_O.Caso = miTipoSeccion_O
        mcCalcula_O.fpc = Val(txtFc.Text)
        mcCalcula_O.fy = Val(txtFy.Text)
        ' TamanioAgregado receives the entered value divided by 1000, e.g. 19 becomes 0.019.
        mcCalcula_O.TamanioAgregado = Val(txtDiamNominal.Text) / 1000
        mcCalcula_O.DescontarHormigon = chkDescuentaHormigon.Checked
        mcCalcula_O.EstribosCerrados = radEstribosCerrados_O.Checked
        ' These options are copied on every click, so the current values of the form fields are
        ' always used.
        mcCalcula_O.Columnas_Menor_Diametro = mi_Columna_Menor_Diametro
        mcCalcula_O.Columnas_Mayor_Diametro = mi_Columna_Mayor_Diametro
        mcCalcula_O.Columnas_Cantidad_Diametros = mi_BarraCantidadDiametros
        mcCalcula_O.Columnas_Sep_Maxima = mf_Barra_Sep_Max_Columnas
        mcCalcula_O.Columnas_Lado_Minimo_Barras_En_Caras = mf_Lado_Minimo_Barras_En_Caras
        mcCalcula_O.Columnas_Cuantia_Maxima_Usuario = mf_Columnas_Cuantia_Maxima_Usuario
        mcCalcula_O.Columnas_Cuadradas_Simetricas = mb_Columnas_Cuadradas_Simetricas
        ' When mbEstribosCerrados is False, the minimum circular bar count is fixed at 6;
        ' otherwise mi_Columnas_Circulares_Barras_Minimas is used.
        mcCalcula_O.Columnas_Circulares_Barras_Minimas = CInt(IIf(radEstribosCerrados_O.Checked, mi_Columnas_Circulares_Barras_Minimas, 6))
        mcCalcula_O.Columnas_Circulares_Esquema = mi_Columnas_Circulares_Esquema
        mcCalcula_O.Recubrimiento = Val(txtRec_O.Text)
        ' Dx, Dy and H are all passed whatever the section type. Val turns an empty box into 0.
        mcCalcula_O.Dx = Val(txtDx_O.Text)
        mcCalcula_O.Dy = Val(txtDy_O.Text)
        mcCalcula_O.H = Val(txtD_O.Text)

        'Inicio del Calculo
        mcCalcula_O.Inicio()

        'Cálculo
        If Oblicua_Calculo_O() = False Then
            ' The save and capture buttons stay as OcultarResultados_O left them.
            lblCalculando_O.Visible = False
            Exit Sub
        End If

        'Habilito el botón de guardado
        btnGuardar_O.Visible = True
        btnCapturar_O.Visible = True

        lblCalculando_O.Visible = False

        ' This notice appears only when the governing case is compressive (Pu > 0) and the chosen
        ' layout's ratio is below CON_COLUMNAS_CUANTIA_MINIMA.
        If mbAreaEfectivaReducida Then
            'Que avise si se ha utilizado área efectiva reducida
            If Val(dgvEsfuerzos_O.Rows(miEstadoMasDesfavorable_O).Cells(1).Value) > 0 AndAlso mcCalcula_O.Seccion_Cuantia(miArmaduraElegida_O) < CON_COLUMNAS_CUANTIA_MINIMA Then
                MsgBox("Se ha aplicado el Art. 10.8.4. y todos los cálculos, dibujos y gráficos se han hecho utilizando el 'Area efectiva reducida'.", MsgBoxStyle.Information, "Atención")
            End If
        End If

    End Sub

    Private Function Oblicua_Calculo_O() As Boolean

        Dim xEncontroArmaduras As Boolean

        '** Estado Mas Desfavorable **'
        Dim xEstadoMasDesfavorableC As Integer, xArmaduraC As Integer, xCoefSeguridadC As Double, xDifAreaC As Double
        Dim xEstadoMasDesfavorableT As Integer, xArmaduraT As Integer, xCoefSeguridadT As Double, xDifAreaT As Double
        '************************************'

        Dim xMensaje As String
        Dim i As Integer

        Dim xArmadura As Integer

        'Chequear si hay momentos flexores
        mbHayElementosComprimidos_O = False
        mbHayElementosTraccionados_O = False

        ' xPuMaxC keeps the largest positive load and xPuMaxT, starting at 0, keeps the most
        ' negative one. Both extremes go to every library search, divided by 1000, e.g. 500
        ' becomes 0.5.
        Dim xPuMaxC As Double = 0, xPuMaxT As Double = 0

        '** Determino si hay traccionados o comprimidos
        For i = 0 To dgvEsfuerzos_O.RowCount - 1

            ' An axial load above zero counts as compression; zero or negative counts as tension,
            ' so a row with Pu = 0 is checked as tensile. Example: rows 500, -200 and 0 give
            ' xPuMaxC = 500 and xPuMaxT = -200, with both flags set.
            If Val(dgvEsfuerzos_O.Rows(i).Cells(1).Value) > 0 Then
                mbHayElementosComprimidos_O = True
                If Val(dgvEsfuerzos_O.Rows(i).Cells(1).Value) > xPuMaxC Then xPuMaxC = Val(dgvEsfuerzos_O.Rows(i).Cells(1).Value)
            ElseIf Val(dgvEsfuerzos_O.Rows(i).Cells(1).Value) <= 0 Then
                mbHayElementosTraccionados_O = True
                If Val(dgvEsfuerzos_O.Rows(i).Cells(1).Value) < xPuMaxT Then xPuMaxT = Val(dgvEsfuerzos_O.Rows(i).Cells(1).Value)
            End If

        Next

        '** Calculo las secciones
        xCoefSeguridadC = 999999999999999
        xCoefSeguridadT = 999999999999999

        ' Reset before the passes so that a previous run's case and layout are not carried over;
        ' -1 means no layout chosen yet.
        miEstadoMasDesfavorable_O = 0
        miArmaduraElegida_O = -1

        '---------'
        ' COMPTE '
        '---------'
        'Comprimidos
        '-----------
        If mbHayElementosComprimidos_O = True Then

            'Calculo la tabla de armaduras para el elemento de max esfuerzo
            '---------------------------------------------------------------
            'Determinar cuantía mínima
            If mbArmaduraMinima Then
                ' For compression with mbArmaduraMinima set, the minimum ratio is at least 0.005
                ' under reduced effective area and at least CON_COLUMNAS_CUANTIA_MINIMA otherwise.
                ' Without it, the user's value is used as it stands.
                If mbAreaEfectivaReducida Then
                    mcCalcula_O.Columnas_Cuantia_Minima_Usuario = Math.Max(0.005, mf_Columnas_Cuantia_Minima_Usuario)
                Else
                    'Cuantía mínima
                    mcCalcula_O.Columnas_Cuantia_Minima_Usuario = Math.Max(CON_COLUMNAS_CUANTIA_MINIMA, mf_Columnas_Cuantia_Minima_Usuario)
                End If
            Else
                'Cuantía Mínima
                mcCalcula_O.Columnas_Cuantia_Minima_Usuario = mf_Columnas_Cuantia_Minima_Usuario
            End If

            ' The values 8 and 9 must match what RectangularMenu_O and CircularMenu_O store in
            ' miTipoSeccion_O. Any other value builds no library and leaves xArmadura at 0.
            Select Case miTipoSeccion_O

                Case 8

                    'Realizar la biblioteca de armaduras RECTANGULARES
                    If mcCalcula_O.Seccion_Rectangular_Biblioteca_Armaduras(mbAreaEfectivaReducida) Then
                        'Tabla de armados calculada

                        'Determinar el indice de la armadura menor que verifica flexión recta
                        xArmadura = mcCalcula_O.Seccion_Rectangular_Menor_Armadura(xPuMaxC / 1000, xPuMaxT / 1000)

                    Else
                        'Note: Sólo sale aquí si encontró una sección que verifique todos los esfuerzos pero satisface recubrimiento, diámetro máximo, separación máxima, etc
                        '               Es decir, las dimensiones transversales son muy pequeñas.

                        'No tabla de armados calculada
                        txtDx_O.Focus()

                        ' On this return the caller hides the calculating label and leaves without
                        ' showing the save and capture buttons.
                        Oblicua_Calculo_O = False

                        Exit Function

                    End If

                Case 9

                    'Realizar la biblioteca de armaduras CIRCULARES
                    If mcCalcula_O.Seccion_Circular_Biblioteca_Armaduras(mbAreaEfectivaReducida) Then
                        'Tabla de armados calculada

                        'Determinar el indice de la armadura menor que verifica flexión recta
                        xArmadura = mcCalcula_O.Seccion_Circular_Menor_Armadura(xPuMaxC / 1000, xPuMaxT / 1000)

                    Else
                        'Note: Sólo sale aquí si encontró una sección que verifique todos los esfuerzos pero satisface recubrimiento, diámetro máximo, separación máxima, etc
                        '               Es decir, las dimensiones transversales son muy pequeñas.

                        'No tabla de armados calculada
                        txtD_O.Focus()

                        Oblicua_Calculo_O = False

                        Exit Function

                    End If

            End Select

            xEncontroArmaduras = Oblicua_Calculo_Verificacion_Compresion(xArmadura)

            ' Snapshot of the compressive result, taken before the tension pass overwrites the
            ' shared mcCalcula_O state, miEstadoMasDesfavorable_O and miArmaduraElegida_O.
            xCoefSeguridadC = mcCalcula_O.CoeficienteSeguridad

            xEstadoMasDesfavorableC = miEstadoMasDesfavorable_O
            xArmaduraC = miArmaduraElegida_O
            xDifAreaC = mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O)
        End If

        '--------'
        ' TRACC '
        '--------'
        'Tracc
        '-----'
        If mbHayElementosTraccionados_O = True Then

            ' Tensile cases are checked only when there are no compressive cases or the
            ' compressive check found a layout. Otherwise xEncontroArmaduras stays False and the
            ' "no section" message below is shown.
            If mbHayElementosComprimidos_O = False OrElse xEncontroArmaduras Then

                'Calculo la tabla de armaduras para el elemento de max esfuerzo
                '---------------------------------------------------------------
                'Determinar cuantía mínima
                If mbArmaduraMinima Then
                    'Cuantía mínima
                    mcCalcula_O.Columnas_Cuantia_Minima_Usuario = Math.Max(mf_Columnas_Cuantia_Minima_Usuario, mcCalcula_O.ArmaduraMinimaFlexion / mcCalcula_O.AreaSeccion)
                Else
                    'Cuantía mínima
                    mcCalcula_O.Columnas_Cuantia_Minima_Usuario = mf_Columnas_Cuantia_Minima_Usuario
                End If

                ' The tension library is always built with reduced effective area off (the False
                ' argument), whatever mbAreaEfectivaReducida says. When mbArmaduraMinima is set,
                ' its minimum ratio is raised to ArmaduraMinimaFlexion / AreaSeccion.
                Select Case miTipoSeccion_O

                    Case 8

                        'Realizar la biblioteca de armaduras RECTANGULARES
                        If mcCalcula_O.Seccion_Rectangular_Biblioteca_Armaduras(False) Then
                            'Tabla de armados calculada

                            'Determinar el indice de la armadura menor que verifica flexión recta
                            xArmadura = mcCalcula_O.Seccion_Rectangular_Menor_Armadura(xPuMaxC / 1000, xPuMaxT / 1000)

                        Else
                            'Note: Sólo sale aquí si encontró una sección que verifique todos los esfuerzos pero satisface recubrimiento, diámetro máximo, separación máxima, etc
                            '               Es decir, las dimensiones transversales son muy pequeñas.

                            'No tabla de armados calculada
                            txtDx_O.Focus()

                            Oblicua_Calculo_O = False

                            Exit Function

                        End If

                    Case 9

                        'Realizar la biblioteca de armaduras CIRCULARES
                        If mcCalcula_O.Seccion_Circular_Biblioteca_Armaduras(False) Then
                            'Tabla de armados calculada

                            'Determinar el indice de la armadura menor que verifica flexión recta
                            xArmadura = mcCalcula_O.Seccion_Circular_Menor_Armadura(xPuMaxC / 1000, xPuMaxT / 1000)

                        Else
                            'Note: Sólo sale aquí si encontró una sección que verifique todos los esfuerzos pero satisface recubrimiento, diámetro máximo, separación máxima, etc
                            '               Es decir, las dimensiones transversales son muy pequeñas.

                            'No tabla de armados calculada
                            txtD_O.Focus()

                            Oblicua_Calculo_O = False

                            Exit Function

                        End If

                End Select

                xEncontroArmaduras = Oblicua_Calculo_Verificacion_Traccion(xArmadura)

                ' Snapshot of the tensile result, compared with the compressive snapshot below.
                xCoefSeguridadT = mcCalcula_O.CoeficienteSeguridad

                xEstadoMasDesfavorableT = miEstadoMasDesfavorable_O
                xArmaduraT = miArmaduraElegida_O
                xDifAreaT = mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O)
            End If
        End If

        '--------------------------------------'
        ' Calculo Flexor y verificaciones comp '
        '-------------------=------------------'
        If xEncontroArmaduras = False Then
            ' Execution continues after this message, and a result is still filled in and shown.
            xMensaje = "No hay ninguna sección predefinida que satisfaga todos los estados de cargas." & vbNewLine _
                     & "Deberá cambiar las dimensiones de la sección o hacer click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas." & vbNewLine _
                     & vbNewLine _
                     & "Se mostrará, como orientación, la sección predefinida de mayor cuantía con alguno de los estados que no verifica."
            MsgBox(xMensaje, MsgBoxStyle.Information, "Atención")
        End If

        ' With both compressive and tensile cases, the layout with the larger total bar area
        ' governs. On equal area the lower safety coefficient governs, and a tie goes to
        ' compression. Example: areas 12.06 and 15.20 pick the tensile result, while equal areas
        ' with coefficients 1.10 and 1.35 pick the compressive one. If the tension pass was
        ' skipped, its area stays 0, so compression is chosen.
        If mbHayElementosComprimidos_O AndAlso mbHayElementosTraccionados_O Then
            '** Tengo flexor y verificaciones para la menor area total de barras definida

            'Comprobar que ambas fueron calculadas acorde
            If xDifAreaC = xDifAreaT Then

                '** Tengo flexor para una armaldura en común
                'Comparar coeficientes de seguridad
                If xCoefSeguridadC <= xCoefSeguridadT Then
                    'Compre es mas desfavorable
                    miEstadoMasDesfavorable_O = xEstadoMasDesfavorableC
                    miArmaduraElegida_O = xArmaduraC
                Else
                    'Traccion es mas desfavorable
                    miEstadoMasDesfavorable_O = xEstadoMasDesfavorableT
                    miArmaduraElegida_O = xArmaduraT
                End If

            ElseIf xDifAreaC > xDifAreaT Then
                'Compre es mas desfavorable
                miEstadoMasDesfavorable_O = xEstadoMasDesfavorableC
                miArmaduraElegida_O = xArmaduraC
            Else
                'Traccion es mas desfavorable
                miEstadoMasDesfavorable_O = xEstadoMasDesfavorableT
                miArmaduraElegida_O = xArmaduraT
            End If

        ElseIf mbHayElementosComprimidos_O Then
            'Compresion es mas desfavorable
            miEstadoMasDesfavorable_O = xEstadoMasDesfavorableC
            miArmaduraElegida_O = xArmaduraC
        Else
            'Traccion es mas desfavorable
            miEstadoMasDesfavorable_O = xEstadoMasDesfavorableT
            miArmaduraElegida_O = xArmaduraT
        End If

        ' When both signs are present and compression governs (larger bar area, or equal area with
        ' a safety coefficient no greater than the tensile one), the library is rebuilt with the
        ' compression minimum ratio and the mbAreaEfectivaReducida flag. The tension pass, when it
        ' ran, rebuilt it with its own settings, and the geometry copied below must come from the
        ' compressive library. This condition mirrors the choice made just above, so the two must
        ' be changed together.
        If mbHayElementosComprimidos_O AndAlso mbHayElementosTraccionados_O Then
            'Repetir el calculo de la tabla de armaduras para las dimensiones elegidas
            If (xDifAreaC = xDifAreaT AndAlso xCoefSeguridadC <= xCoefSeguridadT) OrElse (xDifAreaC > xDifAreaT) Then

                'Vuelvo a emular el calculo de la tabla de armaduras para el elemento de max esfuerzo
                '------------------------------------------------------------------------------------
                'Determinar cuantía mínima
                If mbArmaduraMinima Then
                    ' Same minimum-ratio rule as the first compression pass, so the rebuilt
                    ' library matches the one that produced xArmaduraC.
                    If mbAreaEfectivaReducida Then
                        mcCalcula_O.Columnas_Cuantia_Minima_Usuario = Math.Max(0.005, mf_Columnas_Cuantia_Minima_Usuario)
                    Else
                        'Cuantía mínima
                        mcCalcula_O.Columnas_Cuantia_Minima_Usuario = Math.Max(CON_COLUMNAS_CUANTIA_MINIMA, mf_Columnas_Cuantia_Minima_Usuario)
                    End If
                Else
                    'Cuantía Mínima
                    mcCalcula_O.Columnas_Cuantia_Minima_Usuario = mf_Columnas_Cuantia_Minima_Usuario
                End If

                Select Case miTipoSeccion_O

                    Case 8

                        'Realizar la biblioteca de armaduras RECTANGULARES
                        If mcCalcula_O.Seccion_Rectangular_Biblioteca_Armaduras(mbAreaEfectivaReducida) = False Then

                            'No tabla de armados calculada
                            txtDx_O.Focus()

                            Oblicua_Calculo_O = False

                            Exit Function

                        End If

                    Case 9

                        'Realizar la biblioteca de armaduras CIRCULARES
                        If mcCalcula_O.Seccion_Circular_Biblioteca_Armaduras(mbAreaEfectivaReducida) = False Then

                            'No tabla de armados calculada
                            txtD_O.Focus()

                            Oblicua_Calculo_O = False

                            Exit Function

                        End If

                End Select

                mf_Lado_X = mcCalcula_O.Lado_X
                mf_Lado_Y = mcCalcula_O.Lado_Y
                mf_Lado_X_Real = mcCalcula_O.Lado_X_Real
                mf_Lado_Y_Real = mcCalcula_O.Lado_Y_Real
                mf_Diametro = mcCalcula_O.Diametro
                mf_Diametro_Real = mcCalcula_O.Diametro_Real
                mf_Barra_X = mcCalcula_O.Barra_X
                mf_Barra_Y = mcCalcula_O.Barra_Y
                mf_Barra_X_Real = mcCalcula_O.Barra_X_Real
                mf_Barra_Y_Real = mcCalcula_O.Barra_Y_Real
                mf_Barra_Area = mcCalcula_O.Barra_Area
                mf_Area_Total_Barras = mcCalcula_O.Seccion_Area_Barras
                mf_Seccion_Cuantia = mcCalcula_O.Seccion_Cuantia
                mi_Barras_Cantidad_X = mcCalcula_O.Barras_Cantidad_X
                mi_Barras_Cantidad_Y = mcCalcula_O.Barras_Cantidad_Y
                mi_Cantidad_Barras = mcCalcula_O.Barras_Cantidad_Total
                mi_Cantidad_Armaduras = mcCalcula_O.Cantidad_Armaduras
                mi_Barras_Cantidad_Lado_X_Minimo = mcCalcula_O.Barras_Cantidad_Lado_X_Minimo
                mi_Barras_Cantidad_Lado_X_Maximo = mcCalcula_O.Barras_Cantidad_Lado_X_Maximo
                mi_Barras_Cantidad_Lado_Y_Minimo = mcCalcula_O.Barras_Cantidad_Lado_Y_Minimo
                mi_Barras_Cantidad_Lado_Y_Maximo = mcCalcula_O.Barras_Cantidad_Lado_Y_Maximo
                mf_Estribos = mcCalcula_O.Estribos_Diametro

            Else
                '** Solo tengo verificaciones de cada uno para distinta armadura

            End If

        End If

        'Actualizo los datos generales de la tabla de armaduras
        mi_Barras_Diametro_Esquina_Rango = mcCalcula_O.Barras_Diametro_Esquina_Rango

        'Llenar los datos acorde a la armadura elegida
        ArmaduraEsquinaLlenar_O()

        '** Fuerzas mayoradas **'
        mcCalcula_O.Pu = Val(dgvEsfuerzos_O.Rows(miEstadoMasDesfavorable_O).Cells(1).Value) / 1000
        mcCalcula_O.Mux = Math.Abs(Val(dgvEsfuerzos_O.Rows(miEstadoMasDesfavorable_O).Cells(2).Value)) / 1000
        mcCalcula_O.Muy = Math.Abs(Val(dgvEsfuerzos_O.Rows(miEstadoMasDesfavorable_O).Cells(3).Value)) / 1000

        '** Crear la grilla en los controles para cambiar la armadura **'
        mcCalcula_O.Armadura_Actual = miArmaduraElegida_O

        '** Resultados **'
        Select Case miTipoSeccion_O

            Case 8

                'Llenar los datos necesarios para cada caso, es decir, llenar el cbo de cantidad y diametro del lado X y lado Y
                mcCalcula_O.Seccion_Rectangular_Verificacion_Oblicua()
                ' Rectangular layouts report corner, X-side and Y-side bars; circular ones, below,
                ' report only a total count and one diameter.
                RectangularLadosLlenar_O(mcCalcula_O.Barras_Diametro_Esquina(miArmaduraElegida_O), mcCalcula_O.Barras_Diametro_X(miArmaduraElegida_O), mcCalcula_O.Barras_Diametro_Y(miArmaduraElegida_O))
                cboEsquinaDiametro_O.Text = Format(mcCalcula_O.Barras_Diametro_Esquina(miArmaduraElegida_O), "")
                cboLadoXCantidad_O.Text = Format(mcCalcula_O.Barras_Cantidad_X(miArmaduraElegida_O), "")
                cboLadoXDiametro_O.Text = Format(mcCalcula_O.Barras_Diametro_X(miArmaduraElegida_O), "")
                cboLadoYCantidad_O.Text = Format(mcCalcula_O.Barras_Cantidad_Y(miArmaduraElegida_O), "")
                cboLadoYDiametro_O.Text = Format(mcCalcula_O.Barras_Diametro_Y(miArmaduraElegida_O), "")

            Case 9

                'Llenar los datos necesarios para cada caso, es decir, llenar el cbo de cantidad y diametro en la circunferencia
                mcCalcula_O.Seccion_Circular_Verificacion()
                CircularCantidadesLlenar_O(mcCalcula_O.Barras_Diametro_Esquina(miArmaduraElegida_O))
                cboEsquinaDiametro_O.Text = Format(mcCalcula_O.Barras_Diametro_Esquina(miArmaduraElegida_O), "")
                cboEsquinaCantidad_O.Text = CStr(mcCalcula_O.Barras_Cantidad_Total(miArmaduraElegida_O))

        End Select

        mf_c = mcCalcula_O.C
        mf_a = mcCalcula_O.a
        mf_Alfa1 = mcCalcula_O.Alfa1
        mf_Beta1 = mcCalcula_O.Beta1
        mf_fpc = mcCalcula_O.fpc
        mf_fy = mcCalcula_O.fy
        mf_k2 = mcCalcula_O.k2
        mf_fc = mcCalcula_O.fc
        mfEpsilon_s = mcCalcula_O.Epsilon_s
        mfEpsilon_c = mcCalcula_O.Epsilon_c
        mfFi = mcCalcula_O.CoeficienteFi
        mfCoefSeguridadMasDesfavorable_O = mcCalcula_O.CoeficienteSeguridad
        mf_Cc = mcCalcula_O.Cc
        mf_Cs = mcCalcula_O.Cs
        mf_Ts = mcCalcula_O.Ts
        mf_Pn_max = mcCalcula_O.Pn_max
        ' Design capacity in pure compression is the factor times Pn_max, e.g. 0.65 × 2000 = 1300.
        mf_Fi_Pn_max = mcCalcula_O.CoeficienteFiCompresionPura * mf_Pn_max
        mf_Pn = mcCalcula_O.Pn
        mf_Mn = mcCalcula_O.Mn
        mi_Barra_Mas_Traccionada = mcCalcula_O.Barra_Mas_Traccionada
        mf_Altura_Util = mcCalcula_O.Altura_Util

        Oblicua_Resultados_O()

        'Visualizar los resultados
        pnlArmaduras_O.Visible = True

        ' mbActualizar_O is False from the start of a calculation, and after switching section,
        ' until the results panel has been shown.
        mbActualizar_O = True

        Oblicua_Calculo_O = True

    End Function

End Class
