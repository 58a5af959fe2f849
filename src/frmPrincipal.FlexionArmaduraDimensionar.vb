' Picks a commercial bar diameter, a bar count and a number of layers for the bottom and top
' longitudinal reinforcement of a flexural section. It works from the required areas in txtAs and
' txtAPrimaS, the web width mf_Bw, the cover and the stirrup size. ArmaduraDimensionar_F branches
' on miTipoSeccion_F: types 0 and 1 get either a slab spacing search or a beam diameter scan, plus
' an optional top-bar scan; type 2 sizes one face and copies it to the other; types 3 and 4 change
' nothing. Results are left in form-level fields, and failures are shown with MsgBox and reported
' through the Boolean result.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Flexión Simple Recta"

    ''' <summary>
    ''' Returns True when a layout was found for the current section type. Some failures clear
    ''' lbValido and let the later checks still run and show their own messages. Others hide the
    ''' reinforcement and return False at once.
    ''' </summary>
    Private Function ArmaduraDimensionar_F() As Boolean
        Dim lbValido As Boolean = True
        ' Both texts are reset on each call so nothing from a previous run is shown. msArticuloF
        ' stays "." unless a branch below names a spacing rule.
        msMensajeArmadurasF = ""
        msArticuloF = "."
        ' Set before the section-type branch, so it is stored for every type, including 3 and 4,
        ' which do nothing else here.
        mfSeparacionMinimaBarrasDistintaCapa = mcCalcula_F.SeparacionLibreMinimaFlexionDistintaCapa
        Select Case miTipoSeccion_F
            Case 0, 1 ' Rectangular y T
                ' The combo text is converted implicitly to a number, so it must parse as one.
                mfRecubrimientoF = cboRecubrimientoF.Text
                ' The stirrup value is divided by 1000 before it enters the width formulas with
                ' mf_Bw and the cover.
                mfDiametroEstriboF = CDbl(cboEstriboDiametro_F.Text) / 1000
                ' The mandrel depends on the stirrup diameter, so it must follow the line above.
                ' It is subtracted from the usable width in every per-layer count below.
                mfDiametroMandrilDoblado = DiametroMandrilDobladoEstribos(mfDiametroEstriboF, mbComputarMandrilDoblado)

                ' Only type 0 with the structural-slab box ticked takes the slab path. Type 1, or
                ' type 0 without the box, goes to the beam scan in the Else.
                If miTipoSeccion_F = 0 AndAlso chkLosaEstructural_F.Checked Then
                    ' Es una viga o una losa unidireccional o bidireccional donde no hay estribos.
                    ' ¿Qué armadura disponer? Empiezo por ver si se puede disponer con armadura principal solamente:
                    miDiametroBarrasInferiores = 1
                    ' Scans diameter indices 1 to 9 upward and stops at the first whose spacing
                    ' reaches half the slab maximum, so the smallest diameter that is not packed
                    ' too densely is kept.
                    While miDiametroBarrasInferiores <= 9
                        If chkLosaUnidireccional.Checked Then
                            ' The maximum spacing is recomputed on each pass because it depends on
                            ' the thickness mf_H and on the current diameter.
                            mfSeparacionMaxima = mcCalcula_F.SeparacionMaximaFlexionLosasTabiques(mf_H, mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                            msArticuloF = "(Art. 7.6.5.)"
                        Else
                            mfSeparacionMaxima = mcCalcula_F.SeparacionMaximaFlexionLosasBidireccionales(mf_H, mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                            msArticuloF = "(Art. 13.3.2. y Art. 7.6.5.)."
                        End If

                        ' Spacing is one bar's area over the required area, rounded down to two
                        ' decimals: a ratio of 0.1567 becomes 0.15. Rounding down keeps the
                        ' provided area at or above the required one. If txtAs reads 0, the
                        ' division gives positive infinity, which passes the test below on the
                        ' first diameter.
                        mfSeparacionArmaduraInferior = Math.Floor(mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) / (Val(txtAs.Text) / CON_M2_A_CM2) * 100) / 100
                        ' Exiting here leaves the diameter index, mfSeparacionMaxima and the
                        ' spacing all describing the same diameter.
                        If mfSeparacionArmaduraInferior >= mfSeparacionMaxima / 2 Then
                            Exit While
                        End If
                        miDiametroBarrasInferiores += 1
                    End While

                    ' When no diameter passes, the loop ends with the index at 10. Clamping to 9
                    ' keeps the array lookups below in range, and the spacing still holds the
                    ' value computed for index 9.
                    If miDiametroBarrasInferiores > 9 Then
                        miDiametroBarrasInferiores = 9
                    End If

                    ' The minimum clear spacing is taken after the clamp, so it matches the
                    ' diameter actually kept.
                    mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))

                    ' The centre spacing minus mfDeltaAletas times the diameter is the gap left
                    ' between bars. If that gap is below the minimum, the function returns before
                    ' any top-bar sizing or visibility update.
                    If mfSeparacionArmaduraInferior - mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores) < mfSeparacionMinimaArmaduraInferior Then
                        OcultarArmaduras_F(True)
                        MsgBox("No se cumple la separación libre mínima entre barras (Art. 7.6.1.) para el máximo diámetro disponible." & vbNewLine & "Se deberá redimensionar la sección.", MsgBoxStyle.Critical, "Atención")
                        Return False
                    Else
                        ' A slab is laid out as one layer. A per-layer maximum of 100 keeps the
                        ' layer count from limiting it.
                        miCantidadCapasInferior = 1
                        miCantidadMaximaCapaInferior = 100
                    End If
                Else
                    ' In the beam path the maximum spacing depends only on the stirrup and the
                    ' cover, so it is computed once, before the diameter scan.
                    mfSeparacionMaxima = mcCalcula_F.SeparacionMaximaFlexionFisuracion(mfDiametroEstriboF, mfRecubrimientoF)
                    msArticuloF = "(Art. 10.6.4.)."

                    ' The trackers start at large sentinels, so the first diameter that fits and
                    ' meets the spacing limit is always accepted. liDiametroElegido = -1 means
                    ' none did.
                    Dim lfAreaMinima As Double = 99999999
                    Dim liCapasMinimas As Integer = 99999999
                    Dim liDiametroElegido As Integer = -1
                    Dim lfSeparacionCalculada As Double

                    ' The scan starts at index 2, so index 1, which the slab path can use, is
                    ' never tried for beams.
                    miDiametroBarrasInferiores = 2
                    While miDiametroBarrasInferiores <= 9
                        ' R o U/Z
                        miCantidadBarrasInferiores = Math.Ceiling(Val(txtAs.Text) / CON_M2_A_CM2 / mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores))
                        ' The bar count is the required area over one bar's area, rounded up, with
                        ' a floor of two bars: 5.2 over 2.01 gives 2.59, so 3 bars.
                        If miCantidadBarrasInferiores < 2 Then miCantidadBarrasInferiores = 2

                        mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                        ' n bars need n times mfDeltaAletas·d plus n−1 clear gaps within W = mf_Bw
                        ' − 2·cover − 2·stirrup − mandrel, so n ≤ (W + smin)/(mfDeltaAletas·d +
                        ' smin), rounded down. With W = 0.13, a bar term of 0.016 and smin =
                        ' 0.025: 0.155/0.041 = 3.78, so 3 per layer.
                        miCantidadMaximaCapaInferior = Math.Floor((mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraInferior) / (mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores) + mfSeparacionMinimaArmaduraInferior))

                        ' A diameter that cannot fit two bars side by side is skipped.
                        If miCantidadMaximaCapaInferior >= 2 Then
                            miCantidadCapasInferior = Math.Ceiling(miCantidadBarrasInferiores / miCantidadMaximaCapaInferior)

                            ' The first layer holds all bars if they fit, otherwise a full layer.
                            ' With 7 bars and 3 per layer, that gives 3 layers and 3 bars in the
                            ' first.
                            miCantidadBarrasPrimeraCapa = IIf(miCantidadBarrasInferiores <= miCantidadMaximaCapaInferior, miCantidadBarrasInferiores, miCantidadMaximaCapaInferior)
                            If miCantidadBarrasPrimeraCapa > 1 Then
                                ' This is the spacing of the first-layer bars when spread over the
                                ' whole usable width, and it is tested against the maximum below.
                                ' A single bar has no spacing and counts as 0.
                                lfSeparacionCalculada = (mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado - mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) / (miCantidadBarrasPrimeraCapa - 1)
                            Else
                                lfSeparacionCalculada = 0
                            End If

                            ' A diameter replaces the current pick when it needs fewer layers or
                            ' gives less total steel area, and only if its spread spacing is
                            ' within mfSeparacionMaxima. Either condition is enough, so a later
                            ' diameter with more layers but less area can still win.
                            If miCantidadCapasInferior < liCapasMinimas OrElse mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) * miCantidadBarrasInferiores < lfAreaMinima Then
                                If lfSeparacionCalculada <= mfSeparacionMaxima Then
                                    liCapasMinimas = miCantidadCapasInferior
                                    liDiametroElegido = miDiametroBarrasInferiores
                                    lfAreaMinima = mf_Barras_Comerciales_Areas(liDiametroElegido) * miCantidadBarrasInferiores
                                End If
                            End If
                        End If
                        miDiametroBarrasInferiores += 1
                    End While

                    ' The function continues after this message, so the top-bar search still runs
                    ' and may add its own.
                    If liDiametroElegido = -1 Then
                        MsgBox("No se pueden disponer al menos dos barras en una misma capa, debe redimensionar la sección.", MsgBoxStyle.Critical, "Atención")
                        lbValido = False
                    Else
                        ' On every pass the loop overwrote the shared fields, so the count,
                        ' minimum spacing, bars per layer and layers are recomputed here for the
                        ' chosen diameter.
                        miDiametroBarrasInferiores = liDiametroElegido

                        mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                        miCantidadBarrasInferiores = Math.Ceiling(Val(txtAs.Text) / CON_M2_A_CM2 / mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores))
                        If miCantidadBarrasInferiores < 2 Then miCantidadBarrasInferiores = 2
                        miCantidadMaximaCapaInferior = Math.Floor((mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraInferior) / (mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores) + mfSeparacionMinimaArmaduraInferior))
                        miCantidadCapasInferior = Math.Ceiling(miCantidadBarrasInferiores / miCantidadMaximaCapaInferior)
                        ' More than three bottom layers is reported, but the computed layout stays
                        ' in the fields.
                        If miCantidadCapasInferior > 3 Then
                            MsgBox("No se pueden disponer más de 3 capas de armaduras en la parte inferior, se aconseja redimensionar la sección.", MsgBoxStyle.Critical, "Atención")
                            lbValido = False
                        End If
                    End If
                End If

                ' Top bars are sized only when txtAPrimaS is positive. The same width formula,
                ' stirrup and mandrel apply on both the slab and the beam paths.
                If Val(txtAPrimaS.Text) > 0 Then
                    ' Si hay armadura comprimida, me fijo el diámetro óptimo para las barras inferiores y superiores.
                    Dim lfAreaMinima As Double = 99999999
                    Dim liCapasMinimas As Integer = 99999999
                    Dim liDiametroElegido As Integer = -1
                    ' This is the same scan as for beam bottom bars, over indices 2 to 9, but with
                    ' no maximum-spacing test.
                    miDiametroBarrasSuperiores = 2
                    While miDiametroBarrasSuperiores <= 9
                        miCantidadBarrasSuperiores = Math.Ceiling(Val(txtAPrimaS.Text) / CON_M2_A_CM2 / mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores))
                        If miCantidadBarrasSuperiores < 2 Then miCantidadBarrasSuperiores = 2
                        mfSeparacionMinimaArmaduraSuperior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores))
                        miCantidadMaximaCapaSuperior = Math.Floor((mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraSuperior) / (mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores) + mfSeparacionMinimaArmaduraSuperior))
                        ' At least two top bars must fit per layer for a diameter to be
                        ' considered.
                        If miCantidadMaximaCapaSuperior >= 2 Then
                            miCantidadCapasSuperior = Math.Ceiling(miCantidadBarrasSuperiores / miCantidadMaximaCapaSuperior)
                            If miCantidadCapasSuperior < liCapasMinimas OrElse mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores) * miCantidadBarrasSuperiores < lfAreaMinima Then
                                liCapasMinimas = miCantidadCapasSuperior
                                liDiametroElegido = miDiametroBarrasSuperiores
                                lfAreaMinima = mf_Barras_Comerciales_Areas(liDiametroElegido) * miCantidadBarrasSuperiores
                            End If
                        End If
                        miDiametroBarrasSuperiores += 1
                    End While

                    ' Failure here only clears lbValido, so the visibility updates below still
                    ' run.
                    If liDiametroElegido = -1 Then
                        MsgBox("No se pueden disponer al menos dos barras en una misma capa, debe redimensionar la sección.", MsgBoxStyle.Critical, "Atención")
                        lbValido = False
                    Else
                        ' Recomputed for the chosen diameter, since the loop overwrote the shared
                        ' top-bar fields on every pass.
                        miDiametroBarrasSuperiores = liDiametroElegido

                        mfSeparacionMinimaArmaduraSuperior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores))
                        miCantidadBarrasSuperiores = Math.Ceiling(Val(txtAPrimaS.Text) / CON_M2_A_CM2 / mf_Barras_Comerciales_Areas(miDiametroBarrasSuperiores))
                        If miCantidadBarrasSuperiores < 2 Then miCantidadBarrasSuperiores = 2
                        miCantidadMaximaCapaSuperior = Math.Floor((mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraSuperior) / (mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasSuperiores) + mfSeparacionMinimaArmaduraSuperior))
                        miCantidadCapasSuperior = Math.Ceiling(miCantidadBarrasSuperiores / miCantidadMaximaCapaSuperior)
                        If miCantidadCapasSuperior > 3 Then
                            MsgBox("No se pueden disponer más de 3 capas de armaduras en la parte superior, se aconseja redimensionar la sección.", MsgBoxStyle.Critical, "Atención")
                            lbValido = False
                        End If
                    End If
                Else
                    ' Zero top layers records that no compression reinforcement is laid out.
                    miCantidadCapasSuperior = 0
                End If

                ' Si la armadura calculada es cero, los ComboBox de armadura superior no aparecen.
                lblSuperior.Visible = Val(txtAPrimaS.Text) > 0
                ' Visibility follows the same positive-area test that decided whether top bars
                ' were sized.
                cboDiamSuperiorF.Visible = Val(txtAPrimaS.Text) > 0

                ' Si es una losa maciza, el CheckBox chkLosaUnidireccional aparece, y el de diámetro de estribos
                ' queda oculto.
                lblEstriboDiametro_F.Visible = Not chkLosaEstructural_F.Checked
                ' These toggles run whether or not the searches above succeeded.
                cboEstriboDiametro_F.Visible = Not chkLosaEstructural_F.Checked
                chkLosaUnidireccional.Visible = chkLosaEstructural_F.Checked
            ' Sizes one face, then copies the result to the other face at the end of the case.
            Case 2  ' U o Z.
                mfRecubrimientoF = cboRecubrimientoF.Text
                ' In column mode the stirrup comes from each candidate bar diameter rather than
                ' from the combo, so the usable width changes with every candidate.
                If mbTratarComoColumna = True Then
                    ' Se ejecuta para el cálculo de un elemento sometido a flexión compuesta oblicua como de
                    ' compresión simple uniforme.
                    mfSeparacionMaxima = mf_Barra_Sep_Max_Columnas

                    Dim lfAreaMinima As Double = 99999999
                    Dim liCapasMinimas As Integer = 99999999
                    Dim liDiametroElegido As Integer = -1

                    ' Column mode scans from index 4 and uses the compression minimum clear
                    ' spacing instead of the flexural one.
                    miDiametroBarrasInferiores = 4
                    While miDiametroBarrasInferiores <= 9
                        miCantidadBarrasInferiores = Math.Ceiling(Val(txtAs.Text) / CON_M2_A_CM2 / mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores))
                        If miCantidadBarrasInferiores < 2 Then miCantidadBarrasInferiores = 2
                        mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaCompresion(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                        ' The stirrup and mandrel are recomputed before the per-layer count
                        ' because both reduce the usable width for this diameter.
                        mfDiametroEstriboF = mcCalcula_F.Columnas_EstribosCerrados_Diametro(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                        mfDiametroMandrilDoblado = DiametroMandrilDobladoEstribos(mfDiametroEstriboF, mbComputarMandrilDoblado)
                        miCantidadMaximaCapaInferior = Math.Floor((mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraInferior) / (mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores) + mfSeparacionMinimaArmaduraInferior))
                        If miCantidadMaximaCapaInferior >= 2 Then
                            miCantidadCapasInferior = Math.Ceiling(miCantidadBarrasInferiores / miCantidadMaximaCapaInferior)
                            ' The pick keeps fewer layers or less total area, and here no spacing
                            ' limit applies.
                            If miCantidadCapasInferior < liCapasMinimas OrElse mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) * miCantidadBarrasInferiores < lfAreaMinima Then
                                liCapasMinimas = miCantidadCapasInferior
                                liDiametroElegido = miDiametroBarrasInferiores
                                lfAreaMinima = mf_Barras_Comerciales_Areas(liDiametroElegido) * miCantidadBarrasInferiores
                            End If
                        End If
                        miDiametroBarrasInferiores += 1
                    End While

                    If liDiametroElegido = -1 Then
                        MsgBox("No se pueden disponer al menos dos barras en una misma capa, debe redimensionar la sección.", MsgBoxStyle.Critical, "Atención")
                        lbValido = False
                    Else
                        ' The stirrup and mandrel are recomputed as well, since the loop left them
                        ' at the values for the last diameter tried.
                        miDiametroBarrasInferiores = liDiametroElegido
                        mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaCompresion(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                        miCantidadBarrasInferiores = Math.Ceiling(Val(txtAs.Text) / CON_M2_A_CM2 / mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores))
                        If miCantidadBarrasInferiores < 2 Then miCantidadBarrasInferiores = 2
                        mfDiametroEstriboF = mcCalcula_F.Columnas_EstribosCerrados_Diametro(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                        mfDiametroMandrilDoblado = DiametroMandrilDobladoEstribos(mfDiametroEstriboF, mbComputarMandrilDoblado)
                        miCantidadMaximaCapaInferior = Math.Floor((mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraInferior) / (mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores) + mfSeparacionMinimaArmaduraInferior))
                        miCantidadCapasInferior = Math.Ceiling(miCantidadBarrasInferiores / miCantidadMaximaCapaInferior)
                        ' Column mode allows only one layer per face. More than one hides the
                        ' reinforcement and returns False at once, skipping the copy to the top
                        ' face.
                        If miCantidadCapasInferior > 1 Then
                            OcultarArmaduras_F(True)
                            MsgBox("No hay ningún diámetro de barra que permita configurar una sola capa en las caras, debe cambiar las dimensiones o intentar el dimensionado en la solapa de Flexión Compuesta Oblicua.", MsgBoxStyle.Critical, "Atención")
                            Return False
                        End If
                    End If
                Else
                    ' Outside column mode, type 2 repeats the beam steps of types 0 and 1: stirrup
                    ' from the combo, the cracking maximum computed once, a scan from index 2, and
                    ' the three-layer limit.
                    mfDiametroEstriboF = CDbl(cboEstriboDiametro_F.Text) / 1000
                    mfDiametroMandrilDoblado = DiametroMandrilDobladoEstribos(mfDiametroEstriboF, mbComputarMandrilDoblado)
                    mfSeparacionMaxima = mcCalcula_F.SeparacionMaximaFlexionFisuracion(mfDiametroEstriboF, mfRecubrimientoF)
                    msArticuloF = "(Art. 10.6.4.)."

                    Dim lfAreaMinima As Double = 99999999
                    Dim liCapasMinimas As Integer = 99999999
                    Dim liDiametroElegido As Integer = -1
                    Dim lfSeparacionCalculada As Double

                    miDiametroBarrasInferiores = 2
                    While miDiametroBarrasInferiores <= 9
                        ' R o U/Z
                        miCantidadBarrasInferiores = Math.Ceiling(Val(txtAs.Text) / CON_M2_A_CM2 / mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores))
                        If miCantidadBarrasInferiores < 2 Then miCantidadBarrasInferiores = 2
                        mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                        miCantidadMaximaCapaInferior = Math.Floor((mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraInferior) / (mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores) + mfSeparacionMinimaArmaduraInferior))

                        If miCantidadMaximaCapaInferior >= 2 Then
                            miCantidadCapasInferior = Math.Ceiling(miCantidadBarrasInferiores / miCantidadMaximaCapaInferior)

                            miCantidadBarrasPrimeraCapa = IIf(miCantidadBarrasInferiores <= miCantidadMaximaCapaInferior, miCantidadBarrasInferiores, miCantidadMaximaCapaInferior)
                            If miCantidadBarrasPrimeraCapa > 1 Then
                                lfSeparacionCalculada = (mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado - mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores)) / (miCantidadBarrasPrimeraCapa - 1)
                            Else
                                lfSeparacionCalculada = 0
                            End If

                            If miCantidadCapasInferior < liCapasMinimas OrElse mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores) * miCantidadBarrasInferiores < lfAreaMinima Then
                                If lfSeparacionCalculada <= mfSeparacionMaxima Then
                                    liCapasMinimas = miCantidadCapasInferior
                                    liDiametroElegido = miDiametroBarrasInferiores
                                    lfAreaMinima = mf_Barras_Comerciales_Areas(liDiametroElegido) * miCantidadBarrasInferiores
                                End If
                            End If
                        End If
                        miDiametroBarrasInferiores += 1
                    End While

                    ' The function continues here too, and the copy to the top face below still
                    ' runs.
                    If liDiametroElegido = -1 Then
                        MsgBox("No se pueden disponer al menos dos barras en una misma capa, debe redimensionar la sección.", MsgBoxStyle.Critical, "Atención")
                        lbValido = False
                    Else
                        miDiametroBarrasInferiores = liDiametroElegido

                        mfSeparacionMinimaArmaduraInferior = mcCalcula_F.SeparacionLibreMinimaFlexionMismaCapa(mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores))
                        miCantidadBarrasInferiores = Math.Ceiling(Val(txtAs.Text) / CON_M2_A_CM2 / mf_Barras_Comerciales_Areas(miDiametroBarrasInferiores))
                        If miCantidadBarrasInferiores < 2 Then miCantidadBarrasInferiores = 2
                        miCantidadMaximaCapaInferior = Math.Floor((mf_Bw - 2 * mfRecubrimientoF - 2 * mfDiametroEstriboF - mfDiametroMandrilDoblado + mfSeparacionMinimaArmaduraInferior) / (mfDeltaAletas * mf_Barras_Comerciales_Diametros(miDiametroBarrasInferiores) + mfSeparacionMinimaArmaduraInferior))
                        miCantidadCapasInferior = Math.Ceiling(miCantidadBarrasInferiores / miCantidadMaximaCapaInferior)
                        If miCantidadCapasInferior > 3 Then
                            MsgBox("No se pueden disponer más de 3 capas de armaduras, se aconseja redimensionar la sección.", MsgBoxStyle.Critical, "Atención")
                            lbValido = False
                        End If
                    End If
                End If

                ' Both faces get the same layout, so each top field takes the value of its bottom
                ' counterpart.
                miDiametroBarrasSuperiores = miDiametroBarrasInferiores
                miCantidadBarrasSuperiores = miCantidadBarrasInferiores
                miCantidadMaximaCapaSuperior = miCantidadMaximaCapaInferior
                miCantidadCapasSuperior = miCantidadCapasInferior
                mfSeparacionArmaduraSuperior = mfSeparacionArmaduraInferior
            ' Types 3 and 4 leave every field as it was and return True. Any other type value does
            ' the same, since there is no Case Else.
            Case 3  ' L invertida o L girada.
                ' La armadura longitudinal es la misma en ambas caras. Ya se hizo el cálculo en el
                ' Código de Flexión Compuesta Oblicua.
            Case 4  ' T invertida.
                ' La armadura longitudinal es la misma en ambas caras. Ya se hizo el cálculo en el
                ' Código de Flexión Compuesta Oblicua.
        End Select
        ' Returns False if any check above cleared lbValido. The early Return False paths never
        ' reach here.
        Return lbValido
    End Function

#End Region
End Class
