<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiagramaMxMy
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
        Me.components = New System.ComponentModel.Container()
        Me.lblInstrucciones = New System.Windows.Forms.Label()
        Me.lstEstados = New System.Windows.Forms.ListBox()
        Me.lblPu = New System.Windows.Forms.Label()
        Me.txtPu = New System.Windows.Forms.TextBox()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblInstrucciones
        '
        Me.lblInstrucciones.ForeColor = System.Drawing.Color.Blue
        Me.lblInstrucciones.Location = New System.Drawing.Point(21, 161)
        Me.lblInstrucciones.Name = "lblInstrucciones"
        Me.lblInstrucciones.Size = New System.Drawing.Size(190, 81)
        Me.lblInstrucciones.TabIndex = 25
        Me.lblInstrucciones.Text = "Instrucciones"
        '
        'lstEstados
        '
        Me.lstEstados.FormattingEnabled = True
        Me.lstEstados.Location = New System.Drawing.Point(21, 41)
        Me.lstEstados.Name = "lstEstados"
        Me.lstEstados.Size = New System.Drawing.Size(190, 108)
        Me.lstEstados.TabIndex = 24
        '
        'lblPu
        '
        Me.lblPu.AutoSize = True
        Me.lblPu.Location = New System.Drawing.Point(18, 9)
        Me.lblPu.Name = "lblPu"
        Me.lblPu.Size = New System.Drawing.Size(43, 13)
        Me.lblPu.TabIndex = 23
        Me.lblPu.Text = "Pu (kN)"
        '
        'txtPu
        '
        Me.txtPu.Location = New System.Drawing.Point(78, 6)
        Me.txtPu.Name = "txtPu"
        Me.txtPu.Size = New System.Drawing.Size(52, 20)
        Me.txtPu.TabIndex = 22
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(55, 259)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 20
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(136, 259)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.TabIndex = 21
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'frmDiagramaMxMy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(231, 289)
        Me.Controls.Add(Me.lblInstrucciones)
        Me.Controls.Add(Me.lstEstados)
        Me.Controls.Add(Me.lblPu)
        Me.Controls.Add(Me.txtPu)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnCancelar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiagramaMxMy"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Diagrama Mx-My"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInstrucciones As System.Windows.Forms.Label
    Friend WithEvents lstEstados As System.Windows.Forms.ListBox
    Friend WithEvents lblPu As System.Windows.Forms.Label
    Friend WithEvents txtPu As System.Windows.Forms.TextBox
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
