Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'lblD_P
        '
        Me.lblD_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblD_P.Name = "lblD_P"
        Me.lblD_P.Size = New System.Drawing.Size(50, 16)
        Me.lblD_P.TabIndex = 112
        Me.lblD_P.Text = "D (m) ="
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(38, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 20)
        Me.Label12.TabIndex = 110
        Me.Label12.Text = "Geometría"
        '
        'lblDx_P
        '
        Me.lblDx_P.AutoSize = True
        Me.lblDx_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDx_P.Location = New System.Drawing.Point(9, 57)
        Me.lblDx_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDx_P.Name = "lblDx_P"
        Me.lblDx_P.Size = New System.Drawing.Size(56, 16)
        Me.lblDx_P.TabIndex = 2
        Me.lblDx_P.Text = "Dx (m) ="
        '
        'txtDx_P
        '
        Me.txtDx_P.Location = New System.Drawing.Point(100, 54)
        Me.txtDx_P.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDx_P.Name = "txtDx_P"
        Me.txtDx_P.Size = New System.Drawing.Size(52, 22)
        Me.txtDx_P.TabIndex = 1
        Me.txtDx_P.Text = "0.20"
        Me.txtDx_P.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDy_P
        '
        Me.lblDy_P.AutoSize = True
        Me.lblDy_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDy_P.Location = New System.Drawing.Point(9, 81)
        Me.lblDy_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDy_P.Name = "lblDy_P"
        Me.lblDy_P.Size = New System.Drawing.Size(57, 16)
        Me.lblDy_P.TabIndex = 6
        Me.lblDy_P.Text = "Dy (m) ="
        '
        'lblRec_P
        '
        Me.lblRec_P.AutoSize = True
        Me.lblRec_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRec_P.Location = New System.Drawing.Point(9, 33)
        Me.lblRec_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRec_P.Name = "lblRec_P"
        Me.lblRec_P.Size = New System.Drawing.Size(83, 16)
        Me.lblRec_P.TabIndex = 37
        Me.lblRec_P.Text = "Recub. (m) ="
        '
        'txtRec_P
        '
        Me.txtRec_P.Location = New System.Drawing.Point(100, 30)
        Me.txtRec_P.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtRec_P.Name = "txtRec_P"
        Me.txtRec_P.Size = New System.Drawing.Size(52, 22)
        Me.txtRec_P.TabIndex = 0
        Me.txtRec_P.Text = "0.02"
        Me.txtRec_P.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDy_P
        '
        Me.txtDy_P.Location = New System.Drawing.Point(100, 78)
        Me.txtDy_P.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDy_P.Name = "txtDy_P"
        Me.txtDy_P.Size = New System.Drawing.Size(52, 22)
        Me.txtDy_P.TabIndex = 2
        Me.txtDy_P.Text = "0.40"
        Me.txtDy_P.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlComentarios_P
        '
        Me.pnlComentarios_P.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.pnlComentarios_P.Controls.Add(Me.lblCalculando_P)
        Me.pnlComentarios_P.Controls.Add(Me.rtfPandeoY)
        Me.pnlComentarios_P.Controls.Add(Me.rtfPandeoX)
        Me.pnlComentarios_P.Controls.Add(Me.rtfPandeoCargas)
        Me.pnlComentarios_P.Location = New System.Drawing.Point(17, 187)
        Me.pnlComentarios_P.Name = "pnlComentarios_P"
        Me.pnlComentarios_P.Size = New System.Drawing.Size(934, 211)
        Me.pnlComentarios_P.TabIndex = 211
        Me.pnlComentarios_P.Visible = False
        '
        'lblCalculando_P
        '
        Me.lblCalculando_P.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCalculando_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalculando_P.Location = New System.Drawing.Point(332, -11)
        Me.lblCalculando_P.Name = "lblCalculando_P"
        Me.lblCalculando_P.Size = New System.Drawing.Size(293, 92)
        Me.lblCalculando_P.TabIndex = 205
        Me.lblCalculando_P.Text = "Calculando ..."
        Me.lblCalculando_P.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCalculando_P.Visible = False
        '
        'rtfPandeoY
        '
        Me.rtfPandeoY.BackColor = System.Drawing.Color.White
        Me.rtfPandeoY.Location = New System.Drawing.Point(557, 3)
        Me.rtfPandeoY.Name = "rtfPandeoY"
        Me.rtfPandeoY.ReadOnly = True
        Me.rtfPandeoY.Size = New System.Drawing.Size(372, 205)
        Me.rtfPandeoY.TabIndex = 206
        Me.rtfPandeoY.Text = ""
        '
        'rtfPandeoX
        '
        Me.rtfPandeoX.BackColor = System.Drawing.Color.White
        Me.rtfPandeoX.Location = New System.Drawing.Point(179, 3)
        Me.rtfPandeoX.Name = "rtfPandeoX"
        Me.rtfPandeoX.ReadOnly = True
        Me.rtfPandeoX.Size = New System.Drawing.Size(372, 205)
        Me.rtfPandeoX.TabIndex = 2
        Me.rtfPandeoX.Text = ""
        '
        'rtfPandeoCargas
        '
        Me.rtfPandeoCargas.BackColor = System.Drawing.Color.White
        Me.rtfPandeoCargas.Location = New System.Drawing.Point(7, 3)
        Me.rtfPandeoCargas.Name = "rtfPandeoCargas"
        Me.rtfPandeoCargas.ReadOnly = True
        Me.rtfPandeoCargas.Size = New System.Drawing.Size(165, 205)
        Me.rtfPandeoCargas.TabIndex = 1
        Me.rtfPandeoCargas.Text = ""
        '
        'picSeccionP1
        '
        Me.picSeccionP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccionP1.Image = CType(resources.GetObject("picSeccionP1.Image"), System.Drawing.Image)
        Me.picSeccionP1.Location = New System.Drawing.Point(438, 6)
        Me.picSeccionP1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccionP1.Name = "picSeccionP1"
        Me.picSeccionP1.Size = New System.Drawing.Size(195, 175)
        Me.picSeccionP1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccionP1.TabIndex = 204
        Me.picSeccionP1.TabStop = False
        Me.picSeccionP1.Visible = False
        '
        'picSeccionP2
        '
        Me.picSeccionP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccionP2.Image = CType(resources.GetObject("picSeccionP2.Image"), System.Drawing.Image)
        Me.picSeccionP2.Location = New System.Drawing.Point(437, 6)
        Me.picSeccionP2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccionP2.Name = "picSeccionP2"
        Me.picSeccionP2.Size = New System.Drawing.Size(195, 175)
        Me.picSeccionP2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccionP2.TabIndex = 203
        Me.picSeccionP2.TabStop = False
        Me.picSeccionP2.Visible = False
        '
        'pnlSeccion_P
        '
        Me.pnlSeccion_P.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlSeccion_P.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeccion_P.Controls.Add(Me.Label10)
        Me.pnlSeccion_P.Controls.Add(Me.picMenu_P2)
        Me.pnlSeccion_P.Controls.Add(Me.picMenu_P1)
        Me.pnlSeccion_P.Controls.Add(Me.picMenu_P1A)
        Me.pnlSeccion_P.Controls.Add(Me.picMenu_P2A)
        Me.pnlSeccion_P.Location = New System.Drawing.Point(17, 7)
        Me.pnlSeccion_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlSeccion_P.Name = "pnlSeccion_P"
        Me.pnlSeccion_P.Size = New System.Drawing.Size(199, 175)
        Me.pnlSeccion_P.TabIndex = 165
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(CON_C_RECTANGULAR, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(164, 20)
        Me.Label10.TabIndex = 125
        Me.Label10.Text = "Elija el tipo de sección"
        '
        'pnlMateriales_P
        '
        Me.pnlMateriales_P.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlMateriales_P.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMateriales_P.Controls.Add(Me.lblFy_P)
        Me.pnlMateriales_P.Controls.Add(Me.lblFc_P)
        Me.pnlMateriales_P.Controls.Add(Me.Label13)
        Me.pnlMateriales_P.Location = New System.Drawing.Point(17, 7)
        Me.pnlMateriales_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlMateriales_P.Name = "pnlMateriales_P"
        Me.pnlMateriales_P.Size = New System.Drawing.Size(173, 123)
        Me.pnlMateriales_P.TabIndex = 212
        Me.pnlMateriales_P.Visible = False
        '
        'lblFy_P
        '
        Me.lblFy_P.AutoSize = True
        Me.lblFy_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFy_P.Location = New System.Drawing.Point(30, 81)
        Me.lblFy_P.Name = "lblFy_P"
        Me.lblFy_P.Size = New System.Drawing.Size(96, 20)
        Me.lblFy_P.TabIndex = 194
        Me.lblFy_P.Text = "f'c = 30 MPa"
        '
        'lblFc_P
        '
        Me.lblFc_P.AutoSize = True
        Me.lblFc_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFc_P.Location = New System.Drawing.Point(30, 52)
        Me.lblFc_P.Name = "lblFc_P"
        Me.lblFc_P.Size = New System.Drawing.Size(101, 20)
        Me.lblFc_P.TabIndex = 193
        Me.lblFc_P.Text = "fy = 420 MPa"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(44, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 20)
        Me.Label13.TabIndex = 126
        Me.Label13.Text = "Materiales"
        '
        'tabCorte
        '
        Me.tabCorte.BackColor = System.Drawing.Color.LightGray
        Me.tabCorte.Controls.Add(Me.pnlCorteValoresFinales)
        Me.tabCorte.Controls.Add(Me.btnGuardar_C)
        Me.tabCorte.Controls.Add(Me.btnCapturar_C)
        Me.tabCorte.Controls.Add(Me.picSeccionC2)
        Me.tabCorte.Controls.Add(Me.picSeccionC1)
        Me.tabCorte.Controls.Add(Me.btnCalcular_C)
        Me.tabCorte.Controls.Add(Me.pnlCorteEsfuerzos)
        Me.tabCorte.Controls.Add(Me.pnlEstribos_C)
        Me.tabCorte.Controls.Add(Me.pnlEsfuerzos_C)
        Me.tabCorte.Controls.Add(Me.pnlDimensionesC)
        Me.tabCorte.Controls.Add(Me.pnlSeccion_C)
        Me.tabCorte.Controls.Add(Me.pnlMateriales_C)
        Me.tabCorte.Location = New System.Drawing.Point(4, 28)
        Me.tabCorte.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabCorte.Name = "tabCorte"
        Me.tabCorte.Size = New System.Drawing.Size(960, 659)
        Me.tabCorte.TabIndex = 2
        Me.tabCorte.Text = "Corte"
        '
        'pnlCorteValoresFinales
        '
        Me.pnlCorteValoresFinales.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.pnlCorteValoresFinales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCorteValoresFinales.Controls.Add(Me.picOK_C)
        Me.pnlCorteValoresFinales.Controls.Add(Me.txtVu)
        Me.pnlCorteValoresFinales.Controls.Add(Me.lblVu)
        Me.pnlCorteValoresFinales.Controls.Add(Me.lblCorteMensajeFinal)
        Me.pnlCorteValoresFinales.Controls.Add(Me.Label19)
        Me.pnlCorteValoresFinales.Controls.Add(Me.txtVcFinal)
        Me.pnlCorteValoresFinales.Controls.Add(Me.lblVcFinal)
        Me.pnlCorteValoresFinales.Controls.Add(Me.txtVsFinal)
        Me.pnlCorteValoresFinales.Controls.Add(Me.lblVsFinal)
        Me.pnlCorteValoresFinales.Controls.Add(Me.txtFiVn)
        Me.pnlCorteValoresFinales.Controls.Add(Me.lblFiVn)
        Me.pnlCorteValoresFinales.Controls.Add(Me.picNotOK_C)
        Me.pnlCorteValoresFinales.Location = New System.Drawing.Point(741, 283)
        Me.pnlCorteValoresFinales.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlCorteValoresFinales.Name = "pnlCorteValoresFinales"
        Me.pnlCorteValoresFinales.Size = New System.Drawing.Size(206, 222)
        Me.pnlCorteValoresFinales.TabIndex = 205
        Me.pnlCorteValoresFinales.Visible = False
        '
        'txtVu
        '
        Me.txtVu.BackColor = System.Drawing.Color.White
        Me.txtVu.Enabled = False
        Me.txtVu.Location = New System.Drawing.Point(126, 105)
        Me.txtVu.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtVu.Name = "txtVu"
        Me.txtVu.Size = New System.Drawing.Size(54, 22)
        Me.txtVu.TabIndex = 193
        Me.txtVu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVu
        '
        Me.lblVu.AutoSize = True
        Me.lblVu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVu.Location = New System.Drawing.Point(23, 108)
        Me.lblVu.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVu.Name = "lblVu"
        Me.lblVu.Size = New System.Drawing.Size(62, 16)
        Me.lblVu.TabIndex = 192
        Me.lblVu.Text = "Vu (kN) ="
        '
        'lblCorteMensajeFinal
        '
        Me.lblCorteMensajeFinal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCorteMensajeFinal.ForeColor = System.Drawing.Color.Blue
        Me.lblCorteMensajeFinal.Location = New System.Drawing.Point(4, 137)
        Me.lblCorteMensajeFinal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCorteMensajeFinal.Name = "lblCorteMensajeFinal"
        Me.lblCorteMensajeFinal.Size = New System.Drawing.Size(196, 22)
        Me.lblCorteMensajeFinal.TabIndex = 191
        Me.lblCorteMensajeFinal.Text = "FiVn >= Vu"
        Me.lblCorteMensajeFinal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(52, CON_C_RECTANGULAR)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(113, 20)
        Me.Label19.TabIndex = 190
        Me.Label19.Text = "Valores finales"
        '
        'txtVcFinal
        '
        Me.txtVcFinal.BackColor = System.Drawing.Color.White
        Me.txtVcFinal.Enabled = False
        Me.txtVcFinal.Location = New System.Drawing.Point(126, 36)
        Me.txtVcFinal.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtVcFinal.Name = "txtVcFinal"
        Me.txtVcFinal.Size = New System.Drawing.Size(54, 22)
        Me.txtVcFinal.TabIndex = 186
        Me.txtVcFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVcFinal
        '
        Me.lblVcFinal.AutoSize = True
        Me.lblVcFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVcFinal.Location = New System.Drawing.Point(23, 39)
        Me.lblVcFinal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVcFinal.Name = "lblVcFinal"
        Me.lblVcFinal.Size = New System.Drawing.Size(62, 16)
        Me.lblVcFinal.TabIndex = 185
        Me.lblVcFinal.Text = "Vc (kN) ="
        '
        'txtVsFinal
        '
        Me.txtVsFinal.BackColor = System.Drawing.Color.White
        Me.txtVsFinal.Enabled = False
        Me.txtVsFinal.Location = New System.Drawing.Point(126, 59)
        Me.txtVsFinal.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtVsFinal.Name = "txtVsFinal"
        Me.txtVsFinal.Size = New System.Drawing.Size(54, 22)
        Me.txtVsFinal.TabIndex = 184
        Me.txtVsFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVsFinal
        '
        Me.lblVsFinal.AutoSize = True
        Me.lblVsFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVsFinal.Location = New System.Drawing.Point(23, 62)
        Me.lblVsFinal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVsFinal.Name = "lblVsFinal"
        Me.lblVsFinal.Size = New System.Drawing.Size(62, 16)
        Me.lblVsFinal.TabIndex = 183
        Me.lblVsFinal.Text = "Vs (kN) ="
        '
        'txtFiVn
        '
        Me.txtFiVn.BackColor = System.Drawing.Color.White
        Me.txtFiVn.Enabled = False
        Me.txtFiVn.Location = New System.Drawing.Point(126, 82)
        Me.txtFiVn.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtFiVn.Name = "txtFiVn"
        Me.txtFiVn.Size = New System.Drawing.Size(54, 22)
        Me.txtFiVn.TabIndex = 182
        Me.txtFiVn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFiVn
        '
        Me.lblFiVn.AutoSize = True
        Me.lblFiVn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiVn.Location = New System.Drawing.Point(23, 85)
        Me.lblFiVn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFiVn.Name = "lblFiVn"
        Me.lblFiVn.Size = New System.Drawing.Size(76, 16)
        Me.lblFiVn.TabIndex = 181
        Me.lblFiVn.Text = "Fi Vn (kN) ="
        '
        'btnGuardar_C
        '
        Me.btnGuardar_C.BackColor = System.Drawing.Color.Silver
        Me.btnGuardar_C.Location = New System.Drawing.Point(742, 510)
        Me.btnGuardar_C.Name = "btnGuardar_C"
        Me.btnGuardar_C.Size = New System.Drawing.Size(100, 30)
        Me.btnGuardar_C.TabIndex = CON_P_RECTANGULAR
        Me.btnGuardar_C.Text = "Guardar"
        Me.btnGuardar_C.UseVisualStyleBackColor = False
        Me.btnGuardar_C.Visible = False
        '
        'btnCapturar_C
        '
        Me.btnCapturar_C.BackColor = System.Drawing.Color.Silver
        Me.btnCapturar_C.Location = New System.Drawing.Point(849, 510)
        Me.btnCapturar_C.Name = "btnCapturar_C"
        Me.btnCapturar_C.Size = New System.Drawing.Size(100, 30)
        Me.btnCapturar_C.TabIndex = CON_P_CIRCULAR
        Me.btnCapturar_C.Text = "Capturar"
        Me.btnCapturar_C.UseVisualStyleBackColor = False
        Me.btnCapturar_C.Visible = False
        '
        'picSeccionC2
        '
        Me.picSeccionC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccionC2.Image = CType(resources.GetObject("picSeccionC2.Image"), System.Drawing.Image)
        Me.picSeccionC2.Location = New System.Drawing.Point(440, 55)
        Me.picSeccionC2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picSeccionC2.Name = "picSeccionC2"
        Me.picSeccionC2.Size = New System.Drawing.Size(159, 123)
        Me.picSeccionC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccionC2.TabIndex = 185
        Me.picSeccionC2.TabStop = False
        Me.picSeccionC2.Visible = False
        '
        'picSeccionC1
        '
        Me.picSeccionC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccionC1.Image = CType(resources.GetObject("picSeccionC1.Image"), System.Drawing.Image)
        Me.picSeccionC1.Location = New System.Drawing.Point(441, 32)
        Me.picSeccionC1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccionC1.Name = "picSeccionC1"
        Me.picSeccionC1.Size = New System.Drawing.Size(158, 192)
        Me.picSeccionC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccionC1.TabIndex = 164
        Me.picSeccionC1.TabStop = False
        Me.picSeccionC1.Visible = False
        '
        'btnCalcular_C
        '
        Me.btnCalcular_C.BackColor = System.Drawing.Color.Silver
        Me.btnCalcular_C.ForeColor = System.Drawing.Color.Red
        Me.btnCalcular_C.Location = New System.Drawing.Point(810, 239)
        Me.btnCalcular_C.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCalcular_C.Name = "btnCalcular_C"
        Me.btnCalcular_C.Size = New System.Drawing.Size(142, 27)
        Me.btnCalcular_C.TabIndex = 9
        Me.btnCalcular_C.Text = "Calcular"
        Me.btnCalcular_C.UseVisualStyleBackColor = False
        Me.btnCalcular_C.Visible = False
        '
        'pnlCorteEsfuerzos
        '
        Me.pnlCorteEsfuerzos.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.pnlCorteEsfuerzos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCorteEsfuerzos.Controls.Add(Me.txtFiCorte)
        Me.pnlCorteEsfuerzos.Controls.Add(Me.lblFiCorte)
        Me.pnlCorteEsfuerzos.Controls.Add(Me.lblMensajeCorteResistencia)
        Me.pnlCorteEsfuerzos.Controls.Add(Me.lblCorteNecesaria)
        Me.pnlCorteEsfuerzos.Controls.Add(Me.txtVn)
        Me.pnlCorteEsfuerzos.Controls.Add(Me.lblVn)
        Me.pnlCorteEsfuerzos.Controls.Add(Me.txtVc)
        Me.pnlCorteEsfuerzos.Controls.Add(Me.lblVc)
        Me.pnlCorteEsfuerzos.Controls.Add(Me.txtVs)
        Me.pnlCorteEsfuerzos.Controls.Add(Me.lblVs)
        Me.pnlCorteEsfuerzos.Location = New System.Drawing.Point(CON_P_RECTANGULAR, 283)
        Me.pnlCorteEsfuerzos.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlCorteEsfuerzos.Name = "pnlCorteEsfuerzos"
        Me.pnlCorteEsfuerzos.Size = New System.Drawing.Size(310, 258)
        Me.pnlCorteEsfuerzos.TabIndex = 183
        Me.pnlCorteEsfuerzos.Visible = False
        '
        'txtFiCorte
        '
        Me.txtFiCorte.BackColor = System.Drawing.Color.White
        Me.txtFiCorte.Enabled = False
        Me.txtFiCorte.Location = New System.Drawing.Point(185, 46)
        Me.txtFiCorte.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtFiCorte.Name = "txtFiCorte"
        Me.txtFiCorte.Size = New System.Drawing.Size(54, 22)
        Me.txtFiCorte.TabIndex = 193
        Me.txtFiCorte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFiCorte
        '
        Me.lblFiCorte.AutoSize = True
        Me.lblFiCorte.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiCorte.Location = New System.Drawing.Point(53, 48)
        Me.lblFiCorte.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFiCorte.Name = "lblFiCorte"
        Me.lblFiCorte.Size = New System.Drawing.Size(32, 16)
        Me.lblFiCorte.TabIndex = 192
        Me.lblFiCorte.Text = "Fi  ="
        '
        'lblMensajeCorteResistencia
        '
        Me.lblMensajeCorteResistencia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMensajeCorteResistencia.ForeColor = System.Drawing.Color.Blue
        Me.lblMensajeCorteResistencia.Location = New System.Drawing.Point(4, 172)
        Me.lblMensajeCorteResistencia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMensajeCorteResistencia.Name = "lblMensajeCorteResistencia"
        Me.lblMensajeCorteResistencia.Size = New System.Drawing.Size(302, 71)
        Me.lblMensajeCorteResistencia.TabIndex = 191
        Me.lblMensajeCorteResistencia.Text = "Mensaje Resistencia Necesaria"
        Me.lblMensajeCorteResistencia.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCorteNecesaria
        '
        Me.lblCorteNecesaria.AutoSize = True
        Me.lblCorteNecesaria.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCorteNecesaria.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorteNecesaria.ForeColor = System.Drawing.Color.Red
        Me.lblCorteNecesaria.Location = New System.Drawing.Point(31, CON_C_RECTANGULAR)
        Me.lblCorteNecesaria.Name = "lblCorteNecesaria"
        Me.lblCorteNecesaria.Size = New System.Drawing.Size(244, 20)
        Me.lblCorteNecesaria.TabIndex = 190
        Me.lblCorteNecesaria.Text = "Resistencia al corte de la sección"
        '
        'txtVn
        '
        Me.txtVn.BackColor = System.Drawing.Color.White
        Me.txtVn.Enabled = False
        Me.txtVn.Location = New System.Drawing.Point(185, 76)
        Me.txtVn.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtVn.Name = "txtVn"
        Me.txtVn.Size = New System.Drawing.Size(54, 22)
        Me.txtVn.TabIndex = 186
        Me.txtVn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVn
        '
        Me.lblVn.AutoSize = True
        Me.lblVn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVn.Location = New System.Drawing.Point(53, 78)
        Me.lblVn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVn.Name = "lblVn"
        Me.lblVn.Size = New System.Drawing.Size(86, 16)
        Me.lblVn.TabIndex = 185
        Me.lblVn.Text = "Vn min (kN) ="
        '
        'txtVc
        '
        Me.txtVc.BackColor = System.Drawing.Color.White
        Me.txtVc.Enabled = False
        Me.txtVc.Location = New System.Drawing.Point(185, CON_LEFT2)
        Me.txtVc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtVc.Name = "txtVc"
        Me.txtVc.Size = New System.Drawing.Size(54, 22)
        Me.txtVc.TabIndex = 184
        Me.txtVc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVc
        '
        Me.lblVc.AutoSize = True
        Me.lblVc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVc.Location = New System.Drawing.Point(53, 109)
        Me.lblVc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVc.Name = "lblVc"
        Me.lblVc.Size = New System.Drawing.Size(62, 16)
        Me.lblVc.TabIndex = 183
        Me.lblVc.Text = "Vc (kN) ="
        '
        'txtVs
        '
        Me.txtVs.BackColor = System.Drawing.Color.White
        Me.txtVs.Enabled = False
        Me.txtVs.Location = New System.Drawing.Point(185, 137)
        Me.txtVs.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtVs.Name = "txtVs"
        Me.txtVs.Size = New System.Drawing.Size(54, 22)
        Me.txtVs.TabIndex = 182
        Me.txtVs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVs
        '
        Me.lblVs.AutoSize = True
        Me.lblVs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVs.Location = New System.Drawing.Point(53, 139)
        Me.lblVs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVs.Name = "lblVs"
        Me.lblVs.Size = New System.Drawing.Size(125, 16)
        Me.lblVs.TabIndex = 181
        Me.lblVs.Text = "Vs necesaria (kN) ="
        '
        'pnlEstribos_C
        '
        Me.pnlEstribos_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlEstribos_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEstribos_C.Controls.Add(Me.lblRamasCantidadMensaje)
        Me.pnlEstribos_C.Controls.Add(Me.cboEstribosSeparacion)
        Me.pnlEstribos_C.Controls.Add(Me.pnlEstribosArea)
        Me.pnlEstribos_C.Controls.Add(Me.lblEstribosSeparacion)
        Me.pnlEstribos_C.Controls.Add(Me.lblRamasCantidad)
        Me.pnlEstribos_C.Controls.Add(Me.lblEstribosAreaMensaje)
        Me.pnlEstribos_C.Controls.Add(Me.lblEstribosSeparacionMensaje)
        Me.pnlEstribos_C.Controls.Add(Me.cboEstribosRamas)
        Me.pnlEstribos_C.Controls.Add(Me.pnlEstribosSeparacion)
        Me.pnlEstribos_C.Controls.Add(Me.Label4)
        Me.pnlEstribos_C.Controls.Add(Me.lblDiametroEstribosC)
        Me.pnlEstribos_C.Controls.Add(Me.cboEstriboDiametroC)
        Me.pnlEstribos_C.Location = New System.Drawing.Point(361, 283)
        Me.pnlEstribos_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlEstribos_C.Name = "pnlEstribos_C"
        Me.pnlEstribos_C.Size = New System.Drawing.Size(341, 258)
        Me.pnlEstribos_C.TabIndex = 173
        Me.pnlEstribos_C.Visible = False
        '
        'cboEstribosSeparacion
        '
        Me.cboEstribosSeparacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEstribosSeparacion.FormattingEnabled = True
        Me.cboEstribosSeparacion.Location = New System.Drawing.Point(213, 123)
        Me.cboEstribosSeparacion.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEstribosSeparacion.Name = "cboEstribosSeparacion"
        Me.cboEstribosSeparacion.Size = New System.Drawing.Size(50, 24)
        Me.cboEstribosSeparacion.TabIndex = 3
        '
        'pnlEstribosArea
        '
        Me.pnlEstribosArea.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.pnlEstribosArea.Controls.Add(Me.lblArmadEstribosNecesaria)
        Me.pnlEstribosArea.Controls.Add(Me.txtArmadEstribosNecesaria)
        Me.pnlEstribosArea.Location = New System.Drawing.Point(34, 34)
        Me.pnlEstribosArea.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlEstribosArea.Name = "pnlEstribosArea"
        Me.pnlEstribosArea.Size = New System.Drawing.Size(234, 30)
        Me.pnlEstribosArea.TabIndex = 190
        '
        'lblArmadEstribosNecesaria
        '
        Me.lblArmadEstribosNecesaria.AutoSize = True
        Me.lblArmadEstribosNecesaria.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmadEstribosNecesaria.Location = New System.Drawing.Point(7, 7)
        Me.lblArmadEstribosNecesaria.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblArmadEstribosNecesaria.Name = "lblArmadEstribosNecesaria"
        Me.lblArmadEstribosNecesaria.Size = New System.Drawing.Size(161, 16)
        Me.lblArmadEstribosNecesaria.TabIndex = 187
        Me.lblArmadEstribosNecesaria.Text = "Area necesaria (cm2/m) ="
        '
        'txtArmadEstribosNecesaria
        '
        Me.txtArmadEstribosNecesaria.BackColor = System.Drawing.Color.White
        Me.txtArmadEstribosNecesaria.Enabled = False
        Me.txtArmadEstribosNecesaria.Location = New System.Drawing.Point(179, 5)
        Me.txtArmadEstribosNecesaria.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtArmadEstribosNecesaria.Name = "txtArmadEstribosNecesaria"
        Me.txtArmadEstribosNecesaria.Size = New System.Drawing.Size(50, 22)
        Me.txtArmadEstribosNecesaria.TabIndex = 188
        Me.txtArmadEstribosNecesaria.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEstribosSeparacion
        '
        Me.lblEstribosSeparacion.AutoSize = True
        Me.lblEstribosSeparacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstribosSeparacion.Location = New System.Drawing.Point(42, 126)
        Me.lblEstribosSeparacion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEstribosSeparacion.Name = "lblEstribosSeparacion"
        Me.lblEstribosSeparacion.Size = New System.Drawing.Size(168, 16)
        Me.lblEstribosSeparacion.TabIndex = 182
        Me.lblEstribosSeparacion.Text = "Separación estribos (cm) ="
        '
        'lblRamasCantidad
        '
        Me.lblRamasCantidad.AutoSize = True
        Me.lblRamasCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRamasCantidad.Location = New System.Drawing.Point(42, 98)
        Me.lblRamasCantidad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRamasCantidad.Name = "lblRamasCantidad"
        Me.lblRamasCantidad.Size = New System.Drawing.Size(131, 16)
        Me.lblRamasCantidad.TabIndex = 161
        Me.lblRamasCantidad.Text = "Cantidad de ramas : "
        '
        'lblEstribosAreaMensaje
        '
        Me.lblEstribosAreaMensaje.AutoSize = True
        Me.lblEstribosAreaMensaje.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEstribosAreaMensaje.ForeColor = System.Drawing.Color.Blue
        Me.lblEstribosAreaMensaje.Location = New System.Drawing.Point(15, 190)
        Me.lblEstribosAreaMensaje.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEstribosAreaMensaje.Name = "lblEstribosAreaMensaje"
        Me.lblEstribosAreaMensaje.Size = New System.Drawing.Size(144, 16)
        Me.lblEstribosAreaMensaje.TabIndex = 189
        Me.lblEstribosAreaMensaje.Text = "Mensaje Area Estribos"
        '
        'lblEstribosSeparacionMensaje
        '
        Me.lblEstribosSeparacionMensaje.AutoSize = True
        Me.lblEstribosSeparacionMensaje.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEstribosSeparacionMensaje.ForeColor = System.Drawing.Color.Blue
        Me.lblEstribosSeparacionMensaje.Location = New System.Drawing.Point(15, 212)
        Me.lblEstribosSeparacionMensaje.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEstribosSeparacionMensaje.Name = "lblEstribosSeparacionMensaje"
        Me.lblEstribosSeparacionMensaje.Size = New System.Drawing.Size(185, 16)
        Me.lblEstribosSeparacionMensaje.TabIndex = 184
        Me.lblEstribosSeparacionMensaje.Text = "Mensaje Separacion Estribos"
        '
        'cboEstribosRamas
        '
        Me.cboEstribosRamas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEstribosRamas.FormattingEnabled = True
        Me.cboEstribosRamas.Location = New System.Drawing.Point(213, 95)
        Me.cboEstribosRamas.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEstribosRamas.Name = "cboEstribosRamas"
        Me.cboEstribosRamas.Size = New System.Drawing.Size(50, 24)
        Me.cboEstribosRamas.TabIndex = 2
        '
        'pnlEstribosSeparacion
        '
        Me.pnlEstribosSeparacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.pnlEstribosSeparacion.Controls.Add(Me.txtArmadEstribosAdoptada)
        Me.pnlEstribosSeparacion.Controls.Add(Me.lblArmadEstribosAdoptada)
        Me.pnlEstribosSeparacion.Location = New System.Drawing.Point(34, 151)
        Me.pnlEstribosSeparacion.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlEstribosSeparacion.Name = "pnlEstribosSeparacion"
        Me.pnlEstribosSeparacion.Size = New System.Drawing.Size(234, 30)
        Me.pnlEstribosSeparacion.TabIndex = 182
        '
        'txtArmadEstribosAdoptada
        '
        Me.txtArmadEstribosAdoptada.BackColor = System.Drawing.Color.White
        Me.txtArmadEstribosAdoptada.Enabled = False
        Me.txtArmadEstribosAdoptada.Location = New System.Drawing.Point(180, 5)
        Me.txtArmadEstribosAdoptada.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtArmadEstribosAdoptada.Name = "txtArmadEstribosAdoptada"
        Me.txtArmadEstribosAdoptada.Size = New System.Drawing.Size(50, 22)
        Me.txtArmadEstribosAdoptada.TabIndex = 189
        Me.txtArmadEstribosAdoptada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblArmadEstribosAdoptada
        '
        Me.lblArmadEstribosAdoptada.AutoSize = True
        Me.lblArmadEstribosAdoptada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmadEstribosAdoptada.Location = New System.Drawing.Point(8, 8)
        Me.lblArmadEstribosAdoptada.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblArmadEstribosAdoptada.Name = "lblArmadEstribosAdoptada"
        Me.lblArmadEstribosAdoptada.Size = New System.Drawing.Size(160, 16)
        Me.lblArmadEstribosAdoptada.TabIndex = 188
        Me.lblArmadEstribosAdoptada.Text = "Area adoptada (cm2/m) ="
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(40, CON_C_RECTANGULAR)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(251, 20)
        Me.Label4.TabIndex = 159
        Me.Label4.Text = "Armado de la sección con estribos"
        '
        'lblDiametroEstribosC
        '
        Me.lblDiametroEstribosC.AutoSize = True
        Me.lblDiametroEstribosC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiametroEstribosC.Location = New System.Drawing.Point(42, 70)
        Me.lblDiametroEstribosC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDiametroEstribosC.Name = "lblDiametroEstribosC"
        Me.lblDiametroEstribosC.Size = New System.Drawing.Size(144, 16)
        Me.lblDiametroEstribosC.TabIndex = 145
        Me.lblDiametroEstribosC.Text = "Diámetro barras (mm) :"
        '
        'cboEstriboDiametroC
        '
        Me.cboEstriboDiametroC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEstriboDiametroC.FormattingEnabled = True
        Me.cboEstriboDiametroC.Location = New System.Drawing.Point(213, 67)
        Me.cboEstriboDiametroC.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEstriboDiametroC.Name = "cboEstriboDiametroC"
        Me.cboEstriboDiametroC.Size = New System.Drawing.Size(50, 24)
        Me.cboEstriboDiametroC.TabIndex = 1
        '
        'pnlEsfuerzos_C
        '
        Me.pnlEsfuerzos_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlEsfuerzos_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEsfuerzos_C.Controls.Add(Me.lblPegar_C)
        Me.pnlEsfuerzos_C.Controls.Add(Me.dgvEsfuerzos_C)
        Me.pnlEsfuerzos_C.Controls.Add(Me.lblEsfuerzosC)
        Me.pnlEsfuerzos_C.Controls.Add(Me.btnQuitar_C)
        Me.pnlEsfuerzos_C.Controls.Add(Me.btnAgregar_C)
        Me.pnlEsfuerzos_C.Controls.Add(Me.btnBorrar_C)
        Me.pnlEsfuerzos_C.Location = New System.Drawing.Point(612, 23)
        Me.pnlEsfuerzos_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlEsfuerzos_C.Name = "pnlEsfuerzos_C"
        Me.pnlEsfuerzos_C.Size = New System.Drawing.Size(340, 211)
        Me.pnlEsfuerzos_C.TabIndex = 166
        Me.pnlEsfuerzos_C.Visible = False
        '
        'lblPegar_C
        '
        Me.lblPegar_C.BackColor = System.Drawing.Color.White
        Me.lblPegar_C.ForeColor = System.Drawing.Color.Blue
        Me.lblPegar_C.Location = New System.Drawing.Point(55, 78)
        Me.lblPegar_C.Name = "lblPegar_C"
        Me.lblPegar_C.Size = New System.Drawing.Size(234, 42)
        Me.lblPegar_C.TabIndex = 118
        Me.lblPegar_C.Text = "Ctrl+V: pega desde planilla de cálculo"
        Me.lblPegar_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvEsfuerzos_C
        '
        Me.dgvEsfuerzos_C.AllowUserToAddRows = False
        Me.dgvEsfuerzos_C.AllowUserToDeleteRows = False
        Me.dgvEsfuerzos_C.AllowUserToResizeColumns = False
        Me.dgvEsfuerzos_C.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEsfuerzos_C.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEsfuerzos_C.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEsfuerzos_C.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvEsfuerzos_C_Esr, Me.dgvEsfuerzos_C_Vu, Me.dgvEsfuerzos_C_Nu, Me.dgvEsfuerzos_C_Mu})
        Me.dgvEsfuerzos_C.Location = New System.Drawing.Point(CON_C_CIRCULAR, 22)
        Me.dgvEsfuerzos_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvEsfuerzos_C.Name = "dgvEsfuerzos_C"
        Me.dgvEsfuerzos_C.RowHeadersVisible = False
        Me.dgvEsfuerzos_C.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEsfuerzos_C.Size = New System.Drawing.Size(324, 132)
        Me.dgvEsfuerzos_C.TabIndex = 5
        '
        'dgvEsfuerzos_C_Esr
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_C_Esr.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEsfuerzos_C_Esr.Frozen = True
        Me.dgvEsfuerzos_C_Esr.HeaderText = "Est."
        Me.dgvEsfuerzos_C_Esr.Name = "dgvEsfuerzos_C_Esr"
        Me.dgvEsfuerzos_C_Esr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEsfuerzos_C_Esr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_C_Esr.ToolTipText = "Número de estado o combinación de cargas"
        Me.dgvEsfuerzos_C_Esr.Width = 45
        '
        'dgvEsfuerzos_C_Vu
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_C_Vu.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEsfuerzos_C_Vu.HeaderText = "Vu (kN)"
        Me.dgvEsfuerzos_C_Vu.Name = "dgvEsfuerzos_C_Vu"
        Me.dgvEsfuerzos_C_Vu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_C_Vu.ToolTipText = "Esfuerzo de corte mayorado (se toma el valor absoluto)"
        Me.dgvEsfuerzos_C_Vu.Width = 85
        '
        'dgvEsfuerzos_C_Nu
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvEsfuerzos_C_Nu.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEsfuerzos_C_Nu.HeaderText = "Nu (kN)"
        Me.dgvEsfuerzos_C_Nu.Name = "dgvEsfuerzos_C_Nu"
        Me.dgvEsfuerzos_C_Nu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_C_Nu.ToolTipText = "Esfuerzo axial mayorado (compresión es positivo)"
        Me.dgvEsfuerzos_C_Nu.Width = 85
        '
        'dgvEsfuerzos_C_Mu
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        Me.dgvEsfuerzos_C_Mu.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEsfuerzos_C_Mu.HeaderText = "Mu (kNm)"
        Me.dgvEsfuerzos_C_Mu.Name = "dgvEsfuerzos_C_Mu"
        Me.dgvEsfuerzos_C_Mu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvEsfuerzos_C_Mu.ToolTipText = "Momento flexor mayorado (se toma el valor absoluto)"
        Me.dgvEsfuerzos_C_Mu.Width = 85
        '
        'lblEsfuerzosC
        '
        Me.lblEsfuerzosC.AutoSize = True
        Me.lblEsfuerzosC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsfuerzosC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsfuerzosC.ForeColor = System.Drawing.Color.Red
        Me.lblEsfuerzosC.Location = New System.Drawing.Point(76, 4)
        Me.lblEsfuerzosC.Name = "lblEsfuerzosC"
        Me.lblEsfuerzosC.Size = New System.Drawing.Size(163, 20)
        Me.lblEsfuerzosC.TabIndex = 109
        Me.lblEsfuerzosC.Text = "Esfuerzos mayorados"
        '
        'pnlDimensionesC
        '
        Me.pnlDimensionesC.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlDimensionesC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDimensionesC.Controls.Add(Me.lblAs_C)
        Me.pnlDimensionesC.Controls.Add(Me.txtAs_C)
        Me.pnlDimensionesC.Controls.Add(Me.Label2)
        Me.pnlDimensionesC.Controls.Add(Me.lblDPrimaS_C)
        Me.pnlDimensionesC.Controls.Add(Me.lblB_C)
        Me.pnlDimensionesC.Controls.Add(Me.txtB_C)
        Me.pnlDimensionesC.Controls.Add(Me.lblH_C)
        Me.pnlDimensionesC.Controls.Add(Me.txtH_C)
        Me.pnlDimensionesC.Controls.Add(Me.txtDPrimaS_C)
        Me.pnlDimensionesC.Location = New System.Drawing.Point(260, 23)
        Me.pnlDimensionesC.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlDimensionesC.Name = "pnlDimensionesC"
        Me.pnlDimensionesC.Size = New System.Drawing.Size(161, 211)
        Me.pnlDimensionesC.TabIndex = 165
        Me.pnlDimensionesC.Visible = False
        '
        'lblAs_C
        '
        Me.lblAs_C.AutoSize = True
        Me.lblAs_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAs_C.Location = New System.Drawing.Point(18, 136)
        Me.lblAs_C.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAs_C.Name = "lblAs_C"
        Me.lblAs_C.Size = New System.Drawing.Size(70, 16)
        Me.lblAs_C.TabIndex = 6
        Me.lblAs_C.Text = "As (cm2) ="
        Me.lblAs_C.Visible = False
        '
        'txtAs_C
        '
        Me.txtAs_C.Location = New System.Drawing.Point(93, 133)
        Me.txtAs_C.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAs_C.Name = "txtAs_C"
        Me.txtAs_C.Size = New System.Drawing.Size(52, 22)
        Me.txtAs_C.TabIndex = 7
        Me.txtAs_C.Text = "0.00"
        Me.txtAs_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAs_C.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(38, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 20)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "Geometría"
        '
        'lblDPrimaS_C
        '
        Me.lblDPrimaS_C.AutoSize = True
        Me.lblDPrimaS_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDPrimaS_C.Location = New System.Drawing.Point(18, 49)
        Me.lblDPrimaS_C.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDPrimaS_C.Name = "lblDPrimaS_C"
        Me.lblDPrimaS_C.Size = New System.Drawing.Size(58, 16)
        Me.lblDPrimaS_C.TabIndex = 0
        Me.lblDPrimaS_C.Text = "d's (m) ="
        Me.lblDPrimaS_C.Visible = False
        '
        'lblB_C
        '
        Me.lblB_C.AutoSize = True
        Me.lblB_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB_C.Location = New System.Drawing.Point(18, 78)
        Me.lblB_C.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblB_C.Name = "lblB_C"
        Me.lblB_C.Size = New System.Drawing.Size(48, 16)
        Me.lblB_C.TabIndex = 2
        Me.lblB_C.Text = "b (m) ="
        Me.lblB_C.Visible = False
        '
        'txtB_C
        '
        Me.txtB_C.Location = New System.Drawing.Point(93, 75)
        Me.txtB_C.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtB_C.Name = "txtB_C"
        Me.txtB_C.Size = New System.Drawing.Size(52, 22)
        Me.txtB_C.TabIndex = 3
        Me.txtB_C.Text = "0.20"
        Me.txtB_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtB_C.Visible = False
        '
        'lblH_C
        '
        Me.lblH_C.AutoSize = True
        Me.lblH_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblH_C.Location = New System.Drawing.Point(18, 107)
        Me.lblH_C.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblH_C.Name = "lblH_C"
        Me.lblH_C.Size = New System.Drawing.Size(47, 16)
        Me.lblH_C.TabIndex = 4
        Me.lblH_C.Text = "h (m) ="
        Me.lblH_C.Visible = False
        '
        'txtH_C
        '
        Me.txtH_C.Location = New System.Drawing.Point(93, 104)
        Me.txtH_C.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtH_C.Name = "txtH_C"
        Me.txtH_C.Size = New System.Drawing.Size(52, 22)
        Me.txtH_C.TabIndex = 5
        Me.txtH_C.Text = "0.50"
        Me.txtH_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtH_C.Visible = False
        '
        'txtDPrimaS_C
        '
        Me.txtDPrimaS_C.Location = New System.Drawing.Point(93, 46)
        Me.txtDPrimaS_C.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDPrimaS_C.Name = "txtDPrimaS_C"
        Me.txtDPrimaS_C.Size = New System.Drawing.Size(52, 22)
        Me.txtDPrimaS_C.TabIndex = 1
        Me.txtDPrimaS_C.Text = "0.04"
        Me.txtDPrimaS_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDPrimaS_C.Visible = False
        '
        'pnlSeccion_C
        '
        Me.pnlSeccion_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlSeccion_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeccion_C.Controls.Add(Me.chkZonasSinArmar_C)
        Me.pnlSeccion_C.Controls.Add(Me.chkProcedimientoDetallado_C)
        Me.pnlSeccion_C.Controls.Add(Me.chkCorteTotal_C)
        Me.pnlSeccion_C.Controls.Add(Me.chkLosaZapata_C)
        Me.pnlSeccion_C.Controls.Add(Me.lblTipoSeccionC)
        Me.pnlSeccion_C.Controls.Add(Me.picMenuC1)
        Me.pnlSeccion_C.Controls.Add(Me.picMenuC1A)
        Me.pnlSeccion_C.Controls.Add(Me.picMenuC2)
        Me.pnlSeccion_C.Controls.Add(Me.picMenuC2A)
        Me.pnlSeccion_C.Location = New System.Drawing.Point(CON_P_RECTANGULAR, 23)
        Me.pnlSeccion_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlSeccion_C.Name = "pnlSeccion_C"
        Me.pnlSeccion_C.Size = New System.Drawing.Size(227, 211)
        Me.pnlSeccion_C.TabIndex = 0
        '
        'chkZonasSinArmar_C
        '
        Me.chkZonasSinArmar_C.AutoSize = True
        Me.chkZonasSinArmar_C.Location = New System.Drawing.Point(14, 166)
        Me.chkZonasSinArmar_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkZonasSinArmar_C.Name = "chkZonasSinArmar_C"
        Me.chkZonasSinArmar_C.Size = New System.Drawing.Size(157, 20)
        Me.chkZonasSinArmar_C.TabIndex = 2
        Me.chkZonasSinArmar_C.Text = "Dejar zonas sin armar"
        Me.chkZonasSinArmar_C.UseVisualStyleBackColor = True
        '
        'chkProcedimientoDetallado_C
        '
        Me.chkProcedimientoDetallado_C.AutoSize = True
        Me.chkProcedimientoDetallado_C.Location = New System.Drawing.Point(14, 126)
        Me.chkProcedimientoDetallado_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkProcedimientoDetallado_C.Name = "chkProcedimientoDetallado_C"
        Me.chkProcedimientoDetallado_C.Size = New System.Drawing.Size(194, 20)
        Me.chkProcedimientoDetallado_C.TabIndex = 0
        Me.chkProcedimientoDetallado_C.Text = "Usar análisis más detallado"
        Me.chkProcedimientoDetallado_C.UseVisualStyleBackColor = True
        '
        'chkCorteTotal_C
        '
        Me.chkCorteTotal_C.AutoSize = True
        Me.chkCorteTotal_C.Location = New System.Drawing.Point(14, 146)
        Me.chkCorteTotal_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkCorteTotal_C.Name = "chkCorteTotal_C"
        Me.chkCorteTotal_C.Size = New System.Drawing.Size(209, 20)
        Me.chkCorteTotal_C.TabIndex = 1
        Me.chkCorteTotal_C.Text = "Dimensionar para el corte total"
        Me.chkCorteTotal_C.UseVisualStyleBackColor = True
        '
        'chkLosaZapata_C
        '
        Me.chkLosaZapata_C.AutoSize = True
    End Sub

End Class
