'Ingreso por frmLogin contra el servicio de prueba stubs/ServicioLogin (lo inicia ServicioLoginFixture desde la
'carpeta de los tests, en un puerto libre de la dirección configurada). ResponderLeyendo cierra las ventanas modales que
'abre frmLogin (MsgBox, InputBox) y responde al InputBox con el código de verificación que escribió el servicio.
Public Class LoginTests
    Implements IClassFixture(Of ServicioLoginFixture), IDisposable

    Private mServicio As ServicioLoginFixture
    ''' <summary>
    ''' Captured when the instance is built, before the constructor clears it; Dispose puts it back,
    ''' since gbLoginOK is a shared global.
    ''' </summary>
    Private mbLoginOK As Boolean = gbLoginOK

    Public Sub New(ByVal oServicio As ServicioLoginFixture)
        mServicio = oServicio
        ' Each test starts logged out, so a True afterwards comes from its own login.
        gbLoginOK = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gbLoginOK = mbLoginOK
    End Sub

    Private Function Aceptar(ByVal frm As frmLogin) As List(Of String)
        ' The code file is read only when a window with a text box opens, so the InputBox gets the
        ' code that the service wrote during this same click.
        Return ResponderLeyendo(Function() IO.File.ReadAllText(mServicio.ArchivoCodigo), Sub() frm.btnAceptar.PerformClick())
    End Function

    Private Sub CrearUsuario(ByVal frm As frmLogin, ByVal sUsuario As String, Optional ByVal sApellido As String = "Perez")
        Invocar(frm, "lblCrearUsuario_LinkClicked", frm.lblCrearUsuario, Nothing)
        frm.txtUsername.Text = sUsuario
        frm.txtPassword.Text = "Clave123"
        frm.txtRepetirPassword.Text = "Clave123"
        frm.txtNombre.Text = "Juan"
        frm.txtApellido.Text = sApellido
        ' The e-mail follows the user name, so each test's user differs in both. The fixture's
        ' service is shared by the class, keeps users between tests and refuses a repeated user
        ' name or e-mail.
        frm.txtEmail.Text = sUsuario & "@correo.com"
        frm.txtRepetirEmail.Text = frm.txtEmail.Text
        frm.txtEmpresaEstudio.Text = "Estudio"
        frm.txtTelefonoOficina.Text = "1234"
        frm.txtCelular.Text = "5678"
        ' One click makes both service calls: the first has the code written to the file, and the
        ' InputBox that follows is answered with it. The outcome is checked by the later login.
        Aceptar(frm)
    End Sub

    Private Function Loguearse(ByVal frm As frmLogin, ByVal sUsuario As String, ByVal sPassword As String) As List(Of String)
        frm.txtUsername.Text = sUsuario
        frm.txtPassword.Text = sPassword
        Return Aceptar(frm)
    End Function

    <Fact>
    Public Sub UsuarioCreadoConCodigoIngresaSinLicencia()
        Using frm As New frmLogin
            frm.Show()
            CrearUsuario(frm, "usuario1")
            Loguearse(frm, "usuario1", "Clave123")
            Assert.True(gbLoginOK)
            Assert.Equal("00000000", frm.Habilitaciones)
        End Using
    End Sub

    <Fact>
    Public Sub PalabraReservadaDentroDeOtraNoImpideCrearElUsuario()
        Using frm As New frmLogin
            frm.Show()
            CrearUsuario(frm, "brenda", "Mendoza") ' "end" dentro de las dos
            Loguearse(frm, "brenda", "Clave123")
            Assert.True(gbLoginOK)
        End Using
    End Sub

    <Fact>
    Public Sub PasswordIncorrectoRechazado()
        Using frm As New frmLogin
            frm.Show()
            CrearUsuario(frm, "usuario2")
            Loguearse(frm, "usuario2", "Clave124")
            Assert.False(gbLoginOK)
            Assert.True(frm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub UsuarioVacioRechazadoSinLlamarAlServicio()
        Using frm As New frmLogin
            frm.Show()
            Dim lTextos = Loguearse(frm, "", "Clave123")
            Assert.False(gbLoginOK)
            ' Responder records each window as its title, a colon and its texts, so splitting at
            ' ':' keeps the titles; exactly one title means only the blank-name warning appeared.
            Assert.Equal({"Nombre de usuario en blanco"}, lTextos.Select(Function(s) s.Split(":"c)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub RecuperarRechazaUnaClaveQueElLoginNoAceptaYConservaLaAnterior()
        Using frm As New frmLogin
            frm.Show()
            CrearUsuario(frm, "usuario3")
            ' Cada InputBox recibe lo que pide: correo, código o la nueva clave (con un carácter que el login rechaza).
            Dim lTextos = ResponderLeyendo(Function()
                                               ' The prompt's text comes from the controls of the
                                               ' last open form, which is the InputBox being
                                               ' answered.
                                               Dim sPedido = String.Join(" ", Controles(Application.OpenForms.Cast(Of Form).Last()).Select(Function(c) c.Text))
                                               If sPedido.Contains("correo") Then Return "usuario3@correo.com"
                                               If sPedido.Contains("código") Then Return IO.File.ReadAllText(mServicio.ArchivoCodigo)
                                               Return "Clave12!"
                                           End Function, Sub() Invocar(frm, "lblRecuperarDatos_LinkClicked", frm.lblRecuperarDatos, Nothing))
            Assert.Contains(lTextos, Function(s) s.StartsWith("Error en el ingreso de datos"))
            ' The old password must still work after the rejected change.
            Loguearse(frm, "usuario3", "Clave123")
            Assert.True(gbLoginOK)
        End Using
    End Sub

    <Fact>
    Public Sub RecuperarSinServicioAvisaElErrorDeConexion()
        Dim oDireccion = gEndpointAdress
        ' Nothing is expected to listen on port 1, so the request fails; the global is restored in
        ' Finally for the later tests.
        gEndpointAdress = New ServiceModel.EndpointAddress("http://localhost:1/servicio.svc")
        Try
            Using frm As New frmLogin
                frm.Show()
                Dim lTextos = Responder("usuario@correo.com", Sub() Invocar(frm, "lblRecuperarDatos_LinkClicked", frm.lblRecuperarDatos, Nothing))
                ' The e-mail is typed into the InputBox, and the last window must be the
                ' connection error.
                Assert.StartsWith("Error de conexión", lTextos.Last())
                Assert.False(frm.pnlMensaje.Visible)
            End Using
        Finally
            gEndpointAdress = oDireccion
        End Try
    End Sub

End Class

'Inicia stubs/ServicioLogin (copiado junto a los tests) en un puerto libre y apunta Main.gEndpointAdress a él
Public Class ServicioLoginFixture
    Implements IDisposable

    ''' <summary>
    ''' GetTempFileName also creates the file, so it exists before the service first writes a code
    ''' to it.
    ''' </summary>
    Public ArchivoCodigo As String = IO.Path.GetTempFileName()
    Private mProceso As Process

    Public Sub New()
        WindowsFormsSynchronizationContext.AutoInstall = False 'como Main.Main (Mono)
        ' Port 0 makes the system pick a free port; the listener is stopped at once so the service
        ' can bind that port.
        Dim oPuerto As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oPuerto.Start()
        ' Keeps the configured scheme, host and path and swaps only the port.
        Dim sDireccion As String = New UriBuilder(gEndpointAdress.Uri) With {.Port = CType(oPuerto.LocalEndpoint, Net.IPEndPoint).Port}.Uri.ToString
        oPuerto.Stop()
        ' UseShellExecute must be False to redirect standard output.
        mProceso = Process.Start(New ProcessStartInfo(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServicioLogin.exe"), sDireccion & " " & ArchivoCodigo) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The service prints its first line only after ServiceHost.Open, so this read waits until
        ' it listens; Nothing means the process ended first.
        If mProceso.StandardOutput.ReadLine() Is Nothing Then Throw New Exception("El servicio de prueba no pudo iniciarse en " & sDireccion)
        gEndpointAdress = New ServiceModel.EndpointAddress(sDireccion)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kill is needed because the service sleeps forever after opening.
        mProceso.Kill()
        IO.File.Delete(ArchivoCodigo)
    End Sub
End Class
