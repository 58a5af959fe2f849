<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiagramaInteraccion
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
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chkMostrarMarkersResistenciasDiseño = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSolicitacionesEtiquetas = New System.Windows.Forms.CheckBox()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnGuardar_D = New System.Windows.Forms.Button()
        Me.btnCapturar_D = New System.Windows.Forms.Button()
        Me.chkMostrarMarkersDeformacionesDiseño = New System.Windows.Forms.CheckBox()
        Me.chkSolicitacionesValores = New System.Windows.Forms.CheckBox()
        Me.chkMostrarMarkersDeformacionesNominales = New System.Windows.Forms.CheckBox()
        Me.chkMostrarMarkersResistenciasNominales = New System.Windows.Forms.CheckBox()
        Me.chkMostrarDiagramaResistenciasNominales = New System.Windows.Forms.CheckBox()
        Me.chkMostrarDiagramaResistenciasDiseño = New System.Windows.Forms.CheckBox()
        Me.btnListar = New System.Windows.Forms.Button()
        Me.chkResistenciasVerificacion = New System.Windows.Forms.CheckBox()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Chart1
        '
        Me.Chart1.BackSecondaryColor = System.Drawing.Color.White
        ChartArea1.Area3DStyle.Inclination = 0
        ChartArea1.Area3DStyle.LightStyle = System.Windows.Forms.DataVisualization.Charting.LightStyle.None
        ChartArea1.Area3DStyle.Rotation = 0
        ChartArea1.AxisX.MaximumAutoSize = 80.0!
        ChartArea1.AxisX.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        ChartArea1.AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisX.TitleForeColor = System.Drawing.Color.Red
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.MaximumAutoSize = 85.0!
        ChartArea1.AxisY.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Rotated270
        ChartArea1.AxisY.Title = "czxcxz"
        ChartArea1.AxisY.TitleAlignment = System.Drawing.StringAlignment.Far
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.TitleForeColor = System.Drawing.Color.Red
        ChartArea1.AxisY2.LineColor = System.Drawing.Color.Blue
        ChartArea1.InnerPlotPosition.Auto = False
        ChartArea1.InnerPlotPosition.Height = 100.0!
        ChartArea1.InnerPlotPosition.Width = 95.0!
        ChartArea1.InnerPlotPosition.X = 5.0!
        ChartArea1.Name = "ChartArea1"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 94.0!
        ChartArea1.Position.Width = 80.0!
        ChartArea1.Position.X = 6.0!
        ChartArea1.Position.Y = 3.0!
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(12, 12)
        Me.Chart1.Name = "Chart1"
        Series1.BorderWidth = 2
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.LabelForeColor = System.Drawing.Color.Blue
        Series1.Legend = "Legend1"
        Series1.LegendText = "Resistencia de diseño"
        Series1.Name = "InteraccionDiseño"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.LabelForeColor = System.Drawing.Color.BlueViolet
        Series2.Legend = "Legend1"
        Series2.LegendText = "Resistencia nominal"
        Series2.Name = "InteraccionNominal"
        Series3.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        Series3.BorderWidth = 2
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Color = System.Drawing.Color.Blue
        Series3.LabelForeColor = System.Drawing.Color.Fuchsia
        Series3.Legend = "Legend1"
        Series3.LegendText = "Valor crítico"
        Series3.MarkerColor = System.Drawing.Color.Fuchsia
        Series3.MarkerSize = 8
        Series3.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Square
        Series3.Name = "ResistenciasVerificacion"
        Series4.BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.Center
        Series4.BorderWidth = 2
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series4.IsVisibleInLegend = False
        Series4.LabelForeColor = System.Drawing.Color.Red
        Series4.Legend = "Legend1"
        Series4.MarkerBorderWidth = 0
        Series4.MarkerColor = System.Drawing.Color.Red
        Series4.MarkerSize = 8
        Series4.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series4.Name = "Solicitaciones"
        Series5.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series5.Color = System.Drawing.Color.Black
        Series5.IsVisibleInLegend = False
        Series5.Legend = "Legend1"
        Series5.Name = "InteraccionDiseño2"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Series.Add(Series3)
        Me.Chart1.Series.Add(Series4)
        Me.Chart1.Series.Add(Series5)
        Me.Chart1.Size = New System.Drawing.Size(944, 556)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'chkMostrarMarkersResistenciasDiseño
        '
        Me.chkMostrarMarkersResistenciasDiseño.AutoSize = True
        Me.chkMostrarMarkersResistenciasDiseño.Checked = True
        Me.chkMostrarMarkersResistenciasDiseño.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMostrarMarkersResistenciasDiseño.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostrarMarkersResistenciasDiseño.Location = New System.Drawing.Point(28, 594)
        Me.chkMostrarMarkersResistenciasDiseño.Name = "chkMostrarMarkersResistenciasDiseño"
        Me.chkMostrarMarkersResistenciasDiseño.Size = New System.Drawing.Size(205, 20)
        Me.chkMostrarMarkersResistenciasDiseño.TabIndex = 1
        Me.chkMostrarMarkersResistenciasDiseño.Text = "Mostrar puntos característicos"
        Me.chkMostrarMarkersResistenciasDiseño.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'chkSolicitacionesEtiquetas
        '
        Me.chkSolicitacionesEtiquetas.AutoSize = True
        Me.chkSolicitacionesEtiquetas.Checked = True
        Me.chkSolicitacionesEtiquetas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSolicitacionesEtiquetas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSolicitacionesEtiquetas.Location = New System.Drawing.Point(12, 640)
        Me.chkSolicitacionesEtiquetas.Name = "chkSolicitacionesEtiquetas"
        Me.chkSolicitacionesEtiquetas.Size = New System.Drawing.Size(234, 20)
        Me.chkSolicitacionesEtiquetas.TabIndex = 6
        Me.chkSolicitacionesEtiquetas.Text = "Mostrar etiquetas de solicitaciones"
        Me.chkSolicitacionesEtiquetas.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Location = New System.Drawing.Point(838, 652)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(118, 33)
        Me.btnSalir.TabIndex = 11
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'btnGuardar_D
        '
        Me.btnGuardar_D.BackColor = System.Drawing.Color.Silver
        Me.btnGuardar_D.Location = New System.Drawing.Point(838, 574)
        Me.btnGuardar_D.Name = "btnGuardar_D"
        Me.btnGuardar_D.Size = New System.Drawing.Size(100, 30)
        Me.btnGuardar_D.TabIndex = 9
        Me.btnGuardar_D.Text = "Guardar"
        Me.btnGuardar_D.UseVisualStyleBackColor = False
        '
        'btnCapturar_D
        '
        Me.btnCapturar_D.BackColor = System.Drawing.Color.Silver
        Me.btnCapturar_D.Location = New System.Drawing.Point(838, 613)
        Me.btnCapturar_D.Name = "btnCapturar_D"
        Me.btnCapturar_D.Size = New System.Drawing.Size(100, 30)
        Me.btnCapturar_D.TabIndex = 10
        Me.btnCapturar_D.Text = "Capturar"
        Me.btnCapturar_D.UseVisualStyleBackColor = False
        '
        'chkMostrarMarkersDeformacionesDiseño
        '
        Me.chkMostrarMarkersDeformacionesDiseño.AutoSize = True
        Me.chkMostrarMarkersDeformacionesDiseño.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostrarMarkersDeformacionesDiseño.Location = New System.Drawing.Point(28, 614)
        Me.chkMostrarMarkersDeformacionesDiseño.Name = "chkMostrarMarkersDeformacionesDiseño"
        Me.chkMostrarMarkersDeformacionesDiseño.Size = New System.Drawing.Size(202, 20)
        Me.chkMostrarMarkersDeformacionesDiseño.TabIndex = 2
        Me.chkMostrarMarkersDeformacionesDiseño.Text = "Mostrar información adicional"
        Me.chkMostrarMarkersDeformacionesDiseño.UseVisualStyleBackColor = True
        '
        'chkSolicitacionesValores
        '
        Me.chkSolicitacionesValores.AutoSize = True
        Me.chkSolicitacionesValores.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSolicitacionesValores.Location = New System.Drawing.Point(12, 660)
        Me.chkSolicitacionesValores.Name = "chkSolicitacionesValores"
        Me.chkSolicitacionesValores.Size = New System.Drawing.Size(224, 20)
        Me.chkSolicitacionesValores.TabIndex = 7
        Me.chkSolicitacionesValores.Text = "Mostrar valores de solicitaciones"
        Me.chkSolicitacionesValores.UseVisualStyleBackColor = True
        '
        'chkMostrarMarkersDeformacionesNominales
        '
        Me.chkMostrarMarkersDeformacionesNominales.AutoSize = True
        Me.chkMostrarMarkersDeformacionesNominales.Enabled = False
        Me.chkMostrarMarkersDeformacionesNominales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostrarMarkersDeformacionesNominales.Location = New System.Drawing.Point(419, 613)
        Me.chkMostrarMarkersDeformacionesNominales.Name = "chkMostrarMarkersDeformacionesNominales"
        Me.chkMostrarMarkersDeformacionesNominales.Size = New System.Drawing.Size(202, 20)
        Me.chkMostrarMarkersDeformacionesNominales.TabIndex = 5
        Me.chkMostrarMarkersDeformacionesNominales.Text = "Mostrar información adicional"
        Me.chkMostrarMarkersDeformacionesNominales.UseVisualStyleBackColor = True
        '
        'chkMostrarMarkersResistenciasNominales
        '
        Me.chkMostrarMarkersResistenciasNominales.AutoSize = True
        Me.chkMostrarMarkersResistenciasNominales.Checked = True
        Me.chkMostrarMarkersResistenciasNominales.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMostrarMarkersResistenciasNominales.Enabled = False
        Me.chkMostrarMarkersResistenciasNominales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostrarMarkersResistenciasNominales.Location = New System.Drawing.Point(419, 594)
        Me.chkMostrarMarkersResistenciasNominales.Name = "chkMostrarMarkersResistenciasNominales"
        Me.chkMostrarMarkersResistenciasNominales.Size = New System.Drawing.Size(205, 20)
        Me.chkMostrarMarkersResistenciasNominales.TabIndex = 4
        Me.chkMostrarMarkersResistenciasNominales.Text = "Mostrar puntos característicos"
        Me.chkMostrarMarkersResistenciasNominales.UseVisualStyleBackColor = True
        '
        'chkMostrarDiagramaResistenciasNominales
        '
        Me.chkMostrarDiagramaResistenciasNominales.AutoSize = True
        Me.chkMostrarDiagramaResistenciasNominales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostrarDiagramaResistenciasNominales.Location = New System.Drawing.Point(401, 574)
        Me.chkMostrarDiagramaResistenciasNominales.Name = "chkMostrarDiagramaResistenciasNominales"
        Me.chkMostrarDiagramaResistenciasNominales.Size = New System.Drawing.Size(170, 20)
        Me.chkMostrarDiagramaResistenciasNominales.TabIndex = 3
        Me.chkMostrarDiagramaResistenciasNominales.Text = "Resistencias nominales"
        Me.chkMostrarDiagramaResistenciasNominales.UseVisualStyleBackColor = True
        '
        'chkMostrarDiagramaResistenciasDiseño
        '
        Me.chkMostrarDiagramaResistenciasDiseño.AutoSize = True
        Me.chkMostrarDiagramaResistenciasDiseño.Checked = True
        Me.chkMostrarDiagramaResistenciasDiseño.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMostrarDiagramaResistenciasDiseño.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostrarDiagramaResistenciasDiseño.Location = New System.Drawing.Point(12, 574)
        Me.chkMostrarDiagramaResistenciasDiseño.Name = "chkMostrarDiagramaResistenciasDiseño"
        Me.chkMostrarDiagramaResistenciasDiseño.Size = New System.Drawing.Size(168, 20)
        Me.chkMostrarDiagramaResistenciasDiseño.TabIndex = 0
        Me.chkMostrarDiagramaResistenciasDiseño.Text = "Resistencias de diseño"
        Me.chkMostrarDiagramaResistenciasDiseño.UseVisualStyleBackColor = True
        '
        'btnListar
        '
        Me.btnListar.BackColor = System.Drawing.Color.Silver
        Me.btnListar.Location = New System.Drawing.Point(699, 652)
        Me.btnListar.Name = "btnListar"
        Me.btnListar.Size = New System.Drawing.Size(100, 30)
        Me.btnListar.TabIndex = 12
        Me.btnListar.Text = "Listar"
        Me.btnListar.UseVisualStyleBackColor = False
        Me.btnListar.Visible = False
        '
        'chkResistenciasVerificacion
        '
        Me.chkResistenciasVerificacion.AutoSize = True
        Me.chkResistenciasVerificacion.Checked = True
        Me.chkResistenciasVerificacion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResistenciasVerificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResistenciasVerificacion.Location = New System.Drawing.Point(401, 640)
        Me.chkResistenciasVerificacion.Name = "chkResistenciasVerificacion"
        Me.chkResistenciasVerificacion.Size = New System.Drawing.Size(237, 20)
        Me.chkResistenciasVerificacion.TabIndex = 8
        Me.chkResistenciasVerificacion.Text = "Mostrar resistencias de verificación"
        Me.chkResistenciasVerificacion.UseVisualStyleBackColor = True
        '
        'frmDiagramaInteraccion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.btnSalir
        Me.ClientSize = New System.Drawing.Size(968, 689)
        Me.Controls.Add(Me.chkResistenciasVerificacion)
        Me.Controls.Add(Me.btnListar)
        Me.Controls.Add(Me.chkMostrarDiagramaResistenciasDiseño)
        Me.Controls.Add(Me.chkMostrarDiagramaResistenciasNominales)
        Me.Controls.Add(Me.chkMostrarMarkersDeformacionesNominales)
        Me.Controls.Add(Me.chkMostrarMarkersResistenciasNominales)
        Me.Controls.Add(Me.chkSolicitacionesValores)
        Me.Controls.Add(Me.chkMostrarMarkersDeformacionesDiseño)
        Me.Controls.Add(Me.btnGuardar_D)
        Me.Controls.Add(Me.btnCapturar_D)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.chkSolicitacionesEtiquetas)
        Me.Controls.Add(Me.chkMostrarMarkersResistenciasDiseño)
        Me.Controls.Add(Me.Chart1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiagramaInteraccion"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Diagrama de Interacción"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents chkMostrarMarkersResistenciasDiseño As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkSolicitacionesEtiquetas As System.Windows.Forms.CheckBox
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents btnGuardar_D As System.Windows.Forms.Button
    Friend WithEvents btnCapturar_D As System.Windows.Forms.Button
    Friend WithEvents chkMostrarMarkersDeformacionesDiseño As System.Windows.Forms.CheckBox
    Friend WithEvents chkSolicitacionesValores As System.Windows.Forms.CheckBox
    Friend WithEvents chkMostrarMarkersDeformacionesNominales As System.Windows.Forms.CheckBox
    Friend WithEvents chkMostrarMarkersResistenciasNominales As System.Windows.Forms.CheckBox
    Friend WithEvents chkMostrarDiagramaResistenciasNominales As System.Windows.Forms.CheckBox
    Friend WithEvents chkMostrarDiagramaResistenciasDiseño As System.Windows.Forms.CheckBox
    Friend WithEvents btnListar As System.Windows.Forms.Button
    Friend WithEvents chkResistenciasVerificacion As System.Windows.Forms.CheckBox
End Class
