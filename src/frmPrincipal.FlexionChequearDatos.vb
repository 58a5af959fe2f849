' Validates the flexure-compression form before a design run and returns True only when every
' check passes. The checks run in a fixed order: the material checks, the load grid (state number
' in column 0, Pu in column 1, Mu in column 2), the shared dimensions h, d' and d's, the numbering
' of the load states, and then rules that depend on miTipoSeccion_F. At the first failing check it
' shows a message, moves focus or the grid's current cell to the input at fault, and returns
' False. A few checks ask the user instead and let them go on. Besides focus changes, its only
' side effect is filling in missing state numbers in the grid.
Imports System.Math
Imports DimCirsoc201.Calculo
Imports DimCirsoc201.Dimensionar
Imports DimCirsoc201.Computo
Imports DimCirsoc201.Verificacion
Imports DimCirsoc201.Biblioteca
Imports DimCirsoc201.UnidadEsfuerzo

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


#Region "Flexión-Compresión"

    ''' <summary>
    ''' Values are read with Val, so a blank or non-numeric text box counts as 0 in any arithmetic
    ''' that comes before that box's own numeric check.
    ''' </summary>
    Private Function ChequearDatos_F() As Boolean
        Dim liIndice_F As Integer
        ' Holds the compression limit 0.1·f'c·1000·Ag. When f'c is in MPa and the area in m², the
        ' result is in kN, the unit the message shows.
        Dim lfResistenciaAxialMinima_F As Double
        Dim lsCadena_F As String

        ' Sets the result to False first, so every Exit Function below reports a failed check.
        ' Only the final Return True reports success.
        ChequearDatos_F = False

        ' The three material helpers run before anything else, and a False from any of them ends
        ' the check at once.
        If Not CalidadHormigonOK() Then
            Exit Function
        End If
        If Not CalidadAceroOK() Then
            Exit Function
        End If
        If Not TamanioMaximoAgregadoGruesoOK() Then
            Exit Function
        End If

        'Se requiere que Mu y Pu estén bien ingresados, al menos uno debe tener valor!
        For liIndice_F = 0 To dgvEsfuerzos_F.RowCount - 1
            ' Empty cells pass this loop. Only typed text that is not numeric is rejected here, so
            ' Pu or Mu may still be blank at this point.
            If Not IsNothing(dgvEsfuerzos_F.Rows(liIndice_F).Cells(1).Value) Then
                If Not IsNumeric(dgvEsfuerzos_F.Rows(liIndice_F).Cells(1).Value) Then
                    'El mensaje ya sé lo da cuando ingreso el valor.
                    dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F.Item(1, liIndice_F)
                    ' The message quotes the rejected cell's own content, not the state number.
                    MsgBox("Valor incorrecto de Pu para el estado " & dgvEsfuerzos_F.Rows(liIndice_F).Cells(1).Value.ToString & ", ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                    Exit Function
                End If
            End If
            If Not IsNothing(dgvEsfuerzos_F.Rows(liIndice_F).Cells(2).Value) Then
                If Not IsNumeric(dgvEsfuerzos_F.Rows(liIndice_F).Cells(2).Value) Then
                    dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F.Item(2, liIndice_F)
                    MsgBox("Valor incorrecto de Mu para el estado " & dgvEsfuerzos_F.Rows(liIndice_F).Cells(2).Value.ToString & ", ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                    Exit Function
                End If
            End If
        Next

        ' With a single load state, at least one of Pu or Mu must be non-zero. When there are
        ' several rows, the section-type checks below test each row instead.
        If dgvEsfuerzos_F.RowCount = 1 Then
            If Val(dgvEsfuerzos_F.Rows(0).Cells(1).Value) = 0 AndAlso Val(dgvEsfuerzos_F.Rows(0).Cells(2).Value) = 0 Then
                MsgBox("Valor incorrecto de Pu o de Mu, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F.Item(1, 0)
                Exit Function
            End If
        End If

        ' h must be numeric and strictly positive. d' and d's follow the same rule below, and the
        ' section rules later rely on this.
        If Not IsNumeric(txtH_F.Text) OrElse Val(txtH_F.Text) <= 0 Then
            MsgBox("Valor incorrecto de h, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            txtH_F.Focus()
            Exit Function
        End If

        If Not IsNumeric(txtDPrima_F.Text) OrElse Val(txtDPrima_F.Text) <= 0 Then
            MsgBox("Valor incorrecto de d', ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            txtDPrima_F.Focus()
            Exit Function
        End If

        If Not IsNumeric(txtDPrimaS_F.Text) OrElse Val(txtDPrimaS_F.Text) <= 0 Then
            MsgBox("Valor incorrecto de d's, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            txtDPrimaS_F.Focus()
            Exit Function
        End If

        'Antes de irme me fijo si los estados están numerados y no se repiten

        If (dgvEsfuerzos_F.RowCount <> 1) Then
            lsCadena_F = "//*//"
            For liIndice_F = 0 To dgvEsfuerzos_F.RowCount - 1
                'Primero me fijo si numeró
                If Val(dgvEsfuerzos_F.Rows(liIndice_F).Cells(0).Value) = 0 Then
                    ' A row whose number is blank or zero gets 1 if it is the first row, otherwise
                    ' the previous row's number plus one. For example, 1, blank, 2 becomes 1, 2,
                    ' 2, and the third row is then reported as a repeat.
                    If liIndice_F = 0 Then
                        dgvEsfuerzos_F.Rows(liIndice_F).Cells(0).Value = 1
                    Else
                        dgvEsfuerzos_F.Rows(liIndice_F).Cells(0).Value = Val(dgvEsfuerzos_F.Rows(liIndice_F - 1).Cells(0).Value) + 1
                    End If
                End If
                ' Text comparison is used, so entries such as "A" and "a" count as the same state.
                If InStr(lsCadena_F, "//*//" & dgvEsfuerzos_F.Rows(liIndice_F).Cells(0).Value.ToString & "//*//", CompareMethod.Text) > 0 Then
                    MsgBox("Se ha encontrado un valor repetido: es el estado de carga " & dgvEsfuerzos_F.Rows(liIndice_F).Cells(0).Value.ToString & ", corríjalo.", MsgBoxStyle.Critical, "Atención")
                    dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F.Item(0, liIndice_F)
                    Exit Function
                End If
                lsCadena_F = lsCadena_F & dgvEsfuerzos_F.Rows(liIndice_F).Cells(0).Value.ToString & "//*//"
            Next liIndice_F

        End If

        'Las respectivas verificaciones
        Select Case miTipoSeccion_F
            Case 0, 1
                Dim ldRecubrimiento As Double
                Dim bAreaTraccionada As Double
                ' ldRecubrimiento is the distance from the section's centroid down to the d's
                ' steel. For type 0 it is h/2 − d's. For example, h = 0.5 and d's = 0.05 give
                ' 0.20.
                If miTipoSeccion_F = 0 Then
                    ldRecubrimiento = Val(txtH_F.Text) / 2 - Val(txtDPrimaS_F.Text)
                    bAreaTraccionada = Val(txtBw_F.Text) * Val(txtH_F.Text)
                Else
                    'Sección T o Placa
                    ldRecubrimiento = (Val(txtB_F.Text) * Val(txtHf_F.Text) * (Val(txtH_F.Text) - Val(txtHf_F.Text) / 2) + Val(txtBw_F.Text) * (Val(txtH_F.Text) - Val(txtHf_F.Text)) ^ 2 / 2) / (Val(txtB_F.Text) * Val(txtHf_F.Text) + (Val(txtH_F.Text) - Val(txtHf_F.Text)) * Val(txtBw_F.Text)) - Val(txtDPrimaS_F.Text)
                    ' Gross concrete area, bw·h plus the flange overhang (b − bw)·hf. Example: b =
                    ' 0.2 and h = 0.5 (rectangular) give 0.1 m².
                    bAreaTraccionada = Val(txtBw_F.Text) * Val(txtH_F.Text) + (Val(txtB_F.Text) - Val(txtBw_F.Text)) * Val(txtHf_F.Text)
                End If

                ' Example: f'c = 25 and Ag = 0.1 give 0.1·25·1000·0.1 = 250 kN, so any Pu above
                ' 250 fails for a section of type 0 or 1.
                lfResistenciaAxialMinima_F = 0.1 * Val(txtFc.Text) * 1000 * bAreaTraccionada

                For liIndice_F = 0 To dgvEsfuerzos_F.RowCount - 1
                    ' For section types 0 and 1, every load state needs a non-zero Mu, whatever
                    ' its Pu.
                    If Val(dgvEsfuerzos_F.Rows(liIndice_F).Cells(2).Value) = 0 Then
                        dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F.Item(2, liIndice_F)
                        MsgBox("Valor incorrecto de Mu para el estado " & Convert.ToString(dgvEsfuerzos_F.Rows(liIndice_F).Cells(0).Value) & ", ingrese un valor mayor que  cero.", MsgBoxStyle.Critical, "Atención")
                        Exit Function
                    End If
                    If Val(dgvEsfuerzos_F.Rows(liIndice_F).Cells(1).Value) > 0 Then
                        lfResistenciaAxialMinima_F = 0.1 * Val(txtFc.Text) * 1000 * bAreaTraccionada
                        ' The area guard skips the limit when b or h are still blank or zero.
                        ' Those fields are only checked further down, after this loop.
                        If bAreaTraccionada > 0 AndAlso Val(dgvEsfuerzos_F.Rows(liIndice_F).Cells(1).Value) > lfResistenciaAxialMinima_F Then
                            dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F.Item(1, liIndice_F)
                            MsgBox("El valor del esfuerzo de compresión mayorado para el estado/combinación " & Convert.ToString(dgvEsfuerzos_F.Rows(liIndice_F).Cells(0).Value) & " no cumple con el artículo 10.3.5." & vbNewLine & "Dicho valor no debe ser superior a " & Format(lfResistenciaAxialMinima_F, "#.#") & " kN." & vbNewLine & "Si la sección es rectangular dimensione la sección con armadura simétrica.", MsgBoxStyle.Critical, "Atención")
                            Exit Function
                        End If
                    ElseIf Abs(Val(dgvEsfuerzos_F.Rows(liIndice_F).Cells(2).Value)) + Val(dgvEsfuerzos_F.Rows(liIndice_F).Cells(1).Value) * ldRecubrimiento < 0 Then
                        dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F.Item(1, liIndice_F)
                        MsgBox("El borde superior está traccionado para el estado/combinación " & Convert.ToString(dgvEsfuerzos_F.Rows(liIndice_F).Cells(0).Value) & ", utilice armadura simétrica", MsgBoxStyle.Critical, "Atención")
                        Exit Function
                    End If
                Next

                ' d's must stay below 95 % of h, so that the effective depth h − d's keeps at
                ' least 5 % of the height.
                If Val(txtDPrimaS_F.Text) >= 0.95 * Val(txtH_F.Text) Then
                    MsgBox("Revise el valor de d's, hay incompatibilidad con el alto de la sección.", MsgBoxStyle.Critical, "Atención")
                    txtDPrimaS_F.Focus()
                    Exit Function
                End If

                ' A rectangular section marked as a structural slab skips the d' limits. Every
                ' other type 0 or 1 case checks them.
                If miTipoSeccion_F <> 0 OrElse Not chkLosaEstructural_F.Checked Then
                    If Val(txtDPrima_F.Text) + Val(txtDPrimaS_F.Text) >= Val(txtH_F.Text) Then
                        MsgBox("Revise los valores de d' y d's. La suma de ambos excede la altura de la sección.", MsgBoxStyle.Critical, "Atención")
                        Exit Function
                    End If
                    ' The limit is (h − d's)·0.003/(0.003 + εt), taking εt from
                    ' mfElongacionMinimaEt. This is the neutral-axis depth at which the tension
                    ' steel reaches that strain. At or beyond that depth, d' is rejected. For
                    ' example, if the field held 0.005 and h − d's = 0.45, the limit would be
                    ' 0.45·0.375 = 0.169.
                    If Val(txtDPrima_F.Text) >= 1 / (1 - mfElongacionMinimaEt / -0.003) * (Val(txtH_F.Text) - Val(txtDPrimaS_F.Text)) Then
                        MsgBox("Revise el valor de d'. Su valor es excesivo y puede conducir a que la armadura de compresión quede traccionada.", MsgBoxStyle.Critical, "Atención")
                        txtDPrima_F.Focus()
                        Exit Function
                    End If
                End If

                If miTipoSeccion_F = 0 Then
                    ' b is validated only here, after it has already been used in the area and
                    ' lever arm above.
                    If Not IsNumeric(txtBw_F.Text) OrElse Val(txtBw_F.Text) <= 0 Then
                        MsgBox("Valor incorrecto de b, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtBw_F.Focus()
                        Exit Function
                    End If
                Else
                    If Not IsNumeric(txtBw_F.Text) OrElse Val(txtBw_F.Text) <= 0 Then
                        MsgBox("Valor incorrecto de bw, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtBw_F.Focus()
                        Exit Function
                    End If
                    If Not IsNumeric(txtHf_F.Text) OrElse Val(txtHf_F.Text) <= 0 Then
                        MsgBox("Valor incorrecto de hf, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtHf_F.Focus()
                        Exit Function
                    End If
                    ' hf must be strictly smaller than h. Otherwise the web height h − hf used in
                    ' the centroid formula would be zero or negative.
                    If Val(txtHf_F.Text) >= Val(txtH_F.Text) Then
                        MsgBox("Valor incorrecto de hf, debe ser menor que h. Ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtHf_F.Focus()
                        Exit Function
                    End If
                    If Not IsNumeric(txtB_F.Text) OrElse Val(txtB_F.Text) <= 0 Then
                        MsgBox("Valor incorrecto de b, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtB_F.Focus()
                        Exit Function
                    End If
                    If Val(txtB_F.Text) < Val(txtBw_F.Text) Then
                        MsgBox("Valor incorrecto de b, debe ser mayor o igual que bw. Ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                        txtB_F.Focus()
                        Exit Function
                    End If
                    ' d' may not lie below the flange. The message says "advisable", yet it still
                    ' blocks the run.
                    If Val(txtDPrima_F.Text) > Val(txtHf_F.Text) Then
                        MsgBox("Es aconsejable que el valor de d' no supere el espesor del ala.", MsgBoxStyle.Critical, "Atención")
                        txtDPrima_F.Focus()
                        Exit Function
                    End If
                    ' An isolated beam must meet both limits, hf ≥ bw/2 and b ≤ 4·bw. Example: bw
                    ' = 0.3 requires hf ≥ 0.15 and allows b ≤ 1.2.
                    If radVigaAislada.Checked Then
                        If Val(txtHf_F.Text) < Val(txtBw_F.Text) / 2 Then
                            MsgBox("Valor incorrecto del espesor del ala, no cumple el Art. 8.10.4. Ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                            txtHf_F.Focus()
                            Exit Function
                        ElseIf Val(txtB_F.Text) > 4 * Val(txtBw_F.Text) Then
                            MsgBox("Valor incorrecto del ancho del borde comprimido, no cumple el Art. 8.10.4. Ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                            txtB_F.Focus()
                            Exit Function
                        End If
                    Else
                        ' VigaPlacaCalculoBEf gives the allowed effective width. If b exceeds it
                        ' by more than 0.005, the check fails, and the article cited depends on
                        ' radVigaT.
                        If Val(txtB_F.Text) - VigaPlacaCalculoBEf() > 0.005 Then
                            If radVigaT.Checked Then
                                MsgBox("Valor incorrecto del ancho del borde comprimido, no cumple el Art. 8.10.2." & vbNewLine & "Ingrese un valor válido o realice el cálculo con el botón 'Calcular b'.", MsgBoxStyle.Critical, "Atención")
                            Else
                                MsgBox("Valor incorrecto del ancho del borde comprimido, no cumple el Art. 8.10.3." & vbNewLine & "Ingrese un valor válido o realice el cálculo con el botón 'Calcular b'.", MsgBoxStyle.Critical, "Atención")
                            End If
                            txtB_F.Focus()
                            Exit Function
                        ElseIf Abs(Val(txtB_F.Text) - VigaPlacaCalculoBEf()) > 0.01 Then
                            If MsgBox("El valor ingresado del ancho del borde comprimido es menor que el permitido por el Reglamento." & vbCrLf & "¿Desea anular este cálculo para recalcular el máximo valor permitido mediante el botón 'Calcular b'?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.Yes Then
                                btnCalcular_B.Focus()
                                Exit Function
                            End If
                        End If
                    End If
                End If
            Case 2
                If Not IsNumeric(txtBw_F.Text) OrElse Val(txtBw_F.Text) <= 0 Then
                    MsgBox("Valor incorrecto de b, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                    txtBw_F.Focus()
                    Exit Function
                End If
                ' For section type 2, d' must stay below 40 % of h.
                If Val(txtDPrima_F.Text) >= 0.4 * Val(txtH_F.Text) Then
                    MsgBox("Revise el valor del recubrimiento.", MsgBoxStyle.Critical, "Atención")
                    txtDPrima_F.Focus()
                    Exit Function
                End If

                If radColumna_F.Checked Then
                    ' The limit 0.2 corresponds to 200 mm, so dimensions are taken in metres.
                    ' Answering Yes accepts the smaller column.
                    If Val(txtBw_F.Text) < 0.2 OrElse Val(txtH_F.Text) < 0.2 Then
                        If MsgBox("Alguna de las dimensiones de la columna son menores a 200 mm y no cumplen el art. 10.8." & vbNewLine & vbNewLine & "¿Desea continuar a pesar de esto?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then
                            txtBw_F.Focus()
                            Exit Function
                        End If
                    End If

                End If
                For liIndice_F = 0 To dgvEsfuerzos_F.RowCount - 1
                    ' Each load state here needs at least one of Pu or Mu non-zero. A zero Mu
                    ' alone is allowed, unlike in types 0 and 1.
                    If Val(dgvEsfuerzos_F.Rows(liIndice_F).Cells(1).Value) = 0 AndAlso Val(dgvEsfuerzos_F.Rows(liIndice_F).Cells(2).Value) = 0 Then
                        dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F.Item(1, liIndice_F)
                        MsgBox("Valores nulos en Pu y Mu para el estado " & dgvEsfuerzos_F.Rows(liIndice_F).Cells(0).Value.ToString & ", ingrese algún valor no nulo.", MsgBoxStyle.Critical, "Atención")
                        Exit Function
                    End If
                Next

            Case 4
                ' For section type 4, d' must stay below half of h, the value the messages refer
                ' to as the diameter.
                If Val(txtDPrima_F.Text) >= 0.5 * Val(txtH_F.Text) Then
                    MsgBox("Revise el valor del recubrimiento.", MsgBoxStyle.Critical, "Atención")
                    txtDPrima_F.Focus()
                    Exit Function
                End If
                If radEstribosCerrados_F.Checked Then
                    ' Because of AndAlso, the question appears only when h is under 0.2, and only
                    ' an answer of No stops the run.
                    If Val(txtH_F.Text) < 0.2 AndAlso MsgBox("El diámetro de la columna no puede ser menor a 200 mm, art. 10.8." & vbNewLine & vbNewLine & "¿Desea continuar a pesar de esto?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then
                        txtH_F.Focus()
                        Exit Function
                    End If
                Else
                    If Val(txtH_F.Text) < 0.3 AndAlso MsgBox("El diámetro de la columna no puede ser menor a 300 mm en columnas con zunchos en espiral, art. 10.8." & vbNewLine & vbNewLine & "¿Desea continuar a pesar de esto?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then
                        txtH_F.Focus()
                        Exit Function
                    End If
                    ' In the spiral case, the effective cover d' must be at least 0.052. This is a
                    ' hard stop with no option to continue.
                    If Val(txtDPrima_F.Text) < 0.052 Then
                        MsgBox("El recubrimiento geométrico de un elemento zunchado no puede ser menor a 4 cm (Art. 7.7.1.)." & vbNewLine & "Revise el valor del recubrimiento efectivo a eje de barra d' (recubrimiento mecánico).", MsgBoxStyle.Critical, "Atención")
                        txtDPrima_F.Focus()
                        Exit Function
                    End If
                End If

                ' The bar count must be numeric and greater than 2.
                If Not IsNumeric(txtBarrasCircular_F.Text) OrElse Val(txtBarrasCircular_F.Text) <= 2 Then
                    MsgBox("Valor incorrecto de la cantidad de barras, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                    txtBarrasCircular_F.Focus()
                    Exit Function
                End If

                For liIndice_F = 0 To dgvEsfuerzos_F.RowCount - 1
                    If Val(dgvEsfuerzos_F.Rows(liIndice_F).Cells(1).Value) = 0 AndAlso Val(dgvEsfuerzos_F.Rows(liIndice_F).Cells(2).Value) = 0 Then
                        dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F.Item(1, liIndice_F)
                        MsgBox("Valores nulos en Pu y Mu para el estado " & dgvEsfuerzos_F.Rows(liIndice_F).Cells(0).Value.ToString & ", ingrese algún valor no nulo.", MsgBoxStyle.Critical, "Atención")
                        Exit Function
                    End If
                Next
        End Select

        'Llegó hasta acá, está OK!

        Return True

    End Function
#End Region
End Class
