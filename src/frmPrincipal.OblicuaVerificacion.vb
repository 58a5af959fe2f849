Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Math
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Tries armaduras from iArmaduraMenor upward and stops at the first whose smallest converged
    ''' safety coefficient over the compression rows (Pu &gt; 0) reaches 1. On success it returns
    ''' True with miArmaduraElegida_O set to that armadura; otherwise it returns False and selects
    ''' the last armadura.
    ''' </summary>
    Private Function Oblicua_Calculo_Verificacion_Compresion(ByVal iArmaduraMenor As Integer) As Boolean
        'Criterio: Se verifica que no falle por compresión, para cada armadura y con todos los esfuerzos 
        '          y se elige como resultado de la sección, a aquella armadura para la cual todos los puntos 
        '          de la capacidad sean iguales o mayores a los respectivos esfuerzos.

        Dim iArmadura As Integer
        Dim iRenglon As Integer

        ' These are read before the loop below changes Armadura_Actual.
        mf_Lado_X = mcCalcula_O.Lado_X                                          'Para la salida de Resultados:
        mf_Lado_Y = mcCalcula_O.Lado_Y
        mf_Lado_X_Real = mcCalcula_O.Lado_X_Real
        mf_Lado_Y_Real = mcCalcula_O.Lado_Y_Real
        mf_Diametro = mcCalcula_O.Diametro
        mf_Diametro_Real = mcCalcula_O.Diametro_Real
        mf_Barra_X = mcCalcula_O.Barra_X
        mf_Barra_Y = mcCalcula_O.Barra_Y
        mf_Barra_X_Real = mcCalcula_O.Barra_X_Real
        mf_Barra_Y_Real = mcCalcula_O.Barra_Y_Real
        mf_Barra_Area = mcCalcula_O.Barra_Area
        mf_Area_Total_Barras = mcCalcula_O.Seccion_Area_Barras
        mf_Seccion_Cuantia = mcCalcula_O.Seccion_Cuantia
        mi_Barras_Cantidad_X = mcCalcula_O.Barras_Cantidad_X
        mi_Barras_Cantidad_Y = mcCalcula_O.Barras_Cantidad_Y
        mi_Cantidad_Barras = mcCalcula_O.Barras_Cantidad_Total
        mi_Cantidad_Armaduras = mcCalcula_O.Cantidad_Armaduras
        mi_Barras_Cantidad_Lado_X_Minimo = mcCalcula_O.Barras_Cantidad_Lado_X_Minimo
        mi_Barras_Cantidad_Lado_X_Maximo = mcCalcula_O.Barras_Cantidad_Lado_X_Maximo
        mi_Barras_Cantidad_Lado_Y_Minimo = mcCalcula_O.Barras_Cantidad_Lado_Y_Minimo
        mi_Barras_Cantidad_Lado_Y_Maximo = mcCalcula_O.Barras_Cantidad_Lado_Y_Maximo
        mf_Estribos = mcCalcula_O.Estribos_Diametro

        Oblicua_Calculo_Verificacion_Compresion = False

        For iArmadura = iArmaduraMenor To mcCalcula_O.Cantidad_Armaduras - 1
            mcCalcula_O.Armadura_Actual = iArmadura
            ' This is the marker for "no converged row yet". It is tested by exact equality after
            ' the row loop, so both literals must stay identical.
            mfCoefSeguridadMasDesfavorable_O = 999999999999999.0#
            For iRenglon = 0 To dgvEsfuerzos_O.RowCount - 1
                ' Only compression rows are checked here; rows with Pu <= 0 are left to
                ' Oblicua_Calculo_Verificacion_Traccion.
                If Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(1).Value) > 0 Then
                    If Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(2).Value) < 0 Then
                        ' Moments are checked by magnitude. Dropping the first character removes
                        ' the minus sign, which assumes the sign is the first character. The grid
                        ' cell keeps the positive value afterwards.
                        dgvEsfuerzos_O.Rows(iRenglon).Cells(2).Value = Mid(dgvEsfuerzos_O.Rows(iRenglon).Cells(2).Value, 2)
                    End If
                    If Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(3).Value) < 0 Then
                        dgvEsfuerzos_O.Rows(iRenglon).Cells(3).Value = Mid(dgvEsfuerzos_O.Rows(iRenglon).Cells(3).Value, 2)
                    End If
                    ' Grid values are divided by 1000 before being passed on, so a cell holding
                    ' 250 becomes 0.25.
                    mcCalcula_O.Pu = Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(1).Value) / 1000
                    mcCalcula_O.Mux = Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(2).Value) / 1000
                    mcCalcula_O.Muy = Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(3).Value) / 1000
                    ' Only types 8 and 9 run a verification; any other value runs none for the
                    ' row.
                    Select Case miTipoSeccion_O
                        Case 8       'Rectangular
                            Call mcCalcula_O.Seccion_Rectangular_Verificacion_Oblicua()
                        Case 9       'Circular
                            Call mcCalcula_O.Seccion_Circular_Verificacion()
                    End Select

                    ' Rows that did not converge are ignored, so an armadura whose rows all fail
                    ' to converge cannot pass.
                    If mcCalcula_O.ConvergenciaOK Then
                        ' The signed coefficient is stored but compared by magnitude. The row with
                        ' the smallest magnitude governs, and ties keep the earlier row.
                        If Abs(mcCalcula_O.CoeficienteSeguridad) < Abs(mfCoefSeguridadMasDesfavorable_O) Then
                            mfCoefSeguridadMasDesfavorable_O = mcCalcula_O.CoeficienteSeguridad
                            miEstadoMasDesfavorable_O = iRenglon
                        End If
                    End If
                End If
            Next
            ' If the marker is still in place, no compression row converged or there was none, and
            ' this armadura is not accepted.
            If mfCoefSeguridadMasDesfavorable_O <> 999999999999999.0# Then
                If Abs(mfCoefSeguridadMasDesfavorable_O) >= 1 Then
                    Oblicua_Calculo_Verificacion_Compresion = True
                    Exit For
                End If
            End If
        Next
        ' When the loop ends without Exit For, iArmadura is one past the last index, so the last
        ' index is set explicitly instead.
        If Not (Oblicua_Calculo_Verificacion_Compresion) Then
            miArmaduraElegida_O = mcCalcula_O.Cantidad_Armaduras - 1
        Else
            ' After Exit For, iArmadura still holds the armadura that passed.
            miArmaduraElegida_O = iArmadura
            mcCalcula_O.Armadura_Actual = miArmaduraElegida_O
        End If
    End Function
    ''' <summary>
    ''' Same search as the compression check, over rows with Pu &lt;= 0, so zero axial load is
    ''' handled here. Unlike the compression check, results are used whether or not the calculation
    ''' converged.
    ''' </summary>
    Private Function Oblicua_Calculo_Verificacion_Traccion(ByVal iArmaduraMenor) As Boolean
        'Criterio: Se verifica que no falle por tracción, para cada armadura y con tdos los esfuerzos,
        '          y se elige como resultado de la sección, a aquella armadura para la cual todos los puntos 
        '          de la capacidad sean iguales o mayores a los respectivos esfuerzos.

        Dim iArmadura
        Dim iRenglon As Integer

        mf_Lado_X = mcCalcula_O.Lado_X                                          'Para la salida de Resultados:
        mf_Lado_Y = mcCalcula_O.Lado_Y
        mf_Lado_X_Real = mcCalcula_O.Lado_X_Real
        mf_Lado_Y_Real = mcCalcula_O.Lado_Y_Real
        mf_Diametro = mcCalcula_O.Diametro
        mf_Diametro_Real = mcCalcula_O.Diametro_Real
        mf_Barra_X = mcCalcula_O.Barra_X
        mf_Barra_Y = mcCalcula_O.Barra_Y
        mf_Barra_X_Real = mcCalcula_O.Barra_X_Real
        mf_Barra_Y_Real = mcCalcula_O.Barra_Y_Real
        mf_Barra_Area = mcCalcula_O.Barra_Area
        mf_Area_Total_Barras = mcCalcula_O.Seccion_Area_Barras
        mf_Seccion_Cuantia = mcCalcula_O.Seccion_Cuantia
        mi_Barras_Cantidad_X = mcCalcula_O.Barras_Cantidad_X
        mi_Barras_Cantidad_Y = mcCalcula_O.Barras_Cantidad_Y
        mi_Cantidad_Barras = mcCalcula_O.Barras_Cantidad_Total
        mi_Cantidad_Armaduras = mcCalcula_O.Cantidad_Armaduras
        mi_Barras_Cantidad_Lado_X_Minimo = mcCalcula_O.Barras_Cantidad_Lado_X_Minimo
        mi_Barras_Cantidad_Lado_X_Maximo = mcCalcula_O.Barras_Cantidad_Lado_X_Maximo
        mi_Barras_Cantidad_Lado_Y_Minimo = mcCalcula_O.Barras_Cantidad_Lado_Y_Minimo
        mi_Barras_Cantidad_Lado_Y_Maximo = mcCalcula_O.Barras_Cantidad_Lado_Y_Maximo
        mf_Estribos = mcCalcula_O.Estribos_Diametro

        Oblicua_Calculo_Verificacion_Traccion = False
        For iArmadura = iArmaduraMenor To mcCalcula_O.Cantidad_Armaduras - 1
            mcCalcula_O.Armadura_Actual = iArmadura
            ' With no row of Pu <= 0 this sentinel is never replaced. Its magnitude passes the
            ' test below, so the first armadura tried is accepted.
            mfCoefSeguridadMasDesfavorable_O = 999999999999999.0#
            For iRenglon = 0 To dgvEsfuerzos_O.RowCount - 1
                If Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(1).Value) <= 0 Then
                    If Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(2).Value) < 0 Then
                        dgvEsfuerzos_O.Rows(iRenglon).Cells(2).Value = Mid(dgvEsfuerzos_O.Rows(iRenglon).Cells(2).Value, 2)
                    End If
                    If Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(3).Value) < 0 Then
                        dgvEsfuerzos_O.Rows(iRenglon).Cells(3).Value = Mid(dgvEsfuerzos_O.Rows(iRenglon).Cells(3).Value, 2)
                    End If
                    mcCalcula_O.Pu = Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(1).Value) / 1000
                    mcCalcula_O.Mux = Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(2).Value) / 1000
                    mcCalcula_O.Muy = Val(dgvEsfuerzos_O.Rows(iRenglon).Cells(3).Value) / 1000
                    Select Case miTipoSeccion_O
                        Case 8       'Rectangular
                            Call mcCalcula_O.Seccion_Rectangular_Verificacion_Oblicua()
                        Case 9       'Circular
                            Call mcCalcula_O.Seccion_Circular_Verificacion()
                    End Select

                    If Abs(mcCalcula_O.CoeficienteSeguridad) < Abs(mfCoefSeguridadMasDesfavorable_O) Then
                        mfCoefSeguridadMasDesfavorable_O = mcCalcula_O.CoeficienteSeguridad
                        miEstadoMasDesfavorable_O = iRenglon
                    End If
                End If
            Next
            ' The test is on the smallest coefficient magnitude among the rows; its sign is not
            ' considered.
            If (Abs(mfCoefSeguridadMasDesfavorable_O)) >= 1 Then
                Oblicua_Calculo_Verificacion_Traccion = True
                Exit For
            End If
        Next
        ' As in the compression check, iArmadura is past the range after a full loop, hence the
        ' explicit last index.
        If Not (Oblicua_Calculo_Verificacion_Traccion) Then
            miArmaduraElegida_O = mcCalcula_O.Cantidad_Armaduras - 1
        Else
            miArmaduraElegida_O = iArmadura
            mcCalcula_O.Armadura_Actual = miArmaduraElegida_O
        End If
    End Function

    ''' <summary>
    ''' Checks each load row of dgvEsfuerzos_V with armadura 0 and finds the row with the smallest
    ''' safety coefficient magnitude. That row is then re-run so the calculator's result fields
    ''' describe it. Returns False when no row was chosen, True otherwise.
    ''' </summary>
    Private Function Verificacion_V() As Boolean
        Dim Pu As Double
        Dim Mux As Double
        Dim iRenglon As Integer
        Dim iBarra_Aux As Integer
        Dim bIintercambio() As Boolean

        ' One flag per row, set when that row was solved on the mirrored section.
        ReDim bIintercambio(dgvEsfuerzos_V.RowCount - 1)

        'Criterio de Verificación:
        '   El estado más desfavorable será aquel que arroje el menor coeficiente de seguridad ante los esfuerzos
        '   ingresados.

        mbBordeInferiorMasComprimido = False

        miEstadoMasDesfavorable_V = -1                              'Se Inicializa
        mfCoefSeguridadMasDesfavorable_V = 999999999999999.0#
        mcCalcula_V.Armadura_Actual = 0
        For iRenglon = 0 To dgvEsfuerzos_V.RowCount - 1
            Pu = Val(dgvEsfuerzos_V.Rows(iRenglon).Cells(1).Value) / 1000
            Mux = Val(dgvEsfuerzos_V.Rows(iRenglon).Cells(2).Value) / 1000

            mcCalcula_V.Pu = Pu                                             'Se Asignan los valores a la clase mcCalcula_V
            mcCalcula_V.Mux = Mux

            ' A False result from the first call leads to a second call with the flag argument set
            ' to True.
            If Not (mcCalcula_V.Verificacion_Recta(miTipoSeccion_V, False, mbTratarComoColumna)) Then
                Call mcCalcula_V.Verificacion_Recta(miTipoSeccion_V, True, mbTratarComoColumna)
            End If
            ' If the row did not converge, the section is mirrored and the moment sign reversed,
            ' then checked again. Mirroring negates every bar's Y and swaps the most and least
            ' tensioned bar indices. For type 6 it also flips Yg and Hf and exchanges B and Bw.
            If Not (mcCalcula_V.ConvergenciaOK) Then
                For iBarra_Aux = 0 To mcCalcula_V.Barras_Cantidad_Total(0) - 1
                    mcCalcula_V.Barra_Y(iBarra_Aux, 0) = -(mcCalcula_V.Barra_Y(iBarra_Aux, 0))
                Next
                iBarra_Aux = mcCalcula_V.Barra_Menos_Traccionada
                mcCalcula_V.Barra_Menos_Traccionada = mcCalcula_V.Barra_Mas_Traccionada
                mcCalcula_V.Barra_Mas_Traccionada = iBarra_Aux
                If miTipoSeccion_V = 6 Then
                    mcCalcula_V.Yg = mcCalcula_V.H - mcCalcula_V.Yg                         'Yg=H-Yg      
                    mcCalcula_V.Bw = Val(txtB_V.Text)                                'Bw=B
                    mcCalcula_V.B = Val(txtBw_V.Text)                               'B=Bw
                    ' After mirroring, Hf is measured from the other edge; with H 60 and Hf 12 it
                    ' becomes 48.
                    mcCalcula_V.Hf = Val(txtH_V.Text) - Val(txtHf_V.Text)
                End If
                mcCalcula_V.Mux = -Mux
                bIintercambio(iRenglon) = True
                If Not (mcCalcula_V.Verificacion_Recta(miTipoSeccion_V, False, mbTratarComoColumna)) Then
                    Call mcCalcula_V.Verificacion_Recta(miTipoSeccion_V, True, mbTratarComoColumna)
                End If
                ' The mirror is undone right after the check. Negating and swapping a second time
                ' restores the original bars, and the text boxes restore Bw, B and Hf.
                For iBarra_Aux = 0 To mcCalcula_V.Barras_Cantidad_Total(0) - 1
                    mcCalcula_V.Barra_Y(iBarra_Aux, 0) = -(mcCalcula_V.Barra_Y(iBarra_Aux, 0))
                Next
                iBarra_Aux = mcCalcula_V.Barra_Menos_Traccionada
                mcCalcula_V.Barra_Menos_Traccionada = mcCalcula_V.Barra_Mas_Traccionada
                mcCalcula_V.Barra_Mas_Traccionada = iBarra_Aux
                If miTipoSeccion_V = 6 Then
                    mcCalcula_V.Yg = mcCalcula_V.H - mcCalcula_V.Yg                         'Yg=H-Yg      
                    mcCalcula_V.Bw = Val(txtBw_V.Text)                               'Bw=BwTotal
                    mcCalcula_V.B = Val(txtB_V.Text)                                'B=BTotal  
                    mcCalcula_V.Hf = Val(txtHf_V.Text)
                End If
                ' MnX was computed for the reversed moment, so its sign is turned back to match
                ' the original Mux.
                mcCalcula_V.MnX = -(mcCalcula_V.MnX)
            End If

            If Abs(mcCalcula_V.CoeficienteSeguridad) < Abs(mfCoefSeguridadMasDesfavorable_V) Then
                mfCoefSeguridadMasDesfavorable_V = mcCalcula_V.CoeficienteSeguridad
                miEstadoMasDesfavorable_V = iRenglon
            End If
        Next

        'Cuando se termina todo el ciclo anterior, se conoce cuál fue el renglón de esfuerzos más desfavorable y se lo
        'verifica nuevamente, porque las variables de resultados fueron sobreescritas. Al final quedan con los datos
        'del más desfavorable.
        If miEstadoMasDesfavorable_V = -1 Then Return False
        Pu = Val(dgvEsfuerzos_V.Rows(miEstadoMasDesfavorable_V).Cells(1).Value) / 1000
        Mux = Val(dgvEsfuerzos_V.Rows(miEstadoMasDesfavorable_V).Cells(2).Value) / 1000

            ' Muy is zeroed for this re-run.
            mcCalcula_V.Pu = Pu
            mcCalcula_V.Mux = Mux
            mcCalcula_V.Muy = 0

        ' The governing row is re-run under the same mirroring it needed in the loop.
        ' mbBordeInferiorMasComprimido records whether that was the case.
        If bIintercambio(miEstadoMasDesfavorable_V) Then
            For iBarra_Aux = 0 To mcCalcula_V.Barras_Cantidad_Total(0) - 1
                mcCalcula_V.Barra_Y(iBarra_Aux, 0) = -(mcCalcula_V.Barra_Y(iBarra_Aux, 0))
            Next
            iBarra_Aux = mcCalcula_V.Barra_Menos_Traccionada
            mcCalcula_V.Barra_Menos_Traccionada = mcCalcula_V.Barra_Mas_Traccionada
            mcCalcula_V.Barra_Mas_Traccionada = iBarra_Aux
            If miTipoSeccion_V = 6 Then
                mcCalcula_V.Yg = mcCalcula_V.H - mcCalcula_V.Yg                         'Yg=H-Yg      
                mcCalcula_V.Bw = Val(txtB_V.Text)                                'Bw=B
                mcCalcula_V.B = Val(txtBw_V.Text)                               'B=Bw
                mcCalcula_V.Hf = Val(txtH_V.Text) - Val(txtHf_V.Text)
            End If
            mcCalcula_V.Mux = -Mux
            mbBordeInferiorMasComprimido = True
        Else
            mbBordeInferiorMasComprimido = False
        End If

        ' Same two-call pattern as in the loop. Convergence is not tested here, since the row's
        ' flag already decides the mirroring.
        If Not (mcCalcula_V.Verificacion_Recta(miTipoSeccion_V, False, mbTratarComoColumna)) Then
            Call mcCalcula_V.Verificacion_Recta(miTipoSeccion_V, True, mbTratarComoColumna)
        End If

        ' The section is restored as in the loop, so later calculations see the unmirrored
        ' geometry.
        If bIintercambio(miEstadoMasDesfavorable_V) Then
            For iBarra_Aux = 0 To mcCalcula_V.Barras_Cantidad_Total(0) - 1
                mcCalcula_V.Barra_Y(iBarra_Aux, 0) = -(mcCalcula_V.Barra_Y(iBarra_Aux, 0))
            Next
            iBarra_Aux = mcCalcula_V.Barra_Menos_Traccionada
            mcCalcula_V.Barra_Menos_Traccionada = mcCalcula_V.Barra_Mas_Traccionada
            mcCalcula_V.Barra_Mas_Traccionada = iBarra_Aux
            If miTipoSeccion_V = 6 Then
                mcCalcula_V.Yg = mcCalcula_V.H - mcCalcula_V.Yg                         'Yg=H-Yg      
                mcCalcula_V.Bw = Val(txtBw_V.Text)                               'Bw=BwTotal
                mcCalcula_V.B = Val(txtB_V.Text)                                'B=BTotal                         
                mcCalcula_V.Hf = Val(txtHf_V.Text)
            End If
            mcCalcula_V.MnX = -(mcCalcula_V.MnX)
        End If

        ' These are read after the re-run, so they belong to the governing row.
        mf_Altura_Util = mcCalcula_V.Altura_Util                                'Para la salida de Resultados:
        mf_c = mcCalcula_V.C
        mf_a = mcCalcula_V.a
        mf_Alfa1 = mcCalcula_V.Alfa1
        mf_Beta1 = mcCalcula_V.Beta1
        mf_fpc = mcCalcula_V.fpc
        mf_fy = mcCalcula_V.fy
        mf_k2 = mcCalcula_V.k2
        mf_fc = mcCalcula_V.fc
        mfEpsilon_s = mcCalcula_V.Epsilon_s
        mfEpsilon_c = mcCalcula_V.Epsilon_c
        mfFi = mcCalcula_V.CoeficienteFi

        ' Taken from the re-run rather than the loop minimum, so it matches the other result
        ' fields.
        mfCoefSeguridadMasDesfavorable_V = mcCalcula_V.CoeficienteSeguridad
        ' The governing row is selected, made current and scrolled into view.
        If miEstadoMasDesfavorable_V <> -1 Then
            dgvEsfuerzos_V.Rows(miEstadoMasDesfavorable_V).Selected = True
            dgvEsfuerzos_V.CurrentCell = dgvEsfuerzos_V.Rows(miEstadoMasDesfavorable_V).Cells(0)
            dgvEsfuerzos_V.FirstDisplayedScrollingRowIndex = miEstadoMasDesfavorable_V
        End If

        Verificacion_V = True
    End Function
    ''' <summary>
    ''' Fills the corner-diameter combo from the range columns, skipping zero entries.
    ''' </summary>
    Private Sub ArmaduraEsquinaLlenar_O()
        Dim iBarra_Diametro_Columna As Integer

        cboEsquinaDiametro_O.Items.Clear()
        For iBarra_Diametro_Columna = mi_Columna_Menor_Diametro To mi_Columna_Mayor_Diametro
            If mi_Barras_Diametro_Esquina_Rango(iBarra_Diametro_Columna) <> 0 Then
                cboEsquinaDiametro_O.Items.Add(mi_Barras_Diametro_Esquina_Rango(iBarra_Diametro_Columna))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the side-diameter and side-count combos for a corner diameter. Side diameters span
    ''' at most mi_BarraCantidadDiametros entries of mi_Barras_Diametros_Usados, ending at the
    ''' corner's index, so none is listed above it.
    ''' </summary>
    Private Sub RectangularLadosLlenar_O(ByVal iDiametroEsquina As Integer, ByVal iDiametroLadoX As Integer, ByVal iDiametroLadoY As Integer)
        Dim iFila_Diametros As Integer
        Dim iColumna_DiametroEsquina As Integer
        Dim iColumna_DiametroLadoX As Integer
        Dim iColumna_DiametroLadoY As Integer
        Dim iBarras_Lado_X As Integer
        Dim iBarras_Lado_Y As Integer
        Dim iColumnaMenorDiametro As Integer

        iColumna_DiametroEsquina = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroEsquina)           'Obtengo el índice en el array de Diámetros Usados
        ' With the corner at index 5 and mi_BarraCantidadDiametros 3, the side indices run from 3
        ' to 5. With the corner at index 1 this gives -1, which is clamped to 0.
        iColumnaMenorDiametro = iColumna_DiametroEsquina - mi_BarraCantidadDiametros + 1
        If iColumnaMenorDiametro < 0 Then iColumnaMenorDiametro = 0
        If iDiametroLadoX = 0 Then      'No se llamó a la rutina desde cambio de cantidad de barras en esquina
            mbActualizar_O = False      'Para que no ingrese en cascada al método de cambio de combos DiámetroLado-CantidadLado
            iColumna_DiametroLadoX = Array.IndexOf(mi_Barras_Diametros_Usados, CInt(Val(cboLadoXDiametro_O.Text)))
            iColumna_DiametroLadoY = Array.IndexOf(mi_Barras_Diametros_Usados, CInt(Val(cboLadoYDiametro_O.Text)))
            ' The count combos show twice the table value, so the text is halved back; "6" gives
            ' 3.
            iBarras_Lado_X = CInt(Val(cboLadoXCantidad_O.Text) / 2)
            iBarras_Lado_Y = CInt(Val(cboLadoYCantidad_O.Text) / 2)
            'Si el diámetro de lado anterior es inferior al mínimo para ése diámetro de esquina, lo cambio (ésto ocurre
            'si se cambia la barra de Esquina por diámetros menores y sucesivamente lo vuelvo a cambiar por valores
            'más grandes y no se resetean loscombos de barras de Lado).
            If iColumna_DiametroLadoX < iColumnaMenorDiametro OrElse iColumna_DiametroLadoX > iColumna_DiametroEsquina Then
                ' The reset must happen before the table lookups below, which are indexed by this
                ' column. IndexOf gives -1 for a diameter not in the array, which also fails the
                ' range test.
                iColumna_DiametroLadoX = -1
            End If
            If iColumna_DiametroLadoY < iColumnaMenorDiametro OrElse iColumna_DiametroLadoY > iColumna_DiametroEsquina Then
                iColumna_DiametroLadoY = -1
            End If
            cboLadoXDiametro_O.Items.Clear()
            cboLadoYDiametro_O.Items.Clear()
            For iFila_Diametros = iColumnaMenorDiametro To iColumna_DiametroEsquina
                cboLadoXDiametro_O.Items.Add(mi_Barras_Diametros_Usados(iFila_Diametros))
                cboLadoYDiametro_O.Items.Add(mi_Barras_Diametros_Usados(iFila_Diametros))
            Next
            If iColumna_DiametroLadoX <> -1 Then
                cboLadoXDiametro_O.Text = Format(mi_Barras_Diametros_Usados(iColumna_DiametroLadoX), "")
            Else
                ' An out-of-range side diameter falls back to the smallest allowed one.
                iColumna_DiametroLadoX = iColumnaMenorDiametro
                cboLadoXDiametro_O.Text = Format(mi_Barras_Diametros_Usados(iColumna_DiametroLadoX), "")
            End If
            If iColumna_DiametroLadoY <> -1 Then
                cboLadoYDiametro_O.Text = Format(mi_Barras_Diametros_Usados(iColumna_DiametroLadoY), "")
            Else
                iColumna_DiametroLadoY = iColumnaMenorDiametro
                cboLadoYDiametro_O.Text = Format(mi_Barras_Diametros_Usados(iColumna_DiametroLadoY), "")
            End If

            'A continuación se cargan las listas de las cantidades posibles de Lado X (Canto)
            cboLadoXCantidad_O.Items.Clear()
            ' The bounds are indexed by corner column and side column. Bounds 1 to 3 list 2, 4 and
            ' 6.
            For iFila_Diametros = mi_Barras_Cantidad_Lado_X_Minimo(iColumna_DiametroEsquina, iColumna_DiametroLadoX) To mi_Barras_Cantidad_Lado_X_Maximo(iColumna_DiametroEsquina, iColumna_DiametroLadoX)
                cboLadoXCantidad_O.Items.Add(2 * iFila_Diametros)
            Next

            'A continuación se cargan las listas de las cantidades posibles de Lado Y (Ancho)
            cboLadoYCantidad_O.Items.Clear()
            For iFila_Diametros = mi_Barras_Cantidad_Lado_Y_Minimo(iColumna_DiametroEsquina, iColumna_DiametroLadoY) To mi_Barras_Cantidad_Lado_Y_Maximo(iColumna_DiametroEsquina, iColumna_DiametroLadoY)
                cboLadoYCantidad_O.Items.Add(2 * iFila_Diametros)
            Next

            ' The previous count is clamped into the new range, so a previous 10 (5) with maximum
            ' 3 becomes 6.
            If iBarras_Lado_X < mi_Barras_Cantidad_Lado_X_Minimo(iColumna_DiametroEsquina, iColumna_DiametroLadoX) Then
                iBarras_Lado_X = mi_Barras_Cantidad_Lado_X_Minimo(iColumna_DiametroEsquina, iColumna_DiametroLadoX)
            ElseIf iBarras_Lado_X > mi_Barras_Cantidad_Lado_X_Maximo(iColumna_DiametroEsquina, iColumna_DiametroLadoX) Then
                iBarras_Lado_X = mi_Barras_Cantidad_Lado_X_Maximo(iColumna_DiametroEsquina, iColumna_DiametroLadoX)
            End If
            cboLadoXCantidad_O.Text = Format(2 * iBarras_Lado_X, "")
            If iBarras_Lado_Y < mi_Barras_Cantidad_Lado_Y_Minimo(iColumna_DiametroEsquina, iColumna_DiametroLadoY) Then
                iBarras_Lado_Y = mi_Barras_Cantidad_Lado_Y_Minimo(iColumna_DiametroEsquina, iColumna_DiametroLadoY)
            ElseIf iBarras_Lado_Y > mi_Barras_Cantidad_Lado_Y_Maximo(iColumna_DiametroEsquina, iColumna_DiametroLadoY) Then
                iBarras_Lado_Y = mi_Barras_Cantidad_Lado_Y_Maximo(iColumna_DiametroEsquina, iColumna_DiametroLadoY)
            End If
            cboLadoYCantidad_O.Text = Format(2 * iBarras_Lado_Y, "")
            ' mbActualizar_O is turned back on only when Oblicua_Verificacion_O returns True;
            ' otherwise it stays False after this call.
            If Oblicua_Verificacion_O() Then
                mbActualizar_O = True
            End If
        Else
            ' Here both side diameters are given, so only the lists are rebuilt and no combo text
            ' is set.
            iColumna_DiametroLadoX = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroLadoX)           'Obtengo el índice en el array de Diámetros Usados
            iColumna_DiametroLadoY = Array.IndexOf(mi_Barras_Diametros_Usados, iDiametroLadoY)           'Obtengo el índice en el array de Diámetros Usados
            'A continuación se cargan las listas de las cantidades posibles de Lado X (Canto)
            cboLadoXCantidad_O.Items.Clear()
            For iFila_Diametros = mi_Barras_Cantidad_Lado_X_Minimo(iColumna_DiametroEsquina, iColumna_DiametroLadoX) To mi_Barras_Cantidad_Lado_X_Maximo(iColumna_DiametroEsquina, iColumna_DiametroLadoX)
                cboLadoXCantidad_O.Items.Add(2 * iFila_Diametros)
            Next

            'A continuación se cargan las listas de las cantidades posibles de Lado Y (Ancho)
            cboLadoYCantidad_O.Items.Clear()
            For iFila_Diametros = mi_Barras_Cantidad_Lado_Y_Minimo(iColumna_DiametroEsquina, iColumna_DiametroLadoY) To mi_Barras_Cantidad_Lado_Y_Maximo(iColumna_DiametroEsquina, iColumna_DiametroLadoY)
                cboLadoYCantidad_O.Items.Add(2 * iFila_Diametros)
            Next

            cboLadoXDiametro_O.Items.Clear()
            cboLadoYDiametro_O.Items.Clear()
            For iFila_Diametros = iColumnaMenorDiametro To iColumna_DiametroEsquina
                cboLadoXDiametro_O.Items.Add(mi_Barras_Diametros_Usados(iFila_Diametros))
                cboLadoYDiametro_O.Items.Add(mi_Barras_Diametros_Usados(iFila_Diametros))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Refills the corner-count combo with the totals of every armadura whose corner diameter is
    ''' iDiametroBarra, keeping the previous count if it is still listed. The loop bound is
    ''' mi_Cantidad_Armaduras, which the verification routines copy from mcCalcula_O.
    ''' </summary>
    Private Sub CircularCantidadesLlenar_O(ByVal iDiametroBarra As Integer)
        Dim iIndice As Integer
        Dim iCantidadesBarrasesquina As Integer

        'Primeramente, se evalúa si el item actual del combo de cantidad de barras está vacío; 
        '   si está vacío ya que se acaba de llamar al método, entonces iCantidadesBarrasesquina=-1 
        '   (entonces no existe, con un valor -1 será imposible encontrarlo en la lista) y se selecciona
        '   el último item de la lista;
        '   si no está vacío porque se está iterando por las distintas posibles combinaciones de armaduras
        '   en busca de un resultado ó porque el usuario cambió la armadura de esquinas, entonces desea conservar
        '   la cantidad de barras de esquina que tenía seleccionada, para calcular el resto de las armaduras.
        If cboEsquinaCantidad_O.Text = "" Then
            iCantidadesBarrasesquina = -1
        Else
            iCantidadesBarrasesquina = CInt(cboEsquinaCantidad_O.Text)
        End If

        cboEsquinaCantidad_O.Items.Clear()
        'Luego, se llena el combo
        For iIndice = 0 To mi_Cantidad_Armaduras - 1
            If mcCalcula_O.Barras_Diametro_Esquina(iIndice) = iDiametroBarra Then
                cboEsquinaCantidad_O.Items.Add(mcCalcula_O.Barras_Cantidad_Total(iIndice))
                ' Setting Text to a value that matches an item also selects that item, which the
                ' SelectedIndex test below relies on.
                If mcCalcula_O.Barras_Cantidad_Total(iIndice) = iCantidadesBarrasesquina Then
                    cboEsquinaCantidad_O.Text = CStr(iCantidadesBarrasesquina)
                End If
            End If
        Next
        ' With no match, the last item added is selected. With an empty list, Count - 1 is -1,
        ' which leaves nothing selected.
        If cboEsquinaCantidad_O.SelectedIndex = -1 Then
            cboEsquinaCantidad_O.SelectedIndex = cboEsquinaCantidad_O.Items.Count - 1
        End If
    End Sub
    ''' <summary>
    ''' Same as CircularCantidadesLlenar_O for the mcCalcula_P combos, with the same loop bound
    ''' mi_Cantidad_Armaduras.
    ''' </summary>
    Private Sub CircularCantidadesLlenar_P(ByVal iDiametroBarra As Integer)
        Dim iIndice As Integer
        Dim iCantidadesBarrasesquina As Integer

        'Primeramente, se evalúa si el item actual del combo de cantidad de barras está vacío; 
        '   si está vacío ya que se acaba de llamar al método, entonces iCantidadesBarrasesquina=-1 
        '   (entonces no existe, con un valor -1 será imposible encontrarlo en la lista) y se selecciona
        '   el último item de la lista;
        '   si no está vacío porque se está iterando por las distintas posibles combinaciones de armaduras
        '   en busca de un resultado ó porque el usuario cambió la armadura de esquinas, entonces desea conservar
        '   la cantidad de barras de esquina que tenía seleccionada, para calcular el resto de las armaduras.
        If cboEsquinaCantidad_P.Text = "" Then
            iCantidadesBarrasesquina = -1
        Else
            iCantidadesBarrasesquina = CInt(cboEsquinaCantidad_P.Text)
        End If

        cboEsquinaCantidad_P.Items.Clear()
        'Luego, se llena el combo
        For iIndice = 0 To mi_Cantidad_Armaduras - 1
            If mcCalcula_P.Barras_Diametro_Esquina(iIndice) = iDiametroBarra Then
                cboEsquinaCantidad_P.Items.Add(mcCalcula_P.Barras_Cantidad_Total(iIndice))
                If mcCalcula_P.Barras_Cantidad_Total(iIndice) = iCantidadesBarrasesquina Then
                    cboEsquinaCantidad_P.Text = CStr(iCantidadesBarrasesquina)
                End If
            End If
        Next
        If cboEsquinaCantidad_P.SelectedIndex = -1 Then
            cboEsquinaCantidad_P.SelectedIndex = cboEsquinaCantidad_P.Items.Count - 1
        End If
    End Sub

End Class
