Partial Module mAtlanticPartsCalc
    Private _H_Post As List(Of cutInfo)
    Private _AD_Post As List(Of cutInfo)
    Private _35_Post As List(Of cutInfo)
    Private _90_Snap As List(Of cutInfo)
    Private _S_Jamb As List(Of cutInfo)
    Private _S_Fill As List(Of cutInfo)

    ''' <summary>
    ''' Shop text for a miter value: "", "0", "90H" and "-90H" are square cuts and give "". A
    ''' negative angle becomes "Reverse" plus its magnitude; a trailing H or V is kept.
    ''' </summary>
    Private Function miterInstruction(ByVal val As String) As String
        If val = "" Or val = "0" Or val = "90H" Or val = "-90H" Or IsNothing(val) Then Return ""
        Dim h As Single = 0
        Dim x As String = ""
        If Right(val, 1) = "H" Or Right(val, 1) = "V" Then
            h = Left(val, Len(val) - 1)
            x = Right(val, 1)
        Else
            h = CSng(val)
        End If
        Return IIf(h < 0, "Reverse ", "") & Frac(Math.Abs(h)) & x & " deg"
    End Function

#Region " neighbouring panels "
    Private Function sidePanel(panel As PanelDims, offset As Integer) As PanelDims
        If panel Is Nothing Then Return Nothing
        Dim i As Integer = panel.pIndex + offset
        If i < 0 Or i > 2 Then Return Nothing
        If panel.pLocation = iLoc.iLeft Then Return LeftPanel(i)
        Return RightPanel(i)
    End Function
    Private Function doorSidePanel(loc As iLoc) As PanelDims
        Return IIf(loc = iLoc.iLeft, LeftPanel(0), RightPanel(0))
    End Function

    Private Function nextToDoorIsReturn(loc As iLoc) As Boolean
        Dim p = doorSidePanel(loc)
        Return p IsNot Nothing AndAlso p.pAngle <> 0
    End Function
    Private Function nextToDoorIsInline(loc As iLoc) As Boolean
        Dim p = doorSidePanel(loc)
        Return p IsNot Nothing AndAlso p.pAngle = 0
    End Function
    Private Function nextToDoorIsFullHeight(loc As iLoc) As Boolean
        Dim p = doorSidePanel(loc)
        Return p IsNot Nothing AndAlso isFullheightPanel(p.pType)
    End Function
    ''' <summary>
    ''' The panel beside the door is an angled wall return (panel type AngledWall).
    ''' </summary>
    Private Function nextToDoorIsAngWallRtn(loc As iLoc) As Boolean
        Dim p = doorSidePanel(loc)
        Return p IsNot Nothing AndAlso p.pType = panelTypes.AngledWall
    End Function

    Private Function nextPanelIsReturn(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso n.pAngle <> 0
    End Function
    Private Function nextPanelIsInline(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso n.pAngle = 0
    End Function
    Private Function nextPanelIsFullHeight(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso isFullheightPanel(n.pType)
    End Function
    Private Function nextPanelIsAngWallRtn(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso n.pType = panelTypes.AngledWall
    End Function
    Private Function nextPanelIsADJ(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso n.pADJ
    End Function
    Private Function prevPanelIsFullHeight(panel As PanelDims) As Boolean
        Dim p = sidePanel(panel, -1)
        Return p IsNot Nothing AndAlso isFullheightPanel(p.pType)
    End Function
    ''' <summary>
    ''' The previous panel's second height meets this panel's height.
    ''' </summary>
    Private Function prevPanelIsSameHeight(panel As PanelDims) As Boolean
        Dim p = sidePanel(panel, -1)
        Return p IsNot Nothing AndAlso panel.pHeight = p.pHeight2
    End Function
    ''' <summary>
    ''' This panel's second height meets the next panel's height; a notch panel never does.
    ''' </summary>
    Private Function nextPanelIsSameHeight(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso panel.pHeight2 = n.pHeight AndAlso Not isNotchPanel(panel.pType)
    End Function
#End Region

#Region " extrusions "
    ''' <summary>
    ''' Stock length code of the Atlantic profiles: doors up to 72 take the short length in silver
    ''' and brushed nickel, as the Gulf's wall jamb, everything else the long one.
    ''' </summary>
    Private Function stockLen() As String
        Dim h As Single = 0
        If DoorPanel IsNot Nothing Then h = dbl(DoorPanel.pHeight)
        If h <= 72 AndAlso (optHDColor = "Silver" OrElse optHDColor = "Brushed Nickel") Then Return "144-"
        Return "156-"
    End Function
    ''' <summary>Header and full curb base (threshold with weep holes).</summary>
    Private Function E_HEF() As String
        Return "E-HEF-" & stockLen()
    End Function
    ''' <summary>Channel H post between panels.</summary>
    Private Function E_CHP() As String
        Return "E-CHP-" & stockLen()
    End Function
    ''' <summary>Wall jamb.</summary>
    Private Function E_WJ() As String
        Return "E-WJ-" & stockLen()
    End Function
    ''' <summary>Strike/hinge jamb of the door.</summary>
    Friend Function E_SHJ() As String
        Return "E-SHJ-" & stockLen()
    End Function
    ''' <summary>Hinge stile of the door.</summary>
    Private Function E_HS() As String
        Return "E-HS-" & stockLen()
    End Function
    ''' <summary>Strike jamb filler of the framed door.</summary>
    Private Function E_SJF() As String
        Return "E-SJF-" & stockLen()
    End Function
    ''' <summary>Strike jamb of the semi-frameless door.</summary>
    Private Function E_SJSFL() As String
        Return "E-SJSFL-" & stockLen()
    End Function
    ''' <summary>Magnetic strike stile of the framed door.</summary>
    Private Function E_MGSCH() As String
        Return "E-MGSCH-" & stockLen()
    End Function
#End Region

#Region " unit, set-up and door part numbers "
    Private Function setupType() As String
        If AtlDoorOpt = AtlDoorOpts.Framed Then Return "AFR"
        If AtlDoorOpt = AtlDoorOpts.FramedCP Then Return "AFC"
        If AtlDoorOpt = AtlDoorOpts.SemiFL Then Return "ASF"
        If AtlDoorOpt = AtlDoorOpts.SemiFLCP Then Return "ASC"
        Return "AFR"
    End Function
    Private Function unitPartNumber() As String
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
        Dim door As String = IIf(noDoor, "Panels", atlDoorName())
        Dim desc As String = door & " Atlantic Glass Enclosure "
        If optGlazedKD = "Glazed Door KD Panel" Then desc = door & " Atlantic Glazed Door KD Panel "
        If optGlazedKD = "KD Door KD Panel" Then desc = door & " Atlantic KD Door KD Panel "
        If optGlazedKD = "Door Only" Then desc = door & " Atlantic Door Only "
        If optGlazedKD = "Setup Only" Then desc = door & " Atlantic Setup Only "
        If optGlazedKD = "Panel Glass Only" Then desc = "Atlantic Panel Glass Only "
        Dim colors As String = optHDColor & "/" & optGLColor & IIf(optNORREVO, " NORREVO", "")
        If optGlazedKD = "KD Door KD Panel" Or optGlazedKD = "Setup Only" Then colors = optHDColor
        Return desc & " :  " & panelSequence() & "   HT-" & Frac(doorHeight) & " " & colors
    End Function
    Private Function atlDoorName() As String
        If AtlDoorOpt = AtlDoorOpts.Framed Then Return "Framed"
        If AtlDoorOpt = AtlDoorOpts.FramedCP Then Return "Framed C-Pull"
        If AtlDoorOpt = AtlDoorOpts.SemiFL Then Return "Semi-FL"
        If AtlDoorOpt = AtlDoorOpts.SemiFLCP Then Return "Semi-FL C-Pull"
        Return ""
    End Function
#End Region

    ''' <summary>
    ''' The cut lists and counters only ever grow while the routines run, so they are emptied
    ''' before each calculation.
    ''' </summary>
    Private Sub clearCutLists()
        headers = New List(Of cutInfo)
        tholds = New List(Of cutInfo)
        _H_Post = New List(Of cutInfo)
        _AD_Post = New List(Of cutInfo)
        _35_Post = New List(Of cutInfo)
        _90_Snap = New List(Of cutInfo)
        _S_Jamb = New List(Of cutInfo)
        _S_Fill = New List(Of cutInfo)
        _B_Thold = New List(Of cutInfo)
        _W_Jamb = New List(Of cutInfo)
        bracket90 = 0 : bracket135 = 0 : bracketAdj = 0
        vinyl_H = 0 : vinyl_V14 = 0 : vinyl_V36 = 0
        screws = 0
        settingBlock_14 = 0 : settingBlock_18 = 0
        switchto_BTH_L = False : switchto_BTH_R = False
        capLength = 0
        hasRip = False
    End Sub
    Private Sub clearTmpVar()
        Hardware = Nothing
        DoorAssy(1) = Nothing
        hasMissingPart = False
        ComingSoon = ""
        SupplyIssue = ""
        clearCutLists()
    End Sub

    Private Function hasDoor() As Boolean
        Return Not noDoor AndAlso DoorPanel IsNot Nothing AndAlso DoorPanel.glassLite IsNot Nothing AndAlso DoorPanel.glassLite.panel IsNot Nothing _
            AndAlso dbl(DoorPanel.pWidth) > 0 AndAlso dbl(DoorPanel.pHeight) > 0
    End Function

    'STARTS CALCULATION
    ''' <summary>
    ''' Rebuilds the unit BOM: the door assembly (framed or semi-frameless) and the set-up hardware
    ''' (header, base, posts, jambs, beads, strike, screws) as optGlazedKD asks, then the glass.
    ''' The set-up and the door carry grid prices (tbl_atlantic_grid); panel glass carries its
    ''' panel's grid price.
    ''' </summary>
    Public Sub CalculateAtlanticParts()
        clearTmpVar()
        Dim discount As Single = 1
        If customer IsNot Nothing Then discount = customer(10)
        unitBOM = New qeBOM(unitPartNumber(), unitDescription(), discount, "", UnitQty)
        If hasDoor() AndAlso (optGlazedKD = "Complete Unit" OrElse optGlazedKD = "Door Only" OrElse optGlazedKD = "Glazed Door KD Panel") Then
            ' Framed doors are listed glass + 1 15/16 wide and glass + 1 3/4 high, semi-frameless
            ' doors glass + 1 wide at glass height, as setHardwareItems cuts them.
            Dim dr As Object = DoorPanel.glassLite.panel
            Dim framed As Boolean = AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP
            Dim w As Single = dr.PanelWidth + IIf(framed, 1.9375, 1)
            Dim h As Single = dr.PanelHeight + IIf(framed, 1.75, 0)
            DoorAssy(1) = New qeBOM(doorPartNumber(), "Atlantic Series Door Panel  - " & Frac(w) & "x" & Frac(h), discount)
        End If
        If optGlazedKD <> "Door Only" And optGlazedKD <> "Panel Glass Only" Then
            Hardware = New qeBOM(setupPartNumber(), "Atlantic Series Hardware (Set-up)", discount)
        End If
        ' Hardware is built before glass, and CustGLs is emptied before setGlassItems fills it.
        setHardwareItems()
        CustGLs = {}
        setGlassItems(discount)
    End Sub

    ''' <summary>
    ''' The door lite goes to glass at price "0" (the door grid price carries it) when the door
    ''' ships glazed; panel lites carry their panel grid price for a complete unit or panel glass.
    ''' </summary>
    Private Sub setGlassItems(discount As Single)
        Dim loc As String = Customer_Location(customer)
        If hasDoor() Then
            DoorPanel.glassLite.gType = gTypes.HingeDoor
            If optGlazedKD = "Complete Unit" Or optGlazedKD = "Glazed Door KD Panel" Or optGlazedKD = "Door Only" Then
                mPacificPartsCalculation.setGlassItems("D", loc, DoorPanel.glassLite, discount, "0", 1)
            End If
        End If
        If optGlazedKD <> "Complete Unit" And optGlazedKD <> "Panel Glass Only" Then Exit Sub
        For Each side In {LeftPanel, RightPanel}
            For i As Integer = 0 To UBound(side)
                If side(i) Is Nothing OrElse side(i).glassLite Is Nothing OrElse side(i).glassLite.panel Is Nothing Then Continue For
                setPanelGlassType(side(i))
                mPacificPartsCalculation.setGlassItems("P", loc, side(i).glassLite, discount, calcPanelGridPrice(side(i)), 1)
            Next
        Next
    End Sub
    Friend Sub setPanelGlassType(p As PanelDims)
        Dim t As Type = p.glassLite.panel.GetType
        If t Is GetType(cDrawLeftPnl) Then p.glassLite.gType = gTypes.LeftPanel
        If t Is GetType(cDrawLeftNch) Then p.glassLite.gType = gTypes.LeftNotch
        If t Is GetType(cDrawLeftDbl) Then p.glassLite.gType = gTypes.LeftDouble
        If t Is GetType(cDrawRightPnl) Then p.glassLite.gType = gTypes.RightPanel
        If t Is GetType(cDrawRightNch) Then p.glassLite.gType = gTypes.RightNotch
        If t Is GetType(cDrawRightDbl) Then p.glassLite.gType = gTypes.RightDouble
    End Sub

    ''' <summary>
    ''' The Atlantic framing of the panels, for a series that frames its panels the Atlantic way
    ''' (the Caribbean): header and full curb base with the snap fill over the door opening, curb
    ''' leveler, posts, jambs, buttress thresholds, beauty bars and bead, then screws, set-on stops,
    ''' towel bars, wall brackets, setting blocks and the sub box, into Hardware as setHardwareItems
    ''' bills them (prc gathers the rip grid price). doorWidth is the opening the snap fill spans,
    ''' doorStops the set-on stops the door takes, cPullBox sends the unit in the 4x6 sub box.
    ''' </summary>
    Friend Sub setFramingItems(doorWidth As Single, doorStops As Integer, cPullBox As Boolean, ByRef prc As Double)
        clearCutLists()
        If AtlTopOpt = AtlTopOpts.Header Then
            calculateHeader()
            setBomList(headers, E_HEF(), prc, "HEADER")
            If AtlStrikeOpt <> AtlStrikeOpts.PolyStrikeHead Then _S_Fill.Add(itm(doorWidth, "", "", ""))
        End If
        If AtlCurbOpt = AtlCurbOpts.Full Then
            calculateThreshold()
            setBomList(tholds, E_HEF(), prc, "BASE w/Weep Holes")
            _S_Fill.Add(itm(doorWidth, "", "", ""))
        End If
        setBomList(_S_Fill, "E-SF-126-", prc)
        If curbLeveler Then
            Dim riplen As Double = LevelOpening(If(DoorPanel Is Nothing, "0", CStr(DoorPanel.pWidth)))
            If HeaderFab = hdrFab.Plus2Mitered Then riplen += 2
            hasRip = True
            addBomItem(Hardware, "E-BB-144-" & colorSuffixAtl(), toFT2(riplen), 0, $" **Rip Beauty Bar 0 to {curbLevelVal} as Curb Leveler", "- " & Frac(riplen), True)
            prc += getGridPrice("APNL_+_RIP")
        End If

        calculatePosts()
        calculateButtressThold()
        calculateBaseWallChannel()
        setBomList(_W_Jamb, E_WJ(), prc)
        setBomList(_H_Post, E_CHP(), prc)
        setBomList(_S_Jamb, "E-ILS-", prc)
        setBomList(_AD_Post, "E-AP-168-", prc)
        setBomList(_AD_Post, "E-APR-168-", prc)
        setBomList(_35_Post, "E-135P-168-", prc)
        setBomList(_90_Snap, "E-90SP-156-", prc)
        If BeautyBar2 Then
            addBomItem(Hardware, "E-BB-144-" & colorSuffixAtl(), toFT2(BB_length) * 2, prc, "", "- 2@ " & Frac(BB_length), True)
            addBomItem(Hardware, E_WJ() & colorSuffixAtl(), 0.25, prc, "", "- 2@ " & Frac(1.1875) & " -Beauty Bar Ceiling mount", True)
        ElseIf BeautyBar Then
            addBomItem(Hardware, "E-BB-144-" & colorSuffixAtl(), toFT2(BB_length), prc, "", "- " & Frac(BB_length), True)
            addBomItem(Hardware, E_WJ() & colorSuffixAtl(), 0.125, prc, "", "- " & Frac(1.1875) & " -Beauty Bar Ceiling mount", True)
        End If
        setBomList(_B_Thold, "E-BTH-156-", prc)
        addBomItem(Hardware, H_PanelBead(), toFT0(vinyl_H) * 2, prc, "", "- " & toFT0(vinyl_H) * 2 & "ft", True)
        addBomItem(Hardware, V4_PanelBead(), toFT0(vinyl_V14), prc, "", "- " & toFT0(vinyl_V14) & "ft", True)
        addBomItem(Hardware, V3_PanelBead(), toFT0(vinyl_V36), prc, "", "- " & toFT0(vinyl_V36) & "ft", True)

        calcScrews()
        addBomItem(Hardware, "M-A-BA", screws, prc, "", "", True)
        addBomItem(Hardware, "M-S-ES", screws, prc, "", "", True)
        Dim setonstop As Integer = IIf(AtlTopOpt = AtlTopOpts.Header, Shower.pDims.Length + 1, 0) + doorStops
        addBomItem(Hardware, "M-S-STHS", setonstop, prc, "", "", True)
        addBomItem(Hardware, "HA-18SMTB" & colorSuffixAtl(True), count18SM(True), prc, "", "", True)
        addBomItem(Hardware, "HA-24SMTB" & colorSuffixAtl(True), count24SM(True), prc, "", "", True)
        addBomItem(Hardware, "HA-24BTBSW" & colorSuffixAtl(True), count24BTB(True), prc, "", "", True)
        addBomItem(Hardware, "M-HB90", bracket90, prc, "", "", True)
        addBomItem(Hardware, "M-HB135", bracket135, prc, "", "", True)
        addBomItem(Hardware, "M-HBADJ", bracketAdj, prc, "", "", True)
        addBomItem(Hardware, "M-S-FDSS", (bracket90 + bracket135 + bracketAdj) * 4, prc, "", "", True)
        addBomItem(Hardware, "M-SB-14", settingBlock_14, prc, "", "", True)
        addBomItem(Hardware, "M-SB-18", settingBlock_18, prc, "", "", True)
        Dim box As String = IIf(cPullBox, "4X6", "4X4")
        addBomItem(Hardware, "M-SUB" & box & "X76", 1, prc, "", "", True, "X")
        If capLength > 0 Or ((BeautyBar Or BeautyBar2) And BB_length > 76) Then addBomItem(Hardware, "M-" & box & "CAP", 1, prc, "", "", True, "X")
    End Sub

#Region " grid prices "
    ''' <summary>
    ''' The door's grid price: its shape (A36 framed, A14 semi-frameless) by size and colour, then
    ''' glass and surcharges; a C-pull door adds its handle. A KD door loses half a unit per square
    ''' foot of opening instead of the glass.
    ''' </summary>
    Private Function calcDoorGridPrice() As Single
        If Not hasDoor() Then Return 0
        Dim semi As Boolean = AtlDoorOpt = AtlDoorOpts.SemiFL Or AtlDoorOpt = AtlDoorOpts.SemiFLCP
        Dim Shape As String = IIf(semi, "A14", "A36")
        Dim price As Single = gridDoorSize(Shape, DoorPanel)
        If optGlazedKD = "KD Door KD Panel" Then
            price -= Math.Round(DoorPanel.pWidth * DoorPanel.pHeight / 144 * 0.5 / unitBOM.Discount, 2)
        Else
            price += getGridPrice(Shape & "G_" & gridGlass())
            If optNORREVO Then price += CustomerPrice("T-NORREVO-CUBE", getGridPrice("ATL_+_NORREVO"))
        End If
        ' Walls more than 5/16 out of plumb: an out-of-square semi-frameless door, a ripped jamb
        ' for a framed one.
        Dim oos As String = IIf(semi, "ATL_+_OOS", "ATL_+_RIP")
        If Math.Abs(dblVOutage(DoorPanel.plumbLW)) > 0.3125 Then price += getGridPrice(oos)
        If Math.Abs(dblVOutage(DoorPanel.plumbRW)) > 0.3125 Then price += getGridPrice(oos)
        If AtlDoorOpt = AtlDoorOpts.FramedCP Or AtlDoorOpt = AtlDoorOpts.SemiFLCP Then price += getItemPrice(HandlePart(optHandle))
        If optGlazedKD = "Setup Only" Then price *= 0.25
        If optGlazedKD = "Door Only" Then price *= 0.75
        Return price
    End Function

    ''' <summary>
    ''' Size and colour lines of a door shape: a stock door by its height tier (S64, S71, S76,
    ''' S80), a custom door by height (C71 to C84) and width (_48, or _72 from 49 wide).
    ''' </summary>
    Friend Function gridDoorSize(Shape As String, door As PanelDims) As Single
        Dim price As Single
        If door.glassLite.panel.StockDoor Then
            Dim Height As String = "_S80"
            If door.pHeight <= 76 Then Height = "_S76"
            If door.pHeight <= 71 Then Height = "_S71"
            If door.pHeight <= 64 Then Height = "_S64"
            price += getGridPrice(Shape & Height)
        Else
            Dim Height As String = "_C84"
            If door.pHeight <= 80 Then Height = "_C80"
            If door.pHeight <= 76 Then Height = "_C76"
            If door.pHeight <= 71 Then Height = "_C71"
            price += getGridPrice(Shape & Height & IIf(door.pWidth >= 49, "_72", "_48"))
        End If
        Return price + getGridPrice(Shape & "C_" & gridColor())
    End Function

    ''' <summary>
    ''' Each dimension goes to the smallest grid bucket that still covers it; 36 x 70 gives "3872".
    ''' </summary>
    Private Function GridPanelSize(w As Single, h As Single) As String
        Dim wast As String = "", hast As String = ""
        If w > 60 Then wast = "66"
        If w <= 60 Then wast = "60"
        If w <= 54 Then wast = "54"
        If w <= 48 Then wast = "48"
        If w <= 42 Then wast = "42"
        If w <= 38 Then wast = "38"
        If w <= 32 Then wast = "32"
        If w <= 24 Then wast = "24"
        If w <= 18 Then wast = "18"
        If w <= 12 Then wast = "12"
        If w <= 6 Then wast = "06"

        If h > 80 Then hast = "84"
        If h <= 80 Then hast = "80"
        If h <= 76 Then hast = "76"
        If h <= 72 Then hast = "72"
        If h <= 67 Then hast = "67"
        If h <= 60 Then hast = "60"
        If h <= 54 Then hast = "54"
        If h <= 48 Then hast = "48"
        If h <= 42 Then hast = "42"
        If h <= 36 Then hast = "36"
        If h <= 30 Then hast = "30"
        If h <= 24 Then hast = "24"
        Return wast & hast
    End Function

    ''' <summary>
    ''' A panel's grid price: size (the long side as height above 66 wide), colour and towel bar,
    ''' then glass and the butt, notch, out-of-square and NORREVO surcharges; KD and set-up panels
    ''' lose half a unit per square foot instead of the glass.
    ''' </summary>
    Friend Function calcPanelGridPrice(panel As PanelDims) As Single
        Dim Ptitle As String
        If panelTopWidth(panel) <= panel.pHeight Or panelTopWidth(panel) <= 66 Then
            Ptitle = GridPanelSize(panelTopWidth(panel), panel.pHeight)
        Else
            Ptitle = GridPanelSize(panel.pHeight, panelTopWidth(panel))
        End If
        Dim temp As Single = getGridPrice("APNL_" & Ptitle)
        temp += getGridPrice("APNL_C_" & gridColor())
        If panel.mTbars.mTbarSpan = 18 And Not panel.mTbars.mBTB Then
            temp += getGridPrice("APNL_18_SMTB")
        ElseIf panel.mTbars.mTbarSpan = 24 And Not panel.mTbars.mBTB Then
            temp += getGridPrice("APNL_24_SMTB")
        ElseIf panel.mTbars.mTbarSpan = 24 And panel.mTbars.mBTB Then
            temp += getGridPrice("APNL_24_BTBTB")
        End If
        If optGlazedKD = "Glazed Door KD Panel" Or optGlazedKD = "KD Door KD Panel" Or optGlazedKD = "Setup Only" Then
            temp -= Math.Round(panel.pWidth * panel.pHeight / 144 * 0.5 / unitBOM.Discount, 2)
        Else
            temp += getGridPrice("APNL_G_" & gridGlass())
            If AtlButtGlazed And nextPanelIsReturn(panel) Then temp += getGridPrice("APNL_+_BUTT")
            If isNotchPanel(panel.pType) Then temp += getGridPrice("APNL_+_NOTCH")
            For Each o As Single In {dblVOutage(panel.plumbLW), dblHOutage(panel.levelL2), dblHOutage(panel.levelL3),
                                     dblVOutage(panel.plumbR1), dblVOutage(panel.plumbR2), dblVOutage(panel.plumbRW)}
                If Math.Abs(o) > 0.25 Then temp += getGridPrice("APNL_+_OOS")
            Next
            If optNORREVO Then temp += CustomerPrice("T-NORREVO-CUBE", getGridPrice("APNL_+_NORREVO"))
        End If
        Return temp
    End Function

    Friend Function gridColor() As String
        If optHDColor = "Silver" Then Return "SL"
        If optHDColor = "Brushed Nickel" Then Return "BN"
        If optHDColor = "Dark Anodized" Then Return "DA"
        If optHDColor = "PC Brushed Bronze" Or optHDColor = "PC Satin Brass" Then Return "PCBB"
        If optHDColor = "PC White" Or optHDColor = "PC Old World Copper" Or optHDColor = "PC Matte Black" Then Return "PC"
        Return ""
    End Function
    Friend Function gridGlass() As String
        If optGLColor = "Clear" Then Return "CLR"
        If optGLColor = "Low Iron" Then Return "LOWE"
        If optGLColor = "Aquatex" Then Return "OBS"
        If optGLColor = "Pattern 62" Then Return "P62"
        If optGLColor = "Rain" Then Return "RAIN"
        If optGLColor = "Satin Etched" Then Return "SATIN"
        Return ""
    End Function
#End Region

End Module
