' Draws, costs and exports a glass panel that has a stepped notch cut from its bottom-left corner.
' DrawPanel builds the DXF coordinates first, which also sets the axis labels. It then fills frm
' with a fixed schematic outline and derives det by nudging the corners that have outages, and
' every later drawing step places its marks on det or frm. The dimension helpers derive the top
' width, the left height and the outer extents from the entered measurements, and the
' fab-statistics properties reuse them for area, polish, counts and process codes. BuildDXF
' rebuilds the points, places clamp, hinge and hole records on the untransformed edges, moves them
' together with the outline, and emits entities between StartDXF and CompleteDXf.
Imports System.Drawing.Drawing2D

Public Class cDrawLeftNch : Inherits cDrawLeftPnl
    ''' <summary>
    ''' Seat1 is the horizontal step of the notch and Rise1 its vertical step; LevelSeat1 and
    ''' PlumbRise1 are the outages on those steps, and they feed topWidth, LeftHeight and the DXF
    ''' corner points.
    ''' </summary>
    Public Seat1, Rise1, LevelSeat1, PlumbRise1 As Single

    ''' <summary>
    ''' frm holds the fixed screen schematic, det the same corners after xShift and yShift, and len
    ''' the ends of the dimension lines; index 0 of frm and det repeats index 1, so the seven-point
    ''' polygons start and end on the top-right corner.
    ''' </summary>
    Private frm(6), det(6), len(12) As Point
    ''' <summary>
    ''' Written by glassSqFoot before its result is rounded to two places.
    ''' </summary>
    Private glassSqFt As Single
    ''' <summary>
    ''' Reset and rebuilt on every call to calcHolCount_Fab_Count.
    ''' </summary>
    Private hol_Count, fab_Count, hng_Count As Integer

    ''' <summary>
    ''' dxfF is the un-notched four-corner blank (indices 1 to 4) and dxfP the six notched corners
    ''' (1 to 6); index 0 of each is not read.
    ''' </summary>
    Private dxfF(4), dxfP(6) As PointF
    ''' <summary>
    ''' Clamp, hinge and other-hole fab records, emptied at the start of DxfPanelPoints and grown
    ''' one record at a time by the addDXF helpers.
    ''' </summary>
    Private dxfC(-1), dxfH(-1), dxfO(-1) As DXFFab
    ''' <summary>
    ''' Three points of the top-right radius arc, indices 1 to 3.
    ''' </summary>
    Private dxfR(3) As PointF
    ''' <summary>
    ''' Axis letters shown on in-house schematics; set in DxfPanelPoints and cleared again for
    ''' Shower Guard glass.
    ''' </summary>
    Private axisT As String = ""
    Private axisR As String = ""
    Private axisB As String = ""
    Private axisL As String = ""

#Region "Draw Panel"
    ''' <summary>
    ''' Order matters here. DxfPanelPoints runs first so the axis letters exist before
    ''' drawDimensions, drawBasicPanel must fill frm before drawDetailPanel derives det from it, and
    ''' each later step reads det or frm. The bug mark goes at det(5), the left end of the bottom
    ''' edge, by default, or at det(6), the bottom-right corner, for the opposite option.
    ''' </summary>
    Public Sub DrawPanel(ByRef grf As Graphics)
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
        If BugOption = mShowerUnit.BugOptions.default Then
            BugMark(grf, det(5), False)
        ElseIf BugOption = mShowerUnit.BugOptions.oposite Then
            BugMark(grf, det(6), True)
        End If
        DrawOptHelp(grf, baseWidth, vertHeight, True)
    End Sub

    ''' <summary>
    ''' The schematic is always 200 by 450 pixels, with the notch 75 wide and 200 tall at lower
    ''' left, whatever the real sizes; measured values appear only in labels. With a radius, only
    ''' the left edge, seat, rise and bottom are dashed, and the top and right edges are not drawn.
    ''' </summary>
    Public Sub drawBasicPanel(ByRef grf As Graphics)
        Dim wh As Pen = New Pen(Color.Black, 1)
        wh.DashStyle = DashStyle.DashDot

        frm(2) = New Point(100, 100)
        frm(1) = New Point(300, 100)
        frm(3) = New Point(100, 350)
        frm(4) = New Point(175, 350)
        frm(5) = New Point(175, 550)
        frm(6) = New Point(300, 550)
        frm(0) = frm(1)

        If Radius = 0 Then
            grf.DrawPolygon(wh, frm)
        Else
            grf.DrawLine(wh, frm(2), frm(3))
            grf.DrawLine(wh, frm(3), frm(4))
            grf.DrawLine(wh, frm(4), frm(5))
            grf.DrawLine(wh, frm(5), frm(6))

        End If
        wh.Dispose()
    End Sub

    ''' <summary>
    ''' Returns a 10-pixel horizontal nudge that exaggerates a plumb outage at a schematic corner.
    ''' Point 1 follows the sign of PlumbR, point 2 the opposite sign of PlumbL, and point 4 the
    ''' opposite sign of PlumbRise1. Any other point, or a zero outage, leaves the function's
    ''' default of 0. PlumbR = 0.25 moves det(1) from (300,100) to (310,100).
    ''' </summary>
    Private Function xShift(ByVal pt As Integer) As Integer
        Dim shi As Integer = 10
        If pt = 1 Then
            If PlumbR > 0 Then xShift = shi
            If PlumbR < 0 Then xShift = -shi
        ElseIf pt = 2 Then
            If PlumbL > 0 Then xShift = -shi
            If PlumbL < 0 Then xShift = shi
        ElseIf pt = 4 Then
            If PlumbRise1 > 0 Then xShift = -shi
            If PlumbRise1 < 0 Then xShift = shi
        End If
    End Function
    ''' <summary>
    ''' Vertical counterpart: points 2, 3 and 5 move 10 pixels down (positive y on screen) for a
    ''' positive LevelTop, LevelSeat1 or LevelBtm and up for a negative one; every other point gets
    ''' 0.
    ''' </summary>
    Private Function yShift(ByVal pt As Integer) As Integer
        Dim shi As Integer = 10
        If pt = 2 Then
            If LevelTop > 0 Then yShift = shi
            If LevelTop < 0 Then yShift = -shi
        ElseIf pt = 3 Then
            If LevelSeat1 > 0 Then yShift = shi
            If LevelSeat1 < 0 Then yShift = -shi
        ElseIf pt = 5 Then
            If LevelBtm > 0 Then yShift = shi
            If LevelBtm < 0 Then yShift = -shi
        End If
    End Function
    ''' <summary>
    ''' Builds det from frm plus the nudges and draws it as the solid 2-pixel outline over the
    ''' dashed frame. With a radius, rd is the side of the arc box in pixels, ten per unit of
    ''' Radius. The top-right corner is then replaced by a quarter arc, and the top line starts and
    ''' the right line ends half a box from the fixed corner (300,100), so det(1) is not used.
    ''' </summary>
    Public Sub drawDetailPanel(ByRef grf As Graphics)
        Dim bl As New Pen(Color.Black, 2)
        bl.DashStyle = DashStyle.Solid

        det(1) = New Point(frm(1).X + xShift(1), frm(1).Y + yShift(1))
        det(0) = New Point(det(1).X, det(1).Y)
        det(2) = New Point(frm(2).X + xShift(2), frm(2).Y + yShift(2))
        det(3) = New Point(frm(3).X + xShift(3), frm(3).Y + yShift(3))
        det(4) = New Point(frm(4).X + xShift(4), frm(4).Y + yShift(4))
        det(5) = New Point(frm(5).X + xShift(5), frm(5).Y + yShift(5))
        det(6) = New Point(frm(6).X + xShift(6), frm(6).Y + yShift(6))

        If Radius = 0 Then
            grf.DrawPolygon(bl, det)
        Else
            Dim rd, rx As Single
            rd = Radius * 10
            ' Radius 4 gives rd = 40: the arc box spans x 260 to 300 and y 100 to 140, and the arc
            ' runs from (280,100) to (300,120), where the two straight edges meet it.
            rx = 300 - rd / 2
            grf.DrawLine(bl, New Point(rx, 100), det(2))
            grf.DrawLine(bl, det(2), det(3))
            grf.DrawLine(bl, det(3), det(4))
            grf.DrawLine(bl, det(4), det(5))
            grf.DrawLine(bl, det(5), det(6))
            grf.DrawLine(bl, det(6), New Point(300, 100 + rd / 2))
            grf.DrawArc(bl, 300 - rd, 100, rd, rd, 270, 90)

            ' The radius label sits just inside the corner, an eighth of the box in from each
            ' side.
            DrawTextRight(grf, New Point(300 - rd / 8, 100 + rd / 8), "R" & Radius, True, Nothing)
        End If
        bl.Dispose()
    End Sub
    Private Sub drawMiterVert(ByRef grf As Graphics)
        ' Each vertical edge gets its miter description first. A Flat Polish note follows on a
        ' vertical side that the polish option covers and that has no miter, and top-only polish
        ' labels the top edge.
        DrawTextRightVertical(grf, det(6), det(1), LongMiterDesc(MiterR))
        DrawTextLeftVertical(grf, det(2), det(3), LongMiterDesc(MiterL))

        If (EdgeWork = mShowerUnit.edgeWork.Polish_2V Or EdgeWork = mShowerUnit.edgeWork.Polish_RV) And MiterR = 0 Then
            DrawTextRightVertical(grf, det(6), det(1), "Flat Polish")
        End If
        If (EdgeWork = mShowerUnit.edgeWork.Polish_2V Or EdgeWork = mShowerUnit.edgeWork.Polish_LV) And MiterL = 0 Then
            DrawTextLeftVertical(grf, det(2), det(3), "Flat Polish")
        End If

        If EdgeWork = mShowerUnit.edgeWork.Polish_T Then
            DrawTextHorizontal(grf, det(1), det(2), "Flat Polish")
        End If
    End Sub
#End Region

#Region "Dimensions"
    ''' <summary>
    ''' Top edge length: the bottom width plus both top-corner plumb outages, the rise outage and
    ''' the seat. With PanelWidth 24, Seat1 12 and no outages it is 36.
    ''' </summary>
    Public Function topWidth() As Single
        topWidth = PlumbR + PanelWidth + PlumbRise1 + Seat1 + PlumbL
    End Function
    ''' <summary>
    ''' Left edge length, from the top corner down to the seat: PanelHeight less Rise1, adjusted by
    ''' the top, bottom and seat level outages. PanelHeight 72 and Rise1 20 with no outages give 52.
    ''' </summary>
    Public Function LeftHeight() As Single
        LeftHeight = -LevelTop + PanelHeight + LevelBtm + LevelSeat1 - Rise1
    End Function
    ''' <summary>
    ''' Bottom-side extent: PanelWidth, PlumbRise1 and Seat1, corrected for the left plumb outage
    ''' scaled by Rise1 / LeftHeight, the share by which the leaning left edge shifts when extended
    ''' down over the rise. A negative PlumbL widens it and any other value narrows it. With 24, 12,
    ''' Rise1 20, LeftHeight 52 and PlumbL 0.5, Round16 of 0.192 comes off 36.
    ''' </summary>
    Private Function baseWidth() As Single
        Dim bottom, floC, floW As Double
        bottom = PanelWidth + PlumbRise1 + Seat1
        floC = Rise1 / LeftHeight()
        floW = mGlobal.Round16(Math.Abs(PlumbL * floC))

        baseWidth = bottom + IIf(PlumbL < 0, floW, -floW)
    End Function
    ''' <summary>
    ''' Left-side extent: LeftHeight with the seat outage removed and Rise1 added back, corrected
    ''' for the bottom level outage scaled by Seat1 / PanelWidth. A negative LevelBtm lowers it and
    ''' any other value raises it.
    ''' </summary>
    Private Function vertHeight() As Single
        Dim side, floC, floW As Double
        side = LeftHeight() - LevelSeat1 + Rise1
        floC = Seat1 / PanelWidth
        floW = mGlobal.Round16(Math.Abs(LevelBtm * floC))

        vertHeight = side + IIf(LevelBtm < 0, -floW, floW)
    End Function
    Public Sub drawDimensions(ByRef grf As Graphics)
        ' Dimension lines sit at fixed screen spots. The top line is 40 pixels above the panel,
        ' and its ends follow the nudged top corners. The left side is split into the left height
        ' (100 to 350) and the rise (350 to 550), the bottom into the seat and the bottom width,
        ' and the right height is at x 380. Only the labels carry real values.
        len(1) = New Point(100 + xShift(2), 60)
        len(2) = New Point(300 + xShift(1), 60)
        len(3) = New Point(20, 100)
        len(4) = New Point(20, 350)
        len(5) = New Point(20, 350)
        len(6) = New Point(20, 550)
        len(7) = New Point(100, 600)
        len(8) = New Point(175, 600)
        len(9) = New Point(175, 600)
        len(10) = New Point(300, 600)
        len(11) = New Point(380, 100)
        len(12) = New Point(380, 550)

        addLineWithArrowsAndLabel(grf, len(1), len(2), topWidth, frm(1))
        addLineWithArrowsAndLabel(grf, len(3), len(4), LeftHeight, frm(1))
        addLineWithArrowsAndLabel(grf, len(5), len(6), Rise1, frm(1))
        addLineWithArrowsAndLabel(grf, len(7), len(8), Seat1, frm(1))
        addLineWithArrowsAndLabel(grf, len(9), len(10), PanelWidth, frm(1))
        addLineWithArrowsAndLabel(grf, len(11), len(12), PanelHeight, frm(1))

        ' Axis letters appear only for in-house drawings, in red at the middle of each side.
        If inhouse Then
            Dim FontAxis As New Font("Arial", 12, FontStyle.Bold)
            DrawTextCentered(grf, 200, 65, axisT, False, FontAxis, red)
            DrawTextCentered(grf, 370, 325, axisR, False, FontAxis, red)
            DrawTextCentered(grf, 200, 580, axisB, False, FontAxis, red)
            DrawTextCentered(grf, 30, 325, axisL, False, FontAxis, red)
            FontAxis.Dispose()
        End If
    End Sub
