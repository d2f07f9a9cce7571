Imports QE_Creator.m3dPanel
Imports QE_Creator.mShowerUnit

''' <summary>
''' BOM of the Car-Hybrid: the Caribbean door (hinges, hinge jamb, poly strike, curb) with the
''' Pacific frameless 3/8 panels (channel, header, clamps, clips), then the glass, priced by the
''' parts' list prices as the Atl-Hybrid is.
''' </summary>
Module mCarHybridPartsCalc
    ''' <summary>
    ''' Running counts of screws, setting stops and setting blocks, added to by setHardwareItems,
    ''' addChannel and channelCut and billed at the end of setHardwareItems; clearTmpVar zeroes them
    ''' so a second calculation does not add onto the first.
    ''' </summary>
    Private screws, setonStop, settingBlock As Integer
    ''' <summary>
    ''' Set by CalculateCarHybridParts only when there is a door, and read by setHardwareItems for
    ''' the strike items; it stays 0 without a door.
    ''' </summary>
    Private jambHeight As Single

    Private Function setupType() As String
        Return "CHY"
    End Function
    Private Function unitPartNumber() As String
        If customer Is Nothing Then Return ""
        ' Dash-joined segments: product prefix, CHY, customer location, panel count, serial number
        ' and colour abbreviation; with no customer the part number is empty.
        Return prodAbbreviation("CAR-") & setupType() & "-" & Customer_Location(customer) & "-" & PanelCount.ToString & "-" & SerialNum.ToString & "-" & PAC_ColorAbbreviation()
    End Function
    Private Function setupPartNumber() As String
        If customer Is Nothing Then Return ""
        Return "CKD-" & Customer_Location(customer) & "-" & setupType() & "-" & SerialNum.ToString & "-" & PAC_ColorAbbreviation()
    End Function
    Private Function doorPartNumber() As String
        If customer Is Nothing Then Return ""
        Return "CD1-" & Customer_Location(customer) & "-" & setupType() & "-" & SerialNum.ToString & "-" & PAC_ColorAbbreviation()
    End Function
    Private Function unitDescription() As String
        Return "Car-Hybrid Glass Enclosure  :  " & panelSequence() & "   HT-" & Frac(unitHeight) & " " & optOptionTop & " " & optHDColor & "/" & optGLColor & IIf(optNORREVO, " NORREVO", "")
    End Function

    ''' <summary>
    ''' Clears everything a previous run left in the module and shared BOM state;
    ''' CalculateCarHybridParts must call it first or counts and flags carry over.
    ''' </summary>
    Private Sub clearTmpVar()
        Hardware = Nothing
        DoorAssy(1) = Nothing
        hasMissingPart = False
        ComingSoon = ""
        SupplyIssue = ""
        hasRip = False
        screws = 0 : setonStop = 0 : settingBlock = 0
        jambHeight = 0
    End Sub

    'STARTS CALCULATION
    ''' <summary>
    ''' Rebuilds the unit BOM. The options offer only a complete unit: door, set-up and glass.
    ''' </summary>
    Public Sub CalculateCarHybridParts()
        clearTmpVar()
        Dim discount As Single = 1
        ' Without a customer the discount factor stays 1; otherwise it comes from the customer's
        ' field 10.
        If customer IsNot Nothing Then discount = customer(10)
        unitBOM = New qeBOM(unitPartNumber(), unitDescription(), discount, "", UnitQty)
        If hasCarDoor() Then
            ' The jamb runs the door opening, less 1 3/16 under a header (a full-height door) and
            ' over a full curb.
            jambHeight = DoorPanel.pHeight
            ' Example: a 72 high door with uHeight 72 under a header gives 72 - 1.1875 = 70.8125,
            ' and a full curb takes another 1.1875, leaving 69.625.
            If atTop = PanelStyles.Header AndAlso DoorPanel.pHeight = DoorPanel.uHeight Then jambHeight -= 1.1875
            If AtlCurbOpt = AtlCurbOpts.Full Then jambHeight -= 1.1875
            Dim dr As Object = DoorPanel.glassLite.panel
            Dim prc As Double
            DoorAssy(1) = New qeBOM(doorPartNumber(), "Car-Hybrid Door Panel  - " & Frac(dr.PanelWidth) & "x" & Frac(dr.PanelHeight), discount)
            ' prc starts at 0, goes through setCarDoorItems and is then handed to AddBom with the
            ' door assembly.
            setCarDoorItems(DoorAssy(1), jambHeight, prc, False)
            unitBOM.AddBom(DoorAssy(1), prc)
        End If
        ' Hardware is built after the door block so that jambHeight is already set for the strike
        ' items; the glass comes last.
        Hardware = New qeBOM(setupPartNumber(), "Car-Hybrid Hardware (Set-up)", discount)
        setHardwareItems()
        CustGLs = {}
        setGlassItems(discount)
    End Sub

    Private Sub setHardwareItems()
        Dim prc As Double
        If hasCarDoor() Then
            setCarStrikeItems(Hardware, jambHeight, prc, False)
            If AtlCurbOpt = AtlCurbOpts.Full Then
                ' The 144 extrusion is used only when the door is 72 or less high and the hardware
                ' colour is Silver or Brushed Nickel; every other case takes 156. Length is the
                ' door width converted with toFT2.
                addBomItem(Hardware, "E-HEF-" & IIf(dbl(DoorPanel.pHeight) <= 72 AndAlso (optHDColor = "Silver" OrElse optHDColor = "Brushed Nickel"), "144-", "156-") & colorSuffixAtl(),
                           toFT2(DoorPanel.pWidth), prc, "", "- " & Frac(DoorPanel.pWidth) & " BASE w/Weep Holes")
                addBomItem(Hardware, "E-SF-126-" & colorSuffixAtl(), toFT2(DoorPanel.pWidth), prc, "", "- " & Frac(DoorPanel.pWidth))
            End If
            ' Each door adds 8 screws and 4 setting stops to the running counts.
            screws += 8
            setonStop += 4
        End If
        If curbLeveler Then
            ' Without a door the opening is levelled from "0" rather than the door width.
            Dim riplen As Single = LevelOpening(If(DoorPanel Is Nothing, "0", CStr(DoorPanel.pWidth)))
            hasRip = True
            addBomItem(Hardware, "E-BB-144-" & colorSuffixAtl(), toFT2(riplen), prc, $" **Rip Beauty Bar 0 to {curbLevelVal} as Curb Leveler", "- " & Frac(riplen))
        End If
        If atTop = PanelStyles.Header Then
            Dim hLen As Single = LevelOpening(If(DoorPanel Is Nothing, "0", CStr(DoorPanel.pWidth)))
            addBomItem(Hardware, "E-HE-3/8-" & colorSuffixAtl(), toFT2(hLen), prc, "", "- " & Frac(hLen))
            ' The header adds one stop more than the panel count, so 2 panels give 3 stops.
            setonStop += PanelCount() + 1
        End If

        addChannel(prc)
        addClamps(prc)
        addBomItem(Hardware, "HA-18SMTB" & colorSuffixAtl(True), count18SM(True), prc)
        addBomItem(Hardware, "HA-24SMTB" & colorSuffixAtl(True), count24SM(True), prc)
        addBomItem(Hardware, "HA-24BTBSW" & colorSuffixAtl(True), count24BTB(True), prc)

        addBomItem(Hardware, "M-A-BA", screws, prc)
        addBomItem(Hardware, "M-S-ES", screws, prc)
        addBomItem(Hardware, "M-S-STHS", setonStop, prc)
        ' No setting-block line is written for None; the quarter option takes M-SB-14 and any
        ' other option M-SB-18, in the quantity addChannel counted.
        If optSettingBlock <> settingBlocks.None Then
            addBomItem(Hardware, IIf(optSettingBlock = settingBlocks.oneQuarter, "M-SB-14", "M-SB-18"), settingBlock, prc)
        End If
        unitBOM.AddBom(Hardware, prc)
    End Sub

    ''' <summary>
    ''' U-channel for panels set in Hi or Low channel: one piece per panel along the bottom (and the
    ''' top with a Hi channel top), one up the wall at the outermost panel of each side, three
    ''' screws a piece and two setting blocks under each panel standing in channel.
    ''' </summary>
    Private Sub addChannel(ByRef prc As Double)
        ' With Plus4SqCut every channel piece is cut 4 longer than the lite edge, so a 30 wide
        ' panel gives a 34 piece.
        Dim add As Single = IIf(ChannelFab = chanFab.Plus4SqCut, 4, 0)
        For Each side In {LeftPanel, RightPanel}
            For i As Integer = 0 To UBound(side)
                Dim p As PanelDims = side(i)
                ' Empty slots are skipped; after a reset each side array has three slots, and
                ' unused ones may hold Nothing.
                If p Is Nothing OrElse p.glassLite Is Nothing OrElse p.glassLite.panel Is Nothing Then Continue For
                Dim gp As Object = p.glassLite.panel
                channelCut(atBtm, p.pThick, gp.PanelWidth + add, prc)
                ' Two blocks per panel whenever the bottom is Hi or Low channel.
                If atBtm = PanelStyles.Hi OrElse atBtm = PanelStyles.Low Then settingBlock += 2
                If atTop = PanelStyles.Hi Then channelCut(atTop, p.pThick, gp.PanelWidth + add, prc)
                ' The wall piece goes only on the panel marked last on its own side, using the
                ' left flag for left panels and the right flag otherwise.
                Dim last As Boolean = IIf(p.pLocation = iLoc.iLeft, p.lastPanelLeft, p.lastPanelRight)
                If last Then channelCut(atWall, p.pThick, gp.PanelHeight + add, prc)
            Next
        Next
    End Sub
    Private Sub channelCut(style As PanelStyles, thick As Single, len As Single, ByRef prc As Double)
        ' Styles other than Hi or Low, and lengths of zero or less, add nothing, so callers can
        ' pass any top, bottom or wall style.
        If style <> PanelStyles.Hi AndAlso style <> PanelStyles.Low Then Exit Sub
        If len <= 0 Then Exit Sub
        addBomItem(Hardware, channelPart(thick, style), toFT2(len), prc, "", "- " & Frac(len))
        screws += 3
    End Sub

    ''' <summary>
    ''' Glass-to-wall clamps by the clamp option, 90 degree glass-to-glass clamps and the clips.
    ''' </summary>
    Private Sub addClamps(ByRef prc As Double)
        ' qty is the total glass-to-wall clamp count; the wall-specific types below take part of
        ' it and the rest stay plain C-GTW.
        Dim qty As Integer = countGTWclamps()
        Dim qHDWall As Integer = countHDGTWclampsAtWall()
        Dim qWall As Integer = countGTWclampsAtWall()
        Dim c As String = colorSuffixAtl(True)
        ' Beveled hinge faces take beveled clamps for the whole count, whatever optGTW says.
        If HngFace = HingeFaces.Beveled Then
            addBomItem(Hardware, "C-BGTW-" & c, qty, prc)
        Else
            ' Example: 6 clamps with 2 at the wall give 2 C-HDGTW and 4 C-GTW.
            If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Or optGTW = GTWOptions.HD_Offset2H Then
                qty -= qHDWall
                addBomItem(Hardware, "C-HDGTW-" & c, qHDWall, prc)
            ElseIf optGTW = GTWOptions.HD_Offset1H_hngSideOnly Or optGTW = GTWOptions.HD_Offset1H Then
                qty -= qHDWall
                addBomItem(Hardware, "C-WM-" & c, qHDWall, prc)
            ElseIf optGTW = GTWOptions.Offset2x2_Wall Then
                qty -= qWall
                addBomItem(Hardware, "C-GTWWSL-" & c, qWall, prc)
            ElseIf optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                ' With Offset2x2_Wall_Btm every clamp becomes C-GTWWSL, so the C-GTW line below
                ' gets 0.
                addBomItem(Hardware, "C-GTWWSL-" & c, qty, prc)
                qty = 0
            End If
            addBomItem(Hardware, "C-GTW-" & c, qty, prc)
        End If
        addBomItem(Hardware, "C-TGOF90-" & c, countGTG90clamps(), prc)
        ' The compress-clip option swaps clips for clamps at the same count.
        addBomItem(Hardware, IIf(optCompressClip, "C-NFCLAMP-", "C-NFCLIP-") & c, countGTWclips(), prc)
    End Sub

    ''' <summary>
    ''' The door lite and each panel lite, priced from their glass and fabrication lines.
    ''' </summary>
    Private Sub setGlassItems(discount As Single)
        Dim loc As String = Customer_Location(customer)
        If hasCarDoor() Then
            ' The door lite is typed HingeDoor and priced under "D", while panels go under "P".
            DoorPanel.glassLite.gType = gTypes.HingeDoor
            mPacificPartsCalculation.setGlassItems("D", loc, DoorPanel.glassLite, discount, "", 1)
        End If
        For Each side In {LeftPanel, RightPanel}
            For i As Integer = 0 To UBound(side)
                If side(i) Is Nothing OrElse side(i).glassLite Is Nothing OrElse side(i).glassLite.panel Is Nothing Then Continue For
                ' The panel's glass type is set before its glass and fabrication lines are priced.
                mAtlanticPartsCalc.setPanelGlassType(side(i))
                mPacificPartsCalculation.setGlassItems("P", loc, side(i).glassLite, discount, "", 1)
            Next
        Next
    End Sub
End Module
