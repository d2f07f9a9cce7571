''' <summary>
''' Holds the measurements, glass and hardware of one shower door or bypass panel, and turns them
''' into a schematic drawing, stock-part and production figures, and a DXF outline with hardware
''' positions. DrawPanel is the main entry. It runs the stock lookup for the door type, then
''' DxfPanelPoints, whose axis letters the dimension step prints. It then draws the fixed dashed
''' outline frm and the outage-shifted detail outline det, and places hinges, handle and Euro holes
''' on det. The read-only properties derive sizes, areas and counts from the same public fields, and
''' BuildDXF rebuilds the DXF points itself before writing. AddHingeFab rejects a hinge on the
''' handle's stored edge, so that check only applies once AddHandleFab has recorded the handle.
''' </summary>
Public Class cDrawHingeDoor

    ''' <summary>
    ''' Door styles. DrawPanel runs a stock lookup for eight of them, panelName gives five a bypass
    ''' label and Euro its own, and DxfPanelPoints always lays the left edge on the X axis for
    ''' SemiFL38BP, Euro, Duo and Duet.
    ''' </summary>
    Public Enum doorTypes
        Pacific
        Framed
        SemiFL
        SemiFLCP
        FramedBP
        SemiFL14BP
        SemiFL38BP
        Duet
        Duo
        Euro
        Caribbean
        FramedCP
    End Enum

    ''' <summary>
    ''' Set by the stock lookup in DrawPanel. StockDoorPart holds the matched code, or "" when
    ''' nothing matched. FabStockDoor holds what checkDB_IfFabbed reports for that code and branch,
    ''' but only when a lookup gets as far as that call.
    ''' </summary>
    Public StockDoor As Boolean
    Public FabStockDoor As Boolean
    Public StockDoorPart As String
    Public Quantity As Integer = 1

#Region "variables"

    Public EdgeWork As mShowerUnit.edgeWork
    Public GlassThick As String
    Public GlassColor As String

    ''' <summary>
    ''' PanelWidth is the bottom width and PanelHeight the left height. topWidth and rightHeight
    ''' derive the other two sides from the outages below.
    ''' </summary>
    Public PanelWidth As Single
    Public PanelHeight As Single
    Public HingeLocation As PanelEdges

    ''' <summary>
    ''' LevelTop and LevelBtm move the right-hand corners up or down, and PlumbL and PlumbR widen
    ''' the top on each side. PlumbL2 and PlumbR2 only count when that side is a K-Cut taper.
    ''' </summary>
    Public LevelBtm As Single
    Public LevelTop As Single

    Public PlumbL As Single
    Public PlumbR As Single
    Public PlumbL2 As Single
    Public PlumbR2 As Single

    ''' <summary>
    ''' TaperTL and TaperTR are compared with "", "Upper", "Lower" and "K-Cut". TaperHL and TaperHR
    ''' are the heights of the lower section, which drawDimensions splits off that side's height.
    ''' </summary>
    Public TaperHL As Single
    Public TaperHR As Single
    Public TaperTL As String
    Public TaperTR As String

    Public MiterL As Single
    Public MiterR As Single
    Public miterInch As Integer = 0
    Public Radius As Single


    ''' <summary>
    ''' These start empty, so UBound is -1 and the Add methods append from index 0. Loops over them
    ''' run zero times until something is added.
    ''' </summary>
    Public mHinges() As HingeParam = {}
    Public mClamps() As pnlHardwareParam = {}
    Public mHandles As HandleParam
    Public mEuroHoles As EuroParam

    Public BugOption As BugOptions = BugOptions.[default]
    Public tag As String
    ''' <summary>
    ''' When norrevo is True, a matched stock part gets the same trimmed code and thickness as one
    ''' fabbed at the branch. branch is the value passed to checkDB_IfFabbed.
    ''' </summary>
    Public norrevo As Boolean
    Public branch As String = ""

    Public DoorType As doorTypes


#End Region


