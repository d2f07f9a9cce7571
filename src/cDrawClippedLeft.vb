' Models a glass panel whose upper-left corner is cut off on a diagonal. It turns the panel's
' outage and clip measurements into three things: a screen sketch, pricing and process figures,
' and a DXF cut file. DrawPanel first scales the left and top outages into actualPlumbL and
' actualLevelTop, then rebuilds the DXF points, then draws. The drawing builds the frm outline
' first, derives det from it, and places hardware on det. The Calculations properties derive
' widths, heights, areas and hole, notch and polish counts from the same measurements, recounting
' hardware on every read. The DXF region places outline points and hardware in a frame with the
' right edge at the origin, rotates and shifts them together, and BuildDXF writes them out.
Option Strict Off
Option Explicit On
Public Class cDrawClippedLeft
    Inherits QE_Creator.cDrawRightPnl


    ' Clipped Left panel.

    ' Coordinate points $X$ and $Y$ refer to the distance Along that edge and perpendicular to it.
    ' Example: when given a point on the left Then going right, use $X$ (Left_X,  Left_Y).
    ' Given a point on the Right going Left (usually from the clipped edge), use $Y$ (Right_Y,  Right_X).
    ' Given a point on the top going Left use $X$ (Top_X,  Top_Y)

    ' Points for the walls ( Form 2).
    Public clippedHeight As Single
    ''' <summary>
    ''' clippedWidth and clippedHeight are the horizontal and vertical legs of the cut-off corner;
    ''' they feed topWidth, LeftHeight, clippedAngle, the clipped area and the length of the
    ''' diagonal.
    ''' </summary>
    Public clippedWidth As Single
    Public squareHeight As Single
    Public squareWidth As Single

    ''' <summary>
    ''' Top outage scaled to the full panel width by clippedTopOutage. Only DrawPanel sets it, and
    ''' LeftHeight, optHeight and DxfPanelPoints read it, so DrawPanel must run for the current
    ''' measurements before BuildDXF or those heights use the previous value.
    ''' </summary>
    Public actualLevelTop As Single = 0
    ''' <summary>
    ''' Left plumb outage scaled to the full panel height by clippedWallOutage, under the same
    ''' DrawPanel-first rule as actualLevelTop; DxfPanelPoints and fullLeftHeight read it.
    ''' </summary>
    Public actualPlumbL As Single = 0


    ''' <summary>
    ''' Draws the whole sketch onto grf in fixed pixel coordinates, recomputing the scaled outages
    ''' and the DXF points first so the dimension labels, axis letters and later DXF output agree
    ''' with what is drawn.
    ''' </summary>
    Public Sub DrawPanel(ByRef grf As Graphics)


        ' The outages are worked out before DxfPanelPoints because the DXF points read
        ' actualLevelTop and actualPlumbL. An outage of zero gives zero.
        If Not LevelTop = 0 Then actualLevelTop = clippedTopOutage() Else actualLevelTop = 0
        If Not PlumbL = 0 Then actualPlumbL = clippedWallOutage() Else actualPlumbL = 0


        ' Also clears and resets axisT/R/B/L, which drawDimensions prints when inhouse is set, so
        ' this call has to precede drawDimensions.
        DxfPanelPoints()


        GlassInfo(grf, Me)
        DoTopDown(grf, Me)
        ' drawBasicPanel must run before the calls after it: it fills frm, drawDetailPanel derives
        ' det from frm, and hinges, clamps, handle and the bug mark all read det.
        drawBasicPanel(grf)
        drawDetailPanel(grf)
        drawDimensions(grf)
        drawOutages(grf)
        drawPanelHinges(grf)
        drawClamps(grf)
        drawHandle(grf)



        ' The bug mark goes at det(3), the drawn bottom-left corner, by default, or at det(2),
        ' bottom-right, for the opposite option; any other option draws no mark.
        If BugOption = BugOptions.default Then
            BugMark(grf, det(3), False)
        ElseIf BugOption = BugOptions.oposite Then
            BugMark(grf, det(2), True)
        End If

        ' The help overlay is sized with fullTopWidth and optHeight, the full unclipped width and
        ' right-side height, not the clipped edge lengths.
        DrawOptHelp(grf, fullTopWidth(), optHeight(), True, True)

    End Sub

    ''' <summary>
    ''' Fixed screen outline in pixels, indexed like det: 1 top right, 2 bottom right, 3 bottom
    ''' left, 4 lower end of the cut on the left side, 5 left end of the cut on the top, and 0 equal
    ''' to 5 so the polygon closes. The cut is always drawn as a 100 by 100 pixel diagonal whatever
    ''' the real dimensions.
    ''' </summary>
    Private frm(5) As Point
    ''' <summary>
    ''' Detail outline: frm nudged 10 pixels wherever an outage is set, so the solid line shows
    ''' which way each edge leans against the dash-dot frame.
    ''' </summary>
    Private det(5) As Point
    ''' <summary>
    ''' Endpoints of the six dimension lines, taken in pairs 1-2 through 11-12; index 0 is not used.
    ''' </summary>
    Private len(12) As Point


    ''' <summary>
    ''' Draws the nominal outline as a thin dash-dot polygon through the fixed frm points; it does
    ''' not read any measurement.
    ''' </summary>
    Public Sub drawBasicPanel(ByRef grf As Graphics)
        Dim p As Pen = New Pen(Color.Black, 1)
        p.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot


        frm(0) = New Point(200, 100)
        frm(1) = New Point(300, 100)
        frm(2) = New Point(300, 550)
        frm(3) = New Point(100, 550)
        frm(4) = New Point(100, 200)
        frm(5) = New Point(200, 100)


        grf.DrawPolygon(p, frm)
        p.Dispose()
    End Sub

    ''' <summary>
    ''' Horizontal nudge for frm points: point 1 follows the sign of PlumbR and point 4 the opposite
    ''' sign of PlumbL, 10 pixels either way. For any other point, or a zero outage, the function
    ''' falls through and returns Integer's default 0.
    ''' </summary>
    Private Function xShift(ByVal pt As Integer) As Integer
        Dim shift As Integer = 10
        If pt = 1 Then
            If PlumbR > 0 Then Return shift
            If PlumbR < 0 Then Return -shift


        ElseIf pt = 4 Then
            If PlumbL > 0 Then Return -shift
            If PlumbL < 0 Then Return shift
        End If

    End Function
    ''' <summary>
    ''' Vertical nudge: point 5 follows the sign of LevelTop and point 3 the sign of LevelBtm, 10
    ''' pixels either way; other points and zero outages return the default 0.
    ''' </summary>
    Private Function yShift(ByVal pt As Integer) As Integer
        Dim shift As Integer = 10
        If pt = 5 Then
            If LevelTop > 0 Then Return shift
            If LevelTop < 0 Then Return -shift
        ElseIf pt = 3 Then
            If LevelBtm > 0 Then Return shift
            If LevelBtm < 0 Then Return -shift

        End If

    End Function

    ''' <summary>
    ''' Builds det from frm plus the outage nudges and draws it as a 2-pixel solid outline, rounding
    ''' the top-right corner when Radius is set.
    ''' </summary>
    Public Sub drawDetailPanel(ByRef grf As Graphics)
        Dim p As Pen = New Pen(Color.Black, 2)


        p.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid

        ' Only the x nudge applies here, since yShift(1) is 0; with PlumbR = 0.5, det(1) = (310,
        ' 100), and with PlumbR = -0.5 it is (290, 100).
        det(1) = New Point(frm(1).X + xShift(1), frm(1).Y + yShift(1))

        ' det(0) is built from det(1), so the polygon's closing edge runs from det(5) to det(1)
        ' and forms the top edge.
        det(0) = New Point(det(1))
        det(2) = New Point(frm(2).X + xShift(2), frm(2).Y + yShift(2))
        det(3) = New Point(frm(3).X + xShift(3), frm(3).Y + yShift(3))
        det(4) = New Point(frm(4).X + xShift(4), frm(4).Y + yShift(4))
        det(5) = New Point(frm(5).X + xShift(5), frm(5).Y + yShift(5))

        ' With no radius the det polygon is drawn as is; otherwise the top-right corner is
        ' replaced by a quarter arc and the remaining edges are drawn one by one, which ignores
        ' any PlumbR nudge on det(1).
        If Radius = 0 Then
            grf.DrawPolygon(p, det)
        Else
            ' The radius is drawn at 10 pixels per unit: Radius = 2 gives r = 20, so the top line
            ' ends at x = 290 and the right line starts at y = 110.
            Dim r As Single = Radius * 10
            Dim x As Single = 300 - (r / 2)

            grf.DrawLine(p, New Point(300, 100 + (r / 2)), det(2))

            grf.DrawLine(p, det(2), det(3))
            grf.DrawLine(p, det(3), det(4))
            grf.DrawLine(p, det(4), det(5))
            grf.DrawLine(p, det(5), New Point(x, 100))

            ' The arc's bounding square is r wide with its top-right corner at (300, 100);
            ' starting at 270 degrees and sweeping 90 runs from the top-centre (300 - r/2, 100) to
            ' the right-centre (300, 100 + r/2), meeting both straight lines.
            grf.DrawArc(p, 300 - r, 100, r, r, 270, 90)
            DrawTextRight(grf, New Point(300 - (r / 8), 100 + (r / 8)), "R" & Radius, True, Nothing)

        End If
        p.Dispose()

    End Sub


    ''' <summary>
    ''' Length of the top edge between the cut and the right corner: PanelWidth less clippedWidth,
    ''' lengthened by both plumb outages. Example: PanelWidth 30, clippedWidth 10, no plumbs gives
    ''' 20.
    ''' </summary>
    Public Function topWidth() As Single
        Dim tw As Single

        tw = PlumbR + (PanelWidth - clippedWidth) + PlumbL

        Return tw
    End Function

    ''' <summary>
    ''' Full top width as if the corner were not cut, using the left outage scaled to full height
    ''' rather than PlumbL itself.
    ''' </summary>
    Public Function fullTopWidth() As Single
        Dim tw As Single

        tw = PlumbR + PanelWidth + clippedWallOutage()

        Return tw
    End Function


    ''' <summary>
    ''' Length of the left side below the cut. Example: PanelHeight 72, LevelBtm 0.25, clippedHeight
    ''' 12, actualLevelTop 0 gives 60.25.
    ''' </summary>
    Public Function LeftHeight() As Single
        Return -actualLevelTop + PanelHeight + LevelBtm - clippedHeight

    End Function

    Public Function fullLeftHeight() As Single
        ' This is the full height of the entire unit, on the full left side of the unit.
        Return -actualPlumbL + PanelHeight + LevelBtm
    End Function


    ''' <summary>
    ''' Right-side height less the scaled top outage, i.e. LeftHeight plus clippedHeight; used only
    ''' to size the help overlay in DrawPanel.
    ''' </summary>
    Public Function optHeight() As Single

        Return -actualLevelTop + PanelHeight + LevelBtm
    End Function

    ''' <summary>
    ''' PanelWidth less the left plumb rounded by Round16, with the sign flipped: PlumbL = -0.5
    ''' gives PanelWidth + 0.5 and PlumbL = 0.5 gives PanelWidth - 0.5. IIf evaluates both branches
    ''' whichever is chosen.
    ''' </summary>
    Private Function baseWidth() As Single
        Return PanelWidth + IIf(PlumbL < 0, mGlobal.Round16(System.Math.Abs(PlumbL)), -mGlobal.Round16(CStr(System.Math.Abs(PlumbL))))
    End Function

    ''' <summary>
    ''' Adds LevelBtm, rounded by Round16 with its sign kept, to LeftHeight, which already contains
    ''' LevelBtm once.
    ''' </summary>
    Private Function vertHeight() As Single
        Return LeftHeight() + IIf(LevelBtm < 0, -mGlobal.Round16(System.Math.Abs(LevelBtm)), mGlobal.Round16(System.Math.Abs(LevelBtm)))
    End Function


    ''' <summary>
    ''' Scales PlumbL, measured over the left side below the cut, up to the full panel height by
    ''' similar triangles. Example: PanelHeight 72, clippedHeight 12, LevelBtm 0, PlumbL 0.5 gives
    ''' ht 60 and 72 × 0.5 / 60 = 0.6 before Round16.
    ''' </summary>
    Private Function clippedWallOutage() As Single
        ' there is no level bottom outage on a corner clipped panel.  use the LeftHeight.
        Dim ht As Single = LevelBtm + PanelHeight - clippedHeight
        Dim ratio As Single = PlumbL / ht
        Dim outage As Single = Round16(PanelHeight * ratio)

        Return outage
    End Function

    ''' <summary>
    ''' Same scaling for the top: LevelTop, measured over the top edge beside the cut, is stretched
    ''' to the full PanelWidth. Example: PanelWidth 30, clippedWidth 10, PlumbR 0, LevelTop 0.25
    ''' gives w 20 and 30 × 0.25 / 20 = 0.375 before Round16.
    ''' </summary>
    Private Function clippedTopOutage() As Single
        ' there is no level top outage on a corner clipped panel.  use the TopWidth.
        Dim w As Single = PlumbR + PanelWidth - clippedWidth
        Dim ratio As Single = LevelTop / w
        Dim outage As Single = Round16(PanelWidth * ratio)

        Return outage
    End Function

    ''' <summary>
    ''' Places six dimension lines at fixed pixel positions and labels them with real measurements:
    ''' the clip width, topWidth, right height, bottom width, LeftHeight and clip height.
    ''' </summary>
    Public Sub drawDimensions(ByRef grf As Graphics)

        len(1) = New Point(100 + xShift(1), 60)         ' Clipped  Width Dimension
        len(2) = New Point(200 + xShift(2), 60)         ' Clipped  Width Dimension

        len(3) = New Point(200, 60)                     ' Top Width
        len(4) = New Point(300, 60)


        len(5) = New Point(380, 100)
        len(6) = New Point(380, 550)


        len(7) = New Point(300, 600)
        len(8) = New Point(100, 600)


        len(9) = New Point(20, 200)
        len(10) = New Point(20, 550)

        len(11) = New Point(20, 100)
        len(12) = New Point(20, 200)

        addLineWithArrowsAndLabel(grf, len(1), len(2), clippedWidth, frm(1), 0)
        addLineWithArrowsAndLabel(grf, len(3), len(4), topWidth(), frm(1), 0)

        addLineWithArrowsAndLabel(grf, len(5), len(6), PanelHeight, frm(1), 0)
        addLineWithArrowsAndLabel(grf, len(7), len(8), PanelWidth, frm(1), 0)

        addLineWithArrowsAndLabel(grf, len(9), len(10), LeftHeight, frm(1), 0)
        addLineWithArrowsAndLabel(grf, len(11), len(12), clippedHeight, frm(1), 0)

        ' The axis letters come from DxfPanelPoints (X on the right, Y on the bottom, top and left
        ' empty), so they show which sketch edges map to the DXF axes.
        If inhouse Then
            Dim fnt As Font = New Font("Arial", 12, FontStyle.Bold)
            DrawTextCentered(grf, 200, 65, axisT, False, fnt, red)
            DrawTextCentered(grf, 370, 325, axisR, False, fnt, red)
            DrawTextCentered(grf, 200, 580, axisB, False, fnt, red)
            DrawTextCentered(grf, 30, 325, axisL, False, fnt, red)
            fnt.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Labels each nonzero outage at its frm corner: PlumbR at the top right, PlumbL at the lower
    ''' end of the cut, LevelTop at the top end of the cut, LevelBtm at the bottom left.
    ''' </summary>
    Sub drawOutages(ByRef grf As Graphics)
        Dim pt As Point
        If Not PlumbR = 0 Then
            pt = New Point(frm(1))
            addOutageLabelRight(grf, pt, Frac(PlumbR), True)
        End If
        If Not PlumbL = 0 Then
            pt = New Point(frm(4))
            addOutageLabelLeft(grf, pt, Frac(PlumbL), True)
        End If
        If Not LevelTop = 0 Then
            pt = New Point(frm(5))
            ' The top level outage gets a "-T" suffix and False as the last argument, unlike the
            ' other three labels.
            addOutageLabelLeft(grf, pt, Frac(LevelTop) & "-T", False)
        End If
        If Not LevelBtm = 0 Then
            pt = New Point(frm(3))
            addOutageLabelLeft(grf, pt, Frac(LevelBtm), True)
        End If

    End Sub



    ''' <summary>
    ''' Draws the hinges along the right edge between det(1) and det(2), also passing the midpoint
    ''' of the drawn left side.
    ''' </summary>
    Private Sub drawPanelHinges(ByRef grf As Graphics)
        Dim mid As Point
        mid = midPt(det(3), det(4))
        drawHinges(grf, Me, det(1), mid, det(2), False)
    End Sub
    ''' <summary>
    ''' Draws each clamp on the sketch. Three separate If chains test vertical edges, then bottom
    ''' and top, then the cut; since each branch needs a distinct hardware location, a clamp is
    ''' drawn at most once.
    ''' </summary>
    Private Sub drawClamps(ByRef grf As Graphics)
        ' this draws the clamps
        Dim offset As Single
        Dim detail As String

        ' With an empty mClamps, UBound is -1 and the loop body never runs.
        For i = 0 To UBound(mClamps)
            offset = mClamps(i).mHardwareOffset
            detail = mClamps(i).mFabDetail


            ' Left-edge clamps are laid along det(3) to det(4) with LeftHeight as the edge length;
            ' the sixth argument tells whether the offset is taken from the clipped end or the
            ' bottom.
            If mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And
                mClamps(i).mOffsetFrom = PanelEdges.Clipped Then
                drawClampVertNew(grf, LeftHeight(), offset, det(3), det(4), True, True, detail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And
                mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                drawClampVertNew(grf, LeftHeight(), offset, det(3), det(4), True, False, detail)


            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And
               mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                ' Right-edge clamps use the full PanelHeight, laid from det(2) up to det(1).
                drawClampVertNew(grf, PanelHeight, offset, det(2), det(1), False, True, detail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And
            mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                drawClampVertNew(grf, PanelHeight, offset, det(2), det(1), False, False, detail)


            End If




            ' Bottom and top.
            If mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And
                mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                ' Bottom clamps use PanelWidth from det(3) to det(2); top clamps below use
                ' topWidth from det(5) to det(1), the shortened top beside the cut.
                drawClampHorzNew(grf, PanelWidth, offset, det(3), det(2), False, True, detail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And
               mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                drawClampHorzNew(grf, PanelWidth, offset, det(3), det(2), False, False, detail)


            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And
                mClamps(i).mOffsetFrom = PanelEdges.Clipped Then
                drawClampHorzNew(grf, topWidth, offset, det(5), det(1), True, True, detail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And
                mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                drawClampHorzNew(grf, topWidth, offset, det(5), det(1), True, False, detail)


            End If



            If mClamps(i).mHardwareLocation = PanelEdges.Clipped Then
                Dim clippedLength As Single
                ' Length of the diagonal from its two legs: clippedHeight 12 and clippedWidth 10
                ' give about 15.62.
                clippedLength = Math.Sqrt(clippedHeight ^ 2 + clippedWidth ^ 2)


                If mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                    drawClampClippedNew_Left(grf, clippedLength, offset, det(5), det(4), True, True, detail)
                ElseIf mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                    drawClampClippedNew_Left(grf, clippedLength, offset, det(4), det(5), True, False, detail)

                End If

            End If


        Next

    End Sub


    ''' <summary>
    ''' Draws the euro holes against the right edge, from det(2) toward det(1).
    ''' </summary>
    Public Sub drawEuro(ByRef grf As Graphics)
        drawEuroHoles(grf, Me, det(2), det(1))



    End Sub

    ''' <summary>
    ''' Handle holes are positioned from the midpoint of the drawn right edge, with frm(2), the
    ''' bottom-right frame corner, as the second reference.
    ''' </summary>
    Private Sub drawHandle(ByRef grf As Graphics)
        Dim a As Point = midPt(det(1), det(2))

        drawHandleHoles(grf, Me, a, frm(2), True)


    End Sub


#Region "Calculations"

    ''' <summary>
    ''' glassSqFt is written by glassSqFoot; the counts and hol_Min are rebuilt from scratch by
    ''' calcHolCount_Fab_Count whenever a counting property reads them.
    ''' </summary>
    Private glassSqFt As Single
    Private hol_Count As Integer
    Private fab_Count As Integer
    Private hng_Count As Integer
    Private hol_Min As Single

    Public ReadOnly Property panelName() As String
        Get
            Return "Left Clipped"
        End Get
    End Property

    ''' <summary>
    ''' Billing area times the weight per square foot for GlassThick, rounded to two decimals; it
    ''' inherits the 3 square foot minimum from glassSqFoot.
    ''' </summary>
    Public ReadOnly Property glassWeight() As Single
        Get
            Dim v As Single

            v = (glassSqFoot * SqFtWeight(GlassThick))
            Return System.Math.Round(v, 2)

        End Get
    End Property


    ''' <summary>
    ''' Length of the diagonal measured between dxfP(5) and dxfP(3) as the last DxfPanelPoints left
    ''' them. Until DrawPanel or BuildDXF has run, both points are still zero and this returns 0.
    ''' </summary>
    Public ReadOnly Property clippedLength() As Single
        Get
            Dim dx As Double
            Dim dy As Double
            Dim v As Single
            dx = dxfP(5).X - dxfP(3).X
            dy = dxfP(5).Y - dxfP(3).Y
            v = Math.Sqrt(dx ^ 2 + dy ^ 2)
            v = Round16(System.Math.Round(v, 2))
            Return v
        End Get
    End Property


    ''' <summary>
    ''' Triangle area of the cut in square inches, passed through RoundUpEven before conversion to
    ''' square feet; legs 12 and 10 give 60 square inches before rounding.
    ''' </summary>
    Public ReadOnly Property clippedSqFt() As Single
        Get
            Dim v As Single
            v = RoundUpEven((clippedHeight * clippedWidth) / 2) / 144
            Return v
        End Get
    End Property

    Public ReadOnly Property glassSqFoot() As Single
        Get
            ' Overshoot of 10mm all along edge, and PlumbL under (assume high outage).
            glassSqFt = (RoundUpEven(topWidth() + clippedWidth + PlumbL) * RoundUpEven(PanelHeight)) / 144
            ' A product under 432 square inches is billed at the 3 square foot floor.
            If glassSqFt < 3 Then glassSqFt = 3

            Return System.Math.Round(glassSqFt, 2)
        End Get
    End Property


    ''' <summary>
    ''' Same triangle area without RoundUpEven, rounded to two decimals: legs 12 and 10 give 60 /
    ''' 144 = 0.42.
    ''' </summary>
    Public ReadOnly Property clippedSqFoot() As Single
        Get
            Dim v As Single
            v = (clippedHeight * (clippedWidth / 2)) / 144
            Return System.Math.Round(v, 2)
        End Get
    End Property


    ''' <summary>
    ''' Inside its own Get, miterInch is the implicit return variable, starting at 0 on each read; a
    ''' mitred left edge adds LeftHeight and a mitred right edge adds PanelHeight, each through
    ''' RoundUpEven.
    ''' </summary>
    Public ReadOnly Property miterInch() As Integer
        Get
            If Not MiterL = 0 Then miterInch += RoundUpEven(LeftHeight)
            If Not MiterR = 0 Then miterInch += RoundUpEven(PanelHeight)
            Return miterInch
        End Get
    End Property

    Public ReadOnly Property ClippedCorner As Integer
        Get
            Return 1
        End Get
    End Property

    ''' <summary>
    ''' Angle of the cut above horizontal in degrees, from Atan2 of its legs; equal legs give 45.
    ''' BuildDXF passes it for clamps placed on the cut.
    ''' </summary>
    Public ReadOnly Property clippedAngle As Single
        Get
            Dim v, a As Single
            v = System.Math.Atan2(clippedHeight, clippedWidth)
            a = v * (180 / Math.PI)   ' convert radi to degree.
            Return a
        End Get
    End Property

    ''' <summary>
    ''' Recounts all hardware before answering, so the value reflects the current mHinges and
    ''' mClamps.
    ''' </summary>
    Public ReadOnly Property hingeCount() As Integer
        Get
            calcHolCount_Fab_Count()
            Return hng_Count
        End Get
    End Property

    Public ReadOnly Property holeMin() As Single
        Get
            calcHolCount_Fab_Count()
            Return hol_Min
        End Get
    End Property

    ''' <summary>
    ''' Depth left beyond the hole's edge: edge distance minus radius. Example: edge 3 and diameter
    ''' 0.5 give 2.75, which replaces hol_Min if smaller or if hol_Min is still 0.
    ''' </summary>
    Private Sub setsSmallest(ByVal edge As Single, ByVal diam As Single)
        Dim a As Single
        'Find the smallest hole, fab, or hinge. subtract the edige to edge measure
        'from the hole size to find hte shallowest hole.
        ' underflow does not apply to this method.


        a = edge - (diam / 2)
        ' hol_Min = 0 means not set yet; calcHolCount_Fab_Count resets it on every call. A hole whose
        ' depth works out to exactly 0 leaves it unset.
        If hol_Min = 0 Then hol_Min = a
        If a < hol_Min Then hol_Min = a


    End Sub
    ''' <summary>
    ''' getCutoutDetails must yield at least five ", "-separated fields: 0 is the edge distance, 1
    ''' the diameter and 4 a value that, when above zero, excludes the detail. With Option Strict
    ''' Off the string fields convert to numbers on comparison and on the call.
    ''' </summary>
    Private Sub setSmallestFromFabDetail(ByVal detail As cutoutDetails)
        ' Find the smallest cutoutDetails.
        Dim sp() As String
        sp = Split(getCutoutDetails(detail), ", ")
        If sp(4) > 0 Then Exit Sub      ' underflow not applicable here
        setsSmallest(sp(0), sp(1))

    End Sub


    Private Sub calcHolCount_Fab_Count()
        Dim s() As String
        ' The counts and hol_Min are rebuilt on every call; each counting property calls this
        ' again, so notchCount runs it twice.
        hol_Count = 0
        hol_Min = 0
        fab_Count = 0
        ' Hinge count starts from mHinges.Length; GTW_MM clamps below add to it, so those clamps
        ' count as hinges, not holes.
        hng_Count = mHinges.Length

        ' One handle hole needs both its distance from the bottom and from the edge; a span adds a
        ' second, and a T-bar adds a third.
        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then
            hol_Count = 1
            setsSmallest(mHandles.mHandleFromEdge, mHandles.mHoleSize)
        End If

        If mHandles.mHandleSpan > 0 Then hol_Count += 1

        If mHandles.mTbarSpan > 0 Then
            hol_Count += 1


            ' T-bar hole depth is measured from the far side: topWidth less the T-bar span and the
            ' handle's edge distance.
            setsSmallest(topWidth() - mHandles.mTbarSpan - mHandles.mHandleFromEdge, mHandles.mHoleSize)

        End If

        For i = 0 To UBound(mClamps)

            ' Thumb and vee cutouts count as fabrication notches. GTG_180_Oper counts as a hole or
            ' a notch depending on its fifth detail field, GTW_2O and GTW_2O_HD count two holes,
            ' and anything else counts one hole. Every clamp then has its detail checked for the
            ' shallowest hole.
            If (isThumbCutout(mClamps(i).mFabDetail) = True) _
                Or (isVeeCutout(mClamps(i).mFabDetail) = True) Then
                fab_Count = fab_Count + 1

            ElseIf mClamps(i).mFabDetail = cutoutDetails.GTG_180_Oper Then

                s = Split(getCutoutDetails(mClamps(i).mFabDetail), ", ")
                If s(4) = 0 Then hol_Count += 1
                If s(4) > 0 Then fab_Count += 1

            ElseIf mClamps(i).mFabDetail = cutoutDetails.GTW_2O Then     ' GTW_2O
                hol_Count += 2

            ElseIf mClamps(i).mFabDetail = cutoutDetails.GTW_2O_HD Then
                hol_Count += 2


            ElseIf mClamps(i).mFabDetail = cutoutDetails.GTW_MM Then
                hng_Count += 1
            Else
                hol_Count = hol_Count + 1
            End If
            ' add findng smallest with detail
            setSmallestFromFabDetail(mClamps(i).mFabDetail)


        Next

        ' A nonzero bottom distance counts four euro holes. Without it, each nonzero edge distance
        ' counts one.
        If mEuroHoles.mBtmDist > 0 Then
            hol_Count = hol_Count + 4

        End If

        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mLeftEdge > 0 Then
            hol_Count = hol_Count + 1

        End If

        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mRightEdge > 0 Then
            hol_Count = hol_Count + 1

        End If

        If mEuroHoles.mTopDist > 0 Then
            setsSmallest(mEuroHoles.mTopDist, mEuroHoles.mTopHole)

        End If


    End Sub

    ''' <summary>
    ''' Returns the fabrication-notch count from the latest recount, not the number of clamps.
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


    ''' <summary>
    ''' Reading hingeCount and clampCount runs the full recount twice.
    ''' </summary>
    Public ReadOnly Property notchCount() As Integer
        Get
            Return hingeCount + clampCount
        End Get
    End Property

    ''' <summary>
    ''' Counts how many of the two side miters are set, 0 to 2.
    ''' </summary>
    Public ReadOnly Property miterCount() As Integer
        Get
            If (Math.Abs(MiterL) > 0 And Math.Abs(MiterR) > 0) Then Return 2
            If (Math.Abs(MiterL) > 0 Or Math.Abs(MiterR) > 0) Then Return 1
            Return 0
        End Get
    End Property


    ''' <summary>
    ''' Counts how many of the two tapers are set, 0 to 2.
    ''' </summary>
    Public ReadOnly Property k_Count() As Integer
        Get
            If taperHL > 0 And taperHR > 0 Then Return 2
            If taperHL > 0 Or taperHR > 0 Then Return 1
            Return 0
        End Get
    End Property


    ''' <summary>
    ''' Sums the lengths of the polished edges chosen by EdgeWork, each through RoundUpEven. Swiped
    ''' returns 0 at once, and any unlisted value leaves v at 0 before the adjustments. Polish_T
    ''' depends on clippedLength and so on DxfPanelPoints having run.
    ''' </summary>
    Public ReadOnly Property polishInch() As Integer
        Get
            Dim v As Integer
            If EdgeWork = edgeWork.Swiped Then

                Return 0

            ElseIf EdgeWork = edgeWork.Polished Then
                v = RoundUpEven(PanelWidth) + RoundUpEven(PanelHeight) _
                    + RoundUpEven(topWidth()) + RoundUpEven(LeftHeight())

            ElseIf EdgeWork = edgeWork.Polish_T Then
                v = RoundUpEven(topWidth()) + RoundUpEven(clippedLength)

            ElseIf EdgeWork = edgeWork.Polish_RV Then
                v = RoundUpEven(PanelHeight)

            ElseIf EdgeWork = edgeWork.Polish_LV Then
                v = RoundUpEven(LeftHeight())


            ElseIf EdgeWork = edgeWork.Polish_2V Then
                v = RoundUpEven(PanelHeight) + RoundUpEven(LeftHeight())

            End If

            ' A mitred edge is not polished, so its length comes off again, but only for modes
            ' that included that edge.
            If MiterL <> 0 And (EdgeWork = edgeWork.Polished Or EdgeWork = edgeWork.Polish_LV Or EdgeWork = edgeWork.Polish_2V) Then v = v - RoundUpEven(LeftHeight)
            If MiterR <> 0 And (EdgeWork = edgeWork.Polished Or EdgeWork = edgeWork.Polish_RV Or EdgeWork = edgeWork.Polish_2V) Then v = v - RoundUpEven(PanelHeight)
            v = v - HandPolish

            ' Adds the quarter-circle length πR/2 of the rounded corner after the hand-polished
            ' length comes off. v is an Integer, so the sum is rounded on assignment before
            ' RoundUpEven.
            v = v + ((Math.PI * Radius) / 2)

            Return RoundUpEven(v)

        End Get
    End Property


    Public ReadOnly Property outOfSquare() As Integer
        Get
            Dim v As Integer


            ' They are on vertical only or two vertical.
            ' Suggestion #19


            If HandCut > 0 Then
                ' handCut is top-clipped and one or both plumbs or levels.
                ' suggestion #117
                Return 0
            End If


            Return v

        End Get
    End Property

    ''' <summary>
    ''' Length polished by hand: the quarter arc when the corner is rounded, otherwise the cut's
    ''' diagonal through RoundUpEven. The arc length is converted to Integer on return.
    ''' </summary>
    Public ReadOnly Property HandPolish() As Integer
        Get
            If Radius > 0 Then
                Return ((Math.PI * Radius) / 2)
            Else
                Return RoundUpEven(clippedLength)
            End If
        End Get
    End Property

    Public ReadOnly Property HandCut() As Integer
        Get
            ' 104 standard
            ' 103 non std


            Return 0


        End Get
    End Property


    ''' <summary>
    ''' Counts cutouts whose Detail, converted with CInt, isStandardCutoutDetail rejects; an empty
    ''' Cutouts array gives 0.
    ''' </summary>
    Public ReadOnly Property nonStd_Cutouts() As Integer
        Get
            Dim n As Integer = 0
            For i = 0 To UBound(Cutouts)
                Dim dtl As String
                Dim std As Boolean

                dtl = Cutouts(i).Detail
                std = isStandardCutoutDetail(CInt(dtl), getCutoutDetails(CInt(dtl)))

                If std = False Then n += 1

            Next

            Return n

        End Get
    End Property

    ''' <summary>
    ''' Flags glass of 45 billing square feet or more; since glassSqFoot has a 3 square foot floor,
    ''' small panels never reach it.
    ''' </summary>
    Public ReadOnly Property oversize() As Integer
        Get
            Dim coat As Single = glassSqFoot

            If coat >= 45 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Width is the larger of PanelWidth and topWidth. The panel is oversize when one side exceeds
    ''' 84 and the other 78, in either orientation: 80 by 86 is true, 80 by 80 false.
    ''' </summary>
    Public ReadOnly Property oversizeNORREVO() As Boolean
        Get
            Dim w, h As Single

            w = IIf(PanelWidth > topWidth(), PanelWidth, topWidth())
            h = PanelHeight

            If w > 78 And h > 84 Then Return True
            If w > 84 And h > 78 Then Return True


            Return False

        End Get
    End Property

    ''' <summary>
    ''' Oversize when both the larger width and PanelHeight exceed 75.
    ''' </summary>
    Public ReadOnly Property oversizeTruck() As Boolean
        Get
            Dim w, h As Single

            w = IIf(PanelWidth > topWidth(), PanelWidth, topWidth())
            h = PanelHeight

            If w > 75 And h > 75 Then Return True


            Return False

        End Get
    End Property


    Public ReadOnly Property Radiused() As Integer
        Get
            If Radius > 0 Then Return 1
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Larger of baseWidth and topWidth. The final Else is reached only when both comparisons fail,
    ''' which for Single means a NaN measure.
    ''' </summary>
    Public ReadOnly Property maxWidth() As Single
        Get
            If baseWidth() >= topWidth() Then
                Return baseWidth()
            ElseIf topWidth() > baseWidth() Then
                Return topWidth()
            Else
                Return 0
            End If

        End Get
    End Property

    ''' <summary>
    ''' Larger of vertHeight and PanelHeight, with the same NaN-only fallback to 0.
    ''' </summary>
    Public ReadOnly Property maxHeight() As Single
        Get
            If vertHeight() >= PanelHeight Then
                Return vertHeight()
            ElseIf PanelHeight > vertHeight() Then
                Return PanelHeight
            Else
                Return 0
            End If

        End Get
    End Property

    ''' <summary>
    ''' Returns "0" only for an untapered panel with no outages whose widths and heights match. With
    ''' no outages, topWidth is PanelWidth minus clippedWidth and vertHeight is PanelHeight minus
    ''' clippedHeight, so "0" needs both legs of the cut to be 0.
    ''' </summary>
    Public ReadOnly Property shape() As String
        Get
            If PlumbL <> 0 OrElse Not PlumbR = 0 Then Return ""
            If LevelBtm <> 0 OrElse Not LevelTop = 0 Then Return ""

            If taperHR > 0 Or taperHL > 0 Then Return "" ' K cut.
            If baseWidth() = topWidth() And vertHeight() = PanelHeight Then Return "0" ' Rectangle.

            Return ""

        End Get
    End Property


    ''' <summary>
    ''' Any polishing at all, machine or by hand, gives "PALL"; none gives "SEAM".
    ''' </summary>
    Public ReadOnly Property gtEdgework() As String
        Get
            If polishInch + HandPolish > 0 Then Return "PALL"
            Return "SEAM"

        End Get
    End Property

    ''' <summary>
    ''' Joins nonzero counts with their letters, each followed by a space. Since ClippedCorner is
    ''' always 1, the result always ends with "CC ": 2 holes and 1 notch give "2H 1N CC ". Each
    ''' count property reruns the hardware recount.
    ''' </summary>
    Public ReadOnly Property gtProcess() As String
        Get
            Dim proc As String
            proc = ""
            If holeCount > 0 Then proc += String.Format("{0}H ", holeCount)
            If notchCount > 0 Then proc += String.Format("{0}N ", notchCount)
            If miterCount > 0 Then proc += String.Format("{0}M ", miterCount)
            If k_Count > 0 Then proc += String.Format("{0}K ", k_Count)

            If Radius > 0 Then proc += "1R "
            If ClippedCorner > 0 Then proc += "CC "

            Return proc
        End Get
    End Property


#End Region

#Region "DXF"

    ''' <summary>
    ''' Outline corners for the DXF, indexed from 1: 1 bottom right, 2 top right, 3 top left, 4
    ''' bottom left, placed with the scaled outages and ignoring the cut.
    ''' </summary>
    Private dxfF(4) As PointF
    ''' <summary>
    ''' Detail corners of the clipped shape, indexed from 1: 1 bottom right, 2 top right, 3 right
    ''' end of the cut, 4 the removed corner, 5 lower end of the cut, 6 bottom left.
    ''' </summary>
    Private dxfP(6) As PointF
    ''' <summary>
    ''' Clamp, hinge and other-hole placements, each starting empty (upper bound -1) and grown one
    ''' entry at a time by the add helpers.
    ''' </summary>
    Private dxfC(-1) As DXFFab
    Private dxfH(-1) As DXFFab
    Private dxfO(-1) As DXFFab

    ''' <summary>
    ''' Axis letters printed on the sketch; DxfPanelPoints sets them and clears them for certain
    ''' glass colours.
    ''' </summary>
    Private axisT As String = ""
    Private axisR As String = ""
    Private axisB As String = ""
    Private axisL As String = ""

    Private Sub clearAxis()
        axisT = ""
        axisR = ""
        axisB = ""
        axisL = ""
    End Sub
    ''' <summary>
    ''' Builds dxfF and dxfP with the right edge on x = 0 and the panel extending toward negative x.
    ''' It places all hardware in that frame, then rotates and shifts points and hardware together.
    ''' Every transform is applied to all five arrays, so they stay aligned.
    ''' </summary>
    Private Sub DxfPanelPoints()

        Dim a As Double

        clearAxis()

        ReDim dxfC(-1)          ' DXFFab array for clamps and Plumb/Levels, Clipped part.
        ReDim dxfH(-1)          ' DXFFab array for Hinges (location/detail/direction)
        ReDim dxfO(-1)          ' DXFFab array for Other detail/location
        ' that would be on the flat side of the glass. (screen, handle, tbar, bugmark.

        ' Dimension listing of points, which does not use level and plumb.
        dxfF(1) = New PointF(0, 0)
        ' Example with no outages, PanelWidth 30 and PanelHeight 72: F1 (0,0), F2 (0,72), F3
        ' (-30,72), F4 (-30,0).
        dxfF(2) = New PointF(dxfF(1).X + PlumbR, dxfF(1).Y + PanelHeight)
        dxfF(3) = New PointF(dxfF(2).X - PlumbR - PanelWidth - actualPlumbL, dxfF(2).Y - actualLevelTop)
        dxfF(4) = New PointF(dxfF(3).X + actualPlumbL, dxfF(3).Y - PanelHeight - LevelBtm + actualLevelTop)

        dxfP(1) = New PointF(0, 0)
        dxfP(2) = New PointF(dxfP(1).X + PlumbR, dxfP(1).Y + PanelHeight)
        ' Same example with clippedWidth 10 and clippedHeight 12: P3 (-20,72), P4 (-30,72), P5
        ' (-30,60), P6 (-30,0), so the cut runs from P3 to P5. The differences between scaled and
        ' raw outages move P4 and P5 so the cut still meets the scaled sides.
        dxfP(3) = New PointF(dxfF(2).X - topWidth(), dxfP(2).Y - LevelTop)
        dxfP(4) = New PointF(dxfP(3).X - (clippedWidth + (actualPlumbL - PlumbL)), dxfP(3).Y - (actualLevelTop - LevelTop))
        dxfP(5) = New PointF(dxfP(4).X + (actualPlumbL - PlumbL), dxfP(4).Y - clippedHeight)
        dxfP(6) = New PointF(dxfP(5).X + PlumbL, dxfP(5).Y - LeftHeight() - LevelBtm)

        ' Insert the Plumbs/Level/Clamps/Hinges and unclipped holes.
        setHingeDXF()
        ' Hardware is placed before any rotation or shift, so it moves with the outline below.
        setClampDXF()       ' Levels and Clamps
        setHolesDXF()       ' for PlumbR.

        axisR = "X"

        axisB = "Y"


        ' rotate part/pos to zero.
        a = -(Math.PI / 2)  '-90

        ' Turns everything a quarter turn by -π/2 radians.
        dxfP = Array.ConvertAll(dxfP, Function(p) DXFFunctions.Rotate(p, a))
        dxfF = Array.ConvertAll(dxfF, Function(p) DXFFunctions.Rotate(p, a))
        DXFFunctions.rotateDxfFab(dxfC, a)
        DXFFunctions.rotateDxfFab(dxfH, a)
        DXFFunctions.rotateDxfFab(dxfO, a)

        ' Shift to y=0 using detail point 1,2,3,4.

        a = 0
        ' The shift uses -dxfP(4).Y only when point 1 lies above the removed corner; otherwise it
        ' is applied with 0.
        If dxfP(1).Y > dxfP(4).Y Then a = -dxfP(4).Y

        dxfP = Array.ConvertAll(dxfP, Function(p) DXFFunctions.ShiftY(p, a))
        dxfF = Array.ConvertAll(dxfF, Function(p) DXFFunctions.ShiftY(p, a))
        DXFFunctions.shiftYDxfFab(dxfC, a)
        DXFFunctions.shiftYDxfFab(dxfO, a)
        DXFFunctions.shiftYDxfFab(dxfH, a)

        ' rotate LevelTop.
        a = 0
        ' With a right plumb, the right edge from F1 to F2 leans, so everything is rotated again
        ' by that edge's angle.
        If Not PlumbR = 0 Then
            ' Rotate about the right side using x=0.
            a = DXFFunctions.Angle(dxfF(1), dxfF(2))

            dxfP = Array.ConvertAll(dxfP, Function(p) DXFFunctions.Rotate(p, a))
            dxfF = Array.ConvertAll(dxfF, Function(p) DXFFunctions.Rotate(p, a))
            DXFFunctions.rotateDxfFab(dxfO, a)
            DXFFunctions.rotateDxfFab(dxfC, a)
            DXFFunctions.rotateDxfFab(dxfH, a)

            ' a is reset so the x shift below starts from 0 and is set only when F4 lies left of
            ' F1.
            a = 0
        End If

        ' Shift to x=0 using dxfF 1,2,3,4 points.
        ' shift 4 to y=0, as of May 31 2016.

        If dxfF(4).X < dxfF(1).X Then a = -dxfF(4).X

        ' Applies the x shift from F4 to every array, keeping hardware aligned with the outline.
        dxfP = Array.ConvertAll(dxfP, Function(p) DXFFunctions.ShiftX(p, a))
        dxfF = Array.ConvertAll(dxfF, Function(p) DXFFunctions.ShiftX(p, a))
        DXFFunctions.shiftXDxfFab(dxfC, a)
        DXFFunctions.shiftXDxfFab(dxfO, a)
        DXFFunctions.shiftXDxfFab(dxfH, a)

        a = 0

        ' For glass colours containing that text, the sketch shows no axis letters.
        If InStr(GlassColor, "Shower Guard") > 0 Then Call clearAxis()

    End Sub

    ''' <summary>
    ''' Only right-edge hinges are placed. Offsets from the bottom run from P1 toward P2 and offsets
    ''' from the top run from P2 toward P1; hinges on other edges are skipped.
    ''' </summary>
    Private Sub setHingeDXF()

        Dim a As PointF
        Dim i As Integer

        For i = 0 To UBound(mHinges)
            If mHinges(i).mHingeLocation = PanelEdges.RightEdge And
                mHinges(i).mOffsetFrom = PanelEdges.BtmEdge Then

                ' Along Point1 to Point 2.
                a = DXFFunctions.AlongE(dxfP(1), dxfP(2), mHinges(i).mHingeOffset)
                addDXFHinge(a, DXFFab.side.right, mHinges(i).mFabDetail)

            ElseIf mHinges(i).mHingeLocation = PanelEdges.RightEdge And
                mHinges(i).mOffsetFrom = PanelEdges.TopEdge Then

                ' Measured from top (Point2).
                a = DXFFunctions.AlongE(dxfP(2), dxfP(1), mHinges(i).mHingeOffset)
                addDXFHinge(a, DXFFab.side.right, mHinges(i).mFabDetail)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Maps each edge and offset origin to a start and end detail point: bottom between P1 and P6,
    ''' right between P1 and P2, top between P3 and P2, left between P5 and P6, and the cut between
    ''' P3 and P5. The offset is measured from the first point. Other combinations are skipped.
    ''' </summary>
    Private Sub setClampDXF()

        Dim a As PointF
        For i = 0 To UBound(mClamps)
            ' Right
            If mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And
               mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                ' Point 1 to 6.
                a = DXFFunctions.AlongE(dxfP(1), dxfP(6), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.bottom, mClamps(i).mFabDetail)


            ElseIf mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And
                mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                ' Along Point 6 to Point 1 (6 to 1 is offset from left).
                a = DXFFunctions.AlongE(dxfP(6), dxfP(1), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.bottom, mClamps(i).mFabDetail)


            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And
                mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                ' Along point 1 to 2.
                a = DXFFunctions.AlongE(dxfP(1), dxfP(2), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.right, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And
                mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                ' Also along point 2 to 1.
                a = DXFFunctions.AlongE(dxfP(2), dxfP(1), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.right, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And
                mClamps(i).mOffsetFrom = PanelEdges.Clipped Then
                ' Along Point 3 to Point 2 (is offset from clipped by definition).
                a = DXFFunctions.AlongE(dxfP(3), dxfP(2), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.top, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And
                mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                ' measured from the right side meaning start at Point 2.
                a = DXFFunctions.AlongE(dxfP(2), dxfP(3), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.top, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And
                mClamps(i).mOffsetFrom = PanelEdges.Clipped Then
                ' measured from the clipped side meaning start at Point 5.
                a = DXFFunctions.AlongE(dxfP(5), dxfP(6), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.left, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And
                mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                ' Start at Point 6 and measure along the left side.
                a = DXFFunctions.AlongE(dxfP(6), dxfP(5), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.left, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.Clipped And
                 mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                ' Start at Point 5 and measure along the clipped.
                a = DXFFunctions.AlongE(dxfP(5), dxfP(3), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.clipped, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.Clipped And
               mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                ' Start at Point 3 (upper right of clipped) and measure down on the clipped.
                a = DXFFunctions.AlongE(dxfP(3), dxfP(5), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.clipped, mClamps(i).mFabDetail)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Places handle, T-bar and euro holes as other placements on the right and top edges.
    ''' </summary>
    Private Sub setHolesDXF()

        Dim a As PointF
        Dim ds(4) As String


        ' Handle is never in a clipped side or the left side (Point 1-6).

        ds(1) = mHandles.mHoleSize      ' hole size.
        ' ds is the five-field detail string: 0 edge distance, 1 hole size, and 2 to 4 zero,
        ' matching the fields setSmallestFromFabDetail reads. ds(0) is reassigned before each
        ' hole.
        ds(2) = 0
        ds(3) = 0
        ds(4) = 0

        ' Handle hole.
        If mHandles.mHandleFromEdge > 0 And mHandles.mHandleFromBtm > 0 Then
            a = DXFFunctions.AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm)
            ds(0) = mHandles.mHandleFromEdge
            addDXFOther(a, DXFFab.side.right, Join(ds, ", "))
        End If


        ' Handle hole.
        If mHandles.mHandleSpan > 0 Then
            a = DXFFunctions.AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            ds(0) = mHandles.mHandleFromEdge
            addDXFOther(a, DXFFab.side.right, Join(ds, ", "))
        End If

        ' tBar.
        If mHandles.mTbarSpan > 0 Then
            ' The T-bar sits at the handle's bottom distance plus its span, unless the combo is
            ' inverted. Its edge distance adds the T-bar span to the handle's.
            Dim b As Single = mHandles.mHandleFromBtm
            If Not mHandles.mHandleSpan = 0 Then
                If Not mHandles.minvertedCombo Then
                    b += mHandles.mHandleSpan
                End If
            End If

            a = DXFFunctions.AlongE(dxfP(1), dxfP(2), b)
            ds(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan

            addDXFOther(a, DXFFab.side.right, Join(ds, ", "))
        End If


        ' Other holes.

        If mEuroHoles.mBtmHole > 0 Then
            ' Bottom euro holes go on the top edge, one measured from the cut end (P3) by
            ' mLeftEdge and one from the right (P2) by mRightEdge, at depth mTopDist plus
            ' mBtmDist. Both are added even when an edge distance is 0.
            ds(1) = mEuroHoles.mBtmHole
            a = DXFFunctions.AlongE(dxfP(3), dxfP(2), mEuroHoles.mLeftEdge)
            ds(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(a, DXFFab.side.top, Join(ds, ", "))

            a = DXFFunctions.AlongE(dxfP(2), dxfP(3), mEuroHoles.mRightEdge)
            ds(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(a, DXFFab.side.top, Join(ds, ", "))

        End If

        ' Top euro holes reuse the same top-edge positions at depth mTopDist, but only for nonzero
        ' edge distances.
        If mEuroHoles.mTopHole > 0 Then
            ds(1) = mEuroHoles.mTopHole
            If mEuroHoles.mLeftEdge > 0 Then
                a = DXFFunctions.AlongE(dxfP(3), dxfP(2), mEuroHoles.mLeftEdge)
                ds(0) = mEuroHoles.mTopDist
                addDXFOther(a, DXFFab.side.top, Join(ds, ", "))
            End If

            If mEuroHoles.mRightEdge > 0 Then
                a = DXFFunctions.AlongE(dxfP(2), dxfP(3), mEuroHoles.mRightEdge)
                ds(0) = mEuroHoles.mTopDist
                addDXFOther(a, DXFFab.side.top, Join(ds, ", "))
            End If
        End If


    End Sub


    ''' <summary>
    ''' Appends one placement by growing the array by one; from the empty starting state the first
    ''' entry gets index 0.
    ''' </summary>
    Private Sub addDXFClamp(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim u As Integer

        u = UBound(dxfC) + 1
        ReDim Preserve dxfC(u)
        dxfC(u) = New DXFFab(location, direction, detail)

    End Sub

    Private Sub addDXFHinge(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim u As Integer

        u = UBound(dxfH) + 1
        ReDim Preserve dxfH(u)
        dxfH(u) = New DXFFab(location, direction, detail)

    End Sub

    Private Sub addDXFOther(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim u As Integer

        u = UBound(dxfO) + 1
        ReDim Preserve dxfO(u)
        dxfO(u) = New DXFFab(location, direction, detail)

    End Sub

    ''' <summary>
    ''' Recomputes the DXF points, then writes the outline, the cut, clamps, hinges and other holes,
    ''' and completes the file. It does not recompute actualPlumbL or actualLevelTop, so DrawPanel
    ''' should run first for the current measurements.
    ''' </summary>
    Public Sub BuildDXF(ByRef File As String, ByVal show As Boolean)

        Dim glassDec As Single = Decm(GlassThick)

        DxfPanelPoints()

        StartDXF(File)

        ' Add Panel, Polish, clipped corners.
        AddDXF_Entity(DXF_Panel(dxfF))
        ' The cut is written from P3 to P5 with the glass thickness as a decimal.
        AddDXF_Entity(DXF_ClippedCorner_Left(dxfP(3), dxfP(5), glassDec))

        ' Add clamps.
        For i = 0 To UBound(dxfC)

            ' Only clamps on the cut get clippedAngle so their notch follows the diagonal; all
            ' others get angle 0.
            If Not dxfC(i).fabDirection = DXFFab.side.clipped Then
                AddDXF_Entity(DXF_Clamp(dxfC(i).fabDirection, dxfC(i).fabLocation, getCutoutDetails(dxfC(i).fabDetail), dxfC(i).OriginalSide, 0))
            Else
                AddDXF_Entity(DXF_Clamp(dxfC(i).fabDirection, dxfC(i).fabLocation, getCutoutDetails(dxfC(i).fabDetail), dxfC(i).OriginalSide, clippedAngle))

            End If

        Next
        ' Add hinges.
        For i = 0 To UBound(dxfH)

            AddDXF_Entity(DXF_Hinge(dxfH(i).fabDirection, dxfH(i).fabLocation, getCutoutDetails(dxfH(i).fabDetail)))

        Next

        ' Add additional holes.
        For i = 0 To UBound(dxfO)

            ' Other holes already carry a detail string built by setHolesDXF, so it is passed as
            ' is instead of through getCutoutDetails.
            AddDXF_Entity(DXF_Clamp(dxfO(i).fabDirection, dxfO(i).fabLocation, dxfO(i).fabDetail, dxfO(i).OriginalSide, 0))

        Next

        CompleteDXf(show)

    End Sub

#End Region

End Class
