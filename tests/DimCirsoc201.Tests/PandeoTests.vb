''' <summary>
''' Tests the buckling tab and its dialogs, which exchange data through global variables instead of
''' form fields. The loads dialog answers through gbPandeoCargasOK and gfPu_P. The stiffness dialog
''' works on gfPandeoEI and the section arrays indexed by element and axis. Facts on the main form
''' first call SeccionRectangularConEsbelteces_P, which sets the slenderness globals directly so
''' that dialog is not needed. They then enter states through the loads dialog or CargasIngresar_P
''' before clicking calculate.
''' </summary>
Public Class PandeoTests

    ''' <summary>
    ''' Pandeo de una sección rectangular 0.20 x 0.40 (lu = 5 m y 3 m, k = 1, indesplazable) con tres
    ''' estados ingresados en el diálogo "Cargas"; el estado 2 es el determinante. El Cm x dado del
    ''' estado 2 se usa tal cual y el Cm y vacío se calcula.
    ''' </summary>
    <Fact>
    Public Sub PandeoConCargasDelDialogoMuestraElEstadoDeterminante()
        ' Starts True, so the assertion fails if the dialog callback never runs.
        Dim bAgregarHabilitado As Boolean = True
        gsHabilitaciones = "00000000"
        Using frm As New frmPrincipal
            SeccionRectangularConEsbelteces_P(frm, "0.20", "0.40", 5)

            ConDialogo(Of frmPandeoCargas)(Sub() frm.btnPandroCargas_P.PerformClick(),
                                           Sub(dlg)
                                               ' Sin la licencia de pegar "Agregar" está apagado: las filas se escriben en la grilla.
                                               bAgregarHabilitado = dlg.btnAgregar.Enabled
                                               ' Borrar is expected to leave one row, so adding two
                                               ' gives rows for states 1 to 3.
                                               dlg.btnBorrar.PerformClick()
                                               dlg.dgvCargas.Rows.Add(2)
                                               For Each aFila In {New String() {"1", "250", "10", "-10", "5", "5", "0.6", "", ""},
                                                                  New String() {"2", "500", "25", "20", "12", "10", "0.6", "1", ""},
                                                                  New String() {"3", "300", "10", "10", "5", "-5", "0.6", "", ""}}
                                                   For i = 0 To 8
                                                       ' Each array is written cell by cell into the row
                                                       ' its state number names. Column 7 holds "1" only
                                                       ' for state 2, the given Cm x, and column 8 stays
                                                       ' empty, so Cm y is computed.
                                                       dlg.dgvCargas(i, CInt(aFila(0)) - 1).Value = aFila(i)
                                                   Next
                                               Next
                                               dlg.btnAceptar.PerformClick()
                                           End Sub)
            Assert.False(bAgregarHabilitado)
            Assert.True(gbPandeoCargasOK)

            ' No message is expected. The X report must show the given Cm = 1, and the Y report
            ' the formula used when Cm is computed.
            Assert.Empty(Responder(Nothing, Sub() frm.btnCalcular_P.PerformClick()))
            Assert.Contains("Estado: 2", frm.rtfPandeoCargas.Text)
            Assert.Contains("500 kN", frm.rtfPandeoCargas.Text)
            Assert.Contains("Cm = 1", frm.rtfPandeoX.Text)
            Assert.Contains("Cm = 0.60 + 0.40 M1/M2", frm.rtfPandeoY.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CargasRechazaUnPuNoNumerico()
        ' Keeps the object currently held in gfPu_P, so Assert.Same can show that a rejected
        ' Aceptar did not replace it.
        Dim aPuAntes = gfPu_P
        Dim lTextos As List(Of String)
        Using dlg As New frmPandeoCargas
            dlg.Show()
            ' Pu in row 0 is not a number while the next column is valid, so the single warning
            ' comes from Pu.
            dlg.dgvCargas(1, 0).Value = "abc"
            dlg.dgvCargas(2, 0).Value = "10"
            lTextos = Responder(Nothing, Sub() dlg.btnAceptar.PerformClick())
            Assert.Single(lTextos)
            Assert.StartsWith("Atención", lTextos(0))
            Assert.True(dlg.Visible)
            Assert.False(dlg.DatosCorrectos)
            ' After the warning the dialog stays open and the current cell returns to the Pu
            ' column.
            Assert.Equal(1, dlg.dgvCargas.CurrentCell.ColumnIndex)
            Assert.Same(aPuAntes, gfPu_P)
        End Using
    End Sub

    <Fact>
    Public Sub PandeoConMasEstadosQueLaOblicuaAvisaElAreaEfectivaReducidaPorSuPu()
        Using frm As New frmPrincipal
            SeccionRectangularConEsbelteces_P(frm, "0.40", "0.60", 3)
            CargasIngresar_P(frm, {"1", "100", "5", "5", "5", "5", "0.6"}, {"2", "300", "20", "10", "20", "10", "0.6"})
            ' The oblique tab keeps one loads row while buckling gets two states; calculating must
            ' raise exactly one message.
            Assert.Equal(1, frm.dgvEsfuerzos_O.RowCount)

            Assert.Single(Responder(Nothing, Sub() frm.btnCalcular_P.PerformClick()))
            Assert.Equal(1, CInt(Campo(frm, "miEstadoMasDesfavorable_P")))
        End Using
    End Sub

    <Fact>
    Public Sub ElegirOtraCantidadDelLadoYTrasCalcularVerificaLaNuevaArmadura()
        Using frm As New frmPrincipal
            SeccionRectangularConEsbelteces_P(frm, "0.20", "0.40", 3)
            CargasIngresar_P(frm, {"1", "500", "25", "20", "12", "10", "0.6"})
            Assert.Empty(Responder(Nothing, Sub() frm.btnCalcular_P.PerformClick()))
            Dim cCalcula As DimCirsoc201_2005 = Campo(frm, "mcCalcula_P")
            ' The calculated armadura is the pattern: the entry searched for keeps its corner and
            ' X values and differs only in the Y count.
            Dim iAntes As Integer = Campo(frm, "miArmaduraElegida_P")
            Dim sCoefAntes = frm.txtCoefSeg_P.Text
            Dim iNueva = frm.cboLadoYCantidad_P.SelectedIndex + 1
            Assert.Empty(Responder(Nothing, Sub() frm.cboLadoYCantidad_P.SelectedIndex = iNueva))
            Dim iArmadura = Enumerable.Range(0, cCalcula.Cantidad_Armaduras).First(
                Function(i) cCalcula.Barras_Diametro_Esquina(i) = cCalcula.Barras_Diametro_Esquina(iAntes) AndAlso
                            cCalcula.Barras_Cantidad_X(i) = cCalcula.Barras_Cantidad_X(iAntes) AndAlso cCalcula.Barras_Diametro_X(i) = cCalcula.Barras_Diametro_X(iAntes) AndAlso
                            cCalcula.Barras_Cantidad_Y(i) = CInt(frm.cboLadoYCantidad_P.Items(iNueva)) AndAlso cCalcula.Barras_Diametro_Y(i) = cCalcula.Barras_Diametro_Y(iAntes))
            ' The ratio is shown as a percentage rounded to two decimals, so 0.01234 becomes 1.23.
            Assert.Equal(Format(Math.Round(cCalcula.Seccion_Cuantia(iArmadura) * 100, 2), "0.#0"), frm.txtCuantia_P.Text)
            Assert.True(Val(frm.txtCoefSeg_P.Text) > Val(sCoefAntes))
        End Using
    End Sub

    <Fact>
    Public Sub RigidezConErrorEnLaGeometriaNoGuardaElEI()
        gdblEc = 25000
        ' Element 2, axis 0 starts with b = 0.2, h = 0.5 and EI = 0. Finding EI still 0 and b
        ' still 0.2 afterwards shows that nothing was stored.
        giPandeoTipoSeccion(2, 0) = 1 : gfPandeoB(2, 0) = 0.2 : gdblPandeoH(2, 0) = 0.5 : gfPandeoEI(2, 0) = 0
        Using dlg As New frmPandeoRigidezParaK
            dlg.Elemento = 2
            dlg.Eje = 0
            dlg.Show()
            dlg.txtB.Text = "abc"
            ' Leaving the box with non-numeric text raises one message, and the Aceptar that
            ' follows must still store nothing.
            Assert.Single(Responder(Nothing, Sub() Invocar(dlg, "txtB_Leave", dlg.txtB, EventArgs.Empty)))
            dlg.btnAceptar.PerformClick()
        End Using
        Assert.Equal(0, gfPandeoEI(2, 0))
        Assert.Equal(0.2, gfPandeoB(2, 0))
        ' Enter (AcceptButton) right after typing: the box is not left, so only Aceptar sees the error.
        Using dlg As New frmPandeoRigidezParaK
            dlg.Elemento = 2
            dlg.Eje = 0
            dlg.Show()
            dlg.txtB.Text = "abc"
            Assert.Single(Responder(Nothing, Sub() dlg.btnAceptar.PerformClick()))
            Assert.NotEqual(DialogResult.OK, dlg.DialogResult)
        End Using
        Assert.Equal(0, gfPandeoEI(2, 0))
        Assert.Equal(0.2, gfPandeoB(2, 0))
    End Sub

    <Fact>
    Public Sub CalculoKConUnCasoIdealYaElegidoDevuelveSuK()
        giPandeoXCaso = 2 'empotrada-articulada: k = 0.70 sin calcular
        gbPandeoEjeX = True : gbPandeoCalcularKx = True : gfPandeoLux = 3 : gfPandeoKxns = 1
        Using dlg As New frmPandeoEsbelteces
            dlg.Show()
            ConDialogo(Of frmCalculoKNS)(Sub() dlg.btnCalcularKx.PerformClick(), Sub(oK) oK.btnAceptar.PerformClick())
            ' The k dialog is accepted unchanged, so k comes from the ideal case already chosen
            ' and is shown with two decimals.
            Assert.Equal("0.70", dlg.txtKxns.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Sección rectangular Dx x Dy en la solapa Pandeo, con las esbelteces como las deja un "Aceptar"
    ''' correcto de frmPandeoEsbelteces (k = 1, indesplazable, lu y = 3 m).
    ''' </summary>
    Private Sub SeccionRectangularConEsbelteces_P(ByVal frm As frmPrincipal, ByVal sDx As String, ByVal sDy As String, ByVal fLux As Double)
        frm.Show()
        frm.tabPrincipal.SelectedTab = frm.tabPandeo
        Invocar(frm, "picMenu_P1_Click", frm.picMenu_P1, EventArgs.Empty)
        frm.txtDx_P.Text = sDx
        frm.txtDy_P.Text = sDy
        ' These globals replace a pass through the slenderness dialog; only the X length varies
        ' between callers.
        gbPandeoEjeX = True : gbPandeoEjeY = True : gbPandeoSwayX = False : gbPandeoSwayY = False
        gfPandeoLux = fLux : gfPandeoLuy = 3 : gfPandeoKxns = 1 : gfPandeoKyns = 1
        gbPandeoEsbeltecesOK = True
    End Sub

    Private Sub CargasIngresar_P(ByVal frm As frmPrincipal, ParamArray aFilas()() As String)
        ConDialogo(Of frmPandeoCargas)(Sub() frm.btnPandroCargas_P.PerformClick(),
                                       Sub(dlg)
                                           dlg.btnBorrar.PerformClick()
                                           ' Borrar is taken to leave one row, so Length - 1 rows
                                           ' are added. SetValues fills each row from its first
                                           ' column, leaving columns beyond a short array
                                           ' untouched.
                                           If aFilas.Length > 1 Then dlg.dgvCargas.Rows.Add(aFilas.Length - 1)
                                           For i = 0 To aFilas.Length - 1
                                               dlg.dgvCargas.Rows(i).SetValues(aFilas(i))
                                           Next
                                           dlg.btnAceptar.PerformClick()
                                       End Sub)
    End Sub

End Class
