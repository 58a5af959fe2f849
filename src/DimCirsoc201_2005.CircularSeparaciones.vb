' Builds a circular column section with bars evenly spaced on a ring, computes its nominal axial
' force and biaxial bending strength for a given neutral-axis angle and strain pair, and supplies
' reinforcement spacing limits. Seccion_Circular_Armaduras must run before
' Seccion_Circular_Resistencia. It resizes and fills the shared class arrays for a single
' configuration at index 0 and resets mi_Armadura_Actual, and Seccion_Circular_Resistencia reads
' those arrays back. Results are left in class fields such as mf_Pn, mf_MnX, mf_MnY and mf_Fi
' rather than returned. Strains are negative in compression, while stresses and axial forces are
' positive in compression.
Imports System.Math
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class DimCirsoc201_2005

   ''' <summary>
   ''' Places iCantidadBarras bars of equal area at equal angles on a ring of radius fRadioSeccion -
   ''' fRecubMecanico, records the lowest bar as the most tensioned one, and returns the total steel
   ''' area.
   ''' </summary>
   Public Function Seccion_Circular_Armaduras( _
      ByVal fRadioSeccion As Double, _
      ByVal iCantidadBarras As Integer, _
      ByVal fAreaBarra As Double, _
      ByVal fRecubMecanico As Double, _
      ByVal iEsquemaArmado As Integer, _
      ByVal bMomentoNegativo As Boolean _
      ) As Double

      Dim DeltaAngEntreBarras As Double
      Dim AngInicialBarra As Double
      Dim RecubMecanicoBarra As Double
      ' Sentinel above any possible bar ordinate, so the first bar always becomes the lowest so
      ' far.
      Dim CotaY As Double = 99999

      ' Every array is resized for one configuration, which discards whatever configurations were
      ' loaded before this call.
      ReDim mf_Barra_X(iCantidadBarras - 1, 0)
      ReDim mf_Barra_Y(iCantidadBarras - 1, 0)
      ReDim mf_Barra_Area(iCantidadBarras - 1, 0)
      ReDim mf_Barras_Epsilon(iCantidadBarras - 1)
      ReDim mf_Barras_Sigma(iCantidadBarras - 1)
      ReDim mf_Barras_Pn(iCantidadBarras - 1)
      ReDim mf_Barras_MnX(iCantidadBarras - 1)
      ReDim mf_Barras_MnY(iCantidadBarras - 1)
      ReDim mi_Barras_Cantidad_Total(0)
      ReDim mf_Diametro(0)
      ReDim mf_Seccion_Area_Barras(0)
      ReDim mf_Recubrimiento_Mecanico(0)
      mi_Armadura_Actual = 0
      ' The stored value is a diameter (twice the radius), and Seccion_Circular_Resistencia reads
      ' it back on that basis.
      mf_Diametro(0) = fRadioSeccion * 2
      mi_Barras_Cantidad_Total(0) = iCantidadBarras

      DeltaAngEntreBarras = 2 * PI / iCantidadBarras

      'Determino el angulo inicial
      If iEsquemaArmado = 1 Then
         If iCantidadBarras Mod 2 = 0 Then
            AngInicialBarra = IIf(iCantidadBarras Mod 4 = 0, 2 * PI / iCantidadBarras / 2, 0)
         Else
            AngInicialBarra = IIf(bMomentoNegativo, 3 * PI / 2, PI / 2)
         End If
      Else
         If iCantidadBarras Mod 2 = 0 Then
            AngInicialBarra = IIf(iCantidadBarras Mod 4 = 0, 0, 2 * PI / iCantidadBarras / 2)
         Else
            AngInicialBarra = IIf(bMomentoNegativo, PI / 2, 3 * PI / 2)
         End If
      End If

      ' Radius of the ring through the bar centres.
      RecubMecanicoBarra = fRadioSeccion - fRecubMecanico

      For I As Integer = 0 To iCantidadBarras - 1
         mf_Barra_X(I, 0) = RecubMecanicoBarra * Cos(AngInicialBarra + I * DeltaAngEntreBarras)
         mf_Barra_Y(I, 0) = RecubMecanicoBarra * Sin(AngInicialBarra + I * DeltaAngEntreBarras)
         ' Strict comparison keeps the earliest of bars tied at the lowest ordinate. The stored
         ' cover is the lowest bar's height above the bottom fiber, e.g. R = 0.3, cover 0.05, a
         ' bar at 270° gives y = -0.25 and cover 0.05.
         If CotaY > mf_Barra_Y(I, 0) Then
            CotaY = mf_Barra_Y(I, 0)
            mi_Barra_Mas_Traccionada = I
            mf_Recubrimiento_Mecanico(0) = fRadioSeccion + mf_Barra_Y(I, 0)
         End If
         mf_Barra_Area(I, 0) = fAreaBarra
      Next I

      mf_Seccion_Area_Barras(0) = fAreaBarra * iCantidadBarras

      Seccion_Circular_Armaduras = mf_Seccion_Area_Barras(0)

   End Function

   ''' <summary>
   ''' Returns the index of the first loaded configuration whose reduced axial capacity range
   ''' contains both fMaxPu and fMinPu. It has no declared return type, so the index comes back as
   ''' Object.
   ''' </summary>
   Public Function Seccion_Circular_Menor_Armadura( _
      ByVal fMaxPu As Double, _
      ByVal fMinPu As Double _
      )

      Dim I As Integer
      Dim PnMax As Double
      Dim PnMin As Double
      Dim FiMaxPu As Double
      Dim FiMinPu As Double

      ' Fi is evaluated at the two extremes: crushing strain -0.003 for compression, and the
      ' sentinel unlimited tensile strain for pure tension.
      If mb_EstribosCerrados Then
         FiMaxPu = FiCalculoEstribosCerrados(-0.003)
         FiMinPu = FiCalculoEstribosCerrados(CON_EPSILON_S_INFINITO)
      Else
         FiMaxPu = FiCalculoZunchos(-0.003)
         FiMinPu = FiCalculoZunchos(CON_EPSILON_S_INFINITO)
      End If

      For I = 0 To mi_Cantidad_Armaduras - 1
         ' Pure-compression capacity: full concrete area times f*c plus steel at fy, less the
         ' concrete displaced by the bars, scaled by the pure-compression reduction coefficient.
         PnMax = mf_CoeficReduccionCompresionPura * (PI * mf_Diametro(I) ^ 2 / 4 * mf_FEstrellaC + (mf_fy - mf_FEstrellaCDesc) * mf_Seccion_Area_Barras(I))
         PnMin = -mf_fy * mf_Seccion_Area_Barras(I)
         ' Configurations are tested in stored order, so the first one that satisfies both bounds
         ' wins.
         If fMaxPu <= FiMaxPu * PnMax AndAlso fMinPu >= FiMinPu * PnMin Then
            Seccion_Circular_Menor_Armadura = I
            Exit Function
         End If
      Next I

      ' When none satisfies both bounds, the last configuration is returned anyway, so callers
      ' cannot tell success from fallback by the index alone.
      Seccion_Circular_Menor_Armadura = mi_Cantidad_Armaduras - 1

   End Function

   ''' <summary>
   ''' fBeta sets the neutral-axis direction, f_Epsilon_c is the strain at the most compressed edge
   ''' and f_Epsilon_s is the strain at the most tensioned bar. The method fills force, moment,
   ''' neutral-axis and Fi fields for configuration mi_Armadura_Actual.
   ''' </summary>
   Public Sub Seccion_Circular_Resistencia( _
      ByVal fBeta As Double, _
      ByVal f_Epsilon_c As Double, _
      ByVal f_Epsilon_s As Double _
      )

      Dim I As Integer
      Dim fa As Double
      Dim fad As Double
      Dim fy_Neutro_Compresion As Double
      Dim Distancias_Desde_Linea_Neutra() As Double = _
                  New Double(mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1) {}

      Dim t As Double
      Dim yNeutro As Double
      Dim xNeutro As Double
      Dim M As Double
      Dim N As Double
      Dim yTraccionada As Double
      Dim DistComprimida As Double
      Dim DistMasTraccionada As Double
      Dim Phi As Double = PI / 2
      ' radio holds the stored diameter and radioM half of it, the ring's true radius. The area
      ' and moment formulas below are written around that pairing.
      Dim radio As Double = mf_Diametro(mi_Armadura_Actual)
      Dim radioM As Double = mf_Diametro(mi_Armadura_Actual) / 2
      Dim Area_Compresion As Double
      Dim Cota_Eje_Y_Barras As Double
      Dim Distancia_Barra_Neutra_y As Double
      Dim Distancia_Barra_Neutra_x As Double
      Dim Distancia_Barra_Neutra_y_Minima As Double = 9999999

      mi_Barra_Mas_Traccionada_Real = 0

      ' Uniform strain, or unlimited tension, means there is no inclined neutral axis: every bar
      ' gets f_Epsilon_s and the concrete is either fully compressed or contributes nothing.
      If f_Epsilon_c = f_Epsilon_s OrElse f_Epsilon_s = CON_EPSILON_S_INFINITO Then
         If f_Epsilon_c < 0.0 AndAlso f_Epsilon_s <> CON_EPSILON_S_INFINITO Then 'Hay deformación por compresión pura
            Area_Compresion = PI * radio ^ 2 / 4
            mf_a = radio
            mf_c = CON_EJE_NEUTRO_INFINITO
            mf_Eje_Neutro_Ordenada = -CON_EJE_NEUTRO_INFINITO 'Está fuera de la sección
         Else
            Area_Compresion = 0.0
            mf_a = 0.0
            If f_Epsilon_s = CON_EPSILON_S_INFINITO Then
               mf_c = 0
               ' With unlimited tension the neutral axis ordinate is set to the section radius,
               ' the top fiber.
               mf_Eje_Neutro_Ordenada = radio / 2
            Else
               mf_c = -CON_EJE_NEUTRO_INFINITO
               mf_Eje_Neutro_Ordenada = -CON_EJE_NEUTRO_INFINITO 'Está fuera de la sección
            End If
         End If
         mf_Eje_Neutro_Angulo = 0.0
         mf_Cc = Area_Compresion * mf_FEstrellaC
         mf_Pn = mf_Cc
         mf_MncX = 0D
         mf_MncY = 0D
         mf_MnX = 0D
         mf_MnY = 0D
         mf_Cs = 0D
         mf_Ts = 0D
         mf_Altura_Util = -99999

         For I = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1

            ' Depth of the bar below the top fiber. The deepest bar is the most tensioned one, and
            ' the real index only moves to bars with nonzero area.
            Cota_Eje_Y_Barras = -mf_Barra_Y(I, mi_Armadura_Actual) + radioM
            If mf_Altura_Util < Cota_Eje_Y_Barras Then
               mf_Altura_Util = Cota_Eje_Y_Barras
               mi_Barra_Mas_Traccionada = I
               If mf_Barra_Area(I, mi_Armadura_Actual) > 0.0 Then
                  mi_Barra_Mas_Traccionada_Real = mi_Barra_Mas_Traccionada
               End If
            End If

            mf_Barras_Epsilon(I) = f_Epsilon_s
            ' Stress is positive in compression and clipped to ±fy, which gives an
            ' elastic-perfectly-plastic steel law.
            mf_Barras_Sigma(I) = -mf_Es * mf_Barras_Epsilon(I)
            If mf_Barras_Sigma(I) > mf_fy Then
               mf_Barras_Sigma(I) = mf_fy
            ElseIf mf_Barras_Sigma(I) < -mf_fy Then
               mf_Barras_Sigma(I) = -mf_fy
            End If
            If f_Epsilon_s < 0.0 Then 'Barras comprimidas
               ' Compressed bars subtract the concrete they displace, because that concrete is
               ' already counted in the gross area.
               mf_Barras_Pn(I) = (mf_Barras_Sigma(I) - mf_FEstrellaCDesc) * mf_Barra_Area(I, mi_Armadura_Actual)
               mf_Cs += mf_Barras_Pn(I)
            Else
               mf_Barras_Pn(I) = mf_Barras_Sigma(I) * mf_Barra_Area(I, mi_Armadura_Actual)
               mf_Ts += mf_Barras_Pn(I)
            End If
            mf_Pn += mf_Barras_Pn(I)
            ' Moment about X uses the bar's Y lever arm, and moment about Y uses its X lever arm.
            mf_Barras_MnX(I) = mf_Barras_Pn(I) * mf_Barra_Y(I, mi_Armadura_Actual)
            mf_Barras_MnY(I) = mf_Barras_Pn(I) * mf_Barra_X(I, mi_Armadura_Actual)
            mf_MnX += mf_Barras_MnX(I)
            mf_MnY += mf_Barras_MnY(I)
         Next I

         'Factor de carga
         If mb_EstribosCerrados Then
            mf_Fi = FiCalculoEstribosCerrados(f_Epsilon_s)
         Else
            mf_Fi = FiCalculoZunchos(f_Epsilon_s)
         End If

      Else

         ' The compressed edge lies in direction (-sin β, cos β) from the centre. The neutral axis
         ' runs with slope tan β.
         xNeutro = Sin(fBeta)
         yNeutro = Cos(fBeta)
         t = Tan(fBeta)

         ' At β = -π/2 the axis is vertical and tan β is unbounded, so that case uses x-distances
         ' instead.
         If Abs(fBeta + Phi) > 0.000001 Then
            mf_Altura_Util = -99999

            For I = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
               ' Distance from each bar to the line y = t·x + R/cos β. That line lies at distance
               ' R from the centre, so it is the tangent at the compressed edge. The farthest bar
               ' is the most tensioned.
               Distancia_Barra_Neutra_y = Abs(t * mf_Barra_X(I, mi_Armadura_Actual) - mf_Barra_Y(I, mi_Armadura_Actual) + radioM / yNeutro) / Sqrt(t ^ 2 + 1)
               If mf_Altura_Util < Distancia_Barra_Neutra_y Then
                  mf_Altura_Util = Distancia_Barra_Neutra_y
                  mi_Barra_Mas_Traccionada = I
                  If mf_Barra_Area(I, mi_Armadura_Actual) > 0.0 Then
                     mi_Barra_Mas_Traccionada_Real = mi_Barra_Mas_Traccionada
                  End If
               End If
            Next I
            M = t
            N = radioM / yNeutro
            ' N and DistMasTraccionada are the intercepts of the lines parallel to the neutral
            ' axis through the compressed edge and through the most tensioned bar. The neutral
            ' axis is placed between them.
            DistMasTraccionada = -M * mf_Barra_X(mi_Barra_Mas_Traccionada, mi_Armadura_Actual) + mf_Barra_Y(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)
         Else
            mf_Altura_Util = -99999
            For I = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
               Distancia_Barra_Neutra_y = radioM - mf_Barra_X(I, mi_Armadura_Actual)
               If mf_Altura_Util < Distancia_Barra_Neutra_y Then
                  mf_Altura_Util = Distancia_Barra_Neutra_y
                  mi_Barra_Mas_Traccionada = I
                  If mf_Barra_Area(I, mi_Armadura_Actual) > 0.0 Then
                     mi_Barra_Mas_Traccionada_Real = mi_Barra_Mas_Traccionada
                  End If
               End If
            Next I
            N = radioM
            DistMasTraccionada = mf_Barra_X(mi_Barra_Mas_Traccionada, mi_Armadura_Actual)
         End If

         ' Linear strain interpolation between the two intercepts, e.g. εc = -0.003 and εs = 0.002
         ' put the axis 0.6 of the way from N toward the bar line. The other two branches
         ' extrapolate beyond the edge (both in tension) or beyond the bar (both in compression).
         If f_Epsilon_c <= 0.0 AndAlso f_Epsilon_s >= 0.0 Then
            mf_Eje_Neutro_Ordenada = N - Abs(f_Epsilon_c) / (Abs(f_Epsilon_s) + Abs(f_Epsilon_c)) * (N - DistMasTraccionada)
         ElseIf f_Epsilon_c > 0.0 AndAlso f_Epsilon_s >= 0.0 Then
            mf_Eje_Neutro_Ordenada = N + (f_Epsilon_c / (f_Epsilon_s - f_Epsilon_c)) * (N - DistMasTraccionada)
         Else
            mf_Eje_Neutro_Ordenada = DistMasTraccionada - Abs(f_Epsilon_s / (f_Epsilon_c - f_Epsilon_s)) * (N - DistMasTraccionada)
         End If

         If Abs(fBeta + Phi) > 0.000001 Then

            mf_Borde_Mas_Comprimido_X = -radioM * xNeutro
            mf_Borde_Mas_Comprimido_Y = radioM * yNeutro
            mf_Borde_Menos_Comprimido_X = -mf_Borde_Mas_Comprimido_X
            mf_Borde_Menos_Comprimido_Y = -mf_Borde_Mas_Comprimido_Y
            ' Signed perpendicular distance from the neutral axis to the compressed edge, i.e. the
            ' neutral-axis depth c. It is negative when the edge itself is in tension.
            DistComprimida = (mf_Borde_Mas_Comprimido_Y - mf_Eje_Neutro_Ordenada) * yNeutro - mf_Borde_Mas_Comprimido_X * xNeutro

            'Calculo Fuerzas
            fad = 2 * radioM
            If DistComprimida < 0.0 Then
               mf_a = 0.0
            Else
               ' The stress block depth a = β1·c cannot exceed the diameter 2R.
               If DistComprimida * mf_Beta1 > fad Then
                  mf_a = fad
               Else
                  mf_a = DistComprimida * mf_Beta1
               End If
               fa = DistComprimida * (1 - mf_Beta1)
               fy_Neutro_Compresion = mf_Eje_Neutro_Ordenada + Abs(fa) / yNeutro
            End If
            'Determinación del borde más comprimido
            For I = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
               ' Signed distance of each bar from the neutral axis, positive toward the compressed
               ' edge. The smallest value among bars with area marks the real most tensioned bar.
               Distancias_Desde_Linea_Neutra(I) = (mf_Barra_Y(I, mi_Armadura_Actual) - mf_Eje_Neutro_Ordenada) * yNeutro - mf_Barra_X(I, mi_Armadura_Actual) * xNeutro
               If Distancia_Barra_Neutra_y_Minima > Distancias_Desde_Linea_Neutra(I) AndAlso mf_Barra_Area(I, mi_Armadura_Actual) > 0.0 Then
                  Distancia_Barra_Neutra_y_Minima = Distancias_Desde_Linea_Neutra(I)
                  mi_Barra_Mas_Traccionada_Real = I
               End If
            Next I

            Distancia_Barra_Neutra_x = (mf_Borde_Mas_Comprimido_Y - mf_Eje_Neutro_Ordenada) * yNeutro - mf_Borde_Mas_Comprimido_X * xNeutro

         Else

            mf_Borde_Mas_Comprimido_X = radioM
            mf_Borde_Mas_Comprimido_Y = 0
            mf_Borde_Menos_Comprimido_X = -radioM
            mf_Borde_Menos_Comprimido_Y = 0
            ' Vertical-axis case: distances are plain x differences from the axis abscissa, and
            ' the compressed edge is at x = R.
            DistComprimida = mf_Borde_Mas_Comprimido_X - mf_Eje_Neutro_Ordenada
            If DistComprimida <= 0.0 Then
               mf_a = 0.0
            Else
               fa = DistComprimida * (1 - mf_Beta1)
               fy_Neutro_Compresion = mf_Eje_Neutro_Ordenada + Abs(fa)
               If fy_Neutro_Compresion > mf_Borde_Mas_Comprimido_X Then
                  mf_a = 0.0
               Else
                  If fy_Neutro_Compresion > mf_Borde_Menos_Comprimido_X Then
                     mf_a = DistComprimida * mf_Beta1
                  Else
                     mf_a = 2 * radioM
                  End If
               End If
            End If
            'Determinación del borde más comprimido
            For I = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
               Distancias_Desde_Linea_Neutra(I) = mf_Barra_X(I, mi_Armadura_Actual) - mf_Eje_Neutro_Ordenada
               If Distancia_Barra_Neutra_y_Minima > Distancias_Desde_Linea_Neutra(I) AndAlso mf_Barra_Area(I, mi_Armadura_Actual) > 0.0 Then
                  Distancia_Barra_Neutra_y_Minima = Distancias_Desde_Linea_Neutra(I)
                  mi_Barra_Mas_Traccionada_Real = I
               End If
            Next I

            Distancia_Barra_Neutra_x = mf_Borde_Mas_Comprimido_X - mf_Eje_Neutro_Ordenada
         End If

         ' Concrete force comes from the circular segment of depth a, with half-angle t. Its area
         ' is r²(t - sin t cos t) with r² = radio²/4. For example, a = R gives t = π/2 and Cc =
         ' π·radio²/8·f*c, half the full section.
         If mf_a > 0.0 Then

            'Calculo de las áreas comprimidas de la sección
            yTraccionada = Distancia_Barra_Neutra_x * (1 - mf_Beta1)
            ' t solves cos t = (R - a)/R. Depths beyond the diameter give the whole circle, t = π.
            If mf_a <= radioM Then
               t = Acos((radioM - mf_a) / radioM)
            ElseIf mf_a > radio Then
               t = PI
            Else
               t = PI - (Acos((mf_a - radioM) / radioM))
            End If

            'Calculo del Momento y la Fuerza de compresión en la sección de hormigón
            mf_Cc = radio ^ 2 * (t - Sin(t) * Cos(t)) / 4 * mf_FEstrellaC
            mf_Pn = mf_Cc
            ' Moment of the segment about the centre: area times centroid distance, (2/3)r³sin³t,
            ' written with the diameter as radio³/12.
            mf_Mn = (radio ^ 3 * Sin(t) ^ 3) / 12 * mf_FEstrellaC
            ' The segment's centroid lies toward the compressed edge (-sin β, cos β), which gives
            ' these X and Y components.
            mf_MncX = mf_Mn * yNeutro
            mf_MncY = -mf_Mn * xNeutro
            mf_MnX = mf_MncX
            mf_MnY = mf_MncY
            mf_Cs = 0D
            mf_Ts = 0D

            For I = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
               ' Bar strains scale linearly with distance from the axis, referenced to the most
               ' tensioned bar. When f_Epsilon_s is near zero, the compressed edge is the
               ' reference instead, which avoids a zero-strain reference.
               If Abs(f_Epsilon_s) > 0.000001 Then
                  mf_Barras_Epsilon(I) = f_Epsilon_s * Distancias_Desde_Linea_Neutra(I) / Distancias_Desde_Linea_Neutra(mi_Barra_Mas_Traccionada)
               Else
                  mf_Barras_Epsilon(I) = f_Epsilon_c * Distancias_Desde_Linea_Neutra(I) / Distancia_Barra_Neutra_x
               End If
               mf_Barras_Sigma(I) = -mf_Es * mf_Barras_Epsilon(I)
               If mf_Barras_Sigma(I) > mf_fy Then
                  mf_Barras_Sigma(I) = mf_fy
               ElseIf mf_Barras_Sigma(I) < -mf_fy Then
                  mf_Barras_Sigma(I) = -mf_fy
               End If
               ' yTraccionada = c(1 - β1) is the inner boundary of the stress block. Bars beyond
               ' it sit in compressed concrete and deduct the displaced concrete, compressed bars
               ' outside the block do not, and the rest are tensile.
               If Distancias_Desde_Linea_Neutra(I) - yTraccionada > 0.0 Then 'Barras comprimidas
                  mf_Barras_Pn(I) = (mf_Barras_Sigma(I) - mf_FEstrellaCDesc) * mf_Barra_Area(I, mi_Armadura_Actual)
                  mf_Cs += mf_Barras_Pn(I)
               ElseIf mf_Barras_Sigma(I) > 0.0 Then
                  mf_Barras_Pn(I) = mf_Barras_Sigma(I) * mf_Barra_Area(I, mi_Armadura_Actual)
                  mf_Cs += mf_Barras_Pn(I)
               Else
                  mf_Barras_Pn(I) = mf_Barras_Sigma(I) * mf_Barra_Area(I, mi_Armadura_Actual)
                  mf_Ts += mf_Barras_Pn(I)
               End If
               mf_Pn += mf_Barras_Pn(I)
               mf_Barras_MnX(I) = mf_Barras_Pn(I) * mf_Barra_Y(I, mi_Armadura_Actual)
               mf_Barras_MnY(I) = mf_Barras_Pn(I) * mf_Barra_X(I, mi_Armadura_Actual)
               mf_MnX += mf_Barras_MnX(I)
               mf_MnY += mf_Barras_MnY(I)
            Next I
         Else

            mf_a = 0.0
            mf_Cc = 0.0
            mf_Pn = 0.0
            mf_MncX = 0.0
            mf_MncY = 0.0
            mf_MnX = 0.0
            mf_MnY = 0.0
            mf_Cs = 0D
            mf_Ts = 0D

            For I = 0 To mi_Barras_Cantidad_Total(mi_Armadura_Actual) - 1
               ' No stress block exists, so only steel resists and every bar force is added to Ts
               ' whatever its sign.
               mf_Barras_Epsilon(I) = f_Epsilon_s * Distancias_Desde_Linea_Neutra(I) / Distancias_Desde_Linea_Neutra(mi_Barra_Mas_Traccionada)
               mf_Barras_Sigma(I) = -mf_Es * mf_Barras_Epsilon(I)
               If mf_Barras_Sigma(I) > mf_fy Then
                  mf_Barras_Sigma(I) = mf_fy
               ElseIf mf_Barras_Sigma(I) < -mf_fy Then
                  mf_Barras_Sigma(I) = -mf_fy
               End If
               mf_Barras_Pn(I) = mf_Barras_Sigma(I) * mf_Barra_Area(I, mi_Armadura_Actual)
               mf_Ts += mf_Barras_Pn(I)
               mf_Pn += mf_Barras_Pn(I)
               mf_Barras_MnX(I) = mf_Barras_Pn(I) * mf_Barra_Y(I, mi_Armadura_Actual)
               mf_Barras_MnY(I) = mf_Barras_Pn(I) * mf_Barra_X(I, mi_Armadura_Actual)
               mf_MnX += mf_Barras_MnX(I)
               mf_MnY += mf_Barras_MnY(I)
            Next I
         End If


         'Factor de carga
         If mb_EstribosCerrados Then
            ' Fi uses the strain of the real most tensioned bar. If that bar has no area, the
            ' crushing strain -0.003 is used instead.
            mf_Fi = FiCalculoEstribosCerrados(IIf(mf_Barra_Area(mi_Barra_Mas_Traccionada_Real, mi_Armadura_Actual) > 0.0, mf_Barras_Epsilon(mi_Barra_Mas_Traccionada_Real), -0.003))
         Else
            mf_Fi = FiCalculoZunchos(IIf(mf_Barra_Area(mi_Barra_Mas_Traccionada_Real, mi_Armadura_Actual) > 0.0, mf_Barras_Epsilon(mi_Barra_Mas_Traccionada_Real), -0.003))
         End If

      End If

      ' Resultant nominal moment of the biaxial components.
      mf_Mn = Sqrt(mf_MnX ^ 2 + mf_MnY ^ 2)

      ' mf_Po keeps the axial force before the cap below, so the uncapped value stays available.
      mf_Po = mf_Pn
      mf_Pn_max = mf_CoeficReduccionCompresionPura * (PI * radio ^ 2 / 4 * mf_FEstrellaC + (mf_fy - mf_FEstrellaCDesc) * mf_Seccion_Area_Barras(mi_Armadura_Actual))
      mf_Pn_min = -mf_fy * mf_Seccion_Area_Barras(mi_Armadura_Actual)

      ' Only the compression side is capped. mf_Pn_min is reported but not applied.
      If mf_Pn > mf_Pn_max Then
         mf_Pn = mf_Pn_max
      End If


      ' Rounding to 8 decimals removes floating noise, e.g. in moments that cancel by symmetry.
      mf_Pn = Round(mf_Pn, 8)
      mf_Po = Round(mf_Po, 8)
      mf_Mn = Round(mf_Mn, 8)
      mf_MnX = Round(mf_MnX, 8)
      mf_MnY = Round(mf_MnY, 8)
      mf_MncX = Round(mf_MncX, 8)
      mf_MncY = Round(mf_MncY, 8)
      mf_Pn_max = Round(mf_Pn_max, 8)
      mf_Pn_min = Round(mf_Pn_min, 8)

   End Sub

   ''' <summary>
   ''' Returns the first configuration whose total bar area strictly exceeds fSeccion, so an exact
   ''' match is skipped. Returns -1 when none does.
   ''' </summary>
   Public Function Seccion_Armaduras_Encontrar( _
         ByVal fSeccion As Double _
         ) As Integer


      For I As Integer = 0 To mi_Cantidad_Armaduras - 1
         If mf_Seccion_Area_Barras(I) > fSeccion Then
            Seccion_Armaduras_Encontrar = I
            Exit Function
         End If
      Next I

      Seccion_Armaduras_Encontrar = -1

   End Function

   ''' <summary>
   ''' Takes the smaller of 84/fy·1.5 and 106.4/fy·1.5 - 2.5·(cover + stirrup diameter). For
   ''' example, fy = 420 with 0.02 and 0.008 gives 0.3 versus 0.31, so 0.3.
   ''' </summary>
   Public Function SeparacionMaximaFlexionFisuracion( _
      ByVal fDiametroEstribo As Double, _
      ByVal fRecubrimiento As Double _
      ) As Double

      Dim f_SmaxAux As Double

      f_SmaxAux = 84 / mf_fy * 3 / 2
      If f_SmaxAux > 106.4 / mf_fy * 3 / 2 - 2.5 * (fRecubrimiento + fDiametroEstribo) Then
         f_SmaxAux = 106.4 / mf_fy * 3 / 2 - 2.5 * (fRecubrimiento + fDiametroEstribo)
      End If

      SeparacionMaximaFlexionFisuracion = f_SmaxAux

   End Function

   ''' <summary>
   ''' Minimum clear spacing between bars in one layer: the largest of the bar diameter, 0.025 and
   ''' 4/3 of the aggregate size.
   ''' </summary>
   Public Function SeparacionLibreMinimaFlexionMismaCapa( _
      ByVal fDiametroBarra As Double _
      ) As Double

      If fDiametroBarra > 0.025 Then
         SeparacionLibreMinimaFlexionMismaCapa = fDiametroBarra
      Else
         SeparacionLibreMinimaFlexionMismaCapa = 0.025
      End If

      If SeparacionLibreMinimaFlexionMismaCapa < mfTamanioAgregado * 4 / 3 Then
         SeparacionLibreMinimaFlexionMismaCapa = mfTamanioAgregado * 4 / 3
      End If

   End Function

   ''' <summary>
   ''' Minimum clear spacing between layers: the larger of 4/3 of the aggregate size and 0.025,
   ''' independent of bar diameter.
   ''' </summary>
   Public Function SeparacionLibreMinimaFlexionDistintaCapa() As Double

      If mfTamanioAgregado * 4 / 3 > 0.025 Then
         SeparacionLibreMinimaFlexionDistintaCapa = mfTamanioAgregado * 4 / 3
      Else
         SeparacionLibreMinimaFlexionDistintaCapa = 0.025
      End If

   End Function

   ''' <summary>
   ''' Minimum clear spacing for compression bars: the largest of 1.5 bar diameters, 0.04 and 4/3 of
   ''' the aggregate size.
   ''' </summary>
   Public Function SeparacionLibreMinimaCompresion( _
      ByVal fDiametroBarra As Double _
      ) As Double

      If 1.5 * fDiametroBarra > 0.04 Then
         SeparacionLibreMinimaCompresion = 1.5 * fDiametroBarra
      Else
         SeparacionLibreMinimaCompresion = 0.04
      End If

      If SeparacionLibreMinimaCompresion < mfTamanioAgregado * 4 / 3 Then
         SeparacionLibreMinimaCompresion = mfTamanioAgregado * 4 / 3
      End If

   End Function

   ''' <summary>
   ''' Smallest of 2.5 thicknesses, 25 bar diameters and 0.3. For example, thickness 0.1 with bar
   ''' 0.01 gives 0.25.
   ''' </summary>
   Public Function SeparacionMaximaFlexionLosasTabiques( _
      ByVal fEspesorLosa As Double, _
      ByVal fDiametroBarra As Double _
      ) As Double

      SeparacionMaximaFlexionLosasTabiques = 2.5 * fEspesorLosa
      If SeparacionMaximaFlexionLosasTabiques > 25 * fDiametroBarra Then
         SeparacionMaximaFlexionLosasTabiques = 25 * fDiametroBarra
      End If
      If SeparacionMaximaFlexionLosasTabiques > 0.3 Then
         SeparacionMaximaFlexionLosasTabiques = 0.3
      End If

   End Function

   ''' <summary>
   ''' Applies the slab and wall limit, then caps at twice the thickness. For positive thickness
   ''' that replaces the 2.5-thickness bound, e.g. thickness 0.1 gives 0.2.
   ''' </summary>
   Public Function SeparacionMaximaFlexionLosasBidireccionales( _
   ByVal fEspesorLosa As Double, _
   ByVal fDiametroBarra As Double _
   ) As Double

      SeparacionMaximaFlexionLosasBidireccionales = SeparacionMaximaFlexionLosasTabiques(fEspesorLosa, fDiametroBarra)
      If SeparacionMaximaFlexionLosasBidireccionales > 2 * fEspesorLosa Then
         SeparacionMaximaFlexionLosasBidireccionales = 2 * fEspesorLosa
      End If

   End Function


   ''' <summary>
   ''' Shrinkage and temperature spacing: three thicknesses, capped at 0.3, e.g. thickness 0.12
   ''' gives 0.3 rather than 0.36.
   ''' </summary>
   Public Function SeparacionMaximaLosasUnidireccionalesContraccionTemperatura( _
      ByVal fEspesorLosa As Double _
      ) As Double

      SeparacionMaximaLosasUnidireccionalesContraccionTemperatura = 3 * fEspesorLosa
      If SeparacionMaximaLosasUnidireccionalesContraccionTemperatura > 0.3 Then
         SeparacionMaximaLosasUnidireccionalesContraccionTemperatura = 0.3
      End If

   End Function


End Class
