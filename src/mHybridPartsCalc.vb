Imports QE_Creator.m3dPanel
Imports QE_Creator.mShowerUnit

''' <summary>
''' BOM of the Atl-Hybrid: the Atlantic semi-frameless door parts (door assembly, jambs, strike,
''' curb) and the Pacific panel hardware (channel, clamps, clips), then the glass. A contract price
''' (mContract) replaces the set-up price so that the unit lists at the contract.
''' </summary>
Module mHybridPartsCalc
    ''' <summary>
    ''' These counters collect across setHardwareItems, addChannel and channelCut. clearTmpVar
    ''' resets them to zero before each calculation, and setHardwareItems writes them out as
    ''' quantities only after addChannel and addClamps have run.
    ''' </summary>
    Private screws, setonStop, settingBlock As Integer
    ''' <summary>
    ''' Set in CalculateHybridParts only when hasDoor is true, and read by setDoorItems and
    ''' setHardwareItems; without a door both stay at the zero left by clearTmpVar.
    ''' </summary>
    Private jambHeight, doorWidth As Single

    Private Function setupType() As String
        Return "AHY"
    End Function
    Private Function unitPartNumber() As String
        ' Without a customer the part number is empty, because Customer_Location needs one.
        If customer Is Nothing Then Return ""
        Return prodAbbreviation("ATL-") & setupType() & "-" & Customer_Location(customer) & "-" & PanelCount.ToString & "-" & SerialNum.ToString & "-" & PAC_ColorAbbreviation()
    End Function
    Private Function setupPartNumber() As String
        If customer Is Nothing Then Return ""
        Return "AKD-" & Customer_Location(customer) & "-" & setupType() & "-" & SerialNum.ToString & "-" & PAC_ColorAbbreviation()
    End Function
    Private Function doorPartNumber() As String
        If customer Is Nothing Then Return ""
        Return "AD1-" & Customer_Location(customer) & "-" & setupType() & "-" & SerialNum.ToString & "-" & PAC_ColorAbbreviation()
    End Function
    Private Function unitDescription() As String
        Dim desc As String = "Atl-Hybrid Glass Enclosure "
        ' Any optGlazedKD value other than these three keeps the full-enclosure wording.
        If optGlazedKD = "Door Only" Then desc = "Atl-Hybrid Door Only "
        If optGlazedKD = "Setup Only" Then desc = "Atl-Hybrid Setup Only "
        If optGlazedKD = "Panel Glass Only" Then desc = "Atl-Hybrid Panel Glass Only "
        desc &= ":  " & panelSequence() & "   HT-" & Frac(unitHeight) & " " & optOptionTop & " " & optHDColor & "/" & optGLColor & IIf(optNORREVO, " NORREVO", "")
        Return desc
    End Function

    ''' <summary>
    ''' Clears the module state left by the previous unit. Hardware and DoorAssy(1) must start as
    ''' Nothing, because applyContract exits when Hardware was never built.
    ''' </summary>
    Private Sub clearTmpVar()
        mHeavyPartsCalculation.Hardware = Nothing
        mPacificPartsCalculation.DoorAssy(1) = Nothing
        mHeavyPartsCalculation.hasMissingPart = False
        mPacificPartsCalculation.ComingSoon = ""
        mPacificPartsCalculation.SupplyIssue = ""
        hasRip = False
        screws = 0 : setonStop = 0 : settingBlock = 0
        jambHeight = 0 : doorWidth = 0
    End Sub

    Private Function hasDoor() As Boolean
        ' dbl converts the stored width and height, so a zero or non-positive size counts as no
        ' door even when the glass objects exist.
        Return Not noDoor AndAlso DoorPanel IsNot Nothing AndAlso DoorPanel.glassLite IsNot Nothing AndAlso DoorPanel.glassLite.panel IsNot Nothing _
            AndAlso dbl(DoorPanel.pWidth) > 0 AndAlso dbl(DoorPanel.pHeight) > 0
    End Function
    Private Function withSetup() As Boolean
        Return optGlazedKD = "Complete Unit" OrElse optGlazedKD = "Setup Only"
    End Function

    Public Sub CalculateHybridParts()
        ' The order matters: door and set-up BOMs go into unitBOM before the glass, and
        ' applyContract comes last because it reads the finished unitBOM list price.
        clearTmpVar()
        Dim discount As Single = 1
        ' The discount factor stays 1 when there is no customer; otherwise it comes from the
        ' customer record.
        If customer IsNot Nothing Then discount = customer(10)
        unitBOM = New qeBOM(unitPartNumber(), unitDescription(), discount, "", UnitQty)

        If hasDoor() Then
            ' The jamb runs the door opening, less 1 3/16 under a header and over a full curb.
            jambHeight = DoorPanel.pHeight
            ' The header deduction applies only when the door reaches the full unit height. For a
            ' door 80 high with a header and a full curb, the jamb is 80 - 1.1875 - 1.1875 =
            ' 77.625.
            If atTop = PanelStyles.Header AndAlso DoorPanel.pHeight = DoorPanel.uHeight Then jambHeight -= 1.1875
            If AtlCurbOpt = AtlCurbOpts.Full Then jambHeight -= 1.1875
            ' One inch over the glass width, so 30 gives 31; the dam and sill pieces are cut to
            ' this length.
            doorWidth = DoorPanel.glassLite.panel.PanelWidth + 1
            ' With Setup Only, jambHeight is still computed above because the strike in
            ' setHardwareItems uses it, but no door assembly is built.
            If optGlazedKD = "Complete Unit" OrElse optGlazedKD = "Door Only" Then
                Dim dr As Object = DoorPanel.glassLite.panel
                mPacificPartsCalculation.DoorAssy(1) = New qeBOM(doorPartNumber(), "Atl-Hybrid Semi-Frameless Door Panel  - " & Frac(dr.PanelWidth) & "x" & Frac(dr.PanelHeight), discount)
                setDoorItems()
            End If
        End If
        If withSetup() Then
            mHeavyPartsCalculation.Hardware = New qeBOM(setupPartNumber(), "Atl-Hybrid Hardware (Set-up)", discount)
            setHardwareItems()
        End If
        CustGLs = New qeBOM() {}
        setGlassItems(discount)
        applyContract()
    End Sub

#Region " door "
    Private Function stockLen() As String
        ' Profiles for doors up to 72 come in the short stock length in silver and brushed nickel.
        If dbl(DoorPanel.pHeight) <= 72 AndAlso (optHDColor = "Silver" OrElse optHDColor = "Brushed Nickel") Then Return "144-"
        Return "156-"
    End Function
    Private Function doorBead() As String
        If DoorPanel.glassLite.panel.GlassThick = "3/16" Then Return "V-316SFL-B"
        Return "V-14-B"
    End Function

    Private Sub setDoorItems()
        Dim prc As Double
        Dim door As qeBOM = mPacificPartsCalculation.DoorAssy(1)
        Dim doorHeight As Single = DoorPanel.glassLite.panel.PanelHeight
        Dim msg As String = ""
        ' When the jamb is shorter than the door glass plus 7/8, the jamb gets a cut note. For
        ' glass 76 and jamb 76.5, 76.5 < 76.875, so the note gives a notch at 76.9375.
        If jambHeight < doorHeight + 0.875 Then msg = "**Pre-cut " & Frac(jambHeight + 0.4375) & " notch & trim top to final length"
        addBomItem(door, "E-SHJ-" & stockLen() & colorSuffixAtl(), toFT2(jambHeight), prc, msg, "- " & Frac(jambHeight))
        addBomItem(door, "E-HS-" & stockLen() & colorSuffixAtl(), toFT2(doorHeight), prc, "", "- " & Frac(doorHeight))
        addBomItem(door, "M-CHS", 1, prc, "", "- " & Frac(doorHeight))
        ' The bead quantity is the door height converted by toFT0, and the label shows it in feet.
        Dim beadLen As Single = toFT0(doorHeight)
        addBomItem(door, doorBead(), beadLen, prc, "", "- " & beadLen & "ft")
        addBomItem(door, "M-CHP", 2, prc, "", "", False, "X")
        addBomItem(door, "MH-CHW", 2, prc, "", "", False, "X")
        addBomItem(door, "M-S-SFLRBWS", 2, prc, "", "", False, "X")
        addBomItem(door, "M-PW", 2, prc, "", "", False, "X")
        ' The door sub-BOM is added to the unit only after all of its items are listed.
        unitBOM.AddBom(door, prc)
    End Sub
#End Region

#Region " set-up "
    Private Sub setHardwareItems()
        Dim prc As Double
        Dim hw As qeBOM = mHeavyPartsCalculation.Hardware
        If hasDoor() Then
            ' The strike: the hybrid strike on the glass of the panel beside the door, or the
            ' standard semi-frameless strike jamb at a wall.
            Dim SillGap As Single = IIf(DoorPanel.mHingeLocation = iLoc.iDoorRight, -dblHOutage(DoorPanel.levelL1), dblHOutage(DoorPanel.levelL1))
            ' A panel beside the door takes the hybrid strike on its glass. With no panel there,
            ' the wall strike jamb is used, which also adds 4 set-on stops.
            If strikePanel() IsNot Nothing Then
                addBomItem(hw, "M-P-HYBRIDSTRIKE", 1, prc, "", "- " & Frac(jambHeight + SillGap) & " w/1.5"" mag & bulb seals")
                addBomItem(hw, "M-SFLBSW", 2, prc, "", "- insert in Hybrid Strike")
                addBomItem(hw, "M-SFLM1.5W", 1, prc, "", "- insert in Hybrid Strike")
            Else
                addBomItem(hw, "E-SJSFL-" & stockLen() & colorSuffixAtl(), toFT2(jambHeight), prc, "", "- " & Frac(jambHeight + SillGap) & " w/3"" mag & bulb seals")
                addBomItem(hw, "M-SFLBSW", 2, prc, "", "- insert in Strike")
                addBomItem(hw, "M-SFLM3W", 1, prc, "", "- insert in Strike")
                setonStop += 4
            End If
            addBomItem(hw, "M-P-14DS", 0.3, prc, "", "- " & Frac(DoorPanel.glassLite.panel.PanelWidth + 0.5625))
            If AtlCurbOpt = AtlCurbOpts.Dam Then addBomItem(hw, "E-HMT-144-" & colorSuffixAtl(), 3, prc, "", "- " & Frac(doorWidth))
            If AtlCurbOpt = AtlCurbOpts.Full Then
                addBomItem(hw, "E-HEF-" & stockLen() & colorSuffixAtl(), toFT2(DoorPanel.pWidth), prc, "", "- " & Frac(DoorPanel.pWidth) & " BASE w/Weep Holes")
                addBomItem(hw, "E-SF-126-" & colorSuffixAtl(), toFT2(doorWidth), prc, "", "- " & Frac(doorWidth))
            End If
            ' An empty handle part means neither the handle nor its matching part is listed.
            Dim hd As String = mPacificPartsCalculation.HandlePart(optHandle)
            If hd <> "" Then
                addBomItem(hw, hd, 1, prc)
                addBomItem(hw, "M-SFLSP-" & colorSuffixAtl(), 1, prc)
            End If
            ' Each door adds 8 screws and 4 more set-on stops. At a wall strike the stops total 8.
            screws += 8
            setonStop += 4
        End If
        If curbLeveler Then
            ' The beauty bar under the unit is ripped from 0 to the leveler value.
            Dim riplen As Single = LevelOpening(IIf(DoorPanel Is Nothing, 0, DoorPanel.pWidth))
            hasRip = True
            addBomItem(hw, "E-BB-144-" & colorSuffixAtl(), toFT2(riplen), prc, $" **Rip Beauty Bar 0 to {curbLevelVal} as Curb Leveler", "- " & Frac(riplen))
        End If
        If atTop = PanelStyles.Header Then
            Dim hLen As Single = LevelOpening(IIf(DoorPanel Is Nothing, 0, DoorPanel.pWidth))
            addBomItem(hw, "E-HE-3/8-" & colorSuffixAtl(), toFT2(hLen), prc, "", "- " & Frac(hLen))
            ' One set-on stop per panel plus one, so 3 panels add 4.
            setonStop += PanelCount() + 1
        End If

        ' These must run before the screw and setting-block lines, because channelCut adds 3
        ' screws per piece and addChannel adds setting blocks.
        addChannel(hw, prc)
        addClamps(hw, prc)

        Dim q18SM As Integer = count18SM(True)
        Dim q24SM As Integer = count24SM(True)
        Dim q24BTB As Integer = count24BTB(True)
        addBomItem(hw, "HA-18SMTB" & colorSuffixAtl(True), q18SM, prc)
        addBomItem(hw, "HA-24SMTB" & colorSuffixAtl(True), q24SM, prc)
        addBomItem(hw, "HA-24BTBSW" & colorSuffixAtl(True), q24BTB, prc)

        addBomItem(hw, "M-A-BA", screws, prc)
        addBomItem(hw, "M-S-ES", screws, prc)
        addBomItem(hw, "M-S-STHS", setonStop, prc)
        If optSettingBlock <> settingBlocks.None Then
            ' One Quarter uses the 14 block; any other style except None uses the 18 block.
            addBomItem(hw, IIf(optSettingBlock = settingBlocks.oneQuarter, "M-SB-14", "M-SB-18"), settingBlock, prc)
        End If
        unitBOM.AddBom(hw, prc)
    End Sub

    ''' <summary>
    ''' The panel the door closes on: the first panel on the handle side.
    ''' </summary>
    Private Function strikePanel() As PanelDims
        ' The strike side is opposite the hinge: right hinge gives the first left panel, otherwise
        ' the first right panel. Either may be Nothing.
        If DoorPanel.mHingeLocation = iLoc.iDoorRight Then Return LeftPanel(0)
        Return RightPanel(0)
    End Function

    ''' <summary>
    ''' U-channel for panels set in Hi or Low channel: one piece per panel along the bottom (and the
    ''' top with a Hi channel top), and one up the wall at the outermost panel of each side. Two
    ''' setting blocks go under each panel standing in channel.
    ''' </summary>
    Private Sub addChannel(hw As qeBOM, ByRef prc As Double)
        ' With Plus4SqCut every glass length gets 4 inches before it is cut, so a 30 panel gives a
        ' 34 piece.
        Dim add As Single = IIf(ChannelFab = chanFab.Plus4SqCut, 4, 0)
        For Each side In {LeftPanel, RightPanel}
            For i As Integer = 0 To UBound(side)
                Dim p As PanelDims = side(i)
                If p Is Nothing OrElse p.glassLite Is Nothing OrElse p.glassLite.panel Is Nothing Then Continue For
                Dim gp As Object = p.glassLite.panel
                ' channelCut ignores styles other than Hi or Low, so this bottom call and the top
                ' and wall calls below do nothing for other styles.
                channelCut(hw, prc, atBtm, p.pThick, gp.PanelWidth + add)
                If atBtm = PanelStyles.Hi OrElse atBtm = PanelStyles.Low Then settingBlock += 2
                If atTop = PanelStyles.Hi Then channelCut(hw, prc, atTop, p.pThick, gp.PanelWidth + add)
                ' The last-panel flag is read from the panel's own side.
                Dim last As Boolean = IIf(p.pLocation = iLoc.iLeft, p.lastPanelLeft, p.lastPanelRight)
                ' The wall piece runs the glass height of the outermost panel, not the opening
                ' height.
                If last Then channelCut(hw, prc, atWall, p.pThick, gp.PanelHeight + add)
            Next
        Next
    End Sub
    Private Sub channelCut(hw As qeBOM, ByRef prc As Double, style As PanelStyles, thick As Single, len As Single)
        If style <> PanelStyles.Hi AndAlso style <> PanelStyles.Low Then Exit Sub
        ' A zero or negative length adds no piece and no screws.
        If len <= 0 Then Exit Sub
        addBomItem(hw, mPacificPartsCalculation.channelPart(thick, style), toFT2(len), prc, "", "- " & Frac(len))
        screws += 3
    End Sub

    Private Sub addClamps(hw As qeBOM, ByRef prc As Double)
        ' The total clamp count is split. Wall-specific clamps are taken out of qty so the
        ' standard clamp gets the remainder: with 8 in total and 2 at the wall, the unit lists 2
        ' wall clamps and 6 standard.
        Dim qty As Integer = countGTWclamps()
        Dim qHDWall As Integer = countHDGTWclampsAtWall()
        Dim qWall As Integer = countGTWclampsAtWall()
        Dim c As String = colorSuffixAtl(True)
        ' Beveled hinge faces list every clamp as the beveled type, with no wall split.
        If HngFace = HingeFaces.Beveled Then
            addBomItem(hw, "C-BGTW-" & c, qty, prc)
        Else
            If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Or optGTW = GTWOptions.HD_Offset2H Then
                qty -= qHDWall
                addBomItem(hw, "C-HDGTW-" & c, qHDWall, prc)
            ElseIf optGTW = GTWOptions.HD_Offset1H_hngSideOnly Or optGTW = GTWOptions.HD_Offset1H Then
                qty -= qHDWall
                addBomItem(hw, "C-WM-" & c, qHDWall, prc)
            ElseIf optGTW = GTWOptions.Offset2x2_Wall Then
                qty -= qWall
                addBomItem(hw, "C-GTWWSL-" & c, qWall, prc)
            ElseIf optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                ' Here every clamp becomes the wall type, and the standard line below is listed
                ' with quantity 0.
                addBomItem(hw, "C-GTWWSL-" & c, qty, prc)
                qty = 0
            End If
            addBomItem(hw, "C-GTW-" & c, qty, prc)
        End If
        addBomItem(hw, "C-TGOF90-" & c, countGTG90clamps(), prc)
        addBomItem(hw, IIf(optCompressClip, "C-NFCLAMP-", "C-NFCLIP-") & c, countGTWclips(), prc)
    End Sub
