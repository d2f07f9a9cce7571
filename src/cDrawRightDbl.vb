' Draws a schematic of a glass panel whose lower right corner is cut into two stacked steps,
' computes its sizes and shop counts, and writes its cut outline to a DXF file. DrawPanel drives
' the preview: DxfPanelPoints runs first so the axis letters exist, drawBasicPanel fills the fixed
' frm outline, and drawDetailPanel derives det from frm. The hardware, dimension and text routines
' then place their marks on det or frm. The read-only properties turn the measurements and the
' inherited hardware lists into areas, weights, counts and order codes. BuildDXF recomputes
' real-unit corners, moves hinge, clamp and hole positions through the same rotations and shifts,
' and emits the entities.
Imports System.Drawing.Text

Public Class cDrawRightDbl
    Inherits cDrawRightNch
    ''' <summary>
    ''' Horizontal and vertical lengths of the upper step; dxfP(4) lies Seat2 right of dxfP(5), and
    ''' dxfP(5) lies Rise2 above dxfP(6).
    ''' </summary>
    Public Seat2, Rise2 As Single
    ''' <summary>
    ''' Out-of-level offset of the upper seat and out-of-plumb offset of the upper rise; only their
    ''' sign reaches the schematic, through yShift(3) and xShift(4).
    ''' </summary>
    Public LevelSeat2, PlumbRise2 As Single
    ''' <summary>
    ''' frm holds fixed pixel corners, det holds the same corners nudged by xShift/yShift, and len
    ''' holds dimension-line endpoints; in frm and det, index 0 repeats index 1.
    ''' </summary>
    Private frm(8), det(8), len(16) As Point
    Private glassSqFt As Single
    ''' <summary>
    ''' Rebuilt from zero by calcHolCount_Fab_Count each time hingeCount, clampCount or holeCount is
    ''' read.
    ''' </summary>
    Private hol_Count, fab_Count, hng_Count As Integer
    ''' <summary>
    ''' dxfF indexes 1 to 4 hold the outline with the steps ignored; dxfP indexes 1 to 8 hold every
    ''' corner of the stepped outline.
    ''' </summary>
    Private dxfF(4), dxfP(8) As PointF
    ''' <summary>
    ''' Clamp, hinge and other hole positions for the DXF; each starts as an empty array whose
    ''' UBound is -1, so the add routines first write index 0.
    ''' </summary>
    Private dxfC() As DXFFab = {}
    Private dxfH() As DXFFab = {}
    Private dxfO() As DXFFab = {}
    ''' <summary>
    ''' Indexes 1 to 3 hold the three points passed to DXF_Radius for the rounded top-left corner.
    ''' </summary>
    Private dxfR(3) As PointF

    ''' <summary>
    ''' Letters drawn in red on in-house drawings; DxfPanelPoints sets them and clears them for
    ''' shower-guard glass.
    ''' </summary>
    Private axisT As String = ""
    Private axisR As String = ""
    Private axisB As String = ""
    Private axisL As String = ""


    Public Sub DrawPanel(ByRef grf As Graphics)
        ' Runs first so the axis letters used by drawDimensions are current for this panel.
        DxfPanelPoints()
        GlassInfo(grf, Me)
        DoTopDown(grf, Me)
        drawBasicPanel(grf)
        ' Must follow drawBasicPanel because det is computed from frm; every routine after this
        ' reads det.
        drawDetailPanel(grf)
        drawDimensions(grf)
        drawOutages(grf)
        drawMiters(grf)
        drawMiterVert(grf)
        drawPanelHinges(grf)
        drawClamps(grf)
        drawHandle(grf)
        drawEuro(grf)
        ' The mark sits at the bottom-left end of the lowest rise (det(7)) for the default option,
        ' or at the bottom-left corner (det(8)) for the opposite one.
        If BugOption = mShowerUnit.BugOptions.[default] Then
            BugMark(grf, det(7), True)
        ElseIf BugOption = mShowerUnit.BugOptions.oposite Then
            BugMark(grf, det(8), False)
        End If
        DrawOptHelp(grf, baseWidth, vertHeight, False)
    End Sub

    Public Sub drawBasicPanel(ByRef grf As Graphics)
        Dim pn As New Pen(Color.Black, 1.0!)
        pn.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
        ' Corners run clockwise from top-left: 2 top-right, 3 foot of the right edge, 4 inner end
        ' of the upper seat, 5 foot of the upper rise, 6 inner end of the lower seat, 7 foot of
        ' the lower rise, 8 bottom-left. The pixel positions never change; the real sizes appear
        ' only as dimension labels.
        frm(1) = New Point(100, 100)
        frm(2) = New Point(300, 100)
        frm(4) = New Point(250, 350)
        frm(3) = New Point(300, 350)
        frm(6) = New Point(185, 425)
        frm(5) = New Point(250, 425)
        frm(8) = New Point(100, 550)
        frm(7) = New Point(185, 550)

        ' DrawPolygon closes the figure from frm(8) back to frm(0), which completes the left edge.
        frm(0) = frm(1)

        ' With a radius, the dashed outline leaves out the top and left edges, which
        ' drawDetailPanel draws around the rounded corner.
        If Radius = 0 Then
            grf.DrawPolygon(pn, frm)
        Else
            grf.DrawLine(pn, frm(2), frm(3))
            grf.DrawLine(pn, frm(3), frm(4))
            grf.DrawLine(pn, frm(4), frm(5))
            grf.DrawLine(pn, frm(5), frm(6))
            grf.DrawLine(pn, frm(6), frm(7))
            grf.DrawLine(pn, frm(7), frm(8))
        End If
        pn.Dispose()
    End Sub

    ''' <summary>
    ''' Gives a ±10 px horizontal nudge for corners 1, 2, 4 and 6 by the sign of their plumb offset.
    ''' Any other corner, or a zero offset, falls through to the Integer default of 0. Left is
    ''' inverted: PlumbL 0.5 returns -10 and moves det(1) to x 90. A positive PlumbR, PlumbRise2 or
    ''' PlumbRise1 moves its corner right. This matches the DXF, where dxfP(2).X is -PlumbL.
    ''' </summary>
    Private Function xShift(pt As Integer) As Integer
        Dim shift As Integer = 10


        If pt = 1 Then
            If PlumbL > 0 Then
                Return -shift
            ElseIf PlumbL < 0 Then
                Return shift
            End If
        ElseIf pt = 2 Then
            If PlumbR > 0 Then
                Return shift
            ElseIf PlumbR < 0 Then
                Return -shift
            End If
        ElseIf pt = 4 Then
            If PlumbRise2 > 0 Then
                Return shift
            ElseIf PlumbRise2 < 0 Then
                Return -shift
            End If
        ElseIf pt = 6 Then
            If PlumbRise1 > 0 Then
                Return shift
            ElseIf PlumbRise1 < 0 Then
                Return -shift
            End If

        End If
    End Function
    ''' <summary>
    ''' Gives a ±10 px vertical nudge for corners 2, 3, 5 and 7, and 0 for all others. A positive
    ''' level offset moves the corner down on screen, matching the DXF, where each such offset is
    ''' subtracted from Y. Only one end of each edge moves, so a nonzero offset shows as a tilted
    ''' edge.
    ''' </summary>
    Private Function yShift(pt As Integer) As Integer
        Dim shift As Integer = 10
        If pt = 2 Then
            If LevelTop > 0 Then
                Return shift
            ElseIf LevelTop < 0 Then
                Return -shift
            End If
        ElseIf pt = 3 Then
            If LevelSeat2 > 0 Then
                Return shift
            ElseIf LevelSeat2 < 0 Then
                Return -shift
            End If

        ElseIf pt = 5 Then
            If LevelSeat1 > 0 Then
                Return shift
            ElseIf LevelSeat1 < 0 Then
                Return -shift
            End If
        ElseIf pt = 7 Then
            If LevelBtm > 0 Then
                Return shift
            ElseIf LevelBtm < 0 Then
                Return -shift
            End If
        End If
    End Function
    Public Sub drawDetailPanel(ByRef grf As Graphics)

        Dim pn As New Pen(Color.Black, 2.0!)
        pn.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        ' Each det corner is its frm corner plus the nudges; for example, LevelTop -0.25 gives
        ' det(2) = (300, 90).
        det(1) = New Point(frm(1).X + xShift(1), frm(1).Y + yShift(1))
        det(0) = New Point(det(1))
        det(2) = New Point(frm(2).X + xShift(2), frm(2).Y + yShift(2))
        det(3) = New Point(frm(3).X + xShift(3), frm(3).Y + yShift(3))
        det(4) = New Point(frm(4).X + xShift(4), frm(4).Y + yShift(4))
        det(5) = New Point(frm(5).X + xShift(5), frm(5).Y + yShift(5))
        det(6) = New Point(frm(6).X + xShift(6), frm(6).Y + yShift(6))
        det(7) = New Point(frm(7).X + xShift(7), frm(7).Y + yShift(7))
        det(8) = New Point(frm(8).X + xShift(8), frm(8).Y + yShift(8))

        If Radius = 0 Then
            grf.DrawPolygon(pn, det)
        Else
            ' rd is the radius scaled at 10 px per unit. The arc's rd-square box at (100,100),
            ' swept from 180 to 270 degrees, is the top-left quarter circle. Its ends are at
            ' (100+rd/2, 100) and (100, 100+rd/2), where the two straight lines stop. For example,
            ' Radius 4 gives rd 40 and ends at (120,100) and (100,120). This branch ignores any
            ' shift on det(1).
            Dim rd As Single = Radius * 10.0!
            Dim xRad As Single = 100.0! + (rd / 2)
            grf.DrawLine(pn, New Point(xRad, 100), det(2))
            grf.DrawLine(pn, det(2), det(3))
            grf.DrawLine(pn, det(3), det(4))
            grf.DrawLine(pn, det(4), det(5))
            grf.DrawLine(pn, det(5), det(6))
            grf.DrawLine(pn, det(6), det(7))
            grf.DrawLine(pn, det(7), det(8))
            grf.DrawLine(pn, det(8), New Point(100, 100 + (rd / 2)))
            grf.DrawArc(pn, 100.0!, 100.0!, rd, rd, 180, 90)
            DrawTextLeft(grf, New Point(100 + (rd / 8), 100 + (rd / 8)), "R" & Radius, True, Nothing)
        End If
        pn.Dispose()
    End Sub

    Private Sub drawMiterVert(ByRef grf As Graphics)
        ' Labels the left edge from det(8) up to det(1) and the right edge from det(2) down to
        ' det(3) with each side's miter description.
        DrawTextLeftVertical(grf, det(8), det(1), LongMiterDesc(MiterL))
        DrawTextRightVertical(grf, det(2), det(3), LongMiterDesc(MiterR))

        ' "Flat Polish" is added only on a side that the edgework polishes and that has no miter.
        If (EdgeWork = mShowerUnit.edgeWork.Polish_2V Or EdgeWork = mShowerUnit.edgeWork.Polish_LV) And MiterL = 0 Then
            DrawTextLeftVertical(grf, det(8), det(1), "Flat Polish")
        End If
        If (EdgeWork = mShowerUnit.edgeWork.Polish_2V Or EdgeWork = mShowerUnit.edgeWork.Polish_RV) And MiterR = 0 Then
            DrawTextRightVertical(grf, det(2), det(3), "Flat Polish")
        End If
        If EdgeWork = mShowerUnit.edgeWork.Polish_T Then
            DrawTextHorizontal(grf, det(1), det(2), "Flat Polish")
        End If
    End Sub


    ''' <summary>
    ''' Sums every top-edge term; for example, PanelWidth 30, Seat1 6 and Seat2 4, with zero plumbs,
    ''' give 40.
    ''' </summary>
    Public Function topWidth() As Single
        Dim sngW As Single = PlumbL + PanelWidth + PlumbRise1 + Seat1 + PlumbRise2 + Seat2 + PlumbR
        Return sngW

    End Function
    ''' <summary>
    ''' The right-edge height is PanelHeight less both rises, corrected by the level offsets; for
    ''' example, 72 - 10 - 8 = 54.
    ''' </summary>
    Public Function rightHeight() As Single
        Dim sngH As Single = -LevelTop + PanelHeight + LevelBtm + LevelSeat1 - Rise1 + LevelSeat2 - Rise2

        Return sngH
    End Function
    Private Function baseWidth() As Single
        ' The bottom run plus both seats, then corrected for PlumbR scaled by
        ' (Rise1+Rise2)/rightHeight and passed through Round16. For example, 40 with PlumbR 0.75
        ' and 18/54 gives 0.25, and 40 - 0.25 = 39.75, because a positive PlumbR subtracts.
        Dim sngw As Double = PanelWidth + PlumbRise1 + Seat1 + PlumbRise2 + Seat2
        Dim rs As Double = (Rise1 + Rise2) / rightHeight()
        Dim ps As Double = Round16(Math.Abs(PlumbR * rs))
        Return sngw + IIf(PlumbR < 0, ps, -ps)
    End Function

    Private Function vertHeight() As Single
        ' Adding back the seat levels and rises reduces this to PanelHeight - LevelTop + LevelBtm,
        ' before the LevelBtm correction scaled by (Seat1+Seat2)/PanelWidth.
        Dim sngH As Double = rightHeight() - LevelSeat1 + Rise1 - LevelSeat2 + Rise2
        Dim ss As Double = (Seat1 + Seat2) / PanelWidth
        Dim ls As Double = Round16(Math.Abs(LevelBtm * ss))

        Return sngH + IIf(LevelBtm < 0, -ls, ls)
    End Function
    Public Sub drawDimensions(ByRef grf As Graphics)
        ' Only the top span follows the corner nudges. The right-side spans chain end to end
        ' (len(4)=len(5), len(6)=len(7)), as do the bottom spans from x 100 to 300, so the pieces
        ' line up under the steps they measure.
        len(1) = New Point(100 + xShift(1), 60)
        len(2) = New Point(300 + xShift(2), 60)
        len(3) = New Point(380, 100)
        len(4) = New Point(380, 350)
        len(5) = New Point(380, 350)
        len(6) = New Point(380, 425)
        len(7) = New Point(380, 425)
        len(8) = New Point(380, 550)

        len(9) = New Point(250, 600)
        len(10) = New Point(300, 600)
        len(11) = New Point(185, 600)
        len(12) = New Point(250, 600)
        len(13) = New Point(100, 600)
        len(14) = New Point(185, 600)
        len(15) = New Point(20, 100)
        len(16) = New Point(20, 550)

        addLineWithArrowsAndLabel(grf, len(1), len(2), topWidth, frm(1))
        addLineWithArrowsAndLabel(grf, len(3), len(4), rightHeight, frm(1))
        addLineWithArrowsAndLabel(grf, len(5), len(6), Rise2, frm(1))
        addLineWithArrowsAndLabel(grf, len(7), len(8), Rise1, frm(1))
        addLineWithArrowsAndLabel(grf, len(9), len(10), Seat2, frm(1))
        addLineWithArrowsAndLabel(grf, len(11), len(12), Seat1, frm(1))
        addLineWithArrowsAndLabel(grf, len(13), len(14), PanelWidth, frm(1))
        addLineWithArrowsAndLabel(grf, len(15), len(16), PanelHeight, frm(1))
        ' These letters come from DxfPanelPoints: X on the left, Y on the top, and empty for
        ' shower-guard glass.
        If inhouse Then
            Dim f As Font = New Font("Arial", 12, FontStyle.Bold)
            DrawTextCentered(grf, 200, 65, axisT, False, f, red)
            DrawTextCentered(grf, 370, 325, axisR, False, f, red)
            DrawTextCentered(grf, 200, 580, axisB, False, f, red)
            DrawTextCentered(grf, 30, 325, axisL, False, f, red)
            f.Dispose()
        End If

    End Sub
    Public Sub drawOutages(ByRef grf As Graphics)
        Dim d As Point
        ' Labels sit on the undisplaced frm corners and appear only for nonzero offsets; only
        ' LevelTop gets the "-T" suffix and a False flag.
        If PlumbL <> 0 Then
            d = New Point(frm(1))
            addOutageLabelLeft(grf, d, Frac(PlumbL) & "", True)
        End If
        If PlumbR <> 0 Then
            d = New Point(frm(2))
            addOutageLabelRight(grf, d, Frac(PlumbR) & "", True)
        End If
        If LevelTop <> 0 Then
            d = New Point(frm(2))
            addOutageLabelRight(grf, d, Frac(LevelTop) & "-T", False)
        End If
        If LevelSeat2 <> 0 Then
            d = New Point(frm(3))
            addOutageLabelRight(grf, d, Frac(LevelSeat2) & "", True)
        End If
        If PlumbRise2 <> 0 Then
            d = New Point(frm(4))
            addOutageLabelLeft(grf, d, Frac(PlumbRise2) & "", True)
        End If
        If LevelSeat1 <> 0 Then
            d = New Point(frm(5))
            addOutageLabelRight(grf, d, Frac(LevelSeat1) & "", True)
        End If
        If PlumbRise1 <> 0 Then
            d = New Point(frm(6))
            addOutageLabelLeft(grf, d, Frac(PlumbRise1) & "", True)
        End If
        If LevelBtm <> 0 Then
            d = New Point(frm(7))
            addOutageLabelRight(grf, d, Frac(LevelBtm) & "", True)
        End If
    End Sub
    Private Sub drawMiters(ByRef grf As Graphics)
        Dim pNorm As Pen = New Pen(Color.Black, 1.0!)
        pNorm.DashStyle = Drawing2D.DashStyle.Solid

        Dim pDash As Pen = New Pen(Color.Black, 1.0!)
        pDash.DashStyle = Drawing2D.DashStyle.Dash


        ' The miter line is drawn 5 px inside the detailed edge, dashed for a positive miter and
        ' solid for a negative one.
        If MiterL <> 0 Then
            Dim a As Point = New Point(det(1).X + 5, det(1).Y)
            Dim b As Point = New Point(det(8).X + 5, det(8).Y)
            If MiterL > 0 Then grf.DrawLine(pDash, a, b)
            If MiterL < 0 Then grf.DrawLine(pNorm, a, b)
        End If

        If MiterR <> 0 Then
            Dim a As Point = New Point(det(2).X - 5, det(2).Y)
            Dim b As Point = New Point(det(3).X - 5, det(3).Y)
            If MiterR > 0 Then grf.DrawLine(pDash, a, b)
            If MiterR < 0 Then grf.DrawLine(pNorm, a, b)
        End If
        pNorm.Dispose()
        pDash.Dispose()
    End Sub
    Private Sub drawPanelHinges(ByRef grf As Graphics)
        ' Hinges are placed on the left edge, with its midpoint given as the middle reference.
        Dim mid As Point = midPt(det(1), det(8))
        drawHinges(grf, Me, det(1), mid, det(8), True)
    End Sub
    Private Sub drawClamps(ByRef grf As Graphics)
        Dim i As Integer
        Dim offset As Single
        ' This local string hides the det field, so the corner points are read through Me.det.
        Dim det As String
        ' UBound of an empty mClamps is -1, so the loop body does not run. A location/offset-from
        ' pair matched by neither chain draws nothing.
        For i = 0 To UBound(mClamps)
            offset = mClamps(i).mHardwareOffset
            det = mClamps(i).mFabDetail
            ' Vertical branches pass the edge's real length and its lower then upper det corner.
            ' The first flag is True only for the left edge. The second flag is True when the
            ' offset is measured from the upper end.
            If mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                drawClampVertNew(grf, rightHeight, offset, Me.det(3), Me.det(2), False, True, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.S2Edge Then
                drawClampVertNew(grf, rightHeight, offset, Me.det(3), Me.det(2), False, False, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R2Edge And mClamps(i).mOffsetFrom = PanelEdges.S2Edge Then
                drawClampVertNew(grf, Rise2, offset, Me.det(5), Me.det(4), False, True, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R2Edge And mClamps(i).mOffsetFrom = PanelEdges.S1Edge Then
                drawClampVertNew(grf, Rise2, offset, Me.det(5), Me.det(4), False, False, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R1Edge And mClamps(i).mOffsetFrom = PanelEdges.S1Edge Then
                drawClampVertNew(grf, Rise1, offset, Me.det(7), Me.det(6), False, True, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R1Edge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                drawClampVertNew(grf, Rise1, offset, Me.det(7), Me.det(6), False, False, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                drawClampVertNew(grf, PanelHeight, offset, Me.det(8), Me.det(1), True, True, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                drawClampVertNew(grf, PanelHeight, offset, Me.det(8), Me.det(1), True, False, det)
            End If

            ' Horizontal branches pass the edge's length and its left then right corner. The first
            ' flag is True only for the top edge. The second flag is True when the offset is
            ' measured from the left end.
            If mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                drawClampHorzNew(grf, topWidth, offset, Me.det(1), Me.det(2), True, True, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                drawClampHorzNew(grf, topWidth, offset, Me.det(1), Me.det(2), True, False, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S2Edge And mClamps(i).mOffsetFrom = PanelEdges.R2Edge Then
                drawClampHorzNew(grf, Seat2, offset, Me.det(4), Me.det(3), False, True, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S2Edge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                drawClampHorzNew(grf, Seat2, offset, Me.det(4), Me.det(3), False, False, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S1Edge And mClamps(i).mOffsetFrom = PanelEdges.R1Edge Then
                drawClampHorzNew(grf, Seat1, offset, Me.det(6), Me.det(5), False, True, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S1Edge And mClamps(i).mOffsetFrom = PanelEdges.R2Edge Then
                drawClampHorzNew(grf, Seat1, offset, Me.det(6), Me.det(5), False, False, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                drawClampHorzNew(grf, PanelWidth, offset, Me.det(8), Me.det(7), False, True, det)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.R1Edge Then
                drawClampHorzNew(grf, PanelWidth, offset, Me.det(8), Me.det(7), False, False, det)
            End If

        Next
    End Sub

    Public Sub drawEuro(ByRef grf As Graphics)
        drawEuroHoles(grf, Me, det(1), det(2))
    End Sub
    Private Sub drawHandle(ByRef grf As Graphics)
        ' Handle holes are centred on the detailed left edge, and frm(8) is passed as the extra
        ' corner.
        Dim mid As Point = midPt(det(1), det(8))
        drawHandleHoles(grf, Me, mid, frm(8), False)
    End Sub


#Region " Properties "

    Public ReadOnly Property panelName As String
        Get
            Return "Right Double Notch"
        End Get
    End Property

    ''' <summary>
    ''' Area times the per-square-foot weight for this thickness, rounded to 2 places.
    ''' </summary>
    Public ReadOnly Property glassWeight As Single
        Get
            Dim w As Single = glassSqFoot * SqFtWeight(GlassThick)
            Return Math.Round(w, 2)
        End Get
    End Property

    Public ReadOnly Property glassSqFoot As Single
        Get
            ' A bounding rectangle of the longer width by the longer height, with the notches not
            ' taken out. 40 by 72 is 2880 square inches, 20 sq ft before rounding; anything under 3
            ' is raised to 3.
            glassSqFt = RoundUpEven(maxWidth) * RoundUpEven(maxHeight) / 144
            If glassSqFt < 3 Then glassSqFt = 3
            Return Math.Round(glassSqFt, 2)
        End Get
    End Property

    ''' <summary>
    ''' Counts the rounded height of any mitered side, positive or negative; by contrast, miterCount
    ''' counts only positive miters.
    ''' </summary>
    Public ReadOnly Property miterInch As Integer
        Get
            Dim mI As Integer
            If MiterL <> 0 Then mI = mI + RoundUpEven(PanelHeight)
            If MiterR <> 0 Then mI = mI + RoundUpEven(rightHeight)
            Return mI
        End Get
    End Property

    Public ReadOnly Property hingeCount As Integer
        Get
            ' Reading this reruns the whole count, so the hinge, hole and clamp figures always
            ' reflect the current lists.
            Call calcHolCount_Fab_Count()
            Return hng_Count
        End Get

    End Property

    Private Sub calcHolCount_Fab_Count()
        hol_Count = 0
        fab_Count = 0
        ' Hinges start from the hinge list size; a GTW_MM clamp below adds one more.
        hng_Count = mHinges.Length

        ' Handle holes: one needs both the bottom and edge distances, then one more for a span and
        ' one more for a T-bar span.
        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then hol_Count = hol_Count + 1
        If mHandles.mHandleSpan > 0 Then hol_Count = hol_Count + 1
        If mHandles.mTbarSpan > 0 Then hol_Count = hol_Count + 1

        For i = 0 To UBound(mClamps)
            ' Thumb and vee cutouts count as fabrication notches, not holes.
            If isThumbCutout(mClamps(i).mFabDetail) Or isVeeCutout(mClamps(i).mFabDetail) Then ' Thumbs, Vees, Holes
                fab_Count = fab_Count + 1
            ElseIf mClamps(i).mFabDetail = cutoutDetails.GTG_180_Oper Then
                ' The detail string is split on ", ", and its fifth field (index 4) decides: 0
                ' counts a hole, and above 0 counts a notch. The string must have at least five
                ' fields.
                Dim yParts As String() = Split(getCutoutDetails(mClamps(i).mFabDetail), ", ")
                If yParts(4) = 0 Then hol_Count = hol_Count + 1 'OPER 0-12 0-0 0
                If yParts(4) > 0 Then fab_Count = fab_Count + 1 'OPER 0-12 0-0   4
            ElseIf mClamps(i).mFabDetail = cutoutDetails.GTW_2O Then
                hol_Count = hol_Count + 2
            ElseIf mClamps(i).mFabDetail = cutoutDetails.GTW_MM Then
                hng_Count = hng_Count + 1 'LITE TO GTF LITE MIDPOINT
            Else
                hol_Count = hol_Count + 1 'SINGLE HOLE
            End If
        Next
        ' A bottom distance means a full set of four euro holes; otherwise each of the left and
        ' right edge values adds one hole.
        If mEuroHoles.mBtmDist > 0 Then hol_Count = hol_Count + 4
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mLeftEdge > 0 Then hol_Count = hol_Count + 1
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mRightEdge > 0 Then hol_Count = hol_Count + 1

    End Sub
    Public ReadOnly Property clampCount As Integer
        Get
            Call calcHolCount_Fab_Count()
            Return fab_Count
        End Get
    End Property

    Public ReadOnly Property holeCount As Integer
        Get
            Call calcHolCount_Fab_Count()
            Return hol_Count
        End Get

    End Property

    Public ReadOnly Property cornerNotch As Integer
        Get
            Return 2
        End Get
    End Property

    Public ReadOnly Property notchCount As Integer
        Get
            ' Reads two counting properties, so the count runs twice; the sum is hinges plus clamp
            ' notches.
            Return hingeCount + clampCount
        End Get

    End Property

    Public ReadOnly Property miterCount As Integer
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

    Public ReadOnly Property k_Count As Integer
        Get
            ' Counts the sides with a positive taper, in the same way miterCount does for miters.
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
            Dim pln As Integer
            ' Swiped edges have no polish. Any edgework not listed leaves pln at 0 before the
            ' corrections.
            If EdgeWork = mShowerUnit.edgeWork.Swiped Then
                Return 0
            Else
                If EdgeWork = mShowerUnit.edgeWork.Polished Then
                    ' Full polish adds the four long edges, bottom, left, top and right, each
                    ' rounded up to even; the step edges are not included.
                    pln = RoundUpEven(PanelWidth) + RoundUpEven(PanelHeight) + RoundUpEven(topWidth) + RoundUpEven(rightHeight)
                ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_T Then
                    pln = RoundUpEven(topWidth)
                ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_RV Then
                    pln = RoundUpEven(rightHeight)
                ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_LV Then
                    pln = RoundUpEven(PanelHeight)
                ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_2V Then
                    pln = RoundUpEven(PanelHeight) + RoundUpEven(rightHeight)
                End If
                ' A mitered side is removed only when the chosen edgework had added it, so the
                ' miter subtraction never takes off an edge that was not counted.
                If MiterL <> 0 And (EdgeWork = mShowerUnit.edgeWork.Polished Or EdgeWork = mShowerUnit.edgeWork.Polish_LV Or EdgeWork = mShowerUnit.edgeWork.Polish_2V) Then pln = pln - RoundUpEven(PanelHeight)
                If MiterR <> 0 And (EdgeWork = mShowerUnit.edgeWork.Polished Or EdgeWork = mShowerUnit.edgeWork.Polish_RV Or EdgeWork = mShowerUnit.edgeWork.Polish_2V) Then pln = pln - RoundUpEven(rightHeight)
                ' HandPolish (CInt of π·Radius/2) is subtracted, then π·Radius/2 is added back
                ' before CInt; with Radius 4, these are 6 and about 6.28.
                pln = pln - HandPolish
                pln = CInt(pln + (Math.PI * Radius / 2))
                Return RoundUpEven(pln)
            End If
        End Get
    End Property

    Public ReadOnly Property outOfSquare As Integer
        Get
            Dim x As Integer
            ' HandCut here always returns 0, so the result comes from whether any of the eight
            ' offsets is nonzero.
            If HandCut > 0 Then
                Return 0
            Else
                If PlumbL <> 0 Or PlumbR <> 0 Or PlumbRise1 <> 0 Or LevelSeat1 <> 0 Or PlumbRise2 <> 0 Or LevelSeat2 <> 0 Or LevelBtm <> 0 Or LevelTop <> 0 Then
                    x = 1
                End If
                Return x
            End If
        End Get
    End Property

    Public ReadOnly Property HandPolish As Integer
        Get
            If Radius > 0 Then
                ' A quarter of the circumference of the corner radius, rounded by CInt; for
                ' example, Radius 4 gives 6.28, which becomes 6.
                Return CInt(Math.PI * Radius / 2)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property HandCut As Integer
        Get
            Return 0
        End Get
    End Property


    Public ReadOnly Property nonStd_Cutouts As Integer
        Get
            Dim nonstd As Integer = 0

            ' Counts the Cutouts entries that isStandardCutoutDetail rejects when given their
            ' expanded details.
            For i = 0 To UBound(Cutouts)
                Dim det As String = Cutouts(i).Detail
                Dim std As Boolean = isStandardCutoutDetail(det, getCutoutDetails(det))
                If Not std Then
                    nonstd = nonstd + 1
                End If
            Next
            Return nonstd
        End Get
    End Property

    Public ReadOnly Property oversize As Integer
        Get

            ' Uses the rounded, minimum-3 area from glassSqFoot.
            If glassSqFoot >= 45 Then
                Return 1
            Else

                Return 0
            End If
        End Get

    End Property

    Public ReadOnly Property oversizeNORREVO As Boolean
        Get
            ' Width is the larger of the bottom and top widths; height is PanelHeight alone. For
            ' example, 80 by 90 is over (80 > 78, 90 > 84), while 80 by 80 is not.
            Dim w1 As Single = IIf(PanelWidth > topWidth, PanelWidth, topWidth) 'seam width
            Dim h1 As Single = PanelHeight
            If w1 > 78 And h1 > 84 Then
                Return True
            ElseIf w1 > 84 And h1 > 78 Then
                Return True
            Else
                Return False
            End If

        End Get
    End Property

    Public ReadOnly Property oversizeTruck As Boolean
        Get
            Dim w1 As Single = IIf(PanelWidth > topWidth, PanelWidth, topWidth) 'seam width
            Dim h1 As Single = PanelHeight
            ' Both sides must exceed 75; for example, 76 by 100 is true, but 74 by 100 is false.
            If w1 > 75 And h1 > 75 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property Radiused As Integer
        Get
            If Radius > 0 Then Return 1
            Return 0
        End Get
    End Property
    Public ReadOnly Property maxWidth As Single
        Get
            ' Returns the larger of baseWidth and topWidth. The 0 branch is reached only when
            ' neither comparison holds, as with a NaN width.
            If baseWidth() >= topWidth() Then
                Return baseWidth()
            ElseIf topWidth() > baseWidth() Then
                Return topWidth()
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property maxHeight As Single
        Get
            ' Returns the larger of vertHeight and PanelHeight, with the same NaN-only fallback to
            ' 0.
            If vertHeight() >= PanelHeight Then
                Return vertHeight()
            ElseIf PanelHeight > vertHeight() Then
                Return PanelHeight
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property shape As String
        Get

            ' Any plumb, level-top or level-bottom offset, or any taper, gives "". "0" is returned
            ' only when the computed widths and heights match exactly.
            If PlumbL <> 0 OrElse PlumbR <> 0 Then
                Return ""
            ElseIf LevelBtm <> 0 OrElse LevelTop <> 0 Then
                Return ""
            ElseIf TaperHR > 0 Or TaperHL > 0 Then
                Return ""
            ElseIf (baseWidth() = topWidth() And vertHeight() = PanelHeight) Then
                Return "0"
            End If
            Return ""
        End Get
    End Property
    Public ReadOnly Property gtEdgework As String
        Get
            ' Any polish or hand polish gives "PALL"; otherwise the result is "SEAM".
            If polishInch + HandPolish > 0 Then
                Return "PALL"
            End If
            Return "SEAM"
        End Get
    End Property

    Public ReadOnly Property gtProcess As String
        Get
            ' Builds codes with a trailing space each; for example, 2 holes and 3 notches, with no
            ' miter, taper or radius, give "2H 3N 1C ". "1C " is always appended.
            Dim proc As String = ""
            If holeCount > 0 Then proc = proc & String.Format("{0}H ", holeCount)
            If notchCount > 0 Then proc = proc & String.Format("{0}N ", notchCount)
            If miterCount > 0 Then proc = proc & String.Format("{0}M ", miterCount)
            If k_Count > 0 Then proc = proc & String.Format("{0}K ", k_Count)
            If Radius > 0 Then proc = proc & "1R "
            proc = proc + "1C "

            Return proc
        End Get
    End Property

