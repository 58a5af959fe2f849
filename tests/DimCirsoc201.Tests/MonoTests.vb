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
                Dim h As DataGridViewCellEventHandler = Sub(s, e) If e.ColumnIndex = 1 Then iEventos += 1
                If g.Grilla.RowCount = 0 Then g.Grilla.RowCount = 1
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
        Using frm As New frmPrincipal
            frm.Show()
            gsPathArchivos = sCarpeta
            For i = 1 To 2
                Responder("Viga V1", Sub() Invocar(frm, "btnGuardar_F_Click", frm.btnGuardar_F, EventArgs.Empty))
            Next
        End Using
        Assert.True(IO.File.Exists(IO.Path.Combine(sCarpeta, "Viga V1.jpg")))
        Assert.True(IO.File.Exists(IO.Path.Combine(sCarpeta, "Viga V1 - 001.jpg")))
    End Sub

End Class