#End Region

#Region " glass "
    Private Sub setGlassItems(discount As Single)
        Dim loc As String = Customer_Location(customer)
        ' Door glass is typed HingeDoor before pricing. Stock doors go through the heavy
        ' calculation; others are priced as "D" lites with the customer's discount.
        If hasDoor() AndAlso optGlazedKD <> "Setup Only" AndAlso optGlazedKD <> "Panel Glass Only" Then
            DoorPanel.glassLite.gType = gTypes.HingeDoor
            If DoorPanel.glassLite.panel.StockDoor Then
                mHeavyPartsCalculation.setGlassItems(DoorPanel.glassLite)
            Else
                mPacificPartsCalculation.setGlassItems("D", loc, DoorPanel.glassLite, discount, "", 1)
            End If
        End If
        ' Setup Only and Door Only carry no panel glass, so the loop is skipped.
        If optGlazedKD = "Setup Only" OrElse optGlazedKD = "Door Only" Then Exit Sub
        For Each side In {LeftPanel, RightPanel}
            For i As Integer = 0 To UBound(side)
                If side(i) Is Nothing OrElse side(i).glassLite Is Nothing OrElse side(i).glassLite.panel Is Nothing Then Continue For
                ' The type match is exact. A panel class not listed here keeps whatever gType it
                ' already has.
                Dim t As Type = side(i).glassLite.panel.GetType
                If t Is GetType(cDrawLeftPnl) Then side(i).glassLite.gType = gTypes.LeftPanel
                If t Is GetType(cDrawLeftNch) Then side(i).glassLite.gType = gTypes.LeftNotch
                If t Is GetType(cDrawLeftDbl) Then side(i).glassLite.gType = gTypes.LeftDouble
                If t Is GetType(cDrawRightPnl) Then side(i).glassLite.gType = gTypes.RightPanel
                If t Is GetType(cDrawRightNch) Then side(i).glassLite.gType = gTypes.RightNotch
                If t Is GetType(cDrawRightDbl) Then side(i).glassLite.gType = gTypes.RightDouble
                mPacificPartsCalculation.setGlassItems("P", loc, side(i).glassLite, discount, "", 1)
            Next
        Next
    End Sub
