' Attaches hardware such as hinges, T-bars, bypass pulls, handles, channels and panel clips to the
' panels of a shower unit, and builds 3D point lists for handles. Most routines fill fields on a
' panel passed ByRef and then hand that panel to a point-building routine, so the stored values
' must be set before that call. Whole-unit routines loop over the Door, LeftOfDoor, RightOfDoor or
' pDims arrays and call the per-panel overload with the same name. Many of them check the
' module-level styles atBtm, atTop and atWall first and do nothing when no relevant style is set.
Partial Public Module m3dPanel

    ''' <summary>
    ''' Adds one hinge to the end of the panel's hinge array and then rebuilds the hinge blocks for
    ''' the whole panel. mHinges must already be dimensioned, because UBound on an unallocated array
    ''' throws. Each call grows the array by one, so calling it twice with the same arguments gives
    ''' two identical hinges.
    ''' </summary>
    Sub AddHinge_3D(ByRef ishower As tShower, ByRef ipanel As PanelDims, mlocation As mShowerUnit.PanelEdges, mfrom As mShowerUnit.PanelEdges, mdistance As Single, fab As String)
        With ipanel
            ReDim Preserve ipanel.mHinges(UBound(ipanel.mHinges) + 1)
            ipanel.mHinges(UBound(ipanel.mHinges)).mHingeLocation = mlocation
            ipanel.mHinges(UBound(ipanel.mHinges)).mOffsetFrom = mfrom
            ipanel.mHinges(UBound(ipanel.mHinges)).mHingeOffset = mdistance
            ipanel.mHinges(UBound(ipanel.mHinges)).mFabDetail = setCutoutDetailFromLetter(fab)
            ' Letters B and M on a full-height panel at plus or minus 90 degrees replace the
            ' mapped detail with B_HD_MM90. For example, fab "M" with pAngle -90 gives B_HD_MM90
            ' rather than M_HD_SQ, because Math.Abs turns -90 into 90.
            If (fab = "B" Or fab = "M") And isFullheightPanel(ipanel.pType) And Math.Abs(ipanel.pAngle) = 90 Then
                ipanel.mHinges(UBound(ipanel.mHinges)).mFabDetail = mShowerUnit.cutoutDetails.B_HD_MM90
            ElseIf fab = "D" And isFullheightPanel(ipanel.pType) And Math.Abs(ipanel.pAngle) = 90 Then
            End If
            ' A letter that is not in the map leaves the detail as Nothing, so the user is warned.
            ' The hinge stays in the array and its blocks are still built.
            If ipanel.mHinges(UBound(ipanel.mHinges)).mFabDetail = Nothing Then MsgBox("Hinge needs fabrication detail")
            SetHingeBlocks(ishower, ipanel)
        End With
    End Sub
    ''' <summary>
    ''' Maps a single fabrication letter to a cutout detail. The match is exact and case-sensitive,
    ''' so "b" or "B " fall through to Nothing.
    ''' </summary>
    Function setCutoutDetailFromLetter(letter As String) As mShowerUnit.cutoutDetails
        If letter = "A" Then
            setCutoutDetailFromLetter = mShowerUnit.cutoutDetails.A_HD_SQ_DEEP
        ElseIf letter = "B" Then
            setCutoutDetailFromLetter = mShowerUnit.cutoutDetails.B_HD_MM
        ElseIf letter = "C" Then
            setCutoutDetailFromLetter = mShowerUnit.cutoutDetails.C_SD_MM_CRL
        ElseIf letter = "D" Then
            setCutoutDetailFromLetter = mShowerUnit.cutoutDetails.D_SD_MM
        ElseIf letter = "E" Then
            setCutoutDetailFromLetter = mShowerUnit.cutoutDetails.E_SD_PV
        ElseIf letter = "H" Then
            setCutoutDetailFromLetter = mShowerUnit.cutoutDetails.H_HD_PV
        ElseIf letter = "K" Then
            setCutoutDetailFromLetter = mShowerUnit.cutoutDetails.K_SD_MM_DEEP
        ElseIf letter = "M" Then
            setCutoutDetailFromLetter = mShowerUnit.cutoutDetails.M_HD_SQ
        ElseIf letter = "R" Then
            setCutoutDetailFromLetter = mShowerUnit.cutoutDetails.R_HD_MM_DEEP
        Else
            setCutoutDetailFromLetter = Nothing
        End If
    End Function
    ''' <summary>
    ''' Stores T-bar parameters on the panel and builds its points from the left or the right
    ''' depending on where the panel sits. If the bottom or edge offset is zero, nothing is stored.
    ''' </summary>
    Sub AddTbar_3D(ByRef ishower As tShower, ByRef ipanel As PanelDims, mlocation As mShowerUnit.PanelEdges, mSpan As Single, mEdge As Single, mBottom As Single, mHole As Single, mBTB As Boolean)
        If mBottom = 0 Or mEdge = 0 Then Exit Sub
        With ipanel
            .mTbars.mTbarLocation = mlocation
            .mTbars.mTbarSpan = mSpan
            .mTbars.mFromEdge = mEdge
            .mTbars.mFromBtm = mBottom
            .mTbars.mHoleSize = mHole
            .mTbars.mBTB = mBTB
            ' Right-hand panels take left-side points and left-hand panels take right-side points.
            ' For door-left and NiaFace panels, the side is chosen from the requested edge. A
            ' panel in any other location keeps the stored values but gets no points.
            If .pLocation = iLoc.iRight Or (.pLocation = iLoc.iDoorLeft And mlocation = mShowerUnit.PanelEdges.LeftEdge) Then setTbarPointsL(ishower, ipanel)
            If .pLocation = iLoc.iLeft Or (.pLocation = iLoc.iDoorLeft And mlocation = mShowerUnit.PanelEdges.RightEdge) Then setTbarPointsR(ishower, ipanel)
            If .pLocation = iLoc.iNiaFace And mlocation = mShowerUnit.PanelEdges.LeftEdge Then setTbarPointsL(ishower, ipanel)
            If .pLocation = iLoc.iNiaFace And mlocation = mShowerUnit.PanelEdges.RightEdge Then setTbarPointsR(ishower, ipanel)
        End With
    End Sub
    ''' <summary>
    ''' This overload takes a packed parameter record instead of separate values. It guards on span
    ''' and edge offset rather than bottom offset, and it chooses the side only from the panel
    ''' location. Door-right panels use left points and door-left panels use right points.
    ''' </summary>
    Sub AddTbar_3D(ByRef ishower As tShower, ByRef ipanel As PanelDims, mTbar As mShowerUnit.TbarParam)
        If mTbar.mTbarSpan = 0 Or mTbar.mFromEdge = 0 Then Exit Sub
        With ipanel
            .mTbars.mTbarLocation = mTbar.mTbarLocation
            .mTbars.mTbarSpan = mTbar.mTbarSpan
            .mTbars.mFromEdge = mTbar.mFromEdge
            .mTbars.mFromBtm = mTbar.mFromBtm
            .mTbars.mBTB = mTbar.mBTB
            .mTbars.mHoleSize = mTbar.mHoleSize
            If .pLocation = iLoc.iRight Or .pLocation = iLoc.iDoorRight Then setTbarPointsL(ishower, ipanel)
            If .pLocation = iLoc.iLeft Or .pLocation = iLoc.iDoorLeft Then setTbarPointsR(ishower, ipanel)
        End With
    End Sub
    ''' <summary>
    ''' Adds up to two bypass T-bars and two pulls to one panel, and skips any item whose hole size
    ''' is zero. The second T-bar receives the negated leftIn flag, so the two bars are always
    ''' placed on opposite sides.
    ''' </summary>
    Sub AddBypassTbar_3D(ByRef ishower As tShower, ByRef ipanel As PanelDims, mTbar1 As mShowerUnit.TbarParam, mTbar2 As mShowerUnit.TbarParam, leftIn As Boolean, pull1 As mShowerUnit.HandleParam, pull2 As mShowerUnit.HandleParam)
        If mTbar1.mHoleSize <> 0 Then
            setBybassTbarL(ishower, ipanel, mTbar1, leftIn, 20)
        End If
        If mTbar2.mHoleSize <> 0 Then
            setBybassTbarR(ishower, ipanel, mTbar2, Not leftIn, 20)
        End If
        If pull1.mHoleSize <> 0 Then
            SetBypassHandle(ishower, ipanel, pull1)
        End If
        If pull2.mHoleSize <> 0 Then
            SetBypassHandle(ishower, ipanel, pull2)
        End If
    End Sub
    ''' <summary>
    ''' Applies a header detail to every panel in the Door, LeftOfDoor and RightOfDoor groups. When
    ''' top is 2, only door panels also get a sill detail. For any other value, every panel in all
    ''' three groups gets a threshold detail instead.
    ''' </summary>
    Sub setHeaderDetail(ByRef ishower As tShower, top As Integer)
        For i = 0 To UBound(ishower.Door)
            setHeaderDetail(ishower, ishower.Door(i), top)
            If top = 2 Then setSillDetail(ishower, ishower.Door(i))
            If top <> 2 Then setThresholdDetail(ishower, ishower.Door(i))
        Next
        For i = 0 To UBound(ishower.LeftOfDoor)
            setHeaderDetail(ishower, ishower.LeftOfDoor(i), top)
            If top <> 2 Then setThresholdDetail(ishower, ishower.LeftOfDoor(i))
        Next
        For i = 0 To UBound(ishower.RightOfDoor)
            setHeaderDetail(ishower, ishower.RightOfDoor(i), top)
            If top <> 2 Then setThresholdDetail(ishower, ishower.RightOfDoor(i))
        Next
    End Sub
    ''' <summary>
    ''' Runs only when the bottom style is Hi or Low. It works on the module-level DoorPanel rather
    ''' than on a panel taken from ishower.
    ''' </summary>
    Sub setNiagaraHorizChannel(ByRef ishower As tShower)
        If atBtm <> PanelStyles.Hi And atBtm <> PanelStyles.Low Then Exit Sub
        setHorizChannels(ishower, DoorPanel)
    End Sub
    Sub setEuroHorizChannel(ByRef ishower As tShower)
        setHorizChannels(ishower, DoorPanel)
    End Sub
    ''' <summary>
    ''' Like the other channel loops below, this visits only the panels beside the door (LeftOfDoor,
    ''' then RightOfDoor) and never touches the Door array.
    ''' </summary>
    Sub setHorizChannel(ByRef ishower As tShower)
        For i = 0 To UBound(ishower.LeftOfDoor)
            setHorizChannels(ishower, ishower.LeftOfDoor(i))
        Next
        For i = 0 To UBound(ishower.RightOfDoor)
            setHorizChannels(ishower, ishower.RightOfDoor(i))
        Next
    End Sub
    ''' <summary>
    ''' Applies vertical channels to the two module-level panels egFixed and egExtra, in that order.
    ''' </summary>
    Sub setEuroVertChannel(ByRef ishower As tShower)
        setVertChannels(ishower, egFixed)
        setVertChannels(ishower, egExtra)
    End Sub
    Sub setVertChannel(ByRef ishower As tShower)
        For i = 0 To UBound(ishower.LeftOfDoor)
            setVertChannels(ishower, ishower.LeftOfDoor(i))
        Next
        For i = 0 To UBound(ishower.RightOfDoor)
            setVertChannels(ishower, ishower.RightOfDoor(i))
        Next
    End Sub
    Sub setAtlanticHorizChannel(ByRef ishower As tShower)
        For i = 0 To UBound(ishower.LeftOfDoor)
            setAtlanticHorizChannels(ishower, ishower.LeftOfDoor(i))
        Next
        For i = 0 To UBound(ishower.RightOfDoor)
            setAtlanticHorizChannels(ishower, ishower.RightOfDoor(i))
        Next
    End Sub
    Sub setAtlanticVertChannel(ByRef ishower As tShower)
        For i = 0 To UBound(ishower.LeftOfDoor)
            setAtlanticVertChannels(ishower, ishower.LeftOfDoor(i))
        Next
        For i = 0 To UBound(ishower.RightOfDoor)
            setAtlanticVertChannels(ishower, ishower.RightOfDoor(i))
        Next
    End Sub
    Sub setGulfHorizChannel(ByRef ishower As tShower)
        For i = 0 To UBound(ishower.LeftOfDoor)
            setGulfHorizChannels(ishower, ishower.LeftOfDoor(i))
        Next
        For i = 0 To UBound(ishower.RightOfDoor)
            setGulfHorizChannels(ishower, ishower.RightOfDoor(i))
        Next
    End Sub
    Sub setGulfVertChannel(ByRef ishower As tShower)
        For i = 0 To UBound(ishower.LeftOfDoor)
            setGulfVertChannels(ishower, ishower.LeftOfDoor(i))
        Next
        For i = 0 To UBound(ishower.RightOfDoor)
            setGulfVertChannels(ishower, ishower.RightOfDoor(i))
        Next
    End Sub

    ''' <summary>
    ''' Adds horizontal clips only to NiaFace panels, and only when the bottom style is Clamp or
    ''' Clip.
    ''' </summary>
    Sub setNiagaraHorizPanelClips(ByRef ishower As tShower)
        If atBtm <> PanelStyles.Clamp And atBtm <> PanelStyles.Clip Then Exit Sub
        For i = 0 To UBound(ishower.pDims)
            If ishower.pDims(i).pLocation = iLoc.iNiaFace Then setHorizPanelClips(ishower, ishower.pDims(i))
        Next
    End Sub
    Sub setHorizPanelClips(ByRef ishower As tShower)
        ' Goes ahead if the bottom style is Clamp or Clip, or if the top style is Clamp, Clip,
        ' Zclip or Sleeve. Only panels located left or right receive clips.
        If atBtm <> PanelStyles.Clamp And atBtm <> PanelStyles.Clip And atTop <> PanelStyles.Clamp And atTop <> PanelStyles.Clip And atTop <> PanelStyles.Zclip And atTop <> PanelStyles.Sleeve Then Exit Sub
        For i = 0 To UBound(ishower.pDims)
            If ishower.pDims(i).pLocation = iLoc.iLeft Then
                setHorizPanelClips(ishower, ishower.pDims(i))
            ElseIf ishower.pDims(i).pLocation = iLoc.iRight Then
                setHorizPanelClips(ishower, ishower.pDims(i))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns True as soon as any hardware item on any panel of the module-level Shower is of type
    ''' GTG. It returns False if none is found. It reads Shower, not a unit passed by a caller.
    ''' </summary>
    Private Function hasGTG() As Boolean
        Dim i As Integer
        For i = 0 To UBound(Shower.pDims)
            For h = 0 To UBound(Shower.pDims(i).mHardware)
                If Shower.pDims(i).mHardware(h).mHardwareType = mShowerUnit.pnlHardwareTypes.GTG Then Return True
            Next
        Next
        Return False
    End Function
    ''' <summary>
    ''' Adds vertical clips to left, right and NiaFace panels with no style check, unlike the
    ''' non-Niagara version below.
    ''' </summary>
    Sub setNiagaraVertPanelClips(ByRef ishower As tShower)

        For i = 0 To UBound(ishower.pDims)
            If ishower.pDims(i).pLocation = iLoc.iLeft Then
                setNiagaraVertPanelClips(ishower, ishower.pDims(i))
            ElseIf ishower.pDims(i).pLocation = iLoc.iRight Then
                setNiagaraVertPanelClips(ishower, ishower.pDims(i))
            ElseIf ishower.pDims(i).pLocation = iLoc.iNiaFace Then
                setNiagaraVertPanelClips(ishower, ishower.pDims(i))
            End If
        Next
    End Sub
    Sub setVertPanelClips(ByRef ishower As tShower)
        ' Goes ahead if any one of these holds: bottom clamp/clip, wall clamp/clip, a transom
        ' exists, or GTG hardware exists. Because And does not short-circuit, hasTransom and
        ' hasGTG are both evaluated on every call.
        If atBtm <> PanelStyles.Clamp And atBtm <> PanelStyles.Clip And atWall <> PanelStyles.Clamp And atWall <> PanelStyles.Clip And hasTransom() = False And hasGTG() = False Then Exit Sub
        For i = 0 To UBound(ishower.pDims)
            If ishower.pDims(i).pLocation = iLoc.iLeft Then
                setVertPanelClips(ishower, ishower.pDims(i))
            ElseIf ishower.pDims(i).pLocation = iLoc.iRight Then
                setVertPanelClips(ishower, ishower.pDims(i))
            ElseIf isTransom(ishower.pDims(i).pType) Then
                setVertPanelClips(ishower, ishower.pDims(i))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds a 12-point 3D outline for a handle and appends it to ishower.handle. A zero handle
    ''' span is treated as a back-to-back T-bar, so the handle's own values are copied into mTbars
    ''' and SetTbar draws it.
    ''' </summary>
    Sub SetHandlePoints(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        Dim h As Single
        Dim v As Single
        Dim tbarLgth As Single
        Dim tbarV As Single
        Dim lHand As Integer
        Dim pos As Single
        Dim ladderBar As Single
        ' Comparing a Single with Nothing tests for zero, so a handle offset of 0 from the edge
        ' adds nothing.
        If ipanel.mHandles.mHandleFromEdge = Nothing Then Exit Sub
        If ipanel.mHandles.mHandleSpan = 0 Then
            ipanel.mTbars.mTbarLocation = ipanel.mHandles.mHandleLocation
            ipanel.mTbars.mTbarSpan = ipanel.mHandles.mTbarSpan
            ipanel.mTbars.mFromEdge = ipanel.mHandles.mHandleFromEdge
            ipanel.mTbars.mFromBtm = ipanel.mHandles.mHandleFromBtm
            ipanel.mTbars.mBTB = True
            SetTbar(ishower, ipanel)
        Else
            ' All distances are scaled by mScale before use. The ladder option adds one scaled
            ' unit of overshoot at the bar ends.
            h = ipanel.mHandles.mHandleSpan * mScale
            v = ipanel.mHandles.mHandleFromEdge * mScale
            tbarLgth = ipanel.mHandles.mTbarSpan * mScale
            tbarV = ipanel.mHandles.mHandleFromBtm * mScale
            lHand = ipanel.mHandles.mHandleLocation
            If ipanel.mHandles.mLadder = True Then
                ladderBar = 1 * mScale
            Else
                ladderBar = 0
            End If
            With ishower
                ReDim Preserve .handle(UBound(.handle) + 1)
                With .handle(UBound(.handle))
                    ReDim .X(11)
                    ReDim .Y(11)
                    ReDim .Z(11)
                    ' lHand 2 mirrors the position to negative X, and lHand 1 keeps it positive.
                    ' For example, with thispos.X 100 and v 50, lHand 1 gives pos 150 and lHand 2
                    ' gives pos -150. Any other value leaves pos at 0.
                    If lHand = 2 Then pos = -ipanel.thispos.X - v
                    If lHand = 1 Then pos = ipanel.thispos.X + v
                    ' With a T-bar, the first four points run horizontally at the top height (base
                    ' + tbarV + h). They start tbarLgth away from pos, on the side that lHand
                    ' selects. Without a T-bar, they run vertically up the pos line from the base
                    ' height.
                    If tbarLgth > 0 Then
                        If lHand = 2 Then
                            .X(0) = pos - tbarLgth
                            .X(1) = pos - tbarLgth
                            .X(2) = pos - tbarLgth - ladderBar
                            .X(3) = pos + ladderBar
                        Else
                            .X(0) = pos + tbarLgth
                            .X(1) = pos + tbarLgth
                            .X(2) = pos + tbarLgth + ladderBar
                            .X(3) = pos - ladderBar
                        End If
                        .Y(0) = ipanel.thispos.Y + tbarV + h
                        .Z(0) = 0
                        .Y(1) = ipanel.thispos.Y + tbarV + h
                        .Z(1) = 80
                        .Y(2) = ipanel.thispos.Y + tbarV + h
                        .Z(2) = 80
                        .Y(3) = ipanel.thispos.Y + tbarV + h
                        .Z(3) = 80
                    Else
                        .X(0) = pos
                        .Y(0) = ipanel.thispos.Y + tbarV
                        .Z(0) = 0
                        .X(1) = .X(0)
                        .Y(1) = ipanel.thispos.Y + tbarV
                        .Z(1) = 80
                        .X(2) = pos
                        .Y(2) = ipanel.thispos.Y + tbarV - ladderBar
                        .Z(2) = 80
                        .X(3) = pos
                        .Y(3) = ipanel.thispos.Y + tbarV + h + ladderBar
                        .Z(3) = 80
                    End If
                    ' The remaining points follow the handle line at Z 80, come back to Z 0 at the
                    ' top, and repeat it at Z -80. Points 8 and 9 carry the ladder overshoot, and
                    ' the path ends at the base height at Z 0. Points 5 and 6 are the same point.
                    .X(4) = pos
                    .Y(4) = ipanel.thispos.Y + tbarV + h
                    .Z(4) = 80
                    .X(5) = pos
                    .Y(5) = ipanel.thispos.Y + tbarV + h
                    .Z(5) = 0
                    .X(6) = pos
                    .Y(6) = ipanel.thispos.Y + tbarV + h
                    .Z(6) = 0
                    .X(7) = pos
                    .Y(7) = ipanel.thispos.Y + tbarV + h
                    .Z(7) = -80
                    .X(8) = pos
                    .Y(8) = ipanel.thispos.Y + tbarV + h + ladderBar
                    .Z(8) = -80
                    .X(9) = pos
                    .Y(9) = ipanel.thispos.Y + tbarV - ladderBar
                    .Z(9) = -80
                    .X(10) = pos
                    .Y(10) = ipanel.thispos.Y + tbarV
                    .Z(10) = -80
                    .X(11) = pos
                    .Y(11) = ipanel.thispos.Y + tbarV
                    .Z(11) = 0
                End With
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same outline as the overload above, with extra unscaled offsets for frame and strike. The
    ''' T-bar fallback ignores those offsets.
    ''' </summary>
    Sub SetHandlePoints(ByRef ishower As tShower, ByRef ipanel As PanelDims, framed As Boolean, strike As Boolean)
        Dim h As Single
        Dim v As Single
        Dim tbarLgth As Single
        Dim tbarV As Single
        Dim lHand As Integer
        Dim pos As Single
        Dim ladderBar As Single
        Dim mwithFrame As Single
        ' A fixed 43 is always added to the vertical offset after scaling, whatever framed and
        ' strike are.
        Dim mwithStrike2 As Single = 43
        If ipanel.mHandles.mHandleFromEdge = Nothing Then Exit Sub
        ' Each flag adds 40 to the horizontal offset, giving 0, 40 or 80. For example, if
        ' mHandleFromEdge*mScale is 50 and both flags are set, v becomes 130.
        mwithFrame = CSng(IIf(framed, 40, 0) + IIf(strike, 40, 0))
        If ipanel.mHandles.mHandleSpan = 0 Then
            ipanel.mTbars.mTbarLocation = ipanel.mHandles.mHandleLocation
            ipanel.mTbars.mTbarSpan = ipanel.mHandles.mTbarSpan
            ipanel.mTbars.mFromEdge = ipanel.mHandles.mHandleFromEdge
            ipanel.mTbars.mFromBtm = ipanel.mHandles.mHandleFromBtm
            ipanel.mTbars.mBTB = True
            SetTbar(ishower, ipanel)
        Else
            h = ipanel.mHandles.mHandleSpan * mScale
            v = ipanel.mHandles.mHandleFromEdge * mScale + mwithFrame
            tbarLgth = ipanel.mHandles.mTbarSpan * mScale
            tbarV = ipanel.mHandles.mHandleFromBtm * mScale + mwithStrike2
            lHand = ipanel.mHandles.mHandleLocation
            If ipanel.mHandles.mLadder = True Then
                ladderBar = 1 * mScale
            Else
                ladderBar = 0
            End If
            With ishower
                ReDim Preserve .handle(UBound(.handle) + 1)
                With .handle(UBound(.handle))
                    ReDim .X(11)
                    ReDim .Y(11)
                    ReDim .Z(11)
                    If lHand = 2 Then pos = -ipanel.thispos.X - v
                    If lHand = 1 Then pos = ipanel.thispos.X + v
                    If tbarLgth > 0 Then
                        If lHand = 2 Then
                            .X(0) = pos - tbarLgth
                            .X(1) = pos - tbarLgth
                            .X(2) = pos - tbarLgth - ladderBar
                            .X(3) = pos + ladderBar
                        Else
                            .X(0) = pos + tbarLgth
                            .X(1) = pos + tbarLgth
                            .X(2) = pos + tbarLgth + ladderBar
                            .X(3) = pos - ladderBar
                        End If
                        .Y(0) = ipanel.thispos.Y + tbarV + h
                        .Z(0) = 0
                        .Y(1) = ipanel.thispos.Y + tbarV + h
                        .Z(1) = 80
                        .Y(2) = ipanel.thispos.Y + tbarV + h
                        .Z(2) = 80
                        .Y(3) = ipanel.thispos.Y + tbarV + h
                        .Z(3) = 80
                    Else
                        .X(0) = pos
                        .Y(0) = ipanel.thispos.Y + tbarV
                        .Z(0) = 0
                        .X(1) = .X(0)
                        .Y(1) = ipanel.thispos.Y + tbarV
                        .Z(1) = 80
                        .X(2) = pos
                        .Y(2) = ipanel.thispos.Y + tbarV - ladderBar
                        .Z(2) = 80
                        .X(3) = pos
                        .Y(3) = ipanel.thispos.Y + tbarV + h + ladderBar
                        .Z(3) = 80
                    End If
                    .X(4) = pos
                    .Y(4) = ipanel.thispos.Y + tbarV + h
                    .Z(4) = 80
                    .X(5) = pos
                    .Y(5) = ipanel.thispos.Y + tbarV + h
                    .Z(5) = 0
                    .X(6) = pos
                    .Y(6) = ipanel.thispos.Y + tbarV + h
                    .Z(6) = 0
                    .X(7) = pos
                    .Y(7) = ipanel.thispos.Y + tbarV + h
                    .Z(7) = -80
                    .X(8) = pos
                    .Y(8) = ipanel.thispos.Y + tbarV + h + ladderBar
                    .Z(8) = -80
                    .X(9) = pos
                    .Y(9) = ipanel.thispos.Y + tbarV - ladderBar
                    .Z(9) = -80
                    .X(10) = pos
                    .Y(10) = ipanel.thispos.Y + tbarV
                    .Z(10) = -80
                    .X(11) = pos
                    .Y(11) = ipanel.thispos.Y + tbarV
                    .Z(11) = 0
                End With
            End With
        End If
    End Sub
    ''' <summary>
    ''' Draws the panel's stored T-bar. Nothing happens when the bottom offset is zero. Any location
    ''' other than LeftEdge is drawn with right-side points.
    ''' </summary>
    Sub SetTbar(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        If ipanel.mTbars.mFromBtm = Nothing Then Exit Sub
        If ipanel.mTbars.mTbarLocation = mShowerUnit.PanelEdges.LeftEdge Then
            setTbarPointsL(ishower, ipanel)
        Else
            setTbarPointsR(ishower, ipanel)
        End If
    End Sub
End Module