#Region "draw dor"
    Private drPanel As String
    ''' <summary>
    ''' frm is the dashed outline, always 200 by 450 pixels from (100,100), with frm(0) repeating
    ''' frm(1). det is that outline bent to show outages, and len holds the ends of the dimension
    ''' lines.
    ''' </summary>
    Public frm(4) As Point   'outline
    Public det(6) As Point 'for detail
    Private len(8) As Point 'for length


    ''' <summary>
    ''' Ends of the split dimension column drawn beside a tapered left or right edge.
    ''' </summary>
    Private ltt(3) As Point
    Private rtt(3) As Point

    ''' <summary>
    ''' Working values for isPacificStockDoor.
    ''' </summary>
    Private hngCount As Integer

    Private topHinge As Single
    Private btmHinge As Single

    ''' <summary>
    ''' glassSqFoot rewrites glassSqFt. AddHandleFab adds to hol_Count, and calcHolCount_Fab_Count
    ''' resets it whenever holeCount is read.
    ''' </summary>
    Private glassSqFt As Single
    Private hol_Count As Integer


    '----------------public-------------
    Public Sub DrawPanel(ByRef grf As Graphics, Optional panel As Integer = 1)

        ' drPanel is a String, so the panel number is kept as text and returned by doorPanel.
        drPanel = panel

        ' Only these eight types update StockDoor; for the rest it keeps its previous value.
        ' Several lookups also overwrite GlassThick and StockDoorPart before anything is drawn.
        If DoorType = doorTypes.Pacific Then StockDoor = isPacificStockDoor()
        If DoorType = doorTypes.SemiFLCP Then StockDoor = isSemiFLCPStockDoor()
        If DoorType = doorTypes.Framed Then StockDoor = isFramedStockDoor()
        If DoorType = doorTypes.FramedCP Then StockDoor = isFramedCPStockDoor()
        If DoorType = doorTypes.SemiFL Then StockDoor = isSemiFLStockDoor()
        If DoorType = doorTypes.FramedBP Then StockDoor = isFramedBP()
        If DoorType = doorTypes.SemiFL14BP Then StockDoor = is14SemiFl_Bypass()
        If DoorType = doorTypes.SemiFL38BP Then StockDoor = is38SemiFl_Bypass()

        ' Runs before drawing because it sets axisT, axisR, axisB and axisL, which drawDimensions
        ' prints.
        DxfPanelPoints()

        mDrawCommon.GlassInfo(grf, Me)
        mDrawCommon.DoTopDown(grf, Me)

        ' Order matters here. drawBasicDoor fills frm, drawDetailDoor builds det from frm, and the
        ' dimension, outage, hinge, handle and Euro steps all read those arrays.
        drawBasicDoor(grf)
        drawDetailDoor(grf)

        drawDimensions(grf, axisT, axisR, axisB, axisL)

        drawOutages(grf)
        drawDoorHinges(grf)
        drawHandle(grf)
        drawEuro(grf)

        ' det(5) is the bottom-left detail corner and det(4) the bottom-right. With the default
        ' option, a left hinge is marked at bottom-left; oposite marks bottom-left for a right
        ' hinge. Every other case of either option marks bottom-right, and any other BugOption
        ' value draws no mark.
        If BugOption = BugOptions.[default] Then
            If HingeLocation = PanelEdges.LeftEdge Then
                mDrawCommon.BugMark(grf, det(5), False)
            Else
                mDrawCommon.BugMark(grf, det(4), True)
            End If

        ElseIf BugOption = BugOptions.oposite Then
            If HingeLocation = PanelEdges.RightEdge Then
                mDrawCommon.BugMark(grf, det(5), False)
            Else
                mDrawCommon.BugMark(grf, det(4), True)
            End If
        End If

    End Sub


    'draw outline
    Public Sub drawBasicDoor(ByRef grf As Graphics)

        ' The dashed outline sits at the same pixels whatever the panel size. Only the solid
        ' detail outline drawn over it shows outages.
        Dim blackPen = New Pen(Color.Black, 1)
        blackPen.DashStyle = Drawing2D.DashStyle.DashDot
        frm(1) = New Point(100, 100)
        frm(2) = New Point(300, 100)
        frm(0) = frm(1)
        frm(4) = New Point(100, 550)
        frm(3) = New Point(300, 550)

        ' With a radius, only the right or left edge (whichever HingeLocation names) and the
        ' bottom are dashed. The rounded top corner and its side are left to drawDetailDoor.
        If Radius = 0 Then
            grf.DrawPolygon(blackPen, frm)
        Else

            If HingeLocation = PanelEdges.RightEdge Then grf.DrawLine(blackPen, frm(2), frm(3))
            If HingeLocation = PanelEdges.LeftEdge Then grf.DrawLine(blackPen, frm(1), frm(4))
            grf.DrawLine(blackPen, frm(3), frm(4))

        End If
        blackPen.Dispose()

    End Sub

    'draw detail
    Private Function xShift(pt As Integer) As Integer
        Dim shift As Integer = 10
        Dim X As Integer

        ' A positive plumb pushes the top corner outward when the side is untapered or tapered in
        ' the Upper part. A negative plumb pulls it inward, and a Lower or K-Cut taper leaves the
        ' top corner where it is.
        If pt = 1 Then
            If PlumbL > 0 Then
                If TaperTL = "" Then X = -shift
                If TaperTL = "Upper" Then X = -shift
            ElseIf PlumbL < 0 Then
                If TaperTL = "" Then X = shift
                If TaperTL = "Upper" Then X = shift
            End If
        ElseIf pt = 2 Then
            If PlumbR > 0 Then
                If TaperTR = "" Then X = shift
                If TaperTR = "Upper" Then X = shift
            ElseIf PlumbR < 0 Then
                If TaperTR = "" Then X = -shift
                If TaperTR = "Upper" Then X = -shift
            End If
        ElseIf pt = 3 Then
            If PlumbR > 0 Then
                If TaperTR = "" Then X = shift / 2
                If TaperTR = "K-Cut" Then X = shift
            ElseIf PlumbR < 0 Then
                If TaperTR = "" Then X = -shift / 2
                If TaperTR = "K-Cut" Then X = -shift
            End If
        ElseIf pt = 4 Then
            If PlumbR > 0 Then
                If TaperTR = "Lower" Then X = -shift
            ElseIf PlumbR < 0 Then
                If TaperTR = "Lower" Then X = shift
            End If
        ElseIf pt = 5 Then
            If PlumbL > 0 Then
                If TaperTL = "Lower" Then X = shift
            ElseIf PlumbL < 0 Then
                If TaperTL = "Lower" Then X = -shift
            End If
        ElseIf pt = 6 Then
            If PlumbL > 0 Then
                If TaperTL = "" Then X = -shift / 2
                If TaperTL = "K-Cut" Then X = -shift
            ElseIf PlumbL < 0 Then
                If TaperTL = "" Then X = shift / 2
                If TaperTL = "K-Cut" Then X = shift
            End If
        End If

        Return X

    End Function

    ''' <summary>
    ''' Point 2 moves 10 pixels with the sign of LevelTop and point 4 with the sign of LevelBtm.
    ''' Points 3 and 6 get 225, which added to the top Y of 100 puts them at 325, halfway down the
    ''' frame. Points 1 and 5 never move vertically.
    ''' </summary>
    Private Function yShift(pt As Integer) As Integer
        Dim shift As Integer = 10
        Dim Y As Integer

        If pt = 2 Then
            If LevelTop > 0 Then Y = shift
            If LevelTop < 0 Then Y = -shift
        ElseIf pt = 4 Then
            If LevelBtm > 0 Then Y = shift
            If LevelBtm < 0 Then Y = -shift
        ElseIf pt = 3 Or pt = 6 Then
            Y = 225
        End If

        Return Y

    End Function

    Public Sub drawDetailDoor(ByRef grf As Graphics)

        Dim blackPen = New Pen(Color.Black, 2)

        blackPen.DashStyle = Drawing2D.DashStyle.Solid

        ' det(0) copies det(1) as frm(0) copies frm(1). det(3) and det(6) are built from the top
        ' corners plus the 225-pixel drop, not from the bottom corners.
        det(1) = New Point(frm(1).X + xShift(1), frm(1).Y + yShift(1))
        det(0) = New Point(det(1))
        det(2) = New Point(frm(2).X + xShift(2), frm(2).Y + yShift(2))
        det(3) = New Point(frm(2).X + xShift(3), frm(2).Y + yShift(3))
        det(4) = New Point(frm(3).X + xShift(4), frm(3).Y + yShift(4))
        det(5) = New Point(frm(4).X + xShift(5), frm(4).Y + yShift(5))
        det(6) = New Point(frm(4).X + xShift(6), frm(1).Y + yShift(6))

        If Radius = 0 Then

            grf.DrawPolygon(blackPen, det)

        Else
            'radiused outline

            Dim RR = Radius * 10

            ' RR is the arc's bounding square at 10 pixels per unit of Radius, so the drawn radius
            ' is RR / 2. With Radius 12 and a right hinge, the arc runs from (100,160) to
            ' (160,100). The rounded corner is the top corner away from the hinge, and the
            ' straight lines stop at the arc's ends.
            If HingeLocation = PanelEdges.RightEdge Then
                Dim xR = 100 + (RR / 2)

                grf.DrawLine(blackPen, New Point(xR, 100), det(2))
                grf.DrawLine(blackPen, det(2), det(3))
                grf.DrawLine(blackPen, det(3), det(4))
                grf.DrawLine(blackPen, det(4), det(5))
                ' The left side runs straight from det(5) to the arc, so det(1), det(6) and any
                ' left plumb shift are not drawn on this radiused door.
                grf.DrawLine(blackPen, det(5), New Point(100, 100 + (RR / 2)))

                grf.DrawArc(blackPen, 100, 100, RR, RR, 180, 90)

                ' The label sits RR / 8 in from the corner, so Radius 12 writes "R12" at
                ' (115,115).
                mDrawCommon.DrawTextLeft(grf, New Point(100 + (RR / 8), 100 + (RR / 8)), "R" & Radius, True, Nothing)

            End If

            ' Mirror of the branch above, with the arc in the top-right quarter (start 270, sweep
            ' 90), keeping det(6) and det(1) on the left. A hinge location other than left or
            ' right draws no detail outline when Radius is set.
            If HingeLocation = PanelEdges.LeftEdge Then
                Dim xR = 300 - (RR / 2)

                grf.DrawLine(blackPen, det(1), New Point(xR, 100))
                grf.DrawArc(blackPen, 300 - RR, 100, RR, RR, 270, 90)

                grf.DrawLine(blackPen, New Point(300, 100 + (RR / 2)), det(4))
                grf.DrawLine(blackPen, det(4), det(5))
                grf.DrawLine(blackPen, det(5), det(6))
                grf.DrawLine(blackPen, det(6), det(1))


                mDrawCommon.DrawTextRight(grf, New Point(300 - (RR / 8), 100 + (RR / 8)), "R" & Radius, True, Nothing)

            End If
        End If
        blackPen.Dispose()

    End Sub

    ''' <summary>
    ''' Top edge length. Both plumbs widen the bottom width, a K-Cut side drops its own plumb, and a
    ''' K-Cut with a second outage adds the plumb back plus that value. With PanelWidth 30 and
    ''' PlumbL 1 on a K-Cut, the result is 30 when PlumbL2 is 0 and 31.5 when PlumbL2 is 0.5.
    ''' </summary>
    Function topWidth() As Single
        Dim tw As Single

        tw = PlumbL + PanelWidth + PlumbR
        If TaperTL = "K-Cut" Then tw = tw - PlumbL
        If TaperTR = "K-Cut" Then tw = tw - PlumbR

        If TaperTL = "K-Cut" And PlumbL2 <> 0 Then tw = tw + PlumbL + PlumbL2
        If TaperTR = "K-Cut" And PlumbR2 <> 0 Then tw = tw + PlumbR + PlumbR2

        Return tw

    End Function

    ''' <summary>
    ''' A positive LevelTop shortens the right edge and a positive LevelBtm lengthens it.
    ''' PanelHeight 72, LevelTop 0.5 and LevelBtm 0.25 give 71.75.
    ''' </summary>
    Function rightHeight() As Single
        Dim rh As Single
        rh = (-LevelTop) + PanelHeight + LevelBtm

        Return rh

    End Function


    ''' <summary>
    ''' t, r, b and l receive the axis letters set by the DXF rotation, and are written in red at
    ''' the middle of each side only when inhouse is set.
    ''' </summary>
    Public Sub drawDimensions(ByRef grf As Graphics, t As String, r As String, b As String, l As String)

        'draw tapered sections
        If TaperTL <> "" Then

            ' The split point is fixed at y 350, not scaled to the taper. The upper segment shows
            ' the side's height less the taper height and the lower shows the taper height, so
            ' PanelHeight 72 with TaperHL 20 reads 52 over 20.
            ltt(1) = New Point(50, 100)
            ltt(2) = New Point(50, 350)
            ltt(3) = New Point(50, 550)

            mDrawCommon.addLineWithArrowsAndLabel(grf, ltt(1), ltt(2), PanelHeight - TaperHL, frm(1))
            mDrawCommon.addLineWithArrowsAndLabel(grf, ltt(2), ltt(3), TaperHL, frm(1))

        End If

        If TaperTR <> "" Then

            rtt(1) = New Point(350, 100)
            rtt(2) = New Point(350, 350)
            rtt(3) = New Point(350, 550)

            mDrawCommon.addLineWithArrowsAndLabel(grf, rtt(1), rtt(2), rightHeight() - TaperHR, frm(1))
            mDrawCommon.addLineWithArrowsAndLabel(grf, rtt(2), rtt(3), TaperHR, frm(1))

        End If

        'dim length
        len(1) = New Point(100 + xShift(1), 60)
        ' The top dimension's ends take the same xShift as the top detail corners, so the line
        ' spans the drawn top edge. The other three dimension lines sit at fixed positions outside
        ' the frame.
        len(2) = New Point(300 + xShift(2), 60)
        len(3) = New Point(380, 100)
        len(4) = New Point(380, 550)
        len(5) = New Point(100, 600)
        len(6) = New Point(300, 600)
        len(7) = New Point(20, 100)
        len(8) = New Point(20, 550)

        ' The labels carry real measurements: topWidth on top, rightHeight on the right,
        ' PanelWidth on the bottom and PanelHeight on the left.
        mDrawCommon.addLineWithArrowsAndLabel(grf, len(1), len(2), topWidth(), frm(1))
        mDrawCommon.addLineWithArrowsAndLabel(grf, len(3), len(4), rightHeight(), frm(1))
        mDrawCommon.addLineWithArrowsAndLabel(grf, len(5), len(6), PanelWidth, frm(1))
        mDrawCommon.addLineWithArrowsAndLabel(grf, len(7), len(8), PanelHeight, frm(1))

        If inhouse Then
            ' The font is created on each call and disposed after the four axis labels.
            Dim myFont = New Drawing.Font("Arial", 12, FontStyle.Bold)
            DrawTextCentered(grf, 200, 65, t, False, myFont, red)
            DrawTextCentered(grf, 370, 325, r, False, myFont, red)
            DrawTextCentered(grf, 200, 580, b, False, myFont, red)
            DrawTextCentered(grf, 30, 325, l, False, myFont, red)
            myFont.Dispose()
        End If

    End Sub


    ''' <summary>
    ''' Each nonzero outage gets a text label beside the fixed frame. Plumbs go at a top corner or
    ''' beside the middle of the side, LevelBtm at the bottom-right, and LevelTop at the top-right
    ''' with a "-T" suffix.
    ''' </summary>
    Public Sub drawOutages(ByRef grf As Graphics)

        Dim pnt As Point

        If PlumbL <> 0 Then
            ' A K-Cut side gets two labels. Its top corner shows PlumbL2 when set, otherwise
            ' PlumbL, and the ElseIf below adds PlumbL 40 pixels below mid-height, at y 365.
            If TaperTL = "K-Cut" Then
                pnt = New Point(frm(1))
                Dim P As Single = IIf(PlumbL2 = 0, PlumbL, PlumbL2)
                addOutageLabelLeft(grf, pnt, Frac(P) & "", True)
            End If
            ' An untapered or Upper side labels the top corner only. A Lower side labels only the
            ' mid-height position.
            If TaperTL = "" Or TaperTL = "Upper" Then
                pnt = New Point(frm(1))
                addOutageLabelLeft(grf, pnt, Frac(PlumbL) & "", True)
            ElseIf TaperTL = "K-Cut" Or TaperTL = "Lower" Then
                pnt = New Point(frm(1).X, ((frm(1).Y + frm(4).Y) / 2) + 40)
                addOutageLabelLeft(grf, pnt, Frac(PlumbL) & "", True)
            End If
        End If

        ' Right-side mirror of the left, using PlumbR2, frm(2) and the middle of the right edge.
        If PlumbR <> 0 Then
            If TaperTR = "K-Cut" Then
                pnt = New Point(frm(2))
                Dim P As Single = IIf(PlumbR2 = 0, PlumbR, PlumbR2)
                addOutageLabelRight(grf, pnt, Frac(P) & "", True)
            End If
            If TaperTR = "" Or TaperTR = "Upper" Then
                pnt = New Point(frm(2))
                addOutageLabelRight(grf, pnt, Frac(PlumbR) & "", True)
            ElseIf TaperTR = "K-Cut" Or TaperTR = "Lower" Then
                pnt = New Point(frm(2).X, ((frm(2).Y + frm(3).Y) / 2) + 40)
                addOutageLabelRight(grf, pnt, Frac(PlumbR) & "", True)
            End If
        End If

        If LevelBtm <> 0 Then
            pnt = New Point(frm(3))
            addOutageLabelRight(grf, pnt, Frac(LevelBtm) & "", True)
        End If

        ' LevelTop labels frm(2), the same corner as an untapered right plumb, and is the only
        ' label passed False as the last argument.
        If LevelTop <> 0 Then
            pnt = New Point(frm(2))
            addOutageLabelRight(grf, pnt, Frac(LevelTop) & "-T", False)
        End If

    End Sub

    ''' <summary>
    ''' Any HingeLocation other than LeftEdge sends the hinges to the right side's top, middle and
    ''' bottom detail points.
    ''' </summary>
    Private Sub drawDoorHinges(ByRef grf As Graphics)

        If HingeLocation = PanelEdges.LeftEdge Then
            drawHinges(grf, Me, det(1), det(6), det(5), True) '''left handside
        Else
            drawHinges(grf, Me, det(2), det(3), det(4), False) '''right handside
        End If

    End Sub

    ''' <summary>
    ''' The side is picked from HingeLocation, opposite the hinges, passing that side's middle and
    ''' bottom detail points. mHandles.mHandleLocation does not pick the side here.
    ''' </summary>
    Public Sub drawHandle(ByRef grf As Graphics)

        If HingeLocation = PanelEdges.LeftEdge Then
            drawHandleHoles(grf, Me, det(3), det(4), True)
        Else
            drawHandleHoles(grf, Me, det(6), det(5), False)
        End If

    End Sub

    ''' <summary>
    ''' Euro holes are placed from the top-left and top-right detail corners.
    ''' </summary>
    Public Sub drawEuro(ByRef grf As Graphics)

        drawEuroHoles(grf, Me, det(1), det(2))

    End Sub

#End Region

#Region "values"
    'values
    Public Sub AddHingeFab(mType As HingeTypes, Location As PanelEdges, mfrom As PanelEdges, mdistance As Single, fabDetail As cutoutDetails)

        ' Compares against whatever handle edge is stored at call time. A hinge added before
        ' AddHandleFab is checked against mHandles' default location.
        If Location = mHandles.mHandleLocation Then Throw New Exception("Hinges not allowed on same side as handle")

        ' Empty arrays give UBound -1, so the first hinge lands at index 0, and ReDim Preserve
        ' keeps earlier hinges.
        Dim h As Integer = UBound(mHinges) + 1
        ReDim Preserve mHinges(h)

        mHinges(h).mHingeType = mType
        mHinges(h).mHingeLocation = Location
        mHinges(h).mOffsetFrom = mfrom
        mHinges(h).mHingeOffset = mdistance
        mHinges(h).mFabDetail = fabDetail

        ' A positive cutout detail also records a Cutouts entry for the same edge and offset edge,
        ' which nonStd_Cutouts later classifies. A detail of zero or less records the hinge only.
        If fabDetail > 0 Then

            addCutout(fabDetail, Location, mfrom)
        End If

    End Sub
    ''' <summary>
    ''' Starts empty and grows only through addCutout.
    ''' </summary>
    Public Cutouts() As Fabrication = {}

    Public Sub addCutout(detail As cutoutDetails, location As m3dPanel.iLoc, from As m3dPanel.iLoc)
        'add to cutoutArr

        Dim i As Integer = UBound(Cutouts) + 1
        ' Grows by one on each call. Duplicate entries are kept.
        ReDim Preserve Cutouts(i)

        Cutouts(i) = New Fabrication(detail, location, from)

    End Sub

    Public Sub AddHandleFab(mlocation As PanelEdges, mSpan As Single, mEdge As Single, mBottom As Single, mTbar As Single, mHole As Single)

        ' A zero edge distance or hole size records no handle at all, leaving every mHandles field
        ' unchanged.
        If mEdge = 0 Or mHole = 0 Then Exit Sub

        mHandles.mHandleLocation = mlocation
        mHandles.mHandleSpan = mSpan
        mHandles.mHandleFromEdge = mEdge
        mHandles.mHandleFromBtm = mBottom
        mHandles.mTbarSpan = mTbar
        mHandles.mHoleSize = mHole

        ' One hole for the handle, one for a slot end when the span is positive, and one for a
        ' T-bar. holeCount recomputes hol_Count from scratch, so these increments last only until
        ' that property is read.
        hol_Count += 1
        If mSpan > 0 Then hol_Count += 1

        If mTbar > 0 Then hol_Count += 1

    End Sub

