<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBibliotecaColumnas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBibliotecaColumnas))
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.picArmados = New System.Windows.Forms.PictureBox()
        Me.lblCuantiaColumna = New System.Windows.Forms.Label()
        Me.btnArmadoPrimero = New System.Windows.Forms.Button()
        Me.lblAreaArmaduras = New System.Windows.Forms.Label()
        Me.lblNroArmado = New System.Windows.Forms.Label()
        Me.btnArmadoAnterior = New System.Windows.Forms.Button()
        Me.btnArmadoSiguiente = New System.Windows.Forms.Button()
        Me.btnGenerarSecciones = New System.Windows.Forms.Button()
        Me.btnArmadoUltimo = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtD = New System.Windows.Forms.TextBox()
        Me.lblD = New System.Windows.Forms.Label()
        Me.lblDx = New System.Windows.Forms.Label()
        Me.txtDx = New System.Windows.Forms.TextBox()
        Me.lblDy = New System.Windows.Forms.Label()
        Me.txtDy = New System.Windows.Forms.TextBox()
        Me.lblRec = New System.Windows.Forms.Label()
        Me.txtRec = New System.Windows.Forms.TextBox()
        Me.lblCantidadDiametros = New System.Windows.Forms.Label()
        Me.numCantidadDiametros = New System.Windows.Forms.NumericUpDown()
        Me.lblSeparacionMaximaBarras = New System.Windows.Forms.Label()
        Me.txtSeparacionMaxima = New System.Windows.Forms.TextBox()
        Me.txtLadoMinimo = New System.Windows.Forms.TextBox()
        Me.lblLadoMinimo = New System.Windows.Forms.Label()
        Me.txtCuantiaMinima = New System.Windows.Forms.TextBox()
        Me.lblCuantiaMinima = New System.Windows.Forms.Label()
        Me.txtCuantiaMaxima = New System.Windows.Forms.TextBox()
        Me.lblCuantiaMaxima = New System.Windows.Forms.Label()
        Me.chkSimetriaEnCuadradas = New System.Windows.Forms.CheckBox()
        Me.grpDiseno = New System.Windows.Forms.GroupBox()
        Me.optEsquema2 = New System.Windows.Forms.RadioButton()
        Me.optEsquema1 = New System.Windows.Forms.RadioButton()
        Me.cboBarrasMinimasColumnasCirculares = New System.Windows.Forms.ComboBox()
        Me.lblBarrasMinimasColumnasCirculares = New System.Windows.Forms.Label()
        Me.cboMayorDiametro = New System.Windows.Forms.ComboBox()
        Me.cboMenorDiametro = New System.Windows.Forms.ComboBox()
        Me.lblMayorDiametro = New System.Windows.Forms.Label()
        Me.lblMenorDiametro = New System.Windows.Forms.Label()
        Me.grpDimensiones = New System.Windows.Forms.GroupBox()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.lblArmadEsquina = New System.Windows.Forms.Label()
        Me.lblArmadLadoX = New System.Windows.Forms.Label()
        Me.lblArmadLadoY = New System.Windows.Forms.Label()
        Me.lblEstribos = New System.Windows.Forms.Label()
        Me.lblIgx = New System.Windows.Forms.Label()
        Me.lblIgy = New System.Windows.Forms.Label()
        Me.lblIgxBarras = New System.Windows.Forms.Label()
        Me.lblIgyBarras = New System.Windows.Forms.Label()
        Me.lblRecMec = New System.Windows.Forms.Label()
        Me.lblAreaSeccion = New System.Windows.Forms.Label()
        Me.lblInstrucciones = New System.Windows.Forms.Label()
        Me.lblCalculando = New System.Windows.Forms.Label()
        CType(Me.picArmados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCantidadDiametros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDiseno.SuspendLayout()
        Me.grpDimensiones.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.BackColor = System.Drawing.Color.DarkGray
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(650, 561)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(88, 30)
        Me.btnAceptar.TabIndex = 18
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = False
        '
        'picArmados
        '
        Me.picArmados.BackColor = System.Drawing.Color.White
        Me.picArmados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picArmados.Location = New System.Drawing.Point(449, 12)
        Me.picArmados.Name = "picArmados"
        Me.picArmados.Size = New System.Drawing.Size(289, 294)
        Me.picArmados.TabIndex = 210
        Me.picArmados.TabStop = False
        Me.picArmados.Visible = False
        '
        'lblCuantiaColumna
        '
        Me.lblCuantiaColumna.AutoSize = True
        Me.lblCuantiaColumna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCuantiaColumna.ForeColor = System.Drawing.Color.Blue
        Me.lblCuantiaColumna.Location = New System.Drawing.Point(448, 497)
        Me.lblCuantiaColumna.Name = "lblCuantiaColumna"
        Me.lblCuantiaColumna.Size = New System.Drawing.Size(53, 16)
        Me.lblCuantiaColumna.TabIndex = 215
        Me.lblCuantiaColumna.Text = "Cuantía"
        Me.lblCuantiaColumna.Visible = False
        '
        'btnArmadoPrimero
        '
        Me.btnArmadoPrimero.Image = CType(resources.GetObject("btnArmadoPrimero.Image"), System.Drawing.Image)
        Me.btnArmadoPrimero.Location = New System.Drawing.Point(449, 312)
        Me.btnArmadoPrimero.Name = "btnArmadoPrimero"
        Me.btnArmadoPrimero.Size = New System.Drawing.Size(56, 56)
        Me.btnArmadoPrimero.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.btnArmadoPrimero, "Primera")
        Me.btnArmadoPrimero.UseVisualStyleBackColor = False
        Me.btnArmadoPrimero.Visible = False
        '
        'lblAreaArmaduras
        '
        Me.lblAreaArmaduras.AutoSize = True
        Me.lblAreaArmaduras.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAreaArmaduras.ForeColor = System.Drawing.Color.Blue
        Me.lblAreaArmaduras.Location = New System.Drawing.Point(448, 461)
        Me.lblAreaArmaduras.Name = "lblAreaArmaduras"
        Me.lblAreaArmaduras.Size = New System.Drawing.Size(125, 16)
        Me.lblAreaArmaduras.TabIndex = 213
        Me.lblAreaArmaduras.Text = "Área de Armaduras"
        Me.lblAreaArmaduras.Visible = False
        '
        'lblNroArmado
        '
        Me.lblNroArmado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNroArmado.ForeColor = System.Drawing.Color.Blue
        Me.lblNroArmado.Location = New System.Drawing.Point(564, 335)
        Me.lblNroArmado.Name = "lblNroArmado"
        Me.lblNroArmado.Size = New System.Drawing.Size(63, 19)
        Me.lblNroArmado.TabIndex = 212
        Me.lblNroArmado.Text = "25/45"
        Me.lblNroArmado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNroArmado.Visible = False
        '
        'btnArmadoAnterior
        '
        Me.btnArmadoAnterior.Image = CType(resources.GetObject("btnArmadoAnterior.Image"), System.Drawing.Image)
        Me.btnArmadoAnterior.Location = New System.Drawing.Point(508, 312)
        Me.btnArmadoAnterior.Name = "btnArmadoAnterior"
        Me.btnArmadoAnterior.Size = New System.Drawing.Size(56, 56)
        Me.btnArmadoAnterior.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.btnArmadoAnterior, "Anterior")
        Me.btnArmadoAnterior.UseVisualStyleBackColor = True
        Me.btnArmadoAnterior.Visible = False
        '
        'btnArmadoSiguiente
        '
        Me.btnArmadoSiguiente.Image = CType(resources.GetObject("btnArmadoSiguiente.Image"), System.Drawing.Image)
        Me.btnArmadoSiguiente.Location = New System.Drawing.Point(623, 312)
        Me.btnArmadoSiguiente.Name = "btnArmadoSiguiente"
        Me.btnArmadoSiguiente.Size = New System.Drawing.Size(56, 56)
        Me.btnArmadoSiguiente.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.btnArmadoSiguiente, "Siguiente")
        Me.btnArmadoSiguiente.UseVisualStyleBackColor = True
        Me.btnArmadoSiguiente.Visible = False
        '
        'btnGenerarSecciones
        '
        Me.btnGenerarSecciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerarSecciones.ForeColor = System.Drawing.Color.Red
        Me.btnGenerarSecciones.Location = New System.Drawing.Point(300, 483)
        Me.btnGenerarSecciones.Name = "btnGenerarSecciones"
        Me.btnGenerarSecciones.Size = New System.Drawing.Size(88, 30)
        Me.btnGenerarSecciones.TabIndex = 12
        Me.btnGenerarSecciones.Text = "Generar"
        Me.ToolTip1.SetToolTip(Me.btnGenerarSecciones, "Genera las armaduras en la sección en estudio")
        Me.btnGenerarSecciones.UseVisualStyleBackColor = True
        '
        'btnArmadoUltimo
        '
        Me.btnArmadoUltimo.Image = CType(resources.GetObject("btnArmadoUltimo.Image"), System.Drawing.Image)
        Me.btnArmadoUltimo.Location = New System.Drawing.Point(682, 312)
        Me.btnArmadoUltimo.Name = "btnArmadoUltimo"
        Me.btnArmadoUltimo.Size = New System.Drawing.Size(56, 56)
        Me.btnArmadoUltimo.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.btnArmadoUltimo, "Última")
        Me.btnArmadoUltimo.UseVisualStyleBackColor = False
        Me.btnArmadoUltimo.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'txtD
        '
        Me.txtD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD.Location = New System.Drawing.Point(275, 75)
        Me.txtD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtD.Name = "txtD"
        Me.txtD.Size = New System.Drawing.Size(41, 22)
        Me.txtD.TabIndex = 11
        Me.txtD.Text = "0.50"
        Me.txtD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD
        '
        Me.lblD.AutoSize = True
        Me.lblD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD.Location = New System.Drawing.Point(26, 78)
        Me.lblD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblD.Name = "lblD"
        Me.lblD.Size = New System.Drawing.Size(95, 16)
        Me.lblD.TabIndex = 227
        Me.lblD.Text = "Diámetro (m) ="
        '
        'lblDx
        '
        Me.lblDx.AutoSize = True
        Me.lblDx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDx.Location = New System.Drawing.Point(26, 62)
        Me.lblDx.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDx.Name = "lblDx"
        Me.lblDx.Size = New System.Drawing.Size(82, 16)
        Me.lblDx.TabIndex = 220
        Me.lblDx.Text = "Lado X (m) ="
        '
        'txtDx
        '
        Me.txtDx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDx.Location = New System.Drawing.Point(275, 59)
        Me.txtDx.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDx.Name = "txtDx"
        Me.txtDx.Size = New System.Drawing.Size(41, 22)
        Me.txtDx.TabIndex = 9
        Me.txtDx.Text = "0.20"
        Me.txtDx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDy
        '
        Me.lblDy.AutoSize = True
        Me.lblDy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDy.Location = New System.Drawing.Point(26, 94)
        Me.lblDy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDy.Name = "lblDy"
        Me.lblDy.Size = New System.Drawing.Size(83, 16)
        Me.lblDy.TabIndex = 221
        Me.lblDy.Text = "Lado Y (m) ="
        '
        'txtDy
        '
        Me.txtDy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDy.Location = New System.Drawing.Point(275, 91)
        Me.txtDy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDy.Name = "txtDy"
        Me.txtDy.Size = New System.Drawing.Size(41, 22)
        Me.txtDy.TabIndex = 10
        Me.txtDy.Text = "0.50"
        Me.txtDy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRec
        '
        Me.lblRec.AutoSize = True
        Me.lblRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRec.Location = New System.Drawing.Point(26, 30)
        Me.lblRec.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRec.Name = "lblRec"
        Me.lblRec.Size = New System.Drawing.Size(198, 16)
        Me.lblRec.TabIndex = 226
        Me.lblRec.Text = "Recubrimiento geométrico (m) ="
        '
        'txtRec
        '
        Me.txtRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec.Location = New System.Drawing.Point(275, 27)
        Me.txtRec.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRec.Name = "txtRec"
        Me.txtRec.Size = New System.Drawing.Size(41, 22)
        Me.txtRec.TabIndex = 8
        Me.txtRec.Text = "0.02"
        Me.txtRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCantidadDiametros
        '
        Me.lblCantidadDiametros.AutoSize = True
        Me.lblCantidadDiametros.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidadDiametros.Location = New System.Drawing.Point(26, 107)
        Me.lblCantidadDiametros.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCantidadDiametros.Name = "lblCantidadDiametros"
        Me.lblCantidadDiametros.Size = New System.Drawing.Size(216, 16)
        Me.lblCantidadDiametros.TabIndex = 228
        Me.lblCantidadDiametros.Text = "Cantidad de diámetros diferentes ="
        '
        'numCantidadDiametros
        '
        Me.numCantidadDiametros.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCantidadDiametros.Location = New System.Drawing.Point(275, 105)
        Me.numCantidadDiametros.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.numCantidadDiametros.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCantidadDiametros.Name = "numCantidadDiametros"
        Me.numCantidadDiametros.Size = New System.Drawing.Size(41, 22)
        Me.numCantidadDiametros.TabIndex = 229
        Me.numCantidadDiametros.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numCantidadDiametros.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblSeparacionMaximaBarras
        '
        Me.lblSeparacionMaximaBarras.AutoSize = True
        Me.lblSeparacionMaximaBarras.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeparacionMaximaBarras.Location = New System.Drawing.Point(26, 140)
        Me.lblSeparacionMaximaBarras.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSeparacionMaximaBarras.Name = "lblSeparacionMaximaBarras"
        Me.lblSeparacionMaximaBarras.Size = New System.Drawing.Size(235, 16)
        Me.lblSeparacionMaximaBarras.TabIndex = 230
        Me.lblSeparacionMaximaBarras.Text = "Separación máxima entre barras (m) ="
        '
        'txtSeparacionMaxima
        '
        Me.txtSeparacionMaxima.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeparacionMaxima.Location = New System.Drawing.Point(275, 137)
        Me.txtSeparacionMaxima.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSeparacionMaxima.Name = "txtSeparacionMaxima"
        Me.txtSeparacionMaxima.Size = New System.Drawing.Size(41, 22)
        Me.txtSeparacionMaxima.TabIndex = 3
        Me.txtSeparacionMaxima.Text = "0.02"
        Me.txtSeparacionMaxima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLadoMinimo
        '
        Me.txtLadoMinimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLadoMinimo.Location = New System.Drawing.Point(275, 170)
        Me.txtLadoMinimo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLadoMinimo.Name = "txtLadoMinimo"
        Me.txtLadoMinimo.Size = New System.Drawing.Size(41, 22)
        Me.txtLadoMinimo.TabIndex = 4
        Me.txtLadoMinimo.Text = "0.02"
        Me.txtLadoMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLadoMinimo
        '
        Me.lblLadoMinimo.AutoSize = True
        Me.lblLadoMinimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLadoMinimo.Location = New System.Drawing.Point(26, 173)
        Me.lblLadoMinimo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLadoMinimo.Name = "lblLadoMinimo"
        Me.lblLadoMinimo.Size = New System.Drawing.Size(238, 16)
        Me.lblLadoMinimo.TabIndex = 232
        Me.lblLadoMinimo.Text = "Lado mínimo para barras en cara (m) ="
        '
        'txtCuantiaMinima
        '
        Me.txtCuantiaMinima.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCuantiaMinima.Location = New System.Drawing.Point(275, 203)
        Me.txtCuantiaMinima.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCuantiaMinima.Name = "txtCuantiaMinima"
        Me.txtCuantiaMinima.Size = New System.Drawing.Size(41, 22)
        Me.txtCuantiaMinima.TabIndex = 5
        Me.txtCuantiaMinima.Text = "0.02"
        Me.txtCuantiaMinima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCuantiaMinima
        '
        Me.lblCuantiaMinima.AutoSize = True
        Me.lblCuantiaMinima.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCuantiaMinima.Location = New System.Drawing.Point(26, 206)
        Me.lblCuantiaMinima.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCuantiaMinima.Name = "lblCuantiaMinima"
        Me.lblCuantiaMinima.Size = New System.Drawing.Size(210, 16)
        Me.lblCuantiaMinima.TabIndex = 234
        Me.lblCuantiaMinima.Text = "Cuantía mínima a considerar (%) ="
        '
        'txtCuantiaMaxima
        '
        Me.txtCuantiaMaxima.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCuantiaMaxima.Location = New System.Drawing.Point(275, 236)
        Me.txtCuantiaMaxima.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCuantiaMaxima.Name = "txtCuantiaMaxima"
        Me.txtCuantiaMaxima.Size = New System.Drawing.Size(41, 22)
        Me.txtCuantiaMaxima.TabIndex = 6
        Me.txtCuantiaMaxima.Text = "0.02"
        Me.txtCuantiaMaxima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCuantiaMaxima
        '
        Me.lblCuantiaMaxima.AutoSize = True
        Me.lblCuantiaMaxima.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCuantiaMaxima.Location = New System.Drawing.Point(26, 239)
        Me.lblCuantiaMaxima.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCuantiaMaxima.Name = "lblCuantiaMaxima"
        Me.lblCuantiaMaxima.Size = New System.Drawing.Size(214, 16)
        Me.lblCuantiaMaxima.TabIndex = 236
        Me.lblCuantiaMaxima.Text = "Cuantía máxima a considerar (%) ="
        '
        'chkSimetriaEnCuadradas
        '
        Me.chkSimetriaEnCuadradas.AutoSize = True
        Me.chkSimetriaEnCuadradas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSimetriaEnCuadradas.Location = New System.Drawing.Point(26, 272)
        Me.chkSimetriaEnCuadradas.Name = "chkSimetriaEnCuadradas"
        Me.chkSimetriaEnCuadradas.Size = New System.Drawing.Size(290, 20)
        Me.chkSimetriaEnCuadradas.TabIndex = 7
        Me.chkSimetriaEnCuadradas.Text = "Armadura simétrica en columnas cuadradas"
        Me.chkSimetriaEnCuadradas.UseVisualStyleBackColor = True
        '
        'grpDiseno
        '
        Me.grpDiseno.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.grpDiseno.Controls.Add(Me.optEsquema2)
        Me.grpDiseno.Controls.Add(Me.optEsquema1)
        Me.grpDiseno.Controls.Add(Me.cboBarrasMinimasColumnasCirculares)
        Me.grpDiseno.Controls.Add(Me.lblBarrasMinimasColumnasCirculares)
        Me.grpDiseno.Controls.Add(Me.cboMayorDiametro)
        Me.grpDiseno.Controls.Add(Me.cboMenorDiametro)
        Me.grpDiseno.Controls.Add(Me.lblMayorDiametro)
        Me.grpDiseno.Controls.Add(Me.lblMenorDiametro)
        Me.grpDiseno.Controls.Add(Me.chkSimetriaEnCuadradas)
        Me.grpDiseno.Controls.Add(Me.lblCantidadDiametros)
        Me.grpDiseno.Controls.Add(Me.txtCuantiaMaxima)
        Me.grpDiseno.Controls.Add(Me.numCantidadDiametros)
        Me.grpDiseno.Controls.Add(Me.lblCuantiaMaxima)
        Me.grpDiseno.Controls.Add(Me.lblSeparacionMaximaBarras)
        Me.grpDiseno.Controls.Add(Me.txtCuantiaMinima)
        Me.grpDiseno.Controls.Add(Me.txtSeparacionMaxima)
        Me.grpDiseno.Controls.Add(Me.lblCuantiaMinima)
        Me.grpDiseno.Controls.Add(Me.lblLadoMinimo)
        Me.grpDiseno.Controls.Add(Me.txtLadoMinimo)
        Me.grpDiseno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDiseno.ForeColor = System.Drawing.Color.Black
        Me.grpDiseno.Location = New System.Drawing.Point(23, 12)
        Me.grpDiseno.Name = "grpDiseno"
        Me.grpDiseno.Size = New System.Drawing.Size(365, 307)
        Me.grpDiseno.TabIndex = 230
        Me.grpDiseno.TabStop = False
        Me.grpDiseno.Text = "Criterios para el diseño de armaduras"
        '
        'optEsquema2
        '
        Me.optEsquema2.AutoSize = True
        Me.optEsquema2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEsquema2.Location = New System.Drawing.Point(142, 271)
        Me.optEsquema2.Name = "optEsquema2"
        Me.optEsquema2.Size = New System.Drawing.Size(94, 20)
        Me.optEsquema2.TabIndex = 245
        Me.optEsquema2.Text = "Esquema 2"
        Me.optEsquema2.UseVisualStyleBackColor = True
        Me.optEsquema2.Visible = False
        '
        'optEsquema1
        '
        Me.optEsquema1.AutoSize = True
        Me.optEsquema1.Checked = True
        Me.optEsquema1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEsquema1.Location = New System.Drawing.Point(26, 271)
        Me.optEsquema1.Name = "optEsquema1"
        Me.optEsquema1.Size = New System.Drawing.Size(94, 20)
        Me.optEsquema1.TabIndex = 244
        Me.optEsquema1.TabStop = True
        Me.optEsquema1.Text = "Esquema 1"
        Me.optEsquema1.UseVisualStyleBackColor = True
        Me.optEsquema1.Visible = False
        '
        'cboBarrasMinimasColumnasCirculares
        '
        Me.cboBarrasMinimasColumnasCirculares.AutoCompleteCustomSource.AddRange(New String() {"4", "6"})
        Me.cboBarrasMinimasColumnasCirculares.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBarrasMinimasColumnasCirculares.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBarrasMinimasColumnasCirculares.FormattingEnabled = True
        Me.cboBarrasMinimasColumnasCirculares.Items.AddRange(New Object() {"4", "6"})
        Me.cboBarrasMinimasColumnasCirculares.Location = New System.Drawing.Point(275, 104)
        Me.cboBarrasMinimasColumnasCirculares.Name = "cboBarrasMinimasColumnasCirculares"
        Me.cboBarrasMinimasColumnasCirculares.Size = New System.Drawing.Size(41, 24)
        Me.cboBarrasMinimasColumnasCirculares.TabIndex = 2
        '
        'lblBarrasMinimasColumnasCirculares
        '
        Me.lblBarrasMinimasColumnasCirculares.AutoSize = True
        Me.lblBarrasMinimasColumnasCirculares.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBarrasMinimasColumnasCirculares.Location = New System.Drawing.Point(26, 107)
        Me.lblBarrasMinimasColumnasCirculares.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBarrasMinimasColumnasCirculares.Name = "lblBarrasMinimasColumnasCirculares"
        Me.lblBarrasMinimasColumnasCirculares.Size = New System.Drawing.Size(179, 16)
        Me.lblBarrasMinimasColumnasCirculares.TabIndex = 243
        Me.lblBarrasMinimasColumnasCirculares.Text = "Cantidad mínima de barras ="
        '
        'cboMayorDiametro
        '
        Me.cboMayorDiametro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMayorDiametro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMayorDiametro.FormattingEnabled = True
        Me.cboMayorDiametro.Items.AddRange(New Object() {"12", "16", "20", "25", "32", "40"})
        Me.cboMayorDiametro.Location = New System.Drawing.Point(275, 71)
        Me.cboMayorDiametro.Name = "cboMayorDiametro"
        Me.cboMayorDiametro.Size = New System.Drawing.Size(41, 24)
        Me.cboMayorDiametro.TabIndex = 1
        '
        'cboMenorDiametro
        '
        Me.cboMenorDiametro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMenorDiametro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMenorDiametro.FormattingEnabled = True
        Me.cboMenorDiametro.Items.AddRange(New Object() {"12", "16", "20", "25", "32", "40"})
        Me.cboMenorDiametro.Location = New System.Drawing.Point(275, 38)
        Me.cboMenorDiametro.Name = "cboMenorDiametro"
        Me.cboMenorDiametro.Size = New System.Drawing.Size(41, 24)
        Me.cboMenorDiametro.TabIndex = 0
        '
        'lblMayorDiametro
        '
        Me.lblMayorDiametro.AutoSize = True
        Me.lblMayorDiametro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMayorDiametro.Location = New System.Drawing.Point(26, 74)
        Me.lblMayorDiametro.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMayorDiametro.Name = "lblMayorDiametro"
        Me.lblMayorDiametro.Size = New System.Drawing.Size(186, 16)
        Me.lblMayorDiametro.TabIndex = 240
        Me.lblMayorDiametro.Text = "Mayor diámetro a ser usado ="
        '
        'lblMenorDiametro
        '
        Me.lblMenorDiametro.AutoSize = True
        Me.lblMenorDiametro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenorDiametro.Location = New System.Drawing.Point(26, 41)
        Me.lblMenorDiametro.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMenorDiametro.Name = "lblMenorDiametro"
        Me.lblMenorDiametro.Size = New System.Drawing.Size(186, 16)
        Me.lblMenorDiametro.TabIndex = 239
        Me.lblMenorDiametro.Text = "Menor diámetro a ser usado ="
        '
        'grpDimensiones
        '
        Me.grpDimensiones.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.grpDimensiones.Controls.Add(Me.lblRec)
        Me.grpDimensiones.Controls.Add(Me.lblDx)
        Me.grpDimensiones.Controls.Add(Me.txtD)
        Me.grpDimensiones.Controls.Add(Me.lblDy)
        Me.grpDimensiones.Controls.Add(Me.lblD)
        Me.grpDimensiones.Controls.Add(Me.txtDx)
        Me.grpDimensiones.Controls.Add(Me.txtRec)
        Me.grpDimensiones.Controls.Add(Me.txtDy)
        Me.grpDimensiones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDimensiones.Location = New System.Drawing.Point(23, 335)
        Me.grpDimensiones.Name = "grpDimensiones"
        Me.grpDimensiones.Size = New System.Drawing.Size(365, 127)
        Me.grpDimensiones.TabIndex = 231
        Me.grpDimensiones.TabStop = False
        Me.grpDimensiones.Text = "Dimensiones de la sección a evaluar"
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.DarkGray
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Location = New System.Drawing.Point(539, 561)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(88, 30)
        Me.btnCancelar.TabIndex = 17
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'lblArmadEsquina
        '
        Me.lblArmadEsquina.AutoSize = True
        Me.lblArmadEsquina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmadEsquina.ForeColor = System.Drawing.Color.Blue
        Me.lblArmadEsquina.Location = New System.Drawing.Point(448, 371)
        Me.lblArmadEsquina.Name = "lblArmadEsquina"
        Me.lblArmadEsquina.Size = New System.Drawing.Size(57, 16)
        Me.lblArmadEsquina.TabIndex = 233
        Me.lblArmadEsquina.Text = "Esquina"
        Me.lblArmadEsquina.Visible = False
        '
        'lblArmadLadoX
        '
        Me.lblArmadLadoX.AutoSize = True
        Me.lblArmadLadoX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmadLadoX.ForeColor = System.Drawing.Color.Blue
        Me.lblArmadLadoX.Location = New System.Drawing.Point(448, 389)
        Me.lblArmadLadoX.Name = "lblArmadLadoX"
        Me.lblArmadLadoX.Size = New System.Drawing.Size(50, 16)
        Me.lblArmadLadoX.TabIndex = 234
        Me.lblArmadLadoX.Text = "Lado X"
        Me.lblArmadLadoX.Visible = False
        '
        'lblArmadLadoY
        '
        Me.lblArmadLadoY.AutoSize = True
        Me.lblArmadLadoY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmadLadoY.ForeColor = System.Drawing.Color.Blue
        Me.lblArmadLadoY.Location = New System.Drawing.Point(448, 407)
        Me.lblArmadLadoY.Name = "lblArmadLadoY"
        Me.lblArmadLadoY.Size = New System.Drawing.Size(51, 16)
        Me.lblArmadLadoY.TabIndex = 235
        Me.lblArmadLadoY.Text = "Lado Y"
        Me.lblArmadLadoY.Visible = False
        '
        'lblEstribos
        '
        Me.lblEstribos.AutoSize = True
        Me.lblEstribos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstribos.ForeColor = System.Drawing.Color.Blue
        Me.lblEstribos.Location = New System.Drawing.Point(448, 425)
        Me.lblEstribos.Name = "lblEstribos"
        Me.lblEstribos.Size = New System.Drawing.Size(57, 16)
        Me.lblEstribos.TabIndex = 236
        Me.lblEstribos.Text = "Estribos"
        Me.lblEstribos.Visible = False
        '
        'lblIgx
        '
        Me.lblIgx.AutoSize = True
        Me.lblIgx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIgx.ForeColor = System.Drawing.Color.Blue
        Me.lblIgx.Location = New System.Drawing.Point(448, 515)
        Me.lblIgx.Name = "lblIgx"
        Me.lblIgx.Size = New System.Drawing.Size(28, 16)
        Me.lblIgx.TabIndex = 237
        Me.lblIgx.Text = "Igx "
        Me.lblIgx.Visible = False
        '
        'lblIgy
        '
        Me.lblIgy.AutoSize = True
        Me.lblIgy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIgy.ForeColor = System.Drawing.Color.Blue
        Me.lblIgy.Location = New System.Drawing.Point(601, 515)
        Me.lblIgy.Name = "lblIgy"
        Me.lblIgy.Size = New System.Drawing.Size(26, 16)
        Me.lblIgy.TabIndex = 238
        Me.lblIgy.Text = "Igy"
        Me.lblIgy.Visible = False
        '
        'lblIgxBarras
        '
        Me.lblIgxBarras.AutoSize = True
        Me.lblIgxBarras.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIgxBarras.ForeColor = System.Drawing.Color.Blue
        Me.lblIgxBarras.Location = New System.Drawing.Point(448, 533)
        Me.lblIgxBarras.Name = "lblIgxBarras"
        Me.lblIgxBarras.Size = New System.Drawing.Size(78, 16)
        Me.lblIgxBarras.TabIndex = 239
        Me.lblIgxBarras.Text = "Ix de barras"
        Me.lblIgxBarras.Visible = False
        '
        'lblIgyBarras
        '
        Me.lblIgyBarras.AutoSize = True
        Me.lblIgyBarras.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIgyBarras.ForeColor = System.Drawing.Color.Blue
        Me.lblIgyBarras.Location = New System.Drawing.Point(601, 533)
        Me.lblIgyBarras.Name = "lblIgyBarras"
        Me.lblIgyBarras.Size = New System.Drawing.Size(78, 16)
        Me.lblIgyBarras.TabIndex = 240
        Me.lblIgyBarras.Text = "Ix de barras"
        Me.lblIgyBarras.Visible = False
        '
        'lblRecMec
        '
        Me.lblRecMec.AutoSize = True
        Me.lblRecMec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecMec.ForeColor = System.Drawing.Color.Blue
        Me.lblRecMec.Location = New System.Drawing.Point(448, 443)
        Me.lblRecMec.Name = "lblRecMec"
        Me.lblRecMec.Size = New System.Drawing.Size(157, 16)
        Me.lblRecMec.TabIndex = 241
        Me.lblRecMec.Text = "Recubrimiento mecánico"
        Me.lblRecMec.Visible = False
        '
        'lblAreaSeccion
        '
        Me.lblAreaSeccion.AutoSize = True
        Me.lblAreaSeccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAreaSeccion.ForeColor = System.Drawing.Color.Blue
        Me.lblAreaSeccion.Location = New System.Drawing.Point(448, 479)
        Me.lblAreaSeccion.Name = "lblAreaSeccion"
        Me.lblAreaSeccion.Size = New System.Drawing.Size(89, 16)
        Me.lblAreaSeccion.TabIndex = 242
        Me.lblAreaSeccion.Text = "Area Seccion"
        Me.lblAreaSeccion.Visible = False
        '
        'lblInstrucciones
        '
        Me.lblInstrucciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstrucciones.Location = New System.Drawing.Point(26, 476)
        Me.lblInstrucciones.Name = "lblInstrucciones"
        Me.lblInstrucciones.Size = New System.Drawing.Size(268, 73)
        Me.lblInstrucciones.TabIndex = 243
        Me.lblInstrucciones.Text = "Se deben definir los criterios que servirán para generar las secciones que serán " & _
    "usadas en el dimensionamiento. Oprima el botón Generar y revise los resultados."
        '
        'lblCalculando
        '
        Me.lblCalculando.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCalculando.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalculando.Location = New System.Drawing.Point(234, 252)
        Me.lblCalculando.Name = "lblCalculando"
        Me.lblCalculando.Size = New System.Drawing.Size(293, 92)
        Me.lblCalculando.TabIndex = 244
        Me.lblCalculando.Text = "Generando..."
        Me.lblCalculando.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCalculando.Visible = False
        '
        'frmBibliotecaColumnas
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(760, 597)
        Me.Controls.Add(Me.lblCalculando)
        Me.Controls.Add(Me.lblInstrucciones)
        Me.Controls.Add(Me.lblAreaSeccion)
        Me.Controls.Add(Me.lblRecMec)
        Me.Controls.Add(Me.lblIgyBarras)
        Me.Controls.Add(Me.lblIgxBarras)
        Me.Controls.Add(Me.lblIgy)
        Me.Controls.Add(Me.lblIgx)
        Me.Controls.Add(Me.lblEstribos)
        Me.Controls.Add(Me.lblArmadLadoY)
        Me.Controls.Add(Me.lblArmadLadoX)
        Me.Controls.Add(Me.lblArmadEsquina)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.grpDimensiones)
        Me.Controls.Add(Me.grpDiseno)
        Me.Controls.Add(Me.btnArmadoUltimo)
        Me.Controls.Add(Me.btnGenerarSecciones)
        Me.Controls.Add(Me.btnArmadoSiguiente)
        Me.Controls.Add(Me.lblCuantiaColumna)
        Me.Controls.Add(Me.btnArmadoPrimero)
        Me.Controls.Add(Me.lblAreaArmaduras)
        Me.Controls.Add(Me.lblNroArmado)
        Me.Controls.Add(Me.btnArmadoAnterior)
        Me.Controls.Add(Me.picArmados)
        Me.Controls.Add(Me.btnAceptar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBibliotecaColumnas"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Diseño de armaduras de columnas"
        CType(Me.picArmados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCantidadDiametros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDiseno.ResumeLayout(False)
        Me.grpDiseno.PerformLayout()
        Me.grpDimensiones.ResumeLayout(False)
        Me.grpDimensiones.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents picArmados As System.Windows.Forms.PictureBox
    Friend WithEvents lblCuantiaColumna As System.Windows.Forms.Label
    Friend WithEvents btnArmadoPrimero As System.Windows.Forms.Button
    Friend WithEvents lblAreaArmaduras As System.Windows.Forms.Label
    Friend WithEvents lblNroArmado As System.Windows.Forms.Label
    Friend WithEvents btnArmadoAnterior As System.Windows.Forms.Button
    Friend WithEvents btnArmadoSiguiente As System.Windows.Forms.Button
    Friend WithEvents btnGenerarSecciones As System.Windows.Forms.Button
    Friend WithEvents btnArmadoUltimo As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtD As System.Windows.Forms.TextBox
    Friend WithEvents lblD As System.Windows.Forms.Label
    Friend WithEvents lblDx As System.Windows.Forms.Label
    Friend WithEvents txtDx As System.Windows.Forms.TextBox
    Friend WithEvents lblDy As System.Windows.Forms.Label
    Friend WithEvents txtDy As System.Windows.Forms.TextBox
    Friend WithEvents lblRec As System.Windows.Forms.Label
    Friend WithEvents txtRec As System.Windows.Forms.TextBox
    Friend WithEvents lblCantidadDiametros As System.Windows.Forms.Label
    Friend WithEvents numCantidadDiametros As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSeparacionMaxima As System.Windows.Forms.TextBox
    Friend WithEvents lblSeparacionMaximaBarras As System.Windows.Forms.Label
    Friend WithEvents txtLadoMinimo As System.Windows.Forms.TextBox
    Friend WithEvents lblLadoMinimo As System.Windows.Forms.Label
    Friend WithEvents txtCuantiaMaxima As System.Windows.Forms.TextBox
    Friend WithEvents lblCuantiaMaxima As System.Windows.Forms.Label
    Friend WithEvents txtCuantiaMinima As System.Windows.Forms.TextBox
    Friend WithEvents lblCuantiaMinima As System.Windows.Forms.Label
    Friend WithEvents chkSimetriaEnCuadradas As System.Windows.Forms.CheckBox
    Friend WithEvents grpDiseno As System.Windows.Forms.GroupBox
    Friend WithEvents grpDimensiones As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents lblArmadEsquina As System.Windows.Forms.Label
    Friend WithEvents lblArmadLadoX As System.Windows.Forms.Label
    Friend WithEvents lblArmadLadoY As System.Windows.Forms.Label
    Friend WithEvents lblEstribos As System.Windows.Forms.Label
    Friend WithEvents lblIgx As System.Windows.Forms.Label
    Friend WithEvents lblIgy As System.Windows.Forms.Label
    Friend WithEvents lblIgxBarras As System.Windows.Forms.Label
    Friend WithEvents lblIgyBarras As System.Windows.Forms.Label
    Friend WithEvents lblRecMec As System.Windows.Forms.Label
    Friend WithEvents lblAreaSeccion As System.Windows.Forms.Label
    Friend WithEvents lblMayorDiametro As System.Windows.Forms.Label
    Friend WithEvents lblMenorDiametro As System.Windows.Forms.Label
    Friend WithEvents cboMayorDiametro As System.Windows.Forms.ComboBox
    Friend WithEvents cboMenorDiametro As System.Windows.Forms.ComboBox
    Friend WithEvents lblInstrucciones As System.Windows.Forms.Label
    Friend WithEvents cboBarrasMinimasColumnasCirculares As System.Windows.Forms.ComboBox
    Friend WithEvents lblBarrasMinimasColumnasCirculares As System.Windows.Forms.Label
    Friend WithEvents optEsquema2 As System.Windows.Forms.RadioButton
    Friend WithEvents optEsquema1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblCalculando As System.Windows.Forms.Label
End Class
