''' <summary>
''' Builds the bill of materials for a Niagara unit from the current option selections.
''' CalculateNiagaraParts first resets the module and shared counters with clearTmpVar. It then
''' creates the unit BOM, whose part number and description come from the option values. Depending
''' on optGlazedKD, it adds a hardware set-up BOM (U channel, clamps, clips, T-bars, screws, setting
''' blocks and PC parts), glass lines for each panel, or both. The channel cut lists, screw and
''' setting-block counters and PC totals only ever grow during a run, so the reset must come before
''' any of the hardware steps.
''' </summary>
Module mNiagaraPartsCalc

    ''' <summary>
    ''' Panel thickness that the door bottom channel loses on each side that is not the last panel;
    ''' it also selects the channel part. CalculateNiagaraParts overwrites it with the door panel
    ''' thickness before the hardware steps, so 0.375 is only the starting value.
    ''' </summary>
    Private Thick As Single = 0.375

#Region " unit Part Number and Description "
    ''' <summary>
    ''' Joins the pieces with "-" in this order: the abbreviation prefix, setup type, customer
    ''' location, panel count, serial number and colour abbreviation. The colour abbreviation is
    ''' told whether the order is glass only. For a 3/8 unit with 4 panels the result looks like
    ''' prefix + "N38-" + location + "-4-" + serial + "-" + colour.
    ''' </summary>
    Private Function unitPartNumber() As String

        If IsNothing(mGlobal.customer) Then Return "" ' avoid starting when customer information not available

        Dim unitPN As String = mGlobal.prodAbbreviation("NIA-")
        unitPN = unitPN & setupType() & "-"
        unitPN = unitPN & mSalesOrder.Customer_Location(mGlobal.customer) & "-"
        unitPN = unitPN & m3dPanel.PanelCount().ToString() & "-"

        unitPN = unitPN & mGlobal.SerialNum.ToString() & "-"
        unitPN = unitPN & mGlobal.PAC_ColorAbbreviation(mPacific.optGlazedKD = "Glass Only")

        unitPartNumber = unitPN
    End Function

    ''' <summary>
    ''' Only the exact text "3/8 Unit" gives "N38"; any other value, including an empty one, falls
    ''' back to "N12".
    ''' </summary>
    Private Function setupType() As String
        Dim stpType As String = If(mPacific.optOptionGL = "3/8 Unit", "N38", "N12")
        setupType = stpType
    End Function
    ''' <summary>
    ''' Uses the same pieces as unitPartNumber but with a fixed "NKD-" prefix and no panel count,
    ''' and puts the location before the setup type. It returns an empty string while no customer is
    ''' loaded.
    ''' </summary>
    Private Function setupPartNumber() As String

        If IsNothing(mGlobal.customer) Then Return "" ' avoid starting when customer information not available

        Dim setupPN As String = "NKD-"
        setupPN = setupPN & mSalesOrder.Customer_Location(mGlobal.customer) & "-"
        setupPN = setupPN & setupType() & "-"

        setupPN = setupPN & mGlobal.SerialNum.ToString() & "-"
        setupPN = setupPN & mGlobal.PAC_ColorAbbreviation(mPacific.optGlazedKD = "Glass Only")

        setupPartNumber = setupPN
    End Function

    ''' <summary>
    ''' Builds the unit text from one of three optGlazedKD cases. Any other value leaves uTop and
    ''' uDesc empty, so the text then starts at the lite count. When optNORREVO is set, " NORREVO"
    ''' is appended to the glass part of the text. The builder name is read straight from the
    ''' frmNiagara form's text box.
    ''' </summary>
    Private Function unitDescription() As String

        Dim uTop As String = ""
        Dim uDesc As String = ""
        Dim cutTag As String = IIf(mPacific.optNORREVO, " NORREVO", "")
        If mPacific.optGlazedKD = "Complete Unit" Then
            uTop = "Niagara Partition "
            uDesc = mPacific.optHDColor & "/" & mPacific.optGLColor & " " & mPacific.UnitGlass_toString() & cutTag
        End If
        If mPacific.optGlazedKD = "Hardware Only" Then
            uTop = "Nia-Heavy Hardware ONLY "
            uDesc = mPacific.optHDColor
        End If
        If mPacific.optGlazedKD = "Glass Only" Then
            uTop = "Nia-Heavy Glass ONLY "
            uDesc = mPacific.optGLColor & " " & mPacific.UnitGlass_toString() & cutTag
        End If
        Dim itemCount As String = ""
        If Not (mPacific.optGlazedKD = "Hardware Only") Then
            itemCount = "- " & m3dPanel.PanelCount().ToString() & " Lites"
        End If
        ' For "Hardware Only", itemCount stays empty, so this adds just ": " followed by the panel
        ' sequence. Otherwise, for 3 panels, it adds "- 3 Lites: " followed by the sequence.
        uTop = uTop & String.Format("{0}: {1}", itemCount, mGlobal.panelSequence())

        ' HT1 is the door height and HT2 the unit height, each shown as a fraction by Frac.
        uTop = uTop & String.Format("   HT1-{0}  HT2-{1}  {2}",
                        mShowerUnit.Frac(mPacific.doorHeight), mShowerUnit.Frac(mPacific.unitHeight), uDesc)

        uTop = uTop & String.Format(" - {0}", My.Forms.frmNiagara.tBuilder.Text)

        unitDescription = uTop

    End Function

    ''' <summary>
    ''' Every calculation step below appends or adds (Add, +=) to these values, so without this
    ''' reset a second run would carry over the channels, counts and flags from the first.
    ''' </summary>
    Private Sub clearTmpVar()
        mHeavyPartsCalculation.hasMissingPart = False
        mPacificPartsCalculation.ComingSoon = ""
        mPacificPartsCalculation.SupplyIssue = ""
        channel_hi = New List(Of cutInfo)
        channel_lo = New List(Of cutInfo)

        mPacificPartsCalculation.totPCHandle = 0
        mPacificPartsCalculation.totPCHinge = 0 : mPacificPartsCalculation.totPCClamp = 0 : mPacificPartsCalculation.totPCExt = 0

        screws = 0
        settingBlock = 0
    End Sub
#End Region

    ''' <summary>
    ''' Entry point that rebuilds unitBOM from scratch for the current options.
    ''' </summary>
    Public Sub CalculateNiagaraParts()

        clearTmpVar()

        ' The discount defaults to 1 when there is no customer; otherwise it is taken from field
        ' 10 of the customer record.
        Dim discount1 As Single = 1
        If customer IsNot Nothing Then
            discount1 = customer(10)
        End If
        ' unitBOM is created first because setHardwareItems finishes by adding the hardware BOM
        ' into it.
        unitBOM = New qeBOM(unitPartNumber(), unitDescription(), discount1, "", UnitQty)

        ' add hardware from each segment
        If mPacific.optGlazedKD = "Complete Unit" Or mPacific.optGlazedKD = "Hardware Only" Then
            ' Hardware must exist before setHardwareItems, since every addBomItem call there
            ' writes into it.
            Hardware = New qeBOM(setupPartNumber(), "Niagara Hardware (Set-up)", discount1)
            ' Reads the door panel directly, so a door panel must be present in the Complete Unit
            ' and Hardware Only modes.
            Thick = mPacific.DoorPanel.pThick
            setHardwareItems()
        End If

        ' add glass from each wall and the door or closure
        If mPacific.optGlazedKD = "Complete Unit" Or mPacific.optGlazedKD = "Glass Only" Then
            ReDim CustGLs(-1)    '  Need to reset CustGLs for glassOptimizer otherwise it create an error
            setGlassItems(discount1)
        End If

    End Sub

    ''' <summary>
    ''' Collects U channel cuts for the left walls, the door and the right walls, then turns each
    ''' channel style into one BOM line. It then adds clamps, clips and T-bars. Screws and setting
    ''' blocks are added only when a setting block option is chosen, the sub-header only when
    ''' hasUchannel is set, and the PC lines only for hardware colours starting with "PC". The same
    ''' prc variable is passed by reference through every call and finally to AddBom.
    ''' </summary>
    Private Sub setHardwareItems()

        ' calculate U channel for finished end
        calculateUchannel(LeftPanel)  ' wall panels
        calculateUchannel()           ' door panel
        calculateUchannel(RightPanel) ' wall panels
        Dim prc As Double
        ' Each style becomes a single line even when its list is empty; in that case the total
        ' length is zero.
        setBomList(channel_hi, mPacificPartsCalculation.channelPart(Thick, m3dPanel.PanelStyles.Hi), prc)
        setBomList(channel_lo, mPacificPartsCalculation.channelPart(Thick, m3dPanel.PanelStyles.Low), prc)

        addClamps(prc)
        addClips(prc)
        addTbars(prc)

        If mPacific.optSettingBlock <> mPacific.settingBlocks.None Then
            calcScrews()
            ' The same screws count is used for both of these parts.
            addBomItem(Hardware, "M-A-BA", screws, prc)
            addBomItem(Hardware, "M-S-ES", screws, prc)
            ' The one-quarter option picks M-SB-14; every other option except None picks M-SB-18.
            addBomItem(Hardware, IIf(mPacific.optSettingBlock = mPacific.settingBlocks.oneQuarter, "M-SB-14", "M-SB-18"), settingBlock, prc)
        End If

        ' add the sub-header b/c lowerLeft & lowerRightExt are present
        If mPacific.hasUchannel Then
            addBomItem(Hardware, "M-SUB4X6X76", 1, prc, "", "", False, "X")
        End If

        If Left(mPacific.optHDColor, 2) = "PC" Then
            ' These totals are filled by addClamps and addTbars; nothing in this module adds to
            ' totPCHinge or totPCExt beyond their reset to 0.
            addBomItem(Hardware, "PC-CLAMP", totPCClamp, prc, "", "", False, "X")
            addBomItem(Hardware, "PC-HANDLE", totPCHandle, prc, "", "", False, "X")
            addBomItem(Hardware, "PC-HINGE", totPCHinge, prc, "", "", False, "X")
            addBomItem(Hardware, "PC-EXTRUSION", totPCExt, prc, "", "", False, "X")
        End If

        unitBOM.AddBom(Hardware, prc, Nothing)

    End Sub

    ''' <summary>
    ''' Screw and setting-block counts are summed over all panels by calcScrews and reset by
    ''' clearTmpVar.
    ''' </summary>
    Private screws As Integer
    Private settingBlock As Integer
    Private channelLengths As String

    ''' <summary>
    ''' Uses each index of LeftPanel on RightPanel as well, so RightPanel needs at least as many
    ''' slots as LeftPanel. Empty slots are skipped by the single-panel overload.
    ''' </summary>
    Private Sub calcScrews()

        Dim idx As Integer = UBound(LeftPanel)
        For i As Integer = 0 To idx
            calcScrews(LeftPanel(i))
            calcScrews(RightPanel(i))
        Next
        calcScrews(mPacific.DoorPanel)

    End Sub

    ''' <summary>
    ''' A "Full End-Cap Panel" with width above 0 adds 4 screws and 2 blocks whatever the bottom
    ''' style. Any other panel counts only when the bottom style is Hi or Low: 2 screws, 1 more if
    ''' wider than 30, and 2 blocks. A "Face" panel with wall style Hi or Low also adds, for each
    ''' side where it is the last panel, 2 screws plus 1 if taller than 45. Example: a face panel 36
    ''' wide and 72 high, last on the left, both styles Hi, gets 3 + 3 = 6 screws and 2 blocks.
    ''' </summary>
    Private Sub calcScrews(p As m3dPanel.PanelDims)
        If p Is Nothing Then Return

        Dim w As Single = panelTopWidth(p)
        Dim h As Single = panelWallHeight(p, False)

        If p.pName = "Full End-Cap Panel" Then
            If w > 0 Then screws += 4
            If w > 0 Then settingBlock += 2
        Else  ' Face or Wall panel
            If mPacific.atBtm = m3dPanel.PanelStyles.Hi Or mPacific.atBtm = m3dPanel.PanelStyles.Low Then
                If w > 0 Then screws += 2
                If w > 30 Then screws += 1
                If w > 0 Then settingBlock += 2
            End If
        End If
        If p.pName = "Face" Then
            If mPacific.atWall = m3dPanel.PanelStyles.Hi Or mPacific.atWall = m3dPanel.PanelStyles.Low Then
                If p.lastPanelLeft Then
                    If h > 0 Then screws += 2
                    If h > 45 Then screws += 1
                End If
                If p.lastPanelRight Then
                    If h > 0 Then screws += 2
                    If h > 45 Then screws += 1
                End If
            End If
        End If
    End Sub

