' Computes the cut glass size for each panel of a shower unit (door, transom, and left and right
' side panels) and hands the result to drawing objects that render onto a watermark bitmap.
' SetPacificGlassObject picks a builder by panel type and location. Each builder first runs a
' deduct routine that writes the module-level gWidth, gHeight and the seat, rise and level fields,
' then copies them into its drawing object. Side panels first run ReadLeftMiters or
' ReadRightMiters, which set the shared miter and corner fields that the deduct step reads. These
' fields therefore hold only the values of the most recent panel. Deducts come from frmPacific
' combo text, module-level style and option settings, and named deduct constants passed through
' Decm.
Option Explicit On

Imports QE_Creator.m3dPanel
Imports QE_Creator.mShowerUnit

Module mPacificGlassCalculation
    ''' <summary>
    ''' Miter angle in degrees for a side panel's two edges, set by the miter readers. It is capped
    ''' at 45 and negated when the source panel's angle is negative. Zero means the edge is not
    ''' mitered.
    ''' </summary>
    Private lMiter As Single
    Private rMiter As Single
    ''' <summary>
    ''' Corner treatment that the miter converters record for the door-side edge (lCorner) and the
    ''' far edge (rCorner). The deduct routines read it only when the matching miter is zero, to add
    ''' or remove an overlap.
    ''' </summary>
    Private lCorner As corner
    Private rCorner As corner

    ''' <summary>
    ''' Glass size written by the last Apply*Deducts call and read straight after by the builder
    ''' that called it.
    ''' </summary>
    Private gWidth As Single
    Private gHeight As Single

    ''' <summary>
    ''' Notch geometry after deducts. Buttress panels load these shifted one step (rise 2, seat 2,
    ''' levels L2 and L3), so the notch drawing code can treat them like notch panels.
    ''' </summary>
    Private gRise1 As Single
    Private gSeat1 As Single
    Private gSeat2 As Single
    Private glevel1 As Single
    Private glevel2 As Single
    Private glevel3 As Single

    ''' <summary>
    ''' Selects which edge a miter is read for: the edge facing the door opening or the edge facing
    ''' the next panel out.
    ''' </summary>
    Public Enum miterEdge
        DoorSide
        FarSide
    End Enum
    Public Enum corner
        noMiter
        mitered
        over
        butt
    End Enum

#Region "Set Glass Objects"
    ''' <summary>
    ''' Creates a fresh glsLite on the panel and fills it. A Nothing panel is ignored.
    ''' </summary>
    Public Sub SetPacificGlassObject(d As PanelDims)

        If d IsNot Nothing Then
            d.glassLite = New glsLite
            SetPacificGlassObject(d.glassLite, d)
        End If

    End Sub
    ''' <summary>
    ''' Fills mp.bmp with the watermark resource, draws on it and stores the drawing object in
    ''' mp.panel. Door panels branch on mPacific.DrType, so a door that is neither Hinge nor Pivot
    ''' gets no panel. The location tests are reached only for panels that are neither doors nor
    ''' transoms.
    ''' </summary>
    Public Sub SetPacificGlassObject(mp As glsLite, d As PanelDims)

        mp.bmp = My.Resources.QEwatermark

        Dim grf As System.Drawing.Graphics
        ' The Graphics wraps mp.bmp, so whichever builder runs draws onto the bitmap that stays on
        ' the glass lite.
        grf = System.Drawing.Graphics.FromImage(mp.bmp)

        If isDoorPanel(d.pType) Then
            'PANEL IS A DOOR!
            If mPacific.DrType = mPacific.DrTypes.Hinge Then SetHingeDoorObject(grf, mp, d)
            If mPacific.DrType = mPacific.DrTypes.Pivot Then SetPivotDoorObject(grf, mp, d)

        ElseIf d.pType = PanelTypes.Transom Then
            'PANEL IS A TRANSOM!
            SetTransomObject(grf, mp, d)

        ElseIf d.pLocation = iLoc.iLeft Then
            'PANEL IS ON LEFT!!!!
            SetLeftObject(grf, mp, d)

        ElseIf d.pLocation = iLoc.iRight Then
            'PANEL IS ON RIGHT!!!!
            SetRightObject(grf, mp, d)
        End If

        ' Released once the builder has finished drawing. The bitmap itself stays on mp.
        grf.Dispose()
    End Sub
    ''' <summary>
    ''' Hinge edge for a panel. It is the first hinge's location when hinges exist. For a door
    ''' without hinges it is the edge opposite the handle. Any other case, including a handle on
    ''' neither side edge, falls through to Nothing, which for an enum return is its zero value.
    ''' </summary>
    Private Function thisHingeLoc(d As PanelDims) As PanelEdges
        ' if DoorPnael return opposite of the HandleLocation

        If (isDoorPanel(d.pType)) Then
            If (d.mHinges.Length > 0) Then
                Return d.mHinges(0).mHingeLocation
            Else
                If d.mHandles.mHandleLocation = PanelEdges.LeftEdge Then Return PanelEdges.RightEdge
                If d.mHandles.mHandleLocation = PanelEdges.RightEdge Then Return PanelEdges.LeftEdge
            End If
        Else
            If (d.mHinges.Length > 0) Then
                Return d.mHinges(0).mHingeLocation
            End If
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Builds the transom drawing. ApplyTransomDeducts reads the door panel's built glass, so the
    ''' door must be set before the transom.
    ''' </summary>
    Public Sub SetTransomObject(grf As System.Drawing.Graphics, mp As glsLite, d As PanelDims)
        ' *** Pacific Transom Object
        Dim sPart As New cDrawTransom
        Dim i As Integer

        ' apply Deducts
        ApplyTransomDeducts(d)
        sPart.branch = branch
        sPart.norrevo = optNORREVO
        sPart.Quantity = 1
        sPart.GlassThick = Frac(d.pThick)
        sPart.GlassColor = d.pGlColor
        sPart.EdgeWork = edgeWork.Polished

        sPart.HingeLocation = thisHingeLoc(d)

        sPart.PanelWidth = gWidth
        sPart.PanelHeight = gHeight
        ' Only the top level outage is set for a transom. No plumb or bottom-level data is passed
        ' here.
        sPart.LevelTop = dblHOutage(d.levelS1)

        ' Add Fabrication for Hardware
        For i = 0 To UBound(d.mHardware)
            ' Each hardware item is moved to the vertical middle of the glass, rounded through
            ' RoundUp16, before its fab is added. The offset is written back into d.mHardware, so
            ' the panel data keeps the centred value. An empty array gives UBound -1, and no fab
            ' is added.
            With d.mHardware(i)
                ' hardware centered
                .mHardwareOffset = RoundUp16(sPart.PanelHeight / 2)

                sPart.AddHardwareFab(.mHardwareType, .mHardwareLocation, .mOffsetFrom,
                                     .mHardwareOffset, .mFabDetail)
            End With
        Next i


        ' Drawing runs after all hardware fab is added, so the picture includes it.
        sPart.DrawPanel(grf)
        mp.panel = sPart
    End Sub

    Private Function transomWidthDeduct() As Single
        transomWidthDeduct = doorWidthDeduct()
    End Function
    ''' <summary>
    ''' Starts at 1/4 and grows with the top style. Under a header, an operable transom adds 1 1/4
    ''' (total 1 1/2) and a fixed transom adds 11/16 (total 15/16). A clamp, clip or hi top adds 1/8
    ''' (total 3/8). The transom type is matched on exact combo text, so any other text skips the
    ''' first two additions.
    ''' </summary>
    Private Function transomHeightDeduct() As Single
        transomHeightDeduct = Decm("1/4")

        If (frmPacific.cmbTransom.Text = "Operable Transom") Then
            If atTop = PanelStyles.Header Then
                transomHeightDeduct += Decm("1 1/4")
            End If
        End If


        If frmPacific.cmbTransom.Text = "Fixed Transom" Then
            If atTop = PanelStyles.Header Then
                transomHeightDeduct += Decm("11/16")
            End If
        End If

        If atTop = PanelStyles.Clamp Or atTop = PanelStyles.Clip Or atTop = PanelStyles.Hi Then transomHeightDeduct += Decm("1/8")
    End Function

    ''' <summary>
    ''' Width follows the door glass's top width, plus 1/4 for a jamb-mount back plate. For example,
    ''' a 30 top width with a jamb mount gives 30 1/4.
    ''' </summary>
    Private Sub ApplyTransomDeducts(d As PanelDims)
        ' gWidth
        gWidth = mPacific.DoorPanel.glassLite.panel.topwidth + (
            IIf(frmPacific.cmbBackPlate.Text = "Jamb Mount", 0.25, 0))

        ' Example: a 12 transom opening under a header with a fixed transom gives 12 - 15/16 = 11
        ' 1/16.
        gHeight = d.pTransH - transomHeightDeduct()

        Dim dedOutsideDeduct As Single
        If dedOutside Then dedOutsideDeduct = dedOutsideDeduct * 2
        gWidth -= dedOutsideDeduct

    End Sub

    ''' <summary>
    ''' Builds the hinged door drawing in this order: deducts, size, plumb and level outages, taper
    ''' data, hinge fab, handle, drawing. The stock-door result is copied to the module-level
    ''' StockDoor after drawing.
    ''' </summary>
    Public Sub SetHingeDoorObject(grf As System.Drawing.Graphics, mp As glsLite, d As PanelDims)
        ' *** Pacific Hinge Door
        Dim sPart As New cDrawHingeDoor
        Dim i As Integer

        ' override for stockdoor
        ApplyDoorDeducts(d)

        ' Selects the custom printout layout for this door family.
        sPart.DoorType = cDrawHingeDoor.doorTypes.Pacific '- Set this for custom printout
        sPart.branch = branch
        sPart.norrevo = optNORREVO
        sPart.Quantity = 1
        sPart.GlassThick = Frac(d.pThick)
        sPart.GlassColor = d.pGlColor
        sPart.EdgeWork = edgeWork.Polished

        sPart.HingeLocation = thisHingeLoc(d)

        sPart.PanelWidth = gWidth
        sPart.PanelHeight = gHeight


        ' taper data
        ' Left Vertical
        sPart.PlumbL = dblVOutage(d.plumbLW)
        sPart.PlumbL2 = dblVOutage2(d.plumbLW)
        ' Taper heights are reduced by the same bottom deduct that ApplyDoorDeducts takes off
        ' gHeight.
        sPart.TaperHL = d.plumbLD - doorBottomDeduct()
        sPart.TaperTL = d.plumbLS
        ' Right Vertical
        sPart.PlumbR = dblVOutage(d.plumbRW)
        sPart.PlumbR2 = dblVOutage2(d.plumbRW)
        sPart.TaperHR = d.plumbRD - doorBottomDeduct()
        sPart.TaperTR = d.plumbRS
        ' Horizontal
        sPart.LevelBtm = dblHOutage(d.levelL1)
        sPart.LevelTop = dblHOutage(d.levelS1)

        sPart.FabStockDoor = d.FabDoor

        ' Add Fabrication for Hinges
        For i = 0 To UBound(d.mHinges)
            ' Hinge fab is added in array order. An empty hinges array gives UBound -1, and no fab
            ' is added.
            With d.mHinges(i)
                sPart.AddHingeFab(.mHingeType, .mHingeLocation, .mOffsetFrom, .mHingeOffset, .mFabDetail)
            End With
        Next i

        ' Handle data goes on after the hinges and before DrawPanel, so the drawing includes it.
        DoorHandle(sPart, d)

        ' The hinge door's DrawPanel takes a second argument of 1, unlike the pivot door's call.
        sPart.DrawPanel(grf, 1)
        StockDoor = sPart.StockDoor
        mp.panel = sPart
    End Sub

    ''' <summary>
    ''' Builds the pivot door drawing in the same order as the hinge door. doorBottomDeduct switches
    ''' itself to the pivot bottom deduct here because DrType is Pivot.
    ''' </summary>
    Public Sub SetPivotDoorObject(grf As System.Drawing.Graphics, mp As glsLite, d As PanelDims)
        ' *** Pacific Pivot Door
        Dim sPart As New cDrawPivotDoor
        Dim i As Integer

        ApplyDoorDeducts(d)

        sPart.branch = branch
        sPart.norrevo = optNORREVO
        sPart.Quantity = 1
        sPart.GlassThick = Frac(d.pThick)
        sPart.GlassColor = d.pGlColor
        sPart.EdgeWork = edgeWork.Polished

        sPart.HingeLocation = thisHingeLoc(d)

        sPart.PanelWidth = gWidth
        sPart.PanelHeight = gHeight

        ' taper data
        ' Left Vertical
        sPart.PlumbL = dblVOutage(d.plumbLW)
        sPart.PlumbL2 = dblVOutage2(d.plumbLW)
        ' As for the hinge door, taper heights lose the bottom deduct, which for a pivot door
        ' starts from dedBtmP.
        sPart.TaperHL = d.plumbLD - doorBottomDeduct()
        sPart.TaperTL = d.plumbLS
        ' Right Vertical
        sPart.PlumbR = dblVOutage(d.plumbRW)
        sPart.PlumbR2 = dblVOutage2(d.plumbRW)
        sPart.TaperHR = d.plumbRD - doorBottomDeduct()
        sPart.TaperTR = d.plumbRS
        ' Horizontal
        sPart.LevelBtm = dblHOutage(d.levelL1)
        sPart.LevelTop = dblHOutage(d.levelS1)

        sPart.FabStockDoor = d.FabDoor

        ' Add Fabrication for Hinges
        For i = 0 To UBound(d.mHinges)
            With d.mHinges(i)
                sPart.AddHingeFab(.mHingeType, .mHingeLocation, .mOffsetFrom, .mHingeOffset, .mFabDetail)
            End With
        Next i

        DoorHandle(sPart, d)

        sPart.DrawPanel(grf)
        StockDoor = sPart.StockDoor
        mp.panel = sPart
    End Sub
    ''' <summary>
    ''' Hinge-side width deduct, chosen by the back plate combo text. Full Plate and H Back share
    ''' dedFB, Jamb Mount is dedFB plus 1/4, and GTC uses dedPV. Text matching no case leaves the
    ''' result at 0.
    ''' </summary>
    Private Function doorHingeDeduct() As Single
        Select Case frmPacific.cmbBackPlate.Text
            Case "Full Plate"
                doorHingeDeduct = Decm(dedFB)
            Case "H Back"
                doorHingeDeduct = Decm(dedFB)
            Case "Short Plate"
                doorHingeDeduct = Decm(dedSB)
            Case "Offset Plate"
                doorHingeDeduct = Decm(dedOB)
            Case "Jamb Mount"
                doorHingeDeduct = Decm(dedFB) + Decm("1/4")
            Case "GTC"
                doorHingeDeduct = Decm(dedPV)
        End Select

    End Function
    ''' <summary>
    ''' Strike-side deduct. It starts at dedStr, adds dedSL when any door striker seal is chosen and
    ''' dedHS when a hinge seal is chosen. The metal JMS striker adds a further 1/4 on top of its
    ''' dedSL.
    ''' </summary>
    Private Function doorStrikeDeduct() As Single
        doorStrikeDeduct = Decm(dedStr)
        If optDoorStriker <> sealOpt.noSeal Then doorStrikeDeduct += Decm(dedSL)
        If optHingeSeal <> sealOpt.noSeal Then doorStrikeDeduct += Decm(dedHS)

        If (optDoorStriker = sealOpt.metal_JMS) Then
            doorStrikeDeduct += Decm("1/4")
        End If
    End Function
    ''' <summary>
    ''' Total door width deduct: hinge side plus strike side. Side panels that meet the door opening
    ''' reuse it.
    ''' </summary>
    Public Function doorWidthDeduct() As Single
        doorWidthDeduct = doorHingeDeduct() + doorStrikeDeduct()
    End Function

    ''' <summary>
    ''' Starts at dedBtm, or dedBtmP for pivot doors, then adds the sweep and dam deducts when those
    ''' options match their exact text. A threshold replaces the whole sum with 1.5, so sweep and
    ''' dam no longer count.
    ''' </summary>
    Public Function doorBottomDeduct() As Single

        doorBottomDeduct = Decm(dedBtm)

        If DrType = DrTypes.Pivot Then doorBottomDeduct = Decm(dedBtmP)

        If optDoorSweep = "Include Sweep" Then
            doorBottomDeduct += Decm(dedSW)
        End If
        If optDoorDam = "Include Dam" Then
            doorBottomDeduct += Decm(dedDD)
        End If

        If mPacific.threshold Then doorBottomDeduct = 1.5

    End Function

    ''' <summary>
    ''' Applies only when the door is as tall as the unit; otherwise it returns 0. A header adds 1
    ''' 1/2. On hinge doors, a clamp, clip or hi top adds dedTop and a Z clip adds 7/8. On pivot
    ''' doors, a clamp, clip or hi top adds 3/8. The style tests exclude each other, so a header
    ''' stays at 1 1/2 and a Z clip on a pivot door adds nothing.
    ''' </summary>
    Public Function doorTopDeduct(doorHt As Double, unitHt As Double) As Single


        doorTopDeduct = 0
        ' The two doubles must be exactly equal, so a door a fraction shorter than the unit gets
        ' no top deduct.
        If doorHt = unitHt Then

            If atTop = PanelStyles.Header Then
                doorTopDeduct += 1.5
            End If

            'Header Affect Calc Area
            If DrType = DrTypes.Hinge Then '8534 

                If atTop = PanelStyles.Clamp Or atTop = PanelStyles.Clip Or atTop = PanelStyles.Hi Then
                    doorTopDeduct += Decm(dedTop)
                End If

                If atTop = PanelStyles.Zclip Then
                    doorTopDeduct += Decm("7/8")
                End If

            ElseIf DrType = DrTypes.Pivot Then

                If atTop = PanelStyles.Clamp Or atTop = PanelStyles.Clip Or atTop = PanelStyles.Hi Then
                    doorTopDeduct += Decm("3/8")
                End If
            End If


        End If

    End Function

    ''' <summary>
    ''' Overload that reads both heights from the panel.
    ''' </summary>
    Public Function doorTopDeduct(d As PanelDims) As Single
        Return doorTopDeduct(d.DoorHeight, d.uHeight)
    End Function

    ''' <summary>
    ''' Height deduct is the bottom deduct plus the top deduct. Example: a full-height hinge door
    ''' under a header, with no threshold, gives dedBtm plus any sweep or dam deduct plus 1 1/2.
    ''' </summary>
    Public Function doorHeightDeduct(doorHt As Double, unitHt As Double) As Single
        doorHeightDeduct = doorBottomDeduct() + doorTopDeduct(doorHt, unitHt)
    End Function
    Public Function doorHeightDeduct(d As PanelDims) As Single
        doorHeightDeduct = doorBottomDeduct() + doorTopDeduct(d)
    End Function
    ''' <summary>
    ''' Writes gWidth and gHeight for a door. A first left or right panel standing at 90 degrees
    ''' adds its overlap to an extra deduct, and dedOutside doubles that deduct. When
    ''' hasFullHeightInline is true, the door keeps its full width: neither that deduct nor
    ''' doorWidthDeduct is applied. Height always loses doorHeightDeduct.
    ''' </summary>
    Private Sub ApplyDoorDeducts(d As PanelDims)
        ' gWidth
        Dim dedOutsideDeduct As Single

        ' Both sides are checked independently. Two 90 degree returns of 0.5 glass give 1/2, or 1
        ' when dedOutside is set.
        If mPacific.LeftPanel(0) IsNot Nothing AndAlso mPacific.LeftPanel(0).pAngle = 90 Then
            dedOutsideDeduct += Overlap(mPacific.LeftPanel(0).pThick = 0.5)
        End If
        If mPacific.RightPanel(0) IsNot Nothing AndAlso mPacific.RightPanel(0).pAngle = 90 Then
            dedOutsideDeduct += Overlap(mPacific.RightPanel(0).pThick = 0.5)
        End If
        If dedOutside Then dedOutsideDeduct = dedOutsideDeduct * 2

        If hasFullHeightInline() Then
            gWidth = d.pWidth

        Else
            gWidth = d.pWidth - doorWidthDeduct()
            gWidth -= dedOutsideDeduct
        End If

        ' gHeight
        gHeight = d.pHeight - doorHeightDeduct(d)

    End Sub

    ''' <summary>
    ''' Wall-side deduct chosen by the wall style. A style not listed returns 0.
    ''' </summary>
    Public Function panelWallDeduct() As Single
        panelWallDeduct = 0
        If atWall = PanelStyles.Clamp Then
            panelWallDeduct = Decm(dedWCL)
        ElseIf atWall = PanelStyles.Clip Then
            panelWallDeduct = Decm(dedWCP)
        ElseIf atWall = PanelStyles.Hi Then
            panelWallDeduct = Decm(dedWHI)
        ElseIf atWall = PanelStyles.Low Then
            panelWallDeduct = Decm(dedWLO)
        ElseIf atWall = PanelStyles.none Then
            panelWallDeduct = Decm(dedWNO)
        End If

    End Function
    ''' <summary>
    ''' A threshold overrides the bottom style with 3/4. Otherwise each listed style returns the
    ''' same value as panelBottomDeduct, and an unlisted style returns the Single default of 0.
    ''' Their difference is therefore nonzero only with a threshold.
    ''' </summary>
    Public Function panelthresholdDeduct() As Single
        If threshold Then
            Return Decm("3/4")
        ElseIf atBtm = PanelStyles.Clamp Then
            Return Decm(dedBCL)
        ElseIf atBtm = PanelStyles.Clip Then
            Return Decm(dedBCP)
        ElseIf atBtm = PanelStyles.Hi Then
            Return Decm(dedBHI)
        ElseIf atBtm = PanelStyles.Low Then
            Return Decm(dedBLO)
        ElseIf atBtm = PanelStyles.none Then
            Return Decm(dedBNO)
        End If


    End Function
    ''' <summary>
    ''' Bottom deduct by bottom style, ignoring any threshold. Unlisted styles give 0.
    ''' </summary>
    Public Function panelBottomDeduct() As Single
        panelBottomDeduct = 0
        If atBtm = PanelStyles.Clamp Then
            panelBottomDeduct = Decm(dedBCL)
        ElseIf atBtm = PanelStyles.Clip Then
            panelBottomDeduct = Decm(dedBCP)
        ElseIf atBtm = PanelStyles.Hi Then
            panelBottomDeduct = Decm(dedBHI)
        ElseIf atBtm = PanelStyles.Low Then
            panelBottomDeduct = Decm(dedBLO)
        ElseIf atBtm = PanelStyles.none Then
            panelBottomDeduct = Decm(dedBNO)
        End If

    End Function
    ''' <summary>
    ''' Top deduct by top style: 11/16 under a header, 7/8 for a Z clip, the named deducts for
    ''' clamp, clip and hi, and 0 for anything else.
    ''' </summary>
    Public Function panelTopDeduct() As Single
        panelTopDeduct = 0
        If atTop = PanelStyles.Header Then
            panelTopDeduct = Decm("11/16")
        ElseIf atTop = PanelStyles.Clamp Then
            panelTopDeduct = Decm(dedTCL)
        ElseIf atTop = PanelStyles.Clip Then
            panelTopDeduct = Decm(dedTCP)
        ElseIf atTop = PanelStyles.Hi Then
            panelTopDeduct = Decm(dedTHI)
        ElseIf atTop = PanelStyles.Zclip Then
            panelTopDeduct = Decm("7/8")
        End If

    End Function

    ''' <summary>
    ''' Glass added at a mitered edge, chosen by the miter's magnitude and whether the glass is 0.5
    ''' thick. At 35 degrees or more: 3/16 for 0.5 glass, else 1/8. From 20 up to 35: 1/8, else
    ''' 1/16. Below 20: 1/16 for 0.5 glass, else 0. Example: a -22.5 miter on 0.5 glass adds 1/8.
    ''' </summary>
    Public Function miterAdd(mval As Single, isHalf As Boolean) As Single
        miterAdd = 0
        If Math.Abs(mval) >= 35 Then
            If isHalf Then
                miterAdd = 3 / 16
            Else
                miterAdd = 1 / 8
            End If
        ElseIf Math.Abs(mval) >= 20 Then
            If isHalf Then
                miterAdd = 1 / 8
            Else
                miterAdd = 1 / 16
            End If
        Else
            If isHalf Then
                miterAdd = 1 / 16
            End If
        End If

    End Function
    ''' <summary>
    ''' Overlap at an unmitered 90 degree corner: 1/4 for 0.5 glass, otherwise 3/16.
    ''' </summary>
    Public Function Overlap(isHalf As Boolean) As Single
        Overlap = 0
        If isHalf Then
            Overlap = 1 / 4
        Else
            Overlap = 3 / 16
        End If

    End Function

    ''' <summary>
    ''' Builds a left side panel, with the class chosen by type. Buttress handling sits inside the
    ''' notch branch, so it applies only to types that isNotchPanel accepts. The common setup runs
    ''' miters and deducts, and the notch fields are then read from the module state it leaves
    ''' behind.
    ''' </summary>
    Public Sub SetLeftObject(grf As System.Drawing.Graphics, mp As glsLite, d As PanelDims)
        ' Declared as Object, so each class's properties are bound at run time. A property missing
        ' on the chosen class fails only when it is assigned.
        Dim pnl As Object


        ' this routine has its own apply deducts.
        If isDoubleNotch(d.pType) Then
            ' *** Double Notch
            pnl = New cDrawLeftDbl
            SetLeftPanelCommon(pnl, d)

            pnl.Seat1 = d.pSeat1
            pnl.Seat1 = gSeat1
            pnl.Seat2 = d.pSeat2
            pnl.Seat2 = gSeat2

            ' gRise1 already carries any threshold adjustment from ApplyLeftDeducts. The second
            ' rise is passed as entered.
            pnl.Rise1 = gRise1
            pnl.Rise2 = d.pRise2

            ' Seat levels come straight from the panel's L2 and L3 outages rather than from the
            ' glevel fields.
            pnl.LevelSeat1 = dblHOutage(d.levelL2)
            pnl.LevelSeat2 = dblHOutage(d.levelL3)

            pnl.PlumbRise1 = dblVOutage(d.plumbR1)
            pnl.PlumbRise2 = dblVOutage(d.plumbR2)
        ElseIf isNotchPanel(d.pType) Then
            ' *** Left Notch
            pnl = New cDrawLeftNch
            SetLeftPanelCommon(pnl, d)

            pnl.Seat1 = gSeat1
            pnl.Rise1 = gRise1

            ' glevel2 holds level L2 for notch panels and level L3 for buttress panels, as loaded
            ' in ApplyLeftDeducts.
            pnl.LevelSeat1 = glevel2
            pnl.PlumbRise1 = dblVOutage(d.plumbR1)

            ' A buttress overrides the rise with its second rise and second plumb outage, matching
            ' the shifted seat held in gSeat1.
            If isButtressPanel(d.pType) Then
                pnl.Rise1 = d.pRise2
                pnl.PlumbRise1 = dblVOutage(d.plumbR2)

            End If

        Else
            pnl = New cDrawLeftPnl
            SetLeftPanelCommon(pnl, d)
            With pnl
                ' Taper heights on a plain panel lose the panel bottom deduct, the same deduct
                ' taken from its glass height when no threshold is set.
                .TaperHl = d.plumbLD - panelBottomDeduct()
                .TaperTl = d.plumbLS
                .TaperHr = d.plumbRD - panelBottomDeduct()
                .TaperTr = d.plumbRS
            End With
        End If

        pnl.DrawPanel(grf)
        mp.panel = pnl
    End Sub

    ''' <summary>
    ''' Writes the glass size and notch fields for one left panel. It uses the panel's dimensions,
    ''' the miter state left by ReadLeftMiters and the neighbouring panels in mPacific.LeftPanel.
    ''' lBottomPlate is the deduct for what the panel ends against. For the last panel that is HD
    ''' GTW clamps or the wall style. For a level panel ahead of a buttress it is the bottom or wall
    ''' deduct.
    ''' </summary>
    Private Sub ApplyLeftDeducts(d As PanelDims)
        ' *** Left Panel specifics
        Dim index As Integer = d.pIndex
        Dim lBottomPlate As Single = 0
        Dim thresholdDeduct1 As Single = 0
        Dim bottomDeduct1 As Single = 0
        Dim thresholdDeduct2 As Single = 0
        Dim topDeduct1 As Single = 0
        Dim miterLeft As Single = 0
        Dim miterRight As Single = 0

        Dim isHalf As Boolean = d.pThick = 0.5
        Dim lPost As Single
        Dim rPost As Single
        ' lPost is this panel's angle and rPost the next panel's, both as magnitudes. rPost stays
        ' 0 when there is no next panel.
        lPost = Math.Abs(d.pAngle)
        If index < UBound(mPacific.LeftPanel) AndAlso mPacific.LeftPanel(index + 1) IsNot Nothing Then rPost = Math.Abs(mPacific.LeftPanel(index + 1).pAngle)
        ' A panel counts as last when flagged lastPanelLeft and it is either at index 2 or has no
        ' panel after it. OrElse stops the array being read at index 3 when the index is 2.
        If d.lastPanelLeft AndAlso (index = 2 OrElse mPacific.LeftPanel(index + 1) Is Nothing) AndAlso hasHDGTWclampsL(index) Then
            lBottomPlate = Decm(dedWHD)
        ElseIf d.lastPanelLeft AndAlso (index = 2 OrElse
            mPacific.LeftPanel(index + 1) Is Nothing) Then
            lBottomPlate = panelWallDeduct()
        ElseIf isLevelPanel(d.pType) AndAlso
            nextPanelIsButtressInline(d) Then
            lBottomPlate = panelBottomDeduct()
        ElseIf isLevelPanel(d.pType) AndAlso
            nextPanelIsButtress(d) Then
            lBottomPlate = panelWallDeduct()
        End If

        ' Glass Width Deduct Section
        ' apply for panels ahead of the last on the left
        If index < UBound(mPacific.LeftPanel) And Not dedOutside Then

            ' Panels with a further slot after them adjust both edges. The door-side edge pairs
            ' rMiter and lCorner with this panel's angle. An unmitered 90 degree corner adds an
            ' overlap when recorded as over and removes one when recorded as butt. A mitered edge
            ' adds miterAdd instead; for example, rMiter 22.5 on 0.5 glass gives miterRight = 1/8.
            If rMiter = 0 AndAlso lPost = 90 AndAlso lCorner = corner.over Then miterRight += Overlap(isHalf)
            If rMiter = 0 AndAlso lPost = 90 AndAlso lCorner = corner.butt Then miterRight -= Overlap(isHalf)
            If Not (rMiter = 0) Then miterRight += miterAdd(rMiter, isHalf)

            ' The far edge pairs lMiter and rCorner with the next panel's angle, rPost.
            If lMiter = 0 AndAlso rPost = 90 AndAlso rCorner = corner.over Then miterLeft += Overlap(isHalf)
            If lMiter = 0 AndAlso rPost = 90 AndAlso rCorner = corner.butt Then miterLeft -= Overlap(isHalf)
            If Not (lMiter = 0) Then miterLeft += miterAdd(lMiter, isHalf)

        ElseIf index = 2 And Not dedOutside Then
            ' apply for last panel on the left
            If rMiter = 0 AndAlso lPost = 90 AndAlso lCorner = corner.over Then miterRight += Overlap(isHalf)
            If rMiter = 0 AndAlso lPost = 90 AndAlso lCorner = corner.butt Then miterRight -= Overlap(isHalf)

            ' At index 2, only the door-side edge is adjusted.
            If Not (rMiter = 0) Then miterRight += miterAdd(rMiter, isHalf)
        End If
        ' With dedOutside, only butt corners change, by twice the overlap, and miters add nothing.
        ' Example: a butt 90 degree corner on glass that is not 0.5 thick takes off 3/8.
        If index < UBound(mPacific.LeftPanel) And dedOutside Then
            ' Corner - Inside Panel Left
            If rMiter = 0 AndAlso lPost = 90 AndAlso lCorner = corner.butt Then miterRight -= Overlap(isHalf) * 2
            ' Corner - Panel Right to Inside Panel Left
            If lMiter = 0 AndAlso rPost = 90 AndAlso rCorner = corner.butt Then miterLeft -= Overlap(isHalf) * 2

        ElseIf index = 2 And dedOutside Then
            ' Corner - Outside Panel
            If rMiter = 0 AndAlso lPost = 90 AndAlso lCorner = corner.butt Then miterRight -= Overlap(isHalf) * 2
        End If

        ' thresholdDeduct2 is what a threshold takes beyond the bottom style. It is 0 without a
        ' threshold, so only a threshold shortens gRise1. Example: a threshold over a clamp bottom
        ' gives 3/4 - dedBCL.
        thresholdDeduct1 = panelthresholdDeduct()
        bottomDeduct1 = panelBottomDeduct()
        thresholdDeduct2 = panelthresholdDeduct() - panelBottomDeduct()
        topDeduct1 = panelTopDeduct()

        ' CID# 4863 Pivot Changes - 05/24/2012 {
        ' should treat Buttress like Notched panels when calculating fabrication and glass size.
        ' i.e. Reversing what was done for CR #831 in the 10/23/2003 version
        ' Except calculate the Toekick Cut off by the width of the Access Panel.

        If isButtressPanel(d.pType) Then
            ' A buttress takes its width from the first seat and shifts rise, seat and levels one
            ' step along. The notch drawing then sees the second step as the first, and its rise
            ' gets no threshold adjustment.
            gWidth = d.pSeat1
            gRise1 = d.pRise2
            gSeat1 = d.pSeat2

            glevel1 = dblHOutage(d.levelL2)
            glevel2 = dblHOutage(d.levelL3)
        Else
            gWidth = d.pWidth
            gRise1 = d.pRise1 - thresholdDeduct2
            gSeat1 = d.pSeat1
            gSeat2 = d.pSeat2

            glevel1 = dblHOutage(d.levelL1)
            glevel2 = dblHOutage(d.levelL2)
            glevel3 = dblHOutage(d.levelL3)
        End If

        ' Notch panels put only the door-side miter on the width and take the bottom deduct off
        ' it. The far-side miter, the same bottom deduct added back and lBottomPlate go on the
        ' seat: seat 2 for a double notch, seat 1 for a single. A plain panel takes both miters
        ' and lBottomPlate on its width. Example: 30 wide, miterLeft 1/8, miterRight -3/16 and
        ' lBottomPlate 1/4 give 29 11/16.
        If (isDoubleNotch(d.pType)) Then
            'double notch
            gWidth = miterRight + gWidth - bottomDeduct1
            gSeat2 = gSeat2 + miterLeft + bottomDeduct1 - lBottomPlate
        ElseIf isNotchPanel(d.pType) Then
            'single notch
            gWidth = miterRight + gWidth - bottomDeduct1
            gSeat1 = gSeat1 + miterLeft + bottomDeduct1 - lBottomPlate
        Else
            'standard panel
            gWidth = miterLeft + gWidth + miterRight - lBottomPlate
        End If

        ' A half inline panel that follows a full-height inline panel gets its bottom deduct back
        ' on the width.
        If d.pName = "Half Panel - Inline" And prevPanelIsFullHeightInline(d) Then
            gWidth += bottomDeduct1
        End If
        ' The first panel, when it is full-height inline beside a door or transom, also takes the
        ' door width deduct. If both first panels are inline, it takes half the deduct through
        ' RoundUp16. If the right first panel is a level 90 degree return, it takes the whole
        ' deduct plus that panel's overlap. Otherwise it takes the whole deduct.
        If Not (noDoor And optTransom = Transom.None) And index = 0 And (isFullheightInline(d.pAngle, d.pType)) Then

            If mPacific.RightPanel(0) Is Nothing Then
                ' Panel meets nothing
                gWidth = gWidth - doorWidthDeduct()
            ElseIf isFullheightInline(mPacific.RightPanel(0).pAngle, mPacific.RightPanel(0).pType) Then
                ' inline panels divide door width deduct
                gWidth = gWidth - RoundUp16(doorWidthDeduct() / 2)
            ElseIf mPacific.RightPanel(0).pAngle = 90 And isLevelPanel(mPacific.RightPanel(0).pType) Then
                ' overlap deducted on the completing panel that is opposite angle
                gWidth = gWidth - doorWidthDeduct() -
                    Overlap(mPacific.RightPanel(0).pThick = 0.5)
            Else
                ' Panel meets nothing else
                gWidth = gWidth - doorWidthDeduct()
            End If
        End If
        ' trapped unit so that glass clears wall
        If index = 0 And noDoor And trapped _
        And atWall = PanelStyles.Hi And d.lastPanelLeft Then
            ' In a trapped unit without a door, the first panel clears the wall by 11/16 when it
            ' is also the last panel under a hi wall style. Otherwise it clears by the wall-style
            ' deduct.
            gWidth = gWidth - 11 / 16
        ElseIf index = 0 And noDoor And trapped Then
            gWidth = gWidth - panelWallDeduct()
        End If
        ' Buttress height uses only the bottom style. Other panels use the threshold deduct, which
        ' equals the bottom deduct when there is no threshold.
        If isButtressPanel(d.pType) Then
            gHeight = d.pHeight - bottomDeduct1 - topDeduct1
        Else
            gHeight = d.pHeight - thresholdDeduct1 - topDeduct1
        End If


    End Sub

    ''' <summary>
    ''' Sets a left panel's miters. rMiter is its door-side edge, read from its own miter setting
    ''' and angle. lMiter is its far edge, read from the next panel's setting and angle. Both start
    ''' at 0, are capped at 45 and take the sign of the source panel's angle. With no next panel,
    ''' lMiter stays 0.
    ''' </summary>
    Private Sub ReadLeftMiters(d As PanelDims)
        Dim index As Integer = d.pIndex

        Dim lAngle As Single
        Dim rAngle As Single

        lMiter = 0
        rMiter = 0
        lAngle = Math.Abs(d.pAngle)
        ' read left corner to door and right corner to next panel

        rMiter = LeftMiterConvert(index, lAngle, miterEdge.DoorSide)
        ' Example: a 90 degree angle fully mitered on this panel gives (180 - 90) / 1 = 90, capped
        ' here to 45.
        If rMiter > 45 Then rMiter = 45
        If mPacific.LeftPanel(index).pAngle < 0 Then
            rMiter = -rMiter
        End If
        ' read right corner panels next to left corner on door
        If index < UBound(mPacific.LeftPanel) AndAlso mPacific.LeftPanel(index + 1) IsNot Nothing Then
            rAngle = Math.Abs(mPacific.LeftPanel(index + 1).pAngle)
            lMiter = LeftMiterConvert(index + 1, rAngle, miterEdge.FarSide)
            If lMiter > 45 Then lMiter = 45
            If mPacific.LeftPanel(index + 1).pAngle < 0 Then
                lMiter = -lMiter
            End If
        End If

    End Sub
    ''' <summary>
    ''' Turns a panel's miter text into a miter angle and records the corner type for the side read:
    ''' lCorner for the door side, rCorner for the far side. Unmitered choices return 0. A split
    ''' returns (180 - post) / 2, and a full miter cut on the panel being sized returns (180 - post)
    ''' / 1. Example: a 135 post split between panels gives 22.5. Any exception makes the function
    ''' return 0.
    ''' </summary>
    Private Function LeftMiterConvert(index As Integer, post As Single, side As miterEdge) As Single
        Dim thisQty As Integer

        Try
            ' On the door side, the two front choices store the opposite corner value (Over gives
            ' butt, Butt gives over), and Fully Miter Prev Panel means no miter on this edge.
            If side = miterEdge.DoorSide Then
                If mPacific.LeftPanel(index).sMiter = "" Then
                    lCorner = corner.noMiter
                    Return 0
                ElseIf mPacific.LeftPanel(index).sMiter = "No Miter Front Over" Then
                    lCorner = corner.butt
                    Return 0
                ElseIf mPacific.LeftPanel(index).sMiter = "No Miter Front Butt" Then
                    lCorner = corner.over
                    Return 0
                ElseIf mPacific.LeftPanel(index).sMiter = "Split Between Panels" Then
                    lCorner = corner.mitered
                    thisQty = 2
                End If

                ' for last panel rightside
                If mPacific.LeftPanel(index).sMiter = "Fully Miter Prev Panel" Then
                    lCorner = corner.noMiter
                    Return 0
                ElseIf mPacific.LeftPanel(index).sMiter = "Fully Miter This Panel" Then
                    lCorner = corner.mitered
                    thisQty = 1
                End If
            ElseIf side = miterEdge.FarSide Then
                If mPacific.LeftPanel(index).sMiter = "" Then
                    rCorner = corner.noMiter
                    Return 0
                ElseIf mPacific.LeftPanel(index).sMiter = "No Miter Front Over" Then
                    rCorner = corner.over
                    Return 0
                ElseIf mPacific.LeftPanel(index).sMiter = "No Miter Front Butt" Then
                    rCorner = corner.butt
                    Return 0
                ElseIf mPacific.LeftPanel(index).sMiter = "Split Between Panels" Then
                    rCorner = corner.mitered
                    thisQty = 2
                End If
                ' for last panel rightside
                If mPacific.LeftPanel(index).sMiter = "Fully Miter Prev Panel" Then
                    rCorner = corner.mitered
                    thisQty = 1
                ElseIf mPacific.LeftPanel(index).sMiter = "Fully Miter This Panel" Then
                    rCorner = corner.noMiter
                    Return 0
                End If
            End If

            ' post arrives as a magnitude, so the result is positive for posts under 180. Callers
            ' cap it and apply the sign.
            Return (180 - post) / thisQty
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Right-side counterpart of SetLeftObject: the same class choice and fields, but it uses the
    ''' right miter reader and right deducts.
    ''' </summary>
    Public Sub SetRightObject(grf As System.Drawing.Graphics, mp As glsLite, d As PanelDims)
        Dim pnl As Object

        If isDoubleNotch(d.pType) Then
            ' *** Double Notch
            pnl = New cDrawRightDbl
            SetRightPanelCommon(pnl, d)


            pnl.Seat1 = d.pSeat1
            pnl.Seat1 = gSeat1
            pnl.Seat2 = d.pSeat2
            pnl.Seat2 = gSeat2

            ' As on the left, gRise1 carries the threshold adjustment and the second rise is
            ' passed as entered.
            pnl.Rise1 = gRise1
            pnl.Rise2 = d.pRise2

            pnl.LevelSeat1 = dblHOutage(d.levelL2)
            pnl.LevelSeat2 = dblHOutage(d.levelL3)

            pnl.PlumbRise1 = dblVOutage(d.plumbR1)
            pnl.PlumbRise2 = dblVOutage(d.plumbR2)
        ElseIf isNotchPanel(d.pType) Then
            ' *** Right Notch
            pnl = New cDrawRightNch
            SetRightPanelCommon(pnl, d)


            pnl.Seat1 = gSeat1
            pnl.Rise1 = gRise1

            ' glevel2 is level L2 for notch panels and L3 for buttress panels.
            pnl.LevelSeat1 = glevel2
            pnl.PlumbRise1 = dblVOutage(d.plumbR1)

            If isButtressPanel(d.pType) Then
                pnl.Rise1 = d.pRise2
                pnl.PlumbRise1 = dblVOutage(d.plumbR2)

            End If

        Else
            pnl = New cDrawRightPnl
            SetRightPanelCommon(pnl, d)
            With pnl
                ' Both tapers lose the panel bottom deduct, as on the left.
                .TaperHR = d.plumbRD - panelBottomDeduct()
                .TaperTR = d.plumbRS

                .TaperHl = d.plumbLD - panelBottomDeduct()
                .TaperTl = d.plumbLS

            End With
        End If

        pnl.DrawPanel(grf)
        mp.panel = pnl
    End Sub
    ''' <summary>
    ''' Mirror of ApplyLeftDeducts with the edges swapped. For a right panel, lMiter and lCorner
    ''' belong to the door-side edge, paired with this panel's angle rAngle. rMiter and rCorner
    ''' belong to the far edge, paired with the next panel's angle lAngle.
    ''' </summary>
    Private Sub ApplyRightDeducts(d As PanelDims)
        ' *** Right Panel specifics
        Dim index As Integer = d.pIndex
        Dim lBottomPlate As Single
        Dim thresholdDeduct1 As Single
        Dim bottomDeduct1 As Single
        Dim thresholdDeduct2 As Single
        Dim topDeduct1 As Single
        Dim miterLeft As Single
        Dim miterRight As Single
        Dim isHalf As Boolean = d.pThick = 0.5

        Dim rAngle As Single
        Dim lAngle As Single
        rAngle = Math.Abs(d.pAngle)

        If index < UBound(mPacific.RightPanel) AndAlso mPacific.RightPanel(index + 1) IsNot Nothing Then lAngle = Math.Abs(mPacific.RightPanel(index + 1).pAngle)
        ' The last-panel test and lBottomPlate choice match the left side, using lastPanelRight
        ' and hasHDGTWclampsR.
        If d.lastPanelRight AndAlso (index = 2 OrElse mPacific.RightPanel(index + 1) Is Nothing) AndAlso hasHDGTWclampsR(index) Then
            lBottomPlate = Decm(dedWHD)
        ElseIf d.lastPanelRight AndAlso (index = 2 OrElse
            mPacific.RightPanel(index + 1) Is Nothing) Then
            lBottomPlate = panelWallDeduct()
        ElseIf isLevelPanel(d.pType) AndAlso
            nextPanelIsButtressInline(d) Then
            lBottomPlate = panelBottomDeduct()
        ElseIf isLevelPanel(d.pType) AndAlso
            nextPanelIsButtress(d) Then
            lBottomPlate = panelWallDeduct()
        End If

        ' Glass Width Deduct Section
        If index < UBound(mPacific.RightPanel) And Not dedOutside Then

            ' Door-side edge: an over corner adds the overlap and a butt corner removes it at an
            ' unmitered 90 degree corner; a miter adds miterAdd.
            If lMiter = 0 AndAlso rAngle = 90 AndAlso lCorner = corner.over Then miterLeft += Overlap(isHalf)
            If lMiter = 0 AndAlso rAngle = 90 AndAlso lCorner = corner.butt Then miterLeft -= Overlap(isHalf)
            If lMiter <> 0 Then miterLeft += miterAdd(lMiter, isHalf)

            If rMiter = 0 AndAlso lAngle = 90 AndAlso rCorner = corner.over Then miterRight += Overlap(isHalf)
            If rMiter = 0 AndAlso lAngle = 90 AndAlso rCorner = corner.butt Then miterRight -= Overlap(isHalf)
            If rMiter <> 0 Then miterRight += miterAdd(rMiter, isHalf)

        ElseIf index = 2 And Not dedOutside Then
            ' apply for last panel on the right
            If lMiter = 0 AndAlso rAngle = 90 AndAlso lCorner = corner.over Then miterLeft += Overlap(isHalf)
            If lMiter = 0 AndAlso rAngle = 90 AndAlso lCorner = corner.butt Then miterLeft -= Overlap(isHalf)

            ' At index 2, only the door-side edge is adjusted.
            If Not (lMiter = 0) Then miterLeft += miterAdd(lMiter, isHalf)
        End If
        ' dedOutside removes a double overlap at butt corners only.
        If index < UBound(mPacific.RightPanel) And dedOutside Then

            ' Corner - Inside Panel Left
            If lMiter = 0 AndAlso rAngle = 90 AndAlso lCorner = corner.butt Then miterLeft -= Overlap(isHalf) * 2
            ' Corner - Panel Right to Inside Panel Left
            If rMiter = 0 AndAlso lAngle = 90 AndAlso rCorner = corner.butt Then miterRight -= Overlap(isHalf) * 2

        ElseIf index = 2 And dedOutside Then
            ' Corner - Outside Panel
            If lMiter = 0 AndAlso rAngle = 90 AndAlso lCorner = corner.butt Then miterLeft -= Overlap(isHalf) * 2
        End If
        ' Same threshold and bottom split as on the left, so thresholdDeduct2 is 0 without a
        ' threshold.
        thresholdDeduct1 = panelthresholdDeduct()
        bottomDeduct1 = panelBottomDeduct()
        thresholdDeduct2 = panelthresholdDeduct() - panelBottomDeduct()
        topDeduct1 = panelTopDeduct()

        ' CID# 4863 Pivot Changes - 05/24/2012 {
        ' should treat Buttress like Notched panels when calculating fabrication and glass size.
        ' i.e. Reversing what was done for CR #831 in the 10/23/2003 version
        ' Except calculate the Toekick Cut off by the width of the Access Panel.

        If isButtressPanel(d.pType) Then
            ' Buttress values are shifted one step, as on the left.
            gWidth = d.pSeat1
            gRise1 = d.pRise2
            gSeat1 = d.pSeat2

            glevel1 = dblHOutage(d.levelL2)
            glevel2 = dblHOutage(d.levelL3)
        Else
            gWidth = d.pWidth
            gRise1 = d.pRise1 - thresholdDeduct2
            gSeat1 = d.pSeat1
            gSeat2 = d.pSeat2

            glevel1 = dblHOutage(d.levelL1)
            glevel2 = dblHOutage(d.levelL2)
            glevel3 = dblHOutage(d.levelL3)
        End If

        ' Notch panels put the door-side miter, here miterLeft, on the width. The far-side miter
        ' and lBottomPlate go on the seat.
        If (isDoubleNotch(d.pType)) Then
            'double notch
            gWidth = miterLeft + gWidth - bottomDeduct1
            gSeat2 = gSeat2 + miterRight + bottomDeduct1 - lBottomPlate
        ElseIf isNotchPanel(d.pType) Then
            'single notch
            gWidth = miterLeft + gWidth - bottomDeduct1
            gSeat1 = gSeat1 + miterRight + bottomDeduct1 - lBottomPlate
        Else
            'standard panel
            gWidth = miterLeft + gWidth + miterRight - lBottomPlate
        End If

        If d.pName = "Half Panel - Inline" And prevPanelIsFullHeightInline(d) Then
            gWidth += bottomDeduct1
        End If
        ' A first right panel beside a door or transom takes the door width deduct. Whether it is
        ' halved or has an overlap added depends on the first left panel, exactly as the left side
        ' does against the right.
        If Not (noDoor And optTransom = Transom.None) And index = 0 And (isFullheightInline(d.pAngle, d.pType)) Then

            If mPacific.LeftPanel(0) Is Nothing Then
                ' Panel meets nothing
                gWidth = gWidth - doorWidthDeduct()
            ElseIf isFullheightInline(mPacific.LeftPanel(0).pAngle, mPacific.LeftPanel(0).pType) Then
                ' inline panels divide door width deduct
                gWidth = gWidth - RoundUp16(doorWidthDeduct() / 2)
            ElseIf mPacific.LeftPanel(0).pAngle = 90 And isLevelPanel(mPacific.LeftPanel(0).pType) Then
                ' overlap deducted on the completing panel that is opposite angle
                gWidth = gWidth - doorWidthDeduct() -
                    Overlap(mPacific.LeftPanel(0).pThick = 0.5)
            Else
                ' Panel meets nothing else
                gWidth = gWidth - doorWidthDeduct()
            End If
        End If
        ' trapped unit so that glass clears wall
        If index = 0 And noDoor And trapped _
        And atWall = PanelStyles.Hi And d.lastPanelRight Then
            ' Trapped unit without a door: the same wall clearance as on the left, using
            ' lastPanelRight.
            gWidth = gWidth - 11 / 16
        ElseIf index = 0 And noDoor And trapped Then
            gWidth = gWidth - panelWallDeduct()
        End If

        If isButtressPanel(d.pType) Then
            gHeight = d.pHeight - bottomDeduct1 - topDeduct1
        Else
            gHeight = d.pHeight - thresholdDeduct1 - topDeduct1
        End If


    End Sub

    ''' <summary>
    ''' For a right panel, lMiter is the door-side edge, from its own setting, and rMiter is the far
    ''' edge, from the next panel's setting. Each is capped at 45 and signed by its source panel's
    ''' angle.
    ''' </summary>
    Private Sub ReadRightMiters(d As PanelDims)
        Dim index As Integer = d.pIndex
        Dim lAngle As Single
        Dim rAngle As Single
        lMiter = 0
        rMiter = 0
        lAngle = Math.Abs(d.pAngle)
        ' read left corner to door 
        lMiter = RightMiterConvert(index, lAngle, miterEdge.DoorSide)
        If lMiter > 45 Then lMiter = 45
        If mPacific.RightPanel(index).pAngle < 0 Then lMiter = -lMiter

        ' read right corner on shower panel to next panel
        If index < UBound(mPacific.RightPanel) AndAlso mPacific.RightPanel(index + 1) IsNot Nothing Then
            rAngle = Math.Abs(mPacific.RightPanel(index + 1).pAngle)
            rMiter = RightMiterConvert(index + 1, rAngle, miterEdge.FarSide)
            If rMiter > 45 Then rMiter = 45
            If mPacific.RightPanel(index + 1).pAngle < 0 Then rMiter = -rMiter
        End If

    End Sub

    ''' <summary>
    ''' Same text-to-angle mapping and corner recording as LeftMiterConvert, but reading
    ''' mPacific.RightPanel.
    ''' </summary>
    Private Function RightMiterConvert(index As Integer, post As Single, side As miterEdge) As Single
        Dim thisQty As Integer

        Try
            If side = miterEdge.DoorSide Then
                If mPacific.RightPanel(index).sMiter = "" Then
                    lCorner = corner.noMiter
                    Return 0
                ElseIf mPacific.RightPanel(index).sMiter = "No Miter Front Over" Then
                    lCorner = corner.butt
                    Return 0
                ElseIf mPacific.RightPanel(index).sMiter = "No Miter Front Butt" Then
                    lCorner = corner.over
                    Return 0
                ElseIf mPacific.RightPanel(index).sMiter = "Split Between Panels" Then
                    lCorner = corner.mitered
                    thisQty = 2
                End If

                ' for last panel rightside
                If mPacific.RightPanel(index).sMiter = "Fully Miter Prev Panel" Then
                    lCorner = corner.noMiter
                    Return 0
                ElseIf mPacific.RightPanel(index).sMiter = "Fully Miter This Panel" Then
                    lCorner = corner.mitered
                    thisQty = 1
                End If
            ElseIf side = miterEdge.FarSide Then
                If mPacific.RightPanel(index).sMiter = "" Then
                    rCorner = corner.noMiter
                    Return 0
                ElseIf mPacific.RightPanel(index).sMiter = "No Miter Front Over" Then
                    rCorner = corner.over
                    Return 0
                ElseIf mPacific.RightPanel(index).sMiter = "No Miter Front Butt" Then
                    rCorner = corner.butt
                    Return 0
                ElseIf mPacific.RightPanel(index).sMiter = "Split Between Panels" Then
                    rCorner = corner.mitered
                    thisQty = 2
                End If
                ' for last panel rightside
                If mPacific.RightPanel(index).sMiter = "Fully Miter Prev Panel" Then
                    rCorner = corner.mitered
                    thisQty = 1
                ElseIf mPacific.RightPanel(index).sMiter = "Fully Miter This Panel" Then
                    rCorner = corner.noMiter
                    Return 0
                End If
            End If

            Return (180 - post) / thisQty
        Catch ex As Exception

        End Try

    End Function


#End Region
    ''' <summary>
    ''' Door width deduct owed by one panel. It is nonzero only for the first panel on its side when
    ''' that panel is full-height inline and there is a door. It is half through RoundUp16 when the
    ''' opposite first panel is also inline, the whole deduct less that panel's overlap when it is a
    ''' level 90 degree return, and otherwise the whole deduct. Every other panel gets the Single
    ''' default of 0.
    ''' </summary>
    Public Function doorWidthDeduct(d As PanelDims) As Single

        If d.pLocation = iLoc.iLeft Then

            ' This tests only noDoor, while ApplyLeftDeducts also counts a transom. A transom with
            ' no door therefore gives 0 here.
            If Not noDoor And d.pIndex = 0 And (isFullheightInline(d.pAngle, d.pType)) Then
                If mPacific.RightPanel(0) Is Nothing Then
                    ' Panel meets nothing
                    doorWidthDeduct = doorWidthDeduct()
                ElseIf isFullheightInline(mPacific.RightPanel(0).pAngle, mPacific.RightPanel(0).pType) Then
                    ' inline panels divide door width deduct
                    doorWidthDeduct = RoundUp16(doorWidthDeduct() / 2)
                ElseIf mPacific.RightPanel(0).pAngle = 90 And isLevelPanel(mPacific.RightPanel(0).pType) Then
                    ' overlap deducted on the completing panel that is opposite angle
                    doorWidthDeduct = doorWidthDeduct() - Overlap(mPacific.RightPanel(0).pThick = 0.5)
                Else
                    ' Panel meets nothing else
                    doorWidthDeduct = doorWidthDeduct()
                End If
            End If
        Else
            If Not noDoor And d.pIndex = 0 And (isFullheightInline(d.pAngle, d.pType)) Then
                If mPacific.LeftPanel(0) Is Nothing Then
                    ' Panel meets nothing
                    doorWidthDeduct = doorWidthDeduct()
                ElseIf isFullheightInline(mPacific.LeftPanel(0).pAngle, mPacific.LeftPanel(0).pType) Then
                    ' inline panels divide door width deduct
                    doorWidthDeduct = RoundUp16(doorWidthDeduct() / 2)
                ElseIf mPacific.LeftPanel(0).pAngle = 90 And isLevelPanel(mPacific.LeftPanel(0).pType) Then
                    ' overlap deducted on the completing panel that is opposite angle
                    doorWidthDeduct = doorWidthDeduct() - Overlap(mPacific.LeftPanel(0).pThick = 0.5)
                Else
                    ' Panel meets nothing else
                    doorWidthDeduct = doorWidthDeduct()
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Order matters. Miters come first because ApplyLeftDeducts reads the miter and corner fields.
    ''' Deducts follow, then SetSidePanel receives the new glass size and first level, and the
    ''' miters go on the panel last.
    ''' </summary>
    Private Sub SetLeftPanelCommon(pnl As Object, d As PanelDims)
        ReadLeftMiters(d)
        ApplyLeftDeducts(d)
        SetSidePanel(pnl, d, edgeWork.Polished, thisHingeLoc(d), gWidth, gHeight, glevel1)
        pnl.MiterL = lMiter
        pnl.MiterR = rMiter
    End Sub
    ''' <summary>
    ''' Right-side counterpart, with the same order and the same reason for it.
    ''' </summary>
    Private Sub SetRightPanelCommon(pnl As Object, d As PanelDims)
        ReadRightMiters(d)
        ApplyRightDeducts(d)
        SetSidePanel(pnl, d, edgeWork.Polished, thisHingeLoc(d), gWidth, gHeight, glevel1)
        pnl.MiterL = lMiter
        pnl.MiterR = rMiter
    End Sub
End Module
