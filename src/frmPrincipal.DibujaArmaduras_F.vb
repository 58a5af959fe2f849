' Draws the reinforced concrete cross-section chosen by miTipoSeccion_F into picArmaduras_F and
' attaches a tooltip that summarises the section and its reinforcement. The routine first fits a
' view box to the outline, then pads it and stretches it to the picture's aspect ratio. It then
' builds a fresh bitmap and Graphics (kept in big_G), scales it with SetScale, and draws the
' outline, the bottom or circular bars and then the top or mirrored bars. Bar counts, layers,
' spacings, cover and stirrup sizes come from form fields that must already hold current values;
' section properties are read from mcCalcula_F as they stand.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class frmPrincipal
    Inherits Form

    ''' <summary>
    ''' Reads the section dimensions from the text boxes with Val, so text that does not parse gives
    ''' 0. The method needs picArmaduras_F to have a nonzero height and the section to have nonzero
    ''' width and height, because the view box is divided by these extents. Every drawing coordinate
    ''' is the input dimension times 1000.
    ''' </summary>
    Private Sub DibujaArmaduras_F()
        Dim sToolTip As String = "", sPhi As String = "Φ"
        ' mfH is the overall depth, mfBw the web width, mfB the flange width and mfHf the flange
        ' thickness; only the T-section branches use mfB and mfHf.
        Dim mfH As Double = Val(txtH_F.Text), mfBw As Double = Val(txtBw_F.Text), mfB As Double = Val(txtB_F.Text), mfHf As Double = Val(txtHf_F.Text)
        Dim mipPunto1 As Point, mipPunto2 As Point
        Dim mfXmin_F As Double, mfXmax_F As Double, mfYmin_F As Double, mfYmax_F As Double
        Dim i As Integer, j As Integer, mfDimb As Double, mib As Integer
        Dim mfAPrimaS As Double
        Dim gImagen As Graphics, bM As Bitmap
        Dim RedPen As Pen
        ' Builds the tight bounding box of the outline, before margins, in the same ×1000 units
        ' used for drawing.
        Select Case miTipoSeccion_F
            Case CON_F_RECTANGULAR_ASIMETRICA, CON_F_RECTANGULAR_DOBLE_ARMADURA
                mfXmin_F = 0
                mfXmax_F = mfBw * 1000
                mfYmin_F = 0
                mfYmax_F = mfH * 1000
            Case CON_F_T_ASIMETRICA
                ' In the L-beam case the single flange overhang of (B−Bw)/2 sits to the right of
                ' the web. For example, with Bw = 0.2 and B = 0.6 the box runs from X 0 to 400.
                If radVigaL.Checked Then
                    mfXmin_F = 0
                    mfXmax_F = (mfBw + (mfB - mfBw) / 2) * 1000
                    mfYmin_F = 0
                    mfYmax_F = mfH * 1000
                Else
                    ' Caps a wide flange at one web width on each side. With Bw = 0.2 and B = 1.0
                    ' the overhang is 0.4 > 0.2, so X runs from −200 to 400 rather than from −400
                    ' to 600. The drawing branch below matches this with break marks.
                    If ((mfB - mfBw) / 2 > mfBw) Then
                        mfXmin_F = -(mfBw) * 1000
                        mfXmax_F = (mfBw * 2) * 1000
                        mfYmin_F = 0
                        mfYmax_F = mfH * 1000
                    Else
                        mfXmin_F = -(mfB - mfBw) / 2 * 1000
                        mfXmax_F = (mfBw + (mfB - mfBw) / 2) * 1000
                        mfYmin_F = 0
                        mfYmax_F = mfH * 1000
                    End If
                End If
            ' A circle of diameter mfH centred on the origin, so the box is symmetric about 0 in
            ' both axes.
            Case CON_F_CIRCULAR
                mfXmin_F = -mfH / 2 * 1000
                mfXmax_F = mfH / 2 * 1000
                mfYmin_F = -mfH / 2 * 1000
                mfYmax_F = mfH / 2 * 1000
        End Select

        mfDeltaX = mfXmax_F - mfXmin_F
        mfDeltaY = mfYmax_F - mfYmin_F

        ' Pads the box by 5% on each side in X and 12% in Y. Example: a 300 × 600 rectangle
        ' becomes X −15 to 315 and Y −72 to 672.
        mfXMin = mfXmin_F - mfDeltaX * 0.05
        mfYMin = mfYmin_F - mfDeltaY * 0.12
        mfXMax = mfXmax_F + mfDeltaX * 0.05
        mfYMax = mfYmax_F + mfDeltaY * 0.12

        ' Integer division is not involved: / on two Integers in VB yields a Double, so the ratio
        ' keeps its fraction.
        mfRelacionPicture = picArmaduras_F.Width / picArmaduras_F.Height

        mfDeltaX = mfXMax - mfXMin
        mfDeltaY = mfYMax - mfYMin
        mfRelacionDibujo = mfDeltaX / mfDeltaY

        ' Widens whichever axis is too short so the world box has the picture's aspect ratio,
        ' which keeps circles round. For the padded 330 × 744 box in a 400 × 300 picture, the
        ' ratio is 0.4435 < 1.333, so each side of X grows by (1.333/0.4435 − 1) × 165 ≈ 331. X
        ' then runs from −346 to 646, and 992/744 = 1.333.
        If mfRelacionDibujo < mfRelacionPicture Then
            mfXMin = mfXMin - ((mfRelacionPicture / mfRelacionDibujo) - 1) * mfDeltaX / 2
            mfXMax = mfXMax + ((mfRelacionPicture / mfRelacionDibujo) - 1) * mfDeltaX / 2
        Else
            mfYMin = mfYMin - ((mfRelacionDibujo / mfRelacionPicture) - 1) * mfDeltaY / 2
            mfYMax = mfYMax + ((mfRelacionDibujo / mfRelacionPicture) - 1) * mfDeltaY / 2
        End If

        ' Leaves mfDeltaX and mfDeltaY holding the final, aspect-corrected extents of the view.
        mfDeltaX = mfXMax - mfXMin
        mfDeltaY = mfYMax - mfYMin

        ' Disposes the Graphics left from the previous call before big_G is replaced; the new one
        ' stays open in big_G until the next call.
        If big_G IsNot Nothing Then big_G.Dispose()
        bM = New Bitmap(picArmaduras_F.Width, picArmaduras_F.Height)
        ' Disposes the previous bitmap before the new one is assigned, so repeated redraws do not
        ' accumulate undisposed images.
        If picArmaduras_F.Image IsNot Nothing Then picArmaduras_F.Image.Dispose()
        picArmaduras_F.Image = bM
        gImagen = Graphics.FromImage(bM)
        gImagen.Clear(Color.White)
        big_G = gImagen
        big_G.SmoothingMode = SmoothingMode.HighQuality

        ' The Y bounds are passed top value first (mfYMax, then mfYMin). The code below follows a
        ' Y-upward section convention, with bottom bars near Y = 0 and top bars near mfH × 1000.
        SetScale(big_G, picArmaduras_F.Width, picArmaduras_F.Height, mfXMin, mfXMax, mfYMax, mfYMin)

        ' Outline pen, blue and 4 units wide; the same variable is later disposed and reassigned
        ' for the bar pens.
        RedPen = New Pen(Color.Blue, 4)
        Select Case miTipoSeccion_F
            Case CON_F_RECTANGULAR_ASIMETRICA
                ' Point holds Integers, so each Double coordinate is rounded on assignment; the
                ' ×1000 scaling keeps sub-unit dimensions from collapsing to 0 or 1.
                mipPunto1.X = 0
                mipPunto1.Y = 0
                mipPunto2.X = mfBw * 1000
                mipPunto2.Y = 0
                big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                mipPunto1.X = 0
                mipPunto1.Y = mfH * 1000
                mipPunto2.X = mfBw * 1000
                mipPunto2.Y = mfH * 1000
                big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                ' The dash pattern is set after the top and bottom edges are drawn, so only the
                ' two vertical sides come out dashed when the structural slab option is on.
                If chkLosaEstructural_F.Checked Then
                    RedPen.DashPattern = New Single() {10, 10}
                End If
                mipPunto1.X = 0
                mipPunto1.Y = 0
                mipPunto2.X = 0
                mipPunto2.Y = mfH * 1000
                big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                mipPunto1.X = mfBw * 1000
                mipPunto1.Y = 0
                mipPunto2.X = mfBw * 1000
                mipPunto2.Y = mfH * 1000
                big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
            Case CON_F_T_ASIMETRICA
                ' Traces the L outline as one closed path: bottom of the web, up the web's right
                ' face to the flange underside, out to the flange tip, up to the top, back across
                ' to X = 0 and down to the origin. Each segment reuses the previous end point.
                If radVigaL.Checked Then
                    mipPunto1.X = 0
                    mipPunto1.Y = 0
                    mipPunto2.X = mfBw * 1000
                    mipPunto2.Y = 0
                    big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                    mipPunto1.X = mfBw * 1000
                    mipPunto1.Y = (mfH - mfHf) * 1000
                    big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                    mipPunto2.X = (mfBw + (mfB - mfBw) / 2) * 1000
                    mipPunto2.Y = (mfH - mfHf) * 1000
                    big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                    mipPunto1.X = (mfBw + (mfB - mfBw) / 2) * 1000
                    mipPunto1.Y = mfH * 1000
                    big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                    mipPunto2.X = 0
                    mipPunto2.Y = mfH * 1000
                    big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                    mipPunto1.X = 0
                    mipPunto1.Y = 0
                    big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                Else
                    ' Same closed path as the symmetric T, but each flange ends at X = −Bw and X =
                    ' 2Bw to match the capped view box.
                    If ((mfB - mfBw) / 2 > mfBw) Then
                        mipPunto1.X = 0
                        mipPunto1.Y = 0
                        mipPunto2.X = mfBw * 1000
                        mipPunto2.Y = 0
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = mfBw * 1000
                        mipPunto1.Y = (mfH - mfHf) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto2.X = (mfBw * 2) * 1000
                        mipPunto2.Y = (mfH - mfHf) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = (mfBw * 2) * 1000
                        mipPunto1.Y = mfH * 1000
                        mipPunto2.X = -(mfBw) * 1000
                        mipPunto2.Y = mfH * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = -(mfBw) * 1000
                        mipPunto1.Y = (mfH - mfHf) * 1000
                        mipPunto2.X = 0
                        mipPunto2.Y = (mfH - mfHf) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = 0
                        mipPunto1.Y = 0
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        ' Switches to a thin green pen for the zigzag break marks at both cut
                        ' flange ends. Each mark is a short polyline that starts above the top
                        ' face at 1.08·H and descends through the flange thickness with small
                        ' sideways offsets of ±0.05·Bw.
                        RedPen.Dispose()
                        RedPen = New Pen(Color.Green, 2)
                        'Estratos
                        mipPunto1.X = (mfBw * 2) * 1000
                        mipPunto1.Y = (mfH * 1.08) * 1000
                        mipPunto2.X = (mfBw * 2) * 1000
                        mipPunto2.Y = (mfH - mfHf * 0.2) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = (mfBw * 1.95) * 1000
                        mipPunto1.Y = (mfH - mfHf * 0.4) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto2.X = (mfBw * 2.05) * 1000
                        mipPunto2.Y = (mfH - mfHf * 0.6) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = (mfBw * 2) * 1000
                        mipPunto1.Y = (mfH - mfHf * 0.8) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto2.X = (mfBw * 2) * 1000
                        mipPunto2.Y = (mfH * 0.92 - mfHf) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)


                        ' Mirror image of the previous break mark at the left cut end, X = −Bw.
                        mipPunto1.X = -(mfBw) * 1000
                        mipPunto1.Y = (mfH * 1.08) * 1000
                        mipPunto2.X = -(mfBw) * 1000
                        mipPunto2.Y = (mfH - mfHf * 0.2) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = -(mfBw * 0.95) * 1000
                        mipPunto1.Y = (mfH - mfHf * 0.4) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto2.X = -(mfBw * 1.05) * 1000
                        mipPunto2.Y = (mfH - mfHf * 0.6) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = -(mfBw) * 1000
                        mipPunto1.Y = (mfH - mfHf * 0.8) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto2.X = -(mfBw) * 1000
                        mipPunto2.Y = (mfH * 0.92 - mfHf) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                    Else
                        ' Full symmetric T: the web from 0 to Bw, and each flange overhanging by
                        ' (B−Bw)/2 on its side.
                        mipPunto1.X = 0
                        mipPunto1.Y = 0
                        mipPunto2.X = mfBw * 1000
                        mipPunto2.Y = 0
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = mfBw * 1000
                        mipPunto1.Y = (mfH - mfHf) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto2.X = (mfBw + (mfB - mfBw) / 2) * 1000
                        mipPunto2.Y = (mfH - mfHf) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = (mfBw + (mfB - mfBw) / 2) * 1000
                        mipPunto1.Y = mfH * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto2.X = -(mfB - mfBw) / 2 * 1000
                        mipPunto2.Y = mfH * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = -(mfB - mfBw) / 2 * 1000
                        mipPunto1.Y = (mfH - mfHf) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto2.X = 0
                        mipPunto2.Y = (mfH - mfHf) * 1000
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                        mipPunto1.X = 0
                        mipPunto1.Y = 0
                        big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                    End If
                End If

            ' Same rectangle as the asymmetric rectangular case, but without the dashed-side
            ' option.
            Case CON_F_RECTANGULAR_DOBLE_ARMADURA
                mipPunto1.X = 0
                mipPunto1.Y = 0
                mipPunto2.X = mfBw * 1000
                mipPunto2.Y = 0
                big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                mipPunto1.X = 0
                mipPunto1.Y = mfH * 1000
                mipPunto2.X = mfBw * 1000
                mipPunto2.Y = mfH * 1000
                big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                mipPunto1.X = 0
                mipPunto1.Y = 0
                mipPunto2.X = 0
                mipPunto2.Y = mfH * 1000
                big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                mipPunto1.X = mfBw * 1000
                mipPunto1.Y = 0
                mipPunto2.X = mfBw * 1000
                mipPunto2.Y = mfH * 1000
                big_G.DrawLine(RedPen, mipPunto1, mipPunto2)
                big_G.DrawLine(RedPen, mipPunto1, mipPunto2)

            ' DrawEllipse takes the bounding box corner and its width and height. The corner is
            ' (−H/2, −H/2) and both sizes are H, giving a circle of diameter mfH centred on the
            ' origin.
            Case CON_F_CIRCULAR
                mipPunto1.X = -mfH / 2 * 1000
                mipPunto1.Y = -mfH / 2 * 1000
                mipPunto2.X = mfH * 1000
                mipPunto2.Y = mfH * 1000
                big_G.DrawEllipse(RedPen, mipPunto1.X, mipPunto1.Y, mipPunto2.X, mipPunto2.Y)
        End Select

        ' A pen of width 0 draws the thinnest line the device allows, whatever the scale set by
        ' SetScale.
        RedPen.Dispose()
        RedPen = New Pen(Color.Red, 0)
        If miTipoSeccion_F = CON_F_CIRCULAR Then
            ' Circular bars are only drawn when the text in txtAs parses to a positive number.
            If Val(txtAs.Text) > 0 Then
                ' Fixed symbol size for circular-section bars; it does not come from a bar
                ' diameter, which is why the tooltip calls the bar size indicative.
                mfAPrimaS = 16
                ' Asks mcCalcula_F to place miBarrasCantidad bars on the circle of radius mfH/2.
                ' The loop then reads row i, column 0 of Barra_X and Barra_Y, treats each as a bar
                ' centre and offsets it by half the symbol size to get the ellipse's corner.
                mcCalcula_F.Seccion_Circular_Armaduras(mfH / 2, miBarrasCantidad, 0, Val(txtDPrima_F.Text), miCircularEsquemaArmado_F, False)
                For i = 0 To miBarrasCantidad - 1
                    mipPunto1.X = mcCalcula_F.Barra_X(i, 0) * 1000 - mfDeltaAletas * mfAPrimaS / 2
                    mipPunto1.Y = mcCalcula_F.Barra_Y(i, 0) * 1000 - mfDeltaAletas * mfAPrimaS / 2
                    big_G.DrawEllipse(RedPen, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * mfAPrimaS), CInt(mfDeltaAletas * mfAPrimaS))
                    big_G.FillEllipse(Brushes.Red, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * mfAPrimaS), CInt(mfDeltaAletas * mfAPrimaS))
                Next
            End If
        ElseIf miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA AndAlso chkLosaEstructural_F.Checked Then
            ' Centres the bar row in a 1000-unit-wide strip. With 5 bars at 0.2 spacing the row
            ' spans 800, so the first centre is at (1000 − 800)/2 = 100 and the bars fall at 100,
            ' 300 … 900, less the bar radius.
            mipPunto1.X = (1000 - (miCantidadBarrasInferiores - 1) * mfSeparacionArmaduraInferior * 1000) / 2 - 0.5 * mfDeltaAletas * Val(cboDiamInferiorF.Text)
            mipPunto1.Y = mfRecubrimientoF * 1000
            For i = 1 To miCantidadBarrasInferiores
                big_G.DrawEllipse(RedPen, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)))
                big_G.FillEllipse(Brushes.Red, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)))
                mipPunto1.X = mipPunto1.X + mfSeparacionArmaduraInferior * 1000
            Next
        Else
            ' All layers but the last are full, holding miCantidadMaximaCapaInferior bars at
            ' mfSeparacionArmaduraInferior. With only one layer this loop runs zero times.
            For j = 1 To miCantidadCapasInferior - 1
                ' Layer j starts above the cover and stirrup and steps up by the minimum layer gap
                ' plus one bar diameter. The bar's half diameter is added to reach its centre and
                ' then subtracted, because DrawEllipse needs the box corner, not the centre.
                mipPunto1.Y = (mfRecubrimientoF + mfDiametroEstriboF + mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2 + (j - 1) * (mfSeparacionMinimaBarrasDistintaCapa + mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000) - mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2) * 1000
                For i = 1 To miCantidadMaximaCapaInferior
                    mipPunto1.X = (mfRecubrimientoF + mfDiametroEstriboF + mfDiametroMandrilDoblado / 2 + mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2 + (i - 1) * mfSeparacionArmaduraInferior - mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2) * 1000
                    big_G.DrawEllipse(RedPen, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)))
                    big_G.FillEllipse(Brushes.Red, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)))
                Next
            Next

            ' Same formula as in the loop, with j equal to miCantidadCapasInferior, so this is the
            ' last (top-most bottom) layer.
            mipPunto1.Y = (mfRecubrimientoF + mfDiametroEstriboF + mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2 + (miCantidadCapasInferior - 1) * (mfSeparacionMinimaBarrasDistintaCapa + mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000) - mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2) * 1000

            ' Bars in the last layer. For example, 7 bars with at most 3 per layer gives 7 Mod 3 =
            ' 1, so the last layer holds one bar; 6 bars gives Mod 0, which means a full layer of
            ' 3.
            mib = CInt(IIf(miCantidadBarrasInferiores Mod miCantidadMaximaCapaInferior = 0, miCantidadMaximaCapaInferior, miCantidadBarrasInferiores Mod miCantidadMaximaCapaInferior))

            ' Spreads the last layer's bars evenly across the clear width inside cover, stirrups
            ' and bend allowance, rounded to 3 decimals. A single bar gets spacing 0 so the
            ' division by mib − 1 never divides by zero, and it sits at the left starting
            ' position.
            If mib <> 1 Then
                mfDimb = CDbl(Math.Round((mfBw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado - mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) / (mib - 1), 3))
            Else
                mfDimb = 0
            End If

            ' Unlike the full layers, these positions step by mfDimb, so the last layer's end bars
            ' reach both sides of the web.
            For i = 1 To mib
                mipPunto1.X = (mfRecubrimientoF + mfDiametroEstriboF + mfDiametroMandrilDoblado / 2 + mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2 + (i - 1) * mfDimb - mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2) * 1000
                big_G.DrawEllipse(RedPen, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)))
                big_G.FillEllipse(Brushes.Red, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)))
            Next

        End If

        ' Second pass: top bars for the asymmetric sections, or the mirrored face for the
        ' symmetric double-reinforced rectangle.
        Select Case miTipoSeccion_F
            Case CON_F_T_ASIMETRICA, CON_F_RECTANGULAR_ASIMETRICA
                ' Top bars are drawn in green only when the text in txtAPrimaS parses to a
                ' positive number.
                If Val(txtAPrimaS.Text) > 0 Then
                    RedPen.Dispose()
                    RedPen = New Pen(Color.Green, 0)
                    For j = 1 To miCantidadCapasSuperior - 1
                        ' Mirror of the bottom-layer formula measured down from the top face mfH,
                        ' using the top bar diameter. The extra subtraction of the radius puts the
                        ' box corner one full diameter below the bar's top edge.
                        mipPunto1.Y = (mfH - mfRecubrimientoF - mfDiametroEstriboF - mfDeltaAletas * Val(cboDiamSuperiorF.Text) / 1000 / 2 - (j - 1) * (mfSeparacionMinimaBarrasDistintaCapa + mfDeltaAletas * Val(cboDiamSuperiorF.Text) / 1000) - mfDeltaAletas * Val(cboDiamSuperiorF.Text) / 1000 / 2) * 1000
                        For i = 1 To miCantidadMaximaCapaSuperior
                            mipPunto1.X = (mfRecubrimientoF + mfDiametroEstriboF + mfDiametroMandrilDoblado / 2 + mfDeltaAletas * Val(cboDiamSuperiorF.Text) / 1000 / 2 + (i - 1) * mfSeparacionArmaduraSuperior - mfDeltaAletas * Val(cboDiamSuperiorF.Text) / 1000 / 2) * 1000
                            big_G.DrawEllipse(RedPen, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamSuperiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamSuperiorF.Text)))
                            big_G.FillEllipse(Brushes.Green, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamSuperiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamSuperiorF.Text)))
                        Next
                    Next
                    mipPunto1.Y = (mfH - mfRecubrimientoF - mfDiametroEstriboF - mfDeltaAletas * Val(cboDiamSuperiorF.Text) / 1000 / 2 - (miCantidadCapasSuperior - 1) * (mfSeparacionMinimaBarrasDistintaCapa + mfDeltaAletas * Val(cboDiamSuperiorF.Text) / 1000) - mfDeltaAletas * Val(cboDiamSuperiorF.Text) / 1000 / 2) * 1000
                    ' Same remainder rule as the bottom bars. Here the last layer keeps the
                    ' regular mfSeparacionArmaduraSuperior spacing instead of being spread over
                    ' the width.
                    Dim mibs As Integer = CInt(IIf(miCantidadBarrasSuperiores Mod miCantidadMaximaCapaSuperior = 0, miCantidadMaximaCapaSuperior, miCantidadBarrasSuperiores Mod miCantidadMaximaCapaSuperior))
                    For i = 1 To mibs
                        mipPunto1.X = (mfRecubrimientoF + mfDiametroEstriboF + mfDiametroMandrilDoblado / 2 + mfDeltaAletas * Val(cboDiamSuperiorF.Text) / 1000 / 2 + (i - 1) * mfSeparacionArmaduraSuperior - mfDeltaAletas * Val(cboDiamSuperiorF.Text) / 1000 / 2) * 1000
                        big_G.DrawEllipse(RedPen, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamSuperiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamSuperiorF.Text)))
                        big_G.FillEllipse(Brushes.Green, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamSuperiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamSuperiorF.Text)))
                    Next
                End If
            ' The bottom face was already drawn by the Else branch above. This branch repeats the
            ' same bottom-bar layout mirrored from the top face, so both faces carry identical
            ' reinforcement.
            Case CON_F_RECTANGULAR_DOBLE_ARMADURA
                For j = 1 To miCantidadCapasInferior - 1
                    mipPunto1.Y = (mfH - mfRecubrimientoF - mfDiametroEstriboF - mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2 - (j - 1) * (mfSeparacionMinimaBarrasDistintaCapa + mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000) - mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2) * 1000
                    For i = 1 To miCantidadMaximaCapaInferior
                        mipPunto1.X = (mfRecubrimientoF + mfDiametroEstriboF + mfDiametroMandrilDoblado / 2 + mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2 + (i - 1) * mfSeparacionArmaduraInferior - mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2) * 1000
                        big_G.DrawEllipse(RedPen, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)))
                        big_G.FillEllipse(Brushes.Red, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)))
                    Next
                Next

                ' Top face's last layer: mfH minus the bottom-layer offset of that layer, minus
                ' one more radius to reach the ellipse corner.
                mipPunto1.Y = (mfH - (mfRecubrimientoF + mfDiametroEstriboF + mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2 + (miCantidadCapasInferior - 1) * (mfSeparacionMinimaBarrasDistintaCapa + mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000)) - mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2) * 1000

                ' Same last-layer bar count and even spread as the bottom face, so the mirrored
                ' layer matches it bar for bar.
                mib = CInt(IIf(miCantidadBarrasInferiores Mod miCantidadMaximaCapaInferior = 0, miCantidadMaximaCapaInferior, miCantidadBarrasInferiores Mod miCantidadMaximaCapaInferior))

                If mib <> 1 Then
                    mfDimb = CDbl(Math.Round((mfBw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado - mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) / (mib - 1), 3))
                Else
                    mfDimb = 0
                End If

                For i = 1 To mib
                    mipPunto1.X = (mfRecubrimientoF + mfDiametroEstriboF + mfDiametroMandrilDoblado / 2 + mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2 + (i - 1) * mfDimb - mfDeltaAletas * Val(cboDiamInferiorF.Text) / 1000 / 2) * 1000
                    big_G.DrawEllipse(RedPen, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)))
                    big_G.FillEllipse(Brushes.Red, mipPunto1.X, mipPunto1.Y, CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)), CInt(mfDeltaAletas * Val(cboDiamInferiorF.Text)))
                Next
        End Select

        ' The tooltip reads AreaSeccion, Yg, Ix and RadioGiroX from mcCalcula_F; they show
        ' whatever values mcCalcula_F holds at the time of this call.
        sToolTip = "" & "Área de la sección = " & Format(Math.Round(mcCalcula_F.AreaSeccion * CON_M2_A_CM2, 2), "#.##") & " cm" & Chr(178) & vbCrLf
        If miTipoSeccion_F = CON_F_T_ASIMETRICA Then
            sToolTip = sToolTip & "Yg (distancia al baricentro de la sección medida desde el borde inferior) = " & Format(Math.Round(mcCalcula_F.Yg * CON_M_A_CM, 4), "#.####") & " cm" & vbCrLf
        End If
        ' Multiplying by 10^8 converts an inertia in m⁴ to cm⁴, matching the "cm4" label.
        sToolTip = sToolTip & "Ix (momento de inercia respecto al eje X baricéntrico) = " & Format(Math.Round(mcCalcula_F.Ix * 10 ^ 8, 2), "#.##") & " cm4" & vbCrLf
        sToolTip = sToolTip & "rx (radio de giro en X) = " & Format(Math.Round(mcCalcula_F.RadioGiroX * CON_M_A_CM, 2), "#.##") & " cm" & vbCrLf

        ' A slab strip reports bar diameter and spacing; other sections report bar counts and
        ' layers.
        If miTipoSeccion_F = CON_F_RECTANGULAR_ASIMETRICA AndAlso chkLosaEstructural_F.Checked Then
            sToolTip = sToolTip & "Armadura inferior: " & sPhi & cboDiamInferiorF.Text & " cada " & Format(mfSeparacionArmaduraInferior * CON_M_A_CM, "") & " cm"
        Else
            Select Case miTipoSeccion_F
                Case CON_F_T_ASIMETRICA, CON_F_RECTANGULAR_ASIMETRICA
                    If Val(txtAPrimaS.Text) > 0 Then
                        ' Format with an empty format string gives the number's general text. IIf
                        ' adds " en N capas" only when there is more than one layer.
                        sToolTip += "Armadura superior: " & Format(miCantidadBarrasSuperiores, "") & sPhi & cboDiamSuperiorF.Text & IIf(miCantidadCapasSuperior > 1, " en " & Format(miCantidadCapasSuperior, "") & " capas", "") & vbCrLf
                    End If
                    sToolTip += "Armadura inferior: " & Format(miCantidadBarrasInferiores, "") & sPhi & cboDiamInferiorF.Text & IIf(miCantidadCapasInferior > 1, " en " & Format(miCantidadCapasInferior, "") & " capas", "")
                    ' Inside this branch the slab case has already been excluded, so this test
                    ' always holds here; the note about side reinforcement depends only on mf_H
                    ' exceeding 0.9.
                    If miTipoSeccion_F <> CON_F_RECTANGULAR_ASIMETRICA OrElse Not chkLosaEstructural_F.Checked Then
                        If mf_H > 0.9 Then sToolTip = sToolTip & vbCrLf & vbCrLf & "Las armaduras laterales según el Art. 10.6.7. serán dispuestas por el usuario."
                    End If
                Case CON_F_RECTANGULAR_DOBLE_ARMADURA
                    ' For the double-reinforced rectangle the count shown is per face, and the
                    ' total line doubles it.
                    sToolTip += "Armadura en cada cara: " & Format(miCantidadBarrasInferiores, "") & sPhi & cboDiamInferiorF.Text & IIf(miCantidadCapasInferior > 1, " en " & Format(miCantidadCapasInferior, "") & " capas", "")
                    sToolTip = sToolTip & vbCrLf & "Armadura total: " & Format(2 * miCantidadBarrasInferiores, "") & sPhi & cboDiamInferiorF.Text
                    If radColumna_F.Checked Then
                        ' Column stirrup spacing is computed from the bottom bar diameter, the
                        ' stirrup diameter from the combo divided by 1000, and the smaller of
                        ' mf_Bw and mf_H. The result is also stored in the field
                        ' mfSeparacionEstribosF, not just shown.
                        mfSeparacionEstribosF = mcCalcula_F.Columnas_EstribosCerrados_Separacion(CDbl(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)), Val(cboEstriboDiametro_F.Text) / 1000, CDbl(IIf(mf_Bw < mf_H, mf_Bw, mf_H)))
                        sToolTip = sToolTip & vbCrLf & "Estribos: " & sPhi & Format(Val(cboEstriboDiametro_F.Text), "") & " c/" & Format(Math.Round(mfSeparacionEstribosF * CON_M_A_CM, 0), "") & " cm"
                        sToolTip = sToolTip & vbCrLf & vbCrLf & "La armadura en las otras dos caras queda a cargo del usuario."
                    Else
                        If mf_H > 0.9 Then sToolTip = sToolTip & vbCrLf & vbCrLf & "Las armaduras laterales según el Art. 10.6.7. serán dispuestas por el usuario."
                    End If
                Case CON_F_CIRCULAR
                    If Val(txtAs.Text) > 0 Then sToolTip = sToolTip & vbCrLf & "El tamaño de las barras de armadura es indicativo."
            End Select
        End If
        ' Disposes the last pen created. big_G is kept open so the bitmap's Graphics stays
        ' available until the next redraw.
        RedPen.Dispose()
        ' Setting the tooltip and calling Refresh after drawing makes the new bitmap and its
        ' summary appear together.
        ToolTip1.SetToolTip(picArmaduras_F, sToolTip)
        picArmaduras_F.Visible = True
        picArmaduras_F.Refresh()

    End Sub

End Class
