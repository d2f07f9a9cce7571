' Builds a 3D model of a shower enclosure from the form's door and side-panel inputs, draws it
' into PB1, and lets the user move the camera with the mouse and with preset view buttons.
' setPanels rebuilds a new Shower each time: the door goes in first, then every filled LeftPanel
' and RightPanel slot. It chains edge flags so that only the outermost panels take the wall
' outages, then adds the header, the channels and the door hinge detail. my3d rebuilds the drawing
' surface, calls setPanels and then Draw, and each view button calls my3d before setting its own
' camera position. The mouse handlers measure from the point stored at MouseDown, and wheel
' movement builds up in wheelP.
Partial Public Class frmAtlantic
    Inherits System.Windows.Forms.Form

    Friend WithEvents PB1 As PictureBox
    Friend WithEvents lblCount As Label
    Friend WithEvents lblPlumbDistL As Label
    Friend WithEvents lblPlumbDistR As Label
    Friend WithEvents cmbBaseL As ComboBox
    Friend WithEvents ckFabDoor As CheckBox
    Friend WithEvents cmbCurb As ComboBox
    Friend WithEvents cmbBaseR As ComboBox

    ''' <summary>
    ''' setPanels returns at once while this is False, so no model is built until it is set.
    ''' </summary>
    Dim frmLoaded As Boolean
    ''' <summary>
    ''' False when the configuration was refused at open: FormClosing then skips save and release.
    ''' </summary>
    Dim logoutOnClose As Boolean = True
    ''' <summary>
    ''' mouseD is the anchor for drag deltas, wheelP is the wheel total that drives camera Z, and
    ''' oldHeight is the door height text captured when txtDH gains focus.
    ''' </summary>
    Dim mouseD As Point, wheelP As Integer, oldHeight As String
    Dim unit As String
    ''' <summary>
    ''' Applied to the door panel; a T-bar is drawn for it only when its span is non-zero and the
    ''' door option is Framed or SemiFL.
    ''' </summary>
    Public doorTBar As mShowerUnit.TbarParam
    ''' <summary>
    ''' Any exception, such as CSng or CDbl failing on non-numeric text, ends the rebuild early and
    ''' is appended to txtHelp after "! ". Whatever panels were added before the error stay in
    ''' Shower.
    ''' </summary>
    Public Sub setPanels()
        If Loading Then Exit Sub
        If Not frmLoaded Then Exit Sub
        Try
            Dim panel As Integer
            Dim startPanel As Integer
            Dim g As Integer
            ' A new tShower each pass discards earlier panels, so every index returned by
            ' addPanel_3D refers to this object.
            Shower = New tShower
            atTop = PanelStyles.Header
            ' Index 0 of cmbCurb means a threshold; every other index means none.
            If cmbCurb.SelectedIndex = 0 Then threshold = True Else threshold = False

            Shower.Color = translateHdColor(optHDColor)
            Shower.Glass = translateGlColor(optGLColor)
            Shower.NORREVO = optNORREVO
            Shower.Thold = threshold
            doorHeight = txtDH.Text
            frontOpening = txtTotal.Text
            ' A left handle puts the hinge on the right edge, and a right handle puts it on the
            ' left edge.
            HngLoc = IIf(ckHandleLeft.Checked = True, PanelEdges.RightEdge, PanelEdges.LeftEdge)

            ' The door is always the first panel. startPanel keeps its index so the side loops can
            ' later clear its outer-edge flags, and its pIndex of -1 sets it apart from side
            ' panels, which take their array index.
            panel = addPanel_3D(Shower)
            startPanel = panel
            Shower.pDims(panel) = New PanelDims(panelTypes.Door, m3dPanel.iLoc.iDoorLeft)
            Shower.pDims(panel).pIndex = -1

            Shower.pDims(panel).pName = "Door"
            Shower.pDims(panel).pGlColor = cmbGlass.Text
            Shower.pDims(panel).pThick = AtlGlassThickness()
            Shower.pDims(panel).pWidth = CSng(txtDW.Text)
            Shower.pDims(panel).pHeight = CSng(txtDH.Text)
            Shower.pDims(panel).uHeight = CSng(txtDH.Text)
            Shower.pDims(panel).levelL1 = lblLev.Text
            Shower.pDims(panel).pHeight2 = CSng(txtDH.Text)
            Shower.pDims(panel).pBeauty = BB_length
            ' The door starts as outermost on both sides and takes both wall outages; the loops
            ' below revert a side to plumb 0 once a panel sits there.
            Shower.pDims(panel).lastPanelLeft = True
            Shower.pDims(panel).lastPanelRight = True
            Shower.pDims(panel).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
            Shower.pDims(panel).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
            Shower.pDims(panel).mHingeLocation = IIf(ckHandleLeft.Checked = True, m3dPanel.iLoc.iDoorRight, m3dPanel.iLoc.iDoorLeft)
            Shower.pDims(panel).FabDoor = ckFabDoor.Checked
            DrawPanel(Shower, Shower.pDims(panel))
            setHandle(Shower.pDims(panel), IIf(ckHandleLeft.Checked = True, m3dPanel.iLoc.iLeft, m3dPanel.iLoc.iRight))
            Shower.pDims(panel).mTbars = doorTBar
            ' Only the door adds offsets here, 2.125 from the edge and 2.5 from the bottom; an
            ' mFromEdge of 3 becomes 5.125. Side panels pass their stored values unchanged.
            If Shower.pDims(panel).mTbars.mTbarSpan <> 0 And (AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.SemiFL) Then _
                    AddTbar_3D(Shower, Shower.pDims(panel), IIf(ckHandleLeft.Checked = True, m3dPanel.iLoc.iLeft, m3dPanel.iLoc.iRight), Shower.pDims(panel).mTbars.mTbarSpan,
                               Shower.pDims(panel).mTbars.mFromEdge + 2.125, Shower.pDims(panel).mTbars.mFromBtm + 2.5, Shower.pDims(panel).mTbars.mHoleSize, Shower.pDims(panel).mTbars.mBTB)
            DoorPanel = Shower.pDims(startPanel)
            DoorPanel.mTbars = doorTBar

            SetAtlanticGlassObject(DoorPanel)

            ' Empty slots are skipped. If slot 0 is empty but a later slot is filled, the door
            ' keeps its left wall outage.
            For p = 0 To UBound(LeftPanel)
                If Not LeftPanel(p) Is Nothing Then
                    ' The first left panel now meets the left wall, so the door's left edge
                    ' becomes plumb with a 0 outage.
                    If p = 0 Then
                        Shower.pDims(startPanel).lastPanelLeft = False
                        Shower.pDims(startPanel).setLeftOutage("Plumb", "0")
                    End If

                    If p = 0 Then
                        Shower.pDims(startPanel).lastPanelLeft = False
                        Shower.pDims(startPanel).setLeftOutage("Plumb", "0")
                    End If
                    panel = addPanel_3D(Shower)

                    Shower.pDims(panel) = New PanelDims(LeftPanel(p).pType, LeftPanel(p).pLocation)

                    Shower.pDims(panel).pIndex = p
                    Shower.pDims(panel).pWidth = LeftPanel(p).pWidth
                    Shower.pDims(panel).levelL1 = LeftPanel(p).levelL1
                    Shower.pDims(panel).pSeat1 = LeftPanel(p).pSeat1
                    Shower.pDims(panel).levelL2 = LeftPanel(p).levelL2
                    Shower.pDims(panel).pRise1 = LeftPanel(p).pRise1
                    Shower.pDims(panel).plumbR1 = LeftPanel(p).plumbR1
                    Shower.pDims(panel).pSeat2 = LeftPanel(p).pSeat2
                    Shower.pDims(panel).levelL3 = LeftPanel(p).levelL3
                    Shower.pDims(panel).pRise2 = LeftPanel(p).pRise2
                    Shower.pDims(panel).plumbR2 = LeftPanel(p).plumbR2
                    Shower.pDims(panel).levelS1 = LeftPanel(p).levelS1
                    Shower.pDims(panel).pAngle = LeftPanel(p).pAngle
                    Shower.pDims(panel).tAngle = LeftPanel(p).tAngle
                    Shower.pDims(panel).sMiter = LeftPanel(p).sMiter
                    Shower.pDims(panel).pADJ = LeftPanel(p).pADJ
                    Shower.pDims(panel).pStep = LeftPanel(p).pStep
                    Shower.pDims(panel).pHeight = LeftPanel(p).pHeight
                    Shower.pDims(panel).pHeight2 = LeftPanel(p).pHeight2
                    Shower.pDims(panel).uHeight = LeftPanel(p).uHeight
                    Shower.pDims(panel).pName = LeftPanel(p).pName
                    Shower.pDims(panel).pGlColor = LeftPanel(p).pGlColor
                    Shower.pDims(panel).pThick = AtlGlassThickness()
                    ' Only the first panel on a side can be trapped, and only when the trapped
                    ' flag is set.
                    Shower.pDims(panel).isTrapped = (p = 0 And trapped = True)
                    ' Every panel gets the second beauty bar at first; the step below clears it on
                    ' the previous panel, so only the outermost one keeps it.
                    If BeautyBar2 Then Shower.pDims(panel).pBeauty2 = BB_length
                    ' This uses panel - 1 as the previous left panel's index, which relies on
                    ' addPanel_3D numbering panels consecutively. The change is mirrored into
                    ' LeftPanel so both copies agree.
                    If p > 0 Then
                        Shower.pDims(panel - 1).lastPanelLeft = False
                        Shower.pDims(panel - 1).setLeftOutage("Plumb", "0")
                        Shower.pDims(panel - 1).pBeauty2 = 0
                        LeftPanel(p - 1).lastPanelLeft = False
                        LeftPanel(p - 1).setLeftOutage("Plumb", "0")
                        LeftPanel(p - 1).pBeauty2 = 0
                    End If
                    ' OrElse keeps LeftPanel(p + 1) from being read past UBound. For example, with
                    ' UBound 2 and only slots 0 and 1 filled, slot 1 becomes outermost because
                    ' slot 2 is Nothing.
                    If p = UBound(LeftPanel) OrElse LeftPanel(p + 1) Is Nothing Then
                        Shower.pDims(panel).lastPanelLeft = True
                        Shower.pDims(panel).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                        LeftPanel(p).lastPanelLeft = Shower.pDims(panel).lastPanelLeft
                        LeftPanel(p).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                    End If
                    ' These writes link each LeftPanel entry back to its model index and to the
                    ' thickness the model used.
                    LeftPanel(p).pi = panel
                    LeftPanel(p).pIndex = Shower.pDims(panel).pIndex
                    LeftPanel(p).pThick = Shower.pDims(panel).pThick
                    ' With the trapped flag set, no door and no right panels, the first left panel
                    ' takes the right wall outage in place of the door. Without the trapped flag,
                    ' that edge is set to plumb 0.
                    If trapped And noDoor And p = 0 And RightPanel(0) Is Nothing Then
                        Shower.pDims(startPanel).lastPanelRight = False
                        DoorPanel.lastPanelRight = False
                        Shower.pDims(panel).lastPanelRight = True
                        Shower.pDims(panel).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                        LeftPanel(p).lastPanelRight = True
                        LeftPanel(p).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                    ElseIf p = 0 And noDoor And RightPanel(0) Is Nothing Then
                        Shower.pDims(panel).lastPanelRight = False
                        Shower.pDims(panel).setRightOutage("Plumb", 0)
                        LeftPanel(p).lastPanelRight = False
                        LeftPanel(p).setRightOutage("Plumb", 0)
                    End If

                    DrawPanel(Shower, Shower.pDims(panel))

                    ' Side-panel T-bars use the panel's own stored location and offsets.
                    If LeftPanel(p).mTbars.mTbarSpan <> 0 Then AddTbar_3D(Shower, Shower.pDims(panel), LeftPanel(p).mTbars.mTbarLocation, LeftPanel(p).mTbars.mTbarSpan,
                                LeftPanel(p).mTbars.mFromEdge, LeftPanel(p).mTbars.mFromBtm, LeftPanel(p).mTbars.mHoleSize, LeftPanel(p).mTbars.mBTB)

                    ' The glass object is built on the LeftPanel entry and then copied onto the
                    ' model panel.
                    SetAtlanticGlassObject(LeftPanel(p))
                    Shower.pDims(panel).glassLite = LeftPanel(p).glassLite
                End If
            Next
            ' Mirrors the left loop, with the right edge playing the role of the outer edge.
            For P1 = 0 To UBound(RightPanel)
                If Not RightPanel(P1) Is Nothing Then
                    If P1 = 0 Then
                        Shower.pDims(startPanel).lastPanelRight = False
                        Shower.pDims(startPanel).setRightOutage("Plumb", "0")
                    End If
                    panel = addPanel_3D(Shower)

                    Shower.pDims(panel) = New PanelDims(RightPanel(P1).pType, RightPanel(P1).pLocation)
                    Shower.pDims(panel).pIndex = P1
                    Shower.pDims(panel).pWidth = RightPanel(P1).pWidth
                    Shower.pDims(panel).levelL1 = RightPanel(P1).levelL1
                    Shower.pDims(panel).pSeat1 = RightPanel(P1).pSeat1
                    Shower.pDims(panel).levelL2 = RightPanel(P1).levelL2
                    Shower.pDims(panel).pRise1 = RightPanel(P1).pRise1
                    Shower.pDims(panel).plumbR1 = RightPanel(P1).plumbR1
                    Shower.pDims(panel).pSeat2 = RightPanel(P1).pSeat2
                    Shower.pDims(panel).levelL3 = RightPanel(P1).levelL3
                    Shower.pDims(panel).pRise2 = RightPanel(P1).pRise2
                    Shower.pDims(panel).plumbR2 = RightPanel(P1).plumbR2
                    Shower.pDims(panel).levelS1 = RightPanel(P1).levelS1
                    Shower.pDims(panel).pAngle = RightPanel(P1).pAngle
                    Shower.pDims(panel).tAngle = RightPanel(P1).tAngle
                    Shower.pDims(panel).sMiter = RightPanel(P1).sMiter
                    Shower.pDims(panel).pADJ = RightPanel(P1).pADJ
                    Shower.pDims(panel).pStep = RightPanel(P1).pStep
                    Shower.pDims(panel).pHeight = RightPanel(P1).pHeight
                    Shower.pDims(panel).pHeight2 = RightPanel(P1).pHeight2
                    Shower.pDims(panel).uHeight = RightPanel(P1).uHeight
                    Shower.pDims(panel).pName = RightPanel(P1).pName
                    Shower.pDims(panel).pGlColor = RightPanel(P1).pGlColor
                    Shower.pDims(panel).pThick = AtlGlassThickness()
                    Shower.pDims(panel).isTrapped = (P1 = 0 And trapped = True)
                    If BeautyBar2 Then Shower.pDims(panel).pBeauty2 = BB_length
                    If P1 > 0 Then
                        Shower.pDims(panel - 1).lastPanelRight = False
                        Shower.pDims(panel - 1).setRightOutage("Plumb", "0")
                        Shower.pDims(panel - 1).pBeauty2 = 0
                        RightPanel(P1 - 1).lastPanelRight = False
                        RightPanel(P1 - 1).setRightOutage("Plumb", "0")
                        RightPanel(P1 - 1).pBeauty2 = 0
                    End If
                    If P1 = UBound(RightPanel) OrElse RightPanel(P1 + 1) Is Nothing Then
                        Shower.pDims(panel).lastPanelRight = True
                        Shower.pDims(panel).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                        RightPanel(P1).lastPanelRight = Shower.pDims(panel).lastPanelRight
                        RightPanel(P1).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                    End If
                    RightPanel(P1).pi = panel
                    RightPanel(P1).pIndex = Shower.pDims(panel).pIndex
                    RightPanel(P1).pThick = Shower.pDims(panel).pThick
                    If trapped And noDoor And P1 = 0 And LeftPanel(0) Is Nothing Then
                        Shower.pDims(startPanel).lastPanelLeft = False
                        DoorPanel.lastPanelLeft = False
                        Shower.pDims(panel).lastPanelLeft = True
                        Shower.pDims(panel).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                        RightPanel(P1).lastPanelLeft = True
                        RightPanel(P1).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                    ElseIf P1 = 0 And noDoor Then
                        Shower.pDims(panel).lastPanelLeft = False
                        Shower.pDims(panel).setLeftOutage("Plumb", 0)
                        RightPanel(P1).lastPanelLeft = False
                        RightPanel(P1).setLeftOutage("Plumb", 0)
                    End If

                    DrawPanel(Shower, Shower.pDims(panel))

                    If RightPanel(P1).mTbars.mTbarSpan <> 0 Then AddTbar_3D(Shower, Shower.pDims(panel), RightPanel(P1).mTbars.mTbarLocation, RightPanel(P1).mTbars.mTbarSpan,
                               RightPanel(P1).mTbars.mFromEdge, RightPanel(P1).mTbars.mFromBtm, RightPanel(P1).mTbars.mHoleSize, RightPanel(P1).mTbars.mBTB)

                    SetAtlanticGlassObject(RightPanel(P1))
                    Shower.pDims(panel).glassLite = RightPanel(P1).glassLite
                End If
            Next

            ' g is 1 when the top option is Header and 0 otherwise.
            g = IIf(AtlTopOpt = AtlTopOpts.Header, 1, 0)
            setHeaderDetail(Shower, g)
            ' The channels are set only after every panel exists, so they see the complete
            ' enclosure.
            setAtlanticHorizChannel(Shower)
            setAtlanticVertChannel(Shower)

            ' Hinge detail is added only when there is a door of non-zero width.
            If noDoor = False And CDbl(txtDW.Text) <> 0 Then

                DoorPanel = Shower.pDims(startPanel)
                ' folded is True for Framed or SemiFL. SemiFLCP takes the semi-frameless path
                ' below with folded False, and every other option takes the framed path.
                Dim folded = ((AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.SemiFL))
                Dim strikeOpt As Integer = AtlStrikeOpt
                If AtlDoorOpt = AtlDoorOpts.SemiFL Or AtlDoorOpt = AtlDoorOpts.SemiFLCP Then
                    setSemi_FL_HingeDetail(Shower, DoorPanel, folded, strikeOpt)
                Else
                    setFramed_HingeDetail(Shower, DoorPanel, folded)
                End If
                SetAtlanticGlassObject(DoorPanel)
            End If
            ' Parts and feedback are computed last, against the finished Shower.
            CalculateAtlanticParts()
            liveFeedback()
        Catch ex As Exception
            txtHelp.Text &= vbNewLine & "! " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Each call creates a new bitmap sized to PB1, with GBuf drawing into it and Hdl drawing onto
    ''' the control. Z is set only when it is 0 (for example FOV 500 gives 4500), so a current zoom
    ''' survives a rebuild. lblCount restarts the redraw count.
    ''' </summary>
    Public Sub my3d()
        With Camera
            .PictureBoxName = PB1.Name
            .Bmp = New Bitmap(PB1.Width, PB1.Height, Drawing.Imaging.PixelFormat.Format32bppRgb)
            .GBuf = Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics
            .FOV = 500
            If .Z = 0 Then .Z = .FOV * 9
            .cWidth = PB1.Width
            .cHeight = PB1.Height
        End With
        lblCount.Text = 0
        setPanels()
        Draw(Shower)
    End Sub
    ''' <summary>
    ''' xyz must hold six comma-separated values: X, Y, Z, rx, ry and rz. An input such as
    ''' "0,0,4500,0,0.39,0" works; fewer parts make Cord(n) throw, and a non-numeric part becomes 0
    ''' through Val. Unlike the buttons, this method also assigns the bitmap to PB1.Image.
    ''' </summary>
    Public Sub Set_3D(ByVal xyz As String)
        Dim Cord() As String
        Cord = Split(xyz, ",")
        my3d()
        wheelP = 0
        Camera.X = Val(Cord(0))
        Camera.Y = Val(Cord(1))
        Camera.Z = Val(Cord(2))
        Camera.rx = Val(Cord(3))
        Camera.ry = Val(Cord(4))
        Camera.rz = Val(Cord(5))
        Draw(Shower)
        PB1.Image = Camera.Bmp
    End Sub
    ''' <summary>
    ''' The preset views pair an X offset with a ry of the opposite sign: ±300 with ±0.39, and ±600
    ''' with ±0.78. Each resets the wheel total and puts Z back at FOV * 9.
    ''' </summary>
    Private Sub Set_3D_Left2(sender As Object, e As EventArgs) Handles Button9.Click
        Dim angle As Single = -0.78
        my3d()
        wheelP = 0
        Camera.X = 600
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = angle
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub
    Private Sub Set_3D_Left(sender As Object, e As EventArgs) Handles Button8.Click
        Dim angle As Single = -0.39
        my3d()
        wheelP = 0
        Camera.X = 300
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = angle
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub
    ''' <summary>
    ''' Returns to the straight-on default view with no offset or rotation.
    ''' </summary>
    Private Sub Reset_3D(sender As Object, e As EventArgs) Handles Reset.Click
        my3d()
        wheelP = 0
        Camera.X = 0
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = 0
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub
    Private Sub Set_3D_Right(sender As Object, e As EventArgs) Handles Button7.Click
        Dim angle As Single = 0.39
        my3d()
        wheelP = 0
        Camera.X = -300
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = angle
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub
    Private Sub Set_3D_Right2(sender As Object, e As EventArgs) Handles Button10.Click
        Dim angle As Single = 0.78
        my3d()
        wheelP = 0
        Camera.X = -600
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = angle
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub
    ''' <summary>
    ''' Moves with no button, no Shift and no wheel delta are ignored. Deltas are measured from the
    ''' MouseDown point, not from the previous move, so each value replaces the camera setting
    ''' instead of adding to it.
    ''' </summary>
    Private Sub PB1_MouseMove(sender As Object, e As MouseEventArgs) Handles PB1.MouseMove, PB1.MouseWheel
        Dim mDeltaX As Single = mouseD.X, mDeltaY As Single = mouseD.Y
        Dim nDeltaX As Single = e.X, nDeltaY As Single = e.Y
        If e.Button = Windows.Forms.MouseButtons.None And Control.ModifierKeys <> Keys.Shift And e.Delta = 0 Then Exit Sub
        Dim xDelta As Single, yDelta As Single, zDelta As Single
        With Camera
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                    ' A left drag rotates at 0.02 per pixel, and values outside the range are
                    ' dropped. Dragging 30 px down gives rx 0.6, which is kept; 70 px gives 1.4,
                    ' so rx stays where it was.
                    xDelta = (nDeltaY - mDeltaY) * 0.02
                    If xDelta > -0.3 And xDelta < 1.2 Then .rx = xDelta
                    yDelta = (mDeltaX - nDeltaX) * 0.02
                    If yDelta > -3 And yDelta < 3 Then .ry = yDelta
                Case Windows.Forms.MouseButtons.Right
                    ' A right drag pans at 10 units per pixel, limited to ±FOV*8 on X and ±FOV*5
                    ' on Y; with FOV 500 those limits are 4000 and 2500.
                    xDelta = (nDeltaX - mDeltaX) * 10
                    If xDelta > -.FOV * 8 And xDelta < .FOV * 8 Then .X = xDelta
                    yDelta = (nDeltaY - mDeltaY) * 10
                    If yDelta > -.FOV * 5 And yDelta < .FOV * 5 Then .Y = yDelta
            End Select
            ' Z is set from wheelP before this notch is added, so it trails the wheel by one step.
            ' Starting from wheelP 0, a delta of 120 gives Z 5000 and then wheelP 120. wheelP only
            ' grows while under 1500 and only shrinks while above -1100.
            If e.Delta <> 0 Then
                zDelta = wheelP
                If zDelta > -.FOV * 10 And zDelta < .FOV * 10 Then .Z = .FOV * 10 + zDelta
                If wheelP < 1500 And e.Delta > 0 Or wheelP > -1100 And e.Delta < 0 Then
                    wheelP += e.Delta
                End If
            End If
        End With
        Draw(Shower)
        ' Counts the redraws caused by mouse events since my3d last reset the label.
        lblCount.Text = CInt(lblCount.Text) + 1
    End Sub
    ''' <summary>
    ''' Stores the anchor that every drag in PB1_MouseMove is measured from.
    ''' </summary>
    Private Sub PB1_MouseDown(sender As Object, e As MouseEventArgs) Handles PB1.MouseDown
        mouseD = e.Location
    End Sub

    ''' <summary>
    ''' After the user confirms, this sets door index 2, strike index 1, both base combos to index
    ''' 2, and checks ckButtGlaze.
    ''' </summary>
    Private Sub btnMungo_Click(sender As Object, e As EventArgs) Handles btnMungo.Click
        Dim msg = "Four unit parameters combine to create a Panoramic Plus style:" & vbCrLf &
            "Semi-FL C-Pull, Poly Strike, No Buttress Metal & Aquarium Corners" & vbCrLf & vbCrLf &
            "This will set those options at once"

        If MsgBox(msg, MsgBoxStyle.YesNo, "Are you sure") = MsgBoxResult.Yes Then
            cmbDoor.SelectedIndex = 2
            cmbDrStrike.SelectedIndex = 1
            cmbBaseL.SelectedIndex = 2
            cmbBaseR.SelectedIndex = 2
            ckButtGlaze.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' After the user confirms, this sets door index 2 and strike index 1.
    ''' </summary>
    Private Sub btnPano_Click(sender As Object, e As EventArgs) Handles btnPano.Click
        Dim msg = "Two unit parameters combine to create a 'Panoramic' style install" & vbCrLf &
            "Semi-FL Cpull and Poly Strike Option" & vbCrLf & vbCrLf &
            "This will set those options at once"

        If MsgBox(msg, MsgBoxStyle.YesNo, "Are you sure") = MsgBoxResult.Yes Then
            cmbDoor.SelectedIndex = 2
            cmbDrStrike.SelectedIndex = 1
        End If

    End Sub

    ''' <summary>
    ''' Does the same as btnPano but selects strike index 2.
    ''' </summary>
    Private Sub btnPano2_Click(sender As Object, e As EventArgs) Handles btnPano2.Click
        Dim msg = "Two unit parameters combine to create a 'Panoramic' style install" & vbCrLf &
            "Semi-FL Cpull and Poly Strike Option" & vbCrLf & vbCrLf &
            "This will set those options at once"

        If MsgBox(msg, MsgBoxStyle.YesNo, "Are you sure") = MsgBoxResult.Yes Then
            cmbDoor.SelectedIndex = 2
            cmbDrStrike.SelectedIndex = 2
        End If

    End Sub

    ''' <summary>
    ''' sender is late-bound, so SelectAll is resolved at run time on whichever text box raised the
    ''' event.
    ''' </summary>
    Private Sub tPO_MouseClick(sender As Object, e As EventArgs) Handles tPO.DoubleClick, tBuilder.DoubleClick
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' The value captured here is compared when txtDH loses focus, to find how far the door height
    ''' changed.
    ''' </summary>
    Private Sub txtUH_GotFocus(sender As Object, e As EventArgs) Handles txtDH.GotFocus
        oldHeight = sender.Text
    End Sub

    ''' <summary>
    ''' Only txtDH changes panel heights, and only when its text differs from the value at focus.
    ''' For example, going from 72 to 76 shifts the panels by +4 and recomputes txtPB from
    ''' centerHandle. Display runs for every listed control, including each txtMultiplier text
    ''' change.
    ''' </summary>
    Private Sub TextBox_LostFocus(sender As Object, e As EventArgs) Handles txtPS.LostFocus, txtPE.LostFocus, txtTB.LostFocus, txtPB.LostFocus,
        txtDH.LostFocus, txtDW.LostFocus, txtTotal.LostFocus, tPO.Leave, tBuilder.Leave, txtMultiplier.TextChanged
        If sender.name = "txtDH" AndAlso sender.text <> oldHeight Then
            AdjustPanelHeights(dbl(txtDH.Text) - CDbl(oldHeight))
            txtPB.Text = centerHandle()
        End If
        Display()
    End Sub
End Class
