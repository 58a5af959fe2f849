''' <summary>
''' Drives the flexure dimensioning tab of frmPrincipal. A section is chosen through its private
''' picture handler, and forces go into dgvEsfuerzos_F with Mu in the third cell. The asserts read
''' the adopted bars, the layer depth sent to the verification grid, button visibility after saving,
''' and the message for a zero Mu.
''' </summary>
Public Class FlexionTests

    <Fact>
    Public Sub FlexionMuestraLaArmaduraAdoptadaYLaRehaceAlCambiarElDiametro()
        ' gsHabilitaciones is a shared global; it is fixed here so the result does not depend on
        ' what an earlier test left in it.
        gsHabilitaciones = "00000000"
        Using frm As New frmPrincipal
            frm.Show()
            frm.tabPrincipal.SelectedTab = frm.tabFCRectaDimensionamiento
            ' Sección rectangular, elegida por el handler de su dibujo; b = 0.20, h = 0.50, d's = 0.04.
            Invocar(frm, "picMenu1_F_Click", frm.picMenu_F1, EventArgs.Empty)
            frm.dgvEsfuerzos_F.Rows(0).Cells(1).Value = "0"
            frm.dgvEsfuerzos_F.Rows(0).Cells(2).Value = "120"
            frm.btnCalcular_F.PerformClick()
            ' Lets the form process pending messages before visibility is checked.
            Application.DoEvents()

            Assert.True(frm.pnlDetalleArmaduras_F.Visible)
            Assert.True(frm.pnlArmaduraSeccion_F.Visible)
            Assert.True(frm.picArmaduras_F.Visible)
            Assert.False(frm.txtSeccionEfectivaSuperior.Visible)
            ' 4 Φ16 en una capa: recubrimiento 0.02 + estribo 0.006 + 0.008.
            Assert.Equal("16", frm.cboDiamInferiorF.Text)
            ' One Φ16 bar is π × 1.6² / 4 = 2.01 cm2, so 4 bars give 8.04.
            Assert.Equal("8.04", frm.txtSeccionEfectivaInferior.Text)
            Assert.Equal("4", frm.txtTotalBarrasInferior.Text)
            Assert.Equal("0.034", frm.txtRecubrimientoEfectivoInferior.Text)

            frm.cboDiamInferiorF.SelectedIndex = 6 ' Φ20
            Application.DoEvents()
            ' Three Φ20 give 3 × π × 2.0² / 4 = 9.42 cm2, and the cover grows by the
            ' half-diameter: 0.02 + 0.006 + 0.010 = 0.036.
            Assert.Equal("9.42", frm.txtSeccionEfectivaInferior.Text)
            Assert.Equal("3", frm.txtTotalBarrasInferior.Text)
            Assert.Equal("0.036", frm.txtRecubrimientoEfectivoInferior.Text)
        End Using
    End Sub

    <Fact>
    Public Sub VerificarSeccionTLlevaLaCapaSuperiorAHMenosRecubrimientoEstriboYMedioDiametro()
        Using frm As New frmPrincipal
            frm.Show()
            frm.tabPrincipal.SelectedTab = frm.tabFCRectaDimensionamiento
            Invocar(frm, "picMenu2_F_Click", frm.picMenu_F2, EventArgs.Empty)
            frm.radVigaAislada.Checked = True
            frm.txtBw_F.Text = "0.20"
            frm.txtH_F.Text = "0.50"
            frm.dgvEsfuerzos_F.Rows(0).SetValues("1", "0", "700")
            Responder(Nothing, Sub() frm.btnCalcular_F.PerformClick())
            ' Each click runs inside Responder so that any message is closed; Verificar fills
            ' dgvArmaduras_V, whose last row holds the layer checked below.
            Responder(Nothing, Sub() frm.btnVerificar_F.PerformClick())
            ' h - recubrimiento - estribo - d/2 = 0.50 - 0.02 - 0.006 - 0.032/2
            Assert.Equal("0.458", frm.dgvArmaduras_V.Rows(frm.dgvArmaduras_V.RowCount - 1).Cells(1).Value)
        End Using
    End Sub

    <Fact>
    Public Sub GuardarEnUnaVigaTAisladaDejaOcultoCalcularB()
        ' A fresh temporary folder, so saving writes nowhere else.
        gsPathArchivos = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Using frm As New frmPrincipal
            frm.Show()
            frm.tabPrincipal.SelectedTab = frm.tabFCRectaDimensionamiento
            Invocar(frm, "picMenu2_F_Click", frm.picMenu_F2, EventArgs.Empty)
            frm.radVigaAislada.Checked = True
            Assert.False(frm.btnCalcular_B.Visible)
            ' Saving with the name "Viga V1" typed into the prompt must not bring btnCalcular_B
            ' back.
            Responder("Viga V1", Sub() Invocar(frm, "btnGuardar_F_Click", frm.btnGuardar_F, EventArgs.Empty))
            Assert.False(frm.btnCalcular_B.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub DobleArmaduraDeVigaCuentaAlMenosDosBarrasAlElegirElDiametro()
        gsHabilitaciones = "00000000"
        Using frm As New frmPrincipal
            frm.Show()
            frm.tabPrincipal.SelectedTab = frm.tabFCRectaDimensionamiento
            Invocar(frm, "picMenu3_F_Click", frm.picMenu_F3, EventArgs.Empty)
            frm.radViga_F.Checked = True
            frm.dgvEsfuerzos_F.Rows(0).SetValues("1", "0", "200")
            Responder(Nothing, Sub() frm.btnCalcular_F.PerformClick())
            ' As = 12.49 cm2: 3 Φ25 (14.73), no 2 Φ40 (25.13) por contar una sola barra de 40.
            Assert.Equal("25", frm.cboDiamInferiorF.Text)
            Assert.Equal("3", frm.txtTotalBarrasInferior.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EstadoSinNumeroConMuNuloMuestraElMensaje()
        Using frm As New frmPrincipal
            frm.Show()
            frm.tabPrincipal.SelectedTab = frm.tabFCRectaDimensionamiento
            Invocar(frm, "picMenu1_F_Click", frm.picMenu_F1, EventArgs.Empty)
            ' The first cell is left empty and Mu is 0; the wrong-Mu message must still be among
            ' the collected modal texts.
            frm.dgvEsfuerzos_F.Rows(0).SetValues(Nothing, "100", "0")
            Dim lTextos = Responder(Nothing, Sub() Invocar(frm, "btnCalcularF_Click", frm.btnCalcular_F, EventArgs.Empty))
            Assert.Contains(lTextos, Function(s) s.Contains("Valor incorrecto de Mu"))
        End Using
    End Sub

End Class
