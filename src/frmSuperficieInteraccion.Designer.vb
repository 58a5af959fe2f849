<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSuperficieInteraccion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picDibujo = New System.Windows.Forms.PictureBox()
        CType(Me.picDibujo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picDibujo
        '
        Me.picDibujo.Location = New System.Drawing.Point(12, 12)
        Me.picDibujo.Name = "picDibujo"
        Me.picDibujo.Size = New System.Drawing.Size(547, 505)
        Me.picDibujo.TabIndex = 0
        Me.picDibujo.TabStop = False
        '
        'frmSuperficieInteraccion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(577, 543)
        Me.Controls.Add(Me.picDibujo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSuperficieInteraccion"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "SuperficieInteraccion"
        CType(Me.picDibujo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picDibujo As System.Windows.Forms.PictureBox
End Class
