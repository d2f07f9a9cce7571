Partial Public Class frmHybrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' setPanels builds nothing while this is False, so the model cannot be built from controls
    ''' that have not yet been filled.
    ''' </summary>
    Private frmLoaded As Boolean
    ''' <summary>
    ''' False when the configuration was refused at open: FormClosing then skips save and release.
    ''' </summary>
    Private logoutOnClose As Boolean = True
    ''' <summary>
    ''' Gives the hinge side as an iLoc. setPanels applies the same opposite-the-handle rule with
    ''' PanelEdges for mPacific.HngLoc and with the door iLoc values for the door's mHingeLocation.
    ''' </summary>
    Private Function HingeLocation() As iLoc
        ' Hinges go on the side opposite the handle.
        Return IIf(ckHandleLeft.Checked, iLoc.iRight, iLoc.iLeft)
    End Function
    ''' <summary>
    ''' p is the door's PanelDims and location is the handle side. The pull, edge, bottom and
    ''' towel-bar boxes are passed on as raw text, and only the hole size is converted with Decm.
    ''' </summary>
    Private Sub setHandle(ByVal p As PanelDims, ByVal location As iLoc)
        ' No handle is drawn when the door width or height text is exactly "0".
        If txtDW.Text = "0" Or txtDH.Text = "0" Then Exit Sub
        ' A configuration flagged as having no door gets no handle, even when both door sizes are
        ' filled in.
        If mPacific.noDoor Then Exit Sub
        ' The last argument is true only for handle choices 1 and 7.
        AddHandle_3D(Shower, p, location, txtPS.Text, txtPE.Text, txtPB.Text, txtTB.Text, Decm(cmbHole.Text), cmbHandle.SelectedIndex = 1 Or cmbHandle.SelectedIndex = 7)
    End Sub
    ''' <summary>
    ''' Rebuilds the whole 3D model from the form in a fixed order. First a fresh Shower and the
    ''' panel styles, then the door in the first slot. Each side is then built in two passes: the
    ''' first places and draws the panels, and the second adds clamps and glass. The shared header,
    ''' channel and clip details follow, then the door hinge detail, and finally parts and feedback.
    ''' Every change handler that calls this gets a full rebuild, never an incremental one.
    ''' </summary>
    Public Sub setPanels()
        ' Nothing is built while loading or before the form has finished loading, because the
        ' controls may not hold their values yet.
        If Loading Then Exit Sub
        If Not frmLoaded Then Exit Sub
        ' Any exception from the build is appended to the help box with a "! " prefix. The rest of
        ' the build, including liveFeedback, is skipped, so the message stays visible until the
        ' next successful rebuild rewrites the box.
        Try


            ' Everything drawn below goes into this new object. Hardware and clamps are cleared
            ' and rebuilt, and DoorPanel and the side arrays are refreshed from its slots further
            ' down.
            Shower = New tShower
            Shower.Color = translateHdColor(mPacific.optHDColor)
            Shower.Glass = translateGlColor(mPacific.optGLColor)
            ' The glass option is stored as its list index, not as its text.
            Shower.GWght = cmbOptionGL.SelectedIndex
            Shower.NORREVO = mPacific.optNORREVO
            ' The threshold is set only when the curb option is Full.
            Shower.Thold = mAtlantic.AtlCurbOpt = mAtlantic.AtlCurbOpts.Full
            ' Index-to-style maps. An index outside the listed range leaves the style from the
            ' previous call unchanged.
            If cmbOptionTop.SelectedIndex = 0 Then mPacific.atTop = PanelStyles.none
            If cmbOptionTop.SelectedIndex = 1 Then mPacific.atTop = PanelStyles.Sleeve
            If cmbOptionTop.SelectedIndex = 2 Then mPacific.atTop = PanelStyles.Header
            If cmbOptionTop.SelectedIndex = 3 Then mPacific.atTop = PanelStyles.Hi
            If cmbOptionTop.SelectedIndex = 4 Then mPacific.atTop = PanelStyles.Clamp
            If cmbOptionTop.SelectedIndex = 5 Then mPacific.atTop = PanelStyles.Clip
            If cmbPanelInstallB.SelectedIndex = 0 Then mPacific.atBtm = PanelStyles.Hi
            If cmbPanelInstallB.SelectedIndex = 1 Then mPacific.atBtm = PanelStyles.Low
            If cmbPanelInstallB.SelectedIndex = 2 Then mPacific.atBtm = PanelStyles.Clamp
            If cmbPanelInstallB.SelectedIndex = 3 Then mPacific.atBtm = PanelStyles.Clip
            If cmbPanelInstallB.SelectedIndex = 4 Then mPacific.atBtm = PanelStyles.none
            If cmbPanelInstallW.SelectedIndex = 0 Then mPacific.atWall = PanelStyles.Hi
            If cmbPanelInstallW.SelectedIndex = 1 Then mPacific.atWall = PanelStyles.Low
            If cmbPanelInstallW.SelectedIndex = 2 Then mPacific.atWall = PanelStyles.Clamp
            If cmbPanelInstallW.SelectedIndex = 3 Then mPacific.atWall = PanelStyles.Clip
            If cmbPanelInstallW.SelectedIndex = 4 Then mPacific.atWall = PanelStyles.none
            ' These three mPacific values are copied straight from the text boxes, so they hold
            ' whatever the user typed.
            mPacific.DoorHeight = txtDH.Text
            mPacific.unitHeight = txtUH.Text
            mPacific.frontOpening = txtTotal.Text
            ' Clamps and hardware from the last build are cleared, because Shower and all panels
            ' are rebuilt from the controls on every call.
            EraseManualClampsBtm()
            EraseManualClampsWall()
            cleanHardware()
            ' The hinge edge is the one opposite the handle.
            mPacific.HngLoc = IIf(ckHandleLeft.Checked, PanelEdges.RightEdge, PanelEdges.LeftEdge)
            ' x is the slot most recently returned by addPanel_3D, and i is the door's slot for
            ' the whole build.
            Dim x As Integer
            Dim i As Integer
            ' The door is added first, so every side panel's slot comes after it.
            x = addPanel_3D(Shower)
            ' i keeps the door's slot, because x is reused for every side panel.
            i = x
            ' The door is created with iLoc.iDoorLeft as its location, and its hinge side is set
            ' separately from the handle checkbox.
            Shower.pDims(x) = New PanelDims(panelTypes.Door, iLoc.iDoorLeft)
            ' -1 marks the door. Side panels carry their array position j.
            Shower.pDims(x).pIndex = -1
            Shower.pDims(x).pName = "Door"
            Shower.pDims(x).pGlColor = cmbGlass.Text
            ' Door glass is 0.25 and side panels 0.375.
            Shower.pDims(x).pThick = 0.25
            Shower.pDims(x).pWidth = txtDW.Text
            Shower.pDims(x).pHeight = txtDH.Text
            Shower.pDims(x).uHeight = txtUH.Text
            Shower.pDims(x).levelL1 = lblLev.Text
            Shower.pDims(x).pHeight2 = txtDH.Text
            ' The door starts as outermost on both sides with the wall outages. The side loops
            ' clear this when panels are attached.
            Shower.pDims(x).lastPanelLeft = True
            Shower.pDims(x).lastPanelRight = True
            ' setLeftOutage and setRightOutage take the wall text from the label and the plumb
            ' distance, the same pair the side loops later move onto the outermost panel.
            Shower.pDims(x).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
            Shower.pDims(x).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
            Shower.pDims(x).mHingeLocation = IIf(ckHandleLeft.Checked, iLoc.iDoorRight, iLoc.iDoorLeft)
            Shower.pDims(x).FabDoor = ckFabDoor.Checked
            ' The door is drawn before its handle and before the hinge detail near the end of the
            ' build are added to it.
            DrawPanel(Shower, Shower.pDims(x))
            ' The handle goes on the side the checkbox names, opposite the hinges.
            setHandle(Shower.pDims(x), IIf(ckHandleLeft.Checked, iLoc.iLeft, iLoc.iRight))
            ' DoorPanel is pointed at the door's slot here so its glass object exists during the
            ' side passes. It is read and set again after the hinge detail.
            DoorPanel = Shower.pDims(i)

            SetHybridGlassObject(DoorPanel)
            Dim j As Integer
            ' Slots holding Nothing are skipped, but j stays the array position, so pIndex and the
            ' manual-clamp index always match LeftPanel's own numbering.
            For j = 0 To UBound(LeftPanel)
                If LeftPanel(j) IsNot Nothing Then
                    ' Once a left panel exists, the door no longer meets the wall. Its left edge
                    ' becomes plumb, or drops by the buttress panel's rise.
                    If j = 0 Then
                        Shower.pDims(i).lastPanelLeft = False
                        Shower.pDims(i).setLeftOutage("Plumb", "0")
                    End If
                    ' For the first left panel the door gives up its wall outage. Its left edge
                    ' becomes "Plumb" with distance "0", or for a buttress panel whose plumbR1 is
                    ' not "Plumb", the text "Lower " followed by that plumbR1, with pRise1 as the
                    ' distance.
                    If j = 0 Then
                        Shower.pDims(i).lastPanelLeft = False
                        Shower.pDims(i).setLeftOutage("Plumb", "0")
                        If isButtressPanel(LeftPanel(j).pType) Then
                            If LeftPanel(j).plumbR1 <> "Plumb" Then
                                Shower.pDims(i).setLeftOutage("Lower " & LeftPanel(j).plumbR1, LeftPanel(j).pRise1)
                            End If
                        End If
                    End If
                    ' Each side panel gets a new slot, and its geometry is copied field by field
                    ' from the stored LeftPanel entry. LeftPanel remains the source the editor
                    ' keeps, and Shower.pDims holds the drawn copy.
                    x = addPanel_3D(Shower)
                    Shower.pDims(x) = New PanelDims(LeftPanel(j).pType, LeftPanel(j).pLocation)
                    Shower.pDims(x).pIndex = j
                    Shower.pDims(x).pWidth = LeftPanel(j).pWidth
                    Shower.pDims(x).levelL1 = LeftPanel(j).levelL1
                    Shower.pDims(x).pSeat1 = LeftPanel(j).pSeat1
                    Shower.pDims(x).levelL2 = LeftPanel(j).levelL2
                    Shower.pDims(x).pRise1 = LeftPanel(j).pRise1
                    Shower.pDims(x).plumbR1 = LeftPanel(j).plumbR1
                    Shower.pDims(x).pSeat2 = LeftPanel(j).pSeat2
                    Shower.pDims(x).levelL3 = LeftPanel(j).levelL3
                    Shower.pDims(x).pRise2 = LeftPanel(j).pRise2
                    Shower.pDims(x).plumbR2 = LeftPanel(j).plumbR2
                    Shower.pDims(x).levelS1 = LeftPanel(j).levelS1
                    Shower.pDims(x).pAngle = LeftPanel(j).pAngle
                    Shower.pDims(x).tAngle = LeftPanel(j).tAngle
                    Shower.pDims(x).sMiter = LeftPanel(j).sMiter
                    Shower.pDims(x).pADJ = LeftPanel(j).pADJ
                    Shower.pDims(x).pHeight = LeftPanel(j).pHeight
                    Shower.pDims(x).pHeight2 = LeftPanel(j).pHeight2
                    Shower.pDims(x).uHeight = LeftPanel(j).uHeight
                    Shower.pDims(x).pName = LeftPanel(j).pName
                    Shower.pDims(x).pGlColor = LeftPanel(j).pGlColor
                    Shower.pDims(x).pThick = 0.375
                    ' Panels are appended one after another, so x - 1 is the slot filled just
                    ' before this one. That panel stops being outermost, so its wall clamps go and
                    ' its left edge becomes plumb, or drops by this buttress panel's rise.
                    If j > 0 Then
                        ' The drawn copy and the stored LeftPanel entry are changed together, so
                        ' the stored panel keeps matching what was drawn the next time the model
                        ' is rebuilt.
                        Shower.pDims(x - 1).lastPanelLeft = False
                        LeftPanel(j - 1).lastPanelLeft = False
                        Shower.pDims(x - 1).setLeftOutage("Plumb", "0")
                        LeftPanel(j - 1).setLeftOutage("Plumb", "0")
                        If isButtressPanel(LeftPanel(j).pType) Then
                            If LeftPanel(j).plumbR1 <> "Plumb" Then
                                Shower.pDims(x - 1).setLeftOutage("Lower " & LeftPanel(j).plumbR1, LeftPanel(j).pRise1)
                                LeftPanel(j - 1).setLeftOutage("Lower " & LeftPanel(j).plumbR1, LeftPanel(j).pRise1)
                            End If
                        End If
                        ' The previous panel no longer meets the wall, so any wall clamps already
                        ' placed on its drawn copy are removed.
                        eraseWallClamps(Shower.pDims(x - 1))
                    End If
                    ' The newest panel takes the wall outage. A later panel moves that outage on
                    ' to itself.
                    Shower.pDims(x).lastPanelLeft = True
                    ' With three left panels the wall outage moves from the door to panel 0, then
                    ' to 1, then to 2. At the end only the last panel has lastPanelLeft True and
                    ' carries lblLW and lblPlumbDistL.
                    Shower.pDims(x).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                    ' pi records the panel's slot in Shower.pDims so the clamp pass can find it.
                    LeftPanel(j).pi = x
                    LeftPanel(j).pIndex = Shower.pDims(x).pIndex
                    LeftPanel(j).pThick = Shower.pDims(x).pThick
                    LeftPanel(j).lastPanelLeft = Shower.pDims(x).lastPanelLeft
                    LeftPanel(j).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                    ' The panel is drawn only after its outage and flag are set for this step.
                    DrawPanel(Shower, Shower.pDims(x))
                    ' A T-bar is added only when its span is nonzero.
                    If Not LeftPanel(j).mTbars.mTbarSpan = 0 Then
                        ' The T-bar values come from the stored panel's mTbars, including the
                        ' position, hole size and the last flag, and are applied to the drawn
                        ' copy.
                        AddTbar_3D(Shower, Shower.pDims(x), LeftPanel(j).mTbars.mTbarLocation, LeftPanel(j).mTbars.mTbarSpan, LeftPanel(j).mTbars.mFromEdge, LeftPanel(j).mTbars.mFromBtm, LeftPanel(j).mTbars.mHoleSize, LeftPanel(j).mTbars.mBTB)
                    End If
                End If
            Next
            ' Clamps are added in a second pass, after every panel on this side is drawn and the
            ' outermost flags are final.
            For j = 0 To UBound(LeftPanel)
                If LeftPanel(j) IsNot Nothing Then
                    ' pi was set in the first pass, so this finds the drawn copy even when empty
                    ' slots in LeftPanel make j and the slot number differ.
                    Dim arrIndex As Integer = LeftPanel(j).pi
                    ' Hardware is emptied first so clamps from an earlier rebuild do not add up.
                    ' The result is then copied to mClamps on both copies.
                    Shower.pDims(arrIndex).mHardware = New pnlHardwareParam() {}
                    ' Auto clamps depend on the final outermost flags, and manual clamps are
                    ' looked up by side and by the panel's array position j.
                    mPacific.addAutoClamps(Shower, Shower.pDims(arrIndex))
                    mPacific.addManualClamps(Shower, Shower.pDims(arrIndex), iLoc.iLeft, j)
                    Shower.pDims(arrIndex).mClamps = Shower.pDims(arrIndex).mHardware
                    LeftPanel(j).mClamps = Shower.pDims(arrIndex).mClamps
                    ' The glass object is built on the stored panel, and then the drawn copy is
                    ' given the same glassLite.
                    SetHybridGlassObject(LeftPanel(j))
                    Shower.pDims(arrIndex).glassLite = LeftPanel(j).glassLite
                End If
            Next
            ' The right side repeats the left side's two passes with the right-hand flags, outages
            ' and labels, and uses iLoc.iRight for the manual clamps.
            For j = 0 To UBound(RightPanel)
                If RightPanel(j) IsNot Nothing Then
                    ' The first right panel takes the wall outage from the door's right edge, in
                    ' the same way as on the left.
                    If j = 0 Then
                        Shower.pDims(i).lastPanelRight = False
                        Shower.pDims(i).setRightOutage("Plumb", "0")
                        If isButtressPanel(RightPanel(j).pType) Then
                            If RightPanel(j).plumbR1 <> "Plumb" Then
                                Shower.pDims(i).setRightOutage("Lower " & RightPanel(j).plumbR1, RightPanel(j).pRise1)
                            End If
                        End If
                    End If
                    x = addPanel_3D(Shower)
                    Shower.pDims(x) = New PanelDims(RightPanel(j).pType, RightPanel(j).pLocation)
                    Shower.pDims(x).pIndex = j
                    Shower.pDims(x).pWidth = RightPanel(j).pWidth
                    Shower.pDims(x).levelL1 = RightPanel(j).levelL1
                    Shower.pDims(x).pSeat1 = RightPanel(j).pSeat1
                    Shower.pDims(x).levelL2 = RightPanel(j).levelL2
                    Shower.pDims(x).pRise1 = RightPanel(j).pRise1
                    Shower.pDims(x).plumbR1 = RightPanel(j).plumbR1
                    Shower.pDims(x).pSeat2 = RightPanel(j).pSeat2
                    Shower.pDims(x).levelL3 = RightPanel(j).levelL3
                    Shower.pDims(x).pRise2 = RightPanel(j).pRise2
                    Shower.pDims(x).plumbR2 = RightPanel(j).plumbR2
                    Shower.pDims(x).levelS1 = RightPanel(j).levelS1
                    Shower.pDims(x).pAngle = RightPanel(j).pAngle
                    Shower.pDims(x).tAngle = RightPanel(j).tAngle
                    Shower.pDims(x).sMiter = RightPanel(j).sMiter
                    Shower.pDims(x).pADJ = RightPanel(j).pADJ
                    Shower.pDims(x).pHeight = RightPanel(j).pHeight
                    Shower.pDims(x).pHeight2 = RightPanel(j).pHeight2
                    Shower.pDims(x).uHeight = RightPanel(j).uHeight
                    Shower.pDims(x).pName = RightPanel(j).pName
                    Shower.pDims(x).pGlColor = RightPanel(j).pGlColor
                    Shower.pDims(x).pThick = 0.375
                    ' When a panel follows another, the previous right panel on both copies stops
                    ' being outermost, gets a plumb or lowered right edge, and loses its wall
                    ' clamps.
                    If j > 0 Then
                        Shower.pDims(x - 1).lastPanelRight = False
                        Shower.pDims(x - 1).setRightOutage("Plumb", "0")
                        RightPanel(j - 1).lastPanelRight = False
                        RightPanel(j - 1).setRightOutage("Plumb", "0")
                        If isButtressPanel(RightPanel(j).pType) Then
                            If RightPanel(j).plumbR1 <> "Plumb" Then
                                Shower.pDims(x - 1).setRightOutage("Lower " & RightPanel(j).plumbR1, RightPanel(j).pRise1)
                                RightPanel(j - 1).setRightOutage("Lower " & RightPanel(j).plumbR1, RightPanel(j).pRise1)
                            End If
                        End If
                        eraseWallClamps(Shower.pDims(x - 1))
                    End If
                    ' The newest right panel takes the right wall label and plumb distance until
                    ' another panel follows it.
                    Shower.pDims(x).lastPanelRight = True
                    Shower.pDims(x).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                    RightPanel(j).pi = x
                    RightPanel(j).pIndex = Shower.pDims(x).pIndex
                    RightPanel(j).pThick = Shower.pDims(x).pThick
                    RightPanel(j).lastPanelRight = Shower.pDims(x).lastPanelRight
                    RightPanel(j).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                    DrawPanel(Shower, Shower.pDims(x))
                    If Not RightPanel(j).mTbars.mTbarSpan = 0 Then
                        AddTbar_3D(Shower, Shower.pDims(x), RightPanel(j).mTbars.mTbarLocation, RightPanel(j).mTbars.mTbarSpan, RightPanel(j).mTbars.mFromEdge, RightPanel(j).mTbars.mFromBtm, RightPanel(j).mTbars.mHoleSize, RightPanel(j).mTbars.mBTB)
                    End If
                End If
            Next
            ' Right-side clamps are added only after all right panels exist, so the outermost flag
            ' each one uses is final.
            For j = 0 To UBound(RightPanel)
                If RightPanel(j) IsNot Nothing Then
                    Dim arrIndex As Integer = RightPanel(j).pi
                    Shower.pDims(arrIndex).mHardware = New pnlHardwareParam() {}
                    mPacific.addAutoClamps(Shower, Shower.pDims(arrIndex))
                    mPacific.addManualClamps(Shower, Shower.pDims(arrIndex), iLoc.iRight, j)
                    Shower.pDims(arrIndex).mClamps = Shower.pDims(arrIndex).mHardware
                    RightPanel(j).mClamps = Shower.pDims(arrIndex).mClamps
                    SetHybridGlassObject(RightPanel(j))
                    Shower.pDims(arrIndex).glassLite = RightPanel(j).glassLite
                End If
            Next
            ' Header detail is 1 only when the top option is Header (index 2).
            Dim header As Integer = IIf(cmbOptionTop.SelectedIndex = 2, 1, 0)
            ' The header, channel and clip steps run once over the finished Shower, after both
            ' sides and the door are in place.
            setHeaderDetail(Shower, header)
            setHorizChannel(Shower)
            setVertChannel(Shower)
            setHorizPanelClips(Shower)
            setVertPanelClips(Shower)
            ' The door is read back from slot i because x now points at the last side panel. The
            ' hinge detail is then set, and its glass object is rebuilt after it.
            DoorPanel = Shower.pDims(i)
            setSemi_FL_HingeDetail(Shower, DoorPanel, False, 1)
            SetHybridGlassObject(DoorPanel)
            ' Parts are recalculated before liveFeedback, which reads the glass objects and the
            ' BOM produced by this build.
            CalculateHybridParts()
            liveFeedback()
        Catch ex As Exception
            txtHelp.Text &= vbNewLine & "! " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' The bitmap is rebuilt at the picture box's current size on each call. Z is set to 9 * FOV
    ''' (4500) only when it is zero, so an existing zoom is kept.
    ''' </summary>
    Public Sub my3d()
        ' The bitmap, the buffer graphics and the picture-box graphics are all recreated at the
        ' box's current size, so a resized box is picked up on the next call.
        With Camera
            .PictureBoxName = PB1.Name
            .Bmp = New Bitmap(PB1.Width, PB1.Height, Imaging.PixelFormat.Format32bppRgb)
            .GBuf = Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics
            ' FOV is fixed at 500, and every zoom and pan limit in the mouse handler is a multiple
            ' of it.
            .FOV = 500
            If .Z = 0 Then .Z = .FOV * 9
            .cWidth = PB1.Width
            .cHeight = PB1.Height
        End With
        ' Counts redraws since the view was last reset.
        lblCount.Text = 0
        ' my3d rebuilds the whole model through setPanels before drawing, so every view button and
        ' Set_3D also refreshes the geometry.
        setPanels()
        Draw(Shower)
    End Sub
    ''' <summary>
    ''' xyz holds six comma-separated values in the order X, Y, Z, rx, ry, rz, e.g.
    ''' "0,0,4500,0,0,0". Fewer than six parts throws on indexing.
    ''' </summary>
    Public Sub Set_3D(ByVal xyz As String)
        ' Each part is read with Val, so a non-numeric part becomes 0 rather than throwing. Only a
        ' short list fails.
        Dim v() As String = Split(xyz, ",")

        ' my3d runs first because it recreates the bitmap. The six values below then replace every
        ' camera setting, including any Z that my3d gave.
        my3d()
        ' The wheel total is cleared so the next wheel zoom starts from the base distance instead
        ' of from an earlier total.
        wheelP = 0
        With Camera
            .X = Val(v(0))
            .Y = Val(v(1))
            .Z = Val(v(2))
            .rx = Val(v(3))
            .ry = Val(v(4))
            .rz = Val(v(5))
        End With
        Draw(Shower)
        ' The picture box is pointed at the camera bitmap once drawing is done.
        PB1.Image = Camera.Bmp
    End Sub
    ''' <summary>
    ''' Presets pan against the turn, with a wider turn panning further: 600 at -0.78, 300 at -0.39.
    ''' Each preset also restores Z to 9 * FOV and clears the wheel total.
    ''' </summary>
    Private Sub Set_3D_Left2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim angle As Single = -0.78
        my3d()
        wheelP = 0
        With Camera
            .X = 600
            .Y = 0
            .rx = 0
            .ry = angle
            .rz = 0
            ' Unlike my3d, each preset always sets Z to 4500, so a zoom made with the wheel does
            ' not carry over into the preset view.
            .Z = .FOV * 9
        End With
        Draw(Shower)
    End Sub
    ''' <summary>
    ''' The half-turn counterpart of the left preset above: pan 300 at angle -0.39.
    ''' </summary>
    Private Sub Set_3D_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim angle As Single = -0.39
        my3d()
        wheelP = 0
        With Camera
            .X = 300
            .Y = 0
            .rx = 0
            .ry = angle
            .rz = 0
            .Z = .FOV * 9
        End With
        Draw(Shower)
    End Sub
    ''' <summary>
    ''' Clears pan and rotation and restores the base distance, giving the same view as Set_3D with
    ''' "0,0,4500,0,0,0".
    ''' </summary>
    Private Sub Reset_3D(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset.Click
        my3d()
        wheelP = 0
        With Camera
            .X = 0
            .Y = 0
            .rx = 0
            .ry = 0
            .rz = 0
            .Z = .FOV * 9
        End With
        Draw(Shower)
    End Sub
    ''' <summary>
    ''' Mirrors the left presets: a positive turn pans to negative X, here 0.39 with -300.
    ''' </summary>
    Private Sub Set_3D_Right(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim angle As Single = 0.39
        my3d()
        wheelP = 0
        With Camera
            .X = -300
            .Y = 0
            .rx = 0
            .ry = angle
            .rz = 0
            .Z = .FOV * 9
        End With
        Draw(Shower)
    End Sub
    ''' <summary>
    ''' The widest right view, with angle 0.78 and X at -600, mirroring the wide left preset.
    ''' </summary>
    Private Sub Set_3D_Right2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim angle As Single = 0.78
        my3d()
        wheelP = 0
        With Camera
            .X = -600
            .Y = 0
            .rx = 0
            .ry = angle
            .rz = 0
            .Z = .FOV * 9
        End With
        Draw(Shower)
    End Sub
    ''' <summary>
    ''' The point where the mouse was pressed, set only in MouseDown. Drags are measured from it and
    ''' not from the previous move, so a drag sets an absolute offset.
    ''' </summary>
    Private mouseD As Point
    ''' <summary>
    ''' A running total of wheel deltas that sets the zoom. The presets and Set_3D reset it to 0,
    ''' and only the wheel branch below changes it otherwise.
    ''' </summary>
    Private wheelP As Integer


    ''' <summary>
    ''' This one handler serves both moving and wheel events. e.Button and e.Delta tell them apart.
    ''' </summary>
    Private Sub PB1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB1.MouseMove, PB1.MouseWheel
        Dim X0 As Single = mouseD.X
        Dim Y0 As Single = mouseD.Y
        Dim X1 As Single = e.X
        Dim Y1 As Single = e.Y
        ' Nothing happens unless a button is held, Shift is down or the wheel moved.
        If _
            e.Button = Windows.Forms.MouseButtons.None And Not Control.ModifierKeys = Keys.Shift And
            e.Delta = 0 Then Exit Sub

        ' Holding Shift with no button and no wheel movement passes the gate but matches neither
        ' case, so it only redraws and raises the count.
        With Camera
            Dim rx, ry, Z As Single
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                    ' The angle is measured from the press point in mouseD and replaces the camera
                    ' angle rather than adding to it. A 10 px drag down gives rx = 0.2. Values
                    ' outside the range leave the last accepted angle in place.
                    rx = (Y1 - Y0) * 0.02
                    ' rx must lie between -0.3 and 1.2, which is a drag of 15 px up to just under
                    ' 60 px down. A 70 px drag gives 1.4, which is ignored.
                    If rx > -0.3 And rx < 1.2 Then .rx = rx
                    ry = (X0 - X1) * 0.02
                    ' ry must lie within ±3, so up to 149 px sideways. A 100 px drag to the right
                    ' gives X0 - X1 = -100 and ry = -2.
                    If ry > -3 And ry < 3 Then .ry = ry
                Case Windows.Forms.MouseButtons.Right
                    ' Pans 10 units per pixel from the press point, e.g. 50 px right gives X =
                    ' 500. The limits are ±8 * FOV for X (±4000) and ±5 * FOV for Y (±2500).
                    Dim X As Single = (X1 - X0) * 10
                    ' A 500 px drag to the right would give X = 5000, which is over 4000 and
                    ' leaves X where it was.
                    If X > -.FOV * 8 And X < .FOV * 8 Then .X = X
                    Dim Y As Single = (Y1 - Y0) * 10
                    If Y > -.FOV * 5 And Y < .FOV * 5 Then .Y = Y
            End Select

            ' On a wheel event e.Button is normally None, so neither drag case applies and only
            ' the zoom changes.
            If e.Delta <> 0 Then
                ' Z is read from wheelP before this event's delta is added, so each notch applies
                ' the total from the notches before it. Z = 10 * FOV + wheelP, e.g. 5000 + 240 =
                ' 5240.
                Z = wheelP
                If Z > -.FOV * 10 And Z < .FOV * 10 Then .Z = .FOV * 10 + Z
                ' And binds tighter than Or, so this reads (wheelP < 1500 And up) Or (wheelP >
                ' -1100 And down). With the usual 120 per notch, wheelP stays within -1200 to
                ' 1560.
                If wheelP < 1500 And e.Delta > 0 Or wheelP > -1100 And e.Delta < 0 Then wheelP += e.Delta
            End If

        End With
        ' The camera drawing is repeated on every event that passes the gate, even when every new
        ' value was out of range.
        Draw(Shower)
        ' The counter reads the label back as an integer, and my3d resets it to 0.
        lblCount.Text = CInt(lblCount.Text) + 1
    End Sub


    ''' <summary>
    ''' Without a press the anchor keeps its last value, so a wheel or Shift move alone does not use
    ''' it for zoom.
    ''' </summary>
    Private Sub PB1_MouseDown(sender As Object, e As MouseEventArgs) Handles PB1.MouseDown
        ' The press point is the anchor for the drag offsets in the move handler.
        mouseD = e.Location
    End Sub


    ''' <summary>
    ''' Double-clicking the PO or builder box selects all of its text.
    ''' </summary>
    Private Sub tPO_MouseClick(sender As Object, e As EventArgs) Handles tPO.DoubleClick, tBuilder.DoubleClick
        ' SelectAll is late-bound on sender, so only controls that have it can use this handler.
        sender.SelectAll
    End Sub


    ''' <summary>
    ''' Shared by TextBox_LostFocus, the stock selector, the height double-clicks and
    ''' AdjustPanelHeights. For example, txtUH gets focus at "80" and the user types 84: on leaving,
    ''' panels are raised by 4 and this field becomes "84".
    ''' </summary>
    Private oldHeight As String
    Private Sub txtUH_GotFocus(sender As Object, e As EventArgs) Handles txtUH.GotFocus, txtDH.GotFocus
        ' This one field is shared by both height boxes and holds the text from whichever box last
        ' got focus.
        oldHeight = sender.Text
    End Sub


End Class
Partial Public Class frmHybrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gates saving and the storing of handle options. Quoting, submitting and converting set it
    ''' False, and createNew, and programmers through btnDefault, set it True again.
    ''' </summary>
    Public OK_toMaintain As Boolean
    ''' <summary>
    ''' Filled from dbProject when a project quote is saved. isProjectInGoodStatus tests index 0,
    ''' and createNew uses index 2 as the builder text.
    ''' </summary>
    Private Project() As String
    ''' <summary>
    ''' Set by updateUnitDetails from the BOM's glass parts. mnuSubmit joins heavy and fab as lead
    ''' times and compares heavy with "T" for isThin.
    ''' </summary>
    Private heavy As String, unit As String, fab As String

    ''' <summary>
    ''' Errors block the BOM, notices come from the parts supply, warnings only alert. The help box
    ''' shows the most severe list that is not empty.
    ''' </summary>
    Private Sub liveFeedback()
        Dim sWarning As String = ""
        Dim sNotice As String = ""
        Dim sError As String = ""

        ' Or is used, so a blank text counts as missing even when an index is selected.
        If cmbColor.SelectedIndex = -1 Or cmbColor.Text = "" Then sError &= "! Select Unit Color" & vbNewLine
        If cmbGlass.SelectedIndex = -1 Or cmbGlass.Text = "" Then sError &= "! Select Glass Color" & vbNewLine
        If cmbOptionTop.SelectedIndex = -1 Then sError &= "! Select Top Option" & vbNewLine
        If cmbCurb.SelectedIndex = -1 Then sError &= "! Select Curb Option" & vbNewLine
        If cmbPanelInstallB.SelectedIndex = -1 And hasPanels() Then sError &= "! Select Base Install Option" & vbNewLine
        If cmbPanelInstallW.SelectedIndex = -1 And hasPanels() Then sError &= "! Select Wall Install Option" & vbNewLine

        ' The same line goes into both lists. Because the error list wins at display time, the
        ' ERRORS list is shown whenever the total does not match the door plus inlines.
        If dbl(txtTotal.Text) <> LevelOpening(txtDW.Text) Then
            sWarning &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbNewLine
            sWarning &= "   >> Double_click Total Opening to make it equal to Door + Inline(s)" & vbNewLine
            sWarning &= "   >> Add a Panel OR Edit Panel and Double_click Panel Width" & vbNewLine
            sError &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbNewLine
        End If

        ' A total that reads as zero is flagged and turns red, and any other value turns black
        ' again. This lets a correction clear the highlight on the next run.
        If dbl(txtTotal.Text) = 0 Then
            sError &= "! Enter Dimension for Total Opening" & vbNewLine
            txtTotal.ForeColor = Color.Red
        Else
            txtTotal.ForeColor = Color.Black
        End If
        If dbl(txtDW.Text) = 0 Then
            sError &= "! Door Width Required" & vbNewLine
            txtDW.ForeColor = Color.Red
        ElseIf dbl(txtDW.Text) > 36 Then
            sError &= "! Semi-FL Door 36 Max Width" & vbNewLine
            txtDW.ForeColor = Color.Red
        Else
            txtDW.ForeColor = Color.Black
        End If
        If dbl(txtDH.Text) = 0 Then
            sError &= "! Door Height Required" & vbNewLine
            txtDH.ForeColor = Color.Red
        Else
            txtDH.ForeColor = Color.Black
        End If
        If dbl(txtUH.Text) = 0 Then
            sError &= "! Unit Height Required" & vbNewLine
            txtUH.ForeColor = Color.Red
        ElseIf dbl(txtUH.Text) < dbl(txtDH.Text) Then
            sError &= "! Unit Height cannot be less than Door Height" & vbNewLine
            txtUH.ForeColor = Color.Red
        Else
            txtUH.ForeColor = Color.Black
        End If

        ' The handle bottom must be at least 10, and this is checked only once a door height has
        ' been entered.
        If dbl(txtDH.Text) > 0 AndAlso dbl(txtPB.Text) < 10 Then sError &= "! Handle too low" & vbNewLine

        ' Glass capacity, the industry minimum width and towel bars are checked on every panel.
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then
                If LeftPanel(i).glassLite IsNot Nothing AndAlso LeftPanel(i).glassLite.panel IsNot Nothing Then
                    With LeftPanel(i).glassLite.panel
                        sError += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                        ' A panel 1.25 wide fails the 1.5 minimum, and its width is printed
                        ' through Frac.
                        If .PanelWidth < 1.5 Then sError += "! 1 1/2"" minimum width limit. LeftPanel(" & i + 1 & ") " & Frac(.panelwidth) & vbNewLine
                    End With
                End If
                sError += TowelBarValidation(LeftPanel(i))
            End If
            If RightPanel(i) IsNot Nothing Then
                If RightPanel(i).glassLite IsNot Nothing AndAlso RightPanel(i).glassLite.panel IsNot Nothing Then
                    With RightPanel(i).glassLite.panel
                        sError += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                        If .PanelWidth < 1.5 Then sError += "! 1 1/2"" minimum width limit. RightPanel(" & i + 1 & ") " & Frac(.panelwidth) & vbNewLine
                    End With
                End If
                sError += TowelBarValidation(RightPanel(i))
            End If
        Next
        ' The door's towel bar is checked after the side panels, using the DoorPanel set by
        ' setPanels.
        sError &= TowelBarValidation(DoorPanel)

        ' Curb leveler works only over a full curb base without rises or returns.
        If curbLeveler = True Then
            If hasNotchedPanel() Or hasButtressPanel() Or hasReturnPanel() Then sError &= "! Curb Leveler is not compatable with Rises or Returns" & vbNewLine
            If Not AtlCurbOpt = AtlCurbOpts.CurbBase Then sError &= "! Curb Leveler for use with Full Curb Base" & vbNewLine
        End If

        ' Configurations with a door need Level base and top outages on their panels.
        If panelsHaveBaseOrTopOutage() Then sError &= "! Set panel base and top outages to 'Level' for configurations with a door" & vbNewLine

        sError += validatePanelHeights(txtDH.Text, lblLev.Text, "Level")
        checkBomOverSizePatternGlass(sError, unitBOM)

        If inhouse = True Then
            If tPO.Text.Trim = "" Then sError &= "! PO required" & vbNewLine
            If tBuilder.Text.Trim = "" Then sError &= "! Builder & Lot Information required" & vbNewLine
        End If

        ' Notices come from the parts calculation and from the ComingSoon and SupplyIssue values.
        If mHeavyPartsCalculation.hasMissingPart Then sNotice &= "! BOM has missing part" & vbNewLine
        If ComingSoon <> "" Then sNotice &= "! Part cannot be used : " & ComingSoon & vbNewLine
        If SupplyIssue <> "" Then sNotice &= "! Supply Chain Issue : " & SupplyIssue & vbNewLine & "  Check ETA calculator for recommended alternatives" & vbNewLine

        If PowderCoat(cmbColor.Text) Then sWarning &= "! Powder Coated color option, Extended lead time " & vbNewLine
        sWarning += SoldAsIs()
        sWarning += glassOversizedForTruck()
        checkBomNegatives(sError, unitBOM)

        ' The lists are shown in order of severity, and each later one replaces the text:
        ' warnings, then notices, then errors. Only warnings set the tooltip. Both the notice and
        ' error headers contain "ERROR", so hasErrors blocks on either, while a warning alone does
        ' not block.
        txtHelp.Text = ""
        ToolTip1.SetToolTip(txtHelp, "")
        If Len(sWarning) > 0 Then
            txtHelp.ForeColor = Color.Orange
            txtHelp.Text = "ATTENTION : " & vbNewLine & sWarning
            ToolTip1.SetToolTip(txtHelp, txtHelp.Text)
        End If
        If Len(sNotice) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERROR_C : " & vbNewLine & sNotice
        End If
        If Len(sError) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbNewLine & sError
        End If

        ' The stock or custom label is later read by updateUnitDetails.
        lblIsStock.Text = IIf(StockDoor = True, "Stock Door", "Custom Door")

        ' hasErrors(True) reads the help text written just above without a message, so any error
        ' or notice makes the price 0.
        If unitBOM Is Nothing OrElse hasErrors(True) Then
            lblPrice.Text = 0
        Else
            lblPrice.Text = Math.Round(unitBOM.BomListPrice, 2).ToString("#.00")
        End If
        ' In-house users with a customer get the plain price display. So do outside net-price
        ' users with a BOM and no multiplier. Everyone else gets the display with the multiplier
        ' box.
        If inhouse = True AndAlso customer IsNot Nothing AndAlso unitBOM IsNot Nothing Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf inhouse = False AndAlso RoleIsCustomerNet() AndAlso unitBOM IsNot Nothing AndAlso txtMultiplier.Text = "" Then
            displayPrice(lblPrice, ToolTip1)
        Else
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves focus loss on the size boxes, Leave on the PO and builder boxes, and
    ''' every keystroke in txtMultiplier. The last two reach only the Display call at the end.
    ''' </summary>
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtPS.LostFocus, txtPE.LostFocus, txtTB.LostFocus, txtPB.LostFocus,
        txtDH.LostFocus, txtUH.LostFocus, txtDW.LostFocus, txtTotal.LostFocus, tPO.Leave, tBuilder.Leave, txtMultiplier.TextChanged
        If sender.name = "txtUH" Then
            ' The unit may not be lower than the door; a lower entry takes the door height.
            If dbl(txtUH.Text) >= dbl(txtDH.Text) Then
                ' The shift is measured from the height stored at GotFocus. For example, "80"
                ' raised to 84 moves every panel up by 4, and AdjustPanelHeights then stores "84".
                AdjustPanelHeights(dbl(sender.text) - dbl(oldHeight))
            Else
                ' The panels keep their heights in this case, because the unit just takes the door
                ' height.
                txtUH.Text = txtDH.Text
            End If
        ElseIf sender.name = "txtDH" AndAlso sender.text <> oldHeight Then
            txtPB.Text = centerHandle()
        End If
        ' The handle edge and bottom become the saved options only while the order is
        ' maintainable.
        If sender.name = "txtPE" And OK_toMaintain Then optHandleEdge = txtPE.Text
        If sender.name = "txtPB" And OK_toMaintain Then optHandleBottom = txtPB.Text
        Display()
    End Sub

    ''' <summary>
    ''' True only while the checkbox handler puts the box back itself, so the CheckedChanged event
    ''' that raises is not prompted again.
    ''' </summary>
    Dim revertingHandle As Boolean

    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckFabDoor.CheckedChanged, ckNORREVO.CheckedChanged, ckTwoPoints.CheckedChanged, ckHandleLeft.CheckedChanged
        If sender.name = "ckNORREVO" Then optNORREVO = sender.checked
        If sender.name = "ckHandleLeft" And Not revertingHandle Then
            ' Panels stand only on the handle side, so moving the handle clears the other side.
            If ckHandleLeft.Checked = True And RightPanel(0) IsNot Nothing Then
                If MsgBox("Are you sure you want change handle location?" & vbCrLf & "This will delete any panels on the hinge side of the unit!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For i As Integer = 0 To UBound(RightPanel)
                        RightPanel(i) = Nothing
                    Next i
                Else
                    ' On No, the box is put back inside the flag so the nested event skips the
                    ' prompt. That nested event still rebuilds, and so does this one.
                    revertingHandle = True
                    ckHandleLeft.Checked = False
                    revertingHandle = False
                End If
            ElseIf ckHandleLeft.Checked = False And LeftPanel(0) IsNot Nothing Then
                If MsgBox("Are you sure you want change handle location?" & vbCrLf & "This will delete any panels on the hinge side of the unit!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For i As Integer = 0 To UBound(LeftPanel)
                        LeftPanel(i) = Nothing
                    Next i
                Else
                    revertingHandle = True
                    ckHandleLeft.Checked = True
                    revertingHandle = False
                End If
            End If
        End If
        ' Every checkbox change, including the NORREVO flag, rebuilds the model and then calls
        ' Display.
        setPanels()
        Display()
    End Sub

    Private Sub DropDown_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOptionGL.SelectedIndexChanged,
        cmbOptionTop.SelectedIndexChanged, cmbHole.SelectedIndexChanged, cmbFace.SelectedIndexChanged, cmbCurb.SelectedIndexChanged,
        cmbPanelInstallW.SelectedIndexChanged, cmbPanelInstallB.SelectedIndexChanged
        ' HngFace is one-based.
        If OK_toMaintain = True And cmbFace.SelectedIndex >= 0 Then HngFace = cmbFace.SelectedIndex + 1
        ' The hole size is saved as an option only when the hole list changed and the order is
        ' maintainable.
        If sender.name = "cmbHole" And OK_toMaintain Then optHandleHole = cmbHole.SelectedItem
        ' The top option's current text is kept in its Tag on every list change.
        cmbOptionTop.Tag = cmbOptionTop.Text
        setPanels()
        Display()
    End Sub

    ''' <summary>
    ''' A glass change first pushes the new colour to all stored panels. Colour and glass changes
    ''' call only Display, not setPanels.
    ''' </summary>
    Private Sub hardware_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbGlass.SelectedIndexChanged, cmbColor.SelectedIndexChanged
        If sender.name = "cmbGlass" Then resetPanelGlass()
        Display()
    End Sub

    ''' <summary>
    ''' The door glass comes from cmbGlass at build time. This keeps the side panels the same colour
    ''' until they are edited separately.
    ''' </summary>
    Private Sub resetPanelGlass()
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then LeftPanel(i).pGlColor = cmbGlass.Text
            If RightPanel(i) IsNot Nothing Then RightPanel(i).pGlColor = cmbGlass.Text
        Next i
    End Sub

    ''' <summary>
    ''' Stock sizes are offered only for clear glass with a 6" pull and no towel bar; each height is
    ''' the base height plus the door deduction.
    ''' </summary>
    Private Sub cmbStock_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cmbStock.DropDown
        ' The deduction is doorHeightDeduct(1, 2) when the unit is taller than the door, otherwise
        ' doorHeightDeduct(1, 1). It is added to each base height, so the listed heights are
        ' Frac(67.75 + deduction) and so on.
        Dim deductDoor As Single = IIf(dbl(txtUH.Text) > dbl(txtDH.Text), mHybridGlassCalc.doorHeightDeduct(1, 2), mHybridGlassCalc.doorHeightDeduct(1, 1))
        cmbStock.Items.Clear()
        ' With any other glass, towel bar or pull size the list is left empty, so no stock size
        ' can be picked.
        If optGLColor = "Clear" AndAlso dbl(txtTB.Text) = 0 AndAlso dbl(txtPS.Text) = 6 Then
            cmbStock.Items.Add("30 x " & Frac(67.75 + deductDoor))
            cmbStock.Items.Add("30 x " & Frac(68.75 + deductDoor))
            cmbStock.Items.Add("30 x " & Frac(72.75 + deductDoor))
            cmbStock.Items.Add("30 x " & Frac(76.75 + deductDoor))
        End If
    End Sub

    ''' <summary>
    ''' For "30 x ..." InStr finds x at 4, so location is 3. The left three characters "30 " are
    ''' trimmed to "30" and passed through Decm.
    ''' </summary>
    Private Function readWidth() As String
        Dim location As Integer = InStr(cmbStock.SelectedItem, "x") - 1
        Return Decm(_Left(cmbStock.SelectedItem, location).Trim)
    End Function

    ''' <summary>
    ''' InStr finds x at 4, so Mid starts at 5 and takes the text after the x, which is trimmed and
    ''' converted with Decm.
    ''' </summary>
    Private Function readHeight() As String
        Dim location As Integer = InStr(cmbStock.SelectedItem, "x") + 1
        Return Decm(Mid(cmbStock.SelectedItem, location).Trim)
    End Function

    ''' <summary>
    ''' A unit as high as the door rises with it and the panels follow; a taller unit keeps its
    ''' height unless the stock door is taller still.
    ''' </summary>
    Private Sub cmbStock_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbStock.SelectedIndexChanged
        If cmbStock.SelectedIndex >= 0 Then
            Dim dw As String = readWidth()
            Dim dh As String = readHeight()
            ' With door and unit both at 80 and a stock height of 72, all three change and the
            ' panels drop by 8. With unit 84 and stock 72, only the door size changes and the
            ' panels stay.
            If dbl(txtDH.Text) = dbl(txtUH.Text) Or dbl(txtUH.Text) <= dbl(dh) Then
                oldHeight = txtUH.Text
                txtDW.Text = dw
                txtDH.Text = dh
                txtUH.Text = dh
                AdjustPanelHeights(dbl(txtUH.Text) - dbl(oldHeight))
            Else
                txtDW.Text = dw
                txtDH.Text = dh
            End If
        End If
        ' This runs on every call, including the one raised when the selection is cleared below.
        txtPB.Text = centerHandle()
        ' Clearing the selection raises this event again with -1, which skips the sizes.
        cmbStock.SelectedIndex = -1
        Display()
    End Sub

    ''' <summary>
    ''' Handle bottom that centres the handle on the net door height; doors above 79.5625 centre on
    ''' 79.5625.
    ''' </summary>
    Public Function centerHandle() As Double
        ' ht is the net door height. With ht 76 and pull size 8 the result is RoundUp16(38) - 4.
        ' Heights above 79.5625 use RoundUp16(39.78125). Zero or less returns 0.
        Dim ht As Double = dbl(txtDH.Text) - mHybridGlassCalc.doorHeightDeduct(dbl(txtDH.Text), dbl(txtUH.Text))
        If ht > 79.5625 Then
            Return RoundUp16(79.5625 / 2) - dbl(txtPS.Text) / 2
        ElseIf ht > 0 Then
            Return RoundUp16(ht / 2) - dbl(txtPS.Text) / 2
        End If
        Return 0
    End Function

    Private Sub cmbHandle_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbHandle.SelectedIndexChanged
        If optHandlePosition = HandlePositions.System Then txtPE.Text = 3
        ' Both size boxes are locked first, and only the customer handle cases unlock one or both.
        ' Indexes outside 0 to 18 leave both texts as they were.
        txtPS.Enabled = False
        txtTB.Enabled = False
        Select Case cmbHandle.SelectedIndex
            ' Indexes 0 to 5 use an 8 pull and 6 to 11 a 6 pull, with no towel bar. The hole size
            ' decided earlier is passed to AddHandle_3D as true for indexes 1 and 7.
            Case 0, 1, 2, 3, 4, 5
                txtPS.Text = 8
                txtTB.Text = 0
            Case 6, 7, 8, 9, 10, 11
                txtPS.Text = 6
                txtTB.Text = 0
            Case 12 '8-20 combo
                txtPS.Text = 8
                txtTB.Text = 20
            Case 13 '24 towel bar
                txtPS.Text = 0
                txtTB.Text = 24
                ' This is the only case that sets the edge distance. Under system positioning it
                ' replaces the 3 set above with 2.
                txtPE.Text = 2
            Case 14 '24 pull
                txtPS.Text = 24
                txtTB.Text = 0
            Case 15 'customer knob
                txtPS.Text = 0
                txtTB.Text = 0
            Case 16 'customer pull
                txtPS.Text = 6
                txtTB.Text = 0
                txtPS.Enabled = True
            Case 17 'customer towel bar
                txtPS.Text = 0
                txtTB.Text = 24
                txtTB.Enabled = True
            Case 18 'customer combo
                txtPS.Text = 8
                txtTB.Text = 20
                txtPS.Enabled = True
                txtTB.Enabled = True
        End Select
        ' Under system positioning the handle is re-centred for the new pull size, and the hole is
        ' reset to "7/16".
        If optHandlePosition = HandlePositions.System Then txtPB.Text = centerHandle()
        If optHandlePosition = HandlePositions.System Then cmbHole.Text = "7/16"
        Display()
    End Sub

    Private Sub txtTotal_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtTotal.DoubleClick
        ' The total opening is set to the level opening that liveFeedback compares it with, which
        ' clears that error.
        txtTotal.Text = LevelOpening(txtDW.Text)
        Display()
    End Sub

    ''' <summary>
    ''' Sets the unit height to the door height and moves the panels by the difference.
    ''' </summary>
    Private Sub txtUH_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtUH.DoubleClick
        txtUH.Text = txtDH.Text
        ' The shift is measured from the last stored unit height, so the panels follow the new
        ' unit height.
        AdjustPanelHeights(dbl(txtUH.Text) - dbl(oldHeight))
        Display()
    End Sub

    ''' <summary>
    ''' The door takes the unit height, but panels and oldHeight are left unchanged because the unit
    ''' height itself did not move.
    ''' </summary>
    Private Sub txtDH_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtDH.DoubleClick
        txtDH.Text = txtUH.Text
        Display()
    End Sub

    ''' <summary>
    ''' Adds htDif to the two panel heights and the unit height of every stored panel. With htDif 4,
    ''' a pHeight of 76 becomes 80. Zero only resets oldHeight. The model is rebuilt later, not
    ''' here.
    ''' </summary>
    Private Sub AdjustPanelHeights(ByVal htDif As Single)
        If htDif <> 0 Then
            For i As Integer = 0 To UBound(LeftPanel)
                If LeftPanel(i) IsNot Nothing Then
                    LeftPanel(i).pHeight += htDif
                    LeftPanel(i).pHeight2 += htDif
                    LeftPanel(i).uHeight += htDif
                End If
                If RightPanel(i) IsNot Nothing Then
                    RightPanel(i).pHeight += htDif
                    RightPanel(i).pHeight2 += htDif
                    RightPanel(i).uHeight += htDif
                End If
            Next
        End If
        ' oldHeight is updated even when nothing moved, so the next change is measured from the
        ' current unit height.
        oldHeight = txtUH.Text
    End Sub

    ''' <summary>
    ''' The left and right buttons share AddPanel, with each side's array, wall labels and wall
    ''' edge.
    ''' </summary>
    Private Sub btnAddLeftPanel_Click(sender As Object, e As EventArgs) Handles btnAddLeftPanel.Click
        AddPanel(LeftPanel, m3dPanel.iLoc.iLeft, lblLW, lblPlumbDistL, PanelEdges.LeftEdge)
    End Sub

    Private Sub btnAddRightPanel_Click(sender As Object, e As EventArgs) Handles btnAddRightPanel.Click
        AddPanel(RightPanel, m3dPanel.iLoc.iRight, lblRW, lblPlumbDistR, PanelEdges.RightEdge)
    End Sub

    ''' <summary>
    ''' Fills the first empty slot of one side. A new panel takes the wall, so a special outage on
    ''' that wall goes back to Plumb and the wall hardware of the panel before it is dropped.
    ''' </summary>
    Private Sub AddPanel(panels() As m3dPanel.PanelDims, loc As m3dPanel.iLoc, lblWall As Label, lblDist As Label, wallEdge As PanelEdges)
        ' A full side means its last slot is filled. Any empty slot before it is used first, so a
        ' gap left by a deleted panel is filled before the side counts as full.
        For i As Integer = 0 To UBound(panels)
            If i = UBound(panels) And panels(i) IsNot Nothing Then
                MsgBox(panels.Length & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
                Exit For
            ElseIf panels(i) Is Nothing Then
                ' The add-panel form is given the slot, side, 0.375 thickness and the opening and
                ' height texts, and is limited with limitHybrid.
                frmAddPanel.thisIndex = i
                frmAddPanel.thisLocation = loc
                frmAddPanel.thisThick = 0.375
                frmAddPanel.thisTotal = txtTotal.Text
                frmAddPanel.thisDoorW = txtDW.Text
                frmAddPanel.thisDoorH = txtDH.Text
                frmAddPanel.thisUnitH = txtUH.Text
                frmAddPanel.thisLevB = lblLev.Text
                frmAddPanel.limitHybrid = True
                frmAddPanel.ShowDialog()
                ' Whatever the form holds in thisPanel after closing is stored in the slot.
                panels(i) = frmAddPanel.thisPanel
                ' Only a newly added panel that was saved moves the wall away from the previous
                ' panel. Edits leave the wall labels and hardware alone.
                If frmAddPanel.editMode = False And frmAddPanel.saved Then
                    If m3dPanel.hasSpecialOutage(lblWall.Text) Then
                        lblWall.Text = "Plumb"
                        lblDist.Text = "0"
                    End If
                    If i > 0 AndAlso panels(i - 1) IsNot Nothing Then
                        With panels(i - 1)
                            For a As Integer = 0 To .mHardware.Length - 1
                                ' The previous panel's wall-edge hardware is marked as delete
                                ' rather than removed from its array.
                                If .mHardware(a).mHardwareLocation = wallEdge Then .mHardware(a).mHardwareType = pnlHardwareTypes.delete
                            Next
                        End With
                    End If
                End If
                ' Disposing the default form instance means the next open starts with a fresh
                ' form.
                frmAddPanel.Dispose()
                Exit For
            End If
        Next i
        Display()
    End Sub

    Private Sub mnuConvertDirect_Click(sender As Object, e As EventArgs) Handles mnuToDirect.Click
        saveAsDirectGlass()
    End Sub

    Private Sub mnuExport_Click(sender As Object, e As EventArgs) Handles mnuExport.Click
        ' Export stops with a message when the help box shows errors or notices.
        If hasErrors(False) Then Exit Sub
        saveHybrid()
    End Sub

    Private Sub mnuImport_Click(sender As Object, e As EventArgs) Handles mnuImport.Click
        openHybrid()
    End Sub

    Private Sub mnuReset_Click(sender As Object, e As EventArgs) Handles mnuReset.Click
        ' The configuration is reset, then defaults are loaded, then Display runs.
        HybridReset()
        loadDefaults()
        Display()
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        ' The form is closed, and then the base form is disposed.
        Close()
        MyBase.Dispose()
    End Sub

    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click
        ' After each settings, options or deductions dialog the form calls Display so the changed
        ' values take effect.
        frmSettings.ShowDialog()
        frmSettings.Dispose()
        Display()
    End Sub

    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click
        frmHybridOptions.ShowDialog()
        frmHybridOptions.Dispose()
        Display()
    End Sub

    Private Sub mnuDeductions_Click(sender As Object, e As EventArgs) Handles mnuDeductions.Click
        ' Deductions are opened with showPnlHeavy set to False.
        frmDeductions.showPnlHeavy = False
        frmDeductions.ShowDialog()
        frmDeductions.Dispose()
        Display()
    End Sub

    Private Sub mnuAttach_Click(sender As Object, e As EventArgs) Handles mnuAttach.Click
        ' The order is saved silently first, and the attachment form then gets the same maintain
        ' flag.
        saveThis(True)
        frmAttach.OK_toMaintain = OK_toMaintain
        frmAttach.ShowDialog()
        frmAttach.Dispose()
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub

    Private Sub mnuViewGlass_Click(sender As Object, e As EventArgs) Handles mnuViewGlass.Click
        ' Programmers can view glass and the BOM even with errors. Parts are recalculated before
        ' either view opens.
        If hasErrors(False) And Not Programmer() Then Exit Sub
        CalculateHybridParts()
        frmGlassView.ShowDialog()
        frmGlassView.Dispose()
        Display()
    End Sub

    Private Sub mnuViewBom_Click(sender As Object, e As EventArgs) Handles mnuViewBom.Click
        If hasErrors(False) And Not Programmer() Then Exit Sub
        CalculateHybridParts()
        frmBomView.ShowDialog()
        frmBomView.Dispose()
        Display()
    End Sub

    Private Sub mnuSubmit_Click(sender As Object, e As EventArgs) Handles mnuSubmit.Click
        ' Saved first, so a status clash found by the save stops the submit below.
        saveThis(True)
        ' Errors or notices stop the submit with a message, after the silent save.
        If hasErrors() Then Exit Sub
        If tPO.Text.Trim = "" OrElse tBuilder.Text.Trim = "" Then
            MsgBox("PO and Builder information required", MsgBoxStyle.Critical)
            Exit Sub
        End If
        updateUnitDetails()
        frmSalesOrder.thisPO = tPO.Text
        frmSalesOrder.thisBuilder = tBuilder.Text
        ' heavy and fab come from the last updateUnitDetails call, which runs just above.
        frmSalesOrder.leadTimes = heavy & fab
        frmSalesOrder.thisPrice = unitBOM.BomNetPrice
        ' Status 10 is the status set when a quote is saved. A quoted order submits its stored
        ' quote price MyOrder(21) instead of the BOM's net price.
        If MyOrder(2) = 10 Then frmSalesOrder.thisPrice = MyOrder(21)
        frmSalesOrder.thisNORREVO = optNORREVO
        frmSalesOrder.thisBOM = unitBOM
        frmSalesOrder.thisCust = customer
        frmSalesOrder.thisOrder = MyOrder
        frmSalesOrder.thisSerial = SerialNum
        frmSalesOrder.restrictItemize = True
        frmSalesOrder.isThin = (heavy = "T")
        ' Glass-only orders never report powder coat.
        frmSalesOrder.hasPC = IIf(glassOnly(), False, PowderCoat(cmbColor.Text))
        frmSalesOrder.ShowDialog()
        ' An in-house order that was created reloads its record and saves the BOM, the glass and
        ' the picture. It attaches a quote PDF only if one is not attached, then locks. Other
        ' users only set status 2 locally.
        If inhouse And frmSalesOrder.createdThis Then
            MyOrder = dbConfig(SerialNum)
            Display()
            SaveBOM(SerialNum, "Atl-Hybrid")
            SaveGlass(SerialNum, True)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
            If quoteAttached(SerialNum) = False Then saveQuotePdf(False)
            OK_toMaintain = False
        ElseIf frmSalesOrder.createdThis Then
            MyOrder(2) = 2
            OK_toMaintain = False
        ElseIf MyOrder(2) = 8 And RoleIsCSR() Then
            OK_toMaintain = False
        ElseIf MyOrder(2) = 9 Then
            OK_toMaintain = False
        End If
        ' The PO and builder are copied back from the dialog before Dispose, which would otherwise
        ' lose them.
        tPO.Text = frmSalesOrder.tPO.Text
        tBuilder.Text = frmSalesOrder.tBuilder.Text
        frmSalesOrder.Dispose()
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()
    End Sub

    Private Sub mnuDefaults_Click(sender As Object, e As EventArgs) Handles mnuDefaultView.Click
        frmDefaults.CustomerNumber = tCust1.Text
        frmDefaults.ShowDialog()
        frmDefaults.Dispose()
    End Sub

    Private Sub tCust1_TextChanged(sender As Object, e As EventArgs) Handles tCust1.TextChanged
        ' The name box is looked up again on every keystroke in the customer number.
        tCust2.Text = dbCustomerName(tCust1.Text)
    End Sub

    Private Sub createNew()
        ' The copy is refused when the help box shows errors or notices, or when the user answers
        ' No.
        If hasErrors() OrElse MsgBox("Are you sure you want to create a new configuraton like this one ?", MsgBoxStyle.YesNo, "Create New") = MsgBoxResult.No Then Exit Sub
        ' The old serial is released and its attachments copied before SerialNum changes.
        dbConfigInactive(SerialNum)
        ' A new serial is taken and attachments are copied from the old serial before SerialNum is
        ' replaced. The "new" tag makes the next save insert rather than update.
        Dim newSerial As Long = dbGetNextSerial()
        If dbl(dbAttachCount(SerialNum)) > 0 Then dbCopyAttachments(SerialNum, newSerial)
        SerialNum = newSerial
        ssSerial.Tag = "new"
        OK_toMaintain = True
        modifiedDescription = ""
        MyOrder = newOrder(SerialNum)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        btnProject.Visible = False
        ssSerial.Text = CStr(SerialNum)
        ' In-house users keep the PO. Everyone else starts the copy with an empty PO, and the
        ' builder comes from the project name.
        If Not inhouse Then tPO.Text = ""
        tBuilder.Text = projectName()
        ckTwoPoints.Checked = False
        Display()
    End Sub

    ''' <summary>
    ''' Returns "" when Project is Nothing or has fewer than three entries, because the indexing
    ''' throws and is caught.
    ''' </summary>
    Private Function projectName() As String
        Try
            Return Project(2)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub mnuSaveAs_Click(sender As Object, e As EventArgs) Handles mnuNew.Click, btnNew.Click
        createNew()
    End Sub

    Private Sub mnuCustomer_Click(sender As Object, e As EventArgs) Handles mnuCustomer.Click, tCust1.DoubleClick
        selectCustomer()
        Display()
    End Sub

    Private Sub selectCustomer()
        ' The customer form gets the current name and a location, the user's default MyUser(5)
        ' when the location box is empty.
        frmCustomer.cust = tCust2.Text
        If tLoc.Text = "" Then
            frmCustomer.cloc = MyUser(5)
        Else
            frmCustomer.cloc = tLoc.Text
        End If
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        ' With no customer picked the boxes keep their values.
        Try
            tCust1.Text = customer(0)
            tLoc.Text = customer(3)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Matches any help text containing "ERROR". That covers the ERRORS and ERROR_C headers and the
    ''' status-clash message from saveThis, but not a warnings-only ATTENTION list.
    ''' </summary>
    Private Function hasErrors(Optional silent As Boolean = False) As Boolean
        If InStr(txtHelp.Text, "ERROR") Then
            If Not silent Then MsgBox("Check the help box for identified issues", MsgBoxStyle.Critical, "Correct Errors")
            Return True
        End If
        Return False
    End Function

    Private Sub btnReviseDate_Click(sender As Object, e As EventArgs) Handles btnReviseDate.Click
        ' Yes opens the date revision, Cancel opens cancellation with MyOrder(14), and No does
        ' nothing.
        Dim Msg As String = String.Format("Yes - Change Dates{0}No - Do Nothing{1}Cancel - Cancel Order", vbNewLine, vbNewLine)
        Dim yesno As MsgBoxResult = MsgBox(Msg, MsgBoxStyle.YesNoCancel, "Change or Cancel")
        If yesno = MsgBoxResult.Yes Then
            frmReviseDate.ShowDialog()
            frmReviseDate.Dispose()
        ElseIf yesno = MsgBoxResult.Cancel Then
            frmCancelAfterOrder.TID = MyOrder(14)
            frmCancelAfterOrder.ShowDialog()
            ' A completed cancellation closes this form before the cancel dialog is disposed.
            If frmCancelAfterOrder.complete Then Me.Close()
            frmCancelAfterOrder.Dispose()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The button checks errors with a message first, and saveThis then asks before writing.
        If hasErrors() Then Exit Sub
        saveThis(False)
    End Sub

    ''' <summary>
    ''' Writes a maintainable order; an order that can't be maintained only refreshes its glass
    ''' output and picture.
    ''' </summary>
    Private Sub saveThis(Optional silent As Boolean = False)
        ' The configuration file is tmpPath followed by the serial and ".xml".
        Dim saveAsFile As String = tmpPath & SerialNum.ToString & ".xml"
        If SerialNum > 0 And OK_toMaintain Then
            If silent OrElse MsgBox("Save Changes", MsgBoxStyle.YesNo, "Atl-Hybrid Series") = MsgBoxResult.Yes Then
                ' Only the ERRORS header stops the write here. Callers that call hasErrors first
                ' also stop on notices.
                If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
                If unitBOM Is Nothing Then Exit Sub
                ' A status changed elsewhere is not overwritten; the help box reports it.
                Dim cfg() As String = dbConfig(SerialNum)
                ' If the stored status differs from the one loaded, the save stops. The help box
                ' then gets an ERRORS header, so later hasErrors checks also stop.
                If cfg(2) IsNot Nothing AndAlso MyOrder(2) <> cfg(2) Then
                    Dim s As String = String.Format("! Status changed to {0} by {1} at {2}", Status_toString(cfg(2), cfg(68)), cfg(9), cfg(10))
                    txtHelp.Text = String.Format("ERRORS{0}{1}", vbNewLine, s)
                    Exit Sub
                End If
                HybridConfigSave(saveAsFile)
                ' The first save of a new serial inserts and activates it and clears the tag.
                ' Later saves update the record.
                If ssSerial.Tag = "new" Then
                    dbConfigInsert(SerialNum, saveAsFile, "Atl-Hybrid Series", "")
                    dbConfigActive(SerialNum)
                    ssSerial.Tag = ""
                Else
                    dbConfigUpdate(SerialNum, saveAsFile)
                End If
                dbConfigUpdateCustomer(SerialNum, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
                updateUnitDetails()
                SaveBOM(SerialNum, "Atl-Hybrid")
                SaveGlass(SerialNum, True)
                PB1.Image = Camera.Bmp
                SaveImage(SerialNum, PB1.Image)
                ' The order is reloaded after saving, so the next status comparison uses what was
                ' written.
                MyOrder = dbConfig(SerialNum)
            End If
        ElseIf Not MyOrder(2) = 1 Then
            SaveGlass(SerialNum, OK_toMaintain)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
        End If
    End Sub

    ''' <summary>
    ''' With no serial given, the current one is used. saveAsDirectGlass passes the new serial
    ''' instead.
    ''' </summary>
    Private Sub updateUnitDetails(Optional serial As Long = 0)
        If serial = 0 Then serial = SerialNum
        Dim col As String = cmbColor.Text
        Dim gls As String = cmbGlass.Text
        Dim norrevo As String = IIf(ckNORREVO.Checked, "1", "0")
        Dim Lstk As String = IIf(lblIsStock.Text = "Stock Door", "1", "0")
        Dim LFab As String = IIf(ckFabDoor.Checked, "1", "0")
        Dim rip As String = IIf(hasRip, "1", "0")
        Dim strike As String = ""
        Dim LHeavy As String = "0", uheavy As String = "0", LSheets As String = "0"

        ' Powder-coated colours get a "PC_" prefix only once, because a name already containing
        ' "PC" is left as is.
        If PowderCoat(col) And InStr(col, "PC") = 0 Then col = "PC_" & col
        If optGlazedKD = "Glass Only" Then col = ""
        If optGlazedKD = "Hardware Only" Then gls = "KD"
        If Not noDoor Then
            If optHandleLocation = iLoc.iLeft Then strike = "Hinge Right"
            If optHandleLocation = iLoc.iRight Then strike = "Hinge Left"
        End If

        ' Only BOM groups whose names start with "TEMP" are counted. A part containing TG-38 or
        ' TG-12 adds its quantity to heavyQty, and TG-14 or TG-316 adds to sheetQty. Qty 2 of a
        ' TG-38 part adds 2.
        If hasCustomGlass(unitBOM) Then
            heavy = "H"
            unit = IIf(optGlazedKD = "Complete Unit", "U", "G")
            Dim fType As String = "N"
            Dim heavyQty As Single = 0, sheetQty As Single = 0
            For j As Integer = 0 To unitBOM.BomItemCount - 1
                If _Left(unitBOM(j).Name, 4) = "TEMP" Then
                    For i As Integer = 0 To unitBOM(j).ItemCount - 1
                        Dim part As String = unitBOM(j)(i).Part
                        If InStr(part, "TG-38") > 0 Or InStr(part, "TG-12") > 0 Then heavyQty += unitBOM(j)(i).Qty
                        If InStr(part, "TG-14") > 0 Or InStr(part, "TG-316") > 0 Then sheetQty += unitBOM(j)(i).Qty
                        ' These are substring matches, so any part containing one of the codes
                        ' anywhere, such as "EM", sets the fabrication type to "F".
                        If InStr(part, "EFP") > 0 Or InStr(part, "EM") > 0 Or InStr(part, "NH") > 0 Or InStr(part, "NF") > 0 Or InStr(part, "HS") > 0 _
                            Or InStr(part, "HC") > 0 Or InStr(part, "EHP") > 0 Or InStr(part, "NC") > 0 Or InStr(part, "RADIUS") > 0 Then fType = "F"
                    Next
                End If
            Next
            fab = fType
            LHeavy = heavyQty
            uheavy = sheetQty
            LSheets = PanelCount().ToString
        Else
            ' Without custom glass the three shared fields are cleared, so mnuSubmit sends empty
            ' lead times.
            heavy = ""
            unit = ""
            fab = ""
        End If
        ' The two-point flag is sent as "1" or "" rather than "0".
        Dim p1p2 As String = IIf(ckTwoPoints.Checked, "1", "")
        dbConfigUpdateDetails(serial, col, gls, txtUH.Text, norrevo, Lstk, LFab, heavy, unit, fab, LHeavy, uheavy, LSheets, "S4", strike, rip, "0", unitBOM.Qty, BomWeight(unitBOM), p1p2, prodDetail)
    End Sub

    Private Sub saveAsDirectGlass()
        If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
        ' Colours whose text starts with "PC" cannot be converted. OK or Cancel on this message
        ' both stop.
        If _Left(cmbColor.Text, 2) = "PC" Then
            MsgBox("Powder Coated color options are not translatable to Direct Glass", MsgBoxStyle.OkCancel, "Error")
            Exit Sub
        End If
        Dim why As String = "This will convert the configuration into a Direct Order consisting of " &
                            "a list of hardware and a list of glass requirments"
        If MsgBox(why, MsgBoxStyle.OkCancel, "Are You Sure ?") = MsgBoxResult.Cancel Then Exit Sub

        ' The current order is saved silently first, and the direct order takes the next serial.
        saveThis(True)
        Dim newSerial As Long = dbGetNextSerial()
        Dim saveAsFile As String = tmpPath & newSerial & ".xml"
        If newSerial > 0 Then
            ' The description is cleared while the new order is written and restored afterwards.
            Dim tmpDescription As String = modifiedDescription
            modifiedDescription = ""
            Dim UItems As New tDirect
            Dim alHdw As New List(Of hdwItem)
            Dim alGls As New List(Of glsLite)
            ' Setup and door groups become hardware lines, glass groups become lites.
            For i As Integer = 0 To unitBOM.BomItemCount - 1
                ' The setup or door-assembly test comes first, so a group matching both tests
                ' becomes hardware lines. Each line's quantity is rounded to 3 places.
                If isSetup(unitBOM(i).Name) Or isDoorAssy(unitBOM(i).Name) Then
                    For j As Integer = 0 To unitBOM(i).ItemCount - 1
                        Dim oHdw As New hdwItem
                        oHdw.part = unitBOM(i)(j).Part
                        oHdw.desc = unitBOM(i)(j).Desc
                        oHdw.quantity = Math.Round(unitBOM(i)(j).Qty, 3)
                        oHdw.UOM = unitBOM(i)(j).Uom
                        SeparateDescriptionForDirectOrder(unitBOM(i)(j), oHdw, cmbColor.Text)
                        alHdw.Add(oHdw)
                    Next
                ElseIf _Left(unitBOM(i).Name, 1) = "T" Or _Left(unitBOM(i).Name, 1) = "S" Then
                    alGls.Add(unitBOM(i).GlassLite)
                End If
            Next
            UItems.hardware = alHdw.ToArray
            UItems.panels = alGls.ToArray
            DirectConfigSave(saveAsFile, UItems)
            ' The new record is inserted with this order's serial as its last argument, and then
            ' gets the same customer, details and a direct BOM.
            dbConfigInsert(newSerial, saveAsFile, "Direct Glass", SerialNum)
            dbConfigUpdateCustomer(newSerial, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
            updateUnitDetails(newSerial)
            CalculateDirectGlassBOM(UItems)
            SaveBOM(newSerial, "Direct")
            Dim attachmessage As String = ""
            If dbl(dbAttachCount(SerialNum)) > 0 Then
                dbCopyAttachments(SerialNum, newSerial)
                attachmessage = " with Attachments included"
            End If
            ' Orders at docs or shipped stay as they are.
            If MyOrder(2) <> 4 And MyOrder(2) <> 5 Then
                dbConfigUpdateStatusConverted(SerialNum, newSerial)
                OK_toMaintain = False
                setForm_OK_toMaintain()
            End If
            MsgBox("This order has been converted to a Direct Glass order" & attachmessage & vbNewLine _
                   & "New Serial number is : " & newSerial, MsgBoxStyle.Information, newSerial & " Created")
            ' The new serial is kept in MyOrder(74), and the form is then refreshed.
            MyOrder(74) = newSerial
            modifiedDescription = tmpDescription
        End If
        Display()
    End Sub

    ''' <summary>
    ''' The five PDF buttons open their document through createPdf, which saves silently first.
    ''' </summary>
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        createPdf(pdfs.Load, True)
    End Sub

    Private Sub btnProd_Click(sender As Object, e As EventArgs) Handles btnProd.Click
        createPdf(pdfs.Prod, True)
    End Sub

    Private Sub btnGlass_Click(sender As Object, e As EventArgs) Handles btnGlass.Click
        createPdf(pdfs.Glass, True)
    End Sub

    Private Sub btnLabel_Click(sender As Object, e As EventArgs) Handles btnLabel.Click
        createPdf(pdfs.Label, True)
    End Sub

    Private Sub btnQuote_Click(sender As Object, e As EventArgs) Handles btnQuote.Click
        createPdf(pdfs.Quote, True)
    End Sub

    ''' <summary>
    ''' Grows the array by one and stores val. Starting from myData(-1), UBound is -1, so the first
    ''' value lands at index 0.
    ''' </summary>
    Private Sub addQuoteData(ByRef myData() As String, ByVal val As String)
        Dim N As Integer = UBound(myData)
        ReDim Preserve myData(N + 1)
        myData(N + 1) = val
    End Sub

    ''' <summary>
    ''' The quote lines are the descriptions of BOM parts whose text before the first "-" is "HA".
    ''' After them come the top option, panel mounting, curb, curb leveler and NORREVO lines.
    ''' </summary>
    Private Function collectQuoteData() As String()
        Dim myData(-1) As String
        With unitBOM
            For i As Integer = 0 To .BomItemCount - 1
                For j As Integer = 0 To .Item(i).ItemCount - 1
                    If Split(.Item(i)(j).Part, "-")(0) = "HA" Then addQuoteData(myData, .Item(i)(j).Desc)
                Next
            Next
        End With
        addQuoteData(myData, "Top: " & cmbOptionTop.Text)
        If hasPanels() Then
            ' The same mounting on base and wall gives one line. Otherwise each side is listed
            ' unless it is "Nothing".
            If optPanelInstallB = optPanelInstallW Then
                addQuoteData(myData, "Panel Mounting: " & optPanelInstallB)
            Else
                If optPanelInstallB <> "Nothing" Then addQuoteData(myData, "Panel Mounting - Base: " & optPanelInstallB)
                If optPanelInstallW <> "Nothing" Then addQuoteData(myData, "Panel Mounting - Wall: " & optPanelInstallW)
            End If
        End If
        If AtlCurbOpt = AtlCurbOpts.Dam Then
            addQuoteData(myData, "Door Dam: Half Moon Threshold")
        ElseIf AtlCurbOpt = AtlCurbOpts.Full Then
            addQuoteData(myData, "Full Curb Threshold")
        ElseIf AtlCurbOpt = AtlCurbOpts.Lip Then
            addQuoteData(myData, "Door Adjusted for 1/4"" Lip")
        End If
        If curbLeveler Then addQuoteData(myData, String.Format("Curb Leveler ripped to {0}", curbLevelVal))
        If optNORREVO Then addQuoteData(myData, "NORREVO Glass Protection")
        Return myData
    End Function

    Private Function collectQuotePrice() As String
        ' The NORREVO share is the panel count times the item price of "T-NORREVO-CUBE".
        Dim panelcost As Single = PanelCount() * getItemPrice("T-NORREVO-CUBE")
        ' Customer roles with a numeric price and multiplier pass the multiplied price and the
        ' multiplier as the discount, so a "*" is shown. List customers otherwise pass the label
        ' price with discount 1, and the rest use the net price.
        If RoleIsCustomerList() Or RoleIsCustomerNet() Then
            If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                Return norrevoDifference(dbl(lblPrice.Text) * dbl(txtMultiplier.Text), panelcost, dbl(txtMultiplier.Text))
            ElseIf RoleIsCustomerList() Then
                Return norrevoDifference(dbl(lblPrice.Text), panelcost, 1)
            Else
                Return norrevoDifference(unitBOM.BomNetPrice, panelcost, 0)
            End If
        ElseIf MyOrder(2) = 10 Then
            Return norrevoDifference(dbl(MyOrder(21)), panelcost, 0)
        Else
            Return norrevoDifference(unitBOM.BomNetPrice, panelcost, 0)
        End If
    End Function

    ''' <summary>
    ''' The price with the NORREVO share shown the other way: without it when it is included, with it
    ''' when it is not. An explicit discount is marked with "*".
    ''' </summary>
    Private Function norrevoDifference(thisprice As Single, DFIamount As Single, Optional discount As Single = 0.0) As String
        Dim discountValue As Single = IIf(discount = 0, unitBOM.Discount, discount)
        Dim starDiscount As String = IIf(discount = 0, "", "*")
        If optNORREVO Then
            Return thisprice.ToString("#.00") & " ( " & (thisprice - DFIamount * discountValue).ToString("#.00") & " without NORREVO )" & starDiscount
        Else
            Return thisprice.ToString("#.00") & "  ( " & (thisprice + DFIamount * discountValue).ToString("#.00") & " with NORREVO )" & starDiscount
        End If
    End Function

    ''' <summary>
    ''' A project quote needs the project saved with a price.
    ''' </summary>
    Private Function isProjectInGoodStatus() As Boolean
        ' Orders with no project, or a blank project id, can always be quoted.
        If Project Is Nothing OrElse Project(0) = "" Then Return True
        Return MyOrder(2) = 10
    End Function

    Private Function createPdf(ByVal pdf As pdfs, Optional show As Boolean = True) As String
        ' Each PDF starts with a silent save. Errors or notices return "" with a message.
        saveThis(True)
        If hasErrors(False) Then Return ""
        PB1.Image = m3dPanel.Camera.Bmp
        Dim customerPoNum As String = MyOrder(14)
        ' Unordered quotes show "not ordered", and others show MyOrder(19) as a M/d/yy date.
        Dim quoteStatus As String = IIf(MyOrder(15) = "", "not ordered", CDate_(MyOrder(19), "M/d/yy"))
        Dim myFinish As String = cmbColor.Text & " / " & cmbGlass.Text
        ' Glass-only and hardware-only orders print just the glass or just the colour as the
        ' finish.
        If optGlazedKD = "Glass Only" Then
            myFinish = cmbGlass.Text
        ElseIf optGlazedKD = "Hardware Only" Then
            myFinish = cmbColor.Text
        End If
        Dim Builder As String = MyOrder(20)
        Dim WindowType As String = "Atl-Hybrid Series Custom Ordering : "
        Dim NetPrice As String = dbl(MyOrder(35))
        Dim CustomerName As String = "(" & tCust1.Text & ") " & tCust2.Text
        Dim customerCSR As String = customer(15)
        ' Help lines are joined with "||", each ". " gets a break, and the ATTENTION header is
        ' dropped. The notes get a leading "||" when additionalNotes is not blank.
        Dim helpNotes As String = IIf(txtHelp.Text <> "", IIf(additionalNotes <> "", "||", "") & txtHelp.Text.Replace(vbCrLf, "||").Replace(". ", ". ||    ").Replace("ATTENTION : ||", ""), "")
        Dim Hinge As String = ""
        If Not noDoor Then
            If optHandleLocation = m3dPanel.iLoc.iLeft Then Hinge = "Hinge Right"
            If optHandleLocation = m3dPanel.iLoc.iRight Then Hinge = "Hinge Left"
        End If
        ' An ordered unit prints its stored BOM, keeping the glass lites of the one on screen.
        If Ordered_Status() Then
            Dim tmpBOM As qeBOM = loadBOM(SerialNum)
            For i As Integer = 0 To unitBOM.BomItemCount - 1
                ' Glass lites are copied by group position, so the stored BOM is assumed to have
                ' its groups in the same order as the one on screen.
                If unitBOM(i).GlassLite IsNot Nothing Then tmpBOM(i).GlassLite = unitBOM(i).GlassLite
            Next
            unitBOM = tmpBOM
            SaveGlass(SerialNum, OK_toMaintain)
        End If
        Dim pdfFile As String = ""
        If pdf = pdfs.Load Then
            pdfFile = mPdfCreate.CreateLoadSheet(SerialNum, customerPoNum, CustomerName, tPO.Text, tBuilder.Text, quoteStatus, Builder, myFinish, PB1.Image, unitBOM, WindowType, Hinge, customerCSR, 1)
        ElseIf pdf = pdfs.Prod Then
            pdfFile = CreateProdSheet(SerialNum, customerPoNum, CustomerName, tPO.Text, tBuilder.Text, quoteStatus, Builder, myFinish, PB1.Image, unitBOM, WindowType, Hinge, customerCSR, 0, False, False)
        ElseIf pdf = pdfs.Glass Then
            pdfFile = CreateGlassSheet_M(SerialNum, customerPoNum, CustomerName, tPO.Text, tBuilder.Text, quoteStatus, Builder, myFinish, PB1.Image, unitBOM, WindowType, NetPrice, Hinge, customerCSR)
        ElseIf pdf = pdfs.Label Then
            pdfFile = CreateUnitLabels(SerialNum, customerPoNum, CustomerName, tPO.Text, tBuilder.Text, quoteStatus, Builder, myFinish, PB1.Image, unitBOM, WindowType, customerCSR, False, False)
        ElseIf pdf = pdfs.Quote Then
            ' A project quote without status 10 returns "" without creating a file.
            If Not isProjectInGoodStatus() Then Return ""
            pdfFile = CreateQuoteSheet(SerialNum, tCust2.Text, tPO.Text, tBuilder.Text, myFinish, PB1.Image, unitBOM, WindowType, tCust1.Text, collectQuoteData(), collectQuotePrice(), additionalNotes & helpNotes)
        End If
        Try
            ' A failure to open the file is ignored, and the path is still returned.
            If show Then openLink(pdfFile)
        Catch ex As Exception
        End Try
        Return pdfFile
    End Function

    Private Sub btnMailQuote_Click(sender As Object, e As EventArgs) Handles btnMailQuote.Click
        saveThis(True)
        If hasErrors(False) Then Return
        ' With no attachments the user must confirm going on without the customer original.
        If dbAttachCount(SerialNum) = 0 Then
            If MsgBox("Do you want to continue without customer original?", MsgBoxStyle.YesNo, "No Attachments") = MsgBoxResult.No Then Return
        End If
        ' Admins, and CSRs whose MyUser(23) is "1", may save a project quote instead, which ends
        ' this handler.
        If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
            If MsgBox("Is this a Project Quote", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ShowProjectDetail()
                Return
            End If
        End If
        If MsgBox("Quote this configuration ?" & vbCrLf & "This will lockdown all configuration options selected" & vbCrLf, MsgBoxStyle.YesNo, "Quote") = MsgBoxResult.No Then Return
        ' The net price goes through "#.00" text, so 1234.567 is stored as 1234.57.
        Dim qprice As Single = unitBOM.BomNetPrice.ToString("#.00")
        dbConfigQuoted(SerialNum, qprice)
        MyOrder(2) = "10"
        MyOrder(21) = qprice
        OK_toMaintain = False
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        If Programmer() Then
            If MsgBox("Email Quote Documents?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                emailQuoteOutput(tBuilder.Text, createPdf(pdfs.Quote, False))
            End If
        End If
        ' The quote copy is attached either way, and the user's answer only decides whether it
        ' opens.
        saveQuotePdf(MsgBox("A copy of the Quote PDF can be found in attachments" & vbCrLf & "View this copy", MsgBoxStyle.YesNo, "Show Copy") = MsgBoxResult.Yes)
    End Sub

    Private Sub saveQuotePdf(show As Boolean)
        ' The PDF is copied over any earlier file at tmpPath plus QEC_Quote, attached, and the
        ' attachment count is refreshed.
        Dim file As String = createPdf(pdfs.Quote, show)
        Dim path As String = tmpPath & QEC_Quote
        _kill(path)
        My.Computer.FileSystem.CopyFile(file, path)
        dbAttachInsert(SerialNum, path)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub

    Private Sub btnProject_Click(sender As Object, e As EventArgs) Handles btnProject.Click
        ShowProjectDetail()
    End Sub

    ''' <summary>
    ''' The face label opens its list.
    ''' </summary>
    Private Sub lblFace_Click(sender As Object, e As EventArgs) Handles lblFace.Click
        If cmbFace.Enabled Then
            cmbFace.Focus()
            cmbFace.DroppedDown = True
        End If
    End Sub

    Private Sub ShowProjectDetail()
        frmProjectDetail.ShowDialog()
        ' Read before Dispose, which would give a fresh default form.
        Dim p As Single = frmProjectDetail.price
        Dim s As Boolean = frmProjectDetail.saved
        frmProjectDetail.Dispose()
        ' A saved project stores its price as the quote and locks the order. Submit is disabled
        ' and the quote and project buttons are shown.
        If s = True Then
            Project = dbProject(SerialNum)
            dbConfigQuoted(SerialNum, p)
            MyOrder(2) = "10"
            MyOrder(21) = p
            OK_toMaintain = False
            mnuSubmit.Enabled = False
            setForm_OK_toMaintain()
            btnQuote.Enabled = True
            btnProject.Visible = True
        End If
    End Sub

    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus
        ' Focus is passed to the next control, so the help box is read-only in practice.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
    End Sub

    Private Sub btnTransaction_Click(sender As Object, e As EventArgs) Handles btnTransaction.Click
        ' The assembly status form is opened for the current serial.
        frmAssemblyStatus.Serial = SerialNum
        frmAssemblyStatus.ShowDialog()
        frmAssemblyStatus.Dispose()
    End Sub

    Private Sub btnDefault_Click(sender As Object, e As EventArgs) Handles btnDefault.Click
        ' Only programmers can unlock maintenance here.
        If ProgrammerMe() Then
            OK_toMaintain = True
            setForm_OK_toMaintain()
        End If
    End Sub

End Class
