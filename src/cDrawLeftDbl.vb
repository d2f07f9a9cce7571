''' <summary>
''' Draws a panel outline with two stepped notches on its lower left side, works out pricing and
''' fabrication figures for it, and writes it as a DXF. DrawPanel calls DxfPanelPoints first, so the
''' axis labels and DXF point arrays are rebuilt, and then runs the drawing steps in order.
''' drawBasicPanel fills frm with fixed screen points, drawDetailPanel offsets those into det, and
''' the later steps place labels, miters, hinges, clamps, handle and euro holes on frm and det, so
''' frm and det must be filled before those steps run. The count properties call
''' calcHolCount_Fab_Count on every read, which rebuilds hol_Count, fab_Count and hng_Count from the
''' hardware lists. BuildDXF rebuilds the inch coordinates itself and does not depend on a prior
''' DrawPanel call.
''' </summary>
Public Class cDrawLeftDbl
    Inherits cDrawLeftNch

    ''' <summary>
    ''' Screen outline points from frm(1) clockwise to frm(8); index 0 is set to a copy of frm(1) so
    ''' the whole array can be passed to DrawPolygon.
    ''' </summary>
    Dim frm(8) As Point
    ''' <summary>
    ''' Copy of frm where each corner is moved 10 pixels by xShift and yShift to show the sign of
    ''' its plumb or level outage.
    ''' </summary>
    Dim det(8) As Point
    ''' <summary>
    ''' Endpoints of the dimension lines in pairs (1-2, 3-4 and so on up to 15-16); index 0 is not
    ''' used.
    ''' </summary>
    Dim len(16) As Point
    ''' <summary>
    ''' Holds the last value worked out by glassSqFoot, before rounding.
    ''' </summary>
    Dim glassSqFt As Single
    Dim hol_Count As Integer
    Dim fab_Count As Integer
    Dim hng_Count As Integer
    ''' <summary>
    ''' Four-point outline in inches (indexes 1 to 4) that leaves out the notch steps, used for the
    ''' main DXF panel entity.
    ''' </summary>
    Dim dxfF(4) As PointF
    ''' <summary>
    ''' All eight panel vertices in inches, with dxfP(1) at the bottom-right corner as the origin
    ''' before the transforms in DxfPanelPoints.
    ''' </summary>
    Dim dxfP(8) As PointF
    ''' <summary>
    ''' Clamp, hinge and other-hole DXF fab entries; DxfPanelPoints empties them and the addDXF
    ''' helpers append to them.
    ''' </summary>
    Dim dxfC() As DXFFab = {}
    Dim dxfH() As DXFFab = {}
    Dim dxfO() As DXFFab = {}
    ''' <summary>
    ''' Three points around the top-right corner (indexes 1 to 3) that describe the radius for
    ''' DXF_Radius.
    ''' </summary>
    Dim dxfR(3) As PointF

    ''' <summary>
    ''' Dimensions of the upper step, used together with the inherited Seat1, Rise1, LevelSeat1 and
    ''' PlumbRise1 of the lower step.
    ''' </summary>
    Public Seat2 As Single
    Public Rise2 As Single
    Public LevelSeat2 As Single
    Public PlumbRise2 As Single

    ''' <summary>
    ''' Axis captions drawn in red around the panel for inhouse use; DxfPanelPoints sets them and
    ''' clearAxis empties them.
    ''' </summary>
    Dim axisT As String = ""
    Dim axisR As String = ""
    Dim axisB As String = ""
    Dim axisL As String = ""

    Public Sub DrawPanel(ByRef grf As Graphics)
        ' Must run before drawDimensions, because it sets axisR and axisB, which drawDimensions
        ' prints.
        DxfPanelPoints()
        GlassInfo(grf, Me)
        DoTopDown(grf, Me)
        ' drawBasicPanel fills frm and drawDetailPanel fills det from it; every call after these
        ' two reads frm or det, so they must stay first.
        drawBasicPanel(grf)
        drawDetailPanel(grf)
        drawDimensions(grf)
        drawOutages(grf)
        drawMiters(grf)
        drawMiterVert(grf)
        drawPanelHinges(grf)
        drawClamps(grf)
        drawHandle(grf)
        drawEuro(grf)
        ' The mark goes at det(7), the left end of the bottom edge, in the default case, or at
        ' det(8), the bottom-right corner, with the opposite flag; any other option draws no mark.
        If BugOption = BugOptions.[default] Then
            BugMark(grf, det(7), False)
        ElseIf BugOption = BugOptions.oposite Then
            BugMark(grf, det(8), True)
        End If
        DrawOptHelp(grf, baseWidth, vertHeight, True)
    End Sub

    Sub drawBasicPanel(ByRef grf As Graphics)
        Dim pen1 As New Pen(Color.Black, 1)
        pen1.DashStyle = Drawing2D.DashStyle.DashDot

        ' Fixed layout: top edge from (100,100) to (300,100), the left edge down to y 350, then a
        ' step right to x 150, down to 425, right to 215, and down to the bottom edge at 550,
        ' which ends at (300,550).
        frm(2) = New Point(100, 100)
        frm(1) = New Point(300, 100)
        frm(3) = New Point(100, 350)
        frm(4) = New Point(150, 350)
        frm(5) = New Point(150, 425)
        frm(6) = New Point(215, 425)
        frm(7) = New Point(215, 550)
        frm(8) = New Point(300, 550)

        frm(0) = frm(1)

        ' With a radius, the top edge and the right edge are not drawn here, so the dashed outline
        ' leaves the rounded top-right corner open.
        If Radius = 0 Then
            grf.DrawPolygon(pen1, frm)
        Else
            grf.DrawLine(pen1, frm(2), frm(3))
            grf.DrawLine(pen1, frm(3), frm(4))
            grf.DrawLine(pen1, frm(4), frm(5))
            grf.DrawLine(pen1, frm(5), frm(6))
            grf.DrawLine(pen1, frm(6), frm(7))
            grf.DrawLine(pen1, frm(7), frm(8))
        End If
        pen1.Dispose()
    End Sub


    ''' <summary>
    ''' Gives a 10-pixel horizontal nudge that shows only the sign of a plumb outage, not its size:
    ''' point 1 uses PlumbR (positive moves right), points 2, 4 and 6 use PlumbL, PlumbRise2 and
    ''' PlumbRise1 (positive moves left), and any other point or a zero value gives 0. For example,
    ''' PlumbR = 0.375 moves det(1) from X 300 to 310.
    ''' </summary>
    Private Function xShift(pt As Integer) As Integer
        Dim drwPlumb As Integer = 10
        Dim _shift As Integer
        If pt = 1 Then
            If PlumbR > 0 Then _shift = drwPlumb
            If PlumbR < 0 Then _shift = -(drwPlumb)
        ElseIf pt = 2 Then
            If PlumbL > 0 Then _shift = -(drwPlumb)
            If PlumbL < 0 Then _shift = drwPlumb
        ElseIf pt = 4 Then
            If PlumbRise2 > 0 Then _shift = -(drwPlumb)
            If PlumbRise2 < 0 Then _shift = drwPlumb
        ElseIf pt = 6 Then
            If PlumbRise1 > 0 Then _shift = -(drwPlumb)
            If PlumbRise1 < 0 Then _shift = drwPlumb
        End If
        Return _shift
    End Function

    ''' <summary>
    ''' Vertical version of xShift: points 2, 3, 5 and 7 use LevelTop, LevelSeat2, LevelSeat1 and
    ''' LevelBtm, and a positive value moves the point 10 pixels down, because screen Y grows
    ''' downward; other points get 0.
    ''' </summary>
    Private Function yShift(pt As Integer) As Integer
        Dim drwLevel As Integer = 10
        Dim _shift As Integer
        If pt = 2 Then
            If LevelTop > 0 Then _shift = drwLevel
            If LevelTop < 0 Then _shift = -(drwLevel)
        ElseIf pt = 3 Then
            If LevelSeat2 > 0 Then _shift = drwLevel
            If LevelSeat2 < 0 Then _shift = -(drwLevel)
        ElseIf pt = 5 Then
            If LevelSeat1 > 0 Then _shift = drwLevel
            If LevelSeat1 < 0 Then _shift = -(drwLevel)
        ElseIf pt = 7 Then
            If LevelBtm > 0 Then _shift = drwLevel
            If LevelBtm < 0 Then _shift = -(drwLevel)
        End If
        Return _shift
    End Function

    Sub drawDetailPanel(ByRef grf As Graphics)
        Dim pen2 As New Pen(Color.Black, 2)
        pen2.DashStyle = Drawing2D.DashStyle.Solid

        ' Reads frm, so drawBasicPanel must already have run; det(0) copies det(1) so DrawPolygon
        ' closes the shape through the top-right corner.
        det(1) = New Point(frm(1).X + xShift(1), frm(1).Y + yShift(1))
        det(0) = det(1)
        det(2) = New Point(frm(2).X + xShift(2), frm(2).Y + yShift(2))
        det(3) = New Point(frm(3).X + xShift(3), frm(3).Y + yShift(3))
        det(4) = New Point(frm(4).X + xShift(4), frm(4).Y + yShift(4))
        det(5) = New Point(frm(5).X + xShift(5), frm(5).Y + yShift(5))
        det(6) = New Point(frm(6).X + xShift(6), frm(6).Y + yShift(6))
        det(7) = New Point(frm(7).X + xShift(7), frm(7).Y + yShift(7))
        det(8) = New Point(frm(8).X + xShift(8), frm(8).Y + yShift(8))

        If Radius = 0 Then
            grf.DrawPolygon(pen2, det)
        Else

            'Calculate Startpoint of radius = width - radius / 2      
            Dim rad As Single = Radius * 10
            ' rad is the radius in pixels at 10 per unit and the arc box is rad wide, so the drawn
            ' arc radius is rad/2. For Radius 4, rad is 40, the top edge starts at (280,100) and
            ' the right edge ends at (300,120), which are the two ends of the 270-to-360 degree
            ' arc.
            Dim xVal As Single = 300 - rad / 2
            Dim yVal As Single = 100 + rad / 2
            Dim StartPt As New Point(xVal, 100)

            ' In radius mode the top and right edges use the fixed 300 and 100 positions, so the
            ' plumb shift of det(1) is not shown.
            grf.DrawLine(pen2, StartPt, det(2))
            grf.DrawLine(pen2, det(2), det(3))
            grf.DrawLine(pen2, det(3), det(4))
            grf.DrawLine(pen2, det(4), det(5))
            grf.DrawLine(pen2, det(5), det(6))
            grf.DrawLine(pen2, det(6), det(7))
            grf.DrawLine(pen2, det(7), det(8))
            grf.DrawLine(pen2, det(8), New Point(300, yVal))

            grf.DrawArc(pen2, 300 - rad, 100, rad, rad, 270, 90)
            ' Places the radius caption rad/8 inside the corner; for Radius 4 that is (295,105).
            Dim ptRad As New Point(300 - (rad / 8), 100 + (rad / 8))
            DrawTextRight(grf, ptRad, "R" & Radius, True, Nothing)
        End If
        pen2.Dispose()
    End Sub

    Private Sub drawMiterVert(ByRef grf As Graphics)
        Dim strText As String
        ' The miter descriptions go along the right edge (det(8) to det(1)) and the left edge
        ' (det(2) to det(3)).
        strText = LongMiterDesc(MiterR)
        DrawTextRightVertical(grf, det(8), det(1), strText)
        strText = LongMiterDesc(MiterL)
        DrawTextLeftVertical(grf, det(2), det(3), strText)
        ' When an edge that the edge work polishes has no miter, "Flat Polish" is also written
        ' along that same edge; Polish_T puts it along the top edge instead.
        If ((EdgeWork = edgeWork.Polish_2V) Or (EdgeWork = edgeWork.Polish_RV)) And MiterR = 0 Then
            strText = "Flat Polish"
            DrawTextRightVertical(grf, det(8), det(1), strText)
        End If
        If ((EdgeWork = edgeWork.Polish_2V) Or (EdgeWork = edgeWork.Polish_LV)) And MiterL = 0 Then
            strText = "Flat Polish"
            DrawTextLeftVertical(grf, det(2), det(3), strText)
        End If
        If EdgeWork = edgeWork.Polish_T Then
            strText = "Flat Polish"
            DrawTextHorizontal(grf, det(1), det(2), strText)
        End If


    End Sub

    ''' <summary>
    ''' Adds the top edge and both notch steps to the bottom width, plus the two side plumbs. For
    ''' example, PanelWidth 20, Seat2 6 and Seat1 8 with every plumb at 0 give 34.
    ''' </summary>
    Public Function topWidth() As Single
        Dim tW As Single
        tW = PlumbR + PanelWidth + PlumbRise2 + Seat2 +
            PlumbRise1 + Seat1 + PlumbL
        Return tW
    End Function

    ''' <summary>
    ''' Height of the left edge: the right-side PanelHeight less both rises, adjusted by the top,
    ''' bottom and seat levels. For example, PanelHeight 72 with Rise1 10, Rise2 6 and all levels at
    ''' 0 gives 56.
    ''' </summary>
    Public Function LeftHeight() As Single
        Dim LH As Single
        LH = -LevelTop + PanelHeight + LevelBtm + LevelSeat1 - Rise1 + LevelSeat2 - Rise2
        Return LH

    End Function

    ''' <summary>
    ''' Width along the bottom line of the whole shape: the bottom edge plus both seats and rise
    ''' plumbs, corrected by PlumbL scaled by the slope (Rise1 + Rise2) / LeftHeight. A negative
    ''' PlumbL adds the correction and a positive one takes it away; for example, PlumbL 0.5 with
    ''' rises totalling 16 over LeftHeight 56 takes off Round16 of about 0.143.
    ''' </summary>
    Private Function baseWidth() As Single
        Dim baseW As Double
        baseW = PanelWidth + PlumbRise1 + Seat1 + PlumbRise2 + Seat2
        Dim slope As Double = (Rise1 + Rise2) / LeftHeight()
        Dim shift As Double = Round16(Math.Abs(PlumbL * slope))

        Return baseW + IIf(PlumbL < 0, shift, -shift)
    End Function
    ''' <summary>
    ''' The first sum reduces to PanelHeight - LevelTop + LevelBtm, so 72 with LevelTop 0.25 gives
    ''' 71.75 before the slope term. The slope term is LevelBtm scaled by (Seat1 + Seat2) /
    ''' PanelWidth, and it is added when LevelBtm is positive and taken away when it is negative.
    ''' </summary>
    Private Function vertHeight() As Single
        Dim VH As Double
        VH = LeftHeight() - LevelSeat1 + Rise1 - LevelSeat2 + Rise2
        Dim slope As Double = (Seat1 + Seat2) / PanelWidth
        Dim shift As Double = Round16(Math.Abs(LevelBtm * slope))

        Return VH + IIf(LevelBtm < 0, -shift, shift)
    End Function

    Public Sub drawDimensions(ByRef grf As Graphics)
        ' The top dimension runs at y 60 and takes the same plumb nudges as the corners; the left
        ' side has three stacked dimensions at x 20 (left edge, Rise2, Rise1), and the bottom has
        ' three at y 600 (Seat2, Seat1, PanelWidth), whose pairs share endpoints so the segments
        ' meet.
        len(1) = New Point(100 + xShift(2), 60)
        len(2) = New Point(300 + xShift(1), 60)
        len(3) = New Point(20, 100)
        len(4) = New Point(20, 350)
        len(5) = New Point(20, 350)
        len(6) = New Point(20, 425)
        len(7) = New Point(20, 425)
        len(8) = New Point(20, 550)
        len(9) = New Point(100, 600)
        len(10) = New Point(150, 600)
        len(11) = New Point(150, 600)
        len(12) = New Point(215, 600)
        len(13) = New Point(215, 600)
        len(14) = New Point(300, 600)
        len(15) = New Point(380, 100)
        len(16) = New Point(380, 550)

        ' Values are printed with CStr, so they show as plain decimals, unlike the outage labels,
        ' which go through Frac.
        addLineWithArrowsAndLabel(grf, len(1), len(2), CStr(topWidth), frm(1))
        addLineWithArrowsAndLabel(grf, len(3), len(4), CStr(LeftHeight), frm(1))

        addLineWithArrowsAndLabel(grf, len(5), len(6), CStr(Rise2), frm(1))
        addLineWithArrowsAndLabel(grf, len(7), len(8), CStr(Rise1), frm(1))
        addLineWithArrowsAndLabel(grf, len(9), len(10), CStr(Seat2), frm(1))
        addLineWithArrowsAndLabel(grf, len(11), len(12), CStr(Seat1), frm(1))
        addLineWithArrowsAndLabel(grf, len(13), len(14), CStr(PanelWidth), frm(1))
        addLineWithArrowsAndLabel(grf, len(15), len(16), CStr(PanelHeight), frm(1))
        ' Axis captions sit at fixed positions on the four sides; after clearAxis they are empty
        ' strings.
        If inhouse Then
            Dim myFont As New Font("Arial", 12, FontStyle.Bold)
            DrawTextCentered(grf, 200, 65, axisT, False, myFont, red)
            DrawTextCentered(grf, 370, 325, axisR, False, myFont, red)
            DrawTextCentered(grf, 200, 580, axisB, False, myFont, red)
            DrawTextCentered(grf, 30, 325, axisL, False, myFont, red)
            myFont.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Each non-zero outage is labelled at its nominal frm corner, not at the shifted det corner.
    ''' PlumbR and the rise plumbs use the right-hand label helper, the levels and PlumbL use the
    ''' left-hand one, and only LevelTop gets the "-T" suffix and the False flag.
    ''' </summary>
    Sub drawOutages(ByRef grf As Graphics)
        Dim pt As Point

        If PlumbR <> 0 Then
            pt = frm(1)
            addOutageLabelRight(grf, pt, Frac(PlumbR) & "", True)
        End If

        If PlumbL <> 0 Then
            pt = frm(2)
            addOutageLabelLeft(grf, pt, Frac(PlumbL) & "", True)
        End If
        If LevelTop <> 0 Then
            pt = frm(2)
            addOutageLabelLeft(grf, pt, Frac(LevelTop) & "-T", False)
        End If

        If LevelSeat2 <> 0 Then
            pt = frm(3)
            addOutageLabelLeft(grf, pt, Frac(LevelSeat2) & "", True)
        End If

        If PlumbRise2 <> 0 Then
            pt = frm(4)
            addOutageLabelRight(grf, pt, Frac(PlumbRise2) & "", True)
        End If

        If LevelSeat1 <> 0 Then
            pt = frm(5)
            addOutageLabelLeft(grf, pt, Frac(LevelSeat1) & "", True)
        End If

        If PlumbRise1 <> 0 Then
            pt = frm(6)
            addOutageLabelRight(grf, pt, Frac(PlumbRise1) & "", True)
        End If

        If LevelBtm <> 0 Then
            pt = frm(7)
            addOutageLabelLeft(grf, pt, Frac(LevelBtm) & "", True)
        End If

    End Sub

    Private Sub drawMiters(ByRef grf As Graphics)

        Dim pen1 As New Pen(Color.Black, 1)
        pen1.DashStyle = Drawing2D.DashStyle.Solid

        Dim pen2 As New Pen(Color.Black, 1)
        pen2.DashStyle = Drawing2D.DashStyle.Dash

        ' The miter line is drawn 5 pixels inside the edge; a positive miter uses the dashed pen,
        ' a negative one the solid pen, and zero draws nothing.
        If MiterR <> 0 Then
            Dim pt1 As New Point(det(1).X - 5, det(1).Y)
            Dim pt2 As New Point(det(8).X - 5, det(8).Y)
            If MiterR > 0 Then
                grf.DrawLine(pen2, pt1, pt2)
            End If
            If MiterR < 0 Then
                grf.DrawLine(pen1, pt1, pt2)
            End If
        End If

        If MiterL <> 0 Then
            Dim pt1 As New Point(det(2).X + 5, det(2).Y)
            Dim pt2 As New Point(det(3).X + 5, det(3).Y)
            If MiterL > 0 Then
                grf.DrawLine(pen2, pt1, pt2)
            End If
            If MiterL < 0 Then
                grf.DrawLine(pen1, pt1, pt2)
            End If
        End If
        pen1.Dispose()
        pen2.Dispose()
    End Sub

    Private Sub drawPanelHinges(ByRef grf As Graphics)
        ' Hinges are placed on the right edge, from det(1) at the top through its midpoint to
        ' det(8).
        Dim ptMid As Point = midPt(det(1), det(8))
        drawHinges(grf, Me, det(1), ptMid, det(8), False)
    End Sub

    Private Sub drawClamps(ByRef grf As Graphics)
        'Draw all clamps horizontal and vertical
        'Use Utility to draw each

        Dim iClamp As Integer
        Dim offset As Single
        Dim strFab As String

        ' For each clamp the vertical chain and the horizontal chain are both tested; a clamp
        ' whose location and offset-from pair fits neither chain is not drawn. Each vertical edge
        ' is passed with its own length (LeftHeight, Rise2, Rise1 or PanelHeight), and the last
        ' flag picks which end the offset is measured from.
        For iClamp = 0 To UBound(mClamps)
            offset = mClamps(iClamp).mHardwareOffset
            strFab = mClamps(iClamp).mFabDetail
            If (mClamps(iClamp).mHardwareLocation = PanelEdges.LeftEdge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.TopEdge) Then
                ' Left-side edges pass True as the first flag and the right edge passes False; the
                ' order of the two det points gives the edge direction that the helper works
                ' along.
                drawClampVertNew(grf, LeftHeight, offset, det(3), det(2), True, True, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.LeftEdge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.S2Edge) Then
                drawClampVertNew(grf, LeftHeight, offset, det(3), det(2), True, False, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.R2Edge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.S2Edge) Then
                drawClampVertNew(grf, Rise2, offset, det(5), det(4), True, True, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.R2Edge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.S1Edge) Then
                drawClampVertNew(grf, Rise2, offset, det(5), det(4), True, False, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.R1Edge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.S1Edge) Then
                drawClampVertNew(grf, Rise1, offset, det(7), det(6), True, True, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.R1Edge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.BtmEdge) Then
                drawClampVertNew(grf, Rise1, offset, det(7), det(6), True, False, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.RightEdge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.TopEdge) Then
                drawClampVertNew(grf, PanelHeight, offset, det(8), det(1), False, True, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.RightEdge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.BtmEdge) Then
                drawClampVertNew(grf, PanelHeight, offset, det(8), det(1), False, False, strFab)
            End If

            If (mClamps(iClamp).mHardwareLocation = PanelEdges.TopEdge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.LeftEdge) Then
                ' Horizontal edges in the same way: the top edge from det(2) to det(1) with
                ' topWidth, the two seats with Seat2 and Seat1, and the bottom edge from det(7) to
                ' det(8) with PanelWidth.
                drawClampHorzNew(grf, topWidth, offset, det(2), det(1), True, True, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.TopEdge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.RightEdge) Then
                drawClampHorzNew(grf, topWidth, offset, det(2), det(1), True, False, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.S2Edge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.R2Edge) Then
                drawClampHorzNew(grf, Seat2, offset, det(3), det(4), False, False, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.S2Edge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.LeftEdge) Then
                drawClampHorzNew(grf, Seat2, offset, det(3), det(4), False, True, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.S1Edge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.R1Edge) Then
                drawClampHorzNew(grf, Seat1, offset, det(5), det(6), False, False, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.S1Edge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.R2Edge) Then
                drawClampHorzNew(grf, Seat1, offset, det(5), det(6), False, True, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.BtmEdge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.RightEdge) Then
                drawClampHorzNew(grf, PanelWidth, offset, det(7), det(8), False, False, strFab)
            ElseIf (mClamps(iClamp).mHardwareLocation = PanelEdges.BtmEdge) And (mClamps(iClamp).mOffsetFrom = PanelEdges.R1Edge) Then
                drawClampHorzNew(grf, PanelWidth, offset, det(7), det(8), False, True, strFab)
            End If

        Next
    End Sub

    Public Sub drawEuro(ByRef grf As Graphics)

        ' Euro holes are drawn along the top edge, from det(2) to det(1).
        drawEuroHoles(grf, Me, det(2), det(1))

    End Sub

    Private Sub drawHandle(ByRef grf As Graphics)
        ' The handle is placed from the right edge midpoint and the nominal bottom-right corner
        ' frm(8).
        Dim ptMid As Point = midPt(det(1), det(8))
        drawHandleHoles(grf, Me, ptMid, frm(8), True)

    End Sub

    Public ReadOnly Property panelName() As String
        Get
            panelName = "Left Double Notch"
        End Get
    End Property

    ''' <summary>
    ''' Reading glassSqFoot here also refreshes glassSqFt; the weight is rounded to 2 decimals.
    ''' </summary>
    Public ReadOnly Property glassWeight() As Single
        Get
            Dim tWt As Single
            tWt = glassSqFoot * SqFtWeight(GlassThick)
            Return Math.Round(tWt, 2)
        End Get
    End Property


    Public ReadOnly Property glassSqFoot() As Single
        Get
            ' Rounded longer width times rounded longer height, over 144, with a floor of 3 sq ft. For
            ' example, rounded sizes 38 and 72 give 2736/144 = 19. This also overwrites glassSqFt.
            glassSqFt = (RoundUpEven(maxWidth()) * RoundUpEven(maxHeight())) / 144
            If glassSqFt < 3 Then glassSqFt = 3
            Return Math.Round(glassSqFt, 2)
        End Get
    End Property

    ''' <summary>
    ''' Any non-zero miter counts, whatever its sign, whereas miterCount counts only positive
    ''' miters; the left miter adds the rounded LeftHeight and the right one adds the rounded
    ''' PanelHeight.
    ''' </summary>
    Public ReadOnly Property miterInch() As Integer
        Get
            Dim inchTotal As Integer
            If MiterL <> 0 Then
                inchTotal += RoundUpEven(LeftHeight)
            End If
            If MiterR <> 0 Then
                inchTotal += RoundUpEven(PanelHeight)
            End If
            Return inchTotal
        End Get
    End Property

    ''' <summary>
    ''' hng_Count starts from the number of hinges and also goes up by one for each GTW_MM clamp, so
    ''' this can be higher than mHinges.Length.
    ''' </summary>
    Public ReadOnly Property hingeCount() As Integer
        Get
            calcHolCount_Fab_Count()
            Return hng_Count
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds all three counters from scratch, so every property that calls it reads fresh
    ''' totals. For example, a handle with FromBtm and FromEdge set and a span, two plain clamps,
    ''' and euro holes with mBtmDist 0 and both edge distances set give 1 + 1 + 2 + 1 + 1 = 6 holes.
    ''' </summary>
    Private Sub calcHolCount_Fab_Count()
        hol_Count = 0
        fab_Count = 0
        hng_Count = mHinges.Length

        ' The handle gives one hole only when both its positions are positive, plus one for a span
        ' and one for a T-bar span.
        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then hol_Count = 1
        If mHandles.mHandleSpan > 0 Then hol_Count += 1
        If mHandles.mTbarSpan > 0 Then hol_Count += 1

        For index As Integer = 0 To UBound(mClamps)
            If isThumbCutout(mClamps(index).mFabDetail) Or isVeeCutout(mClamps(index).mFabDetail) Then
                fab_Count += 1
            ElseIf mClamps(index).mFabDetail = cutoutDetails.GTG_180_Oper Then
                ' The fifth comma-separated field of the cutout details decides the case: zero
                ' counts as a hole and a positive value counts as a fab cut; the string is
                ' compared with a number by implicit conversion.
                Dim FabDetail As String() = Split(getCutoutDetails(mClamps(index).mFabDetail), ", ")
                If FabDetail(4) = 0 Then
                    hol_Count += 1
                End If
                If FabDetail(4) > 0 Then
                    fab_Count += 1
                End If
            ElseIf mClamps(index).mFabDetail = cutoutDetails.GTW_2O Then
                hol_Count += 2
            ElseIf mClamps(index).mFabDetail = cutoutDetails.GTW_MM Then
                hng_Count += 1
            Else
                hol_Count += 1
            End If
        Next

        ' A positive bottom distance counts four euro holes; otherwise each side with a positive
        ' edge distance counts one.
        If mEuroHoles.mBtmDist > 0 Then hol_Count += 4
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mLeftEdge > 0 Then hol_Count += 1
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mRightEdge > 0 Then hol_Count += 1

    End Sub

    ''' <summary>
    ''' Returns fab_Count, the number of thumb, vee and fabricated GTG_180_Oper cutouts, not the
    ''' number of clamps.
    ''' </summary>
    Public ReadOnly Property clampCount() As Integer
        Get
            calcHolCount_Fab_Count()
            Return fab_Count
        End Get
    End Property
    Public ReadOnly Property holeCount() As Integer
        Get
            calcHolCount_Fab_Count()
            Return hol_Count
        End Get
    End Property
    Public ReadOnly Property cornerNotch() As Integer
        Get
            cornerNotch = 2
        End Get
    End Property

    ''' <summary>
    ''' Each read runs the counting pass twice, once through hingeCount and once through clampCount.
    ''' </summary>
    Public ReadOnly Property notchCount() As Integer
        Get
            Return hingeCount() + clampCount
        End Get
    End Property

    ''' <summary>
    ''' Only positive miter values are counted; negative miters leave this at 0.
    ''' </summary>
    Public ReadOnly Property miterCount() As Integer
        Get
            If MiterL > 0 And MiterR > 0 Then
                Return 2
            ElseIf MiterL > 0 Or MiterR > 0 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property k_Count() As Integer
        Get
            If TaperHL > 0 And TaperHR > 0 Then
                Return 2
            ElseIf TaperHL > 0 Or TaperHR > 0 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Polished sums the bottom, right, top and left edge lengths, each rounded; the partial
    ''' options use only their edges, and any other edge-work value starts from 0.
    ''' </summary>
    Public ReadOnly Property polishInch() As Integer
        Get
            Dim inchTotal As Integer
            If EdgeWork = edgeWork.Swiped Then
                Return (0)
            Else
                If EdgeWork = edgeWork.Polished Then
                    inchTotal = RoundUpEven(PanelWidth) + RoundUpEven(PanelHeight) +
                        RoundUpEven(topWidth) + RoundUpEven(leftHeight)
                ElseIf EdgeWork = edgeWork.Polish_T Then
                    inchTotal = RoundUpEven(topWidth)
                ElseIf EdgeWork = edgeWork.Polish_RV Then
                    inchTotal = RoundUpEven(PanelHeight)
                ElseIf EdgeWork = edgeWork.Polish_LV Then
                    inchTotal = RoundUpEven(leftHeight)
                ElseIf EdgeWork = edgeWork.Polish_2V Then
                    inchTotal = RoundUpEven(PanelHeight) + RoundUpEven(leftHeight)
                End If
                ' A mitered edge is taken back out only if the chosen edge work had included it.
                If MiterL <> 0 And (EdgeWork = edgeWork.Polished Or EdgeWork = edgeWork.Polish_LV Or EdgeWork = edgeWork.Polish_2V) Then inchTotal -= RoundUpEven(LeftHeight)
                If MiterR <> 0 And (EdgeWork = edgeWork.Polished Or EdgeWork = edgeWork.Polish_RV Or EdgeWork = edgeWork.Polish_2V) Then inchTotal -= RoundUpEven(PanelHeight)
                ' inchTotal is an Integer, so each assignment rounds to a whole number. With
                ' Radius 4, HandPolish is 6, and adding pi*4*0.5 (about 6.28) to 194 gives 200.28,
                ' stored as 200, so the radius edge swaps its hand-polish length for the same
                ' length of machine polish.
                inchTotal = inchTotal - HandPolish()
                inchTotal = inchTotal + (Math.PI * Radius * 0.5)
                Return RoundUpEven(inchTotal)
            End If
        End Get
    End Property

    Public ReadOnly Property outOfSquare() As Integer
        Get
            Dim inchTotal As Integer
            If HandCut > 0 Then Return (0)

            ' Any plumb or level outage marks the panel out of square (1); rises and seats alone
            ' do not.
            If PlumbL <> 0 OrElse PlumbR <> 0 _
                        OrElse PlumbRise1 <> 0 OrElse LevelSeat1 <> 0 _
                        OrElse PlumbRise2 <> 0 OrElse LevelSeat2 <> 0 OrElse LevelBtm <> 0 _
                        OrElse LevelTop <> 0 Then inchTotal = 1
            Return inchTotal
        End Get
    End Property

    ''' <summary>
    ''' A quarter of the circumference for the corner radius, rounded to an Integer; for Radius 4
    ''' that is 6.
    ''' </summary>
    Public ReadOnly Property HandPolish() As Integer
        Get
            If Radius > 0 Then
                Return (Math.PI * Radius * 0.5)
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Fixed at 0, so the HandCut early return in outOfSquare is never taken.
    ''' </summary>
    Public ReadOnly Property HandCut() As Integer
        Get
            Return (0)
        End Get
    End Property


    Public ReadOnly Property nonStd_Cutouts() As Integer
        Get
            Dim nonStd As Integer = 0
            Dim strFab As String
            Dim blnStt As Boolean
            ' Counts the cutouts whose detail is not recognised as standard by
            ' isStandardCutoutDetail.
            For index As Integer = 0 To UBound(Cutouts)
                strFab = Cutouts(index).Detail
                blnStt = isStandardCutoutDetail(strFab, getCutoutDetails(strFab))
                If blnStt = False Then
                    nonStd += 1
                End If

            Next
            Return nonStd
        End Get
    End Property

    Public ReadOnly Property oversize() As Integer
        Get
            ' Uses the floored and rounded area, so 45 square feet or more gives 1.
            If glassSqFoot >= 45 Then Return 1
            Return 0
        End Get
    End Property
    Public ReadOnly Property oversizeNORREVO() As Boolean
        Get
            Dim lngThispanelHeight As Single
            Dim lngThispanelWidth As Single
            ' Uses the wider of PanelWidth and topWidth, but only PanelHeight for the height. It
            ' is true if the panel is over 78 by 84 in either direction; for example, 80 wide by
            ' 86 high is true, and 80 by 80 is false.
            lngThispanelWidth = IIf(PanelWidth > topWidth, _
                                    PanelWidth, _
                                    topWidth)
            lngThispanelHeight = PanelHeight

            If lngThispanelWidth > 78 And lngThispanelHeight > 84 Then
                Return True
            ElseIf lngThispanelWidth > 84 And lngThispanelHeight > 78 Then
                Return True
            Else
                Return False

            End If

        End Get
    End Property
    Public ReadOnly Property oversizeTruck() As Boolean

        Get
            Dim lngthispanelHeight As Single
            Dim lngthispanelWidth As Single
            ' True only when both the wider width and PanelHeight are over 75.
            lngthispanelWidth = IIf(PanelWidth > topWidth, PanelWidth, topWidth)
            lngthispanelHeight = PanelHeight

            If lngthispanelWidth > 75 And lngthispanelHeight > 75 Then
                Return True
            Else

                Return False

            End If

        End Get
    End Property


    Public ReadOnly Property Radiused() As Integer
        Get
            If Radius > 0 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property maxWidth() As Single
        Get
            ' On a tie the base width is returned; the last Return 0 is reached only when neither
            ' comparison holds.
            If baseWidth() >= topWidth() Then
                Return baseWidth()
            ElseIf topWidth() > baseWidth() Then
                Return topWidth()
            End If
            Return 0
        End Get
    End Property
    Public ReadOnly Property maxHeight() As Single
        Get
            ' The larger of vertHeight and the right-side PanelHeight; vertHeight wins on a tie.
            If vertHeight() >= PanelHeight Then
                Return vertHeight()
            ElseIf PanelHeight > vertHeight() Then
                Return PanelHeight
            End If
            Return 0
        End Get
    End Property

    Public ReadOnly Property shape() As String
        Get
            'Check for any taper
            If PlumbL <> 0 OrElse PlumbR <> 0 Then Return ""
            ' Any outer plumb or level outage, or a taper, gives an empty shape code; seat levels
            ' and rise plumbs do not trigger these early returns.
            If LevelBtm <> 0 OrElse LevelTop <> 0 Then Return ""
            If TaperHR > 0 Or TaperHL > 0 Then Return ""

            'No taper, check top+bottom
            If baseWidth() = topWidth() And vertHeight() = PanelHeight Then
                Return ("0")
            Else : Return ("")
            End If
        End Get
    End Property
    Public ReadOnly Property gtEdgework() As String

        Get
            ' polishInch already had HandPolish taken out, so adding it back lets hand-polished
            ' radius length count toward "PALL".
            If polishInch + HandPolish() <= 0 Then
                Return "SEAM"
            Else
                Return "PALL"
            End If
        End Get
    End Property
    Public ReadOnly Property gtProcess() As String
        Get
            Dim strLine As String
            strLine = ""

            ' Builds space-separated process codes; for example, 6 holes, 3 notches, one positive
            ' miter and a radius give "6H 3N 1M 1R 1C ", with the trailing space, and "1C " is
            ' always added.
            If holeCount() > 0 Then
                strLine = strLine & String.Format("{0}H ", holeCount())
            End If
            If notchCount() > 0 Then
                strLine = strLine & String.Format("{0}N ", notchCount())
            End If
            If miterCount() > 0 Then
                strLine = strLine & String.Format("{0}M ", miterCount())
            End If
            If k_Count() > 0 Then
                strLine = strLine & String.Format("{0}K ", k_Count())
            End If
            If Radius > 0 Then
                strLine = strLine & "1R "
            End If
            strLine = strLine & "1C "
            Return strLine
        End Get
    End Property
    Private Sub clearAxis()
        axisT = ""
        axisR = ""
        axisB = ""
        axisL = ""
    End Sub

    ''' <summary>
    ''' Builds the inch geometry and the fab points, then rotates and shifts them all together so
    ''' the DXF shares one coordinate frame. In the build frame X grows to the right, and every
    ''' vertex except the origin lies left of the bottom-right corner.
    ''' </summary>
    Private Sub DxfPanelPoints()
        'Created to handle panel points in inches and radiused panels
        clearAxis()

        ' Empties the fab arrays so the UBound + 1 in the addDXF helpers starts at index 0 on
        ' every rebuild.
        ReDim dxfC(-1)
        ReDim dxfH(-1)
        ReDim dxfO(-1)

        Dim dxf00 As New PointF(0, 0)
        ' The local named dxfP2 has the same coordinates as dxfP(3), the top-left corner, and
        ' dxfP4 matches dxfP(4), the foot of the left edge. The bottom edge and the left edge are
        ' passed to FindIntersection, and the result becomes dxfF(4), the bottom-left corner of
        ' the notch-free outline.
        Dim dxfP8 As New PointF(-PanelWidth, -LevelBtm)
        Dim dxfP2 As New PointF(PlumbR - topWidth(), PanelHeight - LevelTop)
        Dim dxfP4 As New PointF(-PanelWidth - PlumbRise1 - Seat1 - PlumbRise2 - Seat2,
                           Rise1 + Rise2 - LevelBtm - LevelSeat1 - LevelSeat2)

        Dim pXP8P2 As PointF = FindIntersection(dxf00, dxfP8, dxfP2, dxfP4)


        dxfF(1) = New PointF(0, 0)
        dxfF(2) = New PointF(dxfF(1).X + PlumbR, dxfF(1).Y + PanelHeight)
        dxfF(3) = New PointF((dxfF(2).X - topWidth), dxfF(2).Y - LevelTop)
        dxfF(4) = pXP8P2

        dxfP(1) = New PointF(0, 0)
        dxfP(2) = New PointF(dxfP(1).X + PlumbR, dxfP(1).Y + PanelHeight)
        dxfP(3) = New PointF((dxfP(2).X - topWidth), dxfP(2).Y - LevelTop)

        ' Walks from the bottom edge up through the steps: Rise1 and PlumbRise1 to dxfP(7), Seat1
        ' and LevelSeat1 to dxfP(6), Rise2 and PlumbRise2 to dxfP(5), and Seat2 and LevelSeat2 to
        ' dxfP(4), the foot of the left edge.
        dxfP(8) = New PointF(dxfP(1).X - PanelWidth, dxfP(1).Y - LevelBtm)
        dxfP(7) = New PointF(dxfP(8).X - PlumbRise1, dxfP(8).Y + Rise1)
        dxfP(6) = New PointF(dxfP(7).X - Seat1, dxfP(7).Y - LevelSeat1)
        dxfP(5) = New PointF(dxfP(6).X - PlumbRise2, dxfP(6).Y + Rise2)
        dxfP(4) = New PointF(dxfP(5).X - Seat2, dxfP(5).Y - LevelSeat2)

        ' dxfR(1) lies Radius down the right edge from the top-right corner, dxfR(3) lies Radius
        ' along the top edge, and dxfR(2) is offset diagonally by Radius + 2.
        dxfR(1) = New PointF(dxfP(2).X, dxfP(2).Y - Radius)
        dxfR(2) = New PointF(dxfP(2).X - (Radius + 2), dxfP(2).Y - (Radius + 2))
        dxfR(3) = New PointF(dxfP(2).X - Radius, dxfP(2).Y)

        ' Fab points are placed on the untransformed outline here, so they must be added before
        ' the rotations and shifts below, which move them with the panel.
        setHingeDXF()
        setClampDXF()
        setHolesDXF()

        axisR = "X"
        axisB = "Y"

        'Rotate back to start and vertically shift
        'NOTE: Rotating counter clockwise is reducing angle
        Dim dxfAngle As Double = -Math.PI / 2
        dxfP = Array.ConvertAll(dxfP, Function(p) Rotate(p, dxfAngle))
        dxfF = Array.ConvertAll(dxfF, Function(p) Rotate(p, dxfAngle))
        dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, dxfAngle))
        rotateDxfFab(dxfC, dxfAngle)
        rotateDxfFab(dxfH, dxfAngle)
        rotateDxfFab(dxfO, dxfAngle)

        Dim shf As Double = 0
        ' Shifts everything so dxfP(4) sits at Y 0 when it is lower than the origin corner;
        ' otherwise shf stays 0 and the shift leaves the points unchanged.
        If dxfP(1).Y > dxfP(4).Y Then
            shf = -dxfP(4).Y
        End If
        dxfP = Array.ConvertAll(dxfP, Function(p) ShiftY(p, shf))
        dxfF = Array.ConvertAll(dxfF, Function(p) ShiftY(p, shf))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, shf))
        shiftYDxfFab(dxfC, shf)
        shiftYDxfFab(dxfO, shf)
        shiftYDxfFab(dxfH, shf)
        shf = 0

        ' With a right plumb, everything is rotated by the angle of the right edge from dxfF(1) to
        ' dxfF(2); dxfAngle is reset to 0 afterwards.
        If PlumbR <> 0 Then
            'Determine angle of sling and level
            dxfAngle = Angle(dxfF(1), dxfF(2))
            dxfP = Array.ConvertAll(dxfP, Function(p) Rotate(p, dxfAngle))
            dxfF = Array.ConvertAll(dxfF, Function(p) Rotate(p, dxfAngle))
            dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, dxfAngle))

            rotateDxfFab(dxfO, dxfAngle)
            rotateDxfFab(dxfC, dxfAngle)
            rotateDxfFab(dxfH, dxfAngle)

            dxfAngle = 0
        End If

        'Shift horizontally to origin
        If dxfF(4).X < dxfF(1).X Then
            shf = -dxfF(4).X
        End If

        dxfP = Array.ConvertAll(dxfP, Function(p) ShiftX(p, shf))
        dxfF = Array.ConvertAll(dxfF, Function(p) ShiftX(p, shf))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, shf))
        shiftXDxfFab(dxfC, shf)
        shiftXDxfFab(dxfO, shf)
        shiftXDxfFab(dxfH, shf)
        shf = 0

        ' Glass colours containing "Shower Guard" get no axis captions, even though they were set
        ' above.
        If InStr(Me.GlassColor, "Shower Guard") > 0 Then clearAxis()

    End Sub

    Private Sub setHingeDXF()

        'Sets the dxf hinge pts

        For index As Integer = 0 To UBound(mHinges)
            ' Only right-edge hinges measured from the bottom or the top are exported; AlongE
            ' starts at the corner the offset is measured from and works toward the other end of
            ' the edge.
            If (mHinges(index).mHingeLocation = PanelEdges.RightEdge) And (mHinges(index).mOffsetFrom = PanelEdges.BtmEdge) Then
                Dim live As PointF = AlongE(dxfP(1), dxfP(2), mHinges(index).mHingeOffset)
                addDXFHinge(live, DXFFab.side.right, mHinges(index).mFabDetail)

            ElseIf (mHinges(index).mHingeLocation = PanelEdges.RightEdge) And (mHinges(index).mOffsetFrom = PanelEdges.TopEdge) Then
                Dim live As PointF = AlongE(dxfP(2), dxfP(1), mHinges(index).mHingeOffset)
                addDXFHinge(live, DXFFab.side.right, mHinges(index).mFabDetail)

            End If
        Next
    End Sub
    Private Sub setClampDXF()
        Dim dxfPt As PointF


        For index As Integer = 0 To UBound(mClamps)
            ' Each location and offset-from pair maps to one dxfP edge, starting at the reference
            ' corner. Seats are tagged as bottom sides and rises as left sides for DXFFab; pairs
            ' not listed add no clamp.
            If (mClamps(index).mHardwareLocation = PanelEdges.BtmEdge) And (mClamps(index).mOffsetFrom = PanelEdges.RightEdge) Then
                dxfPt = AlongE(dxfP(1), dxfP(8), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.bottom, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.BtmEdge) And (mClamps(index).mOffsetFrom = PanelEdges.R1Edge) Then
                dxfPt = AlongE(dxfP(8), dxfP(1), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.bottom, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.RightEdge) And (mClamps(index).mOffsetFrom = PanelEdges.BtmEdge) Then
                dxfPt = AlongE(dxfP(1), dxfP(2), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.right, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.RightEdge) And (mClamps(index).mOffsetFrom = PanelEdges.TopEdge) Then
                dxfPt = AlongE(dxfP(2), dxfP(1), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.right, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.TopEdge) And (mClamps(index).mOffsetFrom = PanelEdges.LeftEdge) Then
                dxfPt = AlongE(dxfP(3), dxfP(2), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.top, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.TopEdge) And (mClamps(index).mOffsetFrom = PanelEdges.RightEdge) Then
                dxfPt = AlongE(dxfP(2), dxfP(3), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.top, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.LeftEdge) And (mClamps(index).mOffsetFrom = PanelEdges.TopEdge) Then
                dxfPt = AlongE(dxfP(3), dxfP(4), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.left, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.LeftEdge) And (mClamps(index).mOffsetFrom = PanelEdges.S2Edge) Then
                dxfPt = AlongE(dxfP(4), dxfP(3), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.left, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.S2Edge) And (mClamps(index).mOffsetFrom = PanelEdges.LeftEdge) Then
                dxfPt = AlongE(dxfP(4), dxfP(5), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.bottom, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.S2Edge) And (mClamps(index).mOffsetFrom = PanelEdges.R2Edge) Then
                dxfPt = AlongE(dxfP(5), dxfP(4), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.bottom, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.R2Edge) And (mClamps(index).mOffsetFrom = PanelEdges.S2Edge) Then
                dxfPt = AlongE(dxfP(5), dxfP(6), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.left, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.R2Edge) And (mClamps(index).mOffsetFrom = PanelEdges.S1Edge) Then
                dxfPt = AlongE(dxfP(6), dxfP(5), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.left, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.S1Edge) And (mClamps(index).mOffsetFrom = PanelEdges.R2Edge) Then
                dxfPt = AlongE(dxfP(6), dxfP(7), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.bottom, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.S1Edge) And (mClamps(index).mOffsetFrom = PanelEdges.R1Edge) Then
                dxfPt = AlongE(dxfP(7), dxfP(6), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.bottom, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.R1Edge) And (mClamps(index).mOffsetFrom = PanelEdges.S1Edge) Then
                dxfPt = AlongE(dxfP(7), dxfP(8), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.left, mClamps(index).mFabDetail)

            ElseIf (mClamps(index).mHardwareLocation = PanelEdges.R1Edge) And (mClamps(index).mOffsetFrom = PanelEdges.BtmEdge) Then
                dxfPt = AlongE(dxfP(8), dxfP(7), mClamps(index).mHardwareOffset)
                addDXFClamp(dxfPt, DXFFab.side.left, mClamps(index).mFabDetail)
            End If


        Next
    End Sub
    Private Sub setHolesDXF()
        Dim dxfPt As PointF
        ' holeStr(0) is the distance in from the edge and holeStr(1) the hole size. The joined
        ' string goes into the detail, and BuildDXF passes that string straight to DXF_Clamp
        ' without getCutoutDetails.
        Dim holeStr(4) As String
        holeStr(1) = mHandles.mHoleSize
        holeStr(2) = 0  'hole right
        holeStr(3) = 0   'hole angle
        holeStr(4) = 0  'other hole


        ' For example, FromBtm 36, FromEdge 3, span 8 and a T-bar span of 2 give holes at 36 and
        ' 44 up the right edge, 3 in, and a third at 44, 5 in.
        If (mHandles.mHandleFromEdge > 0) And (mHandles.mHandleFromBtm > 0) Then
            dxfPt = AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm)
            holeStr(0) = mHandles.mHandleFromEdge
            addDXFOther(dxfPt, DXFFab.side.right, Join(holeStr, ", "))
        End If
        If (mHandles.mHandleSpan > 0) Then
            dxfPt = AlongE(dxfP(1), dxfP(2), (mHandles.mHandleFromBtm + mHandles.mHandleSpan))
            holeStr(0) = mHandles.mHandleFromEdge
            addDXFOther(dxfPt, DXFFab.side.right, Join(holeStr, ", "))
        End If
        If (mHandles.mTbarSpan > 0) Then
            dxfPt = AlongE(dxfP(1), dxfP(2), (mHandles.mHandleFromBtm + mHandles.mHandleSpan))
            holeStr(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
            addDXFOther(dxfPt, DXFFab.side.right, Join(holeStr, ", "))
        End If

        ' holeStr(1) is replaced with the euro hole size here. Bottom euro holes are placed at
        ' both edge distances without checking that they are positive, with depth mTopDist +
        ' mBtmDist; top holes use mTopDist and are placed only on sides with a positive edge
        ' distance.
        If mEuroHoles.mBtmHole > 0 Then
            holeStr(1) = mEuroHoles.mBtmHole
            dxfPt = AlongE(dxfP(3), dxfP(2), mEuroHoles.mLeftEdge)
            holeStr(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(dxfPt, DXFFab.side.top, Join(holeStr, ", "))
            dxfPt = AlongE(dxfP(2), dxfP(3), mEuroHoles.mRightEdge)
            holeStr(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(dxfPt, DXFFab.side.top, Join(holeStr, ", "))
        End If
        If mEuroHoles.mTopHole > 0 Then
            holeStr(1) = mEuroHoles.mTopHole
            If mEuroHoles.mLeftEdge > 0 Then
                dxfPt = AlongE(dxfP(3), dxfP(2), mEuroHoles.mLeftEdge)
                holeStr(0) = mEuroHoles.mTopDist
                addDXFOther(dxfPt, DXFFab.side.top, Join(holeStr, ", "))
            End If
            If mEuroHoles.mRightEdge > 0 Then
                dxfPt = AlongE(dxfP(2), dxfP(3), mEuroHoles.mRightEdge)
                holeStr(0) = mEuroHoles.mTopDist
                addDXFOther(dxfPt, DXFFab.side.top, Join(holeStr, ", "))
            End If
        End If


    End Sub
    ''' <summary>
    ''' The three add helpers grow their array by one and rely on DxfPanelPoints having reset it to
    ''' empty first.
    ''' </summary>
    Private Sub addDXFClamp(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim k As Integer = UBound(dxfC) + 1
        ReDim Preserve dxfC(k)
        dxfC(k) = New DXFFab(location, direction, detail)
    End Sub
    Private Sub addDXFHinge(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim k As Integer = UBound(dxfH) + 1
        ReDim Preserve dxfH(k)
        dxfH(k) = New DXFFab(location, direction, detail)
    End Sub
    Private Sub addDXFOther(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim k As Integer = UBound(dxfO) + 1
        ReDim Preserve dxfO(k)
        dxfO(k) = New DXFFab(location, direction, detail)
    End Sub

    Public Sub BuildDXF(ByRef File As String, ByVal show As Boolean)

        'Generate dxf for clamp notch panel
        'First generate points, panel is in decm
        'Save measurements in Inches

        Dim glassT As Single = Decm(GlassThick)

        ' Rebuilds the points here, so the DXF reflects the current properties even if DrawPanel
        ' was never called.
        DxfPanelPoints()

        StartDXF(File)
        AddDXF_Entity(DXF_Panel(dxfF))
        If Radius > 0 Then AddDXF_Entity(DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))

        ' And binds tighter than Or, so this reads (Seat2 > 15 and Rise2 > 30) or (Seat2 > 30 and
        ' Rise2 > 15). For example, Seat2 20 and Rise2 35 put r7 at 28 along the left side from
        ' dxfF(4) and s7 at 13 along the bottom, and t7 joins their X and Y.
        If (Seat2 > 15) And (Rise2 > 30) Or (Seat2 > 30) And (Rise2 > 15) Then
            'Larger offset on right side - start with right side
            Dim r7 As PointF = AlongE(dxfF(4), dxfF(3), Rise2 - 7)
            Dim s7 As PointF = AlongE(dxfF(4), dxfF(1), Seat2 - 7)
            Dim t7 As New PointF(r7.X, s7.Y)
            AddDXF_Entity(DXF_Corner_UpperLeft(r7, t7, s7, glassT))

        ElseIf (Seat1 + Seat2 > 15) And (Rise1 > 30) Or (Seat1 + Seat2 > 30) And (Rise1 > 15) Then
            'Start center going right 
            Dim r1 As PointF = AlongE(dxfF(4), dxfF(3), Rise1 - 7)
            Dim s1 As PointF = AlongE(dxfF(4), dxfF(1), Seat1 + Seat2 - 7)
            Dim t1 As New PointF(r1.X, s1.Y)
            AddDXF_Entity(DXF_Corner_UpperLeft(r1, t1, s1, glassT))
        End If
        'Add the left corner - does not change
        AddDXF_Entity(DXF_DblCorner_UpperLeft(dxfP(4), dxfP(5), dxfP(6), dxfP(7), dxfP(8), glassT))

        Dim k As Integer

        ' Clamp and hinge details are cutout keys expanded with getCutoutDetails, while the
        ' other-hole entries already hold their joined detail strings; empty lists have a UBound
        ' of -1, so their loops do not run.
        For k = 0 To UBound(dxfC)
            AddDXF_Entity(DXF_Clamp(dxfC(k).fabDirection, dxfC(k).fabLocation, getCutoutDetails(dxfC(k).fabDetail), dxfC(k).OriginalSide))
        Next
        For k = 0 To UBound(dxfH)
            AddDXF_Entity(DXF_Hinge(dxfH(k).fabDirection, dxfH(k).fabLocation, getCutoutDetails(dxfH(k).fabDetail)))
        Next
        For k = 0 To UBound(dxfO)
            AddDXF_Entity(DXF_Clamp(dxfO(k).fabDirection, dxfO(k).fabLocation, dxfO(k).fabDetail, dxfO(k).OriginalSide))
        Next
        CompleteDXf(show)

    End Sub

End Class
