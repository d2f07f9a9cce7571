' Works out the cut width, height, seat and level values for each glass lite (door, transom, or
' panel on the left or right of the opening) and draws the result into a bitmap. SetGlassObject
' creates a white 400 by 625 bitmap and picks a Set*Object routine by panel type and location.
' That routine runs a deduction pass that writes the module-level gWidth, gHeight, gSeat1, gSeat2
' and glevel values, copies them into a cDraw* object, draws it and stores it on the lite. The
' side deduction passes read lMiter, rMiter, lCorner and rCorner, which only ReadLeftMiters and
' ReadRightMiters (through the *MiterConvert functions) set, so a miter read for the same panel
' has to come first. Each deduction depends on shared settings such as atTop, atWall, atBtm,
' DrType, dedOutside and the text of frmHeavy combo boxes.
Partial Module mHeavyGlassCalculation

    ''' <summary>
    ''' Miter angles in degrees for the two vertical edges of the panel being sized, clamped to 45
    ''' and signed by the panel angle. They are reset to 0 at the start of each Read*Miters call.
    ''' </summary>
    Private lMiter As Single
    Private rMiter As Single
    ''' <summary>
    ''' Corner treatment for each edge. A *MiterConvert call overwrites one of them as a side
    ''' effect, so each keeps its last value until a later convert call sets it again.
    ''' </summary>
    Private lCorner As corner
    Private rCorner As corner
    Enum corner
        noMiter
        mitered
        over
        butt
    End Enum
    Enum miterEdge
        DoorSide
        FarSide
    End Enum
    ''' <summary>
    ''' Results of the most recent deduction pass. Set*Object reads them right after that pass, so
    ''' they describe only one panel at a time.
    ''' </summary>
    Private gWidth As Single
    Private gHeight As Single
    Private gSeat1 As Single
    Private gSeat2 As Single
    Private glevel1 As Single
    Private glevel2 As Single
    Private glevel3 As Single
    ''' <summary>
    ''' Gives the panel a fresh lite object and then draws into it, replacing any lite the panel
    ''' already had.
    ''' </summary>
    Public Sub SetGlassObject(ByVal d As m3dPanel.PanelDims)
        d.glassLite = New mShowerUnit.glsLite
        SetGlassObject(d.glassLite, d)
    End Sub
    ''' <summary>
    ''' Draws the panel into a new bitmap on mp and sets mp.panel to the drawing object. If the
    ''' panel is not a door, a transom, or on the left or right, the bitmap stays plain white and
    ''' mp.panel is not set.
    ''' </summary>
    Public Sub SetGlassObject(ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
        Dim thisBrush As Brush = Brushes.White
        mp.bmp = New Bitmap(400, 625, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
        Using grf As Graphics = Graphics.FromImage(mp.bmp)
        grf.FillRectangle(thisBrush, 0, 0, 400, 625)
        ' Doors go by the shared DrType. A door whose DrType is neither Hinge nor Pivot gets no
        ' drawing object.
        If m3dPanel.isDoorPanel(d.pType) Then
            If DrType = DrTypes.Hinge Then SetHingeDoorObject(grf, mp, d)
            If DrType = DrTypes.Pivot Then SetPivotDoorObject(grf, mp, d)
        Else
            If d.pType = m3dPanel.panelTypes.Transom Then
                SetTransomObject(grf, mp, d)
            ElseIf d.pLocation = m3dPanel.iLoc.iLeft Then
                SetLeftObject(grf, mp, d)
            ElseIf d.pLocation = m3dPanel.iLoc.iRight Then
                SetRightObject(grf, mp, d)
            End If
        End If
        End Using

    End Sub
    ''' <summary>
    ''' Returns the hinge edge. It uses the first hinge when there is one. A door with no hinges
    ''' takes the edge opposite its handle.
    ''' </summary>
    Private Function thisHingeLoc(ByVal d As m3dPanel.PanelDims) As mShowerUnit.PanelEdges
        If m3dPanel.isDoorPanel(d.pType) Then
            If d.mHinges.Length > 0 Then
                Return d.mHinges(0).mHingeLocation
            Else
                If d.mHandles.mHandleLocation = mShowerUnit.PanelEdges.LeftEdge Then
                    Return mShowerUnit.PanelEdges.RightEdge
                ElseIf d.mHandles.mHandleLocation = mShowerUnit.PanelEdges.RightEdge Then
                    Return mShowerUnit.PanelEdges.LeftEdge
                End If
            End If
        Else
            If d.mHinges.Length > 0 Then
                Return d.mHinges(0).mHingeLocation
            End If
        End If
        ' Returned for a non-door with no hinges, or a hingeless door whose handle is on neither
        ' the left nor the right edge.
        Return 0
    End Function
    ''' <summary>
    ''' Sizes the transom through ApplyTransomDeducts and draws it with polished edges and a
    ''' quantity of 1.
    ''' </summary>
    Public Sub SetTransomObject(ByVal grf As Graphics, ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
        Dim i As Integer
        Dim thisPanel As New cDrawTransom
        ApplyTransomDeducts(d)

        thisPanel.Quantity = 1
        thisPanel.GlassThick = mShowerUnit.Frac(d.pThick)
        thisPanel.GlassColor = d.pGlColor
        thisPanel.EdgeWork = mShowerUnit.edgeWork.Polished
        thisPanel.HingeLocation = thisHingeLoc(d)
        thisPanel.PanelWidth = gWidth
        thisPanel.PanelHeight = gHeight

        ' Every hardware item's offset on d is overwritten with half the deducted height, rounded
        ' by RoundUp16, so earlier offsets are lost. An empty array gives UBound -1, and the loop
        ' body does not run.
        For i = 0 To UBound(d.mHardware)
            With d.mHardware(i)
                .mHardwareOffset = mShowerUnit.RoundUp16(thisPanel.PanelHeight / 2, False)
                thisPanel.AddHardwareFab(.mHardwareType, .mHardwareLocation, .mOffsetFrom, .mHardwareOffset, .mFabDetail)
            End With
        Next

        thisPanel.DrawPanel(grf)
        mp.panel = thisPanel
    End Sub
    Private Function transomWidthDeduct() As Single
        Return mShowerUnit.Decm("1/4")
    End Function
    ''' <summary>
    ''' The base deduction of 1/4 always applies. A header top adds 1 1/4 for an operable transom or
    ''' 11/16 for a fixed one. A clamp, clip or Hi top adds 1/8 whatever the transom type.
    ''' </summary>
    Private Function transomHeightDeduct() As Single
        Dim d As Single
        d = mShowerUnit.Decm("1/4")
        If frmHeavy.cmbTransom.Text = "Operable Transom" AndAlso atTop = m3dPanel.PanelStyles.Header Then d += mShowerUnit.Decm("1 1/4")
        If frmHeavy.cmbTransom.Text = "Fixed Transom" AndAlso atTop = m3dPanel.PanelStyles.Header Then d += mShowerUnit.Decm("11/16")
        If atTop = m3dPanel.PanelStyles.Clamp OrElse atTop = m3dPanel.PanelStyles.Clip OrElse atTop = m3dPanel.PanelStyles.Hi Then d += mShowerUnit.Decm("1/8")
        Return d
    End Function
    ''' <summary>
    ''' Width is pTransW less 1/4 and the corner allowance t1. Height is pTransH less
    ''' transomHeightDeduct. Only the first panel on each side counts toward t1.
    ''' </summary>
    Private Sub ApplyTransomDeducts(ByVal d As m3dPanel.PanelDims)
        Dim t1 As Single
        gWidth = d.pTransW - transomWidthDeduct()
        gHeight = d.pTransH - transomHeightDeduct()
        ' A square (90 degree) neighbour adds its Overlap and an angled one adds its miterAdd,
        ' each based on the neighbour's own thickness. For example, a half-inch left panel at 90
        ' adds 0.25, and a half-inch right panel at 135 adds 0.1875, giving 0.4375.
        If Not LeftPanel(0) Is Nothing AndAlso LeftPanel(0).pAngle = 90 Then
            t1 = t1 + Overlap(LeftPanel(0).pThick = 0.5)
        ElseIf Not LeftPanel(0) Is Nothing AndAlso Not LeftPanel(0).pAngle = 90 Then
            t1 = t1 + miterAdd(LeftPanel(0).pAngle, LeftPanel(0).pThick = 0.5)
        End If

        If Not RightPanel(0) Is Nothing AndAlso RightPanel(0).pAngle = 90 Then
            t1 = t1 + Overlap(RightPanel(0).pThick = 0.5)
        ElseIf Not RightPanel(0) Is Nothing AndAlso Not RightPanel(0).pAngle = 90 Then
            t1 = t1 + miterAdd(RightPanel(0).pAngle, RightPanel(0).pThick = 0.5)
        End If
        ' With outside deduction the allowance is doubled, so the example above becomes 0.875.
        If dedOutside Then t1 = t1 * 2
        gWidth = gWidth - t1
    End Sub
    ''' <summary>
    ''' Sizes a hinged door through ApplyDoorDeducts, copies the out-of-plumb and level readings and
    ''' the hinge list, lets DoorHandle add the handle, and then draws it.
    ''' </summary>
    Public Sub SetHingeDoorObject(ByVal grf As Graphics, ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
        Dim i As Integer
        Dim thisDoor As New cDrawHingeDoor
        ApplyDoorDeducts(d)

        thisDoor.Quantity = 1
        thisDoor.GlassThick = mShowerUnit.Frac(d.pThick)
        thisDoor.GlassColor = d.pGlColor
        thisDoor.EdgeWork = mShowerUnit.edgeWork.Polished
        thisDoor.HingeLocation = thisHingeLoc(d)
        thisDoor.PanelWidth = gWidth
        thisDoor.PanelHeight = gHeight
        ' Each taper height is the measured plumb depth less the full door bottom deduction, so it
        ' is measured from the bottom edge of the cut glass.
        thisDoor.PlumbL = mShowerUnit.dblVOutage(d.plumbLW)
        thisDoor.TaperHL = d.plumbLD - doorBottomDeduct()
        thisDoor.TaperTL = d.plumbLS
        thisDoor.PlumbR = mShowerUnit.dblVOutage(d.plumbRW)
        thisDoor.TaperHR = d.plumbRD - doorBottomDeduct()
        thisDoor.TaperTR = d.plumbRS
        thisDoor.LevelBtm = mShowerUnit.dblHOutage(d.levelL1)
        ' Hinge offsets are passed through as entered. Unlike transom hardware, they are not
        ' recomputed.
        For i = 0 To UBound(d.mHinges)
            With d.mHinges(i)
                Dim hingeLoc As Single = .mHingeOffset
                thisDoor.AddHingeFab(.mHingeType, .mHingeLocation, .mOffsetFrom, hingeLoc, .mFabDetail)
            End With
        Next
        DoorHandle(thisDoor, d)
        thisDoor.DrawPanel(grf)
        ' StockDoor and StockDoorPart are copied from the door to the shared fields after drawing.
        StockDoor = thisDoor.StockDoor
        StockDoorPart = thisDoor.StockDoorPart
        mp.panel = thisDoor
    End Sub
    ''' <summary>
    ''' Same steps as SetHingeDoorObject but with a pivot door drawing. Its bottom deduction is 1/16
    ''' larger because doorBottomDeduct checks DrType.
    ''' </summary>
    Public Sub SetPivotDoorObject(ByVal grf As Graphics, ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
        Dim i As Integer
        Dim thisDoor As New cDrawPivotDoor
        ApplyDoorDeducts(d)

        thisDoor.Quantity = 1
        thisDoor.GlassThick = mShowerUnit.Frac(d.pThick)
        thisDoor.GlassColor = d.pGlColor
        thisDoor.EdgeWork = mShowerUnit.edgeWork.Polished
        thisDoor.HingeLocation = thisHingeLoc(d)
        thisDoor.PanelWidth = gWidth
        thisDoor.PanelHeight = gHeight
        thisDoor.PlumbL = mShowerUnit.dblVOutage(d.plumbLW)
        thisDoor.TaperHL = d.plumbLD - doorBottomDeduct()
        thisDoor.TaperTL = d.plumbLS
        thisDoor.PlumbR = mShowerUnit.dblVOutage(d.plumbRW)
        thisDoor.TaperHR = d.plumbRD - doorBottomDeduct()
        thisDoor.TaperTR = d.plumbRS
        thisDoor.LevelBtm = mShowerUnit.dblHOutage(d.levelL1)
        For i = 0 To UBound(d.mHinges)
            With d.mHinges(i)
                Dim hingeLoc As Single = .mHingeOffset
                thisDoor.AddHingeFab(.mHingeType, .mHingeLocation, .mOffsetFrom, hingeLoc, .mFabDetail)
            End With
        Next
        DoorHandle(thisDoor, d)
        thisDoor.DrawPanel(grf)
        StockDoor = thisDoor.StockDoor
        StockDoorPart = thisDoor.StockDoorPart
        mp.panel = thisDoor
    End Sub
    ''' <summary>
    ''' Picks the hinge-side deduction from the back plate choice on the form. Jamb Mount is the
    ''' full-plate value plus 1/4. Text matching none of the five choices leaves the result at 0.
    ''' </summary>
    Private Function doorHingeDeduct() As Single
        Dim bp As String
        bp = frmHeavy.cmbBackPlate.Text
        If bp = "Full Plate" Then doorHingeDeduct = mShowerUnit.Decm(dedFB)
        If bp = "Short Plate" Then doorHingeDeduct = mShowerUnit.Decm(dedSB)
        If bp = "Offset Plate" Then doorHingeDeduct = mShowerUnit.Decm(dedOB)
        If bp = "Jamb Mount" Then doorHingeDeduct = mShowerUnit.Decm(dedFB) + mShowerUnit.Decm("1/4")
        If bp = "GTC" Then doorHingeDeduct = mShowerUnit.Decm(dedPV)
    End Function
    ''' <summary>
    ''' The strike-side deduction always includes dedStr. It adds dedSL when the door striker option
    ''' is on and dedHS when the hinge seal option is on.
    ''' </summary>
    Private Function doorStrikeDeduct() As Single
        Dim s As Single
        s = mShowerUnit.Decm(dedStr)
        If optDoorStriker Then s = s + mShowerUnit.Decm(dedSL)
        If optHingeSeal Then s = s + mShowerUnit.Decm(dedHS)
        Return s
    End Function
    Public Function doorWidthDeduct() As Single
        Return doorHingeDeduct() + doorStrikeDeduct()
    End Function
    ''' <summary>
    ''' Shared by the door height and the door taper heights. It is the base value, plus 1/16 for
    ''' pivot doors, plus the sweep and dam allowances when those options are included.
    ''' </summary>
    Public Function doorBottomDeduct() As Single
        Dim b As Single
        b = mShowerUnit.Decm(dedBtm)
        If DrType = DrTypes.Pivot Then b = b + mShowerUnit.Decm("1/16")
        If optDoorSweep = "Include Sweep" Then b = b + mShowerUnit.Decm(dedSW)
        If optDoorDam = "Include Dam" Then b = b + mShowerUnit.Decm(dedDD)
        Return b
    End Function
    ''' <summary>
    ''' Nonzero only when the door height equals the unit height exactly. A header adds 1 1/2 for
    ''' either door type. A clamp, clip or Hi top adds dedTop for hinged doors or 3/8 for pivot
    ''' doors. A door shorter than the unit gets 0.
    ''' </summary>
    Public Function doorTopDeduct(ByVal doorHt As Double, ByVal unitHt As Double) As Single
        Dim t As Single = 0
        If doorHt = unitHt Then
            If atTop = m3dPanel.PanelStyles.Header Then t = t + mShowerUnit.Decm("1 1/2")
            If DrType = DrTypes.Hinge Then
                If atTop = m3dPanel.PanelStyles.Clamp OrElse atTop = m3dPanel.PanelStyles.Clip OrElse atTop = m3dPanel.PanelStyles.Hi Then t = t + mShowerUnit.Decm(dedTop)
            ElseIf DrType = DrTypes.Pivot Then
                If atTop = m3dPanel.PanelStyles.Clamp OrElse atTop = m3dPanel.PanelStyles.Clip OrElse atTop = m3dPanel.PanelStyles.Hi Then t = t + mShowerUnit.Decm("3/8")
            End If
        End If
        Return t
    End Function
    ''' <summary>
    ''' Takes the heights from the panel's DoorHeight and uHeight.
    ''' </summary>
    Public Function doorTopDeduct(ByVal d As m3dPanel.PanelDims) As Single
        Return doorTopDeduct(d.DoorHeight, d.uHeight)
    End Function
    ''' <summary>
    ''' The total vertical deduction is bottom plus top, and both depend on the same shared
    ''' settings.
    ''' </summary>
    Public Function doorHeightDeduct(ByVal doorHt As Double, ByVal unitHt As Double) As Single
        Return doorBottomDeduct() + doorTopDeduct(doorHt, unitHt)
    End Function
    Public Function doorHeightDeduct(ByVal d As m3dPanel.PanelDims) As Single
        Return doorBottomDeduct() + doorTopDeduct(d)
    End Function
    ''' <summary>
    ''' Door width starts from pWidth. Only square (90 degree) first panels add their overlap here,
    ''' and miters are ignored, unlike the transom pass.
    ''' </summary>
    Private Sub ApplyDoorDeducts(ByVal d As m3dPanel.PanelDims)
        Dim t1 As Single = 0
        If Not LeftPanel(0) Is Nothing AndAlso LeftPanel(0).pAngle = 90 Then
            t1 = t1 + Overlap(LeftPanel(0).pThick = 0.5)
        End If
        If Not RightPanel(0) Is Nothing AndAlso RightPanel(0).pAngle = 90 Then
            t1 = t1 + Overlap(RightPanel(0).pThick = 0.5)
        End If
        If dedOutside Then t1 = t1 * 2

        ' When a full-height inline panel exists the door keeps its whole width. In that case
        ' ApplyLeftDeducts or ApplyRightDeducts takes doorWidthDeduct off the inline panel at
        ' index 0 instead.
        If hasFullHeightInline() Then
            gWidth = d.pWidth
        Else
            gWidth = d.pWidth - doorWidthDeduct()
            gWidth = gWidth - t1
        End If
        gHeight = d.pHeight - doorHeightDeduct(d)
    End Sub
    ''' <summary>
    ''' The wall-side deduction follows the wall style. Any other style returns the default 0.
    ''' </summary>
    Public Function panelWallDeduct() As Single
        If atWall = m3dPanel.PanelStyles.Clamp Then
            Return mShowerUnit.Decm(dedWCL)
        ElseIf atWall = m3dPanel.PanelStyles.Clip Then
            Return mShowerUnit.Decm(dedWCP)
        ElseIf atWall = m3dPanel.PanelStyles.Hi Then
            Return mShowerUnit.Decm(dedWHI)
        ElseIf atWall = m3dPanel.PanelStyles.Low Then
            Return mShowerUnit.Decm(dedWLO)
        ElseIf atWall = m3dPanel.PanelStyles.none Then
            Return mShowerUnit.Decm(dedWNO)
        End If
    End Function
    ''' <summary>
    ''' The bottom deduction follows the bottom style. It is used for the glass height, the seat
    ''' shift on notched panels and the plain-panel taper height.
    ''' </summary>
    Public Function panelBottomDeduct() As Single
        If atBtm = m3dPanel.PanelStyles.Clamp Then
            Return mShowerUnit.Decm(dedBCL)
        ElseIf atBtm = m3dPanel.PanelStyles.Clip Then
            Return mShowerUnit.Decm(dedBCP)
        ElseIf atBtm = m3dPanel.PanelStyles.Hi Then
            Return mShowerUnit.Decm(dedBHI)
        ElseIf atBtm = m3dPanel.PanelStyles.Low Then
            Return mShowerUnit.Decm(dedBLO)
        ElseIf atBtm = m3dPanel.PanelStyles.none Then
            Return mShowerUnit.Decm(dedBNO)
        End If

    End Function
    ''' <summary>
    ''' Top deduction: header gives 11/16, and clamp, clip and Hi use their constants. Low, none and
    ''' any other style fall through to 0.
    ''' </summary>
    Public Function panelTopDeduct() As Single
        If atTop = m3dPanel.PanelStyles.Header Then
            Return mShowerUnit.Decm("11/16")
        ElseIf atTop = m3dPanel.PanelStyles.Clamp Then
            Return mShowerUnit.Decm(dedTCL)
        ElseIf atTop = m3dPanel.PanelStyles.Clip Then
            Return mShowerUnit.Decm(dedTCP)
        ElseIf atTop = m3dPanel.PanelStyles.Hi Then
            Return mShowerUnit.Decm(dedTHI)
        End If
    End Function
    ''' <summary>
    ''' Allowance added for a mitered edge, chosen by the size of the angle, so the sign does not
    ''' matter. Half-inch glass gets 3/16 from 35 degrees up, 1/8 from 20, otherwise 1/16. Other
    ''' glass gets 1/8, 1/16 or 0. For example, a half-inch panel with a 22.5 degree miter gets
    ''' 0.125.
    ''' </summary>
    Public Function miterAdd(ByVal mval As Single, ByVal isHalf As Boolean) As Single
        Dim ma As Single = 0
        If Math.Abs(mval) >= 35 Then
            If isHalf Then
                ma = 0.1875
            Else
                ma = 0.125
            End If
        ElseIf Math.Abs(mval) >= 20 Then
            If isHalf Then
                ma = 0.125
            Else
                ma = 0.0625
            End If
        Else
            If isHalf Then ma = 0.0625
        End If
        Return ma
    End Function
    ''' <summary>
    ''' Overlap allowance at a square corner: 0.25 for half-inch glass, otherwise 0.1875.
    ''' </summary>
    Private Function Overlap(ByVal isHalf As Boolean) As Single
        Dim ov As Single = 0
        If isHalf Then
            ov = 0.25
        Else
            ov = 0.1875
        End If
        Return ov
    End Function
    ''' <summary>
    ''' thisPanel is Object, so its properties are bound at run time. Each cDrawLeft* class needs
    ''' members with these exact names.
    ''' </summary>
    Public Sub SetLeftObject(ByVal grf As Graphics, ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
        Dim thisPanel As Object
        If m3dPanel.isDoubleNotch(d.pType) Then
            thisPanel = New cDrawLeftDbl
            SetLeftPanelCommon(thisPanel, d)
            ' The values that remain are the shared gSeat1 and gSeat2, which hold the results of
            ' the last deduction pass.
            thisPanel.Seat1 = d.pSeat1
            thisPanel.Seat1 = gSeat1
            thisPanel.Seat2 = d.pSeat2
            thisPanel.Seat2 = gSeat2
            thisPanel.Rise1 = d.pRise1
            thisPanel.Rise2 = d.pRise2
            thisPanel.LevelSeat1 = mShowerUnit.dblHOutage(d.levelL2)
            thisPanel.LevelSeat2 = mShowerUnit.dblHOutage(d.levelL3)
            thisPanel.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)
            thisPanel.PlumbRise2 = mShowerUnit.dblVOutage(d.plumbR2)
        ElseIf m3dPanel.isNotchPanel(d.pType) Then
            thisPanel = New cDrawLeftNch
            SetLeftPanelCommon(thisPanel, d)
            thisPanel.Seat1 = gSeat1
            thisPanel.Rise1 = d.pRise1
            ' glevel2 already holds the converted levelL2, or levelL3 for a buttress panel, from
            ' the last deduction pass.
            thisPanel.LevelSeat1 = glevel2
            thisPanel.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)
        Else
            thisPanel = New cDrawLeftPnl
            SetLeftPanelCommon(thisPanel, d)
            ' Measured from the bottom of the glass, like the door tapers, but using the panel
            ' bottom deduction.
            thisPanel.TaperHl = d.plumbLD - panelBottomDeduct()
            thisPanel.TaperTl = d.plumbLS
        End If
        thisPanel.DrawPanel(grf)
        mp.panel = thisPanel
    End Sub
    ''' <summary>
    ''' Computes the glass size for a left-side panel from the miter state set by ReadLeftMiters. s1
    ''' and s2 are the edge allowances, lDeduct is the wall deduction, and the results go into the
    ''' shared g* fields.
    ''' </summary>
    Private Sub ApplyLeftDeducts(ByVal d As m3dPanel.PanelDims)
        Dim index As Integer
        Dim a1 As Single
        Dim nextD As Single
        Dim lDeduct As Single = 0
        Dim s1 As Single = 0
        Dim s2 As Single = 0
        Dim r1 As Single = 0
        Dim topDeduct As Single = 0
        Dim seatDeduct As Single = 0
        Dim isHalf As Boolean = d.pThick = 0.5

        index = d.pIndex
        a1 = Math.Abs(d.pAngle)
        ' nextD stays 0 when there is no next panel. The square-corner tests on s2 then fail, so a
        ' stale rCorner has no effect.
        If index < 2 Then
            If Not LeftPanel(index + 1) Is Nothing Then
                nextD = Math.Abs(LeftPanel(index + 1).pAngle)
            End If
        End If
        ' The wall deduction applies to the last panel before the wall, or to a level panel that a
        ' buttress panel follows.
        If d.lastPanelLeft AndAlso LeftPanel(index + 1) Is Nothing Then
            lDeduct = panelWallDeduct()
        ElseIf isLevelPanel(LeftPanel(index).pType) AndAlso Not LeftPanel(index + 1) Is Nothing AndAlso isButtressPanel(LeftPanel(index + 1).pType) Then
            lDeduct = panelWallDeduct()
        End If

        ''Left Side
        If index < 2 Then
            ' Only a square edge with no miter gets an overlap adjustment: plus for over, minus
            ' for butt. A mitered edge adds miterAdd instead.
            If lMiter = 0 AndAlso a1 = 90 AndAlso lCorner = corner.over Then s1 = s1 + Overlap(isHalf)
            If lMiter = 0 AndAlso a1 = 90 AndAlso lCorner = corner.butt Then s1 = s1 - Overlap(isHalf)
            If Not lMiter = 0 Then s1 = s1 + miterAdd(lMiter, isHalf)
            ''Right Side
            If rMiter = 0 AndAlso nextD = 90 AndAlso rCorner = corner.over Then s2 = s2 + Overlap(isHalf)
            If rMiter = 0 AndAlso nextD = 90 AndAlso rCorner = corner.butt Then s2 = s2 - Overlap(isHalf)
            If Not rMiter = 0 Then s2 = s2 + miterAdd(rMiter, isHalf)
        ElseIf index = 2 Then
            If lMiter = 0 AndAlso a1 = 90 AndAlso lCorner = corner.over Then s1 = s1 + Overlap(isHalf)
            If lMiter = 0 AndAlso a1 = 90 AndAlso lCorner = corner.butt Then s1 = s1 - Overlap(isHalf)
            If Not lMiter = 0 Then s1 = s1 + miterAdd(lMiter, isHalf)
        End If
        ' Outside deduction moves a nonzero allowance down by one more overlap or miter amount.
        ' For example, a half-inch over corner goes from 0.25 to 0, and a butt corner goes from
        ' -0.25 to -0.5.
        If dedOutside AndAlso a1 = 90 Then s1 += IIf(Not s1 = 0, -Overlap(isHalf), 0)
        If dedOutside AndAlso nextD = 90 Then s2 += IIf(Not s2 = 0, -Overlap(isHalf), 0)
        If dedOutside AndAlso Not lMiter = 0 Then s1 += IIf(Not s1 = 0, -miterAdd(lMiter, isHalf), 0)
        If dedOutside AndAlso Not rMiter = 0 Then s2 += IIf(Not s2 = 0, -miterAdd(rMiter, isHalf), 0)

        ' The same bottom deduction serves both the glass height (r1) and the seat shift on
        ' notched panels.
        r1 = panelBottomDeduct()
        seatDeduct = panelBottomDeduct()
        topDeduct = panelTopDeduct()

        ' A buttress panel is sized from its first seat, and its remaining seat and levels shift
        ' down by one. gSeat2 and glevel3 keep the values from the previous pass.
        If isButtressPanel(d.pType) Then
            gWidth = d.pSeat1
            gSeat1 = d.pSeat2
            glevel1 = mShowerUnit.dblHOutage(d.levelL2)
            glevel2 = mShowerUnit.dblHOutage(d.levelL3)
        Else
            gWidth = d.pWidth
            gSeat1 = d.pSeat1
            gSeat2 = d.pSeat2
            glevel1 = mShowerUnit.dblHOutage(d.levelL1)
            glevel2 = mShowerUnit.dblHOutage(d.levelL2)
            glevel3 = mShowerUnit.dblHOutage(d.levelL3)
        End If

        ' On notched panels, seatDeduct and s2 move from the width onto the seat. The wall
        ' deduction comes off the seat instead of the overall width.
        If isDoubleNotch(d.pType) Then
            gWidth = s1 + gWidth - seatDeduct
            gSeat2 = gSeat2 + s2 + seatDeduct - lDeduct
        ElseIf isNotchPanel(d.pType) Then
            gWidth = s1 + gWidth - seatDeduct
            gSeat1 = gSeat1 + s2 + seatDeduct - lDeduct
        Else
            gWidth = s1 + gWidth + s2 - lDeduct
        End If

        ' The first panel, when it is a full-height inline panel, takes the door width deduction.
        ' It takes half, rounded by RoundUp16, when the right side is also full-height inline, and
        ' the full amount plus the neighbour's overlap when the right side starts with a square
        ' level panel.
        If index = 0 And isFullheightInline(d.pAngle, d.pType) Then
            If RightPanel(0) Is Nothing Then
                gWidth = gWidth - doorWidthDeduct()
            ElseIf isFullheightInline(RightPanel(0).pAngle, RightPanel(0).pType) Then
                gWidth = gWidth - mShowerUnit.RoundUp16(doorWidthDeduct() / 2, False)
            ElseIf RightPanel(0).pAngle = 90 And isLevelPanel(RightPanel(0).pType) Then
                gWidth = gWidth - doorWidthDeduct() - Overlap(RightPanel(0).pThick = 0.5)
            Else
                gWidth = gWidth - doorWidthDeduct()
            End If
        End If
        ' The height deductions do not depend on the miters, the corners or the panel index.
        gHeight = d.pHeight - r1 - topDeduct
    End Sub
    ''' <summary>
    ''' Fills lMiter, rMiter, lCorner and rCorner for a left-side panel. rMiter comes from this
    ''' panel's own setting and lMiter from the next panel's, each limited to 45 degrees and made
    ''' negative when that panel's angle is negative.
    ''' </summary>
    Private Sub ReadLeftMiters(ByVal d As m3dPanel.PanelDims)
        Dim index As Integer
        Dim a1 As Single
        Dim a2 As Single

        index = d.pIndex
        lMiter = 0
        rMiter = 0
        a1 = Math.Abs(d.pAngle)
        rMiter = LeftMiterConvert(index, a1, miterEdge.DoorSide)
        If rMiter > 45 Then rMiter = 45
        If LeftPanel(index).pAngle < 0 Then rMiter = rMiter * -1

        ' Without a next panel, lMiter stays 0 and rCorner keeps its previous value.
        If index < 2 Then
            If Not LeftPanel(index + 1) Is Nothing Then
                a2 = Math.Abs(LeftPanel(index + 1).pAngle)
                lMiter = LeftMiterConvert(index + 1, a2, miterEdge.FarSide)
                If lMiter > 45 Then lMiter = 45
                If LeftPanel(index + 1).pAngle < 0 Then lMiter = lMiter * -1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns a panel's miter setting into an angle and records the corner type. The door side
    ''' writes lCorner and the far side writes rCorner. Settings with no miter return 0.
    ''' </summary>
    Private Function LeftMiterConvert(ByVal index As Integer, ByVal post As Single, ByVal side As miterEdge) As Single
        Dim t As Single
        Dim d1 As Integer

        Try
            ' On the door side, Front Over maps to butt and Front Butt maps to over, the reverse
            ' of the far side. Fully Miter Prev Panel leaves this edge unmitered.
            If side = miterEdge.DoorSide Then
                If LeftPanel(index).sMiter = "" Then
                    lCorner = corner.noMiter
                    t = 0
                    Exit Function
                ElseIf LeftPanel(index).sMiter = "No Miter Front Over" Then
                    lCorner = corner.butt
                    t = 0
                    Exit Function
                ElseIf LeftPanel(index).sMiter = "No Miter Front Butt" Then
                    lCorner = corner.over
                    t = 0
                    Exit Function
                ElseIf LeftPanel(index).sMiter = "Split Between Panels" Then
                    lCorner = corner.mitered
                    d1 = 2
                End If
                If LeftPanel(index).sMiter = "Fully Miter Prev Panel" Then
                    lCorner = corner.noMiter
                    t = 0
                    Exit Function
                ElseIf LeftPanel(index).sMiter = "Fully Miter This Panel" Then
                    lCorner = corner.mitered
                    d1 = 1
                End If
            ElseIf side = miterEdge.FarSide Then
                If LeftPanel(index).sMiter = "" Then
                    rCorner = corner.noMiter
                    t = 0
                    Exit Function
                ElseIf LeftPanel(index).sMiter = "No Miter Front Over" Then
                    rCorner = corner.over
                    t = 0
                    Exit Function
                ElseIf LeftPanel(index).sMiter = "No Miter Front Butt" Then
                    rCorner = corner.butt
                    t = 0
                    Exit Function
                ElseIf LeftPanel(index).sMiter = "Split Between Panels" Then
                    rCorner = corner.mitered
                    d1 = 2
                End If
                If LeftPanel(index).sMiter = "Fully Miter Prev Panel" Then
                    rCorner = corner.mitered
                    d1 = 1
                End If
                If LeftPanel(index).sMiter = "Fully Miter This Panel" Then
                    rCorner = corner.noMiter
                    t = 0
                    Exit Function
                End If
            End If
            ' Splitting halves the angle left over from 180. For example, a post of 135 gives 22.5
            ' when split and 45 when mitered fully. A post of 90 mitered fully gives 90, which the
            ' caller limits to 45.
            t = (180 - post) / d1
        Catch ex As Exception

        End Try
        Return t
    End Function
    ''' <summary>
    ''' Mirror of SetLeftObject using the cDrawRight* classes and the right-hand taper readings.
    ''' </summary>
    Public Sub SetRightObject(ByVal grf As Graphics, ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
        Dim thisPanel As Object
        If m3dPanel.isDoubleNotch(d.pType) Then
            thisPanel = New cDrawRightDbl
            SetRightPanelCommon(thisPanel, d)
            thisPanel.Seat1 = d.pSeat1
            thisPanel.Seat1 = gSeat1
            thisPanel.Seat2 = d.pSeat2
            thisPanel.Seat2 = gSeat2
            thisPanel.Rise1 = d.pRise1
            thisPanel.Rise2 = d.pRise2
            thisPanel.LevelSeat1 = mShowerUnit.dblHOutage(d.levelL2)
            thisPanel.LevelSeat2 = mShowerUnit.dblHOutage(d.levelL3)
            thisPanel.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)
            thisPanel.PlumbRise2 = mShowerUnit.dblVOutage(d.plumbR2)
        ElseIf m3dPanel.isNotchPanel(d.pType) Then
            thisPanel = New cDrawRightNch
            SetRightPanelCommon(thisPanel, d)
            thisPanel.Seat1 = gSeat1
            thisPanel.Rise1 = d.pRise1
            thisPanel.LevelSeat1 = glevel2
            thisPanel.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)

        Else
            thisPanel = New cDrawRightPnl
            SetRightPanelCommon(thisPanel, d)
            thisPanel.TaperHR = d.plumbRD - panelBottomDeduct()
            thisPanel.TaperTR = d.plumbRS
        End If
        thisPanel.DrawPanel(grf)
        mp.panel = thisPanel
    End Sub
    ''' <summary>
    ''' Mirror of ApplyLeftDeducts for right-side panels. It uses RightPanel and checks LeftPanel(0)
    ''' for the full-height inline split.
    ''' </summary>
    Private Sub ApplyRightDeducts(ByVal d As m3dPanel.PanelDims)
        Dim index As Integer
        Dim a1 As Single
        Dim nextD As Single
        Dim lDeduct As Single
        Dim s1 As Single = 0
        Dim s2 As Single = 0
        Dim r1 As Single
        Dim topDeduct As Single
        Dim seatDeduct As Single
        Dim isHalf As Boolean = d.pThick = 0.5

        index = d.pIndex
        a1 = Math.Abs(d.pAngle)
        If index < 2 Then
            If Not RightPanel(index + 1) Is Nothing Then
                nextD = Math.Abs(RightPanel(index + 1).pAngle)
            End If
        End If
        If d.lastPanelRight AndAlso RightPanel(index + 1) Is Nothing Then
            lDeduct = panelWallDeduct()
        ElseIf isLevelPanel(RightPanel(index).pType) AndAlso Not RightPanel(index + 1) Is Nothing AndAlso isButtressPanel(RightPanel(index + 1).pType) Then
            lDeduct = panelWallDeduct()
        End If

        ''Left Side
        If index < 2 Then
            If lMiter = 0 AndAlso a1 = 90 AndAlso lCorner = corner.over Then s1 = s1 + Overlap(isHalf)
            If lMiter = 0 AndAlso a1 = 90 AndAlso lCorner = corner.butt Then s1 = s1 - Overlap(isHalf)
            If Not lMiter = 0 Then s1 = s1 + miterAdd(lMiter, isHalf)

            ''Right Side
            If rMiter = 0 AndAlso nextD = 90 AndAlso rCorner = corner.over Then s2 = s2 + Overlap(isHalf)
            If rMiter = 0 AndAlso nextD = 90 AndAlso rCorner = corner.butt Then s2 = s2 - Overlap(isHalf)
            If Not rMiter = 0 Then s2 = s2 + miterAdd(rMiter, isHalf)

        ElseIf index = 2 Then
            If lMiter = 0 AndAlso a1 = 90 AndAlso lCorner = corner.over Then s1 = s1 + Overlap(isHalf)
            If lMiter = 0 AndAlso a1 = 90 AndAlso lCorner = corner.butt Then s1 = s1 - Overlap(isHalf)
            If Not lMiter = 0 Then s1 = s1 + miterAdd(lMiter, isHalf)
        End If
        If dedOutside AndAlso a1 = 90 Then s1 += IIf(Not s1 = 0, -Overlap(isHalf), 0)
        If dedOutside AndAlso nextD = 90 Then s2 += IIf(Not s2 = 0, -Overlap(isHalf), 0)
        If dedOutside AndAlso Not lMiter = 0 Then s1 += IIf(Not s1 = 0, -miterAdd(lMiter, isHalf), 0)
        If dedOutside AndAlso Not rMiter = 0 Then s2 += IIf(Not s2 = 0, -miterAdd(rMiter, isHalf), 0)
        r1 = panelBottomDeduct()
        seatDeduct = panelBottomDeduct()
        topDeduct = panelTopDeduct()

        If isButtressPanel(d.pType) Then
            gWidth = d.pSeat1
            gSeat1 = d.pSeat2
            glevel1 = mShowerUnit.dblHOutage(d.levelL2)
            glevel2 = mShowerUnit.dblHOutage(d.levelL3)
        Else
            gWidth = d.pWidth
            gSeat1 = d.pSeat1
            gSeat2 = d.pSeat2
            glevel1 = mShowerUnit.dblHOutage(d.levelL1)
            glevel2 = mShowerUnit.dblHOutage(d.levelL2)
            glevel3 = mShowerUnit.dblHOutage(d.levelL3)
        End If

        ' On the right side, notched panels put s2 into the width and s1 onto the seat, the
        ' reverse of the left side.
        If isDoubleNotch(d.pType) Then
            gWidth = s2 + gWidth - seatDeduct
            gSeat2 = gSeat2 + s1 + seatDeduct - lDeduct
        ElseIf isNotchPanel(d.pType) Then
            gWidth = s2 + gWidth - seatDeduct
            gSeat1 = gSeat1 + s1 + seatDeduct - lDeduct
        Else
            gWidth = s1 + gWidth + s2 - lDeduct
        End If
        ' Same door-width split as the left side, judged against the first left panel.
        If index = 0 And isFullheightInline(d.pAngle, d.pType) Then
            If LeftPanel(0) Is Nothing Then
                gWidth = gWidth - doorWidthDeduct()
            ElseIf isFullheightInline(LeftPanel(0).pAngle, LeftPanel(0).pType) Then
                gWidth = gWidth - mShowerUnit.RoundUp16(doorWidthDeduct() / 2, False)
            ElseIf LeftPanel(0).pAngle = 90 And isLevelPanel(LeftPanel(0).pType) Then
                gWidth = gWidth - doorWidthDeduct() - Overlap(LeftPanel(0).pThick = 0.5)
            Else
                gWidth = gWidth - doorWidthDeduct()
            End If
        End If
        gHeight = d.pHeight - r1 - topDeduct
    End Sub
    ''' <summary>
    ''' Fills the miter state for a right-side panel. Here this panel's own setting sets lMiter and
    ''' lCorner, and the next panel's setting sets rMiter and rCorner.
    ''' </summary>
    Private Sub ReadRightMiters(ByVal d As m3dPanel.PanelDims)
        Dim index As Integer
        Dim a1 As Single
        Dim a2 As Single

        index = d.pIndex
        lMiter = 0
        rMiter = 0
        a1 = Math.Abs(d.pAngle)
        lMiter = RightMiterConvert(index, a1, miterEdge.DoorSide)
        If lMiter > 45 Then lMiter = 45
        If RightPanel(index).pAngle < 0 Then lMiter = lMiter * -1

        If index < 2 Then
            If Not RightPanel(index + 1) Is Nothing Then
                a2 = Math.Abs(RightPanel(index + 1).pAngle)
                rMiter = RightMiterConvert(index + 1, a2, miterEdge.FarSide)
                If rMiter > 45 Then rMiter = 45
                If RightPanel(index + 1).pAngle < 0 Then rMiter = rMiter * -1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same mapping as LeftMiterConvert, applied to RightPanel.
    ''' </summary>
    Private Function RightMiterConvert(ByVal index As Integer, ByVal post As Single, ByVal side As miterEdge) As Single
        Dim t As Single
        Dim d1 As Integer

        Try
            If side = miterEdge.DoorSide Then
                If RightPanel(index).sMiter = "" Then
                    lCorner = corner.noMiter
                    t = 0
                    Exit Function
                ElseIf RightPanel(index).sMiter = "No Miter Front Over" Then
                    lCorner = corner.butt
                    t = 0
                    Exit Function
                ElseIf RightPanel(index).sMiter = "No Miter Front Butt" Then
                    lCorner = corner.over
                    t = 0
                    Exit Function
                ElseIf RightPanel(index).sMiter = "Split Between Panels" Then
                    lCorner = corner.mitered
                    d1 = 2
                End If
                If RightPanel(index).sMiter = "Fully Miter Prev Panel" Then
                    lCorner = corner.noMiter
                    t = 0
                    Exit Function
                ElseIf RightPanel(index).sMiter = "Fully Miter This Panel" Then
                    lCorner = corner.mitered
                    d1 = 1
                End If
            ElseIf side = miterEdge.FarSide Then
                If RightPanel(index).sMiter = "" Then
                    rCorner = corner.noMiter
                    t = 0
                    Exit Function
                ElseIf RightPanel(index).sMiter = "No Miter Front Over" Then
                    rCorner = corner.over
                    t = 0
                    Exit Function
                ElseIf RightPanel(index).sMiter = "No Miter Front Butt" Then
                    rCorner = corner.butt
                    t = 0
                    Exit Function
                ElseIf RightPanel(index).sMiter = "Split Between Panels" Then
                    rCorner = corner.mitered
                    d1 = 2
                End If
                If RightPanel(index).sMiter = "Fully Miter Prev Panel" Then
                    rCorner = corner.mitered
                    d1 = 1
                End If
                If RightPanel(index).sMiter = "Fully Miter This Panel" Then
                    rCorner = corner.noMiter
                    t = 0
                    Exit Function
                End If
            End If
            ' Same formula as the left side. For example, a split at a 150 degree post gives 15.
            t = (180 - post) / d1
        Catch ex As Exception

        End Try
        Return t
    End Function
End Module
