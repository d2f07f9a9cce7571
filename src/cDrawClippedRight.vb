' Draws, measures and prices a glass panel whose top-right corner is cut off on a diagonal, and
' builds its DXF outline with the fabrication points. DrawPanel first scales the right and top
' outages onto the shortened edges and rebuilds the DXF points. It then paints a fixed-size
' outline at screen coordinates and a copy shifted to show each outage. The print, pattern,
' edgework and price properties derive lengths, areas and hardware counts from the panel inputs
' through topWidth, rightHeight and the hardware arrays, and recount on each read. BuildDXF
' rebuilds the same points and emits entities, but it reads the actualLevelTop and actualPlumbR
' values left by the last DrawPanel.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Linq

Public Class cDrawClippedRight : Inherits cDrawRightPnl

    ''' <summary>
    ''' clippedWidth is the amount cut from the top edge and clippedHeight the amount cut from the
    ''' right edge, in the same units as PanelWidth; both feed topWidth, rightHeight and the DXF cut
    ''' points.
    ''' </summary>
    Public clippedHeight, clippedWidth, squareHeight, squareWidth As Single
    ''' <summary>
    ''' Scaled outages cached by DrawPanel and read by DxfPanelPoints, fullRightHeight and
    ''' optHeight; they stay 0 until DrawPanel runs, and BuildDXF alone reuses whatever DrawPanel
    ''' last stored.
    ''' </summary>
    Public actualLevelTop As Single = 0
    Public actualPlumbR As Single = 0
    ''' <summary>
    ''' frm is the fixed screen outline, det the outline moved by the outage shifts, and len the
    ''' dimension-line endpoints; len(0) is never set and det(0) copies det(1).
    ''' </summary>
    Private frm(5), det(5), len(12) As Point
    ''' <summary>
    ''' Written by glassSqFoot on each read.
    ''' </summary>
    Private glassSqFt As Single
    Private hol_Count, fab_Count, hng_Count As Integer
    Private hol_Min As Single
    ''' <summary>
    ''' DXF corners with index 0 unused: dxfF is the uncut outline (1 bottom-left, 2 top-left, 3
    ''' extended top-right, 4 bottom-right before transforms), and dxfP is the cut outline, with 3
    ''' and 5 at the ends of the diagonal.
    ''' </summary>
    Private dxfF(4) As PointF
    Private dxfP(6) As PointF
    ''' <summary>
    ''' Fabrication points for clamps, hinges and handle holes, rebuilt by DxfPanelPoints and moved
    ''' together with the outlines.
    ''' </summary>
    Private dxfC() As DXFFab = {}
    Private dxfH() As DXFFab = {}
    Private dxfO() As DXFFab = {}
    ''' <summary>
    ''' Axis letters drawn in red for in-house views; DxfPanelPoints sets only axisL and axisT, so
    ''' axisR and axisB stay empty.
    ''' </summary>
    Dim axisT As String = "", axisR As String = "", axisB As String = "", axisL As String = ""
    ''' <summary>
    ''' Order matters: the outages and DXF points are refreshed first, frm must be built before det
    ''' because det is derived from it, and det must exist before the hinges, clamps, handle and bug
    ''' mark, which all read it.
    ''' </summary>
    Public Shadows Sub DrawPanel(ByRef grf As Graphics)
        ' Both outages are scaled on each draw, and an outage of zero gives zero. This must run
        ' before DxfPanelPoints, which reads both actual values.
        If LevelTop <> 0 Then actualLevelTop = clippedTopOutage() Else actualLevelTop = 0
        If PlumbR <> 0 Then actualPlumbR = clippedWallOutage() Else actualPlumbR = 0
        ' Runs before drawing so the axis letters and clippedLength reflect the current inputs.
        DxfPanelPoints()
        GlassInfo(grf, Me)
        DoTopDown(grf, Me)
        drawBasicPanel(grf)
        drawDetailPanel(grf)
        drawDimensions(grf)
        drawOutages(grf)
        drawPanelHinges(grf)
        drawClamps(grf)
        drawHandle(grf)
        ' The mark goes at the lower-right detail corner by default and at the lower-left for the
        ' opposite option; any other option draws none.
        If BugOption = mShowerUnit.BugOptions.[default] Then
            BugMark(grf, det(2), True)
        Else If BugOption = mShowerUnit.BugOptions.oposite Then
            BugMark(grf, det(3), False)
        End If
        ' The helper receives the top width and height measured with the scaled outages rather
        ' than the cut lengths.
        DrawOptHelp(grf, fullTopWidth, optHeight, False, True)
    End Sub
    Public Sub drawBasicPanel(ByRef grf As Graphics)
        Dim pen As New Pen(Color.Black, 1)
        pen.DashStyle = Drawing2D.DashStyle.DashDot
        ' A 200 by 450 pixel outline with the top-right corner cut from (200,100) to (300,200), so
        ' the on-screen cut is always 100 by 100 whatever the real sizes; frm(0) and frm(5) repeat
        ' the same point to close the shape.
        frm(0) = New Point((200), (100))
        frm(1) = New Point((300), (200))
        frm(2) = New Point((300), (550))
        frm(3) = New Point((100), (550))
        frm(4) = New Point((100), (100))
        frm(5) = New Point((200), (100))
        grf.DrawPolygon(pen, frm)
        pen.Dispose()
    End Sub
    ''' <summary>
    ''' Moves the top-right corner (point 1) 10 pixels with the sign of PlumbR and the top-left
    ''' corner (point 4) against the sign of PlumbL; any other point or a zero outage falls through
    ''' to the Integer default of 0.
    ''' </summary>
    Private Function xShift(ByVal pt As Integer) As Integer
        Dim shift As Integer = 10
        If pt = 1 Then
            If PlumbR > 0 Then
                Return shift
            End If
            If PlumbR < 0 Then
                Return -shift
            End If
        ElseIf pt = 4 Then
            If PlumbL > 0 Then
                Return -shift
            End If
            If PlumbL < 0 Then
                Return shift
            End If
        End If
    End Function
    ''' <summary>
    ''' Moves point 5, the top end of the cut, 10 pixels with the sign of LevelTop and point 2, the
    ''' bottom-right corner, with the sign of LevelBtm; other points return 0. Screen Y grows
    ''' downward, so a positive outage moves the point down.
    ''' </summary>
    Private Function yShift(ByVal pt As Integer) As Integer
        Dim shift As Integer = 10
        If pt = 5 Then
            If LevelTop > 0 Then
                Return shift
            End If
            If LevelTop < 0 Then
                Return -shift
            End If
        ElseIf pt = 2 Then
            If LevelBtm > 0 Then
                Return shift
            End If
            If LevelBtm < 0 Then
                Return -shift
            End If
        End If
    End Function
    Public Sub drawDetailPanel(ByRef grf As Graphics)
        Dim pen As New Pen(Color.Black, 2)
        pen.DashStyle = Drawing2D.DashStyle.Solid
        det(1) = New Point(frm(1).X + xShift(1), frm(1).Y + yShift(1))
        ' Copying det(1) into det(0) makes the polygon's closing edge run from det(5) to det(1),
        ' which draws the cut diagonal.
        det(0) = New Point(det(1))
        det(2) = New Point(frm(2).X + xShift(2), (frm(2).Y + yShift(2)))
        det(3) = New Point(frm(3).X + xShift(3), (frm(3).Y + yShift(3)))
        det(4) = New Point(frm(4).X + xShift(4), (frm(4).Y + yShift(4)))
        det(5) = New Point((frm(5).X + xShift(5)), frm(5).Y + yShift(5))
        If Me.Radius = 0 Then
            grf.DrawPolygon(pen, det)
        Else
            ' Radius is drawn at 10 pixels per unit. The arc's box is r wide, so the arc's true
            ' radius is r/2, and its ends (100, 100+r/2) and (100+r/2, 100) are where the two
            ' straight lines stop. With Radius 4, r is 40, the arc joins (100,120) to (120,100),
            ' and the label sits at (105,105).
            Dim r As Single = Radius * 10
            Dim start As Single = 100 + (r / 2)
            grf.DrawLine(pen, det(1), det(2))
            grf.DrawLine(pen, det(2), det(3))
            grf.DrawLine(pen, det(3), New Point(100, 100 + (r / 2)))
            grf.DrawLine(pen, New Point(start, 100), det(5))
            grf.DrawLine(pen, det(5), det(1))
            grf.DrawArc(pen, 100, 100, r, r, 180, 90)
            Dim mid As Int32 = 100 + (r / 8)
            Dim bid As Int32 = 100 + (r / 8)
            DrawTextLeft(grf, New Point(mid, bid), "R" & Me.Radius, True, Nothing)
        End If
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Length of the straight top edge left after the cut: both plumb outages widen it and
    ''' clippedWidth takes part of it back. PanelWidth 30, PlumbL 0.5, PlumbR 0 and clippedWidth 10
    ''' give 20.5.
    ''' </summary>
    Public Function topWidth() As Single
        Return PlumbL + (PanelWidth + PlumbR) - clippedWidth
    End Function
    ''' <summary>
    ''' Top width out to where the uncut corner would be, using the scaled right outage instead of
    ''' PlumbR.
    ''' </summary>
    Public Function fullTopWidth() As Single
        Return PlumbL + PanelWidth + clippedWallOutage()
    End Function

    ''' <summary>
    ''' Length of the right edge below the cut: the scaled top outage lowers the top, LevelBtm
    ''' extends the bottom, and clippedHeight is removed. PanelHeight 72, LevelBtm 0, clippedHeight
    ''' 12 and a scaled outage of 0 give 60.
    ''' </summary>
    Public Function rightHeight() As Single
        Return -clippedTopOutage() + PanelHeight + LevelBtm - clippedHeight
    End Function
    ''' <summary>
    ''' Uses actualPlumbR as cached by DrawPanel, so it is 0 until DrawPanel has run with a nonzero
    ''' PlumbR.
    ''' </summary>
    Public Function fullRightHeight() As Single
        Return -actualPlumbR + PanelHeight + LevelBtm
    End Function
    Public Function optHeight() As Single
        Return -actualLevelTop + PanelHeight + LevelBtm
    End Function
    ''' <summary>
    ''' Adds the rounded size of PlumbL when PlumbL is negative and subtracts it when PlumbL is
    ''' positive, which amounts to PanelWidth minus the rounded PlumbL.
    ''' </summary>
    Private Function baseWidth() As Single
        Return PanelWidth + IIf(PlumbL < 0, mGlobal.Round16(Math.Abs(PlumbL)), -mGlobal.Round16(Math.Abs(PlumbL)))
    End Function
    ''' <summary>
    ''' rightHeight with the rounded LevelBtm added back, keeping its sign.
    ''' </summary>
    Private Function vertHeight() As Single
        Return rightHeight() + IIf(LevelBtm < 0, -mGlobal.Round16(Math.Abs(LevelBtm)), mGlobal.Round16(Math.Abs(LevelBtm)))
    End Function
    ''' <summary>
    ''' Spreads PlumbR, which is measured over the shortened right edge, across the full
    ''' PanelHeight. PanelHeight 72, LevelBtm 0 and clippedHeight 12 give a unit of 60, so PlumbR
    ''' 0.5 becomes 0.5 / 60 × 72 = 0.6 before mGlobal.Round16. When clippedHeight equals
    ''' PanelHeight + LevelBtm, the Single division yields Infinity, or NaN if PlumbR is also 0, and
    ''' throws no exception.
    ''' </summary>
    Private Function clippedWallOutage() As Single
        Dim oneClippedUnit As Single = LevelBtm + PanelHeight - clippedHeight
        Dim multi As Single = PlumbR / oneClippedUnit
        Dim answer As Single = mGlobal.Round16(PanelHeight * multi)
        Return answer
    End Function

    ''' <summary>
    ''' Spreads LevelTop from the shortened top edge across the full PanelWidth: PanelWidth 30,
    ''' PlumbL 0 and clippedWidth 10 give a unit of 20, so LevelTop 0.25 becomes 0.375 before
    ''' rounding. rightHeight calls this even when LevelTop is 0, and a zero unit then gives NaN.
    ''' </summary>
    Private Function clippedTopOutage() As Single
        Dim oneClippedUnit As Single = PlumbL + PanelWidth - clippedWidth
        Dim multi As Single = LevelTop / oneClippedUnit
        Dim answer As Single = mGlobal.Round16(PanelWidth * multi)
        Return answer
    End Function


    Public Sub drawDimensions(ByRef grf As Graphics)
        ' Endpoints come in pairs: the top straight edge (1-2), the top of the cut (3-4), the
        ' right side of the cut (5-6), the right edge below the cut (7-8), the bottom (9-10) and
        ' the left side (11-12). Only the first pair moves, by the PlumbR shift at its left end,
        ' since xShift(2) returns 0.
        len(1) = New Point(100 + xShift(1), 60)
        len(2) = New Point(200 + xShift(2), 60)
        len(3) = New Point(200, 60)
        len(4) = New Point(300, 60)
        len(5) = New Point(380, 100)
        len(6) = New Point((380), 200)
        len(7) = New Point(380, 200)
        len(8) = New Point((380), 550)
        len(9) = New Point(100, 600)
        len(10) = New Point((300), 600)
        len(11) = New Point(20, 100)
        len(12) = New Point(20, 550)
        addLineWithArrowsAndLabel(grf, len(1), len(2), topWidth(), frm(1), 0)
        addLineWithArrowsAndLabel(grf, len(3), len(4), clippedWidth, frm(1), 0)
        addLineWithArrowsAndLabel(grf, len(5), len(6), clippedHeight, frm(1), 0)
        addLineWithArrowsAndLabel(grf, len(7), len(8), rightHeight, frm(1), 0)
        addLineWithArrowsAndLabel(grf, len(9), len(10), PanelWidth, frm(1), 0)
        addLineWithArrowsAndLabel(grf, len(11), len(12), PanelHeight, frm(1), 0)

        ' Axis letters are drawn only for in-house views, at the middle of each side; empty
        ' letters draw nothing visible.
        If inhouse Then
            Dim font As New Font("Arial", 12, FontStyle.Bold)

            DrawTextCentered(grf, 200, 65, axisT, False, font, red)
            DrawTextCentered(grf, 370, 325, axisR, False, font, red)
            DrawTextCentered(grf, 200, 580, axisB, False, font, red)
            DrawTextCentered(grf, 30, 325, axisL, False, font, red)
            font.Dispose()
        End If
    End Sub
    Public Sub drawOutages(ByRef grf As Graphics)
        ' Each nonzero outage is labelled at its screen corner; LevelTop carries a -T suffix and
        ' is the only label that passes False.
        Dim point As New Point
        If PlumbR <> 0 Then
            point = New Point(frm(1))
            addOutageLabelRight(grf, point, frac(PlumbR) & "", True)
        End If
        If PlumbL <> 0 Then
            point = New Point(frm(4))
            addOutageLabelLeft(grf, point, frac(PlumbL) & "", True)
        End If
        If LevelTop <> 0 Then
            point = New Point(frm(5))
            addOutageLabelLeft(grf, point, frac(LevelTop) & "-T", False)
        End If
        If LevelBtm <> 0 Then
            point = New Point(frm(2))
            addOutageLabelLeft(grf, point, frac(LevelBtm) & "", True)
        End If
    End Sub
    Private Sub drawPanelHinges(ByRef grf As Graphics)
        ' Hinges sit on the left edge, from det(4) at the top to det(3) at the bottom, with the
        ' edge midpoint passed as well.
        Dim mid1 As Point = midPt(det(3), det(4))
        drawHinges(grf, Me, det(4), mid1, det(3), False)
    End Sub
    Private Sub drawClamps(ByRef grf As Graphics)
        Dim d As Single
        Dim sFab As String
        ' A clamp matches at most one branch across the three If blocks, because each block tests
        ' a different mHardwareLocation; a location and offset pair not listed draws nothing. On
        ' vertical edges the last Boolean is True when the offset runs from the top or the cut; on
        ' horizontal edges it is True when the offset runs from the left.
        For i = 0 To UBound(mClamps)
            d = mClamps(i).mHardwareOffset
            sFab = mClamps(i).mFabDetail
            If mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge And _
            mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                drawClampVertNew(grf, rightHeight, d, det(3), det(4), True, True, sFab)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge And _
             mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                drawClampVertNew(grf, rightHeight, d, det(3), det(4), True, False, sFab)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge And _
   mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.Clipped Then
                drawClampVertNew(grf, PanelHeight, d, det(2), det(1), False, True, sFab)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge And _
               mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                drawClampVertNew(grf, PanelHeight, d, det(2), det(1), False, False, sFab)
            End If

            If mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge And _
            mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.LeftEdge Then
                drawClampHorzNew(grf, PanelWidth, d, det(3), det(2), False, True, sFab)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge And _
             mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.RightEdge Then
                drawClampHorzNew(grf, PanelWidth, d, det(3), det(2), False, False, sFab)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge And _
   mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.Clipped Then
                drawClampHorzNew(grf, topWidth, d, det(4), det(5), True, False, sFab)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge And _
               mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.LeftEdge Then
                drawClampHorzNew(grf, topWidth, d, det(4), det(5), True, True, sFab)
            End If


            If mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.Clipped Then
                ' Length of the cut diagonal, so a cut 9 wide and 12 high gives 15. From the top,
                ' the clamp runs from det(5) toward det(0); from the right, the endpoints swap and
                ' the flag before sFab is True.
                Dim hyp As Single = Math.Sqrt((clippedHeight ^ 2) + (clippedWidth ^ 2))
                If mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                    drawClampClippedNew_Right(grf, hyp, d, det(5), det(0), True, False, sFab)

                ElseIf mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.RightEdge Then
                    drawClampClippedNew_Right(grf, hyp, d, det(0), det(5), True, True, sFab)
                End If

            End If
        Next
    End Sub
    Private Sub drawHandle(ByRef grf As Graphics)
        ' Handle holes are placed from the left-edge midpoint, with the screen bottom-left corner
        ' frm(3) as reference.
        Dim mid1 As Point = midPt(det(3), det(4))
        drawHandleHoles(grf, Me, mid1, frm(3), False)
    End Sub
