'Stand-in for the sign-in web service that frmLogin calls (PelneNia.ICaltaNiaws.Calcular), so that the program
'can be run and tested on this machine. It is not the real service: users live in memory while it runs, there is
'no mail (each verification code is printed here and written to a file) and it never grants a licence
'(Habilitaciones is always the unlicensed "00000000").
'Start:  mono ServicioLogin.exe [address] [code file]
'   address    default http://localhost:8731/servicio.svc (the DireccionServicioWeb of DimCirsoc201.exe.config)
'   code file  default ServicioLogin.codigo.txt next to ServicioLogin.exe (holds the last code given)

Imports System.ServiceModel

''' <summary>
''' Main hosts one Servicio object on a BasicHttpBinding endpoint and then sleeps forever.
''' InstanceContextMode.Single keeps that object for the whole run, so its dictionaries persist
''' between requests. Calcular dispatches on TipoDeCalculo and Logueo. Creating a user takes two
''' CrearUsuario calls, and a password change takes a RecuperarDatos call followed by a
''' GuardarPassword call. The first call stores a six-digit code under the user name or the e-mail,
''' and the later call must match it, which removes it. Each answer of Calcular sets Mensaje and
''' EstiloMensaje through Responder.
''' </summary>
Module ServicioLogin
    Public msArchivoCodigo As String

    Sub Main(ByVal sArgs() As String)
        Dim sDireccion As String = "http://localhost:8731/servicio.svc"
        msArchivoCodigo = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServicioLogin.codigo.txt")
        If sArgs.Length > 0 Then sDireccion = sArgs(0)
        If sArgs.Length > 1 Then msArchivoCodigo = sArgs(1)

        Dim oHost As New ServiceHost(New Servicio)
        Call oHost.AddServiceEndpoint(GetType(PelneNia.ICaltaNiaws), New BasicHttpBinding, sDireccion)
        Call oHost.Open()
        Console.WriteLine("Servicio de ingreso (stand-in) escuchando en " & sDireccion)
        Console.WriteLine("Los códigos de verificación se escriben aquí y en " & msArchivoCodigo)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Class Servicio
    Implements PelneNia.ICaltaNiaws

    Private mUsuarios As New Dictionary(Of String, String()) 'Username -> {Email, MD5 del password}
    Private mCodigos As New Dictionary(Of String, String) 'Username (alta) o Email (recuperación) -> código pendiente

    Public Function Login(ByRef cDatosCliente As PelneNia.DatosCliente) As Boolean Implements PelneNia.ICaltaNiaws.Login
        Return False
    End Function

    Public Function Calcular(ByRef cDatosCliente As PelneNia.DatosCliente, ByRef cBasesAisladas As PelneNia.AcBasesAisladas, ByRef cBasesCantilever As PelneNia.AcBasesCantilever, ByRef cColumnas2005 As PelneNia.AcColumnas2005, ByRef cLosasVigasCYPE As PelneNia.AcLosasVigasCYPE, ByRef cSubmurales As PelneNia.AcSubmurales, ByRef cCambiosLosasVigasCYPE As PelneNia.AcCambiosLosasVigasCYPE, ByRef cPlanoCaltaNia As PelneNia.AcCaltaNiaCAD) As Boolean Implements PelneNia.ICaltaNiaws.Calcular
        Dim c As PelneNia.DatosCliente = cDatosCliente
        Dim sUsuario As String = ""

        c.Habilitaciones = "00000000"
        c.NumeroIntentosFallidos = 3
        c.MensajeIntentosFallidos = "Se ha superado el número de intentos permitidos."
        c.EstiloMensajeIntentosFallidos = "16"
        c.TituloMensajeIntentosFallidos = "Atención"
        c.TituloMensaje = "Atención"

        If c.TipoDeCalculo = "LoginCrearUsuario" AndAlso c.Logueo = "CrearUsuario" Then
            If c.CodigoVerificacion = "" Then
                If mUsuarios.ContainsKey(c.Username) OrElse UsuarioDeEmail(c.Email) <> "" Then
                    Return Responder(c, False, "El nombre de usuario o el e-mail ya están registrados.")
                End If
                Call NuevoCodigo(c.Username)
                Return Responder(c, True, "Se ha enviado el código de verificación.")
            End If
            If Not mCodigos.ContainsKey(c.Username) OrElse mCodigos(c.Username) <> c.CodigoVerificacion Then
                Return Responder(c, False, "El código de verificación es incorrecto.")
            End If
            Call mCodigos.Remove(c.Username)
            mUsuarios(c.Username) = New String() {c.Email, c.Password}
            Return Responder(c, True, "El usuario " & c.Username & " ha sido creado, ya puede loguearse.")

        ElseIf c.TipoDeCalculo = "LoginCrearUsuario" AndAlso c.Logueo = "Login" Then
            If mUsuarios.ContainsKey(c.Username) AndAlso mUsuarios(c.Username)(1) = c.Password Then
                Return Responder(c, True, "Bienvenido " & c.Username & ". Versión sin licencia: funciona con restricciones.")
            End If
            Return Responder(c, False, "El nombre de usuario o la contraseña son incorrectos.")

        ElseIf c.TipoDeCalculo = "RecuperarDatos" Then
            If UsuarioDeEmail(c.Email) = "" Then Return Responder(c, False, "El e-mail no corresponde a ningún usuario.")
            Call NuevoCodigo(c.Email)
            Return Responder(c, True, "Se ha enviado el código de verificación.")

        ElseIf c.TipoDeCalculo = "GuardarPassword" Then
            sUsuario = UsuarioDeEmail(c.Email)
            If sUsuario = "" OrElse Not mCodigos.ContainsKey(c.Email) OrElse mCodigos(c.Email) <> c.CodigoVerificacion Then
                Return Responder(c, False, "El código de verificación es incorrecto.")
            End If
            Call mCodigos.Remove(c.Email)
            mUsuarios(sUsuario)(1) = c.Password
            c.Username = sUsuario
            Return Responder(c, True, "La contraseña ha sido cambiada.")
        End If

        Return Responder(c, False, "El servicio de prueba no atiende '" & c.TipoDeCalculo & "'.")
    End Function

    Private Function Responder(ByVal c As PelneNia.DatosCliente, ByVal bOK As Boolean, ByVal sMensaje As String) As Boolean
        c.Mensaje = sMensaje
        c.EstiloMensaje = IIf(bOK, "64", "16")
        Return bOK
    End Function

    Private Function UsuarioDeEmail(ByVal sEmail As String) As String
        For Each kv In mUsuarios
            If kv.Value(0) = sEmail Then Return kv.Key
        Next
        Return ""
    End Function

    Private Sub NuevoCodigo(ByVal sClave As String)
        Dim sCodigo As String = New Random().Next(100000, 1000000).ToString
        mCodigos(sClave) = sCodigo
        Console.WriteLine("Código de verificación para " & sClave & ": " & sCodigo)
        IO.File.WriteAllText(msArchivoCodigo, sCodigo)
    End Sub
End Class
