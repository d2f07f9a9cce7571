' Builds the 3D outline geometry for a shower enclosure's panels, transom, EuroGlide header rails
' and rollers, and records handle, hardware and pivot settings on panels. DrawPanel and DrawPanelE
' share the module-level cursors nextL and nextR, so panels on each side are laid end to end in
' call order. Each call reads the cursor for its side, writes the panel's pane outline and start
' position, then moves the cursor to the panel's far end. The header and roller routines read
' every entry in the module-level Shower.pDims, so that array must be complete before they run.
' The handle, hardware and pivot routines store their settings on the panel first, then call
' routines that turn those settings into geometry.
Partial Public Module m3dPanel
    Public Shower As New tShower
    Public Camera As New tCamera

    ''' <summary>
    ''' Base multiplier for the size fields below, each a fixed factor times 35; for example hngW =
    ''' 2.125 × 35 = 74.375 and clpW = 1.75 × 35 = 61.25.
    ''' </summary>
    Dim mScale As Short = 35
    Dim hngW As Single = 2.125 * mScale
    Dim hngH As Single = 3.5 * mScale
    Dim pivW As Single = 3.5 * mScale
    Dim pivH As Single = 2.125 * mScale
    Dim clpW As Single = 1.75 * mScale
    Dim clpH As Single = 1.75 * mScale
    Dim hdrH As Single = 1.25 * mScale
    Dim chnL As Single = 0.375 * mScale
    Dim chnH As Single = 0.75 * mScale
    ''' <summary>
    ''' 4 × 35 = 140. It is the roller drop in DrawEuroGlideRoller, and plus 10 (150) it is the
    ''' header drop below the panel top.
    ''' </summary>
    Dim RRdown As Single = 4 * mScale
    ''' <summary>
    ''' Returns the camera position and rotation as "X,Y,Z,rx,ry,rz"; for example X = 1.5 with the
    ''' other values 0 gives "1.5,0,0,0,0,0" in any locale.
    ''' </summary>
    Public Function getCameraAngle() As String
        Dim mValue As String = ""
        With Camera
            ' The values are joined with the invariant number format, so the commas always split
            ' cleanly into six values.
            Dim inv As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture
            mValue = Convert.ToString(.X, inv) & "," & Convert.ToString(.Y, inv) & "," & Convert.ToString(.Z, inv) & "," & Convert.ToString(.rx, inv) & "," & Convert.ToString(.ry, inv) & "," & Convert.ToString(.rz, inv)
        End With

        Return mValue
    End Function
    ''' <summary>
    ''' Grows the module-level Shower.pDims, not the ishower argument, by one slot and returns the
    ''' new slot's index. pDims must already exist. With two entries (UBound 1) it returns 2, and
    ''' the array then has three entries.
    ''' </summary>
    Public Function addPanel_3D(ByRef ishower As m3dPanel.tShower) As Integer
        Dim mIndex As Integer = UBound(Shower.pDims) + 1
        ReDim Preserve Shower.pDims(mIndex)

        Return mIndex
    End Function
    ''' <summary>
    ''' Builds a four-corner transom outline in the order: start, up by pTransH, across by pTransW
    ''' along tAngle, then back down to the start height.
    ''' </summary>
    Public Sub DrawTransom(ByRef ishower As m3dPanel.tShower, ipanel As PanelDims)
        With ipanel

            ' Starts half the scaled panel width to the left, so a transom as wide as the panel is
            ' centred on X = 0.
            .thispos.X = -sc(.pWidth) / 2
            .thispos.Y = sc(.pHeight / 2)
            .thispos.Z = 0

            ipanel.pane.X = New Single(3) {}
            ipanel.pane.Y = New Single(3) {}
            ipanel.pane.Z = New Single(3) {}

            ipanel.pane.X(0) = .thispos.X
            ipanel.pane.Y(0) = .thispos.Y
            ipanel.pane.Z(0) = .thispos.Z
            ipanel.pane.X(1) = .thispos.X
            ipanel.pane.Y(1) = .thispos.Y + sc(.pTransH)
            ipanel.pane.Z(1) = .thispos.Z

            ' The far corners use angleX and angleZ of the scaled transom width with tAngle, so an
            ' angled transom also moves in Z.
            ipanel.pane.X(2) = .thispos.X + angleX(sc(.pTransW), .tAngle)
            ipanel.pane.Y(2) = .thispos.Y + sc(.pTransH)
            ipanel.pane.Z(2) = .thispos.Z + angleZ(sc(.pTransW), .tAngle)
            ipanel.pane.X(3) = .thispos.X + angleX(sc(.pTransW), .tAngle)
            ipanel.pane.Y(3) = .thispos.Y
            ipanel.pane.Z(3) = .thispos.Z + angleZ(sc(.pTransW), .tAngle)

        End With
    End Sub


    ''' <summary>
    ''' Running end positions of the left and right panel chains. DrawPanel, DrawPanelE and the
    ''' EuroGlide code read them, and each panel draw advances one of them.
    ''' </summary>
    Dim nextL, nextR As tPosition
    ''' <summary>
    ''' Places a panel at the cursor for its side and builds an eight-point stepped outline. It
    ''' stores the start in thispos and the far end in nextpos, then moves that side's cursor to
    ''' nextpos for the next panel.
    ''' </summary>
    Public Sub DrawPanel(ByRef ishower As m3dPanel.tShower, ipanel As PanelDims)
        Dim i As Integer
        Dim pRise2 As Single
        Dim pRise1 As Single

        With ipanel
            ' The cursors are reset only when the shower holds a single panel entry (UBound 0).
            ' With more entries, the positions left by earlier calls are kept.
            Select Case UBound(ishower.pDims)
                Case 0
                    ' A door or NiaFace first panel spreads the cursors to ±half its scaled width.
                    ' Any other first panel starts both chains at X = 0, half of pHeight2 below
                    ' the origin.
                    If .pType = panelTypes.Door Or .pLocation = iLoc.iNiaFace Then
                        nextR.X = sc(.pWidth) / 2
                        nextR.Y = -sc(.pHeight2) / 2
                        nextR.Z = 0

                        nextL.X = -sc(.pWidth) / 2
                        nextL.Y = -sc(.pHeight) / 2
                        nextL.Z = 0

                    Else
                        nextR.X = 0
                        nextR.Y = -sc(.pHeight2) / 2
                        nextR.Z = 0

                        nextL.X = 0
                        nextL.Y = -sc(.pHeight2) / 2
                        nextL.Z = 0
                    End If
            End Select

            pRise1 = .pRise1
            pRise2 = .pRise2

            ' Left-side locations (iLeft, iDoorLeft, iNiaFace) continue the left chain. All other
            ' locations continue the right chain.
            If .pLocation = iLoc.iLeft Or .pLocation = iLoc.iDoorLeft Or .pLocation = iLoc.iNiaFace Then
                .thispos = nextL
            Else
                .thispos = nextR
            End If

            ' Buttress panels start higher by pRise1. The local pRise1 is set to 0 so the outline
            ' below does not add that rise again.
            If .pType = panelTypes.ButtressPanel Then
                .thispos.Y = .thispos.Y + sc(.pRise1)
                pRise1 = 0
            End If
            If .pType = panelTypes.ButtressNotchPanel Then
                .thispos.Y = .thispos.Y + sc(.pRise1)
                pRise1 = 0
            End If
            ' For a non-zero panel type, the first panel (pIndex 0) is shifted by pStep along X.
            ' Panels 1 and 2 shift along the angle of the previous panel on the same side.
            If CBool(.pType) And .pIndex = 0 Then
                .thispos.X = .thispos.X + sc(.pStep)
            ElseIf CBool(.pType) And .pIndex <= 2 Then

                ' The previous panel's angle comes from LeftPanel or RightPanel at pIndex − 1. A
                ' zero angle falls back to a plain X shift.
                If .pLocation = iLoc.iLeft Then
                    If LeftPanel(.pIndex - 1).tAngle = 0 Then
                        .thispos.X = .thispos.X + sc(.pStep)
                    Else
                        .thispos.X = .thispos.X + angleX(sc(.pStep), LeftPanel(.pIndex - 1).tAngle)
                        .thispos.Z = .thispos.Z + angleZ(sc(.pStep), LeftPanel(.pIndex - 1).tAngle)
                    End If
                End If
                If .pLocation = iLoc.iRight Then
                    If RightPanel(.pIndex - 1).tAngle = 0 Then
                        .thispos.X = .thispos.X + sc(.pStep)
                    Else
                        .thispos.X = .thispos.X + angleX(sc(.pStep), RightPanel(.pIndex - 1).tAngle)
                        .thispos.Z = .thispos.Z + angleZ(sc(.pStep), RightPanel(.pIndex - 1).tAngle)
                    End If
                End If

            End If

            ' A panel with this exact name has its Z start moved by the Z offset of tCenter minus
            ' that of its width, both taken at tAngle.
            If ipanel.pName = "Full End-Cap Panel" Then
                .thispos.Z = .thispos.Z + angleZ(sc(.tCenter), .tAngle) - angleZ(sc(.pWidth), .tAngle)
            End If

            ipanel.pane.X = New Single(7) {}
            ipanel.pane.Y = New Single(7) {}
            ipanel.pane.Z = New Single(7) {}

            ' A door panel drawn while noDoor is set keeps the freshly allocated outline, which is
            ' eight zero points, but still moves the cursor.
            If noDoor And isDoorPanel(.pType) Then

            Else


                ' Points go start-bottom, start-top, far-top (width + seat1 + seat2), down to
                ' rise1 + rise2, back to width + seat1, down to rise1, back to width, then down to
                ' the base. This traces two steps along the bottom edge.
                ipanel.pane.X(0) = .thispos.X
                ipanel.pane.Y(0) = .thispos.Y
                ipanel.pane.Z(0) = .thispos.Z

                ipanel.pane.X(1) = .thispos.X
                ipanel.pane.Y(1) = .thispos.Y + sc(.pHeight)
                ipanel.pane.Z(1) = .thispos.Z

                ipanel.pane.X(2) = .thispos.X + angleX(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle)
                ipanel.pane.Y(2) = .thispos.Y + sc(.pHeight)
                ipanel.pane.Z(2) = .thispos.Z + angleZ(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle)

                ipanel.pane.X(3) = .thispos.X + angleX(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle)
                ipanel.pane.Y(3) = .thispos.Y + sc(pRise1) + sc(pRise2)
                ipanel.pane.Z(3) = .thispos.Z + angleZ(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle)

                ipanel.pane.X(4) = .thispos.X + angleX(sc(.pWidth) + sc(.pSeat1), .tAngle)
                ipanel.pane.Y(4) = .thispos.Y + sc(pRise1) + sc(pRise2)
                ipanel.pane.Z(4) = .thispos.Z + angleZ(sc(.pWidth) + sc(.pSeat1), .tAngle)

                ipanel.pane.X(5) = .thispos.X + angleX(sc(.pWidth) + sc(.pSeat1), .tAngle)
                ipanel.pane.Y(5) = .thispos.Y + sc(pRise1)
                ipanel.pane.Z(5) = .thispos.Z + angleZ(sc(.pWidth) + sc(.pSeat1), .tAngle)

                ipanel.pane.X(6) = .thispos.X + angleX(sc(.pWidth), .tAngle)
                ipanel.pane.Y(6) = .thispos.Y + sc(pRise1)
                ipanel.pane.Z(6) = .thispos.Z + angleZ(sc(.pWidth), .tAngle)

                ipanel.pane.X(7) = .thispos.X + angleX(sc(.pWidth), .tAngle)
                ipanel.pane.Y(7) = .thispos.Y
                ipanel.pane.Z(7) = .thispos.Z + angleZ(sc(.pWidth), .tAngle)

            End If

            ' Left-chain panels are mirrored by negating X after the outline is built. thispos
            ' itself stays unmirrored.
            If .pLocation = iLoc.iLeft Or .pLocation = iLoc.iDoorLeft Then
                For i = 0 To UBound(ipanel.pane.X)
                    ipanel.pane.X(i) = -ipanel.pane.X(i)
                Next
            End If


            ' The far end is taken from the unmirrored thispos plus the full run (width + seat1 +
            ' seat2) along tAngle. The next panel on this side therefore continues in the same
            ' unmirrored frame.
            .nextpos = .thispos
            .nextpos.X = .nextpos.X + angleX(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle)

            ' Notched panel types raise the next start by their rises, minus the dblHOutage
            ' amounts for the panel's levels. The three cases differ in which rises and levels
            ' they use.
            If (.pType = panelTypes.DoubleNotchPanel) Then _
                .nextpos.Y = .nextpos.Y + sc(.pRise1) + sc(.pRise2) - sc(dblHOutage(.levelL2)) - sc(dblHOutage(.levelL3)) - sc(dblHOutage(.levelL1))

            If .pType = panelTypes.ButtressNotchPanel Then _
                .nextpos.Y = .nextpos.Y + sc(.pRise2) - sc(dblHOutage(.levelL3)) - sc(dblHOutage(.levelL1))
            If .pType = panelTypes.NotchedPanel Then _
                .nextpos.Y = .nextpos.Y + sc(.pRise1) - sc(dblHOutage(.levelL2)) - sc(dblHOutage(.levelL1))

            .nextpos.Z = .nextpos.Z + angleZ(sc(.pWidth) + sc(.pSeat1) + sc(.pSeat2), .tAngle)

            ' Uses the same side rule as the cursor read above, so each panel continues the chain
            ' it started on.
            If .pLocation = iLoc.iLeft Or .pLocation = iLoc.iDoorLeft Or .pLocation = iLoc.iNiaFace Then
                nextL = .nextpos
            Else
                nextR = .nextpos
            End If

        End With

    End Sub
    ''' <summary>
    ''' Simpler placement used for EuroGlide panels. It takes the side cursor, builds the same
    ''' eight-point stepped outline, and advances the cursors in a straight line with Z reset to 0.
    ''' </summary>
    Public Sub DrawPanelE(ishower As m3dPanel.tShower, ipanel As PanelDims)
        With ipanel

            Dim mPos As tPosition

            ' A DoorE panel starts at minus half its scaled width and minus half its height, and
            ' sits sc(2) forward in Z. Any other panel named here starts at the zero position
            ' unless its location sets it next.
            If .pName = "DoorE" Then


                mPos.X = -sc(.pWidth) / 2
                mPos.Y = -sc(.pHeight) / 2
                mPos.Z = sc(2)

            End If

            ' iLeft and iRight panels take their side's cursor, replacing the DoorE start if both
            ' apply.
            If .pLocation = iLoc.iLeft Then
                mPos = nextL
            End If
            If .pLocation = iLoc.iRight Then
                mPos = nextR
            End If
            ' Unlike DrawPanel, this clears pRise1 on the panel itself, so the outline and any
            ' later reader of the panel see a zero rise.
            If isButtressPanel(.pType) Then
                mPos.Y = mPos.Y + sc(.pRise1)
                .pRise1 = 0
            End If
            ' Fixed and Extra panels are pulled back by sc(2). EuroGlideCenterHeaderStart and
            ' EuroGlideCenterHeaderLength subtract the same amount for them.
            If .pName = "Fixed" Or .pName = "Extra" Then
                mPos.X -= sc(2)
            End If

            'bypass doors

            ipanel.pane.X = New Single(7) {}
            ipanel.pane.Y = New Single(7) {}
            ipanel.pane.Z = New Single(7) {}

            ipanel.pane.X(0) = 0 + mPos.X
            ipanel.pane.Y(0) = 0 + mPos.Y
            ipanel.pane.Z(0) = 0 + mPos.Z

            ipanel.pane.X(1) = 0 + mPos.X
            ipanel.pane.Y(1) = sc(.pHeight) + mPos.Y
            ipanel.pane.Z(1) = 0 + mPos.Z

            ipanel.pane.X(2) = angleX(sc(.pWidth + .pSeat1 + .pSeat2), .tAngle) + mPos.X
            ipanel.pane.Y(2) = sc(.pHeight) + mPos.Y
            ipanel.pane.Z(2) = angleZ(sc(.pWidth + .pSeat1 + .pSeat2), .tAngle) + mPos.Z

            ipanel.pane.X(3) = angleX(sc(.pWidth + .pSeat1 + .pSeat2), .tAngle) + mPos.X
            ipanel.pane.Y(3) = sc(.pRise1) + sc(.pRise2) + mPos.Y
            ipanel.pane.Z(3) = angleZ(sc(.pWidth + .pSeat1 + .pSeat2), .tAngle) + mPos.Z


            ipanel.pane.X(4) = angleX(sc(.pWidth + .pSeat1), .tAngle) + mPos.X
            ipanel.pane.Y(4) = sc(.pRise1) + sc(.pRise2) + mPos.Y
            ipanel.pane.Z(4) = angleZ(sc(.pWidth + .pSeat1), .tAngle) + mPos.Z

            ipanel.pane.X(5) = angleX(sc(.pWidth + .pSeat1), .tAngle) + mPos.X
            ipanel.pane.Y(5) = sc(.pRise1) + mPos.Y
            ipanel.pane.Z(5) = angleZ(sc(.pWidth + .pSeat1), .tAngle) + mPos.Z


            ipanel.pane.X(6) = angleX(sc(.pWidth), .tAngle) + mPos.X
            ipanel.pane.Y(6) = sc(.pRise1) + mPos.Y
            ipanel.pane.Z(6) = angleZ(sc(.pWidth), .tAngle) + mPos.Z

            ipanel.pane.X(7) = angleX(sc(.pWidth), .tAngle) + mPos.X
            ipanel.pane.Y(7) = 0 + mPos.Y
            ipanel.pane.Z(7) = angleZ(sc(.pWidth), .tAngle) + mPos.Z


            If .pLocation = iLoc.iLeft Then
                For i As Integer = 0 To UBound(ipanel.pane.X)
                    ipanel.pane.X(i) = -ipanel.pane.X(i)
                Next
            End If

            ' DoorE sets both cursors to its right edge. Side panels advance only their own cursor
            ' by width + seat1, not seat2, and ignore the angle.
            If .pName = "DoorE" Then
                nextR.X = mPos.X + sc(.pWidth)
                nextL.X = mPos.X + sc(.pWidth)
                nextR.Y = mPos.Y
                nextL.Y = mPos.Y
                nextR.Z = 0
                nextL.Z = 0
            ElseIf .pLocation = iLoc.iRight Then
                nextR.X = mPos.X + sc(.pWidth) + sc(.pSeat1)
                nextR.Y = mPos.Y
                nextR.Z = 0
            ElseIf .pLocation = iLoc.iLeft Then
                nextL.X = mPos.X + sc(.pWidth) + sc(.pSeat1)
                nextL.Y = mPos.Y
                nextL.Z = 0
            End If

            ' Stores the unmirrored start position. The header and roller routines read it later.
            ipanel.thispos = mPos

        End With
    End Sub
    ''' <summary>
    ''' Adds two header rail blocks above the door and then the roller outlines. The panel's thispos
    ''' must already be set by DrawPanelE.
    ''' </summary>
    Public Sub addEuroGlideHeaderDetail(ishower As m3dPanel.tShower, ipanel As PanelDims, HandleLeft As Boolean)

        Dim xstart, ystart, zstart, distance, angle As Single

        ' The rails start rd = 150 below the panel top.
        Dim rd As Single = RRdown + 10
        ystart = ipanel.thispos.Y + sc(ipanel.pHeight) - rd
        angle = ipanel.pAngle
        ' The two passes use the same start and length. DrawEuroGlideHdr offsets them only in Z,
        ' by +10 for pass 0 and −10 for pass 1.
        For I As Integer = 0 To 1

            xstart = ipanel.thispos.X + EuroGlideCenterHeaderStart()
            zstart = -sc(1)
            distance = EuroGlideCenterHeaderLength()
            Dim a As Integer = createBlock(ishower)
            DrawEuroGlideHdr(ishower.block(a), xstart, ystart, zstart, distance, angle, LeftRight.pL, I)

        Next

        ' The rollers are written into the module-level Shower, not the ishower argument.
        DrawEuroGlideRoller(Shower, ipanel, ipanel.thispos, HandleLeft)


    End Sub
    ''' <summary>
    ''' Returns the rail start as a negative X offset. It adds width + seat1 − sc(2) for each left
    ''' Fixed or Extra entry, and seat1 for each other left, zero-angle entry that is not DoorE.
    ''' </summary>
    Private Function EuroGlideCenterHeaderStart() As Single
        Dim dist As Single = 0
        For I As Integer = 0 To UBound(Shower.pDims)
            With Shower.pDims(I)
                If (.pName = "Fixed" Or .pName = "Extra") And .pLocation = iLoc.iLeft Then
                    dist += sc(.pWidth) + sc(.pSeat1) - sc(2)
                ElseIf .pName <> "DoorE" And .pLocation = iLoc.iLeft And .pAngle = 0 Then
                    dist += sc(.pSeat1)
                End If
            End With
        Next
        Return -dist
    End Function
    ''' <summary>
    ''' Rail length over all pDims: the DoorE width, plus width + seat1 − sc(2) for each Fixed or
    ''' Extra entry, plus seat1 for each other zero-angle entry.
    ''' </summary>
    Private Function EuroGlideCenterHeaderLength() As Single
        Dim dist As Single
        For I As Integer = 0 To UBound(Shower.pDims)
            With Shower.pDims(I)
                ' DoorE assigns the length rather than adding to it, so anything summed from
                ' entries before the DoorE entry is discarded. The order of pDims therefore
                ' changes the result.
                If .pName = "DoorE" Then
                    dist = sc(.pWidth)
                ElseIf .pName = "Fixed" Or .pName = "Extra" Then
                    dist += sc(.pWidth) + sc(.pSeat1) - sc(2)
                ElseIf .pName <> "DoorE" And .pAngle = 0 Then
                    dist += sc(.pSeat1)
                End If
            End With
        Next
        Return dist
    End Function
    ''' <summary>
    ''' Fills one rail block with four corners. The rail is 45 units tall, runs distance along
    ''' angle, and is set in Z by LR and the lift.
    ''' </summary>
    Private Sub DrawEuroGlideHdr(ByRef block As m3dPanel.array3D, xstart As Single, ystart As Single, zstart As Single, distance As Single, angle As Single, LR As LeftRight, Index As Integer)


        Dim showerFrameLift As Object
        ' +10 for Index 0 and −10 otherwise, which separates the two rails in Z.
        If Index = 0 Then
            showerFrameLift = 10
        Else
            showerFrameLift = -10
        End If

        block.X = New Single(3) {}
        block.Y = New Single(3) {}
        block.Z = New Single(3) {}
        block.X(0) = xstart
        block.Y(0) = ystart
        ' The Z offsets are multiplied by −LR, so the value of LR decides which side of the panel
        ' plane the rail sits on.
        block.Z(0) = zstart * -LR + showerFrameLift

        block.X(1) = xstart
        block.Y(1) = ystart + 45
        block.Z(1) = zstart * -LR + showerFrameLift

        block.X(2) = xstart + angleX(distance, angle)
        block.Y(2) = ystart + 45
        block.Z(2) = zstart * -LR + angleZ(distance, angle) * -LR + showerFrameLift
        block.X(3) = xstart + angleX(distance, angle)
        block.Y(3) = ystart
        block.Z(3) = zstart * -LR + angleZ(distance, angle) * -LR + showerFrameLift

    End Sub
    ''' <summary>
    ''' Builds up to eight roller outlines as nine-point octagons in X and Y. Rollers 1–4 sit at
    ''' fixed depths. Rollers 5–8 are the door rollers, whose sides depend on HandleLeft.
    ''' </summary>
    Public Sub DrawEuroGlideRoller(ishower As m3dPanel.tShower, ipanel As PanelDims, mpos As tPosition, HandleLeft As Boolean)

        Dim d, d1, d6 As Single
        Dim rn As Integer
        Dim xstart, ystart As Single

        Dim d7, d5 As Single

        ' The door rollers sit at d7 = 140 below. The other rollers sit sc(1.75) above and below
        ' that depth (d5 and d).
        d7 = RRdown
        d5 = d7 - sc(1.75)
        d = d7 + sc(1.75)

        ' Indices 1–8 are filled. Slot 0 is allocated but never set here.
        ReDim Preserve ishower.roller(8)

        For rn = 1 To 8
            With ishower.roller(rn)

                d6 = 50

                xstart = 0
                ystart = 0
                ' Rollers 1–4 use radius 50 at ±(mpos.X + sc(5)), with two at depth d5 and two at
                ' depth d. The Y coordinate is the negated panel Y.
                If rn = 1 Then
                    xstart = mpos.X + sc(5)
                    ystart = -mpos.Y - d5
                End If
                If rn = 2 Then
                    xstart = mpos.X + sc(5)
                    ystart = -mpos.Y - d
                End If
                If rn = 3 Then
                    xstart = -mpos.X - sc(5)
                    ystart = -mpos.Y - d5
                End If
                If rn = 4 Then
                    xstart = -mpos.X - sc(5)
                    ystart = -mpos.Y - d
                End If
                Dim Xdist1 As Single = 0
                Dim Xdist2 As Single = 0

                ' Xdist2 becomes sc(−2) when the first panel opposite the fixed panel has zero
                ' angle. This matches the sc(2) pull-back of Fixed and Extra panels.
                If mEuroGlide.egFixed.pLocation = iLoc.iLeft And Not IsNothing(RightPanel(0)) Then
                    If RightPanel(0).pAngle = 0 Then Xdist2 = sc(-2)
                End If

                If mEuroGlide.egFixed.pLocation = iLoc.iRight And Not IsNothing(LeftPanel(0)) Then
                    If LeftPanel(0).pAngle = 0 Then Xdist2 = sc(-2)
                End If

                Dim Xdist3 As Single = -sc(mEuroGlide.egSpanFixed)
                Dim Xdist4 As Single = -sc(mEuroGlide.egSpanExtra)

                'door rollers
                If Not HandleLeft Then
                    ' With the handle on the right, rollers 5 and 6 follow +mpos.X and rollers 7
                    ' and 8 follow −mpos.X. The HandleLeft branch swaps these signs.
                    If rn = 5 Then
                        xstart = mpos.X + Xdist1
                        ystart = -mpos.Y - d7
                        d6 = 30
                    End If
                    If rn = 6 Then
                        xstart = mpos.X + Xdist1 + Xdist3
                        ystart = -mpos.Y - d7
                        d6 = 30
                    End If

                    If rn = 7 Then
                        xstart = -mpos.X - Xdist2
                        ystart = -mpos.Y - d7
                        d6 = 30
                    End If
                    If rn = 8 Then
                        xstart = -mpos.X - Xdist2 - Xdist4
                        ystart = -mpos.Y - d7
                        d6 = 30
                    End If
                Else
                    If rn = 5 Then
                        xstart = -mpos.X - Xdist1
                        ystart = -mpos.Y - d7
                        d6 = 30
                    End If
                    If rn = 6 Then
                        xstart = -mpos.X - Xdist1 - Xdist3
                        ystart = -mpos.Y - d7
                        d6 = 30
                    End If

                    If rn = 7 Then
                        xstart = mpos.X + Xdist2
                        ystart = -mpos.Y - d7
                        d6 = 30
                    End If
                    If rn = 8 Then
                        xstart = mpos.X + Xdist2 + Xdist4
                        ystart = -mpos.Y - d7
                        d6 = 30
                    End If
                End If


                ' A roller whose matching FixedBC2, ExtraBC1 or ExtraBC2 flag is off gets radius
                ' 0, so all nine of its points fall on its centre.
                If rn = 6 And mEuroGlide.FixedBC2 = False Then d6 = 0
                If rn = 7 And mEuroGlide.ExtraBC1 = False Then d6 = 0
                If rn = 8 And mEuroGlide.ExtraBC2 = False Then d6 = 0

                ' 0.707 approximates cos 45°, giving the diagonal points. For example, radius 30
                ' gives 21.21 and radius 50 gives 35.35.
                d1 = d6 * 0.707

                ' Point 8 repeats point 0 to close the loop. The Z arrays are allocated but left
                ' at zero.
                .X = New Single(8) {}
                .Y = New Single(8) {}
                .Z = New Single(8) {}

                .X(0) = xstart + 0
                .Y(0) = ystart - d6
                .X(1) = xstart + d1
                .Y(1) = ystart - d1
                .X(2) = xstart + d6
                .Y(2) = ystart + 0
                .X(3) = xstart + d1
                .Y(3) = ystart + d1
                .X(4) = xstart + 0
                .Y(4) = ystart + d6
                .X(5) = xstart - d1
                .Y(5) = ystart + d1
                .X(6) = xstart - d6
                .Y(6) = ystart + 0
                .X(7) = xstart - d1
                .Y(7) = ystart - d1
                .X(8) = xstart + 0
                .Y(8) = ystart - d6

            End With
        Next rn

    End Sub
    ''' <summary>
    ''' Adds the EuroGlide T-bar on a door-left or door-right panel when its hole size is non-zero,
    ''' and the pull handle when the pull's hole size is non-zero.
    ''' </summary>
    Public Sub AddEuroGlideTbar_3D(ByRef ishower As m3dPanel.tShower, ByRef ipanel As PanelDims, mTbar1 As TbarParam, leftIn As Boolean, pull1 As HandleParam)

        'on a door panel
        If mTbar1.mHoleSize <> 0 And ipanel.pLocation = iLoc.iDoorLeft Then
            setBybassTbarL(ishower, ipanel, mTbar1, leftIn, 0)
        End If

        If mTbar1.mHoleSize <> 0 And ipanel.pLocation = iLoc.iDoorRight Then
            setBybassTbarR(ishower, ipanel, mTbar1, leftIn, 0)
        End If

        If pull1.mHoleSize <> 0 Then
            SetBypassHandle(ishower, ipanel, pull1)
        End If

    End Sub
    ''' <summary>
    ''' Stores the handle settings on the panel, then SetHandlePoints builds the handle geometry
    ''' from them, so the fields must be set before that call.
    ''' </summary>
    Public Sub AddHandle_3D(ByRef ishower As m3dPanel.tShower, ByRef ipanel As PanelDims, mlocation As PanelEdges, mSpan As Single, mEdge As Single, mBottom As Single, mTbar As Single, mSize As Single, ladder As Boolean)

        ' A handle with zero span and zero edge distance is treated as absent, and the panel is
        ' left unchanged.
        If mSpan = 0 And mEdge = 0 Then Exit Sub

        With ipanel
            .mHandles.mHandleLocation = mlocation
            .mHandles.mHandleSpan = mSpan
            .mHandles.mHandleFromEdge = mEdge
            .mHandles.mHandleFromBtm = mBottom
            .mHandles.mTbarSpan = mTbar
            .mHandles.mHoleSize = mSize
            .mHandles.mLadder = ladder

            SetHandlePoints(ishower, ipanel)

        End With

    End Sub
    ''' <summary>
    ''' Same as AddHandle_3D, but also passes the framed and strike options to SetHandlePoints.
    ''' </summary>
    Public Sub AddAtlanticHandle_3D(ByRef ishower As m3dPanel.tShower, ByRef ipanel As PanelDims, mlocation As PanelEdges, mSpan As Single, mEdge As Single, mBottom As Single, mTbar As Single, mSize As Single, ladder As Boolean, framed As Boolean, strike As Boolean)

        If mSpan = 0 And mEdge = 0 Then Exit Sub

        With ipanel
            .mHandles.mHandleLocation = mlocation
            .mHandles.mHandleSpan = mSpan
            .mHandles.mHandleFromEdge = mEdge
            .mHandles.mHandleFromBtm = mBottom
            .mHandles.mTbarSpan = mTbar
            .mHandles.mHoleSize = mSize
            .mHandles.mLadder = ladder

            SetHandlePoints(ishower, ipanel, framed, strike)

        End With

    End Sub
    ''' <summary>
    ''' Appends one hardware record to the panel. No geometry is built here, and mHardware must
    ''' already exist for UBound to work.
    ''' </summary>
    Public Sub AddHardware_3D(ishower As m3dPanel.tShower, ipanel As PanelDims, mType As pnlHardwareTypes, mlocation As PanelEdges, mdistance As Single, mfrom As PanelEdges, mfabDetail As cutoutDetails)

        With ipanel

            Dim x As Integer

            ' With three existing records (UBound 2), the new record goes in slot 3.
            x = UBound(ipanel.mHardware) + 1
            ReDim Preserve ipanel.mHardware(x)
            .mHardware(x).mHardwareLocation = mlocation
            .mHardware(x).mOffsetFrom = mfrom
            .mHardware(x).mHardwareOffset = mdistance
            .mHardware(x).mHardwareType = mType
            .mHardware(x).mFabDetail = mfabDetail

        End With
    End Sub
    ''' <summary>
    ''' Appends a pivot record with the cutout detail decoded from the letter, then rebuilds the
    ''' panel's pivot blocks.
    ''' </summary>
    Public Sub AddPivot_3D(ByRef ishower As m3dPanel.tShower, ByRef ipanel As PanelDims, mlocation As PanelEdges, mfrom As PanelEdges, mdistance As Single, fab As String)

        With ipanel

            Dim x As Integer
            x = UBound(ipanel.mHinges) + 1
            ReDim Preserve ipanel.mHinges(x)
            .mHinges(x).mHingeLocation = mlocation
            .mHinges(x).mOffsetFrom = mfrom
            .mHinges(x).mHingeOffset = mdistance
            .mHinges(x).mFabDetail = setCutoutDetailFromLetter(fab)
            ' A letter that decodes to 0 only shows a message. The record is kept and the blocks
            ' are still built.
            If .mHinges(x).mFabDetail = 0 Then MsgBox("Pivot needs fabrication detail")

            SetPivotBlocks(ishower, ipanel)

        End With

    End Sub
End Module
