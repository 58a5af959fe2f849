''' <summary>
''' Drives the shear tab of frmPrincipal by calling its private handlers through Invocar, filling
''' the section fields and the force grid, whose second cell is Vu. It then reads the result labels,
''' pictures and stirrup combos. Calculations that may open a message run inside Responder, which
''' closes each modal window and returns its texts for the asserts.
''' </summary>
Public Class CorteTests

    <Fact>
    Public Sub CalculoSinArmaduraNecesariaTrasUnoConEstribosEscasosMuestraQueVerifica()
        Using frm As New frmPrincipal
            frm.Show()
            frm.tabPrincipal.SelectedTab = frm.tabCorte
            Invocar(frm, "picMenuC1_Click", frm.picMenuC1, EventArgs.Empty)
            frm.chkZonasSinArmar_C.Checked = True
            frm.chkProcedimientoDetallado_C.Checked = False
            frm.txtB_C.Text = "0.20"
            frm.txtH_C.Text = "0.50"
            frm.txtDPrimaS_C.Text = "0.04"
            frm.dgvEsfuerzos_C.Rows(0).SetValues("1", "200")
            Invocar(frm, "btnCalcularC_Click", frm.btnCalcular_C, EventArgs.Empty)
            ' These stirrups are picked by hand after the calculation. The assert expects 6 @ 10
            ' not to verify for Vu 200, and it uses lblEstribosAreaMensaje as its failure message.
            frm.cboEstribosSeparacion.SelectedItem = "10"
            frm.cboEstriboDiametroC.SelectedItem = "6"
            Assert.True(frm.picNotOK_C.Visible, frm.lblEstribosAreaMensaje.Text)

            ' A recalculation with Vu 20 must clear the not-verified state left by that manual
            ' choice, hiding picNotOK_C and showing picOK_C.
            frm.dgvEsfuerzos_C.Rows(0).SetValues("1", "20")
            Invocar(frm, "btnCalcularC_Click", frm.btnCalcular_C, EventArgs.Empty)
            Assert.Contains("No es necesaria armadura", frm.lblMensajeCorteResistencia.Text)
            Assert.Equal("ΦVn >= Vu", frm.lblCorteMensajeFinal.Text)
            Assert.True(frm.picOK_C.Visible)
            Assert.False(frm.picNotOK_C.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SeccionCircularCalculaConElAnchoOcultoEnCero()
        Using frm As New frmPrincipal
            frm.Show()
            frm.tabPrincipal.SelectedTab = frm.tabCorte
            Invocar(frm, "picMenuC1_Click", frm.picMenuC1, EventArgs.Empty)
            ' b and d's are zeroed while the first section is shown, then picMenuC2 switches the
            ' section with those zeros kept. The calculation must open no modal window, as
            ' Assert.Empty checks, and must show one of the two result pictures.
            frm.txtB_C.Text = "0"
            frm.txtDPrimaS_C.Text = "0"
            Invocar(frm, "picMenuC2_Click", frm.picMenuC2, EventArgs.Empty)
            frm.chkProcedimientoDetallado_C.Checked = False
            frm.txtH_C.Text = "0.40"
            frm.dgvEsfuerzos_C.Rows(0).SetValues("1", "100")
            Assert.Empty(Responder(Nothing, Sub() Invocar(frm, "btnCalcularC_Click", frm.btnCalcular_C, EventArgs.Empty)))
            Assert.True(frm.picOK_C.Visible OrElse frm.picNotOK_C.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub EstriboMenorSoloSiSuSeparacionNoExcedeLaMaximaNiBajaDeLaMinima()
        Using frm As New frmPrincipal
            frm.Show()
            frm.tabPrincipal.SelectedTab = frm.tabCorte
            Invocar(frm, "picMenuC1_Click", frm.picMenuC1, EventArgs.Empty)
            frm.chkProcedimientoDetallado_C.Checked = False
            frm.txtB_C.Text = "0.20"
            frm.txtH_C.Text = "0.50"
            frm.txtDPrimaS_C.Text = "0.04"
            ' Armadura mínima: Φ6 excede la separación máxima de 0.23 m y Φ4.2 cabe a 0.17 m.
            frm.dgvEsfuerzos_C.Rows(0).SetValues("1", "20")
            Invocar(frm, "btnCalcularC_Click", frm.btnCalcular_C, EventArgs.Empty)
            ' Both values are read back from the combos' texts: the diameter in mm and the spacing
            ' in cm, so 0.17 m shows as 17.
            Assert.Equal("4.2 @ 17", frm.cboEstriboDiametroC.Text & " @ " & frm.cboEstribosSeparacion.Text)
            ' Φ8 excede la máxima de 0.12 m, pero Φ6 quedaría a 0.07 m, bajo la mínima de 0.10 m.
            frm.dgvEsfuerzos_C.Rows(0).SetValues("1", "160")
            Invocar(frm, "btnCalcularC_Click", frm.btnCalcular_C, EventArgs.Empty)
            Assert.Equal("8 @ 12", frm.cboEstriboDiametroC.Text & " @ " & frm.cboEstribosSeparacion.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EstadoSinNumeroConVuNuloMuestraElMensaje()
        Using frm As New frmPrincipal
            frm.Show()
            frm.tabPrincipal.SelectedTab = frm.tabCorte
            Invocar(frm, "picMenuC1_Click", frm.picMenuC1, EventArgs.Empty)
            ' The first cell is left empty and Vu is 0; the null-Vu message must still be among
            ' the modal texts that Responder collects.
            frm.dgvEsfuerzos_C.Rows(0).SetValues(Nothing, "0", "10")
            Dim lTextos = Responder(Nothing, Sub() Invocar(frm, "btnCalcularC_Click", frm.btnCalcular_C, EventArgs.Empty))
            Assert.Contains(lTextos, Function(s) s.Contains("Vu no puede ser nulo"))
        End Using
    End Sub

End Class
