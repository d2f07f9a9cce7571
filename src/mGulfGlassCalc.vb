' Sizes glass for the Gulf shower option and draws each panel onto a watermark bitmap held in the
' panel's glsLite. SetGulfGlassObject sends a door to SetGulfDoorObject, and a left or right side
' panel to SetLeftObject or SetRightObject. A panel at any other location gets the bitmap but
' nothing drawn on it. Door sizes are the panel size less the door-option deducts, while side
' panels go through ApplyLeftDeducts or ApplyRightDeducts, which combine corner angles,
' neighbouring panel heights and fixed wall, bottom and top deducts. Results pass between steps
' through the module-level g fields, so each deduct routine must run before a drawer reads them,
' and every panel overwrites them.
Imports QE_Creator.mShowerUnit
Imports QE_Creator.m3dPanel
Module mGulfGlassCalc
    ''' <summary>
    ''' When a miter is zero, the side deducts take 1/4 off a 90-degree corner and 1/8 off any other
    ''' angle.
    ''' </summary>
    Dim lMiter As Single, rMiter As Single
    'dimensions needed for other drawing classes
    Dim gWidth As Single
    Dim gHeight As Single
    ''' <summary>
    ''' Seat, rise and level values are written by ApplyLeftDeducts or ApplyRightDeducts and read by
    ''' the notch drawers; glevel1 is also handed to SetSidePanel.
    ''' </summary>
    Dim gRise1 As Single
    Dim gSeat1 As Single
    Dim gSeat2 As Single
    Dim glevel1 As Single
    Dim glevel2 As Single
    Dim glevel3 As Single

    ''' <summary>
    ''' Gives the panel a new glsLite, replacing any existing one, and fills it; a Nothing panel is
    ''' ignored.
    ''' </summary>
    Public Sub SetGulfGlassObject(d As PanelDims)
        Dim p As mShowerUnit.glsLite = Nothing
        If d Is Nothing Then Exit Sub
        d.glassLite = New mShowerUnit.glsLite
        p = d.glassLite
        SetGulfGlassObject(p, d)
    End Sub
    ''' <summary>
    ''' Loads the watermark resource as the drawing surface. The Exit Sub taken for doors still
    ''' leaves the Using block, so the Graphics is disposed on both paths.
    ''' </summary>
    Public Sub SetGulfGlassObject(ByVal mp As glsLite, d As PanelDims)
        mp.bmp = My.Resources.QEwatermark
        Using grf As Drawing.Graphics = Drawing.Graphics.FromImage(mp.bmp)
        ' Doors are tested first, so a door panel never reaches the left/right branch whatever its
        ' location.
        If isDoorPanel(d.pType) Then
            SetGulfDoorObject(grf, mp, d)
            Exit Sub
        End If
        If d.pLocation = m3dPanel.iLoc.iLeft Then
            SetLeftObject(grf, mp, d)
        ElseIf d.pLocation = m3dPanel.iLoc.iRight Then
            SetRightObject(grf, mp, d)
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Sizes the door as the panel less the option deducts, configures a hinge-door drawer, draws
    ''' it and keeps the drawer on mp.panel.
    ''' </summary>
    Public Sub SetGulfDoorObject(grf As Drawing.Graphics, mp As glsLite, d As PanelDims)
        Dim dw As New cDrawHingeDoor

        ' Must run first because it sets gWidth and gHeight, read below as the panel size; a
        ' framed 30 x 72 panel gives 28.5 x 67.
        ApplyDoorDeducts(d)
        If GulDoorOpt = GulDoorOpts.Framed Then dw.DoorType = cDrawHingeDoor.doorTypes.FramedBP
        If GulDoorOpt = GulDoorOpts.SemiFL14 Then dw.DoorType = cDrawHingeDoor.doorTypes.SemiFL14BP
        If GulDoorOpt = GulDoorOpts.SemiFL38 Then dw.DoorType = cDrawHingeDoor.doorTypes.SemiFL38BP
        dw.branch = branch
        dw.norrevo = optNORREVO
        dw.Quantity = 1
        dw.GlassThick = Frac(d.pThick)
        dw.GlassColor = d.pGlColor

        If GulDoorOpt = GulDoorOpts.Framed Then dw.EdgeWork = edgeWork.Swiped
        If GulDoorOpt = GulDoorOpts.SemiFL14 Or GulDoorOpt = GulDoorOpts.SemiFL38 Then dw.EdgeWork = edgeWork.Polished
        dw.PanelWidth = gWidth
        dw.PanelHeight = gHeight
        dw.FabStockDoor = d.FabDoor
        ' Plumb outages of 1/4 or less are sent as 0; larger ones pass through with their sign.
        dw.PlumbL = IIf(Math.Abs(dblVOutage(d.plumbLW)) > 1 / 4, dblVOutage(d.plumbLW), 0)
        dw.PlumbR = IIf(Math.Abs(dblVOutage(d.plumbRW)) > 1 / 4, dblVOutage(d.plumbRW), 0)
        dw.TaperTL = ""
        dw.TaperTR = ""
        ' The hinge goes on the side opposite the door's location: a left door hinges right, and
        ' any other door location hinges left.
        dw.HingeLocation = IIf(d.pLocation = m3dPanel.iLoc.iDoorLeft, m3dPanel.iLoc.iRight, m3dPanel.iLoc.iLeft)
        dw.BugOption = BugOptions.oposite
        Dim tp As TbarParam
        tp = d.mTbars
        ' The T-bar and the handle share AddHandleFab: the T-bar passes 0 as the handle span and
        ' its own span as the fifth argument, and the handle does the reverse.
        dw.AddHandleFab(tp.mTbarLocation, 0, tp.mFromEdge, tp.mFromBtm, tp.mTbarSpan, tp.mHoleSize)
        Dim cp As HandleParam
        cp = d.mHandles
        dw.AddHandleFab(cp.mHandleLocation, cp.mHandleSpan, cp.mHandleFromEdge, cp.mHandleFromBtm, 0, cp.mHoleSize)
        ' Euro hole positions are set only for the 3/8 semi-frameless door.
        If GulDoorOpt = GulDoorOpts.SemiFL38 Then
            dw.mEuroHoles.mTopDist = 11 / 16
            dw.mEuroHoles.mLeftEdge = 3
            dw.mEuroHoles.mRightEdge = 3
            dw.mEuroHoles.mTopHole = 7 / 16
        End If
        ' Only the last character of the panel name is passed to the drawer.
        Dim c As String = _Right(d.pName, 1)
        dw.DrawPanel(grf, c)

        mp.panel = dw
    End Sub
    ''' <summary>
    ''' Returns 0 when GulDoorOpt matches none of the three options, since the function result
    ''' starts at zero.
    ''' </summary>
    Public Function doorHeightDeduct() As Single
        ' from the height of the panel
        If GulDoorOpt = GulDoorOpts.Framed Then
            doorHeightDeduct = 5.0
        ElseIf GulDoorOpt = GulDoorOpts.SemiFL14 Then
            doorHeightDeduct = 21 / 8
        ElseIf GulDoorOpt = GulDoorOpts.SemiFL38 Then
            doorHeightDeduct = 21 / 8
        End If
    End Function
    ''' <summary>
    ''' The semi-frameless deduct is negative, so the door comes out 1/2 wider than the panel: 30
    ''' gives 30.5.
    ''' </summary>
    Public Function doorWidthDeduct() As Single
        ' from the width of the panel
        If GulDoorOpt = GulDoorOpts.Framed Then
            doorWidthDeduct = 1.5
        ElseIf GulDoorOpt = GulDoorOpts.SemiFL14 Then
            doorWidthDeduct = -1 / 2
        ElseIf GulDoorOpt = GulDoorOpts.SemiFL38 Then
            doorWidthDeduct = -1 / 2
        End If
    End Function
    Private Sub ApplyDoorDeducts(d As PanelDims)
        gWidth = d.pWidth - doorWidthDeduct()
        gHeight = d.pHeight - doorHeightDeduct()
    End Sub

    ''' <summary>
    ''' Threshold and bottom deducts are both 5/16, so ls in the side deducts works out to 0 and the
    ''' rise passes through unchanged.
    ''' </summary>
    Private Function panelThresholdDeduct() As Single
        panelThresholdDeduct = panelBottomDeduct()
    End Function

    Private Function panelBottomDeduct() As Single
        panelBottomDeduct = 5 / 16
    End Function
    Private Function panelRiseFaceDeduct() As Single
        panelRiseFaceDeduct = 5 / 16
    End Function

    Private Function panelTopDeduct() As Single
        panelTopDeduct = 2
    End Function
    ''' <summary>
    ''' Wall and post deducts are both 1/2; the side routines use the wall deduct at both ends of a
    ''' panel.
    ''' </summary>
    Private Function panelWallDeduct() As Single
        panelWallDeduct = 1 / 2
    End Function
    Private Function panelPostDeduct() As Single
        panelPostDeduct = 1 / 2
    End Function
    ''' <summary>
    ''' Finds the panel with the next pIndex on the same side and reports whether its starting
    ''' height equals this panel's end height (pHeight2). Returns False when no such panel exists or
    ''' the panel is on neither side.
    ''' </summary>
    Private Function nextPanelSameHeight(iPanel As PanelDims) As Boolean
        Dim i As Integer
        Dim cp As PanelDims
        For i = 0 To UBound(LeftPanel)
            If iPanel.pLocation = m3dPanel.iLoc.iLeft Then
                cp = LeftPanel(i)
                If cp IsNot Nothing Then
                    If cp.pIndex = iPanel.pIndex + 1 Then Return (cp.pHeight = iPanel.pHeight2)
                End If
            End If
            If iPanel.pLocation = m3dPanel.iLoc.iRight Then
                cp = RightPanel(i)
                If cp IsNot Nothing Then
                    If cp.pIndex = iPanel.pIndex + 1 Then Return (cp.pHeight = iPanel.pHeight2)
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Mirror of nextPanelSameHeight for the previous index, comparing that panel's pHeight2 with
    ''' this panel's pHeight; index 0 returns False at once.
    ''' </summary>
    Private Function prevPanelSameHeight(iPanel As PanelDims) As Boolean
        Dim i As Integer
        Dim cp As PanelDims
        If iPanel.pIndex = 0 Then Exit Function
        For i = 0 To UBound(LeftPanel)
            If iPanel.pLocation = m3dPanel.iLoc.iLeft Then
                cp = LeftPanel(i)
                If cp IsNot Nothing Then
                    If cp.pIndex = iPanel.pIndex - 1 Then Return (cp.pHeight2 = iPanel.pHeight)
                End If
            End If
            If iPanel.pLocation = m3dPanel.iLoc.iRight Then
                cp = RightPanel(i)
                If cp IsNot Nothing Then
                    If cp.pIndex = iPanel.pIndex - 1 Then Return (cp.pHeight2 = iPanel.pHeight)
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Picks a left drawer by panel shape; dw is held As Object, so the properties below are set by
    ''' late binding.
    ''' </summary>
    Public Sub SetLeftObject(grf As Drawing.Graphics, mp As glsLite, d As PanelDims)
        ' Set the glass nSize
        Dim dw As Object

        If isDoubleNotch(d.pType) Then
            dw = New cDrawLeftDbl
            ' SetLeftPanelCommon runs ApplyLeftDeducts, so it must come before the gSeat and gRise
            ' reads below, which would otherwise still hold the previous panel's values.
            SetLeftPanelCommon(dw, d)
            dw.Seat1 = d.pSeat1
            dw.Seat1 = gSeat1
            dw.Seat2 = d.pSeat2
            dw.Seat2 = gSeat2
            dw.Rise1 = gRise1
            dw.Rise2 = d.pRise2
            ' The double-notch levels and plumbs are read straight from the panel outages, not
            ' from the glevel fields.
            dw.LevelSeat1 = dblHOutage(d.levelL2)
            dw.LevelSeat2 = dblHOutage(d.levelL3)
            dw.PlumbRise1 = dblVOutage(d.plumbR1)
            dw.PlumbRise2 = dblVOutage(d.plumbR2)
        ElseIf isNotchPanel(d.pType) Then
            dw = New cDrawLeftNch
            SetLeftPanelCommon(dw, d)
            dw.Seat1 = gSeat1
            dw.Rise1 = gRise1
            ' glevel2 holds levelL2 for a regular panel but levelL3 for a buttress panel.
            dw.LevelSeat1 = glevel2
            dw.PlumbRise1 = dblVOutage(d.plumbR1)
        Else
            dw = New cDrawLeftPnl
            SetLeftPanelCommon(dw, d)
        End If
        dw.DrawPanel(grf)
        mp.panel = dw
    End Sub

    ''' <summary>
    ''' Computes the finished width, height, seats and rise of a left-side panel into the g fields
    ''' and picks the vertical edge finish. rm collects the deduct for this panel's corner and lm
    ''' the deduct for the next panel's corner.
    ''' </summary>
    Private Sub ApplyLeftDeducts(d As PanelDims, ByRef panelEdge As edgeWork)
        Dim idx As Integer
        Dim awA As Single, awB As Single
        Dim rt As Single
        Dim rc As Single, rm As Single, rs As Single
        Dim lc As Single, lm As Single
        Dim ld As Single, lb As Single, ls As Single
        Dim rd As Single, rb As Single
        Dim tbd As Single
        idx = d.pIndex
        ' awB stays 0 for the last panel or a missing neighbour, and 0 counts as a non-90 angle in
        ' the tests below.
        awA = Math.Abs(d.pAngle)
        If idx < UBound(LeftPanel) Then
            If LeftPanel(idx + 1) IsNot Nothing Then
                awB = Math.Abs(LeftPanel(idx + 1).pAngle)
            End If
        End If

        ' A panel before the last takes 1/4 for a 90-degree corner and 1/8 for any other angle. rm
        ' comes from its own angle and lm from the next panel's angle, so awA 90 and awB 135 give
        ' rm = -1/4 and lm = -1/8.
        If idx < UBound(LeftPanel) And dedOutside Then
            If rMiter = 0 Then
                ' subtract 1/4" from the outside opening to acct for full thick. seal of dr corners
                If (awA = 90) Then rm -= 1 / 4
            End If
            If (lMiter = 0) Then
                If (awB = 90) Then lm -= 1 / 4
            End If
            If rMiter = 0 Then
                If (awA <> 90) Then rm -= 1 / 8
            End If
            If (lMiter = 0) Then
                If (awB <> 90) Then lm -= 1 / 8
            End If
        ElseIf idx = 2 And dedOutside Then
            If rMiter = 0 Then
                If (awA = 90) Then rm -= 1 / 4
                If (awA <> 90) Then rm -= 1 / 8
            End If
        End If

        ' The 1/2 wall deduct at each end is dropped when butt glazing meets a neighbour of
        ' matching height.
        rd = panelWallDeduct()
        If nextPanelSameHeight(d) And GulButtGlazed Then rd = 0
        rb = panelWallDeduct()
        If prevPanelSameHeight(d) And GulButtGlazed Then rb = 0
        lb = panelThresholdDeduct()
        ld = panelBottomDeduct()
        rs = panelRiseFaceDeduct()
        ls = panelThresholdDeduct() - panelBottomDeduct()
        tbd = panelTopDeduct()
        ' A buttress panel's width, seat, rise and levels are read from the next seat, rise and
        ' level fields along, shifted one place.
        If isButtressPanel(d.pType) Then
            ' the only thing you need to worry about are the
            ' standard dimensions
            gWidth = d.pSeat1
            gSeat1 = d.pSeat2
            gRise1 = d.pRise2
            glevel1 = dblHOutage(d.levelL2)
            glevel2 = dblHOutage(d.levelL3)
        Else
            gWidth = d.pWidth
            gRise1 = d.pRise1 - ls
            gSeat1 = d.pSeat1
            gSeat2 = d.pSeat2
            glevel1 = dblHOutage(d.levelL1)
            glevel2 = dblHOutage(d.levelL2)
            glevel3 = dblHOutage(d.levelL3)
        End If
        ' Notched panels take the rise-face deduct off the width and add it to the seat. A plain
        ' panel 30 wide with rm -1/4, lm -1/8 and both wall deducts gives 30 - 0.25 - 0.125 - 0.5
        ' - 0.5 = 28.625.
        If isDoubleNotch(d.pType) Then
            gWidth = rm + gWidth - rb - rs
            gSeat2 = gSeat2 + lm + rs - rd
        ElseIf isNotchPanel(d.pType) Then
            gWidth = rm + gWidth - rb - rs
            gSeat1 = gSeat1 + lm + rs - rd
        Else
            gWidth = lm + gWidth + rm - rb - rd
        End If
        ' Height loses the bottom or threshold deduct and the top deduct of 2: 72 gives 72 - 5/16
        ' - 2 = 69.6875.
        If isButtressPanel(d.pType) Then
            gHeight = d.pHeight - ld - tbd
        Else
            gHeight = d.pHeight - lb - tbd
        End If
        ' The edge finish follows the dropped wall deducts. Both ends butted polish both
        ' verticals, only the next-panel end gives Polish_LV, and only the previous end gives
        ' Polish_RV; ApplyRightDeducts swaps those two.
        If rd = 0 And rb <= 0 Then
            panelEdge = edgeWork.Polish_2V
        ElseIf rd = 0 Then
            panelEdge = edgeWork.Polish_LV
        ElseIf rb <= 0 Then
            panelEdge = edgeWork.Polish_RV
        Else
            panelEdge = edgeWork.Swiped
        End If
    End Sub
    ''' <summary>
    ''' Mirror of SetLeftObject using the right-hand drawers and ApplyRightDeducts, with the same
    ''' order constraint on the g fields.
    ''' </summary>
    Public Sub SetRightObject(grf As Drawing.Graphics, mp As glsLite, d As PanelDims)
        ' Set the glass nSize
        Dim dw As Object

        If isDoubleNotch(d.pType) Then
            dw = New cDrawRightDbl
            SetRightPanelCommon(dw, d)
            dw.Seat1 = d.pSeat1
            dw.Seat1 = gSeat1
            dw.Seat2 = d.pSeat2
            dw.Seat2 = gSeat2
            dw.Rise1 = gRise1
            dw.Rise2 = d.pRise2
            dw.LevelSeat1 = dblHOutage(d.levelL2)
            dw.LevelSeat2 = dblHOutage(d.levelL3)
            dw.PlumbRise1 = dblVOutage(d.plumbR1)
            dw.PlumbRise2 = dblVOutage(d.plumbR2)
        ElseIf isNotchPanel(d.pType) Then
            dw = New cDrawRightNch
            SetRightPanelCommon(dw, d)
            dw.Seat1 = gSeat1
            dw.Rise1 = gRise1
            dw.LevelSeat1 = glevel2
            dw.PlumbRise1 = dblVOutage(d.plumbR1)
        Else
            dw = New cDrawRightPnl
            SetRightPanelCommon(dw, d)
        End If
        dw.DrawPanel(grf)
        mp.panel = dw
    End Sub

    ''' <summary>
    ''' Right-side counterpart of ApplyLeftDeducts with the corner roles swapped: lm takes the next
    ''' panel's angle and rm this panel's angle. Notched panels take lm into the width and add rm to
    ''' the seat.
    ''' </summary>
    Private Sub ApplyRightDeducts(d As PanelDims, ByRef panelEdge As edgeWork)
        Dim idx As Integer, Swd As Single
        Dim awA As Single, awB As Single
        Dim rt As Single
        Dim rc As Single, rm As Single, rs As Single
        Dim lc As Single, lm As Single
        Dim ld As Single, lb As Single, ls As Single
        Dim rd As Single, rb As Single
        Dim tbd As Single
        idx = d.pIndex
        awA = Math.Abs(d.pAngle)
        If idx < UBound(RightPanel) Then
            If RightPanel(idx + 1) IsNot Nothing Then
                awB = Math.Abs(RightPanel(idx + 1).pAngle)
            End If
        End If
        If idx < UBound(RightPanel) And dedOutside Then
            If lMiter = 0 Then
                ' subtract 1/4" from the outside opening to acct for full thick. seal of dr corners
                If (awB = 90) Then lm -= 1 / 4
            End If
            If (rMiter = 0) Then
                If (awA = 90) Then rm -= 1 / 4
            End If
            If lMiter = 0 Then
                If (awB <> 90) Then lm -= 1 / 8
            End If
            If (rMiter = 0) Then
                If (awA <> 90) Then rm -= 1 / 8
            End If
        ElseIf idx = 2 And dedOutside Then
            If lMiter = 0 Then
                ' subtract 1/4" from the outside opening to acct for full thick. seal of dr corners
                If (awA = 90) Then lm -= 1 / 4
                If (awA <> 90) Then lm -= 1 / 8
            End If
        End If
        rd = panelWallDeduct()
        If nextPanelSameHeight(d) And GulButtGlazed Then rd = 0
        rb = panelWallDeduct()
        If prevPanelSameHeight(d) And GulButtGlazed Then rb = 0
        lb = panelThresholdDeduct()
        ld = panelBottomDeduct()
        rs = panelRiseFaceDeduct()
        ls = panelThresholdDeduct() - panelBottomDeduct()
        tbd = panelTopDeduct()
        If isButtressPanel(d.pType) Then
            ' the only thing you need to worry about are the
            ' standard dimensions
            gWidth = d.pSeat1
            gSeat1 = d.pSeat2
            gRise1 = d.pRise2
            glevel1 = dblHOutage(d.levelL2)
            glevel2 = dblHOutage(d.levelL3)
        Else
            gWidth = d.pWidth
            gRise1 = d.pRise1 - ls
            gSeat1 = d.pSeat1
            gSeat2 = d.pSeat2
            glevel1 = dblHOutage(d.levelL1)
            glevel2 = dblHOutage(d.levelL2)
            glevel3 = dblHOutage(d.levelL3)
        End If
        If isDoubleNotch(d.pType) Then
            gWidth = lm + gWidth - rb - rs
            gSeat2 = gSeat2 + rm + rs - rd
        ElseIf isNotchPanel(d.pType) Then
            gWidth = lm + gWidth - rb - rs
            gSeat1 = gSeat1 + rm + rs - rd
        Else
            gWidth = lm + gWidth + rm - rb - rd
        End If
        If isButtressPanel(d.pType) Then
            gHeight = d.pHeight - ld - tbd
        Else
            gHeight = d.pHeight - lb - tbd
        End If
        If rd = 0 And rb <= 0 Then
            panelEdge = edgeWork.Polish_2V
        ElseIf rd = 0 Then
            panelEdge = edgeWork.Polish_RV
        ElseIf rb <= 0 Then
            panelEdge = edgeWork.Polish_LV
        Else
            panelEdge = edgeWork.Swiped
        End If
    End Sub
    ''' <summary>
    ''' The deducts must run before SetSidePanel, which takes the fresh gWidth, gHeight and glevel1
    ''' together with the chosen edge finish and the hinge edge.
    ''' </summary>
    Private Sub SetLeftPanelCommon(pnl As Object, d As PanelDims)
        Dim edge As edgeWork
        ApplyLeftDeducts(d, edge)
        SetSidePanel(pnl, d, edge, CType(d.mHingeLocation, PanelEdges), gWidth, gHeight, glevel1)
    End Sub
    Private Sub SetRightPanelCommon(pnl As Object, d As PanelDims)
        Dim edge As edgeWork
        ApplyRightDeducts(d, edge)
        SetSidePanel(pnl, d, edge, CType(d.mHingeLocation, PanelEdges), gWidth, gHeight, glevel1)
    End Sub
End Module
