' Builds the buckling justification report for a column in three rich-text boxes: one for the
' governing loads and one for each bending axis, x and y. It only reads results already held in
' mcCalcula_P and the form's flags that mark whether the critical load about x or y was exceeded,
' so those values must be computed before Pandeo_Justificacion_P is called. Forces and moments are
' stored in MN and MNm and multiplied by 1000 for display in kN and kNm. Text is appended through
' SelectionFont, SelectionColor and SelectionCharOffset, so each format must be set before the
' text it styles and reset afterwards. The x-axis report can jump straight to the y-axis report,
' and the y-axis report returns early in several places.
Option Explicit On

Imports System
Imports System.Math
Imports System.Windows.Forms

Imports VB = Microsoft.VisualBasic

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Código del usuario"

    ' Constantes del proyecto
    '--------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------

    ' Variables del proyecto
    '--------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------

    ' Funciones locales del proyecto
    '--------------------------------------------------------------------------------------------
    ' Muestra los valores del Pandeo
    Private Sub Pandeo_Justificacion_P()

        ' Each box is cleared and rebuilt on every call. Setting SelectionFont and SelectionColor
        ' before assigning SelectedText styles only the text inserted next, which is how the blue
        ' bold title is kept apart from the black body text.
        rtfPandeoCargas.Clear()
        rtfPandeoCargas.SelectionFont = New Drawing.Font("TimesNewRoman", 9, FontStyle.Bold)
        rtfPandeoCargas.SelectionColor = Color.Blue
        rtfPandeoCargas.SelectedText = "Valores de dimensionamiento" & vbCrLf
        rtfPandeoCargas.SelectionFont = New Drawing.Font("TimesNewRoman", 9)
        rtfPandeoCargas.SelectionColor = Color.Black
        ' The indent applies to the paragraphs written after it, so the state, Pu and moments sit
        ' 20 pixels in from the title.
        rtfPandeoCargas.SelectionIndent = 20
        ' The state name is taken from gsEstado_P at the index miEstadoMasDesfavorable_P.
        rtfPandeoCargas.SelectedText = vbCrLf & "Estado: " & gsEstado_P(miEstadoMasDesfavorable_P) & vbCrLf
        ' Pu is held in MN and shown in kN. For example, 0.85 becomes 850 kN after the factor of
        ' 1000 and rounding to two decimals.
        rtfPandeoCargas.SelectedText = "Pu = " & VB.Format(Round(mcCalcula_P.Pu * 1000, 2), "### ### ##0.##") & " kN" & vbCrLf
        ' The design moments are listed only when neither axis has exceeded its critical load. If
        ' either axis has, this box shows only the state and Pu.
        If mbHayCargaCriticaXSuperada = False AndAlso mbHayCargaCriticaYSuperada = False Then
            rtfPandeoCargas.SelectedText = "Mux = " & VB.Format(Round(mcCalcula_P.Mux * 1000, 2), "### ### ##0.##") & " kNm" & vbCrLf
            rtfPandeoCargas.SelectedText = "Muy = " & VB.Format(Round(mcCalcula_P.Muy * 1000, 2), "### ### ##0.##") & " kNm"
        End If

        ' The x and y boxes are cleared before the Pu test, so when Pu is zero or negative they
        ' stay empty and show no earlier result.
        rtfPandeoX.Clear()
        rtfPandeoY.Clear()
        If mcCalcula_P.Pu > 0 Then
            ' Notes which column end governs. The top governs when the design moments about both
            ' axes equal the absolute top moments. Otherwise the bottom governs when both equal
            ' the absolute bottom moments. If the top and bottom magnitudes are equal, the top
            ' note wins because it is tested first. If neither pair matches, no note is written.
            ' No note is written when only the y critical load is exceeded.
            If (mbHayCargaCriticaYSuperada = False OrElse mbHayCargaCriticaXSuperada = True) AndAlso mcCalcula_P.Mux = Abs(mcCalcula_P.MuxTop) AndAlso mcCalcula_P.Muy = Abs(mcCalcula_P.MuyTop) Then
                rtfPandeoCargas.SelectedText = vbCrLf
                ' The indent is reset so the red note starts at the left margin. Nothing more is
                ' written to this box after the note, so the red colour is left as it is.
                rtfPandeoCargas.SelectionIndent = 0
                rtfPandeoCargas.SelectionColor = Color.Red
                rtfPandeoCargas.SelectedText = vbCrLf & "Los momentos de primer orden de la cabeza de la columna son los dimensionantes."
            ElseIf (mbHayCargaCriticaYSuperada = False OrElse mbHayCargaCriticaXSuperada = True) AndAlso mcCalcula_P.Mux = Abs(mcCalcula_P.MuxBottom) AndAlso mcCalcula_P.Muy = Abs(mcCalcula_P.MuyBottom) Then
                rtfPandeoCargas.SelectedText = vbCrLf
                rtfPandeoCargas.SelectionIndent = 0
                rtfPandeoCargas.SelectionColor = Color.Red
                rtfPandeoCargas.SelectedText = vbCrLf & "Los momentos de primer orden del pie de la columna son los dimensionantes."
            End If

            rtfPandeoX.SelectionFont = New Drawing.Font("TimesNewRoman", 9, FontStyle.Bold)
            rtfPandeoX.SelectionColor = Color.Blue
            rtfPandeoX.SelectedText = "Pandeo alrededor del eje x" & vbCrLf
            rtfPandeoX.SelectionFont = New Drawing.Font("TimesNewRoman", 9)
            rtfPandeoX.SelectionColor = Color.Black

            ' The x-axis detail is written unless the y critical load is exceeded while the x one
            ' is not. In that case only the title appears in this box.
            If mbHayCargaCriticaYSuperada = False OrElse mbHayCargaCriticaXSuperada = True Then
                ' When VerificarPandeoX is false, the x-axis report stops at this message and
                ' control falls through to the y-axis title.
                If mcCalcula_P.VerificarPandeoX = False Then
                    rtfPandeoX.SelectedText = vbCrLf & "No se considera el pandeo alrededor de este eje, se dimensionará con el momento de primer orden."
                Else
                    ' Shows the radius of gyration, the effective length factor and the
                    ' unsupported length, rounded to 4, 3 and 3 decimals.
                    rtfPandeoX.SelectedText = "r=" & VB.Format(Round(mcCalcula_P.RadioGiroX, 4), "0.####") & " m  k=" & VB.Format(Round(mcCalcula_P.Kxns, 3), "0.###")
                    rtfPandeoX.SelectedText = "  lu=" & VB.Format(Round(mcCalcula_P.Lux, 3), "0.###") & " m"
                    ' The end moments M1 and M2 are shown only when the x critical load is not
                    ' exceeded. SelectionCharOffset -2 lowers the index to a subscript, and the
                    ' offset must go back to 0 before the next text or that text stays lowered.
                    If mbHayCargaCriticaXSuperada = False Then
                        rtfPandeoX.SelectedText = vbCrLf & "M"
                        rtfPandeoX.SelectionCharOffset = -2
                        rtfPandeoX.SelectedText = "1"
                        rtfPandeoX.SelectionCharOffset = 0
                        ' The end with the smaller absolute moment is printed as M1 and the larger
                        ' as M2. Ties go to the Else branch, which makes the top M2. M1 gets a
                        ' minus sign when the two ends have opposite signs. Example: MuxTop = 0.02
                        ' and MuxBottom = -0.05 MNm print M1 = -20 kNm and M2 = 50 kNm.
                        If Abs(mcCalcula_P.MuxTop) < Abs(mcCalcula_P.MuxBottom) Then
                            ' A zero moment is written as a plain 0. Math.Sign of 0 differs from
                            ' the sign of any nonzero moment, so the general line would print a
                            ' minus in front of zero.
                            If Abs(mcCalcula_P.MuxTop) = 0 Then
                                rtfPandeoX.SelectedText = "=0" & " kNm" & "   M"
                            Else
                                rtfPandeoX.SelectedText = "=" & IIf(Math.Sign(mcCalcula_P.MuxTop) <> Math.Sign(mcCalcula_P.MuxBottom), "-", "") & VB.Format(Round(Abs(mcCalcula_P.MuxTop) * 1000, 2), "0.##") & " kNm" & "   M"
                            End If
                            rtfPandeoX.SelectionCharOffset = -2
                            rtfPandeoX.SelectedText = "2"
                            rtfPandeoX.SelectionCharOffset = 0
                            rtfPandeoX.SelectedText = "=" & VB.Format(Round(Abs(mcCalcula_P.MuxBottom) * 1000, 2), "0.##") & " kNm"
                        Else
                            If Abs(mcCalcula_P.MuxBottom) = 0 Then
                                rtfPandeoX.SelectedText = "=0" & " kNm" & "   M"
                            Else
                                rtfPandeoX.SelectedText = "=" & IIf(Math.Sign(mcCalcula_P.MuxTop) <> Math.Sign(mcCalcula_P.MuxBottom), "-", "") & VB.Format(Round(Abs(mcCalcula_P.MuxBottom) * 1000, 2), "0.##") & " kNm" & "   M"
                            End If
                            rtfPandeoX.SelectionCharOffset = -2
                            rtfPandeoX.SelectedText = "2"
                            rtfPandeoX.SelectionCharOffset = 0
                            rtfPandeoX.SelectedText = "=" & VB.Format(Round(Abs(mcCalcula_P.MuxTop) * 1000, 2), "0.##") & " kNm"
                        End If
                    End If
                    ' In this branch the slenderness k lu / r is always printed. The comparison
                    ' with the limit follows only when the x critical load is not exceeded.
                    rtfPandeoX.SelectedText = vbCrLf & "k lu / r = " & VB.Format(Round(mcCalcula_P.LambdaX, 2), "0.##")
                    If mbHayCargaCriticaXSuperada = False Then
                        ' The comparison symbol uses the limit as computed, before the cap of 40
                        ' that the short-column test below applies.
                        rtfPandeoX.SelectedText = IIf(mcCalcula_P.LambdaX <= mcCalcula_P.LambdaLimiteX, " <= ", " > ")
                        ' The limit expression is built piece by piece so that the indices 1 and 2
                        ' of M can be lowered as subscripts.
                        rtfPandeoX.SelectedText = "34-12.M"
                        rtfPandeoX.SelectionCharOffset = -2
                        rtfPandeoX.SelectedText = "1"
                        rtfPandeoX.SelectionCharOffset = 0
                        rtfPandeoX.SelectedText = "/M"
                        rtfPandeoX.SelectionCharOffset = -2
                        rtfPandeoX.SelectedText = "2"
                        rtfPandeoX.SelectionCharOffset = 0
                        rtfPandeoX.SelectedText = " = " & VB.Format(Round(mcCalcula_P.LambdaLimiteX, 2), "0.##")
                        ' A limit above 40 is reported as capped. The cap itself takes effect in
                        ' the test that follows.
                        If mcCalcula_P.LambdaLimiteX > 40 Then
                            rtfPandeoX.SelectedText = " (se adopta 40)"
                        End If
                    End If
                    ' Short-column case: the slenderness is at or below the limit capped at 40, so
                    ' Mcx is given as M2 and control jumps to the y-axis report. Example: a limit
                    ' of 46 is capped to 40, so LambdaX = 38 ends here, while LambdaX = 42 goes on
                    ' to the magnification details.
                    If mcCalcula_P.LambdaX <= IIf(mcCalcula_P.LambdaLimiteX > 40, 40, mcCalcula_P.LambdaLimiteX) Then
                        rtfPandeoX.SelectedText = vbCrLf & vbCrLf & "Art. 10.12.2. se dimensiona con M"
                        rtfPandeoX.SelectionCharOffset = -2
                        rtfPandeoX.SelectedText = "2"
                        rtfPandeoX.SelectionCharOffset = 0
                        rtfPandeoX.SelectedText = "=" & VB.Format(Round(mcCalcula_P.Mcx * 1000, 2), "0.##") & " kNm"
                        GoTo Pandeo_Y_P
                    End If
                    ' The minimum moment and the Cm factor are shown only for a slender column
                    ' whose x critical load is not exceeded.
                    If mbHayCargaCriticaXSuperada = False Then
                        rtfPandeoX.SelectedText = vbCrLf & "M"
                        rtfPandeoX.SelectionCharOffset = -2
                        rtfPandeoX.SelectedText = "2,min"
                        rtfPandeoX.SelectionCharOffset = 0
                        ' For a rectangular section, the x-axis minimum moment is labelled with
                        ' Dy; other sections use the single dimension D. The printed value comes
                        ' from Mminx in both cases.
                        If miTipoSeccion_P = CON_P_RECTANGULAR Then
                            rtfPandeoX.SelectedText = "= Pu (0.015 + 0.03 Dy) = " & VB.Format(Round(mcCalcula_P.Mminx * 1000, 2), "0.##") & " kNm"
                        Else
                            rtfPandeoX.SelectedText = "= Pu (0.015 + 0.03 D) = " & VB.Format(Round(mcCalcula_P.Mminx * 1000, 2), "0.##") & " kNm"
                        End If
                        ' The symbol compares Mminx with the larger absolute end moment, which
                        ' tells the reader whether the minimum moment exceeds M2.
                        If mcCalcula_P.Mminx > Max(Abs(mcCalcula_P.MuxTop), Abs(mcCalcula_P.MuxBottom)) Then
                            rtfPandeoX.SelectedText = " > "
                        Else
                            rtfPandeoX.SelectedText = " <= "
                        End If
                        rtfPandeoX.SelectedText = "M"
                        rtfPandeoX.SelectionCharOffset = -2
                        rtfPandeoX.SelectedText = "2"
                        rtfPandeoX.SelectionCharOffset = 0
                        rtfPandeoX.SelectedText = ""
                        ' A CmxInput of -99 marks that no Cm was entered, so the formula and the
                        ' computed Cmx are shown. Any other value is echoed as entered.
                        If mcCalcula_P.CmxInput = -99 Then
                            rtfPandeoX.SelectedText = vbCrLf & "Cm = 0.60 + 0.40 M"
                            rtfPandeoX.SelectionCharOffset = -2
                            rtfPandeoX.SelectedText = "1"
                            rtfPandeoX.SelectionCharOffset = 0
                            rtfPandeoX.SelectedText = "/M"
                            rtfPandeoX.SelectionCharOffset = -2
                            rtfPandeoX.SelectedText = "2"
                            rtfPandeoX.SelectionCharOffset = 0
                            rtfPandeoX.SelectedText = " = " & VB.Format(Round(mcCalcula_P.Cmx, 2), "0.##")
                            ' The floor note is tested on the value rounded to two decimals, so
                            ' the printed number and the note agree. For example, 0.396 prints 0.4
                            ' with no note, while 0.394 prints 0.39 with the note.
                            If Round(mcCalcula_P.Cmx, 2) < 0.4 Then
                                rtfPandeoX.SelectedText = " (se adopta 0.40)"
                            End If
                        Else
                            rtfPandeoX.SelectedText = vbCrLf & "Cm = " & VB.Format(Round(mcCalcula_P.CmxInput, 2), "0.##")
                        End If
                    End If
                    ' The stiffness inputs are printed for both stiffness options.
                    ' SelectionCharOffset +2 raises the unit exponents as superscripts. The offset
                    ' left at 2 after the Ig unit is reset at the start of each branch below.
                    rtfPandeoX.SelectedText = vbCrLf & "Ec=" & VB.Format(Round(mcCalcula_P.Ec, 0), "### ### ###") & " MN/m"
                    rtfPandeoX.SelectionCharOffset = 2
                    rtfPandeoX.SelectedText = "2"
                    rtfPandeoX.SelectionCharOffset = 0
                    rtfPandeoX.SelectedText = "  Ig=" & VB.Format(Round(mcCalcula_P.Ix, 7), "0.#######") & " m"
                    rtfPandeoX.SelectionCharOffset = 2
                    rtfPandeoX.SelectedText = "4"
                    ' When this radio button is checked, the expression with reinforcement is
                    ' shown, including Es and the bar inertia about x from mf_Barras_IX for the
                    ' layout miArmaduraElegida_P. Otherwise the 0.4 Ec Ig expression is shown. In
                    ' both cases the EI unit exponent is left raised until it is reset just below.
                    If radColumnas_Rigidez_10_11.Checked Then
                        rtfPandeoX.SelectionCharOffset = 0
                        rtfPandeoX.SelectedText = vbCrLf & "Es=" & VB.Format(Round(mcCalcula_P.Es, 0), "### ### ###") & " MN/m"
                        rtfPandeoX.SelectionCharOffset = 2
                        rtfPandeoX.SelectedText = "2"
                        rtfPandeoX.SelectionCharOffset = 0
                        rtfPandeoX.SelectedText = "   Ise=" & VB.Format(Round(mf_Barras_IX(miArmaduraElegida_P), 8), "0.########") & " m"
                        rtfPandeoX.SelectionCharOffset = 2
                        rtfPandeoX.SelectedText = "4"
                        rtfPandeoX.SelectionCharOffset = 0
                        rtfPandeoX.SelectedText = "   βd = " & VB.Format(Round(mcCalcula_P.BetaD, 3), "0.###")
                        rtfPandeoX.SelectedText = vbCrLf & "EI = (0.2 Ec Ig + Es Ise) / (1 + βd) = " & VB.Format(Round(mcCalcula_P.EIx, 3), "0.###") & " MNm"
                        rtfPandeoX.SelectionCharOffset = +2
                        rtfPandeoX.SelectedText = "2"
                    Else
                        rtfPandeoX.SelectionCharOffset = 0
                        rtfPandeoX.SelectedText = "   βd = " & VB.Format(Round(mcCalcula_P.BetaD, 3), "0.###")
                        rtfPandeoX.SelectedText = vbCrLf & "EI = 0.4 Ec Ig / (1 + βd) = " & VB.Format(Round(mcCalcula_P.EIx, 3), "0.###") & " MNm"
                        rtfPandeoX.SelectionCharOffset = +2
                        rtfPandeoX.SelectedText = "2"
                    End If
                    rtfPandeoX.SelectionCharOffset = 0
                    ' The critical load formula is built with superscript squares. Pcx is
                    ' converted from MN to kN and rounded to whole units.
                    rtfPandeoX.SelectedText = vbCrLf & "Pc = Π"
                    rtfPandeoX.SelectionCharOffset = 2
                    rtfPandeoX.SelectedText = "2"
                    rtfPandeoX.SelectionCharOffset = 0
                    rtfPandeoX.SelectedText = " EI / (k lu)"
                    rtfPandeoX.SelectionCharOffset = 2
                    rtfPandeoX.SelectedText = "2"
                    rtfPandeoX.SelectionCharOffset = 0
                    rtfPandeoX.SelectedText = " = " & VB.Format(Round(mcCalcula_P.Pcx * 1000, 0), "### ### ###") & " KN"
                    ' δns is reported only when the x critical load is not exceeded. The note that
                    ' 1 is adopted appears when the value, rounded to three decimals, is below 1.
                    If mbHayCargaCriticaXSuperada = False Then
                        rtfPandeoX.SelectedText = vbCrLf & "δns = Cm / ( 1 - Pu / (0.75 Pc)) = " & VB.Format(Round(mcCalcula_P.Delta_nsx, 3), "0.###")
                        If Round(mcCalcula_P.Delta_nsx, 3) < 1 Then
                            rtfPandeoX.SelectedText = " (se adopta 1)"
                        End If
                        rtfPandeoX.SelectedText = vbCrLf & "Mc = δns "
                        ' The Mc line names M2 when the larger absolute end moment is at least
                        ' Mminx, and M2,min otherwise, matching the comparison printed on the
                        ' minimum-moment line.
                        If Max(Abs(mcCalcula_P.MuxTop), Abs(mcCalcula_P.MuxBottom)) >= mcCalcula_P.Mminx Then
                            rtfPandeoX.SelectedText = "M"
                            rtfPandeoX.SelectionCharOffset = -2
                            rtfPandeoX.SelectedText = "2"
                            rtfPandeoX.SelectionCharOffset = 0
                        Else
                            rtfPandeoX.SelectedText = "M"
                            rtfPandeoX.SelectionCharOffset = -2
                            rtfPandeoX.SelectedText = "2,min"
                            rtfPandeoX.SelectionCharOffset = 0
                        End If
                        ' Mcx is shown in kNm, rounded to two decimals.
                        rtfPandeoX.SelectedText = "= " & VB.Format(Round(mcCalcula_P.Mcx * 1000, 2), "### ###.##") & " kNm"
                        ' A magnifier above 1.4 adds a red warning to resize the section. The
                        ' colour is then set back to black.
                        If mcCalcula_P.Delta_nsx > 1.4 Then
                            rtfPandeoX.SelectionColor = Color.Red
                            rtfPandeoX.SelectedText = vbCrLf & "δns > 1.4, se aconseja redimensionar la sección."
                            rtfPandeoX.SelectionColor = Color.Black
                        End If
                    Else
                        ' When the x critical load is exceeded, no magnifier is given. This note
                        ' records that 0.75 Pc does not exceed Pu, which would make the
                        ' denominator of the printed δns formula zero or less.
                        rtfPandeoX.SelectedText = "      (0.75 Pc <= Pu) "
                    End If
                End If
            End If