#Region "print stuff"
    Public Overrides ReadOnly Property panelName As String
        Get
            Return "Right Clipped"
        End Get
    End Property
    Public Overrides ReadOnly Property glassWeight As Single
        Get
            ' Multiplies the billed area from glassSqFoot, including its 3 square foot floor, by
            ' the weight per square foot for the thickness, rounded to two places.
            Dim wt As Single = glassSqFoot * mGlobal.SqFtWeight(GlassThick)
            Return Math.Round(wt, 2)
        End Get
    End Property
    Public ReadOnly Property clippedLength As Single
        Get
            ' Distance between the ends of the cut, dxfP(3) and dxfP(5), as left by the last
            ' DxfPanelPoints run; before any run both points are (0,0) and the length is 0. A 10
            ' by 12 cut gives about 15.62 before mGlobal.Round16.
            Dim ySpread As Double = dxfP(5).Y - dxfP(3).Y
            Dim xSpread As Double = dxfP(5).X - dxfP(3).X
            Dim len As Single = Math.Sqrt((xSpread ^ 2) + (ySpread ^ 2))
            len = mGlobal.Round16(Math.Round(len, 2))
            Return len
        End Get
    End Property
    Public ReadOnly Property clippedSqFt As Single
        Get
            ' Area of the cut-off triangle in square inches, passed through RoundUpEven and
            ' divided by 144 to get square feet; a 12 by 12 cut gives 72 square inches before
            ' rounding.
            Dim clSqFt As Single = mGlobal.RoundUpEven(clippedHeight * clippedWidth / 2) / 144
            Return clSqFt
        End Get
    End Property
    Public Overrides ReadOnly Property glassSqFoot As Single
        Get
            ' Bills the bounding rectangle: adding clippedWidth back to topWidth restores the
            ' uncut width, with PlumbL counted once more. Each factor goes through RoundUpEven,
            ' the product is divided by 144, and anything under 3 is raised to 3, so a 10 by 20
            ' panel at 1.39 is billed as 3.
            glassSqFt = (mGlobal.RoundUpEven(topWidth + clippedWidth + PlumbL) * mGlobal.RoundUpEven(PanelHeight)) / 144
            If glassSqFt < 3 Then glassSqFt = 3
            Return Math.Round(glassSqFt, 2)
        End Get
    End Property
    Public ReadOnly Property clippedSqFoot As Single
        Get
            ' Same triangle area as clippedSqFt, but not rounded before the division and rounded
            ' to two places after it: a 12 by 12 cut gives 0.5.
            Dim clSqFt As Single = (clippedHeight * (clippedWidth / 2)) / 144
            Return Math.Round(clSqFt, 2)
        End Get
    End Property

    Public Overrides ReadOnly Property miterInch As Integer
        Get
            Dim mtrlen As Integer
            ' Each mitered edge adds its length: the full PanelHeight for MiterL and the shorter
            ' rightHeight for MiterR.
            If Not MiterL = 0 Then mtrlen += mGlobal.RoundUpEven(Me.PanelHeight)
            If Not Me.MiterR = 0 Then mtrlen += mGlobal.RoundUpEven(rightHeight)
            Return mtrlen
        End Get
    End Property
