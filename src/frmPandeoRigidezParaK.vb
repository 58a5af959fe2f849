' Dialog that computes the bending stiffness EI = Ec · Ig · factor of a concrete section about one
' local axis and writes the chosen geometry and EI back into shared arrays indexed by element
' number and axis. The caller sets Elemento and Eje before the form loads. Load uses them to fill
' defaults from those arrays and preselect the stored section type. Clicking a section picture
' sets miTipoSeccion, and SeccionElige then switches the visible inputs. Each dimension box
' recomputes on Leave through CalcularEI, which relies on CalcularIg. Accept recomputes once more
' and stores values only if that succeeds.
Option Compare Text
Public Class frmPandeoRigidezParaK

#Region "Declaraciones variables"
    Private mbEsViga As Boolean
    Private miTipoSeccion As Integer
    Private miElemento As Integer
    Private miEje As Integer
    Private mbEditing As Boolean
#End Region

    ''' <summary>
    ''' Must be set before the form loads, since Load reads miElemento to pick the stiffness factor
    ''' and the stored section.
    ''' </summary>
    Public WriteOnly Property Elemento() As Integer
        Set(ByVal Value As Integer)
            miElemento = Value
        End Set
    End Property

    ''' <summary>
    ''' Zero selects local axis X in the title and any other value selects Y; the value is also used
    ''' directly as the second array index, and the accept logic for elements 1, 4 and 7 writes
    ''' indices 0 and 1.
    ''' </summary>
    Public WriteOnly Property Eje() As Integer
        Set(ByVal Value As Integer)
            miEje = Value
        End Set
    End Property

    Private Sub frmRigidezParaK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Configuro idioma para que tome los puntos como separadores decimales
        Application.CurrentCulture = New System.Globalization.CultureInfo("EN-US")

        If miEje = 0 Then
            Me.Text = "Cálculo de rigideces EI para el pandeo alrededor del eje local X de la sección de la columna"
        Else
            Me.Text = "Cálculo de rigideces EI para el pandeo alrededor del eje local Y de la sección de la columna"
        End If

        'Cargo los valores por defecto
        txtEc.Text = Math.Round(gdblEc, 0)

        ' Elements 1, 4 and 7 get factor 0.70 and no T-section pictures, while 2, 3, 5 and 6 get
        ' 0.35 and the T pictures. Any other number matches neither case and leaves visibility and
        ' txtF as designed.
        Select Case miElemento
            Case 1, 4, 7
                mbEsViga = False
                picSeccion3.Visible = False
                picSeccion3A.Visible = False
                txtF.Text = "0.70"
            Case 2, 3, 5, 6
                mbEsViga = True
                picSeccion3.Visible = True
                picSeccion3A.Visible = True
                txtF.Text = "0.35"
        End Select

        ' A stored type of 0 means no section chosen yet, so the boxes keep their designer values
        ' and no result appears until the user clicks a section.
        miTipoSeccion = giPandeoTipoSeccion(miElemento, miEje)

        If miTipoSeccion > 0 Then
            txtB.Text = Format(gfPandeoB(miElemento, miEje), "0.#0#")
            txtH.Text = Format(gdblPandeoH(miElemento, miEje), "0.#0#")
            ' A circular diameter is kept in the same H array, so both boxes receive that value
            ' and the chosen type decides which one is read.
            txtD.Text = Format(gdblPandeoH(miElemento, miEje), "0.#0#")

            SeccionElige()
            CalcularEI()
            pnlValoresCalculados.Visible = True
        End If
        ToolTipLoad()
    End Sub

    ''' <summary>
    ''' Sets tooltips whose text does not depend on the section type; the B and Ig tooltips are set
    ''' per type in the Seccion routines.
    ''' </summary>
    Private Sub ToolTipLoad()

        Dim cs As String

        cs = "Sección rectangular"
        ToolTip1.SetToolTip(picSeccion1, cs)
        ToolTip1.SetToolTip(picSeccion1A, cs)
        cs = "Sección circular"
        ToolTip1.SetToolTip(picSeccion2, cs)
        ToolTip1.SetToolTip(picSeccion2A, cs)
        cs = "Sección T"
        ToolTip1.SetToolTip(picSeccion3, cs)
        ToolTip1.SetToolTip(picSeccion3A, cs)

        cs = "Sección T"
        ToolTip1.SetToolTip(picSeccion3, cs)
        ToolTip1.SetToolTip(picSeccion3A, cs)

        cs = "Altura de la sección"
        ToolTip1.SetToolTip(lblH, cs)
        ToolTip1.SetToolTip(txtH, cs)

        cs = "Diámetro de la sección"
        ToolTip1.SetToolTip(lblD, cs)
        ToolTip1.SetToolTip(txtD, cs)

        cs = "Módulo de elasticidad del hormigón (ver Art. 8.5.1.)"
        ToolTip1.SetToolTip(lblEc, cs)
        ToolTip1.SetToolTip(txtEc, cs)

        cs = "Factor de reducción de la rigidez que tiene en cuenta la presencia de zonas fisuradas a lo largo del elemento (ver Tabla 10.11.1)"
        ToolTip1.SetToolTip(lblF, cs)
        ToolTip1.SetToolTip(txtF, cs)

        cs = "Rigidez de la sección"
        ToolTip1.SetToolTip(lblEI, cs)
        ToolTip1.SetToolTip(txtEI, cs)
    End Sub


    Private Sub picSeccion1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSeccion1.Click
        miTipoSeccion = 1
        SeccionElige()
    End Sub

    Private Sub picSeccion2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSeccion2.Click
        miTipoSeccion = 2
        SeccionElige()
    End Sub

    Private Sub picSeccion3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSeccion3.Click
        miTipoSeccion = 3
        SeccionElige()
    End Sub

    Private Sub SeccionElige()

        ' The three plain pictures are raised first and then only the selected type's "A" picture,
        ' so it ends up in front of the others in the z-order. With type 0 no "A" picture is
        ' raised and the input layout stays unchanged.
        picSeccion1.BringToFront()
        picSeccion2.BringToFront()
        picSeccion3.BringToFront()

        Select Case miTipoSeccion
            Case 1
                picSeccion1A.BringToFront()
                SeccionRectangular()

            Case 2
                picSeccion2A.BringToFront()
                SeccionCircular()

            Case 3
                picSeccion3A.BringToFront()
                SeccionT()
        End Select

    End Sub

    Private Sub SeccionRectangular()
        lblB.Text = "b (m) ="
        Dim cs As String = "Ancho de la sección"
        ToolTip1.SetToolTip(lblB, cs)
        ToolTip1.SetToolTip(txtB, cs)

        cs = "Momento de inercia de la sección total o bruta del elemento de hormigón con " & vbCrLf & "respecto al eje baricéntrico, sin considerar la armadura"
        ToolTip1.SetToolTip(lblIg, cs)
        ToolTip1.SetToolTip(txtIg, cs)

        ' The result panel is hidden here and shown again only when CalcularEI succeeds, so an EI
        ' left over from the previous type does not stay visible.
        pnlDimensiones.Visible = True
        pnlPropiedades.Visible = True
        pnlValoresCalculados.Visible = False

        picSeccion1_K.Visible = True
        picSeccion2_K.Visible = False
        PicSeccion3_K.Visible = False

        lblB.Visible = True
        txtB.Visible = True
        lblH.Visible = True
        txtH.Visible = True
        lblD.Visible = False
        txtD.Visible = False

        ' Recalculation runs only when both boxes have text, so empty boxes leave the result
        ' hidden without an error message.
        If txtB.Text <> "" AndAlso txtH.Text <> "" Then
            CalcularEI()
        End If
    End Sub

    Private Sub SeccionCircular()

        Dim cs As String
        cs = "Ancho de la sección"
        cs = "Momento de inercia de la sección total o bruta del elemento de hormigón con " & vbCrLf & "respecto al eje baricéntrico, sin considerar la armadura"
        ToolTip1.SetToolTip(lblIg, cs)
        ToolTip1.SetToolTip(txtIg, cs)


        pnlDimensiones.Visible = True
        pnlPropiedades.Visible = True
        pnlValoresCalculados.Visible = False

        picSeccion1_K.Visible = False
        picSeccion2_K.Visible = True
        PicSeccion3_K.Visible = False

        lblB.Visible = False
        txtB.Visible = False
        lblH.Visible = False
        txtH.Visible = False
        lblD.Visible = True
        txtD.Visible = True

        ' A circular section needs only the diameter.
        If txtD.Text <> "" Then
            CalcularEI()
        End If

    End Sub

    Private Sub SeccionT()
        lblB.Text = "bw (m) ="
        Dim cs As String = "Ancho del alma de la sección"
        ToolTip1.SetToolTip(lblB, cs)
        ToolTip1.SetToolTip(txtB, cs)

        cs = "Momento de inercia de la sección total o bruta del elemento de hormigón con " & vbCrLf & "respecto al eje baricéntrico, sin considerar la armadura."
        ' Ig for a T section uses 2·bw as the width; for example, bw = 0.20 m and h = 0.60 m give
        ' 2·0.20·0.216/12 = 0.0072 m4.
        cs &= vbCrLf & "Se calcula el valor del momento de inercia de una sección rectangular de ancho b = 2 bw y de altura h."
        ToolTip1.SetToolTip(lblIg, cs)
        ToolTip1.SetToolTip(txtIg, cs)

        pnlDimensiones.Visible = True
        pnlPropiedades.Visible = True
        pnlValoresCalculados.Visible = False

        picSeccion1_K.Visible = False
        picSeccion2_K.Visible = False
        PicSeccion3_K.Visible = True

        lblB.Visible = True
        txtB.Visible = True
        lblH.Visible = True
        txtH.Visible = True
        lblD.Visible = False
        txtD.Visible = False

        If txtB.Text <> "" AndAlso txtH.Text <> "" Then
            CalcularEI()
        End If
    End Sub


    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#Region "Procedimientos de cálculo"
    ''' <summary>
    ''' Writes Ig into txtIg and returns True when the dimensions for the current type are numeric
    ''' and positive; otherwise it returns False and leaves txtIg as it was. A type outside 1 to 3,
    ''' such as 0 before any choice, matches no case and returns the Boolean default False.
    ''' </summary>
    Private Function CalcularIg() As Boolean

        Select Case miTipoSeccion
            Case 1
                If IsNumeric(txtB.Text) AndAlso Val(txtB.Text) > 0 AndAlso _
                    IsNumeric(txtH.Text) AndAlso Val(txtH.Text) > 0 Then

                    ' Example: b = 0.30 and h = 0.50 give 0.30·0.125/12 = 0.003125 m4, and
                    ' rounding to 8 decimals matches the format's eight optional digits.
                    txtIg.Text = Format(Math.Round(Val(txtB.Text) * Val(txtH.Text) ^ 3 / 12, 8), "0.########")
                    Return True
                Else
                    Return False
                End If

            Case 2
                If IsNumeric(txtD.Text) AndAlso Val(txtD.Text) > 0 Then

                    ' Example: d = 0.40 gives π·0.0256/64, about 0.00125664 m4 after rounding.
                    txtIg.Text = Format(Math.Round(Math.PI * Val(txtD.Text) ^ 4 / 64, 8), "0.########")
                    Return True
                Else
                    Return False
                End If

            Case 3
                If IsNumeric(txtB.Text) AndAlso Val(txtB.Text) > 0 AndAlso _
                    IsNumeric(txtH.Text) AndAlso Val(txtH.Text) > 0 Then

                    txtIg.Text = Format(Math.Round(2 * Val(txtB.Text) * Val(txtH.Text) ^ 3 / 12, 8), "0.########")
                    Return True
                Else
                    Return False
                End If
        End Select

    End Function

    ''' <summary>
    ''' Ec and the factor are read straight from their boxes with Val, so unreadable text there
    ''' counts as 0 and gives EI = 0 with no message; only a geometry failure is reported.
    ''' </summary>
    Private Function CalcularEI() As Boolean

        If CalcularIg() Then
            ' Example: Ec = 25000 with the rectangle above and factor 0.70 gives
            ' 25000·0.003125·0.70 = 54.6875, shown as 54.69. Ig is read back from its formatted
            ' text, so it enters the product at 8 decimals.
            txtEI.Text = Format(Math.Round(Val(txtEc.Text) * Val(txtIg.Text) * Val(txtF.Text), 2), "0.##")
            pnlValoresCalculados.Visible = True
            Me.btnAceptar.Focus()
            Return True
        Else
            ' Bad geometry clears EI and shows the message, and because the Leave handlers call
            ' this method, the message appears every time a box with bad data loses focus.
            AnulaCalculo()
            MsgBox("Hay algún error en la geometría de la sección, revise los datos.", MsgBoxStyle.Critical, "Atención")
            Return False
        End If

    End Function

