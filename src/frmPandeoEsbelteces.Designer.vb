<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPandeoEsbelteces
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
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.grpEjeX = New System.Windows.Forms.GroupBox()
        Me.grpKx = New System.Windows.Forms.GroupBox()
        Me.btnCalcularKx = New System.Windows.Forms.Button()
        Me.txtKxs = New System.Windows.Forms.TextBox()
        Me.lblKxs = New System.Windows.Forms.Label()
        Me.txtKxns = New System.Windows.Forms.TextBox()
        Me.lblKxns = New System.Windows.Forms.Label()
        Me.radDefinirKx = New System.Windows.Forms.RadioButton()
        Me.radCalcularKx = New System.Windows.Forms.RadioButton()
        Me.radSwayX = New System.Windows.Forms.RadioButton()
        Me.radNonSwayX = New System.Windows.Forms.RadioButton()
        Me.txtLux = New System.Windows.Forms.TextBox()
        Me.lblLux = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpEjeY = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnCalcularKy = New System.Windows.Forms.Button()
        Me.txtKys = New System.Windows.Forms.TextBox()
        Me.lblKys = New System.Windows.Forms.Label()
        Me.txtKyns = New System.Windows.Forms.TextBox()
        Me.lblKyns = New System.Windows.Forms.Label()
        Me.radDefinirKy = New System.Windows.Forms.RadioButton()
        Me.radCalcularKy = New System.Windows.Forms.RadioButton()
        Me.radSwayY = New System.Windows.Forms.RadioButton()
        Me.radNonSwayY = New System.Windows.Forms.RadioButton()
        Me.txtLuy = New System.Windows.Forms.TextBox()
        Me.lblLuy = New System.Windows.Forms.Label()
        Me.chkPandeoEjeX = New System.Windows.Forms.CheckBox()
        Me.chkPandeoEjeY = New System.Windows.Forms.CheckBox()
        Me.grpEjeX.SuspendLayout()
        Me.grpKx.SuspendLayout()
        Me.grpEjeY.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.DarkGray
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Location = New System.Drawing.Point(334, 402)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(88, 30)
        Me.btnCancelar.TabIndex = 18
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'btnAceptar
        '
        Me.btnAceptar.BackColor = System.Drawing.Color.DarkGray
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(445, 402)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(88, 30)
        Me.btnAceptar.TabIndex = 19
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = False
        '
        'grpEjeX
        '
        Me.grpEjeX.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.grpEjeX.Controls.Add(Me.grpKx)
        Me.grpEjeX.Controls.Add(Me.radSwayX)
        Me.grpEjeX.Controls.Add(Me.radNonSwayX)
        Me.grpEjeX.Controls.Add(Me.txtLux)
        Me.grpEjeX.Controls.Add(Me.lblLux)
        Me.grpEjeX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEjeX.Location = New System.Drawing.Point(12, 71)
        Me.grpEjeX.Name = "grpEjeX"
        Me.grpEjeX.Size = New System.Drawing.Size(252, 315)
        Me.grpEjeX.TabIndex = 119
        Me.grpEjeX.TabStop = False
        Me.grpEjeX.Text = "Pandeo alrededor del Eje X"
        '
        'grpKx
        '
        Me.grpKx.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grpKx.Controls.Add(Me.btnCalcularKx)
        Me.grpKx.Controls.Add(Me.txtKxs)
        Me.grpKx.Controls.Add(Me.lblKxs)
        Me.grpKx.Controls.Add(Me.txtKxns)
        Me.grpKx.Controls.Add(Me.lblKxns)
        Me.grpKx.Controls.Add(Me.radDefinirKx)
        Me.grpKx.Controls.Add(Me.radCalcularKx)
        Me.grpKx.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.grpKx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpKx.Location = New System.Drawing.Point(23, 145)
        Me.grpKx.Name = "grpKx"
        Me.grpKx.Size = New System.Drawing.Size(200, 148)
        Me.grpKx.TabIndex = 125
        Me.grpKx.TabStop = False
        Me.grpKx.Text = "Factores de longitud efectiva"
        '
        'btnCalcularKx
        '
        Me.btnCalcularKx.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnCalcularKx.Enabled = False
        Me.btnCalcularKx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcularKx.Location = New System.Drawing.Point(125, 32)
        Me.btnCalcularKx.Name = "btnCalcularKx"
        Me.btnCalcularKx.Size = New System.Drawing.Size(69, 29)
        Me.btnCalcularKx.TabIndex = 6
        Me.btnCalcularKx.Text = "Calcular"
        Me.btnCalcularKx.UseVisualStyleBackColor = False
        '
        'txtKxs
        '
        Me.txtKxs.Location = New System.Drawing.Point(61, 117)
        Me.txtKxs.Name = "txtKxs"
        Me.txtKxs.Size = New System.Drawing.Size(40, 22)
        Me.txtKxs.TabIndex = 8
        Me.txtKxs.Text = "1.2"
        Me.txtKxs.Visible = False
        '
        'lblKxs
        '
        Me.lblKxs.AutoSize = True
        Me.lblKxs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKxs.Location = New System.Drawing.Point(13, 120)
        Me.lblKxs.Name = "lblKxs"
        Me.lblKxs.Size = New System.Drawing.Size(43, 16)
        Me.lblKxs.TabIndex = 123
        Me.lblKxs.Text = "k (s) ="
        Me.lblKxs.Visible = False
        '
        'txtKxns
        '
        Me.txtKxns.Location = New System.Drawing.Point(61, 92)
        Me.txtKxns.Name = "txtKxns"
        Me.txtKxns.Size = New System.Drawing.Size(40, 22)
        Me.txtKxns.TabIndex = 7
        Me.txtKxns.Text = "1.00"
        '
        'lblKxns
        '
        Me.lblKxns.AutoSize = True
        Me.lblKxns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKxns.Location = New System.Drawing.Point(13, 95)
        Me.lblKxns.Name = "lblKxns"
        Me.lblKxns.Size = New System.Drawing.Size(50, 16)
        Me.lblKxns.TabIndex = 121
        Me.lblKxns.Text = "k (ns) ="
        '
        'radDefinirKx
        '
        Me.radDefinirKx.AutoSize = True
        Me.radDefinirKx.Checked = True
        Me.radDefinirKx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radDefinirKx.Location = New System.Drawing.Point(16, 59)
        Me.radDefinirKx.Name = "radDefinirKx"
        Me.radDefinirKx.Size = New System.Drawing.Size(74, 20)
        Me.radDefinirKx.TabIndex = 5
        Me.radDefinirKx.TabStop = True
        Me.radDefinirKx.Text = "Definir k"
        Me.radDefinirKx.UseVisualStyleBackColor = True
        '
        'radCalcularKx
        '
        Me.radCalcularKx.AutoSize = True
        Me.radCalcularKx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radCalcularKx.Location = New System.Drawing.Point(16, 36)
        Me.radCalcularKx.Name = "radCalcularKx"
        Me.radCalcularKx.Size = New System.Drawing.Size(85, 20)
        Me.radCalcularKx.TabIndex = 4
        Me.radCalcularKx.Text = "Calcular k"
        Me.radCalcularKx.UseVisualStyleBackColor = True
        '
        'radSwayX
        '
        Me.radSwayX.AutoSize = True
        Me.radSwayX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSwayX.Location = New System.Drawing.Point(23, 103)
        Me.radSwayX.Name = "radSwayX"
        Me.radSwayX.Size = New System.Drawing.Size(146, 20)
        Me.radSwayX.TabIndex = 3
        Me.radSwayX.Text = "Pórtico desplazable"
        Me.radSwayX.UseVisualStyleBackColor = True
        '
        'radNonSwayX
        '
        Me.radNonSwayX.AutoSize = True
        Me.radNonSwayX.Checked = True
        Me.radNonSwayX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radNonSwayX.Location = New System.Drawing.Point(23, 80)
        Me.radNonSwayX.Name = "radNonSwayX"
        Me.radNonSwayX.Size = New System.Drawing.Size(156, 20)
        Me.radNonSwayX.TabIndex = 2
        Me.radNonSwayX.TabStop = True
        Me.radNonSwayX.Text = "Pórtico indesplazable"
        Me.radNonSwayX.UseVisualStyleBackColor = True
        '
        'txtLux
        '
        Me.txtLux.Location = New System.Drawing.Point(81, 36)
        Me.txtLux.Name = "txtLux"
        Me.txtLux.Size = New System.Drawing.Size(66, 22)
        Me.txtLux.TabIndex = 1
        Me.txtLux.Text = "0.00"
        '
        'lblLux
        '
        Me.lblLux.AutoSize = True
        Me.lblLux.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLux.Location = New System.Drawing.Point(20, 39)
        Me.lblLux.Name = "lblLux"
        Me.lblLux.Size = New System.Drawing.Size(54, 16)
        Me.lblLux.TabIndex = 120
        Me.lblLux.Text = "Lu (m) ="
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'grpEjeY
        '
        Me.grpEjeY.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.grpEjeY.Controls.Add(Me.GroupBox2)
        Me.grpEjeY.Controls.Add(Me.radSwayY)
        Me.grpEjeY.Controls.Add(Me.radNonSwayY)
        Me.grpEjeY.Controls.Add(Me.txtLuy)
        Me.grpEjeY.Controls.Add(Me.lblLuy)
        Me.grpEjeY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEjeY.Location = New System.Drawing.Point(281, 71)
        Me.grpEjeY.Name = "grpEjeY"
        Me.grpEjeY.Size = New System.Drawing.Size(252, 315)
        Me.grpEjeY.TabIndex = 120
        Me.grpEjeY.TabStop = False
        Me.grpEjeY.Text = "Pandeo alrededor del Eje Y"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.btnCalcularKy)
        Me.GroupBox2.Controls.Add(Me.txtKys)
        Me.GroupBox2.Controls.Add(Me.lblKys)
        Me.GroupBox2.Controls.Add(Me.txtKyns)
        Me.GroupBox2.Controls.Add(Me.lblKyns)
        Me.GroupBox2.Controls.Add(Me.radDefinirKy)
        Me.GroupBox2.Controls.Add(Me.radCalcularKy)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(21, 145)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 148)
        Me.GroupBox2.TabIndex = 125
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Factores de longitud efectiva"
        '
        'btnCalcularKy
        '
        Me.btnCalcularKy.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnCalcularKy.Enabled = False
        Me.btnCalcularKy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcularKy.Location = New System.Drawing.Point(125, 32)
        Me.btnCalcularKy.Name = "btnCalcularKy"
        Me.btnCalcularKy.Size = New System.Drawing.Size(69, 29)
        Me.btnCalcularKy.TabIndex = 15
        Me.btnCalcularKy.Text = "Calcular"
        Me.btnCalcularKy.UseVisualStyleBackColor = False
        '
        'txtKys
        '
        Me.txtKys.Location = New System.Drawing.Point(61, 117)
        Me.txtKys.Name = "txtKys"
        Me.txtKys.Size = New System.Drawing.Size(40, 22)
        Me.txtKys.TabIndex = 17
        Me.txtKys.Text = "1.2"
        Me.txtKys.Visible = False
        '
        'lblKys
        '
        Me.lblKys.AutoSize = True
        Me.lblKys.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKys.Location = New System.Drawing.Point(13, 120)
        Me.lblKys.Name = "lblKys"
        Me.lblKys.Size = New System.Drawing.Size(43, 16)
        Me.lblKys.TabIndex = 123
        Me.lblKys.Text = "k (s) ="
        Me.lblKys.Visible = False
        '
        'txtKyns
        '
        Me.txtKyns.Location = New System.Drawing.Point(61, 92)
        Me.txtKyns.Name = "txtKyns"
        Me.txtKyns.Size = New System.Drawing.Size(40, 22)
        Me.txtKyns.TabIndex = 16
        Me.txtKyns.Text = "1.00"
        '
        'lblKyns
        '
        Me.lblKyns.AutoSize = True
        Me.lblKyns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKyns.Location = New System.Drawing.Point(13, 95)
        Me.lblKyns.Name = "lblKyns"
        Me.lblKyns.Size = New System.Drawing.Size(50, 16)
        Me.lblKyns.TabIndex = 121
        Me.lblKyns.Text = "k (ns) ="
        '
        'radDefinirKy
        '
        Me.radDefinirKy.AutoSize = True
        Me.radDefinirKy.Checked = True
        Me.radDefinirKy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radDefinirKy.Location = New System.Drawing.Point(16, 59)
        Me.radDefinirKy.Name = "radDefinirKy"
        Me.radDefinirKy.Size = New System.Drawing.Size(74, 20)
        Me.radDefinirKy.TabIndex = 14
        Me.radDefinirKy.TabStop = True
        Me.radDefinirKy.Text = "Definir k"
        Me.radDefinirKy.UseVisualStyleBackColor = True
        '
        'radCalcularKy
        '
        Me.radCalcularKy.AutoSize = True
        Me.radCalcularKy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radCalcularKy.Location = New System.Drawing.Point(16, 36)
        Me.radCalcularKy.Name = "radCalcularKy"
        Me.radCalcularKy.Size = New System.Drawing.Size(85, 20)
        Me.radCalcularKy.TabIndex = 13
        Me.radCalcularKy.Text = "Calcular k"
        Me.radCalcularKy.UseVisualStyleBackColor = True
        '
        'radSwayY
        '
        Me.radSwayY.AutoSize = True
        Me.radSwayY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSwayY.Location = New System.Drawing.Point(21, 103)
        Me.radSwayY.Name = "radSwayY"
        Me.radSwayY.Size = New System.Drawing.Size(146, 20)
        Me.radSwayY.TabIndex = 12
        Me.radSwayY.Text = "Pórtico desplazable"
        Me.radSwayY.UseVisualStyleBackColor = True
        '
        'radNonSwayY
        '
        Me.radNonSwayY.AutoSize = True
        Me.radNonSwayY.Checked = True
        Me.radNonSwayY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radNonSwayY.Location = New System.Drawing.Point(21, 80)
        Me.radNonSwayY.Name = "radNonSwayY"
        Me.radNonSwayY.Size = New System.Drawing.Size(156, 20)
        Me.radNonSwayY.TabIndex = 11
        Me.radNonSwayY.TabStop = True
        Me.radNonSwayY.Text = "Pórtico indesplazable"
        Me.radNonSwayY.UseVisualStyleBackColor = True
        '
        'txtLuy
        '
        Me.txtLuy.Location = New System.Drawing.Point(78, 36)
        Me.txtLuy.Name = "txtLuy"
        Me.txtLuy.Size = New System.Drawing.Size(66, 22)
        Me.txtLuy.TabIndex = 10
        Me.txtLuy.Text = "0.00"
        '
        'lblLuy
        '
        Me.lblLuy.AutoSize = True
        Me.lblLuy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLuy.Location = New System.Drawing.Point(18, 39)
        Me.lblLuy.Name = "lblLuy"
        Me.lblLuy.Size = New System.Drawing.Size(54, 16)
        Me.lblLuy.TabIndex = 120
        Me.lblLuy.Text = "Lu (m) ="
        '
        'chkPandeoEjeX
        '
        Me.chkPandeoEjeX.AutoSize = True
        Me.chkPandeoEjeX.Checked = True
        Me.chkPandeoEjeX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPandeoEjeX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPandeoEjeX.Location = New System.Drawing.Point(35, 27)
        Me.chkPandeoEjeX.Name = "chkPandeoEjeX"
        Me.chkPandeoEjeX.Size = New System.Drawing.Size(218, 20)
        Me.chkPandeoEjeX.TabIndex = 0
        Me.chkPandeoEjeX.Text = "Con pandeo alrededor del eje X"
        Me.chkPandeoEjeX.UseVisualStyleBackColor = True
        '
        'chkPandeoEjeY
        '
        Me.chkPandeoEjeY.AutoSize = True
        Me.chkPandeoEjeY.Checked = True
        Me.chkPandeoEjeY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPandeoEjeY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPandeoEjeY.Location = New System.Drawing.Point(302, 27)
        Me.chkPandeoEjeY.Name = "chkPandeoEjeY"
        Me.chkPandeoEjeY.Size = New System.Drawing.Size(219, 20)
        Me.chkPandeoEjeY.TabIndex = 9
        Me.chkPandeoEjeY.Text = "Con pandeo alrededor del eje Y"
        Me.chkPandeoEjeY.UseVisualStyleBackColor = True
        '
        'frmEsbelteces
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(545, 439)
        Me.Controls.Add(Me.chkPandeoEjeY)
        Me.Controls.Add(Me.chkPandeoEjeX)
        Me.Controls.Add(Me.grpEjeY)
        Me.Controls.Add(Me.grpEjeX)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEsbelteces"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Esbelteces"
        Me.grpEjeX.ResumeLayout(False)
        Me.grpEjeX.PerformLayout()
        Me.grpKx.ResumeLayout(False)
        Me.grpKx.PerformLayout()
        Me.grpEjeY.ResumeLayout(False)
        Me.grpEjeY.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents grpEjeX As System.Windows.Forms.GroupBox
    Friend WithEvents radSwayX As System.Windows.Forms.RadioButton
    Friend WithEvents radNonSwayX As System.Windows.Forms.RadioButton
    Friend WithEvents txtLux As System.Windows.Forms.TextBox
    Friend WithEvents lblLux As System.Windows.Forms.Label
    Friend WithEvents grpKx As System.Windows.Forms.GroupBox
    Friend WithEvents btnCalcularKx As System.Windows.Forms.Button
    Friend WithEvents txtKxs As System.Windows.Forms.TextBox
    Friend WithEvents lblKxs As System.Windows.Forms.Label
    Friend WithEvents txtKxns As System.Windows.Forms.TextBox
    Friend WithEvents lblKxns As System.Windows.Forms.Label
    Friend WithEvents radDefinirKx As System.Windows.Forms.RadioButton
    Friend WithEvents radCalcularKx As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents grpEjeY As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCalcularKy As System.Windows.Forms.Button
    Friend WithEvents txtKys As System.Windows.Forms.TextBox
    Friend WithEvents lblKys As System.Windows.Forms.Label
    Friend WithEvents txtKyns As System.Windows.Forms.TextBox
    Friend WithEvents lblKyns As System.Windows.Forms.Label
    Friend WithEvents radDefinirKy As System.Windows.Forms.RadioButton
    Friend WithEvents radCalcularKy As System.Windows.Forms.RadioButton
    Friend WithEvents radSwayY As System.Windows.Forms.RadioButton
    Friend WithEvents radNonSwayY As System.Windows.Forms.RadioButton
    Friend WithEvents txtLuy As System.Windows.Forms.TextBox
    Friend WithEvents lblLuy As System.Windows.Forms.Label
    Friend WithEvents chkPandeoEjeX As System.Windows.Forms.CheckBox
    Friend WithEvents chkPandeoEjeY As System.Windows.Forms.CheckBox
End Class
