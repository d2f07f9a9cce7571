' Builds a 3D model of a Niagara shower from the form's inputs and renders it to the PB1 picture
' box through m3dPanel.Camera. setPanels discards the previous model and rebuilds it in a fixed
' order: the door face panel, then every non-Nothing LeftPanel and RightPanel slot, then clamps,
' channels and clips, and finally the part calculation and feedback. my3d sets up the camera's
' bitmap and graphics, rebuilds the model and draws it; the view buttons call it and then place
' the camera at fixed positions. Mouse handlers rotate, pan and zoom the camera by the offset from
' the point stored at MouseDown. The text, check box and drop-down handlers write their values
' into shared state before rebuilding or calling Display.
Imports QE_Creator.m3dPanel

Partial Public Class frmNiagara
    Inherits System.Windows.Forms.Form

    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblRW As System.Windows.Forms.Label
    Friend WithEvents lblLW As System.Windows.Forms.Label
    Friend WithEvents ckNORREVO As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' setPanels does nothing while this is False.
    ''' </summary>
    Dim frmLoaded As Boolean
    ''' <summary>
    ''' mouseD is the point of the last MouseDown, and drag offsets are measured from it. wheelP
    ''' accumulates wheel deltas and is reset to 0 by every camera preset.
    ''' </summary>
    Private mouseD As Point, wheelP As Integer
    ''' <summary>
    ''' Unit-height text captured when txtUH gains focus and again after AdjustPanelHeights runs, so
    ''' each height change is measured from the last value already applied.
    ''' </summary>
    Dim oldHeight As String
    ''' <summary>
    ''' Only when True does a drop-down change also update HngFace.
    ''' </summary>
    Public OK_toMaintain As Boolean
    ''' <summary>
    ''' The rebuild can only run after panels have a slot index in pDims, because hardware, channels
    ''' and glass objects are attached to those entries afterwards.
    ''' </summary>
    Public Sub setPanels()
        If Loading Or Not frmLoaded Then Exit Sub

        Try
            ' A new tShower replaces the old one on every call, so no panel or hardware from an
            ' earlier build survives.
            m3dPanel.Shower = New m3dPanel.tShower
            m3dPanel.Shower.Color = translateHdColor(optHDColor)
            m3dPanel.Shower.Glass = translateGlColor(optGLColor)
            m3dPanel.Shower.GWght = cmbOptionGL.SelectedIndex
            m3dPanel.Shower.NORREVO = optNORREVO
            ' The top is always Hi. Drop-down indexes 0 to 4 map to Hi, Low, Clamp, Clip and none;
            ' any other index, such as -1 with nothing selected, leaves the previous atBtm or
            ' atWall value.
            atTop = PanelStyles.Hi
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

            ' Manual clamps and hardware are cleared before any panel is added.
            EraseManualClampsBtm()
            EraseManualClampsWall()
            EraseManualClampsTop()

            cleanHardware()

            'Niagara Door Panel
            Dim I As Integer = addPanel_3D(m3dPanel.Shower)
            Dim IDr As Integer = I
            m3dPanel.Shower.pDims(I) = New m3dPanel.PanelDims(PanelTypes.Door, iLoc.iNiaFace)
            m3dPanel.Shower.pDims(I).pIndex = -1
            m3dPanel.Shower.pDims(I).pName = "Face"
            m3dPanel.Shower.pDims(I).pGlColor = cmbGlass.Text
            m3dPanel.Shower.pDims(I).pThick = readCmbOptionGL()
            ' CSng throws on non-numeric text; the Catch then reports it and the rest of the
            ' rebuild is skipped.
            m3dPanel.Shower.pDims(I).pWidth = CSng(txtDW.Text)
            m3dPanel.Shower.pDims(I).pHeight = CSng(txtDH.Text)
            m3dPanel.Shower.pDims(I).uHeight = CSng(txtUH.Text)
            m3dPanel.Shower.pDims(I).levelL1 = lblLev.Text
            ' Second height is the door height plus levVal of the level label text.
            m3dPanel.Shower.pDims(I).pHeight2 = (CDbl(txtDH.Text) +
                                       levVal(lblLev.Text))
            ' The door starts as the last panel on both sides with outages taken from the wall
            ' labels; the loops below switch a side to plumb and not-last as soon as a panel
            ' exists on that side.
            m3dPanel.Shower.pDims(I).lastPanelLeft = True
            m3dPanel.Shower.pDims(I).lastPanelRight = True
            m3dPanel.Shower.pDims(I).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
            m3dPanel.Shower.pDims(I).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
            DrawPanel(m3dPanel.Shower, m3dPanel.Shower.pDims(I))

            'check for any left panels 
            Dim J As Integer
            ' Nothing slots are skipped, so LeftPanel may have gaps; every filled slot adds one
            ' pDims entry.
            For J = 0 To UBound(LeftPanel)
                If LeftPanel(J) IsNot Nothing Then
                    m3dPanel.Shower.pDims(IDr).lastPanelLeft = False
                    m3dPanel.Shower.pDims(IDr).setLeftOutage("Plumb", "0")
                    DoorPanel = m3dPanel.Shower.pDims(IDr)
                    I = addPanel_3D(m3dPanel.Shower)

                    ' Fields are copied from the stored panel, but thickness comes from the
                    ' current glass option. Each left panel is flagged lastPanelLeft with plumb
                    ' outages on both edges.
                    m3dPanel.Shower.pDims(I) = New m3dPanel.PanelDims(LeftPanel(J).pType, LeftPanel(J).pLocation)
                    m3dPanel.Shower.pDims(I).pIndex = J
                    m3dPanel.Shower.pDims(I).pWidth = LeftPanel(J).pWidth
                    m3dPanel.Shower.pDims(I).levelL1 = LeftPanel(J).levelL1
                    m3dPanel.Shower.pDims(I).levelS1 = LeftPanel(J).levelS1
                    m3dPanel.Shower.pDims(I).pAngle = LeftPanel(J).pAngle
                    m3dPanel.Shower.pDims(I).tAngle = LeftPanel(J).tAngle
                    m3dPanel.Shower.pDims(I).tCenter = LeftPanel(J).tCenter
                    m3dPanel.Shower.pDims(I).pHeight = LeftPanel(J).pHeight
                    m3dPanel.Shower.pDims(I).pHeight2 = LeftPanel(J).pHeight2
                    m3dPanel.Shower.pDims(I).uHeight = LeftPanel(J).uHeight
                    m3dPanel.Shower.pDims(I).pName = LeftPanel(J).pName
                    m3dPanel.Shower.pDims(I).pGlColor = LeftPanel(J).pGlColor
                    m3dPanel.Shower.pDims(I).pThick = readCmbOptionGL()
                    m3dPanel.Shower.pDims(I).isTrapped = False
                    m3dPanel.Shower.pDims(I).lastPanelLeft = True
                    m3dPanel.Shower.pDims(I).lastPanelRight = False
                    m3dPanel.Shower.pDims(I).setLeftOutage("Plumb", 0)
                    m3dPanel.Shower.pDims(I).setRightOutage("Plumb", 0)

                    ' pi records the panel's slot in pDims so the hardware loops below can find
                    ' its 3D entry; the stored panel also receives the same thickness, flags and
                    ' outages.
                    LeftPanel(J).pi = I
                    LeftPanel(J).pIndex = J
                    LeftPanel(J).pThick = readCmbOptionGL()
                    LeftPanel(J).lastPanelLeft = True
                    LeftPanel(J).lastPanelRight = False
                    LeftPanel(J).setLeftOutage("Plumb", 0)
                    LeftPanel(J).setRightOutage("Plumb", 0)
                    DrawPanel(m3dPanel.Shower, m3dPanel.Shower.pDims(I))

                End If
            Next
            'check for any right panels 
            For J = 0 To UBound(RightPanel)
                ' Mirror of the left-side loop, with the right/left flags reversed.
                If RightPanel(J) IsNot Nothing Then
                    m3dPanel.Shower.pDims(IDr).lastPanelRight = False
                    m3dPanel.Shower.pDims(IDr).setRightOutage("Plumb", "0")
                    DoorPanel = m3dPanel.Shower.pDims(IDr)
                    I = addPanel_3D(m3dPanel.Shower)

                    m3dPanel.Shower.pDims(I) = New m3dPanel.PanelDims(RightPanel(J).pType, RightPanel(J).pLocation)
                    m3dPanel.Shower.pDims(I).pIndex = J
                    m3dPanel.Shower.pDims(I).pWidth = RightPanel(J).pWidth
                    m3dPanel.Shower.pDims(I).levelL1 = RightPanel(J).levelL1
                    m3dPanel.Shower.pDims(I).levelS1 = RightPanel(J).levelS1
                    m3dPanel.Shower.pDims(I).pAngle = RightPanel(J).pAngle
                    m3dPanel.Shower.pDims(I).tAngle = RightPanel(J).tAngle
                    m3dPanel.Shower.pDims(I).tCenter = RightPanel(J).tCenter
                    m3dPanel.Shower.pDims(I).pHeight = RightPanel(J).pHeight
                    m3dPanel.Shower.pDims(I).pHeight2 = RightPanel(J).pHeight2
                    m3dPanel.Shower.pDims(I).uHeight = RightPanel(J).uHeight
                    m3dPanel.Shower.pDims(I).pName = RightPanel(J).pName
                    m3dPanel.Shower.pDims(I).pGlColor = RightPanel(J).pGlColor
                    m3dPanel.Shower.pDims(I).pThick = readCmbOptionGL()
                    m3dPanel.Shower.pDims(I).isTrapped = False
                    m3dPanel.Shower.pDims(I).lastPanelRight = True
                    m3dPanel.Shower.pDims(I).lastPanelLeft = False
                    m3dPanel.Shower.pDims(I).setRightOutage("Plumb", 0)
                    m3dPanel.Shower.pDims(I).setLeftOutage("Plumb", 0)

                    RightPanel(J).pi = I
                    RightPanel(J).pIndex = J
                    RightPanel(J).pThick = readCmbOptionGL()
                    RightPanel(J).lastPanelRight = True
                    RightPanel(J).lastPanelLeft = False
                    RightPanel(J).setRightOutage("Plumb", 0)
                    RightPanel(J).setLeftOutage("Plumb", 0)
                    DrawPanel(m3dPanel.Shower, m3dPanel.Shower.pDims(I))

                End If
            Next

            If IDr > -1 Then
                ' The towel bar goes on the left when ckHandleLeft is checked, otherwise on the
                ' right.
                setTowelBar(m3dPanel.Shower.pDims(IDr),
                            IIf(ckHandleLeft.Checked, iLoc.iLeft, iLoc.iRight))
                ' mHardware is emptied first. Face clamps are added, then glass-to-glass clamps,
                ' and the result becomes mClamps.
                m3dPanel.Shower.pDims(IDr).mHardware = New mShowerUnit.pnlHardwareParam() {}
                addNiagaraFaceClamps(m3dPanel.Shower, m3dPanel.Shower.pDims(IDr))
                addNiagaraGTGClamps(m3dPanel.Shower, m3dPanel.Shower.pDims(IDr))
                m3dPanel.Shower.pDims(IDr).mClamps = m3dPanel.Shower.pDims(IDr).mHardware
                DoorPanel = m3dPanel.Shower.pDims(IDr)
                DoorPanel.mClamps = m3dPanel.Shower.pDims(IDr).mClamps
                SetNiagaraGlassObject(DoorPanel)
            End If
            ' Side panels get glass-to-glass clamps only. glassLite is copied back into pDims
            ' after SetNiagaraGlassObject builds it on the stored panel.
            For J = 0 To UBound(LeftPanel)
                If LeftPanel(J) IsNot Nothing Then
                    Dim pd As Integer = LeftPanel(J).pi
                    m3dPanel.Shower.pDims(pd).mHardware = New mShowerUnit.pnlHardwareParam() {}
                    addNiagaraGTGClamps(m3dPanel.Shower, m3dPanel.Shower.pDims(pd))
                    m3dPanel.Shower.pDims(pd).mClamps = m3dPanel.Shower.pDims(pd).mHardware
                    LeftPanel(J).mClamps = m3dPanel.Shower.pDims(pd).mClamps
                    SetNiagaraGlassObject(LeftPanel(J))
                    m3dPanel.Shower.pDims(pd).glassLite = LeftPanel(J).glassLite
                End If
            Next
            For J = 0 To UBound(RightPanel)
                If RightPanel(J) IsNot Nothing Then
                    Dim pd As Integer = RightPanel(J).pi
                    m3dPanel.Shower.pDims(pd).mHardware = New mShowerUnit.pnlHardwareParam() {}
                    addNiagaraGTGClamps(m3dPanel.Shower, m3dPanel.Shower.pDims(pd))
                    m3dPanel.Shower.pDims(pd).mClamps = m3dPanel.Shower.pDims(pd).mHardware
                    RightPanel(J).mClamps = m3dPanel.Shower.pDims(pd).mClamps
                    SetNiagaraGlassObject(RightPanel(J))
                    m3dPanel.Shower.pDims(pd).glassLite = RightPanel(J).glassLite
                End If
            Next

            ' Channels and clips are placed only after every panel has its clamps.
            setNiagaraHorizChannel(Shower)
            setNiagaraVertChannel(Shower)
            setNiagaraHorizPanelClips(Shower)
            setNiagaraVertPanelClips(Shower)
            setHorizChannel(Shower)

            ' The door's glass object is rebuilt after the channels and clips are set.
            DoorPanel = m3dPanel.Shower.pDims(IDr)
            SetNiagaraGlassObject(DoorPanel)

            CalculateNiagaraParts()

            liveFeedback()

        Catch ex As Exception
            ' Errors are appended to the help text with a "!" prefix. The model is left as far as
            ' it got.
            txtHelp.Text &= vbNewLine & "! " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Each call makes a new bitmap sized to PB1. GBuf draws into that bitmap and Hdl draws
    ''' straight onto the picture box. Z becomes FOV * 9 = 4500 only when it is 0, so an existing
    ''' zoom is kept. The model is then rebuilt and drawn.
    ''' </summary>
    Public Sub my3d()
        With m3dPanel.Camera
            .PictureBoxName = PB1.Name
            .Bmp = New Bitmap(PB1.Width, PB1.Height, Imaging.PixelFormat.Format32bppRgb)
            .GBuf = Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics()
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
    ''' xyz must hold at least six comma-separated numbers in the order X, Y, Z, rx, ry, rz. Fewer
    ''' throw an index error.
    ''' </summary>
    Public Sub Set_3D(xyz As String)
        ' Val yields 0 for a part that is not numeric, so "0,0,4500,0,0,0" and "0,0,4500,x,0,0"
        ' give the same front view.
        Dim s() As String = Split(xyz, ",")
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = Val(s(0))
        m3dPanel.Camera.Y = Val(s(1))
        m3dPanel.Camera.Z = Val(s(2))
        m3dPanel.Camera.rx = Val(s(3))
        m3dPanel.Camera.ry = Val(s(4))
        m3dPanel.Camera.rz = Val(s(5))
        Draw(Shower)
        ' The finished bitmap is shown as PB1's image so it stays visible after repaints.
        PB1.Image = m3dPanel.Camera.Bmp
        Exit Sub

    End Sub
    ''' <summary>
    ''' The presets come in mirrored pairs: left views use positive X with negative ry, right views
    ''' the reverse, at 300 or 600 with 0.39 or 0.78. All of them reset Z to FOV * 9.
    ''' </summary>
    Private Sub Set_3D_Left2(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        Dim ry As Single = -0.78
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = 600
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = ry
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        Draw(Shower)

    End Sub
    Private Sub Set_3D_Left(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        Dim ry As Single = -0.39
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = 300
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = ry
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        Draw(Shower)

    End Sub
    ''' <summary>
    ''' Returns the camera to the front view with no rotation or offset.
    ''' </summary>
    Private Sub Reset_3D(sender As System.Object, e As System.EventArgs) Handles Reset.Click
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = 0
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = 0
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        Draw(Shower)
    End Sub
    Private Sub Set_3D_Right(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        Dim ry As Single = 0.39
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = -300
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = ry
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        Draw(Shower)
    End Sub
    Private Sub Set_3D_Right2(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        Dim ry As Single = 0.78
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = -600
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = ry
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        Draw(Shower)
    End Sub
    ''' <summary>
    ''' Handles both moves and wheel turns. Rotation and pan are set absolutely from the offset to
    ''' mouseD, not added to the previous value, so each new drag starts again from the home pose.
    ''' </summary>
    Private Sub PB1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PB1.MouseMove, PB1.MouseWheel
        Dim mx1 As Single = mouseD.X
        Dim my1 As Single = mouseD.Y
        Dim mx2 As Single = e.X
        Dim my2 As Single = e.Y
        ' Passes when a button is held, Shift is down or the wheel moved; Shift alone only causes
        ' a redraw.
        If e.Button = Windows.Forms.MouseButtons.None And
                Not (Control.ModifierKeys = Keys.Shift) And e.Delta = 0 Then Exit Sub
        Dim Dy As Single, Dx As Single, Dz As Single
        With m3dPanel.Camera
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                    ' Rotation is offset * 0.02. Dragging down 20 px gives rx = 0.4, which is
                    ' accepted; dragging 100 px gives 2.0, which is outside (-0.3, 1.2), so rx
                    ' keeps its last value.
                    Dy = (my2 - my1) * 0.02
                    If Dy > -0.3 And Dy < 1.2 Then .rx = Dy
                    Dx = (mx1 - mx2) * 0.02
                    If Dx > -3 And Dx < 3 Then .ry = Dx
                Case Windows.Forms.MouseButtons.Right
                    ' Pan is offset * 10, limited to ±8 * FOV for X (±4000 at FOV 500) and ±5 *
                    ' FOV for Y.
                    Dx = (mx2 - mx1) * 10
                    If Dx > -8 * .FOV And Dx < 8 * .FOV Then .X = Dx
                    Dy = (my2 - my1) * 10
                    If Dy > -5 * .FOV And Dy < 5 * .FOV Then .Y = Dy
            End Select
            If e.Delta <> 0 Then
                ' Z uses wheelP from before this notch is added. With wheelP 0 the first turn sets
                ' Z to 5000, and later notches of 120 move it by 120 each.
                Dz = wheelP
                If Dz > -10 * .FOV And Dz < 10 * .FOV Then .Z = 10 * .FOV + Dz
                ' And binds tighter than Or. wheelP grows only while below 1500 for forward turns
                ' and shrinks only while above -1100 for backward turns, so it can overshoot by
                ' one notch, for example 1440 + 120 = 1560.
                If wheelP < 1500 And e.Delta > 0 _
                        Or wheelP > -1100 And e.Delta < 0 Then wheelP += e.Delta
            End If
        End With
        Draw(Shower)
        ' Counts redraws since my3d last reset the label.
        lblCount.Text = CInt(lblCount.Text) + 1
    End Sub
    Private Sub PB1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PB1.MouseDown
        mouseD = e.Location
    End Sub
    Private Sub tPO_MouseClick(sender As Object, e As System.EventArgs) Handles tPO.DoubleClick, tBuilder.DoubleClick
        ' Late-bound call; works for any sender that has SelectAll.
        sender.SelectAll()
    End Sub
    Private Sub txtUH_GotFocus(sender As Object, e As System.EventArgs) Handles txtUH.GotFocus
        oldHeight = sender.Text
    End Sub
    Private Sub TextBox_LostFocus(sender As Object, e As System.EventArgs) Handles tPO.Leave, tBuilder.Leave,
        txtMultiplier.TextChanged, txtPB.LostFocus, txtTB.LostFocus, txtPE.LostFocus, txtUH.LostFocus, txtDH.LostFocus, txtDW.LostFocus
        ' When the unit height is at least the door height, side panels are shifted by the change
        ' from oldHeight; a smaller unit height is snapped back to the door height without moving
        ' panels.
        If sender.name = "txtUH" Then
            If dbl(txtUH.Text) >= dbl(txtDH.Text) Then
                Dim htDif As Single = dbl(sender.text) - dbl(oldHeight)
                AdjustPanelHeights(htDif)
            Else
                txtUH.Text = txtDH.Text
            End If
        ElseIf sender.name = "txtDH" AndAlso sender.text <> oldHeight Then
        End If
        ' Runs for every listed box. txtMultiplier triggers it on each keystroke because it is
        ' wired to TextChanged.
        Display()
    End Sub
    Private Sub CheckBox_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckTwoPoints.CheckedChanged,
        ckHandleLeft.CheckedChanged, ckNORREVO.CheckedChanged
        ' Only the NORREVO box updates optNORREVO; other boxes just rebuild the model.
        If sender.name = "ckNORREVO" Then optNORREVO = sender.checked
        ' Rebuilds the 3D model before Display so the new option is drawn.
        setPanels()
        Display()
    End Sub
    Private Sub DropDown_SelectedIndexChanged(sender As Object, e As System.EventArgs) _
            Handles cmbPanelInstallW.SelectedIndexChanged, cmbFace.SelectedIndexChanged,
            cmbHole.SelectedIndexChanged, cmbOptionGL.SelectedIndexChanged, cmbPanelInstallB.SelectedIndexChanged
        ' The glass thickness is set from the option index on every change, whichever drop-down
        ' fired.
        GlassThick = cmbOptionGL.SelectedIndex
        If OK_toMaintain Then  'fix for loadDesign go to customer tab
            HngFace = cmbFace.SelectedIndex + 1
        End If

        setPanels()
        Display()
    End Sub
    Private Sub hardware_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbGlass.SelectedIndexChanged, cmbColor.SelectedIndexChanged
        If sender.name = "cmbGlass" Then
            ' Only the stored side panels receive the new glass text here; the door reads cmbGlass
            ' on the next setPanels.
            resetPanelGlass()

        End If
        Display()
    End Sub
    Private Sub resetPanelGlass()
        ' Writes the selected glass text onto every filled side-panel slot.
        For x = 0 To UBound(LeftPanel)
            If LeftPanel(x) IsNot Nothing Then
                LeftPanel(x).pGlColor = cmbGlass.Text
            End If
            If RightPanel(x) IsNot Nothing Then
                RightPanel(x).pGlColor = cmbGlass.Text
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns half the door height passed through RoundUp16, capped at half of 79.5625 (39.78125).
    ''' For example, 72 gives RoundUp16 of 36, and 0 or a negative height returns 0.
    ''' </summary>
    Public Function centerHandle() As Double
        Dim val As Double
        Dim Hi As Double = CDbl(txtDH.Text)
        If Hi > 79.5625 Then
            val = RoundUp16(CStr(39.78125))
        ElseIf Hi > 0 Then
            Dim tmpX As Double = RoundUp16(CStr(Hi / 2))
            val = tmpX
        End If
        Return val
    End Function
    Private Sub cmbHandle_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbHandle.SelectedIndexChanged
        txtTB.Enabled = False
        ' Handle indexes 0 to 3 fix the TB value at 0, 18, 24 or 24 and keep the box locked; index
        ' 4 sets 0 and lets the user type a value.
        Select Case cmbHandle.SelectedIndex
            Case 0
                txtTB.Text = 0
            Case 1
                txtTB.Text = 18
            Case 2
                txtTB.Text = 24
            Case 3
                txtTB.Text = 24
            Case 4
                txtTB.Text = 0
                txtTB.Enabled = True
        End Select

        txtPE.Text = 3
        txtPB.Text = centerHandle()
        ' Replaces the 3 set above with (door width - TB) / 2 through RoundUp16; a 30 wide door
        ' with TB 18 gives 6.
        txtPE.Text = RoundUp16(CStr((dbl(txtDW.Text) - dbl(txtTB.Text)) / 2))
        cmbHole.Text = "7/16"

        Display()
    End Sub
    Private Sub txtUH_DoubleClick(sender As Object, e As System.EventArgs) Handles txtUH.DoubleClick
        'double click tx to reset unit height to door height
        Dim htDif As Single
        txtUH.Text = txtDH.Text
        ' oldHeight was captured when the double-click focused the box, so snapping unit height 80
        ' to door height 76 shifts the side panels by -4.
        htDif = dbl(sender.text) - dbl(oldHeight)
        AdjustPanelHeights(htDif)
        Display()

    End Sub
    Private Sub txtH_DoubleClick(sender As Object, e As System.EventArgs) Handles txtDH.DoubleClick
        'double click tx to reset door height to unit height

        txtDH.Text = txtUH.Text
        ' Side panel heights and oldHeight are left unchanged here.
        Display()

    End Sub
    Private Sub txtPE_DoubleClick(sender As Object, e As System.EventArgs) Handles txtPE.DoubleClick
        'double click tx to reset part location/elevation to halfway
        txtPE.Text = RoundUp16(CStr((dbl(txtDW.Text) - dbl(txtTB.Text)) / 2))
        Display()
    End Sub
    ''' <summary>
    ''' Adds htDif to all three height fields of each filled side-panel slot. The door is not
    ''' changed here because setPanels reads its heights from the text boxes.
    ''' </summary>
    Private Sub AdjustPanelHeights(htDif As Single)
        If htDif <> 0 Then
            For x = 0 To UBound(LeftPanel)
                If LeftPanel(x) IsNot Nothing Then
                    LeftPanel(x).pHeight += htDif
                    LeftPanel(x).pHeight2 += htDif
                    LeftPanel(x).uHeight += htDif
                End If
                If RightPanel(x) IsNot Nothing Then
                    RightPanel(x).pHeight += htDif
                    RightPanel(x).pHeight2 += htDif
                    RightPanel(x).uHeight += htDif
                End If
            Next


        End If
        ' Updated even when htDif is 0, so the next change is measured from the current text and
        ' is never applied twice.
        oldHeight = txtUH.Text
    End Sub
End Class