#End Region

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        ' With no EI, or with boxes that no longer give one (Enter does not leave the box), the
        ' dialog closes without storing anything, and the modal result becomes Cancel.
        If txtEI.Text <> "" AndAlso CalcularEI() Then
            Select Case miElemento
                Case 1, 4, 7
                    ' Elements 1, 4 and 7 store the section for both axes at once, and a rectangle
                    ' is mirrored. For example, b = 0.30 and h = 0.50 entered about X give axis Y
                    ' the values b = 0.50 and h = 0.30. Any type other than circular is saved as
                    ' 1, since these elements show no T option.
                    If miTipoSeccion = 2 Then
                        giPandeoTipoSeccion(miElemento, 0) = 2
                        giPandeoTipoSeccion(miElemento, 1) = 2
                        gdblPandeoH(miElemento, 0) = Val(txtD.Text)
                        gdblPandeoH(miElemento, 1) = Val(txtD.Text)
                    Else
                        giPandeoTipoSeccion(miElemento, 0) = 1
                        giPandeoTipoSeccion(miElemento, 1) = 1
                        If miEje = 0 Then
                            gfPandeoB(miElemento, 0) = Val(txtB.Text)
                            gdblPandeoH(miElemento, 0) = Val(txtH.Text)
                            gfPandeoB(miElemento, 1) = Val(txtH.Text)
                            gdblPandeoH(miElemento, 1) = Val(txtB.Text)
                        Else
                            gfPandeoB(miElemento, 1) = Val(txtB.Text)
                            gdblPandeoH(miElemento, 1) = Val(txtH.Text)

                            gfPandeoB(miElemento, 0) = Val(txtH.Text)
                            gdblPandeoH(miElemento, 0) = Val(txtB.Text)
                        End If
                    End If

                Case 2, 3, 5, 6
                    ' Other elements store only the axis being edited, type 3 included.
                    giPandeoTipoSeccion(miElemento, miEje) = miTipoSeccion
                    If miTipoSeccion = 2 Then
                        gdblPandeoH(miElemento, miEje) = Val(txtD.Text)
                    Else
                        gfPandeoB(miElemento, miEje) = Val(txtB.Text)
                        gdblPandeoH(miElemento, miEje) = Val(txtH.Text)
                    End If
            End Select

            ' EI is stored only for the current axis, even when the geometry was written for both
            ' axes.
            gfPandeoEI(miElemento, miEje) = Val(txtEI.Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()

    End Sub

    Private Sub txtB_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtB.Leave
        ' Val turns unreadable text into 0, so "abc" becomes "0.00" and the calculation that
        ' follows reports a geometry error; "0.3" becomes "0.30" and "0.125" stays as it is.
        txtB.Text = Format(Val(txtB.Text), "0.#0#")
        CalcularEI()
    End Sub

    Private Sub txtD_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtD.Leave
        txtD.Text = Format(Val(txtD.Text), "0.#0#")
        CalcularEI()
    End Sub

    Private Sub txtH_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtH.Leave
        txtH.Text = Format(Val(txtH.Text), "0.#0#")
        CalcularEI()
    End Sub

    ''' <summary>
    ''' Leaves txtEI empty, which makes Accept close without storing anything until a later
    ''' calculation succeeds.
    ''' </summary>
    Private Sub AnulaCalculo()
        pnlValoresCalculados.Visible = False
        txtEI.Text = ""
    End Sub

End Class
