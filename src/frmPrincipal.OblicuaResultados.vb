Imports System.Math

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ' Constantes para Columnas ................................
#Region " Variables "

    ' Para saber si hay algun elemento sin traccion
    ' Para saber si hay algun elemento traccionado

    ' Para la definición de la armadura máxima/mínima del usuario

    ' Variables para llevar el control de las armaduras ......................................
    ' Forman armaduras simétricas, o sea para tener el total hay que multiplicar por 4/3... etc
    ' Cantidad de barras (armada simétrica) frente a una esquina
    ' Cantidad de barras (armada simétrica) por lado de la armadura
    ' Área total de una armadura   -> No lleva el 4/3 o 4/5...
    ' En armadura total (hay que multiplicar por 4/3 o 4/5...)
    ' Posición de la barra más traccionada

    ' Altura Util de las barras más comprimidas --> Para verificaciones por migthye para el cortante

    ' Número de elementos totales que forman las combinaciones de barras que se tendrán en cuenta en la armadura del elemento
    ' Combinación de armaduras (Cantidad de barras, etc)

    ' Almacena los diámetros físicos que se utilizaran
    'Esta variable almacena las distintas combinaciones posibles y admisibles por norma para las barras de acero.

#End Region

    ' Datos de salida...
    ' Indice para el estado más desfavorable

