Partial Module mPacificPartsCalculation
    ' Shared by the series' parts calculations (beside mHeavyPartsCalculation's Hardware, CustGLs,
    ' hasMissingPart and addBomItem): the door assemblies, the part notices and the pricing from
    ' mPacific.NS_Parts (itemid, description, oldDesc, uom, price, internalId, ...), the grid prices
    ' (part, description, price) and the customer prices (customer, part, price).

    Public DoorAssy(2) As qeBOM
    Public ComingSoon As String = ""
    Public SupplyIssue As String = ""
    Public totPCHandle, totPCHinge, totPCClamp, totPCExt As Integer
    Public custPrice(,) As String

    Private Function partRow(ByVal part As String) As Integer
        If mPacific.NS_Parts Is Nothing Then Return -1
        For i As Integer = 0 To UBound(mPacific.NS_Parts, 1)
            If CStr(mPacific.NS_Parts(i, 0)) = part Then Return i
        Next
        Return -1
    End Function

    ''' <summary>List price of one part, 0 when it is not in NS_Parts.</summary>
    Public Function getItemPrice(ByVal part As String) As Double
        Dim i As Integer = partRow(part)
        If i < 0 Then Return 0
        Return dbl(mPacific.NS_Parts(i, 4))
    End Function

    ''' <summary>Price of a grid line (tbl_atlantic_grid), 0 when the line is missing.</summary>
    Public Function getGridPrice(ByVal part As String) As Double
        If mHybrid.GridPrices Is Nothing Then Return 0
        For i As Integer = 0 To UBound(mHybrid.GridPrices, 1)
            If mHybrid.GridPrices(i, 0) = part Then Return dbl(mHybrid.GridPrices(i, 2))
        Next
        Return 0
    End Function

    ''' <summary>The customer's own price of a part, else the given price.</summary>
    Public Function CustomerPrice(ByVal part As String, ByVal price As Double) As Double
        If custPrice Is Nothing OrElse customer Is Nothing Then Return price
        For i As Integer = 0 To UBound(custPrice, 1)
            If custPrice(i, 0) = customer(0) AndAlso custPrice(i, 1) = part Then Return dbl(custPrice(i, 2))
        Next
        Return price
    End Function

    ''' <summary>
    ''' The customer's own prices are net prices: each one is turned into the list price that gives
    ''' it after the customer's multiplier, in NS_Parts and in the grid prices.
    ''' </summary>
    Public Sub AdjustCustomerPricesToList(ByVal multiplier As Single)
        If custPrice Is Nothing OrElse customer Is Nothing OrElse multiplier = 0 Then Exit Sub
        For c As Integer = 0 To UBound(custPrice, 1)
            If custPrice(c, 0) <> customer(0) Then Continue For
            Dim list As Double = Math.Round(dbl(custPrice(c, 2)) / multiplier, 4)
            Dim i As Integer = partRow(custPrice(c, 1))
            If i >= 0 Then mPacific.NS_Parts(i, 4) = CStr(list)
            If mHybrid.GridPrices IsNot Nothing Then
                For g As Integer = 0 To UBound(mHybrid.GridPrices, 1)
                    If mHybrid.GridPrices(g, 0) = custPrice(c, 1) Then mHybrid.GridPrices(g, 2) = CStr(list)
                Next
            End If
        Next
    End Sub

    ''' <summary>Inches to feet, 2 places.</summary>
    Public Function toFT2(ByVal inches As Double) As Single
        Return Math.Round(inches / 12, 2)
    End Function

    ''' <summary>Inches to whole feet, rounded up.</summary>
    Public Function toFT0(ByVal inches As Double) As Single
        Return Math.Ceiling(Math.Round(inches / 12, 4))
    End Function

    ''' <summary>
    ''' Adds one lite as a glass assembly "TEMP-{gType}-{serial}-{n}" (gType "P" panel, "D" door, n the
    ''' door or panel number) to CustGLs and unitBOM: the glass by the square foot and its fabrication
    ''' lines. price "" prices it from those lines, otherwise price is the assembly's price ("0" when
    ''' the door's grid price carries it). location is the plant that makes the glass.
    ''' </summary>
    Public Sub setGlassItems(ByVal gType As String, ByVal location As String, ByVal lite As mShowerUnit.glsLite,
                             ByVal discount As Single, ByVal price As String, ByVal qty As Single)
        If lite Is Nothing OrElse lite.panel Is Nothing Then Exit Sub
        Dim dr As Object = lite.panel
        Dim n As Integer = 1
        For Each g As qeBOM In CustGLs
            If g.Name.StartsWith("TEMP-" & gType & "-") Then n += 1
        Next
        Dim w As Single = IIf(lite.panel.GetType Is GetType(cDrawHingeDoor) OrElse lite.panel.GetType Is GetType(cDrawPivotDoor) _
                              OrElse lite.panel.GetType Is GetType(cDrawTransom), dr.PanelWidth, dr.topWidth)
        Dim gls As New qeBOM($"TEMP-{gType}-{SerialNum}-{n}", Frac(w) & " x " & Frac(dr.PanelHeight) & " " & dr.GlassColor & " " & dr.GlassThick, discount, location, qty)
        Dim prc As Double
        ' GlsPartNumber numbers heavy glass only; thinner lites get no glass line (their grid price carries them)
        Dim glsPart As String = mHeavyPartsCalculation.GlsPartNumber(dr.GlassColor, dr.GlassThick)
        If glsPart <> "" Then addBomItem(gls, glsPart, dr.glassSqFoot, prc)
        Dim t As String = IIf(dr.GlassThick = "3/8", "T38", "T12")
        addBomItem(gls, t & "EFP", dr.polishInch, prc)
        addBomItem(gls, t & "EM", dr.miterInch, prc)
        addBomItem(gls, t & "NH", dr.hingeCount, prc)
        ' door lites hold no clamps (their draw classes have no clampCount)
        If Not (TypeOf dr Is cDrawHingeDoor OrElse TypeOf dr Is cDrawPivotDoor OrElse TypeOf dr Is cDrawBypassDoor) Then addBomItem(gls, t & "NF", dr.clampCount, prc)
        addBomItem(gls, t & "HS", dr.holeCount, prc)
        addBomItem(gls, t & "OS", dr.outOfSquare, prc)
        If mPacific.optNORREVO Then addBomItem(gls, "T-NORREVO-CUBE", 1, prc)
        ReDim Preserve CustGLs(CustGLs.Length)
        CustGLs(CustGLs.Length - 1) = gls
        If price <> "" Then prc = dbl(price)
        unitBOM.AddBom(gls, prc, lite)
    End Sub

    ''' <summary>
    ''' Groups ";"-separated cut instructions: equal ones become one "- n@ ..." entry, in the order
    ''' they first appear, e.g. "- 36;- 36;- 40" gives "- 2@ 36;- 40".
    ''' </summary>
    Public Function groupInstructions(ByVal instructions As String) As String
        Dim order As New List(Of String)
        Dim count As New Dictionary(Of String, Integer)
        For Each s As String In Split(instructions, ";")
            If count.ContainsKey(s) Then
                count(s) += 1
            Else
                order.Add(s) : count(s) = 1
            End If
        Next
        Dim out As New List(Of String)
        For Each s As String In order
            If count(s) = 1 Then
                out.Add(s)
            Else
                out.Add($"- {count(s)}@ " & If(s.StartsWith("- "), s.Substring(2), s))
            End If
        Next
        Return String.Join(";", out)
    End Function
End Module