#End Region

#Region "Stock Doors"

    ''' <summary>
    ''' Matches clear 3/8 square doors with an 8-span handle and exactly two hinges, 8 from top and
    ''' bottom, against fixed part codes. The first hinge's cutout detail chooses SQ or MM codes.
    ''' Every failed test returns False before FabStockDoor is updated.
    ''' </summary>
    Private Function isPacificStockDoor() As Boolean

        StockDoorPart = ""
        Dim handleBtm As Double

        If GlassColor <> "Clear" Then Return False
        If GlassThick <> "3/8" Then Return False
        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False

        ' handleBtm is where the stock handle's lower hole must start: RoundUp16 of half the
        ' height, less half the span. Above 79.5625 the centre stays at 39.78125, half of 79.5625.
        ' A height of 0 or less leaves handleBtm at 0.
        If PanelHeight > 79.5625 Then
            handleBtm = RoundUp16(39.78125) - Me.mHandles.mHandleSpan / 2
        ElseIf PanelHeight > 0 Then
            handleBtm = RoundUp16(PanelHeight / 2) - Me.mHandles.mHandleSpan / 2
        End If



        ' The stored handle must equal handleBtm exactly, and only an 8 span with no T-bar and a
        ' 0.4375 hole qualifies.
        If handleBtm <> Me.mHandles.mHandleFromBtm Then Return False
        If Me.mHandles.mHandleSpan <> 8 Then Return False 'not pcf no change
        If Me.mHandles.mTbarSpan <> 0 Then Return False
        If Me.mHandles.mHoleSize <> 0.4375 Then Return False
        ''''hinges

        For x = 0 To UBound(mHinges)
            If mHinges(x).mOffsetFrom = PanelEdges.TopEdge Then topHinge = mHinges(x).mHingeOffset
            If mHinges(x).mOffsetFrom = PanelEdges.BtmEdge Then btmHinge = mHinges(x).mHingeOffset
        Next

        hngCount = mHinges.Length
        If hngCount <> 2 Then Return False
        If topHinge <> 8 Then Return False
        If btmHinge <> 8 Then Return False

        Dim foundStock As Boolean = False
        ' The two-hinge check above guarantees that mHinges(0) exists. SQ codes cover widths 28
        ' and 34 at heights 71.5625, 75.5625 and 79.5625; MM codes cover width 28 only.
        If mHinges(0).mFabDetail = cutoutDetails.A_HD_SQ_DEEP Or mHinges(0).mFabDetail = cutoutDetails.M_HD_SQ Then

            If PanelWidth = 28 And PanelHeight = 71.5625 Then
                StockDoorPart = "G-38CL28X71916SQ"
                foundStock = True
            End If

            If PanelWidth = 28 And PanelHeight = 75.5625 Then
                StockDoorPart = "G-38CL28X75916SQ"
                foundStock = True
            End If

            If PanelWidth = 28 And PanelHeight = 79.5625 Then
                StockDoorPart = "G-38CL28X79916SQ"
                foundStock = True
            End If

            If PanelWidth = 34 And PanelHeight = 71.5625 Then
                StockDoorPart = "G-38CL34X71916SQ"
                foundStock = True
            End If

            If PanelWidth = 34 And PanelHeight = 75.5625 Then
                StockDoorPart = "G-38CL34X75916SQ"
                foundStock = True
            End If

            If PanelWidth = 34 And PanelHeight = 79.5625 Then
                StockDoorPart = "G-38CL34X79916SQ"
                foundStock = True
            End If

        ElseIf mHinges(0).mFabDetail = cutoutDetails.D_SD_MM Or mHinges(0).mFabDetail = cutoutDetails.K_SD_MM_DEEP Then

            If PanelWidth = 28 And PanelHeight = 71.5625 Then
                StockDoorPart = "G-38CL28X71916MM"
                foundStock = True
            End If

            If PanelWidth = 28 And PanelHeight = 75.5625 Then
                StockDoorPart = "G-38CL28X75916MM"
                foundStock = True
            End If

            If PanelWidth = 28 And PanelHeight = 79.5625 Then
                StockDoorPart = "G-38CL28X79916MM"
                foundStock = True
            End If

        End If

        ' Runs even when nothing matched, with StockDoorPart "". Unlike the other lookups, the
        ' Pacific code is returned untrimmed and GlassThick is left as entered.
        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)
        Return foundStock

    End Function

    ''' <summary>
    ''' Never finds a stock part. Its only effects are clearing StockDoorPart and setting GlassThick
    ''' to 3/16, which DrawPanel does for every FramedCP door.
    ''' </summary>
    Private Function isFramedCPStockDoor() As Boolean
        StockDoorPart = ""

        GlassThick = "3/16"
        Dim foundStock As Boolean = False

        Return foundStock

    End Function

    ''' <summary>
    ''' GlassThick becomes 3/16 before any test, so even a non-stock Framed door leaves with that
    ''' thickness.
    ''' </summary>
    Private Function isFramedStockDoor() As Boolean
        StockDoorPart = ""
        GlassThick = "3/16"

        Dim foundStock As Boolean = False

        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False

        ' Exit Function returns the default False, like Return False. Any stored handle value
        ' disqualifies a Framed stock door.
        If Me.mHandles.mHandleFromBtm <> 0 Then Exit Function

        If Me.mHandles.mHandleSpan <> 0 Then Exit Function


        If Me.mHandles.mTbarSpan <> 0 Then Exit Function


        If Me.mHandles.mHoleSize <> 0 Then Exit Function


        ' Clear glass has one 24.75-wide size and six 25.75-wide heights. Pattern 62 has only
        ' 24.75 by 71, and any other colour never matches.
        If GlassColor = "Clear" Then

            If PanelWidth = 24.75 And PanelHeight = 71 Then
                StockDoorPart = "G-532CL2434X71"
                foundStock = True
            End If

            If PanelWidth = 25.75 And PanelHeight = 62 Then
                StockDoorPart = "G-532CL2534X62"
                foundStock = True
            End If


            If PanelWidth = 25.75 And PanelHeight = 65 Then
                StockDoorPart = "G-532CL2534X65"
                foundStock = True
            End If

            If PanelWidth = 25.75 And PanelHeight = 66 Then
                StockDoorPart = "G-532CL2534X66"
                foundStock = True
            End If

            If PanelWidth = 25.75 And PanelHeight = 67 Then
                StockDoorPart = "G-532CL2534X67"
                foundStock = True
            End If

            If PanelWidth = 25.75 And PanelHeight = 71 Then
                StockDoorPart = "G-532CL2534X71"
                foundStock = True
            End If

            If PanelWidth = 25.75 And PanelHeight = 75 Then
                StockDoorPart = "G-532CL2534X75"
                foundStock = True
            End If

        ElseIf GlassColor = "Pattern 62" Then
            If PanelWidth = 24.75 And PanelHeight = 71 Then
                StockDoorPart = "G-532OB2434X71"
                foundStock = True
            End If
        End If

        ' FabStockDoor must be set before the thickness and trimming choice below, which depends
        ' on it.
        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)

        ' A stock size that is fabbed at the branch, or norrevo, stays 3/16 and loses its first five
        ' characters, so "G-532CL2434X71" becomes "CL2434X71". Any other stock size is ordered as
        ' 5/32.
        If foundStock And (FabStockDoor Or norrevo) Then
            GlassThick = "3/16"
            StockDoorPart = Mid(StockDoorPart, 6)
        ElseIf foundStock Then
            GlassThick = "5/32"
        End If

        Return foundStock

    End Function

    ''' <summary>
    ''' Clear square SemiFL doors with no handle data, 27 wide, in six heights. Anything else
    ''' returns False before the code table.
    ''' </summary>
    Private Function isSemiFLStockDoor() As Boolean
        StockDoorPart = ""

        If GlassColor <> "Clear" Then Return False
        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False
        If Me.mHandles.mHandleFromBtm <> 0 Then Exit Function
        If Me.mHandles.mHandleSpan <> 0 Then Exit Function
        If Me.mHandles.mTbarSpan <> 0 Then Exit Function
        If Me.mHandles.mHoleSize <> 0 Then Exit Function

        Dim foundStock As Boolean = False

        If PanelWidth = 27 And PanelHeight = 63.75 Then
            StockDoorPart = "G-14CL27X6334PE"
            foundStock = True
        End If

        If PanelWidth = 27 And PanelHeight = 66.75 Then
            StockDoorPart = "G-14CL27X6634PE"
            foundStock = True
        End If

        If PanelWidth = 27 And PanelHeight = 67.75 Then
            StockDoorPart = "G-14CL27X6734PE"
            foundStock = True
        End If

        If PanelWidth = 27 And PanelHeight = 68.75 Then
            StockDoorPart = "G-14CL27X6834PE"
            foundStock = True
        End If

        If PanelWidth = 27 And PanelHeight = 72.75 Then
            StockDoorPart = "G-14CL27X7234PE"
            foundStock = True
        End If

        If PanelWidth = 27 And PanelHeight = 76.75 Then
            StockDoorPart = "G-14CL27X7634PE"
            foundStock = True
        End If

        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)

        ' Fabbed or norrevo matches take 1/4 glass and lose the four-character prefix, so
        ' "G-14CL27X6334PE" becomes "CL27X6334PE". Other matches keep the full code and the
        ' thickness as entered.
        If foundStock And (FabStockDoor Or norrevo) Then
            GlassThick = "1/4"
            StockDoorPart = Mid(StockDoorPart, 5)
        End If

        Return foundStock

    End Function

    ''' <summary>
    ''' Needs clear 1/4 glass and a square shape. The handle needs span 6, no T-bar and a 0.4375
    ''' hole, with its lower hole at handleBtm: RoundUp16 of half the height (centre held at
    ''' 39.78125 above 79.5625) less 3.
    ''' </summary>
    Private Function isSemiFLCPStockDoor() As Boolean
        StockDoorPart = ""
        Dim handleBtm As Double

        If GlassColor <> "Clear" Then Return False
        If GlassThick <> "1/4" Then Return False
        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False

        If PanelHeight > 79.5625 Then
            handleBtm = RoundUp16(39.78125) - Me.mHandles.mHandleSpan / 2
        ElseIf PanelHeight > 0 Then
            handleBtm = RoundUp16(PanelHeight / 2) - Me.mHandles.mHandleSpan / 2
        End If



        If handleBtm <> Me.mHandles.mHandleFromBtm Then Return False
        If Me.mHandles.mHandleSpan <> 6 Then Exit Function

        If Me.mHandles.mTbarSpan <> 0 Then Exit Function


        If Me.mHandles.mHoleSize <> 0.4375 Then Exit Function

        'sides
        Dim foundStock As Boolean = False

        ' Width 27 comes in four heights and width 31 in three.
        If PanelWidth = 27 And PanelHeight = 67.75 Then
            StockDoorPart = "G-14CL27X6734CP"
            foundStock = True
        End If

        If PanelWidth = 27 And PanelHeight = 68.75 Then
            StockDoorPart = "G-14CL27X6834CP"
            foundStock = True
        End If

        If PanelWidth = 27 And PanelHeight = 72.75 Then
            StockDoorPart = "G-14CL27X7234CP"
            foundStock = True
        End If

        If PanelWidth = 27 And PanelHeight = 76.75 Then
            StockDoorPart = "G-14CL27X7634CP"
            foundStock = True
        End If

        If PanelWidth = 31 And PanelHeight = 67.75 Then
            StockDoorPart = "G-14CL31X6734CP"
            foundStock = True
        End If

        If PanelWidth = 31 And PanelHeight = 68.75 Then
            StockDoorPart = "G-14CL31X6834CP"
            foundStock = True
        End If

        If PanelWidth = 31 And PanelHeight = 72.75 Then
            StockDoorPart = "G-14CL31X7234CP"
            foundStock = True
        End If


        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)

        ' Same trim as isSemiFLStockDoor: "G-14CL31X7234CP" becomes "CL31X7234CP".
        If foundStock And (FabStockDoor Or norrevo) Then
            GlassThick = "1/4"
            StockDoorPart = Mid(StockDoorPart, 5)
        End If

        Return foundStock

    End Function


    '###############################BYPASS STOCK DOORS  ############################################3
    Private Function isFramedBP() As Boolean

        ' Bypass form of the Framed lookup, with no handle tests. Clear sizes run 27 or 28 wide
        ' from 50 to 75 high, and Pattern 62 has only 28 by 71. A fabbed or norrevo match drops
        ' "G-532" and stays 3/16; any other match becomes 5/32.
        StockDoorPart = ""
        GlassThick = "3/16"
        Dim foundStock As Boolean = False

        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False


        If GlassColor = "Clear" Then

            If PanelWidth = 28 And PanelHeight = 50 Then
                StockDoorPart = "G-532CL28X50"
                foundStock = True
            End If

            If PanelWidth = 28 And PanelHeight = 59 Then
                StockDoorPart = "G-532CL28X59"
                foundStock = True
            End If

            If PanelWidth = 27 And PanelHeight = 66 Then
                StockDoorPart = "G-532CL27X66"
                foundStock = True
            End If

            If PanelWidth = 28 And PanelHeight = 66 Then
                StockDoorPart = "G-532CL28X66"
                foundStock = True
            End If

            If PanelWidth = 27 And PanelHeight = 71 Then
                StockDoorPart = "G-532CL27X71"
                foundStock = True
            End If

            If PanelWidth = 28 And PanelHeight = 71 Then
                StockDoorPart = "G-532CL28X71"
                foundStock = True
            End If

            If PanelWidth = 28 And PanelHeight = 75 Then
                StockDoorPart = "G-532CL28X75"
                foundStock = True
            End If

        ElseIf GlassColor = "Pattern 62" Then

            If PanelWidth = 28 And PanelHeight = 71 Then
                StockDoorPart = "G-532OB28X71"
                foundStock = True
            End If

        End If


        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)

        If foundStock And (FabStockDoor Or norrevo) Then
            GlassThick = "3/16"
            StockDoorPart = Mid(StockDoorPart, 6)
        ElseIf foundStock Then
            GlassThick = "5/32"
        End If

        Return foundStock

    End Function

    ''' <summary>
    ''' A clear, square door is set to 1/4 glass whether or not it matches. It must carry a 24 T-bar
    ''' with no span, 3 from the edge, a 0.4375 hole and a start at exactly half the height: a
    ''' 68.375 door needs mHandleFromBtm 34.1875. Widths are 30 only. Non-clear doors return before
    ''' the thickness changes.
    ''' </summary>
    Private Function is14SemiFl_Bypass() As Boolean

        StockDoorPart = ""
        If GlassColor <> "Clear" Then Return False
        GlassThick = "1/4"
        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False

        If Me.mHandles.mTbarSpan <> 24 Then Exit Function
        If Me.mHandles.mHandleSpan <> 0 Then Exit Function
        If Me.mHandles.mHandleFromEdge <> 3 Then Exit Function
        If Me.mHandles.mHandleFromBtm <> PanelHeight / 2 Then Exit Function
        If Me.mHandles.mHoleSize <> 0.4375 Then Exit Function

        Dim foundStock As Boolean = False
        If PanelWidth = 30 And PanelHeight = 61.375 Then
            StockDoorPart = "G-14CL30X6138"
            foundStock = True
        End If

        If PanelWidth = 30 And PanelHeight = 68.375 Then
            StockDoorPart = "G-14CL30X6838"
            foundStock = True
        End If

        If PanelWidth = 30 And PanelHeight = 73.375 Then
            StockDoorPart = "G-14CL30X7338"
            foundStock = True
        End If

        If PanelWidth = 30 And PanelHeight = 77.375 Then
            StockDoorPart = "G-14CL30X7738"
            foundStock = True
        End If

        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)

        If foundStock And (FabStockDoor Or norrevo) Then

            ' Only the "G-14" prefix is dropped, because the thickness was already set above.
            StockDoorPart = Mid(StockDoorPart, 5)

        End If

        Return foundStock

    End Function

    ''' <summary>
    ''' Same tests as is14SemiFl_Bypass with 3/8 glass and a fifth height, 81.375. The trimmed code
    ''' drops "G-38".
    ''' </summary>
    Private Function is38SemiFl_Bypass() As Boolean
        StockDoorPart = ""

        If GlassColor <> "Clear" Then Return False
        GlassThick = "3/8"
        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False
        If Me.mHandles.mTbarSpan <> 24 Then Exit Function
        If Me.mHandles.mHandleSpan <> 0 Then Exit Function
        If Me.mHandles.mHandleFromEdge <> 3 Then Exit Function
        If Me.mHandles.mHandleFromBtm <> PanelHeight / 2 Then Exit Function
        If Me.mHandles.mHoleSize <> 0.4375 Then Exit Function

        Dim foundStock As Boolean = False

        If PanelWidth = 30 And PanelHeight = 61.375 Then
            StockDoorPart = "G-38CL30X6138"
            foundStock = True
        End If

        If PanelWidth = 30 And PanelHeight = 68.375 Then
            StockDoorPart = "G-38CL30X6838"
            foundStock = True
        End If

        If PanelWidth = 30 And PanelHeight = 73.375 Then
            StockDoorPart = "G-38CL30X7338"
            foundStock = True
        End If

        If PanelWidth = 30 And PanelHeight = 77.375 Then
            StockDoorPart = "G-38CL30X7738"
            foundStock = True
        End If


        If PanelWidth = 30 And PanelHeight = 81.375 Then
            StockDoorPart = "G-38CL30X8138"
            foundStock = True
        End If

        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)

        If foundStock And (FabStockDoor Or norrevo) Then
            StockDoorPart = Mid(StockDoorPart, 5)
        End If

        Return foundStock
    End Function
#End Region

#Region "properties"
    ''' <summary>
    ''' Text of the panel argument from the last DrawPanel call.
    ''' </summary>
    ReadOnly Property doorPanel As String
        Get
            Return drPanel
        End Get
    End Property

    ''' <summary>
    ''' FramedBP, both SemiFL bypass types, Duet and Duo are bypass panels, and Euro has its own
    ''' name. Every other type, Caribbean included, reads as a hinge door.
    ''' </summary>
    ReadOnly Property panelName As String
        Get
            If DoorType = doorTypes.FramedBP Then Return _
                "Bypass Panel"

            If DoorType = doorTypes.SemiFL14BP Then Return _
                "Bypass Panel"

            If DoorType = doorTypes.SemiFL38BP Then Return _
                "Bypass Panel"

            If DoorType = doorTypes.Duet Then Return _
                "Bypass Panel"

            If DoorType = doorTypes.Duo Then Return _
                "Bypass Panel"

            If DoorType = doorTypes.Euro Then Return _
               "Euro Glide Door"

            Return "Hinge Door"

        End Get
    End Property

    ''' <summary>
    ''' Uses GlassThick as it stands, so it reflects any thickness a stock lookup rewrote.
    ''' </summary>
    ReadOnly Property GlassTrackerCode() As String
        Get
            Return GTColorCode(GlassThick, GlassColor)
        End Get
    End Property

    ReadOnly Property glassWeight() As Single
        Get

            ' glassSqFoot already includes its 3 square foot floor, so small panels weigh at least
            ' three times the per-foot weight, rounded to hundredths.
            Dim glsW As Single = (glassSqFoot() * SqFtWeight(GlassThick))

            Return Math.Round(glsW, 2)
        End Get
    End Property

    ReadOnly Property glassSqFoot() As Single
        Get

            ' Area is the rounded longer width times the rounded longer height over 144 square
            ' inches; rounded values of 30 and 72 give 15.
            glassSqFt = ((RoundUpEven(maxWidth()) * RoundUpEven(maxHeight())) / 144)
            ' Any computed area under 3 is reported as 3.
            If glassSqFt < 3 Then glassSqFt = 3

            Return Math.Round(glassSqFt, 2)
        End Get
    End Property

    ReadOnly Property hingeCount() As Integer
        Get
            ' Counts every recorded hinge, including those whose edge combination setHingeDXF
            ' gives no DXF fab.
            Return mHinges.Length

        End Get
    End Property


    ''' <summary>
    ''' Recounts holes from the current handle and Euro data. The handle hole needs both from-bottom
    ''' and from-edge positive, and the slot end and T-bar add one each. Euro holes add 4 with a
    ''' bottom distance, otherwise 1 per positive edge. A handle with span and T-bar plus a
    ''' bottom-distance Euro gives 7.
    ''' </summary>
    Private Sub calcHolCount_Fab_Count()

        hol_Count = 0

        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then hol_Count = 1
        If mHandles.mHandleSpan > 0 Then hol_Count += 1
        If mHandles.mTbarSpan > 0 Then hol_Count += 1
        If mEuroHoles.mBtmDist > 0 Then hol_Count += 4
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mLeftEdge > 0 Then hol_Count += 1
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mRightEdge > 0 Then hol_Count += 1

    End Sub

    ReadOnly Property holeCount() As Integer
        Get
            calcHolCount_Fab_Count()
            Return hol_Count

        End Get
    End Property

    ReadOnly Property k_Count() As Integer
        Get
            ' Counts sides with a positive taper height. HandCut counts sides with a non-empty
            ' taper type, so the two differ when only one of those is set.
            If TaperHL > 0 And TaperHR > 0 Then		'meaning there is a taper
                Return 2
            ElseIf TaperHL > 0 Or TaperHR > 0 Then
                Return 1
            End If


            Return 0

        End Get
    End Property

    'polishINCH	'inches to polish

    Public ReadOnly Property polishInch() As Integer
        Get

            ' Swiped edgework needs no polishing.
            If EdgeWork = mShowerUnit.edgeWork.Swiped Then Return 0

            Dim ppInches As Integer

            ' Perimeter from the top width and left height, each rounded by RoundUpEven and
            ' doubled. The hand-polished inches are subtracted, and a quarter circle of pi times
            ' Radius over 2 is added, held in an Integer so its fraction is rounded. A 30 by 72
            ' panel with no outages gives 204 before the final RoundUpEven.
            ppInches = (RoundUpEven(topWidth()) * 2) + (RoundUpEven(PanelHeight) * 2)
            ppInches = ppInches - HandPolish

            ppInches = ppInches + (Math.PI * Radius * 0.5)

            Return RoundUpEven(ppInches)

        End Get
    End Property

    ''' <summary>
    ''' 1 for any plumb or level outage, but 0 for every tapered door, since HandCut counts those
    ''' instead.
    ''' </summary>
    Public ReadOnly Property outOfSquare() As Integer
        Get
            Dim P As Integer

            'not needed if HandCut > 0
            If HandCut > 0 Then Return 0

            If PlumbL <> 0 Or PlumbR <> 0 Or LevelBtm <> 0 Or LevelTop <> 0 Then
                P = 1
            End If

            Return P


        End Get
    End Property

    ''' <summary>
    ''' Each tapered side adds its PanelHeight rounded by RoundUpEven, and a radius adds a quarter
    ''' circle: Radius 12 adds 18.85, kept as 19 in the Integer. polishInch subtracts this total
    ''' from the perimeter.
    ''' </summary>
    Public ReadOnly Property HandPolish() As Integer
        Get
            Dim moduloIn As Integer


            If EdgeWork = mShowerUnit.edgeWork.Swiped Then Return 0

            If TaperTL <> "" Then moduloIn += RoundUpEven(PanelHeight)
            If TaperTR <> "" Then moduloIn += RoundUpEven(PanelHeight)

            'panels with radius 
            If Radius > 0 Then moduloIn = moduloIn + (Math.PI * Radius * 0.5)

            Return RoundUpEven(moduloIn)

        End Get
    End Property

    ''' <summary>
    ''' The property name serves as its own result variable, starting at 0 on each read. It ends as
    ''' the number of sides with a taper type, from 0 to 2.
    ''' </summary>
    Public ReadOnly Property HandCut() As Integer
        Get


            If TaperTL <> "" Then HandCut += 1
            If TaperTR <> "" Then HandCut += 1

            Return HandCut

        End Get
    End Property

    Public ReadOnly Property nonStd_Cutouts() As Integer
        Get
            Dim c As Integer = 0

            ' Each cutout's detail text is checked with isStandardCutoutDetail and counted when it
            ' is not standard. An empty Cutouts array gives 0.
            For x = 0 To UBound(Cutouts)
                Dim d As String = Cutouts(x).Detail
                Dim Std As Boolean = isStandardCutoutDetail(d, getCutoutDetails(d))
                If Std = False Then c += 1
            Next
            Return c
        End Get
    End Property

    Public ReadOnly Property oversize() As Integer
        Get

            ' The threshold is applied to the rounded, floored area from glassSqFoot.
            If glassSqFoot() >= 45 Then
                Return 1
            End If
            Return 0

        End Get
    End Property

    Public ReadOnly Property oversizeNORREVO As Boolean
        Get

            ' Takes the larger of bottom and top width and of left and right height. It is true
            ' when one side exceeds 78 and the other 84 in either orientation, so 80 by 85 and 85
            ' by 80 are oversize but 80 by 80 is not.
            Dim w As Single = IIf(PanelWidth > topWidth(), PanelWidth, topWidth())
            Dim H As Single = IIf(PanelHeight > rightHeight(), PanelHeight, rightHeight())

            If w > 78 And H > 84 Then
                Return True
            ElseIf w > 84 And H > 78 Then
                Return True
            End If

            Return False

        End Get
    End Property
    Public ReadOnly Property oversizeTruck As Boolean
        Get
            Dim w As Single = IIf(PanelWidth > topWidth(), PanelWidth, topWidth())
            Dim H As Single = IIf(PanelHeight > rightHeight(), PanelHeight, rightHeight())

            ' Both sides must exceed 75, so 76 by 74 is not oversize.
            If w > 75 And H > 75 Then Return True
            Return False

        End Get
    End Property

    Public ReadOnly Property Radiused() As Integer
        Get

            If Radius > 0 Then
                Return 1
            End If
            Return 0

        End Get
    End Property

    Public ReadOnly Property maxWidth() As Single
        Get

            ' Larger of bottom and top width. Equal values return PanelWidth.
            If PanelWidth >= topWidth() Then
                Return PanelWidth
            ElseIf topWidth() > PanelWidth Then
                Return topWidth()
            End If

            Return 0

        End Get
    End Property

    Public ReadOnly Property maxHeight() As Single
        Get

            If PanelHeight >= rightHeight() Then
                Return PanelHeight
            ElseIf rightHeight() > PanelHeight Then
                Return rightHeight()
            End If
            Return 0

        End Get
    End Property

    Public ReadOnly Property shape() As String
        Get
            ' "0" marks a rectangle: no plumb, level or taper height, and a top width equal to
            ' PanelWidth. Anything else returns "", including a K-Cut whose PlumbL2 changes
            ' topWidth.
            If PlumbL <> 0 Or PlumbR <> 0 Then Return "" ' "Not Rectangular"
            If LevelBtm <> 0 Or LevelTop <> 0 Then Return "" ' "Not Rectangular"
            If TaperHR > 0 Or TaperHL > 0 Then Return "" ' "Not Rectangular"

            If PanelWidth = topWidth() And rightHeight() = PanelHeight Then Return "0" 'RECTANGULAR"

            Return "" '"Not Rectangular"

        End Get
    End Property

    Public ReadOnly Property gtEdgework() As String
        Get
            ' PALL when there is any machine or hand polishing, SEAM otherwise, which includes
            ' every Swiped door.
            If (polishInch + HandPolish) > 0 Then Return "PALL" Else Return "SEAM"

        End Get
    End Property

    Public ReadOnly Property gtProcess() As String
        Get
            ' Each nonzero count is written with its letter and a trailing space, so 3 holes, 2
            ' hinges and 1 taper give "3H 2N 1K ". A door with none of these gives "".
            Dim gt As String = ""
            If holeCount > 0 Then gt = gt & String.Format("{0}H ", holeCount)
            If hingeCount > 0 Then gt = gt & String.Format("{0}N ", hingeCount)
            If k_Count > 0 Then gt = gt & String.Format("{0}K ", k_Count)

            Return gt

        End Get
    End Property