#Region "Oblicua"
    Private Sub DiametroLadoXCambia_O(ByVal iDiametroEsquina As Integer, ByVal iDiametroLadoX As Integer)
        ' Va actualizando las cantidades de barras máxima que se permiten del lado canto y le asigna un valor mínimo...
        Dim iPosDiamEsquina, iPosDiamLadoX As Integer
        Dim iCont, iBarrasIniciales As Integer

        ' Cleared first so that rebuilding and setting the combo does not count as a user change.
        mbActualizar_O = False
        iPosDiamEsquina = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroEsquina)
        iPosDiamLadoX = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroLadoX)

        ' The combo shows the bars on both opposite sides, so halving gives bars per side. For
        ' example "6" gives 3. CInt rounds half to even, so "5" gives 2.
        iBarrasIniciales = CInt(Val(cboLadoXCantidad_O.Text) / 2)
        cboLadoXCantidad_O.Items.Clear()
        ' Both diameters must be in mi_Barras_Diametros_Usados. IndexOf returns -1 otherwise, and
        ' that index is out of range for the tables.
        For iCont = mi_Barras_Cantidad_Lado_X_Minimo(iPosDiamEsquina, iPosDiamLadoX) To mi_Barras_Cantidad_Lado_X_Maximo(iPosDiamEsquina, iPosDiamLadoX)
            cboLadoXCantidad_O.Items.Add(2 * iCont)
        Next
        ' Keeps the previous count when the new diameter pair still allows it, and otherwise moves
        ' it to the nearest limit.
        If iBarrasIniciales < mi_Barras_Cantidad_Lado_X_Minimo(iPosDiamEsquina, iPosDiamLadoX) Then
            iBarrasIniciales = mi_Barras_Cantidad_Lado_X_Minimo(iPosDiamEsquina, iPosDiamLadoX)
        ElseIf iBarrasIniciales > mi_Barras_Cantidad_Lado_X_Maximo(iPosDiamEsquina, iPosDiamLadoX) Then
            iBarrasIniciales = mi_Barras_Cantidad_Lado_X_Maximo(iPosDiamEsquina, iPosDiamLadoX)
        End If
        cboLadoXCantidad_O.Text = Format(2 * iBarrasIniciales, "")

        Oblicua_Verificacion_O()
        mbActualizar_O = True

    End Sub

    Private Sub DiametroLadoXCambia_P(ByVal iDiametroEsquina As Integer, ByVal iDiametroLadoX As Integer)
        ' Va actualizando las cantidades de barras máxima que se permiten del lado canto y le asigna un valor mínimo...
        Dim iPosDiamEsquina, iPosDiamLadoX As Integer
        Dim iCont, iBarrasIniciales As Integer

        mbActualizar_P = False

        iPosDiamEsquina = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroEsquina)
        iPosDiamLadoX = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroLadoX)

        iBarrasIniciales = CInt(Val(cboLadoXCantidad_P.Text) / 2)
        cboLadoXCantidad_P.Items.Clear()

        For iCont = mi_Barras_Cantidad_Lado_X_Minimo(iPosDiamEsquina, iPosDiamLadoX) To mi_Barras_Cantidad_Lado_X_Maximo(iPosDiamEsquina, iPosDiamLadoX)
            cboLadoXCantidad_P.Items.Add(2 * iCont)
        Next

        If iBarrasIniciales < mi_Barras_Cantidad_Lado_X_Minimo(iPosDiamEsquina, iPosDiamLadoX) Then
            iBarrasIniciales = mi_Barras_Cantidad_Lado_X_Minimo(iPosDiamEsquina, iPosDiamLadoX)
        ElseIf iBarrasIniciales > mi_Barras_Cantidad_Lado_X_Maximo(iPosDiamEsquina, iPosDiamLadoX) Then
            iBarrasIniciales = mi_Barras_Cantidad_Lado_X_Maximo(iPosDiamEsquina, iPosDiamLadoX)
        End If
        cboLadoXCantidad_P.Text = Format(2 * iBarrasIniciales, "")

        Pandeo_Verificacion_P()
        ' As in the _O variant, this flag is restored whatever the verification returns.
        mbActualizar_P = True
    End Sub

    Private Sub DiametroLadoYCambia_O(ByVal iDiametroEsquina As Integer, ByVal iDiametroLadoY As Integer)
        ' Va actualizando las cantidades de barras máxima que se permiten del lado canto y le asigna un valor mínimo...
        Dim iPosDiamEsquina, iPosDiamLadoY As Integer
        Dim iCont, iBarrasIniciales As Integer

        mbActualizar_O = False

        iPosDiamEsquina = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroEsquina)
        iPosDiamLadoY = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroLadoY)

        iBarrasIniciales = CInt(Val(cboLadoYCantidad_O.Text) / 2)
        cboLadoYCantidad_O.Items.Clear()
        For iCont = mi_Barras_Cantidad_Lado_Y_Minimo(iPosDiamEsquina, iPosDiamLadoY) To mi_Barras_Cantidad_Lado_Y_Maximo(iPosDiamEsquina, iPosDiamLadoY)
            cboLadoYCantidad_O.Items.Add(2 * iCont)
        Next
        If iBarrasIniciales < mi_Barras_Cantidad_Lado_Y_Minimo(iPosDiamEsquina, iPosDiamLadoY) Then
            iBarrasIniciales = mi_Barras_Cantidad_Lado_Y_Minimo(iPosDiamEsquina, iPosDiamLadoY)
        ElseIf iBarrasIniciales > mi_Barras_Cantidad_Lado_Y_Maximo(iPosDiamEsquina, iPosDiamLadoY) Then
            iBarrasIniciales = mi_Barras_Cantidad_Lado_Y_Maximo(iPosDiamEsquina, iPosDiamLadoY)
        End If
        cboLadoYCantidad_O.Text = Format(2 * iBarrasIniciales, "")

        Oblicua_Verificacion_O()
        mbActualizar_O = True

    End Sub

    Private Sub DiametroLadoYCambia_P(ByVal iDiametroEsquina As Integer, ByVal iDiametroLadoY As Integer)
        ' Va actualizando las cantidades de barras máxima que se permiten del lado canto y le asigna un valor mínimo...
        Dim iPosDiamEsquina, iPosDiamLadoY As Integer
        Dim iCont, iBarrasIniciales As Integer

        mbActualizar_P = False

        iPosDiamEsquina = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroEsquina)
        iPosDiamLadoY = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroLadoY)

        iBarrasIniciales = CInt(Val(cboLadoYCantidad_P.Text) / 2)
        cboLadoYCantidad_P.Items.Clear()
        For iCont = mi_Barras_Cantidad_Lado_Y_Minimo(iPosDiamEsquina, iPosDiamLadoY) To mi_Barras_Cantidad_Lado_Y_Maximo(iPosDiamEsquina, iPosDiamLadoY)
            cboLadoYCantidad_P.Items.Add(2 * iCont)
        Next
        If iBarrasIniciales < mi_Barras_Cantidad_Lado_Y_Minimo(iPosDiamEsquina, iPosDiamLadoY) Then
            iBarrasIniciales = mi_Barras_Cantidad_Lado_Y_Minimo(iPosDiamEsquina, iPosDiamLadoY)
        ElseIf iBarrasIniciales > mi_Barras_Cantidad_Lado_Y_Maximo(iPosDiamEsquina, iPosDiamLadoY) Then
            iBarrasIniciales = mi_Barras_Cantidad_Lado_Y_Maximo(iPosDiamEsquina, iPosDiamLadoY)
        End If
        cboLadoYCantidad_P.Text = Format(2 * iBarrasIniciales, "")

        Pandeo_Verificacion_P()

        mbActualizar_P = True
    End Sub

    Private Function Oblicua_Verificacion_O() As Boolean
        ' Verifica si las barras consideradas verifican en el elemento a flexo compresion
        Dim iCont As Integer
        Dim cModo As Boolean = True
        ' The areas are in m² and are read by the position of a diameter in
        ' mi_Barras_Diametros_Usados, so both arrays must keep the same order and length.
        Dim fAreaBarra() As Double = {0.000113, 0.000201, 0.000314, 0.000491, 0.000804, 0.001257}

        Dim fAreaTotalBarras As Double
        Dim fTraccionBarras As Double
        Dim fArmaduraLado As Integer
        Dim bSeguir As Boolean
        Dim sMsg As String
        Dim iC_d, iC_x, iC_y As Integer

        lblCalculando_O.Visible = True
        ' Reset so that an early return leaves no choice from a previous run.
        miArmaduraElegida_O = -1
        miEstadoMasDesfavorable_O = -1

        ' Valores por omisión
        lblPn_O.Visible = False : txtPn_O.Visible = False
        lblMn_O.Visible = False : txtMn_O.Visible = False

        lblCoef_O.Visible = False
        txtCoef_O.Visible = False
        picOK_O.Visible = False : picNotOK_O.Visible = False
        lblArmadurasMensaje_O.Text = ""

