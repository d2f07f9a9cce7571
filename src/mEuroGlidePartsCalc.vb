Imports QE_Creator.m3dPanel
Imports QE_Creator.mShowerUnit

''' <summary>
''' BOM of the Euro Glide: the sliding hardware on the bar (track and roller kit as the Euro Duo),
''' the bar clamps that hold the fixed and extra panels, the panel hardware (channel, clamps,
''' clips), the handle or towel bar, then the glass.
''' </summary>
Module mEuroGlidePartsCalc
    Private Function setupType() As String
        Return "EGL"
    End Function
    Private Function colorSuffixEuroG() As String
        If euroGColorOpt = euroBColorOpts.SLV Then Return "PS"
        If euroGColorOpt = euroBColorOpts.BN Then Return "BS"
        If euroGColorOpt = euroBColorOpts.ORB Then Return "ORB"
        If euroGColorOpt = euroBColorOpts.MB Then Return "MB"
        If euroGColorOpt = euroBColorOpts.BB Then Return "BB"
        If euroGColorOpt = euroBColorOpts.SB Then Return "SB"
        Return ""
    End Function
    ''' <summary>
    ''' Towel bars, knobs and clamps take S and BN where the track takes PS and BS.
    ''' </summary>
    Private Function colorSuffix() As String
        If euroGColorOpt = euroBColorOpts.SLV Then Return "S"
        If euroGColorOpt = euroBColorOpts.BN Then Return "BN"
        Return colorSuffixEuroG()
    End Function
    Private Function unitPartNumber() As String
        If customer Is Nothing Then Return ""
        Return prodAbbreviation("EUR-") & setupType() & "-" & Customer_Location(customer) & "-" & PanelCount.ToString & "-" & SerialNum.ToString & "-" & IIf(colorSuffixEuroG() = "", "NA", colorSuffixEuroG())
    End Function
    Private Function setupPartNumber() As String
        If customer Is Nothing Then Return ""
        Return "EKD-" & Customer_Location(customer) & "-" & setupType() & "-" & SerialNum.ToString & "-" & IIf(colorSuffixEuroG() = "", "NA", colorSuffixEuroG())
    End Function
    Private Function unitDescription() As String
        Dim desc As String = "Euro Glide Glass Enclosure "
        Dim clr As String = optHDColor & "/" & optGLColor & IIf(optNORREVO, " NORREVO", "")
        If euroGGlazedKD = "Hardware Only" Then desc = "Euro Glide Hardware ONLY " : clr = optHDColor
        If euroGGlazedKD = "Glass Only" Then desc = "Euro Glide Glass ONLY " : clr = optGLColor
        Return desc & ":  " & panelSequence() & "   HT-" & Frac(My.Forms.frmEuroGlide.txtDH.Text) & " " & clr & " - " & My.Forms.frmEuroGlide.tBuilder.Text
    End Function

    Private Sub clearTmpVar()
        Hardware = Nothing
        hasMissingPart = False
        ComingSoon = ""
        SupplyIssue = ""
    End Sub

    Public Sub CalculateEuroGlideParts()
        clearTmpVar()
        Dim discount As Single = 1
        If customer IsNot Nothing Then discount = customer(10)
        unitBOM = New qeBOM(unitPartNumber(), unitDescription(), discount, "", UnitQty)
        If euroGGlazedKD <> "Glass Only" Then
            Hardware = New qeBOM(setupPartNumber(), "Euro Glide Hardware (Set-up)", discount)
            setHardwareItems()
        End If
        CustGLs = New qeBOM() {}
        If euroGGlazedKD <> "Hardware Only" Then setGlassItems(discount)
    End Sub

    ''' <summary>
    ''' The bar runs over the door and the panels it holds: the door plus the fixed and extra
    ''' panels (and their seats), less the door's overlap on each. A return at the end of the bar
    ''' is held by a 90 degree adapter clamp.
    ''' Worked number: door 30, fixed 32 gives a 60 bar.
    ''' </summary>
    Public Sub CalculateHeader()
        egBarLen = 0
        eg90Count = 0
        If DoorPanel Is Nothing Then Exit Sub
        egBarLen = DoorPanel.pWidth
        For Each p In {egFixed, egExtra}
            If p IsNot Nothing AndAlso p.pWidth > 0 Then egBarLen += p.pWidth + p.pSeat1 - doorLap
        Next
        For Each p In {LeftPanel(0), RightPanel(0)}
            If p IsNot Nothing AndAlso Math.Abs(p.pAngle) = 90 Then eg90Count += 1
        Next
    End Sub

    ''' <summary>
    ''' Glass-to-wall clamps on a side edge of the fixed and extra panels (the side panels are
    ''' counted by countGTWclampsAtWall).
    ''' </summary>
    Public Function countEG_GTWclampsAtWall() As Integer
        Dim n As Integer = 0
        For Each p In {egFixed, egExtra}
            If p Is Nothing OrElse p.mClamps Is Nothing Then Continue For
            For Each c In p.mClamps
                If c.mHardwareType = pnlHardwareTypes.Clamp AndAlso (c.mHardwareLocation = PanelEdges.LeftEdge OrElse c.mHardwareLocation = PanelEdges.RightEdge) Then n += 1
            Next
        Next
        Return n
    End Function
    Private Function countEG(type As pnlHardwareTypes) As Integer
        Dim n As Integer = 0
        For Each p In {egFixed, egExtra}
            If p Is Nothing OrElse p.mClamps Is Nothing Then Continue For
            n += p.mClamps.Count(Function(c) c.mHardwareType = type)
        Next
        Return n
    End Function

    ''' <summary>
    ''' Manual clamps: the fixed and extra panels take those set on them in frmEuroHardware (kept on
    ''' egFixed and egExtra), the side panels those of mPacific.addManualClamps.
    ''' </summary>
    Public Sub addEuroManualClamps(ishower As tShower, thisPanel As PanelDims, side As iLoc, index As Integer)
        Dim src As PanelDims = Nothing
        If thisPanel.pName = "Fixed" Then src = egFixed
        If thisPanel.pName = "Extra" Then src = egExtra
        If src Is Nothing Then
            addManualClamps(ishower, thisPanel, side, index)
            Exit Sub
        End If
        If src.mHardware Is Nothing Then Exit Sub
        If thisPanel.mHardware Is Nothing Then thisPanel.mHardware = New pnlHardwareParam() {}
        For Each h In src.mHardware
            If h.mHardwareType = pnlHardwareTypes.delete Then Continue For
            Dim fab As cutoutDetails = h.mFabDetail
            If h.mHardwareType = pnlHardwareTypes.Clamp AndAlso fab = cutoutDetails.none Then fab = setStdFab(GTW_Standard)
            AddHardware_3D(ishower, thisPanel, h.mHardwareType, h.mHardwareLocation, h.mHardwareOffset, h.mOffsetFrom, fab)
        Next
    End Sub

    Private Sub setHardwareItems()
        Dim prc As Double
        Dim clr As String = colorSuffixEuroG()
        If DoorPanel IsNot Nothing Then
            ' Track and roller kit: the running rail is the bar, cut to length.
            Dim itmDesc As String = "Running Rail : " & Frac(egBarLen) & ";Plan cut to avoid weld blocks within 1"" of ends"
            addBomItem(Hardware, "H-DGST-" & IIf(egBarLen > 72, "118-", "72-") & clr, 1, prc, itmDesc)
            addBomItem(Hardware, "H-DGSHK-" & clr, 1, prc)
            ' Bar clamps: one at each fixed/extra panel, a second where its span is set.
            Dim bc As Integer = 0
            If egFixed IsNot Nothing Then bc += 1 + IIf(FixedBC2 Or egSpanFixed > 0, 1, 0)
            If egExtra IsNot Nothing Then bc += IIf(ExtraBC1, 1, 0) + IIf(ExtraBC2 Or egSpanExtra > 0, 1, 0)
            addBomItem(Hardware, "H-DGBC-" & clr, bc, prc)
            addBomItem(Hardware, "H-DGBC90-" & clr, eg90Count, prc)
            If My.Forms.frmEuroGlide.ckBulb.Checked Then addBomItem(Hardware, "M-P-EGB", 2, prc, "", "- 2@ " & Frac(DoorPanel.pHeight))
            If My.Forms.frmEuroGlide.ckDam.Checked Then addBomItem(Hardware, "E-HMT-144-" & clr, 3, prc, "", "- " & Frac(DoorPanel.pWidth))
            handleItems(prc)
        End If
        addChannel(prc)
        addClamps(prc)
        unitBOM.AddBom(Hardware, prc, Nothing)
    End Sub

    ''' <summary>
    ''' The door's handle or towel bar (euroBTB), as the Euro Bypass names them; a bar with knob
    ''' adds the knob.
    ''' </summary>
    Private Sub handleItems(ByRef prc As Double)
        Dim opt As BP_Tbar = euroBTB
        Dim part As String = ""
        If opt = BP_Tbar.None Or opt = BP_Tbar.custTbar Or opt = BP_Tbar.custKnob Or opt = BP_Tbar.custPull Or opt < 0 Then Exit Sub
        If opt = BP_Tbar.TB18 Or opt = BP_Tbar.TB18wKN Then part = "HA-18SMTB"
        If opt = BP_Tbar.TB24 Or opt = BP_Tbar.TB24wKN Then part = "HA-24SMTB"
        If opt = BP_Tbar.KN_BTB Then part = "HA-KCBTB"
        If opt = BP_Tbar.KN_SM Then part = "HA-KCSM"
        If opt = BP_Tbar.Puck_2 Then part = "HA-2FPBTB"
        If opt = BP_Tbar.Cpull_8 Then part = "HA-8BTB"
        If opt = BP_Tbar.Arched_8 Then part = "HA-8APBTB"
        If opt = BP_Tbar.Ladder_8 Then part = "HA-8LPBTB"
        If opt = BP_Tbar.Square_8 Then part = "HA-8SPBTB"
        If opt = BP_Tbar.Mitered_8 Then part = "HA-8MRPBTB"
        If opt = BP_Tbar.Traditional_8 Then part = "HA-8TPBTB"
        If opt = BP_Tbar.Cpull_6 Then part = "HA-6BTB"
        If opt = BP_Tbar.Arched_6 Then part = "HA-6APBTB"
        If opt = BP_Tbar.Ladder_6 Then part = "HA-6LPBTB"
        If opt = BP_Tbar.Square_6 Then part = "HA-6SPBTB"
        If opt = BP_Tbar.Mitered_6 Then part = "HA-6MRPBTB"
        If opt = BP_Tbar.Traditional_6 Then part = "HA-6TPBTB"
        If part <> "" Then addBomItem(Hardware, part & "-" & colorSuffix(), 1, prc)
        If opt = BP_Tbar.TB18wKN Or opt = BP_Tbar.TB24wKN Then addBomItem(Hardware, "HA-KCSM-" & colorSuffix(), 1, prc)
        ' Towel bars on the fixed, extra and side panels.
        addBomItem(Hardware, "HA-18SMTB-" & colorSuffix(), count18SM(False) + egTbars(18, False), prc)
        addBomItem(Hardware, "HA-24SMTB-" & colorSuffix(), count24SM(False) + egTbars(24, False), prc)
        addBomItem(Hardware, "HA-24BTBSW-" & colorSuffix(), count24BTB(False) + egTbars(24, True), prc)
    End Sub
    Private Function egTbars(span As Single, btb As Boolean) As Integer
        Dim n As Integer = 0
        For Each p In {egFixed, egExtra}
            If p IsNot Nothing AndAlso p.mTbars.mTbarSpan = span AndAlso p.mTbars.mBTB = btb Then n += 1
        Next
        Return n
    End Function

    ''' <summary>
    ''' U-channel under each panel standing in Hi or Low channel and up the wall at the outermost
    ''' panel of each side, cut to its lite.
    ''' </summary>
    Private Sub addChannel(ByRef prc As Double)
        Dim lites As New List(Of PanelDims)
        For Each p In {egFixed, egExtra}
            If p IsNot Nothing Then lites.Add(p)
        Next
        lites.AddRange(LeftPanel.Where(Function(p) p IsNot Nothing))
        lites.AddRange(RightPanel.Where(Function(p) p IsNot Nothing))
        For Each p In lites
            If p.glassLite Is Nothing OrElse p.glassLite.panel Is Nothing Then Continue For
            Dim gp As Object = p.glassLite.panel
            channelCut(prc, atBtm, p.pThick, gp.PanelWidth)
            Dim last As Boolean = IIf(p.pLocation = iLoc.iLeft, p.lastPanelLeft, p.lastPanelRight)
            If last Then channelCut(prc, atWall, p.pThick, gp.PanelHeight)
        Next
    End Sub
    Private Sub channelCut(ByRef prc As Double, style As PanelStyles, thick As Single, len As Single)
        If style <> PanelStyles.Hi AndAlso style <> PanelStyles.Low Then Exit Sub
        If len <= 0 Then Exit Sub
        addBomItem(Hardware, mPacificPartsCalculation.channelPart(thick, style), toFT2(len), prc, "", "- " & Frac(len))
    End Sub

    Private Sub addClamps(ByRef prc As Double)
        Dim c As String = colorSuffix()
        Dim qty As Integer = countGTWclamps() + countEG(pnlHardwareTypes.Clamp)
        Dim qWall As Integer = countGTWclampsAtWall() + countEG_GTWclampsAtWall()
        If HngFace = HingeFaces.Beveled Then
            addBomItem(Hardware, "C-BGTW-" & c, qty, prc)
        Else
            If optGTW = GTWOptions.Offset2x2_Wall Then
                qty -= qWall
                addBomItem(Hardware, "C-GTWWSL-" & c, qWall, prc)
            ElseIf optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                addBomItem(Hardware, "C-GTWWSL-" & c, qty, prc)
                qty = 0
            End If
            addBomItem(Hardware, "C-GTW-" & c, qty, prc)
        End If
        addBomItem(Hardware, "C-TGOF90-" & c, countGTG90clamps(), prc)
        addBomItem(Hardware, IIf(optCompressClip, "C-NFCLAMP-", "C-NFCLIP-") & c, countGTWclips() + countEG(pnlHardwareTypes.NoFab), prc)
    End Sub

    ''' <summary>
    ''' Door ("D"), then the fixed and extra panels and the side panels ("P").
    ''' </summary>
    Private Sub setGlassItems(discount As Single)
        Dim loc As String = Customer_Location(customer)
        If DoorPanel IsNot Nothing AndAlso DoorPanel.glassLite IsNot Nothing AndAlso DoorPanel.glassLite.panel IsNot Nothing Then
            DoorPanel.glassLite.gType = gTypes.HingeDoor
            mPacificPartsCalculation.setGlassItems("D", loc, DoorPanel.glassLite, discount, "", 1)
        End If
        Dim lites As New List(Of PanelDims)
        For Each p In {egFixed, egExtra}
            If p IsNot Nothing Then lites.Add(p)
        Next
        lites.AddRange(LeftPanel.Where(Function(p) p IsNot Nothing))
        lites.AddRange(RightPanel.Where(Function(p) p IsNot Nothing))
        For Each p In lites
            If p.glassLite Is Nothing OrElse p.glassLite.panel Is Nothing Then Continue For
            Dim t As Type = p.glassLite.panel.GetType
            If t Is GetType(cDrawLeftPnl) Then p.glassLite.gType = gTypes.LeftPanel
            If t Is GetType(cDrawLeftNch) Then p.glassLite.gType = gTypes.LeftNotch
            If t Is GetType(cDrawLeftDbl) Then p.glassLite.gType = gTypes.LeftDouble
            If t Is GetType(cDrawRightPnl) Then p.glassLite.gType = gTypes.RightPanel
            If t Is GetType(cDrawRightNch) Then p.glassLite.gType = gTypes.RightNotch
            If t Is GetType(cDrawRightDbl) Then p.glassLite.gType = gTypes.RightDouble
            mPacificPartsCalculation.setGlassItems("P", loc, p.glassLite, discount, "", 1)
        Next
    End Sub
End Module
