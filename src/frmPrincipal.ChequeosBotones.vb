' Checks the shared material inputs, fills the rebar combo boxes for rectangular columns, and
' handles the buttons and option changes on the design tabs. Before a column-reinforcement library
' dialog opens, its settings are copied from form fields into the dialog, and they are copied back
' only if the dialog reports a change. The flag mbActualizar_P is shared by the rectangular-tab
' handlers: each one turns it off while it rewrites combo contents, so the SelectedIndexChanged
' events those writes raise do nothing. Option Compare Text makes every string comparison here,
' such as the combo text checks, case-insensitive.
Option Compare Text

Imports System.Math
Imports DimCirsoc201.My

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Metodos Privados"
    Private Function CalidadHormigonOK() As Boolean
        ' Val is applied only after IsNumeric has accepted the text, so non-numeric input never
        ' reaches the comparison. Any f'c below 1 is rejected, for example 0.5. On failure the
        ' first tab is selected and the field gets focus, so the user lands on the value to
        ' correct.
        If Not IsNumeric(txtFc.Text) OrElse Val(txtFc.Text) < 1 Then
            MsgBox("Valor incorrecto de f'c, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            tabPrincipal.SelectTab(0)
            txtFc.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    Private Function CalidadAceroOK() As Boolean
        ' The accepted fy range is 10 to 500, both ends included. The two failures are tested
        ' separately so that values above 500 get their own message.
        If Not IsNumeric(txtFy.Text) OrElse Val(txtFy.Text) < 10 Then
            MsgBox("Valor incorrecto de fy, ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            tabPrincipal.SelectTab(0)
            txtFy.Focus()
            Return False
        ElseIf Val(txtFy.Text) > 500 Then
            MsgBox("El valor máximo de fy es de 500 MPa, según el art. 9.4. Ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
            tabPrincipal.SelectTab(0)
            txtFy.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    Private Function TamanioMaximoAgregadoGruesoOK() As Boolean
        ' There is no IsNumeric test here, but Val turns non-numeric text into 0, which fails the
        ' "<= 2" test, so bad text is rejected too. Accepted values are above 2 and at most 53.
        ' The message uses the Information style, not Critical like the material checks.
        If Val(txtDiamNominal.Text) <= 2 OrElse Val(txtDiamNominal.Text) > 53 Then
            MsgBox("Revise el diámetro nominal máximo  del agregado grueso.", MsgBoxStyle.Information, "Atención")
            tabPrincipal.SelectTab(0)
            txtDiamNominal.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub ArmaduraEsquinaLlenar_P()
        Dim BarraDiametro As Integer
        cboEsquinaDiametro_P.Items.Clear()
        ' The loop variable is used as an index into mi_Barras_Diametro_Esquina_Rango between the
        ' current smallest and largest column settings. Entries equal to 0 are skipped, so the
        ' combo lists only the non-zero entries of that range.
        For BarraDiametro = mi_Columna_Menor_Diametro To mi_Columna_Mayor_Diametro
            If mi_Barras_Diametro_Esquina_Rango(BarraDiametro) <> 0 Then cboEsquinaDiametro_P.Items.Add(mi_Barras_Diametro_Esquina_Rango(BarraDiametro))
        Next BarraDiametro
    End Sub

    Private Sub RectangularLadosLlenar_P(ByVal iDiametroEsquina As Integer,
                                         ByVal iDiametroLadoX As Integer,
                                         ByVal iDiametroLadoY As Integer)
        Dim BarraDiametroIndice As Integer
        Dim BarraDiametroEsquinaIndice As Integer
        Dim BarraDiametroLadoXIndice As Integer
        Dim BarraDiametroLadoYIndice As Integer
        Dim BarraDiametroIndiceMin As Integer
        Dim iCantidadLadoX As Integer
        Dim iCantidadLadoY As Integer
        Dim iCantidadLadoXMin As Integer
        Dim iCantidadLadoXMax As Integer
        Dim iCantidadLadoYMin As Integer
        Dim iCantidadLadoYMax As Integer

        ' The side diameters allowed are a window of the used-diameter array that ends at the
        ' corner diameter and is at most mi_BarraCantidadDiametros entries wide. For example, with
        ' the corner at index 5 and a count of 3, sides may use indices 3 to 5. If the window
        ' would start before index 0, it is cut to start at 0.
        BarraDiametroEsquinaIndice = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroEsquina)
        BarraDiametroIndiceMin = BarraDiametroEsquinaIndice - mi_BarraCantidadDiametros + 1
        If BarraDiametroIndiceMin < 0 Then BarraDiametroIndiceMin = 0
        ' A side diameter of 0 asks for a full rebuild in which the current side selections are
        ' kept where possible. Any other value rebuilds the lists for the diameters given by the
        ' caller.
        If iDiametroLadoX = 0 Then
            ' Clearing items and assigning Text below raise the combos' SelectedIndexChanged
            ' events. The flag stays False until the lists are consistent, so those handlers do
            ' nothing meanwhile.
            mbActualizar_P = False
            BarraDiametroLadoXIndice = Array.IndexOf(mi_Barras_Diametros_Usados, CType(Val(cboLadoXDiametro_P.Text), Integer))
            BarraDiametroLadoYIndice = Array.IndexOf(mi_Barras_Diametros_Usados, CType(Val(cboLadoYDiametro_P.Text), Integer))
            ' The count combos hold totals for two opposite faces, and each item is added as 2*n,
            ' so halving gives back the per-face count exactly. For example, "6" gives 3.
            iCantidadLadoX = Val(cboLadoXCantidad_P.Text) / 2
            iCantidadLadoY = Val(cboLadoYCantidad_P.Text) / 2
            ' A previous side diameter is kept only if it still lies inside the new window.
            ' Otherwise it is marked -1 and later replaced by the smallest diameter in the window.
            If BarraDiametroLadoXIndice < BarraDiametroIndiceMin OrElse
                BarraDiametroLadoXIndice > BarraDiametroEsquinaIndice Then BarraDiametroLadoXIndice = -1
            If BarraDiametroLadoYIndice < BarraDiametroIndiceMin OrElse
                BarraDiametroLadoYIndice > BarraDiametroEsquinaIndice Then BarraDiametroLadoYIndice = -1

            cboLadoXDiametro_P.Items.Clear()
            cboLadoYDiametro_P.Items.Clear()
            For BarraDiametroIndice = BarraDiametroIndiceMin To BarraDiametroEsquinaIndice
                cboLadoXDiametro_P.Items.Add(mi_Barras_Diametros_Usados(BarraDiametroIndice))
                cboLadoYDiametro_P.Items.Add(mi_Barras_Diametros_Usados(BarraDiametroIndice))
            Next BarraDiametroIndice

            ' Recuperado si se puede
            If BarraDiametroLadoXIndice <> -1 Then
                cboLadoXDiametro_P.Text = Format(mi_Barras_Diametros_Usados(BarraDiametroLadoXIndice))
            Else
                BarraDiametroLadoXIndice = BarraDiametroIndiceMin
                cboLadoXDiametro_P.Text = Format(mi_Barras_Diametros_Usados(BarraDiametroLadoXIndice))
            End If

            If BarraDiametroLadoYIndice <> -1 Then
                cboLadoYDiametro_P.Text = Format(mi_Barras_Diametros_Usados(BarraDiametroLadoYIndice))
            Else
                BarraDiametroLadoYIndice = BarraDiametroIndiceMin
                cboLadoYDiametro_P.Text = Format(mi_Barras_Diametros_Usados(BarraDiametroLadoYIndice))
            End If

            cboLadoXCantidad_P.Items.Clear()
            ' Both the smallest and largest per-face counts are read from two-dimensional tables
            ' indexed by the corner-diameter index and the side-diameter index. Each count is
            ' offered doubled. For example, a minimum of 1 and a maximum of 3 give the items 2, 4
            ' and 6.
            iCantidadLadoXMin = mi_Barras_Cantidad_Lado_X_Minimo(BarraDiametroEsquinaIndice, BarraDiametroLadoXIndice)
            iCantidadLadoXMax = mi_Barras_Cantidad_Lado_X_Maximo(BarraDiametroEsquinaIndice, BarraDiametroLadoXIndice)
            For BarraDiametroIndice = iCantidadLadoXMin To iCantidadLadoXMax
                cboLadoXCantidad_P.Items.Add(2 * BarraDiametroIndice)
            Next
            cboLadoYCantidad_P.Items.Clear()
            iCantidadLadoYMin = mi_Barras_Cantidad_Lado_Y_Minimo(BarraDiametroEsquinaIndice, BarraDiametroLadoYIndice)
            iCantidadLadoYMax = mi_Barras_Cantidad_Lado_Y_Maximo(BarraDiametroEsquinaIndice, BarraDiametroLadoYIndice)
            For BarraDiametroIndice = iCantidadLadoYMin To iCantidadLadoYMax
                cboLadoYCantidad_P.Items.Add(2 * BarraDiametroIndice)
            Next

            ' The earlier per-face count is clamped into the new range and shown doubled. For
            ' example, a previous "8" (4 per face) with a maximum of 3 becomes "6".
            If iCantidadLadoX < mi_Barras_Cantidad_Lado_X_Minimo(BarraDiametroEsquinaIndice, BarraDiametroLadoXIndice) Then
                iCantidadLadoX = mi_Barras_Cantidad_Lado_X_Minimo(BarraDiametroEsquinaIndice, BarraDiametroLadoXIndice)
            ElseIf iCantidadLadoX > mi_Barras_Cantidad_Lado_X_Maximo(BarraDiametroEsquinaIndice, BarraDiametroLadoXIndice) Then
                iCantidadLadoX = mi_Barras_Cantidad_Lado_X_Maximo(BarraDiametroEsquinaIndice, BarraDiametroLadoXIndice)
            End If
            cboLadoXCantidad_P.Text = Format(2 * iCantidadLadoX)

            If iCantidadLadoY < mi_Barras_Cantidad_Lado_Y_Minimo(BarraDiametroEsquinaIndice, BarraDiametroLadoYIndice) Then
                iCantidadLadoY = mi_Barras_Cantidad_Lado_Y_Minimo(BarraDiametroEsquinaIndice, BarraDiametroLadoYIndice)
            ElseIf iCantidadLadoY > mi_Barras_Cantidad_Lado_Y_Maximo(BarraDiametroEsquinaIndice, BarraDiametroLadoYIndice) Then
                iCantidadLadoY = mi_Barras_Cantidad_Lado_Y_Maximo(BarraDiametroEsquinaIndice, BarraDiametroLadoYIndice)
            End If
            cboLadoYCantidad_P.Text = Format(2 * iCantidadLadoY)

            ' The check runs once, on the final and consistent selections, before the flag is set
            ' back to True.
            Pandeo_Verificacion_P()
            mbActualizar_P = True
        Else
            ' Here the side diameters come from the caller. The count lists are rebuilt for those
            ' diameters, and then the diameter lists are refilled. Unlike the branch above, this
            ' branch does not change mbActualizar_P, does not restore the combo texts and does not
            ' run Pandeo_Verificacion_P.
            BarraDiametroLadoXIndice = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroLadoX)
            BarraDiametroLadoYIndice = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroLadoY)

            cboLadoXCantidad_P.Items.Clear()
            iCantidadLadoXMin = mi_Barras_Cantidad_Lado_X_Minimo(BarraDiametroEsquinaIndice, BarraDiametroLadoXIndice)
            iCantidadLadoXMax = mi_Barras_Cantidad_Lado_X_Maximo(BarraDiametroEsquinaIndice, BarraDiametroLadoXIndice)
            For BarraDiametroIndice = iCantidadLadoXMin To iCantidadLadoXMax
                cboLadoXCantidad_P.Items.Add(2 * BarraDiametroIndice)
            Next
            cboLadoYCantidad_P.Items.Clear()
            iCantidadLadoYMin = mi_Barras_Cantidad_Lado_Y_Minimo(BarraDiametroEsquinaIndice, BarraDiametroLadoYIndice)
            iCantidadLadoYMax = mi_Barras_Cantidad_Lado_Y_Maximo(BarraDiametroEsquinaIndice, BarraDiametroLadoYIndice)
            For BarraDiametroIndice = iCantidadLadoYMin To iCantidadLadoYMax
                cboLadoYCantidad_P.Items.Add(2 * BarraDiametroIndice)
            Next

            cboLadoXDiametro_P.Items.Clear()
            cboLadoYDiametro_P.Items.Clear()
            For BarraDiametroIndice = BarraDiametroIndiceMin To BarraDiametroEsquinaIndice
                cboLadoXDiametro_P.Items.Add(mi_Barras_Diametros_Usados(BarraDiametroIndice))
                cboLadoYDiametro_P.Items.Add(mi_Barras_Diametros_Usados(BarraDiametroIndice))
            Next

        End If
    End Sub
