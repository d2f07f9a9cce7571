' Builds a 3D model of a two-panel bypass shower from the form's inputs, draws it in picture box
' PB1, and keeps the handle and towel-bar position fields in step with the door size. setPanels
' copies the text boxes and option values into m3dPanel.Shower and the two BP_Panel entries, then
' runs the detail, glass and parts calculations and liveFeedback. my3d rebuilds the camera buffers
' and calls setPanels before drawing, so every view button also rebuilds the model. Mouse drags
' and the wheel move the camera relative to the point stored at MouseDown. Input events go through
' centerHandle, setPanels and Display, and OK_toMaintain gates the handle and color defaults.
Partial Public Class frmEuroBypass
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' setPanels returns at once while this is False.
    ''' </summary>
    Private frmLoaded As Boolean

    ''' <summary>
    ''' Point of the last mouse press on PB1; drag rotation and panning are measured from it, so
    ''' they are absolute offsets, not step-by-step changes.
    ''' </summary>
    Private mouseD As Point
    ''' <summary>
    ''' Running total of wheel deltas, added to FOV * 10 to get the camera Z. Every view preset
    ''' resets it to zero.
    ''' </summary>
    Private wheelP As Integer
    ''' <summary>
    ''' Door height text saved when txtDH gains focus, so that LostFocus can tell whether the height
    ''' really changed.
    ''' </summary>
    Private oldHeight As String

    ''' <summary>
    ''' When False, SetDefaultHandle does nothing and a cmbDoor change leaves euroBPOpt alone.
    ''' </summary>
    Public OK_toMaintain As Boolean

    Public Sub setPanels()
        If Loading Then Exit Sub
        If frmLoaded = False Then Exit Sub

        ' An exception stops the rebuild at the failing step, and its message is added to the help box.
        ' Earlier steps keep their new values.
        Try

            ' A fresh tShower is created on each call, so panels from earlier rebuilds do not pile
            ' up in the model.
            m3dPanel.Shower = New m3dPanel.tShower
            m3dPanel.Shower.Color = translateEuroBColor(euroBColorOpt)
            m3dPanel.Shower.Glass = translateEuroBGlass(euroBGlassOpt)
            m3dPanel.Shower.Thold = True
            m3dPanel.Shower.NORREVO = optNORREVO
            optGlazedKD = euroBGlazedKD

            ' The index returned by addPanel_3D is the slot in pDims that holds the full-width
            ' door panel used for drawing and towel bars.
            Dim idx As Integer = m3dPanel.addPanel_3D(m3dPanel.Shower)
            Dim idxLeft As Integer
            Dim idxRight As Integer
            Dim cnt As Integer = idx
            m3dPanel.Shower.pDims(idx) = New m3dPanel.PanelDims(m3dPanel.panelTypes.Door, m3dPanel.iLoc.iDoorLeft)
            m3dPanel.Shower.pDims(idx).pIndex = -1
            m3dPanel.Shower.pDims(idx).pGlColor = cmbGlass.Text
            m3dPanel.Shower.pDims(idx).pThick = EuroBGlassThickness(euroBGlassOpt)

            m3dPanel.Shower.pDims(idx).pWidth = dbl(txtDW.Text)
            m3dPanel.Shower.pDims(idx).pHeight = txtDH.Text
            m3dPanel.Shower.pDims(idx).uHeight = txtDH.Text
            m3dPanel.Shower.pDims(idx).levelL1 = lblLev.Text
            m3dPanel.Shower.pDims(idx).pHeight2 = txtDH.Text
            m3dPanel.Shower.pDims(idx).lastPanelLeft = True
            m3dPanel.Shower.pDims(idx).lastPanelRight = True
            m3dPanel.Shower.pDims(idx).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
            m3dPanel.Shower.pDims(idx).setRightOutage(lblRW.Text, lblPlumbDistR.Text)

            DrawPanel(m3dPanel.Shower, m3dPanel.Shower.pDims(idx))
            setTowelBars(m3dPanel.Shower, m3dPanel.Shower.pDims(idx))

            idxLeft = 1
            BP_Panel(idxLeft) = New m3dPanel.PanelDims
            BP_Panel(idxLeft).pType = m3dPanel.panelTypes.Door1
            BP_Panel(idxLeft).pLocation = m3dPanel.iLoc.iDoorLeft
            BP_Panel(idxLeft).pName = "Bypass Panel 1"
            BP_Panel(idxLeft).pIndex = 1
            BP_Panel(idxLeft).pGlColor = cmbGlass.Text
            BP_Panel(idxLeft).pThick = EuroBGlassThickness(euroBGlassOpt)
            ' Each bypass panel gets half the opening width passed through RoundUp16, so both
            ' panels always get the same width. For example, txtDW "59" gives RoundUp16(29.5) for
            ' each panel.
            BP_Panel(idxLeft).pWidth = RoundUp16(dbl(txtDW.Text) / 2)
            BP_Panel(idxLeft).pHeight = txtDH.Text
            BP_Panel(idxLeft).uHeight = txtDH.Text
            BP_Panel(idxLeft).pHeight2 = txtDH.Text
            BP_Panel(idxLeft).AtShowerHead = ckHandleLeft.Checked
            BP_Panel(idxLeft).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
            ' A zero pull span on the left selects towel-bar mode. Otherwise the values go in as a
            ' handle, and txtPB is treated as the handle's center: with txtPB 36 and span 8,
            ' mHandleFromBtm is 36 - 4 = 32.
            If CDbl(txtPSL.Text) = 0 Then
                BP_Panel(idxLeft).mTbars.mTbarLocation = PanelEdges.LeftEdge
                BP_Panel(idxLeft).mTbars.mTbarSpan = CSng(txtTBL.Text)
                BP_Panel(idxLeft).mTbars.mFromEdge = CSng(txtPEL.Text)
                BP_Panel(idxLeft).mTbars.mFromBtm = CSng(txtPB.Text)
                BP_Panel(idxLeft).mTbars.mHoleSize = Decm(cmbHoleL.Text)
                BP_Panel(idxLeft).mTbars.mDesc = cmbBarL.Text
            Else
                BP_Panel(1).mHandles.mHandleLocation = PanelEdges.LeftEdge
                BP_Panel(1).mHandles.mHandleSpan = CSng(txtPSL.Text)
                BP_Panel(1).mHandles.mHandleFromEdge = CSng(txtPEL.Text)
                BP_Panel(idxLeft).mHandles.mHandleFromBtm = (CDbl(txtPB.Text)) - BP_Panel(1).mHandles.mHandleSpan / 2
                BP_Panel(idxLeft).mHandles.mHoleSize = Decm(cmbHoleL.Text)
                BP_Panel(idxLeft).mHandles.mDesc = cmbBarL.Text
            End If
            BP_Panel(1).FabDoor = ckFabDoor.Checked

            idxRight = 2
            BP_Panel(idxRight) = New m3dPanel.PanelDims
            BP_Panel(idxRight).pType = m3dPanel.panelTypes.Door2
            BP_Panel(idxRight).pLocation = m3dPanel.iLoc.iDoorRight
            BP_Panel(idxRight).pName = "Bypass Panel 2"
            BP_Panel(idxRight).pIndex = 2
            BP_Panel(idxRight).pGlColor = cmbGlass.Text
            BP_Panel(idxRight).pThick = EuroBGlassThickness(euroBGlassOpt)
            BP_Panel(idxRight).pWidth = RoundUp16(dbl(txtDW.Text) / 2)
            BP_Panel(idxRight).pHeight = txtDH.Text
            BP_Panel(idxRight).uHeight = txtDH.Text
            BP_Panel(idxRight).pHeight2 = txtDH.Text
            ' The right panel takes the opposite of the left panel's flag, so exactly one panel is
            ' marked AtShowerHead.
            BP_Panel(idxRight).AtShowerHead = Not ckHandleLeft.Checked
            BP_Panel(idxRight).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
            ' The right side compares the text with "0" instead of converting it as the left side
            ' does. A value such as "0.0" therefore takes the handle branch here.
            If txtPSR.Text = "0" Then
                BP_Panel(idxRight).mTbars.mTbarLocation = PanelEdges.RightEdge
                BP_Panel(idxRight).mTbars.mTbarSpan = txtTBR.Text
                BP_Panel(idxRight).mTbars.mFromEdge = txtPER.Text
                BP_Panel(idxRight).mTbars.mFromBtm = txtPB.Text
                BP_Panel(idxRight).mTbars.mHoleSize = Decm(cmbHoleR.Text)
                BP_Panel(idxRight).mTbars.mDesc = cmbBarR.Text
            Else
                BP_Panel(idxRight).mHandles.mHandleLocation = PanelEdges.RightEdge
                BP_Panel(idxRight).mHandles.mHandleSpan = CSng(txtPSR.Text)
                BP_Panel(idxRight).mHandles.mHandleFromEdge = CSng(txtPER.Text)
                BP_Panel(idxRight).mHandles.mHandleFromBtm = (CDbl(txtPB.Text)) - BP_Panel(2).mHandles.mHandleSpan / 2
                BP_Panel(idxRight).mHandles.mHoleSize = Decm(cmbHoleR.Text)
                BP_Panel(idxRight).mHandles.mDesc = cmbBarR.Text
            End If
            BP_Panel(2).FabDoor = ckFabDoor.Checked

            ' Hardware details and glass objects are built only when a door exists and its width
            ' is nonzero. Only the Duet option also gets the sill detail. StockDoor is True only
            ' when both panels report stock glass.
            If Not noDoor And Not CDbl(txtDW.Text) = 0 Then
                If euroBPOpt = euroBPOpts.Duet Then
                    setEuro_BypassDetail(m3dPanel.Shower, m3dPanel.Shower.Door(0), euroBPOpt, ckHandleLeft.Checked)
                    m3dPanel.setEuro_HeaderDetail(m3dPanel.Shower, m3dPanel.Shower.Door(0), euroBPOpt, ckHandleLeft.Checked)
                    m3dPanel.setEuro_SillDetail(m3dPanel.Shower, m3dPanel.Shower.Door(0))
                Else
                    setEuro_BypassDetail(m3dPanel.Shower, m3dPanel.Shower.Door(0), euroBPOpt, ckHandleLeft.Checked)
                    m3dPanel.setEuro_HeaderDetail(m3dPanel.Shower, m3dPanel.Shower.Door(0), euroBPOpt, ckHandleLeft.Checked)
                End If
                SetEuroBypassGlassObject(BP_Panel(1))
                SetEuroBypassGlassObject(BP_Panel(2))
                StockDoor = BP_Panel(1).glassLite.panel.stockdoor And BP_Panel(2).glassLite.panel.stockdoor
            End If
            ' Parts and feedback are recalculated even when no door was built. Any exception
            ' thrown before this point skips both.
            CalculateEuroBypassParts()

            liveFeedback()

        Catch ex As Exception
            ' Each failure adds a new line with a "!" prefix, so messages build up in txtHelp.
            txtHelp.Text &= vbNewLine & "! " & ex.Message
        End Try

    End Sub


    ''' <summary>
    ''' Creates a new bitmap sized to PB1 on every call, so the view follows the control's size. Z
    ''' is set to its default (FOV * 9 = 4500) only when it is zero, which keeps the current zoom.
    ''' The model is then rebuilt and drawn, and the redraw counter is cleared.
    ''' </summary>
    Public Sub my3d()

        With m3dPanel.Camera
            .PictureBoxName = PB1.Name       'Must Set First from Calling Form !!!
            .Bmp = New Bitmap(PB1.Width, PB1.Height, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
            .GBuf = System.Drawing.Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics
            .FOV = 500
            If .Z = 0 Then .Z = .FOV * 9
            .cWidth = PB1.Width
            .cHeight = PB1.Height
        End With

        lblCount.Text = 0
        setPanels()
        m3dShower.Draw(m3dPanel.Shower)

    End Sub

    ''' <summary>
    ''' Expects six comma-separated values in the order X, Y, Z, rx, ry, rz. Fewer than six raise an
    ''' index error, and Val turns non-numeric parts into 0. Unlike the preset buttons, this also
    ''' assigns the bitmap to PB1.Image.
    ''' </summary>
    Public Sub Set_3D(xyz As String)

        Dim Coord() = Split(xyz, ",")

        my3d()
        wheelP = 0
        m3dPanel.Camera.X = Val(Coord(0))
        m3dPanel.Camera.Y = Val(Coord(1))
        m3dPanel.Camera.Z = Val(Coord(2))
        m3dPanel.Camera.rx = Val(Coord(3))
        m3dPanel.Camera.ry = Val(Coord(4))
        m3dPanel.Camera.rz = Val(Coord(5))
        m3dShower.Draw(m3dPanel.Shower)
        PB1.Image = m3dPanel.Camera.Bmp

    End Sub

    ''' <summary>
    ''' Preset view furthest to the left: pans X to 600 and turns ry to -0.78. my3d has already
    ''' drawn once with the old camera, so the scene is drawn again after the camera is set.
    ''' </summary>
    Private Sub Set_3D_Left2(sender As Object, e As System.EventArgs) Handles Button9.Click

        Dim rYAxis As Single = -0.78
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = 600
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = rYAxis
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        m3dShower.Draw(m3dPanel.Shower)

    End Sub

    ''' <summary>
    ''' Half-way left preset, at half the pan and rotation of the far-left view.
    ''' </summary>
    Private Sub Set_3D_Left(sender As Object, e As System.EventArgs) Handles Button8.Click

        Dim rYAxis As Single = -0.39
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = 300
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = rYAxis
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        m3dShower.Draw(m3dPanel.Shower)

    End Sub

    ''' <summary>
    ''' Head-on view with no pan or rotation and the default distance of FOV * 9.
    ''' </summary>
    Private Sub Reset_3D(sender As Object, e As System.EventArgs) Handles Reset.Click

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
    ''' Mirror image of the half-way left preset: X and ry have the opposite sign.
    ''' </summary>
    Private Sub Set_3D_Right(sender As Object, e As System.EventArgs) Handles Button7.Click

        Dim rYAxis As Single = 0.39
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = -300
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = rYAxis
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        m3dShower.Draw(m3dPanel.Shower)

    End Sub
    ''' <summary>
    ''' Mirror image of the far-left preset.
    ''' </summary>
    Private Sub Set_3D_Right2(sender As Object, e As System.EventArgs) Handles Button10.Click

        Dim rYAxis As Single = 0.78
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = -600
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = rYAxis
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        m3dShower.Draw(m3dPanel.Shower)

    End Sub

    ''' <summary>
    ''' Handles both mouse move and wheel events. A left drag rotates the view, a right drag pans
    ''' it, and the wheel zooms.
    ''' </summary>
    Private Sub PB1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PB1.MouseMove, PB1.MouseWheel

        Dim X As Single = mouseD.X
        Dim Y As Single = mouseD.Y
        Dim XC As Single = e.X
        Dim YC As Single = e.Y

        ' Returns when no button is held, Shift is not pressed and the wheel has not moved.
        ' Holding Shift alone still causes a redraw.
        If e.Button = MouseButtons.None And Not Control.ModifierKeys = Keys.Shift And e.Delta = 0 Then Exit Sub

        With m3dPanel.Camera

            Select Case e.Button

                Case Windows.Forms.MouseButtons.Left
                    ' Rotation is 0.02 per pixel from the press point, so dragging 10 pixels down
                    ' gives rx 0.2. A value outside the range is ignored instead of clamped, which
                    ' leaves the last accepted angle in place.
                    Dim rotX As Single = (YC - Y) * 0.02
                    If rotX > -0.3 And rotX < 1.2 Then .rx = rotX
                    Dim rotY As Single = (X - XC) * 0.02
                    If rotY > -3 And rotY < 3 Then .ry = rotY

                Case Windows.Forms.MouseButtons.Right
                    ' Panning is 10 units per pixel. With FOV 500, X is limited to ±4000 and Y to
                    ' ±2500.
                    Dim tX As Single = (XC - X) * 10
                    If tX > -(.FOV * 8) And tX < .FOV * 8 Then .X = tX
                    Dim tY As Single = (YC - Y) * 10
                    If tY > -(.FOV * 5) And tY < .FOV * 5 Then .Y = tY

            End Select

            If e.Delta <> 0 Then
                ' Z is worked out from wheelP before this event's delta is added, so each zoom
                ' lags one wheel notch behind. With FOV 500 and wheelP 240, Z becomes 5240.
                Dim z As Single = wheelP
                If z > -(.FOV * 10) And z < .FOV * 10 Then .Z = .FOV * 10 + z
                ' wheelP can grow only while it is below 1500 and shrink only while it is above
                ' -1100. One extra notch can carry it slightly past either limit.
                If (wheelP < 1500 And e.Delta > 0) Or (wheelP > -1100 And e.Delta < 0) Then wheelP += e.Delta
            End If

        End With


        m3dShower.Draw(m3dPanel.Shower)
        ' Counts the redraws since the last my3d reset.
        lblCount.Text = CInt(lblCount.Text) + 1

    End Sub

    Private Sub PB1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PB1.MouseDown

        mouseD = e.Location

    End Sub


#Region "Combo/Dropdown Events"

    Private Sub tPO_MouseClick(sender As Object, e As System.EventArgs) Handles tPO.DoubleClick, tBuilder.DoubleClick

        ' Late-bound call, so this works for any sender that has SelectAll.
        sender.SelectAll()

    End Sub

    Private Sub txtUH_GotFocus(sender As Object, e As System.EventArgs) Handles txtDH.GotFocus

        oldHeight = sender.Text

    End Sub

    ''' <summary>
    ''' txtTotal mirrors the door width, and the handle positions are recalculated on every
    ''' keystroke in txtDW.
    ''' </summary>
    Private Sub TextBox_TextChanged(sender As Object, e As System.EventArgs) Handles txtDW.TextChanged

        Dim dbl1 As Single

        If sender.name = "txtDW" Then
            dbl1 = dbl(txtDW.Text)
            txtTotal.Text = dbl1
            centerHandle()
        End If

    End Sub

    ''' <summary>
    ''' Only the height field recenters the handles on leaving, and only when its text changed after
    ''' focus. Every other field just refreshes the display.
    ''' </summary>
    Private Sub TextBox_LostFocus(sender As Object, e As System.EventArgs) Handles txtPSL.LostFocus, txtPEL.LostFocus, txtTBL.LostFocus, txtPB.LostFocus, txtDH.LostFocus, txtDW.LostFocus, txtTotal.LostFocus, tPO.Leave, tBuilder.Leave, txtMultiplier.TextChanged, txtTBR.LostFocus, txtPER.LostFocus, txtPSR.LostFocus

        If (sender.name = "txtDH") AndAlso (sender.text <> oldHeight) Then
            centerHandle()
        End If

        Display()

    End Sub

    Private Sub CheckBox_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckHandleLeft.CheckedChanged, ckNORREVO.CheckedChanged, ckFabDoor.CheckedChanged, ckBulb.CheckedChanged, ckSweep.CheckedChanged

        ' optNORREVO must be set before setPanels, which copies it into Shower.NORREVO.
        If sender.name = "ckNORREVO" Then optNORREVO = sender.checked
        setPanels()
        Display()

    End Sub

    ''' <summary>
    ''' The model is rebuilt before euroBPOpt is read from cmbDoor, so setPanels here still uses the
    ''' previous option. Only the later Display follows the new one.
    ''' </summary>
    Private Sub DropDown_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbHoleL.SelectedIndexChanged, cmbDoor.SelectedIndexChanged, cmbHoleR.SelectedIndexChanged

        setPanels()
        Display()
        If sender.name = "cmbDoor" And OK_toMaintain Then
            Dim saveColor As Integer = cmbColor.SelectedIndex
            euroBPOpt = sender.selectedindex
            SetDefaultHandle()
            ' the program automatically changes the color selection when a handle type is changed
            ' why? a Polished Chrome Duet can get a Polished Stainless hardware. Previously, the program was changing the color to default
            ' adding the condition below will remember the Color choice when changing the handle types within same finish
            If Not saveColor > 1 Then cmbColor.SelectedIndex = saveColor
            centerHandle()
            Display()
        End If

    End Sub

    ''' <summary>
    ''' Clearing Items resets cmbColor's selection, so callers that want to keep it must save and
    ''' restore it. For Duet, the bars depend on width: over 52 gives T-Bar 24, over 38 gives T-Bar
    ''' 18, and 38 or less keeps the current bars.
    ''' </summary>
    Private Sub SetDefaultHandle()

        If OK_toMaintain = False Then GoTo exitsub

        cmbColor.Items.Clear()
        If euroBPOpt = euroBPOpts.Duet Then
            cmbColor.Items.Add("Polished Chrome")
            cmbColor.Items.Add("Brushed Chrome")
            If CDbl(txtDW.Text) > 52 Then
                cmbBarL.Text = "T-Bar 24"
                cmbBarR.Text = "T-Bar 24"
            ElseIf CDbl(txtDW.Text) > 38 Then
                cmbBarL.Text = "T-Bar 18"
                cmbBarR.Text = "T-Bar 18"
            End If
        ElseIf euroBPOpt = euroBPOpts.Duo Then
            cmbColor.Items.Add("Polished Stainless")
            cmbColor.Items.Add("Brushed Stainless")
            cmbColor.Items.Add("Oil-Rubbed Bronze")
            cmbColor.Items.Add("Matte Black")
            cmbBarL.Text = "Puck Pull"
            cmbBarR.Text = "Puck Pull"
        End If

