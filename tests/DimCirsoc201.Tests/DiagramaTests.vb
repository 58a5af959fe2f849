''' <summary>
''' Opens the interaction diagram from the verification tab for one known section and inspects it:
''' the chart's series are read back as points, and its save button must write an image.
''' AbrirDiagrama hands the open window to each check through ConDialogo, whose timer finds it while
''' the click that opened it is still running. The asserts run after the window is closed.
''' </summary>
Public Class DiagramaTests

    ''' <summary>
    ''' Verifica en la solapa Verificación una sección rectangular 0.20 x 0.50 (3 cm2 a 0.21 m, 6 cm2 a
    ''' 0.04 m; Pu = 300 kN, Mu = 60 kNm, que verifica) y abre su "Diagrama de interacción"; la acción
    ''' recibe la ventana abierta, que se cierra después.
    ''' </summary>
    Private Sub AbrirDiagrama(ByVal accion As Action(Of frmDiagramaInteraccion))
        Using frm As New frmPrincipal
            frm.Show()
            frm.tabPrincipal.SelectedTab = frm.TabFCRectaVerificacion
            Invocar(frm, "picMenu1_V_Click", frm.picMenu_V1, EventArgs.Empty)
            ' Adds a second reinforcement row, so that rows 0 and 1 of dgvArmaduras_V both exist.
            frm.btnAgregar_A.PerformClick()
            frm.dgvArmaduras_V.Rows(0).Cells(1).Value = "0.21"
            frm.dgvArmaduras_V.Rows(0).Cells(2).Value = "3"
            frm.dgvArmaduras_V.Rows(1).Cells(1).Value = "0.04"
            frm.dgvArmaduras_V.Rows(1).Cells(2).Value = "6"
            frm.dgvEsfuerzos_V.Rows(0).Cells(1).Value = "300"
            frm.dgvEsfuerzos_V.Rows(0).Cells(2).Value = "60"
            Responder(Nothing, Sub() frm.btnCalcular_V.PerformClick())
            Assert.True(frm.btnDiagramaInteraccion_V.Visible)

            ConDialogo(Sub() frm.btnDiagramaInteraccion_V.PerformClick(), accion)
        End Using
    End Sub

    <Fact>
    Public Sub VerificacionMuestraLasCurvasNominalYDeDiseñoConLaCargaDentro()
        Dim aDiseño As Drawing.PointF() = Nothing, aNominal As Drawing.PointF() = Nothing, aCargas As Drawing.PointF() = Nothing
        AbrirDiagrama(Sub(oDiagrama)
                          oDiagrama.chkMostrarDiagramaResistenciasNominales.Checked = True
                          aDiseño = Puntos(oDiagrama, "InteraccionDiseño")
                          aNominal = Puntos(oDiagrama, "InteraccionNominal")
                          aCargas = Puntos(oDiagrama, "Solicitaciones")
                      End Sub)
        Assert.True(aDiseño.Length > 10)
        Assert.True(aNominal.Length > 10)
        ' Design strength is the nominal strength reduced by Φ, so the nominal curve reaches a
        ' higher Pu.
        Assert.True(aNominal.Max(Function(p) p.Y) > aDiseño.Max(Function(p) p.Y))
        ' Loads are plotted with Mu on X and Pu on Y, hence (60, 300).
        Assert.Equal(New Drawing.PointF(60, 300), aCargas(0))
        Assert.True(Dentro(aCargas(0), aDiseño))
    End Sub

    <Fact>
    Public Sub GuardarDelDiagramaEscribeLaImagen()
        Dim sCarpeta = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(sCarpeta)
        Dim lTextos As List(Of String) = Nothing
        AbrirDiagrama(Sub(oDiagrama)
                          ' This is set inside the action, while the window is open and before
                          ' Guardar, so the image lands in the fresh temporary folder.
                          gsPathArchivos = sCarpeta
                          ' Answers the name prompt with "Columna C1", which becomes the file name
                          ' checked below.
                          lTextos = Responder("Columna C1", Sub() oDiagrama.btnGuardar_D.PerformClick())
                      End Sub)
        Assert.True(IO.File.Exists(IO.Path.Combine(sCarpeta, "Columna C1.jpg")))
        Assert.Contains(lTextos, Function(s) s.StartsWith("Acción realizada"))
    End Sub

    Private Function Puntos(ByVal oDiagrama As frmDiagramaInteraccion, ByVal sSerie As String) As Drawing.PointF()
        Return oDiagrama.Chart1.Series(sSerie).Points.Select(Function(p) New Drawing.PointF(p.XValue, p.YValues(0))).ToArray()
    End Function

    ''' <summary>
    ''' Punto dentro del polígono (cruces de una semirrecta horizontal con sus lados).
    ''' </summary>
    Private Function Dentro(ByVal p As Drawing.PointF, ByVal aPoligono As Drawing.PointF()) As Boolean
        Dim bDentro As Boolean
        For i = 0 To aPoligono.Length - 1
            Dim a = aPoligono(i), b = aPoligono((i + 1) Mod aPoligono.Length)
            ' An edge counts when its ends lie on opposite sides of p.Y, which also rules out a
            ' zero b.Y − a.Y, and when it crosses that height to the right of p.X. For the square
            ' (0,0), (10,0), (10,10), (0,10) and p = (5,5), only the edge at X = 10 counts: one
            ' crossing, so p is inside.
            If (a.Y > p.Y) <> (b.Y > p.Y) AndAlso p.X < a.X + (p.Y - a.Y) * (b.X - a.X) / (b.Y - a.Y) Then bDentro = Not bDentro
        Next
        Return bDentro
    End Function

End Class
