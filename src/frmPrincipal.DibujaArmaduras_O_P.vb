' Draws a cross-section preview of the bar arrangement into one of two picture boxes, chosen by
' section type: the "O" or "P" inputs, each rectangular or circular. DibujaArmaduras_O_P reads
' dimensions from the form's text boxes and results from mcCalcula_O or mcCalcula_P, so those
' objects and the mi_/mf_ bar arrays must already hold values for the chosen arrangement. It then
' fits a world window to the picture's aspect ratio, draws the outline and the bars, writes the
' cover text, and attaches a tooltip listing section properties. The remaining handlers toggle a
' label by tab, hide results when length boxes are edited and reformat them, and two helpers
' measure text and draw it rotated on a bitmap.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Declaración constantes"
#Region "Tipo de secciones"


#End Region ' Tipo de secciones
#End Region ' Declaración constantes

#Region "Declaro objetos"

#End Region ' Declaro objetos

#Region "Variables usadas para gráficos"

#End Region ' Variables usadas para gráficos

#Region "Pestaña Principal y subcomponentes"
#End Region 'Pestaña Principal y subcomponentes

   ''' <summary>
   ''' iTipoSeccion selects both the input set (O or P) and the shape. A value matching none of the
   ''' four constants leaves bmp and o_p unset, so only those constants are valid.
   ''' </summary>
   Private Sub DibujaArmaduras_O_P(ByVal iTipoSeccion As Integer)

      Dim bmp As Bitmap
      Dim imgAnterior As Image

      Dim G As Graphics
      Dim pen_G As Pen
      Dim defaultfont As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)

      Dim o_p As DimCirsoc201_2005

      Dim BrushBarras_p As SolidBrush
      Dim ptStartVertex_p As Point
      Dim ptEndVertex_p As Point
      Dim strInfoSaved As String = ""
      Dim iNumVueltas As Integer
      Dim iArmaduraElegida_P As Integer
      Dim iDiametroBarra As Integer
      Dim fX_P As Double
      Dim fY_P As Double
      Dim fD_P As Double
      Dim fXREF_P As Double
      Dim fXMAX_P As Double
      Dim fYREF_P As Double
      Dim fYMAX_P As Double
      Dim fRecubrimientoMecanico_P As Double

      Select Case iTipoSeccion

            Case CON_O_RECTANGULAR

               fX_P = Val(txtDx_O.Text)
               fY_P = Val(txtDy_O.Text)
               iArmaduraElegida_P = miArmaduraElegida_O
               o_p = mcCalcula_O.ShallowCopy() ' Me copio todo el objeto con sus valores
               fXREF_P = 0
               ' Dimensions are scaled by 1000, the same factor used below to show stirrup
               ' diameters in mm, so drawing units are millimetres. A 0.30 × 0.50 rectangle spans
               ' 0..300 by 0..500 with its corner at the origin.
               fXMAX_P = fX_P * 1000
               fYREF_P = 0
               fYMAX_P = fY_P * 1000
               fRecubrimientoMecanico_P = o_p.Recubrimiento_Mecanico(iArmaduraElegida_P)

            Case CON_O_CIRCULAR

               fD_P = Val(txtD_O.Text)
               iArmaduraElegida_P = miArmaduraElegida_O
               o_p = mcCalcula_O.ShallowCopy() ' Me copio todo el objeto con sus valores
               ' Circular sections are centred on the origin, so D = 0.4 gives limits of -200..200
               ' on both axes.
               fXREF_P = -fD_P / 2 * 1000
               fXMAX_P = fD_P / 2 * 1000
               fYREF_P = -fD_P / 2 * 1000
               fYMAX_P = fD_P / 2 * 1000
               fRecubrimientoMecanico_P = o_p.Recubrimiento_Mecanico(iArmaduraElegida_P)

            Case CON_P_RECTANGULAR

               fX_P = Val(txtDx_P.Text)
               fY_P = Val(txtDy_P.Text)
               iArmaduraElegida_P = miArmaduraElegida_P
               o_p = mcCalcula_P.ShallowCopy() ' Me copio todo el objeto con sus valores
               fXREF_P = 0
               fXMAX_P = fX_P * 1000
               fYREF_P = 0
               fYMAX_P = fY_P * 1000
               fRecubrimientoMecanico_P = o_p.Recubrimiento_Mecanico(iArmaduraElegida_P)

            Case CON_P_CIRCULAR

               fD_P = Val(txtD_P.Text)
               iArmaduraElegida_P = miArmaduraElegida_P
               o_p = mcCalcula_P.ShallowCopy() ' Me copio todo el objeto con sus valores
               fXREF_P = -fD_P / 2 * 1000
               fXMAX_P = fD_P / 2 * 1000
               fYREF_P = -fD_P / 2 * 1000
               fYMAX_P = fD_P / 2 * 1000
               fRecubrimientoMecanico_P = o_p.Recubrimiento_Mecanico(iArmaduraElegida_P)

      End Select

      mfDeltaX = fXMAX_P - fXREF_P
      mfDeltaY = fYMAX_P - fYREF_P

      ' The margins are asymmetric: 5% on each X side, 20% on the mfYMin side and 10% on the
      ' mfYMax side. For 300 × 500 this gives X -15..315 and Y -100..550.
      mfXMin = fXREF_P - 0.05 * mfDeltaX
      mfYMin = fYREF_P - 0.2 * mfDeltaY
      mfXMax = fXMAX_P + 0.05 * mfDeltaX
      mfYMax = fYMAX_P + 0.1 * mfDeltaY

      Select Case iTipoSeccion

            Case CON_O_RECTANGULAR, CON_O_CIRCULAR
               mfRelacionPicture = CType(picArmaduras_O.Width, Double) / CType(picArmaduras_O.Height, Double)

            Case CON_P_RECTANGULAR, CON_P_CIRCULAR
               mfRelacionPicture = CType(picArmaduras_P.Width, Double) / CType(picArmaduras_P.Height, Double)
      End Select

      mfDeltaX = mfXMax - mfXMin
      mfDeltaY = mfYMax - mfYMin
      mfRelacionDibujo = mfDeltaX / mfDeltaY

      ' Widens whichever axis is too short so the world window has the picture's aspect ratio and
      ' shapes are not distorted. Example: a 330 × 650 window (ratio 0.508) in a 400 × 300 picture
      ' (ratio 1.333) takes the first branch. X grows by 1.626 × 165 ≈ 268 on each side, to
      ' -283..583, and 866.7 / 650 = 1.333.
      If mfRelacionDibujo < mfRelacionPicture Then
            mfXMin -= (mfRelacionPicture / mfRelacionDibujo - 1) * mfDeltaX / 2
            mfXMax += (mfRelacionPicture / mfRelacionDibujo - 1) * mfDeltaX / 2
         Else
            mfYMin -= (mfRelacionDibujo / mfRelacionPicture - 1) * mfDeltaY / 2
            mfYMax += (mfRelacionDibujo / mfRelacionPicture - 1) * mfDeltaY / 2
      End If
      mfDeltaX = mfXMax - mfXMin
      mfDeltaY = mfYMax - mfYMin

      Select Case iTipoSeccion

            Case CON_O_RECTANGULAR, CON_O_CIRCULAR
               bmp = New Bitmap(CType(picArmaduras_O.Width, Int32), CType(picArmaduras_O.Height, Int32))
               imgAnterior = picArmaduras_O.Image
               ' The new bitmap is assigned before the old image is disposed, so the picture box
               ' never displays a disposed image.
               picArmaduras_O.Image = bmp
               If imgAnterior IsNot Nothing Then imgAnterior.Dispose()

            Case CON_P_RECTANGULAR, CON_P_CIRCULAR
               bmp = New Bitmap(CType(picArmaduras_P.Width, Int32), CType(picArmaduras_P.Height, Int32))
               imgAnterior = picArmaduras_P.Image
               picArmaduras_P.Image = bmp
               If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
      End Select

      G = System.Drawing.Graphics.FromImage(bmp)
      G.Clear(Color.White)
      ' The graphics object is kept in the form-level big_G so that SetScale and the drawing calls
      ' below all act on the same surface.
      big_G = G
      big_G.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality

      Dim GS As System.Drawing.Drawing2D.GraphicsState
      ' The state is saved before scaling so that Restore can later bring back pixel coordinates
      ' for the text.
      GS = big_G.Save()

      Select Case iTipoSeccion

            Case CON_O_RECTANGULAR, CON_O_CIRCULAR
               ' The Y limits are passed with the maximum before the minimum.
               SetScale(big_G, CType(picArmaduras_O.Width, Single), _
                              CType(picArmaduras_O.Height, Single), _
                              mfXMin, mfXMax, mfYMax, mfYMin)

            Case CON_P_RECTANGULAR, CON_P_CIRCULAR
               SetScale(big_G, CType(picArmaduras_P.Width, Single), _
                              CType(picArmaduras_P.Height, Single), _
                              mfXMin, mfXMax, mfYMax, mfYMin)
      End Select


         pen_G = New Pen(Color.Blue, 4)

      Select Case iTipoSeccion

            Case CON_O_RECTANGULAR, CON_P_RECTANGULAR

               ptStartVertex_p.X = 0
               ptStartVertex_p.Y = 0
               ptEndVertex_p.X = CType(fX_P * 1000, Int32)
               ptEndVertex_p.Y = 0
               big_G.DrawLine(pen_G, ptStartVertex_p, ptEndVertex_p)
               ptStartVertex_p.X = CType(fX_P * 1000, Int32)
               ptStartVertex_p.Y = CType(fY_P * 1000, Int32)
               big_G.DrawLine(pen_G, ptStartVertex_p, ptEndVertex_p)
               ptEndVertex_p.X = 0
               ptEndVertex_p.Y = CType(fY_P * 1000, Int32)
               big_G.DrawLine(pen_G, ptStartVertex_p, ptEndVertex_p)
               ptStartVertex_p.X = 0
               ptStartVertex_p.Y = 0
               big_G.DrawLine(pen_G, ptStartVertex_p, ptEndVertex_p)

               big_G.DrawLine(pen_G, ptStartVertex_p, ptEndVertex_p)

            Case CON_O_CIRCULAR, CON_P_CIRCULAR

               ' DrawEllipse takes a bounding box, so ptEndVertex_p holds the width and height (D
               ' × 1000), not a corner. D = 0.4 gives a box from (-200, -200) sized 400 × 400.
               ptStartVertex_p.X = CType(-fD_P / 2 * 1000, Int32)
               ptStartVertex_p.Y = CType(-fD_P / 2 * 1000, Int32)
               ptEndVertex_p.X = CType(fD_P * 1000, Int32)
               ptEndVertex_p.Y = CType(fD_P * 1000, Int32)
               big_G.DrawEllipse(pen_G, ptStartVertex_p.X, ptStartVertex_p.Y, ptEndVertex_p.X, ptEndVertex_p.Y)
      End Select

      ' Seteo valores por defecto

      pen_G = New Pen(Color.Red, 0)

      ' Each bar's area selects its drawn diameter and colour. An area that matches no case keeps
      ' the previous bar's diameter, pen and brush.
      For iNumVueltas = 0 To (mi_Cantidad_Barras(iArmaduraElegida_P) - 1)

         ' The previous pen and brush are held so they can be disposed once replacements exist.
         ' The IsNot checks avoid disposing objects that are still in use when no case matched.
         Dim penAnterior As Pen = pen_G
         Dim brushAnterior As SolidBrush = BrushBarras_p
         Select Case mf_Barra_Area(iNumVueltas, iArmaduraElegida_P)

            Case 0.000113
               iDiametroBarra = 12
               pen_G = New Pen(Color.Brown, 0)
               BrushBarras_p = New SolidBrush(Color.Brown)

            Case 0.000201
               iDiametroBarra = 16
               pen_G = New Pen(Color.Green, 0)
               BrushBarras_p = New SolidBrush(Color.Green)

            Case 0.000314
               iDiametroBarra = 20
               pen_G = New Pen(Color.Blue, 0)
               BrushBarras_p = New SolidBrush(Color.Blue)

            Case 0.000491
               iDiametroBarra = 25
               pen_G = New Pen(Color.Red, 0)
               BrushBarras_p = New SolidBrush(Color.Red)

            Case 0.000804
               iDiametroBarra = 32
               pen_G = New Pen(Color.Beige, 0)
               BrushBarras_p = New SolidBrush(Color.Beige)

            Case 0.001257
               iDiametroBarra = 40
               pen_G = New Pen(Color.Yellow, 0)
               BrushBarras_p = New SolidBrush(Color.Yellow)

         End Select
         If penAnterior IsNot Nothing AndAlso pen_G IsNot penAnterior Then penAnterior.Dispose()
         If brushAnterior IsNot Nothing AndAlso BrushBarras_p IsNot brushAnterior Then brushAnterior.Dispose()

         With ptStartVertex_p
            ' Bar coordinates are relative to the section centre. Half the section size is added
            ' to move them into the rectangle's corner-based frame, and half the diameter is
            ' subtracted to get the top-left corner of the ellipse box. Example: fX = 0.3, X real
            ' = -0.12, Ø16 gives 150 - 120 - 8 = 22. In the circular cases fX_P and fY_P are never
            ' assigned and stay 0, so bars are placed around the origin where the circle is
            ' centred.
            .X = CInt(fX_P / 2 * 1000 + mf_Barra_X_Real(iNumVueltas, iArmaduraElegida_P) * 1000 - iDiametroBarra / 2)
            .Y = CInt(fY_P / 2 * 1000 + mf_Barra_Y_Real(iNumVueltas, iArmaduraElegida_P) * 1000 - iDiametroBarra / 2)
         End With
         big_G.DrawEllipse(pen_G, ptStartVertex_p.X, ptStartVertex_p.Y, iDiametroBarra, iDiametroBarra)
         big_G.FillEllipse(BrushBarras_p, ptStartVertex_p.X, ptStartVertex_p.Y, iDiametroBarra, iDiametroBarra)
      Next
      pen_G.Dispose()
      If BrushBarras_p IsNot Nothing Then BrushBarras_p.Dispose()

      ' Restoring removes whatever transform SetScale set, so the label below is positioned in
      ' bitmap pixels.
      big_G.Restore(GS)

      ' The cover is rounded to three decimals, and "0.#0#" shows two or three of them, so 0.025
      ' prints as 0.025 and 0.04 as 0.04.
      Dim strText As String = "Recubrimiento mecánico = " & Format(Math.Round(o_p.Recubrimiento_Mecanico(iArmaduraElegida_P), 3), "0.#0#") & " m"
      Dim Result As RectangleF = New RectangleF(New Point(0, 0), big_G.MeasureString(strText, defaultfont, Int32.MaxValue, StringFormat.GenericTypographic))

      Select Case iTipoSeccion

            Case CON_O_RECTANGULAR, CON_O_CIRCULAR
               ' The text baseline sits about twice the font's point size above the bottom edge of
               ' the picture.
               big_G.DrawString(strText, defaultfont, Brushes.Blue, 0, CType(picArmaduras_O.Height - 2 * defaultfont.Size, Single))

            Case CON_P_RECTANGULAR, CON_P_CIRCULAR
               big_G.DrawString(strText, defaultfont, Brushes.Blue, 0, CType(picArmaduras_P.Height - 2 * defaultfont.Size, Single))

      End Select
      ' big_G refers to this same object, so it must not be drawn on again until the next call
      ' assigns a new graphics object.
      G.Dispose()


      strInfoSaved = "Área de la sección = " & Format(Math.Round(o_p.AreaSeccion * CON_M2_A_CM2, 2), "#.##") & " cm" & Chr(178) & vbCrLf
      ' ^ binds tighter than *, so the length conversion is raised to the fourth power before
      ' multiplying the inertia.
      strInfoSaved &= "Ix (momento de inercia respecto al eje X baricéntrico) = " & Format(Math.Round(o_p.Ix * CON_M_A_CM ^ 4, 2), "#.##") & " cm4" & vbCrLf
      strInfoSaved &= "Iy (momento de inercia respecto al eje Y baricéntrico) = " & Format(Math.Round(o_p.Iy * CON_M_A_CM ^ 4, 2), "#.##") & " cm4" & vbCrLf
      strInfoSaved &= "rx (radio de giro en X) = " & Format(Math.Round(o_p.RadioGiroX * CON_M_A_CM, 2), "#.##") & " cm" & vbCrLf
      strInfoSaved &= "ry (radio de giro en Y) = " & Format(Math.Round(o_p.RadioGiroY * CON_M_A_CM, 2), "#.##") & " cm" & vbCrLf
      Select Case iTipoSeccion

            Case CON_O_RECTANGULAR, CON_P_RECTANGULAR

               strInfoSaved &= "Área total de armaduras = " & Format(Math.Round(o_p.Seccion_Area_Barras(iArmaduraElegida_P) * CON_M2_A_CM2, 2), "#.##") & " cm" & Chr(178) & vbCrLf
               strInfoSaved &= "Diámetro de estribo  = " & Format(1000 * o_p.Estribos_Diametro(iArmaduraElegida_P), "##") & " mm" & vbCrLf
               strInfoSaved &= "Separación entre estribos  = " & Format(Math.Round(o_p.Estribos_Separacion(iArmaduraElegida_P) * CON_M_A_CM, 0), "##") & " cm" & vbCrLf
               strInfoSaved &= "Recubrimiento mecánico = " & Format(fRecubrimientoMecanico_P, "0.####") & " m"

            Case CON_O_CIRCULAR, CON_P_CIRCULAR

               strInfoSaved &= "Área total de armaduras = " & Format(Math.Round(o_p.Seccion_Area_Barras(iArmaduraElegida_P) * CON_M2_A_CM2, 2), "#.##") & " cm" & Chr(178) & vbCrLf
               ' For circular sections, EstribosCerrados only chooses the wording (closed stirrups
               ' or spiral with its clear pitch). Both branches report the same diameter and
               ' spacing values.
               If o_p.EstribosCerrados Then
                     strInfoSaved &= "Diámetro de estribo  = " & Format(1000 * o_p.Estribos_Diametro(iArmaduraElegida_P), "##") & " mm" & vbCrLf
                     strInfoSaved &= "Separación entre estribos  = " & Format(Math.Round(o_p.Estribos_Separacion(iArmaduraElegida_P) * CON_M_A_CM, 0), "##") & " cm" & vbCrLf
                  Else
                     strInfoSaved &= "Diámetro de zuncho  = " & Format(1000 * o_p.Estribos_Diametro(iArmaduraElegida_P), "##") & " mm" & vbCrLf
                     strInfoSaved &= "Paso libre del zuncho  = " & Format(Math.Round(o_p.Estribos_Separacion(iArmaduraElegida_P) * CON_M_A_CM, 0), "##") & " cm" & vbCrLf
               End If
               strInfoSaved &= "Recubrimiento mecánico = " & Format(fRecubrimientoMecanico_P, "0.####") & " m"
      End Select


      Select Case iTipoSeccion

            Case CON_O_RECTANGULAR, CON_O_CIRCULAR

               ' The tooltip carries the full property list while the bitmap shows only the cover.
               ' Refresh repaints immediately with the new image.
               ToolTip1.SetToolTip(picArmaduras_O, strInfoSaved)

               picArmaduras_O.Visible = True
               picArmaduras_O.Refresh()

            Case CON_P_RECTANGULAR, CON_P_CIRCULAR

               ToolTip1.SetToolTip(picArmaduras_P, strInfoSaved)

               picArmaduras_P.Visible = True
               picArmaduras_P.Refresh()


      End Select


   End Sub
   Private Sub TabControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabPrincipal.Click

      ' The label is hidden only on the first tab (index 0) and shown on every other tab.
      If tabPrincipal.SelectedIndex = 0 Then
            lblMaterialesVigentes.Visible = False
         Else
            lblMaterialesVigentes.Visible = True
      End If
   End Sub

