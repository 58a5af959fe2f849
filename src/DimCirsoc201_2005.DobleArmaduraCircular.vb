' Sizes the longitudinal steel of a reinforced concrete section for a factored axial load mf_Pu
' and moment mf_Mu, for a rectangle with two bar layers and for a circle with a ring of equal
' bars. Both routines handle zero moment with a direct axial formula where they can. Otherwise
' they search on the strain of the most tensioned steel (mf_Epsilon_s) and of the compressed
' concrete face (mf_Epsilon_c): each pass places the neutral axis, solves the steel area and
' compares mf_Fi times the nominal forces with the demand. When the comparison changes side the
' last move is undone and its step cut by ten, and the loop ends on a match or once a step has
' shrunk to 5e-9. Strain is negative in compression while bar stress is positive in compression,
' and all results go to shared class fields.
Imports System.Math

Partial Public Class DimCirsoc201_2005

    ' Solicitaciones

    ' Geometria de la seccion

    ''' <summary>
    ''' Rutina para el dimensionamiento de una seccion rectangular
    ''' </summary>
    Public Sub Seccion_Rectangular_Dimensionamiento_Doble_Armadura(ByVal fRelacionArmaduras As Double)
        ' Solves for mf_As, the layer at depth mf_D, while the layer at mf_D1 is kept at
        ' fRelacionArmaduras times it (mf_A1s). fEs and fEs1 hold the two layer stresses, clamped
        ' to plus or minus mf_fy. fDelta_Epsilon and fE are the current search steps for
        ' mf_Epsilon_s and mf_Epsilon_c.
        Dim fEs As Double
        Dim fEs1 As Double
        Dim fDelta_Epsilon As Double
        Dim fE As Double

        mf_Altura_Util = mf_D

        ' The direct axial formulas apply only with zero moment and equal layers; zero moment with
        ' unequal layers goes through the search below.
        If mf_Mu = 0 Then
            If fRelacionArmaduras = 1 Then
                If mf_Pu > 0 Then 'Estado de compresion 
                    mf_c = CON_EJE_NEUTRO_INFINITO
                    mf_a = mf_H
                    mf_Epsilon_c = -0.003
                    mf_Epsilon_s = -0.003
                    mf_Epsilon_s1 = -0.003

                    mf_Fi = FiCalculoEstribosCerrados(mf_Epsilon_s)
                    ' Demand Pu/Fi/coef minus the concrete share is divided by the net steel
                    ' stress (fy less displaced concrete) and by 1+ratio, the total steel per unit
                    ' As; a negative result means concrete alone carries the load, hence the
                    ' clamp.
                    mf_As = (mf_Pu / mf_Fi / mf_CoeficReduccionCompresionPura - mf_FEstrellaC * mf_Area_Seccion) / (mf_fy - mf_FEstrellaCDesc) / (1.0# + fRelacionArmaduras)
                    If mf_As < 0 Then mf_As = 0

                    mf_Cc = mf_Area_Seccion * mf_FEstrellaC
                    mf_Cs = mf_As * (mf_fy - mf_FEstrellaCDesc) * (1.0# + fRelacionArmaduras)
                    mf_Ts = 0.0
                Else
                    ' With the CON_EPSILON_S_INFINITO limit the axis is put at the compressed face
                    ' (c = 0); with any other limit it goes to minus the infinite-axis constant
                    ' and the whole section takes the limit strain.
                    If mf_Epsilon_s_Max = CON_EPSILON_S_INFINITO Then    ' Caso limite entre traccion o flexion 
                        mf_c = 0.0
                        mf_Epsilon_c = -0.003
                    Else                                    ' Estado de traccion 
                        mf_c = -CON_EJE_NEUTRO_INFINITO
                        mf_Epsilon_c = mf_Epsilon_s_Max
                    End If
                    mf_a = 0
                    mf_Epsilon_s = mf_Epsilon_s_Max
                    mf_Epsilon_s1 = mf_Epsilon_s_Max

                    mf_Fi = FiCalculoEstribosCerrados(mf_Epsilon_s)
                    ' Pure tension with both layers at yield: each carries -Pu/Fi/fy/2, the 2
                    ' holding because the ratio is 1 on this path.
                    mf_As = -mf_Pu / mf_Fi / mf_fy / 2
                    mf_Cc = 0.0
                    mf_Cs = 0.0
                    mf_Ts = -mf_As * mf_fy * 2
                End If
                mf_A1s = fRelacionArmaduras * mf_As

                mf_Pn = mf_Cc + mf_Cs + mf_Ts
                mf_Mn = 0.0
                mf_Pn_max = mf_CoeficReduccionCompresionPura * (mf_FEstrellaC * mf_Area_Seccion + mf_As * (1.0# + fRelacionArmaduras) * (mf_fy - mf_FEstrellaCDesc))
                Exit Sub
            End If
        End If

        ' Asumo valor deformacion de barras mas traccionadas. 
        If mf_Pu > 0 Then
            ' Starting guess: 0.001 tension strain for compressive loads, 0.006 otherwise, with
            ' the concrete face at the -0.003 limit.
            mf_Epsilon_s = 0.001
            mf_Epsilon_c = -0.003       'Siempre al principio 3 por mil
        Else
            mf_Epsilon_s = 0.006
            mf_Epsilon_c = -0.003       'Siempre al principio 3 por mil
        End If

        ' Inicializo valores auxiliares para la interacion
        fDelta_Epsilon = 0.0005
        ' Both steps start at 0.0005; after five divisions by ten (0.0005, 5e-5, 5e-6, 5e-7, 5e-8,
        ' 5e-9) the stop test below fires.
        fE = 0.0005
        ' bubo_cambio starts True, so the first overshoot refines the step at once;
        ' cambio_dir_fDelta_Epsilon records that the last move raised the strain, so the next
        ' shortfall is read as a crossing.
        Dim bubo_cambio As Boolean = True
        Dim cambio_dir_fDelta_Epsilon As Boolean = False
        Dim f2 As Double
        Dim fDist_Centro_Hormigon As Double     ' Distancia entre los centros de gravedad de las fuerzas de compresión del hormigón

        ' Normalizing strain for the nonlinear concrete curve used when the steel sits at its
        ' strain limit; it is negative like mf_Epsilon_c, so their ratio is positive.
        Dim fEpsilon_c_cu As Double = -1.71 * mf_fpc / mf_Ec

        ' Inicio el proceso de verificacion de la seccion a flexo-compresion 
        Do
            ' Calculo de la profundidad del eje neutro auxiliar
            mf_c = mf_D / (1.0# - mf_Epsilon_s / mf_Epsilon_c)
            ' The line above places the axis by similar triangles: eps_s = 0.001 and eps_c =
            ' -0.003 give c = D/(1 + 1/3) = 0.75 D. a is the equivalent block depth, capped at the
            ' full height.
            mf_a = mf_Beta1 * mf_c
            If mf_a > mf_H Then mf_a = mf_H

            ' Calculo la deformación  de la fila de barras traccionadas
            mf_Epsilon_s1 = mf_Epsilon_c * (mf_c - mf_D1) / mf_c

            ' The D1 strain just above is linear between face and axis: c = 30, D1 = 5 gives
            ' -0.003 * 25/30 = -0.0025. Stresses take the sign flip and are clamped at yield; with
            ' Es = 200000, eps_s = 0.001 gives -200.
            fEs = -mf_Es * mf_Epsilon_s
            If fEs > mf_fy Then
                fEs = mf_fy
            ElseIf fEs < -mf_fy Then
                fEs = -mf_fy
            End If
            fEs1 = -mf_Es * mf_Epsilon_s1
            If fEs1 > mf_fy Then
                fEs1 = mf_fy
            ElseIf fEs1 < -mf_fy Then
                fEs1 = -mf_fy
            End If

            ' Fi depends on the tension strain, so it is recomputed on every pass.
            mf_Fi = FiCalculoEstribosCerrados(mf_Epsilon_s)

            ' Below the strain limit the equivalent rectangular block is used; at the limit the
            ' nonlinear branch further down takes over.
            If mf_Epsilon_s <> mf_Epsilon_s_Max Then    ' Caso de flexion-compresion 
                If mf_c >= 0.0 Then
                    ' Concrete lever arm about mid-height; a negative c leaves no compressed
                    ' concrete and Cc is zero.
                    fDist_Centro_Hormigon = mf_H / 2.0 - mf_a / 2.0
                    ' Calculo el esfuerzo compresion del hormigon									
                    'Esto es prescripcion de la norma CIRSOC comprimida: 0.85, traccionada 1.0   
                    mf_fc = mf_FEstrellaC
                    mf_Cc = mf_a * mf_Bw * mf_fc
                Else
                    mf_a = 0
                    mf_Cc = 0
                End If

                ' Three cases: block reaching D1 but not D, block above both layers, and block
                ' covering both.
                If mf_a < mf_D Then
                    ' Only the D1 layer lies inside the block, so only it loses the displaced
                    ' concrete stress mf_FEstrellaCDesc.
                    If mf_a > mf_D1 Then    ' Si esta comprimido la res
                        ' As comes from moments about mid-height: Mu/Fi less the concrete couple,
                        ' divided by the moment both layers give per unit As. Mn is then set to
                        ' Mu/Fi, so on this path the search in effect drives Fi*Pn toward Pu.
                        mf_As = (mf_Mu / mf_Fi - mf_Cc * fDist_Centro_Hormigon) / (fEs * (mf_H / 2 - mf_D) + fRelacionArmaduras * (fEs1 - mf_FEstrellaCDesc) * (mf_H / 2 - mf_D1))
                        If mf_As < 0.0 Then
                            mf_As = 0
                            mf_Cs = 0
                            mf_Ts = 0
                        ElseIf fEs > 0.0 Then
                            mf_Cs = mf_As * fEs + fRelacionArmaduras * mf_As * (fEs1 - mf_FEstrellaCDesc)
                            mf_Ts = 0
                        Else
                            mf_Cs = fRelacionArmaduras * mf_As * (fEs1 - mf_FEstrellaCDesc)
                            mf_Ts = mf_As * fEs
                        End If

                        mf_Pn = mf_Cc + mf_Cs + mf_Ts
                        mf_Pn_max = mf_CoeficReduccionCompresionPura * (mf_FEstrellaC * mf_Area_Seccion + mf_As * (1.0# + fRelacionArmaduras) * (mf_fy - mf_FEstrellaCDesc))

                        ' Nominal axial force is capped at the reduced pure-compression strength.
                        If mf_Pn > mf_Pn_max Then mf_Pn = mf_Pn_max
                        mf_Mn = mf_Mu / mf_Fi
                    Else    ' Barras no comprimidas
                        ' With equal layer forces per unit As, axial balance replaces the moment
                        ' equation and Mn is just the concrete couple.
                        If fEs = fRelacionArmaduras * fEs1 Then
                            mf_As = (mf_Pu / mf_Fi - mf_Cc) / (fEs * (1.0# + fRelacionArmaduras))
                            mf_Cs = 0
                            mf_Ts = mf_As * fEs * (1.0# + fRelacionArmaduras)
                            mf_Pn = mf_Pu / mf_Fi
                            mf_Mn = mf_Cc * fDist_Centro_Hormigon
                        Else
                            ' Same moment equation without the displaced-concrete term, since
                            ' neither layer lies inside the block.
                            mf_As = (mf_Mu / mf_Fi - mf_Cc * fDist_Centro_Hormigon) / (fEs * (mf_H / 2 - mf_D) + fRelacionArmaduras * fEs1 * (mf_H / 2 - mf_D1))

                            If mf_As < 0.0 Then
                                mf_As = 0
                                mf_Cs = 0
                                mf_Ts = 0
                            ElseIf fEs > 0.0 AndAlso fEs1 > 0.0 Then
                                mf_Cs = mf_As * (fEs + fRelacionArmaduras * fEs1)
                                mf_Ts = 0
                            ElseIf fEs > 0.0 AndAlso fEs1 < 0.0 Then
                                mf_Cs = mf_As * fEs
                                mf_Ts = mf_As * fRelacionArmaduras * fEs1
                            ElseIf fEs < 0.0 AndAlso fEs1 > 0.0 Then
                                mf_Cs = mf_As * fRelacionArmaduras * fEs1
                                mf_Ts = mf_As * fEs
                            Else
                                mf_Cs = 0
                                mf_Ts = mf_As * (fEs + fRelacionArmaduras * fEs1)
                            End If

                            mf_Pn = mf_Cc + mf_Cs + mf_Ts
                            mf_Pn_max = mf_CoeficReduccionCompresionPura * (mf_FEstrellaC * mf_Area_Seccion + mf_As * (1.0# + fRelacionArmaduras) * (mf_fy - mf_FEstrellaCDesc))
                            If mf_Pn > mf_Pn_max Then mf_Pn = mf_Pn_max
                            mf_Mn = mf_Mu / mf_Fi
                        End If
                    End If
                Else
                    If fEs = fRelacionArmaduras * fEs1 Then
                        mf_Mn = mf_Cc * fDist_Centro_Hormigon
                        ' A block over the full height gives Pn = 1e16, so Fi*Pn exceeds Pu and
                        ' the search moves toward more tension strain.
                        If mf_a = mf_H Then
                            mf_Pn = 1.0E+16
                        Else
                            mf_As = (mf_Pu / mf_Fi - mf_Cc) / ((fEs - mf_FEstrellaCDesc) * (1.0# + fRelacionArmaduras))

                            ' f2 is the area the pure-compression formula needs; As is raised to
                            ' at least that.
                            f2 = (mf_Pu / mf_Fi / mf_CoeficReduccionCompresionPura - mf_Area_Seccion * mf_FEstrellaC) / ((fEs - mf_FEstrellaCDesc) * (1.0# + fRelacionArmaduras))
                            If mf_As < f2 Then
                                mf_As = f2
                                mf_Pn = mf_Pu / mf_Fi
                            Else
                                mf_Pn = mf_Pu / mf_Fi
                            End If
                            mf_Pn_max = mf_CoeficReduccionCompresionPura * (mf_FEstrellaC * mf_Area_Seccion + mf_As * (1.0# + fRelacionArmaduras) * (mf_fy - mf_FEstrellaCDesc))
                            If mf_Pn > mf_Pn_max Then mf_Pn = mf_Pn_max
                        End If
                    Else
                        ' Both layers lie in the compressed zone, so both lose the displaced
                        ' concrete stress.
                        mf_As = (mf_Mu / mf_Fi - mf_Cc * fDist_Centro_Hormigon) / ((fEs - mf_FEstrellaCDesc) * (mf_H / 2 - mf_D) + fRelacionArmaduras * (fEs1 - mf_FEstrellaCDesc) * (mf_H / 2 - mf_D1))
                        If mf_As < 0 Then mf_As = 0
                        mf_Pn = mf_Cc + mf_As * (fEs - mf_FEstrellaCDesc) + fRelacionArmaduras * mf_As * (fEs1 - mf_FEstrellaCDesc)
                        mf_Pn_max = mf_CoeficReduccionCompresionPura * (mf_FEstrellaC * mf_Area_Seccion + mf_As * (1.0# + fRelacionArmaduras) * (mf_fy - mf_FEstrellaCDesc))
                        If mf_Pn > mf_Pn_max Then mf_Pn = mf_Pn_max
                        mf_Mn = mf_Mu / mf_Fi
                    End If
                    ' Cs holds the whole net steel force and Ts is zero.
                    mf_Cs = mf_As * (fEs - mf_FEstrellaCDesc) + fRelacionArmaduras * mf_As * (fEs1 - mf_FEstrellaCDesc)
                    mf_Ts = 0
                End If
            Else    ' Caso de flexo-compresion
                ' The nonlinear curve fills the full depth c, so a equals c.
                mf_a = mf_c
                ' With r = eps_c/eps_cu, f3 = ln(1+r²)/r is the mean of 2x/(1+x²) over 0..r, and
                ' k2 = 1 - 2(r - atan r)/(r² f3) is the depth of the resultant below the face as a
                ' fraction of c. For r = 1: f3 ≈ 0.693 and k2 ≈ 1 - 0.429/0.693 ≈ 0.38.
                Dim f3 As Double = Log(1 + (mf_Epsilon_c / fEpsilon_c_cu) ^ 2) / (mf_Epsilon_c / fEpsilon_c_cu)
                mf_k2 = 1 - 2 * ((mf_Epsilon_c / fEpsilon_c_cu) - Atan(mf_Epsilon_c / fEpsilon_c_cu)) / ((mf_Epsilon_c / fEpsilon_c_cu) ^ 2) / f3
                '*Longitud del brazo de palanca del par formado por las fuerzas de tracc y de compresión del hormigón.
                fDist_Centro_Hormigon = mf_H / 2 - mf_k2 * mf_c
                ' Mean stress is f3 times a peak of 0.9 fpc.
                mf_fc = f3 * 0.9 * mf_fpc
                mf_Cc = mf_fc * mf_c * mf_Bw
                ' Here As comes from axial balance and Mn from the resulting forces, the reverse
                ' of the block branch.
                mf_As = (mf_Pu / mf_Fi - mf_Cc) / (fEs + fRelacionArmaduras * fEs1)
                If fEs > 0.0 AndAlso fEs1 > 0.0 Then
                    mf_Cs = mf_As * (fEs + fRelacionArmaduras * fEs1)
                    mf_Ts = 0
                ElseIf fEs > 0.0 AndAlso fEs1 < 0.0 Then
                    mf_Cs = mf_As * fEs
                    mf_Ts = mf_As * fRelacionArmaduras * fEs1
                ElseIf fEs < 0.0 AndAlso fEs1 > 0.0 Then
                    mf_Cs = mf_As * fRelacionArmaduras * fEs1
                    mf_Ts = mf_As * fEs
                Else
                    mf_Cs = 0
                    mf_Ts = mf_As * (fEs + fRelacionArmaduras * fEs1)
                End If

                mf_Pn = mf_Cc + mf_Cs + mf_Ts
                ' Calculo el momento resistente nominal
                mf_Mn = mf_Cc * fDist_Centro_Hormigon + mf_Cs * (mf_H / 2 - mf_D1) - mf_Ts * (mf_H / 2 - mf_D1s)
            End If

            ' Comprobacion del Eje Neutro
            If Abs(mf_Fi * mf_Pn - mf_Pu) < 0.0000001 AndAlso Abs(mf_Fi * mf_Mn - mf_Mu) < 0.0000001 Then    ' Si son iguales salgo
                ' Both axial and moment match within 1e-7.
                Exit Do
            ElseIf (mf_Fi * mf_Pn - mf_Pu > 0.0000001) OrElse (mf_Fi * mf_Mn - mf_Mu > 0.0000001) Then
                ' Capacity above demand. If the last move lowered the strain, the target was
                ' crossed: undo it, cut the step by ten and retake it. From the start, 0.001
                ' becomes 0.001 + 0.0005 - 0.00005 = 0.00145.
                If bubo_cambio Then
                    ' Comprobacion condicion de corte:
                    If Abs(fDelta_Epsilon - 0.000000005) < 0.000000001 OrElse Abs(fE - 0.000000005) < 0.000000001 Then Exit Do
                    'Cambio la direccion de la delta epsilon
                    If mf_Epsilon_s = mf_Epsilon_s_Max Then
                        ' At the strain limit the concrete strain is refined the same way instead.
                        mf_Epsilon_c += fE     '  Reduzco el espesor del bloque de compresiones
                        fE /= 10
                        mf_Epsilon_c -= fE
                    Else
                        mf_Epsilon_s += fDelta_Epsilon
                        fDelta_Epsilon /= 10
                        mf_Epsilon_s -= fDelta_Epsilon
                        If mf_Epsilon_s >= mf_Epsilon_s_Max Then mf_Epsilon_s = mf_Epsilon_s_Max
                    End If
                    bubo_cambio = False
                Else
                    ' Otherwise keep raising the tension strain up to its limit, then make the
                    ' concrete strain less compressive.
                    If mf_Epsilon_s < mf_Epsilon_s_Max Then
                        mf_Epsilon_s += fDelta_Epsilon
                        If mf_Epsilon_s > mf_Epsilon_s_Max Then mf_Epsilon_s = mf_Epsilon_s_Max
                    Else
                        mf_Epsilon_c += fE     '  Reduzco el espesor del bloque de compresiones
                        If mf_Epsilon_c > mf_Epsilon_s_Max Then mf_Epsilon_c = mf_Epsilon_s_Max
                    End If
                    cambio_dir_fDelta_Epsilon = True
                End If
            Else
                ' Capacity below demand after an upward move: undo it and retake a tenth of the
                ' step.
                If cambio_dir_fDelta_Epsilon Then
                    ' Comprobacion condicion de corte:
                    If Abs(fDelta_Epsilon - 0.000000005) < 0.000000001 OrElse Abs(fE - 0.000000005) < 0.000000001 Then Exit Do
                    'Cambio la direccion de la delta epsilon
                    If mf_Epsilon_s < mf_Epsilon_s_Max Then
                        mf_Epsilon_s -= fDelta_Epsilon
                        fDelta_Epsilon /= 10
                        mf_Epsilon_s += fDelta_Epsilon
                    Else
                        mf_Epsilon_c -= fE
                        fE /= 10
                        mf_Epsilon_c += fE
                    End If
                    cambio_dir_fDelta_Epsilon = False
                Else
                    ' Otherwise move back: the concrete strain returns toward -0.003 first, then
                    ' the tension strain drops, floored at -0.003 (full compression).
                    If mf_Epsilon_c = -0.003 Then
                        mf_Epsilon_s -= fDelta_Epsilon
                        If mf_Epsilon_s < -0.003 Then mf_Epsilon_s = -0.003
                    Else
                        mf_Epsilon_c -= fE
                        If mf_Epsilon_c < -0.003 Then mf_Epsilon_c = -0.003
                    End If
                    bubo_cambio = True
                End If
            End If
        Loop

        If mf_As < 0.0 Then mf_As = 0.0

        ' Second layer follows the fixed ratio.
        mf_A1s = fRelacionArmaduras * mf_As
    End Sub

    ''' <summary>
    ''' Rutina de dimensionamiento de una seccion circular
    ''' </summary>
    Public Sub Seccion_Circular_Dimensionamiento()
        ' Finds one area per bar, fFEstrella_a_Epsilon, for a ring of mi_Barras_Cantidad equal
        ' bars whose ordinates mf_Barra_Y(i,0) run from the centre toward the compressed face, so
        ' a bar's depth is H/2 - Y. The two direction flags start False.
        Dim bBusca_Hacia_Abajo As Boolean
        Dim bCambio_de_Direccion As Boolean
        Dim fDelta_Epsilon As Double
        Dim fMomento_Hormigon As Double                  ' Momento del bloque comprimido de hormigon respecto al centro de la seccion
        Dim fFEstrella_a_Epsilon As Double
        Dim fE As Double
        Dim fArg As Double
        Dim fH_medios As Double

        ' Inicializo bandera de error
        mb_Error = False
        ms_MensajeError = ""
        ms_Mensaje = ""

        fH_medios = mf_H / 2.0                                       ' Altura de la cara de compresion al centro de gravedad

        ' H = 60 with the most tensioned bar at Y = -25 gives 30 + 25 = 55.
        mf_Altura_Util = fH_medios - mf_Barra_Y(mi_Barra_Mas_Traccionada, 0)   ' Altura util tomada desde el borde comprimido a la barra mas traccionada  

        ' Tension under the CON_EPSILON_S_INFINITO limit skips the direct path and goes to the
        ' search.
        If mf_Mu = 0 AndAlso Not ((mf_Pu < 0) AndAlso (mf_Epsilon_s_Max = CON_EPSILON_S_INFINITO)) Then
            If mf_Pu > 0 Then      ' Estado de compresion pura
                mf_c = CON_EJE_NEUTRO_INFINITO
                mf_a = mf_H
                mf_k2 = 0.5
                mf_Epsilon_c = -0.003
                mf_Epsilon_s = -0.003
                For lBarra As Integer = 0 To mi_Barras_Cantidad - 1
                    mf_Barras_Epsilon(lBarra) = -0.003
                    mf_Barras_Sigma(lBarra) = mf_fy
                Next

                ' Fi formula is picked by tie type, closed ties or spirals.
                If mb_EstribosCerrados Then
                    mf_Fi = FiCalculoEstribosCerrados(mf_Epsilon_s)
                Else    ' Estribos Cilindricos
                    mf_Fi = FiCalculoZunchos(mf_Epsilon_s)
                End If

                ' Squash-load balance as for the rectangle, split over n bars; negative means
                ' concrete alone suffices.
                fFEstrella_a_Epsilon = (mf_Pu / mf_Fi / mf_CoeficReduccionCompresionPura - mf_FEstrellaC * mf_Area_Seccion) / (mf_fy - mf_FEstrellaCDesc) / mi_Barras_Cantidad
                If fFEstrella_a_Epsilon < 0.0 Then fFEstrella_a_Epsilon = 0.0   ' Las barras en compresion tenerlas en cuenta
                mf_Cc = mf_Area_Seccion * mf_FEstrellaC ' La seccion no resiste traccion 
            Else
                mf_c = -CON_EJE_NEUTRO_INFINITO
                mf_a = 0
                mf_Epsilon_c = mf_Epsilon_s_Max
                mf_Epsilon_s = mf_Epsilon_s_Max
                For lBarra As Integer = 0 To mi_Barras_Cantidad - 1
                    mf_Barras_Epsilon(lBarra) = mf_Epsilon_s_Max
                    mf_Barras_Sigma(lBarra) = -mf_fy
                Next

                If mb_EstribosCerrados Then
                    mf_Fi = FiCalculoEstribosCerrados(mf_Epsilon_s)
                Else    ' Estribos Cilindricos
                    mf_Fi = FiCalculoZunchos(mf_Epsilon_s)
                End If

                ' Every bar yields in tension and carries an equal share.
                fFEstrella_a_Epsilon = -mf_Pu / mf_Fi / mf_fy / mi_Barras_Cantidad
                mf_Cc = 0.0
            End If

            mf_Pn_max = mf_CoeficReduccionCompresionPura * (mf_FEstrellaC * mf_Area_Seccion + (mf_fy - mf_FEstrellaCDesc) * fFEstrella_a_Epsilon * mi_Barras_Cantidad)
            If mf_Pu > 0 Then
                mf_Pn = mf_Pn_max
            Else
                ' -fy times the total area, which equals Pu/Fi.
                mf_Pn = -mf_fy * fFEstrella_a_Epsilon * mi_Barras_Cantidad
            End If
            mf_Mn = 0.0
        Else
            ' Asumo valor deformacion de barras mas traccionadas. 
            If mf_Pu > 0 Then
                ' Starting tension strain is 0.005 here, with the face at -0.003.
                mf_Epsilon_s = 0.001
                mf_Epsilon_c = -0.003                            'Siempre al principio 3 por mil
            Else
                mf_Epsilon_s = 0.005
                mf_Epsilon_c = -0.003                            'Siempre al principio 3 por mil
            End If


            ' Inicializo valores auxiliares para la interacion
            fDelta_Epsilon = 0.0005
            fE = 0.0005

            ' Comienzo de la interacion
            Do
                ' Calculo los valores del bloque de proporcionalidad del hormigon. Caso boca arriba
                If mf_Epsilon_c < 0 Then
                    ' Same similar-triangle rule, using the effective depth to the most tensioned
                    ' bar.
                    mf_c = (fH_medios - mf_Barra_Y(mi_Barra_Mas_Traccionada, 0)) / (1.0# - mf_Epsilon_s / mf_Epsilon_c)
                    mf_a = mf_Beta1 * mf_c
                    If mf_a > mf_H Then mf_a = mf_H
                    If (mf_a < fH_medios) Then
                        ' fArg is the half-angle of the circular segment of depth a: cos θ = (R -
                        ' a)/R with R = H/2.
                        fArg = Acos((fH_medios - mf_a) / fH_medios)
                    Else
                        fArg = PI - Acos((mf_a - fH_medios) / fH_medios)
                    End If
                    ' Segment area is R²(θ - sinθcosθ) with R² = H²/4, and its first moment about
                    ' the centre is 2/3·R³sin³θ = H³sin³θ/12. With a = R, θ = π/2, so Cc covers
                    ' half the circle and the moment is H³/12 times f*c.
                    mf_Cc = mf_H ^ 2 * (fArg - Sin(fArg) * Cos(fArg)) / 4.0# * mf_FEstrellaC
                    fMomento_Hormigon = mf_H ^ 3 * Sin(fArg) ^ 3 / 12.0# * mf_FEstrellaC
                Else
                    ' A non-compressive face strain means no concrete force.
                    mf_Cc = 0.0
                    fMomento_Hormigon = 0.0
                End If


                ' Calculo las variables integrales mf_Fi y mf_Mn
                Dim fSigma_Cf As Double = 0.0
                ' Sums per unit bar area: fSigma_Af = Σσ and fSigma_Cf = ΣσY. Since all bars share
                ' one area A, Pn = Cc + A·Σσ and Mn = concrete moment + A·ΣσY.
                Dim fSigma_Af As Double = 0.0
                For lBarra As Integer = 0 To mi_Barras_Cantidad - 1
                    ' Linear strain from the face; near c = 0 the tension strain is scaled by
                    ' depth over effective depth to avoid dividing by c.
                    If Abs(mf_c) > 0.000001 Then
                        mf_Barras_Epsilon(lBarra) = mf_Epsilon_c * (1.0# - (fH_medios - mf_Barra_Y(lBarra, 0)) / mf_c)
                    Else
                        mf_Barras_Epsilon(lBarra) = mf_Epsilon_s / mf_Altura_Util * (fH_medios - mf_Barra_Y(lBarra, 0))
                    End If

                    mf_Barras_Sigma(lBarra) = -mf_Es * mf_Barras_Epsilon(lBarra)
                    If mf_Barras_Sigma(lBarra) > mf_fy Then
                        mf_Barras_Sigma(lBarra) = mf_fy
                    ElseIf mf_Barras_Sigma(lBarra) < -mf_fy Then
                        mf_Barras_Sigma(lBarra) = -mf_fy
                    End If
                    ' Bars within the block lose the displaced concrete stress.
                    If (fH_medios - mf_Barra_Y(lBarra, 0)) < mf_a Then
                        fSigma_Cf += (mf_Barras_Sigma(lBarra) - mf_FEstrellaCDesc) * mf_Barra_Y(lBarra, 0)
                        fSigma_Af += (mf_Barras_Sigma(lBarra) - mf_FEstrellaCDesc)
                    Else
                        fSigma_Cf += mf_Barras_Sigma(lBarra) * mf_Barra_Y(lBarra, 0)
                        fSigma_Af += mf_Barras_Sigma(lBarra)
                    End If
                Next

                ' Calculo coeficiente de minoración
                If mb_EstribosCerrados Then
                    mf_Fi = FiCalculoEstribosCerrados(mf_Epsilon_s)
                Else    ' Estribos Cilindricos
                    mf_Fi = FiCalculoZunchos(mf_Epsilon_s)
                End If

                If Abs(fSigma_Cf) > 0.00001 Then    ' La distancia de las armaduras mf_c al centro es distinto de cero
                    ' A comes from the moment equation, floored at zero, and Mn is set to Mu/Fi,
                    ' leaving the axial force to be matched.
                    fFEstrella_a_Epsilon = (mf_Mu / mf_Fi - fMomento_Hormigon) / fSigma_Cf
                    If fFEstrella_a_Epsilon < 0.0 Then fFEstrella_a_Epsilon = 0.0   ' Las barras en compresion tenerlas en cuenta
                    mf_Pn = fSigma_Af * fFEstrella_a_Epsilon + mf_Cc
                    mf_Mn = mf_Mu / mf_Fi
                    mf_Pn_max = mf_CoeficReduccionCompresionPura * (mf_FEstrellaC * mf_Area_Seccion + (mf_fy - mf_FEstrellaCDesc) * fFEstrella_a_Epsilon * mi_Barras_Cantidad)
                    If mf_Pn > mf_Pn_max Then mf_Pn = mf_Pn_max
                Else    ' La distancia de las armaduras mf_c al centro es cero
                    ' With no bar moment and no concrete moment, Pn = 1e16 pushes the search
                    ' toward more tension and A is zero. Otherwise A comes from axial balance and
                    ' Mn is the concrete moment.
                    If Abs(fMomento_Hormigon) < 0.000001 Then
                        mf_Pn = 1.0E+16

                        fFEstrella_a_Epsilon = 0.0
                    Else
                        fFEstrella_a_Epsilon = (mf_Pu / mf_Fi - mf_Cc) / fSigma_Af
                        If fFEstrella_a_Epsilon < 0.0 Then fFEstrella_a_Epsilon = 0.0   ' Las barras en compresion tenerlas en cuenta
                        mf_Pn = mf_Pu / mf_Fi
                        mf_Pn_max = mf_CoeficReduccionCompresionPura * (mf_FEstrellaC * mf_Area_Seccion + (mf_fy - mf_FEstrellaCDesc) * fFEstrella_a_Epsilon * mi_Barras_Cantidad)
                        If mf_Pn > mf_Pn_max Then mf_Pn = mf_Pn_max
                    End If
                    mf_Mn = fMomento_Hormigon
                End If

                ' Comprobacion del Eje Neutro
                If Abs(mf_Fi * mf_Pn - mf_Pu) < 0.000001 AndAlso Abs(mf_Fi * mf_Mn - mf_Mu) < 0.000001 Then
                    ' Both match within 1e-6.
                    Exit Do
                ElseIf (mf_Fi * mf_Pn - mf_Pu > 0.000001) OrElse (mf_Fi * mf_Mn - mf_Mu > 0.000001) Then
                    ' Overshoot after a downward move: undo and cut the tension-strain step by
                    ' ten; only mf_Epsilon_s is refined here.
                    If bCambio_de_Direccion Then
                        ' Comprobacion condicion de corte:
                        If Abs(fDelta_Epsilon - 0.000000005) < 0.000000001 OrElse Abs(fE - 0.000000005) < 0.000000001 Then Exit Do
                        'Cambio la direccion de la delta epsilon
                        mf_Epsilon_s += fDelta_Epsilon
                        fDelta_Epsilon /= 10.0#
                        mf_Epsilon_s -= fDelta_Epsilon
                        bCambio_de_Direccion = False
                    Else
                        'Es peligroso cuando DT_Epsilon_Max es menor que Epsilon_S1_Min
                        If mf_Epsilon_s < mf_Epsilon_s_Max Then
                            mf_Epsilon_s += fDelta_Epsilon
                            If mf_Epsilon_s > mf_Epsilon_s_Max Then mf_Epsilon_s = mf_Epsilon_s_Max
                        Else
                            mf_Epsilon_c += fE     '  Reduzco el espesor del bloque de compresiones
                            If mf_Epsilon_c > mf_Epsilon_s_Max Then mf_Epsilon_c = mf_Epsilon_s_Max
                        End If
                        bBusca_Hacia_Abajo = True
                    End If
                Else
                    ' Shortfall after an upward move: undo and cut the step of whichever strain
                    ' moved.
                    If bBusca_Hacia_Abajo Then
                        ' Comprobacion condicion de corte:
                        If Abs(fDelta_Epsilon - 0.000000005) < 0.000000001 OrElse Abs(fE - 0.000000005) < 0.000000001 Then Exit Do
                        'Cambio la direccion de la delta epsilon
                        If mf_Epsilon_s < mf_Epsilon_s_Max Then
                            mf_Epsilon_s -= fDelta_Epsilon
                            fDelta_Epsilon /= 10.0#
                            mf_Epsilon_s += fDelta_Epsilon
                        Else
                            mf_Epsilon_c -= fE
                            fE /= 10.0#
                            mf_Epsilon_c += fE
                        End If
                        bBusca_Hacia_Abajo = False
                    Else
                        ' Otherwise lower the tension strain, floored at -0.003.
                        mf_Epsilon_s -= fDelta_Epsilon
                        If mf_Epsilon_s < -0.003 Then mf_Epsilon_s = -0.003
                        bCambio_de_Direccion = True
                    End If
                End If
            Loop
        End If

        If fFEstrella_a_Epsilon < 0.0 Then
            mf_As = 0.0
        Else
            ' Total steel is the common bar area times the bar count.
            mf_As = fFEstrella_a_Epsilon * mi_Barras_Cantidad
        End If

        ' Inicializo el area de las fibras, es el area desplazada hacia arriba
        mf_Seccion_Area_Barras(0) = 0

        ' Calculo el area de cada barra
        For lBarra As Integer = 0 To mi_Barras_Cantidad - 1
            ' Every bar gets the same area, and mf_Seccion_Area_Barras(0) accumulates their sum.
            mf_Barra_Area(lBarra, 0) = fFEstrella_a_Epsilon
            mf_Seccion_Area_Barras(0) += fFEstrella_a_Epsilon
        Next

        ' Bar areas are filled before this call, which receives the final strain pair.
        Seccion_Circular_Resistencia(0.0, mf_Epsilon_c, mf_Epsilon_s)

    End Sub

End Class
