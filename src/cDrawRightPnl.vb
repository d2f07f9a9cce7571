Imports QE_Creator.mGlobal
Imports QE_Creator.mShowerUnit

''' <summary>
''' One right or Niagara shower panel. It holds sizes, outages, tapers, miters and hardware, draws
''' the quote view, works out counts and areas for pricing, and writes the DXF outline. Sizes are in
''' inches, while the screen drawing uses fixed pixel points.
''' </summary>
Public Class cDrawRightPnl

    '''common right panel variables
    Public StockDoorPart As String
    Public Quantity As Integer = 1
    Public EdgeWork As mShowerUnit.edgeWork
    Public GlassThick As String
    Public GlassColor As String
    Public PanelWidth As Single
    Public PanelHeight As Single
    Public HingeLocation As PanelEdges
    Public LevelBtm As Single
    Public LevelTop As Single
    Public PlumbL As Single
    Public PlumbR As Single
    Public PlumbL2 As Single
    Public PlumbR2 As Single
    Public TaperHL As Single
    Public TaperHR As Single
    ''' <summary>
    ''' Tapers are matched as "", "Upper", "Lower" or "K-Cut". Any other non-empty text gets no
    ''' screen nudge but still counts as a taper.
    ''' </summary>
    Public TaperTL As String
    Public TaperTR As String
    Public MiterL As Single
    Public MiterR As Single
    Public Radius As Single

    'right panel specific variables part
    Public mHinges() As HingeParam = {}
    Public mClamps() As pnlHardwareParam = {}
    Public mHandles As HandleParam
    Public mEuroHoles As EuroParam
    Public BugOption As BugOptions = BugOptions.[Default]
    Public tag As String
    Public norrevo As Boolean
    Public branch As String = ""
    ''' <summary>
    ''' Set through the write-only Niagara property. Only when it is set does a right-edge handle
    ''' draw and export on the right side, and only then does panelName read "Niagara Panel".
    ''' </summary>
    Private _niagara As Boolean     ' used to flip handle for rev GT drawing.

    'private variables
    Private frm(4) As System.Drawing.Point    'outage
    ''' <summary>
    ''' Index 0 is unused. Pairs 1-2, 3-4, 5-6 and 7-8 are the top, right, bottom and left dimension
    ''' lines.
    ''' </summary>
    Private len(8) As System.Drawing.Point    'length lines
    Private det(6) As System.Drawing.Point    'detail

    'niagara fab processing
    Private ltt(3) As System.Drawing.Point    'left taper
    Private rtt(3) As System.Drawing.Point   'right taper

    '''processing for fabrication information on drawing
    Private valTop As Single    'glass with gt measurements
    Private valShort As Single
    Private glassSqFt As Single
    ''' <summary>
    ''' These counts are rebuilt from the arrays on every count read, which overwrites the
    ''' increments made in the Add methods.
    ''' </summary>
    Private hol_Count, fab_Count, hng_Count As Integer

    '''' cutouts used by GT processing
    Public Cutouts() As mShowerUnit.Fabrication = {}

    ''''''processing for dxf fab information
    Private dxfp(4) As PointF   'for dxf creation
    ''' <summary>
    ''' Cleared and refilled on every DxfPanelPoints call.
    ''' </summary>
    Private dxfC() As DXFFab = {}   'clamps 
    Private dxfH() As DXFFab = {}    'hinges
    Private dxfO() As DXFFab = {}    'other
    Private dxfR(3) As PointF   'for dxf radius

    ''''processing for ladder orientation of glass
    Private axisT As String = ""
    Private axisR As String = ""
    Private axisB As String = ""
    Private axisL As String = ""
    '''''''''''''''''''''''''''''''''end of variables'''''''''''''''''''''''''''''''''''

    ''''''''''DRAWING RIGHT PANEL IN QUOTE''''''''''''
    ''' <summary>
    ''' subroutine to draw right panel
    ''' </summary>
    ''' <param name="grf"></param>
    Public Sub DrawPanel(ByRef grf As Graphics)
        'calcuate the fab data points for the dxf file to use later
        DxfPanelPoints()
        'draw the common parts
        GlassInfo(grf, Me)
        DoTopDown(grf, Me)

        'draw just the right panel parts
        drawBasicPanel(grf)
        ' Must run after drawBasicPanel, because det is built from frm. Everything below,
        ' including the bug mark, draws from det.
        drawDetailPanel(grf)
        drawDimensions(grf)
        drawOutages(grf)
        drawMiters(grf)
        drawMiterVert(grf)
        drawPanelHinges(grf)
        drawClamps(grf)
        drawHandle(grf)
        drawEuro(grf)

        '''do we need to draw the bug mark
        If BugOption = BugOptions.[Default] Then
            ' det(4) is the bottom-right corner and det(5) the bottom-left, as set in
            ' drawDetailPanel.
            BugMark(grf, det(4), True)      'normal
        ElseIf BugOption = BugOptions.oposite Then
            BugMark(grf, det(5), False)     'reversed
        End If
    End Sub

    'draws a no plumb left/right piece with level top/bottom
    Public Sub drawBasicPanel(ByRef grf As Graphics)
        Dim blackDotDash As New Pen(Color.Black, 1)
        blackDotDash.DashStyle = Drawing2D.DashStyle.DashDot

        ' A fixed 200 x 450 pixel frame that is not to scale; real sizes appear only in the
        ' labels. Index 1 is top-left, 2 top-right, 3 bottom-right and 4 bottom-left.
        frm(1) = New Point(100, 100)
        frm(2) = New Point(300, 100)
        ' Index 0 repeats the first corner, so the polygon starts and ends at the same point.
        frm(0) = frm(1)
        frm(4) = New Point(100, 550)
        frm(3) = New Point(300, 550)


        'draw it
        If Radius = 0 Then
            grf.DrawPolygon(blackDotDash, frm)
        Else
            ' With a radius only the right edge and the bottom are dashed, so the frame does not
            ' cross the rounded top-left corner drawn in drawDetailPanel.
            grf.DrawLine(blackDotDash, frm(2), frm(3))          'bottom
            grf.DrawLine(blackDotDash, frm(3), frm(4))          'lower right
        End If
        blackDotDash.Dispose()


    End Sub

    'small adjustments to get piece to look correct on screen
    Private Function xShift(ByVal pt As Integer) As Integer
        ' Pixel nudges that make outages visible on screen. The sign follows PlumbL or PlumbR, and
        ' the size is 10 or siz \ 2 = 5. pt matches the det index. A zero plumb or unmatched taper
        ' text returns 0.
        Dim siz As Integer = 10
        Dim tmp As Integer
        '''''adjustments to left side	
        If pt = 1 Then
            If PlumbL > 0 Then
                If TaperTL = "" Then tmp = 0 - siz
                If TaperTL = "Upper" Then tmp = 0 - siz
            ElseIf PlumbL < 0 Then
                If TaperTL = "" Then tmp = siz
                If TaperTL = "Upper" Then tmp = siz
            End If
            '''''adjustments to right side
        ElseIf pt = 2 Then
            If PlumbR > 0 Then
                If TaperTR = "" Then tmp = siz
                If TaperTR = "Upper" Then tmp = siz
            ElseIf PlumbR < 0 Then
                If TaperTR = "" Then tmp = 0 - siz
                If TaperTR = "Upper" Then tmp = 0 - siz
            End If

        ElseIf pt = 3 Then
            If PlumbR > 0 Then
                If TaperTR = "" Then tmp = siz \ 2
                If TaperTR = "K-Cut" Then tmp = siz
            ElseIf PlumbR < 0 Then
                If TaperTR = "" Then tmp = 0 - siz \ 2
                If TaperTR = "K-Cut" Then tmp = 0 - siz
            End If
        ElseIf pt = 4 Then
            If PlumbR > 0 Then
                If TaperTR = "Lower" Then tmp = 0 - siz
            ElseIf PlumbR < 0 Then
                If TaperTR = "Lower" Then tmp = siz
            End If
        ElseIf pt = 5 Then
            If PlumbL > 0 Then
                If TaperTL = "Lower" Then tmp = siz
            ElseIf PlumbL < 0 Then
                If TaperTL = "Lower" Then tmp = 0 - siz
            End If
        ElseIf pt = 6 Then
            If PlumbL > 0 Then
                If TaperTL = "" Then tmp = 0 - siz \ 2
                If TaperTL = "K-Cut" Then tmp = 0 - siz
            ElseIf PlumbL < 0 Then
                If TaperTL = "" Then tmp = siz \ 2
                If TaperTL = "K-Cut" Then tmp = siz
            End If
        End If

        Return tmp
    End Function

    'small adjustments to get piece to look correct on screen
    Private Function yShift(ByVal pt As Integer) As Integer
        ' pt 2 and 4 move the top-right and bottom-right corners by 10 pixels, with the sign of
        ' LevelTop and LevelBtm. pt 1 and 5 stay at 0.
        Dim siz As Integer = 10
        Dim valu As Integer = 0

        '''''top of panel
        If pt = 2 Then
            If LevelTop > 0 Then
                valu = siz      '10
            ElseIf LevelTop < 0 Then
                valu = 0 - siz   '-10
            End If
            '''''bottom of panel
        ElseIf pt = 4 Then
            If LevelBtm > 0 Then
                valu = siz
            ElseIf LevelBtm < 0 Then
                valu = 0 - siz
            End If
        ElseIf pt = 3 Or pt = 6 Then     'problem fix when shortest side is between 0 and 10, drawing was having issues.
            ' 225 puts det(3) and det(6) at y 325, halfway down the 100-550 frame, as fixed
            ' mid-edge points on the right and left sides.
            valu = 225

        End If
        Return valu

    End Function

    'details the panel outage, not including miters
    Public Sub drawDetailPanel(ByRef grf As Graphics)
        Dim blackLine As New Pen(Color.Black, 2)
        blackLine.DashStyle = Drawing2D.DashStyle.Solid

        ' Detail outline, clockwise on screen: 1 top-left, 2 top-right, 3 right mid, 4
        ' bottom-right, 5 bottom-left, 6 left mid. Index 0 repeats 1.
        det(1) = New Point(frm(1).X + xShift(1), frm(1).Y + yShift(1))

        det(0) = det(1)
        det(2) = New Point(frm(2).X + xShift(2), frm(2).Y + yShift(2))
        det(3) = New Point(frm(2).X + xShift(3), frm(2).Y + yShift(3))
        det(4) = New Point(frm(3).X + xShift(4), frm(3).Y + yShift(4))
        det(5) = New Point(frm(4).X + xShift(5), frm(4).Y + yShift(5))
        det(6) = New Point(frm(4).X + xShift(6), frm(1).Y + yShift(6))

        '' draw it
        If Radius = 0 Then
            grf.DrawPolygon(blackLine, det)
        Else
            ' The radius is scaled at 10 pixels per inch, for the arc only. Example: Radius 4
            ' gives d = 40, a 40 x 40 arc box at 100,100, and angles 180 to 270 draw the top-left
            ' quarter from (100,120) to (120,100). The top and left lines start at those ends.
            Dim d As Single = Radius * 10   'diamater
            Dim x As Single = 100 + d / 2

            grf.DrawLine(blackLine, New System.Drawing.Point(x, 100), det(2))  'top
            grf.DrawLine(blackLine, det(2), det(3))                        'top right coner to right
            grf.DrawLine(blackLine, det(3), det(4))                        'right to bottom
            grf.DrawLine(blackLine, det(4), det(5))                            'right to  bottomafter radius
            grf.DrawLine(blackLine, det(5), New System.Drawing.Point(100, 100 + d / 2))                  'left of radius
            grf.DrawArc(blackLine, 100, 100, d, d, 180, 90)
            DrawTextLeft(grf, New System.Drawing.Point(100 + d / 8, 100 + d / 8), "R" & Radius, True, Nothing)
        End If
        blackLine.Dispose()
    End Sub

    'draw miters vertical
    Private Sub drawMiterVert(ByRef grf As Graphics)
        ''left side miters
        DrawTextLeftVertical(grf, det(5), det(1), LongMiterDesc(MiterL))

        ''right side miter
        DrawTextRightVertical(grf, det(4), det(2), LongMiterDesc(MiterR))

        ''vertical polishes
        If (EdgeWork = edgeWork.Polish_2V Or EdgeWork = edgeWork.Polish_LV) And MiterL = 0 Then DrawTextLeftVertical(grf, det(5), det(1), "Flat Polish")
        If (EdgeWork = edgeWork.Polish_2V Or EdgeWork = edgeWork.Polish_RV) And MiterR = 0 Then DrawTextRightVertical(grf, det(4), det(2), "Flat Polish")

        ''t-bar polish
        If EdgeWork = edgeWork.Polish_T Then DrawTextHorizontal(grf, det(1), det(2), "Flat Polish")
    End Sub
    '''top width of the glass
    Public Function topWidth() As Single
        '''hypotenuse
        topWidth = PlumbL + PanelWidth + PlumbR

        '''deduct corners for k-cuts
        If TaperTL = "K-Cut" Then topWidth = topWidth - PlumbL
        If TaperTR = "K-Cut" Then topWidth = topWidth - PlumbR

        '''add corners for bumpouts
        If TaperTL = "K-Cut" And PlumbL2 <> 0 Then topWidth = topWidth + PlumbL + PlumbL2
        ' A K-Cut drops that corner's plumb. With PlumbL2 or PlumbR2 set, the plumb is added back
        ' along with the bump-out. Example: PlumbL 1, PanelWidth 36 and PlumbR 0.5 give 37.5. A
        ' left K-Cut alone gives 36.5, and with PlumbL2 0.25 it gives 37.75.
        If TaperTR = "K-Cut" And PlumbR2 <> 0 Then topWidth = topWidth + PlumbR + PlumbR2
    End Function
    ''' <summary>
    ''' function for right height of panel
    ''' </summary>
    ''' <returns>single</returns>
    Public Function rightHeight() As Single
        ' The left height is PanelHeight. Example: PanelHeight 72, LevelTop 0.5 and LevelBtm 0.25
        ' give 71.75.
        rightHeight = -LevelTop + PanelHeight + LevelBtm
    End Function
    ''' <summary>
    ''' draw the dimensions
    ''' </summary>
    ''' <param name="grf"></param>
    Public Sub drawDimensions(ByRef grf As Graphics)
        'taper tl dimension
        If TaperTL <> "" Then
            ltt(1) = New Point(50, 100)
            ltt(2) = New Point(50, 350)
            ltt(3) = New Point(50, 550)

            ' TaperHL is measured up from the bottom. Example: PanelHeight 72 and TaperHL 20 label
            ' 52 above the break and 20 below. The right side does the same with rightHeight.
            addLineWithArrowsAndLabel(grf, ltt(1), ltt(2), PanelHeight - TaperHL, frm(1))
            addLineWithArrowsAndLabel(grf, ltt(2), ltt(3), TaperHL, frm(1))
        End If

        'taper tr dimension
        If TaperTR <> "" Then
            rtt(1) = New Point(350, 100)
            rtt(2) = New Point(350, 350)
            rtt(3) = New Point(350, 550)

            addLineWithArrowsAndLabel(grf, rtt(1), rtt(2), rightHeight() - TaperHR, frm(1))
            addLineWithArrowsAndLabel(grf, rtt(2), rtt(3), TaperHR, frm(1))
        End If

        'overall dimensions
        len(1) = New Point(100 + xShift(1), 60)
        len(2) = New Point(300 + xShift(2), 60)
        len(3) = New Point(380, 100)
        len(4) = New Point(380, 550)
        len(5) = New Point(100, 600)
        len(6) = New Point(300, 600)
        len(7) = New Point(20, 100)
        len(8) = New Point(20, 550)

        addLineWithArrowsAndLabel(grf, len(1), len(2), topWidth, frm(1))     'top
        addLineWithArrowsAndLabel(grf, len(3), len(4), rightHeight(), frm(1)) 'right
        addLineWithArrowsAndLabel(grf, len(5), len(6), PanelWidth, frm(1))     'bottom
        addLineWithArrowsAndLabel(grf, len(7), len(8), PanelHeight, frm(1))     'left

        ''' in house drawing, display the glass ladder alignment of panels
        If inhouse Then
            Dim redBold As New Font("Arial", 12, FontStyle.Bold)
            DrawTextCentered(grf, 200, 65, axisT, False, redBold, red)
            DrawTextCentered(grf, 370, 325, axisR, False, redBold, red)
            DrawTextCentered(grf, 200, 580, axisB, False, redBold, red)
            DrawTextCentered(grf, 30, 325, axisL, False, redBold, red)
            redBold.Dispose()
        End If

    End Sub

    'draw all the outages
    Sub drawOutages(ByRef grf As Graphics)
        Dim xy As System.Drawing.Point  'location

        '''left outage
        If PlumbL <> 0 Then
            '''draw the K-cut outage label
            If TaperTL = "K-Cut" Then
                xy = New Point(frm(1))
                ' A K-Cut with a bump-out labels the top with PlumbL2, and the full PlumbL goes on
                ' the lower label below. Without PlumbL2, both labels show PlumbL.
                Dim tmp As Single = IIf(PlumbL2 = 0, PlumbL, PlumbL2)
                addOutageLabelLeft(grf, xy, Frac(tmp), True)
            End If

            If TaperTL = "" OrElse TaperTL = "Upper" Then
                xy = New Point(frm(1))
                addOutageLabelLeft(grf, xy, Frac(PlumbL), True)
            ElseIf TaperTL = "K-Cut" OrElse TaperTL = "Lower" Then
                ' (100 + 550) / 2 + 40 = 365 pixels, which is below the mid-edge point at 325.
                xy = New Point(frm(1).X, (frm(1).Y + frm(4).Y) / 2 + 40)   'lower left of panel
                addOutageLabelLeft(grf, xy, Frac(PlumbL), True)
            End If
        End If

        '''right outage
        If PlumbR <> 0 Then
            If TaperTR = "K-Cut" Then
                xy = New Point(frm(2))
                Dim tmp As Single = IIf(PlumbR2 = 0, PlumbR, PlumbR2)
                addOutageLabelRight(grf, xy, Frac(tmp), True)
            End If
            If TaperTR = "" OrElse TaperTR = "Upper" Then
                xy = New Point(frm(2))
                addOutageLabelRight(grf, xy, Frac(PlumbR), True)
            ElseIf TaperTR = "K-Cut" OrElse TaperTR = "Lower" Then
                xy = New Point(frm(2).X, (frm(2).Y + frm(3).Y) / 2 + 40)   'lower right of panel
                addOutageLabelRight(grf, xy, Frac(PlumbR), True)
            End If
        End If

        '''bottom level outage
        If LevelBtm <> 0 Then
            xy = New Point(frm(3))   'bottom right of panel
            addOutageLabelRight(grf, xy, Frac(LevelBtm), True)
        End If

        '''top level outage
        If LevelTop <> 0 Then
            xy = New Point(frm(2))   'top right of panel
            addOutageLabelRight(grf, xy, Frac(LevelTop) & "-T", False)  'non standard top, do not check in stock inventory
        End If
    End Sub

    'draw the miter lines
    Private Sub drawMiters(ByRef grf As Graphics)
        Dim blackSolidGT As New Pen(Color.Black, 1)    '1 width
        blackSolidGT.DashStyle = Drawing2D.DashStyle.Solid
        Dim blackDash As New Pen(Color.Black, 1)
        blackDash.DashStyle = Drawing2D.DashStyle.Dash

        '''left miter
        Dim sPoint, ePoint As System.Drawing.Point
        If MiterL <> 0 Then
            ' Drawn 5 pixels inside the edge. A positive miter is dashed and a negative one solid.
            sPoint = New Point(det(1).X + 5, det(1).Y)
            ePoint = New Point(det(5).X + 5, det(5).Y)

            If MiterL > 0 Then grf.DrawLine(blackDash, sPoint, ePoint)
            If MiterL < 0 Then grf.DrawLine(blackSolidGT, sPoint, ePoint)
        End If

        '''right miter
        If MiterR <> 0 Then
            sPoint = New Point(det(2).X - 5, det(2).Y)
            ePoint = New Point(det(4).X - 5, det(4).Y)

            If MiterR > 0 Then grf.DrawLine(blackDash, sPoint, ePoint)
            If MiterR < 0 Then grf.DrawLine(blackSolidGT, sPoint, ePoint)
        End If
        blackSolidGT.Dispose()
        blackDash.Dispose()
    End Sub

    'draw any clamps
    Private Sub drawClamps(ByRef grf As Graphics)
        Dim detX As Single
        Dim GTAB As String
        ' Left-edge clamps measure against PanelHeight, right-edge ones against rightHeight,
        ' bottom ones against PanelWidth and top ones against topWidth. An edge paired with an
        ' offset edge not listed here is not drawn.
        For i = 0 To UBound(mClamps)
            detX = mClamps(i).mHardwareOffset   'location disctance
            ' The detail number as text.
            GTAB = CInt(mClamps(i).mFabDetail)  ' for sorting GT measurements

            If (mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge) Then
                drawClampVertNew(grf, rightHeight(), detX, det(4), det(2), False, True, GTAB)
            ElseIf (mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge) Then
                drawClampVertNew(grf, rightHeight(), detX, det(4), det(2), False, False, GTAB)
            ElseIf (mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge) Then
                drawClampVertNew(grf, PanelHeight, detX, det(5), det(1), True, True, GTAB)
            ElseIf (mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge) Then
                drawClampVertNew(grf, PanelHeight, detX, det(5), det(1), True, False, GTAB)
            End If
            If (mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge) Then
                drawClampHorzNew(grf, PanelWidth, detX, det(5), det(4), False, True, GTAB)
            ElseIf (mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge) Then
                drawClampHorzNew(grf, PanelWidth, detX, det(5), det(4), False, False, GTAB)
            ElseIf (mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge) Then
                drawClampHorzNew(grf, topWidth(), detX, det(1), det(2), True, True, GTAB)
            ElseIf (mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge) Then
                drawClampHorzNew(grf, topWidth(), detX, det(1), det(2), True, False, GTAB)
            End If
        Next
    End Sub
    'draw hinge holes
    Private Sub drawPanelHinges(ByRef grf As Graphics)
        drawHinges(grf, Me, det(1), det(6), det(5), True)
    End Sub

    'draw handle holes
    Private Sub drawHandle(ByRef grf As Graphics)
        'hole handle, will also have translucent knob
        If _niagara And mHandles.mHandleLocation = PanelEdges.RightEdge Then
            ' Only a Niagara handle on the right edge uses right-side points. Any other handle,
            ' whatever its location, draws on the left edge.
            drawHandleHoles(grf, Me, det(3), det(4), True)
        Else
            drawHandleHoles(grf, Me, det(6), det(5), False)
        End If
    End Sub

    'draw euro holes
    Public Sub drawEuro(ByRef grf As Graphics)
        drawEuroHoles(grf, Me, det(1), det(2))
    End Sub

