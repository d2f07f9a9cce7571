Partial Public Module m3dPanel

#Region "Headers, sills, thresholds and channels"
    ''' <summary>
    ''' A header rail along the top edge of ipanel unless top is 0 (no header).
    ''' </summary>
    Sub setHeaderDetail(ByRef ishower As tShower, ByRef ipanel As PanelDims, top As Integer)
        If top = 0 OrElse ipanel Is Nothing Then Exit Sub
        addEdgeRail(ishower, ipanel, 1, 2, 0, hdrH)
    End Sub
    ''' <summary>
    ''' The sill track under a door, chnH deep.
    ''' </summary>
    Sub setSillDetail(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        If ipanel Is Nothing Then Exit Sub
        addEdgeRail(ishower, ipanel, 0, lastCorner(ipanel), 0, -chnH)
    End Sub
    ''' <summary>
    ''' A threshold under the bottom edge of ipanel, only when the shower has one (tShower.Thold).
    ''' </summary>
    Sub setThresholdDetail(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        If Not ishower.Thold OrElse ipanel Is Nothing Then Exit Sub
        addEdgeRail(ishower, ipanel, 0, lastCorner(ipanel), 0, -sc(0.5))
    End Sub

    ''' <summary>
    ''' Channels on the top and bottom edges (every seat of a notched panel) when the top or
    ''' bottom style is a Hi or Low channel.
    ''' </summary>
    Sub setHorizChannels(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        If ipanel Is Nothing Then Exit Sub
        If ChannelBtm() Then btmChannels(ishower, ipanel)
        If ChannelTop() Then addEdgeRail(ishower, ipanel, 1, 2, 0, -chnH)
    End Sub
    ''' <summary>
    ''' A wall channel on the wall edge of ipanel when the wall style is a Hi or Low channel.
    ''' </summary>
    Sub setVertChannels(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        If ipanel Is Nothing OrElse Not ChannelWall() Then Exit Sub
        wallChannels(ishower, ipanel)
    End Sub
    Sub setNiagaraVertChannel(ByRef ishower As tShower)
        For i = 0 To UBound(ishower.pDims)
            setVertChannels(ishower, ishower.pDims(i))
        Next
    End Sub
    ''' <summary>
    ''' Atlantic (framed): a base channel on the panels of a side whose base is a wall channel, and
    ''' a top channel on every panel when the top is not a header.
    ''' </summary>
    Sub setAtlanticHorizChannels(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        If ipanel Is Nothing Then Exit Sub
        Dim base As mAtlantic.AtlBaseOpts = IIf(ipanel.pLocation = iLoc.iLeft, mAtlantic.AtlBaseOptL, mAtlantic.AtlBaseOptR)
        If base = mAtlantic.AtlBaseOpts.WallCH Then btmChannels(ishower, ipanel)
        If mAtlantic.AtlTopOpt <> mAtlantic.AtlTopOpts.Header Then addEdgeRail(ishower, ipanel, 1, 2, 0, -chnH)
    End Sub
    ''' <summary>
    ''' Atlantic (framed): the wall jamb channel of the outermost panels.
    ''' </summary>
    Sub setAtlanticVertChannels(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        If ipanel Is Nothing Then Exit Sub
        wallChannels(ishower, ipanel)
    End Sub
    ''' <summary>
    ''' Gulf (bypass): the panels stand in the bottom track, and in a top channel when there is no
    ''' door to carry a header.
    ''' </summary>
    Sub setGulfHorizChannels(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        If ipanel Is Nothing Then Exit Sub
        btmChannels(ishower, ipanel)
        If UBound(ishower.Door) < 0 Then addEdgeRail(ishower, ipanel, 1, 2, 0, -chnH)
    End Sub
    Sub setGulfVertChannels(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        If ipanel Is Nothing Then Exit Sub
        wallChannels(ishower, ipanel)
    End Sub

    ''' <summary>
    ''' Atlantic semi-frameless door: the hinge jamb outside its hinge edge; on the other edge a
    ''' strike jamb when the strike stands on the jamb (Standard or poly strike jamb) and the
    ''' folded pull along the glass when the door has no C-pull (folded).
    ''' </summary>
    Sub setSemi_FL_HingeDetail(ByRef ishower As tShower, ByRef door As PanelDims, folded As Boolean, strikeOpt As Integer)
        If door Is Nothing Then Exit Sub
        Dim hingeRight As Boolean = door.mHingeLocation = iLoc.iDoorRight
        doorEdgeRail(ishower, door, hingeRight, -chnH)
        If strikeOpt = mAtlantic.AtlStrikeOpts.Standard OrElse strikeOpt = mAtlantic.AtlStrikeOpts.PolyStrikeJamb Then doorEdgeRail(ishower, door, Not hingeRight, -chnH)
        If folded Then doorEdgeRail(ishower, door, Not hingeRight, chnH)
    End Sub
    ''' <summary>
    ''' Atlantic framed door: the hinge jamb outside its hinge edge and the frame round the glass,
    ''' twice as deep on the strike edge where it is folded into the pull.
    ''' </summary>
    Sub setFramed_HingeDetail(ByRef ishower As tShower, ByRef door As PanelDims, folded As Boolean)
        If door Is Nothing Then Exit Sub
        Dim hingeRight As Boolean = door.mHingeLocation = iLoc.iDoorRight
        doorEdgeRail(ishower, door, hingeRight, -chnH)
        doorEdgeRail(ishower, door, hingeRight, chnH)
        doorEdgeRail(ishower, door, Not hingeRight, IIf(folded, 2 * chnH, chnH))
        addEdgeRail(ishower, door, 1, 2, 0, -chnH)
        addEdgeRail(ishower, door, 0, lastCorner(door), 0, chnH)
    End Sub
    ''' <summary>
    ''' A rail on the left (corners 0-1) or right (3-2) edge of a door, depth into the glass when
    ''' positive and out from it when negative.
    ''' </summary>
    Private Sub doorEdgeRail(ByRef ishower As tShower, ByVal door As PanelDims, rightEdge As Boolean, depth As Single)
        If rightEdge Then addEdgeRail(ishower, door, 3, 2, -depth, 0) Else addEdgeRail(ishower, door, 0, 1, depth, 0)
    End Sub

    Private Function lastCorner(ByVal ipanel As PanelDims) As Integer
        If ipanel.pane.X Is Nothing Then Return 0
        Return UBound(ipanel.pane.X)
    End Function
    ''' <summary>
    ''' Bottom channels on each seat of the outline: corners 0-7, 6-5 and 4-3 of a panel, 0-3 of
    ''' a four corner pane.
    ''' </summary>
    Private Sub btmChannels(ByRef ishower As tShower, ByVal ipanel As PanelDims)
        If lastCorner(ipanel) = 7 Then
            addEdgeRail(ishower, ipanel, 0, 7, 0, chnH)
            addEdgeRail(ishower, ipanel, 6, 5, 0, chnH)
            addEdgeRail(ishower, ipanel, 4, 3, 0, chnH)
        Else
            addEdgeRail(ishower, ipanel, 0, lastCorner(ipanel), 0, chnH)
        End If
    End Sub
    ''' <summary>
    ''' Wall channels: a side panel's far edge when it is the outermost on its side; a Niagara face
    ''' panel's left (near) and right (far) edge when it is the last panel on that side.
    ''' </summary>
    Private Sub wallChannels(ByRef ishower As tShower, ByVal ipanel As PanelDims)
        If lastCorner(ipanel) <> 7 Then Exit Sub
        With ipanel
            If .pLocation = iLoc.iNiaFace Then
                If .lastPanelLeft Then addEdgeRail(ishower, ipanel, 0, 1, chnH, 0)
                If .lastPanelRight Then addEdgeRail(ishower, ipanel, 3, 2, -chnH, 0)
            ElseIf .pLocation = iLoc.iLeft Then
                If .lastPanelLeft OrElse isLast(ishower.LeftOfDoor, ipanel) Then addEdgeRail(ishower, ipanel, 3, 2, -chnH, 0)
            ElseIf .pLocation = iLoc.iRight Then
                If .lastPanelRight OrElse isLast(ishower.RightOfDoor, ipanel) Then addEdgeRail(ishower, ipanel, 3, 2, -chnH, 0)
            End If
        End With
    End Sub
    Private Function isLast(ByVal list() As PanelDims, ByVal ipanel As PanelDims) As Boolean
        If list Is Nothing OrElse UBound(list) < 0 Then Return True
        Return list(UBound(list)) Is ipanel OrElse Array.IndexOf(list, ipanel) < 0
    End Function

    ''' <summary>
    ''' Two blocks (one each side of the glass, 10 units off its face) along the pane edge from
    ''' corner a to corner b, widened by along (towards corner 0 to 7 of the pane, model units) and
    ''' up by up. An edge of no length (a door left out) adds nothing.
    ''' </summary>
    Private Sub addEdgeRail(ByRef ishower As tShower, ByVal ipanel As PanelDims, a As Integer, b As Integer, along As Single, up As Single)
        With ipanel.pane
            If .X Is Nothing OrElse Math.Max(a, b) > UBound(.X) Then Exit Sub
            If .X(a) = .X(b) And .Y(a) = .Y(b) And .Z(a) = .Z(b) Then Exit Sub
            ' the panel's run (top edge, corner 1 to 2) gives the along direction and its normal
            Dim dx As Single = .X(2) - .X(1), dz As Single = .Z(2) - .Z(1)
            Dim l As Single = CSng(Math.Sqrt(dx * dx + dz * dz))
            If l = 0 Then Exit Sub
            dx /= l : dz /= l
            For index As Integer = 0 To 1
                Dim t As Single = IIf(index = 0, 10, -10)
                Dim blk As Integer = createBlock(ishower)
                ReDim ishower.block(blk).X(3), ishower.block(blk).Y(3), ishower.block(blk).Z(3)
                Dim c() As Integer = {a, a, b, b}
                For k As Integer = 0 To 3
                    Dim w As Single = IIf(k = 1 Or k = 2, 1, 0)
                    ishower.block(blk).X(k) = .X(c(k)) + dx * along * w - dz * t
                    ishower.block(blk).Y(k) = .Y(c(k)) + up * w
                    ishower.block(blk).Z(k) = .Z(c(k)) + dz * along * w + dx * t
                Next
            Next
        End With
    End Sub
#End Region

#Region "Bypass hardware"
    ''' <summary>
    ''' One pull of a bypass door: it becomes the panel's handle and its outline is added.
    ''' </summary>
    Sub SetBypassHandle(ByRef ishower As tShower, ByRef ipanel As PanelDims, pull As mShowerUnit.HandleParam)
        ipanel.mHandles = pull
        SetHandlePoints(ishower, ipanel)
    End Sub
    ''' <summary>
    ''' As setBybassTbarR, measured from the panel's left edge: the bar is built from the right
    ''' edge and then mirrored about the middle of the panel.
    ''' </summary>
    Public Sub setBybassTbarL(ByRef ishower As tShower, ByRef ipanel As PanelDims, tbar As mShowerUnit.TbarParam, inside As Boolean, Optional WJ As Integer = 20)
        Dim before As Integer = UBound(ishower.handle)
        setBybassTbarR(ishower, ipanel, tbar, inside, WJ)
        If UBound(ishower.handle) = before Then Exit Sub
        Dim axis As Single = 2 * ipanel.thispos.X + ipanel.pWidth * mScale
        With ishower.handle(UBound(ishower.handle))
            For i As Integer = 0 To UBound(.X)
                .X(i) = axis - .X(i)
            Next
        End With
    End Sub
#End Region
End Module
