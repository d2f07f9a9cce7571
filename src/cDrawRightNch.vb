' Draws, prices and exports a glass panel shaped as a rectangle with a notch cut from its
' lower-right corner. DrawPanel first rebuilds the export geometry, which also sets the axis
' letters. It then lays out a fixed sketch in frm and an outage-shifted outline in det; every
' later drawing step reads those two arrays, so the call order matters. The Calc Fields properties
' derive sizes, areas and process counts from the panel's measurements and its hinge, clamp,
' handle and euro-hole data, recounting on each read. DxfPanelPoints places the corners and
' fabrication points with the bottom-left corner at the origin, moves them all together, and
' BuildDXF writes them out.
Option Explicit On
Imports System.Drawing.Drawing2D
#Region " Right Notch "
Public Class cDrawRightNch
    Inherits cDrawRightPnl
    ''' <summary>
    ''' Horizontal length of the notch's seat edge, running from corner 4 to corner 5 of the panel
    ''' outline built in DxfPanelPoints.
    ''' </summary>
    Public Seat1 As Single
    ''' <summary>
    ''' Vertical height of the notch's rise edge, running from corner 6 up to corner 5; rightHeight
    ''' subtracts it from the panel height.
    ''' </summary>
    Public Rise1 As Single
    ''' <summary>
    ''' Out-of-level of the seat edge; it lowers dxfP(4) and raises rightHeight by the same amount.
    ''' </summary>
    Public LevelSeat1 As Single
    ''' <summary>
    ''' Out-of-plumb of the rise edge; it moves dxfP(5) sideways relative to dxfP(6) and is included
    ''' in topWidth.
    ''' </summary>
    Public PlumbRise1 As Single
    ''' <summary>
    ''' Fixed screen corners of the sketch, indexed 1 to 6 clockwise from the top-left, with 0
    ''' repeating corner 1; set by drawBasicPanel.
    ''' </summary>
    Dim frm(6) As Point
    ''' <summary>
    ''' Screen corners of the sketch after each one is nudged toward its outage; built from frm in
    ''' drawDetailPanel and used by the miter, hinge, clamp, handle and bug drawing.
    ''' </summary>
    Dim det(6) As Point
    ''' <summary>
    ''' End points of the six dimension lines, in pairs (1,2), (3,4) and so on; index 0 is unused.
    ''' </summary>
    Dim len(12) As Point
    ''' <summary>
    ''' Scratch totals written by glassSqFoot and calcHolCount_Fab_Count; they are recomputed on
    ''' every property read rather than cached between reads.
    ''' </summary>
    Dim glassSqFt As Single
    Dim hol_Count As Integer
    Dim fab_Count As Integer
    Dim hng_Count As Integer

