' Works out how the flexural reinforcement of the current section is laid out after its inputs
' change, and sets the world-to-pixel transform used for drawing. ArmaduraCambios_F reads the
' required steel areas from the text boxes and the commercial bar tables (areas and diameters). It
' writes bar counts, bars per layer, layer counts, spacings, the stirrup and mandrel diameters,
' the maximum spacing and message texts into form fields for other code to read. Rectangular, I,
' circular and perimetral sections each follow their own branch. SetScale maps a world rectangle
' onto a Graphics surface of a given pixel size.
Option Compare Text

Imports System.Math

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Declaraciones Seccion Armaduras Flexion Eje Simple"

#End Region

#Region "Funciones Seccion Armaduras Flexion Eje Simple"

    ''' <summary>
    ''' Returns True when the chosen diameters fit the section. When a check fails it shows a
    ''' critical message, makes the panel and picture visible again and returns False. The message
    ''' says the previous values will be restored, but this function does not restore them, and any
    ''' field it has already written, such as a raised stirrup diameter, keeps its new value.
    ''' </summary>
    Private Function ArmaduraCambios_F() As Boolean

        ' lDiametro1 receives the minimum tie or spiral diameter for columns and replaces the
        ' stirrup diameter when it is larger.
        Dim lDiametro1 As Double 'Para zuncho, columnas
        Dim lDiametro2 As Double 'Para zuncho, columnas

        ' The panel and picture stay hidden while the layout is recomputed. Every failure path
        ' shows them again before returning False, while the success path leaves them hidden.
        pnlArmaduraSeccion_F.Visible = False
        picArmaduras_F.Visible = False

        ' Both texts are reset so that a note from an earlier run does not survive. Where no
        ' branch sets an article, msArticuloF stays ".".
        msMensajeArmadurasF = ""
        msArticuloF = "."

        ' 0 is rectangular, 1 is I-shaped, 2 is circular, 3 is "L" (no work is done, so it returns
        ' True and every layout field keeps its previous value) and 4 is perimetral.
        Select Case miTipoSeccion_F
            Case Is = 0 'Rectangular
                ' The mandrel diameter depends on the stirrup diameter and the
                ' mbComputarMandrilDoblado flag. It is subtracted from the usable width in the
                ' bars-per-layer formula below.
                mfDiametroMandrilDoblado = DiametroMandrilDobladoEstribos(mfDiametroEstriboF, mbComputarMandrilDoblado)
                If chkLosaEstructural_F.Checked Then
                    ' For a slab, the spacing is the bar area divided by the required area, scaled
                    ' by 100 and truncated to two decimals. For example, a ratio of 0.23456 gives
                    ' 23.456, which floors to 23 and becomes 0.23. A zero required area makes the
                    ' Double division infinite, so the spacing is later cut to the maximum.
                    mfSeparacionArmaduraInferior = Math.Floor(mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) / (Val(txtAs.Text) / CON_M2_A_CM2) * 100) / 100 ' Separación entre barras para armadura inferior

                    mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))

                    ' The clear gap is the centre spacing minus mfDeltaAletas times the bar
                    ' diameter. It must not fall below the minimum clear spacing for bars in one
                    ' layer.
                    If (mfSeparacionArmaduraInferior - (mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))) < mfSeparacionMinimaArmaduraInferior Then
                        MsgBox("La separación resultante entre barras es menor que la mínima (Art. 7.6.1.)." & vbCrLf & "Se volverá a los valores anteriores.", MsgBoxStyle.Critical, "Atención")
                        pnlArmaduraSeccion_F.Visible = True
                        picArmaduras_F.Visible = True
                        Return False
                    Else
                        ' The maximum spacing is a function of thickness mf_H and bar diameter,
                        ' with one rule for one-way slabs and another for two-way slabs. The
                        ' article text records which rule applied, for use in the message.
                        If chkLosaUnidireccional.Checked Then
                            mfSeparacionMaxima = mcCalcula_F.SeparacionMaximaFlexionLosasTabiques(mf_H, mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                            msArticuloF = "(Art. 7.6.5.)"
                        Else
                            mfSeparacionMaxima = mcCalcula_F.SeparacionMaximaFlexionLosasBidireccionales(mf_H, mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                            msArticuloF = "(Art. 13.3.2. y Art. 7.6.5.)."
                        End If
                        ' The spacing is capped at the maximum, and the note tells the user that
                        ' the cap was used.
                        If mfSeparacionArmaduraInferior > mfSeparacionMaxima Then
                            mfSeparacionArmaduraInferior = mfSeparacionMaxima
                            msMensajeArmadurasF = "Se tuvo en cuenta la separación máxima entre barras " & msArticuloF
                        End If
                    End If
                Else
                    ' The bar count is the ceiling of the required area over one bar's area, with
                    ' a minimum of two. For example, 4.5 / 2.01 = 2.24 gives 3 bars.
                    miCantidadBarrasInferiores = Ceiling(((Val(txtAs.Text) / CON_M2_A_CM2) / mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores))) 'Calcula la cantidad de barras necesarias para armadura inferior
                    If miCantidadBarrasInferiores < 2 Then
                        miCantidadBarrasInferiores = 2
                    End If

                    mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                    ' The usable width is Bw minus two covers, two stirrup diameters and the
                    ' mandrel. Each bar takes mfDeltaAletas·d plus the minimum gap. Adding one
                    ' extra gap to the numerator lets n bars share n−1 gaps. For example, Bw 20,
                    ' cover 2, stirrup 0.6 and no mandrel leave 14.8. With d 1.6, factor 1 and gap
                    ' 2.5, (14.8+2.5)/(1.6+2.5) = 4.22, so 4 bars fit per layer.
                    miCantidadMaximaCapaInferior = Floor(((mf_Bw - (2 * mfRecubrimientoF) - (2 * mfDiametroEstriboF) - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraInferior) / ((mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) + mfSeparacionMinimaArmaduraInferior)))

                    ' A layer that cannot hold at least two bars means the section is rejected.
                    If miCantidadMaximaCapaInferior < 2 Then
                        MsgBox("La sección no es compatible con la combinación de diámetros y recubrimiento elegidos." & vbCrLf & "Se volverá a los valores anteriores.", MsgBoxStyle.Critical, "Atención")
                        pnlArmaduraSeccion_F.Visible = True
                        picArmaduras_F.Visible = True
                        Return False
                    Else
                        ' The layer count is rounded up, so 7 bars at 4 per layer need 2 layers.
                        miCantidadCapasInferior = Ceiling(miCantidadBarrasInferiores / miCantidadMaximaCapaInferior)

                        'Separación maxima por momento
                        mfSeparacionMaxima = mcCalcula_F.SeparacionMaximaFlexionFisuracion(mfDiametroEstriboF, mfRecubrimientoF)
                        ' For beams, the maximum spacing comes from the cracking rule, which
                        ' depends on the stirrup diameter and the cover. In this branch it is only
                        ' stored and is not compared with a spacing.
                        msArticuloF = "(Art. 10.6.4.)."
                    End If
                End If

                ' Top bars are laid out only when A's is positive. Otherwise the top counts keep
                ' their previous values.
                If Val(txtAPrimaS.Text) > 0 Then
                    miCantidadBarrasSuperiores = Ceiling(((Val(txtAPrimaS.Text) / CON_M2_A_CM2) / mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores))) 'Calcula la cantidad de barras necesarias para armadura superior
                    If miCantidadBarrasSuperiores < 2 Then
                        miCantidadBarrasSuperiores = 2
                    End If

                    mfSeparacionMinimaArmaduraSuperior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores))
                    miCantidadMaximaCapaSuperior = Floor(((mf_Bw - (2 * mfRecubrimientoF) - (2 * mfDiametroEstriboF) - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraSuperior) / ((mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores)) + mfSeparacionMinimaArmaduraSuperior)))

                    If miCantidadMaximaCapaSuperior < 2 Then
                        MsgBox("La sección no es compatible con la combinación de diámetros y recubrimiento elegidos." & vbCrLf & "Se volverá a los valores anteriores.", MsgBoxStyle.Critical, "Atención")
                        pnlArmaduraSeccion_F.Visible = True
                        picArmaduras_F.Visible = True
                        Return False
                    Else
                        miCantidadCapasSuperior = Ceiling(miCantidadBarrasSuperiores / miCantidadMaximaCapaSuperior)
                    End If
                End If
            Case Is = 1 'Tipo I
                mfDiametroMandrilDoblado = DiametroMandrilDobladoEstribos(mfDiametroEstriboF, mbComputarMandrilDoblado)
                'Separación maxima por momento
                mfSeparacionMaxima = mcCalcula_F.SeparacionMaximaFlexionFisuracion(mfDiametroEstriboF, mfRecubrimientoF)
                msArticuloF = "(Art. 10.6.4.)."
                miCantidadBarrasInferiores = Ceiling(((Val(txtAs.Text) / CON_M2_A_CM2) / mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores))) 'Calcula la cantidad de barras necesarias para armadura inferior
                If miCantidadBarrasInferiores < 2 Then
                    miCantidadBarrasInferiores = 2
                End If

                mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                miCantidadMaximaCapaInferior = Floor(((mf_Bw - (2 * mfRecubrimientoF) - (2 * mfDiametroEstriboF) - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraInferior) / ((mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) + mfSeparacionMinimaArmaduraInferior)))

                If miCantidadMaximaCapaInferior < 2 Then
                    MsgBox("La sección no es compatible con la combinación de diámetros y recubrimiento elegidos." & vbCrLf & "Se volverá a los valores anteriores.", MsgBoxStyle.Critical, "Atención")
                    pnlArmaduraSeccion_F.Visible = True
                    picArmaduras_F.Visible = True
                    Return False
                Else
                    miCantidadCapasInferior = Ceiling(miCantidadBarrasInferiores / miCantidadMaximaCapaInferior)

                    mfSeparacionMaxima = mcCalcula_F.SeparacionMaximaFlexionFisuracion(mfDiametroEstriboF, mfRecubrimientoF)
                End If

                If Val(txtAPrimaS.Text) > 0 Then
                    miCantidadBarrasSuperiores = Ceiling(((Val(txtAPrimaS.Text) / CON_M2_A_CM2) / mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores))) 'Calcula la cantidad de barras necesarias para armadura superior
                    If miCantidadBarrasSuperiores < 2 Then
                        miCantidadBarrasSuperiores = 2
                    End If

                    mfSeparacionMinimaArmaduraSuperior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores))
                    miCantidadMaximaCapaSuperior = Floor(((mf_Bw - (2 * mfRecubrimientoF) - (2 * mfDiametroEstriboF) - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraSuperior) / ((mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores)) + mfSeparacionMinimaArmaduraSuperior)))

                    If miCantidadMaximaCapaSuperior < 2 Then
                        MsgBox("La sección no es compatible con la combinación de diámetros y recubrimiento elegidos." & vbCrLf & "Se volverá a los valores anteriores.", MsgBoxStyle.Critical, "Atención")
                        pnlArmaduraSeccion_F.Visible = True
                        picArmaduras_F.Visible = True
                        Return False
                    Else
                        miCantidadCapasSuperior = Ceiling(miCantidadBarrasSuperiores / miCantidadMaximaCapaSuperior)
                    End If
                End If
            Case 2 'Circular
                ' A circular section treated as a column rejects any diameter index below 4 in the
                ' commercial table.
                If mbTratarComoColumna AndAlso miDiametroBarrasInferiores < 4 Then ' Barra mínima para columnas circulares Art. 10.9.1
                    MsgBox("El diámetro elegido no cumple el Art. 10.8." & vbCrLf & "Se volverá a los valores anteriores.", MsgBoxStyle.Critical, "Atención")
                    pnlArmaduraSeccion_F.Visible = True
                    picArmaduras_F.Visible = True
                    Return False
                Else
                    If mbTratarComoColumna = False Then
                        ' The mandrel is computed up front only when the section is not a column.
                        ' For a column it is recomputed only when the stirrup diameter is raised;
                        ' otherwise it keeps its earlier value.
                        mfDiametroMandrilDoblado = DiametroMandrilDobladoEstribos(mfDiametroEstriboF, mbComputarMandrilDoblado)
                    End If
                    miCantidadBarrasInferiores = Ceiling(((Val(txtAs.Text) / CON_M2_A_CM2) / mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores))) 'Calcula la cantidad de barras necesarias para armadura inferior
                    If miCantidadBarrasInferiores < 2 Then
                        miCantidadBarrasInferiores = 2
                    End If

                    ' For a column, the minimum gap follows the compression rule, and the stirrup
                    ' is raised to the closed-tie minimum for this bar before the width check uses
                    ' it.
                    If mbTratarComoColumna Then 'Si es tratado como columna, comprueba que se cumpla el Art. 10.9.3.1
                        mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaCompresion(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                        lDiametro1 = mcCalcula_F.Columnas_EstribosCerrados_Diametro(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                        If lDiametro1 > mfDiametroEstriboF Then
                            mfDiametroEstriboF = lDiametro1
                            mfDiametroMandrilDoblado = DiametroMandrilDobladoEstribos(mfDiametroEstriboF, mbComputarMandrilDoblado)
                        End If
                    Else
                        mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                    End If
                    ' The same width-based formula as the rectangular case is applied to mf_Bw
                    ' here.
                    miCantidadMaximaCapaInferior = Floor(((mf_Bw - (2 * mfRecubrimientoF) - (2 * mfDiametroEstriboF) - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraInferior) / ((mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) + mfSeparacionMinimaArmaduraInferior)))
                    If miCantidadMaximaCapaInferior < 2 Then
                        MsgBox("La sección no es compatible con la combinación de diámetros y recubrimiento elegidos." & vbCrLf & "Se volverá a los valores anteriores.", MsgBoxStyle.Critical, "Atención")
                        pnlArmaduraSeccion_F.Visible = True
                        picArmaduras_F.Visible = True
                        Return False
                    Else
                        miCantidadCapasInferior = Ceiling(miCantidadBarrasInferiores / miCantidadMaximaCapaInferior)
                    End If

                    ' The top arrangement is copied from the bottom, so both faces share one count
                    ' and layering.
                    miCantidadBarrasSuperiores = miCantidadBarrasInferiores
                    miCantidadMaximaCapaSuperior = miCantidadMaximaCapaInferior
                    miCantidadCapasSuperior = miCantidadCapasInferior

                    ' A column must fit all its bars in one layer, so two or more layers cause a
                    ' rejection.
                    If mbTratarComoColumna AndAlso miCantidadCapasInferior > 1 Then
                        MsgBox("El diámetro elegido no permite configurar una sola capa en las caras, se volverá al diámetro anterior", MsgBoxStyle.Critical, "Atención")
                        pnlArmaduraSeccion_F.Visible = True
                        picArmaduras_F.Visible = True
                        Return False
                    Else

                        ' A column takes its maximum spacing from a fixed value. msArticuloF is
                        ' not set on this path and stays ".".
                        If mbTratarComoColumna Then
                            'Separación maxima (Art. 10.9.3.3.)
                            mfSeparacionMaxima = mf_Barra_Sep_Max_Columnas
                        Else
                            'Separación maxima por momento
                            mfSeparacionMaxima = mcCalcula_F.SeparacionMaximaFlexionFisuracion(mfDiametroEstriboF, mfRecubrimientoF)
                            msArticuloF = "(Art. 10.6.4.)."
                        End If
                    End If
                End If
            Case Is = 3 '"L" 
            Case Is = 4 'Perimetral
                ' The perimetral minimum-diameter check applies whether or not mbTratarComoColumna
                ' is set.
                If miDiametroBarrasInferiores < 4 Then 'Barra mínima para columnas perimetrales
                    MsgBox("El diámetro elegido no cumple el Art. 10.8." & vbCrLf & "Se volverá a los valores anteriores.", MsgBoxStyle.Critical, "Atención")
                    pnlArmaduraSeccion_F.Visible = True
                    picArmaduras_F.Visible = True
                    Return False
                Else

                    miCantidadBarrasInferiores = Ceiling(((Val(txtAs.Text) / CON_M2_A_CM2) / mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores))) 'Calcula la cantidad de barras necesarias para armadura inferior
                    ' An odd count is rounded up to the next even one, so 7 gives (3+1)·2 = 8.
                    If (miCantidadBarrasInferiores \ 2) * 2 <> miCantidadBarrasInferiores Then
                        miCantidadBarrasInferiores = (miCantidadBarrasInferiores \ 2 + 1) * 2
                    End If
                    ' The count is then raised to the minimum bar count for circular columns.
                    If miCantidadBarrasInferiores < mi_Columnas_Circulares_Barras_Minimas Then
                        miCantidadBarrasInferiores = mi_Columnas_Circulares_Barras_Minimas
                    End If

                    mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaCompresion(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))

                    ' The tie diameter comes from the closed-tie rule or from the spiral rule on
                    ' mf_H and mf_D1s. Only lDiametro1 is read afterwards. The mandrel is not
                    ' recomputed here.
                    If mbEstribosCerrados Then
                        lDiametro1 = mcCalcula_F.Columnas_EstribosCerrados_Diametro(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                    Else
                        mcCalcula_F.Columnas_Zunchos(mf_H, mf_D1s, lDiametro1, lDiametro2)
                    End If

                    If lDiametro1 > mfDiametroEstriboF Then
                        mfDiametroEstriboF = lDiametro1
                    End If

                    ' The bars that fit around the ring equal π·(H − d′ − k·d/2) divided by (k·d +
                    ' minimum gap), rounded down, where H and d′ are read directly from the text
                    ' boxes. For example, with H 40, d′ 5, k 1, d 2 and gap 4, π·34 = 106.81, and
                    ' 106.81 / 6 = 17.8 gives 17.
                    miCantidadMaximaCapaInferior = Floor((PI * ((Val(txtH_F.Text) - Val(txtDPrima_F.Text)) - ((mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) / 2))) / ((mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) + mfSeparacionMinimaArmaduraInferior))
                    ' Unlike the other branches, this rejects when the required count exceeds what
                    ' fits, rather than when fewer than two fit.
                    If miCantidadBarrasInferiores > miCantidadMaximaCapaInferior Then
                        MsgBox("La sección no es compatible con la combinación de diámetros y recubrimiento elegidos." & vbCrLf & "Se volverá a los valores anteriores.", MsgBoxStyle.Critical, "Atención")
                        pnlArmaduraSeccion_F.Visible = True
                        picArmaduras_F.Visible = True
                        Return False
                    Else
                        'Separación máxima (Art. 10.9.3.3)
                        mfSeparacionMaxima = mf_Barra_Sep_Max_Columnas
                        ' The centre spacing along the ring is rounded to three decimals. For
                        ' example, 106.81 / 8 = 13.351.
                        mfSeparacionArmaduraInferior = Math.Round(PI * ((Val(txtH_F.Text) - Val(txtDPrima_F.Text)) - ((mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) / 2)) / miCantidadBarrasInferiores, 3)
                        ' When the spacing exceeds the column maximum, the count is recomputed
                        ' from the ring length over that maximum and rounded up to even. The
                        ' spacing is then recomputed and a note is set.
                        If mfSeparacionArmaduraInferior > mfSeparacionMaxima Then
                            miCantidadBarrasInferiores = Ceiling((PI * ((Val(txtH_F.Text) - Val(txtDPrima_F.Text)) - ((mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) / 2))) / mfSeparacionMaxima)
                            If (miCantidadBarrasInferiores \ 2) * 2 <> miCantidadBarrasInferiores Then
                                miCantidadBarrasInferiores = (miCantidadBarrasInferiores \ 2 + 1) * 2
                            End If
                            mfSeparacionArmaduraInferior = Math.Round(PI * ((Val(txtH_F.Text) - Val(txtDPrima_F.Text)) - ((mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) / 2)) / miCantidadBarrasInferiores, 3)
                            msMensajeArmadurasF = "Se aplicó la separación máxima entre barras"
                        End If
                    End If

                End If
        End Select

        Return True

    End Function

    ''' <summary>
    ''' The window's pixel size is mapped onto the world rectangle: sx = width / (right − left) and
    ''' sy = height / (bottom − top). The translation is prepended, so world points are shifted
    ''' before scaling. For example, a width of 200 with left 0 and right 50 gives sx = 4, so world
    ''' x = 10 lands at pixel 40. The world extents must differ, because equal values divide by
    ''' zero.
    ''' </summary>
    Private Sub SetScale(ByVal gr As Graphics, ByVal gr_width As Integer, ByVal gr_height As Integer, ByVal left_x As Single, ByVal right_x As Single, ByVal top_y As Single, ByVal bottom_y As Single)
        'Set the scale so that the window's upper left corner is at world
        'coordinates (left_x, top_y) and
        'the window's lower right corner is at world coordinates (right_x, bottom_y).

        ' Reset the scale transformation.
        gr.ResetTransform()

        Dim lClip As RectangleF = gr.ClipBounds

        'Compute the scale factor.
        Dim sx As Single = CSng(gr_width) / (right_x - left_x)
        ' When bottom_y is less than top_y, sy is negative. The y axis then flips, so world y
        ' increases upward on screen.
        Dim sy As Single = CSng(gr_height) / (bottom_y - top_y)

        ' Scale to show the desired area.
        gr.ScaleTransform(sx, sy)

        ' Translate so X >= left_x is at the left hand edge of the window.
        ' And Y >= top_y is at the top.
        gr.TranslateTransform(-left_x, -top_y)
    End Sub

#End Region

End Class
