''' <summary>
''' Tests the biaxial-bending column tab of the main form. Each fact fills a circular or rectangular
''' section and its loads, runs the calculate handler by name, and inspects the form's text boxes or
''' the calculation object the form keeps in mcCalcula_O. That object's armadura library, indexed
''' from 0 to Cantidad_Armaduras - 1, is the reference for the bar count and diameter the form
''' shows. Changing a bar-count combo after a calculation must recheck the new armadura at once.
''' Responder returns the message texts shown during an action, so an empty list means no warning
''' was raised.
''' </summary>
Public Class OblicuaTests

    ''' <summary>
    ''' Picks the circular section and writes state 1 into loads row 0 only, so callers may add
    ''' further rows before calling. It returns the texts collected while calculating.
    ''' </summary>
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
            ' The value is read from the form's calculation object, so the fact passes only if the
            ' form hands its own minimum-bar setting over to the calculation.
            Assert.Equal(4, CInt(Campo(Campo(frm, "mcCalcula_O"), "mi_Columnas_Circulares_Barras_Minimas")))
        End Using
    End Sub

    <Fact>
    Public Sub LaSuperficieDeInteraccionDeLaColumnaCircularNoSeCortaAbajo()
        Dim bm As Drawing.Bitmap = Nothing
        Using frm As New frmPrincipal
            frm.Show()
            CalcularCircular_O(frm)
            ConDialogo(Sub() Invocar(frm, "btnSuperficieInteraccion_Click", frm.btnSuperficieInteraccion, EventArgs.Empty),
                       Sub(oSuperficie As frmSuperficieInteraccion) bm = New Drawing.Bitmap(oSuperficie.picDibujo.Image))
        End Using
        ' Rows holding the (green) surface: the tension tip keeps a margin above the picture's bottom edge.
        Dim aFilas = Enumerable.Range(0, bm.Height).Where(Function(y) Enumerable.Range(0, bm.Width).Any(Function(x) bm.GetPixel(x, y).ToArgb() = Drawing.Color.Green.ToArgb())).ToArray()
        ' Colours are compared by ToArgb because GetPixel returns unnamed colours, which
        ' Color.Equals does not match to the named Green. With a picture 400 px high, the lowest
        ' green row must be 389 or above.
        Assert.NotEmpty(aFilas)
        Assert.True(aFilas.Max() < bm.Height - 10, aFilas.Max() & " of " & bm.Height)
    End Sub

    <Fact>
    Public Sub ElegirOtraCantidadDeBarrasTrasCalcularVerificaLaNuevaArmadura()
        Using frm As New frmPrincipal
            frm.Show()
            CalcularCircular_O(frm)
            Dim cCalcula As DimCirsoc201_2005 = Campo(frm, "mcCalcula_O")
            Dim sCoefAntes = frm.txtCoef_O.Text
            ' Assumes the calculated count is not the last item, since setting SelectedIndex past
            ' the end throws. The matching entry is found by corner diameter and total count, and
            ' its area in m² times 10000 gives cm²: 0.00201 shows as 20.1.
            Dim iNueva = frm.cboEsquinaCantidad_O.SelectedIndex + 1
            Assert.Empty(Responder(Nothing, Sub() frm.cboEsquinaCantidad_O.SelectedIndex = iNueva))
            Dim iArmadura = Enumerable.Range(0, cCalcula.Cantidad_Armaduras).First(Function(i) cCalcula.Barras_Diametro_Esquina(i) = CInt(frm.cboEsquinaDiametro_O.Text) AndAlso cCalcula.Barras_Cantidad_Total(i) = CInt(frm.cboEsquinaCantidad_O.Items(iNueva)))
            Assert.Equal(Format(cCalcula.Seccion_Area_Barras(iArmadura) * 10000, "0.##"), frm.txtAsTot_O.Text)
            Assert.True(Val(frm.txtCoef_O.Text) > Val(sCoefAntes))
        End Using
    End Sub

    <Fact>
    Public Sub ColumnaRectangularCalculaConElDiametroOcultoEnCero()
        Using frm As New frmPrincipal
            frm.Show()
            Invocar(frm, "picMenuO2_Click", frm.picMenu_O2, EventArgs.Empty)
            ' The diameter box keeps 0 while the section switches to rectangular, and that hidden
            ' value must not block the rectangular calculation.
            frm.txtD_O.Text = "0"
            Assert.Empty(CalcularRectangular_O(frm, "0.30", "0.40", "800", "60", "40"))
            Assert.NotEqual(0, CType(Campo(frm, "mcCalcula_O"), DimCirsoc201_2005).Cantidad_Armaduras)
        End Using
    End Sub

    Private Function CalcularRectangular_O(ByVal frm As frmPrincipal, ByVal sDx As String, ByVal sDy As String, ParamArray sCarga() As String) As List(Of String)
        Invocar(frm, "picMenuO1_Click", frm.picMenu_O1, EventArgs.Empty)
        frm.txtDx_O.Text = sDx
        frm.txtDy_O.Text = sDy
        frm.txtRec_O.Text = "0.02"
        ' Prepends state number 1, so the ParamArray holds the row's remaining columns in order.
        frm.dgvEsfuerzos_O.Rows(0).SetValues({"1"}.Concat(sCarga).ToArray())
        Return Responder(Nothing, Sub() Invocar(frm, "btnCalcular_O_Click", frm.btnCalcular_O, EventArgs.Empty))
    End Function

    <Fact>
    Public Sub BibliotecaRectangularNoUsaEnLasCarasDiametrosMenoresAlMinimo()
        Using frm As New frmPrincipal
            frm.Show()
            Asignar(frm, "mi_Columna_Menor_Diametro", 1)
            Asignar(frm, "mi_BarraCantidadDiametros", 3)
            CalcularRectangular_O(frm, "0.30", "0.40", "800", "60", "40")
            Dim cCalcula As DimCirsoc201_2005 = Campo(frm, "mcCalcula_O")
            ' Every library entry is checked, not only the chosen one, so any face diameter under
            ' 16 fails the fact.
            Assert.All(Enumerable.Range(0, cCalcula.Cantidad_Armaduras), Sub(i) Assert.True(cCalcula.Barras_Diametro_X(i) >= 16 AndAlso cCalcula.Barras_Diametro_Y(i) >= 16))
        End Using
    End Sub

    <Fact>
    Public Sub ColumnaRectangularConMuyCalculaAlPasarAUnaArmaduraDeMenosBarras()
        Using frm As New frmPrincipal
            frm.Show()
            CalcularRectangular_O(frm, "0.25", "0.35", "800", "0", "100")
            Assert.NotEqual("", frm.txtCoef_O.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ColumnaCuadradaSigueRecalculandoTrasUnaCantidadQueNoCumpleLaCuantia()
        Using frm As New frmPrincipal
            frm.Show()
            CalcularRectangular_O(frm, "0.60", "0.60", "800", "60", "40")
            ' Dos barras por lado (el lado Y se iguala al X) no llegan a la cuantía mínima.
            Assert.Contains(Responder(Nothing, Sub() frm.cboLadoXCantidad_O.SelectedIndex = 0), Function(s) s.Contains("cuantía mínima"))
            ' The last item has more bars per side. Choosing it must still recalculate after the
            ' failing choice: the Y count follows X for the square section, and the total area
            ' changes.
            Dim sAsAntes = frm.txtAsTot_O.Text
            Responder(Nothing, Sub() frm.cboLadoXCantidad_O.SelectedIndex = frm.cboLadoXCantidad_O.Items.Count - 1)
            Assert.Equal(frm.cboLadoXCantidad_O.Text, frm.cboLadoYCantidad_O.Text)
            Assert.NotEqual(sAsAntes, frm.txtAsTot_O.Text)
        End Using
    End Sub

    <Fact>
    Public Sub VolverALaArmaduraCalculadaMuestraPnYMnDelEstadoDeterminante()
        Using frm As New frmPrincipal
            frm.Show()
            ' This row is added before the helper, which overwrites only row 0, so there are two
            ' states. After leaving the calculated count and returning to it, Pn and Mn must again
            ' come from the governing state.
            frm.dgvEsfuerzos_O.Rows.Add("2", "100", "5", "5")
            CalcularCircular_O(frm)
            Dim sPn = frm.txtPn_O.Text, sMn = frm.txtMn_O.Text
            Dim iAntes = frm.cboEsquinaCantidad_O.SelectedIndex
            Responder(Nothing, Sub() frm.cboEsquinaCantidad_O.SelectedIndex = iAntes + 1)
            Responder(Nothing, Sub() frm.cboEsquinaCantidad_O.SelectedIndex = iAntes)
            Assert.Equal(sPn, frm.txtPn_O.Text)
            Assert.Equal(sMn, frm.txtMn_O.Text)
        End Using
    End Sub

End Class
