''' <summary>
''' Lets the user set the rules for generating column reinforcement layouts, runs the generator and
''' pages through the resulting layouts, drawn to scale. Before showing the form, the caller writes
''' design inputs and current settings through the properties. Load copies them into the controls
''' and hides the controls that do not apply to rectangular or circular sections. Generate validates
''' the controls with DatosOK, passes them to a DimCirsoc201_2005 instance, copies its per-layout
''' result arrays into fields and draws layout 1; the navigation buttons only move miSeccionActual
''' and redraw. Any input change after Load hides the results and marks the settings modified, and
''' Accept then validates and copies the control values back into the fields the caller reads.
''' </summary>
Public Class frmBibliotecaColumnas

    ''' <summary>
    ''' Section type codes. The form treats 8 and 12 (CON_O_RECTANGULAR, CON_P_RECTANGULAR) as
    ''' rectangular and every other value of mi_TipoSeccion as circular, so 9 and 13 are never
    ''' tested directly.
    ''' </summary>
    Const CON_O_RECTANGULAR As Integer = 8
    Const CON_O_CIRCULAR As Integer = 9
    Const CON_P_RECTANGULAR As Integer = 12
    Const CON_P_CIRCULAR As Integer = 13

    'VARIABLES DEFINIDAS POR EL USUARIO
    Const CON_COLUMNAS_CUANTIA_MINIMA As Double = 0.01
    Const CON_COLUMNAS_CUANTIA_MAXIMA As Double = 0.08

    Dim mf_Barras_Diametros = {4.2, 6.0, 8.0, 10.0, 12.0, 16.0, 20.0, 25.0, 32.0, 40.0}
    Dim mf_Barras_Areas = {0.000014, 0.000028, 0.00005, 0.0000785, 0.000113, 0.000201, 0.000314, 0.000491, 0.000804, 0.001257}
    'Variables Generales
#Region "Variables generales y Propiedades"

    Dim mbArmaduraMinima As Boolean
    Dim mbAreaEfectivaReducida As Boolean
    ''' <summary>
    ''' Chooses between closed stirrups (True) and spirals (False). It sets the form title, fixes
    ''' the minimum circular bar count at 6 when False, selects the cover minimum in DatosOK and
    ''' sets the wording of the stirrup label and tooltip.
    ''' </summary>
    Dim mbEstribosCerrados As Boolean
    Dim mfFc As Double
    Dim mfFy As Double
    Dim mfTamanioAgregado As Double
    ''' <summary>
    ''' These are indexes into the diameter combo boxes, not diameters: Load assigns them straight
    ''' to SelectedIndex and Accept reads them back from it.
    ''' </summary>
    Dim mi_Menor_Diametro As Integer
    Dim mi_Mayor_Diametro As Integer
    Dim mi_BarraCantidadDiametros As Integer
    Dim mf_Barra_Sep_Max_Columnas As Double
    Dim mf_Lado_Minimo_Barras_En_Caras As Double
    ''' <summary>
    ''' Stored as fractions (0.01 = 1 %); the text boxes show them multiplied by 100, and Accept
    ''' divides by 100 again.
    ''' </summary>
    Dim mf_Cuantia_Minima_Usuario As Double
    Dim mf_Cuantia_Maxima_Usuario As Double
    Dim mb_Columnas_Cuadradas_Simetricas As Boolean
    ''' <summary>
    ''' Only 4 and 6 map to a combo entry on load; any other value leaves the combo selection as it
    ''' was.
    ''' </summary>
    Dim mi_BarrasMinimasColumnasCirculares As Integer
    Dim mi_ColumnasCircularesEsquema As Integer
    ''' <summary>
    ''' Section dimensions and cover in metres. The drawing multiplies them by 1000, so world units
    ''' in picArmados are millimetres.
    ''' </summary>
    Dim mf_Dx As Double
    Dim mf_Dy As Double
    Dim mf_D As Double
    Dim mf_Rec As Double
    ''' <summary>
    ''' Set only by OcultarResultados. Once True, Accept validates and copies the controls back
    ''' instead of just closing.
    ''' </summary>
    Dim mb_Modificado As Boolean
    ''' <summary>
    ''' Stays False while Load fills the controls, so the change events those assignments raise
    ''' neither hide results nor set mb_Modificado; Load sets it True at the end.
    ''' </summary>
    Dim mbOcultarResultados As Boolean
    ''' <summary>
    ''' Per-bar results from the generator, indexed as (bar, layout) with layouts counted from 0.
    ''' miSeccionActual counts from 1, so every read subtracts 1.
    ''' </summary>
    Dim mf_Barra_X_Real(,) As Double
    Dim mf_Barra_Y_Real(,) As Double
    Dim mf_Barra_Area(,) As Double
    ''' <summary>
    ''' Per-layout results with one entry per generated layout, read at index miSeccionActual - 1.
    ''' </summary>
    Dim mi_Barras_Cantidad_X() As Integer
    Dim mi_Barras_Cantidad_Y() As Integer
    Dim mi_Barras_Diametro_Esquina() As Integer
    Dim mi_Barras_Diametro_X() As Integer
    Dim mi_Barras_Diametro_Y() As Integer
    Dim mf_Area_Total_Barras() As Double
    Dim mf_Cuantia() As Double
    Dim mf_Barras_IX() As Double
    Dim mf_Barras_IY() As Double
    Dim mi_Cantidad_Barras() As Integer
    Dim mi_Cantidad_Secciones As Integer
    ''' <summary>
    ''' Stirrup or spiral diameter and spacing for each layout, in metres. The labels show the
    ''' diameter multiplied by 1000 (mm) and the spacing multiplied by 100 (cm).
    ''' </summary>
    Dim mf_Diametro_Estribo() As Double
    Dim mf_Separacion_Estribos() As Double
    ''' <summary>
    ''' World-coordinate window in mm that is mapped onto picArmados. It is computed in
    ''' btnGenerarSecciones_Click and reused unchanged when paging between layouts.
    ''' </summary>
    Dim mfXMax As Double
    Dim mfXMin As Double
    Dim mfYMax As Double
    Dim mfYMin As Double
    Dim mfDeltaX As Double
    Dim mfDeltaY As Double
    Dim mfRelacionDibujo As Double
    Dim mfRelacionPicture As Double
    ''' <summary>
    ''' 1-based number of the layout on screen. The navigation handlers keep it between 1 and
    ''' mi_Cantidad_Secciones.
    ''' </summary>
    Dim miSeccionActual As Integer
    Dim mi_TipoSeccion As Integer
    Dim fFontSize As Double
    Dim bmp As Bitmap
    Dim G As Graphics
    ''' <summary>
    ''' Points at the Graphics of the bitmap being drawn; DibujaSeccionArmaduras reassigns it on
    ''' every call.
    ''' </summary>
    Dim big_G As Graphics
    Dim PPoint As Point
    Dim recR1 As RectangleF
    Dim X1, Y1, X2, Y2 As Integer
    ''' <summary>
    ''' Returns CInt of a Boolean, so the caller gets -1 when settings were changed and 0 otherwise,
    ''' never 1.
    ''' </summary>
    ReadOnly Property Modificado() As Integer
        Get
            Modificado = CInt(mb_Modificado)
        End Get
    End Property
    ''' <summary>
    ''' Write-only inputs: the caller sets these before showing the form and cannot read them back
    ''' through these properties.
    ''' </summary>
    WriteOnly Property AreaEfectivaReducida() As Boolean
        Set(ByVal Value As Boolean)
            mbAreaEfectivaReducida = Value
        End Set
    End Property
    WriteOnly Property ArmaduraMinima() As Boolean
        Set(ByVal Value As Boolean)
            mbArmaduraMinima = Value
        End Set
    End Property
    WriteOnly Property EstribosCerrados() As Boolean
        Set(ByVal Value As Boolean)
            mbEstribosCerrados = Value
        End Set
    End Property
    WriteOnly Property Fc() As Double
        Set(ByVal Value As Double)
            mfFc = Value
        End Set
    End Property
    WriteOnly Property Fy() As Double
        Set(ByVal Value As Double)
            mfFy = Value
        End Set
    End Property
    WriteOnly Property TamanioAgregado() As Double
        Set(ByVal Value As Double)
            mfTamanioAgregado = Value
        End Set
    End Property
    WriteOnly Property Tipo_Seccion() As Integer
        Set(ByVal Value As Integer)
            mi_TipoSeccion = Value
        End Set
    End Property
    ''' <summary>
    ''' Read-write settings. The caller seeds them before showing the form and reads them
    ''' afterwards; they change here only when Accept succeeds with mb_Modificado True.
    ''' </summary>
    Property Menor_Diametro() As Integer
        Get
            Menor_Diametro = mi_Menor_Diametro
        End Get
        Set(ByVal value As Integer)
            mi_Menor_Diametro = value
        End Set
    End Property
    Property Mayor_Diametro() As Integer
        Get
            Mayor_Diametro = mi_Mayor_Diametro
        End Get
        Set(ByVal value As Integer)
            mi_Mayor_Diametro = value
        End Set
    End Property
    Property BarraCantidadDiametros() As Integer
        Get
            BarraCantidadDiametros = mi_BarraCantidadDiametros
        End Get
        Set(ByVal value As Integer)
            mi_BarraCantidadDiametros = value
        End Set
    End Property
    Property Barra_Sep_Max_Columnas() As Double
        Get
            Barra_Sep_Max_Columnas = mf_Barra_Sep_Max_Columnas
        End Get
        Set(ByVal value As Double)
            mf_Barra_Sep_Max_Columnas = value
        End Set
    End Property
    Property Lado_Minimo_Barras_En_Caras() As Double
        Get
            Lado_Minimo_Barras_En_Caras = mf_Lado_Minimo_Barras_En_Caras
        End Get
        Set(ByVal value As Double)
            mf_Lado_Minimo_Barras_En_Caras = value
        End Set
    End Property
    Property Cuantia_Minima_Usuario() As Double
        Get
            Cuantia_Minima_Usuario = mf_Cuantia_Minima_Usuario
        End Get
        Set(ByVal value As Double)
            mf_Cuantia_Minima_Usuario = value
        End Set
    End Property
    Property Cuantia_Maxima_Usuario() As Double
        Get
            Cuantia_Maxima_Usuario = mf_Cuantia_Maxima_Usuario
        End Get
        Set(ByVal value As Double)
            mf_Cuantia_Maxima_Usuario = value
        End Set
    End Property
    Property Columnas_Cuadradas_Simetricas() As Boolean
        Get
            Columnas_Cuadradas_Simetricas = mb_Columnas_Cuadradas_Simetricas
        End Get
        Set(ByVal value As Boolean)
            mb_Columnas_Cuadradas_Simetricas = value
        End Set
    End Property
    Property BarrasMinimasColumnasCirculares() As Integer
        Get
            BarrasMinimasColumnasCirculares = mi_BarrasMinimasColumnasCirculares
        End Get
        Set(ByVal value As Integer)
            mi_BarrasMinimasColumnasCirculares = value
        End Set
    End Property
    Property ColumnasCircularesEsquema() As Integer
        Get
            ColumnasCircularesEsquema = mi_ColumnasCircularesEsquema
        End Get
        Set(ByVal value As Integer)
            mi_ColumnasCircularesEsquema = value
        End Set
    End Property
    Property Dx() As Double
        Get
            Dx = mf_Dx
        End Get
        Set(ByVal value As Double)
            mf_Dx = value
        End Set
    End Property
    Property Dy() As Double
        Get
            Dy = mf_Dy
        End Get
        Set(ByVal value As Double)
            mf_Dy = value
        End Set
    End Property
    Property D() As Double
        Get
            D = mf_D
        End Get
        Set(ByVal value As Double)
            mf_D = value
        End Set
    End Property
    Property Rec() As Double
        Get
            Rec = mf_Rec
        End Get
        Set(ByVal value As Double)
            mf_Rec = value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Fills the controls from the fields, adapts the visible controls to the section type and
    ''' attaches the tooltips. The later Format calls depend on the culture switch made here, and
    ''' the hide-on-change handlers depend on mbOcultarResultados staying False until every control
    ''' is filled.
    ''' </summary>
    Private Sub frmBibliotecaColumnas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If mi_TipoSeccion = CON_O_RECTANGULAR OrElse mi_TipoSeccion = CON_P_RECTANGULAR Then
            Me.Text = "Biblioteca de armaduras de columnas rectangulares"
        Else
            If mbEstribosCerrados Then
                Me.Text = "Biblioteca de armaduras de columnas circulares con estribos cerrados"
            Else
                Me.Text = "Biblioteca de armaduras de columnas circulares zunchadas"
            End If
        End If

        ' Must come before the Format calls below. Under a comma-decimal culture Format would
        ' write 0,3, and Val, which only accepts a point, would later read that as 0.
        Application.CurrentCulture = New System.Globalization.CultureInfo("EN-US")

        cboMenorDiametro.SelectedIndex = mi_Menor_Diametro
        cboMayorDiametro.SelectedIndex = mi_Mayor_Diametro
        numCantidadDiametros.Value = mi_BarraCantidadDiametros
        ' The format "0.#0#" keeps at least two decimals and shows a third only when present: 0.3
        ' shows as 0.30 and 0.025 as 0.025.
        txtSeparacionMaxima.Text = Format(mf_Barra_Sep_Max_Columnas, "0.#0#")
        txtLadoMinimo.Text = Format(mf_Lado_Minimo_Barras_En_Caras, "0.#0#")
        ' Fractions become percent text: 0.01 shows as 1 and 0.025 as 2.5.
        txtCuantiaMinima.Text = Format(mf_Cuantia_Minima_Usuario * 100, "0.#")
        txtCuantiaMaxima.Text = Format(mf_Cuantia_Maxima_Usuario * 100, "0.#")
        chkSimetriaEnCuadradas.Checked = mb_Columnas_Cuadradas_Simetricas
        If mbEstribosCerrados Then
            ' Maps the stored bar count to the combo entry: 4 to entry 0, 6 to entry 1.
            Select Case mi_BarrasMinimasColumnasCirculares
                Case 4
                    cboBarrasMinimasColumnasCirculares.SelectedIndex = 0
                Case 6
                    cboBarrasMinimasColumnasCirculares.SelectedIndex = 1
            End Select
            cboBarrasMinimasColumnasCirculares.Enabled = True
        Else  'Columnas zunchadas
            ' Spirals always use entry 1 (6 bars), and the choice is locked.
            cboBarrasMinimasColumnasCirculares.SelectedIndex = 1
            cboBarrasMinimasColumnasCirculares.Enabled = False
        End If
        If mi_ColumnasCircularesEsquema = 1 Then
            optEsquema1.Checked = True
        Else
            optEsquema2.Checked = True
        End If

        txtRec.Text = Format(mf_Rec, "0.#0#")
        txtDx.Text = Format(mf_Dx, "0.#0#")
        txtDy.Text = Format(mf_Dy, "0.#0#")
        txtD.Text = Format(mf_D, "0.#0#")
        ' Set only after every control has been filled, so the change events fired above did not
        ' count as user edits.
        mbOcultarResultados = True

        ' Rectangular sections hide the circular-only controls (minimum bars, schemes, diameter).
        ' Circular ones hide the face-bar controls, the symmetry option and Dx/Dy.
        If mi_TipoSeccion = CON_O_RECTANGULAR OrElse mi_TipoSeccion = CON_P_RECTANGULAR Then
            lblBarrasMinimasColumnasCirculares.Visible = False
            cboBarrasMinimasColumnasCirculares.Visible = False
            optEsquema1.Visible = False
            optEsquema2.Visible = False
            lblD.Visible = False
            txtD.Visible = False
        Else
            lblCantidadDiametros.Visible = False
            numCantidadDiametros.Visible = False
            lblLadoMinimo.Visible = False
            txtLadoMinimo.Visible = False
            chkSimetriaEnCuadradas.Visible = False
            optEsquema1.Visible = True
            optEsquema2.Visible = True
            If mbEstribosCerrados = False Then
                lblBarrasMinimasColumnasCirculares.Enabled = False
                cboBarrasMinimasColumnasCirculares.Enabled = False
            End If
            lblDx.Visible = False
            txtDx.Visible = False
            lblDy.Visible = False
            txtDy.Visible = False
        End If

        Dim sTextoToolTip As String

        sTextoToolTip = "Menor diámetro de barra a ser utilizado en la generación de secciones"
        ToolTip1.SetToolTip(lblMenorDiametro, sTextoToolTip)
        ToolTip1.SetToolTip(cboMenorDiametro, sTextoToolTip)

        sTextoToolTip = "Mayor diámetro de barra a ser utilizado en la generación de secciones"
        ToolTip1.SetToolTip(lblMayorDiametro, sTextoToolTip)
        ToolTip1.SetToolTip(cboMayorDiametro, sTextoToolTip)

        sTextoToolTip = "Cantidad de diámetros diferentes que tendrá cada sección." & vbCrLf & _
                            "El diámetro mayor siempre es el de las barras de esquina."
        ToolTip1.SetToolTip(lblCantidadDiametros, sTextoToolTip)
        ToolTip1.SetToolTip(numCantidadDiametros, sTextoToolTip)

        sTextoToolTip = "Separación máxima entre EJES de barras." & vbCrLf & _
                            "El Reglamento CIRSOC 201-05 no especifica este valor por lo que queda a criterio del usuario."
        ToolTip1.SetToolTip(lblSeparacionMaximaBarras, sTextoToolTip)
        ToolTip1.SetToolTip(txtSeparacionMaxima, sTextoToolTip)

        sTextoToolTip = "Dimensión mínima del lado de la columna para que se puedan disponer barras en las caras X o Y."
        ToolTip1.SetToolTip(lblLadoMinimo, sTextoToolTip)
        ToolTip1.SetToolTip(txtLadoMinimo, sTextoToolTip)

        sTextoToolTip = "Cantidad mínima de acero a disponer en la sección"
        ToolTip1.SetToolTip(lblCuantiaMinima, sTextoToolTip)
        ToolTip1.SetToolTip(txtCuantiaMinima, sTextoToolTip)

        sTextoToolTip = "Cantidad máxima de acero a disponer en la sección (no puede exceder el valor de cuantía máxima según el Art. 10.9.1.)"
        sTextoToolTip = sTextoToolTip & vbCrLf & _
                        "Se recomienda definir un valor no mayor a la mitad de la cuantía máxima reglamentaria a fin de no excederla en zonas de empalme de barras."
        ToolTip1.SetToolTip(lblCuantiaMaxima, sTextoToolTip)
        ToolTip1.SetToolTip(txtCuantiaMaxima, sTextoToolTip)

        sTextoToolTip = "Existen 2 esquemas diferentes de armado, pruebe ambos haciendo click en el botón Generar y elija el esquema deseado."
        ToolTip1.SetToolTip(optEsquema1, sTextoToolTip)
        ToolTip1.SetToolTip(optEsquema2, sTextoToolTip)

        sTextoToolTip = "En caso de marcar esta opción las columnas de sección cuadrada tendrán armaduras iguales en todas las caras."
        ToolTip1.SetToolTip(chkSimetriaEnCuadradas, sTextoToolTip)

        sTextoToolTip = "Cantidad mínima de barras en columnas circulares (ver Art. 10.9.2.)"
        ToolTip1.SetToolTip(lblBarrasMinimasColumnasCirculares, sTextoToolTip)
        ToolTip1.SetToolTip(cboBarrasMinimasColumnasCirculares, sTextoToolTip)

        sTextoToolTip = "Distancia entre el borde de la columna y la cara exterior del estribo."
        ToolTip1.SetToolTip(lblRec, sTextoToolTip)
        ToolTip1.SetToolTip(txtRec, sTextoToolTip)

        sTextoToolTip = "Dimensión de la columna según el eje X"
        ToolTip1.SetToolTip(lblDx, sTextoToolTip)
        ToolTip1.SetToolTip(txtDx, sTextoToolTip)

        sTextoToolTip = "Dimensión de la columna según el eje Y"
        ToolTip1.SetToolTip(lblDy, sTextoToolTip)
        ToolTip1.SetToolTip(txtDy, sTextoToolTip)

        sTextoToolTip = "Diámetro de la columna"
        ToolTip1.SetToolTip(lblD, sTextoToolTip)
        ToolTip1.SetToolTip(txtD, sTextoToolTip)


        sTextoToolTip = "Generar las armaduras para la sección definida"
        ToolTip1.SetToolTip(btnGenerarSecciones, sTextoToolTip)

        sTextoToolTip = "Área de la sección bruta de hormigón"
        ToolTip1.SetToolTip(lblAreaSeccion, sTextoToolTip)

        sTextoToolTip = "Momento de inercia de las barras de acero respecto al eje X baricéntrico"
        ToolTip1.SetToolTip(lblIgxBarras, sTextoToolTip)

        sTextoToolTip = "Momento de inercia de las barras de acero respecto al eje Y baricéntrico"
        ToolTip1.SetToolTip(lblIgyBarras, sTextoToolTip)

        sTextoToolTip = "Momento de inercia de la sección bruta de hormigón respecto al eje X baricéntrico"
        ToolTip1.SetToolTip(lblIgx, sTextoToolTip)

        sTextoToolTip = "Momento de inercia de la sección bruta de hormigón respecto al eje Y baricéntrico"
        ToolTip1.SetToolTip(lblIgy, sTextoToolTip)

        sTextoToolTip = "Distancia desde el borde de uno de los lados hasta el baricentro de una barra de esquina"
        ToolTip1.SetToolTip(lblRecMec, sTextoToolTip)
    End Sub
    ''' <summary>
    ''' Runs only when DatosOK passes. It reads the controls directly rather than the stored fields,
    ''' so unsaved edits are used, and converts the percent text back to fractions. It then calls
    ''' the rectangular or circular generator; on failure it shows a message and returns before any
    ''' result field is touched. On success it copies the results, builds the drawing window and
    ''' shows layout 1.
    ''' </summary>
    Private Sub btnGenerarSecciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerarSecciones.Click
        If DatosOK() Then
            lblCalculando.Visible = True
            ' Forces the label to paint now, because the generator runs on the UI thread and the
            ' form cannot repaint until it returns.
            lblCalculando.Refresh()

            Dim DimCirsoc201 As New DimCirsoc201_2005
            DimCirsoc201.EstribosCerrados = mbEstribosCerrados
            DimCirsoc201.fpc = mfFc
            DimCirsoc201.fy = mfFy
            DimCirsoc201.TamanioAgregado = mfTamanioAgregado

            DimCirsoc201.Columnas_Menor_Diametro = cboMenorDiametro.SelectedIndex
            DimCirsoc201.Columnas_Mayor_Diametro = cboMayorDiametro.SelectedIndex
            DimCirsoc201.Columnas_Cantidad_Diametros = numCantidadDiametros.Value
            DimCirsoc201.Columnas_Sep_Maxima = Val(txtSeparacionMaxima.Text)
            DimCirsoc201.Columnas_Lado_Minimo_Barras_En_Caras = Val(txtLadoMinimo.Text)
            DimCirsoc201.Columnas_Cuadradas_Simetricas = chkSimetriaEnCuadradas.Checked
            DimCirsoc201.Columnas_Cuantia_Minima_Usuario = Val(txtCuantiaMinima.Text) / 100
            DimCirsoc201.Columnas_Cuantia_Maxima_Usuario = Val(txtCuantiaMaxima.Text) / 100
            If mbEstribosCerrados Then
                ' Combo entry 0 means 4 bars and any other entry 6; spirals always send 6.
                DimCirsoc201.Columnas_Circulares_Barras_Minimas = IIf(cboBarrasMinimasColumnasCirculares.SelectedIndex = 0, 4, 6)
            Else  'columnas zunchadas
                DimCirsoc201.Columnas_Circulares_Barras_Minimas = 6
            End If
            ' Scheme 1 when optEsquema1 is checked, otherwise 2.
            DimCirsoc201.Columnas_Circulares_Esquema = IIf(optEsquema1.Checked = True, 1, 2)
            DimCirsoc201.Caso = mi_TipoSeccion
            DimCirsoc201.Recubrimiento = Val(txtRec.Text)
            DimCirsoc201.Dx = Val(txtDx.Text)
            DimCirsoc201.Dy = Val(txtDy.Text)
            DimCirsoc201.H = Val(txtD.Text)
            If mi_TipoSeccion = CON_O_RECTANGULAR OrElse mi_TipoSeccion = CON_P_RECTANGULAR Then
                ' A False return means no layout could be produced; the handler hides the label
                ' and exits with the previous results still in place.
                If Not DimCirsoc201.Seccion_Rectangular_Biblioteca_Armaduras(False) Then
                    lblCalculando.Visible = False
                    MsgBox("No se ha podido generar ninguna configuración de armaduras, revise los datos.", vbCritical, "¡Atención!")
                    Exit Sub
                Else
                    ' The tooltip is set here rather than in Load because its wording depends on
                    ' the section type and on stirrups versus spirals.
                    ToolTip1.SetToolTip(lblEstribos, "Diámetro del estribo adoptado según Tabla 7.10.5.1.")
                End If
            Else
                If Not DimCirsoc201.Seccion_Circular_Biblioteca_Armaduras(False) Then
                    lblCalculando.Visible = False
                    MsgBox("No se ha podido generar ninguna configuración de armaduras, revise los datos.", vbCritical, "¡Atención!")
                    Exit Sub
                Else
                    If mbEstribosCerrados Then
                        ToolTip1.SetToolTip(lblEstribos, "Diámetro del estribo adoptado según Tabla 7.10.5.1.")
                    Else
                        ToolTip1.SetToolTip(lblEstribos, "Diámetro del zuncho adoptado según Art. 7.10.4.2.")
                    End If
                End If
            End If
            ' Copied into fields so the navigation buttons can redraw any layout without running
            ' the generator again.
            mf_Barra_X_Real = DimCirsoc201.Barra_X_Real
            mf_Barra_Y_Real = DimCirsoc201.Barra_Y_Real
            mf_Barra_Area = DimCirsoc201.Barra_Area
            mf_Area_Total_Barras = DimCirsoc201.Seccion_Area_Barras
            mf_Cuantia = DimCirsoc201.Seccion_Cuantia
            mi_Cantidad_Barras = DimCirsoc201.Barras_Cantidad_Total
            mi_Cantidad_Secciones = DimCirsoc201.Cantidad_Armaduras
            mi_Barras_Cantidad_X = DimCirsoc201.Barras_Cantidad_X
            mi_Barras_Cantidad_Y = DimCirsoc201.Barras_Cantidad_Y
            mi_Barras_Diametro_Esquina = DimCirsoc201.Barras_Diametro_Esquina
            mi_Barras_Diametro_X = DimCirsoc201.Barras_Diametro_X
            mi_Barras_Diametro_Y = DimCirsoc201.Barras_Diametro_Y
            mf_Barras_IX = DimCirsoc201.Barras_IX
            mf_Barras_IY = DimCirsoc201.Barras_IY
            mf_Diametro_Estribo = DimCirsoc201.Estribos_Diametro
            mf_Separacion_Estribos = DimCirsoc201.Estribos_Separacion
            If mi_TipoSeccion = CON_O_RECTANGULAR OrElse mi_TipoSeccion = CON_P_RECTANGULAR Then
                ' Section extent in mm, centred on the origin: Dx = 0.30 and Dy = 0.50 give X from
                ' -150 to 150 and Y from -250 to 250.
                mfXMin = -Val(txtDx.Text) / 2 * 1000
                mfXMax = Val(txtDx.Text) / 2 * 1000
                mfYMin = -Val(txtDy.Text) / 2 * 1000
                mfYMax = Val(txtDy.Text) / 2 * 1000
            Else  'secciones circulares
                mfXMin = -Val(txtD.Text) / 2 * 1000
                mfXMax = Val(txtD.Text) / 2 * 1000
                mfYMin = -Val(txtD.Text) / 2 * 1000
                mfYMax = Val(txtD.Text) / 2 * 1000
            End If
            'Aumentar un 5% los bordes del rectangulo para que no aparezcan demasiado pegados
            'a los bordes del área de dibujo y las letras de los diámetros de las barras
            'no toquen a los ejes
            mfDeltaX = mfXMax - mfXMin
            mfDeltaY = mfYMax - mfYMin
            ' Continuing the example, the deltas are 300 and 500, so the 5 % margin gives X from
            ' -165 to 165 and Y from -275 to 275.
            mfXMin = mfXMin - mfDeltaX * 0.05
            mfYMin = mfYMin - mfDeltaY * 0.05
            mfXMax = mfXMax + mfDeltaX * 0.05
            mfYMax = mfYMax + mfDeltaY * 0.05

            'AREA DE DIBUJO
            mfRelacionPicture = picArmados.Width / picArmados.Height
            ' The window and picture aspect ratios (width / height) are compared so the section
            ' keeps its true proportions instead of being stretched.
            mfDeltaX = mfXMax - mfXMin
            mfDeltaY = mfYMax - mfYMin
            mfRelacionDibujo = mfDeltaX / mfDeltaY

            ' The narrower direction is widened about the centre until both ratios match. Example:
            ' a 330 × 550 window (ratio 0.6) in a 300 × 200 picture (ratio 1.5) gains (1.5 / 0.6 -
            ' 1) × 330 / 2 = 247.5 on each side. That gives X from -412.5 to 412.5, and 825 / 550
            ' = 1.5.
            If mfRelacionDibujo < mfRelacionPicture Then
                'agrandar el eje horizontal
                mfXMin = mfXMin - (mfRelacionPicture / mfRelacionDibujo - 1) * mfDeltaX / 2
                mfXMax = mfXMax + (mfRelacionPicture / mfRelacionDibujo - 1) * mfDeltaX / 2
            Else
                'agrandar el eje vertical
                mfYMin = mfYMin - (mfRelacionDibujo / mfRelacionPicture - 1) * mfDeltaY / 2
                mfYMax = mfYMax + (mfRelacionDibujo / mfRelacionPicture - 1) * mfDeltaY / 2
            End If
            ' Final window sizes after the aspect correction; SetScale uses the bounds, not these
            ' deltas.
            mfDeltaX = mfXMax - mfXMin
            mfDeltaY = mfYMax - mfYMin
            ' Always restarts at the first layout after a new generation.
            miSeccionActual = 1
            DibujaSeccionArmaduras()
            ' Corner and X-face labels appear only for rectangles; for circles lblArmadLadoY alone
            ' carries the bar total.
            If mi_TipoSeccion = CON_O_RECTANGULAR OrElse mi_TipoSeccion = CON_P_RECTANGULAR Then
                lblArmadEsquina.Visible = True
                lblArmadLadoX.Visible = True
            End If
            btnArmadoPrimero.Visible = True
            btnArmadoAnterior.Visible = True
            btnArmadoSiguiente.Visible = True
            btnArmadoUltimo.Visible = True
            lblNroArmado.Visible = True
            lblArmadLadoY.Visible = True
            lblAreaSeccion.Visible = True
            lblAreaArmaduras.Visible = True
            lblCuantiaColumna.Visible = True
            lblEstribos.Visible = True
            lblIgx.Visible = True
            lblIgy.Visible = True
            lblIgxBarras.Visible = True
            lblIgyBarras.Visible = True
            lblRecMec.Visible = True
            picArmados.Visible = True
            lblCalculando.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Redraws the layout numbered miSeccionActual into a new bitmap and refreshes every result
    ''' label and the pager state. It reads the result arrays and the mm window set by
    ''' btnGenerarSecciones_Click, so it relies on a successful generation having run first. Bars
    ''' are drawn at their true diameter in mm, centred at the generator coordinates (metres ×
    ''' 1000).
    ''' </summary>
    Private Sub DibujaSeccionArmaduras()
        Dim bmp As New Bitmap(picArmados.Width, picArmados.Height)
        ' The old image is disposed only after picArmados already shows the new bitmap, so the
        ' control never holds a disposed image.
        Dim imagenAnterior As Image = picArmados.Image
        picArmados.Image = bmp
        If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()
        Dim G As Graphics = Graphics.FromImage(bmp)
        G.Clear(Color.White)
        big_G = G

        ' top_y receives mfYMax and bottom_y mfYMin. This makes the vertical scale negative, so Y
        ' grows upward as in the section coordinates.
        Me.SetScale(big_G, picArmados.Width, picArmados.Height, _
            mfXMin, mfXMax, mfYMax, mfYMin)
        Dim pen As New Pen(Color.Blue, 2)
        Dim brush As SolidBrush = Nothing
        Dim P As Point
        Dim P2 As Point

        'DIBUJA EL CONTORNO DE LA SECCION DE HORMIGON
        If mi_TipoSeccion = CON_O_RECTANGULAR OrElse mi_TipoSeccion = CON_P_RECTANGULAR Then

            ' Closed outline drawn as four lines through the corners (±Dx/2, ±Dy/2) in mm.
            P.X = CInt(-Val(txtDx.Text) / 2 * 1000)
            P.Y = CInt(Val(txtDy.Text) / 2 * 1000)
            P2.X = CInt(Val(txtDx.Text) / 2 * 1000)
            P2.Y = CInt(Val(txtDy.Text) / 2 * 1000)
            big_G.DrawLine(pen, P, P2)
            P.X = CInt(Val(txtDx.Text) / 2 * 1000)
            P.Y = CInt(-Val(txtDy.Text) / 2 * 1000)
            big_G.DrawLine(pen, P, P2)
            P2.X = CInt(-Val(txtDx.Text) / 2 * 1000)
            P2.Y = CInt(-Val(txtDy.Text) / 2 * 1000)
            big_G.DrawLine(pen, P, P2)
            P.X = CInt(-Val(txtDx.Text) / 2 * 1000)
            P.Y = CInt(Val(txtDy.Text) / 2 * 1000)
            big_G.DrawLine(pen, P, P2)
        Else
            ' DrawEllipse takes a corner plus a width and height, so the corner is (-D/2, -D/2)
            ' and both sizes are the full D. With the flipped Y scale, the box still spans -D/2 to
            ' D/2 on both axes.
            P.X = CInt(-Val(txtD.Text) / 2 * 1000)
            P.Y = CInt(-Val(txtD.Text) / 2 * 1000)
            P2.X = CInt(Val(txtD.Text) * 1000)
            P2.Y = CInt(Val(txtD.Text) * 1000)
            big_G.DrawEllipse(pen, P.X, P.Y, P2.X, P2.Y)
        End If

        Dim iIndiceBarra As Integer
        Dim iDiametroBarra As Integer
        Dim fArea As Double
        ' Loops over the bars of the current layout only, which is column miSeccionActual - 1 of
        ' the (bar, layout) arrays.
        For iIndiceBarra = 0 To mi_Cantidad_Barras(miSeccionActual - 1) - 1
            fArea = mf_Barra_Area(iIndiceBarra, miSeccionActual - 1)
            Dim penAnterior As Pen = pen
            Dim brushAnterior As SolidBrush = brush
            ' The bar diameter in mm and its colour come from an exact match of the area against
            ' fixed values; for example, 0.000201 gives 16 mm in green. An area that matches none
            ' of them keeps the previous bar's diameter, pen and brush.
            If fArea = 0.000113 Then
                iDiametroBarra = 12
                ' A width-0 pen draws a one-pixel outline whatever the scale transform is.
                pen = New Pen(Color.Brown, 0)
                brush = New SolidBrush(Color.Brown)
            ElseIf fArea = 0.000201 Then
                iDiametroBarra = 16
                pen = New Pen(Color.Green, 0)
                brush = New SolidBrush(Color.Green)
            ElseIf fArea = 0.000314 Then
                iDiametroBarra = 20
                pen = New Pen(Color.Blue, 0)
                brush = New SolidBrush(Color.Blue)
            ElseIf fArea = 0.000491 Then
                iDiametroBarra = 25
                pen = New Pen(Color.Red, 0)
                brush = New SolidBrush(Color.Red)
            ElseIf fArea = 0.000804 Then
                iDiametroBarra = 32
                pen = New Pen(Color.Purple, 0)
                brush = New SolidBrush(Color.Purple)
            ElseIf fArea = 0.001257 Then
                iDiametroBarra = 40
                pen = New Pen(Color.Yellow, 0)
                brush = New SolidBrush(Color.Yellow)
            End If
            ' Disposes the replaced pen and brush only when a new one was created; when no area
            ' matched, pen is still penAnterior and is kept.
            If pen IsNot penAnterior Then penAnterior.Dispose()
            If brushAnterior IsNot Nothing AndAlso brush IsNot brushAnterior Then brushAnterior.Dispose()
            ' Generator coordinates are bar centres in metres. Subtracting half the diameter (mm)
            ' gives the corner of the bounding box, and with the flipped Y scale the box stays
            ' centred on the bar.
            P.X = CInt(mf_Barra_X_Real(iIndiceBarra, miSeccionActual - 1) * 1000 - iDiametroBarra / 2)
            P.Y = CInt(mf_Barra_Y_Real(iIndiceBarra, miSeccionActual - 1) * 1000 - iDiametroBarra / 2)
            big_G.DrawEllipse(pen, P.X, P.Y, iDiametroBarra, iDiametroBarra)
            big_G.FillEllipse(brush, P.X, P.Y, iDiametroBarra, iDiametroBarra)
        Next
        ' Releases the last pen and brush and the bitmap's Graphics before the picture is
        ' refreshed.
        pen.Dispose()
        If brush IsNot Nothing Then brush.Dispose()
        G.Dispose()
        picArmados.Visible = True
        picArmados.Refresh()

        ' First/back are disabled on layout 1 and next/last on the final layout; with a single
        ' layout all four are disabled.
        If miSeccionActual = 1 Then
            btnArmadoPrimero.Enabled = False
            btnArmadoAnterior.Enabled = False
        Else
            btnArmadoPrimero.Enabled = True
            btnArmadoAnterior.Enabled = True
        End If
        If miSeccionActual = mi_Cantidad_Secciones Then
            btnArmadoUltimo.Enabled = False
            btnArmadoSiguiente.Enabled = False
        Else
            btnArmadoUltimo.Enabled = True
            btnArmadoSiguiente.Enabled = True
        End If
        ' Shows the position as current/total, for example 3/12.
        lblNroArmado.Text = Format(miSeccionActual, "") & "/" & Format(mi_Cantidad_Secciones, "")
        If mi_TipoSeccion = CON_O_RECTANGULAR OrElse mi_TipoSeccion = CON_P_RECTANGULAR Then
            ' Rectangles always carry four corner bars; a face count of 0 shows as "no hay".
            lblArmadEsquina.Text = "Barras de esquina: 4Φ" & Format(mi_Barras_Diametro_Esquina(miSeccionActual - 1), "")
            lblArmadLadoX.Text = "Barras en el lado X: " & IIf(mi_Barras_Cantidad_X(miSeccionActual - 1) > 0, _
                                    Format(mi_Barras_Cantidad_X(miSeccionActual - 1), "") & "Φ" & Format(mi_Barras_Diametro_X(miSeccionActual - 1), ""), _
                                    "no hay")
            lblArmadLadoY.Text = "Barras en el lado Y: " & IIf(mi_Barras_Cantidad_Y(miSeccionActual - 1) > 0, _
                                    Format(mi_Barras_Cantidad_Y(miSeccionActual - 1), "") & "Φ" & Format(mi_Barras_Diametro_Y(miSeccionActual - 1), ""), _
                                    "no hay")
            ' The diameter is stored in metres and shown in mm, and the spacing is shown in whole
            ' cm: 0.006 and 0.15 give Φ6 c/15 cm.
            lblEstribos.Text = "Estribo adoptado: Φ" & Format(mf_Diametro_Estribo(miSeccionActual - 1) * 1000, "#.#") & _
                                " c/" & Format(Math.Round(mf_Separacion_Estribos(miSeccionActual - 1) * 100, 0), "#") & " cm"
        Else 'columnas circulares
            ' For circles every bar is labelled with the diameter from the corner-bar array, so
            ' the total count and that one diameter describe the whole layout.
            lblArmadLadoY.Text = "Cantidad total de barras: " & Format(mi_Cantidad_Barras(miSeccionActual - 1), "") & _
                                    "Φ" & Format(mi_Barras_Diametro_Esquina(miSeccionActual - 1), "")
            If mbEstribosCerrados Then
                lblEstribos.Text = "Estribo adoptado: Φ" & Format(mf_Diametro_Estribo(miSeccionActual - 1) * 1000, "#.#") & _
                                    " c/" & Format(Math.Round(mf_Separacion_Estribos(miSeccionActual - 1) * 100, 0), "#") & " cm"
            Else
                lblEstribos.Text = "Zuncho adoptado: Φ" & Format(mf_Diametro_Estribo(miSeccionActual - 1) * 1000, "#.#") & _
                                    " paso libre " & Format(Math.Round(mf_Separacion_Estribos(miSeccionActual - 1) * 100, 0), "#") & " cm"
            End If
        End If
        ' Cover plus stirrup diameter (both in metres) plus half the corner bar (mm / 1000). Rec
        ' 0.02, stirrup 0.006 and a 16 bar give 0.02 + 0.006 + 0.008 = 0.034 m.
        lblRecMec.Text = "Recubrimiento mecánico = " & _
                            Format(Math.Round(Val(txtRec.Text) + mf_Diametro_Estribo(miSeccionActual - 1) + mi_Barras_Diametro_Esquina(miSeccionActual - 1) / 2 / 1000, 3), "0.###") & " m"
        ' Multiplying m² by 10000 gives cm².
        lblAreaArmaduras.Text = "Área de armadura = " & Format(mf_Area_Total_Barras(miSeccionActual - 1) * 10000, "#.##") & " cm2"
        If mi_TipoSeccion = CON_O_RECTANGULAR OrElse mi_TipoSeccion = CON_P_RECTANGULAR Then
            ' Gross section values are recomputed from the text boxes. For 0.30 × 0.50, Ag = 1500
            ' cm² and Igx = 0.30 × 0.50³ / 12 = 0.003125 m⁴, shown as 312500 cm4 after multiplying
            ' by 100000000.
            lblAreaSeccion.Text = "Área sección (Ag) = " & Format(Val(txtDx.Text) * Val(txtDy.Text) * 10000, "#") & " cm2"
            lblIgx.Text = "Igx = " & Format(Math.Round(Val(txtDx.Text) * Val(txtDy.Text) ^ 3 / 12 * 100000000, 1), "0.#####") & " cm4"
            lblIgy.Text = "Igy = " & Format(Math.Round(Val(txtDy.Text) * Val(txtDx.Text) ^ 3 / 12 * 100000000, 1), "0.#####") & " cm4"
        Else 'circulares
            ' For a circle, Ag = πD²/4 and I = π(D/2)⁴/4, equal about both axes; D = 0.40 gives Ag
            ' ≈ 1257 cm².
            lblAreaSeccion.Text = "Área sección (Ag) = " & Format(System.Math.PI * Val(txtD.Text) ^ 2 / 4 * 10000, "#") & " cm2"
            lblIgx.Text = "Igx = " & Format(Math.Round(System.Math.PI * (Val(txtD.Text) / 2) ^ 4 / 4 * 100000000, 1), "0.#####") & " cm4"
            lblIgy.Text = "Igy = " & Format(Math.Round(System.Math.PI * (Val(txtD.Text) / 2) ^ 4 / 4 * 100000000, 1), "0.#####") & " cm4"
        End If
        ' The ratio is stored as a fraction and shown as a percent with two decimals, so 0.0134
        ' shows as 1.34 %.
        lblCuantiaColumna.Text = "Cuantía = " & Format(Math.Round(mf_Cuantia(miSeccionActual - 1) * 100, 2), "0.00") & " %"
        ' Bar inertias from the generator, converted from m⁴ to cm⁴ in the same way as the gross
        ' section values.
        lblIgxBarras.Text = "Igx barras = " & Format(Math.Round(mf_Barras_IX(miSeccionActual - 1) * 100000000, 1), "0.#####") & " cm4"
        lblIgyBarras.Text = "Igy barras = " & Format(Math.Round(mf_Barras_IY(miSeccionActual - 1) * 100000000, 1), "0.#####") & " cm4"

    End Sub

    ''' <summary>
    ''' Navigation only changes miSeccionActual and redraws. These guards, together with the buttons
    ''' disabled in DibujaSeccionArmaduras, keep it within 1 to mi_Cantidad_Secciones.
    ''' </summary>
    Private Sub btnArmadoPrimero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArmadoPrimero.Click
        miSeccionActual = 1
        DibujaSeccionArmaduras()
    End Sub

    Private Sub btnArmadoAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArmadoAnterior.Click
        If miSeccionActual <> 1 Then
            miSeccionActual -= 1
            DibujaSeccionArmaduras()
        End If
    End Sub

    Private Sub btnArmadoSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArmadoSiguiente.Click
        If miSeccionActual <> mi_Cantidad_Secciones Then
            miSeccionActual += 1
            DibujaSeccionArmaduras()
        End If
    End Sub

    Private Sub btnArmadoUltimo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArmadoUltimo.Click
        miSeccionActual = mi_Cantidad_Secciones
        DibujaSeccionArmaduras()
    End Sub
    ''' <summary>
    ''' Maps the world window (left_x..right_x, top_y..bottom_y) onto 0..gr_width and 0..gr_height
    ''' pixels. The translation is prepended, so each point is first shifted by (-left_x, -top_y)
    ''' and then scaled: x = left_x lands at 0 and x = right_x at gr_width. With top_y above
    ''' bottom_y the vertical factor is negative, and y = top_y lands at row 0.
    ''' </summary>
    Private Sub SetScale(ByVal gr As Graphics, _
    ByVal gr_width As Integer, ByVal gr_height As Integer, _
    ByVal left_x As Single, ByVal right_x As Single, _
    ByVal top_y As Single, ByVal bottom_y As Single)
        ' Reset the transformation.
        gr.ResetTransform()

        ' Get the clip rectangle.
        Dim clip_rect As RectangleF = gr.ClipBounds
        ' Scale to fit the PictureBox.
        gr.ScaleTransform(gr_width / (right_x - left_x), gr_height / (bottom_y - top_y))
        ' Translate so X >= 0 is visible.
        gr.TranslateTransform(-left_x, -top_y)
    End Sub

    ''' <summary>
    ''' Closes without copying the controls back; Modificado still reports whatever
    ''' OcultarResultados set.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Called by every input-change handler once Load has finished. It hides all results and the
    ''' pager so stale layouts never stay beside edited inputs, and it sets mb_Modificado so Accept
    ''' will validate and save.
    ''' </summary>
    Private Sub OcultarResultados()
        btnArmadoPrimero.Visible = False
        btnArmadoAnterior.Visible = False
        btnArmadoSiguiente.Visible = False
        btnArmadoUltimo.Visible = False
        lblNroArmado.Visible = False
        lblArmadEsquina.Visible = False
        lblArmadLadoX.Visible = False
        lblArmadLadoY.Visible = False
        lblAreaSeccion.Visible = False
        lblAreaArmaduras.Visible = False
        lblCuantiaColumna.Visible = False
        lblEstribos.Visible = False
        lblIgx.Visible = False
        lblIgy.Visible = False
        lblIgxBarras.Visible = False
        lblIgyBarras.Visible = False
        lblRecMec.Visible = False
        picArmados.Visible = False
        mb_Modificado = True
    End Sub
    ''' <summary>
    ''' Hides results only when the user edited the text (Modified), then normalises it through Val.
    ''' "0,25" becomes 0.00 because Val stops at the comma, and "abc" also becomes 0.00, which
    ''' DatosOK then rejects by range rather than as non-numeric.
    ''' </summary>
    Private Sub txtDx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDx.Leave
        If txtDx.Modified Then
            If mbOcultarResultados Then
                OcultarResultados()
            End If
        End If
        txtDx.Text = Format(Val(txtDx.Text), "0.#0#")
    End Sub
    Private Sub txtDy_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDy.Leave
        If txtDy.Modified Then
            If mbOcultarResultados Then
                OcultarResultados()
            End If
        End If
        txtDy.Text = Format(Val(txtDy.Text), "0.#0#")
    End Sub
    Private Sub txtD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD.Leave
        If txtD.Modified Then
            If mbOcultarResultados Then
                OcultarResultados()
            End If
        End If
        txtD.Text = Format(Val(txtD.Text), "0.#0#")
    End Sub
    Private Sub txtRec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRec.Leave
        If txtRec.Modified Then
            If mbOcultarResultados Then
                OcultarResultados()
            End If
        End If
        txtRec.Text = Format(Val(txtRec.Text), "0.#0#")
    End Sub
    Private Sub txtSeparacionMaxima_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSeparacionMaxima.Leave
        If txtSeparacionMaxima.Modified Then
            If mbOcultarResultados Then
                OcultarResultados()
            End If
        End If
        txtSeparacionMaxima.Text = Format(Val(txtSeparacionMaxima.Text), "0.#0#")
    End Sub
    Private Sub txtLadoMinimo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLadoMinimo.Leave
        If txtLadoMinimo.Modified Then
            If mbOcultarResultados Then
                OcultarResultados()
            End If
        End If
        txtLadoMinimo.Text = Format(Val(txtLadoMinimo.Text), "0.#0#")
    End Sub
    ''' <summary>
    ''' Percent fields use the format "0.#", so 2.5 stays 2.5 and unreadable text becomes 0.
    ''' </summary>
    Private Sub txtCuantiaMinima_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCuantiaMinima.Leave
        If txtCuantiaMinima.Modified Then
            If mbOcultarResultados Then
                OcultarResultados()
            End If
        End If
        txtCuantiaMinima.Text = Format(Val(txtCuantiaMinima.Text), "0.#")
    End Sub
    Private Sub txtCuantiaMaxima_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCuantiaMaxima.Leave
        If txtCuantiaMaxima.Modified Then
            If mbOcultarResultados Then
                OcultarResultados()
            End If
        End If
        txtCuantiaMaxima.Text = Format(Val(txtCuantiaMaxima.Text), "0.#")
    End Sub
    ''' <summary>
    ''' This event can also fire while Load sets Value, which is why these handlers test
    ''' mbOcultarResultados first.
    ''' </summary>
    Private Sub numCantidadDiametros_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numCantidadDiametros.TextChanged
        If mbOcultarResultados Then
            OcultarResultados()
        End If
    End Sub
    Private Sub chkSimetriaEnCuadradas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSimetriaEnCuadradas.CheckedChanged
        If mbOcultarResultados Then
            OcultarResultados()
        End If
    End Sub
    ''' <summary>
    ''' Checks the controls in a fixed order and stops at the first failure, focusing the offending
    ''' control and showing why. It returns True only when every check passes. Percent fields are
    ''' compared as entered (1 = 1 %) and lengths in metres. Rectangular sides of at least 0.10 m
    ''' but under 0.20 m only warn, and the user may continue.
    ''' </summary>
    Private Function DatosOK() As Boolean
        ' Compares the numbers in the combo texts, not their indexes; equal values pass.
        If Val(cboMenorDiametro.Text) > Val(cboMayorDiametro.Text) Then
            cboMenorDiametro.Focus()
            MsgBox("El valor del menor diámetro no puede superar el del mayor diámetro", vbInformation, "¡Atención!")
            DatosOK = False
            Exit Function
        End If
        If Not IsNumeric(txtSeparacionMaxima.Text) Then
            txtSeparacionMaxima.Focus()
            MsgBox("Debe ingresarse un valor numérico", vbInformation, "¡Atención!")
            DatosOK = False
            Exit Function
        End If
        ' The spacing must be at least 0.15 m; exactly 0.15 passes.
        If Val(txtSeparacionMaxima.Text) < 0.15 Then
            txtSeparacionMaxima.Focus()
            MsgBox("Ingrese un valor mayor a 0.15 m", vbInformation, "¡Atención!")
            DatosOK = False
            Exit Function
        End If
        If mi_TipoSeccion = CON_O_RECTANGULAR OrElse mi_TipoSeccion = CON_P_RECTANGULAR Then
            If Not IsNumeric(txtLadoMinimo.Text) Then
                txtLadoMinimo.Focus()
                MsgBox("Debe ingresarse un valor numérico", vbInformation, "¡Atención!")
                DatosOK = False
                Exit Function
            End If
            If Val(txtLadoMinimo.Text) < 0.2 Then
                txtLadoMinimo.Focus()
                MsgBox("Ingrese un valor igual o mayor a 0.20 m", vbInformation, "¡Atención!")
                DatosOK = False
                Exit Function
            End If
        End If

        If Not IsNumeric(txtCuantiaMinima.Text) Then
            txtCuantiaMinima.Focus()
            MsgBox("Debe ingresarse un valor numérico", vbInformation, "¡Atención!")
            DatosOK = False
            Exit Function
        End If

        ' The minimum ratio is accepted in the range [0.1, 3) percent.
        If Val(txtCuantiaMinima.Text) < 0.1 Then
            txtCuantiaMinima.Focus()
            MsgBox("El programa no admite un valor menor a 0.1%", vbInformation, "¡Atención!")
            DatosOK = False
            Exit Function
        End If
        If Val(txtCuantiaMinima.Text) >= 3.0 Then
            txtCuantiaMinima.Focus()
            MsgBox("Ingrese un valor menor que 3 % (criterio del autor)", vbInformation, "¡Atención!")
            DatosOK = False
            Exit Function
        End If
        If Not IsNumeric(txtCuantiaMaxima.Text) Then
            txtCuantiaMaxima.Focus()
            MsgBox("Debe ingresarse un valor numérico", vbInformation, "¡Atención!")
            DatosOK = False
            Exit Function
        End If

        ' The maximum must exceed the minimum and must not exceed 8: a minimum of 1 with a maximum
        ' of 1 fails, a maximum of 8 passes and 8.1 fails.
        If (Val(txtCuantiaMaxima.Text) <= Val(txtCuantiaMinima.Text)) OrElse (Val(txtCuantiaMaxima.Text) > 8.0) Then
            txtCuantiaMaxima.Focus()
            MsgBox("Ingrese un valor mayor que la cuantía mínima y no mayor que la cuantía máxima reglamentaria " & _
                        "(Art. 10.9.1)", vbInformation, "¡Atención!")
            DatosOK = False
            Exit Function
        End If

        If Not IsNumeric(txtRec.Text) Then
            txtRec.Focus()
            MsgBox("Debe ingresarse un valor numérico para el recubrimiento", vbInformation, "¡Atención!")
            DatosOK = False
            Exit Function
        End If

        ' The cover minimum depends on confinement: 0.02 m with closed stirrups, 0.04 m with
        ' spirals.
        If mbEstribosCerrados AndAlso Val(txtRec.Text) < 0.02 Then
            txtRec.Focus()
            MsgBox("El valor del recubrimiento para estribos cerrados no puede ser menor a 20 mm (Art. 7.7.1.c).", _
                    vbCritical, "Atención")
            DatosOK = False
            Exit Function
        ElseIf Not mbEstribosCerrados AndAlso Val(txtRec.Text) < 0.04 Then
            txtRec.Focus()
            MsgBox("El valor del recubrimiento para zunchos en espiral no puede ser menor a 40 mm (Art. 7.7.1.c).", _
                   vbCritical, "Atención")
            DatosOK = False
            Exit Function
        End If

        If mi_TipoSeccion = CON_O_RECTANGULAR OrElse mi_TipoSeccion = CON_P_RECTANGULAR Then

            If Not IsNumeric(txtDx.Text) Then
                txtDx.Focus()
                MsgBox("Debe ingresarse un valor numérico", vbInformation, "¡Atención!")
                DatosOK = False
                Exit Function
            End If
            ' Below 0.20 m the user may still go on by answering Yes; the next check then rejects
            ' anything under 0.10 m regardless.
            If Val(txtDx.Text) < 0.2 Then
                txtDx.Focus()
                If MsgBox("El valor ingresado del lado X es menor a 0.20 m y no cumple el Art. 10.8." & vbCrLf & _
                         "¿Aún desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "¡Atención!") = vbNo Then
                    DatosOK = False
                    Exit Function
                End If
            End If
            If Val(txtDx.Text) < 0.1 Then
                txtDx.Focus()
                MsgBox("El valor ingresado del lado X es muy pequeño, ingrese uno mayor.", vbInformation, "¡Atención!")
                DatosOK = False
                Exit Function
            End If
            If Not IsNumeric(txtDy.Text) Then
                txtDy.Focus()
                MsgBox("Debe ingresarse un valor numérico", vbInformation, "¡Atención!")
                DatosOK = False
                Exit Function
            End If
            If Val(txtDy.Text) < 0.2 Then
                txtDy.Focus()
                If MsgBox("El valor ingresado del lado Y es menor a 0.20 m y no cumple el Art. 10.8." & vbCrLf & _
                         "¿Aún desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "¡Atención!") = vbNo Then
                    DatosOK = False
                    Exit Function
                End If
            End If
            If Val(txtDy.Text) < 0.1 Then
                txtDy.Focus()
                MsgBox("El valor ingresado del lado Y es muy pequeño, ingrese uno mayor.", vbInformation, "¡Atención!")
                DatosOK = False
                Exit Function
            End If

            ' Both sides must hold twice the cover plus 0.066. With cover 0.04 the limit is 0.146,
            ' so a 0.15 side passes and a 0.14 side fails.
            If Val(txtRec.Text) * 2 + 0.016 + 0.05 > Val(txtDx.Text) OrElse Val(txtRec.Text) * 2 + 0.016 + 0.05 > Val(txtDy.Text) Then
                MsgBox("El recubrimiento ingresado parece excesivo", vbInformation, "¡Atención!")
                DatosOK = False
                Exit Function
            End If
        Else

            If Not IsNumeric(txtD.Text) Then
                txtD.Focus()
                MsgBox("Debe ingresarse un valor numérico", vbInformation, "¡Atención!")
                DatosOK = False
                Exit Function
            End If
            ' Circular sections have a hard 0.20 m minimum, with no option to continue.
            If Val(txtD.Text) < 0.2 Then
                txtD.Focus()
                MsgBox("Ingrese un valor no menor que 0.20 m (ver Art. 10.8.)", vbInformation, "¡Atención!")
                DatosOK = False
                Exit Function
            End If
            If Val(txtRec.Text) * 2 + 0.016 + 0.05 > Val(txtD.Text) Then
                MsgBox("El recubrimiento ingresado parece excesivo", vbInformation, "¡Atención!")
                DatosOK = False
                Exit Function
            End If
        End If

        DatosOK = True
    End Function
    ''' <summary>
    ''' Diameter choices feed the generator directly, so any change invalidates the layouts on
    ''' screen.
    ''' </summary>
    Private Sub cboMenorDiametro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMenorDiametro.SelectedIndexChanged
        If mbOcultarResultados Then
            OcultarResultados()
        End If
    End Sub

    Private Sub cboMayorDiametro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMayorDiametro.SelectedIndexChanged
        If mbOcultarResultados Then
            OcultarResultados()
        End If
    End Sub

    ''' <summary>
    ''' Closes at once when nothing changed. Otherwise it validates first and stays open on failure.
    ''' On success it copies every control into the fields the caller reads back, including controls
    ''' hidden for the current section type, then closes.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If mb_Modificado Then
            If DatosOK() Then
                mi_Menor_Diametro = cboMenorDiametro.SelectedIndex
                mi_Mayor_Diametro = cboMayorDiametro.SelectedIndex
                mi_BarraCantidadDiametros = numCantidadDiametros.Value
                mf_Barra_Sep_Max_Columnas = Val(txtSeparacionMaxima.Text)
                mf_Lado_Minimo_Barras_En_Caras = Val(txtLadoMinimo.Text)
                ' Percent text goes back to fractions: 1.5 becomes 0.015.
                mf_Cuantia_Minima_Usuario = Val(txtCuantiaMinima.Text) / 100
                mf_Cuantia_Maxima_Usuario = Val(txtCuantiaMaxima.Text) / 100
                mb_Columnas_Cuadradas_Simetricas = chkSimetriaEnCuadradas.Checked
                mi_ColumnasCircularesEsquema = IIf(optEsquema1.Checked = True, 1, 2)
                ' Only entries 0 and 1 are mapped; any other index leaves the stored count
                ' unchanged.
                Select Case cboBarrasMinimasColumnasCirculares.SelectedIndex
                    Case 0
                        mi_BarrasMinimasColumnasCirculares = 4
                    Case 1
                        mi_BarrasMinimasColumnasCirculares = 6
                End Select
                mf_Rec = Val(txtRec.Text)
                mf_Dx = Val(txtDx.Text)
                mf_Dy = Val(txtDy.Text)
                mf_D = Val(txtD.Text)
                Me.Close()
            Else
                Exit Sub
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cboBarrasMinimasColumnasCirculares_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBarrasMinimasColumnasCirculares.SelectedIndexChanged
        If mbOcultarResultados Then
            OcultarResultados()
        End If
    End Sub

    ''' <summary>
    ''' Switching the scheme raises CheckedChanged on both radio buttons, so results are hidden
    ''' twice; the second call changes nothing further.
    ''' </summary>
    Private Sub optEsquema1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEsquema1.CheckedChanged
        If mbOcultarResultados Then
            OcultarResultados()
        End If
    End Sub

    Private Sub optEsquema2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEsquema2.CheckedChanged
        If mbOcultarResultados Then
            OcultarResultados()
        End If
    End Sub
End Class
