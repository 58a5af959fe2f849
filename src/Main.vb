Option Compare Text

Imports System.ServiceModel

Module Main

    'Seccion valor devuelto por la funcion de calculo de Kx y Ky
    Public Const CON_CALCULO_K_SECCION_RECTANGULAR As Integer = 1
    Public Const CON_CALCULO_K_SECCION_CIRCULAR As Integer = 2
    Public Const CON_CALCULO_K_SECCION_T As Integer = 3

    Public Const CON_EJE_X As Integer = 0
    Public Const CON_EJE_Y As Integer = 1

    ''' <summary>
    ''' Windows Forms dialogs and Clipboard.SetImage in PrintReport need a single-threaded
    ''' apartment, so the entry point must keep this attribute.
    ''' </summary>
    <STAThread()> _
    Public Sub Main()
        'En Mono, HttpWebRequest continúa en el contexto de sincronización de Windows Forms mientras la ventana espera
        'la respuesta del servicio web, y la llamada queda detenida hasta el timeout: no se instala ese contexto
        WindowsFormsSynchronizationContext.AutoInstall = False
        ' Startup runs strictly in order: splash, release notes, legal notice, licence message,
        ' connectivity check, login, and only then the main form. Each one-time step is remembered
        ' by a flag under HKCU\SOFTWARE\DimCirsoc201-05.
        Dim frmSplash As New frmSplash
        Dim sPrimerLogueo As String = "0"

        ' The splash closes before anything else is shown. Its NuevaVersion property is read below
        ' while the form still exists, so Dispose must stay after that check.
        Call frmSplash.ShowDialog()

        ' With bForceCreation True, the first run writes "0" into the registry and returns it. The
        ' notes therefore open when the splash reports a new version or when they were never
        ' opened.
        sPrimerLogueo = ReadCurrentUserRegistryKey("DimCirsoc201-05", "NovedadesLeidas", "0", True)
        If frmSplash.NuevaVersion = True OrElse sPrimerLogueo = "0" Then
            If System.IO.File.Exists(Application.StartupPath & "\DimCirsoc201-05 Novedades.pdf") Then
                Try
                    Process.Start(Application.StartupPath & "\DimCirsoc201-05 Novedades.pdf")
                    ' The flag is set only after Process.Start succeeds. If the PDF is missing or
                    ' cannot be opened, the flag stays "0" and the attempt repeats on every start.
                    WriteCurrentUserRegistryKey("DimCirsoc201-05", "NovedadesLeidas", "1")
                Catch ex As Exception
                    MsgBox("Ha habido algún problema al intentar mostrar el archivo 'DimCirsoc201-05 Novedades.pdf'. Se lo puede encontrar en la carpeta del programa.", MsgBoxStyle.Information, "Atención")
                End Try
            End If
        End If

        frmSplash.Dispose()

        ' sPrimerLogueo is reused for a different flag. Cancel on the legal notice leaves Main
        ' before "1" is written, so the notice is shown again on the next launch and the
        ' application does not continue.
        sPrimerLogueo = ReadCurrentUserRegistryKey("DimCirsoc201-05", "AvisoLegal", "0", True)
        If sPrimerLogueo = "0" Then
            ' The form is called through its default instance, so DialogResult is read from the
            ' same object that was shown.
            Call frmAvisoLegal.ShowDialog()
            If frmAvisoLegal.DialogResult = DialogResult.Cancel Then Exit Sub
            Call frmAvisoLegal.Dispose()
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "AvisoLegal", "1")
        End If

        ' The default here is "SI" rather than "0". Writing "NO" right after the message makes it
        ' appear only once per user.
        sPrimerLogueo = ReadCurrentUserRegistryKey("DimCirsoc201-05", "PrimerLogueo", "SI", True)
        If sPrimerLogueo = "SI" Then
            MsgBox("El programa requiere la adquisición de una licencia de uso, en caso contrario funcionará pero con restricciones." & vbCrLf & vbCrLf & _
                   "Para ingresar deberá registrarse como usuario." & vbCrLf & _
                   "A continuación podrá realizar la registración haciendo click en 'Crear usuario'.", MsgBoxStyle.Information, "Atención")
            WriteCurrentUserRegistryKey("DimCirsoc201-05", "PrimerLogueo", "NO")
        End If

        ' Pings the host in My.Settings.HostConexionInternet until it answers. Choosing No runs
        ' End, which stops the process at once without reaching login or the main form.
        Do While Not CheckForInternetConnection()
            If MsgBox("No se ha encontrado una conexión a Internet por lo que el usuario no podrá loguearse correctamente." & vbCrLf & _
                      "Se recomienda restablecer la conexión a Internet e intentar nuevamente." & vbCrLf & _
                      vbCrLf & _
                      "¿Desea reintentar?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then
                End
            End If
        Loop

        'Ingreso al sistema
        gbLoginOK = False 'Lo pongo en false para que si cierra el ingreso antes de poder obtener las habilitaciones pueda cerrar la aplicacion
        ' Habilitaciones is copied into gsHabilitaciones before Dispose, replacing the "xxxxxxxx"
        ' default. Main itself does not check how the dialog was closed before starting the main
        ' form.
        Dim dlgLogin As New frmLogin
        Call dlgLogin.ShowDialog()
        gsHabilitaciones = dlgLogin.Habilitaciones
        Call dlgLogin.Dispose()

        ' Application.Run blocks until frmPrincipal closes, so that form's message loop is the
        ' rest of the program's life.
        Application.Run(New frmPrincipal)
    End Sub

    ''' <summary>
    ''' PrintReport builds both its search for existing '&lt;title&gt;*.jpg' files and the saved
    ''' file path from this folder.
    ''' </summary>
    Public gsPathArchivos As String

    '******************************************************************************************
    'APLICACION DE CONFIGURACIONES PARA EL SERVICIO WEB
    '******************************************************************************************
    Public gBinding As New BasicHttpBinding
    ''' <summary>
    ''' Module fields are initialized when the module is first used. The endpoint address is
    ''' therefore read from My.Settings.DireccionServicioWeb once, and later changes to that setting
    ''' do not affect it.
    ''' </summary>
    Public gEndpointAdress As New EndpointAddress(My.Settings.DireccionServicioWeb)
    '******************************************************************************************

    '******************************************************************************************
    'VALORES GENERADOS AL LOGUEARSE
    '******************************************************************************************
    Public gbLoginOK As Boolean = True
    ''' <summary>
    ''' Placeholder until Main copies the login dialog's Habilitaciones into it.
    ''' </summary>
    Public gsHabilitaciones As String = "xxxxxxxx"
    '******************************************************************************************

    '******************************************************************************************
    'VALORES VARIOS
    '******************************************************************************************
    Public gbPandeoEsbeltecesOK As Boolean 'Solo usado en el calculo en paralelo
    Public gbPandeoCargasOK As Boolean 'Solo usado en el calculo en paralelo
    ''' <summary>
    ''' These arrays are declared with upper bound 0, so each holds a single element until it is
    ''' redimensioned.
    ''' </summary>
    Public gsEstado_P(0) As String 'Solo usado en el calculo en paralelo
    Public gfPu_P(0) As Double 'Solo usado en el calculo en paralelo
    Public gfMuxTop_P(0) As Double 'Solo usado en el calculo en paralelo
    Public gfMuyTop_P(0) As Double 'Solo usado en el calculo en paralelo
    Public gfMuxBottom_P(0) As Double 'Solo usado en el calculo en paralelo
    Public gfMuyBottom_P(0) As Double 'Solo usado en el calculo en paralelo
    Public gfBetaP_P(0) As Double 'Solo usado en el calculo en paralelo
    Public gfCmx_P(0) As Double 'Solo usado en el calculo en paralelo
    Public gfCmy_P(0) As Double 'Solo usado en el calculo en paralelo
    '******************************************************************************************

    '******************************************************************************************
    'VALORES CORRESPONDIENTE AL ISOSTATIC
    '******************************************************************************************
    Public gbPandeoEjeX As Boolean = True
    Public gbPandeoEjeY As Boolean = True
    Public gbPandeoSwayX As Boolean = False
    Public gbPandeoSwayY As Boolean = False

    ''' <summary>
    ''' Starting values are 1 and 1.2 for the two Kx fields and the two Ky fields. They apply until
    ''' something assigns new ones.
    ''' </summary>
    Public gfPandeoKxns As Double = 1
    Public gfPandeoKxs As Double = 1.2
    Public gfPandeoKyns As Double = 1
    Public gfPandeoKys As Double = 1.2
    ''' <summary>
    ''' Each of these arrays is 8 by 2: the first index runs 0 to 7, and the second is 0 or 1, the
    ''' same range as CON_EJE_X and CON_EJE_Y.
    ''' </summary>
    Public gfPandeoL(7, 1) As Double
    Public gfPandeoB(7, 1) As Double
    Public gdblPandeoH(7, 1) As Double
    Public giPandeoTipoSeccion(7, 1) As Integer
    Public gfPandeoEI(7, 1) As Double
    Public gfPandeoLux As Double
    Public gfPandeoLuy As Double
    ''' <summary>
    ''' Case 6 with subcase 1 is the starting selection for both axes.
    ''' </summary>
    Public giPandeoXCaso As Integer = 6
    Public giPandeoYCaso As Integer = 6
    Public giPandeoXSubCaso As Integer = 1
    Public giPandeoYSubCaso As Integer = 1
    Public gbPandeoCalcularKx As Boolean
    Public gbPandeoCalcularKy As Boolean
    Public gdblEc As Double
    '******************************************************************************************

    Public Function ReadALocalMachineRegistryKey(ByVal sKeyFolderName As String, ByVal sKeyName As String, ByVal sDefaultValue As String, ByVal bForceCreation As Boolean) As String
        Dim sValue As String
        Dim oKey As Microsoft.Win32.RegistryKey = Nothing

        sValue = ""
        Try
            ' OpenSubKey returns Nothing for a missing key. A missing folder or value therefore
            ' surfaces as an exception on the next call and is handled by the catch rather than by
            ' explicit checks.
            oKey = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE", True).OpenSubKey(sKeyFolderName, True)
            sValue = oKey.GetValue(sKeyName).ToString()
        Catch ex As Exception
            oKey = Nothing
        End Try

        If oKey Is Nothing Then
            If bForceCreation Then
                ' CreateSubKey opens the key if it already exists, so this also covers the case
                ' where only the value was missing.
                oKey = My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE").CreateSubKey(sKeyFolderName)
                oKey.SetValue(sKeyName, sDefaultValue)
            End If
            ' Whenever the read failed, the default is returned, whether or not it was stored.
            sValue = sDefaultValue
        End If

        Return sValue
    End Function

    ''' <summary>
    ''' This also writes under HKEY_CURRENT_USER, not the local machine, and returns the value it
    ''' wrote. Exceptions from CreateSubKey or SetValue are not caught and reach the caller.
    ''' </summary>
    Public Function WriteALocalMachineRegistryKey(ByVal sKeyFolderName As String, ByVal sKeyName As String, ByVal sKeyValue As String) As String
        Dim oKey As Microsoft.Win32.RegistryKey

        Try
            oKey = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE", True).OpenSubKey(sKeyFolderName, True)
        Catch ex As Exception
            oKey = Nothing
        End Try

        If oKey Is Nothing Then
            oKey = My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE").CreateSubKey(sKeyFolderName)
        End If

        oKey.SetValue(sKeyName, sKeyValue)

        Return sKeyValue
    End Function

    ''' <summary>
    ''' Main uses this for the one-time startup flags. With bForceCreation True, the first call
    ''' stores the default: ("DimCirsoc201-05", "PrimerLogueo", "SI", True) returns "SI" and leaves
    ''' that value in the registry.
    ''' </summary>
    Public Function ReadCurrentUserRegistryKey(ByVal sKeyFolderName As String, ByVal sKeyName As String, ByVal sDefaultValue As String, ByVal bForceCreation As Boolean) As String
        Dim sValue As String
        Dim oKey As Microsoft.Win32.RegistryKey = Nothing

        sValue = ""
        Try
            oKey = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE", True).OpenSubKey(sKeyFolderName, True)
            sValue = oKey.GetValue(sKeyName).ToString()
        Catch ex As Exception
            oKey = Nothing
        End Try

        If oKey Is Nothing Then
            If bForceCreation Then
                oKey = My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE").CreateSubKey(sKeyFolderName)
                oKey.SetValue(sKeyName, sDefaultValue)
            End If
            sValue = sDefaultValue
        End If

        Return sValue
    End Function

    ''' <summary>
    ''' Creates the folder key when it is missing, then overwrites the value. A flag written here is
    ''' what the next ReadCurrentUserRegistryKey call returns.
    ''' </summary>
    Public Function WriteCurrentUserRegistryKey(ByVal sKeyFolderName As String, ByVal sKeyName As String, ByVal sKeyValue As String) As String
        Dim oKey As Microsoft.Win32.RegistryKey

        Try
            oKey = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE", True).OpenSubKey(sKeyFolderName, True)
        Catch ex As Exception
            oKey = Nothing
        End Try

        If oKey Is Nothing Then
            oKey = My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE").CreateSubKey(sKeyFolderName)
        End If
        oKey.SetValue(sKeyName, sKeyValue)

        Return sKeyValue
    End Function

    ''' <summary>
    ''' Captures the screen rectangle between the two corners and puts a 25-pixel white band on top
    ''' holding sTitle and the version. It then saves the image as a JPEG in gsPathArchivos or
    ''' copies it to the clipboard. The saved path is returned only when bSaveFile is True;
    ''' otherwise, or when no screen fits, it returns an empty string.
    ''' </summary>
    Public Function PrintReport(ByVal StartPosX As Integer, ByVal StartPosY As Integer, ByVal EndPosX As Integer, ByVal EndPosY As Integer, ByVal sTitle As String, ByVal bSaveFile As Boolean) As String
        Dim bm As Bitmap, flag As Boolean, sFilePath As String = ""

        Application.DoEvents() ' X11 without a compositor paints uncovered regions and newly shown controls only when their paint events are processed
        ' The first screen whose horizontal bounds contain both StartPosX and EndPosX is used, and
        ' vertical position is not checked. If no single screen fits, flag stays False and nothing
        ' is captured.
        For Each oScreen As Screen In Screen.AllScreens
            If StartPosX >= oScreen.Bounds.Left Then
                If EndPosX <= oScreen.Bounds.Right Then
                    ' The height adds 25 pixels for the title band: corners (100,50) and (500,350)
                    ' give a 400 x 325 bitmap.
                    bm = New Bitmap(Math.Abs(EndPosX - StartPosX), Math.Abs(EndPosY - StartPosY) + 25, System.Drawing.Imaging.PixelFormat.Format32bppArgb) ' libgdiplus (Mono) has no Format64bppArgb
                    Dim g As Graphics = Graphics.FromImage(bm)

                    ' The screen image goes below the band, at destination y 25, with the bitmap
                    ' height minus that band.
                    g.CopyFromScreen(StartPosX, StartPosY, 0, 25, New Size(bm.Width, bm.Height - 25)) ' Mono's CopyFromScreen fails on a region past the screen's edge

                    g.FillRectangle(Brushes.White, 0, 0, Math.Abs(StartPosX - EndPosX), 25)
                    g.DrawString(sTitle & "  -  Programa DimCIRSOC201-05 v" & String.Format("{0}", My.Application.Info.Version.Major) & "." & String.Format("{0}", My.Application.Info.Version.Minor) & IIf(My.Application.Info.Version.Build = 0 AndAlso My.Application.Info.Version.Revision = 0, "", "." & String.Format("{0}", My.Application.Info.Version.Build)) & IIf(My.Application.Info.Version.Revision = 0, "", "." & String.Format("{0}", My.Application.Info.Version.Revision)), New Font("Arial", 14), Brushes.Black, 10, 3)
                    flag = True
                    Exit For
                End If
            End If
        Next

        If flag Then
            If bSaveFile Then
                ' The Integer 1 is converted to the string "1". Both branches below assign sIndex
                ' before it is used.
                Dim sIndex As String = 1

                Dim ss As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
                ss = My.Computer.FileSystem.GetFiles(gsPathArchivos & "\", FileIO.SearchOption.SearchTopLevelOnly, sTitle & "*.jpg")
                If ss.Count <> 0 Then
                    ' Numbering starts at the count of matching files and is zero-padded to three
                    ' digits. With 2 matches the first try is ' - 002', then ' - 003' and so on
                    ' until a name is free. From 1000 upward no padding is added.
                    Dim nIndex As Integer = ss.Count
                    Do ' the count also takes other titles that begin alike, and misses deleted numbers
                        sIndex = nIndex
                        For nj As Integer = 1 To 3 - sIndex.Length
                            sIndex = "0" & sIndex
                        Next

                        sIndex = " - " & sIndex
                        nIndex += 1
                    Loop While IO.File.Exists(IO.Path.Combine(gsPathArchivos, sTitle & sIndex & ".jpg"))
                Else
                    ' Without a match the file is saved as '<title>.jpg' with no number.
                    sIndex = ""
                End If

                bm.Save(IO.Path.Combine(gsPathArchivos, sTitle & sIndex & ".jpg"), System.Drawing.Imaging.ImageFormat.Jpeg) ' libgdiplus (Mono) does not map a backslash in the path
                ' This is the same path Save just wrote, returned so the caller can use the saved
                ' file.
                sFilePath = IO.Path.Combine(gsPathArchivos, sTitle & sIndex & ".jpg")
            Else
                ' In clipboard mode the function returns an empty string.
                Clipboard.SetImage(bm)
            End If
        Else
            ' Reached when no single screen holds the rectangle horizontally; the function then
            ' returns an empty string.
            MsgBox("El formulario del programa está compartido por 2 pantallas, ubíquelo íntegramente en alguna de las dos.", MsgBoxStyle.Critical, "Atención")
        End If

        Return sFilePath
    End Function

    ''' <summary>
    ''' Returns True only when the ping reply status is Success. A timeout, an unreachable host or
    ''' any exception, such as an unresolvable name, gives False, which keeps Main's retry loop
    ''' asking.
    ''' </summary>
    Private Function CheckForInternetConnection() As Boolean
        Dim ping As New System.Net.NetworkInformation.Ping()
        Try
            Dim reply As System.Net.NetworkInformation.PingReply = ping.Send(My.Settings.HostConexionInternet)

            Return reply.Status = System.Net.NetworkInformation.IPStatus.Success
        Catch
            Return False
        End Try
    End Function

End Module
