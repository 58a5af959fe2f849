Option Compare Text

Imports System.Reflection

Public NotInheritable Class frmSplash
    '- - - - -
    Public nSecs As Byte = 5
    Public msEstado As String
    ''' <summary>
    ''' Registry flag read at load: "1" means the previous run installed an update and restarted
    ''' itself, any other value means no update is pending confirmation.
    ''' </summary>
    Private msActualizacionChequeada As String
    Private mbNuevaVersion As Boolean
    ''' <summary>
    ''' Date of the last finished update check in yyyyMMdd form, compared as text with today's date
    ''' so the check runs at most once a day.
    ''' </summary>
    Private msFechaChequeo As String
    ''' <summary>
    ''' Lets the Activated handler run its refresh and update check only once, although Activated
    ''' fires every time the form regains focus.
    ''' </summary>
    Private mbFirstTime As Boolean = True
    '- - - - -
    Private m_RemotePath As String = ""
    Private m_UpdateFileName As String = "Update.txt"
    Private m_ErrorMessage As String = "There was a problem runing the Auto Update."
    '- - - - -
    Public ReadOnly Property NuevaVersion As Boolean
        Get
            ' True only when Load found the flag left by a self-restart after an update.
            Return mbNuevaVersion
        End Get
    End Property

    Private Sub frmSplash_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Version.Text = "Versión " & String.Format(My.Application.Info.Version.Major) & "." & String.Format(My.Application.Info.Version.Minor) & IIf(My.Application.Info.Version.Build = 0 AndAlso My.Application.Info.Version.Revision = 0, "", "." & String.Format(My.Application.Info.Version.Build)) & IIf(My.Application.Info.Version.Revision = 0, "", "." & String.Format(My.Application.Info.Version.Revision)) & vbCrLf & My.Application.Info.Copyright
        '
        'Borra los archivos que estan marcados para borrar
        '
        Call BorrarArchivosBasura()
        '
        '   Si ya corrio la rutina de Actualización hoy, no vuelve a correr
        '
        msActualizacionChequeada = Main.ReadCurrentUserRegistryKey("DimCirsoc201-05", "ActualizacionChequeada", "0", True)
        msFechaChequeo = Main.ReadCurrentUserRegistryKey("DimCirsoc201-05", "FechaChequeo", "", True)
        If msActualizacionChequeada = "0" Then
            ' Already checked today, so the splash just runs its timer; the download itself is
            ' left to the Activated handler so the form is painted first.
            If msFechaChequeo = Format(Today, "yyyyMMdd") Then
                '   El control Updating.Text = "" es para que bugeé y haga un refresh de todo el formulario.
                '   Si no se pone titila al principio por la primera carga cuando se muestra el logotipo en el splash
                '
                Updating.Text = ""
                Timer1.Enabled = True
                Return
            Else
                Updating.Text = "Buscando actualizaciones ...."
            End If
        Else
            ' The flag is reset at once so that only the first launch after the update reports the
            ' new version.
            Call WriteCurrentUserRegistryKey("DimCirsoc201-05", "ActualizacionChequeada", "0")
            Updating.Text = "Nueva versión actualizada"
            mbNuevaVersion = True
            Timer1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' FormClosing cancels every close request, so Close is followed here by Dispose.
    ''' </summary>
    Private Sub Close_Form()
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub BorrarArchivosBasura()
        Try
            ' Searches subfolders as well, so it also collects files that UpdateFiles renamed to
            ' .ToDelete on a previous run; errors are swallowed so a locked file cannot stop
            ' startup.
            For Each File In My.Computer.FileSystem.GetFiles(Application.StartupPath, FileIO.SearchOption.SearchAllSubDirectories, "*.ToDelete")
                My.Computer.FileSystem.DeleteFile(File, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            Next
        Catch ex As Exception

        End Try
    End Sub
    '
    '   Para que aparezca unos segundos
    '
    Dim i As Byte
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' i starts at 0 and grows by one per tick, so with nSecs = 5 the form closes on the sixth
        ' tick.
        If i >= nSecs Then
            Timer1.Stop()
            Timer1.Enabled = False
            Call Close_Form()
            Return
        Else
            i += 1
        End If
    End Sub

    Private Sub frmSplash_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim nResult As Integer
        '
        '   Solo lo hace una vez, de esta manera no hace el refresh cada ciclo que da el timer
        '
        If mbFirstTime Then
            mbFirstTime = False
            Call Me.Refresh()
            '   Si ya corrio la rutina de Actualización hoy, no vuelve a correr
            '
            If msActualizacionChequeada = "0" Then
                If msFechaChequeo <> Format(Today, "yyyyMMdd") Then
                    ' The property setters store these values in the fields that UpdateFiles reads
                    ' when it is called with an empty path.
                    RemotePath = "https://www.estructurasejemplo.example/"
                    UpdateFileName = "MyUpdate2.txt"
                    ErrorMessage = "Hubo problemas al intentar actualizar el software."
                    '
                    nResult = UpdateFiles("")
                    ' 1 means the files were replaced and a new process started, so this instance
                    ' exits after recording the date; on its next start, Load sees the flag set to
                    ' "1".
                    If nResult = 1 Then
                        Call Me.Refresh()
                        Call WriteCurrentUserRegistryKey("DimCirsoc201-05", "ActualizacionChequeada", "1")
                        Call WriteCurrentUserRegistryKey("DimCirsoc201-05", "FechaChequeo", Format(Today, "yyyyMMdd"))
                        Environment.Exit(0)
                    ElseIf nResult = 2 Then
                        ' No date is written here, so the check is retried on the next launch.
                        Updating.Text = "No se pudo conectar a Internet"
                        Call Updating.Refresh()
                        Timer1.Enabled = True
                    ElseIf nResult = 3 Then
                        Updating.Text = "No hay actualizaciones disponibles"
                        Call WriteCurrentUserRegistryKey("DimCirsoc201-05", "FechaChequeo", Format(Today, "yyyyMMdd"))
                        Call Updating.Refresh()
                        Timer1.Enabled = True
                    ElseIf nResult = 4 Then
                        Updating.Text = "Error al intentar actualizar la versión"
                        Call WriteCurrentUserRegistryKey("DimCirsoc201-05", "FechaChequeo", Format(Today, "yyyyMMdd"))
                        Call Updating.Refresh()
                        Timer1.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub frmSplash_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Returns 1 when updated and restarted, 2 when offline, 3 when the remote executable is not
    ''' newer, and 4 when any exception occurs during the update.
    ''' </summary>
    Private Function UpdateFiles(Optional ByVal RemotePath As String = "") As Integer
        If RemotePath = "" Then
            RemotePath = m_RemotePath
        Else
            m_RemotePath = RemotePath
        End If
        Dim nRetValue As Integer = 0
        Dim AssemblyName As String = Assembly.GetEntryAssembly().GetName().Name
        Dim ToDeleteExtension As String = ".ToDelete"
        Dim RemoteUri As String
        Dim MyWebClient As New System.Net.WebClient
        Try
            ' Dir with Normal attributes only scans the startup folder itself; failures on single
            ' files are ignored so the rest are still tried.
            Dim ToDeleteFile As String = Dir(Application.StartupPath & "\*" & ToDeleteExtension, FileAttribute.Normal)
            Do While ToDeleteFile <> ""
                Try
                    System.IO.File.Delete(Application.StartupPath & "\" & ToDeleteFile)
                Catch ex As Exception
                End Try
                ToDeleteFile = Dir()
            Loop
            If CheckForInternetConnection() Then
                ' Files are looked up under a folder named after the entry assembly, below the
                ' remote path.
                RemoteUri = RemotePath & AssemblyName & "/"
                Dim Contents As String = MyWebClient.DownloadString(RemoteUri & UpdateFileName)
                ' Lines are split on LF, text after an apostrophe is dropped as a comment, blank
                ' lines are skipped, and the rest is rejoined with CR and split again so that
                ' FileList holds only meaningful "name;version" entries.
                Dim FileList() As String = Split(Contents, vbLf)
                Contents = ""
                Dim FileInfo() As String
                For Each FileLine As String In FileList
                    If InStr(FileLine, "'") <> 0 Then
                        FileLine = Strings.Left(FileLine, InStr(FileLine, "'") - 1)
                    End If
                    If FileLine.Trim() <> "" Then
                        If Contents <> "" Then
                            Contents &= vbCr
                        End If
                        Contents &= FileLine.Trim()
                    End If
                Next
                FileList = Split(Contents, vbCr)
                FileInfo = Split(FileList(0), ";")
                ' The first entry must name this executable and carry a higher version than
                ' ProductVersion; only then is every listed file processed.
                If Application.StartupPath.ToLower() & "\" & FileInfo(0).ToLower() = Application.ExecutablePath.ToLower() AndAlso GetVersion(FileInfo(1)) > GetVersion(Application.ProductVersion) Then
                    For Each FileLine As String In FileList
                        FileInfo = Split(FileLine, ";")
                        Dim MoveExisting As Boolean = False
                        Dim DownloadNew As Boolean = False
                        Dim TempFileName As String = Application.StartupPath & "\" & Guid.NewGuid().ToString("N")
                        Dim DestFileName As String = Application.StartupPath & "\" & FileInfo(0).Trim()
                        Dim FileExists As Boolean = System.IO.File.Exists(DestFileName)
                        ' A name with no version is always downloaded, and an existing copy is
                        ' moved aside first.
                        If FileInfo.Length = 1 Then
                            DownloadNew = True
                            MoveExisting = FileExists
                        ElseIf FileInfo(1).Trim() = "delete" Then
                            MoveExisting = FileExists
                        ElseIf FileInfo(1).Trim() = "?" Then
                            DownloadNew = Not FileExists
                        ElseIf FileExists Then
                            Dim FileVersion As FileVersionInfo = FileVersionInfo.GetVersionInfo(DestFileName)
                            DownloadNew = GetVersion(FileInfo(1).Trim()) > GetVersion(CStr(FileVersion.FileMajorPart) & "." & CStr(FileVersion.FileMinorPart) & "." & CStr(FileVersion.FileBuildPart) & "." & CStr(FileVersion.FilePrivatePart))
                            MoveExisting = DownloadNew
                        Else
                            DownloadNew = True
                        End If
                        If DownloadNew Then
                            Updating.Text = "Descargando " & FileInfo(0)
                            Me.Refresh()
                            Application.DoEvents()
                            ' Downloading to a 32-digit GUID name first means a failed download
                            ' leaves the existing file in place before anything is moved.
                            MyWebClient.DownloadFile(RemoteUri & FileInfo(0), TempFileName)
                        End If
                        If MoveExisting Then
                            ' A file that is in use can still be renamed, so the old copy becomes
                            ' GUID.ToDelete and is deleted on a later start.
                            System.IO.File.Move(DestFileName, TempFileName & ToDeleteExtension)
                        End If
                        If DownloadNew Then
                            System.IO.File.Move(TempFileName, DestFileName)
                        End If
                    Next
                    Updating.Text = "Reiniciando el programa..."
                    Me.Refresh()
                    Application.DoEvents()
                    ' Command() passes this run's arguments to the restarted instance.
                    Process.Start(Application.ExecutablePath, Command())
                    nRetValue = 1
                Else
                    nRetValue = 3
                End If
            Else
                nRetValue = 2
            End If
        Catch ex As Exception
            nRetValue = 4
        Finally
            MyWebClient.Dispose()
        End Try
        Return nRetValue
    End Function

    Private Property RemotePath() As String
        Get
            Return m_RemotePath
        End Get
        Set(ByVal value As String)
            m_RemotePath = value
        End Set
    End Property

    Private Property UpdateFileName() As String
        Get
            Return m_UpdateFileName
        End Get
        Set(ByVal value As String)
            m_UpdateFileName = value
        End Set
    End Property

    Private Property ErrorMessage() As String
        Get
            Return m_ErrorMessage
        End Get
        Set(ByVal value As String)
            m_ErrorMessage = value
        End Set
    End Property

    Private Function GetVersion(ByVal Version As String) As String
        Dim Result As String = Nothing
        Dim Parts() As String = Split(Version, ".")
        ' Each part is padded to five digits, and missing or empty trailing parts become 00000,
        ' giving a 20-character string that compares correctly as text: "1.2." becomes
        ' 00001000020000000000. Input with more than five parts returns Nothing.
        Select Case UBound(Parts)
            Case 0
                Result = String.Format("{0:00000}", Int(Parts(0))) & "000000000000000"
            Case 1
                If Parts(1) = "" Then
                    Result = String.Format("{0:00000}", Int(Parts(0))) & "000000000000000"
                Else
                    Result = String.Format("{0:00000}{1:00000}", Int(Parts(0)), Int(Parts(1))) & "0000000000"
                End If
            Case 2
                If Parts(2) = "" Then
                    Result = String.Format("{0:00000}{1:00000}", Int(Parts(0)), Int(Parts(1))) & "0000000000"
                Else
                    Result = String.Format("{0:00000}{1:00000}{2:00000}", Int(Parts(0)), Int(Parts(1)), Int(Parts(2))) & "00000"
                End If
            Case 3
                If Parts(3) = "" Then
                    Result = String.Format("{0:00000}{1:00000}{2:00000}", Int(Parts(0)), Int(Parts(1)), Int(Parts(2))) & "00000"
                Else
                    Result = String.Format("{0:00000}{1:00000}{2:00000}{3:00000}", Int(Parts(0)), Int(Parts(1)), Int(Parts(2)), Int(Parts(3)))
                End If
            ' With five parts the fifth one is ignored.
            Case 4
                Result = String.Format("{0:00000}{1:00000}{2:00000}{3:00000}", Int(Parts(0)), Int(Parts(1)), Int(Parts(2)), Int(Parts(3)))
        End Select
        Return Result
    End Function

    Private Function CheckForInternetConnection() As Boolean
        Try
            Using Client As New System.Net.WebClient()
                ' Any successful open of the stream counts as being online; any exception counts
                ' as offline.
                Using Stream = Client.OpenRead("http://www.google.com")
                    Return True
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
