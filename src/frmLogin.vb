Option Compare Text

Imports System.ServiceModel
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Management

''' <summary>
''' A Windows Forms dialog that signs a user in against a remote web service, registers a new user,
''' or resets a password through an emailed verification code. The form switches between a "Login"
''' and a "CrearUsuario" layout, kept in msLogueo and applied by MostrarOcultarControles. On accept,
''' DatosOK validates the input locally. DatosCliente then fills the shared mcDatosCliente request
''' with machine data, the trimmed username and an MD5 hex digest of the password, and
''' mCaltaNiaClient.Calcular sends it; the reply fields on that same object decide the message
''' shown. A successful login stores the returned Habilitaciones, sets Main.gbLoginOK and closes the
''' form, while failed attempts are counted against a limit supplied by the service.
''' </summary>
Public Class frmLogin

#Region "Constantes"
    ''' <summary>
    ''' Pixel gaps used by MostrarOcultarControles: BORDES is the space between the form edge and
    ''' the controls, INTERIOR the space between neighbouring controls.
    ''' </summary>
    Private Const SEP_VERTICAL_BORDES = 12
    Private Const SEP_HORIZONTAL_BORDES = 12
    Private Const SEP_VERTICAL_INTERIOR = 6
    Private Const SEP_HORIZONTAL_INTERIOR = 6
#End Region

#Region "Variables"
    ''' <summary>
    ''' Built once per form from the binding and endpoint held in Main; every service call in the
    ''' form goes through this client's Calcular.
    ''' </summary>
    Private mCaltaNiaClient As New PelneNia.CaltaNiawsClient(Main.gBinding, Main.gEndpointAdress)
    ''' <summary>
    ''' One request object is shared by all calls. Calcular reads the fields set on it, and the
    ''' reply (Mensaje, EstiloMensaje, Habilitaciones, Username, the attempt limit) is read back
    ''' from the same object. Fields not overwritten keep their values from earlier calls.
    ''' </summary>
    Private mcDatosCliente As PelneNia.DatosCliente = New PelneNia.DatosCliente
    Private miModulo As Integer
    ''' <summary>
    ''' Current mode, either "Login" or "CrearUsuario". It selects the layout, the branch taken in
    ''' btnAceptar_Click and the extra checks in DatosOK. Option Compare Text makes these string
    ''' comparisons case-insensitive.
    ''' </summary>
    Private msLogueo As String
    Private mbVerificado As Boolean
    ''' <summary>
    ''' Failed accept attempts since the form opened, compared with the service's
    ''' NumeroIntentosFallidos.
    ''' </summary>
    Private miLoginTrials As Integer
    ''' <summary>
    ''' Machine identity sent with every login request. DatosOK may strip blocked words out of these
    ''' three fields before they are sent, and the changes stay for later attempts.
    ''' </summary>
    Private msComputerName As String = System.Windows.Forms.SystemInformation.ComputerName
    Private msComputerUsername As String = System.Windows.Forms.SystemInformation.UserName
    ''' <summary>
    ''' Evaluated when the form is constructed; GetHDSerialNumber returns the fixed text "Disco
    ''' inválido" if the WMI query fails.
    ''' </summary>
    Private msHDSerialNumber As String = GetHDSerialNumber("C")
    Private msPrimerNombre, msSegundoNombre, msApellido, msEmail, msNombreEstudio As String
    Private msTelefonoOficina, msCelular As String
    ''' <summary>
    ''' Stays "" until a successful login copies the service's Habilitaciones into it.
    ''' </summary>
    Private msHabilitaciones As String = ""
#End Region

#Region "Propiedades"
    Public WriteOnly Property Modulo() As Integer
        Set(ByVal value As Integer)
            Me.miModulo = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the Habilitaciones string from the last successful login, or "" if there was none.
    ''' </summary>
    Public ReadOnly Property Habilitaciones() As String
        Get
            Return Me.msHabilitaciones
        End Get
    End Property
#End Region