#Region "Pestaña Principal y subcomponentes"

   Private Sub txtLuzViga_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLuzViga.Leave
      ' Modified is true only after the user edited the box, so simply tabbing through does not
      ' hide results. Hiding also requires the mbOcultarResultados_F flag to be set.
      If txtLuzViga.Modified AndAlso mbOcultarResultados_F Then
            Me.OcultarTodo_F(True)
      End If
      ' Val reads only the leading number and gives 0 for text that does not start with a number.
      ' "0.#0#" then shows at least two and at most three decimals, so 2.5 becomes 2.50.
      txtLuzViga.Text = Format(Val(txtLuzViga.Text), "0.#0#")

   End Sub
   Private Sub txtDistIzq_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDistIzq.Leave
      If txtDistIzq.Modified AndAlso mbOcultarResultados_F Then
            Me.OcultarTodo_F(True)
      End If
      ' The same rule as the span box: hide results only after a real edit, then normalise the
      ' number to two or three decimals.
      txtDistIzq.Text = Format(Val(txtDistIzq.Text), "0.#0#")

   End Sub
   Private Sub txtDistDer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDistDer.Leave
      If txtDistDer.Modified AndAlso mbOcultarResultados_F Then
            Me.OcultarTodo_F(True)
      End If
      ' The same rule as the span box: hide results only after a real edit, then normalise the
      ' number to two or three decimals.
      txtDistDer.Text = Format(Val(txtDistDer.Text), "0.#0#")

   End Sub

