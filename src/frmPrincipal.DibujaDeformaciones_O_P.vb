Imports System.Drawing.Drawing2D

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' iTipoSeccion chooses both the shape and which of the O or P data sets and picture boxes is
    ''' used. All geometry is computed in metres and multiplied by 1000 only when it becomes a
    ''' drawing coordinate.
    ''' </summary>
    Private Sub DibujaDeformaciones_O_P(ByVal iTipoSeccion As Integer)
        Dim sEPSILON As String = "ε"
        Dim sPHI As String = "Φ"

        ' Signed drawn lengths, in metres, of the two strain segments: Max for the most compressed
        ' border and Min for the most tensioned bar. Each sign decides on which side of the
        ' reference line its segment is laid.
        Dim Estado_Deformacion_Max As Double, Estado_Deformacion_Min As Double
        Dim LongitudPerpendicularCompresion As Double
        Dim D As Double
        Dim Phi1 As Double
        Dim LongitudFlechaMomento As Double
        Dim TeApunta As Double
        Dim escalaX As Double, escalaY As Double
        Dim bm As Bitmap 'usado para inicializar gr
        Dim mgr As Graphics
        Dim pointEtiqueta As Point
        Dim layoutRectangle As RectangleF
        Dim ajusteX As Integer, ajusteY As Integer
        Dim ajusteDeFontConAnchoX As Integer, ajusteDeFontConAltoY As Integer
        Dim sMsg As String = "" ' descripción del estado de deformación

        Dim Fnt As Font
        Dim Fnt_Sub As Font

        ' pluma rayada del eje neutro
        Dim mafPuntosEjeNeutro As Single() = {1.5, 0.75, 4, 0.75}
        ' The dash pattern for this pen is applied just before the neutral axis is drawn; dash
        ' values are multiples of the 5-unit pen width.
        Dim penEjeNeutro As New Pen(Color.Green, 5)
        ' pluma de la flecha del momento
        Dim penMomento As New Pen(Color.Blue, 7)
        ' pluma de las cotas
        Dim thin_red_pen As New Pen(Color.Red, 1)

        ' pluma rayada para el contorno de la sección y las barras
        Dim mafPuntosRaya As Single() = {2, 1, 2, 1}
        Dim dashed_blue_pen As New Pen(Color.Black, 1)

        ' pluma de la línea del borde más traccionado
        Dim dashed_black_pen As New Pen(Color.Black, 1)

        ' pluma de los estados de deformación
        Dim RojaPen As New Pen(Color.Red, 1)

        ' pluma rayada de las líneas de referencia de los estados
        Dim montype_ As Single() = {5, 2.25}
        Dim montypeEstados As New Pen(Color.Black, 1)

        ' Point stores Integer coordinates, so every Double assigned to it is rounded; scaling
        ' metres by 1000 first keeps millimetre resolution in the drawing.
        Dim point1 As Point, point2 As Point
        Dim iIndice_NumeroDeBarra As Integer, iTamanioBarra As Integer

        ' Bounding box of the section plus the diagram, first in metres and then, after scaling,
        ' in drawing units.
        Dim MaxX As Double, MinX As Double, MaxY As Double, MinY As Double
        Dim XB1 As Double                                   'Coordenada X del borde más comprimido
        Dim YB1 As Double                                   'Coordenada Y del borde más comprimido
        Dim X0 As Double, Y0 As Double                      'Coordenadas X e Y del punto de la barra de mayor tracción
        Dim XB2 As Double                                   'Coordenada X del borde opuesto
        Dim YB2 As Double                                   'Coordenada Y del borde opuesto
        Dim XP As Double, YP As Double                      'Coordenadas X e Y del estado de deformación de la barra de mayor tracción
        Dim LongitudPerpendicularTraccion As Double         'longitud del segmento de perpendicular
        Dim sDiagonal As Double                             'longitud de la diagonal
        Dim Xr1 As Double                                   'coordenadas del punto de intersección del EN con el borde
        Dim Yr1 As Double
        Dim DX As Double                                    'distancia entre el punto de mayor tracción y la intersección con el EN

        ' Holds the text-frame transform; every rotated label is drawn after a translate and
        ' rotate and then restored to this state, so labels never inherit each other's offsets.
        Dim currentState As GraphicsState

        Dim tempDisance As Double
        ' One text line height converted back to metres; labels are pushed off the diagram lines
        ' by this distance.
        Dim Altura_Font_Dibuj_Medico_mts As Double
        Dim XLimite As Double, YLimite As Double            'punto límite para ubicar las etiquetas
        Dim LongitudDisponible As Double
        Dim LongitudEstado As Double
        Dim XInicio As Double, YInicio As Double
        Dim XFin As Double, YFin As Double
        Dim CotaX1 As Double, CotaY1 As Double, CotaX2 As Double, CotaY2 As Double
        Dim h_superposicion As Double
        Dim OrdenadaEN As Double
        Dim miAngulo As Double
        Dim BordeMasComprimidoX As Double
        Dim BordeMasComprimidoY As Double
        Dim tempPointX As Double
        Dim tempPointY As Double
        Dim sLado_X As Double                               'ancho de la sección en la dirección X
        Dim sLado_Y As Double                               'alto de la sección en la dirección Y

        ' m scales drawing units to pixels with Y flipped for the geometry, while tMatAjustes
        ' applies the same scale without the flip so that text is not mirrored.
        Dim m As Drawing2D.Matrix
        Dim iIndiceArmaduraCalculada As Integer
        Dim miCalculo As DimCirsoc201_2005
        Dim iTipoForma As Integer                           '1: rectangular, 2: circular
        Dim iTipoPicture As Integer
        Dim tMatAjustes As Drawing2D.Matrix
        Dim RedBrush As SolidBrush
        Dim BlueBrush As SolidBrush

        ' Both branches fill the same inputs for the rest of the method: side lengths, diagonal,
        ' neutral-axis angle and ordinate, most compressed border point and the coordinates of the
        ' most tensioned bar.
        Select Case iTipoSeccion
            Case CON_O_RECTANGULAR, CON_P_RECTANGULAR
                ' sección rectangular
                iTipoForma = 1
                ' The literal 8 selects the O armour, calculation and picture box 3; any other
                ' rectangular value uses the P set and picture box 4.
                If iTipoSeccion = 8 Then
                    iIndiceArmaduraCalculada = miArmaduraElegida_O
                    sLado_X = mf_Lado_X(iIndiceArmaduraCalculada)
                    sLado_Y = mf_Lado_Y(iIndiceArmaduraCalculada)
                    iTipoPicture = 3
                    ' From here on only this copy is read, for the angle, the ordinate, the border
                    ' point, the most tensioned bar index and the moments Mux and Muy.
                    miCalculo = mcCalcula_O.ShallowCopy
                Else
                    iIndiceArmaduraCalculada = miArmaduraElegida_P
                    sLado_X = mf_Lado_X(iIndiceArmaduraCalculada)
                    sLado_Y = mf_Lado_Y(iIndiceArmaduraCalculada)
                    iTipoPicture = 4
                    miCalculo = mcCalcula_P.ShallowCopy
                End If

                ' calculo la diagonal
                sDiagonal = Math.Sqrt(Math.Pow(sLado_X, 2) + Math.Pow(sLado_Y, 2))

                ' The diagonal sets the size of every diagram element: a 0.30 × 0.40 m section
                ' gives 0.50 m, so the usual gap is 0.01 m (diagonal / 50) and the strain segments
                ' of Case 1 together span 0.25 m.
                miAngulo = miCalculo.EjeNeutroAngulo
                ' The angle is in radians; later tests treat exactly 0 as an axis parallel to X
                ' and values within 1e-5 of −π/2 as parallel to Y. OrdenadaEN is the axis's
                ' y-intercept, or its x position when the axis is vertical.
                OrdenadaEN = miCalculo.EjeNeutroOrdenada

                ' coordenadas del borde más comprimido
                BordeMasComprimidoX = miCalculo.BordeMasComprimidoX
                ' For a rectangle the border point comes from the calculation; the circular branch
                ' derives it from the angle instead.
                BordeMasComprimidoY = miCalculo.BordeMasComprimidoY
                ' The steel strain segment is laid on the line through this bar, so its
                ' coordinates anchor the diagram.
                tempPointX = mf_Barra_X(miCalculo.Barra_Mas_Traccionada, iIndiceArmaduraCalculada)
                tempPointY = mf_Barra_Y(miCalculo.Barra_Mas_Traccionada, iIndiceArmaduraCalculada)

            Case CON_O_CIRCULAR, CON_P_CIRCULAR
                ' sección circular
                iTipoForma = 2
                ' The literal 9 selects the O data and picture box 3; any other circular value
                ' uses the P set.
                If iTipoSeccion = 9 Then
                    iIndiceArmaduraCalculada = miArmaduraElegida_O
                    iTipoPicture = 3
                    miCalculo = mcCalcula_O.ShallowCopy
                Else
                    iIndiceArmaduraCalculada = miArmaduraElegida_P
                    iTipoPicture = 4
                    miCalculo = mcCalcula_P.ShallowCopy
                End If

                sLado_X = mf_Diametro(iIndiceArmaduraCalculada)
                sLado_Y = mf_Diametro(iIndiceArmaduraCalculada)
                ' For a circle both sides are the diameter and h_superposicion is the radius;
                ' rectangles leave h_superposicion at 0. The diagonal below is that of the
                ' circumscribed square, e.g. D = 0.40 m gives about 0.566 m.
                h_superposicion = mf_Diametro(iIndiceArmaduraCalculada) / 2

                ' calculo la diagonal
                sDiagonal = Math.Sqrt(2) * sLado_X

                miAngulo = miCalculo.EjeNeutroAngulo
                OrdenadaEN = miCalculo.EjeNeutroOrdenada

                ' coordenadas del borde más comprimido
                BordeMasComprimidoX = 0 * Math.Cos(miAngulo) - h_superposicion * Math.Sin(miAngulo)
                ' The border point is the top of the circle rotated by the angle: θ = 0 gives (0,
                ' r) and θ = −π/2 gives (r, 0).
                BordeMasComprimidoY = 0 * Math.Sin(miAngulo) + h_superposicion * Math.Cos(miAngulo)
                tempPointX = mf_Barra_X(miCalculo.Barra_Mas_Traccionada, iIndiceArmaduraCalculada)
                tempPointY = mf_Barra_Y(miCalculo.Barra_Mas_Traccionada, iIndiceArmaduraCalculada)

        End Select

        ' Example: εc = −0.003, εs = 0.005 and a 0.50 m diagonal give Max = 0.25 × (−0.003 /
        ' 0.008) = −0.09375 and Min = 0.25 × 0.005 / 0.008 = 0.15625. Because εc < 0 and εs ≥ 0,
        ' the magnitudes always add up to half the diagonal, whatever the strain values.
        If mfEpsilon_c < 0 AndAlso mfEpsilon_s >= 0 Then
            'Caso 1: borde comprimido y armadura traccionada
            Estado_Deformacion_Max = sDiagonal / 2 * mfEpsilon_c / (Math.Abs(mfEpsilon_c) + mfEpsilon_s)
            Estado_Deformacion_Min = sDiagonal / 2 * mfEpsilon_s / (Math.Abs(mfEpsilon_c) + mfEpsilon_s)

            ' Exact comparison with 0, unlike the tolerance used for the vertical case.
            If miAngulo = 0 Then    'EN paralelo al eje X
                ' For a circle the radius is added because its border point lies on x = 0; the
                ' steel end then lands at r + diagonal / 50, just clear of the circle.
                LongitudPerpendicularTraccion = IIf(iTipoForma = 2, sLado_X / 2, 0) + sDiagonal / 50
                ' The vertical reference line sits at XB1. The steel strain runs left from it to
                ' XP = XB1 − Min and the border strain runs right to XB2 = XB1 + |Max|, so the
                ' steel end lands exactly at the border X plus the gap.
                XB1 = BordeMasComprimidoX + LongitudPerpendicularTraccion + Estado_Deformacion_Min
                YB1 = BordeMasComprimidoY
                XB2 = XB1 - Estado_Deformacion_Max
                YB2 = BordeMasComprimidoY
                ' punto de la barra de mayor tracción
                X0 = XB1
                ' Y0 and YP share the bar's height, so the steel segment is horizontal at bar
                ' level.
                Y0 = tempPointY
                XP = XB1 - Estado_Deformacion_Min
                YP = tempPointY
                ' Formato de cotas
                CotaX1 = sLado_X / 5
                ' The depth dimension is vertical, one fifth of the width right of the centre,
                ' from the border height to the neutral-axis ordinate.
                CotaY1 = BordeMasComprimidoY
                CotaX2 = CotaX1
                CotaY2 = OrdenadaEN
            ElseIf Math.Abs(miAngulo + Math.PI / 2) < 0.00001 Then  'EN paralelo al eje Y
                ' Same layout turned a quarter turn: the diagram lies below the section, the
                ' reference line is horizontal at YB1, the steel strain rises by Min toward the
                ' section and the border strain goes down by |Max|.
                LongitudPerpendicularTraccion = IIf(iTipoForma = 2, sLado_X / 2, 0) + sDiagonal / 50
                XB1 = BordeMasComprimidoX
                YB1 = BordeMasComprimidoY - LongitudPerpendicularTraccion - Estado_Deformacion_Min
                XB2 = XB1
                YB2 = YB1 + Estado_Deformacion_Max
                ' punto de la barra de mayor tracción
                X0 = tempPointX
                Y0 = YB1
                XP = X0
                YP = Y0 + Estado_Deformacion_Min
                ' Formato de cotas
                CotaX1 = BordeMasComprimidoX
                ' A horizontal dimension a quarter of the height below the centre, from the border
                ' X to OrdenadaEN, which here is used as an x coordinate.
                CotaY1 = -sLado_Y / 4
                CotaX2 = OrdenadaEN
                CotaY2 = CotaY1
            Else ' caso general
                ' Only the fixed gap is used here; the distance needed to clear the section comes
                ' from DX below.
                LongitudPerpendicularTraccion = sDiagonal / 50

                If iTipoForma = 1 Then
                    ' (Xr1, Yr1) is the foot of the perpendicular from the corner (Lx/2, −Ly/2)
                    ' onto the line through the bar with slope t = tanθ, i.e. the projection onto
                    ' direction (1, t).
                    Xr1 = (Math.Tan(miAngulo) * (-sLado_Y / 2 - tempPointY) + sLado_X / 2 + tempPointX * Math.Pow(Math.Tan(miAngulo), 2)) / (1 + Math.Pow(Math.Tan(miAngulo), 2))
                    Yr1 = tempPointY + Math.Tan(miAngulo) * (Xr1 - tempPointX)
                Else
                    ' For a circle the point also lies on the line through the bar with slope
                    ' tanθ, placed using the radius divided by sinθ; θ exactly 0 has already been
                    ' taken by the earlier branch.
                    Xr1 = (sLado_X / 2 / Math.Sin(miAngulo) - tempPointY + tempPointX * Math.Tan(miAngulo)) * Math.Tan(miAngulo) / (1 + Math.Pow(Math.Tan(miAngulo), 2))
                    Yr1 = Math.Tan(miAngulo) * Xr1 + tempPointY - tempPointX * Math.Tan(miAngulo)
                End If
                ' DX is how far the bar must be carried along the axis direction to reach the
                ' projected point.
                DX = Math.Sqrt(Math.Pow(tempPointX - Xr1, 2) + Math.Pow(tempPointY - Yr1, 2))
                ' (1, t) / √(1 + t²) is the unit vector along the axis. XP, YP move from the bar
                ' along it by DX plus the gap, and X0, Y0 lie Min further on, so the steel segment
                ' runs outward from XP to X0.
                XP = tempPointX + (DX + LongitudPerpendicularTraccion) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                YP = tempPointY + (DX + LongitudPerpendicularTraccion) * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                ' punto de la barra de mayor tracción
                X0 = XP + Estado_Deformacion_Min / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                Y0 = YP + Estado_Deformacion_Min * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))

                ' For a rectangle DX is recomputed as the distance from the corner (Lx/2, Ly/2) to
                ' its projection on the line through (Lx/2, Ly/2) with slope t. The reference-line
                ' start XB1 is then offset from the border point along the axis by DX + gap + Min.
                If iTipoForma = 1 Then
                    ' perpendicular al EN que pasa por el vértice de la sección
                    Xr1 = (Math.Tan(miAngulo) * (-sLado_Y / 2 - sLado_Y / 2) + sLado_X / 2 + sLado_X / 2 * Math.Pow(Math.Tan(miAngulo), 2)) / (1 + Math.Pow(Math.Tan(miAngulo), 2))
                    Yr1 = sLado_Y / 2 + Math.Tan(miAngulo) * (Xr1 - sLado_X / 2)
                    DX = Math.Sqrt(Math.Pow(sLado_X / 2 - Xr1, 2) + Math.Pow(sLado_Y / 2 - Yr1, 2))
                    XB1 = BordeMasComprimidoX + (DX + LongitudPerpendicularTraccion + Estado_Deformacion_Min) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                    YB1 = BordeMasComprimidoY + (DX + LongitudPerpendicularTraccion + Estado_Deformacion_Min) * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                Else
                    ' For a circle the reference line starts at X0 and runs perpendicular to the
                    ' axis, along (−t, 1) / √(1 + t²), for the effective depth mf_Altura_Util, so
                    ' its length equals that depth.
                    XB1 = X0 - mf_Altura_Util * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                    YB1 = Y0 + mf_Altura_Util / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                End If
                ' Max is negative here, so XB2 lies |Max| further along the axis direction than
                ' XB1.
                XB2 = XB1 - Estado_Deformacion_Max / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                YB2 = YB1 - Estado_Deformacion_Max * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))

                ' Formato de cotas
                CotaX1 = BordeMasComprimidoX + (XB1 - BordeMasComprimidoX) / 2
                ' The dimension starts halfway between the border point and the reference-line
                ' start.
                CotaY1 = BordeMasComprimidoY + (YB1 - BordeMasComprimidoY) / 2
                ' (CotaX2, CotaY2) is the foot of the perpendicular from that midpoint onto y =
                ' t·x + OrdenadaEN, so the dimension shows the perpendicular distance to the axis.
                ' Example: t = 1, midpoint (0.2, 0.3) and ordinate 0 give X2 = 0.5 / 2 = 0.25 and
                ' Y2 = 0.25.
                CotaX2 = (CotaX1 + Math.Tan(miAngulo) * (CotaY1 - OrdenadaEN)) / _
                    (1 + Math.Pow(Math.Tan(miAngulo), 2))
                CotaY2 = CotaX2 * Math.Tan(miAngulo) + OrdenadaEN
            End If

        ElseIf mfEpsilon_c < 0 AndAlso mfEpsilon_s < 0 Then
            'Caso 2: sección totalmente comprimida

            If miAngulo = 0 Then    'EN paralelo al eje X
                ' Case 2 uses a wider gap, diagonal / 10, in this layout.
                LongitudPerpendicularTraccion = IIf(iTipoForma = 2, sLado_X / 2, 0) + sDiagonal / 10
                ' Both lengths are negative, so both segments lie right of the reference line. Max
                ' is fixed and Min is scaled by |εs / εc|: εc = −0.003, εs = −0.001 and a 0.50 m
                ' diagonal give Max = −0.125 and Min ≈ −0.0417.
                Estado_Deformacion_Max = -sDiagonal / 4
                Estado_Deformacion_Min = -sDiagonal / 4 * Math.Abs(mfEpsilon_s / mfEpsilon_c)
                XB1 = BordeMasComprimidoX + LongitudPerpendicularTraccion
                YB1 = BordeMasComprimidoY
                ' XB1 is not shifted by Min here, because no segment extends to the left of the
                ' reference line.
                XB2 = XB1 - Estado_Deformacion_Max
                YB2 = BordeMasComprimidoY
                ' punto de la barra de mayor tracción
                X0 = XB1
                Y0 = tempPointY
                XP = XB1 - Estado_Deformacion_Min
                YP = tempPointY
                ' Formato de cotas
                If mfEpsilon_c <> mfEpsilon_s Then
                    ' When εc equals εs no dimension values are set, so they stay 0 and both the
                    ' dimension and its label are skipped later.
                    CotaX1 = sLado_X / 5
                    CotaY1 = BordeMasComprimidoY
                    CotaX2 = CotaX1
                    CotaY2 = OrdenadaEN
                End If
            ElseIf Math.Abs(miAngulo + Math.PI / 2) < 0.00001 Then  'EN paralelo al eje Y
                LongitudPerpendicularTraccion = IIf(iTipoForma = 2, sLado_X / 2, 0) + sDiagonal / 50
                Estado_Deformacion_Max = -sDiagonal / 2
                ' Half-diagonal scale; Min and Max are negative, so both segments point downward:
                ' YB2 = YB1 − diagonal / 2 and YP lies |Min| below Y0.
                Estado_Deformacion_Min = -sDiagonal / 2 * Math.Abs(mfEpsilon_s / mfEpsilon_c)
                XB1 = BordeMasComprimidoX
                YB1 = BordeMasComprimidoY - LongitudPerpendicularTraccion
                XB2 = XB1
                YB2 = YB1 + Estado_Deformacion_Max
                ' punto de la barra de mayor tracción
                X0 = tempPointX
                Y0 = YB1
                XP = X0
                YP = Y0 + Estado_Deformacion_Min
                ' Formato de cotas
                CotaX1 = BordeMasComprimidoX
                ' This dimension sits a quarter of the height above the centre, on the opposite
                ' side from the Case 1 vertical layout.
                CotaY1 = sLado_Y / 4
                CotaX2 = OrdenadaEN
                CotaY2 = CotaY1
            Else ' caso general
                LongitudPerpendicularTraccion = sDiagonal / 50
                ' Same magnitudes as the vertical layout; the signs keep both segments on the
                ' outer side along the axis direction.
                Estado_Deformacion_Max = -sDiagonal / 2
                Estado_Deformacion_Min = -sDiagonal / 2 * Math.Abs(mfEpsilon_s / mfEpsilon_c)

                If iTipoForma = 1 Then
                    Xr1 = (Math.Tan(miAngulo) * (-sLado_Y / 2 - tempPointY) + sLado_X / 2 + tempPointX * Math.Pow(Math.Tan(miAngulo), 2)) / (1 + Math.Pow(Math.Tan(miAngulo), 2))
                    Yr1 = tempPointY + Math.Tan(miAngulo) * (Xr1 - tempPointX)
                Else
                    ' h_superposicion equals the radius for a circle, so this matches the radius
                    ' term of the Case 1 circular projection.
                    Xr1 = (h_superposicion / Math.Sin(miAngulo) - tempPointY + tempPointX * Math.Tan(miAngulo)) * Math.Tan(miAngulo) / (1 + Math.Pow(Math.Tan(miAngulo), 2))
                    Yr1 = Math.Tan(miAngulo) * Xr1 + tempPointY - tempPointX * Math.Tan(miAngulo)
                End If

                ' Unlike Case 1, X0 is placed at DX + gap with no Min added, and XP lies |Min|
                ' further out along the axis direction.
                DX = Math.Sqrt(Math.Pow(tempPointX - Xr1, 2) + Math.Pow(tempPointY - Yr1, 2))
                ' punto de la barra de mayor tracción
                X0 = tempPointX + (DX + LongitudPerpendicularTraccion) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                Y0 = tempPointY + (DX + LongitudPerpendicularTraccion) * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                XP = X0 - Estado_Deformacion_Min / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                YP = Y0 - Estado_Deformacion_Min * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))

                ' The rectangular projection below is the Case 1 corner projection in simplified
                ' form, Lx/2 − t·Ly / (1 + t²); XB1 is offset by DX + gap only.
                If iTipoForma = 1 Then
                    ' perpendicular al EN que pasa por el vértice de la sección
                    Xr1 = sLado_X / 2 - Math.Tan(miAngulo) * sLado_Y / (Math.Pow(Math.Tan(miAngulo), 2) + 1)
                    Yr1 = sLado_Y / 2 + Math.Tan(miAngulo) * (Xr1 - sLado_X / 2)
                    DX = Math.Sqrt(Math.Pow(sLado_X / 2 - Xr1, 2) + Math.Pow(sLado_Y / 2 - Yr1, 2))
                    XB1 = BordeMasComprimidoX + (DX + LongitudPerpendicularTraccion) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                    YB1 = BordeMasComprimidoY + (DX + LongitudPerpendicularTraccion) * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                Else
                    XB1 = X0 - mf_Altura_Util * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                    YB1 = Y0 + mf_Altura_Util / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                End If
                ' XB2 lies |Max| along the axis direction from XB1.
                XB2 = XB1 - Estado_Deformacion_Max / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                YB2 = YB1 - Estado_Deformacion_Max * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))

                ' Formato de cotas
                CotaX1 = BordeMasComprimidoX + (XB1 - BordeMasComprimidoX) / 2
                ' Same midpoint construction as Case 1.
                CotaY1 = BordeMasComprimidoY + (YB1 - BordeMasComprimidoY) / 2
                ' Foot of the perpendicular onto the neutral axis, as in Case 1.
                CotaX2 = (CotaX1 + Math.Tan(miAngulo) * (CotaY1 - OrdenadaEN)) / _
                    (1 + Math.Pow(Math.Tan(miAngulo), 2))
                CotaY2 = CotaX2 * Math.Tan(miAngulo) + OrdenadaEN
            End If

        ElseIf miAngulo = 0 Then
            'Caso 3: sección totalmente traccionada, EN paralelo al eje X
            LongitudPerpendicularTraccion = IIf(iTipoForma = 2, sLado_X / 2, 0) + sDiagonal / 10
            ' Case 3 is reached whenever εc ≥ 0. Min is fixed and Max = diagonal / 4 · |εc / εs|;
            ' both are positive, so both segments lie left of the reference line. For example εc =
            ' 0.001, εs = 0.004 and a 0.50 m diagonal give Max = 0.03125. No Case 3 branch sets
            ' dimension values, so the depth dimension is never drawn here.
            Estado_Deformacion_Max = sDiagonal / 4 * Math.Abs(mfEpsilon_c / mfEpsilon_s)
            Estado_Deformacion_Min = sDiagonal / 4
            ' Adding Min makes the steel end XP = XB1 − Min land at the border X plus the gap.
            XB1 = BordeMasComprimidoX + LongitudPerpendicularTraccion + Estado_Deformacion_Min
            YB1 = BordeMasComprimidoY
            XB2 = XB1 - Estado_Deformacion_Max
            YB2 = BordeMasComprimidoY
            ' punto de la barra de mayor tracción
            X0 = XB1
            Y0 = tempPointY
            XP = XB1 - Estado_Deformacion_Min
            YP = tempPointY
        ElseIf Math.Abs(miAngulo + Math.PI / 2) < 0.00001 Then
            'Caso 3: sección totalmente traccionada, EN paralelo al eje Y
            LongitudPerpendicularTraccion = IIf(iTipoForma = 2, sLado_X / 2, 0) + sDiagonal / 50
            ' The reference line lies below the section by gap + Min, and the steel strain rises
            ' from it to YP = Y0 + Min.
            Estado_Deformacion_Max = sDiagonal / 2 * Math.Abs(mfEpsilon_c / mfEpsilon_s)
            Estado_Deformacion_Min = sDiagonal / 2
            XB1 = BordeMasComprimidoX
            YB1 = BordeMasComprimidoY - LongitudPerpendicularTraccion - Estado_Deformacion_Min
            XB2 = XB1
            YB2 = YB1 + Estado_Deformacion_Max
            ' punto de la barra de mayor tracción
            X0 = tempPointX
            Y0 = YB1
            XP = X0
            YP = Y0 + Estado_Deformacion_Min
        Else
            'Caso 3: sección totalmente traccionada, caso general
            LongitudPerpendicularTraccion = IIf(iTipoForma = 2, sLado_X / 2, 0) + sDiagonal / 50
            ' In this general branch the gap includes the radius for circles, unlike the general
            ' branches of Cases 1 and 2.
            Estado_Deformacion_Max = sDiagonal / 2 * Math.Abs(mfEpsilon_c / mfEpsilon_s)
            Estado_Deformacion_Min = sDiagonal / 2

            If iTipoForma = 1 Then
                Xr1 = (Math.Tan(miAngulo) * (-sLado_Y / 2 - tempPointY) + sLado_X / 2 + tempPointX * Math.Pow(Math.Tan(miAngulo), 2)) / (1 + Math.Pow(Math.Tan(miAngulo), 2))
                Yr1 = tempPointY + Math.Tan(miAngulo) * (Xr1 - tempPointX)
            Else
                Xr1 = (h_superposicion / Math.Sin(miAngulo) - tempPointY + tempPointX * Math.Tan(miAngulo)) * Math.Tan(miAngulo) / (1 + Math.Pow(Math.Tan(miAngulo), 2))
                Yr1 = Math.Tan(miAngulo) * Xr1 + tempPointY - tempPointX * Math.Tan(miAngulo)
            End If
            DX = Math.Sqrt(Math.Pow(tempPointX - Xr1, 2) + Math.Pow(tempPointY - Yr1, 2))
            XP = tempPointX + (DX + LongitudPerpendicularTraccion) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
            YP = tempPointY + (DX + LongitudPerpendicularTraccion) * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
            ' punto de la barra de mayor tracción
            X0 = XP + Estado_Deformacion_Min / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
            Y0 = YP + Estado_Deformacion_Min * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))

            If iTipoForma = 1 Then
                ' perpendicular al EN que pasa por el vértice de la sección
                Xr1 = (Math.Tan(miAngulo) * (-sLado_Y / 2 - sLado_Y / 2) + sLado_X / 2 + sLado_X / 2 * Math.Pow(Math.Tan(miAngulo), 2)) / (1 + Math.Pow(Math.Tan(miAngulo), 2))
                Yr1 = sLado_Y / 2 + Math.Tan(miAngulo) * (Xr1 - sLado_X / 2)
                DX = Math.Sqrt(Math.Pow(sLado_X / 2 - Xr1, 2) + Math.Pow(sLado_Y / 2 - Yr1, 2))
                ' For a rectangle the reference-line start is measured from the corner (Lx/2,
                ' Ly/2) rather than from the border point, offset along the axis by DX + gap + Min
                ' − Max.
                XB1 = sLado_X / 2 + (DX + LongitudPerpendicularTraccion + Estado_Deformacion_Min - Estado_Deformacion_Max) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                YB1 = sLado_Y / 2 + (DX + LongitudPerpendicularTraccion + Estado_Deformacion_Min - Estado_Deformacion_Max) * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
            Else
                XB1 = X0 - mf_Altura_Util * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
                YB1 = Y0 + mf_Altura_Util / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
            End If
            ' XB2 lies Max further along +axis direction, since Max is positive here.
            XB2 = XB1 + Estado_Deformacion_Max / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
            YB2 = YB1 + Estado_Deformacion_Max * Math.Tan(miAngulo) / Math.Sqrt(1 + Math.Pow(Math.Tan(miAngulo), 2))
        End If

        ' busco la coordenada X menor
        MinX = -sLado_X / 2
        ' The box starts from the section's half-extents (the diameter for a circle) and grows to
        ' include the four diagram points on each axis.
        If MinX > XB1 Then MinX = XB1
        If MinX > XB2 Then MinX = XB2
        If MinX > X0 Then MinX = X0
        If MinX > XP Then MinX = XP

        ' busco la coordenada X mayor
        MaxX = sLado_X / 2
        If MaxX < XB1 Then MaxX = XB1
        If MaxX < XB2 Then MaxX = XB2
        If MaxX < X0 Then MaxX = X0
        If MaxX < XP Then MaxX = XP

        ' busco la coordenada Y menor
        MinY = -sLado_Y / 2
        If MinY > YB1 Then MinY = YB1
        If MinY > YB2 Then MinY = YB2
        If MinY > Y0 Then MinY = Y0
        If MinY > YP Then MinY = YP

        ' busco la coordenada Y mayor
        MaxY = sLado_Y / 2
        If MaxY < YB1 Then MaxY = YB1
        If MaxY < YB2 Then MaxY = YB2
        If MaxY < Y0 Then MaxY = Y0
        If MaxY < YP Then MaxY = YP

        ' From here the window and the form fields derived from it are in drawing units; later
        ' comparisons with metre values divide them by 1000.
        MinX *= 1000
        MaxX *= 1000
        MinY *= 1000
        MaxY *= 1000

        ' First-pass extents, used only to size the margins.
        mfDeltaX = MaxX - MinX
        mfDeltaY = MaxY - MinY

        ' Margins are fractions of the extents: for θ = 0, 5% left and right, 7% below and 15%
        ' above; for a vertical axis, 15% on the right; otherwise 10% on each side except 5%
        ' above.
        If miAngulo = 0 Then
            'saco un margen para visualizar cotas
            mfXMin = MinX - mfDeltaX * 0.05
            mfYMin = MinY - mfDeltaY * 0.07
            mfXMax = MaxX + mfDeltaX * 0.05
            mfYMax = MaxY + mfDeltaY * 0.15
        ElseIf Math.Abs(miAngulo + Math.PI / 2) < 0.00001 Then
            'saco un margen para visualizar cotas
            mfXMin = MinX - mfDeltaX * 0.05
            mfYMin = MinY - mfDeltaY * 0.05
            mfXMax = MaxX + mfDeltaX * 0.15
            mfYMax = MaxY + mfDeltaY * 0.05
        Else
            'saco un margen para visualizar cotas
            mfXMin = MinX - mfDeltaX * 0.1
            mfYMin = MinY - mfDeltaY * 0.1
            mfXMax = MaxX + mfDeltaX * 0.1
            mfYMax = MaxY + mfDeltaY * 0.05
        End If

        ' Width-to-height ratio of the target picture box.
        Select Case iTipoPicture
            Case 3
                mfRelacionPicture = picDeformaciones_O.Width / picDeformaciones_O.Height
            Case 4
                mfRelacionPicture = picDeformaciones_P.Width / picDeformaciones_P.Height
        End Select

        mfDeltaX = mfXMax - mfXMin
        mfDeltaY = mfYMax - mfYMin
        mfRelacionDibujo = mfDeltaX / mfDeltaY

        ' Whichever extent is relatively short is widened symmetrically to match the box's ratio.
        ' For example, a 1000 × 1000 window (ratio 1) in a 400 × 200 box (ratio 2) gains (2 − 1) ·
        ' 1000 / 2 = 500 on each side in X, giving 2000 × 1000, so escalaX and escalaY come out
        ' the same and circles stay round.
        If mfRelacionDibujo < mfRelacionPicture Then
            mfXMin -= (mfRelacionPicture / mfRelacionDibujo - 1) * mfDeltaX / 2
            mfXMax += (mfRelacionPicture / mfRelacionDibujo - 1) * mfDeltaX / 2
        Else
            mfYMin -= (mfRelacionDibujo / mfRelacionPicture - 1) * mfDeltaY / 2
            mfYMax += (mfRelacionDibujo / mfRelacionPicture - 1) * mfDeltaY / 2
        End If

        ' Final extents of the window, used for both scales.
        mfDeltaX = mfXMax - mfXMin
        mfDeltaY = mfYMax - mfYMin

        Select Case iTipoPicture
            Case 3
                ' The new bitmap is attached before the previous image is disposed, so the box
                ' never refers to a disposed image. The new bitmap stays owned by the box and is
                ' disposed on the next call.
                Dim imgAnterior_O As Image = picDeformaciones_O.Image
                bm = New Bitmap(picDeformaciones_O.Width, picDeformaciones_O.Height) 'Con estas medidas se crea la imagen y se adapta automáticamente al pictureBox.
                picDeformaciones_O.Image = bm 'Aquí se asigna la imagen al pictureBox.
                If imgAnterior_O IsNot Nothing Then imgAnterior_O.Dispose()
            Case 4
                Dim imgAnterior_P As Image = picDeformaciones_P.Image
                bm = New Bitmap(picDeformaciones_P.Width, picDeformaciones_P.Height) 'Con estas medidas se crea la imagen y se adapta automáticamente al pictureBox.
                picDeformaciones_P.Image = bm 'Aquí se asigna la imagen al pictureBox.
                If imgAnterior_P IsNot Nothing Then imgAnterior_P.Dispose()
        End Select

        ' gr and mgr refer to the same Graphics object; only gr is disposed at the end.
        Dim gr As Graphics = Graphics.FromImage(bm)
        gr.Clear(Color.White)

        mgr = gr

        mgr.SmoothingMode = SmoothingMode.HighQuality

        ' The scales are pixels per drawing unit. The matrix maps y to height − escalaY · y, so
        ' positive Y points up on screen.
        Select Case iTipoPicture
            Case 3
                escalaX = picDeformaciones_O.Width / mfDeltaX
                escalaY = picDeformaciones_O.Height / mfDeltaY
                ' con 0,0 del picture en el vértice inferior izquierdo
                m = New Matrix(CSng(escalaX), 0, 0, CSng(-escalaY), 0, CSng(picDeformaciones_O.Height))
            Case 4
                escalaX = picDeformaciones_P.Width / mfDeltaX
                escalaY = picDeformaciones_P.Height / mfDeltaY
                ' con 0,0 del picture en el vértice inferior izquierdo
                m = New Matrix(CSng(escalaX), 0, 0, CSng(-escalaY), 0, CSng(picDeformaciones_P.Height))
        End Select

        ' creo una matriz de transformación para hacer translación del origen
        Dim tMatriz As New Drawing2D.Matrix()
        tMatriz = m.Clone()
        ' Translate uses the default prepend order, so the point is shifted by (−mfXMin, −mfYMin)
        ' before it is scaled and flipped: mfXMin lands on the left edge and mfYMin on the bottom
        ' edge.
        tMatriz.Translate(CSng(-mfXMin), CSng(-mfYMin))
        mgr.Transform = tMatriz

        ' Dash pattern values are multiples of the pen width.
        dashed_blue_pen.DashPattern = mafPuntosRaya

        ' The rectangle is centred on the origin and drawn as four lines, each reusing the
        ' previous line's end point.
        Select Case iTipoForma
            Case 1
                ' contorno de la sección rectangular
                point1.X = -sLado_X / 2 * 1000
                point1.Y = -sLado_Y / 2 * 1000
                point2.X = sLado_X / 2 * 1000
                point2.Y = -sLado_Y / 2 * 1000
                mgr.DrawLine(dashed_blue_pen, point1, point2)

                point1.X = sLado_X / 2 * 1000
                point1.Y = sLado_Y / 2 * 1000

                mgr.DrawLine(dashed_blue_pen, point1, point2)

                point2.X = -sLado_X / 2 * 1000
                point2.Y = sLado_Y / 2 * 1000

                mgr.DrawLine(dashed_blue_pen, point1, point2)

                point1.X = -sLado_X / 2 * 1000
                point1.Y = -sLado_Y / 2 * 1000

                mgr.DrawLine(dashed_blue_pen, point1, point2)
            Case 2
                ' contorno de la sección circular
                point1.X = -sLado_X / 2 * 1000
                point1.Y = -sLado_X / 2 * 1000
                point2.X = sLado_X * 1000
                point2.Y = sLado_X * 1000
                ' DrawEllipse takes the top-left corner and the size, so the corner (−r, −r) with
                ' width and height D gives a circle centred on the origin.
                mgr.DrawEllipse(dashed_blue_pen, point1.X, point1.Y, point2.X, point2.Y)

        End Select

        ' dibujo las barras
        For iIndice_NumeroDeBarra = 0 To mi_Cantidad_Barras(iIndiceArmaduraCalculada) - 1
            ' One circle is drawn per bar; bar coordinates are in metres, like the rest of the
            ' geometry.
            Dim fArea As Double = mf_Barra_Area(iIndice_NumeroDeBarra, iIndiceArmaduraCalculada)
            ' The area is compared exactly with six listed values; a bar matching none keeps the
            ' size set for the previous bar, or 0 for the first bar.
            If fArea = 0.000113 Then
                iTamanioBarra = 12
            ElseIf fArea = 0.000201 Then
                iTamanioBarra = 16
            ElseIf fArea = 0.000314 Then
                iTamanioBarra = 20
            ElseIf fArea = 0.000491 Then
                iTamanioBarra = 25
            ElseIf fArea = 0.000804 Then
                iTamanioBarra = 32
            ElseIf fArea = 0.001257 Then
                iTamanioBarra = 40
            End If

            ' Subtracting half the size from the corner centres the circle on the bar; the size is
            ' in drawing units, i.e. millimetres at the ×1000 scale.
            point1.X = mf_Barra_X(iIndice_NumeroDeBarra, iIndiceArmaduraCalculada) * 1000 - iTamanioBarra / 2
            point1.Y = mf_Barra_Y(iIndice_NumeroDeBarra, iIndiceArmaduraCalculada) * 1000 - iTamanioBarra / 2
            mgr.DrawEllipse(dashed_blue_pen, point1.X, point1.Y, iTamanioBarra, iTamanioBarra)
        Next iIndice_NumeroDeBarra

        ' dibujo los estados de deformación
        point1.X = XB1 * 1000
        point1.Y = YB1 * 1000
        point2.X = X0 * 1000
        point2.Y = Y0 * 1000
        ' Reference line of the diagram, from the border-level start XB1 to the bar-level point
        ' X0.
        mgr.DrawLine(dashed_black_pen, point1, point2)

        ' punto de la barra de mayor tracción
        point1.X = XP * 1000
        point1.Y = YP * 1000
        ' point2 still holds X0, so this red segment is the steel strain from XP to X0.
        mgr.DrawLine(RojaPen, point1, point2)

        ' 99999999.0 is the marker that later prints as infinity; with it the sloping line from
        ' the steel end XP to the border end XB2 is left out.
        If mfEpsilon_s <> 99999999.0 Then
            point2.X = XB2 * 1000
            point2.Y = YB2 * 1000
            mgr.DrawLine(RojaPen, point1, point2)
        End If

        point1.X = XB1 * 1000
        point1.Y = YB1 * 1000
        point2.X = XB2 * 1000
        point2.Y = YB2 * 1000
        ' Border strain segment, from the reference-line start XB1 to XB2.
        mgr.DrawLine(RojaPen, point1, point2)

        ' Dash pattern for the connector lines below.
        montypeEstados.DashPattern = montype_

        ' líneas rayadas de referencia de los estados de deformación
        If mfEpsilon_c < 0 AndAlso mfEpsilon_s >= 0 Then
            ' Connectors join the border point and the bar to the diagram: Case 1 uses XB1 and XP,
            ' Case 2 uses XB1 and X0, and Case 3 uses XB2 and XP.
            point1.X = BordeMasComprimidoX * 1000
            point1.Y = BordeMasComprimidoY * 1000
            point2.X = XB1 * 1000
            point2.Y = YB1 * 1000
            mgr.DrawLine(montypeEstados, point1, point2)

            point1.X = tempPointX * 1000
            point1.Y = tempPointY * 1000
            point2.X = XP * 1000
            point2.Y = YP * 1000
            mgr.DrawLine(montypeEstados, point1, point2)
        ElseIf mfEpsilon_c < 0 AndAlso mfEpsilon_s < 0 Then
            point1.X = BordeMasComprimidoX * 1000
            point1.Y = BordeMasComprimidoY * 1000
            point2.X = XB1 * 1000
            point2.Y = YB1 * 1000
            mgr.DrawLine(montypeEstados, point1, point2)

            point1.X = tempPointX * 1000
            point1.Y = tempPointY * 1000
            point2.X = X0 * 1000
            point2.Y = Y0 * 1000
            mgr.DrawLine(montypeEstados, point1, point2)
        Else
            point1.X = BordeMasComprimidoX * 1000
            point1.Y = BordeMasComprimidoY * 1000
            point2.X = XB2 * 1000
            point2.Y = YB2 * 1000
            mgr.DrawLine(montypeEstados, point1, point2)

            point1.X = tempPointX * 1000
            point1.Y = tempPointY * 1000
            point2.X = XP * 1000
            point2.Y = YP * 1000
            mgr.DrawLine(montypeEstados, point1, point2)
        End If

        ' dibujo la recta rayada del eje neutro
        penEjeNeutro.DashPattern = mafPuntosEjeNeutro

        ' The axis is skipped when |OrdenadaEN| is 1000 m or more, which also excludes very large
        ' marker values.
        If Math.Abs(OrdenadaEN) < 1000 Then
            ' The ±99000 span reaches well past the window; the bitmap clips it.
            If Math.Abs(miAngulo + Math.PI / 2) < 0.00001 Then  'El eje neutro es paralelo al eje Y
                point1.X = OrdenadaEN * 1000
                point1.Y = -99000
                point2.X = OrdenadaEN * 1000
                point2.Y = 99000
                mgr.DrawLine(penEjeNeutro, point1, point2)
            ElseIf iTipoForma = 1 Then
                ' mfXMin and mfDeltaX are already in drawing units, but OrdenadaEN is in
                ' metres, hence its *1000. The 0.01 here is a
                ' fraction of the window width.
                point1.X = mfXMin + 0.01 * mfDeltaX
                point1.Y = (mfXMin + 0.01 * mfDeltaX) * Math.Tan(miAngulo) + OrdenadaEN * 1000
                point2.X = mfXMax - 0.05 * mfDeltaX
                point2.Y = (mfXMax - 0.05 * mfDeltaX) * Math.Tan(miAngulo) + OrdenadaEN * 1000
                mgr.DrawLine(penEjeNeutro, point1, point2)
            Else
                ' The circular branch draws the same line as the rectangular one.
                point1.X = mfXMin + 0.01 * mfDeltaX
                point1.Y = (mfXMin + 0.01 * mfDeltaX) * Math.Tan(miAngulo) + OrdenadaEN * 1000
                point2.X = mfXMax - 0.05 * mfDeltaX
                point2.Y = (mfXMax - 0.05 * mfDeltaX) * Math.Tan(miAngulo) + OrdenadaEN * 1000
                mgr.DrawLine(penEjeNeutro, point1, point2)
            End If
        End If

        ' cota de la profundidad del eje neutro
        If CotaX1 <> 0 OrElse CotaY1 <> 0 OrElse CotaX2 <> 0 OrElse CotaY2 <> 0 Then
            ' Drawn only when some value was set and the axis end lies above and right of the
            ' window's lower-left corner; mfXMin and mfYMin are divided by 1000 to compare in
            ' metres.
            If CotaX2 > mfXMin / 1000 AndAlso CotaY2 > mfYMin / 1000 Then
                point1.X = CotaX1 * 1000
                point1.Y = CotaY1 * 1000
                point2.X = CotaX2 * 1000
                point2.Y = CotaY2 * 1000
                mgr.DrawLine(thin_red_pen, point1, point2)

                'dibujo las flechas en los extremos de la cota
                LongitudPerpendicularCompresion = sDiagonal * 0.01
                Dim RadioFlechaCompresion As Double = mf_c * 0.1

                ' Each arrowhead side has length D at half-opening Phi1. Its leg along the
                ' dimension is the diagonal scaled by 0.01, and its
                ' half-width is a tenth of c.
                D = Math.Sqrt(Math.Pow(RadioFlechaCompresion, 2) + Math.Pow(LongitudPerpendicularCompresion, 2))
                ' Example: a 0.50 m diagonal and c = 0.20 m give a 0.005 m leg and a 0.02 m
                ' half-width, so D ≈ 0.0206 m and Phi1 = atan(4) ≈ 76°.
                Phi1 = Math.Atan(RadioFlechaCompresion / LongitudPerpendicularCompresion)

                ' The start point's two barbs go downward on either side, tilted by |θ|; the end
                ' point's two barbs below mirror them upward.
                point1.X = CotaX1 * 1000
                point1.Y = CotaY1 * 1000
                point2.X = (CotaX1 + D * Math.Cos(Phi1 + Math.Abs(miAngulo))) * 1000
                point2.Y = (CotaY1 - D * Math.Sin(Phi1 + Math.Abs(miAngulo))) * 1000
                mgr.DrawLine(thin_red_pen, point1, point2)

                point1.X = CotaX1 * 1000
                point1.Y = CotaY1 * 1000
                point2.X = (CotaX1 - D * Math.Cos(Phi1 - Math.Abs(miAngulo))) * 1000
                point2.Y = (CotaY1 - D * Math.Sin(Phi1 - Math.Abs(miAngulo))) * 1000
                mgr.DrawLine(thin_red_pen, point1, point2)

                point1.X = CotaX2 * 1000
                point1.Y = CotaY2 * 1000
                point2.X = (CotaX2 - D * Math.Cos(Phi1 + Math.Abs(miAngulo))) * 1000
                point2.Y = (CotaY2 + D * Math.Sin(Phi1 + Math.Abs(miAngulo))) * 1000
                mgr.DrawLine(thin_red_pen, point1, point2)

                point1.X = CotaX2 * 1000
                point1.Y = CotaY2 * 1000
                point2.X = (CotaX2 + D * Math.Cos(Phi1 - Math.Abs(miAngulo))) * 1000
                point2.Y = (CotaY2 + D * Math.Sin(Phi1 - Math.Abs(miAngulo))) * 1000
                mgr.DrawLine(thin_red_pen, point1, point2)

            End If
        End If

#Region " Dibujo la flecha que indica la dirección del momento "

        ' The moment arrow and its label are drawn only when at least one moment component is
        ' non-zero.
        If miCalculo.Mux <> 0 OrElse miCalculo.Muy <> 0 Then
            If iTipoForma = 1 Then
                ' The arrow is 58% of the smaller side for a rectangle, or 58% of the radius for a
                ' circle.
                If sLado_X < sLado_Y Then
                    LongitudFlechaMomento = 0.58 * sLado_X
                Else
                    LongitudFlechaMomento = 0.58 * sLado_Y
                End If
            Else
                LongitudFlechaMomento = 0.58 * sLado_X / 2
            End If

            ' TeApunta is π/2 when Mux is 0, otherwise atan(Muy / Mux), which lies between −π/2
            ' and π/2.
            TeApunta = IIf(miCalculo.Mux = 0, Math.PI / 2, Math.Atan(miCalculo.Muy / miCalculo.Mux))
            point1.X = 0
            point1.Y = 0
            ' The arrow runs from the section centre to (−L·cos T, L·sin T); with Mux = 0 it
            ' points straight up with length L.
            point2.X = -LongitudFlechaMomento * Math.Cos(TeApunta) * 1000
            point2.Y = LongitudFlechaMomento * Math.Sin(TeApunta) * 1000

            mgr.DrawLine(penMomento, point1, point2)

            ' puntas de flecha
            point1.X = point2.X + 0.2 * LongitudFlechaMomento * Math.Sin(Math.PI / 2 - TeApunta + 15 / 180 * Math.PI) * 1000
            ' Each barb is 0.2·L long at 15° either side of the shaft; for T = π/2 the first barb
            ' ends about 0.05·L to the right of and 0.19·L below the tip.
            point1.Y = point2.Y - 0.2 * LongitudFlechaMomento * Math.Cos(Math.PI / 2 - TeApunta + 15 / 180 * Math.PI) * 1000
            mgr.DrawLine(penMomento, point1, point2)

            point1.X = point2.X + 0.2 * LongitudFlechaMomento * Math.Sin(Math.PI / 2 - TeApunta - 15 / 180 * Math.PI) * 1000
            point1.Y = point2.Y - 0.2 * LongitudFlechaMomento * Math.Cos(Math.PI / 2 - TeApunta - 15 / 180 * Math.PI) * 1000
            mgr.DrawLine(penMomento, point1, point2)

            ' A second pair of barbs at 70% of the shaft makes the arrow double-headed.
            point2.X = 0.7 * point2.X
            point2.Y = 0.7 * point2.Y

            point1.X = point2.X + 0.2 * LongitudFlechaMomento * Math.Sin(Math.PI / 2 - TeApunta + 15 / 180 * Math.PI) * 1000
            point1.Y = point2.Y - 0.2 * LongitudFlechaMomento * Math.Cos(Math.PI / 2 - TeApunta + 15 / 180 * Math.PI) * 1000
            mgr.DrawLine(penMomento, point1, point2)

            point1.X = point2.X + 0.2 * LongitudFlechaMomento * Math.Sin(Math.PI / 2 - TeApunta - 15 / 180 * Math.PI) * 1000
            point1.Y = point2.Y - 0.2 * LongitudFlechaMomento * Math.Cos(Math.PI / 2 - TeApunta - 15 / 180 * Math.PI) * 1000
            mgr.DrawLine(penMomento, point1, point2)
        End If

#End Region

        ' agrego etiquetas (letras o strings)
        ' creo una matriz de transformación sin inversión del eje Y para los textos
        tMatAjustes = New Drawing2D.Matrix(CSng(escalaX), 0, 0, CSng(escalaY), 0, 0)
        tMatAjustes.Translate(CSng(-mfXMin), CSng(-mfYMin))
        ' Same scale and translation without the flip, so Y grows downward in this text frame and
        ' label Y values are mirrored through fAjusteVertical.
        mgr.Transform = tMatAjustes

        ' Saved so each label can return to the plain text frame.
        currentState = mgr.Save()

        ' tamaños de las fuentes
        Fnt = New Font("Arial", CSng(12 / escalaY), FontStyle.Regular, GraphicsUnit.Point)
        ' The 12- and 8-point sizes are divided by escalaY, so after the world transform scales
        ' them the text shows at about those sizes whatever the zoom.
        Fnt_Sub = New Font("Arial", CSng(8 / escalaY), FontStyle.Italic, GraphicsUnit.Point)
        RedBrush = New SolidBrush(Color.Red)
        BlueBrush = New SolidBrush(Color.Blue)

        ' A drawing Y becomes y′ = fAjusteVertical − y · 1000 in the text frame, which lands on
        ' the same pixel row as the geometry transform gives. For a window from −300 to 500, the
        ' top, y = 500, maps to −300, the first row of the text frame.
        fAjusteVertical = mfYMax + mfYMin

        ' medidas de las fuentes
        TamanioFont = Me.GetTextSize(sEPSILON & "cu = -0.003", bm, Fnt)
        ' The sample label is measured on the bitmap; 10% is added and the result is divided by
        ' 1000 to give a line height in metres.
        Altura_Font_Dibuj_Medico_mts = 1.1 * TamanioFont.Height / 1000

        ' etiqueta de la profundidad del eje neutro
        If CotaX1 <> 0 OrElse CotaY1 <> 0 OrElse CotaX2 <> 0 OrElse CotaY2 <> 0 Then
            ' Same condition as the dimension line, so the c label appears only with its
            ' dimension.
            If CotaX2 > mfXMin / 1000 AndAlso CotaY2 > mfYMin / 1000 Then
                ' posición de la etiqueta
                If Math.Abs(CotaY1 + CotaY2) < 0.05 AndAlso (CotaX1 + CotaX2) / 2 < sLado_X / 2 Then
                    ' The label sits at the dimension midpoint, shifted half a line height along
                    ' (−sinθ, cosθ), perpendicular to the axis. When the dimension lies near y = 0
                    ' and inside the width, CotaY1 is weighted by 1.2, which moves the label
                    ' toward the first end.
                    pointEtiqueta.X = ((CotaX1 + CotaX2) / 2 - Altura_Font_Dibuj_Medico_mts / 2 * Math.Sin(miAngulo)) * 1000
                    pointEtiqueta.Y = fAjusteVertical - ((1.2 * CotaY1 + CotaY2) / 2 + Altura_Font_Dibuj_Medico_mts / 2 * Math.Cos(miAngulo)) * 1000
                Else
                    pointEtiqueta.X = ((CotaX1 + CotaX2) / 2 - Altura_Font_Dibuj_Medico_mts / 2 * Math.Sin(miAngulo)) * 1000
                    pointEtiqueta.Y = fAjusteVertical - ((CotaY1 + CotaY2) / 2 + Altura_Font_Dibuj_Medico_mts / 2 * Math.Cos(miAngulo)) * 1000
                End If

                ' texto girado según el eje neutro
                mgr.TranslateTransform(pointEtiqueta.X, pointEtiqueta.Y)
                ' The rotation is |θ| in degrees; in this Y-down frame a positive angle turns text
                ' clockwise on screen.
                mgr.RotateTransform(CSng(Math.Abs(miAngulo * 180 / Math.PI)))
                mgr.DrawString("c= " & Format(Math.Round(mf_c, 3), "0.###"), Fnt, RedBrush, 0, 0)

                ' Restoring and saving again resets the transform for the next label.
                mgr.Restore(currentState)
                currentState = mgr.Save()
            End If
        End If

        ' etiqueta de la deformación de la armadura más traccionada
        layoutRectangle = New RectangleF(New Point(0, 0), mgr.MeasureString(sEPSILON, Fnt, Integer.MaxValue, StringFormat.GenericTypographic))

        ' Three chained measurements: ε at the origin, the subscript starting at ε's right edge
        ' and half a line lower, and the value starting at the subscript's right edge. ajusteX,
        ' ajusteY and ajusteDeFontConAnchoX keep these offsets for drawing.
        tempDisance = layoutRectangle.Right / 1000
        ajusteX = layoutRectangle.Right
        ajusteY = layoutRectangle.Height / 2

        layoutRectangle = New RectangleF(New Point(ajusteX, ajusteY), mgr.MeasureString("t", Fnt_Sub, Integer.MaxValue, StringFormat.GenericTypographic))

        tempDisance = layoutRectangle.Right / 1000
        ajusteDeFontConAnchoX = layoutRectangle.Right
        ajusteDeFontConAltoY = 0

        ' After this measurement, tempDisance holds the full label width in metres.
        layoutRectangle = New RectangleF(New Point(ajusteDeFontConAnchoX, ajusteDeFontConAltoY), mgr.MeasureString("= " & Format(Math.Round(mfEpsilon_s, 4), "0.####"), Fnt, Integer.MaxValue, StringFormat.GenericTypographic))

        tempDisance = layoutRectangle.Right / 1000

        ' Length of the steel strain segment between XP and X0.
        LongitudEstado = Math.Sqrt(Math.Pow(X0 - XP, 2) + Math.Pow(Y0 - YP, 2))

        ' For a positive steel strain the label runs from XP toward X0; otherwise it runs from X0
        ' toward XP.
        If mfEpsilon_s > 0 Then
            XInicio = XP
            YInicio = YP
            XFin = X0
            YFin = Y0
            ' XLimite and YLimite bound how far the label may run: straight down to 98% of the
            ' window bottom for a vertical axis, otherwise along the axis slope toward 98% of the
            ' right edge, pulled back along the slope if that point falls below 95% of the bottom.
            If Math.Abs(miAngulo + Math.PI / 2) < 0.01 Then
                XLimite = XInicio
                YLimite = 0.98 * mfYMin / 1000
            Else
                XLimite = 0.98 * mfXMax / 1000
                YLimite = YInicio + Math.Tan(miAngulo) * (XLimite - XInicio)
                If YLimite < 0.95 * mfYMin / 1000 Then
                    YLimite = 0.95 * mfYMin / 1000
                    XLimite = (YLimite - YInicio) / Math.Tan(miAngulo) + XInicio
                End If
            End If
            ' The available room is 95% of the distance from the start to the limit.
            LongitudDisponible = 0.95 * Math.Sqrt(Math.Pow(XInicio - XLimite, 2) + Math.Pow(YInicio - YLimite, 2))

            If Math.Abs(miAngulo + Math.PI / 2) < 0.01 Then
                ' Three placements, chosen by label width: within the segment, anchored one width
                ' before its far end; within the room, at the start; otherwise shifted by the
                ' ratio of width to room along the limit vector.
                If tempDisance <= LongitudEstado Then
                    pointEtiqueta.Y = fAjusteVertical - (YFin - tempDisance / LongitudEstado * (YFin - YInicio)) * 1000
                ElseIf tempDisance < LongitudDisponible Then
                    pointEtiqueta.Y = fAjusteVertical - YInicio * 1000
                Else
                    pointEtiqueta.Y = fAjusteVertical - (YLimite - tempDisance / LongitudDisponible * (YLimite - YInicio)) * 1000
                End If
                pointEtiqueta.X = XInicio * 1000
            Else
                ' In this layout both of the first two placements use the start point; only an
                ' overflow moves the label.
                If tempDisance <= LongitudEstado Then
                    pointEtiqueta.X = XInicio * 1000
                ElseIf tempDisance < LongitudDisponible Then
                    pointEtiqueta.X = XInicio * 1000
                Else
                    ' Example: with 0.10 m of room and a 0.12 m label, the start moves back by 0.2
                    ' × (XLimite − XInicio).
                    pointEtiqueta.X = (XInicio - (tempDisance - LongitudDisponible) / LongitudDisponible * (XLimite - XInicio)) * 1000
                End If
                pointEtiqueta.Y = fAjusteVertical - (YInicio + Math.Tan(miAngulo) * (pointEtiqueta.X / 1000 - XInicio)) * 1000
            End If
        Else
            ' Here the vertical test uses a 1e-4 tolerance instead of 1e-2.
            XInicio = X0
            YInicio = Y0
            XFin = XP
            YFin = YP
            If Math.Abs(miAngulo + Math.PI / 2) < 0.0001 Then
                XLimite = XInicio
                YLimite = 0.98 * mfYMin / 1000
            Else
                XLimite = 0.98 * mfXMax / 1000
                YLimite = YInicio + Math.Tan(miAngulo) * (XLimite - XInicio)
                If YLimite < 0.95 * mfYMin / 1000 Then
                    YLimite = 0.95 * mfYMin / 1000
                    XLimite = (YLimite - YInicio) / Math.Tan(miAngulo) + XInicio
                End If
            End If
            ' Unlike the other label placements, no 95% factor is applied to the room here.
            LongitudDisponible = Math.Sqrt(Math.Pow(XInicio - XLimite, 2) + Math.Pow(YInicio - YLimite, 2))

            If Math.Abs(miAngulo + Math.PI / 2) < 0.0001 Then
                If tempDisance <= LongitudEstado Then
                    pointEtiqueta.Y = fAjusteVertical - (YFin - tempDisance / LongitudEstado * (YFin - YInicio)) * 1000
                ElseIf tempDisance < LongitudDisponible Then
                    pointEtiqueta.Y = fAjusteVertical - YInicio * 1000
                Else
                    pointEtiqueta.Y = fAjusteVertical - (YLimite - tempDisance / LongitudDisponible * (YLimite - YInicio)) * 1000
                End If
                pointEtiqueta.X = XInicio * 1000
            Else
                If tempDisance <= LongitudEstado Then
                    ' Example: a 0.04 m label on a 0.10 m segment starts 40% of the way back from
                    ' XFin, so it ends at XFin.
                    pointEtiqueta.X = (XFin - tempDisance / LongitudEstado * (XFin - XInicio)) * 1000
                ElseIf tempDisance < LongitudDisponible Then
                    pointEtiqueta.X = XInicio * 1000
                Else
                    pointEtiqueta.X = (XInicio - (tempDisance - LongitudDisponible) / LongitudDisponible * (XLimite - XInicio)) * 1000
                End If
                pointEtiqueta.Y = fAjusteVertical - (YInicio + Math.Tan(miAngulo) * (pointEtiqueta.X / 1000 - XInicio)) * 1000
            End If
        End If

        ' Move to the label point, rotate, then draw ε, its subscript and the value at the
        ' measured offsets.
        mgr.TranslateTransform(pointEtiqueta.X, pointEtiqueta.Y)
        mgr.RotateTransform(CSng(Math.Abs(miAngulo * 180 / Math.PI)))
        mgr.DrawString(sEPSILON, Fnt, RedBrush, 0, 0)
        mgr.DrawString("t", Fnt_Sub, RedBrush, ajusteX, ajusteY)
        ' The marker value prints the platform's positive-infinity text instead of a number.
        If mfEpsilon_s = 99999999.0 Then
            mgr.DrawString("= " & Format(Double.PositiveInfinity, ""), Fnt, RedBrush, ajusteDeFontConAnchoX, ajusteDeFontConAltoY)
        Else
            mgr.DrawString("= " & Format(Math.Round(mfEpsilon_s, 4), "0.####"), Fnt, RedBrush, ajusteDeFontConAnchoX, ajusteDeFontConAltoY)
        End If

        ' Reset to the plain text frame before the border label.
        mgr.Restore(currentState)
        currentState = mgr.Save()

        ' etiqueta de la deformación del borde más comprimido
        layoutRectangle = New RectangleF(New Point(0, 0), mgr.MeasureString(sEPSILON, Fnt, Integer.MaxValue, StringFormat.GenericTypographic))

        ' Same three-part measurement for the border label with subscript "cu"; its width is taken
        ' with a 5% margin.
        tempDisance = layoutRectangle.Right / 1000
        ajusteX = layoutRectangle.Right
        ajusteY = layoutRectangle.Height / 2

        layoutRectangle = New RectangleF(New Point(ajusteX, ajusteY), mgr.MeasureString("cu", Fnt_Sub, Integer.MaxValue, StringFormat.GenericTypographic))

        tempDisance = layoutRectangle.Right / 1000
        ajusteDeFontConAnchoX = layoutRectangle.Right
        ajusteDeFontConAltoY = 0

        layoutRectangle = New RectangleF(New Point(ajusteDeFontConAnchoX, ajusteDeFontConAltoY), mgr.MeasureString("= " & Format(Math.Round(mfEpsilon_c, 4), "0.####"), Fnt, Integer.MaxValue, StringFormat.GenericTypographic))

        tempDisance = 1.05 * layoutRectangle.Right / 1000

        If mfEpsilon_c < 0 Then
            ' The label line runs parallel to the border segment, one line height off it
            ' perpendicular to the axis, from XB1 toward XB2.
            XInicio = XB1 - Altura_Font_Dibuj_Medico_mts * Math.Sin(miAngulo)
            YInicio = YB1 + Altura_Font_Dibuj_Medico_mts * Math.Cos(miAngulo)
            XFin = XB2 - Altura_Font_Dibuj_Medico_mts * Math.Sin(miAngulo)
            YFin = YB2 + Altura_Font_Dibuj_Medico_mts * Math.Cos(miAngulo)
            If Math.Abs(miAngulo + Math.PI / 2) < 0.01 Then
                XLimite = XInicio
                YLimite = 0.98 * mfYMin / 1000
            Else
                XLimite = 0.98 * mfXMax / 1000
                YLimite = YInicio + Math.Tan(miAngulo) * (XLimite - XInicio)
                ' This clamp uses the window bottom itself, not 95% of it.
                If YLimite < mfYMin / 1000 Then
                    YLimite = mfYMin / 1000
                    XLimite = (YLimite - YInicio) / Math.Tan(miAngulo) + XInicio
                End If
            End If
            ' Recomputed here as the length of the border segment.
            LongitudEstado = Math.Sqrt(Math.Pow(XB1 - XB2, 2) + Math.Pow(YB1 - YB2, 2))
            LongitudDisponible = 0.95 * Math.Sqrt(Math.Pow(XInicio - XLimite, 2) + Math.Pow(YInicio - YLimite, 2))

            If Math.Abs(miAngulo + Math.PI / 2) < 0.01 Then
                If tempDisance <= LongitudEstado Then
                    pointEtiqueta.Y = fAjusteVertical - (YFin - tempDisance / LongitudEstado * (YFin - YInicio)) * 1000
                ElseIf tempDisance < LongitudDisponible Then
                    pointEtiqueta.Y = fAjusteVertical - YInicio * 1000
                Else
                    pointEtiqueta.Y = fAjusteVertical - (YLimite - tempDisance / LongitudDisponible * (YLimite - YInicio)) * 1000
                End If
                pointEtiqueta.X = XInicio * 1000
            Else
                If tempDisance <= LongitudEstado Then
                    pointEtiqueta.X = (XFin - tempDisance / LongitudEstado * (XFin - XInicio)) * 1000
                ElseIf tempDisance < LongitudDisponible Then
                    pointEtiqueta.X = XInicio * 1000
                Else
                    ' On overflow the start is interpolated back from the limit by the ratio of
                    ' label width to room.
                    pointEtiqueta.X = (XLimite - tempDisance / LongitudDisponible * (XLimite - XInicio)) * 1000
                End If
                pointEtiqueta.Y = fAjusteVertical - (YInicio + Math.Tan(miAngulo) * (pointEtiqueta.X / 1000 - XInicio)) * 1000
            End If
        Else
            ' For a non-negative border strain the label starts one line height off XB2;
            ' LongitudEstado is not recomputed, so it still holds the steel segment length from
            ' the previous label.
            XInicio = XB2 - Altura_Font_Dibuj_Medico_mts * Math.Sin(miAngulo)
            YInicio = YB2 + Altura_Font_Dibuj_Medico_mts * Math.Cos(miAngulo)
            If Math.Abs(miAngulo + Math.PI / 2) < 0.0001 Then
                XLimite = XInicio
                YLimite = 0.98 * mfYMin / 1000
            Else
                XLimite = 0.98 * mfXMax / 1000
                YLimite = YInicio + Math.Tan(miAngulo) * (XLimite - XInicio)
                If YLimite < mfYMin / 1000 Then
                    YLimite = mfYMin / 1000
                    XLimite = (YLimite - YInicio) / Math.Tan(miAngulo) + XInicio
                End If
            End If
            LongitudDisponible = 0.95 * Math.Sqrt(Math.Pow(XInicio - XLimite, 2) + Math.Pow(YInicio - YLimite, 2))

            If Math.Abs(miAngulo + Math.PI / 2) < 0.0001 Then
                If tempDisance <= LongitudEstado Then
                    pointEtiqueta.Y = fAjusteVertical - (YFin - tempDisance / LongitudEstado * (YFin - YInicio)) * 1000 - 100
                ElseIf tempDisance < LongitudDisponible Then
                    pointEtiqueta.Y = fAjusteVertical - YInicio * 1000
                Else
                    pointEtiqueta.Y = fAjusteVertical - (YLimite - tempDisance / LongitudDisponible * (YLimite - YInicio)) * 1000
                End If
                pointEtiqueta.X = XInicio * 1000
            Else
                ' If the label fits, it starts at XInicio; otherwise it starts one label width
                ' before XLimite, both in metres before the ×1000.
                If tempDisance < LongitudDisponible Then
                    pointEtiqueta.X = XInicio * 1000
                Else
                    pointEtiqueta.X = (XLimite - tempDisance) * 1000
                End If
                pointEtiqueta.Y = Math.Min(fAjusteVertical - (YInicio + Math.Tan(miAngulo) * (pointEtiqueta.X / 1000 - XInicio)) * 1000, 4294000.0)
            End If
        End If

        mgr.TranslateTransform(pointEtiqueta.X, pointEtiqueta.Y)
        mgr.RotateTransform(CSng(Math.Abs(miAngulo * 180 / Math.PI)))
        mgr.DrawString(sEPSILON, Fnt, RedBrush, 0, 0)
        mgr.DrawString("cu", Fnt_Sub, RedBrush, ajusteX, ajusteY)
        mgr.DrawString("= " & Format(Math.Round(mfEpsilon_c, 4), "0.####"), Fnt, RedBrush, ajusteDeFontConAnchoX, ajusteDeFontConAltoY)

        mgr.Restore(currentState)
        currentState = mgr.Save()

        ' etiqueta del momento
        If miCalculo.Mux <> 0 OrElse miCalculo.Muy <> 0 Then
            ' The label is centred on x = 0, where the moment arrow starts, with its top at
            ' section height y = 0.
            layoutRectangle = New RectangleF(New Point(0, 0), mgr.MeasureString("ΦMn", Fnt, Integer.MaxValue, StringFormat.GenericTypographic))
            pointEtiqueta.X = -layoutRectangle.Width / 2
            pointEtiqueta.Y = fAjusteVertical
            mgr.DrawString("ΦMn", Fnt, BlueBrush, pointEtiqueta.X, pointEtiqueta.Y)

            mgr.Restore(currentState)
            currentState = mgr.Save()
        End If

        ' factor de reducción de la resistencia
        layoutRectangle = New RectangleF(New Point(0, 0), mgr.MeasureString(sPHI & "= " & Format(Math.Round(mfFi, 2), "0.#0"), Fnt, Integer.MaxValue, StringFormat.GenericTypographic))
        ' The Φ label sits in the lower-right corner: its right edge is 5% of its width inside
        ' mfXMax and it stands 1.1 times its height above the bottom of the text frame.
        mgr.DrawString(sPHI & "= " & Format(Math.Round(mfFi, 2), "0.#0"), Fnt, Brushes.Blue, CSng(mfXMax - 1.05 * layoutRectangle.Width), CSng(mfYMax - 1.1 * layoutRectangle.Height))

        ' Everything created here is disposed except the bitmap, which remains the picture box's
        ' image.
        gr.Dispose()
        penEjeNeutro.Dispose()
        penMomento.Dispose()
        thin_red_pen.Dispose()
        dashed_blue_pen.Dispose()
        dashed_black_pen.Dispose()
        RojaPen.Dispose()
        montypeEstados.Dispose()
        Fnt.Dispose()
        Fnt_Sub.Dispose()
        RedBrush.Dispose()
        BlueBrush.Dispose()
        m.Dispose()
        tMatriz.Dispose()
        tMatAjustes.Dispose()

        ' descripción del estado de deformación
        sMsg = "d = " & Format(Math.Round(mf_Altura_Util, 6), "0.########") & " m (altura útil de la sección medida desde el borde comprimido o menos traccionado hasta la armadura más distante del mismo)"
        ' The ±99999999.0 markers in mf_c are written as the platform's infinity text; other
        ' values use up to eight decimals.
        If mf_c = 99999999.0 Then
            sMsg = sMsg & vbCrLf & "c = " & CStr(Double.PositiveInfinity) & " (profundidad del eje neutro medida desde el borde más comprimido o menos traccionado)"
        ElseIf mf_c = -99999999.0 Then
            sMsg = sMsg & vbCrLf & "c = " & CStr(Double.NegativeInfinity) & " (profundidad del eje neutro medida desde el borde más comprimido o menos traccionado)"
        Else
            sMsg = sMsg & vbCrLf & "c = " & Format(mf_c, "0.########") & " m (profundidad del eje neutro medida desde el borde más comprimido o menos traccionado)"
        End If
        ' The angle is shown in degrees, rounded to two decimals.
        sMsg = sMsg & vbCrLf & "Θ = " & Format(Math.Round(miAngulo * 180 / Math.PI, 2), "0.##") & "° (ángulo del eje neutro respecto al eje X)"
        If mfEpsilon_c = 99999999.0 Then
            sMsg = sMsg & vbCrLf & sEPSILON & "c = " & CStr(Double.PositiveInfinity) & " (deformación específica del borde más comprimido o menos traccionado, negativo es acortamiento)"
        Else
            ' Exactly −0.003 switches the subscript to "cu".
            sMsg = sMsg & vbCrLf & sEPSILON & IIf(mfEpsilon_c = -0.003, "cu = ", "c = ") & Format(mfEpsilon_c, "0.########") & " (deformación específica del borde más comprimido o menos traccionado, negativo es acortamiento)"
        End If
        If mfEpsilon_s = 99999999.0 Then
            sMsg = sMsg & vbCrLf & sEPSILON & "t = " & CStr(Double.PositiveInfinity) & " (deformación específica de la armadura más traccionada o menos comprimida, positivo es alargamiento)"
        Else
            sMsg = sMsg & vbCrLf & sEPSILON & "t = " & Format(mfEpsilon_s, "0.########") & " (deformación específica de la armadura más traccionada o menos comprimida, positivo es alargamiento)"
        End If
        ' The β1, a and stress lines are added only when εc is exactly −0.003.
        If mfEpsilon_c = -0.003 Then
            sMsg = sMsg & vbCrLf & "β1 = " & Format(mf_Beta1, "0.########") & " (factor que relaciona la altura del bloque de tensiones de compresión rectangular equivalente de Whitney con la profundidad del eje neutro, Art. 10.2.7.3.)"
            sMsg = sMsg & vbCrLf & "a = β1 c = " & Format(Math.Round(mf_a, 6), "0.########") & " m (altura del bloque de tensiones de compresión rectangular equivalente)"
            sMsg = sMsg & vbCrLf & "fc = " & Format(Math.Round(mf_Alfa1, 8), "0.########") & " f'c = " & Format(Math.Round(mf_Alfa1 * mf_fpc, 8), "0.########") & " MPa (tensión media de compresión del hormigón, Art. 10.2.7.1.)"
        End If
        sMsg = sMsg & vbCrLf & sPHI & " = " & Format(mfFi, "0.########") & " (factor de reducción de la resistencia, ver Art. 9.3.)"
        ' Forces and moments are multiplied by 1000 before being shown with kN or kNm units.
        sMsg = sMsg & vbCrLf & "Cc = " & Format(Math.Round(mf_Cc * 1000, 2), "0.##") & " kN (fuerza de compresión nominal aportada por el hormigón)"
        sMsg = sMsg & vbCrLf & "Cs = " & Format(Math.Round(mf_Cs * 1000, 2), "0.##") & " kN (fuerza de compresión nominal aportada por las armaduras)"
        sMsg = sMsg & vbCrLf & "Ts = " & Format(Math.Round(mf_Ts * 1000, 2), "0.##") & " kN (fuerza de tracción nominal aportada por las armaduras)"
        sMsg = sMsg & vbCrLf & "Pn = Cc + Cs + Ts =" & Format(Math.Round(mf_Pn * 1000, 2), "0.##") & " kN (resistencia axil nominal de la sección)"
        sMsg = sMsg & vbCrLf & "Mn = " & Format(Math.Round(mf_Mn * 1000, 2), "0.##") & " kNm (resistencia a momento nominal de la sección)"
        sMsg = sMsg & vbCrLf & "Pn max = " & Format(Math.Round(mf_Pn_max * 1000, 2), "0.##") & " kN (máxima resistencia axil nominal a compresión de la sección)"
        sMsg = sMsg & vbCrLf & sPHI & "Pn max = " & Format(Math.Round(mf_Fi_Pn_max * 1000, 2), "0.##") & " kN (máxima resistencia axil de diseño a compresión de la sección)"
        sMsg = sMsg & vbCrLf & sPHI & "Pn = " & Format(Math.Round(mfFi * mf_Pn * 1000, 2), "0.##") & " kN (resistencia axil nominal de la sección)"
        sMsg = sMsg & vbCrLf & sPHI & "Mn = " & Format(Math.Round(mfFi * mf_Mn * 1000, 2), "0.##") & " kN (resistencia a momento nominal de la sección)"

        ' The tooltip goes on the same picture box that was drawn, which is then made visible.
        Select Case iTipoPicture
            Case 3
                ToolTip1.SetToolTip(picDeformaciones_O, sMsg)
                picDeformaciones_O.Visible = True
            Case 4
                ToolTip1.SetToolTip(picDeformaciones_P, sMsg)
                picDeformaciones_P.Visible = True
        End Select

    End Sub

End Class