#Region "Eventos"
    ''' <summary>
    ''' MostrarOcultarControles also resizes the form and empties the username and password boxes.
    ''' </summary>
    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Inicio la primera vez con login
        msLogueo = "Login"

        'Muestro o oculto los controles necesarios
        MostrarOcultarControles(msLogueo)

        'Asigno los tooltips
        ToolTipLoad()
    End Sub

    ''' <summary>
    ''' Validates the input, builds the request and calls the service. In Login mode a True reply
    ''' ends the dialog. In CrearUsuario mode a True reply asks for the emailed code, makes a second
    ''' call and, on success, returns to Login mode. Every exit from the Try runs the Finally, which
    ''' hides the wait panel and shows one message box with whatever text, style and title the taken
    ''' branch set.
    ''' </summary>
    Private Sub btnAceptar_Click(sender As System.Object, e As System.EventArgs) Handles btnAceptar.Click
        Dim sMensaje As String
        ' The style is kept as a String holding the numeric MsgBoxStyle value, the same shape as
        ' EstiloMensaje from the service, and is converted back when passed to MsgBox.
        Dim sEstiloMensaje As String
        Dim sTituloMensaje As String
        Dim sCodigoVerificacion As String
        ' Set to True only when the service accepted the request (a login, or a verified
        ' creation); otherwise it stays False so the attempt counter grows.
        Dim bLogin As Boolean

        'Muestro mensaje
        MensajeMuestra("Validando usuario...")

        'Verificación de datos
        If Not DatosOK() Then
            'Oculto mensaje
            MensajeOculta()
            ' DatosOK has already shown its own message and focused the field. Leaving before the
            ' Try means the Finally does not run, so no second message box appears.
            Exit Sub
        End If

        Try
            'Cargo datos del cliente
            If Not DatosCliente(mcDatosCliente) Then
                ' The Exit Sub below still passes through the Finally, which displays this
                ' message.
                sMensaje = "No se pudo cargar los datos de usuario correctamente, por favor intente nuevamente o comuníquese con el Área de Soporte (soporte@software.example)."
                sEstiloMensaje = MsgBoxStyle.Critical
                sTituloMensaje = "Error en carga de datos"
                'Oculto mensaje
                MensajeOculta()
                Exit Sub
            End If
            ' One operation name covers both login and creation; Logueo tells the service which
            ' one is meant. Clearing CodigoVerificacion keeps a code from an earlier call from
            ' being sent again.
            mcDatosCliente.TipoDeCalculo = "LoginCrearUsuario"
            mcDatosCliente.Logueo = msLogueo
            mcDatosCliente.CodigoVerificacion = ""

            ' Registration fields are copied, trimmed, only in create mode; in login mode they
            ' keep whatever the shared object held before.
            If msLogueo = "CrearUsuario" Then
                mcDatosCliente.Nombre = Trim(Me.txtNombre.Text)
                mcDatosCliente.Apellido = Trim(Me.txtApellido.Text)
                mcDatosCliente.Email = Trim(Me.txtEmail.Text)
                mcDatosCliente.EmpresaEstudio = Trim(Me.txtEmpresaEstudio.Text)
                mcDatosCliente.TelefonoOficina = Trim(Me.txtTelefonoOficina.Text)
                mcDatosCliente.Celular = Trim(Me.txtCelular.Text)
                mcDatosCliente.Pais = ""
            End If

            ' The Boolean returned by Calcular picks the branch, and the reply text is read from
            ' mcDatosCliente in either case.
            If Me.mCaltaNiaClient.Calcular(Me.mcDatosCliente, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) Then
                'Si el cliente se logueó bien, le muestro los datos 
                If msLogueo = "Login" Then
                    ' The service writes the success text; the form only passes it on.
                    sMensaje = mcDatosCliente.Mensaje
                    sEstiloMensaje = mcDatosCliente.EstiloMensaje
                    sTituloMensaje = mcDatosCliente.TituloMensaje
                    Me.msHabilitaciones = mcDatosCliente.Habilitaciones
                    'Oculto mensaje
                    MensajeOculta()
                    ' The handler keeps running after Close, so bLogin is still set and the
                    ' Finally shows the service's message once the form has closed.
                    Main.gbLoginOK = True
                    Me.Close()
                    bLogin = True
                ElseIf msLogueo = "CrearUsuario" Then
                    'Solicito el código de verificación
                    sCodigoVerificacion = Trim(InputBox("Ingrese el código de verificación que se le ha enviado por mail", "Verificación de identidad"))
                    ' An empty or cancelled InputBox gives "", which is treated as a cancel.
                    ' bLogin stays False, so this counts as a failed attempt.
                    If sCodigoVerificacion <> "" Then
                        mcDatosCliente.CodigoVerificacion = sCodigoVerificacion
                        ' The second call sends the same request with the code added; Logueo is
                        ' still "CrearUsuario".
                        If Me.mCaltaNiaClient.Calcular(Me.mcDatosCliente, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) Then
                            ' Going back to Login mode clears the username and password, so the
                            ' new user has to sign in explicitly.
                            msLogueo = "Login"
                            'Muestro o oculto los controles necesarios
                            MostrarOcultarControles(msLogueo)
                            sMensaje = mcDatosCliente.Mensaje
                            sEstiloMensaje = mcDatosCliente.EstiloMensaje
                            sTituloMensaje = mcDatosCliente.TituloMensaje
                            bLogin = True
                        Else
                            'Si el cliente no se logueó bien
                            sMensaje = "El código de verificación ingresado es incorrecto, la operación no se ha completado."
                            sEstiloMensaje = MsgBoxStyle.Critical
                            sTituloMensaje = "Atención"
                        End If
                    Else
                        sMensaje = "No se ha ingresado el código de verificación, la operación se ha cancelado."
                        sEstiloMensaje = MsgBoxStyle.Information
                        sTituloMensaje = "Atención"
                    End If
                End If
            Else
                'Si el cliente no se logueó bien
                sMensaje = mcDatosCliente.Mensaje
                sEstiloMensaje = mcDatosCliente.EstiloMensaje
                sTituloMensaje = mcDatosCliente.TituloMensaje
            End If

            'Agrego cantidad de veces que se intentó loguear y chequeo número de intentos fallidos
            If Not bLogin Then
                ' Example: with NumeroIntentosFallidos = 3, the third failed accept shows the
                ' service's lockout message and closes the form. The counter is never reset while
                ' the form lives. Exceptions jump past this block, so connection errors do not
                ' count as attempts.
                miLoginTrials += 1
                If miLoginTrials >= mcDatosCliente.NumeroIntentosFallidos Then
                    MsgBox(mcDatosCliente.MensajeIntentosFallidos, CInt(mcDatosCliente.EstiloMensajeIntentosFallidos), mcDatosCliente.TituloMensajeIntentosFallidos)
                    Me.Close()
                End If
            End If
        Catch ex As EndpointNotFoundException
            ' Each catch only fills in the message fields, and the Finally displays them. The
            ' order matters: EndpointNotFoundException and FaultException derive from
            ' CommunicationException, so they must come before it, with Exception last.
            sMensaje = "No se pudo conectar con el servidor, por favor intente nuevamente o comuníquese con el Área de Soporte (soporte@software.example)" & vbCrLf & vbCrLf & "Mensaje de error:" & ex.Message
            sEstiloMensaje = MsgBoxStyle.Critical
            sTituloMensaje = "Error de conexión"
        Catch ex As TimeoutException
            sMensaje = "No se recibió ninguna respuesta por parte del servidor, por favor intente nuevamente o comuníquese con el Área de Soporte (soporte@software.example)." & vbCrLf & vbCrLf & "Mensaje de error:" & ex.Message
            sEstiloMensaje = MsgBoxStyle.Critical
            sTituloMensaje = "Timeout"
        Catch ex As FaultException
            sMensaje = "Hubo un error al ingresar los datos en nuestra base de datos o la versión que usted tiene se encuentra desactualizada, por favor intente nuevamente o comuníquese con el Área de Soporte (soporte@software.example)" & vbCrLf & vbCrLf & "Mensaje de error: " & ex.Message
            sEstiloMensaje = MsgBoxStyle.Critical
            sTituloMensaje = "Error en la base de datos"
        Catch ex As CommunicationException
            sMensaje = "El servidor se ha apagado repentinamente, por favor intente nuevamente o comuníquese con el Área de Soporte (soporte@software.example)" & vbCrLf & vbCrLf & "Mensaje de error: " & ex.Message
            sEstiloMensaje = MsgBoxStyle.Critical
            sTituloMensaje = "Server shutdown"
        Catch ex As Exception
            sMensaje = "Hubo un problema de conexión o procesamiento, por favor intente nuevamente o comuníquese con el Área de Soporte (soporte@software.example)." & vbCrLf & vbCrLf & "Mensaje de error: " & ex.Message
            sEstiloMensaje = MsgBoxStyle.Critical
            sTituloMensaje = "Error de conexión"
        Finally
            'Oculto mensaje
            MensajeOculta()

            'Muestro mensaje
            MsgBox(sMensaje, sEstiloMensaje, sTituloMensaje)
        End Try
    End Sub

    ''' <summary>
    ''' Closes without setting Main.gbLoginOK and warns that only limited functions are available.
    ''' </summary>
    Private Sub btnCancelar1_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelar1.Click
        msLogueo = "Login"
        MsgBox("El uso del software es limitado, solo algunas funciones se encuentran habilitadas.", MsgBoxStyle.Information, "Usuario no logueado")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns to the login layout. Only the username and password are cleared here; the
    ''' registration boxes are emptied the next time create mode is entered.
    ''' </summary>
    Private Sub btnCancelar2_Click(sender As Object, e As EventArgs) Handles btnCancelar2.Click
        'Inicio la primera vez con login
        msLogueo = "Login"

        'Muestro o oculto los controles necesarios
        MostrarOcultarControles(msLogueo)
    End Sub

    ''' <summary>
    ''' Switches to the registration layout, which empties every input box.
    ''' </summary>
    Private Sub lblCrearUsuario_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCrearUsuario.LinkClicked
        msLogueo = "CrearUsuario"

        'Muestro o oculto los controles necesarios
        MostrarOcultarControles(msLogueo)
    End Sub

    ''' <summary>
    ''' Two-step reset. A RecuperarDatos call sends a code to the email. After the user enters that
    ''' code and a new password, a GuardarPassword call stores the password's MD5 digest and returns
    ''' the username. Neither msLogueo nor miLoginTrials is touched.
    ''' </summary>
    Private Sub lblRecuperarDatos_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblRecuperarDatos.LinkClicked
        Dim sEmail As String
        Dim sPassword As String
        Dim sCodigoVerificacion As String

        'Solicito el email
        sEmail = Trim(InputBox("Ingrese su dirección correo electrónico", "Recuperación de datos"))
        ' A blank or cancelled entry stops here, before any service call.
        If sEmail = "" Then
            MsgBox("Se ha interrumpido el proceso de recuperación de datos", MsgBoxStyle.Information, "Atención")
            Exit Sub
        End If

        'Chequeo si el email ingresado es un email
        If Not EmailCheck(sEmail) Then
            MsgBox("El formato del correo electrónico no es válido.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Proceso interrumpido")
            Exit Sub
        End If

        'Cargo los datos en un cliente
        mcDatosCliente.TipoDeCalculo = "RecuperarDatos"
        ' Only TipoDeCalculo and Email are set; the other fields keep their values from any
        ' earlier login attempt.
        mcDatosCliente.Email = sEmail

        'Muestro mensaje
        MensajeMuestra("Enviando información...")

        ' One catch covers both service calls. The early Exit Subs inside it happen after the wait
        ' panel is already hidden.
        Try
        'Primera llamada al webservice desde el programa cliente
        If Me.mCaltaNiaClient.Calcular(Me.mcDatosCliente, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) Then
            'Oculto mensaje
            MensajeOculta()

            'Le pido al usuario que ingrese el código de verificación que ha recibido
            sCodigoVerificacion = Trim(InputBox("Ingrese el código de verificación que se le ha enviado por mail", "Verificación de identidad"))
            ' An empty code ends the process silently, with no message.
            If sCodigoVerificacion <> "" Then
                sPassword = Trim(InputBox("Ingrese su nuevo password", "Recuperación de datos"))
                If sPassword = "" Then
                    MsgBox("Se ha interrumpido el proceso de recuperación de datos", MsgBoxStyle.Information, "Atención")
                    Exit Sub
                End If
                ' The same character and strength rules that DatosOK applies to the login password
                ' are used here, so the new password can pass later login validation.
                If Not SoloLetrasYNumeros(sPassword) Then
                    MsgBox("Por favor revise los caracteres ingresados en la contraseña. Solo debe utilizar letras y números, sin espacios ni caracteres especiales.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error en el ingreso de datos")
                    Exit Sub
                End If
                If Not ValidarPassword(sPassword) Then
                    MsgBox("La contraseña debe contener: " & vbCrLf &
                           "    - Entre 6 y 20 caracteres" & vbCrLf &
                           "    - Al menos 1 número" & vbCrLf &
                           "    - Al menos una letra minúscula" & vbCrLf &
                           "    - Al menos una letra mayúscula", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error en el ingreso de datos")
                    Exit Sub
                End If

                'Cargo los datos en un cliente
                mcDatosCliente.TipoDeCalculo = "GuardarPassword"
                mcDatosCliente.Email = sEmail
                ' Hashed by the same MD5 function that DatosCliente uses for the login password,
                ' in both cases after trimming.
                mcDatosCliente.Password = MD5(sPassword)
                mcDatosCliente.CodigoVerificacion = sCodigoVerificacion

                'Muestro mensaje
                MensajeMuestra("Enviando información...")

                'Segunda llamada al webservice desde el programa cliente
                If Me.mCaltaNiaClient.Calcular(Me.mcDatosCliente, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) Then
                    'Oculto mensaje
                    MensajeOculta()

                    'Informo al usuario que se cambió el password
                    MsgBox("Su nombre de usuario es " & mcDatosCliente.Username & " y su contraseña es la que acaba de definir." & vbCrLf &
                           "Proceda a loguearse con esos datos.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Proceso exitoso de Recuperación de Datos")
                Else
                    'Oculto mensaje
                    MensajeOculta()

                    'En el caso que los datos ingresados sean incorrectos el webservice me devuelve esta información
                    MsgBox(mcDatosCliente.Mensaje, CInt(mcDatosCliente.EstiloMensaje), mcDatosCliente.TituloMensaje)
                End If
            End If
        Else
            'Oculto mensaje
            MensajeOculta()

            'En el caso que los datos ingresados sean incorrectos el webservice me devuelve esta información
            MsgBox(mcDatosCliente.Mensaje, CInt(mcDatosCliente.EstiloMensaje), mcDatosCliente.TituloMensaje)
        End If
        Catch ex As Exception
            'Oculto mensaje
            MensajeOculta()
            MsgBox("Hubo un problema de conexión o procesamiento, por favor intente nuevamente o comuníquese con el Área de Soporte (soporte@software.example)." & vbCrLf & vbCrLf & "Mensaje de error: " & ex.Message, MsgBoxStyle.Critical, "Error de conexión")
        End Try
    End Sub
#End Region

#Region "Funciones"
    ''' <summary>
    ''' True when the text holds only letters and digits (ASCII).
    ''' </summary>
    Private Function SoloLetrasYNumeros(ByVal sTexto As String) As Boolean
        ' Accepts character codes 48-57 (0-9), 65-90 (A-Z) and 97-122 (a-z). Any other character,
        ' including a space or "ñ", returns False. An empty string returns True because the loop
        ' never runs, which is why DatosOK checks for blanks first.
        For Each sCaracter In sTexto.ToCharArray
            If Not ((Asc(sCaracter) >= 48 And Asc(sCaracter) <= 57) Or (Asc(sCaracter) >= 65 And Asc(sCaracter) <= 90) Or (Asc(sCaracter) >= 97 And Asc(sCaracter) <= 122)) Then
                Return False
            End If
        Next
        Return True
    End Function

    'Función que me controla que el password sea válido
    'Se requiere:
    '       longitud mínima 6 caracteres
    '       longitud máxima 20 caracteres
    '       1 número como mínimo
    '       1 letra minúscula
    '       1 letra mayúscula
    '   Es case sensitive
    '   https://blogs.msdn.microsoft.com/jahorton/2006/01/21/password-strength-using-regularexpressionvalidators/
    Private Function ValidarPassword(sPass) As Boolean
        ' Uses the late-bound COM VBScript regular expression object; Option Compare Text has no
        ' effect on its matching.
        Dim oObjExp : oObjExp = CreateObject("vbscript.regexp")
        ' Lookaheads require a total length of 6-20, a digit, a lowercase letter and an uppercase
        ' letter. Matching is case-sensitive by default. Example: "abc123" fails because it has no
        ' uppercase letter; "Abc123" passes.
        oObjExp.Pattern = "^(?=.{6,20}$)(?=.*\d)(?=.*[a-z])(?=.*[A-Z]).*$"
        ValidarPassword = oObjExp.Test(sPass)
        oObjExp = Nothing
    End Function

    'Función que se encarga de controlar que todos los datos ingresados sean correctos
    Public Function DatosOK() As Boolean
        Dim bAbort As Boolean
        ' Matched as whole words via \b after lowercasing. Username and password may contain only
        ' letters and digits, so for them a match means the whole value is one of these words:
        ' "Drop" is rejected, while "dropbox" and "drop1" are not.
        Dim aPalabrasInvalidas As String() = New String() {"alter", "begin", "create", "cursor", "declare", "delete", "drop", "end", "exec", "execute", "fetch", "insert", "join", "kill", "open", "select", "sysobjects", "syscolumns", "table", "update", "using"}

        'Asigno que la verificación salió bien
        DatosOK = True

        'Compruebo si el nombre de usuario o contraseña están vacíos
        If txtUsername.Text = "" Then
            MsgBox("Por favor ingrese un nombre de usuario", MsgBoxStyle.Critical, "Nombre de usuario en blanco")
            txtUsername.Focus()
            Return False
        End If

        If txtPassword.Text = "" Then
            MsgBox("Por favor ingrese una contraseña", MsgBoxStyle.Critical, "Contraseña en blanco")
            txtPassword.Focus()
            Return False
        End If

        'Solo debo saber si los caracteres son letras y números
        If Not SoloLetrasYNumeros(txtUsername.Text) Then
            MsgBox("Por favor revise los caracteres ingresados en el usuario. Solo debe utilizar letras y números, sin espacios ni caracteres especiales.", MsgBoxStyle.Critical, "Error en el ingreso de datos")
            txtUsername.Focus()
            Return False
        End If

        If Not SoloLetrasYNumeros(txtPassword.Text) Then
            MsgBox("Por favor revise los caracteres ingresados en la contraseña. Solo debe utilizar letras y números, sin espacios ni caracteres especiales.", MsgBoxStyle.Critical, "Error en el ingreso de datos")
            txtPassword.Focus()
            Return False
        End If

        If Not ValidarPassword(Trim(txtPassword.Text)) Then
            MsgBox("La contraseña debe contener: " & vbCrLf &
                   "    - Entre 6 y 20 caracteres" & vbCrLf &
                   "    - Al menos 1 número" & vbCrLf &
                   "    - Al menos una letra minúscula" & vbCrLf &
                   "    - Al menos una letra mayúscula", MsgBoxStyle.Critical, "Error en el ingreso de datos")
            txtPassword.Focus()
            Return False
        End If

        'Reemplazo los caracteres sospechosos
        While bAbort = False
            bAbort = True
            For Each sPalabraInvalida In aPalabrasInvalidas
                If Regex.IsMatch(txtUsername.Text.ToLower, "\b" & sPalabraInvalida & "\b") Then
                    MsgBox("Por favor revise los caracteres ingresados en el usuario, algunas combinaciones de letras no son válidas.", MsgBoxStyle.Critical, "Error en el ingreso de datos")
                    txtUsername.Focus()
                    Return False
                End If
                If Regex.IsMatch(txtPassword.Text.ToLower, "\b" & sPalabraInvalida & "\b") Then
                    MsgBox("Por favor revise los caracteres ingresados en la contraseña, algunas combinaciones de letras no son válidas.", MsgBoxStyle.Critical, "Error en el ingreso de datos")
                    txtPassword.Focus()
                    Return False
                End If
                If InStr(msComputerName.ToLower, sPalabraInvalida) Then
                    msComputerName = msComputerName.ToLower.Replace(sPalabraInvalida, "")
                    bAbort = False
                End If
                If InStr(msComputerUsername.ToLower, sPalabraInvalida) Then
                    msComputerUsername = msComputerUsername.ToLower.Replace(sPalabraInvalida, "")
                    bAbort = False
                End If
                If InStr(msHDSerialNumber.ToLower, sPalabraInvalida) Then
                    msHDSerialNumber = msHDSerialNumber.ToLower.Replace(sPalabraInvalida, "")
                    bAbort = False
                End If
            Next
        End While

        ' Create mode also needs all nine boxes filled and free of blocked words. The whole-word
        ' test can match inside multi-word values, so a company field such as "Drop Design" is
        ' rejected.
        If msLogueo = "CrearUsuario" Then
            Dim sValores As String() = New String() {Me.txtNombre.Text, Me.txtApellido.Text, Me.txtEmail.Text, Me.txtRepetirEmail.Text, Me.txtEmpresaEstudio.Text, Me.txtTelefonoOficina.Text, Me.txtCelular.Text, Me.txtPassword.Text, Me.txtRepetirPassword.Text}
            For Each sValor In sValores
                If Trim(sValor) = "" Then
                    MsgBox("Por favor complete todas las casillas.", MsgBoxStyle.Critical, "Error en el ingreso de datos")
                    Return False
                Else
                    For Each sPalabraInvalida In aPalabrasInvalidas
                        If Regex.IsMatch(sValor.ToLower, "\b" & sPalabraInvalida & "\b") Then
                            MsgBox("Por favor revise los caracteres ingresados la casilla '" & sValor & "'. La palabra '" & sPalabraInvalida & "' no es válida.", MsgBoxStyle.Critical, "Error en el ingreso de datos")
                            Return False
                        End If
                    Next
                End If
            Next
            ' Both sides are trimmed, and Option Compare Text makes <> case-insensitive, so
            ' "Abc123" and "abc123" count as matching here. The same applies to the email
            ' comparison below.
            If Trim(Me.txtPassword.Text) <> Trim(Me.txtRepetirPassword.Text) Then
                MsgBox("Los valores en las casillas 'Password' y 'Repetir password' no coinciden.", MsgBoxStyle.Critical, "Error en la carga de datos")
                Me.txtPassword.Focus()
                Return False
            End If
            If Not EmailCheck(Trim(Me.txtEmail.Text)) Then
                MsgBox("El formato del correo electrónico no es válido, revíselo.", MsgBoxStyle.Critical, "Error en la carga de datos")
                Me.txtEmail.Focus()
                Return False
            End If
            If Trim(Me.txtEmail.Text) <> Trim(Me.txtRepetirEmail.Text) Then
                MsgBox("Los valores en las casillas 'E-mail' y 'Repetir E-mail' no coinciden.", MsgBoxStyle.Critical, "Error en la carga de datos")
                Me.txtEmail.Focus()
                Return False
            End If
        End If
    End Function

    'Funcion que ans da el MD5 de una determinada constante string
    'Para usar: lcPassword = MD5(ByRef strText As String)
    Public Function MD5(ByRef strText As String) As String
        Dim hashCrypt As New MD5CryptoServiceProvider
        Dim hashBytes As Byte() = hashCrypt.ComputeHash(System.Text.Encoding.ASCII.GetBytes(strText))

        Dim s As String = ""
        For Each c In hashBytes
            s += c.ToString("x2")
        Next

        Return s
    End Function

    'Consigo el número de serie del disco duro
    Private Function GetHDSerialNumber(strDrive As String) As String
        ' Queries WMI Win32_LogicalDisk for the drive, e.g. "C:", and reads its
        ' VolumeSerialNumber. Any failure, such as a missing drive or no WMI access, returns the
        ' fixed fallback text.
        Try
            Dim disk As ManagementObject = New ManagementObject("Win32_LogicalDisk.DeviceID=""" + strDrive + ":""")
            disk.Get()
            Return disk("VolumeSerialNumber").ToString()
        Catch ex As Exception
            Return "Disco inválido"
        End Try
    End Function

    'Funció que se encargar de cargar los datos del cliente
    Private Function DatosCliente(ByVal cDatosCliente As PelneNia.DatosCliente)
        ' Sets the fixed identity fields on the object passed in. Any exception makes the function
        ' return False, which btnAceptar_Click reports as a load error.
        Try
            cDatosCliente.Programa = "DimCirsoc201-05"
            cDatosCliente.VersionCliente = String.Format(My.Application.Info.Version.Major) & "." & String.Format(My.Application.Info.Version.Minor) & "." & IIf(String.Format(My.Application.Info.Version.Build) = "0", "", String.Format(My.Application.Info.Version.Build) & ".") & IIf(String.Format(My.Application.Info.Version.Revision) = "0", "", String.Format(My.Application.Info.Version.Revision) & ".")
            cDatosCliente.VersionAutoCAD = ""
            cDatosCliente.ComputerName = msComputerName
            cDatosCliente.ComputerUsername = msComputerUsername
            cDatosCliente.HDSerialNumber = msHDSerialNumber
            cDatosCliente.Username = Trim(Me.txtUsername.Text)
            ' The username and password are trimmed before sending; the password is sent only as
            ' its MD5 hex digest.
            cDatosCliente.Password = MD5(Trim(Me.txtPassword.Text))
            cDatosCliente.IPAddress = ""
            DatosCliente = True
        Catch ex As System.Exception
            DatosCliente = False
        End Try
    End Function

    'Muestro el mensaje
    Private Sub MensajeMuestra(ByVal sMensaje As String)
        ' Centres the panel in the client area; for example, a client width of 300 and a panel
        ' width of 200 give Left = 50. Refresh and DoEvents paint it before the blocking service
        ' call that follows on the UI thread.
        lblMensaje.Text = sMensaje
        pnlMensaje.Visible = True
        pnlMensaje.Left = ClientSize.Width / 2 - pnlMensaje.Width / 2
        pnlMensaje.Top = ClientSize.Height / 2 - pnlMensaje.Height / 2
        pnlMensaje.BringToFront()
        pnlMensaje.Refresh()
        Application.DoEvents()
    End Sub

    'Oculto el mensaje
    Private Sub MensajeOculta()
        ' Only hides the panel; the label keeps its last text until the next MensajeMuestra.
        pnlMensaje.Visible = False
    End Sub

    'Muestro y oculto los controles necesarios
    Private Sub MostrarOcultarControles(ByVal sMostrar As String)
        ' iDifAltoAncho is half the gap between outer and client width, i.e. one side border.
        ' iDifAltoForm is the remaining non-client height, such as the title bar. Example: Width
        ' 316 with client 300 gives 8; Height 400 with client 361 gives 400-361-16 = 23.
        Dim iDifAltoAncho As Integer
        Dim iDifAltoForm As Integer

        iDifAltoAncho = CInt((Me.Width - Me.ClientSize.Width) / 2)
        iDifAltoForm = Me.Height - Me.ClientSize.Height - 2 * iDifAltoAncho

        If sMostrar = "Login" Then

            'Seteo las alturas de los controles
            Me.Height = Me.lblPassword.Top + Me.lblPassword.Height + 22 + (SEP_VERTICAL_INTERIOR + SEP_VERTICAL_BORDES) + Me.btnAceptar.Height + (SEP_VERTICAL_INTERIOR + 8) + Me.lblCrearUsuario.Height + (SEP_VERTICAL_INTERIOR + 8) + Me.lblRecuperarDatos.Height + SEP_VERTICAL_BORDES + iDifAltoForm + 2 * iDifAltoAncho
            ' The group box ends 22 pixels below the password label, the last field shown in login
            ' mode.
            Me.gbIniciarSesion.Height = Me.lblPassword.Top + Me.lblPassword.Height + 22

            'Seteo las posiciones de los controles
            Me.btnAceptar.Top = Me.gbIniciarSesion.Top + Me.gbIniciarSesion.Height + SEP_VERTICAL_INTERIOR
            Me.btnCancelar1.Top = Me.btnAceptar.Top
            Me.lblCrearUsuario.Top = Me.btnCancelar1.Top + Me.btnCancelar1.Height + (SEP_VERTICAL_INTERIOR + 8)
            Me.lblRecuperarDatos.Top = Me.lblCrearUsuario.Top + Me.lblCrearUsuario.Height + (SEP_VERTICAL_INTERIOR + 8)

            'Uso el mismo groupbox en todos los casos
            Me.gbIniciarSesion.Text = "Iniciar sesión"

            'Controles que muestro
            Me.lblPassword.Visible = True
            Me.lblRepetirPassword.Visible = False
            Me.lblNombre.Visible = False
            Me.lblApellido.Visible = False
            Me.lblEmail.Visible = False
            Me.lblRepetirEmail.Visible = False
            Me.lblEmpresaEstudio.Visible = False
            Me.lblTelefonoOficina.Visible = False
            Me.lblCelular.Visible = False

            Me.lblCrearUsuario.Visible = True
            Me.lblRecuperarDatos.Visible = True
            Me.btnCancelar1.Visible = True
            Me.btnCancelar2.Visible = False

            Me.btnAceptar.Text = "Login"

            Me.txtPassword.Visible = True
            Me.txtRepetirPassword.Visible = False
            Me.txtNombre.Visible = False
            Me.txtApellido.Visible = False
            Me.txtEmail.Visible = False
            Me.txtRepetirEmail.Visible = False
            Me.txtEmpresaEstudio.Visible = False
            Me.txtTelefonoOficina.Visible = False
            Me.txtCelular.Visible = False

            ' Credentials are cleared on every switch into login mode, including after a
            ' successful registration.
            Me.txtUsername.Text = ""
            Me.txtPassword.Text = ""

        ElseIf sMostrar = "CrearUsuario" Then

            'Seteo las alturas de los controles
            Me.Height = Me.lblCelular.Top + Me.lblCelular.Height + 22 + (SEP_VERTICAL_INTERIOR + SEP_VERTICAL_BORDES) + Me.btnAceptar.Height + SEP_VERTICAL_BORDES + iDifAltoForm + 2 * iDifAltoAncho
            Me.gbIniciarSesion.Height = Me.lblCelular.Top + Me.lblCelular.Height + 22

            'Seteo las posiciones de los controles
            Me.btnAceptar.Top = Me.gbIniciarSesion.Top + Me.gbIniciarSesion.Height + SEP_VERTICAL_INTERIOR
            Me.btnCancelar2.Top = Me.btnAceptar.Top

            'Uso el mismo groupbox en todos los casos
            Me.gbIniciarSesion.Text = "Crear usuario"

            'Controles que muestro
            Me.lblPassword.Visible = True
            Me.lblRepetirPassword.Visible = True
            Me.lblNombre.Visible = True
            Me.lblApellido.Visible = True
            Me.lblEmail.Visible = True
            Me.lblRepetirEmail.Visible = True
            Me.lblEmpresaEstudio.Visible = True
            Me.lblTelefonoOficina.Visible = True
            Me.lblCelular.Visible = True

            Me.lblCrearUsuario.Visible = False
            Me.lblRecuperarDatos.Visible = False
            Me.btnCancelar1.Visible = False
            Me.btnCancelar2.Visible = True

            Me.btnAceptar.Text = "Crear"

            Me.txtPassword.Visible = True
            Me.txtRepetirPassword.Visible = True
            Me.txtNombre.Visible = True
            Me.txtApellido.Visible = True
            Me.txtEmail.Visible = True
            Me.txtRepetirEmail.Visible = True
            Me.txtEmpresaEstudio.Visible = True
            Me.txtTelefonoOficina.Visible = True
            Me.txtCelular.Visible = True

            ' Every box is emptied so no data from earlier entries carries into a new
            ' registration.
            Me.txtUsername.Text = ""
            Me.txtPassword.Text = ""
            Me.txtRepetirPassword.Text = ""
            Me.txtNombre.Text = ""
            Me.txtApellido.Text = ""
            Me.txtEmail.Text = ""
            Me.txtRepetirEmail.Text = ""
            Me.txtEmpresaEstudio.Text = ""
            Me.txtTelefonoOficina.Text = ""
            Me.txtCelular.Text = ""

        End If
    End Sub

    'Funcion que chequea el correcto formato de una dirección de correo electrónico
    Public Function EmailCheck(ByVal emailAddress As String) As Boolean
        ' The local part allows letters, digits, "_", "-" and ".". The domain is either dotted
        ' labels or a bracketed numeric prefix. The final part is 2-4 letters or 1-3 digits, so
        ' "com" and "info" pass but a six-letter ending such as "museum" fails.
        Dim pattern As String = "^([a-zA-Z0-9_\-\.]+)@((\[[0-9]{1,3}\." &
          "[0-9]{1,3}\.[0-9]{1,3}\.)|(([a-zA-Z0-9\-]+\.)+))" &
          "([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$"

        If Regex.Match(emailAddress, pattern).Success Then
            EmailCheck = True
        Else
            EmailCheck = False
        End If
    End Function

    'Cargo los tooltips
    Private Sub ToolTipLoad()
        ' Each label shares its text box's tooltip text, so hovering over either one shows the
        ' same help.
        Dim sComentario As String

        'Botones
        sComentario = "Haga click aquí para loguearse una vez completados los campos de datos."
        ToolTip.SetToolTip(Me.btnAceptar, sComentario)

        sComentario = "Haga click aquí cancelar el logueo."
        ToolTip.SetToolTip(Me.btnCancelar1, sComentario)

        sComentario = "Haga click aquí cancelar la creación de un nuevo usuario."
        ToolTip.SetToolTip(Me.btnCancelar2, sComentario)

        'Links
        sComentario = "Haga click aquí crear un nuevo usuario." & vbCrLf &
                      "Recuerde que cada licencia va unida a una dirección de mail y un nombre de usuario únicos."
        ToolTip.SetToolTip(Me.lblCrearUsuario, sComentario)

        sComentario = "Si usted olvidó su usuario o su contraseña puede recuperarlos haciendo click aquí." & vbCrLf &
                      "Ingresando el correo electrónico asociado a su licencia se le enviará un código de verificación que le permitirá recuperar su nombre de usuario y definir nuevamente una contraseña."
        ToolTip.SetToolTip(Me.lblRecuperarDatos, sComentario)

        'Textos 
        sComentario = "Ingrese el nombre de usuario que lo identifica." & vbCrLf &
                      "Solo debe utilizar letras y números, sin espacios ni caracteres especiales."
        ToolTip.SetToolTip(Me.lblUsername, sComentario)
        ToolTip.SetToolTip(Me.txtUsername, sComentario)

        sComentario = "Ingrese aquí la contraseña asociada a su nombre de usuario." & vbCrLf &
                      "La contraseña debe contener: " & vbCrLf &
                      "    - Entre 6 y 20 caracteres" & vbCrLf &
                      "    - Al menos 1 número" & vbCrLf &
                      "    - Al menos una letra minúscula" & vbCrLf &
                      "    - Al menos una letra mayúscula"
        ToolTip.SetToolTip(Me.lblPassword, sComentario)
        ToolTip.SetToolTip(Me.txtPassword, sComentario)

        sComentario = "Repita aquí la contraseña ingresada arriba"
        ToolTip.SetToolTip(Me.lblRepetirPassword, sComentario)
        ToolTip.SetToolTip(Me.txtRepetirPassword, sComentario)

        sComentario = "Ingrese aquí su/s nombre/s"
        ToolTip.SetToolTip(Me.lblNombre, sComentario)
        ToolTip.SetToolTip(Me.txtNombre, sComentario)

        sComentario = "Ingrese aquí su/s apellido/s"
        ToolTip.SetToolTip(Me.lblApellido, sComentario)
        ToolTip.SetToolTip(Me.txtApellido, sComentario)

        sComentario = "Ingrese aquí su e-mail." & vbCrLf &
                      "Es importante destacar que el valor ingresado será la identificación de su licencia y el medio de recuperar sus datos cuando no los recuerde."
        ToolTip.SetToolTip(Me.lblEmail, sComentario)
        ToolTip.SetToolTip(Me.txtEmail, sComentario)

        sComentario = "Confirme aquí el e-mail ingresado arriba."
        ToolTip.SetToolTip(Me.lblRepetirEmail, sComentario)
        ToolTip.SetToolTip(Me.txtRepetirEmail, sComentario)

        sComentario = "Ingrese aquí la empresa o estudio de ingeniería donde trabaja."
        ToolTip.SetToolTip(Me.lblEmpresaEstudio, sComentario)
        ToolTip.SetToolTip(Me.txtEmpresaEstudio, sComentario)

        sComentario = "Ingrese aquí el número de teléfono de su oficina con código de área."
        ToolTip.SetToolTip(Me.lblTelefonoOficina, sComentario)
        ToolTip.SetToolTip(Me.txtTelefonoOficina, sComentario)

        sComentario = "Ingrese aquí el número de su teléfono celular con código de área."
        ToolTip.SetToolTip(Me.lblCelular, sComentario)
        ToolTip.SetToolTip(Me.txtCelular, sComentario)
    End Sub
#End Region

End Class
