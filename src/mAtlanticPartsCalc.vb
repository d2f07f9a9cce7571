' Builds the shower enclosure's bill of materials and grid price in setHardwareItems. It first
' derives a jamb height and door width from the door panel's size and the top, curb and door
' options. It then adds profiles, door-assembly parts, strike parts, screws, brackets, subs and
' setting blocks to the Hardware and door lists. Most blocks run only when optGlazedKD names a
' package that includes those parts, so the same string tests recur. GridPriceTotal is handed to
' every setBomList and addBomItem call and ends up with Hardware in unitBOM. The calculate* and
' calcScrews calls must run before the lists and counts they fill are read.
Partial Module mAtlanticPartsCalc
    ''' <summary>
    ''' The jambHeight, doorWidth and panelwidth set in the first block feed every later door and
    ''' strike part, so they stay zero when the door panel has no positive height and width.
    ''' </summary>
    Private Sub setHardwareItems()
        ' A Double starts at zero here; it is then passed through the calls below, added to at the
        ' rip and panel steps, and may be replaced near the end.
        Dim GridPriceTotal As Double
        Dim jambHeight, doorHeight, doorWidth As Single
        Dim panelwidth As Single
        Dim beadLen As Integer

        'these calculations are for the header
        If dbl(mPacific.DoorPanel.pHeight) > 0 And dbl(mPacific.DoorPanel.pWidth) > 0 Then

            ' Read once here, because both door widths and several framed-door lengths further
            ' down are built from the panel width.
            panelwidth = mPacific.DoorPanel.glassLite.panel.panelwidth
            jambHeight = mPacific.DoorPanel.pHeight
            ' A header takes 1.1875 off the opening height, and a full curb takes another 1.1875,
            ' so a 72 opening with both gives a jamb of 69.625.
            If AtlTopOpt = AtlTopOpts.Header Then jambHeight = jambHeight - 1.1875

            If AtlCurbOpt = AtlCurbOpts.Full Then jambHeight = jambHeight - 1.1875

            ' The standalone case overrides both deductions: 72 - 1.1875 + 0.4375 gives 71.25
            ' whatever the top and curb options are.
            If theVillStandAlone() Then jambHeight = mPacific.DoorPanel.pHeight - 1.1875 + 0.4375
            ' A framed door is the panel plus 1.9375 (24 becomes 25.9375), while a semi-frameless
            ' door adds 1; with no door the opening width itself is used.
            If Not noDoor And (AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP) Then doorWidth = panelwidth + 1.9375
            If Not noDoor And (AtlDoorOpt = AtlDoorOpts.SemiFL Or AtlDoorOpt = AtlDoorOpts.SemiFLCP) Then doorWidth = panelwidth + 1
            If noDoor And mPacific.DoorPanel.pWidth > 0 Then doorWidth = mPacific.DoorPanel.pWidth

        End If
        'calculate the price for this item only
        If optGlazedKD = "Complete Unit" OrElse optGlazedKD = "KD Door KD Panel" OrElse optGlazedKD = "Glazed Door KD Panel" OrElse optGlazedKD = "Setup Only" Then
            ' The header's profiles come from calculateHeader into headers, and its snap fill is
            ' the door width unless the strike sits in the head, where a steam snap fill is listed
            ' instead.
            If AtlTopOpt = AtlTopOpts.Header Then
                Dim ItmTitle As String
                ItmTitle = "HEADER"
                calculateHeader()
                setBomList(headers, E_HEF(), GridPriceTotal, ItmTitle)
                If Not AtlStrikeOpt = AtlStrikeOpts.PolyStrikeHead Then
                    ' Pieces are only queued in _S_Fill here; they are written out once, after the
                    ' curb has had its chance to add its own piece.
                    _S_Fill.Add(itm(doorWidth, "", "", ""))
                End If
                If noDoor And mPacific.DoorPanel.pWidth > 0 Then
                    ' With no door, a short header-support piece is listed with a fixed quantity
                    ' of 0.125 and a 3/4 label.
                    addBomItem(Hardware, E_WJ() & colorSuffixAtl(), 0.125, GridPriceTotal, "", "- " & Frac(0.75) & " -Header Support Mount", True)
                End If

            End If
            If AtlCurbOpt = AtlCurbOpts.Full Then
                Dim itemTitle As String = "BASE w/Weep Holes"
                calculateThreshold()
                setBomList(tholds, E_HEF(), GridPriceTotal, itemTitle)
                ' With both a header and a full curb, _S_Fill holds two door-width pieces by the
                ' time it is written.
                _S_Fill.Add(itm(doorWidth, "", "", ""))
            End If
            ' A single write covers the header and curb snap fills, so any change to _S_Fill must
            ' happen above this line.
            setBomList(_S_Fill, "E-SF-126-", GridPriceTotal)

            ' The rip length comes from LevelOpening of the opening width, plus 2 for a
            ' Plus2Mitered header; for example, a result of 36 becomes 38.
            If curbLeveler Then
                Dim baseOpening As Double = 0
                Dim riplen As Double = 0
                ' A missing door panel makes the opening 0 instead of reading a width from it.
                If mPacific.DoorPanel Is Nothing Then
                    baseOpening = 0
                Else
                    baseOpening = mPacific.DoorPanel.pWidth
                End If
                riplen = mPacific.LevelOpening(baseOpening)
                If mPacific.HeaderFab = mPacific.hdrFab.Plus2Mitered Then riplen += 2
                Dim len As String = "- " & Frac(riplen)

                hasRip = True
                ' The rip item carries a zero price argument; its cost is added once through the
                ' APNL_+_RIP grid price on the next line, and hasRip records that a rip was
                ' listed.
                addBomItem(Hardware, "E-BB-144-" & colorSuffixAtl(), toFT2(riplen), 0, $" **Rip Beauty Bar 0 to {curbLevelVal} as Curb Leveler", len, True)
                GridPriceTotal += getGridPrice("APNL_+_RIP")
            End If


            ' These three calls fill the post, buttress-threshold and base-channel lists read by
            ' the setBomList calls that follow, so their order matters.
            calculatePosts()
            calculateButtressThold()
            calculateBaseWallChannel()
            setBomList(_W_Jamb, E_WJ(), GridPriceTotal)
            setBomList(_H_Post, E_CHP(), GridPriceTotal)
            setBomList(_S_Jamb, "E-ILS-", GridPriceTotal)
            setBomList(_AD_Post, "E-AP-168-", GridPriceTotal)
            ' The same _AD_Post list is written under two part numbers, so each of its entries
            ' appears twice in the BOM.
            setBomList(_AD_Post, "E-APR-168-", GridPriceTotal)
            setBomList(_35_Post, "E-135P-168-", GridPriceTotal)
            setBomList(_90_Snap, "E-90SP-156-", GridPriceTotal)

            ' BeautyBar2 wins over BeautyBar: two bars double both the bar footage and the
            ' ceiling-mount quantity, 0.25 against 0.125.
            If BeautyBar2 Then
                addBomItem(Hardware, "E-BB-144-" & colorSuffixAtl(), toFT2(BB_length) * 2, GridPriceTotal, "", "- 2@ " & Frac(BB_length) & "", True)
                addBomItem(Hardware, E_WJ() & colorSuffixAtl(), 0.25, GridPriceTotal, "", "- 2@ " & Frac(1.1875) & " -Beauty Bar Ceiling mount", True)
            ElseIf BeautyBar Then
                addBomItem(Hardware, "E-BB-144-" & colorSuffixAtl(), toFT2(BB_length), GridPriceTotal, "", "- " & Frac(BB_length) & "", True)
                addBomItem(Hardware, E_WJ() & colorSuffixAtl(), 0.125, GridPriceTotal, "", "- " & Frac(1.1875) & " -Beauty Bar Ceiling mount", True)
            End If
            setBomList(_B_Thold, "E-BTH-156-", GridPriceTotal)
            ' The horizontal vinyl is rounded to whole feet by toFT0 and doubled, and the label
            ' shows that same footage.
            addBomItem(Hardware, H_PanelBead(), toFT0(vinyl_H) * 2, GridPriceTotal, "", "- " & toFT0(vinyl_H) * 2 & "ft", True)
            addBomItem(Hardware, V4_PanelBead(), toFT0(vinyl_V14), GridPriceTotal, "", "- " & toFT0(vinyl_V14) & "ft", True)
            addBomItem(Hardware, V3_PanelBead(), toFT0(vinyl_V36), GridPriceTotal, "", "- " & toFT0(vinyl_V36) & "ft", True)


        End If

        'doors
        If Not noDoor And dbl(mPacific.DoorPanel.pWidth) > 0 And dbl(mPacific.DoorPanel.pHeight) > 0 Then

            'calculate the price for this item only
            If optGlazedKD = "Complete Unit" OrElse optGlazedKD = "KD Door KD Panel" OrElse optGlazedKD = "Glazed Door KD Panel" OrElse optGlazedKD = "Door Only" Then
                ' dr_label is blank for the knock-down package and "X" otherwise; it is passed as
                ' the last argument of the hinge-part items below.
                Dim dr_label As String = IIf(optGlazedKD = "KD Door KD Panel", "", "X")
                ' For the knock-down package, door parts go into mHeavyPartsCalculation.Hardware
                ' instead of DoorAssy(1).
                Dim DoorAssy As qeBOM = mPacificPartsCalculation.DoorAssy(1)
                If optGlazedKD = "KD Door KD Panel" Then
                    DoorAssy = mHeavyPartsCalculation.Hardware
                End If
                If AtlDoorOpt = AtlDoorOpts.SemiFL Or AtlDoorOpt = AtlDoorOpts.SemiFLCP Then
                    ' A semi-frameless door is exactly as tall as its glass panel, while a framed
                    ' door adds 1.75 for its rails.
                    doorHeight = mPacific.DoorPanel.glassLite.panel.panelheight
                    Dim msg As String = ""
                    ' The jamb needs a notch when it is less than 0.875 taller than the door: a 70
                    ' door on a 70.5 jamb gives a pre-cut of 70.9375. The standalone message
                    ' replaces it.
                    If jambHeight < doorHeight + 0.875 Then msg = "**Pre-cut " & Frac(jambHeight + 0.4375) & " notch & trim top to final length"
                    If theVillStandAlone() Then msg = "**REVERSIBLE – Do not flush cut "
                    addBomItem(DoorAssy, E_SHJ() & colorSuffixAtl(), toFT2(jambHeight), GridPriceTotal, msg, "- " & Frac(jambHeight) & "", True)
                    addBomItem(DoorAssy, E_HS() & colorSuffixAtl(), toFT2(doorHeight), GridPriceTotal, "", "- " & Frac(doorHeight) & "", True)
                    addBomItem(DoorAssy, "M-CHS", 1, GridPriceTotal, "", "- " & Frac(doorHeight) & "", True)
                    ' Semi-frameless bead runs only along the panel height, rounded to whole feet.
                    beadLen = toFT0(mPacific.DoorPanel.glassLite.panel.panelheight)
                    addBomItem(DoorAssy, SemiFlDoorBead(), beadLen, GridPriceTotal, "", "- " & Frac(beadLen) & "ft", True)
                    addBomItem(DoorAssy, "M-CHP", 2, GridPriceTotal, "", "", True, dr_label)
                    addBomItem(DoorAssy, "MH-CHW", 2, GridPriceTotal, "", "", True, dr_label)
                    addBomItem(DoorAssy, "M-S-SFLRBWS", 2, GridPriceTotal, "", "", True, dr_label)
                    addBomItem(DoorAssy, "M-PW", 2, GridPriceTotal, "", "", True, "X")
                ElseIf AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP Then
                    ' For a 68 panel the framed door is 69.75, and that height sets the hinge
                    ' stile, the mag stile and the mag strip.
                    doorHeight = mPacific.DoorPanel.glassLite.panel.panelheight + 1.75
                    Dim msg As String = ""
                    If jambHeight < doorHeight + 0.875 Then msg = "**Pre-cut " & Frac(jambHeight + 0.4375) & " notch & trim top to final length"
                    If theVillStandAlone() Then msg = "**REVERSIBLE – Do not flush cut "
                    addBomItem(DoorAssy, E_SHJ() & colorSuffixAtl(), toFT2(jambHeight), GridPriceTotal, msg, "- " & Frac(jambHeight) & "", True)
                    addBomItem(DoorAssy, E_HS() & colorSuffixAtl(), toFT2(doorHeight), GridPriceTotal, "", "- " & Frac(doorHeight) & "", True)
                    addBomItem(DoorAssy, "E-GSCH-124-" & colorSuffixAtl(), toFT2((panelwidth + 1.5) * 2), GridPriceTotal, "", "- 2@ " & Frac(panelwidth + 1.5) & "", True)
                    msg = ""
                    If AtlDoorOpt = AtlDoorOpts.FramedCP Then msg = "**Framed C-Pull - No handle holes in stile"
                    ' Handle holes are centred at half the door height, passed through RoundUp16;
                    ' a 69.75 door gives 34.875. The C-pull variant drills none.
                    If AtlDoorOpt = AtlDoorOpts.Framed Then msg = "**Center Handle Holes : " & Frac(RoundUp16(CStr(doorHeight / 2)))
                    addBomItem(DoorAssy, E_MGSCH() & colorSuffixAtl(), toFT2(doorHeight), GridPriceTotal, msg, "- " & Frac(doorHeight) & " w/Mag strip", True)
                    addBomItem(DoorAssy, "M-FSDM", toFT2(doorHeight), GridPriceTotal, "", "", True, "X")
                    addBomItem(DoorAssy, "M-CHS", 1, GridPriceTotal, "", "- " & Frac(doorHeight) & "", True)
                    ' Framed bead runs the whole glass perimeter: a 24 by 68 panel gives (24+68)*2
                    ' = 184 inches before conversion to feet.
                    beadLen = toFT0((mPacific.DoorPanel.glassLite.panel.panelwidth + mPacific.DoorPanel.glassLite.panel.panelheight) * 2)
                    addBomItem(DoorAssy, FramedDoorBead(), beadLen, GridPriceTotal, "", "- " & Frac(beadLen) & "ft", True)
                    addBomItem(DoorAssy, "M-CHP", 2, GridPriceTotal, "", "", True, dr_label)
                    addBomItem(DoorAssy, "MH-CHW", 2, GridPriceTotal, "", "", True, dr_label)
                    addBomItem(DoorAssy, "M-S-ES", 4, GridPriceTotal, "", "", True, dr_label)
                    addBomItem(DoorAssy, "M-PW", 2, GridPriceTotal, "", "", True, "X")
                End If
            End If
        End If
        ' Strike-side parts belong to the packages that include setup, so Door Only skips them.
        If Not noDoor And dbl(mPacific.DoorPanel.pWidth) > 0 And dbl(mPacific.DoorPanel.pHeight) > 0 Then
            If optGlazedKD = "Complete Unit" OrElse optGlazedKD = "KD Door KD Panel" OrElse optGlazedKD = "Glazed Door KD Panel" OrElse optGlazedKD = "Setup Only" Then
                ' The level outage changes sign when the hinges are on the right, and it only
                ' shifts the cut length shown in the labels. With a 0.25 outage and right hinges,
                ' the label shows the jamb minus 0.25, while the quantity still uses jambHeight.
                Dim SillGap As Single = IIf(mPacific.DoorPanel.mHingeLocation = m3dPanel.iLoc.iDoorRight, -dblHOutage(mPacific.DoorPanel.levelL1), dblHOutage(mPacific.DoorPanel.levelL1))
                If AtlDoorOpt = AtlDoorOpts.SemiFL Or AtlDoorOpt = AtlDoorOpts.SemiFLCP Then
                    ' Each strike option lists its own seals; only the head option adds a steam
                    ' snap fill across doorWidth, in place of the header snap fill left out
                    ' earlier.
                    If AtlStrikeOpt = AtlStrikeOpts.Standard Then
                        addBomItem(Hardware, E_SJSFL() & colorSuffixAtl(), toFT2(jambHeight), GridPriceTotal, "", "- " & Frac(jambHeight + SillGap) & " w/3"" mag & bulb seals", True)
                        addBomItem(Hardware, "M-SFLBSW", 2, GridPriceTotal, "", "- insert in Strike", True)
                        addBomItem(Hardware, "M-SFLM3W", 1, GridPriceTotal, "", "- insert in Strike", True)
                    ElseIf AtlStrikeOpt = AtlStrikeOpts.PolyStrikeJamb Then
                        addBomItem(Hardware, "M-P-14SJPAN", 1, GridPriceTotal, "", "- " & Frac(jambHeight + SillGap) & " w/1.5"" mag & bulb seals", True)
                        addBomItem(Hardware, "M-SFLBSW", 2, GridPriceTotal, "", "- insert in Poly Strike", True)
                        addBomItem(Hardware, "M-SFLM1.5W", 1, GridPriceTotal, "", "- insert in Poly Strike", True)
                    ElseIf AtlStrikeOpt = AtlStrikeOpts.PolyStrikeHead Then
                        addBomItem(Hardware, "M-P-14SJPAN", 1, GridPriceTotal, "", "- " & Frac(jambHeight + SillGap) & " w/bulb seals", True)
                        addBomItem(Hardware, "M-SFLBSW", 2, GridPriceTotal, "", "- insert in Poly Strike", True)
                        addBomItem(Hardware, "E-SFS-132-" & colorSuffixAtl(), toFT2(doorWidth), GridPriceTotal, "", "- " & Frac(doorWidth) & " w/1.5"" mag & bulb seal", True)
                        addBomItem(Hardware, "M-SFLBS", 1, GridPriceTotal, "", "- insert in steam snap fill", True)
                        addBomItem(Hardware, "M-SFLM1.5", 1, GridPriceTotal, "", "- insert in steam snap fill", True)
                    End If
                    ' The quantity is fixed at 0.3 whatever the strike, and only the label follows
                    ' the panel width plus 0.5625.
                    addBomItem(Hardware, "M-P-14DS", 0.3, GridPriceTotal, "", "- " & Frac(panelwidth + 0.5625) & "", True)
                ElseIf AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP Then
                    ' A framed door's strike jamb gets mag strip for its full length, and its cap
                    ' and tape run the panel width plus 0.75.
                    addBomItem(Hardware, E_SJF() & colorSuffixAtl(), toFT2(jambHeight), GridPriceTotal, "", "- " & Frac(jambHeight + SillGap) & " w/Mag strip", True)
                    addBomItem(Hardware, "M-FSDM", toFT2(jambHeight), GridPriceTotal, "", "", True, "")
                    addBomItem(Hardware, "E-DC-112-" & colorSuffixAtl(), toFT2(panelwidth + 0.75), GridPriceTotal, "", "- " & Frac(panelwidth + 0.75) & " w/Blk tape", True)
                    addBomItem(Hardware, "M-DFT-BK", toFT2(panelwidth + 0.75), GridPriceTotal, "", "", True)
                    addBomItem(Hardware, "V-FDS", toFT2(panelwidth + 2.75), GridPriceTotal, "", "- " & Frac(panelwidth + 2.75) & "", True)
                End If
                ' A dam curb lists a fixed quantity of 3, labelled with the door width.
                If dbl(mPacific.DoorPanel.pWidth) > 0 And AtlCurbOpt = AtlCurbOpts.Dam Then
                    addBomItem(Hardware, "E-HMT-144-" & colorSuffixAtl(), 3, GridPriceTotal, "", "- " & Frac(doorWidth), True)
                End If

            End If
        End If
        ' calcScrews sets screws, which is used for the next two items, so both get the same
        ' count.
        calcScrews()

        'calculate the price for this item only
        If optGlazedKD = "Complete Unit" OrElse optGlazedKD = "KD Door KD Panel" OrElse optGlazedKD = "Glazed Door KD Panel" OrElse optGlazedKD = "Setup Only" Then
            addBomItem(Hardware, "M-A-BA", screws, GridPriceTotal, "", "", True)
            addBomItem(Hardware, "M-S-ES", screws, GridPriceTotal, "", "", True)
        End If
        ' setonstop starts at the panel count plus one with a header, or at zero without one. A
        ' door adds 4 and a standard strike 4 more, so three panels, a header and a
        ' standard-strike door give 3 + 1 + 4 + 4 = 12.
        Dim setonstop As Integer = IIf(AtlTopOpt = AtlTopOpts.Header, Shower.pDims.Length + 1, 0)
        If Not noDoor Then
            'calculate the price for this item only
            If optGlazedKD = "Complete Unit" OrElse optGlazedKD = "KD Door KD Panel" OrElse optGlazedKD = "Glazed Door KD Panel" OrElse optGlazedKD = "Setup Only" Then
                If AtlDoorOpt = AtlDoorOpts.SemiFLCP Then
                    addBomItem(Hardware, HandlePart(mPacific.optHandle), 1, GridPriceTotal, "", "", True)
                    addBomItem(Hardware, "M-SFLSP-" & colorSuffixAtl(), 1, GridPriceTotal, "", "", True)
                ElseIf AtlDoorOpt = AtlDoorOpts.FramedCP Then
                    addBomItem(Hardware, HandlePart(mPacific.optHandle), 1, GridPriceTotal, "", "", True)
                ElseIf AtlDoorOpt = AtlDoorOpts.SemiFL Then
                    addBomItem(Hardware, "HA-SFLKOH-" & colorSuffixAtl(), 1, GridPriceTotal, "", "", True)
                ElseIf AtlDoorOpt = AtlDoorOpts.Framed Then
                    addBomItem(Hardware, "HA-3FSD-" & colorSuffixAtl(), 1, GridPriceTotal, "", "", True)
                End If
                setonstop += 4
                If AtlStrikeOpt = AtlStrikeOpts.Standard Then setonstop += 4
            End If
            ' The knock-down package also lists the hinge parts in Hardware, without a label
            ' argument.
            If optGlazedKD = "KD Door KD Panel" Then
                If AtlDoorOpt = AtlDoorOpts.SemiFL Or AtlDoorOpt = AtlDoorOpts.SemiFLCP Then
                    addBomItem(Hardware, "M-CHP", 2, GridPriceTotal, "", "", True)
                    addBomItem(Hardware, "MH-CHW", 2, GridPriceTotal, "", "", True)
                    addBomItem(Hardware, "M-S-SFLRBWS", 2, GridPriceTotal, "", "", True)
                ElseIf AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP Then
                    addBomItem(Hardware, "M-CHP", 2, GridPriceTotal, "", "", True)
                    addBomItem(Hardware, "MH-CHW", 2, GridPriceTotal, "", "", True)
                    addBomItem(Hardware, "M-S-ES", 4, GridPriceTotal, "", "", True)
                End If
            End If
        End If

        'calculate the price for this item only
        If optGlazedKD = "Complete Unit" OrElse optGlazedKD = "KD Door KD Panel" OrElse optGlazedKD = "Glazed Door KD Panel" OrElse optGlazedKD = "Setup Only" Then
            ' setonstop is final here only because the door block above has already added its
            ' counts.
            addBomItem(Hardware, "M-S-STHS", setonstop, GridPriceTotal, "", "", True)
            ' Each count function is called with True, and its result is the quantity for the
            ' matching part below.
            Dim q18SM As Integer = count18SM(True)
            Dim q24SM As Integer = count24SM(True)
            Dim q24BTB As Integer = count24BTB(True)
            addBomItem(Hardware, "HA-18SMTB" & colorSuffixAtl(True), q18SM, GridPriceTotal, "", "", True)
            addBomItem(Hardware, "HA-24SMTB" & colorSuffixAtl(True), q24SM, GridPriceTotal, "", "", True)
            addBomItem(Hardware, "HA-24BTBSW" & colorSuffixAtl(True), q24BTB, GridPriceTotal, "", "", True)
            'Std wall supports
            addBomItem(Hardware, "M-HB90", bracket90, GridPriceTotal, "", "", True)
            addBomItem(Hardware, "M-HB135", bracket135, GridPriceTotal, "", "", True)
            addBomItem(Hardware, "M-HBADJ", bracketAdj, GridPriceTotal, "", "", True)
            ' Four FDSS screws go with each wall bracket, plus two for a framed door: two 90 and
            ' one 135 bracket with a framed door give 3 * 4 + 2 = 14.
            Dim smfdss As Integer = (bracket90 + bracket135 + bracketAdj) * 4
            'add screws for door assembly
            If AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP Then
                If Not noDoor Then smfdss += 2
            End If
            addBomItem(Hardware, "M-S-FDSS", smfdss, GridPriceTotal, "", "", True)
            addBomItem(Hardware, "M-SB-14", settingBlock_14, GridPriceTotal, "", "", True)
            addBomItem(Hardware, "M-SB-18", settingBlock_18, GridPriceTotal, "", "", True)
        End If

        If optGlazedKD = "Complete Unit" OrElse optGlazedKD = "KD Door KD Panel" OrElse optGlazedKD = "Glazed Door KD Panel" OrElse optGlazedKD = "Setup Only" Then
            ' No door or the plain Framed and SemiFL options take the 4x4 sub, and the C-pull
            ' variants take the 4x6. A cap is added for a positive capLength or a beauty bar
            ' longer than 76.
            If noDoor Or AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.SemiFL Then
                addBomItem(Hardware, "M-SUB4X4X76", 1, GridPriceTotal, "", "", True, "X")
                If capLength > 0 Or ((BeautyBar Or BeautyBar2) And BB_length > 76) Then
                    addBomItem(Hardware, "M-4X4CAP", 1, GridPriceTotal, "", "", True, "X")
                End If
            Else
                addBomItem(Hardware, "M-SUB4X6X76", 1, GridPriceTotal, "", "", True, "X")
                If capLength > 0 Or ((BeautyBar Or BeautyBar2) And BB_length > 76) Then
                    addBomItem(Hardware, "M-4X6CAP", 1, GridPriceTotal, "", "", True, "X")
                End If
            End If
        End If

        ' Here the running total is replaced, not added to, by the door grid price, so the
        ' accumulated item prices are dropped for these two packages when there is a door.
        If (optGlazedKD = "KD Door KD Panel" Or optGlazedKD = "Setup Only") And Not noDoor Then GridPriceTotal = calcDoorGridPrice()
        If optGlazedKD = "KD Door KD Panel" Or optGlazedKD = "Glazed Door KD Panel" Or optGlazedKD = "Setup Only" Then
            ' Each panel whose pType is set adds its own grid price, and Complete Unit is left
            ' out, keeping the total built from the items.
            For i = 0 To UBound(Shower.pDims)
                If Shower.pDims(i).pType Then
                    GridPriceTotal += calcPanelGridPrice(Shower.pDims(i))
                End If
            Next
        End If
        'calculate the price for this item only
        If optGlazedKD = "Complete Unit" OrElse optGlazedKD = "KD Door KD Panel" OrElse optGlazedKD = "Glazed Door KD Panel" OrElse optGlazedKD = "Setup Only" Then _
        unitBOM.AddBom(Hardware, GridPriceTotal)
        If Not noDoor Then
            ' The door list goes in as a separate BOM priced by calcDoorGridPrice for packages
            ' that ship a finished door. The knock-down package instead has its door parts in the
            ' Hardware list added above.
            If optGlazedKD = "Complete Unit" Or optGlazedKD = "Door Only" Or optGlazedKD = "Glazed Door KD Panel" Then unitBOM.AddBom(DoorAssy(1), calcDoorGridPrice())
        End If
    End Sub

End Module
