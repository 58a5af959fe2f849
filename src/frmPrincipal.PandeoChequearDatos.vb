Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


#Region "Validaciones de Datos de Entrada P"

    ''' <summary>
    ''' Función que verifica que los datos de entrada para el diseño de columnas sometidas a flexión y carga axial
    ''' introducidos por el usuario son todos admisibles de acuerdo a las limitaciones impuestas por el reglamento
    ''' </summary>
    ''' <returns>True if datos de entrada son admisibles</returns>
    Private Function ChequearDatos_P() As Boolean

        ' Each branch returns at the first failure, so only one message is shown per call. The
        ' order of the branches decides which problem the user sees first.
        If Not CalidadHormigonOK() Then
            Return False

        ElseIf Not CalidadAceroOK() Then
            Return False

        ElseIf (miTipoSeccion_P = CON_P_RECTANGULAR AndAlso (Not IsNumeric(txtDx_P.Text) OrElse Val(txtDx_P.Text) <= 0.0R)) Then
            ' Val reads the number only after IsNumeric has accepted the text, so a non-numeric or
            ' non-positive Dx is rejected before any later branch uses it as a length.
            MsgBox("Valor incorrecto de Dx, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            txtDx_P.Focus()
            Return False

        ElseIf (miTipoSeccion_P = CON_P_RECTANGULAR AndAlso (Not IsNumeric(txtDy_P.Text) OrElse Val(txtDy_P.Text) <= 0.0R)) Then
            MsgBox("Valor incorrecto de Dy, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            txtDy_P.Focus()
            Return False

        ElseIf (miTipoSeccion_P = CON_P_CIRCULAR AndAlso (Not IsNumeric(txtD_P.Text) OrElse Val(txtD_P.Text) <= 0.0R)) Then
            MsgBox("Valor incorrecto de D, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            txtD_P.Focus()
            Return False

        ElseIf (miTipoSeccion_P = CON_P_RECTANGULAR) AndAlso ((Val(txtDx_P.Text) < 0.2R OrElse Val(txtDy_P.Text) < 0.2R) AndAlso MsgBox("Alguna de las dimensiones de la columna son menores a 200 mm y no cumplen el art. 10.8." & vbCrLf & vbCrLf & "¿Desea continuar a pesar de esto?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No) Then
            ' The Yes/No prompt sits inside the condition, so AndAlso shows it only when a side is
            ' under 0.2, which the message equates with 200 mm, so lengths are in metres. For Dx =
            ' 0.15, answering Yes makes the condition false and checking moves on to the next
            ' branch.
            txtDx_P.Focus()
            Return False

        ElseIf ((miTipoSeccion_P = CON_P_CIRCULAR) AndAlso radEstribosCerrados_P.Checked AndAlso (Val(txtD_P.Text) < 0.2R AndAlso MsgBox("El diámetro de la columna no puede ser menor a 200 mm, art. 10.8." & vbCrLf & vbCrLf & "¿Desea continuar a pesar de esto?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No)) Then
            ' Circular sections with closed stirrups use the 0.2 minimum, while the next branch
            ' raises it to 0.3 when spiral hoops are selected.
            txtD_P.Focus()
            Return False

        ElseIf ((miTipoSeccion_P = CON_P_CIRCULAR) AndAlso radZunchos_P.Checked AndAlso (Val(txtD_P.Text) < 0.3R AndAlso MsgBox("El diámetro de la columna no puede ser menor a 300 mm en columnas con zunchos en espiral, art. 10.8." & vbCrLf & vbCrLf & "¿Desea continuar a pesar de esto?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No)) Then
            txtD_P.Focus()
            Return False

        ElseIf (miTipoSeccion_P = CON_P_RECTANGULAR OrElse miTipoSeccion_P = CON_P_CIRCULAR) AndAlso Not IsNumeric(txtRec_P.Text) Then
            ' Cover is only required to be numeric here; its lower limits depend on the
            ' reinforcement type and are checked in the next two branches.
            MsgBox("Valor incorrecto del recubrimiento geométrico, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            txtRec_P.Focus()
            Return False

        ElseIf (radEstribosCerrados_P.Checked AndAlso Val(txtRec_P.Text) < 0.02R) Then
            ' The 20 mm minimum applies to closed stirrups on either section shape, while the 40
            ' mm minimum below applies only to circular sections with spiral hoops.
            MsgBox("El valor del recubrimiento para estribos cerrados no puede ser menor a 20 mm (Art. 7.7.1.c).", MsgBoxStyle.Critical, "Atención")
            Return False

        ElseIf (miTipoSeccion_P = CON_P_CIRCULAR AndAlso radZunchos_P.Checked AndAlso Val(txtRec_P.Text) < 0.04R) Then
            MsgBox("El valor del recubrimiento para zunchos en espiral no puede ser menor a 40 mm (Art. 7.7.1.c).", MsgBoxStyle.Critical, "Atención")
            Return False

        ElseIf miTipoSeccion_P = CON_P_RECTANGULAR AndAlso (2.0R * Val(txtRec_P.Text) + 0.05R > Val(txtDx_P.Text) OrElse 2.0R * Val(txtRec_P.Text) + 0.05R > Val(txtDy_P.Text)) Then
            ' Two covers plus 0.05 must fit inside each side, leaving at least 50 mm between
            ' covers. For example, a cover of 0.03 needs 0.11, so Dx = 0.10 fails this check.
            MsgBox("Revise el valor del recubrimiento, no es compatible con el valor de alguno de los lados de la sección.", MsgBoxStyle.Critical, "Atención")
            Return False

        ElseIf (miTipoSeccion_P = CON_P_CIRCULAR AndAlso 2.0R * Val(txtRec_P.Text) + 0.05R > Val(txtD_P.Text)) Then
            ' This is the same fit rule as for rectangles, applied to the diameter.
            MsgBox("Revise el valor del recubrimiento, no es compatible con el valor del diámetro de la sección.", MsgBoxStyle.Critical, "Atención")
            Return False

        ElseIf Not gbPandeoEsbeltecesOK Then
            ' This flag is only read here, so the result depends on whatever last set it for the
            ' slenderness inputs.
            MsgBox("Revise los datos cargados en la sección Esbelteces.", MsgBoxStyle.Critical, "Atención")
            Return False

        ElseIf Not gbPandeoCargasOK Then
            ' The loads flag works the same way; it is read here and never set in this function.
            MsgBox("Revise los datos cargados en la sección Cargas.", MsgBoxStyle.Critical, "Atención")
            Return False


        Else
            ' Every check passed, or the user chose to continue past each dimension warning.
            Return True

        End If

    End Function


#End Region


End Class
