''' <summary>
''' Tests the verification tab. Each fact picks the first section through its menu handler, fills
''' reinforcement levels and a load state, runs the calculate handler, and checks the shown
''' coefficient and verdict or a collected message.
''' </summary>
Public Class VerificacionTests

    <Fact>
    Public Sub ColumnaRectangularConAreaEfectivaReducidaVerificaConLaSeccionReducida()
        Using frm As New frmPrincipal
            frm.Show()
            Invocar(frm, "picMenu1_V_Click", frm.picMenu_V1, EventArgs.Empty)
            frm.txtFc.Text = "20"
            frm.txtFy.Text = "420"
            frm.radColumna_V.Checked = True
            frm.txtBw_V.Text = "0.40"
            frm.txtH_V.Text = "0.60"
            ' Two levels of 8 at 0.05 and 0.55 in a 0.40 × 0.60 column under loads 300 and 200
            ' must give coefficient 0.90 and a section that does not verify.
            frm.dgvArmaduras_V.RowCount = 2
            frm.dgvArmaduras_V.Rows(0).SetValues("1", "0.05", "8")
            frm.dgvArmaduras_V.Rows(1).SetValues("2", "0.55", "8")
            frm.dgvEsfuerzos_V.Rows(0).SetValues("1", "300", "200")
            Responder(Nothing, Sub() Invocar(frm, "btnCalcular_V_Click", frm.btnCalcular_V, EventArgs.Empty))
            Assert.Equal("0.90", frm.txtCoef_V.Text)
            Assert.Equal("La sección no verifica", frm.lblMensajeV.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NivelDeArmaduraSinPosicionMuestraElMensaje()
        Using frm As New frmPrincipal
            frm.Show()
            Invocar(frm, "picMenu1_V_Click", frm.picMenu_V1, EventArgs.Empty)
            ' The level row's first cell is left empty while the others hold values, so
            ' calculating must answer with a message about that level's position.
            frm.dgvArmaduras_V.Rows(0).SetValues(Nothing, "0.05", "8")
            frm.dgvEsfuerzos_V.Rows(0).SetValues("1", "300", "200")
            Dim lTextos = Responder(Nothing, Sub() Invocar(frm, "btnCalcular_V_Click", frm.btnCalcular_V, EventArgs.Empty))
            Assert.Contains(lTextos, Function(s) s.Contains("posición del nivel de armadura"))
        End Using
    End Sub

End Class
