''' <summary>
''' Builds the bill of materials for a Gulf glass enclosure. CalculateGulfParts resets module state
''' and creates a unit BOM plus the door and hardware sub-BOMs that the order mode in gulGlazedKD
''' calls for. It then fills them through setHardwareItems and setGlassItems. Cut pieces for
''' headers, posts, jambs and thresholds are first collected as cutInfo lengths in module-level
''' lists and counters, and setBomList then totals each list into one BOM line. Panel geometry comes
''' from the shared LeftPanel and RightPanel arrays, walked outward from the door, with small
''' helpers answering neighbour questions. Every total accumulates, so clearTmpVar must run before
''' anything is added.
''' </summary>
Module mGulfPartsCalc
    ''' <summary>
    ''' Cut lists, one per extrusion profile. Each entry is one piece to cut, and setBomList later
    ''' sums a whole list into a single BOM line. The lists stay Nothing until clearTmpVar creates
    ''' them, so no calculation step may run before that reset.
    ''' </summary>
    Private headers As List(Of cutInfo)
    Private _BP_Jamb As List(Of cutInfo)
    Private _D_Frame As List(Of cutInfo)
    Private _IL_Post As List(Of cutInfo)
    Private _35_Post As List(Of cutInfo)
    Private _90_Post As List(Of cutInfo)
    Private _AD_Post As List(Of cutInfo)
    Private _B_Thold As List(Of cutInfo)
    Private _W_Jamb As List(Of cutInfo)
    Private _90_Snap As List(Of cutInfo)
    ''' <summary>
    ''' One cut piece: its length, left and right miter text, and an optional note. The miters are
    ''' strings so they can hold values such as "45V", "0" or a signed angle. miterInstruction later
    ''' turns them into readable text and drops "0", "90H", "-90H" and empty values.
    ''' </summary>
    Public Structure cutInfo
        Public cutLen As Single
        Public cutMiterL As String
        Public cutMiterR As String
        Public cutCmt As String
    End Structure

    ''' <summary>
    ''' Running counts gathered while the panels are walked: header brackets by angle (addBrackets),
    ''' bead length (addVerticalBead), screws (calcScrews) and setting blocks
    ''' (calculateButtressThold). setHardwareItems uses them as quantities, and clearTmpVar sets
    ''' them back to zero.
    ''' </summary>
    Private bracket90, bracket135, bracketAdj, vinyl_V, screws, settingBlock_18 As Integer
    ''' <summary>
    ''' Counts the cut pieces of 76 or longer that setBomList has seen. Any count above zero adds
    ''' one M-4X4CAP line to the hardware.
    ''' </summary>
    Private capLength As Single = 0

    ''' <summary>
    ''' Joins the unit part number from the prodAbbreviation result for "GUL-", the setup code, the
    ''' customer location, the panel count, the serial number and the colour abbreviation, with "-"
    ''' between them. With no customer the result is an empty string. For example, a unit with one
    ''' left and one right panel has 4 in the count segment.
    ''' </summary>
    Private Function unitPartNumber() As String
        If customer Is Nothing Then Return ""
        Dim partNumber As String = prodAbbreviation("GUL-")
        partNumber &= setupType() & "-"
        partNumber &= Customer_Location(customer) & "-"
        partNumber &= panelCount.ToString & "-"
        partNumber &= SerialNum.ToString & "-"
        partNumber &= PAC_ColorAbbreviation()
        Return partNumber
    End Function

    ''' <summary>
    ''' Gives the three-letter setup code used in every part number. Any option other than the two
    ''' semi-frameless ones falls back to GFR.
    ''' </summary>
    Private Function setupType() As String
        If GulDoorOpt = GulDoorOpts.Framed Then Return "GFR" 'gul framed
        If GulDoorOpt = GulDoorOpts.SemiFL14 Then Return "GS1" ' gul Semi 1/4"
        If GulDoorOpt = GulDoorOpts.SemiFL38 Then Return "GS3" ' gul Semi 3/8"
        Return "GFR"    'presumably no door option
    End Function

    ''' <summary>
    ''' Builds the part number of the hardware (setup) sub-BOM. It uses the fixed "GKD-" prefix,
    ''' places the location before the setup code (the reverse of unitPartNumber) and leaves out the
    ''' panel count.
    ''' </summary>
    Private Function setupPartNumber() As String
        If customer Is Nothing Then Return ""
        Dim partNumber As String = "GKD-"
        partNumber &= Customer_Location(customer) & "-"
        partNumber &= setupType() & "-"
        partNumber &= SerialNum.ToString & "-"
        partNumber &= PAC_ColorAbbreviation()
        Return partNumber
    End Function

    ''' <summary>
    ''' Builds the part number of one door sub-BOM. Index 1 or 2 becomes "GD1-" or "GD2-", which
    ''' keeps the two doors apart under the same customer, setup and serial.
    ''' </summary>
    Private Function doorPartNumber(index As Integer) As String
        If customer Is Nothing Then Return ""
        Dim partNumber As String = "GD" & CStr(index) & "-"
        partNumber &= Customer_Location(customer) & "-"
        partNumber &= setupType() & "-"
        partNumber &= SerialNum.ToString & "-"
        partNumber &= PAC_ColorAbbreviation()
        Return partNumber

    End Function

    ''' <summary>
    ''' Builds the unit description from the order mode. The glazed modes add hardware and glass
    ''' colour with a slash, plus the NORREVO flag. The KD and setup-only modes show only the
    ''' hardware colour. The door-only modes join the two colours with no slash. An unrecognised
    ''' mode leaves both parts empty, so the text begins at " :  " and the panel sequence. The
    ''' height is read from the form's door height box, and the builder text comes last.
    ''' </summary>
    Private Function unitDescription() As String
        Dim part As String
        Dim desc As String
        Dim DFIA As String = IIf(optNORREVO, " NORREVO", "")
        part = "" : desc = ""
        If gulGlazedKD = "Complete Unit" Then
            part = GulDoorOpt.ToString & " Gulf Glass Enclosure "
            desc = optHDColor & "/" & optGLColor & " " & DFIA
        End If
        If gulGlazedKD = "Glazed Door KD Panel" Then
            part = GulDoorOpt.ToString & " Gulf Glazed Door KD Panel "
            desc = optHDColor & "/" & optGLColor & " " & DFIA
        End If
        If gulGlazedKD = "KD Door KD Panel" Then
            part = GulDoorOpt.ToString & " Gulf KD Door KD Panel "
            desc = optHDColor
        End If
        If gulGlazedKD = "Setup Only" Then
            part = GulDoorOpt.ToString & " Gulf Setup Only "
            desc = optHDColor
        End If
        If gulGlazedKD = "Doors Only" Then
            part = GulDoorOpt.ToString & " Gulf Doors Only "
            desc = optHDColor & optGLColor & " " & DFIA
        End If
        If gulGlazedKD = "L-Door Only" Then
            part = GulDoorOpt.ToString & " Gulf Left Door Only "
            desc = optHDColor & optGLColor & " " & DFIA
        End If
        If gulGlazedKD = "R-Door Only" Then
            part = GulDoorOpt.ToString & " Gulf Right Door Only "
            desc = optHDColor & optGLColor & " " & DFIA
        End If

        part &= " :  " & panelSequence()
        part &= "   HT-" & Frac(frmGulf.txtDH.Text) & " " & desc
        part &= " - " & frmGulf.tBuilder.Text
        Return part
    End Function

    ''' <summary>
    ''' Starts at 2 for the two doors and adds one for each filled side-panel slot. Both arrays are
    ''' walked only to LeftPanel's upper bound, so RightPanel must be at least as long. For example,
    ''' one left and one right panel give 4.
    ''' </summary>
    Private Function panelCount() As Integer
        panelCount = 2 'Doors
        For p As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(p) IsNot Nothing Then panelCount += 1
            If RightPanel(p) IsNot Nothing Then panelCount += 1
        Next
    End Function

    ''' <summary>
    ''' Resets every sub-BOM, flag, cut list and counter. Elsewhere in this module the counters only
    ''' grow with +=, and the lists only grow with Add. Without this reset, a second calculation
    ''' would carry the previous totals into the new BOM.
    ''' </summary>
    Private Sub clearTmpVar()
        Hardware = Nothing
        DoorAssy(1) = Nothing
        DoorAssy(2) = Nothing
        hasMissingPart = False
        ComingSoon = ""
        SupplyIssue = ""
        headers = New List(Of cutInfo)
        _BP_Jamb = New List(Of cutInfo)
        _D_Frame = New List(Of cutInfo)
        _IL_Post = New List(Of cutInfo)
        _35_Post = New List(Of cutInfo)
        _90_Post = New List(Of cutInfo)
        _AD_Post = New List(Of cutInfo)
        _90_Snap = New List(Of cutInfo)
        _W_Jamb = New List(Of cutInfo)
        _B_Thold = New List(Of cutInfo)
        bracket90 = 0
        bracket135 = 0
        bracketAdj = 0
        vinyl_V = 0
        screws = 0
        settingBlock_18 = 0
        hasRip = False
        capLength = 0
    End Sub

    'STARTS CALCULATION
    Public Sub CalculateGulfParts()
        ' Steps run in a fixed order: reset, create the unit BOM, create the door and hardware
        ' sub-BOMs the mode needs, then add hardware and glass. setHardwareItems writes into
        ' DoorAssy and Hardware, so those objects must exist before it runs.
        clearTmpVar()
        Dim discount As Single = 1
        'this is unit where all parts WILL go - component units will be subassembly of this unit: door units, backpanel, hardware...
        If Not customer Is Nothing Then discount = customer(9) ' discount var place holder
        unitBOM = New qeBOM(unitPartNumber, unitDescription, discount, "", UnitQty)
        If gulGlazedKD <> "Setup Only" Then
            ' Framed doors are described 1.75 larger than the glass lite in both directions.
            ' Semi-frameless doors use the lite size as it is. For example, a 28 x 70 lite on a
            ' framed door becomes 29.75 x 71.75 before Frac formats it.
            Dim doorOffset As Single = IIf(GulDoorOpt = GulDoorOpts.Framed, 1.75, 0)
            Dim desc As String
            ' A right-door-only order creates only door 2, and a left-door-only order creates only
            ' door 1. Every other mode except Setup Only creates both doors.
            If gulGlazedKD <> "R-Door Only" Then
                desc = Frac(BP_Panel(1).glassLite.panel.panelWidth + doorOffset) _
                   & "x" & Frac(BP_Panel(1).glassLite.panel.panelHeight + doorOffset)
                DoorAssy(1) = New qeBOM(doorPartNumber(1), "Gulf Series Door Panel  - " & desc, discount)
            End If
            If gulGlazedKD <> "L-Door Only" Then
                desc = Frac(BP_Panel(2).glassLite.panel.panelWidth + doorOffset) _
                    & "x" & Frac(BP_Panel(2).glassLite.panel.panelHeight + doorOffset)
                DoorAssy(2) = New qeBOM(doorPartNumber(2), "Gulf Series Door Panel  - " & desc, discount)
            End If
        End If
        ' The three door-only modes get no hardware sub-BOM. setHardwareItems wraps each use of
        ' Hardware in the same three-mode test, so those modes never touch it.
        If gulGlazedKD <> "Doors Only" And gulGlazedKD <> "L-Door Only" And gulGlazedKD <> "R-Door Only" Then
            Hardware = New qeBOM(setupPartNumber, "Gulf Series Hardware (Set-up)", discount)
        End If
        setHardwareItems()
        CustGLs = {}
        setGlassItems(discount)
    End Sub

    ''' <summary>
    ''' Fills Hardware and the door sub-BOMs in this order: door-option header, track and jambs;
    ''' posts, thresholds and bead; door parts; folding door parts into Hardware for KD Door KD
    ''' Panel; screws, bumpers, brackets and blocks; then attaching the sub-BOMs to unitBOM with
    ''' grid prices. The posts and thresholds must be calculated before their lists are posted, and
    ''' calcScrews must run before the screw lines.
    ''' </summary>
    Private Sub setHardwareItems()
        Dim prc As Double
        Dim cHeight, cWidth, plumb As Single

        If gulGlazedKD <> "Doors Only" And gulGlazedKD <> "L-Door Only" And gulGlazedKD <> "R-Door Only" Then
            ' Header, track and jamb sizes are computed only when the door has both a width and a
            ' height. Otherwise cWidth, plumb and cHeight stay 0, and the track and jamb lines
            ' below receive zero lengths.
            If dbl(Shower.Door(0).pHeight) > 0 And dbl(Shower.Door(0).pWidth) > 0 Then
                ' The bottom track is the door width plus 2, so a 48 door gives 50. plumb is the
                ' door height after the door-option deduction, so 72 on a framed door gives 70.25.
                cWidth = (Shower.Door(0).pWidth + 2)
                plumb = fullJambHeightDeduct(Shower.Door(0).pHeight)
                ' cHeight takes door 1's glass width. Below, it is used as the length of each of
                ' the two E-DTB pieces.
                cHeight = BP_Panel(1).glassLite.panel.panelWidth
                calculateHeader()
            End If
        End If

        If gulGlazedKD <> "Doors Only" And gulGlazedKD <> "L-Door Only" And gulGlazedKD <> "R-Door Only" Then
            If GulDoorOpt = GulDoorOpts.Framed Then
                setBomList(headers, "E-HEFS-132-", prc)
                addBomItem(Hardware, "E-FBT-132-" & colorSuffixGul() _
                       , toFT2(cWidth), prc, "", "- " & Frac(cWidth) & " ")
                ' Adds two wall jambs at the deducted height, one for each side of the door
                ' opening.
                _BP_Jamb.Add(itm(plumb))
                _BP_Jamb.Add(itm(plumb))
                setBomList(_BP_Jamb, "E-FSWJ-156-", prc)
                addBomItem(Hardware, "E-DTB-150-" & colorSuffixGul() _
                    , toFT2(cHeight) * 2, prc, "", "- 2@ " & Frac(cHeight) & " ")
                ' calcRipJamb may add extra jambs ripped to follow out-of-plumb walls. It runs
                ' only for framed doors.
                calcRipJamb()
            End If
            If GulDoorOpt = GulDoorOpts.SemiFL14 Then
                setBomList(headers, "E-HE14SFL-132-", prc)
                addBomItem(Hardware, "E-BTSFL-132-" & colorSuffixGul() _
                      , toFT2(cWidth), prc, "", "- " & Frac(cWidth) & " w/ 1/4 Guide Strip")
                addBomItem(Hardware, "V-14BTGS", toFT2(cWidth), prc, "", "", True, "X")
                _BP_Jamb.Add(itm(plumb))
                _BP_Jamb.Add(itm(plumb))
                setBomList(_BP_Jamb, E_WJSFL, prc)
            End If
            If GulDoorOpt = GulDoorOpts.SemiFL38 Then
                setBomList(headers, "E-HE38SFL-132-", prc)
                addBomItem(Hardware, "E-BTSFL-132-" & colorSuffixGul() _
                      , toFT2(cWidth), prc, "", "- " & Frac(cWidth) & " w/ 3/8 Guide Strip")
                addBomItem(Hardware, "V-38BTGS", toFT2(cWidth), prc, "", "", True, "X")
                _BP_Jamb.Add(itm(plumb))
                _BP_Jamb.Add(itm(plumb))
                setBomList(_BP_Jamb, E_WJSFL, prc)
            End If
        End If

        If gulGlazedKD <> "Doors Only" And gulGlazedKD <> "L-Door Only" And gulGlazedKD <> "R-Door Only" Then
            ' These two calls fill the post, snap, wall jamb and threshold lists, plus the bead
            ' and setting-block counters, so they must run before the lists are posted. _AD_Post
            ' is posted twice, as E-AP and as E-APR, so each adjustable cut shows up in both lines
            ' and is counted twice toward capLength.
            calculatePosts()
            calculateButtressThold()
            setBomList(_IL_Post, "E-ILPJ-144-", prc)
            setBomList(_90_Post, "E-90RP-144-", prc)
            setBomList(_AD_Post, "E-AP-168-", prc)
            setBomList(_AD_Post, "E-APR-168-", prc)
            setBomList(_35_Post, "E-135P-168-", prc)
            setBomList(_90_Snap, "E-90SP-156-", prc)
            setBomList(_W_Jamb, E_WJ, prc)
            setBomList(_B_Thold, "E-BTH-156-", prc)
            ' vinyl_V now holds the bead total that addVerticalBead collected across posts and
            ' thresholds. toFT0 converts it for both the quantity and the note.
            addBomItem(Hardware, V_PanelBead(), toFT0(vinyl_V), prc, "", "- " & toFT0(vinyl_V) & "ft")
        End If

        ' Door parts need a door with a width and a height, and Setup Only orders skip them. KDitm
        ' is empty for KD Door KD Panel and "X" otherwise. It is passed as the final argument of
        ' several door items.
        If gulGlazedKD <> "Setup Only" And dbl(Shower.Door(0).pWidth) > 0 And dbl(Shower.Door(0).pHeight) > 0 Then
            Dim KDitm As String = IIf(gulGlazedKD = "KD Door KD Panel", "", "X")
            If GulDoorOpt = GulDoorOpts.Framed Then
                ' A framed door frame has two rails at the lite width plus 1.75 and two stiles at
                ' the lite height plus 1.75. Each stile is noted with the towel bar hole position
                ' at half its height.
                Dim width As Single = BP_Panel(1).glassLite.panel.panelWidth + 1.75
                Dim height As Single = BP_Panel(1).glassLite.panel.panelHeight + 1.75
                Dim CtrT As String = " **Center Towel Bar Holes : " & Frac(RoundUp16(height / 2))
                _D_Frame.Add(itm(width))
                _D_Frame.Add(itm(width))
                _D_Frame.Add(itm(height, , , CtrT))
                _D_Frame.Add(itm(height, , , CtrT))
                ' Frame bead count is the frame perimeter divided by 12, rounded by CInt. For
                ' example, 29.75 x 69.75 gives 199 / 12 = 16.58, which rounds to 17.
                Dim bead As Integer = CInt((width * 2 + height * 2) / 12)
                ' The loop skips the door a single-door order lacks, matching the DoorAssy entries
                ' CalculateGulfParts created. The same frame cut list is posted to each door, so
                ' both doors get identical frames.
                For i = 1 To 2
                    If gulGlazedKD = "L-Door Only" And i = 2 Then Continue For
                    If gulGlazedKD = "R-Door Only" And i = 1 Then Continue For

                    setBomList(_D_Frame, E_DGS, prc, , DoorAssy(i))
                    addBomItem(DoorAssy(i), FramedDoorBead, bead, prc)
                    addBomItem(DoorAssy(i), "M-CK", 4, prc, , , , KDitm)
                    addBomItem(DoorAssy(i), "M-S-FSCKS", 8, prc, , , , KDitm)
                    addBomItem(DoorAssy(i), "M-FRB", 2, prc)
                    If Not Dev Then addBomItem(DoorAssy(i), "M-FRBB", 2, prc)
                    addBomItem(DoorAssy(i), "M-ROLLER", 2, prc)
                    addBomItem(DoorAssy(i), "M-S-FRBS", 2, prc)
                    addBomItem(DoorAssy(i), "M-S-FDSS", 4, prc)
                    addBomItem(DoorAssy(i), "M-FBSB", 2, prc, , , , KDitm)
                    addBomItem(DoorAssy(i), "M-PW", 2, prc, , , , "X")
                Next
            End If
            ' The 1/4 semi-frameless doors get coloured roller brackets, rollers, screws and a
            ' part with the "X" flag. No frame cuts are made for them.
            If GulDoorOpt = GulDoorOpts.SemiFL14 Then
                For i = 1 To 2
                    If gulGlazedKD = "L-Door Only" And i = 2 Then Continue For
                    If gulGlazedKD = "R-Door Only" And i = 1 Then Continue For
                    addBomItem(DoorAssy(i), "M-14RB" & colorSuffixGul, 2, prc)
                    addBomItem(DoorAssy(i), "M-ROLLER", 2, prc)
                    addBomItem(DoorAssy(i), "M-S-SFLRBWS", 8, prc)
                    addBomItem(DoorAssy(i), "M-PW", 2, prc, , , , "X")
                Next
            End If
            ' The 3/8 semi-frameless doors get their own roller bracket part plus grommet screws.
            ' Otherwise they get the same kinds of parts as the 1/4 option, with a different screw
            ' count.
            If GulDoorOpt = GulDoorOpts.SemiFL38 Then
                For i = 1 To 2
                    If gulGlazedKD = "L-Door Only" And i = 2 Then Continue For
                    If gulGlazedKD = "R-Door Only" And i = 1 Then Continue For
                    addBomItem(DoorAssy(i), "M-38RB" & colorSuffixGul, 2, prc)
                    addBomItem(DoorAssy(i), "M-S-HSRBS", 2, prc, , "- w/ Grommet")
                    addBomItem(DoorAssy(i), "M-ROLLER", 2, prc)
                    addBomItem(DoorAssy(i), "M-S-SFLRBWS", 2, prc)
                    addBomItem(DoorAssy(i), "M-PW", 2, prc, , , , "X")
                Next
            End If
        End If

        ' For KD Door KD Panel, door 1's items are copied into Hardware at double quantity, and
        ' both door sub-BOMs are then dropped, so door parts ship inside the setup. Doubling door
        ' 1 covers both doors, because the loops above gave both doors the same items.
        If gulGlazedKD = "KD Door KD Panel" Then
            For i = 0 To DoorAssy(1).ItemCount - 1
                Hardware.AddBomItemToBom(DoorAssy(1).Item(i))
                ' AddBomItemToBom appends, so the copy just added is the last item. Its quantity
                ' is doubled, and any "2@" note is turned into "4@" to match.
                Dim iH As Integer = Hardware.ItemCount - 1
                Hardware.Item(iH).Qty *= 2
                Hardware.Item(iH).instruction = Hardware.Item(iH).instruction.Replace("2@", "4@")
            Next
            DoorAssy(1) = Nothing : DoorAssy(2) = Nothing
        End If
        ' calcScrews adds to the screws total, so it must run exactly once per calculation and
        ' after clearTmpVar.
        calcScrews()
        If gulGlazedKD <> "Doors Only" And gulGlazedKD <> "L-Door Only" And gulGlazedKD <> "R-Door Only" Then
            If GulDoorOpt = GulDoorOpts.Framed Then
                ' Anchors and wall screws both take the screws count from calcScrews.
                addBomItem(Hardware, "M-A-BA", screws, prc)
                addBomItem(Hardware, "M-S-ES", screws, prc)
                addBomItem(Hardware, "M-FSBUMPER", 2, prc)
                addBomItem(Hardware, "M-BTGC", 1, prc)
                addBomItem(Hardware, "M-S-FDSS", 2, prc)
                addBomItem(Hardware, "M-MTE-" & colorSuffixGul, 4, prc)
                addBomItem(Hardware, "M-S-TBS", 2, prc)
                addBomItem(Hardware, "M-MPK-" & colorSuffixGul, 2, prc)
                addBomItem(Hardware, "M-S-TBWKS", 2, prc)
            End If
            If GulDoorOpt = GulDoorOpts.SemiFL14 Then
                addBomItem(Hardware, "M-A-BA", screws, prc)
                addBomItem(Hardware, "M-S-SFLSWJS", screws, prc)
                addBomItem(Hardware, "M-14BUMPER", 6, prc)
                addBomItem(Hardware, "M-14BTG", 1, prc)
                addBomItem(Hardware, "M-S-FDSS", 2, prc)
            End If
            If GulDoorOpt = GulDoorOpts.SemiFL38 Then
                addBomItem(Hardware, "M-A-BA", screws, prc)
                addBomItem(Hardware, "M-S-SFLSWJS", screws, prc)
                addBomItem(Hardware, "M-38BUMPERS", 6, prc)
                addBomItem(Hardware, "M-38BTG", 1, prc)
                addBomItem(Hardware, "M-S-FDSS", 2, prc)
            End If

            ' Semi-frameless units add the towel bar hardware to the setup. Matching choices on
            ' both sides become one call with quantity 2, and differing choices become one call
            ' each. Framed units do not add it at this point.
            If (GulDoorOpt = GulDoorOpts.SemiFL14 Or GulDoorOpt = GulDoorOpts.SemiFL38) Then
                If GulTBL = GulTBR Then
                    TBPart(GulTBL, 2)
                Else
                    TBPart(GulTBL, 1)
                    TBPart(GulTBR, 1)
                End If
            End If
            addBomItem(Hardware, "M-HB90", bracket90, prc)
            addBomItem(Hardware, "M-HB135", bracket135, prc)
            addBomItem(Hardware, "M-HBADJ", bracketAdj, prc)
            ' Four FDSS screws are added per header bracket. For example, two 90 brackets and one
            ' 135 bracket give 12.
            Dim FDSS As Integer = (bracket90 + bracket135 + bracketAdj) * 4
            addBomItem(Hardware, "M-S-FDSS", FDSS, prc)

            addBomItem(Hardware, "M-SB-18", settingBlock_18, prc)
            addBomItem(Hardware, "M-SUB4X4X76", 1, prc, , , , "X")
            ' setBomList raised capLength for any cut of 76 or more, so this line appears only
            ' when such a long piece exists.
            If capLength > 0 Then addBomItem(Hardware, "M-4X4CAP", 1, prc, , , , "X")
            'hardware complete
        End If

        If gulGlazedKD <> "Doors Only" And gulGlazedKD <> "L-Door Only" And gulGlazedKD <> "R-Door Only" Then
            ' Hardware joins the unit carrying calcDoorGridPrice as its price. For Setup Only that
            ' price has already been scaled to a quarter inside calcDoorGridPrice.
            unitBOM.AddBom(Hardware, calcDoorGridPrice)
        End If
        '____________________ DOORS HERE

        If gulGlazedKD = "Complete Unit" Or gulGlazedKD = "Glazed Door KD Panel" Or gulGlazedKD = "Doors Only" _
                Or gulGlazedKD = "L-Door Only" Or gulGlazedKD = "R-Door Only" Then
            ' In Complete Unit and Glazed Door KD Panel modes the doors are added with price 0,
            ' because the grid price already rides on Hardware. Doors Only splits the price over
            ' two doors. A single-door mode puts it all on the one door.
            Dim PxDoor As Single = 0
            If gulGlazedKD = "Doors Only" Then
                ' calcDoorGridPrice has already applied the 0.75 Doors Only factor. For example,
                ' 300 after that factor becomes 150 per door.
                PxDoor = Math.Round(calcDoorGridPrice() / 2, 2)
            ElseIf gulGlazedKD = "L-Door Only" Or gulGlazedKD = "R-Door Only" Then
                PxDoor = Math.Round(calcDoorGridPrice, 2)
            End If
            If gulGlazedKD <> "R-Door Only" Then unitBOM.AddBom(DoorAssy(1), PxDoor)
            If gulGlazedKD <> "L-Door Only" Then unitBOM.AddBom(DoorAssy(2), PxDoor)
        End If
    End Sub 'END OF MAIN LOOP

    ''' <summary>
    ''' Builds the header cut pieces. Left panels are walked from the outermost inward, then the
    ''' door run, then right panels outward. An angled panel starts its own header piece, which
    ''' reaches across a following inline panel up to the next return. Inline panels beside the door
    ''' are absorbed into the door header. Miters come from headerMiterCut and extra length from
    ''' headerMiterAdder. Plus2Mitered adds 2 for square ends, and Plus6SqCut swaps the miters for a
    ''' 6 inch allowance.
    ''' </summary>
    Private Sub calculateHeader()
        Dim hdr As cutInfo
        'Left panels
        For i2 As Integer = -UBound(LeftPanel) To 0
            ' i2 runs from -UBound up to 0, so -i2 visits the highest left index first and
            ' finishes at the panel next to the door.
            If LeftPanel(-i2) IsNot Nothing Then
                ' Inline (0 degree) left panels get no header piece of their own. Their width is
                ' added to a neighbour's header instead. Each angled panel also counts one bracket
                ' here.
                If LeftPanel(-i2).pAngle <> 0 Then
                    hdr = New cutInfo : addBrackets(LeftPanel(-i2))
                    ' The outermost left panel meets the wall, so its left end is square (miter 0)
                    ' and its right end is mitred for its own corner.
                    If LeftPanel(-i2).lastPanelLeft Then

                        hdr.cutLen += panelTopWidth(LeftPanel(-i2))
                        hdr.cutLen += headerMiterAdder(LeftPanel(-i2))
                        hdr.cutMiterR = headerMiterCut(LeftPanel(-i2))
                        If HeaderFab = hdrFab.Plus2Mitered Then hdr.cutLen += 2
                        hdr.cutMiterL = 0
                    Else
                        hdr.cutLen = panelTopWidth(LeftPanel(-i2))
                        hdr.cutLen += headerMiterAdder(LeftPanel(-i2))
                        hdr.cutMiterR = headerMiterCut(LeftPanel(-i2))

                        ' An inline neighbour extends this header. If the panel after that turns,
                        ' its miter sets the far end. Otherwise the far end is square.
                        If nextPanelIsInline(LeftPanel(-i2)) Then
                            hdr.cutLen += panelTopWidth(LeftPanel(-i2 + 1))
                            If nextPanelIsReturn(LeftPanel(-i2 + 1)) Then
                                hdr.cutLen += headerMiterAdder(LeftPanel(-i2 + 2))
                                hdr.cutMiterL = headerMiterCut(LeftPanel(-i2 + 2))
                            Else
                                'add Angle - must be Square
                                If HeaderFab = hdrFab.Plus2Mitered Then hdr.cutLen += 2
                                hdr.cutMiterL = 0
                            End If
                        End If

                        ' When the next panel itself turns, that panel's adder and miter close
                        ' this header.
                        If nextPanelIsReturn(LeftPanel(-i2)) Then
                            hdr.cutLen += headerMiterAdder(LeftPanel(-i2 + 1))
                            hdr.cutMiterL = headerMiterCut(LeftPanel(-i2 + 1))
                        End If
                    End If
                    ' Plus6SqCut comes last, so it overrides any miters set above and rounds the
                    ' length.
                    If HeaderFab = hdrFab.Plus6SqCut Then HeaderPlus6(hdr)
                    headers.Add(hdr)
                End If
            End If

        Next

        ' The door header starts with the left reach, adds the door's top width, then adds the
        ' right reach.
        hdr = New cutInfo
        If nextToDoorIsInline(iLoc.iLeft) Then
            hdr.cutLen += panelTopWidth(LeftPanel(0))
            If nextPanelIsInline(LeftPanel(0)) Then
                hdr.cutLen += panelTopWidth(LeftPanel(1))
                If nextPanelIsReturn(LeftPanel(1)) Then
                    ' When the inline run ends at a 90 degree buttress return,
                    ' headerButtressReturnStepover adds that panel's step so the header reaches
                    ' over it.
                    hdr.cutLen += headerButtressReturnStepover(LeftPanel(2))
                    hdr.cutLen += headerMiterAdder(LeftPanel(2))
                    hdr.cutMiterL += headerMiterCut(LeftPanel(2))
                End If
            End If

            If nextPanelIsReturn(LeftPanel(0)) Then
                hdr.cutLen += headerButtressReturnStepover(LeftPanel(1))
                hdr.cutLen += headerMiterAdder(LeftPanel(1))
                hdr.cutMiterL += headerMiterCut(LeftPanel(1))
            End If
        ElseIf nextToDoorIsReturn(iLoc.iLeft) Then
            ' A return directly beside the door adds only its step, adder and miter. Its width
            ' belongs to its own header piece from the side loop.
            hdr.cutLen += headerButtressReturnStepover(LeftPanel(0))
            hdr.cutLen += headerMiterAdder(LeftPanel(0))
            hdr.cutMiterL += headerMiterCut(LeftPanel(0))
        End If

        hdr.cutLen += panelTopWidth(Shower.Door(0))

        If nextToDoorIsInline(iLoc.iRight) Then
            hdr.cutLen += panelTopWidth(RightPanel(0))
            If nextPanelIsInline(RightPanel(0)) Then
                hdr.cutLen += panelTopWidth(RightPanel(1))
                If nextPanelIsReturn(RightPanel(1)) Then
                    hdr.cutLen += headerButtressReturnStepover(RightPanel(2))
                    hdr.cutLen += headerMiterAdder(RightPanel(2))
                    hdr.cutMiterR += headerMiterCut(RightPanel(2))
                End If
            End If
            If nextPanelIsReturn(RightPanel(0)) Then
                hdr.cutLen += headerButtressReturnStepover(RightPanel(1))
                hdr.cutLen += headerMiterAdder(RightPanel(1))
                hdr.cutMiterR += headerMiterCut(RightPanel(1))
            End If
        ElseIf nextToDoorIsReturn(iLoc.iRight) Then
            hdr.cutLen += headerButtressReturnStepover(RightPanel(0))
            hdr.cutLen += headerMiterAdder(RightPanel(0))
            hdr.cutMiterR += headerMiterCut(RightPanel(0))
        End If

        ' When the door is the last panel on either side it ends at a wall, so Plus2Mitered adds
        ' 2. Otherwise 2 is added when either end has no miter.
        If Shower.Door(0).lastPanelLeft Or Shower.Door(0).lastPanelRight Then
            If HeaderFab = hdrFab.Plus2Mitered Then hdr.cutLen += 2
        ElseIf Not Shower.Door(0).lastPanelLeft And Not Shower.Door(0).lastPanelRight Then
            If hdr.cutMiterL = 0 Or hdr.cutMiterR = 0 Then If HeaderFab = hdrFab.Plus2Mitered Then hdr.cutLen += 2
        End If
        If HeaderFab = hdrFab.Plus6SqCut Then HeaderPlus6(hdr)
        headers.Add(hdr)
        'Right Panels
        For i3 As Integer = 0 To UBound(RightPanel)
            If RightPanel(i3) IsNot Nothing Then
                If RightPanel(i3).pAngle <> 0 Then
                    hdr = New cutInfo : addBrackets(RightPanel(i3))
                    If RightPanel(i3).lastPanelRight Then

                        hdr.cutLen += panelTopWidth(RightPanel(i3))
                        hdr.cutLen += headerMiterAdder(RightPanel(i3))
                        hdr.cutMiterL = headerMiterCut(RightPanel(i3))
                        If HeaderFab = hdrFab.Plus2Mitered Then hdr.cutLen += 2
                        hdr.cutMiterR = 0
                    Else
                        hdr.cutLen += panelTopWidth(RightPanel(i3))
                        hdr.cutLen += headerMiterAdder(RightPanel(i3))
                        hdr.cutMiterL = headerMiterCut(RightPanel(i3))
                        If nextPanelIsInline(RightPanel(i3)) Then
                            hdr.cutLen += panelTopWidth(RightPanel(i3 + 1))
                            If nextPanelIsReturn(RightPanel(i3 + 1)) Then
                                hdr.cutLen += headerMiterAdder(RightPanel(i3 + 2))
                                hdr.cutMiterR = headerMiterCut(RightPanel(i3 + 2))
                            Else
                                If HeaderFab = hdrFab.Plus2Mitered Then hdr.cutLen += 2
                                hdr.cutMiterR = 0
                            End If
                        End If
                        If nextPanelIsReturn(RightPanel(i3)) Then
                            hdr.cutLen += headerMiterAdder(RightPanel(i3 + 1))
                            hdr.cutMiterR = headerMiterCut(RightPanel(i3 + 1))
                        End If
                    End If
                    If HeaderFab = hdrFab.Plus6SqCut Then HeaderPlus6(hdr)
                    headers.Add(hdr)
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Returns half the supplement of the panel angle, which is the miter for each of the two
    ''' meeting pieces. For example, 90 gives 45 and 135 gives 22.5. Inline or missing panels give
    ''' 0.
    ''' </summary>
    Private Function headerMiterCut(p As PanelDims) As Single
        If p Is Nothing Then Return 0
        Return IIf(p.pAngle <> 0, (180 - Math.Abs(p.pAngle)) / 2, 0)
    End Function

    ''' <summary>
    ''' Returns the extra header length at a corner: 3 for angles from 80 up to 110, 1.5 from 110 up
    ''' to 155, and 0 otherwise or when dedOutside is set. Adjustable panels add 3 more. For
    ''' example, a 135 adjustable panel gives 4.5, or 3 with dedOutside. Both location branches use
    ''' the same values, and the comparisons use the signed angle.
    ''' </summary>
    Private Function headerMiterAdder(p As PanelDims) As Single
        If p Is Nothing Then Return 0

        If p.pLocation = iLoc.iLeft Then
            If p.pAngle >= 80 And p.pAngle < 110 Then headerMiterAdder = 3
            If p.pAngle >= 110 And p.pAngle < 155 Then headerMiterAdder = 1.5
            If dedOutside Then headerMiterAdder = 0
            If p.pADJ Then headerMiterAdder += 3
        Else
            If p.pAngle >= 80 And p.pAngle < 110 Then headerMiterAdder = 3
            If p.pAngle >= 110 And p.pAngle < 155 Then headerMiterAdder = 1.5
            If dedOutside Then headerMiterAdder = 0
            If p.pADJ Then headerMiterAdder += 3
        End If

    End Function

    ''' <summary>
    ''' Returns the panel's step only for a buttress panel turning exactly 90 degrees either way.
    ''' Every other panel contributes 0.
    ''' </summary>
    Private Function headerButtressReturnStepover(p As PanelDims) As Single
        headerButtressReturnStepover = 0
        Dim i As Integer = p.pIndex

        If p Is Nothing Then Return 0
        If isButtressPanel(p.pType) And Math.Abs(p.pAngle) = 90 Then
            Return p.pStep
        End If
    End Function

    ''' <summary>
    ''' Counts one header bracket per angled panel. An adjustable panel at any nonzero angle counts
    ''' as adjustable. Fixed panels count only at exactly 90 or 135, so other fixed angles add no
    ''' bracket. The angle is converted to Integer before the test.
    ''' </summary>
    Private Sub addBrackets(p As PanelDims)
        Dim ang As Integer = Math.Abs(p.pAngle)
        If ang = 90 And Not p.pADJ Then bracket90 += 1
        If ang = 135 And Not p.pADJ Then bracket135 += 1
        If ang <> 0 And p.pADJ Then bracketAdj += 1
    End Sub

    ''' <summary>
    ''' Turns a header into a square cut with 6 inches of allowance and rounds it to a whole number.
    ''' For example, 40.3 becomes 46. Math.Round rounds halves to even, so 40.5 becomes 46.5 and
    ''' then 46. The parameter is ByRef because cutInfo is a value type and the caller's copy must
    ''' change.
    ''' </summary>
    Private Sub HeaderPlus6(ByRef this As cutInfo)
        this.cutLen += 6
        this.cutMiterR = 0
        this.cutMiterL = 0
        this.cutLen = Math.Round(this.cutLen, 0)
    End Sub

    ''' <summary>
    ''' Adds a ripped wall jamb on each side where the door meets the wall directly (no side panel
    ''' at index 0) and the wall's outage exceeds 5/16. The note carries the taper from
    ''' FullRipInstruction, hasRip is set, and the item is added with 0 as its price argument. The
    ''' left jamb uses BP_Panel(1).pHeight and the right uses BP_Panel(2).pHeight2.
    ''' </summary>
    Private Sub calcRipJamb()
        If Not noDoor And dbl(BP_Panel(1).pHeight) > 0 Then
            Dim outage As String
            Dim descR As String
            If LeftPanel(0) Is Nothing Then 'inline with plumb shower wall.
                outage = Shower.Door(0).plumbLW
                If Math.Abs(dblVOutage(outage)) > 0.3125 Then
                    Dim total As String = "- " & Frac(fullJambHeightDeduct(BP_Panel(1).pHeight))
                    hasRip = True
                    descR = " **Rip For " & Frac(Math.Abs(dblVOutage(outage))) & """ L wall outage" _
                            & FullRipInstruction(outage)
                    addBomItem(Hardware, "E-FSWJ-156-" & colorSuffixGul _
                        , toFT2(fullJambHeightDeduct(BP_Panel(1).pHeight)), 0, descR, total)
                End If
            End If
            If RightPanel(0) Is Nothing Then
                outage = Shower.Door(0).plumbRW
                If Math.Abs(dblVOutage(outage)) > 0.3125 Then
                    Dim total As String = "- " & Frac(fullJambHeightDeduct(BP_Panel(2).pHeight2))
                    hasRip = True
                    descR = " **Rip For " & Frac(Math.Abs(dblVOutage(outage))) & """ R wall outage" _
                            & FullRipInstruction(outage)
                    addBomItem(Hardware, "E-FSWJ-156-" & colorSuffixGul _
                      , toFT2(fullJambHeightDeduct(BP_Panel(2).pHeight2)), 0, descR, total)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Describes a tapered rip. A positive outage tapers from 1/8 at the bottom to outage + 1/8 at
    ''' the top, and a negative one runs the other way. For example, 0.5 gives 1/8 bottom to 0.625
    ''' top, and -0.5 gives 0.625 bottom to 1/8 top.
    ''' </summary>
    Private Function FullRipInstruction(outage As String) As String
        Dim d As Single = dblVOutage(outage)
        If d > 0 Then
            Return ", 1/8"" Bottom to " & Frac(d + 0.125) & """ Top; **Remove nubs from back of this & mating wall jamb "
        Else
            Return ", " & Frac(-d + 0.125) & """ Bottom to 1/8"" Top; **Remove nubs from back of this & mating wall jamb"
        End If
    End Function

    ''' <summary>
    ''' Returns the jamb height for the door option: framed minus 1.75, 1/4 semi-frameless minus
    ''' 1.375, 3/8 semi-frameless minus 1.5. With no option the height is unchanged. For example, 72
    ''' becomes 70.25, 70.625 or 70.5.
    ''' </summary>
    Private Function fullJambHeightDeduct(height As Single) As Single
        Dim _height = height
        If GulDoorOpt = GulDoorOpts.Framed Then _height -= 1.75
        If GulDoorOpt = GulDoorOpts.SemiFL14 Then _height -= 1.375
        If GulDoorOpt = GulDoorOpts.SemiFL38 Then _height -= 1.5
        Return _height
    End Function

    ''' <summary>
    ''' Applies the same deductions as fullJambHeightDeduct, and is used for buttress and notched
    ''' panel jambs.
    ''' </summary>
    Private Function buttJambHeightDeduct(height As Single) As Single
        Dim _height = height
        If GulDoorOpt = GulDoorOpts.Framed Then _height -= 1.75
        If GulDoorOpt = GulDoorOpts.SemiFL14 Then _height -= 1.375
        If GulDoorOpt = GulDoorOpts.SemiFL38 Then _height -= 1.5
        Return _height
    End Function

    ''' <summary>
    ''' Turns each side panel into post, snap, wall jamb and threshold cuts, plus bead. Left and
    ''' right slots share one loop over LeftPanel's bounds and follow the same rules. A full-height
    ''' panel starts a post unless butt glazing joins it to a previous panel of the same height, and
    ''' the profile depends on angle, index and adjustability. Buttress panels add step fillers and
    ''' a post at the deducted height. The last panel on each side ends in an IL post at its second
    ''' height.
    ''' </summary>
    Private Sub calculatePosts()
        Dim j As Single, STP As Integer
        Dim instruction As String
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then
                With LeftPanel(i)
                    If isFullheightPanel(.pType) Then
                        If Not prevPanelSameHeight(LeftPanel(i)) Or Not GulButtGlazed Then
                            'start of Post
                            If .pAngle = 0 And .pIndex = 0 Then
                                _IL_Post.Add(itm(fullJambHeightDeduct(.pHeight)))
                            ElseIf .pAngle = 90 And .pIndex = 0 Then
                                _90_Post.Add(itm(fullJambHeightDeduct(.pHeight)))
                            ElseIf .pAngle <> 0 And .pADJ Then
                                _AD_Post.Add(itm(fullJambHeightDeduct(.pHeight)))
                                If .pIndex = 0 Then _B_Thold.Add(itm(fullJambHeightDeduct(.pHeight)))
                                If .pIndex > 0 Then addVerticalBead(.pHeight)
                            ElseIf .pAngle = 135 Then
                                _35_Post.Add(itm(fullJambHeightDeduct(.pHeight)))
                                If .pIndex = 0 Then _B_Thold.Add(itm(fullJambHeightDeduct(.pHeight)))
                                If .pIndex > 0 Then addVerticalBead(.pHeight)
                            ElseIf .pAngle = 90 Then
                                _90_Snap.Add(itm(fullJambHeightDeduct(.pHeight)))
                                _W_Jamb.Add(itm(fullJambHeightDeduct(.pHeight)))
                                If .pIndex > 0 Then addVerticalBead(.pHeight)
                            End If
                            ' Every post started here adds two bead runs of height + 1 through the
                            ' default factor.
                            addVerticalBead(.pHeight)
                        End If
                        ' A wall jamb closes a plain full-height panel when the next panel's
                        ' height differs and the unit is not butt glazed. The jamb is cut at the
                        ' panel's second height and is added only if a next panel exists. The bead
                        ' is added either way.
                        If Not isNotchPanel(.pType) AndAlso Not nextPanelIsSameHeight(LeftPanel(i)) AndAlso Not .lastPanelLeft And Not GulButtGlazed Then
                            If LeftPanel(i + 1) IsNot Nothing Then _W_Jamb.Add(itm(fullJambHeightDeduct(.pHeight2)))
                            addVerticalBead(.pHeight)
                        End If
                        ' The last panel meets the wall with an IL post. Notched panels take
                        ' buttJambHeightDeduct, and the others take fullJambHeightDeduct.
                        If .lastPanelLeft Then
                            If isNotchPanel(.pType) Then
                                _IL_Post.Add(itm(buttJambHeightDeduct(.pHeight2)))
                            Else
                                _IL_Post.Add(itm(fullJambHeightDeduct(.pHeight2)))
                            End If
                            addVerticalBead(.pHeight)
                        End If
                    Else
                        ' not fullheight panel
                        If Not prevPanelIsSameHeight(LeftPanel(i)) Then

                            ' Adds one filler per step. Framed orders use a full wall jamb as the
                            ' filler, with price argument 0. Other orders use an IL post plus an
                            ' E-BB piece that joins it to the 90 post. For example, pStep 2 on a
                            ' semi-frameless order adds two IL posts and two E-BB lines.
                            For STP = 1 To .pStep
                                j = buttJambHeightDeduct(.pHeight)
                                If GulDoorOpt = GulDoorOpts.Framed Then
                                    addBomItem(Hardware, "E-FSWJ-156-" & colorSuffixGul _
                                        , toFT2(j), 0, , "- " & Frac(j) & " ")
                                Else
                                    _IL_Post.Add(itm(j))
                                    instruction = "Use to join 90 Post and one IL Post to form extra step over"
                                    addBomItem(Hardware, "E-BB-144-" & colorSuffixGul _
                                               , toFT2(j), 0, instruction, "- " & Frac(j) & " ")
                                End If
                            Next
                            ' Adds the post for a buttress panel that starts a new height.
                            ' Adjustable and 135 posts get a matching threshold piece at the same
                            ' length.
                            If .pAngle = 0 Then
                                _IL_Post.Add(itm(buttJambHeightDeduct(.pHeight)))
                            ElseIf .pAngle <> 0 And .pADJ Then
                                _AD_Post.Add(itm(buttJambHeightDeduct(CSng(.pHeight))))
                                _B_Thold.Add(itm(buttJambHeightDeduct(CSng(.pHeight))))
                            ElseIf .pAngle = 135 Then
                                _35_Post.Add(itm(buttJambHeightDeduct(.pHeight)))
                                _B_Thold.Add(itm(buttJambHeightDeduct(.pHeight)))
                            ElseIf .pAngle = 90 Then
                                _90_Post.Add(itm(buttJambHeightDeduct(.pHeight)))
                            End If
                            addVerticalBead(.pHeight)
                        Else
                            '_PREVIOUS LEFT PANEL IS SAME HEIGHT
                            If Not prevPanelSameHeight(LeftPanel(i)) Or Not GulButtGlazed Then
                                If .pAngle <> 0 And .pADJ Then
                                    _AD_Post.Add(itm(buttJambHeightDeduct(CSng(.pHeight))))
                                ElseIf .pAngle = 135 Then
                                    _35_Post.Add(itm(buttJambHeightDeduct(.pHeight)))
                                ElseIf .pAngle = 90 Then
                                    _90_Snap.Add(itm(buttJambHeightDeduct(.pHeight)))
                                    _W_Jamb.Add(itm(buttJambHeightDeduct(.pHeight)))
                                End If
                                addVerticalBead(.pHeight)
                                addVerticalBead(.pHeight)
                            End If
                        End If
                        ' nextPanelIsSameHeight is False for notch panels, so a notched panel that
                        ' is not last always takes this closing jamb at its second height.
                        If Not nextPanelIsSameHeight(LeftPanel(i)) And Not .lastPanelLeft Then
                            _W_Jamb.Add(itm(buttJambHeightDeduct(CSng(.pHeight2))))
                            addVerticalBead(.pHeight2)
                        End If
                        If .lastPanelLeft Then
                            _IL_Post.Add(itm(buttJambHeightDeduct(CSng(.pHeight2))))
                            addVerticalBead(.pHeight2)
                        End If
                    End If
                End With
            End If

            ' Right slots are handled with the same rules as the left, using lastPanelRight for
            ' the wall end.
            If RightPanel(i) IsNot Nothing Then
                With RightPanel(i)
                    If isFullheightPanel(.pType) Then
                        If Not prevPanelSameHeight(RightPanel(i)) Or Not GulButtGlazed Then
                            'start of Post
                            If .pAngle = 0 And .pIndex = 0 Then
                                _IL_Post.Add(itm(fullJambHeightDeduct(.pHeight)))
                            ElseIf .pAngle = 90 And .pIndex = 0 Then
                                _90_Post.Add(itm(fullJambHeightDeduct(.pHeight)))
                            ElseIf .pAngle <> 0 And .pADJ Then
                                _AD_Post.Add(itm(fullJambHeightDeduct(.pHeight)))
                                If .pIndex = 0 Then _B_Thold.Add(itm(fullJambHeightDeduct(.pHeight)))
                                If .pIndex > 0 Then addVerticalBead(.pHeight)
                            ElseIf .pAngle = 135 Then
                                _35_Post.Add(itm(fullJambHeightDeduct(.pHeight)))
                                If .pIndex = 0 Then _B_Thold.Add(itm(fullJambHeightDeduct(.pHeight)))
                                If .pIndex > 0 Then addVerticalBead(.pHeight)
                            ElseIf .pAngle = 90 Then
                                _90_Snap.Add(itm(fullJambHeightDeduct(.pHeight)))
                                _W_Jamb.Add(itm(fullJambHeightDeduct(.pHeight)))
                                If .pIndex > 0 Then addVerticalBead(.pHeight)
                            End If
                            '  Vinyl External Bead
                            addVerticalBead(.pHeight)
                        End If
                        If Not isNotchPanel(.pType) AndAlso Not nextPanelIsSameHeight(RightPanel(i)) AndAlso Not .lastPanelRight And Not GulButtGlazed Then
                            If RightPanel(i + 1) IsNot Nothing Then _W_Jamb.Add(itm(fullJambHeightDeduct(.pHeight2)))
                            addVerticalBead(.pHeight)
                        End If
                        If .lastPanelRight Then
                            If isNotchPanel(.pType) Then
                                _IL_Post.Add(itm(buttJambHeightDeduct(.pHeight2)))
                            Else
                                _IL_Post.Add(itm(fullJambHeightDeduct(.pHeight2)))
                            End If
                            addVerticalBead(.pHeight)
                        End If

                    Else

                        '_______________________________ Buttress Panel 
                        If Not prevPanelIsSameHeight(RightPanel(i)) Then
                            For STP = 1 To .pStep
                                Dim kf As Single = buttJambHeightDeduct(.pHeight)
                                If GulDoorOpt = GulDoorOpts.Framed Then
                                    addBomItem(Hardware, "E-FSWJ-156-" & colorSuffixGul _
                                        , toFT2(kf), 0, , "- " & Frac(kf) & " ")
                                Else
                                    _IL_Post.Add(itm(kf))
                                    instruction = "Use to join 90 Post and one IL Post to form extra step over"
                                    addBomItem(Hardware, "E-BB-144-" & colorSuffixGul _
                                        , toFT2(kf), 0, instruction, "- " & Frac(kf) & " ")
                                End If
                            Next
                            If .pAngle = 0 Then
                                _IL_Post.Add(itm(buttJambHeightDeduct(.pHeight)))
                            ElseIf .pAngle <> 0 And .pADJ Then
                                _AD_Post.Add(itm(buttJambHeightDeduct(.pHeight)))
                                _B_Thold.Add(itm(buttJambHeightDeduct(.pHeight)))
                            ElseIf .pAngle = 135 Then
                                _35_Post.Add(itm(buttJambHeightDeduct(.pHeight)))
                                _B_Thold.Add(itm(buttJambHeightDeduct(.pHeight)))
                            ElseIf .pAngle = 90 Then
                                _90_Post.Add(itm(buttJambHeightDeduct(.pHeight)))
                            End If
                            addVerticalBead(.pHeight)
                        Else

                            If Not prevPanelSameHeight(RightPanel(i)) Or Not GulButtGlazed Then
                                If .pAngle <> 0 And .pADJ Then
                                    _AD_Post.Add(itm(buttJambHeightDeduct(.pHeight)))
                                ElseIf .pAngle = 135 Then
                                    _35_Post.Add(itm(buttJambHeightDeduct(.pHeight)))
                                ElseIf .pAngle = 90 Then
                                    _90_Snap.Add(itm(buttJambHeightDeduct(.pHeight)))
                                    _W_Jamb.Add(itm(buttJambHeightDeduct(.pHeight)))
                                End If
                                addVerticalBead(.pHeight)
                                addVerticalBead(.pHeight)
                            End If
                        End If
                        If Not nextPanelIsSameHeight(RightPanel(i)) And Not .lastPanelRight Then
                            _W_Jamb.Add(itm(buttJambHeightDeduct(.pHeight2)))
                            addVerticalBead(.pHeight2)
                        End If
                        If .lastPanelRight Then
                            _IL_Post.Add(itm(buttJambHeightDeduct(.pHeight2)))
                            addVerticalBead(.pHeight2)
                        End If
                    End If
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds threshold cuts under each side panel and counts two setting blocks per horizontal
    ''' seat piece. Buttress, notched, double-notched and plain panels each produce a fixed sequence
    ''' of seat and rise pieces. Every panel then adds a final piece spanning its top width plus
    ''' outages. On the left, rises are mitred on the left and inner points on the right, and right
    ''' panels mirror this.
    ''' </summary>
    Private Sub calculateButtressThold()
        Dim tholdLength As Single
        Dim bThold As cutInfo
        For iButt As Integer = 0 To UBound(LeftPanel)
            'Threshold, basically itemBH x2 With each Notch being an extra
            If LeftPanel(iButt) IsNot Nothing Then
                With LeftPanel(iButt)
                    If isButtressPanel(LeftPanel(iButt).pType) Then
                        If isNotchPanel(LeftPanel(iButt).pType) Then
                            bThold = New cutInfo

                            'SEAT 1
                            itemMitersH(bThold, .pSeat1 - 0.5, .pADJ)
                            settingBlock_18 += 2
                            addVerticalBead(.pSeat1, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo

                            'NOTCH SIDE
                            itemMitersV(bThold, .pRise2, "L")
                            addVerticalBead(.pRise2, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo

                            'SEAT 2
                            itemMitersH(bThold, .pSeat2 - 0.5, .pADJ)
                            settingBlock_18 += 2
                            'setting angle cut for inner point of panel
                            bThold.cutLen += 0.875
                            bThold.cutMiterR = "45V"
                            addVerticalBead(.pSeat2, 1)
                            _B_Thold.Add(bThold)
                        Else

                            '   FULL S1 | NOTCH S  | S3 FULL S4
                            bThold = New cutInfo 'full step1 adjusted for step 1
                            itemMitersH(bThold, .pSeat1 - 1, .pADJ)
                            settingBlock_18 += 2
                            addVerticalBead(.pSeat1, 1)
                            _B_Thold.Add(bThold)
                        End If
                    ElseIf isNotchPanel(LeftPanel(iButt).pType) Then
                        If isDoubleNotch(LeftPanel(iButt).pType) Then
                            bThold = New cutInfo
                            'notch 1 full size
                            itemMitersH(bThold, .pWidth - 0.5, .pADJ)
                            settingBlock_18 += 2
                            addVerticalBead(.pWidth, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo
                            'notch 1 side rise
                            itemMitersV(bThold, .pRise1, "L")
                            addVerticalBead(.pRise1, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo

                            'notch 1 seat
                            itemMitersH(bThold, .pSeat1, .pADJ)
                            settingBlock_18 += 2
                            bThold.cutLen += 0.875 'setting angle cut
                            bThold.cutMiterR = "45V"
                            addVerticalBead(.pSeat1, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo

                            'notch 2 side rise
                            itemMitersV(bThold, .pRise2, "L")
                            addVerticalBead(.pRise2, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo

                            'notch 2 seat
                            itemMitersH(bThold, .pSeat2 - 0.5, .pADJ)
                            settingBlock_18 += 2
                            bThold.cutLen += 0.875 'setting angle cut
                            bThold.cutMiterR = "45V"
                            addVerticalBead(.pSeat2, 1)
                            _B_Thold.Add(bThold)

                        Else

                            bThold = New cutInfo
                            'single notch full size
                            itemMitersH(bThold, .pWidth - 0.5, .pADJ)
                            settingBlock_18 += 2
                            addVerticalBead(.pWidth, 1)
                            _B_Thold.Add(bThold)

                            bThold = New cutInfo
                            'side rise
                            itemMitersV(bThold, .pRise1, "L")
                            addVerticalBead(.pRise1, 1)
                            _B_Thold.Add(bThold)

                            bThold = New cutInfo
                            'remainder seat
                            itemMitersH(bThold, .pSeat1 - 0.5, .pADJ)
                            settingBlock_18 += 2
                            bThold.cutLen += 0.875 'setting angle cut
                            bThold.cutMiterR = "45V"
                            addVerticalBead(.pSeat1, 1)
                            _B_Thold.Add(bThold)
                        End If
                    Else  '__last panel full height with some kind of setup block from bp to pan
                        'SINGLE
                        bThold = New cutInfo
                        itemMitersH(bThold, .pWidth - 1, .pADJ)
                        settingBlock_18 += 2
                        addVerticalBead(.pWidth, 1)
                        _B_Thold.Add(bThold)
                    End If
                    'last portion 
                    tholdLength = .pWidth + .pSeat1 + .pSeat2 + dblVOutage(.plumbR1) + dblVOutage(.plumbR2) + dblVOutage(.plumbLW)
                    bThold = New cutInfo : itemMitersH(bThold, tholdLength - 1, .pADJ)
                    addVerticalBead(tholdLength, 1)
                    _B_Thold.Add(bThold)

                End With
            End If
            If RightPanel(iButt) IsNot Nothing Then
                With RightPanel(iButt)
                    'REVERSE
                    If isButtressPanel(RightPanel(iButt).pType) Then
                        If isNotchPanel(RightPanel(iButt).pType) Then
                            bThold = New cutInfo

                            'SEAT 1
                            itemMitersH(bThold, .pSeat1 - 0.5, .pADJ)
                            settingBlock_18 += 2
                            addVerticalBead(.pSeat1, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo

                            'NOTCH SIDE
                            itemMitersV(bThold, .pRise2, "R")
                            addVerticalBead(.pRise2, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo

                            'SEAT 2
                            itemMitersH(bThold, .pSeat2 - 0.5, .pADJ)
                            settingBlock_18 += 2
                            'setting angle cut for inner point of panel
                            bThold.cutLen += 0.875
                            bThold.cutMiterL = "45V"
                            addVerticalBead(.pSeat2, 1)
                            _B_Thold.Add(bThold)

                        Else
                            '   FULL S1 | NOTCH S  | S3 FULL S4
                            bThold = New cutInfo 'full step1 adjusted for step 1
                            itemMitersH(bThold, .pSeat1 - 1, .pADJ)
                            settingBlock_18 += 2
                            addVerticalBead(.pSeat1, 1)
                            _B_Thold.Add(bThold)
                        End If
                    ElseIf isNotchPanel(RightPanel(iButt).pType) Then
                        If isDoubleNotch(RightPanel(iButt).pType) Then
                            bThold = New cutInfo
                            'notch 1 full size
                            itemMitersH(bThold, .pWidth - 0.5, .pADJ)
                            settingBlock_18 += 2
                            addVerticalBead(.pWidth, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo
                            'notch 1 side rise
                            itemMitersV(bThold, .pRise1, "R")
                            addVerticalBead(.pRise1, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo

                            'notch 1 seat
                            itemMitersH(bThold, .pSeat1, .pADJ)
                            settingBlock_18 += 2
                            bThold.cutLen += 0.875 'setting angle cut
                            bThold.cutMiterL = "45V"
                            addVerticalBead(.pSeat1, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo

                            'notch 2 side rise
                            itemMitersV(bThold, .pRise2, "R")
                            addVerticalBead(.pRise2, 1)
                            _B_Thold.Add(bThold)
                            bThold = New cutInfo

                            'notch 2 seat
                            itemMitersH(bThold, .pSeat2 - 0.5, .pADJ)
                            settingBlock_18 += 2
                            bThold.cutLen += 0.875 'setting angle cut
                            bThold.cutMiterL = "45V"
                            addVerticalBead(.pSeat2, 1)
                            _B_Thold.Add(bThold)

                        Else

                            bThold = New cutInfo
                            'single notch full size
                            itemMitersH(bThold, .pWidth - 0.5, .pADJ)
                            settingBlock_18 += 2
                            addVerticalBead(.pWidth, 1)
                            _B_Thold.Add(bThold)

                            bThold = New cutInfo
                            'side rise
                            itemMitersV(bThold, .pRise1, "R")
                            addVerticalBead(.pRise1, 1)
                            _B_Thold.Add(bThold)

                            bThold = New cutInfo
                            'remainder seat
                            itemMitersH(bThold, .pSeat1 - 0.5, .pADJ)
                            settingBlock_18 += 2
                            bThold.cutLen += 0.875 'setting angle cut
                            bThold.cutMiterL = "45V"
                            addVerticalBead(.pSeat1, 1)
                            _B_Thold.Add(bThold)
                        End If
                    Else  '"Last panel is FULL Height panel
                        bThold = New cutInfo
                        'detail Last panel
                        itemMitersH(bThold, .pWidth - 1, .pADJ)
                        settingBlock_18 += 2
                        addVerticalBead(.pWidth, 1)
                        _B_Thold.Add(bThold)

                    End If
                    ' The right side uses the right wall outage, plumbRW, where the left side used
                    ' plumbLW.
                    tholdLength = .pWidth + .pSeat1 + .pSeat2 + dblVOutage(.plumbR1) + dblVOutage(.plumbR2) + dblVOutage(.plumbRW)
                    bThold = New cutInfo : itemMitersH(bThold, tholdLength - 1, .pADJ)
                    addVerticalBead(tholdLength, 1)
                    _B_Thold.Add(bThold)
                End With
            End If
        Next

    End Sub
    ''' <summary>
    ''' Sets a horizontal piece's length and adds 2 for adjustable panels. Miters are left as they
    ''' were, which is Nothing on a new cutInfo.
    ''' </summary>
    Private Sub itemMitersH(ByRef item As cutInfo, width As Single, adj As Boolean)
        item.cutLen = width
        If adj Then item.cutLen += 2
    End Sub
    ''' <summary>
    ''' Sets a rise piece's length, with a 45V miter on the given side and an empty miter on the
    ''' other. Any value other than "L" is treated as right.
    ''' </summary>
    Private Sub itemMitersV(ByRef item As cutInfo, rise As Single, LR As String)

        item.cutLen = rise
        If LR = "L" Then
            item.cutMiterL = "45V"
            item.cutMiterR = ""
        Else
            item.cutMiterR = "45V"
            item.cutMiterL = ""
        End If
    End Sub
    ''' <summary>
    ''' Adds (length + 1) for each of factor runs. For example, 72 adds 146 with the default factor
    ''' and 73 with factor 1.
    ''' </summary>
    Private Sub addVerticalBead(length As Single, Optional factor As Integer = 2)
        vinyl_V += (length + 1) * factor
    End Sub

    ''' <summary>
    ''' Returns the angle of the next panel outward on the same side. It gives 0 for the last panel
    ''' on that side, an empty next slot, or a location that is neither side.
    ''' </summary>
    Private Function nextAngle(p As PanelDims) As Single
        If p.pLocation = iLoc.iLeft Then
            If p.lastPanelLeft Then Return 0
            If LeftPanel(p.pIndex + 1) IsNot Nothing Then Return LeftPanel(p.pIndex + 1).pAngle
        End If
        If p.pLocation = iLoc.iRight Then
            If p.lastPanelRight Then Return 0
            If RightPanel(p.pIndex + 1) IsNot Nothing Then Return RightPanel(p.pIndex + 1).pAngle
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Starts the screw total at 6 for the door, then adds each side slot's share through the
    ''' per-panel overload.
    ''' </summary>
    Private Sub calcScrews()
        'only scenario that doesn't have a screw is a full depth panel, followed by anything else - eg FG-S-D-BP-FG-S-D-Door
        screws += 6
        Dim i As Integer
        For i = 0 To UBound(LeftPanel)
            calcScrews(LeftPanel(i))
            calcScrews(RightPanel(i))
        Next

    End Sub

    ''' <summary>
    ''' Each panel at index 0 adds 3 when it is inline or at 90, and 6 for any other angle. Every
    ''' panel then adds 2 for each nonzero seat or rise. For example, an inline index-0 panel with
    ''' one seat and one rise adds 3 + 2 + 2 = 7, for a total of 13 with the base.
    ''' </summary>
    Private Sub calcScrews(p As PanelDims)
        If p Is Nothing Then Exit Sub
        If p.pIndex = 0 Then
            If p.pAngle = 0 Or p.pAngle = 90 Then
                screws += 3
            Else
                screws += 6
            End If
        End If
        If p.pSeat1 > 0 Then screws += 2
        If p.pRise1 > 0 Then screws += 2
        If p.pSeat2 > 0 Then screws += 2
        If p.pRise2 > 0 Then screws += 2

    End Sub

    ''' <summary>
    ''' Picks the vinyl panel bead by glass thickness, matching 1/4 and 3/16 exactly. Any other
    ''' thickness yields the literal text "V_PanelBead?" as the part.
    ''' </summary>
    Private Function V_PanelBead() As String
        Dim th As Single = GulPanelGlassThickness()
        If th = 0.25 Then Return "V-V-14-B"
        If th = 0.1875 Then Return "V-V-316-B"
        Return "V_PanelBead?"
    End Function

    ''' <summary>
    ''' Picks the framed door bead by door 1's glass thickness text. Thicknesses other than "3/16"
    ''' and "5/32" return an empty part name.
    ''' </summary>
    Private Function FramedDoorBead() As String
        If BP_Panel(1).glassLite.panel.glassthick = "3/16" Then
            Return "V-316F-B"
        ElseIf BP_Panel(1).glassLite.panel.glassthick = "5/32" Then
            Return "V-532-B"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Builds a cutInfo in one call. Miters and the note default to empty strings, unlike a bare
    ''' New cutInfo.
    ''' </summary>
    Private Function itm(len As Single, Optional Lm As String = "", Optional Rm As String = "", Optional cmt As String = "") As cutInfo
        Return New cutInfo With {.cutLen = len, .cutMiterL = Lm, .cutMiterR = Rm, .cutCmt = cmt}
    End Function

    ''' <summary>
    ''' Posts one cut list as a single BOM line. Lengths are summed for the quantity, and each piece
    ''' becomes an instruction string. With one piece, that string becomes the instruction. With
    ''' several, groupInstructions combines them: if the result holds no ";" it becomes the
    ''' instruction, otherwise it goes to the miter argument and the instruction keeps only desc.
    ''' The line is posted even for an empty list, with length 0. Returns the summed length.
    ''' </summary>
    Private Function setBomList(items As List(Of cutInfo), part As String, ByRef prc As Double _
                                , Optional desc As String = "", Optional thisBom As qeBOM = Nothing) As Single
        Dim linLen As Single = 0
        Dim inst As String = ""
        Dim miTer As String = ""
        Dim instHList As New List(Of String)
        ' The target defaults to Hardware, so door frame cuts must pass their DoorAssy explicitly.
        If thisBom Is Nothing Then thisBom = Hardware
        For Each itm As cutInfo In items
            linLen += itm.cutLen
            instHList.Add(instructionString_H(itm))
            ' Each long piece is counted on every call, so a list posted twice counts its long
            ' pieces twice.
            If itm.cutLen >= 76 Then capLength += 1
        Next
        If instHList.Count = 1 Then
            inst = instHList(0) & " " & desc
        Else
            miTer = groupInstructions(String.Join(";", instHList))
            inst = desc
            If InStr(miTer, ";") = 0 Then
                inst = miTer & " " & desc : miTer = ""
            End If
        End If

        ' The colour suffix is appended to part, so callers pass names that already end in "-" or
        ' in a function result that does.
        addBomItem(thisBom, part & colorSuffixGul, toFT2(linLen), prc, miTer, inst)
        setBomList = linLen
    End Function

    ''' <summary>
    ''' Formats one piece as "- length", then its note, then any miters in brackets, such as "( 45
    ''' deg left - 22.5 deg right )" with values through Frac. Only the local copy's miter fields
    ''' are rewritten, because cutInfo is passed by value.
    ''' </summary>
    Private Function instructionString_H(itm As cutInfo) As String
        Dim temp As String
        temp = ""
        If itm.cutLen <> 0 Then temp &= "- " & Frac(itm.cutLen)
        temp &= itm.cutCmt & "" : itm.cutMiterL = miterInstruction(itm.cutMiterL) : itm.cutMiterR = miterInstruction(itm.cutMiterR)
        If itm.cutMiterL <> "" Or itm.cutMiterR <> "" Then
            temp &= " ( "
            If itm.cutMiterL <> "" Then temp &= itm.cutMiterL & " left"
            If itm.cutMiterL <> "" And itm.cutMiterR <> "" Then temp &= " - "
            If itm.cutMiterR <> "" Then temp &= itm.cutMiterR & " right"
            temp &= " )"
        End If
        Return temp
    End Function

    ''' <summary>
    ''' Turns a stored miter into text. Empty, "0", "90H" and "-90H" give "". A trailing H or V is
    ''' split off and kept after the number. A negative value gets the prefix "Reverse ". For
    ''' example, "45V" becomes Frac(45) &amp; "V deg", and "-22.5" becomes "Reverse " &amp;
    ''' Frac(22.5) &amp; " deg".
    ''' </summary>
    Private Function miterInstruction(ByVal val As String) As String
        If val = "" Or val = "0" Or val = "90H" Or val = "-90H" Or IsNothing(val) Then Return ""
        Dim deg As String = " deg"
        Dim h As Single = 0
        Dim x As String = ""
        Dim prefix As String = ""

        If Right(val, 1) = "H" Or Right(val, 1) = "V" Then
            h = Left(val, Len(val) - 1)
            x = Right(val, 1)
        Else
            h = CSng(val)
        End If

        prefix = IIf(h < 0, "Reverse ", "")
        Return prefix & Frac(Math.Abs(h)) & x & deg
    End Function

    ''' <summary>
    ''' Returns True when the index-0 panel on that side exists and is angled. Any location other
    ''' than iLeft is treated as right.
    ''' </summary>
    Private Function nextToDoorIsReturn(loc As iLoc) As Boolean
        If loc = iLoc.iLeft Then
            If LeftPanel(0) IsNot Nothing Then
                If LeftPanel(0).pAngle <> 0 Then Return True
            End If

        Else
            If RightPanel(0) IsNot Nothing Then
                If RightPanel(0).pAngle <> 0 Then Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns True when the index-0 panel on that side exists and is inline. An empty slot gives
    ''' False, so the door header then adds nothing for that side.
    ''' </summary>
    Private Function nextToDoorIsInline(loc As iLoc) As Boolean
        If loc = iLoc.iLeft Then
            If LeftPanel(0) IsNot Nothing Then
                If LeftPanel(0).pAngle = 0 Then Return True
            End If

        Else
            If RightPanel(0) IsNot Nothing Then
                If RightPanel(0).pAngle = 0 Then Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns True when the index-0 panel on that side exists and isFullheightPanel accepts its
    ''' type.
    ''' </summary>
    Private Function nextToDoorIsFullHeight(loc As iLoc) As Boolean
        If loc = iLoc.iLeft Then
            If LeftPanel(0) IsNot Nothing Then
                If isFullheightPanel(LeftPanel(0).pType) Then Return True
            End If

        Else
            If RightPanel(0) IsNot Nothing Then
                If isFullheightPanel(RightPanel(0).pType) Then Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Tests the slot at index + 1 on the panel's own side. Index 2 is treated as having no next
    ''' panel, so these next-panel checks never read beyond index 3.
    ''' </summary>
    Private Function nextPanelIsReturn(panel As PanelDims) As Boolean
        Dim i As Integer = panel.pIndex
        If i = 2 Then Return False
        If panel.pLocation = iLoc.iLeft Then
            If LeftPanel(i + 1) IsNot Nothing Then
                If LeftPanel(i + 1).pAngle <> 0 Then Return True
            End If
        Else
            If RightPanel(i + 1) IsNot Nothing Then
                If RightPanel(i + 1).pAngle <> 0 Then Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same lookup as nextPanelIsReturn, but returns True only for an inline next panel.
    ''' </summary>
    Private Function nextPanelIsInline(panel As PanelDims) As Boolean
        Dim i As Integer = panel.pIndex
        If i = 2 Then Return False
        If panel.pLocation = iLoc.iLeft Then
            If LeftPanel(i + 1) IsNot Nothing Then
                If LeftPanel(i + 1).pAngle = 0 Then Return True
            End If

        Else
            If RightPanel(i + 1) IsNot Nothing Then
                If RightPanel(i + 1).pAngle = 0 Then Return True
            End If

        End If
        Return False
    End Function

    ''' <summary>
    ''' Same lookup as nextPanelIsReturn, but tests whether the next panel's type is full height.
    ''' </summary>
    Private Function nextPanelIsFullHeight(panel As PanelDims) As Boolean
        Dim i As Integer = panel.pIndex
        If i = 2 Then Return False
        If panel.pLocation = iLoc.iLeft Then
            If LeftPanel(i + 1) IsNot Nothing Then
                If isFullheightPanel(LeftPanel(i + 1).pType) Then Return True
            End If
        Else
            If RightPanel(i + 1) IsNot Nothing Then
                If isFullheightPanel(RightPanel(i + 1).pType) Then Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same lookup as nextPanelIsReturn, but tests whether the next panel's type is a buttress.
    ''' </summary>
    Private Function nextPanelIsButtress(panel As PanelDims) As Boolean
        Dim i As Integer = panel.pIndex
        If i = 2 Then Return False
        If panel.pLocation = iLoc.iLeft Then
            If LeftPanel(i + 1) IsNot Nothing Then
                If isButtressPanel(LeftPanel(i + 1).pType) Then Return True
            End If
        Else
            If RightPanel(i + 1) IsNot Nothing Then
                If isButtressPanel(RightPanel(i + 1).pType) Then Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns True when the next panel is a buttress and starts at the height where this panel
    ''' ends (this pHeight2 equals next pHeight).
    ''' </summary>
    Private Function nextPanelIsSameButtress(panel As PanelDims) As Boolean
        Dim i As Integer = panel.pIndex
        If i = 2 Then Return False
        If panel.pLocation = iLoc.iLeft Then
            If LeftPanel(i + 1) IsNot Nothing AndAlso isButtressPanel(LeftPanel(i + 1).pType) Then
                If LeftPanel(i).pHeight2 = LeftPanel(i + 1).pHeight Then Return True
            End If

        Else
            If RightPanel(i + 1) IsNot Nothing AndAlso isButtressPanel(RightPanel(i + 1).pType) Then
                If RightPanel(i).pHeight2 = RightPanel(i + 1).pHeight Then Return True
            End If

        End If
        Return False
    End Function

    ''' <summary>
    ''' Compares this panel's start height with the end height (pHeight2) of the slot at pIndex - 1.
    ''' Index 0 always gives False.
    ''' </summary>
    Private Function prevPanelIsSameHeight(panel As PanelDims) As Boolean
        If panel.pIndex = 0 Then Return False
        Dim i As Integer = panel.pIndex
        If panel.pLocation = iLoc.iLeft Then
            If LeftPanel(i - 1) IsNot Nothing Then
                If LeftPanel(i).pHeight = LeftPanel(i - 1).pHeight2 Then Return True
            End If
        Else
            If RightPanel(i - 1) IsNot Nothing Then
                If RightPanel(i).pHeight = RightPanel(i - 1).pHeight2 Then Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Compares this panel's end height with the next slot's start height. Notch panels always give
    ''' False, so they receive their own closing jamb in calculatePosts.
    ''' </summary>
    Private Function nextPanelIsSameHeight(panel As PanelDims) As Boolean
        If panel.pIndex = 2 Then Return False
        Dim i As Integer = panel.pIndex
        If panel.pLocation = iLoc.iLeft Then
            If LeftPanel(i + 1) IsNot Nothing AndAlso LeftPanel(i).pHeight2 = LeftPanel(i + 1).pHeight Then
                If Not isNotchPanel(panel.pType) Then Return True
            End If
        Else
            If RightPanel(i + 1) IsNot Nothing AndAlso RightPanel(i).pHeight2 = RightPanel(i + 1).pHeight Then
                If Not isNotchPanel(panel.pType) Then Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns the top width: width plus both seats plus the vertical outages at both rises. For
    ''' example, width 30 with seat1 10 and no outage gives 40. A missing panel gives 0, so callers
    ''' can pass empty neighbour slots.
    ''' </summary>
    Private Function panelTopWidth(p As PanelDims) As Single
        Dim tWidth As Single = 0
        If p Is Nothing Then Return 0
        tWidth = p.pWidth + dblVOutage(p.plumbR1) + p.pSeat1 + dblVOutage(p.plumbR2) + p.pSeat2
        Return tWidth
    End Function

    ''' <summary>
    ''' Searches the panel's side for the slot whose pIndex is one less, and compares that slot's
    ''' pHeight2 with this pHeight. Index 0, or no matching slot, gives False.
    ''' </summary>
    Private Function prevPanelSameHeight(iPanel As PanelDims) As Boolean
        If iPanel.pIndex = 0 Then Return False
        For i = 0 To UBound(LeftPanel)
            If iPanel.pLocation = iLoc.iLeft Then
                If LeftPanel(i) IsNot Nothing Then
                    If LeftPanel(i).pIndex = iPanel.pIndex - 1 Then
                        Return LeftPanel(i).pHeight2 = iPanel.pHeight
                    End If
                End If
            End If
            If iPanel.pLocation = iLoc.iRight Then
                If RightPanel(i) IsNot Nothing Then
                    If RightPanel(i).pIndex = iPanel.pIndex - 1 Then
                        Return RightPanel(i).pHeight2 = iPanel.pHeight
                    End If
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Tags each glass lite with its gType from its drawing class, then passes it on to
    ''' mPacificPartsCalculation.setGlassItems. Door lites go as "D" with price "0" in any mode that
    ''' includes glazed doors. Side-panel lites go as "P" with calcPanelGridPrice, but only when the
    ''' mode is none of the excluded ones, which leaves Complete Unit or an unrecognised mode.
    ''' </summary>
    Private Sub setGlassItems(discount As Single)
        Dim factory As String = ""
        For gp As Integer = 1 To 2
            If gulGlazedKD = "L-Door Only" And gp = 2 Then Continue For
            If gulGlazedKD = "R-Door Only" And gp = 1 Then Continue For
            If BP_Panel(gp) IsNot Nothing Then
                If BP_Panel(gp).glassLite IsNot Nothing Then
                    With BP_Panel(gp).glassLite
                        ' Only door lites drawn as cDrawHingeDoor are tagged and passed on. Any
                        ' other door drawing class is skipped.
                        If .panel.GetType = GetType(cDrawHingeDoor) Then
                            If .panel.GetType = GetType(cDrawHingeDoor) Then .gType = gTypes.HingeDoor
                            If gulGlazedKD = "Complete Unit" Or gulGlazedKD = "Glazed Door KD Panel" _
                            Or gulGlazedKD = "Doors Only" Or gulGlazedKD = "L-Door Only" _
                                    Or gulGlazedKD = "R-Door Only" Then
                                mPacificPartsCalculation.setGlassItems("D", Customer_Location(customer), BP_Panel(gp).glassLite, discount, "0", 1)
                                'Doors will be found in sub unit Doors
                            End If
                        End If
                    End With
                End If
            End If
        Next
        For k As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(k) IsNot Nothing Then
                If LeftPanel(k).glassLite IsNot Nothing Then
                    If LeftPanel(k).glassLite.panel.GetType = GetType(cDrawLeftPnl) Then LeftPanel(k).glassLite.gType = gTypes.LeftPanel
                    If LeftPanel(k).glassLite.panel.GetType = GetType(cDrawLeftNch) Then LeftPanel(k).glassLite.gType = gTypes.LeftNotch
                    If LeftPanel(k).glassLite.panel.GetType = GetType(cDrawLeftDbl) Then LeftPanel(k).glassLite.gType = gTypes.LeftDouble

                    If gulGlazedKD <> "Doors Only" And gulGlazedKD <> "L-Door Only" And gulGlazedKD <> "R-Door Only" _
                    And gulGlazedKD <> "Setup Only" And gulGlazedKD <> "Glazed Door KD Panel" _
                    And gulGlazedKD <> "KD Door KD Panel" Then _
                    mPacificPartsCalculation.setGlassItems("P", Customer_Location(customer), LeftPanel(k).glassLite, discount, calcPanelGridPrice(LeftPanel(k)), 1)
                End If
            End If
        Next
        For k As Integer = 0 To UBound(RightPanel)
            If RightPanel(k) IsNot Nothing Then
                If RightPanel(k).glassLite IsNot Nothing Then
                    If RightPanel(k).glassLite.panel.GetType = GetType(cDrawRightPnl) Then RightPanel(k).glassLite.gType = gTypes.RightPanel
                    If RightPanel(k).glassLite.panel.GetType = GetType(cDrawRightNch) Then RightPanel(k).glassLite.gType = gTypes.RightNotch
                    If RightPanel(k).glassLite.panel.GetType = GetType(cDrawRightDbl) Then RightPanel(k).glassLite.gType = gTypes.RightDouble
                    If gulGlazedKD <> "Doors Only" And gulGlazedKD <> "L-Door Only" And gulGlazedKD <> "R-Door Only" _
                    And gulGlazedKD <> "Setup Only" And gulGlazedKD <> "Glazed Door KD Panel" _
                    And gulGlazedKD <> "KD Door KD Panel" Then _
                    mPacificPartsCalculation.setGlassItems("P", Customer_Location(customer), RightPanel(k).glassLite, discount, calcPanelGridPrice(RightPanel(k)), 1)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the door grid price from a shape code (G36, G14 or G38), a height bucket, colour
    ''' codes, outage charges and handle adjustments, then scales it by order mode. It returns 0
    ''' unless both door lites exist. The width bucket "_72" applies from 49 up, and "_48" below
    ''' that.
    ''' </summary>
    Private Function calcDoorGridPrice() As Single
        If BP_Panel(1).glassLite Is Nothing Or BP_Panel(2).glassLite Is Nothing Then Return 0
        Dim Shape As String = "G36"
        If GulDoorOpt = GulDoorOpts.SemiFL14 Then Shape = "G14"
        If GulDoorOpt = GulDoorOpts.SemiFL38 Then Shape = "G38"
        Dim tngOut As String = "_48"
        If Shower.Door(0).pWidth >= 49 Then tngOut = "_72"
        ' Stock doors use the S height buckets. For example, height 72 is not at or below 71 but
        ' is at or below 76, so the key is "G36_S76" for a framed door.
        If BP_Panel(1).glassLite.panel.StockDoor And BP_Panel(2).glassLite.panel.StockDoor Then
            Dim Height As String = "_S80"
            If Shower.Door(0).pHeight <= 76 Then Height = "_S76"
            If Shower.Door(0).pHeight <= 71 Then Height = "_S71"
            If Shower.Door(0).pHeight <= 64 Then Height = "_S64"
            calcDoorGridPrice += getGridPrice(Shape & Height)
        Else
            ' Custom doors add the width bucket. For example, a framed door 50 wide and 78 high
            ' gives "G36_C80_72".
            Dim Height As String = "_C84"
            If Shower.Door(0).pHeight <= 80 Then Height = "_C80"
            If Shower.Door(0).pHeight <= 76 Then Height = "_C76"
            If Shower.Door(0).pHeight <= 71 Then Height = "_C71"
            calcDoorGridPrice += getGridPrice(Shape & Height & tngOut)
        End If
        calcDoorGridPrice += getGridPrice(Shape & "C_" & mColor)

        If gulGlazedKD = "KD Door KD Panel" Then
            calcDoorGridPrice -= Math.Round(Shower.Door(0).pWidth * Shower.Door(0).pHeight / 144 * 0.5 / unitBOM.Discount, 2)
            'Square Feet / Unit , 1/2 of door cost Discounted Ex. 30x60 - 0.5*(.5*250.92) = -62.73
        Else
            calcDoorGridPrice += getGridPrice(Shape & "G_" & gColor)
            ' The NORREVO charge is the customer price of half the grid charge, counted twice.
            If optNORREVO Then calcDoorGridPrice += CustomerPrice("T-NORREVO-CUBE", getGridPrice("GUL_+_NORREVO") / 2) * 2
        End If

        ' Each wall outage beyond 5/16 adds one charge: the out-of-square charge for
        ' semi-frameless doors and the rip charge for framed ones.
        If GulDoorOpt = GulDoorOpts.SemiFL14 Or GulDoorOpt = GulDoorOpts.SemiFL38 Then
            If Math.Abs(dblVOutage(Shower.Door(0).plumbLW)) > 0.3125 Then calcDoorGridPrice += getGridPrice("GUL_+_OOS")
            If Math.Abs(dblVOutage(Shower.Door(0).plumbRW)) > 0.3125 Then calcDoorGridPrice += getGridPrice("GUL_+_OOS")
        Else
            If Math.Abs(dblVOutage(Shower.Door(0).plumbLW)) > 0.3125 Then calcDoorGridPrice += getGridPrice("GUL_+_RIP")
            If Math.Abs(dblVOutage(Shower.Door(0).plumbRW)) > 0.3125 Then calcDoorGridPrice += getGridPrice("GUL_+_RIP")
        End If

        ' A towel bar with a knob adds the knob's item price for each side that has one.
        If GulTBL = BP_Tbar.TB18wKN Or GulTBL = BP_Tbar.TB24wKN Then calcDoorGridPrice += getItemPrice("HA-KCSM" & colorSuffixGul(True))
        If GulTBR = BP_Tbar.TB18wKN Or GulTBR = BP_Tbar.TB24wKN Then calcDoorGridPrice += getItemPrice("HA-KCSM" & colorSuffixGul(True))
        ' The grid price is adjusted per door against an 18 or 24 towel bar, chosen by whether the
        ' door width exceeds 51. The difference between the chosen handle's item price and that
        ' bar's is added. A side with no handle subtracts the no-bar grid credit.
        Dim adjThold As Double
        If Shower.Door(0).pWidth > 51 Then
            If GulTBL <> BP_Tbar.None Then adjThold += getItemPrice(TBPart(GulTBL)) - getItemPrice("HA-24SMTB" & colorSuffixGul(True))
            If GulTBR <> BP_Tbar.None Then adjThold += getItemPrice(TBPart(GulTBR)) - getItemPrice("HA-24SMTB" & colorSuffixGul(True))
        Else
            If GulTBL <> BP_Tbar.None Then adjThold += getItemPrice(TBPart(GulTBL)) - getItemPrice("HA-18SMTB" & colorSuffixGul(True))
            If GulTBR <> BP_Tbar.None Then adjThold += getItemPrice(TBPart(GulTBR)) - getItemPrice("HA-18SMTB" & colorSuffixGul(True))
        End If
        If GulTBL = BP_Tbar.None Then adjThold -= getGridPrice("GUL_-_TBAR")
        If GulTBR = BP_Tbar.None Then adjThold -= getGridPrice("GUL_-_TBAR")
        calcDoorGridPrice += adjThold
        ' Mode scaling comes last, so every charge above is scaled: a quarter for Setup Only,
        ' three quarters for Doors Only, and 0.375 for a single door.
        If gulGlazedKD = "Setup Only" Then calcDoorGridPrice *= 0.25
        If gulGlazedKD = "Doors Only" Then calcDoorGridPrice *= 0.75
        'L - door only.375 
        If gulGlazedKD = "L-Door Only" Or gulGlazedKD = "R-Door Only" Then calcDoorGridPrice *= 0.375
    End Function

    ''' <summary>
    ''' Maps a size onto the price grid's width and height buckets by checking from the largest
    ''' bucket down, so the smallest bucket that fits wins. For example, 40 x 70 gives "42" and
    ''' "72", which is "4272". Widths over 60 give "66", and heights over 80 give "84".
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
        GridPanelSize = wast & hast
    End Function

    ''' <summary>
    ''' Prices a side panel from its size bucket, frame colour, towel bar, and then either a KD
    ''' deduction or glass colour and extra charges. When the top width exceeds both the height and
    ''' 66, the two are swapped before bucketing. For example, 70 x 30 is looked up as
    ''' GridPanelSize(30, 70), which is "3272".
    ''' </summary>
    Private Function calcPanelGridPrice(panel As PanelDims) As Single
        Dim Ptitle As String
        If panelTopWidth(panel) <= panel.pHeight Or panelTopWidth(panel) <= 66 Then
            Ptitle = GridPanelSize(panelTopWidth(panel), panel.pHeight)
        Else
            Ptitle = GridPanelSize(panel.pHeight, panelTopWidth(panel))
        End If
        Dim temp As Single = getGridPrice("GPNL_" & Ptitle)
        temp += getGridPrice("GPNL_C_" & mColor)

        ' Only three towel bar setups add a charge: 18 surface mount, 24 surface mount, and 24
        ' with the BTB flag. Other spans add nothing.
        If panel.mTbars.mTbarSpan > 0 Then
            If panel.mTbars.mTbarSpan = 18 And Not panel.mTbars.mBTB Then
                temp += getGridPrice("APNL_18_SMTB")
            ElseIf panel.mTbars.mTbarSpan = 24 And Not panel.mTbars.mBTB Then
                temp += getGridPrice("APNL_24_SMTB")
            ElseIf panel.mTbars.mTbarSpan = 24 And panel.mTbars.mBTB Then
                temp += getGridPrice("APNL_24_BTBTB")

            End If
        End If
        ' KD and setup-only modes subtract half the area price divided by the discount. For
        ' example, a 30 x 60 panel at discount 0.5 gives 1800 / 144 = 12.5, then 6.25, then 12.5
        ' off.
        If gulGlazedKD = "Glazed Door KD Panel" Or gulGlazedKD = "KD Door KD Panel" Or gulGlazedKD = "Setup Only" Then
            temp -= Math.Round(panel.pWidth * panel.pHeight / 144 * 0.5 / unitBOM.Discount, 2)
        Else
            temp += getGridPrice("GPNL_G_" & gColor)

            ' Butt-glazed panels followed by a return pay the butt charge, and notched panels pay
            ' the notch charge. A panel that is both pays both.
            If GulButtGlazed And nextPanelIsReturn(panel) And isNotchPanel(panel.pType) Then
                temp += getGridPrice("GPNL_+_BUTT")
                temp += getGridPrice("GPNL_+_NOTCH")
            ElseIf GulButtGlazed And nextPanelIsReturn(panel) Then
                temp += getGridPrice("GPNL_+_BUTT")
            ElseIf isNotchPanel(panel.pType) Then
                temp += getGridPrice("GPNL_+_NOTCH")
            End If
            ' Each outage above 0.25 on any of the six edges adds one out-of-square charge. The
            ' door checks use 5/16 instead.
            If Math.Abs(dblVOutage(panel.plumbLW)) > 0.25 Then temp += getGridPrice("GPNL_+_OOS")
            If Math.Abs(dblHOutage(panel.levelL2)) > 0.25 Then temp += getGridPrice("GPNL_+_OOS")
            If Math.Abs(dblHOutage(panel.levelL3)) > 0.25 Then temp += getGridPrice("GPNL_+_OOS")
            If Math.Abs(dblVOutage(panel.plumbR1)) > 0.25 Then temp += getGridPrice("GPNL_+_OOS")
            If Math.Abs(dblVOutage(panel.plumbR2)) > 0.25 Then temp += getGridPrice("GPNL_+_OOS")
            If Math.Abs(dblVOutage(panel.plumbRW)) > 0.25 Then temp += getGridPrice("GPNL_+_OOS")
            If optNORREVO Then temp += CustomerPrice("T-NORREVO-CUBE", getGridPrice("GPNL_+_NORREVO"))
        End If
        Return temp
    End Function

    ''' <summary>
    ''' Maps the hardware colour to the grid price code. Several powder-coat colours share a code,
    ''' and an unlisted colour gives an empty string.
    ''' </summary>
    Private Function mColor() As String
        If optHDColor = "Silver" Then Return "SL"
        If optHDColor = "Brushed Nickel" Then Return "BN"
        If optHDColor = "Dark Anodized" Then Return "DA"
        If optHDColor = "PC Brushed Bronze" Then Return "PCBB"
        If optHDColor = "PC Satin Brass" Then Return "PCBB"
        If optHDColor = "PC White" Then Return "PC"
        If optHDColor = "PC Old World Copper" Then Return "PC"
        If optHDColor = "PC Matte Black" Then Return "PC"
        Return ""
    End Function
    ''' <summary>
    ''' Maps the glass colour to the grid price code. An unlisted glass gives an empty string, which
    ''' leaves the price key as just the prefix.
    ''' </summary>
    Private Function gColor() As String
        If optGLColor = "Clear" Then Return "CLR"
        If optGLColor = "Low Iron" Then Return "LOWE"
        If optGLColor = "Aquatex" Then Return "OBS"
        If optGLColor = "Pattern 62" Then Return "P62"
        If optGLColor = "Rain" Then Return "RAIN"
        If optGLColor = "Satin Etched" Then Return "SATIN"
        Return ""
    End Function
    ''' <summary>
    ''' Returns the colour suffix added to part numbers. Passing Handle True changes only Dark
    ''' Anodized, from "DA" to "ORB". The powder-coat colours reuse the S or BN suffixes.
    ''' </summary>
    Private Function colorSuffixGul(Optional Handle As Boolean = False) As String
        If optHDColor = "Silver" Then Return "S"
        If optHDColor = "Brushed Nickel" Then Return "BN"
        If optHDColor = "Dark Anodized" And Handle Then Return "ORB"
        If optHDColor = "Dark Anodized" Then Return "DA"
        If optHDColor = "PC Brushed Bronze" Then Return "BN"
        If optHDColor = "PC White" Then Return "S"
        If optHDColor = "PC Old World Copper" Then Return "S"
        If optHDColor = "PC Matte Black" Then Return "S"
        If optHDColor = "PC Satin Brass" Then Return "BN"
        Return ""
    End Function

    ''' <summary>
    ''' Maps a towel bar or handle choice to its part number with the handle colour suffix. None and
    ''' the three custom choices return an empty string. A choice with no mapping returns just the
    ''' suffix.
    ''' </summary>
    Private Function TBPart(opt As BP_Tbar) As String
        Dim tb As String = ""
        If opt = BP_Tbar.None Then Return ""
        If opt = BP_Tbar.custTbar Or opt = BP_Tbar.custKnob Or opt = BP_Tbar.custPull _
            Then Return ""
        If opt = BP_Tbar.TB18 Or opt = BP_Tbar.TB18wKN Then tb = "HA-18SMTB"
        If opt = BP_Tbar.TB24 Or opt = BP_Tbar.TB24wKN Then tb = "HA-24SMTB"

        If opt = BP_Tbar.KN_BTB Then tb = "HA-KCBTB"
        If opt = BP_Tbar.KN_SM Then tb = "HA-KCSM"

        If opt = BP_Tbar.Puck_2 Then tb = "HA-2FPBTB"

        If opt = BP_Tbar.Cpull_8 Then tb = "HA-8BTB"
        If opt = BP_Tbar.Arched_8 Then tb = "HA-8APBTB"
        If opt = BP_Tbar.Ladder_8 Then tb = "HA-8LPBTB"
        If opt = BP_Tbar.Square_8 Then tb = "HA-8SPBTB"
        If opt = BP_Tbar.Mitered_8 Then tb = "HA-8MRPBTB"
        If opt = BP_Tbar.Traditional_8 Then tb = "HA-8TPBTB"

        If opt = BP_Tbar.Cpull_6 Then tb = "HA-6BTB"
        If opt = BP_Tbar.Arched_6 Then tb = "HA-6APBTB"
        If opt = BP_Tbar.Ladder_6 Then tb = "HA-6LPBTB"
        If opt = BP_Tbar.Square_6 Then tb = "HA-6SPBTB"
        If opt = BP_Tbar.Mitered_6 Then tb = "HA-6MRPBTB"
        If opt = BP_Tbar.Traditional_6 Then tb = "HA-6TPBTB"

        tb = tb & colorSuffixGul(True)
        Return tb
    End Function

    ''' <summary>
    ''' Adds the chosen handle part and, for the two bar-with-knob choices, the matching knob, both
    ''' at the given quantity with price argument 0. An empty handle part is not added.
    ''' </summary>
    Private Sub TBPart(opt As BP_Tbar, qty As Integer)
        Dim tb As String = TBPart(opt)
        Dim kn As String = ""
        If opt = BP_Tbar.TB18wKN Or opt = BP_Tbar.TB24wKN Then kn = "HA-KCSM" & colorSuffixGul(True)
        If tb <> "" Then addBomItem(Hardware, tb, qty, 0.0)
        If kn <> "" Then addBomItem(Hardware, kn, qty, 0.0)
    End Sub

    ''' <summary>
    ''' Picks the wall jamb stock length. Doors 72 or shorter in Silver or Brushed Nickel use 144;
    ''' everything else uses 156. For example, a 74 door in Silver takes 156.
    ''' </summary>
    Private Function E_WJ() As String
        Dim h As String = "156-"
        If dbl(frmGulf.txtDH.Text) <= 72 Then
            If optHDColor = "Silver" Then h = "144-"
            If optHDColor = "Brushed Nickel" Then h = "144-"
        End If
        Return "E-WJ-" & h
    End Function

    ''' <summary>
    ''' Picks the door glazing stock length. Only Silver doors 72 or shorter use 146; everything
    ''' else uses 156.
    ''' </summary>
    Private Function E_DGS() As String
        Dim h As String = "156-"
        If dbl(frmGulf.txtDH.Text) <= 72 Then
            If optHDColor = "Silver" Then h = "146-"
        End If
        Return "E-DGS-" & h
    End Function

    ''' <summary>
    ''' Picks the semi-frameless wall jamb stock length. Only Silver doors 72 or shorter use 144;
    ''' everything else uses 156.
    ''' </summary>
    Private Function E_WJSFL() As String
        Dim h As String = "156-"
        If dbl(frmGulf.txtDH.Text) <= 72 Then
            If optHDColor = "Silver" Then h = "144-"
        End If
        Return "E-WJSFL-" & h
    End Function

End Module