#End Region ' Pestaña Principal y subcomponentes


   ''' <summary>
   ''' Measures with a temporary graphics object created on the target bitmap, so the size reflects
   ''' that bitmap's resolution. The object is disposed before returning.
   ''' </summary>
   Private Function GetTextSize( _
              ByVal What As String, _
              ByRef Where As Bitmap, _
              ByVal How As Font) As SizeF

      Dim Temp As Graphics
      Dim Result As SizeF

      Temp = Graphics.FromImage(Where)
      Result = Temp.MeasureString(What, How)
      Temp.Dispose()
      Return Result

   End Function

   ''' <summary>
   ''' Draws text rotated 270 degrees about the bitmap's centre, so it reads from bottom to top.
   ''' Within is given in unrotated bitmap coordinates and is converted into the rotated frame
   ''' before drawing.
   ''' </summary>
   Private Sub DrawVertText( _
              ByVal What As String, _
              ByRef Where As Bitmap, _
              ByVal Within As RectangleF, _
              ByVal How As Font, _
              ByVal Colore As Brush)

      Dim Temp As Graphics
      Dim TextSize As SizeF
      Dim fTemp As Integer

      Temp = Graphics.FromImage(Where)

      ' Get the text's size
      TextSize = Temp.MeasureString(What, How)

      ' Center an "origin" on the Picture
      Temp.TranslateTransform(CType(Where.Width / 2, Single), CType(Where.Height / 2, Single))

      ' Rotate the origin
      Temp.RotateTransform(270)

      ' Compute a new drawing rectangle
      Within.Y -= Where.Width / 2 + Within.Width / 2 - TextSize.Height / 2
      ' After the rotation, the rotated frame's X axis runs along the bitmap's height. The offset
      ' is therefore taken from Where.Height and Within.Height, which centres the text along
      ' Within.
      Within.X += Where.Height / 2 - Within.Height / 2 - TextSize.Width / 2

      ' Switch width and height because we
      ' rotated the drawing surface
      fTemp = CInt(Within.Height)
      ' CInt rounds the old height to a whole number before it becomes the new width.
      Within.Height = Within.Width
      Within.Width = fTemp
      fTemp = 0

      ' Draw the text
      Temp.DrawString(What, How, Colore, Within)

      ' The temporary graphics object is disposed, but the text drawn on Where remains in the
      ' bitmap.
      Temp.Dispose()

   End Sub

End Class
