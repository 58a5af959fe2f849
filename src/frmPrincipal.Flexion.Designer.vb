Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'picArmaduras_F
        '
        Me.picArmaduras_F.Size = New System.Drawing.Size(223, 277)
        Me.picArmaduras_F.TabIndex = 136
        Me.picArmaduras_F.TabStop = False
        Me.picArmaduras_F.Visible = False
        '
        'pnlDimensionamiento_F
        '
        Me.pnlDimensionamiento_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.pnlDimensionamiento_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDimensionamiento_F.Controls.Add(Me.lblAsBarra)
        Me.pnlDimensionamiento_F.Controls.Add(Me.txtAsBarra)
        Me.pnlDimensionamiento_F.Controls.Add(Me.btnDiagramaInteraccion_F)
        Me.pnlDimensionamiento_F.Controls.Add(Me.txtCuantiaSuperior)
        Me.pnlDimensionamiento_F.Controls.Add(Me.lblCuantiaSuperior)
        Me.pnlDimensionamiento_F.Controls.Add(Me.Label7)
        Me.pnlDimensionamiento_F.Controls.Add(Me.lblAPrimaS)
        Me.pnlDimensionamiento_F.Controls.Add(Me.lblAs)
        Me.pnlDimensionamiento_F.Controls.Add(Me.txtAs)
        Me.pnlDimensionamiento_F.Controls.Add(Me.txtAPrimaS)
        Me.pnlDimensionamiento_F.Controls.Add(Me.lblAsTot)
        Me.pnlDimensionamiento_F.Controls.Add(Me.txtAsTot)
        Me.pnlDimensionamiento_F.Controls.Add(Me.lblAMin)
        Me.pnlDimensionamiento_F.Controls.Add(Me.txtAMin)
        Me.pnlDimensionamiento_F.Controls.Add(Me.lblAMax)
        Me.pnlDimensionamiento_F.Controls.Add(Me.txtAMax)
        Me.pnlDimensionamiento_F.Controls.Add(Me.lblCuantiaInferior)
        Me.pnlDimensionamiento_F.Controls.Add(Me.txtCuantiaInferior)
        Me.pnlDimensionamiento_F.Controls.Add(Me.lblMensaje)
        Me.pnlDimensionamiento_F.Location = New System.Drawing.Point(1, 277)
        Me.pnlDimensionamiento_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlDimensionamiento_F.Name = "pnlDimensionamiento_F"
        Me.pnlDimensionamiento_F.Size = New System.Drawing.Size(194, 362)
        Me.pnlDimensionamiento_F.TabIndex = 184
        Me.pnlDimensionamiento_F.Visible = False
        '
        'lblAsBarra
        '
        Me.lblAsBarra.AutoSize = True
        Me.lblAsBarra.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAsBarra.Location = New System.Drawing.Point(15, 107)
        Me.lblAsBarra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsBarra.Name = "lblAsBarra"
        Me.lblAsBarra.Size = New System.Drawing.Size(101, 16)
        Me.lblAsBarra.TabIndex = 176
        Me.lblAsBarra.Text = "As indiv (cm2) ="
        Me.lblAsBarra.Visible = False
        '
        'txtAsBarra
        '
        Me.txtAsBarra.BackColor = System.Drawing.Color.White
        Me.txtAsBarra.Enabled = False
        Me.txtAsBarra.Location = New System.Drawing.Point(127, 104)
        Me.txtAsBarra.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAsBarra.Name = "txtAsBarra"
        Me.txtAsBarra.Size = New System.Drawing.Size(53, 22)
        Me.txtAsBarra.TabIndex = 177
        Me.txtAsBarra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAsBarra.Visible = False
        '
        'btnDiagramaInteraccion_F
        '
        Me.btnDiagramaInteraccion_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnDiagramaInteraccion_F.ForeColor = System.Drawing.Color.Red
        Me.btnDiagramaInteraccion_F.Location = New System.Drawing.Point(32, 297)
        Me.btnDiagramaInteraccion_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDiagramaInteraccion_F.Name = "btnDiagramaInteraccion_F"
        Me.btnDiagramaInteraccion_F.Size = New System.Drawing.Size(128, 45)
        Me.btnDiagramaInteraccion_F.TabIndex = 22
        Me.btnDiagramaInteraccion_F.Text = "Diagrama de interacción"
        Me.btnDiagramaInteraccion_F.UseVisualStyleBackColor = False
        Me.btnDiagramaInteraccion_F.Visible = False
        '
        'txtCuantiaSuperior
        '
        Me.txtCuantiaSuperior.BackColor = System.Drawing.Color.White
        Me.txtCuantiaSuperior.Enabled = False
        Me.txtCuantiaSuperior.Location = New System.Drawing.Point(127, 258)
        Me.txtCuantiaSuperior.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCuantiaSuperior.Name = "txtCuantiaSuperior"
        Me.txtCuantiaSuperior.Size = New System.Drawing.Size(53, 22)
        Me.txtCuantiaSuperior.TabIndex = 175
        Me.txtCuantiaSuperior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCuantiaSuperior.Visible = False
        '
        'lblCuantiaSuperior
        '
        Me.lblCuantiaSuperior.AutoSize = True
        Me.lblCuantiaSuperior.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCuantiaSuperior.Location = New System.Drawing.Point(15, 261)
        Me.lblCuantiaSuperior.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCuantiaSuperior.Name = "lblCuantiaSuperior"
        Me.lblCuantiaSuperior.Size = New System.Drawing.Size(106, 16)
        Me.lblCuantiaSuperior.TabIndex = 174
        Me.lblCuantiaSuperior.Text = "Cuantía Sup. (%)"
        Me.lblCuantiaSuperior.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(4, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(162, 20)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = "Armaduras de cálculo"
        '
        'lblAPrimaS
        '
        Me.lblAPrimaS.AutoSize = True
        Me.lblAPrimaS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPrimaS.Location = New System.Drawing.Point(15, 129)
        Me.lblAPrimaS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAPrimaS.Name = "lblAPrimaS"
        Me.lblAPrimaS.Size = New System.Drawing.Size(73, 16)
        Me.lblAPrimaS.TabIndex = 99
        Me.lblAPrimaS.Text = "A's (cm2) ="
        Me.lblAPrimaS.Visible = False
        '
        'lblAs
        '
        Me.lblAs.AutoSize = True
        Me.lblAs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAs.Location = New System.Drawing.Point(15, 217)
        Me.lblAs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAs.Name = "lblAs"
        Me.lblAs.Size = New System.Drawing.Size(70, 16)
        Me.lblAs.TabIndex = 97
        Me.lblAs.Text = "As (cm2) ="
        Me.lblAs.Visible = False
        '
        'txtAs
        '
        Me.txtAs.BackColor = System.Drawing.Color.White
        Me.txtAs.Enabled = False
        Me.txtAs.Location = New System.Drawing.Point(127, 214)
        Me.txtAs.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAs.Name = "txtAs"
        Me.txtAs.Size = New System.Drawing.Size(53, 22)
        Me.txtAs.TabIndex = 98
        Me.txtAs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAs.Visible = False
        '
        'txtAPrimaS
        '
        Me.txtAPrimaS.BackColor = System.Drawing.Color.White
        Me.txtAPrimaS.Enabled = False
        Me.txtAPrimaS.Location = New System.Drawing.Point(127, 126)
        Me.txtAPrimaS.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAPrimaS.Name = "txtAPrimaS"
        Me.txtAPrimaS.Size = New System.Drawing.Size(53, 22)
        Me.txtAPrimaS.TabIndex = 100
        Me.txtAPrimaS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAPrimaS.Visible = False
        '
        'lblAsTot
        '
        Me.lblAsTot.AutoSize = True
        Me.lblAsTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAsTot.Location = New System.Drawing.Point(15, 151)
        Me.lblAsTot.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsTot.Name = "lblAsTot"
        Me.lblAsTot.Size = New System.Drawing.Size(77, 16)
        Me.lblAsTot.TabIndex = 116
        Me.lblAsTot.Text = "Atot (cm2) ="
        Me.lblAsTot.Visible = False
        '
        'txtAsTot
        '
        Me.txtAsTot.BackColor = System.Drawing.Color.White
        Me.txtAsTot.Enabled = False
        Me.txtAsTot.Location = New System.Drawing.Point(127, 148)
        Me.txtAsTot.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAsTot.Name = "txtAsTot"
        Me.txtAsTot.Size = New System.Drawing.Size(53, 22)
        Me.txtAsTot.TabIndex = 117
        Me.txtAsTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAsTot.Visible = False
        '
        'lblAMin
        '
        Me.lblAMin.AutoSize = True
        Me.lblAMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAMin.Location = New System.Drawing.Point(15, 173)
        Me.lblAMin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAMin.Name = "lblAMin"
        Me.lblAMin.Size = New System.Drawing.Size(84, 16)
        Me.lblAMin.TabIndex = 118
        Me.lblAMin.Text = "Amin (cm2) ="
        Me.lblAMin.Visible = False
        '
        'txtAMin
        '
        Me.txtAMin.BackColor = System.Drawing.Color.White
        Me.txtAMin.Enabled = False
        Me.txtAMin.Location = New System.Drawing.Point(127, 170)
        Me.txtAMin.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAMin.Name = "txtAMin"
        Me.txtAMin.Size = New System.Drawing.Size(53, 22)
        Me.txtAMin.TabIndex = 119
        Me.txtAMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAMin.Visible = False
        '
        'lblAMax
        '
        Me.lblAMax.AutoSize = True
        Me.lblAMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAMax.Location = New System.Drawing.Point(15, 239)
        Me.lblAMax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAMax.Name = "lblAMax"
        Me.lblAMax.Size = New System.Drawing.Size(87, 16)
        Me.lblAMax.TabIndex = 120
        Me.lblAMax.Text = "Amax (cm2) ="
        Me.lblAMax.Visible = False
        '
        'txtAMax
        '
        Me.txtAMax.BackColor = System.Drawing.Color.White
        Me.txtAMax.Enabled = False
        Me.txtAMax.Location = New System.Drawing.Point(127, 236)
        Me.txtAMax.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAMax.Name = "txtAMax"
        Me.txtAMax.Size = New System.Drawing.Size(53, 22)
        Me.txtAMax.TabIndex = 121
        Me.txtAMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAMax.Visible = False
        '
        'lblCuantiaInferior
        '
        Me.lblCuantiaInferior.AutoSize = True
        Me.lblCuantiaInferior.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCuantiaInferior.Location = New System.Drawing.Point(15, 197)
        Me.lblCuantiaInferior.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCuantiaInferior.Name = "lblCuantiaInferior"
        Me.lblCuantiaInferior.Size = New System.Drawing.Size(95, 16)
        Me.lblCuantiaInferior.TabIndex = 122
        Me.lblCuantiaInferior.Text = "Cuantía Inf. (%)"
        Me.lblCuantiaInferior.Visible = False
        '
        'txtCuantiaInferior
        '
        Me.txtCuantiaInferior.BackColor = System.Drawing.Color.White
        Me.txtCuantiaInferior.Enabled = False
        Me.txtCuantiaInferior.Location = New System.Drawing.Point(127, 192)
        Me.txtCuantiaInferior.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCuantiaInferior.Name = "txtCuantiaInferior"
        Me.txtCuantiaInferior.Size = New System.Drawing.Size(53, 22)
        Me.txtCuantiaInferior.TabIndex = 123
        Me.txtCuantiaInferior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCuantiaInferior.Visible = False
        '
        'lblMensaje
        '
        Me.lblMensaje.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMensaje.ForeColor = System.Drawing.Color.Blue
        Me.lblMensaje.Location = New System.Drawing.Point(7, 22)
        Me.lblMensaje.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(181, 81)
        Me.lblMensaje.TabIndex = 101
        Me.lblMensaje.Text = "Mensaje"
        Me.lblMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDimensiones_F
        '
        Me.pnlDimensiones_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlDimensiones_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDimensiones_F.Controls.Add(Me.lblBarrasCircular_F)
        Me.pnlDimensiones_F.Controls.Add(Me.txtBarrasCircular_F)
        Me.pnlDimensiones_F.Controls.Add(Me.pnlColumnaViga_F)
        Me.pnlDimensiones_F.Controls.Add(Me.lblDPrimaS_F)
        Me.pnlDimensiones_F.Controls.Add(Me.lblBw_F)
        Me.pnlDimensiones_F.Controls.Add(Me.txtBw_F)
        Me.pnlDimensiones_F.Controls.Add(Me.lblH_F)
        Me.pnlDimensiones_F.Controls.Add(Me.txtH_F)
        Me.pnlDimensiones_F.Controls.Add(Me.txtDPrimaS_F)
        Me.pnlDimensiones_F.Controls.Add(Me.lblHf_F)
        Me.pnlDimensiones_F.Controls.Add(Me.txtHf_F)
        Me.pnlDimensiones_F.Controls.Add(Me.lblB_F)
        Me.pnlDimensiones_F.Controls.Add(Me.txtB_F)
        Me.pnlDimensiones_F.Controls.Add(Me.lblDPrima_F)
        Me.pnlDimensiones_F.Controls.Add(Me.txtDPrima_F)
        Me.pnlDimensiones_F.Controls.Add(Me.chkLosaEstructural_F)
        Me.pnlDimensiones_F.Controls.Add(Me.lblGeometria)
        Me.pnlDimensiones_F.Controls.Add(Me.radZunchos_F)
        Me.pnlDimensiones_F.Controls.Add(Me.radEstribosCerrados_F)
        Me.pnlDimensiones_F.Location = New System.Drawing.Point(188, 14)
        Me.pnlDimensiones_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlDimensiones_F.Name = "pnlDimensiones_F"
        Me.pnlDimensiones_F.Size = New System.Drawing.Size(177, 261)
        Me.pnlDimensiones_F.TabIndex = 131
        Me.pnlDimensiones_F.Visible = False
        '
        'lblBarrasCircular_F
        '
        Me.lblBarrasCircular_F.AutoSize = True
        Me.lblBarrasCircular_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBarrasCircular_F.Location = New System.Drawing.Point(16, 172)
        Me.lblBarrasCircular_F.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBarrasCircular_F.Name = "lblBarrasCircular_F"
        Me.lblBarrasCircular_F.Size = New System.Drawing.Size(71, 16)
        Me.lblBarrasCircular_F.TabIndex = 115
        Me.lblBarrasCircular_F.Text = "N° barras="
        Me.lblBarrasCircular_F.Visible = False
        '
        'txtBarrasCircular_F
        '
        Me.txtBarrasCircular_F.Location = New System.Drawing.Point(93, 167)
        Me.txtBarrasCircular_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBarrasCircular_F.Name = "txtBarrasCircular_F"
        Me.txtBarrasCircular_F.Size = New System.Drawing.Size(51, 22)
        Me.txtBarrasCircular_F.TabIndex = 114
        Me.txtBarrasCircular_F.Text = "6"
        Me.txtBarrasCircular_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBarrasCircular_F.Visible = False
        '
        'pnlColumnaViga_F
        '
        Me.pnlColumnaViga_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlColumnaViga_F.Controls.Add(Me.radViga_F)
        Me.pnlColumnaViga_F.Controls.Add(Me.radColumna_F)
        Me.pnlColumnaViga_F.Location = New System.Drawing.Point(3, 233)
        Me.pnlColumnaViga_F.Name = "pnlColumnaViga_F"
        Me.pnlColumnaViga_F.Size = New System.Drawing.Size(169, 49)
        Me.pnlColumnaViga_F.TabIndex = 113
        '
        'radViga_F
        '
        Me.radViga_F.AutoSize = True
        Me.radViga_F.Location = New System.Drawing.Point(6, 23)
        Me.radViga_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radViga_F.Name = "radViga_F"
        Me.radViga_F.Size = New System.Drawing.Size(128, 20)
        Me.radViga_F.TabIndex = 9
        Me.radViga_F.Text = "Tratar como viga"
        Me.radViga_F.UseVisualStyleBackColor = True
        '
        'radColumna_F
        '
        Me.radColumna_F.AutoSize = True
        Me.radColumna_F.Location = New System.Drawing.Point(6, 4)
        Me.radColumna_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radColumna_F.Name = "radColumna_F"
        Me.radColumna_F.Size = New System.Drawing.Size(153, 20)
        Me.radColumna_F.TabIndex = 8
        Me.radColumna_F.Text = "Tratar como columna"
        Me.radColumna_F.UseVisualStyleBackColor = True
        '
        'lblDPrimaS_F
        '
        Me.lblDPrimaS_F.AutoSize = True
        Me.lblDPrimaS_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDPrimaS_F.Location = New System.Drawing.Point(16, 28)
        Me.lblDPrimaS_F.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDPrimaS_F.Name = "lblDPrimaS_F"
        Me.lblDPrimaS_F.Size = New System.Drawing.Size(58, 16)
        Me.lblDPrimaS_F.TabIndex = 16
        Me.lblDPrimaS_F.Text = "d's (m) ="
        Me.lblDPrimaS_F.Visible = False
        '
        'lblBw_F
        '
        Me.lblBw_F.AutoSize = True
        Me.lblBw_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBw_F.Location = New System.Drawing.Point(16, 79)
        Me.lblBw_F.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBw_F.Name = "lblBw_F"
        Me.lblBw_F.Size = New System.Drawing.Size(57, 16)
        Me.lblBw_F.TabIndex = 2
        Me.lblBw_F.Text = "bw (m) ="
        Me.lblBw_F.Visible = False
        '
        'txtBw_F
        '
        Me.txtBw_F.Location = New System.Drawing.Point(93, 76)
        Me.txtBw_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBw_F.Name = "txtBw_F"
        Me.txtBw_F.Size = New System.Drawing.Size(52, 22)
        Me.txtBw_F.TabIndex = 2
        Me.txtBw_F.Text = "0.20"
        Me.txtBw_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBw_F.Visible = False
        '
        'lblH_F
        '
        Me.lblH_F.AutoSize = True
        Me.lblH_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblH_F.Location = New System.Drawing.Point(16, 104)
        Me.lblH_F.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblH_F.Name = "lblH_F"
        Me.lblH_F.Size = New System.Drawing.Size(47, 16)
        Me.lblH_F.TabIndex = 6
        Me.lblH_F.Text = "h (m) ="
        Me.lblH_F.Visible = False
        '
        'txtH_F
        '
        Me.txtH_F.Location = New System.Drawing.Point(93, 102)
        Me.txtH_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtH_F.Name = "txtH_F"
        Me.txtH_F.Size = New System.Drawing.Size(52, 22)
        Me.txtH_F.TabIndex = 3
        Me.txtH_F.Text = "0.50"
        Me.txtH_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtH_F.Visible = False
        '
        'txtDPrimaS_F
        '
        Me.txtDPrimaS_F.Location = New System.Drawing.Point(93, 25)
        Me.txtDPrimaS_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDPrimaS_F.Name = "txtDPrimaS_F"
        Me.txtDPrimaS_F.Size = New System.Drawing.Size(52, 22)
        Me.txtDPrimaS_F.TabIndex = 0
        Me.txtDPrimaS_F.Text = "0.04"
        Me.txtDPrimaS_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDPrimaS_F.Visible = False
        '
        'lblHf_F
        '
        Me.lblHf_F.AutoSize = True
        Me.lblHf_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHf_F.Location = New System.Drawing.Point(16, 156)
        Me.lblHf_F.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHf_F.Name = "lblHf_F"
        Me.lblHf_F.Size = New System.Drawing.Size(47, 16)
        Me.lblHf_F.TabIndex = 23
        Me.lblHf_F.Text = "hf (m)="
        Me.lblHf_F.Visible = False
        '
        'txtHf_F
        '
        Me.txtHf_F.Location = New System.Drawing.Point(93, 153)
        Me.txtHf_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtHf_F.Name = "txtHf_F"
        Me.txtHf_F.Size = New System.Drawing.Size(51, 22)
        Me.txtHf_F.TabIndex = 5
        Me.txtHf_F.Text = "0.12"
        Me.txtHf_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHf_F.Visible = False
        '
        'lblB_F
        '
        Me.lblB_F.AutoSize = True
        Me.lblB_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB_F.Location = New System.Drawing.Point(16, 130)
        Me.lblB_F.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblB_F.Name = "lblB_F"
        Me.lblB_F.Size = New System.Drawing.Size(45, 16)
        Me.lblB_F.TabIndex = 14
        Me.lblB_F.Text = "b (m)="
        Me.lblB_F.Visible = False
        '
        'txtB_F
        '
        Me.txtB_F.Location = New System.Drawing.Point(93, 128)
        Me.txtB_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtB_F.Name = "txtB_F"
        Me.txtB_F.Size = New System.Drawing.Size(52, 22)
        Me.txtB_F.TabIndex = 4
        Me.txtB_F.Text = "0.60"
        Me.txtB_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtB_F.Visible = False
        '
        'lblDPrima_F
        '
        Me.lblDPrima_F.AutoSize = True
        Me.lblDPrima_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDPrima_F.Location = New System.Drawing.Point(16, 53)
        Me.lblDPrima_F.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDPrima_F.Name = "lblDPrima_F"
        Me.lblDPrima_F.Size = New System.Drawing.Size(51, 16)
        Me.lblDPrima_F.TabIndex = 37
        Me.lblDPrima_F.Text = "d' (m) ="
        Me.lblDPrima_F.Visible = False
        '
        'txtDPrima_F
        '
        Me.txtDPrima_F.Location = New System.Drawing.Point(93, 51)
        Me.txtDPrima_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDPrima_F.Name = "txtDPrima_F"
        Me.txtDPrima_F.Size = New System.Drawing.Size(52, 22)
        Me.txtDPrima_F.TabIndex = 1
        Me.txtDPrima_F.Text = "0.04"
        Me.txtDPrima_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDPrima_F.Visible = False
        '
        'chkLosaEstructural_F
        '
        Me.chkLosaEstructural_F.AutoSize = True
        Me.chkLosaEstructural_F.Location = New System.Drawing.Point(19, 186)
        Me.chkLosaEstructural_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkLosaEstructural_F.Name = "chkLosaEstructural_F"
        Me.chkLosaEstructural_F.Size = New System.Drawing.Size(122, 20)
        Me.chkLosaEstructural_F.TabIndex = 23
        Me.chkLosaEstructural_F.Text = "Losa Estructural"
        Me.chkLosaEstructural_F.UseVisualStyleBackColor = True
        Me.chkLosaEstructural_F.Visible = False
        '
        'lblGeometria
        '
        Me.lblGeometria.AutoSize = True
        Me.lblGeometria.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeometria.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeometria.ForeColor = System.Drawing.Color.Red
        Me.lblGeometria.Location = New System.Drawing.Point(38, 4)
        Me.lblGeometria.Name = "lblGeometria"
        Me.lblGeometria.Size = New System.Drawing.Size(84, 20)
        Me.lblGeometria.TabIndex = 110
        Me.lblGeometria.Text = "Geometría"
        '
        'radZunchos_F
        '
        Me.radZunchos_F.AutoSize = True
        Me.radZunchos_F.Location = New System.Drawing.Point(17, 211)
        Me.radZunchos_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radZunchos_F.Name = "radZunchos_F"
        Me.radZunchos_F.Size = New System.Drawing.Size(77, 20)
        Me.radZunchos_F.TabIndex = 7
        Me.radZunchos_F.Text = "Zunchos"
        Me.radZunchos_F.UseVisualStyleBackColor = True
        '
        'radEstribosCerrados_F
        '
        Me.radEstribosCerrados_F.AutoSize = True
        Me.radEstribosCerrados_F.Checked = True
        Me.radEstribosCerrados_F.Location = New System.Drawing.Point(17, 193)
        Me.radEstribosCerrados_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radEstribosCerrados_F.Name = "radEstribosCerrados_F"
        Me.radEstribosCerrados_F.Size = New System.Drawing.Size(132, 20)
        Me.radEstribosCerrados_F.TabIndex = 6
        Me.radEstribosCerrados_F.TabStop = True
        Me.radEstribosCerrados_F.Text = "Estribos cerrados"
        Me.radEstribosCerrados_F.UseVisualStyleBackColor = True
        '
        'pnlMateriales_F
        '
        Me.pnlMateriales_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlMateriales_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMateriales_F.Controls.Add(Me.lblFy_F)
        Me.pnlMateriales_F.Controls.Add(Me.lblFc_F)
        Me.pnlMateriales_F.Controls.Add(Me.lblMateriales_F)
        Me.pnlMateriales_F.Location = New System.Drawing.Point(198, 300)
        Me.pnlMateriales_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlMateriales_F.Name = "pnlMateriales_F"
        Me.pnlMateriales_F.Size = New System.Drawing.Size(173, 123)
        Me.pnlMateriales_F.TabIndex = 189
        Me.pnlMateriales_F.Visible = False
        '
        'lblFy_F
        '
        Me.lblFy_F.AutoSize = True
        Me.lblFy_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFy_F.Location = New System.Drawing.Point(30, 81)
        Me.lblFy_F.Name = "lblFy_F"
        Me.lblFy_F.Size = New System.Drawing.Size(96, 20)
        Me.lblFy_F.TabIndex = 194
        Me.lblFy_F.Text = "f'c = 30 MPa"
        '
        'lblFc_F
        '
        Me.lblFc_F.AutoSize = True
        Me.lblFc_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFc_F.Location = New System.Drawing.Point(30, 52)
        Me.lblFc_F.Name = "lblFc_F"
        Me.lblFc_F.Size = New System.Drawing.Size(101, 20)
        Me.lblFc_F.TabIndex = 193
        Me.lblFc_F.Text = "fy = 420 MPa"
        '
        'lblMateriales_F
        '
        Me.lblMateriales_F.AutoSize = True
        Me.lblMateriales_F.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMateriales_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMateriales_F.ForeColor = System.Drawing.Color.Red
        Me.lblMateriales_F.Location = New System.Drawing.Point(44, 4)
        Me.lblMateriales_F.Name = "lblMateriales_F"
        Me.lblMateriales_F.Size = New System.Drawing.Size(82, 20)
        Me.lblMateriales_F.TabIndex = 126
        Me.lblMateriales_F.Text = "Materiales"
        '
        'pnlEsfuerzos_F
        '
        Me.pnlEsfuerzos_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlEsfuerzos_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEsfuerzos_F.Controls.Add(Me.lblPegar_F)
        Me.pnlEsfuerzos_F.Controls.Add(Me.dgvEsfuerzos_F)
        Me.pnlEsfuerzos_F.Controls.Add(Me.lblEsfuerzos_F)
        Me.pnlEsfuerzos_F.Controls.Add(Me.btnQuitar_F)
        Me.pnlEsfuerzos_F.Controls.Add(Me.btnAgregar_F)
        Me.pnlEsfuerzos_F.Controls.Add(Me.btnBorrar_F)
        Me.pnlEsfuerzos_F.Controls.Add(Me.lblInfo2_F)
        Me.pnlEsfuerzos_F.Location = New System.Drawing.Point(625, 14)
        Me.pnlEsfuerzos_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlEsfuerzos_F.Name = "pnlEsfuerzos_F"
        Me.pnlEsfuerzos_F.Size = New System.Drawing.Size(328, 226)
        Me.pnlEsfuerzos_F.TabIndex = 130
        Me.pnlEsfuerzos_F.Visible = False
        '
        'lblPegar_F
        '
        Me.lblPegar_F.BackColor = System.Drawing.Color.White
        Me.lblPegar_F.ForeColor = System.Drawing.Color.Blue
        Me.lblPegar_F.Location = New System.Drawing.Point(44, 79)
        Me.lblPegar_F.Name = "lblPegar_F"
        Me.lblPegar_F.Size = New System.Drawing.Size(234, 42)
        Me.lblPegar_F.TabIndex = 116
        Me.lblPegar_F.Text = "Ctrl+V: pega desde planilla de cálculo"
        Me.lblPegar_F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvEsfuerzos_F
        '
        Me.dgvEsfuerzos_F.AllowUserToAddRows = False
        Me.dgvEsfuerzos_F.AllowUserToDeleteRows = False
        Me.dgvEsfuerzos_F.AllowUserToResizeColumns = False
        Me.dgvEsfuerzos_F.AllowUserToResizeRows = False
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEsfuerzos_F.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvEsfuerzos_F.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEsfuerzos_F.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvEsfuerzos_F_Est, Me.dgvEsfuerzos_F_Pu, Me.dgvEsfuerzos_F_Mu, Me.dgvEsfuerzos_F_Ast})
        Me.dgvEsfuerzos_F.Location = New System.Drawing.Point(8, 22)
        Me.dgvEsfuerzos_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvEsfuerzos_F.Name = "dgvEsfuerzos_F"
        Me.dgvEsfuerzos_F.RowHeadersVisible = False
        Me.dgvEsfuerzos_F.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEsfuerzos_F.Size = New System.Drawing.Size(312, 152)
        Me.dgvEsfuerzos_F.TabIndex = 17
        '
        'dgvEsfuerzos_F_Est
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_F_Est.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgvEsfuerzos_F_Est.Frozen = True
        Me.dgvEsfuerzos_F_Est.HeaderText = "Est."
        Me.dgvEsfuerzos_F_Est.Name = "dgvEsfuerzos_F_Est"
        Me.dgvEsfuerzos_F_Est.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEsfuerzos_F_Est.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_F_Est.ToolTipText = "Número de estado o combinación de cargas"
        Me.dgvEsfuerzos_F_Est.Width = 45
        '
        'dgvEsfuerzos_F_Pu
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_F_Pu.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgvEsfuerzos_F_Pu.HeaderText = "Pu (kN)"
        Me.dgvEsfuerzos_F_Pu.Name = "dgvEsfuerzos_F_Pu"
        Me.dgvEsfuerzos_F_Pu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_F_Pu.ToolTipText = "Esfuerzo axial mayorado (compresión es positivo)"
        Me.dgvEsfuerzos_F_Pu.Width = 80
        '
        'dgvEsfuerzos_F_Mu
        '
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_F_Mu.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgvEsfuerzos_F_Mu.HeaderText = "Mu (kNm)"
        Me.dgvEsfuerzos_F_Mu.Name = "dgvEsfuerzos_F_Mu"
        Me.dgvEsfuerzos_F_Mu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_F_Mu.ToolTipText = "Momento flexor mayorado (se toma siempre positivo: compresión en el borde superio" & _
    "r)"
        Me.dgvEsfuerzos_F_Mu.Width = 80
        '
        'dgvEsfuerzos_F_Ast
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_F_Ast.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgvEsfuerzos_F_Ast.HeaderText = "Ast (cm2)"
        Me.dgvEsfuerzos_F_Ast.MinimumWidth = 80
        Me.dgvEsfuerzos_F_Ast.Name = "dgvEsfuerzos_F_Ast"
        Me.dgvEsfuerzos_F_Ast.ReadOnly = True
        Me.dgvEsfuerzos_F_Ast.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_F_Ast.ToolTipText = "Armadura total necesaria en cm2"
        Me.dgvEsfuerzos_F_Ast.Visible = False
        Me.dgvEsfuerzos_F_Ast.Width = 80
        '
        'lblEsfuerzos_F
        '
        Me.lblEsfuerzos_F.AutoSize = True
        Me.lblEsfuerzos_F.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsfuerzos_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsfuerzos_F.ForeColor = System.Drawing.Color.Red
        Me.lblEsfuerzos_F.Location = New System.Drawing.Point(73, 4)
        Me.lblEsfuerzos_F.Name = "lblEsfuerzos_F"
        Me.lblEsfuerzos_F.Size = New System.Drawing.Size(163, 20)
        Me.lblEsfuerzos_F.TabIndex = 109
        Me.lblEsfuerzos_F.Text = "Esfuerzos mayorados"
        '
        'btnCalcular_F
        '
        Me.btnCalcular_F.BackColor = System.Drawing.Color.Silver
        Me.btnCalcular_F.ForeColor = System.Drawing.Color.Red
        Me.btnCalcular_F.Location = New System.Drawing.Point(811, 245)
        Me.btnCalcular_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCalcular_F.Name = "btnCalcular_F"
        Me.btnCalcular_F.Size = New System.Drawing.Size(142, 27)
        Me.btnCalcular_F.TabIndex = 21
        Me.btnCalcular_F.Text = "Calcular"
        Me.btnCalcular_F.UseVisualStyleBackColor = False
        Me.btnCalcular_F.Visible = False
        '
        'picDeformaciones_F
        '
        Me.picDeformaciones_F.BackColor = System.Drawing.Color.White
        Me.picDeformaciones_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picDeformaciones_F.Location = New System.Drawing.Point(202, 278)
        Me.picDeformaciones_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picDeformaciones_F.Name = "picDeformaciones_F"
        Me.picDeformaciones_F.Size = New System.Drawing.Size(257, 361)
        Me.picDeformaciones_F.TabIndex = 186
        Me.picDeformaciones_F.TabStop = False
        Me.picDeformaciones_F.Visible = False
        '
        'pnlCircular_Armaduras_F
        '
        Me.pnlCircular_Armaduras_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlCircular_Armaduras_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCircular_Armaduras_F.Controls.Add(Me.lblCircularEsquema)
        Me.pnlCircular_Armaduras_F.Controls.Add(Me.optCircularArmado2)
        Me.pnlCircular_Armaduras_F.Controls.Add(Me.optCircularArmado1)
        Me.pnlCircular_Armaduras_F.Location = New System.Drawing.Point(198, 448)
        Me.pnlCircular_Armaduras_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlCircular_Armaduras_F.Name = "pnlCircular_Armaduras_F"
        Me.pnlCircular_Armaduras_F.Size = New System.Drawing.Size(232, 53)
        Me.pnlCircular_Armaduras_F.TabIndex = 195
        Me.pnlCircular_Armaduras_F.Visible = False
        '
        'lblCircularEsquema
        '
        Me.lblCircularEsquema.AutoSize = True
        Me.lblCircularEsquema.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCircularEsquema.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCircularEsquema.ForeColor = System.Drawing.Color.Red
        Me.lblCircularEsquema.Location = New System.Drawing.Point(40, 1)
        Me.lblCircularEsquema.Name = "lblCircularEsquema"
        Me.lblCircularEsquema.Size = New System.Drawing.Size(157, 20)
        Me.lblCircularEsquema.TabIndex = 111
        Me.lblCircularEsquema.Text = "Esquema de armado"
        '
        'optCircularArmado2
        '
        Me.optCircularArmado2.AutoSize = True
        Me.optCircularArmado2.Location = New System.Drawing.Point(113, 23)
        Me.optCircularArmado2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.optCircularArmado2.Name = "optCircularArmado2"
        Me.optCircularArmado2.Size = New System.Drawing.Size(94, 20)
        Me.optCircularArmado2.TabIndex = 9
        Me.optCircularArmado2.Text = "Esquema 2"
        Me.optCircularArmado2.UseVisualStyleBackColor = True
        '
        'optCircularArmado1
        '
        Me.optCircularArmado1.AutoSize = True
        Me.optCircularArmado1.Checked = True
        Me.optCircularArmado1.Location = New System.Drawing.Point(17, 23)
        Me.optCircularArmado1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.optCircularArmado1.Name = "optCircularArmado1"
        Me.optCircularArmado1.Size = New System.Drawing.Size(94, 20)
        Me.optCircularArmado1.TabIndex = 8
        Me.optCircularArmado1.TabStop = True
        Me.optCircularArmado1.Text = "Esquema 1"
        Me.optCircularArmado1.UseVisualStyleBackColor = True
        '
        'picSeccion5_F
        '
        Me.picSeccion5_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion5_F.Location = New System.Drawing.Point(379, 23)
        Me.picSeccion5_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picSeccion5_F.Name = "picSeccion5_F"
        Me.picSeccion5_F.Size = New System.Drawing.Size(232, 203)
        Me.picSeccion5_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion5_F.TabIndex = 125
        Me.picSeccion5_F.TabStop = False
        Me.picSeccion5_F.Visible = False
        '
        'picSeccion3_F
        '
        Me.picSeccion3_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion3_F.Image = CType(resources.GetObject("picSeccion3_F.Image"), System.Drawing.Image)
        Me.picSeccion3_F.Location = New System.Drawing.Point(419, 32)
        Me.picSeccion3_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion3_F.Name = "picSeccion3_F"
        Me.picSeccion3_F.Size = New System.Drawing.Size(139, 171)
        Me.picSeccion3_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion3_F.TabIndex = 112
        Me.picSeccion3_F.TabStop = False
        Me.picSeccion3_F.Visible = False
        '
        'picSeccion1A_F
        '
        Me.picSeccion1A_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion1A_F.Image = CType(resources.GetObject("picSeccion1A_F.Image"), System.Drawing.Image)
        Me.picSeccion1A_F.Location = New System.Drawing.Point(406, 33)
        Me.picSeccion1A_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion1A_F.Name = "picSeccion1A_F"
        Me.picSeccion1A_F.Size = New System.Drawing.Size(165, 169)
        Me.picSeccion1A_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion1A_F.TabIndex = 106
        Me.picSeccion1A_F.TabStop = False
        Me.picSeccion1A_F.Visible = False
        '
        'picSeccion4_F
        '
        Me.picSeccion4_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion4_F.Image = CType(resources.GetObject("picSeccion4_F.Image"), System.Drawing.Image)
        Me.picSeccion4_F.Location = New System.Drawing.Point(419, 32)
        Me.picSeccion4_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion4_F.Name = "picSeccion4_F"
        Me.picSeccion4_F.Size = New System.Drawing.Size(139, 171)
        Me.picSeccion4_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion4_F.TabIndex = 185
        Me.picSeccion4_F.TabStop = False
        Me.picSeccion4_F.Visible = False
        '
        'pnlArmaduraSeccion_F
        '
        Me.pnlArmaduraSeccion_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.pnlArmaduraSeccion_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.btnVerificar_F)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.lblSeccionEfectiva)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.lblMensajeArmadurasF)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.txtSeccionEfectivaInferior)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.lblTotalBarras)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.txtTotalBarrasInferior)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.lblCuantiasEfectivas)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.txtCuantiaInferiorEfectiva)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.txtRecubrimientoEfectivoInferior)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.txtRecubrimientoEfectivoSuperior)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.txtCuantiaSuperiorEfectiva)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.txtTotalBarrasSuperior)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.txtSeccionEfectivaSuperior)
        Me.pnlArmaduraSeccion_F.Controls.Add(Me.lblRecubrimientoEfectivo)
        Me.pnlArmaduraSeccion_F.Location = New System.Drawing.Point(466, 448)
        Me.pnlArmaduraSeccion_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlArmaduraSeccion_F.Name = "pnlArmaduraSeccion_F"
        Me.pnlArmaduraSeccion_F.Size = New System.Drawing.Size(255, 191)
        Me.pnlArmaduraSeccion_F.TabIndex = 183
        Me.pnlArmaduraSeccion_F.Visible = False
        '
        'btnVerificar_F
        '
        Me.btnVerificar_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnVerificar_F.ForeColor = System.Drawing.Color.Red
        Me.btnVerificar_F.Location = New System.Drawing.Point(68, 153)
        Me.btnVerificar_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnVerificar_F.Name = "btnVerificar_F"
        Me.btnVerificar_F.Size = New System.Drawing.Size(128, 24)
        Me.btnVerificar_F.TabIndex = 27
        Me.btnVerificar_F.Text = "Verificar sección"
        Me.btnVerificar_F.UseVisualStyleBackColor = False
        '
        'lblSeccionEfectiva
        '
        Me.lblSeccionEfectiva.AutoSize = True
        Me.lblSeccionEfectiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeccionEfectiva.Location = New System.Drawing.Point(2, 11)
        Me.lblSeccionEfectiva.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSeccionEfectiva.Name = "lblSeccionEfectiva"
        Me.lblSeccionEfectiva.Size = New System.Drawing.Size(153, 16)
        Me.lblSeccionEfectiva.TabIndex = 143
        Me.lblSeccionEfectiva.Text = "Sección efectiva (cm2) ="
        Me.lblSeccionEfectiva.Visible = False
        '
        'lblMensajeArmadurasF
        '
        Me.lblMensajeArmadurasF.ForeColor = System.Drawing.Color.Blue
        Me.lblMensajeArmadurasF.Location = New System.Drawing.Point(7, 100)
        Me.lblMensajeArmadurasF.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMensajeArmadurasF.Name = "lblMensajeArmadurasF"
        Me.lblMensajeArmadurasF.Size = New System.Drawing.Size(242, 40)
        Me.lblMensajeArmadurasF.TabIndex = 164
        Me.lblMensajeArmadurasF.Text = "Mensaje Armaduras"
        '
        'txtSeccionEfectivaInferior
        '
        Me.txtSeccionEfectivaInferior.BackColor = System.Drawing.Color.White
        Me.txtSeccionEfectivaInferior.Enabled = False
        Me.txtSeccionEfectivaInferior.Location = New System.Drawing.Point(154, 8)
        Me.txtSeccionEfectivaInferior.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtSeccionEfectivaInferior.Name = "txtSeccionEfectivaInferior"
        Me.txtSeccionEfectivaInferior.Size = New System.Drawing.Size(47, 22)
        Me.txtSeccionEfectivaInferior.TabIndex = 144
        Me.txtSeccionEfectivaInferior.Text = "1"
        Me.txtSeccionEfectivaInferior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSeccionEfectivaInferior.Visible = False
        '
        'lblTotalBarras
        '
        Me.lblTotalBarras.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalBarras.Location = New System.Drawing.Point(2, 33)
        Me.lblTotalBarras.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotalBarras.Name = "lblTotalBarras"
        Me.lblTotalBarras.Size = New System.Drawing.Size(152, 19)
        Me.lblTotalBarras.TabIndex = 145
        Me.lblTotalBarras.Text = "Número total de barras ="
        Me.lblTotalBarras.Visible = False
        '
        'txtTotalBarrasInferior
        '
        Me.txtTotalBarrasInferior.BackColor = System.Drawing.Color.White
        Me.txtTotalBarrasInferior.Enabled = False
        Me.txtTotalBarrasInferior.Location = New System.Drawing.Point(154, 30)
        Me.txtTotalBarrasInferior.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTotalBarrasInferior.Name = "txtTotalBarrasInferior"
        Me.txtTotalBarrasInferior.Size = New System.Drawing.Size(47, 22)
        Me.txtTotalBarrasInferior.TabIndex = 146
        Me.txtTotalBarrasInferior.Text = "2"
        Me.txtTotalBarrasInferior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalBarrasInferior.Visible = False
        '
        'lblCuantiasEfectivas
        '
        Me.lblCuantiasEfectivas.AutoSize = True
        Me.lblCuantiasEfectivas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCuantiasEfectivas.Location = New System.Drawing.Point(2, 77)
        Me.lblCuantiasEfectivas.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCuantiasEfectivas.Name = "lblCuantiasEfectivas"
        Me.lblCuantiasEfectivas.Size = New System.Drawing.Size(127, 16)
        Me.lblCuantiasEfectivas.TabIndex = 147
        Me.lblCuantiasEfectivas.Text = "Cuantías efectivas ="
        Me.lblCuantiasEfectivas.Visible = False
        '
        'txtCuantiaInferiorEfectiva
        '
        Me.txtCuantiaInferiorEfectiva.BackColor = System.Drawing.Color.White
        Me.txtCuantiaInferiorEfectiva.Enabled = False
        Me.txtCuantiaInferiorEfectiva.Location = New System.Drawing.Point(154, 74)
        Me.txtCuantiaInferiorEfectiva.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCuantiaInferiorEfectiva.Name = "txtCuantiaInferiorEfectiva"
        Me.txtCuantiaInferiorEfectiva.Size = New System.Drawing.Size(47, 22)
        Me.txtCuantiaInferiorEfectiva.TabIndex = 148
        Me.txtCuantiaInferiorEfectiva.Text = "3"
        Me.txtCuantiaInferiorEfectiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCuantiaInferiorEfectiva.Visible = False
        '
        'txtRecubrimientoEfectivoInferior
        '
        Me.txtRecubrimientoEfectivoInferior.BackColor = System.Drawing.Color.White
        Me.txtRecubrimientoEfectivoInferior.Enabled = False
        Me.txtRecubrimientoEfectivoInferior.Location = New System.Drawing.Point(154, 52)
        Me.txtRecubrimientoEfectivoInferior.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtRecubrimientoEfectivoInferior.Name = "txtRecubrimientoEfectivoInferior"
        Me.txtRecubrimientoEfectivoInferior.Size = New System.Drawing.Size(47, 22)
        Me.txtRecubrimientoEfectivoInferior.TabIndex = 150
        Me.txtRecubrimientoEfectivoInferior.Text = "4"
        Me.txtRecubrimientoEfectivoInferior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRecubrimientoEfectivoInferior.Visible = False
        '
        'txtRecubrimientoEfectivoSuperior
        '
        Me.txtRecubrimientoEfectivoSuperior.BackColor = System.Drawing.Color.White
        Me.txtRecubrimientoEfectivoSuperior.Enabled = False
        Me.txtRecubrimientoEfectivoSuperior.Location = New System.Drawing.Point(206, 52)
        Me.txtRecubrimientoEfectivoSuperior.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtRecubrimientoEfectivoSuperior.Name = "txtRecubrimientoEfectivoSuperior"
        Me.txtRecubrimientoEfectivoSuperior.Size = New System.Drawing.Size(43, 22)
        Me.txtRecubrimientoEfectivoSuperior.TabIndex = 157
        Me.txtRecubrimientoEfectivoSuperior.Text = "8"
        Me.txtRecubrimientoEfectivoSuperior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRecubrimientoEfectivoSuperior.Visible = False
        '
        'txtCuantiaSuperiorEfectiva
        '
        Me.txtCuantiaSuperiorEfectiva.BackColor = System.Drawing.Color.White
        Me.txtCuantiaSuperiorEfectiva.Enabled = False
        Me.txtCuantiaSuperiorEfectiva.Location = New System.Drawing.Point(206, 74)
        Me.txtCuantiaSuperiorEfectiva.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCuantiaSuperiorEfectiva.Name = "txtCuantiaSuperiorEfectiva"
        Me.txtCuantiaSuperiorEfectiva.Size = New System.Drawing.Size(43, 22)
        Me.txtCuantiaSuperiorEfectiva.TabIndex = 156
        Me.txtCuantiaSuperiorEfectiva.Text = "7"
        Me.txtCuantiaSuperiorEfectiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCuantiaSuperiorEfectiva.Visible = False
        '
        'txtTotalBarrasSuperior
        '
        Me.txtTotalBarrasSuperior.BackColor = System.Drawing.Color.White
        Me.txtTotalBarrasSuperior.Enabled = False
        Me.txtTotalBarrasSuperior.Location = New System.Drawing.Point(206, 30)
        Me.txtTotalBarrasSuperior.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTotalBarrasSuperior.Name = "txtTotalBarrasSuperior"
        Me.txtTotalBarrasSuperior.Size = New System.Drawing.Size(43, 22)
        Me.txtTotalBarrasSuperior.TabIndex = 155
        Me.txtTotalBarrasSuperior.Text = "6"
        Me.txtTotalBarrasSuperior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalBarrasSuperior.Visible = False
        '
        'txtSeccionEfectivaSuperior
        '
        Me.txtSeccionEfectivaSuperior.BackColor = System.Drawing.Color.White
        Me.txtSeccionEfectivaSuperior.Enabled = False
        Me.txtSeccionEfectivaSuperior.Location = New System.Drawing.Point(206, 8)
        Me.txtSeccionEfectivaSuperior.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtSeccionEfectivaSuperior.Name = "txtSeccionEfectivaSuperior"
        Me.txtSeccionEfectivaSuperior.Size = New System.Drawing.Size(43, 22)
        Me.txtSeccionEfectivaSuperior.TabIndex = 154
        Me.txtSeccionEfectivaSuperior.Text = "5"
        Me.txtSeccionEfectivaSuperior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSeccionEfectivaSuperior.Visible = False
        '
        'lblRecubrimientoEfectivo
        '
        Me.lblRecubrimientoEfectivo.AutoSize = True
        Me.lblRecubrimientoEfectivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecubrimientoEfectivo.Location = New System.Drawing.Point(2, 55)
        Me.lblRecubrimientoEfectivo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRecubrimientoEfectivo.Name = "lblRecubrimientoEfectivo"
        Me.lblRecubrimientoEfectivo.Size = New System.Drawing.Size(73, 16)
        Me.lblRecubrimientoEfectivo.TabIndex = 149
        Me.lblRecubrimientoEfectivo.Text = "d's/d' (m) ="
        Me.lblRecubrimientoEfectivo.Visible = False
        '
        'pnlSeccion_F
        '
        Me.pnlSeccion_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlSeccion_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeccion_F.Controls.Add(Me.lblInfo1_F)
        Me.pnlSeccion_F.Controls.Add(Me.picMenu_F5)
        Me.pnlSeccion_F.Controls.Add(Me.picMenu_F5A)
        Me.pnlSeccion_F.Controls.Add(Me.picMenu_F3)
        Me.pnlSeccion_F.Controls.Add(Me.picMenu_F3A)
        Me.pnlSeccion_F.Controls.Add(Me.lblSeccion)
        Me.pnlSeccion_F.Controls.Add(Me.picMenu_F2)
        Me.pnlSeccion_F.Controls.Add(Me.picMenu_F2A)
        Me.pnlSeccion_F.Controls.Add(Me.picMenu_F1)
        Me.pnlSeccion_F.Controls.Add(Me.picMenu_F1A)
        Me.pnlSeccion_F.Location = New System.Drawing.Point(3, 14)
        Me.pnlSeccion_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlSeccion_F.Name = "pnlSeccion_F"
        Me.pnlSeccion_F.Size = New System.Drawing.Size(173, 261)
        Me.pnlSeccion_F.TabIndex = 162
        '
        'lblInfo1_F
        '
        Me.lblInfo1_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo1_F.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo1_F.Location = New System.Drawing.Point(5, 174)
        Me.lblInfo1_F.Name = "lblInfo1_F"
        Me.lblInfo1_F.Size = New System.Drawing.Size(159, 81)
        Me.lblInfo1_F.TabIndex = 193
        Me.lblInfo1_F.Text = "Los momentos flectores se asumen positivos cuando comprimen el borde superior de l" & _
    "a sección. Los esfuerzos axiles son positivos si son de compresión."
        Me.lblInfo1_F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSeccion
        '
        Me.lblSeccion.AutoSize = True
        Me.lblSeccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSeccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeccion.ForeColor = System.Drawing.Color.Red
        Me.lblSeccion.Location = New System.Drawing.Point(4, 4)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(164, 20)
        Me.lblSeccion.TabIndex = 125
        Me.lblSeccion.Text = "Elija el tipo de sección"
        '
        'pnlDetalleArmaduras_F
        '
        Me.pnlDetalleArmaduras_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlDetalleArmaduras_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.cboRecubrimientoF)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.lblRecubrimiento)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.cboEstriboDiametro_F)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.lblEstriboDiametro_F)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.lblSuperior)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.lblInferior)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.lblArmadura)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.lblDiametro)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.cboDiamSuperiorF)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.cboDiamInferiorF)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.chkLosaUnidireccional)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.lblArmado)
        Me.pnlDetalleArmaduras_F.Controls.Add(Me.lblCalculando_F)
        Me.pnlDetalleArmaduras_F.Location = New System.Drawing.Point(466, 278)
        Me.pnlDetalleArmaduras_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlDetalleArmaduras_F.Name = "pnlDetalleArmaduras_F"
        Me.pnlDetalleArmaduras_F.Size = New System.Drawing.Size(257, 148)
        Me.pnlDetalleArmaduras_F.TabIndex = 159
        Me.pnlDetalleArmaduras_F.Visible = False
        '
        'cboRecubrimientoF
        '
        Me.cboRecubrimientoF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRecubrimientoF.FormattingEnabled = True
        Me.cboRecubrimientoF.Location = New System.Drawing.Point(182, 25)
        Me.cboRecubrimientoF.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboRecubrimientoF.Name = "cboRecubrimientoF"
        Me.cboRecubrimientoF.Size = New System.Drawing.Size(59, 24)
        Me.cboRecubrimientoF.TabIndex = 23
        '
        'lblRecubrimiento
        '
        Me.lblRecubrimiento.AutoSize = True
        Me.lblRecubrimiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecubrimiento.Location = New System.Drawing.Point(7, 30)
        Me.lblRecubrimiento.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRecubrimiento.Name = "lblRecubrimiento"
        Me.lblRecubrimiento.Size = New System.Drawing.Size(168, 16)
        Me.lblRecubrimiento.TabIndex = 157
        Me.lblRecubrimiento.Text = "Recubrim. geométrico (m) :"
        '
        'cboEstriboDiametro_F
        '
        Me.cboEstriboDiametro_F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    End Sub

#End Region

End Class
