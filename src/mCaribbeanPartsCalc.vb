Imports QE_Creator.m3dPanel
Imports QE_Creator.mShowerUnit

''' <summary>
''' BOM of the Caribbean: a frameless 1/4 door on Caribbean hinges (jamb or wall mount) with a
''' poly strike at the jamb, in the Atlantic framing of its panels (header, base, posts, jambs,
''' buttress thresholds, bead), then the glass. It prices from the Atlantic grid as the Atlantic
''' does: the door assembly by its door grid price, the set-up by its rip grid price and each panel
''' lite by its panel grid price.
''' </summary>
Module mCaribbeanPartsCalc
    Private jambHeight As Single

    Private Function setupType() As String
        If CarDoorOpt = CarDoorOpts.WallMount Then Return "CWM"
        Return "CJM"
    End Function
    Private Function unitPartNumber() As String
        If customer Is Nothing Then Return ""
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
        Dim mount As String = IIf(CarDoorOpt = CarDoorOpts.WallMount, "Wall Mount", "Jamb Mount")
        Return mount & " Caribbean Glass Enclosure  :  " & panelSequence() & "   HT-" & Frac(unitHeight) & " " & optHDColor & "/" & optGLColor & IIf(optNORREVO, " NORREVO", "")
    End Function

    Private Sub clearTmpVar()
        Hardware = Nothing
        DoorAssy(1) = Nothing
        hasMissingPart = False
        ComingSoon = ""
        SupplyIssue = ""
        hasRip = False
        jambHeight = 0
    End Sub

    Friend Function hasCarDoor() As Boolean
        Return Not noDoor AndAlso DoorPanel IsNot Nothing AndAlso DoorPanel.glassLite IsNot Nothing AndAlso DoorPanel.glassLite.panel IsNot Nothing _
            AndAlso dbl(DoorPanel.pWidth) > 0 AndAlso dbl(DoorPanel.pHeight) > 0
    End Function

    'STARTS CALCULATION
    ''' <summary>
    ''' Rebuilds the unit BOM. The options offer only a complete unit: set-up, door and glass.
    ''' </summary>
    Public Sub CalculateCaribbeanParts()
        clearTmpVar()
        ' The Caribbean always stands under a header (setPanels draws it with one), and the Atlantic
        ' framing reads that from the Atlantic top option.
        AtlTopOpt = AtlTopOpts.Header
        Dim discount As Single = 1
        If customer IsNot Nothing Then discount = customer(10)
        unitBOM = New qeBOM(unitPartNumber(), unitDescription(), discount, "", UnitQty)
        If hasCarDoor() Then
            ' The jamb runs the door opening less 1 3/16 under the header and over a full curb.
            jambHeight = DoorPanel.pHeight - 1.1875
            If AtlCurbOpt = AtlCurbOpts.Full Then jambHeight -= 1.1875
            Dim dr As Object = DoorPanel.glassLite.panel
            DoorAssy(1) = New qeBOM(doorPartNumber(), "Caribbean Series Door Panel  - " & Frac(dr.PanelWidth) & "x" & Frac(dr.PanelHeight), discount)
            setCarDoorItems(DoorAssy(1), jambHeight, 0, True)
        End If
        Hardware = New qeBOM(setupPartNumber(), "Caribbean Series Hardware (Set-up)", discount)
        setHardwareItems()
        If hasCarDoor() Then unitBOM.AddBom(DoorAssy(1), calcCarDoorGridPrice())
        CustGLs = {}
        setGlassItems(discount)
    End Sub

    Private Sub setHardwareItems()
        Dim prc As Double
        Dim doorWidth As Single = If(hasCarDoor(), CSng(DoorPanel.pWidth), 0)
        ' The door takes four set-on stops; the unit ships in the larger sub box with its handle.
        mAtlanticPartsCalc.setFramingItems(doorWidth, IIf(hasCarDoor(), 4, 0), hasCarDoor(), prc)
        If hasCarDoor() Then setCarStrikeItems(Hardware, jambHeight, prc, True)
        unitBOM.AddBom(Hardware, prc)
    End Sub