#End Region

#Region "Handles With Events"
    ' ---- Octogonal
    Private Sub btnBiblioteca_O_Click(sender As Object, e As EventArgs) Handles btnBiblioteca_O.Click
        Dim dlgBibliotecaColumnas As New frmBibliotecaColumnas

        ' Nothing is passed to the dialog unless the aggregate size is valid, because that size is
        ' one of the values it receives.
        If TamanioMaximoAgregadoGruesoOK() Then
            dlgBibliotecaColumnas.ArmaduraMinima = chkArmaduraMinima.Checked
            dlgBibliotecaColumnas.AreaEfectivaReducida = chkAreaEfectivaReducida.Checked
            dlgBibliotecaColumnas.EstribosCerrados = radEstribosCerrados_O.Checked
            dlgBibliotecaColumnas.Fc = Val(txtFc.Text)
            dlgBibliotecaColumnas.Fy = Val(txtFy.Text)
            ' The aggregate size is passed divided by 1000, so a value of 19 is sent as 0.019.
            dlgBibliotecaColumnas.TamanioAgregado = Val(txtDiamNominal.Text) / 1000

            ' These are form-wide library settings. The rectangular button reads and writes the
            ' same fields, so a change made from either tab applies to both.
            dlgBibliotecaColumnas.Menor_Diametro = mi_Columna_Menor_Diametro
            dlgBibliotecaColumnas.Mayor_Diametro = mi_Columna_Mayor_Diametro
            dlgBibliotecaColumnas.BarraCantidadDiametros = mi_BarraCantidadDiametros
            dlgBibliotecaColumnas.Barra_Sep_Max_Columnas = mf_Barra_Sep_Max_Columnas
            dlgBibliotecaColumnas.Lado_Minimo_Barras_En_Caras = mf_Lado_Minimo_Barras_En_Caras
            dlgBibliotecaColumnas.Cuantia_Minima_Usuario = mf_Columnas_Cuantia_Minima_Usuario
            dlgBibliotecaColumnas.Cuantia_Maxima_Usuario = mf_Columnas_Cuantia_Maxima_Usuario
            dlgBibliotecaColumnas.Columnas_Cuadradas_Simetricas = mb_Columnas_Cuadradas_Simetricas
            dlgBibliotecaColumnas.BarrasMinimasColumnasCirculares = mi_Columnas_Circulares_Barras_Minimas
            dlgBibliotecaColumnas.ColumnasCircularesEsquema = mi_Columnas_Circulares_Esquema

            dlgBibliotecaColumnas.Tipo_Seccion = miTipoSeccion_O

            dlgBibliotecaColumnas.Rec = Val(txtRec_O.Text)
            dlgBibliotecaColumnas.Dx = Val(txtDx_O.Text)
            dlgBibliotecaColumnas.Dy = Val(txtDy_O.Text)
            dlgBibliotecaColumnas.D = Val(txtD_O.Text)

            ' ShowDialog blocks until the dialog closes. Modificado then decides whether anything
            ' is copied back.
            dlgBibliotecaColumnas.ShowDialog()
            If dlgBibliotecaColumnas.Modificado Then
                ' Results already shown were based on the old library, so they are hidden before
                ' the new settings replace the old ones.
                OcultarResultados_O()

                mi_Columna_Menor_Diametro = dlgBibliotecaColumnas.Menor_Diametro
                mi_Columna_Mayor_Diametro = dlgBibliotecaColumnas.Mayor_Diametro
                mi_BarraCantidadDiametros = dlgBibliotecaColumnas.BarraCantidadDiametros
                mf_Barra_Sep_Max_Columnas = dlgBibliotecaColumnas.Barra_Sep_Max_Columnas
                mf_Lado_Minimo_Barras_En_Caras = dlgBibliotecaColumnas.Lado_Minimo_Barras_En_Caras
                mf_Columnas_Cuantia_Minima_Usuario = dlgBibliotecaColumnas.Cuantia_Minima_Usuario
                mf_Columnas_Cuantia_Maxima_Usuario = dlgBibliotecaColumnas.Cuantia_Maxima_Usuario
                mb_Columnas_Cuadradas_Simetricas = dlgBibliotecaColumnas.Columnas_Cuadradas_Simetricas
                mi_Columnas_Circulares_Barras_Minimas = dlgBibliotecaColumnas.BarrasMinimasColumnasCirculares
                mi_Columnas_Circulares_Esquema = dlgBibliotecaColumnas.ColumnasCircularesEsquema

                txtRec_O.Text = Format(dlgBibliotecaColumnas.Rec, "0.#0#")
                txtDx_O.Text = Format(dlgBibliotecaColumnas.Dx, "0.#0#")
                txtDy_O.Text = Format(dlgBibliotecaColumnas.Dy, "0.#0#")
                txtD_O.Text = Format(dlgBibliotecaColumnas.D, "0.#0#")
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' once its values have been read.
            dlgBibliotecaColumnas.Dispose()
            dlgBibliotecaColumnas = Nothing
        End If
    End Sub

    Private Sub radEstribosCerrados_F_CheckedChanged(sender As Object, e As EventArgs) Handles radEstribosCerrados_F.CheckedChanged
        Dim msg As String

        ' Changing the confinement type invalidates results already on screen. They are hidden
        ' only while mbOcultarResultados_F is set.
        If mbOcultarResultados_F Then OcultarTodo_F(True)

        ' Only section type 4 with spirals selected uses the spiral wording; every other case uses
        ' the stirrup wording. When exactly one of the two radio buttons is checked, this handler
        ' and the radZunchos_F handler reach the same label. This one tests that closed stirrups
        ' is unchecked, and the other tests that spirals is checked.
        If miTipoSeccion_F = 4 AndAlso Not radEstribosCerrados_F.Checked Then
            lblEstriboDiametro_F.Text = "Diámetro del  zuncho (mm) :"
            msg = "Diámetro del zuncho (el cambio de este valor no afecta el dimensionamiento)."
        Else
            lblEstriboDiametro_F.Text = "Diámetro del  estribo (mm) :"
            msg = "Diámetro del estribo (el cambio de este valor no afecta el dimensionamiento)."
        End If
        ' The same tooltip goes on the label and on the combo, so hovering over either one shows
        ' it.
        ToolTip1.SetToolTip(lblEstriboDiametro_F, msg)
        ToolTip1.SetToolTip(cboEstriboDiametro_F, msg)
    End Sub

    Private Sub radZunchos_F_CheckedChanged(sender As Object, e As EventArgs) Handles radZunchos_F.CheckedChanged
        Dim msg As String

        If mbOcultarResultados_F Then OcultarTodo_F(True)

        ' This is the mirror of the test in radEstribosCerrados_F_CheckedChanged, written in terms
        ' of the spiral button.
        If miTipoSeccion_F = 4 AndAlso radZunchos_F.Checked Then
            lblEstriboDiametro_F.Text = "Diámetro del  zuncho (mm) :"
            msg = "Diámetro del zuncho (el cambio de este valor no afecta el dimensionamiento)."
        Else
            lblEstriboDiametro_F.Text = "Diámetro del  estribo (mm) :"
            msg = "Diámetro del estribo (el cambio de este valor no afecta el dimensionamiento)."
        End If
        ToolTip1.SetToolTip(lblEstriboDiametro_F, msg)
        ToolTip1.SetToolTip(cboEstriboDiametro_F, msg)
    End Sub

    Private Sub radEstribosCerrados_V_CheckedChanged(sender As Object, e As EventArgs) Handles radEstribosCerrados_V.CheckedChanged
        ' On this tab a change of confinement type only hides stale results, and only while
        ' mbOcultarResultados_V is set.
        If mbOcultarResultados_V Then OcultarTodo_V(True)
    End Sub

    Private Sub radZunchos_V_CheckedChanged(sender As Object, e As EventArgs) Handles radZunchos_V.CheckedChanged
        If mbOcultarResultados_V Then OcultarTodo_V(True)
    End Sub

    Private Sub radEstribosCerrados_O_CheckedChanged(sender As Object, e As EventArgs) Handles radEstribosCerrados_O.CheckedChanged
        ' Hides stale octagonal results when the confinement type changes, but only while
        ' mbOcultarResultados_O is set.
        If mbOcultarResultados_O Then OcultarTodo_O()
    End Sub

    Private Sub radZunchos_O_CheckedChanged(sender As Object, e As EventArgs) Handles radZunchos_O.CheckedChanged
        ' Same as the closed-stirrup handler, raised from the other radio button of the pair.
        If mbOcultarResultados_O Then OcultarTodo_O()
    End Sub

    Private Sub radEstribosCerrados_P_CheckedChanged(sender As Object, e As EventArgs) Handles radEstribosCerrados_P.CheckedChanged
        ' Hides stale rectangular-tab results when the confinement type changes, but only while
        ' mbOcultarResultados_P is set.
        If mbOcultarResultados_P Then OcultarTodo_P()
    End Sub

    Private Sub radZunchos_P_CheckedChanged(sender As Object, e As EventArgs) Handles radZunchos_P.CheckedChanged
        ' Same as the closed-stirrup handler, raised from the other radio button of the pair.
        If mbOcultarResultados_P Then OcultarTodo_P()
    End Sub

    ' ---- Rectangular
    Private Sub btnBiblioteca_P_Click(sender As Object, e As EventArgs) Handles btnBiblioteca_P.Click
        Dim dlgBibliotecaColumnas As New frmBibliotecaColumnas

        ' Works the same way as btnBiblioteca_O_Click, but uses the rectangular tab's confinement
        ' option, section type and geometry boxes.
        If TamanioMaximoAgregadoGruesoOK() Then
            dlgBibliotecaColumnas.ArmaduraMinima = chkArmaduraMinima.Checked
            dlgBibliotecaColumnas.AreaEfectivaReducida = chkAreaEfectivaReducida.Checked
            dlgBibliotecaColumnas.EstribosCerrados = radEstribosCerrados_P.Checked
            dlgBibliotecaColumnas.Fc = Val(txtFc.Text)
            dlgBibliotecaColumnas.Fy = Val(txtFy.Text)
            dlgBibliotecaColumnas.TamanioAgregado = Val(txtDiamNominal.Text) / 1000

            dlgBibliotecaColumnas.Menor_Diametro = mi_Columna_Menor_Diametro
            dlgBibliotecaColumnas.Mayor_Diametro = mi_Columna_Mayor_Diametro
            dlgBibliotecaColumnas.BarraCantidadDiametros = mi_BarraCantidadDiametros
            dlgBibliotecaColumnas.Barra_Sep_Max_Columnas = mf_Barra_Sep_Max_Columnas
            dlgBibliotecaColumnas.Lado_Minimo_Barras_En_Caras = mf_Lado_Minimo_Barras_En_Caras
            dlgBibliotecaColumnas.Cuantia_Minima_Usuario = mf_Columnas_Cuantia_Minima_Usuario
            dlgBibliotecaColumnas.Cuantia_Maxima_Usuario = mf_Columnas_Cuantia_Maxima_Usuario
            dlgBibliotecaColumnas.Columnas_Cuadradas_Simetricas = mb_Columnas_Cuadradas_Simetricas
            dlgBibliotecaColumnas.BarrasMinimasColumnasCirculares = mi_Columnas_Circulares_Barras_Minimas
            dlgBibliotecaColumnas.ColumnasCircularesEsquema = mi_Columnas_Circulares_Esquema

            dlgBibliotecaColumnas.Tipo_Seccion = miTipoSeccion_P

            dlgBibliotecaColumnas.Rec = Val(txtRec_P.Text)
            dlgBibliotecaColumnas.Dx = Val(txtDx_P.Text)
            dlgBibliotecaColumnas.Dy = Val(txtDy_P.Text)
            dlgBibliotecaColumnas.D = Val(txtD_P.Text)

            dlgBibliotecaColumnas.ShowDialog()
            If dlgBibliotecaColumnas.Modificado Then
                ' Hides rectangular results computed with the old library before the new settings
                ' are copied back.
                OcultarResultados_P()

                mi_Columna_Menor_Diametro = dlgBibliotecaColumnas.Menor_Diametro
                mi_Columna_Mayor_Diametro = dlgBibliotecaColumnas.Mayor_Diametro
                mi_BarraCantidadDiametros = dlgBibliotecaColumnas.BarraCantidadDiametros
                mf_Barra_Sep_Max_Columnas = dlgBibliotecaColumnas.Barra_Sep_Max_Columnas
                mf_Lado_Minimo_Barras_En_Caras = dlgBibliotecaColumnas.Lado_Minimo_Barras_En_Caras
                mf_Columnas_Cuantia_Minima_Usuario = dlgBibliotecaColumnas.Cuantia_Minima_Usuario
                mf_Columnas_Cuantia_Maxima_Usuario = dlgBibliotecaColumnas.Cuantia_Maxima_Usuario
                mb_Columnas_Cuadradas_Simetricas = dlgBibliotecaColumnas.Columnas_Cuadradas_Simetricas
                mi_Columnas_Circulares_Barras_Minimas = dlgBibliotecaColumnas.BarrasMinimasColumnasCirculares
                mi_Columnas_Circulares_Esquema = dlgBibliotecaColumnas.ColumnasCircularesEsquema

                txtRec_P.Text = Format(dlgBibliotecaColumnas.Rec, "0.#0#")
                txtDx_P.Text = Format(dlgBibliotecaColumnas.Dx, "0.#0#")
                txtDy_P.Text = Format(dlgBibliotecaColumnas.Dy, "0.#0#")
                txtD_P.Text = Format(dlgBibliotecaColumnas.D, "0.#0#")
            End If
            ' Disposed here, just as in the octagonal handler.
            dlgBibliotecaColumnas.Dispose()
            dlgBibliotecaColumnas = Nothing
        End If
    End Sub

    Private Sub cboEsquinaDiametro_P_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEsquinaDiametro_P.SelectedIndexChanged
        ' The flag is cleared before the side lists are rebuilt, so the combo events raised during
        ' the rebuild are ignored. It is set again afterwards.
        If mbActualizar_P Then
            mbActualizar_P = False
            ' Only rectangular sections have side bars that depend on the corner diameter. Passing
            ' 0, 0 asks RectangularLadosLlenar_P to keep the current side choices where they still
            ' fit. Other section types only re-run the check.
            If miTipoSeccion_P = CON_P_RECTANGULAR Then
                RectangularLadosLlenar_P(CType(Val(cboEsquinaDiametro_P.Text), Integer), 0, 0)
            Else
                Pandeo_Verificacion_P()
            End If
            mbActualizar_P = True
        End If
    End Sub

    Private Sub cboLadoXCantidad_P_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLadoXCantidad_P.SelectedIndexChanged
        If mbActualizar_P Then
            ' Equal Dx and Dy, together with the symmetric-square option, require the X and Y
            ' counts to match. In that case the Y count is overwritten with the X count.
            If Val(txtDx_P.Text) = Val(txtDy_P.Text) AndAlso mb_Columnas_Cuadradas_Simetricas Then
                If cboLadoXCantidad_P.Text <> cboLadoYCantidad_P.Text Then
                    MsgBox("Las cantidades de barras de los lados en columnas cuadradas tienen que ser iguales, de acuerdo a los criterios de diseño especificados." & vbCrLf &
                           "Se modificará la cantidad de barras en el lado Y para satisfacer este criterio." & vbCrLf & vbCrLf &
                           "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas.", vbInformation, "Atención")
                    ' The flag is off while the Y text is set, so a SelectedIndexChanged raised on
                    ' the Y combo does not start its own symmetry check and message.
                    mbActualizar_P = False
                    cboLadoYCantidad_P.Text = cboLadoXCantidad_P.Text
                    Pandeo_Verificacion_P()
                    mbActualizar_P = True
                Else
                    Pandeo_Verificacion_P()
                End If
            Else
                Pandeo_Verificacion_P()
            End If
        End If
    End Sub

    Private Sub cboLadoXDiametro_P_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLadoXDiametro_P.SelectedIndexChanged
        If mbActualizar_P Then
            If Val(txtDx_P.Text) = Val(txtDy_P.Text) AndAlso mb_Columnas_Cuadradas_Simetricas Then
                ' A differing Y diameter is overwritten with the X diameter. Every path then hands
                ' the corner diameter and the new X diameter to DiametroLadoXCambia_P.
                If cboLadoXDiametro_P.Text <> cboLadoYDiametro_P.Text Then
                    MsgBox("Las diámetros de las barras de los lados en columnas cuadradas tienen que ser iguales, de acuerdo a los criterios de diseño especificados." & vbCrLf &
                           "Se modificará el diámetro de las barras del lado Y para satisfacer este criterio." & vbCrLf & vbCrLf &
                           "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas.", vbInformation, "Atención")
                    mbActualizar_P = False
                    cboLadoYDiametro_P.Text = cboLadoXDiametro_P.Text
                    ' Both diameters are read back from the combo texts and converted with Val, so
                    ' empty text reaches DiametroLadoXCambia_P as 0.
                    DiametroLadoXCambia_P(CType(Val(cboEsquinaDiametro_P.Text), Integer), CType(Val(cboLadoXDiametro_P.Text), Integer))
                Else
                    DiametroLadoXCambia_P(CType(Val(cboEsquinaDiametro_P.Text), Integer), CType(Val(cboLadoXDiametro_P.Text), Integer))
                End If
            Else
                DiametroLadoXCambia_P(CType(Val(cboEsquinaDiametro_P.Text), Integer), CType(Val(cboLadoXDiametro_P.Text), Integer))
            End If
        End If
    End Sub

    Private Sub cboLadoYCantidad_P_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLadoYCantidad_P.SelectedIndexChanged
        If mbActualizar_P Then
            If Val(txtDx_P.Text) = Val(txtDy_P.Text) AndAlso mb_Columnas_Cuadradas_Simetricas Then
                ' This mirrors the X-count handler, except that here the Y value wins and the X
                ' count is overwritten.
                If cboLadoXCantidad_P.Text <> cboLadoYCantidad_P.Text Then
                    MsgBox("Las cantidades de barras de los lados en columnas cuadradas tienen que ser iguales, de acuerdo a los criterios de diseño especificados." & vbCrLf &
                           "Se modificará la cantidad de barras en el lado X para satisfacer este criterio." & vbCrLf & vbCrLf &
                           "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas.", vbInformation, "Atención")
                    ' Cleared so that setting the X text does not run the X handler's symmetry
                    ' check.
                    mbActualizar_P = False
                    cboLadoXCantidad_P.Text = cboLadoYCantidad_P.Text
                    Pandeo_Verificacion_P()
                    mbActualizar_P = True
                Else
                    Pandeo_Verificacion_P()
                End If
            Else
                Pandeo_Verificacion_P()
            End If
        End If
    End Sub

    Private Sub cboLadoYDiametro_P_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLadoYDiametro_P.SelectedIndexChanged
        If mbActualizar_P Then
            If Val(txtDx_P.Text) = Val(txtDy_P.Text) AndAlso mb_Columnas_Cuadradas_Simetricas Then
                ' This mirrors the X-diameter handler: the X diameter is overwritten with the Y
                ' diameter, and then DiametroLadoYCambia_P receives the corner diameter and the Y
                ' diameter.
                If cboLadoXDiametro_P.Text <> cboLadoYDiametro_P.Text Then
                    MsgBox("Las diámetros de las barras de los lados en columnas cuadradas tienen que ser iguales, de acuerdo a los criterios de diseño especificados." & vbCrLf &
                           "Se modificará el diámetro de las barras del lado X para satisfacer este criterio." & vbCrLf & vbCrLf &
                           "Si quiere modificar este valor haga click en el botón 'Armaduras' y genere una nueva biblioteca de armado de columnas.", vbInformation, "Atención")
                    mbActualizar_P = False
                    cboLadoXDiametro_P.Text = cboLadoYDiametro_P.Text
                    DiametroLadoYCambia_P(CType(Val(cboEsquinaDiametro_P.Text), Integer), CType(Val(cboLadoYDiametro_P.Text), Integer))
                Else
                    DiametroLadoYCambia_P(CType(Val(cboEsquinaDiametro_P.Text), Integer), CType(Val(cboLadoYDiametro_P.Text), Integer))
                End If
            Else
                DiametroLadoYCambia_P(CType(Val(cboEsquinaDiametro_P.Text), Integer), CType(Val(cboLadoYDiametro_P.Text), Integer))
            End If
        End If
    End Sub

    Private Sub btnDiagramaInteraccion_V_Click(sender As Object, e As EventArgs) Handles btnDiagramaInteraccion_V.Click
        ' The shear tab draws its diagram with an angle of 0, and no angle dialog is shown.
        DiagramaInteraccion(miTipoSeccion_V, 0)
    End Sub

    Private Sub btnDiagramaInteraccionPM_O_Click(sender As Object, e As EventArgs) Handles btnDiagramaInteraccionPM_O.Click
        Dim dlgDiagramaPM As New frmDiagramaPM
        Dim i As Integer
        ' Both arrays hold one entry per grid row. With zero rows they are empty, the loop does
        ' not run, and the dialog receives empty lists.
        Dim astrEstados(dgvEsfuerzos_O.RowCount - 1) As String
        Dim afEstadosAngulos(dgvEsfuerzos_O.RowCount - 1) As Double

        For i = 0 To dgvEsfuerzos_O.RowCount - 1
            ' Each label combines the text in the first cell with Mx from the third cell and My
            ' from the fourth cell, both rounded to two decimals. Val turns empty or non-numeric
            ' cells into 0.
            astrEstados(i) = Convert.ToString(dgvEsfuerzos_O.Rows(i).Cells(0).Value) & " - Mx=" & Format(Round(Val(dgvEsfuerzos_O.Rows(i).Cells(2).Value), 2), "0.##") & " - My=" & Format(Round(Val(dgvEsfuerzos_O.Rows(i).Cells(3).Value), 2), "0.##")
            ' IIf evaluates both of its arguments, so the Atan division runs even when Mx is 0.
            ' With Doubles this gives Infinity, or NaN when My is also 0, rather than an error,
            ' and 90 is what gets stored. Otherwise the angle is atan(|My|/|Mx|) in degrees,
            ' from 0 to 90. For example, Mx=20 and My=10 give atan(0.5) = 26.57.
            afEstadosAngulos(i) = IIf(Val(dgvEsfuerzos_O.Rows(i).Cells(2).Value) = 0, 90, Round(Atan(Abs(Val(dgvEsfuerzos_O.Rows(i).Cells(3).Value)) / (Abs(Val(dgvEsfuerzos_O.Rows(i).Cells(2).Value)))) * 180 / 3.141592653589793, 2))
        Next
        dlgDiagramaPM.AnguloLambda = mfAnguloLambda 'ultimo valor introducido en el diagrama de interacción
        dlgDiagramaPM.Estados = astrEstados ' Estados de carga del diagrama
        dlgDiagramaPM.EstadosAngulos = afEstadosAngulos 'Angulos de los estados de carga del diagrama
        dlgDiagramaPM.ShowDialog()
        ' The chosen angle is stored and the diagram drawn only when the dialog was not cancelled.
        ' The stored value is offered again as the starting angle the next time.
        If Not dlgDiagramaPM.Cancelado Then
            mfAnguloLambda = dlgDiagramaPM.AnguloLambda
            DiagramaInteraccion(miTipoSeccion_O, dlgDiagramaPM.AnguloLambda)
        End If
        ' The dialog is disposed whether or not it was cancelled.
        dlgDiagramaPM.Dispose()
    End Sub

    Private Sub cboEsquinaCantidad_P_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEsquinaCantidad_P.SelectedIndexChanged
        ' A change in the number of corner bars does not affect the side lists, so only the check
        ' is re-run.
        If mbActualizar_P Then
            Pandeo_Verificacion_P()
        End If
    End Sub
