' Renders the strain diagram of the current cross-section into picDeformaciones_V and builds the
' tooltip text that explains it. Section type 5 takes its sides from mcCalcula_V and type 6 takes
' them from the web and flange text boxes. For either type, the strain state picks one of three
' layouts for the diagram points: mfEpsilon_c, the strain of the most tensioned bar and
' mbBordeInferiorMasComprimido decide which. Those points widen the section's bounding box, which
' is scaled by 1000 and padded to the picture's aspect ratio, setting the shared fields mfXMin,
' mfXMax, mfYMin, mfYMax, mfDeltaX, mfDeltaY and fAjusteVertical. Geometry is drawn under a Y-up
' matrix and labels under a Y-down one, after which the tooltip string is assembled and the
' Graphics, fonts, brushes and pens created here are disposed. mcCalcula_V and the mf result
' fields must already hold the solved state when this runs.
Option Explicit On

Imports System.Math
Imports System.Drawing.Drawing2D

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs mcCalcula_V to hold a solved state and miEstadoMasDesfavorable_V to be a valid row of
    ''' dgvEsfuerzos_V. Every drawing coordinate is in section units times 1000, so Integer Points
    ''' still keep three decimals of the section dimensions.
    ''' </summary>
    Private Sub DibujaDeformaciones_V()

        ' Greek epsilon and phi, used to build both the on-picture labels and the tooltip text.
        Dim EPSILON_STRING As String = "ε"
        Dim FI_STRING As String = "Φ"

        ' Signed on-drawing lengths, in section units, of the compressed-edge strain bar and the
        ' tensioned-bar strain bar. A negative value puts the bar to the right of the diagram's
        ' base line, and a positive one puts it to the left.
        Dim Largo_c As Double
        Dim Largo_t As Double

        Dim Lado_X As Double 'ancho de la sección (eje X)
        Dim Lado_Y As Double 'altura de la sección (eje Y)
        Dim DiagMax As Double

        ' Bounding box in section units. It is widened later so every diagram point fits, and then
        ' it is scaled to drawing units.
        Dim PosX_Max As Double
        Dim PosY_Max As Double
        Dim PosX_Min As Double
        Dim PosY_Min As Double

        Dim ImagenPict As Bitmap
        Dim oGraf As Graphics

        ' Pixels per drawing unit. After the aspect padding below, both factors come out equal.
        Dim Factor_Escala_X As Double
        Dim Factor_Escala_Y As Double

        ' Integer origin for each rotated label. The label is drawn at (0, 0) after translating
        ' here, so rounding moves it by less than one drawing unit.
        Dim Epsilon_c_s_Translate As Point

        Dim RectangleFClient As RectangleF

        Dim cntDx As Integer
        Dim cntDy As Integer
        Dim cntTx As Integer
        Dim cntTy As Integer

        Dim TextToDraw As String
        Dim AuxStr As String

        Dim Nombre_Font_Chico As Font
        Dim Nombre_Font_Swiss As Font
        Dim Nombre_Font_Swiss_Chica As Font

        Dim CA1_dashValues_Eje As Single() = {1.5, 0.75, 4, 0.75}
        ' Green dashed pen for the neutral axis; its dash pattern is assigned just before that
        ' line is drawn.
        Dim CA1_pen_Eje As New Pen(Color.Green, 5)

        ' Blue pen for the moment arrow, red pen for the neutral-axis depth dimension and its
        ' arrowheads.
        Dim CA1_pen_DiagramaBloqueRectangular As New Pen(Color.Blue, 7)
        Dim CA1_pen_DiagramaDeformaciones As New Pen(Color.Red, 1)

        Dim CA1_dashValues_LadosSeccion As Single() = {2, 1, 2, 1}
        Dim CA1_pen_LadosSeccion As New Pen(Color.Black, 1)

        Dim CA1_pen_SeccionBruta As New Pen(Color.Black, 1)

        ' Red pen for the strain bars and the slanted strain line; the dashed black pen below
        ' draws the leader lines.
        Dim CA1_pen_Perimetro_D1 As New Pen(Color.Red, 1)

        Dim CA1_dashValues_Perimetro_Ds As Single() = {5, 2.25}
        Dim CA1_pen_Perimetro_Ds As New Pen(Color.Black, 1)

        ' Reused endpoints for every DrawLine call. Point holds Integers, so each Double assigned
        ' to it is rounded to the nearest drawing unit.
        Dim Puntoa, Puntob As Point
        Dim cnta As Integer
        Dim LadoMenor As Integer

        ' Ends of the depth dimension, drawn at x = -Lado_X/5. They stay at zero when no branch
        ' sets them, and the later all-zero tests then skip the dimension and its c label.
        Dim Punto_X_m As Double
        Dim Punto_Xo_m As Double
        Dim Punto_Y_m As Double
        Dim Punto_Yo_m As Double

        ' Punto_Xo/Punto_Yo is the base of the strain diagram at the compressed-edge level, and
        ' Punto_X/Punto_Y is the tip of the compressed-edge strain bar.
        Dim Punto_Xo As Double
        Dim Punto_Yo As Double
        Dim Punto_X As Double
        Dim Punto_Y As Double

        ' Punto_i is the diagram base at the level of the most tensioned bar, and Punto_j is the
        ' tip of that bar's strain bar; both share the bar's Y.
        Dim Punto_i_x As Double
        Dim Punto_i_y As Double
        Dim Punto_j_x As Double
        Dim Punto_j_y As Double

        ' Horizontal gap between the section and the strain diagram, taken as a fraction of the
        ' diagonal so it scales with section size.
        Dim Distancia_Whitney As Double

        Dim gstate As System.Drawing.Drawing2D.GraphicsState

        Dim LargoTexto As Double
        Dim AltoTexto As Double
        Dim R_size As Double
        Dim Delta_cs As Double
        Dim Largo_Normal As Double
        Dim Barra_Rel_Escala As Double
        Dim Distancia_c_i As Double
        Dim L_i As Double
        Dim Punto_Ref_x As Double
        Dim Punto_Ref_y As Double

        Dim Deformacion_Epsilon As Double

        ' p, pr, pt and g size the arrowheads of the depth dimension; p1 and p2 are the length and
        ' angle of the moment arrow.
        Dim p, p1, p2 As Double, pr As Double, pt As Double, g As Double

        ' Strain of the bar at index Barra_Mas_Traccionada_Real. It is read once and used both to
        ' choose the diagram layout and to print the εt label.
        Dim Barra_Mas_Traccionada_Epsilon As Double

        '--- tensión de las barras en el estado actual de deformaciones ----

        Barra_Mas_Traccionada_Epsilon = mcCalcula_V.Barras_Epsilon(mcCalcula_V.Barra_Mas_Traccionada_Real)

        ' matTras is the Y-up geometry transform; matScale is later rebuilt as the Y-down text
        ' transform.
        Dim matTras As Drawing2D.Matrix
        Dim matScale As Drawing2D.Matrix

        Dim SolidBrush2 As Brush 'epsilon c y s
        Dim SolidBrush3 As Brush 'MnFi

        ' Only types 5 and 6 compute diagram points in this block.
        Select Case miTipoSeccion_V

            Case 5

                ' Sides come from mcCalcula_V's first entry. The diagonal computed from them sizes
                ' every diagram length, so the diagram keeps the same proportion to the section
                ' whatever its size.
                Lado_X = mcCalcula_V.Lado_X(0)
                Lado_Y = mcCalcula_V.Lado_Y(0)

                '--- diagonal de la sección ---

                DiagMax = Sqrt(Lado_Y ^ 2 + Lado_X ^ 2)

                '--- x1,y1 del punto C (ubicación de la resultante de las tensiones de compresión del hormigón) ---

                If mfEpsilon_c < 0 AndAlso Barra_Mas_Traccionada_Epsilon >= 0 AndAlso mfEpsilon_s <> 99999999.0 Then

                    ' Edge compressed and bar in tension: half the diagonal is split between the
                    ' two bars in proportion to their strains. With mfEpsilon_c = -0.003, a bar
                    ' strain of 0.005 and a diagonal of 1, Largo_c = 0.5 × -0.003 / 0.008 =
                    ' -0.1875 and Largo_t = 0.5 × 0.005 / 0.008 = 0.3125. When mfEpsilon_s holds
                    ' 99999999.0, the final Else handles the state instead.
                    Distancia_Whitney = DiagMax / 50
                    Largo_c = DiagMax / 2 * mfEpsilon_c / (Abs(mfEpsilon_c) + Barra_Mas_Traccionada_Epsilon)
                    Largo_t = DiagMax / 2 * Barra_Mas_Traccionada_Epsilon / (Abs(mfEpsilon_c) + Barra_Mas_Traccionada_Epsilon)

                    ' Top edge more compressed: the depth dimension runs from the compressed edge
                    ' down to the neutral-axis ordinate.
                    If mbBordeInferiorMasComprimido = False Then

                        Punto_Xo_m = -Lado_X / 5
                        Punto_Yo_m = mcCalcula_V.BordeMasComprimidoY
                        Punto_X_m = Punto_Xo_m
                        Punto_Y_m = mcCalcula_V.EjeNeutroOrdenada

                        ' Shifting the base right by Largo_t makes the tension bar, which extends
                        ' leftward, end exactly Distancia_Whitney beyond the compressed edge's X,
                        ' since Punto_j_x = BordeMasComprimidoX + Distancia_Whitney.
                        Punto_Xo = mcCalcula_V.BordeMasComprimidoX + Distancia_Whitney + Largo_t
                        Punto_Yo = mcCalcula_V.BordeMasComprimidoY
                        Punto_X = Punto_Xo - Largo_c
                        Punto_Y = mcCalcula_V.BordeMasComprimidoY

                        Punto_i_x = Punto_Xo
                        Punto_i_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                        Punto_j_x = Punto_Xo - Largo_t
                        Punto_j_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                    Else

                        ' Bottom edge more compressed: the dimension runs from the negated
                        ' neutral-axis ordinate to the less compressed edge. The diagram base sits
                        ' at the bottom side, y = -Lado_Y/2, to the right of x = Lado_X/2.
                        Punto_Xo_m = -Val(Lado_X) / 5
                        Punto_Yo_m = -mcCalcula_V.EjeNeutroOrdenada
                        Punto_X_m = Punto_Xo_m
                        Punto_Y_m = mcCalcula_V.BordeMenosComprimidoY

                        Punto_Xo = Lado_X / 2 + Distancia_Whitney + Largo_t
                        Punto_Yo = -(Lado_Y) / 2
                        Punto_X = Punto_Xo - Largo_c
                        Punto_Y = mcCalcula_V.BordeMenosComprimidoY

                        Punto_i_x = Punto_Xo
                        Punto_i_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                        Punto_j_x = Punto_Xo - Largo_t
                        Punto_j_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                    End If

                ElseIf mfEpsilon_c < 0 AndAlso Barra_Mas_Traccionada_Epsilon < 0 Then

                    ' Whole section in compression: the compressed-edge bar gets a fixed quarter
                    ' of the diagonal, and the bar's strain is scaled to it. With -0.003 at the
                    ' edge and -0.001 at the bar, Largo_t = -DiagMax/4 × 0.333. Both lengths are
                    ' negative, so both bars point right of the base.
                    Distancia_Whitney = DiagMax / 10
                    Largo_c = -DiagMax / 4
                    Largo_t = -DiagMax / 4 * Abs(Barra_Mas_Traccionada_Epsilon / mfEpsilon_c)

                    If mbBordeInferiorMasComprimido = False Then

                        ' With equal strains there is no neutral-axis depth to measure, so the
                        ' dimension points stay at zero and the dimension is not drawn.
                        If mfEpsilon_c <> Barra_Mas_Traccionada_Epsilon Then

                            Punto_Xo_m = -Val(Lado_X) / 5
                            Punto_Yo_m = mcCalcula_V.BordeMasComprimidoY
                            Punto_X_m = Punto_Xo_m

                            Punto_Y_m = mcCalcula_V.EjeNeutroOrdenada

                        End If

                        Punto_Xo = mcCalcula_V.BordeMasComprimidoX + Distancia_Whitney
                        Punto_Yo = mcCalcula_V.BordeMasComprimidoY
                        Punto_X = Punto_Xo - Largo_c
                        Punto_Y = mcCalcula_V.BordeMasComprimidoY

                        Punto_i_x = Punto_Xo
                        Punto_i_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                        Punto_j_x = Punto_Xo - Largo_t
                        Punto_j_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)
                    Else

                        If mfEpsilon_c <> Barra_Mas_Traccionada_Epsilon Then

                            Punto_Xo_m = -Lado_X / 5
                            Punto_Yo_m = -mcCalcula_V.EjeNeutroOrdenada
                            Punto_X_m = Punto_Xo_m

                            Punto_Y_m = mcCalcula_V.BordeMenosComprimidoY

                        End If

                        ' Bottom-compressed variant: the base sits right of x = Lado_X/2 at the
                        ' less compressed edge's Y. There is no Largo_t offset because both bars
                        ' point right.
                        Punto_Xo = Lado_X / 2 + Distancia_Whitney
                        Punto_Yo = mcCalcula_V.BordeMenosComprimidoY
                        Punto_X = Punto_Xo - Largo_c
                        Punto_Y = mcCalcula_V.BordeMenosComprimidoY

                        Punto_i_x = Punto_Xo
                        Punto_i_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                        Punto_j_x = Punto_Xo - Largo_t
                        Punto_j_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)
                    End If

                Else

                    ' Remaining states, where the edge is not in compression or, for type 5,
                    ' mfEpsilon_s holds 99999999.0. The bar strain gets a fixed quarter of the
                    ' diagonal and the edge strain is scaled by the strain ratio. No depth
                    ' dimension is set, so none is drawn.
                    Distancia_Whitney = DiagMax / 10
                    Largo_c = DiagMax / 4 * Abs(mfEpsilon_c / Barra_Mas_Traccionada_Epsilon)
                    Largo_t = DiagMax / 4

                    Punto_Xo = mcCalcula_V.BordeMasComprimidoX + Distancia_Whitney + Largo_t
                    Punto_Yo = mcCalcula_V.BordeMasComprimidoY
                    Punto_X = Punto_Xo - Largo_c
                    Punto_Y = mcCalcula_V.BordeMasComprimidoY

                    Punto_i_x = Punto_Xo
                    Punto_i_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                    Punto_j_x = Punto_Xo - Largo_t
                    Punto_j_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                End If

                '--- límites de la sección ---

                PosX_Min = -Lado_X / 2
                ' Base bounds are the rectangle's sides, centred on the origin.
                PosX_Max = Lado_X / 2
                PosY_Min = -Lado_Y / 2
                PosY_Max = Lado_Y / 2

            Case 6

                ' Type 6 reads its sizes from the text boxes; Val yields 0 for text that does not
                ' start with a number.
                Lado_X = Val(txtBw_V.Text)
                Lado_Y = Val(txtH_V.Text)

                '--- diagonal de la sección ---

                DiagMax = Sqrt(Lado_Y ^ 2 + (2 * Lado_X) ^ 2)

                '--- x1,y1 del punto C (ubicación de la resultante de las tensiones de compresión del hormigón) ---

                If mfEpsilon_c < 0 AndAlso Barra_Mas_Traccionada_Epsilon >= 0 Then

                    ' The diagonal uses 2 × Lado_X because the drawing spans x = -Lado_X to
                    ' +Lado_X. Half the diagonal is split as for type 5, but without the
                    ' 99999999.0 test on mfEpsilon_s.
                    Distancia_Whitney = DiagMax / 50
                    Largo_c = DiagMax / 2 * mfEpsilon_c / (Abs(mfEpsilon_c) + Barra_Mas_Traccionada_Epsilon)
                    Largo_t = DiagMax / 2 * Barra_Mas_Traccionada_Epsilon / (Abs(mfEpsilon_c) + Barra_Mas_Traccionada_Epsilon)

                    If mbBordeInferiorMasComprimido = False Then

                        Punto_Xo_m = -Lado_X / 5
                        Punto_Yo_m = mcCalcula_V.BordeMasComprimidoY
                        Punto_X_m = Punto_Xo_m
                        Punto_Y_m = mcCalcula_V.EjeNeutroOrdenada

                        ' The diagram base starts right of x = Lado_X, the right end of the drawn
                        ' region, instead of right of the compressed edge's X.
                        Punto_Xo = Lado_X + Distancia_Whitney + Largo_t
                        Punto_Yo = mcCalcula_V.BordeMasComprimidoY
                        Punto_X = Punto_Xo - Largo_c
                        Punto_Y = Punto_Yo

                        Punto_i_x = Punto_Xo
                        Punto_i_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                        Punto_j_x = Punto_Xo - Largo_t
                        Punto_j_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                    Else

                        ' Bottom-compressed variant: both the dimension end and the diagram base
                        ' use the negated BordeMasComprimidoY.
                        Punto_Xo_m = -Lado_X / 5
                        Punto_Yo_m = -mcCalcula_V.EjeNeutroOrdenada
                        Punto_X_m = Punto_Xo_m
                        Punto_Y_m = -mcCalcula_V.BordeMasComprimidoY

                        Punto_Xo = Lado_X + Distancia_Whitney + Largo_t
                        Punto_Yo = -mcCalcula_V.BordeMasComprimidoY
                        Punto_X = Punto_Xo - Largo_c
                        Punto_Y = Punto_Yo

                        Punto_i_x = Punto_Xo
                        Punto_i_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                        Punto_j_x = Punto_Xo - Largo_t
                        Punto_j_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                    End If

                ElseIf mfEpsilon_c < 0 AndAlso Barra_Mas_Traccionada_Epsilon < 0 Then

                    Distancia_Whitney = DiagMax / 10
                    Largo_c = -DiagMax / 4
                    Largo_t = -DiagMax / 4 * Abs(Barra_Mas_Traccionada_Epsilon / mfEpsilon_c)

                    If mbBordeInferiorMasComprimido = False Then

                        If mfEpsilon_c <> Barra_Mas_Traccionada_Epsilon Then

                            Punto_Xo_m = -Lado_X / 5
                            Punto_Yo_m = mcCalcula_V.BordeMasComprimidoY
                            Punto_X_m = Punto_Xo_m
                            Punto_Y_m = mcCalcula_V.EjeNeutroOrdenada

                        End If

                        Punto_Xo = Lado_X + Distancia_Whitney
                        Punto_Yo = mcCalcula_V.BordeMasComprimidoY
                        Punto_X = Punto_Xo - Largo_c
                        Punto_Y = Punto_Yo

                        Punto_i_x = Punto_Xo
                        Punto_i_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                        Punto_j_x = Punto_Xo - Largo_t
                        Punto_j_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                    Else

                        If mfEpsilon_c <> Barra_Mas_Traccionada_Epsilon Then

                            Punto_Xo_m = -Lado_X / 5
                            Punto_Yo_m = -mcCalcula_V.EjeNeutroOrdenada
                            Punto_X_m = Punto_Xo_m
                            Punto_Y_m = -mcCalcula_V.BordeMasComprimidoY

                        End If

                        Punto_Xo = Lado_X + Distancia_Whitney
                        Punto_Yo = -mcCalcula_V.BordeMasComprimidoY
                        Punto_X = Punto_Xo - Largo_c
                        Punto_Y = Punto_Yo

                        Punto_i_x = Punto_Xo
                        Punto_i_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                        Punto_j_x = Punto_Xo - Largo_t
                        Punto_j_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                    End If

                Else

                    Distancia_Whitney = DiagMax / 10
                    Largo_c = DiagMax / 4 * Abs(mfEpsilon_c / Barra_Mas_Traccionada_Epsilon)
                    Largo_t = DiagMax / 4

                    Punto_Xo = Lado_X + Distancia_Whitney + Largo_t
                    Punto_Yo = mcCalcula_V.BordeMasComprimidoY
                    Punto_X = Punto_Xo - Largo_c
                    Punto_Y = mcCalcula_V.BordeMasComprimidoY

                    Punto_i_x = Punto_Xo
                    Punto_i_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                    Punto_j_x = Punto_Xo - Largo_t
                    Punto_j_y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)

                End If

                '--- límites de la sección ---

                PosX_Min = -Lado_X
                ' Bounds span the drawn width ±Lado_X. The lower bound reaches Lado_Y/1.5 below
                ' the origin, leaving more room below than in the rectangle case.
                PosX_Max = Lado_X
                PosY_Min = -Lado_Y / 1.5
                PosY_Max = Lado_Y / 2

            Case 7

        End Select


        '--- límites para el origen en pixels ---

        If PosX_Min > Punto_Xo Then PosX_Min = Punto_Xo
        ' Together with the line above, these widen the box so the diagram base and both bar tips
        ' lie inside it.
        If PosX_Min > Punto_X Then PosX_Min = Punto_X
        If PosX_Min > Punto_i_x Then PosX_Min = Punto_i_x
        If PosX_Min > Punto_j_x Then PosX_Min = Punto_j_x

        If PosX_Max < Punto_Xo Then PosX_Max = Punto_Xo
        If PosX_Max < Punto_X Then PosX_Max = Punto_X
        If PosX_Max < Punto_i_x Then PosX_Max = Punto_i_x
        If PosX_Max < Punto_j_x Then PosX_Max = Punto_j_x

        If PosY_Min > Punto_Yo Then PosY_Min = Punto_Yo
        If PosY_Min > Punto_Y Then PosY_Min = Punto_Y
        If PosY_Min > Punto_i_y Then PosY_Min = Punto_i_y
        If PosY_Min > Punto_j_y Then PosY_Min = Punto_j_y

        If PosY_Max < Punto_Yo Then PosY_Max = Punto_Yo
        If PosY_Max < Punto_Y Then PosY_Max = Punto_Y
        If PosY_Max < Punto_i_y Then PosY_Max = Punto_i_y
        If PosY_Max < Punto_j_y Then PosY_Max = Punto_j_y

        ' Convert to drawing units; the top also gets 5% headroom.
        PosX_Min = PosX_Min * 1000
        PosX_Max = PosX_Max * 1000
        PosY_Min = PosY_Min * 1000
        PosY_Max = PosY_Max * 1.05 * 1000

        mfDeltaX = PosX_Max - PosX_Min
        mfDeltaY = PosY_Max - PosY_Min

        ' Margins are 5% of the width on each side and 7% on top. The bottom gets 25% when the
        ' bottom edge is the compressed one, and 7% otherwise. For a height of 1000 drawing units,
        ' that is 250 versus 70 units below.
        If mbBordeInferiorMasComprimido Then

            mfXMin = PosX_Min - mfDeltaX * 0.05
            mfYMin = PosY_Min - mfDeltaY * 0.25

            mfXMax = PosX_Max + mfDeltaX * 0.05
            mfYMax = PosY_Max + mfDeltaY * 0.07

        Else

            mfXMin = PosX_Min - mfDeltaX * 0.05
            mfYMin = PosY_Min - mfDeltaY * 0.07

            mfXMax = PosX_Max + mfDeltaX * 0.05
            mfYMax = PosY_Max + mfDeltaY * 0.07

        End If

        '------- ajusta el sistema de visualización de la escala del dibujo --------------

        mfRelacionPicture = Me.picDeformaciones_V.Width / Me.picDeformaciones_V.Height

        mfDeltaX = mfXMax - mfXMin
        mfDeltaY = mfYMax - mfYMin

        mfRelacionDibujo = mfDeltaX / mfDeltaY

        ' Padding the narrower direction equally on both sides makes the drawing's ratio match the
        ' picture's, so X and Y scale alike. For a 400×200 picture (ratio 2) and a 1000×1000 box
        ' (ratio 1), each X side grows by (2/1 - 1) × 1000/2 = 500, giving 2000×1000.
        If mfRelacionDibujo < mfRelacionPicture Then

            mfXMin = mfXMin - ((mfRelacionPicture / mfRelacionDibujo) - 1) * mfDeltaX / 2
            mfXMax = mfXMax + ((mfRelacionPicture / mfRelacionDibujo) - 1) * mfDeltaX / 2

        Else

            mfYMin = mfYMin - ((mfRelacionDibujo / mfRelacionPicture) - 1) * mfDeltaY / 2
            mfYMax = mfYMax + ((mfRelacionDibujo / mfRelacionPicture) - 1) * mfDeltaY / 2

        End If

        ' Spans are recomputed after padding; these final values set the scale factors.
        mfDeltaX = mfXMax - mfXMin
        mfDeltaY = mfYMax - mfYMin

        '----------------------------------------------------------------------------------------

        ImagenPict = New Bitmap(Me.picDeformaciones_V.Width, Me.picDeformaciones_V.Height)
        ' The new bitmap is installed before the previous image is disposed, so the PictureBox
        ' never holds a disposed image. The new bitmap stays with the PictureBox and is not
        ' disposed by this method.
        Dim ImagenAnterior As Image = Me.picDeformaciones_V.Image
        Me.picDeformaciones_V.Image = ImagenPict
        If ImagenAnterior IsNot Nothing Then ImagenAnterior.Dispose()

        oGraf = Graphics.FromImage(ImagenPict)

        oGraf.Clear(Color.White)

        With oGraf
            .SmoothingMode = SmoothingMode.HighQuality
        End With

        '--- escala respecto del eje X positivo hacia la derecha y el eje Y positivo hacia arriba ---

        Factor_Escala_X = Me.picDeformaciones_V.Width / mfDeltaX
        Factor_Escala_Y = Me.picDeformaciones_V.Height / mfDeltaY

        ' Y is negated and shifted by the picture height, so world y grows upward and y = 0 starts
        ' at the bottom row.
        matScale = New Drawing2D.Matrix(Factor_Escala_X, 0, 0, -Factor_Escala_Y, 0, Me.picDeformaciones_V.Height)

        '--- transformación de los puntos ---

        matTras = New Drawing2D.Matrix()
        ' Cloning leaves matScale itself unchanged by the translation below.
        matTras = matScale.Clone()

        ' Translate is prepended, so a point is first moved by (-mfXMin, -mfYMin) and then scaled.
        ' As a result, (mfXMin, mfYMin) lands on the bottom-left pixel and (mfXMax, mfYMax) on the
        ' top-right pixel.
        matTras.Translate(-mfXMin, -mfYMin)
        oGraf.Transform = matTras

        '------------------------------------------------------------------------------------------

        CA1_pen_LadosSeccion.DashPattern = CA1_dashValues_LadosSeccion

        '--- dibuja el caso de deformaciones ---

        '--- define los lados de la sección ---

        Select Case miTipoSeccion_V

            ' Rectangle outline: four dashed sides, each drawn from the previous side's endpoint.
            Case 5

                Puntoa.X = -Lado_X / 2 * 1000
                Puntoa.Y = -Lado_Y / 2 * 1000
                Puntob.X = Lado_X / 2 * 1000
                Puntob.Y = -Lado_Y / 2 * 1000
                oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                Puntoa.X = Lado_X / 2 * 1000
                Puntoa.Y = Lado_Y / 2 * 1000
                oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                Puntob.X = -Lado_X / 2 * 1000
                Puntob.Y = Lado_Y / 2 * 1000
                oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                Puntoa.X = -Lado_X / 2 * 1000
                Puntoa.Y = -Lado_Y / 2 * 1000
                oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

            ' Flanged outline built from the web width Lado_X, total height Lado_Y, flange width
            ' txtB_V and flange thickness txtHf_V. The bottom edge sits at y = -Yg × 1000.
            Case 6

                ' A flange wider than 2 × Lado_X is cut at x = ±Lado_X, with each overhang drawn
                ' as 0.5 × Lado_X. Zig-zag marks at those cuts show that it continues.
                If Val(txtB_V.Text) > (2 * Lado_X) Then

                    Puntoa.X = -Lado_X / 2 * 1000
                    Puntoa.Y = -mcCalcula_V.Yg * 1000
                    Puntob.X = Lado_X / 2 * 1000
                    Puntob.Y = Puntoa.Y
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = Puntob.X
                    Puntoa.Y = Puntoa.Y + ((Lado_Y - Val(txtHf_V.Text)) * 1000)
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntob.X = Puntoa.X + Lado_X * 0.5 * 1000
                    Puntob.Y = Puntoa.Y
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = Puntob.X
                    Puntoa.Y = Puntob.Y + (Val(txtHf_V.Text)) * 1000
                    Puntob.X = Puntoa.X - Lado_X * 2 * 1000
                    Puntob.Y = Puntoa.Y
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = Puntob.X
                    Puntoa.Y = Puntob.Y - (Val(txtHf_V.Text)) * 1000
                    Puntob.X = Puntoa.X + Lado_X * 0.5 * 1000
                    Puntob.Y = Puntoa.Y
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = Puntob.X
                    Puntoa.Y = -mcCalcula_V.Yg * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    '--- flechas ---

                    Puntoa.X = Lado_X * 1000
                    ' Zig-zag at x = Lado_X: it starts 8% above the flange top, passes through
                    ' points offset to 0.95 and 1.05 × Lado_X, and ends below the flange bottom.
                    ' The next group mirrors it at x = -Lado_X.
                    Puntoa.Y = (Lado_Y - mcCalcula_V.Yg) * 1.08 * 1000
                    Puntob.X = Puntoa.X
                    Puntob.Y = (Lado_Y - mcCalcula_V.Yg - Val(txtHf_V.Text) * 0.2) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = Lado_X * 0.95 * 1000
                    Puntoa.Y = (Lado_Y - mcCalcula_V.Yg - Val(txtHf_V.Text) * 0.4) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntob.X = Lado_X * 1.05 * 1000
                    Puntob.Y = (Lado_Y - mcCalcula_V.Yg - Val(txtHf_V.Text) * 0.6) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = Lado_X * 1000
                    Puntoa.Y = (Lado_Y - mcCalcula_V.Yg - Val(txtHf_V.Text) * 0.8) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntob.X = Lado_X * 1000
                    Puntob.Y = ((Lado_Y - mcCalcula_V.Yg) * 0.92 - Val(txtHf_V.Text)) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = -Lado_X * 1000
                    Puntoa.Y = (Lado_Y - mcCalcula_V.Yg) * 1.08 * 1000
                    Puntob.X = Puntoa.X
                    Puntob.Y = (Lado_Y - mcCalcula_V.Yg - Val(txtHf_V.Text) * 0.2) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = -Lado_X * 0.95 * 1000
                    Puntoa.Y = (Lado_Y - mcCalcula_V.Yg - Val(txtHf_V.Text) * 0.4) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntob.X = -Lado_X * 1.05 * 1000
                    Puntob.Y = (Lado_Y - mcCalcula_V.Yg - Val(txtHf_V.Text) * 0.6) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = -Lado_X * 1000
                    Puntoa.Y = (Lado_Y - mcCalcula_V.Yg - Val(txtHf_V.Text) * 0.8) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntob.X = -Lado_X * 1000
                    Puntob.Y = ((Lado_Y - mcCalcula_V.Yg) * 0.92 - Val(txtHf_V.Text)) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                Else

                    ' Full flange: each overhang is (txtB_V - Lado_X)/2, and the top edge spans
                    ' the whole txtB_V.
                    Puntoa.X = -Lado_X / 2 * 1000
                    Puntoa.Y = -mcCalcula_V.Yg * 1000
                    Puntob.X = Lado_X / 2 * 1000
                    Puntob.Y = Puntoa.Y
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = Puntob.X
                    Puntoa.Y = Puntoa.Y + (Lado_Y - Val(txtHf_V.Text)) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntob.X = Puntoa.X + (Val(txtB_V.Text) - Lado_X) / 2 * 1000
                    Puntob.Y = Puntoa.Y
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = Puntob.X
                    Puntoa.Y = Puntob.Y + Val(txtHf_V.Text) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntob.X = Puntoa.X - Val(txtB_V.Text) * 1000
                    Puntob.Y = Puntoa.Y
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = Puntob.X
                    Puntoa.Y = Puntob.Y - Val(txtHf_V.Text) * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntob.X = -Lado_X / 2 * 1000
                    Puntob.Y = Puntoa.Y
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                    Puntoa.X = Puntob.X
                    Puntoa.Y = -mcCalcula_V.Yg * 1000
                    oGraf.DrawLine(CA1_pen_LadosSeccion, Puntoa, Puntob)

                End If

            Case 7

        End Select

        '--- perímetro de D1 ---

        If miTipoSeccion_V <> 7 Then

            ' Bar marks for types 5 and 6. The inset from the side faces is Yg plus the most
            ' tensioned bar's Y, capped at 0.04. With Yg 0.25 and a bar Y of -0.22, the circles
            ' sit 0.03 inside each face.
            If miTipoSeccion_V = 5 OrElse miTipoSeccion_V = 6 Then

                Deformacion_Epsilon = mcCalcula_V.Yg + mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0)
                If Deformacion_Epsilon > 0.04 Then
                    Deformacion_Epsilon = 0.04
                End If

                ' Circle diameter in drawing units; each ellipse's corner is its centre minus half
                ' this value.
                LadoMenor = 16

                ' Bars with zero or negative area are skipped. Each remaining bar gets a circle at
                ' both sides at its own Y, and the most tensioned bar also gets one at x = 0.
                For cnta = 0 To (mcCalcula_V.Barras_Cantidad_Total(0) - 1)
                    If mcCalcula_V.Barra_Area(cnta, 0) > 0 Then
                        Puntoa.X = (-Lado_X / 2 + Deformacion_Epsilon) * 1000 - (LadoMenor) / 2
                        Puntoa.Y = mcCalcula_V.Barra_Y(cnta, 0) * 1000 - (LadoMenor) / 2
                        oGraf.DrawEllipse(CA1_pen_LadosSeccion, Puntoa.X, Puntoa.Y, LadoMenor, LadoMenor)

                        Puntoa.X = (Lado_X / 2 - Deformacion_Epsilon) * 1000 - (LadoMenor) / 2
                        oGraf.DrawEllipse(CA1_pen_LadosSeccion, Puntoa.X, Puntoa.Y, LadoMenor, LadoMenor)

                        If cnta = mcCalcula_V.Barra_Mas_Traccionada_Real Then
                            'barras centrales
                            Puntoa.X = 0 * 1000 - LadoMenor / 2
                            oGraf.DrawEllipse(CA1_pen_LadosSeccion, Puntoa.X, Puntoa.Y, LadoMenor, LadoMenor)
                        End If
                    End If
                Next

            End If

        End If

        '--- para las barras ---

        Select Case miTipoSeccion_V

            ' Strain diagram, drawn in four parts: the base line from the compressed-edge level
            ' down to the bar level; the tensioned-bar strain bar from j to i; the slanted strain
            ' line from j to the edge tip; and the edge strain bar from the base to its tip.
            Case 5, 6
                Puntoa.X = (Punto_Xo) * 1000
                Puntoa.Y = (Punto_Yo) * 1000
                Puntob.X = (Punto_i_x) * 1000
                Puntob.Y = (Punto_i_y) * 1000

                '----- barras -------

                oGraf.DrawLine(CA1_pen_SeccionBruta, Puntoa, Puntob)

                '--- barra de mayor tensión de traccion ---

                Puntoa.X = (Punto_j_x) * 1000
                Puntoa.Y = (Punto_j_y) * 1000

                oGraf.DrawLine(CA1_pen_Perimetro_D1, Puntoa, Puntob)

                ' When mfEpsilon_s holds 99999999.0, the slanted line joining the two strain tips
                ' is left out.
                If mfEpsilon_s <> 99999999.0 Then

                    Puntob.X = (Punto_X) * 1000
                    Puntob.Y = (Punto_Y) * 1000
                    oGraf.DrawLine(CA1_pen_Perimetro_D1, Puntoa, Puntob)

                End If

                Puntoa.X = Punto_Xo * 1000
                Puntoa.Y = Punto_Yo * 1000
                Puntob.X = Punto_X * 1000
                Puntob.Y = Punto_Y * 1000
                oGraf.DrawLine(CA1_pen_Perimetro_D1, Puntoa, Puntob)

                '--- lineas auxiliares ---

                CA1_pen_Perimetro_Ds.DashPattern = CA1_dashValues_Perimetro_Ds

                ' Dashed leader lines tie the compressed edge and the most tensioned bar to their
                ' diagram levels. With the bar in tension, the bar's leader ends at Punto_j, the
                ' tip nearest the section. In the bottom-compressed case the edge Y is negated.
                If mfEpsilon_c < 0 AndAlso Barra_Mas_Traccionada_Epsilon >= 0 Then

                    'la más comprimida

                    'barra más traccionada 

                    If mbBordeInferiorMasComprimido = True Then

                        Puntoa.X = mcCalcula_V.BordeMasComprimidoX * 1000
                        Puntoa.Y = -mcCalcula_V.BordeMasComprimidoY * 1000
                        Puntob.X = Punto_Xo * 1000
                        Puntob.Y = Punto_Yo * 1000
                        oGraf.DrawLine(CA1_pen_Perimetro_Ds, Puntoa, Puntob)

                        Puntoa.X = mcCalcula_V.Barra_X(mcCalcula_V.Barra_Mas_Traccionada_Real, 0) * 1000
                        Puntoa.Y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0) * 1000
                        Puntob.X = Punto_j_x * 1000
                        Puntob.Y = Punto_j_y * 1000
                        oGraf.DrawLine(CA1_pen_Perimetro_Ds, Puntoa, Puntob)

                    Else

                        Puntoa.X = mcCalcula_V.BordeMasComprimidoX * 1000
                        Puntoa.Y = mcCalcula_V.BordeMasComprimidoY * 1000
                        Puntob.X = Punto_Xo * 1000
                        Puntob.Y = Punto_Yo * 1000
                        oGraf.DrawLine(CA1_pen_Perimetro_Ds, Puntoa, Puntob)

                        Puntoa.X = mcCalcula_V.Barra_X(mcCalcula_V.Barra_Mas_Traccionada_Real, 0) * 1000
                        Puntoa.Y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0) * 1000
                        Puntob.X = Punto_j_x * 1000
                        Puntob.Y = Punto_j_y * 1000
                        oGraf.DrawLine(CA1_pen_Perimetro_Ds, Puntoa, Puntob)

                    End If

                ElseIf mfEpsilon_c < 0 AndAlso Barra_Mas_Traccionada_Epsilon < 0 Then

                    'la mas comprimida 

                    'barra más traccionada 

                    If mbBordeInferiorMasComprimido = True Then

                        ' Both in compression: the bar's strain bar points right, so its leader
                        ' ends at Punto_i, the base, which is then the point nearest the section.
                        Puntoa.X = mcCalcula_V.BordeMasComprimidoX * 1000
                        Puntoa.Y = Punto_Yo * 1000
                        Puntob.X = Punto_Xo * 1000
                        Puntob.Y = Punto_Yo * 1000
                        oGraf.DrawLine(CA1_pen_Perimetro_Ds, Puntoa, Puntob)

                        Puntoa.X = mcCalcula_V.Barra_X(mcCalcula_V.Barra_Mas_Traccionada_Real, 0) * 1000
                        Puntoa.Y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0) * 1000
                        Puntob.X = Punto_i_x * 1000
                        Puntob.Y = Punto_i_y * 1000
                        oGraf.DrawLine(CA1_pen_Perimetro_Ds, Puntoa, Puntob)

                    Else

                        Puntoa.X = mcCalcula_V.BordeMasComprimidoX * 1000
                        Puntoa.Y = mcCalcula_V.BordeMasComprimidoY * 1000
                        Puntob.X = Punto_Xo * 1000
                        Puntob.Y = Punto_Yo * 1000
                        oGraf.DrawLine(CA1_pen_Perimetro_Ds, Puntoa, Puntob)

                        Puntoa.X = mcCalcula_V.Barra_X(mcCalcula_V.Barra_Mas_Traccionada_Real, 0) * 1000
                        Puntoa.Y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0) * 1000
                        Puntob.X = Punto_i_x * 1000
                        Puntob.Y = Punto_i_y * 1000
                        oGraf.DrawLine(CA1_pen_Perimetro_Ds, Puntoa, Puntob)

                    End If

                Else

                    'la mas comprimida y la más traccionada

                    Puntoa.X = mcCalcula_V.BordeMasComprimidoX * 1000
                    ' Other states: the edge leader ends at the edge tip Punto_X, and the bar
                    ' leader ends at Punto_j.
                    Puntoa.Y = mcCalcula_V.BordeMasComprimidoY * 1000
                    Puntob.X = Punto_X * 1000
                    Puntob.Y = Punto_Y * 1000
                    oGraf.DrawLine(CA1_pen_Perimetro_Ds, Puntoa, Puntob)

                    Puntoa.X = mcCalcula_V.Barra_X(mcCalcula_V.Barra_Mas_Traccionada_Real, 0) * 1000
                    Puntoa.Y = mcCalcula_V.Barra_Y(mcCalcula_V.Barra_Mas_Traccionada_Real, 0) * 1000
                    Puntob.X = Punto_j_x * 1000
                    Puntob.Y = Punto_j_y * 1000
                    oGraf.DrawLine(CA1_pen_Perimetro_Ds, Puntoa, Puntob)

                End If


                '---- eje neutro ----

                CA1_pen_Eje.DashPattern = CA1_dashValues_Eje

                ' The neutral axis is drawn only when its ordinate is within 20 of the origin. It
                ' spans the view from 1% inside the left edge to 5% short of the right edge. For a
                ' compressed bottom edge, the line uses Punto_Yo_m, which the branches above set
                ' to the negated ordinate.
                If Abs(mcCalcula_V.EjeNeutroOrdenada) < 20 Then

                    'eje X

                    If mbBordeInferiorMasComprimido = True Then

                        Puntoa.X = mfXMin + 0.01 * mfDeltaX
                        Puntoa.Y = Punto_Yo_m * 1000
                        Puntob.X = mfXMax - 0.05 * mfDeltaX
                        Puntob.Y = Puntoa.Y

                        oGraf.DrawLine(CA1_pen_Eje, Puntoa, Puntob)

                    Else

                        Puntoa.X = mfXMin + 0.01 * mfDeltaX
                        Puntoa.Y = mcCalcula_V.EjeNeutroOrdenada * 1000
                        Puntob.X = mfXMax - 0.05 * mfDeltaX
                        Puntob.Y = mcCalcula_V.EjeNeutroOrdenada * 1000

                        oGraf.DrawLine(CA1_pen_Eje, Puntoa, Puntob)

                    End If

                End If

                '---- distancia whitney inferior con alfa1 x fc ---

                If Punto_Xo_m <> 0 OrElse Punto_Yo_m <> 0 OrElse Punto_X_m <> 0 OrElse Punto_Y_m <> 0 Then

                    ' The depth dimension is drawn only when at least one of its ends was set and
                    ' its end lies above and right of the view's lower-left corner.
                    If Punto_X_m > (mfXMin / 1000) AndAlso Punto_Y_m > (mfYMin / 1000) Then

                        Puntoa.X = Punto_Xo_m * 1000
                        Puntoa.Y = Punto_Yo_m * 1000
                        Puntob.X = Punto_X_m * 1000
                        Puntob.Y = Punto_Y_m * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaDeformaciones, Puntoa, Puntob)

                        ' Arrowhead strokes have length pt and angle g from the horizontal,
                        ' derived from the diagonal and the depth mf_c. With DiagMax 1 and mf_c
                        ' 0.2, p = 0.01 and pr = 0.02, so each stroke is about 0.0224 long at
                        ' 63.4°. The strokes are tilted by the absolute neutral-axis angle.
                        p = DiagMax * 0.01
                        pr = mf_c * 0.1

                        pt = Sqrt(pr ^ 2 + p ^ 2)
                        g = Atan(pr / p)

                        Puntoa.X = Punto_Xo_m * 1000
                        Puntoa.Y = Punto_Yo_m * 1000
                        ' The two strokes below the start form a head pointing toward Punto_Yo_m;
                        ' the next pair, above the end, points toward Punto_Y_m.
                        Puntob.X = (Punto_Xo_m + pt * Cos(g + Abs(mcCalcula_V.EjeNeutroAngulo))) * 1000
                        Puntob.Y = (Punto_Yo_m - pt * Sin(g + Abs(mcCalcula_V.EjeNeutroAngulo))) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaDeformaciones, Puntoa, Puntob)

                        Puntoa.X = Punto_Xo_m * 1000
                        Puntoa.Y = Punto_Yo_m * 1000
                        Puntob.X = (Punto_Xo_m - pt * Cos(g - Abs(mcCalcula_V.EjeNeutroAngulo))) * 1000
                        Puntob.Y = (Punto_Yo_m - pt * Sin(g - Abs(mcCalcula_V.EjeNeutroAngulo))) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaDeformaciones, Puntoa, Puntob)

                        Puntoa.X = Punto_X_m * 1000
                        Puntoa.Y = Punto_Y_m * 1000
                        Puntob.X = (Punto_X_m - pt * Cos(g + Abs(mcCalcula_V.EjeNeutroAngulo))) * 1000
                        Puntob.Y = (Punto_Y_m + pt * Sin(g + Abs(mcCalcula_V.EjeNeutroAngulo))) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaDeformaciones, Puntoa, Puntob)

                        Puntoa.X = Punto_X_m * 1000
                        Puntoa.Y = Punto_Y_m * 1000
                        Puntob.X = (Punto_X_m + pt * Cos(g - Abs(mcCalcula_V.EjeNeutroAngulo))) * 1000
                        Puntob.Y = (Punto_Y_m + pt * Sin(g - Abs(mcCalcula_V.EjeNeutroAngulo))) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaDeformaciones, Puntoa, Puntob)

                    End If

                End If

                ' Moment arrow from the origin, drawn only when Mux is nonzero. Its length is 0.58
                ' × the shorter side, and it points +X when the bottom edge is the compressed one
                ' and -X otherwise. It has heads at the tip and at 70% of its length.
                If mcCalcula_V.Mux <> 0 Then

                    If Lado_X < Lado_Y Then

                        p1 = 0.58 * Lado_X

                    Else

                        p1 = 0.58 * Lado_Y

                    End If

                    p2 = 0

                    If mbBordeInferiorMasComprimido = True Then

                        Puntoa.X = 0
                        Puntoa.Y = 0

                        ' Each head stroke is 0.2 × p1 long at ±15° back from the tip; with p2 = 0
                        ' the offsets are (-0.193 p1, ±0.052 p1). For a shorter side of 0.3, p1 =
                        ' 0.174 and each stroke spans about 34.8 drawing units.
                        Puntob.X = p1 * Cos(p2) * 1000
                        Puntob.Y = p1 * Sin(p2) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaBloqueRectangular, Puntoa, Puntob)

                        Puntoa.X = Puntob.X - 0.2 * p1 * Sin(PI / 2 - p2 + 15 / 180 * PI) * 1000
                        Puntoa.Y = Puntob.Y - 0.2 * p1 * Cos(PI / 2 - p2 + 15 / 180 * PI) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaBloqueRectangular, Puntoa, Puntob)

                        Puntoa.X = Puntob.X - 0.2 * p1 * Sin(PI / 2 - p2 - 15 / 180 * PI) * 1000
                        Puntoa.Y = Puntob.Y - 0.2 * p1 * Cos(PI / 2 - p2 - 15 / 180 * PI) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaBloqueRectangular, Puntoa, Puntob)

                        ' Scaling the tip to 70% places the second head, which is drawn with the
                        ' same strokes.
                        Puntob.X = 0.7 * Puntob.X
                        Puntob.Y = 0.7 * Puntob.Y

                        Puntoa.X = Puntob.X - 0.2 * p1 * Sin(PI / 2 - p2 + 15 / 180 * PI) * 1000
                        Puntoa.Y = Puntob.Y - 0.2 * p1 * Cos(PI / 2 - p2 + 15 / 180 * PI) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaBloqueRectangular, Puntoa, Puntob)

                        Puntoa.X = Puntob.X - 0.2 * p1 * Sin(PI / 2 - p2 - 15 / 180 * PI) * 1000
                        Puntoa.Y = Puntob.Y - 0.2 * p1 * Cos(PI / 2 - p2 - 15 / 180 * PI) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaBloqueRectangular, Puntoa, Puntob)

                    Else

                        Puntoa.X = 0
                        Puntoa.Y = 0

                        ' Mirrored arrow along -X; the head offsets change sign in X only.
                        Puntob.X = -p1 * Cos(p2) * 1000
                        Puntob.Y = p1 * Sin(p2) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaBloqueRectangular, Puntoa, Puntob)

                        Puntoa.X = Puntob.X + 0.2 * p1 * Sin(PI / 2 - p2 + 15 / 180 * PI) * 1000
                        Puntoa.Y = Puntob.Y - 0.2 * p1 * Cos(PI / 2 - p2 + 15 / 180 * PI) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaBloqueRectangular, Puntoa, Puntob)

                        Puntoa.X = Puntob.X + 0.2 * p1 * Sin(PI / 2 - p2 - 15 / 180 * PI) * 1000
                        Puntoa.Y = Puntob.Y - 0.2 * p1 * Cos(PI / 2 - p2 - 15 / 180 * PI) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaBloqueRectangular, Puntoa, Puntob)

                        Puntob.X = 0.7 * Puntob.X
                        Puntob.Y = 0.7 * Puntob.Y

                        Puntoa.X = Puntob.X + 0.2 * p1 * Sin(PI / 2 - p2 + 15 / 180 * PI) * 1000
                        Puntoa.Y = Puntob.Y - 0.2 * p1 * Cos(PI / 2 - p2 + 15 / 180 * PI) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaBloqueRectangular, Puntoa, Puntob)

                        Puntoa.X = Puntob.X + 0.2 * p1 * Sin(PI / 2 - p2 - 15 / 180 * PI) * 1000
                        Puntoa.Y = Puntob.Y - 0.2 * p1 * Cos(PI / 2 - p2 - 15 / 180 * PI) * 1000
                        oGraf.DrawLine(CA1_pen_DiagramaBloqueRectangular, Puntoa, Puntob)

                    End If


                End If

        End Select

        '--- cuadros de texto de información del diálogo ---

        matScale = New Drawing2D.Matrix(Factor_Escala_X, 0, 0, Factor_Escala_Y, 0, 0)
        ' Text uses an unflipped matrix so glyphs are not mirrored; y grows downward, and world y
        ' maps to (y - mfYMin) × scale. A height Y measured upward must therefore be drawn at
        ' mfYMax + mfYMin - Y, which is why the labels subtract from fAjusteVertical.
        matScale.Translate(-mfXMin, -mfYMin)
        oGraf.Transform = matScale

        ' The saved state holds the plain text transform. Each rotated label restores it and then
        ' saves again, because a restored state is removed from the graphics stack.
        gstate = oGraf.Save()

        ' Font sizes are divided by the scale factor so that, after the world transform, the text
        ' comes out near 9, 12 and 8 points on screen.
        Nombre_Font_Chico = New System.Drawing.Font("Arial", 9 / Factor_Escala_Y, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Nombre_Font_Swiss = New System.Drawing.Font("Arial", 12 / Factor_Escala_Y, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Nombre_Font_Swiss_Chica = New System.Drawing.Font("Arial", 8 / Factor_Escala_Y, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point)

        SolidBrush2 = New SolidBrush(Color.Red)
        SolidBrush3 = New SolidBrush(Color.Blue)

        '--- Pu Mu ----

        fAjusteVertical = mfYMax + mfYMin

        ' AltoTexto is 1.1 × the measured height of a sample εc label, divided by 1000. This gives
        ' a line height in section units, used to offset labels from diagram lines.
        TamanioFont = GetTextSize(EPSILON_STRING & "c = -0.003", ImagenPict, Nombre_Font_Swiss)

        AltoTexto = 1.1 * TamanioFont.Height / 1000

        ' Pu and Mu come from columns 1 and 2 of row miEstadoMasDesfavorable_V, and Val turns text
        ' without a leading number into 0. The line is drawn at the top-left corner, which is
        ' mfYMin in the downward text space.
        TextToDraw = "Pu=" & Val(dgvEsfuerzos_V.Rows(miEstadoMasDesfavorable_V).Cells(1).Value) & " kN  Mu=" & Val(dgvEsfuerzos_V.Rows(miEstadoMasDesfavorable_V).Cells(2).Value) & " kNm  "
        oGraf.DrawString(TextToDraw, Nombre_Font_Chico, System.Drawing.Brushes.Red, CSng(mfXMin), CSng(mfYMin + 0.2 * Nombre_Font_Swiss.Size), StringFormat.GenericTypographic)

        If Punto_Xo_m <> 0 OrElse Punto_Yo_m <> 0 OrElse Punto_X_m <> 0 OrElse Punto_Y_m <> 0 Then

            ' Depth label: centred on the dimension's midpoint, shifted sideways by half a line
            ' height along the normal of the neutral-axis angle, and rotated by that angle in
            ' degrees.
            If Punto_X_m > (mfXMin / 1000) AndAlso Punto_Y_m > (mfYMin / 1000) Then

                '------ texto en las barras ----

                'encuentra un punto sobre la normal

                If Abs(Punto_Yo_m + Punto_Y_m) < 0.05 AndAlso (Punto_Xo_m + Punto_X_m) / 2 < ((Lado_X) / 2) Then

                    ' When the two ends are almost symmetric about y = 0 (absolute sum under 0.05)
                    ' and the midpoint lies left of Lado_X/2, weighting the start by 1.2 moves the
                    ' label off the midpoint.
                    Epsilon_c_s_Translate.X = ((Punto_Xo_m + Punto_X_m) / 2 - AltoTexto / 2 * Sin(mcCalcula_V.EjeNeutroAngulo)) * 1000
                    Epsilon_c_s_Translate.Y = fAjusteVertical - ((1.2 * Punto_Yo_m + Punto_Y_m) / 2 + AltoTexto / 2 * Cos(mcCalcula_V.EjeNeutroAngulo)) * 1000

                Else

                    Epsilon_c_s_Translate.X = ((Punto_Xo_m + Punto_X_m) / 2 - AltoTexto / 2 * Sin(mcCalcula_V.EjeNeutroAngulo)) * 1000
                    Epsilon_c_s_Translate.Y = fAjusteVertical - ((Punto_Yo_m + Punto_Y_m) / 2 + AltoTexto / 2 * Cos(mcCalcula_V.EjeNeutroAngulo)) * 1000

                End If

                oGraf.TranslateTransform(Epsilon_c_s_Translate.X, Epsilon_c_s_Translate.Y)
                oGraf.RotateTransform(Abs(mcCalcula_V.EjeNeutroAngulo * 180 / PI))

                oGraf.DrawString("c= " & Format(Math.Round(mf_c, 3), "0.###"), Nombre_Font_Swiss, SolidBrush2, 0, 0)

                ' Restoring drops the translation and rotation; saving again keeps a state for the
                ' next label.
                oGraf.Restore(gstate)
                gstate = oGraf.Save()

            End If

        End If

        ' Layout of the εt label: cntDx and cntDy put the subscript just after ε and half a height
        ' lower, and cntTx starts "= value" just after the subscript. Since each RectangleF starts
        ' at a Point, Right is that X plus the measured width, so LargoTexto ends as the whole
        ' label's width in section units.
        RectangleFClient = New RectangleF(New Point(0, 0), oGraf.MeasureString(EPSILON_STRING, Nombre_Font_Swiss, Integer.MaxValue, StringFormat.GenericTypographic))

        LargoTexto = RectangleFClient.Right / 1000

        cntDx = RectangleFClient.Right
        cntDy = RectangleFClient.Height / 2

        RectangleFClient = New RectangleF(New Point(cntDx, cntDy), oGraf.MeasureString("t", Nombre_Font_Swiss_Chica, Integer.MaxValue, StringFormat.GenericTypographic))

        LargoTexto = RectangleFClient.Right / 1000

        cntTx = RectangleFClient.Right
        cntTy = 0

        RectangleFClient = New RectangleF(New Point(cntTx, cntTy), oGraf.MeasureString("= " & Format(Math.Round(Barra_Mas_Traccionada_Epsilon, 4), "0.####"), Nombre_Font_Swiss, Integer.MaxValue, StringFormat.GenericTypographic))

        LargoTexto = RectangleFClient.Right / 1000

        ' Length of the tensioned-bar strain bar, which is the room the label has alongside it.
        Barra_Rel_Escala = Sqrt((Punto_i_x - Punto_j_x) ^ 2 + (Punto_i_y - Punto_j_y) ^ 2)

        ' Tensioned bar: the label is anchored at Punto_j, raised by one line height when the
        ' bottom edge is compressed.
        If Barra_Mas_Traccionada_Epsilon > 0 Then

            Distancia_c_i = Punto_j_x

            If mbBordeInferiorMasComprimido Then
                L_i = Punto_j_y + AltoTexto
            Else
                L_i = Punto_j_y
            End If

            Punto_Ref_y = Punto_i_y

            ' A vertical neutral axis (angle -π/2) has no usable tangent, so its limit is the view
            ' bottom. Otherwise, R_size and Delta_cs mark where a line through the anchor with the
            ' axis slope meets 98% of mfXMax, pulled back to 95% of mfYMin if that point would
            ' fall lower.
            If Abs(mcCalcula_V.EjeNeutroAngulo + PI / 2) < 0.0001 Then

                R_size = Distancia_c_i

                Delta_cs = 0.98 * mfYMin / 1000

            Else

                R_size = 0.98 * mfXMax / 1000
                ' With angle 0 the line is horizontal. An anchor at (0.5, -0.2) with mfXMax = 800
                ' gives R_size 0.784, Delta_cs -0.2 and Largo_Normal 0.95 × 0.284 ≈ 0.27.
                Delta_cs = L_i + Tan(mcCalcula_V.EjeNeutroAngulo) * (R_size - Distancia_c_i)

                If Delta_cs < 0.95 * mfYMin / 1000 Then

                    Delta_cs = 0.95 * mfYMin / 1000
                    R_size = (Delta_cs - L_i) / Tan(mcCalcula_V.EjeNeutroAngulo) + Distancia_c_i

                End If

            End If

            ' Largo_Normal is 95% of the room from the anchor to that limit, measured along the
            ' line.
            Largo_Normal = 0.95 * Sqrt((Distancia_c_i - R_size) ^ 2 + (L_i - Delta_cs) ^ 2)

            If Abs(mcCalcula_V.EjeNeutroAngulo + PI / 2) < 0.0001 Then

                ' Vertical axis: text that fits beside the bar is placed a fraction
                ' LargoTexto/Barra_Rel_Escala of the way from Punto_i's level to the anchor.
                ' Otherwise it goes at the anchor if the room allows, or is moved along toward the
                ' limit if not.
                If LargoTexto <= Barra_Rel_Escala Then

                    Epsilon_c_s_Translate.Y = fAjusteVertical - ((Punto_Ref_y - LargoTexto / Barra_Rel_Escala * (Punto_Ref_y - L_i)) * 1000)

                Else

                    If LargoTexto < Largo_Normal Then

                        Epsilon_c_s_Translate.Y = fAjusteVertical - (L_i * 1000)

                    Else

                        Epsilon_c_s_Translate.Y = fAjusteVertical - (Delta_cs - LargoTexto / Largo_Normal * (Delta_cs - L_i)) * 1000

                    End If

                End If

                Epsilon_c_s_Translate.X = Distancia_c_i * 1000

            Else

                ' Sloped axis: the label starts at the anchor unless it overflows the room, in
                ' which case it moves left by the overflow's share of the room. Its Y is then put
                ' back on the line through the anchor with the axis slope.
                If LargoTexto <= Barra_Rel_Escala Then

                    Epsilon_c_s_Translate.X = Distancia_c_i * 1000

                Else

                    If LargoTexto < Largo_Normal Then

                        Epsilon_c_s_Translate.X = Distancia_c_i * 1000

                    Else

                        Epsilon_c_s_Translate.X = (Distancia_c_i - (LargoTexto - Largo_Normal) / Largo_Normal * (R_size - Distancia_c_i)) * 1000

                    End If

                End If


                'ajusta la normal

                Epsilon_c_s_Translate.Y = fAjusteVertical - (L_i + Tan(mcCalcula_V.EjeNeutroAngulo) * (Epsilon_c_s_Translate.X / 1000 - Distancia_c_i)) * 1000

            End If

        Else

            ' Bar not in tension: the label is anchored at Punto_i, with Punto_j as the reference
            ' point the text slides from.
            Distancia_c_i = Punto_i_x

            If mbBordeInferiorMasComprimido Then
                L_i = Punto_i_y + AltoTexto
            Else
                L_i = Punto_i_y
            End If

            Punto_Ref_x = Punto_j_x
            Punto_Ref_y = Punto_j_y

            If Abs(mcCalcula_V.EjeNeutroAngulo + PI / 2) < 0.0001 Then

                R_size = Distancia_c_i

                Delta_cs = 0.98 * mfYMin / 1000

            Else

                R_size = 0.98 * mfXMax / 1000
                Delta_cs = L_i + Tan(mcCalcula_V.EjeNeutroAngulo) * (R_size - Distancia_c_i)

                If Delta_cs < 0.95 * mfYMin / 1000 Then

                    Delta_cs = 0.95 * mfYMin / 1000
                    R_size = (Delta_cs - L_i) / Tan(mcCalcula_V.EjeNeutroAngulo) + Distancia_c_i

                End If

            End If

            Largo_Normal = Sqrt((Distancia_c_i - R_size) ^ 2 + (L_i - Delta_cs) ^ 2)

            If Abs(mcCalcula_V.EjeNeutroAngulo + PI / 2) < 0.0001 Then

                If LargoTexto <= Barra_Rel_Escala Then

                    Epsilon_c_s_Translate.Y = fAjusteVertical - ((Punto_Ref_y - LargoTexto / Barra_Rel_Escala * (Punto_Ref_y - L_i)) * 1000)

                Else

                    If LargoTexto < Largo_Normal Then

                        Epsilon_c_s_Translate.Y = fAjusteVertical - (L_i * 1000)

                    Else

                        Epsilon_c_s_Translate.Y = fAjusteVertical - (Delta_cs - LargoTexto / Largo_Normal * (Delta_cs - L_i)) * 1000

                    End If

                End If

                Epsilon_c_s_Translate.X = Distancia_c_i * 1000

            Else

                If LargoTexto <= Barra_Rel_Escala Then

                    ' Text that fits starts LargoTexto/Barra_Rel_Escala of the way from Punto_j
                    ' back toward the anchor; text that overflows is right-aligned against R_size.
                    Epsilon_c_s_Translate.X = (Punto_Ref_x - LargoTexto / Barra_Rel_Escala * (Punto_Ref_x - Distancia_c_i)) * 1000

                Else

                    If LargoTexto < Largo_Normal Then

                        Epsilon_c_s_Translate.X = Distancia_c_i * 1000

                    Else

                        Epsilon_c_s_Translate.X = (R_size - LargoTexto) * 1000

                    End If

                End If


                'ajusta la normal

                Epsilon_c_s_Translate.Y = fAjusteVertical - (L_i + Tan(mcCalcula_V.EjeNeutroAngulo) * (Epsilon_c_s_Translate.X / 1000 - Distancia_c_i)) * 1000

            End If

        End If

        '--- dibuja epsilon s ----

        oGraf.TranslateTransform(Epsilon_c_s_Translate.X, Epsilon_c_s_Translate.Y)
        ' Rotate by the axis angle in degrees, then draw ε, the subscript t and "= value" at the
        ' offsets measured above.
        oGraf.RotateTransform(Abs(mcCalcula_V.EjeNeutroAngulo * 180 / PI))
        oGraf.DrawString(EPSILON_STRING, Nombre_Font_Swiss, SolidBrush2, 0, 0)

        oGraf.DrawString("t", Nombre_Font_Swiss_Chica, SolidBrush2, cntDx, cntDy)

        ' The 99999999.0 marker is shown as the infinity value instead of the bar strain.
        If mfEpsilon_s = 99999999.0 Then

            oGraf.DrawString("= " & Format(Double.PositiveInfinity, ""), Nombre_Font_Swiss, SolidBrush2, cntTx, cntTy)

        Else

            oGraf.DrawString("= " & Format(Math.Round(Barra_Mas_Traccionada_Epsilon, 4), "0.####"), Nombre_Font_Swiss, SolidBrush2, cntTx, cntTy)

        End If

        ' Return to the plain text transform before laying out the εc label.
        oGraf.Restore(gstate)

        gstate = oGraf.Save()

        RectangleFClient = New RectangleF(New Point(0, 0), oGraf.MeasureString(EPSILON_STRING, Nombre_Font_Swiss, Integer.MaxValue, StringFormat.GenericTypographic))

        LargoTexto = RectangleFClient.Right / 1000

        cntDx = RectangleFClient.Right
        cntDy = RectangleFClient.Height / 2

        RectangleFClient = New RectangleF(New Point(cntDx, cntDy), oGraf.MeasureString("c", Nombre_Font_Swiss_Chica, Integer.MaxValue, StringFormat.GenericTypographic))

        LargoTexto = RectangleFClient.Right / 1000

        cntTx = RectangleFClient.Right
        cntTy = 0
        RectangleFClient = New RectangleF(New Point(cntTx, cntTy), oGraf.MeasureString("= " & Format(Math.Round(mfEpsilon_c, 4), "0.####"), Nombre_Font_Swiss, Integer.MaxValue, StringFormat.GenericTypographic))

        ' Here LargoTexto includes 5% extra over the measured width of the εc label.
        LargoTexto = 1.05 * RectangleFClient.Right / 1000

        ' Compressed edge: the label is anchored at the diagram base Punto_Xo, raised by one line
        ' height when the top edge is compressed, and slides toward the tip Punto_X. The bottom
        ' limit here is mfYMin itself, not 95% of it.
        If mfEpsilon_c < 0 Then

            Distancia_c_i = Punto_Xo
            If mbBordeInferiorMasComprimido = True Then
                L_i = Punto_Yo
            Else
                L_i = Punto_Yo + AltoTexto
            End If
            Punto_Ref_x = Punto_X
            Punto_Ref_y = L_i

            If Abs(mcCalcula_V.EjeNeutroAngulo + PI / 2) < 0.0001 Then

                R_size = Distancia_c_i

                Delta_cs = 0.98 * mfYMin / 1000

            Else

                R_size = 0.98 * mfXMax / 1000
                Delta_cs = L_i + Tan(mcCalcula_V.EjeNeutroAngulo) * (R_size - Distancia_c_i)

                If Delta_cs < mfYMin / 1000 Then

                    Delta_cs = mfYMin / 1000
                    R_size = (Delta_cs - L_i) / Tan(mcCalcula_V.EjeNeutroAngulo) + Distancia_c_i

                End If

            End If

            ' The room beside the edge strain bar is that bar's own length, |Largo_c|.
            Barra_Rel_Escala = Sqrt((Punto_Xo - Punto_X) ^ 2 + (Punto_Yo - Punto_Y) ^ 2)
            Largo_Normal = 0.95 * Sqrt((Distancia_c_i - R_size) ^ 2 + (L_i - Delta_cs) ^ 2)

            If Abs(mcCalcula_V.EjeNeutroAngulo + PI / 2) < 0.0001 Then

                If LargoTexto <= Barra_Rel_Escala Then

                    Epsilon_c_s_Translate.Y = fAjusteVertical - ((Punto_Ref_y - LargoTexto / Barra_Rel_Escala * (Punto_Ref_y - L_i)) * 1000)

                Else

                    If LargoTexto < Largo_Normal Then

                        Epsilon_c_s_Translate.Y = fAjusteVertical - (L_i * 1000)

                    Else

                        Epsilon_c_s_Translate.Y = fAjusteVertical - (Delta_cs - LargoTexto / Largo_Normal * (Delta_cs - L_i)) * 1000

                    End If

                End If

                Epsilon_c_s_Translate.X = Distancia_c_i * 1000

            Else

                If LargoTexto <= Barra_Rel_Escala Then

                    Epsilon_c_s_Translate.X = (Punto_Ref_x - LargoTexto / Barra_Rel_Escala * (Punto_Ref_x - Distancia_c_i)) * 1000

                Else

                    If LargoTexto < Largo_Normal Then

                        Epsilon_c_s_Translate.X = Distancia_c_i * 1000

                    Else

                        Epsilon_c_s_Translate.X = (R_size - LargoTexto) * 1000

                    End If

                End If

                'ajusta la normal

                Epsilon_c_s_Translate.Y = fAjusteVertical - (L_i + Tan(mcCalcula_V.EjeNeutroAngulo) * (Epsilon_c_s_Translate.X / 1000 - Distancia_c_i)) * 1000

            End If

        Else

            ' Edge not compressed: the label is anchored at the tip Punto_X, offset by one line
            ' height along the normal of the axis angle.
            Distancia_c_i = Punto_X - AltoTexto * Sin(mcCalcula_V.EjeNeutroAngulo)
            L_i = Punto_Y + AltoTexto * Cos(mcCalcula_V.EjeNeutroAngulo)

            If Abs(mcCalcula_V.EjeNeutroAngulo + PI / 2) < 0.0001 Then

                R_size = Distancia_c_i

                Delta_cs = 0.98 * mfYMin / 1000

            Else

                R_size = 0.98 * mfXMax / 1000
                Delta_cs = L_i + Tan(mcCalcula_V.EjeNeutroAngulo) * (R_size - Distancia_c_i)

                If Delta_cs < mfYMin / 1000 Then

                    Delta_cs = mfYMin / 1000
                    R_size = (Delta_cs - L_i) / Tan(mcCalcula_V.EjeNeutroAngulo) + Distancia_c_i

                End If

            End If

            Largo_Normal = 0.95 * Sqrt((Distancia_c_i - R_size) ^ 2 + (L_i - Delta_cs) ^ 2)

            ' Only the overflow test applies here: text that does not fit is right-aligned against
            ' R_size.
            If LargoTexto < Largo_Normal Then

                Epsilon_c_s_Translate.X = Distancia_c_i * 1000

            Else

                Epsilon_c_s_Translate.X = (R_size - LargoTexto) * 1000

            End If

            'ajusta la normal

            Epsilon_c_s_Translate.Y = fAjusteVertical - (L_i + Tan(mcCalcula_V.EjeNeutroAngulo) * (Epsilon_c_s_Translate.X / 1000 - Distancia_c_i)) * 1000

        End If

        ' Same rotated three-part drawing as εt, with subscript c and mfEpsilon_c rounded to four
        ' decimals.
        oGraf.TranslateTransform(Epsilon_c_s_Translate.X, Epsilon_c_s_Translate.Y)
        oGraf.RotateTransform(Abs(mcCalcula_V.EjeNeutroAngulo * 180 / PI))

        oGraf.DrawString(EPSILON_STRING, Nombre_Font_Swiss, SolidBrush2, 0, 0)
        oGraf.DrawString("c", Nombre_Font_Swiss_Chica, SolidBrush2, cntDx, cntDy)
        oGraf.DrawString("= " & Format(Math.Round(mfEpsilon_c, 4), "0.####"), Nombre_Font_Swiss, SolidBrush2, cntTx, cntTy)

        '--- FiMn ---

        oGraf.Restore(gstate)

        gstate = oGraf.Save()

        ' The ΦMn label is centred horizontally on x = 0 at fAjusteVertical, which is upward world
        ' y = 0, where the moment arrow starts.
        If mcCalcula_V.Mux <> 0 Then

            RectangleFClient = New RectangleF(New Point(0, 0), oGraf.MeasureString("ΦMn", Nombre_Font_Swiss, Integer.MaxValue, StringFormat.GenericTypographic))
            Epsilon_c_s_Translate.X = -RectangleFClient.Width / 2
            Epsilon_c_s_Translate.Y = fAjusteVertical

            oGraf.DrawString("ΦMn", Nombre_Font_Swiss, SolidBrush3, Epsilon_c_s_Translate.X, Epsilon_c_s_Translate.Y)

            oGraf.Restore(gstate)
            gstate = oGraf.Save()

        End If

        ' Φ value at the bottom-right corner. In the downward text space mfYMax is the bottom, so
        ' the text is backed off by 1.07 widths and 1.1 heights.
        RectangleFClient = New RectangleF(New Point(0, 0), oGraf.MeasureString(FI_STRING & "= " & Format(Math.Round(mfFi, 2), "0.#0"), Nombre_Font_Swiss, Integer.MaxValue, StringFormat.GenericTypographic))

        oGraf.DrawString(FI_STRING & "= " & Format(Math.Round(mfFi, 2), "0.#0"), Nombre_Font_Swiss, Brushes.Blue, CSng(mfXMax - 1.07 * RectangleFClient.Width), CSng(mfYMax - 1.1 * RectangleFClient.Height))

        '--- información textual del diálogo ---

        '--- eje neutro --- 

        If mf_c = 99999999.0 Then
            ' Tooltip text. The ±99999999.0 values of mf_c are printed as the infinity values, and
            ' the depth is stated from the bottom or top edge according to
            ' mbBordeInferiorMasComprimido.
            AuxStr = "c = " & Double.PositiveInfinity & " (profundidad del eje neutro medida desde el borde " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ")"
        ElseIf mf_c = -99999999.0 Then
            AuxStr = "c = " & Double.NegativeInfinity & " (profundidad del eje neutro medida desde el borde " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ")"
        Else
            AuxStr = "c = " & Format(mf_c, "0.########") & " m (profundidad del eje neutro medida desde el borde " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ")"
        End If

        '--- hormigón más comprimido---

        If mfEpsilon_c = 99999999.0 Then
            AuxStr = AuxStr & vbNewLine & EPSILON_STRING & "c = " & Double.PositiveInfinity & " (deformación específica del borde " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ", negativo es acortamiento)"
        Else
            ' A value of exactly -0.003 switches the symbol to εcu; the comparison is exact on the
            ' Double.
            AuxStr = AuxStr & vbNewLine & EPSILON_STRING & IIf(mfEpsilon_c = -0.003, "cu = ", "c = ") & Format(mfEpsilon_c, "0.########") & " (deformación específica del borde " & IIf(mbBordeInferiorMasComprimido, "inferior", "superior") & ", negativo es acortamiento)"
        End If

        '--- armaduras más traccionadas ---

        If mfEpsilon_s = 99999999.0 Then
            AuxStr = AuxStr & vbNewLine & EPSILON_STRING & "t = " & Double.PositiveInfinity & " (deformación específica de la armadura " & IIf(mbBordeInferiorMasComprimido, "superior", "inferior") & ", positivo es alargamiento)"
        Else
            ' The printed strain is Barras_Epsilon indexed by the form field
            ' mi_Barra_Mas_Traccionada_Real, whereas the drawing above used
            ' mcCalcula_V.Barra_Mas_Traccionada_Real.
            AuxStr = AuxStr & vbNewLine & EPSILON_STRING & "t = " & Format(mcCalcula_V.Barras_Epsilon(mi_Barra_Mas_Traccionada_Real), "0.########") & " (deformación específica de la armadura " & IIf(mbBordeInferiorMasComprimido, "superior", "inferior") & ", positivo es alargamiento)"
        End If

        ' The β1, a and α1 f'c lines are added only when the edge strain is exactly -0.003.
        If mfEpsilon_c = -0.003 Then

            'alfa 1 x fc

            AuxStr = AuxStr & vbNewLine & "β1 = " & Format(mf_Beta1, "0.########") & " (factor que relaciona la altura del bloque de tensiones de compresión rectangular equivalente de Whitney con la profundidad del eje neutro, Art. 10.2.7.3.)"

            AuxStr = AuxStr & vbNewLine & "a = β1 c = " & Format(Math.Round(mf_a, 6), "0.########") & " m" & " (altura del bloque de tensiones de compresión rectangular equivalente)"

            AuxStr = AuxStr & vbNewLine & "fc = " & Format(Math.Round(mf_Alfa1, 8), "0.########") & " f'c = " & Format(Math.Round(mf_Alfa1 * mf_fpc, 8), "0.########") & " MPa (tensión media de compresión del hormigón, Art. 10.2.7.1.)"

        End If

        AuxStr = AuxStr & vbNewLine & FI_STRING & " = " & Format(mfFi, "0.########") & " (factor de reducción de la resistencia, ver Art. 9.3.)"

        ' Force values are multiplied by 1000 and rounded to two decimals for display in kN.
        AuxStr = AuxStr & vbNewLine & "Cc = " & Format(Math.Round(mf_Cc * 1000, 2), "0.##") & " kN (fuerza de compresión nominal aportada por el hormigón)"
        AuxStr = AuxStr & vbNewLine & "Cs = " & Format(Math.Round(mf_Cs * 1000, 2), "0.##") & " kN (fuerza de compresión nominal aportada por las armaduras)"
        AuxStr = AuxStr & vbNewLine & "Ts = " & Format(Math.Round(mf_Ts * 1000, 2), "0.##") & " kN (fuerza de tracción nominal aportada por las armaduras)"

        AuxStr = AuxStr & vbNewLine & "Pn = Cc + Cs + Ts =" & Format(Math.Round(mcCalcula_V.Pn * 1000, 2), "0.##") & " kN (resistencia axil nominal de la sección)"
        AuxStr = AuxStr & vbNewLine & "Mn = " & Format(Math.Round(mcCalcula_V.Mn * 1000, 2), "0.##") & " kNm (resistencia a momento nominal de la sección)"

        ' The maximum-axial lines appear only when mbTratarComoColumna is set.
        If mbTratarComoColumna Then
            AuxStr = AuxStr & vbNewLine & "Pn max = " & Format(Math.Round(mcCalcula_V.Pn_max * 1000, 2), "0.##") & " kN (máxima resistencia axil nominal a compresión de la sección)"
            AuxStr = AuxStr & vbNewLine & FI_STRING & "Pn max = " & Format(Math.Round(mcCalcula_V.CoeficienteFi * mcCalcula_V.Pn_max * 1000, 2), "0.##") & " kN (máxima resistencia axil de diseño a compresión de la sección)"
        End If

        ' Design values are the nominal values multiplied by CoeficienteFi.
        AuxStr = AuxStr & vbNewLine & FI_STRING & "Pn = " & Format(Math.Round(mcCalcula_V.CoeficienteFi * mcCalcula_V.Pn * 1000, 2), "0.##") & " kN (resistencia axil nominal de la sección)"
        AuxStr = AuxStr & vbNewLine & FI_STRING & "Mn = " & Format(Math.Round(mcCalcula_V.CoeficienteFi * mcCalcula_V.Mn * 1000, 2), "0.##") & " kN (resistencia a momento nominal de la sección)"

        ' Release the Graphics, fonts, brushes and pens created here. The bitmap stays with the
        ' PictureBox, and the next call disposes it when it replaces the image.
        oGraf.Dispose()
        Nombre_Font_Chico.Dispose()
        Nombre_Font_Swiss.Dispose()
        Nombre_Font_Swiss_Chica.Dispose()
        SolidBrush2.Dispose()
        SolidBrush3.Dispose()
        CA1_pen_Eje.Dispose()
        CA1_pen_DiagramaBloqueRectangular.Dispose()
        CA1_pen_DiagramaDeformaciones.Dispose()
        CA1_pen_LadosSeccion.Dispose()
        CA1_pen_SeccionBruta.Dispose()
        CA1_pen_Perimetro_D1.Dispose()
        CA1_pen_Perimetro_Ds.Dispose()

        ' The assembled text becomes the picture's tooltip, and the picture is made visible.
        Me.ToolTip1.SetToolTip(Me.picDeformaciones_V, AuxStr)

        Me.picDeformaciones_V.Visible = True

    End Sub

End Class
