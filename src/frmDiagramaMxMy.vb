' A modal dialog that asks for the factored axial load Pu used to build an interaction diagram.
' Before showing it, the caller assigns Pu, Pu_Max, Pu_Min, Estados and EstadosPu. On load, the
' form puts Pu in the text box and lists the load states. Clicking a state copies its Pu into the
' text box. Accept validates the entry, stores it and clears Cancelado, while Cancel sets
' Cancelado. After the form closes, the caller reads Pu and Cancelado.
Imports System
Imports System.Windows.Forms
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmDiagramaMxMy

#Region "Propiedades"

    Public Property Pu() As Double
        Get
            Return mfPu
        End Get
        Set(ByVal value As Double)
            mfPu = value
        End Set
    End Property
    Public WriteOnly Property Pu_Max() As Double
        Set(ByVal value As Double)
            mfPu_Max = value
        End Set
    End Property
    Public WriteOnly Property Pu_Min() As Double
        Set(ByVal value As Double)
            mfPu_Min = value
        End Set
    End Property
    Public WriteOnly Property Estados() As String()
        Set(ByVal value As String())
            msEstados = value
        End Set
    End Property
    Public WriteOnly Property EstadosPu() As Double()
        Set(ByVal value As Double())
            mfEstadosPu = value
        End Set
    End Property
    ''' <summary>
    ''' Only the Cancel button sets this to True, and Accept sets it to False.
    ''' </summary>
    Public ReadOnly Property Cancelado() As Boolean
        Get
            Return mbCancelado
        End Get
    End Property

#End Region

#Region "Atributos Privados"

    Private mfPu As Double
    Private mfPu_Max As Double
    Private mfPu_Min As Double
    Private msEstados As String()
    ''' <summary>
    ''' Parallel to msEstados: index i holds the Pu of load state i.
    ''' </summary>
    Private mfEstadosPu As Double()
    Private mbCancelado As Boolean

#End Region

#Region "Eventos"

    Private Sub frmDiagramaMxMy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iIndex As Integer

        lblPu.Text = "Pu (kN)"
        lblInstrucciones.Text = "Elija el valor del esfuerzo axil último escribiéndolo arriba o eligiendo alguno de los estados (combinaciones) de carga."
        txtPu.Text = mfPu

        ' Items are added in array order, so a list index matches the same index in mfEstadosPu.
        ' msEstados must be assigned before the form loads.
        For iIndex = 0 To UBound(msEstados)
            lstEstados.Items.Add(msEstados(iIndex))
        Next iIndex

        ToolTip1.SetToolTip(txtPu, "Valor del esfurzo axil para el cual se construirá el diagrama de interacción")

    End Sub
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        If Not IsNumeric(txtPu.Text) Then
            MsgBox("Ingrese un valor numérico para Pu.", MsgBoxStyle.Critical, "Atención")
            txtPu.Focus()
            Exit Sub
        End If
        ' Both bounds are inclusive. For example, with Pu_Max = 500, an entry of 500 passes and
        ' 500.1 is rejected.
        If Val(txtPu.Text) > mfPu_Max Then
            MsgBox("El valor máximo admitido para Pu es de " & Format(mfPu_Max) & " kN.", MsgBoxStyle.Critical, "Atención")
            txtPu.Focus()
            Exit Sub
        End If
        If Val(txtPu.Text) < mfPu_Min Then
            MsgBox("El valor mínimo admitido para Pu es de " & Format(mfPu_Min) & " kN.", MsgBoxStyle.Critical, "Atención")
            txtPu.Focus()
            Exit Sub
        End If

        ' Pu is overwritten only here, after every check has passed.
        mfPu = Val(txtPu.Text)
        mbCancelado = False
        Me.Close()

    End Sub
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click

        mbCancelado = True
        Me.Close()

    End Sub
    Private Sub lstEstados_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstEstados.MouseUp

        Dim iItemSelected As Integer
        ' IndexFromPoint returns -1 when the click falls below the last item, so clicking empty
        ' space leaves the text unchanged.
        iItemSelected = lstEstados.IndexFromPoint(e.X, e.Y)
        If iItemSelected <> -1 Then
            txtPu.Text = Format(mfEstadosPu(iItemSelected))
        End If

    End Sub

#End Region

End Class
