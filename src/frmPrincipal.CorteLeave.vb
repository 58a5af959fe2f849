' Builds and shows the Mx–My interaction diagram of a column section under a fixed factored axial
' load, and handles the column-type menu, the column load-table buttons and the Leave/Changed
' events of dimension and material inputs for the F, V and C tabs. DiagramaInteraccionPuConstante
' copies the chosen reinforcement layout from mcCalcula_O onto the object returned by ShallowCopy.
' It sweeps the neutral-axis angle through four quadrants for a design curve and a nominal curve,
' then passes the arrays to frmDiagramaInteraccion as a modal dialog. The input handlers share the
' mbOcultarResultados_* flags: when a flag is set, an edit hides that tab's results through
' OcultarTodo_*, so shown results never outlast the data they came from.
Option Explicit On

Imports DimCirsoc201.DimCirsoc201_2005

Partial Public Class frmPrincipal
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Sweeps the section for one factored axial load fPu in kN, selected by iTipoSeccion as
	''' rectangular or circular. fPu is divided by 1000 before it goes to the calculator, and the
	''' moments it returns are multiplied by 1000 for plotting, so the chart stays in the same units
	''' as fPu.
	''' </summary>
	Private Sub DiagramaInteraccionPuConstante(iTipoSeccion As Integer, fPu As Double)
		Dim frm As New frmDiagramaInteraccion
		Dim fi As Double
		Dim Punto As String
		Dim i As Integer

		' Working buffers sized well above need. Each curve gets 91 + 90 + 90 + 90 = 361 points
		' (indices 0 to 360), and the arrays are trimmed to that size before they reach the form.
		Dim dPuntos_Disenio(1, 3000) As Double
		Dim sPuntosLabel_Disenio(3000) As String
		Dim sPuntosToolTip_Disenio(3000) As String
		Dim dPuntos_Disenio2(1, 500) As Double
		Dim sPuntosLabel_Disenio2(500) As String
		Dim sPuntosToolTip_Disenio2(500) As String
		Dim dPuntosU_Disenio(1, 500) As Double
		Dim sPuntosLabelU_Disenio(500) As String
		Dim dPuntosU_Nominal(1, 3000) As Double
		Dim sPuntosLabelU_Nominal(3000) As String
		Dim sPuntosToolTipU_Nominal(3000) As String
		Dim dPuntos_Verificacion(1, 1500) As Double
		Dim sPuntosLabel_Verificacion(1500) As String
		Dim sPuntosToolTip_Verificacion(1500) As String
		Dim dPuntos_Verificacion2(1, 1500) As Double
		Dim sPuntosLabel_Verificacion2(1500) As String
		Dim sPuntosToolTip_Verificacion2(1500) As String
		Dim dPuntos_Verificacion3(1, 1500) As Double
		Dim sPuntosLabel_Verificacion3(1500) As String
		Dim sPuntosToolTip_Verificacion3(1500) As String

		Dim fCoeficientesResistencia() As Double
		Dim dPuntosVerificacion(,) As Double
		Dim sPuntosVerificacionLabel() As String

		'Esfuerzos---------------------------------------------------------
		Dim sPuntos_Valor(,) As Double
		Dim sPuntos_Label() As String
		Dim bMasTraccionada As Integer
		Dim bMenosTraccionada As Integer
		Dim cCalcula_PuConstante_C As DimCirsoc201_2005
		' One-element arrays, because the calculator's section properties are indexed by
		' reinforcement layout and only the layout in miArmaduraElegida_O is copied, at index 0.
		Dim iBarras_Cantidad_Total(0) As Integer
		Dim dLadosX(0) As Double
		Dim dLadosY(0) As Double
		Dim Diametro(0) As Double
		' Two-dimensional as (bar index, layout index), with the layout dimension fixed at 0 to
		' match the one-element arrays above.
		Dim barra_X(,) As Double
		Dim barra_Y(,) As Double
		Dim barra_Area(,) As Double
		Dim dSeccion_Area_Barras(0) As Double

		Dim J_esfuerzos As Integer
		J_esfuerzos = 0
		For i = 0 To dgvEsfuerzos_O.RowCount - 1
			' Only load rows whose Pu (column 1) is within 0.01 of
			' mfPuDiagramaMxMy are plotted, with Mx from column 2 and My from column 3. A blank Pu
			' reads as 0. If no row matches, sPuntos_Valor and sPuntos_Label reach the form as
			' Nothing.
			If Math.Abs(Val(dgvEsfuerzos_O.Rows(i).Cells(1).Value) - mfPuDiagramaMxMy) < 0.01 Then
				J_esfuerzos += 1
				' ReDim Preserve can only resize the last dimension, so the point index is kept
				' last and the Mx/My axis is kept first.
				ReDim Preserve sPuntos_Valor(1, J_esfuerzos - 1)
				ReDim Preserve sPuntos_Label(J_esfuerzos - 1)

				' Format rounds to at most two decimals, for example 12.3456 becomes "12.35", and
				' the string is converted back to Double on assignment.
				sPuntos_Valor(0, J_esfuerzos - 1) = Format(Val(dgvEsfuerzos_O.Rows(i).Cells(2).Value), "0.##")
				sPuntos_Valor(1, J_esfuerzos - 1) = Format(Val(dgvEsfuerzos_O.Rows(i).Cells(3).Value), "0.##")
				sPuntos_Label(J_esfuerzos - 1) = Convert.ToString(dgvEsfuerzos_O.Rows(i).Cells(0).Value)
			End If
		Next

		Select Case iTipoSeccion
			Case CON_O_RECTANGULAR
				dLadosX(0) = mf_Lado_X(miArmaduraElegida_O)
				dLadosY(0) = mf_Lado_Y(miArmaduraElegida_O)
				iBarras_Cantidad_Total(0) = mcCalcula_O.Barras_Cantidad_Total(miArmaduraElegida_O)
				ReDim barra_X(iBarras_Cantidad_Total(0) - 1, 0)
				ReDim barra_Y(iBarras_Cantidad_Total(0) - 1, 0)
				ReDim barra_Area(iBarras_Cantidad_Total(0) - 1, 0)
				For i = 0 To iBarras_Cantidad_Total(0) - 1
					barra_X(i, 0) = mcCalcula_O.Barra_X(i, miArmaduraElegida_O)
					barra_Y(i, 0) = mcCalcula_O.Barra_Y(i, miArmaduraElegida_O)
					barra_Area(i, 0) = mcCalcula_O.Barra_Area(i, miArmaduraElegida_O)
				Next
				' Set to 2 only for a rectangular section; in the circular case it keeps its
				' default of 0, and bMenosTraccionada stays 0 for both.
				bMasTraccionada = 2
				dSeccion_Area_Barras(0) = mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O)

				' The calculation runs on the object returned by ShallowCopy, and the lines after
				' the Select overwrite its section data with the one-layout arrays.
				cCalcula_PuConstante_C = mcCalcula_O.ShallowCopy

			Case CON_O_CIRCULAR
				Diametro(0) = mf_Diametro(miArmaduraElegida_O)	'Creo un vector con el diámetro
				iBarras_Cantidad_Total(0) = mcCalcula_O.Barras_Cantidad_Total(miArmaduraElegida_O)
				ReDim barra_X(iBarras_Cantidad_Total(0) - 1, 0)
				ReDim barra_Y(iBarras_Cantidad_Total(0) - 1, 0)
				ReDim barra_Area(iBarras_Cantidad_Total(0) - 1, 0)
				For i = 0 To iBarras_Cantidad_Total(0) - 1
					barra_X(i, 0) = mcCalcula_O.Barra_X(i, miArmaduraElegida_O)
					barra_Y(i, 0) = mcCalcula_O.Barra_Y(i, miArmaduraElegida_O)
					barra_Area(i, 0) = mcCalcula_O.Barra_Area(i, miArmaduraElegida_O)
				Next
				dSeccion_Area_Barras(0) = mcCalcula_O.Seccion_Area_Barras(miArmaduraElegida_O)

				cCalcula_PuConstante_C = mcCalcula_O.ShallowCopy
		End Select

		cCalcula_PuConstante_C.Lado_X = dLadosX	' Aqui las dimensiones están en metros
		cCalcula_PuConstante_C.Lado_Y = dLadosY	' Aqui las dimensiones están en metros
		cCalcula_PuConstante_C.Diametro = Diametro
		cCalcula_PuConstante_C.Barra_X = barra_X
		cCalcula_PuConstante_C.Barra_Y = barra_Y
		cCalcula_PuConstante_C.Barra_Area = barra_Area
		cCalcula_PuConstante_C.Seccion_Area_Barras = dSeccion_Area_Barras
		cCalcula_PuConstante_C.Barras_Cantidad_Total = iBarras_Cantidad_Total
		' Points every layout-indexed property at element 0 of the arrays just assigned.
		cCalcula_PuConstante_C.Armadura_Actual = 0
		cCalcula_PuConstante_C.Barra_Mas_Traccionada = bMasTraccionada
		cCalcula_PuConstante_C.Barra_Menos_Traccionada = bMenosTraccionada
		' Called only after every section property above has been assigned, so that Inicio starts
		' from the copied layout.
		cCalcula_PuConstante_C.Inicio()

		Dim fMenorArea As Double
		fMenorArea = cCalcula_PuConstante_C.Seccion_Area_Barras(0)

		' Starting at -1 means the first increment gives index 0. After the sweeps each counter
		' holds the last index filled, which the trimming step uses as its upper bound.
		Dim cont_A As Integer = -1
		Dim cont_B As Integer = -1

		'Como se ingresa el punto a evaluar (Pu) ya multiplicado por el coeficiente de minoración (fi),
		'Dado el Pu se obtiene el Mu despejando, que luego se multiplica por Fi
		If fPu < (cCalcula_PuConstante_C.CoeficienteFi * cCalcula_PuConstante_C.Pn_max * 1000) AndAlso fPu > (cCalcula_PuConstante_C.CoeficienteFi * cCalcula_PuConstante_C.Pn_min * 1000) Then
			' The check is strict on both ends. For example, with CoeficienteFi 0.65 and Pn_max 2,
			' the upper limit is 1300, so fPu = 1300 is rejected. The factor used here is whatever
			' CoeficienteFi holds after Inicio, before any sweep.
			With cCalcula_PuConstante_C

				' First quadrant: the angle runs from 0 to -90 and the points are plotted as (+Mx,
				' +My). The next three loops mirror the same magnitudes into the other quadrants
				' by flipping signs.
				For iTheta_i As Integer = 0 To -90 Step -1
					' False selects the design sweep; the nominal sweep below passes True.
					' CoeficienteFi is read again after each call, so each point is scaled by the
					' factor from its own solution.
					.Diagrama_Interaccion_Oblicua_Pu_Fijo(iTipoSeccion, iTheta_i, fPu / 1000, False)
					cont_A = cont_A + 1
					fi = .CoeficienteFi
					dPuntos_Disenio(0, cont_A) = Format(Math.Round(fi * .MnX * 1000, 2), "")
					dPuntos_Disenio(1, cont_A) = Format(Math.Round(fi * .MnY * 1000, 2), "")
					' Shows the concrete strain and the steel strain to five decimals. Every point
					' gets it as a tooltip, but only the axis points get it as a visible label.
					Punto = "εcu=" + Format(Math.Round(.Epsilon_c, 5), "0.#####") + "  εt=" + Format(Math.Round(.Epsilon_s, 5), "0.#####")
					sPuntosLabel_Disenio(cont_A) = IIf(iTheta_i = 0 OrElse iTheta_i = -90, Punto, "")
					sPuntosToolTip_Disenio(cont_A) = Punto
				Next

				' Second quadrant (-Mx, +My). It starts at -89 because the point at -90 was the
				' last one of the previous loop.
				For iTheta_i As Integer = -89 To 0
					.Diagrama_Interaccion_Oblicua_Pu_Fijo(iTipoSeccion, iTheta_i, fPu / 1000, False)
					cont_A = cont_A + 1
					fi = .CoeficienteFi
					dPuntos_Disenio(0, cont_A) = Format(Math.Round(-fi * .MnX * 1000, 2), "")
					dPuntos_Disenio(1, cont_A) = Format(Math.Round(fi * .MnY * 1000, 2), "")
					Punto = "εcu=" + Format(Math.Round(.Epsilon_c, 5), "0.#####") + "  εt=" + Format(Math.Round(.Epsilon_s, 5), "0.#####")
					sPuntosLabel_Disenio(cont_A) = IIf(iTheta_i = 0, Punto, "")
					sPuntosToolTip_Disenio(cont_A) = Punto
				Next

				' Third quadrant (-Mx, -My). It starts at -1 because the point at angle 0 closed
				' the previous loop.
				For iTheta_i As Integer = -1 To -90 Step -1
					.Diagrama_Interaccion_Oblicua_Pu_Fijo(iTipoSeccion, iTheta_i, fPu / 1000, False)
					cont_A = cont_A + 1
					fi = .CoeficienteFi
					dPuntos_Disenio(0, cont_A) = Format(Math.Round(-fi * .MnX * 1000, 2), "")
					dPuntos_Disenio(1, cont_A) = Format(Math.Round(-fi * .MnY * 1000, 2), "")
					Punto = "εcu=" + Format(Math.Round(.Epsilon_c, 5), "0.#####") + "  εt=" + Format(Math.Round(.Epsilon_s, 5), "0.#####")
					sPuntosLabel_Disenio(cont_A) = IIf(iTheta_i = -90, Punto, "")
					sPuntosToolTip_Disenio(cont_A) = Punto
				Next

				' Fourth quadrant (+Mx, -My). Its labels are left empty, so across the whole curve
				' only four axis points carry visible label text.
				For iTheta_i As Integer = -89 To 0
					.Diagrama_Interaccion_Oblicua_Pu_Fijo(iTipoSeccion, iTheta_i, fPu / 1000, False)
					cont_A = cont_A + 1
					fi = .CoeficienteFi
					dPuntos_Disenio(0, cont_A) = Format(Math.Round(fi * .MnX * 1000, 2), "")
					dPuntos_Disenio(1, cont_A) = Format(Math.Round(-fi * .MnY * 1000, 2), "")
					Punto = "εcu=" + Format(Math.Round(.Epsilon_c, 5), "0.#####") + "  εt=" + Format(Math.Round(.Epsilon_s, 5), "0.#####")
					sPuntosLabel_Disenio(cont_A) = ""
					sPuntosToolTip_Disenio(cont_A) = Punto
				Next
			End With
		Else
			' Leaving here skips the nominal sweep and the form, so no diagram opens for an
			' out-of-range load.
			MsgBox("El valor de Pu elegido excede los límites de la superficie de interacción de diseño, elija otro valor.", MsgBoxStyle.Critical, "Atención")
			Exit Sub
		End If

		' -----------------------------------------------------------------------
		Dim MnX As Double
		Dim MnY As Double
		With cCalcula_PuConstante_C

			' Nominal curve: the same four-quadrant sign pattern and the same label rules as the
			' design curve, with the flag set to True and no strength factor applied.
			For iTheta_i As Integer = 0 To -90 Step -1
				.Diagrama_Interaccion_Oblicua_Pu_Fijo(iTipoSeccion, iTheta_i, fPu / 1000, True)
				cont_B = cont_B + 1
				MnX = .MnX
				MnY = .MnY
				dPuntosU_Nominal(0, cont_B) = Format(Math.Round(MnX * 1000, 2), "")
				dPuntosU_Nominal(1, cont_B) = Format(Math.Round(MnY * 1000, 2), "")
				Punto = "εcu=" + Format(Math.Round(.Epsilon_c, 5), "0.#####") + "  εt=" + Format(Math.Round(.Epsilon_s, 5), "0.#####")
				sPuntosLabelU_Nominal(cont_B) = IIf(iTheta_i = 0 OrElse iTheta_i = -90, Punto, "")
				sPuntosToolTipU_Nominal(cont_B) = Punto
			Next

			For iTheta_i As Integer = -89 To 0
				.Diagrama_Interaccion_Oblicua_Pu_Fijo(iTipoSeccion, iTheta_i, fPu / 1000, True)
				cont_B = cont_B + 1
				MnX = .MnX
				MnY = .MnY
				dPuntosU_Nominal(0, cont_B) = Format(Math.Round(-MnX * 1000, 2), "")
				dPuntosU_Nominal(1, cont_B) = Format(Math.Round(MnY * 1000, 2), "")
				Punto = "εcu=" + Format(Math.Round(.Epsilon_c, 5), "0.#####") + "  εt=" + Format(Math.Round(.Epsilon_s, 5), "0.#####")
				sPuntosLabelU_Nominal(cont_B) = IIf(iTheta_i = 0, Punto, "")
				sPuntosToolTipU_Nominal(cont_B) = Punto
			Next

			For iTheta_i As Integer = -1 To -90 Step -1
				.Diagrama_Interaccion_Oblicua_Pu_Fijo(iTipoSeccion, iTheta_i, fPu / 1000, True)
				cont_B = cont_B + 1
				MnX = .MnX
				MnY = .MnY
				dPuntosU_Nominal(0, cont_B) = Format(Math.Round(-MnX * 1000, 2), "")
				dPuntosU_Nominal(1, cont_B) = Format(Math.Round(-MnY * 1000, 2), "")
				Punto = "εcu=" + Format(Math.Round(.Epsilon_c, 5), "0.#####") + "  εt=" + Format(Math.Round(.Epsilon_s, 5), "0.#####")
				sPuntosLabelU_Nominal(cont_B) = IIf(iTheta_i = -90, Punto, "")
				sPuntosToolTipU_Nominal(cont_B) = Punto
			Next

			For iTheta_i As Integer = -89 To 0
				.Diagrama_Interaccion_Oblicua_Pu_Fijo(iTipoSeccion, iTheta_i, fPu / 1000, True)
				cont_B = cont_B + 1
				MnX = .MnX
				MnY = .MnY
				dPuntosU_Nominal(0, cont_B) = Format(Math.Round(MnX * 1000, 2), "")
				dPuntosU_Nominal(1, cont_B) = Format(Math.Round(-MnY * 1000, 2), "")
				Punto = "εcu=" + Format(Math.Round(.Epsilon_c, 5), "0.#####") + "  εt=" + Format(Math.Round(.Epsilon_s, 5), "0.#####")
				sPuntosLabelU_Nominal(cont_B) = ""
				sPuntosToolTipU_Nominal(cont_B) = Punto
			Next
		End With

		' Trims each design array to the filled count, cont_A + 1. For example, a cont_A of 360
		' gives 361 entries, so the form never sees the unused zero-filled slots.
		If cont_A <> -1 Then
			ReDim Preserve fCoeficientesResistencia(cont_A)
			ReDim Preserve dPuntos_Disenio(1, cont_A)
			ReDim Preserve sPuntosLabel_Disenio(cont_A)
			ReDim Preserve sPuntosToolTip_Disenio(cont_A)
		Else
			ReDim Preserve fCoeficientesResistencia(0)
			ReDim Preserve dPuntos_Disenio(1, 0)
			ReDim Preserve sPuntosLabel_Disenio(0)
			ReDim Preserve sPuntosToolTip_Disenio(0)
		End If
		' The nominal curve is trimmed the same way, to cont_B + 1 entries.
		ReDim Preserve dPuntosU_Nominal(1, cont_B)
		ReDim Preserve sPuntosLabelU_Nominal(cont_B)
		ReDim Preserve sPuntosToolTipU_Nominal(cont_B)

		' Every series must be assigned before ShowDialog, since the form reads these properties
		' while it is shown.
		frm.CoeficientesResistencia = fCoeficientesResistencia

		frm.Solicitaciones = sPuntos_Valor
		frm.LabelsSolicitaciones = sPuntos_Label

		frm.ResistenciasDiseño = dPuntos_Disenio
		frm.LabelsResistenciasDiseño = sPuntosLabel_Disenio
		frm.ToolTipsResistenciasDiseño = sPuntosToolTip_Disenio

		frm.ResistenciasDiseño2 = dPuntos_Disenio2
		frm.LabelsResistenciasDiseño2 = sPuntosLabel_Disenio2
		frm.ToolTipsResistenciasDiseño2 = sPuntosToolTip_Disenio2

		frm.ResistenciasNominales = dPuntosU_Nominal
		frm.LabelsResistenciasNominales = sPuntosLabelU_Nominal
		frm.ToolTipsResistenciasNominales = sPuntosToolTipU_Nominal

		frm.ResistenciasVerificacion = dPuntosVerificacion
		frm.LabelsResistenciasVerificacion = sPuntosVerificacionLabel

		frm.DiagramaPN = False
		frm.Titulo = "Diagrama de Interaccion Mx-My para Pu = " + Format(fPu, "0.##") + " kN"

		' ShowDialog blocks until the user closes the diagram. A form shown modally is not
		' disposed on close, so Dispose is called explicitly afterwards.
		frm.ShowDialog()
		frm.Dispose()
		frm = Nothing
	End Sub

	''' <summary>
	''' Menus_C runs first and is given the option number; Rectangular_C then sets the section type
	''' and the input fields.
	''' </summary>
	Private Sub picMenuC1_Click(sender As System.Object, e As System.EventArgs) Handles picMenuC1.Click
		Menus_C(1)
		Rectangular_C()
	End Sub

	Private Sub picMenuC2_Click(sender As System.Object, e As System.EventArgs) Handles picMenuC2.Click
		Menus_C(2)
		Circular_C()
	End Sub

	''' <summary>
	''' The section type is set first, then the three Ocultar calls clear the column tab, and only
	''' then are the rectangular controls made visible. Calling them in the reverse order would hide
	''' what was just shown.
	''' </summary>
	Private Sub Rectangular_C()
		miTipoSeccion_C = CON_C_RECTANGULAR

		OcultarDimensiones_C()
		OcultarSecciones_C()
		OcultarTodo_C()

		'Muestro las secciones
		picSeccionC1.Visible = True
		btnCalcular_C.Visible = True

		pnlDimensionesC.Visible = True
		pnlEsfuerzos_C.Visible = True

		'Columnas
		chkLosaZapata_C.Visible = True
		lblDPrimaS_C.Visible = True
		txtDPrimaS_C.Visible = True
		lblB_C.Visible = True
		txtB_C.Visible = True
		lblH_C.Visible = True
		txtH_C.Visible = True

		' The label and tooltips are reset here because Circular_C renames the same field to
		' diameter.
		lblH_C.Text = "h (m) ="
		Dim strToolTip As String = "Altura total de la sección transversal"
		ToolTip1.SetToolTip(lblH_C, strToolTip)
		ToolTip1.SetToolTip(txtH_C, strToolTip)
		strToolTip = "Ancho de la sección"
		ToolTip1.SetToolTip(lblB_C, strToolTip)
		ToolTip1.SetToolTip(txtB_C, strToolTip)

		strToolTip = "Área de la armadura longitudinal traccionada"
		ToolTip1.SetToolTip(lblAs_C, strToolTip)
		ToolTip1.SetToolTip(txtAs_C, strToolTip)
	End Sub

	''' <summary>
	''' txtH_C is reused as the diameter input. The slab/footing check box is hidden, and txtB_C and
	''' txtDPrimaS_C are not made visible.
	''' </summary>
	Private Sub Circular_C()

		miTipoSeccion_C = CON_C_CIRCULAR

		OcultarDimensiones_C()
		OcultarSecciones_C()
		OcultarTodo_C()

		'Muestro las secciones
		picSeccionC2.Visible = True
		btnCalcular_C.Visible = True

		pnlDimensionesC.Visible = True
		pnlEsfuerzos_C.Visible = True

		'Columnas
		chkLosaZapata_C.Visible = False
		lblH_C.Visible = True
		txtH_C.Visible = True

		lblH_C.Text = "D (m) ="
		Dim strToolTip As String = "Diámetro de la sección circular"
		ToolTip1.SetToolTip(lblH_C, strToolTip)
		ToolTip1.SetToolTip(txtH_C, strToolTip)

	End Sub

	Private Sub btnBorrarC_Click(sender As System.Object, e As System.EventArgs) Handles btnBorrar_C.Click
		BorrarEsfuerzos_C()
		' Bringing the paste hint to the front makes it cover the emptied grid.
		lblPegar_C.BringToFront()

		'SE OCULTAN LOS RESULTADOS SI FUERAN VISIBLES
		If mbOcultarResultados_C Then OcultarTodo_C()
	End Sub

	Private Sub btnAgregarC_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregar_C.Click
		dgvEsfuerzos_C.Rows.Add()

		'INCREMENTO EL NÚMERO DE LA NUEVA FILA
		If Val(dgvEsfuerzos_C.Rows(dgvEsfuerzos_C.RowCount - 2).Cells(0).Value) <> 0 Then
			dgvEsfuerzos_C.Rows(dgvEsfuerzos_C.RowCount - 1).Cells(0).Value = Val(dgvEsfuerzos_C.Rows(dgvEsfuerzos_C.RowCount - 2).Cells(0).Value) + 1
		End If

		'DEJO SELECCIONADA LA PRIMER CELDA EN LA NUEVA FILA
		dgvEsfuerzos_C.CurrentCell = dgvEsfuerzos_C(0, dgvEsfuerzos_C.RowCount - 1)

		' The paste hint goes behind the grid once there is a row to edit.
		lblPegar_C.SendToBack()

		'SE OCULTAN LOS RESULTADOS SI FUERAN VISIBLES
		If mbOcultarResultados_C Then OcultarTodo_C()
	End Sub

	Private Sub BtnQuitarC_Click(sender As System.Object, e As System.EventArgs) Handles btnQuitar_C.Click

		' At least one row is always kept. When only one row is left, the paste hint is shown
		' again.
		If dgvEsfuerzos_C.RowCount <> 1 Then
			'CUANDO HAY MÁS DE UNA FILA BORRO LA ÚLTIMA
			dgvEsfuerzos_C.Rows.RemoveAt(dgvEsfuerzos_C.RowCount - 1)
			'DEJO SELECCIONADA LA PRIMER CELDA EN LA ÚLTIMA FILA
			dgvEsfuerzos_C.CurrentCell = dgvEsfuerzos_C(0, dgvEsfuerzos_C.RowCount - 1)
			'PARA PODER VER EL LETRERO DE PEGAR
			If dgvEsfuerzos_C.RowCount = 1 Then lblPegar_C.BringToFront()
			'SE OCULTAN LOS RESULTADOS SI FUERAN VISIBLES
			If mbOcultarResultados_C Then OcultarTodo_C()
		End If
	End Sub

	'Dimensiones-----------------------------------------------------------------------

	Private Sub txtDPrimaS_C_Leave(sender As Object, e As System.EventArgs) Handles txtDPrimaS_C.Leave
		' Modified marks a user edit; assigning Text in the next line clears it, so leaving the
		' field again without typing does not hide the results. The "0.#0#" format forces two
		' decimals and allows up to three, so 0.3 shows as 0.30 and 0.3456 as 0.346.
		If txtDPrimaS_C.Modified AndAlso mbOcultarResultados_C Then OcultarTodo_C()
		txtDPrimaS_C.Text = Format(Val(txtDPrimaS_C.Text), "0.#0#")
	End Sub

	'Vigas----------------------------------------------------------------------

	'  F---------------------------------------------------------------------------
	Private Sub txtBw_F_Leave(sender As Object, e As System.EventArgs) Handles txtBw_F.Leave
		If txtBw_F.Modified AndAlso mbOcultarResultados_F Then OcultarTodo_F(True)
		txtBw_F.Text = Format(Val(txtBw_F.Text), "0.#0#")
	End Sub

	Private Sub txtDPrimaS_F_Leave(sender As Object, e As System.EventArgs) Handles txtDPrimaS_F.Leave
		' Unlike its neighbours, this field is reformatted only when it was edited. "0.#0##"
		' allows up to four decimals, so 0.0375 is kept as it is.
		If txtDPrimaS_F.Modified Then
			If mbOcultarResultados_F Then OcultarTodo_F(True)
			txtDPrimaS_F.Text = Format(Val(txtDPrimaS_F.Text), "0.#0##")
		End If
	End Sub

	Private Sub txtDPrima_F_Leave(sender As Object, e As System.EventArgs) Handles txtDPrima_F.Leave
		If txtDPrima_F.Modified Then
			If mbOcultarResultados_F Then OcultarTodo_F(True)
			txtDPrima_F.Text = Format(Val(txtDPrima_F.Text), "0.#0##")
			' When the section type is 4, a change to d' redraws the circular section so the
			' drawing matches the new value.
			If miTipoSeccion_F = 4 Then DibujaSeccionCircular_F()
		End If
	End Sub

	Private Sub txtH_F_Leave(sender As Object, e As System.EventArgs) Handles txtH_F.Leave
		If txtH_F.Modified Then
			If mbOcultarResultados_F Then OcultarTodo_F(True)
			txtH_F.Text = Format(Val(txtH_F.Text), "0.#0#")
			' h is also part of the circular drawing, so it triggers the same redraw.
			If miTipoSeccion_F = 4 Then DibujaSeccionCircular_F()
		End If
	End Sub

	Private Sub txtB_F_Leave(sender As Object, e As System.EventArgs) Handles txtB_F.Leave
		If txtB_F.Modified AndAlso mbOcultarResultados_F Then OcultarTodo_F(True)
		txtB_F.Text = Format(Val(txtB_F.Text), "0.#0#")
	End Sub

	Private Sub txtHf_F_Leave(sender As Object, e As System.EventArgs) Handles txtHf_F.Leave
		If txtHf_F.Modified AndAlso mbOcultarResultados_F Then OcultarTodo_F(True)
		txtHf_F.Text = Format(Val(txtHf_F.Text), "0.#0#")
	End Sub

	'  V---------------------------------------------------------------------------
	Private Sub txtBw_V_Leave(sender As Object, e As System.EventArgs) Handles txtBw_V.Leave
		If txtBw_V.Modified AndAlso mbOcultarResultados_V Then OcultarTodo_V(True)
		txtBw_V.Text = Format(Val(txtBw_V.Text), "0.#0#")
	End Sub

	Private Sub txtH_V_Leave(sender As Object, e As System.EventArgs) Handles txtH_V.Leave
		If txtH_V.Modified AndAlso mbOcultarResultados_V Then OcultarTodo_V(True)
		txtH_V.Text = Format(Val(txtH_V.Text), "0.#0#")
	End Sub


	Private Sub txtDPrima_V_Leave(sender As Object, e As System.EventArgs) Handles txtDPrima_V.Leave
		If txtDPrima_V.Modified AndAlso mbOcultarResultados_V Then OcultarTodo_V(True)
		txtDPrima_V.Text = Format(Val(txtDPrima_V.Text), "0.#0##")
	End Sub

	Private Sub txtB_V_Leave(sender As Object, e As System.EventArgs) Handles txtB_V.Leave
		If txtB_V.Modified AndAlso mbOcultarResultados_V Then OcultarTodo_V(True)
		txtB_V.Text = Format(Val(txtB_V.Text), "0.#0#")
	End Sub

	Private Sub txtHf_V_Leave(sender As Object, e As System.EventArgs) Handles txtHf_V.Leave
		If txtHf_V.Modified AndAlso mbOcultarResultados_V Then OcultarTodo_V(True)
		txtHf_V.Text = Format(Val(txtHf_V.Text), "0.#0#")
	End Sub

	'COLUMNAS-----------------------------------------------------
	Private Sub txtBw_C_Leave(sender As Object, e As System.EventArgs) Handles txtB_C.Leave
		If txtB_C.Modified AndAlso mbOcultarResultados_C Then OcultarTodo_C()
		txtB_C.Text = Format(Val(txtB_C.Text), "0.#0#")
	End Sub

	Private Sub txtH_C_Leave(sender As Object, e As System.EventArgs) Handles txtH_C.Leave
		If txtH_C.Modified AndAlso mbOcultarResultados_C Then OcultarTodo_C()
		txtH_C.Text = Format(Val(txtH_C.Text), "0.#0#")
	End Sub

	Private Sub chkLosaZapata_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkLosaZapata_C.CheckedChanged
		' Ticking or clearing the box changes the column input, so shown column results are
		' hidden.
		If mbOcultarResultados_C Then OcultarTodo_C()
	End Sub

	'-----------------------------------------------------------------
	Private Sub txtFc_Leave(sender As System.Object, e As System.EventArgs) Handles txtFc.Leave
		' An empty or non-numeric f'c fails IsNumeric, and any value below 1 is rejected. Focus
		' returns to the field and the field is cleared, so leaving it empty again repeats the
		' message.
		If Not IsNumeric(txtFc.Text) OrElse Val(txtFc.Text) < 1 Then
			MsgBox("Valor incorrecto de f'c, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
			txtFc.Focus()
			txtFc.Clear()
		Else
			' f'c is shared by every tab, so a valid change hides the results of all five tabs.
			If mbOcultarResultados_F Then OcultarTodo_F(True)
			If mbOcultarResultados_V Then OcultarTodo_V(True)
			If mbOcultarResultados_C Then OcultarTodo_C()
			If mbOcultarResultados_O Then OcultarTodo_O()
			If mbOcultarResultados_P Then OcultarTodo_P()
		End If
	End Sub

	Private Sub txtFy_Leave(sender As System.Object, e As System.EventArgs) Handles txtFy.Leave
		' A valid fy is numeric and lies between 10 and 500 inclusive. For example, 420 is
		' accepted, 5 fails the first test, and 520 fails the second test with the art. 9.4
		' message.
		If Not IsNumeric(txtFy.Text) OrElse Val(txtFy.Text) < 10 Then
			MsgBox("Valor incorrecto de fy, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
			txtFy.Focus()
			txtFy.Clear()

		ElseIf Val(txtFy.Text) > 500 Then
			MsgBox("El valor máximo de fy es de 500 MPa, según el art. 9.4. Ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
			txtFy.Focus()
			txtFy.Clear()

		Else
			If mbOcultarResultados_F Then OcultarTodo_F(True)
			If mbOcultarResultados_V Then OcultarTodo_V(True)
			If mbOcultarResultados_C Then OcultarTodo_C()
			If mbOcultarResultados_O Then OcultarTodo_O()
			If mbOcultarResultados_P Then OcultarTodo_P()
		End If
	End Sub

	Private Sub txtDiamNominal_Leave(sender As System.Object, e As System.EventArgs) Handles txtDiamNominal.Leave
		' The aggregate size must be above 2 and no more than 53. An empty field reads as 0
		' through Val, so it is rejected and the prompt returns until a value in range is entered.
		If Val(txtDiamNominal.Text) <= 2 OrElse Val(txtDiamNominal.Text) > 53 Then
			MsgBox("Revise el diámetro nominal máximo  del agregado grueso.", MsgBoxStyle.Information, "Atención")
			txtDiamNominal.Focus()
			txtDiamNominal.Clear()
		Else
			' A valid aggregate size also hides the results of all five tabs, like the material
			' inputs above.
			If mbOcultarResultados_F Then OcultarTodo_F(True)
			If mbOcultarResultados_V Then OcultarTodo_V(True)
			If mbOcultarResultados_C Then OcultarTodo_C()
			If mbOcultarResultados_O Then OcultarTodo_O()
			If mbOcultarResultados_P Then OcultarTodo_P()
		End If
	End Sub

End Class
