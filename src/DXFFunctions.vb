''' <summary>
''' Moves fabrication points in bulk and provides the plane geometry behind those moves. The array
''' routines rewrite each element's fabLocation through ShiftX, ShiftY or Rotate. Rotation also
''' updates fabDirection through changeDirection, so the side label turns with the point. Rotate
''' turns about the origin, so a turn about another centre needs a shift to the origin, the turn,
''' then the shift back. The other functions measure, step along and intersect lines.
''' </summary>
Module DXFFunctions
    Const Rad2Deg As Double = 57.29577951308232
    Const Deg3Rad As Double = 0.017453292519943295

    ''' <summary>
    ''' The array is passed ByVal but holds a reference, so the caller's elements are changed.
    ''' </summary>
    Public Sub shiftXDxfFab(ByVal dxf() As DXFFab, val As Single)

        For x = 0 To UBound(dxf)
            dxf(x).fabLocation = ShiftX(dxf(x).fabLocation, val)
        Next
    End Sub
    Public Sub shiftYDxfFab(ByVal dxf() As DXFFab, val As Single)

        For x = 0 To UBound(dxf)
            dxf(x).fabLocation = ShiftY(dxf(x).fabLocation, val)
        Next
    End Sub
    Public Sub rotateDxfFab(ByVal dxf() As DXFFab, val As Single)
        'Shift and rotate on fabs
        For x = 0 To UBound(dxf)
            dxf(x).fabLocation = Rotate(dxf(x).fabLocation, val)
            dxf(x).fabDirection = changeDirection(dxf(x).fabDirection, val)
        Next
    End Sub
    ''' <summary>
    ''' A val above 1 moves the side one step through bottom, right, top, left, and below -1 moves
    ''' it back one step. A quarter turn of 1.5708 from bottom gives right, and values from -1 to 1
    ''' keep the side.
    ''' </summary>
    Public Function changeDirection(ByVal position As DXFFab.side, val As Single) As DXFFab.side
        If position = DXFFab.side.bottom And val > 1 Then
            Return DXFFab.side.right
        ElseIf position = DXFFab.side.bottom And val < -1 Then
            Return DXFFab.side.left
        ElseIf position = DXFFab.side.left And val > 1 Then
            Return DXFFab.side.bottom
        ElseIf position = DXFFab.side.left And val < -1 Then
            Return DXFFab.side.top
        ElseIf position = DXFFab.side.top And val > 1 Then
            Return DXFFab.side.left
        ElseIf position = DXFFab.side.top And val < -1 Then
            Return DXFFab.side.right
        ElseIf position = DXFFab.side.right And val > 1 Then
            Return DXFFab.side.top
        ElseIf position = DXFFab.side.right And val < -1 Then
            Return DXFFab.side.bottom
        Else
            Return position
        End If
    End Function
    Public Function Distance(p1 As PointF, p2 As PointF) As Double
        Distance = Math.Sqrt((p2.X - p1.X) ^ 2 + (p2.Y - p1.Y) ^ 2)
    End Function
    Public Function AlongE(ByVal sPT As PointF, ByVal ePT As PointF, ByVal dist As Double) As PointF
        'Derived from relationship z is a fractional distance between points p and r
        'obviously if z = 0, then z = p and if z = 1, then z = r
        Dim Z As PointF, z1 As Double, D As Double
        D = Distance(sPT, ePT)
        ' For a segment from (0,0) to (10,0) with dist 4, z1 is 0.4, giving (4,0). A dist beyond D
        ' or below zero lands past an end.
        z1 = dist / D
        Z = New PointF(CSng((1 - z1) * sPT.X + z1 * ePT.X), CSng((1 - z1) * sPT.Y + z1 * ePT.Y))
        Return Z
    End Function
    Public Function Angle(p1 As PointF, p2 As PointF) As Double
        ' The Y difference is reversed, so the angle in radians rises counterclockwise with Y
        ' pointing down. From (0,0) to (0,10) it is -π/2.
        Angle = Math.Atan2(p1.Y - p2.Y, p2.X - p1.X)
    End Function
    Public Function ShiftX(ByVal p As PointF, ByVal val As Single) As PointF
        Dim px As Double
        px = p.X + val
        Return New PointF(CSng(px), p.Y)
    End Function
    Public Function ShiftY(ByVal p As PointF, ByVal val As Single) As PointF
        Dim py As Double
        py = p.Y + val
        Return New PointF(p.X, CSng(py))
    End Function
    Public Function Rotate(ByVal p As PointF, ByVal val As Single) As PointF ' p - Point; val - Rotation angle in Radians
        Dim px As Double, py As Double
        ' Counterclockwise rotation about the origin by val radians.
        px = p.X * Math.Cos(val) - p.Y * Math.Sin(val)
        py = p.Y * Math.Cos(val) + p.X * Math.Sin(val)
        Return New PointF(CSng(px), CSng(py))
    End Function
    Public Function FindIntersection(s1 As PointF, e1 As PointF, s2 As PointF, e2 As PointF) As PointF
        Dim a1 As Double = e1.Y - s1.Y
        Dim b1 As Double = s1.X - e1.X
        ' Each line is held as a*x + b*y = c and solved by Cramer's rule for the infinite lines,
        ' not the segments. The two diagonals of the unit square meet at (0.5, 0.5).
        Dim c1 As Double = a1 * s1.X + b1 * s1.Y

        Dim a2 As Double = e2.Y - s2.Y
        Dim b2 As Double = s2.X - e2.X
        Dim c2 As Double = a2 * s2.X + b2 * s2.Y

        Dim delta As Double = a1 * b2 - a2 * b1

        'If lines are parallel, the result will be (NaN, NaN).
        Return If(delta = 0, New PointF(Single.NaN, Single.NaN), New PointF(CSng((b2 * c1 - b1 * c2) / delta), CSng((a1 * c2 - a2 * c1) / delta)))
    End Function
End Module
