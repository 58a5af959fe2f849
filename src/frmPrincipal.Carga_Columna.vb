' Validation and warning routines for the flexure, shear (_C) and column (_O) tabs of the main
' form. Advertencias_F runs after a flexure result exists: it reads the section type, layer counts
' and effective covers and shows all findings in one numbered message. ChequearDatos_C and
' ChequearDatos_O check the load-state grids and text boxes in a fixed order, stop at the first
' failure with a message and focus on the offending control, and return True only when every check
' passes. Both validators may write renumbered state ids back into grid column 0, and
' ChequearDatos_C also stores the material strengths into mf_fpc and mf_fy on success.
Option Compare Text

#Region "Imports"

Imports System.Math
#End Region

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


#Region "Constantes"
#End Region

    ''' <summary>
    ''' Realiza advertencias para las secciones de flexión.
    ''' </summary>
    Private Sub Advertencias_F()

        ' lsMsg collects the numbered items and liCant is the running item number. b is set only
        ' by the layer-count warnings, and it chooses the closing recommendation at the end.
        Dim lsMsg As String = ""
        Dim liCant As Integer = 0
        Dim b As Boolean

        ' The circular section (CON_F_CIRCULAR) never gets this bottom-layer warning. The doubly
        ' reinforced one (CON_F_RECTANGULAR_DOBLE_ARMADURA) gets a message without "inferior".
        If miCantidadCapasInferior > 1 AndAlso miTipoSeccion_F <> CON_F_CIRCULAR Then
            b = True
            liCant = liCant + 1
            If miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA Then
                lsMsg = lsMsg & Format(liCant, "") & ") Hay más de una capa de armaduras." & vbCrLf
            Else
                lsMsg = lsMsg & Format(liCant, "") & ") Hay más de una capa de armaduras en la parte inferior." & vbCrLf
            End If
        End If

        ' The top-layer count is checked only for the asymmetric rectangular and T sections, which
        ' carry separate top reinforcement.
        If miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA OrElse miTipoSeccion_F = CON_F_T_ASIMETRICA Then
            If miCantidadCapasSuperior > 1 Then
                b = True
                liCant = liCant + 1
                lsMsg = lsMsg & Format(liCant, "") & ") Hay más de una capa de armaduras en la parte superior." & vbCrLf
            End If
        End If

        ' A cover warning needs both conditions: the effective cover must exceed the estimate by
        ' more than 0.001, and the estimate must be below 90% of the cover. For example, a cover
        ' of 0.05 with an estimate of 0.04 gives a difference of 0.01 and a ratio of 0.8, so it
        ' warns; an estimate of 0.046 gives a ratio of 0.92, so it does not. Because of AndAlso,
        ' the ratio is only evaluated after the first test passes. Asymmetric sections compare the
        ' bottom cover with mf_D1s, and all others compare it with mf_D1.
        If miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA OrElse miTipoSeccion_F = CON_F_T_ASIMETRICA Then
            If Me.mfRecubrimientoInferiorEfectivo - Me.mf_D1s > 0.001 AndAlso (Me.mf_D1s / Me.mfRecubrimientoInferiorEfectivo) < 0.9 Then
                liCant = liCant + 1
                lsMsg = lsMsg & Format(liCant, "") & ") El recubrimiento efectivo real a eje de barra (" & Format(Me.mfRecubrimientoInferiorEfectivo, "0.###") & ") es mayor que el d's estimado (" & Format(Me.mf_D1s, "0.###") & ")." & vbCrLf
            End If
        Else
            If Me.mfRecubrimientoInferiorEfectivo - Me.mf_D1 > 0.001 AndAlso (Me.mf_D1 / Me.mfRecubrimientoInferiorEfectivo) < 0.9 Then
                liCant = liCant + 1
                lsMsg = lsMsg & Format(liCant, "") & ") El recubrimiento efectivo real a eje de barra (" & Format(Me.mfRecubrimientoInferiorEfectivo, "0.###") & ") es mayor que el d' estimado (" & Format(Me.mf_D1, "0.###") & ")." & vbCrLf
            End If
        End If

        ' For asymmetric sections the top effective cover gets the same 0.001 and 90% test,
        ' measured against mf_D1.
        If miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA OrElse miTipoSeccion_F = CON_F_T_ASIMETRICA Then
            If Me.mfRecubrimientoSuperiorEfectivo - Me.mf_D1 > 0.001 AndAlso (Me.mf_D1 / Me.mfRecubrimientoSuperiorEfectivo) < 0.9 Then
                liCant = liCant + 1
                lsMsg = lsMsg & Format(liCant, "") & ") El recubrimiento efectivo real a eje de barra en la armadura superior (" & Format(Me.mfRecubrimientoSuperiorEfectivo, "0.###") & ") es mayor que el d' estimado (" & Format(Me.mf_D1, "0.###") & ")." & vbCrLf
            End If
        End If

        ' If any item came from a layer count, the closing line recommends verifying the section.
        ' If only cover items were found, it suggests adjusting the covers and recalculating
        ' first.
        If lsMsg <> "" Then
            lsMsg = "Se han detectado los siguientes problemas:" & vbCrLf & vbCrLf & lsMsg
            If b = True Then
                lsMsg = lsMsg & vbCrLf & "Se recomienda realizar una verificación de la sección."
            Else
                lsMsg = lsMsg & vbCrLf & "Se recomienda ajustar los recubrimientos y recalcular, o realizar una verificación de la sección."
            End If
            ' Focus moves to the verify button before the modal box, so that button is focused
            ' once the message is dismissed.
            Me.btnVerificar_F.Focus()
            MsgBox(lsMsg, MsgBoxStyle.Information, "Atención")
        End If

    End Sub

    ''' <summary>
    ''' Validates the shear tab. From the messages, grid column 0 is the load-state id, 1 is Vu, 2
    ''' is Nu and 3 is Mu, with Mu used only in the detailed procedure. Returns False at the first
    ''' failure, after the material checks, which run first.
    ''' </summary>
    Private Function ChequearDatos_C() As Boolean

        If CalidadHormigonOK() = False Then Return False
        If CalidadAceroOK() = False Then Return False

        Dim iFilas As Integer
        Dim msg As String
        Dim hayCorte As Boolean

        ' In the detailed procedure, hayCorte becomes True when any row's Nu is blank or numeric
        ' and at least zero. It later makes the tensile reinforcement As mandatory. For example,
        ' if every row has Nu = -50, hayCorte stays False and As is not required; a single row
        ' with Nu blank or 0 requires it.
        If Me.chkProcedimientoDetallado_C.Checked = True Then
            For iFilas = 0 To Me.dgvEsfuerzos_C.RowCount - 1
                If (Not IsNothing(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(2).Value) AndAlso IsNumeric(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(2).Value) AndAlso Val(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(2).Value) >= 0) OrElse IsNothing(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(2).Value) Then
                    hayCorte = True
                    Exit For
                End If
            Next
        End If

        ' This is a type check only: a non-empty cell must be numeric, and Mu is checked only in
        ' detailed mode. The ElseIf chain reports only the first bad cell of a row and puts the
        ' grid cursor on it.
        For iFilas = 0 To Me.dgvEsfuerzos_C.RowCount - 1
            If Not IsNothing(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(1).Value) AndAlso Not IsNumeric(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(1).Value) Then
                Me.dgvEsfuerzos_C.CurrentCell = Me.dgvEsfuerzos_C(1, iFilas)
                MsgBox("Valor incorrecto de Vu para el estado " & Me.dgvEsfuerzos_C.Rows(iFilas).Cells(1).Value.ToString & ", ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                Return False
            ElseIf Not IsNothing(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(2).Value) AndAlso Not IsNumeric(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(2).Value) Then
                Me.dgvEsfuerzos_C.CurrentCell = Me.dgvEsfuerzos_C(2, iFilas)
                MsgBox("Valor incorrecto de Nu para el estado " & Me.dgvEsfuerzos_C.Rows(iFilas).Cells(2).Value.ToString & ", ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                Return False
            ElseIf Me.chkProcedimientoDetallado_C.Checked = True AndAlso Not IsNothing(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(3).Value) AndAlso Not IsNumeric(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(3).Value) Then
                Me.dgvEsfuerzos_C.CurrentCell = Me.dgvEsfuerzos_C(3, iFilas)
                MsgBox("Valor incorrecto de Mu para el estado " & Me.dgvEsfuerzos_C.Rows(iFilas).Cells(3).Value.ToString & ", ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                Return False
            End If
        Next

        ' With a single row, the data is rejected when Vu is non-numeric or zero and Nu also
        ' evaluates to zero. The cursor goes back to the first cell.
        If Me.dgvEsfuerzos_C.RowCount = 1 Then
            If Not IsNumeric(Me.dgvEsfuerzos_C.Rows(0).Cells(1).Value) OrElse Val(Me.dgvEsfuerzos_C.Rows(0).Cells(1).Value) = 0 Then
                If Val(Me.dgvEsfuerzos_C.Rows(0).Cells(2).Value) = 0 Then
                    MsgBox("Valor incorrecto de Vu o de Nu, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                    Me.dgvEsfuerzos_C.CurrentCell = Me.dgvEsfuerzos_C(0, 0)
                    Return False
                End If
            End If
        End If

        ' For the rectangular section, bw, H and d's must each be a positive number. They are
        ' checked in that order, and only the first failing box gets focus.
        If miTipoSeccion_C = CON_C_RECTANGULAR AndAlso (Not IsNumeric(Me.txtB_C.Text) OrElse Val(Me.txtB_C.Text) <= 0) Then
            MsgBox("Valor incorrecto de bw, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            Me.txtB_C.Focus()
            Return False
        ElseIf miTipoSeccion_C = CON_C_RECTANGULAR AndAlso (Not IsNumeric(Me.txtH_C.Text) OrElse Val(Me.txtH_C.Text) <= 0) Then
            MsgBox("Valor incorrecto de H, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            Me.txtH_C.Focus()
            Return False
        ElseIf miTipoSeccion_C = CON_C_RECTANGULAR AndAlso (Not IsNumeric(Me.txtDPrimaS_C.Text) OrElse Val(Me.txtDPrimaS_C.Text) <= 0) Then
            MsgBox("Valor incorrecto de d's, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            Me.txtDPrimaS_C.Focus()
            Return False
        End If

        ' A positive As is required only when the detailed procedure is on and hayCorte was set
        ' above.
        If Me.chkProcedimientoDetallado_C.Checked = True Then
            If hayCorte = True Then
                If Not IsNumeric(Me.txtAs_C.Text) OrElse Val(Me.txtAs_C.Text) <= 0 Then
                    MsgBox("Valor incorrecto de la armadura traccionada, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                    Me.txtAs_C.Focus()
                    Return False
                End If
            End If
        End If

        ' Both branches apply after the positivity checks above. For the rectangular section d's
        ' may not exceed H. For the circular section the same H text box holds the diameter D.
        If miTipoSeccion_C = CON_C_RECTANGULAR AndAlso Val(Me.txtDPrimaS_C.Text) > Val(Me.txtH_C.Text) Then
            MsgBox("Revise el valor de d's, excede la altura de la sección.", MsgBoxStyle.Critical, "Atención")
            Return False
        ElseIf miTipoSeccion_C = CON_C_CIRCULAR AndAlso (Not IsNumeric(Me.txtH_C.Text) OrElse Val(Me.txtH_C.Text) <= 0) Then
            MsgBox("Valor incorrecto de D, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            Me.txtH_C.Focus()
            Return False
        End If

        If Me.dgvEsfuerzos_C.RowCount <> 1 Then
            msg = "//*//"
            For iFilas = 0 To Me.dgvEsfuerzos_C.RowCount - 1
                If Val(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(0).Value) = 0 Then
                    If iFilas = 0 Then
                        Me.dgvEsfuerzos_C.Rows(iFilas).Cells(0).Value = 1
                    Else
                        Me.dgvEsfuerzos_C.Rows(iFilas).Cells(0).Value = Val(Me.dgvEsfuerzos_C.Rows(iFilas - 1).Cells(0).Value) + 1
                    End If
                End If
                If InStr(msg, "//*//" & Me.dgvEsfuerzos_C.Rows(iFilas).Cells(0).Value.ToString & "//*//", CompareMethod.Text) > 0 Then
                    MsgBox("Se ha encontrado un valor repetido: es el estado de carga " & Me.dgvEsfuerzos_C.Rows(iFilas).Cells(0).Value.ToString & ", corríjalo.", MsgBoxStyle.Critical, "Atención")
                    Me.dgvEsfuerzos_C.CurrentCell = Me.dgvEsfuerzos_C(0, iFilas)
                    Return False
                End If
                msg = msg & Me.dgvEsfuerzos_C.Rows(iFilas).Cells(0).Value.ToString & "//*//"
            Next
        End If

        ' Each row's Vu must not evaluate to zero, and a blank cell counts as zero. In detailed
        ' mode, a row whose Nu is at least zero, or blank, also needs a Mu that is not zero.
        For iFilas = 0 To Me.dgvEsfuerzos_C.RowCount - 1
            If Val(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(1).Value) = 0 Then
                Me.dgvEsfuerzos_C.CurrentCell = Me.dgvEsfuerzos_C(1, iFilas)
                MsgBox("El valor de Vu no puede ser nulo para el estado " & Convert.ToString(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(0).Value) & ", ingrese un valor mayor que  cero.", MsgBoxStyle.Critical, "Atención")
                Return False
            ElseIf Me.chkProcedimientoDetallado_C.Checked = True AndAlso Val(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(2).Value) >= 0 AndAlso Val(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(3).Value) = 0 Then
                Me.dgvEsfuerzos_C.CurrentCell = Me.dgvEsfuerzos_C(3, iFilas)
                MsgBox("El valor de Mu no puede ser nulo para el estado " & Convert.ToString(Me.dgvEsfuerzos_C.Rows(iFilas).Cells(0).Value) & ", ingrese un valor distinto de  cero.", MsgBoxStyle.Critical, "Atención")
                Return False
            End If
        Next

        ' These fields are set only here, after every check has passed, so later calculations read
        ' strengths that were validated by CalidadHormigonOK and CalidadAceroOK.
        Me.mf_fpc = Val(Me.txtFc.Text)
        Me.mf_fy = Val(Me.txtFy.Text)

        Return True

    End Function

    ''' <summary>
    ''' Validates the column tab. From the messages, grid columns 1 to 3 are Pu, Mux and Muy, and
    ''' column 0 is the state id used in the messages.
    ''' </summary>
    Private Function ChequearDatos_O() As Boolean

        Dim iFilas As Integer
        Dim msg As String


        If CalidadHormigonOK() = False Then Return False
        If CalidadAceroOK() = False Then Return False

        ' Each non-empty cell must be numeric. A row where all three actions evaluate to zero,
        ' blank included, is also rejected. The cursor is moved to the first offending cell of the
        ' row.
        For iFilas = 0 To Me.dgvEsfuerzos_O.RowCount - 1
            If Not IsNothing(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(1).Value) AndAlso Not IsNumeric(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(1).Value) Then
                Me.dgvEsfuerzos_O.CurrentCell = Me.dgvEsfuerzos_O(1, iFilas)
                MsgBox("Valor incorrecto de Pu para el estado " & Convert.ToString(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(0).Value) & ", ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                Return False
            ElseIf Not IsNothing(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(2).Value) AndAlso Not IsNumeric(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(2).Value) Then
                Me.dgvEsfuerzos_O.CurrentCell = Me.dgvEsfuerzos_O(2, iFilas)
                MsgBox("Valor incorrecto de Mux para el estado " & Convert.ToString(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(0).Value) & ", ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                Return False
            ElseIf Not IsNothing(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(3).Value) AndAlso Not IsNumeric(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(3).Value) Then
                Me.dgvEsfuerzos_O.CurrentCell = Me.dgvEsfuerzos_O(3, iFilas)
                MsgBox("Valor incorrecto de Muy para el estado " & Convert.ToString(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(0).Value) & ", ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                Return False
            ElseIf Val(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(1).Value) = 0 AndAlso Val(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(2).Value) = 0 AndAlso Val(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(3).Value) = 0 Then
                Me.dgvEsfuerzos_O.CurrentCell = Me.dgvEsfuerzos_O(1, iFilas)
                MsgBox("Valor incorrecto de Pu o de Mux o de Muy para el estado " & Convert.ToString(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(0).Value) & ", ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                Return False
            End If
        Next

        ' Sizes are checked only for the active shape: Dx and Dy for the rectangular section, D
        ' for the circular one. Each must be a positive number.
        If miTipoSeccion_O = CON_O_RECTANGULAR AndAlso (Not IsNumeric(Me.txtDx_O.Text) OrElse Val(Me.txtDx_O.Text) <= 0) Then
            MsgBox("Valor incorrecto de Dx, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            Me.txtDx_O.Focus()
            Return False
        ElseIf miTipoSeccion_O = CON_O_RECTANGULAR AndAlso (Not IsNumeric(Me.txtDy_O.Text) OrElse Val(Me.txtDy_O.Text) <= 0) Then
            MsgBox("Valor incorrecto de Dy, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            Me.txtDy_O.Focus()
            Return False
        ElseIf miTipoSeccion_O = CON_O_CIRCULAR AndAlso (Not IsNumeric(Me.txtD_O.Text) OrElse Val(Me.txtD_O.Text) <= 0) Then
            MsgBox("Valor incorrecto de D, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            Me.txtD_O.Focus()
            Return False
        End If

        ' The minimum sizes are soft checks, because answering Yes to the prompt lets validation
        ' continue. Values are in metres, so 0.2 is the 200 mm in the message. A circular column
        ' is checked against 0.2 with closed ties and 0.3 with spirals; for example, D = 0.25
        ' prompts only when spirals are selected.
        If miTipoSeccion_O = CON_O_RECTANGULAR Then
            If Val(Me.txtDx_O.Text) < 0.2 OrElse Val(Me.txtDy_O.Text) < 0.2 Then
                If MsgBox("Alguna de las dimensiones de la columna son menores a 200 mm y no cumplen el art. 10.8." & vbCrLf & vbCrLf & "¿Desea continuar a pesar de esto?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then
                    Me.txtDx_O.Focus()
                    Return False
                End If
            End If
        ElseIf miTipoSeccion_O = CON_O_CIRCULAR Then
            If Me.radEstribosCerrados_O.Checked = True Then
                If Val(Me.txtD_O.Text) < 0.2 Then
                    If MsgBox("El diámetro de la columna no puede ser menor a 200 mm, art. 10.8." & vbCrLf & vbCrLf & "¿Desea continuar a pesar de esto?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then
                        Me.txtD_O.Focus()
                        Return False
                    End If
                End If
            End If
            If Me.radZunchos_O.Checked = True Then
                If Val(Me.txtD_O.Text) < 0.3 Then
                    If MsgBox("El diámetro de la columna no puede ser menor a 300 mm en columnas con zunchos en espiral, art. 10.8." & vbCrLf & vbCrLf & "¿Desea continuar a pesar de esto?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then
                        Me.txtD_O.Focus()
                        Return False
                    End If
                End If
            End If
        End If

        ' The cover must be numeric before it is used in the minimum and fit checks below.
        If miTipoSeccion_O = CON_O_RECTANGULAR OrElse miTipoSeccion_O = CON_O_CIRCULAR Then
            If Not IsNumeric(Me.txtRec_O.Text) Then
                MsgBox("Valor incorrecto del recubrimiento geométrico, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                Me.txtRec_O.Focus()
                Return False
            End If
        End If

        ' These minimums are hard stops. Closed ties need at least 0.02 on any shape, and spirals
        ' on a circular section need at least 0.04.
        If Me.radEstribosCerrados_O.Checked = True AndAlso Val(Me.txtRec_O.Text) < 0.02 Then
            MsgBox("El valor del recubrimiento para estribos cerrados no puede ser menor a 20 mm (Art. 7.7.1.c).", MsgBoxStyle.Critical, "Atención")
            Return False
        ElseIf miTipoSeccion_O = CON_O_CIRCULAR AndAlso Me.radZunchos_O.Checked = True AndAlso Val(Me.txtRec_O.Text) < 0.04 Then
            MsgBox("El valor del recubrimiento para zunchos en espiral no puede ser menor a 40 mm (Art. 7.7.1.c).", MsgBoxStyle.Critical, "Atención")
            Return False
        End If

        ' Twice the cover plus 0.05 must fit within each side. For example, a cover of 0.03 gives
        ' 0.11, so Dx = 0.10 is rejected while Dx = 0.12 passes.
        If miTipoSeccion_O = CON_O_RECTANGULAR Then
            If 2 * Val(Me.txtRec_O.Text) + 0.05 > Val(Me.txtDx_O.Text) OrElse 2 * Val(Me.txtRec_O.Text) + 0.05 > Val(Me.txtDy_O.Text) Then
                MsgBox("Revise el valor del recubrimiento, no es compatible con el valor de alguno de los lados de la sección.", MsgBoxStyle.Critical, "Atención")
                Return False
            End If
        End If

        ' The circular section applies the same fit test of twice the cover plus 0.05 to the
        ' diameter.
        If miTipoSeccion_O = CON_O_CIRCULAR AndAlso 2 * Val(Me.txtRec_O.Text) + 0.05 > Val(Me.txtD_O.Text) Then
            MsgBox("Revise el valor del recubrimiento, no es compatible con el valor del diámetro de la sección.", MsgBoxStyle.Critical, "Atención")
            Return False
        End If

        ' Uses the same renumbering and delimiter search as the shear tab, and also writes the
        ' filled ids back into grid column 0.
        If Me.dgvEsfuerzos_O.RowCount <> 1 Then
            msg = "//*//"
            For iFilas = 0 To Me.dgvEsfuerzos_O.RowCount - 1
                If Val(Me.dgvEsfuerzos_O.Rows(iFilas).Cells(0).Value) = 0 Then
                    If iFilas = 0 Then
                        Me.dgvEsfuerzos_O.Rows(iFilas).Cells(0).Value = 1
                    Else
                        Me.dgvEsfuerzos_O.Rows(iFilas).Cells(0).Value = Val(Me.dgvEsfuerzos_O.Rows(iFilas - 1).Cells(0).Value) + 1
                    End If
                End If
                If InStr(msg, "//*//" & Me.dgvEsfuerzos_O.Rows(iFilas).Cells(0).Value.ToString & "//*//", CompareMethod.Text) > 0 Then
                    Me.dgvEsfuerzos_O.CurrentCell = Me.dgvEsfuerzos_O(0, iFilas)
                    MsgBox("Se ha encontrado un valor repetido: es el estado de carga " & Me.dgvEsfuerzos_O.Rows(iFilas).Cells(0).Value.ToString & ", corríjalo.", MsgBoxStyle.Critical, "Atención")
                    Return False
                End If
                msg = msg & Me.dgvEsfuerzos_O.Rows(iFilas).Cells(0).Value.ToString & "//*//"
            Next
        End If

        ' Reaching this line means every hard check passed, and the user answered Yes to any
        ' minimum-size prompt that was shown.
        Return True

    End Function

End Class