#Region "1 - Ocultar componentes que se pueden afectar"
        OcultarResultados_O()
#End Region

        Dim fEsfuerzoNormal As Double
        Select Case miTipoSeccion_O
            Case 8
                iC_d = CInt(cboEsquinaDiametro_O.Text)
                iC_x = CInt(cboLadoXCantidad_O.Text)
                fArmaduraLado = IIf(iC_x = 0, -1, 4)
                iC_y = CInt(cboLadoYCantidad_O.Text)
                fArmaduraLado = IIf(iC_y = 0, -1, iC_x + 4)

                fTraccionBarras = 4 * fAreaBarra(Array.IndexOf(mi_Barras_Diametros_Usados, iC_d)) + _
                     iC_x * fAreaBarra(Array.IndexOf(mi_Barras_Diametros_Usados, CInt(cboLadoXDiametro_O.Text))) + _
                     iC_y * fAreaBarra(Array.IndexOf(mi_Barras_Diametros_Usados, CInt(cboLadoYDiametro_O.Text)))
                ' Area de acero de refuerzo en la sección   [Ast]
                fAreaTotalBarras = fTraccionBarras
                ' Área de la sección [Af]
                fEsfuerzoNormal = fTraccionBarras / (Val(txtDx_O.Text) * Val(txtDy_O.Text))
            Case 9
                iC_d = CInt(cboEsquinaDiametro_O.Text)
                ' All circular bars use the corner diameter. Their number comes from
                ' cboEsquinaCantidad_O.
                fTraccionBarras = CInt(cboEsquinaCantidad_O.Text) * fAreaBarra(Array.IndexOf(mi_Barras_Diametros_Usados, CInt(cboEsquinaDiametro_O.Text)))
                ' Area de acero de refuerzo en la sección   [Ast]
                fAreaTotalBarras = fTraccionBarras
                ' Área de la sección [Af]
                fEsfuerzoNormal = fTraccionBarras / ((PI * (Val(txtD_O.Text) ^ 2)) / 4)
        End Select

        txtCuantia_O.Text = Format(Round(fEsfuerzoNormal * 100, 2), "0.#0")
        ' Ratio limits, first match wins: the user minimum applies only when mbArmaduraMinima is
        ' False, and mbAreaEfectivaReducida lowers the floor to 0.005. The 1% minimum is tested only
        ' when neither of those applies; the user maximum also with mbAreaEfectivaReducida.
        If (Not mbArmaduraMinima) AndAlso fEsfuerzoNormal < mcCalcula_O.Columnas_Cuantia_Minima_Usuario Then
            bSeguir = True
            lblArmadurasMensaje_O.Text = "No cumple cuantía mínima de diseño"
            sMsg = "Las armaduras elegidas no cumplen la cuantía mínima de diseño definida en " & Format(mcCalcula_O.Columnas_Cuantia_Minima_Usuario * 100, "0.#0") & "%." & vbCrLf & "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas."
        ElseIf mbAreaEfectivaReducida Then
            If fEsfuerzoNormal < 0.005 Then
                bSeguir = True
                lblArmadurasMensaje_O.Text = "No cumple cuantía mínima según Art. 10.8.4."
                sMsg = "Las armaduras elegidas no cumplen la cuantía mínima según Art. 10.8.4."
            ElseIf fEsfuerzoNormal > mf_Columnas_Cuantia_Maxima_Usuario Then
                bSeguir = True
                lblArmadurasMensaje_O.Text = "No cumple cuantía máxima de diseño"
                sMsg = "Las armaduras elegidas no cumplen la cuantía máxima de diseño definida en " & Format(mcCalcula_O.Columnas_Cuantia_Maxima_Usuario * 100, "0.#0") & "%." & vbCrLf & "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas."
            End If
        Else
            If mbArmaduraMinima AndAlso fEsfuerzoNormal < CON_COLUMNAS_CUANTIA_MINIMA Then
                bSeguir = True
                lblArmadurasMensaje_O.Text = "No cumple cuantía mínima según Art. 10.9.1."
                sMsg = "Las armaduras elegidas no cumplen la cuantía mínima (Art. 10.9.1.)."
            ElseIf fEsfuerzoNormal > mf_Columnas_Cuantia_Maxima_Usuario Then
                bSeguir = True
                lblArmadurasMensaje_O.Text = "No cumple cuantía máxima de diseño"
                sMsg = "Las armaduras elegidas no cumplen la cuantía máxima de diseño definida en " & Format(mcCalcula_O.Columnas_Cuantia_Maxima_Usuario * 100, "0.#0") & "%." & vbCrLf & "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas."
            End If
        End If
        #Region "3.3 Hay error en el traccionado?"
        ' bSeguir True means a ratio limit failed. The function returns False before any load
        ' state is computed, with the results still hidden.
        If bSeguir Then
            ' Se imposibilita utilizar... y salir
            picOK_O.Visible = False : picNotOK_O.Visible = True
            lblCalculando_O.Visible = False
            MsgBox(sMsg, MsgBoxStyle.Information, "Atención")
            Return False
        End If
        #End Region

        #Region "3.5 Buscar armadura"
        For iCont = 0 To mi_Cantidad_Armaduras - 1
            ' Se encontro la armadura elegida
            If (mf_Area_Total_Barras(iCont) = fAreaTotalBarras) AndAlso (mcCalcula_O.Barras_Diametro_Esquina(iCont) = iC_d) Then
                Select Case miTipoSeccion_O
                    Case 8
                        ' AndAlso binds tighter than OrElse, so a side with zero bars matches
                        ' without its diameter being compared. mf_Barra_Area keeps the four corner
                        ' bars first, so row 4 is the first X side bar and row 4 + iC_x the first
                        ' Y side bar.
                        If iC_x = 0 OrElse iC_x = mi_Barras_Cantidad_X(iCont) AndAlso _
                           mf_Barra_Area(4, iCont) = fAreaBarra(Array.IndexOf(mi_Barras_Diametros_Usados, CInt(cboLadoXDiametro_O.Text))) Then

                            If iC_y = 0 OrElse iC_y = mi_Barras_Cantidad_Y(iCont) AndAlso _
                               mf_Barra_Area((4 + iC_x), iCont) = fAreaBarra(Array.IndexOf(mi_Barras_Diametros_Usados, CInt(cboLadoYDiametro_O.Text))) Then

                                miArmaduraElegida_O = iCont
                                Exit For
                            End If
                        End If
                    Case 9
                        If CInt(cboEsquinaCantidad_O.Text) = mi_Cantidad_Barras(iCont) Then
                            miArmaduraElegida_O = iCont
                            Exit For
                        End If

                End Select
            End If
        Next
        #End Region

        If miArmaduraElegida_O = -1 Then
            MsgBox("Error")
            lblCalculando_O.Visible = False
            Return False
        End If

        ' Inicializar extremos ------------------------------------- SET
        mcCalcula_O.Armadura_Actual = miArmaduraElegida_O

