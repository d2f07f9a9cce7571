' Builds a 3D model of a door and its left and right glass panels from the form's controls, then
' renders it through a shared Camera onto picture box PB1, with buttons and mouse drags moving
' that camera. setPanels drives the build: it replaces Shower, adds and draws the door, then each
' left panel and then each right panel. After each side's panels are drawn, a second pass over
' that side adds clamps and glass data. Whole-shower channels, clips and hinge detail come last,
' followed by the parts calculation. Each panel's pi field links a LeftPanel or RightPanel entry
' to its slot in Shower.pDims. my3d and every camera preset rebuild the whole model before drawing
' it.
Option Strict Off
Option Explicit On
Partial Public Class frmCarHybrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate for setPanels, which does nothing while this is False; nothing here sets it.
    ''' </summary>
    Dim frmLoaded As Boolean
    ''' <summary>
    ''' Point where the last mouse press landed in PB1; MouseMove measures drags from here, so each
    ''' drag sets an absolute rotation or pan rather than adding to the current one.
    ''' </summary>
    Dim mouseD As Point
    ''' <summary>
    ''' Running total of mouse-wheel deltas that sets the camera height; every preset view resets it
    ''' to 0.
    ''' </summary>
    Dim wheelP As Integer
    ''' <summary>
    ''' Text that txtDH or txtUH held when it last got focus.
    ''' </summary>
    Dim oldHeight As String

    ''' <summary>
    ''' The hinge goes on the side opposite the handle: iRight when the handle-left box is checked,
    ''' otherwise iLeft.
    ''' </summary>
    Private Function HingeLocation() As m3dPanel.iLoc
        HingeLocation = IIf(ckHandleLeft.Checked, m3dPanel.iLoc.iRight, m3dPanel.iLoc.iLeft)
    End Function

    ''' <summary>
    ''' Adds the handle hardware to the given door panel. It returns early when the door width or
    ''' height text is exactly "0", or when noDoor is set. Text such as "0.0" still passes this
    ''' check.
    ''' </summary>
    Private Sub setHandle(p As m3dPanel.PanelDims, location As m3dPanel.iLoc)
        If txtDW.Text = "0" Or txtDH.Text = "0" Then Exit Sub
        If noDoor Then
            Exit Sub
        End If
        ' Handle choices 1 and 7 set the flag passed as the last argument to AddHandle_3D.
        Dim sHolesbl As Boolean = cmbHandle.SelectedIndex = 1 Or cmbHandle.SelectedIndex = 7
        Call m3dPanel.AddHandle_3D(Shower, p, location, txtPS.Text, txtPE.Text, txtPB.Text, txtTB.Text, Decm(cmbHole.Text), sHolesbl)
    End Sub
    Public Sub setPanels()
        ' Both guards stop a rebuild from controls that are still being filled in.
        If Loading Then Exit Sub
        If Not frmLoaded Then Exit Sub
        Try
            ' Each call starts from a fresh Shower, so every panel, clamp and fitting from the
            ' last build is dropped and rebuilt.
            Shower = New m3dPanel.tShower

            Shower.Color = translateHdColor(optHDColor)
            Shower.Glass = translateGlColor(optGLColor)
            Shower.GWght = CType(cmbOptionGL.SelectedIndex, m3dPanel.pGlWeight)
            Shower.NORREVO = optNORREVO
            Shower.Thold = (AtlCurbOpt = AtlCurbOpts.Full)

            ' Maps combo indexes to styles. An index outside the listed values leaves the style
            ' from the previous call. The top list starts with none, while the bottom and wall
            ' lists end with it.
            If cmbOptionTop.SelectedIndex = 0 Then atTop = m3dPanel.PanelStyles.none
            If cmbOptionTop.SelectedIndex = 1 Then atTop = m3dPanel.PanelStyles.Sleeve
            If cmbOptionTop.SelectedIndex = 2 Then atTop = m3dPanel.PanelStyles.Header
            If cmbOptionTop.SelectedIndex = 3 Then atTop = m3dPanel.PanelStyles.Hi
            If cmbOptionTop.SelectedIndex = 4 Then atTop = m3dPanel.PanelStyles.Clamp
            If cmbOptionTop.SelectedIndex = 5 Then atTop = m3dPanel.PanelStyles.Clip
            If cmbPanelInstallB.SelectedIndex = 0 Then atBtm = m3dPanel.PanelStyles.Hi
            If cmbPanelInstallB.SelectedIndex = 1 Then atBtm = m3dPanel.PanelStyles.Low
            If cmbPanelInstallB.SelectedIndex = 2 Then atBtm = m3dPanel.PanelStyles.Clamp
            If cmbPanelInstallB.SelectedIndex = 3 Then atBtm = m3dPanel.PanelStyles.Clip
            If cmbPanelInstallB.SelectedIndex = 4 Then atBtm = m3dPanel.PanelStyles.none
            If cmbPanelInstallW.SelectedIndex = 0 Then atWall = m3dPanel.PanelStyles.Hi
            If cmbPanelInstallW.SelectedIndex = 1 Then atWall = m3dPanel.PanelStyles.Low
            If cmbPanelInstallW.SelectedIndex = 2 Then atWall = m3dPanel.PanelStyles.Clamp
            If cmbPanelInstallW.SelectedIndex = 3 Then atWall = m3dPanel.PanelStyles.Clip
            If cmbPanelInstallW.SelectedIndex = 4 Then atWall = m3dPanel.PanelStyles.none
            ' These are assigned straight from the text boxes; Option Strict Off lets the
            ' conversion happen implicitly.
            doorHeight = txtDH.Text
            unitHeight = txtUH.Text
            frontOpening = txtTotal.Text

            ' Manual clamps are erased before the rebuild re-adds them through addManualClamps.
            EraseManualClampsBtm()
            EraseManualClampsWall()

            cleanHardware()
            ' Records the hinge edge opposite the handle, matching HingeLocation.
            HngLoc = IIf(ckHandleLeft.Checked, mShowerUnit.PanelEdges.RightEdge, mShowerUnit.PanelEdges.LeftEdge)
            ' addPanel_3D returns the slot index for the new panel. dNext is reused for every
            ' later panel, so dNext2 keeps the door's slot.
            Dim dNext As Integer = m3dPanel.addPanel_3D(Shower)
            Dim dNext2 As Integer = dNext
            Shower.pDims(dNext) = New m3dPanel.PanelDims(m3dPanel.panelTypes.Door, m3dPanel.iLoc.iDoorLeft)
            Shower.pDims(dNext).pIndex = -1
            Shower.pDims(dNext).pName = "Door"
            Shower.pDims(dNext).pGlColor = cmbGlass.Text
            ' The door is built at 0.25 thick, while side panels are set to 0.375 below.
            Shower.pDims(dNext).pThick = 0.25
            Shower.pDims(dNext).pWidth = txtDW.Text
            Shower.pDims(dNext).pHeight = txtDH.Text
            Shower.pDims(dNext).uHeight = txtUH.Text
            Shower.pDims(dNext).levelL1 = lblLev.Text
            Shower.pDims(dNext).pHeight2 = txtDH.Text
            Shower.pDims(dNext).lastPanelLeft = True       'always last and plumb for door
            Shower.pDims(dNext).lastPanelRight = True      'always last and plumb for door
            Shower.pDims(dNext).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
            Shower.pDims(dNext).setRightOutage(lblRW.Text, lblPlumbDistR.Text)

            ' With the handle on the left, the hinge is on the door's right.
            Shower.pDims(dNext).mHingeLocation = IIf(ckHandleLeft.Checked, m3dPanel.iLoc.iDoorRight, m3dPanel.iLoc.iDoorLeft)

            Shower.pDims(dNext).FabDoor = ckFabDoor.Checked
            ' The door is drawn before its handle is added. The handle side is the reverse of the
            ' hinge side chosen above.
            m3dPanel.DrawPanel(Shower, Shower.pDims(dNext))

            setHandle(Shower.pDims(dNext), IIf(ckHandleLeft.Checked, m3dPanel.iLoc.iLeft, m3dPanel.iLoc.iRight))
            ' DoorPanel is taken here so the glass object exists early, and it is taken again
            ' after the hinge detail is applied.
            DoorPanel = Shower.pDims(dNext2)
            SetCarHybridGlassObject(DoorPanel)
            ' Entries that are Nothing are skipped, so UBound can exceed the number of real
            ' panels.
            For PanelIndex = 0 To UBound(LeftPanel)
                If LeftPanel(PanelIndex) IsNot Nothing Then
                    ' Once a left panel exists, the door's left edge no longer meets the wall and
                    ' is set plumb.
                    If PanelIndex = 0 Then
                        Shower.pDims(dNext2).lastPanelLeft = False : Shower.pDims(dNext2).setLeftOutage("Plumb", "0")
                    End If
                    If PanelIndex = 0 Then  'Put Taper clamp down at door
                        Shower.pDims(dNext2).lastPanelLeft = False : Shower.pDims(dNext2).setLeftOutage("Plumb", "0")
                        ' When the first left panel is a buttress and is not plumb, the door's
                        ' left outage becomes "Lower " joined to that panel's plumbR1, with pRise1
                        ' as the distance.
                        If isButtressPanel(LeftPanel(PanelIndex).pType) AndAlso LeftPanel(PanelIndex).plumbR1 <> "Plumb" Then
                            Shower.pDims(dNext2).setLeftOutage("Lower " & LeftPanel(PanelIndex).plumbR1, LeftPanel(PanelIndex).pRise1)
                        End If
                    End If
                    dNext = m3dPanel.addPanel_3D(Shower)
                    ' The new slot is given the panel's type and location, and its geometry is
                    ' copied field by field from LeftPanel.
                    Shower.pDims(dNext) = New m3dPanel.PanelDims(LeftPanel(PanelIndex).pType, LeftPanel(PanelIndex).pLocation)
                    Shower.pDims(dNext).pIndex = PanelIndex
                    Shower.pDims(dNext).pWidth = LeftPanel(PanelIndex).pWidth
                    Shower.pDims(dNext).levelL1 = LeftPanel(PanelIndex).levelL1
                    Shower.pDims(dNext).pSeat1 = LeftPanel(PanelIndex).pSeat1
                    Shower.pDims(dNext).levelL2 = LeftPanel(PanelIndex).levelL2
                    Shower.pDims(dNext).pRise1 = LeftPanel(PanelIndex).pRise1
                    Shower.pDims(dNext).plumbR1 = LeftPanel(PanelIndex).plumbR1
                    Shower.pDims(dNext).pSeat2 = LeftPanel(PanelIndex).pSeat2
                    Shower.pDims(dNext).levelL3 = LeftPanel(PanelIndex).levelL3
                    Shower.pDims(dNext).pRise2 = LeftPanel(PanelIndex).pRise2
                    Shower.pDims(dNext).plumbR2 = LeftPanel(PanelIndex).plumbR2
                    Shower.pDims(dNext).levelS1 = LeftPanel(PanelIndex).levelS1
                    Shower.pDims(dNext).pAngle = LeftPanel(PanelIndex).pAngle
                    Shower.pDims(dNext).tAngle = LeftPanel(PanelIndex).tAngle
                    Shower.pDims(dNext).sMiter = LeftPanel(PanelIndex).sMiter
                    Shower.pDims(dNext).pADJ = LeftPanel(PanelIndex).pADJ
                    Shower.pDims(dNext).pHeight = LeftPanel(PanelIndex).pHeight
                    Shower.pDims(dNext).pHeight2 = LeftPanel(PanelIndex).pHeight2
                    Shower.pDims(dNext).uHeight = LeftPanel(PanelIndex).uHeight
                    Shower.pDims(dNext).pName = LeftPanel(PanelIndex).pName
                    Shower.pDims(dNext).pGlColor = LeftPanel(PanelIndex).pGlColor
                    Shower.pDims(dNext).pThick = 0.375
                    ' For each panel after the first, the slot added just before it stops being
                    ' the outer panel in both Shower and LeftPanel. Its edge turns plumb, or is
                    ' lowered by a non-plumb buttress that follows, and its wall clamps are
                    ' erased.
                    If PanelIndex > 0 Then
                        Shower.pDims(dNext - 1).lastPanelLeft = False : LeftPanel(PanelIndex - 1).lastPanelLeft = False : Shower.pDims(dNext - 1).setLeftOutage("Plumb", "0") : LeftPanel(PanelIndex - 1).setLeftOutage("Plumb", "0")
                        If isButtressPanel(LeftPanel(PanelIndex).pType) AndAlso LeftPanel(PanelIndex).plumbR1 <> "Plumb" Then
                            Shower.pDims(dNext - 1).setLeftOutage("Lower " & LeftPanel(PanelIndex).plumbR1, LeftPanel(PanelIndex).pRise1)
                            LeftPanel(PanelIndex - 1).setLeftOutage("Lower " & LeftPanel(PanelIndex).plumbR1, LeftPanel(PanelIndex).pRise1)
                        End If
                        eraseWallClamps(Shower.pDims(dNext - 1))
                    End If
                    ' The current panel is marked outermost and given the wall outage for now.
                    ' With three panels, 0 is marked and then cleared at 1, 1 is cleared at 2, and
                    ' only 2 keeps the flag.
                    Shower.pDims(dNext).lastPanelLeft = True : Shower.pDims(dNext).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                    ' Stores the slot index so the clamp pass below can find this panel's Shower
                    ' entry.
                    LeftPanel(PanelIndex).pi = dNext
                    LeftPanel(PanelIndex).pIndex = Shower.pDims(dNext).pIndex
                    LeftPanel(PanelIndex).pThick = Shower.pDims(dNext).pThick
                    LeftPanel(PanelIndex).lastPanelLeft = Shower.pDims(dNext).lastPanelLeft
                    LeftPanel(PanelIndex).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                    m3dPanel.DrawPanel(Shower, Shower.pDims(dNext))
                    ' A T-bar is added only when its span is nonzero.
                    If LeftPanel(PanelIndex).mTbars.mTbarSpan <> 0 Then
                        m3dPanel.AddTbar_3D(Shower, Shower.pDims(dNext), LeftPanel(PanelIndex).mTbars.mTbarLocation,
                                            LeftPanel(PanelIndex).mTbars.mTbarSpan, LeftPanel(PanelIndex).mTbars.mFromEdge,
                                            LeftPanel(PanelIndex).mTbars.mFromBtm, LeftPanel(PanelIndex).mTbars.mHoleSize,
                            LeftPanel(PanelIndex).mTbars.mBTB)
                    End If
                End If
            Next

            ' This runs as a separate pass so clamps see the final outermost flags. The hardware
            ' list is emptied, and auto and manual clamps then fill it. The result is copied into
            ' mClamps on both the Shower entry and LeftPanel.
            For PanelIndex = 0 To UBound(LeftPanel)
                If LeftPanel(PanelIndex) IsNot Nothing Then
                    Dim pDi As Integer = LeftPanel(PanelIndex).pi
                    Shower.pDims(pDi).mHardware = {}
                    addAutoClamps(Shower, Shower.pDims(pDi))
                    addManualClamps(Shower, Shower.pDims(pDi), m3dPanel.iLoc.iLeft, PanelIndex)
                    Shower.pDims(pDi).mClamps = Shower.pDims(pDi).mHardware
                    LeftPanel(PanelIndex).mClamps = Shower.pDims(pDi).mClamps
                    ' The glass object is built from the finished clamps, and its glassLite is
                    ' copied back to the Shower entry.
                    SetCarHybridGlassObject(LeftPanel(PanelIndex))
                    Shower.pDims(pDi).glassLite = LeftPanel(PanelIndex).glassLite
                End If
            Next
            ' Mirrors the left-side loop for the right side, using right outages and the door's
            ' right edge.
            For PanelIndex = 0 To UBound(RightPanel)
                If RightPanel(PanelIndex) IsNot Nothing Then

                    ' A first right panel frees the door's right edge in the same way a first left
                    ' panel frees its left edge.
                    If PanelIndex = 0 Then  'Put Taper clamp down at door
                        Shower.pDims(dNext2).lastPanelRight = False : Shower.pDims(dNext2).setRightOutage("Plumb", "0")
                        If isButtressPanel(RightPanel(PanelIndex).pType) AndAlso RightPanel(PanelIndex).plumbR1 <> "Plumb" Then
                            Shower.pDims(dNext2).setRightOutage("Lower " & RightPanel(PanelIndex).plumbR1, RightPanel(PanelIndex).pRise1)
                        End If
                    End If
                    dNext = m3dPanel.addPanel_3D(Shower)
                    Shower.pDims(dNext) = New m3dPanel.PanelDims(RightPanel(PanelIndex).pType, RightPanel(PanelIndex).pLocation)
                    Shower.pDims(dNext).pIndex = PanelIndex
                    Shower.pDims(dNext).pWidth = RightPanel(PanelIndex).pWidth
                    Shower.pDims(dNext).levelL1 = RightPanel(PanelIndex).levelL1
                    Shower.pDims(dNext).pSeat1 = RightPanel(PanelIndex).pSeat1
                    Shower.pDims(dNext).levelL2 = RightPanel(PanelIndex).levelL2
                    Shower.pDims(dNext).pRise1 = RightPanel(PanelIndex).pRise1
                    Shower.pDims(dNext).plumbR1 = RightPanel(PanelIndex).plumbR1
                    Shower.pDims(dNext).pSeat2 = RightPanel(PanelIndex).pSeat2
                    Shower.pDims(dNext).levelL3 = RightPanel(PanelIndex).levelL3
                    Shower.pDims(dNext).pRise2 = RightPanel(PanelIndex).pRise2
                    Shower.pDims(dNext).plumbR2 = RightPanel(PanelIndex).plumbR2
                    Shower.pDims(dNext).levelS1 = RightPanel(PanelIndex).levelS1
                    Shower.pDims(dNext).pAngle = RightPanel(PanelIndex).pAngle
                    Shower.pDims(dNext).tAngle = RightPanel(PanelIndex).tAngle
                    Shower.pDims(dNext).sMiter = RightPanel(PanelIndex).sMiter
                    Shower.pDims(dNext).pADJ = RightPanel(PanelIndex).pADJ
                    Shower.pDims(dNext).pHeight = RightPanel(PanelIndex).pHeight
                    Shower.pDims(dNext).pHeight2 = RightPanel(PanelIndex).pHeight2
                    Shower.pDims(dNext).uHeight = RightPanel(PanelIndex).uHeight
                    Shower.pDims(dNext).pName = RightPanel(PanelIndex).pName
                    Shower.pDims(dNext).pGlColor = RightPanel(PanelIndex).pGlColor
                    Shower.pDims(dNext).pThick = 0.375
                    ' As on the left, the earlier right panel's edge goes plumb, or drops by the rise
                    ' of a buttress that follows it.
                    If PanelIndex > 0 Then
                        Shower.pDims(dNext - 1).lastPanelRight = False : Shower.pDims(dNext - 1).setRightOutage("Plumb", "0")
                        RightPanel(PanelIndex - 1).lastPanelRight = False : RightPanel(PanelIndex - 1).setRightOutage("Plumb", "0")
                        If isButtressPanel(RightPanel(PanelIndex).pType) AndAlso RightPanel(PanelIndex).plumbR1 <> "Plumb" Then
                            Shower.pDims(dNext - 1).setRightOutage("Lower " & RightPanel(PanelIndex).plumbR1, RightPanel(PanelIndex).pRise1)
                            RightPanel(PanelIndex - 1).setRightOutage("Lower " & RightPanel(PanelIndex).plumbR1, RightPanel(PanelIndex).pRise1)
                        End If
                        eraseWallClamps(Shower.pDims(dNext - 1))
                    End If
                    ' Same provisional-outermost marking as on the left; the next right panel
                    ' clears it.
                    Shower.pDims(dNext).lastPanelRight = True : Shower.pDims(dNext).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                    RightPanel(PanelIndex).pi = dNext
                    RightPanel(PanelIndex).pIndex = Shower.pDims(dNext).pIndex
                    RightPanel(PanelIndex).pThick = Shower.pDims(dNext).pThick
                    RightPanel(PanelIndex).lastPanelRight = Shower.pDims(dNext).lastPanelRight
                    RightPanel(PanelIndex).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                    m3dPanel.DrawPanel(Shower, Shower.pDims(dNext))
                    If RightPanel(PanelIndex).mTbars.mTbarSpan <> 0 Then
                        m3dPanel.AddTbar_3D(Shower, Shower.pDims(dNext), RightPanel(PanelIndex).mTbars.mTbarLocation,
                                            RightPanel(PanelIndex).mTbars.mTbarSpan, RightPanel(PanelIndex).mTbars.mFromEdge,
                                            RightPanel(PanelIndex).mTbars.mFromBtm, RightPanel(PanelIndex).mTbars.mHoleSize,
                                            RightPanel(PanelIndex).mTbars.mBTB)
                    End If
                End If
            Next
            ' Right-side clamp pass; it must follow the loop above so that every pi is already
            ' set.
            For PanelIndex = 0 To UBound(RightPanel)
                If RightPanel(PanelIndex) IsNot Nothing Then
                    Dim pDi As Integer = RightPanel(PanelIndex).pi
                    Shower.pDims(pDi).mHardware = {}
                    addAutoClamps(Shower, Shower.pDims(pDi))
                    addManualClamps(Shower, Shower.pDims(pDi), m3dPanel.iLoc.iRight, PanelIndex)
                    Shower.pDims(pDi).mClamps = Shower.pDims(pDi).mHardware
                    RightPanel(PanelIndex).mClamps = Shower.pDims(pDi).mClamps
                    SetCarHybridGlassObject(RightPanel(PanelIndex))
                    Shower.pDims(pDi).glassLite = RightPanel(PanelIndex).glassLite
                End If
            Next
            ' A header detail is requested only when the top option is index 2.
            Dim HasHeader As Integer = IIf(cmbOptionTop.SelectedIndex = 2, 1, 0)
            ' These run over the whole Shower, so they need every panel already in place.
            Call m3dPanel.setHeaderDetail(Shower, HasHeader)
            Call m3dPanel.setHorizChannel(Shower)
            Call m3dPanel.setVertChannel(Shower)
            Call m3dPanel.setHorizPanelClips(Shower)
            Call m3dPanel.setVertPanelClips(Shower)
            ' The door is re-read after all panels are added, then passed to the hinge detail, and
            ' its glass object is rebuilt afterward.
            DoorPanel = Shower.pDims(dNext2)
            Call m3dPanel.setCaribbean_HingeDetail(Shower, DoorPanel)
            SetCarHybridGlassObject(DoorPanel)


            ' The parts calculation and feedback run only on a completed build, since any
            ' exception jumps past them.
            CalculateCarHybridParts()
            Call liveFeedback()
        Catch ex As Exception
            ' Errors are appended to the help text with a "! " prefix. Whatever was built before
            ' the failure stays in Shower.
            txtHelp.Text &= vbNewLine & "! " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the camera and redraws. Each call makes a new off-screen bitmap sized to PB1 and
    ''' sets the field of view to 500. Z is set to 4500 (500 * 9) only while Z is still 0. The model
    ''' is then rebuilt and drawn, so every view change rebuilds the whole model.
    ''' </summary>
    Public Sub my3d()
        With Camera
            .PictureBoxName = PB1.Name
            .Bmp = New System.Drawing.Bitmap(PB1.Width, PB1.Height, Imaging.PixelFormat.Format32bppRgb)
            .GBuf = Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics()
            .FOV = 500
            If .Z = 0 Then .Z = .FOV * 9
            .cWidth = PB1.Width
            .cHeight = PB1.Height
        End With
        ' Resets the redraw counter that MouseMove increments.
        lblCount.Text = 0
        Call setPanels()
        m3dShower.Draw(Shower)
    End Sub
    ''' <summary>
    ''' xyz must hold six comma-separated numbers in the order X, Y, Z, rx, ry, rz, e.g.
    ''' "600,0,4500,0,-0.78,0"; fewer parts throw.
    ''' </summary>
    Public Sub Set_3D(xyz As String) '(0 Or 1 Or -1 for the 'Side' parameter
        'to set camera postion
        Dim p() As String = Split(xyz, ",")
        ' my3d runs first, so these values overwrite its defaults. Val yields 0 for a part that is
        ' not numeric.
        Call my3d()
        wheelP = 0
        Camera.X = Val(p(0)) '600 'left to right (center = 0),  right > 0 left < 0
        Camera.Y = Val(p(1)) '0 'front to back (center = 0) back < 0 front > 0
        Camera.Z = Val(p(2)) '9000 'height
        Camera.rx = Val(p(3))  '0 'rotation right to left -1 to 1
        Camera.ry = Val(p(4))  '+- 1 left < 0 right > 0
        Camera.rz = Val(p(5))  '0
        m3dShower.Draw(Shower)
        ' Only this entry point assigns the bitmap to PB1.Image.
        PB1.Image = Camera.Bmp
    End Sub
    ''' <summary>
    ''' Preset view: camera shifted to X 600 and turned to ry -0.78. The preset views use mirrored X
    ''' and rotation signs, and all of them sit at height 4500 with wheel zoom cleared.
    ''' </summary>
    Private Sub Set_3D_Left2(sender As Object, e As EventArgs) Handles Button9.Click
        'to set camera postion
        Dim dRotation As Single = -0.78
        Call my3d()
        wheelP = 0
        Camera.X = 600 'left to right (center = 0),  right > 0 left < 0
        Camera.Y = 0 'front to back (center = 0) back < 0 front > 0
        Camera.rx = 0   'rotation right to left -1 to 1
        Camera.ry = dRotation '+- 1 left < 0 right > 0
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9 'height
        m3dShower.Draw(Shower)
    End Sub
    ''' <summary>
    ''' Half of the Left2 preset: X 300, ry -0.39.
    ''' </summary>
    Private Sub Set_3D_Left(sender As Object, e As EventArgs) Handles Button8.Click
        'to set camera postion
        Dim dRotation As Single = -0.39
        Call my3d()
        wheelP = 0
        Camera.X = 300 'left to right (center = 0),  right > 0 left < 0
        Camera.Y = 0 'front to back (center = 0) back < 0 front > 0
        Camera.rx = 0   'rotation right to left -1 to 1
        Camera.ry = dRotation '+- 1 left < 0 right > 0
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9 'height
        m3dShower.Draw(Shower)
    End Sub

    ''' <summary>
    ''' Restores the centered view with no rotation or pan.
    ''' </summary>
    Private Sub Reset_3D(sender As Object, e As EventArgs) Handles Reset.Click
        'to set camera postion
        Call my3d()
        wheelP = 0
        Camera.X = 0 'left to right (center = 0),  right > 0 left < 0
        Camera.Y = 0 'front to back (center = 0) back < 0 front > 0
        Camera.rx = 0   'rotation right to left -1 to 1
        Camera.ry = 0 '+- 1 left < 0 right > 0
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9 'height
        m3dShower.Draw(Shower)
    End Sub
    ''' <summary>
    ''' Mirror of the Left preset: X -300, ry 0.39.
    ''' </summary>
    Private Sub Set_3D_Right(sender As Object, e As EventArgs) Handles Button7.Click
        'to set camera postion
        Dim dRotation As Single = 0.39
        Call my3d()
        wheelP = 0
        Camera.X = -300 'left to right (center = 0),  right > 0 left < 0
        Camera.Y = 0 'front to back (center = 0) back < 0 front > 0
        Camera.rx = 0   'rotation right to left -1 to 1
        Camera.ry = dRotation  '+- 1 left < 0 right > 0
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9 'height
        m3dShower.Draw(Shower)
    End Sub
    ''' <summary>
    ''' Mirror of the Left2 preset: X -600, ry 0.78.
    ''' </summary>
    Private Sub Set_3D_Right2(sender As Object, e As EventArgs) Handles Button10.Click
        'to set camera postion
        Dim dRotation As Single = 0.78
        Call my3d()
        wheelP = 0
        Camera.X = -600 'left to right (center = 0),  right > 0 left < 0
        Camera.Y = 0 'front to back (center = 0) back < 0 front > 0
        Camera.rx = 0   'rotation right to left -1 to 1
        Camera.ry = dRotation  '+- 1 left < 0 right > 0
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9 'height
        m3dShower.Draw(Shower)
    End Sub

    ''' <summary>
    ''' Handles both movement and the wheel. With no button, no Shift and no wheel movement it
    ''' returns without redrawing. Holding Shift alone passes the check and causes a plain redraw.
    ''' </summary>
    Private Sub PB1_MouseMove(sender As Object, e As Windows.Forms.MouseEventArgs) Handles PB1.MouseMove, PB1.MouseWheel
        Dim mX As Single = mouseD.X, mY As Single = mouseD.Y
        Dim mXN As Single = e.X, mYN As Single = e.Y
        Dim drx As Single, dry As Single, dZ As Single
        'DRAG SCENE IF MOUSE BUTTON DOWN
        If e.Button = Windows.Forms.MouseButtons.None And Not ModifierKeys = Keys.Shift And e.Delta = 0 Then Exit Sub
        With Camera
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                    ' A left drag tilts and turns the view by 0.02 per pixel. Dragging 50 px down
                    ' gives rx 1.0, which is accepted. Dragging 70 px down gives 1.4, which is
                    ' outside the range, so rx keeps its last value.
                    drx = (mYN - mY) * 0.02 : If drx > -0.3 And drx < 1.2 Then .rx = drx
                    dry = (mX - mXN) * 0.02 : If dry > -3 And dry < 3 Then .ry = dry
                Case Windows.Forms.MouseButtons.Right
                    ' A right drag pans the view by 10 units per pixel. X is limited to within
                    ' 4000 and Y to within 2500 (FOV times 8 and 5).
                    drx = (mXN - mX) * 10 : If drx > -.FOV * 8 And drx < .FOV * 8 Then .X = drx
                    dry = (mYN - mY) * 10 : If dry > -.FOV * 5 And dry < .FOV * 5 Then .Y = dry
            End Select

            ' Z is set from wheelP before this event's delta is added, so height lags one notch.
            ' From a preset, the first 120 notch sets Z to 5000, then wheelP becomes 120. Growth
            ' stops once wheelP passes 1500 going up or -1100 going down.
            If e.Delta <> 0 Then
                dZ = wheelP
                If dZ > -.FOV * 10 And dZ < .FOV * 10 Then .Z = .FOV * 10 + dZ
                If (wheelP < 1500 And e.Delta > 0) Or
                   (wheelP > -1100 And e.Delta < 0) Then
                    wheelP += e.Delta
                End If
            End If
        End With
        m3dShower.Draw(Shower)
        ' Counts redraws caused by the mouse.
        lblCount.Text = CInt(lblCount.Text) + 1
    End Sub
    Private Sub PB1_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles PB1.MouseDown
        ' Marks the drag origin used by MouseMove.
        mouseD = e.Location
    End Sub
    Private Sub tPO_MouseClick(sender As Object, e As EventArgs) Handles tPO.DoubleClick, tBuilder.DoubleClick
        ' sender is late-bound under Option Strict Off, so SelectAll is resolved at run time.
        sender.SelectAll()
    End Sub

    Private Sub txtUH_GotFocus(sender As Object, e As EventArgs) Handles txtDH.GotFocus, txtUH.GotFocus
        ' Remembers the height text on entry, before any edit.
        oldHeight = sender.Text
    End Sub
End Class