#Region "cutout processing"
    ''''processing for standard 8 places panel
    '''<summary>
    ''' process the hinge creation
    ''' </summary>
    ''' <param name="mType"></param>
    ''' <param name="Location"></param>
    ''' <param name="From"></param>
    ''' <param name="Offset"></param>
    ''' <param name="fabDetail"></param>
    ''' <remarks></remarks>
    Public Sub AddHingeFab(ByVal mType As HingeTypes, ByVal Location As PanelEdges, ByVal From As PanelEdges, ByVal Offset As Single, ByVal fabDetail As cutoutDetails)
        '''hinges not allowed on the handle side
        If Location = mHandles.mHandleLocation Then Throw New System.Exception("Hinges not allowed on same side as handle")

        ' The throw above checks the handle location set at call time, so a handle added later is
        ' not checked against earlier hinges. UBound of an empty array is -1, so the first entry
        ' lands at index 0.
        Dim reSize As Integer = UBound(mHinges) + 1
        ReDim Preserve mHinges(reSize)
        mHinges(reSize).mHingeType = mType
        mHinges(reSize).mHingeLocation = Location
        mHinges(reSize).mOffsetFrom = From
        mHinges(reSize).mHingeOffset = Offset
        ' A zero detail still adds a hinge entry that hingeCount counts, but only a nonzero detail
        ' adds a Cutouts entry.
        mHinges(reSize).mFabDetail = fabDetail

        'hinge is counted in the GT code even if NULL
        If fabDetail > 0 Then addCutout(fabDetail, Location, From)
    End Sub

    '''<summary>
    ''' process the clamp creation
    ''' </summary>
    ''' <param name="mType"></param>
    ''' <param name="Location"></param>
    ''' <param name="From"></param>
    ''' <param name="Offset"></param>
    ''' <param name="fabDetail"></param>
    ''' <remarks></remarks>
    Public Sub AddHardwareFab(ByVal mType As pnlHardwareTypes, ByVal Location As PanelEdges, ByVal From As PanelEdges, ByVal Offset As Single, ByVal fabDetail As cutoutDetails)
        Dim reSize As Integer

        ''''step 1 fill with new infomaiton
        reSize = UBound(mClamps) + 1
        ReDim Preserve mClamps(reSize)
        mClamps(reSize).mHardwareType = mType
        mClamps(reSize).mHardwareLocation = Location
        mClamps(reSize).mOffsetFrom = From
        mClamps(reSize).mHardwareOffset = Offset
        mClamps(reSize).mFabDetail = fabDetail

        'count up the holes
        If fabDetail = cutoutDetails.GTW_U Or fabDetail = cutoutDetails.GTW_V Then
            ' These running counts hold only until a count property is read, because
            ' calcHolCount_Fab_Count resets and rebuilds them.
            fab_Count += 1
        ElseIf fabDetail = cutoutDetails.GTG_180_Oper Then
            Dim trem() As String = Split(getCutoutDetails(fabDetail), ", ")
            If CDbl(trem(4)) = 0 Then hol_Count += 1
            If CDbl(trem(4)) > 0 Then fab_Count += 1
        ElseIf fabDetail = cutoutDetails.GTW_2O Then
            ' One GTW_2O detail counts as two holes.
            hol_Count += 2
        Else
            hol_Count += 1
        End If
        If fabDetail > 0 Then addCutout(fabDetail, Location, From)
    End Sub

    '''<summary>
    ''' process the cutout list for the production paper
    ''' </summary>
    ''' <param name="detail"></param>
    ''' <param name="location"></param>
    ''' <param name="from"></param>
    ''' <remarks></remarks>
    Public Sub addCutout(ByVal detail As cutoutDetails, ByVal location As m3dPanel.iLoc, ByVal from As m3dPanel.iLoc)
        ' Cutouts is only appended to here, never cleared, so nonStd_Cutouts counts every cutout
        ' added.
        Dim pl As Integer = UBound(Cutouts) + 1
        ReDim Preserve Cutouts(pl)
        Cutouts(pl) = New Fabrication(detail, location, from)
    End Sub

    ''''processing for niagara handle
    '''<summary>
    ''' Process the handle creation
    ''' </summary>
    ''' <param name="mlocation"></param>
    ''' <param name="mSpan"></param>
    ''' <param name="mEdge"></param>
    ''' <param name="mBottom"></param>
    ''' <param name="mTbar"></param>
    ''' <param name="mHole"></param>
    ''' <remarks></remarks>
    ''' 
    Public Sub AddHandleFab(ByVal mlocation As PanelEdges, ByVal mSpan As Single, ByVal mEdge As Single, ByVal mBottom As Single, mTbar As Single, ByVal mHole As Single)
        ' A zero inset leaves mHandles unchanged and counts no holes.
        If mEdge = 0 Then Exit Sub 'handle can not be inset zero

        mHandles.mHandleLocation = mlocation
        mHandles.mHandleSpan = mSpan
        mHandles.mHandleFromEdge = mEdge
        mHandles.mHandleFromBtm = mBottom
        mHandles.mTbarSpan = mTbar
        mHandles.mHoleSize = mHole

        ''' handle count holes		
        hol_Count += 1
        ' There is one hole always, a second for a span and a third for a t-bar. The recount later
        ' requires both FromBtm and FromEdge above 0 for the first hole.
        If mSpan > 0 Then hol_Count += 1
        If mTbar > 0 Then hol_Count += 1
    End Sub

#End Region


#Region "calculation for quoting infomation"
    'function for the panel name
    Public Overridable ReadOnly Property panelName As String
        Get
            If _niagara Then
                panelName = "Niagara Panel"
            Else
                panelName = "Right Panel"
            End If
        End Get
    End Property

    '''<summary>
    ''' determines if the fab is for a niagara door handle
    ''' </summary>
    Public WriteOnly Property Niagara As Boolean
        Set(value As Boolean)
            _niagara = value
        End Set
    End Property

    '''<summary>
    ''' function of gt color codes
    ''' </summary>
    ''' <value></value>
    Public ReadOnly Property GlassTrackerCode As String
        Get
            Return GTColorCode(GlassThick, GlassColor)
        End Get
    End Property

    '''<summary>
    ''' returns the weight of the glass in lbs
    ''' </summary>
    Public Overridable ReadOnly Property glassWeight() As Single
        Get
            ' Pounds are the charged square feet, including the 3 sq ft minimum, times SqFtWeight
            ' for the thickness, rounded to 2 places.
            Dim tmp As Single = glassSqFoot() * SqFtWeight(GlassThick)
            Return Math.Round(tmp, 2)
        End Get
    End Property

    '''<summary>
    ''' square foot of glass
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Overridable ReadOnly Property glassSqFoot() As Single
        Get
            ' Uses the longer width and the longer height. Example: sides of 36 and 72 after RoundUpEven
            ' give 2592 / 144 = 18 sq ft. Sides of 12 and 24 give 2, which is charged as 3. Also
            ' stores the result in glassSqFt.
            glassSqFt = (RoundUpEven(maxWidth) * RoundUpEven(maxHeight)) / 144
            If glassSqFt < 3 Then glassSqFt = 3		'minimum 3 sq foot charge each sheet
            Return Math.Round(glassSqFt, 2)
        End Get
    End Property

    '''<summary>
    '''number of inches to miters
    ''' </summary>
    Public Overridable ReadOnly Property miterInch() As Integer
        Get
            Dim total As Integer

            ' Any nonzero miter, positive or negative, adds its full edge: PanelHeight on the left
            ' and rightHeight on the right.
            If MiterL <> 0 Then total += RoundUpEven(PanelHeight)
            If MiterR <> 0 Then total += RoundUpEven(rightHeight)
            Return total
        End Get
    End Property

    ''''''''''''''''''''''''''''start of GT fab processing''''''''''''''''''''''''''''''''
    'function of hinge count
    Public Overridable ReadOnly Property hingeCount As Integer
        Get
            calcHolCount_Fab_Count()
            Return hng_Count
        End Get
    End Property

    'function of fab, hole and hinge count
    Private Sub calcHolCount_Fab_Count()
        hol_Count = 0
        fab_Count = 0
        ' Starts from every hinge entry, including zero-detail ones, and GTW_MM clamps below add
        ' to it.
        hng_Count = mHinges.Length

        '''niagara fab class
        ''handle and tbar holes
        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then hol_Count = 1
        If mHandles.mHandleSpan > 0 Then hol_Count += 1
        If mHandles.mTbarSpan > 0 Then hol_Count += 1


        '''''check clamps
        For i = 0 To UBound(mClamps)
            If isThumbCutout(mClamps(i).mFabDetail) Or isVeeCutout(mClamps(i).mFabDetail) Then
                fab_Count += 1

            ElseIf mClamps(i).mFabDetail = cutoutDetails.GTG_180_Oper Then
                ' The fifth comma-separated field of the detail string decides the count: 0 counts
                ' as a hole and above 0 as a fab, while a negative value counts as neither. The
                ' string needs at least five fields.
                Dim trem() As String = Split(getCutoutDetails(mClamps(i).mFabDetail), ", ")
                If CDbl(trem(4)) = 0 Then hol_Count += 1
                If CDbl(trem(4)) > 0 Then fab_Count += 1
            ElseIf mClamps(i).mFabDetail = cutoutDetails.GTW_2O Then
                hol_Count += 2
            ElseIf mClamps(i).mFabDetail = cutoutDetails.GTW_MM Then
                hng_Count += 1
            Else
                hol_Count += 1
            End If
        Next

        '''' check euro holes
        If mEuroHoles.mBtmDist > 0 Then hol_Count += 4
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mLeftEdge > 0 Then hol_Count += 1
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mRightEdge > 0 Then hol_Count += 1
    End Sub

    Public Overridable ReadOnly Property clampCount As Integer
        Get
            calcHolCount_Fab_Count()
            Return fab_Count
        End Get
    End Property

    Public Overridable ReadOnly Property holeCount As Integer
        Get
            calcHolCount_Fab_Count()
            Return hol_Count
        End Get
    End Property

    Public ReadOnly Property cornerNotch As Integer
        Get
            'fab money? not for assembly
            Return 0
        End Get
    End Property

    Public Overridable ReadOnly Property notchCount As Integer
        Get
            ' Each property re-runs the full count, so this counts twice.
            Return hingeCount() + clampCount()
        End Get
    End Property

    Public Overridable ReadOnly Property miterCount As Integer
        Get
            ' Only positive miters count here, while miterInch deducts any nonzero miter.
            If MiterL > 0 And MiterR > 0 Then
                Return 2
            ElseIf MiterL > 0 Or MiterR > 0 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property

    Public Overridable ReadOnly Property k_Count As Integer
        Get
            ' Counted from the taper heights alone, not from the TaperTL or TaperTR text.
            If TaperHL > 0 And TaperHR > 0 Then
                Return 2
            ElseIf TaperHL > 0 Or TaperHR > 0 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property

    Public Overridable ReadOnly Property polishInch As Integer
        Get
            Dim total As Integer
            If EdgeWork = edgeWork.Swiped Then Return 0

            If EdgeWork = edgeWork.Polished Then
                ' Polished sums all four edges. Example: 36 by 72 with square corners gives 36 +
                ' 72 + 36 + 72 = 216 when those values are already even.
                total = RoundUpEven(PanelWidth) + RoundUpEven(PanelHeight) + RoundUpEven(topWidth()) + RoundUpEven(rightHeight)

            ElseIf EdgeWork = edgeWork.Polish_T Then
                total = RoundUpEven(topWidth)

            ElseIf EdgeWork = edgeWork.Polish_RV Then
                total = RoundUpEven(rightHeight)

            ElseIf EdgeWork = edgeWork.Polish_LV Then
                total = RoundUpEven(PanelHeight)

            ElseIf EdgeWork = edgeWork.Polish_2V Then
                total = RoundUpEven(PanelHeight) + RoundUpEven(rightHeight)
            End If
            ' Mitered edge lengths and the hand-polish length are taken out. HandPolish includes
            ' the radius quarter arc, which is added back below, so in effect only the taper edges
            ' are removed. Example: R 4 adds π × 4 × 0.5 ≈ 6.3 in. total is Integer, so that sum
            ' is rounded when stored.
            If EdgeWork = edgeWork.Polish_T Then Return RoundUpEven(total)
            If EdgeWork = edgeWork.Polish_RV Then
                If MiterR <> 0 Then total -= RoundUpEven(rightHeight)
                If TaperTR <> "" Then total -= RoundUpEven(rightHeight)
                Return RoundUpEven(total)
            ElseIf EdgeWork = edgeWork.Polish_LV Then
                If MiterL <> 0 Then total -= RoundUpEven(PanelHeight)
                If TaperTL <> "" Then total -= RoundUpEven(PanelHeight)
                Return RoundUpEven(total)
            End If
            total = total - miterInch()  'reduce miters
            total = total - HandPolish()

            'add radius polish
            total = total + Math.PI * Radius * 0.5
            Return RoundUpEven(total)

        End Get
    End Property

    '''whether panel is out of square
    Public Overridable ReadOnly Property outOfSquare As Integer
        Get
            ' A tapered panel reports 0 here even when plumbs or levels are set; HandCut counts it
            ' instead.
            If HandCut > 0 Then Return 0
            Dim temp As Integer
            If PlumbL <> 0 Or PlumbR <> 0 OrElse LevelBtm <> 0 OrElse LevelTop <> 0 Then temp = 1
            Return temp
        End Get
    End Property

    '''<summary>
    ''' Fab processing for hand polishing
    ''' </summary>
    ''' <returns></returns>
    Public Overridable ReadOnly Property HandPolish As Integer
        Get
            Dim total As Integer     'long edgeworks

            If EdgeWork = edgeWork.Swiped Then
                Return 0
            Else
                ' Each taper adds the height of its own edge. A radius adds its
                ' quarter arc, π × R / 2.
                If TaperTL <> "" Then total += RoundUpEven(PanelHeight)
                If TaperTR <> "" Then total += RoundUpEven(rightHeight)
                If Radius > 0 Then total = total + Math.PI * Radius * 0.5

                Return RoundUpEven(total)
            End If
        End Get
    End Property

    '''<summary>
    ''' Fabrication processing
    ''' </summary>
    ''' <returns></returns>
    Public Overridable ReadOnly Property HandCut As Integer
        Get
            Dim total As Integer
            If TaperTL <> "" Then total += 1
            If TaperTR <> "" Then total += 1
            Return total
        End Get
    End Property

    '''<summary>
    ''' calculates if there is a non standard cutout
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Overridable ReadOnly Property nonStd_Cutouts As Integer
        Get
            Dim total As Integer = 0

            For i = 0 To UBound(Cutouts)
                Dim det As String = Cutouts(i).Detail

                ' nonStd is True for a standard detail, so only details that fail the check are
                ' counted.
                Dim nonStd As Boolean = isStandardCutoutDetail(CInt(det), getCutoutDetails(CInt(det)))
                If Not nonStd Then total += 1
            Next

            Return total
        End Get
    End Property
#End Region

    '''whether oversize panel
    ''' <summary>
    ''' calulates oversize glass for a rush charge
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public ReadOnly Property oversize() As Integer
        Get
            ' Measured on the charged area, so the 3 sq ft minimum applies. 45 or more counts as
            ' oversize.
            If glassSqFoot() >= 45 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property


    Public ReadOnly Property oversizeNORREVO As Boolean
        Get
            ' Either orientation counts: over 78 wide and over 84 tall, or over 84 wide and over
            ' 78 tall. Example: 80 by 86 is oversize and 80 by 80 is not.
            Dim w As Single = IIf(PanelWidth > topWidth(), PanelWidth, topWidth()) ' assign longest width
            Dim h As Single = IIf(PanelHeight > rightHeight(), PanelHeight, rightHeight()) 'assign longest height

            If w > 78 And h > 84 Then
                Return True
            ElseIf w > 84 And h > 78 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property oversizeTruck As Boolean
        Get
            Dim w As Single = IIf(PanelWidth > topWidth(), PanelWidth, topWidth()) ' assign longest width
            Dim h As Single = IIf(PanelHeight > rightHeight(), PanelHeight, rightHeight()) 'assign longest height

            ' Both longest sides must be over 75 inches, so 76 by 74 is not oversize.
            If w > 75 And h > 75 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    '' whether panel has a radius  
    Public Overridable ReadOnly Property Radiused() As Integer
        Get
            If Radius > 0 Then Return 1
            Return 0
        End Get
    End Property

    '''maximum size of panel width (in inches)
    Public Overridable ReadOnly Property maxWidth As Single
        Get
            ' The trailing 0 is reached only when a comparison fails both ways, as with NaN.
            If PanelWidth >= topWidth() Then
                Return PanelWidth
            ElseIf topWidth() > PanelWidth Then
                Return topWidth()
            Else
                Return 0
            End If
        End Get
    End Property

    '''Maximum size of panel height (in inches)
    Public Overridable ReadOnly Property maxHeight() As Single
        Get
            If PanelHeight >= rightHeight() Then
                Return PanelHeight
            ElseIf rightHeight() > PanelHeight Then
                Return rightHeight()
            Else
                Return 0
            End If
        End Get
    End Property

    '''whether panel is square, all four levels/plumbs are zero
    Public Overridable ReadOnly Property shape() As String
        Get
            If PlumbL <> 0 OrElse PlumbR <> 0 Then Return ""
            If LevelBtm <> 0 OrElse LevelTop <> 0 Then Return ""
            If TaperHR > 0 Or TaperHL > 0 Then Return ""
            ' With all plumbs and levels zero, this still catches a K-Cut bump-out from PlumbL2 or
            ' PlumbR2, which changes topWidth. "0" means square and "" means anything else.
            If PanelWidth = topWidth() And rightHeight() = PanelHeight Then Return "0" Else Return ""
        End Get
    End Property

    ''GT Measurements'''
    Public Overridable ReadOnly Property gtEdgework As String
        Get
            ' Any polish or hand polish marks the piece PALL; otherwise it is SEAM.
            If polishInch() + HandPolish() > 0 Then Return "PALL" Else Return "SEAM"
        End Get
    End Property

    'descrption of process in GT
    Public Overridable ReadOnly Property gtProcess As String
        Get
            Dim [sTring] As String = ""

            ' Builds text such as "3H 2N 1M 1R " with a trailing space and leaves out zero counts.
            ' Each count re-runs calcHolCount_Fab_Count.
            If holeCount > 0 Then [sTring] = [sTring] & String.Format("{0}H ", holeCount)
            If notchCount > 0 Then [sTring] = [sTring] & String.Format("{0}N ", notchCount)
            If miterCount > 0 Then [sTring] = [sTring] & String.Format("{0}M ", miterCount)
            If k_Count > 0 Then [sTring] = [sTring] & String.Format("{0}K ", k_Count)
            If Radius > 0 Then [sTring] = [sTring] & "1R "

            Return [sTring]
        End Get
    End Property

