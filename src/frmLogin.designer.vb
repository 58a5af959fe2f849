<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnCancelar1 = New System.Windows.Forms.Button()
        Me.lblCrearUsuario = New System.Windows.Forms.LinkLabel()
        Me.gbIniciarSesion = New System.Windows.Forms.GroupBox()
        Me.txtRepetirPassword = New System.Windows.Forms.TextBox()
        Me.txtCelular = New System.Windows.Forms.TextBox()
        Me.txtTelefonoOficina = New System.Windows.Forms.TextBox()
        Me.txtEmpresaEstudio = New System.Windows.Forms.TextBox()
        Me.txtRepetirEmail = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtApellido = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblCelular = New System.Windows.Forms.Label()
        Me.lblTelefonoOficina = New System.Windows.Forms.Label()
        Me.lblRepetirPassword = New System.Windows.Forms.Label()
        Me.lblRepetirEmail = New System.Windows.Forms.Label()
        Me.lblEmpresaEstudio = New System.Windows.Forms.Label()
        Me.lblApellido = New System.Windows.Forms.Label()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.pnlMensaje = New System.Windows.Forms.Panel()
        Me.lblMensaje = New System.Windows.Forms.Label()
        Me.btnCancelar2 = New System.Windows.Forms.Button()
        Me.lblRecuperarDatos = New System.Windows.Forms.LinkLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbIniciarSesion.SuspendLayout()
        Me.pnlMensaje.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(180, 381)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 10
        Me.btnAceptar.Text = "Login"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnCancelar1
        '
        Me.btnCancelar1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar1.Location = New System.Drawing.Point(261, 381)
        Me.btnCancelar1.Name = "btnCancelar1"
        Me.btnCancelar1.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar1.TabIndex = 11
        Me.btnCancelar1.Text = "Cancelar"
        Me.btnCancelar1.UseVisualStyleBackColor = True
        '
        'lblCrearUsuario
        '
        Me.lblCrearUsuario.AutoSize = True
        Me.lblCrearUsuario.Location = New System.Drawing.Point(267, 413)
        Me.lblCrearUsuario.Name = "lblCrearUsuario"
        Me.lblCrearUsuario.Size = New System.Drawing.Size(69, 13)
        Me.lblCrearUsuario.TabIndex = 12
        Me.lblCrearUsuario.TabStop = True
        Me.lblCrearUsuario.Text = "Crear usuario"
        '
        'gbIniciarSesion
        '
        Me.gbIniciarSesion.Controls.Add(Me.txtRepetirPassword)
        Me.gbIniciarSesion.Controls.Add(Me.txtCelular)
        Me.gbIniciarSesion.Controls.Add(Me.txtTelefonoOficina)
        Me.gbIniciarSesion.Controls.Add(Me.txtEmpresaEstudio)
        Me.gbIniciarSesion.Controls.Add(Me.txtRepetirEmail)
        Me.gbIniciarSesion.Controls.Add(Me.txtEmail)
        Me.gbIniciarSesion.Controls.Add(Me.txtApellido)
        Me.gbIniciarSesion.Controls.Add(Me.txtNombre)
        Me.gbIniciarSesion.Controls.Add(Me.lblEmail)
        Me.gbIniciarSesion.Controls.Add(Me.lblCelular)
        Me.gbIniciarSesion.Controls.Add(Me.lblTelefonoOficina)
        Me.gbIniciarSesion.Controls.Add(Me.lblRepetirPassword)
        Me.gbIniciarSesion.Controls.Add(Me.lblRepetirEmail)
        Me.gbIniciarSesion.Controls.Add(Me.lblEmpresaEstudio)
        Me.gbIniciarSesion.Controls.Add(Me.lblApellido)
        Me.gbIniciarSesion.Controls.Add(Me.lblNombre)
        Me.gbIniciarSesion.Controls.Add(Me.lblUsername)
        Me.gbIniciarSesion.Controls.Add(Me.lblPassword)
        Me.gbIniciarSesion.Controls.Add(Me.txtUsername)
        Me.gbIniciarSesion.Controls.Add(Me.txtPassword)
        Me.gbIniciarSesion.Location = New System.Drawing.Point(12, 14)
        Me.gbIniciarSesion.Name = "gbIniciarSesion"
        Me.gbIniciarSesion.Size = New System.Drawing.Size(323, 361)
        Me.gbIniciarSesion.TabIndex = 27
        Me.gbIniciarSesion.TabStop = False
        Me.gbIniciarSesion.Text = "Iniciar sesión"
        '
        'txtRepetirPassword
        '
        Me.txtRepetirPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRepetirPassword.Location = New System.Drawing.Point(152, 89)
        Me.txtRepetirPassword.Name = "txtRepetirPassword"
        Me.txtRepetirPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRepetirPassword.Size = New System.Drawing.Size(150, 20)
        Me.txtRepetirPassword.TabIndex = 2
        '
        'txtCelular
        '
        Me.txtCelular.Location = New System.Drawing.Point(152, 322)
        Me.txtCelular.Name = "txtCelular"
        Me.txtCelular.Size = New System.Drawing.Size(150, 20)
        Me.txtCelular.TabIndex = 9
        '
        'txtTelefonoOficina
        '
        Me.txtTelefonoOficina.Location = New System.Drawing.Point(152, 289)
        Me.txtTelefonoOficina.Name = "txtTelefonoOficina"
        Me.txtTelefonoOficina.Size = New System.Drawing.Size(150, 20)
        Me.txtTelefonoOficina.TabIndex = 8
        '
        'txtEmpresaEstudio
        '
        Me.txtEmpresaEstudio.Location = New System.Drawing.Point(152, 256)
        Me.txtEmpresaEstudio.Name = "txtEmpresaEstudio"
        Me.txtEmpresaEstudio.Size = New System.Drawing.Size(150, 20)
        Me.txtEmpresaEstudio.TabIndex = 7
        '
        'txtRepetirEmail
        '
        Me.txtRepetirEmail.Location = New System.Drawing.Point(152, 223)
        Me.txtRepetirEmail.Name = "txtRepetirEmail"
        Me.txtRepetirEmail.Size = New System.Drawing.Size(150, 20)
        Me.txtRepetirEmail.TabIndex = 6
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(152, 190)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(150, 20)
        Me.txtEmail.TabIndex = 5
        '
        'txtApellido
        '
        Me.txtApellido.Location = New System.Drawing.Point(152, 157)
        Me.txtApellido.Name = "txtApellido"
        Me.txtApellido.Size = New System.Drawing.Size(150, 20)
        Me.txtApellido.TabIndex = 4
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(152, 122)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(150, 20)
        Me.txtNombre.TabIndex = 3
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(16, 193)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(35, 13)
        Me.lblEmail.TabIndex = 21
        Me.lblEmail.Text = "Email:"
        '
        'lblCelular
        '
        Me.lblCelular.AutoSize = True
        Me.lblCelular.Location = New System.Drawing.Point(16, 325)
        Me.lblCelular.Name = "lblCelular"
        Me.lblCelular.Size = New System.Drawing.Size(86, 13)
        Me.lblCelular.TabIndex = 25
        Me.lblCelular.Text = "Teléfono celular:"
        '
        'lblTelefonoOficina
        '
        Me.lblTelefonoOficina.AutoSize = True
        Me.lblTelefonoOficina.Location = New System.Drawing.Point(16, 292)
        Me.lblTelefonoOficina.Name = "lblTelefonoOficina"
        Me.lblTelefonoOficina.Size = New System.Drawing.Size(86, 13)
        Me.lblTelefonoOficina.TabIndex = 24
        Me.lblTelefonoOficina.Text = "Teléfono oficina:"
        '
        'lblRepetirPassword
        '
        Me.lblRepetirPassword.AutoSize = True
        Me.lblRepetirPassword.Location = New System.Drawing.Point(16, 92)
        Me.lblRepetirPassword.Name = "lblRepetirPassword"
        Me.lblRepetirPassword.Size = New System.Drawing.Size(97, 13)
        Me.lblRepetirPassword.TabIndex = 17
        Me.lblRepetirPassword.Text = "Repetir contraseña"
        '
        'lblRepetirEmail
        '
        Me.lblRepetirEmail.AutoSize = True
        Me.lblRepetirEmail.Location = New System.Drawing.Point(16, 226)
        Me.lblRepetirEmail.Name = "lblRepetirEmail"
        Me.lblRepetirEmail.Size = New System.Drawing.Size(71, 13)
        Me.lblRepetirEmail.TabIndex = 22
        Me.lblRepetirEmail.Text = "Repetir email:"
        '
        'lblEmpresaEstudio
        '
        Me.lblEmpresaEstudio.AutoSize = True
        Me.lblEmpresaEstudio.Location = New System.Drawing.Point(16, 259)
        Me.lblEmpresaEstudio.Name = "lblEmpresaEstudio"
        Me.lblEmpresaEstudio.Size = New System.Drawing.Size(97, 13)
        Me.lblEmpresaEstudio.TabIndex = 23
        Me.lblEmpresaEstudio.Text = "Empresa / Estudio:"
        '
        'lblApellido
        '
        Me.lblApellido.AutoSize = True
        Me.lblApellido.Location = New System.Drawing.Point(16, 160)
        Me.lblApellido.Name = "lblApellido"
        Me.lblApellido.Size = New System.Drawing.Size(47, 13)
        Me.lblApellido.TabIndex = 20
        Me.lblApellido.Text = "Apellido:"
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.Location = New System.Drawing.Point(16, 125)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(47, 13)
        Me.lblNombre.TabIndex = 18
        Me.lblNombre.Text = "Nombre:"
        '
        'lblUsername
        '
        Me.lblUsername.AutoSize = True
        Me.lblUsername.Location = New System.Drawing.Point(16, 26)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(99, 13)
        Me.lblUsername.TabIndex = 15
        Me.lblUsername.Text = "Nombre de usuario:"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(16, 59)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(64, 13)
        Me.lblPassword.TabIndex = 16
        Me.lblPassword.Text = "Contraseña:"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(152, 23)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(150, 20)
        Me.txtUsername.TabIndex = 0
        '
        'txtPassword
        '
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.Location = New System.Drawing.Point(152, 56)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(150, 20)
        Me.txtPassword.TabIndex = 1
        '
        'pnlMensaje
        '
        Me.pnlMensaje.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnlMensaje.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMensaje.Controls.Add(Me.lblMensaje)
        Me.pnlMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.pnlMensaje.Location = New System.Drawing.Point(94, 479)
        Me.pnlMensaje.Name = "pnlMensaje"
        Me.pnlMensaje.Size = New System.Drawing.Size(161, 116)
        Me.pnlMensaje.TabIndex = 26
        Me.pnlMensaje.Visible = False
        '
        'lblMensaje
        '
        Me.lblMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensaje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMensaje.Location = New System.Drawing.Point(3, 51)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(155, 15)
        Me.lblMensaje.TabIndex = 0
        Me.lblMensaje.Text = "Mensaje"
        Me.lblMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancelar2
        '
        Me.btnCancelar2.Location = New System.Drawing.Point(261, 381)
        Me.btnCancelar2.Name = "btnCancelar2"
        Me.btnCancelar2.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar2.TabIndex = 13
        Me.btnCancelar2.Text = "Cancelar"
        Me.btnCancelar2.UseVisualStyleBackColor = True
        '
        'lblRecuperarDatos
        '
        Me.lblRecuperarDatos.AutoSize = True
        Me.lblRecuperarDatos.Location = New System.Drawing.Point(177, 435)
        Me.lblRecuperarDatos.Name = "lblRecuperarDatos"
        Me.lblRecuperarDatos.Size = New System.Drawing.Size(158, 13)
        Me.lblRecuperarDatos.TabIndex = 13
        Me.lblRecuperarDatos.TabStop = True
        Me.lblRecuperarDatos.Text = "Recuperar usuario y contraseña"
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 50000
        Me.ToolTip.ForeColor = System.Drawing.Color.Red
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 100
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancelar1
        Me.ClientSize = New System.Drawing.Size(347, 457)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblRecuperarDatos)
        Me.Controls.Add(Me.gbIniciarSesion)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lblCrearUsuario)
        Me.Controls.Add(Me.btnCancelar1)
        Me.Controls.Add(Me.pnlMensaje)
        Me.Controls.Add(Me.btnCancelar2)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Login"
        Me.gbIniciarSesion.ResumeLayout(False)
        Me.gbIniciarSesion.PerformLayout()
        Me.pnlMensaje.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar1 As System.Windows.Forms.Button
    Friend WithEvents lblCrearUsuario As System.Windows.Forms.LinkLabel
    Friend WithEvents gbIniciarSesion As System.Windows.Forms.GroupBox
    Friend WithEvents pnlMensaje As System.Windows.Forms.Panel
    Friend WithEvents lblMensaje As System.Windows.Forms.Label
    Friend WithEvents txtRepetirPassword As TextBox
    Friend WithEvents txtCelular As TextBox
    Friend WithEvents txtTelefonoOficina As TextBox
    Friend WithEvents txtEmpresaEstudio As TextBox
    Friend WithEvents txtRepetirEmail As TextBox
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents txtApellido As TextBox
    Friend WithEvents txtNombre As TextBox
    Friend WithEvents lblEmail As Label
    Friend WithEvents lblCelular As Label
    Friend WithEvents lblTelefonoOficina As Label
    Friend WithEvents lblRepetirPassword As Label
    Friend WithEvents lblRepetirEmail As Label
    Friend WithEvents lblEmpresaEstudio As Label
    Friend WithEvents lblApellido As Label
    Friend WithEvents lblNombre As Label
    Friend WithEvents lblUsername As Label
    Friend WithEvents lblPassword As Label
    Friend WithEvents txtUsername As TextBox
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents btnCancelar2 As Button
    Friend WithEvents lblRecuperarDatos As LinkLabel
    Friend WithEvents ToolTip As ToolTip
End Class
