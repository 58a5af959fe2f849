' Captures the visible screen of each calculation tab as a report image, and handles small option
' and link events on the same form. Each CapturarSalvar_ routine follows one sequence. It asks for
' a designation, then computes a screen rectangle from the form position and the panel layout. It
' whitens the tab background, hides the editing controls and the section panel, and puts the
' materials panel where the section panel was. After a repaint it hands the rectangle to
' PrintReport, then restores every control. The option handlers write shared fields such as
' mfElongacionMinimaEt, mbArmaduraMinima and mbAreaEfectivaReducida. When an mbOcultarResultados_
' flag is set they call the matching OcultarTodo_ routine, and mbProcesar gates several of them.
Option Compare Text

Imports System.Math
Imports DimCirsoc201.Main

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Abre una ventana para ingresar la denominación del elemento a calcular.
    ''' Luego captura/guarda la imagen que ve el usuario.
    ''' </summary>
    ''' <param name="bSaveFile">Si es True, también se salva la imagen capturada como un archivo.</param>
    Private Sub CapturarSalvar_F(ByVal bSaveFile As Boolean)
        ' The four integers are the screen rectangle given to PrintReport. They are computed
        ' before anything is hidden or moved, so they reflect the normal layout of the tab.
        Dim iLeft As Integer, iTop As Integer, iRight As Integer, iBottom As Integer
        Dim sDenominacion As String = "S"
        Dim sArchivo As String
        Dim bArmadurasVisible As Boolean
        Dim bDiagramaVisible As Boolean
        Dim bCalcularBVisible As Boolean
        Dim bFlexionCircularMsg As Boolean
        Dim backGroundColor As Color

        ' The left and top edges add fixed offsets of 10 and 57 to the form's screen position. The
        ' right edge adds the extent of the effort panel plus 5. For example, a form at Left 100
        ' and Top 50 gives iLeft 110 and iTop 107. If pnlEsfuerzos_F has Left 400 and Width 300,
        ' then iRight is 110 + 400 + 300 + 5 = 815.
        iLeft = Me.Left + 10
        iTop = Me.Top + 57
        iRight = iLeft + pnlEsfuerzos_F.Left + pnlEsfuerzos_F.Width + 5
        ' The bottom edge follows pnlArmaduraSeccion_F plus a margin of 7. In the other tabs the
        ' deformation picture or the stirrup panel plays this role.
        iBottom = iTop + pnlArmaduraSeccion_F.Top + pnlArmaduraSeccion_F.Height + 7

        ' The two prompts differ only in telling the user that, when saving, the designation also
        ' serves as the file name.
        If bSaveFile Then
            sDenominacion = InputBox("Denominación del elemento / Nombre del archivo", "Identifique el elemento", "Escriba aquí")
        Else
            sDenominacion = InputBox("Denominación del elemento", "Identifique el elemento", "Escriba aquí")
        End If
        ' InputBox returns an empty string when the user cancels or clears the box, so only a
        ' non-empty designation changes the form. On empty input this tab warns the user, while
        ' the other tabs simply return.
        If sDenominacion <> "" Then

            ' The tab colour is saved so it can be put back afterwards, and the capture is taken
            ' on a white background.
            backGroundColor = tabFCRectaDimensionamiento.BackColor
            tabFCRectaDimensionamiento.BackColor = Color.White

            pnlSeccion_F.Visible = False

            btnCalcular_F.Visible = False
            btnAgregar_F.Visible = False
            btnQuitar_F.Visible = False
            btnBorrar_F.Visible = False
            ' Controls whose visibility depends on the current state are read before hiding, so
            ' each is restored to its earlier state. The plain buttons are simply set back to
            ' visible.
            bArmadurasVisible = lblPegar_F.Visible
            lblPegar_F.Visible = False
            bDiagramaVisible = btnDiagramaInteraccion_F.Visible
            btnDiagramaInteraccion_F.Visible = False
            bCalcularBVisible = btnCalcular_B.Visible
            btnCalcular_B.Visible = False
            bFlexionCircularMsg = pnlFlexionCircularMensaje.Visible
            pnlFlexionCircularMensaje.Visible = False
            ' The capture buttons themselves are hidden too, so no editing control appears inside
            ' the captured rectangle.
            btnVerificar_F.Visible = False
            btnGuardar_F.Visible = False
            btnCapturar_F.Visible = False

            ' The materials panel takes the place of the section panel hidden above, so the
            ' captured image shows the material data in that space.
            pnlMateriales_F.Left = pnlSeccion_F.Left
            pnlMateriales_F.Top = pnlSeccion_F.Top
            pnlMateriales_F.Visible = True

            ' Refresh asks to repaint the hidden controls and the moved panel; PrintReport lets that
            ' be done before the capture. Here the half-second pause comes after the Refresh; the
            ' other capture routines pause before hiding anything.
            Refresh()
            System.Threading.Thread.Sleep(500)
            ' PrintReport receives the rectangle, the designation and the save flag. The string it
            ' returns is used only in the test that decides whether to show the saved-file
            ' message.
            sArchivo = PrintReport(iLeft, iTop, iRight, iBottom, sDenominacion, bSaveFile)

            ' Restoration mirrors the hiding steps: the materials panel is hidden again, the
            ' background gets its saved colour back, and the section panel reappears.
            pnlMateriales_F.Visible = False

            tabFCRectaDimensionamiento.BackColor = backGroundColor

            pnlSeccion_F.Visible = True

            btnCalcular_F.Visible = True
            btnAgregar_F.Visible = True
            btnQuitar_F.Visible = True
            btnBorrar_F.Visible = True
            lblPegar_F.Visible = bArmadurasVisible
            btnDiagramaInteraccion_F.Visible = bDiagramaVisible
            btnCalcular_B.Visible = bCalcularBVisible
            pnlFlexionCircularMensaje.Visible = bFlexionCircularMsg
            btnVerificar_F.Visible = True
            btnGuardar_F.Visible = True
            btnCapturar_F.Visible = True

            ' The confirmation is shown only when PrintReport returned a non-empty name.
            If sArchivo <> "" Then
                MsgBox("Se ha guardado el archivo '" & sArchivo, MsgBoxStyle.Information, "Acción realizada")
            End If
        Else
            MsgBox("Se debe ingresar una identificación", MsgBoxStyle.Exclamation, "Atención")
        End If

    End Sub

    ''' <summary>
    ''' Abre una ventana para ingresar la denominación del elemento a calcular.
    ''' Luego captura/guarda la imagen que ve el usuario.
    ''' </summary>
    ''' <param name="bSaveFile">Si es True, también se salva la imagen capturada como un archivo.</param>
    Private Sub CapturarSalvar_V(ByVal bSaveFile As Boolean)
        ' Follows the same sequence for the verification tab. Here the bottom edge follows
        ' picDeformaciones_V, and both bar lists (_V and _A) have their add, remove and clear
        ' buttons hidden.
        Dim iLeft As Integer, iTop As Integer, iRight As Integer, iBottom As Integer
        Dim sDenominacion As String
        Dim sArchivo As String
        Dim bArmadurasVisible As Boolean
        Dim bAceroVisible As Boolean
        Dim bDiagramaVisible As Boolean
        Dim backGroundColor As Color

        iLeft = Me.Left + 10
        iTop = Me.Top + 57
        iRight = iLeft + pnlEsfuerzos_V.Left + pnlEsfuerzos_V.Width + 5
        iBottom = iTop + picDeformaciones_V.Top + picDeformaciones_V.Height + 7

        If bSaveFile Then
            sDenominacion = InputBox("Denominación del elemento / Nombre del archivo", "Identifique el elemento", "Escriba aquí")
        Else
            sDenominacion = InputBox("Denominación del elemento", "Identifique el elemento", "Escriba aquí")
        End If

        ' An empty designation ends the routine silently, with no warning message.
        If sDenominacion <> "" Then
            System.Threading.Thread.Sleep(500)

            backGroundColor = TabFCRectaVerificacion.BackColor
            TabFCRectaVerificacion.BackColor = Color.White

            pnlSeccion_V.Visible = False

            btnCalcular_V.Visible = False
            btnAgregar_V.Visible = False
            btnQuitar_V.Visible = False
            btnBorrar_V.Visible = False
            bArmadurasVisible = lblPegar_V.Visible
            lblPegar_V.Visible = False
            btnAgregar_A.Visible = False
            btnQuitar_A.Visible = False
            btnBorrar_A.Visible = False
            ' The visibility of lblPegar_A is saved apart from that of lblPegar_V, so each label
            ' is restored on its own.
            bAceroVisible = lblPegar_A.Visible
            lblPegar_A.Visible = False
            bDiagramaVisible = btnDiagramaInteraccion_V.Visible
            btnDiagramaInteraccion_V.Visible = False
            btnGuardar_V.Visible = False
            btnCapturar_V.Visible = False

            pnlMateriales_V.Left = pnlSeccion_V.Left
            pnlMateriales_V.Top = pnlSeccion_V.Top
            pnlMateriales_V.Visible = True

            Refresh()
            sArchivo = PrintReport(iLeft, iTop, iRight, iBottom, sDenominacion, bSaveFile)

            pnlMateriales_V.Visible = False

            TabFCRectaVerificacion.BackColor = backGroundColor

            pnlSeccion_V.Visible = True

            btnCalcular_V.Visible = True
            btnAgregar_V.Visible = True
            btnQuitar_V.Visible = True
            btnBorrar_V.Visible = True
            lblPegar_V.Visible = bArmadurasVisible
            btnAgregar_A.Visible = True
            btnQuitar_A.Visible = True
            btnBorrar_A.Visible = True
            lblPegar_A.Visible = bAceroVisible
            btnDiagramaInteraccion_V.Visible = bDiagramaVisible
            btnGuardar_V.Visible = True
            btnCapturar_V.Visible = True

            If sArchivo <> "" Then
                MsgBox("Se ha guardado el archivo '" & sArchivo, MsgBoxStyle.Information, "Acción realizada")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Abre una ventana para ingresar la denominación del elemento a calcular.
    ''' Luego captura/guarda la imagen que ve el usuario.
    ''' </summary>
    ''' <param name="bSaveFile">Si es True, también se salva la imagen capturada como un archivo.</param>
    Private Sub CapturarSalvar_O(ByVal bSaveFile As Boolean)
        ' Follows the same sequence for the oblique-bending tab. It also hides btnBiblioteca_O,
        ' both interaction-diagram buttons and the picDI_O picture.
        Dim iLeft As Integer, iTop As Integer, iRight As Integer, iBottom As Integer
        Dim sDenominacion As String
        Dim sArchivo As String
        Dim bArmadurasVisible As Boolean
        Dim bDiagramaVisible As Boolean
        Dim backGroundColor As Color

        iLeft = Me.Left + 10
        iTop = Me.Top + 57
        iRight = iLeft + pnlEsfuerzos_O.Left + pnlEsfuerzos_O.Width + 5
        iBottom = iTop + picDeformaciones_O.Top + picDeformaciones_O.Height + 7

        If bSaveFile Then
            sDenominacion = InputBox("Denominación del elemento / Nombre del archivo", "Identifique el elemento", "Escriba aquí")
        Else
            sDenominacion = InputBox("Denominación del elemento", "Identifique el elemento", "Escriba aquí")
        End If
        If sDenominacion <> "" Then
            System.Threading.Thread.Sleep(500)

            backGroundColor = tabFCOblicua.BackColor
            tabFCOblicua.BackColor = Color.White

            pnlSeccion_O.Visible = False
            btnBiblioteca_O.Visible = False

            btnCalcular_O.Visible = False
            btnAgregar_O.Visible = False
            btnQuitar_O.Visible = False
            btnBorrar_O.Visible = False
            bArmadurasVisible = lblPegar_O.Visible
            lblPegar_O.Visible = False
            ' One saved flag, read from the P-M diagram button, later restores both diagram
            ' buttons. After a capture, the Mx-My button therefore takes the earlier visibility of
            ' the P-M button.
            bDiagramaVisible = btnDiagramaInteraccionPM_O.Visible
            btnDiagramaInteraccionPM_O.Visible = False
            btnDiagramaInteraccionMxMy_O.Visible = False
            picDI_O.Visible = False
            btnGuardar_O.Visible = False
            btnCapturar_O.Visible = False

            pnlMateriales_O.Left = pnlSeccion_O.Left
            pnlMateriales_O.Top = pnlSeccion_O.Top
            pnlMateriales_O.Visible = True

            Refresh()
            sArchivo = PrintReport(iLeft, iTop, iRight, iBottom, sDenominacion, bSaveFile)

            pnlMateriales_O.Visible = False

            tabFCOblicua.BackColor = backGroundColor

            pnlSeccion_O.Visible = True
            btnBiblioteca_O.Visible = True

            btnCalcular_O.Visible = True
            btnAgregar_O.Visible = True
            btnQuitar_O.Visible = True
            btnBorrar_O.Visible = True
            lblPegar_O.Visible = bArmadurasVisible
            btnDiagramaInteraccionPM_O.Visible = bDiagramaVisible
            btnDiagramaInteraccionMxMy_O.Visible = bDiagramaVisible
            picDI_O.Visible = True
            btnGuardar_O.Visible = True
            btnCapturar_O.Visible = True
            If sArchivo <> "" Then
                MsgBox("Se ha guardado el archivo '" & sArchivo, MsgBoxStyle.Information, "Acción realizada")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Captures the buckling tab. It saves no visibility flags, so every control it hides is set
    ''' back to visible. It also hides pnlEsfuerzos_P, but iRight is computed from that panel before
    ''' hiding, so the rectangle still spans its width.
    ''' </summary>
    Private Sub CapturarSalvar_P(ByVal bSaveFile As Boolean)
        Dim iLeft As Integer, iTop As Integer, iRight As Integer, iBottom As Integer
        Dim sDenominacion As String
        Dim sArchivo As String
        Dim backGroundColor As Color

        iLeft = Me.Left + 10
        iTop = Me.Top + 57
        iRight = iLeft + pnlEsfuerzos_P.Left + pnlEsfuerzos_P.Width + 5
        iBottom = iTop + picDeformaciones_P.Top + picDeformaciones_P.Height + 7

        If bSaveFile Then
            sDenominacion = InputBox("Denominación del elemento / Nombre del archivo", "Identifique el elemento", "Escriba aquí")
        Else
            sDenominacion = InputBox("Denominación del elemento", "Identifique el elemento", "Escriba aquí")
        End If
        If sDenominacion <> "" Then
            System.Threading.Thread.Sleep(500)

            backGroundColor = tabPandeo.BackColor
            tabPandeo.BackColor = Color.White

            pnlSeccion_P.Visible = False
            pnlEsfuerzos_P.Visible = False
            btnCalcular_P.Visible = False
            btnBiblioteca_P.Visible = False
            btnGuardar_P.Visible = False
            btnCapturar_P.Visible = False

            pnlMateriales_P.Left = pnlSeccion_P.Left
            pnlMateriales_P.Top = pnlSeccion_P.Top
            pnlMateriales_P.Visible = True

            Refresh()
            sArchivo = PrintReport(iLeft, iTop, iRight, iBottom, sDenominacion, bSaveFile)

            pnlMateriales_P.Visible = False

            tabPandeo.BackColor = backGroundColor

            pnlSeccion_P.Visible = True
            pnlEsfuerzos_P.Visible = True
            btnCalcular_P.Visible = True
            btnBiblioteca_P.Visible = True
            btnGuardar_P.Visible = True
            btnCapturar_P.Visible = True
            If sArchivo <> "" Then
                MsgBox("Se ha guardado el archivo '" & sArchivo, MsgBoxStyle.Information, "Acción realizada")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Abre una ventana para ingresar la denominación del elemento a calcular.
    ''' Luego captura/guarda la imagen que ve el usuario.
    ''' </summary>
    ''' <param name="bSaveFile">Si es True, también se salva la imagen capturada como un archivo.</param>
    Private Sub CapturarSalvar_C(ByVal bSaveFile As Boolean)
        ' Follows the same sequence for the shear tab. The bottom edge follows pnlEstribos_C, and
        ' only the visibility of lblPegar_C is saved and restored.
        Dim iLeft As Integer, iTop As Integer, iRight As Integer, iBottom As Integer
        Dim sDenominacion As String
        Dim sArchivo As String
        Dim bArmadurasVisible As Boolean
        Dim backGroundColor As Color

        iLeft = Me.Left + 10
        iTop = Me.Top + 57
        iRight = iLeft + pnlEsfuerzos_C.Left + pnlEsfuerzos_C.Width + 5
        iBottom = iTop + pnlEstribos_C.Top + pnlEstribos_C.Height + 7

        If bSaveFile Then
            sDenominacion = InputBox("Denominación del elemento / Nombre del archivo", "Identifique el elemento", "Escriba aquí")
        Else
            sDenominacion = InputBox("Denominación del elemento", "Identifique el elemento", "Escriba aquí")
        End If
        If sDenominacion <> "" Then
            System.Threading.Thread.Sleep(500)

            backGroundColor = tabCorte.BackColor
            tabCorte.BackColor = Color.White

            pnlSeccion_C.Visible = False

            btnCalcular_C.Visible = False
            btnAgregar_C.Visible = False
            btnQuitar_C.Visible = False
            btnBorrar_C.Visible = False
            bArmadurasVisible = lblPegar_C.Visible
            lblPegar_C.Visible = False
            btnGuardar_C.Visible = False
            btnCapturar_C.Visible = False

            pnlMateriales_C.Left = pnlSeccion_C.Left
            pnlMateriales_C.Top = pnlSeccion_C.Top
            pnlMateriales_C.Visible = True

            Refresh()
            sArchivo = PrintReport(iLeft, iTop, iRight, iBottom, sDenominacion, bSaveFile)

            pnlMateriales_C.Visible = False

            tabCorte.BackColor = backGroundColor

            pnlSeccion_C.Visible = True

            btnCalcular_C.Visible = True
            btnAgregar_C.Visible = True
            btnQuitar_C.Visible = True
            btnBorrar_C.Visible = True
            lblPegar_C.Visible = bArmadurasVisible
            btnGuardar_C.Visible = True
            btnCapturar_C.Visible = True
            If sArchivo <> "" Then
                MsgBox("Se ha guardado el archivo '" & sArchivo, MsgBoxStyle.Information, "Acción realizada")
            End If
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Process.Start hands the string to the shell, which opens it with the program registered
        ' for that kind of address.
        Process.Start("www.empresa-ejemplo.example")
    End Sub

    ''' <summary>
    ''' Each radio button sets mfElongacionMinimaEt in both its checked and its unchecked event.
    ''' When the two buttons are mutually exclusive, both handlers write the value of the button
    ''' that is now checked, whatever order they fire in. Checking optEt4 gives 0.004 from its own
    ''' handler and 0.004 from optEt5's unchecked branch.
    ''' </summary>
    Private Sub optEt4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optEt4.CheckedChanged
        If optEt4.Checked Then
            mfElongacionMinimaEt = 0.004
        Else
            mfElongacionMinimaEt = 0.005
        End If
        ' Results are hidden only when the flag says they are on screen, because they no longer
        ' match the new strain limit.
        If mbOcultarResultados_F Then OcultarTodo_F(True)
    End Sub

    ''' <summary>
    ''' Mirror of the optEt4 handler: checked gives 0.005, unchecked gives 0.004.
    ''' </summary>
    Private Sub optEt5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optEt5.CheckedChanged
        If optEt5.Checked Then
            mfElongacionMinimaEt = 0.005
        Else
            mfElongacionMinimaEt = 0.004
        End If
        If mbOcultarResultados_F Then OcultarTodo_F(True)
    End Sub

    ''' <summary>
    ''' Choosing column or beam in the verification tab changes no field here. It only hides
    ''' verification results that no longer match the choice.
    ''' </summary>
    Private Sub radColumna_V_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radColumna_V.CheckedChanged
        If mbOcultarResultados_V Then OcultarTodo_V(True)
    End Sub

    Private Sub radViga_V_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radViga_V.CheckedChanged
        If mbOcultarResultados_V Then OcultarTodo_V(True)
    End Sub

    ''' <summary>
    ''' The help text is built with vbCrLf before each paragraph, so it starts with a blank line.
    ''' The caret is then placed at the start with nothing selected. The dialog is modal and is
    ''' disposed once it closes.
    ''' </summary>
    Private Sub btnAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAyuda.Click
        Dim sBuffer As String = ""
        Dim frmActual As New frmHelp
        sBuffer = vbCrLf & "1) Descontar hormigón desplazado por armaduras comprimidas"
        sBuffer &= vbCrLf & "Si se marca esta opción (recomendado), el cálculo del área de la parte comprimida de la sección se hará descontando el área ocupada por las armaduras."
        sBuffer &= vbCrLf
        sBuffer &= vbCrLf & "2) Deformación mínima por tracción (Art. 10.3.5.)"
        sBuffer &= vbCrLf & "Para los elementos no pretensados solicitados a flexión y para los elementos no pretensados solicitados por una carga de compresión axial mayorada menor que 0,10 x f'c x Ag la deformación neta de tracción Et debe ser mayor que el valor indicado para calcular la resistencia nominal."
        sBuffer &= vbCrLf & "El CIRSOC impone un valor de 0.004 pero diversos autores recomiendan un valor de 0.005 que para secciones con armadura de compresión se logran secciones de acero ligeramente más económicas."
        sBuffer &= vbCrLf
        sBuffer &= vbCrLf & "3) Cumplir armadura mínima."
        sBuffer &= vbCrLf & "Si se marca esta opción y la sección necesaria (de cálculo) es menor que la armadura mínima reglamentaria se adoptará como armadura este último valor."
        sBuffer &= vbCrLf
        sBuffer &= vbCrLf & "4) Límites de la sección (área efectiva reducida) - Art. 10.8.4."
        sBuffer &= vbCrLf & "En el caso de elementos comprimidos que tengan una sección transversal mayor que la necesaria por las consideraciones de carga, se puede utilizar un área efectiva reducida Ag ≥ 50 % del área total con el fin de determinar la armadura mínima y la resistencia de diseño."
        sBuffer &= vbCrLf & "El usuario determinará si permite secciones comprimidas con armadura inferior a la mínima sin aplicar el Área Efectiva Reducida."
        sBuffer &= vbCrLf
        sBuffer &= vbCrLf
        sBuffer &= vbCrLf & "Nota: Elongación máxima por tracción de las armaduras"
        sBuffer &= vbCrLf & "El Reglamento no especifica este valor en ningún lado por lo que este software asume un valor infinito a fin de realizar los cálculos correspondientes."
        ' This part ends with a space and the next one is appended without vbCrLf, so together
        ' they form one sentence.
        sBuffer &= vbCrLf & "Esta decisión trae como ventaja que la deformación específica en la fibra comprimida es siempre igual al valor último (-0.003) y se puede aplicar en "
        sBuffer &= "cualquier caso una distribución rectangular equivalente de tensiones en el hormigón (Whitney)."
        sBuffer &= vbCrLf & "De cualquier manera la fijación arbitraria de este valor influye muy poco en los resultados finales."

        frmActual.txtHelpText.Text = sBuffer
        frmActual.txtHelpText.SelectionStart = 0
        frmActual.txtHelpText.SelectionLength = 0
        frmActual.ShowDialog()
        frmActual.Dispose()

    End Sub

    ''' <summary>
    ''' The field is updated and stale results are hidden only while mbProcesar is True. The tooltip
    ''' of radColumna_F is rebuilt on every change, and the reduced-area sentence is added only when
    ''' the box is checked. The oblique and buckling hide routines take no argument.
    ''' </summary>
    Private Sub chkAreaEfectivaReducida_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAreaEfectivaReducida.CheckedChanged
        Dim sMsg As String

        If mbProcesar Then
            mbAreaEfectivaReducida = chkAreaEfectivaReducida.Checked

            If mbOcultarResultados_F Then OcultarTodo_F(True)
            If mbOcultarResultados_V Then OcultarTodo_V(True)
            If mbOcultarResultados_O Then OcultarTodo_O()
            If mbOcultarResultados_P Then OcultarTodo_P()

        End If

        sMsg = "El armado se realizará considerando a este elemento como una columna."

        If chkAreaEfectivaReducida.Checked Then
            sMsg += vbCrLf & "En el caso de que la cuantía sea inferior a la mínima reglamentaria se trabajará con el área efectiva reducida (Art. 10.8.4.)."
        End If
        ToolTip1.SetToolTip(radColumna_F, sMsg)
    End Sub

    ''' <summary>
    ''' A modified bar count hides results and redraws the circular section. The text is then
    ''' reformatted as a whole number in every case. Val("12.6") gives 12.6, shown as "13", and text
    ''' that Val cannot read from its start becomes "0".
    ''' </summary>
    Private Sub txtBarrasCircular_F_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarrasCircular_F.Leave
        If txtBarrasCircular_F.Modified Then
            If mbOcultarResultados_F Then OcultarTodo_F(True)
            DibujaSeccionCircular_F()
        End If
        txtBarrasCircular_F.Text = Format(Val(txtBarrasCircular_F.Text), "0")
    End Sub

    ''' <summary>
    ''' Unchecking the minimum-reinforcement option also unchecks and disables the reduced-area
    ''' option. If that box was checked, setting Checked to False raises its own handler, which
    ''' updates mbAreaEfectivaReducida and the tooltip. All four result groups are then hidden where
    ''' their flags are set.
    ''' </summary>
    Private Sub chkArmaduraMinima_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkArmaduraMinima.CheckedChanged
        If mbProcesar Then
            If chkArmaduraMinima.Checked Then
                mbArmaduraMinima = True
                chkAreaEfectivaReducida.Enabled = True
            Else
                mbArmaduraMinima = False
                chkAreaEfectivaReducida.Checked = False
                chkAreaEfectivaReducida.Enabled = False
            End If

            If mbOcultarResultados_F Then OcultarTodo_F(True)
            If mbOcultarResultados_V Then OcultarTodo_V(True)
            If mbOcultarResultados_O Then OcultarTodo_O()
            If mbOcultarResultados_P Then OcultarTodo_P()
        End If
    End Sub

    ''' <summary>
    ''' Builds one label and one Pu value for each row of dgvEsfuerzos_O, both rounded to two
    ''' decimals. A row named E1 with 125.456 gives "E1 - Pu=125.46" and 125.46. Cells are read with
    ''' Val, so non-numeric values become 0. With zero rows the arrays are declared with upper bound
    ''' -1 and stay empty.
    ''' </summary>
    Private Sub btnDiagramaInteraccionMxMy_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiagramaInteraccionMxMy_O.Click
        Dim objFrm As New frmDiagramaMxMy
        Dim asEstados(dgvEsfuerzos_O.RowCount - 1) As String
        Dim afEstadosPu(dgvEsfuerzos_O.RowCount - 1) As Double

        For k As Int32 = 0 To dgvEsfuerzos_O.RowCount - 1
            asEstados(k) = Convert.ToString(dgvEsfuerzos_O.Rows(k).Cells(0).Value) & " - Pu=" & Format(Math.Round(Val(dgvEsfuerzos_O.Rows(k).Cells(1).Value), 2), "0.##")
            afEstadosPu(k) = Math.Round(Val(dgvEsfuerzos_O.Rows(k).Cells(1).Value), 2)
        Next

        objFrm.Pu = mfPuDiagramaMxMy
        ' Pu_Max divides Pn_max by the pure-compression reduction coefficient, and both limits are
        ' scaled by 1000. For example, Pn_max 0.52 with coefficient 0.65 gives 0.8 × 1000 = 800.
        objFrm.Pu_Max = Math.Round(mcCalcula_O.Pn_max / mcCalcula_O.CoeficReduccionCompresionPura * 1000, 2)
        objFrm.Pu_Min = Math.Round(mcCalcula_O.Pn_min * 1000, 2)
        objFrm.Estados = asEstados
        objFrm.EstadosPu = afEstadosPu
        objFrm.ShowDialog()
        ' Only a dialog that was not cancelled updates mfPuDiagramaMxMy. The next opening then
        ' starts from that value, and the constant-Pu diagram is redrawn for it.
        If objFrm.Cancelado = False Then
            mfPuDiagramaMxMy = objFrm.Pu
            DiagramaInteraccionPuConstante(miTipoSeccion_O, mfPuDiagramaMxMy)
        End If
        objFrm.Dispose()

    End Sub

    Private Sub btnSuperficieInteraccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuperficieInteraccion.Click
        ' Circular sections get the interaction surface, and rectangular sections get
        ' DiagramaInteraccion with 0. Any other section type does nothing.
        Select Case miTipoSeccion_O
            Case CON_O_CIRCULAR
                SuperficieInteraccion(CON_O_CIRCULAR)
            Case CON_O_RECTANGULAR
                DiagramaInteraccion(CON_O_RECTANGULAR, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Both layout options hide results and redraw the circular section, but only while mbProcesar
    ''' is True. When one option turns off as the other turns on, both handlers run and the section
    ''' is drawn twice.
    ''' </summary>
    Private Sub optCircularArmado1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCircularArmado1.CheckedChanged
        If mbProcesar Then
            If mbOcultarResultados_F Then OcultarTodo_F(True)
            DibujaSeccionCircular_F()
        End If
    End Sub

    Private Sub optCircularArmado2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCircularArmado2.CheckedChanged
        If mbProcesar Then
            If mbOcultarResultados_F Then OcultarTodo_F(True)
            DibujaSeccionCircular_F()
        End If
    End Sub

    ''' <summary>
    ''' Only modified text is checked. Setting e.Cancel keeps the focus in the box until the text is
    ''' numeric.
    ''' </summary>
    Private Sub txtBarrasCircular_F_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBarrasCircular_F.Validating
        If txtBarrasCircular_F.Modified Then
            If Not IsNumeric(txtBarrasCircular_F.Text) Then
                MsgBox("Ingrese un valor numérico en la cantidad de barras.", MsgBoxStyle.Critical, "Atención")
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub llblSitioWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblSitioWeb.LinkClicked
        Process.Start("www.empresa-ejemplo.example")
    End Sub

    Private Sub llblMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblMail.LinkClicked
        ' The mailto scheme makes the shell open the default mail client with the given recipient.
        Process.Start(String.Format("mailto:{0}", "soporte@empresa-ejemplo.example"))
    End Sub

    ''' <summary>
    ''' After a modified value hides shear results, the text is reformatted with "0.#0#". This gives
    ''' two decimals at least and three at most, so 1.5 becomes "1.50" and 2 becomes "2.00", using
    ''' the culture's decimal separator.
    ''' </summary>
    Private Sub txtAs_C_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAs_C.Leave
        If txtAs_C.Modified Then
            If mbOcultarResultados_C Then OcultarTodo_C()
        End If

        txtAs_C.Text = Format(Val(txtAs_C.Text), "0.#0#")
    End Sub

    ''' <summary>
    ''' Both stiffness options only hide buckling results. No field is changed here.
    ''' </summary>
    Private Sub radColumnas_Rigidez_10_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radColumnas_Rigidez_10_11.CheckedChanged
        If mbOcultarResultados_P Then OcultarTodo_P()
    End Sub

    Private Sub radColumnas_Rigidez_10_12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radColumnas_Rigidez_10_12.CheckedChanged
        If mbOcultarResultados_P Then OcultarTodo_P()
    End Sub

    ''' <summary>
    ''' The designer's components container is disposed only when disposing, and the base Dispose in
    ''' Finally runs even if that call throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
