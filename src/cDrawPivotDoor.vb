' Models a pivot shower door panel. It draws the panel onto a Graphics surface, derives pricing
' and production figures such as glass area and weight, hole, hinge and taper counts, polish
' length and oversize flags, and writes a DXF cutting file. Hinges and handle holes are first
' recorded through AddHingeFab and AddHandleFab into the inherited mHinges and mHandles. DrawPanel
' and BuildDXF both call DxfPanelPoints. It rebuilds the outline in dxfp, the corner arc in dxfR
' and the fabrication lists dxfH and dxfO, then rotates and shifts them all together so one side
' edge lies on the X axis, recording the chosen axes.
Imports QE_Creator.mGlobal

Public Class cDrawPivotDoor
    Inherits cDrawHingeDoor
    ''' <summary>
    ''' Scratch value holding the unrounded area computed inside glassSqFoot.
    ''' </summary>
    Private glassSqFt As Single
    ''' <summary>
    ''' Handle and euro hole total; holeCount recomputes it from zero on every read, so the
    ''' increments made in AddHandleFab do not survive a holeCount call.
    ''' </summary>
    Private hol_Count As Integer
    ''' <summary>
    ''' Only indices 1 to 4 are used. Before rotation they are bottom-left, top-left, top-right and
    ''' bottom-right, so for a square 28 x 72 panel they are (0,0), (0,72), (28,72) and (28,0).
    ''' </summary>
    Private dxfp(4) As PointF
    ''' <summary>
    ''' Emptied and refilled by DxfPanelPoints on each call, then rotated and shifted together with
    ''' dxfp.
    ''' </summary>
    Private dxfH() As DXFFab = New DXFFab() {}   'hinges
    Private dxfO() As DXFFab = New DXFFab() {}   'other
    ''' <summary>
    ''' Indices 1 to 3 hold the radius corner arc: a point on the side edge, the centre, and a point
    ''' on the top edge.
    ''' </summary>
    Private dxfR(3) As PointF
    ''' <summary>
    ''' Axis letters passed to drawDimensions. The rotate routines set them to "X" or "Y", and
    ''' clearAxis empties them.
    ''' </summary>
    Private axisT As String = ""
    Private axisR As String = ""
    Private axisB As String = ""
    Private axisL As String = ""
    ''' <summary>
    ''' Records which rotate routine ran last; BuildDXF uses it to pick the order of the arc points.
    ''' </summary>
    Private rotateLeft As Boolean

    Sub DrawPanel(ByRef grf As Graphics)
        ' The stock check and DxfPanelPoints run before any drawing because drawDimensions reads
        ' the axis strings that DxfPanelPoints sets.
        StockDoor = isStockDoor()
        DxfPanelPoints()
        GlassInfo(grf, Me)
        DoTopDown(grf, Me)
        drawBasicDoor(grf)
        drawDetailDoor(grf)
        drawDimensions(grf, axisT, axisR, axisB, axisL)
        drawOutages(grf)
        drawDoorPivots(grf)
        drawHandle(grf)
        drawEuro(grf)
        ' The default option puts the mark near det(5) when the hinge is on the left and near
        ' det(4) otherwise, 13 units lower in Y. The opposite option swaps the sides and passes
        ' the point unchanged.
        If BugOption = mShowerUnit.BugOptions.default Then
            If HingeLocation = mShowerUnit.PanelEdges.LeftEdge Then
                BugMark(grf, det(5).X, det(5).Y - 13, False)
            Else
                BugMark(grf, det(4).X, det(4).Y - 13, True)
            End If
        ElseIf BugOption = mShowerUnit.BugOptions.oposite Then
            If HingeLocation = mShowerUnit.PanelEdges.RightEdge Then
                BugMark(grf, det(5), False)
            Else
                BugMark(grf, det(4), True)
            End If
        End If
    End Sub
    Sub AddHingeFab(mType As mShowerUnit.HingeTypes, Location As mShowerUnit.PanelEdges, mfrom As mShowerUnit.PanelEdges, mdistance As Single, fabDetail As mShowerUnit.cutoutDetails)
        ' The check compares against the handle location already stored, so the handle should be
        ' added before the hinges for this guard to apply.
        If Location = mHandles.mHandleLocation Then Throw New Exception("Hinges not allowed on same side as handle")

        ' UBound of an empty array is -1, so the first hinge goes to index 0.
        Dim x As Integer = UBound(mHinges) + 1
        ReDim Preserve mHinges(x)
        mHinges(x).mHingeType = mType
        mHinges(x).mHingeLocation = Location
        mHinges(x).mOffsetFrom = mfrom
        mHinges(x).mHingeOffset = mdistance
        mHinges(x).mFabDetail = fabDetail
        ' A zero fab detail stores the hinge without adding a cutout.
        If fabDetail > 0 Then addCutout(fabDetail, mfrom, Location)
    End Sub
    Sub AddHandleFab(mlocation As mShowerUnit.PanelEdges, mSpan As Single, mEdge As Single, mBottom As Single, mTbar As Single, mHole As Single)
        ' A zero edge distance is treated as no handle, so nothing is stored and no holes are
        ' counted.
        If mEdge = 0 Then Exit Sub
        mHandles.mHandleLocation = mlocation
        mHandles.mHandleSpan = mSpan
        mHandles.mHandleFromEdge = mEdge
        mHandles.mHandleFromBtm = mBottom
        mHandles.mTbarSpan = mTbar
        mHandles.mHoleSize = mHole
        ' One hole for the handle, one more when there is a span and one more for a T-bar.
        hol_Count += 1
        If mSpan > 0 Then hol_Count += 1
        If mTbar > 0 Then hol_Count += 1
    End Sub
    Private Sub drawDoorPivots(ByRef grf As Graphics)
        ' Hinges offset from the top edge are drawn against the top width from det(2) to det(1).
        ' Those offset from the bottom are drawn against PanelWidth from det(4) to det(5). Hinges
        ' offset from any other edge are not drawn.
        For i As Integer = 0 To UBound(mHinges)
            If mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                drawPivots(grf, topWidth, mHinges(i), det(2), det(1))
            ElseIf mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                drawPivots(grf, PanelWidth, mHinges(i), det(4), det(5))
            End If
        Next
    End Sub
    Private Function isStockDoor() As Boolean
        ' Cleared first so a rejected panel leaves no part number from an earlier call.
        StockDoorPart = ""
        If GlassColor <> "Clear" Then Return False
        If GlassThick <> "3/8" Then Return False
        If LevelBtm <> 0 Then Return False
        If LevelTop <> 0 Then Return False
        If PlumbL <> 0 Then Return False
        If PlumbR <> 0 Then Return False
        Dim holeAt As Double
        ' The handle must sit centred on the rounded half-height: its bottom hole must equal that
        ' value less half the span. For example, with an 8 span and a 71.5 panel, the target is
        ' the rounded 35.75 less 4. Panels taller than twice 39.78125 use the fixed value instead
        ' of the half-height.
        If PanelHeight > (39.78125 * 2) Then
            holeAt = RoundUp16(39.78125) - (mHandles.mHandleSpan / 2)
        ElseIf PanelHeight > 0 Then
            holeAt = RoundUp16(PanelHeight / 2) - (mHandles.mHandleSpan / 2)
        End If
        ' When PanelHeight is 0 or less, holeAt stays 0, so only a handle at bottom distance 0
        ' passes.
        If holeAt <> mHandles.mHandleFromBtm Then Return False
        If mHandles.mHandleSpan <> 8 Then Return False
        ' An 82 tall panel needs a 20 T-bar span; every other height must have none.
        If PanelHeight = 82 And mHandles.mTbarSpan <> 20 Then Return False
        If PanelHeight <> 82 And mHandles.mTbarSpan <> 0 Then Return False
        If mHandles.mHoleSize <> 0.4375 Then Return False
        ' Only the first hinge is checked, and a door with no hinges passes this test.
        If mHinges.Length > 0 Then
            If mHinges(0).mFabDetail <> mShowerUnit.cutoutDetails.E_SD_PV Then Return False
        End If
        Dim tru As Boolean = False
        ' Only four 28-wide heights map to part numbers; any other size returns False after all
        ' the earlier tests have passed.
        If PanelWidth = 28 AndAlso PanelHeight = 71.5 Then
            StockDoorPart = "G-38CL28X7112P"
            tru = True
        End If
        If PanelWidth = 28 AndAlso PanelHeight = 75.5 Then
            StockDoorPart = "G-38CL28X7512P"
            tru = True
        End If
        If PanelWidth = 28 AndAlso PanelHeight = 79.5 Then
            StockDoorPart = "G-38CL28X7912P"
            tru = True
        End If
        If PanelWidth = 28 AndAlso PanelHeight = 82 Then
            StockDoorPart = "G-38CL28X82P"
            tru = True
        End If
        ' FabStockDoor is set on every call that reaches this point, whether or not a size
        ' matched.
        FabStockDoor = checkDB_IfFabbed(StockDoorPart, branch)
        Return tru
    End Function
    Public ReadOnly Property panelName As String
        Get
            panelName = "PivotDoor"
        End Get
    End Property
    Public ReadOnly Property glassWeight As Single
        Get
            ' Area times the per-square-foot weight for the glass thickness, rounded to 2 places.
            Dim w As Single = glassSqFoot * SqFtWeight(GlassThick)
            glassWeight = Math.Round(w, 2)
        End Get
    End Property
    Public ReadOnly Property glassSqFoot As Single
        Get
            ' Area is taken from maxWidth and maxHeight after RoundUpEven, with a 3 sq ft
            ' minimum. For example, 28 x 72 gives 2016 / 144 = 14.
            glassSqFt = (RoundUpEven(maxWidth) * RoundUpEven(maxHeight)) / 144
            If glassSqFt < 3 Then glassSqFt = 3
            glassSqFoot = Math.Round(glassSqFt, 2)
        End Get
    End Property
    Public ReadOnly Property hingeCount As Integer
        Get
            hingeCount = mHinges.Length
        End Get
    End Property
    Private Sub calcHolCount_Fab_Count()
        hol_Count = 0
        ' The handle counts only when both its bottom and edge distances are positive. For
        ' example, a handle with an 8 span, no T-bar and euro bottom distance 2 gives 1 + 1 + 4 =
        ' 6.
        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then hol_Count = 1
        If mHandles.mHandleSpan > 0 Then hol_Count += 1
        If mHandles.mTbarSpan > 0 Then hol_Count += 1
        ' A euro bottom distance adds four holes. Without one, each positive left or right edge
        ' distance adds a single hole.
        If mEuroHoles.mBtmDist > 0 Then hol_Count += 4
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mLeftEdge > 0 Then hol_Count += 1
        If mEuroHoles.mBtmDist = 0 And mEuroHoles.mRightEdge > 0 Then hol_Count += 1
    End Sub
    Public ReadOnly Property holeCount As Integer
        Get
            calcHolCount_Fab_Count()
            holeCount = hol_Count
        End Get
    End Property
    Public ReadOnly Property k_Count As Integer
        Get
            ' Counts the sides with a positive taper height: 2 for both, 1 for one, 0 for none.
            If TaperHL > 0 And TaperHR > 0 Then
                k_Count = 2
            ElseIf TaperHL > 0 Or TaperHR > 0 Then
                k_Count = 1
            Else
                k_Count = 0
            End If
        End Get
    End Property
    Public ReadOnly Property polishInch As Integer
        Get
            ' Swiped edges get no polish, so gtEdgework can then return "SEAM".
            If EdgeWork = mShowerUnit.edgeWork.Swiped Then
                polishInch = 0
                Exit Property
            End If
            ' The perimeter is built from the rounded top width and height, each doubled; for a 28
            ' x 72 panel with no taper or radius this gives 56 + 144 = 200.
            Dim x As Integer = RoundUpEven(topWidth()) * 2 + RoundUpEven(PanelHeight) * 2
            ' Hand polished lengths come off the machine total.
            x -= HandPolish
            ' Adds a quarter-circle arc, pi times the radius over 2. x is an Integer, so the sum
            ' is rounded on assignment.
            x += Math.PI * Radius * 0.5
            polishInch = RoundUpEven(x)
        End Get
    End Property
    Public ReadOnly Property outOfSquare As Integer
        Get
            ' Any tapered top corner makes the panel count as hand cut, which reports 0 here.
            ' Otherwise any plumb or level offset reports 1, and a square panel keeps the default
            ' 0.
            If HandCut > 0 Then
                outOfSquare = 0
                Exit Property
            End If
            If PlumbL <> 0 OrElse PlumbR <> 0 OrElse LevelBtm <> 0 OrElse LevelTop <> 0 Then outOfSquare = 1
        End Get
    End Property
    Public ReadOnly Property HandPolish As Integer
        Get
            If EdgeWork = mShowerUnit.edgeWork.Swiped Then
                HandPolish = 0
                Exit Property
            End If
            ' The return variable starts at 0. Each tapered top side adds the rounded panel
            ' height, and a radius adds its quarter-circle arc before the total is rounded.
            If TaperTL <> "" Then HandPolish += RoundUpEven(PanelHeight)
            If TaperTR <> "" Then HandPolish += RoundUpEven(PanelHeight)
            If Radius > 0 Then HandPolish += Math.PI * Radius * 0.5
            HandPolish = RoundUpEven(HandPolish)
        End Get
    End Property
    Public ReadOnly Property HandCut As Integer
        Get
            ' Counts the tapered top corners, from 0 to 2.
            If TaperTL <> "" Then HandCut += 1
            If TaperTR <> "" Then HandCut += 1
        End Get
    End Property
    Public ReadOnly Property nonStd_Cutouts As Integer
        Get
            nonStd_Cutouts = 0
            ' UBound of an empty Cutouts array is -1, so the loop does not run and the count is 0.
            For i As Integer = 0 To UBound(Cutouts)
                Dim x As String = Cutouts(i).Detail
                Dim sc As Boolean = isStandardCutoutDetail(x, getCutoutDetails(x))
                If sc = False Then nonStd_Cutouts += 1
            Next
        End Get
    End Property
    Public ReadOnly Property oversize As Integer
        Get
            ' The threshold is 45 square feet; for example, 60 x 108 gives 6480 / 144 = 45, which
            ' counts.
            If glassSqFoot >= 45 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property oversizeNORREVO As Boolean
        Get
            Dim mWidth As Single = IIf(PanelWidth > topWidth, PanelWidth, topWidth)
            Dim mHeight As Single = IIf(PanelHeight > rightHeight, PanelHeight, rightHeight)
            ' Either orientation qualifies: 80 x 86 and 86 x 80 return True, while 80 x 80 does
            ' not.
            If mWidth > 78 And mHeight > 84 Then Return True
            If mWidth > 84 And mHeight > 78 Then Return True
            Return False
        End Get
    End Property
    Public ReadOnly Property oversizeTruck As Boolean
        Get
            Dim mWidth As Single = IIf(PanelWidth > topWidth, PanelWidth, topWidth)
            Dim mHeight As Single = IIf(PanelHeight > rightHeight, PanelHeight, rightHeight)
            ' Both the larger width and the larger height must exceed 75.
            If mWidth > 75 And mHeight > 75 Then Return True
            Return False
        End Get
    End Property
    Public ReadOnly Property Radiused As Integer
        Get
            If Radius > 0 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property maxWidth As Single
        Get
            ' Returns the larger of the bottom and top widths. The final branch is reached only
            ' when neither comparison holds, such as with a NaN width.
            If PanelWidth >= topWidth() Then
                Return PanelWidth
            ElseIf topWidth() > PanelWidth Then
                Return topWidth()
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property maxHeight As Single
        Get
            ' Returns the larger of the left and right heights, with the same fallback to 0.
            If PanelHeight >= rightHeight() Then
                Return PanelHeight
            ElseIf rightHeight() > PanelHeight Then
                Return rightHeight()
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property shape As String
        Get
            ' Returns "0" only for an unskewed, untapered panel whose top width and right height
            ' match its bottom width and left height; every other case returns an empty string.
            If PlumbL <> 0 OrElse PlumbR <> 0 Then Return ""
            If LevelBtm <> 0 OrElse LevelTop <> 0 Then Return ""
            If TaperHR > 0 Or TaperHL > 0 Then Return ""
            If PanelWidth = topWidth() And rightHeight() = PanelHeight Then Return "0"
            Return ""
        End Get
    End Property
    Public ReadOnly Property gtEdgework As String
        Get
            ' Any machine or hand polish selects "PALL".
            If polishInch + HandPolish > 0 Then
                gtEdgework = "PALL"
            Else
                gtEdgework = "SEAM"
            End If
        End Get
    End Property
    Public ReadOnly Property gtProcess As String
        Get
            gtProcess = ""
            ' Each nonzero count adds a number and a letter with a trailing space; for example, 6
            ' holes, 2 hinges and 1 taper give "6H 2N 1K ".
            If holeCount > 0 Then gtProcess &= String.Format("{0}H ", holeCount)
            If hingeCount > 0 Then gtProcess &= String.Format("{0}N ", hingeCount)
            If k_Count > 0 Then gtProcess &= String.Format("{0}K ", k_Count)
        End Get
    End Property
    Private Sub clearAxis()
        axisT = "" : axisR = "" : axisB = "" : axisL = ""
    End Sub
    Private Sub DxfPanelPoints()
        ' ReDim to -1 leaves both lists empty, so the addDXF routines start again at index 0.
        ReDim dxfH(-1) 'clear out hinges
        ReDim dxfO(-1) 'clear out holes,etc.
        clearAxis()
        'define outline of panel
        dxfp(1) = New PointF(0, 0)
        dxfp(2) = New PointF(dxfp(1).X - PlumbL, dxfp(1).Y + PanelHeight)
        dxfp(3) = New PointF(dxfp(2).X + topWidth(), dxfp(2).Y - LevelTop)
        dxfp(4) = New PointF(dxfp(3).X - PlumbR, dxfp(3).Y - rightHeight())

        ' The radius corner is the top corner away from the hinge side: top-right for a left hinge
        ' and top-left otherwise.
        If HingeLocation = mShowerUnit.PanelEdges.LeftEdge Then
            dxfR(1) = New PointF(dxfp(3).X, dxfp(3).Y - Radius)
            dxfR(2) = New PointF(dxfp(3).X - Radius, dxfp(3).Y - Radius)
            dxfR(3) = New PointF(dxfp(3).X - Radius, dxfp(3).Y)
        Else
            dxfR(1) = New PointF(dxfp(2).X, dxfp(2).Y - Radius)
            dxfR(2) = New PointF(dxfp(2).X + Radius, dxfp(2).Y - Radius)
            dxfR(3) = New PointF(dxfp(2).X + Radius, dxfp(2).Y)
        End If
        ' Hinges and holes are placed in the unrotated frame so that the rotations below carry
        ' them along with the outline.
        setHingeDXF()
        setHolesDXF()
        ' Picks which side edge is laid on the X axis. For a left hinge, the left edge is used
        ' when it is plumb and the right edge when only the right one is. A right hinge mirrors
        ' this, and any other case uses the left edge.
        If HingeLocation = mShowerUnit.PanelEdges.LeftEdge And PlumbL = 0 Then
            rotateShiftLeftEdgeToXAxis()
        ElseIf HingeLocation = mShowerUnit.PanelEdges.LeftEdge And PlumbL <> 0 And PlumbR = 0 Then
            rotateShiftRightEdgeToXAxis()
        ElseIf HingeLocation = mShowerUnit.PanelEdges.RightEdge And PlumbR = 0 Then
            rotateShiftRightEdgeToXAxis()
        ElseIf HingeLocation = mShowerUnit.PanelEdges.RightEdge And PlumbR <> 0 And PlumbL = 0 Then
            rotateShiftLeftEdgeToXAxis()
        Else
            rotateShiftLeftEdgeToXAxis()  'just put something there!
        End If
        ' Tapered panels, plain panels with no radius, hinges or holes, and glass whose colour
        ' contains "Shower Guard" all end up with no axis letters.
        If TaperTL <> "" Or TaperTR <> "" Then clearAxis()
        If Radius = 0 And UBound(dxfH) = -1 And UBound(dxfO) = -1 Then
            clearAxis()
        End If
        If InStr(GlassColor, "Shower Guard") > 0 Then clearAxis()
    End Sub
    Sub rotateShiftLeftEdgeToXAxis()
        Dim rad As Double
        ' Each step below is applied to dxfp, dxfR, dxfO and dxfH alike so that the holes and
        ' hinges stay registered to the outline.
        rotateLeft = True
        axisL = "X" : axisT = "Y"
        rad = (90) * (Math.PI / 180)
        ' Rotates every point by +90 degrees.
        dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, rad))
        dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, rad))
        rotateDxfFab(dxfO, rad)
        rotateDxfFab(dxfH, rad)
        '##########################################################################################
        rad = 0
        If dxfp(2).X < 0 Then rad = -dxfp(2).X
        dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, rad))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, rad))
        shiftXDxfFab(dxfO, rad)
        shiftXDxfFab(dxfH, rad)
        '##########################################################################################
        rad = 0
        If dxfp(2).Y < 0 Then rad = -dxfp(2).Y
        dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, rad))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, rad))
        shiftYDxfFab(dxfO, rad)
        shiftYDxfFab(dxfH, rad)
        '##########################################################################################
        rad = 0
        ' A sloped left edge is rotated by its own angle to lay it flat, and the shape is then
        ' moved back so dxfp(2) sits at Y 0.
        If PlumbL <> 0 Then
            rad = Angle(dxfp(2), dxfp(1))
            dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, rad))
            dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, rad))
            rotateDxfFab(dxfO, rad)
            rotateDxfFab(dxfH, rad)
            '##########################################################################################
            rad = 0
            If dxfp(2).Y <> 0 Then rad = -dxfp(2).Y
            dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, rad))
            dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, rad))
            shiftYDxfFab(dxfO, rad)
            shiftYDxfFab(dxfH, rad)
            '##########################################################################################
            rad = 0
        End If
        ' When the top-right point ends up left of the top-left point, the shape is shifted so
        ' that dxfp(3) sits at X 0; otherwise rad is 0 and nothing moves.
        If dxfp(3).X < dxfp(2).X Then rad = -dxfp(3).X
        dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, rad))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, rad))
        shiftXDxfFab(dxfO, rad)
        shiftXDxfFab(dxfH, rad)
        '##########################################################################################
        rad = 0
    End Sub
    Sub rotateShiftRightEdgeToXAxis()
        Dim rad As Double
        ' Mirrors the left-edge routine: it rotates by -90 degrees and works from dxfp(4) and
        ' dxfp(3).
        rotateLeft = False
        axisR = "X" : axisB = "Y"
        rad = (-90) * (Math.PI / 180)
        dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, rad))
        dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, rad))
        rotateDxfFab(dxfO, rad)
        rotateDxfFab(dxfH, rad)
        '##########################################################################################
        rad = 0
        ' Shifts so that dxfp(4) sits at Y 0 when it lies below dxfp(1).
        If dxfp(1).Y > dxfp(4).Y Then rad = -dxfp(4).Y
        dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, rad))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, rad))
        shiftYDxfFab(dxfO, rad)
        shiftYDxfFab(dxfH, rad)
        '##########################################################################################
        rad = 0
        ' A sloped right edge is rotated flat by its own angle, then moved back so dxfp(4) sits at
        ' Y 0.
        If PlumbR <> 0 Then
            rad = Angle(dxfp(4), dxfp(3))
            dxfp = Array.ConvertAll(dxfp, Function(p) Rotate(p, rad))
            dxfR = Array.ConvertAll(dxfR, Function(p) Rotate(p, rad))
            rotateDxfFab(dxfO, rad)
            rotateDxfFab(dxfH, rad)
            '##########################################################################################
            rad = 0
            If dxfp(4).Y <> 0 Then rad = -dxfp(4).Y
            dxfp = Array.ConvertAll(dxfp, Function(p) ShiftY(p, rad))
            dxfR = Array.ConvertAll(dxfR, Function(p) ShiftY(p, rad))
            shiftYDxfFab(dxfO, rad)
            shiftYDxfFab(dxfH, rad)
            '##########################################################################################
            rad = 0
        End If
        ' When dxfp(4) ends up left of dxfp(1), it is moved to X 0.
        If dxfp(4).X < dxfp(1).X Then rad = -dxfp(4).X
        dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, rad))
        dxfR = Array.ConvertAll(dxfR, Function(p) ShiftX(p, rad))
        shiftXDxfFab(dxfO, rad)
        shiftXDxfFab(dxfH, rad)
        '##########################################################################################
        rad = 0
    End Sub
    Private Sub setHingeDXF()
        Dim it As PointF
        For i As Integer = 0 To UBound(mHinges)
            ' The hinge offset is measured along the bottom or top edge, starting from the corner
            ' on the hinge side. Hinges offset from any other edge get no DXF entry.
            If mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge And mHinges(i).mHingeLocation = mShowerUnit.PanelEdges.LeftEdge Then
                it = AlongE(dxfp(1), dxfp(4), mHinges(i).mHingeOffset)
                addDXFHinge(it, DXFFab.side.bottom, mHinges(i).mFabDetail)
            ElseIf mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge And mHinges(i).mHingeLocation = mShowerUnit.PanelEdges.RightEdge Then
                it = AlongE(dxfp(4), dxfp(1), mHinges(i).mHingeOffset)
                addDXFHinge(it, DXFFab.side.bottom, mHinges(i).mFabDetail)
            ElseIf mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge And mHinges(i).mHingeLocation = mShowerUnit.PanelEdges.LeftEdge Then
                it = AlongE(dxfp(2), dxfp(3), mHinges(i).mHingeOffset)
                addDXFHinge(it, DXFFab.side.top, mHinges(i).mFabDetail)
            ElseIf mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge And mHinges(i).mHingeLocation = mShowerUnit.PanelEdges.RightEdge Then
                it = AlongE(dxfp(3), dxfp(2), mHinges(i).mHingeOffset)
                addDXFHinge(it, DXFFab.side.top, mHinges(i).mFabDetail)
            End If
        Next
    End Sub
    Private Sub setHolesDXF()
        Dim it As PointF
        ' Each hole detail is the joined array: the edge distance, the hole size, then three
        ' zeros. For example, an edge distance of 3 and a hole size of 0.4375 give "3, 0.4375, 0,
        ' 0, 0". The Single values become strings by implicit conversion.
        Dim x(4) As String
        x(1) = mHandles.mHoleSize
        x(2) = 0
        x(3) = 0
        x(4) = 0
        ' Handle holes are measured up the handle-side edge from its bottom corner. A zero bottom
        ' distance places no handle holes.
        If mHandles.mHandleLocation = mShowerUnit.PanelEdges.LeftEdge And mHandles.mHandleFromBtm > 0 Then
            it = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm)
            x(0) = mHandles.mHandleFromEdge
            addDXFOther(it, DXFFab.side.left, Join(x, ", "))
            If mHandles.mHandleSpan > 0 Then
                it = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                x(0) = mHandles.mHandleFromEdge
                addDXFOther(it, DXFFab.side.left, Join(x, ", "))
            End If
            If mHandles.mTbarSpan > 0 Then
                ' The T-bar hole sits at the same height as the upper span hole but further in
                ' from the edge by the T-bar span.
                it = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                x(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
                addDXFOther(it, DXFFab.side.left, Join(x, ", "))
            End If
        ElseIf mHandles.mHandleLocation = mShowerUnit.PanelEdges.RightEdge And
                mHandles.mHandleFromBtm > 0 Then
            it = AlongE(dxfp(4), dxfp(3), mHandles.mHandleFromBtm)
            x(0) = mHandles.mHandleFromEdge
            addDXFOther(it, DXFFab.side.right, Join(x, ", "))
            If mHandles.mHandleSpan > 0 Then
                it = AlongE(dxfp(4), dxfp(3), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                x(0) = mHandles.mHandleFromEdge
                addDXFOther(it, DXFFab.side.right, Join(x, ", "))
            End If
            If mHandles.mTbarSpan > 0 Then
                it = AlongE(dxfp(4), dxfp(3), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
                x(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
                addDXFOther(it, DXFFab.side.right, Join(x, ", "))
            End If
        End If
        ' Bottom euro holes are placed at both top corners, TopDist + BtmDist down from the top.
        ' x(1) keeps the bottom hole size until the top-hole block replaces it.
        If mEuroHoles.mBtmHole > 0 Then
            x(1) = mEuroHoles.mBtmHole
            'holes are from the top 
            it = AlongE(dxfp(2), dxfp(3), mEuroHoles.mLeftEdge)
            x(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(it, DXFFab.side.top, Join(x, ", "))
            it = AlongE(dxfp(3), dxfp(2), mEuroHoles.mRightEdge)
            x(0) = mEuroHoles.mTopDist + mEuroHoles.mBtmDist
            addDXFOther(it, DXFFab.side.top, Join(x, ", "))
        End If
        If mEuroHoles.mTopHole > 0 Then
            x(1) = mEuroHoles.mTopHole
            'holes are from the top 
            If mEuroHoles.mLeftEdge > 0 Then
                it = AlongE(dxfp(2), dxfp(3), mEuroHoles.mLeftEdge)
                x(0) = mEuroHoles.mTopDist
                addDXFOther(it, DXFFab.side.top, Join(x, ", "))
            End If
            If mEuroHoles.mRightEdge > 0 Then
                it = AlongE(dxfp(3), dxfp(2), mEuroHoles.mRightEdge)
                x(0) = mEuroHoles.mTopDist
                addDXFOther(it, DXFFab.side.top, Join(x, ", "))
            End If
        End If

    End Sub
    Private Sub addDXFOther(location As PointF, direction As DXFFab.side, detail As String)
        ' Grows the array by one each call; an empty array gives index 0.
        Dim x As Integer = UBound(dxfO) + 1
        ReDim Preserve dxfO(x)
        dxfO(x) = New DXFFab(location, direction, detail)
    End Sub
    Private Sub addDXFHinge(location As PointF, direction As DXFFab.side, detail As String)
        Dim x As Integer = UBound(dxfH) + 1
        ReDim Preserve dxfH(x)
        dxfH(x) = New DXFFab(location, direction, detail)
    End Sub
    Sub BuildDXF(ByRef File As String, show As Boolean)
        ' File is ByRef, so for tapered panels the caller gets back the name of the text note that
        ' was written instead of a DXF.
        If TaperTL = "" And TaperTR = "" Then '##########################################################
            ' The points are rebuilt here rather than taken from the last DrawPanel, so the export
            ' reflects the current settings.
            DxfPanelPoints()
            StartDXF(File)
            AddDXF_Entity(DXF_Panel(dxfp))
            If Radius > 0 Then
                ' The arc points are passed in forward or reverse order depending on the hinge
                ' side and which rotation DxfPanelPoints used.
                If HingeLocation = mShowerUnit.PanelEdges.RightEdge And rotateLeft = True Then
                    AddDXF_Entity(DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))
                End If
                If HingeLocation = mShowerUnit.PanelEdges.RightEdge And rotateLeft = False Then
                    AddDXF_Entity(DXF_Radius(dxfR(3), dxfR(2), dxfR(1), Radius))
                End If
                If HingeLocation = mShowerUnit.PanelEdges.LeftEdge And rotateLeft = True Then
                    AddDXF_Entity(DXF_Radius(dxfR(3), dxfR(2), dxfR(1), Radius))
                End If
                If HingeLocation = mShowerUnit.PanelEdges.LeftEdge And rotateLeft = False Then
                    AddDXF_Entity(DXF_Radius(dxfR(1), dxfR(2), dxfR(3), Radius))
                End If
            End If
            For i As Integer = 0 To UBound(dxfH)
                ' The stored hinge detail is resolved to its cutout details at export time.
                AddDXF_Entity(DXF_Hinge(dxfH(i).fabDirection, dxfH(i).fabLocation, mShowerUnit.getCutoutDetails(dxfH(i).fabDetail)))
            Next
            For i As Integer = 0 To UBound(dxfO)
                AddDXF_Entity(DXF_Clamp(dxfO(i).fabDirection, dxfO(i).fabLocation, dxfO(i).fabDetail, dxfO(i).OriginalSide))
            Next
            CompleteDXf(show)
        Else '#########################################################################################
            ' Tapered panels get a note saying the DXF must be drawn manually; it is opened when
            ' show is True.
            File = File & "_DRAW_MANUALLY.txt"
            Using sw As New IO.StreamWriter(File)
                sw.WriteLine("This panel has tapered outages.")
                sw.WriteLine("")
                sw.WriteLine("DXF file will need to be created manually.")
            End Using
            If show = True Then
                openLink(File)
            End If
        End If
    End Sub
End Class
