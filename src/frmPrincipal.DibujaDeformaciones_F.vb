' Draws the strain diagram of the reinforced concrete section chosen as most unfavourable on the
' flexure tab, and builds a multi-line tooltip with the matching design results. Results that the
' calculation left in form fields (geometry in metres, strains, neutral-axis depth, forces, areas,
' Φ) are scaled to integers. They are drawn through a flipped world transform: section axis,
' strain profile, neutral axis and dimension arrows. After the transform is restored, the labels
' are placed in pixels by hand. The value 99999999 in several fields marks an infinite result, and
' every branch checks for it before scaling or printing.
Option Explicit On

Imports System.Math
Imports DimCirsoc201.ModGeneral
Imports System.ServiceModel
Imports System.Drawing.Drawing2D

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "MÉTODOS PRIVADOS"
    ''' <summary>
    ''' Must run after the calculation has filled the mf* fields, mcCalcula_F and the grid row
    ''' miEstadoMasDesfavorable_F. The picture box needs a nonzero size, because a zero-sized Bitmap
    ''' throws. The steps run in a fixed order: scale values, choose the horizontal extent, draw in
    ''' world units, restore the transform, write labels in pixels, dispose the GDI+ objects, then
    ''' set the tooltip.
    ''' </summary>
    Private Sub DibujaDeformaciones_F()
        ' The epsilon is the base glyph of each strain label. Its subscript and "= value" are
        ' drawn separately, each measured from the previous text.
        Dim DescripciónImagen As String = "ε"
        Dim DescripciónImagen2 As String = "Φ"
        Dim SeDibuja As Boolean
        ' Geometry is held as whole thousandths of the stored values (0.6 becomes 600), so it can
        ' be used directly as integer world coordinates.
        Dim D1, D1s, Bw, H, D As Integer
        ' Strains are held as multiples of 1/10000, so -0.003 becomes -30 and 0.005 becomes 50.
        ' The assignment to Integer rounds the scaled value.
        Dim epsilon_c, epsilon_s, epsilon_s1, Pmax_y, a As Integer
        ' These are margins around the section: Desfase_y_max (top) and Desfase_x_min (bottom) are
        ' fractions of H, while Desfase_x_max (left) and Desfase_Mn (right) are fractions of
        ' X_min. The drawing area is therefore 1.45 X_min wide by 1.6 H tall in world units.
        Dim Desfase_y_max As Double = 0.3
        Dim Desfase_x_min As Double = 0.3
        Dim Desfase_x_max As Double = 0.2
        Dim Desfase_Mn As Double = 0.25
        Dim X_min, d_flecha As Integer
        Dim dY As Integer
        Dim Dis_ref_y As Integer
        Dim Proporcion_Y As Double
        Dim dima_x, Y_eje As Double
        Dim Dibujograf As Bitmap
        Dim g1 As Graphics
        Dim rect As RectangleF
        Dim X_Escrita As Integer
        Dim Y_Escrita As Integer
        Dim Ancho_escritura As Integer
        Dim Alto_escritura As Integer
        ' mensaje is reused three times: first for the red header, then for the "c =" label, then
        ' for the tooltip text.
        Dim mensaje As String = ""

        'Define formatos
        Dim FuenteT As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        Dim FuenteS As New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
        Dim FuenteSubScript As New Font("Arial", 8, FontStyle.Italic, GraphicsUnit.Point)

        ' The dash lengths are multiples of the pen width; this pattern is for the green
        ' neutral-axis line.
        Dim dashValues() As Single = {1.5, 3.0 / 4, 4, 3.0 / 4}
        Dim myPen As Pen

        ' blackPen2 stays solid for the strain profile; dashValues2 is applied to it only later,
        ' for the compression-steel reference lines.
        Dim dashValues2() As Single = {2.5, 1.25}
        Dim blackPen2 As New Pen(Color.Red, 1)

        ' These values are converted to thousandths so that H, D, D1 and a share one vertical
        ' unit.
        D1 = mf_D1 * 1000
        D1s = mf_D1s * 1000
        Bw = mf_Bw * 1000
        H = mf_H * 1000
        D = mf_D * 1000
        ' If the steel strain is finite and the edge strain is below 1, all three strains are
        ' scaled by 10000. An edge strain of 1 or more collapses all three to 100, so the drawing
        ' keeps a usable size.
        If mfEpsilon_s <> 99999999 Then
            If mfEpsilon_c < 1 Then
                epsilon_c = mfEpsilon_c * 10000
                epsilon_s = mfEpsilon_s * 10000
                epsilon_s1 = mfEpsilon_s1 * 10000
            Else
                epsilon_c = 100
                epsilon_s = 100
                epsilon_s1 = 100
            End If
        Else
            ' For an infinite steel strain, a fixed 500 units gives the tension side a finite
            ' length on screen, while the edge strain keeps its real scale.
            epsilon_c = mfEpsilon_c * 10000
            epsilon_s = 500
            epsilon_s1 = 500
        End If
        ' a uses the same thousandths as H, so a = H means the compression block covers the whole
        ' section.
        a = mf_a * 1000

        ' X_min is the total horizontal extent in strain units, and Proporcion_Y is the share
        ' lying left of the axis. Example: ec = -30 and es = 50 give X_min = 80 and Proporcion_Y =
        ' 50/80 = 0.625.
        If epsilon_c < 0 AndAlso epsilon_s > 0 Then
            If chkLosaEstructural_F.Checked Then
                ' For the structural slab the extent doubles. Proporcion_Y is still es/(|ec|+es),
                ' because the 2 in the numerator cancels the doubled X_min.
                X_min = 2 * (Abs(epsilon_c) + epsilon_s)
                Proporcion_Y = 2 * epsilon_s / X_min
            Else
                X_min = Abs(epsilon_c) + epsilon_s
                Proporcion_Y = epsilon_s / (epsilon_s + Abs(epsilon_c))
            End If
        ElseIf epsilon_c < 0 AndAlso epsilon_s <= 0 Then
            ' With both strains compressive, the extent is twice the edge strain and the axis is
            ' centred.
            X_min = 2 * Abs(epsilon_c)
            Proporcion_Y = 0.5
        ElseIf epsilon_c >= 0 AndAlso epsilon_s >= 0 Then
            ' With no compression at the edge, the 30 units (a strain of 0.003) reserve room right
            ' of the axis.
            X_min = 30 + epsilon_s
            Proporcion_Y = epsilon_s / X_min
        Else
            ' This branch is reached only with ec >= 0 and es < 0. The es > 150 test then fails,
            ' so X_min is 180 and Proporcion_Y is negative.
            If epsilon_s > 150 Then
                X_min = (epsilon_s + 30)
            Else
                X_min = 180
            End If
            Proporcion_Y = epsilon_s / X_min
        End If

        '>>>>>AREAS
        Dim PenAzul As New Pen(Color.Blue, 1)
        Dim PenCyan As New Pen(Color.Cyan, 2)

        'Crea un nuevo Bitmap (Dibujograf) con el tamaño del Picture de debug
        Dibujograf = New Bitmap(picDeformaciones_F.Width, picDeformaciones_F.Height)
        ' The previous image is kept until the new Bitmap is assigned and only then disposed, so
        ' the picture box never holds a disposed image.
        Dim ImagenAnterior As Image = picDeformaciones_F.Image
        'Asigna el Bitmap para que sea mostrado en el Picture de debug
        picDeformaciones_F.Image = Dibujograf
        If ImagenAnterior IsNot Nothing Then ImagenAnterior.Dispose()

        'Crea un objeto Graphic, que luego es asignado a Gé de la página!!
        g1 = Graphics.FromImage(Dibujograf)
        ' A new Bitmap starts transparent, so it is cleared to white before drawing.
        g1.Clear(Color.White)
        'Con g1
        With g1
            .SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            'Guarda el estado original
            Dim pageState As GraphicsState = .Save()
            ' dima_x is pixels per strain unit and Y_eje is pixels per thousandth of height.
            ' Example: a width of 400 and X_min = 80 give 400/(80*1.45) ≈ 3.45.
            dima_x = picDeformaciones_F.Width / (X_min * (1 + Desfase_x_max + Desfase_Mn))
            Y_eje = picDeformaciones_F.Height / (H * (1 + Desfase_y_max + Desfase_x_min))
            ' The negative y scale with a y offset of the full height makes world y grow upward
            ' from the bottom edge of the bitmap.
            Dim MyMatrix As New Matrix(dima_x, 0, 0, -Y_eje, 0, picDeformaciones_F.Height)
            Dim MyMatrix1 As New Matrix(1, 0, 0, -1, 0, 0)
            Dim MyMatrixFinal As New Matrix
            MyMatrixFinal = MyMatrix.Clone
            ' Translate prepends by default, so the offsets are in world units. The section axis x
            ' = 0 sits X_min*(0.2+Proporcion_Y) units from the left edge, and y = 0 sits 0.3 H
            ' above the bottom. Example: 80*0.825 = 66 units, about 227 px.
            MyMatrixFinal.Translate(X_min * (Desfase_x_max + Proporcion_Y), H * Desfase_x_min)
            .Transform = MyMatrixFinal

            ' The section is the vertical line x = 0. Its cyan part has length a and starts at the
            ' compressed edge; the rest is blue.
            If a = H Then
                .DrawLine(PenCyan, 0, 0, 0, H)
            ElseIf a > 0 Then
                ' mbBordeInferiorMasComprimido puts the compressed edge at y = 0 and the steel at
                ' height D. Otherwise the compressed edge is y = H and the steel is at H - D.
                If mbBordeInferiorMasComprimido Then
                    .DrawLine(PenCyan, 0, 0, 0, a)
                    .DrawLine(PenAzul, 0, a, 0, H)
                Else
                    .DrawLine(PenAzul, 0, 0, 0, H - a)
                    .DrawLine(PenCyan, 0, H - a, 0, H)
                End If
            Else
                .DrawLine(PenAzul, 0, 0, 0, H)
            End If

            ' Strains are negated when plotted, so tension (es > 0) extends left and shortening
            ' (ec < 0) extends right. The profile runs from the axis along the steel level,
            ' diagonally to the edge strain, and back to the axis.
            If mbBordeInferiorMasComprimido Then
                'Scaneo de la Deformación en espesor de losa
                .DrawLine(blackPen2, 0, D, -epsilon_s, D)
                'Deformación del Núcleo
                If mfEpsilon_s <> 99999999 Then
                    ' The diagonal is skipped for an infinite steel strain, because the 500 units
                    ' are only a display length.
                    .DrawLine(blackPen2, -epsilon_s, D, -epsilon_c, 0)
                End If
                .DrawLine(blackPen2, -epsilon_c, 0, 0, 0)
            Else
                'Scaneo de la Deformación en espesor de losa
                .DrawLine(blackPen2, 0, H - D, -epsilon_s, H - D)
                'Deformación del Núcleo
                If mfEpsilon_s <> 99999999 Then
                    .DrawLine(blackPen2, -epsilon_s, H - D, -epsilon_c, H)
                End If
                .DrawLine(blackPen2, -epsilon_c, H, 0, H)
            End If

            ' The neutral axis is located only when the edge is compressed and the strains differ.
            ' That keeps es - ec nonzero for the division below and excludes the infinite
            ' sentinel.
            If epsilon_c <> epsilon_s AndAlso epsilon_c < 0 AndAlso mfEpsilon_s <> 99999999 Then
                If mbBordeInferiorMasComprimido Then
                    ' The strain is linear from ec at y = 0 to es at y = D, so zero strain falls
                    ' at D*(-ec)/(es-ec). Example: D = 500, es = 50, ec = -30 give 500 - 312.5 =
                    ' 187.5, stored as 188.
                    Pmax_y = D - (D * epsilon_s) / (epsilon_s - epsilon_c)
                Else
                    ' This is the same interpolation measured down from the top edge. Example: H =
                    ' 600 and the same values give 100 + 312.5, stored as 412 (the halfway value
                    ' rounds to the even integer).
                    Pmax_y = H - D + (D * epsilon_s) / (epsilon_s - epsilon_c)
                End If

                ' The neutral axis and its dimension are drawn only if they lie between 0.3 H
                ' below the section and 0.21 H above it, inside the margins.
                If Pmax_y < H + H * Desfase_y_max * 0.7 AndAlso Pmax_y > -H * Desfase_x_min Then
                    If chkLosaEstructural_F.Checked Then
                        myPen = New Pen(Color.Green, 2)
                    Else
                        myPen = New Pen(Color.Green, 5)
                    End If
                    ' myPen is created only inside this block, so the disposal at the end checks
                    ' it for Nothing.
                    myPen.DashPattern = dashValues
                    'Borde de referencia
                    .DrawLine(myPen, -10000, Pmax_y, 10000, Pmax_y)

                    If mbBordeInferiorMasComprimido Then
                        If epsilon_s > 0 Then
                            dY = (-X_min) * 0.1
                        Else
                            dY = (-X_min) * 0.1
                        End If
                        'Linea Vertical referencia
                        .DrawLine(Pens.Black, dY, Pmax_y, dY, 0)

                    Else
                        If epsilon_s > 0 Then
                            dY = (-X_min) * 0.1
                        Else
                            dY = (-X_min) * 0.1
                        End If
                        'Linea Vertical referencia
                        .DrawLine(Pens.Black, dY, Pmax_y, dY, H)
                    End If

                    ' d_flecha is the half-width of each arrowhead; for X_min = 80 it is 1.6,
                    ' stored as 2.
                    d_flecha = X_min * 2 / 100
                    Dim Ajuste As Double
                    ' Ajuste is the arrowhead length as a fraction of the dimension. A deep
                    ' neutral axis (c/H > 0.5) gets the smaller fraction, so the heads stay closer
                    ' in size.
                    If mf_c / mf_H > 0.5 Then
                        Ajuste = 0.07
                    Else
                        Ajuste = 0.15
                    End If

                    If mbBordeInferiorMasComprimido Then
                        ' Both strokes start at the tip on the compressed edge (y = 0) and spread
                        ' toward the neutral axis, forming an arrowhead aimed at the edge.
                        .DrawLine(Pens.Black, dY, 0, dY + d_flecha, 0 + CInt(Pmax_y * Ajuste))
                        .DrawLine(Pens.Black, dY, 0, dY - d_flecha, 0 + CInt(Pmax_y * Ajuste))
                    Else
                        '+++++++
                        .DrawLine(Pens.Black, dY, Pmax_y, dY + d_flecha, Pmax_y + CInt((H - Pmax_y) * Ajuste))
                        ' With the top edge compressed, this arrowhead sits at the neutral axis
                        ' and opens toward the top edge.
                        .DrawLine(Pens.Black, dY, Pmax_y, dY - d_flecha, Pmax_y + CInt((H - Pmax_y) * Ajuste))
                    End If

                    If mbBordeInferiorMasComprimido Then
                        '+++++
                        .DrawLine(Pens.Black, dY, Pmax_y, dY + d_flecha, Pmax_y - CInt(Pmax_y * Ajuste))
                        .DrawLine(Pens.Black, dY, Pmax_y, dY - d_flecha, Pmax_y - CInt(Pmax_y * Ajuste))
                    Else
                        '+++++++
                        .DrawLine(Pens.Black, dY, H, dY + d_flecha, H - CInt((H - Pmax_y) * Ajuste))
                        ' The tip is on the top edge and the arrowhead opens down toward the
                        ' neutral axis.
                        .DrawLine(Pens.Black, dY, H, dY - d_flecha, H - CInt((H - Pmax_y) * Ajuste))
                    End If

                    ' These are end ticks, 4 d_flecha wide, at both ends of the dimension.
                    If mbBordeInferiorMasComprimido Then
                        ' Pendientes
                        .DrawLine(Pens.Black, dY - (2 * d_flecha), 0, dY + (2 * d_flecha), 0)
                        '------
                        .DrawLine(Pens.Black, dY - (2 * d_flecha), Pmax_y, dY + (2 * d_flecha), Pmax_y)
                    Else
                        '------
                        .DrawLine(Pens.Black, dY - (2 * d_flecha), Pmax_y, dY + (2 * d_flecha), Pmax_y)
                        ' Pendientes
                        .DrawLine(Pens.Black, dY - (2 * d_flecha), H, dY + (2 * d_flecha), H)
                    End If
                End If
            End If

            ' The compression-steel strain is shown for asymmetric sections only when the edge and
            ' the tension steel have opposite signs and es1 is compressive.
            If miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA OrElse miTipoSeccion_F = CON_F_T_ASIMETRICA Then
                If Math.Sign(epsilon_s) <> Math.Sign(epsilon_c) AndAlso mfEpsilon_s1 < 0 Then
                    ' The compression steel is drawn D1 below the top edge.
                    Dis_ref_y = H - D1
                    ' es1 is negative here, so Dis_ref_x is positive (es1 = -20 gives 4). Each
                    ' arrowhead reaches Dis_ref_x world units both across and along, although the
                    ' two axes have different pixel scales.
                    Dim Dis_ref_x As Integer = (-epsilon_s1) * 0.2 'Desfase horizontal para pendientes
                    ' This changes blackPen2 for every later line. The strain profile drawn above
                    ' keeps its solid style.
                    blackPen2.DashPattern = dashValues2
                    'Borde de referencia
                    .DrawLine(blackPen2, 0, Dis_ref_y, -epsilon_s1, Dis_ref_y)
                    ' This uses Pmax_y from the neutral-axis block, which is still 0 if that block
                    ' did not run. The horizontal dimension sits at 70% of that height.
                    Dim Dis_neutro As Integer = Pmax_y * 0.7 'Distancia del eje neutro para el dibujo

                    'Borde de referencia
                    .DrawLine(Pens.Black, 0, Dis_neutro, -epsilon_s1, Dis_neutro)
                    'Vertical
                    .DrawLine(Pens.Black, -epsilon_s1, Dis_ref_y, -epsilon_s1, CInt(Dis_neutro * 0.95))
                    'Pendientes
                    .DrawLine(Pens.Black, 0, Dis_neutro, Dis_ref_x, Dis_neutro + Dis_ref_x)
                    ' The arrowhead at x = 0 opens to the right, toward -es1.
                    .DrawLine(Pens.Black, 0, Dis_neutro, Dis_ref_x, Dis_neutro - Dis_ref_x)
                    '-----------------------------------------
                    ' Pendientes
                    .DrawLine(Pens.Black, -epsilon_s1, Dis_neutro, -epsilon_s1 - Dis_ref_x, Dis_neutro + Dis_ref_x)
                    ' The arrowhead at -es1 opens back toward the axis.
                    .DrawLine(Pens.Black, -epsilon_s1, Dis_neutro, -epsilon_s1 - Dis_ref_x, Dis_neutro - Dis_ref_x)
                End If
            End If

            ' For double reinforcement, the dashed compression-steel line is always drawn. Its
            ' level depends on which edge is compressed.
            If miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA Then
                'Borde de referencia
                If epsilon_c = epsilon_s Then
                    ' With a uniform strain there is no compressed edge to measure from, so the
                    ' top edge is used.
                    Dis_ref_y = H - D1
                Else
                    ' The compression steel lies D1 from whichever edge is more compressed.
                    If mbBordeInferiorMasComprimido Then
                        Dis_ref_y = D1
                    Else
                        Dis_ref_y = H - D1
                    End If
                End If

                ' The compression-steel reference is dashed like the asymmetric case; blackPen2
                ' changes only here or at the earlier DashPattern assignment.
                blackPen2.DashPattern = dashValues2
                'Borde de referencia
                .DrawLine(blackPen2, 0, Dis_ref_y, -epsilon_s1, Dis_ref_y)

                ' The dimension is added only when the tension steel yields beyond 0.003, the
                ' strain is not uniform, and es is finite.
                If mfEpsilon_s > 0.003 AndAlso mfEpsilon_s <> mfEpsilon_c AndAlso mfEpsilon_s <> 99999999 Then
                    Dim Dis_ref_x As Integer = (-epsilon_s1) * 0.2 'Desfase horizontal para pendientes
                    Dim Dis_neutro As Integer = Pmax_y * 0.7 'Distancia del eje neutro para el dibujo

                    'Borde de referencia
                    .DrawLine(Pens.Black, 0, Dis_neutro, -epsilon_s1, Dis_neutro)
                    'Vertical
                    .DrawLine(Pens.Black, -epsilon_s1, Dis_ref_y, -epsilon_s1, CInt(Dis_neutro * 0.95))
                    'Pendientes
                    .DrawLine(Pens.Black, 0, Dis_neutro, Dis_ref_x, Dis_neutro + Dis_ref_x)
                    .DrawLine(Pens.Black, 0, Dis_neutro, Dis_ref_x, Dis_neutro - Dis_ref_x)
                    '-----------------------------------------
                    ' Pendientes
                    .DrawLine(Pens.Black, -epsilon_s1, Dis_neutro, -epsilon_s1 - Dis_ref_x, Dis_neutro + Dis_ref_x)
                    .DrawLine(Pens.Black, -epsilon_s1, Dis_neutro, -epsilon_s1 - Dis_ref_x, Dis_neutro - Dis_ref_x)
                End If
            End If

            ' From here on, coordinates are pixels. Each label position below inverts the
            ' transform by hand: pixel y = Height - (0.3 H + world y)*Y_eje.
            .Restore(pageState)
        End With

        ' The header takes Pu, Mu and Ast from grid columns 1 to 3 of the governing row. Val gives
        ' 0 for a cell that does not start with a number.
        mensaje = "Pu=" & Val(dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(1).Value) & " kN  Mu=" & Val(dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(2).Value) & " kNm  Ast=" & Format(Val(dgvEsfuerzos_F.Rows(miEstadoMasDesfavorable_F).Cells(3).Value), "0.###") & " cm2"

        ' The header is drawn at y = 0.2*12 = 2.4 px, just below the top edge.
        g1.DrawString(mensaje, FuenteT, Brushes.Red, 0, 0.2 * FuenteS.Size, StringFormat.GenericTypographic)

        Dim NuevaPosicion As Point
        'Escribe Letra Epsilon de Deformación de la Armadura Traccionada del Núcleo
        If epsilon_s > 0 Then
            ' The εs label goes left of the axis pixel, X_min*(0.2+Proporcion_Y)*dima_x, by the
            ' plotted tension length. It moves 1.5 es for the slab and es/2 when es is not
            ' positive.
            If chkLosaEstructural_F.Checked Then
                NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) - (1.5 * epsilon_s)) * dima_x
            Else
                NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) - (epsilon_s)) * dima_x
            End If
        Else
            NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) - (epsilon_s / 2)) * dima_x
        End If
        If mbBordeInferiorMasComprimido Then
            ' The top edge is at 0.3 H*Y_eje from the top. The label sits D1 below that, raised
            ' 1.9 font sizes.
            NuevaPosicion.Y = (H * Desfase_y_max + D1) * Y_eje - (1.9 * FuenteS.Size) 'Bordes Eje Neutro inferior
        Else
            ' This is the pixel of world y = H - D, the steel level with the top edge compressed.
            NuevaPosicion.Y = picDeformaciones_F.Height - ((H * Desfase_x_min) + H - D) * Y_eje 'Bordes Eje Neutro superior
        End If
        g1.DrawString(DescripciónImagen, FuenteS, Brushes.Black, NuevaPosicion.X, NuevaPosicion.Y, StringFormat.GenericTypographic)

        'Escribe cursiva sScript
        rect = New RectangleF(CType(New Point(NuevaPosicion.X, NuevaPosicion.Y), PointF), g1.MeasureString(DescripciónImagen, FuenteS, Integer.MaxValue, StringFormat.GenericTypographic))
        ' The subscript starts at the right edge of the measured epsilon and half its height
        ' lower.
        X_Escrita = rect.Right
        Y_Escrita = NuevaPosicion.Y + CInt(rect.Height / 2)
        g1.DrawString("s", FuenteSubScript, Brushes.Black, X_Escrita, Y_Escrita)

        'Escribe el valor de la Deformación de la Armadura Traccionada del Núcleo
        rect = New RectangleF(CType(New Point(X_Escrita, Y_Escrita), PointF), g1.MeasureString("s", FuenteSubScript, Integer.MaxValue, StringFormat.GenericTypographic))
        ' The value text starts after the measured subscript, on the same top line as the epsilon.
        Ancho_escritura = rect.Right
        Alto_escritura = NuevaPosicion.Y
        ' The sentinel prints as infinity; otherwise the strain is rounded to 4 decimals. IIf
        ' evaluates both branches before choosing.
        g1.DrawString("= " & IIf(mfEpsilon_s = 99999999, Double.PositiveInfinity, Format(Round(mfEpsilon_s, 4), "0.####")), FuenteS, Brushes.Black, Ancho_escritura, Alto_escritura)

        'Escribe Letra Epsilon de Deformación BORDE del Núcleo
        If epsilon_c < 0 Then
            ' The εc label position is tuned by strain range so it clears the profile: a ratio of
            ' the edge or steel strain is added to or taken from the axis pixel.
            If chkLosaEstructural_F.Checked Then
                If mfEpsilon_s < 0.015 Then
                    NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) + epsilon_c) * dima_x
                Else
                    NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) - (epsilon_s / 2)) * dima_x
                End If
            Else
                If mfEpsilon_s < 0.006 Then
                    NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) - (epsilon_c / 3.5)) * dima_x
                ElseIf mfEpsilon_s > 0.03 Then
                    NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) - (epsilon_s / 4)) * dima_x
                Else
                    NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) + (epsilon_c / 1.5)) * dima_x
                End If

                ' Outside the slab case the label is kept within 85% of the scaled width, so it
                ' does not run off the right side.
                If NuevaPosicion.X > (0.85 * X_min * dima_x) Then
                    NuevaPosicion.X = 0.85 * X_min * dima_x
                End If
            End If
        Else
            NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) - (epsilon_c)) * dima_x
        End If
        If mbBordeInferiorMasComprimido Then
            ' This is the pixel of world y = 0, the bottom edge.
            NuevaPosicion.Y = picDeformaciones_F.Height - ((H * Desfase_x_min) * Y_eje)
        Else
            ' The label sits 1.9 font sizes above the top edge pixel.
            NuevaPosicion.Y = (H * Desfase_y_max * Y_eje) - (1.9 * FuenteS.Size)
        End If
        g1.DrawString(DescripciónImagen, FuenteS, Brushes.Black, NuevaPosicion.X, NuevaPosicion.Y, StringFormat.GenericTypographic)

        'Escribe cursiva sScript Borde del Núcleo
        rect = New RectangleF(CType(New Point(NuevaPosicion.X, NuevaPosicion.Y), PointF), g1.MeasureString(DescripciónImagen, FuenteS, Integer.MaxValue, StringFormat.GenericTypographic))
        X_Escrita = rect.Right
        Y_Escrita = NuevaPosicion.Y + CInt(rect.Height / 2)
        ' "cu" appears only when the edge strain equals -0.003 exactly; any other value gets "c".
        g1.DrawString(IIf(mfEpsilon_c = -0.003, "cu", "c"), FuenteSubScript, Brushes.Black, X_Escrita, Y_Escrita)

        'Escribe el valor de la Deformación del Borde del Núcleo
        rect = New RectangleF(CType(New Point(X_Escrita, Y_Escrita), PointF), g1.MeasureString(IIf(mfEpsilon_c = -0.003, "cu", "c"), FuenteSubScript, Integer.MaxValue, StringFormat.GenericTypographic))
        Ancho_escritura = rect.Right
        Alto_escritura = NuevaPosicion.Y
        g1.DrawString("= " & IIf(mfEpsilon_c = 99999999, Double.PositiveInfinity, Format(Round(mfEpsilon_c, 4), "0.####")), FuenteS, Brushes.Black, Ancho_escritura, Alto_escritura)

        ' This repeats the window test used for the neutral-axis drawing, so "c =" is written only
        ' beside a dimension line.
        If epsilon_c <> epsilon_s AndAlso epsilon_c < 0 AndAlso Pmax_y < H + H * Desfase_y_max * 0.7 AndAlso Pmax_y > -H * Desfase_x_min Then
            mensaje = "c = " & Format(Round(mf_c, 3), "0.###")
            ' GetTextSize fills the TamanioFont field, and the 1.2 factor leaves a gap before the
            ' line.
            TamanioFont = GetTextSize(mensaje, Dibujograf, FuenteS)
            Dim ANCHO As Double = 1.2 * TamanioFont.Width

            ' The text ends at the dimension-line pixel, (origin + dY)*dima_x, and is clamped so
            ' it does not start left of the bitmap.
            NuevaPosicion.X = (((X_min * (Desfase_x_max + Proporcion_Y)) + dY) * dima_x) - ANCHO
            If NuevaPosicion.X < 0 Then NuevaPosicion.X = 0

            If mbBordeInferiorMasComprimido Then
                ' This centres the label on the dimension: world y = Pmax_y/2 maps to (1.3 H -
                ' Pmax_y/2)*Y_eje, because the height equals 1.6 H*Y_eje.
                NuevaPosicion.Y = (H * (Desfase_y_max + 1) - Pmax_y / 2) * Y_eje - FuenteS.Size
            Else
                ' The midpoint of Pmax_y and H maps to (0.3 H + (H - Pmax_y)/2)*Y_eje from the
                ' top.
                NuevaPosicion.Y = ((H * Desfase_y_max + (H - Pmax_y) / 2) * Y_eje) - FuenteS.Size
            End If
            g1.DrawString(mensaje, FuenteS, Brushes.Black, NuevaPosicion.X, NuevaPosicion.Y, StringFormat.GenericTypographic)
        End If

        ' SeDibuja records whether either section-type branch below chose a position for the ε's
        ' label.
        SeDibuja = False
        If miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA OrElse miTipoSeccion_F = CON_F_T_ASIMETRICA Then
            If Math.Sign(epsilon_s) <> Math.Sign(epsilon_c) AndAlso mfEpsilon_s1 < 0 Then
                ' The label sits slightly left of the axis (0.915 of the left share) at world y =
                ' 0.55 Pmax_y, just under the dimension drawn at 0.7 Pmax_y.
                NuevaPosicion.X = X_min * (Desfase_x_max + (0.915 * Proporcion_Y)) * dima_x
                NuevaPosicion.Y = (H * Desfase_y_max + (H - Pmax_y) + Pmax_y * 0.45) * Y_eje
                SeDibuja = True
            End If
        End If

        If miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA Then
            If mfEpsilon_s = 99999999 Then
                NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) - (epsilon_s1)) * dima_x
                ' This is the pixel of world y = H - D1, beside the compression steel, for an
                ' infinite steel strain.
                NuevaPosicion.Y = picDeformaciones_F.Height - ((H * Desfase_x_min) + H - D1) * Y_eje
            Else
                If Math.Sign(epsilon_s) <> Math.Sign(epsilon_c) AndAlso mfEpsilon_s > 0.003 Then
                    NuevaPosicion.X = X_min * (Desfase_x_max + (0.8 * Proporcion_Y)) * dima_x
                    NuevaPosicion.Y = (H * Desfase_y_max + (H - Pmax_y) + Pmax_y * 0.45) * Y_eje
                Else
                    ' Otherwise the label goes beside the dashed line at Dis_ref_y: 1.6 font sizes
                    ' above it when the bottom is compressed, half a size below it when the top
                    ' is.
                    If mbBordeInferiorMasComprimido Then
                        NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) - (epsilon_c / 3.5)) * dima_x
                        NuevaPosicion.Y = (H * Desfase_y_max + (H - Dis_ref_y)) * Y_eje - 1.6 * FuenteS.Size
                    Else
                        NuevaPosicion.X = ((X_min * (Desfase_x_max + Proporcion_Y)) - (epsilon_c / 3.5)) * dima_x
                        NuevaPosicion.Y = (H * Desfase_y_max + (H - Dis_ref_y)) * Y_eje + FuenteS.Size * 0.5
                    End If
                End If
            End If
            SeDibuja = True
        End If

        If SeDibuja Then
            ' The prime marks the compression steel; the subscript and value follow with the same
            ' measuring steps as the other labels.
            g1.DrawString(DescripciónImagen & "'", FuenteS, Brushes.Black, NuevaPosicion.X, NuevaPosicion.Y, StringFormat.GenericTypographic)
            'Escribe cursiva sScript's
            rect = New RectangleF(CType(New Point(NuevaPosicion.X, NuevaPosicion.Y), PointF), g1.MeasureString(DescripciónImagen & "'", FuenteS, Integer.MaxValue, StringFormat.GenericTypographic))
            X_Escrita = rect.Right
            Y_Escrita = NuevaPosicion.Y + CInt(rect.Height / 2)
            g1.DrawString("s", FuenteSubScript, Brushes.Black, X_Escrita, Y_Escrita)

            'Escribe el valor de la Deformación de la Armadura en Material Fofo
            rect = New RectangleF(CType(New Point(X_Escrita, Y_Escrita), PointF), g1.MeasureString("s", FuenteSubScript, Integer.MaxValue, StringFormat.GenericTypographic))
            Ancho_escritura = rect.Right
            Alto_escritura = NuevaPosicion.Y
            g1.DrawString("= " & IIf(mfEpsilon_s1 = 99999999, Double.PositiveInfinity, Format(Round(mfEpsilon_s1, 4), "0.####")), FuenteS, Brushes.Black, Ancho_escritura, Alto_escritura)
        End If

        'Escribe cursiva superior DATO DE FI Y Es
        g1.DrawString(DescripciónImagen2 & "= " & Format(Round(mfFi, 2), "0.#0"), FuenteS, Brushes.Green, 0, picDeformaciones_F.Height - (1.6 * FuenteS.Size))
        ' The Bitmap is not disposed, because the picture box now displays it; the next call
        ' disposes it as the previous image.
        g1.Dispose()
        FuenteT.Dispose()
        FuenteS.Dispose()
        FuenteSubScript.Dispose()
        blackPen2.Dispose()
        PenAzul.Dispose()
        PenCyan.Dispose()
        ' myPen is Nothing unless the neutral axis was drawn.
        If myPen IsNot Nothing Then myPen.Dispose()

        ' The tooltip gathers the full results, one item per line. Which edge and which bar are
        ' named follows mbBordeInferiorMasComprimido.
        mensaje = "d = " & Format(Round(mf_Altura_Util, 6), "0.########") & " m (altura útil de la sección medida desde el borde comprimido hasta la armadura más distante del mismo)"
        ' The values ±99999999 are written as positive or negative infinity instead of a number.
        If mf_c = 99999999 Then
            mensaje = mensaje & vbCrLf & "c = " & Double.PositiveInfinity & " (profundidad del eje neutro medida desde el borde " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ")"
        ElseIf mf_c = -99999999 Then
            mensaje = mensaje & vbCrLf & "c = " & Double.NegativeInfinity & " (profundidad del eje neutro medida desde el borde " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ")"
        Else
            mensaje = mensaje & vbCrLf & "c = " & Format(mf_c, "0.########") & " m (profundidad del eje neutro medida desde el borde " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ")"
        End If
        If mfEpsilon_c = 99999999 Then
            mensaje = mensaje & vbCrLf & DescripciónImagen & "c = " & Double.PositiveInfinity & " (deformación específica del borde " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ", negativo es acortamiento)"
        Else
            ' As in the drawing, the "cu" subscript needs an exact -0.003.
            mensaje = mensaje & vbCrLf & DescripciónImagen & IIf(mfEpsilon_c = -0.003, "cu = ", "c = ") & Format(mfEpsilon_c, "0.########") & " (deformación específica del borde " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ", negativo es acortamiento)"
        End If

        ' The tension-steel strain line depends on the section type. Double and circular sections
        ' name the bar opposite the compressed edge.
        If miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA OrElse miTipoSeccion_F = CON_F_T_ASIMETRICA Then
            mensaje = mensaje & vbCrLf & DescripciónImagen & "s = " & Format(mfEpsilon_s, "0.########") & " (deformación específica de la armadura inferior traccionada, positivo es alargamiento)"
        ElseIf miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA Then
            If mfEpsilon_s = 99999999 Then
                mensaje = mensaje & vbCrLf & DescripciónImagen & "s = " & Double.PositiveInfinity & " (deformación específica de la armadura " & IIf(mbBordeInferiorMasComprimido, "superior", "inferior") & ", positivo es alargamiento)"
            Else
                mensaje = mensaje & vbCrLf & DescripciónImagen & "s = " & Format(mfEpsilon_s, "0.########") & " (deformación específica de la armadura " & IIf(mbBordeInferiorMasComprimido, "superior", "inferior") & ", positivo es alargamiento)"
            End If
        ElseIf miTipoSeccion_F = CON_F_CIRCULAR Then
            If mfEpsilon_s = 99999999 Then
                mensaje = mensaje & vbCrLf & DescripciónImagen & "s = " & Double.PositiveInfinity & " (deformación específica de la armadura " & IIf(mbBordeInferiorMasComprimido, "superior", "inferior") & ", positivo es alargamiento)"
            Else
                mensaje = mensaje & vbCrLf & DescripciónImagen & "s = " & Format(mfEpsilon_s, "0.########") & " (deformación específica de la armadura " & IIf(mbBordeInferiorMasComprimido, "superior", "inferior") & ", positivo es alargamiento)"
            End If
        End If

        ' The same sign test as the drawing decides whether the compression-steel strain is
        ' listed.
        If miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA OrElse miTipoSeccion_F = CON_F_T_ASIMETRICA Then
            If Math.Sign(epsilon_s) <> Math.Sign(epsilon_c) AndAlso mfEpsilon_s1 < 0 Then
                mensaje = mensaje & vbCrLf & DescripciónImagen & "'s = " & Format(mfEpsilon_s1, "0.########") & " (deformación específica de la armadura comprimida superior, negativo es acortamiento)"
            End If
        End If

        If miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA Then
            If mfEpsilon_s1 = 99999999 Then
                mensaje = mensaje & vbCrLf & DescripciónImagen & "'s = " & Double.PositiveInfinity & " (deformación específica de la armadura " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ", negativo es acortamiento)"
            Else
                mensaje = mensaje & vbCrLf & DescripciónImagen & "'s = " & Format(mfEpsilon_s1, "0.########") & " (deformación específica de la armadura " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ", negativo es acortamiento)"
            End If
        End If

        ' The Whitney block parameters are listed only at the ultimate edge strain -0.003.
        If mfEpsilon_c = -0.003 Then
            mensaje = mensaje & vbCrLf & "β1 = " & Format(mf_Beta1, "0.########") & " (factor que relaciona la altura del bloque de tensiones de compresión rectangular equivalente de Whitney con la profundidad del eje neutro, Art. 10.2.7.3.)"
            mensaje = mensaje & vbCrLf & "a = β1 c = " & Format(Round(mf_a, 6), "0.########") & " m (altura del bloque de tensiones de compresión rectangular equivalente)"
            mensaje = mensaje & vbCrLf & "fc = " & Format(Round(mf_Alfa1, 8), "0.########") & " f'c = " & Format(Round(mf_Alfa1 * mf_fpc, 8), "0.########") & " MPa (tensión media de compresión del hormigón, Art. 10.2.7.1.)"
        End If

        ' Areas are stored in m² and converted with CON_M2_A_CM2 for display.
        If miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA OrElse miTipoSeccion_F = CON_F_T_ASIMETRICA Then
            mensaje = mensaje & vbCrLf & "As = " & Format(mf_As * CON_M2_A_CM2, "0.####") & " cm2 (armadura traccionada)"
            If mf_A1s > 0 Then
                mensaje = mensaje & vbCrLf & "A's = " & Format(mf_A1s * CON_M2_A_CM2, "0.####") & " cm2 (armadura comprimida)"
                mensaje = mensaje & vbCrLf & "Ast = " & Format((mf_As + mf_A1s) * CON_M2_A_CM2, "0.####") & " cm2 (armadura total)"
            End If
        ElseIf miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA Then
            ' For double reinforcement, mf_As is labelled as the bar opposite the compressed edge,
            ' so its top or bottom label swaps with the flag.
            If mbBordeInferiorMasComprimido Then
                mensaje = mensaje & vbCrLf & "A's = " & Format(mf_As * CON_M2_A_CM2, "0.####") & " cm2 (armadura superior)"
                mensaje = mensaje & vbCrLf & "As = " & Format(mf_A1s * CON_M2_A_CM2, "0.####") & " cm2 (armadura inferior)"
            Else
                mensaje = mensaje & vbCrLf & "As = " & Format(mf_As * CON_M2_A_CM2, "0.####") & " cm2 (armadura inferior)"
                mensaje = mensaje & vbCrLf & "A's = " & Format(mf_A1s * CON_M2_A_CM2, "0.####") & " cm2 (armadura superior)"
            End If
            mensaje = mensaje & vbCrLf & "Ast = " & Format((mf_As + mf_A1s) * CON_M2_A_CM2, "0.####") & " cm2 (armadura total)"
        ElseIf miTipoSeccion_F = CON_F_CIRCULAR Then
            mensaje = mensaje & vbCrLf & "Ast = " & Format(mf_As * CON_M2_A_CM2, "0.####") & " cm2 (armadura total)"
            ' The area of each bar is the total divided by miBarrasCantidad.
            mensaje = mensaje & vbCrLf & "As = " & Format(mf_As * CON_M2_A_CM2 / miBarrasCantidad, "0.####") & " cm2 (armadura individual de cada barra)"
        End If

        mensaje = mensaje & vbCrLf & DescripciónImagen2 & " = " & Format(mfFi, "0.########") & " (factor de reducción de la resistencia, ver Art. 9.3.)"

        ' With steel area present the forces and strengths are written with "="; without it, Pn
        ' and Mn are written with ">=".
        If mf_As > 0 Then
            ' Forces are multiplied by 1000 to give the kN (and kNm) shown.
            mensaje = mensaje & vbCrLf & "Cc = " & Format(Round(mf_Cc * 1000, 2), "0.##") & " kN (fuerza de compresión nominal aportada por el hormigón)"
            mensaje = mensaje & vbCrLf & "Cs = " & Format(Round(mf_Cs * 1000, 2), "0.##") & " kN (fuerza de compresión nominal aportada por las armaduras)"
            mensaje = mensaje & vbCrLf & "Ts = " & Format(Round(mf_Ts * 1000, 2), "0.##") & " kN (fuerza de tracción nominal aportada por las armaduras)"
            mensaje = mensaje & vbCrLf & "Pn = Cc + Cs + Ts = " & Format(Round(mcCalcula_F.Pn * 1000, 2), "0.##") & " kN (resistencia axil nominal de la sección)"
            mensaje = mensaje & vbCrLf & "Mn = " & Format(Round(mcCalcula_F.Mn * 1000, 2), "0.##") & " kNm (resistencia a momento nominal de la sección)"
        Else
            mensaje = mensaje & vbCrLf & "Pn >= " & Format(Round(mcCalcula_F.Pn * 1000, 2), "0.##") & " kN (resistencia axil nominal de la sección)"
            mensaje = mensaje & vbCrLf & "Mn >= " & Format(Round(mcCalcula_F.Mn * 1000, 2), "0.##") & " kNm (resistencia a momento nominal de la sección)"
        End If

        ' Pn max is listed only for double-reinforced and circular sections that have steel.
        If miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA OrElse miTipoSeccion_F = CON_F_CIRCULAR Then
            If mf_As > 0 Then
                mensaje = mensaje & vbCrLf & "Pn max = " & Format(Round(mf_Pn_max * 1000, 2), "0.##") & " kN (máxima resistencia axil nominal a compresión de la sección)"
            End If
        End If

        If mf_As > 0 Then
            ' Pn within 1e-6 of Pn max counts as capped at the maximum, and for those two types
            ' the design axial strength is then labelled "ΦPn max".
            If Abs(mf_Pn_max - mcCalcula_F.Pn) < 0.000001 Then
                If miTipoSeccion_F = CON_F_RECTANGULAR_DOBLE_ARMADURA OrElse miTipoSeccion_F = CON_F_CIRCULAR Then
                    mensaje = mensaje & vbCrLf & DescripciónImagen2 & "Pn max= " & Format(Round(mcCalcula_F.CoeficienteFi * mcCalcula_F.Pn * 1000, 2), "0.##") & " kN (resistencia axil de diseño de la sección)"
                Else
                    mensaje = mensaje & vbCrLf & DescripciónImagen2 & "Pn = " & Format(Round(mcCalcula_F.CoeficienteFi * mcCalcula_F.Pn * 1000, 2), "0.##") & " kN (resistencia axil de diseño de la sección)"
                End If
            Else
                mensaje = mensaje & vbCrLf & DescripciónImagen2 & "Pn = " & Format(Round(mcCalcula_F.CoeficienteFi * mcCalcula_F.Pn * 1000, 2), "0.##") & " kN (resistencia axil de diseño de la sección)"
            End If
            mensaje = mensaje & vbCrLf & DescripciónImagen2 & "Mn = " & Format(Round(mcCalcula_F.CoeficienteFi * mcCalcula_F.Mn * 1000, 2), "0.##") & " kNm (resistencia a momento de diseño de la sección)"
        Else
            mensaje = mensaje & vbCrLf & DescripciónImagen2 & "Pn >= " & Format(Round(mcCalcula_F.CoeficienteFi * mcCalcula_F.Pn * 1000, 2), "0.##") & " kN (resistencia axil de diseño de la sección)"
            mensaje = mensaje & vbCrLf & DescripciónImagen2 & "Mn >= " & Format(Round(mcCalcula_F.CoeficienteFi * mcCalcula_F.Mn * 1000, 2), "0.##") & " kNm (resistencia a momento de diseño de la sección)"
        End If

        ' The whole text appears when hovering over the diagram; the image has already been
        ' replaced above.
        ToolTip1.SetToolTip(picDeformaciones_F, mensaje)

        'Visualiza el Bitmap del Picture de debug
        picDeformaciones_F.Visible = True
    End Sub

#End Region

End Class
