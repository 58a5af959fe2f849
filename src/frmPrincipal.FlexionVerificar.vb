' Moves a flexure design from the _F tab into the _V verification tab and runs that check. It also
' handles the interaction-diagram button and the concrete-deduction checkbox. The verify handler
' copies the section dimensions and the load table. It then rebuilds the reinforcement table layer
' by layer from bar counts, diameters, cover and spacing held in form fields, sets the beam or
' column option, calls btnCalcular_V_Click and switches to tab index 2. Those form fields must
' already hold the _F design when the button is pressed, since nothing here recomputes them.
Partial Public Class frmPrincipal
   Inherits System.Windows.Forms.Form


   Private Sub btnVerificar_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerificar_F.Click
      ' The warning appears only for section types 0 and 1 when there is at least one top layer.
      ' The limit quoted is 0.005 if optEt5 is checked and 0.004 otherwise.
      If (miTipoSeccion_F = 0 _
       OrElse miTipoSeccion_F = 1) Then
         If (miCantidadCapasSuperior > 0) Then
            MsgBox("En la verificación de la sección no se limitará el valor de la elongación de la armadura traccionada al valor de " & IIf(optEt5.Checked, "0.005", "0.004") & "." & vbNewLine & _
                   "El usuario deberá tomar la decisión de aceptar o no valores menores a este límite.", MsgBoxStyle.Information, "Atención")
         End If
      End If

      ' The label stays visible through the copy and the call to btnCalcular_V_Click and is hidden
      ' again only after both finish.
      lblCalculando_F.Visible = True

      Dim A As Integer
      Select Case miTipoSeccion_F
         Case 0, 2
            ' Switches the _V tab to its first section layout before any fields are filled, so the
            ' copied values land in the matching inputs.
            Call Me.picMenu1_V_Click(Me, System.EventArgs.Empty)
            txtBw_V.Text = txtBw_F.Text
            txtH_V.Text = txtH_F.Text

            ' The target grid is sized first so that Rows.Item(A) exists for every source row.
            ' Column 0 is copied as text, while columns 1 and 2 pass through Val, so text that is
            ' not numeric becomes 0.
            dgvEsfuerzos_V.RowCount = dgvEsfuerzos_F.RowCount
            For A = 0 To dgvEsfuerzos_F.RowCount - 1
               dgvEsfuerzos_V.Rows.Item(A).Cells(0).Value = dgvEsfuerzos_F.Rows.Item(A).Cells(0).Value.ToString()
               dgvEsfuerzos_V.Rows.Item(A).Cells(1).Value = Val(dgvEsfuerzos_F.Rows.Item(A).Cells(1).Value)
               dgvEsfuerzos_V.Rows.Item(A).Cells(2).Value = Val(dgvEsfuerzos_F.Rows.Item(A).Cells(2).Value)
            Next A
            lblPegar_V.SendToBack()

            ' The grid is cleared and rebuilt in row order: bottom layers first, then top layers.
            ' Column 0 is the 1-based row number taken from RowCount after each append.
            dgvArmaduras_V.RowCount = 0
            For A = 1 To miCantidadCapasInferior
               With dgvArmaduras_V
                  .RowCount += 1
                  .Rows(.RowCount - 1).Cells(0).Value = dgvArmaduras_V.RowCount
                  ' Gives the distance from the bottom face to a bottom layer's bar centres: cover
                  ' plus stirrup diameter plus half a bar, plus one bar diameter and the minimum
                  ' spacing for each earlier layer. With cover 2.5, stirrup 0.8 and bar 1.6
                  ' (spacing 2.5), layer 1 is at 4.1 and layer 2 at 8.2.
                  .Rows(.RowCount - 1).Cells(1).Value = Format(Math.Round(mfRecubrimientoF + mfDiametroEstriboF + 0.5 * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores) + (A - 1) * (mfSeparacionMinimaBarrasDistintaCapa + mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)), 3), "0.#0#")
                  ' Only the last layer can hold fewer than the per-layer maximum. With 7 bars and
                  ' a maximum of 3, 7 Mod 3 = 1 gives one bar's area. With 6 bars, 6 Mod 3 = 0
                  ' gives a full layer. When the count equals the maximum, the Else branch also
                  ' gives a full layer.
                  If A = miCantidadCapasInferior AndAlso miCantidadBarrasInferiores <> miCantidadMaximaCapaInferior Then
                     If miCantidadBarrasInferiores Mod miCantidadMaximaCapaInferior = 0 Then
                        .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round(miCantidadMaximaCapaInferior * mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) * CON_M2_A_CM2, 3), "0.#0#")
                     Else
                        .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round((miCantidadBarrasInferiores Mod miCantidadMaximaCapaInferior) * mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) * CON_M2_A_CM2, 3), "0.#0#")
                     End If
                  Else
                     .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round(miCantidadMaximaCapaInferior * mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) * CON_M2_A_CM2, 3), "0.#0#")
                  End If
               End With
            Next A

            ' Looping downward keeps the rows in order of rising height: the innermost top layer
            ' is added first and the outermost last. The partial-layer check therefore applies to
            ' the first top row written.
            For A = miCantidadCapasSuperior To 1 Step -1
               With dgvArmaduras_V
                  .RowCount += 1
                  .Rows(.RowCount - 1).Cells(0).Value = dgvArmaduras_V.RowCount
                  ' Mirrors the bottom formula measured down from mf_H. With mf_H = 50 and the
                  ' example values above, layer 1 sits at 45.9. The 0.0001 is added just before
                  ' rounding to three decimals.
                  .Rows(.RowCount - 1).Cells(1).Value = Format(Math.Round(mf_H - mfRecubrimientoF - mfDiametroEstriboF - 0.5 * mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores) - (A - 1) * (mfSeparacionMinimaBarrasDistintaCapa + mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores)) + 0.0001, 3), "0.#0#")
                  If A = miCantidadCapasSuperior AndAlso miCantidadBarrasSuperiores <> miCantidadMaximaCapaSuperior Then
                     If miCantidadBarrasSuperiores Mod miCantidadMaximaCapaSuperior = 0 Then
                        .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round(miCantidadMaximaCapaSuperior * mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores) * CON_M2_A_CM2, 3), "0.#0#")
                     Else
                        .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round((miCantidadBarrasSuperiores Mod miCantidadMaximaCapaSuperior) * mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores) * CON_M2_A_CM2, 3), "0.#0#")
                     End If
                  Else
                     .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round(miCantidadMaximaCapaSuperior * mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores) * CON_M2_A_CM2, 3), "0.#0#")
                  End If
               End With
            Next A
            lblPegar_A.SendToBack()

            ' Type 0 always becomes a beam. Type 2 follows radColumna_F.
            If miTipoSeccion_F = 0 Then
               radViga_V.Checked = True
            Else
               If radColumna_F.Checked Then
                  radColumna_V.Checked = True
               Else
                  radViga_V.Checked = True
               End If
            End If

         Case 1
            ' Section type 1 opens the second layout and, besides Bw and H, also copies B and Hf.
            Call Me.picMenu2_V_Click(Me, System.EventArgs.Empty)
            txtBw_V.Text = txtBw_F.Text
            txtH_V.Text = txtH_F.Text
            txtB_V.Text = txtB_F.Text
            txtHf_V.Text = txtHf_F.Text

            dgvEsfuerzos_V.RowCount = dgvEsfuerzos_F.RowCount
            For A = 0 To dgvEsfuerzos_F.RowCount - 1
               dgvEsfuerzos_V.Rows.Item(A).Cells(0).Value = dgvEsfuerzos_F.Rows.Item(A).Cells(0).Value.ToString()
               dgvEsfuerzos_V.Rows.Item(A).Cells(1).Value = Val(dgvEsfuerzos_F.Rows.Item(A).Cells(1).Value)
               ' Unlike the type 0/2 branch, column 2 is stored as an absolute value, so negative
               ' entries reach the check as positive.
               dgvEsfuerzos_V.Rows.Item(A).Cells(2).Value = Math.Abs(Val(dgvEsfuerzos_F.Rows.Item(A).Cells(2).Value))
            Next A
            lblPegar_V.SendToBack()

            dgvArmaduras_V.RowCount = 0
            For A = 1 To miCantidadCapasInferior
               With dgvArmaduras_V
                  .RowCount += 1
                  .Rows(.RowCount - 1).Cells(0).Value = dgvArmaduras_V.RowCount
                  .Rows(.RowCount - 1).Cells(1).Value = Format(Math.Round(mfRecubrimientoF + mfDiametroEstriboF + 0.5 * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores) + (A - 1) * (mfSeparacionMinimaBarrasDistintaCapa + mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)), 3), "0.#0#")
                  If A = miCantidadCapasInferior AndAlso miCantidadBarrasInferiores <> miCantidadMaximaCapaInferior Then
                     If miCantidadBarrasInferiores Mod miCantidadMaximaCapaInferior = 0 Then
                        .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round(miCantidadMaximaCapaInferior * mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) * CON_M2_A_CM2, 3), "0.#0#")
                     Else
                        .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round((miCantidadBarrasInferiores Mod miCantidadMaximaCapaInferior) * mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) * CON_M2_A_CM2, 3), "0.#0#")
                     End If
                  Else
                     .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round(miCantidadMaximaCapaInferior * mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) * CON_M2_A_CM2, 3), "0.#0#")
                  End If
               End With
            Next A

            ' Here the top loop runs upward, so rows go from the outermost layer inward. The
            ' partial-layer area lands on the last row added, not the first.
            For A = 1 To miCantidadCapasSuperior
               With dgvArmaduras_V
                  .RowCount += 1
                  .Rows(.RowCount - 1).Cells(0).Value = dgvArmaduras_V.RowCount
                  .Rows(.RowCount - 1).Cells(1).Value = Format(Math.Round(mf_H - mfRecubrimientoF - mfDiametroEstriboF - 0.5 * mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores) - (A - 1) * (mfSeparacionMinimaBarrasDistintaCapa + mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores)) + 0.0001, 3), "0.#0#")
                  If A = miCantidadCapasSuperior AndAlso miCantidadBarrasSuperiores <> miCantidadMaximaCapaSuperior Then
                     If miCantidadBarrasSuperiores Mod miCantidadMaximaCapaSuperior = 0 Then
                        .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round(miCantidadMaximaCapaSuperior * mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores) * CON_M2_A_CM2, 3), "0.#0#")
                     Else
                        .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round((miCantidadBarrasSuperiores Mod miCantidadMaximaCapaSuperior) * mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores) * CON_M2_A_CM2, 3), "0.#0#")
                     End If
                  Else
                     .Rows(.RowCount - 1).Cells(2).Value = Format(Math.Round(miCantidadMaximaCapaSuperior * mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores) * CON_M2_A_CM2, 3), "0.#0#")
                  End If
               End With
            Next A
            lblPegar_A.SendToBack()

         ' Types 3 and 4 copy nothing. The calculation below still runs on whatever the _V tab
         ' already holds.
         Case 3
         Case 4
      End Select

      ' Runs regardless of section type, after all inputs are in place, and before the
      ' verification tab is shown.
      Call btnCalcular_V_Click(Me, System.EventArgs.Empty)

      lblCalculando_F.Visible = False
      tabPrincipal.SelectTab(2)
   End Sub

   Private Sub btnDiagramaInteraccion_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiagramaInteraccion_F.Click
      ' Passes the current flexure section type with 0 as the second argument.
      Call DiagramaInteraccion(miTipoSeccion_F, 0)
   End Sub

   ''' <summary>
   ''' The checkbox affects results on every tab. Each tab whose hide flag is set has its results
   ''' cleared, with the _F and _V tabs called with True.
   ''' </summary>
   Private Sub chkDescuentaHormigon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDescuentaHormigon.CheckedChanged
      If mbOcultarResultados_F Then
         Call OcultarTodo_F(True)
      End If
      If mbOcultarResultados_V Then
         Call OcultarTodo_V(True)
      End If
      If mbOcultarResultados_O Then
         Call OcultarTodo_O()
      End If
      If mbOcultarResultados_P Then
         Call OcultarTodo_P()
      End If
   End Sub

End Class