#End Region

    ''' <summary>
    ''' A contract that matches this unit (mContract) sets its list price: the set-up carries what
    ''' the contract leaves after the door and glass.
    ''' </summary>
    Private Sub applyContract()
        ' Only a complete unit with a set-up BOM can take a contract price.
        If mHeavyPartsCalculation.Hardware Is Nothing OrElse optGlazedKD <> "Complete Unit" Then Exit Sub
        Dim c As Single() = lookupContract(frmHybrid)
        ' A first value of zero or less means no contract matched, and prices stay as set.
        If c(0) <= 0 Then Exit Sub
        ' The other parts are the per-unit list less the set-up. For a list of 3000 at Qty 2 with
        ' set-up 400, others = 1500 - 400 = 1100. A contract of 1800 sets the set-up to 700, and a
        ' contract of 1000 would clamp it to 0.
        Dim others As Double = unitBOM.BomListPrice / unitBOM.Qty - mHeavyPartsCalculation.Hardware.ListPrice
        mHeavyPartsCalculation.Hardware.ListPrice = Math.Max(c(0) - others, 0)
        ' The set-up instruction carries the second contract value, so the BOM shows which
        ' contract applied.
        mHeavyPartsCalculation.Hardware.instruction = "Contract " & c(1)
    End Sub
End Module
