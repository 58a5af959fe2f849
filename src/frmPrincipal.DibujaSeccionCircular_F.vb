' Draws a circular cross-section into picSeccion5_F: a blue outline of the diameter read from
' txtH_F, red bars spaced evenly on a ring set in from the edge by txtDPrima_F, and a black
' dimension line labelled "D" on the left. Every size is multiplied by 1000. The world window is
' padded and widened to the picture's aspect ratio before SetScale is applied to a new bitmap. The
' routine writes class fields shared with other drawing code (mfXMin, mfDeltaX, mfRelacionDibujo,
' big_G and others) and reads mfDeltaAletas, which must already hold a value.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Variables de la clase"

#End Region

#Region "Dibujo de las secciones transversales"

#Region "Sección circular constante"

    Private Sub DibujaSeccionCircular_F()
        Dim iCantTotalBarras As Integer
        ' Val returns 0 for text that isn't numeric, which gives zero bars and a loop that never
        ' runs.
        iCantTotalBarras = CInt(Val(txtBarrasCircular_F.Text))

        Dim mpPuntoPic1 As System.Drawing.Point
        Dim mpPuntoPic2 As System.Drawing.Point
        Dim indice As Integer
        Dim mfXMax2 As Double
        Dim mfXMin2 As Double
        Dim mfYMax2 As Double
        Dim mfYMin2 As Double
        Dim mfEscalaX As Double
        Dim mfEscalaY As Double
        Dim mbmMapa As Bitmap
        Dim mGrMapa As Graphics
        Dim mlapicero As Pen
        Dim mfAngulo As Double
        Dim mfDiametro As Double
        Dim mfRadioPosBarras As Double
        Dim mfRadioAlma As Double
        Dim mfDiametroAlma As Double

        mfDiametro = Val(txtH_F.Text)

        mfXMin2 = -mfDiametro / 2 * 1000
        mfXMax2 = mfDiametro / 2 * 1000
        mfYMin2 = -mfDiametro / 2 * 1000
        mfYMax2 = mfDiametro / 2 * 1000

        mfDeltaX = mfXMax2 - mfXMin2
        mfDeltaY = mfYMax2 - mfYMin2

        ' Adds 5% padding on each side in X and 12% in Y; with D = 0.5 the box -250..250 becomes X
        ' -275..275 and Y -310..310.
        mfXMin = mfXMin2 - mfDeltaX * 0.05
        mfYMin = mfYMin2 - mfDeltaY * 0.12
        mfXMax = mfXMax2 + mfDeltaX * 0.05
        mfYMax = mfYMax2 + mfDeltaY * 0.12
        'La relación picture nunca debe cambiar ya que las dimensiones del picture siempre son iguales
        mfRelacionPicture = picSeccion5_F.Width / picSeccion5_F.Height

        mfDeltaX = mfXMax - mfXMin
        mfDeltaY = mfYMax - mfYMin
        mfRelacionDibujo = mfDeltaX / mfDeltaY

        ' Only one axis is widened, equally on both sides, until the drawing ratio matches the
        ' picture. For a 400x300 picture (1.333) and a 550 by 620 window (0.887), X grows by
        ' (1.333/0.887 - 1)*550/2, about 138 per side, giving roughly 826 by 620, which is ratio
        ' 1.333.
        If mfRelacionDibujo < mfRelacionPicture Then
            'El dibujo es más estrecho y alto que lo que entra en el picture
            mfXMin -= (mfRelacionPicture / mfRelacionDibujo - 1) * mfDeltaX / 2
            mfXMax += (mfRelacionPicture / mfRelacionDibujo - 1) * mfDeltaX / 2
        Else
            mfYMin -= (mfRelacionDibujo / mfRelacionPicture - 1) * mfDeltaY / 2
            mfYMax += (mfRelacionDibujo / mfRelacionPicture - 1) * mfDeltaY / 2
        End If

        mfDeltaX = mfXMax - mfXMin
        mfDeltaY = mfYMax - mfYMin

        mfEscalaX = picSeccion5_F.Width / mfDeltaX
        mfEscalaY = picSeccion5_F.Height / mfDeltaY
        mbmMapa = New Bitmap(picSeccion5_F.Width, picSeccion5_F.Height)
        ' The new bitmap is assigned before the old image is disposed, so the picture box never
        ' holds a disposed image.
        Dim imgAnterior As Image = picSeccion5_F.Image
        picSeccion5_F.Image = mbmMapa
        If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
        mGrMapa = Graphics.FromImage(mbmMapa)
        mGrMapa.Clear(System.Drawing.Color.White)

        ' big_G is a class field pointing at the same Graphics as mGrMapa, so disposing mGrMapa at
        ' the end also ends big_G.
        big_G = mGrMapa

        big_G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        ' The Y limits are passed maximum first, then minimum.
        SetScale(big_G, picSeccion5_F.Width, picSeccion5_F.Height, CSng(mfXMin), CSng(mfXMax), CSng(mfYMax), CSng(mfYMin))

        'Primero la sección de HA
        mlapicero = New Pen(Color.Blue, 4)
        ' DrawEllipse takes a top-left corner plus width and height, so a corner at (-r,-r) with
        ' size D*1000 centres the outline on the origin.
        mpPuntoPic1.X = CInt(-mfDiametro / 2 * 1000)
        mpPuntoPic1.Y = CInt(-mfDiametro / 2 * 1000)
        mpPuntoPic2.X = CInt(mfDiametro * 1000)
        mpPuntoPic2.Y = CInt(mfDiametro * 1000)

        big_G.DrawEllipse(mlapicero, mpPuntoPic1.X, mpPuntoPic1.Y, mpPuntoPic2.X, mpPuntoPic2.Y)

        'Sección de la armadura

        mlapicero.Dispose()
        ' A zero-width pen draws one pixel wide, whatever the transform.
        mlapicero = New Pen(Color.Red, 0)
        mfRadioPosBarras = mfDiametro / 2 * 1000 - Val(txtDPrima_F.Text) * 1000
        mfDiametroAlma = 16
        mfRadioAlma = mfDiametroAlma / 2

        ' Picks the angle of the first bar. Option 1: multiples of 4 start half a step off (8 bars
        ' start at 22.5°), other even counts start at 0, odd counts at 90°. The other option swaps
        ' the even cases and puts odd counts at 270°.
        If optCircularArmado1.Checked Then
            If iCantTotalBarras Mod 2 = 0 Then
                ' IIf evaluates both branches; with zero bars the division yields infinity without
                ' an error.
                mfAngulo = CDbl(IIf(iCantTotalBarras Mod 4 = 0, 2 * Math.PI / iCantTotalBarras / 2, 0))
            Else
                mfAngulo = Math.PI / 2
            End If
        Else
            If iCantTotalBarras Mod 2 = 0 Then
                mfAngulo = CDbl(IIf(iCantTotalBarras Mod 4 = 0, 0, 2 * Math.PI / iCantTotalBarras / 2))
            Else
                mfAngulo = Math.PI * 1.5
            End If
        End If

        For indice = 1 To iCantTotalBarras
            ' The corner is moved back by half of 16 units, but the drawn size is 16 times
            ' mfDeltaAletas.
            mpPuntoPic1.X = CInt(mfRadioPosBarras * Math.Cos(mfAngulo + 2 * Math.PI / (iCantTotalBarras) * (indice - 1)) - mfRadioAlma)
            mpPuntoPic1.Y = CInt(mfRadioPosBarras * Math.Sin(mfAngulo + 2 * Math.PI / (iCantTotalBarras) * (indice - 1)) - mfRadioAlma)

            big_G.DrawEllipse(mlapicero, mpPuntoPic1.X, mpPuntoPic1.Y, CType(mfDeltaAletas * mfDiametroAlma, Integer), CType(mfDeltaAletas * mfDiametroAlma, Integer))
            big_G.FillEllipse(Brushes.Red, mpPuntoPic1.X, mpPuntoPic1.Y, CType(mfDeltaAletas * mfDiametroAlma, Integer), CType(mfDeltaAletas * mfDiametroAlma, Integer))
        Next

        mlapicero.Dispose()
        mlapicero = New Pen(Color.Black, 0)

        ' Horizontal extension lines at the top and bottom of the circle, running from x =
        ' -0.15D*1000 to -0.6D*1000.
        mpPuntoPic1.X = CInt(-0.3 * mfDiametro / 2 * 1000)
        mpPuntoPic1.Y = CInt(mfDiametro / 2 * 1000)
        mpPuntoPic2.X = CInt(-1.2 * mfDiametro / 2 * 1000)
        mpPuntoPic2.Y = CInt(mfDiametro / 2 * 1000)

        big_G.DrawLine(mlapicero, mpPuntoPic1, mpPuntoPic2)

        mpPuntoPic1.X = CInt(-0.3 * mfDiametro / 2 * 1000)
        mpPuntoPic1.Y = CInt(-mfDiametro / 2 * 1000)
        mpPuntoPic2.X = CInt(-1.2 * mfDiametro / 2 * 1000)
        mpPuntoPic2.Y = CInt(-mfDiametro / 2 * 1000)

        big_G.DrawLine(mlapicero, mpPuntoPic1, mpPuntoPic2)

        ' The dimension line sits at x = -0.55D*1000 and spans the whole diameter.
        mpPuntoPic1.X = CInt(-1.1 * mfDiametro / 2 * 1000)
        mpPuntoPic1.Y = CInt(-mfDiametro / 2 * 1000)
        mpPuntoPic2.X = CInt(-1.1 * mfDiametro / 2 * 1000)
        mpPuntoPic2.Y = CInt(mfDiametro / 2 * 1000)

        big_G.DrawLine(mlapicero, mpPuntoPic1, mpPuntoPic2)

        mpPuntoPic1.X = mpPuntoPic2.X
        mpPuntoPic1.Y = mpPuntoPic2.Y

        mpPuntoPic2.X = CInt(mpPuntoPic1.X - 0.05 * mfDiametro * 1000)
        mpPuntoPic2.Y = CInt(mpPuntoPic1.Y - 0.05 * mfDiametro * 1000)

        big_G.DrawLine(mlapicero, mpPuntoPic1, mpPuntoPic2)

        mpPuntoPic2.X = CInt(mpPuntoPic1.X + 0.05 * mfDiametro * 1000)
        big_G.DrawLine(mlapicero, mpPuntoPic1, mpPuntoPic2)

        mpPuntoPic1.X = CInt(-1.1 * mfDiametro / 2 * 1000)
        mpPuntoPic1.Y = CInt(-mfDiametro / 2 * 1000)

        mpPuntoPic2.X = CInt(mpPuntoPic1.X - 0.05 * mfDiametro * 1000)
        mpPuntoPic2.Y = CInt(mpPuntoPic1.Y + 0.05 * mfDiametro * 1000)

        big_G.DrawLine(mlapicero, mpPuntoPic1, mpPuntoPic2)

        mpPuntoPic2.X = CInt(mpPuntoPic1.X + 0.05 * mfDiametro * 1000)
        big_G.DrawLine(mlapicero, mpPuntoPic1, mpPuntoPic2)

        ' The label sits just left of the dimension line, near mid-height; the 90° rotation lays
        ' the text along the line.
        mpPuntoPic1.X = CInt(-1.15 * mfDiametro / 2 * 1000)
        mpPuntoPic1.Y = CInt(-0.1 * mfDiametro / 2 * 1000)
        ' The transform is left rotated after this, until big_G is released below.
        big_G.TranslateTransform(mpPuntoPic1.X, mpPuntoPic1.Y)
        big_G.RotateTransform(90)
        ' Dividing 12 by pixels per unit keeps the label's on-screen size roughly constant for any
        ' diameter.
        Using fuente As New System.Drawing.Font("Arial", CSng(12 / mfEscalaY), FontStyle.Regular, System.Drawing.GraphicsUnit.Point), pincel As New SolidBrush(Color.Black)
            big_G.DrawString("D", fuente, pincel, 0, 0)
        End Using

        mlapicero.Dispose()
        mGrMapa.Dispose()

        picSeccion5_F.Visible = True

        picSeccion5_F.Refresh()

    End Sub

#End Region

#End Region

End Class