#Region " Calculate Uchannel "

    ''' <summary>
    ''' One channel cut, with its length in the panel dimension units and miter values kept as
    ''' strings. The notch and thick fields are not set anywhere in this module.
    ''' </summary>
    Public Structure cutInfo
        Dim cutLen As Single
        Dim cutMiterL As String
        Dim cutMiterR As String
        Dim nchTop As String
        Dim nchBtm As String
        Dim thick As Single
    End Structure

    ''' <summary>
    ''' Cut lists for the Hi and Low channel parts; setHardwareItems turns each list into one BOM
    ''' line.
    ''' </summary>
    Private channel_hi As List(Of cutInfo)
    Private channel_lo As List(Of cutInfo)
    Private totChanHi As Single
    Private totChanLo As Single
    Private totChan12 As Single

    ''' <summary>
    ''' For every non-empty panel slot, adds two cuts of the panel width. The first goes to the Low
    ''' list when the bottom style is Low and to the Hi list otherwise; the second always goes to
    ''' the Hi list.
    ''' </summary>
    Private Sub calculateUchannel(panel() As m3dPanel.PanelDims)
        Dim idx As Integer = UBound(panel)
        For i As Integer = 0 To idx
            If panel(i) Is Nothing Then
            Else
                ' for each panel, calculate 2 U channel from panel C1 to C2 plus X (4)
                Dim tmpCutInfo As cutInfo = New cutInfo
                ' first which panel's bottom are we at?
                ' Wall panel or end panel always have the b11 value
                tmpCutInfo.cutLen = panel(i).pWidth
                ' Assigning 0 to these String fields stores "0", which miterInstruction treats as
                ' no miter.
                tmpCutInfo.cutMiterR = 0
                tmpCutInfo.cutMiterL = 0

                If mPacific.ChannelFab = mPacific.chanFab.Plus4SqCut Then
                    uChannelPlus4(tmpCutInfo)
                End If

                If mPacific.atBtm = m3dPanel.PanelStyles.Low Then
                    channel_lo.Add(tmpCutInfo)
                Else
                    channel_hi.Add(tmpCutInfo)  ' default 
                End If

                ' need a copy of the same item as both wall & end panel bottom
                tmpCutInfo = New cutInfo
                tmpCutInfo.cutLen = panel(i).pWidth
                tmpCutInfo.cutMiterR = 0
                tmpCutInfo.cutMiterL = 0

                If mPacific.ChannelFab = mPacific.chanFab.Plus4SqCut Then
                    uChannelPlus4(tmpCutInfo)
                End If

                channel_hi.Add(tmpCutInfo)  ' default 
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds up to three door cuts: a vertical one when the door is the last panel on the left, a
    ''' bottom one, and a vertical one when it is the last panel on the right. The vertical cuts
    ''' need wall style Hi or Low, and the bottom cut needs bottom style Hi or Low.
    ''' </summary>
    Private Sub calculateUchannel()  ' door panel
        If mPacific.DoorPanel Is Nothing Then Exit Sub

        Dim tmpCutInfo As cutInfo

        ''  ok what does channel look like for right panel hinge on wall?
        '  ok again we have a closure? or sliding door?
        '  We need to match the panel bottom with the right panel top (depending on the wall)
        If (mPacific.atWall = m3dPanel.PanelStyles.Hi Or mPacific.atWall = m3dPanel.PanelStyles.Low) And mPacific.DoorPanel.lastPanelLeft Then
            ' channel is match to the panel height from the default height
            tmpCutInfo = New cutInfo
            ' Example: door height 72 with bottom style Hi gives 72 − 0.75 = 71.25.
            tmpCutInfo.cutLen = mPacific.DoorPanel.pHeight - channelVertDeductBtm()
            tmpCutInfo.cutMiterR = 0
            tmpCutInfo.cutMiterL = 0
            If mPacific.ChannelFab = mPacific.chanFab.Plus4SqCut Then
                uChannelPlus4(tmpCutInfo)
            End If
            If mPacific.atWall = m3dPanel.PanelStyles.Hi Then
                channel_hi.Add(tmpCutInfo)
            Else
                channel_lo.Add(tmpCutInfo)
            End If
        End If

        ' what lenght are we at in Btm
        If mPacific.atBtm = m3dPanel.PanelStyles.Hi Or mPacific.atBtm = m3dPanel.PanelStyles.Low Then
            ''  now bottom
            ' channel if always cut to size of the panel minus the thickness of it
            tmpCutInfo = New cutInfo
            tmpCutInfo.cutLen = mPacific.DoorPanel.pWidth
            ' Thickness is removed only on sides where the door meets another panel. Example:
            ' width 30 with neither side last gives 30 − 0.375 − 0.375 = 29.25; with Plus4SqCut
            ' this becomes 33.25 and rounds to 33.
            If mPacific.DoorPanel.lastPanelLeft = False Then tmpCutInfo.cutLen -= Thick
            If mPacific.DoorPanel.lastPanelRight = False Then tmpCutInfo.cutLen -= Thick
            tmpCutInfo.cutMiterR = 0
            tmpCutInfo.cutMiterL = 0
            If mPacific.ChannelFab = mPacific.chanFab.Plus4SqCut Then
                uChannelPlus4(tmpCutInfo)
            End If
            If mPacific.atBtm = m3dPanel.PanelStyles.Hi Then
                channel_hi.Add(tmpCutInfo)
            Else
                channel_lo.Add(tmpCutInfo)
            End If
        End If

        ' ok and what does channel look like for left panel hinge on wall?
        ' We need to match the panel bottom with the Left panel top (depending on the wall)
        If (mPacific.atWall = m3dPanel.PanelStyles.Hi Or mPacific.atWall = m3dPanel.PanelStyles.Low) And mPacific.DoorPanel.lastPanelRight Then
            ' channel is match to the panel height from the default height
            tmpCutInfo = New cutInfo
            ' Unlike the left vertical cut, this one also adds dblHOutage of the door's levelL1
            ' before the bottom deduction.
            tmpCutInfo.cutLen = mPacific.DoorPanel.pHeight + dblHOutage(mPacific.DoorPanel.levelL1) - channelVertDeductBtm()
            tmpCutInfo.cutMiterR = 0
            tmpCutInfo.cutMiterL = 0
            If mPacific.ChannelFab = mPacific.chanFab.Plus4SqCut Then
                uChannelPlus4(tmpCutInfo)
            End If
            If mPacific.atWall = m3dPanel.PanelStyles.Hi Then
                channel_hi.Add(tmpCutInfo)
            Else
                channel_lo.Add(tmpCutInfo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The cut is passed ByRef, so it changes the caller's copy before that copy is added to a
    ''' list.
    ''' </summary>
    Private Sub uChannelPlus4(ByRef this As cutInfo)
        ' what we might consider is the Length after cut (what is the precision of our saw and cut?)
        this.cutLen += 4
        ' Change miter cut for cut inch like 45 or 27.5 (Left we did Clockwise that is the default setting)
        this.cutMiterR = 0
        this.cutMiterL = 0
        ' Math.Round rounds to even by default, so 34.5 becomes 34 while 35.5 becomes 36.
        this.cutLen = Math.Round(this.cutLen, 0)
        ' getting close to what it is on the paper
        ' we need to track the different instruction in order to notice that it need to be created a seperate BOM line for the same Extrusion Number.
    End Sub

    ''' <summary>
    ''' Bottom style Hi deducts 0.75 and Low deducts 0.375; any other style leaves the default 0.
    ''' </summary>
    Private Function channelVertDeductBtm() As Single

        If mPacific.atBtm = m3dPanel.PanelStyles.Hi Then
            channelVertDeductBtm = 0.75
        ElseIf mPacific.atBtm = m3dPanel.PanelStyles.Low Then
            channelVertDeductBtm = 0.375
        End If

    End Function
#End Region

    ''' <summary>
    ''' Sums all cut lengths and builds one instruction per cut. A single cut gets its instruction
    ''' followed by desc. Several cuts are joined with ";" and grouped; if the grouped text still
    ''' contains ";", it goes in the grouped field and only desc stays as the instruction. The BOM
    ''' quantity is the total converted by toFT2. The callers here ignore the returned unconverted
    ''' total.
    ''' </summary>
    Private Function setBomList(items As List(Of cutInfo), part As String, ByRef prc As Double, Optional desc As String = "") As Single
        Dim ttlLen As Single = 0
        Dim instructTmp As String = ""
        Dim groupedTmp As String = ""
        Dim InstructList As New List(Of String)
        For Each itm As cutInfo In items
            ttlLen += itm.cutLen
            InstructList.Add(instructionString_H(itm))
        Next

        If InstructList.Count = 1 Then
            instructTmp = InstructList(0) & " " & desc
        Else
            groupedTmp = groupInstructions(String.Join(";", InstructList))
            instructTmp = desc
            ' When grouping merges everything into one entry, that entry becomes the plain
            ' instruction and the grouped field is cleared.
            If InStr(groupedTmp, ";") = 0 Then
                instructTmp = groupedTmp & " " & desc
                groupedTmp = ""
            End If
        End If

        addBomItem(Hardware, part, toFT2(ttlLen), prc, groupedTmp, instructTmp)
        Return ttlLen
    End Function

    ''' <summary>
    ''' Maps the translated hardware colour to a part-number suffix. A non-empty chFlag changes the
    ''' "S" result to "CH" for SLV, PCMB, PCWH and PCOWC. PCBB and PCSB both give "BN", and unlisted
    ''' colours give "". Every caller in this module passes "".
    ''' </summary>
    Private Function colorSuffix(Optional chFlag As String = "") As String
        Dim tmp As m3dPanel.pHdColor = mPacific.translateHdColor(mPacific.optHDColor)
        If tmp = m3dPanel.pHdColor.SLV And chFlag <> "" Then Return "CH"
        If tmp = m3dPanel.pHdColor.SLV And chFlag = "" Then Return "S"
        If tmp = m3dPanel.pHdColor.BN Then Return "BN"
        If tmp = m3dPanel.pHdColor.ORB Then Return "ORB"
        If tmp = m3dPanel.pHdColor.MB Then Return "MB"
        If tmp = m3dPanel.pHdColor.PN Then Return "PN"
        If tmp = m3dPanel.pHdColor.BB Then Return "BB"
        If tmp = m3dPanel.pHdColor.SB Then Return "SB"

        If tmp = m3dPanel.pHdColor.PCBB Then Return "BN"
        If tmp = m3dPanel.pHdColor.PCSB Then Return "BN"
        If tmp = m3dPanel.pHdColor.PCMB And chFlag <> "" Then Return "CH"
        If tmp = m3dPanel.pHdColor.PCMB And chFlag = "" Then Return "S"

        If tmp = m3dPanel.pHdColor.PCWH And chFlag <> "" Then Return "CH"
        If tmp = m3dPanel.pHdColor.PCWH And chFlag = "" Then Return "S"

        If tmp = m3dPanel.pHdColor.PCOWC And chFlag <> "" Then Return "CH"
        If tmp = m3dPanel.pHdColor.PCOWC And chFlag = "" Then Return "S"

        Return ""
    End Function
    ''' <summary>
    ''' The cut is received ByVal, so rewriting its miter fields here does not change the list
    ''' entry. Example: length 34 with left miter "45" and right "0" gives "- " + Frac(34) + " ( " +
    ''' Frac(45) + " deg left )".
    ''' </summary>
    Private Function instructionString_H(itm As cutInfo) As String

        Dim istr As String = ""
        If itm.cutLen <> 0 Then
            istr = istr & "- " & Frac(itm.cutLen)
        End If

        itm.cutMiterL = miterInstruction(itm.cutMiterL)
        itm.cutMiterR = miterInstruction(itm.cutMiterR)

        If itm.cutMiterL <> "" Or itm.cutMiterR <> "" Then
            istr = istr & " ( "
            If itm.cutMiterL <> "" Then
                istr = istr & itm.cutMiterL & " left"
            End If
            If itm.cutMiterL <> "" And itm.cutMiterR <> "" Then
                istr = istr & " - "
            End If
            If itm.cutMiterR <> "" Then
                istr = istr & itm.cutMiterR & " right"
            End If
            istr = istr & " )"
        End If

        Return istr

    End Function

    ''' <summary>
    ''' Empty, "0", "90H", "-90H" and Nothing all mean no miter instruction.
    ''' </summary>
    Private Function miterInstruction(val As String) As String
        If val = "" Or val = "0" Or val = "90H" Or val = "-90H" Or val Is Nothing Then
            Return ""
        End If
        Dim start_deg As String = " deg"

        Dim cutVal As Single = 0
        Dim panelSuffix As String = ""
        Dim revTmp As String = ""

        ' separate cut value from orientation (H or V)
        If Right(val, 1) = "H" Or Right(val, 1) = "V" Then
            ' The trailing H or V is split off and the rest is converted implicitly to Single, so
            ' the rest must be numeric.
            cutVal = Left(val, Len(val) - 1)
            panelSuffix = Right(val, 1)
        Else
            cutVal = val
        End If

        ' now add "Reverse" at the begining of the Instruction string to match the reverse cut
        revTmp = IIf(cutVal < 0, "Reverse ", "")
        miterInstruction = revTmp & Frac(Math.Abs(cutVal)) & panelSuffix & start_deg
    End Function

    ''' <summary>
    ''' With a squared hinge face, the chosen optGTW option moves part of the wall clamp count to a
    ''' special part and books the rest as C-GTW. Offset2x2_Wall_Btm moves all of it. With a beveled
    ''' face, all clamps go to C-BGTW; any other face adds no wall clamp line. Example: 6 clamps, 2
    ''' at the wall, HD_Offset2H gives 2 C-HDGTW and 4 C-GTW.
    ''' </summary>
    Private Sub addClamps(ByRef prc As Double)
        Dim qty As Integer = mNiagara.NiaCountGTWclamps()   ' take care of wall clamp
        Dim qWallHC As Integer = mNiagara.NiaCountGTWclampsAtWall()   ' take care of wall clamp at wall
        Dim qGTWHC As Integer = qWallHC
        If mPacific.HngFace = mShowerUnit.HingeFaces.Squared Then
            If mPacific.optGTW = mPacific.GTWOptions.HD_Offset2H_hngSideOnly Then
                qty -= qGTWHC
                addBomItem(Hardware, "C-HDGTW-" & colorSuffix(""), qGTWHC, prc)
            ElseIf mPacific.optGTW = mPacific.GTWOptions.HD_Offset1H_hngSideOnly Then
                qty -= qGTWHC
                addBomItem(Hardware, "C-WM-" & colorSuffix(""), qGTWHC, prc)
            ElseIf mPacific.optGTW = mPacific.GTWOptions.Offset2x2_Wall Then
                qty -= qWallHC
                addBomItem(Hardware, "C-GTWWSL-" & colorSuffix(""), qWallHC, prc)
            ElseIf mPacific.optGTW = mPacific.GTWOptions.Offset2x2_Wall_Btm Then
                qWallHC = qty
                qty = 0
                addBomItem(Hardware, "C-GTWWSL-" & colorSuffix(""), qWallHC, prc)
            ElseIf mPacific.optGTW = mPacific.GTWOptions.HD_Offset2H Then
                qty -= qWallHC
                addBomItem(Hardware, "C-HDGTW-" & colorSuffix(""), qWallHC, prc)
            ElseIf mPacific.optGTW = mPacific.GTWOptions.HD_Offset1H Then
                qty -= qWallHC
                addBomItem(Hardware, "C-WM-" & colorSuffix(""), qWallHC, prc)
            End If
            addBomItem(Hardware, "C-GTW-" & colorSuffix(""), qty, prc)
        ElseIf mPacific.HngFace = mShowerUnit.HingeFaces.Beveled Then
            addBomItem(Hardware, "C-BGTW-" & colorSuffix(""), qty, prc)  ' Beveled Glass to Wall Clamp
        End If
        Dim opClmp As Integer = mNiagara.NiaCountGTG90clamps()
        addBomItem(Hardware, "C-TGOF90-" & colorSuffix(""), opClmp, prc)

        ' Only the remaining standard clamps and the 90° clamps are counted toward the PC clamp
        ' total; the special parts are not.
        totPCClamp += qty + opClmp
    End Sub

    ''' <summary>
    ''' The compression clip option swaps the clip part for the clamp version with the same count.
    ''' </summary>
    Private Sub addClips(ByRef prc As Double)
        ' might need to check the end face too.
        Dim qClips As Integer = mNiagara.NiaCountGTWclips()
        If mPacific.optCompressClip Then ' additional part
            addBomItem(Hardware, "C-NFCLAMP-" & colorSuffix(""), qClips, prc)
        Else
            addBomItem(Hardware, "C-NFCLIP-" & colorSuffix(""), qClips, prc)
        End If
        totPCClamp += qClips
    End Sub

    ''' <summary>
    ''' All three handle counts are also added to the PC handle total.
    ''' </summary>
    Private Sub addTbars(ByRef prc As Double)
        ' might need to check the end face too.
        ' we need tbar for the unit + handle on Lid (SM or 24SM?)
        Dim q18SM As Integer = mShowerUnit.count18SM(True)
        Dim q24SM As Integer = mShowerUnit.count24SM(True)
        Dim q24BTB As Integer = mShowerUnit.count24BTB(True)

        addBomItem(Hardware, "HA-18SMTB-" & colorSuffix(""), q18SM, prc)
        addBomItem(Hardware, "HA-24SMTB-" & colorSuffix(""), q24SM, prc)
        addBomItem(Hardware, "HA-24BTBSW-" & colorSuffix(""), q24BTB, prc)

        totPCHandle += q18SM + q24SM + q24BTB
    End Sub
    ''' <summary>
    ''' Before each glass lite is passed on, sets its gType from the exact drawing class of its
    ''' panel. GetType equality does not match subclasses, and a lite whose class matches none of
    ''' the checks keeps its existing gType. The door is handled first, then the left wall and then
    ''' the right wall, each as quantity 1 with the "P" code and the customer location.
    ''' </summary>
    Private Sub setGlassItems(discount As Single)

        If DoorPanel IsNot Nothing Then    ' make sure we get the inside or outside
            ' For the door, only the right-panel drawing class changes the type.
            If DoorPanel.glassLite.panel.GetType() = GetType(cDrawRightPnl) Then
                DoorPanel.glassLite.gType = mShowerUnit.gTypes.RightPanel
            End If
            mPacificPartsCalculation.setGlassItems("P", mSalesOrder.Customer_Location(customer), DoorPanel.glassLite, discount, "", 1)
        End If
        For i As Integer = 0 To UBound(LeftPanel) ' left wall first
            If LeftPanel(i) IsNot Nothing Then
                If LeftPanel(i).glassLite IsNot Nothing Then    ' make sure we get the inside or outside
                    If LeftPanel(i).glassLite.panel.GetType() = GetType(cDrawLeftPnl) Then
                        LeftPanel(i).glassLite.gType = mShowerUnit.gTypes.LeftPanel
                    End If
                    If LeftPanel(i).glassLite.panel.GetType() = GetType(cDrawLeftNch) Then
                        LeftPanel(i).glassLite.gType = mShowerUnit.gTypes.LeftNotch
                    End If
                    If LeftPanel(i).glassLite.panel.GetType() = GetType(cDrawLeftDbl) Then
                        LeftPanel(i).glassLite.gType = mShowerUnit.gTypes.LeftDouble
                    End If
                    mPacificPartsCalculation.setGlassItems("P", mSalesOrder.Customer_Location(customer), LeftPanel(i).glassLite, discount, "", 1)
                End If
            End If
        Next
        For i As Integer = 0 To UBound(RightPanel) ' right wall items
            If RightPanel(i) IsNot Nothing Then
                If RightPanel(i).glassLite IsNot Nothing Then    ' make sure we get the inside or outside
                    If RightPanel(i).glassLite.panel.GetType() = GetType(cDrawRightPnl) Then
                        RightPanel(i).glassLite.gType = mShowerUnit.gTypes.RightPanel
                    End If
                    If RightPanel(i).glassLite.panel.GetType() = GetType(cDrawRightNch) Then
                        RightPanel(i).glassLite.gType = mShowerUnit.gTypes.RightNotch
                    End If
                    If RightPanel(i).glassLite.panel.GetType() = GetType(cDrawRightDbl) Then
                        RightPanel(i).glassLite.gType = mShowerUnit.gTypes.RightDouble
                    End If
                    mPacificPartsCalculation.setGlassItems("P", mSalesOrder.Customer_Location(customer), RightPanel(i).glassLite, discount, "", 1)
                End If
            End If
        Next

    End Sub

End Module
