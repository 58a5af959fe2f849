Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Partial Public Class frmPrincipal
	Inherits System.Windows.Forms.Form
#Region "Codigo generado por el diseñador de Windows Forms "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cboEstriboDiametro_F.FormattingEnabled = true
        Me.cboEstriboDiametro_F.Location = New System.Drawing.Point(182, 53)
        Me.cboEstriboDiametro_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEstriboDiametro_F.Name = "cboEstriboDiametro_F"
        Me.cboEstriboDiametro_F.Size = New System.Drawing.Size(59, 24)
        Me.cboEstriboDiametro_F.TabIndex = 24
        Me.cboEstriboDiametro_F.Visible = false
        Me.lblEstriboDiametro_F.AutoSize = true
        Me.lblEstriboDiametro_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEstriboDiametro_F.Location = New System.Drawing.Point(4, 56)
        Me.lblEstriboDiametro_F.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEstriboDiametro_F.Name = "lblEstriboDiametro_F"
        Me.lblEstriboDiametro_F.Size = New System.Drawing.Size(171, 16)
        Me.lblEstriboDiametro_F.TabIndex = 155
        Me.lblEstriboDiametro_F.Text = "Diámetro del  estribo (mm) :"
        Me.lblInferior.AutoSize = true
        Me.lblInferior.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInferior.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblInferior.Location = New System.Drawing.Point(139, 86)
        Me.lblInferior.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInferior.Name = "lblInferior"
        Me.lblInferior.Size = New System.Drawing.Size(56, 16)
        Me.lblInferior.TabIndex = 147
        Me.lblInferior.Text = "Inferior"
        Me.lblArmadura.AutoSize = true
        Me.lblArmadura.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArmadura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblArmadura.Location = New System.Drawing.Point(7, 86)
        Me.lblArmadura.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblArmadura.Name = "lblArmadura"
        Me.lblArmadura.Size = New System.Drawing.Size(94, 16)
        Me.lblArmadura.TabIndex = 146
        Me.lblArmadura.Text = "ARMADURA"
        Me.lblDiametro.AutoSize = true
        Me.lblDiametro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblDiametro.Location = New System.Drawing.Point(4, 112)
        Me.lblDiametro.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDiametro.Name = "lblDiametro"
        Me.lblDiametro.Size = New System.Drawing.Size(144, 16)
        Me.lblDiametro.TabIndex = 145
        Me.lblDiametro.Text = "Diámetro barras (mm) :"
        Me.cboDiamSuperiorF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDiamSuperiorF.FormattingEnabled = true
        Me.cboDiamSuperiorF.Location = New System.Drawing.Point(206, 109)
        Me.cboDiamSuperiorF.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboDiamSuperiorF.Name = "cboDiamSuperiorF"
        Me.cboDiamSuperiorF.Size = New System.Drawing.Size(40, 24)
        Me.cboDiamSuperiorF.TabIndex = 26
        Me.cboDiamInferiorF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDiamInferiorF.FormattingEnabled = true
        Me.cboDiamInferiorF.Location = New System.Drawing.Point(155, 109)
        Me.cboDiamInferiorF.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboDiamInferiorF.Name = "cboDiamInferiorF"
        Me.cboDiamInferiorF.Size = New System.Drawing.Size(40, 24)
        Me.cboDiamInferiorF.TabIndex = 25
        Me.chkLosaUnidireccional.AutoSize = true
        Me.chkLosaUnidireccional.Location = New System.Drawing.Point(70, 57)
        Me.chkLosaUnidireccional.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkLosaUnidireccional.Name = "chkLosaUnidireccional"
        Me.chkLosaUnidireccional.Size = New System.Drawing.Size(146, 20)
        Me.chkLosaUnidireccional.TabIndex = 160
        Me.chkLosaUnidireccional.Text = "Losa Unidireccional"
        Me.chkLosaUnidireccional.UseVisualStyleBackColor = true
        Me.chkLosaUnidireccional.Visible = false
        Me.lblArmado.AutoSize = true
        Me.lblArmado.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArmado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblArmado.ForeColor = System.Drawing.Color.Red
        Me.lblArmado.Location = New System.Drawing.Point(41, 5)
        Me.lblArmado.Name = "lblArmado"
        Me.lblArmado.Size = New System.Drawing.Size(161, 20)
        Me.lblArmado.TabIndex = 159
        Me.lblArmado.Text = "Armado de la sección"
        Me.lblCalculando_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblCalculando_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCalculando_F.Location = New System.Drawing.Point(-101, 70)
        Me.lblCalculando_F.Name = "lblCalculando_F"
        Me.lblCalculando_F.Size = New System.Drawing.Size(293, 92)
        Me.lblCalculando_F.TabIndex = 202
        Me.lblCalculando_F.Text = "Calculando ..."
        Me.lblCalculando_F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCalculando_F.Visible = false
        Me.PicSeccion2_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicSeccion2_F.Image = CType(resources.GetObject("PicSeccion2_F.Image"),System.Drawing.Image)
        Me.PicSeccion2_F.Location = New System.Drawing.Point(378, 40)
        Me.PicSeccion2_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PicSeccion2_F.Name = "PicSeccion2_F"
        Me.PicSeccion2_F.Size = New System.Drawing.Size(233, 131)
        Me.PicSeccion2_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSeccion2_F.TabIndex = 110
        Me.PicSeccion2_F.TabStop = false
        Me.PicSeccion2_F.Visible = false
        Me.picSeccion2A_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion2A_F.Image = CType(resources.GetObject("picSeccion2A_F.Image"),System.Drawing.Image)
        Me.picSeccion2A_F.Location = New System.Drawing.Point(414, 16)
        Me.picSeccion2A_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion2A_F.Name = "picSeccion2A_F"
        Me.picSeccion2A_F.Size = New System.Drawing.Size(152, 128)
        Me.picSeccion2A_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion2A_F.TabIndex = 133
        Me.picSeccion2A_F.TabStop = false
        Me.picSeccion2A_F.Visible = false
        Me.picSeccion1B_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion1B_F.Image = CType(resources.GetObject("picSeccion1B_F.Image"),System.Drawing.Image)
        Me.picSeccion1B_F.Location = New System.Drawing.Point(375, 49)
        Me.picSeccion1B_F.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion1B_F.Name = "picSeccion1B_F"
        Me.picSeccion1B_F.Size = New System.Drawing.Size(227, 137)
        Me.picSeccion1B_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion1B_F.TabIndex = 107
        Me.picSeccion1B_F.TabStop = false
        Me.picSeccion1B_F.Visible = false
        Me.picSeccion5old_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion5old_F.Image = CType(resources.GetObject("picSeccion5old_F.Image"),System.Drawing.Image)
        Me.picSeccion5old_F.Location = New System.Drawing.Point(393, 20)
        Me.picSeccion5old_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picSeccion5old_F.Name = "picSeccion5old_F"
        Me.picSeccion5old_F.Size = New System.Drawing.Size(190, 152)
        Me.picSeccion5old_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion5old_F.TabIndex = 190
        Me.picSeccion5old_F.TabStop = false
        Me.picSeccion5old_F.Visible = false
        Me.pnlFlexionCircularMensaje.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.pnlFlexionCircularMensaje.Controls.Add(Me.lblFlexionCircularMensaje)
        Me.pnlFlexionCircularMensaje.Location = New System.Drawing.Point(480, 431)
        Me.pnlFlexionCircularMensaje.Name = "pnlFlexionCircularMensaje"
        Me.pnlFlexionCircularMensaje.Size = New System.Drawing.Size(241, 166)
        Me.pnlFlexionCircularMensaje.TabIndex = 187
        Me.pnlFlexionCircularMensaje.Visible = false
        Me.lblFlexionCircularMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblFlexionCircularMensaje.ForeColor = System.Drawing.Color.Blue
        Me.lblFlexionCircularMensaje.Location = New System.Drawing.Point(4, 19)
        Me.lblFlexionCircularMensaje.Name = "lblFlexionCircularMensaje"
        Me.lblFlexionCircularMensaje.Size = New System.Drawing.Size(234, 131)
        Me.lblFlexionCircularMensaje.TabIndex = 0
        Me.lblFlexionCircularMensaje.Text = "Para armar la sección se recomienda ir a la pestaña ""Flexión CO"" (Flexión compues"& _ 
    "ta Oblicua). Allí se podrá dimensionar y armar las secciones circulares en un sol"& _ 
    "o paso."
        Me.lblFlexionCircularMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TabFCRectaVerificacion.BackColor = System.Drawing.Color.LightGray
        Me.TabFCRectaVerificacion.Controls.Add(Me.lblInfo1_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.lblCalculando_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.picSeccion2_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.btnGuardar_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.btnCapturar_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.btnDiagramaInteraccion_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.picSeccion1_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.pnlVerificacion)
        Me.TabFCRectaVerificacion.Controls.Add(Me.picDeformaciones_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.pnlArmaduras_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.btnCalcular_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.pnlEsfuerzos_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.pnlDimensiones_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.picSeccion3_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.pnlSeccion_V)
        Me.TabFCRectaVerificacion.Controls.Add(Me.pnlMateriales_V)
        Me.TabFCRectaVerificacion.Location = New System.Drawing.Point(4, 28)
        Me.TabFCRectaVerificacion.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabFCRectaVerificacion.Name = "TabFCRectaVerificacion"
        Me.TabFCRectaVerificacion.Size = New System.Drawing.Size(960, 659)
        Me.TabFCRectaVerificacion.TabIndex = 4
        Me.TabFCRectaVerificacion.Text = "Flexión CR Verif."
        Me.lblCalculando_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblCalculando_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCalculando_V.Location = New System.Drawing.Point(326, 209)
        Me.lblCalculando_V.Name = "lblCalculando_V"
        Me.lblCalculando_V.Size = New System.Drawing.Size(293, 92)
        Me.lblCalculando_V.TabIndex = 201
        Me.lblCalculando_V.Text = "Calculando ..."
        Me.lblCalculando_V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCalculando_V.Visible = false
        Me.picSeccion2_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion2_V.Image = CType(resources.GetObject("picSeccion2_V.Image"),System.Drawing.Image)
        Me.picSeccion2_V.InitialImage = CType(resources.GetObject("picSeccion2_V.InitialImage"),System.Drawing.Image)
        Me.picSeccion2_V.Location = New System.Drawing.Point(387, 20)
        Me.picSeccion2_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion2_V.Name = "picSeccion2_V"
        Me.picSeccion2_V.Size = New System.Drawing.Size(232, 152)
        Me.picSeccion2_V.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion2_V.TabIndex = 188
        Me.picSeccion2_V.TabStop = false
        Me.picSeccion2_V.Visible = false
        Me.btnGuardar_V.BackColor = System.Drawing.Color.Silver
        Me.btnGuardar_V.Location = New System.Drawing.Point(736, 600)
        Me.btnGuardar_V.Name = "btnGuardar_V"
        Me.btnGuardar_V.Size = New System.Drawing.Size(100, 30)
        Me.btnGuardar_V.TabIndex = 17
        Me.btnGuardar_V.Text = "Guardar"
        Me.btnGuardar_V.UseVisualStyleBackColor = false
        Me.btnGuardar_V.Visible = false
        Me.btnCapturar_V.BackColor = System.Drawing.Color.Silver
        Me.btnCapturar_V.Location = New System.Drawing.Point(842, 600)
        Me.btnCapturar_V.Name = "btnCapturar_V"
        Me.btnCapturar_V.Size = New System.Drawing.Size(100, 30)
        Me.btnCapturar_V.TabIndex = 18
        Me.btnCapturar_V.Text = "Capturar"
        Me.btnCapturar_V.UseVisualStyleBackColor = false
        Me.btnCapturar_V.Visible = false
        Me.btnDiagramaInteraccion_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.btnDiagramaInteraccion_V.ForeColor = System.Drawing.Color.Red
        Me.btnDiagramaInteraccion_V.Location = New System.Drawing.Point(730, 532)
        Me.btnDiagramaInteraccion_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDiagramaInteraccion_V.Name = "btnDiagramaInteraccion_V"
        Me.btnDiagramaInteraccion_V.Size = New System.Drawing.Size(128, 45)
        Me.btnDiagramaInteraccion_V.TabIndex = 16
        Me.btnDiagramaInteraccion_V.Text = "Diagrama de interacción"
        Me.btnDiagramaInteraccion_V.UseVisualStyleBackColor = false
        Me.btnDiagramaInteraccion_V.Visible = false
        Me.picSeccion1_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion1_V.Image = CType(resources.GetObject("picSeccion1_V.Image"),System.Drawing.Image)
        Me.picSeccion1_V.Location = New System.Drawing.Point(408, 40)
        Me.picSeccion1_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion1_V.Name = "picSeccion1_V"
        Me.picSeccion1_V.Size = New System.Drawing.Size(187, 180)
        Me.picSeccion1_V.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion1_V.TabIndex = 186
        Me.picSeccion1_V.TabStop = false
        Me.picSeccion1_V.Visible = false
        Me.pnlVerificacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(244,Byte),Integer), CType(CType(244,Byte),Integer), CType(CType(194,Byte),Integer))
        Me.pnlVerificacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlVerificacion.Controls.Add(Me.lblMensajeV)
        Me.pnlVerificacion.Controls.Add(Me.txtCuantia_V)
        Me.pnlVerificacion.Controls.Add(Me.lblCuantia_V)
        Me.pnlVerificacion.Controls.Add(Me.txtAsTot_V)
        Me.pnlVerificacion.Controls.Add(Me.lblAsTot_V)
        Me.pnlVerificacion.Controls.Add(Me.txtPn_V)
        Me.pnlVerificacion.Controls.Add(Me.lblPn_V)
        Me.pnlVerificacion.Controls.Add(Me.txtMn_V)
        Me.pnlVerificacion.Controls.Add(Me.lblMn_V)
        Me.pnlVerificacion.Controls.Add(Me.txtCoef_V)
        Me.pnlVerificacion.Controls.Add(Me.lblCoef_V)
        Me.pnlVerificacion.Controls.Add(Me.lblVerificacion_V)
        Me.pnlVerificacion.Controls.Add(Me.picNotOK_V)
        Me.pnlVerificacion.Controls.Add(Me.picOK_V)
        Me.pnlVerificacion.Location = New System.Drawing.Point(678, 230)
        Me.pnlVerificacion.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlVerificacion.Name = "pnlVerificacion"
        Me.pnlVerificacion.Size = New System.Drawing.Size(215, 298)
        Me.pnlVerificacion.TabIndex = 200
        Me.pnlVerificacion.Visible = false
        Me.lblMensajeV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblMensajeV.ForeColor = System.Drawing.Color.Blue
        Me.lblMensajeV.Location = New System.Drawing.Point(4, 245)
        Me.lblMensajeV.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMensajeV.Name = "lblMensajeV"
        Me.lblMensajeV.Size = New System.Drawing.Size(210, 35)
        Me.lblMensajeV.TabIndex = 194
        Me.lblMensajeV.Text = "No es viga dúctil"
        Me.lblMensajeV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtCuantia_V.BackColor = System.Drawing.Color.White
        Me.txtCuantia_V.Enabled = false
        Me.txtCuantia_V.Location = New System.Drawing.Point(141, 70)
        Me.txtCuantia_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCuantia_V.Name = "txtCuantia_V"
        Me.txtCuantia_V.Size = New System.Drawing.Size(63, 22)
        Me.txtCuantia_V.TabIndex = 193
        Me.txtCuantia_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblCuantia_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCuantia_V.Location = New System.Drawing.Point(15, 74)
        Me.lblCuantia_V.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCuantia_V.Name = "lblCuantia_V"
        Me.lblCuantia_V.Size = New System.Drawing.Size(122, 15)
        Me.lblCuantia_V.TabIndex = 192
        Me.lblCuantia_V.Text = "Cuantía (%) ="
        Me.lblCuantia_V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtAsTot_V.BackColor = System.Drawing.Color.White
        Me.txtAsTot_V.Enabled = false
        Me.txtAsTot_V.Location = New System.Drawing.Point(141, 45)
        Me.txtAsTot_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAsTot_V.Name = "txtAsTot_V"
        Me.txtAsTot_V.Size = New System.Drawing.Size(63, 22)
        Me.txtAsTot_V.TabIndex = 191
        Me.txtAsTot_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblAsTot_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblAsTot_V.Location = New System.Drawing.Point(9, 49)
        Me.lblAsTot_V.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsTot_V.Name = "lblAsTot_V"
        Me.lblAsTot_V.Size = New System.Drawing.Size(122, 15)
        Me.lblAsTot_V.TabIndex = 190
        Me.lblAsTot_V.Text = "Ast (cm2) ="
        Me.lblAsTot_V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtPn_V.BackColor = System.Drawing.Color.White
        Me.txtPn_V.Enabled = false
        Me.txtPn_V.Location = New System.Drawing.Point(141, 95)
        Me.txtPn_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtPn_V.Name = "txtPn_V"
        Me.txtPn_V.Size = New System.Drawing.Size(63, 22)
        Me.txtPn_V.TabIndex = 189
        Me.txtPn_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblPn_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblPn_V.Location = New System.Drawing.Point(15, 99)
        Me.lblPn_V.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPn_V.Name = "lblPn_V"
        Me.lblPn_V.Size = New System.Drawing.Size(122, 15)
        Me.lblPn_V.TabIndex = 188
        Me.lblPn_V.Text = "Pn (kN) ="
        Me.lblPn_V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtMn_V.BackColor = System.Drawing.Color.White
        Me.txtMn_V.Enabled = false
        Me.txtMn_V.Location = New System.Drawing.Point(141, 120)
        Me.txtMn_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMn_V.Name = "txtMn_V"
        Me.txtMn_V.Size = New System.Drawing.Size(63, 22)
        Me.txtMn_V.TabIndex = 187
        Me.txtMn_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblMn_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblMn_V.Location = New System.Drawing.Point(15, 124)
        Me.lblMn_V.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMn_V.Name = "lblMn_V"
        Me.lblMn_V.Size = New System.Drawing.Size(122, 15)
        Me.lblMn_V.TabIndex = 186
        Me.lblMn_V.Text = "Mn (kNm) ="
        Me.lblMn_V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtCoef_V.BackColor = System.Drawing.Color.White
        Me.txtCoef_V.Enabled = false
        Me.txtCoef_V.Location = New System.Drawing.Point(141, 145)
        Me.txtCoef_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCoef_V.Name = "txtCoef_V"
        Me.txtCoef_V.Size = New System.Drawing.Size(63, 22)
        Me.txtCoef_V.TabIndex = 183
        Me.txtCoef_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblCoef_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCoef_V.Location = New System.Drawing.Point(15, 149)
        Me.lblCoef_V.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCoef_V.Name = "lblCoef_V"
        Me.lblCoef_V.Size = New System.Drawing.Size(122, 15)
        Me.lblCoef_V.TabIndex = 182
        Me.lblCoef_V.Text = "Coef. Seg."
        Me.lblCoef_V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVerificacion_V.AutoSize = true
        Me.lblVerificacion_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVerificacion_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblVerificacion_V.ForeColor = System.Drawing.Color.Red
        Me.lblVerificacion_V.Location = New System.Drawing.Point(14, 8)
        Me.lblVerificacion_V.Name = "lblVerificacion_V"
        Me.lblVerificacion_V.Size = New System.Drawing.Size(187, 20)
        Me.lblVerificacion_V.TabIndex = 172
        Me.lblVerificacion_V.Text = "Verificación de la sección"
        Me.picDeformaciones_V.BackColor = System.Drawing.Color.White
        Me.picDeformaciones_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picDeformaciones_V.Location = New System.Drawing.Point(331, 272)
        Me.picDeformaciones_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picDeformaciones_V.Name = "picDeformaciones_V"
        Me.picDeformaciones_V.Size = New System.Drawing.Size(288, 273)
        Me.picDeformaciones_V.TabIndex = 199
        Me.picDeformaciones_V.TabStop = false
        Me.picDeformaciones_V.Visible = false
        Me.pnlArmaduras_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(213,Byte),Integer), CType(CType(237,Byte),Integer), CType(CType(213,Byte),Integer))
        Me.pnlArmaduras_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlArmaduras_V.Controls.Add(Me.lblPegar_A)
        Me.pnlArmaduras_V.Controls.Add(Me.dgvArmaduras_V)
        Me.pnlArmaduras_V.Controls.Add(Me.lblArmadurasDistribucion)
        Me.pnlArmaduras_V.Controls.Add(Me.btnQuitar_A)
        Me.pnlArmaduras_V.Controls.Add(Me.btnAgregar_A)
        Me.pnlArmaduras_V.Controls.Add(Me.btnBorrar_A)
        Me.pnlArmaduras_V.Location = New System.Drawing.Point(70, 272)
        Me.pnlArmaduras_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlArmaduras_V.Name = "pnlArmaduras_V"
        Me.pnlArmaduras_V.Size = New System.Drawing.Size(286, 199)
        Me.pnlArmaduras_V.TabIndex = 197
        Me.pnlArmaduras_V.Visible = false
        Me.lblPegar_A.BackColor = System.Drawing.Color.White
        Me.lblPegar_A.ForeColor = System.Drawing.Color.Blue
        Me.lblPegar_A.Location = New System.Drawing.Point(21, 78)
        Me.lblPegar_A.Name = "lblPegar_A"
        Me.lblPegar_A.Size = New System.Drawing.Size(234, 42)
        Me.lblPegar_A.TabIndex = 118
        Me.lblPegar_A.Text = "Ctrl+V: pega desde planilla de cálculo"
        Me.lblPegar_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.dgvArmaduras_V.AllowUserToAddRows = false
        Me.dgvArmaduras_V.AllowUserToDeleteRows = false
        Me.dgvArmaduras_V.AllowUserToResizeColumns = false
        Me.dgvArmaduras_V.AllowUserToResizeRows = false
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvArmaduras_V.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvArmaduras_V.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArmaduras_V.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvArmaduras_V_Nro, Me.dgvArmaduras_V_Dist, Me.dgvArmaduras_V_As})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.Format = "0.###"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvArmaduras_V.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvArmaduras_V.Location = New System.Drawing.Point(4, 22)
        Me.dgvArmaduras_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvArmaduras_V.Name = "dgvArmaduras_V"
        Me.dgvArmaduras_V.RowHeadersVisible = false
        Me.dgvArmaduras_V.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvArmaduras_V.Size = New System.Drawing.Size(268, 134)
        Me.dgvArmaduras_V.TabIndex = 40
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvArmaduras_V_Nro.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvArmaduras_V_Nro.Frozen = true
        Me.dgvArmaduras_V_Nro.HeaderText = "Nro."
        Me.dgvArmaduras_V_Nro.Name = "dgvArmaduras_V_Nro"
        Me.dgvArmaduras_V_Nro.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvArmaduras_V_Nro.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvArmaduras_V_Nro.ToolTipText = "Número de identificación del nivel de armadura"
        Me.dgvArmaduras_V_Nro.Width = 50
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvArmaduras_V_Dist.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvArmaduras_V_Dist.HeaderText = "y (m)"
        Me.dgvArmaduras_V_Dist.Name = "dgvArmaduras_V_Dist"
        Me.dgvArmaduras_V_Dist.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvArmaduras_V_Dist.ToolTipText = "Distancia desde el borde inferior al baricentro del nivel de armaduras"
        Me.dgvArmaduras_V_Dist.Width = 89
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvArmaduras_V_As.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvArmaduras_V_As.HeaderText = "As (cm2)"
        Me.dgvArmaduras_V_As.Name = "dgvArmaduras_V_As"
        Me.dgvArmaduras_V_As.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvArmaduras_V_As.ToolTipText = "Area total del nivel de armaduras"
        Me.dgvArmaduras_V_As.Width = 89
        Me.lblArmadurasDistribucion.AutoSize = true
        Me.lblArmadurasDistribucion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArmadurasDistribucion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblArmadurasDistribucion.ForeColor = System.Drawing.Color.Red
        Me.lblArmadurasDistribucion.Location = New System.Drawing.Point(20, 4)
        Me.lblArmadurasDistribucion.Name = "lblArmadurasDistribucion"
        Me.lblArmadurasDistribucion.Size = New System.Drawing.Size(194, 20)
        Me.lblArmadurasDistribucion.TabIndex = 109
        Me.lblArmadurasDistribucion.Text = "Distribución de armaduras"
        Me.btnCalcular_V.BackColor = System.Drawing.Color.Silver
        Me.btnCalcular_V.ForeColor = System.Drawing.Color.Red
        Me.btnCalcular_V.Location = New System.Drawing.Point(154, 484)
        Me.btnCalcular_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCalcular_V.Name = "btnCalcular_V"
        Me.btnCalcular_V.Size = New System.Drawing.Size(142, 27)
        Me.btnCalcular_V.TabIndex = 15
        Me.btnCalcular_V.Text = "Verificar"
        Me.btnCalcular_V.UseVisualStyleBackColor = false
        Me.btnCalcular_V.Visible = false
        Me.pnlEsfuerzos_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(213,Byte),Integer), CType(CType(237,Byte),Integer), CType(CType(213,Byte),Integer))
        Me.pnlEsfuerzos_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEsfuerzos_V.Controls.Add(Me.lblPegar_V)
        Me.pnlEsfuerzos_V.Controls.Add(Me.dgvEsfuerzos_V)
        Me.pnlEsfuerzos_V.Controls.Add(Me.lblEsfuerzos_V)
        Me.pnlEsfuerzos_V.Controls.Add(Me.btnQuitar_V)
        Me.pnlEsfuerzos_V.Controls.Add(Me.btnAgregar_V)
        Me.pnlEsfuerzos_V.Controls.Add(Me.btnBorrar_V)
        Me.pnlEsfuerzos_V.Location = New System.Drawing.Point(634, 40)
        Me.pnlEsfuerzos_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlEsfuerzos_V.Name = "pnlEsfuerzos_V"
        Me.pnlEsfuerzos_V.Size = New System.Drawing.Size(317, 199)
        Me.pnlEsfuerzos_V.TabIndex = 195
        Me.pnlEsfuerzos_V.Visible = false
        Me.lblPegar_V.BackColor = System.Drawing.Color.White
        Me.lblPegar_V.ForeColor = System.Drawing.Color.Blue
        Me.lblPegar_V.Location = New System.Drawing.Point(40, 70)
        Me.lblPegar_V.Name = "lblPegar_V"
        Me.lblPegar_V.Size = New System.Drawing.Size(234, 42)
        Me.lblPegar_V.TabIndex = 117
        Me.lblPegar_V.Text = "Ctrl+V: pega desde planilla de cálculo"
        Me.lblPegar_V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.dgvEsfuerzos_V.AllowUserToAddRows = false
        Me.dgvEsfuerzos_V.AllowUserToDeleteRows = false
        Me.dgvEsfuerzos_V.AllowUserToResizeColumns = false
        Me.dgvEsfuerzos_V.AllowUserToResizeRows = false
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEsfuerzos_V.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvEsfuerzos_V.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEsfuerzos_V.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvEsfuerzos_V_Est, Me.dgvEsfuerzos_V_Pu, Me.dgvEsfuerzos_V_Mu, Me.dgvEsfuerzos_V_Ast})
        Me.dgvEsfuerzos_V.Location = New System.Drawing.Point(20, 22)
        Me.dgvEsfuerzos_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvEsfuerzos_V.Name = "dgvEsfuerzos_V"
        Me.dgvEsfuerzos_V.RowHeadersVisible = false
        Me.dgvEsfuerzos_V.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEsfuerzos_V.Size = New System.Drawing.Size(279, 134)
        Me.dgvEsfuerzos_V.TabIndex = 7
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_V_Est.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvEsfuerzos_V_Est.Frozen = true
        Me.dgvEsfuerzos_V_Est.HeaderText = "Est."
        Me.dgvEsfuerzos_V_Est.Name = "dgvEsfuerzos_V_Est"
        Me.dgvEsfuerzos_V_Est.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEsfuerzos_V_Est.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_V_Est.ToolTipText = "Número de estado o combinación de cargas"
        Me.dgvEsfuerzos_V_Est.Width = 45
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_V_Pu.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvEsfuerzos_V_Pu.HeaderText = "Pu (kN)"
        Me.dgvEsfuerzos_V_Pu.Name = "dgvEsfuerzos_V_Pu"
        Me.dgvEsfuerzos_V_Pu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_V_Pu.ToolTipText = "Esfuerzo axial mayorado (compresión es positivo)"
        Me.dgvEsfuerzos_V_Pu.Width = 80
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_V_Mu.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvEsfuerzos_V_Mu.HeaderText = "Mu (kNm)"
        Me.dgvEsfuerzos_V_Mu.Name = "dgvEsfuerzos_V_Mu"
        Me.dgvEsfuerzos_V_Mu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_V_Mu.ToolTipText = "Momento flexor mayorado (se toma siempre positivo: compresión en el borde superio"& _ 
    "r)"
        Me.dgvEsfuerzos_V_Mu.Width = 80
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_V_Ast.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvEsfuerzos_V_Ast.HeaderText = "Ast (cm2)"
        Me.dgvEsfuerzos_V_Ast.MinimumWidth = 80
        Me.dgvEsfuerzos_V_Ast.Name = "dgvEsfuerzos_V_Ast"
        Me.dgvEsfuerzos_V_Ast.ReadOnly = true
        Me.dgvEsfuerzos_V_Ast.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_V_Ast.ToolTipText = "Armadura total necesaria en cm2"
        Me.dgvEsfuerzos_V_Ast.Visible = false
        Me.dgvEsfuerzos_V_Ast.Width = 80
        Me.lblEsfuerzos_V.AutoSize = true
        Me.lblEsfuerzos_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsfuerzos_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEsfuerzos_V.ForeColor = System.Drawing.Color.Red
        Me.lblEsfuerzos_V.Location = New System.Drawing.Point(73, 4)
        Me.lblEsfuerzos_V.Name = "lblEsfuerzos_V"
        Me.lblEsfuerzos_V.Size = New System.Drawing.Size(163, 20)
        Me.lblEsfuerzos_V.TabIndex = 109
        Me.lblEsfuerzos_V.Text = "Esfuerzos mayorados"
        Me.pnlDimensiones_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(213,Byte),Integer), CType(CType(237,Byte),Integer), CType(CType(213,Byte),Integer))
        Me.pnlDimensiones_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDimensiones_V.Controls.Add(Me.pnlColumnaViga_V)
        Me.pnlDimensiones_V.Controls.Add(Me.radZunchos_V)
        Me.pnlDimensiones_V.Controls.Add(Me.radEstribosCerrados_V)
        Me.pnlDimensiones_V.Controls.Add(Me.lblDPrima_V)
        Me.pnlDimensiones_V.Controls.Add(Me.txtDPrima_V)
        Me.pnlDimensiones_V.Controls.Add(Me.Label6)
        Me.pnlDimensiones_V.Controls.Add(Me.lblBw_V)
        Me.pnlDimensiones_V.Controls.Add(Me.txtBw_V)
        Me.pnlDimensiones_V.Controls.Add(Me.lblH_V)
        Me.pnlDimensiones_V.Controls.Add(Me.txtH_V)
        Me.pnlDimensiones_V.Controls.Add(Me.lblHf_V)
        Me.pnlDimensiones_V.Controls.Add(Me.txtHf_V)
        Me.pnlDimensiones_V.Controls.Add(Me.lblB_V)
        Me.pnlDimensiones_V.Controls.Add(Me.txtB_V)
        Me.pnlDimensiones_V.Location = New System.Drawing.Point(196, 40)
        Me.pnlDimensiones_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlDimensiones_V.Name = "pnlDimensiones_V"
        Me.pnlDimensiones_V.Size = New System.Drawing.Size(173, 209)
        Me.pnlDimensiones_V.TabIndex = 164
        Me.pnlDimensiones_V.Visible = false
        Me.pnlColumnaViga_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(213,Byte),Integer), CType(CType(237,Byte),Integer), CType(CType(213,Byte),Integer))
        Me.pnlColumnaViga_V.Controls.Add(Me.radColumna_V)
        Me.pnlColumnaViga_V.Controls.Add(Me.radViga_V)
        Me.pnlColumnaViga_V.Location = New System.Drawing.Point(3, 155)
        Me.pnlColumnaViga_V.Name = "pnlColumnaViga_V"
        Me.pnlColumnaViga_V.Size = New System.Drawing.Size(169, 49)
        Me.pnlColumnaViga_V.TabIndex = 114
        Me.radColumna_V.AutoSize = true
        Me.radColumna_V.Checked = true
        Me.radColumna_V.Location = New System.Drawing.Point(6, 4)
        Me.radColumna_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radColumna_V.Name = "radColumna_V"
        Me.radColumna_V.Size = New System.Drawing.Size(153, 20)
        Me.radColumna_V.TabIndex = 8
        Me.radColumna_V.TabStop = true
        Me.radColumna_V.Text = "Tratar como columna"
        Me.radColumna_V.UseVisualStyleBackColor = true
        Me.radViga_V.AutoSize = true
        Me.radViga_V.Location = New System.Drawing.Point(6, 23)
        Me.radViga_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radViga_V.Name = "radViga_V"
        Me.radViga_V.Size = New System.Drawing.Size(128, 20)
        Me.radViga_V.TabIndex = 9
        Me.radViga_V.TabStop = true
        Me.radViga_V.Text = "Tratar como viga"
        Me.radViga_V.UseVisualStyleBackColor = true
        Me.radZunchos_V.AutoSize = true
        Me.radZunchos_V.Location = New System.Drawing.Point(25, 170)
        Me.radZunchos_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radZunchos_V.Name = "radZunchos_V"
        Me.radZunchos_V.Size = New System.Drawing.Size(77, 20)
        Me.radZunchos_V.TabIndex = 6
        Me.radZunchos_V.Text = "Zunchos"
        Me.radZunchos_V.UseVisualStyleBackColor = true
        Me.radEstribosCerrados_V.AutoSize = true
        Me.radEstribosCerrados_V.Checked = true
        Me.radEstribosCerrados_V.Location = New System.Drawing.Point(25, 151)
        Me.radEstribosCerrados_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.radEstribosCerrados_V.Name = "radEstribosCerrados_V"
        Me.radEstribosCerrados_V.Size = New System.Drawing.Size(132, 20)
        Me.radEstribosCerrados_V.TabIndex = 5
        Me.radEstribosCerrados_V.TabStop = true
        Me.radEstribosCerrados_V.Text = "Estribos cerrados"
        Me.radEstribosCerrados_V.UseVisualStyleBackColor = true
        Me.lblDPrima_V.AutoSize = true
        Me.lblDPrima_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblDPrima_V.Location = New System.Drawing.Point(22, 34)
        Me.lblDPrima_V.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDPrima_V.Name = "lblDPrima_V"
        Me.lblDPrima_V.Size = New System.Drawing.Size(51, 16)
        Me.lblDPrima_V.TabIndex = 100
        Me.lblDPrima_V.Text = "d' (m) ="
        Me.lblDPrima_V.Visible = false
        Me.txtDPrima_V.Location = New System.Drawing.Point(112, 31)
        Me.txtDPrima_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDPrima_V.Name = "txtDPrima_V"
        Me.txtDPrima_V.Size = New System.Drawing.Size(52, 22)
        Me.txtDPrima_V.TabIndex = 0
        Me.txtDPrima_V.Text = "0.04"
        Me.txtDPrima_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDPrima_V.Visible = false
        Me.Label6.AutoSize = true
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(38, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 20)
        Me.Label6.TabIndex = 110
        Me.Label6.Text = "Geometría"
        Me.lblBw_V.AutoSize = true
        Me.lblBw_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblBw_V.Location = New System.Drawing.Point(22, 59)
        Me.lblBw_V.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBw_V.Name = "lblBw_V"
        Me.lblBw_V.Size = New System.Drawing.Size(57, 16)
        Me.lblBw_V.TabIndex = 2
        Me.lblBw_V.Text = "bw (m) ="
        Me.lblBw_V.Visible = false
        Me.txtBw_V.Location = New System.Drawing.Point(112, 57)
        Me.txtBw_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBw_V.Name = "txtBw_V"
        Me.txtBw_V.Size = New System.Drawing.Size(52, 22)
        Me.txtBw_V.TabIndex = 1
        Me.txtBw_V.Text = "0.20"
        Me.txtBw_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBw_V.Visible = false
        Me.lblH_V.AutoSize = true
        Me.lblH_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblH_V.Location = New System.Drawing.Point(22, 85)
        Me.lblH_V.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblH_V.Name = "lblH_V"
        Me.lblH_V.Size = New System.Drawing.Size(47, 16)
        Me.lblH_V.TabIndex = 6
        Me.lblH_V.Text = "h (m) ="
        Me.lblH_V.Visible = false
        Me.txtH_V.Location = New System.Drawing.Point(112, 82)
        Me.txtH_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtH_V.Name = "txtH_V"
        Me.txtH_V.Size = New System.Drawing.Size(52, 22)
        Me.txtH_V.TabIndex = 2
        Me.txtH_V.Text = "0.50"
        Me.txtH_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtH_V.Visible = false
        Me.lblHf_V.AutoSize = true
        Me.lblHf_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblHf_V.Location = New System.Drawing.Point(22, 136)
        Me.lblHf_V.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHf_V.Name = "lblHf_V"
        Me.lblHf_V.Size = New System.Drawing.Size(47, 16)
        Me.lblHf_V.TabIndex = 8
        Me.lblHf_V.Text = "hf (m)="
        Me.lblHf_V.Visible = false
        Me.txtHf_V.Location = New System.Drawing.Point(112, 134)
        Me.txtHf_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtHf_V.Name = "txtHf_V"
        Me.txtHf_V.Size = New System.Drawing.Size(51, 22)
        Me.txtHf_V.TabIndex = 4
        Me.txtHf_V.Text = "0.12"
        Me.txtHf_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHf_V.Visible = false
        Me.lblB_V.AutoSize = true
        Me.lblB_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblB_V.Location = New System.Drawing.Point(22, 110)
        Me.lblB_V.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblB_V.Name = "lblB_V"
        Me.lblB_V.Size = New System.Drawing.Size(45, 16)
        Me.lblB_V.TabIndex = 14
        Me.lblB_V.Text = "b (m)="
        Me.lblB_V.Visible = false
        Me.txtB_V.Location = New System.Drawing.Point(112, 108)
        Me.txtB_V.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtB_V.Name = "txtB_V"
        Me.txtB_V.Size = New System.Drawing.Size(52, 22)
        Me.txtB_V.TabIndex = 3
        Me.txtB_V.Text = "0.60"
        Me.txtB_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtB_V.Visible = false
        Me.picSeccion3_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion3_V.Image = CType(resources.GetObject("picSeccion3_V.Image"),System.Drawing.Image)
        Me.picSeccion3_V.Location = New System.Drawing.Point(417, 34)
        Me.picSeccion3_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picSeccion3_V.Name = "picSeccion3_V"
        Me.picSeccion3_V.Size = New System.Drawing.Size(134, 99)
        Me.picSeccion3_V.TabIndex = 190
        Me.picSeccion3_V.TabStop = false
        Me.picSeccion3_V.Visible = false
        Me.pnlSeccion_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(213,Byte),Integer), CType(CType(237,Byte),Integer), CType(CType(213,Byte),Integer))
        Me.pnlSeccion_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeccion_V.Controls.Add(Me.Label5)
        Me.pnlSeccion_V.Controls.Add(Me.picMenu_V3)
        Me.pnlSeccion_V.Controls.Add(Me.picMenu_V3A)
        Me.pnlSeccion_V.Controls.Add(Me.picMenu_V1)
        Me.pnlSeccion_V.Controls.Add(Me.picMenu_V1A)
        Me.pnlSeccion_V.Controls.Add(Me.picMenu_V2)
        Me.pnlSeccion_V.Controls.Add(Me.picMenu_V2A)
        Me.pnlSeccion_V.Location = New System.Drawing.Point(4, 40)
        Me.pnlSeccion_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlSeccion_V.Name = "pnlSeccion_V"
        Me.pnlSeccion_V.Size = New System.Drawing.Size(180, 209)
        Me.pnlSeccion_V.TabIndex = 163
        Me.Label5.AutoSize = true
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(40, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(164, 20)
        Me.Label5.TabIndex = 125
        Me.Label5.Text = "Elija el tipo de sección"
        Me.pnlMateriales_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(213,Byte),Integer), CType(CType(237,Byte),Integer), CType(CType(213,Byte),Integer))
        Me.pnlMateriales_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMateriales_V.Controls.Add(Me.lblFy_V)
        Me.pnlMateriales_V.Controls.Add(Me.lblFc_V)
        Me.pnlMateriales_V.Controls.Add(Me.lblMateriales_V)
        Me.pnlMateriales_V.Location = New System.Drawing.Point(70, 40)
        Me.pnlMateriales_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlMateriales_V.Name = "pnlMateriales_V"
        Me.pnlMateriales_V.Size = New System.Drawing.Size(173, 123)
        Me.pnlMateriales_V.TabIndex = 203
        Me.pnlMateriales_V.Visible = false
        Me.lblFy_V.AutoSize = true
        Me.lblFy_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblFy_V.Location = New System.Drawing.Point(30, 81)
        Me.lblFy_V.Name = "lblFy_V"
        Me.lblFy_V.Size = New System.Drawing.Size(96, 20)
        Me.lblFy_V.TabIndex = 194
        Me.lblFy_V.Text = "f'c = 30 MPa"
        Me.lblFc_V.AutoSize = true
        Me.lblFc_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblFc_V.Location = New System.Drawing.Point(30, 52)
        Me.lblFc_V.Name = "lblFc_V"
        Me.lblFc_V.Size = New System.Drawing.Size(101, 20)
        Me.lblFc_V.TabIndex = 193
        Me.lblFc_V.Text = "fy = 420 MPa"
        Me.lblMateriales_V.AutoSize = true
        Me.lblMateriales_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMateriales_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblMateriales_V.ForeColor = System.Drawing.Color.Red
        Me.lblMateriales_V.Location = New System.Drawing.Point(44, 4)
        Me.lblMateriales_V.Name = "lblMateriales_V"
        Me.lblMateriales_V.Size = New System.Drawing.Size(82, 20)
        Me.lblMateriales_V.TabIndex = 126
        Me.lblMateriales_V.Text = "Materiales"
        Me.tabFCOblicua.BackColor = System.Drawing.Color.LightGray
        Me.tabFCOblicua.Controls.Add(Me.btnSuperficieInteraccion)
        Me.tabFCOblicua.Controls.Add(Me.btnDiagramaInteraccionMxMy_O)
        Me.tabFCOblicua.Controls.Add(Me.picDI_O)
        Me.tabFCOblicua.Controls.Add(Me.lblCalculando_O)
        Me.tabFCOblicua.Controls.Add(Me.btnGuardar_O)
        Me.tabFCOblicua.Controls.Add(Me.btnCapturar_O)
        Me.tabFCOblicua.Controls.Add(Me.btnDiagramaInteraccionPM_O)
        Me.tabFCOblicua.Controls.Add(Me.picDeformaciones_O)
        Me.tabFCOblicua.Controls.Add(Me.pnlArmaduras_O)
        Me.tabFCOblicua.Controls.Add(Me.btnCalcular_O)
        Me.tabFCOblicua.Controls.Add(Me.pnlEsfuerzos_O)
        Me.tabFCOblicua.Controls.Add(Me.picArmaduras_O)
        Me.tabFCOblicua.Controls.Add(Me.pnlDimensionesO)
        Me.tabFCOblicua.Controls.Add(Me.picSeccionO2)
        Me.tabFCOblicua.Controls.Add(Me.picSeccionO1)
        Me.tabFCOblicua.Controls.Add(Me.pnlSeccion_O)
        Me.tabFCOblicua.Controls.Add(Me.pnlMateriales_O)
        Me.tabFCOblicua.Location = New System.Drawing.Point(4, 28)
        Me.tabFCOblicua.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabFCOblicua.Name = "tabFCOblicua"
        Me.tabFCOblicua.Size = New System.Drawing.Size(960, 659)
        Me.tabFCOblicua.TabIndex = 3
        Me.tabFCOblicua.Text = "Flexión CO"
        Me.btnSuperficieInteraccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.btnSuperficieInteraccion.ForeColor = System.Drawing.Color.Red
        Me.btnSuperficieInteraccion.Location = New System.Drawing.Point(363, 603)
        Me.btnSuperficieInteraccion.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSuperficieInteraccion.Name = "btnSuperficieInteraccion"
        Me.btnSuperficieInteraccion.Size = New System.Drawing.Size(137, 45)
        Me.btnSuperficieInteraccion.TabIndex = 207
        Me.btnSuperficieInteraccion.Text = "Superficie de interacción P-Mx-My"
        Me.btnSuperficieInteraccion.UseVisualStyleBackColor = false
        Me.btnSuperficieInteraccion.Visible = false
        Me.btnDiagramaInteraccionMxMy_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.btnDiagramaInteraccionMxMy_O.ForeColor = System.Drawing.Color.Red
        Me.btnDiagramaInteraccionMxMy_O.Location = New System.Drawing.Point(643, 575)
        Me.btnDiagramaInteraccionMxMy_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDiagramaInteraccionMxMy_O.Name = "btnDiagramaInteraccionMxMy_O"
        Me.btnDiagramaInteraccionMxMy_O.Size = New System.Drawing.Size(137, 45)
        Me.btnDiagramaInteraccionMxMy_O.TabIndex = 206
        Me.btnDiagramaInteraccionMxMy_O.Text = "Diagrama de interacción Mx-My"
        Me.btnDiagramaInteraccionMxMy_O.UseVisualStyleBackColor = false
        Me.btnDiagramaInteraccionMxMy_O.Visible = false
        Me.picDI_O.BackColor = System.Drawing.Color.White
        Me.picDI_O.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picDI_O.Image = CType(resources.GetObject("picDI_O.Image"),System.Drawing.Image)
        Me.picDI_O.Location = New System.Drawing.Point(786, 511)
        Me.picDI_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picDI_O.Name = "picDI_O"
        Me.picDI_O.Size = New System.Drawing.Size(166, 138)
        Me.picDI_O.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDI_O.TabIndex = 205
        Me.picDI_O.TabStop = false
        Me.picDI_O.Visible = false
        Me.lblCalculando_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblCalculando_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCalculando_O.Location = New System.Drawing.Point(299, 238)
        Me.lblCalculando_O.Name = "lblCalculando_O"
        Me.lblCalculando_O.Size = New System.Drawing.Size(293, 92)
        Me.lblCalculando_O.TabIndex = 200
        Me.lblCalculando_O.Text = "Calculando ..."
        Me.lblCalculando_O.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCalculando_O.Visible = false
        Me.btnGuardar_O.BackColor = System.Drawing.Color.Silver
        Me.btnGuardar_O.Location = New System.Drawing.Point(7, 603)
        Me.btnGuardar_O.Name = "btnGuardar_O"
        Me.btnGuardar_O.Size = New System.Drawing.Size(100, 30)
        Me.btnGuardar_O.TabIndex = 20
        Me.btnGuardar_O.Text = "Guardar"
        Me.btnGuardar_O.UseVisualStyleBackColor = false
        Me.btnGuardar_O.Visible = false
        Me.btnCapturar_O.BackColor = System.Drawing.Color.Silver
        Me.btnCapturar_O.Location = New System.Drawing.Point(114, 603)
        Me.btnCapturar_O.Name = "btnCapturar_O"
        Me.btnCapturar_O.Size = New System.Drawing.Size(100, 30)
        Me.btnCapturar_O.TabIndex = 21
        Me.btnCapturar_O.Text = "Capturar"
        Me.btnCapturar_O.UseVisualStyleBackColor = false
        Me.btnCapturar_O.Visible = false
        Me.btnDiagramaInteraccionPM_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.btnDiagramaInteraccionPM_O.ForeColor = System.Drawing.Color.Red
        Me.btnDiagramaInteraccionPM_O.Location = New System.Drawing.Point(643, 529)
        Me.btnDiagramaInteraccionPM_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDiagramaInteraccionPM_O.Name = "btnDiagramaInteraccionPM_O"
        Me.btnDiagramaInteraccionPM_O.Size = New System.Drawing.Size(137, 45)
        Me.btnDiagramaInteraccionPM_O.TabIndex = 19
        Me.btnDiagramaInteraccionPM_O.Text = "Diagrama de interacción P-M"
    End Sub
#End Region 
End Class
