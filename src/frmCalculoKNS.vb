' Computes the effective length factor k for buckling of a column in a non-sway frame, about one
' local axis at a time. The caller sets the case, subcase, axis and unbraced length, shows the
' form as a dialog, and reads K after OK. Ideal end conditions give a fixed k. Elastic end
' conditions build the restraint ratios Ψ from stiffness EI and length pairs in the shared arrays
' gfPandeoEI and gfPandeoL, indexed by element 1 to 7 and by axis, then solve for k with one of
' three formulas. Length edits write back to those shared arrays, and any change clears the shown
' results so a stale k cannot be accepted.
Option Compare Text
Option Explicit On

Imports DimCirsoc201.Main

''' <summary>
''' Form state is the selected case and subcase, the axis index, and two flags. One flag suppresses
''' event handlers during Load; the other gates acceptance of the result.
''' </summary>
Public Class frmCalculoKNS

    ''' <summary>
    ''' Case numbers 1 to 3 are ideal end conditions with a fixed k. Cases 4 to 6 need Ψ values and
    ''' a calculation; there, subcases 1 to 4 apply to cases 4 and 5, and 1 to 8 apply to case 6.
    ''' </summary>
    Private Const CON_BIARTICULADA As Integer = 1
    Private Const CON_EMPOTRADA_ARTICULADA As Integer = 2
    Private Const CON_EMPOTRADA_EMPOTRADA As Integer = 3
    Private Const CON_ARTICULADA_ELASTICA As Integer = 4
    Private Const CON_EMPOTRADA_ELASTICA As Integer = 5
    Private Const CON_COLUMNA_INTERMEDIA As Integer = 6
    Private Const PSI As Char = "Ψ"c
    ''' <summary>
    ''' Defaults to the intermediate-column case, so the form opens on that layout when the caller
    ''' never sets CasoPandeo.
    ''' </summary>
    Private miCaso As Integer = 6
    Private miSubCaso As Integer
    ''' <summary>
    ''' Used directly as the second index of the shared EI and length arrays: 0 for the X axis, 1
    ''' for the Y axis.
    ''' </summary>
    Private miEje As Integer
    ''' <summary>
    ''' Lower bound for the height of the column under study; ChequearDatos rejects any txtL4 value
    ''' smaller than this.
    ''' </summary>
    Private mdblLongitudSinApoyos As Double
    ''' <summary>
    ''' Holds the last computed k at full precision until btnAceptar replaces it with the rounded
    ''' value shown in lblK.
    ''' </summary>
    Private mfK As Double
    ''' <summary>
    ''' True only while Load fills the text boxes, so their TextChanged handlers and the formula
    ''' radio handlers do nothing during that phase.
    ''' </summary>
    Private mbCargando As Boolean
    ''' <summary>
    ''' Set by a finished btnCalcular run or by picking an ideal case. Cleared when an elastic case
    ''' is chosen or a new calculation starts, so btnAceptar refuses results from an earlier layout.
    ''' </summary>
    Private mbCalculado As Boolean


    ''' <summary>
    ''' The caller may preset the case before showing the form and read back the one the user
    ''' finally chose.
    ''' </summary>
    Public Property CasoPandeo() As Integer
        Get
            Return miCaso
        End Get
        Set(ByVal value As Integer)
            miCaso = value
        End Set
    End Property

    ''' <summary>
    ''' Only meaningful for cases 4 to 6; the case 4 and 5 click handlers reset any value above 4 to
    ''' 1 because those layouts have only four subcases.
    ''' </summary>
    Public Property SubCasoPandeo() As Integer
        Get
            Return miSubCaso
        End Get
        Set(ByVal value As Integer)
            miSubCaso = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads, because Load reads it to pick the title and the array
    ''' column.
    ''' </summary>
    Public WriteOnly Property Eje() As Integer
        Set(ByVal value As Integer)
            miEje = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before Calcular is pressed; a value of zero makes the unbraced-length check in
    ''' ChequearDatos always pass.
    ''' </summary>
    Public WriteOnly Property LongitudSinApoyos() As Double
        Set(ByVal value As Double)
            mdblLongitudSinApoyos = value
        End Set
    End Property

    ''' <summary>
    ''' Valid only after the dialog returned OK. It holds k rounded to two decimals, as parsed back
    ''' from lblK.
    ''' </summary>
    ReadOnly Property K() As Double
        Get
            Return mfK
        End Get
    End Property

    ''' <summary>
    ''' Order matters here: the culture is set, the loading flag raised, EI and lengths copied from
    ''' the shared arrays into the controls, and the case layout drawn before the flag drops.
    ''' Filling the text boxes with the flag down would fire TextChanged and clear results mid-load.
    ''' </summary>
    Private Sub frmCalculoKNS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Val always parses a dot as the decimal separator. Forcing EN-US on the UI thread makes
        ' Format and the implicit Double-to-String conversions write dots too, so numbers written
        ' to labels and text boxes read back unchanged.
        System.Windows.Forms.Application.CurrentCulture = New System.Globalization.CultureInfo("EN-US")

        mbCargando = True

        ' Any nonzero axis value is titled as the Y axis.
        If miEje = 0 Then
            Me.Text = "Cálculo de k(ns) para el pandeo alrededor del eje local X de sistemas indesplazables"
        Else
            Me.Text = "Cálculo de k(ns) para el pandeo alrededor del eje local Y de sistemas indesplazables"
        End If


        ' The stiffness of the column under study (element 4) is always recomputed from its
        ' section, overwriting any stored value. Section type 1 uses b·h³/12 with the width and
        ' depth stored per axis. Any other type uses π·h⁴/64, which gives the same value for both
        ' axes. Both forms are multiplied by gdblEc and 0.7 and rounded to two decimals. Example:
        ' Ec 20000, b 0.3, h 0.5 gives 20000·0.7·0.3·0.125/12 = 43.75.
        If giPandeoTipoSeccion(4, miEje) = 1 Then
            gfPandeoEI(4, 0) = System.Math.Round(gdblEc * 0.7 * gfPandeoB(4, 0) * gdblPandeoH(4, 0) ^ 3 / 12, 2)
            gfPandeoEI(4, 1) = System.Math.Round(gdblEc * 0.7 * gfPandeoB(4, 1) * gdblPandeoH(4, 1) ^ 3 / 12, 2)
        Else
            gfPandeoEI(4, 0) = System.Math.Round(gdblEc * 0.7 * System.Math.PI * gdblPandeoH(4, 0) ^ 4 / 64, 2)
            gfPandeoEI(4, 1) = gfPandeoEI(4, 0)
        End If

        ' "0.##" prints at most two decimals and drops trailing zeros, so 43.75 shows as
        ' "EI=43.75" and 40 as "EI=40".
        lblEJ4.Text = "EI=" & Format(gfPandeoEI(4, miEje), "0.##")

        ' When no stiffness has been given for the upper column, it takes the value of the column
        ' under study and writes it back to the shared array; so the label always has a number.
        If gfPandeoEI(1, miEje) <> 0 Then
            lblEJ1.Text = "EI=" & Format(gfPandeoEI(1, miEje), "0.##")
        Else
            gfPandeoEI(1, miEje) = gfPandeoEI(4, miEje)
            lblEJ1.Text = "EI=" & Format(gfPandeoEI(1, miEje), "0.##")
        End If
        
        ' Beam stiffnesses get no default. When zero, the label keeps its designer text, and
        ' ChequearDatos then reports that the stiffness is missing whenever that beam is part of
        ' the chosen layout.
        If gfPandeoEI(2, miEje) <> 0 Then
            lblEJ2.Text = "EI=" & Format(gfPandeoEI(2, miEje), "0.##")
        End If
        If gfPandeoEI(3, miEje) <> 0 Then
            lblEJ3.Text = "EI=" & Format(gfPandeoEI(3, miEje), "0.##")
        End If
        If gfPandeoEI(5, miEje) <> 0 Then
            lblEJ5.Text = "EI=" & Format(gfPandeoEI(5, miEje), "0.##")
        End If
        If gfPandeoEI(6, miEje) <> 0 Then
            lblEJ6.Text = "EI=" & Format(gfPandeoEI(6, miEje), "0.##")
        End If
        ' The lower column defaults to the stiffness of the column under study, in the same way as
        ' the upper column.
        If gfPandeoEI(7, miEje) <> 0 Then
            lblEJ7.Text = "EI=" & Format(gfPandeoEI(7, miEje), "0.##")
        Else
            gfPandeoEI(7, miEje) = gfPandeoEI(4, miEje)
            lblEJ7.Text = "EI=" & Format(gfPandeoEI(7, miEje), "0.##")
        End If

        ' Zero lengths are left blank rather than shown as 0. "0.#0#" forces two decimals and
        ' allows a third, so 3 shows as "3.00" and 3.4567 as "3.457".
        If gfPandeoL(1, miEje) <> 0 Then
            txtL1.Text = Format(gfPandeoL(1, miEje), "0.#0#")
        End If
        If gfPandeoL(2, miEje) <> 0 Then
            txtL2.Text = Format(gfPandeoL(2, miEje), "0.#0#")
        End If
        If gfPandeoL(3, miEje) <> 0 Then
            txtL3.Text = Format(gfPandeoL(3, miEje), "0.#0#")
        End If
        If gfPandeoL(4, miEje) <> 0 Then
            txtL4.Text = Format(gfPandeoL(4, miEje), "0.#0#")
        End If
        If gfPandeoL(5, miEje) <> 0 Then
            txtL5.Text = Format(gfPandeoL(5, miEje), "0.#0#")
        End If
        If gfPandeoL(6, miEje) <> 0 Then
            txtL6.Text = Format(gfPandeoL(6, miEje), "0.#0#")
        End If
        If gfPandeoL(7, miEje) <> 0 Then
            txtL7.Text = Format(gfPandeoL(7, miEje), "0.#0#")
        End If

        ' Called before the Ψ captions are set, because MostrarCasoPandeo hides and clears many
        ' controls and calls BorrarResultados.
        MostrarCasoPandeo()


        lblPsiA_1.Text = "Ψs ="
        lblPsiB_1.Text = "Ψi ="

        ToolTipLoad()

        mbCargando = False

    End Sub

    ''' <summary>
    ''' Assigns one hint per control. The same text is shared by the on and off pictures of each
    ''' case, by all subcase thumbnails, and by all four beams. lblEJ4 is assigned twice, and the
    ''' second text wins.
    ''' </summary>
    Private Sub ToolTipLoad()

        Dim sMensaje As String

        sMensaje = "Columna biarticulada (caso ideal)"
        ToolTip1.SetToolTip(picKaa_off, sMensaje)
        ToolTip1.SetToolTip(picKaa_on, sMensaje)
        sMensaje = "Columna empotrada-articulada (caso ideal)"
        ToolTip1.SetToolTip(picKea_off, sMensaje)
        ToolTip1.SetToolTip(picKea_on, sMensaje)
        sMensaje = "Columna empotrada-empotrada (caso ideal)"
        ToolTip1.SetToolTip(picKee_off, sMensaje)
        ToolTip1.SetToolTip(picKee_on, sMensaje)
        sMensaje = "Columna de piso inferior articulada en la base"
        ToolTip1.SetToolTip(picKan_off, sMensaje)
        ToolTip1.SetToolTip(picKan_on, sMensaje)
        sMensaje = "Columna de piso inferior empotrada en la base"
        ToolTip1.SetToolTip(picKen_off, sMensaje)
        ToolTip1.SetToolTip(picKen_on, sMensaje)
        sMensaje = "Columna de piso intermedio o piso superior"
        ToolTip1.SetToolTip(picKnn_off, sMensaje)
        ToolTip1.SetToolTip(picKnn_on, sMensaje)

        sMensaje = "Para analizar el pandeo alrededor del eje X se deben considerar las vigas que están en la dirección del eje Y y viceversa, ver los colores del dibujo."
        ToolTip1.SetToolTip(picColumna, sMensaje)

        sMensaje = "Haga click aquí para elegir la configuración deseada."
        ToolTip1.SetToolTip(picKnn1_m, sMensaje)
        ToolTip1.SetToolTip(picKnn2_m, sMensaje)
        ToolTip1.SetToolTip(picKnn3_m, sMensaje)
        ToolTip1.SetToolTip(picKnn4_m, sMensaje)
        ToolTip1.SetToolTip(picKnn5_m, sMensaje)
        ToolTip1.SetToolTip(picKnn6_m, sMensaje)
        ToolTip1.SetToolTip(picKnn7_m, sMensaje)
        ToolTip1.SetToolTip(picKnn8_m, sMensaje)
        ToolTip1.SetToolTip(picKan1_m, sMensaje)
        ToolTip1.SetToolTip(picKan2_m, sMensaje)
        ToolTip1.SetToolTip(picKan3_m, sMensaje)
        ToolTip1.SetToolTip(picKan4_m, sMensaje)
        ToolTip1.SetToolTip(picKen1_m, sMensaje)
        ToolTip1.SetToolTip(picKen2_m, sMensaje)
        ToolTip1.SetToolTip(picKen3_m, sMensaje)
        ToolTip1.SetToolTip(picKen4_m, sMensaje)

        sMensaje = "Ingrese aquí la altura total de la columna superior en m, de piso a piso."
        ToolTip1.SetToolTip(txtL1, sMensaje)
        sMensaje = "Ingrese aquí la altura total de la columna en estudio en m, de piso a piso."
        ToolTip1.SetToolTip(txtL4, sMensaje)
        sMensaje = "Ingrese aquí la altura total de la columna inferior en m, de piso a piso."
        ToolTip1.SetToolTip(txtL7, sMensaje)
        sMensaje = "Ingrese aquí el largo total de la viga en m, entre ejes de columna."
        ToolTip1.SetToolTip(txtL2, sMensaje)
        ToolTip1.SetToolTip(txtL3, sMensaje)
        ToolTip1.SetToolTip(txtL5, sMensaje)
        ToolTip1.SetToolTip(txtL6, sMensaje)
 
        sMensaje = "Rigidez de la viga en MN m2. Pulsar el botón de la derecha para ingresarla o modificarla."
        ToolTip1.SetToolTip(lblEJ2, sMensaje)
        ToolTip1.SetToolTip(lblEJ3, sMensaje)
        ToolTip1.SetToolTip(lblEJ5, sMensaje)
        ToolTip1.SetToolTip(lblEJ6, sMensaje)

        sMensaje = "Pulse aquí para ingresar o modificar la rigidez de la viga."
        ToolTip1.SetToolTip(btnEJ2, sMensaje)
        ToolTip1.SetToolTip(btnEJ3, sMensaje)
        ToolTip1.SetToolTip(btnEJ5, sMensaje)
        ToolTip1.SetToolTip(btnEJ6, sMensaje)

        sMensaje = "Rigidez de la columna superior en MN m2. Pulsar el botón de la derecha para ingresarla o modificarla."
        ToolTip1.SetToolTip(lblEJ1, sMensaje)
        sMensaje = "Rigidez de la columna en  estudio en MN m2."
        ToolTip1.SetToolTip(lblEJ4, sMensaje)
        sMensaje = "Rigidez de la columna inferior en MN m2. Pulsar el botón de la derecha para ingresarla o modificarla."
        ToolTip1.SetToolTip(lblEJ7, sMensaje)

        sMensaje = "Pulse aquí para ingresar o modificar la rigidez de la columna superior."
        ToolTip1.SetToolTip(btnEJ1, sMensaje)
        sMensaje = "Pulse aquí para ingresar o modificar la rigidez de la columna inferior."
        ToolTip1.SetToolTip(btnEJ7, sMensaje)
        sMensaje = "Rigidez de la columna en estudio en MN m2."
        ToolTip1.SetToolTip(lblEJ4, sMensaje)

        sMensaje = "Coeficiente de rigidez relativa en la parte superior de la columna"
        ToolTip1.SetToolTip(lblPsiA_1, sMensaje)
        ToolTip1.SetToolTip(lblPsiA, sMensaje)
        sMensaje = "Coeficiente de rigidez relativa en la parte inferior de la columna"
        ToolTip1.SetToolTip(lblPsiB_1, sMensaje)
        ToolTip1.SetToolTip(lblPsiB, sMensaje)

        sMensaje = "Elija la fórmula con la que se calculará k (factor de longitud efectiva)"
        ToolTip1.SetToolTip(lblFormulaK, sMensaje)
        sMensaje = "Fórmula exacta de J&M que se usó para confeccionar el nomograma." & vbCrLf & _
                   "Es una ecuación no lineal que se resuelve empleando métodos numéricos." & vbCrLf & _
                   "Se recomienda utilizarla siempre."
        ToolTip1.SetToolTip(radJacksonMoreland, sMensaje)
        sMensaje = "Fórmula aproximada creada por Cranston, W.B. (1972)." & vbCrLf & _
                   "Es en general muy conservadora." & vbCrLf & _
                   "Es mencionada como alternativa en los Comentarios del Reglamento CIRSOC 201-2005."
        ToolTip1.SetToolTip(radCranston, sMensaje)
        sMensaje = "Fórmula aproximada creada por Duan L., King W. S., & Chen W. F. (1993)." & vbCrLf & _
                   "Ajusta bastante bien en algunos casos." & vbCrLf & _
                   "Los ejemplos del Reglamento CIRSOC 201-2005 utilizan esta fórmula."
        ToolTip1.SetToolTip(radDuan, sMensaje)

        sMensaje = "Calcula el valor de k (factor de longitud efectiva) según la fórmula elegida."
        ToolTip1.SetToolTip(btnCalcular, sMensaje)
        sMensaje = "Factor de longitud efectiva."
        ToolTip1.SetToolTip(lblK, sMensaje)
        ToolTip1.SetToolTip(lblK1, sMensaje)

    End Sub

    ''' <summary>
    ''' Resets the whole layout to a neutral state before MostrarCasoPandeo shows one case. Each
    ''' case has an off and an on picture stacked in the same place, and bringing every off picture
    ''' to the front hides all on pictures. The routine also hides every length box, EI label and EI
    ''' button, every subcase thumbnail and detail picture, and the Ψ, formula and k controls.
    ''' </summary>
    Private Sub OcultarTodo()

        picKaa_off.BringToFront()
        picKea_off.BringToFront()
        picKee_off.BringToFront()
        picKan_off.BringToFront()
        picKen_off.BringToFront()
        picKnn_off.BringToFront()

        txtL2.Visible = False
        txtL3.Visible = False
        txtL1.Visible = False
        txtL4.Visible = False
        txtL7.Visible = False
        txtL5.Visible = False
        txtL6.Visible = False

        lblEJ2.Visible = False
        lblEJ1.Visible = False
        lblEJ3.Visible = False
        lblEJ5.Visible = False
        lblEJ7.Visible = False
        lblEJ6.Visible = False
        lblEJ4.Visible = False

        btnEJ2.Visible = False
        btnEJ3.Visible = False
        btnEJ1.Visible = False
        btnEJ5.Visible = False
        btnEJ7.Visible = False
        btnEJ6.Visible = False


        picKnn1_m.Visible = False
        picKnn2_m.Visible = False
        picKnn3_m.Visible = False
        picKnn4_m.Visible = False
        picKnn5_m.Visible = False
        picKnn6_m.Visible = False
        picKnn7_m.Visible = False
        picKnn8_m.Visible = False

        picKan1_m.Visible = False
        picKan2_m.Visible = False
        picKan3_m.Visible = False
        picKan4_m.Visible = False

        picKen1_m.Visible = False
        picKen2_m.Visible = False
        picKen3_m.Visible = False
        picKen4_m.Visible = False

        ' Thumbnail borders are cleared here because the Mostrar routines mark the selected
        ' subcase only by giving its thumbnail a Fixed3D border.
        OcultarBotonesKnn()
        OcultarBotonesKan()
        OcultarBotonesKen()

        OcultarKnn()
        OcultarKan()
        OcultarKen()

        grpPsi.Visible = False
        grpFormula.Visible = False
        btnCalcular.Visible = False
        lblK1.Visible = False
        lblK.Visible = False

    End Sub

    ''' <summary>
    ''' Clearing lblK is what blocks btnAceptar from accepting an old result. Clearing the Ψ labels
    ''' stops the formula radio handlers from recomputing k from old Ψ values.
    ''' </summary>
    Private Sub BorrarResultados()
        lblPsiA.Text = ""
        lblPsiB.Text = ""
        lblObservacionesA.Text = ""
        lblObservacionesB.Text = ""
        lblK.Text = ""
    End Sub

    ''' <summary>
    ''' Hides only the detail pictures of the intermediate-column subcases; the thumbnails stay
    ''' visible so the user can pick another one.
    ''' </summary>
    Private Sub OcultarKnn()
        picKnn1.Visible = False
        picKnn2.Visible = False
        picKnn3.Visible = False
        picKnn4.Visible = False
        picKnn5.Visible = False
        picKnn6.Visible = False
        picKnn7.Visible = False
        picKnn8.Visible = False
    End Sub

    Private Sub OcultarKan()
        picKan1.Visible = False
        picKan2.Visible = False
        picKan3.Visible = False
        picKan4.Visible = False
    End Sub

    Private Sub OcultarKen()
        picKen1.Visible = False
        picKen2.Visible = False
        picKen3.Visible = False
        picKen4.Visible = False
    End Sub

    ''' <summary>
    ''' Picking an ideal case needs no inputs, so the result counts as calculated at once and OK can
    ''' accept the fixed k shown.
    ''' </summary>
    Private Sub picKaa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKaa_off.Click
        miCaso = CON_BIARTICULADA
        MostrarCasoPandeo()
        mbCalculado = True
    End Sub

    Private Sub picKea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKea_off.Click
        miCaso = CON_EMPOTRADA_ARTICULADA
        MostrarCasoPandeo()
        mbCalculado = True
    End Sub

    ''' <summary>
    ''' The fixed k of 0.50 is below the 0.6 limit that CalculoK warns about, so the same warning is
    ''' shown here.
    ''' </summary>
    Private Sub picKee_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKee_off.Click
        miCaso = CON_EMPOTRADA_EMPOTRADA
        MostrarCasoPandeo()
        mbCalculado = True
        MsgBox("Se aconseja no utilizar valores menores a 0.6", MsgBoxStyle.Information, "Atención")
    End Sub

    ''' <summary>
    ''' Case 4 has four subcases; a subcase carried over from the intermediate case, for example 7,
    ''' is reset to 1 so that MostrarKan can show a layout.
    ''' </summary>
    Private Sub picKan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKan_off.Click
        miCaso = CON_ARTICULADA_ELASTICA
        mbCalculado = False
        If miSubCaso > 4 Then miSubCaso = 1
        MostrarCasoPandeo()
    End Sub

    Private Sub picKen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKen_off.Click
        miCaso = CON_EMPOTRADA_ELASTICA
        mbCalculado = False
        If miSubCaso > 4 Then miSubCaso = 1
        MostrarCasoPandeo()
    End Sub

    ''' <summary>
    ''' No subcase reset is needed, since any value from 1 to 4 left by cases 4 and 5 is also valid
    ''' here. A subcase of 0 shows the case without any detail picture.
    ''' </summary>
    Private Sub picKnn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKnn_off.Click
        miCaso = CON_COLUMNA_INTERMEDIA
        mbCalculado = False
        MostrarCasoPandeo()
    End Sub

    ''' <summary>
    ''' Shows the case in miCaso on top of a fully hidden and cleared layout. Ideal cases show only
    ''' the fixed k. Elastic cases show their subcase thumbnails, the inputs of the selected
    ''' subcase, and the Ψ and formula groups, and they leave lblK empty until Calcular runs.
    ''' </summary>
    Private Sub MostrarCasoPandeo()
        OcultarTodo()
        BorrarResultados()
        Select Case miCaso
            Case CON_BIARTICULADA
                picKaa_on.BringToFront()
                btnCalcular.Visible = False
                lblK1.Visible = True
                lblK.Visible = True
                lblK.Text = "1.00"
            Case CON_EMPOTRADA_ARTICULADA
                picKea_on.BringToFront()
                btnCalcular.Visible = False
                lblK1.Visible = True
                lblK.Visible = True
                lblK.Text = "0.70"
            Case CON_EMPOTRADA_EMPOTRADA
                picKee_on.BringToFront()
                btnCalcular.Visible = False
                lblK1.Visible = True
                lblK.Visible = True
                lblK.Text = "0.50"
            Case CON_ARTICULADA_ELASTICA
                picKan_on.BringToFront()
                picKan1_m.Visible = True
                picKan2_m.Visible = True
                picKan3_m.Visible = True
                picKan4_m.Visible = True
                btnCalcular.Visible = True
                btnCalcular.Enabled = True
                lblK1.Visible = True
                lblK.Visible = True
                lblK.Text = ""
                MostrarKan()
                grpPsi.Visible = True
                grpFormula.Visible = True
            Case CON_EMPOTRADA_ELASTICA
                picKen_on.BringToFront()
                picKen1_m.Visible = True
                picKen2_m.Visible = True
                picKen3_m.Visible = True
                picKen4_m.Visible = True
                btnCalcular.Visible = True
                btnCalcular.Enabled = True
                lblK1.Visible = True
                lblK.Visible = True
                lblK.Text = ""
                MostrarKen()
                grpPsi.Visible = True
                grpFormula.Visible = True
            Case CON_COLUMNA_INTERMEDIA
                picKnn_on.BringToFront()
                picKnn1_m.Visible = True
                picKnn2_m.Visible = True
                picKnn3_m.Visible = True
                picKnn4_m.Visible = True
                picKnn5_m.Visible = True
                picKnn6_m.Visible = True
                picKnn7_m.Visible = True
                picKnn8_m.Visible = True
                btnCalcular.Visible = True
                btnCalcular.Enabled = True
                lblK1.Visible = True
                lblK.Visible = True
                lblK.Text = ""
                MostrarKnn()
                grpPsi.Visible = True
                grpFormula.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Shows the inputs for the elements that exist in the selected intermediate-column subcase.
    ''' The column under study (4), upper beam 3, lower beam 5 and lower column 7 are always
    ''' present. The upper column 1 is absent in subcases 4, 6, 7 and 8. Beam 2 is absent in 3, 5, 7
    ''' and 8, and beam 6 is absent in 2, 5, 6 and 8. btnCalcular and ChequearDatos use the same
    ''' subcase sets, so any change here must be made in all three places.
    ''' </summary>
    Private Sub MostrarKnn()
        lblEJ4.Visible = True
        txtL4.Visible = True
        Select Case miSubCaso
            Case 1
                picKnn1_m.BorderStyle = BorderStyle.Fixed3D
                picKnn1.Visible = True
                txtL1.Visible = True
                lblEJ1.Visible = True
                btnEJ1.Visible = True
                txtL2.Visible = True
                lblEJ2.Visible = True
                btnEJ2.Visible = True
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
                txtL5.Visible = True
                lblEJ5.Visible = True
                btnEJ5.Visible = True
                txtL6.Visible = True
                lblEJ6.Visible = True
                btnEJ6.Visible = True
                txtL7.Visible = True
                lblEJ7.Visible = True
                btnEJ7.Visible = True
            Case 2
                picKnn2_m.BorderStyle = BorderStyle.Fixed3D
                picKnn2.Visible = True
                txtL1.Visible = True
                lblEJ1.Visible = True
                btnEJ1.Visible = True
                txtL2.Visible = True
                lblEJ2.Visible = True
                btnEJ2.Visible = True
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
                txtL5.Visible = True
                lblEJ5.Visible = True
                btnEJ5.Visible = True
                txtL6.Visible = False
                lblEJ6.Visible = False
                btnEJ6.Visible = False
                txtL7.Visible = True
                lblEJ7.Visible = True
                btnEJ7.Visible = True
            Case 3
                picKnn3_m.BorderStyle = BorderStyle.Fixed3D
                picKnn3.Visible = True
                txtL1.Visible = True
                lblEJ1.Visible = True
                btnEJ1.Visible = True
                txtL2.Visible = False
                lblEJ2.Visible = False
                btnEJ2.Visible = False
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
                txtL5.Visible = True
                lblEJ5.Visible = True
                btnEJ5.Visible = True
                txtL6.Visible = True
                lblEJ6.Visible = True
                btnEJ6.Visible = True
                txtL7.Visible = True
                lblEJ7.Visible = True
                btnEJ7.Visible = True
            Case 4
                picKnn4_m.BorderStyle = BorderStyle.Fixed3D
                picKnn4.Visible = True
                txtL1.Visible = False
                lblEJ1.Visible = False
                btnEJ1.Visible = False
                txtL2.Visible = True
                lblEJ2.Visible = True
                btnEJ2.Visible = True
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
                txtL5.Visible = True
                lblEJ5.Visible = True
                btnEJ5.Visible = True
                txtL6.Visible = True
                lblEJ6.Visible = True
                btnEJ6.Visible = True
                txtL7.Visible = True
                lblEJ7.Visible = True
                btnEJ7.Visible = True
            Case 5
                picKnn5_m.BorderStyle = BorderStyle.Fixed3D
                picKnn5.Visible = True
                txtL1.Visible = True
                lblEJ1.Visible = True
                btnEJ1.Visible = True
                txtL2.Visible = False
                lblEJ2.Visible = False
                btnEJ2.Visible = False
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
                txtL5.Visible = True
                lblEJ5.Visible = True
                btnEJ5.Visible = True
                txtL6.Visible = False
                lblEJ6.Visible = False
                btnEJ6.Visible = False
                txtL7.Visible = True
                lblEJ7.Visible = True
                btnEJ7.Visible = True
            Case 6
                picKnn6_m.BorderStyle = BorderStyle.Fixed3D
                picKnn6.Visible = True
                txtL1.Visible = False
                lblEJ1.Visible = False
                btnEJ1.Visible = False
                txtL2.Visible = True
                lblEJ2.Visible = True
                btnEJ2.Visible = True
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
                txtL5.Visible = True
                lblEJ5.Visible = True
                btnEJ5.Visible = True
                txtL6.Visible = False
                lblEJ6.Visible = False
                btnEJ6.Visible = False
                txtL7.Visible = True
                lblEJ7.Visible = True
                btnEJ7.Visible = True
            Case 7
                picKnn7_m.BorderStyle = BorderStyle.Fixed3D
                picKnn7.Visible = True
                txtL1.Visible = False
                lblEJ1.Visible = False
                btnEJ1.Visible = False
                txtL2.Visible = False
                lblEJ2.Visible = False
                btnEJ2.Visible = False
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
                txtL5.Visible = True
                lblEJ5.Visible = True
                btnEJ5.Visible = True
                txtL6.Visible = True
                lblEJ6.Visible = True
                btnEJ6.Visible = True
                txtL7.Visible = True
                lblEJ7.Visible = True
                btnEJ7.Visible = True
            Case 8
                picKnn8_m.BorderStyle = BorderStyle.Fixed3D
                picKnn8.Visible = True
                txtL1.Visible = False
                lblEJ1.Visible = False
                btnEJ1.Visible = False
                txtL2.Visible = False
                lblEJ2.Visible = False
                btnEJ2.Visible = False
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
                txtL5.Visible = True
                lblEJ5.Visible = True
                btnEJ5.Visible = True
                txtL6.Visible = False
                lblEJ6.Visible = False
                btnEJ6.Visible = False
                txtL7.Visible = True
                lblEJ7.Visible = True
                btnEJ7.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Shows the inputs for the top joint only, since the bottom Ψ of this case is fixed and needs
    ''' no data. Element 3 is always shown. Element 1 is dropped in subcases 3 and 4, and element 2
    ''' is dropped in subcases 2 and 4.
    ''' </summary>
    Private Sub MostrarKan()
        lblEJ4.Visible = True
        txtL4.Visible = True
        Select Case miSubCaso
            Case 1
                picKan1_m.BorderStyle = BorderStyle.Fixed3D
                picKan1.Visible = True
                txtL1.Visible = True
                lblEJ1.Visible = True
                btnEJ1.Visible = True
                txtL2.Visible = True
                lblEJ2.Visible = True
                btnEJ2.Visible = True
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
            Case 2
                picKan2_m.BorderStyle = BorderStyle.Fixed3D
                picKan2.Visible = True
                txtL1.Visible = True
                lblEJ1.Visible = True
                btnEJ1.Visible = True
                txtL2.Visible = False
                lblEJ2.Visible = False
                btnEJ2.Visible = False
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
            Case 3
                picKan3_m.BorderStyle = BorderStyle.Fixed3D
                picKan3.Visible = True
                txtL1.Visible = False
                lblEJ1.Visible = False
                btnEJ1.Visible = False
                txtL2.Visible = True
                lblEJ2.Visible = True
                btnEJ2.Visible = True
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
            Case 4
                picKan4_m.BorderStyle = BorderStyle.Fixed3D
                picKan4.Visible = True
                txtL1.Visible = False
                lblEJ1.Visible = False
                btnEJ1.Visible = False
                txtL2.Visible = False
                lblEJ2.Visible = False
                btnEJ2.Visible = False
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Same element table as MostrarKan; only the pictures differ, and btnCalcular fixes the bottom
    ''' Ψ differently.
    ''' </summary>
    Private Sub MostrarKen()
        lblEJ4.Visible = True
        txtL4.Visible = True
        Select Case miSubCaso
            Case 1
                picKen1_m.BorderStyle = BorderStyle.Fixed3D
                picKen1.Visible = True
                txtL1.Visible = True
                lblEJ1.Visible = True
                btnEJ1.Visible = True
                txtL2.Visible = True
                lblEJ2.Visible = True
                btnEJ2.Visible = True
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
            Case 2
                picKen2_m.BorderStyle = BorderStyle.Fixed3D
                picKen2.Visible = True
                txtL1.Visible = True
                lblEJ1.Visible = True
                btnEJ1.Visible = True
                txtL2.Visible = False
                lblEJ2.Visible = False
                btnEJ2.Visible = False
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
            Case 3
                picKen3_m.BorderStyle = BorderStyle.Fixed3D
                picKen3.Visible = True
                txtL1.Visible = False
                lblEJ1.Visible = False
                btnEJ1.Visible = False
                txtL2.Visible = True
                lblEJ2.Visible = True
                btnEJ2.Visible = True
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
            Case 4
                picKen4_m.BorderStyle = BorderStyle.Fixed3D
                picKen4.Visible = True
                txtL1.Visible = False
                lblEJ1.Visible = False
                btnEJ1.Visible = False
                txtL2.Visible = False
                lblEJ2.Visible = False
                btnEJ2.Visible = False
                txtL3.Visible = True
                lblEJ3.Visible = True
                btnEJ3.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Clearing every border before MostrarKnn sets one keeps exactly one thumbnail marked as
    ''' selected.
    ''' </summary>
    Private Sub OcultarBotonesKnn()
        picKnn1_m.BorderStyle = BorderStyle.None
        picKnn2_m.BorderStyle = BorderStyle.None
        picKnn3_m.BorderStyle = BorderStyle.None
        picKnn4_m.BorderStyle = BorderStyle.None
        picKnn5_m.BorderStyle = BorderStyle.None
        picKnn6_m.BorderStyle = BorderStyle.None
        picKnn7_m.BorderStyle = BorderStyle.None
        picKnn8_m.BorderStyle = BorderStyle.None
    End Sub

    Private Sub OcultarBotonesKan()
        picKan1_m.BorderStyle = BorderStyle.None
        picKan2_m.BorderStyle = BorderStyle.None
        picKan3_m.BorderStyle = BorderStyle.None
        picKan4_m.BorderStyle = BorderStyle.None
    End Sub

    Private Sub OcultarBotonesKen()
        picKen1_m.BorderStyle = BorderStyle.None
        picKen2_m.BorderStyle = BorderStyle.None
        picKen3_m.BorderStyle = BorderStyle.None
        picKen4_m.BorderStyle = BorderStyle.None
    End Sub

#Region "CASOS EXTREMOS DE LA PIEZA"

    ''' <summary>
    ''' Clicking the subcase already shown does nothing, so its results stay. Any other subcase
    ''' redraws only this family's pictures and inputs and clears results. mbCalculado is not reset
    ''' here, but the empty lblK still blocks OK until Calcular runs again.
    ''' </summary>
    Private Sub picKnn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKnn1_m.Click

        If miSubCaso <> 1 Then
            miSubCaso = 1
            OcultarKnn()
            OcultarBotonesKnn()
            MostrarKnn()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKnn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKnn2_m.Click

        If miSubCaso <> 2 Then
            miSubCaso = 2
            OcultarKnn()
            OcultarBotonesKnn()
            MostrarKnn()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKnn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKnn3_m.Click

        If miSubCaso <> 3 Then
            miSubCaso = 3
            OcultarKnn()
            OcultarBotonesKnn()
            MostrarKnn()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKnn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKnn4_m.Click

        If miSubCaso <> 4 Then
            miSubCaso = 4
            OcultarKnn()
            OcultarBotonesKnn()
            MostrarKnn()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKnn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKnn5_m.Click

        If miSubCaso <> 5 Then
            miSubCaso = 5
            OcultarKnn()
            OcultarBotonesKnn()
            MostrarKnn()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKnn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKnn6_m.Click

        If miSubCaso <> 6 Then
            miSubCaso = 6
            OcultarKnn()
            OcultarBotonesKnn()
            MostrarKnn()
            BorrarResultados()
        End If


    End Sub

    Private Sub picKnn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKnn7_m.Click

        If miSubCaso <> 7 Then
            miSubCaso = 7
            OcultarKnn()
            OcultarBotonesKnn()
            MostrarKnn()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKnn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKnn8_m.Click

        If miSubCaso <> 8 Then
            miSubCaso = 8
            OcultarKnn()
            OcultarBotonesKnn()
            MostrarKnn()
            BorrarResultados()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the intermediate-column thumbnails, limited to the four subcases of this
    ''' case.
    ''' </summary>
    Private Sub picKan1_m_Click(ByVal sander As Object, ByVal e As System.EventArgs) Handles picKan1_m.Click

        If miSubCaso <> 1 Then
            miSubCaso = 1
            OcultarKan()
            OcultarBotonesKan()
            MostrarKan()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKan2_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKan2_m.Click

        If miSubCaso <> 2 Then
            miSubCaso = 2
            OcultarKan()
            OcultarBotonesKan()
            MostrarKan()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKan3_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKan3_m.Click

        If miSubCaso <> 3 Then
            miSubCaso = 3
            OcultarKan()
            OcultarBotonesKan()
            MostrarKan()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKan4_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKan4_m.Click

        If miSubCaso <> 4 Then
            miSubCaso = 4
            OcultarKan()
            OcultarBotonesKan()
            MostrarKan()
            BorrarResultados()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the intermediate-column thumbnails, limited to the four subcases of this
    ''' case.
    ''' </summary>
    Private Sub picKen1_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKen1_m.Click

        If miSubCaso <> 1 Then
            miSubCaso = 1
            OcultarKen()
            OcultarBotonesKen()
            MostrarKen()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKen2_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKen2_m.Click

        If miSubCaso <> 2 Then
            miSubCaso = 2
            OcultarKen()
            OcultarBotonesKen()
            MostrarKen()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKen3_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKen3_m.Click

        If miSubCaso <> 3 Then
            miSubCaso = 3
            OcultarKen()
            OcultarBotonesKen()
            MostrarKen()
            BorrarResultados()
        End If

    End Sub

    Private Sub picKen4_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKen4_m.Click

        If miSubCaso <> 4 Then
            miSubCaso = 4
            OcultarKen()
            OcultarBotonesKen()
            MostrarKen()
            BorrarResultados()
        End If

    End Sub

