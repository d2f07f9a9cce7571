' Builds a 3D model of a shower enclosure from the form's controls and renders it into PB1.
' setPanels starts a new Shower, then appends the door, an optional transom, and each non-empty
' LeftPanel and RightPanel entry, working outward from the door. As each side panel is attached,
' the neighbour's outer-edge flags and outages are reset, and clamps and glass objects are built
' only after a side's panels are all in place. my3d prepares the Camera's drawing surfaces,
' rebuilds the model and draws it; Set_3D and the button handlers call my3d and then move the
' camera and draw again.
Partial Public Class frmPacific
    Inherits System.Windows.Forms.Form

    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    ''' <summary>
    ''' Its text becomes frontOpening each time setPanels runs.
    ''' </summary>
    Friend WithEvents txtTotal As DimensionBox
    Friend WithEvents lblRW As System.Windows.Forms.Label
    Friend WithEvents lblLW As System.Windows.Forms.Label
    Friend WithEvents lblPlumbDistL As System.Windows.Forms.Label
    Friend WithEvents lblPlumbDistR As System.Windows.Forms.Label

    Friend WithEvents cmbGlass As System.Windows.Forms.ComboBox
    Friend WithEvents ckFabDoor As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Stays False until set elsewhere, and setPanels does nothing while it is False.
    ''' </summary>
    Dim frmLoaded As Boolean
    Dim logoutOnClose As Boolean
    ''' <summary>
    ''' Reset to 0 whenever the camera is moved to a preset or parsed position.
    ''' </summary>
    Dim wheelP As Integer

    Public Sub setPanels()
        ' Skips the rebuild while Loading is set or the form is not ready, so Shower keeps its
        ' previous contents.
        If Loading Or frmLoaded = False Then Exit Sub

        Try
            ' A new tShower on each call stops panels from an earlier build from piling up,
            ' because addPanel_3D only appends.
            Shower = New tShower
            Shower.Color = translateHdColor(optHDColor)
            Shower.Glass = translateGlColor(optGLColor)
            Shower.GWght = cmbOptionGL.SelectedIndex
            Shower.NORREVO = optNORREVO


            ' True only when the back plate text is exactly "Jamb Mount".
            Shower.Jamb = cmbBackPlate.Text = "Jamb Mount"
            Shower.Strike = optDoorStriker = sealOpt.metal_JMS
            Shower.Thold = threshold
            ' IIf gives 3 hinges when ck3Hinge is checked, otherwise 2.
            HngCount = IIf(ck3Hinge.Checked, 3, 2)

            ' If SelectedIndex is -1 or above 6, none of these tests match and atTop keeps the
            ' value it held before.
            If cmbOptionTop.SelectedIndex = 0 Then atTop = PanelStyles.Header
            If cmbOptionTop.SelectedIndex = 1 Then atTop = PanelStyles.none
            If cmbOptionTop.SelectedIndex = 2 Then atTop = PanelStyles.Sleeve
            If cmbOptionTop.SelectedIndex = 3 Then atTop = PanelStyles.Hi
            If cmbOptionTop.SelectedIndex = 4 Then atTop = PanelStyles.Clamp
            If cmbOptionTop.SelectedIndex = 5 Then atTop = PanelStyles.Clip
            If cmbOptionTop.SelectedIndex = 6 Then atTop = PanelStyles.Zclip

            ' The order here differs from the top list, where index 0 is Header; the bottom and
            ' wall lists start with Hi.
            If cmbPanelInstallB.SelectedIndex = 0 Then atBtm = PanelStyles.Hi
            If cmbPanelInstallB.SelectedIndex = 1 Then atBtm = PanelStyles.Low
            If cmbPanelInstallB.SelectedIndex = 2 Then atBtm = PanelStyles.Clamp
            If cmbPanelInstallB.SelectedIndex = 3 Then atBtm = PanelStyles.Clip
            If cmbPanelInstallB.SelectedIndex = 4 Then atBtm = PanelStyles.none

            If cmbPanelInstallW.SelectedIndex = 0 Then atWall = PanelStyles.Hi
            If cmbPanelInstallW.SelectedIndex = 1 Then atWall = PanelStyles.Low
            If cmbPanelInstallW.SelectedIndex = 2 Then atWall = PanelStyles.Clamp
            If cmbPanelInstallW.SelectedIndex = 3 Then atWall = PanelStyles.Clip
            If cmbPanelInstallW.SelectedIndex = 4 Then atWall = PanelStyles.none

            doorHeight = txtDH.Text
            unitHeight = txtUH.Text
            frontOpening = txtTotal.Text

            EraseManualClampsBtm()
            EraseManualClampsWall()
            EraseManualClampsTop()

            cleanHardware()

            HngType = setType()
            HngFace = setFace()
            HngBack = setBack()
            HngModel = setModel()

            HngAdj = ckAdj.Checked
            ' The hinge edge is opposite the handle, so a handle on the left puts the hinges on
            ' the right edge.
            HngLoc = IIf(ckHandleLeft.Checked, PanelEdges.RightEdge, PanelEdges.LeftEdge)


            Dim zz As Integer

            ' addPanel_3D returns the new slot in Shower.pDims. zd keeps the door's slot because
            ' zz is reused for every later panel.
            zz = addPanel_3D(Shower)

            Dim zd As Integer = zz

            Shower.pDims(zz) = New PanelDims(panelTypes.Door, iLoc.iDoorLeft)
            ' -1 marks a panel that does not come from LeftPanel or RightPanel; those panels store
            ' their array position n instead.
            Shower.pDims(zz).pIndex = -1
            Shower.pDims(zz).pName = "Door"
            Shower.pDims(zz).pGlColor = cmbGlass.Text
            Shower.pDims(zz).pThick = readCmbOptionGL(iLoc.iDoorLeft)
            Shower.pDims(zz).pWidth = txtDW.Text
            Shower.pDims(zz).pHeight = txtDH.Text
            Shower.pDims(zz).uHeight = txtUH.Text
            Shower.pDims(zz).levelL1 = lblLev.Text
            ' The text is converted to a number for the addition. For example, txtDH "80" with a
            ' level value of 0.5 gives 80.5.
            Shower.pDims(zz).pHeight2 = txtDH.Text + levVal(lblLev.Text)


            Dim zi, zo As Integer

            ' When the door reaches the unit height, it takes the top level offset that would
            ' otherwise go to the transom.
            If dbl(txtDH.Text) = dbl(txtUH.Text) Then
                ' For example, with both heights at 96, pHeight2 becomes 96 plus the lblLev value
                ' minus the lblLevT value.
                Shower.pDims(zz).pHeight2 -= levVal(lblLevT.Text)
                Shower.pDims(zz).levelS1 = lblLevT.Text
            End If


            ' The door starts as the outermost panel on both sides. The side loops clear these
            ' flags when they attach a panel to it.
            Shower.pDims(zz).lastPanelLeft = True
            Shower.pDims(zz).lastPanelRight = True


            ' The door takes the wall outages for now; they are replaced with "Plumb" when a side
            ' panel is attached.
            Shower.pDims(zz).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
            Shower.pDims(zz).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
            Shower.pDims(zz).FabDoor = ckFabDoor.Checked


            DrawPanel(Shower, Shower.pDims(zz))


            setHandle(Shower.pDims(zz), IIf(ckHandleLeft.Checked, iLoc.iLeft, iLoc.iRight))

            ' Set here so the transom and side steps can use it, and set again near the end once
            ' the side loops have changed the door's edges.
            DoorPanel = Shower.pDims(zd)
            SetPacificGlassObject(DoorPanel)

            ' Index 0 means no transom, and TransPanel is then left as Nothing.
            If cmbTransom.SelectedIndex <> 0 Then
                zz = addPanel_3D(Shower)
                zi = zz
                Shower.pDims(zz) = New PanelDims(panelTypes.Transom, iLoc.iTransom)
                Shower.pDims(zz).pIndex = -1
                Shower.pDims(zz).pName = "Transom"
                Shower.pDims(zz).pGlColor = cmbGlass.Text
                Shower.pDims(zz).pThick = readCmbOptionGL(iLoc.iTransom)
                Shower.pDims(zz).pLocation = iLoc.iTransom
                Shower.pDims(zz).pWidth = txtDW.Text
                Shower.pDims(zz).pHeight = txtDH.Text
                Shower.pDims(zz).uHeight = txtUH.Text
                ' The transom fills the gap above the door. For example, 96 - 80 gives 16, and
                ' equal heights give 0.
                Shower.pDims(zz).pTransH = dbl(txtUH.Text) - dbl(txtDH.Text)
                Shower.pDims(zz).pTransW = txtDW.Text

                ' The top level goes to the transom only when the door did not already take it
                ' above.
                If dbl(txtDH.Text) <> dbl(txtUH.Text) Then
                    Shower.pDims(zz).levelS1 = lblLevT.Text
                End If

                Shower.pDims(zz).lastPanelLeft = True
                Shower.pDims(zz).lastPanelRight = True
                DrawTransom(Shower, Shower.pDims(zz))
                addAutoClamps(Shower, Shower.pDims(zz))
                ' mClamps takes the hardware list that addAutoClamps has just filled.
                Shower.pDims(zz).mClamps = Shower.pDims(zz).mHardware
                TransPanel = Shower.pDims(zz)
                TransPanel.mClamps = Shower.pDims(zz).mClamps 'new clamp location
                SetPacificGlassObject(TransPanel)
            Else
                TransPanel = Nothing
            End If

            ' The first pass creates and draws the left panels outward from the door. Clamps wait
            ' for the second pass because attaching panel n clears the outer edge and wall clamps
            ' of panel n - 1.
            For n As Integer = 0 To UBound(LeftPanel)

                If LeftPanel(n) IsNot Nothing Then

                    ' The first left panel meets the door. The door's left edge stops being
                    ' outermost and becomes plumb, unless a buttress panel with a non-plumb rise
                    ' lowers it.
                    If n = 0 Then
                        Shower.pDims(zd).lastPanelLeft = False
                        Shower.pDims(zd).setLeftOutage("Plumb", "0")
                        If isButtressPanel(LeftPanel(n).pType) Then
                            If LeftPanel(n).plumbR1 <> "Plumb" Then Shower.pDims(zd).setLeftOutage("Lower " & LeftPanel(n).plumbR1, LeftPanel(n).pRise1)
                        End If
                    End If

                    zz = addPanel_3D(Shower)
                    Shower.pDims(zz) = New PanelDims(LeftPanel(n).pType, LeftPanel(n).pLocation)
                    Shower.pDims(zz).pIndex = n
                    Shower.pDims(zz).pWidth = LeftPanel(n).pWidth
                    Shower.pDims(zz).levelL1 = LeftPanel(n).levelL1
                    Shower.pDims(zz).pSeat1 = LeftPanel(n).pSeat1
                    Shower.pDims(zz).levelL2 = LeftPanel(n).levelL2
                    Shower.pDims(zz).pRise1 = LeftPanel(n).pRise1
                    Shower.pDims(zz).plumbR1 = LeftPanel(n).plumbR1

                    Shower.pDims(zz).pSeat2 = LeftPanel(n).pSeat2
                    Shower.pDims(zz).levelL3 = LeftPanel(n).levelL3
                    Shower.pDims(zz).pRise2 = LeftPanel(n).pRise2
                    Shower.pDims(zz).plumbR2 = LeftPanel(n).plumbR2

                    Shower.pDims(zz).levelS1 = LeftPanel(n).levelS1
                    Shower.pDims(zz).pAngle = LeftPanel(n).pAngle
                    Shower.pDims(zz).tAngle = LeftPanel(n).tAngle
                    Shower.pDims(zz).sMiter = LeftPanel(n).sMiter
                    Shower.pDims(zz).pADJ = LeftPanel(n).pADJ
                    Shower.pDims(zz).pHeight = LeftPanel(n).pHeight
                    Shower.pDims(zz).pHeight2 = LeftPanel(n).pHeight2
                    Shower.pDims(zz).uHeight = LeftPanel(n).uHeight
                    Shower.pDims(zz).pName = LeftPanel(n).pName
                    Shower.pDims(zz).pGlColor = LeftPanel(n).pGlColor
                    ' Thickness is read from the left glass option, not copied from the stored
                    ' panel.
                    Shower.pDims(zz).pThick = readCmbOptionGL(iLoc.iLeft)

                    ' zz - 1 is the slot made for LeftPanel(n - 1) in the previous pass, and
                    ' LeftPanel(n - 1) is used directly. Non-empty entries are therefore expected
                    ' to run unbroken from index 0.
                    If n > 0 Then
                        Shower.pDims(zz - 1).lastPanelLeft = False
                        Shower.pDims(zz - 1).setLeftOutage("Plumb", "0")
                        LeftPanel(n - 1).lastPanelLeft = False
                        LeftPanel(n - 1).setLeftOutage("Plumb", "0")
                        If isButtressPanel(LeftPanel(n).pType) Then
                            If LeftPanel(n).plumbR1 <> "Plumb" Then
                                Shower.pDims(zz - 1).setLeftOutage("Lower " & LeftPanel(n).plumbR1, LeftPanel(n).pRise1)
                                LeftPanel(n - 1).setLeftOutage("Lower " & LeftPanel(n).plumbR1, LeftPanel(n).pRise1)
                            End If
                        End If
                        eraseWallClamps(Shower.pDims(zz - 1))
                    End If

                    Shower.pDims(zz).lastPanelLeft = True
                    ' Only the panel next to the door can be trapped, and only when trapped is set
                    ' and the wall style is Hi, Low or Clamp.
                    Shower.pDims(zz).isTrapped = n = 0 And trapped And (atWall = PanelStyles.Hi Or atWall = PanelStyles.Low Or atWall = PanelStyles.Clamp)

                    Shower.pDims(zz).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)

                    ' pi records the pDims slot so the second pass can find this panel again.
                    LeftPanel(n).pi = zz
                    LeftPanel(n).pIndex = Shower.pDims(zz).pIndex
                    LeftPanel(n).pThick = Shower.pDims(zz).pThick
                    LeftPanel(n).lastPanelLeft = Shower.pDims(zz).lastPanelLeft
                    LeftPanel(n).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)


                    ' And binds tighter than Or, so the test reads trapped Or (noDoor And no
                    ' transom). When there are no right panels, the first left panel also becomes
                    ' outermost on the right and takes the right wall outage in place of the door.
                    If (trapped Or noDoor And optTransom = Transom.None) And n = 0 And RightPanel(0) Is Nothing Then
                        Shower.pDims(zd).lastPanelRight = False
                        DoorPanel.lastPanelRight = False
                        Shower.pDims(zz).lastPanelRight = True
                        Shower.pDims(zz).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                        LeftPanel(n).lastPanelRight = True
                        LeftPanel(n).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                    ElseIf n = 0 Then
                        Shower.pDims(zz).lastPanelRight = False
                        Shower.pDims(zz).setRightOutage("Plumb", 0)
                        LeftPanel(n).lastPanelRight = False
                        LeftPanel(n).setRightOutage("Plumb", 0)
                    End If
                    DrawPanel(Shower, Shower.pDims(zz))
                    ' A T-bar is added only when its span is non-zero.
                    If LeftPanel(n).mTbars.mTbarSpan <> 0 Then AddTbar_3D(Shower, Shower.pDims(zz), LeftPanel(n).mTbars.mTbarLocation, LeftPanel(n).mTbars.mTbarSpan, LeftPanel(n).mTbars.mFromEdge, LeftPanel(n).mTbars.mFromBtm, LeftPanel(n).mTbars.mHoleSize, LeftPanel(n).mTbars.mBTB)

                End If
            Next

            For n As Integer = 0 To UBound(LeftPanel)
                If LeftPanel(n) IsNot Nothing Then
                    Dim aa As Integer
                    aa = LeftPanel(n).pi
                    ' Hardware is emptied first, so this panel's clamps come only from the two
                    ' calls below.
                    Shower.pDims(aa).mHardware = {}
                    addAutoClamps(Shower, Shower.pDims(aa))
                    addManualClamps(Shower, Shower.pDims(aa), iLoc.iLeft, n)

                    Shower.pDims(aa).mClamps = Shower.pDims(aa).mHardware 'new clamp loc
                    LeftPanel(n).mClamps = Shower.pDims(aa).mClamps
                    SetPacificGlassObject(LeftPanel(n))
                    ' The glass lite built for the stored panel is copied back onto its pDims
                    ' entry.
                    Shower.pDims(aa).glassLite = LeftPanel(n).glassLite
                End If
            Next


            ' Mirrors the left pass, with left and right edges swapped.
            For n As Integer = 0 To UBound(RightPanel)
                If RightPanel(n) IsNot Nothing Then
                    If n = 0 Then
                        Shower.pDims(zd).lastPanelRight = False
                        Shower.pDims(zd).setRightOutage("Plumb", "0")
                        If isButtressPanel(RightPanel(n).pType) Then
                            If RightPanel(n).plumbR1 <> "Plumb" Then Shower.pDims(zd).setRightOutage("Lower " & RightPanel(n).plumbR1, RightPanel(n).pRise1)
                        End If
                    End If

                    zz = addPanel_3D(Shower)
                    Shower.pDims(zz) = New PanelDims(RightPanel(n).pType, RightPanel(n).pLocation)
                    Shower.pDims(zz).pIndex = n
                    Shower.pDims(zz).pWidth = RightPanel(n).pWidth
                    Shower.pDims(zz).levelL1 = RightPanel(n).levelL1
                    Shower.pDims(zz).pSeat1 = RightPanel(n).pSeat1
                    Shower.pDims(zz).levelL2 = RightPanel(n).levelL2
                    Shower.pDims(zz).pRise1 = RightPanel(n).pRise1
                    Shower.pDims(zz).plumbR1 = RightPanel(n).plumbR1

                    Shower.pDims(zz).pSeat2 = RightPanel(n).pSeat2
                    Shower.pDims(zz).levelL3 = RightPanel(n).levelL3
                    Shower.pDims(zz).pRise2 = RightPanel(n).pRise2
                    Shower.pDims(zz).plumbR2 = RightPanel(n).plumbR2

                    Shower.pDims(zz).levelS1 = RightPanel(n).levelS1
                    Shower.pDims(zz).pAngle = RightPanel(n).pAngle
                    Shower.pDims(zz).tAngle = RightPanel(n).tAngle
                    Shower.pDims(zz).sMiter = RightPanel(n).sMiter
                    Shower.pDims(zz).pADJ = RightPanel(n).pADJ
                    Shower.pDims(zz).pHeight = RightPanel(n).pHeight
                    Shower.pDims(zz).pHeight2 = RightPanel(n).pHeight2
                    Shower.pDims(zz).uHeight = RightPanel(n).uHeight
                    Shower.pDims(zz).pName = RightPanel(n).pName
                    Shower.pDims(zz).pGlColor = RightPanel(n).pGlColor
                    Shower.pDims(zz).pThick = readCmbOptionGL(iLoc.iRight)

                    If n > 0 Then
                        Shower.pDims(zz - 1).lastPanelRight = False
                        Shower.pDims(zz - 1).setRightOutage("Plumb", "0")
                        RightPanel(n - 1).lastPanelRight = False
                        RightPanel(n - 1).setRightOutage("Plumb", "0")

                        If isButtressPanel(RightPanel(n).pType) Then
                            If RightPanel(n).plumbR1 <> "Plumb" Then
                                Shower.pDims(zz - 1).setRightOutage("Lower " & RightPanel(n).plumbR1, RightPanel(n).pRise1)
                                RightPanel(n - 1).setRightOutage("Lower " & RightPanel(n).plumbR1, RightPanel(n).pRise1)
                            End If
                        End If
                        eraseWallClamps(Shower.pDims(zz - 1))
                    End If

                    Shower.pDims(zz).lastPanelRight = True
                    Shower.pDims(zz).isTrapped = n = 0 And trapped And (atWall = PanelStyles.Hi Or atWall = PanelStyles.Low Or atWall = PanelStyles.Clamp)
                    Shower.pDims(zz).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                    RightPanel(n).pi = zz
                    RightPanel(n).pIndex = Shower.pDims(zz).pIndex
                    RightPanel(n).pThick = Shower.pDims(zz).pThick
                    RightPanel(n).lastPanelRight = Shower.pDims(zz).lastPanelRight
                    RightPanel(n).setRightOutage(lblRW.Text, lblPlumbDistR.Text)

                    ' Because of the LeftPanel(0) check, this applies only when there are no left
                    ' panels. If both sides have panels, the door keeps its place between them.
                    If (trapped Or noDoor And optTransom = Transom.None) And n = 0 And LeftPanel(0) Is Nothing Then
                        Shower.pDims(zd).lastPanelLeft = False
                        DoorPanel.lastPanelLeft = False
                        Shower.pDims(zz).lastPanelLeft = True
                        Shower.pDims(zz).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                        RightPanel(n).lastPanelLeft = True
                        RightPanel(n).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                    ElseIf n = 0 Then
                        Shower.pDims(zz).lastPanelLeft = False
                        Shower.pDims(zz).setLeftOutage("Plumb", 0)
                        RightPanel(n).lastPanelLeft = False
                        RightPanel(n).setLeftOutage("Plumb", 0)
                    End If
                    DrawPanel(Shower, Shower.pDims(zz))
                    If RightPanel(n).mTbars.mTbarSpan <> 0 Then AddTbar_3D(Shower, Shower.pDims(zz), RightPanel(n).mTbars.mTbarLocation, RightPanel(n).mTbars.mTbarSpan, RightPanel(n).mTbars.mFromEdge, RightPanel(n).mTbars.mFromBtm, RightPanel(n).mTbars.mHoleSize, RightPanel(n).mTbars.mBTB)
                End If
            Next

            For n As Integer = 0 To UBound(RightPanel)
                If RightPanel(n) IsNot Nothing Then
                    Dim aa As Integer
                    aa = RightPanel(n).pi
                    Shower.pDims(aa).mHardware = {}
                    addAutoClamps(Shower, Shower.pDims(aa))
                    addManualClamps(Shower, Shower.pDims(aa), iLoc.iRight, n)

                    Shower.pDims(aa).mClamps = Shower.pDims(aa).mHardware 'new clamp loc
                    RightPanel(n).mClamps = Shower.pDims(aa).mClamps
                    SetPacificGlassObject(RightPanel(n))
                    Shower.pDims(aa).glassLite = RightPanel(n).glassLite

                End If
            Next


            ' Hinges or pivots are set only after every panel and its clamps are in place.
            If DrType = DrTypes.Hinge Then setHinges()
            If DrType = DrTypes.Pivot Then setPivots()

            ' line is 1 when the top option is index 0, which maps to Header above, and 0
            ' otherwise.
            Dim line As Integer = IIf(cmbOptionTop.SelectedIndex = 0, 1, 0)

            setHeaderDetail(Shower, line)
            setHorizChannel(Shower)
            setVertChannel(Shower)
            setHorizPanelClips(Shower)
            setVertPanelClips(Shower)

            ' The side loops may have changed the door's edges and outages, so its glass object is
            ' rebuilt from the final state.
            DoorPanel = Shower.pDims(zd)
            SetPacificGlassObject(DoorPanel)
            ' TransPanel is Nothing here when no transom was chosen.
            SetPacificGlassObject(TransPanel)
            CalculatePacificParts()
            liveFeedback()

        Catch ex As Exception
            ' An error leaves the model as far as it got and adds "! " and the message on a new
            ' line of the help text.
            txtHelp.Text &= vbNewLine & "! " & ex.Message
        End Try

    End Sub


    ''' <summary>
    ''' Makes a new bitmap the size of PB1 on each call. GBuf draws into that bitmap and Hdl draws
    ''' onto the control.
    ''' </summary>
    Public Sub my3d()
        With Camera
            .PictureBoxName = PB1.Name
            .Bmp = New Bitmap(PB1.Width, PB1.Height, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
            .GBuf = Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics
            .FOV = 500
            ' Z is set to 4500 (500 × 9) only when it is 0, so an existing zoom survives a
            ' rebuild.
            If .Z = 0 Then .Z = .FOV * 9
            .cWidth = PB1.Width
            .cHeight = PB1.Height
        End With
        lblCount.Text = 0
        setPanels()
        Draw(Shower)
    End Sub

    ''' <summary>
    ''' Expects six comma-separated values in the order X, Y, Z, rx, ry, rz, and returns at once on
    ''' an empty string.
    ''' </summary>
    Public Sub Set_3D(xyz As String)

        If xyz = "" Then Exit Sub

        Dim p() As String = Split(xyz, ",")

        ' my3d rebuilds and draws with the old camera first; the camera is then moved and the
        ' model drawn again.
        my3d()
        wheelP = 0

        ' Val turns a non-numeric field into 0. A string with fewer than six fields fails when
        ' indexing p.
        Camera.X = Val(p(0))
        Camera.Y = Val(p(1))
        Camera.Z = Val(p(2))
        Camera.rx = Val(p(3))
        Camera.ry = Val(p(4))
        Camera.rz = Val(p(5))


        Draw(Shower)

        ' The finished bitmap is shown as the picture box image.
        PB1.Image = Camera.Bmp
    End Sub

    Private Sub Set_3D_Left2(sender As Object, e As EventArgs) Handles Button9.Click

        ' Uses twice the ry angle and twice the X offset of the Set_3D_Left preset, and puts Z
        ' back to 4500.
        Dim a As Single = -0.78
        my3d()
        wheelP = 0
        Camera.X = 600
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = a
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub

    Private Sub Set_3D_Left(sender As Object, e As EventArgs) Handles Button8.Click

        ' Uses half the angle and offset of Set_3D_Left2, with the same reset distance.
        Dim a As Single = -0.39
        my3d()
        wheelP = 0
        Camera.X = 300
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = a
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub

End Class
