Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Form that draws the design-strength points as lines, using a parallel projection of their three
''' coordinates onto a picture box.
''' </summary>
Public Class frmSuperficieInteraccion
    Private miDeltaAngulo As Integer = 5
    ''' <summary>
    ''' Indexed (curve, point). DibujaSuperficie joins consecutive points that share a first index
    ''' with a line, and never joins points with different first indexes.
    ''' </summary>
    Private mpResistenciasDiseño(,) As Point3D
    Private mfResistenciasNominales(,,) As Double
    Private mfFiPn_max As Double
    Private mfFiPn_min As Double
    Private mfFiMnx_max As Double
    Private mfFiMnx_min As Double
    Private mfFiMny_max As Double
    Private mfFiMny_min As Double
    Private mfPn_max As Double
    Private mfPn_min As Double
    Private mfMn_max As Double
    Private mfMn_min As Double
    Private mcDesignSurface As Surface

#Region " Propiedades publicas "
    ''' <summary>
    ''' Must be assigned before the form loads, since Load passes it to Surface and DibujaSuperficie
    ''' sizes its arrays from it.
    ''' </summary>
    Public WriteOnly Property ResistenciasDiseño() As Point3D(,)
        Set(ByVal Value As Point3D(,))
            mpResistenciasDiseño = Value
        End Set
    End Property

    Public WriteOnly Property ResistenciasNominales() As Double(,,)
        Set(ByVal Value As Double(,,))
            mfResistenciasNominales = Value
        End Set
    End Property

    ''' <summary>
    ''' The six design limits set by these Fi properties are only passed to the Surface constructor
    ''' at load.
    ''' </summary>
    Public WriteOnly Property FiPn_max() As Double
        Set(ByVal Value As Double)
            mfFiPn_max = Value
        End Set
    End Property

    Public WriteOnly Property FiPn_min() As Double
        Set(ByVal Value As Double)
            mfFiPn_min = Value
        End Set
    End Property

    Public WriteOnly Property FiMnx_max() As Double
        Set(ByVal Value As Double)
            mfFiMnx_max = Value
        End Set
    End Property

    Public WriteOnly Property FiMnx_min() As Double
        Set(ByVal Value As Double)
            mfFiMnx_min = Value
        End Set
    End Property

    Public WriteOnly Property FiMny_max() As Double
        Set(ByVal Value As Double)
            mfFiMny_max = Value
        End Set
    End Property

    Public WriteOnly Property FiMny_min() As Double
        Set(ByVal Value As Double)
            mfFiMny_min = Value
        End Set
    End Property

    Public WriteOnly Property Pn_max() As Double
        Set(ByVal Value As Double)
            mfPn_max = Value
        End Set
    End Property

    Public WriteOnly Property Pn_min() As Double
        Set(ByVal Value As Double)
            mfPn_min = Value
        End Set
    End Property

    Public WriteOnly Property Mn_max() As Double
        Set(ByVal Value As Double)
            mfMn_max = Value
        End Set
    End Property

    Public WriteOnly Property Mn_min() As Double
        Set(ByVal Value As Double)
            mfMn_min = Value
        End Set
    End Property
