' Builds a 3D model of the shower unit from the form's inputs, draws it into PB1, and rebuilds or
' redisplays it when the user edits inputs. setPanels starts a fresh Shower and adds the door,
' then the left fixed panels, then the right ones, then each panel's clamps, then the header,
' channels and hinge detail, and finally recalculates parts. my3d rebuilds the Camera's bitmap and
' graphics from PB1's current size, calls setPanels and draws. The preset view buttons and Set_3D
' call my3d and then set the camera position and rotation before drawing again. Mouse drag and
' wheel on PB1 move the camera, measured from mouseD and the running total in wheelP.
Imports QE_Creator.m3dPanel
Imports QE_Creator.mShowerUnit

Partial Class frmCaribbean
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Render target of the 3D view; my3d sizes the Camera bitmap and canvas to this box's width
    ''' and height.
    ''' </summary>
    Friend WithEvents PB1 As PictureBox
    Friend WithEvents txtPE As DimensionBox
    Friend WithEvents txtPB As DimensionBox
    Friend WithEvents lblCount As Label
    Friend WithEvents txtDW As DimensionBox
    Friend WithEvents txtTotal As DimensionBox
    Friend WithEvents lblRW As Label
    Friend WithEvents lblLW As Label
    Friend WithEvents ckNORREVO As CheckBox
    Friend WithEvents cmbGlass As ComboBox

    ''' <summary>
    ''' setPanels returns immediately while this is False.
    ''' </summary>
    Dim frmLoaded As Boolean
    ''' <summary>
    ''' Point of the last mouse press in PB1. Drag offsets are measured from it, so rotation and pan
    ''' are absolute from the press point rather than added up across moves.
    ''' </summary>
    Dim mouseD As Point
    ''' <summary>
    ''' Running total of mouse wheel deltas, kept between about -1100 and 1500 by PB1_MouseMove and
    ''' reset to 0 by every preset view. Zoom uses Z = FOV * 10 + wheelP.
    ''' </summary>
    Dim wheelP As Integer
    ''' <summary>
    ''' Text of txtDH when it gained focus, compared on leave to detect a door height change.
    ''' </summary>
    Dim oldHeight As String

    ''' <summary>
    ''' When True, edits to txtPE, txtPB and cmbHole are also saved into optHandleEdge,
    ''' optHandleBottom and optHandleHole.
    ''' </summary>
    Public OK_toMaintain As Boolean
    Dim unit As String

    ''' <summary>
    ''' Rebuilds the whole 3D model on every call, so nothing from a previous build survives except
    ''' what the LeftPanel and RightPanel arrays hold. Any exception stops the build where it
    ''' occurred, and its message is appended to txtHelp instead of being raised.
    ''' </summary>
    Sub setPanels()

        ' Skips the build while loading or before the form has finished loading, so controls that
        ' are still empty are not read.
        If Loading = True Then Exit Sub
        If frmLoaded = False Then Exit Sub
        Try

            '3D PAINTING
            Shower = New tShower
            ' Shower has just been replaced with an empty tShower, so colour, glass and NORREVO
            ' come from the stored opt values rather than from the controls.
            atTop = PanelStyles.Header
            Shower.Color = translateHdColor(optHDColor)
            Shower.Glass = translateGlColor(optGLColor)
            Shower.NORREVO = optNORREVO
            ' The first = assigns and the second compares, so Thold is True only when AtlCurbOpt
            ' equals Full.
            Shower.Thold = AtlCurbOpt = AtlCurbOpts.Full

            '_____________________________________________
            '   SET DOOR PARAMETERS
            '_____________________________________________
            doorHeight = txtDH.Text
            frontOpening = txtTotal.Text
            ' Hinges go on the edge opposite the handle: a left handle puts HngLoc on the right
            ' edge.
            HngLoc = IIf(ckHandleLeft.Checked, PanelEdges.RightEdge, PanelEdges.LeftEdge)

            '_____________________________________________
            '   ADD DOOR
            Dim iDoor = addPanel_3D(Shower)

            ' iDoor is reused for every fixed panel below, so the door's slot is kept here for the
            ' later hinge detail and DoorPanel reassignment.
            Dim iStartDoor As Integer = iDoor

            ' The door gets pIndex -1, while fixed panels take their array position, 0 upward.
            Shower.pDims(iDoor) = New PanelDims(panelTypes.Door, iLoc.iDoorLeft)
            Shower.pDims(iDoor).pIndex = -1
            Shower.pDims(iDoor).pName = "Door"
            Shower.pDims(iDoor).pGlColor = cmbGlass.Text
            Shower.pDims(iDoor).pThick = 1 / 4
            Shower.pDims(iDoor).pWidth = txtDW.Text
            Shower.pDims(iDoor).pHeight = txtDH.Text
            Shower.pDims(iDoor).uHeight = txtDH.Text
            Shower.pDims(iDoor).levelL1 = lblLev.Text
            Shower.pDims(iDoor).pHeight2 = txtDH.Text
            ' The door starts as the outermost panel on both sides with wall outages. Each flag
            ' and outage is cleared when a fixed panel is added on that side.
            Shower.pDims(iDoor).lastPanelLeft = True
            Shower.pDims(iDoor).lastPanelRight = True

            Shower.pDims(iDoor).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
            Shower.pDims(iDoor).setRightOutage(lblRW.Text, lblPlumbDistR.Text)

            ' Hinge location is the door side opposite the handle, matching HngLoc above.
            Shower.pDims(iDoor).mHingeLocation = IIf(ckHandleLeft.Checked, iLoc.iDoorRight, iLoc.iDoorLeft)
            Shower.pDims(iDoor).FabDoor = ckFabDoor.Checked

            '_____________________________________________
            '       DRAW DOOR
            DrawPanel(Shower, Shower.pDims(iDoor))

            setHandle(Shower.pDims(iDoor), IIf(ckHandleLeft.Checked, iLoc.iLeft, iLoc.iRight))

            '_____________________________________________
            '       SET DOOR INFO
            DoorPanel = Shower.pDims(iStartDoor)
            Call SetCaribbeanGlassObject(DoorPanel)


            ' One counter shared by all four panel loops.
            Dim i As Integer
            '_____________________________________________
            '   ADD FIXED PANELS
            '   LEFT
            For i = 0 To UBound(LeftPanel)
                If Not LeftPanel(i) Is Nothing Then
                    If i = 0 Then
                        Shower.pDims(iStartDoor).lastPanelLeft = False
                        Shower.pDims(iStartDoor).setLeftOutage("Plumb", "0")
                    End If

                    If i = 0 Then
                        Shower.pDims(iStartDoor).lastPanelLeft = False
                        Shower.pDims(iStartDoor).setLeftOutage("Plumb", "0")
                        ' When the first left panel is a buttress panel whose first rise is not
                        ' plumb, the door's left outage becomes "Lower " plus that plumbR1 text,
                        ' with pRise1 as the distance.
                        If isButtressPanel(LeftPanel(i).pType) Then
                            If LeftPanel(i).plumbR1 <> "Plumb" Then
                                Shower.pDims(iStartDoor).setLeftOutage("Lower " & LeftPanel(i).plumbR1, LeftPanel(i).pRise1)
                            End If
                        End If
                    End If

                    ' The geometry of the stored panel is copied into a new PanelDims, and the
                    ' thickness is always set to 1/4 whatever the stored value is.
                    iDoor = addPanel_3D(Shower)
                    Shower.pDims(iDoor) = New PanelDims(LeftPanel(i).pType, LeftPanel(i).pLocation)
                    Shower.pDims(iDoor).pIndex = i
                    Shower.pDims(iDoor).pWidth = LeftPanel(i).pWidth
                    Shower.pDims(iDoor).levelL1 = LeftPanel(i).levelL1
                    Shower.pDims(iDoor).pSeat1 = LeftPanel(i).pSeat1
                    Shower.pDims(iDoor).levelL2 = LeftPanel(i).levelL2
                    Shower.pDims(iDoor).pRise1 = LeftPanel(i).pRise1
                    Shower.pDims(iDoor).plumbR1 = LeftPanel(i).plumbR1
                    Shower.pDims(iDoor).pSeat2 = LeftPanel(i).pSeat2
                    Shower.pDims(iDoor).levelL3 = LeftPanel(i).levelL3
                    Shower.pDims(iDoor).pRise2 = LeftPanel(i).pRise2
                    Shower.pDims(iDoor).plumbR2 = LeftPanel(i).plumbR2
                    Shower.pDims(iDoor).levelS1 = LeftPanel(i).levelS1
                    Shower.pDims(iDoor).pAngle = LeftPanel(i).pAngle
                    Shower.pDims(iDoor).tAngle = LeftPanel(i).tAngle
                    Shower.pDims(iDoor).sMiter = LeftPanel(i).sMiter
                    Shower.pDims(iDoor).pADJ = LeftPanel(i).pADJ
                    Shower.pDims(iDoor).pHeight = LeftPanel(i).pHeight
                    Shower.pDims(iDoor).pHeight2 = LeftPanel(i).pHeight2
                    Shower.pDims(iDoor).uHeight = LeftPanel(i).uHeight
                    Shower.pDims(iDoor).pName = LeftPanel(i).pName
                    Shower.pDims(iDoor).pGlColor = LeftPanel(i).pGlColor
                    Shower.pDims(iDoor).pThick = 1 / 4
                    ' Outermost handoff: the previous panel loses its outermost flag and wall
                    ' outage in both Shower.pDims and LeftPanel, is reset to plumb or lowered for
                    ' a buttress, and has its wall clamps erased.
                    If i > 0 Then
                        Shower.pDims(iDoor - 1).lastPanelLeft = False
                        LeftPanel(i - 1).lastPanelLeft = False
                        Shower.pDims(iDoor - 1).setLeftOutage("Plumb", "0")
                        LeftPanel(i - 1).setLeftOutage("Plumb", "0")
                        If isButtressPanel(LeftPanel(i).pType) Then
                            If LeftPanel(i).plumbR1 <> "Plumb" Then
                                Shower.pDims(iDoor - 1).setLeftOutage("Lower " & LeftPanel(i).plumbR1, LeftPanel(i).pRise1)
                                LeftPanel(i - 1).setLeftOutage("Lower " & LeftPanel(i).plumbR1, LeftPanel(i).pRise1)
                            End If
                        End If
                        Call eraseWallClamps(Shower.pDims(iDoor - 1))
                    End If
                    ' The newest panel becomes outermost and takes the left wall outage. This is
                    ' undone if a later panel follows it.
                    Shower.pDims(iDoor).lastPanelLeft = True
                    Shower.pDims(iDoor).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)

                    ' pi records where this panel sits in Shower.pDims so the clamp pass below can
                    ' find it.
                    LeftPanel(i).pi = iDoor
                    LeftPanel(i).pIndex = Shower.pDims(iDoor).pIndex
                    LeftPanel(i).pThick = Shower.pDims(iDoor).pThick
                    LeftPanel(i).lastPanelLeft = Shower.pDims(iDoor).lastPanelLeft

                    LeftPanel(i).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)

                    DrawPanel(Shower, Shower.pDims(iDoor))

                    ' A T-bar is added only when its span is nonzero.
                    If LeftPanel(i).mTbars.mTbarSpan <> 0 Then
                        AddTbar_3D(Shower, Shower.pDims(iDoor), LeftPanel(i).mTbars.mTbarLocation, LeftPanel(i).mTbars.mTbarSpan, LeftPanel(i).mTbars.mFromEdge, LeftPanel(i).mTbars.mFromBtm, LeftPanel(i).mTbars.mHoleSize, LeftPanel(i).mTbars.mBTB)
                    End If


                End If
            Next

            ' Clamps are placed in a second pass, after every left panel exists, so each panel's
            ' final outermost flag is known first. mHardware is emptied and then filled by the
            ' auto and manual clamp calls.
            For i = 0 To UBound(LeftPanel)
                If Not LeftPanel(i) Is Nothing Then
                    Dim ii As Integer = LeftPanel(i).pi
                    Shower.pDims(ii).mHardware = New pnlHardwareParam() {}
                    addAutoClamps(Shower, Shower.pDims(ii))
                    addManualClamps(Shower, Shower.pDims(ii), iLoc.iLeft, i)


                    Shower.pDims(ii).mClamps = Shower.pDims(ii).mHardware
                    LeftPanel(i).mClamps = Shower.pDims(ii).mClamps

                    ' Glass is computed after the clamps are set, and the resulting glassLite is
                    ' copied back onto the 3D panel.
                    Call SetCaribbeanGlassObject(LeftPanel(i))

                    Shower.pDims(ii).glassLite = LeftPanel(i).glassLite

                End If
            Next

            '_____________________________________________
            '   RIGHT
            For i = 0 To UBound(RightPanel)
                ' Right panels mirror the left loop, but the door's right outage is set only once
                ' for the first panel.
                If Not RightPanel(i) Is Nothing Then
                    If i = 0 Then
                        Shower.pDims(iStartDoor).lastPanelRight = False
                        Shower.pDims(iStartDoor).setRightOutage("Plumb", "0")
                        If isButtressPanel(RightPanel(i).pType) Then
                            If RightPanel(i).plumbR1 <> "Plumb" Then
                                Shower.pDims(iStartDoor).setRightOutage("Lower " & RightPanel(i).plumbR1, RightPanel(i).pRise1)
                            End If
                        End If
                    End If

                    iDoor = addPanel_3D(Shower)
                    Shower.pDims(iDoor) = New PanelDims(RightPanel(i).pType, RightPanel(i).pLocation)
                    Shower.pDims(iDoor).pIndex = i
                    Shower.pDims(iDoor).pWidth = RightPanel(i).pWidth
                    Shower.pDims(iDoor).levelL1 = RightPanel(i).levelL1
                    Shower.pDims(iDoor).pSeat1 = RightPanel(i).pSeat1
                    Shower.pDims(iDoor).levelL2 = RightPanel(i).levelL2
                    Shower.pDims(iDoor).pRise1 = RightPanel(i).pRise1
                    Shower.pDims(iDoor).plumbR1 = RightPanel(i).plumbR1
                    Shower.pDims(iDoor).pSeat2 = RightPanel(i).pSeat2
                    Shower.pDims(iDoor).levelL3 = RightPanel(i).levelL3
                    Shower.pDims(iDoor).pRise2 = RightPanel(i).pRise2
                    Shower.pDims(iDoor).plumbR2 = RightPanel(i).plumbR2
                    Shower.pDims(iDoor).levelS1 = RightPanel(i).levelS1
                    Shower.pDims(iDoor).pAngle = RightPanel(i).pAngle
                    Shower.pDims(iDoor).tAngle = RightPanel(i).tAngle
                    Shower.pDims(iDoor).sMiter = RightPanel(i).sMiter
                    Shower.pDims(iDoor).pADJ = RightPanel(i).pADJ
                    Shower.pDims(iDoor).pHeight = RightPanel(i).pHeight
                    Shower.pDims(iDoor).pHeight2 = RightPanel(i).pHeight2
                    Shower.pDims(iDoor).uHeight = RightPanel(i).uHeight
                    Shower.pDims(iDoor).pName = RightPanel(i).pName
                    Shower.pDims(iDoor).pGlColor = RightPanel(i).pGlColor
                    Shower.pDims(iDoor).pThick = 1 / 4

                    ' This is the same outermost-panel handoff as the left side.
                    If i > 0 Then
                        Shower.pDims(iDoor - 1).lastPanelRight = False
                        Shower.pDims(iDoor - 1).setRightOutage("Plumb", "0")

                        RightPanel(i - 1).lastPanelRight = False
                        RightPanel(i - 1).setRightOutage("Plumb", "0")
                        If isButtressPanel(RightPanel(i).pType) Then
                            If RightPanel(i).plumbR1 <> "Plumb" Then
                                Shower.pDims(iDoor - 1).setRightOutage("Lower " & RightPanel(i).plumbR1, RightPanel(i).pRise1)
                                RightPanel(i - 1).setRightOutage("Lower " & RightPanel(i).plumbR1, RightPanel(i).pRise1)
                            End If
                        End If
                        Call eraseWallClamps(Shower.pDims(iDoor - 1))
                    End If
                    Shower.pDims(iDoor).lastPanelRight = True
                    Shower.pDims(iDoor).setRightOutage(lblRW.Text, lblPlumbDistR.Text) '  in case we don't arrive at the end of a panel
                    RightPanel(i).pi = iDoor
                    RightPanel(i).pIndex = Shower.pDims(iDoor).pIndex
                    RightPanel(i).pThick = Shower.pDims(iDoor).pThick
                    RightPanel(i).lastPanelRight = Shower.pDims(iDoor).lastPanelRight

                    RightPanel(i).setRightOutage(lblRW.Text, lblPlumbDistR.Text)

                    DrawPanel(Shower, Shower.pDims(iDoor))
                    If RightPanel(i).mTbars.mTbarSpan <> 0 Then
                        AddTbar_3D(Shower, Shower.pDims(iDoor), RightPanel(i).mTbars.mTbarLocation, RightPanel(i).mTbars.mTbarSpan, RightPanel(i).mTbars.mFromEdge, RightPanel(i).mTbars.mFromBtm, RightPanel(i).mTbars.mHoleSize, RightPanel(i).mTbars.mBTB)
                    End If

                End If
            Next
            ' Same clamp and glass pass as the left side, with manual clamps taken from the right
            ' side.
            For i = 0 To UBound(RightPanel)
                If Not RightPanel(i) Is Nothing Then
                    Dim ii As Integer = RightPanel(i).pi
                    Shower.pDims(ii).mHardware = New pnlHardwareParam() {}
                    addAutoClamps(Shower, Shower.pDims(ii))
                    addManualClamps(Shower, Shower.pDims(ii), iLoc.iRight, i)

                    Shower.pDims(ii).mClamps = Shower.pDims(ii).mHardware
                    RightPanel(i).mClamps = Shower.pDims(ii).mClamps

                    Call SetCaribbeanGlassObject(RightPanel(i))
                    Shower.pDims(ii).glassLite = RightPanel(i).glassLite

                End If
            Next

            ' The header detail is built with Header = 1.
            Dim Header As Integer = 1

            setHeaderDetail(Shower, Header)

            setAtlanticHorizChannel(Shower)
            setAtlanticVertChannel(Shower)

            ' The door is fetched again now that every panel is placed, so hinge detail and glass
            ' use its final outermost flags and outages.
            DoorPanel = Shower.pDims(iStartDoor)
            setCaribbean_HingeDetail(Shower, DoorPanel)
            Call SetCaribbeanGlassObject(DoorPanel)

            ' Parts are calculated and feedback is refreshed only after the full model is built.
            Call CalculateCaribbeanParts()
            liveFeedback()

        Catch ex As Exception
            ' The error text is appended to txtHelp and not rethrown, so the caller continues
            ' normally.
            txtHelp.Text &= vbNewLine & "! " & ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' A new bitmap and canvas are created on each call at PB1's current size. Z is defaulted only
    ''' when it is 0, so an existing zoom survives; with FOV 500 the default Z is 4500.
    ''' </summary>
    Sub my3d()

        With Camera
            .PictureBoxName = PB1.Name
            .Bmp = New Bitmap(PB1.Width, PB1.Height, Imaging.PixelFormat.Format32bppRgb)
            .GBuf = Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics()
            .FOV = 500
            If .Z = 0 Then .Z = .FOV * 9
            .cWidth = PB1.Width
            .cHeight = PB1.Height
        End With
        ' The redraw counter starts again; PB1_MouseMove increments it on each redraw.
        lblCount.Text = 0
        setPanels()
        Draw(Shower)

    End Sub

    ''' <summary>
    ''' xyz holds six comma-separated values in the order X, Y, Z, rx, ry, rz. Fewer than six raises
    ''' an index error, and Val turns non-numeric text into 0. Unlike the view buttons, this also
    ''' assigns the bitmap to PB1.Image.
    ''' </summary>
    Sub Set_3D(ByVal xyz As String)  'for backup file
        Dim vals() As String
        vals = Split(xyz, ",")

        Call my3d()
        wheelP = 0
        Camera.X = Val(vals(0))
        Camera.Y = Val(vals(1))
        Camera.Z = Val(vals(2))
        Camera.rx = Val(vals(3))
        Camera.ry = Val(vals(4))
        Camera.rz = Val(vals(5))
        Draw(Shower)
        PB1.Image = Camera.Bmp

    End Sub

    ''' <summary>
    ''' Preset views pair a sideways camera shift with a matching Y rotation: ±300 with ±0.39 and
    ''' ±600 with ±0.78, with the sign opposite between X and ry. Z is always FOV * 9, which is 4500
    ''' when FOV is 500.
    ''' </summary>
    Private Sub Set_3D_Left2(sender As Object, e As EventArgs) Handles Button9.Click
        Dim r As Single = -0.78
        Call my3d()
        wheelP = 0
        Camera.X = 600
        Camera.Y = 0
        Camera.rx = 0.0
        Camera.ry = r
        Camera.rz = 0.0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub


    Private Sub Set_3D_Left(sender As Object, e As EventArgs) Handles Button8.Click
        Dim r As Single = -0.39
        Call my3d()
        wheelP = 0
        Camera.X = 300
        Camera.Y = 0
        Camera.rx = 0.0
        Camera.ry = r
        Camera.rz = 0.0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub


    ''' <summary>
    ''' Restores the straight-on view: no offset, no rotation, Z = FOV * 9.
    ''' </summary>
    Private Sub Reset_3D(sender As Object, e As EventArgs) Handles Reset.Click
        Call my3d()
        wheelP = 0
        Camera.X = 0
        Camera.Y = 0
        Camera.rx = 0.0
        Camera.ry = 0.0
        Camera.rz = 0.0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub
    Private Sub Set_3D_Right(sender As Object, e As EventArgs) Handles Button7.Click
        Dim r As Single = 0.39
        Call my3d()
        wheelP = 0
        Camera.X = -300
        Camera.Y = 0
        Camera.rx = 0.0
        Camera.ry = r
        Camera.rz = 0.0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub

    Private Sub Set_3D_Right2(sender As Object, e As EventArgs) Handles Button10.Click
        Dim r As Single = 0.78
        Call my3d()
        wheelP = 0
        Camera.X = -600
        Camera.Y = 0
        Camera.rx = 0.0
        Camera.ry = r
        Camera.rz = 0.0
        Camera.Z = Camera.FOV * 9
        Draw(Shower)
    End Sub


    ''' <summary>
    ''' Handles both move and wheel. It returns early when no button is down, Shift is not held and
    ''' there is no wheel delta. Yo holds the press X and Xo the press Y.
    ''' </summary>
    Private Sub PB1_MouseMove(sender As Object, e As MouseEventArgs) Handles PB1.MouseMove, PB1.MouseWheel
        Dim Yo As Single = CSng(mouseD.X)
        Dim Xo As Single = CSng(mouseD.Y)
        Dim x As Single = e.X
        Dim y As Single = e.Y

        If Not CBool(e.Button) And Not CBool(ModifierKeys = Keys.Shift) And e.Delta = 0 Then Exit Sub

        Dim rx, ry, v As Single
        With Camera
            Select Case e.Button
                ' Left drag rotates by 0.02 radian per pixel. A 50 px drag down gives rx = 1.0,
                ' which is accepted; 60 px gives 1.2, which is outside the range, so the previous
                ' rx is kept. ry is accepted between -3 and 3.
                Case MouseButtons.Left
                    rx = (y - Xo) * 0.02
                    If rx > -0.3 And rx < 1.2 Then .rx = rx
                    ry = (Yo - x) * 0.02
                    If ry > -3 And ry < 3 Then .ry = ry
                ' Right drag pans 10 units per pixel. With FOV 500, X is limited to ±4000 and Y to
                ' ±2500; a 30 px move right gives X = 300.
                Case MouseButtons.Right
                    v = (x - Yo) * 10
                    If v > -.FOV * 8 And v < .FOV * 8 Then .X = v
                    v = (y - Xo) * 10
                    If v > -.FOV * 5 And v < .FOV * 5 Then .Y = v
            End Select

            ' Z is taken from wheelP before this notch is added, so zoom lags one notch. Starting
            ' from 0, a delta of 120 gives Z = 5000 and wheelP = 120, and the next notch gives Z =
            ' 5120. wheelP grows only below 1500 and shrinks only above -1100.
            If e.Delta <> 0 Then
                v = wheelP
                If v > -.FOV * 10 And v < .FOV * 10 Then .Z = .FOV * 10 + v
                If wheelP < 1500 And e.Delta > 0 Or wheelP > -1100 And e.Delta < 0 Then wheelP += e.Delta
            End If
        End With


        Draw(Shower)
        ' Counts redraws triggered by the mouse.
        lblCount.Text = CInt(lblCount.Text) + 1

    End Sub

    ''' <summary>
    ''' Stores the press point that drag offsets are measured from.
    ''' </summary>
    Private Sub PB1_MouseDown(sender As Object, e As MouseEventArgs) Handles PB1.MouseDown
        mouseD = e.Location
    End Sub


    ''' <summary>
    ''' Double-clicking these boxes selects all their text; sender is used late-bound.
    ''' </summary>
    Private Sub tPO_MouseClick(sender As Object, e As EventArgs) Handles tPO.DoubleClick, tBuilder.DoubleClick
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Records the door height before editing, so TextBox_LostFocus can compute the change.
    ''' </summary>
    Private Sub txtDH_GotFocus(sender As Object, e As EventArgs) Handles txtDH.GotFocus
        oldHeight = sender.Text
    End Sub


    ''' <summary>
    ''' Shared handler for leaving the text boxes. It is also wired to txtMultiplier.TextChanged, so
    ''' it runs on every keystroke there. A changed door height adjusts the panels by new minus old
    ''' height, and the handle bottom is re-centred.
    ''' </summary>
    Private Sub TextBox_LostFocus(sender As Object, e As EventArgs) Handles tPO.Leave, tBuilder.Leave, txtMultiplier.TextChanged,
        txtPS.LostFocus, txtPE.LostFocus, txtTB.LostFocus, txtPB.LostFocus, txtDH.LostFocus, txtDW.LostFocus, txtTotal.LostFocus
        If sender.name = "txtDH" AndAlso sender.text <> oldHeight Then
            Call AdjustPanelHeights(dbl(txtDH.Text) - oldHeight)
            txtPB.Text = centerHandle()
        End If
        ' Handle edge and bottom values are stored only when OK_toMaintain is set.
        If sender.name = "txtPE" And OK_toMaintain Then
            optHandleEdge = txtPE.Text
        End If

        If sender.name = "txtPB" And OK_toMaintain Then
            optHandleBottom = txtPB.Text
        End If

        ' Every sender ends by calling Display; the 3D model is not rebuilt here.
        Display()
    End Sub

    ''' <summary>
    ''' Set while the checkbox handler reverts ckHandleLeft itself, so the re-entered handler does
    ''' not ask for confirmation again.
    ''' </summary>
    Dim revertingHandle As Boolean

    ''' <summary>
    ''' Moving the handle side deletes the panels on the new hinge side after a Yes: checking
    ''' deletes RightPanel and unchecking deletes LeftPanel. Only element 0 is tested to decide
    ''' whether any panels exist. A No flips the box back.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ckFabDoor.CheckedChanged, ck3Hinge.CheckedChanged, ckNORREVO.CheckedChanged, ckHandleLeft.CheckedChanged
        If sender.name = "ckNORREVO" Then
            optNORREVO = sender.checked
        End If
        If sender.name = "ckHandleLeft" And Not revertingHandle Then
            If ckHandleLeft.Checked And RightPanel(0) IsNot Nothing Then
                If (MsgBox("Are you sure you want change handle location?" & vbCrLf & "This will delete any panels on the hinge side of the unit!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                    Dim i As Integer
                    For i = 0 To UBound(RightPanel)
                        RightPanel(i) = Nothing
                    Next
                Else
                    ' Reverting the box raises this handler again, which only runs setPanels once
                    ' more.
                    revertingHandle = True
                    ckHandleLeft.Checked = False
                    revertingHandle = False
                End If
            ElseIf ckHandleLeft.Checked = False And LeftPanel(0) IsNot Nothing Then
                If (MsgBox("Are you sure you want change handle location?" & vbCrLf & "This will delete any panels on the hinge side of the unit!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                    Dim i As Integer
                    For i = 0 To UBound(LeftPanel)
                        LeftPanel(i) = Nothing
                    Next
                Else
                    revertingHandle = True
                    ckHandleLeft.Checked = True
                    revertingHandle = False
                End If
            End If
        End If

        ' The model is rebuilt and displayed after any of these checkboxes changes, including the
        ' nested call raised by a revert.
        setPanels()
        Display()
    End Sub


    ''' <summary>
    ''' The hole size is stored only when OK_toMaintain is set, and the model is rebuilt either way.
    ''' </summary>
    Private Sub DropDown_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHole.SelectedIndexChanged
        If sender.name = "cmbHole" And OK_toMaintain Then optHandleHole = cmbHole.SelectedItem

        setPanels()
        Display()
    End Sub


    ''' <summary>
    ''' These selections only refresh Display and do not rebuild the 3D model; a glass change first
    ''' resets the panels' glass.
    ''' </summary>
    Private Sub hardware_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCurb.SelectedIndexChanged, cmbBaseR.SelectedIndexChanged, cmbBaseL.SelectedIndexChanged, cmbDoor.SelectedIndexChanged,
        cmbGlass.SelectedIndexChanged, cmbColor.SelectedIndexChanged
        If sender.name = "cmbGlass" Then resetPanelGlass()

        Display()
    End Sub

End Class