#Region " Draw Panel "
    ''' <summary>
    ''' The order is required: drawBasicPanel fills frm, drawDetailPanel derives det from frm, and
    ''' everything after it reads det. DxfPanelPoints runs first so the axis letters that
    ''' drawDimensions shows are current.
    ''' </summary>
    Sub DrawPanel(ByRef grf As Graphics)
        DxfPanelPoints()
        GlassInfo(grf, Me)
        DoTopDown(grf, Me)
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
        ' The bug mark goes at det(5), the bottom of the notch's rise edge, by default, or at
        ' det(6), the bottom-left corner, when the opposite option is chosen.
        If BugOption = mShowerUnit.BugOptions.default Then
            BugMark(grf, det(5), True)
        ElseIf BugOption = mShowerUnit.BugOptions.oposite Then
            BugMark(grf, det(6), False)
        Else
            'No bugs on front
        End If
        DrawOptHelp(grf, baseWidth, vertHeight, False)
    End Sub

    ''' <summary>
    ''' Draws the dash-dot sketch at a fixed size that does not depend on the measurements. Example
    ''' corners: top-left (100,100), right edge from (300,100) to (300,350), notch inner corner
    ''' (225,350), bottom from (225,550) to (100,550).
    ''' </summary>
    Sub drawBasicPanel(ByRef grf As Graphics)
        Dim pnBlack As New Pen(Color.Black, 1)
        pnBlack.DashStyle = DashStyle.DashDot
        frm(1) = New Point(100, 100)
        frm(2) = New Point(300, 100)
        frm(4) = New Point(225, 350)
        frm(3) = New Point(300, 350)
        frm(6) = New Point(100, 550)
        frm(5) = New Point(225, 550)
        frm(0) = frm(1)

        ' With a corner radius, the top and left edges are left out so that drawDetailPanel's arc
        ' is the only shape at the top-left corner.
        If Radius = 0 Then
            grf.DrawPolygon(pnBlack, frm)
        Else
            grf.DrawLine(pnBlack, frm(2), frm(3))
            grf.DrawLine(pnBlack, frm(3), frm(4))
            grf.DrawLine(pnBlack, frm(4), frm(5))
            grf.DrawLine(pnBlack, frm(5), frm(6))
        End If
        pnBlack.Dispose()
    End Sub
    ''' <summary>
    ''' Returns a 10-pixel sideways nudge whose sign follows the outage at that corner, so the solid
    ''' outline leans the way the glass does. Only corners 1, 2 and 4 move; any other index returns
    ''' 0. Example: PlumbL = 0.25 gives -10, so det(1) moves to (90,100), matching dxfP(2).X =
    ''' -PlumbL.
    ''' </summary>
    Private Function xShift(pt As Integer) As Integer
        Dim xS As Integer = 10
        Dim xSh As Integer
        If pt = 1 Then
            If PlumbL > 0 Then xSh = -xS
            If PlumbL < 0 Then xSh = xS
        ElseIf pt = 2 Then
            If PlumbR > 0 Then xSh = xS
            If PlumbR < 0 Then xSh = -xS
        ElseIf pt = 4 Then
            If PlumbRise1 > 0 Then xSh = xS
            If PlumbRise1 < 0 Then xSh = -xS
        End If
        Return xSh
    End Function

    ''' <summary>
    ''' Vertical counterpart of xShift, for corners 2, 3 and 5 only. Example: LevelTop &gt; 0 gives
    ''' +10, which moves det(2) down on screen, as dxfP(3).Y = PanelHeight - LevelTop drops the
    ''' top-right corner.
    ''' </summary>
    Private Function yShift(pt As Integer) As Integer
        Dim yS As Integer = 10
        Dim ySh As Integer
        If pt = 2 Then
            If LevelTop > 0 Then ySh = yS
            If LevelTop < 0 Then ySh = -yS
        ElseIf pt = 3 Then
            If LevelSeat1 > 0 Then ySh = yS
            If LevelSeat1 < 0 Then ySh = -yS
        ElseIf pt = 5 Then
            If LevelBtm > 0 Then ySh = yS
            If LevelBtm < 0 Then ySh = -yS
        End If
        Return ySh
    End Function

    ''' <summary>
    ''' Builds det from frm plus the shifts, with det(0) repeating det(1) so DrawPolygon starts from
    ''' the top-left corner.
    ''' </summary>
    Sub drawDetailPanel(ByRef grf As Graphics)
        Dim pnBlack As New Pen(Color.Black, 2)
        pnBlack.DashStyle = DashStyle.Solid
        det(1) = New Point(frm(1).X + xShift(1), frm(1).Y + yShift(1))
        det(0) = New Point(det(1))
        det(2) = New Point(frm(2).X + xShift(2), frm(2).Y + yShift(2))
        det(3) = New Point(frm(3).X + xShift(3), frm(3).Y + yShift(3))
        det(4) = New Point(frm(4).X + xShift(4), frm(4).Y + yShift(4))
        det(5) = New Point(frm(5).X + xShift(5), frm(5).Y + yShift(5))
        det(6) = New Point(frm(6).X + xShift(6), frm(6).Y + yShift(6))

        If Radius = 0 Then
            grf.DrawPolygon(pnBlack, det)
        Else
            ' Radius is scaled by 10 to screen pixels and used as the arc's bounding-box size.
            ' Example: Radius 4 gives radi 40, so the arc runs from (100,120) to (120,100), and
            ' the top and left edges start at those points instead of det(1).
            Dim radi As Single = Radius * 10
            Dim rad As Single = 100 + (radi) / 2
            grf.DrawLine(pnBlack, New Point(rad, 100), det(2))
            grf.DrawLine(pnBlack, det(2), det(3))
            grf.DrawLine(pnBlack, det(3), det(4))
            grf.DrawLine(pnBlack, det(4), det(5))
            grf.DrawLine(pnBlack, det(5), det(6))
            grf.DrawLine(pnBlack, det(6), New Point(100, (100 + radi / 2)))
            grf.DrawArc(pnBlack, 100, 100, radi, radi, 180, 90)
            DrawTextLeft(grf, New Point(100 + radi / 8, 100 + radi / 8), "R" & Radius, True, Nothing)
        End If
        pnBlack.Dispose()
    End Sub

    ''' <summary>
    ''' The right-side label spans only det(2) to det(3), the upper right edge, and not the notch's
    ''' rise edge.
    ''' </summary>
    Private Sub drawMiterVert(ByRef grf As Graphics)
        'MiterL, MiterR
        DrawTextLeftVertical(grf, det(6), det(1), LongMiterDesc(MiterL))
        DrawTextRightVertical(grf, det(2), det(3), LongMiterDesc(MiterR))
        ' When a vertical edge has no miter but the edge work polishes it, "Flat Polish" is drawn
        ' along the same edge as well as the miter description.
        If (EdgeWork = edgeWork.Polish_2V Or EdgeWork = edgeWork.Polish_LV) And MiterL = 0 Then DrawTextLeftVertical(grf, det(6), det(1), "Flat Polish")
        If (EdgeWork = edgeWork.Polish_2V Or EdgeWork = edgeWork.Polish_RV) And MiterR = 0 Then DrawTextRightVertical(grf, det(2), det(3), "Flat Polish")
        If EdgeWork = edgeWork.Polish_T Then DrawTextHorizontal(grf, det(1), det(2), "Flat Polish")
    End Sub
    ''' <summary>
    ''' Length of the top edge: panel width plus notch seat and rise plumb, widened by both side
    ''' plumbs. Example: PanelWidth 30 and Seat1 10, with the other values 0, gives 40.
    ''' </summary>
    Function topWidth() As Single
        topWidth = PlumbL + PanelWidth + PlumbRise1 + Seat1 + PlumbR
    End Function
    ''' <summary>
    ''' Height of the right edge above the notch. Example: PanelHeight 72 and Rise1 20, with no
    ''' level outages, gives 52.
    ''' </summary>
    Function rightHeight() As Single
        rightHeight = -LevelTop + PanelHeight + LevelBtm + LevelSeat1 - Rise1
    End Function
    ''' <summary>
    ''' Bottom-to-notch width, corrected for the right-edge lean over the rise. The PlumbR share
    ''' over the rise, PlumbR * Rise1 / rightHeight, is added when PlumbR is negative and subtracted
    ''' otherwise. Example: width 30, seat 10, rise 20, rightHeight 40, PlumbR 0.5 gives 40 minus
    ''' Round16 of 0.25.
    ''' </summary>
    Private Function baseWidth() As Single
        Dim bW, rH, tr As Double
        bW = PanelWidth + PlumbRise1 + Seat1
        rH = Rise1 / rightHeight
        tr = Round16(CStr(Math.Abs(PlumbR * rH)))
        baseWidth = bW + IIf(PlumbR < 0, tr, -tr)
    End Function
    Private Function vertHeight() As Single
        Dim bH, sH, ls As Double
        ' Simplifies to PanelHeight - LevelTop + LevelBtm, because the LevelSeat1 and Rise1 terms
        ' in rightHeight cancel.
        bH = rightHeight - LevelSeat1 + Rise1
        sH = Seat1 / PanelWidth                          'cal ratio by seat adjustment
        ls = Round16(CStr(Math.Abs(LevelBtm * sH)))      '-- Adj. seat adjust to Left Side
        vertHeight = bH + IIf(LevelBtm < 0, -ls, ls)     '-- calc Length Left
    End Function
    ''' <summary>
    ''' Dimension lines sit at fixed screen positions outside the sketch; only the top one follows
    ''' the left and right plumb shifts.
    ''' </summary>
    Sub drawDimensions(ByRef grf As Graphics)
        len(1) = New Point(100 + xShift(1), 60)
        len(2) = New Point(300 + xShift(2), 60)
        len(3) = New Point(380, 100)
        len(4) = New Point(380, 350)
        len(5) = New Point(380, 350)
        len(6) = New Point(380, 550)

        len(7) = New Point(225, 600)
        len(8) = New Point(300, 600)
        len(9) = New Point(100, 600)
        len(10) = New Point(225, 600)
        len(11) = New Point(20, 100)
        len(12) = New Point(20, 550)

        addLineWithArrowsAndLabel(grf, len(1), len(2), topWidth, frm(1))
        addLineWithArrowsAndLabel(grf, len(3), len(4), rightHeight, frm(1))
        addLineWithArrowsAndLabel(grf, len(5), len(6), Rise1, frm(1))
        addLineWithArrowsAndLabel(grf, len(7), len(8), Seat1, frm(1))
        addLineWithArrowsAndLabel(grf, len(9), len(10), PanelWidth, frm(1))
        addLineWithArrowsAndLabel(grf, len(11), len(12), PanelHeight, frm(1))
        ' In-house builds also show in red the axis letters that DxfPanelPoints assigned to each
        ' edge.
        If mGlobal.inhouse Then
            Dim fnt As New Font("Arial", 12, FontStyle.Bold)
            DrawTextCentered(grf, 200, 65, axisT, False, fnt, red)
            DrawTextCentered(grf, 370, 325, axisR, False, fnt, red)
            DrawTextCentered(grf, 200, 580, axisB, False, fnt, red)
            DrawTextCentered(grf, 30, 325, axisL, False, fnt, red)
            fnt.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Each non-zero outage is labelled at its own corner. PlumbR and LevelTop both label frm(2),
    ''' so the top one gets a "-T" suffix and the opposite orientation flag to tell them apart.
    ''' </summary>
    Sub drawOutages(ByRef grf As Graphics)
        If PlumbL <> 0 Then addOutageLabelLeft(grf, New Point(frm(1)), Frac(PlumbL), True)
        If PlumbR <> 0 Then addOutageLabelRight(grf, New Point(frm(2)), Frac(PlumbR), True)
        If LevelTop <> 0 Then addOutageLabelRight(grf, New Point(frm(2)), Frac(LevelTop) & "-T", False)
        If LevelSeat1 <> 0 Then addOutageLabelRight(grf, New Point(frm(3)), Frac(LevelSeat1), True)
        If PlumbRise1 <> 0 Then addOutageLabelLeft(grf, New Point(frm(4)), Frac(PlumbRise1), True)
        If LevelBtm <> 0 Then addOutageLabelRight(grf, New Point(frm(5)), Frac(LevelBtm), True)
    End Sub

    ''' <summary>
    ''' Miter marks sit 5 pixels inside the left or right edge: dashed for a positive miter, solid
    ''' for a negative one.
    ''' </summary>
    Private Sub drawMiters(ByRef grf As Graphics)
        Dim pnMiters As New Pen(Color.Black, 1)
        pnMiters.DashStyle = DashStyle.Solid
        Dim pnMiterDot As New Pen(Color.Black, 1)
        pnMiterDot.DashStyle = DashStyle.Dash
        'Add Miters
        '-- Left
        If MiterL <> 0 Then
            Dim Pt1 As New Point(det(1).X + 5, det(1).Y)
            Dim Pt2 As New Point((det(6).X + 5), det(6).Y)
            If MiterL > 0 Then grf.DrawLine(pnMiterDot, Pt1, Pt2)
            If MiterL < 0 Then grf.DrawLine(pnMiters, Pt1, Pt2)
        End If

        '--Right
        If MiterR <> 0 Then
            Dim Pt1 As New Point(det(2).X - 5, det(2).Y)
            Dim Pt2 As New Point(det(3).X - 5, det(3).Y)
            If MiterR > 0 Then grf.DrawLine(pnMiterDot, Pt1, Pt2)
            If MiterR < 0 Then grf.DrawLine(pnMiters, Pt1, Pt2)
        End If
        pnMiters.Dispose()
        pnMiterDot.Dispose()
    End Sub

    Private Sub drawPanelHinges(ByRef grf As Graphics)
        Dim mdl As Point = midPt(det(1), det(6))
        drawHinges(grf, Me, det(1), mdl, det(6), True)
    End Sub

    ''' <summary>
    ''' Maps each clamp's edge and offset-reference pair to that edge's real length and its two
    ''' screen end points. The first of the two booleans is True only for left and top edges. The
    ''' second is True when the offset is measured from the first edge it lists (top, seat, left, or
    ''' rise for seat edges) and False for the other. A pair not listed here is not drawn.
    ''' </summary>
    Private Sub drawClamps(ByRef grf As Graphics)
        Dim hwOfSt, lngClmp As Single
        Dim hwType As String
        For j As Integer = 0 To UBound(mClamps)
            hwOfSt = mClamps(j).mHardwareOffset
            hwType = CStr(mClamps(j).mFabDetail)
            If mClamps(j).mHardwareLocation = PanelEdges.RightEdge And mClamps(j).mOffsetFrom = PanelEdges.TopEdge Then           'Right Edge
                lngClmp = Me.rightHeight
                drawClampVertNew(grf, lngClmp, hwOfSt, det(3), det(2), False, True, hwType)
            ElseIf mClamps(j).mHardwareLocation = PanelEdges.RightEdge And mClamps(j).mOffsetFrom = PanelEdges.S1Edge Then
                lngClmp = Me.rightHeight
                drawClampVertNew(grf, lngClmp, hwOfSt, det(3), det(2), False, False, hwType)
            ElseIf mClamps(j).mHardwareLocation = PanelEdges.R1Edge And mClamps(j).mOffsetFrom = PanelEdges.S1Edge Then
                lngClmp = Me.Rise1
                drawClampVertNew(grf, lngClmp, hwOfSt, det(5), det(4), False, True, hwType)
            ElseIf mClamps(j).mHardwareLocation = PanelEdges.R1Edge And mClamps(j).mOffsetFrom = PanelEdges.BtmEdge Then
                lngClmp = Me.Rise1
                drawClampVertNew(grf, lngClmp, hwOfSt, det(5), det(4), False, False, hwType)
            ElseIf mClamps(j).mHardwareLocation = PanelEdges.LeftEdge And mClamps(j).mOffsetFrom = PanelEdges.TopEdge Then           'Left Edge
                lngClmp = Me.PanelHeight
                drawClampVertNew(grf, lngClmp, hwOfSt, det(6), det(1), True, True, hwType)
            ElseIf mClamps(j).mHardwareLocation = PanelEdges.LeftEdge And mClamps(j).mOffsetFrom = PanelEdges.BtmEdge Then
                lngClmp = Me.PanelHeight
                drawClampVertNew(grf, lngClmp, hwOfSt, det(6), det(1), True, False, hwType)

            ElseIf mClamps(j).mHardwareLocation = PanelEdges.TopEdge And mClamps(j).mOffsetFrom = PanelEdges.LeftEdge Then           'Top Edge
                lngClmp = topWidth()
                drawClampHorzNew(grf, lngClmp, hwOfSt, det(1), det(2), True, True, hwType)
            ElseIf mClamps(j).mHardwareLocation = PanelEdges.TopEdge And mClamps(j).mOffsetFrom = PanelEdges.RightEdge Then
                lngClmp = topWidth()
                drawClampHorzNew(grf, lngClmp, hwOfSt, det(1), det(2), True, False, hwType)
            ElseIf mClamps(j).mHardwareLocation = PanelEdges.S1Edge And mClamps(j).mOffsetFrom = PanelEdges.R1Edge Then
                lngClmp = Me.Seat1
                drawClampHorzNew(grf, lngClmp, hwOfSt, det(4), det(3), False, True, hwType)
            ElseIf mClamps(j).mHardwareLocation = PanelEdges.S1Edge And mClamps(j).mOffsetFrom = PanelEdges.RightEdge Then
                lngClmp = Me.Seat1
                drawClampHorzNew(grf, lngClmp, hwOfSt, det(4), det(3), False, False, hwType)
            ElseIf mClamps(j).mHardwareLocation = PanelEdges.BtmEdge And mClamps(j).mOffsetFrom = PanelEdges.LeftEdge Then            'Bottom Edge
                lngClmp = PanelWidth
                drawClampHorzNew(grf, lngClmp, hwOfSt, det(6), det(5), False, True, hwType)
            ElseIf mClamps(j).mHardwareLocation = PanelEdges.BtmEdge And mClamps(j).mOffsetFrom = PanelEdges.R1Edge Then
                lngClmp = PanelWidth
                drawClampHorzNew(grf, lngClmp, hwOfSt, det(6), det(5), False, False, hwType)
            End If
        Next

    End Sub
    Sub drawEuro(ByRef grf As Graphics)
        'Draw EuroHoles
        drawEuroHoles(grf, Me, det(1), det(2))
    End Sub

    Private Sub drawHandle(ByRef grf As Graphics)
        ' The handle is placed from the midpoint of the detailed left edge, with the sketch's
        ' bottom-left corner as reference.
        Dim mdl As Point = midPt(det(1), det(6))
        drawHandleHoles(grf, Me, mdl, frm(6), False)
    End Sub
#End Region
#Region " Calc Fields "
    Public ReadOnly Property panelName As String
        Get
            Return "Right Notch"
        End Get
    End Property

    Public ReadOnly Property glassWeight As Single
        Get
            ' Area in square feet times the per-square-foot weight for this glass thickness,
            ' rounded to two places.
            Dim wght As Single = glassSqFoot * mGlobal.SqFtWeight(GlassThick)
            Return Math.Round(wght, 2)
        End Get
    End Property

    Public ReadOnly Property glassSqFoot As Single
        Get
            '--new calc for glass area for Rt Panel
            glassSqFt = (mGlobal.RoundUpEven(maxWidth) * mGlobal.RoundUpEven(maxHeight)) / 144
            ' Area is billed on the bounding rectangle, maxWidth by maxHeight in square inches
            ' over 144, so the notch is not taken off. Anything under 3 sq ft is charged as 3.
            If glassSqFt < 3 Then glassSqFt = 3
            Return Math.Round(glassSqFt, 2)
        End Get
    End Property

    ''' <summary>
    ''' Adds each mitered side's rounded length, the full left height and the right-edge height
    ''' above the notch, for any non-zero miter sign.
    ''' </summary>
    Public ReadOnly Property miterInch As Integer
        Get
            Dim mInch As Integer
            If MiterL <> 0 Then mInch += mGlobal.RoundUpEven(PanelHeight)
            If MiterR <> 0 Then mInch += mGlobal.RoundUpEven(rightHeight)
            Return mInch
        End Get
    End Property
    Public ReadOnly Property hingeCount As Integer
        Get
            calcHolCount_Fab_Count()
            Return hng_Count
        End Get
    End Property
    ''' <summary>
    ''' Recounts from zero each time, so the three counts stay consistent with each other. Hinges
    ''' start from the hinge list length; clamps then add holes, fabrication cuts or extra hinges
    ''' depending on their cutout detail.
    ''' </summary>
    Private Sub calcHolCount_Fab_Count()
        hol_Count = 0
        fab_Count = 0
        hng_Count = mHinges.Length
        ' A handle adds one hole when both its position values are set, one more for a span and
        ' one more for a T-bar span.
        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then hol_Count += 1
        If mHandles.mHandleSpan > 0 Then hol_Count += 1
        If mHandles.mTbarSpan > 0 Then hol_Count += 1

        For j As Integer = 0 To UBound(mClamps)
            If isThumbCutout(mClamps(j).mFabDetail) Or isVeeCutout(mClamps(j).mFabDetail) Then
                fab_Count += 1
            ElseIf mClamps(j).mFabDetail = cutoutDetails.GTG_180_Oper Then
                ' For this cutout the fifth comma-separated field of its detail string decides the
                ' tally: zero counts a hole, and a positive value counts a fabrication cut.
                Dim sA() As String = Split(getCutoutDetails(mClamps(j).mFabDetail), ", ")
                If CDbl(sA(4)) = 0 Then hol_Count += 1
                If CDbl(sA(4)) > 0 Then fab_Count += 1
            ElseIf mClamps(j).mFabDetail = cutoutDetails.GTW_2O Then
                hol_Count += 2
            ElseIf mClamps(j).mFabDetail = cutoutDetails.GTW_MM Then
                hng_Count += 1
            Else
                hol_Count += 1
            End If
        Next

        ' A positive bottom distance counts the euro holes as a set of four; otherwise each side
        ' with an edge offset adds one.
        If mEuroHoles.mBtmDist > 0 Then hol_Count += 4
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mLeftEdge > 0 Then hol_Count += 1
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mRightEdge > 0 Then hol_Count += 1

    End Sub
    Public ReadOnly Property clampCount As Integer
        Get
            ' Triggers the same recount as holeCount and hingeCount and returns the fabrication
            ' tally, not the number of clamps.
            calcHolCount_Fab_Count()
            Return fab_Count
        End Get
    End Property
    Public ReadOnly Property holeCount As Integer
        Get
            calcHolCount_Fab_Count()
            Return hol_Count
        End Get
    End Property
    Public ReadOnly Property cornerNotch As Integer
        Get
            Return 1
        End Get
    End Property
    Public ReadOnly Property notchCount As Integer
        Get
            ' Each of the two getters runs the full recount.
            Return hingeCount + clampCount
        End Get
    End Property

    Public ReadOnly Property miterCount As Integer
        Get
            ' Only positive miters are counted here, while miterInch counts any non-zero miter.
            If MiterL > 0 And MiterR > 0 Then
                Return 2
            ElseIf MiterL > 0 Or MiterR > 0 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property k_Count As Integer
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
    Public ReadOnly Property polishInch As Integer
        Get
            Dim pInch As Integer
            If EdgeWork = edgeWork.Swiped Then
                Return 0
            Else
                If EdgeWork = edgeWork.Polished Then
                    ' Full polish sums only the bottom, left, top and right-above-notch edges; the
                    ' seat and rise edges of the notch are not added.
                    pInch = mGlobal.RoundUpEven(PanelWidth) + mGlobal.RoundUpEven(PanelHeight) + mGlobal.RoundUpEven(topWidth) + mGlobal.RoundUpEven(rightHeight)
                ElseIf EdgeWork = edgeWork.Polish_T Then
                    pInch = mGlobal.RoundUpEven(topWidth)
                ElseIf EdgeWork = edgeWork.Polish_RV Then
                    pInch = mGlobal.RoundUpEven(rightHeight)
                ElseIf EdgeWork = edgeWork.Polish_LV Then
                    pInch = mGlobal.RoundUpEven(PanelHeight)
                ElseIf EdgeWork = edgeWork.Polish_2V Then
                    pInch = mGlobal.RoundUpEven(PanelHeight) + mGlobal.RoundUpEven(rightHeight)
                End If
                ' A mitered side is taken back out when the chosen edge work had included it.
                If MiterL <> 0 And (EdgeWork = edgeWork.Polished Or EdgeWork = edgeWork.Polish_LV Or EdgeWork = edgeWork.Polish_2V) Then pInch -= mGlobal.RoundUpEven(PanelHeight)
                If MiterR <> 0 And (EdgeWork = edgeWork.Polished Or EdgeWork = edgeWork.Polish_RV Or EdgeWork = edgeWork.Polish_2V) Then pInch -= mGlobal.RoundUpEven(rightHeight)
                ' Takes off HandPolish, the arc length rounded to an Integer, then adds the exact
                ' arc length. Example: Radius 4 gives 6.28; 100 - 6 + 6.28 = 100.28 is stored as
                ' 100 in the Integer, so the radius changes the total only through rounding.
                pInch -= HandPolish
                pInch += Math.PI * Radius * 0.5
                Return mGlobal.RoundUpEven(pInch)
            End If
        End Get
    End Property

    '--Out of Square Value
    Public ReadOnly Property outOfSquare As Integer
        Get
            If HandCut > 0 Then
                Return 0
            Else
                Dim isOut As Integer
                ' Any non-zero plumb or level outage, including the notch's own, marks the panel
                ' out of square.
                If PlumbL <> 0 Or PlumbR <> 0 Or
                    PlumbRise1 <> 0 Or
                    LevelSeat1 <> 0 Or LevelBtm <> 0 Or
                    LevelTop <> 0 Then isOut = 1
                Return isOut
            End If
        End Get
    End Property
    Public ReadOnly Property HandPolish As Integer
        Get
            ' A quarter-circle arc length, pi times Radius over 2, converted to Integer; 0 when
            ' there is no radius.
            If Radius > 0 Then Return Math.PI * Radius * 0.5
        End Get
    End Property
    Public ReadOnly Property HandCut As Integer
        Get
            Return 0
        End Get
    End Property
    Public ReadOnly Property nonStd_Cutouts() As Integer
        Get
            Dim n As Integer = 0
            For i As Integer = 0 To UBound(Cutouts)
                Dim cNum As String = CStr(Cutouts(i).Detail)
                ' Each cutout's detail number is checked against its own detail string; the count
                ' is of those not judged standard.
                Dim isStd As Boolean = isStandardCutoutDetail(CInt(cNum), getCutoutDetails(CInt(cNum)))
                If Not isStd Then n += 1
            Next
            Return n
        End Get
    End Property
    Public ReadOnly Property oversize As Integer
        Get
            ' Uses the billed area from glassSqFoot, so the 3 square foot minimum already applies.
            If glassSqFoot >= 45 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property oversizeNORREVO As Boolean
        Get
            ' Width is the larger of bottom and top width, and the size is over the limit in
            ' either orientation. Example: 80 wide by 86 high is over (80 > 78 and 86 > 84), but
            ' 80 by 80 is not.
            Dim mWidth As Single = IIf(PanelWidth > topWidth, PanelWidth, topWidth)
            Dim mHeight As Single = PanelHeight
            If mWidth > 78 And mHeight > 84 Then
                Return True
            ElseIf mWidth > 84 And mHeight > 78 Then
                Return True
            Else
                Return False
            End If

        End Get
    End Property
    Public ReadOnly Property oversizeTruck As Boolean
        Get
            ' Both the wider of the two widths and the panel height must exceed 75.
            Dim mWidth As Single = IIf(PanelWidth > topWidth, PanelWidth, topWidth)
            Dim mHeight As Single = PanelHeight
            If mWidth > 75 And mHeight > 75 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    '--Has Corner Radius
    Public ReadOnly Property Radiused As Integer
        Get
            If Radius > 0 Then Return 1 Else Return 0
        End Get
    End Property

    Public ReadOnly Property maxWidth As Single
        Get
            ' The larger of bottom and top width; glassSqFoot bills on this bounding width.
            If baseWidth >= topWidth Then
                Return baseWidth
            ElseIf topWidth > baseWidth Then
                Return topWidth
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property maxHeight As Single
        Get
            ' The larger of the left height and the adjusted right-side height.
            If vertHeight >= PanelHeight Then
                Return vertHeight
            ElseIf PanelHeight > vertHeight Then
                Return PanelHeight
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property shape As String
        Get
            ' "0" is returned only when there is no side plumb, top or bottom level, or taper. In
            ' that case topWidth and baseWidth reduce to the same sum and vertHeight to
            ' PanelHeight, so the last test passes.
            If PlumbL <> 0 Or PlumbR <> 0 Then
                Return ""
            ElseIf LevelBtm <> 0 Or LevelTop <> 0 Then
                Return ""
            ElseIf TaperHR > 0 Or TaperHL > 0 Then
                Return ""
            ElseIf baseWidth = topWidth And vertHeight = PanelHeight Then
                Return "0"
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property gtEdgework() As String
        Get
            ' "PALL" when any polished length, including the radius allowance, remains, and "SEAM"
            ' otherwise.
            If (polishInch + HandPolish) > 0 Then
                Return "PALL"
            Else
                Return "SEAM"
            End If
        End Get
    End Property

    Public ReadOnly Property gtProcess As String
        Get
            ' Builds a space-separated process code list that always ends with "1C ". Example: 2
            ' holes, 3 notches and no miters, tapers or radius give "2H 3N 1C ".
            Dim pTmp As String = ""
            If holeCount > 0 Then pTmp += $"{holeCount}H "
            If notchCount > 0 Then pTmp += $"{notchCount}N "
            If miterCount > 0 Then pTmp += $"{miterCount}M "
            If k_Count > 0 Then pTmp += $"{k_Count}K "
            If Radius > 0 Then pTmp += $"1R "
            pTmp += "1C "
            Return pTmp
        End Get
    End Property
