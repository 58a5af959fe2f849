Public Class frmPandeoCargas
    Private mbDatosCorrectos As Boolean
    Private mbModificado As Boolean
    Private mbCancelado As Boolean
    ''' <summary>
    ''' Stays False while Load fills the grid, so those rows are not taken as user edits.
    ''' </summary>
    Private mbEditing As Boolean

    ''' <summary>
    ''' True si se cerró la ventana presionando el boton aceptar
    ''' y luego de ingresar los datos, pasaron todas las validaciones.
    ''' </summary>
    Public ReadOnly Property DatosCorrectos() As Boolean
        Get
            Return mbDatosCorrectos
        End Get
    End Property

    Public ReadOnly Property Modificado() As Boolean
        Get
            Modificado = mbModificado
        End Get
    End Property

    Public ReadOnly Property Cancelado() As Boolean
        Get
            Cancelado = mbCancelado
        End Get
    End Property

    Private Sub frmPandeoCargas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        'Cargar la grilla con los estados actuales
        ' gsEstado_P(0) stays Nothing until a correct Aceptar fills the arrays.
        If IsNothing(Main.gsEstado_P(0)) Then
            dgvCargas.Rows.Add()
            dgvCargas.Rows(0).Cells(0).Value = 1
        Else
            For i = 0 To UBound(Main.gsEstado_P)
                ' A Cm of -99 means "not given" and is shown empty.
                dgvCargas.Rows.Add(Main.gsEstado_P(i), Format(Main.gfPu_P(i), "0.###"), _
                                   Format(Main.gfMuxTop_P(i), "0.###"), Format(Main.gfMuyTop_P(i), "0.###"), _
                                   Format(Main.gfMuxBottom_P(i), "0.###"), Format(Main.gfMuyBottom_P(i), "0.###"), _
                                   Format(Main.gfBetaP_P(i), "0.###"), _
                                   IIf(Main.gfCmx_P(i) = -99, "", Format(Main.gfCmx_P(i), "0.###")), _
                                   IIf(Main.gfCmy_P(i) = -99, "", Format(Main.gfCmy_P(i), "0.###")))
            Next
            If dgvCargas.RowCount > 1 Then lblPegar.SendToBack()
        End If
        'Posibilidad de pegar. Solo si está habilitado pegar
        btnAgregar.Enabled = Val(Mid(gsHabilitaciones, 7, 1))
        If InStr(gsHabilitaciones, "peg", CompareMethod.Text) > 0 Then
            If Val(Mid(gsHabilitaciones, 7, 1)) = 0 Then lblPegar.Text &= vbNewLine & "(inhabilitado)"
        End If

        mbEditing = True
    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        dgvCargas.Rows.Add()

        'Actualizar el numero de estado a ingresar
        If Val(dgvCargas.Rows(dgvCargas.RowCount - 2).Cells(0).Value) <> Nothing Then
            dgvCargas.Rows(dgvCargas.RowCount - 1).Cells(0).Value = Val(dgvCargas.Rows(dgvCargas.RowCount - 2).Cells(0).Value) + 1
        End If

        'Ir a la celda del nuevo estado
        dgvCargas.CurrentCell = dgvCargas.Item(0, dgvCargas.RowCount - 1)

        'Que desaparezca la etiqueta que sugiere pegar
        lblPegar.SendToBack()
        mbModificado = True
    End Sub

    Private Sub btnQuitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitar.Click
        ' The grid is never reduced below one row.
        If dgvCargas.RowCount = 1 Then Exit Sub

        dgvCargas.Rows.RemoveAt(dgvCargas.RowCount - 1)

        'Ir al último estado
        dgvCargas.CurrentCell = dgvCargas.Item(0, dgvCargas.RowCount - 1)

        If dgvCargas.RowCount = 1 Then
            'Hacer que aparezca la etiqueta que sugiere pegar
            lblPegar.BringToFront()
        End If
        mbModificado = True
    End Sub

    Private Sub btnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrar.Click
        dgvCargas.Rows.Clear()
        dgvCargas.Rows.Add()
        dgvCargas.Rows(0).Cells(0).Value = 1

        'Que aparezca la etiqueta que sugiere pegar, por haber borrado todos los estados
        lblPegar.BringToFront()
        mbModificado = True
    End Sub

    Private Sub dgvCargas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvCargas.KeyDown
        If e.KeyCode = Keys.V And e.Control Then
            If Val(Mid(gsHabilitaciones, 7, 1)) = 1 Then
                lblPegar.SendToBack()
                frmPrincipal.PasteData(dgvCargas, 8)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only numeric text is reformatted: anything else is left as typed for Aceptar to point out,
    ''' and an empty Cm stays empty (not given).
    ''' </summary>
    Private Sub dgvCargas_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCargas.CellValueChanged
        If e.RowIndex <> -1 Then
            If e.ColumnIndex <> 0 AndAlso IsNumeric(dgvCargas(e.ColumnIndex, e.RowIndex).Value) Then frmPrincipal.FormatearCelda(dgvCargas(e.ColumnIndex, e.RowIndex), "0.###")
            If mbEditing = True Then mbModificado = True
        End If
    End Sub

    ''' <summary>
    ''' Validates and saves only when something was modified. Aceptar with no edits closes without
    ''' saving and leaves DatosCorrectos False.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim i As Integer
        Dim iUltimo As Integer
        'Verificar los datos
        If mbModificado = True Then
            ' Keeps the dialog open on the cell VerificarDatos rejected. A failure writes nothing.
            If VerificarDatos() = False Then Exit Sub
            mbDatosCorrectos = True
            'Salvar los datos: la fila i es el estado i
            iUltimo = dgvCargas.RowCount - 1
            ReDim Main.gsEstado_P(iUltimo)
            ReDim Main.gfPu_P(iUltimo)
            ReDim Main.gfMuxTop_P(iUltimo)
            ReDim Main.gfMuyTop_P(iUltimo)
            ReDim Main.gfMuxBottom_P(iUltimo)
            ReDim Main.gfMuyBottom_P(iUltimo)
            ReDim Main.gfBetaP_P(iUltimo)
            ReDim Main.gfCmx_P(iUltimo)
            ReDim Main.gfCmy_P(iUltimo)
            For i = 0 To iUltimo
                With dgvCargas.Rows(i)
                    ' Appending "" turns an empty cell (Nothing or DBNull) into "", which Val reads as 0.
                    Main.gsEstado_P(i) = .Cells(0).Value.ToString
                    Main.gfPu_P(i) = Val(.Cells(1).Value & "")
                    Main.gfMuxTop_P(i) = Val(.Cells(2).Value & "")
                    Main.gfMuyTop_P(i) = Val(.Cells(3).Value & "")
                    Main.gfMuxBottom_P(i) = Val(.Cells(4).Value & "")
                    Main.gfMuyBottom_P(i) = Val(.Cells(5).Value & "")
                    Main.gfBetaP_P(i) = Val(.Cells(6).Value & "")
                    ' An empty Cm is stored as -99: the calculation then computes it.
                    Main.gfCmx_P(i) = IIf(Trim(.Cells(7).Value & "") = "", -99, Val(.Cells(7).Value & ""))
                    Main.gfCmy_P(i) = IIf(Trim(.Cells(8).Value & "") = "", -99, Val(.Cells(8).Value & ""))
                End With
            Next
        End If
        ' No DialogResult is set before Close, so a modal caller sees Cancel either way. Callers
        ' should read DatosCorrectos and Cancelado instead.
        Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        mbCancelado = True
        Close()
    End Sub

    ''' <summary>
    ''' Checks the rows as ChequearDatos_O does. The first fault shows a message, selects its cell
    ''' and returns False. An empty cell counts as zero.
    ''' </summary>
    Private Function VerificarDatos() As Boolean
        Dim iFilas As Integer
        Dim iColumna As Integer
        Dim msg As String

        For iFilas = 0 To dgvCargas.RowCount - 1
            For iColumna = 1 To 8
                If Trim(dgvCargas(iColumna, iFilas).Value & "") <> "" AndAlso Not IsNumeric(dgvCargas(iColumna, iFilas).Value) Then
                    dgvCargas.CurrentCell = dgvCargas(iColumna, iFilas)
                    MsgBox("Valor incorrecto de " & dgvCargas.Columns(iColumna).HeaderText & " para el estado " & dgvCargas(0, iFilas).Value & ", ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                    Return False
                End If
            Next
            If Val(dgvCargas(1, iFilas).Value & "") = 0 AndAlso Val(dgvCargas(2, iFilas).Value & "") = 0 AndAlso Val(dgvCargas(3, iFilas).Value & "") = 0 AndAlso _
               Val(dgvCargas(4, iFilas).Value & "") = 0 AndAlso Val(dgvCargas(5, iFilas).Value & "") = 0 Then
                dgvCargas.CurrentCell = dgvCargas(1, iFilas)
                MsgBox("Valor incorrecto de Pu o de los momentos para el estado " & dgvCargas(0, iFilas).Value & ", ingrese un valor válido.", MsgBoxStyle.Critical, "Atención")
                Return False
            End If
        Next

        ' A state without number takes the previous one plus one.
        msg = "//*//"
        For iFilas = 0 To dgvCargas.RowCount - 1
            If Val(dgvCargas(0, iFilas).Value & "") = 0 Then
                If iFilas = 0 Then
                    dgvCargas(0, iFilas).Value = 1
                Else
                    dgvCargas(0, iFilas).Value = Val(dgvCargas(0, iFilas - 1).Value & "") + 1
                End If
            End If
            If InStr(msg, "//*//" & dgvCargas(0, iFilas).Value.ToString & "//*//", CompareMethod.Text) > 0 Then
                dgvCargas.CurrentCell = dgvCargas(0, iFilas)
                MsgBox("Se ha encontrado un valor repetido: es el estado de carga " & dgvCargas(0, iFilas).Value.ToString & ", corríjalo.", MsgBoxStyle.Critical, "Atención")
                Return False
            End If
            msg = msg & dgvCargas(0, iFilas).Value.ToString & "//*//"
        Next

        Return True
    End Function
End Class
