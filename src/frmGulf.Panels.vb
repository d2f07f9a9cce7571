' Builds a 3D model of a bypass shower from the form's inputs and redraws it from several camera
' positions. setPanels rebuilds the shared m3dPanel.Shower from scratch: first the door opening
' object, then the two bypass panels in mPacific.BP_Panel, then any left and right side panels.
' Each side panel is drawn as it is added and written back to its mPacific source with its model
' index and glass. After the panels, setPanels adds header, channel and bypass details and runs
' the parts calculation. my3d sizes the camera's drawing surfaces to PB1 and calls setPanels, and
' each view handler calls my3d before placing the camera and drawing again.
Imports SpeedGauge

Partial Public Class frmGulf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' setPanels returns at once while this is False, so no model is built before the form marks
    ''' itself loaded.
    ''' </summary>
    Private frmLoaded As Boolean

    ''' <summary>
    ''' Fills towel bar or handle parameters for each side of the door opening and passes both sides
    ''' to AddBypassTbar_3D. A side whose pull span box (txtPSL or txtPSR) holds "0" gets a towel
    ''' bar, and any other value gives a handle on that edge instead. So each side carries only one
    ''' kind, and the unused parameter object keeps its defaults.
    ''' </summary>
    Private Sub setTowelBars(ByRef ishower As m3dPanel.tShower, ByRef ipanel As m3dPanel.PanelDims)
        ' A zero door width or height means there is no door, and a framed door gets no bars from
        ' here; in these cases nothing is added to the model.
        If txtDW.Text = "0" Or txtDH.Text = "0" Then Exit Sub
        If mGulf.GulDoorOpt = mGulf.GulDoorOpts.Framed Then Exit Sub

        Dim leftBar As New mShowerUnit.TbarParam

        If txtPSL.Text = "0" Then
            leftBar.mTbarSpan = txtTBL.Text
            leftBar.mFromEdge = txtPEL.Text
            ' The knob flag comes from the combo text, so it depends on these exact phrases
            ' appearing in the list items.
            leftBar.mKnob = InStr(cmbBarL.Text, "with Knob") > 0 Or InStr(cmbBarL.Text, "Back Knob") > 0
            leftBar.mFromBtm = txtPB.Text
            leftBar.mHoleSize = mShowerUnit.Decm(cmbHoleL.Text)
        End If

        Dim rightBar As New mShowerUnit.TbarParam

        If txtPSR.Text = "0" Then
            rightBar.mTbarSpan = txtTBR.Text
            rightBar.mFromEdge = txtPER.Text
            rightBar.mKnob = InStr(cmbBarR.Text, "with Knob") > 0 Or InStr(cmbBarR.Text, "Back Knob") > 0
            rightBar.mFromBtm = txtPB.Text
            rightBar.mHoleSize = mShowerUnit.Decm(cmbHoleR.Text)
        End If

        Dim leftHandle As New mShowerUnit.HandleParam

        If txtPSL.Text <> "0" Then
            leftHandle.mHandleLocation = mShowerUnit.PanelEdges.LeftEdge
            leftHandle.mHandleSpan = txtPSL.Text
            ' The handle is centred on the pull height: with txtPB at 40 and a span of 12, it
            ' starts 40 - 12 / 2 = 34 up from the bottom.
            leftHandle.mHandleFromBtm = txtPB.Text - (leftHandle.mHandleSpan / 2)
            leftHandle.mHandleFromEdge = txtPEL.Text
            leftHandle.mHoleSize = mShowerUnit.Decm(cmbHoleL.Text)
            ' This is chosen by list position, not by text, so reordering cmbBarL's items changes
            ' which entries set mLadder.
            leftHandle.mLadder = (cmbBarL.SelectedIndex = 11 Or cmbBarL.SelectedIndex = 17)
        End If

        Dim rightHandle As New mShowerUnit.HandleParam

        If txtPSR.Text <> "0" Then
            rightHandle.mHandleLocation = mShowerUnit.PanelEdges.RightEdge
            rightHandle.mHandleSpan = txtPSR.Text
            ' Centred on txtPB the same way as the left handle.
            rightHandle.mHandleFromBtm = txtPB.Text - (rightHandle.mHandleSpan / 2)
            rightHandle.mHandleFromEdge = txtPER.Text
            rightHandle.mHoleSize = mShowerUnit.Decm(cmbHoleR.Text)
            ' Uses the same list-position rule as the left side, applied to cmbBarR.
            rightHandle.mLadder = (cmbBarR.SelectedIndex = 11 Or cmbBarR.SelectedIndex = 17)
        End If
        ' Both sides go to the model together, along with the state of ckHandleLeft.
        m3dPanel.AddBypassTbar_3D(ishower, ipanel, leftBar, rightBar, ckHandleLeft.Checked, leftHandle, rightHandle)


    End Sub

    ''' <summary>
    ''' Rebuilds the whole model on each call and leaves the results in m3dPanel.Shower and in the
    ''' mPacific panel arrays. Any exception is caught at the end, so a failure leaves the model
    ''' built only up to the failing step and the parts calculation unrun.
    ''' </summary>
    Public Sub setPanels()
        If mGlobal.Loading Then Exit Sub
        If frmLoaded = False Then Exit Sub
        Try

            ' A new tShower discards every panel of the previous build, so the indices returned by
            ' addPanel_3D start over.
            m3dPanel.Shower = New m3dPanel.tShower
            mPacific.atTop = m3dPanel.PanelStyles.Header
            m3dPanel.Shower.Color = mPacific.translateHdColor(mPacific.optHDColor)
            m3dPanel.Shower.Glass = mPacific.translateGlColor(mPacific.optGLColor)
            m3dPanel.Shower.Thold = True
            m3dPanel.Shower.NORREVO = mPacific.optNORREVO
            mPacific.optGlazedKD = mGulf.gulGlazedKD
            ' addPanel_3D returns the index of a new slot in Shower.pDims. This first slot is the
            ' door opening, and the side panel loops below reach it as pDims(0).
            Dim surround As Integer = m3dPanel.addPanel_3D(m3dPanel.Shower)

            Dim leftDoor As Integer
            Dim rightDoor As Integer
            Dim firstPanel As Integer = surround

            'setup BP_Panels
            m3dPanel.Shower.pDims(surround) = New m3dPanel.PanelDims(m3dPanel.panelTypes.Door, m3dPanel.iLoc.iDoorLeft)
            m3dPanel.Shower.pDims(surround).pIndex = -1     'not needed for first object
            m3dPanel.Shower.pDims(surround).pGlColor = cmbGlass.Text
            m3dPanel.Shower.pDims(surround).pThick = mGulf.GulGlassThickness
            m3dPanel.Shower.pDims(surround).pWidth = mGlobal.dbl(txtDW.Text)
            m3dPanel.Shower.pDims(surround).pHeight = txtDH.Text
            m3dPanel.Shower.pDims(surround).uHeight = txtDH.Text
            m3dPanel.Shower.pDims(surround).levelL1 = lblLev.Text
            m3dPanel.Shower.pDims(surround).pHeight2 = txtDH.Text
            m3dPanel.Shower.pDims(surround).lastPanelLeft = True
            m3dPanel.Shower.pDims(surround).lastPanelRight = True
            m3dPanel.Shower.pDims(surround).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
            m3dPanel.Shower.pDims(surround).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
            m3dPanel.DrawPanel(m3dPanel.Shower, m3dPanel.Shower.pDims(surround))

            ' Bars are added against the opening object only after it has been drawn.
            setTowelBars(m3dPanel.Shower, m3dPanel.Shower.pDims(surround))

            leftDoor = 1

            mPacific.BP_Panel(1) = New m3dPanel.PanelDims
            mPacific.BP_Panel(1).pType = m3dPanel.panelTypes.Door1
            mPacific.BP_Panel(1).pLocation = m3dPanel.iLoc.iDoorLeft
            mPacific.BP_Panel(1).pName = "Bypass Panel 1"
            mPacific.BP_Panel(1).pIndex = 1
            mPacific.BP_Panel(1).pGlColor = cmbGlass.Text
            mPacific.BP_Panel(1).pThick = mGulf.GulGlassThickness
            ' Both bypass panels get the same width: half the opening width passed through
            ' RoundUp16.
            mPacific.BP_Panel(1).pWidth = mShowerUnit.RoundUp16(mGlobal.dbl(txtDW.Text) / 2)
            mPacific.BP_Panel(1).pHeight = txtDH.Text
            mPacific.BP_Panel(1).uHeight = txtDH.Text
            mPacific.BP_Panel(1).pHeight2 = txtDH.Text
            ' Outage and bar or handle data are filled only when GulDoorOpt is not 0; otherwise
            ' the bypass panel keeps its defaults for these.
            If mGulf.GulDoorOpt <> 0 Then
                'Tbars light left
                mPacific.BP_Panel(1).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                ' Same rule as setTowelBars: a zero pull span gives a towel bar, and anything else
                ' gives a handle centred on txtPB.
                If txtPSL.Text = 0 Then
                    mPacific.BP_Panel(1).mTbars.mTbarLocation = mShowerUnit.PanelEdges.LeftEdge
                    mPacific.BP_Panel(1).mTbars.mTbarSpan = txtTBL.Text
                    mPacific.BP_Panel(1).mTbars.mFromEdge = txtPEL.Text
                    mPacific.BP_Panel(1).mTbars.mFromBtm = txtPB.Text
                    mPacific.BP_Panel(1).mTbars.mHoleSize = mShowerUnit.Decm(cmbHoleL.Text)
                    mPacific.BP_Panel(1).mTbars.mDesc = cmbBarL.Text
                Else
                    mPacific.BP_Panel(1).mHandles.mHandleLocation = mShowerUnit.PanelEdges.LeftEdge
                    mPacific.BP_Panel(1).mHandles.mHandleSpan = txtPSL.Text
                    mPacific.BP_Panel(1).mHandles.mHandleFromEdge = txtPEL.Text
                    mPacific.BP_Panel(1).mHandles.mHandleFromBtm = txtPB.Text - (mPacific.BP_Panel(1).mHandles.mHandleSpan / 2)
                    mPacific.BP_Panel(1).mHandles.mHoleSize = mShowerUnit.Decm(cmbHoleL.Text)
                    mPacific.BP_Panel(1).mHandles.mDesc = cmbBarL.Text
                End If
            End If
            mPacific.BP_Panel(1).FabDoor = ckFabDoor.Checked

            rightDoor = 2

            mPacific.BP_Panel(2) = New m3dPanel.PanelDims
            mPacific.BP_Panel(2).pType = m3dPanel.panelTypes.Door2
            mPacific.BP_Panel(2).pLocation = m3dPanel.iLoc.iDoorRight
            mPacific.BP_Panel(2).pName = "Bypass Panel 2"
            mPacific.BP_Panel(2).pIndex = 2
            mPacific.BP_Panel(2).pGlColor = cmbGlass.Text
            mPacific.BP_Panel(2).pThick = mGulf.GulGlassThickness
            mPacific.BP_Panel(2).pWidth = mShowerUnit.RoundUp16(mGlobal.dbl(txtDW.Text) / 2)
            mPacific.BP_Panel(2).pHeight = txtDH.Text
            mPacific.BP_Panel(2).uHeight = txtDH.Text
            mPacific.BP_Panel(2).pHeight2 = txtDH.Text
            If mGulf.GulDoorOpt <> 0 Then
                'Tbars light right
                mPacific.BP_Panel(2).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                If txtPSR.Text = "0" Then
                    mPacific.BP_Panel(2).mTbars.mTbarLocation = mShowerUnit.PanelEdges.RightEdge
                    mPacific.BP_Panel(2).mTbars.mTbarSpan = txtTBR.Text
                    mPacific.BP_Panel(2).mTbars.mFromEdge = txtPER.Text
                    mPacific.BP_Panel(2).mTbars.mFromBtm = txtPB.Text
                    mPacific.BP_Panel(2).mTbars.mHoleSize = mShowerUnit.Decm(cmbHoleR.Text)
                    mPacific.BP_Panel(2).mTbars.mDesc = cmbBarR.Text
                Else
                    'handles
                    mPacific.BP_Panel(2).mHandles.mHandleLocation = mShowerUnit.PanelEdges.RightEdge
                    mPacific.BP_Panel(2).mHandles.mHandleSpan = txtPSR.Text
                    mPacific.BP_Panel(2).mHandles.mHandleFromEdge = txtPER.Text
                    mPacific.BP_Panel(2).mHandles.mHandleFromBtm = txtPB.Text - (mPacific.BP_Panel(2).mHandles.mHandleSpan / 2)
                    mPacific.BP_Panel(2).mHandles.mHoleSize = mShowerUnit.Decm(cmbHoleR.Text)
                    mPacific.BP_Panel(2).mHandles.mDesc = cmbBarR.Text
                End If
            End If
            mPacific.BP_Panel(2).FabDoor = ckFabDoor.Checked

            'left panels--------------------------------------------------------
            Dim i As Integer


            ' Side panels come from mPacific.LeftPanel, with Nothing entries skipped. Each present
            ' panel gets a new model slot filled from its source.
            For i = 0 To UBound(mPacific.LeftPanel)
                If mPacific.LeftPanel(i) IsNot Nothing Then
                    ' Once a first left panel exists, the opening object and bypass panel 1 no
                    ' longer end the run on the left, so their left edge becomes plumb with zero
                    ' distance.
                    If i = 0 Then
                        m3dPanel.Shower.pDims(0).lastPanelLeft = False
                        m3dPanel.Shower.pDims(0).setLeftOutage("Plumb", "0")
                    End If

                    If i = 0 Then
                        m3dPanel.Shower.pDims(0).lastPanelLeft = False
                        m3dPanel.Shower.pDims(0).setLeftOutage("Plumb", "0")
                        mPacific.BP_Panel(1).lastPanelLeft = False
                        mPacific.BP_Panel(1).setLeftOutage("Plumb", "0")
                    End If

                    surround = m3dPanel.addPanel_3D(m3dPanel.Shower)

                    ' The constructor takes type and location from the source, and the remaining
                    ' geometry is copied field by field. Thickness comes from
                    ' GulPanelGlassThickness rather than from the source.
                    m3dPanel.Shower.pDims(surround) = New m3dPanel.PanelDims(mPacific.LeftPanel(i).pType, mPacific.LeftPanel(i).pLocation)
                    m3dPanel.Shower.pDims(surround).pIndex = i
                    m3dPanel.Shower.pDims(surround).pWidth = mPacific.LeftPanel(i).pWidth
                    m3dPanel.Shower.pDims(surround).levelL1 = mPacific.LeftPanel(i).levelL1
                    m3dPanel.Shower.pDims(surround).pSeat1 = mPacific.LeftPanel(i).pSeat1
                    m3dPanel.Shower.pDims(surround).levelL2 = mPacific.LeftPanel(i).levelL2
                    m3dPanel.Shower.pDims(surround).pRise1 = mPacific.LeftPanel(i).pRise1
                    m3dPanel.Shower.pDims(surround).plumbR1 = mPacific.LeftPanel(i).plumbR1

                    m3dPanel.Shower.pDims(surround).pSeat2 = mPacific.LeftPanel(i).pSeat2
                    m3dPanel.Shower.pDims(surround).levelL3 = mPacific.LeftPanel(i).levelL3
                    m3dPanel.Shower.pDims(surround).pRise2 = mPacific.LeftPanel(i).pRise2
                    m3dPanel.Shower.pDims(surround).plumbR2 = mPacific.LeftPanel(i).plumbR2

                    m3dPanel.Shower.pDims(surround).levelS1 = mPacific.LeftPanel(i).levelS1
                    m3dPanel.Shower.pDims(surround).pAngle = mPacific.LeftPanel(i).pAngle
                    m3dPanel.Shower.pDims(surround).tAngle = mPacific.LeftPanel(i).tAngle
                    m3dPanel.Shower.pDims(surround).sMiter = mPacific.LeftPanel(i).sMiter
                    m3dPanel.Shower.pDims(surround).pADJ = mPacific.LeftPanel(i).pADJ
                    m3dPanel.Shower.pDims(surround).pStep = mPacific.LeftPanel(i).pStep
                    m3dPanel.Shower.pDims(surround).pHeight = mPacific.LeftPanel(i).pHeight
                    m3dPanel.Shower.pDims(surround).pHeight2 = mPacific.LeftPanel(i).pHeight2
                    m3dPanel.Shower.pDims(surround).uHeight = mPacific.LeftPanel(i).uHeight
                    m3dPanel.Shower.pDims(surround).pName = mPacific.LeftPanel(i).pName
                    m3dPanel.Shower.pDims(surround).pGlColor = mPacific.LeftPanel(i).pGlColor
                    m3dPanel.Shower.pDims(surround).pThick = mGulf.GulPanelGlassThickness
                    ' The panel added before this one loses last-left status. surround - 1 relies
                    ' on addPanel_3D handing out consecutive indices.
                    If i > 0 Then
                        m3dPanel.Shower.pDims(surround - 1).lastPanelLeft = False
                        m3dPanel.Shower.pDims(surround - 1).setLeftOutage("Plumb", "0")
                        mPacific.LeftPanel(i - 1).lastPanelLeft = False
                        mPacific.LeftPanel(i - 1).setLeftOutage("Plumb", "0")
                    End If

                    ' The outermost panel, at index 2 or with an empty next slot, takes the wall
                    ' outage from lblLW and lblPlumbDistL. OrElse keeps LeftPanel(i + 1) from
                    ' being read when i is 2. With panels at 0 and 1, panel 0 is marked last at i
                    ' = 0, then at i = 1 it is reset to plumb and panel 1 becomes last.
                    If i = 2 OrElse mPacific.LeftPanel(i + 1) Is Nothing Then
                        m3dPanel.Shower.pDims(surround).lastPanelLeft = True
                        m3dPanel.Shower.pDims(surround).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                        mPacific.LeftPanel(i).lastPanelLeft = m3dPanel.Shower.pDims(surround).lastPanelLeft
                        mPacific.LeftPanel(i).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                    End If

                    ' The model index, pIndex and thickness are written back to the source panel
                    ' so that the glass calculation and later code see them.
                    mPacific.LeftPanel(i).pi = surround
                    mPacific.LeftPanel(i).pIndex = m3dPanel.Shower.pDims(surround).pIndex
                    mPacific.LeftPanel(i).pThick = m3dPanel.Shower.pDims(surround).pThick
                    m3dPanel.DrawPanel(m3dPanel.Shower, m3dPanel.Shower.pDims(surround))
                    ' A towel bar is added only when the source panel has a nonzero span.
                    If mPacific.LeftPanel(i).mTbars.mTbarSpan <> 0 Then m3dPanel.AddTbar_3D(m3dPanel.Shower, m3dPanel.Shower.pDims(surround), mPacific.LeftPanel(i).mTbars)
                    ' SetGulfGlassObject fills glassLite on the source panel, and the model slot
                    ' is then given the same glassLite.
                    mGulfGlassCalc.SetGulfGlassObject(mPacific.LeftPanel(i))
                    m3dPanel.Shower.pDims(surround).glassLite = mPacific.LeftPanel(i).glassLite
                End If
            Next i

            'right panels-------------------------------------------------------

            For j As Integer = 0 To UBound(mPacific.RightPanel)
                ' The right side mirrors the left, using BP_Panel(2), the right edge and the right
                ' outage labels.
                If mPacific.RightPanel(j) IsNot Nothing Then
                    If j = 0 Then
                        m3dPanel.Shower.pDims(0).lastPanelRight = False
                        m3dPanel.Shower.pDims(0).setRightOutage("Plumb", "0")
                        mPacific.BP_Panel(2).lastPanelRight = False
                        mPacific.BP_Panel(2).setRightOutage("Plumb", "0")
                    End If

                    surround = m3dPanel.addPanel_3D(m3dPanel.Shower)

                    m3dPanel.Shower.pDims(surround) = New m3dPanel.PanelDims(mPacific.RightPanel(j).pType, mPacific.RightPanel(j).pLocation)
                    m3dPanel.Shower.pDims(surround).pIndex = j
                    m3dPanel.Shower.pDims(surround).pWidth = mPacific.RightPanel(j).pWidth
                    m3dPanel.Shower.pDims(surround).levelL1 = mPacific.RightPanel(j).levelL1
                    m3dPanel.Shower.pDims(surround).pSeat1 = mPacific.RightPanel(j).pSeat1
                    m3dPanel.Shower.pDims(surround).levelL2 = mPacific.RightPanel(j).levelL2
                    m3dPanel.Shower.pDims(surround).pRise1 = mPacific.RightPanel(j).pRise1
                    m3dPanel.Shower.pDims(surround).plumbR1 = mPacific.RightPanel(j).plumbR1

                    m3dPanel.Shower.pDims(surround).pSeat2 = mPacific.RightPanel(j).pSeat2
                    m3dPanel.Shower.pDims(surround).levelL3 = mPacific.RightPanel(j).levelL3
                    m3dPanel.Shower.pDims(surround).pRise2 = mPacific.RightPanel(j).pRise2
                    m3dPanel.Shower.pDims(surround).plumbR2 = mPacific.RightPanel(j).plumbR2

                    m3dPanel.Shower.pDims(surround).levelS1 = mPacific.RightPanel(j).levelS1
                    m3dPanel.Shower.pDims(surround).pAngle = mPacific.RightPanel(j).pAngle
                    m3dPanel.Shower.pDims(surround).tAngle = mPacific.RightPanel(j).tAngle
                    m3dPanel.Shower.pDims(surround).sMiter = mPacific.RightPanel(j).sMiter
                    m3dPanel.Shower.pDims(surround).pADJ = mPacific.RightPanel(j).pADJ
                    m3dPanel.Shower.pDims(surround).pStep = mPacific.RightPanel(j).pStep
                    m3dPanel.Shower.pDims(surround).pHeight = mPacific.RightPanel(j).pHeight
                    m3dPanel.Shower.pDims(surround).pHeight2 = mPacific.RightPanel(j).pHeight2
                    m3dPanel.Shower.pDims(surround).uHeight = mPacific.RightPanel(j).uHeight
                    m3dPanel.Shower.pDims(surround).pName = mPacific.RightPanel(j).pName
                    m3dPanel.Shower.pDims(surround).pGlColor = mPacific.RightPanel(j).pGlColor
                    m3dPanel.Shower.pDims(surround).pThick = mGulf.GulPanelGlassThickness
                    If j > 0 Then
                        m3dPanel.Shower.pDims(surround - 1).lastPanelRight = False
                        m3dPanel.Shower.pDims(surround - 1).setRightOutage("Plumb", "0")
                        mPacific.RightPanel(j - 1).lastPanelRight = False
                        mPacific.RightPanel(j - 1).setRightOutage("Plumb", "0")
                    End If
                    ' Same outermost-panel test as on the left, with OrElse guarding RightPanel(j
                    ' + 1) when j is 2.
                    If j = 2 OrElse mPacific.RightPanel(j + 1) Is Nothing Then
                        m3dPanel.Shower.pDims(surround).lastPanelRight = True
                        m3dPanel.Shower.pDims(surround).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                        mPacific.RightPanel(j).lastPanelRight = m3dPanel.Shower.pDims(surround).lastPanelRight
                        mPacific.RightPanel(j).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                    End If

                    mPacific.RightPanel(j).pi = surround
                    mPacific.RightPanel(j).pIndex = m3dPanel.Shower.pDims(surround).pIndex
                    mPacific.RightPanel(j).pThick = m3dPanel.Shower.pDims(surround).pThick
                    m3dPanel.DrawPanel(m3dPanel.Shower, m3dPanel.Shower.pDims(surround))
                    If mPacific.RightPanel(j).mTbars.mTbarSpan <> 0 Then m3dPanel.AddTbar_3D(m3dPanel.Shower, m3dPanel.Shower.pDims(surround), mPacific.RightPanel(j).mTbars)
                    mGulfGlassCalc.SetGulfGlassObject(mPacific.RightPanel(j))
                    m3dPanel.Shower.pDims(surround).glassLite = mPacific.RightPanel(j).glassLite
                End If
            Next j

            ' Header detail is added only when the model holds a door at Door(0).
            If m3dPanel.Shower.Door(0) IsNot Nothing Then
                Dim doorIndex As Integer = 2
                m3dPanel.setHeaderDetail(m3dPanel.Shower, doorIndex)
            End If
            ' Channels are set for the whole shower only after every panel is in place.
            m3dPanel.setGulfHorizChannel(m3dPanel.Shower)
            m3dPanel.setGulfVertChannel(m3dPanel.Shower)

            ' Bypass detail and glass are set only when there is a door with a nonzero width. The
            ' two semi-frameless options take one path, and every other option takes the framed
            ' path with the handle side.
            If Not mPacific.noDoor And txtDW.Text <> 0 Then
                If mGulf.GulDoorOpt = mGulf.GulDoorOpts.SemiFL14 Or mGulf.GulDoorOpt = mGulf.GulDoorOpts.SemiFL38 Then
                    m3dPanel.setSemi_FL_BypassDetail(m3dPanel.Shower, m3dPanel.Shower.Door(0))
                Else
                    m3dPanel.setFramed_BypassDetail(m3dPanel.Shower, m3dPanel.Shower.Door(0), ckHandleLeft.Checked)
                End If
                'set the glass object for bypass glass
                mGulfGlassCalc.SetGulfGlassObject(mPacific.BP_Panel(1))
                mGulfGlassCalc.SetGulfGlassObject(mPacific.BP_Panel(2))
                ' StockDoor is True only when the glass of both bypass panels reports stockdoor.
                mPacific.StockDoor = mPacific.BP_Panel(1).glassLite.panel.stockdoor And mPacific.BP_Panel(2).glassLite.panel.stockdoor
            End If

            ' The parts calculation runs after all glass objects are set, and only then is
            ' liveFeedback called.
            mGulfPartsCalc.CalculateGulfParts()
            liveFeedback()

        Catch ex As Exception
            ' Errors are reported in the help box instead of being raised, each on a new line
            ' prefixed with "! ".
            txtHelp.Text &= vbNewLine & "! " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Set to 0 by Set_3D and by every view preset before the camera is placed.
    ''' </summary>
    Private wheelP As Integer

    ''' <summary>
    ''' Points the camera at PB1 with a new bitmap of the box's current size, an offscreen Graphics
    ''' on that bitmap (GBuf) and a direct Graphics on the box (Hdl), then rebuilds and draws the
    ''' model. Every view handler calls this first, so each view change also rebuilds the whole
    ''' model.
    ''' </summary>
    Public Sub my3d()
        With m3dPanel.Camera
            .PictureBoxName = PB1.Name
            .Bmp = New Bitmap(PB1.Width, PB1.Height, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
            .GBuf = Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics
            .FOV = 500

            ' Z gets a default only when it is zero: with FOV 500 that is 4500. A nonzero Z from
            ' an earlier view is kept.
            If .Z = 0 Then
                .Z = .FOV * 9
            End If
            .cWidth = PB1.Width
            .cHeight = PB1.Height
        End With
        ' lblCount is cleared before the rebuild.
        lblCount.Text = 0
        setPanels()
        m3dShower.Draw(m3dPanel.Shower)
    End Sub

    ''' <summary>
    ''' my3d rebuilds and draws with the old camera first. The six parsed values are then applied,
    ''' the model is drawn again and the bitmap is shown in PB1.Image. Val gives 0 for any part that
    ''' does not start with a number.
    ''' </summary>
    Public Sub Set_3D(ByVal xyz As String)
        ' xyz must hold six comma-separated values: X, Y, Z, rx, ry, rz. Fewer than six throws
        ' after the model has already been rebuilt.
        Dim p() As String = Split(xyz, ",")
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = Val(p(0))
        m3dPanel.Camera.Y = Val(p(1))
        m3dPanel.Camera.Z = Val(p(2))
        m3dPanel.Camera.rx = Val(p(3))
        m3dPanel.Camera.ry = Val(p(4))
        m3dPanel.Camera.rz = Val(p(5))
        m3dShower.Draw(m3dPanel.Shower)
        PB1.Image = m3dPanel.Camera.Bmp
    End Sub
    ''' <summary>
    ''' This view shifts the camera to X 600 and turns it by ry -0.78, twice the values of
    ''' Set_3D_Left. Z is reset to FOV * 9, so any earlier zoom is dropped.
    ''' </summary>
    Private Sub Set_3D_Left2(sender As Object, e As EventArgs) Handles Button9.Click
        Dim a5 As Single = -0.78
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = 600
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = a5
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        m3dShower.Draw(m3dPanel.Shower)
    End Sub
    ''' <summary>
    ''' This view uses X 300 and ry -0.39, with Z reset to FOV * 9.
    ''' </summary>
    Private Sub Set_3D_Left(sender As Object, e As EventArgs) Handles Button8.Click
        Dim a5 As Single = -0.39
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = 300
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = a5
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        m3dShower.Draw(m3dPanel.Shower)
    End Sub

    ''' <summary>
    ''' Straight-on view with every offset and rotation zero and Z back at FOV * 9, which is 4500.
    ''' </summary>
    Private Sub Reset_3D(sender As Object, e As EventArgs) Handles Reset.Click
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = 0
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = 0
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        m3dShower.Draw(m3dPanel.Shower)
    End Sub


    ''' <summary>
    ''' Mirrors Set_3D_Left: X -300 with ry 0.39.
    ''' </summary>
    Private Sub Set_3D_Right(sender As Object, e As EventArgs) Handles Button7.Click
        Dim a5 As Single = 0.39
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = -300
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = a5
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        m3dShower.Draw(m3dPanel.Shower)
    End Sub
    ''' <summary>
    ''' Mirrors Set_3D_Left2: X -600 with ry 0.78, Z reset to FOV * 9.
    ''' </summary>
    Private Sub Set_3D_Right2(sender As Object, e As EventArgs) Handles Button10.Click
        Dim a5 As Single = 0.78
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = -600
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = a5
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        m3dShower.Draw(m3dPanel.Shower)
    End Sub

End Class