#Region " door "
    ''' <summary>
    ''' Caribbean hinge for the door mount, in the hinge finish (Dark Anodized gives ORB).
    ''' </summary>
    Friend Function carHingePart() As String
        If CarDoorOpt = CarDoorOpts.WallMount Then Return "HI-CARWM" & colorSuffixAtl(True)
        Return "HI-CARJM" & colorSuffixAtl(True)
    End Function

    ''' <summary>
    ''' The door assembly: two Caribbean hinges (three with Car3Hinges) and, on a jamb mount, the
    ''' hinge jamb they mount on at jambHeight. gridPriced leaves the lines out of prc, since the
    ''' door grid price carries them.
    ''' </summary>
    Friend Sub setCarDoorItems(door As qeBOM, jamb As Single, ByRef prc As Double, gridPriced As Boolean)
        If CarDoorOpt = CarDoorOpts.JambMount Then
            addBomItem(door, mAtlanticPartsCalc.E_SHJ() & colorSuffixAtl(), toFT2(jamb), prc, "", "- " & Frac(jamb), gridPriced)
        End If
        addBomItem(door, carHingePart(), IIf(Car3Hinges, 3, 2), prc, "", "", gridPriced, "X")
        addBomItem(door, "M-PW", 2, prc, "", "", gridPriced, "X")
    End Sub

    ''' <summary>
    ''' What the door needs on the set-up: the poly strike at the jamb with its seals (cut to the
    ''' jamb height plus the sill gap), the door sweep, a dam for a half moon curb and the handle.
    ''' </summary>
    Friend Sub setCarStrikeItems(hw As qeBOM, jamb As Single, ByRef prc As Double, gridPriced As Boolean)
        ' The sill gap changes sign for a right-hand hinge.
        Dim SillGap As Single = IIf(DoorPanel.mHingeLocation = iLoc.iDoorRight, -dblHOutage(DoorPanel.levelL1), dblHOutage(DoorPanel.levelL1))
        addBomItem(hw, "M-P-14SJPAN", 1, prc, "", "- " & Frac(jamb + SillGap) & " w/1.5"" mag & bulb seals", gridPriced)
        addBomItem(hw, "M-SFLBSW", 2, prc, "", "- insert in Poly Strike", gridPriced)
        addBomItem(hw, "M-SFLM1.5W", 1, prc, "", "- insert in Poly Strike", gridPriced)
        addBomItem(hw, "M-P-14DS", 0.3, prc, "", "- " & Frac(DoorPanel.glassLite.panel.PanelWidth + 0.5625), gridPriced)
        If AtlCurbOpt = AtlCurbOpts.Dam Then addBomItem(hw, "E-HMT-144-" & colorSuffixAtl(), 3, prc, "", "- " & Frac(DoorPanel.pWidth), gridPriced)
        addBomItem(hw, HandlePart(optHandle), IIf(HandlePart(optHandle) = "", 0, 1), prc, "", "", gridPriced)
    End Sub

    ''' <summary>
    ''' The door's grid price: shape C14 by size and colour (as the Atlantic doors), glass, NORREVO,
    ''' walls more than 5/16 out of plumb, the third hinge and the handle.
    ''' </summary>
    Friend Function calcCarDoorGridPrice() As Single
        If Not hasCarDoor() Then Return 0
        Dim Shape As String = "C14"
        Dim price As Single = mAtlanticPartsCalc.gridDoorSize(Shape, DoorPanel)
        price += getGridPrice(Shape & "G_" & mAtlanticPartsCalc.gridGlass())
        If optNORREVO Then price += CustomerPrice("T-NORREVO-CUBE", getGridPrice("CAR_+_NORREVO"))
        If Math.Abs(dblVOutage(DoorPanel.plumbLW)) > 0.3125 Then price += getGridPrice("CAR_+_OOS")
        If Math.Abs(dblVOutage(DoorPanel.plumbRW)) > 0.3125 Then price += getGridPrice("CAR_+_OOS")
        If Car3Hinges Then price += getItemPrice(carHingePart())
        price += getItemPrice(HandlePart(optHandle))
        Return price
    End Function
#End Region

    ''' <summary>
    ''' The door lite at price "0" (the door grid price carries it), each panel lite at its Atlantic
    ''' panel grid price.
    ''' </summary>
    Private Sub setGlassItems(discount As Single)
        Dim loc As String = Customer_Location(customer)
        If hasCarDoor() Then
            DoorPanel.glassLite.gType = gTypes.HingeDoor
            mPacificPartsCalculation.setGlassItems("D", loc, DoorPanel.glassLite, discount, "0", 1)
        End If
        For Each side In {LeftPanel, RightPanel}
            For i As Integer = 0 To UBound(side)
                If side(i) Is Nothing OrElse side(i).glassLite Is Nothing OrElse side(i).glassLite.panel Is Nothing Then Continue For
                mAtlanticPartsCalc.setPanelGlassType(side(i))
                mPacificPartsCalculation.setGlassItems("P", loc, side(i).glassLite, discount, mAtlanticPartsCalc.calcPanelGridPrice(side(i)), 1)
            Next
        Next
    End Sub
End Module
