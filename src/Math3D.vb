' Rotates points about the X, Y or Z axis by an angle in degrees and shifts them from one origin
' to another, for single points and for two-dimensional grids of points. The grid overloads visit
' every element and pass it to the matching single-point overload, writing each result back into
' the caller's array. Coordinates are computed as Double and stored back as Single, so repeated
' rotations can build up rounding error.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Math3D

    Public Shared Function RotateX(ByVal point3D As Point3D, ByVal degrees As Double) As Point3D

        Dim oldRadians As Double = Math.PI * degrees / 180.0
        Dim oldCos As Double = Math.Cos(oldRadians)
        Dim oldSin As Double = Math.Sin(oldRadians)

        ' Only Y and Z change. With degrees = 90 and the point (0, 1, 0), newY is about 0 and newZ
        ' is -1, so the result is roughly (0, 0, -1).
        Dim newY As Double = point3D.Y * oldCos + point3D.Z * oldSin
        Dim newZ As Double = point3D.Y * -oldSin + point3D.Z * oldCos

        Return New Point3D(point3D.X, CType(newY, Single), CType(newZ, Single))

    End Function

    Public Shared Function RotateY(ByVal point3D As Point3D, ByVal degrees As Double) As Point3D

        Dim oldRadians As Double = Math.PI * degrees / 180.0
        Dim oldCos As Double = Math.Cos(oldRadians)
        Dim oldSin As Double = Math.Sin(oldRadians)

        ' Same rotation in the X-Z plane with Y kept: at 90 degrees, (1, 0, 0) becomes about (0,
        ' 0, -1).
        Dim newX As Double = point3D.X * oldCos + point3D.Z * oldSin
        Dim newZ As Double = point3D.X * -oldSin + point3D.Z * oldCos

        Return New Point3D(CType(newX, Single), point3D.Y, CType(newZ, Single))

    End Function

    Public Shared Function RotateZ(ByVal point3D As Point3D, ByVal degrees As Double) As Point3D

        Dim oldRadians As Double = Math.PI * degrees / 180.0
        Dim oldCos As Double = Math.Cos(oldRadians)
        Dim oldSin As Double = Math.Sin(oldRadians)

        ' Same rotation in the X-Y plane with Z kept: at 90 degrees, (1, 0, 0) becomes about (0,
        ' -1, 0).
        Dim newX As Double = point3D.X * oldCos + point3D.Y * oldSin
        Dim newY As Double = point3D.X * -oldSin + point3D.Y * oldCos

        Return New Point3D(CType(newX, Single), CType(newY, Single), point3D.Z)

    End Function

    Public Shared Function Translate(ByVal points3D As Point3D, ByVal oldOrigin As Point3D, ByVal newOrigin As Point3D) As Point3D

        ' The shift is newOrigin minus oldOrigin. With old (1, 1, 1), new (3, 1, 0) and point (5,
        ' 5, 5), the shift is (2, 0, -1) and the result is (7, 5, 4).
        Dim fromOldToNewOrigin As New Point3D(newOrigin.X - oldOrigin.X, _
                                              newOrigin.Y - oldOrigin.Y, _
                                              newOrigin.Z - oldOrigin.Z)

        points3D.X += fromOldToNewOrigin.X
        points3D.Y += fromOldToNewOrigin.Y
        points3D.Z += fromOldToNewOrigin.Z

        Return points3D

    End Function

    Public Shared Function RotateX(ByVal points3D(,) As Point3D, ByVal degrees As Double) As Point3D(,)

        ' Results overwrite the elements of the passed array, and that same array is returned, so
        ' the caller's grid is changed. A dimension with no elements gives an upper bound of -1,
        ' so the loop body never runs.
        For i As Integer = 0 To UBound(points3D, 1)
            For j As Integer = 0 To UBound(points3D, 2)

                points3D(i, j) = RotateX(points3D(i, j), degrees)

            Next
        Next

        Return points3D

    End Function

    Public Shared Function RotateY(ByVal points3D(,) As Point3D, ByVal degrees As Double) As Point3D(,)

        For i As Integer = 0 To UBound(points3D, 1)
            For j As Integer = 0 To UBound(points3D, 2)

                points3D(i, j) = RotateY(points3D(i, j), degrees)

            Next
        Next

        Return points3D

    End Function

    Public Shared Function RotateZ(ByVal points3D(,) As Point3D, ByVal degrees As Double) As Point3D(,)

        For i As Integer = 0 To UBound(points3D, 1)
            For j As Integer = 0 To UBound(points3D, 2)

                points3D(i, j) = RotateZ(points3D(i, j), degrees)

            Next
        Next

        Return points3D

    End Function

    Public Shared Function Translate(ByVal points3D(,) As Point3D, ByVal oldOrigin As Point3D, ByVal newOrigin As Point3D) As Point3D(,)

        For i As Integer = 0 To UBound(points3D, 1)
            For j As Integer = 0 To UBound(points3D, 2)

                points3D(i, j) = Translate(points3D(i, j), oldOrigin, newOrigin)

            Next
        Next

        Return points3D

    End Function

    ''' <summary>
    ''' Holds one mutable Position point.
    ''' </summary>
    Public Class Camera

        Public Position As New Point3D()

    End Class

End Class
