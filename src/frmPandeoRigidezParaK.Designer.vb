<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPandeoRigidezParaK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPandeoRigidezParaK))
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.pnlSecciones = New System.Windows.Forms.Panel()
        Me.lblSeccion = New System.Windows.Forms.Label()
        Me.picSeccion2 = New System.Windows.Forms.PictureBox()
        Me.picSeccion1 = New System.Windows.Forms.PictureBox()
        Me.picSeccion3 = New System.Windows.Forms.PictureBox()
        Me.picSeccion2A = New System.Windows.Forms.PictureBox()
        Me.picSeccion3A = New System.Windows.Forms.PictureBox()
        Me.picSeccion1A = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlDimensiones = New System.Windows.Forms.Panel()
        Me.lblGeometria = New System.Windows.Forms.Label()
        Me.lblB = New System.Windows.Forms.Label()
        Me.txtB = New System.Windows.Forms.TextBox()
        Me.lblH = New System.Windows.Forms.Label()
        Me.txtH = New System.Windows.Forms.TextBox()
        Me.lblD = New System.Windows.Forms.Label()
        Me.txtD = New System.Windows.Forms.TextBox()
        Me.picSeccion2_K = New System.Windows.Forms.PictureBox()
        Me.picSeccion1_K = New System.Windows.Forms.PictureBox()
        Me.PicSeccion3_K = New System.Windows.Forms.PictureBox()
        Me.pnlValoresCalculados = New System.Windows.Forms.Panel()
        Me.txtEI = New System.Windows.Forms.TextBox()
        Me.lblValorCalculado = New System.Windows.Forms.Label()
        Me.lblEI = New System.Windows.Forms.Label()
        Me.pnlPropiedades = New System.Windows.Forms.Panel()
        Me.lblF = New System.Windows.Forms.Label()
        Me.txtF = New System.Windows.Forms.TextBox()
        Me.lblPropiedades = New System.Windows.Forms.Label()
        Me.lblEc = New System.Windows.Forms.Label()
        Me.txtEc = New System.Windows.Forms.TextBox()
        Me.lblIg = New System.Windows.Forms.Label()
        Me.txtIg = New System.Windows.Forms.TextBox()
        Me.pnlSecciones.SuspendLayout()
        CType(Me.picSeccion2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion2A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion3A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion1A, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDimensiones.SuspendLayout()
        CType(Me.picSeccion2_K, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeccion1_K, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSeccion3_K, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlValoresCalculados.SuspendLayout()
        Me.pnlPropiedades.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Location = New System.Drawing.Point(611, 255)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(91, 36)
        Me.btnCancelar.TabIndex = 0
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'btnAceptar
        '
        Me.btnAceptar.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(612, 307)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(91, 36)
        Me.btnAceptar.TabIndex = 1
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = False
        '
        'pnlSecciones
        '
        Me.pnlSecciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlSecciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSecciones.Controls.Add(Me.lblSeccion)
        Me.pnlSecciones.Controls.Add(Me.picSeccion2)
        Me.pnlSecciones.Controls.Add(Me.picSeccion1)
        Me.pnlSecciones.Controls.Add(Me.picSeccion3)
        Me.pnlSecciones.Controls.Add(Me.picSeccion2A)
        Me.pnlSecciones.Controls.Add(Me.picSeccion3A)
        Me.pnlSecciones.Controls.Add(Me.picSeccion1A)
        Me.pnlSecciones.Location = New System.Drawing.Point(12, 21)
        Me.pnlSecciones.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlSecciones.Name = "pnlSecciones"
        Me.pnlSecciones.Size = New System.Drawing.Size(250, 118)
        Me.pnlSecciones.TabIndex = 163
        '
        'lblSeccion
        '
        Me.lblSeccion.AutoSize = True
        Me.lblSeccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSeccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeccion.ForeColor = System.Drawing.Color.Red
        Me.lblSeccion.Location = New System.Drawing.Point(36, 9)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(164, 20)
        Me.lblSeccion.TabIndex = 193
        Me.lblSeccion.Text = "Elija el tipo de sección"
        '
        'picSeccion2
        '
        Me.picSeccion2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSeccion2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSeccion2.Image = CType(resources.GetObject("picSeccion2.Image"), System.Drawing.Image)
        Me.picSeccion2.Location = New System.Drawing.Point(84, 43)
        Me.picSeccion2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picSeccion2.Name = "picSeccion2"
        Me.picSeccion2.Size = New System.Drawing.Size(73, 61)
        Me.picSeccion2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion2.TabIndex = 124
        Me.picSeccion2.TabStop = False
        '
        'picSeccion1
        '
        Me.picSeccion1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSeccion1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSeccion1.Image = CType(resources.GetObject("picSeccion1.Image"), System.Drawing.Image)
        Me.picSeccion1.Location = New System.Drawing.Point(4, 43)
        Me.picSeccion1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion1.Name = "picSeccion1"
        Me.picSeccion1.Size = New System.Drawing.Size(73, 61)
        Me.picSeccion1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion1.TabIndex = 107
        Me.picSeccion1.TabStop = False
        '
        'picSeccion3
        '
        Me.picSeccion3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSeccion3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSeccion3.Image = CType(resources.GetObject("picSeccion3.Image"), System.Drawing.Image)
        Me.picSeccion3.Location = New System.Drawing.Point(164, 44)
        Me.picSeccion3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion3.Name = "picSeccion3"
        Me.picSeccion3.Size = New System.Drawing.Size(73, 61)
        Me.picSeccion3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion3.TabIndex = 109
        Me.picSeccion3.TabStop = False
        '
        'picSeccion2A
        '
        Me.picSeccion2A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSeccion2A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSeccion2A.Image = CType(resources.GetObject("picSeccion2A.Image"), System.Drawing.Image)
        Me.picSeccion2A.Location = New System.Drawing.Point(84, 44)
        Me.picSeccion2A.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picSeccion2A.Name = "picSeccion2A"
        Me.picSeccion2A.Size = New System.Drawing.Size(73, 61)
        Me.picSeccion2A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion2A.TabIndex = 192
        Me.picSeccion2A.TabStop = False
        '
        'picSeccion3A
        '
        Me.picSeccion3A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSeccion3A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSeccion3A.Image = CType(resources.GetObject("picSeccion3A.Image"), System.Drawing.Image)
        Me.picSeccion3A.InitialImage = CType(resources.GetObject("picSeccion3A.InitialImage"), System.Drawing.Image)
        Me.picSeccion3A.Location = New System.Drawing.Point(166, 44)
        Me.picSeccion3A.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion3A.Name = "picSeccion3A"
        Me.picSeccion3A.Size = New System.Drawing.Size(73, 61)
        Me.picSeccion3A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion3A.TabIndex = 128
        Me.picSeccion3A.TabStop = False
        '
        'picSeccion1A
        '
        Me.picSeccion1A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSeccion1A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSeccion1A.Image = CType(resources.GetObject("picSeccion1A.Image"), System.Drawing.Image)
        Me.picSeccion1A.Location = New System.Drawing.Point(4, 44)
        Me.picSeccion1A.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion1A.Name = "picSeccion1A"
        Me.picSeccion1A.Size = New System.Drawing.Size(73, 61)
        Me.picSeccion1A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion1A.TabIndex = 127
        Me.picSeccion1A.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'pnlDimensiones
        '
        Me.pnlDimensiones.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlDimensiones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDimensiones.Controls.Add(Me.lblGeometria)
        Me.pnlDimensiones.Controls.Add(Me.lblB)
        Me.pnlDimensiones.Controls.Add(Me.txtB)
        Me.pnlDimensiones.Controls.Add(Me.lblH)
        Me.pnlDimensiones.Controls.Add(Me.txtH)
        Me.pnlDimensiones.Controls.Add(Me.lblD)
        Me.pnlDimensiones.Controls.Add(Me.txtD)
        Me.pnlDimensiones.Location = New System.Drawing.Point(277, 21)
        Me.pnlDimensiones.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlDimensiones.Name = "pnlDimensiones"
        Me.pnlDimensiones.Size = New System.Drawing.Size(177, 118)
        Me.pnlDimensiones.TabIndex = 164
        Me.pnlDimensiones.Visible = False
        '
        'lblGeometria
        '
        Me.lblGeometria.AutoSize = True
        Me.lblGeometria.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeometria.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeometria.ForeColor = System.Drawing.Color.Red
        Me.lblGeometria.Location = New System.Drawing.Point(38, 4)
        Me.lblGeometria.Name = "lblGeometria"
        Me.lblGeometria.Size = New System.Drawing.Size(84, 20)
        Me.lblGeometria.TabIndex = 110
        Me.lblGeometria.Text = "Geometría"
        '
        'lblB
        '
        Me.lblB.AutoSize = True
        Me.lblB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB.Location = New System.Drawing.Point(28, 44)
        Me.lblB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblB.Name = "lblB"
        Me.lblB.Size = New System.Drawing.Size(57, 16)
        Me.lblB.TabIndex = 2
        Me.lblB.Text = "bw (m) ="
        Me.lblB.Visible = False
        '
        'txtB
        '
        Me.txtB.BackColor = System.Drawing.Color.White
        Me.txtB.Location = New System.Drawing.Point(94, 41)
        Me.txtB.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtB.Name = "txtB"
        Me.txtB.Size = New System.Drawing.Size(52, 20)
        Me.txtB.TabIndex = 0
        Me.txtB.Text = "0.20"
        Me.txtB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtB.Visible = False
        '
        'lblH
        '
        Me.lblH.AutoSize = True
        Me.lblH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblH.Location = New System.Drawing.Point(28, 69)
        Me.lblH.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblH.Name = "lblH"
        Me.lblH.Size = New System.Drawing.Size(47, 16)
        Me.lblH.TabIndex = 6
        Me.lblH.Text = "h (m) ="
        Me.lblH.Visible = False
        '
        'txtH
        '
        Me.txtH.Location = New System.Drawing.Point(94, 67)
        Me.txtH.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtH.Name = "txtH"
        Me.txtH.Size = New System.Drawing.Size(52, 20)
        Me.txtH.TabIndex = 1
        Me.txtH.Text = "0.50"
        Me.txtH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtH.Visible = False
        '
        'lblD
        '
        Me.lblD.AutoSize = True
        Me.lblD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD.Location = New System.Drawing.Point(28, 60)
        Me.lblD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblD.Name = "lblD"
        Me.lblD.Size = New System.Drawing.Size(47, 16)
        Me.lblD.TabIndex = 14
        Me.lblD.Text = "D (m)="
        Me.lblD.Visible = False
        '
        'txtD
        '
        Me.txtD.Location = New System.Drawing.Point(94, 58)
        Me.txtD.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtD.Name = "txtD"
        Me.txtD.Size = New System.Drawing.Size(52, 20)
        Me.txtD.TabIndex = 2
        Me.txtD.Text = "0.50"
        Me.txtD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtD.Visible = False
        '
        'picSeccion2_K
        '
        Me.picSeccion2_K.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion2_K.Image = CType(resources.GetObject("picSeccion2_K.Image"), System.Drawing.Image)
        Me.picSeccion2_K.Location = New System.Drawing.Point(499, 11)
        Me.picSeccion2_K.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picSeccion2_K.Name = "picSeccion2_K"
        Me.picSeccion2_K.Size = New System.Drawing.Size(190, 152)
        Me.picSeccion2_K.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion2_K.TabIndex = 165
        Me.picSeccion2_K.TabStop = False
        Me.picSeccion2_K.Visible = False
        '
        'picSeccion1_K
        '
        Me.picSeccion1_K.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSeccion1_K.Image = CType(resources.GetObject("picSeccion1_K.Image"), System.Drawing.Image)
        Me.picSeccion1_K.Location = New System.Drawing.Point(514, 11)
        Me.picSeccion1_K.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picSeccion1_K.Name = "picSeccion1_K"
        Me.picSeccion1_K.Size = New System.Drawing.Size(165, 169)
        Me.picSeccion1_K.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSeccion1_K.TabIndex = 166
        Me.picSeccion1_K.TabStop = False
        Me.picSeccion1_K.Visible = False
        '
        'PicSeccion3_K
        '
        Me.PicSeccion3_K.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicSeccion3_K.Image = CType(resources.GetObject("PicSeccion3_K.Image"), System.Drawing.Image)
        Me.PicSeccion3_K.Location = New System.Drawing.Point(470, 21)
        Me.PicSeccion3_K.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PicSeccion3_K.Name = "PicSeccion3_K"
        Me.PicSeccion3_K.Size = New System.Drawing.Size(233, 131)
        Me.PicSeccion3_K.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSeccion3_K.TabIndex = 167
        Me.PicSeccion3_K.TabStop = False
        Me.PicSeccion3_K.Visible = False
        '
        'pnlValoresCalculados
        '
        Me.pnlValoresCalculados.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.pnlValoresCalculados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlValoresCalculados.Controls.Add(Me.txtEI)
        Me.pnlValoresCalculados.Controls.Add(Me.lblValorCalculado)
        Me.pnlValoresCalculados.Controls.Add(Me.lblEI)
        Me.pnlValoresCalculados.Location = New System.Drawing.Point(277, 205)
        Me.pnlValoresCalculados.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlValoresCalculados.Name = "pnlValoresCalculados"
        Me.pnlValoresCalculados.Size = New System.Drawing.Size(208, 138)
        Me.pnlValoresCalculados.TabIndex = 185
        Me.pnlValoresCalculados.Visible = False
        '
        'txtEI
        '
        Me.txtEI.Enabled = False
        Me.txtEI.Location = New System.Drawing.Point(107, 65)
        Me.txtEI.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEI.Name = "txtEI"
        Me.txtEI.Size = New System.Drawing.Size(86, 20)
        Me.txtEI.TabIndex = 173
        Me.txtEI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblValorCalculado
        '
        Me.lblValorCalculado.AutoSize = True
        Me.lblValorCalculado.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblValorCalculado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorCalculado.ForeColor = System.Drawing.Color.Red
        Me.lblValorCalculado.Location = New System.Drawing.Point(38, 4)
        Me.lblValorCalculado.Name = "lblValorCalculado"
        Me.lblValorCalculado.Size = New System.Drawing.Size(117, 20)
        Me.lblValorCalculado.TabIndex = 172
        Me.lblValorCalculado.Text = "Valor calculado"
        '
        'lblEI
        '
        Me.lblEI.AutoSize = True
        Me.lblEI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEI.Location = New System.Drawing.Point(15, 69)
        Me.lblEI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEI.Name = "lblEI"
        Me.lblEI.Size = New System.Drawing.Size(83, 16)
        Me.lblEI.TabIndex = 99
        Me.lblEI.Text = "EI (MN m2) ="
        '
        'pnlPropiedades
        '
        Me.pnlPropiedades.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlPropiedades.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPropiedades.Controls.Add(Me.lblF)
        Me.pnlPropiedades.Controls.Add(Me.txtF)
        Me.pnlPropiedades.Controls.Add(Me.lblPropiedades)
        Me.pnlPropiedades.Controls.Add(Me.lblEc)
        Me.pnlPropiedades.Controls.Add(Me.txtEc)
        Me.pnlPropiedades.Controls.Add(Me.lblIg)
        Me.pnlPropiedades.Controls.Add(Me.txtIg)
        Me.pnlPropiedades.Location = New System.Drawing.Point(17, 205)
        Me.pnlPropiedades.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlPropiedades.Name = "pnlPropiedades"
        Me.pnlPropiedades.Size = New System.Drawing.Size(245, 138)
        Me.pnlPropiedades.TabIndex = 186
        Me.pnlPropiedades.Visible = False
        '
        'lblF
        '
        Me.lblF.AutoSize = True
        Me.lblF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF.Location = New System.Drawing.Point(39, 97)
        Me.lblF.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblF.Name = "lblF"
        Me.lblF.Size = New System.Drawing.Size(21, 16)
        Me.lblF.TabIndex = 111
        Me.lblF.Text = "f ="
        '
        'txtF
        '
        Me.txtF.Enabled = False
        Me.txtF.Location = New System.Drawing.Point(120, 96)
        Me.txtF.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtF.Name = "txtF"
        Me.txtF.Size = New System.Drawing.Size(73, 20)
        Me.txtF.TabIndex = 112
        Me.txtF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPropiedades
        '
        Me.lblPropiedades.AutoSize = True
        Me.lblPropiedades.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPropiedades.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropiedades.ForeColor = System.Drawing.Color.Red
        Me.lblPropiedades.Location = New System.Drawing.Point(38, 4)
        Me.lblPropiedades.Name = "lblPropiedades"
        Me.lblPropiedades.Size = New System.Drawing.Size(98, 20)
        Me.lblPropiedades.TabIndex = 110
        Me.lblPropiedades.Text = "Propiedades"
        '
        'lblEc
        '
        Me.lblEc.AutoSize = True
        Me.lblEc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEc.Location = New System.Drawing.Point(39, 39)
        Me.lblEc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEc.Name = "lblEc"
        Me.lblEc.Size = New System.Drawing.Size(73, 16)
        Me.lblEc.TabIndex = 2
        Me.lblEc.Text = "Ec (MPa) ="
        '
        'txtEc
        '
        Me.txtEc.Enabled = False
        Me.txtEc.Location = New System.Drawing.Point(120, 38)
        Me.txtEc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEc.Name = "txtEc"
        Me.txtEc.Size = New System.Drawing.Size(73, 20)
        Me.txtEc.TabIndex = 8
        Me.txtEc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblIg
        '
        Me.lblIg.AutoSize = True
        Me.lblIg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIg.Location = New System.Drawing.Point(39, 68)
        Me.lblIg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIg.Name = "lblIg"
        Me.lblIg.Size = New System.Drawing.Size(58, 16)
        Me.lblIg.TabIndex = 6
        Me.lblIg.Text = "Ig (m4) ="
        '
        'txtIg
        '
        Me.txtIg.Enabled = False
        Me.txtIg.Location = New System.Drawing.Point(120, 67)
        Me.txtIg.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtIg.Name = "txtIg"
        Me.txtIg.Size = New System.Drawing.Size(73, 20)
        Me.txtIg.TabIndex = 9
        Me.txtIg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmPandeoRigidezParaK
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(714, 356)
        Me.Controls.Add(Me.pnlPropiedades)
        Me.Controls.Add(Me.pnlValoresCalculados)
        Me.Controls.Add(Me.picSeccion2_K)
        Me.Controls.Add(Me.pnlDimensiones)
        Me.Controls.Add(Me.pnlSecciones)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.PicSeccion3_K)
        Me.Controls.Add(Me.picSeccion1_K)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPandeoRigidezParaK"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cálculo de EI"
        Me.pnlSecciones.ResumeLayout(False)
        Me.pnlSecciones.PerformLayout()
        CType(Me.picSeccion2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion2A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion3A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion1A, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDimensiones.ResumeLayout(False)
        Me.pnlDimensiones.PerformLayout()
        CType(Me.picSeccion2_K, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeccion1_K, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSeccion3_K, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlValoresCalculados.ResumeLayout(False)
        Me.pnlValoresCalculados.PerformLayout()
        Me.pnlPropiedades.ResumeLayout(False)
        Me.pnlPropiedades.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents pnlSecciones As System.Windows.Forms.Panel
    Friend WithEvents picSeccion2 As System.Windows.Forms.PictureBox
    Friend WithEvents picSeccion2A As System.Windows.Forms.PictureBox
    Friend WithEvents picSeccion1 As System.Windows.Forms.PictureBox
    Friend WithEvents picSeccion3 As System.Windows.Forms.PictureBox
    Friend WithEvents picSeccion3A As System.Windows.Forms.PictureBox
    Friend WithEvents picSeccion1A As System.Windows.Forms.PictureBox
    Friend WithEvents lblSeccion As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlDimensiones As System.Windows.Forms.Panel
    Friend WithEvents lblGeometria As System.Windows.Forms.Label
    Friend WithEvents lblB As System.Windows.Forms.Label
    Friend WithEvents txtB As System.Windows.Forms.TextBox
    Friend WithEvents lblH As System.Windows.Forms.Label
    Friend WithEvents txtH As System.Windows.Forms.TextBox
    Friend WithEvents lblD As System.Windows.Forms.Label
    Friend WithEvents txtD As System.Windows.Forms.TextBox
    Friend WithEvents picSeccion2_K As System.Windows.Forms.PictureBox
    Friend WithEvents picSeccion1_K As System.Windows.Forms.PictureBox
    Friend WithEvents PicSeccion3_K As System.Windows.Forms.PictureBox
    Friend WithEvents pnlValoresCalculados As System.Windows.Forms.Panel
    Friend WithEvents lblValorCalculado As System.Windows.Forms.Label
    Friend WithEvents lblEI As System.Windows.Forms.Label
    Friend WithEvents pnlPropiedades As System.Windows.Forms.Panel
    Friend WithEvents lblPropiedades As System.Windows.Forms.Label
    Friend WithEvents lblEc As System.Windows.Forms.Label
    Friend WithEvents txtEc As System.Windows.Forms.TextBox
    Friend WithEvents lblIg As System.Windows.Forms.Label
    Friend WithEvents txtIg As System.Windows.Forms.TextBox
    Friend WithEvents lblF As System.Windows.Forms.Label
    Friend WithEvents txtF As System.Windows.Forms.TextBox
    Friend WithEvents txtEI As System.Windows.Forms.TextBox

End Class