#Region "4 - Comprimido: estado más desfavorable"
        Dim iCantidadEstados As Integer

        ' RowCount - 1 is the last row index, so every grid row is evaluated. An empty grid leaves
        ' miEstadoMasDesfavorable_O at -1.
        iCantidadEstados = dgvEsfuerzos_O.RowCount - 1
        ' Inicializo valores
        mfCoefSeguridadMasDesfavorable_O = 9.99999999999999E+14

        For iCont = 0 To iCantidadEstados
            ' cargar valores ------------------------------------ SET
            ' Setea la carga normal en KN
            Dim fPu As Double = Val(dgvEsfuerzos_O.Rows(iCont).Cells(1).Value) / 1000
            mcCalcula_O.Pu = fPu
            mcCalcula_O.Mux = Val(dgvEsfuerzos_O.Rows(iCont).Cells(2).Value) / 1000
            mcCalcula_O.Muy = Val(dgvEsfuerzos_O.Rows(iCont).Cells(3).Value) / 1000

            ' Calcular --------------------------------- GET    ..  Calcula si el estado está dentro del rango admitido
            Select Case miTipoSeccion_O
                Case 8
                    cModo = mcCalcula_O.Seccion_Rectangular_Verificacion_Oblicua()
                Case 9
                    cModo = mcCalcula_O.Seccion_Circular_Verificacion()
            End Select

            If cModo Then
                If System.Math.Abs(mcCalcula_O.CoeficienteSeguridad) < System.Math.Abs(mfCoefSeguridadMasDesfavorable_O) Then
                    ' ... por el momento, quedarse con el estado más desfavorable.
                    miEstadoMasDesfavorable_O = iCont
                    mfCoefSeguridadMasDesfavorable_O = mcCalcula_O.CoeficienteSeguridad

                    ' mcCalcula_O is overwritten by each state, so the worst state's results are
                    ' copied here to keep them after the loop.
                    mf_c = mcCalcula_O.C : mf_a = mcCalcula_O.a : mf_Alfa1 = mcCalcula_O.Alfa1 : mf_Beta1 = mcCalcula_O.Beta1
                    mf_fpc = mcCalcula_O.fpc : mf_fy = mcCalcula_O.fy : mf_k2 = mcCalcula_O.k2
                    mf_fc = mcCalcula_O.fc
                    mfEpsilon_s = mcCalcula_O.Epsilon_s : mfEpsilon_c = mcCalcula_O.Epsilon_c
                    mfFi = mcCalcula_O.CoeficienteFi
                    mf_Cc = mcCalcula_O.Cc : mf_Cs = mcCalcula_O.Cs : mf_Ts = mcCalcula_O.Ts
                    mf_Pn_max = mcCalcula_O.Pn_max : mf_Fi_Pn_max = mcCalcula_O.CoeficienteFiCompresionPura * mf_Pn_max
                    mf_Pn = mcCalcula_O.Pn : mf_Mn = mcCalcula_O.Mn

                    mi_Barra_Mas_Traccionada = mcCalcula_O.Barra_Mas_Traccionada
                    mf_Altura_Util = mcCalcula_O.Altura_Util
                End If
            Else
                ' No verifica --> error
                miEstadoMasDesfavorable_O = iCont
                mfCoefSeguridadMasDesfavorable_O = mcCalcula_O.CoeficienteSeguridad

                mf_c = mcCalcula_O.C : mf_a = mcCalcula_O.a : mf_Alfa1 = mcCalcula_O.Alfa1 : mf_Beta1 = mcCalcula_O.Beta1
                mf_fpc = mcCalcula_O.fpc : mf_fy = mcCalcula_O.fy : mf_k2 = mcCalcula_O.k2
                mf_fc = mcCalcula_O.fc
                mfEpsilon_s = mcCalcula_O.Epsilon_s : mfEpsilon_c = mcCalcula_O.Epsilon_c
                mfFi = mcCalcula_O.CoeficienteFi
                mf_Cc = mcCalcula_O.Cc : mf_Cs = mcCalcula_O.Cs : mf_Ts = mcCalcula_O.Ts
                mf_Pn_max = mcCalcula_O.Pn_max : mf_Fi_Pn_max = mcCalcula_O.CoeficienteFiCompresionPura * mf_Pn_max
                mf_Pn = mcCalcula_O.Pn : mf_Mn = mcCalcula_O.Mn

                mi_Barra_Mas_Traccionada = mcCalcula_O.Barra_Mas_Traccionada
                mf_Altura_Util = mcCalcula_O.Altura_Util
                Exit For
            End If
        Next
