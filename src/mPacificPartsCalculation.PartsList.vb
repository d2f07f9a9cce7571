Partial Module mPacificPartsCalculation

    ''' <summary>
    ''' Bracket and vinyl tallies are shared by the whole module, so clearTmpVar zeroes them before
    ''' each calculation; addBrackets adds to the bracket counts, and the header block of
    ''' setHardwareItems turns them into quantities.
    ''' </summary>
    Private bracket90, bracket135, bracketAdj, vinyl As Integer

#Region " unit Part Number and Description "
    ''' <summary>
    ''' The description is built from the glazing option, lite count, panel sequence, height, top
    ''' option, the two colours and the glass. Any glazing value other than the three tested leaves
    ''' the prefix empty, and "Hardware Only" leaves out the lite count.
    ''' </summary>
    Private Function unitDescription() As String
        Dim desc As String = ""
        If optGlazedKD = "Complete Unit" Then desc = optHingePivot & " Pacific Glass Enclosure "
        If optGlazedKD = "Hardware Only" Then desc = optHingePivot & " Pacific Hardware ONLY "
        If optGlazedKD = "Glass Only" Then desc = optHingePivot & " Pacific Glass ONLY "
        Dim lt As String = ""
        If optGlazedKD <> "Hardware Only" Then lt = "- " & m3dPanel.PanelCount.ToString & " Lites"
        desc = desc & lt & ": " & mGlobal.panelSequence()
        desc = desc & "   HT-" & Frac(unitHeight) & " " & optOptionTop & " " & optHDColor & "/" & optGLColor & " " & UnitGlass_toString() & IIf(optNORREVO, " NORREVO", "")
        Return desc
    End Function

    ''' <summary>
    ''' Module-level totals and lists keep their values between runs, so this must run before any
    ''' counting starts; otherwise quantities from the previous unit would carry into the new BOM.
    ''' </summary>
    Private Sub clearTmpVar()
        hasMissingPart = False
        ComingSoon = ""
        SupplyIssue = ""
        ChanTooLong = False
        headerTooLong = False
        Hardware = Nothing
        ReDim header(-1)
        ReDim thold(-1)
        totPCHandle = 0 : totPCHinge = 0 : totPCClamp = 0 : totPCExt = 0
        wallMount = 0
        bracket90 = 0 : bracket135 = 0 : bracketAdj = 0
        vinyl = 0
        screws = 0
        settingBlock = 0
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the unit BOM: the set-up hardware (channels, header, door hardware, clamps, clips,
    ''' seals, screws) and/or the glass, as optGlazedKD asks. The cut lists are validated against
    ''' the stock lengths on the way (ChanTooLong, headerTooLong).
    ''' </summary>
    Public Sub CalculatePacificParts()
        clearTmpVar()
        ' Without a customer the discount factor stays 1, so prices are passed on undiscounted.
        Dim discount As Single = 1
        If customer IsNot Nothing Then discount = customer(mDataSQL.CustData.heavy)
        ' The unit BOM must exist before the hardware pass, because setHardwareItems finishes by
        ' nesting the Hardware BOM into it.
        unitBOM = New qeBOM("SHWD-" & SerialNum & mDataSQL.D(), unitDescription(), discount, "", UnitQty)

        ' "Complete Unit" runs both the hardware pass and the glass pass, while the other two
        ' options run only one of them.
        If optGlazedKD = "Complete Unit" Or optGlazedKD = "Hardware Only" Then
            Hardware = New qeBOM("HRDWR-" & SerialNum & mDataSQL.D(), "Pacific Hardware (Set-up)", discount)
            setHardwareItems()
        End If

        If optGlazedKD = "Complete Unit" Or optGlazedKD = "Glass Only" Then
            ' The customer glass list is emptied so that setGlassItems only collects lites for
            ' this unit.
            ReDim CustGLs(-1)
            setGlassItems(discount)
        End If
    End Sub

    Private Sub setHardwareItems()
        ' The same prc variable is passed by reference through every addBomItem call and finally
        ' to AddBom.
        Dim prc As Double

        ' channel first: each side's bottom, wall and top runs, priced per channel part
        calculateUchannelL()
        calculateUchannelR()
        ' Both sides' cut lists must be computed before validation and before they are grouped by
        ' part below.
        validateChannelLength()
        Dim chan As New Dictionary(Of String, List(Of cutInfo))
        addChannel(chan, channelLB, lThick, atBtm)
        addChannel(chan, channelLW, lThick, atWall)
        addChannel(chan, channelLT, lThick, atTop)
        addChannel(chan, channelRB, rThick, atBtm)
        addChannel(chan, channelRW, rThick, atWall)
        addChannel(chan, channelRT, rThick, atTop)
        ' Cuts from different sides that map to the same channel part share one key, so they are
        ' priced together on a single line.
        For Each part As String In chan.Keys
            If ChannelFab = chanFab.StockLength Then
                Dim total As Single = 0
                For Each c As cutInfo In chan(part)
                    total += c.cutLen
                Next
                ' Stock length comes from the part suffix: "-98" parts give 98 inches, anything
                ' else 144. For example, cuts of 60 and 50 on a -98 part total 110, and
                ' Ceiling(110/98) gives 2 stock lengths, or 196 inches.
                Dim stock As Single = IIf(part.EndsWith("-98"), 98, 144)
                Dim unit As Integer = Math.Ceiling(total / stock)
                addBomItem(Hardware, part, toFT2(unit * stock), prc, "", "Supply " & unit & " Stock Length")
            Else
                setBomList(chan(part), part, prc)
            End If
            ' Every cut piece counts as one extrusion toward the powder-coat total, whichever way
            ' it is supplied.
            totPCExt += chan(part).Count
        Next

        ' Header hardware, brackets and vinyl are only added when the top style is a header; the
        ' bracket counters are read here after calculateHeader has run.
        If atTop = m3dPanel.PanelStyles.Header Then
            calculateHeader()
            validateHeaderLength()
            Dim length As Single = 0
            For Each h As cutInfo In header
                length += h.cutLen
            Next
            If HeaderFab = hdrFab.StockLength Then
                ' Header stock is 144 inches, so 300 inches of cuts gives Ceiling(300/144) = 3
                ' lengths, entered as 3 × 12 = 36 feet.
                Dim unit As Integer = Math.Ceiling(length / 144)
                addBomItem(Hardware, "E-HE-3/8-" & colorSuffix(), unit * 12, prc, "", "Supply " & unit & " Stock Length")
            Else
                setBomList(header.ToList, "E-HE-3/8-" & colorSuffix(), prc)
            End If
            totPCExt += header.Length
            addBomItem(Hardware, "E-HSI-" & colorSuffix(), 0.5, prc, "", "- 36 inches")
            addBomItem(Hardware, "H-DWMB", wallMount, prc)
            addBomItem(Hardware, "H-D90HB", bracket90, prc)
            addBomItem(Hardware, "H-D135HB", bracket135, prc)
            addBomItem(Hardware, "H-DAHB", bracketAdj, prc)
            ' the vinyl runs the header less the door opening
            If DoorPanel IsNot Nothing Then vinyl = length - DoorPanel.pWidth
            If vinyl > 0 Then addBomItem(Hardware, "V-38-B", toFT2(vinyl), prc, "", "- " & vinyl & " inches")
        End If

        If optDoorDam = "Include Dam" Then addBomItem(Hardware, "E-HMT-" & colorSuffix(), 3, prc, "", "- 36 inches")

        ' Door hardware is skipped both when no door panel exists and when noDoor is set, even if
        ' a door panel is present.
        If DoorPanel IsNot Nothing AndAlso Not noDoor Then
            If Not optExcludeHinge AndAlso DoorPanel.mHinges IsNot Nothing AndAlso DoorPanel.mHinges.Length > 0 Then
                ' Pivot doors take pivots and all other door types take hinges; both are counted
                ' from the door's hinge array for powder coating.
                If DrType = DrTypes.Pivot Then
                    mHeavyPartsCalculation.addPivots(prc)
                Else
                    mHeavyPartsCalculation.addHinges(prc)
                End If
                totPCHinge += DoorPanel.mHinges.Length
            End If
            Dim hd As String = HandlePart(optHandle)
            If hd <> "" Then
                addBomItem(Hardware, hd, 1, prc)
                totPCHandle += 1
            End If
            If optDoorSweep = "Include Sweep" Then
                ' Doors narrower than 32 inches get a 0.3 sweep cut to the door width, and wider
                ' ones get 0.4 described as 36 inches.
                If DoorPanel.pWidth < 32 Then
                    addBomItem(Hardware, "M-P-38DS", 0.3, prc, "", "- " & Frac(DoorPanel.pWidth) & " inches")
                Else
                    addBomItem(Hardware, "M-P-38DS", 0.4, prc, "", "- 36 inches")
                End If
            End If
            addSeal(optHingeSeal, prc)
            addSeal(optDoorStriker, prc)
        End If

        addClamps(prc)
        addClips(prc)
        addTbars(prc)

        ' calcScrews runs once for the unit and once for the door panel. The screw and
        ' setting-block totals, which clearTmpVar zeroed, therefore cover both, and the same screw
        ' count is used for anchors and screws.
        If optSettingBlock <> settingBlocks.None Then
            calcScrews()
            calcScrews(DoorPanel)
            addBomItem(Hardware, "M-A-BA", screws, prc)
            addBomItem(Hardware, "M-S-ES", screws, prc)
            addBomItem(Hardware, IIf(optSettingBlock = settingBlocks.oneQuarter, "M-SB-14", "M-SB-18"), settingBlock, prc, "", "bag screws, anchors & setting blocks")
        End If

        ' powder coated hardware is coated at the plant: one line per kind of piece
        If Left(optHDColor, 2) = "PC" Then
            addBomItem(Hardware, "PC-CLAMP", totPCClamp, prc, "", "", False, "X")
            addBomItem(Hardware, "PC-HANDLE", totPCHandle, prc, "", "", False, "X")
            addBomItem(Hardware, "PC-HINGE", totPCHinge, prc, "", "", False, "X")
            addBomItem(Hardware, "PC-EXTRUSION", totPCExt, prc, "", "", False, "X")
        End If

        ' The Hardware BOM is nested into the unit BOM only once it is complete.
        unitBOM.AddBom(Hardware, prc, Nothing)
    End Sub

    ''' <summary>
    ''' Cuts are dropped when the side has none or its style is neither Hi nor Low. Only cuts with a
    ''' positive length are kept, and the part name, which may be "", becomes the grouping key.
    ''' </summary>
    Private Sub addChannel(chan As Dictionary(Of String, List(Of cutInfo)), cuts() As cutInfo, thick As Single, style As m3dPanel.PanelStyles)
        If cuts Is Nothing OrElse cuts.Length = 0 Then Exit Sub
        If style <> m3dPanel.PanelStyles.Hi AndAlso style <> m3dPanel.PanelStyles.Low Then Exit Sub
        Dim part As String = channelPart(thick, style)
        If Not chan.ContainsKey(part) Then chan(part) = New List(Of cutInfo)
        chan(part).AddRange(cuts.Where(Function(c) c.cutLen > 0))
    End Sub

    ''' <summary>
    ''' One line per part: the summed cuts in feet, a single cut as the line's own instruction,
    ''' several grouped on the production sheet (as in the other series).
    ''' </summary>
    Private Function setBomList(items As List(Of cutInfo), part As String, ByRef prc As Double, Optional desc As String = "") As Single
        ' Lengths are summed while one instruction string per cut is built from its instruction
        ' and its bottom and top notches.
        Dim ttlLen As Single = 0
        Dim instructTmp As String = ""
        Dim groupedTmp As String = ""
        Dim InstructList As New List(Of String)
        For Each itm As cutInfo In items
            ttlLen += itm.cutLen
            InstructList.Add(Trim(instructionString_H(itm) & " " & itm.nchBtm & " " & itm.nchTop))
        Next
        ' With no cuts the function returns 0 and adds no BOM line.
        If InstructList.Count = 0 Then Return 0
        If InstructList.Count = 1 Then
            instructTmp = InstructList(0) & " " & desc
        Else
            groupedTmp = groupInstructions(String.Join(";", InstructList))
            instructTmp = desc
            ' If grouping leaves no ";", the cuts collapse into one instruction. It moves to the
            ' line's own instruction, and the grouped field is cleared.
            If InStr(groupedTmp, ";") = 0 Then
                instructTmp = groupedTmp & " " & desc
                groupedTmp = ""
            End If
        End If
        addBomItem(Hardware, part, toFT2(ttlLen), prc, groupedTmp, instructTmp)
        Return ttlLen
    End Function

    ''' <summary>
    ''' Each seal option adds its own single part. The metal J option instead adds door-height
    ''' channel, measured in feet and described in inches.
    ''' </summary>
    Private Sub addSeal(opt As sealOpt, ByRef prc As Double)
        If opt = sealOpt.softLegSeal Then addBomItem(Hardware, "M-P-SW38", 1, prc)
        If opt = sealOpt.halfByHalf Then addBomItem(Hardware, "M-P-1/2X1/2-98", 1, prc)
        If opt = sealOpt.hardSeal Then addBomItem(Hardware, "M-P-38HJ", 1, prc)
        If opt = sealOpt.removableFin Then addBomItem(Hardware, "M-P-38180SJ", 1, prc)
        If opt = sealOpt.metal_JMS Then addBomItem(Hardware, "E-JMS-" & colorSuffix(), toFT2(doorHeight), prc, "", "- " & Frac(doorHeight) & " inches")
    End Sub

    Private Sub addClamps(ByRef prc As Double)
        ' qty starts as every glass-to-wall clamp. Each squared-face option moves the wall clamps
        ' to their own part and leaves only the rest as standard GTW clamps.
        Dim qty As Integer = countGTWclamps()
        Dim qWallHC As Integer = countGTWclampsAtWall()
        Dim qHDWall As Integer = countHDGTWclampsAtWall()
        If HngFace = mShowerUnit.HingeFaces.Squared Then
            If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Or optGTW = GTWOptions.HD_Offset2H Then
                qty -= qHDWall
                addBomItem(Hardware, "C-HDGTW-" & colorSuffix(""), qHDWall, prc)
            ElseIf optGTW = GTWOptions.HD_Offset1H_hngSideOnly Or optGTW = GTWOptions.HD_Offset1H Then
                qty -= qHDWall
                addBomItem(Hardware, "C-WM-" & colorSuffix(""), qHDWall, prc)
            ElseIf optGTW = GTWOptions.Offset2x2_Wall Then
                qty -= qWallHC
                addBomItem(Hardware, "C-GTWWSL-" & colorSuffix(""), qWallHC, prc)
            ElseIf optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                addBomItem(Hardware, "C-GTWWSL-" & colorSuffix(""), qty, prc)
                qty = 0
            End If
            addBomItem(Hardware, "C-GTW-" & colorSuffix(""), qty, prc)
        ElseIf HngFace = mShowerUnit.HingeFaces.Beveled Then
            addBomItem(Hardware, "C-BGTW-" & colorSuffix(""), qty, prc)
        End If
        Dim q90 As Integer = countGTG90clamps()
        addBomItem(Hardware, "C-TGOF90-" & colorSuffix(""), q90, prc)
        ' The coating count calls countGTWclamps again instead of using qty, so every GTW clamp is
        ' counted, however the clamps were split among parts above.
        totPCClamp += countGTWclamps() + q90
    End Sub

    Private Sub addClips(ByRef prc As Double)
        Dim qClips As Integer = countGTWclips()
        ' The compression option swaps the clip part for the clamp part at the same quantity;
        ' either way the clips count toward clamp coating.
        If optCompressClip Then
            addBomItem(Hardware, "C-NFCLAMP-" & colorSuffix(""), qClips, prc)
        Else
            addBomItem(Hardware, "C-NFCLIP-" & colorSuffix(""), qClips, prc)
        End If
        totPCClamp += qClips
    End Sub

    Private Sub addTbars(ByRef prc As Double)
        Dim q18SM As Integer = mShowerUnit.count18SM(True)
        Dim q24SM As Integer = mShowerUnit.count24SM(True)
        Dim q24BTB As Integer = mShowerUnit.count24BTB(True)
        addBomItem(Hardware, "HA-18SMTB-" & colorSuffix(""), q18SM, prc)
        addBomItem(Hardware, "HA-24SMTB-" & colorSuffix(""), q24SM, prc)
        addBomItem(Hardware, "HA-24BTBSW-" & colorSuffix(""), q24BTB, prc)
        ' T-bars are counted with handles for powder coating.
        totPCHandle += q18SM + q24SM + q24BTB
    End Sub

    ''' <summary>
    ''' Door first ("D", a stock door as its stock lite), then the transom and the left and right
    ''' panels ("P").
    ''' </summary>
    Private Sub setGlassItems(discount As Single)
        ' The customer location is looked up once and passed to every lite.
        Dim loc As String = mSalesOrder.Customer_Location(customer)
        If DoorPanel IsNot Nothing AndAlso DoorPanel.glassLite IsNot Nothing AndAlso Not noDoor Then
            ' The door panel is held as Object so that StockDoor is read late-bound, whichever
            ' door class it is.
            Dim dr As Object = DoorPanel.glassLite.panel
            ' Each type test is an exact match, so a subclass of a door class would not have its
            ' glass type set here.
            If DoorPanel.glassLite.panel.GetType Is GetType(cDrawHingeDoor) Then DoorPanel.glassLite.gType = mShowerUnit.gTypes.HingeDoor
            If DoorPanel.glassLite.panel.GetType Is GetType(cDrawPivotDoor) Then DoorPanel.glassLite.gType = mShowerUnit.gTypes.PivotDoor
            ' Stock doors are priced by mHeavyPartsCalculation as a stock lite; other doors go
            ' through the "D" glass line.
            If dr.StockDoor Then
                mHeavyPartsCalculation.setGlassItems(DoorPanel.glassLite)
            Else
                setGlassItems("D", loc, DoorPanel.glassLite, discount, "", 1)
            End If
        End If
        If TransPanel IsNot Nothing AndAlso TransPanel.glassLite IsNot Nothing Then
            TransPanel.glassLite.gType = mShowerUnit.gTypes.Transom
            setGlassItems("P", loc, TransPanel.glassLite, discount, "", 1)
        End If
        ' Each side array is walked by index, and empty slots or panels without glass are skipped.
        For Each side In {LeftPanel, RightPanel}
            For i As Integer = 0 To UBound(side)
                If side(i) Is Nothing OrElse side(i).glassLite Is Nothing Then Continue For
                ' The glass type is taken from the exact drawing class. A class not in this list
                ' keeps whatever gType it already had.
                Dim t As Type = side(i).glassLite.panel.GetType
                If t Is GetType(cDrawLeftPnl) Then side(i).glassLite.gType = mShowerUnit.gTypes.LeftPanel
                If t Is GetType(cDrawLeftNch) Then side(i).glassLite.gType = mShowerUnit.gTypes.LeftNotch
                If t Is GetType(cDrawLeftDbl) Then side(i).glassLite.gType = mShowerUnit.gTypes.LeftDouble
                If t Is GetType(cDrawRightPnl) Then side(i).glassLite.gType = mShowerUnit.gTypes.RightPanel
                If t Is GetType(cDrawRightNch) Then side(i).glassLite.gType = mShowerUnit.gTypes.RightNotch
                If t Is GetType(cDrawRightDbl) Then side(i).glassLite.gType = mShowerUnit.gTypes.RightDouble
                setGlassItems("P", loc, side(i).glassLite, discount, "", 1)
            Next
        Next
    End Sub

#Region " channel and header helpers "
    ''' <summary>
    ''' U-channel part for the glass thickness and channel depth ("" when not made in that colour).
    ''' </summary>
    Public Function channelPart(ByVal thick As Single, ByVal deep As m3dPanel.PanelStyles) As String
        Dim c As String = colorSuffix()
        ' The thickness tests use exact equality; 0.375 and 0.5 are exact in binary floating
        ' point. For example, 3/8 Low in colour "MB" is not in the shallow list, so it returns ""
        ' and the cuts go under an empty part.
        If thick = 0.375 Then
            If deep = m3dPanel.PanelStyles.Hi AndAlso {"S", "BN", "ORB", "MB", "PN"}.Contains(c) Then Return "E-UCD38-" & c & "-144"
            If deep = m3dPanel.PanelStyles.Low AndAlso {"S", "BN", "ORB"}.Contains(c) Then Return "E-UCS38-" & c & "-98"
        ElseIf thick = 0.5 Then
            ' Deep 1/2 channel has no "-98" suffix, so the stock-length branch in setHardwareItems
            ' treats it as 144-inch stock.
            If deep = m3dPanel.PanelStyles.Hi AndAlso {"S", "BN", "ORB"}.Contains(c) Then Return "E-UCD12-" & c
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Longest channel piece that the stock gives: 98 for shallow 3/8 channel, else 144.
    ''' </summary>
    Private Function channelLen(ByVal thick As Single, ByVal deep As m3dPanel.PanelStyles) As Single
        If thick = 0.375 AndAlso deep = m3dPanel.PanelStyles.Low Then Return 98
        Return 144
    End Function

    ''' <summary>
    ''' Counts one header bracket per angled panel: 90 and 135 degree brackets unless the panel is
    ''' adjustable, and then any non-zero angle takes an adjustable bracket.
    ''' </summary>
    Private Sub addBrackets(p As m3dPanel.PanelDims)
        ' The absolute angle is used, so -135 and 135 both take a 135 bracket. Non-adjustable
        ' angles other than 90 or 135, such as 45, take no bracket.
        Dim ang As Integer = Math.Abs(p.pAngle)
        If ang = 90 And Not p.pADJ Then bracket90 += 1
        If ang = 135 And Not p.pADJ Then bracket135 += 1
        If ang <> 0 And p.pADJ Then bracketAdj += 1
    End Sub
#End Region

#Region " neighbouring panels "
    ''' <summary>
    ''' Panels sit at index 0 to 2 on each side. An offset that leaves that range returns Nothing,
    ''' and any location other than left reads the right array.
    ''' </summary>
    Private Function sidePanel(panel As m3dPanel.PanelDims, offset As Integer) As m3dPanel.PanelDims
        If panel Is Nothing Then Return Nothing
        Dim i As Integer = panel.pIndex + offset
        If i < 0 Or i > 2 Then Return Nothing
        If panel.pLocation = m3dPanel.iLoc.iLeft Then Return LeftPanel(i)
        Return RightPanel(i)
    End Function
    Private Function doorSidePanel(loc As m3dPanel.iLoc) As m3dPanel.PanelDims
        ' Index 0 on each side is the panel beside the door.
        Return IIf(loc = m3dPanel.iLoc.iLeft, LeftPanel(0), RightPanel(0))
    End Function

    Private Function nextToDoorIsReturn(loc As m3dPanel.iLoc) As Boolean
        Dim p = doorSidePanel(loc)
        Return p IsNot Nothing AndAlso p.pAngle <> 0
    End Function
    Private Function nextToDoorIsInline(loc As m3dPanel.iLoc) As Boolean
        Dim p = doorSidePanel(loc)
        Return p IsNot Nothing AndAlso p.pAngle = 0
    End Function
    Private Function nextToDoorIsFullHeight(loc As m3dPanel.iLoc) As Boolean
        Dim p = doorSidePanel(loc)
        Return p IsNot Nothing AndAlso m3dPanel.isFullheightPanel(p.pType)
    End Function

    Private Function nextPanelIsReturn(panel As m3dPanel.PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso n.pAngle <> 0
    End Function
    Private Function nextPanelIsInline(panel As m3dPanel.PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso n.pAngle = 0
    End Function
    Private Function nextPanelIsFullHeight(panel As m3dPanel.PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso m3dPanel.isFullheightPanel(n.pType)
    End Function
    Private Function nextPanelIsFullHeightInline(panel As m3dPanel.PanelDims) As Boolean
        Return nextPanelIsInline(panel) AndAlso nextPanelIsFullHeight(panel)
    End Function
    ''' <summary>
    ''' A panel at index 0 returns False. Otherwise the result rests on this panel's own angle being
    ''' 0, not on the panel before it.
    ''' </summary>
    Private Function prevPanelIsInline(panel As m3dPanel.PanelDims) As Boolean
        ' the panel beside the door has the door before it
        If panel Is Nothing OrElse panel.pIndex = 0 Then Return False
        Return panel.pAngle = 0
    End Function
#End Region

End Module
