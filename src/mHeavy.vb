''' <summary>
''' The heavy glass members of mPacific that the heavy calculations and the configurators read:
''' hardware counts taken from the clamps placed on the side panels, and two heavy options.
''' mHeavyPartsCalculation names mPacific as mHeavy.
''' </summary>
Partial Module mPacific
    ''' <summary>
    ''' A stock door lite is left out of the BOM and the price (the customer supplies it).
    ''' </summary>
    Public optNoStockDoorLite As Boolean = False
    ''' <summary>
    ''' Part number of the stock door the door lite matches, beside StockDoor.
    ''' </summary>
    Public StockDoorPart As String = ""
    ''' <summary>
    ''' The heavy glass configurator while it is open (set by frmHeavy). The save, open and hinge
    ''' code of the series then reads and fills its controls; otherwise frmPacific's.
    ''' </summary>
    Public heavyForm As frmHeavy
    Public ReadOnly Property cfgForm As Object
        Get
            If heavyForm IsNot Nothing Then Return heavyForm
            Return frmPacific
        End Get
    End Property
    ''' <summary>
    ''' A control of that configurator by its name.
    ''' </summary>
    Public Function cfgCtl(name As String) As Object
        Return cfgForm.Controls.Find(name, True)(0)
    End Function
    ''' <summary>
    ''' The panels stand in U-channel at the bottom, so no edge is hand polished there.
    ''' </summary>
    Public ReadOnly Property UChanBtm As Boolean
        Get
            Return atBtm = m3dPanel.PanelStyles.Hi OrElse atBtm = m3dPanel.PanelStyles.Low
        End Get
    End Property

    ''' <summary>
    ''' Edge of a side panel that meets the next panel in (or the door): the right edge of a left
    ''' panel, the left edge of a right panel. A joint is counted once, on the outer panel of it,
    ''' at the angle of that panel.
    ''' </summary>
    Private Function innerEdge(p As m3dPanel.PanelDims) As mShowerUnit.PanelEdges
        Return IIf(p.pLocation = m3dPanel.iLoc.iLeft, mShowerUnit.PanelEdges.RightEdge, mShowerUnit.PanelEdges.LeftEdge)
    End Function
    Private Function isSideEdge(e As mShowerUnit.PanelEdges) As Boolean
        Return e = mShowerUnit.PanelEdges.LeftEdge OrElse e = mShowerUnit.PanelEdges.RightEdge
    End Function
    ''' <summary>
    ''' The side panels that are set, left then right.
    ''' </summary>
    Private Function sidePanels(Optional side As m3dPanel.iLoc = -1) As List(Of m3dPanel.PanelDims)
        Dim l As New List(Of m3dPanel.PanelDims)
        If side <> m3dPanel.iLoc.iRight AndAlso LeftPanel IsNot Nothing Then l.AddRange(LeftPanel.Where(Function(p) p IsNot Nothing))
        If side <> m3dPanel.iLoc.iLeft AndAlso RightPanel IsNot Nothing Then l.AddRange(RightPanel.Where(Function(p) p IsNot Nothing))
        Return l
    End Function
    ''' <summary>
    ''' Counts the placed hardware of one type on the side panels that passes the test.
    ''' </summary>
    Private Function countHardware(type As mShowerUnit.pnlHardwareTypes, test As Func(Of m3dPanel.PanelDims, mShowerUnit.pnlHardwareParam, Boolean), Optional side As m3dPanel.iLoc = -1) As Integer
        Dim n As Integer = 0
        For Each p In sidePanels(side)
            If p.mClamps Is Nothing Then Continue For
            For Each c In p.mClamps
                If c.mHardwareType = type AndAlso test(p, c) Then n += 1
            Next
        Next
        Return n
    End Function
    ''' <summary>
    ''' Angle family of a joint: 180 for inline (0 or 180), 90, 135, or 0 for any other angle.
    ''' </summary>
    Private Function jointAngle(p As m3dPanel.PanelDims) As Integer
        Dim a As Single = Math.Abs(p.pAngle)
        If a = 0 OrElse a = 180 Then Return 180
        If a = 90 OrElse a = 135 Then Return a
        Return 0
    End Function
    Private Function countGTG(angle As Integer, Optional fixed As Boolean = False) As Integer
        Return countHardware(mShowerUnit.pnlHardwareTypes.GTG, Function(p, c) c.mHardwareLocation = innerEdge(p) AndAlso jointAngle(p) = angle AndAlso
                                 (angle <> 180 OrElse (c.mFabDetail = mShowerUnit.cutoutDetails.GTG_180_Fixed) = fixed))
    End Function
    Public Function countGTG90clamps() As Integer
        Return countGTG(90)
    End Function
    Public Function countGTG135clamps() As Integer
        Return countGTG(135)
    End Function
    ''' <summary>
    ''' Inline glass-to-glass clamps: the operable ones, and (F) the fixed ones.
    ''' </summary>
    Public Function countGTG180clamps() As Integer
        Return countGTG(180)
    End Function
    Public Function countGTG180Fclamps() As Integer
        Return countGTG(180, True)
    End Function
    ''' <summary>
    ''' A glass-to-glass clamp joins panels at an angle no clamp is made for.
    ''' </summary>
    Public Function hasGTGClampAdj() As Boolean
        Return countGTG(0) > 0
    End Function
    ''' <summary>
    ''' Glass-to-wall clamps: every clamp on the side panels (wall, top and bottom), those on a
    ''' wall edge, and those of the heavy duty offset cutout at the wall.
    ''' </summary>
    Public Function countGTWclamps() As Integer
        Return countHardware(mShowerUnit.pnlHardwareTypes.Clamp, Function(p, c) True)
    End Function
    Public Function countGTWclampsAtWall() As Integer
        Return countHardware(mShowerUnit.pnlHardwareTypes.Clamp, Function(p, c) isSideEdge(c.mHardwareLocation))
    End Function
    Public Function countHDGTWclampsAtWall() As Integer
        Return countHardware(mShowerUnit.pnlHardwareTypes.Clamp, Function(p, c) isSideEdge(c.mHardwareLocation) AndAlso
                                 (c.mFabDetail = mShowerUnit.cutoutDetails.GTW_2O OrElse c.mFabDetail = mShowerUnit.cutoutDetails.GTW_2O_HD))
    End Function
    ''' <summary>
    ''' Clips (no glass fabrication): all of them, those on a wall edge and those on the top.
    ''' </summary>
    Public Function countGTWclips() As Integer
        Return countHardware(mShowerUnit.pnlHardwareTypes.NoFab, Function(p, c) True)
    End Function
    Public Function countGTWclipsAtWall() As Integer
        Return countHardware(mShowerUnit.pnlHardwareTypes.NoFab, Function(p, c) isSideEdge(c.mHardwareLocation))
    End Function
    Public Function countGTWclipsAtTop() As Integer
        Return countHardware(mShowerUnit.pnlHardwareTypes.NoFab, Function(p, c) c.mHardwareLocation = mShowerUnit.PanelEdges.TopEdge)
    End Function
    ''' <summary>
    ''' Sleeve-over wall clips on the left and on the right panels.
    ''' </summary>
    Public Function countSOclipsL() As Integer
        Return countHardware(mShowerUnit.pnlHardwareTypes.SleeveOverW, Function(p, c) True, m3dPanel.iLoc.iLeft)
    End Function
    Public Function countSOclipsR() As Integer
        Return countHardware(mShowerUnit.pnlHardwareTypes.SleeveOverW, Function(p, c) True, m3dPanel.iLoc.iRight)
    End Function
    ''' <summary>
    ''' Sleeve-over clips over a panel joint, by its angle; the clip beside the joint on the outer
    ''' panel is counted.
    ''' </summary>
    Private Function countSO(angle As Integer) As Integer
        Return countHardware(mShowerUnit.pnlHardwareTypes.SleeveOverP, Function(p, c) p.pIndex > 0 AndAlso c.mOffsetFrom = innerEdge(p) AndAlso jointAngle(p) = angle)
    End Function
    Public Function countSO90clips() As Integer
        Return countSO(90)
    End Function
    Public Function countSO135clips() As Integer
        Return countSO(135)
    End Function
    Public Function countSOADJclips() As Integer
        Return countSO(0)
    End Function
    ''' <summary>
    ''' A side panel meets the panel before it at an angle (a return), and whether every such
    ''' joint holds a glass-to-glass clamp on one of its two edges.
    ''' </summary>
    Public Function hasGTGReturn() As Boolean
        Return sidePanels().Any(Function(p) p.pIndex > 0 AndAlso jointAngle(p) <> 180)
    End Function
    Public Function hasGTGConnection() As Boolean
        For Each side In {LeftPanel, RightPanel}
            If side Is Nothing Then Continue For
            For i = 1 To UBound(side)
                Dim p As m3dPanel.PanelDims = side(i)
                If p Is Nothing OrElse jointAngle(p) = 180 Then Continue For
                Dim inner As m3dPanel.PanelDims = side(i - 1)
                Dim joined As Boolean = p.mClamps.Any(Function(c) c.mHardwareType = mShowerUnit.pnlHardwareTypes.GTG AndAlso c.mHardwareLocation = innerEdge(p))
                If inner IsNot Nothing AndAlso Not joined Then
                    joined = inner.mClamps.Any(Function(c) c.mHardwareType = mShowerUnit.pnlHardwareTypes.GTG AndAlso isSideEdge(c.mHardwareLocation) AndAlso c.mHardwareLocation <> innerEdge(inner))
                End If
                If Not joined Then Return False
            Next
        Next
        Return True
    End Function
    ''' <summary>
    ''' Puts the handle holes the 3-D door holds (mHandles) on a door lite of any series.
    ''' </summary>
    Public Sub DoorHandle(door As Object, d As m3dPanel.PanelDims)
        With d.mHandles
            door.AddHandleFab(.mHandleLocation, .mHandleSpan, .mHandleFromEdge, .mHandleFromBtm, .mTbarSpan, .mHoleSize)
        End With
    End Sub
    ''' <summary>
    ''' Fills the values every side panel lite takes from its 3-D panel and the deducted glass
    ''' size, with the hinge and hardware cutouts placed on it. Used by the series glass
    ''' calculations after their own deducts.
    ''' </summary>
    Public Sub SetSidePanel(pnl As Object, d As m3dPanel.PanelDims, edge As mShowerUnit.edgeWork, hingeLoc As mShowerUnit.PanelEdges, width As Single, height As Single, levelBtm As Single)
        pnl.branch = mGlobal.branch
        pnl.norrevo = optNORREVO
        pnl.Quantity = 1
        pnl.GlassThick = mShowerUnit.Frac(d.pThick)
        pnl.GlassColor = d.pGlColor
        pnl.EdgeWork = edge
        pnl.HingeLocation = hingeLoc
        pnl.PanelWidth = width
        pnl.PanelHeight = height
        pnl.LevelBtm = levelBtm
        pnl.PlumbL = mShowerUnit.dblVOutage(d.plumbLW)
        pnl.PlumbR = mShowerUnit.dblVOutage(d.plumbRW)
        For Each h In d.mHinges
            pnl.AddHingeFab(h.mHingeType, h.mHingeLocation, h.mOffsetFrom, h.mHingeOffset, h.mFabDetail)
        Next
        For Each c In d.mClamps
            pnl.AddHardwareFab(c.mHardwareType, c.mHardwareLocation, c.mOffsetFrom, c.mHardwareOffset, c.mFabDetail)
        Next
        DoorHandle(pnl, d)
    End Sub
End Module
Partial Module mHeavyGlassCalculation
    ''' <summary>
    ''' Reads the miters and runs the side deducts for a heavy glass panel lite, then fills the
    ''' values every side lite takes; the caller adds the notch and taper values after.
    ''' </summary>
    Private Sub SetLeftPanelCommon(pnl As Object, d As m3dPanel.PanelDims)
        ReadLeftMiters(d)
        ApplyLeftDeducts(d)
        SetSidePanel(pnl, d, mShowerUnit.edgeWork.Polished, thisHingeLoc(d), gWidth, gHeight, glevel1)
        pnl.MiterL = lMiter
        pnl.MiterR = rMiter
    End Sub
    Private Sub SetRightPanelCommon(pnl As Object, d As m3dPanel.PanelDims)
        ReadRightMiters(d)
        ApplyRightDeducts(d)
        SetSidePanel(pnl, d, mShowerUnit.edgeWork.Polished, thisHingeLoc(d), gWidth, gHeight, glevel1)
        pnl.MiterL = lMiter
        pnl.MiterR = rMiter
    End Sub
End Module
