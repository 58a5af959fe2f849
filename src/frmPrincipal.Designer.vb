Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCalcular_B = New System.Windows.Forms.Button()
        Me.lblLuzLosa2 = New System.Windows.Forms.Label()
        Me.lblLuzLosa1 = New System.Windows.Forms.Label()
        Me.lblLuzViga = New System.Windows.Forms.Label()
        Me.radVigaT = New System.Windows.Forms.RadioButton()
        Me.radVigaL = New System.Windows.Forms.RadioButton()
        Me.radVigaAislada = New System.Windows.Forms.RadioButton()
        Me.btnQuitar_F = New System.Windows.Forms.Button()
        Me.btnAgregar_F = New System.Windows.Forms.Button()
        Me.btnBorrar_F = New System.Windows.Forms.Button()
        Me.picMenu_F5 = New System.Windows.Forms.PictureBox()
        Me.picMenu_F3 = New System.Windows.Forms.PictureBox()
        Me.picMenu_F2 = New System.Windows.Forms.PictureBox()
        Me.picMenu_F1 = New System.Windows.Forms.PictureBox()
        Me.lblHormigonEfeC = New System.Windows.Forms.Label()
        Me.lblBetaS = New System.Windows.Forms.Label()
        Me.lblDiametroNominal = New System.Windows.Forms.Label()
        Me.picMenuC1 = New System.Windows.Forms.PictureBox()
        Me.picMenuC2 = New System.Windows.Forms.PictureBox()
        Me.btnQuitar_C = New System.Windows.Forms.Button()
        Me.btnAgregar_C = New System.Windows.Forms.Button()
        Me.btnBorrar_C = New System.Windows.Forms.Button()
        Me.picMenu_O1 = New System.Windows.Forms.PictureBox()
        Me.picMenu_O2 = New System.Windows.Forms.PictureBox()
        Me.btnQuitar_O = New System.Windows.Forms.Button()
        Me.btnAgregar_O = New System.Windows.Forms.Button()
        Me.btnBorrar_O = New System.Windows.Forms.Button()
        Me.lblCuantia_O = New System.Windows.Forms.Label()
        Me.lblArmadCantidad_O = New System.Windows.Forms.Label()
        Me.lblArmadDiametro_O = New System.Windows.Forms.Label()
        Me.picOK_O = New System.Windows.Forms.PictureBox()
        Me.picNotOK_O = New System.Windows.Forms.PictureBox()
        Me.lblMaterialesVigentes = New System.Windows.Forms.Label()
        Me.picMenu_F1A = New System.Windows.Forms.PictureBox()
        Me.picMenu_F2A = New System.Windows.Forms.PictureBox()
        Me.picMenu_F3A = New System.Windows.Forms.PictureBox()
        Me.picMenu_F5A = New System.Windows.Forms.PictureBox()
        Me.picMenu_O1A = New System.Windows.Forms.PictureBox()
        Me.picMenu_O2A = New System.Windows.Forms.PictureBox()
        Me.picMenuC1A = New System.Windows.Forms.PictureBox()
        Me.picMenuC2A = New System.Windows.Forms.PictureBox()
        Me.lblSuperior = New System.Windows.Forms.Label()
        Me.picMenu_V2 = New System.Windows.Forms.PictureBox()
        Me.picMenu_V1 = New System.Windows.Forms.PictureBox()
        Me.picMenu_V1A = New System.Windows.Forms.PictureBox()
        Me.picMenu_V2A = New System.Windows.Forms.PictureBox()
        Me.picMenu_V3 = New System.Windows.Forms.PictureBox()
        Me.picMenu_V3A = New System.Windows.Forms.PictureBox()
        Me.btnQuitar_V = New System.Windows.Forms.Button()
        Me.btnAgregar_V = New System.Windows.Forms.Button()
        Me.btnBorrar_V = New System.Windows.Forms.Button()
        Me.btnQuitar_A = New System.Windows.Forms.Button()
        Me.btnAgregar_A = New System.Windows.Forms.Button()
        Me.btnBorrar_A = New System.Windows.Forms.Button()
        Me.picNotOK_V = New System.Windows.Forms.PictureBox()
        Me.picOK_V = New System.Windows.Forms.PictureBox()
        Me.picMenu_P1 = New System.Windows.Forms.PictureBox()
        Me.picMenu_P1A = New System.Windows.Forms.PictureBox()
        Me.picMenu_P2 = New System.Windows.Forms.PictureBox()
        Me.picMenu_P2A = New System.Windows.Forms.PictureBox()
        Me.lblArmadDiametro_P = New System.Windows.Forms.Label()
        Me.lblArmadCantidad_P = New System.Windows.Forms.Label()
        Me.lblCuantia_P = New System.Windows.Forms.Label()
        Me.picNotOK_P = New System.Windows.Forms.PictureBox()
        Me.picOK_P = New System.Windows.Forms.PictureBox()
        Me.btnBiblioteca_O = New System.Windows.Forms.Button()
        Me.btnBiblioteca_P = New System.Windows.Forms.Button()
        Me.lblPn_O = New System.Windows.Forms.Label()
        Me.lblMn_O = New System.Windows.Forms.Label()
        Me.lblInfo1_V = New System.Windows.Forms.Label()
        Me.btnAyuda = New System.Windows.Forms.Button()
        Me.picNotOK_C = New System.Windows.Forms.PictureBox()
        Me.picOK_C = New System.Windows.Forms.PictureBox()
        Me.lblElongacionMinima = New System.Windows.Forms.Label()
        Me.lblInfo2_F = New System.Windows.Forms.Label()
        Me.tabPrincipal = New System.Windows.Forms.TabControl()
        Me.tabConfiguracion = New System.Windows.Forms.TabPage()
        Me.lblHabilitado = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.llblMail = New System.Windows.Forms.LinkLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.llblSitioWeb = New System.Windows.Forms.LinkLabel()
        Me.lblPropaganda = New System.Windows.Forms.Label()
        Me.pnlAutor = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblAutor = New System.Windows.Forms.Label()
        Me.lblPrograma = New System.Windows.Forms.Label()
        Me.pnlVarios = New System.Windows.Forms.Panel()
        Me.chkArmaduraMinima = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkAreaEfectivaReducida = New System.Windows.Forms.CheckBox()
        Me.txtElongacionMaximaAcero = New System.Windows.Forms.TextBox()
        Me.lblElongacionMaximaAcero = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.optEt4 = New System.Windows.Forms.RadioButton()
        Me.optEt5 = New System.Windows.Forms.RadioButton()
        Me.chkDescuentaHormigon = New System.Windows.Forms.CheckBox()
        Me.lblVarios = New System.Windows.Forms.Label()
        Me.pnlMateriales = New System.Windows.Forms.Panel()
        Me.lblAgregadoGrueso = New System.Windows.Forms.Label()
        Me.lblAcero = New System.Windows.Forms.Label()
        Me.lblHormigón = New System.Windows.Forms.Label()
        Me.txtDiamNominal = New System.Windows.Forms.TextBox()
        Me.txtFc = New System.Windows.Forms.TextBox()
        Me.txtFy = New System.Windows.Forms.TextBox()
        Me.lblMateriales = New System.Windows.Forms.Label()
        Me.tabFCRectaDimensionamiento = New System.Windows.Forms.TabPage()
        Me.pnlVigaPlaca = New System.Windows.Forms.Panel()
        Me.txtDistDer = New System.Windows.Forms.TextBox()
        Me.txtDistIzq = New System.Windows.Forms.TextBox()
        Me.txtLuzViga = New System.Windows.Forms.TextBox()
        Me.btnGuardar_F = New System.Windows.Forms.Button()
        Me.btnCapturar_F = New System.Windows.Forms.Button()
        Me.picArmaduras_F = New System.Windows.Forms.PictureBox()
        Me.pnlDimensionamiento_F = New System.Windows.Forms.Panel()
        Me.lblAsBarra = New System.Windows.Forms.Label()
        Me.txtAsBarra = New System.Windows.Forms.TextBox()
        Me.btnDiagramaInteraccion_F = New System.Windows.Forms.Button()
        Me.txtCuantiaSuperior = New System.Windows.Forms.TextBox()
        Me.lblCuantiaSuperior = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblAPrimaS = New System.Windows.Forms.Label()
        Me.lblAs = New System.Windows.Forms.Label()
        Me.txtAs = New System.Windows.Forms.TextBox()
        Me.txtAPrimaS = New System.Windows.Forms.TextBox()
        Me.lblAsTot = New System.Windows.Forms.Label()
        Me.txtAsTot = New System.Windows.Forms.TextBox()
        Me.lblAMin = New System.Windows.Forms.Label()
        Me.txtAMin = New System.Windows.Forms.TextBox()
        Me.lblAMax = New System.Windows.Forms.Label()
        Me.txtAMax = New System.Windows.Forms.TextBox()
        Me.lblCuantiaInferior = New System.Windows.Forms.Label()
        Me.txtCuantiaInferior = New System.Windows.Forms.TextBox()
        Me.lblMensaje = New System.Windows.Forms.Label()
        Me.pnlDimensiones_F = New System.Windows.Forms.Panel()
        Me.lblBarrasCircular_F = New System.Windows.Forms.Label()
        Me.txtBarrasCircular_F = New System.Windows.Forms.TextBox()
        Me.pnlColumnaViga_F = New System.Windows.Forms.Panel()
        Me.radViga_F = New System.Windows.Forms.RadioButton()
        Me.radColumna_F = New System.Windows.Forms.RadioButton()
        Me.lblDPrimaS_F = New System.Windows.Forms.Label()
        Me.lblBw_F = New System.Windows.Forms.Label()
        Me.txtBw_F = New System.Windows.Forms.TextBox()
        Me.lblH_F = New System.Windows.Forms.Label()
        Me.txtH_F = New System.Windows.Forms.TextBox()
        Me.txtDPrimaS_F = New System.Windows.Forms.TextBox()
        Me.lblHf_F = New System.Windows.Forms.Label()
        Me.txtHf_F = New System.Windows.Forms.TextBox()
        Me.lblB_F = New System.Windows.Forms.Label()
        Me.txtB_F = New System.Windows.Forms.TextBox()
        Me.lblDPrima_F = New System.Windows.Forms.Label()
        Me.txtDPrima_F = New System.Windows.Forms.TextBox()
        Me.chkLosaEstructural_F = New System.Windows.Forms.CheckBox()
        Me.lblGeometria = New System.Windows.Forms.Label()
        Me.radZunchos_F = New System.Windows.Forms.RadioButton()
        Me.radEstribosCerrados_F = New System.Windows.Forms.RadioButton()
        Me.pnlMateriales_F = New System.Windows.Forms.Panel()
        Me.lblFy_F = New System.Windows.Forms.Label()
        Me.lblFc_F = New System.Windows.Forms.Label()
        Me.lblMateriales_F = New System.Windows.Forms.Label()
        Me.pnlEsfuerzos_F = New System.Windows.Forms.Panel()
        Me.lblPegar_F = New System.Windows.Forms.Label()
        Me.dgvEsfuerzos_F = New System.Windows.Forms.DataGridView()
        Me.dgvEsfuerzos_F_Est = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_F_Pu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_F_Mu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_F_Ast = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblEsfuerzos_F = New System.Windows.Forms.Label()
        Me.btnCalcular_F = New System.Windows.Forms.Button()
        Me.picDeformaciones_F = New System.Windows.Forms.PictureBox()
        Me.pnlCircular_Armaduras_F = New System.Windows.Forms.Panel()
        Me.lblCircularEsquema = New System.Windows.Forms.Label()
        Me.optCircularArmado2 = New System.Windows.Forms.RadioButton()
        Me.optCircularArmado1 = New System.Windows.Forms.RadioButton()
        Me.picSeccion5_F = New System.Windows.Forms.PictureBox()
        Me.picSeccion3_F = New System.Windows.Forms.PictureBox()
        Me.picSeccion1A_F = New System.Windows.Forms.PictureBox()
        Me.picSeccion4_F = New System.Windows.Forms.PictureBox()
        Me.pnlArmaduraSeccion_F = New System.Windows.Forms.Panel()
        Me.btnVerificar_F = New System.Windows.Forms.Button()
        Me.lblSeccionEfectiva = New System.Windows.Forms.Label()
        Me.lblMensajeArmadurasF = New System.Windows.Forms.Label()
        Me.txtSeccionEfectivaInferior = New System.Windows.Forms.TextBox()
        Me.lblTotalBarras = New System.Windows.Forms.Label()
        Me.txtTotalBarrasInferior = New System.Windows.Forms.TextBox()
        Me.lblCuantiasEfectivas = New System.Windows.Forms.Label()
        Me.txtCuantiaInferiorEfectiva = New System.Windows.Forms.TextBox()
        Me.txtRecubrimientoEfectivoInferior = New System.Windows.Forms.TextBox()
        Me.txtRecubrimientoEfectivoSuperior = New System.Windows.Forms.TextBox()
        Me.txtCuantiaSuperiorEfectiva = New System.Windows.Forms.TextBox()
        Me.txtTotalBarrasSuperior = New System.Windows.Forms.TextBox()
        Me.txtSeccionEfectivaSuperior = New System.Windows.Forms.TextBox()
        Me.lblRecubrimientoEfectivo = New System.Windows.Forms.Label()
        Me.pnlSeccion_F = New System.Windows.Forms.Panel()
        Me.lblInfo1_F = New System.Windows.Forms.Label()
        Me.lblSeccion = New System.Windows.Forms.Label()
        Me.pnlDetalleArmaduras_F = New System.Windows.Forms.Panel()
        Me.cboRecubrimientoF = New System.Windows.Forms.ComboBox()
        Me.lblRecubrimiento = New System.Windows.Forms.Label()
        Me.cboEstriboDiametro_F = New System.Windows.Forms.ComboBox()
        Me.lblEstriboDiametro_F = New System.Windows.Forms.Label()
        Me.lblInferior = New System.Windows.Forms.Label()
        Me.lblArmadura = New System.Windows.Forms.Label()
        Me.lblDiametro = New System.Windows.Forms.Label()
        Me.cboDiamSuperiorF = New System.Windows.Forms.ComboBox()
        Me.cboDiamInferiorF = New System.Windows.Forms.ComboBox()
        Me.chkLosaUnidireccional = New System.Windows.Forms.CheckBox()
        Me.lblArmado = New System.Windows.Forms.Label()
        Me.lblCalculando_F = New System.Windows.Forms.Label()
        Me.PicSeccion2_F = New System.Windows.Forms.PictureBox()
        Me.picSeccion2A_F = New System.Windows.Forms.PictureBox()
        Me.picSeccion1B_F = New System.Windows.Forms.PictureBox()
        Me.picSeccion5old_F = New System.Windows.Forms.PictureBox()
        Me.pnlFlexionCircularMensaje = New System.Windows.Forms.Panel()
        Me.lblFlexionCircularMensaje = New System.Windows.Forms.Label()
        Me.TabFCRectaVerificacion = New System.Windows.Forms.TabPage()
        Me.lblCalculando_V = New System.Windows.Forms.Label()
        Me.picSeccion2_V = New System.Windows.Forms.PictureBox()
        Me.btnGuardar_V = New System.Windows.Forms.Button()
        Me.btnCapturar_V = New System.Windows.Forms.Button()
        Me.btnDiagramaInteraccion_V = New System.Windows.Forms.Button()
        Me.picSeccion1_V = New System.Windows.Forms.PictureBox()
        Me.pnlVerificacion = New System.Windows.Forms.Panel()
        Me.lblMensajeV = New System.Windows.Forms.Label()
        Me.txtCuantia_V = New System.Windows.Forms.TextBox()
        Me.lblCuantia_V = New System.Windows.Forms.Label()
        Me.txtAsTot_V = New System.Windows.Forms.TextBox()
        Me.lblAsTot_V = New System.Windows.Forms.Label()
        Me.txtPn_V = New System.Windows.Forms.TextBox()
        Me.lblPn_V = New System.Windows.Forms.Label()
        Me.txtMn_V = New System.Windows.Forms.TextBox()
        Me.lblMn_V = New System.Windows.Forms.Label()
        Me.txtCoef_V = New System.Windows.Forms.TextBox()
        Me.lblCoef_V = New System.Windows.Forms.Label()
        Me.lblVerificacion_V = New System.Windows.Forms.Label()
        Me.picDeformaciones_V = New System.Windows.Forms.PictureBox()
        Me.pnlArmaduras_V = New System.Windows.Forms.Panel()
        Me.lblPegar_A = New System.Windows.Forms.Label()
        Me.dgvArmaduras_V = New System.Windows.Forms.DataGridView()
        Me.dgvArmaduras_V_Nro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvArmaduras_V_Dist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvArmaduras_V_As = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblArmadurasDistribucion = New System.Windows.Forms.Label()
        Me.btnCalcular_V = New System.Windows.Forms.Button()
        Me.pnlEsfuerzos_V = New System.Windows.Forms.Panel()
        Me.lblPegar_V = New System.Windows.Forms.Label()
        Me.dgvEsfuerzos_V = New System.Windows.Forms.DataGridView()
        Me.dgvEsfuerzos_V_Est = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_V_Pu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_V_Mu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_V_Ast = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblEsfuerzos_V = New System.Windows.Forms.Label()
        Me.pnlDimensiones_V = New System.Windows.Forms.Panel()
        Me.pnlColumnaViga_V = New System.Windows.Forms.Panel()
        Me.radColumna_V = New System.Windows.Forms.RadioButton()
        Me.radViga_V = New System.Windows.Forms.RadioButton()
        Me.radZunchos_V = New System.Windows.Forms.RadioButton()
        Me.radEstribosCerrados_V = New System.Windows.Forms.RadioButton()
        Me.lblDPrima_V = New System.Windows.Forms.Label()
        Me.txtDPrima_V = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblBw_V = New System.Windows.Forms.Label()
        Me.txtBw_V = New System.Windows.Forms.TextBox()
        Me.lblH_V = New System.Windows.Forms.Label()
        Me.txtH_V = New System.Windows.Forms.TextBox()
        Me.lblHf_V = New System.Windows.Forms.Label()
        Me.txtHf_V = New System.Windows.Forms.TextBox()
        Me.lblB_V = New System.Windows.Forms.Label()
        Me.txtB_V = New System.Windows.Forms.TextBox()
        Me.picSeccion3_V = New System.Windows.Forms.PictureBox()
        Me.pnlSeccion_V = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlMateriales_V = New System.Windows.Forms.Panel()
        Me.lblFy_V = New System.Windows.Forms.Label()
        Me.lblFc_V = New System.Windows.Forms.Label()
        Me.lblMateriales_V = New System.Windows.Forms.Label()
        Me.tabFCOblicua = New System.Windows.Forms.TabPage()
        Me.btnSuperficieInteraccion = New System.Windows.Forms.Button()
        Me.btnDiagramaInteraccionMxMy_O = New System.Windows.Forms.Button()
        Me.picDI_O = New System.Windows.Forms.PictureBox()
        Me.lblCalculando_O = New System.Windows.Forms.Label()
        Me.btnGuardar_O = New System.Windows.Forms.Button()
        Me.btnCapturar_O = New System.Windows.Forms.Button()
        Me.btnDiagramaInteraccionPM_O = New System.Windows.Forms.Button()
        Me.picDeformaciones_O = New System.Windows.Forms.PictureBox()
        Me.pnlArmaduras_O = New System.Windows.Forms.Panel()
        Me.txtEstribos_O = New System.Windows.Forms.TextBox()
        Me.lblEstribos_O = New System.Windows.Forms.Label()
        Me.txtMn_O = New System.Windows.Forms.TextBox()
        Me.txtPn_O = New System.Windows.Forms.TextBox()
        Me.txtAsTot_O = New System.Windows.Forms.TextBox()
        Me.lblAsTot_O = New System.Windows.Forms.Label()
        Me.pnlBarras_O = New System.Windows.Forms.Panel()
        Me.lblEsquina_O = New System.Windows.Forms.Label()
        Me.lblLadoY_O = New System.Windows.Forms.Label()
        Me.lblLadoX_O = New System.Windows.Forms.Label()
        Me.cboEsquinaCantidad_O = New System.Windows.Forms.ComboBox()
        Me.cboEsquinaDiametro_O = New System.Windows.Forms.ComboBox()
        Me.cboLadoYDiametro_O = New System.Windows.Forms.ComboBox()
        Me.cboLadoXCantidad_O = New System.Windows.Forms.ComboBox()
        Me.cboLadoYCantidad_O = New System.Windows.Forms.ComboBox()
        Me.cboLadoXDiametro_O = New System.Windows.Forms.ComboBox()
        Me.txtCoef_O = New System.Windows.Forms.TextBox()
        Me.lblCoef_O = New System.Windows.Forms.Label()
        Me.lblArmaduras_O = New System.Windows.Forms.Label()
        Me.txtCuantia_O = New System.Windows.Forms.TextBox()
        Me.lblArmadurasMensaje_O = New System.Windows.Forms.Label()
        Me.btnCalcular_O = New System.Windows.Forms.Button()
        Me.pnlEsfuerzos_O = New System.Windows.Forms.Panel()
        Me.lblPegar_O = New System.Windows.Forms.Label()
        Me.dgvEsfuerzos_O = New System.Windows.Forms.DataGridView()
        Me.dgvEsfuerzos_O_Est = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_O_Pu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_O_Mux = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_O_Muy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblEsfuerzosO = New System.Windows.Forms.Label()
        Me.picArmaduras_O = New System.Windows.Forms.PictureBox()
        Me.pnlDimensionesO = New System.Windows.Forms.Panel()
        Me.radZunchos_O = New System.Windows.Forms.RadioButton()
        Me.radEstribosCerrados_O = New System.Windows.Forms.RadioButton()
        Me.txtD_O = New System.Windows.Forms.TextBox()
        Me.lblD_O = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblDx_O = New System.Windows.Forms.Label()
        Me.txtDx_O = New System.Windows.Forms.TextBox()
        Me.lblDy_O = New System.Windows.Forms.Label()
        Me.txtDy_O = New System.Windows.Forms.TextBox()
        Me.lblRec_O = New System.Windows.Forms.Label()
        Me.txtRec_O = New System.Windows.Forms.TextBox()
        Me.picSeccionO2 = New System.Windows.Forms.PictureBox()
        Me.picSeccionO1 = New System.Windows.Forms.PictureBox()
        Me.pnlSeccion_O = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnlMateriales_O = New System.Windows.Forms.Panel()
        Me.lblFy_O = New System.Windows.Forms.Label()
        Me.lblFc_O = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tabPandeo = New System.Windows.Forms.TabPage()
        Me.btnGuardar_P = New System.Windows.Forms.Button()
        Me.btnCapturar_P = New System.Windows.Forms.Button()
        Me.picArmaduras_P = New System.Windows.Forms.PictureBox()
        Me.picDeformaciones_P = New System.Windows.Forms.PictureBox()
        Me.pnlArmaduras_P = New System.Windows.Forms.Panel()
        Me.txtEstribos_P = New System.Windows.Forms.TextBox()
        Me.lblEstribos_P = New System.Windows.Forms.Label()
        Me.pnlBarras_P = New System.Windows.Forms.Panel()
        Me.lblEsquina_P = New System.Windows.Forms.Label()
        Me.lblLadoY_P = New System.Windows.Forms.Label()
        Me.lblLadoX_P = New System.Windows.Forms.Label()
        Me.cboEsquinaCantidad_P = New System.Windows.Forms.ComboBox()
        Me.cboEsquinaDiametro_P = New System.Windows.Forms.ComboBox()
        Me.cboLadoYDiametro_P = New System.Windows.Forms.ComboBox()
        Me.cboLadoXCantidad_P = New System.Windows.Forms.ComboBox()
        Me.cboLadoYCantidad_P = New System.Windows.Forms.ComboBox()
        Me.cboLadoXDiametro_P = New System.Windows.Forms.ComboBox()
        Me.txtCoefSeg_P = New System.Windows.Forms.TextBox()
        Me.lblCoefSeg_P = New System.Windows.Forms.Label()
        Me.lblArmaduras_P = New System.Windows.Forms.Label()
        Me.txtCuantia_P = New System.Windows.Forms.TextBox()
        Me.lblArmadurasMensaje_P = New System.Windows.Forms.Label()
        Me.btnCalcular_P = New System.Windows.Forms.Button()
        Me.pnlEsfuerzos_P = New System.Windows.Forms.Panel()
        Me.lblColumnas_Rigidez = New System.Windows.Forms.Label()
        Me.radColumnas_Rigidez_10_12 = New System.Windows.Forms.RadioButton()
        Me.radColumnas_Rigidez_10_11 = New System.Windows.Forms.RadioButton()
        Me.btnPandeoEsbelteces_P = New System.Windows.Forms.Button()
        Me.lblEsbelteces = New System.Windows.Forms.Label()
        Me.btnPandroCargas_P = New System.Windows.Forms.Button()
        Me.lblCargasP = New System.Windows.Forms.Label()
        Me.lblEsfuerzos_P = New System.Windows.Forms.Label()
        Me.pnlDimensionesP = New System.Windows.Forms.Panel()
        Me.radEstribosCerrados_P = New System.Windows.Forms.RadioButton()
        Me.radZunchos_P = New System.Windows.Forms.RadioButton()
        Me.txtD_P = New System.Windows.Forms.TextBox()
        Me.lblD_P = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblDx_P = New System.Windows.Forms.Label()
        Me.txtDx_P = New System.Windows.Forms.TextBox()
        Me.lblDy_P = New System.Windows.Forms.Label()
        Me.lblRec_P = New System.Windows.Forms.Label()
        Me.txtRec_P = New System.Windows.Forms.TextBox()
        Me.txtDy_P = New System.Windows.Forms.TextBox()
        Me.pnlComentarios_P = New System.Windows.Forms.Panel()
        Me.lblCalculando_P = New System.Windows.Forms.Label()
        Me.rtfPandeoY = New System.Windows.Forms.RichTextBox()
        Me.rtfPandeoX = New System.Windows.Forms.RichTextBox()
        Me.rtfPandeoCargas = New System.Windows.Forms.RichTextBox()
        Me.picSeccionP1 = New System.Windows.Forms.PictureBox()
        Me.picSeccionP2 = New System.Windows.Forms.PictureBox()
        Me.pnlSeccion_P = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlMateriales_P = New System.Windows.Forms.Panel()
        Me.lblFy_P = New System.Windows.Forms.Label()
        Me.lblFc_P = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tabCorte = New System.Windows.Forms.TabPage()
        Me.pnlCorteValoresFinales = New System.Windows.Forms.Panel()
        Me.txtVu = New System.Windows.Forms.TextBox()
        Me.lblVu = New System.Windows.Forms.Label()
        Me.lblCorteMensajeFinal = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtVcFinal = New System.Windows.Forms.TextBox()
        Me.lblVcFinal = New System.Windows.Forms.Label()
        Me.txtVsFinal = New System.Windows.Forms.TextBox()
        Me.lblVsFinal = New System.Windows.Forms.Label()
        Me.txtFiVn = New System.Windows.Forms.TextBox()
        Me.lblFiVn = New System.Windows.Forms.Label()
        Me.btnGuardar_C = New System.Windows.Forms.Button()
        Me.btnCapturar_C = New System.Windows.Forms.Button()
        Me.picSeccionC2 = New System.Windows.Forms.PictureBox()
        Me.picSeccionC1 = New System.Windows.Forms.PictureBox()
        Me.btnCalcular_C = New System.Windows.Forms.Button()
        Me.pnlCorteEsfuerzos = New System.Windows.Forms.Panel()
        Me.txtFiCorte = New System.Windows.Forms.TextBox()
        Me.lblFiCorte = New System.Windows.Forms.Label()
        Me.lblMensajeCorteResistencia = New System.Windows.Forms.Label()
        Me.lblCorteNecesaria = New System.Windows.Forms.Label()
        Me.txtVn = New System.Windows.Forms.TextBox()
        Me.lblVn = New System.Windows.Forms.Label()
        Me.txtVc = New System.Windows.Forms.TextBox()
        Me.lblVc = New System.Windows.Forms.Label()
        Me.txtVs = New System.Windows.Forms.TextBox()
        Me.lblVs = New System.Windows.Forms.Label()
        Me.pnlEstribos_C = New System.Windows.Forms.Panel()
        Me.cboEstribosSeparacion = New System.Windows.Forms.ComboBox()
        Me.pnlEstribosArea = New System.Windows.Forms.Panel()
        Me.lblArmadEstribosNecesaria = New System.Windows.Forms.Label()
        Me.txtArmadEstribosNecesaria = New System.Windows.Forms.TextBox()
        Me.lblEstribosSeparacion = New System.Windows.Forms.Label()
        Me.lblRamasCantidad = New System.Windows.Forms.Label()
        Me.lblEstribosAreaMensaje = New System.Windows.Forms.Label()
        Me.lblEstribosSeparacionMensaje = New System.Windows.Forms.Label()
        Me.cboEstribosRamas = New System.Windows.Forms.ComboBox()
        Me.pnlEstribosSeparacion = New System.Windows.Forms.Panel()
        Me.txtArmadEstribosAdoptada = New System.Windows.Forms.TextBox()
        Me.lblArmadEstribosAdoptada = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDiametroEstribosC = New System.Windows.Forms.Label()
        Me.cboEstriboDiametroC = New System.Windows.Forms.ComboBox()
        Me.pnlEsfuerzos_C = New System.Windows.Forms.Panel()
        Me.lblPegar_C = New System.Windows.Forms.Label()
        Me.dgvEsfuerzos_C = New System.Windows.Forms.DataGridView()
        Me.dgvEsfuerzos_C_Esr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_C_Vu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_C_Nu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEsfuerzos_C_Mu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblEsfuerzosC = New System.Windows.Forms.Label()
        Me.pnlDimensionesC = New System.Windows.Forms.Panel()
        Me.lblAs_C = New System.Windows.Forms.Label()
        Me.txtAs_C = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDPrimaS_C = New System.Windows.Forms.Label()
        Me.lblB_C = New System.Windows.Forms.Label()
        Me.txtB_C = New System.Windows.Forms.TextBox()
        Me.lblH_C = New System.Windows.Forms.Label()
        Me.txtH_C = New System.Windows.Forms.TextBox()
        Me.txtDPrimaS_C = New System.Windows.Forms.TextBox()
        Me.pnlSeccion_C = New System.Windows.Forms.Panel()
        Me.chkZonasSinArmar_C = New System.Windows.Forms.CheckBox()
        Me.chkProcedimientoDetallado_C = New System.Windows.Forms.CheckBox()
        Me.chkCorteTotal_C = New System.Windows.Forms.CheckBox()
        Me.chkLosaZapata_C = New System.Windows.Forms.CheckBox()
        Me.lblTipoSeccionC = New System.Windows.Forms.Label()
        Me.pnlMateriales_C = New System.Windows.Forms.Panel()
        Me.lblFy_C = New System.Windows.Forms.Label()
        Me.lblFc_C = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblRamasCantidadMensaje = New System.Windows.Forms.Label()
        CType(Me.picMenu_F5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_F3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_F2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_F1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenuC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenuC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_O1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_O2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_O, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNotOK_O, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_F1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_F2A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_F3A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_F5A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_O1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_O2A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenuC1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenuC2A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_V2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_V1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_V1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_V2A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_V3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_V3A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNotOK_V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_P1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_P2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu_P2A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNotOK_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNotOK_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrincipal.SuspendLayout()
        Me.tabConfiguracion.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlAutor.SuspendLayout()
        Me.pnlVarios.SuspendLayout()
        Me.pnlMateriales.SuspendLayout()
        Me.tabFCRectaDimensionamiento.SuspendLayout()
        Me.pnlVigaPlaca.SuspendLayout()
        CType(Me.picArmaduras_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDimensionamiento_F.SuspendLayout()
        Me.pnlDimensiones_F.SuspendLayout()
        Me.pnlColumnaViga_F.SuspendLayout()
        Me.pnlMateriales_F.SuspendLayout()
        Me.pnlEsfuerzos_F.SuspendLayout()
        CType(Me.dgvEsfuerzos_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeformaciones_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCircular_Armaduras_F.SuspendLayout()
        CType(Me.picSeccion5_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion3_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion1A_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion4_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlArmaduraSeccion_F.SuspendLayout()
        Me.pnlSeccion_F.SuspendLayout()
        Me.pnlDetalleArmaduras_F.SuspendLayout()
        CType(Me.PicSeccion2_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion2A_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion1B_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion5old_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFlexionCircularMensaje.SuspendLayout()
        Me.TabFCRectaVerificacion.SuspendLayout()
        CType(Me.picSeccion2_V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion1_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVerificacion.SuspendLayout()
        CType(Me.picDeformaciones_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlArmaduras_V.SuspendLayout()
        CType(Me.dgvArmaduras_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEsfuerzos_V.SuspendLayout()
        CType(Me.dgvEsfuerzos_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDimensiones_V.SuspendLayout()
        Me.pnlColumnaViga_V.SuspendLayout()
        CType(Me.picSeccion3_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeccion_V.SuspendLayout()
        Me.pnlMateriales_V.SuspendLayout()
        Me.tabFCOblicua.SuspendLayout()
        CType(Me.picDI_O, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeformaciones_O, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlArmaduras_O.SuspendLayout()
        Me.pnlBarras_O.SuspendLayout()
        Me.pnlEsfuerzos_O.SuspendLayout()
        CType(Me.dgvEsfuerzos_O, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picArmaduras_O, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDimensionesO.SuspendLayout()
        CType(Me.picSeccionO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccionO1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeccion_O.SuspendLayout()
        Me.pnlMateriales_O.SuspendLayout()
        Me.tabPandeo.SuspendLayout()
        CType(Me.picArmaduras_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeformaciones_P, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlArmaduras_P.SuspendLayout()
        Me.pnlBarras_P.SuspendLayout()
        Me.pnlEsfuerzos_P.SuspendLayout()
        Me.pnlDimensionesP.SuspendLayout()
        Me.pnlComentarios_P.SuspendLayout()
        CType(Me.picSeccionP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccionP2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeccion_P.SuspendLayout()
        Me.pnlMateriales_P.SuspendLayout()
        Me.tabCorte.SuspendLayout()
        Me.pnlCorteValoresFinales.SuspendLayout()
        CType(Me.picSeccionC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccionC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCorteEsfuerzos.SuspendLayout()
        Me.pnlEstribos_C.SuspendLayout()
        Me.pnlEstribosArea.SuspendLayout()
        Me.pnlEstribosSeparacion.SuspendLayout()
        Me.pnlEsfuerzos_C.SuspendLayout()
        CType(Me.dgvEsfuerzos_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDimensionesC.SuspendLayout()
        Me.pnlSeccion_C.SuspendLayout()
        Me.pnlMateriales_C.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'btnCalcular_B
        '
        Me.btnCalcular_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnCalcular_B.Location = New System.Drawing.Point(157, 100)
        Me.btnCalcular_B.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCalcular_B.Name = "btnCalcular_B"
        Me.btnCalcular_B.Size = New System.Drawing.Size(69, 22)
        Me.btnCalcular_B.TabIndex = 16
        Me.btnCalcular_B.Text = "Calcular b"
        Me.ToolTip1.SetToolTip(Me.btnCalcular_B, "Calcula el valor efectivo de b")
        Me.btnCalcular_B.UseVisualStyleBackColor = False
        '
        'lblLuzLosa2
        '
        Me.lblLuzLosa2.AutoSize = True
        Me.lblLuzLosa2.Location = New System.Drawing.Point(16, 76)
        Me.lblLuzLosa2.Name = "lblLuzLosa2"
        Me.lblLuzLosa2.Size = New System.Drawing.Size(105, 16)
        Me.lblLuzLosa2.TabIndex = 5
        Me.lblLuzLosa2.Text = "Dist. libre 2 (m) ="
        Me.ToolTip1.SetToolTip(Me.lblLuzLosa2, "Distancia libre al alma de la viga adyacente")
        Me.lblLuzLosa2.Visible = False
        '
        'lblLuzLosa1
        '
        Me.lblLuzLosa1.AutoSize = True
        Me.lblLuzLosa1.Location = New System.Drawing.Point(16, 54)
        Me.lblLuzLosa1.Name = "lblLuzLosa1"
        Me.lblLuzLosa1.Size = New System.Drawing.Size(105, 16)
        Me.lblLuzLosa1.TabIndex = 4
        Me.lblLuzLosa1.Text = "Dist. libre 1 (m) ="
        Me.ToolTip1.SetToolTip(Me.lblLuzLosa1, "Distancia libre al alma de la viga adyacente")
        Me.lblLuzLosa1.Visible = False
        '
        'lblLuzViga
        '
        Me.lblLuzViga.AutoSize = True
        Me.lblLuzViga.Location = New System.Drawing.Point(16, 32)
        Me.lblLuzViga.Name = "lblLuzViga"
        Me.lblLuzViga.Size = New System.Drawing.Size(122, 16)
        Me.lblLuzViga.TabIndex = 16
        Me.lblLuzViga.Text = "Luz de la viga (m) ="
        Me.ToolTip1.SetToolTip(Me.lblLuzViga, "Luz de la viga")
        '
        'radVigaT
        '
        Me.radVigaT.AutoSize = True
        Me.radVigaT.Checked = True
        Me.radVigaT.Location = New System.Drawing.Point(8, 5)
        Me.radVigaT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radVigaT.Name = "radVigaT"
        Me.radVigaT.Size = New System.Drawing.Size(66, 20)
        Me.radVigaT.TabIndex = CON_C_RECTANGULAR
        Me.radVigaT.TabStop = True
        Me.radVigaT.Text = "Viga T"
        Me.ToolTip1.SetToolTip(Me.radVigaT, "Viga con losa a ambos lados, Art. 8.10.2.")
        Me.radVigaT.UseVisualStyleBackColor = True
        '
        'radVigaL
        '
        Me.radVigaL.AutoSize = True
        Me.radVigaL.Location = New System.Drawing.Point(74, 5)
        Me.radVigaL.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radVigaL.Name = "radVigaL"
        Me.radVigaL.Size = New System.Drawing.Size(64, 20)
        Me.radVigaL.TabIndex = CON_C_CIRCULAR
        Me.radVigaL.Text = "Viga L"
        Me.ToolTip1.SetToolTip(Me.radVigaL, "Viga con losa de un solo lado, Art. 8.10.3.")
        Me.radVigaL.UseVisualStyleBackColor = True
        '
        'radVigaAislada
        '
        Me.radVigaAislada.AutoSize = True
        Me.radVigaAislada.Location = New System.Drawing.Point(143, 5)
        Me.radVigaAislada.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radVigaAislada.Name = "radVigaAislada"
        Me.radVigaAislada.Size = New System.Drawing.Size(103, 20)
        Me.radVigaAislada.TabIndex = CON_P_RECTANGULAR
        Me.radVigaAislada.Text = "Viga Aislada"
        Me.ToolTip1.SetToolTip(Me.radVigaAislada, "Viga aislada, Art. 8.10.4. ")
        Me.radVigaAislada.UseVisualStyleBackColor = True
        '
        'btnQuitar_F
        '
        Me.btnQuitar_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnQuitar_F.Location = New System.Drawing.Point(120, 193)
        Me.btnQuitar_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnQuitar_F.Name = "btnQuitar_F"
        Me.btnQuitar_F.Size = New System.Drawing.Size(99, 24)
        Me.btnQuitar_F.TabIndex = 19
        Me.btnQuitar_F.Text = "Quitar último"
        Me.ToolTip1.SetToolTip(Me.btnQuitar_F, "Quitar el último estado o combinación de cargas")
        Me.btnQuitar_F.UseVisualStyleBackColor = False
        '
        'btnAgregar_F
        '
        Me.btnAgregar_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAgregar_F.Enabled = False
        Me.btnAgregar_F.Location = New System.Drawing.Point(6, 193)
        Me.btnAgregar_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAgregar_F.Name = "btnAgregar_F"
        Me.btnAgregar_F.Size = New System.Drawing.Size(105, 24)
        Me.btnAgregar_F.TabIndex = 18
        Me.btnAgregar_F.Text = "Agregar"
        Me.ToolTip1.SetToolTip(Me.btnAgregar_F, "Agregar un estado o combinación de cargas")
        Me.btnAgregar_F.UseVisualStyleBackColor = False
        '
        'btnBorrar_F
        '
        Me.btnBorrar_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBorrar_F.Location = New System.Drawing.Point(228, 193)
        Me.btnBorrar_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnBorrar_F.Name = "btnBorrar_F"
        Me.btnBorrar_F.Size = New System.Drawing.Size(CON_TOP1, 24)
        Me.btnBorrar_F.TabIndex = 20
        Me.btnBorrar_F.Text = "Borrar todo"
        Me.ToolTip1.SetToolTip(Me.btnBorrar_F, "Borrar todos los estados o combinaciones de cargas")
        Me.btnBorrar_F.UseVisualStyleBackColor = False
        '
        'picMenu_F5
        '
        Me.picMenu_F5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_F5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_F5.Image = CType(resources.GetObject("picMenu_F5.Image"), System.Drawing.Image)
        Me.picMenu_F5.Location = New System.Drawing.Point(93, 97)
        Me.picMenu_F5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMenu_F5.Name = "picMenu_F5"
        Me.picMenu_F5.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_F5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_F5.TabIndex = 124
        Me.picMenu_F5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_F5, "Sección circular (se trata como una columna)")
        '
        'picMenu_F3
        '
        Me.picMenu_F3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_F3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_F3.Image = CType(resources.GetObject("picMenu_F3.Image"), System.Drawing.Image)
        Me.picMenu_F3.Location = New System.Drawing.Point(8, 95)
        Me.picMenu_F3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_F3.Name = "picMenu_F3"
        Me.picMenu_F3.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_F3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_F3.TabIndex = 111
        Me.picMenu_F3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_F3, "Sección rectangular con armadura simétrica")
        '
        'picMenu_F2
        '
        Me.picMenu_F2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_F2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_F2.Image = CType(resources.GetObject("picMenu_F2.Image"), System.Drawing.Image)
        Me.picMenu_F2.Location = New System.Drawing.Point(91, 29)
        Me.picMenu_F2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_F2.Name = "picMenu_F2"
        Me.picMenu_F2.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_F2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_F2.TabIndex = 109
        Me.picMenu_F2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_F2, "Sección T con armadura no simétrica (solo momentos positivos)")
        '
        'picMenu_F1
        '
        Me.picMenu_F1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_F1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_F1.Image = CType(resources.GetObject("picMenu_F1.Image"), System.Drawing.Image)
        Me.picMenu_F1.Location = New System.Drawing.Point(7, 28)
        Me.picMenu_F1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_F1.Name = "picMenu_F1"
        Me.picMenu_F1.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_F1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_F1.TabIndex = 107
        Me.picMenu_F1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_F1, "Sección rectangular con armadura no simétrica (solo momentos positivos)")
        '
        'lblHormigonEfeC
        '
        Me.lblHormigonEfeC.AutoSize = True
        Me.lblHormigonEfeC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHormigonEfeC.Location = New System.Drawing.Point(22, CON_TOP2)
        Me.lblHormigonEfeC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHormigonEfeC.Name = "lblHormigonEfeC"
        Me.lblHormigonEfeC.Size = New System.Drawing.Size(70, 16)
        Me.lblHormigonEfeC.TabIndex = 113
        Me.lblHormigonEfeC.Text = "f'c (MPa) ="
        Me.ToolTip1.SetToolTip(Me.lblHormigonEfeC, "Resistencia especificada a la compresión del hormigón")
        '
        'lblBetaS
        '
        Me.lblBetaS.AutoSize = True
        Me.lblBetaS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBetaS.Location = New System.Drawing.Point(22, 138)
        Me.lblBetaS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBetaS.Name = "lblBetaS"
        Me.lblBetaS.Size = New System.Drawing.Size(67, 16)
        Me.lblBetaS.TabIndex = 114
        Me.lblBetaS.Text = "fy (MPa) ="
        Me.ToolTip1.SetToolTip(Me.lblBetaS, "Tensión de fluencia especificada de la armadura")
        '
        'lblDiametroNominal
        '
        Me.lblDiametroNominal.AutoSize = True
        Me.lblDiametroNominal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiametroNominal.Location = New System.Drawing.Point(22, 197)
        Me.lblDiametroNominal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDiametroNominal.Name = "lblDiametroNominal"
        Me.lblDiametroNominal.Size = New System.Drawing.Size(161, 16)
        Me.lblDiametroNominal.TabIndex = 115
        Me.lblDiametroNominal.Text = "D máximo nominal (mm) ="
        Me.ToolTip1.SetToolTip(Me.lblDiametroNominal, "D m")
        '
        'picMenuC1
        '
        Me.picMenuC1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenuC1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenuC1.Image = CType(resources.GetObject("picMenuC1.Image"), System.Drawing.Image)
        Me.picMenuC1.Location = New System.Drawing.Point(15, 31)
        Me.picMenuC1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenuC1.Name = "picMenuC1"
        Me.picMenuC1.Size = New System.Drawing.Size(85, 85)
        Me.picMenuC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMenuC1.TabIndex = 111
        Me.picMenuC1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenuC1, "Sección rectangular, T o losa")
        '
        'picMenuC2
        '
        Me.picMenuC2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenuC2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenuC2.Image = CType(resources.GetObject("picMenuC2.Image"), System.Drawing.Image)
        Me.picMenuC2.Location = New System.Drawing.Point(111, 31)
        Me.picMenuC2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMenuC2.Name = "picMenuC2"
        Me.picMenuC2.Size = New System.Drawing.Size(85, 85)
        Me.picMenuC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMenuC2.TabIndex = 124
        Me.picMenuC2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenuC2, "Sección circular")
        '
        'btnQuitar_C
        '
        Me.btnQuitar_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnQuitar_C.Location = New System.Drawing.Point(105, 162)
        Me.btnQuitar_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnQuitar_C.Name = "btnQuitar_C"
        Me.btnQuitar_C.Size = New System.Drawing.Size(CON_TOP1, 24)
        Me.btnQuitar_C.TabIndex = 7
        Me.btnQuitar_C.Text = "Quitar último"
        Me.ToolTip1.SetToolTip(Me.btnQuitar_C, "Quitar el último estado o combinación de cargas")
        Me.btnQuitar_C.UseVisualStyleBackColor = False
        '
        'btnAgregar_C
        '
        Me.btnAgregar_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAgregar_C.Location = New System.Drawing.Point(CON_C_CIRCULAR, 162)
        Me.btnAgregar_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAgregar_C.Name = "btnAgregar_C"
        Me.btnAgregar_C.Size = New System.Drawing.Size(CON_TOP1, 24)
        Me.btnAgregar_C.TabIndex = 6
        Me.btnAgregar_C.Text = "Agregar"
        Me.ToolTip1.SetToolTip(Me.btnAgregar_C, "Agregar un estado o combinación de cargas")
        Me.btnAgregar_C.UseVisualStyleBackColor = False
        '
        'btnBorrar_C
        '
        Me.btnBorrar_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBorrar_C.Location = New System.Drawing.Point(199, 162)
        Me.btnBorrar_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnBorrar_C.Name = "btnBorrar_C"
        Me.btnBorrar_C.Size = New System.Drawing.Size(CON_TOP1, 24)
        Me.btnBorrar_C.TabIndex = 8
        Me.btnBorrar_C.Text = "Borrar todo"
        Me.ToolTip1.SetToolTip(Me.btnBorrar_C, "Borrar todos los estados o combinaciones de cargas")
        Me.btnBorrar_C.UseVisualStyleBackColor = False
        '
        'picMenu_O1
        '
        Me.picMenu_O1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_O1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_O1.Image = CType(resources.GetObject("picMenu_O1.Image"), System.Drawing.Image)
        Me.picMenu_O1.Location = New System.Drawing.Point(6, 46)
        Me.picMenu_O1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_O1.Name = "picMenu_O1"
        Me.picMenu_O1.Size = New System.Drawing.Size(77, 84)
        Me.picMenu_O1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_O1.TabIndex = 111
        Me.picMenu_O1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_O1, "Sección rectangular (solo momentos positivos)")
        '
        'picMenu_O2
        '
        Me.picMenu_O2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_O2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_O2.Image = CType(resources.GetObject("picMenu_O2.Image"), System.Drawing.Image)
        Me.picMenu_O2.Location = New System.Drawing.Point(CON_TOP1, 46)
        Me.picMenu_O2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMenu_O2.Name = "picMenu_O2"
        Me.picMenu_O2.Size = New System.Drawing.Size(86, 86)
        Me.picMenu_O2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMenu_O2.TabIndex = 124
        Me.picMenu_O2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_O2, "Sección circular (solo momentos positivos)")
        '
        'btnQuitar_O
        '
        Me.btnQuitar_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnQuitar_O.Location = New System.Drawing.Point(111, 148)
        Me.btnQuitar_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnQuitar_O.Name = "btnQuitar_O"
        Me.btnQuitar_O.Size = New System.Drawing.Size(105, 24)
        Me.btnQuitar_O.TabIndex = CON_C_RECTANGULAR
        Me.btnQuitar_O.Text = "Quitar último"
        Me.ToolTip1.SetToolTip(Me.btnQuitar_O, "Quitar el último estado o combinación de cargas")
        Me.btnQuitar_O.UseVisualStyleBackColor = False
        '
        'btnAgregar_O
        '
        Me.btnAgregar_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAgregar_O.Location = New System.Drawing.Point(2, 148)
        Me.btnAgregar_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAgregar_O.Name = "btnAgregar_O"
        Me.btnAgregar_O.Size = New System.Drawing.Size(105, 24)
        Me.btnAgregar_O.TabIndex = 9
        Me.btnAgregar_O.Text = "Agregar"
        Me.ToolTip1.SetToolTip(Me.btnAgregar_O, "Agregar un estado o combinación de cargas")
        Me.btnAgregar_O.UseVisualStyleBackColor = False
        '
        'btnBorrar_O
        '
        Me.btnBorrar_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBorrar_O.Location = New System.Drawing.Point(220, 148)
        Me.btnBorrar_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnBorrar_O.Name = "btnBorrar_O"
        Me.btnBorrar_O.Size = New System.Drawing.Size(105, 24)
        Me.btnBorrar_O.TabIndex = CON_C_CIRCULAR
        Me.btnBorrar_O.Text = "Borrar todo"
        Me.ToolTip1.SetToolTip(Me.btnBorrar_O, "Borrar todos los estados o combinaciones de cargas")
        Me.btnBorrar_O.UseVisualStyleBackColor = False
        '
        'lblCuantia_O
        '
        Me.lblCuantia_O.AutoSize = True
        Me.lblCuantia_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCuantia_O.Location = New System.Drawing.Point(CON_P_CIRCULAR, 249)
        Me.lblCuantia_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCuantia_O.Name = "lblCuantia_O"
        Me.lblCuantia_O.Size = New System.Drawing.Size(76, 16)
        Me.lblCuantia_O.TabIndex = 122
        Me.lblCuantia_O.Text = "Cuantía (%)"
        Me.ToolTip1.SetToolTip(Me.lblCuantia_O, "Cuantía (en %)")
        '
        'lblArmadCantidad_O
        '
        Me.lblArmadCantidad_O.AutoSize = True
        Me.lblArmadCantidad_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmadCantidad_O.Location = New System.Drawing.Point(128, 53)
        Me.lblArmadCantidad_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblArmadCantidad_O.Name = "lblArmadCantidad_O"
        Me.lblArmadCantidad_O.Size = New System.Drawing.Size(70, 16)
        Me.lblArmadCantidad_O.TabIndex = 180
        Me.lblArmadCantidad_O.Text = "Cantidad"
        Me.ToolTip1.SetToolTip(Me.lblArmadCantidad_O, "Cantidad total de barras")
        '
        'lblArmadDiametro_O
        '
        Me.lblArmadDiametro_O.AutoSize = True
        Me.lblArmadDiametro_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmadDiametro_O.Location = New System.Drawing.Point(199, 53)
        Me.lblArmadDiametro_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblArmadDiametro_O.Name = "lblArmadDiametro_O"
        Me.lblArmadDiametro_O.Size = New System.Drawing.Size(48, 16)
        Me.lblArmadDiametro_O.TabIndex = 181
        Me.lblArmadDiametro_O.Text = "Diam."
        Me.ToolTip1.SetToolTip(Me.lblArmadDiametro_O, "Diámetro (en mm)")
        '
        'picOK_O
        '
        Me.picOK_O.Image = CType(resources.GetObject("picOK_O.Image"), System.Drawing.Image)
        Me.picOK_O.Location = New System.Drawing.Point(208, 288)
        Me.picOK_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picOK_O.Name = "picOK_O"
        Me.picOK_O.Size = New System.Drawing.Size(54, 54)
        Me.picOK_O.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOK_O.TabIndex = 184
        Me.picOK_O.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picOK_O, "Verifica")
        Me.picOK_O.Visible = False
        '
        'picNotOK_O
        '
        Me.picNotOK_O.Image = CType(resources.GetObject("picNotOK_O.Image"), System.Drawing.Image)
        Me.picNotOK_O.Location = New System.Drawing.Point(208, 289)
        Me.picNotOK_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picNotOK_O.Name = "picNotOK_O"
        Me.picNotOK_O.Size = New System.Drawing.Size(54, 53)
        Me.picNotOK_O.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNotOK_O.TabIndex = 185
        Me.picNotOK_O.TabStop = False
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()
        Call InitializeComponentPart6()
        Call InitializeComponentPart7()

    End Sub

End Class
