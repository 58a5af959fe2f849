Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Código de Pandeo - Columnas"

    'Variables para la clase DimCirsoc201_P

    Private Function Pandeo_Calculo_Verificacion_Traccion(iArmaduraMenor As Object) As Boolean
        Dim iControl As Integer
        Dim fMoment As Double
        Dim fCoefAux1 As Double
        Dim iTopOrButtomSide As Integer
        Dim Verificacion As Boolean

        'La carga del estado verificado se encuentra en gsEstado_P(Estado) con el mismo número de estado
        mf_Lado_X = mcCalcula_P.Lado_X
        mf_Lado_Y = mcCalcula_P.Lado_Y
        mf_Lado_X_Real = mcCalcula_P.Lado_X_Real
        mf_Lado_Y_Real = mcCalcula_P.Lado_Y_Real
        mf_Diametro = mcCalcula_P.Diametro
        mf_Diametro_Real = mcCalcula_P.Diametro_Real
        mf_Barra_X = mcCalcula_P.Barra_X
        mf_Barra_Y = mcCalcula_P.Barra_Y
        mf_Barra_X_Real = mcCalcula_P.Barra_X_Real
        mf_Barra_Y_Real = mcCalcula_P.Barra_Y_Real
        mf_Barra_Area = mcCalcula_P.Barra_Area
        mf_Area_Total_Barras = mcCalcula_P.Seccion_Area_Barras
        mf_Seccion_Cuantia = mcCalcula_P.Seccion_Cuantia
        mf_Barras_IX = mcCalcula_P.Barras_IX
        mf_Barras_IY = mcCalcula_P.Barras_IY
        mi_Barras_Cantidad_X = mcCalcula_P.Barras_Cantidad_X
        mi_Barras_Cantidad_Y = mcCalcula_P.Barras_Cantidad_Y
        mi_Cantidad_Barras = mcCalcula_P.Barras_Cantidad_Total
        mi_Cantidad_Armaduras = mcCalcula_P.Cantidad_Armaduras
        mi_Barras_Cantidad_Lado_X_Minimo = mcCalcula_P.Barras_Cantidad_Lado_X_Minimo
        mi_Barras_Cantidad_Lado_X_Maximo = mcCalcula_P.Barras_Cantidad_Lado_X_Maximo
        mi_Barras_Cantidad_Lado_Y_Minimo = mcCalcula_P.Barras_Cantidad_Lado_Y_Minimo
        mi_Barras_Cantidad_Lado_Y_Maximo = mcCalcula_P.Barras_Cantidad_Lado_Y_Maximo
        mf_Estribos = mcCalcula_P.Estribos_Diametro


        ' The argument itself is the loop variable, so layouts are tried from the given index
        ' upward. The first one whose worst coefficient reaches 1 is kept, so the order of the
        ' layouts decides the result.
        For iArmaduraMenor = iArmaduraMenor To mcCalcula_P.Cantidad_Armaduras - 1
            'Recorre todas las armaduras
            'Inicializa índice de armadura y variables de control
            mcCalcula_P.Armadura_Actual = iArmaduraMenor
            ' The sentinel makes the first checked state always replace it. If no state has Pu <=
            ' 0, it stays huge, passes the >= 1 test, and the first layout tried is accepted with
            ' miEstadoMasDesfavorable_P unchanged.
            mfCoefSeguridadMasDesfavorable_P = 999999999999999.0#

            For iControl = 0 To UBound(gsEstado_P)
                'Recorre el arreglo con las cargas

                'Separa axial y momento, anula errores de ecuación Momento-Axil
                mcCalcula_P.Pu = gfPu_P(iControl) / 1000

                ' Only states with zero or tensile axial load are checked here. States with Pu > 0
                ' never affect the chosen layout or the worst state.
                If mcCalcula_P.Pu <= 0 Then
                    'Momentos en ambos sentidos, con signo positivo
                    mcCalcula_P.Mux = Math.Abs(gfMuxTop_P(iControl)) / 1000
                    mcCalcula_P.Muy = Math.Abs(gfMuyTop_P(iControl)) / 1000

                    'Verifica que la Armadura de iArmadura cumple con el estado iControl
                    Select Case miTipoSeccion_P
                        Case CON_P_RECTANGULAR
                            Verificacion = mcCalcula_P.Seccion_Rectangular_Verificacion_Oblicua
                        ' 13 selects the circular check.
                        Case 13
                            Verificacion = mcCalcula_P.Seccion_Circular_Verificacion
                    End Select

                    ' A failing end sets the coefficient to 0 and leaves the state loop. The 0
                    ' fails the >= 1 test below, so the next layout is tried. The part index is 0
                    ' for the top end and 1 for the bottom end.
                    If Verificacion = False Then
                        'Si el cálculo da una Armadura insuficiente (da repetidamente todas insuficientes).
                        miEstadoMasDesfavorable_P = iControl
                        miParteMasDesfavorableTraccion_P = 0
                        mfCoefSeguridadMasDesfavorable_P = 0.0#
                        Exit For
                    Else
                        'Menor coeficiente de seguridad para los extremos Superior e Inferior de la columna
                        'comparar los coeficientes de seguridad
                        fCoefAux1 = mcCalcula_P.CoeficienteSeguridad
                    End If

                    'Momentos en ambos sentidos del extremo inferior, con signo positivo
                    mcCalcula_P.Mux = Math.Abs(gfMuxBottom_P(iControl)) / 1000
                    ' The top coefficient was saved in fCoefAux1 because the bottom check
                    ' overwrites CoeficienteSeguridad.
                    mcCalcula_P.Muy = Math.Abs(gfMuyBottom_P(iControl)) / 1000

                    'Verifica que la Armadura de iArmadura cumple con el estado iControl
                    Select Case miTipoSeccion_P
                        Case CON_P_RECTANGULAR
                            Verificacion = mcCalcula_P.Seccion_Rectangular_Verificacion_Oblicua
                        Case 13
                            Verificacion = mcCalcula_P.Seccion_Circular_Verificacion
                    End Select

                    If Verificacion = False Then
                        'Si el cálculo da una Armadura insuficiente (da repetidamente todas insuficientes).
                        miEstadoMasDesfavorable_P = iControl
                        miParteMasDesfavorableTraccion_P = 1
                        mfCoefSeguridadMasDesfavorable_P = 0.0#
                        Exit For
                    End If


                    'Se queda con el menor Coeficiente de seguridad de ambos extremos
                    If Math.Abs(fCoefAux1) < Math.Abs(mcCalcula_P.CoeficienteSeguridad) Then
                        ' Coefficients are compared by absolute value, so sign is ignored. On a
                        ' tie the bottom end (1) is kept.
                        fMoment = fCoefAux1
                        iTopOrButtomSide = 0
                    Else
                        fMoment = mcCalcula_P.CoeficienteSeguridad
                        iTopOrButtomSide = 1
                    End If

                    'Se queda con el menor Coeficiente de seguridad para todos los estados
                    If Math.Abs(fMoment) < Math.Abs(mfCoefSeguridadMasDesfavorable_P) Then
                        mfCoefSeguridadMasDesfavorable_P = fMoment
                        miParteMasDesfavorableTraccion_P = iTopOrButtomSide
                        miEstadoMasDesfavorable_P = iControl

                    End If
                End If
            Next
            ' Same threshold as the OK/not-OK icon in Pandeo_Resultados_P; change both together.
            If Math.Abs(mfCoefSeguridadMasDesfavorable_P) >= 1 Then
                'Primer Armadura ($$$$)
                Pandeo_Calculo_Verificacion_Traccion = True
                miArmaduraElegida_P = iArmaduraMenor
                ' Armadura_Actual is set again so that later reads from mcCalcula_P refer to the
                ' chosen layout.
                mcCalcula_P.Armadura_Actual = miArmaduraElegida_P
                Exit For
            End If

        Next iArmaduraMenor

        ' If no layout passes, the last one is kept and the function stays False. The results then
        ' show that layout with a coefficient below 1.
        If Pandeo_Calculo_Verificacion_Traccion = False Then miArmaduraElegida_P = mcCalcula_P.Cantidad_Armaduras - 1

    End Function
    ''' <summary>
    ''' Shows results for miArmaduraElegida_P and miEstadoMasDesfavorable_P, so it must run after
    ''' Pandeo_Calculo_Verificacion_Traccion.
    ''' </summary>
    Private Sub Pandeo_Resultados_P()
        'Resultados en la interfaz
        Dim sTemp As String

        'Estribos o Zunchos
        If mcCalcula_P.EstribosCerrados Then
            ' Diameter is multiplied by 1000 and spacing by 100, e.g. 0.008 and 0.15 give "Φ8 c/15
            ' cm". With format "##" a value of 0 prints as an empty string.
            sTemp = "Estribos: diámetro y separación"
            ToolTip1.SetToolTip(lblEstribos_P, sTemp)
            ToolTip1.SetToolTip(txtEstribos_P, sTemp)
            lblEstribos_P.Text = "Estribos"
            'Diámetro del estribo (en milímetros) y separación
            txtEstribos_P.Text = "Φ" & Format(mcCalcula_P.Estribos_Diametro(miArmaduraElegida_P) * 1000, "##") & " c/" & Format(Math.Round(mcCalcula_P.Estribos_Separacion(miArmaduraElegida_P) * CON_M_A_CM, 0), "##") & " cm"
        Else
            sTemp = "Zuncho: diámetro y paso libre"
            ToolTip1.SetToolTip(lblEstribos_P, sTemp)
            ToolTip1.SetToolTip(txtEstribos_P, sTemp)
            lblEstribos_P.Text = "Zuncho"
            'Diámetro del estribo (en milímetros) y Paso libre
            txtEstribos_P.Text = "Φ" & Format(mcCalcula_P.Estribos_Diametro(miArmaduraElegida_P) * 1000, "##") & "  s= " & Format(Math.Round(mcCalcula_P.Estribos_Separacion(miArmaduraElegida_P) * CON_M_A_CM, 0), "##") & " cm"
        End If

        'Cuantía
        txtCuantia_P.Text = Format(Math.Round(mcCalcula_P.Seccion_Cuantia(miArmaduraElegida_P) * 100, 2), "0.#0")

        'Armadura mínima
        If gfPu_P(miEstadoMasDesfavorable_P) > 0 Then
            ' All reinforcement messages write the same label, so the last matching check wins.
            ' The maximum message replaces the minimum one, and the flexion message below replaces
            ' both. The label is not cleared when nothing matches.
            If mcCalcula_P.Seccion_Area_Barras(miArmaduraElegida_P) < mcCalcula_P.ArmaduraMinimaCompresion Then
                If mbAreaEfectivaReducida Then
                    lblArmadurasMensaje_P.Text = "Se aplicó el Art. 10.8.4."
                Else
                    lblArmadurasMensaje_P.Text = "No cumple armadura mínima (Art. 10.9.1.)"
                End If
            End If
            'Armadura máxima
            If mcCalcula_P.Seccion_Area_Barras(miArmaduraElegida_P) > mcCalcula_P.ArmaduraMaximaCompresion Then
                lblArmadurasMensaje_P.Text = "No cumple armadura máxima, Art. 10.9.1."
            End If
        End If

        'Tracción:
        'Armadura mínima
        If mbHayElementosTraccionados_P Then
            ' The flexion minimum is checked only when the worst state is not compressive, the
            ' opposite case of the compression checks above.
            If gfPu_P(miEstadoMasDesfavorable_P) <= 0 Then
                If mcCalcula_P.Seccion_Area_Barras(miArmaduraElegida_P) < mcCalcula_P.ArmaduraMinimaFlexion Then
                    lblArmadurasMensaje_P.Text = "No cumple armadura mínima de flexión (Art. 10.5.1.)"
                End If
            End If
        End If

        'Coeficiente de Seguridad
        If mbHayCargaCriticaXSuperada OrElse mbHayCargaCriticaYSuperada Then
            'Excede los límites de criticidad de la carga
            lblCoefSeg_P.Visible = False
            ' When a critical load is exceeded, the coefficient is hidden and not-OK is shown
            ' whatever its value.
            txtCoefSeg_P.Visible = False
            picOK_P.Visible = False
            picNotOK_P.Visible = True
        Else
            'Muestra coeficiente de seguridad
            'Solo Axil
            If mcCalcula_P.Mux = 0 AndAlso mcCalcula_P.Muy = 0 Then
                ' Mux and Muy hold the moments from the last end and state checked, not
                ' necessarily from the worst state.
                lblCoefSeg_P.Text = "ΦPn/Pu = "
            Else
                'en columnas no debería entrar nunca
                lblCoefSeg_P.Text = "ΦPn/Pu = ΦMn/Mu ="
            End If
            txtCoefSeg_P.Text = Format(Math.Abs(mfCoefSeguridadMasDesfavorable_P), "0.#0")
            lblCoefSeg_P.Visible = True
            txtCoefSeg_P.Visible = True
            ' Absolute value, as in the selection, so a negative coefficient of magnitude 1 or
            ' more shows OK.
            If Math.Abs(mfCoefSeguridadMasDesfavorable_P) < 1 Then
                picOK_P.Visible = False
                picNotOK_P.Visible = True
            Else
                picOK_P.Visible = True
                picNotOK_P.Visible = False
            End If
        End If

        'Habilita los combos para que el usuario pueda acceder interactivamente.

        If miTipoSeccion_P = CON_P_RECTANGULAR Then
            'Seccion_Rectangular_Armar
            cboEsquinaDiametro_P.Enabled = True
            ' Rectangular sections expose the X and Y side combos. Other shapes only get the
            ' corner diameter and count.
            cboLadoXCantidad_P.Enabled = True
            cboLadoXDiametro_P.Enabled = True
            cboLadoYCantidad_P.Enabled = True
            cboLadoYDiametro_P.Enabled = True
        Else
            'Seccines circulares y Pentagonales
            cboEsquinaDiametro_P.Enabled = True
            cboEsquinaCantidad_P.Enabled = True
        End If

        DibujaArmaduras_O_P(miTipoSeccion_P)

        'Estado 0 Sometido a Nu y Mu 0
        If miEstadoMasDesfavorable_P <> -1 AndAlso Not mbHayCargaCriticaXSuperada AndAlso Not mbHayCargaCriticaYSuperada Then
            ' Deformations are drawn only when miEstadoMasDesfavorable_P is not -1 and no critical
            ' load is exceeded.
            DibujaDeformaciones_O_P(miTipoSeccion_P)
        End If

        Pandeo_Justificacion_P()

        btnGuardar_P.Visible = True
        btnCapturar_P.Visible = True
        pnlArmaduras_P.Visible = True
        pnlComentarios_P.Visible = True

    End Sub

#End Region

End Class