#End Region


    ''' <summary>
    ''' The stiffness dialog gets the element number and axis, and the label is refreshed from the
    ''' shared array only when it returns OK. Results are cleared because Ψ depends on this EI.
    ''' </summary>
    Private Sub btnEJ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEJ1.Click

        frmPandeoRigidezParaK.Elemento = 1
        frmPandeoRigidezParaK.Eje = miEje

        If frmPandeoRigidezParaK.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            lblEJ1.Text = "EI=" & Format(gfPandeoEI(1, miEje), "0.##")
            BorrarResultados()
        End If

        ' Assigning Nothing to the default form instance disposes it, so the next click opens a
        ' fresh dialog instead of reusing the old state.
        frmPandeoRigidezParaK = Nothing

    End Sub

    Private Sub btnEJ2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEJ2.Click

        frmPandeoRigidezParaK.Elemento = 2
        frmPandeoRigidezParaK.Eje = miEje

        If frmPandeoRigidezParaK.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            lblEJ2.Text = "EI=" & Format(gfPandeoEI(2, miEje), "0.##")
            BorrarResultados()
        End If

        frmPandeoRigidezParaK = Nothing

    End Sub

    Private Sub btnEJ3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEJ3.Click

        frmPandeoRigidezParaK.Elemento = 3
        frmPandeoRigidezParaK.Eje = miEje

        If frmPandeoRigidezParaK.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            lblEJ3.Text = "EI=" & Format(gfPandeoEI(3, miEje), "0.##")
            BorrarResultados()
        End If

        frmPandeoRigidezParaK = Nothing

    End Sub

    Private Sub btnEJ5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEJ5.Click

        frmPandeoRigidezParaK.Elemento = 5
        frmPandeoRigidezParaK.Eje = miEje

        If frmPandeoRigidezParaK.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            lblEJ5.Text = "EI=" & Format(gfPandeoEI(5, miEje), "0.##")
            BorrarResultados()
        End If

        frmPandeoRigidezParaK = Nothing

    End Sub

    Private Sub btnEJ6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEJ6.Click

        frmPandeoRigidezParaK.Elemento = 6
        frmPandeoRigidezParaK.Eje = miEje

        If frmPandeoRigidezParaK.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            lblEJ6.Text = "EI=" & Format(gfPandeoEI(6, miEje), "0.##")
            BorrarResultados()
        End If

        frmPandeoRigidezParaK = Nothing

    End Sub

    Private Sub btnEJ7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEJ7.Click

        frmPandeoRigidezParaK.Elemento = 7
        frmPandeoRigidezParaK.Eje = miEje

        If frmPandeoRigidezParaK.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            lblEJ7.Text = "EI=" & Format(gfPandeoEI(7, miEje), "0.##")
            BorrarResultados()
        End If

        frmPandeoRigidezParaK = Nothing

    End Sub

    ''' <summary>
    ''' mbCalculado is set only by a finished calculation or by one of the three ideal cases.
    ''' OK is set when that holds, or an ideal case is shown, and K is still in the label.
    ''' Otherwise the form closes without setting OK, and K is not read from the label.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If (mbCalculado = True Or miCaso = CON_BIARTICULADA Or miCaso = CON_EMPOTRADA_ARTICULADA Or miCaso = CON_EMPOTRADA_EMPOTRADA) _
        And lblK.Text <> "" Then
            ' The two-decimal text is parsed back, so the caller receives the rounded value: a
            ' computed 0.8416 shown as "0.84" comes back as 0.84, not 0.8416.
            mfK = Val(lblK.Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancel leaves K as it was; shared array edits made on Leave or in the stiffness dialog are
    ''' not rolled back.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Only a nonzero entry is stored; clearing the box or typing text leaves the shared length
    ''' unchanged. The value is normalized to "0.#0#" before storing, so the array gets at most
    ''' three decimals. A column height is copied to the other axis only when that axis has no value
    ''' yet, since the same column is used for both axes.
    ''' </summary>
    Private Sub txtL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL1.Leave

        If Val(txtL1.Text) <> 0 Then
            txtL1.Text = Format(Val(txtL1.Text), "0.#0#")
            gfPandeoL(1, miEje) = Val(txtL1.Text)

            If miEje = 0 Then
                If gfPandeoL(1, 1) = 0 Then
                    gfPandeoL(1, 1) = gfPandeoL(1, 0)
                End If
            ElseIf miEje = 1 Then
                If gfPandeoL(1, 0) = 0 Then
                    gfPandeoL(1, 0) = gfPandeoL(1, 1)
                End If
            End If

        End If

        txtL1.BackColor = Color.LightGray

    End Sub

    ''' <summary>
    ''' Beam lengths are stored for the current axis only; beams framing in the other direction have
    ''' their own lengths.
    ''' </summary>
    Private Sub txtL2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL2.Leave

        If Val(txtL2.Text) <> 0 Then
            txtL2.Text = Format(Val(txtL2.Text), "0.#0#")
            gfPandeoL(2, miEje) = Val(txtL2.Text)
        End If

        txtL2.BackColor = Color.LightGray

    End Sub

    Private Sub txtL3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL3.Leave

        If Val(txtL3.Text) <> 0 Then
            txtL3.Text = Format(Val(txtL3.Text), "0.#0#")
            gfPandeoL(3, miEje) = Val(txtL3.Text)
        End If

        txtL3.BackColor = Color.LightGray

    End Sub

    ''' <summary>
    ''' Same mirroring rule as the upper column, applied to the column under study.
    ''' </summary>
    Private Sub txtL4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL4.Leave

        If Val(txtL4.Text) <> 0 Then
            txtL4.Text = Format(Val(txtL4.Text), "0.#0#")
            gfPandeoL(4, miEje) = Val(txtL4.Text)

            If miEje = 0 Then
                If gfPandeoL(4, 1) = 0 Then
                    gfPandeoL(4, 1) = gfPandeoL(4, 0)
                End If
            ElseIf miEje = 1 Then
                If gfPandeoL(4, 0) = 0 Then
                    gfPandeoL(4, 0) = gfPandeoL(4, 1)
                End If
            End If
        End If

        txtL4.BackColor = Color.LightGray

    End Sub

    Private Sub txtL5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL5.Leave

        If Val(txtL5.Text) <> 0 Then
            txtL5.Text = Format(Val(txtL5.Text), "0.#0#")
            gfPandeoL(5, miEje) = Val(txtL5.Text)
        End If

        txtL5.BackColor = Color.LightGray

    End Sub

    Private Sub txtL6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL6.Leave

        If Val(txtL6.Text) <> 0 Then
            txtL6.Text = Format(Val(txtL6.Text), "0.#0#")
            gfPandeoL(6, miEje) = Val(txtL6.Text)
        End If

        txtL6.BackColor = Color.LightGray

    End Sub

    ''' <summary>
    ''' Same mirroring rule as the upper column, applied to the lower column.
    ''' </summary>
    Private Sub txtL7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL7.Leave

        If Val(txtL7.Text) <> 0 Then
            txtL7.Text = Format(Val(txtL7.Text), "0.#0#")
            gfPandeoL(7, miEje) = Val(txtL7.Text)

            If miEje = 0 Then
                If gfPandeoL(7, 1) = 0 Then
                    gfPandeoL(7, 1) = gfPandeoL(7, 0)
                End If
            ElseIf miEje = 1 Then
                If gfPandeoL(7, 0) = 0 Then
                    gfPandeoL(7, 0) = gfPandeoL(7, 1)
                End If
            End If

        End If

        txtL7.BackColor = Color.LightGray

    End Sub

    ''' <summary>
    ''' Switching formulas recomputes k from the Ψ values already shown, without rereading or
    ''' checking the inputs. When the Ψ labels were cleared by an edit, nothing happens and Calcular
    ''' must be pressed.
    ''' </summary>
    Private Sub radCranston_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCranston.CheckedChanged
        If mbCargando = False Then
            If lblPsiA.Text <> "" And lblPsiB.Text <> "" Then
                CalculoK(Val(lblPsiA.Text), Val(lblPsiB.Text), 2)
            End If
        End If
    End Sub

    Private Sub radDuan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDuan.CheckedChanged
        If mbCargando = False Then
            If lblPsiA.Text <> "" And lblPsiB.Text <> "" Then
                CalculoK(Val(lblPsiA.Text), Val(lblPsiB.Text), 3)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ψ at a joint is the sum of EI/L of the columns meeting there divided by the sum of EI/L of
    ''' the beams. Example, intermediate subcase 1 with every EI 100, columns 3 long and beams 6
    ''' long: top (100/3 + 100/3)/(100/6 + 100/6) = 2.0, and the bottom Ψ is the same. Both are
    ''' rounded to three decimals, clamped to 0.2–20, shown, then passed to the chosen formula.
    ''' </summary>
    Private Sub btnCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular.Click

        Dim fPsiA As Double = 0
        Dim fPsiB As Double = 0
        Dim fIL1 As Double = 0
        Dim fIL2 As Double = 0

        ' Cleared first so that a failed check leaves the form unable to accept the earlier
        ' result.
        mbCalculado = False

        If ChequearDatos() Then

            ' Mid from position 4 drops the three-character "EI=" prefix, so the number is read
            ' from the label text rather than from the shared array.
            fPsiA = Val(Mid(lblEJ4.Text, 4)) / Val(txtL4.Text)

            ' The subcase conditions here match the visibility tables in MostrarKnn and MostrarKan
            ' and the checks in ChequearDatos. An element is added only when that layout shows it.
            If (miCaso = CON_COLUMNA_INTERMEDIA And (miSubCaso < 4 Or miSubCaso = 5)) _
            Or ((miCaso = CON_ARTICULADA_ELASTICA Or miCaso = CON_EMPOTRADA_ELASTICA) And miSubCaso < 3) Then
                fPsiA = fPsiA + Val(Mid(lblEJ1.Text, 4)) / Val(txtL1.Text)
            End If
            If (miCaso = CON_COLUMNA_INTERMEDIA And (miSubCaso < 3 Or miSubCaso = 4 Or miSubCaso = 6)) _
            Or ((miCaso = CON_ARTICULADA_ELASTICA Or miCaso = CON_EMPOTRADA_ELASTICA) And (miSubCaso = 1 Or miSubCaso = 3)) Then
                fIL1 = Val(Mid(lblEJ2.Text, 4)) / Val(txtL2.Text)
            End If
            If miCaso = CON_COLUMNA_INTERMEDIA _
            Or miCaso = CON_ARTICULADA_ELASTICA _
            Or miCaso = CON_EMPOTRADA_ELASTICA Then
                fIL1 = fIL1 + Val(Mid(lblEJ3.Text, 4)) / Val(txtL3.Text)
            End If

            ' ChequearDatos requires beam 3 in all three elastic cases, so fIL1 is always positive
            ' here.
            fPsiA = System.Math.Round(fPsiA / fIL1, 3)


            ' Only the intermediate column has a computed bottom Ψ. The other two cases use a
            ' fixed value that already lies on the clamp limits, so their message is not
            ' overwritten below.
            If miCaso = CON_COLUMNA_INTERMEDIA Then
                fPsiB = Val(Mid(lblEJ4.Text, 4)) / Val(txtL4.Text)
                fPsiB = fPsiB + Val(Mid(lblEJ7.Text, 4)) / Val(txtL7.Text)
                fIL2 = Val(Mid(lblEJ5.Text, 4)) / Val(txtL5.Text)
                If miSubCaso = 1 Or miSubCaso = 3 Or miSubCaso = 4 Or miSubCaso = 7 Then
                    fIL2 = fIL2 + Val(Mid(lblEJ6.Text, 4)) / Val(txtL6.Text)
                End If
                ' Beam 5 is always required for this case, so fIL2 is positive.
                fPsiB = System.Math.Round(fPsiB / fIL2, 3)
            ElseIf miCaso = CON_ARTICULADA_ELASTICA Then
                fPsiB = 20
                lblObservacionesB.Text = "No existe la articulación perfecta por lo que se asume Ψ = 20"
            ElseIf miCaso = CON_EMPOTRADA_ELASTICA Then
                fPsiB = 0.2
                lblObservacionesB.Text = "No existe el empotramiento perfecto por lo que se asume Ψ = 0.2"
            End If

            ' Values outside 0.2 to 20 are clamped, and the message records the computed value.
            ' Example: a computed 0.15 is reported and then replaced by 0.2.
            If fPsiA < 0.2 Then
                lblObservacionesA.Text = "El valor de cálculo es " & Format(fPsiA, "") & " pero como no existe el empotramiento perfecto se asume 0.2"
                fPsiA = 0.2
            ElseIf fPsiA > 20 Then
                lblObservacionesA.Text = "El valor de cálculo es " & Format(fPsiA, "") & " pero como no existe la articulación perfecta se asume 20"
                fPsiA = 20
            End If

            If fPsiB < 0.2 Then
                lblObservacionesB.Text = "El valor de cálculo es " & Format(fPsiB, "") & " pero como no existe el empotramiento perfecto se asume 0.2"
                fPsiB = 0.2
            ElseIf fPsiB > 20 Then
                lblObservacionesB.Text = "El valor de cálculo es " & Format(fPsiB, "") & " pero como no existe la articulación perfecta se asume 20"
                fPsiB = 20
            End If

            ' The implicit conversion uses the EN-US culture set at load, so the radio handlers
            ' can read these labels back with Val.
            lblPsiA.Text = fPsiA
            lblPsiB.Text = fPsiB

            ' When no formula option is checked, lblK stays empty. mbCalculado still becomes True,
            ' but btnAceptar also requires a non-empty lblK.
            If radJacksonMoreland.Checked = True Then
                CalculoK(fPsiA, fPsiB, 1)
            ElseIf radCranston.Checked = True Then
                CalculoK(fPsiA, fPsiB, 2)
            ElseIf radDuan.Checked = True Then
                CalculoK(fPsiA, fPsiB, 3)
            End If

            mbCalculado = True

        End If

    End Sub

    ''' <summary>
    ''' Stores the full-precision k, shows it rounded to two decimals, and warns below 0.6. Formula
    ''' 2 takes the lesser of 0.7 + 0.05(ΨA+ΨB) and 0.85 + 0.05·min(ΨA,ΨB), capped at 1: with Ψ 2
    ''' and 2, min(0.9, 0.95) = 0.9. Formula 3 for Ψ 2 and 2 gives 1 − 1/23 − 1/23 − 1/14 ≈ 0.8416,
    ''' shown as "0.84".
    ''' </summary>
    Private Sub CalculoK(ByVal fPsiA As Double, ByVal fPsiB As Double, Optional ByVal iFormula As Integer = 1)
        Select Case iFormula
            Case 1
                mfK = Calculo_K_Jackson_Moreland(fPsiA, fPsiB)
            Case 2
                ' The cap at 1 matters at large Ψ: with Ψ 20 and 20 the lesser term is 1.85, which
                ' is cut to 1.
                mfK = System.Math.Min(System.Math.Round(System.Math.Min(0.7 + 0.05 * (fPsiA + fPsiB), 0.85 + 0.05 * System.Math.Min(fPsiA, fPsiB)), 3), 1)
            Case 3
                mfK = 1 - 1 / (5 + 9 * fPsiA) - 1 / (5 + 9 * fPsiB) - 1 / (10 + fPsiA * fPsiB)
        End Select

        lblK.Text = Format(System.Math.Round(mfK, 2), "0.#0")

        If mfK < 0.6 Then
            MsgBox("Se aconseja no utilizar valores menores a 0.6", MsgBoxStyle.Information, "Atención")
        End If
    End Sub

    ''' <summary>
    ''' Solves JacksonMoreland(ΨA, ΨB, k) = 0 for k with the secant method, starting from two
    ''' guesses and replacing the older point by each new estimate. The iteration stops when two
    ''' successive estimates differ by less than 0.0001, or when the function product becomes
    ''' exactly zero.
    ''' </summary>
    Private Function Calculo_K_Jackson_Moreland(ByVal fPsiA As Double, ByVal fPsiB As Double) As Double
        Dim fK As Double
        Dim fphi As Double
        Dim fphi1 As Double
        Dim fAux As Double
        Dim fAux1 As Double
        Dim iContador As Integer

        ' Values coming from btnCalcular are already clamped to at least 0.2, so this form always
        ' starts from the 0.7 and 0.65 pair. The other pair applies only to smaller Ψ.
        If fPsiA >= 0.1 And fPsiB >= 0.1 Then
            fphi = 0.7
            fphi1 = 0.65
        Else
            fphi = 0.9
            fphi1 = 0.6
        End If

        Do
            fK = (fphi * JacksonMoreland(fPsiA, fPsiB, fphi1) - fphi1 * JacksonMoreland(fPsiA, fPsiB, fphi)) / (JacksonMoreland(fPsiA, fPsiB, fphi1) - JacksonMoreland(fPsiA, fPsiB, fphi))
            ' A zero product means an iterate hit the root exactly, and the next secant step would
            ' divide by zero, so the loop exits with fK.
            fAux = JacksonMoreland(fPsiA, fPsiB, fphi) * JacksonMoreland(fPsiA, fPsiB, fK)
            fphi = fphi1
            fphi1 = fK
            iContador = iContador + 1
            If fAux = 0 Then
                Exit Do
            End If
            ' This estimate only serves the stop test; the next pass recomputes the same value as
            ' fK, and the function returns fK.
            fAux1 = (fphi * JacksonMoreland(fPsiA, fPsiB, fphi1) - fphi1 * JacksonMoreland(fPsiA, fPsiB, fphi)) / (JacksonMoreland(fPsiA, fPsiB, fphi1) - JacksonMoreland(fPsiA, fPsiB, fphi))
        Loop While System.Math.Abs(fAux1 - fK) >= 0.0001

        Calculo_K_Jackson_Moreland = fK

    End Function

    ''' <summary>
    ''' Residual of the non-sway effective length equation written with u = π/k: ΨAΨB/4·u² +
    ''' (ΨA+ΨB)/2·(1 − u/tan u) + 2·tan(u/2)/u − 1. Its root in k is the factor sought. The tangent
    ''' terms have poles, so the starting guesses are kept near the expected range.
    ''' </summary>
    Private Function JacksonMoreland(ByVal fPsiA As Double, ByVal fPsiB As Double, ByVal fK As Double) As Double
        JacksonMoreland = fPsiA * fPsiB / 4 * ((Math.PI / fK) ^ 2) _
                          + (fPsiA + fPsiB) / 2 * (1 - Math.PI / fK / Math.Tan(Math.PI / fK)) _
                          + 2 * Math.Tan(Math.PI / 2 / fK) / (Math.PI / fK) - 1
    End Function

    ''' <summary>
    ''' Checks each required length and stiffness in the same order as the screen, from upper column
    ''' down to lower column, using the same subcase sets as btnCalcular. On the first failure it
    ''' moves focus to the offending control, shows a message, and returns False. bOK starts False,
    ''' and only the final branch sets it True.
    ''' </summary>
    Private Function ChequearDatos() As Boolean
        ' chequea que se ingresaron las distancias correctas

        Dim bOK As Boolean


        If (miCaso = CON_COLUMNA_INTERMEDIA And (miSubCaso < 4 Or miSubCaso = 5)) _
        Or ((miCaso = CON_ARTICULADA_ELASTICA Or miCaso = CON_EMPOTRADA_ELASTICA) And miSubCaso < 3) Then
            ' IsNumeric rejects non-numbers, and the Val test rejects zero or negative values that
            ' would make EI/L divide by zero or flip sign.
            If Not IsNumeric(txtL1.Text) OrElse Val(txtL1.Text) <= 0 Then
                txtL1.Focus()
                MsgBox("Valor incorrecto para la altura de la columna superior, revise el valor.", MsgBoxStyle.Critical, "Atención")
                bOK = False
                GoTo LSalir
            End If
            ' A label holding only the prefix means no stiffness was ever set for this element.
            If lblEJ1.Text = "EI=" Then
                btnEJ1.Focus()
                MsgBox("No se ha definido el valor de la rigidez de la columna superior, ingrese los valores correspondientes para su cálculo.", MsgBoxStyle.Critical, "Atención")
                bOK = False
                GoTo LSalir
            End If
        End If


        If (miCaso = CON_COLUMNA_INTERMEDIA And (miSubCaso < 3 Or miSubCaso = 4 Or miSubCaso = 6)) _
        Or ((miCaso = CON_ARTICULADA_ELASTICA Or miCaso = CON_EMPOTRADA_ELASTICA) And (miSubCaso = 1 Or miSubCaso = 3)) Then

            If Not IsNumeric(txtL2.Text) OrElse Val(txtL2.Text) <= 0 Then
                txtL2.Focus()
                MsgBox("Valor incorrecto para la longitud de la viga, revise el valor.", MsgBoxStyle.Critical, "Atención")
                bOK = False
                GoTo LSalir
            End If
            If lblEJ2.Text = "EI=" Then
                btnEJ2.Focus()
                MsgBox("No se ha definido el valor de la rigidez de la viga, ingrese los valores correspondientes para su cálculo.", MsgBoxStyle.Critical, "Atención")
                bOK = False
                GoTo LSalir
            End If
        End If

        If miCaso = CON_COLUMNA_INTERMEDIA _
        Or miCaso = CON_ARTICULADA_ELASTICA _
        Or miCaso = CON_EMPOTRADA_ELASTICA Then

            If Not IsNumeric(txtL3.Text) OrElse Val(txtL3.Text) <= 0 Then
                txtL3.Focus()
                MsgBox("Valor incorrecto para la longitud de la viga, revise el valor.", MsgBoxStyle.Critical, "Atención")
                bOK = False
                GoTo LSalir
            End If
            If lblEJ3.Text = "EI=" Then
                btnEJ3.Focus()
                MsgBox("No se ha definido el valor de la rigidez de la viga, ingrese los valores correspondientes para su cálculo.", MsgBoxStyle.Critical, "Atención")
                bOK = False
                GoTo LSalir
            End If
        End If

        ' The height of the column under study must be positive and at least the unbraced length
        ' supplied by the caller. The remaining checks run only when it passes.
        If Not IsNumeric(txtL4.Text) OrElse Val(txtL4.Text) <= 0 Then
            txtL4.Focus()
            MsgBox("Valor incorrecto para la altura de la columna en estudio, revise el valor.", MsgBoxStyle.Critical, "Atención")
            bOK = False

        ElseIf mdblLongitudSinApoyos > Val(txtL4.Text) Then
            txtL4.Focus()
            MsgBox("Valor incorrecto para la altura de la columna en estudio, no puede ser menor que la longitud de columna sin apoyos laterales. Revise el valor.", MsgBoxStyle.Critical, "Atención")
            bOK = False

        Else

            ' Beam 5 and the lower column are checked only for the intermediate case, since the
            ' other two cases fix the bottom Ψ.
            If miCaso = CON_COLUMNA_INTERMEDIA Then
                If Not IsNumeric(txtL5.Text) OrElse Val(txtL5.Text) <= 0 Then
                    txtL5.Focus()
                    MsgBox("Valor incorrecto para la longitud de la viga, revise el valor.", MsgBoxStyle.Critical, "Atención")
                    bOK = False
                    GoTo LSalir
                End If
                If lblEJ5.Text = "EI=" Then
                    btnEJ5.Focus()
                    MsgBox("No se ha definido el valor de la rigidez de la viga, ingrese los valores correspondientes para su cálculo.", MsgBoxStyle.Critical, "Atención")
                    bOK = False
                    GoTo LSalir
                End If
            End If


            If miCaso = CON_COLUMNA_INTERMEDIA Then
                ' Same subcase set as the beam 6 term in btnCalcular.
                If miSubCaso = 1 Or miSubCaso = 3 Or miSubCaso = 4 Or miSubCaso = 7 Then

                    If Not IsNumeric(txtL6.Text) OrElse Val(txtL6.Text) <= 0 Then
                        txtL6.Focus()
                        MsgBox("Valor incorrecto para la longitud de la viga, revise el valor.", MsgBoxStyle.Critical, "Atención")
                        bOK = False
                        GoTo LSalir
                    End If
                    If lblEJ6.Text = "EI=" Then
                        btnEJ6.Focus()
                        MsgBox("No se ha definido el valor de la rigidez de la viga, ingrese los valores correspondientes para su cálculo.", MsgBoxStyle.Critical, "Atención")
                        bOK = False
                        GoTo LSalir
                    End If
                End If
            End If


            If miCaso = CON_COLUMNA_INTERMEDIA Then
                If Not IsNumeric(txtL7.Text) OrElse Val(txtL7.Text) <= 0 Then
                    txtL7.Focus()
                    MsgBox("Valor incorrecto para la altura de la columna inferior, revise el valor.", MsgBoxStyle.Critical, "Atención")
                    bOK = False
                    GoTo LSalir
                End If
                If lblEJ7.Text = "EI=" Then
                    btnEJ7.Focus()
                    MsgBox("No se ha definido el valor de la rigidez de la columna inferior, ingrese los valores correspondientes para su cálculo.", MsgBoxStyle.Critical, "Atención")
                    bOK = False
                    GoTo LSalir
                End If
            End If

            bOK = True

        End If

LSalir:

        Return bOK

    End Function

    ''' <summary>
    ''' The cyan background marks the active length box; its Leave handler restores light gray.
    ''' </summary>
    Private Sub txtL1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL1.GotFocus
        txtL1.BackColor = Color.Cyan
    End Sub

    Private Sub txtL2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL2.GotFocus
        txtL2.BackColor = Color.Cyan
    End Sub

    Private Sub txtL3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL3.GotFocus
        txtL3.BackColor = Color.Cyan
    End Sub

    Private Sub txtL4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL4.GotFocus
        txtL4.BackColor = Color.Cyan
    End Sub

    Private Sub txtL5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL5.GotFocus
        txtL5.BackColor = Color.Cyan
    End Sub

    Private Sub txtL6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL6.GotFocus
        txtL6.BackColor = Color.Cyan
    End Sub

    Private Sub txtL7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL7.GotFocus
        txtL7.BackColor = Color.Cyan
    End Sub


    ''' <summary>
    ''' A stiffness label cannot take focus, so its button's focus events highlight the label
    ''' instead.
    ''' </summary>
    Private Sub btnEJ1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ1.GotFocus
        lblEJ1.BackColor = Color.Cyan
    End Sub

    Private Sub btnEJ1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ1.LostFocus
        lblEJ1.BackColor = Color.LightGray
    End Sub

    Private Sub btnEJ2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ2.GotFocus
        lblEJ2.BackColor = Color.Cyan
    End Sub

    Private Sub btnEJ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ2.LostFocus
        lblEJ2.BackColor = Color.LightGray
    End Sub

    Private Sub btnEJ3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ3.GotFocus
        lblEJ3.BackColor = Color.Cyan
    End Sub

    Private Sub btnEJ3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ3.LostFocus
        lblEJ3.BackColor = Color.LightGray
    End Sub

    Private Sub btnEJ5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ5.GotFocus
        lblEJ5.BackColor = Color.Cyan
    End Sub

    Private Sub btnEJ5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ5.LostFocus
        lblEJ5.BackColor = Color.LightGray
    End Sub

    Private Sub btnEJ6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ6.GotFocus
        lblEJ6.BackColor = Color.Cyan
    End Sub

    Private Sub btnEJ6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ6.LostFocus
        lblEJ6.BackColor = Color.LightGray
    End Sub

    Private Sub btnEJ7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ7.GotFocus
        lblEJ7.BackColor = Color.Cyan
    End Sub

    Private Sub btnEJ7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEJ7.LostFocus
        lblEJ7.BackColor = Color.LightGray
    End Sub

    ''' <summary>
    ''' Any edit clears Ψ and k, so OK cannot accept a k computed from the earlier lengths. The
    ''' loading flag stops this from happening while Load fills the boxes.
    ''' </summary>
    Private Sub txtL7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtL7.TextChanged
        If mbCargando = False Then
            BorrarResultados()
        End If
    End Sub

    Private Sub txtL4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtL4.TextChanged
        If mbCargando = False Then
            BorrarResultados()
        End If
    End Sub

    Private Sub txtL1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL1.TextChanged
        If mbCargando = False Then
            BorrarResultados()
        End If
    End Sub

    Private Sub txtL2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL2.TextChanged
        If mbCargando = False Then
            BorrarResultados()
        End If
    End Sub

    Private Sub txtL3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL3.TextChanged
        If mbCargando = False Then
            BorrarResultados()
        End If
    End Sub

    Private Sub txtL5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL5.TextChanged
        If mbCargando = False Then
            BorrarResultados()
        End If
    End Sub

    Private Sub txtL6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtL6.TextChanged
        If mbCargando = False Then
            BorrarResultados()
        End If
    End Sub

    ''' <summary>
    ''' Calls CalculoK without a formula number, so the default of 1 selects the Jackson–Moreland
    ''' solution.
    ''' </summary>
    Private Sub radJacksonMoreland_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radJacksonMoreland.CheckedChanged
        If mbCargando = False Then
            If Not lblPsiA.Text = "" And Not lblPsiB.Text = "" Then
                CalculoK(Val(lblPsiA.Text), Val(lblPsiB.Text))
            End If
        End If
    End Sub

End Class
