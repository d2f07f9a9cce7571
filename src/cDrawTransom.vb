''' <summary>
''' Draws a schematic of a transom glass panel, computes its pricing and production figures, and
''' writes its cutting outline to DXF. Two coordinate sets are kept side by side. One is a fixed 200
''' by 150 pixel screen rectangle whose corners get nudged to show out-of-square edges. The other is
''' a true-size outline built from PanelWidth, PanelHeight and the plumb and level offsets.
''' DrawPanel and BuildDXF both call DxfPanelPoints first, so the DXF corners, fab lists and axis
''' labels are fresh before anything uses them. The count properties each rebuild the shared hole,
''' fab and hinge counters before reading them.
''' </summary>
Public Class cDrawTransom
    Inherits cDrawRightPnl
    ''' <summary>
    ''' frm is the fixed screen rectangle, det is that rectangle with corners nudged for
    ''' out-of-square edges, and len holds dimension line end points. In frm and det, index 1 is
    ''' top-left, 2 top-right, 3 bottom-right and 4 bottom-left; index 0 repeats the start corner
    ''' because the whole array is passed to DrawPolygon.
    ''' </summary>
    Dim frm(4), det(4), len(8) As Point
    ''' <summary>
    ''' glassSqFt is overwritten every time glassSqFoot is read.
    ''' </summary>
    Dim glassWght, glassSqFt As Single
    ''' <summary>
    ''' Filled only by calcHolCount_Fab_Count, which every count property calls first, so the values
    ''' never carry over between reads.
    ''' </summary>
    Dim hol_Count, fab_Count, hng_Count As Integer
    ''' <summary>
    ''' True-size panel corners in the units of PanelWidth, numbered like frm: 1 bottom-left at the
    ''' origin, 2 top-left, 3 top-right, 4 bottom-right.
    ''' </summary>
    Dim dxfp(4) As PointF
    ''' <summary>
    ''' Clamp, hinge and other-hole fab entries for the DXF; they start as empty arrays so UBound
    ''' returns -1 and the first add lands at index 0.
    ''' </summary>
    Dim dxfC() As DXFFab = {}, dxfH() As DXFFab = {}, dxfO() As DXFFab = {}
    ''' <summary>
    ''' Axis letters printed on the in-house drawing; DxfPanelPoints sets them and blanks them for
    ''' Shower Guard glass.
    ''' </summary>
    Dim axisT As String = "", axisR As String = "", axisB As String = "", axisL As String = ""

    Public Sub DrawPanel(ByRef grf As Graphics)
        ' This must run first: it sets the axis labels that drawDimensions prints and resets the
        ' DXF fab lists.
        DxfPanelPoints()
        GlassInfo(grf, Me)
        DoTopDown(grf, Me)
        ' drawBasicPanel fills frm, and drawDetailPanel builds det from it, so these two must stay
        ' ahead of every call that reads det.
        drawBasicPanel(grf)
        drawDetailPanel(grf)
        drawDimensions(grf)
        drawOutages(grf)
        drawtransomPivot(grf)
        drawClamps(grf)
        drawHandle(grf)

        ' With the default option the mark goes on the hinge-side bottom corner: det(4) when
        ' hinged left, otherwise det(3). The opposite option flips which hinge side picks det(4).
        ' Any other option draws no mark.
        If BugOption = mShowerUnit.BugOptions.[default] Then
            If HingeLocation = mShowerUnit.PanelEdges.LeftEdge Then
                BugMark(grf, det(4), False)
            Else
                BugMark(grf, det(3), True)
            End If
        ElseIf BugOption = mShowerUnit.BugOptions.oposite Then
            If HingeLocation = mShowerUnit.PanelEdges.RightEdge Then
                BugMark(grf, det(4), False)
            Else
                BugMark(grf, det(3), True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The outline is always the same 200 by 150 pixel box at (100,100), whatever the panel size,
    ''' because the screen drawing is a schematic.
    ''' </summary>
    Sub drawBasicPanel(ByRef grf As Graphics)
        frm(1) = New Point(100, 100)
        frm(2) = New Point(300, 100)
        frm(0) = frm(1)
        frm(4) = New Point(100, 250)
        frm(3) = New Point(300, 250)
        Dim pen1 As New Pen(Color.Black, 1)
        pen1.DashStyle = Drawing2D.DashStyle.DashDot
        grf.DrawPolygon(pen1, frm)
        pen1.Dispose()
    End Sub

    ''' <summary>
    ''' Returns a fixed 10 pixel horizontal nudge for one det corner, or 0. The size of the plumb
    ''' only decides the sign. Top corners move when the taper is empty or Upper, and bottom corners
    ''' move only for Lower. For example, PlumbL = 0.5 with TaperTL = "" gives -10, so det(1).X
    ''' becomes 90. The same PlumbL with TaperTL = "Lower" leaves corner 1 alone and moves corner 4
    ''' by +10. K-Cut tapers return 0 for every corner.
    ''' </summary>
    Private Function xShift(pt As Integer) As Integer
        Dim wide As Integer = 10
        Dim shift As Integer
        If pt = 1 Then
            If PlumbL > 0 Then
                If TaperTL = "" Then shift = -wide
                If TaperTL = "Upper" Then shift = -wide
            ElseIf PlumbL < 0 Then
                If TaperTL = "" Then shift = wide
                If TaperTL = "Upper" Then shift = wide
            End If
        ElseIf pt = 2 Then
            If PlumbR > 0 Then
                If TaperTR = "" Then shift = wide
                If TaperTR = "Upper" Then shift = wide
            ElseIf PlumbR < 0 Then
                If TaperTR = "" Then shift = -wide
                If TaperTR = "Upper" Then shift = -wide
            End If
        ElseIf pt = 3 Then
            If PlumbR > 0 Then
                If TaperTR = "Lower" Then shift = -wide
            ElseIf PlumbR < 0 Then
                If TaperTR = "Lower" Then shift = wide
            End If
        ElseIf pt = 4 Then
            If PlumbL > 0 Then
                If TaperTL = "Lower" Then shift = wide
            ElseIf PlumbL < 0 Then
                If TaperTL = "Lower" Then shift = -wide
            End If
        End If
        Return shift
    End Function

    ''' <summary>
    ''' Only the right-hand corners move vertically. Screen Y grows downward, so a positive LevelTop
    ''' pushes the top-right corner 10 pixels lower. Corners 1 and 4 always get 0.
    ''' </summary>
    Private Function yShift(pt As Integer) As Integer
        Dim wide As Integer = 10
        Dim shift As Integer
        If pt = 2 Then
            If LevelTop > 0 Then shift = wide
            If LevelTop < 0 Then shift = -wide
        ElseIf pt = 3 Then
            If LevelBtm > 0 Then shift = wide
            If LevelBtm < 0 Then shift = -wide
        End If
        Return shift
    End Function

    Sub drawDetailPanel(ByRef grf As Graphics)
        det(1) = New Point(frm(1).X + xShift(1), frm(1).Y + yShift(1))
        det(0) = New Point(det(1))
        det(2) = New Point(frm(2).X + xShift(2), frm(2).Y + yShift(2))
        det(3) = New Point(frm(3).X + xShift(3), frm(3).Y + yShift(3))
        det(4) = New Point(frm(4).X + xShift(4), frm(4).Y + yShift(4))
        Dim pen1 As New Pen(Color.Black, 2)
        pen1.DashStyle = Drawing2D.DashStyle.Solid
        grf.DrawPolygon(pen1, det)
        pen1.Dispose()
    End Sub

    ''' <summary>
    ''' True top edge length. For example, PanelWidth 30 with PlumbL 0.5 and PlumbR 0.25 gives
    ''' 30.75; a negative plumb shortens it.
    ''' </summary>
    Function topWidth() As Single
        Dim w As Single
        w = PlumbL + PanelWidth + PlumbR
        Return w
    End Function

    ''' <summary>
    ''' True right edge length. For example, PanelHeight 20 with LevelTop 0.25 and LevelBtm 0.125
    ''' gives 20 - 0.25 + 0.125 = 19.875.
    ''' </summary>
    Function rightHeight() As Single
        Dim h As Single
        h = -LevelTop + PanelHeight + LevelBtm
        Return h
    End Function

    Sub drawDimensions(ByRef grf As Graphics)
        ' The top dimension line's ends follow the same xShift as the top corners, so its arrows
        ' line up with the nudged outline.
        len(1) = New Point(100 + xShift(1), 60)
        len(2) = New Point(300 + xShift(2), 60)
        len(3) = New Point(380, 100)
        len(4) = New Point(380, 250)
        len(5) = New Point(100, 290)
        len(6) = New Point(300, 290)
        len(7) = New Point(20, 100)
        len(8) = New Point(20, 250)

        ' Top and right are labelled with the derived lengths; bottom and left carry the nominal
        ' PanelWidth and PanelHeight.
        addLineWithArrowsAndLabel(grf, len(1), len(2), topWidth, frm(1)) ' top width
        addLineWithArrowsAndLabel(grf, len(3), len(4), rightHeight, frm(1)) ' right height

        addLineWithArrowsAndLabel(grf, len(5), len(6), PanelWidth, frm(1)) 'bottom width
        addLineWithArrowsAndLabel(grf, len(7), len(8), PanelHeight, frm(1)) 'left height
        If inhouse Then
            Dim small As Font = New Font("Arial", 12, FontStyle.Bold)
            DrawTextCentered(grf, 200, 65, axisT, False, small, red)
            DrawTextCentered(grf, 370, 175, axisR, False, small, red)
            DrawTextCentered(grf, 200, 270, axisB, False, small, red)
            DrawTextCentered(grf, 30, 175, axisL, False, small, red)
            small.Dispose()
        End If
    End Sub

    Sub drawOutages(ByRef grf As Graphics)
        Dim pnt As Point
        If PlumbL <> 0 Then
            ' A K-Cut gets two labels: one at the top corner, showing PlumbL2 when that is nonzero
            ' and PlumbL otherwise, and a second one further down showing PlumbL.
            If TaperTL = "K-Cut" Then
                pnt = New Point(frm(1))
                Dim plmb As Single = IIf(PlumbL2 = 0, PlumbL, PlumbL2)
                addOutageLabelLeft(grf, pnt, Frac(plmb) & "", True)
            End If
            If TaperTL = "" OrElse TaperTL = "Upper" Then
                pnt = New Point(frm(1))
                addOutageLabelLeft(grf, pnt, Frac(PlumbL) & "", True)
            ElseIf TaperTL = "K-Cut" OrElse TaperTL = "Lower" Then
                ' Places the label 40 pixels below the middle of the left edge: (100 + 250) / 2 +
                ' 40 = 215.
                pnt = New Point(frm(1).X, (frm(1).Y + frm(4).Y) / 2 + 40)
                addOutageLabelLeft(grf, pnt, Frac(PlumbL) & "", True)
            End If
        End If

        If PlumbR <> 0 Then
            If TaperTR = "K-Cut" Then
                pnt = New Point(frm(2))
                Dim Plmb As Single = IIf(PlumbR2 = 0, PlumbR, PlumbR2)
                addOutageLabelRight(grf, pnt, Frac(Plmb) & "", True)
            End If
            If TaperTR = "" OrElse TaperTR = "Upper" Then
                pnt = New Point(frm(2))
                addOutageLabelRight(grf, pnt, Frac(PlumbR) & "", True)
            ElseIf TaperTR = "K-Cut" OrElse TaperTR = "Lower" Then
                pnt = New Point(frm(2).X, (frm(2).Y + frm(3).Y) / 2 + 40)
                addOutageLabelRight(grf, pnt, Frac(PlumbR) & "", True)
            End If
        End If

        ' A Single in an If is converted to Boolean, so any nonzero LevelBtm counts as true.
        If LevelBtm Then
            pnt = New Point(frm(3))
            addOutageLabelRight(grf, pnt, Frac(LevelBtm) & "", True)
        End If

        If LevelTop Then
            pnt = New Point(frm(2))
            ' The top level label gets a "-T" suffix and passes False for the last argument,
            ' unlike the other labels.
            addOutageLabelRight(grf, pnt, Frac(LevelTop) & "-T", False)
        End If
    End Sub

    Private Sub drawtransomPivot(ByRef grf As Graphics)

        ' Hinges offset from the top use the true top width along det(2) to det(1). Hinges offset
        ' from the bottom use PanelWidth along det(3) to det(4). Hinges offset from any other edge
        ' are not drawn.
        For i = 0 To UBound(mHinges)
            If mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                drawPivots(grf, topWidth, mHinges(i), det(2), det(1))
            ElseIf mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                drawPivots(grf, PanelWidth, mHinges(i), det(3), det(4))
            End If
        Next
    End Sub

    Private Sub drawHandle(ByRef grf As Graphics)
        ' Both calls pass the bottom edge corners, swapped with the hinge side, so the handle
        ' holes end up on the side away from the hinge.
        If HingeLocation = mShowerUnit.PanelEdges.LeftEdge Then
            drawHandleHoles(grf, Me, det(3), det(4), True)
        Else
            drawHandleHoles(grf, Me, det(4), det(3), False)
        End If
    End Sub


    Private Sub drawClamps(ByRef grf As Graphics)
        Dim offset As Single
        Dim detail As String
        ' Each clamp is drawn at most once, because a clamp's edge can match only one branch
        ' across the two chains. The length passed is the true length of that edge: rightHeight
        ' for the right edge and topWidth for the top edge. A clamp whose offset edge is not next
        ' to its own edge is skipped.
        For i = 0 To UBound(mClamps)
            offset = mClamps(i).mHardwareOffset
            detail = mClamps(i).mFabDetail
            If mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge And
                mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                drawClampVertNew(grf, rightHeight, offset, det(3), det(2), False, True, detail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge And
                mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                drawClampVertNew(grf, rightHeight, offset, det(3), det(2), False, False, detail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge And
                mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                drawClampVertNew(grf, PanelHeight, offset, det(4), det(1), True, True, detail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge And
                mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                drawClampVertNew(grf, PanelHeight, offset, det(4), det(1), True, False, detail)
            End If

            If mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge And
                mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.LeftEdge Then
                drawClampHorzNew(grf, topWidth, offset, det(1), det(2), True, True, detail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge And
                mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.RightEdge Then
                drawClampHorzNew(grf, topWidth, offset, det(1), det(2), True, False, detail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge And
                mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.LeftEdge Then
                drawClampHorzNew(grf, PanelWidth, offset, det(4), det(3), False, True, detail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge And
                mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.RightEdge Then
                drawClampHorzNew(grf, PanelWidth, offset, det(4), det(3), False, False, detail)
            End If
        Next
    End Sub

    ReadOnly Property panelName As String
        Get
            Return "Transom Panel"
        End Get
    End Property

    ReadOnly Property glassWeight As Single
        Get
            ' Rounded square footage, which already has its minimum of 3, times the weight per
            ' square foot for the glass thickness, rounded to two places.
            Dim wt As Single = glassSqFoot * SqFtWeight(GlassThick)
            Return Math.Round(wt, 2)
        End Get
    End Property

    ReadOnly Property glassSqFoot As Single
        Get
            ' Uses the larger of each pair of widths and heights, rounded up with RoundUpEven,
            ' converted from square inches. For example, rounded sizes of 24 by 36 give 864 / 144
            ' = 6. A 12 by 24 piece gives 2, which is raised to the 3 square foot minimum.
            glassSqFt = (RoundUpEven(maxWidth) * RoundUpEven(maxHeight)) / 144
            If glassSqFt < 3 Then glassSqFt = 3
            Return Math.Round(glassSqFt, 2)
        End Get
    End Property

    ReadOnly Property polishInch As Integer
        Get
            If EdgeWork = mShowerUnit.edgeWork.Swiped Then Return 0

            ' The local len hides the len field. The perimeter uses the top width and the left
            ' height, each doubled, and the total is rounded again.
            Dim len As Integer = RoundUpEven(topWidth) * 2 + RoundUpEven(PanelHeight) * 2
            Return RoundUpEven(len)
        End Get
    End Property
    ReadOnly Property hingeCount As Integer
        Get
            ' Recomputes all three counters, because a GTW_MM clamp adds to the hinge count as
            ' well as the hinge list length.
            Call calcHolCount_Fab_Count()
            Return hng_Count
        End Get
    End Property

    ReadOnly Property k_Count As Integer
        Get
            ' Counts the sides that carry a horizontal taper: 2 if both are positive, 1 if either
            ' is, otherwise 0.
            If TaperHL > 0 And TaperHR > 0 Then
                Return 2
            ElseIf TaperHL > 0 Or TaperHR > 0 Then
                Return 1
            End If
            Return 0
        End Get
    End Property

    Private Sub calcHolCount_Fab_Count()
        hol_Count = 0 ' handle count
        fab_Count = 0 ' all other count
        ' The hinge count starts from the list length so that clamp details handled below can add
        ' to it.
        hng_Count = mHinges.Length
        ' handle
        If mHandles.mHandleFromBtm > 0 And mHandles.mHandleFromEdge > 0 Then hol_Count = 1
        If mHandles.mHandleSpan > 0 Then hol_Count += 1
        If mHandles.mTbarSpan > 0 Then hol_Count += 1
        'all other(vee, thumb, GTW_MM , )
        For i = 0 To UBound(mClamps)
            ' Thumb and vee cutouts count as fab work. For GTG_180_Oper the fifth comma-separated
            ' field of its cutout details decides: 0 counts a hole, and above 0 counts a fab.
            ' GTW_2O counts two holes, GTW_MM counts as a hinge, and any other detail counts one
            ' hole.
            If isThumbCutout(mClamps(i).mFabDetail) Or isVeeCutout(mClamps(i).mFabDetail) Then
                fab_Count += 1
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTG_180_Oper Then
                Dim n() As String = Split(getCutoutDetails(mClamps(i).mFabDetail), ", ")
                If n(4) = 0 Then
                    hol_Count += 1
                End If
                If n(4) > 0 Then
                    fab_Count += 1
                End If
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTW_2O Then
                hol_Count += 2
            ElseIf mClamps(i).mFabDetail = mShowerUnit.cutoutDetails.GTW_MM Then
                hng_Count += 1
            Else
                hol_Count += 1
            End If
        Next
    End Sub
    ReadOnly Property clampCount As Integer
        Get
            Call calcHolCount_Fab_Count()
            Return fab_Count
        End Get
    End Property
    ReadOnly Property holeCount As Integer
        Get
            Call calcHolCount_Fab_Count()
            Return hol_Count
        End Get
    End Property

    ReadOnly Property outOfSquare As Integer
        Get
            ' Any nonzero plumb or level makes the panel out of square.
            If PlumbL = 0 And PlumbR = 0 And LevelBtm = 0 And LevelTop = 0 Then
                Return 0
            Else
                Return 1
            End If
        End Get
    End Property

    ReadOnly Property nonStd_Cutouts As Integer
        Get
            Dim ct As Integer = 0
            ' Counts the cutouts whose detail fails the standard check against its own looked-up
            ' cutout details.
            For d As Integer = 0 To UBound(Cutouts)
                Dim detail As String = Cutouts(d).Detail
                Dim stnd As Boolean = isStandardCutoutDetail(detail, getCutoutDetails(detail))
                If Not stnd Then ct += 1
            Next
            Return ct
        End Get
    End Property
    ReadOnly Property oversize As Integer
        Get
            ' Panels of 45 square feet or more, after rounding and the 3 square foot minimum,
            ' count as oversize.
            If glassSqFoot >= 45 Then Return 1
            Return 0
        End Get
    End Property

    ReadOnly Property oversizeNORREVO As Boolean
        Get
            ' Takes the larger of the nominal and derived size in each direction. The limit is met
            ' in either orientation: for example, 80 by 85 returns true, while 80 by 80 returns
            ' false because neither side passes 84.
            Dim w As Single = IIf(PanelWidth > topWidth, PanelWidth, topWidth)
            Dim h As Single = IIf(PanelHeight > rightHeight, PanelHeight, rightHeight)
            If w > 78 And h > 84 Then
                Return True
            ElseIf w > 84 And h > 78 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ReadOnly Property oversizeTruck As Boolean
        Get
            ' True only when both the larger width and the larger height exceed 75.
            Dim w As Single = IIf(PanelWidth > topWidth, PanelWidth, topWidth)
            Dim h As Single = IIf(PanelHeight > rightHeight, PanelHeight, rightHeight)
            If w > 75 And h > 75 Then Return True
            Return False
        End Get
    End Property

    ReadOnly Property Radiused As Integer
        Get
            Return 0
        End Get
    End Property

    ReadOnly Property maxWidth As Single
        Get
            ' Returns the larger of PanelWidth and topWidth; on a tie it returns PanelWidth.
            If PanelWidth >= topWidth Then
                Return PanelWidth
            ElseIf topWidth > PanelWidth Then
                Return topWidth
            Else
                Return 0
            End If
        End Get
    End Property

    ReadOnly Property maxHeight As Single
        Get
            ' Returns the larger of PanelHeight and rightHeight; on a tie it returns PanelHeight.
            If PanelHeight >= rightHeight Then
                Return PanelHeight
            ElseIf rightHeight > PanelHeight Then
                Return rightHeight
            Else
                Return 0
            End If
        End Get
    End Property

    ReadOnly Property shape As String
        Get
            ' Returns "0" only for a plain rectangle: no plumb, level or horizontal taper. Once
            ' those are all zero, the width and height comparisons hold by construction.
            If PlumbL <> 0 OrElse PlumbR <> 0 Then Return ""
            If LevelBtm <> 0 OrElse LevelTop <> 0 Then Return ""
            If TaperHR > 0 Or TaperHL > 0 Then Return ""
            If PanelWidth = topWidth And rightHeight = PanelHeight Then Return "0"
            Return "" ' Transom
        End Get
    End Property

    ReadOnly Property gtEdgework As String
        Get
            ' Any polished inches or hand polish selects PALL; otherwise the edge is SEAM.
            If polishInch + HandPolish > 0 Then
                Return "PALL"
            Else
                Return "SEAM"
            End If
        End Get
    End Property

    ReadOnly Property gtProcess As String
        Get
            Dim p As String = ""
            ' Builds a process code such as "2H 1K " from the counts, with a trailing space after
            ' each part. Every holeCount read recomputes the counters.
            If holeCount > 0 Then p = p & holeCount & "H "
            If notchCount > 0 Then p = p & notchCount & "N "
            If k_Count > 0 Then p = p & k_Count & "K "
            Return p
        End Get
    End Property

    Private Sub clearAxis()
        axisT = ""
        axisR = ""
        axisB = ""
        axisL = ""
    End Sub

    ''' <summary>
    ''' The true outline is traced anticlockwise from the bottom-left origin. Corner 4 works out to
    ''' (PanelWidth, -LevelBtm), because the plumb and level terms cancel through topWidth and
    ''' rightHeight. For example, width 30, height 20, PlumbL 0.5 and LevelBtm 0.125 give corner 2
    ''' at (-0.5, 20) and corner 4 at (30, -0.125).
    ''' </summary>
    Private Sub DxfPanelPoints()
        clearAxis()
        dxfC = {}
        dxfO = {}
        dxfH = {}

        axisB = "X"
        axisL = "Y"

        dxfp(1) = New PointF(0, 0)
        dxfp(2) = New PointF(dxfp(1).X - PlumbL, dxfp(1).Y + PanelHeight)
        dxfp(3) = New PointF(dxfp(2).X + topWidth, dxfp(2).Y - LevelTop)
        dxfp(4) = New PointF(dxfp(3).X - PlumbR, dxfp(3).Y - rightHeight)

        ' Fab points are placed on the unshifted corners, which is why the shift below is applied
        ' to the fab lists as well as to dxfp.
        Call setClampDXF()
        Call setHolesDXF()
        Call setHingeDXF()

        ' x becomes the distance the top-left corner sits left of the origin, so it is nonzero
        ' only when PlumbL is positive. That one offset is applied to every corner and every fab
        ' list so they stay aligned.
        If PlumbL <> 0 Then
            'should shift all dxfp() to move plum out of view.
            Dim x As Double
            If dxfp(2).X < dxfp(1).X Then x = -dxfp(2).X
            dxfp = Array.ConvertAll(dxfp, Function(p) ShiftX(p, x))
            shiftXDxfFab(dxfC, x)
            shiftXDxfFab(dxfH, x)
            shiftXDxfFab(dxfO, x)
            x = 0
        End If

        ' Shower Guard glass gets no axis letters on the drawing.
        If InStr(GlassColor, "Shower Guard") > 0 Then
            clearAxis()
        End If
    End Sub

    Private Sub setClampDXF()
        Dim location As PointF
        ' For each edge, the first corner passed to AlongE is the corner on the edge the offset is
        ' measured from, and the second is the other end of the clamp's edge. For example, a
        ' left-edge clamp offset from the top is measured from dxfp(2) toward dxfp(1).
        For i = 0 To UBound(mClamps)
            If mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge And
                    mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                location = AlongE(dxfp(1), dxfp(2), mClamps(i).mHardwareOffset)
                addDXFClamp(location, DXFFab.side.left, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge And
                        mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                location = AlongE(dxfp(2), dxfp(1), mClamps(i).mHardwareOffset)
                addDXFClamp(location, DXFFab.side.left, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge And
                         mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.TopEdge Then
                location = AlongE(dxfp(3), dxfp(4), mClamps(i).mHardwareOffset)
                addDXFClamp(location, DXFFab.side.right, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge And
                         mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                location = AlongE(dxfp(4), dxfp(3), mClamps(i).mHardwareOffset)
                addDXFClamp(location, DXFFab.side.right, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge And
                         mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.LeftEdge Then
                location = AlongE(dxfp(2), dxfp(3), mClamps(i).mHardwareOffset)
                addDXFClamp(location, DXFFab.side.top, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge And
                         mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.RightEdge Then
                location = AlongE(dxfp(3), dxfp(2), mClamps(i).mHardwareOffset)
                addDXFClamp(location, DXFFab.side.top, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge And
                         mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.LeftEdge Then
                location = AlongE(dxfp(1), dxfp(4), mClamps(i).mHardwareOffset)
                addDXFClamp(location, DXFFab.side.bottom, mClamps(i).mFabDetail)
            ElseIf mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge And
                         mClamps(i).mOffsetFrom = mShowerUnit.PanelEdges.RightEdge Then
                location = AlongE(dxfp(4), dxfp(1), mClamps(i).mHardwareOffset)
                addDXFClamp(location, DXFFab.side.bottom, mClamps(i).mFabDetail)
            End If

        Next
    End Sub

    Private Sub setHingeDXF()
        Dim location As PointF
        ' Only hinges offset from the bottom edge are placed, measured from the bottom-left or
        ' bottom-right corner according to mHingeLocation.
        For i = 0 To UBound(mHinges)
            If mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge And
                    mHinges(i).mHingeLocation = mShowerUnit.PanelEdges.LeftEdge Then
                location = AlongE(dxfp(1), dxfp(4), mHinges(i).mHingeOffset)
                addDXFHinge(location, DXFFab.side.bottom, mHinges(i).mFabDetail)
            ElseIf mHinges(i).mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge And
                         mHinges(i).mHingeLocation = mShowerUnit.PanelEdges.RightEdge Then
                location = AlongE(dxfp(4), dxfp(1), mHinges(i).mHingeOffset)
                addDXFHinge(location, DXFFab.side.bottom, mHinges(i).mFabDetail)
            End If
        Next
    End Sub

    Private Sub setHolesDXF()
        Dim location As PointF
        ' One detail array is reused for every hole and joined as "edge distance, hole size, 0, 0,
        ' 0", with field 0 rewritten before each join. The integer zeros are stored as the string
        ' "0".
        Dim detail(4) As String
        detail(1) = mHandles.mHoleSize
        detail(2) = 0
        detail(3) = 0
        detail(4) = 0

        ' Every hole is measured up the left edge from the bottom-left corner. For example,
        ' FromBtm 36, FromEdge 3, Span 8 and TbarSpan 2 give holes at heights 36, 44 and 44, at 3,
        ' 3 and 5 in from the edge.
        If mHandles.mHandleFromEdge > 0 And mHandles.mHandleFromBtm > 0 Then 'Leverage handle
            location = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm)
            detail(0) = mHandles.mHandleFromEdge
            addDXFOther(location, DXFFab.side.left, Join(detail, ", "))
        End If

        If mHandles.mHandleSpan > 0 Then
            location = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            detail(0) = mHandles.mHandleFromEdge
            addDXFOther(location, DXFFab.side.left, Join(detail, ", "))
        End If

        If mHandles.mTbarSpan > 0 Then
            location = AlongE(dxfp(1), dxfp(2), mHandles.mHandleFromBtm + mHandles.mHandleSpan)
            detail(0) = mHandles.mHandleFromEdge + mHandles.mTbarSpan
            addDXFOther(location, DXFFab.side.left, Join(detail, ", "))
        End If
    End Sub

    Private Sub addDXFClamp(location As PointF, direction As DXFFab.side, detail As String)
        ' Grows the array by one and appends. On the empty starting array UBound is -1, so the
        ' first entry goes to index 0.
        Dim i = UBound(dxfC) + 1
        ReDim Preserve dxfC(i)
        dxfC(i) = New DXFFab(location, direction, detail)
    End Sub
    Private Sub addDXFOther(location As PointF, direction As DXFFab.side, detail As String)
        Dim i = UBound(dxfO) + 1
        ReDim Preserve dxfO(i)
        dxfO(i) = New DXFFab(location, direction, detail)
    End Sub

    Private Sub addDXFHinge(location As PointF, direction As DXFFab.side, detail As String)
        Dim i = UBound(dxfH) + 1
        ReDim Preserve dxfH(i)
        dxfH(i) = New DXFFab(location, direction, detail)
    End Sub

    Public Sub BuildDXF(ByRef File As String, ByVal show As Boolean)
        ' Rebuilds the corners and fab lists so the file reflects current panel values even if
        ' DrawPanel has not run.
        DxfPanelPoints()
        StartDXF(File)
        AddDXF_Entity(DXF_Panel(dxfp))

        For i = 0 To UBound(dxfC)
            ' Clamp and hinge details are codes expanded through getCutoutDetails. The other holes
            ' already hold the joined field string from setHolesDXF, so theirs is passed as is.
            AddDXF_Entity(DXF_Clamp(dxfC(i).fabDirection, dxfC(i).fabLocation, getCutoutDetails(dxfC(i).fabDetail), dxfC(i).OriginalSide))
        Next
        For i = 0 To UBound(dxfO)
            AddDXF_Entity(DXF_Clamp(dxfO(i).fabDirection, dxfO(i).fabLocation, dxfO(i).fabDetail, dxfO(i).OriginalSide))
        Next
        For i = 0 To UBound(dxfH)
            AddDXF_Entity(DXF_Hinge(dxfH(i).fabDirection, dxfH(i).fabLocation, getCutoutDetails(dxfH(i).fabDetail)))
        Next
        CompleteDXf(show)
    End Sub
End Class