#End Region

#Region "patterns"
    ''' <summary>
    ''' Always 1, so gtProcess always appends CC.
    ''' </summary>
    Public ReadOnly Property ClippedCorner As Integer
        Get
            Return 1
        End Get
    End Property
    Public ReadOnly Property clippedAngle As Single
        Get
            ' Takes the diagonal's angle from horizontal in degrees and returns 180 minus it;
            ' equal cut sizes give 45 and so 135. BuildDXF uses it for clamps on the cut edge.
            Dim angleRadians As Single = Math.Atan2(clippedHeight, clippedWidth)
            Dim angleDegrees As Single = angleRadians * (180 / Math.PI)
            Dim modVert As Single = 180 - angleDegrees
            Return modVert

        End Get
    End Property

    ''' <summary>
    ''' A hol_Min of 0 counts as not yet set, so a real distance of 0 is replaced by the next value.
    ''' calcHolCount_Fab_Count resets the field on every call.
    ''' </summary>
    Private Sub setsSmallest(ByVal edge As Single, ByVal diam As Single)
        Dim edgediam As Single = edge - diam / 2
        If hol_Min = 0 Then hol_Min = edgediam
        If edgediam < hol_Min Then hol_Min = edgediam
    End Sub
    Private Sub setSmallestFromFabDetail(ByVal detail As mShowerUnit.cutoutDetails)
        ' getCutoutDetails must return at least five fields separated by a comma and a space, the
        ' first two numeric, since they are converted implicitly. A detail with a positive fifth
        ' field is skipped; otherwise the first field less half the second is offered as a
        ' candidate minimum.
        Dim fab() As String = Split(mShowerUnit.getCutoutDetails(detail), ", ")
        Dim otherside As Double = CType(fab(4), Double)
        If otherside > 0 Then Exit Sub
        Call setsSmallest(fab(0), fab(1))
    End Sub
    Private Sub calcHolCount_Fab_Count()
        ' Every count starts fresh on each call, so the properties that call this never accumulate
        ' across reads; the hinge count starts from mHinges.Length.
        hol_Count = 0
        hol_Min = 0
        fab_Count = 0
        hng_Count = mHinges.Length
        ' A handle hole counts only when both distances are positive, but the span hole below is
        ' counted even when the first hole is not.
        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then
            hol_Count = 1
            Call setsSmallest(mHandles.mHandleFromEdge, mHandles.mHoleSize)
        End If
        If mHandles.mHandleSpan > 0 Then hol_Count += 1

        If mHandles.mTbarSpan > 0 Then
            hol_Count += 1
            ' The T-bar hole's edge distance is measured from the far end of the top edge:
            ' topWidth 20, span 8, from-edge 3 and hole size 1 give 20 - 8 - 3 - 0.5 = 8.5.
            Call setsSmallest(Me.topWidth - mHandles.mTbarSpan - mHandles.mHandleFromEdge, mHandles.mHoleSize)
        End If

        For i = 0 To UBound(mClamps)
            ' Thumb and vee cutouts count as fabrications. GTG_180_Oper counts as a hole when its
            ' fifth field is 0, as a fabrication when it is positive, and as neither when it is
            ' negative. The two GTW_2O details count as two holes, GTW_MM counts as a hinge, and
            ' anything else counts as one hole. Every clamp then offers its own minimum.
            If mShowerUnit.isThumbCutout(mClamps(i).mFabDetail) Or _
            mShowerUnit.isVeeCutout(mClamps(i).mFabDetail) Then
                fab_Count += 1
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTG_180_Oper Then
                Dim clampDetail() As String = Split(mShowerUnit.getCutoutDetails(mClamps(i).mFabDetail), ", ")
                If clampDetail(4) = 0 Then hol_Count += 1
                If clampDetail(4) > 0 Then fab_Count += 1
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTW_2O Then
                hol_Count += 2
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTW_2O_HD Then
                hol_Count += 2
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTW_MM Then
                hng_Count += 1
            Else
                hol_Count += 1
            End If
            Call setSmallestFromFabDetail(mClamps(i).mFabDetail)
        Next

        ' A bottom distance adds four holes; without one, each positive side edge adds one hole.
        ' Only the top distance feeds the minimum.
        If mEuroHoles.mBtmDist > 0 Then hol_Count += 4
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mLeftEdge > 0 Then hol_Count += 1
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mRightEdge > 0 Then hol_Count += 1

        If mEuroHoles.mTopDist > 0 Then
            Call setsSmallest(mEuroHoles.mTopDist, mEuroHoles.mTopHole)
        End If

    End Sub
    Public Overrides ReadOnly Property clampCount As Integer
        Get
            ' Each count property reruns the full tally, so notchCount runs it twice.
            calcHolCount_Fab_Count()
            Return fab_Count
        End Get
    End Property
    Public Overrides ReadOnly Property hingeCount As Integer
        Get
            calcHolCount_Fab_Count()
            ' Includes GTW_MM clamps on top of the hinges array.
            Return hng_Count
        End Get
    End Property
    Public Overrides ReadOnly Property holeCount As Integer
        Get
            calcHolCount_Fab_Count()
            Return hol_Count
        End Get
    End Property
    Public Overrides ReadOnly Property notchCount As Integer
        Get
            ' Hinges, GTW_MM clamps included, plus clamp cutouts counted as fabrications.
            Return Me.hingeCount + clampCount
        End Get
    End Property
    Public Overrides ReadOnly Property miterCount As Integer
        Get
            ' Counts mitered sides; a nonzero miter of either sign counts.
            If Math.Abs(Me.MiterL) > 0 And Math.Abs(Me.MiterR) > 0 Then
                Return 2
            ElseIf Math.Abs(Me.MiterL) > 0 Or Math.Abs(Me.MiterR) > 0 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property
    Public Overrides ReadOnly Property k_Count As Integer
        Get

            ' Counts sides with a positive taper; zero or negative tapers don't count.
            If TaperHL > 0 And TaperHR > 0 Then
                Return 2
            ElseIf TaperHL > 0 Or TaperHR > 0 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property holeMin As Single
        Get
            ' A result of 0 means no candidate was offered, or the first candidate was 0.
            calcHolCount_Fab_Count()
            Return hol_Min
        End Get
    End Property
#End Region

#Region "Edgework"
    Public Overrides ReadOnly Property polishInch As Integer
        Get
            ' Inside this getter, polishInch names the getter's own return variable and is not a
            ' recursive call. Each edge-work choice sums its straight edges after RoundUpEven:
            ' Polish_T takes the top edge plus the cut, Polish_RV the full height, and Polish_LV
            ' the shorter right height.
            If Me.EdgeWork = mShowerUnit.edgeWork.Swiped Then Return 0
            If Me.EdgeWork = mShowerUnit.edgeWork.Polished Then
                polishInch = mGlobal.RoundUpEven(Me.PanelWidth) + mGlobal.RoundUpEven(Me.PanelHeight) + mGlobal.RoundUpEven(Me.topWidth) + mGlobal.RoundUpEven(Me.rightHeight)
            ElseIf Me.EdgeWork = mShowerUnit.edgeWork.Polish_T Then
                polishInch = mGlobal.RoundUpEven(Me.topWidth) + mGlobal.RoundUpEven(clippedLength)
            ElseIf Me.EdgeWork = mShowerUnit.edgeWork.Polish_RV Then
                polishInch = mGlobal.RoundUpEven(Me.PanelHeight)
            ElseIf Me.EdgeWork = mShowerUnit.edgeWork.Polish_LV Then
                polishInch = mGlobal.RoundUpEven(Me.rightHeight)
            ElseIf Me.EdgeWork = mShowerUnit.edgeWork.Polish_2V Then
                polishInch = mGlobal.RoundUpEven(Me.PanelHeight) + mGlobal.RoundUpEven(Me.rightHeight)
            End If
            ' The base loses mitered and hand-polished inches, then gains a quarter circle for the
            ' radius. With Radius 4 that is pi * 4 * 0.5 = 6.28, stored as 6 in the Integer. An
            ' edge-work value not listed keeps the base at 0, so the result can go below zero.
            If MiterL <> 0 And (Me.EdgeWork = mShowerUnit.edgeWork.Polished Or Me.EdgeWork = mShowerUnit.edgeWork.Polish_LV Or Me.EdgeWork = mShowerUnit.edgeWork.Polish_2V) Then polishInch -= mGlobal.RoundUpEven(Me.PanelHeight)
            If MiterR <> 0 And (Me.EdgeWork = mShowerUnit.edgeWork.Polished Or Me.EdgeWork = mShowerUnit.edgeWork.Polish_RV Or Me.EdgeWork = mShowerUnit.edgeWork.Polish_2V) Then polishInch -= mGlobal.RoundUpEven(rightHeight)
            ' Without a radius, HandPolish is the cut's rounded length, so the diagonal comes out
            ' of the machine total.
            polishInch -= HandPolish()
            polishInch += Math.PI * Radius * 0.5
            Return mGlobal.RoundUpEven(polishInch)
        End Get
    End Property
    Public Overrides ReadOnly Property outOfSquare As Integer
        Get
            Dim handCutInches As Integer
            ' Both paths return 0: handCutInches is never assigned, and HandCut is always 0.
            If Me.HandCut > 0 Then Return 0
            Return handCutInches
        End Get
    End Property
    Public Overrides ReadOnly Property HandPolish() As Integer
        Get
            ' A radius corner is hand-polished along a quarter circle and converted to Integer
            ' with rounding, so Radius 3 gives 4.71 and returns 5; without a radius, the cut's
            ' length is hand-polished instead.
            If Radius > 0 Then
                Return Math.PI * Radius * 0.5
            Else
                Return mGlobal.RoundUpEven(clippedLength)
            End If
        End Get
    End Property
    Public Overrides ReadOnly Property HandCut() As Integer
        Get
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property nonStd_Cutouts As Integer
        Get
            Dim std As Integer = 0
            ' Counts cutouts whose detail text isStandardCutoutDetail rejects; an empty array
            ' gives 0 because UBound is then -1.
            For i = 0 To UBound(Me.Cutouts)
                Dim Detail As String = Me.Cutouts(i).Detail
                Dim Std_Detail As Boolean = mShowerUnit.isStandardCutoutDetail(Detail, getCutoutDetails(Detail))
                If Std_Detail = False Then std += 1
            Next
            Return std
        End Get
    End Property
#End Region

#Region "Extra For a price"
    Public ReadOnly Property oversize As Integer
        Get
            ' Flags a billed area of 45 square feet or more, with the 3 square foot floor already
            ' applied.
            If Me.glassSqFoot >= 45 Then Return 1 Else Return 0
        End Get
    End Property
    Public ReadOnly Property oversizeNORREVO As Boolean
        Get
            ' Takes the wider of the bottom and top edges; the panel is oversize when one side
            ' exceeds 84 and the other 78, in either orientation, so 80 by 86 passes and 80 by 80
            ' does not.
            Dim A As Single = IIf(Me.PanelWidth > topWidth, Me.PanelWidth, topWidth())
            Dim B As Single = Me.PanelHeight
            If A > 78 And B > 84 Then
                Return True
            ElseIf A > 84 And B > 78 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property oversizeTruck As Boolean
        Get
            ' Oversize only when both the wider edge and PanelHeight exceed 75.
            Dim A As Single = IIf(Me.PanelWidth > topWidth, Me.PanelWidth, topWidth())
            Dim B As Single = Me.PanelHeight
            If A > (75) And B > (75) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public Overrides ReadOnly Property Radiused As Integer
        Get
            If Radius > 0 Then Return 1 Else Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property maxWidth As Single
        Get
            ' Returns the larger of the bottom and top widths; the final 0 is reached only when a
            ' comparison involves NaN, because both tests then fail.
            If Me.baseWidth >= Me.topWidth Then Return Me.baseWidth
            If Me.topWidth > Me.baseWidth Then Return Me.topWidth
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property maxHeight As Single
        Get
            ' Same pattern as maxWidth; vertHeight can be NaN through clippedTopOutage, and the
            ' property then returns 0.
            If Me.vertHeight >= Me.PanelHeight Then Return Me.vertHeight
            If Me.PanelHeight > Me.vertHeight Then Return Me.PanelHeight
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property shape As String
        Get
            ' Returns "0" only for a panel with no outages or tapers whose bottom and top widths
            ' and vertical heights match. With zero outages, topWidth is PanelWidth minus
            ' clippedWidth, so any cut that leaves the top shorter than baseWidth returns an empty
            ' string.
            If Not (PlumbL = 0 AndAlso PlumbR = 0) Then Return ""
            If Not (LevelBtm = 0 AndAlso LevelTop = 0) Then Return ""
            If Me.TaperHR > 0 Or Me.TaperHL > 0 Then Return ""
            If baseWidth() = topWidth And vertHeight() = PanelHeight Then Return "0"
            Return ""
        End Get
    End Property
#End Region


    Public Overrides ReadOnly Property gtEdgework As String
        Get
            ' PALL when any machine or hand polishing is counted, otherwise SEAM; a negative
            ' polishInch can outweigh HandPolish.
            If polishInch() + HandPolish() > 0 Then Return "PALL" Else Return "SEAM"
        End Get
    End Property
    Public Overrides ReadOnly Property gtProcess As String
        Get
            ' Builds space-separated codes with a trailing space; 2 holes and 1 notch with nothing
            ' else give "2H 1N CC ", because CC is always added. holeCount and notchCount each
            ' rerun the hardware tally.
            Dim gtProc As String = ""
            If Me.holeCount > 0 Then gtProc &= String.Format("{0}H ", Me.holeCount)
            If Me.notchCount > 0 Then gtProc &= String.Format("{0}N ", Me.notchCount)
            If Me.miterCount > 0 Then gtProc &= String.Format("{0}M ", Me.miterCount)
            If Me.k_Count > 0 Then gtProc &= String.Format("{0}K ", Me.k_Count)
            If Me.Radius > 0 Then gtProc &= "1R "
            If Me.ClippedCorner > 0 Then gtProc &= "CC "
            Return gtProc
        End Get
    End Property

#Region "dxf stuff"
    ''' <summary>
    ''' Also hides the letters for one glass color at the end of DxfPanelPoints.
    ''' </summary>
    Private Sub clearAxis()
        axisT = ""
        axisR = ""
        axisB = ""
        axisL = ""
    End Sub



    Private Overloads Sub DxfPanelPoints()
        ' Everything is rebuilt from the current inputs on each call, so repeated calls from
        ' DrawPanel and BuildDXF don't compound the transforms below.
        clearAxis()
        dxfC = {}
        dxfH = {}
        dxfO = {}


        ' Uncut outline with the bottom-left corner at the origin and Y running up the left edge;
        ' point 3 is the top-right corner extended by the scaled outages, and point 4 works out to
        ' (PanelWidth, -LevelBtm).
        dxfF(1) = New PointF(0, 0)
        dxfF(2) = New PointF(dxfF(1).X - PlumbL, dxfF(1).Y + PanelHeight)
        dxfF(3) = New PointF(dxfF(2).X + (PanelWidth + PlumbL) + actualPlumbR, dxfF(2).Y - actualLevelTop)
        dxfF(4) = New PointF(dxfF(3).X - actualPlumbR, dxfF(3).Y - PanelHeight - LevelBtm + actualLevelTop)

        ' Cut outline: 3 and 5 are the ends of the diagonal, and 4 is the corner it removes.
        ' PanelWidth 30, PanelHeight 72, clippedWidth 10, clippedHeight 12 and no outages give
        ' (0,0), (0,72), (20,72), (30,72), (30,60) and (30,0).
        dxfP(1) = New PointF(0, 0)
        dxfP(2) = New PointF(dxfP(1).X - PlumbL, dxfP(1).Y + PanelHeight)
        dxfP(3) = New PointF(dxfP(2).X + topWidth, dxfP(2).Y - LevelTop)
        dxfP(4) = New PointF(dxfP(3).X + clippedWidth, dxfP(2).Y - (actualLevelTop - LevelTop))
        dxfP(5) = New PointF(dxfP(4).X - (actualPlumbR - PlumbR), dxfP(4).Y - clippedHeight)
        dxfP(6) = New PointF(dxfP(5).X - PlumbR, dxfP(5).Y - rightHeight)


        ' Fabrication points are placed in these untransformed coordinates, so they must be added
        ' before the rotation and shifts below, which move all five arrays together.
        setHingeDXF()
        setClampDXF()
        setHolesDXF()
        axisL = "X"
        axisT = "Y"
        ' A quarter turn of pi/2 radians, applied to the outlines and fabrication points alike.
        Dim shift As Double = 1.5707963267948966
        dxfP = Array.ConvertAll(dxfP, Function(p) DxfFunctions.Rotate(p, shift))
        dxfF = Array.ConvertAll(dxfF, Function(p) DxfFunctions.Rotate(p, shift))
        DxfFunctions.rotateDxfFab(dxfH, shift)
        DxfFunctions.rotateDxfFab(dxfC, shift)
        DxfFunctions.rotateDxfFab(dxfO, shift)

        ' Each transform step resets shift to 0 afterwards, so a step whose condition fails moves
        ' everything by zero.
        shift = 0
        'move out of negitive
        If dxfP(2).X < dxfP(1).X Then shift = -dxfP(2).X
        dxfP = Array.ConvertAll(dxfP, Function(p) DxfFunctions.ShiftX(p, shift))
        dxfF = Array.ConvertAll(dxfF, Function(p) DxfFunctions.ShiftX(p, shift))
        DxfFunctions.shiftXDxfFab(dxfH, shift)
        DxfFunctions.shiftXDxfFab(dxfC, shift)
        DxfFunctions.shiftXDxfFab(dxfO, shift)
        shift = 0


        'rotate
        If PlumbL <> 0 Then
            ' A nonzero PlumbL leans the left edge; rotating by the angle between its two ends
            ' squares it, and the Y shift then puts dxfF(2) at Y = 0.
            shift = DxfFunctions.Angle(dxfF(2), dxfF(1)) ' it is setup backwards
            dxfP = Array.ConvertAll(dxfP, Function(p) DxfFunctions.Rotate(p, shift))
            dxfF = Array.ConvertAll(dxfF, Function(p) DxfFunctions.Rotate(p, shift))
            DxfFunctions.rotateDxfFab(dxfO, shift)
            DxfFunctions.rotateDxfFab(dxfC, shift)
            DxfFunctions.rotateDxfFab(dxfH, shift)
            shift = 0
            'Move to 0 on y
            If Not dxfF(2).Y = 0 Then shift = -dxfF(2).Y
            dxfP = Array.ConvertAll(dxfP, Function(p) DxfFunctions.ShiftY(p, shift))
            dxfF = Array.ConvertAll(dxfF, Function(p) DxfFunctions.ShiftY(p, shift))
            DxfFunctions.shiftYDxfFab(dxfO, shift)
            DxfFunctions.shiftYDxfFab(dxfC, shift)
            DxfFunctions.shiftYDxfFab(dxfH, shift)
            shift = 0
        End If

        'move out of negitive
        If dxfF(3).X < dxfF(2).X Then shift = -dxfF(3).X
        dxfP = Array.ConvertAll(dxfP, Function(p) DxfFunctions.ShiftX(p, shift))
        dxfF = Array.ConvertAll(dxfF, Function(p) DxfFunctions.ShiftX(p, shift))
        DxfFunctions.shiftXDxfFab(dxfO, shift)
        DxfFunctions.shiftXDxfFab(dxfC, shift)
        DxfFunctions.shiftXDxfFab(dxfH, shift)
        shift = 0

        ' InStr returns a position above 0 when GlassColor contains the text, and no axis letters
        ' are drawn for that glass.
        If InStr(GlassColor, "Shower Guard") > 0 Then clearAxis()
    End Sub
    Private Sub setHingeDXF()
        Dim pnt As PointF
        ' Only left-edge hinges are placed; the first point given is the corner the offset is
        ' measured from.
        For i = 0 To UBound(mHinges)
            If mHinges(i).mHingeLocation = mShowerUnit.PanelEdges.LeftEdge And _
            mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                pnt = DxfFunctions.AlongE(dxfP(1), dxfP(2), mHinges(i).mHingeOffset)
                addDXFHinge(pnt, DxfFab.side.right, mHinges(i).mFabDetail)
            ElseIf mHinges(i).mHingeLocation = mShowerUnit.PanelEdges.LeftEdge And _
             mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                pnt = DxfFunctions.AlongE(dxfP(2), dxfP(1), mHinges(i).mHingeOffset)
                addDXFHinge(pnt, DxfFab.side.right, mHinges(i).mFabDetail)
            End If
        Next
    End Sub
    Private Sub setClampDXF()
        Dim pnt As PointF
        ' Each edge maps to a pair of dxfP corners, with the corner named by mOffsetFrom first;
        ' the cut edge runs between 3 and 5, and the right edge uses 5 as its Clipped end.
        ' Location and offset pairs not listed add no clamp.
        For i = 0 To UBound(mClamps)
            If mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge And _
            mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.RightEdge Then
                pnt = DxfFunctions.AlongE(dxfP(6), dxfP(1), mClamps(i).mHardwareOffset)
                addDXFClamp(pnt, DxfFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge And _
             mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.LeftEdge Then
                pnt = DxfFunctions.AlongE(dxfP(1), dxfP(6), mClamps(i).mHardwareOffset)
                addDXFClamp(pnt, DxfFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge And _
       mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                pnt = DxfFunctions.AlongE(dxfP(6), dxfP(5), mClamps(i).mHardwareOffset)
                addDXFClamp(pnt, DxfFab.side.right, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge And _
               mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.Clipped Then
                pnt = DxfFunctions.AlongE(dxfP(5), dxfP(6), mClamps(i).mHardwareOffset)
                addDXFClamp(pnt, DxfFab.side.right, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge And _
             mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.Clipped Then
                pnt = DxfFunctions.AlongE(dxfP(3), dxfP(2), mClamps(i).mHardwareOffset)
                addDXFClamp(pnt, DxfFab.side.top, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge And _
            mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.LeftEdge Then
                pnt = DxfFunctions.AlongE(dxfP(2), dxfP(3), mClamps(i).mHardwareOffset)
                addDXFClamp(pnt, DxfFab.side.top, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge And _
             mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                pnt = DxfFunctions.AlongE(dxfP(2), dxfP(1), mClamps(i).mHardwareOffset)
                addDXFClamp(pnt, DxfFab.side.left, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge And _
                mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                pnt = DxfFunctions.AlongE(dxfP(1), dxfP(2), mClamps(i).mHardwareOffset)
                addDXFClamp(pnt, DxfFab.side.left, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.Clipped And _
                 mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.RightEdge Then
                pnt = DxfFunctions.AlongE(dxfP(5), dxfP(3), mClamps(i).mHardwareOffset)
                addDXFClamp(pnt, DxfFab.side.clipped, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.Clipped And _
               mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                pnt = DxfFunctions.AlongE(dxfP(3), dxfP(5), mClamps(i).mHardwareOffset)
                addDXFClamp(pnt, DxfFab.side.clipped, mClamps(i).mFabDetail)
            End If
        Next
    End Sub
    Private Sub setHolesDXF()
        Dim pnt As PointF
        ' A five-field detail in the same comma-and-space layout that getCutoutDetails returns:
        ' field 0 is the edge distance, field 1 the hole size, and the rest are 0. The array is
        ' reused, with field 0 rewritten before each add.
        Dim hol() As String = {Nothing, mHandles.mHoleSize, 0, 0, 0}
        If mHandles.mHandleFromEdge > 0 And mHandles.mHandleFromBtm > 0 Then
            ' Handle holes are stepped along the dxfP(1) to dxfP(6) edge by their distance from
            ' the bottom.
            pnt = DxfFunctions.AlongE(dxfP(1), dxfP(6), mHandles.mHandleFromBtm)
            hol(0) = mHandles.mHandleFromEdge
            addDXFOther(pnt, DxfFab.side.left, Join(hol, ", "))
        End If
        If mHandles.mHandleSpan > 0 Then
            pnt = DxfFunctions.AlongE(dxfP(1), dxfP(6), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            hol(0) = mHandles.mHandleFromEdge
            addDXFOther(pnt, DxfFab.side.left, Join(hol, ", "))
        End If

        If mHandles.mTbarSpan > 0 Then
            Dim from As Single = mHandles.mHandleFromBtm
            ' The T-bar hole sits at the end of the span unless the combo is inverted, in which
            ' case it stays at the first hole's height: from-bottom 36 and span 8 give 44, or 36
            ' when inverted. Its edge distance is the from-edge distance plus the T-bar span.
            If Not mHandles.mHandleSpan = 0 Then If Not mHandles.minvertedCombo Then from += mHandles.mHandleSpan
            pnt = DxfFunctions.AlongE(dxfP(1), dxfP(6), from)
            hol(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
            addDXFOther(pnt, DxfFab.side.left, Join(hol, ", "))
        End If
    End Sub
    Private Sub addDXFClamp(ByVal location As PointF, ByVal direction As DxfFab.side, ByVal detail As String)
        ' Appends by growing the array one slot; on an empty array UBound is -1, so the first
        ' entry lands at index 0.
        Dim idx As Integer = UBound(dxfC) + 1
        ReDim Preserve dxfC(idx)
        dxfC(idx) = New DxfFab(location, direction, detail)
    End Sub
    Private Sub addDXFHinge(ByVal location As PointF, ByVal direction As DxfFab.side, ByVal detail As String)
        Dim idx As Integer = UBound(dxfH) + 1
        ReDim Preserve dxfH(idx)
        dxfH(idx) = New DxfFab(location, direction, detail)
    End Sub
    Private Sub addDXFOther(ByVal location As PointF, ByVal direction As DxfFab.side, ByVal detail As String)
        Dim idx As Integer = UBound(dxfO) + 1
        ReDim Preserve dxfO(idx)
        dxfO(idx) = New DxfFab(location, direction, detail)
    End Sub
    Public Sub BuildDXF(ByRef File As String, ByVal show As Boolean)
        ' Points are rebuilt here, but the scaled outages come from the last DrawPanel call.
        Dim thickness As Single = Decm(Me.GlassThick)
        DxfPanelPoints()
        Call StartDXF(File)
        ' The outline is the uncut dxfF shape; the cut is added as its own entity between the
        ' diagonal's ends, together with the glass thickness.
        Call AddDXF_Entity(DXF_Panel(dxfF))
        Call AddDXF_Entity(DXF_ClippedCorner_Right(dxfP(5), dxfP(3), thickness))

        For i = 0 To UBound(dxfC)
            ' Clamps on the cut edge are drawn at clippedAngle and all others at 0; each detail
            ' travels as text and is converted back to the cutoutDetails enum for the lookup.
            If Not dxfC(i).fabDirection = DxfFab.side.clipped Then
                Call AddDXF_Entity(DXF_Clamp(dxfC(i).fabDirection, dxfC(i).fabLocation,
                                         getCutoutDetails(CType(dxfC(i).fabDetail, mShowerUnit.cutoutDetails)), dxfC(i).OriginalSide, 0))
            Else
                Call AddDXF_Entity(DXF_Clamp(dxfC(i).fabDirection, dxfC(i).fabLocation,
                                         getCutoutDetails(CType(dxfC(i).fabDetail, mShowerUnit.cutoutDetails)), dxfC(i).OriginalSide, clippedAngle))

            End If
        Next

        For i = 0 To UBound(dxfH)
            Call AddDXF_Entity(DXF_Hinge(dxfH(i).fabDirection, dxfH(i).fabLocation,
                                     getCutoutDetails(CType(dxfH(i).fabDetail, mShowerUnit.cutoutDetails))))
        Next

        ' Handle holes already carry their five-field text, so it is passed straight through
        ' without a lookup.
        For i = 0 To UBound(dxfO)
            Call AddDXF_Entity(DXF_Clamp(dxfO(i).fabDirection, dxfO(i).fabLocation,
                                     dxfO(i).fabDetail, dxfO(i).OriginalSide, 0))
        Next
        Call CompleteDXf(show)

    End Sub
#End Region
End Class
