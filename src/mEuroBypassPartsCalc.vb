''' <summary>
''' Builds the bill of materials for a Euro bypass enclosure from shared module state: the chosen
''' options (setup type, color, glass, kit mode), the customer record, the door sizes in Shower and
''' the frmEuroBypass form. CalculateEuroBypassParts is the entry point. It clears leftover state,
''' creates unitBOM with a generated part number and description, and creates a Hardware sub-BOM
''' unless only doors are ordered. setHardwareItems then fills Hardware and merges it into unitBOM,
''' and setGlassItems adds the door glass lines. Several near-identical color lookups build codes,
''' and they differ on some suffixes.
''' </summary>
Module mEuroBypassPartsCalc
    ''' <summary>
    ''' Joins hyphen-separated pieces, starting with whatever prodAbbreviation returns for "EUR-",
    ''' and gives "" when there is no customer. Here the setup type comes before the location, the
    ''' reverse of setupPartNumber. Example: a Duet with 4 panels in silver yields prefix, "DUE-",
    ''' location, "4-", serial, "PS".
    ''' </summary>
    Private Function unitPartNumber() As String
        Dim part As String
        If customer Is Nothing Then Return ""
        part = prodAbbreviation("EUR-")
        part = part & setupType() & "-"
        part = part & Customer_Location(customer) & "-"
        part = part & panelCount.ToString & "-"
        part = part & SerialNum.ToString & "-"
        part = part & EUR_ColorAbbreviation(False)
        Return part
    End Function
    ''' <summary>
    ''' Every option other than Duet, including Duo, maps to "DUO".
    ''' </summary>
    Private Function setupType() As String
        If (euroBPOpt = euroBPOpts.Duet) Then
            Return "DUE"
        ElseIf euroBPOpt = euroBPOpts.Duo Then
            Return "DUO"
        Else
            Return "DUO"
        End If
    End Function
    ''' <summary>
    ''' Uses the same pieces as unitPartNumber but with a fixed "EKD-" prefix, the location before
    ''' the setup type, and no panel count.
    ''' </summary>
    Private Function setupPartNumber() As String
        Dim part As String
        If customer Is Nothing Then Return ""
        part = "EKD-"
        part = part & Customer_Location(customer) & "-"
        part = part & setupType() & "-"
        part = part & SerialNum.ToString & "-"
        part = part & EUR_ColorAbbreviation(False)
        Return part
    End Function
    ''' <summary>
    ''' Chooses the prefix and color text by the exact euroBGlazedKD string. An unmatched mode
    ''' leaves both empty, so the description starts with " :  ". Complete Unit puts a slash between
    ''' color and glass, while the door modes join them directly. norrevoType already starts with a
    ''' space.
    ''' </summary>
    Private Function unitDescription() As String
        Dim desc, clr, norrevoType As String
        desc = ""
        clr = ""
        norrevoType = IIf(optNORREVO, " NORREVO", "")
        If euroBGlazedKD = "Complete Unit" Then
            desc = euroBPOpt.ToString & " Glass Enclosure "
            clr = euroBColorOpt_ToString() & "/" & euroBGlassOpt.ToString & " " & norrevoType
        End If
        If euroBGlazedKD = "Setup Only" Then
            desc = euroBPOpt.ToString & " Setup Only "
            clr = euroBColorOpt_ToString()
        End If
        If euroBGlazedKD = "Doors Only" Then
            desc = euroBPOpt.ToString & " Doors Only "
            clr = euroBColorOpt_ToString() & euroBGlassOpt.ToString & " " & norrevoType
        End If
        If euroBGlazedKD = "L-Door Only" Then
            desc = euroBPOpt.ToString & " Left Door Only "
            clr = euroBColorOpt_ToString() & euroBGlassOpt.ToString & " " & norrevoType
        End If
        If euroBGlazedKD = "R-Door Only" Then
            desc = euroBPOpt.ToString & " Right Door Only "
            clr = euroBColorOpt_ToString() & euroBGlassOpt.ToString & " " & norrevoType
        End If
        desc = desc & " :  " & panelSequence()
        ' Height comes from the form's txtDH text through Frac, and the builder name from
        ' tBuilder.
        desc = desc & "   HT-" & Frac(My.Forms.frmEuroBypass.txtDH.Text) & " " & clr
        desc = desc & " - " & My.Forms.frmEuroBypass.tBuilder.Text
        Return desc
    End Function
    ''' <summary>
    ''' Starts at 2 and adds one for each non-Nothing slot in LeftPanel and RightPanel. LeftPanel's
    ''' upper bound is used for both arrays. Example: bounds 0 to 1 with only LeftPanel(0) set gives
    ''' 3.
    ''' </summary>
    Private Function panelCount() As Integer
        Dim cnt, UB As Integer
        cnt = 2
        UB = UBound(LeftPanel)
        For i = 0 To UB
            If Not (LeftPanel(i) Is Nothing) Then cnt = cnt + 1
            If Not (RightPanel(i) Is Nothing) Then cnt = cnt + 1
        Next
        Return cnt
    End Function

    ''' <summary>
    ''' Resets module-wide results from an earlier run, so a doors-only order leaves Hardware as
    ''' Nothing instead of reusing an old sub-BOM.
    ''' </summary>
    Private Sub clearTmpVar()
        Hardware = Nothing
        hasMissingPart = False
        comingSoon = ""
        supplyIssue = ""
    End Sub
    Sub CalculateEuroBypassParts()
        clearTmpVar()
        Dim discount As Single = 1.0

        ' customer(10) supplies the discount factor, which stays 1.0 when there is no customer.
        If (Not (customer Is Nothing)) Then discount = customer(10)
        unitBOM = New qeBOM(unitPartNumber(), unitDescription(), discount, "", UnitQty)
        ' Hardware is created only outside the three door-only modes; the same test guards its use
        ' in setHardwareItems.
        If euroBGlazedKD <> "Doors Only" And euroBGlazedKD <> "L-Door Only" And euroBGlazedKD <> "R-Door Only" Then
            Hardware = New qeBOM(setupPartNumber(), "EuroBypass Hardware (Set-up)", discount)
        End If
        setHardwareItems()
        ' Empties the customer glass list before setGlassItems adds to it.
        CustGLs = New qeBOM() {}
        setGlassItems(discount)

    End Sub
    ''' <summary>
    ''' prc is shared by every addBomItem and TBPart call in this method, passed by reference to
    ''' TBPart, and finally handed to AddBom.
    ''' </summary>
    Private Sub setHardwareItems()
        Dim itmDesc As String
        Dim prc As Double

        If euroBGlazedKD <> "Doors Only" And euroBGlazedKD <> "L-Door Only" And euroBGlazedKD <> "R-Door Only" Then
            itmDesc = ""
            If euroBPOpt = euroBPOpts.Duet Then
                ' Rail equals width plus both wall outages minus 0.625 plus 1. Example: width 60
                ' with zero outages gives 60.375, and the bottom track gives 59.9375.
                itmDesc = "Running Rail : " & Frac(Shower.Door(0).pWidth + dblVOutage(Shower.Door(0).plumbLW) + dblVOutage(Shower.Door(0).plumbRW) - 0.625 + 1)
                itmDesc = itmDesc & ";Bottom Track : " & Frac(Shower.Door(0).pWidth - 0.0625)
                itmDesc = itmDesc & ";        Kit Hardware "
                itmDesc = itmDesc & "; 2  New Style Wall Brackets - PRINEMEX-DSWB-SET"
                itmDesc = itmDesc & "; 1  New Style Bottom Guide w/ VHB Tape - PRINEMEX-DSBG-38"
                itmDesc = itmDesc & "; 4  Sliding Door Rollers - TD908018B-2"
                itmDesc = itmDesc & "; 2  Anti-Jump Guides - DZ170028"
                itmDesc = itmDesc & "; 4  Vinyl Bulb Seals - VBS"
                Dim ljamp As String = "; 2  Optional Polycarbonate L Jambs - PLA-12"
                ' Doors taller than 72 drop the kit jambs because longer pieces are added after
                ' the kit line.
                If Shower.Door(0).pHeight > 72 Then ljamp = "; 0  Polycarbonate L Jambs : EXCLUDE, longer length supplied below"
                itmDesc = itmDesc & ljamp
                Dim tbar = "; 2  24"" Single Mount Towel Bar - HA-24SMTB"
                ' The kit holds two 24" bars. If only one side is 24", the kit
                ' drops to one. If neither side is 24", it drops to zero. If both sides are 24",
                ' it keeps two.
                If euroBTBL <> euroBTBR And (euroBTBL = BP_Tbar.TB24 Or euroBTBL = BP_Tbar.TB24wKN) And euroBTBR <> BP_Tbar.TB24 And euroBTBR <> BP_Tbar.TB24wKN Then
                    tbar = "; 1  24"" Single Mount Towel Bar - HA-24SMTB : EXCLUDE 1 TB, option supplied below"
                ElseIf euroBTBL <> euroBTBR And (euroBTBR = BP_Tbar.TB24 Or euroBTBR = BP_Tbar.TB24wKN) And euroBTBL <> BP_Tbar.TB24 And euroBTBL <> BP_Tbar.TB24wKN Then
                    tbar = "; 1  24"" Single Mount Towel Bar - HA-24SMTB : EXCLUDE 1 TB, option supplied below"
                ElseIf euroBTBL <> BP_Tbar.TB24 And euroBTBL <> BP_Tbar.TB24wKN And (euroBTBR <> BP_Tbar.TB24 And euroBTBR <> BP_Tbar.TB24wKN) Then
                    tbar = "; 0  24"" Single Mount Towel Bar : EXCLUDE, option supplied below"
                End If
                itmDesc = itmDesc & tbar

                addBomItem(Hardware, "H-DUET-72-" & colorSuffixEuroB(), 1, prc, itmDesc, "", False, "", "")
                ' Above 82 the 98 length is used, above 72 up to 82 the 82 length, and at 72 or
                ' less no extra pieces are added; each case adds two.
                If Shower.Door(0).pHeight > 82 Then
                    addBomItem(Hardware, "M-P-1/2X1/2-98", 2, prc, "", "- 2@ " & Frac(Shower.Door(0).pHeight), False, "", "")
                ElseIf Shower.Door(0).pHeight > 72 Then
                    addBomItem(Hardware, "M-P-1/2X1/2-82", 2, prc, "", "- 2@ " & Frac(Shower.Door(0).pHeight), False, "", "")
                End If
            End If
            If euroBPOpt = euroBPOpts.Duo Then
                ' A Duo rail is width plus outages minus 1. Example: 60 with zero outages gives
                ' 59.
                itmDesc = "Running Rail : " & Frac(Shower.Door(0).pWidth + dblVOutage(Shower.Door(0).plumbLW) + dblVOutage(Shower.Door(0).plumbRW) - 1#)
                itmDesc = itmDesc & ";Plan cut to avoid weld blocks within 1"" of ends"
                Dim puckBar = "2  2"" Puck Pull - HA-2FPBTB"
                ' Same rule as the Duet towel bars: keep two puck pulls when both sides are
                ' Puck_2, one when only one side is, and none when neither is.
                If euroBTBL <> euroBTBR And euroBTBL = BP_Tbar.Puck_2 Then
                    puckBar = "1  2"" Puck Pull - HA-2FPBTB : EXCLUDE 1, option supplied below"
                ElseIf euroBTBL <> euroBTBR And euroBTBR = BP_Tbar.Puck_2 Then
                    puckBar = "1  2"" Puck Pull - HA-2FPBTB : EXCLUDE 1, option supplied below"
                ElseIf euroBTBL <> BP_Tbar.Puck_2 And euroBTBR <> BP_Tbar.Puck_2 Then
                    puckBar = "0  2"" Puck Pull : EXCLUDE, option supplied below"
                End If
                addBomItem(Hardware, "H-DGST-72-" & colorSuffixEuroB(), 1, prc, itmDesc, "", False, "", "")
                addBomItem(Hardware, "H-DGSHK-" & colorSuffixEuroB(), 1, prc, puckBar, "", False, "", "")
                ' Sweeps are added only when euroDuoSweep is set.
                If (euroDuoSweep) Then addBomItem(Hardware, "M-P-DGDS-40", 2, prc, "", "", True, "", "")
                addBomItem(Hardware, "M-P-EGB", 4, prc, "", "", True, "", "")
            End If
            ' Equal options become one call with quantity 2. TBPart itself adds nothing for None,
            ' the custom options, or items already in the kit for this setup type.
            If (euroBTBL = euroBTBR) Then
                TBPart(euroBTBL, 2, prc)
            Else
                TBPart(euroBTBL, 1, prc)
                TBPart(euroBTBR, 1, prc)
            End If
            ' The bulb-seal checkbox adds two more seals cut to the door height.
            If My.Forms.frmEuroBypass.ckBulb.Checked Then
                addBomItem(Hardware, "M-P-EGB", 2, prc, "", "- 2@ " & Frac(Shower.Door(0).pHeight), False, "", "")
            End If

        End If
        ' Hardware is merged only in the modes where CalculateEuroBypassParts created it.
        If euroBGlazedKD <> "Doors Only" And euroBGlazedKD <> "L-Door Only" And euroBGlazedKD <> "R-Door Only" Then
            unitBOM.AddBom(Hardware, prc, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Walks panel slots 1 and 2; L-Door Only skips slot 2 and R-Door Only skips slot 1. A lite is
    ''' sent to mPacificPartsCalculation with code "D" only when its panel's exact type is
    ''' cDrawHingeDoor, and only in Complete Unit or door modes, so Setup Only adds no glass.
    ''' </summary>
    Private Sub setGlassItems(discount As Single)
        Dim tmp As String
        tmp = ""
        For i = 1 To 2
            If euroBGlazedKD = "L-Door Only" And i = 2 Then Continue For
            If euroBGlazedKD = "R-Door Only" And i = 1 Then Continue For
            If Not (BP_Panel(i) Is Nothing) Then
                If Not (BP_Panel(i).glassLite Is Nothing) Then
                    If BP_Panel(i).glassLite.panel.GetType = GetType(cDrawHingeDoor) Then
                        If BP_Panel(i).glassLite.panel.GetType = GetType(cDrawHingeDoor) Then BP_Panel(i).glassLite.gType = gTypes.HingeDoor
                        If euroBGlazedKD = "Complete Unit" Or euroBGlazedKD = "Doors Only" Or euroBGlazedKD = "L-Door Only" Or euroBGlazedKD = "R-Door Only" Then
                            mPacificPartsCalculation.setGlassItems("D", Customer_Location(customer), BP_Panel(i).glassLite, discount, "", 1)
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Gives the same codes as colorSuffixEuroB. EUR_ColorAbbreviation uses "OR" for ORB with an
    ''' "NA" fallback, and colorSuffix uses "S" and "BN", so editing one table leaves the others
    ''' unchanged.
    ''' </summary>
    Private Function euroBColorOpt_ToString() As String
        If euroBColorOpt = euroBColorOpts.SLV Then Return "PS"
        If euroBColorOpt = euroBColorOpts.BN Then Return "BS"
        If euroBColorOpt = euroBColorOpts.ORB Then Return "ORB"
        If euroBColorOpt = euroBColorOpts.MB Then Return "MB"
        Return ""
    End Function
    ''' <summary>
    ''' glassonly forces "NA" whatever the color. Both part-number builders here pass False.
    ''' </summary>
    Public Function EUR_ColorAbbreviation(glassonly As Boolean) As String
        If glassonly Then Return "NA"
        If euroBColorOpt = euroBColorOpts.SLV Then Return "PS"
        If euroBColorOpt = euroBColorOpts.BN Then Return "BS"
        If euroBColorOpt = euroBColorOpts.ORB Then Return "OR"
        If euroBColorOpt = euroBColorOpts.MB Then Return "MB"
        Return "NA"
    End Function
    Private Function colorSuffixEuroB() As String
        If euroBColorOpt = euroBColorOpts.SLV Then Return "PS"
        If euroBColorOpt = euroBColorOpts.BN Then Return "BS"
        If euroBColorOpt = euroBColorOpts.ORB Then Return "ORB"
        If euroBColorOpt = euroBColorOpts.MB Then Return "MB"
        Return ""
    End Function
    Private Function colorSuffix() As String
        If euroBColorOpt = euroBColorOpts.SLV Then Return "S"
        If euroBColorOpt = euroBColorOpts.BN Then Return "BN"
        If euroBColorOpt = euroBColorOpts.ORB Then Return "ORB"
        If euroBColorOpt = euroBColorOpts.MB Then Return "MB"
        Return ""
    End Function
    ''' <summary>
    ''' Any option not matched below leaves part empty, so the result is just the hyphen and suffix,
    ''' for example "-S" for silver.
    ''' </summary>
    Private Function TBPart(opt As BP_Tbar) As String
        Dim part As String
        part = ""
        If opt = BP_Tbar.None Then Return ""
        If opt = BP_Tbar.custTbar Or opt = BP_Tbar.custKnob Or opt = BP_Tbar.custPull Then Return ""
        If euroBPOpt = euroBPOpts.Duet And (opt = BP_Tbar.TB24 Or opt = BP_Tbar.TB24wKN) Then Return ""
        If euroBPOpt = euroBPOpts.Duo And opt = BP_Tbar.Puck_2 Then Return ""

        If (opt = BP_Tbar.TB18) Or (opt = BP_Tbar.TB18wKN) Then part = "HA-18SMTB"
        If (opt = BP_Tbar.TB24) Or (opt = BP_Tbar.TB24wKN) Then part = "HA-24SMTB"
        If (opt = BP_Tbar.KN_BTB) Then part = "HA-KCBTB"
        If (opt = BP_Tbar.KN_SM) Then part = "HA-KCSM"
        If (opt = BP_Tbar.Puck_2) Then part = "HA-2FPBTB"

        If (opt = BP_Tbar.Cpull_8) Then part = "HA-8BTB"
        If (opt = BP_Tbar.Arched_8) Then part = "HA-8APBTB"
        If (opt = BP_Tbar.Ladder_8) Then part = "HA-8LPBTB"
        If (opt = BP_Tbar.Square_8) Then part = "HA-8SPBTB"
        If (opt = BP_Tbar.Mitered_8) Then part = "HA-8MRPBTB"
        If (opt = BP_Tbar.Traditional_8) Then part = "HA-8TPBTB"

        If (opt = BP_Tbar.Cpull_6) Then part = "HA-6BTB"
        If (opt = BP_Tbar.Arched_6) Then part = "HA-6APBTB"
        If (opt = BP_Tbar.Ladder_6) Then part = "HA-6LPBTB"
        If (opt = BP_Tbar.Square_6) Then part = "HA-6SPBTB"
        If (opt = BP_Tbar.Mitered_6) Then part = "HA-6MRPBTB"
        If (opt = BP_Tbar.Traditional_6) Then part = "HA-6TPBTB"
        ' Example: TB18 in silver gives "HA-18SMTB-S".
        part = part & "-" & colorSuffix()
        Return part
    End Function
    ''' <summary>
    ''' Adds the bar or pull, plus a same-quantity HA-KCSM knob for the with-knob variants. For
    ''' TB24wKN on a Duet the bar is skipped because it is in the kit, but the knob is still added.
    ''' </summary>
    Private Sub TBPart(opt As BP_Tbar, qty As Integer, ByRef prc As Double)
        Dim part, kbPart As String
        part = TBPart(opt)
        kbPart = ""
        If opt = BP_Tbar.TB18wKN Or opt = BP_Tbar.TB24wKN Then kbPart = "HA-KCSM-" & colorSuffix()
        If part <> "" Then addBomItem(Hardware, part, qty, prc, "", "", False, "", "")
        If kbPart <> "" Then addBomItem(Hardware, kbPart, qty, prc, "", "", False, "", "")
    End Sub

End Module
