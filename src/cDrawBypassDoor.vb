''' <summary>
''' Draws a bypass or Euro style glass door panel, decides whether its size and hardware match a
''' stock part, reports glass, hole, polish and size figures, and writes a DXF cutting file.
''' DrawPanel runs the stock check first, then DxfPanelPoints, which builds the corner, arc, clamp
''' and hole positions and the axis labels that the later drawDimensions call reads. Those positions
''' live in shared arrays that every rotation and shift moves together, so holes stay in place on
''' the glass. The count properties recompute hol_Count and hol_Min on every read, and BuildDXF
''' rebuilds the points itself before writing.
''' </summary>
Public Class cDrawBypassDoor
    Inherits cDrawHingeDoor

    ''' <summary>
    ''' Cache of the last glassSqFoot result; the property recomputes it on each read.
    ''' </summary>
    Private glassSqFt As Single
    ''' <summary>
    ''' Recomputed from scratch by calcHolCount_Fab_Count on each read of holeCount or holeMin, so
    ''' AddHandleFab's increments only last until then.
    ''' </summary>
    Private hol_Count As Integer
    Private drPanel As String
    ''' <summary>
    ''' Smallest edge-to-hole-rim distance found so far; 0 means no hole has been recorded yet.
    ''' </summary>
    Private hol_Min As Single
    ''' <summary>
    ''' Panel corners in indices 1 to 4: bottom-left, top-left, top-right, bottom-right before
    ''' rotation.
    ''' </summary>
    Private dxfp(4) As PointF
    ''' <summary>
    ''' Clamp, hinge and other (hole) fabrication entries; declared with upper bound -1, so they
    ''' start empty and grow by one per add.
    ''' </summary>
    Private dxfC(-1) As DXFFab
    Private dxfH(-1) As DXFFab
    Private dxfO(-1) As DXFFab
    ''' <summary>
    ''' Three points of the radiused corner in indices 1 to 3: on the side edge, the arc centre, and
    ''' on the top edge.
    ''' </summary>
    Private dxfR(3) As PointF
    ''' <summary>
    ''' Axis labels for each edge, set by the rotate routines and passed to drawDimensions; an empty
    ''' string means no label.
    ''' </summary>
    Private axisT As String = ""
    Private axisR As String = ""
    Private axisB As String = ""
    Private axisL As String = ""
    ''' <summary>
    ''' Records which rotate routine ran last, so BuildDXF can order the arc points to match.
    ''' </summary>
    Private rotateLeft As Boolean

    Sub DrawPanel(ByRef grf As Graphics, Optional ByVal panel As Integer = 1)
        ' The Integer panel number is stored as text and read back through doorPanel.
        drPanel = panel
        ' The general stock check runs first; framed and semi-frameless types then replace its
        ' result with their own check, which also sets GlassThick and StockDoorPart.
        StockDoor = isStockDoor()
        If DoorType = doorTypes.FramedBP Then StockDoor = isFramedBP()

        If DoorType = doorTypes.SemiFL14BP Then StockDoor = is14SemiFl_Bypass()
        If DoorType = doorTypes.SemiFL38BP Then StockDoor = is38SemiFl_Bypass()

        ' Points must be built before drawing, because drawDimensions reads the axis labels that
        ' DxfPanelPoints sets.
        DxfPanelPoints()
        GlassInfo(grf, Me)
        DoTopDown(grf, Me)
        drawBasicDoor(grf)
        drawDetailDoor(grf)
        drawDimensions(grf, axisT, axisR, axisB, axisL)
        drawOutages(grf)
        drawClamps(grf)
        drawHandle(grf)
        drawEuro(grf)
        ' The Else belongs to the inner If: with the default option, a left hinge marks det(5),
        ' and any other hinge marks det(4) with the extra flag set.
        If BugOption = mShowerUnit.BugOptions.default Then If HingeLocation = mShowerUnit.PanelEdges.LeftEdge Then BugMark(grf, det(5)) Else BugMark(grf, det(4), True)
        ' The opposite option flips the test, so a right hinge marks det(5) and any other hinge
        ' marks det(4).
        If BugOption = mShowerUnit.BugOptions.oposite Then If HingeLocation = mShowerUnit.PanelEdges.RightEdge Then BugMark(grf, det(5)) Else BugMark(grf, det(4), True)
    End Sub

    Private Sub drawClamps(ByRef grf As Graphics)
        For Each c As mShowerUnit.pnlHardwareParam In mClamps
            ' An offset counts from the start of its edge when measured from the top or left edge;
            ' otherwise it counts from the bottom or right end.
            Dim fromStart As Boolean = c.mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Or c.mOffsetFrom = mShowerUnit.PanelEdges.LeftEdge
            Select Case c.mHardwareLocation
                ' Each edge passes its own length: the right edge uses rightHeight, the left
                ' PanelHeight, the top topWidth and the bottom PanelWidth.
                Case mShowerUnit.PanelEdges.RightEdge : drawClampVertNew(grf, rightHeight, c.mHardwareOffset, det(4), det(2), False, fromStart, c.mFabDetail)
                Case mShowerUnit.PanelEdges.LeftEdge : drawClampVertNew(grf, PanelHeight, c.mHardwareOffset, det(5), det(1), True, fromStart, c.mFabDetail)
                Case mShowerUnit.PanelEdges.TopEdge : drawClampHorzNew(grf, topWidth, c.mHardwareOffset, det(1), det(2), True, fromStart, c.mFabDetail)
                Case mShowerUnit.PanelEdges.BtmEdge : drawClampHorzNew(grf, PanelWidth, c.mHardwareOffset, det(5), det(4), False, fromStart, c.mFabDetail)
            End Select
        Next
    End Sub

    Public Sub AddHandleFab(ByVal mlocation As mShowerUnit.PanelEdges, ByVal mSpan As Single, ByVal mEdge As Single, ByVal mBottom As Single, ByVal mTbar As Single, ByVal mHole As Single)
        ' A zero edge distance means no handle, so the call changes nothing, not even the hole
        ' count.
        If mEdge = 0 Then Return
        mHandles.mHandleLocation = mlocation
        mHandles.mHandleSpan = mSpan
        mHandles.mHandleFromEdge = mEdge
        mHandles.mHandleFromBtm = mBottom
        mHandles.mTbarSpan = mTbar
        mHandles.mHoleSize = mHole
        ' One hole for the handle itself, plus one for a second hole at the span and one for a
        ' T-bar.
        hol_Count += 1
        If mSpan > 0 Then hol_Count += 1
        If mTbar > 0 Then hol_Count += 1
    End Sub

    ''' <summary>
    ''' Returns True only for clear 3/8 glass with no out-of-square values, the preferred handle
    ''' layout and one of the listed sizes. StockDoorPart is cleared first, so a failed check leaves
    ''' it empty.
    ''' </summary>
    Private Function isStockDoor() As Boolean
        StockDoorPart = ""
        ' An early False return skips the database lookup, so FabStockDoor keeps its previous
        ' value.
        If GlassColor <> "Clear" Then Return False
        If GlassThick <> "3/8" Then Return False
        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False
        Dim HandlePref As Double
        ' The preferred handle height centres the handle span on half the door height. Above
        ' 79.5625 a fixed 39.78125 is used instead of half the height. For a 71.5 door with an 8
        ' span: half is 35.75, minus 4, so the handle must sit 31.75 from the bottom.
        If PanelHeight > 79.5625 Then
            HandlePref = RoundUp16(39.78125) - mHandles.mHandleSpan / 2
        Else
            ' A height of 0 or less leaves HandlePref at 0, so only a handle at 0 from the bottom
            ' can pass.
            If PanelHeight > 0 Then HandlePref = RoundUp16(PanelHeight / 2) - mHandles.mHandleSpan / 2
        End If
        If HandlePref <> mHandles.mHandleFromBtm Then Return False
        If mHandles.mHandleSpan <> 8 Then Return False
        ' The 82 inch door must carry a 20 inch T-bar, and every other height must have none.
        If PanelHeight = 82 And mHandles.mTbarSpan <> 20 Then Return False
        If PanelHeight <> 82 And mHandles.mTbarSpan <> 0 Then Return False
        If mHandles.mHoleSize <> 0.4375 Then Return False
        Dim correctSize As Boolean = False
        If PanelWidth = 28 AndAlso PanelHeight = 71.5 Then StockDoorPart = "G-38CL28X7108P" : correctSize = True
        If PanelWidth = 28 AndAlso PanelHeight = 75.5 Then StockDoorPart = "G-38CL28X7508P" : correctSize = True
        If PanelWidth = 28 AndAlso PanelHeight = 79.5 Then StockDoorPart = "G-38CL28X7908P" : correctSize = True
        If PanelWidth = 30 AndAlso PanelHeight = 71.5 Then StockDoorPart = "G-38CL30X7108P" : correctSize = True
        If PanelWidth = 30 AndAlso PanelHeight = 75.5 Then StockDoorPart = "G-38CL30X7508P" : correctSize = True
        If PanelWidth = 30 AndAlso PanelHeight = 79.5 Then StockDoorPart = "G-38CL30X7908P" : correctSize = True
        If PanelWidth = 28 AndAlso PanelHeight = 82 Then StockDoorPart = "G-38CL28X82P" : correctSize = True
        ' The lookup runs even when no size matched, with StockDoorPart still empty.
        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)
        Return correctSize
    End Function

    Private Function isFramedBP() As Boolean
        StockDoorPart = ""
        ' GlassThick is overwritten here for every framed bypass door, even when a later test
        ' returns False: 1/4 for Satin Etched or Low Iron, otherwise 3/16.
        GlassThick = "3/16"
        If GlassColor = "Satin Etched" Then GlassThick = "1/4"
        If GlassColor = "Low Iron" Then GlassThick = "1/4"
        ' Unlike isStockDoor, glass color does not cause a False return here; an unlisted color
        ' only fails the size match below.
        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False
        Dim correctSize As Boolean = False
        If GlassColor = "Clear" Then
            If PanelWidth = 28 AndAlso PanelHeight = 50 Then StockDoorPart = "G-532CL28X50" : correctSize = True
            If PanelWidth = 28 AndAlso PanelHeight = 59 Then StockDoorPart = "G-532CL28X59" : correctSize = True
            If PanelWidth = 27 AndAlso PanelHeight = 66 Then StockDoorPart = "G-532CL27X66" : correctSize = True
            If PanelWidth = 28 AndAlso PanelHeight = 66 Then StockDoorPart = "G-532CL28X66" : correctSize = True
            If PanelWidth = 27 AndAlso PanelHeight = 71 Then StockDoorPart = "G-532CL27X71" : correctSize = True
            If PanelWidth = 28 AndAlso PanelHeight = 71 Then StockDoorPart = "G-532CL28X71" : correctSize = True
            If PanelWidth = 28 AndAlso PanelHeight = 75 Then StockDoorPart = "G-532CL28X75" : correctSize = True
        ElseIf GlassColor = "Pattern 62" Then
            If PanelWidth = 28 AndAlso PanelHeight = 71 Then StockDoorPart = "G-532OB28X71" : correctSize = True
        End If
        ' FabStockDoor may already be True from isStockDoor, which DrawPanel calls first. The
        ' lookup runs again here, so that value is replaced.
        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)
        ' A stock size that is fabbed or norrevo keeps 3/16 and loses its first five characters, so
        ' "G-532CL28X50" becomes "CL28X50". A stock size that is neither drops to 5/32.
        If correctSize And (FabStockDoor Or norrevo) Then
            GlassThick = "3/16" : StockDoorPart = Mid(StockDoorPart, 6)
        ElseIf correctSize Then
            GlassThick = "5/32"
        End If
        Return correctSize
    End Function

    Private Function is14SemiFl_Bypass() As Boolean
        ' StockDoorPart is cleared first so a failed check leaves no part number.
        StockDoorPart = ""
        If GlassColor <> "Clear" Then Return False
        ' GlassThick is set only after the color test passes, so non-clear glass keeps its
        ' incoming thickness.
        GlassThick = "1/4"
        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False
        ' Stock semi-frameless doors carry only a 24 inch T-bar, 3 inches from the edge, centred
        ' on the door height. For a 61.375 door the handle must sit exactly 30.6875 from the
        ' bottom.
        If mHandles.mTbarSpan <> 24 Then Return False
        If mHandles.mHandleSpan <> 0 Then Return False
        If mHandles.mHandleFromEdge <> 3 Then Return False
        If mHandles.mHandleFromBtm <> PanelHeight / 2 Then Return False
        If mHandles.mHoleSize <> 0.4375 Then Return False
        Dim correctSize As Boolean = False
        If PanelWidth = 30 AndAlso PanelHeight = 61.375 Then StockDoorPart = "G-14CL30X6138" : correctSize = True
        If PanelWidth = 30 AndAlso PanelHeight = 68.375 Then StockDoorPart = "G-14CL30X6838" : correctSize = True
        If PanelWidth = 30 AndAlso PanelHeight = 73.375 Then StockDoorPart = "G-14CL30X7338" : correctSize = True
        If PanelWidth = 30 AndAlso PanelHeight = 77.375 Then StockDoorPart = "G-14CL30X7738" : correctSize = True
        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)
        ' Mid from position 5 drops the first four characters, so "G-14CL30X6138" becomes
        ' "CL30X6138"; thickness is left at 1/4 in either case.
        If correctSize And (FabStockDoor Or norrevo) Then StockDoorPart = Mid(StockDoorPart, 5)
        Return correctSize
    End Function

    Private Function is38SemiFl_Bypass() As Boolean
        StockDoorPart = ""
        If GlassColor <> "Clear" Then Return False
        ' Same rules as the 1/4 version, plus the 81.375 height; a matched fabbed or norrevo part
        ' also loses its first four characters.
        GlassThick = "3/8"
        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False
        If mHandles.mTbarSpan <> 24 Then Return False
        If mHandles.mHandleSpan <> 0 Then Return False
        If mHandles.mHandleFromEdge <> 3 Then Return False
        If mHandles.mHandleFromBtm <> PanelHeight / 2 Then Return False
        If mHandles.mHoleSize <> 0.4375 Then Return False
        Dim correctSize As Boolean = False
        If PanelWidth = 30 AndAlso PanelHeight = 61.375 Then StockDoorPart = "G-38CL30X6138" : correctSize = True
        If PanelWidth = 30 AndAlso PanelHeight = 68.375 Then StockDoorPart = "G-38CL30X6838" : correctSize = True
        If PanelWidth = 30 AndAlso PanelHeight = 73.375 Then StockDoorPart = "G-38CL30X7338" : correctSize = True
        If PanelWidth = 30 AndAlso PanelHeight = 77.375 Then StockDoorPart = "G-38CL30X7738" : correctSize = True
        If PanelWidth = 30 AndAlso PanelHeight = 81.375 Then StockDoorPart = "G-38CL30X8138" : correctSize = True
        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)
        If correctSize And (FabStockDoor Or norrevo) Then StockDoorPart = Mid(StockDoorPart, 5)
        Return correctSize
    End Function

    ReadOnly Property doorPanel() As String
        Get
            Return drPanel
        End Get
    End Property

    ReadOnly Property panelName() As String
        Get
            Return "Euro/Bypass Door"
        End Get
    End Property

    ReadOnly Property glassWeight() As Single
        Get
            ' Weight is the billed square footage, with its 3 sq ft floor, times the
            ' per-square-foot weight for the current thickness, rounded to two places.
            Dim amt As Single = glassSqFoot * SqFtWeight(GlassThick)
            Return Math.Round(amt, 2)
        End Get
    End Property

    ReadOnly Property glassSqFoot() As Single
        Get
            ' Uses the larger of each pair of opposite sides after RoundUpEven, divided by 144 to
            ' turn square inches into square feet.
            glassSqFt = CType(RoundUpEven(maxWidth()) * RoundUpEven(maxHeight()) / 144, Single)
            ' Small panels are billed at 3 sq ft at least; rounded sides of 12 by 24 give 288 /
            ' 144 = 2, which becomes 3.
            If glassSqFt < 3 Then glassSqFt = 3
            Return Math.Round(glassSqFt, 2)
        End Get
    End Property

    ReadOnly Property notchSqFoot() As Single
        Get
            Return 0

        End Get
    End Property

    ReadOnly Property holeMin() As Single
        Get
            ' Each read recomputes the hole figures from the current handle, clamp and Euro hole
            ' settings.
            calcHolCount_Fab_Count()
            Return hol_Min

        End Get
    End Property

    Private Sub setsSmallest(ByVal edge As Single, ByVal diam As Single)
        ' The distance kept is from the edge to the near rim of the hole: edge 3 with a 0.4375
        ' hole gives 3 - 0.21875 = 2.78125.
        Dim newHole As Single = edge - (diam / 2)
        ' Because 0 marks "unset", a hole whose rim falls exactly on the edge leaves hol_Min at 0
        ' and the next hole replaces it.
        If hol_Min = 0 Then hol_Min = newHole
        If newHole < hol_Min Then
            hol_Min = newHole
        End If
    End Sub

    Private Sub setSmallestFromFabDetail(ByVal detail As mShowerUnit.cutoutDetails)
        ' The detail text holds comma-space separated numbers, the same layout setHolesDXF builds:
        ' edge distance, hole size, then three more values. A text with fewer than five fields, or
        ' non-numeric fields, throws here.
        Dim str() As String = Split(getCutoutDetails(detail), ", ")
        ' Details whose fifth value is positive are left out of the smallest-distance search.
        If CType(str(4), Double) > 0 Then Return
        setsSmallest(CType(str(0), Single), CType(str(1), Single))
    End Sub

    Private Sub calcHolCount_Fab_Count()
        hol_Count = 0
        hol_Min = 0
        ' The handle hole counts only when both its bottom and edge distances are set.
        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then hol_Count = 1 : setsSmallest(mHandles.mHandleFromEdge, mHandles.mHoleSize)
        If mHandles.mHandleSpan > 0 Then hol_Count += 1
        ' The T-bar hole is measured from the far side: top width 28, T-bar 20 and edge 3 give 5,
        ' minus half of a 0.4375 hole, 4.78125.
        If mHandles.mTbarSpan > 0 Then hol_Count += 1 : setsSmallest(topWidth() - mHandles.mTbarSpan - mHandles.mHandleFromEdge, mHandles.mHoleSize)
        For i As Integer = 0 To UBound(mClamps)
            ' HNG_2O clamps add two holes and HNG_1O one; every clamp, counted or not, still goes
            ' through the smallest-distance check.
            If mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.HNG_2O Then
                hol_Count += 2
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.HNG_1O Then
                hol_Count += 1
            End If
            setSmallestFromFabDetail(mClamps(i).mFabDetail)
        Next
        ' A set bottom distance counts four Euro holes; without it, each Euro edge offset that is
        ' set adds one hole.
        If mEuroHoles.mBtmDist > 0 Then hol_Count += 4
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mLeftEdge > 0 Then hol_Count += 1
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mRightEdge > 0 Then hol_Count += 1
        ' Only the top Euro hole feeds the smallest-distance check.
        If mEuroHoles.mTopDist > 0 Then setsSmallest(mEuroHoles.mTopDist, mEuroHoles.mTopHole)
    End Sub

    ReadOnly Property holeCount() As Integer
        Get
            calcHolCount_Fab_Count()
            Return hol_Count
        End Get
    End Property

    ReadOnly Property cornerNotch() As Integer
        Get
            Dim settit As Integer = 0
            Return settit
        End Get
    End Property

    ReadOnly Property k_Count() As Integer
        Get
            ' One count per tapered side, from 0 to 2.
            If TaperHL > 0 And TaperHR > 0 Then
                Return 2
            ElseIf TaperHL > 0 Or TaperHR > 0 Then
                Return 1
            End If
            Return 0
        End Get
    End Property

    ReadOnly Property polishInch() As Integer
        Get
            ' Swiped edges are not polished, so they report 0.
            If EdgeWork = mShowerUnit.edgeWork.Swiped Then Return 0
            Dim amt As Integer
            ' Perimeter of the rectangle from rounded top width and left height; hand-polished
            ' lengths come off, and the radius arc is then added.
            amt = RoundUpEven(topWidth()) * 2 + RoundUpEven(PanelHeight) * 2
            amt -= HandPolish
            ' The quarter-circle arc, π × Radius / 2, is 6.28 for a radius of 4; storing the sum
            ' in the Integer rounds it to a whole number.
            amt += cDbl(Math.PI * Radius * 0.5)
            Return RoundUpEven(amt)

        End Get
    End Property

    ReadOnly Property outOfSquare() As Integer
        Get
            ' A panel with any tapered top is cut by hand, which takes precedence over the
            ' out-of-square flag.
            If HandCut > 0 Then Return 0
            Dim ang As Integer
            ' Any plumb or level offset marks the panel as out of square, reported as 1, not as a
            ' count.
            If PlumbL <> 0 Or PlumbR <> 0 Or LevelBtm <> 0 Then ang = 1
            If LevelTop <> 0 Then ang = 1
            Return ang
        End Get
    End Property

    ReadOnly Property HandPolish() As Integer
        Get
            If EdgeWork = mShowerUnit.edgeWork.Swiped Then Return 0
            Dim amt As Integer
            ' Each tapered top corner adds one full rounded panel height of hand polishing.
            If TaperTL <> "" Then amt += RoundUpEven(PanelHeight)
            If TaperTR <> "" Then amt += RoundUpEven(PanelHeight)
            If Radius > 0 Then amt += cDbl(Math.PI * Radius * 0.5)
            Return RoundUpEven(amt)

        End Get
    End Property

    ReadOnly Property HandCut() As Integer
        Get
            Dim amt As Integer
            ' One hand cut per tapered top corner, so 0 to 2.
            If TaperTL <> "" Then amt += 1
            If TaperTR <> "" Then amt += 1
            Return amt
        End Get
    End Property

    ReadOnly Property nonStd_Cutouts() As Integer
        Get
            Dim amt As Integer = 0
            For i As Integer = 0 To UBound(Cutouts)
                Dim txt As String = Cutouts(i).Detail
                ' Each cutout's detail text is checked against its looked-up detail values; each
                ' one that is not standard adds one.
                Dim stdCutout As Boolean = isStandardCutoutDetail(txt, getCutoutDetails(txt))
                If Not stdCutout Then amt += 1
            Next
            Return amt
        End Get
    End Property
    ReadOnly Property oversize() As Integer
        Get
            ' Oversize is a 0 or 1 flag at 45 sq ft or more, using the same rounded, floored area
            ' as glassSqFoot.
            If glassSqFoot >= 45 Then Return 1
            Return 0
        End Get
    End Property

    ReadOnly Property oversizeNORREVO() As Boolean
        Get
            ' Uses the larger of bottom and top width and the larger of left and right height.
            Dim w As Single = IIf(PanelWidth > topWidth(), PanelWidth, topWidth())
            Dim h As Single = IIf(PanelHeight > rightHeight(), PanelHeight, rightHeight())
            ' Oversize when one side exceeds 84 and the other exceeds 78 in either orientation: 80
            ' by 85 is oversize, 80 by 80 is not.
            If w > 78 And h > 84 Then Return True
            If w > 84 And h > 78 Then Return True
            Return False
        End Get
    End Property

    ReadOnly Property oversizeTruck() As Boolean
        Get
            Dim w As Single = IIf(PanelWidth > topWidth(), PanelWidth, topWidth())
            Dim h As Single = IIf(PanelHeight > rightHeight(), PanelHeight, rightHeight())
            ' Both dimensions must exceed 75; 76 by 74 is not oversize.
            If w > 75 And h > 75 Then Return True
            Return False
        End Get

    End Property
    ReadOnly Property Radiused() As Integer
        Get
            If Radius > 0 Then Return 1
            Return 0
        End Get
    End Property
    ReadOnly Property maxWidth() As Single
        Get
            ' Returns the wider of the bottom and top edges; equal widths return PanelWidth.
            If PanelWidth >= topWidth() Then Return PanelWidth
            If topWidth() > PanelWidth Then Return topWidth()
            Return 0
        End Get
    End Property
    ReadOnly Property maxHeight() As Single
        Get
            ' Returns the taller of the left and right edges; equal heights return PanelHeight.
            If PanelHeight >= rightHeight() Then Return PanelHeight
            If rightHeight() > PanelHeight Then Return rightHeight()
            Return 0
        End Get
    End Property

    ReadOnly Property shape() As String
        Get
            ' Any out-of-square, hinge taper or unequal opposite side gives an empty shape; only a
            ' true rectangle reports "0".
            If PlumbL <> 0 Then Return ""
            If PlumbR <> 0 Then Return ""
            If LevelBtm <> 0 Then Return ""
            If LevelTop <> 0 Then Return ""
            If TaperHR > 0 Or TaperHL > 0 Then Return ""
            If PanelWidth = topWidth() And rightHeight() = PanelHeight Then
                Return "0"
            End If
            Return ""
        End Get
    End Property

    ReadOnly Property gtEdgework() As String
        Get
            ' PALL when there is any machine or hand polishing, SEAM otherwise, which includes
            ' every Swiped panel.
            If polishInch + HandPolish > 0 Then Return "PALL"
            Return "SEAM"
        End Get
    End Property

    ReadOnly Property gtProcess() As String
        Get
            Dim txt As String = ""
            ' Builds a short process string, for example 3 holes and 1 taper give "3H 1K " with a
            ' trailing space.
            If holeCount > 0 Then txt += String.Format("{0}H ", holeCount)
            If k_Count > 0 Then txt += String.Format("{0}K ", k_Count)
            Return txt
        End Get
    End Property
#Region "DRAW DXF"
    ''' <summary>
    ''' Axis labels are cleared before every rebuild and whenever the DXF axes should not be
    ''' labelled.
    ''' </summary>
    Private Sub clearAxis()
        axisT = "" : axisR = "" : axisB = "" : axisL = ""
    End Sub

    ''' <summary>
    ''' Rebuilds all DXF geometry from scratch, so repeated calls do not pile up old clamp or hole
    ''' entries.
    ''' </summary>
    Private Sub DxfPanelPoints()
        clearAxis()
        ReDim dxfC(-1)
        ReDim dxfH(-1)
        ReDim dxfO(-1)
        ' Corners are built around the panel: a 28 by 71.5 square door gives (0,0), (0,71.5),
        ' (28,71.5) and (28,0), with plumb and level offsets moving the top and right corners.
        dxfp(1) = New PointF(0, 0)
        dxfp(2) = New PointF(dxfp(1).X - PlumbL, dxfp(1).Y + PanelHeight)
        dxfp(3) = New PointF(dxfp(2).X + topWidth(), dxfp(2).Y - LevelTop)
        dxfp(4) = New PointF(dxfp(3).X - PlumbR, dxfp(3).Y - rightHeight())
        ' The radius goes on the top corner away from the hinge: top-right for a left hinge,
        ' top-left otherwise.
        If HingeLocation = mShowerUnit.PanelEdges.LeftEdge Then
            dxfR(1) = New PointF(dxfp(3).X, dxfp(3).Y - Radius)
            dxfR(2) = New PointF(dxfp(3).X - Radius, dxfp(3).Y - Radius)
            dxfR(3) = New PointF(dxfp(3).X - Radius, dxfp(3).Y)
        Else
            dxfR(1) = New PointF(dxfp(2).X, dxfp(2).Y - Radius)
            dxfR(2) = New PointF(dxfp(2).X + Radius, dxfp(2).Y - Radius)
            dxfR(3) = New PointF(dxfp(2).X + Radius, dxfp(2).Y)
        End If
        ' Clamps and holes are placed on the unrotated panel so that the rotation below carries
        ' them along with the corners.
        setClampDXF()
        setHolesDXF()

        ' These door types always turn on the left edge. Other doors use the hinge edge when it is
        ' plumb, the other edge when only that one is plumb, and the left edge when neither is.
        If DoorType = doorTypes.SemiFL38BP Or DoorType = doorTypes.Euro Or DoorType = doorTypes.Duo Or DoorType = doorTypes.Duet Then
            rotateShiftLeftEdgeToXAxis()

        ElseIf HingeLocation = mShowerUnit.PanelEdges.LeftEdge And PlumbL = 0 Then
            rotateShiftLeftEdgeToXAxis()

        ElseIf HingeLocation = mShowerUnit.PanelEdges.LeftEdge And PlumbL <> 0 And PlumbR = 0 Then
            rotateShiftRightEdgeToXAxis()

        ElseIf HingeLocation = mShowerUnit.PanelEdges.RightEdge And PlumbR = 0 Then
            rotateShiftRightEdgeToXAxis()

        ElseIf HingeLocation = mShowerUnit.PanelEdges.RightEdge And PlumbR <> 0 And PlumbL = 0 Then
            rotateShiftLeftEdgeToXAxis()

        Else
            rotateShiftLeftEdgeToXAxis()

        End If

        ' Tapered panels, panels with no radius and no hinge or hole entries, and Shower Guard
        ' glass lose their axis labels.
        If TaperTL <> "" Or TaperTR <> "" Then clearAxis()
        If Radius = 0 And dxfH.Length = 0 And dxfO.Length = 0 Then clearAxis()
        If InStr(GlassColor, "Shower Guard") > 0 Then clearAxis()
    End Sub
    ''' <summary>
    ''' Turns every point by π/2 with Rotate, then moves everything so point 2 has no negative X or
    ''' Y. The same angle and shifts go to the corners, the arc points and all three fabrication
    ''' lists, so their relative positions never change.
    ''' </summary>
    Public Sub rotateShiftLeftEdgeToXAxis()
        Dim ang As Double
        rotateLeft = True
        axisL = "X"
        axisT = "Y"
        ang = Math.PI / 2
        dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, ang))
        dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, ang))
        rotateDxfFab(dxfC, ang)
        rotateDxfFab(dxfO, ang)
        rotateDxfFab(dxfH, ang)

        ang = 0
        ' The variable holds a shift distance here, not an angle.
        If dxfp(2).X < 0 Then ang = -dxfp(2).X
        dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, ang))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, ang))
        shiftXDxfFab(dxfC, ang)
        shiftXDxfFab(dxfO, ang)
        shiftXDxfFab(dxfH, ang)
        ang = 0
        If dxfp(2).Y < 0 Then ang = -dxfp(2).Y
        dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, ang))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, ang))
        shiftYDxfFab(dxfC, ang)
        shiftYDxfFab(dxfO, ang)
        shiftYDxfFab(dxfH, ang)
        ang = 0
        ' A sloped left edge is turned by its own angle, so that it lies flat, and then moved back
        ' so point 2 sits at Y = 0.
        If PlumbL <> 0 Then
            ang = Angle(dxfp(2), dxfp(1))
            dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, ang))
            dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, ang))
            rotateDxfFab(dxfC, ang)
            rotateDxfFab(dxfO, ang)
            rotateDxfFab(dxfH, ang)
            ang = 0
            If dxfp(2).Y <> 0 Then ang = -dxfp(2).Y
            dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, ang))
            dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, ang))
            shiftYDxfFab(dxfC, ang)
            shiftYDxfFab(dxfO, ang)
            shiftYDxfFab(dxfH, ang)
            ang = 0
        End If
        ' If point 3 ended up left of point 2, the shape is shifted so point 3 lands on X = 0.
        If dxfp(3).X < dxfp(2).X Then ang = -dxfp(3).X
        dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, ang))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, ang))
        shiftXDxfFab(dxfC, ang)
        shiftXDxfFab(dxfO, ang)
        shiftXDxfFab(dxfH, ang)
        ang = 0
    End Sub

    ''' <summary>
    ''' Mirror of the left-edge routine: turns by -π/2, keeps point 4 as the low reference, levels a
    ''' sloped right edge with its own angle, and shifts X so point 4 is not left of the origin.
    ''' </summary>
    Public Sub rotateShiftRightEdgeToXAxis()
        Dim ang As Double
        rotateLeft = False
        axisR = "X"
        axisB = "Y"
        ang = -Math.PI / 2
        dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, ang))
        dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, ang))
        rotateDxfFab(dxfC, ang)
        rotateDxfFab(dxfO, ang)
        rotateDxfFab(dxfH, ang)
        ang = 0
        If dxfp(1).Y > dxfp(4).Y Then ang = -dxfp(4).Y
        dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, ang))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, ang))
        shiftYDxfFab(dxfC, ang)
        shiftYDxfFab(dxfO, ang)
        shiftYDxfFab(dxfH, ang)
        ang = 0
        If PlumbR <> 0 Then
            ang = Angle(dxfp(4), dxfp(3))
            dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, ang))
            dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, ang))
            rotateDxfFab(dxfC, ang)
            rotateDxfFab(dxfO, ang)
            rotateDxfFab(dxfH, ang)
            ang = 0
            If dxfp(4).Y <> 0 Then ang = -dxfp(4).Y
            dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, ang))
            dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, ang))
            shiftYDxfFab(dxfC, ang)
            shiftYDxfFab(dxfO, ang)
            shiftYDxfFab(dxfH, ang)
            ang = 0
        End If
        If dxfp(4).X < dxfp(1).X Then ang = -dxfp(4).X
        dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, ang))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, ang))
        shiftXDxfFab(dxfC, ang)
        shiftXDxfFab(dxfO, ang)
        shiftXDxfFab(dxfH, ang)
        ang = 0
    End Sub

    Private Sub setHolesDXF()
        Dim coord As PointF
        ' Each hole entry is five comma-space separated values: distance from the edge, hole size,
        ' then three zeros, for example "3, 0.4375, 0, 0, 0".
        Dim dis(4) As String
        dis(1) = mHandles.mHoleSize
        dis(2) = 0
        dis(3) = 0
        dis(4) = 0
        'handle hole locations
        If mHandles.mHandleLocation = mShowerUnit.PanelEdges.LeftEdge And mHandles.mHandleFromBtm > 0 Then
            ' Left-edge handle holes are measured up the left edge from the bottom-left corner.
            coord = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm)
            dis(0) = mHandles.mHandleFromEdge
            addDXFOther(coord, DXFFab.side.left, Join(dis, ", "))
            If mHandles.mHandleSpan > 0 Then
                coord = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                dis(0) = mHandles.mHandleFromEdge
                addDXFOther(coord, DXFFab.side.left, Join(dis, ", "))
            End If
            If mHandles.mTbarSpan > 0 Then
                ' The T-bar hole sits at the same height as the span hole but further in, at edge
                ' distance plus T-bar span.
                coord = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                dis(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
                addDXFOther(coord, DXFFab.side.left, Join(dis, ", "))
            End If
        ElseIf mHandles.mHandleLocation = mShowerUnit.PanelEdges.RightEdge And mHandles.mHandleFromBtm > 0 Then
            ' Right-edge handles are measured up the right edge from the bottom-right corner,
            ' mirroring the left side.
            coord = AlongE(dxfp(4), dxfp(3), mHandles.mHandleFromBtm)
            dis(0) = mHandles.mHandleFromEdge
            addDXFOther(coord, DXFFab.side.right, Join(dis, ", "))
            If mHandles.mHandleSpan > 0 Then
                coord = AlongE(dxfp(4), dxfp(3), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                dis(0) = mHandles.mHandleFromEdge
                addDXFOther(coord, DXFFab.side.right, Join(dis, ", "))
            End If
            If mHandles.mTbarSpan > 0 Then
                coord = AlongE(dxfp(4), dxfp(3), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                dis(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
                addDXFOther(coord, DXFFab.side.right, Join(dis, ", "))
            End If
        End If
        'euro holes
        If mEuroHoles.mBtmHole > 0 Then
            ' Both bottom Euro holes are placed on the top edge, one from each end, whenever a
            ' bottom hole size is set. Their distance from the top is the top plus bottom
            ' distance.
            dis(1) = mEuroHoles.mBtmHole
            coord = AlongE(dxfp(2), dxfp(3), mEuroHoles.mLeftEdge)
            dis(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(coord, DXFFab.side.top, Join(dis, ", "))
            coord = AlongE(dxfp(3), dxfp(2), mEuroHoles.mRightEdge)
            dis(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(coord, DXFFab.side.top, Join(dis, ", "))
        End If
        If mEuroHoles.mTopHole > 0 Then
            ' Top Euro holes reuse the array with their own size and, unlike the bottom holes, are
            ' placed only for each edge offset that is set.
            dis(1) = mEuroHoles.mTopHole
            If mEuroHoles.mLeftEdge > 0 Then
                coord = AlongE(dxfp(2), dxfp(3), mEuroHoles.mLeftEdge)
                dis(0) = mEuroHoles.mTopDist
                addDXFOther(coord, DXFFab.side.top, Join(dis, ", "))
            End If
            If mEuroHoles.mRightEdge > 0 Then
                coord = AlongE(dxfp(3), dxfp(2), mEuroHoles.mRightEdge)
                dis(0) = mEuroHoles.mTopDist
                addDXFOther(coord, DXFFab.side.top, Join(dis, ", "))
            End If
        End If
    End Sub

    Private Sub setClampDXF()
        Dim coord As PointF
        For i As Integer = 0 To UBound(mClamps)
            ' The offset is measured along the clamp's edge from the named corner toward the
            ' opposite corner; pairs not listed here, such as a bottom clamp measured from the
            ' top, add no entry.
            If mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.LeftEdge Then
                coord = AlongE(dxfp(1), dxfp(4), mClamps(i).mHardwareOffset)
                addDXFClamp(coord, DXFFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge And mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.RightEdge Then
                coord = AlongE(dxfp(4), dxfp(1), mClamps(i).mHardwareOffset)
                addDXFClamp(coord, DXFFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                coord = AlongE(dxfp(1), dxfp(2), mClamps(i).mHardwareOffset)
                addDXFClamp(coord, DXFFab.side.left, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge And mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                coord = AlongE(dxfp(2), dxfp(1), mClamps(i).mHardwareOffset)
                addDXFClamp(coord, DXFFab.side.left, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge And mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.LeftEdge Then
                coord = AlongE(dxfp(2), dxfp(3), mClamps(i).mHardwareOffset)
                addDXFClamp(coord, DXFFab.side.top, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge And mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.RightEdge Then
                coord = AlongE(dxfp(3), dxfp(2), mClamps(i).mHardwareOffset)
                addDXFClamp(coord, DXFFab.side.top, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge And mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                coord = AlongE(dxfp(3), dxfp(4), mClamps(i).mHardwareOffset)
                addDXFClamp(coord, DXFFab.side.right, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge And mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                coord = AlongE(dxfp(4), dxfp(3), mClamps(i).mHardwareOffset)
                addDXFClamp(coord, DXFFab.side.right, mClamps(i).mFabDetail)
            End If
        Next
    End Sub

    Private Sub addDXFOther(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        ' UBound of an empty list is -1, so the first entry lands at index 0 and each call grows
        ' the list by one, keeping earlier entries.
        Dim index As Integer = UBound(dxfO) + 1
        ReDim Preserve dxfO(index)
        dxfO(index) = New DXFFab(location, direction, detail)
    End Sub

    Private Sub addDXFHinge(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim index As Integer = UBound(dxfH) + 1
        ReDim Preserve dxfH(index)
        dxfH(index) = New DXFFab(location, direction, detail)
    End Sub
    Private Sub addDXFClamp(ByVal location As PointF, ByVal direction As DXFFab.side, ByVal detail As String)
        Dim index As Integer = UBound(dxfC) + 1
        ReDim Preserve dxfC(index)
        dxfC(index) = New DXFFab(location, direction, detail)
    End Sub

    ''' <summary>
    ''' File is passed by reference, and a suffix is added for the text-note cases, so the caller
    ''' receives the path actually written.
    ''' </summary>
    Private Sub BuildDXF(ByRef File As String, ByVal show As Boolean)

        ' Tapered panels get only a text note saying the DXF must be drawn by hand.
        If TaperTL <> "" Or TaperTR <> "" Then
            File &= "_DRAW_MANUALLY.txt"
            Using sw As New IO.StreamWriter(File)
                sw.WriteLine("This panel has tapered outages.")
                sw.WriteLine("")
                sw.WriteLine("DXF file will need to be created manually.")
            End Using
            If show Then openLink(File)
            Return
        End If

        ' Points are rebuilt here so the DXF does not depend on a prior DrawPanel call.
        DxfPanelPoints()
        ' Clamps alone do not need a DXF. The file is written only when there are hinge or other
        ' (hole) entries, or a radius.
        If dxfO.Length = 0 And dxfH.Length = 0 And Radius = 0 Then
            File &= "_Not_Needed.txt"
            Using sw As New IO.StreamWriter(File)
                sw.WriteLine("This panel has no fabricaton.")
                sw.WriteLine("")
                sw.WriteLine("DXF file is not needed.")
            End Using
            If show Then openLink(File)
            Return
        End If


        StartDXF(File)
        AddDXF_Entity(DXF_Panel(dxfp))
        If Radius > 0 Then
            ' The three arc points are passed in an order that depends on the hinge side and on
            ' which way the panel was turned, so the arc runs the same way in the file.
            If HingeLocation = mShowerUnit.PanelEdges.RightEdge And rotateLeft Then AddDXF_Entity(DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))
            If HingeLocation = mShowerUnit.PanelEdges.RightEdge And Not rotateLeft Then AddDXF_Entity(DXF_Radius(dxfR(3), dxfR(2), dxfR(1), Radius))
            If HingeLocation = mShowerUnit.PanelEdges.LeftEdge And rotateLeft Then AddDXF_Entity(DXF_Radius(dxfR(3), dxfR(2), dxfR(1), Radius))
            If HingeLocation = mShowerUnit.PanelEdges.LeftEdge And Not rotateLeft Then AddDXF_Entity(DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))
        End If
        For i As Integer = 0 To UBound(dxfH)
            AddDXF_Entity(DXF_Hinge(dxfH(i).fabDirection, dxfH(i).fabLocation, getCutoutDetails(dxfH(i).fabDetail)))
        Next
        For i As Integer = 0 To UBound(dxfC)
            ' Clamp entries hold a detail key, which is looked up with getCutoutDetails; hole
            ' entries already hold the detail text and go in as they are.
            AddDXF_Entity(DXF_Clamp(dxfC(i).fabDirection, dxfC(i).fabLocation, getCutoutDetails(dxfC(i).fabDetail), dxfC(i).OriginalSide))
        Next
        For i As Integer = 0 To UBound(dxfO)
            AddDXF_Entity(DXF_Clamp(dxfO(i).fabDirection, dxfO(i).fabLocation, dxfO(i).fabDetail, dxfO(i).OriginalSide))
        Next
        CompleteDXf(show)
    End Sub
#End Region
End Class
