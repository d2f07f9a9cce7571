' Builds the glass drawing for one Niagara panel. The entry overload attaches a new glsLite to the
' dims, loads the watermark bitmap into it, and sends the work to a door, left or right builder
' based on panel type and location. Each builder first writes the cut glass size into the module
' fields gWidth and gHeight by subtracting deductions from the dims. It then fills a panel-drawing
' object, draws it onto the bitmap and stores it on the lite, so the deduct step must run before
' those fields are read.
Partial Module mNiagaraGlassCalc
    ''' <summary>
    ''' Cut glass size, written by the Apply*Deducts routines and read straight afterwards by the
    ''' builder that called them.
    ''' </summary>
    Private gWidth As Single
    Private gHeight As Single

    Public Sub SetNiagaraGlassObject(ByVal d As m3dPanel.PanelDims)
        If d Is Nothing Then Exit Sub
        d.glassLite = New mShowerUnit.glsLite
        SetNiagaraGlassObject(d.glassLite, d)
    End Sub
    Public Sub SetNiagaraGlassObject(ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
        mp.bmp = My.Resources.QEwatermark
        ' The Graphics draws onto mp.bmp and is disposed once the chosen builder returns.
        Dim g As Graphics = Graphics.FromImage(mp.bmp)
        ' The door test is checked before location. A panel that is neither a door nor on the left
        ' or right gets the bitmap but no panel object.
        If m3dPanel.isDoorPanel(d.pType) Then
            SetFacePanelObject(g, mp, d)
        ElseIf d.pLocation = m3dPanel.iLoc.iLeft Then
            SetLeftObject(g, mp, d)
        ElseIf d.pLocation = m3dPanel.iLoc.iRight Then
            SetRightObject(g, mp, d)
        End If
        g.Dispose()
    End Sub
    Public Sub SetFacePanelObject(ByVal grf As Graphics, ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
        Dim panel As New cDrawRightPnl
        ' Must run before PanelWidth and PanelHeight are set, because it fills gWidth and gHeight.
        ApplyDoorDeducts(d)
        panel.Niagara = True
        panel.norrevo = optNORREVO
        panel.Quantity = 1
        panel.GlassThick = Frac(d.pThick)
        panel.GlassColor = d.pGlColor
        panel.EdgeWork = mShowerUnit.edgeWork.Polished

        panel.HingeLocation = thisHingeLoc(d)

        panel.PanelWidth = gWidth
        panel.PanelHeight = gHeight

        panel.PlumbL = dblVOutage(d.plumbLW)
        panel.PlumbL2 = dblVOutage2(d.plumbLW)
        ' Taper heights are reduced by the same bottom deduct that is taken from the door height.
        panel.TaperHL = d.plumbLD - doorBottomDeduct()
        panel.TaperTL = d.plumbLS

        panel.PlumbR = dblVOutage(d.plumbRW)
        panel.PlumbR2 = dblVOutage2(d.plumbRW)
        panel.TaperHR = d.plumbRD - doorBottomDeduct()
        panel.TaperTR = d.plumbRS

        panel.LevelBtm = dblHOutage(d.levelL1)
        ' Only Clamp and GTG hardware is passed on for fabrication, and every other hardware type
        ' is skipped.
        For i = 0 To UBound(d.mClamps)
            With d.mClamps(i)
                If (.mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp) Or (.mHardwareType = mShowerUnit.pnlHardwareTypes.GTG) Then
                    panel.AddHardwareFab(.mHardwareType, .mHardwareLocation, .mOffsetFrom, .mHardwareOffset, .mFabDetail)
                End If
            End With
        Next

        With d.mTbars
            panel.AddHandleFab(.mTbarLocation, 0.0F, .mFromEdge, .mFromBtm, .mTbarSpan, .mHoleSize)
        End With
        panel.DrawPanel(grf)
        mp.panel = panel
    End Sub
    ''' <summary>
    ''' Each side adds the adjacent panel's thickness if one exists, otherwise the wall deduct. With
    ''' no panels on either side, 0.5 more is added. For example, a 0.375 left panel and no right
    ''' panel gives 0.375 plus one wall deduct.
    ''' </summary>
    Public Function doorWidthDeduct() As Single
        Dim numPnl As Single = 0.0F
        If LeftPanel(0) Is Nothing Then
            numPnl = numPnl + mPacificGlassCalculation.panelWallDeduct()
        Else
            numPnl = numPnl + LeftPanel(0).pThick
        End If
        If RightPanel(0) Is Nothing Then
            numPnl = numPnl + mPacificGlassCalculation.panelWallDeduct()
        Else
            numPnl = numPnl + RightPanel(0).pThick
        End If
        If (LeftPanel(0) Is Nothing) And (RightPanel(0) Is Nothing) Then numPnl += 0.5
        Return numPnl
    End Function
    Public Function doorBottomDeduct() As Single
        Dim numPnl As Single = mPacificGlassCalculation.panelBottomDeduct()
        Return numPnl
    End Function
    ''' <summary>
    ''' The door loses only the bottom deduct in height, with no top deduct.
    ''' </summary>
    Public Function doorHeightDeduct() As Single
        Dim numPnl As Single = doorBottomDeduct()
        Return numPnl
    End Function

    Private Sub ApplyDoorDeducts(ByVal d As m3dPanel.PanelDims)
        Dim botDeduct As Single = 0.0F
        gWidth = d.pWidth - doorWidthDeduct()
        gHeight = d.pHeight - doorHeightDeduct()
    End Sub
    ''' <summary>
    ''' For a door, the first hinge's edge is used; with no hinges, the edge opposite the handle is
    ''' used. If neither rule applies, the function returns the enum's default value.
    ''' </summary>
    Private Function thisHingeLoc(ByVal d As m3dPanel.PanelDims) As mShowerUnit.PanelEdges
        If m3dPanel.isDoorPanel(d.pType) Then
            If d.mHinges.Length > 0 Then
                Return d.mHinges(0).mHingeLocation
            ElseIf d.mHandles.mHandleLocation = mShowerUnit.PanelEdges.LeftEdge Then
                Return mShowerUnit.PanelEdges.RightEdge
            ElseIf d.mHandles.mHandleLocation = mShowerUnit.PanelEdges.RightEdge Then
                Return mShowerUnit.PanelEdges.LeftEdge
            End If
        Else
            If d.mHinges.Length > 0 Then
                Return d.mHinges(0).mHingeLocation
            End If
            ' A non-door panel with no hinges gets the enum's default value.
            Exit Function
        End If
    End Function

    Public Sub SetLeftObject(ByVal grf As Graphics, ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
        ' The panel is declared as Object, so TaperHl and the other members are bound at runtime
        ' by name.
        Dim panel As Object = New cDrawLeftPnl()
        SetLeftPanelCommon(panel, d)
        panel.TaperHl = d.plumbLD - mPacificGlassCalculation.panelBottomDeduct
        panel.TaperTl = d.plumbLS

        panel.TaperHr = d.plumbRD - mPacificGlassCalculation.panelBottomDeduct
        panel.TaperTr = d.plumbRS

        panel.DrawPanel(grf)
        mp.panel = panel
    End Sub
    ''' <summary>
    ''' A side panel keeps its full width, but its height loses both the bottom and top deducts. For
    ''' example, 72 with a 0.5 bottom and a 0.25 top deduct gives 71.25.
    ''' </summary>
    Private Sub ApplyLeftDeducts(ByVal d As m3dPanel.PanelDims)
        Dim botDeduct As Single = 0.0F
        Dim topDeduct As Single = 0.0F
        botDeduct = mPacificGlassCalculation.panelBottomDeduct
        topDeduct = mPacificGlassCalculation.panelTopDeduct
        gWidth = d.pWidth
        gHeight = d.pHeight - botDeduct - topDeduct
    End Sub


    Public Sub SetRightObject(ByVal grf As Graphics, ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
        Dim panel As Object = New cDrawRightPnl()
        SetRightPanelCommon(panel, d)

        panel.TaperHR = d.plumbRD - mPacificGlassCalculation.panelBottomDeduct
        panel.TaperTR = d.plumbRS

        panel.TaperHl = d.plumbLD - mPacificGlassCalculation.panelBottomDeduct
        panel.TaperTl = d.plumbLS

        panel.DrawPanel(grf)
        mp.panel = panel
    End Sub
    Private Sub ApplyRightDeducts(ByVal d As m3dPanel.PanelDims)
        Dim botDeduct As Single = mPacificGlassCalculation.panelBottomDeduct
        Dim topDeduct As Single = mPacificGlassCalculation.panelTopDeduct
        gWidth = d.pWidth
        gHeight = d.pHeight - botDeduct - topDeduct
    End Sub
    ''' <summary>
    ''' The deducts are applied first because SetSidePanel is passed gWidth and gHeight.
    ''' </summary>
    Private Sub SetLeftPanelCommon(pnl As Object, d As m3dPanel.PanelDims)
        ApplyLeftDeducts(d)
        SetSidePanel(pnl, d, mShowerUnit.edgeWork.Polished, thisHingeLoc(d), gWidth, gHeight, 0)
    End Sub
    Private Sub SetRightPanelCommon(pnl As Object, d As m3dPanel.PanelDims)
        ApplyRightDeducts(d)
        SetSidePanel(pnl, d, mShowerUnit.edgeWork.Polished, thisHingeLoc(d), gWidth, gHeight, 0)
    End Sub
End Module