#End Region

#Region "6 - Procesar Resultados"
        Oblicua_Resultados_O()
#End Region

#Region "8 - Armaduras Elegidas"
        Return True
#End Region
    End Function

    Private Sub Oblicua_Resultados_O()

#Region "6 - Procesar Resultados   .........."
        Dim sMsg As String

        ' Seleccionar el estado más perjudicial para el elemento
        If miEstadoMasDesfavorable_O = -1 Then
            lblCalculando_O.Visible = False
            Exit Sub
        End If
        dgvEsfuerzos_O.Rows(miEstadoMasDesfavorable_O).Selected = True
        dgvEsfuerzos_O.CurrentCell = dgvEsfuerzos_O.Rows(miEstadoMasDesfavorable_O).Cells(0)
        dgvEsfuerzos_O.FirstDisplayedScrollingRowIndex = miEstadoMasDesfavorable_O

        ' Column 1 holds Pu, positive for compression. Each applicable check overwrites the label,
        ' so the last failing one is shown.
        If mbHayElementosComprimidos_O AndAlso Val(dgvEsfuerzos_O.Rows(miEstadoMasDesfavorable_O).Cells(1).Value) > 0 Then
            ' Rounded to three decimals before the comparison. For example, 0.00996 becomes 0.010
            ' and is not reported.
            If Round(mcCalcula_O.Seccion_Cuantia(miArmaduraElegida_O), 3) < CON_COLUMNAS_CUANTIA_MINIMA Then
                If mbAreaEfectivaReducida Then
                    lblArmadurasMensaje_O.Text = "Se aplicó el Art. 10.8.4."
                Else
                    lblArmadurasMensaje_O.Text = "No cumple armadura mínima (Art. 10.9.1.)"
                End If
            End If
            If mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O) > mcCalcula_O.ArmaduraMaximaCompresion Then
                lblArmadurasMensaje_O.Text = "No cumple armadura máxima, Art. 10.9.1."
            End If
        End If
        If mbHayElementosTraccionados_O AndAlso (Val(dgvEsfuerzos_O.Rows(miEstadoMasDesfavorable_O).Cells(1).Value) <= 0) AndAlso mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O) < mcCalcula_O.ArmaduraMinimaFlexion Then
            lblArmadurasMensaje_O.Text = "No cumple armadura mínima de flexión (Art. 10.5.1.)"

        End If

        ' Diámetro y separación de los estribos -> Armaduras Colocadas
        If mcCalcula_O.EstribosCerrados Then
            sMsg = "Estribos: diámetro y separación"
            ToolTip1.SetToolTip(lblEstribos_O, sMsg)
            ToolTip1.SetToolTip(txtEstribos_O, sMsg)
            lblEstribos_O.Text = "Estribos"
            ' Diameter ×1000 gives mm, and separation ×100 gives cm.
            txtEstribos_O.Text = "Φ" & Format(mcCalcula_O.Estribos_Diametro(miArmaduraElegida_O) * 1000, "##") & " c/" & _
                Format(System.Math.Round(mcCalcula_O.Estribos_Separacion(miArmaduraElegida_O) * CON_M_A_CM, 0), "##") & " cm"
        Else
            sMsg = "Zuncho: diámetro y paso libre"
            ToolTip1.SetToolTip(lblEstribos_O, sMsg)
            ToolTip1.SetToolTip(txtEstribos_O, sMsg)
            lblEstribos_O.Text = "Zuncho"
            txtEstribos_O.Text = "Φ" & Format(mcCalcula_O.Estribos_Diametro(miArmaduraElegida_O) * 1000, "##") & "  s= " & _
                Format(System.Math.Round(mcCalcula_O.Estribos_Separacion(miArmaduraElegida_O) * CON_M_A_CM, 0), "##") & " cm"
        End If

        ' Área Total de acero
        txtAsTot_O.Text = Format(mf_Area_Total_Barras(miArmaduraElegida_O) * CON_M2_A_CM2, "0.##")
        ' área total de refuerzo/área seccion gruesa
        txtCuantia_O.Text = Format(System.Math.Round(mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O) / mcCalcula_O.AreaSeccion * 100, 2), "0.#0")

