Partial Public Class DimCirsoc201_2005

#Region "Declaraciones constantes y variables"
    'DECLARACIONES CONSTANTES
    '************FIN DECLARACIONES CONSTANTES
#End Region

#Region "Declaraciones de variables compartidas para H. A."

#End Region

#Region "Declaraciones de variables compartidas para columnas"


#End Region

#Region "Métodos privados para cálculo"

#Region "Flexocompresión"

    ''' <summary>
    ''' Applies the moment magnifier to each direction flagged for buckling and not sway, then
    ''' checks the section. It returns False straight away when Pu reaches 0.75·Pc in either
    ''' direction. For a sway direction with buckling checked, the design moment is not assigned
    ''' here.
    ''' </summary>
    Public Function Pandeo_Calculo() As Boolean
        Dim Mms As Double                                           ' [1] Mayor extremo momento solicitante (dirección X)
        Dim MmsY As Double                                          ' [1] Mayor extremo momento solicitante (dirección Y)
        Dim Rms As Double                                           ' [1] Menor extremo momento solicitante / mayor extremo
        ' A very large critical load is set first, so a direction that skips buckling does not
        ' keep a value from an earlier call.
        mf_Pcx = 9999999999999.0
        mf_Pcy = 9999999999999.0

        ' Verificación para la dirección X
        If mb_VerificarPandeoX Then
            If Not mb_SwayX Then
                ' 1. Determinación de extremos de momentos solicitantes en la columna (ya calculados -- utilizar la mayor en el cálculo)
                ' Existen tres casos: 
                ' 1. Ambos momentos nulos --> Los dos extremos iguales; curvatura simple
                ' 2. Signo diferente --> Valor positivo; doble curvatura
                ' 3. Signo positivo --> Valor negativo doble curvatura
                If mf_MuxTop = 0 AndAlso mf_MuxBottom = 0 Then
                    ' With both ends at zero, Rms = 1 gives a limit of 22 and a computed Cm of
                    ' 1.0.
                    Mms = 0
                    Rms = 1
                Else
                    ' With equal magnitudes the bottom moment becomes Mms. Example: top 100,
                    ' bottom -50 gives Mms = 100 and Rms = -0.5, which gives a limit of 34 + 6 =
                    ' 40 and Cm = 0.4.
                    If Math.Abs(mf_MuxTop) > Math.Abs(mf_MuxBottom) Then
                        Mms = mf_MuxTop
                        Rms = mf_MuxBottom / Mms
                    Else
                        Mms = mf_MuxBottom
                        Rms = mf_MuxTop / Mms
                    End If
                End If

                ' 2. Cálculo del valor de la esbeltez q.d.importante si el eje analizado puede tener éxito.
                mf_LambdaLimiteX = 34 - 12 * Rms ' Formula (10-7)
                ' The limit is capped at 40. Rms = -1 would give 46 from the formula, but 40 is
                ' used.
                If mf_LambdaX > Math.Min(mf_LambdaLimiteX, 40) Then ' Formula (10-6)  
                    ' Es necesario verficar pandeo
                    ' 3. Factor Cm determinado (La ec 10-9 no aplica porque la carga transversal entre los extremos produce momentos entre los extremos
                    If mf_CmxInput = -99 Then
                        ' -99 is the marker for computing Cm. Example: Rms = 0.5 gives 0.8. The
                        ' floor of 0.4 is applied later in the magnifier.
                        mf_Cmx = 0.6 + 0.4 * Rms '(Rms es el menor de los extremos tras la determinación de cual es el mayor y el menor)
                    Else
                        ' Valor de CmX dado por el usuario, como un valor del código
                        mf_Cmx = mf_CmxInput
                    End If

                    ' 4. Determinación del momento mínimo a tener en cuenta según el caso de carga que se esté verificando
                    Select Case mi_Caso
                        Case 12
                            ' Valor dependiente del lado menor de la columna
                            ' Por flexocompresión
                            ' D. en dirección X
                            mf_Mminx = mf_Pu * (0.015 + 0.03 * mf_Dy) 'Formula (10-11)
                            If mi_Columnas_Rigidez = 0 Then
                                ' mf_Barras_IX must hold an entry at index mi_Armadura_Actual.
                                mf_EIx = (0.2 * mf_Ec * mf_Ix + mf_Es * mf_Barras_IX(mi_Armadura_Actual)) / (1 + mf_BetaD)  ' Formula (10-12)
                            Else
                                mf_EIx = 0.4 * mf_Ec * mf_Ix / (1 + mf_BetaD)
                            End If
                        Case 13
                            'Valor dependiente del diámetro de la columna
                            ' Por flexocompresión
                            ' D. en dirección X
                            mf_Mminx = mf_Pu * (0.015 + 0.03 * mf_H) 'Formula (10-11) ' Es un H Determinación de momentos mínimos
                            If mi_Columnas_Rigidez = 0 Then
                                mf_EIx = (0.2 * mf_Ec * mf_Ix + mf_Es * mf_Barras_IX(mi_Armadura_Actual)) / (1 + mf_BetaD) ' Formula (10-12)
                            Else
                                mf_EIx = 0.4 * mf_Ec * mf_Ix / (1 + mf_BetaD)
                            End If
                    End Select


                    ' 5. Determinación de la carga crítica de pandeo Pcrit
                    mf_Pcx = Math.Pow(Math.PI, 2) * mf_EIx / Math.Pow((mf_Kxns * mf_Lux), 2) '  Formula (10-13)

                    ' 6. Determinar magnificador de momento
                    If 0.75 * mf_Pcx <= mf_Pu Then Return False
                    ' The early return above guarantees Pu < 0.75·Pc, so the denominator stays
                    ' positive. Example: Pu = 1000, Pc = 4000 gives 1 - 1000/3000 = 0.667; with Cm
                    ' = 0.8, δ = 1.2. The next line floors δ at 1 and the moment at Mmin.
                    mf_Delta_nsx = Math.Max(mf_Cmx, 0.4) / (1 - (mf_Pu / 0.75 / mf_Pcx)) ' Formula (10-16)

                    ' 7. Cálculo del momento amplificado
                    '   NOTA: Lo que se está realmente amplificando es la combinación de Pu y Mu, no Mu solo.
                    mf_Mcx = Math.Max(mf_Delta_nsx, 1) * Math.Max(Math.Abs(Mms), mf_Mminx) ' Este es un Mu que incluye momentos mínimos y ajustes para cargas generales.
                Else ' No excede el límite de esbeltez
                    ' Below the slenderness limit the larger end moment is used as is, with no
                    ' minimum moment.
                    mf_Mcx = Math.Abs(Mms)
                End If
            End If
        Else ' No se debe verificar pandeo
            ' Without a buckling check the larger end magnitude is used.
            mf_Mcx = Math.Max(Math.Abs(mf_MuxTop), Math.Abs(mf_MuxBottom))
        End If
        ' Verificación para la dirección Y
        If mb_VerificarPandeoY Then
            If Not mb_SwayY Then
                ' 1. Determinación de extremos de momentos solicitantes en la columna (ya calculados -- utilizar la mayor en el cálculo)
                ' Existen tres casos: 
                ' 1. Ambos momentos nulos --> Los dos extremos iguales; curvatura simple
                ' 2. Signo diferente --> Valor positivo; doble curvatura
                ' 3. Signo positivo --> Valor negativo doble curvatura
                If mf_MuyTop = 0 AndAlso mf_MuyBottom = 0 Then
                    MmsY = 0
                    Rms = 1
                Else
                    If Math.Abs(mf_MuyTop) > Math.Abs(mf_MuyBottom) Then
                        MmsY = mf_MuyTop
                        Rms = mf_MuyBottom / MmsY
                    Else
                        MmsY = mf_MuyBottom
                        Rms = mf_MuyTop / MmsY
                    End If
                End If

                ' 2. Cálculo del valor de la esbeltez q.d.importante si el eje analizado puede tener éxito.
                mf_LambdaLimiteY = 34 - 12 * Rms ' Formula (10-7)
                ' Same rules as the X direction. Rms is recomputed here, so the X value does not
                ' carry over.
                If mf_LambdaY > Math.Min(mf_LambdaLimiteY, 40) Then ' Formula (10-6)  
                    ' Es necesario verficar pandeo
                    ' 3. Factor Cm determinado
                    If mf_CmyInput = -99 Then
                        mf_Cmy = 0.6 + 0.4 * Rms 'Gracias a la determinación previa, con Rms tengo el menor valor
                    Else
                        ' Valor de CmY dado por el usuario, como un valor del código
                        mf_Cmy = mf_CmyInput
                    End If

                    ' 4. Determinación del momento mínimo a tener en cuenta según el caso de carga que se esté verificando
                    Select Case mi_Caso
                        Case 12
                            ' Valor dependiente del lado menor de la columna
                            ' Por flexocompresión
                            ' DX 
                            mf_Mminy = mf_Pu * (0.015 + 0.03 * mf_Dx) 'Formula (10-11)
                            If mi_Columnas_Rigidez = 0 Then
                                ' mf_Barras_IY must hold an entry at index mi_Armadura_Actual.
                                mf_EIy = (0.2 * mf_Ec * mf_Iy + mf_Es * mf_Barras_IY(mi_Armadura_Actual)) / (1 + mf_BetaD)  ' Formula (10-12)
                            Else
                                mf_EIy = 0.4 * mf_Ec * mf_Iy / (1 + mf_BetaD)
                            End If
                        Case 13
                            'Valor dependiente del diámetro de la columna
                            ' Por flexocompresión
                            ' DX, en este caso sin importancia
                            mf_Mminy = mf_Pu * (0.015 + 0.03 * mf_H) 'Formula (10-11) ' Es un H
                            If mi_Columnas_Rigidez = 0 Then
                                mf_EIy = (0.2 * mf_Ec * mf_Iy + mf_Es * mf_Barras_IY(mi_Armadura_Actual)) / (1 + mf_BetaD) ' Formula (10-12)
                            Else
                                mf_EIy = 0.4 * mf_Ec * mf_Iy / (1 + mf_BetaD)
                            End If
                    End Select


                    ' 5. Determinación de la carga crítica de pandeo Pcrit
                    mf_Pcy = Math.Pow(Math.PI, 2) * mf_EIy / Math.Pow((mf_Kyns * mf_Luy), 2) '  Formula (10-13)

                    ' 6. Determinar magnificador de momento
                    If 0.75 * mf_Pcy <= mf_Pu Then Return False
                    mf_Delta_nsy = Math.Max(mf_Cmy, 0.4) / (1 - (mf_Pu / 0.75 / mf_Pcy)) ' Formula (10-16)

                    ' 7. Cálculo del momento amplificado
                    '   NOTA: Lo que se está realmente amplificando es la combinación de Pu y Mu, no Mu solo.
                    mf_Mcy = Math.Max(mf_Delta_nsy, 1) * Math.Max(Math.Abs(MmsY), mf_Mminy) ' Este es un Mu que incluye momentos mínimos y ajustes para cargas generales.
                Else ' No excede el límite de esbeltez
                    mf_Mcy = Math.Abs(MmsY)
                End If
            End If
        Else
            mf_Mcy = Math.Max(Math.Abs(mf_MuyTop), Math.Abs(mf_MuyBottom))
        End If

        ' Verificación de la seguridad (ahora si)
        Dim fCoeficiente As Double


        ' The section is checked end by end only when neither design moment was magnified or
        ' raised to the minimum, that is when each equals one of its own end magnitudes. The
        ' comparison is exact Double equality.
        If mf_Mcx = Math.Abs(mf_MuxTop) OrElse mf_Mcx = Math.Abs(mf_MuxBottom) Then
            If mf_Mcy = Math.Abs(mf_MuyTop) OrElse mf_Mcy = Math.Abs(mf_MuyBottom) Then
                ' Puede suceder que haya diferentes extremos que induzcan a que se tomen sólo los momentos de amplificación mínimos, pero no los extremos máximos
                ' Depende de la esbeltez y rigidez pero puede ocurrir que con rigidez de 20% se genere la inestabilidad, y ésta depende del extremo que se tome y no de los mf_Mcx o mf_Mcy
                mf_Mux = Math.Abs(mf_MuxTop)
                mf_Muy = Math.Abs(mf_MuyTop)
                Select Case mi_Caso
                    Case 12
                        Seccion_Rectangular_Verificacion_Oblicua()
                    Case 13
                        Seccion_Circular_Verificacion()
                End Select
                ' Keep the coefficient of the top-end pair, because the bottom-end run overwrites
                ' mf_CoeficienteSeguridad.
                fCoeficiente = mf_CoeficienteSeguridad
                mf_Mux = Math.Abs(mf_MuxBottom)
                mf_Muy = Math.Abs(mf_MuyBottom)
                Select Case mi_Caso
                    Case 12
                        Seccion_Rectangular_Verificacion_Oblicua()
                    Case 13
                        Seccion_Circular_Verificacion()
                End Select
                ' If the top pair is as bad as or worse than the bottom pair, the top pair is
                ' checked again so that the stored moments, the coefficient and the result all
                ' describe it. Otherwise the bottom run's values stand.
                If fCoeficiente <= mf_CoeficienteSeguridad Then ' Momento el más desfavorable
                    ' En este caso se toma el valor con el coeficiente menor de fCoeficiente
                    mf_Mux = Math.Abs(mf_MuxTop)
                    mf_Muy = Math.Abs(mf_MuyTop)
                    Select Case mi_Caso
                        Case 12
                            Return Seccion_Rectangular_Verificacion_Oblicua()
                        Case 13
                            Return Seccion_Circular_Verificacion()
                    End Select
                    Exit Function
                Else
                    ' Tome el valor mf_CoeficienteSeguridad que devolvió la última verificación
                End If
                ' A coefficient below 1 means the worse end fails.
                If mf_CoeficienteSeguridad < 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End If

        ' In every other case the section is checked once with both design moments acting
        ' together.
        mf_Mux = mf_Mcx
        mf_Muy = mf_Mcy
        ' Any mi_Caso other than 12 or 13 ends the function with the default False. The same holds
        ' for the Exit Function above.
        Select Case mi_Caso
            Case 12
                Return Seccion_Rectangular_Verificacion_Oblicua()
            Case 13
                Return Seccion_Circular_Verificacion()
        End Select

    End Function


