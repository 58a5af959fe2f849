' Holds form event handlers for two kinds of input. The first kind edits the shear load and
' reinforcement grids and clears two other load grids. The second kind validates beam-slab flexure
' inputs, computes the effective flange width and switches the layout for a structural slab.
' Almost every input change first calls OcultarTodo_V(True) or OcultarTodo_F(True) when
' mbOcultarResultados_V or mbOcultarResultados_F is set, so results from earlier inputs are
' hidden. The paste label of a grid is brought to the front whenever that grid is left with a
' single row, and it is sent to the back when a reinforcement row is added.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Corte"

#Region "Manejo de Grilla de Esfuerzos y Armaduras"

    ''' <summary>
    ''' Removes the last row only while more than one row exists, so the grid always keeps at least
    ''' one row.
    ''' </summary>
    Private Sub btnQuitar_V_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnQuitar_V.Click
        If dgvEsfuerzos_V.RowCount <> 1 Then
            dgvEsfuerzos_V.Rows.RemoveAt(dgvEsfuerzos_V.RowCount - 1)
            ' After the removal, RowCount - 1 is the new last row, so the current cell is moved
            ' there to keep the selection inside the grid.
            dgvEsfuerzos_V.CurrentCell = dgvEsfuerzos_V.Item(0, dgvEsfuerzos_V.RowCount - 1)
            If dgvEsfuerzos_V.RowCount = 1 Then
                lblPegar_V.BringToFront()
            End If
            If mbOcultarResultados_V Then
                OcultarTodo_V(True)
            End If
        End If
    End Sub

    Private Sub btnBorrar_V_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBorrar_V.Click
        BorrarEsfuerzos_V()
        lblPegar_V.BringToFront()
        If mbOcultarResultados_V Then
            OcultarTodo_V(True)
        End If
    End Sub

    Private Sub BorrarEsfuerzos_V()
        ' Removing at RowCount - 2 deletes the second-to-last row each pass, so the original last
        ' row survives; with 4 rows it removes indexes 2, 1 and 0, and the old row 3 becomes row
        ' 0.
        While dgvEsfuerzos_V.RowCount <> 1
            dgvEsfuerzos_V.Rows.RemoveAt(dgvEsfuerzos_V.RowCount - 2)
        End While
        ' The surviving row is reset to number 1 with blank values, whatever it held before.
        dgvEsfuerzos_V.Rows(0).Cells(0).Value = 1
        dgvEsfuerzos_V.Rows(0).Cells(1).Value = ""
        dgvEsfuerzos_V.Rows(0).Cells(2).Value = ""
        dgvEsfuerzos_V.Rows(0).Cells(3).Value = ""
    End Sub

    ''' <summary>
    ''' After Add, RowCount is at least 2, so RowCount - 2 is the row above the new one.
    ''' </summary>
    Private Sub btnAgregar_A_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregar_A.Click
        dgvArmaduras_V.Rows.Add()
        ' Val gives 0 for blank or non-numeric text, so numbering continues only from a numeric
        ' predecessor; a previous number of 3 makes the new row 4, and a blank leaves the new row
        ' unnumbered.
        If Val(dgvArmaduras_V.Rows(dgvArmaduras_V.RowCount - 2).Cells(0).Value) <> 0 Then
            dgvArmaduras_V.Rows(dgvArmaduras_V.RowCount - 1).Cells(0).Value = Val(dgvArmaduras_V.Rows(dgvArmaduras_V.RowCount - 2).Cells(0).Value) + 1
        End If
        dgvArmaduras_V.CurrentCell = dgvArmaduras_V.Item(0, dgvArmaduras_V.RowCount - 1)
        lblPegar_A.SendToBack()
        If mbOcultarResultados_V Then
            OcultarTodo_V(True)
        End If
    End Sub

    Private Sub btnQuitarArmad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnQuitar_A.Click
        If dgvArmaduras_V.RowCount <> 1 Then
            dgvArmaduras_V.Rows.RemoveAt(dgvArmaduras_V.RowCount - 1)
            dgvArmaduras_V.CurrentCell = dgvArmaduras_V.Item(0, dgvArmaduras_V.RowCount - 1)
        End If
        ' This check sits outside the removal branch, so the paste label is also raised when a
        ' click finds only one row.
        If dgvArmaduras_V.RowCount = 1 Then
            lblPegar_A.BringToFront()
        End If
        If mbOcultarResultados_V Then
            OcultarTodo_V(True)
        End If
    End Sub

    Private Sub btnBorrarArmad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBorrar_A.Click
        BorrarEsfuerzosArmad()
        lblPegar_A.BringToFront()
        If mbOcultarResultados_V Then
            OcultarTodo_V(True)
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as BorrarEsfuerzos_V, but resets only three cells in the reinforcement
    ''' grid.
    ''' </summary>
    Private Sub BorrarEsfuerzosArmad()
        While dgvArmaduras_V.RowCount <> 1
            dgvArmaduras_V.Rows.RemoveAt(dgvArmaduras_V.RowCount - 2)
        End While
        dgvArmaduras_V.Rows(0).Cells(0).Value = 1
        dgvArmaduras_V.Rows(0).Cells(1).Value = ""
        dgvArmaduras_V.Rows(0).Cells(2).Value = ""
    End Sub

#Region "Borrar desde el Menu Contextual"

    ''' <summary>
    ''' Works the same way as BorrarEsfuerzos_V for dgvEsfuerzos_C, resetting three cells.
    ''' </summary>
    Private Sub BorrarEsfuerzos_C()
        While dgvEsfuerzos_C.RowCount <> 1
            dgvEsfuerzos_C.Rows.RemoveAt(dgvEsfuerzos_C.RowCount - 2)
        End While
        dgvEsfuerzos_C.Rows(0).Cells(0).Value = 1
        dgvEsfuerzos_C.Rows(0).Cells(1).Value = ""
        dgvEsfuerzos_C.Rows(0).Cells(2).Value = ""
    End Sub

    ''' <summary>
    ''' Works the same way for dgvEsfuerzos_O, resetting four cells.
    ''' </summary>
    Private Sub BorrarEsfuerzos_O()
        While dgvEsfuerzos_O.RowCount <> 1
            dgvEsfuerzos_O.Rows.RemoveAt(dgvEsfuerzos_O.RowCount - 2)
        End While
        dgvEsfuerzos_O.Rows(0).Cells(0).Value = 1
        dgvEsfuerzos_O.Rows(0).Cells(1).Value = ""
        dgvEsfuerzos_O.Rows(0).Cells(2).Value = ""
        dgvEsfuerzos_O.Rows(0).Cells(3).Value = ""
    End Sub

#End Region

#End Region

#End Region

#Region "Flexion de viga Placa"

    ''' <summary>
    ''' All three beam-type radio handlers hide stale flexure results first, and they refresh
    ''' control visibility only while mbProcesar is set.
    ''' </summary>
    Private Sub radVigaAislada_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radVigaAislada.CheckedChanged
        If mbOcultarResultados_F Then
            OcultarTodo_F(True)
        End If
        If mbProcesar Then
            VigaPlacaVisibilidad()
        End If
    End Sub

    Private Sub radVigaL_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radVigaL.CheckedChanged
        If mbOcultarResultados_F Then
            OcultarTodo_F(True)
        End If
        If mbProcesar Then
            VigaPlacaVisibilidad()
        End If
    End Sub

    Private Sub radVigaT_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radVigaT.CheckedChanged
        If mbOcultarResultados_F Then
            OcultarTodo_F(True)
        End If
        If mbProcesar Then
            VigaPlacaVisibilidad()
        End If
    End Sub

    Private Sub btnCalcularB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCalcular_B.Click
        If mbOcultarResultados_F Then
            OcultarTodo_F(True)
        End If
        If VigaPlacaChequear() Then
            Dim B As Single
            B = VigaPlacaCalculoBEf()
            ' VigaPlacaCalculoBEf already rounds the value; the "0.##" format drops trailing
            ' zeros, so 1.50 is shown as "1.5".
            txtB_F.Text = Format(Math.Round(B, 2), "0.##")
        End If
    End Sub

    ''' <summary>
    ''' Fields are checked in order, and the first bad one gets a message and focus. Val turns blank
    ''' or non-numeric text into 0, so such text fails the "&lt;= 0" checks. When neither T nor L is
    ''' selected, only web width and flange thickness are checked.
    ''' </summary>
    Private Function VigaPlacaChequear() As Boolean
        If Val(txtBw_F.Text) <= 0 Then
            MsgBox("Valor incorrecto del ancho del alma.", MsgBoxStyle.Critical, "Atención")
            txtBw_F.Focus()
            Return False
        End If
        If Val(txtHf_F.Text) <= 0 Then
            MsgBox("Valor incorrecto del espesor del ala.", MsgBoxStyle.Critical, "Atención")
            txtHf_F.Focus()
            Return False
        End If
        If radVigaT.Checked Then
            If Val(txtLuzViga.Text) <= 0 Then
                MsgBox("Valor incorrecto en la luz de la viga.", MsgBoxStyle.Critical, "Atención")
                txtLuzViga.Focus()
                Return False
            End If
            If Val(txtDistIzq.Text) <= 0 Then
                MsgBox("Valor incorrecto en la distancia libre 1.", MsgBoxStyle.Critical, "Atención")
                txtDistIzq.Focus()
                Return False
            End If
            If Val(txtDistDer.Text) <= 0 Then
                MsgBox("Valor incorrecto en la distancia libre 2.", MsgBoxStyle.Critical, "Atención")
                txtDistDer.Focus()
                Return False
            End If
        ElseIf radVigaL.Checked Then
            If Val(txtLuzViga.Text) <= 0 Then
                MsgBox("Valor incorrecto en la luz de la viga.", MsgBoxStyle.Critical, "Atención")
                txtLuzViga.Focus()
                Return False
            End If
            If Val(txtDistIzq.Text) <= 0 Then
                MsgBox("Valor incorrecto en la distancia libre.", MsgBoxStyle.Critical, "Atención")
                txtDistIzq.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' The width is the smallest of three limits. For T: span/4, bw + 16·hf, and bw plus half of
    ''' each clear distance. With span 8, bw 0.3 and hf 0.1, that gives 2.0, then 1.9, and with
    ''' clear distances 1.0 and 1.2 it gives 1.4. For L: bw + span/12, bw + 6·hf, and bw + half the
    ''' clear distance. With bw 0.3, span 6, hf 0.1 and a distance 0.6, that gives 0.8, not 0.9,
    ''' then 0.6.
    ''' </summary>
    Private Function VigaPlacaCalculoBEf() As Single
        Dim B As Single
        If radVigaT.Checked Then
            B = Val(txtLuzViga.Text) / 4
            If B > (Val(txtBw_F.Text) + 16 * Val(txtHf_F.Text)) Then
                B = Val(txtBw_F.Text) + 16 * Val(txtHf_F.Text)
            End If
            If B > (Val(txtBw_F.Text) + Val(txtDistIzq.Text) / 2 + Val(txtDistDer.Text) / 2) Then
                B = Val(txtBw_F.Text) + Val(txtDistIzq.Text) / 2 + Val(txtDistDer.Text) / 2
            End If
        ElseIf radVigaL.Checked Then
            B = Val(txtBw_F.Text) + Val(txtLuzViga.Text) / 12
            If B > (Val(txtBw_F.Text) + 6 * Val(txtHf_F.Text)) Then
                B = Val(txtBw_F.Text) + 6 * Val(txtHf_F.Text)
            End If
            If B > (Val(txtBw_F.Text) + Val(txtDistIzq.Text) / 2) Then
                B = Val(txtBw_F.Text) + Val(txtDistIzq.Text) / 2
            End If
        End If
        Return (Math.Round(B, 2))
    End Function

#End Region

    Private Sub chkLosaEstructural_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkLosaEstructural_F.CheckedChanged
        ' The layout is switched before stale results are hidden.
        LosaEstructural_F()
        If mbOcultarResultados_F Then
            OcultarTodo_F(True)
        End If
    End Sub

    ''' <summary>
    ''' Checked mode swaps the section picture, hides the d' input, and fixes the web width at 1.00
    ''' with its box disabled. The same cover tooltip text is set on both the label and the combo
    ''' box in each branch.
    ''' </summary>
    Private Sub LosaEstructural_F()
        Dim Recub As String
        If chkLosaEstructural_F.Checked Then
            picSeccion1A_F.Visible = False
            picSeccion1B_F.Visible = True
            lblDPrima_F.Visible = False
            txtDPrima_F.Visible = False
            txtBw_F.Text = "1.00"
            txtBw_F.Enabled = False
            Recub = "Recubrimiento geométrico, distancia desde el borde del elemento hasta la cara externa de la primera armadura (el cambio de este valor no afecta el dimensionamiento)"
            ToolTip1.SetToolTip(lblRecubrimiento, Recub)
            ToolTip1.SetToolTip(cboRecubrimientoF, Recub)
        Else
            picSeccion1A_F.Visible = True
            picSeccion1B_F.Visible = False
            lblDPrima_F.Visible = True
            txtDPrima_F.Visible = True
            ' Unchecking re-enables the web width box but leaves its text as it was, so a 1.00 set
            ' in slab mode stays until the user edits it.
            txtBw_F.Enabled = True
            Recub = "Recubrimiento geométrico, distancia desde el borde del elemento hasta la cara externa del estribo (el cambio de este valor no afecta el dimensionamiento)"
            ToolTip1.SetToolTip(lblRecubrimiento, Recub)
            ToolTip1.SetToolTip(cboRecubrimientoF, Recub)
        End If
    End Sub

End Class