#End Region

#Region "f - Flexión Uniaxial"
    Private Sub btnGuardar_F_Click(sender As Object, e As EventArgs) Handles btnGuardar_F.Click
        ' Both buttons on this tab go through CapturarSalvar_F. The Save button passes True and
        ' the Capture button passes False.
        CapturarSalvar_F(True)
    End Sub

    Private Sub btnCapturar_F_Click(sender As Object, e As EventArgs) Handles btnCapturar_F.Click
        CapturarSalvar_F(False)
    End Sub
#End Region

#Region "v - Corte"
    Private Sub btnGuardar_V_Click(sender As Object, e As EventArgs) Handles btnGuardar_V.Click
        ' Same pairing for shear: True from the Save button and False from Capture.
        CapturarSalvar_V(True)
    End Sub

    Private Sub btnCapturar_V_Click(sender As Object, e As EventArgs) Handles btnCapturar_V.Click
        CapturarSalvar_V(False)
    End Sub
#End Region

#Region "o - Octogonal"
    Private Sub btnGuardar_O_Click(sender As Object, e As EventArgs) Handles btnGuardar_O.Click
        ' Same pairing for the octagonal tab.
        CapturarSalvar_O(True)
    End Sub

    Private Sub btnCapturar_O_Click(sender As Object, e As EventArgs) Handles btnCapturar_O.Click
        CapturarSalvar_O(False)
    End Sub
#End Region

#Region "p - Prisma Rectangular"
    Private Sub btnGuardar_P_Click(sender As Object, e As EventArgs) Handles btnGuardar_P.Click
        ' Same pairing for the rectangular tab.
        CapturarSalvar_P(True)
    End Sub

    Private Sub btnCapturar_P_Click(sender As Object, e As EventArgs) Handles btnCapturar_P.Click
        CapturarSalvar_P(False)
    End Sub
#End Region

#Region "c - Circular"
    Private Sub btnGuardar_C_Click(sender As Object, e As EventArgs) Handles btnGuardar_C.Click
        ' Same pairing for the circular tab: True from the Save button.
        CapturarSalvar_C(True)
    End Sub

    Private Sub btnCapturar_C_Click(sender As Object, e As EventArgs) Handles btnCapturar_C.Click
        ' False from the Capture button.
        CapturarSalvar_C(False)
    End Sub
#End Region

End Class
