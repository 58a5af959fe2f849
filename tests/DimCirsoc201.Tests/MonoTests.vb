''' <summary>
''' Drives the main form through xUnit facts that test its shared grid behaviour and its image
''' saving. The first fact writes one value into column 1 of each loads or reinforcement grid. It
''' checks that the cell is rewritten once in a shorter form, and that the grid's hide-results flag,
''' set and read by name through Asignar and Campo, is cleared by the edit. The second fact saves
''' the design tab three times into a fresh temporary folder and checks the numbered file names in
''' the collected messages. It then samples pixels of the first saved image to check that the
''' materials panel was drawn.
''' </summary>
Public Class MonoTests

    <Fact>
    Public Sub CargaEscritaEnCadaGrillaSeFormateaUnaVezYOcultaResultados()
        Using frm As New frmPrincipal
            frm.Show()
            For Each g In {New With {.Grilla = frm.dgvEsfuerzos_F, .Bandera = "mbOcultarResultados_F", .Texto = "12.50", .Esperado = "12.5"},
                           New With {.Grilla = frm.dgvEsfuerzos_V, .Bandera = "mbOcultarResultados_V", .Texto = "12.50", .Esperado = "12.5"},
                           New With {.Grilla = frm.dgvEsfuerzos_C, .Bandera = "mbOcultarResultados_C", .Texto = "12.50", .Esperado = "12.5"},
                           New With {.Grilla = frm.dgvEsfuerzos_O, .Bandera = "mbOcultarResultados_O", .Texto = "12.50", .Esperado = "12.5"},
                           New With {.Grilla = frm.dgvArmaduras_V, .Bandera = "mbOcultarResultados_V", .Texto = "0.0160", .Esperado = "0.016"}}
                Dim iEventos As Integer = 0
                ' Only raises for column 1 are counted. The expected 2 is the test's own write
                ' plus one rewrite with the formatted text, so a reformat that fired again on its
                ' own change would make the count 3.
                Dim h As DataGridViewCellEventHandler = Sub(s, e) If e.ColumnIndex = 1 Then iEventos += 1
                If g.Grilla.RowCount = 0 Then g.Grilla.RowCount = 1
                ' dgvArmaduras_V shares the flag mbOcultarResultados_V with dgvEsfuerzos_V, so the
                ' flag is raised again before each grid is edited.
                Asignar(frm, g.Bandera, True)
                AddHandler g.Grilla.CellValueChanged, h
                g.Grilla.Rows(0).Cells(1).Value = g.Texto
                RemoveHandler g.Grilla.CellValueChanged, h
                Assert.Equal(g.Esperado, g.Grilla.Rows(0).Cells(1).Value)
                Assert.Equal(2, iEventos)
                Assert.False(Campo(frm, g.Bandera), g.Grilla.Name)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub GuardarEscribeLaImagenConElTituloYNumeraLaSiguiente()
        Dim sCarpeta = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(sCarpeta)
        Dim rMateriales As Drawing.Rectangle, lTextos As New List(Of String)
        Using frm As New frmPrincipal
            frm.Show()
            frm.tabPrincipal.SelectedTab = frm.tabFCRectaDimensionamiento
            gsPathArchivos = sCarpeta
            For i = 1 To 2
                lTextos.AddRange(Responder("Viga V1", Sub() Invocar(frm, "btnGuardar_F_Click", frm.btnGuardar_F, EventArgs.Empty)))
            Next
            ' "Viga V2.jpg" deleted and "Viga V2 - 001.jpg" left: the count (1) names the file that is left.
            IO.File.WriteAllText(IO.Path.Combine(sCarpeta, "Viga V2 - 001.jpg"), "")
            lTextos.AddRange(Responder("Viga V2", Sub() Invocar(frm, "btnGuardar_F_Click", frm.btnGuardar_F, EventArgs.Empty)))
            ' Where the capture put the materials panel, relative to the image (the title band is 25 px high).
            rMateriales = frm.tabFCRectaDimensionamiento.RectangleToScreen(frm.pnlMateriales_F.Bounds)
            ' Form content at screen point (Left + 10, Top + 57) lands at y = 25 in the image,
            ' below the title band, so the shift is Left + 10 across and Top + 32 down.
            rMateriales.Offset(-(frm.Left + 10), -(frm.Top + 57 - 25))
        End Using
        Assert.True(IO.File.Exists(IO.Path.Combine(sCarpeta, "Viga V1.jpg")))
        Assert.True(IO.File.Exists(IO.Path.Combine(sCarpeta, "Viga V1 - 001.jpg")))
        Assert.Contains("Acción realizada: Se ha guardado el archivo '" & IO.Path.Combine(sCarpeta, "Viga V1 - 001.jpg"), lTextos)
        Assert.Contains("Acción realizada: Se ha guardado el archivo '" & IO.Path.Combine(sCarpeta, "Viga V2 - 002.jpg"), lTextos)
        ' The capture is taken on white; the panel (pale green, black text) must cover most of its place.
        Using bm As New Drawing.Bitmap(IO.Path.Combine(sCarpeta, "Viga V1.jpg"))
            ' Clipping keeps GetPixel inside the bitmap, which throws for points outside it. More
            ' than half of the clipped area must be non-white: a 200 × 100 area needs over 10000
            ' pixels with red below 225.
            rMateriales.Intersect(New Drawing.Rectangle(0, 0, bm.Width, bm.Height))
            Dim iPintados = Enumerable.Range(rMateriales.Left, rMateriales.Width).Sum(Function(x) Enumerable.Range(rMateriales.Top, rMateriales.Height).Count(Function(y) bm.GetPixel(x, y).R < 225))
            Assert.True(iPintados > rMateriales.Width * rMateriales.Height \ 2, iPintados & " of " & rMateriales.ToString())
        End Using
    End Sub

End Class
