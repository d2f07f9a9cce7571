' Turns a panel's measured dimensions into cut glass sizes for an Atlantic enclosure and draws
' each lite onto a watermark bitmap. SetAtlanticGlassObject is the entry point. It sends door
' panels through ApplyDoorDeducts and a hinge-door drawer, and left or right side panels through
' the matching Set*Object, Set*PanelCommon and Apply*Deducts chain. The deduct routines do not
' return sizes. They write them into the module-level gWidth, gHeight, gSeat, gRise and glevel
' fields, which the drawing code reads right afterwards, so each deduct call must run before those
' fields are used. Option values, the LeftPanel and RightPanel arrays and DoorPanel come from
' outside the module.
Imports QE_Creator.m3dPanel

Module mAtlanticGlassCalc
    ''' <summary>
    ''' Miter amounts read by the edge checks in ApplyLeftDeducts and ApplyRightDeducts; when a
    ''' value is 0 the matching edge loses 0.25 against a square wall or 0.125 against an angled
    ''' one.
    ''' </summary>
    Private lMiter As Single
    Private rMiter As Single
    ''' <summary>
    ''' Working glass size shared between the deduct routines and the drawing code; every
    ''' ApplyDoorDeducts, ApplyLeftDeducts or ApplyRightDeducts call rewrites it, so a value only
    ''' describes the panel processed last.
    ''' </summary>
    Private gWidth As Single
    Private gHeight As Single
    Private gRise1 As Single
    Private gSeat1 As Single
    Private gSeat2 As Single
    ''' <summary>
    ''' Level outages for the working panel's seats; for buttress panels they are read from levelL2
    ''' and levelL3 instead of levelL1 and levelL2, one step over.
    ''' </summary>
    Private glevel1 As Single
    Private glevel2 As Single
    Private glevel3 As Single

    ''' <summary>
    ''' Each call replaces any existing lite with a fresh glsLite; a Nothing panel is ignored.
    ''' </summary>
    Sub SetAtlanticGlassObject(d As PanelDims)
        If d Is Nothing Then Exit Sub
        d.glassLite = New glsLite
        SetAtlanticGlassObject(d.glassLite, d)
    End Sub

    Sub SetAtlanticGlassObject(mp As glsLite, d As PanelDims)
        ' The bitmap is assigned before dispatch, so a panel located neither left nor right, or an
        ' angled-wall return, still gets the watermark image on its lite; the Graphics wrapper is
        ' disposed once drawing ends.
        mp.bmp = My.Resources.QEwatermark
        Using grf As Graphics = Graphics.FromImage(mp.bmp)
        ' Door type wins over location: a door panel is drawn as a door whatever its pLocation.
        If isDoorPanel(d.pType) Then
            SetAtlanticDoorObject(grf, mp, d)
        ElseIf d.pLocation = iLoc.iLeft Then
            SetLeftObject(grf, mp, d)
        ElseIf d.pLocation = iLoc.iRight Then
            SetRightObject(grf, mp, d)
        End If
        End Using
    End Sub

    '=================================
    Private Function thisHingeLoc(d As PanelDims) As PanelEdges
        ' Doors map iDoorLeft and iDoorRight onto panel edges, and any other hinge value falls
        ' through to LeftEdge; side panels cast their stored hinge value straight to PanelEdges,
        ' so those enum values must line up.
        If isDoorPanel(d.pType) Then
            If d.mHingeLocation = iLoc.iDoorLeft Then
                Return PanelEdges.LeftEdge
            ElseIf d.mHingeLocation = iLoc.iDoorRight Then
                Return PanelEdges.RightEdge
            End If
        Else
            Return CType(d.mHingeLocation, PanelEdges)
        End If
        Return PanelEdges.LeftEdge
    End Function
    Sub SetAtlanticDoorObject(grf As Graphics, mp As glsLite, d As PanelDims)
        Dim mo As New cDrawHingeDoor
        ' Must run first: it sets gWidth and gHeight, which are copied into PanelWidth and
        ' PanelHeight below.
        ApplyDoorDeducts(d)
        ' Maps the four door options onto drawer types; any other option leaves the drawer's
        ' default type and, below, its default edge work.
        If AtlDoorOpt = AtlDoorOpts.FramedCP Then mo.DoorType = cDrawHingeDoor.doorTypes.FramedCP
        If AtlDoorOpt = AtlDoorOpts.Framed Then mo.DoorType = cDrawHingeDoor.doorTypes.Framed
        If AtlDoorOpt = AtlDoorOpts.SemiFL Then mo.DoorType = cDrawHingeDoor.doorTypes.SemiFL
        If AtlDoorOpt = AtlDoorOpts.SemiFLCP Then mo.DoorType = cDrawHingeDoor.doorTypes.SemiFLCP
        mo.branch = branch
        mo.norrevo = optNORREVO
        mo.Quantity = 1
        mo.GlassThick = Frac(d.pThick)
        mo.GlassColor = d.pGlColor
        ' Framed doors get swiped edges, semi-frameless doors polished ones.
        If AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP Then mo.EdgeWork = edgeWork.Swiped
        If AtlDoorOpt = AtlDoorOpts.SemiFL Or AtlDoorOpt = AtlDoorOpts.SemiFLCP Then mo.EdgeWork = edgeWork.Polished
        mo.HingeLocation = thisHingeLoc(d)
        mo.PanelWidth = gWidth
        mo.PanelHeight = gHeight
        mo.FabStockDoor = d.FabDoor
        mo.TaperTL = ""
        mo.TaperTR = ""
        DoorHandle(mo, d)

        ' StockDoor is read only after DrawPanel, so it reflects what the drawer settled on while
        ' drawing.
        mo.DrawPanel(grf, 1)
        StockDoor = mo.StockDoor
        mp.panel = mo
    End Sub
    ''' <summary>
    ''' Bottom clearance for door glass: 0.4375 base, plus 1.1875 with a threshold, plus 0.875 for
    ''' framed doors; framed with a threshold gives 0.4375 + 1.1875 + 0.875 = 2.5.
    ''' </summary>
    Function doorBottomDeduct() As Single
        Dim ded As Single = 0.4375
        If threshold Then ded += 1.1875
        If AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP Then ded += 0.875
        Return ded
    End Function
    ''' <summary>
    ''' Top clearance: 1.625 under a header, plus 0.875 for framed doors, otherwise 0; framed under
    ''' a header gives 2.5.
    ''' </summary>
    Function doorTopDeduct() As Single
        Dim ded As Single
        If AtlTopOpt = AtlTopOpts.Header Then ded = 1.625
        If AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP Then ded += 0.875
        Return ded
    End Function
    ''' <summary>
    ''' Ignores the panel and returns the option-based deduct.
    ''' </summary>
    Function doorTopDeduct(d As PanelDims) As Single
        Return doorTopDeduct()
    End Function
    ''' <summary>
    ''' Both parameters are ignored; the result is bottom plus top deduct, e.g. 2.5 + 2.5 = 5 for a
    ''' framed door with threshold and header.
    ''' </summary>
    Function doorHeightDeduct(doorHt As Double, unitHt As Double) As Single
        Return doorBottomDeduct() + doorTopDeduct()
    End Function
    ''' <summary>
    ''' Same sum as the other overload; the panel only reaches doorTopDeduct, which ignores it.
    ''' </summary>
    Function doorHeightDeduct(d As PanelDims) As Single 'door height deduct 
        Return doorBottomDeduct() + doorTopDeduct(d)
    End Function
    ''' <summary>
    ''' Computes door glass size into gWidth and gHeight. The side allowance PSWd is 4.25 for framed
    ''' doors, 3 for semi-frameless doors and 0 for any other option.
    ''' </summary>
    Private Sub ApplyDoorDeducts(d As m3dPanel.PanelDims)
        Dim PSWd As Single
        If AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP Then
            PSWd = 4.25
        End If
        If AtlDoorOpt = AtlDoorOpts.SemiFL Or AtlDoorOpt = AtlDoorOpts.SemiFLCP Then
            PSWd = 3
        End If
        Dim outageDed As Single
        ' A negative wall plumb outage is taken off the width as a positive amount, unless the
        ' first panel on the opposite side is full-height inline; that panel then absorbs it in
        ' its own side deduct routine.
        If dblVOutage(d.plumbLW) < 0 And (RightPanel(0) Is Nothing OrElse Not isFullheightInline(RightPanel(0).pAngle, RightPanel(0).pType)) Then 'outage on left wall plumbLW
            outageDed -= dblVOutage(d.plumbLW)
        End If
        If dblVOutage(d.plumbRW) < 0 And (LeftPanel(0) Is Nothing OrElse Not isFullheightInline(LeftPanel(0).pAngle, LeftPanel(0).pType)) Then 'outage on right wall plumbRW
            outageDed -= dblVOutage(d.plumbRW)
        End If
        ' Example: a 36 wide framed door with no outages starts at 36 - 4.25 - 0 = 31.75 before
        ' the buttress and angled-wall adjustments.
        gWidth = d.pWidth - PSWd - outageDed
        ' A neighbouring buttress with a negative plumbR1 outage narrows the door by that amount,
        ' since adding a negative value subtracts.
        If RightPanel(0) IsNot Nothing AndAlso isButtressPanel(RightPanel(0).pType) Then
            If dblVOutage(RightPanel(0).plumbR1) < 0 Then
                gWidth += dblVOutage(RightPanel(0).plumbR1)
            End If
        End If
        If LeftPanel(0) IsNot Nothing AndAlso isButtressPanel(LeftPanel(0).pType) Then
            If dblVOutage(LeftPanel(0).plumbR1) < 0 Then
                gWidth += dblVOutage(LeftPanel(0).plumbR1)
            End If
        End If
        gWidth -= AtlDoorAdjAngWall()

        ' This override runs after every width deduction, so a 29 to 29.5 wide opening always
        ' yields 24.75 regardless of door option or outages.
        If theVill Then
            If d.pWidth >= 29 And d.pWidth <= 29.5 Then
                gWidth = 24.75
            End If
        End If
        ' Height uses the option-driven deduct; right-hinged doors also add the level outage read
        ' at levelL1.
        gHeight = d.pHeight - doorHeightDeduct(d)
        If d.mHingeLocation = iLoc.iDoorRight Then
            gHeight += dblHOutage(d.levelL1)
        End If
    End Sub
    Private Function panelThresholdDeduct(LorR As String) As Single
        ' With a full curb the deduct is a flat 0.625; otherwise it falls back to the side's
        ' base-option deduct.
        If AtlCurbOpt = AtlCurbOpts.Full Then
            Return 0.625
        End If
        Return panelBottomDeduct(LorR)
    End Function
    Private Function panelBottomDeduct(LorR As String) As Single
        ' Threshold base 0.375, wall channel 0.625, anything else (including a side string other
        ' than L or R) 0.125; the 0.125 result later selects fully polished edges.
        If LorR = "L" And AtlBaseOptL = AtlBaseOpts.Thold Then
            Return 0.375
        ElseIf LorR = "L" And AtlBaseOptL = AtlBaseOpts.WallCH Then
            Return 0.625
        ElseIf LorR = "R" And AtlBaseOptR = AtlBaseOpts.Thold Then
            Return 0.375
        ElseIf LorR = "R" And AtlBaseOptR = AtlBaseOpts.WallCH Then
            Return 0.625
        End If
        Return 0.125
    End Function
    Private Function panelRiseFaceDeduct(LorR As String) As Single
        ' Only a wall-channel base costs the rise face 0.5.
        If LorR = "L" And AtlBaseOptL = AtlBaseOpts.WallCH Then
            Return 0.5
        ElseIf LorR = "R" And AtlBaseOptR = AtlBaseOpts.WallCH Then
            Return 0.5
        End If
        Return 0
    End Function
    Private Function panelTopDeduct() As Single
        ' 0.625 under a header, else 0; a 0 result later selects top-polished edge work.
        If AtlTopOpt = AtlTopOpts.Header Then Return 0.625
        Return 0
    End Function
    Private Function panelWallDeduct() As Single
        Return 0.5
    End Function
    Private Function panelPolyStrikeDeduct() As Single
        ' Being negative, subtracting it as a wall allowance widens the glass by 1, and the
        ' edge-work test treats any left allowance at or below 0 as a free edge.
        Return -1
    End Function
    Private Function panelPostDeduct() As Single
        Return 0.5
    End Function
    Private Function nextPanelSameHeight(iPanel As PanelDims) As Boolean
        ' Finds the same-side panel whose pIndex is one higher and reports whether its starting
        ' height equals this panel's far-end height pHeight2; the first match decides, and no
        ' neighbour gives False.
        For n = 0 To UBound(LeftPanel)
            If iPanel.pLocation = iLoc.iLeft Then
                If LeftPanel(n) IsNot Nothing AndAlso LeftPanel(n).pIndex = iPanel.pIndex + 1 Then
                    Return LeftPanel(n).pHeight = iPanel.pHeight2
                End If
            End If
            If iPanel.pLocation = iLoc.iRight Then
                If RightPanel(n) IsNot Nothing AndAlso RightPanel(n).pIndex = iPanel.pIndex + 1 Then
                    Return RightPanel(n).pHeight = iPanel.pHeight2
                End If
            End If
        Next n
        Return False
    End Function
    Private Function prevPanelSameHeight(iPanel As PanelDims) As Boolean
        ' Mirror of nextPanelSameHeight: compares the previous panel's pHeight2 with this panel's
        ' pHeight; the first panel has no predecessor.
        If iPanel.pIndex = 0 Then Return False
        For n = 0 To UBound(LeftPanel)
            If iPanel.pLocation = iLoc.iLeft Then
                If LeftPanel(n) IsNot Nothing AndAlso LeftPanel(n).pIndex = iPanel.pIndex - 1 Then
                    Return LeftPanel(n).pHeight2 = iPanel.pHeight
                End If
            End If
            If iPanel.pLocation = iLoc.iRight Then
                If RightPanel(n) IsNot Nothing AndAlso RightPanel(n).pIndex = iPanel.pIndex - 1 Then
                    Return RightPanel(n).pHeight2 = iPanel.pHeight
                End If
            End If
        Next n
        Return False
    End Function

    '============================================================================  L E F T ========

    Sub SetLeftObject(grf As Graphics, mp As glsLite, d As m3dPanel.PanelDims)
        ' An angled-wall return gets no glass: its lite is dropped and nothing is drawn.
        If d.pName = "Angled Wall - Return" Then d.glassLite = Nothing : Exit Sub
        ' Declared without a type, so the drawer members below are resolved at run time across the
        ' three drawer classes.
        Dim mo
        ' Each branch calls SetLeftPanelCommon before reading gSeat, gRise or glevel, because that
        ' call runs ApplyLeftDeducts, which fills those fields.
        If isDoubleNotch(d.pType) Then
            mo = New cDrawLeftDbl
            SetLeftPanelCommon(mo, d)
            ' The raw seat values are replaced at once, so the drawer ends up with the deducted
            ' gSeat1 and gSeat2.
            mo.Seat1 = d.pSeat1
            mo.Seat1 = gSeat1
            mo.Seat2 = d.pSeat2
            mo.Seat2 = gSeat2
            mo.Rise1 = gRise1
            ' The second rise and the seat levels are passed raw from the panel, not from the
            ' deducted fields.
            mo.Rise2 = d.pRise2
            mo.LevelSeat1 = dblHOutage(d.levelL2)
            mo.LevelSeat2 = dblHOutage(d.levelL3)
            mo.PlumbRise1 = dblVOutage(d.plumbR1)
            mo.PlumbRise2 = dblVOutage(d.plumbR2)
        ElseIf isNotchPanel(d.pType) Then
            mo = New cDrawLeftNch
            SetLeftPanelCommon(mo, d)
            mo.Seat1 = gSeat1
            mo.Rise1 = gRise1
            mo.LevelSeat1 = glevel2
            mo.PlumbRise1 = dblVOutage(d.plumbR1)
            If isButtressPanel(d.pType) Then    'specific to Atlantic Buttress Panel
                ' Rise and plumb come from the second rise measurement, matching the one-step
                ' shift ApplyLeftDeducts makes for buttresses.
                mo.Rise1 = d.pRise2
                mo.PlumbRise1 = dblVOutage(d.plumbR2)
            End If
        Else
            mo = New cDrawLeftPnl
            SetLeftPanelCommon(mo, d)
            ' Plain panels take taper from the left wall plumb readings, with the bottom taper
            ' reduced by the base deduct.
            mo.TaperHl = d.plumbLD - panelBottomDeduct("L")
            mo.TaperTl = d.plumbLS
        End If
        mo.DrawPanel(grf)
        mp.panel = mo
    End Sub

    ''' <summary>
    ''' Fills the shared g* fields for a left panel and returns edge work through panelEdge.
    ''' Deductions come from miters, wall or butt-glazed joints, the strike option, base and header
    ''' options, door and buttress outages, beauty bars and angled-wall returns, in that order.
    ''' </summary>
    Private Sub ApplyLeftDeducts(d As PanelDims, ByRef panelEdge As edgeWork)
        Dim aWall, aLeft, aRight As Single
        Dim index As Integer = d.pIndex
        aWall = Math.Abs(d.pAngle)
        ' aRight stays 0 for the last panel or an empty slot, so the 90-degree test against it
        ' fails and the 0.125 cut is used.
        If index < UBound(LeftPanel) AndAlso LeftPanel(index + 1) IsNot Nothing Then
            aRight = Math.Abs(LeftPanel(index + 1).pAngle)
        End If

        'outside/inside miters
        Dim rightEdge, leftEdge As Single
        ' Edge amounts are negative and are added to the width. A panel with a next neighbour
        ' loses on both edges; otherwise only a panel at index 2 loses, on its right edge.
        If index < UBound(LeftPanel) And dedOutside Then
            If rMiter = 0 AndAlso aWall = 90 Then rightEdge -= 0.25
            If lMiter = 0 AndAlso aRight = 90 Then leftEdge -= 0.25
            If rMiter = 0 AndAlso Not aWall = 90 Then rightEdge -= 0.125
            If lMiter = 0 AndAlso Not aRight = 90 Then leftEdge -= 0.125
        ElseIf index = 2 And dedOutside Then
            If rMiter = 0 AndAlso aWall = 90 Then rightEdge -= 0.25
            If rMiter = 0 AndAlso Not aWall = 90 Then rightEdge -= 0.125
        End If

        Dim wallRight As Single = panelWallDeduct()
        ' A butt-glazed joint to a neighbour of matching height needs no wall allowance on that
        ' side.
        If nextPanelSameHeight(d) And AtlButtGlazed Then
            wallRight = 0
        End If
        Dim wallLeft As Single = panelWallDeduct()
        ' For the first panel with a right-hinged door and the strike option, the left allowance
        ' becomes -1, adding 1 to the width; without a door it becomes 0.
        If (Not noDoor AndAlso index = 0) And AtlDoorHingeLoc() = iLoc.iDoorRight Then
            If AtlStrikeOpt Then
                wallLeft = panelPolyStrikeDeduct()
            End If
        End If
        If (noDoor AndAlso index = 0) And AtlDoorHingeLoc() = iLoc.iDoorRight Then
            If AtlStrikeOpt Then
                wallLeft = 0
            End If
        End If
        ' This check runs last, so a matching previous panel clears the left allowance even after
        ' the strike rules.
        If prevPanelSameHeight(d) And AtlButtGlazed Then
            wallLeft = 0
        End If
        Dim threshDeduct As Single = panelThresholdDeduct("L")
        Dim bottomDeduct As Single = panelBottomDeduct("L")
        Dim riseDeduct As Single = panelRiseFaceDeduct("L")
        ' Zero unless a full curb is chosen; then it is 0.625 minus the base deduct, e.g. 0.625 -
        ' 0.375 = 0.25 with a threshold base, or 0.5 with no base option.
        Dim riseWidth As Single = panelThresholdDeduct("L") - panelBottomDeduct("L")
        Dim topDeduct As Single = panelTopDeduct()
        Dim outageWidthDed As Single    'added 2/24/2014 for 2 left panels with door jammed across
        ' The first full-height inline left panel absorbs a negative right-wall outage on the
        ' door, which the door deduct leaves out in that case.
        If (DoorPanel IsNot Nothing AndAlso dblVOutage(DoorPanel.plumbRW) < 0) And (index = 0 And isFullheightInline(d.pAngle, d.pType)) Then
            outageWidthDed -= dblVOutage(DoorPanel.plumbRW)
        End If
        ' Buttress panels read their measurements one step over: first seat as width, second seat
        ' as first seat, second rise as first rise.
        If isButtressPanel(d.pType) Then
            gWidth = d.pSeat1
            gSeat1 = d.pSeat2
            gRise1 = d.pRise2
            glevel1 = dblHOutage(d.levelL2)
            glevel2 = dblHOutage(d.levelL3)
        Else
            gWidth = d.pWidth - outageWidthDed
            gRise1 = d.pRise1 - riseWidth
            gSeat1 = d.pSeat1
            gSeat2 = d.pSeat2
            glevel1 = dblHOutage(d.levelL1)
            glevel2 = dblHOutage(d.levelL2)
            glevel3 = dblHOutage(d.levelL3)
        End If
        ' For notched panels the far end's miter, rise and wall allowance go onto the last seat
        ' instead of the width. Plain example: 30 wide, no miters, both allowances 0.5 gives 30 -
        ' 0.5 - 0.5 = 29; with the strike allowance of -1 it gives 30.5.
        If isDoubleNotch(d.pType) Then
            gWidth = rightEdge + gWidth - wallLeft - riseDeduct
            gSeat2 = gSeat2 + leftEdge + riseDeduct - wallRight
        ElseIf isNotchPanel(d.pType) Then
            gWidth = rightEdge + gWidth - wallLeft - riseDeduct
            gSeat1 = gSeat1 + leftEdge + riseDeduct - wallRight
        Else
            gWidth = leftEdge + gWidth + rightEdge - wallLeft - wallRight
        End If
        ' Trapped and beauty-bar deductions apply only to the first panel when there is no door;
        ' BeautyBar2 applies to the last left panel.
        If index = 0 And noDoor And trapped Then gWidth -= Decm(trappedDed) - 1
        If index = 0 And noDoor And BeautyBar Then gWidth -= 0.75
        If d.lastPanelLeft And BeautyBar2 Then gWidth -= 0.75
        ' Buttresses deduct only their base, other panels the threshold deduct, which covers the
        ' full curb; e.g. 84 high under a header on a full curb gives 84 - 0.625 - 0.625 = 82.75.
        If isButtressPanel(d.pType) Then
            gHeight = d.pHeight - bottomDeduct - topDeduct
        Else
            gHeight = d.pHeight - threshDeduct - topDeduct
        End If
        ' A positive outage o narrows an inline buttress by 1 - o; 0.25 narrows it by 0.75.
        If isButtressPanel(d.pType) And isInline(d.pAngle) And dblVOutage(d.plumbR1) > 0 Then 'outage on 1st right panel plumbR1
            gWidth -= 1 - dblVOutage(d.plumbR1)
        ElseIf isFullheightPanel(d.pType) AndAlso index < UBound(LeftPanel) Then
            If LeftPanel(index + 1) IsNot Nothing AndAlso isButtressPanel(LeftPanel(index + 1).pType) Then
                If dblVOutage(LeftPanel(index + 1).plumbR1) < 0 Then 'outage on right panel plumbR1
                    gWidth += dblVOutage(LeftPanel(index + 1).plumbR1)
                End If
            End If
        End If
        ' The first full-height panel also yields to a buttress that starts the right side.
        If index = 0 And isFullheightPanel(d.pType) Then
            If RightPanel(0) IsNot Nothing Then
                If isButtressPanel(RightPanel(0).pType) Then
                    If dblVOutage(RightPanel(0).plumbR1) < 0 Then 'outage on right panel plumbR1
                        gWidth += dblVOutage(RightPanel(0).plumbR1)
                    End If
                End If
            End If
        End If
        ' An adjacent angled-wall return flagged for deduction takes 1 off the width, both for the
        ' next panel on this side and, below, for a first full-height inline panel facing a return
        ' that starts the right side.
        If index < UBound(LeftPanel) AndAlso LeftPanel(index + 1) IsNot Nothing AndAlso LeftPanel(index + 1).pName = "Angled Wall - Return" Then
            If LeftPanel(index + 1).deductForAngledWall Then
                gWidth -= 1
            End If
        End If
        If RightPanel(0) IsNot Nothing AndAlso RightPanel(0).pName = "Angled Wall - Return" Then
            If index = 0 AndAlso isFullheightInline(d) Then
                If RightPanel(0).deductForAngledWall Then
                    gWidth -= 1
                End If
            End If
        End If
        ' Edge work follows the first matching rule: no base option means fully polished, no
        ' header means top polished, and then the free vertical joints (allowance 0 or below)
        ' decide.
        If bottomDeduct = 0.125 Then
            panelEdge = edgeWork.Polished
        ElseIf topDeduct = 0 Then
            panelEdge = edgeWork.Polish_T
        ElseIf wallRight = 0 And wallLeft <= 0 Then
            panelEdge = edgeWork.Polish_2V
        ElseIf wallRight = 0 Then
            panelEdge = edgeWork.Polish_LV
        ElseIf wallLeft <= 0 Then
            panelEdge = edgeWork.Polish_RV
        Else
            panelEdge = edgeWork.Swiped
        End If
    End Sub

    '============================================================================  R I G H T ========
    Sub SetRightObject(grf As Graphics, mp As glsLite, d As PanelDims)
        ' Same structure as SetLeftObject with the right-hand drawers and right-side deducts;
        ' return panels get no glass.
        If d.pName = "Angled Wall - Return" Then d.glassLite = Nothing : Exit Sub
        Dim mo
        If isDoubleNotch(d.pType) Then
            mo = New cDrawRightDbl
            SetRightPanelCommon(mo, d)
            mo.Seat1 = d.pSeat1
            mo.Seat1 = gSeat1
            mo.Seat2 = d.pSeat2
            mo.Seat2 = gSeat2
            mo.Rise1 = gRise1
            mo.Rise2 = d.pRise2
            mo.LevelSeat1 = dblHOutage(d.levelL2)
            mo.LevelSeat2 = dblHOutage(d.levelL3)
            mo.PlumbRise1 = dblVOutage(d.plumbR1)
            mo.PlumbRise2 = dblVOutage(d.plumbR2)
        ElseIf isNotchPanel(d.pType) Then
            mo = New cDrawRightNch
            SetRightPanelCommon(mo, d)
            mo.Seat1 = gSeat1
            mo.Rise1 = gRise1
            mo.LevelSeat1 = glevel2
            mo.PlumbRise1 = dblVOutage(d.plumbR1)
            If isButtressPanel(d.pType) Then    'specific to Atlantic
                mo.Rise1 = d.pRise2
                mo.PlumbRise1 = dblVOutage(d.plumbR2)
            End If
        Else
            mo = New cDrawRightPnl
            SetRightPanelCommon(mo, d)
            ' Right tapers come from the right wall plumb readings, the bottom one reduced by the
            ' right base deduct.
            mo.TaperHR = d.plumbRD - panelBottomDeduct("R")
            mo.TaperTR = d.plumbRS
        End If
        mo.DrawPanel(grf)
        mp.panel = mo
    End Sub

    ''' <summary>
    ''' Mirror of ApplyLeftDeducts: the door outage comes from the door's left wall, the strike rule
    ''' applies beside a left-hinged door, and the roles of the left and right edges swap.
    ''' </summary>
    Private Sub ApplyRightDeducts(d As PanelDims, ByRef panelEdge As edgeWork)
        Dim aWall, aLeft, aRight As Single
        Dim index As Integer = d.pIndex
        aWall = Math.Abs(d.pAngle)
        If index < UBound(RightPanel) AndAlso RightPanel(index + 1) IsNot Nothing Then
            aRight = Math.Abs(RightPanel(index + 1).pAngle)
        End If

        '================= 2 PANELS
        Dim rightEdge, leftEdge As Single
        ' Here the next panel's angle drives the left edge and this panel's angle the right edge;
        ' at index 2 with no neighbour only the left edge is cut, tested against this panel's
        ' angle.
        If index < UBound(RightPanel) And dedOutside Then
            If lMiter = 0 AndAlso aRight = 90 Then leftEdge -= 0.25
            If rMiter = 0 AndAlso aWall = 90 Then rightEdge -= 0.25
            If lMiter = 0 AndAlso Not aRight = 90 Then leftEdge -= 0.125
            If rMiter = 0 AndAlso Not aWall = 90 Then rightEdge -= 0.125
        ElseIf index = 2 And dedOutside Then
            If lMiter = 0 AndAlso aWall = 90 Then leftEdge -= 0.25
            If lMiter = 0 AndAlso Not aWall = 90 Then leftEdge -= 0.125
        End If

        Dim wallRight As Single = panelWallDeduct()
        If nextPanelSameHeight(d) And AtlButtGlazed Then
            wallRight = 0
        End If
        Dim wallLeft As Single = panelWallDeduct()
        ' Strike allowance: -1 with a left-hinged door present, 0 with no door.
        If (Not noDoor AndAlso index = 0) And AtlDoorHingeLoc() = iLoc.iDoorLeft Then
            If AtlStrikeOpt Then
                wallLeft = panelPolyStrikeDeduct()
            End If
        End If
        If (noDoor AndAlso index = 0) And AtlDoorHingeLoc() = iLoc.iDoorLeft Then
            If AtlStrikeOpt Then
                wallLeft = 0
            End If
        End If
        If prevPanelSameHeight(d) And AtlButtGlazed Then
            wallLeft = 0
        End If

        Dim threshDeduct As Single = panelThresholdDeduct("R")
        Dim bottomDeduct As Single = panelBottomDeduct("R")
        Dim riseDeduct As Single = panelRiseFaceDeduct("R")
        Dim riseWidth As Single = panelThresholdDeduct("R") - panelBottomDeduct("R")
        Dim topDeduct As Single = panelTopDeduct()
        Dim outageWidthDed As Single
        ' Takes the negative left-wall outage that the door deduct leaves to a first full-height
        ' inline right panel.
        If (DoorPanel IsNot Nothing AndAlso dblVOutage(DoorPanel.plumbLW) < 0) And (index = 0 And isFullheightInline(d.pAngle, d.pType)) Then
            outageWidthDed -= dblVOutage(DoorPanel.plumbLW)
        End If
        If isButtressPanel(d.pType) Then
            gWidth = d.pSeat1
            gSeat1 = d.pSeat2
            gRise1 = d.pRise2
            glevel1 = dblHOutage(d.levelL2)
            glevel2 = dblHOutage(d.levelL3)
        Else
            gWidth = d.pWidth - outageWidthDed
            gRise1 = d.pRise1 - riseWidth
            gSeat1 = d.pSeat1
            gSeat2 = d.pSeat2
            glevel1 = dblHOutage(d.levelL1)
            glevel2 = dblHOutage(d.levelL2)
            glevel3 = dblHOutage(d.levelL3)
        End If
        ' Notched right panels keep the left-end allowances on the width and move the right-end
        ' ones onto the last seat.
        If isDoubleNotch(d.pType) Then
            gWidth = leftEdge + gWidth - wallLeft - riseDeduct
            gSeat2 = gSeat2 + rightEdge + riseDeduct - wallRight
        ElseIf isNotchPanel(d.pType) Then
            gWidth = leftEdge + gWidth - wallLeft - riseDeduct
            gSeat1 = gSeat1 + rightEdge + riseDeduct - wallRight
        Else
            gWidth = leftEdge + gWidth + rightEdge - wallLeft - wallRight
        End If
        If index = 0 And noDoor And trapped Then gWidth -= Decm(trappedDed) - 1
        If index = 0 And noDoor And BeautyBar Then gWidth -= 0.75
        If d.lastPanelRight And BeautyBar2 Then gWidth -= 0.75
        If isButtressPanel(d.pType) Then
            gHeight = d.pHeight - bottomDeduct - topDeduct
        Else
            gHeight = d.pHeight - threshDeduct - topDeduct
        End If
        If isButtressPanel(d.pType) And isInline(d.pAngle) And dblVOutage(d.plumbR1) > 0 Then 'outage on 1st right panel plumbR1
            gWidth -= 1 - dblVOutage(d.plumbR1)
        ElseIf isFullheightPanel(d.pType) AndAlso index < UBound(RightPanel) Then
            If RightPanel(index + 1) IsNot Nothing AndAlso isButtressPanel(RightPanel(index + 1).pType) Then
                If dblVOutage(RightPanel(index + 1).plumbR1) < 0 Then 'outage on right panel plumbR1
                    gWidth += dblVOutage(RightPanel(index + 1).plumbR1)
                End If
            End If
        End If
        ' The first full-height panel narrows for a buttress that starts the left side.
        If index = 0 And isFullheightPanel(d.pType) AndAlso LeftPanel(0) IsNot Nothing AndAlso isButtressPanel(LeftPanel(0).pType) Then
            If dblVOutage(LeftPanel(0).plumbR1) < 0 Then 'outage on right panel plumbR1
                gWidth += dblVOutage(LeftPanel(0).plumbR1)
            End If
        End If
        If index < UBound(RightPanel) AndAlso RightPanel(index + 1) IsNot Nothing AndAlso RightPanel(index + 1).pName = "Angled Wall - Return" Then
            If RightPanel(index + 1).deductForAngledWall Then
                gWidth -= 1
            End If
        End If
        ' An angled-wall return starting the left side takes 1 off the first full-height inline
        ' right panel when flagged.
        If LeftPanel(0) IsNot Nothing AndAlso LeftPanel(0).pName = "Angled Wall - Return" Then
            If index = 0 AndAlso isFullheightInline(d) Then
                If LeftPanel(0).deductForAngledWall Then
                    gWidth -= 1
                End If
            End If
        End If
        ' Same priority as the left side, but the vertical-polish labels swap: a free right joint
        ' gives Polish_RV here and Polish_LV on the left.
        If bottomDeduct = 0.125 Then
            panelEdge = edgeWork.Polished
        ElseIf topDeduct = 0 Then
            panelEdge = edgeWork.Polish_T
        ElseIf wallRight = 0 And wallLeft <= 0 Then
            panelEdge = edgeWork.Polish_2V
        ElseIf wallRight = 0 Then
            panelEdge = edgeWork.Polish_RV
        ElseIf wallLeft <= 0 Then
            panelEdge = edgeWork.Polish_LV
        Else
            panelEdge = edgeWork.Swiped
        End If

    End Sub

    ''' <summary>
    ''' Runs the left deduct routine, then passes the fresh gWidth, gHeight, glevel1 and chosen edge
    ''' work to SetSidePanel; the g* fields stay set for the caller to read seats and rises.
    ''' </summary>
    Private Sub SetLeftPanelCommon(pnl As Object, d As PanelDims)
        Dim edge As edgeWork
        ApplyLeftDeducts(d, edge)
        SetSidePanel(pnl, d, edge, thisHingeLoc(d), gWidth, gHeight, glevel1)
    End Sub
    ''' <summary>
    ''' Right-side counterpart, with the same ordering requirement.
    ''' </summary>
    Private Sub SetRightPanelCommon(pnl As Object, d As PanelDims)
        Dim edge As edgeWork
        ApplyRightDeducts(d, edge)
        SetSidePanel(pnl, d, edge, thisHingeLoc(d), gWidth, gHeight, glevel1)
    End Sub
End Module
