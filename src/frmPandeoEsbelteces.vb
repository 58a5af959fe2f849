''' <summary>
''' Dialog that edits the buckling settings kept in Main for the X and Y axes: whether each axis is
''' considered, the unbraced length Lu, sway or non-sway frame, and whether the effective length
''' factor k is calculated or typed. Load copies the Main values into the controls and only then
''' sets mbEditing, so the guarded change handlers ignore the loading and only user edits raise
''' mbModificado. Accept runs VerificarDatos and writes the controls back to Main only when
''' something changed; Cancel just closes. The Calcular buttons open frmCalculoKNS to compute the
''' non-sway k of one axis. Callers read DatosCorrectos, Modificado and Cancelado after the form
''' closes.
''' </summary>
Public Class frmPandeoEsbelteces
    ''' <summary>
    ''' Set only in btnAceptar_Click, after an edited form passes VerificarDatos.
    ''' </summary>
    Private mbDatosCorrectos As Boolean
    ''' <summary>
    ''' Raised by user edits and never cleared; it gates both validation and saving in
    ''' btnAceptar_Click.
    ''' </summary>
    Private mbModificado As Boolean
    ''' <summary>
    ''' Only the Cancel button sets this, so closing through the window's own close box leaves all
    ''' three result flags False.
    ''' </summary>
    Private mbCancelado As Boolean
    ''' <summary>
    ''' False while Load fills the controls, so the handlers that test it neither mark changes nor
    ''' toggle visibility. The radCalcular/radDefinir handlers do not test it and run during Load as
    ''' well.
    ''' </summary>
    Private mbEditing As Boolean

    ''' <summary>
    ''' True si se cerró la ventana presionando el boton aceptar
    ''' y luego de ingresar los datos, pasaron todas las validaciones.
    ''' </summary>
    Public ReadOnly Property DatosCorrectos() As Boolean
        Get
            ' Reads False after an Accept with no edits, because btnAceptar_Click then closes
            ' without calling VerificarDatos.
            Return mbDatosCorrectos
        End Get
    End Property

    Public ReadOnly Property Modificado() As Boolean
        Get
            ' Stays True once any tracked edit happened, even if the form was later cancelled.
            Modificado = mbModificado
        End Get
    End Property

    Public ReadOnly Property Cancelado() As Boolean
        Get
            ' Reads True only when the Cancel button closed the form.
            Cancelado = mbCancelado
        End Get
    End Property

    Private Sub frmEsbelteces_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Application.CurrentCulture sets the culture of the current thread, so Format below
        ' writes '.' as the decimal separator, matching Val, which reads only '.'. The setting
        ' remains after this form closes.
        System.Windows.Forms.Application.CurrentCulture = New System.Globalization.CultureInfo("EN-US")
        'Cargar los controles con los datos actuales
        If Main.gbPandeoEjeX = True Then
            chkPandeoEjeX.Checked = True
            grpEjeX.Enabled = True
        Else
            chkPandeoEjeX.Checked = False
            grpEjeX.Enabled = False
        End If
        If Main.gbPandeoEjeY = True Then
            chkPandeoEjeY.Checked = True
            grpEjeY.Enabled = True
        Else
            chkPandeoEjeY.Checked = False
            grpEjeY.Enabled = False
        End If
        ' With "0.#0#", 3 becomes "3.00" and 2.5 becomes "2.50"; a third decimal shows only when
        ' it is not zero.
        txtLux.Text = Format(Main.gfPandeoLux, "0.#0#")
        txtLuy.Text = Format(Main.gfPandeoLuy, "0.#0#")
        'Si-No desplazable
        If Main.gbPandeoSwayX = True Then
            ' While mbEditing is False the radSwayX handler skips its visibility change, so k (s)
            ' is shown here.
            radSwayX.Checked = True
            lblKxs.Visible = True
            txtKxs.Visible = True
        Else
            ' The radSwayX handler is still inactive here, so when sway is off the k(s) label and
            ' box keep their designer visibility.
            radSwayX.Checked = False
        End If
        If Main.gbPandeoSwayY = True Then
            radSwayY.Checked = True
            lblKys.Visible = True
            txtKys.Visible = True
        Else
            radSwayY.Checked = False
        End If
        'Calcular-Desfinir K
        If Main.gbPandeoCalcularKx = True Then
            ' The radCalcularKx handler is not guarded by mbEditing, so checking it here at once
            ' enables btnCalcularKx and disables the typed k boxes.
            radCalcularKx.Checked = True
        Else
            radCalcularKx.Checked = False
        End If
        If Main.gbPandeoCalcularKy = True Then
            radCalcularKy.Checked = True
        Else
            radCalcularKy.Checked = False
        End If
        'Factores de longitud efectiva
        txtKxns.Text = Format(Main.gfPandeoKxns, "0.#0#")
        txtKxs.Text = Format(Main.gfPandeoKxs, "0.#0#")
        txtKyns.Text = Format(Main.gfPandeoKyns, "0.#0#")
        txtKys.Text = Format(Main.gfPandeoKys, "0.#0#")
        'Establecer los ToolTips
        Dim sToolTip As String
        sToolTip = "Si marca esta opción se evaluarán los efectos del pandeo alrededor del eje X."
        ToolTip1.SetToolTip(chkPandeoEjeX, sToolTip)

        sToolTip = "Longitud sin apoyo lateral del elemento comprimido para considerar el pandeo " & _
                   "alrededor del eje X (ver Art. 10.11.3.)"
        ToolTip1.SetToolTip(lblLux, sToolTip)
        ToolTip1.SetToolTip(txtLux, sToolTip)

        sToolTip = "¿La columna pertenece a un pórtico indesplazable?"
        ToolTip1.SetToolTip(radNonSwayX, sToolTip)
        sToolTip = "¿La columna pertenece a un pórtico desplazable?"
        ToolTip1.SetToolTip(radSwayX, sToolTip)

        sToolTip = "El factor de longitud efectiva k será calculado en función de las rigideces de los nudos de la columna"
        ToolTip1.SetToolTip(radCalcularKx, sToolTip)
        ToolTip1.SetToolTip(btnCalcularKx, sToolTip)
        sToolTip = "El factor de longitud efectiva k será ingresado por el usuario"
        ToolTip1.SetToolTip(radDefinirKx, sToolTip)

        sToolTip = "Factor de longitud efectiva k para pórticos no desplazables (nonsway)"
        ToolTip1.SetToolTip(lblKxns, sToolTip)
        ToolTip1.SetToolTip(txtKxns, sToolTip)
        sToolTip = "Factor de longitud efectiva k para pórticos desplazables (sway)"
        ToolTip1.SetToolTip(lblKxs, sToolTip)
        ToolTip1.SetToolTip(txtKxs, sToolTip)

        sToolTip = "Si marca esta opción se evaluarán los efectos del pandeo alrededor del eje Y."
        ToolTip1.SetToolTip(chkPandeoEjeY, sToolTip)

        sToolTip = "Longitud sin apoyo lateral del elemento comprimido para considerar el pandeo " & _
                   "alrededor del eje Y (ver Art. 10.11.3.)"
        ToolTip1.SetToolTip(lblLuy, sToolTip)
        ToolTip1.SetToolTip(txtLuy, sToolTip)

        sToolTip = "¿La columna pertenece a un pórtico indesplazable?"
        ToolTip1.SetToolTip(radNonSwayY, sToolTip)
        sToolTip = "¿La columna pertenece a un pórtico desplazable?"
        ToolTip1.SetToolTip(radSwayY, sToolTip)

        sToolTip = "El factor de longitud efectiva k será calculado en función de las rigideces de los nudos de la columna"
        ToolTip1.SetToolTip(radCalcularKy, sToolTip)
        ToolTip1.SetToolTip(btnCalcularKy, sToolTip)
        sToolTip = "El factor de longitud efectiva k será ingresado por el usuario"
        ToolTip1.SetToolTip(radDefinirKy, sToolTip)

        sToolTip = "Factor de longitud efectiva k para pórticos no desplazables (nonsway)"
        ToolTip1.SetToolTip(lblKyns, sToolTip)
        ToolTip1.SetToolTip(txtKyns, sToolTip)
        sToolTip = "Factor de longitud efectiva k para pórticos desplazables (sway)"
        ToolTip1.SetToolTip(lblKys, sToolTip)
        ToolTip1.SetToolTip(txtKys, sToolTip)

        ' Set last so that only changes made after loading count as edits.
        mbEditing = True
    End Sub

    ''' <summary>
    ''' While editing, non-sway is forced: unchecking it shows a notice and re-checks it. The
    ''' re-check re-enters this handler through the Checked branch, which hides k(s) and sets
    ''' mbModificado, so Exit Sub only ends the outer call.
    ''' </summary>
    Private Sub radNonSwayX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radNonSwayX.CheckedChanged
        If mbEditing = True Then
            If radNonSwayX.Checked = True Then
                'Pórtico indesplazable
                lblKxs.Visible = False
                txtKxs.Visible = False
            Else
                'El portico es desplazable
                MsgBox("La opción de 'Pórtico desplazable' estará disponible en futuras versiones.", _
                       MsgBoxStyle.Information, "Aviso")
                radNonSwayX.Checked = True
                Exit Sub
            End If
            mbModificado = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the k(s) inputs only while sway is selected. When the non-sway handler re-checks its
    ''' own option, this runs again with Checked False and hides them.
    ''' </summary>
    Private Sub radSwayX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSwayX.CheckedChanged
        If mbEditing = True Then
            If radSwayX.Checked = True Then
                'El pórtico pertenece a un pórtico desplazable
                lblKxs.Visible = True
                txtKxs.Visible = True
            Else
                'No pertenece a un pórtico desplazable
                lblKxs.Visible = False
                txtKxs.Visible = False
            End If
            mbModificado = True
        End If
    End Sub

    ''' <summary>
    ''' Y counterpart of radNonSwayX_CheckedChanged, with the same forced return to non-sway.
    ''' </summary>
    Private Sub radNonSwayY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radNonSwayY.CheckedChanged
        If mbEditing = True Then
            If radNonSwayY.Checked = True Then
                'Pórtico indesplazable
                lblKys.Visible = False
                txtKys.Visible = False
            Else
                'El portico es desplazable
                MsgBox("La opción de 'Pórtico desplazable' estará disponible en futuras versiones.", _
                       MsgBoxStyle.Information, "Aviso")
                radNonSwayY.Checked = True
                Exit Sub
            End If
            mbModificado = True
        End If
    End Sub

    ''' <summary>
    ''' Y counterpart of radSwayX_CheckedChanged, toggling the ky(s) label and box.
    ''' </summary>
    Private Sub radSwayY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSwayY.CheckedChanged
        If mbEditing = True Then
            If radSwayY.Checked = True Then
                'El pórtico pertenece a un pórtico desplazable
                lblKys.Visible = True
                txtKys.Visible = True
            Else
                'No pertenece a un pórtico desplazable
                lblKys.Visible = False
                txtKys.Visible = False
            End If
            mbModificado = True
        End If
    End Sub

    ''' <summary>
    ''' Each Calcular/Definir pair drives the same three controls to matching states, so whichever
    ''' handler fires, the k boxes are editable only in Definir mode and the calculate button is
    ''' enabled only in Calcular mode. None of these handlers sets mbModificado, so switching mode
    ''' alone does not count as an edit.
    ''' </summary>
    Private Sub radCalcularKx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCalcularKx.CheckedChanged
        If radCalcularKx.Checked = True Then
            btnCalcularKx.Enabled = True
            txtKxns.Enabled = False
            txtKxs.Enabled = False
        Else
            btnCalcularKx.Enabled = False
            txtKxns.Enabled = True
            txtKxs.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of radCalcularKx_CheckedChanged for the same three controls.
    ''' </summary>
    Private Sub radDefinirKx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDefinirKx.CheckedChanged
        If radDefinirKx.Checked = True Then
            btnCalcularKx.Enabled = False
            txtKxns.Enabled = True
            txtKxs.Enabled = True
        Else
            btnCalcularKx.Enabled = True
            txtKxns.Enabled = False
            txtKxs.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same pairing as the X axis, for btnCalcularKy and the ky boxes.
    ''' </summary>
    Private Sub radCalcularKy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCalcularKy.CheckedChanged
        If radCalcularKy.Checked = True Then
            btnCalcularKy.Enabled = True
            txtKyns.Enabled = False
            txtKys.Enabled = False
        Else
            btnCalcularKy.Enabled = False
            txtKyns.Enabled = True
            txtKys.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of radCalcularKy_CheckedChanged.
    ''' </summary>
    Private Sub radDefinirKy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDefinirKy.CheckedChanged
        If radDefinirKy.Checked = True Then
            btnCalcularKy.Enabled = False
            txtKyns.Enabled = True
            txtKys.Enabled = True
        Else
            btnCalcularKy.Enabled = True
            txtKyns.Enabled = False
            txtKys.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Without edits the form closes at once, with no validation and nothing written to Main. With
    ''' edits, a failed VerificarDatos keeps the form open because Exit Sub skips Close.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        'Verificar los datos
        If mbModificado = True Then
            If VerificarDatos() = True Then
                mbDatosCorrectos = True
                'Salvar los datos
                Main.gbPandeoEjeX = chkPandeoEjeX.Checked
                Main.gbPandeoEjeY = chkPandeoEjeY.Checked

                ' Val reads the leading numeric part of the text. Values are saved for an axis
                ' even when its checkbox is clear and VerificarDatos skipped it.
                Main.gfPandeoLux = Val(txtLux.Text)
                Main.gfPandeoLuy = Val(txtLuy.Text)

                Main.gbPandeoSwayX = radSwayX.Checked
                Main.gbPandeoSwayY = radSwayY.Checked
                ' Only the Calcular choice is stored; False stands for Definir.
                Main.gbPandeoCalcularKx = radCalcularKx.Checked
                Main.gbPandeoCalcularKy = radCalcularKy.Checked

                ' In Calcular mode these boxes were not validated; txtKxns then holds the loaded
                ' value or the last frmCalculoKNS result.
                Main.gfPandeoKxns = Val(txtKxns.Text)
                Main.gfPandeoKxs = Val(txtKxs.Text)
                Main.gfPandeoKyns = Val(txtKyns.Text)
                Main.gfPandeoKys = Val(txtKys.Text)
            Else
                Exit Sub
            End If
        End If
        Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Cancel does not undo the case and subcase that the Calcular buttons already wrote to
        ' Main.
        mbCancelado = True
        Close()
    End Sub

    ''' <summary>
    ''' Returns True only when every applicable check passes. Checks run in order (at least one
    ''' axis, then X, then Y) and stop at the first error; each Exit Function returns the default
    ''' False after showing a message and focusing the offending box.
    ''' </summary>
    Private Function VerificarDatos() As Boolean
        'Verificar si al menos un pandeo fue seleccionado
        If chkPandeoEjeX.Checked = False And chkPandeoEjeY.Checked = False Then
            MsgBox("Al menos debe considerarse el pandeo en alguna de las direcciones", MsgBoxStyle.Critical, "Atención")
            chkPandeoEjeX.Focus()
            Return False
        End If
        If chkPandeoEjeX.Checked = True Then
            'Verificar que el valor de Lux sea correcto
            If Not (IsNumeric(txtLux.Text)) Or Val(txtLux.Text) <= 0 Then
                MsgBox("Error en Lux, verifique el valor ingresado.", MsgBoxStyle.Critical, "Atención")
                txtLux.Focus()
                Exit Function
            End If
            If radDefinirKx.Checked = True Then
                'Verificar que el valor de Kxns sea correcto 
                If Not (IsNumeric(txtKxns.Text)) Then
                    MsgBox("Error en kx(ns), verifique el valor ingresado.", MsgBoxStyle.Critical, "Atención")
                    txtKxns.Focus()
                    Exit Function
                End If
                ' Worked cases: 0.45 is an error, 0.55 passes with the notice below, 0.8 passes
                ' silently, 1.05 is an error. The notice does not stop validation.
                If Val(txtKxns.Text) < 0.5 Or Val(txtKxns.Text) > 1 Then
                    MsgBox("Error en kx(ns), su valor debe estar entre 0.5 y 1.", MsgBoxStyle.Critical, "Atención")
                    txtKxns.Focus()
                    Exit Function
                ElseIf Val(txtKxns.Text) < 0.6 Then
                    MsgBox("Si bien el valor de kx(ns) está dentro de los límites correctos " & _
                           "se recomienda utilizar un valor no menor a 0.6.", _
                           MsgBoxStyle.Information, "Atención")
                End If
            End If
            ' kx(s) is checked only for a sway frame in Definir mode; it has a minimum of 1.2 and
            ' no upper bound.
            If radSwayX.Checked = True Then
                'Si el pórtico es desplazable obligar al ingreso del valor de kxs
                If radDefinirKx.Checked = True Then
                    'Verificar que el valor de Kxs sea correcto 
                    If Not (IsNumeric(txtKxs.Text)) Then
                        MsgBox("Error en kx(s), verifique el valor ingresado.", MsgBoxStyle.Critical, "Atención")
                        txtKxs.Focus()
                        Exit Function
                    End If
                    If Val(txtKxs.Text) < 1.2 Then
                        MsgBox("Error en kx(s), su valor debe ser por lo menos 1.2", MsgBoxStyle.Critical, "Atención")
                        txtKxs.Focus()
                        Exit Function
                    End If
                End If
            End If
        End If
        ' The Y axis repeats the X checks with the same limits: Lu > 0, k(ns) from 0.5 to 1, k(s)
        ' at least 1.2.
        If chkPandeoEjeY.Checked = True Then
            'Verificar que el valor de Luy sea correcto
            If Not (IsNumeric(txtLuy.Text)) Or Val(txtLuy.Text) <= 0 Then
                MsgBox("Error en Luy, verifique el valor ingresado.", MsgBoxStyle.Critical, "Atención")
                txtLuy.Focus()
                Exit Function
            End If
            If radDefinirKy.Checked = True Then
                'Verificar que el valor de Kyns sea correcto 
                If Not (IsNumeric(txtKyns.Text)) Then
                    MsgBox("Error en ky(ns), verifique el valor ingresado.", MsgBoxStyle.Critical, "Atención")
                    txtKyns.Focus()
                    Exit Function
                End If
                If Val(txtKyns.Text) < 0.5 Or Val(txtKyns.Text) > 1 Then
                    MsgBox("Error en ky(ns), su valor debe estar entre 0.5 y 1.", MsgBoxStyle.Critical, "Atención")
                    txtKyns.Focus()
                    Exit Function
                ElseIf Val(txtKyns.Text) < 0.6 Then
                    MsgBox("Si bien el valor de ky(ns) está dentro de los límites correctos " & _
                           "se recomienda utilizar un valor no menor a 0.6.", _
                           MsgBoxStyle.Information, "Atención")
                End If
            End If
            If radSwayY.Checked = True Then
                'Si el pórtico es desplazable obligar al ingreso del valor de kys
                If radDefinirKy.Checked = True Then
                    'Verificar que el valor de Kys sea correcto 
                    If Not (IsNumeric(txtKys.Text)) Then
                        MsgBox("Error en ky(s), verifique el valor ingresado.", MsgBoxStyle.Critical, "Atención")
                        txtKys.Focus()
                        Exit Function
                    End If
                    If Val(txtKys.Text) < 1.2 Then
                        MsgBox("Error en ky(s), su valor debe ser por lo menos 1.2", MsgBoxStyle.Critical, "Atención")
                        txtKys.Focus()
                        Exit Function
                    End If
                End If
            End If
        End If

        ' Reached only when no check above exited.
        Return True
    End Function

    ''' <summary>
    ''' Marks a change only when the TextBox Modified flag shows the user typed, then rewrites the
    ''' text through Val and Format. "abc" becomes "0.00" and "2,5" becomes "2.00", because Val
    ''' stops at the comma. A later IsNumeric check therefore sees "0.00", and the &lt;= 0 or range
    ''' test rejects it.
    ''' </summary>
    Private Sub txtLux_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLux.Leave
        If mbEditing = True Then
            If txtLux.Modified = True Then
                mbModificado = True
            End If
        End If
        txtLux.Text = Format(Val(txtLux.Text), "0.#0#")
    End Sub

    ''' <summary>
    ''' Same marking and reformatting as txtLux_Leave, for Luy.
    ''' </summary>
    Private Sub txtLuy_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLuy.Leave
        If mbEditing = True Then
            If txtLuy.Modified = True Then
                mbModificado = True
            End If
        End If
        txtLuy.Text = Format(Val(txtLuy.Text), "0.#0#")
    End Sub

    ''' <summary>
    ''' Same as txtLux_Leave; a blank or non-numeric kx(ns) turns into "0.00" and later fails the
    ''' 0.5 minimum.
    ''' </summary>
    Private Sub txtKxns_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKxns.Leave
        If mbEditing = True Then
            If txtKxns.Modified = True Then
                mbModificado = True
            End If
        End If
        txtKxns.Text = Format(Val(txtKxns.Text), "0.#0#")
    End Sub

    ''' <summary>
    ''' Same as txtLux_Leave, for kx(s).
    ''' </summary>
    Private Sub txtKxs_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKxs.Leave
        If mbEditing = True Then
            If txtKxs.Modified = True Then
                mbModificado = True
            End If
        End If
        txtKxs.Text = Format(Val(txtKxs.Text), "0.#0#")
    End Sub

    ''' <summary>
    ''' Same as txtLux_Leave, for ky(ns).
    ''' </summary>
    Private Sub txtKyns_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKyns.Leave
        If mbEditing = True Then
            If txtKyns.Modified = True Then
                mbModificado = True
            End If
        End If
        txtKyns.Text = Format(Val(txtKyns.Text), "0.#0#")
    End Sub

    ''' <summary>
    ''' Same as txtLux_Leave, for ky(s).
    ''' </summary>
    Private Sub txtKys_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKys.Leave
        If mbEditing = True Then
            If txtKys.Modified = True Then
                mbModificado = True
            End If
        End If
        txtKys.Text = Format(Val(txtKys.Text), "0.#0#")
    End Sub

    ''' <summary>
    ''' Disabling the group box disables the controls inside it but keeps their values;
    ''' VerificarDatos then skips this axis.
    ''' </summary>
    Private Sub chkPandeoEjeX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPandeoEjeX.CheckedChanged
        If mbEditing = True Then
            If chkPandeoEjeX.Checked = True Then
                grpEjeX.Enabled = True
            Else
                grpEjeX.Enabled = False
            End If
            mbModificado = True
        End If
    End Sub

    ''' <summary>
    ''' Y counterpart, toggling grpEjeY.
    ''' </summary>
    Private Sub chkPandeoEjeY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPandeoEjeY.CheckedChanged
        If mbEditing = True Then
            If chkPandeoEjeY.Checked = True Then
                grpEjeY.Enabled = True
            Else
                grpEjeY.Enabled = False
            End If
            mbModificado = True
        End If
    End Sub

    ''' <summary>
    ''' Lux is checked first because it is passed on as LongitudSinApoyos. frmCalculoKNS is used
    ''' through its default form instance.
    ''' </summary>
    Private Sub btnCalcularKx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcularKx.Click
        If Not (IsNumeric(txtLux.Text)) Or Val(txtLux.Text) <= 0 Then
            MsgBox("Error en Lux, verifique el valor ingresado.", MsgBoxStyle.Critical, "Atención")
            txtLux.Focus()
            Exit Sub
        End If

        frmCalculoKNS.CasoPandeo = Main.giPandeoXCaso
        frmCalculoKNS.SubCasoPandeo = Main.giPandeoXSubCaso
        ' This form sets 0 for the X axis and 1 for the Y axis.
        frmCalculoKNS.Eje = 0
        frmCalculoKNS.LongitudSinApoyos = Val(txtLux.Text)

        If frmCalculoKNS.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Case and subcase go to Main as soon as the dialog returns OK, before Accept, so they
            ' persist even if this form is then cancelled.
            Main.giPandeoXCaso = frmCalculoKNS.CasoPandeo
            Main.giPandeoXSubCaso = frmCalculoKNS.SubCasoPandeo

            ' Only the non-sway box is filled. A K of 0 or less leaves the text unchanged;
            ' otherwise mbModificado is set so Accept validates and saves the new value.
            If frmCalculoKNS.K > 0 Then
                txtKxns.Text = Format(frmCalculoKNS.K, "0.#0#")
                mbModificado = True
            End If
        End If
        ' Assigning Nothing to a default form instance disposes it, so the next click gets a fresh
        ' form set up by the assignments above.
        frmCalculoKNS = Nothing
    End Sub

    ''' <summary>
    ''' Y counterpart of btnCalcularKx_Click: it validates Luy, passes Eje 1 with the Y case and
    ''' subcase, and fills only txtKyns.
    ''' </summary>
    Private Sub btnCalcularKy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcularKy.Click
        If Not (IsNumeric(txtLuy.Text)) Or Val(txtLuy.Text) <= 0 Then
            MsgBox("Error en Luy, verifique el valor ingresado.", MsgBoxStyle.Critical, "Atención")
            txtLuy.Focus()
            Exit Sub
        End If

        frmCalculoKNS.CasoPandeo = Main.giPandeoYCaso
        frmCalculoKNS.SubCasoPandeo = Main.giPandeoYSubCaso
        frmCalculoKNS.Eje = 1
        frmCalculoKNS.LongitudSinApoyos = Val(txtLuy.Text)

        If frmCalculoKNS.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Main.giPandeoYCaso = frmCalculoKNS.CasoPandeo
            Main.giPandeoYSubCaso = frmCalculoKNS.SubCasoPandeo

            If frmCalculoKNS.K > 0 Then
                txtKyns.Text = Format(frmCalculoKNS.K, "0.#0#")
                mbModificado = True
            End If
        End If
        ' Discards the default instance, as in btnCalcularKx_Click.
        frmCalculoKNS = Nothing
    End Sub
End Class