#Region "6.6 - Pasó todas las verificaciones y ver si es el más perjudicial"
        ' ... en cualquier caso mostrarlo solo si se encontró convergencia
        If mcCalcula_O.ConvergenciaOK Then
            lblCoef_O.Visible = True : txtCoef_O.Visible = True
            ' Pu = 0 is pure bending, Mux = Muy = 0 is pure compression, and anything else shows
            ' both ratios.
            If Val(dgvEsfuerzos_O.Rows(miEstadoMasDesfavorable_O).Cells(1).Value) = 0 Then
                lblMn_O.Visible = True : txtMn_O.Visible = True
                lblCoef_O.Text = "ΦMn/Mu ="
            Else
                lblPn_O.Visible = True : txtPn_O.Visible = True
                If Val(dgvEsfuerzos_O.Rows(miEstadoMasDesfavorable_O).Cells(2).Value) = 0 AndAlso Val(dgvEsfuerzos_O.Rows(miEstadoMasDesfavorable_O).Cells(3).Value) = 0 Then
                    lblCoef_O.Text = "ΦPn/Pu = "
                Else
                    lblMn_O.Visible = True : txtMn_O.Visible = True
                    lblCoef_O.Text = "ΦPn/Pu = ΦMn/Mu ="
                End If
            End If
            txtPn_O.Text = Format(System.Math.Round(mfFi * mf_Pn * 1000, 2), "0.#0")
            txtMn_O.Text = Format(System.Math.Abs(System.Math.Round(mfFi * mf_Mn * 1000, 2)), "0.#0")
            txtCoef_O.Text = Format(System.Math.Round(System.Math.Abs(mfCoefSeguridadMasDesfavorable_O), 2), "0.#0")
            ' The test uses the rounded text, so a coefficient of 0.996 shows "1.00" and passes.
            If Val(txtCoef_O.Text) < 1 Then
                picOK_O.Visible = False : picNotOK_O.Visible = True
            Else
                picOK_O.Visible = True : picNotOK_O.Visible = False
            End If

            ' Dibujar la sección de la columna con el estado mas desfavorable.
            DibujaArmaduras_O_P(miTipoSeccion_O)
            If miEstadoMasDesfavorable_O <> -1 Then
                DibujaDeformaciones_O_P(miTipoSeccion_O)
            End If
        Else
            MsgBox("Esta configuración de armaduras no verifica la sección porque no habido convergencia en el algoritmo de resolución.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Atención")
            lblCalculando_O.Visible = False
            ' Panels and buttons stay hidden, yet Oblicua_Verificacion_O still returns True.
            Exit Sub
        End If
        pnlArmaduras_O.Visible = True : btnGuardar_O.Visible = True : btnCapturar_O.Visible = True
        btnDiagramaInteraccionPM_O.Visible = True : btnDiagramaInteraccionMxMy_O.Visible = True : picDI_O.Visible = True
        lblCalculando_O.Visible = False
#End Region

#End Region


    End Sub

#End Region

End Class