#End Region

#Region "Outages"
    ''' <summary>
    ''' Labels each nonzero outage at the schematic corner it applies to. PlumbL and LevelTop both
    ''' attach to frm(2); the level label carries a -T suffix and a False final flag, and that is
    ''' what separates the two there.
    ''' </summary>
    Public Sub drawOutages(ByRef grf As Graphics)
        Dim pt As Point

        'Top Right
        If PlumbR <> 0 Then
            pt = New Point(frm(1))
            addOutageLabelRight(grf, pt, Frac(PlumbR) & "", True)
        End If

        'Top Left
        If PlumbL <> 0 Then
            pt = New Point(frm(2))
            addOutageLabelLeft(grf, pt, Frac(PlumbL) & "", True)
        End If

        'Left Plumb
        If LevelTop <> 0 Then
            pt = New Point(frm(2))
            addOutageLabelLeft(grf, pt, Frac(LevelTop) & "-T", False)
        End If

        'Seat1 Left
        If LevelSeat1 <> 0 Then
            pt = New Point(frm(3))
            addOutageLabelLeft(grf, pt, Frac(LevelSeat1) & "", True)
        End If

        'Right Rise1
        If PlumbRise1 <> 0 Then
            pt = New Point(frm(4))
            addOutageLabelRight(grf, pt, Frac(PlumbRise1) & "", True)
        End If

        'Btm Left
        If LevelBtm <> 0 Then
            pt = New Point(frm(5))
            addOutageLabelLeft(grf, pt, Frac(LevelBtm) & "", True)
        End If
    End Sub
#End Region

#Region "Panel Radius and Detail"
    Private Sub drawMiters(ByRef grf As Graphics)
        Dim gray As New Pen(Color.Black, 1)
        gray.DashStyle = DashStyle.Solid
        Dim wh As New Pen(Color.Black, 1)
        wh.DashStyle = DashStyle.Dash
        Dim pt1, pt2 As Point

        If MiterR <> 0 Then
            pt1 = New Point(det(1).X - 5, det(1).Y)
            pt2 = New Point(det(6).X - 5, det(6).Y)
            If MiterR > 0 Then grf.DrawLine(wh, pt1, pt2)
            If MiterR < 0 Then grf.DrawLine(gray, pt1, pt2)
        End If

        If MiterL <> 0 Then
            pt1 = New Point(det(2).X + 5, det(2).Y)
            pt2 = New Point(det(3).X + 5, det(3).Y)
            If MiterL > 0 Then grf.DrawLine(wh, pt1, pt2)
            If MiterL < 0 Then grf.DrawLine(gray, pt1, pt2)
        End If
        gray.Dispose()
        wh.Dispose()
    End Sub

#Region "Hinges"
    Private Sub drawPanelHinges(ByRef grf As Graphics)
        ' Hinges go only on the right edge, from det(1) at the top to det(6) at the bottom, with
        ' the midpoint of that edge passed as well.
        Dim mid As Point = midPt(det(1), det(6))
        drawHinges(grf, Me, det(1), mid, det(6), False)
    End Sub
#End Region

#Region "Clamps"
    Private Sub drawClamps(ByRef grf As Graphics)
        ' The clamp's edge and reference edge pick the pair of det corners to draw between, with
        ' the lower or left end first. They also pick the edge length to scale against: LeftHeight
        ' for the left edge, Rise1 for the rise, PanelHeight for the right, topWidth for the top,
        ' Seat1 for the seat and PanelWidth for the bottom. An edge matches at most one branch
        ' across both chains, and pairs not listed draw nothing.
        Dim pt, [of] As Single
        Dim typ As String
        For i = 0 To UBound(mClamps)
            pt = mClamps(i).mHardwareOffset
            typ = CInt(mClamps(i).mFabDetail)

            If mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                [of] = LeftHeight()
                drawClampVertNew(grf, [of], pt, det(3), det(2), True, True, typ)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.S1Edge Then
                [of] = LeftHeight()
                drawClampVertNew(grf, [of], pt, det(3), det(2), True, False, typ)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R1Edge And mClamps(i).mOffsetFrom = PanelEdges.S1Edge Then
                drawClampVertNew(grf, Rise1, pt, det(5), det(4), True, True, typ)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R1Edge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                drawClampVertNew(grf, Rise1, pt, det(5), det(4), True, False, typ)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                drawClampVertNew(grf, PanelHeight, pt, det(6), det(1), False, True, typ)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                drawClampVertNew(grf, PanelHeight, pt, det(6), det(1), False, False, typ)
            End If

            If mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                [of] = topWidth()
                drawClampHorzNew(grf, [of], pt, det(2), det(1), True, True, typ)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                [of] = topWidth()
                drawClampHorzNew(grf, [of], pt, det(2), det(1), True, False, typ)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S1Edge And mClamps(i).mOffsetFrom = PanelEdges.R1Edge Then
                drawClampHorzNew(grf, Seat1, pt, det(3), det(4), False, False, typ)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S1Edge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                drawClampHorzNew(grf, Seat1, pt, det(3), det(4), False, True, typ)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                drawClampHorzNew(grf, PanelWidth, pt, det(5), det(6), False, False, typ)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.R1Edge Then
                drawClampHorzNew(grf, PanelWidth, pt, det(5), det(6), False, True, typ)
            End If
        Next
    End Sub
#End Region

#Region "Euro Holes"
    Public Sub drawEuro(ByRef grf As Graphics)
        ' Euro holes are placed against the top edge, from det(2) to det(1).
        drawEuroHoles(grf, Me, det(2), det(1))
    End Sub
#End Region

#Region "Handle pulls"
    Private Sub drawHandle(ByRef grf As Graphics)
        ' Handle holes are placed from the midpoint of the right edge, with the fixed bottom-right
        ' frame corner as the second reference.
        Dim mid As Point = midPt(det(1), det(6))
        drawHandleHoles(grf, Me, mid, frm(6), True)
    End Sub
#End Region

#End Region

#Region "Fab Statistics"
    Public ReadOnly Property panelName() As String
        Get
            panelName = "Left Notch"
        End Get
    End Property
    Public ReadOnly Property glassWeight() As Single
        Get
            Dim weight As Single
            ' Weight follows the billable area, so the notch and the 3 sq ft minimum both count
            ' toward it.
            weight = glassSqFoot * SqFtWeight(GlassThick)
            glassWeight = Math.Round(weight, 2)
        End Get
    End Property
    ''' <summary>
    ''' Billable area is the bounding rectangle of maxWidth by maxHeight, each rounded with
    ''' RoundUpEven. The notch is not subtracted, and anything under 3 sq ft is charged as 3.
    ''' Rounded sides of 36 and 72 give 2592 / 144 = 18, while 10 and 20 give 1.39, raised to 3. The
    ''' result is also stored in glassSqFt.
    ''' </summary>
    Public ReadOnly Property glassSqFoot() As Single
        Get
            Dim PWidth, PHeight As Integer
            PWidth = RoundUpEven(maxWidth)
            PHeight = RoundUpEven(maxHeight)
            glassSqFt = ((PWidth * PHeight) / 144)
            If glassSqFt < 3 Then glassSqFt = 3

            glassSqFoot = Math.Round(glassSqFt, 2)
        End Get
    End Property
    Public ReadOnly Property miterInch() As Integer
        Get
            ' Inches of mitred edge: a nonzero miter of either sign adds that side's length
            ' rounded with RoundUpEven, LeftHeight on the left and PanelHeight on the right.
            If MiterL <> 0 Then miterInch += RoundUpEven(LeftHeight)
            If MiterR <> 0 Then miterInch += RoundUpEven(PanelHeight)
        End Get
    End Property
    Public ReadOnly Property hingeCount() As Integer
        Get
            ' Recounts before reading, because calcHolCount_Fab_Count also adds GTW_MM clamps to
            ' the hinge total.
            calcHolCount_Fab_Count()
            hingeCount = hng_Count
        End Get
    End Property
    Private Sub calcHolCount_Fab_Count()
        ' Rebuilds the hole, fab and hinge totals from scratch on each call, so the count
        ' properties reflect current hardware. A handle adds up to three holes: the pull position,
        ' its span and a T-bar. Clamps become fabs (thumb or vee cutouts), holes or extra hinges.
        ' Euro holes count 4 when a bottom distance is set, otherwise one for each side whose edge
        ' distance is set.
        hol_Count = 0 : fab_Count = 0 : hng_Count = mHinges.Length

        'Handle
        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then hol_Count += 1
        If mHandles.mHandleSpan > 0 Then hol_Count += 1
        If mHandles.mTbarSpan > 0 Then hol_Count += 1

        'Clamps
        Dim i As Integer
        For i = 0 To UBound(mClamps)
            If isThumbCutout(mClamps(i).mFabDetail) Or isVeeCutout(mClamps(i).mFabDetail) Then
                fab_Count += 1
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTG_180_Oper Then
                ' For this cutout, the fifth comma-separated field of its looked-up detail decides
                ' the count: zero counts as a hole and a positive value as a fab.
                Dim xx() As String = Split(getCutoutDetails(mClamps(i).mFabDetail), ", ")
                If xx(4) = 0 Then hol_Count += 1
                If xx(4) > 0 Then fab_Count += 1
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTW_2O Then
                ' This detail adds two holes.
                hol_Count += 2
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTW_MM Then
                hng_Count += 1
            Else
                hol_Count += 1
            End If
        Next

        'Euro Holes
        If mEuroHoles.mBtmDist > 0 Then hol_Count += 4
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mLeftEdge > 0 Then hol_Count += 1
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mRightEdge > 0 Then hol_Count += 1
    End Sub
    Public ReadOnly Property clampCount() As Integer
        Get
            calcHolCount_Fab_Count()
            clampCount = fab_Count
        End Get
    End Property
    Public ReadOnly Property holeCount() As Integer
        Get
            calcHolCount_Fab_Count()
            holeCount = hol_Count
        End Get
    End Property

    Public ReadOnly Property cornerNotch() As Integer
        Get
            ' Always one, for the single stepped notch; gtProcess likewise always appends 1C.
            cornerNotch = 1
        End Get
    End Property
    Public ReadOnly Property notchCount() As Integer
        Get
            ' Sum of the hinge and clamp-fab counts; each of the two properties reruns the
            ' recount.
            notchCount = hingeCount + clampCount
        End Get
    End Property
    Public ReadOnly Property miterCount() As Integer
        Get
            ' Only positive miters count here, whereas miterInch counts either sign.
            If MiterL > 0 And MiterR > 0 Then
                miterCount = 2
            ElseIf MiterL > 0 Or MiterR > 0 Then
                miterCount = 1
            Else
                miterCount = 0
            End If
        End Get
    End Property
    Public ReadOnly Property k_Count() As Integer
        Get
            ' One for each side with a positive taper.
            If TaperHL > 0 And TaperHR > 0 Then
                k_Count = 2
            ElseIf TaperHL > 0 Or TaperHR > 0 Then
                k_Count = 1
            Else
                k_Count = 0
            End If
        End Get
    End Property
    Public ReadOnly Property polishInch() As Integer
        Get
            ' Full polish sums the bottom, right, top and left edges, each rounded with
            ' RoundUpEven, without the seat or the rise; 24, 72, 36 and 52 give 184. The
            ' single-side options take just their own edges, and an EdgeWork outside these cases
            ' starts from 0.
            If EdgeWork = mShowerUnit.edgeWork.Swiped Then Return 0

            Dim t As Integer
            If EdgeWork = mShowerUnit.edgeWork.Polished Then
                t = RoundUpEven(PanelWidth) + RoundUpEven(PanelHeight) + RoundUpEven(topWidth) + RoundUpEven(LeftHeight)
            ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_T Then
                t = RoundUpEven(topWidth())
            ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_RV Then
                t = RoundUpEven(PanelHeight)
            ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_LV Then
                t = RoundUpEven(LeftHeight)
            ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_2V Then
                t = RoundUpEven(PanelHeight) + RoundUpEven(LeftHeight)
            End If

            ' A mitred side is taken off only when the chosen option had counted it.
            If MiterL <> 0 And (EdgeWork = mShowerUnit.edgeWork.Polished Or EdgeWork = mShowerUnit.edgeWork.Polish_LV Or EdgeWork = mShowerUnit.edgeWork.Polish_2V) Then t = t - RoundUpEven(LeftHeight)
            If MiterR <> 0 And (EdgeWork = mShowerUnit.edgeWork.Polished Or EdgeWork = mShowerUnit.edgeWork.Polish_RV Or EdgeWork = mShowerUnit.edgeWork.Polish_2V) Then t = t - RoundUpEven(PanelHeight)
            ' HandPolish is the quarter-arc length as an Integer. It is taken off here, the
            ' unrounded quarter arc π·Radius/2 is added back, and the sum is stored in the Integer
            ' t. With Radius 4 that is minus 6, then plus about 6.28.
            t = t - HandPolish()
            t = t + ((Math.PI * Radius) / 2)
            polishInch = mGlobal.RoundUpEven(t)
        End Get
    End Property
    Public ReadOnly Property outOfSquare() As Integer
        Get
            ' 1 when any of the six corner outages is nonzero, otherwise the property's default of
            ' 0.
            If HandCut > 0 Then Return 0

            If PlumbL <> 0 Or PlumbR <> 0 Or PlumbRise1 <> 0 Or LevelSeat1 <> 0 Or LevelBtm <> 0 Or LevelTop <> 0 Then
                outOfSquare = 1
            End If
        End Get
    End Property
    Public ReadOnly Property HandPolish() As Integer
        Get
            ' Quarter-circle arc length of the top-right radius, returned as an Integer; Radius 4
            ' gives 6.28, returned as 6.
            If Radius > 0 Then Return (Math.PI * Radius) / 2 Else Return 0
        End Get
    End Property
    Public ReadOnly Property HandCut() As Integer
        Get
            Return 0
        End Get
    End Property
    Public ReadOnly Property nonStd_Cutouts() As Integer
        Get
            ' Counts cutouts whose detail, checked against its looked-up definition, is not
            ' standard.
            Dim x As Integer = 0

            For i = 0 To UBound(Cutouts)
                Dim ty As String = Cutouts(i).Detail
                Dim std As Boolean = isStandardCutoutDetail(ty, getCutoutDetails(ty))
                If std = False Then x += 1
            Next

            Return x
        End Get
    End Property
    Public ReadOnly Property oversize() As Integer
        Get
            ' Uses the billable area: rounded sides of 72 and 96 give 48 sq ft and count as
            ' oversize, while 48 and 72 give 24 and do not.
            If glassSqFoot >= 45 Then Return 1 Else Return 0
        End Get
    End Property
    Public ReadOnly Property oversizeNORREVO() As Boolean
        Get
            'NORREVO
            Dim PWidth As Single = IIf(PanelWidth > topWidth, PanelWidth, topWidth)
            Dim PHeight As Single = PanelHeight

            If PWidth > 78 And PHeight > 84 Then
                Return True
            ElseIf PWidth > 84 And PHeight > 78 Then
                Return True
            End If

            Return False
        End Get
    End Property
    Public ReadOnly Property oversizeTruck() As Boolean
        Get
            ' Both the larger width and PanelHeight must exceed 75.
            Dim PWidth As Single = IIf(PanelWidth > topWidth, PanelWidth, topWidth)
            Dim PHeight As Single = PanelHeight

            If PWidth > 75 And PHeight > 75 Then
                Return True
            End If

            Return False
        End Get
    End Property
    Public ReadOnly Property Radiused() As Integer
        Get
            If Radius > 0 Then Return 1 Else Return 0
        End Get
    End Property

    Public ReadOnly Property maxWidth() As Single
        Get
            ' Larger of the bottom extent and the top width; the final 0 is reached only when
            ' neither comparison holds, as with a NaN width.
            If baseWidth() >= topWidth() Then
                maxWidth = baseWidth()
            ElseIf topWidth() > baseWidth() Then
                maxWidth = topWidth()
            Else
                maxWidth = 0
            End If
        End Get
    End Property
    Public ReadOnly Property maxHeight() As Single
        Get
            ' Larger of the left extent and PanelHeight, with the same 0 fallback.
            If vertHeight() >= PanelHeight Then
                maxHeight = vertHeight()
            ElseIf PanelHeight > vertHeight() Then
                maxHeight = PanelHeight
            Else
                maxHeight = 0
            End If
        End Get
    End Property
    Public ReadOnly Property shape() As String
        Get
            ' Returns "0" only for a panel with no outer-corner outages and no tapers whose top
            ' and bottom widths match and whose left and right heights match; every other case
            ' gets an empty string. With PlumbL and LevelBtm zero, the corrections in baseWidth
            ' and vertHeight are zero.
            If PlumbL <> 0 OrElse PlumbR <> 0 Then Return ""
            If LevelBtm <> 0 OrElse LevelTop <> 0 Then Return ""
            If TaperHR > 0 Or TaperHL > 0 Then Return ""
            If baseWidth() = topWidth() And vertHeight() = PanelHeight Then Return "0"

            Return ""
        End Get
    End Property
    Public ReadOnly Property gtEdgework() As String
        Get
            ' PALL when any machine or hand polish is present, otherwise SEAM.
            If polishInch() + HandPolish() > 0 Then Return "PALL"
            Return "SEAM"
        End Get
    End Property
    Public ReadOnly Property gtProcess() As String
        Get
            ' Builds a code string of counts with letter suffixes, each followed by a space, and
            ' leaves out zero counts; 1C is always appended. Three holes, two notches and one
            ' miter give "3H 2N 1M 1C " with a trailing space. The hole and notch properties each
            ' rerun the recount.
            Dim outStr As String = ""

            If holeCount() > 0 Then outStr &= String.Format("{0}H ", holeCount())
            If notchCount() > 0 Then outStr &= String.Format("{0}N ", notchCount())
            If miterCount() > 0 Then outStr &= String.Format("{0}M ", miterCount())
            If k_Count() > 0 Then outStr &= String.Format("{0}K ", k_Count())
            If Radius > 0 Then outStr &= "1R "
            outStr &= "1C "

            Return outStr
        End Get
    End Property
#End Region

#Region "Build DXF"
    Private Sub clearAxis()
        Me.axisT = ""
        Me.axisR = ""
        Me.axisB = ""
        Me.axisL = ""
    End Sub
    Private Sub DxfPanelPoints()
        ' Builds the cutting geometry in panel units with the bottom-right corner at the origin.
        ' dxfP runs up the right edge to (PlumbR, PanelHeight), across the top, down the left edge
        ' to the seat at dxfP(4), along the seat and down the rise to dxfP(6), and back along the
        ' bottom to the origin. dxfF keeps the top three corners and replaces the notch with the
        ' point where the extended left and bottom edges meet, giving the un-notched blank.
        clearAxis()

        ' Emptying the fab lists here stops repeated calls from DrawPanel and BuildDXF from piling
        ' up duplicate records.
        ReDim Me.dxfC(-1), dxfH(-1), dxfO(-1)
        Dim tL, bL1, tL1 As PointF
        Dim vTL, int As PointF
        tL = New PointF(0, 0)
        bL1 = New PointF(-PanelWidth, -LevelBtm)
        tL1 = New PointF(PlumbR - topWidth, PanelHeight - LevelTop)

        ' tL to bL1 is the bottom edge line and tL1 to vTL the left edge line; tL1 and vTL are the
        ' same points as dxfP(3) and dxfP(4).
        vTL = New PointF(-PanelWidth - PlumbRise1 - Seat1, +Rise1 - LevelBtm - LevelSeat1)

        int = DXFFunctions.FindIntersection(tL, bL1, tL1, vTL)

        'Fab Points
        dxfF(1) = New PointF(0, 0)
        dxfF(2) = New PointF(dxfF(1).X + PlumbR, dxfF(1).Y + PanelHeight)
        dxfF(3) = New PointF(dxfF(2).X - topWidth, dxfF(2).Y - LevelTop)
        dxfF(4) = int

        'Panel Points
        dxfP(1) = New PointF(0, 0)
        dxfP(2) = New PointF(dxfP(1).X + PlumbR, dxfP(1).Y + PanelHeight)
        dxfP(3) = New PointF(dxfP(2).X - topWidth, dxfP(2).Y - LevelTop)

        dxfP(6) = New PointF(dxfP(1).X - PanelWidth, dxfP(1).Y - LevelBtm)
        dxfP(5) = New PointF(dxfP(6).X - PlumbRise1, dxfP(6).Y + Rise1)
        dxfP(4) = New PointF(dxfP(5).X - Seat1, dxfP(5).Y - LevelSeat1)


        'Radius Points
        dxfR(1) = New PointF(dxfP(2).X, dxfP(2).Y - Radius)
        dxfR(2) = New PointF(dxfP(2).X - (Radius + 2), dxfP(2).Y - (Radius + 2))
        dxfR(3) = New PointF(dxfP(2).X - Radius, dxfP(2).Y)

        ' Hardware is placed on the untransformed dxfP edges, so these calls must come before the
        ' transforms below, which then move every list together.
        setHingeDXF()
        setClampDXF()
        setHolesDXF()

        ' X labels the right side and Y the bottom on the in-house schematic.
        axisR = "X" : axisB = "Y"
        'Rotate
        Dim ang As Double = -Math.PI / 2
        ' Every point set and fab list gets the same −π/2 rotation so they stay aligned.
        dxfP = Array.ConvertAll(dxfP, Function(p) DXFFunctions.Rotate(p, ang))
        dxfF = Array.ConvertAll(dxfF, Function(p) DXFFunctions.Rotate(p, ang))
        dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.Rotate(p, ang))
        DXFFunctions.rotateDxfFab(dxfC, ang)
        DXFFunctions.rotateDxfFab(dxfH, ang)
        DXFFunctions.rotateDxfFab(dxfO, ang)

        'Shift along Y Axis
        ang = 0
        ' If the first corner lies above the seat corner after rotating, everything moves by
        ' −dxfP(4).Y, which puts the seat corner on Y = 0; otherwise ang stays 0 and the shift
        ' changes nothing.
        If dxfP(1).Y > dxfP(4).Y Then ang = -dxfP(4).Y
        dxfP = Array.ConvertAll(dxfP, Function(p) DXFFunctions.ShiftY(p, ang))
        dxfF = Array.ConvertAll(dxfF, Function(p) DXFFunctions.ShiftY(p, ang))
        dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.ShiftY(p, ang))
        DXFFunctions.shiftYDxfFab(dxfC, ang)
        DXFFunctions.shiftYDxfFab(dxfO, ang)
        DXFFunctions.shiftYDxfFab(dxfH, ang)

        'Rotate about top and adjust to booklet
        ang = 0
        ' An out-of-plumb right edge gets a further rotation by the angle from dxfF(1) to dxfF(2),
        ' applied to everything; ang is then reset so it cannot carry into the X shift.
        If PlumbR <> 0 Then
            ang = DxfFunctions.Angle(dxfF(1), dxfF(2))
            dxfP = Array.ConvertAll(dxfP, Function(p) DxfFunctions.Rotate(p, ang))
            dxfF = Array.ConvertAll(dxfF, Function(p) DxfFunctions.Rotate(p, ang))
            dxfR = Array.ConvertAll(dxfR, Function(p) DxfFunctions.Rotate(p, ang))
            DxfFunctions.rotateDxfFab(dxfO, ang)
            DxfFunctions.rotateDxfFab(dxfC, ang)
            DxfFunctions.rotateDxfFab(dxfH, ang)
            ang = 0
        End If

        'Shift Along X Axis
        If dxfF(4).X < dxfF(1).X Then ang = -dxfF(4).X
        ' ang was set just above: when the blank corner dxfF(4) lies left of dxfF(1), everything
        ' moves so that corner sits at X = 0; otherwise the shift is 0.
        dxfP = Array.ConvertAll(dxfP, Function(p) DxfFunctions.ShiftX(p, ang))
        dxfF = Array.ConvertAll(dxfF, Function(p) DxfFunctions.ShiftX(p, ang))
        dxfR = Array.ConvertAll(dxfR, Function(p) DxfFunctions.ShiftX(p, ang))
        DxfFunctions.shiftXDxfFab(dxfC, ang)
        DxfFunctions.shiftXDxfFab(dxfO, ang)
        DxfFunctions.shiftXDxfFab(dxfH, ang)
        ang = 0

        'Special Glass
        If InStr(GlassColor, "Shower Guard") > 0 Then clearAxis()
    End Sub
    Private Sub setHingeDXF()
        Dim loc As PointF
        ' Only right-edge hinges reach the DXF, measured from the bottom corner dxfP(1) or the top
        ' corner dxfP(2), according to the reference edge.
        For i = 0 To UBound(mHinges)
            If mHinges(i).mHingeLocation = mShowerUnit.PanelEdges.RightEdge And _
               mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                loc = DXFFunctions.AlongE(dxfP(1), dxfP(2), mHinges(i).mHingeOffset)
                addDXFHinge(loc, DXFFab.side.right, mHinges(i).mFabDetail)

            ElseIf mHinges(i).mHingeLocation = mShowerUnit.PanelEdges.RightEdge And _
                   mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                loc = DXFFunctions.AlongE(dxfP(2), dxfP(1), mHinges(i).mHingeOffset)
                addDXFHinge(loc, DXFFab.side.right, mHinges(i).mFabDetail)
            End If
        Next

    End Sub
    Private Sub setClampDXF()
        Dim loc As PointF

        ' Each supported edge and reference pair picks the dxfP corner that the offset is measured
        ' from, the corner it runs toward, and the side the cutout faces. Seat clamps are tagged
        ' bottom and rise clamps left, like the bottom and left edges. Pairs not listed produce no
        ' record.
        For i = 0 To UBound(mClamps)
            If mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And _
               mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                loc = DXFFunctions.AlongE(dxfP(1), dxfP(6), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.bottom, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And _
                    mClamps(i).mOffsetFrom = PanelEdges.R1Edge Then
                loc = DXFFunctions.AlongE(dxfP(6), dxfP(1), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.bottom, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And _
                   mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                loc = DXFFunctions.AlongE(dxfP(1), dxfP(2), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.right, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And _
                   mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                loc = DXFFunctions.AlongE(dxfP(2), dxfP(1), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.right, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And _
                   mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                loc = DXFFunctions.AlongE(dxfP(3), dxfP(2), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.top, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And _
                   mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                loc = DXFFunctions.AlongE(dxfP(2), dxfP(3), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.top, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And _
                   mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                loc = DXFFunctions.AlongE(dxfP(3), dxfP(4), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.left, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And _
                    mClamps(i).mOffsetFrom = PanelEdges.S1Edge Then
                loc = DXFFunctions.AlongE(dxfP(4), dxfP(3), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.left, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S1Edge And _
                   mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                loc = DXFFunctions.AlongE(dxfP(4), dxfP(5), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.S1Edge And _
                   mClamps(i).mOffsetFrom = PanelEdges.R1Edge Then
                loc = DXFFunctions.AlongE(dxfP(5), dxfP(4), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.bottom, mClamps(i).mFabDetail)

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R1Edge And _
                   mClamps(i).mOffsetFrom = PanelEdges.S1Edge Then
                loc = DXFFunctions.AlongE(dxfP(5), dxfP(6), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.left, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.R1Edge And _
                   mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                loc = DXFFunctions.AlongE(dxfP(6), dxfP(5), mClamps(i).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.left, mClamps(i).mFabDetail)
            End If

        Next
    End Sub
    Private Sub setHolesDXF()
        ' Each hole detail is five comma-separated fields: field 0 is the distance in from the
        ' edge, field 1 the hole size, and the rest are 0. This local det is separate from the det
        ' field. Handle holes are measured up the right edge from the bottom corner.
        Dim det(4) As String
        Dim loc As PointF
        det(1) = mHandles.mHoleSize : det(2) = 0 : det(3) = 0 : det(4) = 0

        'Handle
        If mHandles.mHandleFromEdge > 0 And mHandles.mHandleFromBtm > 0 Then
            loc = DXFFunctions.AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm)
            det(0) = mHandles.mHandleFromEdge
            addDXFOther(loc, DXFFab.side.right, Join(det, ", "))
        End If
        If mHandles.mHandleSpan > 0 Then
            ' The span hole sits mHandleSpan above the pull position at the same depth; the T-bar
            ' hole is at that height but mTbarSpan further in.
            loc = DXFFunctions.AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            det(0) = mHandles.mHandleFromEdge
            addDXFOther(loc, DXFFab.side.right, Join(det, ", "))
        End If
        If mHandles.mTbarSpan > 0 Then
            loc = DXFFunctions.AlongE(dxfP(1), dxfP(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            det(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
            addDXFOther(loc, DXFFab.side.right, Join(det, ", "))
        End If

        'Euro Holes
        If mEuroHoles.mBtmHole > 0 Then
            ' Bottom euro holes reuse the array with their own size: one is measured from each end
            ' of the top edge, at a depth of TopDist plus BtmDist.
            det(1) = mEuroHoles.mBtmHole
            loc = DXFFunctions.AlongE(dxfP(3), dxfP(2), mEuroHoles.mLeftEdge)
            det(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(loc, DXFFab.side.top, Join(det, ", "))

            loc = DXFFunctions.AlongE(dxfP(2), dxfP(3), mEuroHoles.mRightEdge)
            det(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(loc, DXFFab.side.top, Join(det, ", "))
        End If

        If mEuroHoles.mTopHole > 0 Then
            ' Top euro holes are at TopDist depth, one for each end whose edge distance is set.
            det(1) = mEuroHoles.mTopHole

            If mEuroHoles.mLeftEdge > 0 Then
                loc = DXFFunctions.AlongE(dxfP(3), dxfP(2), mEuroHoles.mLeftEdge)
                det(0) = mEuroHoles.mTopDist
                addDXFOther(loc, DXFFab.side.top, Join(det, ", "))
            End If

            If mEuroHoles.mRightEdge > 0 Then
                loc = DXFFunctions.AlongE(dxfP(2), dxfP(3), mEuroHoles.mRightEdge)
                det(0) = mEuroHoles.mTopDist
                addDXFOther(loc, DXFFab.side.top, Join(det, ", "))
            End If
        End If
    End Sub
    Private Sub addDXFClamp(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        ' Appends one record by growing the array, so from the empty (-1) state the first record
        ' lands at index 0; addDXFHinge and addDXFOther do the same for their lists.
        Dim i As Integer = UBound(dxfC) + 1
        ReDim Preserve dxfC(i)
        dxfC(i) = New DXFFab(location, direction, detail)
    End Sub
    Private Sub addDXFHinge(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim i As Integer = UBound(dxfH) + 1
        ReDim Preserve dxfH(i)
        dxfH(i) = New DXFFab(location, direction, detail)
    End Sub
    Private Sub addDXFOther(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim i As Integer = UBound(dxfO) + 1
        ReDim Preserve dxfO(i)
        dxfO(i) = New DXFFab(location, direction, detail)
    End Sub
#Region "Draw DXF"
    Public Sub BuildDXF(ByRef File As String, ByVal show As Boolean)
        ' Recomputes the geometry so the file reflects current values, then writes entities
        ' between StartDXF and CompleteDXf. In order these are the un-notched blank, the radius
        ' arc, an optional inner corner, the notch itself as a corner cut through dxfP(4), dxfP(5)
        ' and dxfP(6), then clamps, hinges and other holes.
        Dim glass As Single = Decm(GlassThick)
        DxfPanelPoints()

        StartDXF(File)
        'Glass Panel
        AddDXF_Entity(DXF_Panel(dxfF))

        'Radius
        If Radius > 0 Then
            AddDXF_Entity(DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))
        End If

        'Corner Notch
        Dim Z, x, y As PointF
        ' And binds tighter than Or, so one step must exceed 15 and the other 30. The extra
        ' corner's legs run from the blank corner and stop 7 short of Rise1 and Seat1, and its
        ' third point takes Z's X and x's Y. Seat1 20 and Rise1 40 put its ends 33 along one blank
        ' edge and 13 along the other.
        If Seat1 > 15 And Rise1 > 30 Or Seat1 > 30 And Rise1 > 15 Then
            Z = DXFFunctions.AlongE(dxfF(4), dxfF(3), Rise1 - 7)
            x = DXFFunctions.AlongE(dxfF(4), dxfF(1), Seat1 - 7)
            y = New PointF(Z.X, x.Y)
            AddDXF_Entity(DXF_Corner_UpperLeft(Z, y, x, glass))
        End If
        AddDXF_Entity(DXF_Corner_UpperLeft(dxfP(4), dxfP(5), dxfP(6), glass))

        'Clamps
        For i = 0 To UBound(dxfC)
            ' Clamp and hinge details are keys expanded with getCutoutDetails; other-hole details
            ' are already field strings and pass straight through.
            AddDXF_Entity( _
                DXF_Clamp(dxfC(i).fabDirection, dxfC(i).fabLocation, getCutoutDetails(dxfC(i).fabDetail), dxfC(i).OriginalSide))
        Next

        'Hinges
        For i = 0 To UBound(dxfH)
            AddDXF_Entity(DXF_Hinge(dxfH(i).fabDirection, dxfH(i).fabLocation, getCutoutDetails(dxfH(i).fabDetail)))
        Next

        'Other holes
        For i = 0 To UBound(dxfO)
            AddDXF_Entity(DXF_Clamp(dxfO(i).fabDirection, dxfO(i).fabLocation, dxfO(i).fabDetail, dxfO(i).OriginalSide))
        Next
        CompleteDXf(show)
    End Sub
#End Region
#End Region
End Class
