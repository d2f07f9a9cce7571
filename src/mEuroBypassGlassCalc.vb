Imports QE_Creator.m3dPanel
Imports QE_Creator.mShowerUnit

''' <summary>
''' Glass of the Euro Bypass (Duet slider, Duo glide): two 3/8 bypass lites, each half the opening,
''' hung by two rollers from the running rail; the same lite deductions as the 3/8 semi-frameless
''' bypass (mGulfGlassCalc).
''' </summary>
Module mEuroBypassGlassCalc

    ''' <summary>
    ''' Worked number: a 60 x 76 opening gives two lites of 30 1/2 x 73 3/8 (half the opening, 30,
    ''' less the width deduct of -1/2, and 76 less 2 5/8). The two roller holes are 11/16 down and 3
    ''' in from each side edge.
    ''' </summary>
    Public Sub SetEuroBypassGlassObject(ByVal d As PanelDims)
        If d Is Nothing Then Exit Sub
        d.glassLite = New glsLite
        d.glassLite.bmp = My.Resources.QEwatermark
        Dim grf As Graphics = Graphics.FromImage(d.glassLite.bmp)
        Dim dw As New cDrawHingeDoor
        dw.DoorType = IIf(euroBPOpt = euroBPOpts.Duo, cDrawHingeDoor.doorTypes.Duo, cDrawHingeDoor.doorTypes.Duet)
        dw.branch = mGlobal.branch
        dw.norrevo = mPacific.optNORREVO
        dw.Quantity = 1
        dw.GlassThick = Frac(d.pThick)
        dw.GlassColor = d.pGlColor
        dw.EdgeWork = edgeWork.Polished
        dw.PanelWidth = d.pWidth - doorWidthDeduct()
        dw.PanelHeight = d.pHeight - doorHeightDeduct()
        dw.FabStockDoor = d.FabDoor
        dw.PlumbL = IIf(Math.Abs(dblVOutage(d.plumbLW)) > 1 / 4, dblVOutage(d.plumbLW), 0)
        dw.PlumbR = IIf(Math.Abs(dblVOutage(d.plumbRW)) > 1 / 4, dblVOutage(d.plumbRW), 0)
        dw.TaperTL = ""
        dw.TaperTR = ""
        dw.HingeLocation = IIf(d.pLocation = iLoc.iDoorLeft, PanelEdges.RightEdge, PanelEdges.LeftEdge)
        dw.BugOption = BugOptions.oposite
        Dim tp As TbarParam = d.mTbars
        dw.AddHandleFab(tp.mTbarLocation, 0, tp.mFromEdge, tp.mFromBtm, tp.mTbarSpan, tp.mHoleSize)
        Dim cp As HandleParam = d.mHandles
        dw.AddHandleFab(cp.mHandleLocation, cp.mHandleSpan, cp.mHandleFromEdge, cp.mHandleFromBtm, 0, cp.mHoleSize)
        dw.mEuroHoles.mTopDist = 11 / 16
        dw.mEuroHoles.mLeftEdge = 3
        dw.mEuroHoles.mRightEdge = 3
        dw.mEuroHoles.mTopHole = 7 / 16
        dw.DrawPanel(grf, d.pIndex)
        grf.Dispose()
        d.glassLite.panel = dw
    End Sub

    ''' <summary>
    ''' From the opening height: the running rail and rollers above the lite and the clearance below.
    ''' </summary>
    Public Function doorHeightDeduct() As Single
        Return 21 / 8
    End Function

    ''' <summary>
    ''' From half the opening: negative, so each lite is 1/2 wider than half and the two overlap 1
    ''' where they meet.
    ''' </summary>
    Public Function doorWidthDeduct() As Single
        Return -1 / 2
    End Function
End Module