#End Region

#Region " DXF Functions "
    Private Sub clearAxis()
        axisT = ""
        axisR = ""
        axisB = ""
        axisL = ""
    End Sub
    ''' <summary>
    ''' Axis letters for the in-house sketch; filled by DxfPanelPoints and blanked by clearAxis.
    ''' </summary>
    Dim axisT As String = "", axisR As String = "", axisB As String = "", axisL As String = ""
    ''' <summary>
    ''' dxfF holds the four corners of the outline enclosing the notch, and dxfP the six real panel
    ''' corners; index 0 of each stays at the origin and is carried through every transform.
    ''' </summary>
    Dim dxfF(4), dxfP(6) As PointF
    ''' <summary>
    ''' Export fabrication lists for clamps, hinges and other holes; reset to empty on each rebuild
    ''' so UBound starts at -1.
    ''' </summary>
    Dim dxfC() As DXFFab = {}
    Dim dxfH() As DXFFab = {}
    Dim dxfO() As DXFFab = {}
    Dim dxfR(3) As PointF   'Radius corner
    ''' <summary>
    ''' Places all points with the bottom-left corner at (0,0) and Y up. Example with width 30,
    ''' height 72, seat 10, rise 20 and no outages: dxfP runs (0,0), (0,72), (40,72), (40,20),
    ''' (30,20), (30,0). The missing corner of dxfF is where the bottom edge line meets the right
    ''' edge line extended, here (40,0).
    ''' </summary>
    Private Sub DxfPanelPoints()
        clearAxis()
        dxfC = {}
        dxfH = {}
        dxfO = {}
        'http://www.daniweb.com/software-development/vbnet/threads/419587/algorithm-find-two-points-that-form-a-line-segment-that-is-perpendicular-to-a-given-line-segment#
        Dim pt(4) As PointF
        Dim blck As PointF
        pt(1) = New PointF(0, 0)
        pt(2) = New PointF(PanelWidth, -LevelBtm)
        ' pt(3) and pt(4) are the same points as dxfP(3) and dxfP(4), so the line through them is
        ' the right edge above the notch.
        pt(3) = New PointF(topWidth - PlumbL, PanelHeight - LevelTop)
        pt(4) = New PointF(PanelWidth + PlumbRise1 + Seat1, Rise1 - LevelBtm - LevelSeat1)
        blck = FindIntersection(pt(1), pt(2), pt(3), pt(4))

        '--Draw Form
        dxfF(1) = New PointF(0, 0)
        dxfF(2) = New PointF(dxfF(1).X - PlumbL, dxfF(1).Y + PanelHeight)
        dxfF(3) = New PointF(dxfF(2).X + topWidth, dxfF(2).Y - LevelTop)
        dxfF(4) = blck
        '--Draw Panel
        dxfP(1) = New PointF(0, 0)
        dxfP(2) = New PointF(dxfP(1).X - PlumbL, dxfP(1).Y + PanelHeight)
        dxfP(3) = New PointF(dxfP(2).X + topWidth, dxfP(2).Y - LevelTop)
        dxfP(6) = New PointF(dxfP(1).X + PanelWidth, dxfP(1).Y - LevelBtm)
        dxfP(5) = New PointF(dxfP(6).X + PlumbRise1, dxfP(6).Y + Rise1)
        dxfP(4) = New PointF(dxfP(5).X + Seat1, dxfP(5).Y - LevelSeat1)
        '--Draw Radius
        dxfR(1) = New PointF(dxfP(2).X, dxfP(2).Y - Radius)
        dxfR(2) = New PointF(dxfP(2).X + (Radius + 2), dxfP(2).Y - (Radius + 2))
        dxfR(3) = New PointF(dxfP(2).X + (Radius), dxfP(2).Y)

        ' The fabrication points are taken before any transform, in panel coordinates. Every later
        ' move is applied to them as well as to the outlines, which keeps them registered to the
        ' edges.
        setHingeDXF()
        setClampDXF()
        setHolesDXF()

        Dim dxfDeg As Double

        axisL = "X"
        axisT = "Y"
        ' The first step passes pi/2 to Rotate for every array and labels the original left edge X
        ' and the top edge Y.
        dxfDeg = Math.PI / 2
        dxfP = Array.ConvertAll(Of PointF, PointF)(dxfP, Function(p As PointF) Rotate(p, dxfDeg))
        dxfF = Array.ConvertAll(Of PointF, PointF)(dxfF, Function(p As PointF) Rotate(p, dxfDeg))
        dxfR = Array.ConvertAll(Of PointF, PointF)(dxfR, Function(p As PointF) Rotate(p, dxfDeg))
        rotateDxfFab(dxfH, dxfDeg)
        rotateDxfFab(dxfC, dxfDeg)
        rotateDxfFab(dxfO, dxfDeg)
        ' dxfDeg is reused as a shift amount and reset to 0 after each step, so each following
        ' conditional step does nothing unless its condition sets it.
        dxfDeg = 0

        If dxfP(2).X < dxfP(1).X Then dxfDeg = -dxfP(2).X
        dxfP = Array.ConvertAll(Of PointF, PointF)(dxfP, Function(p As PointF) ShiftX(p, dxfDeg))
        dxfF = Array.ConvertAll(Of PointF, PointF)(dxfF, Function(p As PointF) ShiftX(p, dxfDeg))
        dxfR = Array.ConvertAll(Of PointF, PointF)(dxfR, Function(p As PointF) ShiftX(p, dxfDeg))
        shiftXDxfFab(dxfH, dxfDeg)
        shiftXDxfFab(dxfC, dxfDeg)
        shiftXDxfFab(dxfO, dxfDeg)
        dxfDeg = 0
        ' Only a leaning left edge gets the second rotation, by Angle of the form's left edge,
        ' followed by a Y shift driven by dxfF(2).Y. Every array goes through both, in the same
        ' order as before.
        If PlumbL <> 0 Then
            dxfDeg = Angle(dxfF(2), dxfF(1))
            dxfP = Array.ConvertAll(Of PointF, PointF)(dxfP, Function(p As PointF) Rotate(p, dxfDeg))
            dxfF = Array.ConvertAll(Of PointF, PointF)(dxfF, Function(p As PointF) Rotate(p, dxfDeg))
            dxfR = Array.ConvertAll(Of PointF, PointF)(dxfR, Function(p As PointF) Rotate(p, dxfDeg))
            rotateDxfFab(dxfO, dxfDeg)
            rotateDxfFab(dxfC, dxfDeg)
            rotateDxfFab(dxfH, dxfDeg)

            dxfDeg = 0
            If dxfF(2).Y <> 0 Then dxfDeg = -dxfF(2).Y
            dxfP = Array.ConvertAll(Of PointF, PointF)(dxfP, Function(p As PointF) ShiftY(p, dxfDeg))
            dxfF = Array.ConvertAll(Of PointF, PointF)(dxfF, Function(p As PointF) ShiftY(p, dxfDeg))
            dxfR = Array.ConvertAll(Of PointF, PointF)(dxfR, Function(p As PointF) ShiftY(p, dxfDeg))
            shiftYDxfFab(dxfO, dxfDeg)
            shiftYDxfFab(dxfC, dxfDeg)
            shiftYDxfFab(dxfH, dxfDeg)
            dxfDeg = 0
        End If

        If dxfF(3).X < dxfF(2).X Then dxfDeg = -dxfF(3).X
        dxfP = Array.ConvertAll(Of PointF, PointF)(dxfP, Function(p As PointF) ShiftX(p, dxfDeg))
        dxfF = Array.ConvertAll(Of PointF, PointF)(dxfF, Function(p As PointF) ShiftX(p, dxfDeg))
        dxfR = Array.ConvertAll(Of PointF, PointF)(dxfR, Function(p As PointF) ShiftX(p, dxfDeg))
        shiftXDxfFab(dxfO, dxfDeg)
        shiftXDxfFab(dxfC, dxfDeg)
        shiftXDxfFab(dxfH, dxfDeg)
        dxfDeg = 0

        ' For this glass color the axis letters are blanked after the transforms, so the in-house
        ' sketch shows none.
        If InStr(GlassColor, "Shower Guard") > 0 Then clearAxis()
    End Sub

    ''' <summary>
    ''' Only hinges on the left edge are exported. AlongE takes first the corner that mOffsetFrom
    ''' names: the bottom-left corner for BtmEdge and the top-left corner for TopEdge.
    ''' </summary>
    Private Sub setHingeDXF()
        Dim dxfHng As PointF
        For i As Integer = 0 To UBound(mHinges)
            If mHinges(i).mHingeLocation = PanelEdges.LeftEdge And mHinges(i).mOffsetFrom = PanelEdges.BtmEdge Then
                dxfHng = AlongE(dxfP(1), dxfP(2), mHinges(i).mHingeOffset)
                addDXFHinge(dxfHng, DXFFab.side.left, CStr(mHinges(i).mFabDetail))
            ElseIf mHinges(i).mHingeLocation = PanelEdges.LeftEdge And mHinges(i).mOffsetFrom = PanelEdges.TopEdge Then
                dxfHng = AlongE(dxfP(2), dxfP(1), mHinges(i).mHingeOffset)
                addDXFHinge(dxfHng, DXFFab.side.left, CStr(mHinges(i).mFabDetail))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each edge and offset-reference pair picks the start and end corners passed to AlongE,
    ''' starting from the referenced end. Seat clamps are tagged as bottom-facing and rise clamps as
    ''' right-facing; unlisted pairs are skipped.
    ''' </summary>
    Private Sub setClampDXF()
        Dim dxfCmp As PointF
        For i As Integer = 0 To UBound(mClamps)
            If mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                dxfCmp = AlongE(dxfP(1), dxfP(6), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.bottom, CStr(mClamps(i).mFabDetail))
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.R1Edge Then
                dxfCmp = AlongE(dxfP(6), dxfP(1), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.bottom, CStr(mClamps(i).mFabDetail))

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                dxfCmp = AlongE(dxfP(1), dxfP(2), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.left, CStr(mClamps(i).mFabDetail))
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                dxfCmp = AlongE(dxfP(2), dxfP(1), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.left, CStr(mClamps(i).mFabDetail))
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                dxfCmp = AlongE(dxfP(2), dxfP(3), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.top, CStr(mClamps(i).mFabDetail))
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                dxfCmp = AlongE(dxfP(3), dxfP(2), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.top, CStr(mClamps(i).mFabDetail))
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                dxfCmp = AlongE(dxfP(3), dxfP(4), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.right, CStr(mClamps(i).mFabDetail))
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.S1Edge Then
                dxfCmp = AlongE(dxfP(4), dxfP(3), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.right, CStr(mClamps(i).mFabDetail))
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S1Edge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                dxfCmp = AlongE(dxfP(4), dxfP(5), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.bottom, CStr(mClamps(i).mFabDetail))
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S1Edge And mClamps(i).mOffsetFrom = PanelEdges.R1Edge Then
                dxfCmp = AlongE(dxfP(5), dxfP(4), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.bottom, CStr(mClamps(i).mFabDetail))
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R1Edge And mClamps(i).mOffsetFrom = PanelEdges.S1Edge Then
                dxfCmp = AlongE(dxfP(5), dxfP(6), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.right, CStr(mClamps(i).mFabDetail))
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R1Edge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                dxfCmp = AlongE(dxfP(6), dxfP(5), mClamps(i).mHardwareOffset)
                addDXFClamp(dxfCmp, DXFFab.side.right, CStr(mClamps(i).mFabDetail))
            End If
        Next
    End Sub
    Private Sub setHolesDXF()
        Dim dxfLoc As PointF
        ' Detail string for each extra hole, joined with ", ": d(0) is the distance in from the
        ' edge, d(1) the hole size, and d(2) to d(4) are fixed at 0.
        Dim d(4) As String
        d(1) = CStr(mHandles.mHoleSize)
        d(2) = CStr(0)
        d(3) = CStr(0)
        d(4) = CStr(0)
        '--TbarOutage
        If mHandles.mHandleFromEdge > 0 And mHandles.mHandleFromBtm > 0 Then
            dxfLoc = AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm)
            d(0) = CStr(mHandles.mHandleFromEdge)
            addDXFOther(dxfLoc, DXFFab.side.left, Join(d, ", "))
        End If
        If mHandles.mHandleSpan > 0 Then
            ' The handle span hole and the T-bar hole share the same height up the left edge; the
            ' T-bar one sits a further mTbarSpan in from the edge.
            dxfLoc = AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            d(0) = CStr(mHandles.mHandleFromEdge)
            addDXFOther(dxfLoc, DXFFab.side.left, Join(d, ", "))
        End If
        If mHandles.mTbarSpan > 0 Then
            dxfLoc = AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            d(0) = CStr(mHandles.mHandleFromEdge + mHandles.mTbarSpan)
            addDXFOther(dxfLoc, DXFFab.side.left, Join(d, ", "))
        End If
        ' A bottom euro hole is exported twice on the top edge, measured from the top-left and
        ' top-right corners, with depth mTopDist + mBtmDist.
        If mEuroHoles.mBtmHole > 0 Then
            d(1) = mEuroHoles.mBtmHole
            dxfLoc = AlongE(dxfP(2), dxfP(3), mEuroHoles.mLeftEdge)
            d(0) = CStr(mEuroHoles.mTopDist + mEuroHoles.mBtmDist)
            addDXFOther(dxfLoc, DXFFab.side.top, Join(d, ", "))
            dxfLoc = AlongE(dxfP(3), dxfP(2), mEuroHoles.mRightEdge)
            d(0) = CStr(mEuroHoles.mTopDist + mEuroHoles.mBtmDist)
            addDXFOther(dxfLoc, DXFFab.side.top, Join(d, ", "))
        End If
        If mEuroHoles.mTopHole > 0 Then
            d(1) = CStr(mEuroHoles.mTopHole)
            If mEuroHoles.mLeftEdge > 0 Then
                dxfLoc = AlongE(dxfP(2), dxfP(3), mEuroHoles.mLeftEdge)
                d(0) = CStr(mEuroHoles.mTopDist)
                addDXFOther(dxfLoc, DXFFab.side.top, Join(d, ", "))
            End If
            If mEuroHoles.mRightEdge > 0 Then
                dxfLoc = AlongE(dxfP(3), dxfP(2), mEuroHoles.mRightEdge)
                d(0) = CStr(mEuroHoles.mTopDist)
                addDXFOther(dxfLoc, DXFFab.side.top, Join(d, ", "))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Grows the list by one with ReDim Preserve; starting from the empty array, the first entry
    ''' lands at index 0.
    ''' </summary>
    Private Sub addDXFClamp(location As PointF, direction As DXFFab.side, detail As String)
        Dim n As Integer = UBound(dxfC) + 1
        ReDim Preserve dxfC(n)
        dxfC(n) = New DXFFab(location, direction, detail)
    End Sub
    Private Sub addDXFHinge(location As PointF, direction As DXFFab.side, detail As String)
        Dim n As Integer = UBound(dxfH) + 1
        ReDim Preserve dxfH(n)
        dxfH(n) = New DXFFab(location, direction, detail)
    End Sub
    Private Sub addDXFOther(location As PointF, direction As DXFFab.side, detail As String)
        Dim n As Integer = UBound(dxfO) + 1
        ReDim Preserve dxfO(n)
        dxfO(n) = New DXFFab(location, direction, detail)
    End Sub
    ''' <summary>
    ''' Rebuilds the geometry itself, so it does not depend on an earlier DrawPanel. The outline
    ''' written is the four-corner form dxfF; the notch is then added as a corner entity on dxfP(4),
    ''' dxfP(5) and dxfP(6).
    ''' </summary>
    Public Sub BuildDXF(ByRef File As String, show As Boolean)
        Dim thk As Single = mShowerUnit.Decm(GlassThick)
        DxfPanelPoints()
        mDXF.StartDXF(File)
        'Draw Panel
        mDXF.AddDXF_Entity(mDXF.DXF_Panel(dxfF))
        If Radius > 0 Then
            mDXF.AddDXF_Entity(mDXF.DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))
        End If
        ' And binds tighter than Or, so this needs a seat over 15 with a rise over 30, or the
        ' reverse. Example: seat 20 and rise 40 qualify, while 20 and 20 do not.
        If Seat1 > 15 And Rise1 > 30 Or
           Seat1 > 30 And Rise1 > 15 Then
            Dim pt, p1, p2 As PointF
            ' pt lies Rise1 - 7 up the form's right edge from the enclosed corner and p1 lies
            ' Seat1 - 7 along its bottom; p2 combines pt's X with p1's Y to form the third corner.
            pt = AlongE(dxfF(4), dxfF(3), Rise1 - 7)
            p1 = AlongE(dxfF(4), dxfF(1), Seat1 - 7)
            p2 = New PointF(pt.X, p1.Y)
            mDXF.AddDXF_Entity(mDXF.DXF_Corner_UpperRight(pt, p2, p1, thk))
        End If
        mDXF.AddDXF_Entity(mDXF.DXF_Corner_UpperRight(dxfP(4), dxfP(5), dxfP(6), thk))
        'Clamps
        For j As Integer = 0 To UBound(dxfC)
            ' Clamp and hinge details are stored as numeric text and turned back into cutout
            ' detail strings here. Entries in the other-holes list already carry the joined detail
            ' string built in setHolesDXF.
            mDXF.AddDXF_Entity(mDXF.DXF_Clamp(dxfC(j).fabDirection, dxfC(j).fabLocation, getCutoutDetails(CInt(dxfC(j).fabDetail)), dxfC(j).OriginalSide))
        Next
        'Hinges
        For j As Integer = 0 To UBound(dxfH)
            mDXF.AddDXF_Entity(mDXF.DXF_Hinge(dxfH(j).fabDirection, dxfH(j).fabLocation, getCutoutDetails(CInt(dxfH(j).fabDetail))))
        Next

        'Other
        For i As Integer = 0 To UBound(dxfO)
            mDXF.AddDXF_Entity(mDXF.DXF_Clamp(dxfO(i).fabDirection, dxfO(i).fabLocation, dxfO(i).fabDetail, dxfO(i).OriginalSide))
        Next
        ' show is passed straight to CompleteDXf to decide what happens once the file is finished.
        mDXF.CompleteDXf(show)   '-- Added bypass for Batches
    End Sub
#End Region

End Class

#End Region
