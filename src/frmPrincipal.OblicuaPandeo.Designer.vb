Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnDiagramaInteraccionPM_O.UseVisualStyleBackColor = False
        Me.btnDiagramaInteraccionPM_O.Visible = False
        Me.picDeformaciones_O.BackColor = System.Drawing.Color.White
        Me.picDeformaciones_O.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picDeformaciones_O.Location = New System.Drawing.Point(290, 238)
        Me.picDeformaciones_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picDeformaciones_O.Name = "picDeformaciones_O"
        Me.picDeformaciones_O.Size = New System.Drawing.Size(345, 354)
        Me.picDeformaciones_O.TabIndex = 199
        Me.picDeformaciones_O.TabStop = False
        Me.picDeformaciones_O.Visible = False
        Me.pnlArmaduras_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.pnlArmaduras_O.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlArmaduras_O.Controls.Add(Me.txtEstribos_O)
        Me.pnlArmaduras_O.Controls.Add(Me.lblEstribos_O)
        Me.pnlArmaduras_O.Controls.Add(Me.lblMn_O)
        Me.pnlArmaduras_O.Controls.Add(Me.txtMn_O)
        Me.pnlArmaduras_O.Controls.Add(Me.lblPn_O)
        Me.pnlArmaduras_O.Controls.Add(Me.txtPn_O)
        Me.pnlArmaduras_O.Controls.Add(Me.txtAsTot_O)
        Me.pnlArmaduras_O.Controls.Add(Me.lblAsTot_O)
        Me.pnlArmaduras_O.Controls.Add(Me.pnlBarras_O)
        Me.pnlArmaduras_O.Controls.Add(Me.txtCoef_O)
        Me.pnlArmaduras_O.Controls.Add(Me.lblCoef_O)
        Me.pnlArmaduras_O.Controls.Add(Me.lblArmadDiametro_O)
        Me.pnlArmaduras_O.Controls.Add(Me.lblArmadCantidad_O)
        Me.pnlArmaduras_O.Controls.Add(Me.lblArmaduras_O)
        Me.pnlArmaduras_O.Controls.Add(Me.lblCuantia_O)
        Me.pnlArmaduras_O.Controls.Add(Me.txtCuantia_O)
        Me.pnlArmaduras_O.Controls.Add(Me.lblArmadurasMensaje_O)
        Me.pnlArmaduras_O.Controls.Add(Me.picNotOK_O)
        Me.pnlArmaduras_O.Controls.Add(Me.picOK_O)
        Me.pnlArmaduras_O.Location = New System.Drawing.Point(7, 238)
        Me.pnlArmaduras_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlArmaduras_O.Name = "pnlArmaduras_O"
        Me.pnlArmaduras_O.Size = New System.Drawing.Size(275, 354)
        Me.pnlArmaduras_O.TabIndex = 186
        Me.pnlArmaduras_O.Visible = False
        Me.txtEstribos_O.BackColor = System.Drawing.Color.White
        Me.txtEstribos_O.Cursor = System.Windows.Forms.Cursors.Cross
        Me.txtEstribos_O.Enabled = False
        Me.txtEstribos_O.Location = New System.Drawing.Point(138, 170)
        Me.txtEstribos_O.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEstribos_O.Name = "txtEstribos_O"
        Me.txtEstribos_O.Size = New System.Drawing.Size(103, 22)
        Me.txtEstribos_O.TabIndex = 196
        Me.lblEstribos_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstribos_O.Location = New System.Drawing.Point(CON_P_CIRCULAR, 173)
        Me.lblEstribos_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEstribos_O.Name = "lblEstribos_O"
        Me.lblEstribos_O.Size = New System.Drawing.Size(73, 16)
        Me.lblEstribos_O.TabIndex = 195
        Me.lblEstribos_O.Text = "Estribos"
        Me.txtMn_O.BackColor = System.Drawing.Color.White
        Me.txtMn_O.Enabled = False
        Me.txtMn_O.Location = New System.Drawing.Point(138, 294)
        Me.txtMn_O.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMn_O.Name = "txtMn_O"
        Me.txtMn_O.Size = New System.Drawing.Size(61, 22)
        Me.txtMn_O.TabIndex = 192
        Me.txtMn_O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPn_O.BackColor = System.Drawing.Color.White
        Me.txtPn_O.Enabled = False
        Me.txtPn_O.Location = New System.Drawing.Point(138, 270)
        Me.txtPn_O.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtPn_O.Name = "txtPn_O"
        Me.txtPn_O.Size = New System.Drawing.Size(61, 22)
        Me.txtPn_O.TabIndex = 190
        Me.txtPn_O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAsTot_O.BackColor = System.Drawing.Color.White
        Me.txtAsTot_O.Enabled = False
        Me.txtAsTot_O.Location = New System.Drawing.Point(138, 222)
        Me.txtAsTot_O.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAsTot_O.Name = "txtAsTot_O"
        Me.txtAsTot_O.Size = New System.Drawing.Size(61, 22)
        Me.txtAsTot_O.TabIndex = 188
        Me.txtAsTot_O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblAsTot_O.AutoSize = True
        Me.lblAsTot_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAsTot_O.Location = New System.Drawing.Point(CON_P_CIRCULAR, 225)
        Me.lblAsTot_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsTot_O.Name = "lblAsTot_O"
        Me.lblAsTot_O.Size = New System.Drawing.Size(73, 16)
        Me.lblAsTot_O.TabIndex = 187
        Me.lblAsTot_O.Text = "Ast (cm2) ="
        Me.pnlBarras_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlBarras_O.Controls.Add(Me.lblEsquina_O)
        Me.pnlBarras_O.Controls.Add(Me.lblLadoY_O)
        Me.pnlBarras_O.Controls.Add(Me.lblLadoX_O)
        Me.pnlBarras_O.Controls.Add(Me.cboEsquinaCantidad_O)
        Me.pnlBarras_O.Controls.Add(Me.cboEsquinaDiametro_O)
        Me.pnlBarras_O.Controls.Add(Me.cboLadoYDiametro_O)
        Me.pnlBarras_O.Controls.Add(Me.cboLadoXCantidad_O)
        Me.pnlBarras_O.Controls.Add(Me.cboLadoYCantidad_O)
        Me.pnlBarras_O.Controls.Add(Me.cboLadoXDiametro_O)
        Me.pnlBarras_O.Location = New System.Drawing.Point(6, 68)
        Me.pnlBarras_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlBarras_O.Name = "pnlBarras_O"
        Me.pnlBarras_O.Size = New System.Drawing.Size(251, 96)
        Me.pnlBarras_O.TabIndex = 186
        Me.lblEsquina_O.AutoSize = True
        Me.lblEsquina_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsquina_O.Location = New System.Drawing.Point(4, CON_C_CIRCULAR)
        Me.lblEsquina_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEsquina_O.Name = "lblEsquina_O"
        Me.lblEsquina_O.Size = New System.Drawing.Size(57, 16)
        Me.lblEsquina_O.TabIndex = 99
        Me.lblEsquina_O.Text = "Esquina"
        Me.lblLadoY_O.AutoSize = True
        Me.lblLadoY_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLadoY_O.Location = New System.Drawing.Point(3, 66)
        Me.lblLadoY_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLadoY_O.Name = "lblLadoY_O"
        Me.lblLadoY_O.Size = New System.Drawing.Size(51, 16)
        Me.lblLadoY_O.TabIndex = 116
        Me.lblLadoY_O.Text = "Lado Y"
        Me.lblLadoX_O.AutoSize = True
        Me.lblLadoX_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLadoX_O.Location = New System.Drawing.Point(4, 38)
        Me.lblLadoX_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLadoX_O.Name = "lblLadoX_O"
        Me.lblLadoX_O.Size = New System.Drawing.Size(50, 16)
        Me.lblLadoX_O.TabIndex = 97
        Me.lblLadoX_O.Text = "Lado X"
        Me.cboEsquinaCantidad_O.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEsquinaCantidad_O.FormattingEnabled = True
        Me.cboEsquinaCantidad_O.Location = New System.Drawing.Point(132, 9)
        Me.cboEsquinaCantidad_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEsquinaCantidad_O.Name = "cboEsquinaCantidad_O"
        Me.cboEsquinaCantidad_O.Size = New System.Drawing.Size(47, 24)
        Me.cboEsquinaCantidad_O.TabIndex = CON_P_CIRCULAR
        Me.cboEsquinaDiametro_O.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEsquinaDiametro_O.FormattingEnabled = True
        Me.cboEsquinaDiametro_O.Location = New System.Drawing.Point(189, 9)
        Me.cboEsquinaDiametro_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEsquinaDiametro_O.Name = "cboEsquinaDiametro_O"
        Me.cboEsquinaDiametro_O.Size = New System.Drawing.Size(47, 24)
        Me.cboEsquinaDiametro_O.TabIndex = 14
        Me.cboLadoYDiametro_O.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLadoYDiametro_O.FormattingEnabled = True
        Me.cboLadoYDiametro_O.Location = New System.Drawing.Point(188, 63)
        Me.cboLadoYDiametro_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboLadoYDiametro_O.Name = "cboLadoYDiametro_O"
        Me.cboLadoYDiametro_O.Size = New System.Drawing.Size(47, 24)
        Me.cboLadoYDiametro_O.TabIndex = 18
        Me.cboLadoXCantidad_O.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLadoXCantidad_O.FormattingEnabled = True
        Me.cboLadoXCantidad_O.Location = New System.Drawing.Point(132, 36)
        Me.cboLadoXCantidad_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboLadoXCantidad_O.Name = "cboLadoXCantidad_O"
        Me.cboLadoXCantidad_O.Size = New System.Drawing.Size(47, 24)
        Me.cboLadoXCantidad_O.TabIndex = 15
        Me.cboLadoYCantidad_O.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLadoYCantidad_O.FormattingEnabled = True
        Me.cboLadoYCantidad_O.Location = New System.Drawing.Point(132, 63)
        Me.cboLadoYCantidad_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboLadoYCantidad_O.Name = "cboLadoYCantidad_O"
        Me.cboLadoYCantidad_O.Size = New System.Drawing.Size(47, 24)
        Me.cboLadoYCantidad_O.TabIndex = 17
        Me.cboLadoXDiametro_O.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLadoXDiametro_O.FormattingEnabled = True
        Me.cboLadoXDiametro_O.Location = New System.Drawing.Point(189, 36)
        Me.cboLadoXDiametro_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboLadoXDiametro_O.Name = "cboLadoXDiametro_O"
        Me.cboLadoXDiametro_O.Size = New System.Drawing.Size(47, 24)
        Me.cboLadoXDiametro_O.TabIndex = 16
        Me.txtCoef_O.BackColor = System.Drawing.Color.White
        Me.txtCoef_O.Enabled = False
        Me.txtCoef_O.Location = New System.Drawing.Point(138, 318)
        Me.txtCoef_O.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCoef_O.Name = "txtCoef_O"
        Me.txtCoef_O.Size = New System.Drawing.Size(61, 22)
        Me.txtCoef_O.TabIndex = 183
        Me.txtCoef_O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblCoef_O.AutoSize = True
        Me.lblCoef_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoef_O.Location = New System.Drawing.Point(CON_P_CIRCULAR, 321)
        Me.lblCoef_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCoef_O.Name = "lblCoef_O"
        Me.lblCoef_O.Size = New System.Drawing.Size(70, 16)
        Me.lblCoef_O.TabIndex = 182
        Me.lblCoef_O.Text = "Coef. Seg."
        Me.lblArmaduras_O.AutoSize = True
        Me.lblArmaduras_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArmaduras_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmaduras_O.ForeColor = System.Drawing.Color.Red
        Me.lblArmaduras_O.Location = New System.Drawing.Point(CON_C_RECTANGULAR, 8)
        Me.lblArmaduras_O.Name = "lblArmaduras_O"
        Me.lblArmaduras_O.Size = New System.Drawing.Size(87, 20)
        Me.lblArmaduras_O.TabIndex = 172
        Me.lblArmaduras_O.Text = "Armaduras"
        Me.txtCuantia_O.BackColor = System.Drawing.Color.White
        Me.txtCuantia_O.Enabled = False
        Me.txtCuantia_O.Location = New System.Drawing.Point(138, 246)
        Me.txtCuantia_O.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCuantia_O.Name = "txtCuantia_O"
        Me.txtCuantia_O.Size = New System.Drawing.Size(61, 22)
        Me.txtCuantia_O.TabIndex = 123
        Me.txtCuantia_O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblArmadurasMensaje_O.AutoSize = True
        Me.lblArmadurasMensaje_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArmadurasMensaje_O.ForeColor = System.Drawing.Color.Blue
        Me.lblArmadurasMensaje_O.Location = New System.Drawing.Point(4, 31)
        Me.lblArmadurasMensaje_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblArmadurasMensaje_O.Name = "lblArmadurasMensaje_O"
        Me.lblArmadurasMensaje_O.Size = New System.Drawing.Size(60, 16)
        Me.lblArmadurasMensaje_O.TabIndex = 101
        Me.lblArmadurasMensaje_O.Text = "Mensaje"
        Me.btnCalcular_O.BackColor = System.Drawing.Color.Silver
        Me.btnCalcular_O.ForeColor = System.Drawing.Color.Red
        Me.btnCalcular_O.Location = New System.Drawing.Point(811, 202)
        Me.btnCalcular_O.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCalcular_O.Name = "btnCalcular_O"
        Me.btnCalcular_O.Size = New System.Drawing.Size(142, 27)
        Me.btnCalcular_O.TabIndex = CON_P_RECTANGULAR
        Me.btnCalcular_O.Text = "Calcular"
        Me.btnCalcular_O.UseVisualStyleBackColor = False
        Me.btnCalcular_O.Visible = False
        Me.pnlEsfuerzos_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlEsfuerzos_O.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEsfuerzos_O.Controls.Add(Me.lblPegar_O)
        Me.pnlEsfuerzos_O.Controls.Add(Me.dgvEsfuerzos_O)
        Me.pnlEsfuerzos_O.Controls.Add(Me.lblEsfuerzosO)
        Me.pnlEsfuerzos_O.Controls.Add(Me.btnQuitar_O)
        Me.pnlEsfuerzos_O.Controls.Add(Me.btnAgregar_O)
        Me.pnlEsfuerzos_O.Controls.Add(Me.btnBorrar_O)
        Me.pnlEsfuerzos_O.Location = New System.Drawing.Point(621, 16)
        Me.pnlEsfuerzos_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlEsfuerzos_O.Name = "pnlEsfuerzos_O"
        Me.pnlEsfuerzos_O.Size = New System.Drawing.Size(330, 179)
        Me.pnlEsfuerzos_O.TabIndex = 166
        Me.pnlEsfuerzos_O.Visible = False
        Me.lblPegar_O.BackColor = System.Drawing.Color.White
        Me.lblPegar_O.ForeColor = System.Drawing.Color.Blue
        Me.lblPegar_O.Location = New System.Drawing.Point(47, 74)
        Me.lblPegar_O.Name = "lblPegar_O"
        Me.lblPegar_O.Size = New System.Drawing.Size(234, 42)
        Me.lblPegar_O.TabIndex = 117
        Me.lblPegar_O.Text = "Ctrl+V: pega desde planilla de cálculo"
        Me.lblPegar_O.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.dgvEsfuerzos_O.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.dgvEsfuerzos_O.AllowUserToAddRows = False
        Me.dgvEsfuerzos_O.AllowUserToDeleteRows = False
        Me.dgvEsfuerzos_O.AllowUserToResizeColumns = False
        Me.dgvEsfuerzos_O.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEsfuerzos_O.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEsfuerzos_O.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEsfuerzos_O.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvEsfuerzos_O_Est, Me.dgvEsfuerzos_O_Pu, Me.dgvEsfuerzos_O_Mux, Me.dgvEsfuerzos_O_Muy})
        Me.dgvEsfuerzos_O.Location = New System.Drawing.Point(2, 22)
        Me.dgvEsfuerzos_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvEsfuerzos_O.Name = "dgvEsfuerzos_O"
        Me.dgvEsfuerzos_O.RowHeadersVisible = False
        Me.dgvEsfuerzos_O.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEsfuerzos_O.Size = New System.Drawing.Size(324, 122)
        Me.dgvEsfuerzos_O.TabIndex = 8
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_O_Est.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEsfuerzos_O_Est.Frozen = True
        Me.dgvEsfuerzos_O_Est.HeaderText = "Est."
        Me.dgvEsfuerzos_O_Est.Name = "dgvEsfuerzos_O_Est"
        Me.dgvEsfuerzos_O_Est.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEsfuerzos_O_Est.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_O_Est.ToolTipText = "Número de estado o combinación de cargas"
        Me.dgvEsfuerzos_O_Est.Width = 45
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_O_Pu.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEsfuerzos_O_Pu.HeaderText = "Pu (kN)"
        Me.dgvEsfuerzos_O_Pu.Name = "dgvEsfuerzos_O_Pu"
        Me.dgvEsfuerzos_O_Pu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_O_Pu.ToolTipText = "Esfuerzo axial mayorado (compresión es positivo)"
        Me.dgvEsfuerzos_O_Pu.Width = 85
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_O_Mux.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEsfuerzos_O_Mux.HeaderText = "Mux (kNm)"
        Me.dgvEsfuerzos_O_Mux.Name = "dgvEsfuerzos_O_Mux"
        Me.dgvEsfuerzos_O_Mux.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_O_Mux.ToolTipText = "Momento flexor en X mayorado (se toma siempre positivo: compresión en el borde de" & _
            " Y positivo)"
        Me.dgvEsfuerzos_O_Mux.Width = 85
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_O_Muy.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEsfuerzos_O_Muy.HeaderText = "Muy (kNm)"
        Me.dgvEsfuerzos_O_Muy.Name = "dgvEsfuerzos_O_Muy"
        Me.dgvEsfuerzos_O_Muy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_O_Muy.ToolTipText = "Momento flexor en Y mayorado (se toma siempre positivo: compresión en la fibra de" & _
            " X positivo)"
        Me.dgvEsfuerzos_O_Muy.Width = 85
        Me.lblEsfuerzosO.AutoSize = True
        Me.lblEsfuerzosO.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsfuerzosO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsfuerzosO.ForeColor = System.Drawing.Color.Red
        Me.lblEsfuerzosO.Location = New System.Drawing.Point(73, 4)
        Me.lblEsfuerzosO.Name = "lblEsfuerzosO"
        Me.lblEsfuerzosO.Size = New System.Drawing.Size(163, 20)
        Me.lblEsfuerzosO.TabIndex = 109
        Me.lblEsfuerzosO.Text = "Esfuerzos mayorados"
        Me.picArmaduras_O.BackColor = System.Drawing.Color.White
        Me.picArmaduras_O.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picArmaduras_O.Location = New System.Drawing.Point(643, 238)
        Me.picArmaduras_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picArmaduras_O.Name = "picArmaduras_O"
        Me.picArmaduras_O.Size = New System.Drawing.Size(309, 269)
        Me.picArmaduras_O.TabIndex = 198
        Me.picArmaduras_O.TabStop = False
        Me.picArmaduras_O.Visible = False
        Me.pnlDimensionesO.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlDimensionesO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDimensionesO.Controls.Add(Me.radZunchos_O)
        Me.pnlDimensionesO.Controls.Add(Me.radEstribosCerrados_O)
        Me.pnlDimensionesO.Controls.Add(Me.btnBiblioteca_O)
        Me.pnlDimensionesO.Controls.Add(Me.txtD_O)
        Me.pnlDimensionesO.Controls.Add(Me.lblD_O)
        Me.pnlDimensionesO.Controls.Add(Me.Label8)
        Me.pnlDimensionesO.Controls.Add(Me.lblDx_O)
        Me.pnlDimensionesO.Controls.Add(Me.txtDx_O)
        Me.pnlDimensionesO.Controls.Add(Me.lblDy_O)
        Me.pnlDimensionesO.Controls.Add(Me.txtDy_O)
        Me.pnlDimensionesO.Controls.Add(Me.lblRec_O)
        Me.pnlDimensionesO.Controls.Add(Me.txtRec_O)
        Me.pnlDimensionesO.Location = New System.Drawing.Point(202, 16)
        Me.pnlDimensionesO.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlDimensionesO.Name = "pnlDimensionesO"
        Me.pnlDimensionesO.Size = New System.Drawing.Size(182, 213)
        Me.pnlDimensionesO.TabIndex = 132
        Me.pnlDimensionesO.Visible = False
        Me.radZunchos_O.AutoSize = True
        Me.radZunchos_O.Location = New System.Drawing.Point(34, 128)
        Me.radZunchos_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radZunchos_O.Name = "radZunchos_O"
        Me.radZunchos_O.Size = New System.Drawing.Size(77, 20)
        Me.radZunchos_O.TabIndex = 5
        Me.radZunchos_O.Text = "Zunchos"
        Me.radZunchos_O.UseVisualStyleBackColor = True
        Me.radEstribosCerrados_O.AutoSize = True
        Me.radEstribosCerrados_O.Checked = True
        Me.radEstribosCerrados_O.Location = New System.Drawing.Point(34, 110)
        Me.radEstribosCerrados_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radEstribosCerrados_O.Name = "radEstribosCerrados_O"
        Me.radEstribosCerrados_O.Size = New System.Drawing.Size(132, 20)
        Me.radEstribosCerrados_O.TabIndex = 4
        Me.radEstribosCerrados_O.TabStop = True
        Me.radEstribosCerrados_O.Text = "Estribos cerrados"
        Me.radEstribosCerrados_O.UseVisualStyleBackColor = True
        Me.txtD_O.Location = New System.Drawing.Point(114, 77)
        Me.txtD_O.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtD_O.Name = "txtD_O"
        Me.txtD_O.Size = New System.Drawing.Size(52, 22)
        Me.txtD_O.TabIndex = 3
        Me.txtD_O.Text = "0.50"
        Me.txtD_O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblD_O.AutoSize = True
        Me.lblD_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD_O.Location = New System.Drawing.Point(23, 77)
        Me.lblD_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblD_O.Name = "lblD_O"
        Me.lblD_O.Size = New System.Drawing.Size(50, 16)
        Me.lblD_O.TabIndex = 112
        Me.lblD_O.Text = "D (m) ="
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(38, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 20)
        Me.Label8.TabIndex = 110
        Me.Label8.Text = "Geometría"
        Me.lblDx_O.AutoSize = True
        Me.lblDx_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDx_O.Location = New System.Drawing.Point(23, 74)
        Me.lblDx_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDx_O.Name = "lblDx_O"
        Me.lblDx_O.Size = New System.Drawing.Size(56, 16)
        Me.lblDx_O.TabIndex = 2
        Me.lblDx_O.Text = "Dx (m) ="
        Me.txtDx_O.Location = New System.Drawing.Point(114, 72)
        Me.txtDx_O.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDx_O.Name = "txtDx_O"
        Me.txtDx_O.Size = New System.Drawing.Size(52, 22)
        Me.txtDx_O.TabIndex = 1
        Me.txtDx_O.Text = "0.30"
        Me.txtDx_O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblDy_O.AutoSize = True
        Me.lblDy_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDy_O.Location = New System.Drawing.Point(23, 100)
        Me.lblDy_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDy_O.Name = "lblDy_O"
        Me.lblDy_O.Size = New System.Drawing.Size(57, 16)
        Me.lblDy_O.TabIndex = 6
        Me.lblDy_O.Text = "Dy (m) ="
        Me.txtDy_O.Location = New System.Drawing.Point(114, 98)
        Me.txtDy_O.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDy_O.Name = "txtDy_O"
        Me.txtDy_O.Size = New System.Drawing.Size(52, 22)
        Me.txtDy_O.TabIndex = 2
        Me.txtDy_O.Text = "0.50"
        Me.txtDy_O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblRec_O.AutoSize = True
        Me.lblRec_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRec_O.Location = New System.Drawing.Point(23, 49)
        Me.lblRec_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRec_O.Name = "lblRec_O"
        Me.lblRec_O.Size = New System.Drawing.Size(83, 16)
        Me.lblRec_O.TabIndex = 37
        Me.lblRec_O.Text = "Recub. (m) ="
        Me.txtRec_O.Location = New System.Drawing.Point(114, 46)
        Me.txtRec_O.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtRec_O.Name = "txtRec_O"
        Me.txtRec_O.Size = New System.Drawing.Size(52, 22)
        Me.txtRec_O.TabIndex = 0
        Me.txtRec_O.Text = "0.02"
        Me.txtRec_O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.picSeccionO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccionO2.Image = CType(resources.GetObject("picSeccionO2.Image"), System.Drawing.Image)
        Me.picSeccionO2.Location = New System.Drawing.Point(393, 16)
        Me.picSeccionO2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccionO2.Name = "picSeccionO2"
        Me.picSeccionO2.Size = New System.Drawing.Size(219, 213)
        Me.picSeccionO2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccionO2.TabIndex = 197
        Me.picSeccionO2.TabStop = False
        Me.picSeccionO2.Visible = False
        Me.picSeccionO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccionO1.Image = CType(resources.GetObject("picSeccionO1.Image"), System.Drawing.Image)
        Me.picSeccionO1.Location = New System.Drawing.Point(393, 16)
        Me.picSeccionO1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccionO1.Name = "picSeccionO1"
        Me.picSeccionO1.Size = New System.Drawing.Size(219, 213)
        Me.picSeccionO1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccionO1.TabIndex = 165
        Me.picSeccionO1.TabStop = False
        Me.picSeccionO1.Visible = False
        Me.pnlSeccion_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlSeccion_O.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeccion_O.Controls.Add(Me.Label9)
        Me.pnlSeccion_O.Controls.Add(Me.picMenu_O1)
        Me.pnlSeccion_O.Controls.Add(Me.picMenu_O1A)
        Me.pnlSeccion_O.Controls.Add(Me.picMenu_O2)
        Me.pnlSeccion_O.Controls.Add(Me.picMenu_O2A)
        Me.pnlSeccion_O.Location = New System.Drawing.Point(7, 16)
        Me.pnlSeccion_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlSeccion_O.Name = "pnlSeccion_O"
        Me.pnlSeccion_O.Size = New System.Drawing.Size(186, 213)
        Me.pnlSeccion_O.TabIndex = 164
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(CON_C_RECTANGULAR, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(164, 20)
        Me.Label9.TabIndex = 125
        Me.Label9.Text = "Elija el tipo de sección"
        Me.pnlMateriales_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlMateriales_O.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMateriales_O.Controls.Add(Me.lblFy_O)
        Me.pnlMateriales_O.Controls.Add(Me.lblFc_O)
        Me.pnlMateriales_O.Controls.Add(Me.Label11)
        Me.pnlMateriales_O.Location = New System.Drawing.Point(7, 16)
        Me.pnlMateriales_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlMateriales_O.Name = "pnlMateriales_O"
        Me.pnlMateriales_O.Size = New System.Drawing.Size(173, 123)
        Me.pnlMateriales_O.TabIndex = 204
        Me.pnlMateriales_O.Visible = False
        Me.lblFy_O.AutoSize = True
        Me.lblFy_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFy_O.Location = New System.Drawing.Point(30, 81)
        Me.lblFy_O.Name = "lblFy_O"
        Me.lblFy_O.Size = New System.Drawing.Size(96, 20)
        Me.lblFy_O.TabIndex = 194
        Me.lblFy_O.Text = "f'c = 30 MPa"
        Me.lblFc_O.AutoSize = True
        Me.lblFc_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFc_O.Location = New System.Drawing.Point(30, 52)
        Me.lblFc_O.Name = "lblFc_O"
        Me.lblFc_O.Size = New System.Drawing.Size(101, 20)
        Me.lblFc_O.TabIndex = 193
        Me.lblFc_O.Text = "fy = 420 MPa"
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(44, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 20)
        Me.Label11.TabIndex = 126
        Me.Label11.Text = "Materiales"
        Me.tabPandeo.BackColor = System.Drawing.Color.LightGray
        Me.tabPandeo.Controls.Add(Me.btnGuardar_P)
        Me.tabPandeo.Controls.Add(Me.btnCapturar_P)
        Me.tabPandeo.Controls.Add(Me.picArmaduras_P)
        Me.tabPandeo.Controls.Add(Me.picDeformaciones_P)
        Me.tabPandeo.Controls.Add(Me.pnlArmaduras_P)
        Me.tabPandeo.Controls.Add(Me.btnCalcular_P)
        Me.tabPandeo.Controls.Add(Me.pnlEsfuerzos_P)
        Me.tabPandeo.Controls.Add(Me.pnlDimensionesP)
        Me.tabPandeo.Controls.Add(Me.pnlComentarios_P)
        Me.tabPandeo.Controls.Add(Me.picSeccionP1)
        Me.tabPandeo.Controls.Add(Me.picSeccionP2)
        Me.tabPandeo.Controls.Add(Me.pnlSeccion_P)
        Me.tabPandeo.Controls.Add(Me.pnlMateriales_P)
        Me.tabPandeo.Location = New System.Drawing.Point(4, 28)
        Me.tabPandeo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabPandeo.Name = "tabPandeo"
        Me.tabPandeo.Size = New System.Drawing.Size(960, 659)
        Me.tabPandeo.TabIndex = 5
        Me.tabPandeo.Text = "Pandeo"
        Me.btnGuardar_P.BackColor = System.Drawing.Color.Silver
        Me.btnGuardar_P.Location = New System.Drawing.Point(746, 623)
        Me.btnGuardar_P.Name = "btnGuardar_P"
        Me.btnGuardar_P.Size = New System.Drawing.Size(100, 30)
        Me.btnGuardar_P.TabIndex = 17
        Me.btnGuardar_P.Text = "Guardar"
        Me.btnGuardar_P.UseVisualStyleBackColor = False
        Me.btnGuardar_P.Visible = False
        Me.btnCapturar_P.BackColor = System.Drawing.Color.Silver
        Me.btnCapturar_P.Location = New System.Drawing.Point(852, 623)
        Me.btnCapturar_P.Name = "btnCapturar_P"
        Me.btnCapturar_P.Size = New System.Drawing.Size(100, 30)
        Me.btnCapturar_P.TabIndex = 18
        Me.btnCapturar_P.Text = "Capturar"
        Me.btnCapturar_P.UseVisualStyleBackColor = False
        Me.btnCapturar_P.Visible = False
        Me.picArmaduras_P.BackColor = System.Drawing.Color.White
        Me.picArmaduras_P.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picArmaduras_P.Location = New System.Drawing.Point(669, 403)
        Me.picArmaduras_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picArmaduras_P.Name = "picArmaduras_P"
        Me.picArmaduras_P.Size = New System.Drawing.Size(281, 209)
        Me.picArmaduras_P.TabIndex = 210
        Me.picArmaduras_P.TabStop = False
        Me.picArmaduras_P.Visible = False
        Me.picDeformaciones_P.BackColor = System.Drawing.Color.White
        Me.picDeformaciones_P.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picDeformaciones_P.Location = New System.Drawing.Point(341, 403)
        Me.picDeformaciones_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picDeformaciones_P.Name = "picDeformaciones_P"
        Me.picDeformaciones_P.Size = New System.Drawing.Size(279, 250)
        Me.picDeformaciones_P.TabIndex = 209
        Me.picDeformaciones_P.TabStop = False
        Me.picDeformaciones_P.Visible = False
        Me.pnlArmaduras_P.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.pnlArmaduras_P.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlArmaduras_P.Controls.Add(Me.txtEstribos_P)
        Me.pnlArmaduras_P.Controls.Add(Me.lblEstribos_P)
        Me.pnlArmaduras_P.Controls.Add(Me.pnlBarras_P)
        Me.pnlArmaduras_P.Controls.Add(Me.txtCoefSeg_P)
        Me.pnlArmaduras_P.Controls.Add(Me.lblCoefSeg_P)
        Me.pnlArmaduras_P.Controls.Add(Me.lblArmadDiametro_P)
        Me.pnlArmaduras_P.Controls.Add(Me.lblArmadCantidad_P)
        Me.pnlArmaduras_P.Controls.Add(Me.lblArmaduras_P)
        Me.pnlArmaduras_P.Controls.Add(Me.lblCuantia_P)
        Me.pnlArmaduras_P.Controls.Add(Me.txtCuantia_P)
        Me.pnlArmaduras_P.Controls.Add(Me.lblArmadurasMensaje_P)
        Me.pnlArmaduras_P.Controls.Add(Me.picNotOK_P)
        Me.pnlArmaduras_P.Controls.Add(Me.picOK_P)
        Me.pnlArmaduras_P.Location = New System.Drawing.Point(17, 403)
        Me.pnlArmaduras_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlArmaduras_P.Name = "pnlArmaduras_P"
        Me.pnlArmaduras_P.Size = New System.Drawing.Size(275, 250)
        Me.pnlArmaduras_P.TabIndex = 208
        Me.pnlArmaduras_P.Visible = False
        Me.txtEstribos_P.BackColor = System.Drawing.Color.White
        Me.txtEstribos_P.Cursor = System.Windows.Forms.Cursors.Cross
        Me.txtEstribos_P.Enabled = False
        Me.txtEstribos_P.Location = New System.Drawing.Point(138, 164)
        Me.txtEstribos_P.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEstribos_P.Name = "txtEstribos_P"
        Me.txtEstribos_P.Size = New System.Drawing.Size(103, 22)
        Me.txtEstribos_P.TabIndex = 198
        Me.lblEstribos_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstribos_P.Location = New System.Drawing.Point(CON_C_RECTANGULAR, 167)
        Me.lblEstribos_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEstribos_P.Name = "lblEstribos_P"
        Me.lblEstribos_P.Size = New System.Drawing.Size(73, 16)
        Me.lblEstribos_P.TabIndex = 197
        Me.lblEstribos_P.Text = "Estribos"
        Me.pnlBarras_P.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlBarras_P.Controls.Add(Me.lblEsquina_P)
        Me.pnlBarras_P.Controls.Add(Me.lblLadoY_P)
        Me.pnlBarras_P.Controls.Add(Me.lblLadoX_P)
        Me.pnlBarras_P.Controls.Add(Me.cboEsquinaCantidad_P)
        Me.pnlBarras_P.Controls.Add(Me.cboEsquinaDiametro_P)
        Me.pnlBarras_P.Controls.Add(Me.cboLadoYDiametro_P)
        Me.pnlBarras_P.Controls.Add(Me.cboLadoXCantidad_P)
        Me.pnlBarras_P.Controls.Add(Me.cboLadoYCantidad_P)
        Me.pnlBarras_P.Controls.Add(Me.cboLadoXDiametro_P)
        Me.pnlBarras_P.Location = New System.Drawing.Point(6, 68)
        Me.pnlBarras_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlBarras_P.Name = "pnlBarras_P"
        Me.pnlBarras_P.Size = New System.Drawing.Size(251, 94)
        Me.pnlBarras_P.TabIndex = 186
        Me.lblEsquina_P.AutoSize = True
        Me.lblEsquina_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsquina_P.Location = New System.Drawing.Point(4, CON_C_CIRCULAR)
        Me.lblEsquina_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEsquina_P.Name = "lblEsquina_P"
        Me.lblEsquina_P.Size = New System.Drawing.Size(57, 16)
        Me.lblEsquina_P.TabIndex = 99
        Me.lblEsquina_P.Text = "Esquina"
        Me.lblLadoY_P.AutoSize = True
        Me.lblLadoY_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLadoY_P.Location = New System.Drawing.Point(3, 66)
        Me.lblLadoY_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLadoY_P.Name = "lblLadoY_P"
        Me.lblLadoY_P.Size = New System.Drawing.Size(51, 16)
        Me.lblLadoY_P.TabIndex = 116
        Me.lblLadoY_P.Text = "Lado Y"
        Me.lblLadoX_P.AutoSize = True
        Me.lblLadoX_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLadoX_P.Location = New System.Drawing.Point(4, 38)
        Me.lblLadoX_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLadoX_P.Name = "lblLadoX_P"
        Me.lblLadoX_P.Size = New System.Drawing.Size(50, 16)
        Me.lblLadoX_P.TabIndex = 97
        Me.lblLadoX_P.Text = "Lado X"
        Me.cboEsquinaCantidad_P.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEsquinaCantidad_P.FormattingEnabled = True
        Me.cboEsquinaCantidad_P.Location = New System.Drawing.Point(132, 9)
        Me.cboEsquinaCantidad_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEsquinaCantidad_P.Name = "cboEsquinaCantidad_P"
        Me.cboEsquinaCantidad_P.Size = New System.Drawing.Size(47, 24)
        Me.cboEsquinaCantidad_P.TabIndex = 174
        Me.cboEsquinaDiametro_P.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEsquinaDiametro_P.FormattingEnabled = True
        Me.cboEsquinaDiametro_P.Location = New System.Drawing.Point(189, 9)
        Me.cboEsquinaDiametro_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEsquinaDiametro_P.Name = "cboEsquinaDiametro_P"
        Me.cboEsquinaDiametro_P.Size = New System.Drawing.Size(47, 24)
        Me.cboEsquinaDiametro_P.TabIndex = 39
        Me.cboLadoYDiametro_P.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLadoYDiametro_P.FormattingEnabled = True
        Me.cboLadoYDiametro_P.Location = New System.Drawing.Point(188, 63)
        Me.cboLadoYDiametro_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboLadoYDiametro_P.Name = "cboLadoYDiametro_P"
        Me.cboLadoYDiametro_P.Size = New System.Drawing.Size(47, 24)
        Me.cboLadoYDiametro_P.TabIndex = 43
        Me.cboLadoXCantidad_P.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLadoXCantidad_P.FormattingEnabled = True
        Me.cboLadoXCantidad_P.Location = New System.Drawing.Point(132, 36)
        Me.cboLadoXCantidad_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboLadoXCantidad_P.Name = "cboLadoXCantidad_P"
        Me.cboLadoXCantidad_P.Size = New System.Drawing.Size(47, 24)
        Me.cboLadoXCantidad_P.TabIndex = 40
        Me.cboLadoYCantidad_P.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLadoYCantidad_P.FormattingEnabled = True
        Me.cboLadoYCantidad_P.Location = New System.Drawing.Point(132, 63)
        Me.cboLadoYCantidad_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboLadoYCantidad_P.Name = "cboLadoYCantidad_P"
        Me.cboLadoYCantidad_P.Size = New System.Drawing.Size(47, 24)
        Me.cboLadoYCantidad_P.TabIndex = 42
        Me.cboLadoXDiametro_P.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLadoXDiametro_P.FormattingEnabled = True
        Me.cboLadoXDiametro_P.Location = New System.Drawing.Point(189, 36)
        Me.cboLadoXDiametro_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboLadoXDiametro_P.Name = "cboLadoXDiametro_P"
        Me.cboLadoXDiametro_P.Size = New System.Drawing.Size(47, 24)
        Me.cboLadoXDiametro_P.TabIndex = 41
        Me.txtCoefSeg_P.BackColor = System.Drawing.Color.White
        Me.txtCoefSeg_P.Enabled = False
        Me.txtCoefSeg_P.Location = New System.Drawing.Point(138, 219)
        Me.txtCoefSeg_P.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCoefSeg_P.Name = "txtCoefSeg_P"
        Me.txtCoefSeg_P.Size = New System.Drawing.Size(48, 22)
        Me.txtCoefSeg_P.TabIndex = 183
        Me.txtCoefSeg_P.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblCoefSeg_P.AutoSize = True
        Me.lblCoefSeg_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoefSeg_P.Location = New System.Drawing.Point(CON_C_RECTANGULAR, 222)
        Me.lblCoefSeg_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCoefSeg_P.Name = "lblCoefSeg_P"
        Me.lblCoefSeg_P.Size = New System.Drawing.Size(70, 16)
        Me.lblCoefSeg_P.TabIndex = 182
        Me.lblCoefSeg_P.Text = "Coef. Seg."
        Me.lblArmaduras_P.AutoSize = True
        Me.lblArmaduras_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArmaduras_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmaduras_P.ForeColor = System.Drawing.Color.Red
        Me.lblArmaduras_P.Location = New System.Drawing.Point(CON_C_RECTANGULAR, 8)
        Me.lblArmaduras_P.Name = "lblArmaduras_P"
        Me.lblArmaduras_P.Size = New System.Drawing.Size(87, 20)
        Me.lblArmaduras_P.TabIndex = 172
        Me.lblArmaduras_P.Text = "Armaduras"
        Me.txtCuantia_P.BackColor = System.Drawing.Color.White
        Me.txtCuantia_P.Enabled = False
        Me.txtCuantia_P.Location = New System.Drawing.Point(138, 195)
        Me.txtCuantia_P.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCuantia_P.Name = "txtCuantia_P"
        Me.txtCuantia_P.Size = New System.Drawing.Size(48, 22)
        Me.txtCuantia_P.TabIndex = 123
        Me.txtCuantia_P.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblArmadurasMensaje_P.AutoSize = True
        Me.lblArmadurasMensaje_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArmadurasMensaje_P.ForeColor = System.Drawing.Color.Blue
        Me.lblArmadurasMensaje_P.Location = New System.Drawing.Point(4, 31)
        Me.lblArmadurasMensaje_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblArmadurasMensaje_P.Name = "lblArmadurasMensaje_P"
        Me.lblArmadurasMensaje_P.Size = New System.Drawing.Size(60, 16)
        Me.lblArmadurasMensaje_P.TabIndex = 101
        Me.lblArmadurasMensaje_P.Text = "Mensaje"
        Me.btnCalcular_P.BackColor = System.Drawing.Color.Silver
        Me.btnCalcular_P.ForeColor = System.Drawing.Color.Red
        Me.btnCalcular_P.Location = New System.Drawing.Point(810, 154)
        Me.btnCalcular_P.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCalcular_P.Name = "btnCalcular_P"
        Me.btnCalcular_P.Size = New System.Drawing.Size(142, 27)
        Me.btnCalcular_P.TabIndex = CON_C_RECTANGULAR
        Me.btnCalcular_P.Text = "Calcular"
        Me.btnCalcular_P.UseVisualStyleBackColor = False
        Me.btnCalcular_P.Visible = False
        Me.pnlEsfuerzos_P.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlEsfuerzos_P.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEsfuerzos_P.Controls.Add(Me.lblColumnas_Rigidez)
        Me.pnlEsfuerzos_P.Controls.Add(Me.radColumnas_Rigidez_10_12)
        Me.pnlEsfuerzos_P.Controls.Add(Me.radColumnas_Rigidez_10_11)
        Me.pnlEsfuerzos_P.Controls.Add(Me.btnPandeoEsbelteces_P)
        Me.pnlEsfuerzos_P.Controls.Add(Me.lblEsbelteces)
        Me.pnlEsfuerzos_P.Controls.Add(Me.btnPandroCargas_P)
        Me.pnlEsfuerzos_P.Controls.Add(Me.lblCargasP)
        Me.pnlEsfuerzos_P.Controls.Add(Me.lblEsfuerzos_P)
        Me.pnlEsfuerzos_P.Location = New System.Drawing.Point(648, 7)
        Me.pnlEsfuerzos_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlEsfuerzos_P.Name = "pnlEsfuerzos_P"
        Me.pnlEsfuerzos_P.Size = New System.Drawing.Size(303, 142)
        Me.pnlEsfuerzos_P.TabIndex = 206
        Me.pnlEsfuerzos_P.Visible = False
        Me.lblColumnas_Rigidez.AutoSize = True
        Me.lblColumnas_Rigidez.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColumnas_Rigidez.Location = New System.Drawing.Point(17, 104)
        Me.lblColumnas_Rigidez.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColumnas_Rigidez.Name = "lblColumnas_Rigidez"
        Me.lblColumnas_Rigidez.Size = New System.Drawing.Size(79, 16)
        Me.lblColumnas_Rigidez.TabIndex = 116
        Me.lblColumnas_Rigidez.Text = "Rigidez EI"
        Me.radColumnas_Rigidez_10_12.AutoSize = True
        Me.radColumnas_Rigidez_10_12.Location = New System.Drawing.Point(97, 113)
        Me.radColumnas_Rigidez_10_12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radColumnas_Rigidez_10_12.Name = "radColumnas_Rigidez_10_12"
        Me.radColumnas_Rigidez_10_12.Size = New System.Drawing.Size(134, 20)
        Me.radColumnas_Rigidez_10_12.TabIndex = 115
        Me.radColumnas_Rigidez_10_12.Text = "0.4 Ec Ig  / (1 + Bd)"
        Me.radColumnas_Rigidez_10_12.UseVisualStyleBackColor = True
        Me.radColumnas_Rigidez_10_11.AutoSize = True
        Me.radColumnas_Rigidez_10_11.Checked = True
        Me.radColumnas_Rigidez_10_11.Location = New System.Drawing.Point(97, 93)
        Me.radColumnas_Rigidez_10_11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radColumnas_Rigidez_10_11.Name = "radColumnas_Rigidez_10_11"
        Me.radColumnas_Rigidez_10_11.Size = New System.Drawing.Size(189, 20)
        Me.radColumnas_Rigidez_10_11.TabIndex = 114
        Me.radColumnas_Rigidez_10_11.TabStop = True
        Me.radColumnas_Rigidez_10_11.Text = "(0.2 Ec Ig + Es Ise) / (1 + Bd)"
        Me.radColumnas_Rigidez_10_11.UseVisualStyleBackColor = True
        Me.btnPandeoEsbelteces_P.BackColor = System.Drawing.Color.Silver
        Me.btnPandeoEsbelteces_P.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPandeoEsbelteces_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPandeoEsbelteces_P.ForeColor = System.Drawing.Color.Black
        Me.btnPandeoEsbelteces_P.Location = New System.Drawing.Point(194, 30)
        Me.btnPandeoEsbelteces_P.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPandeoEsbelteces_P.Name = "btnPandeoEsbelteces_P"
        Me.btnPandeoEsbelteces_P.Size = New System.Drawing.Size(72, 26)
        Me.btnPandeoEsbelteces_P.TabIndex = 8
        Me.btnPandeoEsbelteces_P.Text = "Editar"
        Me.btnPandeoEsbelteces_P.UseVisualStyleBackColor = False
        Me.lblEsbelteces.AutoSize = True
        Me.lblEsbelteces.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsbelteces.Location = New System.Drawing.Point(17, 36)
        Me.lblEsbelteces.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEsbelteces.Name = "lblEsbelteces"
        Me.lblEsbelteces.Size = New System.Drawing.Size(86, 16)
        Me.lblEsbelteces.TabIndex = 113
        Me.lblEsbelteces.Text = "Esbelteces"
        Me.btnPandroCargas_P.BackColor = System.Drawing.Color.Silver
        Me.btnPandroCargas_P.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPandroCargas_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPandroCargas_P.ForeColor = System.Drawing.Color.Black
        Me.btnPandroCargas_P.Location = New System.Drawing.Point(194, 58)
        Me.btnPandroCargas_P.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPandroCargas_P.Name = "btnPandroCargas_P"
        Me.btnPandroCargas_P.Size = New System.Drawing.Size(72, 26)
        Me.btnPandroCargas_P.TabIndex = 9
        Me.btnPandroCargas_P.Text = "Editar"
        Me.btnPandroCargas_P.UseVisualStyleBackColor = False
        Me.lblCargasP.AutoSize = True
        Me.lblCargasP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCargasP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargasP.ForeColor = System.Drawing.Color.Red
        Me.lblCargasP.Location = New System.Drawing.Point(21, 4)
        Me.lblCargasP.Name = "lblCargasP"
        Me.lblCargasP.Size = New System.Drawing.Size(215, 20)
        Me.lblCargasP.TabIndex = 110
        Me.lblCargasP.Text = "Esbelteces, Cargas y Rigidez"
        Me.lblEsfuerzos_P.AutoSize = True
        Me.lblEsfuerzos_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsfuerzos_P.Location = New System.Drawing.Point(17, 64)
        Me.lblEsfuerzos_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEsfuerzos_P.Name = "lblEsfuerzos_P"
        Me.lblEsfuerzos_P.Size = New System.Drawing.Size(58, 16)
        Me.lblEsfuerzos_P.TabIndex = 112
        Me.lblEsfuerzos_P.Text = "Cargas"
        Me.pnlDimensionesP.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlDimensionesP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDimensionesP.Controls.Add(Me.radEstribosCerrados_P)
        Me.pnlDimensionesP.Controls.Add(Me.radZunchos_P)
        Me.pnlDimensionesP.Controls.Add(Me.btnBiblioteca_P)
        Me.pnlDimensionesP.Controls.Add(Me.txtD_P)
        Me.pnlDimensionesP.Controls.Add(Me.lblD_P)
        Me.pnlDimensionesP.Controls.Add(Me.Label12)
        Me.pnlDimensionesP.Controls.Add(Me.lblDx_P)
        Me.pnlDimensionesP.Controls.Add(Me.txtDx_P)
        Me.pnlDimensionesP.Controls.Add(Me.lblDy_P)
        Me.pnlDimensionesP.Controls.Add(Me.lblRec_P)
        Me.pnlDimensionesP.Controls.Add(Me.txtRec_P)
        Me.pnlDimensionesP.Controls.Add(Me.txtDy_P)
        Me.pnlDimensionesP.Location = New System.Drawing.Point(232, 7)
        Me.pnlDimensionesP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlDimensionesP.Name = "pnlDimensionesP"
        Me.pnlDimensionesP.Size = New System.Drawing.Size(189, 175)
        Me.pnlDimensionesP.TabIndex = 166
        Me.pnlDimensionesP.Visible = False
        Me.radEstribosCerrados_P.AutoSize = True
        Me.radEstribosCerrados_P.Checked = True
        Me.radEstribosCerrados_P.Location = New System.Drawing.Point(20, 82)
        Me.radEstribosCerrados_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radEstribosCerrados_P.Name = "radEstribosCerrados_P"
        Me.radEstribosCerrados_P.Size = New System.Drawing.Size(132, 20)
        Me.radEstribosCerrados_P.TabIndex = 4
        Me.radEstribosCerrados_P.TabStop = True
        Me.radEstribosCerrados_P.Text = "Estribos cerrados"
        Me.radEstribosCerrados_P.UseVisualStyleBackColor = True
        Me.radZunchos_P.AutoSize = True
        Me.radZunchos_P.Location = New System.Drawing.Point(20, 100)
        Me.radZunchos_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radZunchos_P.Name = "radZunchos_P"
        Me.radZunchos_P.Size = New System.Drawing.Size(77, 20)
        Me.radZunchos_P.TabIndex = 5
        Me.radZunchos_P.Text = "Zunchos"
        Me.radZunchos_P.UseVisualStyleBackColor = True
        Me.txtD_P.Location = New System.Drawing.Point(100, 58)
        Me.txtD_P.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtD_P.Name = "txtD_P"
        Me.txtD_P.Size = New System.Drawing.Size(52, 22)
        Me.txtD_P.TabIndex = 3
        Me.txtD_P.Text = "0.50"
        Me.txtD_P.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblD_P.AutoSize = True
        Me.lblD_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD_P.Location = New System.Drawing.Point(9, 58)
    End Sub
End Class
