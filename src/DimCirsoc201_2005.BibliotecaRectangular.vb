' Builds a library of candidate longitudinal reinforcement layouts for a rectangular column
' section of sides mf_Dx by mf_Dy, centred on the origin. For each admitted corner diameter, it
' tries every pair of face diameters no larger than the corner one. For each pair it tries every
' count of face bars from a spacing-driven minimum to a clearance-driven maximum, and keeps only
' layouts whose steel ratio lies inside the user limits. Each kept layout goes into a set of
' parallel member arrays indexed by layout: bar coordinates and areas, second moments of the bars,
' counts, diameters in millimetres, stirrup diameter and spacing, and mechanical cover. The arrays
' are then sorted by total steel area, coinciding layouts are removed and the arrays are trimmed.
' Optionally, layouts with a low ratio get a proportionally shrunk working section, while the
' _Real arrays keep the full geometry.
Partial Public Class DimCirsoc201_2005

#Region "Métodos Públicos"

   ''' <summary>
   ''' Returns False when no layout passes the filters, or when the face-bar maximum for some
   ''' diameter pair exceeds the program's bar limit; otherwise it returns True. It reads mf_Dx,
   ''' mf_Dy, mf_Recubrimiento, the diameter range and the ratio limits, and rewrites the layout
   ''' arrays starting at index 0. With bReducida set, layouts below CON_COLUMNAS_CUANTIA_MINIMA get
   ''' smaller working sides.
   ''' </summary>
   Public Function Seccion_Rectangular_Biblioteca_Armaduras(Optional bReducida As Boolean = False) As Boolean

      ' Largest total bar count among stored layouts; it bounds how many per-bar slots the sort
      ' and the duplicate shift copy for each layout.
      Dim iArmadurasBarrasMasTraccionada As Integer
      Dim nSeccionBarra(5) As Double
      ' The diameter and area tables share the index 0 to 5 with mi_Columnas_Menor_Diametro and
      ' mi_Columnas_Mayor_Diametro; all lengths are in metres.
      Dim nDiametro(5) As Double
      Dim nSeparacion(5) As Double
      Dim iBarra, iDiametro, iBarraX, iBarraY, iBarraLongitudinal, iBarraColumna As Integer
      ' Index of the last stored layout; -1 means none yet, so the first accepted layout lands at
      ' index 0.
      Dim Contador_Central As Integer = -1

      'Diámetros de las barras.
      nDiametro(0) = 0.012
      ' Diameters grow with the index, which the face-diameter window and the stirrup choice below
      ' depend on.
      nDiametro(1) = 0.016
      nDiametro(2) = 0.02
      nDiametro(3) = 0.025
      nDiametro(4) = 0.032
      nDiametro(5) = 0.04

      'Secciones de las barras.
      nSeccionBarra(0) = 0.000113
      ' Areas in square metres match the diameters above: index 0 is pi times 0.006 squared, about
      ' 0.000113.
      nSeccionBarra(1) = 0.000201
      nSeccionBarra(2) = 0.000314
      nSeccionBarra(3) = 0.000491
      nSeccionBarra(4) = 0.000804
      nSeccionBarra(5) = 0.001257

      ' cxy is reused as the gap between face bars, first along X and then along Y; cx and cy hold
      ' the shifted row y and column x.
      Dim fEstriboDiametro, fEstriboSeparacion, cxy As Double
      Dim iCantidadBarrasXMinima, iCantidadBarrasYMinima, iCantidadBarrasXMaxima, iCantidadBarrasYMaxima As Integer
      Dim cy, cx As Double
      Dim iCantidadBarrasX, iCantidadBarrasY As Integer
      ' fTemp1/fTemp2 and the fX/fY pairs hold the four corner bar centres; fLuzX/fLuzY hold the
      ' spans between them.
      Dim fTemp1, fTemp2, fX1, fY1, fX2, fY2, fX3, fY3, fLuzX, fLuzY, fCuantia, AreaHormigon, TempDato, TempEntero As Double
      Dim iArmadura, jArmadura, iBarraDetalle, kArmadura As Integer
      Dim Dx As Double

      'Defino la separación libre mínima.
      For iArmadura = 0 To 5
         ' Clear spacing for each diameter index; below, the corner diameter's value is used as
         ' the gap between neighbouring bars on a face.
         nSeparacion(iArmadura) = Me.SeparacionLibreMinimaCompresion(nDiametro(iArmadura))
      Next

      ' One slot per diameter index; only the indices of admitted corner diameters get filled
      ' below.
      ReDim Preserve Me.mi_Barras_Diametro_Esquina_Rango(5)

      'Redimensiono las cantidades mínimas y máximas de barras por cara X en cada diámetro.
      ReDim Preserve Me.mi_Barras_Cantidad_Lado_X_Minimo(5, 5)
      ' The first index is the corner diameter and the second the face diameter, both on the 0 to
      ' 5 scale.
      ReDim Preserve Me.mi_Barras_Cantidad_Lado_X_Maximo(5, 5)

      'Redimensiono las cantidades mínimas y máximas de barras por cara Y en cada diámetro.
      ReDim Preserve Me.mi_Barras_Cantidad_Lado_Y_Minimo(5, 5)
      ReDim Preserve Me.mi_Barras_Cantidad_Lado_Y_Maximo(5, 5)

      'Redimensiono las barras totales.
      ReDim mf_Barras_Epsilon(CON_CANTIDAD_MAXIMA_BARRAS) : ReDim mf_Barras_Sigma(CON_CANTIDAD_MAXIMA_BARRAS) : ReDim mf_Barras_Pn(CON_CANTIDAD_MAXIMA_BARRAS) : ReDim mf_Barras_MnX(CON_CANTIDAD_MAXIMA_BARRAS) : ReDim mf_Barras_MnY(CON_CANTIDAD_MAXIMA_BARRAS)

      'Reservo el área.
      AreaHormigon = Me.mf_Dx * Me.mf_Dy

      'Defino la cantidad de diámetros con los que voy a trabajar.
      If Me.mi_Columnas_Mayor_Diametro - Me.mi_Columnas_Menor_Diametro + 1 < Me.mi_Cantidad_Diametros Then
         ' mi_Cantidad_Diametros is the width of the face-diameter window and cannot exceed the
         ' admitted range; for example, a range of 1 to 3 with 4 requested gives 3.
         Me.mi_Cantidad_Diametros = Me.mi_Columnas_Mayor_Diametro - Me.mi_Columnas_Menor_Diametro + 1
      End If

      'Comienzo a recorrer los diámetros admitidos.
      For iDiametro = Me.mi_Columnas_Menor_Diametro To Me.mi_Columnas_Mayor_Diametro
         ' Index 1 is 16 mm, so when both sides are under 0.25 m only 12 and 16 mm corners are
         ' tried and larger corner diameters are skipped entirely.
         If Not (iDiametro > 1 AndAlso Me.mf_Dx < 0.25 AndAlso Me.mf_Dy < 0.25) Then   'No admito barras > 2 en secciones menores a 25

            'Defino el estribo que tengo que tomar para lograr estribar el diámetro que va a tener la barra.
            fEstriboDiametro = Me.Columnas_EstribosCerrados_Diametro(nDiametro(iDiametro))

            'Defino el diámetro de la barra en el parámetro que pide este diámetro.
            Me.mi_Barras_Diametro_Esquina_Rango(iDiametro) = CInt(nDiametro(iDiametro) * 1000)

            'Defino el rango de diámetros de las caras.
            iBarraColumna = iDiametro
            ' Face diameters run from this start up to the corner index, so face bars are never
            ' thicker than corner bars. For example, corner index 3 (25 mm) with a window of 2
            ' tries 20 and 25 mm faces.
            iBarraLongitudinal = iBarraColumna - Me.mi_Cantidad_Diametros + 1
            ' A start below the smallest allowed diameter is raised to the smallest allowed
            ' diameter.
            If iBarraLongitudinal < Me.mi_Columnas_Menor_Diametro Then iBarraLongitudinal = Me.mi_Columnas_Menor_Diametro

            'Obtengo las 4 esquinas.
            fTemp1 = -Me.mf_Dx / 2.0# + Me.mf_Recubrimiento + fEstriboDiametro + nDiametro(iDiametro) / 2.0#
            ' fTemp1 is the x of the left bar centres (negative) and fTemp2 the y of the top bar
            ' centres. Both are set in from the faces by cover, stirrup diameter and half the
            ' corner diameter.
            fTemp2 = Me.mf_Dy / 2.0# - Me.mf_Recubrimiento - fEstriboDiametro - nDiametro(iDiametro) / 2.0#
            ' The remaining corners mirror that point, so the layout is symmetric about both axes:
            ' (fTemp1,fTemp2) is top left, (fX1,fY1) top right, (fX2,fY2) bottom left and
            ' (fX3,fY3) bottom right.
            fX1 = -fTemp1
            fY1 = fTemp2
            fX2 = fTemp1
            fY2 = -fTemp2
            fX3 = -fTemp1
            fY3 = -fTemp2

            'Distancias entre esquinas.
            fLuzX = fX1 - fTemp1
            ' Centre-to-centre spans between corners, equal to twice the absolute coordinates
            ' above; the face bars are spread over these spans.
            fLuzY = fTemp2 - fY2

            'Cantidades mínimas de barras por cara según la separación máxima entre ejes.
            iCantidadBarrasXMinima = CInt(Math.Ceiling(fLuzX / Me.mf_Columnas_Sep_Maxima_Entre_Ejes - 1))
            ' The minimum count keeps the distance between axes at or under
            ' mf_Columnas_Sep_Maxima_Entre_Ejes. A 0.5 m span with a 0.3 m limit gives
            ' ceiling(0.667) = 1 bar, and any span not above the limit gives 0.
            iCantidadBarrasYMinima = CInt(Math.Ceiling(fLuzY / Me.mf_Columnas_Sep_Maxima_Entre_Ejes - 1))

            ' This loop picks the diameter of the top and bottom rows.
            For iBarraX = iBarraLongitudinal To iBarraColumna

               ' Sections narrower than mf_Columnas_Lado_Minimo_Barras_En_Caras get no face bars
               ' by clearance, although the minimum below can still force some.
               If Me.mf_Dx < Me.mf_Columnas_Lado_Minimo_Barras_En_Caras Then
                  iCantidadBarrasXMaxima = 0
               Else
                  ' Clearance maximum: the span less one corner diameter and one gap, divided by
                  ' gap plus face diameter. A 0.4 span, 0.02 corner, 0.025 gap and 0.016 face give
                  ' floor(0.355 / 0.041) = 8.
                  iCantidadBarrasXMaxima = CInt(Math.Floor((fLuzX - nDiametro(iDiametro) - nSeparacion(iDiametro)) / (nSeparacion(iDiametro) + nDiametro(iBarraX))))
               End If
               ' When clearance allows fewer bars than spacing demands, the minimum wins, so the
               ' count loop below always runs at least once.
               If iCantidadBarrasXMinima > iCantidadBarrasXMaxima Then
                  iCantidadBarrasXMaxima = iCantidadBarrasXMinima
               End If
               ' The limits are recorded per pair of corner and face diameter.
               Me.mi_Barras_Cantidad_Lado_X_Minimo(iDiametro, iBarraX) = iCantidadBarrasXMinima
               Me.mi_Barras_Cantidad_Lado_X_Maximo(iDiametro, iBarraX) = iCantidadBarrasXMaxima

               ' This loop picks the diameter of the left and right columns.
               For iBarraY = iBarraLongitudinal To iBarraColumna

                  ' Same limits as for the X faces, using Dy and the vertical span.
                  If Me.mf_Dy < Me.mf_Columnas_Lado_Minimo_Barras_En_Caras Then
                     iCantidadBarrasYMaxima = 0
                  Else
                     iCantidadBarrasYMaxima = CInt(Math.Floor((fLuzY - nDiametro(iDiametro) - nSeparacion(iDiametro)) / (nSeparacion(iDiametro) + nDiametro(iBarraY))))
                  End If
                  If iCantidadBarrasYMinima > iCantidadBarrasYMaxima Then
                     iCantidadBarrasYMaxima = iCantidadBarrasYMinima
                  End If
                  Me.mi_Barras_Cantidad_Lado_Y_Minimo(iDiametro, iBarraY) = iCantidadBarrasYMinima
                  Me.mi_Barras_Cantidad_Lado_Y_Maximo(iDiametro, iBarraY) = iCantidadBarrasYMaxima

                  'Controlo la cantidad máxima de barras.
                  If 4 + 2 * (iCantidadBarrasXMaxima + iCantidadBarrasYMaxima) > 161 Then
                     ' The check uses the maximum counts for this diameter pair, so it can stop
                     ' the whole build even when those layouts would fail the ratio filter.
                     MsgBox("Se ha superado la cantidad máxima de barras que admite el programa (" & Format(161) & ")." & vbCrLf & "Comuníquese con soporte para revisar el inconveniente.", MsgBoxStyle.Critical, "Atención")
                     Return False
                  End If

                  ' Counts are per face; each direction gets the count on both opposite faces, so
                  ' a layout has 4 + 2 × (X count + Y count) bars.
                  For iCantidadBarrasX = iCantidadBarrasXMinima To iCantidadBarrasXMaxima
                     For iCantidadBarrasY = iCantidadBarrasYMinima To iCantidadBarrasYMaxima

                        'Defino la cuantía.
                        fCuantia = (4 * nSeccionBarra(iDiametro) + 2 * (iCantidadBarrasX * nSeccionBarra(iBarraX) + iCantidadBarrasY * nSeccionBarra(iBarraY))) / AreaHormigon

                        ' Worked ratio: for a 0.3 by 0.3 m section with four 16 mm corners and one
                        ' 12 mm bar on each face, (0.000804 + 0.000452) / 0.09 is about 0.014.
                        ' Both user limits are inclusive.
                        If fCuantia >= Me.mf_Columnas_Cuantia_Minima_Usuario AndAlso fCuantia <= Me.mf_Columnas_Cuantia_Maxima_Usuario Then
                           ' For square sections with mb_Columnas_Cuadradas_Simetricas set, only
                           ' layouts with the same count and diameter in both directions are kept;
                           ' rectangular sections ignore the flag.
                           If Me.mf_Dx <> Me.mf_Dy OrElse Not Me.mb_Columnas_Cuadradas_Simetricas OrElse (iCantidadBarrasX = iCantidadBarrasY AndAlso iBarraX = iBarraY) Then

                              ' Each kept layout takes the next index. On two-dimensional arrays
                              ' only the last, per-layout dimension grows, which is the only
                              ' dimension ReDim Preserve may change.
                              Contador_Central += 1

                              ReDim Preserve Me.mf_Lado_X(Contador_Central), Me.mf_Lado_Y(Contador_Central), Me.mf_Lado_X_Real(Contador_Central), Me.mf_Lado_Y_Real(Contador_Central), Me.mf_Diametro(Contador_Central), Me.mf_Diametro_Real(Contador_Central)
                              ReDim Preserve Me.mf_Barra_X(CON_CANTIDAD_MAXIMA_BARRAS, Contador_Central), Me.mf_Barra_Y(CON_CANTIDAD_MAXIMA_BARRAS, Contador_Central), Me.mf_Barra_X_Real(CON_CANTIDAD_MAXIMA_BARRAS, Contador_Central), Me.mf_Barra_Y_Real(CON_CANTIDAD_MAXIMA_BARRAS, Contador_Central), Me.mf_Barra_Area(CON_CANTIDAD_MAXIMA_BARRAS, Contador_Central)
                              ReDim Preserve Me.mf_Seccion_Area_Barras(Contador_Central), Me.mf_Seccion_Cuantia(Contador_Central)
                              ReDim Preserve Me.mi_Barras_Cantidad_Total(Contador_Central), Me.mi_Barras_Cantidad_X(Contador_Central), Me.mi_Barras_Cantidad_Y(Contador_Central), Me.mi_Barras_Diametro_Esquina(Contador_Central), Me.mi_Barras_Diametro_X(Contador_Central), Me.mi_Barras_Diametro_Y(Contador_Central)
                              ReDim Preserve Me.mf_Barras_IX(Contador_Central), Me.mf_Barras_IY(Contador_Central), Me.mf_Estribos_Diametro(Contador_Central), Me.mf_Estribos_Separacion(Contador_Central), Me.mf_Recubrimiento_Mecanico(Contador_Central)

                              ' Stored sides start as the full section; only the reduced option at
                              ' the end changes them.
                              Me.mf_Lado_X(Contador_Central) = Me.mf_Dx
                              Me.mf_Lado_Y(Contador_Central) = Me.mf_Dy

                              'Esquina superior izquierda.
                              Me.mf_Barra_X(0, Contador_Central) = fTemp1
                              ' Slots 0 to 3 always hold the corners, in the order top left, top
                              ' right, bottom left, bottom right.
                              Me.mf_Barra_Y(0, Contador_Central) = fTemp2
                              Me.mf_Barra_Area(0, Contador_Central) = nSeccionBarra(iDiametro)

                              'Esquina superior derecha.
                              Me.mf_Barra_X(1, Contador_Central) = fX1
                              Me.mf_Barra_Y(1, Contador_Central) = fY1
                              Me.mf_Barra_Area(1, Contador_Central) = nSeccionBarra(iDiametro)

                              'Esquina inferior izquierda.
                              Me.mf_Barra_X(2, Contador_Central) = fX2
                              ' Slot 2, this bottom-left corner, is the index written into
                              ' mi_Barra_Mas_Traccionada.
                              Me.mf_Barra_Y(2, Contador_Central) = fY2
                              Me.mf_Barra_Area(2, Contador_Central) = nSeccionBarra(iDiametro)

                              'Esquina inferior derecha.
                              Me.mf_Barra_X(3, Contador_Central) = fX3
                              Me.mf_Barra_Y(3, Contador_Central) = fY3
                              Me.mf_Barra_Area(3, Contador_Central) = nSeccionBarra(iDiametro)

                              'Defino el diámetro de las esquinas.
                              Me.mi_Barras_Diametro_Esquina(Contador_Central) = CInt(nDiametro(iDiametro) * 1000)

                              'Defino la barra más traccionada.
                              Me.mi_Barra_Mas_Traccionada = 2

                              'Inercia de las esquinas como masas puntuales.
                              Me.mf_Barras_IX(Contador_Central) = 4 * Me.mf_Barra_Area(0, Contador_Central) * Me.mf_Barra_Y(0, Contador_Central) ^ 2
                              Me.mf_Barras_IY(Contador_Central) = 4 * Me.mf_Barra_Area(0, Contador_Central) * Me.mf_Barra_X(0, Contador_Central) ^ 2

                              'Separación entre barras de la cara superior e inferior.
                              cxy = fLuzX / (iCantidadBarrasX + 1)
                              ' Shifts the row by half the diameter difference so thinner face
                              ' bars keep the corners' cover and touch the stirrup; the row's y
                              ' becomes Dy/2 minus cover, stirrup and half the face diameter.
                              cx = fTemp2 + (nDiametro(iDiametro) - nDiametro(iBarraX)) / 2

                              'Fila superior.
                              For iBarra = 4 To 3 + iCantidadBarrasX
                                 ' cxy splits the span into count plus one equal gaps. A 0.4 span
                                 ' with 3 bars gives 0.1, placing bars 0.1, 0.2 and 0.3 from the
                                 ' left corner; with 0 bars the loop is empty.
                                 Me.mf_Barra_X(iBarra, Contador_Central) = fTemp1 + (iBarra - 3) * cxy
                                 Me.mf_Barra_Y(iBarra, Contador_Central) = cx
                                 Me.mf_Barra_Area(iBarra, Contador_Central) = nSeccionBarra(iBarraX)

                                 'Sumo la inercia de la barra.
                                 Me.mf_Barras_IX(Contador_Central) += Me.mf_Barra_Area(iBarra, Contador_Central) * Me.mf_Barra_Y(iBarra, Contador_Central) ^ 2
                                 Me.mf_Barras_IY(Contador_Central) += Me.mf_Barra_Area(iBarra, Contador_Central) * Me.mf_Barra_X(iBarra, Contador_Central) ^ 2
                              Next

                              'Fila inferior.
                              cx = fY2 - (nDiametro(iDiametro) - nDiametro(iBarraX)) / 2

                              ' After the corners come the top row, bottom row, left column and
                              ' right column, in consecutive slot groups ending at total minus
                              ' one.
                              For iBarra = 4 + iCantidadBarrasX To 3 + 2 * iCantidadBarrasX
                                 ' Subtracting the X count makes this row reuse the x positions of
                                 ' the top row.
                                 Me.mf_Barra_X(iBarra, Contador_Central) = fTemp1 + (iBarra - 3 - iCantidadBarrasX) * cxy
                                 Me.mf_Barra_Y(iBarra, Contador_Central) = cx
                                 Me.mf_Barra_Area(iBarra, Contador_Central) = nSeccionBarra(iBarraX)

                                 'Sumo la inercia de la barra.
                                 Me.mf_Barras_IX(Contador_Central) += Me.mf_Barra_Area(iBarra, Contador_Central) * Me.mf_Barra_Y(iBarra, Contador_Central) ^ 2
                                 Me.mf_Barras_IY(Contador_Central) += Me.mf_Barra_Area(iBarra, Contador_Central) * Me.mf_Barra_X(iBarra, Contador_Central) ^ 2
                              Next
                              Me.mi_Barras_Cantidad_X(Contador_Central) = 2 * iCantidadBarrasX
                              Me.mi_Barras_Diametro_X(Contador_Central) = CInt(nDiametro(iBarraX) * 1000)

                              'Separación entre barras de las caras izquierda y derecha.
                              cxy = fLuzY / (iCantidadBarrasY + 1)

                              'Lado izquierdo de la armadura.
                              cy = fTemp1 - (nDiametro(iDiametro) - nDiametro(iBarraY)) / 2

                              ' Left-column slots start right after both rows.
                              For iBarra = 4 + 2 * iCantidadBarrasX To 3 + 2 * iCantidadBarrasX + iCantidadBarrasY
                                 Me.mf_Barra_X(iBarra, Contador_Central) = cy
                                 ' Steps 1 to the Y count place bars upward from the bottom corner
                                 ' row at equal gaps.
                                 Me.mf_Barra_Y(iBarra, Contador_Central) = fY2 + (iBarra - 3 - 2 * iCantidadBarrasX) * cxy
                                 Me.mf_Barra_Area(iBarra, Contador_Central) = nSeccionBarra(iBarraY)

                                 'Sumo la inercia de la barra.
                                 Me.mf_Barras_IX(Contador_Central) += Me.mf_Barra_Area(iBarra, Contador_Central) * Me.mf_Barra_Y(iBarra, Contador_Central) ^ 2
                                 Me.mf_Barras_IY(Contador_Central) += Me.mf_Barra_Area(iBarra, Contador_Central) * Me.mf_Barra_X(iBarra, Contador_Central) ^ 2
                              Next

                              'Lado derecho de la armadura.
                              cy = fX1 + (nDiametro(iDiametro) - nDiametro(iBarraY)) / 2

                              ' The right column takes the last Y-count slots, at the left
                              ' column's heights.
                              For iBarra = 4 + 2 * iCantidadBarrasX + iCantidadBarrasY To 3 + 2 * (iCantidadBarrasX + iCantidadBarrasY)
                                 Me.mf_Barra_X(iBarra, Contador_Central) = cy
                                 Me.mf_Barra_Y(iBarra, Contador_Central) = fY2 + (iBarra - 3 - 2 * iCantidadBarrasX - iCantidadBarrasY) * cxy
                                 Me.mf_Barra_Area(iBarra, Contador_Central) = nSeccionBarra(iBarraY)

                                 'Sumo la inercia de la barra.
                                 Me.mf_Barras_IX(Contador_Central) += Me.mf_Barra_Area(iBarra, Contador_Central) * Me.mf_Barra_Y(iBarra, Contador_Central) ^ 2
                                 Me.mf_Barras_IY(Contador_Central) += Me.mf_Barra_Area(iBarra, Contador_Central) * Me.mf_Barra_X(iBarra, Contador_Central) ^ 2
                              Next

                              ' Counts per direction include both opposite faces; diameters are
                              ' stored in millimetres.
                              Me.mi_Barras_Cantidad_Y(Contador_Central) = 2 * iCantidadBarrasY
                              Me.mi_Barras_Diametro_Y(Contador_Central) = CInt(nDiametro(iBarraY) * 1000)

                              'Defino la sección.
                              Me.mf_Seccion_Area_Barras(Contador_Central) = 4 * nSeccionBarra(iDiametro) + 2 * iCantidadBarrasX * nSeccionBarra(iBarraX) + 2 * iCantidadBarrasY * nSeccionBarra(iBarraY)

                              'Defino la cuantía.
                              Me.mf_Seccion_Cuantia(Contador_Central) = Me.mf_Seccion_Area_Barras(Contador_Central) / Me.mf_Dx / Me.mf_Dy

                              'Defino la cantidad de barras total y por lado.
                              Me.mi_Barras_Cantidad_Total(Contador_Central) = 4 + 2 * (iCantidadBarrasX + iCantidadBarrasY)
                              Me.mi_Barras_Cantidad_X(Contador_Central) = 2 * iCantidadBarrasX
                              Me.mi_Barras_Cantidad_Y(Contador_Central) = 2 * iCantidadBarrasY

                              'Tomo el valor de barras máximo.
                              If iArmadurasBarrasMasTraccionada < Me.mi_Barras_Cantidad_Total(Contador_Central) Then
                                 ' Keeps the largest total so the later slot copies cover every
                                 ' used slot of any layout.
                                 iArmadurasBarrasMasTraccionada = Me.mi_Barras_Cantidad_Total(Contador_Central)
                              End If

                              'Defino el estribo dependiendo de si la armadura tiene barras en las caras o no.
                              If iCantidadBarrasX = 0 AndAlso iCantidadBarrasY = 0 Then
                                 ' With no face bars only the corner diameter matters. Every
                                 ' branch passes the shorter section side to the spacing method.
                                 fEstriboSeparacion = Me.Columnas_EstribosCerrados_Separacion(nDiametro(iDiametro), fEstriboDiametro, IIf(Me.mf_Dx < Me.mf_Dy, Me.mf_Dx, Me.mf_Dy))
                              Else
                                 ' With face bars present, the thinnest longitudinal diameter in
                                 ' the layout is passed, so the spacing follows the thinnest bar.
                                 If iCantidadBarrasX > 0 AndAlso iCantidadBarrasY > 0 Then
                                    'Tomo el menor diámetro de las caras.
                                    If iBarraX < iBarraY Then
                                       ' The smaller index is the thinner face bar; equal indices
                                       ' fall to the Y branch with the same value.
                                       fEstriboSeparacion = Me.Columnas_EstribosCerrados_Separacion(Math.Min(nDiametro(iDiametro), nDiametro(iBarraX)), fEstriboDiametro, IIf(Me.mf_Dx < Me.mf_Dy, Me.mf_Dx, Me.mf_Dy))
                                    Else
                                       fEstriboSeparacion = Me.Columnas_EstribosCerrados_Separacion(Math.Min(nDiametro(iDiametro), nDiametro(iBarraY)), fEstriboDiametro, IIf(Me.mf_Dx < Me.mf_Dy, Me.mf_Dx, Me.mf_Dy))
                                    End If
                                 Else
                                    ' Only one direction has face bars here, so only that face's
                                    ' diameter is compared with the corner one.
                                    If iCantidadBarrasX > 0 Then
                                       fEstriboSeparacion = Me.Columnas_EstribosCerrados_Separacion(Math.Min(nDiametro(iDiametro), nDiametro(iBarraX)), fEstriboDiametro, IIf(Me.mf_Dx < Me.mf_Dy, Me.mf_Dx, Me.mf_Dy))
                                    Else
                                       fEstriboSeparacion = Me.Columnas_EstribosCerrados_Separacion(Math.Min(nDiametro(iDiametro), nDiametro(iBarraY)), fEstriboDiametro, IIf(Me.mf_Dx < Me.mf_Dy, Me.mf_Dx, Me.mf_Dy))
                                    End If
                                 End If
                              End If

                              'Defino el estribo, la separación y el recubrimiento mecánico.
                              Me.mf_Estribos_Diametro(Contador_Central) = fEstriboDiametro
                              Me.mf_Estribos_Separacion(Contador_Central) = fEstriboSeparacion
                              ' Mechanical cover is the distance from the face to a corner bar
                              ' centre; for example, cover 0.02, stirrup 0.006 and a 20 mm corner
                              ' give 0.036.
                              Me.mf_Recubrimiento_Mecanico(Contador_Central) = Me.mf_Recubrimiento + fEstriboDiametro + nDiametro(iDiametro) / 2

                           End If
                        End If

                     Next
                  Next

               Next
            Next

         End If

      Next

      ' No combination passed the filters; mi_Cantidad_Armaduras is left unchanged and the caller
      ' gets False.
      If Contador_Central = -1 Then
         Return False
      End If

      'Ordeno por tamaño.
      For iArmadura = 0 To Contador_Central - 1
         For jArmadura = iArmadura + 1 To Contador_Central

            ' Equal areas are not swapped, so ties keep no defined order.
            If Me.mf_Seccion_Area_Barras(jArmadura) < Me.mf_Seccion_Area_Barras(iArmadura) Then
               TempDato = Me.mf_Lado_X(iArmadura)
               Me.mf_Lado_X(iArmadura) = Me.mf_Lado_X(jArmadura)
               Me.mf_Lado_X(jArmadura) = TempDato
               TempDato = Me.mf_Lado_Y(iArmadura)
               Me.mf_Lado_Y(iArmadura) = Me.mf_Lado_Y(jArmadura)
               Me.mf_Lado_Y(jArmadura) = TempDato

               TempDato = Me.mf_Seccion_Area_Barras(iArmadura)
               Me.mf_Seccion_Area_Barras(iArmadura) = Me.mf_Seccion_Area_Barras(jArmadura)
               Me.mf_Seccion_Area_Barras(jArmadura) = TempDato
               TempDato = Me.mf_Seccion_Cuantia(iArmadura)
               Me.mf_Seccion_Cuantia(iArmadura) = Me.mf_Seccion_Cuantia(jArmadura)
               Me.mf_Seccion_Cuantia(jArmadura) = TempDato

               TempDato = Me.mf_Barras_IX(iArmadura)
               Me.mf_Barras_IX(iArmadura) = Me.mf_Barras_IX(jArmadura)
               Me.mf_Barras_IX(jArmadura) = TempDato
               TempDato = Me.mf_Barras_IY(iArmadura)
               Me.mf_Barras_IY(iArmadura) = Me.mf_Barras_IY(jArmadura)
               Me.mf_Barras_IY(jArmadura) = TempDato

               'Intercambio el detalle de las barras.
               For iBarraDetalle = 0 To iArmadurasBarrasMasTraccionada - 1
                  ' Per-bar slots are swapped up to the largest bar count, which covers every slot
                  ' used by either layout.
                  TempDato = Me.mf_Barra_X(iBarraDetalle, iArmadura)
                  Me.mf_Barra_X(iBarraDetalle, iArmadura) = Me.mf_Barra_X(iBarraDetalle, jArmadura)
                  Me.mf_Barra_X(iBarraDetalle, jArmadura) = TempDato
                  TempDato = Me.mf_Barra_Y(iBarraDetalle, iArmadura)
                  Me.mf_Barra_Y(iBarraDetalle, iArmadura) = Me.mf_Barra_Y(iBarraDetalle, jArmadura)
                  Me.mf_Barra_Y(iBarraDetalle, jArmadura) = TempDato
                  TempDato = Me.mf_Barra_Area(iBarraDetalle, iArmadura)
                  Me.mf_Barra_Area(iBarraDetalle, iArmadura) = Me.mf_Barra_Area(iBarraDetalle, jArmadura)
                  Me.mf_Barra_Area(iBarraDetalle, jArmadura) = TempDato
               Next

               'Tomo las cantidades y los diámetros.
               TempEntero = Me.mi_Barras_Cantidad_Total(iArmadura)
               ' TempEntero is declared Double but only carries whole counts and millimetre
               ' diameters here.
               Me.mi_Barras_Cantidad_Total(iArmadura) = Me.mi_Barras_Cantidad_Total(jArmadura)
               Me.mi_Barras_Cantidad_Total(jArmadura) = TempEntero
               TempEntero = Me.mi_Barras_Cantidad_X(iArmadura)
               Me.mi_Barras_Cantidad_X(iArmadura) = Me.mi_Barras_Cantidad_X(jArmadura)
               Me.mi_Barras_Cantidad_X(jArmadura) = TempEntero
               TempEntero = Me.mi_Barras_Cantidad_Y(iArmadura)
               Me.mi_Barras_Cantidad_Y(iArmadura) = Me.mi_Barras_Cantidad_Y(jArmadura)
               Me.mi_Barras_Cantidad_Y(jArmadura) = TempEntero

               TempEntero = Me.mi_Barras_Diametro_Esquina(iArmadura)
               Me.mi_Barras_Diametro_Esquina(iArmadura) = Me.mi_Barras_Diametro_Esquina(jArmadura)
               Me.mi_Barras_Diametro_Esquina(jArmadura) = TempEntero
               TempEntero = Me.mi_Barras_Diametro_X(iArmadura)
               Me.mi_Barras_Diametro_X(iArmadura) = Me.mi_Barras_Diametro_X(jArmadura)
               Me.mi_Barras_Diametro_X(jArmadura) = TempEntero
               TempEntero = Me.mi_Barras_Diametro_Y(iArmadura)
               Me.mi_Barras_Diametro_Y(iArmadura) = Me.mi_Barras_Diametro_Y(jArmadura)
               Me.mi_Barras_Diametro_Y(jArmadura) = TempEntero

               'Tomo el estribo.
               TempDato = Me.mf_Estribos_Diametro(iArmadura)
               Me.mf_Estribos_Diametro(iArmadura) = Me.mf_Estribos_Diametro(jArmadura)
               Me.mf_Estribos_Diametro(jArmadura) = TempDato
               TempDato = Me.mf_Estribos_Separacion(iArmadura)
               Me.mf_Estribos_Separacion(iArmadura) = Me.mf_Estribos_Separacion(jArmadura)
               Me.mf_Estribos_Separacion(jArmadura) = TempDato

               'Tomo el recubrimiento mecánico.
               TempDato = Me.mf_Recubrimiento_Mecanico(iArmadura)
               Me.mf_Recubrimiento_Mecanico(iArmadura) = Me.mf_Recubrimiento_Mecanico(jArmadura)
               Me.mf_Recubrimiento_Mecanico(jArmadura) = TempDato

            End If

         Next
      Next

      'Elimino los elementos repetidos.
      iArmadura = 0
      ' After sorting, equal areas form contiguous runs. The bound is re-read on each pass because
      ' removals lower Contador_Central.
      Do While iArmadura < Contador_Central
         ' Duplicates arise because a direction with zero face bars gives the same bars for every
         ' face diameter in the window. For example, a layout with 20 mm corners and no X bars is
         ' built once per X diameter tried.
         If Me.mf_Seccion_Area_Barras(iArmadura) = Me.mf_Seccion_Area_Barras(iArmadura + 1) Then
            kArmadura = iArmadura + 1
            ' Scans every later layout with the same area. Slot 4 is the first top-row bar, or the
            ' first left-column bar when there are no X bars; slot 4 plus the X count is the first
            ' left-column bar. Together with the counts and corner area, these identify the
            ' layout.
            Do While kArmadura < Contador_Central + 1 AndAlso Me.mf_Seccion_Area_Barras(kArmadura) = Me.mf_Seccion_Area_Barras(iArmadura)

               'Verifico los elementos.
               If Me.mi_Barras_Cantidad_X(iArmadura) = Me.mi_Barras_Cantidad_X(kArmadura) _
                  AndAlso Me.mi_Barras_Cantidad_Y(iArmadura) = Me.mi_Barras_Cantidad_Y(kArmadura) _
                  AndAlso Me.mf_Barra_Area(0, iArmadura) = Me.mf_Barra_Area(0, kArmadura) _
                  AndAlso Me.mf_Barra_Area(4, iArmadura) = Me.mf_Barra_Area(4, kArmadura) _
                  AndAlso Me.mf_Barra_Area(4 + Me.mi_Barras_Cantidad_X(iArmadura), iArmadura) = Me.mf_Barra_Area(4 + Me.mi_Barras_Cantidad_X(kArmadura), kArmadura) Then

                  'Son iguales, por lo tanto, paso los elementos en cascada.
                  For jArmadura = kArmadura To Contador_Central - 1
                     ' Removes slot k by moving every later layout down one. The last slot becomes
                     ' a stale copy, which the trimming below discards.
                     Me.mf_Lado_X(jArmadura) = Me.mf_Lado_X(jArmadura + 1)
                     Me.mf_Lado_Y(jArmadura) = Me.mf_Lado_Y(jArmadura + 1)
                     Me.mf_Seccion_Area_Barras(jArmadura) = Me.mf_Seccion_Area_Barras(jArmadura + 1)
                     Me.mf_Seccion_Cuantia(jArmadura) = Me.mf_Seccion_Cuantia(jArmadura + 1)

                     Me.mf_Barras_IX(jArmadura) = Me.mf_Barras_IX(jArmadura + 1)
                     Me.mf_Barras_IY(jArmadura) = Me.mf_Barras_IY(jArmadura + 1)

                     'Paso el detalle de las barras.
                     For iBarraDetalle = 0 To iArmadurasBarrasMasTraccionada - 1
                        Me.mf_Barra_X(iBarraDetalle, jArmadura) = Me.mf_Barra_X(iBarraDetalle, jArmadura + 1)
                        Me.mf_Barra_Y(iBarraDetalle, jArmadura) = Me.mf_Barra_Y(iBarraDetalle, jArmadura + 1)
                        Me.mf_Barra_Area(iBarraDetalle, jArmadura) = Me.mf_Barra_Area(iBarraDetalle, jArmadura + 1)
                     Next

                     'Tomo las cantidades.
                     Me.mi_Barras_Cantidad_Total(jArmadura) = Me.mi_Barras_Cantidad_Total(jArmadura + 1)
                     Me.mi_Barras_Cantidad_X(jArmadura) = Me.mi_Barras_Cantidad_X(jArmadura + 1)
                     Me.mi_Barras_Cantidad_Y(jArmadura) = Me.mi_Barras_Cantidad_Y(jArmadura + 1)

                     Me.mi_Barras_Diametro_Esquina(jArmadura) = Me.mi_Barras_Diametro_Esquina(jArmadura + 1)
                     Me.mi_Barras_Diametro_X(jArmadura) = Me.mi_Barras_Diametro_X(jArmadura + 1)
                     Me.mi_Barras_Diametro_Y(jArmadura) = Me.mi_Barras_Diametro_Y(jArmadura + 1)

                     'Tomo el estribo.
                     Me.mf_Estribos_Diametro(jArmadura) = Me.mf_Estribos_Diametro(jArmadura + 1)
                     Me.mf_Estribos_Separacion(jArmadura) = Me.mf_Estribos_Separacion(jArmadura + 1)

                     'Tomo el recubrimiento mecánico.
                     Me.mf_Recubrimiento_Mecanico(jArmadura) = Me.mf_Recubrimiento_Mecanico(jArmadura + 1)
                  Next

                  ' After a removal k is not advanced, because the next layout has shifted into
                  ' slot k.
                  Contador_Central -= 1
               Else
                  ' This layout differs in bars despite the equal area, so it stays.
                  kArmadura += 1
               End If
            Loop
         End If
         ' iArmadura advances only after every equal-area layout after it has been compared.
         iArmadura += 1
      Loop

      'Redimensiono por si se eliminó alguna.
      ReDim Preserve Me.mf_Lado_X(Contador_Central), Me.mf_Lado_Y(Contador_Central), Me.mf_Lado_X_Real(Contador_Central), Me.mf_Lado_Y_Real(Contador_Central), Me.mf_Diametro(Contador_Central), Me.mf_Diametro_Real(Contador_Central)
      ' Trims every per-layout array to the final count, dropping the stale tail left by the
      ' shifts; the _Real and mf_Diametro arrays get the same size.
      ReDim Preserve Me.mf_Barra_X(CON_CANTIDAD_MAXIMA_BARRAS, Contador_Central), Me.mf_Barra_Y(CON_CANTIDAD_MAXIMA_BARRAS, Contador_Central), Me.mf_Barra_X_Real(CON_CANTIDAD_MAXIMA_BARRAS, Contador_Central), Me.mf_Barra_Y_Real(CON_CANTIDAD_MAXIMA_BARRAS, Contador_Central), Me.mf_Barra_Area(CON_CANTIDAD_MAXIMA_BARRAS, Contador_Central)
      ReDim Preserve Me.mf_Seccion_Area_Barras(Contador_Central), Me.mf_Seccion_Cuantia(Contador_Central)
      ReDim Preserve Me.mi_Barras_Cantidad_Total(Contador_Central), Me.mi_Barras_Cantidad_X(Contador_Central), Me.mi_Barras_Cantidad_Y(Contador_Central), Me.mi_Barras_Diametro_Esquina(Contador_Central), Me.mi_Barras_Diametro_X(Contador_Central), Me.mi_Barras_Diametro_Y(Contador_Central)
      ReDim Preserve Me.mf_Barras_IX(Contador_Central), Me.mf_Barras_IY(Contador_Central), Me.mf_Estribos_Diametro(Contador_Central), Me.mf_Estribos_Separacion(Contador_Central), Me.mf_Recubrimiento_Mecanico(Contador_Central)
      ' Layout count seen by callers, one more than the last index.
      Me.mi_Cantidad_Armaduras = Contador_Central + 1

      'Redefino los parámetros para el armado real.
      Dx = Me.mf_Dx / Me.mf_Dy

      ' Dx here is the side ratio mf_Dx / mf_Dy, used only by the reduction below.
      For iArmadura = 0 To Me.mi_Cantidad_Armaduras - 1
         ' The _Real arrays always keep the full-section geometry, whatever happens to the working
         ' copies below.
         Me.mf_Lado_X_Real(iArmadura) = Me.mf_Lado_X(iArmadura)
         Me.mf_Lado_Y_Real(iArmadura) = Me.mf_Lado_Y(iArmadura)
         ' Only the slots this layout uses are copied.
         For jArmadura = 0 To Me.mi_Barras_Cantidad_Total(iArmadura) - 1
            Me.mf_Barra_X_Real(jArmadura, iArmadura) = Me.mf_Barra_X(jArmadura, iArmadura)
            Me.mf_Barra_Y_Real(jArmadura, iArmadura) = Me.mf_Barra_Y(jArmadura, iArmadura)
         Next

         'Redimensiono la sección si se pide la sección reducida.
         If bReducida Then

            If Me.mf_Seccion_Cuantia(iArmadura) < CON_COLUMNAS_CUANTIA_MINIMA Then
               ' The working gross area becomes 100 times the steel area while the aspect is kept:
               ' area = LadoX² / Dx = mf_Dx × mf_Dy × ratio × 100. A 0.4 by 0.4 section at ratio
               ' 0.005 gives sides of about 0.283 and area 0.08 for 0.0008 of steel.
               Me.mf_Lado_X(iArmadura) = Math.Sqrt(Me.mf_Dx * Me.mf_Dy * Me.mf_Seccion_Cuantia(iArmadura) * 100 * Dx)
               Me.mf_Lado_Y(iArmadura) = Me.mf_Lado_X(iArmadura) / Dx

               'Reacomodo las barras.
               For jArmadura = 0 To Me.mi_Barras_Cantidad_Total(iArmadura) - 1
                  ' Bars are scaled about the origin by the same factors as the sides, so they
                  ' keep their relative positions; the stored steel area and ratio still refer to
                  ' the full section.
                  Me.mf_Barra_X(jArmadura, iArmadura) = Me.mf_Barra_X(jArmadura, iArmadura) * Me.mf_Lado_X(iArmadura) / Me.mf_Dx
                  Me.mf_Barra_Y(jArmadura, iArmadura) = Me.mf_Barra_Y(jArmadura, iArmadura) * Me.mf_Lado_Y(iArmadura) / Me.mf_Dy
               Next
            End If

         End If

      Next

      'Fin de la función.
      Return True

   End Function


#End Region

End Class
