''' <summary>
''' Modal dialog that asks for the angle λ between the resultant moment and the moment in X. The
''' user can type the angle or click a load state in a list, which copies that state's angle into
''' the text box. The caller must set Estados and EstadosAngulos before the form loads. After the
''' form closes, the caller reads AnguloLambda and Cancelado.
''' </summary>
Public Class frmDiagramaPM

    Private mfAnguloLambda As Double
    Private msEstados() As String
    ''' <summary>
    ''' Parallel to msEstados: the state shown at list position i takes its angle from element i
    ''' here.
    ''' </summary>
    Private mfEstadosAngulos() As Double
    Private mbCancelado As Boolean
    Public Property AnguloLambda() As Double
        Get
            Return mfAnguloLambda
        End Get
        Set(ByVal value As Double)
            mfAnguloLambda = value
        End Set
    End Property
    Public WriteOnly Property Estados() As String()
        Set(ByVal value As String())
            msEstados = value
        End Set
    End Property
    Public WriteOnly Property EstadosAngulos() As Double()
        Set(ByVal value As Double())
            mfEstadosAngulos = value
        End Set
    End Property

    Public ReadOnly Property Cancelado() As Boolean
        Get
            Return mbCancelado
        End Get

    End Property
    Private Sub frmDiagramaPM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblAngulo.Text = "Ángulo λ (°)"
        lblInstrucciones.Text = "Elija el ángulo entre el momento resultante y el momento en X escribiéndolo arriba o eligiendo alguno de los estados (combinaciones) de carga."
        Me.txtAnguloLambda.Text = mfAnguloLambda
        ' Items are added in array order, so list indices match array indices. If Estados was
        ' never set, UBound fails here.
        For I As Integer = 0 To UBound(msEstados)
            lstEstados.Items.Add(msEstados(I))
        Next
        Me.ToolTip1.SetToolTip(Me.txtAnguloLambda, "Ángulo entre el momento resultante y el momento en X")
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' The range is inclusive: 0 and 90 are accepted, while -1 or 90.5 is rejected.
        If Not IsNumeric(Me.txtAnguloLambda.Text) OrElse Val(Me.txtAnguloLambda.Text) < 0 OrElse Val(Me.txtAnguloLambda.Text) > 90 Then
            MsgBox("El ángulo tienen un valor incorrecto, se permiten valores desde 0° y 90°.", MsgBoxStyle.Critical, "Atención")
            txtAnguloLambda.Focus()
            Exit Sub
        Else
            ' The field changes only on a valid accept, so after Cancel AnguloLambda still holds
            ' the value the caller set.
            mfAnguloLambda = Val(Me.txtAnguloLambda.Text)
            mbCancelado = False
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        mbCancelado = True
        Me.Close()
    End Sub

    Private Sub lstEstados_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstEstados.MouseUp

        Dim index As Integer = Me.lstEstados.IndexFromPoint(e.X, e.Y)
        ' A click below the last item returns NoMatches and leaves the text unchanged.
        If index <> ListBox.NoMatches Then
            ' The state's angle only fills the text box, so it is still checked and applied when
            ' Aceptar is pressed.
            Me.txtAnguloLambda.Text = Format(mfEstadosAngulos(index), "")
        End If
    End Sub
End Class