#End Region


#Region "dxfs"
    'dimessions
    Private axisT As String = ""
    ''' <summary>
    ''' axisT, axisR, axisB and axisL name which drawn edge becomes the DXF X and Y axis. The left
    ''' rotation sets axisL to X and axisT to Y; the right rotation sets axisR and axisB. clearAxis
    ''' blanks all four.
    ''' </summary>
    Private axisR As String = ""
    Private axisB As String = ""
    Private axisL As String = ""
    ''' <summary>
    ''' Records which rotation DxfPanelPoints applied last. BuildDXF reads it to order the radius
    ''' arc points.
    ''' </summary>
    Private rotateLeft As Boolean


    ''' <summary>
    ''' dxfp(1) to dxfp(4) are bottom-left, top-left, top-right and bottom-right in panel units.
    ''' dxfR holds the arc's edge point, centre and other edge point, and dxfH and dxfO the hinge
    ''' and other hole fabs. Every rotation and shift is applied to all four arrays so they stay
    ''' aligned.
    ''' </summary>
    Private dxfp(4) As PointF '' to rotate
    Private dxfH() As DXFFab = {}
    Private dxfO() As DXFFab = {}

    Private dxfR(3) As PointF '' to rotate

    Private Sub clearAxis()
        axisT = ""
        axisR = ""
        axisB = ""
        axisL = ""
    End Sub

#Region "convert to dxf"
    Private Sub DxfPanelPoints()

        ' Starts clean on every call: axis letters are cleared and both fab arrays are emptied to
        ' zero length. This keeps calls from DrawPanel and BuildDXF from stacking fabs.
        clearAxis()
        ReDim dxfH(-1)
        ReDim dxfO(-1)

        ' With no outages, a 30 by 72 panel gives (0,0), (0,72), (30,72) and (30,0). PlumbL 1
        ' moves the top-left to (-1,72), while topWidth 31 keeps the top-right at (30,72).
        ' LevelBtm puts point 4 at -LevelBtm in Y.
        dxfp(1) = New PointF(0, 0)
        dxfp(2) = New PointF(dxfp(1).X - PlumbL, dxfp(1).Y + PanelHeight)
        dxfp(3) = New PointF(dxfp(2).X + topWidth, dxfp(2).Y - LevelTop)
        dxfp(4) = New PointF(dxfp(3).X - PlumbR, dxfp(3).Y - rightHeight())

        'radius
        If HingeLocation = PanelEdges.LeftEdge Then
            ' The rounded corner is top-right for a left hinge and top-left otherwise, matching
            ' the drawing. dxfR(2) is the arc centre, Radius in from both edges.
            dxfR(1) = New PointF(dxfp(3).X, dxfp(3).Y - Radius)
            dxfR(2) = New PointF(dxfp(3).X - Radius, dxfp(3).Y - Radius)
            dxfR(3) = New PointF(dxfp(3).X - Radius, dxfp(3).Y)
        Else
            dxfR(1) = New PointF(dxfp(2).X, dxfp(2).Y - Radius)
            dxfR(2) = New PointF(dxfp(2).X + Radius, dxfp(2).Y - Radius)
            dxfR(3) = New PointF(dxfp(2).X + Radius, dxfp(2).Y)
        End If

        'have to put all hardware fabs in one dxfs
        setHingeDXF()
        ' Hinge and hole positions are computed in the unrotated frame here, so the rotation below
        ' carries them along with the outline.
        setHolesDXF()

        ' The hinge edge normally goes on the X axis. If the hinge edge has a plumb outage and the
        ' opposite edge does not, the opposite edge is used instead. These four types, and every
        ' other case, use the left edge.
        If DoorType = doorTypes.SemiFL38BP Or DoorType = doorTypes.Euro Or DoorType = doorTypes.Duo Or DoorType = doorTypes.Duet Then
            rotateShiftLeftEdgeToXAxis()

        ElseIf HingeLocation = PanelEdges.LeftEdge And PlumbL = 0 Then
            rotateShiftLeftEdgeToXAxis()

        ElseIf HingeLocation = PanelEdges.LeftEdge And PlumbL <> 0 And PlumbR = 0 Then
            rotateShiftRightEdgeToXAxis()

        ElseIf HingeLocation = PanelEdges.RightEdge And PlumbR = 0 Then
            rotateShiftRightEdgeToXAxis()

        ElseIf HingeLocation = PanelEdges.RightEdge And PlumbR <> 0 And PlumbL = 0 Then
            rotateShiftLeftEdgeToXAxis()

        Else
            rotateShiftLeftEdgeToXAxis()
        End If

        ' Tapered panels, panels with no radius and no fabs, and Shower Guard glass show no axis
        ' letters. The first two are the cases where BuildDXF writes a text note instead of a DXF.
        If TaperTL <> "" Or TaperTR <> "" Then clearAxis()
        If Radius = 0 And dxfH.Length = 0 And dxfO.Length = 0 Then clearAxis()
        If InStr(GlassColor, "Shower Guard") > 0 Then clearAxis()


    End Sub
    ''' <summary>
    ''' Turns the outline a quarter turn so the left edge lies along the X axis, then shifts it into
    ''' the positive quadrant. If the left edge is out of plumb, a further rotation by its angle
    ''' levels it.
    ''' </summary>
    Public Sub rotateShiftLeftEdgeToXAxis()

        rotateLeft = True
        axisL = "X"
        axisT = "Y"
        Dim Angle = Math.PI / 2

        'rotate
        dxfp = Array.ConvertAll(dxfp, Function(ByVal p As PointF) DXFFunctions.Rotate(p, Angle))
        dxfR = Array.ConvertAll(dxfR, Function(ByVal p As PointF) DXFFunctions.Rotate(p, Angle))

        DXFFunctions.rotateDxfFab(dxfO, Angle)
        DXFFunctions.rotateDxfFab(dxfH, Angle)
        ' Angle is reused as the shift distance for each later step and reset to 0 afterwards, so
        ' a shift whose condition fails moves nothing.
        Angle = 0

        '#2 point into quadrant 1
        If dxfp(2).X < 0 Then Angle = -dxfp(2).X
        ' Each of these shifts happens only when dxfp(2) has a negative coordinate, bringing that
        ' coordinate to 0.
        dxfp = Array.ConvertAll(dxfp, Function(ByVal p As PointF) DXFFunctions.ShiftX(p, Angle))
        dxfR = Array.ConvertAll(dxfR, Function(ByVal p As PointF) DXFFunctions.ShiftX(p, Angle))

        DXFFunctions.shiftXDxfFab(dxfO, Angle)
        DXFFunctions.shiftXDxfFab(dxfH, Angle)
        Angle = 0
        If dxfp(2).Y < 0 Then Angle = -dxfp(2).Y
        dxfp = Array.ConvertAll(dxfp, Function(ByVal p As PointF) DXFFunctions.ShiftY(p, Angle))
        dxfR = Array.ConvertAll(dxfR, Function(ByVal p As PointF) DXFFunctions.ShiftY(p, Angle))
        DXFFunctions.shiftYDxfFab(dxfO, Angle)
        DXFFunctions.shiftYDxfFab(dxfH, Angle)
        Angle = 0


        ' With a left plumb the turned left edge is tilted. Rotating by the angle from point 2 to
        ' point 1 lays it flat, and point 2 is then brought back to Y 0.
        If PlumbL <> 0 Then
            'rotate right angle on the left
            Angle = DXFFunctions.Angle(dxfp(2), dxfp(1))
            dxfp = Array.ConvertAll(dxfp, Function(ByVal p As PointF) DXFFunctions.Rotate(p, Angle))
            dxfR = Array.ConvertAll(dxfR, Function(ByVal p As PointF) DXFFunctions.Rotate(p, Angle))
            DXFFunctions.rotateDxfFab(dxfO, Angle)
            DXFFunctions.rotateDxfFab(dxfH, Angle)
            Angle = 0
            'fix pt2 = angle #2
            If dxfp(2).Y <> 0 Then Angle = -dxfp(2).Y
            dxfp = Array.ConvertAll(dxfp, Function(ByVal p As PointF) DXFFunctions.ShiftY(p, Angle))
            dxfR = Array.ConvertAll(dxfR, Function(ByVal p As PointF) DXFFunctions.ShiftY(p, Angle))
            DXFFunctions.shiftYDxfFab(dxfO, Angle)
            DXFFunctions.shiftYDxfFab(dxfH, Angle)
            Angle = 0
        End If

        'pull point 3 back over the yAxis to 0
        If dxfp(3).X < dxfp(2).X Then Angle = -dxfp(3).X
        ' When point 3 lies left of point 2, everything shifts so point 3 lands on X 0.
        dxfp = Array.ConvertAll(dxfp, Function(ByVal p As PointF) DXFFunctions.ShiftX(p, Angle))
        dxfR = Array.ConvertAll(dxfR, Function(ByVal p As PointF) DXFFunctions.ShiftX(p, Angle))
        DXFFunctions.shiftXDxfFab(dxfO, Angle)
        DXFFunctions.shiftXDxfFab(dxfH, Angle)
        Angle = 0


    End Sub

    ''' <summary>
    ''' Mirror of the left version, using the opposite quarter turn and point 4 as the anchor. A
    ''' plumbed right edge is levelled by the angle from point 4 to point 3, and point 4 is shifted
    ''' to X 0 when it lies left of point 1.
    ''' </summary>
    Public Sub rotateShiftRightEdgeToXAxis()

        rotateLeft = False
        axisR = "X"
        axisB = "Y"
        Dim Angle = -Math.PI / 2

        'rotate
        dxfp = Array.ConvertAll(dxfp, Function(ByVal p As PointF) DXFFunctions.Rotate(p, Angle))
        dxfR = Array.ConvertAll(dxfR, Function(ByVal p As PointF) DXFFunctions.Rotate(p, Angle))
        DXFFunctions.rotateDxfFab(dxfO, Angle)
        DXFFunctions.rotateDxfFab(dxfH, Angle)


        Angle = 0
        'pt #1 (top left) = y=0
        If dxfp(1).Y > dxfp(4).Y Then Angle = -dxfp(4).Y
        ' Applies -dxfp(4).Y only when point 1 lies above point 4, bringing point 4 to Y 0.
        dxfp = Array.ConvertAll(dxfp, Function(ByVal p As PointF) DXFFunctions.ShiftY(p, Angle))
        dxfR = Array.ConvertAll(dxfR, Function(ByVal p As PointF) DXFFunctions.ShiftY(p, Angle))
        DXFFunctions.shiftYDxfFab(dxfO, Angle)
        DXFFunctions.shiftYDxfFab(dxfH, Angle)
        Angle = 0


        If PlumbR <> 0 Then
            Angle = DXFFunctions.Angle(dxfp(4), dxfp(3))
            dxfp = Array.ConvertAll(dxfp, Function(ByVal p As PointF) DXFFunctions.Rotate(p, Angle))
            dxfR = Array.ConvertAll(dxfR, Function(ByVal p As PointF) DXFFunctions.Rotate(p, Angle))
            DXFFunctions.rotateDxfFab(dxfO, Angle)
            DXFFunctions.rotateDxfFab(dxfH, Angle)

            Angle = 0
            'pt 4 back to y=0
            If dxfp(4).Y <> 0 Then Angle = -dxfp(4).Y
            dxfp = Array.ConvertAll(dxfp, Function(ByVal p As PointF) DXFFunctions.ShiftY(p, Angle))
            dxfR = Array.ConvertAll(dxfR, Function(ByVal p As PointF) DXFFunctions.ShiftY(p, Angle))
            DXFFunctions.shiftYDxfFab(dxfO, Angle)
            DXFFunctions.shiftYDxfFab(dxfH, Angle)
            Angle = 0
        End If
        'pull point 1 back over y axis to zero

        If dxfp(4).X < dxfp(1).X Then Angle = -dxfp(4).X
        dxfp = Array.ConvertAll(dxfp, Function(ByVal p As PointF) DXFFunctions.ShiftX(p, Angle))
        dxfR = Array.ConvertAll(dxfR, Function(ByVal p As PointF) DXFFunctions.ShiftX(p, Angle))
        DXFFunctions.shiftXDxfFab(dxfO, Angle)
        DXFFunctions.shiftXDxfFab(dxfH, Angle)
        Angle = 0
    End Sub

    ''' <summary>
    ''' Places each hinge mHingeOffset along its edge from the corner it is measured from: left edge
    ''' from point 1 or 2, right edge from point 4 or 3. Other edge combinations get no DXF fab. The
    ''' detail is stored as the cutout detail's value in text, which BuildDXF turns back with CInt.
    ''' </summary>
    Private Sub setHingeDXF()
        For x = 0 To UBound(mHinges)
            If mHinges(x).mHingeLocation = PanelEdges.LeftEdge And mHinges(x).mOffsetFrom = PanelEdges.BtmEdge Then
                'along edge from left btm
                Dim p As PointF
                Dim d = mHinges(x).mHingeOffset
                Dim l = dxfp(1)
                Dim r = dxfp(2)
                p = DXFFunctions.AlongE(l, r, d)
                Dim direct As DXFFab.side = DXFFab.side.left
                addDXFHinge(p, direct, mHinges(x).mFabDetail)
            ElseIf mHinges(x).mHingeLocation = PanelEdges.LeftEdge And mHinges(x).mOffsetFrom = PanelEdges.TopEdge Then
                'long edge from left top
                Dim p As PointF
                Dim d = mHinges(x).mHingeOffset
                Dim l = dxfp(2)
                Dim r = dxfp(1)
                p = DXFFunctions.AlongE(l, r, d)
                Dim direct As DXFFab.side = DXFFab.side.left
                addDXFHinge(p, direct, mHinges(x).mFabDetail)
            ElseIf mHinges(x).mHingeLocation = PanelEdges.RightEdge And mHinges(x).mOffsetFrom = PanelEdges.BtmEdge Then
                Dim p As PointF
                Dim d = mHinges(x).mHingeOffset
                Dim l = dxfp(4)
                Dim r = dxfp(3)
                p = DXFFunctions.AlongE(l, r, d)
                Dim direct As DXFFab.side = DXFFab.side.right
                addDXFHinge(p, direct, mHinges(x).mFabDetail)
            ElseIf mHinges(x).mHingeLocation = PanelEdges.RightEdge And mHinges(x).mOffsetFrom = PanelEdges.TopEdge Then
                Dim p As PointF
                Dim d = mHinges(x).mHingeOffset
                Dim l = dxfp(3)
                Dim r = dxfp(4)
                p = DXFFunctions.AlongE(l, r, d)
                Dim direct As DXFFab.side = DXFFab.side.right
                addDXFHinge(p, direct, mHinges(x).mFabDetail)
            End If
        Next
    End Sub
    Private Sub setHolesDXF()

        ' Joined with ", " into the fab text. Slot 0 is the distance in from the edge, slot 1 the
        ' hole size, and slots 2 to 4 are zero, so edge 3 and hole 0.4375 give "3, 0.4375, 0, 0,
        ' 0".
        Dim Detail(4) As String
        Detail(1) = mHandles.mHoleSize
        Detail(2) = 0
        Detail(3) = 0
        Detail(4) = 0

        ' Handle holes are written only for a left or right handle with a positive from-bottom
        ' distance.
        If mHandles.mHandleLocation = PanelEdges.LeftEdge And mHandles.mHandleFromBtm > 0 Then

            'left handside
            Dim d = mHandles.mHandleFromBtm
            Dim l = dxfp(1)
            Dim r = dxfp(2)
            Dim p As PointF = DXFFunctions.AlongE(l, r, d)
            'add start point hole
            Detail(0) = mHandles.mHandleFromEdge

            Dim direct As DXFFab.side = DXFFab.side.left
            addDXFOther(p, direct, Join(Detail, ", "))

            ' The slot's second hole sits span further up the same edge, at the same distance in.
            If mHandles.mHandleSpan > 0 Then
                'add end point for slot
                Dim d2 = mHandles.mHandleFromBtm + mHandles.mHandleSpan
                l = dxfp(1) : r = dxfp(2)
                p = DXFFunctions.AlongE(l, r, d2)  'along e returns the point on the line for offset

                Detail(0) = mHandles.mHandleFromEdge

                direct = DXFFab.side.left

                addDXFOther(p, direct, Join(Detail, ", "))
            End If

            'add end of slot hole to tbar

            If mHandles.mTbarSpan > 0 Then
                ' The T-bar hole sits level with the slot end but further in by mTbarSpan.
                ' From-bottom 30, span 8, edge 3 and T-bar 24 give holes at 30/3, 38/3 and 38/27.
                ' Without a span, the T-bar hole is level with the first hole.
                Dim d2 = mHandles.mHandleFromBtm + mHandles.mHandleSpan
                l = dxfp(1)
                r = dxfp(2)
                p = DXFFunctions.AlongE(l, r, d2)
                Detail(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
                direct = DXFFab.side.left

                addDXFOther(p, direct, Join(Detail, ", "))
            End If

        ElseIf mHandles.mHandleLocation = PanelEdges.RightEdge And mHandles.mHandleFromBtm > 0 Then
            ' Same three holes for a right handle, measured up the right edge from point 4.
            Dim d = mHandles.mHandleFromBtm
            Dim l = dxfp(4)
            Dim r = dxfp(3)
            Dim p As PointF = DXFFunctions.AlongE(l, r, d)
            'add start point for hole

            Detail(0) = mHandles.mHandleFromEdge

            Dim direct As DXFFab.side = DXFFab.side.right
            addDXFOther(p, direct, Join(Detail, ", "))


            If mHandles.mHandleSpan > 0 Then
                'add end point for slot
                Dim d2 = mHandles.mHandleFromBtm + mHandles.mHandleSpan
                l = dxfp(4)
                r = dxfp(3)
                p = DXFFunctions.AlongE(l, r, d2)

                Detail(0) = mHandles.mHandleFromEdge

                direct = DXFFab.side.right
                addDXFOther(p, direct, Join(Detail, ", "))
            End If
            'add end of slot hole to tbar
            If mHandles.mTbarSpan > 0 Then
                Dim d2 = mHandles.mHandleFromBtm + mHandles.mHandleSpan
                l = dxfp(4)
                r = dxfp(3)
                p = DXFFunctions.AlongE(l, r, d2)

                Detail(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan

                direct = DXFFab.side.right

                addDXFOther(p, direct, Join(Detail, ", "))

            End If
        End If

        ' The bottom Euro hole gets one fab measured along the top edge from each top corner, at
        ' mLeftEdge and mRightEdge, even when a distance is 0. Its distance in is topDist plus
        ' btmDist.
        If mEuroHoles.mBtmHole > 0 Then

            Detail(1) = mEuroHoles.mBtmHole

            Dim p As PointF = DXFFunctions.AlongE(dxfp(2), dxfp(3), mEuroHoles.mLeftEdge)
            Detail(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist

            Dim direct As DXFFab.side = DXFFab.side.top
            addDXFOther(p, direct, Join(Detail, ", "))
            p = DXFFunctions.AlongE(dxfp(3), dxfp(2), mEuroHoles.mRightEdge)

            Detail(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist

            direct = DXFFab.side.top
            addDXFOther(p, direct, Join(Detail, ", "))


        End If

        ' Top Euro holes are added only at edges with a positive distance, at mTopDist.
        If mEuroHoles.mTopHole > 0 Then

            Detail(1) = mEuroHoles.mTopHole

            If mEuroHoles.mLeftEdge > 0 Then
                Dim p As PointF = DXFFunctions.AlongE(dxfp(2), dxfp(3), mEuroHoles.mLeftEdge)
                Detail(0) = mEuroHoles.mTopDist

                Dim direct As DXFFab.side = DXFFab.side.top
                addDXFOther(p, direct, Join(Detail, ", "))

            End If


            If mEuroHoles.mRightEdge > 0 Then
                Dim p As PointF = DXFFunctions.AlongE(dxfp(3), dxfp(2), mEuroHoles.mRightEdge)

                Detail(0) = mEuroHoles.mTopDist
                Dim direct As DXFFab.side = DXFFab.side.top
                addDXFOther(p, direct, Join(Detail, ", "))

            End If

        End If
    End Sub

    ''' <summary>
    ''' Appends one fab. The array starts empty after DxfPanelPoints, so the first lands at index 0.
    ''' </summary>
    Private Sub addDXFOther(location As PointF, direction As DXFFab.side, detail As String)
        Dim i As Integer = UBound(dxfO) + 1
        ReDim Preserve dxfO(i)

        dxfO(i) = New DXFFab(location, direction, detail)

    End Sub

    ''' <summary>
    ''' Same append for hinge fabs.
    ''' </summary>
    Private Sub addDXFHinge(location As PointF, direction As DXFFab.side, detail As String)
        Dim i As Integer = UBound(dxfH) + 1
        ReDim Preserve dxfH(i)

        dxfH(i) = New DXFFab(location, direction, detail)

    End Sub

    ''' <summary>
    ''' File is ByRef. When no DXF is made, the caller's name gains a suffix and points to the text
    ''' note written instead. Tapered panels always get the manual note; otherwise a DXF needs at
    ''' least one fab or a radius.
    ''' </summary>
    Public Sub BuildDXF(ByRef File As String, show As Boolean)

        If TaperTL = "" And TaperTR = "" Then
            ' Rebuilt here so the DXF follows the current fields, not the last drawing.
            DxfPanelPoints()

            If dxfO.Length > 0 Or dxfH.Length > 0 Or Radius > 0 Then
                'dxf path is the basic part file name
                StartDXF(File)
                AddDXF_Entity(DXF_Panel(dxfp))
                If Radius > 0 Then
                    'btm and radius bad at door style wrong radius

                    If HingeLocation = PanelEdges.RightEdge And rotateLeft = True Then
                        AddDXF_Entity(DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))
                    End If

                    If HingeLocation = PanelEdges.RightEdge And rotateLeft = False Then
                        AddDXF_Entity(DXF_Radius(dxfR(3), dxfR(2), dxfR(1), Radius))
                    End If

                    If HingeLocation = PanelEdges.LeftEdge And rotateLeft = True Then
                        AddDXF_Entity(DXF_Radius(dxfR(3), dxfR(2), dxfR(1), Radius))
                    End If

                    If HingeLocation = PanelEdges.LeftEdge And rotateLeft = False Then
                        AddDXF_Entity(DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))
                    End If
                End If

                'add all hinge fabs
                For x = 0 To UBound(dxfH)
                    ' The hinge detail text stored by setHingeDXF is turned back into a number for
                    ' getCutoutDetails.
                    Dim d = getCutoutDetails(CInt(dxfH(x).fabDetail))
                    AddDXF_Entity(DXF_Hinge(dxfH(x).fabDirection, dxfH(x).fabLocation, d))
                Next

                'add all clamp fabs
                For x = 0 To UBound(dxfO) 'add all clamp fabs
                    ' Handle and Euro holes are written as clamp entities, each with its original
                    ' side.
                    AddDXF_Entity(DXF_Clamp(dxfO(x).fabDirection, dxfO(x).fabLocation, dxfO(x).fabDetail, dxfO(x).OriginalSide))
                Next
                CompleteDXf(show)

            Else
                ' Panels with no radius and no fabs get a short text note in place of a DXF,
                ' opened when show is set.
                File = File & "_Not_Needed.txt"
                Using sw As System.IO.StreamWriter = New System.IO.StreamWriter(File)
                    sw.WriteLine("This panel has no fabricaton.")
                    sw.WriteLine("")
                    sw.WriteLine("DXF file is not needed.")
                End Using

                If show Then openLink(File)

            End If

        Else

            File = File & "_DRAW_MANUALLY.txt"
            Using sw As System.IO.StreamWriter = New System.IO.StreamWriter(File)
                sw.WriteLine("This panel has tapered outages.")
                sw.WriteLine("")
                sw.WriteLine("DXF file will need to be created manually.")
            End Using

            If show Then openLink(File)

            'cant fab with taper outage

        End If


    End Sub
#End Region
#End Region


End Class
