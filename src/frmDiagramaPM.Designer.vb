<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiagramaPM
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
        Me.components = New System.ComponentModel.Container
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.txtAnguloLambda = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblAngulo = New System.Windows.Forms.Label
        Me.lstEstados = New System.Windows.Forms.ListBox
        Me.lblInstrucciones = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(49, 277)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 12
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(130, 277)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.TabIndex = 13
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'txtAnguloLambda
        '
        Me.txtAnguloLambda.Location = New System.Drawing.Point(103, 24)
        Me.txtAnguloLambda.Name = "txtAnguloLambda"
        Me.txtAnguloLambda.Size = New System.Drawing.Size(52, 20)
        Me.txtAnguloLambda.TabIndex = 14
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'lblAngulo
        '
        Me.lblAngulo.AutoSize = True
        Me.lblAngulo.Location = New System.Drawing.Point(12, 27)
        Me.lblAngulo.Name = "lblAngulo"
        Me.lblAngulo.Size = New System.Drawing.Size(50, 13)
        Me.lblAngulo.TabIndex = 17
        Me.lblAngulo.Text = "lblAngulo"
        '
        'lstEstados
        '
        Me.lstEstados.FormattingEnabled = True
        Me.lstEstados.Location = New System.Drawing.Point(15, 59)
        Me.lstEstados.Name = "lstEstados"
        Me.lstEstados.Size = New System.Drawing.Size(190, 108)
        Me.lstEstados.TabIndex = 18
        '
        'lblInstrucciones
        '
        Me.lblInstrucciones.ForeColor = System.Drawing.Color.Blue
        Me.lblInstrucciones.Location = New System.Drawing.Point(15, 179)
        Me.lblInstrucciones.Name = "lblInstrucciones"
        Me.lblInstrucciones.Size = New System.Drawing.Size(190, 81)
        Me.lblInstrucciones.TabIndex = 19
        Me.lblInstrucciones.Text = "Instrucciones"
        '
        'frmDiagramaPM
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(219, 312)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblInstrucciones)
        Me.Controls.Add(Me.lstEstados)
        Me.Controls.Add(Me.lblAngulo)
        Me.Controls.Add(Me.txtAnguloLambda)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnCancelar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiagramaPM"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Diagrama P-M"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents txtAnguloLambda As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblAngulo As System.Windows.Forms.Label
    Friend WithEvents lstEstados As System.Windows.Forms.ListBox
    Friend WithEvents lblInstrucciones As System.Windows.Forms.Label
End Class