#End Region

#End Region

#Region "DETALLADO DE ARMADURAS"
#Region "DETALLADO DE ARMADURAS EN BASE A DIMENSIONES EXTREMAS"

#Region "Columnas"

    ' Cálculo de la cuantía del estribo mínimo
    ' COLUMNAS SOMETIDAS A COMPRESIÓN SIMPLE
    ' Estribos cerrados y espirales
    Public Function Columnas_EstribosCerrados_Diametro(ByVal fDiametroBarraPrincipal As Double) As Double
        ' Estribos cerrados
        If fDiametroBarraPrincipal <= 0.016 Then
            ' Thresholds are inclusive, so a bar of exactly 0.016 gets 0.006.
            Return 0.006
        ElseIf fDiametroBarraPrincipal <= 0.025 Then
            Return 0.008
        ElseIf fDiametroBarraPrincipal <= 0.032 Then
            ' The shared constant supplies 0.01 here. Changing it also changes this step and the
            ' starting spiral diameter.
            Return CON_COLUMNAS_CUANTIA_MINIMA
        Else
            Return 0.012
        End If
    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    ' Separación (longitudinal) entre estribos
    Public Function Columnas_EstribosCerrados_Separacion(ByVal fDiametroBarraPrincipal As Double, ByVal fDiametroEstribo As Double, ByVal fLadoMinimo As Double) As Double
        Dim fSeparacionMaxima As Double
        ' Condiciones (a,b,c)
        ' a) 12 veces el diámetro de la barra principal
        ' b) 48 veces el diámetro del estribo
        ' c) igual a la menor dimensión del pilar
        fSeparacionMaxima = 12 * fDiametroBarraPrincipal
        ' Example: bar 0.02, tie 0.006, side 0.3 give 0.24, 0.288 and 0.3, so 0.24 is kept.
        If fSeparacionMaxima > 48 * fDiametroEstribo Then fSeparacionMaxima = 48 * fDiametroEstribo
        If fSeparacionMaxima > fLadoMinimo Then fSeparacionMaxima = fLadoMinimo
        ' Rounded to three decimals.
        Return Math.Round(fSeparacionMaxima, 3)
    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Cálculo de zunchos
    ' COLUMNAS SOMETIDAS A COMPRESIÓN SIMPLE
    Public Sub Columnas_Zunchos(ByVal fDiametroColumna As Double, ByVal fRecubrimiento As Double, ByRef fDiametroZuncho As Double, ByRef fSeparacionZunchos As Double)  ' 10.9.3
        ' 1. cuando se trate de elementos cilíndricos:
        ' a) Se verifica que la cuantía de zunchos no sea menor que ro de 10-5 (ecuación 10-5)
        Dim ro As Double
        ' Cantidad resultante del equilibrio de {Confinamiento del hormigón interior en las fuerzas de rotura del exterior}
        ro = 0.45 * ((fDiametroColumna / (fDiametroColumna - 2 * fRecubrimiento)) ^ 2 - 1) * Me.mf_fpc / Me.mf_fy

        ' b) Se toman los zunchos de la menor separación posible de diámetros mínimos
        fDiametroZuncho = CON_COLUMNAS_CUANTIA_MINIMA ' Se empieza por el diámetro mínimo
        ' Each pass either exits or moves one step up the diameter list, so the loop ends by 0.04
        ' at the latest. fDiametroZuncho and fSeparacionZunchos are outputs.
        Do
            ' Se determinan las separaciones posibles con los diámetros mínimos normalizados en forma creciente
            fSeparacionZunchos = (System.Math.PI * (fDiametroZuncho ^ 2)) / (fDiametroColumna - (2 * fRecubrimiento)) / ro
            ' The pitch is capped at the value of CON_COLUMNAS_CUANTIA_MAXIMA, 0.08.
            If fSeparacionZunchos > CON_COLUMNAS_CUANTIA_MAXIMA Then ' Es menor la cuantía del zuncho que la de la armadura resistente.
                ' Se adopta la cuantía de la armadura resistente
                fSeparacionZunchos = CON_COLUMNAS_CUANTIA_MAXIMA
                Exit Do
            ElseIf Not (fSeparacionZunchos < 0.025) AndAlso _
                   Not (fSeparacionZunchos < (1.33 * mfTamanioAgregado)) Then
                ' Si cumple con la cuantía debida, breakear
                Exit Do
            End If
            ' Seleccionar el próximo zuncho con tamaño más grande
            Select Case fDiametroZuncho
                ' Cases match by exact Double equality. This works because each value assigned is
                ' the same literal that a Case tests.
                Case CON_COLUMNAS_CUANTIA_MINIMA
                    fDiametroZuncho = 0.012
                Case 0.012
                    fDiametroZuncho = 0.016
                Case 0.016
                    fDiametroZuncho = 0.02
                Case 0.02
                    fDiametroZuncho = 0.025
                Case 0.025
                    fDiametroZuncho = 0.032
                Case 0.032
                    fDiametroZuncho = 0.04
                Case 0.04
                    ' A diameter of 0 means no listed diameter gave an acceptable pitch. The pitch
                    ' left is the one for 0.04.
                    fDiametroZuncho = 0
                    Exit Do
            End Select
        Loop

        ' Rounded to three decimals whichever way the loop ended.
        fSeparacionZunchos = System.Math.Round(fSeparacionZunchos, 3)
    End Sub
#End Region

#End Region

#End Region
End Class