' Target of the x-axis GoTo. The y-axis title is written whenever Pu is positive.
Pandeo_Y_P:
            rtfPandeoY.SelectionFont = New Drawing.Font("TimesNewRoman", 9, FontStyle.Bold)
            rtfPandeoY.SelectionColor = Color.Blue
            rtfPandeoY.SelectedText = "Pandeo alrededor del eje Y" & vbCrLf
            rtfPandeoY.SelectionFont = New Drawing.Font("TimesNewRoman", 9)
            rtfPandeoY.SelectionColor = Color.Black

            ' Mirrors the x-axis test: the y detail is skipped only when the x critical load is
            ' exceeded while the y one is not.
            If mbHayCargaCriticaXSuperada = False OrElse mbHayCargaCriticaYSuperada = True Then
                ' Unlike the x branch, this returns at once, because the y report is the last
                ' output of the method.
                If mcCalcula_P.VerificarPandeoY = False Then
                    rtfPandeoY.SelectedText = vbCrLf & "No se considera el pandeo alrededor de este eje, se dimensionará con el momento de primer orden."
                    Exit Sub
                Else
                    rtfPandeoY.SelectedText = "r=" & VB.Format(Round(mcCalcula_P.RadioGiroY, 4), "0.####") & " m  k=" & VB.Format(Round(mcCalcula_P.Kyns, 3), "0.###")
                    rtfPandeoY.SelectedText = "  lu=" & VB.Format(Round(mcCalcula_P.Luy, 3), "0.###") & " m"
                End If
                ' The same M1/M2 rule as for x applies: the smaller absolute end moment is M1,
                ' with a minus sign when the ends have opposite signs. A zero moment prints as a
                ' plain 0, and ties make the top moment M2.
                If mbHayCargaCriticaYSuperada = False Then
                    rtfPandeoY.SelectedText = vbCrLf & "M"
                    rtfPandeoY.SelectionCharOffset = -2
                    rtfPandeoY.SelectedText = "1"
                    rtfPandeoY.SelectionCharOffset = 0
                    If Abs(mcCalcula_P.MuyTop) < Abs(mcCalcula_P.MuyBottom) Then
                        If Abs(mcCalcula_P.MuyTop) = 0 Then
                            rtfPandeoY.SelectedText = "=0" & " kNm" & "   M"
                        Else
                            rtfPandeoY.SelectedText = "=" & IIf(Math.Sign(mcCalcula_P.MuyTop) <> Math.Sign(mcCalcula_P.MuyBottom), "-", "") & VB.Format(Round(Abs(mcCalcula_P.MuyTop) * 1000, 2), "0.##") & " kNm" & "   M"
                        End If
                        rtfPandeoY.SelectionCharOffset = -2
                        rtfPandeoY.SelectedText = "2"
                        rtfPandeoY.SelectionCharOffset = 0
                        rtfPandeoY.SelectedText = "=" & VB.Format(Round(Abs(mcCalcula_P.MuyBottom) * 1000, 2), "0.##") & " kNm"
                    Else
                        If Abs(mcCalcula_P.MuyBottom) = 0 Then
                            rtfPandeoY.SelectedText = "=0" & " kNm" & "   M"
                        Else
                            rtfPandeoY.SelectedText = "=" & IIf(Math.Sign(mcCalcula_P.MuyTop) <> Math.Sign(mcCalcula_P.MuyBottom), "-", "") & VB.Format(Round(Abs(mcCalcula_P.MuyBottom) * 1000, 2), "0.##") & " kNm" & "   M"
                        End If

                        rtfPandeoY.SelectionCharOffset = -2
                        rtfPandeoY.SelectedText = "2"
                        rtfPandeoY.SelectionCharOffset = 0
                        rtfPandeoY.SelectedText = "=" & VB.Format(Round(Abs(mcCalcula_P.MuyTop) * 1000, 2), "0.##") & " kNm"
                    End If
                End If
                ' The y slenderness is printed, and then compared with the limit only when the y
                ' critical load is not exceeded. The symbol uses the uncapped limit.
                rtfPandeoY.SelectedText = vbCrLf & "k lu / r = " & VB.Format(Round(mcCalcula_P.LambdaY, 2), "0.##")
                If mbHayCargaCriticaYSuperada = False Then
                    rtfPandeoY.SelectedText = IIf(mcCalcula_P.LambdaY <= mcCalcula_P.LambdaLimiteY, " <= ", " > ")
                    rtfPandeoY.SelectedText = "34-12.M"
                    rtfPandeoY.SelectionCharOffset = -2
                    rtfPandeoY.SelectedText = "1"
                    rtfPandeoY.SelectionCharOffset = 0
                    rtfPandeoY.SelectedText = "/M"
                    rtfPandeoY.SelectionCharOffset = -2
                    rtfPandeoY.SelectedText = "2"
                    rtfPandeoY.SelectionCharOffset = 0
                    rtfPandeoY.SelectedText = " = " & VB.Format(Round(mcCalcula_P.LambdaLimiteY, 2), "0.##")
                    If mcCalcula_P.LambdaLimiteY > 40 Then
                        rtfPandeoY.SelectedText = " (se adopta 40)"
                    End If
                End If
                ' Short-column case about y: the slenderness is within the limit capped at 40, so
                ' Mcy is given as M2 and the method returns.
                If mcCalcula_P.LambdaY <= IIf(mcCalcula_P.LambdaLimiteY > 40, 40, mcCalcula_P.LambdaLimiteY) Then
                    rtfPandeoY.SelectedText = vbCrLf & vbCrLf & "Art. 10.12.2. se dimensiona con M"
                    rtfPandeoY.SelectionCharOffset = -2
                    rtfPandeoY.SelectedText = "2"
                    rtfPandeoY.SelectionCharOffset = 0
                    rtfPandeoY.SelectedText = "=" & VB.Format(Round(mcCalcula_P.Mcy * 1000, 2), "0.##") & " kNm"
                    Exit Sub
                Else
                    If mbHayCargaCriticaYSuperada = False Then
                        rtfPandeoY.SelectedText = vbCrLf & "M"
                        rtfPandeoY.SelectionCharOffset = -2
                        rtfPandeoY.SelectedText = "2,min"
                        rtfPandeoY.SelectionCharOffset = 0
                        ' For rectangular sections, the y-axis minimum moment is labelled with Dx;
                        ' other sections use D.
                        If miTipoSeccion_P = CON_P_RECTANGULAR Then
                            rtfPandeoY.SelectedText = "= Pu (0.015 + 0.03 Dx) = " & VB.Format(Round(mcCalcula_P.Mminy * 1000, 2), "0.##") & " kNm"
                        Else
                            rtfPandeoY.SelectedText = "= Pu (0.015 + 0.03 D) = " & VB.Format(Round(mcCalcula_P.Mminy * 1000, 2), "0.##") & " kNm"
                        End If
                        If mcCalcula_P.Mminy > Max(Abs(mcCalcula_P.MuyTop), Abs(mcCalcula_P.MuyBottom)) Then
                            rtfPandeoY.SelectedText = " > "
                        Else
                            rtfPandeoY.SelectedText = " <= "
                        End If
                        rtfPandeoY.SelectedText = "M"
                        rtfPandeoY.SelectionCharOffset = -2
                        rtfPandeoY.SelectedText = "2"
                        rtfPandeoY.SelectionCharOffset = 0
                        rtfPandeoY.SelectedText = ""
                        ' A CmyInput of -99 means Cm is computed and shown with its formula. The
                        ' floor note of 0.40 is tested on the value rounded to two decimals.
                        If mcCalcula_P.CmyInput = -99 Then
                            rtfPandeoY.SelectedText = vbCrLf & "Cm = 0.60 + 0.40 M"
                            rtfPandeoY.SelectionCharOffset = -2
                            rtfPandeoY.SelectedText = "1"
                            rtfPandeoY.SelectionCharOffset = 0
                            rtfPandeoY.SelectedText = "/M"
                            rtfPandeoY.SelectionCharOffset = -2
                            rtfPandeoY.SelectedText = "2"
                            rtfPandeoY.SelectionCharOffset = 0
                            rtfPandeoY.SelectedText = " = " & VB.Format(Round(mcCalcula_P.Cmy, 2), "0.##")
                            If Round(mcCalcula_P.Cmy, 2) < 0.4 Then
                                rtfPandeoY.SelectedText = " (se adopta 0.40)"
                            End If
                        Else
                            rtfPandeoY.SelectedText = vbCrLf & "Cm = " & VB.Format(Round(mcCalcula_P.CmyInput, 2), "0.##")
                        End If
                    End If
                    rtfPandeoY.SelectedText = vbCrLf & "Ec=" & VB.Format(Round(mcCalcula_P.Ec, 0), "### ### ###") & " MN/m"
                    rtfPandeoY.SelectionCharOffset = 2
                    rtfPandeoY.SelectedText = "2"
                    rtfPandeoY.SelectionCharOffset = 0
                    rtfPandeoY.SelectedText = "  Ig=" & VB.Format(Round(mcCalcula_P.Iy, 7), "0.#######") & " m"
                    rtfPandeoY.SelectionCharOffset = 2
                    rtfPandeoY.SelectedText = "4"
                    ' The same stiffness choice as for x applies, here using the bar inertia about
                    ' y from mf_Barras_IY and the EIy result.
                    If radColumnas_Rigidez_10_11.Checked Then
                        rtfPandeoY.SelectionCharOffset = 0
                        rtfPandeoY.SelectedText = vbCrLf & "Es=" & VB.Format(Round(mcCalcula_P.Es, 0), "### ### ###") & " MN/m"
                        rtfPandeoY.SelectionCharOffset = 2
                        rtfPandeoY.SelectedText = "2"
                        rtfPandeoY.SelectionCharOffset = 0
                        rtfPandeoY.SelectedText = "   Ise=" & VB.Format(Round(mf_Barras_IY(miArmaduraElegida_P), 8), "0.########") & " m"
                        rtfPandeoY.SelectionCharOffset = 2
                        rtfPandeoY.SelectedText = "4"
                        rtfPandeoY.SelectionCharOffset = 0
                        rtfPandeoY.SelectedText = "   βd = " & VB.Format(Round(mcCalcula_P.BetaD, 3), "0.###")
                        rtfPandeoY.SelectedText = vbCrLf & "EI = (0.2 Ec Ig + Es Ise) / (1 + βd) = " & VB.Format(Round(mcCalcula_P.EIy, 3), "0.###") & " MNm"
                        rtfPandeoY.SelectionCharOffset = +2
                        rtfPandeoY.SelectedText = "2"
                    Else
                        rtfPandeoY.SelectionCharOffset = 0
                        rtfPandeoY.SelectedText = "   βd = " & VB.Format(Round(mcCalcula_P.BetaD, 3), "0.###")
                        rtfPandeoY.SelectedText = vbCrLf & "EI = 0.4 Ec Ig / (1 + βd) = " & VB.Format(Round(mcCalcula_P.EIy, 3), "0.###") & " MNm"
                        rtfPandeoY.SelectionCharOffset = +2
                        rtfPandeoY.SelectedText = "2"
                    End If
                    rtfPandeoY.SelectionCharOffset = 0
                    rtfPandeoY.SelectedText = vbCrLf & "Pc = Π"
                    rtfPandeoY.SelectionCharOffset = 2
                    rtfPandeoY.SelectedText = "2"
                    rtfPandeoY.SelectionCharOffset = 0
                    rtfPandeoY.SelectedText = " EI / (k lu)"
                    rtfPandeoY.SelectionCharOffset = 2
                    rtfPandeoY.SelectedText = "2"
                    rtfPandeoY.SelectionCharOffset = 0
                    ' Pcy is converted from MN to kN and rounded to whole units.
                    rtfPandeoY.SelectedText = " = " & VB.Format(Round(mcCalcula_P.Pcy * 1000, 0), "### ### ###") & " KN"
                    ' The y magnifier, its floor note of 1 and the label M2 or M2,min follow the
                    ' same rules as the x axis, using Mminy.
                    If mbHayCargaCriticaYSuperada = False Then
                        rtfPandeoY.SelectedText = vbCrLf & "δns = Cm / ( 1 - Pu / (0.75 Pc)) = " & VB.Format(Round(mcCalcula_P.Delta_nsy, 3), "0.###")
                        If Round(mcCalcula_P.Delta_nsy, 3) < 1 Then
                            rtfPandeoY.SelectedText = " (se adopta 1)"
                        End If
                        rtfPandeoY.SelectedText = vbCrLf & "Mc = δns "
                        If Max(Abs(mcCalcula_P.MuyTop), Abs(mcCalcula_P.MuyBottom)) >= mcCalcula_P.Mminy Then
                            rtfPandeoY.SelectedText = "M"
                            rtfPandeoY.SelectionCharOffset = -2
                            rtfPandeoY.SelectedText = "2"
                            rtfPandeoY.SelectionCharOffset = 0
                        Else
                            rtfPandeoY.SelectedText = "M"
                            rtfPandeoY.SelectionCharOffset = -2
                            rtfPandeoY.SelectedText = "2,min"
                            rtfPandeoY.SelectionCharOffset = 0
                        End If
                        rtfPandeoY.SelectedText = "= " & VB.Format(Round(mcCalcula_P.Mcy * 1000, 2), "### ###.##") & " kNm"
                        ' A y magnifier above 1.4 adds the red warning, resets the colour and ends
                        ' the method.
                        If mcCalcula_P.Delta_nsy > 1.4 Then
                            rtfPandeoY.SelectionColor = Color.Red
                            rtfPandeoY.SelectedText = vbCrLf & "δns > 1.4, se aconseja redimensionar la sección."
                            rtfPandeoY.SelectionColor = Color.Black
                            Exit Sub
                        End If
                    Else
                        ' When the y critical load is exceeded, only this note is written in place
                        ' of the magnifier and Mc.
                        rtfPandeoY.SelectedText = "      (0.75 Pc <= Pu) "
                    End If
                End If
            End If
        End If
    End Sub
    '--------------------------------------------------------------------------------------------

#End Region

End Class
