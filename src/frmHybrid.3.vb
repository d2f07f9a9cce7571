Partial Public Class frmHybrid
    Inherits System.Windows.Forms.Form

    Private frmLoaded As Boolean
    Private Function HingeLocation() As iLoc
        ' Hinges go on the side opposite the handle.
        Return IIf(ckHandleLeft.Checked, iLoc.iRight, iLoc.iLeft)
    End Function
    Private Sub setHandle(ByVal p As PanelDims, ByVal location As iLoc)
        ' No handle is drawn when the door width or height text is exactly "0".
        If txtDW.Text = "0" Or txtDH.Text = "0" Then Exit Sub
        If mPacific.noDoor Then Exit Sub
        ' The last argument is true only for handle choices 1 and 7.
        AddHandle_3D(Shower, p, location, txtPS.Text, txtPE.Text, txtPB.Text, txtTB.Text, Decm(cmbHole.Text), cmbHandle.SelectedIndex = 1 Or cmbHandle.SelectedIndex = 7)
    End Sub
    Public Sub setPanels()
        ' Nothing is built while loading or before the form has finished loading, because the
        ' controls may not hold their values yet.
        If Loading Then Exit Sub
        If Not frmLoaded Then Exit Sub
        Try


            Shower = New tShower
            Shower.Color = translateHdColor(mPacific.optHDColor)
            Shower.Glass = translateGlColor(mPacific.optGLColor)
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
            Dim x As Integer
            Dim i As Integer
            x = addPanel_3D(Shower)
            ' i keeps the door's slot, because x is reused for every side panel.
            i = x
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
            Shower.pDims(x).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
            Shower.pDims(x).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
            Shower.pDims(x).mHingeLocation = IIf(ckHandleLeft.Checked, iLoc.iDoorRight, iLoc.iDoorLeft)
            Shower.pDims(x).FabDoor = ckFabDoor.Checked
            DrawPanel(Shower, Shower.pDims(x))
            ' The handle goes on the side the checkbox names, opposite the hinges.
            setHandle(Shower.pDims(x), IIf(ckHandleLeft.Checked, iLoc.iLeft, iLoc.iRight))
            DoorPanel = Shower.pDims(i)

            SetHybridGlassObject(DoorPanel)
            Dim j As Integer
            For j = 0 To UBound(LeftPanel)
                If LeftPanel(j) IsNot Nothing Then
                    ' Once a left panel exists, the door no longer meets the wall. Its left edge
                    ' becomes plumb, or drops by the buttress panel's rise.
                    If j = 0 Then
                        Shower.pDims(i).lastPanelLeft = False
                        Shower.pDims(i).setLeftOutage("Plumb", "0")
                    End If
                    If j = 0 Then
                        Shower.pDims(i).lastPanelLeft = False
                        Shower.pDims(i).setLeftOutage("Plumb", "0")
                        If isButtressPanel(LeftPanel(j).pType) Then
                            If LeftPanel(j).plumbR1 <> "Plumb" Then
                                Shower.pDims(i).setLeftOutage("Lower " & LeftPanel(j).plumbR1, LeftPanel(j).pRise1)
                            End If
                        End If
                    End If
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
                        eraseWallClamps(Shower.pDims(x - 1))
                    End If
                    ' The newest panel takes the wall outage. A later panel moves that outage on
                    ' to itself.
                    Shower.pDims(x).lastPanelLeft = True
                    Shower.pDims(x).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                    ' pi records the panel's slot in Shower.pDims so the clamp pass can find it.
                    LeftPanel(j).pi = x
                    LeftPanel(j).pIndex = Shower.pDims(x).pIndex
                    LeftPanel(j).pThick = Shower.pDims(x).pThick
                    LeftPanel(j).lastPanelLeft = Shower.pDims(x).lastPanelLeft
                    LeftPanel(j).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                    DrawPanel(Shower, Shower.pDims(x))
                    ' A T-bar is added only when its span is nonzero.
                    If Not LeftPanel(j).mTbars.mTbarSpan = 0 Then
                        AddTbar_3D(Shower, Shower.pDims(x), LeftPanel(j).mTbars.mTbarLocation, LeftPanel(j).mTbars.mTbarSpan, LeftPanel(j).mTbars.mFromEdge, LeftPanel(j).mTbars.mFromBtm, LeftPanel(j).mTbars.mHoleSize, LeftPanel(j).mTbars.mBTB)
                    End If
                End If
            Next
            ' Clamps are added in a second pass, after every panel on this side is drawn and the
            ' outermost flags are final.
            For j = 0 To UBound(LeftPanel)
                If LeftPanel(j) IsNot Nothing Then
                    Dim arrIndex As Integer = LeftPanel(j).pi
                    ' Hardware is emptied first so clamps from an earlier rebuild do not add up.
                    ' The result is then copied to mClamps on both copies.
                    Shower.pDims(arrIndex).mHardware = New pnlHardwareParam() {}
                    mPacific.addAutoClamps(Shower, Shower.pDims(arrIndex))
                    mPacific.addManualClamps(Shower, Shower.pDims(arrIndex), iLoc.iLeft, j)
                    Shower.pDims(arrIndex).mClamps = Shower.pDims(arrIndex).mHardware
                    LeftPanel(j).mClamps = Shower.pDims(arrIndex).mClamps
                    SetHybridGlassObject(LeftPanel(j))
                    Shower.pDims(arrIndex).glassLite = LeftPanel(j).glassLite
                End If
            Next
            For j = 0 To UBound(RightPanel)
                If RightPanel(j) IsNot Nothing Then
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
                    If j > 0 Then
                        Shower.pDims(x - 1).lastPanelRight = False
                        Shower.pDims(x - 1).setRightOutage("Plumb", "0")
                        RightPanel(j - 1).lastPanelRight = False
                        RightPanel(j - 1).setRightOutage("Plumb", "0")
                        eraseWallClamps(Shower.pDims(x - 1))
                    End If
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
            setHeaderDetail(Shower, header)
            setHorizChannel(Shower)
            setVertChannel(Shower)
            setHorizPanelClips(Shower)
            setVertPanelClips(Shower)
            DoorPanel = Shower.pDims(i)
            setSemi_FL_HingeDetail(Shower, DoorPanel, False, 1)
            SetHybridGlassObject(DoorPanel)
            CalculateHybridParts()
            liveFeedback()
        Catch ex As Exception
            Dim msg = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' The bitmap is rebuilt at the picture box's current size on each call. Z is set to 9 * FOV
    ''' (4500) only when it is zero, so an existing zoom is kept.
    ''' </summary>
    Public Sub my3d()
        With Camera
            .PictureBoxName = PB1.Name
            .Bmp = New Bitmap(PB1.Width, PB1.Height, Imaging.PixelFormat.Format16bppRgb555)
            .GBuf = Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics
            .FOV = 500
            If .Z = 0 Then .Z = .FOV * 9
            .cWidth = PB1.Width
            .cHeight = PB1.Height
        End With
        ' Counts redraws since the view was last reset.
        lblCount.Text = 0
        setPanels()
        Draw(Shower)
    End Sub
    ''' <summary>
    ''' xyz holds six comma-separated values in the order X, Y, Z, rx, ry, rz, e.g.
    ''' "0,0,4500,0,0,0". Fewer than six parts throws on indexing.
    ''' </summary>
    Public Sub Set_3D(ByVal xyz As String)
        Dim v() As String = Split(xyz, ",")

        my3d()
        wheelP = 0
        With Camera
            .X = v(0)
            .Y = v(1)
            .Z = v(2)
            .rx = v(3)
            .ry = v(4)
            .rz = v(5)
        End With
        Draw(Shower)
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
            .Z = .FOV * 9
        End With
        Draw(Shower)
    End Sub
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
    Private mouseD As Point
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

        With Camera
            Dim rx, ry, Z As Single
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                    ' The angle is measured from the press point in mouseD and replaces the camera
                    ' angle rather than adding to it. A 10 px drag down gives rx = 0.2. Values
                    ' outside the range leave the last accepted angle in place.
                    rx = (Y1 - Y0) * 0.02
                    If rx > -0.3 And rx < 1.2 Then .rx = rx
                    ry = (X0 - X1) * 0.02
                    If ry > -3 And ry < 3 Then .ry = ry
                Case Windows.Forms.MouseButtons.Right
                    ' Pans 10 units per pixel from the press point, e.g. 50 px right gives X =
                    ' 500. The limits are ±8 * FOV for X (±4000) and ±5 * FOV for Y (±2500).
                    Dim X As Single = (X1 - X0) * 10
                    If X > -.FOV * 8 And X < .FOV * 8 Then .X = X
                    Dim Y As Single = (Y1 - Y0) * 10
                    If Y > -.FOV * 5 And Y < .FOV * 5 Then .Y = Y
            End Select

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
        Draw(Shower)
        lblCount.Text = CInt(lblCount.Text) + 1
    End Sub


    Private Sub PB1_MouseDown(sender As Object, e As MouseEventArgs) Handles PB1.MouseDown
        ' The press point is the anchor for the drag offsets in the move handler.
        mouseD = e.Location
    End Sub


    Private Sub tPO_MouseClick(sender As Object, e As EventArgs) Handles tPO.DoubleClick, tBuilder.DoubleClick
        ' SelectAll is late-bound on sender, so only controls that have it can use this handler.
        sender.SelectAll
    End Sub


    Private oldHeight As String
    Private Sub txtUH_GotFocus(sender As Object, e As EventArgs) Handles txtUH.GotFocus, txtDH.GotFocus
        ' This one field is shared by both height boxes and holds the text from whichever box last
        ' got focus.
        oldHeight = sender.Text
    End Sub


End Class
