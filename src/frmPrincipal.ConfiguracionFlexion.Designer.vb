Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.ToolTip1.SetToolTip(Me.picNotOK_O, "No verifica")
        Me.picNotOK_O.Visible = False
        Me.lblMaterialesVigentes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMaterialesVigentes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaterialesVigentes.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaterialesVigentes.ForeColor = System.Drawing.Color.Red
        Me.lblMaterialesVigentes.Location = New System.Drawing.Point(577, 1)
        Me.lblMaterialesVigentes.Name = "lblMaterialesVigentes"
        Me.lblMaterialesVigentes.Size = New System.Drawing.Size(391, 25)
        Me.lblMaterialesVigentes.TabIndex = 98
        Me.lblMaterialesVigentes.Text = "f'c = 30 MPa // fy = 420 MPa"
        Me.lblMaterialesVigentes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblMaterialesVigentes, "Calidades del hormigón y el acero")
        Me.lblMaterialesVigentes.Visible = False
        Me.picMenu_F1A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_F1A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_F1A.Image = CType(resources.GetObject("picMenu_F1A.Image"), System.Drawing.Image)
        Me.picMenu_F1A.Location = New System.Drawing.Point(7, 29)
        Me.picMenu_F1A.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_F1A.Name = "picMenu_F1A"
        Me.picMenu_F1A.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_F1A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_F1A.TabIndex = 127
        Me.picMenu_F1A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_F1A, "Sección rectangular con armadura no simétrica (solo momentos positivos)")
        Me.picMenu_F2A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_F2A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_F2A.Image = CType(resources.GetObject("picMenu_F2A.Image"), System.Drawing.Image)
        Me.picMenu_F2A.InitialImage = CType(resources.GetObject("picMenu_F2A.InitialImage"), System.Drawing.Image)
        Me.picMenu_F2A.Location = New System.Drawing.Point(93, 29)
        Me.picMenu_F2A.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_F2A.Name = "picMenu_F2A"
        Me.picMenu_F2A.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_F2A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_F2A.TabIndex = 128
        Me.picMenu_F2A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_F2A, "Sección T con armadura no simétrica")
        Me.picMenu_F3A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_F3A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_F3A.Image = CType(resources.GetObject("picMenu_F3A.Image"), System.Drawing.Image)
        Me.picMenu_F3A.Location = New System.Drawing.Point(7, 97)
        Me.picMenu_F3A.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_F3A.Name = "picMenu_F3A"
        Me.picMenu_F3A.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_F3A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_F3A.TabIndex = 129
        Me.picMenu_F3A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_F3A, "Sección rectangular con armadura simétrica")
        Me.picMenu_F5A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_F5A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_F5A.Image = CType(resources.GetObject("picMenu_F5A.Image"), System.Drawing.Image)
        Me.picMenu_F5A.Location = New System.Drawing.Point(93, 98)
        Me.picMenu_F5A.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMenu_F5A.Name = "picMenu_F5A"
        Me.picMenu_F5A.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_F5A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_F5A.TabIndex = 192
        Me.picMenu_F5A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_F5A, "Sección circular")
        Me.picMenu_O1A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_O1A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_O1A.Image = CType(resources.GetObject("picMenu_O1A.Image"), System.Drawing.Image)
        Me.picMenu_O1A.Location = New System.Drawing.Point(6, 46)
        Me.picMenu_O1A.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_O1A.Name = "picMenu_O1A"
        Me.picMenu_O1A.Size = New System.Drawing.Size(77, 84)
        Me.picMenu_O1A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_O1A.TabIndex = 126
        Me.picMenu_O1A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_O1A, "Sección rectangular (solo momentos positivos)")
        Me.picMenu_O2A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_O2A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_O2A.Image = CType(resources.GetObject("picMenu_O2A.Image"), System.Drawing.Image)
        Me.picMenu_O2A.Location = New System.Drawing.Point(89, 46)
        Me.picMenu_O2A.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMenu_O2A.Name = "picMenu_O2A"
        Me.picMenu_O2A.Size = New System.Drawing.Size(86, 86)
        Me.picMenu_O2A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMenu_O2A.TabIndex = 127
        Me.picMenu_O2A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_O2A, "Sección circular (solo momentos positivos)")
        Me.picMenuC1A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenuC1A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenuC1A.Image = CType(resources.GetObject("picMenuC1A.Image"), System.Drawing.Image)
        Me.picMenuC1A.Location = New System.Drawing.Point(15, 32)
        Me.picMenuC1A.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenuC1A.Name = "picMenuC1A"
        Me.picMenuC1A.Size = New System.Drawing.Size(85, 85)
        Me.picMenuC1A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMenuC1A.TabIndex = 129
        Me.picMenuC1A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenuC1A, "Sección rectangular, T o losa")
        Me.picMenuC2A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenuC2A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenuC2A.Image = CType(resources.GetObject("picMenuC2A.Image"), System.Drawing.Image)
        Me.picMenuC2A.Location = New System.Drawing.Point(111, 31)
        Me.picMenuC2A.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMenuC2A.Name = "picMenuC2A"
        Me.picMenuC2A.Size = New System.Drawing.Size(85, 85)
        Me.picMenuC2A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMenuC2A.TabIndex = 130
        Me.picMenuC2A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenuC2A, "Sección circular")
        Me.lblSuperior.AutoSize = True
        Me.lblSuperior.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSuperior.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuperior.Location = New System.Drawing.Point(206, 86)
        Me.lblSuperior.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSuperior.Name = "lblSuperior"
        Me.lblSuperior.Size = New System.Drawing.Size(39, 16)
        Me.lblSuperior.TabIndex = 148
        Me.lblSuperior.Text = "Sup."
        Me.ToolTip1.SetToolTip(Me.lblSuperior, "Superior")
        Me.picMenu_V2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_V2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_V2.Image = CType(resources.GetObject("picMenu_V2.Image"), System.Drawing.Image)
        Me.picMenu_V2.Location = New System.Drawing.Point(94, 34)
        Me.picMenu_V2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_V2.Name = "picMenu_V2"
        Me.picMenu_V2.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_V2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_V2.TabIndex = 109
        Me.picMenu_V2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_V2, "Sección T (solo momentos positivos)")
        Me.picMenu_V1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_V1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_V1.Image = CType(resources.GetObject("picMenu_V1.Image"), System.Drawing.Image)
        Me.picMenu_V1.Location = New System.Drawing.Point(14, 34)
        Me.picMenu_V1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_V1.Name = "picMenu_V1"
        Me.picMenu_V1.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_V1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_V1.TabIndex = 107
        Me.picMenu_V1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_V1, "Sección rectangular")
        Me.picMenu_V1A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_V1A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_V1A.Image = CType(resources.GetObject("picMenu_V1A.Image"), System.Drawing.Image)
        Me.picMenu_V1A.Location = New System.Drawing.Point(14, 36)
        Me.picMenu_V1A.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_V1A.Name = "picMenu_V1A"
        Me.picMenu_V1A.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_V1A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_V1A.TabIndex = 127
        Me.picMenu_V1A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_V1A, "Sección rectangular")
        Me.picMenu_V2A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_V2A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_V2A.Image = CType(resources.GetObject("picMenu_V2A.Image"), System.Drawing.Image)
        Me.picMenu_V2A.InitialImage = CType(resources.GetObject("picMenu_V2A.InitialImage"), System.Drawing.Image)
        Me.picMenu_V2A.Location = New System.Drawing.Point(94, 35)
        Me.picMenu_V2A.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_V2A.Name = "picMenu_V2A"
        Me.picMenu_V2A.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_V2A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_V2A.TabIndex = 128
        Me.picMenu_V2A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_V2A, "Sección T")
        Me.picMenu_V3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_V3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_V3.Image = CType(resources.GetObject("picMenu_V3.Image"), System.Drawing.Image)
        Me.picMenu_V3.Location = New System.Drawing.Point(51, 108)
        Me.picMenu_V3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMenu_V3.Name = "picMenu_V3"
        Me.picMenu_V3.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_V3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_V3.TabIndex = 124
        Me.picMenu_V3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_V3, "Sección circular")
        Me.picMenu_V3A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_V3A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_V3A.Image = CType(resources.GetObject("picMenu_V3A.Image"), System.Drawing.Image)
        Me.picMenu_V3A.Location = New System.Drawing.Point(51, 108)
        Me.picMenu_V3A.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMenu_V3A.Name = "picMenu_V3A"
        Me.picMenu_V3A.Size = New System.Drawing.Size(73, 61)
        Me.picMenu_V3A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_V3A.TabIndex = 192
        Me.picMenu_V3A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_V3A, "Sección circular")
        Me.btnQuitar_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnQuitar_V.Location = New System.Drawing.Point(114, 165)
        Me.btnQuitar_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnQuitar_V.Name = "btnQuitar_V"
        Me.btnQuitar_V.Size = New System.Drawing.Size(CON_TOP1, 25)
        Me.btnQuitar_V.TabIndex = 9
        Me.btnQuitar_V.Text = "Quitar último"
        Me.ToolTip1.SetToolTip(Me.btnQuitar_V, "Quitar el último estado o combinación de cargas")
        Me.btnQuitar_V.UseVisualStyleBackColor = False
        Me.btnAgregar_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAgregar_V.Location = New System.Drawing.Point(20, 165)
        Me.btnAgregar_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAgregar_V.Name = "btnAgregar_V"
        Me.btnAgregar_V.Size = New System.Drawing.Size(CON_TOP1, 25)
        Me.btnAgregar_V.TabIndex = 8
        Me.btnAgregar_V.Text = "Agregar"
        Me.ToolTip1.SetToolTip(Me.btnAgregar_V, "Agregar un estado o combinación de cargas")
        Me.btnAgregar_V.UseVisualStyleBackColor = False
        Me.btnBorrar_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBorrar_V.Location = New System.Drawing.Point(208, 165)
        Me.btnBorrar_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnBorrar_V.Name = "btnBorrar_V"
        Me.btnBorrar_V.Size = New System.Drawing.Size(CON_TOP1, 25)
        Me.btnBorrar_V.TabIndex = CON_C_RECTANGULAR
        Me.btnBorrar_V.Text = "Borrar todo"
        Me.ToolTip1.SetToolTip(Me.btnBorrar_V, "Borrar todos los estados o combinaciones de cargas")
        Me.btnBorrar_V.UseVisualStyleBackColor = False
        Me.btnQuitar_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnQuitar_A.Location = New System.Drawing.Point(93, 160)
        Me.btnQuitar_A.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnQuitar_A.Name = "btnQuitar_A"
        Me.btnQuitar_A.Size = New System.Drawing.Size(CON_TOP1, 25)
        Me.btnQuitar_A.TabIndex = CON_P_CIRCULAR
        Me.btnQuitar_A.Text = "Quitar último"
        Me.ToolTip1.SetToolTip(Me.btnQuitar_A, "Quitar el último nivel de armaduras")
        Me.btnQuitar_A.UseVisualStyleBackColor = False
        Me.btnAgregar_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAgregar_A.Location = New System.Drawing.Point(3, 160)
        Me.btnAgregar_A.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAgregar_A.Name = "btnAgregar_A"
        Me.btnAgregar_A.Size = New System.Drawing.Size(CON_TOP1, 25)
        Me.btnAgregar_A.TabIndex = CON_P_RECTANGULAR
        Me.btnAgregar_A.Text = "Agregar "
        Me.ToolTip1.SetToolTip(Me.btnAgregar_A, "Agregar un nivel de armaduras")
        Me.btnAgregar_A.UseVisualStyleBackColor = False
        Me.btnBorrar_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBorrar_A.Location = New System.Drawing.Point(183, 160)
        Me.btnBorrar_A.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnBorrar_A.Name = "btnBorrar_A"
        Me.btnBorrar_A.Size = New System.Drawing.Size(CON_TOP1, 25)
        Me.btnBorrar_A.TabIndex = 14
        Me.btnBorrar_A.Text = "Borrar todo"
        Me.ToolTip1.SetToolTip(Me.btnBorrar_A, "Borrar todos los niveles de armaduras")
        Me.btnBorrar_A.UseVisualStyleBackColor = False
        Me.picNotOK_V.Image = CType(resources.GetObject("picNotOK_V.Image"), System.Drawing.Image)
        Me.picNotOK_V.Location = New System.Drawing.Point(83, 185)
        Me.picNotOK_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picNotOK_V.Name = "picNotOK_V"
        Me.picNotOK_V.Size = New System.Drawing.Size(54, 53)
        Me.picNotOK_V.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNotOK_V.TabIndex = 185
        Me.picNotOK_V.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNotOK_V, "No verifica")
        Me.picNotOK_V.Visible = False
        Me.picOK_V.Image = CType(resources.GetObject("picOK_V.Image"), System.Drawing.Image)
        Me.picOK_V.Location = New System.Drawing.Point(83, 184)
        Me.picOK_V.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picOK_V.Name = "picOK_V"
        Me.picOK_V.Size = New System.Drawing.Size(54, 54)
        Me.picOK_V.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOK_V.TabIndex = 184
        Me.picOK_V.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picOK_V, "Verifica")
        Me.picOK_V.Visible = False
        Me.picMenu_P1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_P1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_P1.Image = CType(resources.GetObject("picMenu_P1.Image"), System.Drawing.Image)
        Me.picMenu_P1.Location = New System.Drawing.Point(9, 46)
        Me.picMenu_P1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_P1.Name = "picMenu_P1"
        Me.picMenu_P1.Size = New System.Drawing.Size(87, 87)
        Me.picMenu_P1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_P1.TabIndex = 111
        Me.picMenu_P1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_P1, "Sección rectangular")
        Me.picMenu_P1A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_P1A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_P1A.Image = CType(resources.GetObject("picMenu_P1A.Image"), System.Drawing.Image)
        Me.picMenu_P1A.Location = New System.Drawing.Point(9, 46)
        Me.picMenu_P1A.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picMenu_P1A.Name = "picMenu_P1A"
        Me.picMenu_P1A.Size = New System.Drawing.Size(87, 87)
        Me.picMenu_P1A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_P1A.TabIndex = 126
        Me.picMenu_P1A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_P1A, "Sección rectangular")
        Me.picMenu_P2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_P2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_P2.Image = CType(resources.GetObject("picMenu_P2.Image"), System.Drawing.Image)
        Me.picMenu_P2.Location = New System.Drawing.Point(103, 46)
        Me.picMenu_P2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMenu_P2.Name = "picMenu_P2"
        Me.picMenu_P2.Size = New System.Drawing.Size(85, 87)
        Me.picMenu_P2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_P2.TabIndex = 124
        Me.picMenu_P2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_P2, "Sección circular")
        Me.picMenu_P2A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMenu_P2A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu_P2A.Image = CType(resources.GetObject("picMenu_P2A.Image"), System.Drawing.Image)
        Me.picMenu_P2A.Location = New System.Drawing.Point(103, 46)
        Me.picMenu_P2A.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMenu_P2A.Name = "picMenu_P2A"
        Me.picMenu_P2A.Size = New System.Drawing.Size(85, 87)
        Me.picMenu_P2A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMenu_P2A.TabIndex = 127
        Me.picMenu_P2A.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMenu_P2A, "Sección circular")
        Me.lblArmadDiametro_P.AutoSize = True
        Me.lblArmadDiametro_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmadDiametro_P.Location = New System.Drawing.Point(199, 53)
        Me.lblArmadDiametro_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblArmadDiametro_P.Name = "lblArmadDiametro_P"
        Me.lblArmadDiametro_P.Size = New System.Drawing.Size(48, 16)
        Me.lblArmadDiametro_P.TabIndex = 181
        Me.lblArmadDiametro_P.Text = "Diam."
        Me.ToolTip1.SetToolTip(Me.lblArmadDiametro_P, "Diámetro (en mm)")
        Me.lblArmadCantidad_P.AutoSize = True
        Me.lblArmadCantidad_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmadCantidad_P.Location = New System.Drawing.Point(128, 53)
        Me.lblArmadCantidad_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblArmadCantidad_P.Name = "lblArmadCantidad_P"
        Me.lblArmadCantidad_P.Size = New System.Drawing.Size(70, 16)
        Me.lblArmadCantidad_P.TabIndex = 180
        Me.lblArmadCantidad_P.Text = "Cantidad"
        Me.ToolTip1.SetToolTip(Me.lblArmadCantidad_P, "Cantidad total de barras")
        Me.lblCuantia_P.AutoSize = True
        Me.lblCuantia_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCuantia_P.Location = New System.Drawing.Point(CON_C_RECTANGULAR, 198)
        Me.lblCuantia_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCuantia_P.Name = "lblCuantia_P"
        Me.lblCuantia_P.Size = New System.Drawing.Size(76, 16)
        Me.lblCuantia_P.TabIndex = 122
        Me.lblCuantia_P.Text = "Cuantía (%)"
        Me.ToolTip1.SetToolTip(Me.lblCuantia_P, "Cuantía (en %)")
        Me.picNotOK_P.Image = CType(resources.GetObject("picNotOK_P.Image"), System.Drawing.Image)
        Me.picNotOK_P.Location = New System.Drawing.Point(203, 188)
        Me.picNotOK_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picNotOK_P.Name = "picNotOK_P"
        Me.picNotOK_P.Size = New System.Drawing.Size(54, 53)
        Me.picNotOK_P.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNotOK_P.TabIndex = 185
        Me.picNotOK_P.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNotOK_P, "No verifica")
        Me.picNotOK_P.Visible = False
        Me.picOK_P.Image = CType(resources.GetObject("picOK_P.Image"), System.Drawing.Image)
        Me.picOK_P.Location = New System.Drawing.Point(203, 187)
        Me.picOK_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picOK_P.Name = "picOK_P"
        Me.picOK_P.Size = New System.Drawing.Size(54, 54)
        Me.picOK_P.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOK_P.TabIndex = 184
        Me.picOK_P.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picOK_P, "Verifica")
        Me.picOK_P.Visible = False
        Me.btnBiblioteca_O.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBiblioteca_O.Location = New System.Drawing.Point(42, 159)
        Me.btnBiblioteca_O.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnBiblioteca_O.Name = "btnBiblioteca_O"
        Me.btnBiblioteca_O.Size = New System.Drawing.Size(CON_TOP1, 22)
        Me.btnBiblioteca_O.TabIndex = 6
        Me.btnBiblioteca_O.Text = "Armaduras"
        Me.ToolTip1.SetToolTip(Me.btnBiblioteca_O, "Agregar un estado o combinación de cargas")
        Me.btnBiblioteca_O.UseVisualStyleBackColor = False
        Me.btnBiblioteca_P.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBiblioteca_P.Location = New System.Drawing.Point(42, 124)
        Me.btnBiblioteca_P.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnBiblioteca_P.Name = "btnBiblioteca_P"
        Me.btnBiblioteca_P.Size = New System.Drawing.Size(CON_TOP1, 24)
        Me.btnBiblioteca_P.TabIndex = 6
        Me.btnBiblioteca_P.Text = "Armaduras"
        Me.ToolTip1.SetToolTip(Me.btnBiblioteca_P, "Agregar un estado o combinación de cargas")
        Me.btnBiblioteca_P.UseVisualStyleBackColor = False
        Me.lblPn_O.AutoSize = True
        Me.lblPn_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPn_O.Location = New System.Drawing.Point(CON_P_CIRCULAR, 273)
        Me.lblPn_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPn_O.Name = "lblPn_O"
        Me.lblPn_O.Size = New System.Drawing.Size(62, 16)
        Me.lblPn_O.TabIndex = 189
        Me.lblPn_O.Text = "Pn (kN) ="
        Me.ToolTip1.SetToolTip(Me.lblPn_O, "Cuantía (en %)")
        Me.lblMn_O.AutoSize = True
        Me.lblMn_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMn_O.Location = New System.Drawing.Point(CON_P_CIRCULAR, 297)
        Me.lblMn_O.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMn_O.Name = "lblMn_O"
        Me.lblMn_O.Size = New System.Drawing.Size(75, 16)
        Me.lblMn_O.TabIndex = 191
        Me.lblMn_O.Text = "Mn (kNm) ="
        Me.ToolTip1.SetToolTip(Me.lblMn_O, "Cuantía (en %)")
        Me.lblInfo1_V.AutoSize = True
        Me.lblInfo1_V.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo1_V.Location = New System.Drawing.Point(375, 177)
        Me.lblInfo1_V.Name = "lblInfo1_V"
        Me.lblInfo1_V.Size = New System.Drawing.Size(255, 16)
        Me.lblInfo1_V.TabIndex = 204
        Me.lblInfo1_V.Text = "Esfuerzos aplicados al C.G. de la sección"
        Me.ToolTip1.SetToolTip(Me.lblInfo1_V, "Luz de la viga")
        Me.lblInfo1_V.Visible = False
        Me.btnAyuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAyuda.Location = New System.Drawing.Point(232, 222)
        Me.btnAyuda.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAyuda.Name = "btnAyuda"
        Me.btnAyuda.Size = New System.Drawing.Size(69, 27)
        Me.btnAyuda.TabIndex = 123
        Me.btnAyuda.Text = "Ayuda"
        Me.ToolTip1.SetToolTip(Me.btnAyuda, "Calcula el valor efectivo de b")
        Me.btnAyuda.UseVisualStyleBackColor = False
        Me.picNotOK_C.Image = CType(resources.GetObject("picNotOK_C.Image"), System.Drawing.Image)
        Me.picNotOK_C.Location = New System.Drawing.Point(79, 165)
        Me.picNotOK_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picNotOK_C.Name = "picNotOK_C"
        Me.picNotOK_C.Size = New System.Drawing.Size(54, 53)
        Me.picNotOK_C.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNotOK_C.TabIndex = 195
        Me.picNotOK_C.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNotOK_C, "No verifica")
        Me.picNotOK_C.Visible = False
        Me.picOK_C.Image = CType(resources.GetObject("picOK_C.Image"), System.Drawing.Image)
        Me.picOK_C.Location = New System.Drawing.Point(79, 164)
        Me.picOK_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picOK_C.Name = "picOK_C"
        Me.picOK_C.Size = New System.Drawing.Size(54, 54)
        Me.picOK_C.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOK_C.TabIndex = 194
        Me.picOK_C.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picOK_C, "Verifica")
        Me.picOK_C.Visible = False
        Me.lblElongacionMinima.AutoSize = True
        Me.lblElongacionMinima.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElongacionMinima.Location = New System.Drawing.Point(69, 79)
        Me.lblElongacionMinima.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblElongacionMinima.Name = "lblElongacionMinima"
        Me.lblElongacionMinima.Size = New System.Drawing.Size(311, 16)
        Me.lblElongacionMinima.TabIndex = 116
        Me.lblElongacionMinima.Text = "Deformación mínima de tracción (Art. 10.3.5)"
        Me.lblInfo2_F.AutoSize = True
        Me.lblInfo2_F.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo2_F.Location = New System.Drawing.Point(39, 175)
        Me.lblInfo2_F.Name = "lblInfo2_F"
        Me.lblInfo2_F.Size = New System.Drawing.Size(255, 16)
        Me.lblInfo2_F.TabIndex = 117
        Me.lblInfo2_F.Text = "Esfuerzos aplicados al C.G. de la sección"
        Me.tabPrincipal.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabPrincipal.Controls.Add(Me.tabConfiguracion)
        Me.tabPrincipal.Controls.Add(Me.tabFCRectaDimensionamiento)
        Me.tabPrincipal.Controls.Add(Me.TabFCRectaVerificacion)
        Me.tabPrincipal.Controls.Add(Me.tabFCOblicua)
        Me.tabPrincipal.Controls.Add(Me.tabPandeo)
        Me.tabPrincipal.Controls.Add(Me.tabCorte)
        Me.tabPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tabPrincipal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabPrincipal.Name = "tabPrincipal"
        Me.tabPrincipal.SelectedIndex = 0
        Me.tabPrincipal.Size = New System.Drawing.Size(968, 691)
        Me.tabPrincipal.TabIndex = 97
        Me.tabConfiguracion.BackColor = System.Drawing.Color.LightGray
        Me.tabConfiguracion.BackgroundImage = CType(resources.GetObject("tabConfiguracion.BackgroundImage"), System.Drawing.Image)
        Me.tabConfiguracion.Controls.Add(Me.lblHabilitado)
        Me.tabConfiguracion.Controls.Add(Me.Panel3)
        Me.tabConfiguracion.Controls.Add(Me.Panel1)
        Me.tabConfiguracion.Controls.Add(Me.pnlAutor)
        Me.tabConfiguracion.Controls.Add(Me.pnlVarios)
        Me.tabConfiguracion.Controls.Add(Me.pnlMateriales)
        Me.tabConfiguracion.Location = New System.Drawing.Point(4, 28)
        Me.tabConfiguracion.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabConfiguracion.Name = "tabConfiguracion"
        Me.tabConfiguracion.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabConfiguracion.Size = New System.Drawing.Size(960, 659)
        Me.tabConfiguracion.TabIndex = 0
        Me.tabConfiguracion.Text = "Configuración"
        Me.lblHabilitado.AutoSize = True
        Me.lblHabilitado.BackColor = System.Drawing.Color.Transparent
        Me.lblHabilitado.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHabilitado.ForeColor = System.Drawing.Color.Red
        Me.lblHabilitado.Location = New System.Drawing.Point(314, 22)
        Me.lblHabilitado.Name = "lblHabilitado"
        Me.lblHabilitado.Size = New System.Drawing.Size(326, 25)
        Me.lblHabilitado.TabIndex = 141
        Me.lblHabilitado.Text = "El programa está en modo Demo"
        Me.lblHabilitado.Visible = False
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.llblMail)
        Me.Panel3.Location = New System.Drawing.Point(571, 576)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(365, 59)
        Me.Panel3.TabIndex = 140
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(29, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(103, 18)
        Me.Label17.TabIndex = 141
        Me.Label17.Text = "Consultas a:"
        Me.llblMail.AutoSize = True
        Me.llblMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblMail.Location = New System.Drawing.Point(133, 16)
        Me.llblMail.Name = "llblMail"
        Me.llblMail.Size = New System.Drawing.Size(185, 18)
        Me.llblMail.TabIndex = 140
        Me.llblMail.TabStop = True
        Me.llblMail.Text = "soporte@estructurasdelta.example"
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.llblSitioWeb)
        Me.Panel1.Controls.Add(Me.lblPropaganda)
        Me.Panel1.Location = New System.Drawing.Point(33, 460)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(418, 175)
        Me.Panel1.TabIndex = 140
        Me.llblSitioWeb.AutoSize = True
        Me.llblSitioWeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblSitioWeb.Location = New System.Drawing.Point(CON_LEFT2, 143)
        Me.llblSitioWeb.Name = "llblSitioWeb"
        Me.llblSitioWeb.Size = New System.Drawing.Size(199, 18)
        Me.llblSitioWeb.TabIndex = 1
        Me.llblSitioWeb.TabStop = True
        Me.llblSitioWeb.Text = "www.elbero.example"
        Me.lblPropaganda.Location = New System.Drawing.Point(23, 5)
        Me.lblPropaganda.Name = "lblPropaganda"
        Me.lblPropaganda.Size = New System.Drawing.Size(374, 145)
        Me.lblPropaganda.TabIndex = 0
        Me.lblPropaganda.Text = "No deje de visitar nuestro sitio web para conocer el programa Armaduras que gener" & _
    "a documentación de armaduras automáticamente para diversos elementos estructural" & _
    "es."
        Me.pnlAutor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlAutor.Controls.Add(Me.Label3)
        Me.pnlAutor.Controls.Add(Me.lblAutor)
        Me.pnlAutor.Controls.Add(Me.lblPrograma)
        Me.pnlAutor.Location = New System.Drawing.Point(571, 460)
        Me.pnlAutor.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlAutor.Name = "pnlAutor"
        Me.pnlAutor.Size = New System.Drawing.Size(365, 94)
        Me.pnlAutor.TabIndex = 139
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(67, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(229, 18)
        Me.Label3.TabIndex = 139
        Me.Label3.Text = "Autor: Ing. Juan Pérez"
        Me.lblAutor.AutoSize = True
        Me.lblAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblAutor.Location = New System.Drawing.Point(89, 40)
        Me.lblAutor.Name = "lblAutor"
        Me.lblAutor.Size = New System.Drawing.Size(153, 18)
        Me.lblAutor.TabIndex = 135
        Me.lblAutor.Text = "Estructuras Delta"
        Me.lblPrograma.AutoSize = True
        Me.lblPrograma.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrograma.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPrograma.Location = New System.Drawing.Point(59, 14)
        Me.lblPrograma.Name = "lblPrograma"
        Me.lblPrograma.Size = New System.Drawing.Size(237, 18)
        Me.lblPrograma.TabIndex = 138
        Me.lblPrograma.Text = "Programa: DimCIRSOC201-05"
        Me.pnlVarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlVarios.Controls.Add(Me.chkArmaduraMinima)
        Me.pnlVarios.Controls.Add(Me.Label16)
        Me.pnlVarios.Controls.Add(Me.Label15)
        Me.pnlVarios.Controls.Add(Me.chkAreaEfectivaReducida)
        Me.pnlVarios.Controls.Add(Me.txtElongacionMaximaAcero)
        Me.pnlVarios.Controls.Add(Me.btnAyuda)
        Me.pnlVarios.Controls.Add(Me.lblElongacionMaximaAcero)
        Me.pnlVarios.Controls.Add(Me.lbl3)
        Me.pnlVarios.Controls.Add(Me.lbl2)
        Me.pnlVarios.Controls.Add(Me.lbl1)
        Me.pnlVarios.Controls.Add(Me.optEt4)
        Me.pnlVarios.Controls.Add(Me.optEt5)
        Me.pnlVarios.Controls.Add(Me.lblElongacionMinima)
        Me.pnlVarios.Controls.Add(Me.chkDescuentaHormigon)
        Me.pnlVarios.Controls.Add(Me.lblVarios)
        Me.pnlVarios.Location = New System.Drawing.Point(397, CON_TOP2)
        Me.pnlVarios.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlVarios.Name = "pnlVarios"
        Me.pnlVarios.Size = New System.Drawing.Size(539, 263)
        Me.pnlVarios.TabIndex = 134
        Me.chkArmaduraMinima.AutoSize = True
        Me.chkArmaduraMinima.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkArmaduraMinima.Location = New System.Drawing.Point(72, 107)
        Me.chkArmaduraMinima.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkArmaduraMinima.Name = "chkArmaduraMinima"
        Me.chkArmaduraMinima.Size = New System.Drawing.Size(202, 20)
        Me.chkArmaduraMinima.TabIndex = 127
        Me.chkArmaduraMinima.Text = "Cumplir armadura mínima"
        Me.chkArmaduraMinima.UseVisualStyleBackColor = True
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(35, 140)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 16)
        Me.Label16.TabIndex = 126
        Me.Label16.Text = "4)"
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(35, 108)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 16)
        Me.Label15.TabIndex = 125
        Me.Label15.Text = "3)"
        Me.chkAreaEfectivaReducida.AutoSize = True
        Me.chkAreaEfectivaReducida.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAreaEfectivaReducida.Location = New System.Drawing.Point(72, 139)
        Me.chkAreaEfectivaReducida.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkAreaEfectivaReducida.Name = "chkAreaEfectivaReducida"
        Me.chkAreaEfectivaReducida.Size = New System.Drawing.Size(463, 20)
        Me.chkAreaEfectivaReducida.TabIndex = 124
        Me.chkAreaEfectivaReducida.Text = "En columnas considerar el Área Efectiva Reducida (Art. 10.8.4.)"
        Me.chkAreaEfectivaReducida.UseVisualStyleBackColor = True
        Me.txtElongacionMaximaAcero.Enabled = False
        Me.txtElongacionMaximaAcero.Location = New System.Drawing.Point(320, 168)
        Me.txtElongacionMaximaAcero.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtElongacionMaximaAcero.Name = "txtElongacionMaximaAcero"
        Me.txtElongacionMaximaAcero.Size = New System.Drawing.Size(54, 22)
        Me.txtElongacionMaximaAcero.TabIndex = 120
        Me.txtElongacionMaximaAcero.Text = "25"
        Me.txtElongacionMaximaAcero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtElongacionMaximaAcero.Visible = False
        Me.lblElongacionMaximaAcero.AutoSize = True
        Me.lblElongacionMaximaAcero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElongacionMaximaAcero.Location = New System.Drawing.Point(69, 171)
        Me.lblElongacionMaximaAcero.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblElongacionMaximaAcero.Name = "lblElongacionMaximaAcero"
        Me.lblElongacionMaximaAcero.Size = New System.Drawing.Size(243, 16)
        Me.lblElongacionMaximaAcero.TabIndex = 122
        Me.lblElongacionMaximaAcero.Text = "Deformación máxima por tracción:"
        Me.lblElongacionMaximaAcero.Visible = False
        Me.lbl3.AutoSize = True
        Me.lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(35, 171)
        Me.lbl3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(19, 16)
        Me.lbl3.TabIndex = 121
        Me.lbl3.Text = "5)"
        Me.lbl3.Visible = False
        Me.lbl2.AutoSize = True
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(35, 79)
        Me.lbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(19, 16)
        Me.lbl2.TabIndex = 120
        Me.lbl2.Text = "2)"
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(35, 48)
        Me.lbl1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(19, 16)
        Me.lbl1.TabIndex = 119
        Me.lbl1.Text = "1)"
        Me.optEt4.AutoSize = True
        Me.optEt4.Location = New System.Drawing.Point(462, 77)
        Me.optEt4.Name = "optEt4"
        Me.optEt4.Size = New System.Drawing.Size(57, 20)
        Me.optEt4.TabIndex = 118
        Me.optEt4.Text = "0.004"
        Me.optEt4.UseVisualStyleBackColor = True
        Me.optEt5.AutoSize = True
        Me.optEt5.Checked = True
        Me.optEt5.Location = New System.Drawing.Point(388, 77)
        Me.optEt5.Name = "optEt5"
        Me.optEt5.Size = New System.Drawing.Size(57, 20)
        Me.optEt5.TabIndex = 117
        Me.optEt5.TabStop = True
        Me.optEt5.Text = "0.005"
        Me.optEt5.UseVisualStyleBackColor = True
        Me.chkDescuentaHormigon.AutoSize = True
        Me.chkDescuentaHormigon.Checked = True
        Me.chkDescuentaHormigon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDescuentaHormigon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDescuentaHormigon.Location = New System.Drawing.Point(72, 47)
        Me.chkDescuentaHormigon.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkDescuentaHormigon.Name = "chkDescuentaHormigon"
        Me.chkDescuentaHormigon.Size = New System.Drawing.Size(446, 20)
        Me.chkDescuentaHormigon.TabIndex = 3
        Me.chkDescuentaHormigon.Text = "Descontar hormigón desplazado por arnaduras comprimidas"
        Me.chkDescuentaHormigon.UseVisualStyleBackColor = True
        Me.lblVarios.AutoSize = True
        Me.lblVarios.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarios.ForeColor = System.Drawing.Color.Red
        Me.lblVarios.Location = New System.Drawing.Point(228, 8)
        Me.lblVarios.Name = "lblVarios"
        Me.lblVarios.Size = New System.Drawing.Size(54, 20)
        Me.lblVarios.TabIndex = 110
        Me.lblVarios.Text = "Varios"
        Me.pnlMateriales.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlMateriales.Controls.Add(Me.lblAgregadoGrueso)
        Me.pnlMateriales.Controls.Add(Me.lblAcero)
        Me.pnlMateriales.Controls.Add(Me.lblHormigón)
        Me.pnlMateriales.Controls.Add(Me.txtDiamNominal)
        Me.pnlMateriales.Controls.Add(Me.lblDiametroNominal)
        Me.pnlMateriales.Controls.Add(Me.lblHormigonEfeC)
        Me.pnlMateriales.Controls.Add(Me.lblBetaS)
        Me.pnlMateriales.Controls.Add(Me.txtFc)
        Me.pnlMateriales.Controls.Add(Me.txtFy)
        Me.pnlMateriales.Controls.Add(Me.lblMateriales)
        Me.pnlMateriales.Location = New System.Drawing.Point(33, CON_TOP2)
        Me.pnlMateriales.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlMateriales.Name = "pnlMateriales"
        Me.pnlMateriales.Size = New System.Drawing.Size(316, 263)
        Me.pnlMateriales.TabIndex = 132
        Me.lblAgregadoGrueso.AutoSize = True
        Me.lblAgregadoGrueso.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAgregadoGrueso.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgregadoGrueso.ForeColor = System.Drawing.Color.Blue
        Me.lblAgregadoGrueso.Location = New System.Drawing.Point(22, 173)
        Me.lblAgregadoGrueso.Name = "lblAgregadoGrueso"
        Me.lblAgregadoGrueso.Size = New System.Drawing.Size(132, 20)
        Me.lblAgregadoGrueso.TabIndex = 119
        Me.lblAgregadoGrueso.Text = "Agregado grueso"
        Me.lblAcero.AutoSize = True
        Me.lblAcero.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAcero.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcero.ForeColor = System.Drawing.Color.Blue
        Me.lblAcero.Location = New System.Drawing.Point(22, 114)
        Me.lblAcero.Name = "lblAcero"
        Me.lblAcero.Size = New System.Drawing.Size(51, 20)
        Me.lblAcero.TabIndex = 118
        Me.lblAcero.Text = "Acero"
        Me.lblHormigón.AutoSize = True
        Me.lblHormigón.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHormigón.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHormigón.ForeColor = System.Drawing.Color.Blue
        Me.lblHormigón.Location = New System.Drawing.Point(22, 64)
        Me.lblHormigón.Name = "lblHormigón"
        Me.lblHormigón.Size = New System.Drawing.Size(78, 20)
        Me.lblHormigón.TabIndex = 117
        Me.lblHormigón.Text = "Hormigón"
        Me.txtDiamNominal.Location = New System.Drawing.Point(191, 191)
        Me.txtDiamNominal.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDiamNominal.Name = "txtDiamNominal"
        Me.txtDiamNominal.Size = New System.Drawing.Size(33, 22)
        Me.txtDiamNominal.TabIndex = 2
        Me.txtDiamNominal.Text = "20"
        Me.txtDiamNominal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFc.Enabled = False
        Me.txtFc.Location = New System.Drawing.Point(100, 87)
        Me.txtFc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtFc.Name = "txtFc"
        Me.txtFc.Size = New System.Drawing.Size(33, 22)
        Me.txtFc.TabIndex = 0
        Me.txtFc.Text = "20"
        Me.txtFc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFy.Location = New System.Drawing.Point(100, 135)
        Me.txtFy.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtFy.Name = "txtFy"
        Me.txtFy.Size = New System.Drawing.Size(32, 22)
        Me.txtFy.TabIndex = 1
        Me.txtFy.Text = "420"
        Me.txtFy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblMateriales.AutoSize = True
        Me.lblMateriales.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMateriales.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMateriales.ForeColor = System.Drawing.Color.Red
        Me.lblMateriales.Location = New System.Drawing.Point(89, 8)
        Me.lblMateriales.Name = "lblMateriales"
        Me.lblMateriales.Size = New System.Drawing.Size(82, 20)
        Me.lblMateriales.TabIndex = 110
        Me.lblMateriales.Text = "Materiales"
        Me.tabFCRectaDimensionamiento.BackColor = System.Drawing.Color.LightGray
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.pnlVigaPlaca)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.btnGuardar_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.btnCapturar_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.picArmaduras_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.pnlDimensionamiento_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.pnlDimensiones_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.pnlMateriales_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.pnlEsfuerzos_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.btnCalcular_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.picDeformaciones_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.pnlCircular_Armaduras_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.picSeccion5_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.picSeccion3_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.picSeccion1A_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.picSeccion4_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.pnlArmaduraSeccion_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.pnlSeccion_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.pnlDetalleArmaduras_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.PicSeccion2_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.picSeccion2A_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.picSeccion1B_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.picSeccion5old_F)
        Me.tabFCRectaDimensionamiento.Controls.Add(Me.pnlFlexionCircularMensaje)
        Me.tabFCRectaDimensionamiento.Location = New System.Drawing.Point(4, 28)
        Me.tabFCRectaDimensionamiento.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabFCRectaDimensionamiento.Name = "tabFCRectaDimensionamiento"
        Me.tabFCRectaDimensionamiento.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabFCRectaDimensionamiento.Size = New System.Drawing.Size(960, 659)
        Me.tabFCRectaDimensionamiento.TabIndex = 1
        Me.tabFCRectaDimensionamiento.Text = "Flexión CR Dimens."
        Me.pnlVigaPlaca.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlVigaPlaca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlVigaPlaca.Controls.Add(Me.btnCalcular_B)
        Me.pnlVigaPlaca.Controls.Add(Me.txtDistDer)
        Me.pnlVigaPlaca.Controls.Add(Me.txtDistIzq)
        Me.pnlVigaPlaca.Controls.Add(Me.txtLuzViga)
        Me.pnlVigaPlaca.Controls.Add(Me.lblLuzLosa2)
        Me.pnlVigaPlaca.Controls.Add(Me.lblLuzLosa1)
        Me.pnlVigaPlaca.Controls.Add(Me.lblLuzViga)
        Me.pnlVigaPlaca.Controls.Add(Me.radVigaT)
        Me.pnlVigaPlaca.Controls.Add(Me.radVigaL)
        Me.pnlVigaPlaca.Controls.Add(Me.radVigaAislada)
        Me.pnlVigaPlaca.Location = New System.Drawing.Point(370, 144)
        Me.pnlVigaPlaca.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlVigaPlaca.Name = "pnlVigaPlaca"
        Me.pnlVigaPlaca.Size = New System.Drawing.Size(250, 128)
        Me.pnlVigaPlaca.TabIndex = 132
        Me.pnlVigaPlaca.Visible = False
        Me.txtDistDer.Location = New System.Drawing.Point(165, 76)
        Me.txtDistDer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDistDer.Name = "txtDistDer"
        Me.txtDistDer.Size = New System.Drawing.Size(52, 22)
        Me.txtDistDer.TabIndex = 15
        Me.txtDistDer.Text = "4.00"
        Me.txtDistDer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDistDer.Visible = False
        Me.txtDistIzq.Location = New System.Drawing.Point(165, 54)
        Me.txtDistIzq.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDistIzq.Name = "txtDistIzq"
        Me.txtDistIzq.Size = New System.Drawing.Size(52, 22)
        Me.txtDistIzq.TabIndex = 14
        Me.txtDistIzq.Text = "4.00"
        Me.txtDistIzq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDistIzq.Visible = False
        Me.txtLuzViga.Location = New System.Drawing.Point(165, 32)
        Me.txtLuzViga.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtLuzViga.Name = "txtLuzViga"
        Me.txtLuzViga.Size = New System.Drawing.Size(52, 22)
        Me.txtLuzViga.TabIndex = CON_P_CIRCULAR
        Me.txtLuzViga.Text = "5.00"
        Me.txtLuzViga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.btnGuardar_F.BackColor = System.Drawing.Color.Silver
        Me.btnGuardar_F.Location = New System.Drawing.Point(746, 609)
        Me.btnGuardar_F.Name = "btnGuardar_F"
        Me.btnGuardar_F.Size = New System.Drawing.Size(100, 30)
        Me.btnGuardar_F.TabIndex = 28
        Me.btnGuardar_F.Text = "Guardar"
        Me.btnGuardar_F.UseVisualStyleBackColor = False
        Me.btnGuardar_F.Visible = False
        Me.btnCapturar_F.BackColor = System.Drawing.Color.Silver
        Me.btnCapturar_F.Location = New System.Drawing.Point(852, 609)
        Me.btnCapturar_F.Name = "btnCapturar_F"
        Me.btnCapturar_F.Size = New System.Drawing.Size(100, 30)
        Me.btnCapturar_F.TabIndex = 29
        Me.btnCapturar_F.Text = "Capturar"
        Me.btnCapturar_F.UseVisualStyleBackColor = False
        Me.btnCapturar_F.Visible = False
        Me.picArmaduras_F.BackColor = System.Drawing.Color.White
        Me.picArmaduras_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picArmaduras_F.Location = New System.Drawing.Point(730, 278)
        Me.picArmaduras_F.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picArmaduras_F.Name = "picArmaduras_F"
    End Sub

End Class