#Region "dxf production of fabrication infomation"
    'clear all the ladder axis
    Private Sub clearAxis()
        axisT = ""
        axisR = ""
        axisB = ""
        axisL = ""
    End Sub
    ''' <summary>
    ''' Builds the DXF outline, the radius points and the fab points in inches, then lays the panel
    ''' flat from 0,0. DrawPanel and BuildDXF both call this first. The axis labels it leaves are
    ''' cleared again at the end for tapers, for a panel with no fab and no radius, and for Shower
    ''' Guard glass.
    ''' </summary>
    Private Sub DxfPanelPoints()
        clearAxis()
        dxfC = {}       'clear the array
        dxfH = {}
        dxfO = {}

        'set the polygon points
        dxfp(1) = New PointF(0, 0)
        ' Outline in inches with the bottom-left corner at 0,0: point 1 is bottom-left, 2
        ' top-left, 3 top-right and 4 bottom-right. Example: PanelWidth 36, PanelHeight 72, PlumbL
        ' 1 and all else 0 give topWidth 37, so the points are (0,0), (-1,72), (36,72) and (36,0).
        ' Without K-Cuts, point 4 always lands at X = PanelWidth and Y = -LevelBtm.
        dxfp(2) = New PointF(dxfp(1).X - PlumbL, dxfp(1).Y + PanelHeight)
        dxfp(3) = New PointF(dxfp(2).X + topWidth(), dxfp(2).Y - LevelTop)
        dxfp(4) = New PointF(dxfp(3).X - PlumbR, dxfp(3).Y - rightHeight())

        ' set radius point
        dxfR(1) = New PointF(dxfp(2).X, dxfp(2).Y - Radius)
        dxfR(2) = New PointF(dxfp(2).X + (Radius - 2), dxfp(2).Y - (Radius + 2))
        dxfR(3) = New PointF(dxfp(2).X + Radius, dxfp(2).Y)

        'set the fabrication points
        setClampDXF()
        setHingeDXF()
        setHolesDXF()


        '' move so that the bottom left corner of the panel is at 0,0 point
        ' rotate panel into horizontal alignment
        If PanelWidth <= PanelHeight Then
            'determine if panel has taper and which direction it goes
            If (PlumbL <> 0 And PlumbR <> 0) Or (PlumbR <> 0 And PlumbL = 0) Or (PlumbL = 0 And PlumbR = 0) Then
                ' In the +90° branch the left edge is marked as the X axis and the top as the Y
                ' axis for the in-house labels.
                axisL = "X"
                axisT = "Y"
                Dim deg As Double = Math.PI / 2 '90 degrees
                'rotate panel into horizontal alignment
                dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.Rotate(p, deg))
                dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.Rotate(p, deg))
                DXFFunctions.rotateDxfFab(dxfC, deg)
                DXFFunctions.rotateDxfFab(dxfH, deg)
                DXFFunctions.rotateDxfFab(dxfO, deg)

                'shift panel points on to first quadrant
                deg = 0
                If dxfp(2).X < dxfp(1).X Then deg = -dxfp(2).X
                dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.ShiftX(p, deg))
                dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.ShiftX(p, deg))
                DXFFunctions.shiftXDxfFab(dxfC, deg)
                DXFFunctions.shiftXDxfFab(dxfH, deg)
                DXFFunctions.shiftXDxfFab(dxfO, deg)

                'determine if there is a taper in the panel and rotate so that 
                deg = 0
                ' With a left plumb the panel is turned again by the angle of the left edge (point
                ' 2 to point 1), and then shifted back to the axes.
                If PlumbL <> 0 Then
                    deg = DXFFunctions.Angle(dxfp(2), dxfp(1))
                    dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.Rotate(p, deg))
                    dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.Rotate(p, deg))
                    DXFFunctions.rotateDxfFab(dxfO, deg)
                    DXFFunctions.rotateDxfFab(dxfC, deg)
                    DXFFunctions.rotateDxfFab(dxfH, deg)

                    'shift panel so that the bottom left corner of panel meets the y axis
                    'this is only required if the panel has been rotated
                    deg = 0
                    If dxfp(2).Y <> 0 Then deg = -dxfp(2).Y
                    dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.ShiftY(p, deg))
                    dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.ShiftY(p, deg))
                    DXFFunctions.shiftYDxfFab(dxfO, deg)
                    DXFFunctions.shiftYDxfFab(dxfC, deg)
                    DXFFunctions.shiftYDxfFab(dxfH, deg)
                    deg = 0
                End If

                'shift panel so that the leftmost point meets the y axis
                If dxfp(3).X < dxfp(2).X Then deg = -dxfp(3).X
                dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.ShiftX(p, deg))
                dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.ShiftX(p, deg))
                DXFFunctions.shiftXDxfFab(dxfO, deg)
                DXFFunctions.shiftXDxfFab(dxfC, deg)
                DXFFunctions.shiftXDxfFab(dxfH, deg)
                deg = 0

            Else    'other side has taper
                ' -90° branch, used only for a left-only plumb: the right edge is marked X and the
                ' bottom Y.
                axisR = "X"
                axisB = "Y"
                'rotate panel into horizontal alignment
                Dim deg As Double = -Math.PI / 2 '-90 degrees
                dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.Rotate(p, deg))
                dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.Rotate(p, deg))
                DXFFunctions.rotateDxfFab(dxfC, deg)
                DXFFunctions.rotateDxfFab(dxfH, deg)
                DXFFunctions.rotateDxfFab(dxfO, deg)

                'shift panel so that the bottom left corner of panel meets the x axis
                deg = 0
                If dxfp(4).Y < dxfp(1).Y Then deg = -dxfp(4).Y
                dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.ShiftY(p, deg))
                dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.ShiftY(p, deg))
                DXFFunctions.shiftYDxfFab(dxfC, deg)
                DXFFunctions.shiftYDxfFab(dxfH, deg)
                DXFFunctions.shiftYDxfFab(dxfO, deg)
                deg = 0

                'shift panel so that the bottom left corner of panel meets the y axis
                If dxfp(4).X < 0 Then deg = -dxfp(4).X
                dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.ShiftX(p, deg))
                dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.ShiftX(p, deg))
                DXFFunctions.shiftXDxfFab(dxfO, deg)
                DXFFunctions.shiftXDxfFab(dxfC, deg)
                DXFFunctions.shiftXDxfFab(dxfH, deg)
                deg = 0

                'shift panel so that the leftmost point meets the y axis
                If dxfp(1).X < 0 Then deg = -dxfp(1).X
                dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.ShiftX(p, deg))
                dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.ShiftX(p, deg))
                DXFFunctions.shiftXDxfFab(dxfO, deg)
                DXFFunctions.shiftXDxfFab(dxfC, deg)
                DXFFunctions.shiftXDxfFab(dxfH, deg)
                deg = 0
            End If
        ElseIf PanelWidth > PanelHeight Then
            'example #125658   add on the label for the length of the glass
            axisB = "X"
            ' Wide panels are not turned onto their side. The bottom is marked X and the left edge
            ' Y.
            axisL = "Y"
            Dim deg As Double

            'rotate panel so that shortest side is on left
            If LevelBtm <> 0 Then
                deg = DXFFunctions.Angle(dxfp(1), dxfp(4))
                dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.Rotate(p, deg))
                dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.Rotate(p, deg))
                DXFFunctions.rotateDxfFab(dxfO, deg)
                DXFFunctions.rotateDxfFab(dxfC, deg)
                DXFFunctions.rotateDxfFab(dxfH, deg)
                deg = 0
            End If

            'shift panel so that the leftmost point meets the y axis
            If dxfp(1).X < 0 Then deg = -dxfp(1).X
            dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.ShiftX(p, deg))
            dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.ShiftX(p, deg))
            DXFFunctions.shiftXDxfFab(dxfC, deg)
            DXFFunctions.shiftXDxfFab(dxfO, deg)
            DXFFunctions.shiftXDxfFab(dxfH, deg)
            deg = 0

            'shift panel so that the bottom left corner of panel meets the y axis
            If dxfp(2).X < 0 Then deg = -dxfp(2).X
            dxfp = Array.ConvertAll(dxfp, Function(p) DXFFunctions.ShiftX(p, deg))
            dxfR = Array.ConvertAll(dxfR, Function(p) DXFFunctions.ShiftX(p, deg))
            DXFFunctions.shiftXDxfFab(dxfC, deg)
            DXFFunctions.shiftXDxfFab(dxfO, deg)
            DXFFunctions.shiftXDxfFab(dxfH, deg)
            deg = 0
        End If

        ''' clear axis labels if there is taper
        If TaperTL <> "" Or TaperTR <> "" Then clearAxis()

        ' if there is no fab for a particular side, there is no reason to do that side
        If dxfH.Length = 0 And dxfC.Length = 0 And dxfO.Length = 0 And Radius = 0 Then clearAxis()

        'shower guard do not need a ladder axis
        If InStr(GlassColor, "Shower Guard") > 0 Then clearAxis()
    End Sub

    'determines hinge fabrication points for dxf file
    Private Sub setHingeDXF()
        Dim fab As PointF
        For i = 0 To UBound(mHinges)
            If mHinges(i).mHingeLocation = PanelEdges.LeftEdge And mHinges(i).mOffsetFrom = PanelEdges.BtmEdge Then
                ' Only left-edge hinges get DXF points, so hinges on other edges are left out of
                ' the file. The first point passed is the corner the offset is measured from.
                fab = DXFFunctions.AlongE(dxfp(1), dxfp(2), mHinges(i).mHingeOffset)
                addDXFHinge(fab, DXFFab.side.left, CInt(mHinges(i).mFabDetail))

            ElseIf mHinges(i).mHingeLocation = PanelEdges.LeftEdge And mHinges(i).mOffsetFrom = PanelEdges.TopEdge Then
                fab = DXFFunctions.AlongE(dxfp(2), dxfp(1), mHinges(i).mHingeOffset)
                addDXFHinge(fab, DXFFab.side.left, CInt(mHinges(i).mFabDetail))

            End If
        Next
    End Sub

    'determines clamp fabrication points for dxf file
    Private Sub setClampDXF()
        Dim fab As PointF
        'clamps
        For i = 0 To UBound(mClamps)
            If mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                ' The first point passed is the corner named by mOffsetFrom. When the From edge
                ' flips, the same offset is measured from the opposite end of the edge.
                fab = DXFFunctions.AlongE(dxfp(1), dxfp(4), mClamps(i).mHardwareOffset)
                addDXFClamp(fab, DXFFab.side.bottom, CInt(mClamps(i).mFabDetail))

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                fab = DXFFunctions.AlongE(dxfp(4), dxfp(1), mClamps(i).mHardwareOffset)
                addDXFClamp(fab, DXFFab.side.bottom, CInt(mClamps(i).mFabDetail))

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                fab = DXFFunctions.AlongE(dxfp(1), dxfp(2), mClamps(i).mHardwareOffset)
                addDXFClamp(fab, DXFFab.side.left, CInt(mClamps(i).mFabDetail))

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                fab = DXFFunctions.AlongE(dxfp(2), dxfp(1), mClamps(i).mHardwareOffset)
                addDXFClamp(fab, DXFFab.side.left, CInt(mClamps(i).mFabDetail))

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.LeftEdge Then
                fab = DXFFunctions.AlongE(dxfp(2), dxfp(3), mClamps(i).mHardwareOffset)
                addDXFClamp(fab, DXFFab.side.top, CInt(mClamps(i).mFabDetail))

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.TopEdge And mClamps(i).mOffsetFrom = PanelEdges.RightEdge Then
                fab = DXFFunctions.AlongE(dxfp(3), dxfp(2), mClamps(i).mHardwareOffset)
                addDXFClamp(fab, DXFFab.side.top, CInt(mClamps(i).mFabDetail))

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.TopEdge Then
                fab = DXFFunctions.AlongE(dxfp(3), dxfp(4), mClamps(i).mHardwareOffset)
                addDXFClamp(fab, DXFFab.side.right, CInt(mClamps(i).mFabDetail))

            ElseIf mClamps(i).mHardwareLocation = PanelEdges.RightEdge And mClamps(i).mOffsetFrom = PanelEdges.BtmEdge Then
                fab = DXFFunctions.AlongE(dxfp(4), dxfp(3), mClamps(i).mHardwareOffset)
                addDXFClamp(fab, DXFFab.side.right, CInt(mClamps(i).mFabDetail))

            End If

        Next
    End Sub

    'determines miscellaneous fab holes points for dxf file
    Private Sub setHolesDXF()
        Dim fab As PointF
        Dim hole(4) As String

        'handle
        hole(1) = mHandles.mHoleSize
        hole(2) = 0
        hole(3) = 0
        hole(4) = 0

        ' Right-edge handle holes are placed only for a Niagara panel with a right-edge handle.
        ' Every other case uses the left edge, matching drawHandle.
        If _niagara And mHandles.mHandleLocation = PanelEdges.RightEdge Then
            If mHandles.mHandleFromEdge > 0 And mHandles.mHandleFromBtm > 0 Then
                fab = DXFFunctions.AlongE(dxfp(4), dxfp(3), mHandles.mHandleFromBtm)
                hole(0) = mHandles.mHandleFromEdge
                addDXFOther(fab, DXFFab.side.right, Join(hole, ", "))
            End If
            If mHandles.mHandleSpan > 0 Then
                ' Example: FromBtm 36, Span 8, FromEdge 3 and TbarSpan 4 give holes 36 up and 3
                ' in, 44 up and 3 in, and a t-bar hole 44 up and 7 in.
                fab = DXFFunctions.AlongE(dxfp(4), dxfp(3), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                hole(0) = mHandles.mHandleFromEdge
                addDXFOther(fab, DXFFab.side.right, Join(hole, ", "))
            End If
            If mHandles.mTbarSpan > 0 Then
                fab = DXFFunctions.AlongE(dxfp(4), dxfp(3), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                hole(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
                addDXFOther(fab, DXFFab.side.right, Join(hole, ", "))
            End If

        Else    'left handles
            If mHandles.mHandleFromEdge > 0 And mHandles.mHandleFromBtm > 0 Then
                fab = DXFFunctions.AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm)
                hole(0) = mHandles.mHandleFromEdge
                addDXFOther(fab, DXFFab.side.left, Join(hole, ", "))
            End If
            If mHandles.mHandleSpan > 0 Then
                fab = DXFFunctions.AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                hole(0) = mHandles.mHandleFromEdge
                addDXFOther(fab, DXFFab.side.left, Join(hole, ", "))
            End If
            If mHandles.mTbarSpan > 0 Then
                fab = DXFFunctions.AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                hole(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
                addDXFOther(fab, DXFFab.side.left, Join(hole, ", "))
            End If
        End If

        ''Euro holes
        If mEuroHoles.mBtmHole > 0 Then

            hole(1) = mEuroHoles.mBtmHole
            '''top set
            fab = DXFFunctions.AlongE(dxfp(2), dxfp(3), mEuroHoles.mLeftEdge)
            ' The bottom Euro pair sits TopDist + BtmDist in from the top edge, one at LeftEdge
            ' from the left end and one at RightEdge from the right end. Both are placed whenever
            ' mBtmHole is set. The top set below places each side only when its offset is above
            ' zero.
            hole(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(fab, DXFFab.side.top, Join(hole, ", "))

            fab = DXFFunctions.AlongE(dxfp(3), dxfp(2), mEuroHoles.mRightEdge)
            hole(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(fab, DXFFab.side.top, Join(hole, ", "))
        End If
        If mEuroHoles.mTopHole > 0 Then
            hole(1) = mEuroHoles.mTopHole
            If mEuroHoles.mLeftEdge > 0 Then
                fab = DXFFunctions.AlongE(dxfp(2), dxfp(3), mEuroHoles.mLeftEdge)
                hole(0) = mEuroHoles.mTopDist
                addDXFOther(fab, DXFFab.side.top, Join(hole, ", "))
            End If

            If mEuroHoles.mRightEdge > 0 Then
                fab = DXFFunctions.AlongE(dxfp(3), dxfp(2), mEuroHoles.mRightEdge)
                hole(0) = mEuroHoles.mTopDist
                addDXFOther(fab, DXFFab.side.top, Join(hole, ", "))
            End If
        End If
    End Sub

    Private Sub addDXFClamp(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim tmp As Integer = UBound(dxfC) + 1
        ReDim Preserve dxfC(tmp)
        dxfC(tmp) = New DXFFab(location, direction, detail)
    End Sub

    Private Sub addDXFHinge(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim tmp As Integer = UBound(dxfH) + 1
        ReDim Preserve dxfH(tmp)
        dxfH(tmp) = New DXFFab(location, direction, detail)
    End Sub

    Private Sub addDXFOther(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim tmp As Integer = UBound(dxfO) + 1
        ReDim Preserve dxfO(tmp)
        dxfO(tmp) = New DXFFab(location, direction, detail)
    End Sub

#End Region

    ''''creation of the dxf file to be imported into Auto table saw
    Public Sub BuildDXF(ByRef File As String, ByVal show As Boolean)
        ' Tapered panels never get a DXF; a text note is written instead. File is ByRef, so the
        ' caller gets the path with the suffix that was actually written.
        If TaperTL = "" And TaperTR = "" Then
            DxfPanelPoints()

            ' A panel with no fab and no radius gets a note file instead of a DXF.
            If dxfH.Length > 0 Or dxfC.Length > 0 Or dxfO.Length > 0 Or Radius > 0 Then
                StartDXF(File)
                AddDXF_Entity(DXF_Panel(dxfp))
                If Radius > 0 Then AddDXF_Entity(DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))

                For i = 0 To UBound(dxfH)
                    ' Hinges and clamps carry the detail number as text and are looked up here.
                    ' Other holes already carry their detail string.
                    AddDXF_Entity(DXF_Hinge(dxfH(i).fabDirection, dxfH(i).fabLocation, getCutoutDetails(CInt(dxfH(i).fabDetail))))
                Next
                For i = 0 To UBound(dxfC)
                    AddDXF_Entity(DXF_Clamp(dxfC(i).fabDirection, dxfC(i).fabLocation, getCutoutDetails(CInt(dxfC(i).fabDetail)), dxfC(i).OriginalSide))
                Next
                For i = 0 To UBound(dxfO)
                    AddDXF_Entity(DXF_Clamp(dxfO(i).fabDirection, dxfO(i).fabLocation, dxfO(i).fabDetail, dxfO(i).OriginalSide))
                Next
                CompleteDXf(show)

            Else    'no dxf needed

                File = File & "_Not_Needed.txt"
                ' Writing to an existing path replaces that file.
                Using sw As System.IO.StreamWriter = New System.IO.StreamWriter(File)
                    sw.WriteLine("This panel has no fabricaton.")
                    sw.WriteLine("")
                    sw.WriteLine("DXF file is not needed.")
                End Using
                ' Opens the note in the program registered for .txt files.
                If show Then openLink(File)
            End If


        Else    'needs to be done manually
            File = File & "_DRAW_MANUALLY.txt"
            Using sw As System.IO.StreamWriter = New System.IO.StreamWriter(File)
                sw.WriteLine("This panel has tapered outages.")
                sw.WriteLine("")
                sw.WriteLine("DXF file will need to be created manually.")
            End Using
            If show Then openLink(File)

        End If
    End Sub

End Class
