' Works out cut sizes and builds the drawing object for each glass lite in a Caribbean shower
' unit, drawing onto a watermark bitmap. SetCaribbeanGlassObject sends a door to
' SetCaribbeanDoorObject and a left or right panel to SetLeftObject or SetRightObject.
' ApplyDoorDeducts, ApplyLeftDeducts and ApplyRightDeducts take the entered sizes, subtract fixed
' deductions for curb, base, top, wall posts and the door, and write the results into this
' module's private fields. The draw setup then reads those fields, so a deduct pass has to run
' before them. Curb, base, door and butt-glazing options come from the mAtlantic and mCaribbean
' modules, and neighbouring panels are looked up in mPacific.LeftPanel and mPacific.RightPanel.
Imports System.Drawing.Drawing2D
Imports System.Math

Partial Module mCaribbeanGlassCalc
    ''' <summary>
    ''' Miter flags for the panel's left and right edges; ApplyLeftDeducts and ApplyRightDeducts
    ''' apply the outside-dimension length cuts only when the matching flag is 0.
    ''' </summary>
    Private Dim lMiter As Single
    Private Dim rMiter As Single


    ''' <summary>
    ''' Glass width and height after deductions, shared between the deduct routines and the drawing
    ''' setup.
    ''' </summary>
    Private Dim gWidth As Single
    Private Dim gHeight As Single

    ''' <summary>
    ''' Notch rise and seat sizes after deductions; for a buttress panel they come from the second
    ''' seat and rise.
    ''' </summary>
    Private Dim gRise1 As Single
    Private Dim gSeat1 As Single
    Private Dim gSeat2 As Single

    ''' <summary>
    ''' Level outages for the panel's seats; a buttress panel shifts them down by one reading.
    ''' </summary>
    Private Dim glevel1 As Single
    Private Dim glevel2 As Single
    Private Dim glevel3 As Single

    ''' <summary>
    ''' Returns silently on Nothing; otherwise d gets a new glsLite on every call, replacing any
    ''' earlier one.
    ''' </summary>
    Public Sub SetCaribbeanGlassObject(d As m3dPanel.PanelDims)
        If d Is Nothing Then Exit Sub
        d.glassLite = New glsLite
        SetCaribbeanGlassObject(d.glassLite, d)
    End Sub

    Public Sub SetCaribbeanGlassObject(mp As mShowerUnit.glsLite, d As m3dPanel.PanelDims)

        ' The panel is drawn onto this bitmap, which stays on mp after the Graphics is disposed.
        mp.bmp = My.Resources.QEwatermark
        Dim grf As Graphics = Graphics.FromImage(mp.bmp)


        ' Doors are checked first, so a door panel takes the door path whatever its pLocation is;
        ' a lite that is not a door, left or right panel keeps the plain watermark and no panel
        ' object.
        If m3dPanel.isDoorPanel(d.pType) Then
            SetCaribbeanDoorObject(grf, mp, d)
        ElseIf d.pLocation = m3dPanel.iLoc.iLeft Then
            SetLeftObject(grf, mp, d)
        ElseIf d.pLocation = m3dPanel.iLoc.iRight Then
            SetRightObject(grf, mp, d)
        End If
        ' Only the Graphics is released here; mp.bmp keeps the finished drawing.
        grf.Dispose()

    End Sub
    ''' <summary>
    ''' Turns the panel's hinge location into a panel edge; a door whose hinge is neither left nor
    ''' right falls through to LeftEdge, and a non-door value is returned through an implicit enum
    ''' conversion.
    ''' </summary>
    Private Function thisHingeLoc(d As m3dPanel.PanelDims) As mShowerUnit.PanelEdges

        If m3dPanel.isDoorPanel(d.pType) Then
            If d.mHingeLocation = m3dPanel.iLoc.iDoorLeft Then
                Return mShowerUnit.PanelEdges.LeftEdge
            ElseIf d.mHingeLocation = m3dPanel.iLoc.iDoorRight Then
                Return mShowerUnit.PanelEdges.RightEdge
            End If
        Else
            Return d.mHingeLocation
        End If

        Return mShowerUnit.PanelEdges.LeftEdge
    End Function

    ''' <summary>
    ''' Builds a hinged Caribbean door at the deducted size, adds hinge cutouts on the wall side,
    ''' adds the handle, draws it, and stores the door object on mp.
    ''' </summary>
    Public Sub SetCaribbeanDoorObject(grf As Graphics, mp As mShowerUnit.glsLite, d As m3dPanel.PanelDims)

        Dim mpDoor As New cDrawHingeDoor
        ' Has to run before the With block, because PanelWidth and PanelHeight read gWidth and
        ' gHeight.
        ApplyDoorDeducts(d)

        With mpDoor
            .DoorType = cDrawHingeDoor.doorTypes.Caribbean
            .branch = mGlobal.branch
            .norrevo = mPacific.optNORREVO
            .Quantity = 1
            .GlassThick = mShowerUnit.Frac(d.pThick)
            .GlassColor = d.pGlColor
            .EdgeWork = mShowerUnit.edgeWork.Polished
            .HingeLocation = thisHingeLoc(d)
            .PanelWidth = gWidth
            .PanelHeight = gHeight
            .FabStockDoor = d.FabDoor

            .TaperTL = ""
            .TaperTR = ""
            ' sWall is set only for a left or right door hinge and gives the edge that carries the
            ' hinge cutouts.
            Dim sWall As mShowerUnit.PanelEdges

            ' Jamb mount passes a plumb outage only when it is larger than 0.25 either way, while
            ' wall mount passes any non-zero outage; for example 0.1875 leaves PlumbR unset on a
            ' jamb mount but passes through on a wall mount.
            If d.mHingeLocation = m3dPanel.iLoc.iDoorRight Then
                sWall = mShowerUnit.PanelEdges.RightEdge
                If mShowerUnit.dblVOutage(d.plumbRW) > 0.25 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then
                    .PlumbR = mShowerUnit.dblVOutage(d.plumbRW)
                End If
                If mShowerUnit.dblVOutage(d.plumbRW) < -0.25 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then
                    .PlumbR = mShowerUnit.dblVOutage(d.plumbRW)
                End If
                If mShowerUnit.dblVOutage(d.plumbRW) <> 0 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.WallMount Then
                    .PlumbR = mShowerUnit.dblVOutage(d.plumbRW)
                End If

            End If
            ' Same plumb rule as the right hinge, applied to the left wall reading.
            If d.mHingeLocation = m3dPanel.iLoc.iDoorLeft Then
                sWall = mShowerUnit.PanelEdges.LeftEdge
                If mShowerUnit.dblVOutage(d.plumbLW) > 0.25 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then
                    .PlumbL = mShowerUnit.dblVOutage(d.plumbLW)
                End If
                If mShowerUnit.dblVOutage(d.plumbLW) < -0.25 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then
                    .PlumbL = mShowerUnit.dblVOutage(d.plumbLW)
                End If
                If mShowerUnit.dblVOutage(d.plumbLW) <> 0 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.WallMount Then
                    .PlumbL = mShowerUnit.dblVOutage(d.plumbLW)
                End If
            End If

            ' Top and bottom hinges sit 8 from their edges; with Car3Hinges a middle hinge goes at
            ' RoundUp16(gHeight / 2) from the bottom, e.g. near 35 for a 70 tall door.
            .AddHingeFab(mShowerUnit.HingeTypes.Caribbean, sWall, mShowerUnit.PanelEdges.TopEdge, 8, mShowerUnit.cutoutDetails.CAR_MM)
            If mCaribbean.Car3Hinges Then
                .AddHingeFab(mShowerUnit.HingeTypes.Caribbean, sWall, mShowerUnit.PanelEdges.BtmEdge, mShowerUnit.RoundUp16(gHeight / 2), mShowerUnit.cutoutDetails.CAR_MM)
            End If
            .AddHingeFab(mShowerUnit.HingeTypes.Caribbean, sWall, mShowerUnit.PanelEdges.BtmEdge, 8, mShowerUnit.cutoutDetails.CAR_MM)

            ' The handle has to be added before DrawPanel, and StockDoor is read only after
            ' drawing and copied back to mPacific.
            DoorHandle(mpDoor, d)
            .DrawPanel(grf, 1)
            mPacific.StockDoor = .StockDoor
        End With

        mp.panel = mpDoor
    End Sub
    ''' <summary>
    ''' Starts at 7/16, plus 19/16 for a full curb (1.625 total) or 1/4 for a lip curb (0.6875
    ''' total).
    ''' </summary>
    Public Function doorBottomDeduct() As Single
        doorBottomDeduct = 0.4375
        If mAtlantic.AtlCurbOpt = mAtlantic.AtlCurbOpts.Full Then doorBottomDeduct = doorBottomDeduct + (19 / 16)
        If mAtlantic.AtlCurbOpt = mAtlantic.AtlCurbOpts.Lip Then doorBottomDeduct = doorBottomDeduct + 0.25
    End Function
    ''' <summary>
    ''' Fixed top clearance for doors, whatever the panel.
    ''' </summary>
    Public Function doorTopDeduct() As Single
        doorTopDeduct = 1.625
    End Function
    ''' <summary>
    ''' The panel argument is not used; the result is the same as the parameterless form.
    ''' </summary>
    Public Function doorTopDeduct(d As m3dPanel.PanelDims) As Single
        doorTopDeduct = doorTopDeduct()
    End Function
    ''' <summary>
    ''' doorHt and unitHt are not used; the total is bottom plus top, e.g. 1.625 + 1.625 = 3.25 with
    ''' a full curb, or 2.0625 with no curb.
    ''' </summary>
    Public Function doorHeightDeduct(doorHt As Double, unitHt As Double) As Single
        doorHeightDeduct = doorBottomDeduct() + doorTopDeduct()
    End Function
    Public Function doorHeightDeduct(d As m3dPanel.PanelDims) As Single
        doorHeightDeduct = doorBottomDeduct() + doorTopDeduct(d)
    End Function

    ''' <summary>
    ''' Width passes through unchanged because wallDed is 0; height loses the door deductions, e.g.
    ''' 72 with a full curb gives 68.75.
    ''' </summary>
    Private Sub ApplyDoorDeducts(d As m3dPanel.PanelDims)
        Dim wallDed As Single = 0.0
        gWidth = d.pWidth - wallDed
        gHeight = d.pHeight - doorHeightDeduct(d)


        ' A right-hinged door adds the first level outage back to its height.
        If d.mHingeLocation = m3dPanel.iLoc.iDoorRight Then
            gHeight += mShowerUnit.dblHOutage(d.levelL1)
        End If
    End Sub

    ''' <summary>
    ''' A full curb uses 0.625 whatever the base option; otherwise this equals that side's bottom
    ''' deduct.
    ''' </summary>
    Private Function panelThresholdDeduct(LorR As String) As Single
        If mAtlantic.AtlCurbOpt = mAtlantic.AtlCurbOpts.Full Then
            panelThresholdDeduct = 0.625
        Else
            panelThresholdDeduct = panelBottomDeduct(LorR)
        End If
    End Function
    ''' <summary>
    ''' Picks the base option for side "L" or "R": threshold 3/8, wall channel 5/8, anything else
    ''' 1/8, including any LorR other than "L" or "R".
    ''' </summary>
    Private Function panelBottomDeduct(LorR As String) As Single
        If LorR = "L" And mAtlantic.AtlBaseOptL = mAtlantic.AtlBaseOpts.Thold Then
            panelBottomDeduct = 0.375
        ElseIf LorR = "L" And mAtlantic.AtlBaseOptL = mAtlantic.AtlBaseOpts.WallCH Then
            panelBottomDeduct = 0.625
        ElseIf LorR = "R" And mAtlantic.AtlBaseOptR = mAtlantic.AtlBaseOpts.Thold Then
            panelBottomDeduct = 0.375
        ElseIf LorR = "R" And mAtlantic.AtlBaseOptR = mAtlantic.AtlBaseOpts.WallCH Then
            panelBottomDeduct = 0.625
        Else
            panelBottomDeduct = 0.125
        End If

    End Function

    ''' <summary>
    ''' Only a wall channel base takes 0.5 off the rise face; other bases take nothing.
    ''' </summary>
    Private Function panelRiseFaceDeduct(LorR As String) As Single
        If LorR = "L" And mAtlantic.AtlBaseOptL = mAtlantic.AtlBaseOpts.WallCH Then
            panelRiseFaceDeduct = 0.5
        ElseIf LorR = "R" And mAtlantic.AtlBaseOptR = mAtlantic.AtlBaseOpts.WallCH Then
            panelRiseFaceDeduct = 0.5
        Else
            panelRiseFaceDeduct = 0
        End If
    End Function

    Private Function panelTopDeduct() As Single
        panelTopDeduct = 0.625
    End Function

    Private Function panelWallDeduct() As Single
        panelWallDeduct = 0.5
    End Function

    ''' <summary>
    ''' Jamb mount 1.0625, wall mount 0.4375; any other door option leaves the function at its
    ''' default of 0.
    ''' </summary>
    Private Function panelDeductForDoor() As Single
        If mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then
            panelDeductForDoor = 1.0625
        ElseIf mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.WallMount Then
            panelDeductForDoor = 0.4375
        End If
    End Function

    Private Function panelPostDeduct() As Single
        panelPostDeduct = 0.5
    End Function

    ''' <summary>
    ''' Looks on the panel's own side for the panel whose pIndex is one higher and reports whether
    ''' its start height pHeight matches this panel's end height pHeight2; the first match decides,
    ''' and no match gives False.
    ''' </summary>
    Private Function nextPanelSameHeight(iPanel As m3dPanel.PanelDims) As Boolean
        Dim pArrayInt As Integer = UBound(mPacific.LeftPanel)
        For ii As Integer = 0 To pArrayInt
            If iPanel.pLocation = m3dPanel.iLoc.iLeft Then
                If Not mPacific.LeftPanel(ii) Is Nothing Then
                    If mPacific.LeftPanel(ii).pIndex = iPanel.pIndex + 1 Then
                        Return mPacific.LeftPanel(ii).pHeight = iPanel.pHeight2
                    End If
                End If
            End If

            If iPanel.pLocation = m3dPanel.iLoc.iRight Then
                If Not mPacific.RightPanel(ii) Is Nothing Then
                    If mPacific.RightPanel(ii).pIndex = iPanel.pIndex + 1 Then
                        Return mPacific.RightPanel(ii).pHeight = iPanel.pHeight2
                    End If
                End If

            End If
        Next
        nextPanelSameHeight = False
    End Function

    ''' <summary>
    ''' The first panel has no neighbour before it; for the others the previous panel's end height
    ''' pHeight2 is compared with this panel's start height.
    ''' </summary>
    Private Function prevPanelSameHeight(iPanel As m3dPanel.PanelDims) As Boolean
        If iPanel.pIndex = 0 Then Return False

        Dim pArrayInt As Integer = UBound(mPacific.LeftPanel)
        For ii As Integer = 0 To pArrayInt

            If iPanel.pLocation = m3dPanel.iLoc.iLeft Then
                If Not mPacific.LeftPanel(ii) Is Nothing Then
                    If mPacific.LeftPanel(ii).pIndex = iPanel.pIndex - 1 Then
                        Return mPacific.LeftPanel(ii).pHeight2 = iPanel.pHeight
                    End If
                End If
            End If

            If iPanel.pLocation = m3dPanel.iLoc.iRight Then
                If Not mPacific.RightPanel(ii) Is Nothing Then
                    If mPacific.RightPanel(ii).pIndex = iPanel.pIndex - 1 Then
                        Return mPacific.RightPanel(ii).pHeight2 = iPanel.pHeight
                    End If
                End If
            End If
        Next
        prevPanelSameHeight = False
    End Function

    ''' <summary>
    ''' Chooses the left drawing class by shape (double notch, notch or plain) and sets its
    ''' properties late bound through Object, so all three classes need the same property names.
    ''' </summary>
    Public Sub SetLeftObject(grf As Graphics, mp As mShowerUnit.glsLite, d As m3dPanel.PanelDims)

        Dim mpPanel As Object

        If m3dPanel.isDoubleNotch(d.pType) Then
            mpPanel = New cDrawLeftDbl
            SetLeftPanelCommon(mpPanel, d)
            ' The last values written are the deducted gSeat1 and gSeat2 from the most recent
            ' deduct pass; Rise2 and both level outages are taken straight from d.
            mpPanel.Seat1 = d.pSeat1
            mpPanel.Seat1 = gSeat1
            mpPanel.Seat2 = d.pSeat2
            mpPanel.Seat2 = gSeat2
            mpPanel.Rise1 = gRise1
            mpPanel.Rise2 = d.pRise2
            mpPanel.LevelSeat1 = mShowerUnit.dblHOutage(d.levelL2)
            mpPanel.LevelSeat2 = mShowerUnit.dblHOutage(d.levelL3)
            mpPanel.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)
            mpPanel.PlumbRise2 = mShowerUnit.dblVOutage(d.plumbR2)


        ElseIf m3dPanel.isNotchPanel(d.pType) Then
            mpPanel = New cDrawLeftNch
            SetLeftPanelCommon(mpPanel, d)
            mpPanel.Seat1 = gSeat1
            mpPanel.Rise1 = gRise1
            ' A single notch reads its seat level from glevel2, which a buttress deduct pass fills
            ' from levelL3.
            mpPanel.LevelSeat1 = glevel2
            mpPanel.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)
            ' A buttress notch uses the second rise and its plumb reading in place of the first.
            If m3dPanel.isButtressPanel(d.pType) Then
                mpPanel.Rise1 = d.pRise2
                mpPanel.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR2)
            End If
        Else
            mpPanel = New cDrawLeftPnl
            SetLeftPanelCommon(mpPanel, d)
            ' The taper height is the entered plumb reading less the left bottom deduct, e.g. 3
            ' with a threshold base gives 2.625.
            mpPanel.TaperHl = CDbl(d.plumbLD) - panelBottomDeduct("L")
            mpPanel.TaperTl = d.plumbLS
        End If

        mpPanel.DrawPanel(grf)
        mp.panel = mpPanel

    End Sub
    ''' <summary>
    ''' Fills gWidth, gHeight, gSeat1/2, gRise1 and glevel1-3 for a left-side panel and returns the
    ''' edge-work grade through panelEdge.
    ''' </summary>
    Private Sub ApplyLeftDeducts(d As m3dPanel.PanelDims, ByRef panelEdge As mShowerUnit.edgeWork)
        Dim leastRightMiter As Single
        Dim leastLeftMiter As Single
        Dim iPanel As Integer = d.pIndex

        ' The panel's own angle governs its right end and the next panel's angle governs its left
        ' end; with no next panel that angle stays 0.
        leastRightMiter = Abs(d.pAngle)
        If iPanel < UBound(mPacific.LeftPanel) Then
            If mPacific.LeftPanel(iPanel + 1) IsNot Nothing Then
                leastLeftMiter = Abs(mPacific.LeftPanel(iPanel + 1).pAngle)
            End If
        End If

        ' PanelLengthL and PanelLengthR start at 0 and only collect negative corrections, 0.25 at
        ' a 90 degree corner and 0.125 at any other angle, when outside dimensions are used and
        ' that end's miter flag is 0.
        Dim PanelLengthL As Single
        Dim PanelLengthR As Single
        If iPanel < UBound(mPacific.LeftPanel) And mPacific.dedOutside Then
            If rMiter = 0 And leastRightMiter = 90 Then
                PanelLengthR -= 0.25
            End If
            If lMiter = 0 And leastLeftMiter = 90 Then
                PanelLengthL -= 0.25
            End If
            If rMiter = 0 And leastRightMiter <> 90 Then
                PanelLengthR -= 0.125
            End If
            If lMiter = 0 And leastLeftMiter <> 90 Then
                PanelLengthL -= 0.125
            End If

        ElseIf iPanel = 2 And mPacific.dedOutside Then
            If rMiter = 0 And leastRightMiter = 90 Then
                PanelLengthR -= 0.25
            End If
            If rMiter = 0 And leastRightMiter <> 90 Then
                PanelLengthR -= 0.125
            End If
        End If

        ' Each span loses the 0.5 wall deduct unless butt glazing is on and the neighbour on that
        ' side has a matching height, in which case it loses nothing.
        Dim span1PostDeduct As Single = panelWallDeduct()
        If nextPanelSameHeight(d) And mAtlantic.AtlButtGlazed Then
            span1PostDeduct = 0 'if the next panel is a different type. If it isn't, them deduct the post.
        End If

        Dim span2PostDeduct As Single = panelWallDeduct()
        ' Panel 0 meets a right-hinged door, so that end takes the door mount deduct in place of
        ' the wall deduct; a butt-glazed match below still sets it to 0.
        If iPanel = 0 And mCaribbean.CarDoorHingeLoc = m3dPanel.iLoc.iDoorRight Then
            span2PostDeduct = panelDeductForDoor()
        End If
        If prevPanelSameHeight(d) And mAtlantic.AtlButtGlazed Then
            span2PostDeduct = 0 'if the next panel is a different type. If it isn't, them deduct the post.
        End If

        Dim panelThreshhold As Single = panelThresholdDeduct("L")
        Dim panelBottom As Single = panelBottomDeduct("L")
        Dim panelRiseFace As Single = panelRiseFaceDeduct("L")

        ' Non-zero only with a full curb, e.g. 0.625 - 0.375 = 0.25 over a threshold base; the
        ' first rise is shortened by this difference.
        Dim panelDiff As Single = panelThresholdDeduct("L") - panelBottomDeduct("L")
        Dim panelTop As Single = panelTopDeduct()

        ' A buttress panel shifts its readings down one place: seat 1 becomes the width, seat 2
        ' becomes seat 1, rise 2 becomes rise 1, and levels 2 and 3 become levels 1 and 2.
        If m3dPanel.isButtressPanel(d.pType) Then
            gWidth = d.pSeat1
            gSeat1 = d.pSeat2
            gRise1 = d.pRise2
            glevel1 = mShowerUnit.dblHOutage(d.levelL2)
            glevel2 = mShowerUnit.dblHOutage(d.levelL3)
        Else
            gWidth = d.pWidth
            gRise1 = d.pRise1 - panelDiff
            gSeat1 = d.pSeat1
            gSeat2 = d.pSeat2
            glevel1 = mShowerUnit.dblHOutage(d.levelL1)
            glevel2 = mShowerUnit.dblHOutage(d.levelL2)
            glevel3 = mShowerUnit.dblHOutage(d.levelL3)
        End If

        ' Notched panels take the post and rise-face deductions off the width at one end and put
        ' the other end's correction on the last seat, e.g. width 30 with a 0.5 post and a 0.5
        ' rise face gives 29; a plain panel loses both posts, e.g. 36 becomes 35.
        If m3dPanel.isDoubleNotch(d.pType) Then
            gWidth = PanelLengthR + gWidth - span2PostDeduct - panelRiseFace
            gSeat2 = gSeat2 + PanelLengthL + panelRiseFace - span1PostDeduct
        ElseIf m3dPanel.isNotchPanel(d.pType) Then
            gWidth = PanelLengthR + gWidth - span2PostDeduct - panelRiseFace
            gSeat1 = gSeat1 + PanelLengthL + panelRiseFace - span1PostDeduct

        Else
            gWidth = PanelLengthL + gWidth + PanelLengthR - span2PostDeduct - span1PostDeduct
        End If

        ' Buttress panels take the bottom deduct and the others take the threshold deduct, each
        ' less the 0.625 top, e.g. 72 with a full curb gives 70.75.
        If m3dPanel.isButtressPanel(d.pType) Then
            gHeight = d.pHeight - panelBottom - panelTop
        Else
            gHeight = d.pHeight - panelThreshhold - panelTop
        End If

        ' An inline buttress with a positive rise plumb loses 1 minus that outage, e.g. 0.25 takes
        ' 0.75 off; a full-height panel next to a buttress adds that buttress's negative outage,
        ' which narrows it.
        If m3dPanel.isButtressPanel(d.pType) And m3dPanel.isInline(d.pAngle) And mShowerUnit.dblVOutage(d.plumbR1) > 0 Then
            gWidth -= (1 - mShowerUnit.dblVOutage(d.plumbR1))
        ElseIf m3dPanel.isFullheightPanel(d.pType) Then
            If iPanel < UBound(mPacific.LeftPanel) Then
                If mPacific.LeftPanel(iPanel + 1) IsNot Nothing AndAlso m3dPanel.isButtressPanel(mPacific.LeftPanel(iPanel + 1).pType) Then
                    If mShowerUnit.dblVOutage(mPacific.LeftPanel(iPanel + 1).plumbR1) < 0 Then
                        gWidth += mShowerUnit.dblVOutage(mPacific.LeftPanel(iPanel + 1).plumbR1)
                    End If
                End If
            End If
        End If
        ' The first left panel also checks the first right panel for a buttress with a negative
        ' plumb outage.
        If iPanel = 0 And m3dPanel.isFullheightPanel(d.pType) Then
            If mPacific.RightPanel(0) IsNot Nothing AndAlso m3dPanel.isButtressPanel(mPacific.RightPanel(0).pType) Then
                If mShowerUnit.dblVOutage(mPacific.RightPanel(0).plumbR1) < 0 Then
                    gWidth += mShowerUnit.dblVOutage(mPacific.RightPanel(0).plumbR1)
                End If
            End If
        End If
        ' A door's right-wall outage between -0.25 and 0 on a jamb mount, too small for the door's
        ' own plumb setting, is taken off the width of the first panel here instead.
        If iPanel = 0 And mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbRW) < 0 And mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbRW) >= -0.25 Then
            If mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then
                gWidth += mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbRW)
            End If
        End If
        ' The first matching rule wins: a 0.125 bottom gives fully polished, and otherwise zero
        ' post deducts pick which vertical edges are polished, with a span2 of 0 or below,
        ' including a 0 door deduct, counting as zero.
        If panelBottom = 0.125 Then
            panelEdge = mShowerUnit.edgeWork.Polished
        ElseIf panelTop = 0 Then
            panelEdge = mShowerUnit.edgeWork.Polish_T
        ElseIf span1PostDeduct = 0 And span2PostDeduct <= 0 Then
            panelEdge = mShowerUnit.edgeWork.Polish_2V
        ElseIf span1PostDeduct = 0 Then
            panelEdge = mShowerUnit.edgeWork.Polish_LV
        ElseIf span2PostDeduct <= 0 Then
            panelEdge = mShowerUnit.edgeWork.Polish_RV
        Else
            panelEdge = mShowerUnit.edgeWork.Swiped
        End If
    End Sub
    ''' <summary>
    ''' Mirror of SetLeftObject using the right-hand drawing classes and the right plumb and taper
    ''' readings.
    ''' </summary>
    Public Sub SetRightObject(grf As Graphics, mp As mShowerUnit.glsLite, d As m3dPanel.PanelDims)

        Dim mpPanel As Object

        If m3dPanel.isDoubleNotch(d.pType) Then
            mpPanel = New cDrawRightDbl
            SetRightPanelCommon(mpPanel, d)
            mpPanel.Seat1 = d.pSeat1
            mpPanel.Seat1 = gSeat1
            mpPanel.Seat2 = d.pSeat2
            mpPanel.Seat2 = gSeat2
            mpPanel.Rise1 = gRise1
            mpPanel.Rise2 = d.pRise2
            mpPanel.LevelSeat1 = mShowerUnit.dblHOutage(d.levelL2)
            mpPanel.LevelSeat2 = mShowerUnit.dblHOutage(d.levelL3)
            mpPanel.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)
            mpPanel.PlumbRise2 = mShowerUnit.dblVOutage(d.plumbR2)

        ElseIf m3dPanel.isNotchPanel(d.pType) Then
            mpPanel = New cDrawRightNch
            SetRightPanelCommon(mpPanel, d)
            mpPanel.Seat1 = gSeat1
            mpPanel.Rise1 = gRise1
            mpPanel.LevelSeat1 = glevel2
            mpPanel.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)
            If m3dPanel.isButtressPanel(d.pType) Then
                mpPanel.Rise1 = d.pRise2
                mpPanel.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR2)
            End If
        Else
            mpPanel = New cDrawRightPnl
            SetRightPanelCommon(mpPanel, d)
            mpPanel.TaperHR = CDbl(d.plumbRD) - panelBottomDeduct("R")
            mpPanel.TaperTR = d.plumbRS
        End If

        mpPanel.DrawPanel(grf)
        mp.panel = mpPanel

    End Sub
    ''' <summary>
    ''' Mirror of ApplyLeftDeducts for the right side: the first panel takes the door deduct when
    ''' the door hinges on the left, notch widths use PanelLengthL, seats use PanelLengthR, and the
    ''' polished-edge grades swap between Polish_RV and Polish_LV.
    ''' </summary>
    Private Sub ApplyRightDeducts(d As m3dPanel.PanelDims, ByRef panelEdge As mShowerUnit.edgeWork)
        Dim leastRightMiter As Single
        Dim leastLeftMiter As Single
        Dim iPanel As Integer = d.pIndex

        leastRightMiter = Abs(d.pAngle)
        If iPanel < UBound(mPacific.RightPanel) Then
            If mPacific.RightPanel(iPanel + 1) IsNot Nothing Then
                leastLeftMiter = Abs(mPacific.RightPanel(iPanel + 1).pAngle)
            End If
        End If

        Dim PanelLengthL As Single
        Dim PanelLengthR As Single
        If iPanel < UBound(mPacific.RightPanel) And mPacific.dedOutside Then
            If lMiter = 0 And leastLeftMiter = 90 Then
                PanelLengthL -= 0.25
            End If
            If rMiter = 0 And leastRightMiter = 90 Then
                PanelLengthR -= 0.25
            End If
            If lMiter = 0 And leastLeftMiter <> 90 Then
                PanelLengthL -= 0.125
            End If
            If rMiter = 0 And leastRightMiter <> 90 Then
                PanelLengthR -= 0.125
            End If

        ElseIf iPanel = 2 And mPacific.dedOutside Then
            If lMiter = 0 And leastRightMiter = 90 Then
                PanelLengthL -= 0.25
            End If
            If lMiter = 0 And leastRightMiter <> 90 Then
                PanelLengthL -= 0.125
            End If
        End If

        Dim span1PostDeduct As Single = panelWallDeduct()
        If nextPanelSameHeight(d) And mAtlantic.AtlButtGlazed Then
            span1PostDeduct = 0 'if the next panel is a different type. If it isn't, them deduct the post.
        End If

        Dim span2PostDeduct As Single = panelWallDeduct()
        If iPanel = 0 And mCaribbean.CarDoorHingeLoc = m3dPanel.iLoc.iDoorLeft Then
            span2PostDeduct = panelDeductForDoor()
        End If
        If prevPanelSameHeight(d) And mAtlantic.AtlButtGlazed Then
            span2PostDeduct = 0 'if the next panel is a different type. If it isn't, them deduct the post.
        End If

        Dim panelThreshhold As Single = panelThresholdDeduct("R")
        Dim panelBottom As Single = panelBottomDeduct("R")
        Dim panelRiseFace As Single = panelRiseFaceDeduct("R")

        Dim panelDiff As Single = panelThresholdDeduct("R") - panelBottomDeduct("R")
        Dim panelTop As Single = panelTopDeduct()

        If m3dPanel.isButtressPanel(d.pType) Then
            gWidth = d.pSeat1
            gSeat1 = d.pSeat2
            gRise1 = d.pRise2
            glevel1 = mShowerUnit.dblHOutage(d.levelL2)
            glevel2 = mShowerUnit.dblHOutage(d.levelL3)
        Else
            gWidth = d.pWidth
            gRise1 = d.pRise1 - panelDiff
            gSeat1 = d.pSeat1
            gSeat2 = d.pSeat2
            glevel1 = mShowerUnit.dblHOutage(d.levelL1)
            glevel2 = mShowerUnit.dblHOutage(d.levelL2)
            glevel3 = mShowerUnit.dblHOutage(d.levelL3)
        End If

        If m3dPanel.isDoubleNotch(d.pType) Then
            gWidth = PanelLengthL + gWidth - span2PostDeduct - panelRiseFace
            gSeat2 = gSeat2 + PanelLengthR + panelRiseFace - span1PostDeduct
        ElseIf m3dPanel.isNotchPanel(d.pType) Then
            gWidth = PanelLengthL + gWidth - span2PostDeduct - panelRiseFace
            gSeat1 = gSeat1 + PanelLengthR + panelRiseFace - span1PostDeduct

        Else
            gWidth = PanelLengthL + gWidth + PanelLengthR - span2PostDeduct - span1PostDeduct
        End If

        If m3dPanel.isButtressPanel(d.pType) Then
            gHeight = d.pHeight - panelBottom - panelTop
        Else
            gHeight = d.pHeight - panelThreshhold - panelTop
        End If

        If m3dPanel.isButtressPanel(d.pType) And m3dPanel.isInline(d.pAngle) And mShowerUnit.dblVOutage(d.plumbR1) > 0 Then
            gWidth -= (1 - mShowerUnit.dblVOutage(d.plumbR1))
        ElseIf m3dPanel.isFullheightPanel(d.pType) Then
            If iPanel < UBound(mPacific.RightPanel) Then
                If mPacific.RightPanel(iPanel + 1) IsNot Nothing AndAlso m3dPanel.isButtressPanel(mPacific.RightPanel(iPanel + 1).pType) Then
                    If mShowerUnit.dblVOutage(mPacific.RightPanel(iPanel + 1).plumbR1) < 0 Then
                        gWidth += mShowerUnit.dblVOutage(mPacific.RightPanel(iPanel + 1).plumbR1)
                    End If
                End If
            End If
        End If
        If iPanel = 0 And m3dPanel.isFullheightPanel(d.pType) Then
            If mPacific.LeftPanel(0) IsNot Nothing AndAlso m3dPanel.isButtressPanel(mPacific.LeftPanel(0).pType) Then
                If mShowerUnit.dblVOutage(mPacific.LeftPanel(0).plumbR1) < 0 Then
                    gWidth += mShowerUnit.dblVOutage(mPacific.LeftPanel(0).plumbR1)
                End If
            End If
        End If
        ' Same small negative jamb-mount outage as on the left, read from the door's left wall.
        If iPanel = 0 And mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbLW) < 0 And mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbLW) >= -0.25 Then
            If mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then
                gWidth += mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbLW)
            End If
        End If
        If panelBottom = 0.125 Then
            panelEdge = mShowerUnit.edgeWork.Polished
        ElseIf panelTop = 0 Then
            panelEdge = mShowerUnit.edgeWork.Polish_T
        ElseIf span1PostDeduct = 0 And span2PostDeduct <= 0 Then
            panelEdge = mShowerUnit.edgeWork.Polish_2V
        ElseIf span1PostDeduct = 0 Then
            panelEdge = mShowerUnit.edgeWork.Polish_RV
        ElseIf span2PostDeduct <= 0 Then
            panelEdge = mShowerUnit.edgeWork.Polish_LV
        Else
            panelEdge = mShowerUnit.edgeWork.Swiped
        End If
    End Sub

End Module
