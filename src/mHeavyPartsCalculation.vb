' Turns the heavy-glass enclosure configuration held in mHeavy into priced bills of material.
' CalculateParts resets the shared counters and builds the unit BOM, whose description comes from
' unitDescription and panelSequence. Depending on optGlazedKD it then fills a Hardware BOM through
' setHardwareItems and one BOM per glass lite through setGlassItems, and attaches each child BOM
' to mGlobal.unitBOM with its list-price total. Every priced line goes through addBomItem, which
' looks the part up in NS_Parts. The hardware steps share module-level cut lists, stock totals and
' counters, so calls must run in the order CalculateParts uses.
Imports mHeavy = QE_Creator.mPacific
Module mHeavyPartsCalculation
    ''' <summary>
    ''' Set by addBomItem when a part number has no row in NS_Parts. Only clearTmpVar clears it, so
    ''' after CalculateParts it tells whether any BOM built in that run holds an unpriced
    ''' placeholder line.
    ''' </summary>
    Public hasMissingPart As Boolean

    ''' <summary>
    ''' Header cut list built by calculateHeader in left-to-right order: angled left panels from
    ''' index 2 inward, one piece for the door plus any inline panel 0 beside it, then angled right
    ''' panels outward. clearTmpVar empties it before each run, and setHardwareItems sums it.
    ''' </summary>
    Dim header() As cutInfo = {}
    ''' <summary>
    ''' Per-side channel cut lists rebuilt by calculateUchannelL and calculateUchannelR. The LB and
    ''' RB arrays get pieces when the bottom style is Hi or Low, LT and RT when the top style is,
    ''' and LW and RW get one piece for the outermost panel when the wall style is. addUchannelL and
    ''' addUchannelR turn them into BOM lines or stock totals.
    ''' </summary>
    Dim channelLB() As cutInfo = {}
    Dim channelLW() As cutInfo = {}
    Dim channelLT() As cutInfo = {}
    Dim channelRB() As cutInfo = {}
    Dim channelRW() As cutInfo = {}
    Dim channelRT() As cutInfo = {}
    ''' <summary>
    ''' Glass thickness used on each side to pick channel parts and stock totals. panelSequence
    ''' overwrites each with the thickness of the last panel it visits on that side. clearTmpVar
    ''' does not reset them, so a side with no panels keeps the value from an earlier run, or the
    ''' 0.375 start value.
    ''' </summary>
    Dim lThick As Single = 0.375
    Dim rThick As Single = 0.375
    ''' <summary>
    ''' Running inch totals of channel used only when ChannelFab is StockLength, split into 3/8 Hi,
    ''' 3/8 Low and 1/2 Hi. addUchannelL and addUchannelR add to them, setHardwareItems converts
    ''' them into whole stock lengths, and clearTmpVar zeroes them.
    ''' </summary>
    Dim totChanHi As Single
    Dim totChanLo As Single
    Dim totChan12 As Single
    ''' <summary>
    ''' BOMs built during CalculateParts. Hardware holds all set-up hardware, StkDoor the stock door
    ''' lite when one is used, and CustGLs one BOM per custom-cut lite, in the order setGlassItems
    ''' visits the lites.
    ''' </summary>
    Public Hardware As qeBOM
    Public StkDoor As qeBOM
    Public CustGLs() As qeBOM = {}

    ''' <summary>
    ''' Builds the layout code for the unit description: a leading dash, the left panels from index
    ''' 2 down to 0, the door, then the right panels from 0 to 2. Each present panel adds B, 2 and N
    ''' as its type tests pass, then RP- for a non-zero angle or IP- for zero. For example, an
    ''' inline left panel 0, a door without transom, and a right panel 0 that passes only the
    ''' buttress test and is angled give -IP-DR-BRP-. It also records lThick and rThick, which the
    ''' channel code reads later.
    ''' </summary>
    Private Function panelSequence() As String
        Dim p As Integer
        Dim seq As String = "-"
        ' p runs from -2 to 0 and the index is p * -1, so left panels are visited as 2, 1, 0.
        ' lThick therefore ends as the thickness of the lowest-index left panel present.
        For p = -2 To 0
            If Not mHeavy.LeftPanel(p * -1) Is Nothing Then
                If m3dPanel.isButtressPanel(mHeavy.LeftPanel(p * -1).pType) Then seq = seq & "B"
                If m3dPanel.isDoubleNotch(mHeavy.LeftPanel(p * -1).pType) Then seq = seq & "2"
                If m3dPanel.isNotchPanel(mHeavy.LeftPanel(p * -1).pType) Then seq = seq & "N"
                If Not mHeavy.LeftPanel(p * -1) Is Nothing AndAlso mHeavy.LeftPanel(p * -1).pAngle <> 0 Then
                    seq = seq & "RP-"
                End If
                If Not mHeavy.LeftPanel(p * -1) Is Nothing AndAlso mHeavy.LeftPanel(p * -1).pAngle = 0 Then
                    seq = seq & "IP-"
                End If
                lThick = mHeavy.LeftPanel(p * -1).pThick
            End If
        Next

        If m3dPanel.hasTransom Then
            seq = seq & "DR+T-"
        Else
            seq = seq & "DR-"
        End If

        ' Right panels are visited from 0 to 2, so rThick ends as the thickness of the
        ' highest-index right panel present, the opposite end from the left side.
        For p = 0 To 2
            If Not mHeavy.RightPanel(p) Is Nothing Then
                If m3dPanel.isButtressPanel(mHeavy.RightPanel(p).pType) Then seq = seq & "B"
                If m3dPanel.isDoubleNotch(mHeavy.RightPanel(p).pType) Then seq = seq & "2"
                If m3dPanel.isNotchPanel(mHeavy.RightPanel(p).pType) Then seq = seq & "N"
                If Not mHeavy.RightPanel(p) Is Nothing AndAlso mHeavy.RightPanel(p).pAngle <> 0 Then
                    seq = seq & "RP-"
                End If
                If Not mHeavy.RightPanel(p) Is Nothing AndAlso mHeavy.RightPanel(p).pAngle = 0 Then
                    seq = seq & "IP-"
                End If
                rThick = mHeavy.RightPanel(p).pThick
            End If
        Next

        Return seq
    End Function
    ''' <summary>
    ''' Composes the unit BOM description. It starts with a prefix chosen by optGlazedKD, then the
    ''' lite count except for Hardware Only, then the panelSequence code. After that come the height
    ''' as a fraction, the top option, the hardware and glass colors, and the glass text. An
    ''' optGlazedKD value other than the three listed leaves the prefix empty, but the rest is still
    ''' appended. Because panelSequence runs here, calling this also sets lThick and rThick.
    ''' </summary>
    Private Function unitDescription() As String
        Dim desc As String = ""
        If mHeavy.optGlazedKD = "Complete Unit" Then desc = mHeavy.optHingePivot & " Heavy Glass Enclosure "
        If mHeavy.optGlazedKD = "Hardware Only" Then desc = mHeavy.optHingePivot & " Heavy Hardware ONLY "
        If mHeavy.optGlazedKD = "Glass Only" Then desc = mHeavy.optHingePivot & " Heavy Glass ONLY "

        Dim lt As String = ""
        If mHeavy.optGlazedKD <> "Hardware Only" Then lt = "- " & m3dPanel.PanelCount.ToString & " Lites"
        desc = desc & lt & ": " & panelSequence()

        desc = desc & "   HT-" & mShowerUnit.Frac(mHeavy.unitHeight) & " " & mHeavy.optOptionTop & " " & mHeavy.optHDColor & "/" & mHeavy.optGLColor & " " & mHeavy.UnitGlass_toString
        Return desc
    End Function

    ''' <summary>
    ''' Adds one priced line to bom and adds Qty times the list price to price. price is ByRef and
    ''' accumulates across calls, so callers pass one running total per BOM. The first matching row
    ''' in NS_Parts wins.
    ''' desc follows the part's description; noPrice leaves price alone (a grid price pays the
    ''' line); section and uom go onto the line.
    ''' </summary>
    Public Sub addBomItem(ByRef bom As qeBOM, ByVal Part As String, ByVal Qty As Single, ByRef price As Double, Optional ByVal Instruction As String = "", Optional ByVal desc As String = "", Optional ByVal noPrice As Boolean = False, Optional ByVal section As String = "", Optional ByVal uom As String = "")
        Dim partIsInList As Boolean
        ' A zero quantity adds neither a line nor price. Callers can therefore pass counts that
        ' may be zero without testing them first.
        If Qty = 0 Then Exit Sub
        ' NS_Parts columns read here: 0 is the part number, 1 the description, 3 the unit of
        ' measure, 4 the list price, and 5 is passed straight through to addItem.
        For i = 0 To UBound(mHeavy.NS_Parts, 1)
            If mHeavy.NS_Parts(i, 0) = Part Then
                partIsInList = True
                ' The running total uses the undiscounted list price; only the per-line net price
                ' pr applies the unit discount. Example: Qty 2 at a list price of 10.00 with
                ' discount 0.8 adds 20.00 to price and records pr as 8.00.
                If Not noPrice Then price = price + (Qty * mHeavy.NS_Parts(i, 4))
                Dim pr As Double = Math.Round(mHeavy.NS_Parts(i, 4) * mGlobal.unitBOM.Discount, 2)
                ' The description is the catalogue text followed by desc and trimmed. The caller's
                ' uom replaces the catalogue unit only when it is not empty.
                bom.addItem(Part, Trim(mHeavy.NS_Parts(i, 1) & " " & desc), Qty, IIf(uom = "", mHeavy.NS_Parts(i, 3), uom), mHeavy.NS_Parts(i, 4), pr, mHeavy.NS_Parts(i, 5), Instruction, section)
                Exit For
            End If
        Next
        ' Any part number with no row in NS_Parts, including an empty string from a selector
        ' that matched no case, still gets a line at zero price. It also sets hasMissingPart so
        ' the caller can tell the quote is incomplete.
        If Not partIsInList Then
            bom.addItem(Part, "***Part not found****", Qty, "", 0, 0, "", "")
            hasMissingPart = True
        End If
    End Sub
    ''' <summary>
    ''' Entry point for a quote. clearTmpVar must run first, because the header list, stock totals
    ''' and counters only accumulate. Creating unitBOM evaluates unitDescription, which through
    ''' panelSequence sets lThick and rThick before setHardwareItems needs them. Hardware is built
    ''' for Complete Unit and Hardware Only, and glass for Complete Unit and Glass Only. Any other
    ''' optGlazedKD value produces a unit BOM with no child BOMs.
    ''' </summary>
    Public Sub CalculateParts()
        clearTmpVar()
        mGlobal.unitBOM = New qeBOM("SHWD-" & mGlobal.SerialNum & mDataSQL.D(), unitDescription)
        ' The discount from column 10 of customer is stored on unitBOM, and addBomItem applies it
        ' to every line added afterwards. With no customer, unitBOM keeps whatever discount qeBOM
        ' starts with.
        If Not customer Is Nothing Then mGlobal.unitBOM.Discount = customer(10)

        If mHeavy.optGlazedKD = "Complete Unit" OrElse mHeavy.optGlazedKD = "Hardware Only" Then
            ' A new Hardware BOM is created on each run, so lines from an earlier quote never
            ' carry over into this one.
            Hardware = New qeBOM("HRDWR-" & mGlobal.SerialNum & mDataSQL.D(), "Heavy Glass Hardware (Set-up)")
            setHardwareItems()
        End If

        If mHeavy.optGlazedKD = "Complete Unit" OrElse mHeavy.optGlazedKD = "Glass Only" Then
            ' CustGLs is emptied here rather than in clearTmpVar. Its indices and the TEMP-
            ' numbers restart at 1 for each run that quotes glass.
            ReDim CustGLs(-1)
            setGlassItems()
        End If
    End Sub
    ''' <summary>
    ''' Maps a glass color and thickness to a tempered glass part number. 3/8 starts with TG38 and
    ''' 1/2 with TG12, and a color suffix is appended: Clear at 3/8 gives TG38CLT and at 1/2 gives
    ''' TG12CL. A color with no case at that thickness, such as Rain at 1/2, returns the bare
    ''' prefix. Any other thickness returns an empty string. Either result is passed to addBomItem
    ''' like any other number.
    ''' </summary>
    Public Function GlsPartNumber(ByVal color As String, ByVal thick As String) As String
        Dim prtNum As String = ""
        If thick = "3/8" Then
            prtNum = "TG38"
            If color = "Clear" Then prtNum = prtNum & "CLT"
            If color = "Low Iron" Then prtNum = prtNum & "CLLIT"
            If color = "Rain" Then prtNum = prtNum & "RAT"
            ' Both satin spellings map to the same suffix at each thickness.
            If color = "Acid/Satin Etched" Then prtNum = prtNum & "SAT"
            If color = "Satin Etched" Then prtNum = prtNum & "SAT"
            If color = "Starphire" Then prtNum = prtNum & "STARPHIRET"
            If color = "Clear Shower Guard" Then prtNum = prtNum & "CLTSG"
            If color = "Low Iron Shower Guard" Then prtNum = prtNum & "CLTSG-LI"
            If color = "Bronze" Then prtNum = prtNum & "BRZT"
            If color = "Grey" Then prtNum = prtNum & "GYT"
            If color = "Glue Chip" Then prtNum = prtNum & "GC"
            If color = "Droplets" Then prtNum = prtNum & "DROP"
            If color = "Satin Etched Low Iron" Then prtNum = prtNum & "SATLIT"
        ElseIf thick = "1/2" Then
            prtNum = "TG12"
            If color = "Clear" Then prtNum = prtNum & "CL"
            If color = "Low Iron" Then prtNum = prtNum & "CLLI"
            If color = "Acid/Satin Etched" Then prtNum = prtNum & "SA"
            If color = "Satin Etched" Then prtNum = prtNum & "SA"
            If color = "Starphire" Then prtNum = prtNum & "STARPHIRE"
            If color = "Clear Shower Guard" Then prtNum = prtNum & "CLSG"
        End If
        Return prtNum
    End Function
    ''' <summary>
    ''' Visits every lite in a fixed order: door, transom, left panels, then right panels. For each
    ''' it sets gType from the class of the lite's drawing panel and hands the lite to the overload.
    ''' This order decides the CustGLs index and TEMP- number each lite receives. The door is
    ''' processed only when its panel is a hinge or pivot door, and the transom only when it is a
    ''' cDrawTransom. Side lites are passed on whatever their class, and the overload ignores
    ''' classes it does not handle.
    ''' </summary>
    Private Sub setGlassItems()
        Dim tempstr As String = ""

        If mHeavy.DoorPanel IsNot Nothing Then
            If mHeavy.DoorPanel.glassLite.panel.GetType Is GetType(cDrawHingeDoor) Or mHeavy.DoorPanel.glassLite.panel.GetType Is GetType(cDrawPivotDoor) Then
                If mHeavy.DoorPanel.glassLite.panel.GetType Is GetType(cDrawHingeDoor) Then mHeavy.DoorPanel.glassLite.gType = mShowerUnit.gTypes.HingeDoor
                If mHeavy.DoorPanel.glassLite.panel.GetType Is GetType(cDrawPivotDoor) Then mHeavy.DoorPanel.glassLite.gType = mShowerUnit.gTypes.PivotDoor
                setGlassItems(mHeavy.DoorPanel.glassLite)
            End If
        End If
        If Not mHeavy.TransPanel Is Nothing AndAlso Not mHeavy.TransPanel.glassLite Is Nothing AndAlso mHeavy.TransPanel.glassLite.panel.GetType Is GetType(cDrawTransom) Then
            If mHeavy.TransPanel.glassLite.panel.GetType Is GetType(cDrawTransom) Then mHeavy.TransPanel.glassLite.gType = mShowerUnit.gTypes.Transom
            setGlassItems(mHeavy.TransPanel.glassLite)
        End If

        ' UBound gives the last slot of each side array. Empty slots and slots without a glassLite
        ' are skipped.
        For p As Integer = 0 To UBound(mHeavy.LeftPanel, 1)
            If Not mHeavy.LeftPanel(p) Is Nothing AndAlso Not mHeavy.LeftPanel(p).glassLite Is Nothing Then
                If mHeavy.LeftPanel(p).glassLite.panel.GetType Is GetType(cDrawLeftPnl) Then mHeavy.LeftPanel(p).glassLite.gType = mShowerUnit.gTypes.LeftPanel
                If mHeavy.LeftPanel(p).glassLite.panel.GetType Is GetType(cDrawLeftNch) Then mHeavy.LeftPanel(p).glassLite.gType = mShowerUnit.gTypes.LeftNotch
                If mHeavy.LeftPanel(p).glassLite.panel.GetType Is GetType(cDrawLeftDbl) Then mHeavy.LeftPanel(p).glassLite.gType = mShowerUnit.gTypes.LeftDouble
                setGlassItems(mHeavy.LeftPanel(p).glassLite)
            End If
        Next

        For p As Integer = 0 To UBound(mHeavy.RightPanel, 1)
            If Not mHeavy.RightPanel(p) Is Nothing AndAlso Not mHeavy.RightPanel(p).glassLite Is Nothing Then
                If mHeavy.RightPanel(p).glassLite.panel.GetType Is GetType(cDrawRightPnl) Then mHeavy.RightPanel(p).glassLite.gType = mShowerUnit.gTypes.RightPanel
                If mHeavy.RightPanel(p).glassLite.panel.GetType Is GetType(cDrawRightNch) Then mHeavy.RightPanel(p).glassLite.gType = mShowerUnit.gTypes.RightNotch
                If mHeavy.RightPanel(p).glassLite.panel.GetType Is GetType(cDrawRightDbl) Then mHeavy.RightPanel(p).glassLite.gType = mShowerUnit.gTypes.RightDouble
                setGlassItems(mHeavy.RightPanel(p).glassLite)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds the BOM for one lite according to the class of its panel, then adds it to unitBOM
    ''' together with that lite's list-price total. Each call starts with zeroed local totals, so a
    ''' lite's price covers only its own lines. Door and side panels are held as Object, so
    ''' PanelWidth, polishInch and the other members are resolved by name at run time; every class
    ''' passed in must expose them.
    ''' </summary>
    Public Sub setGlassItems(lite As mShowerUnit.glsLite)
        Dim tempstr As String = ""
        Dim tmpDbl As Double
        Dim IndexTmp As Integer
        Dim tmpTrans As Double

        If lite.panel.GetType Is GetType(cDrawHingeDoor) Or lite.panel.GetType Is GetType(cDrawPivotDoor) Then
            Dim dr As Object = lite.panel

            ' A stock door is booked as a finished part instead of fabrication charges. With
            ' optNoStockDoorLite set, nothing is added to unitBOM for the door glass at all.
            If dr.StockDoor Then
                If mHeavy.optNoStockDoorLite Then Exit Sub

                ' StkDoor is replaced on every stock door, so it always refers to the most recent
                ' one.
                StkDoor = New qeBOM("STKDR-" & mGlobal.SerialNum & mDataSQL.D(), "Stock Door Lite: " & dr.StockDoorPart)
                addBomItem(StkDoor, dr.StockDoorPart, 1, tmpDbl)
                If mHeavy.optNORREVO Then addBomItem(StkDoor, "T-NORREVO-CUBE-STOCKDOOR", 1, tmpDbl)
                ' The stock door total covers only its own part and the optional NORREVO line,
                ' because tmpDbl is local and starts at 0.
                mGlobal.unitBOM.AddBom(StkDoor, tmpDbl, lite)
            Else

                ' This grows CustGLs by one slot. UBound of the emptied array is -1, so the first
                ' lite lands at index 0.
                IndexTmp = UBound(CustGLs, 1) + 1
                ReDim Preserve CustGLs(IndexTmp)

                ' The number is TEMP-, the serial, a dash, then IndexTmp + 1, followed by the
                ' result of D(). Because + binds tighter than &, the sum is computed first, so
                ' index 0 gives 1. The description is width x height as fractions, then color and
                ' thickness.
                CustGLs(IndexTmp) = New qeBOM("TEMP-" & SerialNum & "-" & IndexTmp + 1 & mDataSQL.D(), mShowerUnit.Frac(dr.PanelWidth) & " x " & mShowerUnit.Frac(dr.PanelHeight) & " " & dr.GlassColor & " " & dr.GlassThick)
                ' Glass is charged by square foot, edge polish by the inch, and hinge notches,
                ' holes and out-of-square work by count. addBomItem skips any count that is zero.
                addBomItem(CustGLs(IndexTmp), GlsPartNumber(dr.GlassColor, dr.GlassThick), dr.glassSqFoot, tmpTrans)
                ' Any thickness other than exactly 3/8 selects the T12 fabrication prefix,
                ' including cases where GlsPartNumber returned an empty glass number.
                tempstr = IIf(dr.GlassThick = "3/8", "T38", "T12")
                addBomItem(CustGLs(IndexTmp), tempstr & "EFP", dr.polishInch, tmpTrans)
                addBomItem(CustGLs(IndexTmp), tempstr & "NH", dr.hingeCount, tmpTrans)
                addBomItem(CustGLs(IndexTmp), tempstr & "HS", dr.holeCount, tmpTrans)
                addBomItem(CustGLs(IndexTmp), tempstr & "OS", dr.outOfSquare, tmpTrans)
                ' optNORREVO adds one cube line per custom lite. Stock doors use their own NORREVO
                ' part instead.
                If mHeavy.optNORREVO Then addBomItem(CustGLs(IndexTmp), "T-NORREVO-CUBE", 1, tmpTrans)
                mGlobal.unitBOM.AddBom(CustGLs(IndexTmp), tmpTrans, lite)
            End If
        ElseIf lite.panel.GetType Is GetType(cDrawTransom) Then
            Dim tr As cDrawTransom
            tr = lite.panel

            IndexTmp = UBound(CustGLs, 1) + 1
            ReDim Preserve CustGLs(IndexTmp)

            CustGLs(IndexTmp) = New qeBOM("TEMP-" & SerialNum & "-" & IndexTmp + 1 & mDataSQL.D(), mShowerUnit.Frac(tr.PanelWidth) & " x " & mShowerUnit.Frac(tr.PanelHeight) & " " & tr.GlassColor & " " & tr.GlassThick)
            addBomItem(CustGLs(IndexTmp), GlsPartNumber(tr.GlassColor, tr.GlassThick), tr.glassSqFoot, tmpTrans)
            tempstr = IIf(tr.GlassThick = "3/8", "T38", "T12")
            addBomItem(CustGLs(IndexTmp), tempstr & "EFP", tr.polishInch, tmpTrans)
            addBomItem(CustGLs(IndexTmp), tempstr & "NF", tr.clampCount, tmpTrans)
            addBomItem(CustGLs(IndexTmp), tempstr & "HS", tr.holeCount, tmpTrans)
            addBomItem(CustGLs(IndexTmp), tempstr & "OS", tr.outOfSquare, tmpTrans)

            If mHeavy.optNORREVO Then addBomItem(CustGLs(IndexTmp), "T-NORREVO-CUBE", 1, tmpTrans)
            mGlobal.unitBOM.AddBom(CustGLs(IndexTmp), tmpTrans, lite)
        ElseIf lite.panel.GetType Is GetType(cDrawLeftPnl) Or lite.panel.GetType Is GetType(cDrawLeftNch) Or lite.panel.GetType Is GetType(cDrawLeftDbl) Then
            ' tmpPr is declared inside the branch and starts at 0, so this lite's total never
            ' includes another lite's lines.
            Dim tmpPr As Double = 0
            Dim dr As Object = lite.panel

            IndexTmp = UBound(CustGLs, 1) + 1
            ReDim Preserve CustGLs(IndexTmp)

            CustGLs(IndexTmp) = New qeBOM("TEMP-" & SerialNum & "-" & IndexTmp + 1 & mDataSQL.D(), mShowerUnit.Frac(dr.topWidth) & " x " & mShowerUnit.Frac(dr.PanelHeight) & " " & dr.GlassColor & " " & dr.GlassThick)
            addBomItem(CustGLs(IndexTmp), GlsPartNumber(dr.GlassColor, dr.GlassThick), dr.glassSqFoot, tmpPr)
            tempstr = IIf(dr.GlassThick = "3/8", "T38", "T12")
            ' When UChanBtm is set, no hand polish is charged and EFP gets the full polishInch.
            ' Otherwise the hand-polished inches move from EFP to EHP and the total stays the
            ' same. Example: polishInch 120 with HandPolish 30 gives 90 inches of EFP and 30 of
            ' EHP.
            Dim tmpHand As Double = IIf(mHeavy.UChanBtm, 0, dr.HandPolish)
            addBomItem(CustGLs(IndexTmp), tempstr & "EFP", dr.polishInch - tmpHand, tmpPr)    '  this is the weld of the lite to the channel edge that is separate from the hand polished edge of the lite
            addBomItem(CustGLs(IndexTmp), tempstr & "EM", dr.miterInch, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "NH", dr.hingeCount, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "NF", dr.clampCount, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "HS", dr.holeCount, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "OS", dr.outOfSquare, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "NC", dr.cornerNotch, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "EHP", tmpHand, tmpPr)  '  this is the weld of the lite to the hand polished edge of the lite
            If mHeavy.optNORREVO Then addBomItem(CustGLs(IndexTmp), "T-NORREVO-CUBE", 1, tmpPr)
            mGlobal.unitBOM.AddBom(CustGLs(IndexTmp), tmpPr, lite)
        ElseIf lite.panel.GetType Is GetType(cDrawRightPnl) Or lite.panel.GetType Is GetType(cDrawRightNch) Or lite.panel.GetType Is GetType(cDrawRightDbl) Then
            Dim tmpPr As Double = 0
            Dim dr As Object = lite.panel

            IndexTmp = UBound(CustGLs, 1) + 1
            ReDim Preserve CustGLs(IndexTmp)

            CustGLs(IndexTmp) = New qeBOM("TEMP-" & SerialNum & "-" & IndexTmp + 1 & mDataSQL.D(), mShowerUnit.Frac(dr.topWidth) & " x " & mShowerUnit.Frac(dr.PanelHeight) & " " & dr.GlassColor & " " & dr.GlassThick)
            addBomItem(CustGLs(IndexTmp), GlsPartNumber(dr.GlassColor, dr.GlassThick), dr.glassSqFoot, tmpPr)
            tempstr = IIf(dr.GlassThick = "3/8", "T38", "T12")
            Dim tmpHand As Double = IIf(mHeavy.UChanBtm, 0, dr.HandPolish)
            addBomItem(CustGLs(IndexTmp), tempstr & "EFP", dr.polishInch - tmpHand, tmpPr) '  this is the weld of the lite to the channel edge that is separate from the hand polished edge of the lite
            addBomItem(CustGLs(IndexTmp), tempstr & "EM", dr.miterInch, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "NH", dr.hingeCount, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "NF", dr.clampCount, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "HS", dr.holeCount, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "OS", dr.outOfSquare, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "NC", dr.cornerNotch, tmpPr)
            addBomItem(CustGLs(IndexTmp), tempstr & "EHP", tmpHand, tmpPr) '  this is the weld of the lite to the hand polished edge of the lite
            If mHeavy.optNORREVO Then addBomItem(CustGLs(IndexTmp), "T-NORREVO-CUBE", 1, tmpPr)
            mGlobal.unitBOM.AddBom(CustGLs(IndexTmp), tmpPr, lite)
        End If
    End Sub
    ''' <summary>
    ''' Fills Hardware in a fixed sequence: side channels, stock-length channel, header parts, dam
    ''' and jamb strip, hinges or pivots, clamps, clips, handle, sweep, seals, then screws, anchors
    ''' and setting blocks. tmpPr is passed ByRef to every step, so it ends as the list-price total
    ''' of the whole Hardware BOM. It relies on lThick, rThick and the counters having been prepared
    ''' by CalculateParts.
    ''' </summary>
    Private Sub setHardwareItems()
        ' Each calculate call must come before its add call, because the add reads the cut arrays
        ' the calculate has just rebuilt. In stock-length mode the add calls only feed totChanHi,
        ' totChanLo and totChan12, which are booked just below.
        calculateUchannelL()
        Dim tmpPr As Double
        addUchannelL(tmpPr)
        calculateUchannelR()
        addUchannelR(tmpPr)

        If mHeavy.ChannelFab = mHeavy.chanFab.StockLength Then
            If totChanHi > 0 Then
                ' Stock channel is bought in whole lengths: 144-inch lengths for 3/8 deep channel,
                ' booked at 12 per length. For example, 200 inches gives Ceiling(1.39) = 2 lengths
                ' and a quantity of 24.
                Dim unit As Integer = Math.Ceiling(totChanHi / 144)

                addBomItem(Hardware, channelPart(0.375, m3dPanel.PanelStyles.Hi), unit * 12, tmpPr, "Supply " & unit & " Stock Length")
            End If
            If totChanLo > 0 Then
                ' Shallow 3/8 channel is divided into 98-inch lengths and booked at 8 per length.
                ' For example, 150 inches gives 2 lengths and a quantity of 16.
                Dim unit As Integer = Math.Ceiling(totChanLo / 98)

                addBomItem(Hardware, channelPart(0.375, m3dPanel.PanelStyles.Low), unit * 8, tmpPr, "Supply " & unit & " Stock Length")
            End If
            If totChan12 > 0 Then
                ' 1/2 channel is divided by 144 like deep 3/8 channel but booked at 8 per length.
                ' For example, 150 inches gives 2 lengths and a quantity of 16.
                Dim unit As Integer = Math.Ceiling(totChan12 / 144)

                addBomItem(Hardware, channelPart(0.5, m3dPanel.PanelStyles.Hi), unit * 8, tmpPr, "Supply " & unit & " Stock Length")
            End If
        End If
        If mHeavy.atTop = m3dPanel.PanelStyles.Header Then
            ' calculateHeader fills header and also sets wallMount and the bracket counters that
            ' are booked a few lines below.
            calculateHeader()
            Dim length As Single = 0
            Dim instr As String = ""
            ' Sums every header piece and builds one cut instruction per piece, joined by
            ' semicolons. Each instruction names the length and both end cuts through
            ' miterInstruction.
            For p = 0 To UBound(header, 1)
                length = length + header(p).cutLen
                instr = instr & " - " & mShowerUnit.Frac(header(p).cutLen) & " ( " & miterInstruction(header(p).cutMiterL) & " left - " & miterInstruction(header(p).cutMiterR) & " right )"
                If p < UBound(header, 1) Then instr = instr & ";"
            Next
            If mHeavy.HeaderFab = mHeavy.hdrFab.StockLength Then
                ' Stock header is bought in whole 144-inch lengths booked at 12 each. Otherwise
                ' the exact length is booked in feet, rounded to two places, with the cut list as
                ' the instruction; for example, 86 inches gives 7.17.
                Dim unit As Integer = Math.Ceiling(length / 144)

                addBomItem(Hardware, "E-HE-3/8-" & colorSuffix(), unit * 12, tmpPr, "Supply " & unit & " Stock Length")
            Else
                addBomItem(Hardware, "E-HE-3/8-" & colorSuffix(), Math.Round(length / 12, 2), tmpPr, instr)
            End If
            ' The header insert is a fixed quantity of 0.5 noted as 36 inches. The wall mount and
            ' the three bracket kinds use the counts calculateHeader left behind; addBomItem drops
            ' any count that is zero.
            addBomItem(Hardware, "E-HSI" & colorSuffix(), 0.5, tmpPr, " - 36 inches")
            addBomItem(Hardware, "H-DWMB", wallMount, tmpPr)
            addBomItem(Hardware, "H-D90HB", bracket90, tmpPr)
            addBomItem(Hardware, "H-D135HB", bracket135, tmpPr)
            addBomItem(Hardware, "H-DAHB", bracketAdj, tmpPr)
            ' vinyl is an Integer, so the header length minus the door width is rounded to whole
            ' inches. It is then booked in feet and quoted in inches.
            vinyl = length - mHeavy.DoorPanel.pWidth
            addBomItem(Hardware, "V-38-B", Math.Round(vinyl / 12, 2), tmpPr, " - " & vinyl & " inches")
        End If


        ' The dam is a fixed quantity of 3 with a 36-inch note. The jamb strip is booked as the
        ' door height in feet, for example 72 inches as 6.
        If mHeavy.optDoorDam = "Include Dam" Then addBomItem(Hardware, "E-HMT-" & colorSuffix(), 3, tmpPr, " - 36 inches")
        If mHeavy.HngBack = mShowerUnit.HingeBacks.JambMt Then addBomItem(Hardware, "E-JMS-" & colorSuffix(), Math.Round(CDbl(mHeavy.doorHeight) / 12, 2), tmpPr, " - " & mShowerUnit.Frac(mHeavy.doorHeight) & " inches")

        ' The door type selects hinges or pivots. A type that is neither adds no hinge hardware,
        ' and optExcludeHinge skips both. Clamps, clips and the handle are added in every case.
        If Not mHeavy.optExcludeHinge Then
            If mHeavy.DrType = mHeavy.DrTypes.Hinge Then addHinges(tmpPr)
            If mHeavy.DrType = mHeavy.DrTypes.Pivot Then addPivots(tmpPr)
        End If
        addClamps(tmpPr)
        addClips(tmpPr)

        addHandle(tmpPr)

        ' The sweep quantity depends on the door width, read at run time from the door's drawing
        ' panel. A width under 32 inches books 0.3 noted with the actual width; otherwise it books
        ' 0.4 noted as 36 inches.
        If mHeavy.DoorPanel.glassLite.panel.panelwidth < 32 Then
            If mHeavy.optDoorSweep = "Include Sweep" Then addBomItem(Hardware, "M-P-38DS", 0.3, tmpPr, " - " & mShowerUnit.Frac(mHeavy.DoorPanel.glassLite.panel.panelwidth) & " inches")
        Else
            If mHeavy.optDoorSweep = "Include Sweep" Then addBomItem(Hardware, "M-P-38DS", 0.4, tmpPr, " - 36 inches")
        End If
        ' The hinge-side seal and the strike-side seal are chosen independently from the same four
        ' parts. The same part can therefore appear on two separate lines.
        If mHeavy.optHingeSeal = mHeavy.sealOpt.softLegSeal Then addBomItem(Hardware, "M-P-SW38", 1, tmpPr)
        If mHeavy.optHingeSeal = mHeavy.sealOpt.halfByHalf Then addBomItem(Hardware, "M-P-1/2X1/2-98", 1, tmpPr)
        If mHeavy.optHingeSeal = mHeavy.sealOpt.hardSeal Then addBomItem(Hardware, "M-P-38HJ", 1, tmpPr)
        If mHeavy.optHingeSeal = mHeavy.sealOpt.removableFin Then addBomItem(Hardware, "M-P-38180SJ", 1, tmpPr)
        If mHeavy.optDoorStriker = mHeavy.sealOpt.softLegSeal Then addBomItem(Hardware, "M-P-SW38", 1, tmpPr)
        If mHeavy.optDoorStriker = mHeavy.sealOpt.halfByHalf Then addBomItem(Hardware, "M-P-1/2X1/2-98", 1, tmpPr)
        If mHeavy.optDoorStriker = mHeavy.sealOpt.hardSeal Then addBomItem(Hardware, "M-P-38HJ", 1, tmpPr)
        If mHeavy.optDoorStriker = mHeavy.sealOpt.removableFin Then addBomItem(Hardware, "M-P-38180SJ", 1, tmpPr)

        ' calcScrews only adds to screws and settingBlock, which clearTmpVar zeroed. Anchors and
        ' screws are booked at the same count.
        calcScrews()
        addBomItem(Hardware, "M-A-BA", screws, tmpPr)
        addBomItem(Hardware, "M-S-ES", screws, tmpPr)
        ' optSettingBlock selects the 1/4 block only for oneQuarter; every other value gets the
        ' 1/8 part.
        addBomItem(Hardware, IIf(mHeavy.optSettingBlock = mHeavy.settingBlocks.oneQuarter, "M-SB-14", "M-SB-18"), settingBlock, tmpPr, "bag screws, anchors & setting blocks")

        ' The hardware total is attached to unitBOM with no lite, unlike the glass BOMs, which
        ' pass the lite they were built from.
        mGlobal.unitBOM.AddBom(Hardware, tmpPr, Nothing)
    End Sub
    ''' <summary>
    ''' Returns L when the door's hinge location is left and R for any other location. addPivots
    ''' uses it to pick the hand of the deluxe wall pivot part.
    ''' </summary>
    Private Function HingeLefRight() As String
        If mHeavy.DoorPanel.mHingeLocation = m3dPanel.iLoc.iLeft Then Return "L"
        Return "R"
    End Function
    ''' <summary>
    ''' Books pivot hardware for a pivot door. pv counts the main pivot part chosen by type, face
    ''' and model: it starts at 1 and adds 1 when the door reaches the soffit. With a header, one
    ''' header pivot is added. The deluxe beveled Prima is the exception: it takes one more main
    ''' pivot plus one face part instead. With atTop equal to 0 or Sleeve, one wall pivot is added.
    ''' Example: a Prima with a header and a soffit door gives 3 main pivots and 1 face part.
    ''' </summary>
    Friend Sub addPivots(ByRef prc As Double)
        Dim pvCt As Integer = mHeavy.DoorPanel.mHinges.Length
        Dim pv As Integer = 1
        Dim pvh As Integer = 0
        Dim pvhw As Integer = 0
        Dim pvhwFace As Integer = 0
        Dim pvthing As String = ""
        Dim pvhasHeader As String = ""
        Dim pvhasWall As String = ""
        Dim pvhasFace As String = ""

        ' The Prima test must come before the general deluxe beveled test, because a Prima also
        ' satisfies it. A combination outside these four cases leaves pvthing empty, and that
        ' empty number is still booked, because pv is at least 1.
        If mHeavy.HngType = mShowerUnit.HingeTypes.DeluxeHinge AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled AndAlso mHeavy.HngModel = mShowerUnit.HingeModels.Prima Then
            pvthing = "HI-PPIVH" & colorSuffix()
        ElseIf mHeavy.HngType = mShowerUnit.HingeTypes.DeluxeHinge AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled Then
            pvthing = "HI-DPIVBGTC" & colorSuffix()
        ElseIf mHeavy.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled Then
            pvthing = "HI-HDPIVBGTC" & colorSuffix()
        ElseIf mHeavy.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared Then
            pvthing = "HI-HDPIVGTC" & colorSuffix()
        End If

        If mHeavy.doorToSoffit Then pv = pv + 1
        If mHeavy.atTop = m3dPanel.PanelStyles.Header Then
            pvh = 1
            If mHeavy.HngType = mShowerUnit.HingeTypes.DeluxeHinge AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled AndAlso mHeavy.HngModel = mShowerUnit.HingeModels.Prima Then
                pv = pv + 1
                pvh = 0
                pvhasFace = "HI-HAB" & colorSuffix()
                pvhwFace = 1
            ElseIf mHeavy.HngType = mShowerUnit.HingeTypes.DeluxeHinge AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled Then
                pvhasHeader = "HI-DPIVBGTH" & colorSuffix()
            ElseIf mHeavy.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled Then
                pvhasHeader = "HI-HDPIVBGTH" & colorSuffix()
            ElseIf mHeavy.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared Then
                pvhasHeader = "HI-HDPIVGTH" & colorSuffix()
            End If
        End If

        ' The wall pivot test is independent of the header test above, so a top style of 0 or
        ' Sleeve never also books a header pivot.
        If mHeavy.atTop = 0 OrElse mHeavy.atTop = m3dPanel.PanelStyles.Sleeve Then
            pvhw = 1
            ' The deluxe wall pivot part is handed: HingeLefRight inserts L or R before the color
            ' suffix.
            If mHeavy.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled Then
                pvhasWall = "HI-HDPIVBGTW" & colorSuffix()
            ElseIf mHeavy.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared Then
                pvhasWall = "HI-HDPIVGTW" & colorSuffix()
            ElseIf mHeavy.HngType = mShowerUnit.HingeTypes.DeluxeHinge AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled Then
                pvhasWall = "HI-DPIVBGTW" & HingeLefRight() & colorSuffix()
            End If
        End If

        ' Only selectors whose count is above zero reach addBomItem. A header or wall part that
        ' stayed empty is booked only when its count was set.
        If pv > 0 Then addBomItem(Hardware, pvthing, pv, prc)
        If pvh > 0 Then addBomItem(Hardware, pvhasHeader, pvh, prc)
        If pvhwFace > 0 Then addBomItem(Hardware, pvhasFace, pvhwFace, prc)
        If pvhw > 0 Then addBomItem(Hardware, pvhasWall, pvhw, prc)
    End Sub
    ''' <summary>
    ''' Splits the door's hinges into glass-to-wall and glass-to-glass. countGTW_hinge takes the
    ''' location of the first hinge and the total and returns how many mount to the wall; the rest
    ''' are glass-to-glass. Wall hinges get one part chosen by type, model, face, adjustable flag
    ''' and back style. Glass-to-glass hinges get a part number built from their angle. Reading
    ''' mHinges(0) means the door must carry at least one hinge.
    ''' </summary>
    Friend Sub addHinges(ByRef prc As Double)
        Dim hgCt As Integer = mHeavy.DoorPanel.mHinges.Length
        Dim hgTW As Integer = 0
        Dim hg90 As Integer = 0
        Dim hgTW_thing As String = ""
        Dim hg90_thing As String = ""
        Dim hgTW_hingeAngle As Integer
        Dim i As mShowerUnit.PanelEdges = mHeavy.DoorPanel.mHinges(0).mHingeLocation

        hgTW = mHeavy.countGTW_hinge(i, hgCt)            ' countGTW_hinge will account for special PL hinge locations
        ' Example: 3 hinges of which 2 mount to the wall gives hgTW 2 and hg90 1.
        hg90 = hgCt - hgTW

        If hgTW > 0 Then
            If mHeavy.HngType = mShowerUnit.HingeTypes.DeluxeHinge Then
                If mHeavy.HngModel = mShowerUnit.HingeModels.Washington AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled AndAlso Not mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.Full_P Then
                    hgTW_thing = "HI-DBGTWFP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Washington AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso Not mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.Full_P Then
                    hgTW_thing = "HI-DGTWFP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Washington AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso Not mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.Offset Then
                    hgTW_thing = "HI-DGTWOP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Washington AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso Not mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.ShortP Then
                    hgTW_thing = "HI-DGTWSP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Washington AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.ShortP Then
                    hgTW_thing = "HI-DGTWADJSP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Geneva AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.Full_P Then
                    hgTW_thing = "HI-GGTWFP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Pinnacle AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.Full_P Then
                    ' colorSuffix with a flag returns CH instead of S for silver on this part and
                    ' the other flagged parts; other colors are unchanged.
                    hgTW_thing = "HI-P1037" & colorSuffix("*")
                End If
            ElseIf mHeavy.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge Then
                If mHeavy.HngModel = mShowerUnit.HingeModels.Lincoln AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled AndAlso Not mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.Full_P Then
                    hgTW_thing = "HI-HDBGTWFP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Lincoln AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled AndAlso Not mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.ShortP Then
                    hgTW_thing = "HI-HDGTWBSP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Lincoln AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso Not mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.Full_P Then
                    hgTW_thing = "HI-HDGTWFP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Lincoln AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso Not mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.Offset Then
                    hgTW_thing = "HI-HDGTWOP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Lincoln AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso Not mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.ShortP Then
                    hgTW_thing = "HI-HDGTWSP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Lincoln AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso Not mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.JambMt Then
                    hgTW_thing = "HI-HDJM" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Lincoln AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.ShortP Then
                    hgTW_thing = "HI-HDGTWADJSP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Lincoln AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled AndAlso mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.Full_P Then
                    ' This number keeps a hyphen before the suffix, so silver gives
                    ' HI-HDGTWBADJFP-CH.
                    hgTW_thing = "HI-HDGTWBADJFP-" & colorSuffix("*")
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Lincoln AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled AndAlso mHeavy.HngAdj AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.ShortP Then
                    hgTW_thing = "HI-HDGTWBADJSP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Vienna AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.Full_P Then
                    hgTW_thing = "HI-VGTWFP" & colorSuffix()
                ElseIf mHeavy.HngModel = mShowerUnit.HingeModels.Maxum AndAlso mHeavy.HngFace = mShowerUnit.HingeFaces.Squared AndAlso mHeavy.HngBack = mShowerUnit.HingeBacks.ShortP Then
                    hgTW_thing = "HI-MGTWSP" & colorSuffix("*")
                End If
            End If
            ' A combination that matches no case leaves hgTW_thing empty, and it is still booked
            ' with quantity hgTW.
            addBomItem(Hardware, hgTW_thing, hgTW, prc)
        End If

        If hg90 > 0 Then
            ' The glass-to-glass angle comes from getGTG_hingeAngle for the same location, and its
            ' number is written into the part number.
            hgTW_hingeAngle = mHeavy.getGTG_hingeAngle(i)

            If mHeavy.HngType = mShowerUnit.HingeTypes.DeluxeHinge Then
                If mHeavy.HngFace = mShowerUnit.HingeFaces.Squared Then
                    ' ADJ is added only for angles other than 90, and only when either adjustable
                    ' flag is set. Example: a deluxe hinge at 135, adjustable, in BN gives
                    ' HI-DGTG135ADJBN; a heavy-duty one gives HI-HDGTG135ADJ-BN. Beveled faces
                    ' match no case here, so their part number stays empty.
                    hg90_thing = "HI-DGTG" & hgTW_hingeAngle
                    If (mHeavy.HngAdj OrElse mHeavy.adjGTG_hinge) AndAlso hgTW_hingeAngle <> 90 Then hg90_thing = hg90_thing & "ADJ"
                    hg90_thing = hg90_thing & colorSuffix()
                End If
            ElseIf mHeavy.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge Then
                If mHeavy.HngFace = mShowerUnit.HingeFaces.Squared Then
                    hg90_thing = "HI-HDGTG" & hgTW_hingeAngle
                    If (mHeavy.HngAdj OrElse mHeavy.adjGTG_hinge) AndAlso hgTW_hingeAngle <> 90 Then hg90_thing = hg90_thing & "ADJ-"
                    hg90_thing = hg90_thing & colorSuffix()
                End If
            End If
            addBomItem(Hardware, hg90_thing, hg90, prc)
        End If
    End Sub
    ''' <summary>
    ''' Adds exactly one handle line when optHandle matches one of the listed styles. It adds
    ''' nothing when optHandle matches none, since each test books its own line. The 24-inch T-bar
    ''' and the 24-inch C-pull share one part number.
    ''' </summary>
    Private Sub addHandle(ByRef prc As Double)
        If mHeavy.optHandle = mHeavy.DrHandle.Cpull_8 Then addBomItem(Hardware, "HA-8BTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Ladder_8 Then addBomItem(Hardware, "HA-8LPBTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Traditional_8 Then addBomItem(Hardware, "HA-8TPBTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Square_8 Then addBomItem(Hardware, "HA-8SPBTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Mitered_8 Then addBomItem(Hardware, "HA-8MRPBTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Arched_8 Then addBomItem(Hardware, "HA-8APBTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Cpull_6 Then addBomItem(Hardware, "HA-6BTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Ladder_6 Then addBomItem(Hardware, "HA-6LPBTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Traditional_6 Then addBomItem(Hardware, "HA-6TPBTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Square_6 Then addBomItem(Hardware, "HA-6SPBTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Mitered_6 Then addBomItem(Hardware, "HA-6MRPBTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Arched_6 Then addBomItem(Hardware, "HA-6APBTB" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Combo_8_20 Then addBomItem(Hardware, "HA-820CSW" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Tbar_24 Then addBomItem(Hardware, "HA-24BTBSW" & colorSuffix(), 1, prc)
        If mHeavy.optHandle = mHeavy.DrHandle.Cpull_24 Then addBomItem(Hardware, "HA-24BTBSW" & colorSuffix(), 1, prc)
    End Sub
    ''' <summary>
    ''' Books glass-to-wall clamps first, then glass-to-glass clamps, according to the hinge face.
    ''' For squared faces, the GTW option moves wall clamps to a special part and leaves the rest as
    ''' standard C-GTW: O2 moves the heavy-duty wall count, while V and O move the whole wall count.
    ''' Example: 6 clamps with 2 at the wall under option O give 2 C-HDGTW and 4 C-GTW. Beveled
    ''' faces book every clamp as C-BGTW, and a face that is neither books no clamps.
    ''' </summary>
    Private Sub addClamps(ByRef prc As Double)
        Dim clpCt As Integer = mHeavy.countGTWclamps
        Dim clpCtWall As Integer = mHeavy.countGTWclampsAtWall
        Dim hdClpCtWall As Integer = mHeavy.countHDGTWclampsAtWall

        If mHeavy.HngFace = mShowerUnit.HingeFaces.Squared Then
            If mHeavy.optGTW = mHeavy.GTWFabOptions.O2 Then
                clpCt = clpCt - hdClpCtWall
                addBomItem(Hardware, "C-HDGTW" & colorSuffix(), hdClpCtWall, prc)
            ElseIf mHeavy.optGTW = mHeavy.GTWFabOptions.V Then
                clpCt = clpCt - clpCtWall
                addBomItem(Hardware, "C-SGC037" & colorSuffix(), clpCtWall, prc)
            ElseIf mHeavy.optGTW = mHeavy.GTWFabOptions.O Then
                clpCt = clpCt - clpCtWall
                addBomItem(Hardware, "C-HDGTW" & colorSuffix(), clpCtWall, prc)
            End If
            addBomItem(Hardware, "C-GTW" & colorSuffix(), clpCt, prc)
        ElseIf mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled Then
            addBomItem(Hardware, "C-BGTW" & colorSuffix(), clpCt, prc)
        End If

        Dim clp90 As Integer = mHeavy.countGTG90clamps
        Dim clp135 As Integer = mHeavy.countGTG135clamps
        Dim clp180 As Integer = mHeavy.countGTG180clamps

        ' Beveled faces have only a 90-degree glass-to-glass clamp, so the 135 and 180 counts book
        ' nothing for them.
        If mHeavy.HngFace = mShowerUnit.HingeFaces.Squared Then
            addBomItem(Hardware, "C-TG90" & colorSuffix(), clp90, prc)
            addBomItem(Hardware, "C-TG135" & colorSuffix(), clp135, prc)
            addBomItem(Hardware, "C-OT180" & colorSuffix(), clp180, prc)
        ElseIf mHeavy.HngFace = mShowerUnit.HingeFaces.Beveled Then
            addBomItem(Hardware, "C-BTG90" & colorSuffix(), clp90, prc)
        End If
    End Sub
    ''' <summary>
    ''' Books notch clips, as compression clamps when optCompressClip is set, then the five SO clip
    ''' kinds, each from its own counter. addBomItem drops any zero count. The NF part numbers keep
    ''' a hyphen before the color suffix; the SO numbers do not.
    ''' </summary>
    Private Sub addClips(ByRef prc As Double)
        Dim nfCt As Integer = mHeavy.countGTWclips
        Dim nfCtWall As Integer = mHeavy.countGTWclipsAtWall

        If mHeavy.optCompressClip Then
            addBomItem(Hardware, "C-NFCLAMP-" & colorSuffix(), nfCt, prc)
        Else
            addBomItem(Hardware, "C-NFCLIP-" & colorSuffix(), nfCt, prc)
        End If

        Dim soCtL As Integer = mHeavy.countSOclipsL
        Dim soCtR As Integer = mHeavy.countSOclipsR
        Dim soCt90 As Integer = mHeavy.countSO90clips
        Dim soCt135 As Integer = mHeavy.countSO135clips
        Dim soCtADJ As Integer = mHeavy.countSOADJclips

        addBomItem(Hardware, "C-SOGTWL" & colorSuffix(), soCtL, prc)
        addBomItem(Hardware, "C-SOGTWR" & colorSuffix(), soCtR, prc)
        addBomItem(Hardware, "C-SO90" & colorSuffix(), soCt90, prc)
        addBomItem(Hardware, "C-SO135" & colorSuffix(), soCt135, prc)
        addBomItem(Hardware, "C-SOADJ" & colorSuffix(), soCtADJ, prc)
    End Sub
    ''' <summary>
    ''' Returns the U-channel part for a glass thickness, channel depth and hardware color. 3/8 deep
    ''' channel exists in five colors as 144-inch stock, 3/8 shallow in three colors as 98-inch
    ''' stock, and 1/2 deep in three colors. Any other thickness, a depth other than Hi or Low, or
    ''' an unlisted color returns an empty string, which addBomItem then books. The exact Single
    ''' comparison works because 0.375 and 0.5 are exact binary fractions.
    ''' </summary>
    Private Function channelPart(ByVal thick As Single, ByVal deep As m3dPanel.PanelStyles) As String
        If thick = 0.375 Then
            If deep = m3dPanel.PanelStyles.Hi Then
                If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.SLV Then Return "E-UCD38-S-144"
                If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.BN Then Return "E-UCD38-BN-144"
                If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.ORB Then Return "E-UCD38-ORB-144"
                If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.MB Then Return "E-UCD38-MB-144"
                If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.PN Then Return "E-UCD38-PN-144"
            ElseIf deep = m3dPanel.PanelStyles.Low Then
                If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.SLV Then Return "E-UCS38-S-98"
                If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.BN Then Return "E-UCS38-BN-98"
                If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.ORB Then Return "E-UCS38-ORB-98"
            End If
        ElseIf thick = 0.5 Then
            If deep = m3dPanel.PanelStyles.Hi Then
                If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.SLV Then Return "E-UCD12-S"
                If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.BN Then Return "E-UCD12-BN"
                If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.ORB Then Return "E-UCD12-ORB"
            End If
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Turns the left cut lists into Hardware lines or stock totals. In cut-to-size mode,
    ''' neighboring sections with the same style are merged into one line: the bottom joins the wall
    ''' when atBtm equals atWall, and the wall joins the top when atWall equals atTop. Example with
    ''' all three styles Hi: bottom 30, wall 70 and top 30 inches become one top line of 130 inches,
    ''' booked as 10.83 feet with every cut instruction. In stock-length mode nothing is booked
    ''' here; each section's inches go to the total for its thickness and style.
    ''' </summary>
    Private Sub addUchannelL(ByRef prc As Double)
        Dim Bottm As Single
        Dim BtmInst As String
        ' Each piece adds a text of the form " - length ( cut left - cut right )" to the
        ' instruction, with a semicolon between pieces. An empty list leaves Bottm at 0 and
        ' BtmInst as Nothing, which concatenates as empty text later.
        For p = 0 To UBound(channelLB, 1)
            Bottm = Bottm + channelLB(p).cutLen
            BtmInst = BtmInst & " - " & mShowerUnit.Frac(channelLB(p).cutLen) & " ( " & miterInstruction(channelLB(p).cutMiterL) & " left - " & miterInstruction(channelLB(p).cutMiterR) & " right )"
            If p < UBound(channelLB, 1) Then BtmInst = BtmInst & ";"
        Next
        If Bottm > 0 AndAlso mHeavy.atBtm <> mHeavy.atWall AndAlso mHeavy.ChannelFab <> mHeavy.chanFab.StockLength Then
            addBomItem(Hardware, channelPart(lThick, mHeavy.atBtm), Math.Round(Bottm / 12, 2), prc, BtmInst)
        ElseIf mHeavy.ChannelFab = mHeavy.chanFab.StockLength Then
            ' Only 3/8 Hi, 3/8 Low and 1/2 Hi are tallied. Any other pair of thickness and style
            ' adds nothing to the stock totals.
            If lThick = 0.5 And mHeavy.atBtm = m3dPanel.PanelStyles.Hi Then totChan12 = totChan12 + Bottm
            If lThick = 0.375 And mHeavy.atBtm = m3dPanel.PanelStyles.Hi Then totChanHi = totChanHi + Bottm
            If lThick = 0.375 And mHeavy.atBtm = m3dPanel.PanelStyles.Low Then totChanLo = totChanLo + Bottm
        End If

        Dim Wall As Single
        Dim WallInst As String
        For p = 0 To UBound(channelLW, 1)
            Wall = Wall + channelLW(p).cutLen
            ' When the top is a header, each wall piece also carries a note to notch the top 5/8.
            WallInst = WallInst & " - " & mShowerUnit.Frac(channelLW(p).cutLen) & " ( " & miterInstruction(channelLW(p).cutMiterL) & " left - " & miterInstruction(channelLW(p).cutMiterR) & " right " & IIf(mHeavy.atTop = m3dPanel.PanelStyles.Header, "- notch top 5/8 for Header)", ")")
            If p < UBound(channelLW, 1) Then WallInst = WallInst & ";"
        Next
        ' The merge is skipped in stock-length mode, where Bottm has already gone into a total and
        ' must not be counted twice. It also needs Wall above 0, so a bottom sharing the wall
        ' style is booked only through a wall piece.
        If Wall > 0 AndAlso mHeavy.atWall = mHeavy.atBtm AndAlso mHeavy.ChannelFab <> mHeavy.chanFab.StockLength Then
            Wall = Bottm + Wall
            WallInst = BtmInst & ";" & WallInst
        End If
        ' When the wall style equals the top style, the wall inches are not booked here. They are
        ' carried into the top line below instead.
        If Wall > 0 AndAlso mHeavy.atWall <> mHeavy.atTop AndAlso mHeavy.ChannelFab <> mHeavy.chanFab.StockLength Then
            addBomItem(Hardware, channelPart(lThick, mHeavy.atWall), Math.Round(Wall / 12, 2), prc, WallInst)
        ElseIf mHeavy.ChannelFab = mHeavy.chanFab.StockLength Then
            If lThick = 0.5 And mHeavy.atWall = m3dPanel.PanelStyles.Hi Then totChan12 = totChan12 + Wall
            If lThick = 0.375 And mHeavy.atWall = m3dPanel.PanelStyles.Hi Then totChanHi = totChanHi + Wall
            If lThick = 0.375 And mHeavy.atWall = m3dPanel.PanelStyles.Low Then totChanLo = totChanLo + Wall
        End If

        Dim Top As Single
        Dim TopInst As String
        ' For an empty list UBound is -1, so p runs from 1 to 0 and the loop does nothing.
        ' Otherwise pieces are read from the last index down to 0, the reverse of the order in
        ' which calculateUchannelL stored them.
        For p = -UBound(channelLT, 1) To 0
            Top = Top + channelLT(p * -1).cutLen
            TopInst = TopInst & " - " & mShowerUnit.Frac(channelLT(p * -1).cutLen) & " ( " & miterInstruction(channelLT(p * -1).cutMiterL) & " left - " & miterInstruction(channelLT(p * -1).cutMiterR) & " right )"
            If p < 0 Then TopInst = TopInst & ";"
        Next
        If Top > 0 AndAlso mHeavy.atTop = mHeavy.atWall AndAlso mHeavy.ChannelFab <> mHeavy.chanFab.StockLength Then
            Top = Wall + Top
            TopInst = WallInst & ";" & TopInst
        End If
        ' The top is the last section, so any positive top total is booked with the top style's
        ' part; in stock-length mode it goes to the totals instead.
        If Top > 0 AndAlso mHeavy.ChannelFab <> mHeavy.chanFab.StockLength Then
            addBomItem(Hardware, channelPart(lThick, mHeavy.atTop), Math.Round(Top / 12, 2), prc, TopInst)
        ElseIf mHeavy.ChannelFab = mHeavy.chanFab.StockLength Then
            If lThick = 0.5 And mHeavy.atTop = m3dPanel.PanelStyles.Hi Then totChan12 = totChan12 + Top
            If lThick = 0.375 And mHeavy.atTop = m3dPanel.PanelStyles.Hi Then totChanHi = totChanHi + Top
            If lThick = 0.375 And mHeavy.atTop = m3dPanel.PanelStyles.Low Then totChanLo = totChanLo + Top
        End If
    End Sub
    ''' <summary>
    ''' Mirror of addUchannelL for the right cut lists, using rThick, with the same merge and
    ''' stock-length rules. Here the non-short-circuit And gives the same results as AndAlso,
    ''' because both operands are plain comparisons.
    ''' </summary>
    Private Sub addUchannelR(ByRef prc As Double)
        Dim Bottm As Single
        Dim BtmInst As String
        For p = 0 To UBound(channelRB, 1)
            Bottm = Bottm + channelRB(p).cutLen
            BtmInst = BtmInst & " - " & mShowerUnit.Frac(channelRB(p).cutLen) & " ( " & miterInstruction(channelRB(p).cutMiterL) & " left - " & miterInstruction(channelRB(p).cutMiterR) & " right )"
            If p < UBound(channelRB, 1) Then BtmInst = BtmInst & ";"
        Next
        If Bottm > 0 And mHeavy.atBtm <> mHeavy.atWall AndAlso mHeavy.ChannelFab <> mHeavy.chanFab.StockLength Then
            addBomItem(Hardware, channelPart(rThick, mHeavy.atBtm), Math.Round(Bottm / 12, 2), prc, BtmInst)
        ElseIf mHeavy.ChannelFab = mHeavy.chanFab.StockLength Then
            If rThick = 0.5 And mHeavy.atBtm = m3dPanel.PanelStyles.Hi Then totChan12 = totChan12 + Bottm
            If rThick = 0.375 And mHeavy.atBtm = m3dPanel.PanelStyles.Hi Then totChanHi = totChanHi + Bottm
            If rThick = 0.375 And mHeavy.atBtm = m3dPanel.PanelStyles.Low Then totChanLo = totChanLo + Bottm
        End If

        Dim Wall As Single
        Dim WallInst As String
        For p = 0 To UBound(channelRW, 1)
            Wall = Wall + channelRW(p).cutLen
            WallInst = WallInst & " - " & mShowerUnit.Frac(channelRW(p).cutLen) & " ( " & miterInstruction(channelRW(p).cutMiterL) & " left - " & miterInstruction(channelRW(p).cutMiterR) & " right " & IIf(mHeavy.atTop = m3dPanel.PanelStyles.Header, "- notch top 5/8 for Header)", ")")
            If p < UBound(channelRW, 1) Then WallInst = WallInst & ";"
        Next
        If Wall > 0 And mHeavy.atWall = mHeavy.atBtm AndAlso mHeavy.ChannelFab <> mHeavy.chanFab.StockLength Then
            Wall = Bottm + Wall
            WallInst = BtmInst & ";" & WallInst
        End If
        If Wall > 0 And mHeavy.atWall <> mHeavy.atTop AndAlso mHeavy.ChannelFab <> mHeavy.chanFab.StockLength Then
            addBomItem(Hardware, channelPart(rThick, mHeavy.atWall), Math.Round(Wall / 12, 2), prc, WallInst)
        ElseIf mHeavy.ChannelFab = mHeavy.chanFab.StockLength Then
            If rThick = 0.5 And mHeavy.atWall = m3dPanel.PanelStyles.Hi Then totChan12 = totChan12 + Wall
            If rThick = 0.375 And mHeavy.atWall = m3dPanel.PanelStyles.Hi Then totChanHi = totChanHi + Wall
            If rThick = 0.375 And mHeavy.atWall = m3dPanel.PanelStyles.Low Then totChanLo = totChanLo + Wall
        End If

        Dim Top As Single
        Dim TopInst As String

        For p = -UBound(channelRT, 1) To 0
            Top = Top + channelRT(p * -1).cutLen
            TopInst = TopInst & " - " & mShowerUnit.Frac(channelRT(p * -1).cutLen) & " ( " & miterInstruction(channelRT(p * -1).cutMiterL) & " left - " & miterInstruction(channelRT(p * -1).cutMiterR) & " right )"
            If p < 0 Then TopInst = TopInst & ";"
        Next
        If Top > 0 And mHeavy.atTop = mHeavy.atWall AndAlso mHeavy.ChannelFab <> mHeavy.chanFab.StockLength Then
            Top = Wall + Top
            TopInst = WallInst & ";" & TopInst
        End If
        If Top > 0 AndAlso mHeavy.ChannelFab <> mHeavy.chanFab.StockLength Then
            addBomItem(Hardware, channelPart(rThick, mHeavy.atTop), Math.Round(Top / 12, 2), prc, TopInst)
        ElseIf mHeavy.ChannelFab = mHeavy.chanFab.StockLength Then
            If rThick = 0.5 And mHeavy.atTop = m3dPanel.PanelStyles.Hi Then totChan12 = totChan12 + Top
            If rThick = 0.375 And mHeavy.atTop = m3dPanel.PanelStyles.Hi Then totChanHi = totChanHi + Top
            If rThick = 0.375 And mHeavy.atTop = m3dPanel.PanelStyles.Low Then totChanLo = totChanLo + Top
        End If
    End Sub

    ''' <summary>
    ''' Counters for header hardware, vinyl, screws and setting blocks. calculateHeader, addBrackets
    ''' and calcScrews only add to them, clearTmpVar zeroes them, and setHardwareItems books them as
    ''' quantities.
    ''' </summary>
    Dim wallMount As Integer
    Dim bracket90 As Integer
    Dim bracket135 As Integer
    Dim bracketAdj As Integer
    Dim vinyl As Integer
    Dim screws As Integer
    Dim settingBlock As Integer

    ''' <summary>
    ''' Counts one header bracket for an angled panel: a fixed 90 or 135 bracket by absolute angle,
    ''' or an adjustable bracket for any non-zero angle when pADJ is set. A fixed panel at any other
    ''' angle, such as 120, adds no bracket.
    ''' </summary>
    Private Sub addBrackets(ByVal p As m3dPanel.PanelDims)
        Dim pAngle As Integer = Math.Abs(p.pAngle)
        Dim totWid As Single = panelTopWidth(p)

        If pAngle = 90 And Not p.pADJ Then bracket90 = bracket90 + 1
        If pAngle = 135 And Not p.pADJ Then bracket135 = bracket135 + 1
        If pAngle <> 0 And p.pADJ Then bracketAdj = bracketAdj + 1
    End Sub

    ''' <summary>
    ''' One channel or header piece. cutLen is in inches, and the two end cuts are text such as 0,
    ''' 45V or 22.5H, rendered later by miterInstruction.
    ''' </summary>
    Public Structure cutInfo
        Dim cutLen As Single
        Dim cutMiterL As String
        Dim cutMiterR As String
        Dim thick As Single
    End Structure
    ''' <summary>
    ''' Rebuilds the left cut lists for panels 0 to 2. Bottom pieces follow the panel outline: a
    ''' plain panel is one piece of its width. Notched panels split into width, rise and seat pieces
    ''' with 45V cuts where a rise meets a seat, and buttress panels start at seat1. The top gets
    ''' one piece per panel, of its top width. The wall gets one piece for the last panel: its wall
    ''' height less the bottom and top channel depths. Panel 0, when inline with the door, is
    ''' shortened by the door deduction.
    ''' </summary>
    Private Sub calculateUchannelL()
        Dim newSizeB As Integer = -1
        ' ReDim to -1 empties each array, so the appends below, which use Length as the next
        ' index, start at 0.
        ReDim channelLB(newSizeB)
        Dim newSizeW As Integer = -1
        ReDim channelLW(newSizeW)
        Dim newSizeT As Integer = -1
        ReDim channelLT(newSizeT)

        For p As Integer = 0 To 2
            If Not mHeavy.LeftPanel(p) Is Nothing Then
                If mHeavy.atBtm = m3dPanel.PanelStyles.Hi Or mHeavy.atBtm = m3dPanel.PanelStyles.Low Then
                    If m3dPanel.isButtressPanel(mHeavy.LeftPanel(p).pType) Then
                        If m3dPanel.isNotchPanel(mHeavy.LeftPanel(p).pType) Then
                            ' Append pattern: Length is the next free index, and ReDim Preserve
                            ' grows the array to include it while keeping earlier pieces.
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pSeat1
                            channelLB(newSizeB).cutLen += channelMiterAdderH(mHeavy.LeftPanel(p), True, False)
                            channelLB(newSizeB).cutMiterR = channelMiterCutH(mHeavy.LeftPanel(p))
                            channelLB(newSizeB).cutMiterL = 0
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pRise2
                            channelLB(newSizeB).cutMiterR = 0
                            channelLB(newSizeB).cutMiterL = "45V"
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pSeat2
                            channelLB(newSizeB).cutLen += channelMiterAdderH(mHeavy.LeftPanel(p), False, True)
                            ' A seat that follows a rise is lengthened by the bottom channel depth
                            ' from channelRiseAdderForSeat: 0.75 for Hi or 0.375 for Low.
                            channelLB(newSizeB).cutLen += channelRiseAdderForSeat()
                            channelLB(newSizeB).cutMiterR = "45V"
                            ' The outer end of the last piece takes the miter of the next panel
                            ' out, or a square cut when this panel is the last one on the left.
                            channelLB(newSizeB).cutMiterL = IIf(mHeavy.LeftPanel(p).lastPanelLeft, 0, channelMiterCutH(mHeavy.LeftPanel(p + 1)))
                        Else
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pSeat1
                            channelLB(newSizeB).cutLen += channelMiterAdderH(mHeavy.LeftPanel(p), True, True)
                            channelLB(newSizeB).cutMiterR = channelMiterCutH(mHeavy.LeftPanel(p))
                            channelLB(newSizeB).cutMiterL = IIf(mHeavy.LeftPanel(p).lastPanelLeft, 0, channelMiterCutH(mHeavy.LeftPanel(p + 1)))
                        End If
                    ElseIf m3dPanel.isNotchPanel(mHeavy.LeftPanel(p).pType) Then
                        If m3dPanel.isDoubleNotch(mHeavy.LeftPanel(p).pType) Then
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pWidth
                            ' When panel 0 is inline with the door, the bottom is shortened by the
                            ' door deduction. If right panel 0 is also inline, each side takes
                            ' RoundUp16 of half the deduction, so the two sides share it;
                            ' otherwise this side takes it whole.
                            If p = 0 And mHeavy.LeftPanel(p).pAngle = 0 Then
                                If Not mHeavy.RightPanel(0) Is Nothing AndAlso mHeavy.RightPanel(0).pAngle = 0 Then
                                    channelLB(newSizeB).cutLen -= RoundUp16(CStr(mHeavyGlassCalculation.doorWidthDeduct / 2), False)
                                Else
                                    channelLB(newSizeB).cutLen -= mHeavyGlassCalculation.doorWidthDeduct
                                End If
                            End If
                            channelLB(newSizeB).cutLen += channelMiterAdderH(mHeavy.LeftPanel(p), True, False)
                            channelLB(newSizeB).cutMiterR = channelMiterCutH(mHeavy.LeftPanel(p))
                            channelLB(newSizeB).cutMiterL = 0
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pRise1
                            channelLB(newSizeB).cutMiterR = 0
                            channelLB(newSizeB).cutMiterL = "45V"
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pSeat1
                            channelLB(newSizeB).cutLen += channelRiseAdderForSeat()
                            channelLB(newSizeB).cutMiterR = "45V"
                            channelLB(newSizeB).cutMiterL = 0
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pRise2
                            channelLB(newSizeB).cutMiterR = 0
                            channelLB(newSizeB).cutMiterL = "45V"
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pSeat2
                            channelLB(newSizeB).cutLen += channelMiterAdderH(mHeavy.LeftPanel(p), False, True)
                            channelLB(newSizeB).cutLen += channelRiseAdderForSeat()
                            channelLB(newSizeB).cutMiterR = "45V"
                            channelLB(newSizeB).cutMiterL = IIf(mHeavy.LeftPanel(p).lastPanelLeft, 0, channelMiterCutH(mHeavy.LeftPanel(p + 1)))
                        Else
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pWidth
                            If p = 0 And mHeavy.LeftPanel(p).pAngle = 0 Then
                                If Not mHeavy.RightPanel(0) Is Nothing AndAlso mHeavy.RightPanel(0).pAngle = 0 Then
                                    channelLB(newSizeB).cutLen -= RoundUp16(CStr(mHeavyGlassCalculation.doorWidthDeduct / 2), False)
                                Else
                                    channelLB(newSizeB).cutLen -= mHeavyGlassCalculation.doorWidthDeduct
                                End If
                            End If
                            channelLB(newSizeB).cutLen += channelMiterAdderH(mHeavy.LeftPanel(p), True, False)
                            channelLB(newSizeB).cutMiterR = channelMiterCutH(mHeavy.LeftPanel(p))
                            channelLB(newSizeB).cutMiterL = 0
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pRise1
                            channelLB(newSizeB).cutMiterR = 0
                            channelLB(newSizeB).cutMiterL = "45V"
                            newSizeB = channelLB.Length
                            ReDim Preserve channelLB(newSizeB)
                            channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pSeat1
                            channelLB(newSizeB).cutLen += channelMiterAdderH(mHeavy.LeftPanel(p), False, True)
                            channelLB(newSizeB).cutLen += channelRiseAdderForSeat()
                            channelLB(newSizeB).cutMiterR = "45V"
                            channelLB(newSizeB).cutMiterL = IIf(mHeavy.LeftPanel(p).lastPanelLeft, 0, channelMiterCutH(mHeavy.LeftPanel(p + 1)))
                        End If
                    Else
                        newSizeB = channelLB.Length
                        ReDim Preserve channelLB(newSizeB)
                        channelLB(newSizeB).cutLen = mHeavy.LeftPanel(p).pWidth
                        If p = 0 And mHeavy.LeftPanel(p).pAngle = 0 Then
                            If Not mHeavy.RightPanel(0) Is Nothing AndAlso mHeavy.RightPanel(0).pAngle = 0 Then
                                channelLB(newSizeB).cutLen -= RoundUp16(CStr(mHeavyGlassCalculation.doorWidthDeduct / 2), False)
                            Else
                                channelLB(newSizeB).cutLen -= mHeavyGlassCalculation.doorWidthDeduct
                            End If
                        End If
                        channelLB(newSizeB).cutLen += channelMiterAdderH(mHeavy.LeftPanel(p), True, True)
                        channelLB(newSizeB).cutMiterR = channelMiterCutH(mHeavy.LeftPanel(p))
                        channelLB(newSizeB).cutMiterL = IIf(mHeavy.LeftPanel(p).lastPanelLeft, 0, channelMiterCutH(mHeavy.LeftPanel(p + 1)))
                    End If
                    ' Plus4SqCut adds 4 inches and squares both ends. It applies only to the piece
                    ' at newSizeB, which is the last one appended for this panel.
                    If mHeavy.ChannelFab = mHeavy.chanFab.Plus4SqCut Then
                        channelLB(newSizeB).cutLen += 4
                        channelLB(newSizeB).cutMiterR = 0
                        channelLB(newSizeB).cutMiterL = 0
                    End If
                End If
                If mHeavy.atTop = m3dPanel.PanelStyles.Hi Or mHeavy.atTop = m3dPanel.PanelStyles.Low Then
                    newSizeT = channelLT.Length
                    ReDim Preserve channelLT(newSizeT)
                    channelLT(newSizeT).cutLen = panelTopWidth(mHeavy.LeftPanel(p))
                    If p = 0 And mHeavy.LeftPanel(p).pAngle = 0 Then
                        If Not mHeavy.RightPanel(0) Is Nothing AndAlso mHeavy.RightPanel(0).pAngle = 0 Then
                            channelLT(newSizeT).cutLen -= RoundUp16(CStr(mHeavyGlassCalculation.doorWidthDeduct / 2), False)
                        Else
                            channelLT(newSizeT).cutLen -= mHeavyGlassCalculation.doorWidthDeduct
                        End If
                    End If
                    channelLT(newSizeT).cutLen += channelMiterAdderH(mHeavy.LeftPanel(p), True, True)
                    channelLT(newSizeT).cutMiterR = channelMiterCutH(mHeavy.LeftPanel(p))
                    channelLT(newSizeT).cutMiterL = IIf(mHeavy.LeftPanel(p).lastPanelLeft, 0, channelMiterCutH(mHeavy.LeftPanel(p + 1)))
                    If mHeavy.ChannelFab = mHeavy.chanFab.Plus4SqCut Then
                        channelLT(newSizeT).cutLen += 4
                        channelLT(newSizeT).cutMiterR = 0
                        channelLT(newSizeT).cutMiterL = 0
                    End If
                End If
                ' Only the panel flagged lastPanelLeft gets a wall piece. Example: a wall height
                ' of 72 with a Hi bottom and a header top gives 72 - 0.75 - 0.625 = 70.625. Its
                ' end cuts stay Nothing unless Plus4SqCut sets them, and miterInstruction prints
                ' Nothing as a square cut.
                If (mHeavy.atWall = m3dPanel.PanelStyles.Hi Or mHeavy.atWall = m3dPanel.PanelStyles.Low) AndAlso mHeavy.LeftPanel(p).lastPanelLeft Then
                    newSizeW = channelLW.Length
                    ReDim Preserve channelLW(newSizeW)
                    channelLW(newSizeW).cutLen = panelWallHeight(mHeavy.LeftPanel(p))
                    channelLW(newSizeW).cutLen -= channelVertDeductBtm()
                    channelLW(newSizeW).cutLen -= channelVertDeductTop()
                    If mHeavy.ChannelFab = mHeavy.chanFab.Plus4SqCut Then
                        channelLW(newSizeW).cutLen += 4
                        channelLW(newSizeW).cutMiterR = 0
                        channelLW(newSizeW).cutMiterL = 0
                    End If
                End If
            End If

        Next
    End Sub
    ''' <summary>
    ''' Mirror of calculateUchannelL for RightPanel: the same pieces and deductions, with the left
    ''' and right end cuts swapped. lastPanelRight decides the wall piece and the outer miter, and
    ''' LeftPanel(0) is checked for the shared door deduction.
    ''' </summary>
    Private Sub calculateUchannelR()
        Dim newSizeB As Integer = -1
        ReDim channelRB(newSizeB)
        Dim newSizeW As Integer = -1
        ReDim channelRW(newSizeW)
        Dim newSizeT As Integer = -1
        ReDim channelRT(newSizeT)

        For p As Integer = 0 To 2
            If Not mHeavy.RightPanel(p) Is Nothing Then
                If mHeavy.atBtm = m3dPanel.PanelStyles.Hi Or mHeavy.atBtm = m3dPanel.PanelStyles.Low Then
                    If m3dPanel.isButtressPanel(mHeavy.RightPanel(p).pType) Then
                        If m3dPanel.isNotchPanel(mHeavy.RightPanel(p).pType) Then
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pSeat1
                            channelRB(newSizeB).cutLen += channelMiterAdderH(mHeavy.RightPanel(p), True, False)
                            channelRB(newSizeB).cutMiterL = channelMiterCutH(mHeavy.RightPanel(p))
                            channelRB(newSizeB).cutMiterR = 0
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pRise2
                            channelRB(newSizeB).cutMiterL = 0
                            channelRB(newSizeB).cutMiterR = "45V"
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pSeat2
                            channelRB(newSizeB).cutLen += channelMiterAdderH(mHeavy.RightPanel(p), False, True)
                            channelRB(newSizeB).cutLen += channelRiseAdderForSeat()
                            channelRB(newSizeB).cutMiterL = "45V"
                            channelRB(newSizeB).cutMiterR = IIf(mHeavy.RightPanel(p).lastPanelRight, 0, channelMiterCutH(mHeavy.RightPanel(p + 1)))
                        Else
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pSeat1
                            channelRB(newSizeB).cutLen += channelMiterAdderH(mHeavy.RightPanel(p), True, True)
                            channelRB(newSizeB).cutMiterL = channelMiterCutH(mHeavy.RightPanel(p))
                            channelRB(newSizeB).cutMiterR = IIf(mHeavy.RightPanel(p).lastPanelRight, 0, channelMiterCutH(mHeavy.RightPanel(p + 1)))
                        End If
                    ElseIf m3dPanel.isNotchPanel(mHeavy.RightPanel(p).pType) Then
                        If m3dPanel.isDoubleNotch(mHeavy.RightPanel(p).pType) Then
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pWidth
                            If p = 0 And mHeavy.RightPanel(p).pAngle = 0 Then
                                If Not mHeavy.LeftPanel(0) Is Nothing AndAlso mHeavy.LeftPanel(0).pAngle = 0 Then
                                    channelRB(newSizeB).cutLen -= RoundUp16(CStr(mHeavyGlassCalculation.doorWidthDeduct / 2), False)
                                Else
                                    channelRB(newSizeB).cutLen -= mHeavyGlassCalculation.doorWidthDeduct
                                End If
                            End If
                            channelRB(newSizeB).cutLen += channelMiterAdderH(mHeavy.RightPanel(p), True, False)
                            channelRB(newSizeB).cutMiterL = channelMiterCutH(mHeavy.RightPanel(p))
                            channelRB(newSizeB).cutMiterR = 0
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pRise1
                            channelRB(newSizeB).cutMiterL = 0
                            channelRB(newSizeB).cutMiterR = "45V"
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pSeat1
                            channelRB(newSizeB).cutLen += channelRiseAdderForSeat()
                            channelRB(newSizeB).cutMiterL = "45V"
                            channelRB(newSizeB).cutMiterR = 0
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pRise2
                            channelRB(newSizeB).cutMiterL = 0
                            channelRB(newSizeB).cutMiterR = "45V"
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pSeat2
                            channelRB(newSizeB).cutLen += channelMiterAdderH(mHeavy.RightPanel(p), False, True)
                            channelRB(newSizeB).cutLen += channelRiseAdderForSeat()
                            channelRB(newSizeB).cutMiterL = "45V"
                            channelRB(newSizeB).cutMiterR = IIf(mHeavy.RightPanel(p).lastPanelRight, 0, channelMiterCutH(mHeavy.RightPanel(p + 1)))
                        Else
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pWidth
                            If p = 0 And mHeavy.RightPanel(p).pAngle = 0 Then
                                If Not mHeavy.LeftPanel(0) Is Nothing AndAlso mHeavy.LeftPanel(0).pAngle = 0 Then
                                    channelRB(newSizeB).cutLen -= RoundUp16(CStr(mHeavyGlassCalculation.doorWidthDeduct / 2), False)
                                Else
                                    channelRB(newSizeB).cutLen -= mHeavyGlassCalculation.doorWidthDeduct
                                End If
                            End If
                            channelRB(newSizeB).cutLen += channelMiterAdderH(mHeavy.RightPanel(p), True, False)
                            channelRB(newSizeB).cutMiterL = channelMiterCutH(mHeavy.RightPanel(p))
                            channelRB(newSizeB).cutMiterR = 0
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pRise1
                            channelRB(newSizeB).cutMiterL = 0
                            channelRB(newSizeB).cutMiterR = "45V"
                            newSizeB = channelRB.Length
                            ReDim Preserve channelRB(newSizeB)
                            channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pSeat1
                            channelRB(newSizeB).cutLen += channelMiterAdderH(mHeavy.RightPanel(p), False, True)
                            channelRB(newSizeB).cutLen += channelRiseAdderForSeat()
                            channelRB(newSizeB).cutMiterL = "45V"
                            channelRB(newSizeB).cutMiterR = IIf(mHeavy.RightPanel(p).lastPanelRight, 0, channelMiterCutH(mHeavy.RightPanel(p + 1)))
                        End If
                    Else
                        newSizeB = channelRB.Length
                        ReDim Preserve channelRB(newSizeB)
                        channelRB(newSizeB).cutLen = mHeavy.RightPanel(p).pWidth
                        If p = 0 And mHeavy.RightPanel(p).pAngle = 0 Then
                            If Not mHeavy.LeftPanel(0) Is Nothing AndAlso mHeavy.LeftPanel(0).pAngle = 0 Then
                                channelRB(newSizeB).cutLen -= RoundUp16(CStr(mHeavyGlassCalculation.doorWidthDeduct / 2), False)
                            Else
                                channelRB(newSizeB).cutLen -= mHeavyGlassCalculation.doorWidthDeduct
                            End If
                        End If
                        channelRB(newSizeB).cutLen += channelMiterAdderH(mHeavy.RightPanel(p), True, True)
                        channelRB(newSizeB).cutMiterL = channelMiterCutH(mHeavy.RightPanel(p))
                        channelRB(newSizeB).cutMiterR = IIf(mHeavy.RightPanel(p).lastPanelRight, 0, channelMiterCutH(mHeavy.RightPanel(p + 1)))
                    End If
                    If mHeavy.ChannelFab = mHeavy.chanFab.Plus4SqCut Then
                        channelRB(newSizeB).cutLen += 4
                        channelRB(newSizeB).cutMiterR = 0
                        channelRB(newSizeB).cutMiterL = 0
                    End If
                End If
                If mHeavy.atTop = m3dPanel.PanelStyles.Hi Or mHeavy.atTop = m3dPanel.PanelStyles.Low Then
                    newSizeT = channelRT.Length
                    ReDim Preserve channelRT(newSizeT)
                    channelRT(newSizeT).cutLen = panelTopWidth(mHeavy.RightPanel(p))
                    If p = 0 And mHeavy.RightPanel(p).pAngle = 0 Then
                        If Not mHeavy.LeftPanel(0) Is Nothing AndAlso mHeavy.LeftPanel(0).pAngle = 0 Then
                            channelRT(newSizeT).cutLen -= RoundUp16(CStr(mHeavyGlassCalculation.doorWidthDeduct / 2), False)
                        Else
                            channelRT(newSizeT).cutLen -= mHeavyGlassCalculation.doorWidthDeduct
                        End If
                    End If
                    channelRT(newSizeT).cutLen += channelMiterAdderH(mHeavy.RightPanel(p), True, True)
                    channelRT(newSizeT).cutMiterL = channelMiterCutH(mHeavy.RightPanel(p))
                    channelRT(newSizeT).cutMiterR = IIf(mHeavy.RightPanel(p).lastPanelRight, 0, channelMiterCutH(mHeavy.RightPanel(p + 1)))
                    If mHeavy.ChannelFab = mHeavy.chanFab.Plus4SqCut Then
                        channelRT(newSizeT).cutLen += 4
                        channelRT(newSizeT).cutMiterR = 0
                        channelRT(newSizeT).cutMiterL = 0
                    End If
                End If
                If (mHeavy.atWall = m3dPanel.PanelStyles.Hi Or mHeavy.atWall = m3dPanel.PanelStyles.Low) AndAlso mHeavy.RightPanel(p).lastPanelRight Then
                    newSizeW = channelRW.Length
                    ReDim Preserve channelRW(newSizeW)
                    channelRW(newSizeW).cutLen = panelWallHeight(mHeavy.RightPanel(p))
                    channelRW(newSizeW).cutLen -= channelVertDeductBtm()
                    channelRW(newSizeW).cutLen -= channelVertDeductTop()
                    If mHeavy.ChannelFab = mHeavy.chanFab.Plus4SqCut Then
                        channelRW(newSizeW).cutLen += 4
                        channelRW(newSizeW).cutMiterR = 0
                        channelRW(newSizeW).cutMiterL = 0
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Channel depth for a wall style: 0.75 for Hi and 0.375 for Low. Any other style reaches the
    ''' end without a Return and gives the default 0.
    ''' </summary>
    Private Function channelVertDeductWall() As Single
        If mHeavy.atWall = m3dPanel.PanelStyles.Hi Then Return 0.75
        If mHeavy.atWall = m3dPanel.PanelStyles.Low Then Return 0.375
    End Function
    ''' <summary>
    ''' The same depths for the bottom style, with 0 for any other style. It serves both as the
    ''' wall-piece deduction and as the seat adder.
    ''' </summary>
    Private Function channelVertDeductBtm() As Single
        If mHeavy.atBtm = m3dPanel.PanelStyles.Hi Then Return 0.75
        If mHeavy.atBtm = m3dPanel.PanelStyles.Low Then Return 0.375
    End Function
    ''' <summary>
    ''' Like the bottom version, but also returns the 0.625 header depth. Any other top style gives
    ''' 0, so no top deduction is made.
    ''' </summary>
    Private Function channelVertDeductTop() As Single
        If mHeavy.atTop = m3dPanel.PanelStyles.Hi Then Return 0.75
        If mHeavy.atTop = m3dPanel.PanelStyles.Low Then Return 0.375
        If mHeavy.atTop = m3dPanel.PanelStyles.Header Then Return 0.625
    End Function
    ''' <summary>
    ''' Gives a channel end cut as half the supplement of the panel angle, followed by H. Index 0
    ''' doubles it, and a negative angle makes it negative. Examples: 135 at index 1 gives 22.5H,
    ''' and -135 at index 1 gives -22.5H. An angle of 90 at index 0 gives 45 doubled to 90H, which
    ''' miterInstruction prints as a square cut. A missing panel or an angle of 0 returns "0".
    ''' </summary>
    Private Function channelMiterCutH(p As m3dPanel.PanelDims) As String
        Dim m As Single = 0
        If p Is Nothing OrElse p.pAngle = 0 Then Return 0
        m = (180 - Math.Abs(p.pAngle)) / 2

        If p.pIndex = 0 And m > 0 Then m = m * 2
        If p.pAngle < 0 Then m = -m
        Return m & "H"
    End Function
    ''' <summary>
    ''' Extra length for a seat that follows a rise, equal to the bottom channel depth.
    ''' </summary>
    Private Function channelRiseAdderForSeat() As Single
        Dim adder As Single

        adder += channelVertDeductBtm()
        Return adder
    End Function
    ''' <summary>
    ''' Extra channel length for mitered ends. The door-side end uses this panel's half supplement,
    ''' doubled at index 0 when sMiter asks to fully miter the panel. The far end uses the next
    ''' panel out on the same side. With dedOutside, any cut above 0 adds 1/16, including the 90
    ''' that an angle of 0 yields. Otherwise a cut of 35 to 45 adds 1/4, 15 up to 35 adds 1/8, and
    ''' anything else adds nothing. Example: an angle of 90 gives a cut of 45 and adds 0.25.
    ''' </summary>
    Private Function channelMiterAdderH(p As m3dPanel.PanelDims, adjustDoorSide As Boolean, adjustFarSide As Boolean) As Single
        If p Is Nothing Then Return 0
        Dim thisPanelMiterCut As Single = (180 - Math.Abs(p.pAngle)) / 2
        Dim adder As Single = 0
        If p.sMiter = "Fully Miter This Panel" And p.pIndex = 0 Then thisPanelMiterCut = thisPanelMiterCut * 2

        If adjustDoorSide Then
            If mHeavy.dedOutside And thisPanelMiterCut > 0 Then
                adder += 0.0625
            Else
                If thisPanelMiterCut >= 35 And thisPanelMiterCut <= 45 Then adder += 0.25
                If thisPanelMiterCut >= 15 And thisPanelMiterCut < 35 Then adder += 0.125
            End If
        End If

        ' The far-side panel is looked up by pIndex + 1 in the array for the panel's own side.
        If p.pLocation = m3dPanel.iLoc.iLeft Then
            If Not mHeavy.LeftPanel(p.pIndex + 1) Is Nothing AndAlso adjustFarSide Then
                Dim farSideMiterCut As Single = (180 - Math.Abs(mHeavy.LeftPanel(p.pIndex + 1).pAngle)) / 2
                If mHeavy.dedOutside And farSideMiterCut > 0 Then
                    adder += 0.0625
                Else
                    If farSideMiterCut >= 35 And farSideMiterCut <= 45 Then adder += 0.25
                    If farSideMiterCut >= 15 And farSideMiterCut < 35 Then adder += 0.125
                End If
            End If
        Else
            If Not mHeavy.RightPanel(p.pIndex + 1) Is Nothing AndAlso adjustFarSide Then
                Dim farSideMiterCut As Single = (180 - Math.Abs(mHeavy.RightPanel(p.pIndex + 1).pAngle)) / 2
                If mHeavy.dedOutside And farSideMiterCut > 0 Then
                    adder += 0.0625
                Else
                    If farSideMiterCut >= 35 And farSideMiterCut <= 45 Then adder += 0.25
                    If farSideMiterCut >= 15 And farSideMiterCut < 35 Then adder += 0.125
                End If
            End If
        End If
        Return adder
    End Function
    ''' <summary>
    ''' Builds the header cut list from left to right and counts the header brackets. Angled left
    ''' panels, outermost first, get one piece each. The door gets one piece that also spans an
    ''' inline panel 0 on either side. Then angled right panels get pieces from 0 outward. Inline
    ''' panels at index 1 or 2 get no header piece. Each piece adds headerMiterAdder to its top
    ''' width. Plus2Mitered adds 2 inches at a wall end, and Plus6SqCut adds 6, squares both ends
    ''' and rounds to whole inches.
    ''' </summary>
    Private Sub calculateHeader()
        If mHeavy.atTop = m3dPanel.PanelStyles.Header Then
            Dim newSize As Integer
            Dim thisInfo As New cutInfo

            ' One wall mount is booked whenever a header is used.
            wallMount = 1

            For p As Integer = -2 To 0
                If Not mHeavy.LeftPanel(p * -1) Is Nothing AndAlso mHeavy.LeftPanel(p * -1).pAngle <> 0 Then
                    newSize = header.Length
                    ReDim Preserve header(newSize)

                    header(newSize).cutLen = panelTopWidth(mHeavy.LeftPanel(p * -1))
                    header(newSize).cutLen += headerMiterAdder(mHeavy.LeftPanel(p * -1))
                    header(newSize).cutMiterR = headerMiterCut(mHeavy.LeftPanel(p * -1))
                    addBrackets(mHeavy.LeftPanel(p * -1))

                    If mHeavy.LeftPanel(p * -1).lastPanelLeft Then
                        If mHeavy.HeaderFab = mHeavy.hdrFab.Plus2Mitered Then header(newSize).cutLen += 2
                        header(newSize).cutMiterL = 0
                    Else
                        ' The left end of a left piece takes the cut of the next panel outward, at
                        ' index p * -1 + 1.
                        header(newSize).cutMiterL = headerMiterCut(mHeavy.LeftPanel(p * -1 + 1))
                    End If
                    If mHeavy.HeaderFab = mHeavy.hdrFab.Plus6SqCut Then
                        header(newSize).cutLen += 6
                        header(newSize).cutMiterL = 0
                        header(newSize).cutMiterR = 0
                        ' Math.Round rounds halves to even by default, so 40.5 + 6 = 46.5 becomes
                        ' 46.
                        header(newSize).cutLen = Math.Round(header(newSize).cutLen, 0)
                    End If
                End If
            Next

            ' panelTopWidth with isDoor returns 0 for an angled panel, so only an inline panel 0
            ' is folded into the door piece. An angled panel 0 already has its own piece.
            If mHeavy.DoorPanel.lastPanelLeft = False Then
                thisInfo.cutLen += panelTopWidth(mHeavy.LeftPanel(0), True)
                thisInfo.cutLen += headerMiterAdder(mHeavy.LeftPanel(0), True)
                thisInfo.cutMiterL += headerMiterCut(mHeavy.LeftPanel(0), True)
            End If
            thisInfo.cutLen += panelTopWidth(mHeavy.DoorPanel)
            If mHeavy.DoorPanel.lastPanelRight = False Then
                thisInfo.cutLen += panelTopWidth(mHeavy.RightPanel(0), True)
                thisInfo.cutLen += headerMiterAdder(mHeavy.RightPanel(0), True)
                thisInfo.cutMiterR += headerMiterCut(mHeavy.RightPanel(0), True)
            End If

            ' The door piece gets the +2 allowance when it reaches a wall on either side, or when
            ' one of its ends is square.
            If mHeavy.DoorPanel.lastPanelLeft Or mHeavy.DoorPanel.lastPanelRight Then
                If mHeavy.HeaderFab = mHeavy.hdrFab.Plus2Mitered Then thisInfo.cutLen += 2
            ElseIf mHeavy.DoorPanel.lastPanelLeft = False And mHeavy.DoorPanel.lastPanelRight = False Then
                If thisInfo.cutMiterL = 0 Or thisInfo.cutMiterR = 0 Then
                    If mHeavy.HeaderFab = mHeavy.hdrFab.Plus2Mitered Then thisInfo.cutLen += 2
                ElseIf thisInfo.cutMiterL <> 0 And thisInfo.cutMiterR <> 0 Then
                End If
            End If
            If mHeavy.HeaderFab = mHeavy.hdrFab.Plus6SqCut Then
                thisInfo.cutLen += 6
                thisInfo.cutMiterR = 0
                thisInfo.cutMiterL = 0
                thisInfo.cutLen = Math.Round(thisInfo.cutLen, 0)
            End If

            newSize = header.Length
            ReDim Preserve header(newSize)
            ' The door piece is appended after all left pieces and before the right ones, which
            ' keeps the list in left-to-right order.
            header(newSize) = thisInfo

            For p As Integer = 0 To 2
                If Not mHeavy.RightPanel(p) Is Nothing AndAlso mHeavy.RightPanel(p).pAngle <> 0 Then
                    newSize = header.Length

                    ReDim Preserve header(newSize)
                    header(newSize).cutLen = panelTopWidth(mHeavy.RightPanel(p))
                    header(newSize).cutLen += headerMiterAdder(mHeavy.RightPanel(p))
                    header(newSize).cutMiterL = headerMiterCut(mHeavy.RightPanel(p))
                    addBrackets(mHeavy.RightPanel(p))

                    If mHeavy.RightPanel(p).lastPanelRight Then
                        If mHeavy.HeaderFab = mHeavy.hdrFab.Plus2Mitered Then header(newSize).cutLen += 2
                        header(newSize).cutMiterR = 0
                    Else
                        header(newSize).cutMiterR = headerMiterCut(mHeavy.RightPanel(p + 1))
                    End If
                    If mHeavy.HeaderFab = mHeavy.hdrFab.Plus6SqCut Then
                        header(newSize).cutLen += 6
                        header(newSize).cutMiterL = 0
                        header(newSize).cutMiterR = 0
                        header(newSize).cutLen = Math.Round(header(newSize).cutLen, 0)
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Half the supplement of the panel angle, or 0 for an inline panel. For the inline panel 0
    ''' folded into the door piece (isDoor), it uses the index 1 panel on the same side; for
    ''' example, LeftPanel(1) at 90 degrees gives 45. The Single result lands in string cut fields
    ''' without a letter.
    ''' </summary>
    Private Function headerMiterCut(ByVal p As m3dPanel.PanelDims, Optional ByVal isDoor As Boolean = False) As Single
        If p Is Nothing Then Return 0
        Dim m As Single = IIf(p.pAngle <> 0, (180 - Math.Abs(p.pAngle)) / 2, 0)

        If isDoor AndAlso p.pAngle = 0 Then
            If p.pLocation = m3dPanel.iLoc.iLeft Then
                If Not mHeavy.LeftPanel(1) Is Nothing Then
                    m = (180 - Math.Abs(mHeavy.LeftPanel(1).pAngle)) / 2
                End If
            Else
                If Not mHeavy.RightPanel(1) Is Nothing Then
                    m = (180 - Math.Abs(mHeavy.RightPanel(1).pAngle)) / 2
                End If
            End If
        End If

        Return m
    End Function
    ''' <summary>
    ''' Extra header length for the ends of a piece: 0.5 for an angle in [80, 110) and 0.25 for one
    ''' in [110, 155), counted for the panel itself and for the next panel out. Angles are compared
    ''' with their sign, so negative angles add nothing. With dedOutside, whatever was summed is
    ''' replaced by 3/24 = 0.125. Example: a 90-degree panel beside a 135-degree one gives 0.75.
    ''' </summary>
    Private Function headerMiterAdder(ByVal p As m3dPanel.PanelDims, Optional ByVal isDoor As Boolean = False) As Single
        If p Is Nothing Then Return 0
        Dim tmp As Single

        If p.pLocation = m3dPanel.iLoc.iLeft Then
            If p.pAngle >= 80 And p.pAngle < 110 Then tmp = tmp + 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then tmp = tmp + 0.25
            If Not isDoor AndAlso Not mHeavy.LeftPanel(p.pIndex + 1) Is Nothing Then
                If mHeavy.LeftPanel(p.pIndex + 1).pAngle >= 80 And mHeavy.LeftPanel(p.pIndex + 1).pAngle < 110 Then tmp = tmp + 0.5
                If mHeavy.LeftPanel(p.pIndex + 1).pAngle >= 110 And mHeavy.LeftPanel(p.pIndex + 1).pAngle < 155 Then tmp = tmp + 0.25
            End If

            ' For the door piece, the next-panel test above is skipped. Only the index 1 panel
            ' counts, and only when panel 0 is inline.
            If isDoor AndAlso Not mHeavy.LeftPanel(0) Is Nothing AndAlso Not mHeavy.LeftPanel(1) Is Nothing Then
                If mHeavy.LeftPanel(0).pAngle = 0 Then
                    If mHeavy.LeftPanel(1).pAngle >= 80 And mHeavy.LeftPanel(1).pAngle < 110 Then tmp = tmp + 0.5
                    If mHeavy.LeftPanel(1).pAngle >= 110 And mHeavy.LeftPanel(1).pAngle < 155 Then tmp = tmp + 0.25
                End If
            End If
            If mHeavy.dedOutside Then
                tmp = 3 / 24
            End If
        Else
            If p.pAngle >= 80 And p.pAngle < 110 Then tmp = tmp + 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then tmp = tmp + 0.25
            If Not isDoor AndAlso Not mHeavy.RightPanel(p.pIndex + 1) Is Nothing Then
                If mHeavy.RightPanel(p.pIndex + 1).pAngle >= 80 And mHeavy.RightPanel(p.pIndex + 1).pAngle < 110 Then tmp = tmp + 0.5
                If mHeavy.RightPanel(p.pIndex + 1).pAngle >= 110 And mHeavy.RightPanel(p.pIndex + 1).pAngle < 155 Then tmp = tmp + 0.25
            End If

            If isDoor AndAlso Not mHeavy.RightPanel(0) Is Nothing AndAlso Not mHeavy.RightPanel(1) Is Nothing Then
                If mHeavy.RightPanel(0).pAngle = 0 Then
                    If mHeavy.RightPanel(1).pAngle >= 80 And mHeavy.RightPanel(1).pAngle < 110 Then tmp = tmp + 0.5
                    If mHeavy.RightPanel(1).pAngle >= 110 And mHeavy.RightPanel(1).pAngle < 155 Then tmp = tmp + 0.25
                End If
            End If
            If mHeavy.dedOutside Then
                tmp = 3 / 24
            End If
        End If
        Return tmp
    End Function
    ''' <summary>
    ''' Adds screws and setting blocks for every panel slot. The loop bound comes from LeftPanel but
    ''' also indexes RightPanel, so both arrays must share bounds.
    ''' </summary>
    Private Sub calcScrews()
        For p As Integer = 0 To UBound(mHeavy.LeftPanel, 1)
            calcScrews(mHeavy.LeftPanel(p))
            calcScrews(mHeavy.RightPanel(p))
        Next
    End Sub
    ''' <summary>
    ''' Per panel, screws are 2 for each non-zero bottom segment when there is a bottom channel, 2
    ''' for a top channel plus 1 over 30 inches, and 2 for the wall channel plus 1 over 45 inches on
    ''' the outermost panel. Example: a plain 30-inch last panel, 72 inches high, with Hi channel on
    ''' all three sides gets 2 + 2 + 3 = 7 screws.
    ''' </summary>
    Private Sub calcScrews(ByVal p As m3dPanel.PanelDims)
        If p Is Nothing Then Exit Sub

        Dim totWid As Single = panelTopWidth(p)
        Dim totWall As Single = panelWallHeight(p)

        If mHeavy.atBtm = m3dPanel.PanelStyles.Hi Or mHeavy.atBtm = m3dPanel.PanelStyles.Low Then
            If p.pWidth > 0 Then screws = screws + 2
            If p.pSeat1 > 0 Then screws = screws + 2
            If p.pRise1 > 0 Then screws = screws + 2
            If p.pSeat2 > 0 Then screws = screws + 2
            If p.pRise2 > 0 Then screws = screws + 2
        End If
        ' Setting blocks are counted whatever the bottom style: 2 per width or seat, plus 1 for
        ' each span over 24.
        If p.pWidth > 0 Then settingBlock = settingBlock + 2
        If p.pSeat1 > 0 Then settingBlock = settingBlock + 2
        If p.pSeat2 > 0 Then settingBlock = settingBlock + 2
        If p.pWidth > 24 Then settingBlock = settingBlock + 1
        If p.pSeat1 > 24 Then settingBlock = settingBlock + 1
        If p.pSeat2 > 24 Then settingBlock = settingBlock + 1

        If mHeavy.atTop = m3dPanel.PanelStyles.Hi Or mHeavy.atTop = m3dPanel.PanelStyles.Low Then
            If totWid > 0 Then screws = screws + 2
            If totWid > 30 Then screws = screws + 1
        End If

        ' Only the outermost panel on each side gets wall-channel screws, matching the single wall
        ' piece built for it in the channel lists.
        If mHeavy.atWall = m3dPanel.PanelStyles.Hi Or mHeavy.atWall = m3dPanel.PanelStyles.Low Then
            If p.pLocation = m3dPanel.iLoc.iLeft And p.lastPanelLeft Then
                If totWall > 0 Then screws = screws + 2
                If totWall > 45 Then screws = screws + 1
            End If
            If p.pLocation = m3dPanel.iLoc.iRight And p.lastPanelRight Then
                If totWall > 0 Then screws = screws + 2
                If totWall > 45 Then screws = screws + 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Translates the hardware color into a part suffix: S for silver, or CH when any flag text is
    ''' passed, otherwise BN, ORB, MB or PN. An unrecognized color gives an empty suffix, so the
    ''' part number ends without a color.
    ''' </summary>
    Private Function colorSuffix(Optional ByVal chFlag As String = "") As String
        If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.SLV And chFlag <> "" Then Return "CH"
        If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.SLV And chFlag = "" Then Return "S"
        If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.BN Then Return "BN"
        If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.ORB Then Return "ORB"
        If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.MB Then Return "MB"
        If mHeavy.translateHdColor(mHeavy.optHDColor) = m3dPanel.pHdColor.PN Then Return "PN"
        Return ""
    End Function
    ''' <summary>
    ''' Renders an end cut for the cut instructions. "0", "90H", "-90H" and Nothing all mean a
    ''' square cut; the integer 0 stored into cut fields arrives here as "0". Otherwise a trailing H
    ''' or V is split off, and the absolute value is printed through Frac with the letter and "
    ''' deg". A negative value gets the prefix "Reverse ", so -22.5H gives Reverse, then Frac of
    ''' 22.5, then H deg. Header cuts carry no letter. Text that is not numeric after stripping
    ''' makes CSng throw.
    ''' </summary>
    Private Function miterInstruction(ByVal val As String) As String
        If val = "0" OrElse val = "90H" OrElse val = "-90H" OrElse val Is Nothing Then Return "SQ Cut"
        Dim per As String = " deg"
        Dim lr As Single = 0
        Dim LtRt As String = ""
        Dim Rev As String = ""

        If Right(val, 1) = "H" Or Right(val, 1) = "V" Then
            lr = CSng(Left(val, Len(val) - 1))
            LtRt = Right(val, 1)
        Else
            lr = CSng(val)
        End If
        Rev = IIf(lr < 0, "Reverse ", "")
        Return Rev & mShowerUnit.Frac(Math.Abs(lr)) & LtRt & per
    End Function
    ''' <summary>
    ''' Top run of a panel: its width plus both seats plus the dblVOutage of the two plumb rises,
    ''' plus the wall outage on the end where it is the last panel on its side. With isDoor, an
    ''' angled panel returns 0, so only inline panels fold into the door's header piece.
    ''' </summary>
    Private Function panelTopWidth(ByVal p As m3dPanel.PanelDims, Optional ByVal isDoor As Boolean = False) As Single
        Dim totWid As Single = 0
        If p Is Nothing Then Return 0
        If isDoor AndAlso p.pAngle <> 0 Then Return 0
        totWid = p.pWidth + dblVOutage(p.plumbR1) + p.pSeat1 + dblVOutage(p.plumbR2) + p.pSeat2
        If p.lastPanelLeft Then totWid += dblVOutage(p.plumbLW)
        If p.lastPanelRight Then totWid += dblVOutage(p.plumbRW)
        Return totWid
    End Function
    ''' <summary>
    ''' Wall-side height: the panel height less its rises, plus the dblHOutage of each level. A
    ''' panel with no width starts at the second level, so pRise1 and levelS1 are left out.
    ''' </summary>
    Private Function panelWallHeight(ByVal p As m3dPanel.PanelDims, Optional ByVal isDoor As Boolean = False) As Single
        Dim wallHt As Single = 0

        If p Is Nothing Then Return 0

        If p.pWidth = 0 Then
            wallHt = p.pHeight + dblHOutage(p.levelL2) - p.pRise2 + dblHOutage(p.levelL3)
        Else
            wallHt = p.pHeight + dblHOutage(p.levelS1) - p.pRise1 + dblHOutage(p.levelL2) - p.pRise2 + dblHOutage(p.levelL3)
        End If
        Return wallHt
    End Function
    ''' <summary>
    ''' Resets everything that only accumulates across a run: the missing-part flag, the header
    ''' list, the stock totals and the hardware counters. The channel lists are reset by their
    ''' calculate routines and CustGLs by CalculateParts. lThick, rThick, Hardware and StkDoor are
    ''' left unchanged.
    ''' </summary>
    Private Sub clearTmpVar()
        hasMissingPart = False
        ReDim header(-1)
        totChanHi = 0
        totChanLo = 0
        totChan12 = 0

        wallMount = 0
        bracket90 = 0
        bracket135 = 0
        bracketAdj = 0
        vinyl = 0
        screws = 0
        settingBlock = 0
    End Sub
End Module