#End Region

#Region "DXF  Stuff"

    Private Sub clearAxis()
        axisT = ""
        axisR = ""
        axisB = ""
        axisL = ""
    End Sub

    Private Sub DxfPanelPoints()
        ' The fab lists are emptied so repeated calls, one from DrawPanel and another from
        ' BuildDXF, do not pile up entries.
        clearAxis()
        dxfC = {}
        dxfH = {}
        dxfO = {}
        ' p1–p2 is the bottom edge and p3–p4 is the right edge. Their intersection ip becomes
        ' dxfF(4), the corner the panel would have without steps. For example, with PanelWidth 30,
        ' PanelHeight 72, steps 10/6 and 8/4, and no offsets, this is (40, 0).
        Dim p1 As PointF = New PointF(0, 0)                         'left
        Dim p2 As PointF = New PointF(PanelWidth, -LevelBtm)        'bottom
        Dim p3 As PointF = New PointF(topWidth - PlumbL, PanelHeight - LevelTop)        'top
        Dim p4 As PointF = New PointF(PanelWidth + PlumbRise1 + Seat1 + PlumbRise2 + Seat2, Rise1 + Rise2 - LevelBtm - LevelSeat1 - LevelSeat2)        'right bottom
        Dim ip As PointF = FindIntersection(p1, p2, p3, p4)
        dxfF(1) = New PointF(0, 0)
        dxfF(2) = New PointF(dxfF(1).X - PlumbL, dxfF(1).Y + PanelHeight)
        dxfF(3) = New PointF(dxfF(2).X + topWidth, dxfF(2).Y - LevelTop)
        dxfF(4) = ip

        ' Stepped outline from the origin: with the example sizes, 2 (0,72), 3 (40,72), 8 (30,0),
        ' 7 (30,10), 6 (36,10), 5 (36,18) and 4 (40,18).
        dxfP(1) = New PointF(0, 0)
        dxfP(2) = New PointF(dxfP(1).X - PlumbL, dxfP(1).Y + PanelHeight)
        dxfP(3) = New PointF(dxfP(2).X + topWidth, dxfP(2).Y - LevelTop)
        dxfP(8) = New PointF(dxfP(1).X + PanelWidth, dxfP(1).Y - LevelBtm)

        dxfP(7) = New PointF(dxfP(8).X + PlumbRise1, dxfP(8).Y + Rise1)
        dxfP(6) = New PointF(dxfP(7).X + Seat1, dxfP(7).Y - LevelSeat1)
        dxfP(5) = New PointF(dxfP(6).X + PlumbRise2, dxfP(6).Y + Rise2)
        dxfP(4) = New PointF(dxfP(5).X + Seat2, dxfP(5).Y - LevelSeat2)
        ' dxfR(1) lies Radius below the top-left corner, and dxfR(3) lies Radius to its right.
        dxfR(1) = New PointF(dxfP(2).X, dxfP(2).Y - Radius)
        dxfR(2) = New PointF(dxfP(2).X + (Radius + 2), dxfP(2).Y - (Radius + 2))
        dxfR(3) = New PointF(dxfP(2).X + Radius, dxfP(2).Y)

        ' Fab positions are taken before any transform, so every rotation and shift below must
        ' also be applied to dxfH, dxfC and dxfO to keep them aligned with the outline.
        setHingeDXF()
        setClampDXF()
        setHolesDXF()
        axisL = "X"
        axisT = "Y"
        ' The value is π/2. Angle is reused below to hold shift distances as well as angles.
        Dim Angle As Double = 1.5707963267948966
        dxfP = Array.ConvertAll(Of PointF, PointF)(dxfP, Function(p) Rotate(p, Angle))
        dxfF = Array.ConvertAll(Of PointF, PointF)(dxfF, Function(p) Rotate(p, Angle))
        dxfR = Array.ConvertAll(Of PointF, PointF)(dxfR, Function(p) Rotate(p, Angle))
        rotateDxfFab(dxfH, Angle)
        rotateDxfFab(dxfC, Angle)
        rotateDxfFab(dxfO, Angle)

        Angle = 0
        ' Shifts everything right only when the top-left corner lies left of the bottom-left
        ' corner after the turn.
        If dxfF(2).X < dxfF(1).X Then Angle = -dxfP(2).X
        dxfP = Array.ConvertAll(Of PointF, PointF)(dxfP, Function(p) ShiftX(p, Angle))
        dxfF = Array.ConvertAll(Of PointF, PointF)(dxfF, Function(p) ShiftX(p, Angle))
        dxfR = Array.ConvertAll(Of PointF, PointF)(dxfR, Function(p) ShiftX(p, Angle))
        shiftXDxfFab(dxfH, Angle)
        shiftXDxfFab(dxfC, Angle)
        shiftXDxfFab(dxfO, Angle)

        Angle = 0
        ' With a plumb left edge, the whole set is rotated to line up the left edge, then moved so
        ' dxfF(2) sits at Y 0.
        If PlumbL <> 0 Then
            Angle = DXFFunctions.Angle(dxfF(2), dxfF(1))
            dxfP = Array.ConvertAll(Of PointF, PointF)(dxfP, Function(p) Rotate(p, Angle))
            dxfF = Array.ConvertAll(Of PointF, PointF)(dxfF, Function(p) Rotate(p, Angle))
            dxfR = Array.ConvertAll(Of PointF, PointF)(dxfR, Function(p) Rotate(p, Angle))
            rotateDxfFab(dxfO, Angle)
            rotateDxfFab(dxfC, Angle)
            rotateDxfFab(dxfH, Angle)

            Angle = 0
            If dxfF(2).Y <> 0 Then Angle = -dxfF(2).Y
            dxfP = Array.ConvertAll(Of PointF, PointF)(dxfP, Function(p) ShiftY(p, Angle))
            dxfF = Array.ConvertAll(Of PointF, PointF)(dxfF, Function(p) ShiftY(p, Angle))
            dxfR = Array.ConvertAll(Of PointF, PointF)(dxfR, Function(p) ShiftY(p, Angle))
            shiftYDxfFab(dxfO, Angle)
            shiftYDxfFab(dxfC, Angle)
            shiftYDxfFab(dxfH, Angle)
            Angle = 0
        End If

        Angle = 0
        ' A last shift applies when the top-right corner lies left of the top-left corner.
        If dxfF(3).X < dxfF(2).X Then Angle = -dxfF(3).X
        dxfP = Array.ConvertAll(Of PointF, PointF)(dxfP, Function(p) ShiftX(p, Angle))
        dxfF = Array.ConvertAll(Of PointF, PointF)(dxfF, Function(p) ShiftX(p, Angle))
        dxfR = Array.ConvertAll(Of PointF, PointF)(dxfR, Function(p) ShiftX(p, Angle))
        shiftXDxfFab(dxfO, Angle)
        shiftXDxfFab(dxfC, Angle)
        shiftXDxfFab(dxfH, Angle)
        Angle = 0

        'If this is a shower guard, Then there are no external references to show On the dXf
        If InStr(GlassColor, "Shower Guard") > 0 Then
            clearAxis()
        End If
    End Sub

    Private Sub setHingeDXF()
        ' Only left-edge hinges measured from the bottom or the top are placed; AlongE is given
        ' the corner the offset is measured from first.
        For i As Integer = 0 To UBound(mHinges)
            If mHinges(i).mHingeLocation = PanelEdges.LeftEdge And mHinges(i).mOffsetFrom = PanelEdges.BtmEdge Then
                Dim a As PointF = AlongE(dxfP(1), dxfP(2), mHinges(i).mHingeOffset)
                addDXFHinge(a, DXFFab.side.left, mHinges(i).mFabDetail)
            ElseIf mHinges(i).mHingeLocation = PanelEdges.LeftEdge And mHinges(i).mOffsetFrom = PanelEdges.TopEdge Then
                Dim a As PointF = AlongE(dxfP(2), dxfP(1), mHinges(i).mHingeOffset)
                addDXFHinge(a, DXFFab.side.left, mHinges(i).mFabDetail)
            End If
        Next
    End Sub
    Private Sub setClampDXF()
        ' Each pair maps to one outline segment, starting at the corner named by mOffsetFrom. Seat
        ' edges are tagged bottom, and rise and right edges are tagged right. Pairs not listed are
        ' skipped.
        For i As Integer = 0 To UBound(mClamps)
            If mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                Dim a As PointF = AlongE(dxfP(1), dxfP(8), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.R1Edge Then
                Dim a As PointF = AlongE(dxfP(8), dxfP(1), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                Dim a As PointF = AlongE(dxfP(1), dxfP(2), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.left, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                Dim a As PointF = AlongE(dxfP(2), dxfP(1), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.left, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                Dim a As PointF = AlongE(dxfP(2), dxfP(3), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.top, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                Dim a As PointF = AlongE(dxfP(3), dxfP(2), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.top, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                Dim a As PointF = AlongE(dxfP(3), dxfP(4), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.right, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.S2Edge Then
                Dim a As PointF = AlongE(dxfP(4), dxfP(3), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.right, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S2Edge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                Dim a As PointF = AlongE(dxfP(4), dxfP(5), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S2Edge And mClamps(i).mOffsetFrom = PanelEdges.R2Edge Then
                Dim a As PointF = AlongE(dxfP(5), dxfP(4), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R2Edge And mClamps(i).mOffsetFrom = PanelEdges.S2Edge Then
                Dim a As PointF = AlongE(dxfP(5), dxfP(6), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.right, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R2Edge And mClamps(i).mOffsetFrom = PanelEdges.S1Edge Then
                Dim a As PointF = AlongE(dxfP(6), dxfP(5), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.right, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S1Edge And mClamps(i).mOffsetFrom = PanelEdges.R2Edge Then
                Dim a As PointF = AlongE(dxfP(6), dxfP(7), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S1Edge And mClamps(i).mOffsetFrom = PanelEdges.R1Edge Then
                Dim a As PointF = AlongE(dxfP(7), dxfP(6), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R1Edge And mClamps(i).mOffsetFrom = PanelEdges.S1Edge Then
                Dim a As PointF = AlongE(dxfP(7), dxfP(8), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.right, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R1Edge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                Dim a As PointF = AlongE(dxfP(8), dxfP(7), mClamps(i).mHardwareOffset)
                addDXFClamp(a, DXFFab.side.right, mClamps(i).mFabDetail)
            End If
        Next
    End Sub
    Private Sub setHolesDXF()
        ' Joined with ", " into "edge distance, hole size, 0, 0, 0"; slot 0 and slot 1 are
        ' reassigned before each use.
        Dim details(4) As String
        details(1) = mHandles.mHoleSize 'handle holes
        details(2) = 0
        details(3) = 0
        details(4) = 0
        ' The first handle hole is placed mHandleFromBtm up the left edge.
        If mHandles.mHandleFromEdge > 0 And mHandles.mHandleFromBtm > 0 Then
            'handle 1
            Dim a As PointF = AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm)
            details(0) = mHandles.mHandleFromEdge
            addDXFOther(a, DXFFab.side.left, Join(details, ", "))
        End If
        ' The second hole is placed one span higher; this test does not check that the first hole
        ' was placed.
        If mHandles.mHandleSpan > 0 Then
            'handle 2
            Dim a As PointF = AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            details(0) = mHandles.mHandleFromEdge
            addDXFOther(a, DXFFab.side.left, Join(details, ", "))
        End If
        ' The T-bar hole shares the second hole's height, and its edge distance is increased by
        ' the T-bar span.
        If mHandles.mTbarSpan > 0 Then
            'handle 3
            Dim a As PointF = AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            details(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
            addDXFOther(a, DXFFab.side.left, Join(details, ", "))
        End If

        ' Bottom euro holes sit on the top edge, measured from each end, with a depth of top plus
        ' bottom distance. Slot 1 is overwritten with the bottom hole size.
        If mEuroHoles.mBtmHole > 0 Then
            details(1) = mEuroHoles.mBtmHole 'euro holes
            Dim a As PointF = AlongE(dxfP(2), dxfP(3), mEuroHoles.mLeftEdge)
            details(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(a, DXFFab.side.top, Join(details, ", "))
            a = AlongE(dxfP(3), dxfP(2), mEuroHoles.mRightEdge)
            details(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(a, DXFFab.side.top, Join(details, ", "))
        End If
        ' Top euro holes need their own edge value to be placed, and use only the top distance.
        If mEuroHoles.mTopHole > 0 Then
            details(1) = mEuroHoles.mTopHole 'euro holes
            If mEuroHoles.mLeftEdge > 0 Then
                Dim a As PointF = AlongE(dxfP(2), dxfP(3), mEuroHoles.mLeftEdge)
                details(0) = mEuroHoles.mTopDist
                addDXFOther(a, DXFFab.side.top, Join(details, ", "))
            End If
            If mEuroHoles.mRightEdge > 0 Then
                Dim a As PointF = AlongE(dxfP(3), dxfP(2), mEuroHoles.mRightEdge)
                details(0) = mEuroHoles.mTopDist
                addDXFOther(a, DXFFab.side.top, Join(details, ", "))
            End If
        End If
    End Sub

    Private Sub addDXFClamp(location As PointF, direction As DXFFab.side, detail As String)
        ' Grows the list by one with ReDim Preserve and writes the new last slot; the same pattern
        ' is used for hinges and other holes.
        Dim l As Integer = UBound(dxfC) + 1
        ReDim Preserve dxfC(l)
        dxfC(l) = New DXFFab(location, direction, detail)
    End Sub

    Private Sub addDXFHinge(location As PointF, direction As DXFFab.side, detail As String)
        Dim l As Integer = UBound(dxfH) + 1
        ReDim Preserve dxfH(l)
        dxfH(l) = New DXFFab(location, direction, detail)
    End Sub

    Private Sub addDXFOther(location As PointF, direction As DXFFab.side, detail As String)
        Dim l As Integer = UBound(dxfO) + 1
        ReDim Preserve dxfO(l)
        dxfO(l) = New DXFFab(location, direction, detail)
    End Sub

    Public Sub BuildDXF(ByRef File As String, show As Boolean)

        Dim gThick As Single = Decm(GlassThick)
        ' Points are recomputed here, so the file reflects the current measurements even if
        ' nothing was drawn.
        DxfPanelPoints()
        StartDXF(File)
        ' The panel entity is the four-corner dxfF outline; the steps are added as separate corner
        ' entities below.
        AddDXF_Entity(DXF_Panel(dxfF))
        If Radius > 0 Then
            AddDXF_Entity(DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))
        End If

        ' And binds tighter than Or, so this reads as (Seat2>15 And Rise2>30) Or (Seat2>30 And
        ' Rise2>15). For example, Seat2 20 and Rise2 35 give B1 28 along the right edge from
        ' dxfF(4) and S1 13 along the bottom, and c pairs B1's X with S1's Y.
        If Seat2 > 15 And Rise2 > 30 Or Seat2 > 30 And Rise2 > 15 Then
            Dim B1 As PointF = AlongE(dxfF(4), dxfF(3), Rise2 - 7)
            Dim S1 As PointF = AlongE(dxfF(4), dxfF(1), Seat2 - 7)
            Dim c As PointF = New PointF(B1.X, S1.Y)
            AddDXF_Entity(DXF_Corner_UpperRight(B1, c, S1, gThick))
        ElseIf Seat1 + Seat2 > 15 And Rise1 > 30 Or Seat1 + Seat2 > 30 And Rise1 > 15 Then
            Dim B1 As PointF = AlongE(dxfF(4), dxfF(3), Rise1 - 7)
            Dim S1 As PointF = AlongE(dxfF(4), dxfF(1), Seat1 + Seat2 - 7)
            Dim c As PointF = New PointF(B1.X, S1.Y)
            AddDXF_Entity(DXF_Corner_UpperRight(B1, c, S1, gThick))
        End If

        ' The step profile is always emitted from the five corners, dxfP(4) to dxfP(8).
        AddDXF_Entity(DXF_DblCorner_UpperRight(dxfP(4), dxfP(5), dxfP(6), dxfP(7), dxfP(8), gThick))

        ' Clamp and hinge details are cutout keys, so they go through getCutoutDetails.
        For i As Integer = 0 To UBound(dxfC)
            AddDXF_Entity(DXF_Clamp(dxfC(i).fabDirection, dxfC(i).fabLocation, getCutoutDetails(dxfC(i).fabDetail), dxfC(i).OriginalSide))
        Next
        For i As Integer = 0 To UBound(dxfH)
            AddDXF_Entity(DXF_Hinge(dxfH(i).fabDirection, dxfH(i).fabLocation, getCutoutDetails(dxfH(i).fabDetail)))
        Next

        ' These details are already the joined lists built in setHolesDXF, so they are passed as
        ' they are.
        For i As Integer = 0 To UBound(dxfO)
            AddDXF_Entity(DXF_Clamp(dxfO(i).fabDirection, dxfO(i).fabLocation, dxfO(i).fabDetail, dxfO(i).OriginalSide))
        Next

        CompleteDXf(show)

    End Sub

#End Region


End Class
