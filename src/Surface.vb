''' <summary>
''' Projects a two-dimensional grid of 3D points (held in mpResistencias) to screen coordinates and
''' draws it as a blue wireframe on a new bitmap. The constructor stores the grid and the value
''' ranges, and the RotateX, RotateY and RotateZ properties hold angles that take effect only on the
''' next call to drawSurface1. drawSurface1 rotates a working copy of the grid with Math3D, projects
''' each point relative to a camera placed from mfPmax and mfMxmax, and then uses getBounds to size
''' the bitmap. Lines are drawn only between neighbours along the second index, so each first-index
''' row becomes one polyline.
''' </summary>
Friend Class Surface
    Public width As Integer = 0
    Public height As Integer = 0
    Public depth As Integer = 0

    Private mpResistencias(,) As System.Windows.Forms.DataVisualization.Charting.Point3D
    Private mfPmax As Double
    Private mfPmin As Double
    Private mfMxmax As Double
    Private mfMxmin As Double
    Private mfMymax As Double
    Private mfMymin As Double

    Private xRotation As Double = 0
    Private yRotation As Double = 0
    Private zRotation As Double = 0

    Private camera1 As New Math3D.Camera

    Private surfaceOrigin As System.Windows.Forms.DataVisualization.Charting.Point3D

    Private surfacePoints() As System.Windows.Forms.DataVisualization.Charting.Point3D

    Public Sub New(ByVal pResistencias(,) As System.Windows.Forms.DataVisualization.Charting.Point3D, ByVal fPmax As Double, ByVal fPmin As Double, ByVal fMxmax As Double, ByVal fMxmin As Double, ByVal fMymax As Double, ByVal fMymin As Double)
        ' Only the array reference is kept, so later changes the caller makes to the grid appear
        ' in the next drawing.
        mpResistencias = pResistencias
        mfPmax = fPmax
        mfPmin = fPmin
        mfMxmax = fMxmax
        mfMxmin = fMxmin
        mfMymax = fMymax
        mfMymin = fMymin

        ' The constructor leaves surfaceOrigin at (0,0,0) and no shown code changes it.
        surfaceOrigin = New System.Windows.Forms.DataVisualization.Charting.Point3D(0, 0, 0)

    End Sub

    Public Property RotateX() As Double
        Get
            Return xRotation
        End Get
        Set(ByVal Value As Double)
            xRotation = Value
        End Set
    End Property

    Public Property RotateY() As Double
        Get
            Return yRotation
        End Get
        Set(ByVal Value As Double)
            yRotation = Value
        End Set
    End Property

    Public Property RotateZ() As Double
        Get
            Return zRotation
        End Get
        Set(ByVal Value As Double)
            zRotation = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns only the width and height of the points' extent, with the rectangle's corner at
    ''' (0,0). For example, X values from -3.2 to 10.0 give a width of CInt(13.2) = 13. An empty
    ''' array throws at points(0, 0).
    ''' </summary>
    Public Shared Function getBounds(ByVal points(,) As System.Drawing.PointF) As System.Drawing.Rectangle
        Dim Xmin, Xmax, Ymin, Ymax As Double
        Xmin = points(0, 0).X
        Xmax = points(0, 0).X
        Ymin = points(0, 0).Y
        Ymax = points(0, 0).Y
        Dim index1, index2 As Integer
        For index1 = 0 To UBound(points, 1)
            For index2 = 0 To UBound(points, 2)
                If (points(index1, index2).X < Xmin) Then Xmin = points(index1, index2).X
                If (points(index1, index2).X > Xmax) Then Xmax = points(index1, index2).X
                If (points(index1, index2).Y < Ymin) Then Ymin = points(index1, index2).Y
                If (points(index1, index2).Y > Ymax) Then Ymax = points(index1, index2).Y
            Next index2
        Next index1
        Return New System.Drawing.Rectangle(0, 0, CInt(Xmax - Xmin), CInt(Ymax - Ymin))
    End Function

    Public Function drawSurface(ByVal drawOrigin As System.Drawing.Point) As Drawing.Bitmap

    End Function

    Public Function drawSurface1(ByVal drawOrigin As System.Drawing.Point) As Drawing.Bitmap
        Dim surface As System.Windows.Forms.DataVisualization.Charting.Point3D(,) = mpResistencias
        ' This array has the same bounds as the grid, so each projected point sits at the same
        ' indices as its source point.
        Dim projectionPoints(UBound(mpResistencias), UBound(mpResistencias, 2)) As PointF
        ' we need to plot the points of the surface onto a projection plane
        ' for each set of points, we translate the surface back to the model origin
        ' then rotate it and translate forward so that we can determine how
        ' to project the x and y coordinates to screen coordinates 
        Dim surfaceDrawOrigin As Point
        surfaceDrawOrigin = New Point(0, 0)
        Dim projectionOrigin As System.Windows.Forms.DataVisualization.Charting.Point3D = New System.Windows.Forms.DataVisualization.Charting.Point3D(0, 0, 0)
        ' The scale follows the primary screen, so the same grid draws larger on wider screens. A
        ' 1920-pixel screen gives 1280.
        Dim projectionScale As Double = (Screen.PrimaryScreen.Bounds.Width / 1.5)
        '******************************************************************** Dibujar       '
        camera1.Position = New System.Windows.Forms.DataVisualization.Charting.Point3D(0, CSng(mfPmax), CSng(mfMxmax * 10))
        surface = Math3D.Translate(surface, surfaceOrigin, projectionOrigin)
        ' Rotations do not commute, so changing the order X, Y, Z changes the picture for the same
        ' angles.
        surface = Math3D.RotateX(surface, xRotation)
        surface = Math3D.RotateY(surface, yRotation)
        surface = Math3D.RotateZ(surface, zRotation)
        surface = Math3D.Translate(surface, projectionOrigin, surfaceOrigin)

        Dim point3D As System.Windows.Forms.DataVisualization.Charting.Point3D, bounds As Rectangle, baseImage As Bitmap
        Dim Gr_base As Graphics

        For index1 As Integer = 0 To UBound(projectionPoints, 1)
            For index2 As Integer = 0 To UBound(projectionPoints, 2)
                point3D = surface(index1, index2)

                ' Points at or beyond the camera's depth are scaled by a fixed constant, so the
                ' code never divides by a zero or positive depth difference.
                If (point3D.Z - camera1.Position.Z) >= 0 Then
                    projectionPoints(index1, index2).X = CInt(-(point3D.X - camera1.Position.X) / -0.10000000149011612 * projectionScale) + drawOrigin.X
                    projectionPoints(index1, index2).Y = CInt((point3D.Y - camera1.Position.Y) / -0.10000000149011612 * projectionScale) + drawOrigin.Y
                Else
                    surfaceDrawOrigin.X = CInt(CDbl(surfaceOrigin.X - camera1.Position.X) / CDbl(surfaceOrigin.Z - camera1.Position.Z) * projectionScale) + drawOrigin.X
                    surfaceDrawOrigin.Y = CInt(CDbl(-(surfaceOrigin.Y - camera1.Position.Y)) / CDbl(surfaceOrigin.Z - camera1.Position.Z) * projectionScale) + drawOrigin.Y

                    ' This is a perspective divide. With the camera at (0,5,100) and a point at
                    ' (10,5,50), dz is -50, so X = 10 / -50 × 1280 = -256 plus drawOrigin.X, and Y
                    ' = drawOrigin.Y.
                    projectionPoints(index1, index2).X = (point3D.X - camera1.Position.X) / (point3D.Z - camera1.Position.Z) * projectionScale + drawOrigin.X
                    projectionPoints(index1, index2).Y = -(point3D.Y - camera1.Position.Y) / (point3D.Z - camera1.Position.Z) * projectionScale + drawOrigin.Y

                    ' Values are rounded to whole pixels, which matches the CInt rounding in the
                    ' other branch.
                    projectionPoints(index1, index2).X = CInt(projectionPoints(index1, index2).X)
                    projectionPoints(index1, index2).Y = CInt(projectionPoints(index1, index2).Y)
                End If

            Next index2
        Next index1

        bounds = getBounds(projectionPoints)
        ' The extent is widened by drawOrigin so there is room for the offset applied by the
        ' transform below.
        bounds.Width = bounds.Width + drawOrigin.X
        bounds.Height = bounds.Height + drawOrigin.Y
        baseImage = New Bitmap(bounds.Width, bounds.Height)
        Gr_base = Graphics.FromImage(baseImage)
        Dim minX As Single = projectionPoints(0, 0).X, minY As Single = projectionPoints(0, 0).Y
        For Each p As PointF In projectionPoints
            minX = Math.Min(minX, p.X)
            minY = Math.Min(minY, p.Y)
        Next
        ' This shift moves the smallest projected X and Y onto drawOrigin, so points with negative
        ' coordinates still land inside the bitmap.
        Gr_base.TranslateTransform(drawOrigin.X - minX, drawOrigin.Y - minY)


        For index1 As Integer = 0 To UBound(projectionPoints, 1)
            ' The loop starts at 1 so each segment joins a point to the point before it in the
            ' same row. The rows themselves are not joined to each other.
            For index2 As Integer = 1 To UBound(projectionPoints, 2)
                Gr_base.DrawLine(Pens.Blue, projectionPoints(index1, index2 - 1), projectionPoints(index1, index2))
            Next index2
        Next index1

        ' Only the Graphics object is disposed here. The caller owns the returned bitmap.
        Gr_base.Dispose()

        Return baseImage

    End Function


End Class
