Imports QE_Creator.m3dPanel
Imports QE_Creator.mShowerUnit

''' <summary>
''' Glass of the Euro Glide: the sliding door hung from the bar on two rollers, the fixed panel it
''' slides behind, the optional extra panel on the handle side and the side panels beyond them
''' (deducted as the frameless panels are, mHybridGlassCalc.SetPanelObject).
''' </summary>
Module mEuroGlideGlassCalc
    Private gWidth As Single
    Private gHeight As Single
    Private gSeat1 As Single
    Private gRise1 As Single

    Public Sub SetEuroGlideGlassObject(ByVal d As PanelDims)
        If d Is Nothing Then Exit Sub
        d.glassLite = New glsLite
        SetEuroGlideGlassObject(d.glassLite, d)
    End Sub
    Public Sub SetEuroGlideGlassObject(ByVal mp As glsLite, ByVal d As PanelDims)
        mp.bmp = My.Resources.QEwatermark
        Dim grf As Graphics = Graphics.FromImage(mp.bmp)
        If d.pName = "DoorE" Then
            SetEuroGlideDoorObject(grf, mp, d)
        ElseIf d.pName = "Fixed" Or d.pName = "Extra" Then
            SetFixedObject(grf, mp, d)
        ElseIf d.pLocation = iLoc.iLeft Or d.pLocation = iLoc.iRight Then
            mHybridGlassCalc.SetPanelObject(grf, mp, d, d.pLocation = iLoc.iLeft, mPacificGlassCalculation.panelBottomDeduct(), 0)
        End If
        grf.Dispose()
    End Sub

    ''' <summary>
    ''' The door clears the floor by the below-door deduction (frmEuroDeductions); lowering it below
    ''' the curb (frmEuroDoorLower) gives that much back.
    ''' </summary>
    Public Function doorHeightDeduct() As Single
        Return Decm(mPacific.dedBtm) - mEuroGlide.egDoorBelowCurb
    End Function

    ''' <summary>
    ''' Worked number: a 30 x 76 door with the standard 3/8 below it gives 30 x 75 5/8. The two
    ''' roller holes are 4 down and 5 in from each side edge, where the rollers are drawn.
    ''' </summary>
    Public Sub SetEuroGlideDoorObject(ByVal grf As Graphics, ByVal mp As glsLite, ByVal d As PanelDims)
        Dim dw As New cDrawHingeDoor
        gWidth = d.pWidth
        gHeight = d.pHeight - doorHeightDeduct()
        dw.DoorType = cDrawHingeDoor.doorTypes.Euro
        dw.branch = mGlobal.branch
        dw.norrevo = mPacific.optNORREVO
        dw.Quantity = 1
        dw.GlassThick = Frac(d.pThick)
        dw.GlassColor = d.pGlColor
        dw.EdgeWork = edgeWork.Polished
        dw.PanelWidth = gWidth
        dw.PanelHeight = gHeight
        dw.FabStockDoor = d.FabDoor
        dw.TaperTL = ""
        dw.TaperTR = ""
        dw.HingeLocation = IIf(d.pLocation = iLoc.iDoorLeft, PanelEdges.RightEdge, PanelEdges.LeftEdge)
        Dim tp As TbarParam = d.mTbars
        dw.AddHandleFab(tp.mTbarLocation, 0, tp.mFromEdge, tp.mFromBtm, tp.mTbarSpan, tp.mHoleSize)
        Dim cp As HandleParam = d.mHandles
        dw.AddHandleFab(cp.mHandleLocation, cp.mHandleSpan, cp.mHandleFromEdge, cp.mHandleFromBtm, 0, cp.mHoleSize)
        dw.mEuroHoles.mTopDist = 4
        dw.mEuroHoles.mLeftEdge = 5
        dw.mEuroHoles.mRightEdge = 5
        dw.mEuroHoles.mTopHole = 7 / 16
        dw.DrawPanel(grf, 1)
        mPacific.StockDoor = dw.StockDoor
        mp.panel = dw
    End Sub

    ''' <summary>
    ''' The fixed and extra panels: the wall deduct at their outer edge when nothing stands beyond
    ''' them, the bottom deduct of the base install, the bar at the top takes nothing. A notch
    ''' (frmEuroNotch) gives a notched lite whose seat takes the wall deduct.
    ''' Worked number: a 32 fixed panel 76 high at the wall, Hi channel at wall and base (5/16
    ''' each), gives 31 11/16 x 75 11/16.
    ''' </summary>
    Private Sub SetFixedObject(ByVal grf As Graphics, ByVal mp As glsLite, ByVal d As PanelDims)
        Dim isLeft As Boolean = d.pLocation = iLoc.iLeft
        Dim isLast As Boolean = IIf(isLeft, d.lastPanelLeft, d.lastPanelRight)
        Dim wallDeduct As Single = IIf(isLast, mPacificGlassCalculation.panelWallDeduct, 0)
        Dim bottomDeduct As Single = mPacificGlassCalculation.panelBottomDeduct
        gHeight = d.pHeight - bottomDeduct
        Dim pan As Object
        If isNotchPanel(d.pType) Then
            pan = If(isLeft, CObj(New cDrawLeftNch), New cDrawRightNch)
            gWidth = d.pWidth - bottomDeduct
            gSeat1 = d.pSeat1 + bottomDeduct - wallDeduct
            gRise1 = d.pRise1
        Else
            pan = If(isLeft, CObj(New cDrawLeftPnl), New cDrawRightPnl)
            gWidth = d.pWidth - wallDeduct
        End If
        SetSidePanel(pan, d, edgeWork.Polished, PanelEdges.LeftEdge, gWidth, gHeight, dblHOutage(d.levelL1))
        If isNotchPanel(d.pType) Then
            pan.Seat1 = gSeat1
            pan.Rise1 = gRise1
            pan.LevelSeat1 = dblHOutage(d.levelL2)
            pan.PlumbRise1 = dblVOutage(d.plumbR1)
        End If
        pan.DrawPanel(grf)
        mp.panel = pan
    End Sub
End Module