#End Region

    '*****************************************************************************************************************************************************************
    Private Sub SuperficieInteraccion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Built once per load from the design points and the six limits. The drawing below reads
        ' mpResistenciasDiseño directly, not this object.
        mcDesignSurface = New Surface(mpResistenciasDiseño, mfFiPn_max, mfFiPn_min, mfFiMnx_max, mfFiMnx_min, mfFiMny_max, mfFiMny_min)

        DibujaSuperficie()
    End Sub

    '*****************************************************************************************************************************************************************
    Private Sub DibujaSuperficie()
        Dim mb_bmp As Bitmap
        Dim g As Graphics
        Dim g_surface As Graphics
        Dim pen_surface As Pen

        Dim max_frac_y As Double = 0.25
        Dim min_frac_y As Double = 0.25
        Dim min_frac_x As Double = 0.25
        Dim max_frac_x As Double = 0.25

        Dim xmin As Double, xmax As Double, ymin As Double, ymax As Double, _
               cx As Double, cy As Double

        Dim sqrt_3 As Double = Math.Sqrt(3.0)
        Dim sqrt_6 As Double = Math.Sqrt(6.0)

        Const SIZ As Double = 2.0

        Dim pPunto_view(,) As PointF
        ReDim pPunto_view(UBound(mpResistenciasDiseño, 1), UBound(mpResistenciasDiseño, 2))

        For i As Integer = 0 To UBound(pPunto_view, 1)
            For j As Integer = 0 To UBound(pPunto_view, 2)
                ' X' = 2√3(X − Z)/√6 = √2(X − Z) and Y' = (2X + 2Y + 2Z)/√6. For example, (1,0,0)
                ' maps to (1.414, 0.816) and (0,1,0) to (0, 0.816), so a point's Y grows straight
                ' up on screen. Only the X and Z terms use SIZ; the Y coefficient is the literal
                ' 2, so changing SIZ changes the weight of X and Z relative to Y.
                pPunto_view(i, j).X = (sqrt_3 * SIZ * mpResistenciasDiseño(i, j).X - sqrt_3 * SIZ * mpResistenciasDiseño(i, j).Z) / sqrt_6
                pPunto_view(i, j).Y = (SIZ * mpResistenciasDiseño(i, j).X + 2 * mpResistenciasDiseño(i, j).Y + SIZ * mpResistenciasDiseño(i, j).Z) / sqrt_6

                ' xmin, xmax, ymin and ymax start at 0, so the bounds always include the origin.
                ' This keeps cx and cy between 0 and 1.
                If pPunto_view(i, j).X < xmin Then xmin = pPunto_view(i, j).X
                If pPunto_view(i, j).X > xmax Then xmax = pPunto_view(i, j).X
                If pPunto_view(i, j).Y > ymax Then ymax = pPunto_view(i, j).Y
                If pPunto_view(i, j).Y < ymin Then ymin = pPunto_view(i, j).Y
            Next
        Next

        ' Make a Bitmap to draw on.

        mb_bmp = New Bitmap(picDibujo.Width, picDibujo.Height)
        ' The picture box shows this bitmap, and everything drawn below goes onto it through g.
        picDibujo.Image = mb_bmp

        'Make a Graphics object to draw on the Bitmap.
        g = Graphics.FromImage(mb_bmp)
        g.Clear(Color.White)

        g_surface = g
        g_surface.Save()

        'Determinacion de la posicion del centro
        cx = Math.Abs(xmin) / (Math.Abs(xmin) + Math.Abs(xmax))
        ' cx and cy are the fractions of each span lying below the origin: xmin = -2 and xmax = 6
        ' give cx = 0.25.
        cy = Math.Abs(ymin) / (Math.Abs(ymin) + Math.Abs(ymax))

        'Determinacion del Factor de Zoom de la Figura para abarcar todo el grafico
        Dim sx As Double, sy As Double, scale As Double
        ' This scale fits the span plus a 25% margin on each side: a 400-pixel width and a span of
        ' 8 give 400 / (8 × 1.5) ≈ 33.3 pixels per unit.
        sx = (picDibujo.Width) / ((xmax - xmin) * (1 + min_frac_x + max_frac_x))
        sy = (picDibujo.Height) / ((ymax - ymin) * (1 + min_frac_y + max_frac_y))

        ' The smaller scale is used for both axes so proportions are kept. The other axis's margin
        ' fractions are multiplied by the scale ratio to take up its extra room.
        If sx < sy Then
            scale = sx
            min_frac_y = min_frac_y * sy / sx
            max_frac_y = max_frac_y * sy / sx
        Else
            scale = sy
            min_frac_x = min_frac_x * sx / sy
            max_frac_x = max_frac_x * sx / sy
        End If

        'Definicion del Sistema de Coordenadas
        Dim surface_matrix As New Matrix( _
               scale, 0, _
               0, -scale, _
               0, picDibujo.Height)

        Dim axis_matrix As New Matrix( _
            1, 0, _
            0, -1, _
            0, 0)

        Dim transform_matrix As New Matrix()
        ' The copy scales by scale, flips y, and moves the origin to the bottom edge of the
        ' picture box.
        transform_matrix = surface_matrix.Clone()
        ' Translate prepends by default, so the shift is in data units before scaling. With xmin =
        ' -2, a span of 8 and min_frac_x 0.25 it adds 4, putting xmin at 2 units, that is 0.25 × 8
        ' × scale pixels from the left edge.
        transform_matrix.Translate( _
               (xmax - xmin) * (min_frac_x + cx), _
               (ymax - ymin) * (min_frac_y + cy))
        ' g_surface is the same Graphics object as g, so the transform applies to every following
        ' draw call.
        g_surface.Transform = transform_matrix

        ' A pen width of 0 draws lines one pixel wide whatever the transform's scale.
        pen_surface = New Pen(Color.Green, 0.0)
        For i As Integer = 0 To UBound(pPunto_view, 1)
            For j As Integer = 1 To UBound(pPunto_view, 2)
                g_surface.DrawLine(pen_surface, pPunto_view(i, j - 1), pPunto_view(i, j))
            Next
        Next

        pen_surface.Dispose()
        transform_matrix.Dispose()
        surface_matrix.Dispose()
        axis_matrix.Dispose()
        ' Disposing g leaves the bitmap itself in place as the picture box image.
        g.Dispose()
    End Sub

    Private Sub DibujaSuperficie1()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DibujaSuperficie1()
    End Sub
End Class
