<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculoKNS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalculoKNS))
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.picColumna = New System.Windows.Forms.PictureBox
        Me.picKnn_off = New System.Windows.Forms.PictureBox
        Me.picKen_on = New System.Windows.Forms.PictureBox
        Me.picKen_off = New System.Windows.Forms.PictureBox
        Me.picKnn_on = New System.Windows.Forms.PictureBox
        Me.picKea_on = New System.Windows.Forms.PictureBox
        Me.picKaa_off = New System.Windows.Forms.PictureBox
        Me.picKaa_on = New System.Windows.Forms.PictureBox
        Me.picKea_off = New System.Windows.Forms.PictureBox
        Me.picKnn1 = New System.Windows.Forms.PictureBox
        Me.lblEJ2 = New System.Windows.Forms.Label
        Me.btnEJ2 = New System.Windows.Forms.Button
        Me.btnEJ3 = New System.Windows.Forms.Button
        Me.lblEJ3 = New System.Windows.Forms.Label
        Me.btnEJ7 = New System.Windows.Forms.Button
        Me.lblEJ7 = New System.Windows.Forms.Label
        Me.btnEJ5 = New System.Windows.Forms.Button
        Me.lblEJ5 = New System.Windows.Forms.Label
        Me.btnEJ6 = New System.Windows.Forms.Button
        Me.lblEJ6 = New System.Windows.Forms.Label
        Me.btnEJ1 = New System.Windows.Forms.Button
        Me.lblEJ1 = New System.Windows.Forms.Label
        Me.lblEJ4 = New System.Windows.Forms.Label
        Me.txtL1 = New System.Windows.Forms.TextBox
        Me.txtL2 = New System.Windows.Forms.TextBox
        Me.txtL3 = New System.Windows.Forms.TextBox
        Me.txtL4 = New System.Windows.Forms.TextBox
        Me.txtL7 = New System.Windows.Forms.TextBox
        Me.txtL5 = New System.Windows.Forms.TextBox
        Me.txtL6 = New System.Windows.Forms.TextBox
        Me.picKnn1_m = New System.Windows.Forms.PictureBox
        Me.picKnn2_m = New System.Windows.Forms.PictureBox
        Me.picKnn4_m = New System.Windows.Forms.PictureBox
        Me.picKnn5_m = New System.Windows.Forms.PictureBox
        Me.picKnn6_m = New System.Windows.Forms.PictureBox
        Me.picKnn7_m = New System.Windows.Forms.PictureBox
        Me.picKnn8_m = New System.Windows.Forms.PictureBox
        Me.picKnn3_m = New System.Windows.Forms.PictureBox
        Me.picKnn2 = New System.Windows.Forms.PictureBox
        Me.picKnn3 = New System.Windows.Forms.PictureBox
        Me.picKnn4 = New System.Windows.Forms.PictureBox
        Me.picKnn5 = New System.Windows.Forms.PictureBox
        Me.picKnn6 = New System.Windows.Forms.PictureBox
        Me.picKnn7 = New System.Windows.Forms.PictureBox
        Me.picKnn8 = New System.Windows.Forms.PictureBox
        Me.picKen1_m = New System.Windows.Forms.PictureBox
        Me.picKen2_m = New System.Windows.Forms.PictureBox
        Me.picKen3_m = New System.Windows.Forms.PictureBox
        Me.picKen4_m = New System.Windows.Forms.PictureBox
        Me.picKen1 = New System.Windows.Forms.PictureBox
        Me.picKen2 = New System.Windows.Forms.PictureBox
        Me.picKen3 = New System.Windows.Forms.PictureBox
        Me.picKen4 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picKan_on = New System.Windows.Forms.PictureBox
        Me.picKan_off = New System.Windows.Forms.PictureBox
        Me.picKan4 = New System.Windows.Forms.PictureBox
        Me.picKan3 = New System.Windows.Forms.PictureBox
        Me.picKan2 = New System.Windows.Forms.PictureBox
        Me.picKan1 = New System.Windows.Forms.PictureBox
        Me.picKan4_m = New System.Windows.Forms.PictureBox
        Me.picKan3_m = New System.Windows.Forms.PictureBox
        Me.picKan2_m = New System.Windows.Forms.PictureBox
        Me.picKan1_m = New System.Windows.Forms.PictureBox
        Me.grpPsi = New System.Windows.Forms.GroupBox
        Me.lblObservacionesB = New System.Windows.Forms.Label
        Me.lblObservacionesA = New System.Windows.Forms.Label
        Me.lblPsiB_1 = New System.Windows.Forms.Label
        Me.lblPsiB = New System.Windows.Forms.Label
        Me.lblPsiA_1 = New System.Windows.Forms.Label
        Me.lblPsiA = New System.Windows.Forms.Label
        Me.grpFormula = New System.Windows.Forms.GroupBox
        Me.lblFormulaK = New System.Windows.Forms.Label
        Me.radDuan = New System.Windows.Forms.RadioButton
        Me.radCranston = New System.Windows.Forms.RadioButton
        Me.radJacksonMoreland = New System.Windows.Forms.RadioButton
        Me.btnCalcular = New System.Windows.Forms.Button
        Me.lblK = New System.Windows.Forms.Label
        Me.lblK1 = New System.Windows.Forms.Label
        Me.picKee_off = New System.Windows.Forms.PictureBox
        Me.picKee_on = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.picColumna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKen_on, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKen_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn_on, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKea_on, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKaa_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKaa_on, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKea_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn1_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn2_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn4_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn5_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn6_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn7_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn8_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn3_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKnn8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKen1_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKen2_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKen3_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKen4_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKen1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKen2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKen3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKen4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKan_on, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKan_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKan4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKan3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKan2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKan1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKan4_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKan3_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKan2_m, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKan1_m, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPsi.SuspendLayout()
        Me.grpFormula.SuspendLayout()
        CType(Me.picKee_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKee_on, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.BackColor = System.Drawing.Color.DarkGray
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(719, 555)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(79, 35)
        Me.btnAceptar.TabIndex = 15
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = False
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.DarkGray
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Location = New System.Drawing.Point(625, 555)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(79, 35)
        Me.btnCancelar.TabIndex = 14
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'picColumna
        '
        Me.picColumna.BackgroundImage = CType(resources.GetObject("picColumna.BackgroundImage"), System.Drawing.Image)
        Me.picColumna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picColumna.ErrorImage = CType(resources.GetObject("picColumna.ErrorImage"), System.Drawing.Image)
        Me.picColumna.Image = CType(resources.GetObject("picColumna.Image"), System.Drawing.Image)
        Me.picColumna.InitialImage = Nothing
        Me.picColumna.Location = New System.Drawing.Point(512, 12)
        Me.picColumna.Name = "picColumna"
        Me.picColumna.Size = New System.Drawing.Size(158, 222)
        Me.picColumna.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picColumna.TabIndex = 2
        Me.picColumna.TabStop = False
        '
        'picKnn_off
        '
        Me.picKnn_off.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKnn_off.Image = CType(resources.GetObject("picKnn_off.Image"), System.Drawing.Image)
        Me.picKnn_off.Location = New System.Drawing.Point(18, 513)
        Me.picKnn_off.Name = "picKnn_off"
        Me.picKnn_off.Size = New System.Drawing.Size(50, 75)
        Me.picKnn_off.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKnn_off.TabIndex = 3
        Me.picKnn_off.TabStop = False
        '
        'picKen_on
        '
        Me.picKen_on.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKen_on.Image = CType(resources.GetObject("picKen_on.Image"), System.Drawing.Image)
        Me.picKen_on.Location = New System.Drawing.Point(18, 427)
        Me.picKen_on.Name = "picKen_on"
        Me.picKen_on.Size = New System.Drawing.Size(50, 75)
        Me.picKen_on.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKen_on.TabIndex = 4
        Me.picKen_on.TabStop = False
        '
        'picKen_off
        '
        Me.picKen_off.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKen_off.Image = CType(resources.GetObject("picKen_off.Image"), System.Drawing.Image)
        Me.picKen_off.Location = New System.Drawing.Point(18, 427)
        Me.picKen_off.Name = "picKen_off"
        Me.picKen_off.Size = New System.Drawing.Size(50, 75)
        Me.picKen_off.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKen_off.TabIndex = 5
        Me.picKen_off.TabStop = False
        '
        'picKnn_on
        '
        Me.picKnn_on.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKnn_on.Image = CType(resources.GetObject("picKnn_on.Image"), System.Drawing.Image)
        Me.picKnn_on.Location = New System.Drawing.Point(18, 513)
        Me.picKnn_on.Name = "picKnn_on"
        Me.picKnn_on.Size = New System.Drawing.Size(50, 75)
        Me.picKnn_on.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKnn_on.TabIndex = 6
        Me.picKnn_on.TabStop = False
        '
        'picKea_on
        '
        Me.picKea_on.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKea_on.Image = CType(resources.GetObject("picKea_on.Image"), System.Drawing.Image)
        Me.picKea_on.Location = New System.Drawing.Point(18, 169)
        Me.picKea_on.Name = "picKea_on"
        Me.picKea_on.Size = New System.Drawing.Size(50, 75)
        Me.picKea_on.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKea_on.TabIndex = 10
        Me.picKea_on.TabStop = False
        '
        'picKaa_off
        '
        Me.picKaa_off.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKaa_off.Image = CType(resources.GetObject("picKaa_off.Image"), System.Drawing.Image)
        Me.picKaa_off.Location = New System.Drawing.Point(18, 83)
        Me.picKaa_off.Name = "picKaa_off"
        Me.picKaa_off.Size = New System.Drawing.Size(50, 75)
        Me.picKaa_off.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKaa_off.TabIndex = 9
        Me.picKaa_off.TabStop = False
        '
        'picKaa_on
        '
        Me.picKaa_on.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKaa_on.Image = CType(resources.GetObject("picKaa_on.Image"), System.Drawing.Image)
        Me.picKaa_on.Location = New System.Drawing.Point(18, 83)
        Me.picKaa_on.Name = "picKaa_on"
        Me.picKaa_on.Size = New System.Drawing.Size(50, 75)
        Me.picKaa_on.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKaa_on.TabIndex = 8
        Me.picKaa_on.TabStop = False
        '
        'picKea_off
        '
        Me.picKea_off.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKea_off.Image = CType(resources.GetObject("picKea_off.Image"), System.Drawing.Image)
        Me.picKea_off.Location = New System.Drawing.Point(18, 169)
        Me.picKea_off.Name = "picKea_off"
        Me.picKea_off.Size = New System.Drawing.Size(50, 75)
        Me.picKea_off.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKea_off.TabIndex = 7
        Me.picKea_off.TabStop = False
        '
        'picKnn1
        '
        Me.picKnn1.Image = CType(resources.GetObject("picKnn1.Image"), System.Drawing.Image)
        Me.picKnn1.Location = New System.Drawing.Point(85, 83)
        Me.picKnn1.Name = "picKnn1"
        Me.picKnn1.Size = New System.Drawing.Size(392, 507)
        Me.picKnn1.TabIndex = 11
        Me.picKnn1.TabStop = False
        '
        'lblEJ2
        '
        Me.lblEJ2.BackColor = System.Drawing.Color.LightGray
        Me.lblEJ2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEJ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEJ2.Location = New System.Drawing.Point(149, 224)
        Me.lblEJ2.Name = "lblEJ2"
        Me.lblEJ2.Size = New System.Drawing.Size(96, 24)
        Me.lblEJ2.TabIndex = 12
        Me.lblEJ2.Text = "EI="
        Me.lblEJ2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEJ2
        '
        Me.btnEJ2.BackColor = System.Drawing.SystemColors.Control
        Me.btnEJ2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEJ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEJ2.Image = CType(resources.GetObject("btnEJ2.Image"), System.Drawing.Image)
        Me.btnEJ2.Location = New System.Drawing.Point(251, 224)
        Me.btnEJ2.Name = "btnEJ2"
        Me.btnEJ2.Size = New System.Drawing.Size(33, 24)
        Me.btnEJ2.TabIndex = 8
        Me.btnEJ2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEJ2.UseVisualStyleBackColor = False
        '
        'btnEJ3
        '
        Me.btnEJ3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEJ3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEJ3.Image = CType(resources.GetObject("btnEJ3.Image"), System.Drawing.Image)
        Me.btnEJ3.Location = New System.Drawing.Point(412, 224)
        Me.btnEJ3.Name = "btnEJ3"
        Me.btnEJ3.Size = New System.Drawing.Size(33, 24)
        Me.btnEJ3.TabIndex = 9
        Me.btnEJ3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEJ3.UseVisualStyleBackColor = True
        '
        'lblEJ3
        '
        Me.lblEJ3.BackColor = System.Drawing.Color.LightGray
        Me.lblEJ3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEJ3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEJ3.Location = New System.Drawing.Point(310, 224)
        Me.lblEJ3.Name = "lblEJ3"
        Me.lblEJ3.Size = New System.Drawing.Size(96, 24)
        Me.lblEJ3.TabIndex = 21
        Me.lblEJ3.Text = "EI="
        Me.lblEJ3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEJ7
        '
        Me.btnEJ7.BackColor = System.Drawing.SystemColors.Control
        Me.btnEJ7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEJ7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEJ7.Image = CType(resources.GetObject("btnEJ7.Image"), System.Drawing.Image)
        Me.btnEJ7.Location = New System.Drawing.Point(412, 462)
        Me.btnEJ7.Name = "btnEJ7"
        Me.btnEJ7.Size = New System.Drawing.Size(33, 24)
        Me.btnEJ7.TabIndex = 12
        Me.btnEJ7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEJ7.UseVisualStyleBackColor = False
        '
        'lblEJ7
        '
        Me.lblEJ7.BackColor = System.Drawing.Color.LightGray
        Me.lblEJ7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEJ7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEJ7.Location = New System.Drawing.Point(310, 462)
        Me.lblEJ7.Name = "lblEJ7"
        Me.lblEJ7.Size = New System.Drawing.Size(96, 24)
        Me.lblEJ7.TabIndex = 23
        Me.lblEJ7.Text = "EI="
        Me.lblEJ7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEJ5
        '
        Me.btnEJ5.BackColor = System.Drawing.SystemColors.Control
        Me.btnEJ5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEJ5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEJ5.Image = CType(resources.GetObject("btnEJ5.Image"), System.Drawing.Image)
        Me.btnEJ5.Location = New System.Drawing.Point(251, 376)
        Me.btnEJ5.Name = "btnEJ5"
        Me.btnEJ5.Size = New System.Drawing.Size(33, 24)
        Me.btnEJ5.TabIndex = 10
        Me.btnEJ5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEJ5.UseVisualStyleBackColor = False
        '
        'lblEJ5
        '
        Me.lblEJ5.BackColor = System.Drawing.Color.LightGray
        Me.lblEJ5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEJ5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEJ5.Location = New System.Drawing.Point(149, 376)
        Me.lblEJ5.Name = "lblEJ5"
        Me.lblEJ5.Size = New System.Drawing.Size(96, 24)
        Me.lblEJ5.TabIndex = 25
        Me.lblEJ5.Text = "EI="
        Me.lblEJ5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEJ6
        '
        Me.btnEJ6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEJ6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEJ6.Image = CType(resources.GetObject("btnEJ6.Image"), System.Drawing.Image)
        Me.btnEJ6.Location = New System.Drawing.Point(412, 376)
        Me.btnEJ6.Name = "btnEJ6"
        Me.btnEJ6.Size = New System.Drawing.Size(33, 24)
        Me.btnEJ6.TabIndex = 11
        Me.btnEJ6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEJ6.UseVisualStyleBackColor = True
        '
        'lblEJ6
        '
        Me.lblEJ6.BackColor = System.Drawing.Color.LightGray
        Me.lblEJ6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEJ6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEJ6.Location = New System.Drawing.Point(310, 376)
        Me.lblEJ6.Name = "lblEJ6"
        Me.lblEJ6.Size = New System.Drawing.Size(96, 24)
        Me.lblEJ6.TabIndex = 27
        Me.lblEJ6.Text = "EI="
        Me.lblEJ6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEJ1
        '
        Me.btnEJ1.BackColor = System.Drawing.Color.Maroon
        Me.btnEJ1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEJ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEJ1.Image = CType(resources.GetObject("btnEJ1.Image"), System.Drawing.Image)
        Me.btnEJ1.Location = New System.Drawing.Point(412, 157)
        Me.btnEJ1.Name = "btnEJ1"
        Me.btnEJ1.Size = New System.Drawing.Size(33, 24)
        Me.btnEJ1.TabIndex = 7
        Me.btnEJ1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEJ1.UseVisualStyleBackColor = False
        '
        'lblEJ1
        '
        Me.lblEJ1.BackColor = System.Drawing.Color.LightGray
        Me.lblEJ1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEJ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEJ1.Location = New System.Drawing.Point(310, 157)
        Me.lblEJ1.Name = "lblEJ1"
        Me.lblEJ1.Size = New System.Drawing.Size(96, 24)
        Me.lblEJ1.TabIndex = 29
        Me.lblEJ1.Text = "EI="
        Me.lblEJ1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEJ4
        '
        Me.lblEJ4.BackColor = System.Drawing.Color.Red
        Me.lblEJ4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEJ4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEJ4.ForeColor = System.Drawing.Color.White
        Me.lblEJ4.Location = New System.Drawing.Point(310, 320)
        Me.lblEJ4.Name = "lblEJ4"
        Me.lblEJ4.Size = New System.Drawing.Size(96, 24)
        Me.lblEJ4.TabIndex = 31
        Me.lblEJ4.Text = "EI= "
        Me.lblEJ4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtL1
        '
        Me.txtL1.BackColor = System.Drawing.Color.LightGray
        Me.txtL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1.Location = New System.Drawing.Point(120, 174)
        Me.txtL1.Name = "txtL1"
        Me.txtL1.Size = New System.Drawing.Size(50, 22)
        Me.txtL1.TabIndex = 2
        Me.txtL1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtL2
        '
        Me.txtL2.BackColor = System.Drawing.Color.LightGray
        Me.txtL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL2.Location = New System.Drawing.Point(204, 93)
        Me.txtL2.Name = "txtL2"
        Me.txtL2.Size = New System.Drawing.Size(50, 22)
        Me.txtL2.TabIndex = 0
        Me.txtL2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtL3
        '
        Me.txtL3.BackColor = System.Drawing.Color.LightGray
        Me.txtL3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL3.Location = New System.Drawing.Point(336, 93)
        Me.txtL3.Name = "txtL3"
        Me.txtL3.Size = New System.Drawing.Size(50, 22)
        Me.txtL3.TabIndex = 1
        Me.txtL3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtL4
        '
        Me.txtL4.BackColor = System.Drawing.Color.LightGray
        Me.txtL4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL4.Location = New System.Drawing.Point(120, 311)
        Me.txtL4.Name = "txtL4"
        Me.txtL4.Size = New System.Drawing.Size(50, 22)
        Me.txtL4.TabIndex = 3
        Me.txtL4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtL7
        '
        Me.txtL7.BackColor = System.Drawing.Color.LightGray
        Me.txtL7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL7.Location = New System.Drawing.Point(120, 464)
        Me.txtL7.Name = "txtL7"
        Me.txtL7.Size = New System.Drawing.Size(50, 22)
        Me.txtL7.TabIndex = 4
        Me.txtL7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtL5
        '
        Me.txtL5.BackColor = System.Drawing.Color.LightGray
        Me.txtL5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL5.Location = New System.Drawing.Point(204, 544)
        Me.txtL5.Name = "txtL5"
        Me.txtL5.Size = New System.Drawing.Size(50, 22)
        Me.txtL5.TabIndex = 5
        Me.txtL5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtL6
        '
        Me.txtL6.BackColor = System.Drawing.Color.LightGray
        Me.txtL6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL6.Location = New System.Drawing.Point(336, 544)
        Me.txtL6.Name = "txtL6"
        Me.txtL6.Size = New System.Drawing.Size(50, 22)
        Me.txtL6.TabIndex = 6
        Me.txtL6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'picKnn1_m
        '
        Me.picKnn1_m.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.picKnn1_m.Image = CType(resources.GetObject("picKnn1_m.Image"), System.Drawing.Image)
        Me.picKnn1_m.InitialImage = CType(resources.GetObject("picKnn1_m.InitialImage"), System.Drawing.Image)
        Me.picKnn1_m.Location = New System.Drawing.Point(85, 12)
        Me.picKnn1_m.Name = "picKnn1_m"
        Me.picKnn1_m.Size = New System.Drawing.Size(45, 60)
        Me.picKnn1_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKnn1_m.TabIndex = 39
        Me.picKnn1_m.TabStop = False
        '
        'picKnn2_m
        '
        Me.picKnn2_m.Image = CType(resources.GetObject("picKnn2_m.Image"), System.Drawing.Image)
        Me.picKnn2_m.InitialImage = CType(resources.GetObject("picKnn2_m.InitialImage"), System.Drawing.Image)
        Me.picKnn2_m.Location = New System.Drawing.Point(137, 12)
        Me.picKnn2_m.Name = "picKnn2_m"
        Me.picKnn2_m.Size = New System.Drawing.Size(45, 60)
        Me.picKnn2_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKnn2_m.TabIndex = 40
        Me.picKnn2_m.TabStop = False
        '
        'picKnn4_m
        '
        Me.picKnn4_m.Image = CType(resources.GetObject("picKnn4_m.Image"), System.Drawing.Image)
        Me.picKnn4_m.InitialImage = CType(resources.GetObject("picKnn4_m.InitialImage"), System.Drawing.Image)
        Me.picKnn4_m.Location = New System.Drawing.Point(233, 12)
        Me.picKnn4_m.Name = "picKnn4_m"
        Me.picKnn4_m.Size = New System.Drawing.Size(45, 60)
        Me.picKnn4_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKnn4_m.TabIndex = 41
        Me.picKnn4_m.TabStop = False
        '
        'picKnn5_m
        '
        Me.picKnn5_m.Image = CType(resources.GetObject("picKnn5_m.Image"), System.Drawing.Image)
        Me.picKnn5_m.InitialImage = CType(resources.GetObject("picKnn5_m.InitialImage"), System.Drawing.Image)
        Me.picKnn5_m.Location = New System.Drawing.Point(281, 12)
        Me.picKnn5_m.Name = "picKnn5_m"
        Me.picKnn5_m.Size = New System.Drawing.Size(45, 60)
        Me.picKnn5_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKnn5_m.TabIndex = 42
        Me.picKnn5_m.TabStop = False
        '
        'picKnn6_m
        '
        Me.picKnn6_m.Image = CType(resources.GetObject("picKnn6_m.Image"), System.Drawing.Image)
        Me.picKnn6_m.InitialImage = CType(resources.GetObject("picKnn6_m.InitialImage"), System.Drawing.Image)
        Me.picKnn6_m.Location = New System.Drawing.Point(329, 12)
        Me.picKnn6_m.Name = "picKnn6_m"
        Me.picKnn6_m.Size = New System.Drawing.Size(45, 60)
        Me.picKnn6_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKnn6_m.TabIndex = 43
        Me.picKnn6_m.TabStop = False
        '
        'picKnn7_m
        '
        Me.picKnn7_m.Image = CType(resources.GetObject("picKnn7_m.Image"), System.Drawing.Image)
        Me.picKnn7_m.InitialImage = CType(resources.GetObject("picKnn7_m.InitialImage"), System.Drawing.Image)
        Me.picKnn7_m.Location = New System.Drawing.Point(377, 12)
        Me.picKnn7_m.Name = "picKnn7_m"
        Me.picKnn7_m.Size = New System.Drawing.Size(45, 60)
        Me.picKnn7_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKnn7_m.TabIndex = 44
        Me.picKnn7_m.TabStop = False
        '
        'picKnn8_m
        '
        Me.picKnn8_m.Image = CType(resources.GetObject("picKnn8_m.Image"), System.Drawing.Image)
        Me.picKnn8_m.InitialImage = CType(resources.GetObject("picKnn8_m.InitialImage"), System.Drawing.Image)
        Me.picKnn8_m.Location = New System.Drawing.Point(425, 12)
        Me.picKnn8_m.Name = "picKnn8_m"
        Me.picKnn8_m.Size = New System.Drawing.Size(45, 60)
        Me.picKnn8_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKnn8_m.TabIndex = 45
        Me.picKnn8_m.TabStop = False
        '
        'picKnn3_m
        '
        Me.picKnn3_m.Image = CType(resources.GetObject("picKnn3_m.Image"), System.Drawing.Image)
        Me.picKnn3_m.InitialImage = CType(resources.GetObject("picKnn3_m.InitialImage"), System.Drawing.Image)
        Me.picKnn3_m.Location = New System.Drawing.Point(185, 12)
        Me.picKnn3_m.Name = "picKnn3_m"
        Me.picKnn3_m.Size = New System.Drawing.Size(45, 60)
        Me.picKnn3_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKnn3_m.TabIndex = 46
        Me.picKnn3_m.TabStop = False
        '
        'picKnn2
        '
        Me.picKnn2.Image = CType(resources.GetObject("picKnn2.Image"), System.Drawing.Image)
        Me.picKnn2.Location = New System.Drawing.Point(85, 83)
        Me.picKnn2.Name = "picKnn2"
        Me.picKnn2.Size = New System.Drawing.Size(392, 507)
        Me.picKnn2.TabIndex = 47
        Me.picKnn2.TabStop = False
        Me.picKnn2.Visible = False
        '
        'picKnn3
        '
        Me.picKnn3.Image = CType(resources.GetObject("picKnn3.Image"), System.Drawing.Image)
        Me.picKnn3.Location = New System.Drawing.Point(85, 83)
        Me.picKnn3.Name = "picKnn3"
        Me.picKnn3.Size = New System.Drawing.Size(392, 507)
        Me.picKnn3.TabIndex = 48
        Me.picKnn3.TabStop = False
        Me.picKnn3.Visible = False
        '
        'picKnn4
        '
        Me.picKnn4.Image = CType(resources.GetObject("picKnn4.Image"), System.Drawing.Image)
        Me.picKnn4.Location = New System.Drawing.Point(85, 83)
        Me.picKnn4.Name = "picKnn4"
        Me.picKnn4.Size = New System.Drawing.Size(392, 507)
        Me.picKnn4.TabIndex = 49
        Me.picKnn4.TabStop = False
        Me.picKnn4.Visible = False
        '
        'picKnn5
        '
        Me.picKnn5.Image = CType(resources.GetObject("picKnn5.Image"), System.Drawing.Image)
        Me.picKnn5.Location = New System.Drawing.Point(85, 83)
        Me.picKnn5.Name = "picKnn5"
        Me.picKnn5.Size = New System.Drawing.Size(392, 507)
        Me.picKnn5.TabIndex = 50
        Me.picKnn5.TabStop = False
        Me.picKnn5.Visible = False
        '
        'picKnn6
        '
        Me.picKnn6.Image = CType(resources.GetObject("picKnn6.Image"), System.Drawing.Image)
        Me.picKnn6.Location = New System.Drawing.Point(85, 83)
        Me.picKnn6.Name = "picKnn6"
        Me.picKnn6.Size = New System.Drawing.Size(392, 507)
        Me.picKnn6.TabIndex = 51
        Me.picKnn6.TabStop = False
        Me.picKnn6.Visible = False
        '
        'picKnn7
        '
        Me.picKnn7.Image = CType(resources.GetObject("picKnn7.Image"), System.Drawing.Image)
        Me.picKnn7.Location = New System.Drawing.Point(85, 83)
        Me.picKnn7.Name = "picKnn7"
        Me.picKnn7.Size = New System.Drawing.Size(392, 507)
        Me.picKnn7.TabIndex = 52
        Me.picKnn7.TabStop = False
        Me.picKnn7.Visible = False
        '
        'picKnn8
        '
        Me.picKnn8.Image = CType(resources.GetObject("picKnn8.Image"), System.Drawing.Image)
        Me.picKnn8.Location = New System.Drawing.Point(85, 83)
        Me.picKnn8.Name = "picKnn8"
        Me.picKnn8.Size = New System.Drawing.Size(392, 507)
        Me.picKnn8.TabIndex = 53
        Me.picKnn8.TabStop = False
        Me.picKnn8.Visible = False
        '
        'picKen1_m
        '
        Me.picKen1_m.Image = CType(resources.GetObject("picKen1_m.Image"), System.Drawing.Image)
        Me.picKen1_m.InitialImage = CType(resources.GetObject("picKen1_m.InitialImage"), System.Drawing.Image)
        Me.picKen1_m.Location = New System.Drawing.Point(178, 12)
        Me.picKen1_m.Name = "picKen1_m"
        Me.picKen1_m.Size = New System.Drawing.Size(45, 60)
        Me.picKen1_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKen1_m.TabIndex = 55
        Me.picKen1_m.TabStop = False
        Me.picKen1_m.Visible = False
        '
        'picKen2_m
        '
        Me.picKen2_m.Image = CType(resources.GetObject("picKen2_m.Image"), System.Drawing.Image)
        Me.picKen2_m.InitialImage = CType(resources.GetObject("picKen2_m.InitialImage"), System.Drawing.Image)
        Me.picKen2_m.Location = New System.Drawing.Point(233, 12)
        Me.picKen2_m.Name = "picKen2_m"
        Me.picKen2_m.Size = New System.Drawing.Size(45, 60)
        Me.picKen2_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKen2_m.TabIndex = 56
        Me.picKen2_m.TabStop = False
        Me.picKen2_m.Visible = False
        '
        'picKen3_m
        '
        Me.picKen3_m.Image = CType(resources.GetObject("picKen3_m.Image"), System.Drawing.Image)
        Me.picKen3_m.InitialImage = CType(resources.GetObject("picKen3_m.InitialImage"), System.Drawing.Image)
        Me.picKen3_m.Location = New System.Drawing.Point(284, 12)
        Me.picKen3_m.Name = "picKen3_m"
        Me.picKen3_m.Size = New System.Drawing.Size(45, 60)
        Me.picKen3_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKen3_m.TabIndex = 57
        Me.picKen3_m.TabStop = False
        Me.picKen3_m.Visible = False
        '
        'picKen4_m
        '
        Me.picKen4_m.Image = CType(resources.GetObject("picKen4_m.Image"), System.Drawing.Image)
        Me.picKen4_m.InitialImage = CType(resources.GetObject("picKen4_m.InitialImage"), System.Drawing.Image)
        Me.picKen4_m.Location = New System.Drawing.Point(335, 12)
        Me.picKen4_m.Name = "picKen4_m"
        Me.picKen4_m.Size = New System.Drawing.Size(45, 60)
        Me.picKen4_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKen4_m.TabIndex = 58
        Me.picKen4_m.TabStop = False
        Me.picKen4_m.Visible = False
        '
        'picKen1
        '
        Me.picKen1.Image = CType(resources.GetObject("picKen1.Image"), System.Drawing.Image)
        Me.picKen1.Location = New System.Drawing.Point(85, 83)
        Me.picKen1.Name = "picKen1"
        Me.picKen1.Size = New System.Drawing.Size(392, 507)
        Me.picKen1.TabIndex = 59
        Me.picKen1.TabStop = False
        '
        'picKen2
        '
        Me.picKen2.Image = CType(resources.GetObject("picKen2.Image"), System.Drawing.Image)
        Me.picKen2.Location = New System.Drawing.Point(85, 83)
        Me.picKen2.Name = "picKen2"
        Me.picKen2.Size = New System.Drawing.Size(392, 507)
        Me.picKen2.TabIndex = 60
        Me.picKen2.TabStop = False
        '
        'picKen3
        '
        Me.picKen3.Image = CType(resources.GetObject("picKen3.Image"), System.Drawing.Image)
        Me.picKen3.Location = New System.Drawing.Point(85, 83)
        Me.picKen3.Name = "picKen3"
        Me.picKen3.Size = New System.Drawing.Size(392, 507)
        Me.picKen3.TabIndex = 61
        Me.picKen3.TabStop = False
        '
        'picKen4
        '
        Me.picKen4.Image = CType(resources.GetObject("picKen4.Image"), System.Drawing.Image)
        Me.picKen4.Location = New System.Drawing.Point(85, 83)
        Me.picKen4.Name = "picKen4"
        Me.picKen4.Size = New System.Drawing.Size(392, 507)
        Me.picKen4.TabIndex = 62
        Me.picKen4.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'picKan_on
        '
        Me.picKan_on.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKan_on.Image = CType(resources.GetObject("picKan_on.Image"), System.Drawing.Image)
        Me.picKan_on.Location = New System.Drawing.Point(18, 341)
        Me.picKan_on.Name = "picKan_on"
        Me.picKan_on.Size = New System.Drawing.Size(50, 75)
        Me.picKan_on.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKan_on.TabIndex = 65
        Me.picKan_on.TabStop = False
        '
        'picKan_off
        '
        Me.picKan_off.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKan_off.Image = CType(resources.GetObject("picKan_off.Image"), System.Drawing.Image)
        Me.picKan_off.Location = New System.Drawing.Point(18, 341)
        Me.picKan_off.Name = "picKan_off"
        Me.picKan_off.Size = New System.Drawing.Size(50, 75)
        Me.picKan_off.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKan_off.TabIndex = 66
        Me.picKan_off.TabStop = False
        '
        'picKan4
        '
        Me.picKan4.Image = CType(resources.GetObject("picKan4.Image"), System.Drawing.Image)
        Me.picKan4.Location = New System.Drawing.Point(85, 83)
        Me.picKan4.Name = "picKan4"
        Me.picKan4.Size = New System.Drawing.Size(392, 507)
        Me.picKan4.TabIndex = 67
        Me.picKan4.TabStop = False
        '
        'picKan3
        '
        Me.picKan3.Image = CType(resources.GetObject("picKan3.Image"), System.Drawing.Image)
        Me.picKan3.Location = New System.Drawing.Point(85, 83)
        Me.picKan3.Name = "picKan3"
        Me.picKan3.Size = New System.Drawing.Size(392, 507)
        Me.picKan3.TabIndex = 68
        Me.picKan3.TabStop = False
        '
        'picKan2
        '
        Me.picKan2.Image = CType(resources.GetObject("picKan2.Image"), System.Drawing.Image)
        Me.picKan2.Location = New System.Drawing.Point(85, 83)
        Me.picKan2.Name = "picKan2"
        Me.picKan2.Size = New System.Drawing.Size(392, 507)
        Me.picKan2.TabIndex = 69
        Me.picKan2.TabStop = False
        '
        'picKan1
        '
        Me.picKan1.Image = CType(resources.GetObject("picKan1.Image"), System.Drawing.Image)
        Me.picKan1.Location = New System.Drawing.Point(85, 83)
        Me.picKan1.Name = "picKan1"
        Me.picKan1.Size = New System.Drawing.Size(392, 507)
        Me.picKan1.TabIndex = 70
        Me.picKan1.TabStop = False
        '
        'picKan4_m
        '
        Me.picKan4_m.Image = CType(resources.GetObject("picKan4_m.Image"), System.Drawing.Image)
        Me.picKan4_m.InitialImage = CType(resources.GetObject("picKan4_m.InitialImage"), System.Drawing.Image)
        Me.picKan4_m.Location = New System.Drawing.Point(336, 12)
        Me.picKan4_m.Name = "picKan4_m"
        Me.picKan4_m.Size = New System.Drawing.Size(45, 60)
        Me.picKan4_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKan4_m.TabIndex = 71
        Me.picKan4_m.TabStop = False
        Me.picKan4_m.Visible = False
        '
        'picKan3_m
        '
        Me.picKan3_m.Image = CType(resources.GetObject("picKan3_m.Image"), System.Drawing.Image)
        Me.picKan3_m.InitialImage = CType(resources.GetObject("picKan3_m.InitialImage"), System.Drawing.Image)
        Me.picKan3_m.Location = New System.Drawing.Point(284, 12)
        Me.picKan3_m.Name = "picKan3_m"
        Me.picKan3_m.Size = New System.Drawing.Size(45, 60)
        Me.picKan3_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKan3_m.TabIndex = 72
        Me.picKan3_m.TabStop = False
        Me.picKan3_m.Visible = False
        '
        'picKan2_m
        '
        Me.picKan2_m.Image = CType(resources.GetObject("picKan2_m.Image"), System.Drawing.Image)
        Me.picKan2_m.InitialImage = CType(resources.GetObject("picKan2_m.InitialImage"), System.Drawing.Image)
        Me.picKan2_m.Location = New System.Drawing.Point(233, 12)
        Me.picKan2_m.Name = "picKan2_m"
        Me.picKan2_m.Size = New System.Drawing.Size(45, 60)
        Me.picKan2_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKan2_m.TabIndex = 73
        Me.picKan2_m.TabStop = False
        Me.picKan2_m.Visible = False
        '
        'picKan1_m
        '
        Me.picKan1_m.Image = CType(resources.GetObject("picKan1_m.Image"), System.Drawing.Image)
        Me.picKan1_m.InitialImage = CType(resources.GetObject("picKan1_m.InitialImage"), System.Drawing.Image)
        Me.picKan1_m.Location = New System.Drawing.Point(182, 12)
        Me.picKan1_m.Name = "picKan1_m"
        Me.picKan1_m.Size = New System.Drawing.Size(45, 60)
        Me.picKan1_m.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKan1_m.TabIndex = 74
        Me.picKan1_m.TabStop = False
        Me.picKan1_m.Visible = False
        '
        'grpPsi
        '
        Me.grpPsi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grpPsi.Controls.Add(Me.lblObservacionesB)
        Me.grpPsi.Controls.Add(Me.lblObservacionesA)
        Me.grpPsi.Controls.Add(Me.lblPsiB_1)
        Me.grpPsi.Controls.Add(Me.lblPsiB)
        Me.grpPsi.Controls.Add(Me.lblPsiA_1)
        Me.grpPsi.Controls.Add(Me.lblPsiA)
        Me.grpPsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPsi.Location = New System.Drawing.Point(512, 240)
        Me.grpPsi.Name = "grpPsi"
        Me.grpPsi.Size = New System.Drawing.Size(286, 142)
        Me.grpPsi.TabIndex = 75
        Me.grpPsi.TabStop = False
        Me.grpPsi.Text = "Coeficientes de rigidez relativa"
        '
        'lblObservacionesB
        '
        Me.lblObservacionesB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObservacionesB.ForeColor = System.Drawing.Color.Red
        Me.lblObservacionesB.Location = New System.Drawing.Point(12, 110)
        Me.lblObservacionesB.Name = "lblObservacionesB"
        Me.lblObservacionesB.Size = New System.Drawing.Size(268, 28)
        Me.lblObservacionesB.TabIndex = 81
        Me.lblObservacionesB.Text = "Observaciones B"
        Me.lblObservacionesB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblObservacionesA
        '
        Me.lblObservacionesA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObservacionesA.ForeColor = System.Drawing.Color.Red
        Me.lblObservacionesA.Location = New System.Drawing.Point(12, 48)
        Me.lblObservacionesA.Name = "lblObservacionesA"
        Me.lblObservacionesA.Size = New System.Drawing.Size(268, 34)
        Me.lblObservacionesA.TabIndex = 80
        Me.lblObservacionesA.Text = "Observaciones A"
        Me.lblObservacionesA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPsiB_1
        '
        Me.lblPsiB_1.AutoSize = True
        Me.lblPsiB_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPsiB_1.Location = New System.Drawing.Point(83, 87)
        Me.lblPsiB_1.Name = "lblPsiB_1"
        Me.lblPsiB_1.Size = New System.Drawing.Size(46, 16)
        Me.lblPsiB_1.TabIndex = 79
        Me.lblPsiB_1.Text = "PsiB ="
        '
        'lblPsiB
        '
        Me.lblPsiB.BackColor = System.Drawing.Color.White
        Me.lblPsiB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPsiB.Location = New System.Drawing.Point(131, 82)
        Me.lblPsiB.Name = "lblPsiB"
        Me.lblPsiB.Size = New System.Drawing.Size(72, 25)
        Me.lblPsiB.TabIndex = 78
        Me.lblPsiB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPsiA_1
        '
        Me.lblPsiA_1.AutoSize = True
        Me.lblPsiA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPsiA_1.Location = New System.Drawing.Point(83, 25)
        Me.lblPsiA_1.Name = "lblPsiA_1"
        Me.lblPsiA_1.Size = New System.Drawing.Size(46, 16)
        Me.lblPsiA_1.TabIndex = 77
        Me.lblPsiA_1.Text = "PsiA ="
        '
        'lblPsiA
        '
        Me.lblPsiA.BackColor = System.Drawing.Color.White
        Me.lblPsiA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPsiA.Location = New System.Drawing.Point(135, 20)
        Me.lblPsiA.Name = "lblPsiA"
        Me.lblPsiA.Size = New System.Drawing.Size(72, 25)
        Me.lblPsiA.TabIndex = 76
        Me.lblPsiA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpFormula
        '
        Me.grpFormula.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grpFormula.Controls.Add(Me.lblFormulaK)
        Me.grpFormula.Controls.Add(Me.radDuan)
        Me.grpFormula.Controls.Add(Me.radCranston)
        Me.grpFormula.Controls.Add(Me.radJacksonMoreland)
        Me.grpFormula.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFormula.Location = New System.Drawing.Point(515, 392)
        Me.grpFormula.Name = "grpFormula"
        Me.grpFormula.Size = New System.Drawing.Size(283, 94)
        Me.grpFormula.TabIndex = 76
        Me.grpFormula.TabStop = False
        Me.grpFormula.Text = "Fórmula de cálculo"
        '
        'lblFormulaK
        '
        Me.lblFormulaK.Location = New System.Drawing.Point(21, 35)
        Me.lblFormulaK.Name = "lblFormulaK"
        Me.lblFormulaK.Size = New System.Drawing.Size(63, 37)
        Me.lblFormulaK.TabIndex = 68
        Me.lblFormulaK.Text = "Fórmula cálculo"
        Me.lblFormulaK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radDuan
        '
        Me.radDuan.AutoSize = True
        Me.radDuan.Location = New System.Drawing.Point(110, 68)
        Me.radDuan.Name = "radDuan"
        Me.radDuan.Size = New System.Drawing.Size(89, 20)
        Me.radDuan.TabIndex = 67
        Me.radDuan.Text = "Duan et al."
        Me.radDuan.UseVisualStyleBackColor = True
        '
        'radCranston
        '
        Me.radCranston.AutoSize = True
        Me.radCranston.Location = New System.Drawing.Point(110, 43)
        Me.radCranston.Name = "radCranston"
        Me.radCranston.Size = New System.Drawing.Size(79, 20)
        Me.radCranston.TabIndex = 66
        Me.radCranston.Text = "Cranston"
        Me.radCranston.UseVisualStyleBackColor = True
        '
        'radJacksonMoreland
        '
        Me.radJacksonMoreland.AutoSize = True
        Me.radJacksonMoreland.Checked = True
        Me.radJacksonMoreland.Location = New System.Drawing.Point(110, 18)
        Me.radJacksonMoreland.Name = "radJacksonMoreland"
        Me.radJacksonMoreland.Size = New System.Drawing.Size(152, 20)
        Me.radJacksonMoreland.TabIndex = 65
        Me.radJacksonMoreland.TabStop = True
        Me.radJacksonMoreland.Text = "Jackson && Moreland "
        Me.radJacksonMoreland.UseVisualStyleBackColor = True
        '
        'btnCalcular
        '
        Me.btnCalcular.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCalcular.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcular.Location = New System.Drawing.Point(578, 497)
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(94, 36)
        Me.btnCalcular.TabIndex = 77
        Me.btnCalcular.Text = "Calcular"
        Me.btnCalcular.UseVisualStyleBackColor = False
        '
        'lblK
        '
        Me.lblK.BackColor = System.Drawing.Color.White
        Me.lblK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK.Location = New System.Drawing.Point(719, 501)
        Me.lblK.Name = "lblK"
        Me.lblK.Size = New System.Drawing.Size(79, 26)
        Me.lblK.TabIndex = 78
        Me.lblK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblK1
        '
        Me.lblK1.AutoSize = True
        Me.lblK1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1.Location = New System.Drawing.Point(688, 504)
        Me.lblK1.Name = "lblK1"
        Me.lblK1.Size = New System.Drawing.Size(30, 20)
        Me.lblK1.TabIndex = 80
        Me.lblK1.Text = "k ="
        '
        'picKee_off
        '
        Me.picKee_off.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKee_off.Image = CType(resources.GetObject("picKee_off.Image"), System.Drawing.Image)
        Me.picKee_off.Location = New System.Drawing.Point(18, 255)
        Me.picKee_off.Name = "picKee_off"
        Me.picKee_off.Size = New System.Drawing.Size(50, 75)
        Me.picKee_off.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKee_off.TabIndex = 81
        Me.picKee_off.TabStop = False
        '
        'picKee_on
        '
        Me.picKee_on.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picKee_on.Image = CType(resources.GetObject("picKee_on.Image"), System.Drawing.Image)
        Me.picKee_on.Location = New System.Drawing.Point(18, 255)
        Me.picKee_on.Name = "picKee_on"
        Me.picKee_on.Size = New System.Drawing.Size(50, 75)
        Me.picKee_on.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picKee_on.TabIndex = 82
        Me.picKee_on.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(688, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 161)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Para analizar el pandeo alrededor del eje X se deben considerar las vigas que est" & _
            "án en la dirección del eje Y y viceversa, ver los colores del dibujo."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmCalculoKNS
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LightGray
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(821, 602)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picKee_off)
        Me.Controls.Add(Me.lblK1)
        Me.Controls.Add(Me.btnCalcular)
        Me.Controls.Add(Me.lblK)
        Me.Controls.Add(Me.grpFormula)
        Me.Controls.Add(Me.grpPsi)
        Me.Controls.Add(Me.picKan1_m)
        Me.Controls.Add(Me.picKan2_m)
        Me.Controls.Add(Me.picKan3_m)
        Me.Controls.Add(Me.picKan4_m)
        Me.Controls.Add(Me.lblEJ4)
        Me.Controls.Add(Me.picKnn8_m)
        Me.Controls.Add(Me.picKnn7_m)
        Me.Controls.Add(Me.picKnn2_m)
        Me.Controls.Add(Me.txtL6)
        Me.Controls.Add(Me.txtL5)
        Me.Controls.Add(Me.txtL7)
        Me.Controls.Add(Me.txtL4)
        Me.Controls.Add(Me.txtL3)
        Me.Controls.Add(Me.txtL2)
        Me.Controls.Add(Me.txtL1)
        Me.Controls.Add(Me.btnEJ1)
        Me.Controls.Add(Me.lblEJ1)
        Me.Controls.Add(Me.btnEJ6)
        Me.Controls.Add(Me.lblEJ6)
        Me.Controls.Add(Me.btnEJ5)
        Me.Controls.Add(Me.lblEJ5)
        Me.Controls.Add(Me.btnEJ7)
        Me.Controls.Add(Me.lblEJ7)
        Me.Controls.Add(Me.btnEJ3)
        Me.Controls.Add(Me.lblEJ3)
        Me.Controls.Add(Me.btnEJ2)
        Me.Controls.Add(Me.lblEJ2)
        Me.Controls.Add(Me.picColumna)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.picKnn1_m)
        Me.Controls.Add(Me.picKen1_m)
        Me.Controls.Add(Me.picKen2_m)
        Me.Controls.Add(Me.picKen3_m)
        Me.Controls.Add(Me.picKen4_m)
        Me.Controls.Add(Me.picKnn6_m)
        Me.Controls.Add(Me.picKnn5_m)
        Me.Controls.Add(Me.picKnn4_m)
        Me.Controls.Add(Me.picKnn3_m)
        Me.Controls.Add(Me.picKnn1)
        Me.Controls.Add(Me.picKnn8)
        Me.Controls.Add(Me.picKnn7)
        Me.Controls.Add(Me.picKnn6)
        Me.Controls.Add(Me.picKnn5)
        Me.Controls.Add(Me.picKnn4)
        Me.Controls.Add(Me.picKnn3)
        Me.Controls.Add(Me.picKnn2)
        Me.Controls.Add(Me.picKen4)
        Me.Controls.Add(Me.picKen3)
        Me.Controls.Add(Me.picKen2)
        Me.Controls.Add(Me.picKen1)
        Me.Controls.Add(Me.picKan2)
        Me.Controls.Add(Me.picKan1)
        Me.Controls.Add(Me.picKan4)
        Me.Controls.Add(Me.picKan3)
        Me.Controls.Add(Me.picKan_off)
        Me.Controls.Add(Me.picKea_off)
        Me.Controls.Add(Me.picKen_off)
        Me.Controls.Add(Me.picKnn_off)
        Me.Controls.Add(Me.picKnn_on)
        Me.Controls.Add(Me.picKen_on)
        Me.Controls.Add(Me.picKan_on)
        Me.Controls.Add(Me.picKea_on)
        Me.Controls.Add(Me.picKaa_off)
        Me.Controls.Add(Me.picKaa_on)
        Me.Controls.Add(Me.picKee_on)
        Me.MaximizeBox = False
        Me.Name = "frmCalculoKNS"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cálculo del factor de longitud efectiva K (nomograma de Jackson and Moreland) p" & _
            "ara sistemas indesplazables"
        CType(Me.picColumna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKen_on, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKen_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn_on, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKea_on, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKaa_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKaa_on, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKea_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn1_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn2_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn4_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn5_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn6_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn7_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn8_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn3_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKnn8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKen1_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKen2_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKen3_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKen4_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKen1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKen2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKen3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKen4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKan_on, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKan_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKan4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKan3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKan2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKan1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKan4_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKan3_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKan2_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKan1_m, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPsi.ResumeLayout(False)
        Me.grpPsi.PerformLayout()
        Me.grpFormula.ResumeLayout(False)
        Me.grpFormula.PerformLayout()
        CType(Me.picKee_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKee_on, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents picColumna As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn_off As System.Windows.Forms.PictureBox
    Friend WithEvents picKen_on As System.Windows.Forms.PictureBox
    Friend WithEvents picKen_off As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn_on As System.Windows.Forms.PictureBox
    Friend WithEvents picKea_on As System.Windows.Forms.PictureBox
    Friend WithEvents picKaa_off As System.Windows.Forms.PictureBox
    Friend WithEvents picKaa_on As System.Windows.Forms.PictureBox
    Friend WithEvents picKea_off As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblEJ2 As System.Windows.Forms.Label
    Friend WithEvents btnEJ2 As System.Windows.Forms.Button
    Friend WithEvents btnEJ3 As System.Windows.Forms.Button
    Friend WithEvents lblEJ3 As System.Windows.Forms.Label
    Friend WithEvents btnEJ7 As System.Windows.Forms.Button
    Friend WithEvents lblEJ7 As System.Windows.Forms.Label
    Friend WithEvents btnEJ5 As System.Windows.Forms.Button
    Friend WithEvents lblEJ5 As System.Windows.Forms.Label
    Friend WithEvents btnEJ6 As System.Windows.Forms.Button
    Friend WithEvents lblEJ6 As System.Windows.Forms.Label
    Friend WithEvents btnEJ1 As System.Windows.Forms.Button
    Friend WithEvents lblEJ1 As System.Windows.Forms.Label
    Friend WithEvents lblEJ4 As System.Windows.Forms.Label
    Friend WithEvents txtL1 As System.Windows.Forms.TextBox
    Friend WithEvents txtL2 As System.Windows.Forms.TextBox
    Friend WithEvents txtL3 As System.Windows.Forms.TextBox
    Friend WithEvents txtL4 As System.Windows.Forms.TextBox
    Friend WithEvents txtL7 As System.Windows.Forms.TextBox
    Friend WithEvents txtL5 As System.Windows.Forms.TextBox
    Friend WithEvents txtL6 As System.Windows.Forms.TextBox
    Friend WithEvents picKnn1_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn2_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn4_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn5_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn6_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn7_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn8_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn3_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn2 As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn3 As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn4 As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn5 As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn6 As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn7 As System.Windows.Forms.PictureBox
    Friend WithEvents picKnn8 As System.Windows.Forms.PictureBox
    Friend WithEvents picKen1_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKen2_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKen3_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKen4_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKen1 As System.Windows.Forms.PictureBox
    Friend WithEvents picKen2 As System.Windows.Forms.PictureBox
    Friend WithEvents picKen3 As System.Windows.Forms.PictureBox
    Friend WithEvents picKen4 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picKan_on As System.Windows.Forms.PictureBox
    Friend WithEvents picKan_off As System.Windows.Forms.PictureBox
    Friend WithEvents picKan4 As System.Windows.Forms.PictureBox
    Friend WithEvents picKan3 As System.Windows.Forms.PictureBox
    Friend WithEvents picKan2 As System.Windows.Forms.PictureBox
    Friend WithEvents picKan1 As System.Windows.Forms.PictureBox
    Friend WithEvents picKan4_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKan3_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKan2_m As System.Windows.Forms.PictureBox
    Friend WithEvents picKan1_m As System.Windows.Forms.PictureBox
    Friend WithEvents grpPsi As System.Windows.Forms.GroupBox
    Friend WithEvents lblObservacionesB As System.Windows.Forms.Label
    Friend WithEvents lblObservacionesA As System.Windows.Forms.Label
    Friend WithEvents lblPsiB_1 As System.Windows.Forms.Label
    Friend WithEvents lblPsiB As System.Windows.Forms.Label
    Friend WithEvents lblPsiA_1 As System.Windows.Forms.Label
    Friend WithEvents lblPsiA As System.Windows.Forms.Label
    Friend WithEvents grpFormula As System.Windows.Forms.GroupBox
    Friend WithEvents lblFormulaK As System.Windows.Forms.Label
    Friend WithEvents radDuan As System.Windows.Forms.RadioButton
    Friend WithEvents radCranston As System.Windows.Forms.RadioButton
    Friend WithEvents radJacksonMoreland As System.Windows.Forms.RadioButton
    Friend WithEvents btnCalcular As System.Windows.Forms.Button
    Friend WithEvents lblK As System.Windows.Forms.Label
    Friend WithEvents lblK1 As System.Windows.Forms.Label
    Friend WithEvents picKee_off As System.Windows.Forms.PictureBox
    Friend WithEvents picKee_on As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