exitsub:

    End Sub

    Private Sub hardware_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbGlass.SelectedIndexChanged, cmbColor.SelectedIndexChanged

        If sender.name = "cmbGlass" Then
            ' A glass change is pushed into the existing panel objects without a full rebuild.
            resetPanelGlass()
        End If

        Display()

    End Sub

    Private Sub resetPanelGlass()

        Dim x As Integer
        ' RightPanel is indexed with LeftPanel's upper bound, so it must be at least as long as
        ' LeftPanel.
        For x = 0 To UBound(LeftPanel)
            If LeftPanel(x) IsNot Nothing Then LeftPanel(x).pGlColor = cmbGlass.Text
            If RightPanel(x) IsNot Nothing Then RightPanel(x).pGlColor = cmbGlass.Text
        Next

    End Sub


    ''' <summary>
    ''' The list is rebuilt each time it opens. Stock sizes exist only for clear glass, so any other
    ''' glass leaves the list empty.
    ''' </summary>
    Private Sub cmbStock_DropDown(sender As Object, e As System.EventArgs) Handles cmbStock.DropDown

        cmbStock.Items.Clear()
        If euroBGlassOpt = euroBGlassOpts.Clear Then
            If euroBPOpt = euroBPOpts.Duet Then
                cmbStock.Items.Add("60 x 64")
                cmbStock.Items.Add("60 x 71")
                cmbStock.Items.Add("60 x 76")
                cmbStock.Items.Add("60 x 80")
            ElseIf euroBPOpt = euroBPOpts.Duo Then
                cmbStock.Items.Add("60 x 64")
                cmbStock.Items.Add("60 x 71")
                cmbStock.Items.Add("59 x 76")
                cmbStock.Items.Add("59 x 80")
            End If
        End If

    End Sub

    Private Function readWidth() As String
        Dim pos As Integer
        ' Takes the text before the "x": for "60 x 76", InStr returns 4, so 3 characters are kept
        ' and trimmed to "60".
        pos = InStr(CStr(cmbStock.SelectedItem), "x") - 1
        Return _Left(cmbStock.SelectedItem, pos).Trim
    End Function

    Private Function readHeight() As String
        Dim pos As Integer
        ' Starts two characters after the "x": for "60 x 76", Mid from position 5 gives "76",
        ' which goes through Decm.
        pos = InStr(CStr(cmbStock.SelectedItem), "x") + 1
        Return Decm(Mid(cmbStock.SelectedItem, pos).Trim)
    End Function


    Private Sub cmbStock_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbStock.SelectedIndexChanged

        Dim ew As String
        Dim eh As String
        Dim c As Integer

        If cmbStock.SelectedIndex >= 0 Then
            ew = readWidth()
            eh = readHeight()

            txtDW.Text = ew
            txtDH.Text = eh
            ' The color index is saved because SetDefaultHandle clears and refills the color list.
            c = cmbColor.SelectedIndex
            SetDefaultHandle()
            cmbColor.SelectedIndex = c
        End If
        centerHandle()
        ' Resetting to -1 lets the same size be picked again. It also fires this handler once
        ' more, which skips the size copy but runs centerHandle and Display a second time.
        cmbStock.SelectedIndex = -1
        Display()

    End Sub

    Public Sub centerHandle()

        Dim rh As Double

        ' Handles are placed at half the usable height. Above 79.5625 the position is fixed at
        ' 39.78125, which is half of that limit. If rh is 70, txtPB becomes RoundUp16(35). If rh
        ' is zero or less, txtPB is left unchanged.
        rh = txtDH.Text - mEuroBypassGlassCalc.doorHeightDeduct()
        If rh > 79.5625 Then
            txtPB.Text = RoundUp16(39.78125)
        ElseIf rh > 0 Then
            Dim new_pb As Double = RoundUp16(rh / 2)
            txtPB.Text = new_pb
        End If

        ' With no pull, no towel bar and no hole, the edge distance is 0. With a towel bar, the
        ' bar is centered on the panel: (half width - doorWidthDeduct - bar span) / 2. Otherwise
        ' the edge distance defaults to 3.
        If txtPSL.Text = "0" And txtTBL.Text = "0" And cmbHoleL.Text = "0" Then txtPEL.Text = 0 Else _
                If Not dbl(txtTBL.Text) = 0 Then txtPEL.Text = RoundUp16(((RoundUp16(dbl(txtDW.Text) / 2)) - mEuroBypassGlassCalc.doorWidthDeduct() - txtTBL.Text) / 2) Else _
                 txtPEL.Text = 3

        ' Same rule for the right panel, using its own bar, pull and hole fields.
        If txtPSR.Text = "0" And txtTBR.Text = "0" And cmbHoleR.Text = "0" Then
            txtPER.Text = 0
        Else
            If Not dbl(txtTBR.Text) = 0 Then
                txtPER.Text = RoundUp16(((RoundUp16(dbl(txtDW.Text) / 2)) - mEuroBypassGlassCalc.doorWidthDeduct() - txtTBR.Text) / 2)
            Else
                txtPER.Text = 3
            End If
        End If

    End Sub

#End Region

End Class
