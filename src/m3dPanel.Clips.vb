' Builds the small four-corner blocks that mark clips and pivots on a panel in the 3D view. Each
' public routine walks a panel's hardware or hinge list and works out a start point: a run along
' the panel is turned into X and Z offsets by angleX/angleZ with the panel's tAngle. It then calls
' createBlock on the shower and fills the new block with setClipPointsH, setClipPointsV or
' setPivotPoints. The module-level clpW and clpH are set per hardware item before the point
' routines read them, so that order must be kept. Each hardware item or hinge gets two blocks, for
' index 0 and 1, and left-side panels are placed by negating coordinates.
Imports System.Math

Partial Public Module m3dPanel

#Region "Clips"
    ''' <summary>
    ''' Places clips that sit on the bottom, step (S1/S2) and top edges of a side or Niagara face
    ''' panel. Every block reads its size from clpW/clpH, which are set at the top of each hardware
    ''' pass.
    ''' </summary>
    Public Sub setHorizPanelClips(ByVal ishower As tShower, ByVal ipanel As PanelDims)
        Dim index, j As Integer
        Dim X2, Y2, Z2, offset As Single
        With ipanel
            ' Only left, right and Niagara-face panels get horizontal clips; any other location
            ' returns without creating blocks.
            If Not .pLocation = iLoc.iLeft And Not .pLocation = iLoc.iRight And Not .pLocation = iLoc.iNiaFace Then Exit Sub
            ' If mHardware has zero elements, UBound gives -1 and the loop body never runs.
            For j = 0 To UBound(.mHardware)
                ' Clip size starts at 1.75 by 1.75 in scaled units for each item. SleeveOverW
                ' shrinks it to 1 by 1, and SleeveOverP or NoFab make it 3 wide by 1 high.
                clpW = 1.75 * mScale
                clpH = 1.75 * mScale
                If .mHardware(j).mHardwareType = pnlHardwareTypes.SleeveOverW Then
                    clpW = 1 * mScale
                End If
                If .mHardware(j).mHardwareType = pnlHardwareTypes.SleeveOverW Then clpH = 1 * mScale
                If .mHardware(j).mHardwareType = pnlHardwareTypes.SleeveOverP Or .mHardware(j).mHardwareType = pnlHardwareTypes.NoFab Then
                    clpW = 3 * mScale
                End If
                If .mHardware(j).mHardwareType = pnlHardwareTypes.SleeveOverP Or .mHardware(j).mHardwareType = pnlHardwareTypes.NoFab Then clpH = 1 * mScale

                ' Two passes per item produce two blocks; setClipPointsH shifts the index 0 block
                ' by +10 and the index 1 block by -10.
                For index = 0 To 1
                    ' Hardware on a left, right or R1/R2 edge is vertical and handled elsewhere.
                    ' The jump lands on the label just before Next, so both index passes are
                    ' skipped for it.
                    If Not .mHardware(j).mHardwareLocation = PanelEdges.BtmEdge And
                        Not .mHardware(j).mHardwareLocation = PanelEdges.S1Edge And
                        Not .mHardware(j).mHardwareLocation = PanelEdges.S2Edge And
                        Not .mHardware(j).mHardwareLocation = PanelEdges.TopEdge Then GoTo nextHardware
                    ' The offset is scaled here, while panel dimensions go through sc, so both are
                    ' in the same drawing units before they are combined.
                    offset = .mHardware(j).mHardwareOffset * mScale
                    With .mHardware(j)
                        If .mHardwareLocation = PanelEdges.BtmEdge Then Y2 = ipanel.thispos.Y
                        If .mHardwareLocation = PanelEdges.S1Edge Then Y2 = ipanel.thispos.Y + sc(ipanel.pRise1)
                        ' On a buttress notch panel the S1 step height comes from pRise2. It
                        ' overrides the line above because it runs after it.
                        If .mHardwareLocation = PanelEdges.S1Edge And ipanel.pType = m3dPanel.panelTypes.ButtressNotchPanel Then Y2 = ipanel.thispos.Y + sc(ipanel.pRise2)
                        If .mHardwareLocation = PanelEdges.S2Edge Then Y2 = ipanel.thispos.Y + sc(ipanel.pRise1) + sc(ipanel.pRise2)
                        If .mHardwareLocation = PanelEdges.TopEdge Then Y2 = ipanel.thispos.Y + sc(ipanel.pHeight)
                    End With
                    If ipanel.mHardware(j).mHardwareLocation = PanelEdges.TopEdge Then
                        ' With Z-clip styling at the top, a top-edge clip is raised by 0.625
                        ' scaled units and reset to the 1.75 square. This overrides any sleeve or
                        ' NoFab size for the rest of this item, including the second pass.
                        If atTop = PanelStyles.Zclip Then
                            Y2 += 0.625 * mScale
                            clpW = 1.75 * mScale
                            clpH = 1.75 * mScale
                        End If
                    End If
                    With ipanel
                        ' The run along the panel is measured from its start point. Subtracting
                        ' half of clpW centers the clip on the offset point, because the block
                        ' then grows clpW forward. Example with mScale 1: offset 10 and clpW 1.75
                        ' give a start of 9.125, so the clip covers 9.125 to 10.875.
                        If .pLocation = iLoc.iRight Or .pLocation = iLoc.iNiaFace Then
                            If .mHardware(j).mOffsetFrom = PanelEdges.RightEdge Then
                                ' Measured from the right edge: the total run of width plus both
                                ' seats, minus the offset. With a total of 40, an offset of 6 and
                                ' clpW 1.75, the start is 32.125.
                                X2 = .thispos.X + angleX(sc(.pWidth + .pSeat1 + .pSeat2) - offset - clpW / 2, .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pWidth + .pSeat1 + .pSeat2) - offset - clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.S2Edge And .mHardware(j).mOffsetFrom = PanelEdges.R2Edge Then
                                ' Subtracting a negated offset adds it, so on the S2 edge the clip
                                ' sits offset past the R2 corner at width plus seat1, not before
                                ' it.
                                X2 = .thispos.X + angleX(sc(.pWidth + .pSeat1) - -offset - clpW / 2, .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pWidth + .pSeat1) - -offset - clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.S1Edge And .mHardware(j).mOffsetFrom = PanelEdges.R1Edge And .pType = m3dPanel.panelTypes.ButtressNotchPanel Then
                                ' On a buttress notch panel the R1 corner is at pSeat1 rather than
                                ' pWidth, so the run starts from there.
                                X2 = .thispos.X + angleX(sc(.pSeat1) - -offset - clpW / 2, .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pSeat1) - -offset - clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.S1Edge And .mHardware(j).mOffsetFrom = PanelEdges.R1Edge Then
                                X2 = .thispos.X + angleX(sc(.pWidth) - -offset - clpW / 2, .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pWidth) - -offset - clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.BtmEdge And .mHardware(j).mOffsetFrom = PanelEdges.R1Edge And .pType = m3dPanel.panelTypes.ButtressNotchPanel Then
                                X2 = .thispos.X + angleX(sc(.pSeat1) - offset - clpW / 2, .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pSeat1) - offset - clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.BtmEdge And .mHardware(j).mOffsetFrom = PanelEdges.R1Edge Then
                                X2 = .thispos.X + angleX(sc(.pWidth) - offset - clpW / 2, .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pWidth) - offset - clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.S1Edge And .mHardware(j).mOffsetFrom = PanelEdges.R2Edge Then
                                X2 = .thispos.X + angleX(sc(.pWidth + .pSeat1) - offset - clpW / 2, .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pWidth + .pSeat1) - offset - clpW / 2, .tAngle)
                            Else
                                ' All remaining cases, including offsets from the left edge,
                                ' measure the offset from the panel's start point.
                                X2 = .thispos.X + angleX(offset - clpW / 2, .tAngle) : Z2 = .thispos.Z + angleZ(offset - clpW / 2, .tAngle)
                            End If
                            ' Bottom and step clips pass pU and top clips pass pD. setClipPointsH
                            ' multiplies clpH by that value, so top clips are given height with
                            ' the opposite vertical factor.
                            If .mHardware(j).mHardwareLocation = PanelEdges.BtmEdge Or .mHardware(j).mHardwareLocation = PanelEdges.S1Edge Or .mHardware(j).mHardwareLocation = PanelEdges.S2Edge Then
                                Dim a As Integer = createBlock(ishower)
                                setClipPointsH(ishower.block(a), X2, Y2, Z2, ipanel.tAngle, LeftRight.pr, UpDown.pU, index)
                            End If
                            If .mHardware(j).mHardwareLocation = PanelEdges.TopEdge Then
                                Dim a As Integer = createBlock(ishower)
                                setClipPointsH(ishower.block(a), X2, Y2, Z2, ipanel.tAngle, LeftRight.pr, UpDown.pD, index)
                            End If
                        End If
                        ' Left panels reuse the same run rules with mirrored placement. The start
                        ' is negated and the half width is added instead of subtracted, so the
                        ' block still centers on the offset once it grows.
                        If .pLocation = iLoc.iLeft Then
                            ' For the left panel the full-run case keys on LeftEdge, where the
                            ' right panel uses RightEdge.
                            If .mHardware(j).mOffsetFrom = PanelEdges.LeftEdge Then
                                X2 = -.thispos.X - angleX(sc(.pWidth + .pSeat1 + .pSeat2) - offset + clpW / 2, .tAngle) : Z2 = -.thispos.Z - angleZ(sc(.pWidth + .pSeat1 + .pSeat2) - offset + clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.S2Edge And .mHardware(j).mOffsetFrom = PanelEdges.R2Edge Then
                                X2 = -.thispos.X - angleX(sc(.pWidth + .pSeat1) - -offset + clpW / 2, .tAngle) : Z2 = -.thispos.Z - angleZ(sc(.pWidth + .pSeat1) - -offset + clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.S1Edge And .mHardware(j).mOffsetFrom = PanelEdges.R1Edge And .pType = m3dPanel.panelTypes.ButtressNotchPanel Then
                                X2 = -.thispos.X - angleX(sc(.pSeat1) - -offset + clpW / 2, .tAngle) : Z2 = -.thispos.Z - angleZ(sc(.pSeat1) - -offset + clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.S1Edge And .mHardware(j).mOffsetFrom = PanelEdges.R1Edge Then
                                X2 = -.thispos.X - angleX(sc(.pWidth) - -offset + clpW / 2, .tAngle) : Z2 = -.thispos.Z - angleZ(sc(.pWidth) - -offset + clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.BtmEdge And .mHardware(j).mOffsetFrom = PanelEdges.R1Edge And .pType = m3dPanel.panelTypes.ButtressNotchPanel Then
                                X2 = -.thispos.X - angleX(sc(.pSeat1) - offset + clpW / 2, .tAngle) : Z2 = -.thispos.Z - angleZ(sc(.pSeat1) - offset + clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.BtmEdge And .mHardware(j).mOffsetFrom = PanelEdges.R1Edge Then
                                X2 = -.thispos.X - angleX(sc(.pWidth) - offset + clpW / 2, .tAngle) : Z2 = -.thispos.Z - angleZ(sc(.pWidth) - offset + clpW / 2, .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.S1Edge And .mHardware(j).mOffsetFrom = PanelEdges.R2Edge Then
                                X2 = -.thispos.X - angleX(sc(.pWidth + .pSeat1) - offset + clpW / 2, .tAngle) : Z2 = -.thispos.Z - angleZ(sc(.pWidth + .pSeat1) - offset + clpW / 2, .tAngle)
                            Else
                                X2 = -.thispos.X - angleX(offset + clpW / 2, .tAngle) : Z2 = -.thispos.Z - angleZ(offset + clpW / 2, .tAngle)
                            End If
                            If .mHardware(j).mHardwareLocation = PanelEdges.BtmEdge Or .mHardware(j).mHardwareLocation = PanelEdges.S1Edge Or .mHardware(j).mHardwareLocation = PanelEdges.S2Edge Then
                                Dim a As Integer = createBlock(ishower)
                                ' pL is passed so that setClipPointsH multiplies the Z terms by
                                ' the left-side value instead of the right-side one.
                                setClipPointsH(ishower.block(a), X2, Y2, Z2, ipanel.tAngle, LeftRight.pL, UpDown.pU, index)
                            End If
                            If .mHardware(j).mHardwareLocation = PanelEdges.TopEdge Then
                                Dim a As Integer = createBlock(ishower)
                                setClipPointsH(ishower.block(a), X2, Y2, Z2, ipanel.tAngle, LeftRight.pL, UpDown.pD, index)
                            End If
                        End If
                    End With
nextHardware:
                Next
            Next
        End With
    End Sub
    ''' <summary>
    ''' Places vertical-edge clips for Niagara panels. It has no location guard, but blocks are only
    ''' created for a Niagara-face, right or left location with a matching edge.
    ''' </summary>
    Public Sub setNiagaraVertPanelClips(ByVal ishower As tShower, ByVal ipanel As PanelDims)
        Dim index, j As Integer
        Dim X2, Y2, Z2, offset As Single
        With ipanel
            For j = 0 To UBound(.mHardware)
                clpW = 1.75 * mScale
                clpH = 1.75 * mScale
                ' GTW_2O and GTW_1O cutouts make the clip 3.5 high. A NoFab item then sets it to 1
                ' wide by 3 high, because those lines run later.
                If .mHardware(j).mFabDetail = cutoutDetails.GTW_2O Or .mHardware(j).mFabDetail = cutoutDetails.GTW_1O Then clpH = 3.5 * mScale
                If .mHardware(j).mHardwareType = pnlHardwareTypes.NoFab Then clpW = 1 * mScale
                If .mHardware(j).mHardwareType = pnlHardwareTypes.NoFab Then clpH = 3 * mScale
                For index = 0 To 1
                    If Not .mHardware(j).mHardwareLocation = PanelEdges.LeftEdge And
                        Not .mHardware(j).mHardwareLocation = PanelEdges.R1Edge And
                        Not .mHardware(j).mHardwareLocation = PanelEdges.R2Edge And
                        Not .mHardware(j).mHardwareLocation = PanelEdges.RightEdge Then GoTo nextHardware
                    offset = .mHardware(j).mHardwareOffset * mScale
                    ' The clip is centered vertically on the offset point, measured down from the
                    ' top or up from the bottom. If mOffsetFrom is neither edge, Y2 keeps its
                    ' previous value.
                    If .mHardware(j).mOffsetFrom = PanelEdges.TopEdge Then Y2 = ipanel.thispos.Y + sc(ipanel.pHeight) - offset - clpH / 2
                    If .mHardware(j).mOffsetFrom = PanelEdges.BtmEdge Then Y2 = ipanel.thispos.Y + offset - clpH / 2
                    If .pLocation = iLoc.iNiaFace Then
                        If .mHardware(j).mHardwareLocation = PanelEdges.RightEdge Then
                            ' On the face panel a right-edge clip sits at the full run of width
                            ' plus both seats, and a left-edge clip sits at the start point.
                            X2 = .thispos.X + angleX(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle)
                            Dim a As Integer = createBlock(ishower)
                            setClipPointsV(ishower.block(a), X2, Y2, Z2, .tAngle, LeftRight.pr, LeftRight.pr, 1, index)
                        End If
                        If .mHardware(j).mHardwareLocation = PanelEdges.LeftEdge Then
                            X2 = .thispos.X + angleX(0, .tAngle) : Z2 = .thispos.Z + angleZ(0, .tAngle)
                            Dim a As Integer = createBlock(ishower)
                            ' A left-edge clip passes pL and -1 so that setClipPointsV grows the
                            ' block's width the other way along the panel, keeping it inside the
                            ' face.
                            setClipPointsV(ishower.block(a), X2, Y2, Z2, .tAngle, LeftRight.pL, LeftRight.pr, -1, index)
                        End If
                    End If

                    If .pLocation = iLoc.iRight Then
                        If .mHardware(j).mHardwareLocation = PanelEdges.RightEdge Then
                            ' On a right panel the X run uses half the width while the Z run uses
                            ' width minus tCenter, each pushed out by one clip width.
                            X2 = .thispos.X + angleX(sc(.pWidth / 2) + clpW, .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pWidth) - sc(.tCenter) + clpW, .tAngle)
                            Dim a As Integer = createBlock(ishower)
                            setClipPointsV(ishower.block(a), X2, Y2, Z2, .tAngle, LeftRight.pr, LeftRight.pr, 1, index)
                        End If
                    End If
                    If .pLocation = iLoc.iLeft Then
                        If .mHardware(j).mHardwareLocation = PanelEdges.LeftEdge Then
                            ' The left panel negates only the Z part of the start, so it mirrors
                            ' the right-panel placement across X.
                            X2 = .thispos.X + angleX(sc(.pWidth / 2) + clpW, .tAngle) : Z2 = -.thispos.Z - angleZ(sc(.pWidth) - sc(.tCenter) + clpW, .tAngle)
                            Dim a As Integer = createBlock(ishower)
                            setClipPointsV(ishower.block(a), X2, Y2, Z2, .tAngle, LeftRight.pL, LeftRight.pL, 1, index)
                        End If
                    End If
nextHardware:
                Next
            Next
        End With
    End Sub
    ''' <summary>
    ''' Places clips on the vertical edges (left, right, R1 and R2) of side panels and transoms,
    ''' with heights taken from top, bottom or step edges.
    ''' </summary>
    Public Sub setVertPanelClips(ByVal ishower As tShower, ByVal ipanel As PanelDims)
        Dim index, j As Integer
        Dim X2, Y2, Z2, offset As Single
        With ipanel
            ' The guard lets through left and right locations and any Transom-type panel. A
            ' transom only gets blocks if its location also matches one of the branches below.
            If Not .pLocation = iLoc.iLeft And Not .pLocation = iLoc.iRight And Not .pType = panelTypes.Transom Then Exit Sub
            For j = 0 To UBound(.mHardware)
                clpW = 1.75 * mScale
                clpH = 1.75 * mScale
                If .mHardware(j).mHardwareType = pnlHardwareTypes.SleeveOverW Then
                    clpW = 1 * mScale
                End If
                ' Sizes: SleeveOverW gives 1 by 1, and SleeveOverP or NoFab give 1 wide by 3 high.
                ' A GTW cutout then forces the height to 3.5 whatever the hardware type.
                If .mHardware(j).mHardwareType = pnlHardwareTypes.SleeveOverW Then clpH = 1 * mScale
                If .mHardware(j).mHardwareType = pnlHardwareTypes.SleeveOverP Or .mHardware(j).mHardwareType = pnlHardwareTypes.NoFab Then
                    clpW = 1 * mScale
                    clpH = 3 * mScale
                End If
                If .mHardware(j).mFabDetail = cutoutDetails.GTW_2O Or .mHardware(j).mFabDetail = cutoutDetails.GTW_1O Then clpH = 3.5 * mScale
                For index = 0 To 1
                    If Not .mHardware(j).mHardwareLocation = PanelEdges.LeftEdge And
                        Not .mHardware(j).mHardwareLocation = PanelEdges.R1Edge And
                        Not .mHardware(j).mHardwareLocation = PanelEdges.R2Edge And
                        Not .mHardware(j).mHardwareLocation = PanelEdges.RightEdge Then GoTo nextHardware
                    offset = .mHardware(j).mHardwareOffset * mScale
                    ' With a header at the top, a top-measured clip is lowered by less: 0.8125
                    ' scaled units are added back. Example with mScale 1, height 72, offset 5 and
                    ' clpH 1.75: 72 - 5 - 0.875 + 0.8125 = 66.9375 above thispos.Y.
                    If .mHardware(j).mOffsetFrom = PanelEdges.TopEdge Then Y2 = ipanel.thispos.Y + sc(ipanel.pHeight) - offset - clpH / 2 + IIf(atTop = PanelStyles.Header, 0.8125 * mScale, 0)
                    If .mHardware(j).mOffsetFrom = PanelEdges.S2Edge Then Y2 = ipanel.thispos.Y + sc(ipanel.pRise1) + sc(ipanel.pRise2) + offset - clpH / 2
                    If .mHardware(j).mOffsetFrom = PanelEdges.S1Edge Then Y2 = ipanel.thispos.Y + sc(ipanel.pRise1) + offset - clpH / 2
                    If .mHardware(j).mOffsetFrom = PanelEdges.BtmEdge Then Y2 = ipanel.thispos.Y + offset - clpH / 2
                    ' A panel that is both buttress and notch measures S2 offsets from pRise2
                    ' alone. It overrides the S2 line above because it runs after it.
                    If .mHardware(j).mOffsetFrom = PanelEdges.S2Edge And isButtressPanel(ipanel.pType) And isNotchPanel(ipanel.pType) Then Y2 = ipanel.thispos.Y + sc(ipanel.pRise2) + offset - clpH / 2
                    With ipanel
                        ' Transoms ignore mOffsetFrom and always measure up from the bottom, plus
                        ' a base lift of 0.375. A header adds 21/16, giving 1.6875, and a Hi top
                        ' adds 2/16, giving 0.5.
                        If .pType = panelTypes.Transom Then
                            Dim thisoffset As Single = 0.375
                            If atTop = PanelStyles.Header Then thisoffset += 21 / 16
                            If atTop = PanelStyles.Hi Then thisoffset += 2 / 16
                            Y2 = ipanel.thispos.Y + offset - clpH / 2 + thisoffset * mScale
                        End If
                        ' An iTransom location goes through both this branch and the left branch
                        ' below. Each transom item therefore gets a right-style and a left-style
                        ' block on every pass, four in total.
                        If .pLocation = iLoc.iRight Or .pLocation = iLoc.iTransom Then
                            If .mHardware(j).mHardwareLocation = PanelEdges.RightEdge Then
                                ' The horizontal position is the corner itself: width plus both
                                ' seats for the right edge, width plus seat1 for R2, width for R1,
                                ' and the start point otherwise.
                                X2 = .thispos.X + angleX(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.R2Edge Then
                                X2 = .thispos.X + angleX(sc(.pWidth) + sc(.pSeat1), .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pWidth) + sc(.pSeat1), .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.R1Edge Then
                                X2 = .thispos.X + angleX(sc(.pWidth), .tAngle) : Z2 = .thispos.Z + angleZ(sc(.pWidth), .tAngle)
                            Else
                                X2 = .thispos.X + angleX(0, .tAngle) : Z2 = .thispos.Z + angleZ(0, .tAngle)
                            End If
                            If .mHardware(j).mHardwareLocation = PanelEdges.RightEdge Or
                            .mHardware(j).mHardwareLocation = PanelEdges.R1Edge Or
                            .mHardware(j).mHardwareLocation = PanelEdges.R2Edge Then
                                Dim a As Integer = createBlock(ishower)
                                setClipPointsV(ishower.block(a), X2, Y2, Z2, .tAngle, LeftRight.pr, LeftRight.pr, 1, index)
                            End If
                            If .mHardware(j).mHardwareLocation = PanelEdges.LeftEdge Then
                                Dim a As Integer = createBlock(ishower)
                                ' A left-edge clip on the right side passes pL and -1 so that
                                ' setClipPointsV grows it back toward the panel instead of beyond
                                ' its start.
                                setClipPointsV(ishower.block(a), X2, Y2, Z2, .tAngle, LeftRight.pL, LeftRight.pr, -1, index)
                            End If
                        End If
                        If .pLocation = iLoc.iLeft Or .pLocation = iLoc.iTransom Then
                            If .mHardware(j).mHardwareLocation = PanelEdges.LeftEdge Then
                                ' On the left side LeftEdge takes the full-run position, mirroring
                                ' the RightEdge case of the right branch, and Z is negated.
                                X2 = .thispos.X + angleX(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle) : Z2 = -.thispos.Z - angleZ(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.R2Edge Then
                                X2 = .thispos.X + angleX(sc(.pWidth) + sc(.pSeat1), .tAngle) : Z2 = -.thispos.Z - angleZ(sc(.pWidth) + sc(.pSeat1), .tAngle)
                            ElseIf .mHardware(j).mHardwareLocation = PanelEdges.R1Edge Then
                                X2 = .thispos.X + angleX(sc(.pWidth), .tAngle) : Z2 = -.thispos.Z - angleZ(sc(.pWidth), .tAngle)
                            Else
                                X2 = .thispos.X + angleX(0, .tAngle) : Z2 = -.thispos.Z - angleZ(0, .tAngle)
                            End If
                            If .mHardware(j).mHardwareLocation = PanelEdges.LeftEdge Or
                            .mHardware(j).mHardwareLocation = PanelEdges.R1Edge Or
                            .mHardware(j).mHardwareLocation = PanelEdges.R2Edge Then
                                Dim a As Integer = createBlock(ishower)
                                setClipPointsV(ishower.block(a), X2, Y2, Z2, .tAngle, LeftRight.pL, LeftRight.pL, 1, index)
                            End If
                            If .mHardware(j).mHardwareLocation = PanelEdges.RightEdge Then
                                Dim a As Integer = createBlock(ishower)
                                ' A right-edge clip on a left panel, with pr and -1, is the mirror
                                ' of the left-edge case on the right panel.
                                setClipPointsV(ishower.block(a), X2, Y2, Z2, .tAngle, LeftRight.pr, LeftRight.pL, -1, index)
                            End If
                        End If
                    End With
nextHardware:
                Next
            Next
        End With
    End Sub
    ''' <summary>
    ''' Fills a four-point rectangle standing up from ystart. Points 0 and 3 are at the bottom and 1
    ''' and 2 are clpH higher, and points 2 and 3 are clpW further along the panel angle.
    ''' </summary>
    Private Sub setClipPointsV(ByRef block As array3D, ByVal xstart As Single, ByVal ystart As Single, ByVal zstart As Single, ByVal angle As Single, ByVal LR1 As LeftRight, LR2 As LeftRight, ByVal val As Integer, ByVal index As Integer)
        Dim inout As Integer
        ' inout separates the two blocks made for one item: +10 for index 0 and -10 for index 1.
        If index = 0 Then inout = 10 Else inout = -10
        ' ReDim to upper bound 3 gives exactly four corners and replaces any earlier arrays in the
        ' block.
        ReDim block.X(3), block.Y(3), block.Z(3)

        ' The start X and Z are multiplied by -LR2, so the side value passed in decides how the
        ' start coordinates are mirrored. The X shift is only applied when the angle is exactly
        ' plus or minus 90.
        block.X(0) = xstart * -LR2 + IIf(Abs(angle) = 90, inout, 0)
        block.Y(0) = ystart
        block.Z(0) = zstart * -LR2 + inout
        block.X(1) = xstart * -LR2 + IIf(Abs(angle) = 90, inout, 0)
        block.Y(1) = ystart + clpH
        block.Z(1) = zstart * -LR2 + inout

        ' LR1 multiplies the X extent, so passing the opposite side flips which way along X the
        ' clip width runs.
        block.X(2) = xstart * -LR2 + angleX(clpW, angle) * LR1 + IIf(Abs(angle) = 90, inout, 0)
        block.Y(2) = ystart + clpH
        ' val multiplies the Z extent: 1 subtracts the clip width along Z and -1 adds it.
        block.Z(2) = zstart * -LR2 - angleZ(clpW, angle) * val + inout
        block.X(3) = xstart * -LR2 + angleX(clpW, angle) * LR1 + IIf(Abs(angle) = 90, inout, 0)
        block.Y(3) = ystart
        block.Z(3) = zstart * -LR2 - angleZ(clpW, angle) * val + inout
    End Sub
    ''' <summary>
    ''' Builds the same four-corner rectangle for clips on horizontal edges. Here the vertical
    ''' extent is clpH times UD, and only Z is mirrored by LR.
    ''' </summary>
    Private Sub setClipPointsH(ByRef block As array3D, ByVal xstart As Single, ByVal ystart As Single, ByVal zstart As Single, ByVal angle As Single, ByVal LR As LeftRight, UD As UpDown, ByVal index As Integer)
        Dim inout As Integer
        If index = 0 Then inout = 10 Else inout = -10
        ReDim block.X(3), block.Y(3), block.Z(3)

        ' The X start is used as given; the left-panel callers have already negated it.
        block.X(0) = xstart + IIf(Abs(angle) = 90, inout, 0)
        block.Y(0) = ystart
        block.Z(0) = zstart * -LR + inout
        block.X(1) = xstart + IIf(Abs(angle) = 90, inout, 0)
        block.Y(1) = ystart + clpH * UD
        block.Z(1) = zstart * -LR + inout
        block.X(2) = xstart + angleX(clpW, angle) + IIf(Abs(angle) = 90, inout, 0)
        block.Y(2) = ystart + clpH * UD
        ' The Z extent is multiplied by -LR in the same way as the start, so the whole rectangle
        ' mirrors together.
        block.Z(2) = zstart * -LR + angleZ(clpW, angle) * -LR + inout
        block.X(3) = xstart + angleX(clpW, angle) + IIf(Abs(angle) = 90, inout, 0)
        block.Y(3) = ystart
        block.Z(3) = zstart * -LR + angleZ(clpW, angle) * -LR + inout
    End Sub
#End Region

#Region "pivots"
    ''' <summary>
    ''' Places pivot blocks for each hinge, two per hinge for index 0 and 1, near the top or bottom
    ''' of the panel. Horizontal placement depends on door type, hinge edge and panel side.
    ''' </summary>
    Public Sub SetPivotBlocks(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        Dim index As Integer
        Dim X2, Y2, offset As Single
        With ipanel
            For i As Integer = 0 To UBound(.mHinges)
                offset = .mHinges(i).mHingeOffset * mScale
                For index = 0 To 1
                    ' A block is created on every pass, even when no setPivotPoints call below
                    ' fires for it. That happens when mOffsetFrom is neither TopEdge nor BtmEdge.
                    Dim a As Integer = createBlock(ishower)
                    If .mHinges(i).mOffsetFrom = PanelEdges.TopEdge Then
                        ' A top pivot sits 3 units above the panel top, less the pivot height
                        ' pivH. A bottom pivot sits 3 units below thispos.Y.
                        Y2 = .thispos.Y + sc(.pHeight) + 3 - pivH
                        ' Door1 measures back from its X by the full width and Door2 measures
                        ' forward, each shifted inward by the hinge offset.
                        If .pType = panelTypes.Door1 Then setPivotPoints(ishower.block(a), .thispos.X - sc(.pWidth) + offset, Y2, .tAngle, LeftRight.pL, index)
                        If .pType = panelTypes.Door2 Then setPivotPoints(ishower.block(a), .thispos.X + sc(.pWidth) - offset, Y2, .tAngle, LeftRight.pr, index)
                        ' The remaining calls write into the same block a. A left-edge hinge, or
                        ' any hinge on a right-side panel that is not Door1, is placed offset
                        ' forward of X.
                        If .mHinges(i).mHingeLocation = PanelEdges.LeftEdge Or .pLocation = iLoc.iRight Then
                            If Not .pType = panelTypes.Door1 Then setPivotPoints(ishower.block(a), .thispos.X + offset, Y2, .tAngle, LeftRight.pL, index)
                        End If
                        ' A right-edge hinge, or any hinge on a left-side panel that is not Door2,
                        ' is placed at negated X minus the offset, with pr.
                        If .mHinges(i).mHingeLocation = PanelEdges.RightEdge Or .pLocation = iLoc.iLeft Then
                            If Not .pType = panelTypes.Door2 Then setPivotPoints(ishower.block(a), -.thispos.X - offset, Y2, .tAngle, LeftRight.pr, index)
                        End If
                    ElseIf .mHinges(i).mOffsetFrom = PanelEdges.BtmEdge Then
                        ' Bottom pivots use the same horizontal rules as top pivots; only the
                        ' height differs.
                        Y2 = .thispos.Y - 3
                        If .pType = panelTypes.Door1 Then setPivotPoints(ishower.block(a), .thispos.X - sc(.pWidth) + offset, Y2, .tAngle, LeftRight.pL, index)
                        If .pType = panelTypes.Door2 Then setPivotPoints(ishower.block(a), .thispos.X + sc(.pWidth) - offset, Y2, .tAngle, LeftRight.pr, index)
                        If .mHinges(i).mHingeLocation = PanelEdges.LeftEdge Or .pLocation = iLoc.iRight Then
                            If Not .pType = panelTypes.Door1 Then setPivotPoints(ishower.block(a), .thispos.X + offset, Y2, .tAngle, LeftRight.pL, index)
                        End If
                        If .mHinges(i).mHingeLocation = PanelEdges.RightEdge Or .pLocation = iLoc.iLeft Then
                            If Not .pType = panelTypes.Door2 Then setPivotPoints(ishower.block(a), -.thispos.X - offset, Y2, .tAngle, LeftRight.pr, index)
                        End If
                    End If
                Next
            Next
        End With
    End Sub

#End Region

End Module
