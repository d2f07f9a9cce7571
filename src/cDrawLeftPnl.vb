''' <summary>
''' Draws a glass panel's shop drawing with GDI+, works out its cut-list figures, and writes either
''' its DXF layout or a short text note. DrawPanel fixes screen corners in frm and offsets them into
''' det using plumb, level and taper settings through xShift and yShift. Every later drawing step
''' reads det, so drawBasicPanel and drawDetailPanel must run before the rest. DxfPanelPoints
''' rebuilds the outline in inches and places hinges, clamps and holes along its edges. It then
''' rotates and slides all of them together toward non-negative coordinates, leaving the axis
''' letters that drawDimensions prints. The read-only properties recompute from the panel settings
''' on each read; the only state they share is the hole, fab and hinge counters that
''' calcHolCount_Fab_Count refills.
''' </summary>
Public Class cDrawLeftPnl
    Inherits cDrawRightPnl

    ''' <summary>
    ''' Fixed screen corners of the plain outline in pixels, set by drawBasicPanel: 1 top right, 2
    ''' top left, 3 bottom left, 4 bottom right. Index 0 repeats 1 so a polygon over the whole array
    ''' closes on itself.
    ''' </summary>
    Dim frm(4) As Point
    ''' <summary>
    ''' End points of the four overall dimension lines, filled in pairs by drawDimensions; index 0
    ''' is not set there.
    ''' </summary>
    Dim len(8) As Point
    ''' <summary>
    ''' Detailed outline corners derived from frm by drawDetailPanel: 1 top right, 2 top left, 3
    ''' left middle, 4 bottom left, 5 bottom right, 6 right middle, and 0 a copy of 1. The later
    ''' drawing steps and the bug mark read these, so they hold old values until drawDetailPanel has
    ''' run.
    ''' </summary>
    Dim det(6) As Point
    ''' <summary>
    ''' Left taper dimension points at x 50, split at y 350; they are only set when TaperTL is not
    ''' empty.
    ''' </summary>
    Dim ltt(3) As Point
    ''' <summary>
    ''' Right taper dimension points at x 350, split the same way; they are only set when TaperTR is
    ''' not empty.
    ''' </summary>
    Dim rtt(3) As Point
    Dim valTop As Single
    Dim valShort As Single
    ''' <summary>
    ''' Unrounded area left behind by glassSqFoot; it is rewritten on each read of that property.
    ''' </summary>
    Dim glassSqFt As Single
    ''' <summary>
    ''' These three counters are refilled together by calcHolCount_Fab_Count. Read them through
    ''' hingeCount, clampCount and holeCount, which refill them first.
    ''' </summary>
    Dim hol_Count As Integer
    Dim fab_Count As Integer
    Dim hng_Count As Integer

    ''' <summary>
    ''' Panel corners in inches for DXF output, built by DxfPanelPoints: 1 bottom right (starting at
    ''' the origin), 2 top right, 3 top left, 4 bottom left. Each rotation or shift is applied to
    ''' the whole array, so the shape is kept.
    ''' </summary>
    Dim dxfp(4) As PointF
    ''' <summary>
    ''' Fabrication entries placed along dxfp's edges. Each array starts empty and grows one slot
    ''' per add. Every transform of dxfp is repeated on them so they stay at the same spot on the
    ''' glass.
    ''' </summary>
    Dim dxfC() As DXFFab = {}
    Dim dxfH() As DXFFab = {}
    Dim dxfO() As DXFFab = {}
    ''' <summary>
    ''' Three points around the top right corner dxfp(2) that feed the radius arc in the DXF; they
    ''' are transformed together with dxfp.
    ''' </summary>
    Dim dxfR(3) As PointF

    ''' <summary>
    ''' Letters X or Y naming the edge laid along each DXF axis, set by DxfPanelPoints or the two
    ''' rotate methods. drawDimensions prints them when inhouse is set, and clearAxis blanks them.
    ''' </summary>
    Dim axisT As String = ""
    Dim axisR As String = ""
    Dim axisB As String = ""
    Dim axisL As String = ""

    ''' <summary>
    ''' Set by rotateShiftLeftEdgeToXAxis and rotateShiftRightEdgeToXAxis to record which one ran
    ''' last.
    ''' </summary>
    Dim rotateLeft As Boolean

    Public Sub DrawPanel(ByRef grf As Graphics)

        ' Runs first so that the axis letters drawDimensions prints match the current settings and
        ' the DXF arrays are fresh.
        DxfPanelPoints()

        mDrawCommon.GlassInfo(grf, Me)
        mDrawCommon.DoTopDown(grf, Me)

        ' Order matters: det is built from frm, and every step after drawDetailPanel reads det.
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

        ' The bug mark goes on the bottom left corner det(4) by default, or on the bottom right
        ' det(5) for the opposite option; any other option draws no mark.
        If BugOption = BugOptions.[default] Then
            mDrawCommon.BugMark(grf, det(4), False)
        ElseIf BugOption = BugOptions.oposite Then
            mDrawCommon.BugMark(grf, det(5), True)
        End If

    End Sub

    ''' <summary>
    ''' Sets the fixed 200 by 450 pixel outline from (100,100) to (300,550) and draws it
    ''' dash-dotted. With a radius it draws only the left and bottom edges, leaving the top and
    ''' right, where drawDetailPanel puts the arc, undrawn.
    ''' </summary>
    Public Sub drawBasicPanel(ByRef grf As Graphics)
        Dim basic As New Pen(Color.Black, 1) With {
            .DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
        }

        frm(2) = New Point(100, 100)
        frm(1) = New Point(300, 100)
        ' frm(0) repeats the top right corner, so DrawPolygon over all five points traces the top,
        ' left, bottom and right edges and closes at the start.
        frm(0) = frm(1)

        frm(3) = New Point(100, 550)
        frm(4) = New Point(300, 550)

        If Radius = 0 Then
            grf.DrawPolygon(basic, frm)
        Else
            grf.DrawLine(basic, frm(2), frm(3))
            grf.DrawLine(basic, frm(3), frm(4))
        End If
        basic.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the x offset in pixels that moves outline point pt to show plumb and taper. Points
    ''' 2, 3 and 4 follow PlumbL and TaperTL; points 1, 5 and 6 follow PlumbR and TaperTR. The sign
    ''' of the plumb value picks the direction, and any case with no branch leaves the function's
    ''' default of 0. shift / 2 is 5, so on an out-of-plumb edge with no taper the top corner moves
    ''' 10 and the middle point 5, which keeps the edge straight.
    ''' </summary>
    Private Function xShift(pt As Integer) As Integer
        Dim shift As Integer = 10

        ' The top left corner moves only for a plain or Upper taper; K-Cut and Lower bend the edge
        ' lower down instead. Example: PlumbL 0.5 with TaperTL empty gives -10.
        If pt = 2 Then
            If PlumbL > 0 Then
                If TaperTL = "" Then xShift = -shift
                If TaperTL = "Upper" Then xShift = -shift

            ElseIf PlumbL < 0 Then
                If TaperTL = "" Then xShift = +shift
                If TaperTL = "Upper" Then xShift = +shift
            End If

        ElseIf pt = 3 Then
            ' Example: PlumbL 0.5 with K-Cut gives -10 here while points 2 and 4 stay at 0, so the
            ' left edge kinks out at its middle.
            If PlumbL > 0 Then
                If TaperTL = "" Then xShift = -shift / 2
                If TaperTL = "K-Cut" Then xShift = -shift

            ElseIf PlumbL < 0 Then
                If TaperTL = "" Then xShift = +shift / 2
                If TaperTL = "K-Cut" Then xShift = +shift

            End If

        ElseIf pt = 4 Then
            ' The bottom left corner moves only for a Lower taper, and in the opposite direction
            ' to the top corner for the same plumb sign.
            If PlumbL > 0 Then
                If TaperTL = "Lower" Then xShift = +shift

            ElseIf PlumbL < 0 Then
                If TaperTL = "Lower" Then xShift = -shift

            End If

        ElseIf pt = 5 Then
            ' The bottom right corner moves only for a Lower taper on the right side.
            If PlumbR > 0 Then
                If TaperTR = "Lower" Then xShift = -shift

            ElseIf PlumbR < 0 Then
                If TaperTR = "Lower" Then xShift = +shift

            End If

        ElseIf pt = 6 Then
            ' The right middle point mirrors point 3: 5 for a plain edge and 10 for a K-Cut, with
            ' the signs reversed from the left side.
            If PlumbR > 0 Then
                If TaperTR = "" Then xShift = +shift / 2
                If TaperTR = "K-Cut" Then xShift = +shift

            ElseIf PlumbR < 0 Then
                If TaperTR = "" Then xShift = -shift / 2
                If TaperTR = "K-Cut" Then xShift = -shift

            End If

        ElseIf pt = 1 Then
            ' The top right corner mirrors point 2: plain and Upper tapers move it 10 with
            ' PlumbR's sign.
            If PlumbR > 0 Then
                If TaperTR = "" Then xShift = +shift
                If TaperTR = "Upper" Then xShift = +shift

            ElseIf PlumbR < 0 Then
                If TaperTR = "" Then xShift = -shift
                If TaperTR = "Upper" Then xShift = -shift

            End If

        End If
    End Function

    ''' <summary>
    ''' Returns the y offset in pixels. The top left corner moves 10 with LevelTop's sign, and the
    ''' bottom left moves 10 with LevelBtm's sign. Points 1 and 5 always get 0.
    ''' </summary>
    Private Function yShift(pt As Integer) As Integer
        Dim shift As Integer = 10
        Dim amount As Integer = 0

        If pt = 2 Then
            If LevelTop > 0 Then amount = +shift
            If LevelTop < 0 Then amount = -shift

        ElseIf pt = 4 Then
            If LevelBtm > 0 Then amount = +shift
            If LevelBtm < 0 Then amount = -shift

        ElseIf pt = 3 Or pt = 6 Then
            ' Adding 225 to the top edge y of 100 gives 325, halfway between the top at 100 and
            ' the bottom at 550, so points 3 and 6 become edge midpoints.
            amount = 225

        End If

        Return amount
    End Function

    ''' <summary>
    ''' Builds det from frm plus the xShift and yShift offsets and draws it with a 2 pixel solid
    ''' pen.
    ''' </summary>
    Public Sub drawDetailPanel(ByRef grf As Graphics)
        Dim detail As New Pen(Color.Black, 2) With {
            .DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        }

        det(1) = New Point(frm(1).X + xShift(1), frm(1).Y + yShift(1))
        ' det(0) copies det(1) so the polygon closes back at the top right corner.
        det(0) = New Point(det(1))
        det(2) = New Point(frm(2).X + xShift(2), frm(2).Y + yShift(2))
        ' det(3) starts from the top left corner and reaches mid-height only through yShift(3).
        det(3) = New Point(frm(2).X + xShift(3), frm(2).Y + yShift(3))
        det(4) = New Point(frm(3).X + xShift(4), frm(3).Y + yShift(4))
        det(5) = New Point(frm(4).X + xShift(5), frm(4).Y + yShift(5))
        ' det(6) takes its x from the bottom right corner and its y from the top edge plus
        ' yShift(6).
        det(6) = New Point(frm(4).X + xShift(6), frm(1).Y + yShift(6))

        ' Without a radius, the seven points trace top right, top left, left middle, bottom left,
        ' bottom right, right middle, and then close.
        If Radius = 0 Then
            grf.DrawPolygon(detail, det)
        Else
            ' With a radius, the top right corner becomes a quarter arc inside an rdiam-sized
            ' square set in the corner at (300,100). det(1) and det(6) are not used here, so
            ' right-side shifts do not show.
            Dim rdiam As Single = Radius * 10 '-----------------diameter based on Inches = rds *10
            ' xpos is where the arc meets the top edge. Example: Radius 4 gives rdiam 40 and xpos
            ' 280, and the right edge stops at y 120.
            Dim xpos As Single = 300 - rdiam / 2
            '-----------------Side
            grf.DrawLine(detail, New Point(xpos, 100), det(2))
            '-----------------Bottom
            grf.DrawLine(detail, det(2), det(3))
            grf.DrawLine(detail, det(3), det(4))
            '-----------------Top&Right Radius
            grf.DrawLine(detail, det(4), det(5))
            grf.DrawLine(detail, det(5), New Point(300, 100 + rdiam / 2))
            ' In GDI+ a start angle of 270 with a sweep of 90 runs clockwise from the top of the
            ' bounding ellipse to its right side. This joins (xpos,100) to (300,100 + rdiam/2).
            grf.DrawArc(detail, 300 - rdiam, 100, rdiam, rdiam, 270, 90)
            '-----------------Radius Description
            Dim xylab As New Point(300 - rdiam / 8, 100 + rdiam / 8)
            ' The label sits just inside the arc, offset by an eighth of the diameter from the
            ' corner.
            mDrawCommon.DrawTextRight(grf, xylab, "R" & Radius, True)
        End If
        detail.Dispose()

    End Sub

    ''' <summary>
    ''' Writes each side's miter description along its vertical edge: right from det(5) to det(1),
    ''' left from det(4) to det(2).
    ''' </summary>
    Private Sub drawMiterVert(ByRef grf As Graphics)

        mDrawCommon.DrawTextRightVertical(grf, det(5), det(1), mDrawCommon.LongMiterDesc(MiterR))
        mDrawCommon.DrawTextLeftVertical(grf, det(4), det(2), mDrawCommon.LongMiterDesc(MiterL))

        ' Flat Polish goes on a vertical edge only when the edge work polishes that side and the
        ' side has no miter. Polish_T puts it along the top instead.
        If (EdgeWork = mShowerUnit.edgeWork.Polish_2V Or EdgeWork = mShowerUnit.edgeWork.Polish_RV) And MiterR = 0 Then
            mDrawCommon.DrawTextRightVertical(grf, det(5), det(1), "Flat Polish")
        End If
        If (EdgeWork = mShowerUnit.edgeWork.Polish_2V Or EdgeWork = mShowerUnit.edgeWork.Polish_LV) And MiterL = 0 Then
            mDrawCommon.DrawTextLeftVertical(grf, det(4), det(2), "Flat Polish")
        End If
        If EdgeWork = mShowerUnit.edgeWork.Polish_T Then
            mDrawCommon.DrawTextHorizontal(grf, det(1), det(2), "Flat Polish")
        End If

    End Sub

    ''' <summary>
    ''' Returns the top edge length: the bottom width plus both plumb outages. A K-Cut side takes
    ''' its plumb back out. If that side's second plumb value is also set, it adds the plumb plus
    ''' that second value.
    ''' </summary>
    Public Function topWidth() As Single

        topWidth = PlumbL + PanelWidth + PlumbR

        ' Example: PanelWidth 30, PlumbL 0.5, PlumbR 0.25 and a left K-Cut give 30.75 - 0.5 =
        ' 30.25. With PlumbL2 0.75 this becomes 30.25 + 1.25 = 31.5.
        If TaperTL = "K-Cut" Then topWidth = topWidth - PlumbL
        If TaperTR = "K-Cut" Then topWidth = topWidth - PlumbR
        If TaperTL = "K-Cut" And PlumbL2 <> 0 Then topWidth += PlumbL + PlumbL2
        If TaperTR = "K-Cut" And PlumbR2 <> 0 Then topWidth += PlumbR + PlumbR2
    End Function

    ''' <summary>
    ''' Returns the left edge height, built from PanelHeight, the right edge height: a positive
    ''' LevelTop shortens it and a positive LevelBtm lengthens it. Example: 72 with LevelTop 0.25
    ''' and LevelBtm 0.5 gives 72.25.
    ''' </summary>
    Public Function LeftHeight() As Single
        LeftHeight = -LevelTop + PanelHeight + LevelBtm
    End Function

    ''' <summary>
    ''' Draws the overall dimensions: top as topWidth, left as LeftHeight, bottom as PanelWidth and
    ''' right as PanelHeight. It adds split lines for tapered sides and, when inhouse is set, the
    ''' axis letters. It reads frm, so drawBasicPanel must already have run.
    ''' </summary>
    Public Sub drawDimensions(ByRef grf As Graphics)

        ' A tapered side gets a second line split at y 350. The upper part shows the full height
        ' less the taper height and the lower part shows the taper height. Example: LeftHeight 72
        ' with TaperHL 20 gives labels of 52 and 20. The split point stays fixed whatever the
        ' values are.
        If TaperTL <> "" Then
            ltt(1) = New Point(50, 100)
            ltt(2) = New Point(50, 350)
            ltt(3) = New Point(50, 550)
            mDrawCommon.addLineWithArrowsAndLabel(grf, ltt(1), ltt(2), LeftHeight() - TaperHL, frm(1))
            mDrawCommon.addLineWithArrowsAndLabel(grf, ltt(2), ltt(3), TaperHL, frm(1))
        End If

        ' The right split works from PanelHeight, the right edge height, rather than LeftHeight.
        If TaperTR <> "" Then
            rtt(1) = New Point(350, 100)
            rtt(2) = New Point(350, 350)
            rtt(3) = New Point(350, 550)
            mDrawCommon.addLineWithArrowsAndLabel(grf, rtt(1), rtt(2), PanelHeight - TaperHR, frm(1))
            mDrawCommon.addLineWithArrowsAndLabel(grf, rtt(2), rtt(3), TaperHR, frm(1))
        End If

        ' The top line's ends use the same xShift as the top corners, so on an out-of-plumb panel
        ' it spans the top edge as drawn.
        len(1) = New Point(100 + xShift(2), 60)
        len(2) = New Point(300 + xShift(1), 60)
        len(3) = New Point(20, 100)
        len(4) = New Point(20, 550)
        len(5) = New Point(100, 600)
        len(6) = New Point(300, 600)
        len(7) = New Point(380, 100)
        len(8) = New Point(380, 550)

        ' Every label is passed frm(1) as its last argument.
        mDrawCommon.addLineWithArrowsAndLabel(grf, len(1), len(2), topWidth(), frm(1))
        mDrawCommon.addLineWithArrowsAndLabel(grf, len(3), len(4), LeftHeight(), frm(1))
        mDrawCommon.addLineWithArrowsAndLabel(grf, len(5), len(6), PanelWidth, frm(1))
        mDrawCommon.addLineWithArrowsAndLabel(grf, len(7), len(8), PanelHeight, frm(1))

        ' Each letter is centred just outside its own edge: top, right, bottom and left in turn.
        If inhouse Then
            Using axisfont As New Font("Arial", 12, FontStyle.Bold)
                mDrawCommon.DrawTextCentered(grf, 200, 65, axisT, False, axisfont, red)
                mDrawCommon.DrawTextCentered(grf, 370, 325, axisR, False, axisfont, red)
                mDrawCommon.DrawTextCentered(grf, 200, 580, axisB, False, axisfont, red)
                mDrawCommon.DrawTextCentered(grf, 30, 325, axisL, False, axisfont, red)
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Labels each out-of-plumb and out-of-level amount at the corner or edge it applies to,
    ''' formatting the text through mShowerUnit.Frac.
    ''' </summary>
    Public Sub drawOutages(ByRef grf As Graphics)

        Dim xyval As Point
        '-------------------Top Left
        If PlumbL <> 0 Then
            ' A K-Cut side gets two labels. One sits at the top corner and shows PlumbL2, or
            ' PlumbL when PlumbL2 is 0. The ElseIf below adds the other, showing PlumbL.
            If TaperTL = "K-Cut" Then
                xyval = New Point(frm(2))
                Dim pl As Single = IIf(PlumbL2 = 0, PlumbL, PlumbL2)
                mDrawCommon.addOutageLabelLeft(grf, xyval, mShowerUnit.Frac(pl) & "", True)
            End If

            ' Plain and Upper tapers label the top corner. K-Cut and Lower label a point 40 pixels
            ' below the middle of the edge, at y 365.
            If TaperTL = "" Or TaperTL = "Upper" Then
                xyval = New Point(frm(2))
                mDrawCommon.addOutageLabelLeft(grf, xyval, mShowerUnit.Frac(PlumbL) & "", True)

            ElseIf TaperTL = "K-Cut" Or TaperTL = "Lower" Then
                xyval = New Point(frm(2).X, (frm(2).Y + frm(3).Y) / 2 + 40)
                mDrawCommon.addOutageLabelLeft(grf, xyval, mShowerUnit.Frac(PlumbL) & "", True)
            End If
        End If
        '-------------------Top Right
        If PlumbR <> 0 Then

            ' The right side follows the same rules, using PlumbR, PlumbR2 and the right corners.
            If TaperTR = "K-Cut" Then
                xyval = New Point(frm(1))
                Dim pr As Single = IIf(PlumbR2 = 0, PlumbR, PlumbR2)
                mDrawCommon.addOutageLabelRight(grf, xyval, mShowerUnit.Frac(pr) & "", True)
            End If

            If TaperTR = "" Or TaperTR = "Upper" Then
                xyval = New Point(frm(1))
                mDrawCommon.addOutageLabelRight(grf, xyval, mShowerUnit.Frac(PlumbR) & "", True)

            ElseIf TaperTR = "K-Cut" Or TaperTR = "Lower" Then
                xyval = New Point(frm(1).X, (frm(1).Y + frm(4).Y) / 2 + 40)
                mDrawCommon.addOutageLabelRight(grf, xyval, mShowerUnit.Frac(PlumbR) & "", True)
            End If
        End If
        '-------------------Bottom Left
        If LevelBtm <> 0 Then
            xyval = New Point(frm(3))
            mDrawCommon.addOutageLabelLeft(grf, xyval, mShowerUnit.Frac(LevelBtm) & "", True)
        End If
        ' The top level label also goes at the top left corner; it is marked with -T and passed
        ' False instead of True.
        If LevelTop <> 0 Then
            xyval = New Point(frm(2))
            mDrawCommon.addOutageLabelLeft(grf, xyval, mShowerUnit.Frac(LevelTop) & "-T", False)
        End If

    End Sub

    Private Sub drawMiters(ByRef grf As Graphics)
        Dim MiterLine As New Pen(Color.Black, 1) With {
            .DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        }
        Dim MiterHiddenLine As New Pen(Color.Black, 1) With {
            .DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        }
        Dim p1, p2 As Point
        '===========================MITER RIGHT LINE
        If MiterR <> 0 Then
            ' The right miter line is offset inward by moving left, and the left miter line by
            ' moving right.
            p1 = New Point(det(1).X - 5, det(1).Y)
            p2 = New Point(det(5).X - 5, det(5).Y)
            If MiterR > 0 Then grf.DrawLine(MiterHiddenLine, p1, p2)
            If MiterR < 0 Then grf.DrawLine(MiterLine, p1, p2)
        End If
        '===========================MITER LEFT LINE
        If MiterL <> 0 Then
            p1 = New Point(det(2).X + 5, det(2).Y)
            p2 = New Point(det(4).X + 5, det(4).Y)
            If MiterL > 0 Then grf.DrawLine(MiterHiddenLine, p1, p2)
            If MiterL < 0 Then grf.DrawLine(MiterLine, p1, p2)
        End If
        MiterLine.Dispose()
        MiterHiddenLine.Dispose()

    End Sub

    ''' <summary>
    ''' Draws each clamp on its edge, measured from its reference edge. Left edge clamps use
    ''' LeftHeight between det(4) and det(2), and right edge clamps use PanelHeight between det(5)
    ''' and det(1). Bottom clamps use PanelWidth from det(4) to det(5), and top clamps use topWidth
    ''' from det(2) to det(1). An empty mClamps runs no passes, because UBound is -1.
    ''' </summary>
    Private Sub drawClamps(ByRef grf As Graphics)

        For i As Integer = 0 To UBound(mClamps)
            Dim offset As Single = mClamps(i).mHardwareOffset
            Dim fab As String = mClamps(i).mFabDetail
            ' The two flags say whether the edge is the left or top one and whether the offset
            ' runs from the top or left end. A clamp whose edge pair matches none of the eight
            ' cases is not drawn.
            If mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                mDrawCommon.drawClampVertNew(grf, LeftHeight(), offset, det(4), det(2), True, True, fab)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                mDrawCommon.drawClampVertNew(grf, LeftHeight(), offset, det(4), det(2), True, False, fab)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                mDrawCommon.drawClampVertNew(grf, PanelHeight, offset, det(5), det(1), False, True, fab)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                mDrawCommon.drawClampVertNew(grf, PanelHeight, offset, det(5), det(1), False, False, fab)
            End If
            If mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                mDrawCommon.drawClampHorzNew(grf, PanelWidth, offset, det(4), det(5), False, True, fab)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                mDrawCommon.drawClampHorzNew(grf, PanelWidth, offset, det(4), det(5), False, False, fab)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                mDrawCommon.drawClampHorzNew(grf, topWidth, offset, det(2), det(1), True, True, fab)
            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                mDrawCommon.drawClampHorzNew(grf, topWidth, offset, det(2), det(1), True, False, fab)
            End If

        Next 'mClamp     

    End Sub

    Private Sub drawPanelHinges(ByRef grf As Graphics)
        ' Hinges go on the right edge, which is passed as its top, middle and bottom points.
        mDrawCommon.drawHinges(grf, Me, det(1), det(6), det(5), False)

    End Sub

    Public Sub drawEuro(ByRef grf As Graphics)
        ' Euro holes are placed along the top edge, from the top left to the top right corner.
        mDrawCommon.drawEuroHoles(grf, Me, det(2), det(1))

    End Sub

    Private Sub drawHandle(ByRef grf As Graphics)

        ' Handle holes use the lower half of the right edge, from its middle point down to the
        ' bottom right corner.
        mDrawCommon.drawHandleHoles(grf, Me, det(6), det(5), True)

    End Sub

    '===================================================================================
    ''                           CUT LIST PROPERTIES
    '===================================================================================
    Public ReadOnly Property panelName As String
        Get
            Return "Left Panel"
        End Get
    End Property

    ''' <summary>
    ''' Multiplies the area from glassSqFoot, including its 3 square foot floor, by the
    ''' per-square-foot weight for GlassThick, then rounds to 2 places.
    ''' </summary>
    Public ReadOnly Property glassWeight As Single
        Get
            Dim wt As Single = glassSqFoot * mGlobal.SqFtWeight(GlassThick)
            Return Math.Round(wt, 2)
        End Get
    End Property

    ''' <summary>
    ''' Divides the product of the larger width and larger height, each passed through RoundUpEven,
    ''' by 144 square inches; any result under 3 is raised to 3. Example: 24 by 72 gives 1728 / 144
    ''' = 12, while 12 by 24 gives 2, which is raised to 3.
    ''' </summary>
    Public ReadOnly Property glassSqFoot As Single
        Get
            glassSqFt = RoundUpEven(maxWidth) * RoundUpEven(maxHeight) / 144
            If glassSqFt < 3 Then glassSqFt = 3
            Return Math.Round(glassSqFt, 2)
        End Get
    End Property

    '------------------------------------------------Miter total length
    Public ReadOnly Property miterInch As Integer
        Get
            ' Sums the mitred edge lengths: LeftHeight for the left edge and PanelHeight for the
            ' right, each through RoundUpEven. A miter of either sign counts.
            Dim mlen As Integer
            If MiterL <> 0 Then mlen += RoundUpEven(LeftHeight)
            If MiterR <> 0 Then mlen += RoundUpEven(PanelHeight)
            Return mlen
        End Get
    End Property


    '------------------------------------------------Calculate hinge count
    Public ReadOnly Property hingeCount As Integer
        Get
            ' Refills all three counters before reading, so the result reflects the current
            ' hardware.
            calcHolCount_Fab_Count()
            Return hng_Count
        End Get
    End Property

    '------------------------------------------------Calculate counts for holes, fabatrics and Hinges
    Private Sub calcHolCount_Fab_Count()
        ' Starts each counter afresh. Hinges come from mHinges, and then handle holes, clamp
        ' cutouts and euro holes are added.
        hol_Count = 0
        fab_Count = 0
        hng_Count = mHinges.Length

        ' The second and third handle holes count on their own span alone, even when the first
        ' hole's condition fails.
        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then hol_Count = 1
        If mHandles.mHandleSpan > 0 Then hol_Count += 1 'Second hole
        If mHandles.mTbarSpan > 0 Then hol_Count += 1 'third hole for T bars

        For i As Integer = 0 To UBound(mClamps)
            ' Each clamp adds to exactly one counter, chosen by its fabrication detail. Thumb and
            ' vee cutouts count as fab, GTW_2O counts as two holes, GTW_MM as a hinge notch, and
            ' any other detail as one hole.
            If mShowerUnit.isThumbCutout(mClamps(i).mFabDetail) Or mShowerUnit.isVeeCutout(mClamps(i).mFabDetail) Then
                fab_Count += 1
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTG_180_Oper Then ' D GTG 180 K - Oper
                ' The cutout detail string is split on comma-space, and its fifth field decides:
                ' zero counts one hole, and anything above zero counts one fab.
                Dim ary() As String = Split(mShowerUnit.getCutoutDetails(mClamps(i).mFabDetail), ", ")
                If ary(4) = 0 Then hol_Count += 1
                If ary(4) > 0 Then fab_Count += 1
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTW_2O Then ' G GTW 2 O Two holes
                hol_Count += 2
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTW_MM Then ' G GTW M-M  single hole with notch
                hng_Count += 1
            Else
                hol_Count += 1
            End If
        Next

        ' Euro holes: a bottom distance counts four holes. Without one, each nonzero edge distance
        ' counts one hole.
        If mEuroHoles.mBtmDist > 0 Then hol_Count += 4
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mLeftEdge > 0 Then hol_Count += 1
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mRightEdge > 0 Then hol_Count += 1

    End Sub

    ''' <summary>
    ''' Returns the fab counter. It counts thumb and vee cutouts and GTG_180_Oper clamps whose fifth
    ''' field is nonzero, not every clamp.
    ''' </summary>
    Public ReadOnly Property clampCount As Integer
        Get
            calcHolCount_Fab_Count()
            Return fab_Count
        End Get
    End Property

    ''' <summary>
    ''' Refills the counters, then returns handle, clamp and euro holes together.
    ''' </summary>
    Public ReadOnly Property holeCount As Integer
        Get
            calcHolCount_Fab_Count()
            Return hol_Count
        End Get
    End Property

    Public ReadOnly Property cornerNotch As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Adds hinges and fab cutouts. Each of the two reads refills the counters from the same
    ''' settings.
    ''' </summary>
    Public ReadOnly Property notchCount As Integer
        Get
            Return hingeCount + clampCount
        End Get
    End Property

    ''' <summary>
    ''' Counts positive miters only. A side with a negative miter adds nothing here, even though
    ''' drawMiters draws it solid and miterInch includes it.
    ''' </summary>
    Public ReadOnly Property miterCount As Integer
        Get
            If MiterL > 0 And MiterR > 0 Then
                Return 2
            ElseIf (MiterL > 0 Or MiterR > 0) Then
                Return 1
            Else : Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Counts the sides whose taper height is above zero, giving 0, 1 or 2.
    ''' </summary>
    Public ReadOnly Property k_Count As Integer
        Get
            If TaperHL > 0 And TaperHR > 0 Then
                Return 2
            ElseIf (TaperHL > 0 Or TaperHR > 0) Then
                Return 1
            Else : Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the machine-polished length in inches for the chosen edge work, each edge taken
    ''' through RoundUpEven.
    ''' </summary>
    Public ReadOnly Property polishInch As Integer
        Get
            Dim inch As Integer
            If EdgeWork = mShowerUnit.edgeWork.Swiped Then Return 0
            ' Polished adds all four edges: bottom, right, top and left. Example: 30, 72, 30 and
            ' 72, if RoundUpEven leaves them unchanged, make 204.
            If EdgeWork = mShowerUnit.edgeWork.Polished Then
                inch = RoundUpEven(PanelWidth) + RoundUpEven(PanelHeight) + RoundUpEven(topWidth) + RoundUpEven(LeftHeight)
            ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_T Then
                inch = RoundUpEven(topWidth)
            ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_RV Then
                inch = RoundUpEven(PanelHeight)
            ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_LV Then
                inch = RoundUpEven(LeftHeight)
            ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_2V Then
                inch = RoundUpEven(PanelHeight) + RoundUpEven(LeftHeight)
            End If
            ' Polish_T returns the top edge alone and skips the deductions below.
            If EdgeWork = mShowerUnit.edgeWork.Polish_T Then Return RoundUpEven(inch)
            ' A single-side vertical polish has that edge taken back out when it is mitred or
            ' tapered, so a right edge that is only mitred gives 0.
            If EdgeWork = mShowerUnit.edgeWork.Polish_RV Then
                If MiterR <> 0 Then inch -= RoundUpEven(PanelHeight)
                If TaperTR <> "" Then inch -= RoundUpEven(PanelHeight)
                Return RoundUpEven(inch)
            ElseIf EdgeWork = mShowerUnit.edgeWork.Polish_LV Then
                If MiterL <> 0 Then inch -= RoundUpEven(LeftHeight)
                If TaperTL <> "" Then inch -= RoundUpEven(LeftHeight)
                Return RoundUpEven(inch)
            End If
            ' Polished, Polish_2V and any other edge work not matched above reach this point.
            ' Mitred edges come off, and then HandPolish removes tapered edges and the radius arc.
            ' The quarter arc, pi times Radius over 2, is then added back. Adding the Double to
            ' the Integer rounds the result.
            inch -= miterInch
            inch -= HandPolish
            inch += Math.PI * Radius * 0.5
            Return RoundUpEven(inch)
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 for a hand-cut panel, meaning one with any taper. Otherwise it returns 1 if any
    ''' plumb or level outage is set.
    ''' </summary>
    Public ReadOnly Property outOfSquare As Integer
        Get
            If HandCut > 0 Then Return 0
            Dim os As Integer
            If PlumbL <> 0 Or PlumbR <> 0 Or LevelBtm <> 0 Then os = 1
            If LevelTop <> 0 Then os = 1
            Return os
        End Get
    End Property

    Public ReadOnly Property HandPolish As Integer
        Get
            ' Counts tapered edges at their full height, plus the quarter arc of a radius, pi
            ' times Radius over 2. Example: Radius 4 adds about 6.28, which the Integer edge
            ' rounds to 6 before RoundUpEven.
            If EdgeWork = mShowerUnit.edgeWork.Swiped Then Return 0
            Dim edge As Integer
            ' Each tapered side counts the full height of its own edge, whatever TaperHL or TaperHR is.
            If TaperTL <> "" Then edge += RoundUpEven(LeftHeight)
            If TaperTR <> "" Then edge += RoundUpEven(PanelHeight)
            If Radius > 0 Then edge += Math.PI * Radius * 0.5
            Return RoundUpEven(edge)
        End Get
    End Property

    ''' <summary>
    ''' Counts the tapered sides, 0 to 2; outOfSquare returns 0 whenever this is above 0.
    ''' </summary>
    Public ReadOnly Property HandCut As Integer
        Get
            Dim hc As Integer
            If TaperTL <> "" Then hc += 1
            If TaperTR <> "" Then hc += 1
            Return hc
        End Get
    End Property

    ''' <summary>
    ''' Counts the cutouts that isStandardCutoutDetail rejects, given each cutout's detail and the
    ''' details looked up for it. An empty Cutouts array gives 0.
    ''' </summary>
    Public ReadOnly Property nonStd_Cutouts As Integer
        Get
            Dim ncnt As Integer = 0
            For i As Integer = 0 To UBound(Cutouts)
                Dim detl As String = Cutouts(i).Detail
                Dim ok As Boolean
                ok = mShowerUnit.isStandardCutoutDetail(detl, mShowerUnit.getCutoutDetails(detl))

                If ok = False Then ncnt += 1
            Next
            Return ncnt
        End Get
    End Property

    ''' <summary>
    ''' Flags glass of 45 square feet or more, using glassSqFoot's rounded-up size.
    ''' </summary>
    Public ReadOnly Property oversize As Integer
        Get
            If glassSqFoot >= 45 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Takes the larger of the two widths and of the two heights. It flags the panel when it is
    ''' over 78 in one direction and over 84 in the other, in either orientation. Example: 80 by 86
    ''' is flagged; 80 by 82 is not.
    ''' </summary>
    Public ReadOnly Property oversizeNORREVO As Boolean
        Get
            Dim wid, hgt As Single
            wid = IIf(PanelWidth > topWidth, PanelWidth, topWidth)
            hgt = IIf(PanelHeight > LeftHeight, PanelHeight, LeftHeight)

            If wid > 78 And hgt > 84 Then Return True
            If wid > 84 And hgt > 78 Then Return True

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Flags the panel when both its larger width and its larger height exceed 75.
    ''' </summary>
    Public ReadOnly Property oversizeTruck As Boolean
        Get
            Dim wid, hgt As Single
            wid = IIf(PanelWidth > topWidth, PanelWidth, topWidth)
            hgt = IIf(PanelHeight > LeftHeight, PanelHeight, LeftHeight)

            If wid > 75 And hgt > 75 Then Return True

            Return False
        End Get
    End Property

    Public ReadOnly Property Radiused As Integer
        Get
            If Radius > 0 Then Return 1
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Returns the larger of the bottom and top widths, or PanelWidth on a tie. The closing Return
    ''' 0 is reached only when neither comparison holds, as with a NaN value.
    ''' </summary>
    Public ReadOnly Property maxWidth As Single
        Get

            If PanelWidth >= topWidth Then Return PanelWidth
            If topWidth > PanelWidth Then Return topWidth

            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Returns the larger of the right and left heights, or PanelHeight on a tie, with the same
    ''' NaN-only fallback to 0.
    ''' </summary>
    Public ReadOnly Property maxHeight As Single
        Get
            If PanelHeight >= LeftHeight() Then Return PanelHeight
            If LeftHeight() > PanelHeight Then Return LeftHeight()
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Returns "0" only for a plain rectangle: no plumb, no level, no taper height, and opposite
    ''' sides equal.
    ''' </summary>
    Public ReadOnly Property shape As String
        Get
            If PlumbL <> 0 Or PlumbR <> 0 Then Return ""
            If LevelBtm <> 0 Or LevelTop <> 0 Then Return ""
            If TaperHR > 0 Or TaperHL > 0 Then Return ""

            ' This check still matters when all plumbs are 0: a K-Cut with PlumbL2 set makes
            ' topWidth exceed PanelWidth by PlumbL2.
            If PanelWidth = topWidth And LeftHeight() = PanelHeight Then
                Return "0"
            Else
                Return ""
            End If
        End Get
    End Property


    ''' <summary>
    ''' Reports PALL when any machine or hand polish length is above 0, and SEAM otherwise.
    ''' </summary>
    Public ReadOnly Property gtEdgework As String
        Get
            If polishInch + HandPolish > 0 Then Return "PALL"
            Return "SEAM"
        End Get
    End Property


    ''' <summary>
    ''' Builds a process code from the counts, each token followed by a space. Example: 3 holes, 2
    ''' notches, 1 miter and a radius give "3H 2N 1M 1R ". Zero counts add no token.
    ''' </summary>
    Public ReadOnly Property gtProcess As String
        Get
            Dim proc As String = ""
            If holeCount > 0 Then proc &= String.Format("{0}H ", holeCount)
            If notchCount > 0 Then proc &= String.Format("{0}N ", notchCount)
            If miterCount > 0 Then proc &= String.Format("{0}M ", miterCount)
            If k_Count > 0 Then proc &= String.Format("{0}K ", k_Count)
            If Radius > 0 Then proc &= "1R "
            Return proc
        End Get
    End Property


    ''' <summary>
    ''' Blanks all four axis letters, so drawDimensions prints none.
    ''' </summary>
    Private Sub clearAxis()
        axisT = ""
        axisR = ""
        axisB = ""
        axisL = ""
    End Sub

    ''' <summary>
    ''' Rebuilds the DXF geometry from the current settings. It clears the axis letters and fab
    ''' arrays and lays out the corners in inches with the bottom right at the origin. It places
    ''' fabrication on the unrotated edges, then rotates and slides everything together so a chosen
    ''' edge lies along an axis and the shape moves to non-negative coordinates. Tall panels turn a
    ''' quarter turn; wide ones keep the bottom edge on X.
    ''' </summary>
    Private Sub DxfPanelPoints()

        clearAxis()

        ' Emptying the arrays keeps repeated calls, once per DrawPanel and once per BuildDXF, from
        ' piling up duplicate entries.
        dxfC = {}
        dxfH = {}
        dxfO = {}

        'dxfp(all) Panel Points starts at bottom left corner p1-TL, p2-TR, p3-BR, & p4-BL
        'dxfR(all) Radius Points
        'dxfC() Array to hold clamp length, fabdetail detail & points
        'dxfH() Array to hold hinge length, fabdetail detail & points
        'dxfO() Array to hold Other length, fabdetail detail & points

        dxfp(1) = New PointF(0, 0)
        ' Example: PanelHeight 72, PlumbR 0.5, topWidth 30.5, LevelTop 0, PlumbL 0 and LeftHeight
        ' 72 give (0.5,72), (-30,72) and (-30,0). The outline runs counter-clockwise and sits left
        ' of the origin until it is shifted.
        dxfp(2) = New PointF(dxfp(1).X + PlumbR, dxfp(1).Y + PanelHeight)
        dxfp(3) = New PointF(dxfp(2).X - topWidth, dxfp(2).Y - LevelTop)
        ' dxfp(4).Y works out to -LevelBtm, because LeftHeight already carries both level terms.
        dxfp(4) = New PointF(dxfp(3).X + PlumbL, dxfp(3).Y - LeftHeight)

        ' The radius points sit relative to the top right corner: one Radius down its right edge,
        ' one Radius along its top, and one 2 beyond Radius on both axes.
        dxfR(1) = New PointF(dxfp(2).X, dxfp(2).Y - Radius)
        dxfR(2) = New PointF(dxfp(2).X - (Radius + 2), dxfp(2).Y - (Radius + 2))
        dxfR(3) = New PointF(dxfp(2).X - Radius, dxfp(2).Y)

        ' Fabrication is placed before any rotation, so offsets are measured along the true edges.
        ' Each later transform is repeated on all three fab arrays.
        setClampDXF() 'Add clamps to dxfC()
        setHingeDXF() 'Add hinges to dxfH()
        setHolesDXF() 'other points to dxfO()

        ' A tall or square panel turns a quarter turn. It turns by -pi/2, putting the right edge
        ' on X, unless only the right side is out of plumb or the euro holes have a top distance.
        ' Those cases turn by +pi/2 and put the left edge on X.
        If PanelWidth <= PanelHeight Then
            If ((PlumbL <> 0 And PlumbR <> 0) Or (PlumbL <> 0 And PlumbR = 0) Or (PlumbL = 0 And PlumbR = 0)) And mEuroHoles.mTopDist = 0 Then
                axisR = "X"
                axisB = "Y"

                Dim Rot As Double = -Math.PI * 0.5                                 '90
                dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, Rot))
                dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, Rot))
                rotateDxfFab(dxfC, Rot)
                rotateDxfFab(dxfH, Rot)
                rotateDxfFab(dxfO, Rot)

                Dim shift As Double
                '-----------------------Shifts below Slides to positive quadrant
                If dxfp(1).Y > dxfp(4).Y Then
                    ' After the turn, if corner 1 sits above corner 4, the whole set slides in Y
                    ' so corner 4 lands on 0.
                    shift = -dxfp(4).Y
                    dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, shift))
                    dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, shift))
                    shiftYDxfFab(dxfC, shift)
                    shiftYDxfFab(dxfO, shift)
                    shiftYDxfFab(dxfH, shift)
                End If

                '-----------------------Shifts to left
                If PlumbR <> 0 Then
                    ' When the right side is out of plumb, everything turns by the angle Angle
                    ' gives for dxfp(1) to dxfp(2), the right edge.
                    Dim TLangle As Double = Angle(dxfp(1), dxfp(2))         '(-) Value= Angle to rotate left otherwise right
                    shift = TLangle
                    dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, shift))
                    dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, shift))
                    rotateDxfFab(dxfO, shift)
                    rotateDxfFab(dxfC, shift)
                    rotateDxfFab(dxfH, shift)
                End If
                '-------------------------------------Shift to Positive Quadrant
                If dxfp(4).X < dxfp(1).X Then
                    ' Then, if corner 4 lies left of corner 1, the set slides in X so corner 4
                    ' lands on 0.
                    shift = -dxfp(4).X
                    dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, shift))
                    dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, shift))
                    shiftXDxfFab(dxfC, shift)
                    shiftXDxfFab(dxfO, shift)
                    shiftXDxfFab(dxfH, shift)
                End If
            Else
                ' This is the +pi/2 case with the left edge as X. Before any plumb correction, the
                ' Y slide uses corner 4 and the X slide uses corner 3.
                axisL = "X"
                axisT = "Y"

                Dim Rot As Double = Math.PI * 0.5
                dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, Rot))
                dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, Rot))
                rotateDxfFab(dxfC, Rot)
                rotateDxfFab(dxfH, Rot)
                rotateDxfFab(dxfO, Rot)

                Dim shift As Double
                'Slides to positive quadrant along x-axis
                If dxfp(1).Y > dxfp(4).Y Then
                    shift = -dxfp(4).Y
                    dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, shift))
                    dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, shift))
                    shiftYDxfFab(dxfC, shift)
                    shiftYDxfFab(dxfO, shift)
                    shiftYDxfFab(dxfH, shift)
                End If
                'Slides panel to positive quadrant along y-axis
                If dxfp(3).X < 0 Then
                    shift = -dxfp(3).X
                    dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, shift))
                    dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, shift))
                    shiftXDxfFab(dxfC, shift)
                    shiftXDxfFab(dxfO, shift)
                    shiftXDxfFab(dxfH, shift)
                End If

                ' An out-of-plumb left edge, dxfp(3) to dxfp(4), gets its own angle correction,
                ' and then a Y slide moves corner 3 back to 0.
                If PlumbL <> 0 Then
                    Dim TLangle As Double = Angle(dxfp(3), dxfp(4))         '(+) Value= Angle to rotate left otherwise right
                    shift = TLangle
                    dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, shift))
                    dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, shift))
                    rotateDxfFab(dxfO, shift)
                    rotateDxfFab(dxfC, shift)
                    rotateDxfFab(dxfH, shift)
                    '-------------------------------------Shift to Positive Quadrant along x-axis
                    If dxfp(3).Y <> 0 Then
                        shift = -dxfp(3).Y
                        dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, shift))
                        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, shift))
                        shiftYDxfFab(dxfO, shift)
                        shiftYDxfFab(dxfC, shift)
                        shiftYDxfFab(dxfH, shift)
                    End If
                End If
                '-------------------------------------Shift to Positive Quadrant along y-axis
                If dxfp(2).X < 0 Then
                    ' Last, corner 2 slides to X 0 if it is still negative.
                    shift = -dxfp(2).X
                    dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, shift))
                    dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, shift))
                    shiftXDxfFab(dxfC, shift)
                    shiftXDxfFab(dxfO, shift)
                    shiftXDxfFab(dxfH, shift)
                End If

            End If
        ElseIf PanelWidth > PanelHeight Then
            ' A wide panel keeps its orientation, with the bottom edge as X. Corner 4 starts at Y
            ' -LevelBtm, so a bottom level outage turns everything by the bottom edge's angle,
            ' dxfp(4) to dxfp(1).
            axisB = "X"
            axisL = "Y"

            Dim shift As Double
            If LevelBtm <> 0 Then
                Dim BLangle As Double = Angle(dxfp(4), dxfp(1))         '(-) Value= Angle to rotate left otherwise right
                shift = BLangle
                dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, shift))
                dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, shift))
                rotateDxfFab(dxfO, shift)
                rotateDxfFab(dxfC, shift)
                rotateDxfFab(dxfH, shift)
            End If
            '-------------------------------------Shift to Positive Quadrant
            If dxfp(4).X < 0 Then
                ' Two X slides run in turn: corner 4 to 0 first, then corner 3 if it still
                ' overhangs. Example: with PlumbL 0.5, corner 3 is at -30 and corner 4 at -29.5.
                ' The first slide of 29.5 leaves corner 3 at -0.5, and the second moves it to 0.
                shift = -dxfp(4).X
                dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, shift))
                dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, shift))
                shiftXDxfFab(dxfC, shift)
                shiftXDxfFab(dxfO, shift)
                shiftXDxfFab(dxfH, shift)
            End If
            '-----------------------Shifts below Slides to positive quadrant
            If dxfp(3).X < 0 Then
                shift = -dxfp(3).X
                dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, shift))
                dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, shift))
                shiftXDxfFab(dxfC, shift)
                shiftXDxfFab(dxfO, shift)
                shiftXDxfFab(dxfH, shift)
            End If

        End If

        'If taper or inside corners have fabrication clear dimensions
        If TaperTL <> "" Or TaperTR <> "" Then clearAxis()
        ' Letters are also dropped when the panel has no fab and no radius, the same test BuildDXF
        ' uses to skip the DXF. They are dropped too when GlassColor contains Shower Guard.
        If dxfH.Length = 0 And dxfC.Length = 0 And dxfO.Length = 0 And Radius = 0 Then clearAxis()
        If InStr(GlassColor, "Shower Guard") > 0 Then clearAxis()
    End Sub

    ''' <summary>
    ''' Turns the current DXF geometry a further +pi/2 and marks the left edge as X. It rebuilds
    ''' nothing, so DxfPanelPoints must have filled the arrays, and each call adds to the
    ''' orientation already there. The panel, radius points, other holes and hinges move together.
    ''' It slides corner 2 to non-negative X and Y. When PlumbL is set, it turns by the Angle of
    ''' dxfp(2) to dxfp(1) and puts corner 2 back on Y 0. Finally it slides corner 3 to X 0 if
    ''' corner 3 lies left of corner 2.
    ''' </summary>
    Public Sub rotateShiftLeftEdgeToXAxis()
        rotateLeft = True

        axisL = "X"
        axisT = "Y"

        Dim Rot As Double = Math.PI * 0.5
        dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, Rot))
        dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, Rot))
        rotateDxfFab(dxfO, Rot)
        rotateDxfFab(dxfH, Rot)

        Dim shift As Double
        'Slides panel to positive quadrant along y-axis
        If dxfp(2).X < 0 Then
            shift = -dxfp(2).X
            dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, shift))
            dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, shift))
            shiftXDxfFab(dxfO, shift)
            shiftXDxfFab(dxfH, shift)
        End If
        'Slides to positive quadrant along x-axis
        If dxfp(2).Y < 0 Then
            shift = -dxfp(2).Y
            dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, shift))
            dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, shift))
            shiftYDxfFab(dxfO, shift)
            shiftYDxfFab(dxfH, shift)
        End If

        If PlumbL <> 0 Then
            Dim TLangle As Double = Angle(dxfp(2), dxfp(1))         '(+) Value= Angle to rotate left otherwise right
            shift = TLangle
            dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, shift))
            dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, shift))
            rotateDxfFab(dxfO, shift)
            rotateDxfFab(dxfH, shift)
            '-------------------------------------Shift to Positive Quadrant along x-axis
            If dxfp(2).Y <> 0 Then
                shift = -dxfp(2).Y
                dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, shift))
                dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, shift))
                shiftYDxfFab(dxfO, shift)
                shiftYDxfFab(dxfH, shift)
            End If
        End If
        '-------------------------------------Shift to Positive Quadrant
        If dxfp(3).X < dxfp(2).X Then
            shift = -dxfp(3).X
            dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, shift))
            dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, shift))
            shiftXDxfFab(dxfO, shift)
            shiftXDxfFab(dxfH, shift)
        End If

    End Sub

    ''' <summary>
    ''' Works like the left version, but turns a further -pi/2 with the right edge as X. It slides
    ''' corner 4 to Y 0 when corner 1 is above it. When PlumbR is set, it turns by the Angle of
    ''' dxfp(4) to dxfp(3) and slides Y again. It then slides corner 4 to X 0 when it lies left of
    ''' corner 1. It works on the arrays as they stand.
    ''' </summary>
    Public Sub rotateShiftRightEdgeToXAxis()
        rotateLeft = False

        axisR = "X"
        axisB = "Y"

        Dim Rot As Double = -Math.PI * 0.5
        dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, Rot))
        dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, Rot))
        rotateDxfFab(dxfO, Rot)
        rotateDxfFab(dxfH, Rot)

        Dim shift As Double
        If dxfp(1).Y > dxfp(4).Y Then
            shift = -dxfp(4).Y
            dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, shift))
            dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, shift))
            shiftYDxfFab(dxfO, shift)
            shiftYDxfFab(dxfH, shift)
        End If
        '-----------------------Shifts to left
        If PlumbR <> 0 Then
            Dim TLangle As Double = Angle(dxfp(4), dxfp(3))         '(-) Value= Angle to rotate left otherwise right
            shift = TLangle
            dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, shift))
            dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, shift))
            rotateDxfFab(dxfO, shift)
            rotateDxfFab(dxfH, shift)
            '-------------------------------------Shift to Positive Quadrant along x-axis
            If dxfp(4).Y <> 0 Then
                shift = -dxfp(4).Y
                dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, shift))
                dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, shift))
                shiftYDxfFab(dxfO, shift)
                shiftYDxfFab(dxfH, shift)
            End If
        End If
        '-------------------------------------Shift to Positive Quadrant
        If dxfp(4).X < dxfp(1).X Then
            shift = -dxfp(4).X
            dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, shift))
            dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, shift))
            shiftXDxfFab(dxfO, shift)
            shiftXDxfFab(dxfH, shift)
        End If
    End Sub

    ''' <summary>
    ''' Places only right-edge hinges. The first AlongE argument is the corner on the edge the
    ''' offset is measured from: bottom right dxfp(1) for an offset from the bottom, top right
    ''' dxfp(2) for one from the top. Hinges on other edges, or measured from other edges, get no
    ''' DXF entry.
    ''' </summary>
    Private Sub setHingeDXF()
        '---------------Add Hinges to dxfH() array from frmPanel() mHinges
        For h As Integer = 0 To UBound(mHinges)
            If mHinges(h).mHingeLocation = PanelEdges.RightEdge And mHinges(h).mOffsetFrom = PanelEdges.BtmEdge Then
                Dim loc As PointF = AlongE(dxfp(1), dxfp(2), mHinges(h).mHingeOffset)
                addDXFHinge(loc, DXFFab.side.right, mHinges(h).mFabDetail)
            ElseIf mHinges(h).mHingeLocation = PanelEdges.RightEdge And mHinges(h).mOffsetFrom = PanelEdges.TopEdge Then
                Dim loc As PointF = AlongE(dxfp(2), dxfp(1), mHinges(h).mHingeOffset)
                addDXFHinge(loc, DXFFab.side.right, mHinges(h).mFabDetail)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Places clamps for eight edge and reference pairs. Each passes first the corner where its
    ''' reference edge meets the clamp's edge; for example, a bottom clamp measured from the left
    ''' starts at dxfp(4). The side tag records which edge the clamp sits on, and other pairs are
    ''' dropped.
    ''' </summary>
    Private Sub setClampDXF()
        '---------------Add clamps to dxfC() array from frmPanel() mClamps
        For h As Integer = 0 To UBound(mClamps)
            If mClamps(h).mHardwareLocation = PanelEdges.BtmEdge And mClamps(h).mOffsetFrom = PanelEdges.LeftEdge Then
                Dim loc As PointF = AlongE(dxfp(4), dxfp(1), mClamps(h).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.bottom, mClamps(h).mFabDetail)
            ElseIf mClamps(h).mHardwareLocation = PanelEdges.BtmEdge And mClamps(h).mOffsetFrom = PanelEdges.RightEdge Then
                Dim loc As PointF = AlongE(dxfp(1), dxfp(4), mClamps(h).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.bottom, mClamps(h).mFabDetail)

            ElseIf mClamps(h).mHardwareLocation = PanelEdges.LeftEdge And mClamps(h).mOffsetFrom = PanelEdges.BtmEdge Then
                Dim loc As PointF = AlongE(dxfp(4), dxfp(3), mClamps(h).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.left, mClamps(h).mFabDetail)
            ElseIf mClamps(h).mHardwareLocation = PanelEdges.LeftEdge And mClamps(h).mOffsetFrom = PanelEdges.TopEdge Then
                Dim loc As PointF = AlongE(dxfp(3), dxfp(4), mClamps(h).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.left, mClamps(h).mFabDetail)

            ElseIf mClamps(h).mHardwareLocation = PanelEdges.TopEdge And mClamps(h).mOffsetFrom = PanelEdges.LeftEdge Then
                Dim loc As PointF = AlongE(dxfp(3), dxfp(2), mClamps(h).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.top, mClamps(h).mFabDetail)
            ElseIf mClamps(h).mHardwareLocation = PanelEdges.TopEdge And mClamps(h).mOffsetFrom = PanelEdges.RightEdge Then
                Dim loc As PointF = AlongE(dxfp(2), dxfp(3), mClamps(h).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.top, mClamps(h).mFabDetail)

            ElseIf mClamps(h).mHardwareLocation = PanelEdges.RightEdge And mClamps(h).mOffsetFrom = PanelEdges.TopEdge Then
                Dim loc As PointF = AlongE(dxfp(2), dxfp(1), mClamps(h).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.right, mClamps(h).mFabDetail)
            ElseIf mClamps(h).mHardwareLocation = PanelEdges.RightEdge And mClamps(h).mOffsetFrom = PanelEdges.BtmEdge Then
                Dim loc As PointF = AlongE(dxfp(1), dxfp(2), mClamps(h).mHardwareOffset)
                addDXFClamp(loc, DXFFab.side.right, mClamps(h).mFabDetail)

            End If
        Next
    End Sub

    Private Sub setHolesDXF()
        '---------------Add holes to dxfO() array from frmPanel() mEuroHoles
        Dim priInfo(4) As String
        ' Each hole becomes a comma-joined detail string. Field 0 is the distance in from the edge
        ' and field 1 the hole size; fields 2 to 4 stay 0. priInfo is reused, but each Join copies
        ' the current values, so later changes do not reach earlier entries.
        priInfo(1) = mHandles.mHoleSize
        priInfo(2) = 0  'height
        priInfo(3) = 0  'width
        priInfo(4) = 0  'type 1=square

        '-------------------------HANDLE HOLES 1 and 2 
        If mHandles.mHandleFromEdge > 0 And mHandles.mHandleFromBtm > 0 Then
            ' Handle holes sit along the right edge, measured upward from the bottom right corner:
            ' the first at FromBtm, and the second HandleSpan higher. The second is added on its
            ' own test, even when the first is not.
            Dim loc As PointF = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm)
            priInfo(0) = mHandles.mHandleFromEdge
            addDXFOther(loc, DXFFab.side.right, Join(priInfo, ", "))
        End If
        '-----------------------------2nd Handle Hole
        If mHandles.mHandleSpan > 0 Then
            Dim loc As PointF = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            priInfo(0) = mHandles.mHandleFromEdge
            addDXFOther(loc, DXFFab.side.right, Join(priInfo, ", "))
        End If
        '-----------------------------T-bar Hole
        If mHandles.mTbarSpan > 0 Then
            ' The T-bar hole shares the second hole's height but sits TbarSpan further in from the
            ' edge.
            Dim loc As PointF = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            priInfo(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
            addDXFOther(loc, DXFFab.side.right, Join(priInfo, ", "))
        End If
        '-----------------------------EURO BOTTOM HOLES
        If mEuroHoles.mBtmHole > 0 Then
            ' A bottom euro hole size adds two entries on the top edge: one measured from the top
            ' left by LeftEdge and one from the top right by RightEdge. Field 0 holds the top and
            ' bottom distances added together.
            priInfo(1) = mEuroHoles.mBtmHole
            Dim loc As PointF = AlongE(dxfp(3), dxfp(2), mEuroHoles.mLeftEdge)
            priInfo(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(loc, DXFFab.side.top, Join(priInfo, ", "))
            '-----------------------------EURO RIGHT HOLES 
            loc = AlongE(dxfp(2), dxfp(3), mEuroHoles.mRightEdge)
            priInfo(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(loc, DXFFab.side.top, Join(priInfo, ", "))
        End If
        '-----------------------------EURO TOP HOLES
        If mEuroHoles.mTopHole > 0 Then
            ' Top euro holes are added per side, only where that side's edge distance is above 0,
            ' with field 0 holding the top distance alone.
            priInfo(1) = mEuroHoles.mTopHole
            If mEuroHoles.mLeftEdge > 0 Then
                Dim loc As PointF = AlongE(dxfp(3), dxfp(2), mEuroHoles.mLeftEdge)
                priInfo(0) = mEuroHoles.mTopDist
                addDXFOther(loc, DXFFab.side.top, Join(priInfo, ", "))
            End If
            If mEuroHoles.mRightEdge > 0 Then
                Dim loc As PointF = AlongE(dxfp(2), dxfp(3), mEuroHoles.mRightEdge)
                priInfo(0) = mEuroHoles.mTopDist
                addDXFOther(loc, DXFFab.side.top, Join(priInfo, ", "))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Grows dxfC by one slot and fills it. For the empty array UBound is -1, so the first entry
    ''' lands at index 0. The hinge and other adders below work the same way on their own arrays.
    ''' </summary>
    Private Sub addDXFClamp(location As PointF, direction As DXFFab.side, detail As String)
        Dim a As Integer = UBound(dxfC) + 1
        ReDim Preserve dxfC(a)
        dxfC(a) = New DXFFab(location, direction, detail)
    End Sub

    Private Sub addDXFHinge(location As PointF, direction As DXFFab.side, detail As String)
        Dim a As Integer = UBound(dxfH) + 1
        ReDim Preserve dxfH(a)
        dxfH(a) = New DXFFab(location, direction, detail)
    End Sub

    Private Sub addDXFOther(location As PointF, direction As DXFFab.side, detail As String) 'holds other fab to be drawn
        Dim a As Integer = UBound(dxfO) + 1
        ReDim Preserve dxfO(a)
        dxfO(a) = New DXFFab(location, direction, detail)
    End Sub

    ''' <summary>
    ''' Writes the panel's DXF, or a text note when no DXF is produced. File is ByRef, so in the two
    ''' note branches the caller's variable ends up with the note suffix.
    ''' </summary>
    Public Sub BuildDXF(ByRef File As String, show As Boolean)
        ' Only untapered panels get a DXF. DxfPanelPoints is rerun so the geometry matches the
        ' current settings.
        If TaperTL = "" And TaperTR = "" Then
            DxfPanelPoints()

            ' A DXF needs something beyond the plain outline: a hinge, a clamp, another hole or a
            ' radius.
            If dxfH.Length > 0 Or dxfC.Length > 0 Or dxfO.Length > 0 Or Radius > 0 Then

                mDXF.StartDXF(File)
                mDXF.AddDXF_Entity(mDXF.DXF_Panel(dxfp))
                If Radius > 0 Then
                    mDXF.AddDXF_Entity(mDXF.DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))
                End If

                ' Hinge and clamp details are expanded through getCutoutDetails.
                For i As Integer = 0 To UBound(dxfH)                    'Add hinges
                    mDXF.AddDXF_Entity(mDXF.DXF_Hinge(dxfH(i).fabDirection,
                                                      dxfH(i).fabLocation,
                                                      getCutoutDetails(dxfH(i).fabDetail)))
                Next
                For i As Integer = 0 To UBound(dxfC)                    'Add clamps
                    mDXF.AddDXF_Entity(mDXF.DXF_Clamp(dxfC(i).fabDirection,
                                                      dxfC(i).fabLocation,
                                                      getCutoutDetails(dxfC(i).fabDetail),
                                                      dxfC(i).OriginalSide))
                Next
                ' dxfO entries already hold the joined priInfo string, so they go in unchanged,
                ' through the same DXF_Clamp call used for clamps.
                For i As Integer = 0 To UBound(dxfO)                    'Add Other dxf entity
                    mDXF.AddDXF_Entity(mDXF.DXF_Clamp(dxfO(i).fabDirection,
                                                      dxfO(i).fabLocation,
                                                      dxfO(i).fabDetail,
                                                      dxfO(i).OriginalSide))
                Next
                mDXF.CompleteDXf(show)
            Else
                ' StreamWriter creates or overwrites the note file, and show opens it afterwards.
                File &= "_Not_Needed.txt"
                Using writer As IO.StreamWriter = New IO.StreamWriter(File)
                    writer.WriteLine("This panel has no fabricaton.")
                    writer.WriteLine("")
                    writer.WriteLine("DXF file is not needed.")
                End Using
                If show Then openLink(File)

            End If

        Else
            ' A tapered panel gets a note instead of a DXF, whatever its fabrication.
            File &= "_DRAW_MANUALLY.txt"
            Using writer As IO.StreamWriter = New IO.StreamWriter(File)
                writer.WriteLine("This panel has tapered outages.")
                writer.WriteLine("")
                writer.WriteLine("DXF file will need to be created manually.")
            End Using
            If show Then openLink(File)

        End If

    End Sub

End Class
