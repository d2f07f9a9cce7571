Imports QE_Creator.m3dPanel
Imports QE_Creator.mShowerUnit

''' <summary>
''' Glass of the Atl-Hybrid: the Atlantic semi-frameless door (1/4" glass, hinge and strike jambs)
''' with frameless 3/8" panels on the handle side, deducted as the Pacific panels are (channel,
''' clamp and clip deductions of frmDeductions). Results are left in the module fields, and each
''' panel overwrites them.
''' </summary>
Module mHybridGlassCalc
    Private lMiter As Single
    Private rMiter As Single
    Private gWidth As Single
    Private gHeight As Single
    Private gRise1 As Single
    Private gSeat1 As Single
    Private gSeat2 As Single
    Private glevel1 As Single
    Private glevel2 As Single
    Private glevel3 As Single
    ''' <summary>
    ''' The semi-frameless door glass is the opening less the hinge and strike jambs.
    ''' </summary>
    Public Const doorJambDeduct As Single = 3

    Public Sub SetHybridGlassObject(ByVal d As PanelDims)
        If d Is Nothing Then Exit Sub
        d.glassLite = New glsLite
        SetHybridGlassObject(d.glassLite, d)
    End Sub
    Public Sub SetHybridGlassObject(ByVal mp As glsLite, ByVal d As PanelDims)
        mp.bmp = My.Resources.QEwatermark
        Dim grf As Graphics = Graphics.FromImage(mp.bmp)
        If isDoorPanel(d.pType) Then
            SetHybridDoorObject(grf, mp, d)
        ElseIf d.pLocation = iLoc.iLeft Or d.pLocation = iLoc.iRight Then
            SetPanelObject(grf, mp, d, d.pLocation = iLoc.iLeft, panelThresholdDeduct(), panelTopDeduct())
        End If
        grf.Dispose()
    End Sub

    ''' <summary>
    ''' The door takes a pull (handle holes), so it is drawn as the Atlantic C-pull semi-frameless
    ''' door; its hinge is on the jamb, so no hinge cutouts are placed.
    ''' </summary>
    Public Sub SetHybridDoorObject(ByVal grf As Graphics, ByVal mp As glsLite, ByVal d As PanelDims)
        Dim mo As New cDrawHingeDoor
        ApplyDoorDeducts(d)
        mo.DoorType = cDrawHingeDoor.doorTypes.SemiFLCP
        mo.branch = mGlobal.branch
        mo.norrevo = mPacific.optNORREVO
        mo.Quantity = 1
        mo.GlassThick = Frac(d.pThick)
        mo.GlassColor = d.pGlColor
        mo.EdgeWork = edgeWork.Polished
        mo.HingeLocation = IIf(d.mHingeLocation = iLoc.iDoorRight, PanelEdges.RightEdge, PanelEdges.LeftEdge)
        mo.PanelWidth = gWidth
        mo.PanelHeight = gHeight
        mo.FabStockDoor = d.FabDoor
        mo.TaperTL = ""
        mo.TaperTR = ""
        DoorHandle(mo, d)
        mo.DrawPanel(grf, 1)
        mPacific.StockDoor = mo.StockDoor
        mp.panel = mo
    End Sub

    ''' <summary>
    ''' 0.4375 under the door, plus 0.25 for a 1/4 lip and 1.1875 over a full curb base.
    ''' </summary>
    Public Function doorBottomDeduct() As Single
        Dim res As Single = 0.4375
        If mAtlantic.AtlCurbOpt = mAtlantic.AtlCurbOpts.Lip Then res += 0.25
        If mAtlantic.AtlCurbOpt = mAtlantic.AtlCurbOpts.Full Then res += 1.1875
        Return res
    End Function
    ''' <summary>
    ''' A door as high as the unit goes up to the header and loses 1.625 under it.
    ''' </summary>
    Public Function doorTopDeduct(ByVal doorHt As Double, ByVal unitHt As Double) As Single
        If doorHt = unitHt AndAlso mPacific.atTop = PanelStyles.Header Then Return 1.625
        Return 0
    End Function
    Public Function doorHeightDeduct(ByVal doorHt As Double, ByVal unitHt As Double) As Single
        Return doorBottomDeduct() + doorTopDeduct(doorHt, unitHt)
    End Function
    Public Function doorHeightDeduct(ByVal d As PanelDims) As Single
        Return doorHeightDeduct(d.pHeight, d.uHeight)
    End Function
    ''' <summary>
    ''' Worked number: a 30 x 72 door in a 72 unit over a full curb, open top, gives 27 x 70.375.
    ''' A negative wall outage on a side where the door meets the wall narrows it; a right-hinged
    ''' door adds the level outage to its height.
    ''' </summary>
    Private Sub ApplyDoorDeducts(ByVal d As PanelDims)
        Dim outageDed As Single = 0
        If d.lastPanelLeft AndAlso dblVOutage(d.plumbLW) < 0 Then outageDed -= dblVOutage(d.plumbLW)
        If d.lastPanelRight AndAlso dblVOutage(d.plumbRW) < 0 Then outageDed -= dblVOutage(d.plumbRW)
        gWidth = d.pWidth - doorJambDeduct - outageDed
        gHeight = d.pHeight - doorHeightDeduct(d)
        If d.mHingeLocation = iLoc.iDoorRight Then gHeight += dblHOutage(d.levelL1)
    End Sub

    ''' <summary>
    ''' The full curb base gives the panels a 1/2 deduction whatever the bottom install.
    ''' </summary>
    Public Function panelThresholdDeduct() As Single
        If mAtlantic.AtlCurbOpt = mAtlantic.AtlCurbOpts.Full Then Return Decm("1/2")
        Return mPacificGlassCalculation.panelBottomDeduct()
    End Function
    Public Function panelTopDeduct() As Single
        If mPacific.atTop = PanelStyles.Header Then Return Decm("1/2")
        Return mPacificGlassCalculation.panelTopDeduct()
    End Function

    ''' <summary>
    ''' A frameless side panel lite: left and right panels share one routine, the door-side edge
    ''' being the right edge of a left panel and the left edge of a right panel. The series gives
    ''' its own bottom (threshold) and top deducts; the Euro Glide uses it for its side panels.
    ''' </summary>
    Public Sub SetPanelObject(ByVal grf As Graphics, ByVal mp As glsLite, ByVal d As PanelDims, ByVal isLeft As Boolean, ByVal thresholdDeduct As Single, ByVal topDeduct As Single)
        Dim pan As Object
        If isDoubleNotch(d.pType) Then
            pan = If(isLeft, CObj(New cDrawLeftDbl), New cDrawRightDbl)
        ElseIf isNotchPanel(d.pType) Then
            pan = If(isLeft, CObj(New cDrawLeftNch), New cDrawRightNch)
        Else
            pan = If(isLeft, CObj(New cDrawLeftPnl), New cDrawRightPnl)
        End If
        ReadMiters(d, isLeft)
        ApplySideDeducts(d, isLeft, thresholdDeduct, topDeduct)
        SetSidePanel(pan, d, edgeWork.Polished, CType(d.mHingeLocation, PanelEdges), gWidth, gHeight, glevel1)
        pan.MiterL = lMiter
        pan.MiterR = rMiter
        If isDoubleNotch(d.pType) Then
            pan.Seat1 = gSeat1
            pan.Seat2 = gSeat2
            pan.Rise1 = gRise1
            pan.Rise2 = d.pRise2
            pan.LevelSeat1 = dblHOutage(d.levelL2)
            pan.LevelSeat2 = dblHOutage(d.levelL3)
            pan.PlumbRise1 = dblVOutage(d.plumbR1)
            pan.PlumbRise2 = dblVOutage(d.plumbR2)
        ElseIf isNotchPanel(d.pType) Then
            pan.Seat1 = gSeat1
            pan.Rise1 = IIf(isButtressPanel(d.pType), d.pRise2, gRise1)
            pan.LevelSeat1 = glevel2
            pan.PlumbRise1 = dblVOutage(IIf(isButtressPanel(d.pType), d.plumbR2, d.plumbR1))
        ElseIf isLeft Then
            pan.TaperHl = d.plumbLD - mPacificGlassCalculation.panelBottomDeduct
            pan.TaperTl = d.plumbLS
        Else
            pan.TaperHR = d.plumbRD - mPacificGlassCalculation.panelBottomDeduct
            pan.TaperTR = d.plumbRS
        End If
        pan.DrawPanel(grf)
        mp.panel = pan
    End Sub

    Private Function sidePanels(ByVal isLeft As Boolean) As PanelDims()
        Return IIf(isLeft, mPacific.LeftPanel, mPacific.RightPanel)
    End Function
    ''' <summary>
    ''' The door-side miter is read from this panel's choice, the far-side one from the next panel
    ''' out; "Split Between Panels" halves the corner, "Fully Miter" takes all of it, capped at 45.
    ''' </summary>
    Private Sub ReadMiters(ByVal d As PanelDims, ByVal isLeft As Boolean)
        Dim panels() As PanelDims = sidePanels(isLeft)
        Dim index As Integer = d.pIndex
        Dim doorSide As Single = miterOf(panels(index).sMiter, Math.Abs(d.pAngle), True)
        If panels(index).pAngle < 0 Then doorSide *= -1
        Dim farSide As Single = 0
        If index < UBound(panels) AndAlso panels(index + 1) IsNot Nothing Then
            farSide = miterOf(panels(index + 1).sMiter, Math.Abs(panels(index + 1).pAngle), False)
            If panels(index + 1).pAngle < 0 Then farSide *= -1
        End If
        lMiter = IIf(isLeft, farSide, doorSide)
        rMiter = IIf(isLeft, doorSide, farSide)
    End Sub
    Private Function miterOf(ByVal choice As String, ByVal post As Single, ByVal doorSide As Boolean) As Single
        Dim div As Single = 0
        If choice = "Split Between Panels" Then div = 2
        If choice = "Fully Miter This Panel" And doorSide Then div = 1
        If choice = "Fully Miter Prev Panel" And Not doorSide Then div = 1
        If div = 0 Then Return 0
        Dim m As Single = (180 - post) / div
        If m > 45 Then m = 45
        Return m
    End Function
    ''' <summary>
    ''' Corner of the joint on one edge: an unmitered 90 over corner adds one overlap, a butt corner
    ''' takes one off, a miter adds miterAdd.
    ''' </summary>
    Private Function cornerAdd(ByVal choice As String, ByVal post As Single, ByVal miter As Single, ByVal isThick As Boolean, ByVal doorSide As Boolean) As Single
        If miter <> 0 Then Return mPacificGlassCalculation.miterAdd(miter, isThick)
        If post <> 90 Then Return 0
        Dim over As Boolean = IIf(doorSide, choice = "No Miter Front Butt", choice = "No Miter Front Over")
        Dim butt As Boolean = IIf(doorSide, choice = "No Miter Front Over", choice = "No Miter Front Butt")
        If mPacific.dedOutside Then
            If butt Then Return -mPacificGlassCalculation.Overlap(isThick) * 2
            Return 0
        End If
        If over Then Return mPacificGlassCalculation.Overlap(isThick)
        If butt Then Return -mPacificGlassCalculation.Overlap(isThick)
        Return 0
    End Function

    ''' <summary>
    ''' Worked number: a 30 inline panel as the last panel, in Hi channel at the wall (5/16) and the
    ''' bottom (5/16), 72 high under an open top, gives 29 11/16 x 71 11/16. The door-side edge
    ''' of the first panel takes no deduct: the door's jambs are within the door opening.
    ''' </summary>
    Private Sub ApplySideDeducts(ByVal d As PanelDims, ByVal isLeft As Boolean, ByVal thresholdDeduct As Single, ByVal topDeduct As Single)
        Dim panels() As PanelDims = sidePanels(isLeft)
        Dim index As Integer = d.pIndex
        Dim isThick As Boolean = d.pThick = 0.5
        Dim isLast As Boolean = IIf(isLeft, d.lastPanelLeft, d.lastPanelRight)
        Dim post1 As Single = Math.Abs(d.pAngle)
        Dim post2 As Single = 0
        If index < UBound(panels) AndAlso panels(index + 1) IsNot Nothing Then post2 = Math.Abs(panels(index + 1).pAngle)
        Dim doorMiter As Single = IIf(isLeft, rMiter, lMiter)
        Dim farMiter As Single = IIf(isLeft, lMiter, rMiter)

        Dim wallDeduct As Single = 0
        Dim hdClamps As Boolean = IIf(isLeft, hasHDGTWclampsL(index), hasHDGTWclampsR(index))
        If isLast AndAlso (index = UBound(panels) OrElse panels(index + 1) Is Nothing) AndAlso hdClamps Then
            wallDeduct = Decm(mPacific.dedWHD)
        ElseIf isLast AndAlso (index = UBound(panels) OrElse panels(index + 1) Is Nothing) Then
            wallDeduct = mPacificGlassCalculation.panelWallDeduct
        ElseIf isLevelPanel(d.pType) AndAlso mGlobal.nextPanelIsButtressInline(d) Then
            wallDeduct = mPacificGlassCalculation.panelBottomDeduct
        ElseIf isLevelPanel(d.pType) AndAlso mGlobal.nextPanelIsButtress(d) Then
            wallDeduct = mPacificGlassCalculation.panelWallDeduct
        End If

        Dim miterBack As Single = 0
        Dim overLap As Single = 0
        If index > 0 Then miterBack = cornerAdd(panels(index).sMiter, post1, doorMiter, isThick, True)
        If index < UBound(panels) AndAlso panels(index + 1) IsNot Nothing Then overLap = cornerAdd(panels(index + 1).sMiter, post2, farMiter, isThick, False)

        Dim bottomDeduct As Single = mPacificGlassCalculation.panelBottomDeduct
        If isButtressPanel(d.pType) Then
            gWidth = d.pSeat1
            gSeat1 = d.pSeat2
            glevel1 = dblHOutage(d.levelL2)
            glevel2 = dblHOutage(d.levelL3)
        Else
            gWidth = d.pWidth
            gRise1 = d.pRise1 - (thresholdDeduct - bottomDeduct)
            gSeat1 = d.pSeat1
            gSeat2 = d.pSeat2
            glevel1 = dblHOutage(d.levelL1)
            glevel2 = dblHOutage(d.levelL2)
            glevel3 = dblHOutage(d.levelL3)
        End If
        If isDoubleNotch(d.pType) Then
            gWidth = miterBack + gWidth - bottomDeduct
            gSeat2 = gSeat2 + overLap + bottomDeduct - wallDeduct
        ElseIf isNotchPanel(d.pType) Then
            gWidth = miterBack + gWidth - bottomDeduct
            gSeat1 = gSeat1 + overLap + bottomDeduct - wallDeduct
        Else
            gWidth = miterBack + gWidth + overLap - wallDeduct
        End If
        If index = 0 And mPacific.noDoor And mPacific.trapped And mPacific.atWall = PanelStyles.Hi Then gWidth -= 0.6875 'clip overlap
        If isButtressPanel(d.pType) Then
            gHeight = d.pHeight - bottomDeduct - topDeduct
        Else
            gHeight = d.pHeight - thresholdDeduct - topDeduct
        End If
    End Sub
End Module
