<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPandeoCargas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.lblPegar = New System.Windows.Forms.Label()
        Me.dgvCargas = New System.Windows.Forms.DataGridView()
        Me.dgvCargas_Est = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCargas_Pu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCargas_MuxCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCargas_MuyCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCargas_MuxPie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCargas_MuyPie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCargas_BetaD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCargas_Cmx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCargas_Cmy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.btnQuitar = New System.Windows.Forms.Button()
        Me.btnBorrar = New System.Windows.Forms.Button()
        CType(Me.dgvCargas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.DarkGray
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Location = New System.Drawing.Point(480, 236)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(88, 30)
        Me.btnCancelar.TabIndex = 4
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'btnAceptar
        '
        Me.btnAceptar.BackColor = System.Drawing.Color.DarkGray
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(584, 236)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(88, 30)
        Me.btnAceptar.TabIndex = 5
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = False
        '
        'lblPegar
        '
        Me.lblPegar.BackColor = System.Drawing.Color.White
        Me.lblPegar.ForeColor = System.Drawing.Color.Blue
        Me.lblPegar.Location = New System.Drawing.Point(226, 110)
        Me.lblPegar.Name = "lblPegar"
        Me.lblPegar.Size = New System.Drawing.Size(234, 42)
        Me.lblPegar.TabIndex = 6
        Me.lblPegar.Text = "Ctrl+V: pega desde planilla de cálculo"
        Me.lblPegar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvCargas
        '
        Me.dgvCargas.AllowUserToAddRows = False
        Me.dgvCargas.AllowUserToDeleteRows = False
        Me.dgvCargas.AllowUserToResizeColumns = False
        Me.dgvCargas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCargas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCargas.ColumnHeadersHeight = 54
        Me.dgvCargas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCargas_Est, Me.dgvCargas_Pu, Me.dgvCargas_MuxCabeza, Me.dgvCargas_MuyCabeza, Me.dgvCargas_MuxPie, Me.dgvCargas_MuyPie, Me.dgvCargas_BetaD, Me.dgvCargas_Cmx, Me.dgvCargas_Cmy})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCargas.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCargas.Location = New System.Drawing.Point(12, 12)
        Me.dgvCargas.Name = "dgvCargas"
        Me.dgvCargas.RowHeadersVisible = False
        Me.dgvCargas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvCargas.Size = New System.Drawing.Size(660, 180)
        Me.dgvCargas.TabIndex = 0
        '
        'dgvCargas_Est
        '
        Me.dgvCargas_Est.Frozen = True
        Me.dgvCargas_Est.HeaderText = "Est."
        Me.dgvCargas_Est.Name = "dgvCargas_Est"
        Me.dgvCargas_Est.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCargas_Est.ToolTipText = "Número de estado o combinación de cargas"
        Me.dgvCargas_Est.Width = 45
        '
        'dgvCargas_Pu
        '
        Me.dgvCargas_Pu.HeaderText = "Pu (kN)"
        Me.dgvCargas_Pu.Name = "dgvCargas_Pu"
        Me.dgvCargas_Pu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCargas_Pu.ToolTipText = "Esfuerzo axial mayorado (compresión es positivo)"
        Me.dgvCargas_Pu.Width = 74
        '
        'dgvCargas_MuxCabeza
        '
        Me.dgvCargas_MuxCabeza.HeaderText = "Mux cabeza (kNm)"
        Me.dgvCargas_MuxCabeza.Name = "dgvCargas_MuxCabeza"
        Me.dgvCargas_MuxCabeza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCargas_MuxCabeza.ToolTipText = "Momento flexor en X mayorado en la cabeza (el mismo signo en ambos extremos es curvatura simple)"
        Me.dgvCargas_MuxCabeza.Width = 74
        '
        'dgvCargas_MuyCabeza
        '
        Me.dgvCargas_MuyCabeza.HeaderText = "Muy cabeza (kNm)"
        Me.dgvCargas_MuyCabeza.Name = "dgvCargas_MuyCabeza"
        Me.dgvCargas_MuyCabeza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCargas_MuyCabeza.ToolTipText = "Momento flexor en Y mayorado en la cabeza (el mismo signo en ambos extremos es curvatura simple)"
        Me.dgvCargas_MuyCabeza.Width = 74
        '
        'dgvCargas_MuxPie
        '
        Me.dgvCargas_MuxPie.HeaderText = "Mux pie (kNm)"
        Me.dgvCargas_MuxPie.Name = "dgvCargas_MuxPie"
        Me.dgvCargas_MuxPie.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCargas_MuxPie.ToolTipText = "Momento flexor en X mayorado en el pie (el mismo signo en ambos extremos es curvatura simple)"
        Me.dgvCargas_MuxPie.Width = 74
        '
        'dgvCargas_MuyPie
        '
        Me.dgvCargas_MuyPie.HeaderText = "Muy pie (kNm)"
        Me.dgvCargas_MuyPie.Name = "dgvCargas_MuyPie"
        Me.dgvCargas_MuyPie.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCargas_MuyPie.ToolTipText = "Momento flexor en Y mayorado en el pie (el mismo signo en ambos extremos es curvatura simple)"
        Me.dgvCargas_MuyPie.Width = 74
        '
        'dgvCargas_BetaD
        '
        Me.dgvCargas_BetaD.HeaderText = "βd"
        Me.dgvCargas_BetaD.Name = "dgvCargas_BetaD"
        Me.dgvCargas_BetaD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCargas_BetaD.ToolTipText = "Relación entre la carga axial permanente mayorada y la carga axial total mayorada"
        Me.dgvCargas_BetaD.Width = 74
        '
        'dgvCargas_Cmx
        '
        Me.dgvCargas_Cmx.HeaderText = "Cm x"
        Me.dgvCargas_Cmx.Name = "dgvCargas_Cmx"
        Me.dgvCargas_Cmx.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCargas_Cmx.ToolTipText = "Factor Cm en X (vacío: se calcula 0.6 + 0.4·M1/M2)"
        Me.dgvCargas_Cmx.Width = 74
        '
        'dgvCargas_Cmy
        '
        Me.dgvCargas_Cmy.HeaderText = "Cm y"
        Me.dgvCargas_Cmy.Name = "dgvCargas_Cmy"
        Me.dgvCargas_Cmy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCargas_Cmy.ToolTipText = "Factor Cm en Y (vacío: se calcula 0.6 + 0.4·M1/M2)"
        Me.dgvCargas_Cmy.Width = 74
        '
        'btnAgregar
        '
        Me.btnAgregar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAgregar.Location = New System.Drawing.Point(12, 198)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(105, 24)
        Me.btnAgregar.TabIndex = 1
        Me.btnAgregar.Text = "Agregar"
        Me.btnAgregar.UseVisualStyleBackColor = False
        '
        'btnQuitar
        '
        Me.btnQuitar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnQuitar.Location = New System.Drawing.Point(121, 198)
        Me.btnQuitar.Name = "btnQuitar"
        Me.btnQuitar.Size = New System.Drawing.Size(105, 24)
        Me.btnQuitar.TabIndex = 2
        Me.btnQuitar.Text = "Quitar último"
        Me.btnQuitar.UseVisualStyleBackColor = False
        '
        'btnBorrar
        '
        Me.btnBorrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBorrar.Location = New System.Drawing.Point(230, 198)
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(105, 24)
        Me.btnBorrar.TabIndex = 3
        Me.btnBorrar.Text = "Borrar todo"
        Me.btnBorrar.UseVisualStyleBackColor = False
        '
        'frmPandeoCargas
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(684, 276)
        Me.Controls.Add(Me.lblPegar)
        Me.Controls.Add(Me.dgvCargas)
        Me.Controls.Add(Me.btnAgregar)
        Me.Controls.Add(Me.btnQuitar)
        Me.Controls.Add(Me.btnBorrar)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPandeoCargas"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cargas"
        CType(Me.dgvCargas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents lblPegar As System.Windows.Forms.Label
    Friend WithEvents dgvCargas As System.Windows.Forms.DataGridView
    Friend WithEvents dgvCargas_Est As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCargas_Pu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCargas_MuxCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCargas_MuyCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCargas_MuxPie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCargas_MuyPie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCargas_BetaD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCargas_Cmx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCargas_Cmy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents btnQuitar As System.Windows.Forms.Button
    Friend WithEvents btnBorrar As System.Windows.Forms.Button
End Class
