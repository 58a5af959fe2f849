' Sets up the main calculation window when it loads, before the user can enter anything. It first
' fixes the thread culture, then builds the title from the assembly version. It then reads saved
' settings through ReadCurrentUserRegistryKey, replacing zero or out-of-range values with
' defaults, and copies them into controls and module fields. Character flags in gsHabilitaciones
' decide which inputs and paste buttons are enabled. The method also fills the fixed combo lists,
' captions and tooltips, and seeds each load grid with a numbered first row. It finishes by
' calling ActualizaMateriales and only then setting mbProcesar. Option Compare Text makes the
' plain "=" string tests in this file ignore case.
Option Compare Text

Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Globalization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.InteropServices
Imports System.Management 'Para poder leer los datos de la BIOS

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form is loaded, before it is first shown. The order of steps matters:
    ''' numeric text is parsed only after the culture change at the top. Setting Checked and
    ''' SelectedIndex on controls raises their change events while loading is still under way.
    ''' </summary>
    Private Sub frmPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fixes the decimal separator as a period for the thread. CDbl and Val on stored texts
        ' such as "0.30", and the combo items such as "4.2" and "0.015", then read the same on
        ' every machine. Under a culture that uses the period as a group separator, CDbl("0.30")
        ' could give 30 instead of 0.3. It must stay first because every conversion below depends
        ' on it.
        Application.CurrentCulture = New System.Globalization.CultureInfo("EN-US")
        Me.Text = "DIMENSIONADO Y VERIFICACION DE SECCIONES DE HORMIGÓN ARMADO NO PRETENSADO SEGÚN CIRSOC 201-2005" & _
                  " - Versión " & String.Format("{0}", My.Application.Info.Version.Major) & "." & String.Format("{0}", My.Application.Info.Version.Minor) & IIf(My.Application.Info.Version.Build = 0 AndAlso My.Application.Info.Version.Revision = 0, "", "." & String.Format("{0}", My.Application.Info.Version.Build)) & _
                  IIf(My.Application.Info.Version.Revision = 0, "", "." & String.Format("{0}", My.Application.Info.Version.Revision))
        '
        'Textos en pestaña principal
        lblPropaganda.Text = "No deje de ingresar en nuestro sitio web para poder conocer el programa Armaduras que " & _
                             "le permitirá obtener planos y planillas de armadura de diversos elementos estructurales de forma automática" & _
                             " a través de una simple lectura de los datos provenientes de planillas de Excel o interactuando con programas como RFEM o CYPECAD."
        ' The second paragraph is appended after a line break, so the label shows two separate
        ' blocks of text.
        lblPropaganda.Text &= vbNewLine & "También podrá conocer nuestro editor de armaduras CaltaNiaCAD que diseña armaduras en AutoCAD facilitando la tarea del ingeniero y el dibujante."
        '
        If InStr(Environment.OSVersion.Version.ToString, "5.1.", CompareMethod.Text) = 1 Then
            ' InStr returning 1 means the version string starts with "5.1.". For example
            ' "5.1.2600.0" matches, while "6.1.7601.0" or a "5.10" prefix do not, so every other
            ' system keeps the designer's balloon setting.
            ToolTip1.IsBalloon = False 'Para Windows XP se saca el globo, si no se saca, los ToolTip tienen errores gráficos
        End If
        '
        'Etiqueta de sin habilitar
        If Mid(gsHabilitaciones, 3, 1) = "0" Then
            ' Position 3 of gsHabilitaciones is tested as a single character, and only a literal
            ' "0" shows the label. If the string has fewer than three characters, Mid returns an
            ' empty string and the label stays hidden.
            lblHabilitado.Visible = True
        End If
        '
        txtFc.Enabled = Val(Mid(gsHabilitaciones, 3, 1))
        ' txtFc has just been enabled or disabled from the same character: Val gives 1 or 0, which
        ' becomes True or False, and a missing character counts as 0. The fixed value 20 is used
        ' only when that flag is zero and "fc" appears nowhere in gsHabilitaciones (case ignored).
        ' In every other case the saved value is loaded, even when the box is disabled.
        If InStr(gsHabilitaciones, "fc", CompareMethod.Text) = 0 And Val(Mid(gsHabilitaciones, 3, 1)) = 0 Then
            txtFc.Text = "20" '2005 pág 381 (sin habilitar)
        Else
            txtFc.Text = ReadCurrentUserRegistryKey("DimCirsoc201-05", "Fc", "30", True) 'Estos valores se leen en el registro
            ' Only an exact "0" counts as unset and is replaced. For example, a saved "25" is
            ' kept, while "0" becomes "30". Any other text reaches the box as it was read.
            If txtFc.Text = "0" Then
                txtFc.Text = "30" '2005 pág 381 (sin registro)
            End If
        End If
        ' Fy uses the same read-then-replace-zero pattern as fc, with 420 as its default. Unlike
        ' fc, it does not depend on the enabling flags, so it is always loaded from the saved
        ' settings.
        txtFy.Text = ReadCurrentUserRegistryKey("DimCirsoc201-05", "Fy", "420", True) 'Estos valores se leen en el registro
        If txtFy.Text = "0" Then
            txtFy.Text = "420" '2005 pág 381 (sin registro)
        End If
        ' This is the maximum aggregate size in millimetres. It follows the same pattern, with 20
        ' as both the default and the replacement for a stored "0".
        txtDiamNominal.Text = ReadCurrentUserRegistryKey("DimCirsoc201-05", "DiametroNominal", "20", True) 'Estos valores se leen en el registro
        If txtDiamNominal.Text = "0" Then
            txtDiamNominal.Text = "20" '2005 pág 381 (sin registro)
        End If
        ' Only a stored "1" checks the box, and any other text unchecks it. mfElongacionMinimaEt
        ' is chosen from this same key: 0.005 when the concrete area is discounted and 0.004
        ' otherwise.
        If ReadCurrentUserRegistryKey("DimCirsoc201-05", "DescuentaHormigon", "1", True) = "1" Then 'Por defecto se descuenta
            chkDescuentaHormigon.Checked = True
            mfElongacionMinimaEt = 0.005
        Else
            chkDescuentaHormigon.Checked = False
            mfElongacionMinimaEt = 0.004
        End If
        ' The strain option buttons are selected from their own key, not from
        ' mfElongacionMinimaEt. The stored text must be exactly "0.005" to select optEt5, so
        ' "0.0050" or ".005" select optEt4.
        If ReadCurrentUserRegistryKey("DimCirsoc201-05", "ElongacionMinimaEt", "0.005", True) = "0.005" Then  '2005 pág 391
            optEt5.Checked = True
        Else
            optEt4.Checked = True
        End If
        ' mbArmaduraMinima mirrors the checkbox, so the next block can test the field instead of
        ' the control. The default "1" turns minimum reinforcement on when nothing is stored.
        If ReadCurrentUserRegistryKey("DimCirsoc201-05", "ArmaduraMinima", "1", True) = "1" Then
            chkArmaduraMinima.Checked = True
            mbArmaduraMinima = True
        Else
            chkArmaduraMinima.Checked = False
            mbArmaduraMinima = False
        End If
        ' The reduced effective area setting is read only when minimum reinforcement is on.
        ' Otherwise its stored value is ignored, and the box and mbAreaEfectivaReducida are both
        ' forced off.
        If mbArmaduraMinima Then
            If ReadCurrentUserRegistryKey("DimCirsoc201-05", "AreaEfectivaReducida", "1", True) = "1" Then                 '2005 pág 216
                chkAreaEfectivaReducida.Checked = True
                mbAreaEfectivaReducida = True
            Else
                chkAreaEfectivaReducida.Checked = False
                mbAreaEfectivaReducida = False
            End If
        Else
            chkAreaEfectivaReducida.Checked = False
            chkAreaEfectivaReducida.Enabled = False 'Si no se trabaja con cuantía mínima, no se puede trabajar con el área efectiva reducida
            mbAreaEfectivaReducida = False
        End If
        ' Runs only after the steel, strain and reinforcement options above have been loaded, so
        ' it sees those values and not the designer defaults.
        ElongacionMaximaAcero()
        '
        'Posibilidad de pegar. Vsolo si está habilitado pegar
        btnAgregar_F.Enabled = Val(Mid(gsHabilitaciones, 7, 1))
        ' All four paste buttons follow character 7 of gsHabilitaciones through the same
        ' Val-to-Boolean conversion. They are therefore always enabled or disabled together, and a
        ' string shorter than seven characters disables them.
        btnAgregar_V.Enabled = Val(Mid(gsHabilitaciones, 7, 1))
        btnAgregar_O.Enabled = Val(Mid(gsHabilitaciones, 7, 1))
        btnAgregar_C.Enabled = Val(Mid(gsHabilitaciones, 7, 1))
        ' The "(inhabilitado)" note is added only when gsHabilitaciones contains "peg" anywhere
        ' and its seventh character is zero. If the flag is zero but "peg" is absent, the buttons
        ' are disabled with no note. Each note goes on a new line of its label.
        If InStr(gsHabilitaciones, "peg", CompareMethod.Text) > 0 Then
            If Val(Mid(gsHabilitaciones, 7, 1)) = 0 Then
                lblPegar_F.Text &= vbNewLine & "(inhabilitado)"
                lblPegar_V.Text &= vbNewLine & "(inhabilitado)"
                lblPegar_O.Text &= vbNewLine & "(inhabilitado)"
                lblPegar_C.Text &= vbNewLine & "(inhabilitado)"
            End If
        End If
        'Path de archivos a abrir o guardar
        gsPathArchivos = ReadCurrentUserRegistryKey("DimCirsoc201-05", "PathArchivos", Application.StartupPath, True)
        ' Directory.Exists returns False for an empty or nonexistent path. A folder that has been
        ' removed since it was saved, or an empty stored value, therefore falls back to the
        ' program folder.
        If Not IO.Directory.Exists(gsPathArchivos) Then
            gsPathArchivos = Application.StartupPath  'Si no está definido, se usa el directorio del programa
        End If
        ' The three shear options default to "0" (off), and only a stored "1" turns each one on.
        ' The state of chkProcedimientoDetallado_C set here also decides, near the end of this
        ' method, whether the detailed-procedure result box and grid column are shown.
        If ReadCurrentUserRegistryKey("DimCirsoc201-05", "CorteProcedimientoDetallado", "0", True) = "1" Then
            chkProcedimientoDetallado_C.Checked = True
        Else
            chkProcedimientoDetallado_C.Checked = False
        End If
        ' Same pattern for total shear, used when there is tension: only "1" checks it.
        If ReadCurrentUserRegistryKey("DimCirsoc201-05", "CorteTotal", "0", True) = "1" Then
            chkCorteTotal_C.Checked = True
        Else
            chkCorteTotal_C.Checked = False
        End If
        ' Same pattern for the option that omits minimum shear reinforcement in zones that need
        ' none.
        If ReadCurrentUserRegistryKey("DimCirsoc201-05", "CorteZonasSinArmar", "0", True) = "1" Then
            chkZonasSinArmar_C.Checked = True
        Else
            chkZonasSinArmar_C.Checked = False
        End If
        'Selección de tipo de elemento. Dejo por defecto la opción columna
        radColumna_F.Checked = True
        'Columnas------------------------------------------------------------------------------------------
        mi_Columna_Menor_Diametro = CInt(ReadCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Menor_Diametro", "0", True))
        ' The smallest and largest diameter settings are list indices kept between 0 and 5. An
        ' out-of-range value resets to its own default: 0 for the smaller and 3 for the larger.
        ' CInt raises an exception on non-numeric text and rounds fractional text, so "2.6"
        ' becomes 3. The range tests therefore act only on numbers.
        If mi_Columna_Menor_Diametro < 0 OrElse mi_Columna_Menor_Diametro > 5 Then
            mi_Columna_Menor_Diametro = 0
        End If
        mi_Columna_Mayor_Diametro = CInt(ReadCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Mayor_Diametro", "3", True))
        If mi_Columna_Mayor_Diametro < 0 OrElse mi_Columna_Mayor_Diametro > 5 Then
            mi_Columna_Mayor_Diametro = 3
        End If
        mi_BarraCantidadDiametros = CInt(ReadCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Cantidad_Diametros", "2", True))
        ' The number of different diameters allowed in one column is kept between 1 and 3. For
        ' example, a stored 0 or 4 falls back to 2.
        If mi_BarraCantidadDiametros < 1 OrElse mi_BarraCantidadDiametros > 3 Then
            mi_BarraCantidadDiametros = 2
        End If
        mf_Barra_Sep_Max_Columnas = CDbl(ReadCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Separacion_Maxima", "0.30", True))
        ' Spacing is in metres and has only a lower bound. Anything under 0.15 becomes 0.30, while
        ' 0.50 is kept as it is.
        If mf_Barra_Sep_Max_Columnas < 0.15 Then
            mf_Barra_Sep_Max_Columnas = 0.3
        End If
        mf_Lado_Minimo_Barras_En_Caras = CDbl(ReadCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Lado_Minimo", "0.35", True))
        ' The minimum side, in metres, for placing bars on the faces. Values below 0.2 go back to
        ' 0.35, and there is no upper limit.
        If mf_Lado_Minimo_Barras_En_Caras < 0.2 Then
            mf_Lado_Minimo_Barras_En_Caras = 0.35
        End If
        mf_Columnas_Cuantia_Minima_Usuario = CDbl(ReadCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Cuantia_Minima_Usuario", "0.005", True))
        ' The user's minimum steel ratio is a fraction, so 0.005 means 0.5 %. It is accepted
        ' between 0 and 0.03 inclusive; otherwise it becomes 0.005. It must be settled before the
        ' maximum, which is compared against it.
        If mf_Columnas_Cuantia_Minima_Usuario < 0 OrElse mf_Columnas_Cuantia_Minima_Usuario > 0.03 Then
            mf_Columnas_Cuantia_Minima_Usuario = 0.005
        End If
        mf_Columnas_Cuantia_Maxima_Usuario = CDbl(ReadCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Cuantia_Maxima_Usuario", "0.04", True))
        ' The maximum is first raised to at least the minimum and only then checked against its
        ' own range. For example, a minimum of 0.01 with a stored maximum of 0.008 becomes 0.01.
        ' That value is below 0.015, so the next test resets it to 0.04.
        If mf_Columnas_Cuantia_Maxima_Usuario < mf_Columnas_Cuantia_Minima_Usuario Then
            mf_Columnas_Cuantia_Maxima_Usuario = mf_Columnas_Cuantia_Minima_Usuario
        End If
        ' The accepted maximum lies between 0.015 and CON_COLUMNAS_CUANTIA_MAXIMA. Outside that
        ' range it falls back to 0.04.
        If mf_Columnas_Cuantia_Maxima_Usuario < 0.015 OrElse mf_Columnas_Cuantia_Maxima_Usuario > CON_COLUMNAS_CUANTIA_MAXIMA Then
            mf_Columnas_Cuantia_Maxima_Usuario = 0.04
        End If
        ' The default is CStr(True), that is "True". CBool accepts "True" or "False" in any case
        ' and also numeric text, so a stored "1" reads as True and "0" as False.
        mb_Columnas_Cuadradas_Simetricas = CBool(ReadCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Cuadradas_Simetricas", CStr(True), True))
        mi_Columnas_Circulares_Barras_Minimas = CInt(ReadCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Circulares_Barras_Minimas", "6", True))
        If mi_Columnas_Circulares_Barras_Minimas <> 4 AndAlso mi_BarraCantidadDiametros <> 6 Then
            mi_Columnas_Circulares_Barras_Minimas = 6
        End If
        mi_Columnas_Circulares_Esquema = CInt(ReadCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Circulares_Esquema", "1", True))
        '
        If ReadCurrentUserRegistryKey("DimCirsoc201-05", "Columnas_Rigidez", "0", True) = "0" Then
            ' Only a stored "0" selects radColumnas_Rigidez_10_11, and any other text selects
            ' radColumnas_Rigidez_10_12. The captions for both are written further down, after the
            ' selection.
            radColumnas_Rigidez_10_11.Checked = True
        Else
            radColumnas_Rigidez_10_12.Checked = True
        End If
        '
        lblAsBarra.Text = "As indiv. (" & "cm" & Chr(178) & ") ="
        ' Chr maps 178 through the ANSI code page of the current culture. With EN-US set at the
        ' top, it yields the superscript two, giving captions such as "As (cm²) =". The Greek
        ' letters in the captions below are typed directly into the strings instead.
        lblAs.Text = "As (" & "cm" & Chr(178) & ") ="
        lblAPrimaS.Text = "A's (" & "cm" & Chr(178) & ") ="
        lblAsTot.Text = "Ast (" & "cm" & Chr(178) & ") ="
        lblAMax.Text = "Ast max (" & "cm" & Chr(178) & ") ="
        ' ρ captions label steel ratios shown as percentages. The prime marks the compressed
        ' (upper) reinforcement.
        lblCuantiaSuperior.Text = "ρ' (%) ="
        lblSeccionEfectiva.Text = "Sección efectiva (" & "cm" & Chr(178) & ") :"
        lblDiametroNominal.Text = "Φ nominal máximo (mm) ="
        lblArmadEstribosNecesaria.Text = "Area necesaria (" & "cm" & Chr(178) & "/m) ="
        lblArmadEstribosAdoptada.Text = "Area adoptada (" & "cm" & Chr(178) & "/m) ="
        lblArmadDiametro_P.Text = "Φ (mm)"
        lblPn_V.Text = "ΦPn (kN) ="
        lblMn_V.Text = "ΦMn (kNm) ="
        lblPn_O.Text = "ΦPn (kN) ="
        lblMn_O.Text = "ΦMn (kNm) ="
        lblCuantia_O.Text = "ρ (%) ="
        lblCuantia_P.Text = "ρ (%) ="
        ' The two stiffness options show their whole formula as their caption, so the user sees
        ' which expression each choice stands for.
        radColumnas_Rigidez_10_11.Text = "(0.2 Ec Ig + Es Ise) / (1 + βd)"
        radColumnas_Rigidez_10_12.Text = "0.4 Ec Ig / (1 + βd)"
        lblFiCorte.Text = "Φ ="
        lblFiVn.Text = "ΦVn (kN) ="
        lblCuantia_V.Text = "ρ (%) ="
        'Combos
        cboDiamInferiorF.Items.Add("4.2")
        ' Bar diameters in millimetres, stored as text. Positions matter because the defaults are
        ' chosen by index: with 4.2, 6, 8 and 10 first, index 4 lands on the fifth item.
        cboDiamInferiorF.Items.Add("6")
        cboDiamInferiorF.Items.Add("8")
        cboDiamInferiorF.Items.Add("10")
        cboDiamInferiorF.Items.Add("12")
        cboDiamInferiorF.Items.Add("16")
        cboDiamInferiorF.Items.Add("20")
        cboDiamInferiorF.Items.Add("25")
        cboDiamInferiorF.Items.Add("32")
        cboDiamInferiorF.Items.Add("40")
        ' Setting SelectedIndex raises SelectedIndexChanged while the form is still loading,
        ' before mbProcesar is set at the end of this method.
        cboDiamInferiorF.SelectedIndex = 4 'El diámetro 12
        '
        cboDiamSuperiorF.Items.Add("4.2")
        ' The top bars get the same ten diameters as the bottom bars, up to 40 mm, so the same
        ' index gives the same diameter in both lists.
        cboDiamSuperiorF.Items.Add("6")
        cboDiamSuperiorF.Items.Add("8")
        cboDiamSuperiorF.Items.Add("10")
        cboDiamSuperiorF.Items.Add("12")
        cboDiamSuperiorF.Items.Add("16")
        cboDiamSuperiorF.Items.Add("20")
        cboDiamSuperiorF.Items.Add("25")
        cboDiamSuperiorF.Items.Add("32")
        cboDiamSuperiorF.Items.Add("40")
        cboDiamSuperiorF.SelectedIndex = 4 'El diámetro 12
        '
        cboEstriboDiametro_F.Items.Add("4.2")
        ' The stirrup list stops at 25 mm. Its first eight entries match the bar lists, so index 1
        ' is "6" here as well.
        cboEstriboDiametro_F.Items.Add("6")
        cboEstriboDiametro_F.Items.Add("8")
        cboEstriboDiametro_F.Items.Add("10")
        cboEstriboDiametro_F.Items.Add("12")
        cboEstriboDiametro_F.Items.Add("16")
        cboEstriboDiametro_F.Items.Add("20")
        cboEstriboDiametro_F.Items.Add("25")
        cboEstriboDiametro_F.SelectedIndex = 1 'El diámetro 6
        'Hay un solo combo para estribos en corte, lo lleno con los mismos datos anteriores para no repetir código y hacer más rápida la selección por la lista larga
        cboEstriboDiametroC.Items.Add("4.2")
        ' The items and their order must stay the same as in cboEstriboDiametro_F, so that index 1
        ' selects 6 mm in both lists.
        cboEstriboDiametroC.Items.Add("6")
        cboEstriboDiametroC.Items.Add("8")
        cboEstriboDiametroC.Items.Add("10")
        cboEstriboDiametroC.Items.Add("12")
        cboEstriboDiametroC.Items.Add("16")
        cboEstriboDiametroC.Items.Add("20")
        cboEstriboDiametroC.Items.Add("25")
        cboEstriboDiametroC.SelectedIndex = 1 'El diámetro 6
        '
        cboRecubrimientoF.Items.Add("0.01") 'En metros
        ' Covers run from 0.01 to 0.10 m in 5 mm steps, nineteen entries in all, so index 2 is
        ' "0.02". The texts use a period and are read under the culture fixed at the top.
        cboRecubrimientoF.Items.Add("0.015")
        cboRecubrimientoF.Items.Add("0.02")
        cboRecubrimientoF.Items.Add("0.025")
        cboRecubrimientoF.Items.Add("0.03")
        cboRecubrimientoF.Items.Add("0.035")
        cboRecubrimientoF.Items.Add("0.04")
        cboRecubrimientoF.Items.Add("0.045")
        cboRecubrimientoF.Items.Add("0.05")
        cboRecubrimientoF.Items.Add("0.055")
        cboRecubrimientoF.Items.Add("0.06")
        cboRecubrimientoF.Items.Add("0.065")
        cboRecubrimientoF.Items.Add("0.07")
        cboRecubrimientoF.Items.Add("0.075")
        cboRecubrimientoF.Items.Add("0.08")
        cboRecubrimientoF.Items.Add("0.085")
        cboRecubrimientoF.Items.Add("0.09")
        cboRecubrimientoF.Items.Add("0.095")
        cboRecubrimientoF.Items.Add("0.10")
        cboRecubrimientoF.SelectedIndex = 2 'El recubrimiento 2 cm
        '
        cboEstribosRamas.Items.Add("2")
        ' Leg counts are even numbers from 2 to 40, twenty entries in all. The default for this
        ' list is set only after the spacing list has been filled.
        cboEstribosRamas.Items.Add("4")
        cboEstribosRamas.Items.Add("6")
        cboEstribosRamas.Items.Add("8")
        cboEstribosRamas.Items.Add("10")
        cboEstribosRamas.Items.Add("12")
        cboEstribosRamas.Items.Add("14")
        cboEstribosRamas.Items.Add("16")
        cboEstribosRamas.Items.Add("18")
        cboEstribosRamas.Items.Add("20")
        cboEstribosRamas.Items.Add("22")
        cboEstribosRamas.Items.Add("24")
        cboEstribosRamas.Items.Add("26")
        cboEstribosRamas.Items.Add("28")
        cboEstribosRamas.Items.Add("30")
        cboEstribosRamas.Items.Add("32")
        cboEstribosRamas.Items.Add("34")
        cboEstribosRamas.Items.Add("36")
        cboEstribosRamas.Items.Add("38")
        cboEstribosRamas.Items.Add("40")
        '
        'Esta es la lista larga en cm.
        cboEstribosSeparacion.Items.Add("5")
        ' Spacings in centimetres from 5 to 40 in whole steps, with 7.5 and 12.5 added between
        ' whole numbers.
        cboEstribosSeparacion.Items.Add("6")
        cboEstribosSeparacion.Items.Add("7")
        cboEstribosSeparacion.Items.Add("7.5")
        cboEstribosSeparacion.Items.Add("8")
        cboEstribosSeparacion.Items.Add("9")
        cboEstribosSeparacion.Items.Add("10")
        cboEstribosSeparacion.Items.Add("11")
        cboEstribosSeparacion.Items.Add("12")
        cboEstribosSeparacion.Items.Add("12.5")
        cboEstribosSeparacion.Items.Add("13")
        cboEstribosSeparacion.Items.Add("14")
        cboEstribosSeparacion.Items.Add("15")
        cboEstribosSeparacion.Items.Add("16")
        cboEstribosSeparacion.Items.Add("17")
        cboEstribosSeparacion.Items.Add("18")
        cboEstribosSeparacion.Items.Add("19")
        cboEstribosSeparacion.Items.Add("20")
        cboEstribosSeparacion.Items.Add("21")
        cboEstribosSeparacion.Items.Add("22")
        cboEstribosSeparacion.Items.Add("23")
        cboEstribosSeparacion.Items.Add("24")
        cboEstribosSeparacion.Items.Add("25")
        cboEstribosSeparacion.Items.Add("26")
        cboEstribosSeparacion.Items.Add("27")
        cboEstribosSeparacion.Items.Add("28")
        cboEstribosSeparacion.Items.Add("29")
        cboEstribosSeparacion.Items.Add("30")
        cboEstribosSeparacion.Items.Add("31")
        cboEstribosSeparacion.Items.Add("32")
        cboEstribosSeparacion.Items.Add("33")
        cboEstribosSeparacion.Items.Add("34")
        cboEstribosSeparacion.Items.Add("35")
        cboEstribosSeparacion.Items.Add("36")
        cboEstribosSeparacion.Items.Add("37")
        cboEstribosSeparacion.Items.Add("38")
        cboEstribosSeparacion.Items.Add("39")
        cboEstribosSeparacion.Items.Add("40")
        ' Index 0 selects "2", the first entry of the stirrup legs list.
        cboEstribosRamas.SelectedIndex = 0
        '
        'ToolTip en solapas
        tabPrincipal.ShowToolTips = True
        ' A TabPage's ToolTipText appears only because ShowToolTips has been turned on for its tab
        ' control just above.
        tabConfiguracion.ToolTipText = "Configuración de las opciones generales"
        tabFCRectaDimensionamiento.ToolTipText = "Dimensionamiento de secciones sometidas a flexión compuesta recta"
        TabFCRectaVerificacion.ToolTipText = "Verificación de secciones sometidas a flexión compuesta recta"
        tabFCOblicua.ToolTipText = "Dimensionamiento y verificación de secciones sometidas a flexión compuesta oblicua"
        tabCorte.ToolTipText = "Dimensionamiento a corte de vigas esbeltas, losas y zapatas"
        tabPandeo.ToolTipText = "Dimensionamiento a pandeo de columnas"
        'ToolTip en general----------------------------------------
        ToolTip1.SetToolTip(lblHormigonEfeC, "Resistencia especificada a compresión del hormigón")
        ' Each help text is attached to both the caption label and its input, so hovering over
        ' either one shows the same explanation.
        ToolTip1.SetToolTip(txtFc, "Resistencia especificada a compresión del hormigón")
        ToolTip1.SetToolTip(lblBetaS, "Tensión de fluencia especificada de la armadura")
        ToolTip1.SetToolTip(txtFy, "Tensión de fluencia especificada de la armadura")
        ToolTip1.SetToolTip(lblDiametroNominal, "Diámetro nominal máximo del agregado grueso" & vbNewLine & _
                           "Se utilizará para calcular las separaciones entre barras")
        ToolTip1.SetToolTip(txtDiamNominal, "Diámetro nominal máximo del agregado grueso" & vbNewLine & _
                           "Se utilizará para calcular las separaciones entre barras")
        ToolTip1.SetToolTip(chkDescuentaHormigon, "Si se marca esta opción el cálculo del área de la parte comprimida de la sección" & _
                                             " se hará descontando el área ocupada por las armaduras.")
        ToolTip1.SetToolTip(lblElongacionMinima, "Este criterio se aplica solamente al dimensionamiento a flexión compuesta recta" & _
                                             " de secciones rectangulares y T con armadura asimétrica.")
        ' The two strain options carry different explanations, one for each value that can be
        ' chosen.
        ToolTip1.SetToolTip(optEt5, "Este valor es criterio del autor ya que conduce a armaduras ligeramente más " & _
                            "económicas en el caso de flexión dominante con armadura de compresión.")
        ToolTip1.SetToolTip(optEt4, "El Reglamento CIRSOC 201-2005 prescribe este valor en el Art. 10.3.5.")
        ToolTip1.SetToolTip(chkArmaduraMinima, "Si se marca esta opción el programa adoptará la armadura mínima cuando la armadura necesaria no supere ese valor." & vbNewLine & _
                                               "En caso contrario se adoptará la armadura necesaria.")
        ToolTip1.SetToolTip(chkAreaEfectivaReducida, "Si se marca esta opción, en el caso de elementos comprimidos que " & _
                            "tengan una sección transversal mayor que la necesaria por las consideraciones de carga, se puede utilizar un área efectiva" & _
                            " reducida Ag ≥ 50 % del área total con el fin de determinar la armadura mínima y la resistencia de diseño.")
        'Tipo de elemento----------------------------------------
        ToolTip1.SetToolTip(lblEsfuerzos_F, "Los esfuerzos están referidos al Centro de Gravedad de la sección bruta." & vbNewLine & _
                            "Para las combinaciones a tener en cuenta ver Art. 9.2.1.")
        ' The slab checkbox text tells the user that constant-thickness foundations are handled
        ' like slabs.
        ToolTip1.SetToolTip(chkLosaEstructural_F, "Losa Estructural o fundación de espesor constante (Art. 10.5.4)")
        ToolTip1.SetToolTip(chkLosaEstructural_F, "Losa Estructural o fundación de espesor constante (Art. 10.5.4)")
        ToolTip1.SetToolTip(lblBw_F, "Ancho del alma de un elemento con alas")
        ToolTip1.SetToolTip(txtBw_F, "Ancho del alma de un elemento con alas")
        ToolTip1.SetToolTip(lblB_F, "Ancho del borde comprimido de la sección transversal")
        ToolTip1.SetToolTip(txtB_F, "Ancho del borde comprimido de la sección transversal")
        ToolTip1.SetToolTip(lblH_F, "Altura total de la sección transversal  o diámetro de una sección circular")
        ToolTip1.SetToolTip(txtH_F, "Altura total de la sección transversal  o diámetro de una sección circular")
        ToolTip1.SetToolTip(lblHf_F, "Espesor del ala")
        ToolTip1.SetToolTip(txtHf_F, "Espesor del ala")

        ToolTip1.SetToolTip(lblBarrasCircular_F, "Cantidad de barras de la sección circular." & vbNewLine & _
                                                 "La disposición de las barras será la más desfavorable a la flexión pura.")
        ToolTip1.SetToolTip(txtBarrasCircular_F, "Cantidad de barras de la sección circular." & vbNewLine & _
                                                 "La disposición de las barras será la más desfavorable a la flexión pura.")
        ' Effective cover to the bar axis is entered separately for the bending and shear tabs,
        ' each with its own text.
        ToolTip1.SetToolTip(lblDPrimaS_F, "Recubrimiento efectivo a eje de barra en la parte traccionada (recubrimiento mecánico)")
        ToolTip1.SetToolTip(txtDPrimaS_F, "Recubrimiento efectivo a eje de barra en la parte traccionada (recubrimiento mecánico)")
        ToolTip1.SetToolTip(lblDPrimaS_C, "Recubrimiento efectivo a eje de barra (recubrimiento mecánico)")
        ToolTip1.SetToolTip(txtDPrimaS_C, "Recubrimiento efectivo a eje de barra (recubrimiento mecánico)")
        ToolTip1.SetToolTip(radEstribosCerrados_F, "Ver Art. 7.10.5. y 9.3.2.2.")
        ToolTip1.SetToolTip(radZunchos_F, "Ver Art. 7.10.4. y 9.3.2.2.")
        ToolTip1.SetToolTip(radColumna_F, "El armado se realizará considerando a este elemento como una columna.")
        ToolTip1.SetToolTip(radViga_F, "El armado se realizará considerando a este elemento como una viga")
        ToolTip1.SetToolTip(lblCircularEsquema, "Elija el esquema de armado de la sección.")
        ToolTip1.SetToolTip(optCircularArmado1, "Elija el esquema de armado de la sección.")
        ToolTip1.SetToolTip(optCircularArmado2, "Elija el esquema de armado de la sección.")
        ToolTip1.SetToolTip(radVigaT, "Viga T, con losas de ambos lados, ver Art. 8.10.2.")
        ToolTip1.SetToolTip(radVigaL, "Viga L, con losa de un solo lado, ver Art. 8.10.3." & vbNewLine & _
                                       "Se asume que la viga no se desplaza lateralmente.")
        ToolTip1.SetToolTip(radVigaAislada, "Viga aislada, ver Art. 8.10.4.")
        ToolTip1.SetToolTip(lblLuzViga, "Luz de la viga")
        ToolTip1.SetToolTip(txtLuzViga, "Luz de la viga")
        ToolTip1.SetToolTip(btnCalcular_F, "Realiza el dimensionamiento de la sección")
        ToolTip1.SetToolTip(lblAs, "Area de la armadura longitudinal traccionada necesaria")
        ToolTip1.SetToolTip(txtAs, "Area de la armadura longitudinal traccionada necesaria")
        ToolTip1.SetToolTip(lblAPrimaS, "Area de la armadura longitudinal comprimida necesaria")
        ToolTip1.SetToolTip(txtAPrimaS, "Area de la armadura longitudinal comprimida necesaria")
        ToolTip1.SetToolTip(lblAMax, "Area máxima de la armadura longitudinal según Art. 10.9.1.")
        ToolTip1.SetToolTip(txtAMax, "Area máxima de la armadura longitudinal según Art. 10.9.1.")
        ToolTip1.SetToolTip(lblCuantiaSuperior, "Cuantía de la armadura longitudinal comprimida")
        ToolTip1.SetToolTip(txtCuantiaSuperior, "Cuantía de la armadura longitudinal comprimida")
        ' The cover and stirrup diameter on this tab are stated to leave the design result
        ' unchanged, and both their tooltips say so.
        ToolTip1.SetToolTip(lblRecubrimiento, "Recubrimiento geométrico, distancia desde el borde del elemento" & _
                                          " hasta la cara externa del estribo (el cambio de este valor no afecta el dimensionamiento)")
        ToolTip1.SetToolTip(cboRecubrimientoF, "Recubrimiento geométrico, distancia desde el borde del elemento" & _
                                              " hasta la cara externa del estribo (el cambio de este valor no afecta el dimensionamiento)")
        ' The stirrup diameter caption is set from code here, next to its tooltip.
        lblEstriboDiametro_F.Text = "Diámetro del  estribo (mm) :"
        ToolTip1.SetToolTip(lblEstriboDiametro_F, "Diámetro del estribo (el cambio de este valor no afecta el dimensionamiento).")
        ToolTip1.SetToolTip(cboEstriboDiametro_F, "Diámetro del estribo (el cambio de este valor no afecta el dimensionamiento).")
        ToolTip1.SetToolTip(chkLosaUnidireccional, "Marcar si la losa es unidireccional (con el fin de aplicar el Art. 10.6.4.).")
        ToolTip1.SetToolTip(lblDiametro, "Diámetro de la barra.")
        ToolTip1.SetToolTip(btnVerificar_F, "Verifica la sección con las armaduras adoptadas")
        ToolTip1.SetToolTip(btnDiagramaInteraccion_F, "Muestra el diagrama de interacción para el dimensionamiento realizado")
        ToolTip1.SetToolTip(btnGuardar_F, "Guardar la pantalla en un archivo")
        ToolTip1.SetToolTip(btnCapturar_F, "Guardar la pantalla en el Portapapeles")
        'Flexo-compresión recta verificación---------------------------------------------
        ToolTip1.SetToolTip(lblEsfuerzos_V, "Los esfuerzos están referidos al Centro de Gravedad de la sección bruta." & vbNewLine & _
                            "Para las combinaciones a tener en cuenta ver Art. 9.2.1.")
        ' The verification tab reuses the dimensioning help texts for the controls that match
        ' them.
        ToolTip1.SetToolTip(lblBw_V, "Ancho del alma de un elemento con alas")
        ToolTip1.SetToolTip(txtBw_V, "Ancho del alma de un elemento con alas")
        ToolTip1.SetToolTip(lblB_V, "Ancho del borde comprimido de la sección transversal")
        ToolTip1.SetToolTip(txtB_V, "Ancho del borde comprimido de la sección transversal")
        ToolTip1.SetToolTip(lblH_V, "Altura total de la sección transversal  o diámetro de una sección circular")
        ToolTip1.SetToolTip(txtH_V, "Altura total de la sección transversal  o diámetro de una sección circular")
        ToolTip1.SetToolTip(lblHf_V, "Espesor del ala")
        ToolTip1.SetToolTip(txtHf_V, "Espesor del ala")
        ToolTip1.SetToolTip(radEstribosCerrados_V, "Ver Art. 7.10.5. y 9.3.2.2.")
        ToolTip1.SetToolTip(radZunchos_V, "Ver Art. 7.10.4. y 9.3.2.2.")
        ToolTip1.SetToolTip(radColumna_V, "La verificación se realizará considerando a este elemento como una columna." & vbNewLine & _
            "En el caso de que la cuantía sea inferior a la mínima reglamentaria se trabajará con el área efectiva reducida (Art. 10.8.4.).")
        ToolTip1.SetToolTip(radViga_V, "La verificación se  realizará considerando a este elemento como una viga." & vbNewLine & _
            "Se verificará el criterio de ductilidad del Art. 10.3.5.")
        ' Picture boxes also take tooltips. These explain the As and y values entered for each
        ' level of reinforcement in the verification grid.
        ToolTip1.SetToolTip(picSeccion1_V, "As: el área total de las barras de un nivel horizontal de armaduras" & vbNewLine & _
                                            "y: distancia del nivel de armaduras hasta el borde inferior de la sección")
        ToolTip1.SetToolTip(picSeccion2_V, "As: el área total de las barras de un nivel horizontal de armaduras" & vbNewLine & _
                                                    "y: distancia del nivel de armaduras hasta el borde inferior de la sección")
        ToolTip1.SetToolTip(lblAsTot_V, "Área total de la armadura longitudinal no tesa")
        ToolTip1.SetToolTip(txtAsTot_V, "Área total de la armadura longitudinal no tesa")
        ToolTip1.SetToolTip(lblCuantia_V, "Cuantía geométrica total")
        ToolTip1.SetToolTip(txtCuantia_V, "Cuantía geométrica total")
        ToolTip1.SetToolTip(lblPn_V, "Resistencia de la sección transversal para la carga axial ")
        ToolTip1.SetToolTip(txtPn_V, "Resistencia de la sección transversal para la carga axial ")
        ToolTip1.SetToolTip(lblMn_V, "Resistencia de la sección transversal para el momento ")
        ToolTip1.SetToolTip(txtMn_V, "Resistencia de la sección transversal para el momento ")
        ToolTip1.SetToolTip(lblCoef_V, "Cociente entre la resistencia de la sección y las solicitaciones (debe ser mayor o igual a uno para que la sección verifique)")
        ToolTip1.SetToolTip(txtCoef_V, "Cociente entre la resistencia de la sección y las solicitaciones (debe ser mayor o igual a uno para que la sección verifique)")
        ToolTip1.SetToolTip(btnGuardar_V, "Guardar la pantalla en un archivo")
        ToolTip1.SetToolTip(btnCapturar_V, "Guardar la pantalla en el Portapapeles")
        'Biaxial Dimensionamiento y verificacion-------------------------------------------------------------------
        ToolTip1.SetToolTip(lblEsfuerzosO, "Los esfuerzos están referidos al Centro de Gravedad de la sección bruta." & vbNewLine & _
            "Para las combinaciones a tener en cuenta ver Art. 9.2.1.")
        ' The geometric cover help separates cover to the stirrup's outer face from cover to the
        ' bar centre. The same text is repeated on the buckling tab.
        ToolTip1.SetToolTip(lblRec_O, "Recubrimiento geométrico, desde el borde de la sección hasta el borde externo del estribo." & vbNewLine & _
            "No confundir con el recubrimiento mecánico que es la distancia desde el borde de la sección hasta el centro de la barra.")
        ToolTip1.SetToolTip(txtRec_O, "Recubrimiento geométrico, desde el borde de la sección hasta el borde externo del estribo." & vbNewLine & _
            "No confundir con el recubrimiento mecánico que es la distancia desde el borde de la sección hasta el centro de la barra.")
        ToolTip1.SetToolTip(lblDx_O, "Largo del lado en X")
        ToolTip1.SetToolTip(txtDx_O, "Largo del lado en X")
        ToolTip1.SetToolTip(lblDy_O, "Largo del lado en Y")
        ToolTip1.SetToolTip(txtDy_O, "Largo del lado en Y")
        ToolTip1.SetToolTip(lblD_O, "Diámetro de la sección")
        ToolTip1.SetToolTip(txtD_O, "Diámetro de la sección")
        ToolTip1.SetToolTip(radEstribosCerrados_O, "Ver Art. 7.10.5. y 9.3.2.2.")
        ToolTip1.SetToolTip(radZunchos_O, "Ver Art. 7.10.4. y 9.3.2.2.")
        ToolTip1.SetToolTip(btnBiblioteca_O, "Biblioteca de armado de columnas")
        ToolTip1.SetToolTip(btnCalcular_O, "Realiza el dimensionamiento de la sección")
        ToolTip1.SetToolTip(lblLadoX_O, "Armadura del lado X (cantidad total y diámetro)")
        ToolTip1.SetToolTip(lblLadoY_O, "Armadura del lado Y (cantidad total y diámetro)")
        ToolTip1.SetToolTip(lblAsTot_O, "Área total de la armadura longitudinal no tesa")
        ToolTip1.SetToolTip(txtAsTot_O, "Área total de la armadura longitudinal no tesa")
        ToolTip1.SetToolTip(lblCuantia_O, "Cuantía geométrica total")
        ToolTip1.SetToolTip(txtCuantia_O, "Cuantía geométrica total")
        ToolTip1.SetToolTip(lblPn_O, "Resistencia de la sección transversal para la carga axial ")
        ToolTip1.SetToolTip(txtPn_O, "Resistencia de la sección transversal para la carga axial ")
        ToolTip1.SetToolTip(lblMn_O, "Resistencia de la sección transversal para el momento ")
        ToolTip1.SetToolTip(txtMn_O, "Resistencia de la sección transversal para el momento ")
        ToolTip1.SetToolTip(lblCoef_O, "Cociente entre la resistencia de la sección y las solicitaciones (debe ser mayor o igual a uno para que la sección verifique)")
        ToolTip1.SetToolTip(txtCoef_O, "Cociente entre la resistencia de la sección y las solicitaciones (debe ser mayor o igual a uno para que la sección verifique)")
        ToolTip1.SetToolTip(btnGuardar_O, "Guardar la pantalla en un archivo")
        ToolTip1.SetToolTip(btnCapturar_O, "Guardar la pantalla en el Portapapeles")
        'Pandeo ------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        ToolTip1.SetToolTip(lblRec_P, "Recubrimiento geométrico, desde el borde de la sección hasta el borde externo del estribo." & vbNewLine & _
            "No confundir con el recubrimiento mecánico que es la distancia desde el borde de la sección hasta el centro de la barra.")
        ToolTip1.SetToolTip(txtRec_P, "Recubrimiento geométrico, desde el borde de la sección hasta el borde externo del estribo." & vbNewLine & _
            "No confundir con el recubrimiento mecánico que es la distancia desde el borde de la sección hasta el centro de la barra.")
        ToolTip1.SetToolTip(lblDx_P, "Largo del lado en X")
        ToolTip1.SetToolTip(txtDx_P, "Largo del lado en X")
        ToolTip1.SetToolTip(lblDy_P, "Largo del lado en Y")
        ToolTip1.SetToolTip(txtDy_P, "Largo del lado en Y")
        ToolTip1.SetToolTip(lblD_P, "Diámetro de la sección")
        ToolTip1.SetToolTip(txtD_P, "Diámetro de la sección")
        ToolTip1.SetToolTip(radEstribosCerrados_P, "Ver Art. 7.10.5. y 9.3.2.2.")
        ToolTip1.SetToolTip(radZunchos_P, "Ver Art. 7.10.4. y 9.3.2.2.")
        ToolTip1.SetToolTip(btnBiblioteca_P, "Biblioteca de armado de columnas")
        ToolTip1.SetToolTip(lblEsfuerzos_P, "Cargas y otros valores")
        ToolTip1.SetToolTip(btnPandroCargas_P, "Cargas y otros valores")
        ToolTip1.SetToolTip(lblEsbelteces, "Valores referidos a la esbeltez de la columna")
        ToolTip1.SetToolTip(btnPandeoEsbelteces_P, "Valores referidos a la esbeltez de la columna")
        ' The stiffness tooltips explain the choice whose option button was selected from the
        ' saved settings earlier.
        ToolTip1.SetToolTip(lblColumnas_Rigidez, "Rigidez de la columna para el cálculo de la carga critica según expresión (10-10) del Art. 10.12.3.")
        ToolTip1.SetToolTip(radColumnas_Rigidez_10_11, "Rigidez de la columna según la expresión (10-11) del Art. 10.12.3., expresión más exacta que la (10-12).")
        ToolTip1.SetToolTip(radColumnas_Rigidez_10_12, "Rigidez de la columna según la expresión (10-12) del Art. 10.12.3., expresión simplificada muy utilizada cuando no se conoce a priori la armadura de la columna.")
        ToolTip1.SetToolTip(lblLadoX_P, "Armadura del lado X (cantidad total y diámetro)")
        ToolTip1.SetToolTip(lblLadoY_P, "Armadura del lado Y (cantidad total y diámetro)")
        ToolTip1.SetToolTip(lblCuantia_P, "Cuantía geométrica total")
        ToolTip1.SetToolTip(txtCuantia_P, "Cuantía geométrica total")
        ToolTip1.SetToolTip(lblCoefSeg_P, "Cociente entre la resistencia de la sección y las solicitaciones (debe ser mayor o igual a uno para que la sección verifique)")
        ToolTip1.SetToolTip(txtCoefSeg_P, "Cociente entre la resistencia de la sección y las solicitaciones (debe ser mayor o igual a uno para que la sección verifique)")
        ToolTip1.SetToolTip(btnGuardar_P, "Guardar la pantalla en un archivo")
        ToolTip1.SetToolTip(btnCapturar_P, "Guardar la pantalla en el Portapapeles")
        'Corte---------------------------------------------------------------------------------------------
        ToolTip1.SetToolTip(lblEsfuerzosC, "Para las combinaciones a tener en cuenta ver Art. 9.2.1.")
        ToolTip1.SetToolTip(btnCalcular_C, "Realiza el dimensionamiento de la sección")
        ToolTip1.SetToolTip(lblFiCorte, "Coeficiente de reducción de resistencia, Art. 9.3.2.3.")
        ToolTip1.SetToolTip(txtFiCorte, "Coeficiente de reducción de resistencia, Art. 9.3.2.3.")
        ' The help states Vn = Vu / Φ, so the required nominal shear shown grows as the reduction
        ' factor in txtFiCorte shrinks.
        ToolTip1.SetToolTip(lblVn, "Resistencia nominal mínima necesaria de la sección al corte, ver Art. 11.1.1." & vbNewLine & _
                            "Vn = Vu / Φ")
        ToolTip1.SetToolTip(txtVn, "Resistencia nominal mínima necesaria de la sección al corte, ver Art. 11.1.1." & vbNewLine & _
            "Vn = Vu / Φ")
        ToolTip1.SetToolTip(lblFiVn, "Resistencia de la sección al corte (Vn = Vc + Vs).")
        ToolTip1.SetToolTip(txtFiVn, "Resistencia de la sección al corte (Vn = Vc + Vs).")
        ToolTip1.SetToolTip(lblVc, "Resistencia nominal al corte aportada por el hormigón, Art. 11.3.")
        ToolTip1.SetToolTip(txtVc, "Resistencia nominal al corte aportada por el hormigón, Art. 11.3.")
        ToolTip1.SetToolTip(lblVcFinal, "Resistencia nominal al corte aportada por el hormigón, Art. 11.3.")
        ToolTip1.SetToolTip(txtVcFinal, "Resistencia nominal al corte aportada por el hormigón, Art. 11.3.")
        ' The help states that Vs = Vn − Vc is never negative: when the concrete alone covers the
        ' demand, no stirrup strength is required.
        ToolTip1.SetToolTip(lblVs, "Resistencia nominal al corte mínima necesaria a ser" & _
                                         " proporcionada por la armadura de corte." & vbNewLine & _
                                         "Vs = Vn - Vc >= 0")
        ToolTip1.SetToolTip(txtVs, "Resistencia nominal al corte mínima necesaria a ser proporcionada por la armadura de corte." & vbNewLine & _
                                         "Vs = Vn - Vc >= 0")
        ToolTip1.SetToolTip(lblVu, "Esfuerzo de corte mayorado en la combinación más desfavorable.")
        ToolTip1.SetToolTip(txtVu, "Esfuerzo de corte mayorado en la combinación más desfavorable.")
        ToolTip1.SetToolTip(lblVsFinal, "Resistencia nominal al corte proporcionada por la armadura de corte.")
        ToolTip1.SetToolTip(txtVsFinal, "Resistencia nominal al corte proporcionada por la armadura de corte.")
        ToolTip1.SetToolTip(lblArmadEstribosNecesaria, "Area necesaria a cubrir con estribos, Art. 11.5.7.2.")
        ToolTip1.SetToolTip(txtArmadEstribosNecesaria, "Area necesaria a cubrir con estribos, Art. 11.5.7.2.")
        ToolTip1.SetToolTip(lblArmadEstribosAdoptada, "Area de estribos adoptada")
        ToolTip1.SetToolTip(txtArmadEstribosAdoptada, "Area de estribos adoptada")
        ' The detailed procedure choice changes which shear expression is applied, except when
        ' there is tension.
        ToolTip1.SetToolTip(chkProcedimientoDetallado_C, "Si se marca esta opción se aplicará el Art. 11.3.2., en caso" & _
                            " contrario se aplicará el Art. 11.3.1 para el cálculo (salvo cuando hay esfuerzos de tracción).")
        ToolTip1.SetToolTip(chkCorteTotal_C, "En el caso de corte con tracción se dimensionará la armadura para" & _
                                                 " el corte total (se descarta el aporte del hormigón).")
        ToolTip1.SetToolTip(chkZonasSinArmar_C, "Si se marca esta opción no se dispondrán armaduras mínimas" & _
                                               " de corte en las zonas que no necesiten armadura.")
        ToolTip1.SetToolTip(chkLosaZapata_C, "Para estos elementos puede no ser necesaria la armadura mínima de" & _
                            " corte (ver Art. 11.5.6.1.).")
        'ToolTip disposiciones de estribos
        ToolTip1.SetToolTip(lblDiametroEstribosC, "Diámetro de las barras que forman los estribos")
        ToolTip1.SetToolTip(lblRamasCantidad, "Cantidad de ramas de los estribos")
        ToolTip1.SetToolTip(lblEstribosSeparacion, "Separación entre planos de estribado medida sobre el eje de la pieza")
        'Guardar
        ToolTip1.SetToolTip(btnGuardar_C, "Guardar la pantalla en un archivo")
        ToolTip1.SetToolTip(btnCapturar_C, "Guardar la pantalla en el Portapapeles")

        ' The message label starts empty, so no designer text is shown before the first
        ' calculation.
        lblMensaje.Text = ""
        'Esfuerzos en las grillas. El primer punto se da como otra fila con ayuda pero se mantiene habilitada su columna 0
        dgvEsfuerzos_F.Rows.Add()
        ' Each load grid gets one row whose first cell holds the point number 1. CurrentCell moves
        ' to column 1 so typing starts in the first data column instead of the number.
        dgvEsfuerzos_F.Rows(0).Cells(0).Value = 1
        dgvEsfuerzos_F.CurrentCell = dgvEsfuerzos_F(1, 0)
        dgvEsfuerzos_V.Rows.Add()
        ' The verification loads grid is seeded the same way, starting at point 1.
        dgvEsfuerzos_V.Rows(0).Cells(0).Value = 1
        dgvEsfuerzos_V.CurrentCell = dgvEsfuerzos_V(1, 0)

        dgvEsfuerzos_C.Rows.Add()
        ' The shear loads grid is seeded the same way before its detailed-procedure column is
        ' shown or hidden.
        dgvEsfuerzos_C.Rows(0).Cells(0).Value = 1
        dgvEsfuerzos_C.CurrentCell = dgvEsfuerzos_C(1, 0)
        'Ocultar procedimiento detallado si no se adopta
        lblAs_C.Visible = chkProcedimientoDetallado_C.Checked
        ' Column 3 of the shear grid, together with its result label and box, is shown only when
        ' the detailed procedure was loaded as checked.
        txtAs_C.Visible = chkProcedimientoDetallado_C.Checked
        dgvEsfuerzos_C.Columns(3).Visible = chkProcedimientoDetallado_C.Checked
        '
        dgvEsfuerzos_O.Rows.Add()
        ' The biaxial loads grid gets the same first numbered row.
        dgvEsfuerzos_O.Rows(0).Cells(0).Value = 1
        dgvEsfuerzos_O.CurrentCell = dgvEsfuerzos_O(1, 0)
        '
        dgvArmaduras_V.Rows.Add()
        ' The reinforcement levels grid for verification also starts with level 1. After this the
        ' materials are refreshed and mbProcesar is set, so change events raised during loading
        ' ran while the flag still held its earlier value.
        dgvArmaduras_V.Rows(0).Cells(0).Value = 1
        dgvArmaduras_V.CurrentCell = dgvArmaduras_V(1, 0)
        '
        'Todo actualiza los materiales para el uso del programa
        ActualizaMateriales()
        '
        'Inicio
        mbProcesar = True
        '
    End Sub

End Class
