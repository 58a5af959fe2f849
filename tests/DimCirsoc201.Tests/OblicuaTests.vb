Public Class OblicuaTests

    Private Function CalcularCircular_O(ByVal frm As frmPrincipal) As List(Of String)
        Invocar(frm, "picMenuO2_Click", frm.picMenu_O2, EventArgs.Empty)
        frm.txtD_O.Text = "0.40"
        frm.txtRec_O.Text = "0.02"
        frm.dgvEsfuerzos_O.Rows(0).SetValues("1", "800", "60", "40")
        Return Responder(Nothing, Sub() Invocar(frm, "btnCalcular_O_Click", frm.btnCalcular_O, EventArgs.Empty))
    End Function

    <Fact>
    Public Sub ColumnaCircularOblicuaEligeUnaArmaduraDeLaBiblioteca()
        Using frm As New frmPrincipal
            frm.Show()
            CalcularCircular_O(frm)
            Dim cCalcula As DimCirsoc201_2005 = Campo(frm, "mcCalcula_O")
            Assert.NotEqual(0, cCalcula.Cantidad_Armaduras)
            Assert.InRange(CInt(Campo(frm, "miArmaduraElegida_O")), 0, cCalcula.Cantidad_Armaduras - 1)
        End Using
    End Sub

    <Fact>
    Public Sub ColumnaCircularConEstribosCerradosUsaElMinimoDeBarrasDeLaBiblioteca()
        Using frm As New frmPrincipal
            frm.Show()
            Asignar(frm, "mi_Columnas_Circulares_Barras_Minimas", 4)
            frm.radEstribosCerrados_O.Checked = True
            CalcularCircular_O(frm)
            Assert.Equal(4, CInt(Campo(Campo(frm, "mcCalcula_O"), "mi_Columnas_Circulares_Barras_Minimas")))
        End Using
    End Sub

    <Fact>
    Public Sub ColumnaRectangularCalculaConElDiametroOcultoEnCero()
        Using frm As New frmPrincipal
            frm.Show()
            Invocar(frm, "picMenuO2_Click", frm.picMenu_O2, EventArgs.Empty)
            frm.txtD_O.Text = "0"
            Invocar(frm, "picMenuO1_Click", frm.picMenu_O1, EventArgs.Empty)
            frm.txtDx_O.Text = "0.30"
            frm.txtDy_O.Text = "0.40"
            frm.txtRec_O.Text = "0.02"
            frm.dgvEsfuerzos_O.Rows(0).SetValues("1", "800", "60", "40")
            Assert.Empty(Responder(Nothing, Sub() Invocar(frm, "btnCalcular_O_Click", frm.btnCalcular_O, EventArgs.Empty)))
            Assert.NotEqual(0, CType(Campo(frm, "mcCalcula_O"), DimCirsoc201_2005).Cantidad_Armaduras)
        End Using
    End Sub

End Class
