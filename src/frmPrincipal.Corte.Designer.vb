Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        '-----------------------------------------------------------------------------
        'chkLosaZapata_C
        '-----------------------------------------------------------------------------
        Me.chkLosaZapata_C.Location = New System.Drawing.Point(14, 186)
        Me.chkLosaZapata_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkLosaZapata_C.Name = "chkLosaZapata_C"
        Me.chkLosaZapata_C.Size = New System.Drawing.Size(208, 20)
        Me.chkLosaZapata_C.TabIndex = 3
        Me.chkLosaZapata_C.Text = "Losa, zapata o losa nervurada"
        Me.chkLosaZapata_C.UseVisualStyleBackColor = True
        '-----------------------------------------------------------------------------
        'lblTipoSeccionC
        '-----------------------------------------------------------------------------
        Me.lblTipoSeccionC.AutoSize = True
        Me.lblTipoSeccionC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTipoSeccionC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoSeccionC.ForeColor = System.Drawing.Color.Red
        Me.lblTipoSeccionC.Location = New System.Drawing.Point(31, 4)
        Me.lblTipoSeccionC.Name = "lblTipoSeccionC"
        Me.lblTipoSeccionC.Size = New System.Drawing.Size(164, 20)
        Me.lblTipoSeccionC.TabIndex = 125
        Me.lblTipoSeccionC.Text = "Elija el tipo de sección"
        '-----------------------------------------------------------------------------
        'pnlMateriales_C
        '-----------------------------------------------------------------------------
        Me.pnlMateriales_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlMateriales_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMateriales_C.Controls.Add(Me.lblFy_C)
        Me.pnlMateriales_C.Controls.Add(Me.lblFc_C)
        Me.pnlMateriales_C.Controls.Add(Me.Label14)
        Me.pnlMateriales_C.Location = New System.Drawing.Point(CON_P_RECTANGULAR, 23)
        Me.pnlMateriales_C.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlMateriales_C.Name = "pnlMateriales_C"
        Me.pnlMateriales_C.Size = New System.Drawing.Size(173, 123)
        Me.pnlMateriales_C.TabIndex = 204
        Me.pnlMateriales_C.Visible = False
        '-----------------------------------------------------------------------------
        'lblFy_C
        '-----------------------------------------------------------------------------
        Me.lblFy_C.AutoSize = True
        Me.lblFy_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFy_C.Location = New System.Drawing.Point(30, 81)
        Me.lblFy_C.Name = "lblFy_C"
        Me.lblFy_C.Size = New System.Drawing.Size(96, 20)
        Me.lblFy_C.TabIndex = 194
        Me.lblFy_C.Text = "f'c = 30 MPa"
        '-----------------------------------------------------------------------------
        'lblFc_C
        '-----------------------------------------------------------------------------
        Me.lblFc_C.AutoSize = True
        Me.lblFc_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFc_C.Location = New System.Drawing.Point(30, 52)
        Me.lblFc_C.Name = "lblFc_C"
        Me.lblFc_C.Size = New System.Drawing.Size(101, 20)
        Me.lblFc_C.TabIndex = 193
        Me.lblFc_C.Text = "fy = 420 MPa"
        '-----------------------------------------------------------------------------
        'Label14
        '-----------------------------------------------------------------------------
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(44, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 20)
        Me.Label14.TabIndex = 126
        Me.Label14.Text = "Materiales"
        '-----------------------------------------------------------------------------
        'lblRamasCantidadMensaje
        '-----------------------------------------------------------------------------
        Me.lblRamasCantidadMensaje.AutoSize = True
        Me.lblRamasCantidadMensaje.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRamasCantidadMensaje.ForeColor = System.Drawing.Color.Red
        Me.lblRamasCantidadMensaje.Location = New System.Drawing.Point(15, 234)
        Me.lblRamasCantidadMensaje.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRamasCantidadMensaje.Name = "lblRamasCantidadMensaje"
        Me.lblRamasCantidadMensaje.Size = New System.Drawing.Size(164, 16)
        Me.lblRamasCantidadMensaje.TabIndex = 191
        Me.lblRamasCantidadMensaje.Text = "Mensaje Cantidad Ramas"
        '-----------------------------------------------------------------------------
        'frmPrincipal
        '-----------------------------------------------------------------------------
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(968, 691)
        Me.Controls.Add(Me.lblMaterialesVigentes)
        Me.Controls.Add(Me.tabPrincipal)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.Name = "frmPrincipal"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DIMENSIONADO Y VERIFICACION DE SECCIONES  DE HORMIGÓN ARMADO NO PRETENSADO SEG" &
    "UN EL REGLAMENTO CIRSOC 201-2005"
        CType(Me.picMenu_F5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_F3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_F2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_F1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenuC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenuC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_O1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_O2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_O, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNotOK_O, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_F1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_F2A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_F3A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_F5A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_O1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_O2A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenuC1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenuC2A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_V2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_V1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_V1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_V2A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_V3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_V3A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNotOK_V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_P1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_P2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu_P2A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNotOK_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNotOK_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrincipal.ResumeLayout(False)
        Me.tabConfiguracion.ResumeLayout(False)
        Me.tabConfiguracion.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlAutor.ResumeLayout(False)
        Me.pnlAutor.PerformLayout()
        Me.pnlVarios.ResumeLayout(False)
        Me.pnlVarios.PerformLayout()
        Me.pnlMateriales.ResumeLayout(False)
        Me.pnlMateriales.PerformLayout()
        Me.tabFCRectaDimensionamiento.ResumeLayout(False)
        Me.pnlVigaPlaca.ResumeLayout(False)
        Me.pnlVigaPlaca.PerformLayout()
        CType(Me.picArmaduras_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDimensionamiento_F.ResumeLayout(False)
        Me.pnlDimensionamiento_F.PerformLayout()
        Me.pnlDimensiones_F.ResumeLayout(False)
        Me.pnlDimensiones_F.PerformLayout()
        Me.pnlColumnaViga_F.ResumeLayout(False)
        Me.pnlColumnaViga_F.PerformLayout()
        Me.pnlMateriales_F.ResumeLayout(False)
        Me.pnlMateriales_F.PerformLayout()
        Me.pnlEsfuerzos_F.ResumeLayout(False)
        Me.pnlEsfuerzos_F.PerformLayout()
        CType(Me.dgvEsfuerzos_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeformaciones_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCircular_Armaduras_F.ResumeLayout(False)
        Me.pnlCircular_Armaduras_F.PerformLayout()
        CType(Me.picSeccion5_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion3_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion1A_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion4_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlArmaduraSeccion_F.ResumeLayout(False)
        Me.pnlArmaduraSeccion_F.PerformLayout()
        Me.pnlSeccion_F.ResumeLayout(False)
        Me.pnlSeccion_F.PerformLayout()
        Me.pnlDetalleArmaduras_F.ResumeLayout(False)
        Me.pnlDetalleArmaduras_F.PerformLayout()
        CType(Me.PicSeccion2_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion2A_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion1B_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion5old_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFlexionCircularMensaje.ResumeLayout(False)
        Me.TabFCRectaVerificacion.ResumeLayout(False)
        Me.TabFCRectaVerificacion.PerformLayout()
        CType(Me.picSeccion2_V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion1_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVerificacion.ResumeLayout(False)
        Me.pnlVerificacion.PerformLayout()
        CType(Me.picDeformaciones_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlArmaduras_V.ResumeLayout(False)
        Me.pnlArmaduras_V.PerformLayout()
        CType(Me.dgvArmaduras_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEsfuerzos_V.ResumeLayout(False)
        Me.pnlEsfuerzos_V.PerformLayout()
        CType(Me.dgvEsfuerzos_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDimensiones_V.ResumeLayout(False)
        Me.pnlDimensiones_V.PerformLayout()
        Me.pnlColumnaViga_V.ResumeLayout(False)
        Me.pnlColumnaViga_V.PerformLayout()
        CType(Me.picSeccion3_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeccion_V.ResumeLayout(False)
        Me.pnlSeccion_V.PerformLayout()
        Me.pnlMateriales_V.ResumeLayout(False)
        Me.pnlMateriales_V.PerformLayout()
        Me.tabFCOblicua.ResumeLayout(False)
        CType(Me.picDI_O, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeformaciones_O, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlArmaduras_O.ResumeLayout(False)
        Me.pnlArmaduras_O.PerformLayout()
        Me.pnlBarras_O.ResumeLayout(False)
        Me.pnlBarras_O.PerformLayout()
        Me.pnlEsfuerzos_O.ResumeLayout(False)
        Me.pnlEsfuerzos_O.PerformLayout()
        CType(Me.dgvEsfuerzos_O, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picArmaduras_O, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDimensionesO.ResumeLayout(False)
        Me.pnlDimensionesO.PerformLayout()
        CType(Me.picSeccionO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccionO1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeccion_O.ResumeLayout(False)
        Me.pnlSeccion_O.PerformLayout()
        Me.pnlMateriales_O.ResumeLayout(False)
        Me.pnlMateriales_O.PerformLayout()
        Me.tabPandeo.ResumeLayout(False)
        CType(Me.picArmaduras_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeformaciones_P, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlArmaduras_P.ResumeLayout(False)
        Me.pnlArmaduras_P.PerformLayout()
        Me.pnlBarras_P.ResumeLayout(False)
        Me.pnlBarras_P.PerformLayout()
        Me.pnlEsfuerzos_P.ResumeLayout(False)
        Me.pnlEsfuerzos_P.PerformLayout()
        Me.pnlDimensionesP.ResumeLayout(False)
        Me.pnlDimensionesP.PerformLayout()
        Me.pnlComentarios_P.ResumeLayout(False)
        CType(Me.picSeccionP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccionP2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeccion_P.ResumeLayout(False)
        Me.pnlSeccion_P.PerformLayout()
        Me.pnlMateriales_P.ResumeLayout(False)
        Me.pnlMateriales_P.PerformLayout()
        Me.tabCorte.ResumeLayout(False)
        Me.pnlCorteValoresFinales.ResumeLayout(False)
        Me.pnlCorteValoresFinales.PerformLayout()
        CType(Me.picSeccionC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccionC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCorteEsfuerzos.ResumeLayout(False)
        Me.pnlCorteEsfuerzos.PerformLayout()
        Me.pnlEstribos_C.ResumeLayout(False)
        Me.pnlEstribos_C.PerformLayout()
        Me.pnlEstribosArea.ResumeLayout(False)
        Me.pnlEstribosArea.PerformLayout()
        Me.pnlEstribosSeparacion.ResumeLayout(False)
        Me.pnlEstribosSeparacion.PerformLayout()
        Me.pnlEsfuerzos_C.ResumeLayout(False)
        Me.pnlEsfuerzos_C.PerformLayout()
        CType(Me.dgvEsfuerzos_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDimensionesC.ResumeLayout(False)
        Me.pnlDimensionesC.PerformLayout()
        Me.pnlSeccion_C.ResumeLayout(False)
        Me.pnlSeccion_C.PerformLayout()
        Me.pnlMateriales_C.ResumeLayout(False)
        Me.pnlMateriales_C.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


End Class
